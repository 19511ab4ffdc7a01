' Lets the user choose a MySQL table and its columns, builds a SELECT statement from those choices
' or accepts a typed one, then checks and test-runs it. If the check passes, the statement, row
' count and table name go into F111_TableView's shared fields and that form is shown modally.
' Loading fills the table list, and picking a table refills the field list. While auto SQL is
' checked, each change to the fields, DISTINCT choice or condition rebuilds the SQL text. _eventTb
' is turned off around every write the code makes to the SQL box, so only typing by the user
' switches auto SQL off.
Imports MySql.Data.MySqlClient

Public Class F110_TableRead

    Private Const FIELD_NG As String = "varbinary"
    ''' <summary>
    ''' False only while InitializeForm fills and selects cbxSelect, so its SelectedIndexChanged
    ''' does not run PutSQL before the table list exists.
    ''' </summary>
    Private _bCbxSelect As Boolean
    Private _cnst As String = My.Settings.CnSt
    ''' <summary>
    ''' True means a change in tbxSQL came from the user. The code sets it False around its own
    ''' writes so tbxSQL_TextChanged leaves auto SQL on.
    ''' </summary>
    Private _eventTb As Boolean = True

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Close()
    End Sub

    Private Sub btnClearSQL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSQL.Click
        _eventTb = False
        Me.tbxSQL.Clear()
        _eventTb = True
        ' In auto mode every field is unchecked, and clearing the selection fires
        ' lbxField_SIChanged, whose PutSQL finds nothing checked and keeps the box empty.
        If Me.chkAutoSql.Checked Then
            For i = 0 To Me.lbxField.Items.Count - 1
                Me.lbxField.SetItemChecked(i, False)
            Next
            Me.lbxField.SelectedIndex = -1
        End If
    End Sub

    Private Sub btnRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim count As Integer
        Dim sql As String
        ' A database without tables has no selected item, and then no table name is passed on.
        Dim table As String = CStr(Me.lbxTable.SelectedItem)
        '***********************************************************
        ' SQLをチェック
        '***********************************************************
        sql = Me.tbxSQL.Text.Trim
        If sql.Length = 0 Then
            CC.ShowMsg("SQL文を入力してください。", "EXC")
            Return
        End If
        ' The length test runs first because Substring(0, 6) would throw on shorter text. The
        ' match ignores case, so "select" passes.
        If sql.Length < 6 OrElse sql.Substring(0, 6).ToUpper <> "SELECT" Then
            CC.ShowMsg("SQL文は「SELECT(select)」から始めてください。", "EXC")
            Return
        End If
        ' The match is on the text anywhere, so a column or value containing "drop" is refused as
        ' well.
        If sql.ToUpper.Contains("DROP") Then
            CC.ShowMsg("[DROP] を含むSQL文は取り扱えません。", "EXC")
            Me.tbxSQL.Focus()
            Return
        End If
        ' A second statement after a ";" would run with the first, so only one is taken; a ";"
        ' inside a quoted value is refused too.
        If sql.TrimEnd(";"c).Contains(";") Then
            CC.ShowMsg("複数のSQL文は取り扱えません。", "EXC")
            Me.tbxSQL.Focus()
            Return
        End If
        '***********************************************************
        ' テーブル読出 / 入力チェック
        '***********************************************************
        count = 0                           '全件数カウント用
        ' The form stays disabled through the test run and while the viewer dialog is open, and is
        ' re-enabled on both paths.
        Me.Enabled = False
        If CheckBeforeRead(sql, count) Then
            '*******************************************************************
            ' 表示用変数にセットし、表示
            '*******************************************************************
            F111_TableView.Count110 = count
            F111_TableView.SQL110 = sql
            F111_TableView.Table110 = table
            F111_TableView.Type = "テーブル"
            F111_TableView.ShowDialog()
        End If
        Me.Enabled = True
    End Sub

    Private Sub cbxSelect_SIChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxSelect.SelectedIndexChanged
        If Me._bCbxSelect Then PutSQL()
    End Sub

    Private Sub chkAutoSql_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoSql.CheckedChanged
        Me.PutSQL()
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        F050_Menu.Show()
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CC.SetForm(Me)
        Call InitializeForm()
    End Sub

    Private Sub lbxField_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles lbxField.ItemCheck
        ' The handler acts only when item 0 is "*", as PutFieldList adds it, and keeps "*" and
        ' named fields from being checked together. ItemCheck fires before the state changes, so
        ' e.NewValue is the coming state. The nested SetItemChecked calls re-enter this handler,
        ' but only with Unchecked, so nothing cascades.
        If Me.lbxField.Items(0).ToString = "*" Then
            Select Case e.Index
                Case 0
                    If e.NewValue = CheckState.Checked Then                 '「*」に変わる場合
                        For i = 1 To Me.lbxField.Items.Count - 1
                            Me.lbxField.SetItemChecked(i, False)
                        Next
                    End If
                Case Else
                    '***********************************************************
                    ' 2番目以降をチェックしようとしている場合
                    '***********************************************************
                    If e.NewValue = CheckState.Checked Then                 '「*」から変わる場合
                        Me.lbxField.SetItemChecked(0, False)
                    End If
            End Select
        End If
    End Sub

    Private Sub lbxField_SIChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxField.SelectedIndexChanged
        Me.PutSQL()
    End Sub

    Private Sub lbxTable_SIChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxTable.SelectedIndexChanged
        If Me.lbxTable.SelectedIndex < 0 Then
            '***********************************************************
            ' FillLbxTable において、一覧のクリアにより生じるので、 return
            '***********************************************************
            Return
        End If
        ' The field list must be rebuilt first so PutSQL reads the new table's checked items.
        PutFieldList()
        PutSQL()
    End Sub

    Private Sub TB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxSQL.Enter, _
                                                                                      tbxCondition.Enter
        CType(sender, System.Windows.Forms.TextBox).SelectAll()
    End Sub

    Private Sub tbxCondition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxCondition.KeyDown
        CC.CtrlKeyDown(Me, e)
    End Sub

    Private Sub tbxCondition_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCondition.TextChanged
        Me.PutSQL()
    End Sub

    Private Sub tbxSQL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tbxSQL.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            Me.btnRead.Focus()                          ' btnReadにフォーカスが移り、
        End If
    End Sub

    Private Sub tbxSQL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxSQL.TextChanged
        ' Any user edit turns auto SQL off, so later field or condition changes do not overwrite
        ' typed SQL.
        If Me._eventTb Then
            If Me.chkAutoSql.Checked Then Me.chkAutoSql.Checked = False
        End If
    End Sub

    Private Function CheckBeforeRead(ByVal vsql As String, ByRef vcount As Integer) As Boolean
        Dim countBf As Integer
        Dim iField As Integer
        Dim fieldCount As Integer
        Dim fieldName As String
        Dim rd As MySqlDataReader

        ' Counting happens in a local copy, so vcount changes only when the function returns True.
        countBf = vcount
        '***********************************************************
        ' SQLのチェックとデータ件数計測とフィールドチェック
        '***********************************************************
        Using cn As New MySqlConnection(Me._cnst)
            Try
                cn.Open()
                Using cmd As New MySqlCommand(vsql, cn)
                    ' Every row is fetched in the loop below only to count it.
                    rd = cmd.ExecuteReader
                    fieldCount = rd.FieldCount
                    If fieldCount < 1 Then
                        rd.Close()
                        rd = Nothing
                        CC.ShowMsg("読出す列が存在しません。", "EXC")
                        Return False
                    End If
                    For iField = 0 To fieldCount - 1
                        fieldName = rd.GetName(iField)
                        If fieldName.Trim.Length = 0 Then     '列名の存在しないフィールドが有ったら
                            rd.Close()
                            rd = Nothing
                            Dim msg As String
                            ' The column position is shown counting from 1, so a blank name at
                            ' index 2 is reported as "3".
                            msg = CStr(iField + 1) + " 番目の列名が不適切です。"
                            CC.ShowMsg(msg, "EXC")
                            Return False
                        End If
                    Next iField
                    While rd.Read
                        countBf += 1
                    End While
                    rd.Close()
                    rd = Nothing
                End Using
            Catch ex As Exception
                ' Errors from opening, from the SQL itself or from reading all end here with the
                ' server's message text.
                CC.ShowMsg(ex.Message, "EXC")
                Me.Enabled = True
                Me.tbxSQL.Focus()
                Return False
            Finally
                cn.Close()
            End Try
        End Using
        If countBf = 0 Then
            CC.ShowMsg("テーブルデータがありません。", "EXC")
            Return False
        ElseIf 5000 < countBf Then
            Dim msg As String
            msg = "データ数が " + countBf.ToString + "件と多いので、" + 5000.ToString + "件に絞って読み出しますが、よろしいですか？"
            If CC.MsgCanceled(msg) Then
                If CC.MsgCanceled("全件のデータを読み出しますか？", True) Then
                    CC.ShowMsg("データ読出しを中止します。", "INF")
                    Return False
                End If
            Else
                countBf = 5000
            End If
        End If
        vcount = countBf                        '呼び出し元に戻す
        Return True
    End Function
    Private Sub FillLbxTable()
        Dim list As List(Of String)
        list = CC.GetTableList
        If 0 < list.Count Then
            For i = 0 To list.Count - 1
                Me.lbxTable.Items.Add(list.Item(i))
            Next
            ' Selecting the first table fires lbxTable_SIChanged, which loads its fields and SQL.
            Me.lbxTable.SelectedIndex = 0
        End If
    End Sub
    Private Sub InitializeForm()

        Me.lbxField.CheckOnClick = True
        Me._bCbxSelect = False
        Me.cbxSelect.Items.Add("なし")
        Me.cbxSelect.Items.Add("DISTINCT")
        Me.cbxSelect.SelectedIndex = 0
        Me._bCbxSelect = True

        FillLbxTable()                                  ' lbxTable を作る

        ' If this changes the state, CheckedChanged runs PutSQL and writes the first statement.
        Me.chkAutoSql.Checked = True

    End Sub

    Private Sub PutSQL()
        Dim condition As String
        Dim cbxSel As String
        Dim strField As String
        Dim table As String
        Dim i As Integer

        ' Nothing is built in manual mode or when no table is selected.
        If Not Me.chkAutoSql.Checked OrElse Me.lbxTable.SelectedIndex < 0 Then Return
        table = Me.lbxTable.SelectedItem.ToString
        cbxSel = Me.cbxSelect.Text
        ' The modifier "なし" means none and becomes a single space. Otherwise the text is padded on
        ' both sides. DISTINCT with fields a,b, table t and condition "WHERE x>1" gives "SELECT
        ' DISTINCT a,b FROM t WHERE x>1".
        If cbxSel = "なし" Then
            cbxSel = " "
        Else
            cbxSel = " " + cbxSel + " "
        End If
        condition = Me.tbxCondition.Text.Trim
        strField = String.Empty
        With Me.lbxField
            ' With nothing checked, the SQL box is emptied instead of getting "SELECT  FROM t".
            If .CheckedItems.Count = 0 Then
                Me._eventTb = False
                Me.tbxSQL.Clear()
                Me._eventTb = True
                Return
            End If
            ' The "*" item is joined like any field, so checking only it gives "SELECT * FROM t ".
            For i = 0 To .Items.Count - 1
                If .GetItemChecked(i) Then
                    strField = strField + "," + .Items(i).ToString
                End If
            Next i
            strField = strField.Substring(1)                        ' 先頭の「,」を削除する
        End With

        '*******************************************************************
        ' SQL文を作り、tbxSQL.Text にセット
        '*******************************************************************
        Me._eventTb = False
        Me.tbxSQL.Text = "SELECT" + cbxSel + strField + " FROM " + table + " " + condition
        Me._eventTb = True

    End Sub

    Private Sub PutFieldList()
        Dim table As String
        Dim list As List(Of String)

        ' Clearing the condition and resetting cbxSelect can each fire PutSQL against the old
        ' field list before it is replaced below.
        Call Me.tbxCondition.Clear()
        Me.cbxSelect.SelectedIndex = 0
        table = Me.lbxTable.SelectedItem.ToString
        Call Me.lbxField.Items.Clear()
        list = CC.GetFieldList(table)
        ' A table with no fields leaves the list empty, so PutSQL clears the SQL box.
        If 0 < list.Count Then
            Call Me.lbxField.Items.Add("*")
            ' Because "*" sits at index 0, SetItemChecked(i - 1) checks the item added in the
            ' previous step. Through lbxField_ItemCheck each field checked this way unchecks "*",
            ' and the final check of "*" below unchecks every field, so only "*" remains checked.
            For i = 1 To list.Count
                Call Me.lbxField.Items.Add(list.Item(i - 1))
                Call Me.lbxField.SetItemChecked(i - 1, True)
            Next
            Call Me.lbxField.SetItemChecked(0, True)        '*をチェックする
        End If

    End Sub

End Class
