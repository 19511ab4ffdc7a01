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
    Public Sub WrongPasswordShowsMessagesAndStays()
        UI.Run(Sub()
                   Dim f = UI.LogIn("t_login", "wrong")
                   Assert.Equal({"このユーザーがアクセスできるデータベースはありません。", "データベース を選択してください。"}, UI.Messages)
                   Assert.True(f.Visible)
               End Sub)
    End Sub
End Class
