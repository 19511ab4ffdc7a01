' Builds a MySQL CREATE TABLE statement from a table name text box and a DataGridView in which
' each row describes one column, then runs it against the database named by the CnSt connection
' string setting. Grid events keep rows editable: type cells get their combo items when rows are
' added or entered, picking a type locks or unlocks the size, unsigned and zerofill cells, size
' text is validated per type, and the move and delete buttons follow the selected row's position.
' On Create the chain is CheckTxtTable, GetLstColumn, GetSql (with GetSqlDetail and GetSqlPKey), a
' confirmation, then CreateTable. Each step shows its own message and returns False, an empty list
' or an empty string to stop the chain. The grid's last row is the new-row line, so "Rows.Count -
' 2" marks the last real row throughout.
Imports PrilaDex.CC

Imports MySql.Data.MySqlClient

Public Class F100_CreateTable

#Region "定数"

    '** テーブル作成画面(F100_CreateTable) **
    '--- 定数 ---
    'カラム名(列ヘッダー)
    Const CLM_AIC As String = "clmAInc"
    ''' <summary>
    ''' Cells are looked up by these strings, so they must equal the Name of the grid's columns; an
    ''' unknown name makes the Cells indexer throw when a row is read.
    ''' </summary>
    Const CLM_DEF As String = "clmDefault"
    Const CLM_NAM As String = "clmName"
    Const CLM_NNL As String = "clmNNull"
    Const CLM_PKY As String = "clmPKey"
    Const CLM_SIZ As String = "clmSize"
    Const CLM_TYP As String = "clmType"
    Const CLM_UNQ As String = "clmUniq"
    Const CLM_UNS As String = "clmUnsigned"
    Const CLM_ZFL As String = "clmZerofill"
    'SQL文のキーワード
    Const STR_AIC As String = "auto_increment"
    ''' <summary>
    ''' Each keyword is appended to a column clause after a single space, exactly as written here.
    ''' </summary>
    Const STR_DEF As String = "default"
    Const STR_NNL As String = "not null"
    Const STR_PKY As String = "primary key"
    Const STR_UNQ As String = "unique"
    Const STR_UNS As String = "unsigned"
    Const STR_ZFL As String = "zerofill"
    'データ型(MySQL)
    Const TYP_BIG As String = "bigint"
    ''' <summary>
    ''' The type constants are compared with the text of the type cell, so a type whose item text
    ''' matches none of them falls to the Case Else branches in the Select Case blocks below.
    ''' </summary>
    Const TYP_BIT As String = "bit"
    Const TYP_CHR As String = "char"
    Const TYP_DAT As String = "date"
    Const TYP_DBL As String = "double"
    Const TYP_DEC As String = "decimal"
    Const TYP_DTM As String = "datetime"
    Const TYP_FLT As String = "float"
    Const TYP_INT As String = "int"
    Const TYP_LTX As String = "longtext"
    Const TYP_MIN As String = "mediumint"
    Const TYP_MTX As String = "mediumtext"
    Const TYP_SIN As String = "smallint"
    Const TYP_TIM As String = "time"
    Const TYP_TIN As String = "tinyint"
    Const TYP_TST As String = "timestamp"
    Const TYP_TTX As String = "tinytext"
    Const TYP_TXT As String = "text"
    Const TYP_VCH As String = "varchar"

#End Region

#Region "変数"

    '** テーブル作成画面(F100_CreateTable) **
    '--- データベース変数 ---
    Private _cnst As String = My.Settings.CnSt
    'コンボボックス
    Private _editctrl As DataGridViewComboBoxEditingControl
    ''' <summary>
    ''' Row index of the type cell whose editing control was last shown; dgvCbx_SIChanged applies
    ''' SetDgvColumn to this row. It stays -1 until the first type edit.
    ''' </summary>
    Private _gridRI As Integer = -1

#End Region

#Region "構造体"

    ''' <summary>
    ''' One grid row's settings as read by GetLstColumn; the size and default strings are trimmed,
    ''' and an empty def means no default clause is written.
    ''' </summary>
    Private Structure SColumn
        Dim clmname As String '列名
        Dim clmtype As String 'データ型
        Dim unsign As Boolean 'Unsigned
        Dim zerofill As Boolean 'Zerofill
        Dim dsize As String 'Size
        Dim pkey As Boolean '主キー
        Dim autoInc As Boolean '自動増分
        Dim [notnull] As Boolean 'NOT NULL
        Dim unique As Boolean 'UNIQUE
        Dim def As String             'デフォルト値
    End Structure

#End Region

#Region "フォーム関連"

    '■ 閉じるボタンを無効にする
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' OR-ing the flag keeps the base class styles; the form can still close through
            ' Me.Close in btnBack_Click.
            Const CS_NOCLOSE As Integer = &H200

            Dim CP As CreateParams = MyBase.CreateParams
            CP.ClassStyle = CP.ClassStyle Or CS_NOCLOSE
            Return CP
        End Get
    End Property

    '■ 閉じるボタンの動作
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, so the menu form reappears whenever this form goes away.
        F050_Menu.Show()
    End Sub

    '■ フォーム起動
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CC.SetForm(Me)
        ' Mono's grid moves its current cell to the first cell when the form's BindingContext is
        ' first made, which a combo cell's Items does on entering the type cell; made here instead.
        BindingContext = New BindingContext()
        '画面初期化
        InitializeForm()
    End Sub

#End Region

#Region "テキストボックス イベント"

    '■ Enter時に全選択
    Private Sub TB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTable.Enter
        ' With the old name fully selected, typing replaces it rather than appending to it.
        CType(sender, TextBox).SelectAll()
    End Sub

    '■ KeyDown時 Ctrl+?キー押下
    Private Sub TB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTable.KeyDown
        CC.CtrlKeyDown(Me, e)
    End Sub

#End Region

#Region "ボタン イベント"

    '<< clmType(データ型) >>
    'Sub
    '　SetItems2DataTypeCell : セルタイプのグリッドのCboBoxcolumnにユーザー定数配列CC.TYPCOLの各値を
    '                          入力する。
    '　SetDgvColumn          : データ型を元にグリッドの読み取り専用を設定する。
    'インスタンス
    '　_editctrl             : グリッドのコンボボックスカラムのコントロール
    '　_gridRI               : グリッドのコンボボックスカラムの行インデックス

    '<< btnBack(戻る) >>
    'Sub
    '　btnBack_Click      : フォームクローズ

    '<< btnCreate(作成) >>
    'Sub
    '　btnCreate_Click    : テーブル作成

    '<< btnDelete(行削除) >>
    'Sub
    '　btnDelete_Click    : グリッドの選択されている行の削除

    '<< btnDown,btnUp(移動) >>
    'Sub
    '　btnDown_Click       : グリッドの選択されている行をひとつ下に移動

    '<< btnClear(クリア) >>
    'Sub
    '　btnClear_Click      : グリッドクリア

    '<< テーブル作成 >>
    'Sub
    '　btnCreate_Click : テーブル作成メソッドCreateTableを呼ぶ。
    ' Var
    '　Sql        : CREATE TABLE文
    '　lstClm     : SColumn構造体の要素を列ごとに列挙するIList(Of T)汎用リスト
    '　table      : 入力されたテーブル名
    '　result     : 表作成の成否
    ' CFunction
    '　CheckTxtTable  : テキストボックスの値チェック
    '　GetSql         : CREATE TABLE文取得
    '　GetLstColumn   : SColumn構造体の要素を列ごとに列挙するIList(Of T)汎用リスト取得
    ' CMethod
    '　CreateTable    : CREATE TABLE文を実行する。

    'clmType(データ型)
    '<<グリッド入力状態定型処理>>
    '　grdView_RowsAdded      : 行追加イベントでclmTypeにコンボボックスの項目配列を入力する。

    '<KEYイベント>
    '　grdView_CellEnter      : コンボボックスを展開状態にする。

    'clmSize
    '<KEYイベント>
    '　grdView_CellValidating : clmSizeセル値チェック CMethod CheckDgvClmSize。

    '<< 移動ボタン btnUp, btnDown >>
    'Sub
    '　btnUp_Click        : 選択行を１つ上にする。
    '　btnDown_Click      : 選択行を１つ下にする。

    '<< 上下移動、行削除ボタン btnDelete btnDown btnUp >>
    'Sub
    '　EnableBtnUpDown      : 対象行が最上部の時btnUpをDisableにする。
    '　　　　　　　　　　　　　　グリッドの行数が2個以下の時btnDown をDisableにする。
    '　　　　　　　　　　　　　　対象行が最下部の時btnDown をDisable。
    '　grdView_SelectionChanged : グリッドの選択行が変わった時EnableBtnUpDown実行。

    '<< 編集終了定型処理 >>
    'Sub
    '　grdView_EditingControlShowing : clmTypeComboeditControl(ComboBox)の有効化
    '　grdView_CellEndEdit           : clmTypeComboeditControl(ComboBox)の無効化

    '<< 初期化時ボタンコントロール >>
    'Status
    '　Enabled : False btnUp   btnDown
    '　Visible : False lblTest

#Region "btn 戻る"

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Close raises FormClosing, which shows the menu form again.
        Me.Close()
    End Sub

#End Region

#Region "btn クリア"

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If CC.MsgCanceled("画面をクリアーします。") Then
            'キャンセルされた
            Exit Sub
        End If

        ' ClearForm removes the grid rows but leaves the table name text as it is.
        ClearForm()
    End Sub

#End Region

#Region "btn テーブル作成"

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        ' Cleared on each attempt; InitializeForm keeps this label hidden.
        lblTest.Text = String.Empty

        'テーブル名チェック
        Dim table As String = txtTable.Text.Trim()
        ' On failure CheckTxtTable has already shown a message and focused the text box, including
        ' when a table of the same name exists with any letter case.
        If Not CheckTxtTable(table) Then
            'チェックNG
            Exit Sub
        End If

        'IList(Of SColumn構造体)作成
        Dim lstClm = GetLstColumn()
        ' An empty list is GetLstColumn's only failure signal.
        If lstClm.Count = 0 Then
            'ErrorMsg:表示済み(GetLstColumn)
            Exit Sub
        End If

        'CREATE TABLE文取得
        Dim sql As String = GetSql(lstClm, table)
        ' An empty string is GetSql's failure signal; any message has already been shown there.
        If sql.Length = 0 Then
            'ErrorMsg:表示済み(GetSql)
            Exit Sub
        End If

        'CREATE TABLE文実行
        If Not CC.MsgCanceled("表示されているテーブルを作成します。") Then
            Dim result As Boolean = True
            ' CreateTable sets result False when the connection or the statement throws.
            CreateTable(sql, result)
            ' On failure the grid is kept so the user can correct the rows and try again.
            If result Then
                'テーブル作成成功なら初期化後、テーブル名入力欄にフォーカスを当てる。
                ClearForm()
            End If
        End If
    End Sub

#End Region

#Region "btn 行削除"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim rowcount As Integer
        ' With 3 rows (2 real rows plus the new-row line) and the new-row line selected, rowindex
        ' is 2 and 3 < 2 + 2, so the second check exits without deleting.
        Dim rowindex As Integer = grdView.SelectedRows(0).Index

        If rowindex < 0 Then
            'セル選択されていない
            Exit Sub
        ElseIf grdView.Rows.Count < rowindex + 2 Then
            '選択された行の次の行が新規行
            Exit Sub
        ElseIf CC.MsgCanceled("選択されている行を削除します。") Then
            'キャンセルされた
            Exit Sub
        Else
            grdView.Rows.RemoveAt(rowindex)
        End If

        ' Reselects after removal. Example: 4 rows before, rowindex 2 deleted leaves 3 rows; 2 = 3
        ' - 1 is the new-row line, so row 1 (the last real row) is selected. Otherwise the row
        ' that moved into rowindex is selected. When only the new-row line is left, nothing is
        ' selected.
        rowcount = grdView.Rows.Count

        If 1 < rowcount Then
            If rowindex = rowcount - 1 Then
                '削除された行が末行なら、既末行が選択されるようにする。
                grdView.Rows(rowindex - 1).Selected = True
            Else
                grdView.Rows(rowindex).Selected = True
            End If
        End If

        ' Focus returns to the delete button so repeated presses keep deleting.
        btnDelete.Focus()
    End Sub

#End Region

#Region "btn 下へ・上へ"

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim rowcount As Integer '行数
        Dim vdgvr As DataGridViewRow
        Dim firstScrollIndex As Integer '表示されている最初の行indexのグリッド全体における順序

        ' Selection is by whole row here, so SelectedRows(0) is the row being moved.
        Dim rowindex As Integer = grdView.SelectedRows(0).Index
        rowcount = grdView.Rows.Count

        If (rowindex <> -1) Then
            ' rowcount - 2 is the last real row; a row cannot move below it into the new-row line.
            If rowindex = rowcount - 2 Then
                Exit Sub
            Else
                ' The row below is removed and reinserted above, so the selected row moves down.
                ' Example rowindex 1: row 2 is taken out and inserted at 1, leaving the formerly
                ' selected row at 2.
                vdgvr = grdView.Rows(rowindex + 1)
                grdView.Rows.RemoveAt(rowindex + 1)
                grdView.Rows.Insert(rowindex, vdgvr)

                '再表示された後、縦スクロールbarが上部にある場合(firstScrollIndex=0)
                'Down ボタンを押し続けると最初にdatagridviewの表示が下に動かないことの対策
                firstScrollIndex = grdView.FirstDisplayedScrollingRowIndex
                ' Example: first displayed row 0 and rowindex 15 give 0 + 15 < 16, so the first
                ' displayed row becomes 15 + 2 - 16 = 1 and the moved row at 16 comes into view.
                If firstScrollIndex + 16 - 1 < rowindex + 1 Then
                    grdView.FirstDisplayedScrollingRowIndex = rowindex + 2 - 16
                End If

                '再表示された後、表示位置は1行下がるが選択状態は動いた行を選択する
                grdView.ClearSelection()
                ' Selecting the moved row raises SelectionChanged, which updates the Enabled state
                ' checked just below.
                grdView.Rows(rowindex + 1).Selected = rowindex < rowcount - 2
                '↑最終行に移動時rowindex + 1 = rowcount - 1なのでFalse.

                'btnDownをEnableにする場合はbtnDownをフォーカス可能にしておく
                'Downボタンを押し続ける時のdatagridviewの選択行が上部にある場合の対策
                If btnDown.Enabled Then
                    ' By this point EnableBtnUpDown has set the buttons for the new position, so
                    ' focus goes to whichever move button is still usable.
                    btnDown.Focus()
                Else
                    btnUp.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim vdgvr As DataGridViewRow
        Dim firstScrollIndex As Integer '表示されている最初の行indexのグリッド全体における順序

        ' The same swap as btnDown_Click in the other direction; the row above is moved below the
        ' selected one.
        Dim rowindex As Integer = grdView.SelectedRows(0).Index

        ' Covers both the first row and -1.
        If rowindex < 1 Then
            '先頭行が選択されている
            Exit Sub
        Else
            vdgvr = grdView.Rows(rowindex - 1)
            ' Example rowindex 3: removing row 2 shifts the selected row to 2, and reinserting the
            ' removed row at 3 puts it just below.
            grdView.Rows.RemoveAt(rowindex - 1)
            grdView.Rows.Insert(rowindex, vdgvr)

            '再表示された後、縦スクロールbarが下部にある場合
            'Up ボタンを押し続けると最初にdatagridviewの表示が上に動かないことの対策
            firstScrollIndex = grdView.FirstDisplayedScrollingRowIndex
            ' Example: rowindex 5 with first displayed row 5 gives 4 < 5, so the view scrolls up
            ' to row 4 and the moved row stays visible.
            If rowindex - 1 < firstScrollIndex Then
                grdView.FirstDisplayedScrollingRowIndex = rowindex - 1
            End If

            '再表示された後、表示位置は1行上がるが選択状態は動いた行を選択する
            grdView.ClearSelection()
            ' Selecting row rowindex - 1 raises SelectionChanged, which resets the move buttons.
            grdView.Rows(rowindex - 1).Selected = True

            'btnUpをEnableにする場合はbtnUpをフォーカス可能にしておく
            'Upボタンを押し続ける時のdatagridviewの選択行が最下部にある場合の対策
            If btnUp.Enabled Then
                btnUp.Focus()
            Else
                btnDown.Focus()
            End If
        End If
    End Sub

#End Region

#End Region

#Region "grdView(DataGridView) イベント"

    'grdView_EditCtrlShow       clmType(データ型)フォーカスによるコンボボックス展開状態にする。
    'grdView_CellEndEdit        clmType(データ型)コンボイベントの無効化
    'grdView_SelectionChanged : アクティブな行により、btnUp, btnDownのEnabled変更。
    'grdView_RowsAdded          行追加されたら、clmTypeにコンボボックス項目を設定する。
    'grdView_CellValidating   : clmSize取得値=数値
    'grdView_CellEnter        : clmType取得時、コンボボックスを展開状態にする。

#Region "grdView 編集終了時処理"

#Region "clmType"

    '▼ コンボボックスフォーカス
    Private Sub grdView_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdView.CellEnter
        ' Column index 1 is clmType only because of the column order in the Designer's
        ' AddRange; reordering the columns silently breaks this check. Beginning the edit and
        ' dropping the editing control's list down shows the list at once on entering the cell.
        If e.ColumnIndex = 1 Then
            ' Mono's grid raises no RowsAdded for a row the user starts in the new-row line, so
            ' such a row gets its type items here.
            SetItems2DataTypeCell(grdView.Rows(e.RowIndex).Cells(CLM_TYP))
            'コンボボックスのフォーカス時コンボボックス展開
            If grdView.BeginEdit(False) Then CType(grdView.EditingControl, ComboBox).DroppedDown = True
        End If
    End Sub

#End Region

#Region "clmSize"

    Private Sub grdView_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdView.CellValidating
        ' Like the check in grdView_CellEnter, this relies on the column order rather than the
        ' name CLM_SIZ.
        If e.ColumnIndex = 4 Then
            ' Skipping the check when the back button is taking focus means a bad size cannot
            ' cancel validation and hold the form open.
            If ActiveControl.Name = "btnBack" Then Exit Sub 'btnBack押下に対処

            'clmSize
            CheckDgvClmSize(e.RowIndex, e)
        End If
    End Sub

#End Region

#End Region

#Region "行追加・削除・選択"

#Region "clmType"

    '▼ 行が追加された時、ユーザー定数CC.TYPCOL配列の要素をclmTypeセルに入力する。
    '　よってコンボボックスの項目最新化が保てる。
    Private Sub grdView_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles grdView.RowsAdded
        ' Only the row just above the new-row line is filled, whichever rows the event reports.
        ' For rows reinserted by btnUp or btnDown, SetItems2DataTypeCell exits early because their
        ' items are already there.
        Dim rowcount As Integer = grdView.Rows.Count

        'rowcount - 1は新規行なので、rowcount - 2が追加された行
        If 1 < rowcount Then
            Dim Row As DataGridViewRow = grdView.Rows(rowcount - 2)
            Dim Cell As DataGridViewCell = Row.Cells(CLM_TYP)
            SetItems2DataTypeCell(Cell)
        End If
    End Sub

#End Region

#Region "btnDown, btnUp"

    '▼ btnDown, btnUpのEnabled制御 行数2以下の時、btnDownは常にDisable
    Private Sub grdView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdView.SelectionChanged
        ' Index -1 is passed when only the new-row line exists or nothing is selected;
        ' EnableBtnUpDown then disables all three buttons.
        Dim rowindex As Integer

        'アクティブになったレコードでの移動カラムEnabled状態設定
        If 1 < grdView.Rows.Count AndAlso 0 < grdView.SelectedRows.Count Then
            rowindex = grdView.SelectedRows(0).Index
        Else
            rowindex = -1
        End If

        EnableBtnUpDown(rowindex)
    End Sub

#End Region

#End Region

#End Region

#Region "ユーザー定数 関数"

    ''' <summary>
    ''' Returns False for the string, date/time and decimal types listed; every other text,
    ''' including bit and any unknown type, is treated as allowing auto_increment.
    ''' </summary>
    Private Function CheckAutoIncrement(ByVal vtype As String) As Boolean
        Select Case vtype
            Case TYP_CHR, TYP_DAT, TYP_DTM, TYP_LTX, _
                 TYP_MTX, TYP_TIM, TYP_TST, TYP_TTX, TYP_TXT, TYP_VCH, TYP_DEC
                '自動増分不可
                Return False
            Case Else
                '自動増分可
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Checks run in order and the first failure selects the offending row and returns False. The
    ''' two warnings use OK/Cancel with Cancel as the default button, so only an explicit OK lets
    ''' the column through.
    ''' </summary>
    Private Function CheckSColumn(ByVal vidx As Integer, ByVal vclm As SColumn) As Boolean
        Dim prmsg As String

        With vclm
            Dim dtype As String = .clmtype
            Dim dsize As String = .dsize

            prmsg = "[" & .clmname & "]カラム"

            If dtype.Length = 0 Then
                'データ型([データ型]カラム)未入力
                grdView.ClearSelection()
                grdView.Rows(vidx).Selected = True
                ShowMsg(prmsg & "のデータ型が設定されていません。")
                Return False
            End If

            ' And evaluates both operands, which is harmless here because both are plain field
            ' reads.
            If 0 < .def.Length And .pkey = True Then
                'チェック：DEFAULT値と主キーが同時付与
                grdView.ClearSelection()
                grdView.Rows(vidx).Selected = True
                Dim msg1 As String = prmsg & "で、主キーにDEFAULT値が設定されていますが、" & vbCrLf &
                                                     "この設定でよろしいですか。"
                If MessageBox.Show(msg1, "MySQL", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.OK Then
                    Return False
                End If
            End If

            If 0 < .def.Length And .unique = True Then
                'チェック：DEFAULT値とUNIQUE同時付与
                grdView.ClearSelection()
                grdView.Rows(vidx).Selected = True
                Dim msg2 As String = prmsg & "で、DEFAULT値が設定されていて、UNIQUEがチェックされていますが、" & vbCrLf &
                                                     "この設定でよろしいですか。"
                If MessageBox.Show(msg2, "MySQL", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.OK Then
                    Return False
                End If
            End If

            ' Only varchar needs a size here; an empty size on char or the numeric types is
            ' accepted and no parentheses are written.
            If (dtype = TYP_VCH) AndAlso (dsize.Length = 0) Then
                'varchar型のSize未入力
                grdView.ClearSelection()
                grdView.Rows(vidx).Selected = True
                ShowMsg(prmsg & "の[Size]を入力してください。")
                Return False
            End If

        End With

        Return True
    End Function

    Private Function CheckTxtTable(ByVal table As String) As Boolean
        Dim result As Boolean = True

        ' Trim is done by the caller, so a name of only spaces is caught here as empty.
        If table.Length = 0 Then
            '未入力
            ShowMsg("作成テーブル名を入力してください。")
            txtTable.Focus()
            result = False
        ElseIf ExistTableInDb(table) Then
            '作成済
            txtTable.Focus()
            result = False
        End If

        Return result
    End Function

    ' 列の重複チェック
    Private Function ExistSameColumn(ByVal lstColumn As List(Of SColumn), ByVal clmname As String) As Boolean
        ' Comparing with ToLower treats "ID" and "id" as duplicates, matching MySQL's
        ' case-insensitive column names.
        Dim flag As Boolean = False

        For i = 0 To lstColumn.Count - 1
            If clmname.ToLower = lstColumn(i).clmname.ToLower Then
                flag = True
                Exit For
            End If
        Next

        Return flag
    End Function

    ' DBにTable作成されているかチェック
    Private Function ExistTableInDb(ByVal table As String) As Boolean
        'エラー時等は作成済みとする
        Dim result As Boolean = False

        ' The catch returns True, so a failure to list tables stops creation the same way an
        ' existing table does.
        Try
            Dim list = GetTableList()
            For i = 0 To list.Count - 1
                If list(i).ToLower = table.ToLower Then
                    ShowMsg("[" & table & "] は作成済みです。")
                    result = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            result = True
            ShowMsg(ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' dgvの全行から行情報を抽出し、List(Of SColumn)にAddする。
    ''' </summary>
    ''' <returns>List(Of SColumn)</returns>
    ''' <remarks></remarks>
    Private Function GetLstColumn() As List(Of SColumn)
        ' Every grid row is visited, including the new-row line; a row with an empty name is
        ' skipped whatever its other cells hold.
        Dim vdgvr As DataGridViewRow
        Dim clmname As String
        Dim dupClmName As String
        Dim i As Integer
        Dim vcolumn As New List(Of SColumn)
        Dim vclm As SColumn

        Try
            dupClmName = String.Empty

            For i = 0 To grdView.Rows.Count - 1
                vdgvr = grdView.Rows(i)
                clmname = RemoveSpace(NullCheck(vdgvr.Cells(CLM_NAM).Value))

                If 0 < clmname.Length Then
                    'カラム名が入力されている
                    If ExistSameColumn(vcolumn, clmname) Then
                        'カラム名重複
                        dupClmName = clmname
                        ' The GoTo leaves the Try block for the labels below; the Return above
                        ' them ends the normal path.
                        GoTo ERR_DUPE_CLMNAME
                    End If

                    ' vclm is a single structure variable reused for every row; Add stores a copy
                    ' of the structure, so filling the next row does not change entries already in
                    ' the list.
                    vclm.clmname = clmname
                    vclm.clmtype = NullCheck(vdgvr.Cells(CLM_TYP).Value)
                    ' Convert.ToBoolean returns False for Nothing, so a check box cell never
                    ' touched reads as unchecked.
                    vclm.unsign = Convert.ToBoolean(vdgvr.Cells(CLM_UNS).Value)
                    vclm.zerofill = Convert.ToBoolean(vdgvr.Cells(CLM_ZFL).Value)
                    vclm.pkey = Convert.ToBoolean(vdgvr.Cells(CLM_PKY).Value)
                    vclm.autoInc = Convert.ToBoolean(vdgvr.Cells(CLM_AIC).Value)
                    vclm.dsize = NullCheck(vdgvr.Cells(CLM_SIZ).Value).Trim
                    vclm.notnull = Convert.ToBoolean(vdgvr.Cells(CLM_NNL).Value)
                    vclm.unique = Convert.ToBoolean(vdgvr.Cells(CLM_UNQ).Value)
                    vclm.def = NullCheck(vdgvr.Cells(CLM_DEF).Value).Trim

                    ' i is the grid row index, which CheckSColumn uses to select the failing row.
                    If Not CheckSColumn(i, vclm) Then GoTo ERR_INVALID_COLUMN

                    vcolumn.Add(vclm)
                End If
            Next

            ' Reached when no row had a name, such as a grid holding only the new-row line.
            If vcolumn.Count = 0 Then GoTo ERR_NOCOLUMN 'データなし
        Catch ex As Exception
            ShowMsg(ex.Message)
            ' Clearing makes the caller see Count 0, the same signal as the labelled errors.
            vcolumn.Clear()
        End Try

        Return vcolumn

        'ERROR 処理
ERR_DUPE_CLMNAME:
        ' The list is emptied so btnCreate_Click stops at its Count check.
        vcolumn.Clear()
        ShowMsg("複数個の[" & dupClmName & "]列が存在します。")
        GoTo END_FUNCTION

ERR_INVALID_COLUMN:
        vcolumn.Clear()
        ' CheckSColumn has already shown its message, so only the list is cleared.
        GoTo END_FUNCTION

ERR_NOCOLUMN:
        ' The list is already empty on this path, so no Clear is needed.
        ShowMsg("カラム設定に有効なデータがありません。")

        'END 処理
END_FUNCTION:
        Return vcolumn
    End Function

    ''' <summary>
    ''' Example: id int with auto_increment and name varchar size 20 with not null give "CREATE
    ''' TABLE `t` (`id` int auto_increment,`name` varchar(20) not null, primary key (`id`))". The
    ''' trailing comma is trimmed before the key clause and the closing parenthesis are added.
    ''' </summary>
    Private Function GetSql(ByVal lstColumn As List(Of SColumn), ByVal table As String) As String
        Dim cntAicInColumn As Integer = 0 'テーブル内の自動増分列個数を数える。
        Dim cntColumn As Integer = 0 'テーブル作成時のCREATE TABLE文用にカラムを数える。

        Dim lstPK As New List(Of String) '主キーの左括弧"("と右括弧")"の間に入るカラム名の一覧
        Dim sqlcreate As String = "CREATE TABLE " & QuoteIdentifier(table) & " ("

        For i As Integer = 0 To lstColumn.Count - 1
            Try
                With lstColumn(i)
                    If .autoInc Then
                        cntAicInColumn = cntAicInColumn + 1
                        ' The count only matters once a second auto_increment column is reached;
                        ' the first one passes.
                        If 1 < cntAicInColumn Then GoTo ERR_AIC_DUPLICATE

                        ' CheckAutoIncrement decides by type text, so an auto_increment varchar or
                        ' date column stops the whole statement.
                        If Not CheckAutoIncrement(.clmtype) Then GoTo ERR_AIC_INVALID_COLUMN
                    End If

                    ' GetSqlDetail adds primary key names to lstPK as a side effect, so key order
                    ' follows grid row order.
                    sqlcreate &= GetSqlDetail(lstColumn(i), lstPK) & ","

                    cntColumn = cntColumn + 1
                End With
            Catch ex As Exception
                '構造体の要素による例外のため、何もしない
            End Try
        Next

        ' cntColumn is 0 only when every GetSqlDetail call threw, because GetLstColumn never
        ' passes an empty list; no message is shown here for that case.
        If 0 < cntColumn Then
            '構造体からCREATE TABLE文用カラム句が1行以上取得できた
            sqlcreate = sqlcreate.Substring(0, sqlcreate.Length - 1)

            If 0 < lstPK.Count Then
                sqlcreate &= GetSqlPKey(lstPK) & ")"
            Else
                sqlcreate &= ")" '主キーなしの場合
            End If
        Else
            sqlcreate = String.Empty
        End If

        Return sqlcreate

ERR_AIC_DUPLICATE:
        ShowMsg("自動増分はテーブル内の1つのカラムにしか設定できません。")
        Return String.Empty

ERR_AIC_INVALID_COLUMN:
        ShowMsg("文字列型、日付時刻型、decimal型のカラムに自動増分の設定はできません。")
        Return String.Empty
    End Function

    ''' <summary>
    ''' The size text is written inside parentheses as entered, so "10,2" for decimal gives
    ''' "decimal(10,2)".
    ''' </summary>
    Private Function GetSqlDetail(ByVal vclm As SColumn, ByRef lstPK As List(Of String)) As String
        Dim vsqlDetail As String = QuoteIdentifier(vclm.clmname) & " " & vclm.clmtype

        If 0 < vclm.dsize.Length Then
            'サイズ記述がある場合
            vsqlDetail &= "(" & vclm.dsize & ")"
        End If

        Select Case vclm.clmtype
            ' The types whose US/ZF check boxes are editable in SetDgvColumn. When both are
            ' checked, only zerofill is emitted.
            Case TYP_BIG, TYP_DBL, TYP_FLT, TYP_INT, TYP_MIN, TYP_SIN, TYP_TIN, TYP_DEC
                'データ型が数字型の場合
                If vclm.zerofill Then
                    ' MySQL makes a zerofill column unsigned as well, so writing only zerofill
                    ' still yields an unsigned column.
                    vsqlDetail &= " " & STR_ZFL
                ElseIf vclm.unsign Then
                    vsqlDetail &= " " & STR_UNS
                End If
        End Select

        ' auto_increment columns skip default, not null and unique entirely; a primary key
        ' column keeps them, so a default confirmed in CheckSColumn is written.
        If vclm.autoInc Then
            ' An auto_increment column is added to the key list even when its primary key box is
            ' unchecked.
            vsqlDetail &= " " & STR_AIC

            '自動増分設定の場合、そのカラム名は必ず主キーに含まれている
            lstPK.Add(vclm.clmname)
        Else
            If vclm.pkey Then lstPK.Add(vclm.clmname)
            If 0 < vclm.def.Length Then
                'デフォルト値がある場合
                vsqlDetail &= " " & STR_DEF & " "

                Select Case vclm.clmtype
                    Case TYP_CHR, TYP_DAT, TYP_DTM, TYP_LTX, _
                         TYP_MTX, TYP_TIM, TYP_TST, TYP_TTX, TYP_TXT, TYP_VCH
                        ' String and date/time defaults are escaped and quoted, so abc becomes
                        ' 'abc'. Every other type, bit included, has its default written exactly
                        ' as typed.
                        vsqlDetail &= "'" & MySqlHelper.EscapeString(vclm.def) & "'"
                    Case Else
                        '多分数字型のみ
                        vsqlDetail &= vclm.def
                End Select
            End If

            ' not null and unique are written only on this non-auto_increment path.
            If vclm.notnull Then
                vsqlDetail &= " " & STR_NNL
            End If

            If vclm.unique Then
                vsqlDetail &= " " & STR_UNQ
            End If
        End If

        Return vsqlDetail
    End Function

    ''' <summary>
    ''' Called only when lstPK has entries. The leading ", " joins the clause after the last column;
    ''' for {a, b} it yields ", primary key (`a`,`b`)".
    ''' </summary>
    Private Function GetSqlPKey(ByVal lstPK As List(Of String)) As String
        Dim vsqlPKey As String = ", primary key ("

        For i As Integer = 0 To lstPK.Count - 1
            vsqlPKey &= QuoteIdentifier(lstPK(i)) & ","
        Next

        vsqlPKey = vsqlPKey.Substring(0, vsqlPKey.Length - 1) & ")"

        Return vsqlPKey
    End Function

    'テーブル名・カラム名をバッククォートで囲む
    Private Function QuoteIdentifier(ByVal name As String) As String
        ' Doubling backticks keeps them literal inside the quoted identifier, so a`b becomes
        ' `a``b`.
        Return "`" & name.Replace("`", "``") & "`"
    End Function

#Region "clmSize"

    'データ型(sColumn.clmtype)varchar,char,double,float,decimalのサイズ
    '　整数と算定可能な小数の入力チェック
    Private Sub CheckDgvClmSize(ByVal ridx As Integer, ByVal e As DataGridViewCellValidatingEventArgs)
        ' e.FormattedValue holds the text being committed, which is not yet in the cell's Value,
        ' so the new entry is what gets checked.
        Dim gridRow As DataGridViewRow = grdView.Rows(ridx)
        Dim dsize As String = NullCheck(e.FormattedValue).Trim
        Dim maxLen As Integer ' varchar, charフィールドの場合の最大長
        Dim retint As Integer
        Dim retbool As Boolean
        Dim vmsg As String

        ' An empty size passes here; a missing varchar size is caught later by CheckSColumn.
        If dsize.Length = 0 Then
            Exit Sub
        End If

        ' The type comes from the row's committed type cell value. Types outside this Select Case
        ' get no check because SetDgvColumn locks their size cell.
        Dim dtype As String = NullCheck(gridRow.Cells(CLM_TYP).Value)

        Select Case dtype
            Case TYP_CHR, TYP_VCH
                '数値チェック
                If dtype = TYP_CHR Then
                    ' Example: "300" on a char row exceeds 255, so the message asks for 1 to 255
                    ' and the edit stays open.
                    maxLen = 255
                Else
                    maxLen = 65535
                End If

                'varchar, charフィールド
                ' TryParse rejects fractions, separators and values beyond Integer range. The
                ' accepted range is 1 to maxLen, as the message states.
                retbool = Integer.TryParse(dsize, retint)
                If retbool Then
                    If retint <= 0 Then
                        retbool = False
                    ElseIf maxLen < retint Then
                        retbool = False
                    End If
                End If
                If retbool = False Then
                    vmsg = "[Size]は 1～" & maxLen.ToString & " の整数で入力してください。"
                    ShowMsg(vmsg)
                    ' Cancelling keeps the cell in edit mode until valid text is entered or the
                    ' edit is undone.
                    e.Cancel = True
                End If

            Case TYP_DBL
                If IsProperFloat(dsize) = False Then
                    ShowMsg("double型の[Size]は、p,q の形で表示してください。" & vbCrLf &
                            "　　p ： qより大きい整数" & vbCrLf &
                            "　　q ： 0以上の整数")
                    e.Cancel = True
                End If

            Case TYP_FLT
                If IsProperFloat(dsize) = False Then
                    ShowMsg("float型の[Size]は、p,q の形で表示してください。" & vbCrLf &
                            "　　p ： qより大きい整数" & vbCrLf &
                            "　　q ： 0以上の整数")
                    e.Cancel = True
                End If

            Case TYP_DEC
                If IsProperDecimal(dsize) = False Then
                    ShowMsg("decimal型の[Size]は、M,D の形で表示してください。" & vbCrLf &
                            "　　M ： 1～65の整数" & vbCrLf &
                            "　　D ： 0～30の整数で、Mより小さい値")
                    e.Cancel = True
                End If
        End Select
    End Sub

#End Region

#End Region

#Region "フォーム共通処理"

    '----- フォーム上の入力値クリア -----
    Private Sub ClearForm()
        ' The new-row line survives Rows.Clear, so the grid stays ready for input.
        grdView.Rows.Clear()
        txtTable.Focus()
    End Sub

    '----- データベース操作 -----
    Private Sub CreateTable(ByVal sql As String, ByRef result As Boolean)
        ' result starts True and only the catch sets it to False.
        result = True

        Try
            ' Using disposes the command and the connection even when ExecuteNonQuery throws.
            Using cn As New MySqlConnection(_cnst)
                cn.Open()

                Using cmd As New MySqlCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                End Using

                cn.Close()
            End Using

            ShowMsg("OK", "INF")
        Catch ex As Exception
            ShowMsg(ex.Message)
            result = False
        End Try

    End Sub

    '----- フォーム初期表示値設定 -----

#Region "btn移動, btn削除"

    ''' <summary>
    ''' Example with 4 rows (3 real rows plus the new-row line): idx 0 disables only up; idx 1
    ''' enables all; idx 2 (Count - 2) disables only down; idx 3, the new-row line, or -1 disables
    ''' all three. With 2 rows, idx 0 also disables down because there is nothing below to swap
    ''' with.
    ''' </summary>
    Private Sub EnableBtnUpDown(ByVal idx As Integer)
        If idx = 0 Then
            'idx = 0の時
            btnUp.Enabled = False
            If grdView.Rows.Count <= 2 Then
                btnDown.Enabled = False
            Else
                btnDown.Enabled = True
            End If
            btnDelete.Enabled = True
        ElseIf idx < 0 OrElse grdView.Rows.Count - 2 < idx Then
            'idx < 0 OrElse 作成予定数 < index
            btnUp.Enabled = False
            btnDown.Enabled = False
            btnDelete.Enabled = False
        ElseIf idx = grdView.Rows.Count - 2 Then
            '作成予定数 = index
            btnUp.Enabled = True
            btnDown.Enabled = False
            btnDelete.Enabled = True
        Else
            btnUp.Enabled = True
            btnDown.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub

#End Region

#Region "共通処理"

    Private Sub InitializeForm()
        ' Passing -1 disables up, down and delete until a real row is selected.
        lblTest.Visible = False
        '移動、削除ボタンのEnabled設定
        EnableBtnUpDown(-1)
    End Sub

#End Region

#Region "Cell編集処理"

#Region "clmType"

    'データ型セルをコンボボックス設定
    Private Sub SetItems2DataTypeCell(ByVal vcell As DataGridViewCell)
        ' A cell that is not a combo cell makes CType throw here.
        Dim vcbc As DataGridViewComboBoxCell = CType(vcell, DataGridViewComboBoxCell)
        ' A cell that has its items keeps them: a row moved by btnUp or btnDown, or entered again.
        If 0 < vcbc.Items.Count Then Exit Sub

        'コンボボックス項目にCC.TYPCOLの値を設定
        For it As Integer = 0 To TYPCOL.Length - 1
            ' Items are appended in TYPCOL's order.
            vcbc.Items.Add(TYPCOL(it))
        Next it
    End Sub

    'データ型によるセル属性設定
    Private Sub SetDgvColumn(ByVal ridx As Integer, ByVal vtype As String)
        ' Called with _gridRI each time the type selection changes. For types without a size the
        ' size cell is locked and emptied, and unsigned and zerofill are unchecked and locked for
        ' non-numeric types, so GetSqlDetail receives an empty size and False flags. Moving
        ' between editable types keeps any value already entered, for example a varchar size of 20
        ' stays when char is chosen.
        Dim gridRow As DataGridViewRow = grdView.Rows(ridx)

        'サイズ入力
        Select Case vtype
            Case TYP_CHR, TYP_VCH,
                 TYP_DBL, TYP_FLT, TYP_DEC
                ' Mono keeps a cell read-only while its column is; other types lock theirs below.
                grdView.Columns(CLM_SIZ).ReadOnly = False
                gridRow.Cells(CLM_SIZ).ReadOnly = False
                gridRow.Cells(CLM_SIZ).Style.BackColor = COL_WIN
            Case Else
                gridRow.Cells(CLM_SIZ).ReadOnly = True
                gridRow.Cells(CLM_SIZ).Style.BackColor = COL_CTR
                gridRow.Cells(CLM_SIZ).Value = String.Empty
        End Select

        'unsigned, zerofill
        Select Case vtype
            Case TYP_BIG, TYP_DBL, TYP_FLT, TYP_MIN, _
                 TYP_INT, TYP_SIN, TYP_TIN, TYP_DEC
                gridRow.Cells(CLM_UNS).ReadOnly = False
                gridRow.Cells(CLM_UNS).Style.BackColor = COL_WIN

                gridRow.Cells(CLM_ZFL).ReadOnly = False
                gridRow.Cells(CLM_ZFL).Style.BackColor = COL_WIN
            Case Else '文字列、日付型、bit
                gridRow.Cells(CLM_UNS).Value = False
                gridRow.Cells(CLM_UNS).ReadOnly = True
                gridRow.Cells(CLM_UNS).Style.BackColor = COL_CTR

                gridRow.Cells(CLM_ZFL).Value = False
                gridRow.Cells(CLM_ZFL).ReadOnly = True
                gridRow.Cells(CLM_ZFL).Style.BackColor = COL_CTR
        End Select
    End Sub

    '編集状態コントロール取得
    Private Sub grdView_EditCtrlShow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdView.EditingControlShowing
        ' Only the type column's combo control is tracked, and its row index is saved for
        ' dgvCbx_SIChanged.
        If TypeOf e.Control Is DataGridViewComboBoxEditingControl AndAlso grdView.CurrentCell.OwningColumn.Name = CLM_TYP Then
            'データ型カラムのコンボボックスを取得
            _editctrl = CType(e.Control, DataGridViewComboBoxEditingControl)
            _gridRI = grdView.CurrentCellAddress.Y '座標のYが行index
            'おまじない
            '▼ コンボボックスイベント登録
            AddHandler _editctrl.SelectedIndexChanged, AddressOf dgvCbx_SIChanged
        End If
    End Sub

    '編集終了
    Private Sub grdView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdView.CellEndEdit
        ' _editctrl is Nothing when the edit that ended was not in the type cell.
        If Not _editctrl Is Nothing Then
            'おまじない
            RemoveHandler _editctrl.SelectedIndexChanged, AddressOf dgvCbx_SIChanged
            _editctrl = Nothing
        End If
    End Sub

    '項目選択
    Private Sub dgvCbx_SIChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The combo's own selected item is used because the cell value is not committed yet; each
        ' selection change, including arrowing through the dropped list, reapplies the cell locks
        ' at once.
        Dim combo As DataGridViewComboBoxEditingControl = CType(sender, DataGridViewComboBoxEditingControl)
        'データ型によるセル属性設定
        SetDgvColumn(_gridRI, combo.SelectedItem.ToString)
    End Sub

#End Region

#End Region

#End Region

End Class
