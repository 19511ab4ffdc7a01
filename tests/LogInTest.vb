''' <summary>
''' Logs in through F000_LogIn with UI.LogIn. A good login hides the form, shows the menu and stores
''' the connection string and database name in the settings. A wrong password or a database dropped
''' after it was chosen shows the server's error, and the login form stays up with the menu hidden.
''' </summary>
Public Class LogInTest
    <Fact>
    Public Sub LogInOpensTheMenuOnTheChosenDatabase()
        UI.Fresh("t_login")
        UI.Run(Sub()
                   Dim f = UI.LogIn("t_login")
                   Assert.False(f.Visible)
                   Assert.True(PrilaDex.My.MyProject.Forms.F050_Menu.Visible)
                   Assert.Contains("database=t_login", PrilaDex.My.MySettings.Default.CnSt)
                   Assert.Equal("t_login", PrilaDex.My.MySettings.Default.F000DbName)
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordOrRefusedLogInShowsAMessageAndStays()
        UI.Fresh("t_login_gone")
        UI.Run(Sub()
                   Dim f = UI.LogIn("t_login_gone", "wrong")
                   ' Both boxes come from the one click in UI.LogIn: the server's refusal, then
                   ' the database prompt.
                   Assert.Contains("Access denied", UI.Messages(0))
                   Assert.Equal("データベース を選択してください。", UI.Messages(1))
                   f.txtPW.Text = UI.PASSWORD
                   ' The list is opened and closed again before SelectedItem is set, as in
                   ' UI.LogIn. SelectedItem only takes a value already in Items.
                   f.cbxDb.DroppedDown = True
                   f.cbxDb.DroppedDown = False
                   f.cbxDb.SelectedItem = "t_login_gone"
                   UI.Sql("", "DROP DATABASE t_login_gone")
                   f.btnLogIn.PerformClick()
                   ' Dropping the database between choosing it and clicking makes the server
                   ' reject the login itself.
                   Assert.Contains("Unknown database", UI.Messages(2))
                   Assert.True(f.Visible)
                   Assert.False(PrilaDex.My.MyProject.Forms.F050_Menu.Visible)
               End Sub)
    End Sub
End Class
