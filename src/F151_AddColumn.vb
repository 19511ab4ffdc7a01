' Builds and runs a MySQL ALTER TABLE ... ADD statement for one new column from a dialog. The
' caller passes the existing columns through ClmDataTable and the table name through TableName
' before the form loads, and Form_Load then fills the type list and the position list. Choosing a
' type enables or disables the size box and the unsigned/zerofill boxes, and the Validating
' handlers check the name, size and default as the user leaves each box. On Add, GetSql assembles
' the statement from the controls, and AddColumn shows it, asks for confirmation and executes it.
' The form closes with DialogResult OK only after the statement succeeded.
Imports MySql.Data.MySqlClient

Public Class F151_AddColumn
    Inherits System.Windows.Forms.Form

    Private Const CLM_DEF As String = "Default"
    Private Const CLM_EXT As String = "Extra"
    ''' <summary>
    ''' Field supplies the entries of the position list, while FieldMod is what a new name is
    ''' compared with for duplicates, after ToCpWord has been applied to the typed name.
    ''' </summary>
    Private Const CLM_FLD As String = "Field"
    Private Const CLM_FLDM As String = "FieldMod"
    Private Const CLM_KEY As String = "Key"
    Private Const CLM_NUL As String = "Null"
    Private Const CLM_TYP As String = "Type"

    Private Const STR_DEF As String = "default"
    ''' <summary>
    ''' Texts of the two fixed entries of cbxPosition; GetSql recognises them by this text and
    ''' treats any other entry as a column name.
    ''' </summary>
    Private Const STR_FIRST As String = "先頭部"
    Private Const STR_LAST As String = "最後部"
    Private Const STR_NNL As String = "not null"
    Private Const STR_UNS As String = "unsigned"
    Private Const STR_ZFL As String = "zerofill"

    ''' <summary>
    ''' The type constants are compared with the text of cbxType.SelectedItem, so they must match
    ''' the entries of TYPCOL exactly for the size, unsigned/zerofill and quoting rules to apply.
    ''' </summary>
    Private Const TYP_BIG As String = "bigint"          ' 数値
    Private Const TYP_BIT As String = "bit"             ' ビット
    Private Const TYP_CHR As String = "char"            ' 文字列
    Private Const TYP_DAT As String = "date"            ' 日付
    Private Const TYP_DBL As String = "double"          ' 浮動小数点
    Private Const TYP_DEC As String = "decimal"         ' 固定小数点
    Private Const TYP_DTM As String = "datetime"        ' 日時
    Private Const TYP_FLT As String = "float"           ' 浮動小数点
    Private Const TYP_INT As String = "int"             ' 数値
    Private Const TYP_LTX As String = "longtext"        ' 4gb TEXT
    Private Const TYP_MIN As String = "mediumint"       ' 数値
    Private Const TYP_MTX As String = "mediumtext"      ' 16mb TEXT
    Private Const TYP_SIN As String = "smallint"        ' 数値
    Private Const TYP_TIM As String = "time"            ' 時刻
    Private Const TYP_TIN As String = "tinyint"         ' 数値
    Private Const TYP_TST As String = "timestamp"       ' タイムスタンプ
    Private Const TYP_TTX As String = "tinytext"        ' 256b TEXT
    Private Const TYP_TXT As String = "text"            ' 64kb TEXT
    Private Const TYP_VCH As String = "varchar"         ' 文字列

#Region " 内部変数 "
    ' 内部変数 ------------------------------------------------------------------------

    Private _cnst As String = My.Settings.CnSt
    ''' <summary>
    ''' Columns of the target table, one row per column; it must be assigned through ClmDataTable
    ''' before the form loads, since FillCbxPosition and the name check read it.
    ''' </summary>
    Private _dt As DataTable
    Private _table As String = String.Empty
#End Region

#Region " プロパティ "
    ' プロパティ ----------------------------------------------------------------------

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


#Region " イベント処理 追加ボタン押下 "
    ' イベント処理 追加ボタン押下 -----------------------------------------------------

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                    Handles btnAdd.Click
        Dim name As String = tbxColumnName.Text.Trim
        If name.Length = 0 Then
            ShowMsg("カラム名を入力してください。")
            tbxColumnName.Focus()
            Exit Sub
        End If
        ' Size and default are checked by their Validating handlers; the default once more here,
        ' since the type may have changed after it was entered.
        If cbxType.SelectedIndex < 0 Then
            ShowMsg("データ型を選択してください。")
            cbxType.Focus()
            Exit Sub
        End If
        ' A fresh CancelEventArgs lets the Validating handler be run directly, and its Cancel flag
        ' reports whether the default failed.
        Dim ev As New System.ComponentModel.CancelEventArgs
        tbxDefault_Validating(tbxDefault, ev)
        If ev.Cancel Then Exit Sub
        AddColumn(name)
        ' DialogResult becomes OK only when AddColumn executed the statement; after a refused
        ' confirmation or a database error the form stays open for correction.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then Me.Close()
    End Sub
#End Region


#Region " イベント処理 追加位置選択 "
    ' イベント処理 追加位置選択 -------------------------------------------------------

    Private Sub cbxPosition_SIChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                              Handles cbxPosition.SelectedIndexChanged
        ' Index 0 is the last-position entry and index 1 the first-position entry, in the order
        ' FillCbxPosition adds them, so lblNext shows only when an existing column is picked.
        lblNext.Visible = (cbxPosition.SelectedIndex <> 0 AndAlso cbxPosition.SelectedIndex <> 1)
    End Sub
#End Region


#Region " イベント処理 データ型選択 "
    ' イベント処理 データ型選択 -------------------------------------------------------

    Private Sub cbxType_SIChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                              Handles cbxType.SelectedIndexChanged
        ' The event can fire with no selection, and SelectedItem would then be Nothing.
        If cbxType.SelectedIndex < 0 Then Exit Sub
        Dim itm As String = cbxType.SelectedItem.ToString
        Select Case itm
            ' Only these types take a size; for the rest the box is emptied so GetSql writes no
            ' size, and changing ReadOnly raises tbxSize_ReadOnlyChanged.
            Case TYP_CHR, TYP_DBL, TYP_FLT, TYP_DEC, TYP_VCH
                tbxSize.ReadOnly = False
            Case Else
                tbxSize.ReadOnly = True
                tbxSize.Clear()
        End Select
        Select Case itm
            ' The same numeric list appears in GetSql, so a box hidden by a type change is ignored
            ' there even if it is still checked.
            Case TYP_BIG, TYP_DBL, TYP_FLT, TYP_MIN, TYP_INT, TYP_SIN, TYP_TIN, TYP_DEC
                chkUS.Visible = True
                chkZF.Visible = True
            Case Else
                chkUS.Visible = False
                chkZF.Visible = False
        End Select
    End Sub
#End Region


#Region " イベント処理 キーイベント "
    ' イベント処理 キーイベント -------------------------------------------------------

    Private Sub Controls_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                                                                    Handles cbxType.KeyDown, _
                                                                            chkNotNull.KeyDown, _
                                                                            chkUS.KeyDown, _
                                                                            chkZF.KeyDown, _
                                                                            tbxColumnName.KeyDown, _
                                                                            tbxDefault.KeyDown, _
                                                                            tbxSize.KeyDown
        CtrlKeyDown(Me, e)
    End Sub
#End Region

#Region " イベント処理 フォームロード "
    ' イベント処理 フォームロード -----------------------------------------------------

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                              Handles Me.Load
        ' _table must already be set, because lblTableName is also where GetSql reads the table
        ' name from.
        lblTableName.Text = _table
        InitializeForm()
    End Sub
#End Region

#Region " イベント処理 TextBox取得 "
    ' イベント処理 TextBox取得 -----------------------------------------------------------

    Private Sub Tbx_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                              Handles tbxColumnName.Enter, _
                                                                      tbxSize.Enter, _
                                                                      tbxDefault.Enter
        CType(sender, TextBox).SelectAll()
    End Sub
#End Region

#Region " イベント処理 テキストボックス入力検証 "
    ' イベント処理 テキストボックス入力検証 ------------------------------------------------------

    Private Sub tbxColumnName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                                                                     Handles tbxColumnName.Validating
        Dim dr() As DataRow
        Dim errs As String
        ' The duplicate check and IsColumnNameOK both see the name after ToCpWord, not the raw
        ' input.
        Dim name As String = ToCpWord(tbxColumnName.Text.Trim)
        errs = String.Empty
        Try
            ' DataTable.Select parses its argument as a filter expression, so a name that breaks
            ' the expression throws and is reported as unsuitable.
            dr = _dt.Select(CLM_FLDM & " = " & Apo(name))
        Catch ex As Exception
            ShowMsg("このカラム名は不適切です。" & vbCrLf & ex.Message)
            e.Cancel = True
            tbxColumnName.SelectAll()
            Exit Sub
        End Try
        ' A duplicate is reported before the general name rules, so only one message is shown.
        If 0 < dr.Length Then
            errs = "このカラム名は使用されていて、追加できません。"
        ElseIf Not IsColumnNameOK(name) Then
            errs = "このカラム名は不適切です。"
        End If
        If 0 < errs.Length Then
            ShowMsg(errs)
            e.Cancel = True
            tbxColumnName.SelectAll()
        End If
    End Sub

    Private Sub tbxSize_ReadOnlyChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                    Handles tbxSize.ReadOnlyChanged
        ' Keeps the tab order and colour in step with the editable state that cbxType_SIChanged
        ' sets.
        If tbxSize.ReadOnly Then
            tbxSize.TabStop = False
            tbxSize.BackColor = COL_SCB
        Else
            tbxSize.TabStop = True
            tbxSize.BackColor = COL_WIN
        End If
    End Sub

    Private Sub tbxSize_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                                                             Handles tbxSize.Validating
        Dim size As String = tbxSize.Text.Trim
        ' An empty size is accepted and means GetSql writes no size; otherwise IsColumnSizeOk
        ' receives the selected type name together with the text.
        If 0 < size.Length Then
            If Not IsColumnSizeOk(cbxType.SelectedItem.ToString, size) Then
                e.Cancel = True
                tbxSize.SelectAll()
            End If
        End If
    End Sub

    Private Sub tbxDefault_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                                                               Handles tbxDefault.Validating
        Dim deftxt As String = tbxDefault.Text.Trim
        ' An empty default passes, and with no type chosen there is nothing to check against;
        ' btnAdd rejects a missing type itself.
        If (deftxt.Length = 0) OrElse (cbxType.SelectedIndex < 0) Then Exit Sub
        Dim typ As String = cbxType.SelectedItem.ToString
        ' The state of the unsigned box is passed along with the type, so the same default can
        ' pass or fail depending on it.
        Dim ok As Boolean = IsDefaultOK(typ, deftxt, chkUS.Checked)
        If Not ok Then
            ShowMsg("既定値が不適切です。")
            e.Cancel = True
            tbxDefault.SelectAll()
        End If
    End Sub
#End Region


#Region " Sql作成 "
    ' Sql作成 ----------------------------------------------------------------------------

    Private Function GetSql(ByVal clmname As String) As String
        Dim notnull As Boolean
        Dim defstr As String
        Dim size As String
        Dim pos As String
        Dim typ As String = cbxType.SelectedItem.ToString
        Dim sql As String = "ALTER TABLE " & lblTableName.Text & " ADD " & clmname
        sql &= " " & typ
        size = tbxSize.Text.Trim
        ' The size text goes in as typed; for example, decimal with size 10,2 appends " (10,2)".
        If 0 < size.Length Then
            sql &= " (" & size & ")"
        End If
        Select Case typ
            Case TYP_BIG, _
                 TYP_DBL, _
                 TYP_FLT, _
                 TYP_INT, _
                 TYP_MIN, _
                 TYP_SIN, _
                 TYP_TIN, _
                 TYP_DEC
                ' Only one keyword is written: with both boxes checked, zerofill is written and
                ' unsigned is left out.
                If chkZF.Checked Then
                    sql &= " zerofill"
                ElseIf chkUS.Checked Then
                    sql &= " unsigned"
                End If
        End Select
        defstr = tbxDefault.Text.Trim
        ' An empty default, or NULL in any letter case, writes no default clause at all, so a
        ' typed null adds nothing.
        If 0 < defstr.Length AndAlso defstr.ToUpper <> "NULL" Then
            sql &= " default "
            ' Text and date/time defaults are wrapped by Apo, but for the current time, a keyword.
            ' Numeric defaults go in as typed and rely on tbxDefault_Validating.
            Select Case typ
                Case TYP_DTM, _
                     TYP_TST
                    ' StartsWith lets variants such as CURRENT_TIMESTAMP(3) through unquoted, and
                    ' any other value is wrapped by Apo.
                    sql &= If(defstr.ToUpper.StartsWith("CURRENT_TIMESTAMP"), defstr, Apo(defstr))
                Case TYP_CHR, _
                     TYP_DAT, _
                     TYP_LTX, _
                     TYP_MTX, _
                     TYP_TIM, _
                     TYP_TTX, _
                     TYP_TXT, _
                     TYP_VCH
                    sql &= Apo(defstr)
                Case Else
                    sql &= defstr
            End Select
        End If
        notnull = chkNotNull.Checked
        If notnull Then
            sql &= " not null"
        End If
        pos = cbxPosition.SelectedItem.ToString
        ' The last-position entry adds nothing, because MySQL places a new column at the end by
        ' default; any other entry is an existing column name taken from _dt.
        Select Case pos
            Case STR_FIRST
                sql &= " FIRST"
            Case STR_LAST
            Case Else
                sql &= " AFTER " & QuoteIdentifier(pos)
        End Select
        ' Example: varchar, size 20, default abc, not null, after col1 gives "ALTER TABLE t ADD c
        ' varchar (20) default 'abc' not null AFTER `col1`".
        Return sql
    End Function

#End Region

#Region " カラム追加 "
    ' カラム追加 -------------------------------------------------------------------------

    Private Sub AddColumn(ByVal clmname As String)
        Dim sql As String = GetSql(clmname)
        ' The statement is shown before confirmation, so the user sees exactly what will run, and
        ' it stays visible if execution fails.
        tbxSql.Text = sql
        ' When MsgCanceled returns True, DialogResult is left unchanged, so btnAdd keeps the form
        ' open.
        If MsgCanceled("カラムを追加します。") Then Exit Sub
        Using cn As New MySqlConnection(_cnst)
            Using cmd As New MySqlCommand(sql, cn)
                Try
                    cn.Open()
                    cmd.ExecuteNonQuery()
                    ' Reached only when ExecuteNonQuery did not throw; errors from Open or from
                    ' the statement are shown and leave DialogResult as it was.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Catch ex As Exception
                    ShowMsg(ex.Message)
                End Try
            End Using
            cn.Close()
        End Using
    End Sub
#End Region

#Region " データセット "
    ' データセット -----------------------------------------------------------------------

    Private Sub FillCbxPosition()
        ' The two fixed entries come first, then one entry per row of _dt in row order; selecting
        ' index 0 makes adding at the end the initial choice.
        cbxPosition.Items.Add(STR_LAST)
        cbxPosition.Items.Add(STR_FIRST)
        For i As Integer = 0 To _dt.Rows.Count - 1
            cbxPosition.Items.Add(_dt.Rows(i)(CLM_FLD).ToString)
        Next
        cbxPosition.SelectedIndex = 0
    End Sub
    Private Sub FillCbxType()
        For i As Integer = 0 To TYPCOL.Length - 1
            cbxType.Items.Add(TYPCOL(i))
        Next
    End Sub
#End Region


#Region " フォーム初期化 "
    ' フォーム初期化 ------------------------------------------------------------------

    Private Sub InitializeForm()
        ' Runs on Load after _dt and _table were set, and the unsigned/zerofill boxes start hidden
        ' because no type is selected yet.
        FillCbxType()
        FillCbxPosition()
        chkUS.Visible = False
        chkZF.Visible = False
    End Sub
#End Region

End Class
