''' <summary>
'''   ビュー生成SQL文の出力
''' </summary>
''' <remarks></remarks>
Public Class F115_ViewSql

    ''' <summary>
    ''' Holds the SQL passed in through the SQL property until the form loads.
    ''' </summary>
    Private _sql As String


    '---------------------------------------------------------------------------
    '   生成したSQL文の設定
    '---------------------------------------------------------------------------
    WriteOnly Property SQL() As String
        Set(ByVal value As String)
            ' Setting this after the form has loaded does not change the displayed text.
            _sql = value
        End Set
    End Property


    '---------------------------------------------------------------------------
    '   フォームロード
    '---------------------------------------------------------------------------
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Shows the stored SQL once, when the form first loads.
        tbxSQL.Text = _sql

    End Sub
End Class
