''' <summary>
''' Edits the fruit table through the F130 screen by changing its bound DataTable and grid cells,
''' then clicking btnUpdate and reading the rows back from the server. The first update adds,
''' changes and deletes rows in one pass. The second mixes a valid change with a duplicate key, and
''' the test expects the server error and no change at all, so the grape edit must not be written.
''' </summary>
Public Class EditRowsTest
    Private Shared Function Names() As String
        Return UI.Sql("t_rows", "SELECT GROUP_CONCAT(CONCAT(id, name) ORDER BY id) FROM fruit").ToString
    End Function

    <Fact>
    Public Sub AddChangeAndDeleteRowsThenARefusedChangeWritesNothing()
        UI.Fresh("t_rows", "CREATE TABLE fruit (id int primary key, name varchar(20))", "INSERT INTO fruit VALUES (1,'apple'),(2,'banana'),(3,'cherry')")
        UI.Run(Sub()
                   UI.LogIn("t_rows")
                   PrilaDex.My.MyProject.Forms.F050_Menu.btnOperate.PerformClick()
                   Dim f = Application.OpenForms.OfType(Of F130_Operation).Single
                   f.lbxTable.SelectedItem = "fruit"
                   Dim dt = CType(f.grdView.DataSource, DataTable)
                   dt.Rows.Add(4, "durian")
                   ' The blank row, left unfilled, must not show up in the rows read back.
                   dt.Rows.Add() ' a row started and left blank
                   f.grdView.Rows(1).Cells("name").Value = "blueberry"
                   ' Deleting through the DataRowView marks apple's row Deleted, so the update
                   ' removes id 1.
                   CType(f.grdView.Rows(0).DataBoundItem, DataRowView).Delete()
                   UI.Press(DialogResult.OK)
                   UI.Click(f, "btnUpdate")
                   Assert.Equal("2blueberry,3cherry,4durian", Names())

                   dt = CType(f.grdView.DataSource, DataTable)
                   f.grdView.Rows(0).Cells("name").Value = "grape"
                   ' Id 3 already exists, so this insert makes the server report a duplicate
                   ' entry.
                   dt.Rows.Add(3, "again")
                   UI.Press(DialogResult.OK)
                   UI.Click(f, "btnUpdate")
                   Assert.Contains(UI.Messages, Function(m) m.Contains("Duplicate entry"))
                   Assert.Equal("2blueberry,3cherry,4durian", Names())
               End Sub)
    End Sub
End Class
