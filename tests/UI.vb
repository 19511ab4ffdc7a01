Imports System.Threading
Imports MySql.Data.MySqlClient

' The forms share one UI thread and one database server, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs a test's forms on a thread of their own and answers the program's message
''' boxes and file dialogs from a WinForms Timer, so that tests click the real buttons of the
''' real forms. Also the test database user that .ci/run creates.
''' </summary>
Friend Module UI
    Public Const USER As String = "prila"
    Public Const PASSWORD As String = "prilapw"

    ''' <summary>Texts of the message boxes shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Busy As New HashSet(Of Form)
    Private Failure As Exception

    Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread

    ''' <summary>
    ''' Runs body on the one UI thread (Mono's drawing is not safe across threads); every form left
    ''' open is closed afterwards.
    ''' </summary>
    Public Sub Run(ByVal body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(
                Sub()
                    Dim ticker As New System.Windows.Forms.Timer With {.Interval = 100}
                    AddHandler ticker.Tick, AddressOf Tick
                    ticker.Start()
                    For Each a In Work.GetConsumingEnumerable
                        a()
                    Next
                End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim
        Messages.Clear()
        Work.Add(Sub()
                     Failure = Nothing
                     Try
                         body()
                     Catch ex As Exception
                         err = ex
                     End Try
                     If err Is Nothing Then err = Failure
                     Answers.Clear()
                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                         f.Dispose()
                     Next
                     done.Set()
                 End Sub)
        done.Wait()
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>The next modal form (box, dialog or screen) is handed to action.</summary>
    Public Sub Answer(ByVal action As Action(Of Form))
        Answers.Enqueue(action)
    End Sub

    ''' <summary>The next message box is answered with result (OK or Cancel).</summary>
    Public Sub Press(ByVal result As DialogResult)
        Answer(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>The next file dialog gets path as its file name and is confirmed.</summary>
    Public Sub ChooseFile(ByVal path As String)
        Answer(Sub(f)
                   Dim cbx = Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType Is GetType(ComboBox))
                   cbx.Text = path
                   Controls(f).OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub)
    End Sub

    ''' <summary>Clicks the button named name on f (some screens keep their buttons Private).</summary>
    Public Sub Click(ByVal f As Form, ByVal name As String)
        CType(f.Controls.Find(name, True).Single, Button).PerformClick()
    End Sub

    ''' <summary>A form's controls, nested ones included.</summary>
    Public Function Controls(ByVal parent As Control) As List(Of Control)
        Dim lst As New List(Of Control)
        For Each c As Control In parent.Controls
            lst.Add(c)
            lst.AddRange(Controls(c))
        Next
        Return lst
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault
        If f Is Nothing OrElse Not f.Modal OrElse Busy.Contains(f) Then Exit Sub
        Busy.Add(f)
        Dim isBox As Boolean = f.GetType.Name = "MessageBoxForm"
        If isBox Then Messages.Add(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f).ToString)
        Dim action As Action(Of Form)
        If 0 < Answers.Count Then
            action = Answers.Dequeue()
        ElseIf isBox Then
            action = Sub(b) b.DialogResult = DialogResult.OK
        Else
            action = Sub(b) b.Close()
        End If
        ' Run after this Tick returns: Mono's timer does not tick inside a Tick, and the action may
        ' open boxes of its own.
        f.BeginInvoke(Sub()
                          Try
                              action(f)
                          Catch ex As Exception
                              Failure = ex
                              f.Close()
                          Finally
                              Busy.Remove(f)
                          End Try
                      End Sub)
    End Sub

    ''' <summary>Runs sql as the test user on database db ("" for none); returns the first value.</summary>
    Public Function Sql(ByVal db As String, ByVal text As String) As Object
        Using cn As New MySqlConnection("server=localhost;user id=" & USER & ";password=" & PASSWORD & ";database=" & db)
            cn.Open()
            Using cm As New MySqlCommand(text, cn)
                Return cm.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Makes database db anew with the given statements.</summary>
    Public Sub Fresh(ByVal db As String, ParamArray statements() As String)
        Sql("", "DROP DATABASE IF EXISTS `" & db & "`")
        Sql("", "CREATE DATABASE `" & db & "` DEFAULT CHARSET utf8")
        For Each st In statements
            Sql(db, st)
        Next
    End Sub

    ''' <summary>Logs in from F000_LogIn to database db, choosing it from the drop-down; returns the menu.</summary>
    Public Function LogIn(ByVal db As String, Optional ByVal pw As String = PASSWORD) As F000_LogIn
        Dim f As New F000_LogIn
        f.Show()
        f.txtComputer.Text = "localhost"
        f.txtID.Text = USER
        f.txtPW.Text = pw
        f.cbxDb.DroppedDown = True
        f.cbxDb.DroppedDown = False
        f.cbxDb.SelectedItem = db
        f.btnLogIn.PerformClick()
        Return f
    End Function
End Module
