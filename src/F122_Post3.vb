Imports System.Data.OleDb         ' to use Access, OleDbConnection
Imports MySql.Data.MySqlClient    ' to use MySQL, MySqlConnection
''' <summary>
''' データ転記－③：既存テーブルへの転記（転記元フィールドと転記先フィールドの対応付け）
''' </summary>
Public Class F122_Post3
    ''' <summary>
    ''' Read when the form is created, so it holds the connection string saved at login.
    ''' </summary>
    Dim _cnst As String = My.Settings.CnSt

#Region "イベント処理"

    ' ------------------------------------------
    ' --- [戻る] ボタンクリック
    ' ------------------------------------------
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles btnBack.Click
        ' Form_Closing then opens F121, so both this button and the window's close box return
        ' there.
        Me.Close()
    End Sub

    ' -------------------------------
    ' --- [↓] ボタンクリック
    ' -------------------------------
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        '下に移動する
        Dim sbj As String
        Dim idx As Integer

        With Me.lbxColumn
            idx = .SelectedIndex     ' 選択されているindex
            If idx = -1 Then
                Exit Sub
            End If
            ' The last item cannot move further down.
            If idx = .Items.Count - 1 Then
                Exit Sub
            End If

            '項目の入れ替え
            sbj = .SelectedItem.ToString
            ' Swaps the selected destination column with the next one. Post pairs source field i
            ' with lbxColumn item i, so this order decides where each field lands; e.g. a, b, c
            ' with b selected becomes a, c, b.
            .Items(idx) = .Items(idx + 1)
            .Items(idx + 1) = sbj
            .SelectedIndex = idx + 1
        End With

    End Sub

    ' -------------------------------
    ' --- [転記] ボタンクリック
    ' -------------------------------
    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Try
            ' Post restores the cursor and button itself when an insert fails. This catch covers
            ' errors raised elsewhere, such as opening either connection or the reader.
            Post()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CC.ShowMsg(ex.Message, "EXC")
            btnPost.Enabled = True
        End Try
    End Sub

    ' -------------------------------
    ' --- [↑] ボタンクリック
    ' -------------------------------
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        '上に移動する
        Dim sbj As String
        Dim idx As Integer

        With Me.lbxColumn
            idx = .SelectedIndex     ' 選択されているindex
            ' An index of 0 or -1 means nothing is selected or the item is already at the top.
            If idx <= 0 Then
                Exit Sub
            End If

            '項目の入れ替え
            sbj = .SelectedItem.ToString
            .Items(idx) = .Items(idx - 1)
            .Items(idx - 1) = sbj
            .SelectedIndex = idx - 1
        End With

    End Sub

    ' ------------------------------------------
    ' --- フォーム クローズする直前：F121へ戻る
    ' ------------------------------------------
    Private Sub Form_Closing(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                             Handles MyBase.FormClosing
        ' F121 restores its lists from CC when it sees Frm122.
        CC.Form120 = EF120.Frm122
        Dim frm As Form = New F121_Post2
        frm.Show()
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

#End Region

#Region "内部処理"

    ''' <summary>
    ''' 初期設定：転記元の選択フィールドと転記先テーブルのフィールドを表示する
    ''' </summary>
    Private Sub InitializeForm()
        Dim i As Integer

        lblToTable.Text = CC.ToTable120

        Me.lbxSelected.Items.Clear()
        ' These are the same CC.ListSelected entries that Post reads from TF120, in the same
        ' order.
        For i = 0 To CC.CntListSelected - 1
            Me.lbxSelected.Items.Add(CC.ListSelected(i))
        Next i

        Me.lbxColumn.Items.Clear()
        ' The order from GetFieldList is the starting pairing. The first item is selected so the
        ' up and down buttons work at once.
        For Each clm As String In CC.GetFieldList(CC.ToTable120)
            Me.lbxColumn.Items.Add(clm)
        Next
        If 0 < Me.lbxColumn.Items.Count Then
            Me.lbxColumn.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' 転記処理：TF120 の選択フィールドを既存テーブルの先頭から同じ数のフィールドへ書き込む
    ''' </summary>
    Private Sub Post()
        Dim i As Integer
        Dim j As Integer
        Dim cnt As Integer = CC.CntListSelected
        Dim msg As String

        ' Only the first cnt listed columns receive data; e.g. 3 source fields and 5 columns fill
        ' the first 3 listed columns and leave the other 2 out of the INSERT.
        If lbxColumn.Items.Count < cnt Then
            CC.ShowMsg("転記先テーブルのフィールド数が、転記元のフィールド数より少なくなっています。", "EXC")
            Exit Sub
        End If

        msg = "既存テーブル [" & CC.ToTable120 & "] へデータを転記します。"
        If CC.MsgCanceled(msg) Then
            Exit Sub
        End If

        ' Disabled so a second click cannot start another run; failures turn it back on.
        btnPost.Enabled = False

        ' 転記元 "[f1], [f2], ..."、転記先 "`c1`, `c2`, ..."、パラメータ "?f000, ?f001, ..."
        Dim flds As String = String.Empty
        Dim clms As String = String.Empty
        Dim paras As String = String.Empty
        For i = 0 To cnt - 1
            If 0 < i Then
                flds &= ", "
                clms &= ", "
                paras &= ", "
            End If
            ' Square brackets quote the Access field names, and Trim removes surrounding spaces
            ' from each listed name.
            flds &= "[" & CC.ListSelected(i).Trim & "]"
            clms &= QuoteIdentifier(lbxColumn.Items(i).ToString)
            ' Names are built from the index i, so the placeholder made here matches the parameter
            ' added for position i on every row.
            paras &= "?f" & CC.PadLeft0(i.ToString, 3)
        Next i
        ' E.g. fields x, y with columns a, b of table t give INSERT INTO `t` (`a`, `b`) VALUES
        ' (?f000, ?f001).
        Dim inst As String = "INSERT INTO " & QuoteIdentifier(CC.ToTable120) & " (" & clms & ") VALUES (" & paras & ")"

        Me.Cursor = Cursors.WaitCursor

        Using conn As New OleDbConnection(CC.PreCnStAc & CC.AccessOP)
            conn.Open()
            ' The reader's column i is source field i, which goes to destination column i.
            Using comd As New OleDbCommand("SELECT " & flds & " FROM TF120", conn)
                Using dsr As OleDbDataReader = comd.ExecuteReader
                    ' The MySQL connection is opened once, and each source row gets its own
                    ' command.
                    Using mcnn As New MySqlConnection(_cnst)
                        mcnn.Open()
                        ' j is the 1-based number of the row being written, used in the failure message.
                        j = 1
                        While dsr.Read()
                            ' A fresh command per row starts with an empty parameter list, so the
                            ' previous row's values are not carried over.
                            Using mcmd As New MySqlCommand(inst, mcnn)
                                For i = 0 To cnt - 1
                                    ' NULL source values are sent as DBNull, so the column
                                    ' receives NULL.
                                    If dsr.IsDBNull(i) Then
                                        mcmd.Parameters.AddWithValue("?f" & CC.PadLeft0(i.ToString, 3), DBNull.Value)
                                    Else
                                        mcmd.Parameters.AddWithValue("?f" & CC.PadLeft0(i.ToString, 3), dsr(i))
                                    End If
                                Next i
                                ' The run stops at the first failing row. Rows written before it
                                ' are kept, and the message gives that row's number.
                                Try
                                    mcmd.ExecuteNonQuery()
                                Catch ex As Exception
                                    Me.Cursor = Cursors.Default
                                    msg = j.ToString & " 番目のデータ書込みに失敗しました。" _
                                     & vbCrLf & vbCrLf & ex.Message
                                    CC.ShowMsg(msg, "EXC")
                                    btnPost.Enabled = True
                                    Exit Sub
                                End Try
                            End Using
                            ' j moves on only after a successful insert, so it always numbers the
                            ' next row to be written.
                            j += 1
                        End While
                    End Using
                End Using
            End Using
        End Using

        ' The button stays disabled after success, so the same data cannot be posted twice without
        ' reopening this screen.
        Me.Cursor = Cursors.Default
        msg = "既存テーブル [" & CC.ToTable120 & "] へのデータ転記を終了しました。"
        CC.ShowMsg(msg, "INF")

    End Sub

#End Region

End Class
