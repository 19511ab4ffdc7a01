' Lets the user pick a database view, build or type one SELECT statement against it, check the
' result, and open it in a separate viewer form. Picking a view fills the field list. While the
' auto box is ticked, each change to the field checks, the DISTINCT choice or the condition text
' rebuilds the SQL through PutSQL. Typing in the SQL box by hand turns auto mode off, so
' hand-edited text is not overwritten; the _eventTb flag lets text written by the code pass
' without that effect. On Read, the statement is screened and executed once to count its rows,
' with an optional 5000-row cap. The count, SQL and view name are then handed to F111_TableView
' before it is shown modally.
#Region "●　インポート"
Imports MySql.Data.MySqlClient
Imports System.Data
#End Region

Public Class F114_ReadView

#Region "●　メンバー変数"
    ''' <summary>
    ''' False only while InitializeForm fills cbxSelect, so that adding items and selecting the
    ''' first one does not trigger PutSQL.
    ''' </summary>
    Private _bCbxSelect As Boolean                                          ' cbxSelectがセットされたか？
    ''' <summary>
    ''' Read from application settings when the form is created; each query below opens its own
    ''' connection with it.
    ''' </summary>
    Private _cnst As String = My.Settings.CnSt                              ' 接続文字列
    ''' <summary>
    ''' Cleared around every text change the code makes itself, so tbxSQL_TextChanged can tell those
    ''' changes apart from user typing.
    ''' </summary>
    Private _eventTb As Boolean = True                                      ' tbxSQLのTextChangedイベントの処理を行う
#End Region

#Region "●　イベント処理"

    ' 「戻る」クリック
    Private Sub btnBack_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnBack.Click
        ' Closing raises Form_Closing, which shows the menu form again.
        Me.Close()
    End Sub

    ' 「SQL文クリア」クリック
    Private Sub btnClearSQL_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles btnClearSQL.Click

        ' Suppressing the event keeps auto mode on, so the field list can still rebuild the SQL
        ' afterwards.
        _eventTb = False                                                    ' イベント無視
        tbxSQL.Clear()
        _eventTb = True                                                     ' イベント処理

        ' チェックボックスをクリア
        If chkAutoSql.Checked = True Then
            Dim i As Integer
            ' Only in auto mode: with every check removed, a later PutSQL finds nothing checked
            ' and leaves the SQL box empty.
            For i = 0 To lbxField.Items.Count - 1
                lbxField.SetItemChecked(i, False)
            Next

            ' 選択されている項目をクリア
            lbxField.SelectedIndex = -1
        End If

    End Sub

    ' 「View生成SQL文取得」クリック
    Private Sub btnCreateSql_Click(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles btnCreateSql.Click

        ' ビューが選択されていないときは処理しない
        If lbxView.SelectedIndex < 0 Then Exit Sub

        ' GetCreateSql has no error handling of its own, so a failed query raises out of this
        ' handler; an empty string comes back when no row is returned.
        Dim strSql As String = GetCreateSql()               ' 作成SQL文を取得（1行文字列）

        ' The Using block disposes the dialog after ShowDialog returns.
        Using fm As New F115_ViewSql
            fm.SQL = strSql
            fm.ShowDialog()
        End Using
    End Sub

    ' 「読出し」クリック
    Private Sub btnRead_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnRead.Click

        Dim iCount As Integer                                           ' レコード件数
        Dim strView As String                                           ' ビュー名
        Dim strSql As String                                            ' 全SQL文

        ' チェック
        If lbxView.SelectedIndex < 0 Then
            CC.ShowMsg("ビューを選択してください。", "EXC")
            Return
        End If
        ' The view name is only passed on to the viewer; the SQL actually run is whatever is in
        ' tbxSQL.
        strView = lbxView.SelectedItem.ToString
        strSql = tbxSQL.Text.Trim
        If strSql.Length = 0 Then
            CC.ShowMsg("SQL文を入力してください。", "EXC")
            Return
        End If
        ' ToUpper makes the test case-insensitive, and the word is matched anywhere in the text,
        ' not only as a keyword.
        If strSql.ToUpper.Contains("DROP") Then
            CC.ShowMsg("[DROP] を含むSQL文は取り扱えません。", "EXC")
            tbxSQL.Focus()
            Return
        End If
        ' A second statement after a ";" would run with the first, so only one is taken.
        If strSql.TrimEnd(";"c).Contains(";") Then
            CC.ShowMsg("複数のSQL文は取り扱えません。", "EXC")
            tbxSQL.Focus()
            Return
        End If

        ' ダイアログの生成と表示
        iCount = 0
        ' The form stays disabled through both the row count and the modal viewer, and is enabled
        ' again below whether or not the check succeeds.
        Me.Enabled = False

        ' iCount is passed ByRef and comes back as the row count, or as 5000 when the user
        ' accepted the cap.
        If CheckBeforeRead(strSql, iCount) = True Then
            ' The viewer's default instance is set up through these members before it is shown;
            ' Type marks the source as a view.
            F111_TableView.Count110 = iCount
            F111_TableView.SQL110 = strSql
            F111_TableView.Table110 = strView
            F111_TableView.Type = "ビュー"
            F111_TableView.ShowDialog()
        End If

        Me.Enabled = True
    End Sub

    ' cbxSelect（ComboBox）の選択項目が変わった
    Private Sub cbxSelect_SIChanged(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles cbxSelect.SelectedIndexChanged
        If _bCbxSelect = True Then
            PutSQL()
        End If
    End Sub

    ' チェックボックスのチェック状態の変化
    Private Sub chkAutoSql_CheckedChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles chkAutoSql.CheckedChanged
        ' Ticking the box rebuilds the SQL at once; unticking it makes PutSQL return immediately
        ' and leaves the text as it is.
        PutSQL()
    End Sub

    ' フォームのクローズ
    Private Sub Form_Closing(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        F050_Menu.Show()
    End Sub

    ' フォームのロード
    Private Sub Form_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load

        Call CC.SetForm(Me)                     ' フォームの初期化
        Call InitializeForm()                   ' リストの初期化
    End Sub

    ' lbxFieldのアイテムのチェックの変更中
    Private Sub lbxField_ItemCheck(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lbxField.ItemCheck

        ' *（ワイルドカード）処理
        If lbxField.Items(0).ToString = "*" Then
            ' ItemCheck fires before the new state is applied, which is why e.NewValue is tested;
            ' the effect keeps "*" and the named fields mutually exclusive.
            Select Case e.Index
                Case 0
                    If e.NewValue = CheckState.Checked Then
                        Dim i As Integer
                        ' Each SetItemChecked here re-enters this handler, but with NewValue
                        ' Unchecked it does nothing.
                        For i = 1 To lbxField.Items.Count - 1
                            lbxField.SetItemChecked(i, False)
                        Next
                    End If

                Case Else
                    If e.NewValue = CheckState.Checked Then
                        ' Checking any single field drops the "*" wildcard.
                        lbxField.SetItemChecked(0, False)
                    End If

            End Select
        End If

    End Sub

    ' lbxField（CheckedListBox）の選択項目が変わった
    Private Sub lbxField_SIChanged(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles lbxField.SelectedIndexChanged

        ' With CheckOnClick set, a click both selects and toggles an item, so this is where field
        ' changes reach the SQL text.
        PutSQL()
    End Sub

    ' ビューリストクリック
    Private Sub lbxView_SIChanged(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles lbxView.SelectedIndexChanged

        ' Clearing or deselecting the list gives -1, and then there is nothing to load.
        If lbxView.SelectedIndex < 0 Then Exit Sub

        ' The field list must be filled first, because PutSQL reads its checks.
        Call PutFieldList()
        Call PutSQL()
    End Sub

    ' テキストボックスがフォーカスを受け取る
    Private Sub TB_Enter(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles _
                                    tbxCondition.Enter, _
                                    tbxSQL.Enter

        Dim tb As TextBox = DirectCast(sender, TextBox)
        ' Selecting all the text on focus lets a typed entry replace the old text.
        tb.SelectAll()
    End Sub

    Private Sub tbxCondition_KeyDown(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyEventArgs) _
                                        Handles tbxCondition.KeyDown
        CC.CtrlKeyDown(Me, e)
    End Sub

    Private Sub tbxCondition_TextChanged(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles tbxCondition.TextChanged
        PutSQL()
    End Sub

    Private Sub tbxSQL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbxSQL.KeyPress
        ' Swallowing Enter keeps the statement free of a line break and moves focus to Read
        ' without running it.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            btnRead.Focus()
        End If
    End Sub

    Private Sub tbxSQL_TextChanged(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles tbxSQL.TextChanged

        If _eventTb = True Then
            ' Any user edit switches auto mode off, so later changes to the fields, DISTINCT or
            ' condition no longer overwrite the hand-written statement.
            If chkAutoSql.Checked Then chkAutoSql.Checked = False
        End If
    End Sub

#End Region

#Region "●　内部処理"

    '   <summary>
    '   読込み前チェック（レコード件数を取得を含む）
    '   </summary>
    '   <param name="vsql">SQL文</param>
    '   <param name="vcount">レコード件数</param>
    '   <returns>true=成功 false=失敗</returns>
    '   <remarks></remarks>
    Private Function CheckBeforeRead(ByVal vsql As String, _
            ByRef vcount As Integer) As Boolean

        ' Counting starts from the caller's value; btnRead_Click passes 0.
        Dim cnt As Integer = vcount                                 ' 0件なら、空のテーブルまたはエラー
        Dim iCnt As Integer                                         ' 列数
        Dim i As Integer                                            ' カウンター
        Dim strName As String                                       ' ビュー列名

        ' まず、ビュー列にカラム名＝別名を５つまで作成
        ' しておかないとエラーになる（特に作成SQL生成機能使用時）
        Using cn As New MySqlConnection(_cnst)
            Try
                cn.Open()
                Using cm As New MySqlCommand(vsql, cn)
                    Dim rd As MySqlDataReader                               ' データリーダーオブジェクト
                    ' The whole query is executed here only to check its columns and count its
                    ' rows.
                    rd = cm.ExecuteReader()
                    iCnt = rd.FieldCount                                    ' ビュー列数

                    ' 列数が０ならエラー
                    If iCnt < 1 Then
                        rd.Close() : rd = Nothing
                        CC.ShowMsg("読出す列が存在しません。", "EXC")
                        Return (False)

                    Else
                        ' データリーダーの列名で未定義があるとエラーになるため
                        strName = String.Empty
                        For i = 0 To iCnt - 1                           '定義されているか確認
                            strName = rd.GetName(i)
                            ' The position is reported 1-based, so a blank name in the third
                            ' column is reported as column 3.
                            If strName.Trim.Length = 0 Then
                                rd.Close() : rd = Nothing               '【注意】非常に重要！
                                Dim str As String = CStr(i + 1) & " 番目の列名が不適切です。"
                                CC.ShowMsg(str, "EXC")
                                Return (False)
                            End If
                        Next
                    End If

                    ' データ読出ししてレコード件数を取得
                    Do While rd.Read()
                        ' Each row is read only to count it; the loop stops when Read returns
                        ' False.
                        cnt = cnt + 1
                    Loop

                    rd.Close() : rd = Nothing
                End Using

            Catch ex As Exception
                CC.ShowMsg(ex.Message, "EXC")
                ' Enables the form that btnRead_Click disabled, so the user can correct the SQL in
                ' tbxSQL, which gets focus.
                Enabled = True
                tbxSQL.Focus()
                Return (False)

            Finally
                ' Runs on every exit from the Try, including the early Returns.
                cn.Close()
            End Try
        End Using

        ' 件数が０なら戻る（処理終了）
        If cnt = 0 Then
            CC.ShowMsg("テーブルデータがありません。", "EXC")
            Return (False)
        End If

        ' データ件数制限をかける
        If 5000 < cnt Then
            Dim str As String = "データ数が " & cnt.ToString & "件と多いので、" & 5000.ToString & "件に絞って読み出しますが、よろしいですか？"
            If CC.MsgCanceled(str) = True Then
                If CC.MsgCanceled("全件のデータを読み出しますか？", True) = True Then
                    CC.ShowMsg("データ読出しを中止します。", "INF")
                    Return (False)
                End If

            Else           ' キャンセルメッセージを出しておきながら「OK」が押されたときの処理
                cnt = 5000
            End If
        End If

        ' 戻り値設定
        vcount = cnt
        ' vcount is written only on success; every False return leaves the caller's value
        ' unchanged.
        Return (True)

    End Function

    '   <summary>
    '   ビュー生成時のSQL文を取得
    '   </summary>
    '   <returns>１行の文字列</returns>
    '   <remarks></remarks>
    Private Function GetCreateSql() As String

        ' Stays empty when the query returns no row.
        Dim sMysql As String = String.Empty                         ' SQL文
        Dim strView As String = lbxView.SelectedItem.ToString       ' ビュー名

        ' 接続オブジェクト作成
        Using cn As New MySqlConnection(_cnst)

            ' コマンドオブジェクト作成
            Dim cmSql As String = "SHOW CREATE VIEW " & strView
            Using da As New MySqlDataAdapter(cmSql, cn)
                Dim dt As New DataTable       ' データテーブルオブジェクト
                ' Fill opens and closes the connection itself, so cn is never opened explicitly
                ' here.
                da.Fill(dt)
                ' Only the first row is read; its "Create View" column is the one MySQL returns
                ' for SHOW CREATE VIEW.
                If 0 < dt.Rows.Count Then
                    ' データがあれば、String型の入れ物に格納
                    sMysql = dt.Rows(0).Item("Create View").ToString        ' 一行にまとまった文字列
                End If
            End Using
        End Using

        Return (sMysql)

    End Function

    '   <summary>
    '   lbxViewを作成
    '   </summary>
    '   <remarks></remarks>
    Private Sub FillLbxView()

        Dim al As List(Of String)       ' ビュー名リスト
        al = CC.GetViewList()
        If 0 < al.Count Then
            Dim i As Integer
            For i = 0 To al.Count - 1
                Me.lbxView.Items.Add(al(i))
            Next

            ' Selecting the first view raises lbxView_SIChanged, which loads its fields before
            ' InitializeForm turns auto mode on.
            Me.lbxView.SelectedIndex = 0
        End If

    End Sub

    '   <summary>
    '   フォーム初期化
    '   </summary>
    '   <remarks></remarks>
    Private Sub InitializeForm()

        ' CheckOnClick makes one click toggle a field's check instead of only selecting it.
        Me.lbxField.CheckOnClick = True
        _bCbxSelect = False
        Me.cbxSelect.Items.Add("なし")
        Me.cbxSelect.Items.Add("DISTINCT")
        ' "なし" means no modifier; PutSQL turns it into a single space.
        Me.cbxSelect.SelectedIndex = 0
        _bCbxSelect = True
        Call FillLbxView()                      ' ビュー名リストの作成
        ' If the box was unchecked, this raises CheckedChanged, and PutSQL writes the first
        ' statement from the field list that is already loaded.
        Me.chkAutoSql.Checked = True


    End Sub

    '   <summary>
    '   lbxField（フィールド一覧）にフィールドをセットする
    '   </summary>
    '   <remarks></remarks>
    Private Sub PutFieldList()

        Dim i As Integer
        Dim strview As String
        Dim al As List(Of String)

        ' Both resets raise events that call PutSQL; the final text is rebuilt by
        ' lbxView_SIChanged once the new fields are in place.
        Me.tbxCondition.Clear()
        Me.cbxSelect.SelectedIndex = 0

        ' lbxFieldを初期化
        ' フィールド一欄にフィールドをセット
        strview = Me.lbxView.SelectedItem.ToString
        Me.lbxField.Items.Clear()
        al = CC.GetFieldList(strview)
        If 0 < al.Count Then
            ' "*" always sits at index 0, and lbxField_ItemCheck relies on that to treat it as the
            ' wildcard.
            Me.lbxField.Items.Add("*")
            For i = 1 To al.Count
                Me.lbxField.Items.Add(al.Item(i - 1))
                Me.lbxField.SetItemChecked(i - 1, True)
            Next

            ' Each SetItemChecked re-enters lbxField_ItemCheck. Checking "*" last unchecks every
            ' field, so a new view starts with only "*" checked and the SQL reads "SELECT * FROM"
            ' followed by the view name.
            Me.lbxField.SetItemChecked(0, True)
        End If

    End Sub

    '   <summary>
    '   tbxSql（SQL文記入箇所）にSQL文を表示
    '   </summary>
    '   <remarks></remarks>
    Private Sub PutSQL()

        ' 実行時自動作成が選択されていないときは処理しない
        If chkAutoSql.Checked = False Then Exit Sub

        ' ビューが選択されていないときは処理しない
        If Me.lbxView.SelectedIndex < 0 Then Exit Sub

        Dim i As Integer
        Dim strview As String
        Dim strField As String
        Dim cbxSel As String
        Dim condition As String
        Dim clb As CheckedListBox


        strview = Me.lbxView.SelectedItem.ToString
        cbxSel = Me.cbxSelect.Text
        If cbxSel = "なし" Then
            cbxSel = " "
        Else
            cbxSel = " " & cbxSel & " "
        End If

        condition = Me.tbxCondition.Text.Trim

        ' SQL文の作成
        strField = String.Empty
        clb = Me.lbxField

        ' すべてのチェックマークが外れている場合、テキストボックスをクリアして戻る
        If clb.CheckedItems.Count = 0 Then
            _eventTb = False                                                    ' イベント無視
            tbxSQL.Clear()
            _eventTb = True                                                     ' イベント処理
            Exit Sub
        End If

        ' カラムを抽出
        For i = 0 To clb.Items.Count - 1
            If clb.GetItemChecked(i) = True Then
                strField = strField & "," & clb.Items(i).ToString
            End If
        Next
        ' Drops the leading comma; the check above guarantees at least one checked item, so the
        ' string is never empty here.
        strField = strField.Substring(1)
        clb = Nothing

        _eventTb = False                                                    ' イベント無視
        ' Example: view v1, DISTINCT, fields a and b checked, condition "WHERE a > 1" gives
        ' "SELECT DISTINCT a,b FROM v1 WHERE a > 1". With "なし" and no condition it gives "SELECT
        ' a,b FROM v1 " with a trailing space. The condition is appended as typed, so it must
        ' carry its own clause keyword.
        Me.tbxSQL.Text = "SELECT" & cbxSel & strField & " FROM " & strview & " " & condition
        _eventTb = True                                                     ' イベント処理

    End Sub

#End Region

End Class
