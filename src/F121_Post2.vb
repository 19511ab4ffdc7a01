' Lets the user choose and order columns of the Access table TF120 using two list boxes, then
' either continue to the next form or copy those columns into a new MySQL table. lbxSelectable
' holds unused columns and lbxSelected holds the chosen ones in output order; the move buttons
' transfer single items or all items, and the arrow buttons reorder. On load the lists come either
' fresh from TF120 or from arrays in CC that btnNext saved earlier. _toNext decides whether
' closing opens F122_Post3 or F120_Post1. Post reads the chosen columns, maps each .NET type to a
' MySQL column type, creates table CC.ToTable120 and inserts every row with parameters.
Imports System.Data.OleDb         ' to use Access, OleDbConnection
Imports MySql.Data.MySqlClient    ' to use MySQL, MySqlConnection
Imports AlroTia
Public Class F121_Post2
    ''' <summary>
    ''' MySQL connection string read from My.Settings.CnSt when the form is created; only Post uses
    ''' it.
    ''' </summary>
    Dim _cnst As String = My.Settings.CnSt
    ''' <summary>
    ''' Only btnNext sets this to True; every other close path, including the window's close box,
    ''' leaves it False.
    ''' </summary>
    Dim _toNext As Boolean = False             ' Closeの行先：F120/F122

    ' ------------------------------------------
    ' --- [戻る] ボタンクリック
    ' ------------------------------------------
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btnBack.Click
        _toNext = False
        Me.Close()
    End Sub

    ' ----------------------------------------------
    ' --- [＜] ボタンクリック：選択項目から削除
    ' ----------------------------------------------
    Private Sub btnDisSelect_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles btnDisSelect.Click
        Dim sbj As String
        Dim intIdx, intCnt As Integer

        With Me.lbxSelected
            ' A negative index means nothing is selected, so there is nothing to move.
            intIdx = .SelectedIndex                ' 選択されているindex( < 0 : 未選択)
            If intIdx < 0 Then
                Exit Sub
            End If

            sbj = Me.lbxSelected.SelectedItem.ToString     ' 選択項目
            .Items.RemoveAt(intIdx)                        ' 削除
            ' Selection after removal: removing index 2 of three items leaves two, so index 1 (the
            ' new last item) is selected. Removing index 0 of three selects the item that moved up
            ' into 0. Removing the only item leaves nothing selected.
            intCnt = .Items.Count                          ' 残りの数

            ' もし、選択可能な項目から削除すれば、残りindexで一番低い項目を選択状態とする
            If intIdx < intCnt Then
                .SelectedIndex = intIdx
            ElseIf 0 < intCnt Then
                .SelectedIndex = intIdx - 1
            End If
        End With

        ' 選択不可能な項目に移行する
        With Me.lbxSelectable
            ' The item is appended at the end of lbxSelectable rather than returned to its old
            ' position, and it becomes the selection there.
            .Items.Add(sbj)
            .SelectedIndex = .Items.Count - 1      ' 末尾の項目
        End With

    End Sub

    ' -------------------------------
    ' --- [↓] ボタンクリック
    ' -------------------------------
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        '下に移動する
        Dim sbj As String
        Dim idx As Integer

        With Me.lbxSelected
            idx = .SelectedIndex     ' 選択されているindex
            If idx = -1 Then
                Exit Sub
            End If
            ' The last item cannot move down, so idx + 1 below is always a valid index.
            If idx = .Items.Count - 1 Then
                Exit Sub
            End If

            '項目の入れ替え
            sbj = .SelectedItem.ToString
            ' Swaps through sbj and moves the selection with the item, so repeated clicks keep
            ' moving the same field.
            .Items(idx) = .Items(idx + 1)
            .Items(idx + 1) = sbj
            .SelectedIndex = idx + 1
        End With

    End Sub

    ' -------------------------------
    ' --- [次へ] ボタンクリック
    ' -------------------------------
    Private Sub btnNext_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btnNext.Click
        Dim i As Integer

        ' -----------------------------------
        ' --- 選択可能項目をバックアップする
        ' -----------------------------------
        Dim cnt As Integer = lbxSelectable.Items.Count

        ' The selectable list is saved before any check below, so it is stored even when the user
        ' is stopped later. An empty list only sets the count to 0 and leaves CC.ListSelectable as
        ' it was.
        If 0 < cnt Then
            CC.CntListSelectable = cnt
            ReDim CC.ListSelectable(cnt - 1)
            For i = 0 To cnt - 1
                CC.ListSelectable(i) = lbxSelectable.Items(i).ToString
            Next i
        Else
            CC.CntListSelectable = 0
        End If

        ' ----------------------------
        ' --- 選択項目を引き継ぐ
        ' ----------------------------
        Dim cnt2 As Integer = lbxSelected.Items.Count
        Dim msg2 As String = String.Empty

        ' Zero fields stops here. With one field the method stops when CC.MsgCanceled returns
        ' True.
        If cnt2 < 1 Then
            CC.ShowMsg("フィールドを選択してください。", "EXC")
            Exit Sub
        End If

        If cnt2 = 1 Then
            msg2 = "１つのフィールドしか選択されていませんが、このまま続けますか？"
            If CC.MsgCanceled(msg2) Then
                Exit Sub
            End If
        End If

        Dim ls As String = String.Empty
        Dim msg3 As String
        CC.CntListSelected = cnt2
        ' CC.ListSelected keeps the list box order. ls collects each trimmed name, prefixed by
        ' CC.Space(2), for the confirmation text.
        ReDim CC.ListSelected(cnt2 - 1)
        For i = 0 To cnt2 - 1
            CC.ListSelected(i) = lbxSelected.Items(i).ToString
            ls &= CC.Space(2) & CC.ListSelected(i).Trim
        Next i

        msg3 = "以下のフィールドを転記します。" & vbCrLf & vbCrLf & ls
        If CC.MsgCanceled(msg3) Then
            Exit Sub
        Else
            ' This is the only place _toNext becomes True; Me.Close raises FormClosing, which then
            ' opens F122_Post3.
            _toNext = True   ' 正常終了
            Me.Close()
        End If

    End Sub

    ' -------------------------------
    ' --- [転記] ボタンクリック
    ' -------------------------------
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        ' Exceptions that Post does not catch itself, such as failures opening or reading the
        ' Access table, end here and go to CC.ShowMsg.
        Try
            Post()
        Catch ex As Exception
            CC.ShowMsg(ex.Message, "EXC")
        End Try
    End Sub

    ' -------------------------------
    ' --- [＞] ボタンクリック
    ' -------------------------------
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        Dim sbj As String = String.Empty
        Dim intIdx, intCnt As Integer

        With Me.lbxSelectable

            intIdx = Me.lbxSelectable.SelectedIndex     ' 選択されているindex
            If intIdx < 0 Then Exit Sub

            sbj = Me.lbxSelectable.SelectedItem.ToString   ' 選択項目

            ' Uses the same selection rule as btnDisSelect_Click, applied to lbxSelectable; the
            ' moved item goes to the end of lbxSelected.
            .Items.RemoveAt(intIdx)       ' 削除
            intCnt = .Items.Count         ' 残りの数
            ' もし、選択可能な項目から削除すれば、残りindexで一番低い項目を選択状態とする
            If intIdx < intCnt Then
                .SelectedIndex = intIdx
            ElseIf 0 < intCnt Then
                .SelectedIndex = intIdx - 1
            End If
        End With

        ' 選択不可能な項目に移行する
        With Me.lbxSelected
            .Items.Add(sbj)
            .SelectedIndex = .Items.Count - 1      ' 末尾の項目
        End With

    End Sub
    ' -------------------------------
    ' --- [≫] ボタンクリック
    ' -------------------------------
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        ' 選択可能 ---＞ 選択項目

        Dim intCnt As Integer
        With Me.lbxSelectable
            intCnt = .Items.Count        ' 現在選択可能の項目数

            ' 全項目を選択項目に移行する
            If 1 <= intCnt Then
                Dim i As Integer
                Dim sbj As String = String.Empty
                ' Index 0 is removed on each pass, so after intCnt passes the list is empty and
                ' the items keep their order. Example: selectable [a, b, c] added to selected [x]
                ' gives [x, a, b, c].
                For i = 0 To intCnt - 1
                    sbj = .Items(0).ToString      ' 先頭項目
                    .Items.RemoveAt(0)            ' 選択可能から削除
                    Me.lbxSelected.Items.Add(sbj)
                Next i
            Else
                Exit Sub
            End If
        End With

        ' 先頭の項目を選択する
        Me.lbxSelected.SelectedIndex = 0

    End Sub

    ' -------------------------------
    ' --- [↑] ボタンクリック
    ' -------------------------------
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        '上に移動する
        Dim sbj As String
        Dim idx As Integer

        With Me.lbxSelected
            idx = .SelectedIndex     ' 選択されているindex
            ' Both 0 (already first) and -1 (nothing selected) stop here.
            If idx <= 0 Then
                Exit Sub
            End If

            '項目の入れ替え
            sbj = .SelectedItem.ToString
            .Items(idx) = .Items(idx - 1)
            .Items(idx - 1) = sbj
            .SelectedIndex = idx - 1
        End With

    End Sub

    ' ------------------------------------------
    ' --- フォーム クローズする直前
    ' ------------------------------------------
    Private Sub Form_Closing(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                             Handles MyBase.FormClosing

        Dim frm As Form
        ' Stores Frm121 in CC.Form120 before the next form is created. This form reads CC.Form120
        ' in InitializeForm to decide how to fill its lists.
        CC.Form120 = EF120.Frm121
        If _toNext Then
            frm = New F122_Post3
        Else
            frm = New F120_Post1
        End If
        ' A next form is shown on every close, whatever caused it; _toNext only picks which one.
        frm.Show()

    End Sub

    ' ------------------------------------------
    ' --- フォーム ロード直後
    ' ------------------------------------------
    Private Sub Form_Load(ByVal sender As Object, _
                          ByVal e As System.EventArgs) _
                          Handles MyBase.Load

        ' InitializeForm depends on CC.Form120 already holding a value when this form loads.
        CC.SetForm(Me)
        InitializeForm()

    End Sub

    ' -------------------------------------------
    ' --- 初期設定：画面に現在参照しているDBの
    ' --- テーブルとフィールドを表示する
    ' -------------------------------------------
    Private Sub InitializeForm()

        Dim i As Integer

        ' There are two entry cases: Frm120 reads the columns fresh from TF120, and Frm122
        ' restores both lists saved by btnNext. Any other value leaves the lists unchanged.
        If CC.Form120 = EF120.Frm120 Then
            Dim conn As OleDbConnection
            Dim sele As String
            Dim adap As OleDbDataAdapter
            Dim data As DataTable
            Dim cols As Integer

            Me.lbxSelectable.Items.Clear()

            conn = New OleDbConnection(CC.PreCnStAc & CC.AccessOP)
            sele = "SELECT * FROM TF120"
            adap = New OleDbDataAdapter(sele, conn)
            data = New DataTable
            ' Fill opens and closes the connection itself. The whole table is read, but only its
            ' column names are used, in table order.
            adap.Fill(data)
            cols = data.Columns.Count
            If 0 < cols Then
                For i = 0 To cols - 1
                    Me.lbxSelectable.Items.Add(data.Columns(i).ColumnName)
                Next i
                lbxSelectable.SelectedIndex = 0
                ' Only one way forward stays enabled: with CC.StateNew True the user must go to
                ' the next form, otherwise the user must post here.
                If CC.StateNew Then
                    btnNext.Enabled = False
                Else
                    btnPost.Enabled = False
                End If
            Else
                CC.ShowMsg("転記元テーブルの選択が不適切です。", "EXC")
                ' Form_Closing shows F120 again.
                Me.Close()
            End If

        ElseIf CC.Form120 = EF120.Frm122 Then ' <===== このフォームから戻った場合

            Dim j As Integer
            ' The selectable list is replaced only when the saved count is positive; otherwise
            ' lbxSelectable keeps whatever it held.
            If 0 < CC.CntListSelectable Then
                Me.lbxSelectable.Items.Clear()
                With Me.lbxSelectable
                    For j = 0 To CC.CntListSelectable - 1
                        .Items.Add(CC.ListSelectable(j))
                    Next j
                    .SelectedIndex = 0
                End With
            End If

            ' The selected list is rebuilt in saved order. btnNext saves it only when at least one
            ' field was selected.
            Me.lbxSelected.Items.Clear()
            With Me.lbxSelected
                For j = 0 To CC.CntListSelected - 1
                    .Items.Add(CC.ListSelected(j))
                Next j
                .SelectedIndex = 0
            End With
            ' Posting is disabled on the return path from Frm122.
            btnPost.Enabled = False

        End If

    End Sub


    ' ---------------------------------------------
    ' --- 転記処理（データーテーブルの複数行）
    ' --- ※MySQLテーブル作成、データ書込み
    ' ---------------------------------------------
    Private Sub Post()
        Dim conn As OleDbConnection
        Dim comd As OleDbCommand
        Dim dsr As OleDbDataReader
        Dim i As Integer
        Dim j As Integer
        Dim cnt As Integer = lbxSelected.Items.Count
        Dim msg As String = String.Empty
        ' Uses the same field-count checks as btnNext, except that with more than one field the
        ' user confirms creating table CC.ToTable120.
        If cnt < 1 Then
            CC.ShowMsg("フィールドを選択してください。", "EXC")
            Exit Sub
        ElseIf cnt = 1 Then
            msg = "１つのフィールドしか選択されていませんが、転記しますか？"
            If CC.MsgCanceled(msg) Then
                Exit Sub
            End If
        Else
            msg = "新規テーブル [" & CC.ToTable120 & "] を作成してデータを転記します。"
            If CC.MsgCanceled(msg) Then
                Exit Sub
            End If
        End If

        ' Disabled for the run; both MySQL error branches below enable it again.
        btnPost.Enabled = False

        Dim fldNames(cnt - 1) As String
        For i = 0 To cnt - 1
            fldNames(i) = lbxSelected.Items(i).ToString
        Next i

        Dim flds As String = String.Empty
        Dim fldsMySql As String = String.Empty
        ' Builds two lists from the same trimmed names: flds in square brackets for the Access
        ' SELECT, and fldsMySql without brackets for the MySQL INSERT.
        For i = 0 To cnt - 1
            flds &= "[" & fldNames(i).Trim & "], "
            fldsMySql &= fldNames(i).Trim & ", "
        Next i
        flds = flds.Trim
        ' Trailing-comma removal. "[a], [b], " is trimmed to "[a], [b]," and then cut to
        ' "[a], [b]".
        flds = flds.Substring(0, flds.Length - 1)
        fldsMySql = fldsMySql.Trim
        ' Cuts the trailing comma the same way as for flds.
        fldsMySql = fldsMySql.Substring(0, fldsMySql.Length - 1)
        '   →flds = "[field1], [field2] ..., [fieldn]"
        '   →fldsMySql = "field1, field2, ..., fieldn"

        conn = New OleDbConnection(CC.PreCnStAc & CC.AccessOP)
        Dim sqlcreate As String = String.Empty ' フィールド定義のストリング
        Dim work As String
        Dim types As String
        Dim inst As String      '  INSERT文生成のため
        Dim para As String      '  INSERT文生成のため

        Me.Cursor = Cursors.WaitCursor

        ' [CREATE TABLE テーブル名 (]
        sqlcreate = "CREATE TABLE " & CC.ToTable120 & "("

        ' The Access reader opened here stays open for the whole copy, and the insert loop reads
        ' its rows one at a time.
        conn.Open()
        comd = New OleDbCommand("SELECT " & flds & " FROM TF120", conn)
        dsr = comd.ExecuteReader
        For i = 0 To cnt - 1
            ' GetFieldType gives a name such as "System.Int32". Characters 7 to 9 are the first
            ' three letters after "System.", so "System.Int32", "System.Int16" and "System.Int64"
            ' all give "INT", and "System.Single" gives "SIN". Column i here must be fldNames(i),
            ' which holds because the SELECT lists the fields in that order.
            types = dsr.GetFieldType(i).ToString.Substring(7, 3).ToUpper
            work = String.Empty
            ' Example mapping: Boolean gives tinyint(1), Byte gives tinyint unsigned, DateTime
            ' gives datetime, Decimal and Double give double, Int16/32/64 give int, and Single
            ' gives float. Any other name, such as String, becomes text.
            Select Case types
                Case "BOO"
                    work = " tinyint(1), "
                Case "BYT"
                    work = " tinyint unsigned, "
                Case "DAT"
                    work = " datetime, "
                Case "DEC", "DOU"
                    work = " double, "
                Case "INT"
                    work = " int, "
                Case "SIN"
                    work = " float, "
                Case Else     ' "STR"、"MEM"、"NUM" に適応
                    work = " text, "
            End Select
            '   →work = "[フィールド名] [データタイプ], "
            sqlcreate &= fldNames(i) & work

        Next i
        '   → sqlcreate ＝ "CREATE TABLE テーブル名 ([フィールド名] [データタイプ], .... )

        sqlcreate = sqlcreate.Trim
        ' Trim removes the final space and Substring removes the final comma. Example: fields a
        ' (Int32) and b (String) into table T give "CREATE TABLE T(a int, b text) DEFAULT
        ' CHARSET=utf8".
        sqlcreate = sqlcreate.Substring(0, sqlcreate.Length - 1) & ") DEFAULT CHARSET=utf8"
        '   → sqlcreate = "CREATE TABLE テーブル名 ([フィールド名] [デｰﾀﾀｲﾌﾟ], ... ) DEFAULT CHARSET=utf8"

        ' MySQL へフィールド定義を発行する -------------------------
        Dim mcnn As New MySqlConnection(_cnst)
        ' mcnn stays open after CREATE TABLE and is reused by every INSERT below.
        Dim mcmd As New MySqlCommand
        With mcmd
            .Connection = mcnn
            .CommandText = sqlcreate
            Try
                mcnn.Open()
                .ExecuteNonQuery()
            Catch ex As Exception
                ' When the connection or CREATE TABLE fails, everything is closed and no rows are
                ' written. The button is enabled again so the user can retry.
                mcnn.Close()
                mcnn = Nothing
                dsr.Close()
                dsr = Nothing
                conn.Close()
                conn = Nothing
                Me.Cursor = Cursors.Arrow
                CC.ShowMsg(ex.Message, "EXC")
                Me.btnPost.Enabled = True
                Exit Sub
            End Try
        End With
        mcmd = Nothing

        ' --- データ部のストリング --------------------------------
        inst = "INSERT INTO " & CC.ToTable120 & " (" & fldsMySql & ") VALUES ("
        ' Adds one placeholder per field in fldsMySql order, named "?f" plus CC.PadLeft0(i, 3).
        ' The insert loop builds each name with the same expression, so the two must stay
        ' identical.
        For i = 0 To cnt - 1
            para = "?f" & CC.PadLeft0(i.ToString, 3)
            inst &= para & ","
        Next i
        ' Removes the comma after the last placeholder before the closing parenthesis is added.
        inst = inst.Substring(0, inst.Length - 1)
        inst &= ")"

        ' --- データを書き込む -----------------------------------
        Dim mcmd2 As MySqlCommand
        Dim paraName As String
        ' j is the 1-based number of the row being written and is used only in the failure
        ' message.
        j = 1
        While dsr.Read()
            ' Creates a fresh command for each row, so parameters from the previous row never
            ' carry over.
            mcmd2 = New MySqlCommand
            mcmd2.Connection = mcnn
            mcmd2.CommandText = inst

            For i = 0 To cnt - 1
                paraName = "?f" & CC.PadLeft0(i.ToString, 3)
                ' Reader column i matches placeholder i because the SELECT and the INSERT list
                ' fields in the same order. Nulls are passed as DBNull.Value.
                If dsr.IsDBNull(i) Then
                    mcmd2.Parameters.AddWithValue(paraName, DBNull.Value)
                Else
                    mcmd2.Parameters.AddWithValue(paraName, dsr(i))
                End If
            Next

            Try
                mcmd2.ExecuteNonQuery()
                mcmd2 = Nothing
            Catch ex As Exception
                mcmd2 = Nothing
                ' A failed row closes everything and stops the copy. The message names row j, and
                ' the rows before it have already been executed.
                mcnn.Close()
                mcnn = Nothing
                dsr.Close()
                dsr = Nothing
                conn.Close()
                conn = Nothing
                Me.Cursor = Cursors.Default
                msg = j.ToString & " 番目のデータ書込みに失敗しました。" _
                 & vbCrLf & vbCrLf & ex.Message
                CC.ShowMsg(msg, "EXC")
                btnPost.Enabled = True
                Exit Sub
            End Try

            j += 1
        End While
        ' Reached once dsr.Read returns False, so every row read from TF120 was inserted. btnPost
        ' stays disabled after a successful run.
        mcnn.Close()
        mcnn = Nothing
        dsr.Close()
        dsr = Nothing
        conn.Close()
        conn = Nothing
        Me.Cursor = Cursors.Default

        msg = "新規テーブル [" & CC.ToTable120 & "] へのデータ転記を終了しました。"
        CC.ShowMsg(msg, "INF")

    End Sub

End Class
