Imports System.IO
Imports System.Data.OleDb         ' to use Access/Excel, OleDbConnection
''' <summary>
''' データ転記－①：転記元（Excel/Access）と転記先（MySQLテーブル）の選択
''' </summary>
Public Class F120_Post1
    ''' <summary>
    ''' Form_Closing reads this flag. Only a successful Next sets it, so every other close goes back
    ''' to the menu.
    ''' </summary>
    Private _toNext As Boolean = False         ' Closeの行先：F050/F121

#Region "イベント処理"

    ' ------------------------------------------
    ' --- [戻る] ボタンクリック
    ' ------------------------------------------
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btnBack.Click
        _toNext = False
        Me.Close()
    End Sub

    ' ------------------------------------------
    ' --- [次へ] ボタンクリック
    ' ------------------------------------------
    Private Sub btnNext_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btnNext.Click

        ' 転記元の確認
        Dim fromFile As String = txtFromFile.Text
        ' The path is checked again because the file may have been moved or deleted since it was
        ' chosen.
        If fromFile.Length = 0 OrElse Not File.Exists(fromFile) Then
            CC.ShowMsg("転記元ファイルを選択してください。", "EXC")
            btnRef.Focus()
            Exit Sub
        End If
        If cbxFrom.SelectedIndex < 0 Then
            CC.ShowMsg("転記元のシート／テーブルを選択してください。", "EXC")
            cbxFrom.Focus()
            Exit Sub
        End If

        ' 転記先の確認
        Dim toTable As String
        If rdoToNew.Checked Then
            toTable = txtToNew.Text.Trim
            ' The new table name must pass the same check used for column names.
            If toTable.Length = 0 OrElse Not CC.IsColumnNameOK(toTable) Then
                CC.ShowMsg("新規テーブル名を正しく入力してください。", "EXC")
                txtToNew.Focus()
                Exit Sub
            End If
            ' MySQL table names may be case-insensitive, so an existing name is matched ignoring case.
            For Each tbl As String In CC.GetTableList
                ' Passing True ignores case, e.g. "Sales" matches an existing "sales".
                If String.Compare(tbl, toTable, True) = 0 Then
                    CC.ShowMsg("テーブル [" & tbl & "] は既に存在します。", "EXC")
                    txtToNew.Focus()
                    Exit Sub
                End If
            Next
        Else
            If cbxToOld.SelectedIndex < 0 Then
                CC.ShowMsg("転記先の既存テーブルを選択してください。", "EXC")
                cbxToOld.Focus()
                Exit Sub
            End If
            toTable = cbxToOld.SelectedItem.ToString
        End If

        ' 転記元を作業用Access(TF120)へ取り込む
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The source is copied into the work table before anything is handed on. If the copy
            ' fails, CC and the settings are left unchanged and the form stays open.
            CopyToTempTable(fromFile, cbxFrom.SelectedItem.ToString)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CC.ShowMsg(ex.Message)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        ' 次の画面へ引き継ぐ
        If rdoExcel.Checked Then
            CC.DBOrig120 = DBase.Excel
        Else
            CC.DBOrig120 = DBase.Access
        End If
        CC.FromFile120 = fromFile
        CC.StateNew = rdoToNew.Checked
        CC.ToTable120 = toTable
        ' Form120 records where the flow came from. InitializeForm checks it for Frm121, and F122
        ' sets Frm122 before reopening F121.
        CC.Form120 = EF120.Frm120

        ' 選択内容の保存
        My.Settings.F120RdoExcelFrom = rdoExcel.Checked
        If rdoExcel.Checked Then
            My.Settings.F120ExcelFrom = fromFile
        Else
            My.Settings.F120AccessFrom = fromFile
        End If
        ' Only indexes are stored. On a later first entry, they are reused only if still below the
        ' list's count.
        My.Settings.F120FromCbxSI = cbxFrom.SelectedIndex
        My.Settings.F120RdoToOld = rdoToOld.Checked
        My.Settings.F120ToCbxSI = cbxToOld.SelectedIndex
        My.Settings.Save()

        Dim frm As Form = New F121_Post2
        frm.Show()
        ' Set before Close so Form_Closing does not reopen the menu.
        _toNext = True
        Me.Close()

    End Sub

    ' ------------------------------------------
    ' --- [参照] ボタンクリック：転記元ファイル選択
    ' ------------------------------------------
    Private Sub btnRef_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles btnRef.Click
        ' prev holds the last path used for the currently chosen kind of file.
        Dim prev As String
        If rdoExcel.Checked Then
            OpenDlg.Filter = CC.FilterEx
            prev = My.Settings.F120ExcelFrom
        Else
            OpenDlg.Filter = CC.FilterAc
            prev = My.Settings.F120AccessFrom
        End If

        ' 前回のファイルのフォルダ（設定がフォルダのままならそのフォルダ）
        Dim dir As String = prev
        ' If prev is an existing file, its folder is used. Otherwise prev itself is tried as a
        ' folder, and an empty or missing one leaves InitialDirectory unchanged.
        If File.Exists(prev) Then dir = Path.GetDirectoryName(prev)
        If Directory.Exists(dir) Then OpenDlg.InitialDirectory = dir

        OpenDlg.FileName = String.Empty
        OpenDlg.Title = "転記元ファイルを選択する"
        If OpenDlg.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' The text is set before FillCbxFrom because that method builds its connection string from
        ' txtFromFile.Text.
        txtFromFile.Text = OpenDlg.FileName
        Try
            FillCbxFrom()
        Catch ex As Exception
            CC.ShowMsg(ex.Message, "EXC")
        End Try
    End Sub

    ' ------------------------------------------
    ' --- フォーム クローズする直前
    ' ------------------------------------------
    Private Sub Form_Closing(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                             Handles MyBase.FormClosing
        If Not _toNext Then
            F050_Menu.Show()
        End If
    End Sub

    ' ------------------------------------------
    ' --- フォーム ロード直後
    ' ------------------------------------------
    Private Sub Form_Load(ByVal sender As Object, _
                          ByVal e As System.EventArgs) _
                          Handles MyBase.Load
        CC.SetForm(Me)
        InitializeForm()
    End Sub

    ' ------------------------------------------
    ' --- 転記元の種類（Excel/Access）変更
    ' ------------------------------------------
    Private Sub RdoFrom_CheckedChanged(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles rdoExcel.CheckedChanged, rdoAccess.CheckedChanged
        ' CheckedChanged fires for both radios, the one turned off and the one turned on. The
        ' unchecked one exits here, so the clearing runs once per switch.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        ' The chosen file belongs to the other kind, so it is cleared.
        txtFromFile.Text = String.Empty
        cbxFrom.Items.Clear()
    End Sub

    ' ------------------------------------------
    ' --- 転記先（新規/既存）変更
    ' ------------------------------------------
    Private Sub RdoTo_CheckedChanged(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                                     Handles rdoToNew.CheckedChanged, rdoToOld.CheckedChanged
        txtToNew.Enabled = rdoToNew.Checked
        cbxToOld.Enabled = rdoToOld.Checked
    End Sub

#End Region

#Region "内部処理"

    ''' <summary>
    ''' 転記元のシート／テーブルを作業用Accessのテーブル TF120 にコピーする
    ''' </summary>
    Private Sub CopyToTempTable(ByVal fromFile As String, ByVal fromTable As String)

        ' 作業用Accessを作り直す
        CC.DeleteAccessOP()
        ' ADOX is created through late binding to make an empty Access database at CC.AccessOP.
        ' The old file is removed first, so each run starts from an empty work database.
        Dim cat As Object = CreateObject("ADOX.Catalog")
        cat.Create(CC.PreCnStAc & CC.AccessOP)
        ' The catalog keeps its connection open; closing it lets DeleteAccessOP remove the file next time.
        cat.ActiveConnection.Close()
        cat = Nothing

        ' SELECT ... INTO で転記元を TF120 に取り込む
        Dim sql As String
        If rdoExcel.Checked Then
            ' Excel 8.0 names the older workbook format; when the ACE prefix (CNST_EX7) is in use,
            ' Excel 12.0 is named instead. HDR=YES takes the sheet's first row as field names.
            Dim ver As String = "Excel 8.0"
            If CC.PreCnStEx = CC.CNST_EX7 Then ver = "Excel 12.0"
            ' E.g. file C:\d\a.xls and sheet Sheet1$ give SELECT * INTO [work table] FROM [Excel
            ' 8.0;HDR=YES;Database=C:\d\a.xls].[Sheet1$], run against the work database.
            sql = "SELECT * INTO [" & CC.TEMP_TABLE & "] FROM [" & ver & ";HDR=YES;Database=" & fromFile & "].[" & fromTable & "]"
        Else
            ' For Access, the IN clause names the external database file. The statement runs on
            ' the work connection, so the new table is created there.
            sql = "SELECT * INTO [" & CC.TEMP_TABLE & "] FROM [" & fromTable & "] IN '" & fromFile & "'"
        End If

        Using cn As New OleDbConnection(CC.PreCnStAc & CC.AccessOP)
            cn.Open()
            Using cm As New OleDbCommand(sql, cn)
                cm.ExecuteNonQuery()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' 転記元ファイルのシート（Excel）／テーブル（Access）を一覧にする
    ''' </summary>
    Private Sub FillCbxFrom()
        ' The list is cleared first, so a failed open leaves it empty rather than showing the
        ' previous file's names.
        cbxFrom.Items.Clear()

        Dim cnst As String
        If rdoExcel.Checked Then
            cnst = CC.PreCnStEx & txtFromFile.Text
        Else
            cnst = CC.PreCnStAc & txtFromFile.Text
        End If

        Using cn As New OleDbConnection(cnst)
            cn.Open()
            ' Passing Nothing as restrictions returns every table the provider reports. For Excel,
            ' all of them are listed without filtering.
            Dim dt As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
            For Each row As DataRow In dt.Rows
                ' Access also reports system tables, views and links; only user tables are offered.
                If rdoAccess.Checked AndAlso row.Item("TABLE_TYPE").ToString <> "TABLE" Then Continue For
                cbxFrom.Items.Add(row.Item("TABLE_NAME").ToString)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    Private Sub InitializeForm()

        ' 初回のみ：ACE 12.0 があれば使い、無ければ Jet 4.0 を使う
        If CC.IsFirstTime Then
            ' The ACE provider's key under HKEY_CLASSES_ROOT shows whether it is installed.
            ' Because IsFirstTime is then set False, the choice stays in CC for the rest of the
            ' run.
            If Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Microsoft.ACE.OLEDB.12.0") IsNot Nothing Then
                CC.PreCnStAc = CC.CNST_AC7
                CC.PreCnStEx = CC.CNST_EX7
                CC.FilterAc = CC.FLT_AC7
                CC.FilterEx = CC.FLT_EX7
            Else
                CC.PreCnStAc = CC.CNST_AC0
                CC.PreCnStEx = CC.CNST_EX0
                CC.FilterAc = CC.FLT_AC0
                CC.FilterEx = CC.FLT_EX0
            End If
            CC.IsFirstTime = False
        End If

        ' 既存テーブルの一覧
        cbxToOld.Items.Clear()
        For Each tbl As String In CC.GetTableList
            cbxToOld.Items.Add(tbl)
        Next

        ' Coming back from F121, the choices are restored from CC rather than from the saved
        ' settings.
        If CC.Form120 = EF120.Frm121 Then    ' <===== F121から戻った場合
            ' The radios are set first, because changing the source kind clears the file.
            rdoExcel.Checked = (CC.DBOrig120 = DBase.Excel)
            rdoAccess.Checked = Not rdoExcel.Checked
            txtFromFile.Text = CC.FromFile120
            Try
                FillCbxFrom()
                ' A stored index beyond the current list is ignored, leaving nothing selected.
                If My.Settings.F120FromCbxSI < cbxFrom.Items.Count Then cbxFrom.SelectedIndex = My.Settings.F120FromCbxSI
            Catch ex As Exception
                CC.ShowMsg(ex.Message, "EXC")
            End Try

            rdoToNew.Checked = CC.StateNew
            rdoToOld.Checked = Not CC.StateNew
            If CC.StateNew Then
                txtToNew.Text = CC.ToTable120
            Else
                ' IndexOf gives -1 when the table is no longer listed, which leaves nothing
                ' selected.
                cbxToOld.SelectedIndex = cbxToOld.Items.IndexOf(CC.ToTable120)
            End If
        Else
            ' First entry: no file is chosen yet, so OleDb is not touched here.
            rdoExcel.Checked = My.Settings.F120RdoExcelFrom
            rdoAccess.Checked = Not rdoExcel.Checked
            txtFromFile.Text = String.Empty
            cbxFrom.Items.Clear()

            rdoToOld.Checked = My.Settings.F120RdoToOld
            rdoToNew.Checked = Not rdoToOld.Checked
            If My.Settings.F120ToCbxSI < cbxToOld.Items.Count Then cbxToOld.SelectedIndex = My.Settings.F120ToCbxSI
        End If

        ' These are set directly because RdoTo_CheckedChanged does not fire when the radios
        ' already hold the assigned values.
        txtToNew.Enabled = rdoToNew.Checked
        cbxToOld.Enabled = rdoToOld.Checked

    End Sub

#End Region

End Class
