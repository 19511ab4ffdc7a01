Imports MySql.Data.MySqlClient

''' <summary>
''' ログイン画面：接続文字列を My.Settings.CnSt に作り、メニューを表示する
''' </summary>
Public Class F000_LogIn

    ''' <summary>
    ''' The order matters: the charset combo box is filled from this array, and its selected index
    ''' is what gets saved in F000CharsetIndex and read back on load. Reordering or inserting
    ''' entries changes which charset a stored index picks.
    ''' </summary>
    Private ReadOnly CHARSETS() As String = {"utf8", "cp932", "sjis"}

#Region "イベント処理"

    ''' <summary>
    ''' ログインクリック
    ''' </summary>
    Private Sub btnLogIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogIn.Click
        ' Server and user name are trimmed before they are checked and saved, but the password is
        ' used exactly as typed, so any leading or trailing spaces in it are kept.
        Dim server As String = txtComputer.Text.Trim
        Dim user As String = txtID.Text.Trim

        If server.Length = 0 Then
            ShowMsg("サーバー名 を入力してください。", "EXC")
            txtComputer.Focus()
            Exit Sub
        End If
        If user.Length = 0 Then
            ShowMsg("ユーザー名 を入力してください。", "EXC")
            txtID.Focus()
            Exit Sub
        End If
        ' cbxDb can be empty here because any edit to the login text boxes clears it, so a
        ' database must be picked again after changing them.
        If cbxDb.SelectedIndex < 0 Then
            ShowMsg("データベース を選択してください。", "EXC")
            Exit Sub
        End If

        Dim csb As New MySqlConnectionStringBuilder
        csb.Server = server
        csb.UserID = user
        csb.Password = txtPW.Text
        csb.Database = cbxDb.SelectedItem.ToString
        csb.CharacterSet = cbxCharset.SelectedItem.ToString

        ' 接続の確認
        Try
            ' The connection is opened and closed only to test the settings. Nothing is saved and
            ' the menu is not shown unless Open succeeds.
            Using cn As New MySqlConnection(csb.ConnectionString)
                cn.Open()
            End Using
        Catch ex As Exception
            ShowMsg(ex.Message, "EXC")
            Exit Sub
        End Try

        ' CnSt is the connection string the other screens read into their _cnst field, so it is
        ' stored only after the test connection has worked.
        My.Settings.CnSt = csb.ConnectionString
        My.Settings.F000Computer = server
        My.Settings.F000ID = user
        My.Settings.F000PW = txtPW.Text
        My.Settings.F000DbName = csb.Database
        My.Settings.F000CharsetIndex = cbxCharset.SelectedIndex
        My.Settings.Save()

        F050_Menu.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' 終了クリック
    ''' </summary>
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' データベース一覧を取得する
    ''' </summary>
    Private Sub cbxDb_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxDb.DropDown
        ' The list is rebuilt from the server each time the drop-down opens, using the current box
        ' values. On failure the list stays empty and the error is shown.
        cbxDb.Items.Clear()
        Try
            Dim lst As List(Of String) = GetDbList(txtComputer.Text.Trim, txtID.Text.Trim, txtPW.Text)
            For idx As Integer = 0 To lst.Count - 1
                cbxDb.Items.Add(lst(idx))
            Next
        Catch ex As Exception
            ShowMsg(ex.Message, "EXC")
        End Try
    End Sub

    Private Sub Ctrl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComputer.KeyDown, txtID.KeyDown, txtPW.KeyDown, cbxDb.KeyDown, cbxCharset.KeyDown
        CtrlKeyDown(Me, e)
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetForm(Me)
        txtComputer.Text = My.Settings.F000Computer
        txtID.Text = My.Settings.F000ID
        txtPW.Text = My.Settings.F000PW
        ' 前回のデータベース
        If 0 < My.Settings.F000DbName.Length Then
            ' This comes after the text boxes are filled, because setting their Text raises
            ' TextChanged, which clears cbxDb. Added earlier, the last database would be wiped.
            cbxDb.Items.Add(My.Settings.F000DbName)
            cbxDb.SelectedIndex = 0
        End If
        cbxCharset.Items.AddRange(CHARSETS)
        ' A stored index outside the array's range falls back to 0, the first charset.
        If 0 <= My.Settings.F000CharsetIndex AndAlso My.Settings.F000CharsetIndex < CHARSETS.Length Then
            cbxCharset.SelectedIndex = My.Settings.F000CharsetIndex
        Else
            cbxCharset.SelectedIndex = 0
        End If
    End Sub

    Private Sub TB_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComputer.Enter, txtID.Enter, txtPW.Enter
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' ログイン情報の変更
    ''' </summary>
    Private Sub Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComputer.TextChanged, txtID.TextChanged, txtPW.TextChanged
        ' Clearing the list forces it to be fetched again for the new login details, so a name
        ' listed from another server cannot be submitted.
        cbxDb.SelectedIndex = -1
        cbxDb.Items.Clear()
    End Sub

#End Region

End Class
