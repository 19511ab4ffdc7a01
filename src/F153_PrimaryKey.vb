Imports MySql.Data.MySqlClient

''' <summary>
''' Dialog that makes the checked columns the primary key of the table given in TableName. The
''' statement is run only after the user confirms, and DialogResult becomes OK only when it succeeds.
''' </summary>
Public Class F153_PrimaryKey

#Region " 定数・変数 "
    Private Const CLM_FLD As String = "Field"
    Private Const CLM_KEY As String = "Key"

    Private _cnst As String = My.Settings.CnSt
    Private _dt As DataTable
    ''' <summary>既存の主キーの有無（Form_Loadで設定）</summary>
    Private _hasPK As Boolean = False
    Private _table As String = String.Empty
#End Region

#Region " プロパティ "
    ''' <summary>
    ''' Both properties must be set before the form loads. The rows need Field and Key columns.
    ''' </summary>
    Public WriteOnly Property ClmDataTable As DataTable
        Set(value As DataTable)
            _dt = value
        End Set
    End Property
    Public WriteOnly Property TableName As String
        Set(value As String)
            _table = value
        End Set
    End Property
#End Region

#Region " イベント処理 "
    Private Sub btnSetPK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                    Handles btnSetPK.Click
        Dim s As String = GetSql()
        ' An empty string means there is neither an old key to drop nor a column to add.
        If s.Length = 0 Then
            CC.ShowMsg("主キーにするカラムを選択してください。")
            Exit Sub
        End If

        If CC.MsgCanceled("主キーを設定します。") Then Exit Sub

        SetPrimaryKey(s)
        ' DialogResult is OK only after the statement succeeds. On failure the dialog stays open.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then Me.Close()
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                              Handles Me.Load
        lblTableName.Text = _table
        ' "PRI" in Key marks a primary key column, which starts checked.
        For Each r As DataRow In _dt.Rows
            Dim pk As Boolean = r(CLM_KEY).ToString.ToUpper.Contains("PRI")
            clbColumn.Items.Add(r(CLM_FLD).ToString, pk)
            If pk Then _hasPK = True
        Next
    End Sub
#End Region

#Region " メソッド "
    ''' <summary>主キー設定のSQLを返す（何もしない場合は空文字）</summary>
    Private Function GetSql() As String
        ' e.g. ALTER TABLE `t` DROP PRIMARY KEY, ADD PRIMARY KEY (`a`,`b`)
        ' The key columns follow the list order, which is the table's column order.
        Dim cols As New List(Of String)
        For Each itm As Object In clbColumn.CheckedItems
            cols.Add(QuoteIdentifier(itm.ToString))
        Next
        If cols.Count = 0 AndAlso Not _hasPK Then Return String.Empty

        Dim sq As String = "ALTER TABLE " & QuoteIdentifier(_table)
        If _hasPK Then
            sq &= " DROP PRIMARY KEY"
            If 0 < cols.Count Then sq &= ","
        End If
        If 0 < cols.Count Then
            sq &= " ADD PRIMARY KEY (" & String.Join(",", cols) & ")"
        End If
        Return sq
    End Function

    Private Sub SetPrimaryKey(ByVal sql As String)
        Using cn As New MySqlConnection(_cnst)
            Using cm As New MySqlCommand(sql, cn)
                Try
                    cn.Open()
                    cm.ExecuteNonQuery()
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Catch ex As Exception
                    CC.ShowMsg(ex.Message)
                End Try
            End Using
            cn.Close()
        End Using
    End Sub
#End Region

End Class
