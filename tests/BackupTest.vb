Imports System.IO

Public Class BackupTest
    <Fact>
    Public Sub BackupWritesTheDatabaseToAnSqlFile()
        UI.Fresh("t_backup", "CREATE TABLE fruit (id int primary key, name varchar(20))", "INSERT INTO fruit VALUES (1,'apple'),(2,'banana')")
        Dim dump As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/mysqldump.exe"))
        Dim sqlFile As String = Path.Combine(Path.GetTempPath(), "t_backup.sql")
        File.Delete(sqlFile)
        UI.Run(Sub()
                   UI.LogIn("t_backup")
                   PrilaDex.My.MyProject.Forms.F050_Menu.btnBackup.PerformClick()
                   Dim f = Application.OpenForms.OfType(Of F140_Backup).Single
                   f.txtUser1.Text = UI.USER
                   f.txtPW1.Text = UI.PASSWORD
                   f.cbxDbBU.DroppedDown = True
                   f.cbxDbBU.DroppedDown = False
                   f.cbxDbBU.SelectedItem = "t_backup"
                   f.txtDumpPath.Text = ""
                   f.btnBackup.PerformClick()
                   UI.ChooseFile(dump)
                   f.btnDumpPath.PerformClick()
                   UI.ChooseFile(sqlFile)
                   f.btnBackup.PerformClick()
                   Assert.Equal({"mysqldump.exeのパス を入力してください。", "OK"}, UI.Messages)
               End Sub)
        Dim text As String = File.ReadAllText(sqlFile)
        Assert.Contains("CREATE TABLE `fruit`", text)
        Assert.Contains("(1,'apple')", text)
        Assert.Contains("(2,'banana')", text)
    End Sub
End Class
