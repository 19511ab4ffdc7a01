' Shows a dialog that changes one column of a MySQL table and runs the resulting ALTER TABLE
' statement. Before the form is shown, the caller sets TableName, ColumnName, ClmDataTable and
' SelectedIndex. On load, the row at SelectedIndex is read from the DataTable and spread across
' the type, size, flag and default controls. Change and validation handlers keep those controls
' consistent while the user edits. btnAlter then builds the statement in GetSql, asks for
' confirmation, runs it in AlterColumn and closes once DialogResult is OK. _chkAI and _eventChkAI
' together remember the auto-increment choice while the user switches between types.
Imports MySql.Data.MySqlClient


Public Class F152_AlterColumn
#Region "■定数・変数"
    ''' <summary>
    ''' Column names in the ClmDataTable rows. InitializeForm reads Type, Null, Key, Default and
    ''' Extra, and the new-name check filters on FieldMod.
    ''' </summary>
    Private Const CLM_DEF As String = "Default"
    Private Const CLM_EXT As String = "Extra"
    Private Const CLM_FLD As String = "Field"
    Private Const CLM_FLDM As String = "FieldMod"
    Private Const CLM_KEY As String = "Key"
    Private Const CLM_NUL As String = "Null"
    Private Const CLM_TYP As String = "Type"
    ''' <summary>
    ''' STR_AIC, STR_UNS and STR_ZFL are searched for in the Extra and Type text by the
    ''' Put*2Controls methods.
    ''' </summary>
    Private Const STR_AIC As String = "auto_increment"
    Private Const STR_DEF As String = "default"
    Private Const STR_NNL As String = "not null"
    Private Const STR_UNQ As String = "unique"
    Private Const STR_UNS As String = "unsigned"
    Private Const STR_ZFL As String = "zerofill"
    ''' <summary>
    ''' Type names as they appear among the cbxType items; every Select Case in the form compares
    ''' the selected item with these strings.
    ''' </summary>
    Private Const TYP_BIG As String = "bigint"
    Private Const TYP_BIT As String = "bit"
    Private Const TYP_CHR As String = "char"
    Private Const TYP_DAT As String = "date"
    Private Const TYP_DBL As String = "double"
    Private Const TYP_DEC As String = "decimal"
    Private Const TYP_DTM As String = "datetime"
    Private Const TYP_FLT As String = "float"
    Private Const TYP_INT As String = "int"
    Private Const TYP_LTX As String = "longtext"
    Private Const TYP_MIN As String = "mediumint"
    Private Const TYP_MTX As String = "mediumtext"
    Private Const TYP_SIN As String = "smallint"
    Private Const TYP_TIM As String = "time"
    Private Const TYP_TIN As String = "tinyint"
    Private Const TYP_TST As String = "timestamp"
    Private Const TYP_TTX As String = "tinytext"
    Private Const TYP_TXT As String = "text"
    Private Const TYP_VCH As String = "varchar"
    ''' <summary>
    ''' Remembered auto-increment choice. It is set from Extra at load and by user clicks, and is
    ''' used to re-check the box when the user switches back to an integer, floating or bit type.
    ''' </summary>
    Private _chkAI As Boolean = False
    ''' <summary>
    ''' The connection string is read from settings once, when the form is created.
    ''' </summary>
    Private _cnst As String = My.Settings.CnSt
    ''' <summary>
    ''' While this is False, chkAutoInc_CheckedChanged does not record the box. cbxType_SIChanged
    ''' lowers it around its own unchecks, so that going from int (auto-increment) to varchar and
    ''' back to int checks the box again.
    ''' </summary>
    Private _eventChkAI As Boolean = True
    Private _column As String
    Private _dt As DataTable
    ''' <summary>
    ''' Row index into _dt; InitializeForm reads _dt.Rows(_index), so both must be set before Load.
    ''' </summary>
    Private _index As Integer
    Private _table As String = String.Empty
#End Region

    ''' <summary>
    ''' All four write-only properties feed Form_Load and InitializeForm and must be set before the
    ''' form is shown.
    ''' </summary>
    Public WriteOnly Property ColumnName() As String
        Set(ByVal value As String)
            _column = value
        End Set
    End Property

    Public WriteOnly Property ClmDataTable() As DataTable
        Set(ByVal value As DataTable)
            _dt = value
        End Set
    End Property

    Public WriteOnly Property SelectedIndex() As Integer
        Set(ByVal value As Integer)
            _index = value
        End Set
    End Property

    Public WriteOnly Property TableName() As String
        Set(ByVal value As String)
            _table = value
        End Set
    End Property

    Private Sub btnAlter_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles btnAlter.Click
        Dim s As String

        ' When input is missing or wrong, GetSql shows its own message and returns an empty
        ' string, so the click just ends.
        s = GetSql()
        If s.Length = 0 Then
            Exit Sub
        End If

        ' If CC.MsgCanceled returns True, nothing is run.
        If CC.MsgCanceled("カラムを変更します。") Then
            Exit Sub
        End If

        ' DialogResult becomes OK only when the statement succeeds. On failure the error is shown
        ' and the form stays open for correction.
        AlterColumn(s)
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.Close()
        End If
    End Sub

    Private Sub cbxType_SIChanged(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles cbxType.SelectedIndexChanged
        Dim s As String

        ' The first Select decides whether a size can be typed; the second decides which column
        ' flags are offered.
        If 0 <= cbxType.SelectedIndex Then
            s = cbxType.SelectedItem.ToString
            Select Case s
                Case TYP_CHR, TYP_DBL, TYP_FLT, TYP_DEC, TYP_VCH
                    tbxSize.ReadOnly = False
                Case Else
                    tbxSize.ReadOnly = True
                    tbxSize.Clear()
            End Select

            Select Case s
                ' For integer and floating types all three flags show. If _chkAI is set, checking
                ' the box raises CheckedChanged, which stores True again.
                Case TYP_BIG, TYP_DBL, TYP_FLT, TYP_INT, TYP_MIN, TYP_SIN, TYP_TIN
                    chkAutoInc.Visible = True
                    If _chkAI Then
                        chkAutoInc.Checked = True 'イベント発生
                    End If
                    chkUS.Visible = True
                    chkZF.Visible = True
                ' The box is unchecked with _eventChkAI lowered, so _chkAI keeps the earlier
                ' choice for a later switch back.
                Case TYP_DEC
                    ' CheckedChanged イベント無視
                    Me._eventChkAI = False
                    chkAutoInc.Checked = False
                    Me._eventChkAI = True
                    chkAutoInc.Visible = False
                    chkUS.Visible = True
                    chkZF.Visible = True
                ' The sign boxes are only hidden and keep their Checked state, but GetSql adds
                ' sign words only for numeric types, so bit never gets them.
                Case TYP_BIT
                    chkAutoInc.Visible = True
                    If _chkAI Then
                        chkAutoInc.Checked = True
                    End If
                    chkUS.Visible = False
                    chkZF.Visible = False
                Case Else
                    Me._eventChkAI = False
                    chkAutoInc.Checked = False
                    Me._eventChkAI = True
                    chkAutoInc.Visible = False
                    chkUS.Visible = False
                    chkZF.Visible = False
            End Select

        End If
    End Sub

    Private Sub chkAlterClmName_CheckedChanged(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) _
                                               Handles chkAlterClmName.CheckedChanged
        ' Unchecking clears the new name, so a name typed earlier does not linger in the box when
        ' the column is not renamed.
        If chkAlterClmName.Checked Then
            tbxNewClmName.ReadOnly = False
            tbxNewClmName.BackColor = CC.COL_WIN
            tbxNewClmName.TabStop = True
            tbxNewClmName.Focus()
        Else
            tbxNewClmName.ReadOnly = True
            tbxNewClmName.BackColor = CC.COL_SCB
            tbxNewClmName.TabStop = False
            tbxNewClmName.Clear()
        End If
    End Sub

    Private Sub chkAutoInc_CheckedChanged(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles chkAutoInc.CheckedChanged
        ' Only clicks by the user, or re-checks made while the flag is raised, update the
        ' remembered choice.
        If _eventChkAI Then
            _chkAI = chkAutoInc.Checked
        End If
    End Sub

    Private Sub Controls_KeyDown(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.KeyEventArgs) _
                                 Handles chkAlterClmName.KeyDown, _
                                 chkAutoInc.KeyDown, _
                                 chkPrimaryKey.KeyDown, _
                                 chkUnique.KeyDown, _
                                 cbxType.KeyDown, _
                                 chkUS.KeyDown, _
                                 chkZF.KeyDown, _
                                 chkNotNull.KeyDown, _
                                 tbxSize.KeyDown, _
                                 tbxDefault.KeyDown
        ' Every listed control passes its key events, together with the form, to CC.CtrlKeyDown.
        CC.CtrlKeyDown(Me, e)
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) _
                          Handles Me.Load
        lblTableName.Text = _table
        lblOldClmName.Text = _column
        InitializeForm()
    End Sub

    Private Sub Tbx_Enter(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) _
                          Handles tbxSize.Enter, _
                          tbxNewClmName.Enter, _
                          tbxDefault.Enter
        ' Selecting all on entry lets typing replace the whole value.
        DirectCast(sender, TextBox).SelectAll()
    End Sub

    Private Sub Tbx_TextChanged(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles tbxDefault.TextChanged, _
                                tbxNewClmName.TextChanged, _
                                tbxSize.TextChanged
    End Sub

    Private Sub tbxDefault_Validating(ByVal sender As System.Object, _
                                      ByVal e As System.ComponentModel.CancelEventArgs) _
                                      Handles tbxDefault.Validating
        Dim tdef, ttyp As String, r As Boolean

        tdef = tbxDefault.Text.Trim
        ' An empty default and a missing type both skip the check. Otherwise CC.IsDefaultOK judges
        ' the text against the type and the unsigned box, and e.Cancel keeps focus here until the
        ' value passes.
        If tdef.Length = 0 Then
            Exit Sub
        End If

        If cbxType.SelectedIndex < 0 Then
            Exit Sub
        End If
        ttyp = cbxType.SelectedItem.ToString
        r = CC.IsDefaultOK(ttyp, tdef, chkUS.Checked)
        If Not r Then
            CC.ShowMsg("既定値が不適切です。")
            e.Cancel = True
            tbxDefault.SelectAll()
        End If
    End Sub

    Private Sub tbxNewClmName_Validating(ByVal sender As System.Object, _
                                         ByVal e As System.ComponentModel.CancelEventArgs) _
                                         Handles tbxNewClmName.Validating
        Dim cnm, rm As String, row() As DataRow

        ' The name is first passed through CC.ToCpWord, then looked up in the FieldMod column. If
        ' DataTable.Select throws on the built filter expression, the message is shown and focus
        ' is held.
        cnm = CC.ToCpWord(tbxNewClmName.Text.Trim)
        rm = String.Empty

        Try
            row = _dt.Select(CLM_FLDM & " = " & CC.Apo(cnm))
        Catch ex As Exception
            CC.ShowMsg("このカラム名は不適切です。" & vbCrLf & ex.Message)
            e.Cancel = True
            tbxNewClmName.SelectAll()
            Exit Sub
        End Try

        ' An existing match is reported as a name already in use; otherwise CC.IsColumnNameOK has
        ' the final say.
        If 0 < row.Length Then
            rm = "このカラム名は使用されていて、追加できません。"
        ElseIf Not CC.IsColumnNameOK(cnm) Then
            rm = "このカラム名は不適切です。"
        End If

        If 0 < rm.Length Then
            CC.ShowMsg(rm)
            e.Cancel = True
            tbxNewClmName.SelectAll()
        End If
    End Sub

    Private Sub tbxSize_ReadOnlyChanged(ByVal sender As Object, _
                                        ByVal e As System.EventArgs) _
                                        Handles tbxSize.ReadOnlyChanged
        ' Raised when cbxType_SIChanged toggles ReadOnly, so tab order and colour follow whether a
        ' size is allowed.
        If tbxSize.ReadOnly Then
            tbxSize.TabStop = False
            tbxSize.BackColor = CC.COL_SCB
        Else
            tbxSize.TabStop = True
            tbxSize.BackColor = CC.COL_WIN
        End If
    End Sub

    Private Sub tbxSize_Validating(ByVal sender As System.Object, _
                                   ByVal e As System.ComponentModel.CancelEventArgs) _
                                   Handles tbxSize.Validating
        Dim siz As String, r As Boolean

        siz = tbxSize.Text.Trim
        ' An empty size is accepted; GetSql then adds (255) for varchar only.
        If siz.Length < 1 Then
            Exit Sub
        End If

        r = CC.IsColumnSizeOk(cbxType.SelectedItem.ToString, siz)
        If Not r Then
            e.Cancel = True
            tbxSize.SelectAll()
        End If
    End Sub

    Private Function GetSql() As String
        Dim sq, nm, typ, siz, def As String

        ' Example: table t, column a, no rename, varchar, empty size, Not Null checked gives
        ' "ALTER TABLE t MODIFY a varchar (255) not null". With rename to b the statement reads
        ' "CHANGE a b" instead.
        sq = "ALTER TABLE " & _table
        nm = tbxNewClmName.Text.Trim
        If chkAlterClmName.Checked Then
            If nm.Length = 0 Then
                CC.ShowMsg("新カラム名に入力してください。")
                tbxNewClmName.Focus()
                Return String.Empty
            End If
            sq &= " CHANGE " & _column & " " & nm
        Else
            sq &= " MODIFY " & _column
        End If

        typ = cbxType.SelectedItem.ToString
        sq &= " " & typ
        siz = tbxSize.Text.Trim
        If 0 < siz.Length Then
            ' The size text goes in as typed, e.g. decimal with "10,2" gives "decimal (10,2)".
            sq &= " (" & siz & ")"
        Else
            If typ = TYP_VCH Then
                sq &= " (255)"  '初期値
            End If
        End If

        Select Case typ
            ' Zerofill wins: with both boxes checked, only zerofill is added. Decimal takes sign
            ' words here even though it never offers auto-increment.
            Case TYP_BIG, TYP_DBL, TYP_FLT, TYP_INT, TYP_MIN, TYP_SIN, TYP_TIN, TYP_DEC
                '-- 符号 --
                If chkZF.Checked Then
                    sq &= " zerofill"
                ElseIf chkUS.Checked Then
                    sq &= " unsigned"
                End If
            Case Else
        End Select

        '-- 自動増分 --
        If chkAutoInc.Checked Then
            sq &= " auto_increment"
        Else
            def = tbxDefault.Text.Trim
            If 0 < def.Length Then
                ' A default of NULL, in any case, adds no default clause.
                If def.ToUpper <> "NULL" Then
                    sq &= " default "
                    Select Case typ
                        ' Text, date and time types pass the default through CC.Apo. All other
                        ' types take it as typed, e.g. default 0, once it fits the type chosen now.
                        ' The current time (current_timestamp() as the server shows it) is a
                        ' keyword and is not quoted.
                        Case TYP_DTM, TYP_TST
                            sq &= If(def.ToUpper.StartsWith("CURRENT_TIMESTAMP"), def, CC.Apo(def))
                        Case TYP_CHR, TYP_DAT, TYP_LTX, TYP_MTX, _
                             TYP_TIM, TYP_TTX, TYP_TXT, TYP_VCH
                            sq &= CC.Apo(def)
                        Case Else
                            ' The check is repeated because the type or the unsigned box may have
                            ' changed since tbxDefault was last validated.
                            If Not CC.IsDefaultOK(typ, def, chkUS.Checked) Then
                                CC.ShowMsg("既定値が不適切です。")
                                tbxDefault.Focus()
                                Return String.Empty
                            End If
                            sq &= def
                    End Select
                End If
            End If

            If chkNotNull.Checked Then
                sq &= " not null"
            End If

            If chkUnique.Checked Then
                sq &= " unique"
            End If

        End If

        Return sq
    End Function

    Private Sub AlterColumn(ByVal sql As String)
        ' Each call opens its own connection. Any exception, whether from Open or ExecuteNonQuery,
        ' is shown and leaves DialogResult unchanged.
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

    Private Sub FillCbxType()
        ' Items are added without clearing first, so this runs once, from InitializeForm.
        For i As Integer = 0 To CC.TYPCOL.Length - 1
            Me.cbxType.Items.Add(CC.TYPCOL(i))
        Next
    End Sub

    Private Sub InitializeForm()
        Dim r As DataRow

        ' The combo must be filled before PutType2Controls, so that setting SelectedItem can match
        ' an item and fire cbxType_SIChanged. That handler clears sizes for unsized types:
        ' "int(11)" first puts 11 in tbxSize, then selecting int clears it.
        FillCbxType()
        r = _dt.Rows(_index)
        PutType2Controls(r.Item(CLM_TYP).ToString)
        PutNull2Controls(r.Item(CLM_NUL).ToString)
        PutKey2Controls(r.Item(CLM_KEY).ToString)
        tbxDefault.Text = r.Item(CLM_DEF).ToString
        ' Extra is applied after the type, so the auto-increment state set here is not overwritten
        ' by the type handler's unchecks.
        PutExtra2Controls(r.Item(CLM_EXT).ToString)

        '-- 主キーは変更できない --
        chkPrimaryKey.Enabled = False
    End Sub

    Private Sub PutExtra2Controls(ByVal extra As String)
        ' The Extra match ignores case. _chkAI is set directly as well as through the
        ' CheckedChanged handler.
        If extra.ToLower.Contains(STR_AIC) Then
            Me.chkAutoInc.Checked = True
            Me._chkAI = True
        End If
    End Sub

    Private Sub PutKey2Controls(ByVal skey As String)
        ' Any Key value containing PRI counts as primary key.
        If skey.ToUpper.Contains("PRI") Then
            Me.chkPrimaryKey.Checked = True
        End If
    End Sub

    Private Sub PutNull2Controls(ByVal snull As String)
        ' A Null value of NO means the column is NOT NULL.
        If snull.ToUpper = "NO" Then
            Me.chkNotNull.Checked = True
        End If
    End Sub

    Private Sub PutType2Controls(ByVal stype As String)
        Dim ss(), s, sp() As String, i As Integer

        ' Example: "decimal(10,2) unsigned zerofill" splits into "decimal(10,2)", "unsigned" and
        ' "zerofill". The first part gives "decimal" and "10,2)", so the size becomes "10,2" and
        ' both sign boxes are checked. A type without parentheses, such as "text", leaves tbxSize
        ' as it was.
        ss = stype.Split(" "c)
        sp = ss(0).Split("("c)
        If 1 < sp.Length Then
            tbxSize.Text = sp(1).Replace("(", "").Replace(")", "")
        End If
        cbxType.SelectedItem = sp(0)

        If 1 < ss.Length Then
            For i = 1 To ss.Length - 1
                s = ss(i).ToLower
                If s.Contains(STR_UNS) Then
                    Me.chkUS.Checked = True
                End If
                If s.Contains(STR_ZFL) Then
                    Me.chkZF.Checked = True
                End If
            Next
        End If
    End Sub
End Class
