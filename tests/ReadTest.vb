Imports NPOI.HSSF.UserModel

Public Class ReadTest
    Private Const DB As String = "t_read_db"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so t_read_db is rebuilt before every one. The
    ''' view keeps rows with price over 5, and user is a second plain table.
    ''' </summary>
    Public Sub New()
        UI.Fresh(DB, "CREATE TABLE item (id INT PRIMARY KEY, kind VARCHAR(9), price INT) COMMENT 'review data'",
                 "INSERT INTO item VALUES (1,'x',10),(2,'x',10),(3,'y',20),(4,'z',5)",
                 "CREATE VIEW v_item AS SELECT kind, price FROM item WHERE price > 5",
                 "CREATE TABLE user (id INT)")
    End Sub

    ''' <summary>Waits for F111 to fill its grid; returns its counts and cells.</summary>
    Private Shared Function Grid(ByVal v As Form) As String
        ' Polls up to 500 times at 10 ms, about five seconds, pumping messages until the grid is
        ' bound. It returns the record and field labels followed by the rows, joined by ";" with
        ' cells joined by ",". If the grid never binds, it returns whatever the labels and grid
        ' hold then.
        Dim t = CType(v, F111_TableView)
        For i = 1 To 500
            If t.grdView.DataSource IsNot Nothing Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
        Return t.lblRecord.Text & " " & t.lblField.Text & " " & String.Join(";", t.grdView.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))))
    End Function

    ''' <summary>Clicks a menu button; returns the screen it opened.</summary>
    Private Shared Function Open(Of T As Form)(ByVal btn As Func(Of F050_Menu, Button)) As T
        ' The lambda picks which menu button to click. Single fails if the screen of type T did
        ' not open exactly once.
        btn(PrilaDex.My.MyProject.Forms.F050_Menu).PerformClick()
        Return Application.OpenForms.OfType(Of T).Single
    End Function

    <Fact>
    Public Sub ReadTableShowsAndSavesRows()
        Dim xls = IO.Path.Combine(IO.Path.GetTempPath(), "t_read.xls")
        IO.File.Delete(xls)
        Dim shown = ""
        UI.Run(Sub()
                   UI.LogIn(DB)
                   Dim f = Open(Of F110_TableRead)(Function(m) m.btnRead)
                   f.lbxField.SetItemChecked(2, True)
                   f.lbxField.SetItemChecked(3, True)
                   f.cbxSelect.SelectedIndex = 1
                   f.tbxCondition.Text = "WHERE price>5"
                   Assert.Equal("SELECT DISTINCT kind,price FROM item WHERE price>5", f.tbxSQL.Text)
                   ' F111 opens modally on btnRead and takes the first answer. Its Save click
                   ' opens the file dialog, which takes the ChooseFile answer queued after it.
                   UI.Answer(Sub(v)
                                 shown = Grid(v)
                                 CType(v, F111_TableView).btnSave.PerformClick()
                             End Sub)
                   UI.ChooseFile(xls)
                   f.btnRead.PerformClick()
                   Assert.Equal({"OK"}, UI.Messages)
               End Sub)
        ' The condition drops z at 5, and DISTINCT folds the two x,10 rows into one.
        Assert.Equal("レコード数：2 フィールド数：2 x,10;y,20", shown)
        Using s = IO.File.OpenRead(xls)
            Dim sh = New HSSFWorkbook(s).GetSheetAt(0)
            Assert.Equal("kind,price;x,10;y,20", String.Join(";", Enumerable.Range(0, sh.LastRowNum + 1).Select(Function(r) String.Join(",", sh.GetRow(r).Cells.Select(Function(c) c.StringCellValue)))))
        End Using
    End Sub

    <Fact>
    Public Sub MoreThan5000RowsAreCutTo5000WhenAccepted()
        ' seq_1_to_5001 is a MariaDB sequence table, so n gets 5001 rows.
        UI.Fresh("t_read_big", "CREATE TABLE n (i INT)", "INSERT INTO n SELECT seq FROM seq_1_to_5001")
        Dim shown = ""
        UI.Run(Sub()
                   UI.LogIn("t_read_big")
                   Dim f = Open(Of F110_TableRead)(Function(m) m.btnRead)
                   ' OK accepts the offer to cut the rows, and the grid then holds ids 1 to 5000.
                   UI.Press(DialogResult.OK)
                   UI.Answer(Sub(v) shown = Grid(v))
                   f.btnRead.PerformClick()
                   Assert.StartsWith("データ数が 5001件と多いので、5000件に絞って", UI.Messages.Single)
               End Sub)
        Assert.StartsWith("レコード数：5000 フィールド数：1 1;2;", shown)
        Assert.EndsWith(";5000", shown)
    End Sub

    <Fact>
    Public Sub ReadViewShowsRowsAndCreateSql()
        Dim shown = "", sql = ""
        UI.Run(Sub()
                   UI.LogIn(DB)
                   Dim f = Open(Of F114_ReadView)(Function(m) m.btnReadView)
                   Assert.Equal({"v_item"}, f.lbxView.Items.Cast(Of String))
                   UI.Answer(Sub(v) shown = Grid(v))
                   f.btnRead.PerformClick()
                   UI.Answer(Sub(v) sql = CType(v, F115_ViewSql).tbxSQL.Text)
                   f.btnCreateSql.PerformClick()
               End Sub)
        ' The view has no DISTINCT, so both x,10 rows appear.
        Assert.Equal("レコード数：3 フィールド数：2 x,10;x,10;y,20", shown)
        Assert.Matches("^CREATE .*VIEW `v_item` AS select .*`price` > 5", sql)
    End Sub

    <Fact>
    Public Sub RefusesEmptyDropAndNonSelect()
        UI.Run(Sub()
                   UI.LogIn(DB)
                   Dim f = Open(Of F110_TableRead)(Function(m) m.btnRead)
                   For Each s In {"", "DELETE FROM item", "SELECT 1; DROP TABLE item", "SELECT 1; DELETE FROM item"}
                       f.tbxSQL.Text = s
                       f.btnRead.PerformClick()
                   Next
                   f.Close()
                   Dim g = Open(Of F114_ReadView)(Function(m) m.btnReadView)
                   For Each s In {"", "SELECT 1; DROP TABLE item", "SELECT 1; DELETE FROM item"}
                       g.tbxSQL.Text = s
                       g.btnRead.PerformClick()
                   Next
                   Dim e = "SQL文を入力してください。", d = "[DROP] を含むSQL文は取り扱えません。", b = "複数のSQL文は取り扱えません。"
                   Assert.Equal({e, "SQL文は「SELECT(select)」から始めてください。", d, b, e, d, b}, UI.Messages)
               End Sub)
        ' All four rows remain, so none of the refused statements ran.
        Assert.Equal(4L, UI.Sql(DB, "SELECT COUNT(*) FROM item"))
    End Sub

    <Fact>
    Public Sub ReadShowsTheServerErrorAndStaysUsable()
        UI.Run(Sub()
                   UI.LogIn(DB)
                   Dim f = Open(Of F110_TableRead)(Function(m) m.btnRead)
                   UI.Sql("", "DROP DATABASE " & DB)
                   f.btnRead.PerformClick()
                   Assert.True(f.Enabled)
                   f.Close()
                   ' The database is rebuilt with a view so that F114 has something to list before
                   ' it is dropped again.
                   UI.Fresh(DB, "CREATE VIEW v AS SELECT 1 AS a")
                   Dim g = Open(Of F114_ReadView)(Function(m) m.btnReadView)
                   UI.Sql("", "DROP DATABASE " & DB)
                   g.btnRead.PerformClick()
                   Assert.True(g.Enabled)
                   Assert.Equal({"Unknown database 't_read_db'", "Unknown database 't_read_db'"}, UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub TableListsKeepToTheDatabase()
        UI.Run(Sub()
                   UI.LogIn(DB)
                   Dim f = Open(Of F110_TableRead)(Function(m) m.btnRead)
                   ' The view v_item is not listed among the tables, and the user table's fields
                   ' are just "*" and id.
                   Assert.Equal({"item", "user"}, f.lbxTable.Items.Cast(Of String))
                   f.lbxTable.SelectedItem = "user"
                   Assert.Equal({"*", "id"}, f.lbxField.Items.Cast(Of String))
               End Sub)
    End Sub
End Class
