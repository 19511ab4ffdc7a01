Imports System.IO
Imports System.Text

''' <summary>
''' データベースのバックアップ
''' </summary>
Public Class F140_Backup

    ' ファイル選択ダイアログの既定フォルダ
    Private Const DEF_FLD As String = "C:\"

#Region "イベント処理"

    ''' <summary>
    ''' 実行クリック
    ''' </summary>
    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click

        ' Validates the dump path and selected database, asks for an output .sql file, runs the
        ' dump program as a hidden child process, and shows its error output when it exits with a
        ' nonzero code.
        Dim dumpPath As String

        ' mysqldump.exeのパスの確認
        dumpPath = txtDumpPath.Text
        ' Only an empty path is rejected here; InitializeForm already blanks a saved path whose
        ' file no longer exists, and btnDumpPath_Click accepts only a file named mysqldump.exe.
        If dumpPath.Length = 0 Then
            ShowMsg("mysqldump.exeのパス を入力してください。", "EXC")
            btnDumpPath.Focus()
            Exit Sub
        End If

        ' DBの指定確認
        If cbxDbBU.SelectedIndex < 0 Then
            ' CbxDb_SIChanged keeps btnBackup disabled while nothing is selected, so this check
            ' repeats that rule.
            ShowMsg("バックアップ対象DB を選択してください。", "EXC")
            Exit Sub
        End If

        ' バックアップ先フォルダの指定
        Dim defdir As String
        Dim bfile As String
        defdir = My.Settings.F140SaveFolder

        ' デフォルトフォルダへの対応
        SaveDlg.FileName = String.Empty
        SaveDlg.Filter = ("sqlファイル (*.sql)|*.sql")
        ' The last-used folder is applied only if it still exists; otherwise the dialog keeps
        ' whatever InitialDirectory it already had, whereas GetBackupFile falls back to DEF_FLD.
        If System.IO.Directory.Exists(defdir) Then
            SaveDlg.InitialDirectory = defdir
        End If

        If SaveDlg.ShowDialog() = DialogResult.OK Then
            bfile = SaveDlg.FileName
            ' プロセスの起動
            Dim p As New System.Diagnostics.Process
            ' The arguments quote the host, user, password, database and output file; -p is joined
            ' to the password with no space, --databases makes the dump include the statements
            ' that create and select the database, and -r writes the dump to bfile instead of
            ' standard output.
            p.StartInfo.FileName = dumpPath
            ' プロセスの作業ディレクトリを指定する
            p.StartInfo.WorkingDirectory = AdjustDir(Path.GetDirectoryName(dumpPath))

            ' コマンドライン引数を指定する
            p.StartInfo.Arguments = "--host=""" & My.Settings.F000Computer & """ -u """ & txtUser1.Text.Trim & """ -p""" & txtPW1.Text & """ --databases """ & cbxDbBU.SelectedItem.ToString & """ -r """ & bfile & """"
            ' コンソールウィンドウを開かない
            p.StartInfo.CreateNoWindow = True
            ' シェル機能を使用しない
            p.StartInfo.UseShellExecute = False
            ' 標準入出力をリダイレクトする
            p.StartInfo.RedirectStandardInput = True
            ' Redirecting the standard streams requires UseShellExecute to be False, which is set
            ' just above.
            p.StartInfo.RedirectStandardOutput = True
            p.StartInfo.RedirectStandardError = True
            ' 起動
            p.Start()
            ' Standard error is read to the end before WaitForExit, so the child cannot block on a
            ' full error pipe while this thread waits; standard output is redirected but not read,
            ' because -r sends the dump to the file.
            Dim err As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            ' 失敗したらそのエラーを表示する
            Dim code As Integer = p.ExitCode
            ' ExitCode is copied before Close, because Close releases the process information and
            ' the exit code can no longer be read afterwards.
            p.Close()
            If code <> 0 Then
                ShowMsg(err, "EXC")
                Exit Sub
            End If
            ShowMsg("OK", "INF")
            '処理フォルダの保存
            My.Settings.F140SaveFolder = Path.GetDirectoryName(bfile)
            ' The folder is remembered only after a successful dump; GetBackupFile reads the same
            ' setting as the starting folder for choosing a restore file.
            My.Settings.Save()
        End If

    End Sub

    ''' <summary>
    ''' バックアップ用mysqldump.exeのパスの変更
    ''' </summary>
    Private Sub btnDumpPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDumpPath.Click
        ' Opens the picker in the folder of the current path if that file exists, otherwise in
        ' DEF_FLD.
        Dim fpath As String = txtDumpPath.Text

        If System.IO.File.Exists(fpath) Then
            OpenDlg.InitialDirectory = System.IO.Path.GetDirectoryName(fpath)
        Else
            OpenDlg.InitialDirectory = DEF_FLD
        End If

        OpenDlg.FileName = String.Empty
        OpenDlg.Filter = ("exeファイル (*.exe)|*.exe")
        OpenDlg.Title = "mysqldump.exeを取得する"
        If OpenDlg.ShowDialog() <> DialogResult.OK Then Exit Sub

        fpath = OpenDlg.FileName
        ' Only the file name is compared, case-insensitively: "D:\tools\MySQLDump.EXE" gives
        ' "mysqldump.exe" and is accepted, while any other exe is rejected and the saved setting
        ' is left unchanged.
        If Path.GetFileName(fpath).ToLower = "mysqldump.exe" Then
            txtDumpPath.Text = fpath
            My.Settings.F140PathDumpExe = fpath
            My.Settings.Save()
        Else
            ShowMsg("[mysqldump.exe]を選択してください。", "EXC")
        End If
    End Sub

    ''' <summary>
    ''' mysql.exeのパスの変更
    ''' </summary>
    Private Sub btnMySqlPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMySqlPath.Click
        ' Same pattern as btnDumpPath_Click, but the file must be mysql.exe and the result is
        ' stored in F140PathMySqlExe.
        Dim fpath As String = txtMySqlPath.Text

        If System.IO.File.Exists(fpath) Then
            OpenDlg.InitialDirectory = Path.GetDirectoryName(fpath)
        Else
            OpenDlg.InitialDirectory = DEF_FLD
        End If

        OpenDlg.FileName = String.Empty
        OpenDlg.Filter = ("exeファイル (*.exe)|*.exe")
        OpenDlg.Title = "mysql.exeを取得する"
        If OpenDlg.ShowDialog() <> DialogResult.OK Then Exit Sub

        fpath = OpenDlg.FileName
        If Path.GetFileName(fpath).ToLower = "mysql.exe" Then
            txtMySqlPath.Text = fpath
            My.Settings.F140PathMySqlExe = fpath
            My.Settings.Save()
        Else
            ShowMsg("[mysql.exe]を選択してください。", "EXC")
        End If
    End Sub

    ''' <summary>
    ''' 復元
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        ' Restore runs mysql.exe through a temporary batch file, because feeding the backup file
        ' to mysql uses the shell's input redirection.
        Dim mysqlpath As String
        Dim bfile As String

        ' mysql.exeのパスの確認
        mysqlpath = txtMySqlPath.Text
        If mysqlpath.Length = 0 Then
            ShowMsg("mysql.exeのパス を入力してください。", "EXC")
            btnMySqlPath.Focus()
            Exit Sub
        End If

        ' スキーマの指定確認
        If cbxDbRS.SelectedIndex < 0 Then
            ShowMsg("復元対象DB を選択してください。", "EXC")
            Exit Sub
        End If

        ' バックアップファイルの取得
        bfile = GetBackupFile()
        ' GetBackupFile returns an empty string when the dialog is cancelled.
        If bfile.Length = 0 Then
            Exit Sub
        End If

        ' バッチファイルの作成
        CreateBatchFile(mysqlpath, bfile)

        ' mysqlコマンドによる復元　プロセスの起動
        Try
            Using p As New System.Diagnostics.Process
                p.StartInfo.FileName = BAT_FILE
                p.StartInfo.WorkingDirectory = Path.GetDirectoryName(mysqlpath)
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.RedirectStandardInput = False
                p.Start()
                ' WaitForExit blocks the form until the import finishes; an exception thrown
                ' inside the Using still disposes the process before the Catch shows the message.
                p.WaitForExit()
                ' 復元に失敗したら OK とせずに下の Catch で表示する
                If p.ExitCode <> 0 Then Throw New Exception("復元に失敗しました。（終了コード " & p.ExitCode.ToString & "）")
                p.Close()
            End Using
            ShowMsg("OK", "INF")
        Catch ex As Exception
            ShowMsg(ex.Message, "EXC")
        End Try

        ' バッチファイルの削除
        If System.IO.File.Exists(BAT_FILE) Then
            ' This runs after both the OK path and the Catch, so the batch file is removed whether
            ' or not the restore succeeded.
            System.IO.File.Delete(BAT_FILE)
        End If

    End Sub

    ''' <summary>
    ''' インスタンスのデータベース一覧を取得する
    ''' </summary>
    Private Sub CbxDb_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxDbBU.DropDown, cbxDbRS.DropDown
        ' The list is rebuilt each time the dropdown opens, using the login pair that belongs to
        ' the combo: txtUser1 and txtPW1 for backup, txtUser2 and txtPW2 for restore.
        Dim combo As ComboBox = CType(sender, ComboBox)

        ' いったんクリアして
        combo.Items.Clear()

        ' ログイン情報
        Dim user As String = String.Empty
        Dim pw As String = String.Empty

        If combo Is cbxDbBU Then
            user = txtUser1.Text.Trim
            pw = txtPW1.Text
        Else
            user = txtUser2.Text.Trim
            pw = txtPW2.Text
        End If

        ' 一覧の取得
        Try
            Dim lst As List(Of String) = GetDbList(My.Settings.F000Computer, user, pw)
            Dim idx As Integer
            For idx = 0 To lst.Count - 1
                combo.Items.Add(lst(idx))
            Next

            ' Credentials are written to settings only after the list has been fetched and added
            ' without an exception, so a failed login is not stored.
            If combo Is cbxDbBU Then
                My.Settings.F140User1 = user
                My.Settings.F140PW1 = pw
                My.Settings.Save()
            Else
                My.Settings.F140User2 = user
                My.Settings.F140PW2 = pw
                My.Settings.Save()
            End If

        Catch ex As Exception
            ShowMsg(ex.Message, "EXC")
        End Try
    End Sub

    ''' <summary>
    ''' Each action button is enabled only while its combo has a selection; the TextChanged handlers
    ''' set the index to -1, which disables the button again.
    ''' </summary>
    Private Sub CbxDb_SIChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxDbBU.SelectedIndexChanged, cbxDbRS.SelectedIndexChanged
        Dim combo As ComboBox = CType(sender, ComboBox)
        If combo Is cbxDbBU Then
            btnBackup.Enabled = (0 <= combo.SelectedIndex)
        ElseIf combo Is cbxDbRS Then
            btnRestore.Enabled = (0 <= combo.SelectedIndex)
        End If
    End Sub

    '''<summary>
    ''' コントロールキーの処理
    '''</summary>
    Private Sub Ctrl_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbxDbBU.KeyDown, txtPW1.KeyDown, txtUser1.KeyDown, cbxDbRS.KeyDown, txtPW2.KeyDown, txtUser2.KeyDown
        CtrlKeyDown(Me, e)
    End Sub

    '''<summary>
    ''' フォームの終了
    '''</summary>
    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this form shows F050_Menu again.
        F050_Menu.Show()
    End Sub

    '''<summary>
    ''' フォームロード
    '''</summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetForm(Me)
        InitializeForm()
    End Sub

    ''' <summary>
    ''' バックアップ操作のラジオボタン
    ''' </summary>
    Private Sub Rdo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoBackup.CheckedChanged, rdoRestore.CheckedChanged
        ' CheckedChanged fires for the button that turns off as well as the one that turns on;
        ' ignoring the unchecked event handles each switch once.
        Dim rdo As RadioButton = CType(sender, RadioButton)
        If Not rdo.Checked Then Exit Sub

        If rdoBackup.Checked Then
            pnlBackup.Enabled = True
            pnlRestore.Enabled = False
        Else
            pnlBackup.Enabled = False
            pnlRestore.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' テキストの選択
    ''' </summary>
    Private Sub TB_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPW1.Enter, txtUser1.Enter, txtPW2.Enter, txtUser2.Enter
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' ログイン情報の変更
    ''' </summary>
    Private Sub TxtBU_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPW1.TextChanged, txtUser1.TextChanged
        ' Changing the user or password empties the list and selection, so a database listed under
        ' the old login cannot be used; the -1 index also disables btnBackup through
        ' CbxDb_SIChanged.
        cbxDbBU.SelectedIndex = -1
        cbxDbBU.Items.Clear()
    End Sub

    ''' <summary>
    ''' ログイン情報の変更
    ''' </summary>
    Private Sub TxtRS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPW2.TextChanged, txtUser2.TextChanged
        cbxDbRS.SelectedIndex = -1
        cbxDbRS.Items.Clear()
    End Sub

#End Region

#Region "内部処理"

    ''' <summary>
    ''' バックアップファイルの取得
    ''' </summary>
    Private Function GetBackupFile() As String
        ' Returns the chosen .sql path or an empty string on cancel, and saves the file's folder
        ' to the setting shared with the backup dialog as soon as a file is picked, before any
        ' restore runs.
        Dim fpath As String = String.Empty

        Dim defdir As String
        defdir = My.Settings.F140SaveFolder

        If Directory.Exists(defdir) Then
            OpenDlg.InitialDirectory = defdir
        Else
            OpenDlg.InitialDirectory = DEF_FLD
        End If

        OpenDlg.FileName = String.Empty
        OpenDlg.Filter = ("sqlファイル (*.sql)|*.sql")
        OpenDlg.Title = "バックアップファイルを取得する"
        If OpenDlg.ShowDialog() <> DialogResult.OK Then Return String.Empty

        fpath = OpenDlg.FileName
        My.Settings.F140SaveFolder = Path.GetDirectoryName(fpath)
        My.Settings.Save()
        Return fpath
    End Function

    ''' <summary>
    ''' MySQL復元バッチファイルの作成
    ''' </summary>
    Private Sub CreateBatchFile(ByVal mysqlpath As String, ByVal bfile As String)

        Dim server As String = My.Settings.F000Computer
        Dim user As String = txtUser2.Text.Trim
        Dim pw As String = txtPW2.Text
        ' In the command, each % in the user and password is doubled so the batch interpreter does
        ' not treat it as a variable, and each " is doubled inside the quotes; for example ab%1"c
        ' is written as "ab%%1""c". The < operator feeds the backup file to mysql's standard
        ' input.
        Dim db As String = cbxDbRS.SelectedItem.ToString

        '「exeファイル --host=server --user=user --password=pw db < バックアップファイル名」をバッチファイルとして出力する
        Dim cmd As String = """" & mysqlpath & """ --host=" & server & " --user=""" & user.Replace("%", "%%").Replace("""", """""") & """ --password=""" & pw.Replace("%", "%%").Replace("""", """""") & """ """ & db & """ < """ & bfile & """"
        ' False overwrites any earlier batch file; Encoding.Default writes the text in the
        ' system's ANSI code page.
        Using sw As StreamWriter = New StreamWriter(BAT_FILE, False, Encoding.Default)
            sw.Write(cmd)
            sw.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Loads saved paths and logins into the controls; a saved exe path whose file is missing is
    ''' replaced by an empty string and saved. Both action buttons start disabled until a database
    ''' is chosen.
    ''' </summary>
    Private Sub InitializeForm()
        Dim exePath As String

        '' データベースのバックアップ
        exePath = My.Settings.F140PathDumpExe
        If System.IO.File.Exists(exePath) = False Then
            exePath = String.Empty
            My.Settings.F140PathDumpExe = exePath
            My.Settings.Save()
        End If
        txtDumpPath.Text = exePath

        txtUser1.Text = My.Settings.F140User1
        txtPW1.Text = My.Settings.F140PW1

        btnBackup.Enabled = False


        '' データベースの復元
        exePath = My.Settings.F140PathMySqlExe
        If System.IO.File.Exists(exePath) = False Then
            exePath = String.Empty
            My.Settings.F140PathMySqlExe = exePath
            My.Settings.Save()
        End If
        txtMySqlPath.Text = exePath

        txtUser2.Text = My.Settings.F140User2
        txtPW2.Text = My.Settings.F140PW2

        btnRestore.Enabled = False

        ' Setting Checked raises Rdo_CheckedChanged, which enables pnlBackup and disables
        ' pnlRestore.
        rdoBackup.Checked = True
    End Sub

#End Region

End Class
