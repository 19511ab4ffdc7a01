Imports System.IO
Imports NPOI.HSSF.UserModel

''' <summary>
''' Enters columns into F100 and F150 through their grids, dialogs and buttons, then compares the
''' server's information_schema with what was entered.
''' </summary>
Public Class ColumnTest
    ''' <summary>The table's columns as "name type key null default extra", one a line.</summary>
    Private Function Cols(ByVal db As String, ByVal tbl As String) As String
        ' CONCAT_WS joins the six fields with single spaces. An empty key or extra is an empty
        ' string, so it leaves a double or trailing space, as in "d date  YES '2020-01-02' ". A
        ' NULL default becomes "-". GROUP_CONCAT orders the columns by position and joins them
        ' with "|".
        Return UI.Sql(db, "SELECT GROUP_CONCAT(CONCAT_WS(' ',COLUMN_NAME,COLUMN_TYPE,COLUMN_KEY,IS_NULLABLE,IFNULL(COLUMN_DEFAULT,'-'),EXTRA) ORDER BY ORDINAL_POSITION SEPARATOR '|') FROM information_schema.COLUMNS WHERE TABLE_SCHEMA='" & db & "' AND TABLE_NAME='" & tbl & "'").ToString
    End Function

    ''' <summary>Fills a new F100 grid row; flags names the checked columns (Unsigned PKey AInc NNull Uniq).</summary>
    Private Sub AddRow(ByVal g As DataGridView, nm$, typ$, size$, flags$, def$)
        ' 新規行に入力する（利用者と同じ）
        Dim r = g.Rows(g.NewRowIndex)
        ' Typing goes through the editing control and a Tab key message sent with
        ' PreProcessMessage, so the grid leaves the name cell the way a keypress would.
        g.CurrentCell = r.Cells("clmName")
        g.BeginEdit(True)
        g.EditingControl.Text = nm
        Dim tab = Message.Create(g.EditingControl.Handle, &H100, New IntPtr(Keys.Tab), IntPtr.Zero) ' WM_KEYDOWN
        g.EditingControl.PreProcessMessage(tab)
        ' Tab で型セルに入るとその一覧が開く
        CType(g.EditingControl, ComboBox).SelectedItem = typ
        g.EndEdit()
        ' Size is typed only when given. The assertion fails the test if the grid refuses to edit
        ' the size cell for this type.
        If 0 < size.Length Then
            g.CurrentCell = r.Cells("clmSize")
            Assert.True(g.BeginEdit(True))
            g.EditingControl.Text = size
            g.EndEdit()
        End If
        ' Default and flag cells are set directly, without an editing control. flags.Contains
        ' matches substrings, so "Unsigned PKey AInc" checks those three and clears NNull and
        ' Uniq.
        r.Cells("clmDefault").Value = def
        For Each c In {"Unsigned", "PKey", "AInc", "NNull", "Uniq"}
            r.Cells("clm" & c).Value = flags.Contains(c)
        Next
    End Sub

    ''' <summary>A control by Name (F100 and F150 declare theirs Private).</summary>
    Private Function Ctl(ByVal f As Form, ByVal name As String) As Object
        ' First throws when no control has that name. The result is Object, so callers either cast
        ' it or use its Text late-bound.
        Return UI.Controls(f).First(Function(x) x.Name = name)
    End Function

    Private Function OpenF100(ByVal db As String) As Form
        UI.LogIn(db)
        PrilaDex.My.MyProject.Forms.F050_Menu.btnCreateTable.PerformClick()
        ' Single fails the test if the menu opened no screen or more than one.
        Return Application.OpenForms.OfType(Of F100_CreateTable).Single
    End Function

    Private Function OpenF150(ByVal db As String) As F150_ColumnOperation
        UI.LogIn(db)
        PrilaDex.My.MyProject.Forms.F050_Menu.btnColumn.PerformClick()
        Dim f = Application.OpenForms.OfType(Of F150_ColumnOperation).Single
        ' Each F150 test creates its table as "t".
        f.lbxTable.SelectedItem = "t"
        Return f
    End Function

    ''' <summary>Selects and clicks row i of F150's grid (as a user does).</summary>
    Private Sub ClickRow(ByVal f As Form, ByVal i As Integer)
        Dim g As DataGridView = Ctl(f, "grdView")
        ' Setting CurrentCell doesn't raise CellClick, so the protected OnCellClick is invoked by
        ' reflection with column 1 and row i.
        g.CurrentCell = g.Rows(i).Cells(1)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(1, i)})
    End Sub

    <Fact>
    Public Sub CreateTableWritesEveryColumnAsEntered()
        UI.Fresh("t_col_make")
        UI.Run(Sub()
                   Dim f = OpenF100("t_col_make")
                   Ctl(f, "txtTable").Text = "t1"
                   Dim g As DataGridView = Ctl(f, "grdView")
                   AddRow(g, "id", "int", "", "Unsigned PKey AInc", "")
                   AddRow(g, "code", "char", "4", "PKey", "AB")
                   AddRow(g, "price", "decimal", "10,2", "Unsigned NNull", "1.5")
                   AddRow(g, "nm", "varchar", "20", "NNull Uniq", "")
                   AddRow(g, "d", "date", "", "", "2020-01-02")
                   ' Answers are used in the order modal forms appear. The first OK goes to the
                   ' warning for code, a primary key with default "AB", and the second goes to the
                   ' create confirmation. The third box is answered with OK by default.
                   UI.Press(DialogResult.OK) ' 主キーにDEFAULT値
                   UI.Press(DialogResult.OK) ' 作成します
                   Ctl(f, "btnCreate").PerformClick()
                   Assert.StartsWith("[code]カラムで、主キーにDEFAULT値", UI.Messages(0))
                   Assert.Equal("OK", UI.Messages(2))
               End Sub)
        ' The server reports the int column as int(10) and the char default quoted as 'AB'.
        ' Default 1.5 comes back as 1.50 at scale 2, and d, with no NNull, is nullable.
        Assert.Equal("id int(10) unsigned PRI NO - auto_increment|code char(4) PRI NO 'AB' |price decimal(10,2) unsigned  NO 1.50 |" &
                     "nm varchar(20) UNI NO - |d date  YES '2020-01-02' ", Cols("t_col_make", "t1"))
    End Sub

    <Fact>
    Public Sub CreateTableRefusesDuplicateNamesAndVarcharWithoutSize()
        UI.Fresh("t_col_bad")
        UI.Run(Sub()
                   Dim f = OpenF100("t_col_bad")
                   Ctl(f, "txtTable").Text = "t1"
                   Dim g As DataGridView = Ctl(f, "grdView")
                   AddRow(g, "a", "int", "", "", "")
                   ' "a" and "A" count as the same name in the refusal at 233.
                   AddRow(g, "A", "varchar", "", "", "")
                   ' 行を上へ・下へ移しても型の一覧は重ならない
                   g.Rows(1).Selected = True
                   Ctl(f, "btnUp").PerformClick()
                   Ctl(f, "btnDown").PerformClick()
                   Assert.Equal({"a", "A"}, {0, 1}.Select(Function(i) g.Rows(i).Cells("clmName").Value))
                   Assert.Equal({CC.TYPCOL.Length, CC.TYPCOL.Length}, {0, 1}.Select(Function(i) CType(g.Rows(i).Cells("clmType"), DataGridViewComboBoxCell).Items.Count))
                   ' The first click is refused for the duplicate name. After renaming to "b", the
                   ' second is refused because varchar has no size. Only these two boxes appear,
                   ' so no confirmation is ever shown.
                   Ctl(f, "btnCreate").PerformClick()
                   g.Rows(1).Cells("clmName").Value = "b"
                   Ctl(f, "btnCreate").PerformClick()
                   Assert.Equal({"複数個の[A]列が存在します。", "[b]カラムの[Size]を入力してください。"}, UI.Messages)
               End Sub)
        ' COUNT(*) comes back as a Long, hence 0L. Neither refused click created a table.
        Assert.Equal(0L, UI.Sql("t_col_bad", "SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA='t_col_bad'"))
    End Sub

    <Fact>
    Public Sub ColumnScreenAddsAltersDropsSetsKeyAndSavesExcel()
        Const DB = "t_col_ops"
        UI.Fresh(DB, "CREATE TABLE t (id int PRIMARY KEY, nm varchar(10), x int)")
        Dim xls = Path.Combine(Path.GetTempPath(), "t_col_ops.xls")
        File.Delete(xls)
        UI.Run(Sub()
                   Dim f = OpenF150(DB)
                   Dim g As DataGridView = Ctl(f, "grdView")

                   ' The answer for the F151 dialog is queued before the OK for its confirmation
                   ' box, matching the order in which the two modal forms open.
                   UI.Answer(Sub(d)
                                 Dim a = CType(d, F151_AddColumn)
                                 a.tbxColumnName.Text = "qty"
                                 a.cbxType.SelectedItem = "decimal"
                                 a.tbxSize.Text = "8,2"
                                 a.chkUS.Checked = True
                                 a.tbxDefault.Text = "1"
                                 a.btnAdd.PerformClick()
                             End Sub)
                   UI.Press(DialogResult.OK)
                   Ctl(f, "btnAdd").PerformClick()
                   ' The new qty column ends up last, with default "1" stored as 1.00 at scale 2.
                   Assert.Equal("id int(11) PRI NO - |nm varchar(10)  YES NULL |x int(11)  YES NULL |qty decimal(8,2) unsigned  YES 1.00 ", Cols(DB, "t"))

                   ' Row 1 is nm, which the alter renames to title, widens to 30 and makes NOT
                   ' NULL.
                   ClickRow(f, 1)
                   UI.Answer(Sub(d)
                                 Dim a = CType(d, F152_AlterColumn)
                                 a.chkAlterClmName.Checked = True
                                 a.tbxNewClmName.Text = "title"
                                 a.tbxSize.Text = "30"
                                 a.chkNotNull.Checked = True
                                 a.btnAlter.PerformClick()
                             End Sub)
                   UI.Press(DialogResult.OK)
                   Ctl(f, "btnAlter").PerformClick()
                   Assert.Equal("id int(11) PRI NO - |title varchar(30)  NO - |x int(11)  YES NULL |qty decimal(8,2) unsigned  YES 1.00 ", Cols(DB, "t"))

                   ' Row 2 is x, the column the delete removes.
                   ClickRow(f, 2)
                   UI.Press(DialogResult.OK)
                   Ctl(f, "btnDelete").PerformClick()
                   ' The OK comes only after the delete. Add and alter show their confirmation box
                   ' and nothing after it.
                   Assert.Equal({"カラムを追加します。", "カラムを変更します。", "[x]カラムを削除します。", "OK"}, UI.Messages)
                   Assert.Equal({"id", "title", "qty"}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Field").Value.ToString))

                   UI.Answer(Sub(d)
                                 Dim k = CType(d, F153_PrimaryKey)
                                 ' Item 1 is title. Afterwards both id and title carry PRI.
                                 k.clbColumn.SetItemChecked(1, True)
                                 k.btnSetPK.PerformClick()
                             End Sub)
                   UI.Press(DialogResult.OK)
                   Ctl(f, "btnSetPK").PerformClick()
                   Assert.Equal("id int(11) PRI NO - |title varchar(30) PRI NO - |qty decimal(8,2) unsigned  YES 1.00 ", Cols(DB, "t"))

                   UI.ChooseFile(xls)
                   Ctl(f, "btnExcel").PerformClick()
                   Assert.Equal("OK", UI.Messages.Last)
               End Sub)
        ' The .xls file is read with NPOI's HSSF. Row 0 holds the header, and rows 1 to 3 hold one
        ' field each in column 1.
        Using fs = File.OpenRead(xls)
            Dim sh = New HSSFWorkbook(fs).GetSheetAt(0)
            Assert.Equal("No Field Type Null Key Default Extra FieldMod", String.Join(" ", sh.GetRow(0).Cells.Select(Function(c) c.StringCellValue)))
            Assert.Equal({"id", "title", "qty"}, {1, 2, 3}.Select(Function(i) sh.GetRow(i).GetCell(1).StringCellValue))
        End Using
    End Sub

    <Fact>
    Public Sub AlterKeepsACurrentTimeDefault()
        UI.Fresh("t_col_time", "CREATE TABLE t (id int PRIMARY KEY, ts timestamp NOT NULL DEFAULT CURRENT_TIMESTAMP)")
        UI.Run(Sub()
                   Dim f = OpenF150("t_col_time")
                   ClickRow(f, 1)
                   UI.Answer(Sub(d)
                                 Dim a = CType(d, F152_AlterColumn)
                                 a.chkUnique.Checked = True
                                 a.btnAlter.PerformClick()
                                 a.Close()
                             End Sub)
                   UI.Press(DialogResult.OK)
                   Ctl(f, "btnAlter").PerformClick()
                   ' The confirmation is the only box. No server error appears.
                   Assert.Equal({"カラムを変更します。"}, UI.Messages)
               End Sub)
        ' The ts default stays current_timestamp(), not a quoted literal, after only Unique was
        ' changed.
        Assert.Equal("id int(11) PRI NO - |ts timestamp UNI NO current_timestamp() ", Cols("t_col_time", "t"))
    End Sub

    <Fact>
    Public Sub ColumnChangesShowTheServerError()
        UI.Fresh("t_col_gone", "CREATE TABLE t (id int PRIMARY KEY, x int)")
        UI.Run(Sub()
                   Dim f = OpenF150("t_col_gone")
                   ' The database is dropped after the screen has loaded its grid, so each later
                   ' change reaches the server and fails there.
                   UI.Sql("", "DROP DATABASE t_col_gone")
                   UI.Answer(Sub(d)
                                 Dim a = CType(d, F151_AddColumn)
                                 a.tbxColumnName.Text = "y"
                                 a.cbxType.SelectedItem = "int"
                                 a.btnAdd.PerformClick()
                                 a.Close()
                             End Sub)
                   UI.Press(DialogResult.OK)
                   Ctl(f, "btnAdd").PerformClick()
                   ClickRow(f, 1)
                   UI.Press(DialogResult.OK)
                   Ctl(f, "btnDelete").PerformClick()
                   Dim gone = "Unknown database 't_col_gone'"
                   ' Each confirmation is followed by the server's error text in place of any
                   ' success box.
                   Assert.Equal({"カラムを追加します。", gone, "[x]カラムを削除します。", gone}, UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub SizeAndDefaultRules()
        ' 型 既定値 U(nsigned)/S(igned) T(可)/F(不可)
        For Each c In {"mediumint 16777215 U T", "mediumint 16777216 U F", "mediumint -8388608 S T", "mediumint 8388607 S T",
                       "mediumint -8388609 S F", "mediumint 8388608 S F", "tinyint 255 U T", "tinyint -1 U F", "tinyint -128 S T",
                       "tinyint 128 S F", "date 1000-01-01 S T", "date 0999-12-31 S F", "timestamp 1970-01-01 S T", "timestamp 2038-01-01 S F"}
            ' Fields are type, default, U or S (picks the unsigned argument), and T or F (the
            ' expected result). The case string labels a failing assertion.
            Dim p = c.Split(" "c)
            Assert.True(CC.IsDefaultOK(p(0), p(1), p(2) = "U") = (p(3) = "T"), c)
        Next
        ' Inputs line up with the expected Booleans by position. For example, "10,2" expects True
        ' and "2,2" expects False.
        Assert.Equal({True, False, True, False, False}, {"5", "0", "10,2", "2,2", "1,2,3"}.Select(AddressOf CC.IsProperFloat))
        Assert.Equal({True, False, False, True, False, False}, {"65", "0", "66", "65,30", "64,31", "5,5"}.Select(AddressOf CC.IsProperDecimal))
        UI.Run(Sub()
                   Assert.Equal({True, False, True, False}, {CC.IsColumnSizeOk("char", "255"), CC.IsColumnSizeOk("char", "256"),
                                                              CC.IsColumnSizeOk("varchar", "65535"), CC.IsColumnSizeOk("varchar", "0")})
                   Assert.Equal({"[Size]は 1～255 の整数で入力してください。", "[Size]は 1～65535 の整数で入力してください。"}, UI.Messages)
               End Sub)
        Assert.True(CC.IsColumnNameOK("a_b"))
        For Each s In {"a b", "a　b", "a(b", "a)b", "a'b", "a.b", "a/b"}
            Assert.False(CC.IsColumnNameOK(s), s)
        Next
    End Sub
End Class
