Imports System.IO

''' <summary>
''' Drives the backup screen through the menu and checks the file written by the dump executable
''' named in its path box.
''' </summary>
Public Class BackupTest
    <Fact>
    Public Sub BackupWritesTheDatabaseToAnSqlFile()
        UI.Fresh("t_backup", "CREATE TABLE fruit (id int primary key, name varchar(20))", "INSERT INTO fruit VALUES (1,'apple'),(2,'banana')")
        ' Resolved from the test build's output directory, four levels up.
        Dim dump As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/mysqldump.exe"))
        Dim sqlFile As String = Path.Combine(Path.GetTempPath(), "t_backup.sql")
        ' Both targets are removed first, so reading them later proves this run wrote them.
        File.Delete(sqlFile)
        File.Delete(sqlFile & "2")
        UI.Run(Sub()
                   UI.LogIn("t_backup")
                   PrilaDex.My.MyProject.Forms.F050_Menu.btnBackup.PerformClick()
                   Dim f = Application.OpenForms.OfType(Of F140_Backup).Single
                   f.txtUser1.Text = UI.USER
                   f.txtPW1.Text = UI.PASSWORD
                   ' The drop-down is opened and closed first, as a user would. SelectedItem only
                   ' takes a value already in Items.
                   f.cbxDbBU.DroppedDown = True
                   f.cbxDbBU.DroppedDown = False
                   f.cbxDbBU.SelectedItem = "t_backup"
                   ' With the path box empty, this click only shows the path prompt. No answer is
                   ' queued yet, so UI's Tick answers it with OK. It becomes Messages(0), and
                   ' ChooseFile then answers the dialog opened by btnDumpPath.
                   f.txtDumpPath.Text = ""
                   f.btnBackup.PerformClick()
                   UI.ChooseFile(dump)
                   f.btnDumpPath.PerformClick()
                   UI.ChooseFile(sqlFile)
                   f.btnBackup.PerformClick()
                   Dim text As String = File.ReadAllText(sqlFile)
                   Assert.Contains("CREATE TABLE `fruit`", text)
                   Assert.Contains("(1,'apple')", text)
                   Assert.Contains("(2,'banana')", text)
                   ' 失敗したダンプは OK ではなくそのエラーを表示する
                   UI.Sql("", "DROP DATABASE t_backup")
                   UI.ChooseFile(sqlFile & "2")
                   f.btnBackup.PerformClick()
                   ' Messages(1) is the OK from the successful dump and Messages(2) is the
                   ' server's error from the dump of the dropped database.
                   Assert.Equal({"mysqldump.exeのパス を入力してください。", "OK"}, UI.Messages.Take(2))
                   Assert.Contains("Unknown database 't_backup'", UI.Messages(2))
               End Sub)
    End Sub
End Class
