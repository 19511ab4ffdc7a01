''' <summary>
''' Menu form that opens one of several feature forms from a shared click handler and then closes
''' itself. Two flags set by the buttons decide what the FormClosing handler does: after a feature
''' form opens it does nothing, after Back it reshows the login form, and after End it exits the
''' application. The flags must be set before Me.Close, because closing runs that handler at once.
''' </summary>
Public Class F050_Menu

    ''' <summary>
    ''' Set only by End; with _toNext false it makes closing exit the application.
    ''' </summary>
    Private _toEnd As Boolean = False
    ''' <summary>
    ''' True once a feature form has been shown, so closing this menu neither reopens the login form
    ''' nor exits.
    ''' </summary>
    Private _toNext As Boolean = False

    Private Sub Btn_Click(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) _
                        Handles btnCreateTable.Click, _
                                btnRead.Click, _
                                btnReadView.Click, _
                                btnColumn.Click, _
                                btnPost.Click, _
                                btnOperate.Click, _
                                btnBackup.Click
        ' Dispatch goes by the control's Name string, so renaming a button in the designer sends
        ' its clicks to the fallback branch.
        Dim btnName As String = CType(sender, Button).Name
        Dim frm As Form
        If btnName = "btnCreateTable" Then
            frm = New F100_CreateTable()

        ElseIf btnName = "btnRead" Then
            ' テーブル存在チェック
            If CC.GetTableList.Count < 1 Then
                CC.ShowMsg("このデータベースには、テーブルは存在しません。", "EXC")
                Exit Sub
            End If
            frm = New F110_TableRead()

        ElseIf btnName = "btnColumn" Then
            ' テーブル存在チェック
            If CC.GetTableList.Count < 1 Then
                CC.ShowMsg("このデータベースには、テーブルは存在しません。", "EXC")
                Exit Sub
            End If
            frm = New F150_ColumnOperation()

        ElseIf btnName = "btnReadView" Then
            ' ビュー存在チェック
            If CC.GetViewList().Count < 1 Then
                CC.ShowMsg("このデータベースには、ビューは存在しません。", "EXC")
                Exit Sub
            End If
            frm = New F114_ReadView()

        ElseIf btnName = "btnPost" Then
            frm = New F120_Post1()
            ' Both selection arrays are reset to a single element with zero counts before the post
            ' form is used.
            CC.Form120 = EF120.Frm120
            ReDim CC.ListSelectable(0)
            CC.CntListSelectable = 0
            ReDim CC.ListSelected(0)
            CC.CntListSelected = 0

        ElseIf btnName = "btnOperate" Then
            frm = New F130_Operation()

        ElseIf btnName = "btnBackup" Then
            frm = New F140_Backup()

        Else
            CC.ShowMsg("工事中　", "EXC")
            Exit Sub

        End If
        frm.Show()
        _toNext = True
        Me.Close()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btnBack.Click
        ' With both flags false, closing shows the login form again, the same path taken by the
        ' window's own close box.
        _toNext = False
        _toEnd = False
        Me.Close()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles btnEnd.Click
        CC.DeleteAccessOP()
        _toNext = False
        _toEnd = True
        ' The file is deleted only if it exists, so pressing End again does not fail on a missing
        ' file.
        If System.IO.File.Exists(CC.BAT_FILE) Then
            System.IO.File.Delete(CC.BAT_FILE)
        End If
        Me.Close()
    End Sub

    Private Sub Form_Closing(ByVal sender As System.Object, _
                             ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                             Handles MyBase.FormClosing
        ' _toNext is checked first, so an opened feature form keeps the application running
        ' whatever _toEnd holds.
        If _toNext Then
            ' Nothing to do
        Else
            If _toEnd Then
                Application.Exit()
            Else
                F000_LogIn.Show()
            End If
        End If
    End Sub

    Private Sub Form_Load(ByVal sender As Object, _
                          ByVal e As System.EventArgs) Handles MyBase.Load
        CC.SetForm(Me)
    End Sub

End Class
