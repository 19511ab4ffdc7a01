Imports MySql.Data.MySqlClient

''' <summary>
''' Lists the tables and shows the chosen table's rows in an editable grid; 更新 writes the added,
''' changed and deleted rows to the table in one transaction.
''' </summary>
Public Class F130_Operation

#Region "定数／変数／プロパティ"
    ''' <summary>接続文字列</summary>
    Private _cnst As String = My.Settings.CnSt

    ''' <summary>表示中テーブルのアダプタ</summary>
    Private _da As MySqlDataAdapter

    ''' <summary>アダプタの追加・更新・削除コマンドを作るビルダー</summary>
    Private _cb As MySqlCommandBuilder

    ''' <summary>グリッドに表示中のデータ</summary>
    Private _dt As DataTable
#End Region

#Region "ボタンイベント"
    ''' <summary>戻るボタンクリックイベント制御</summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnBack.Click
        Close()
    End Sub

    ''' <summary>更新ボタンクリックイベント制御</summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnUpdate.Click
        If CC.MsgCanceled("データを更新します。") Then Exit Sub

        '編集中のセル・行を確定する
        grdView.EndEdit()
        BindingContext(_dt).EndCurrentEdit()
        ' A row added but left blank is not written; Mono's grid leaves one behind when a row is
        ' started in the new-row line.
        For Each r As DataRow In _dt.Select("", "", DataViewRowState.Added)
            If String.Join("", r.ItemArray).Length = 0 Then r.Delete()
        Next

        Using cn As New MySqlConnection(_cnst)
            cn.Open()
            Using tr As MySqlTransaction = cn.BeginTransaction()
                Try
                    ' The builder makes its commands from the select command's connection and
                    ' transaction; RefreshSchema drops commands kept from an earlier failed try.
                    _da.SelectCommand.Connection = cn
                    _da.SelectCommand.Transaction = tr
                    _cb.RefreshSchema()
                    _da.Update(_dt)
                    tr.Commit()
                Catch ex As Exception
                    ' Nothing is written. The grid keeps the edits, since rows are not accepted
                    ' during the update (AcceptChangesDuringUpdate = False).
                    tr.Rollback()
                    CC.ShowMsg(ex.Message)
                    Exit Sub
                End Try
            End Using
        End Using

        CC.ShowMsg("OK", "INF")
        '再表示
        ShowGrid(lbxTable.SelectedItem.ToString)
    End Sub
#End Region

#Region "フォームイベント"
    ''' <summary>フォームイベント(Close)</summary>
    Private Sub Form_Closing(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing
        'メニュー表示
        F050_Menu.Show()
    End Sub

    ''' <summary>フォームイベント(Load)</summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles Me.Load
        CC.SetForm(Me)
        InitializeForm()
    End Sub
#End Region

#Region "リストボックスイベント"
    ''' <summary>選択リストボックスインデックス変更時制御</summary>
    Private Sub lbxTable_SIChanged(sender As Object, e As System.EventArgs) _
     Handles lbxTable.SelectedIndexChanged
        If lbxTable.SelectedIndex < 0 Then Exit Sub
        ShowGrid(lbxTable.SelectedItem.ToString)
    End Sub
#End Region

#Region "メソッド"
    ''' <summary>フォームの初期化メソッド（フォームロードで動作）</summary>
    Private Sub InitializeForm()
        ' Adding items selects nothing, so no table is loaded until one is chosen.
        For Each tbl As String In CC.GetTableList
            lbxTable.Items.Add(tbl)
        Next
        '表示するテーブルが選ばれるまで無効
        btnUpdate.Enabled = False
    End Sub

    ''' <summary>テーブルのデータをグリッドに表示する</summary>
    Private Sub ShowGrid(ByVal tablename As String)
        grdView.DataSource = Nothing

        Dim squery As String = "SELECT * FROM " & QuoteIdentifier(tablename)
        _da = New MySqlDataAdapter(squery, _cnst)
        _da.AcceptChangesDuringUpdate = False
        _cb = New MySqlCommandBuilder(_da)
        _dt = New DataTable
        _da.Fill(_dt)

        grdView.DataSource = _dt
        btnUpdate.Enabled = True
    End Sub
#End Region

End Class
