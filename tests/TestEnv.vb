Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What every test shares: the SQL Server replacement on a free port with a new database for each
''' test, the server.txt that points the program at it, one UI thread for all forms, and a timer on
''' that thread that answers the program's MsgBox, InputBox and file dialogs from Answers, in order.
''' </summary>
Public Module TestEnv

    Public ReadOnly Root As String = FindRoot()
    ''' <summary>One answer a dialog: a button's text ("Yes", "No", "OK", "Cancel"), the text an
    ''' InputBox gets, or the path a file dialog gets ("" keeps the offered name, in the temp folder). With none left a message box takes its first
    ''' button and an InputBox or file dialog is cancelled.</summary>
    Public ReadOnly Answers As New Queue(Of String)
    ''' <summary>The text of every message box and InputBox prompt shown, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private Server As Process
    Private Databases As Integer
    Private Ui As Control
    Private Answerer As System.Windows.Forms.Timer
    Private ReadOnly Answered As New HashSet(Of Form)

    Private Function FindRoot() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(d, "NewPensionScheme.slnx"))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        Loop
        Return d
    End Function

    ''' <summary>
    ''' Starts the server once, then makes pPAO and DB name a new, empty database and sets the other
    ''' start values, as the program's start does, for a registered user (pDemo stays as the licence
    ''' check leaves it: True).
    ''' </summary>
    Public Sub NewDatabase()
        If Server Is Nothing Then StartServer()
        Databases += 1
        Dim us As New PensionReg.PensionReg
        us.CreateRegKey()
        us.SetUserValue("Test User")
        us.SetPaoValue("PAO" & Databases)
        Global.NewPensionScheme.My.MyApplication.SetStartValues()
        Answers.Clear()
        Seen.Clear()
    End Sub

    Private Sub StartServer()
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Root, "stubs") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim data As String = Path.Combine(Path.GetTempPath(), "nps-tests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(data)
        Dim exe As String = Path.Combine(Root, "stubs", "SqlServer", "bin", "Debug", "SqlServer.exe")
        Dim schema As String = Path.Combine(Root, "NewPensionScheme", "NewPensionScheme.sql")
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}"" ""{3}""", exe, port, data, schema))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.WorkingDirectory = Environment.CurrentDirectory
        Server = Process.Start(info)
        Dim line As String = Server.StandardOutput.ReadLine()
        If line Is Nothing OrElse Not line.Contains("listening") Then Throw New Exception("SQL Server replacement did not start: " & line)
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf StopServer
        AddHandler AppDomain.CurrentDomain.DomainUnload, AddressOf StopServer
        File.WriteAllLines("C:\windows\server.txt", {"127.0.0.1," & port, "sa"})
    End Sub

    Private Sub StopServer(ByVal sender As Object, ByVal e As EventArgs)
        If Not Server.HasExited Then Server.Kill()
    End Sub

    ''' <summary>Runs code on the UI thread, where every form of the tests lives.</summary>
    Public Sub RunUI(ByVal action As Action)
        If Ui Is Nothing Then StartUiThread()
        Dim failure As Exception = Nothing
        Ui.Invoke(Sub()
                      Try
                          action()
                      Catch ex As Exception
                          failure = ex
                      End Try
                  End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Runs a form's event handler, such as a menu item's Click handler, as the click
    ''' would: for items the designer hides or disables, which a click cannot reach.</summary>
    Public Sub RunHandler(ByVal target As Object, ByVal name As String)
        Dim m = target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        RunUI(Sub()
                  Try
                      m.Invoke(target, {target, EventArgs.Empty})
                  Catch ex As Reflection.TargetInvocationException
                      Throw ex.InnerException
                  End Try
              End Sub)
    End Sub

    ''' <summary>Runs SQL on the test's database with @p0, @p1, ... bound to values, for rows that
    ''' no job writes and for reading back what a job wrote.</summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        Using conn As New SqlClient.SqlConnection(ServerAdd())
            Dim cmd As New SqlClient.SqlCommand(text, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable
            conn.Open()
            table.Load(cmd.ExecuteReader())
            Return table
        End Using
    End Function

    ''' <summary>Opens the report module, as the full version (pDemo False).</summary>
    Public Function OpenReportModule() As ReportModule
        Dim f As ReportModule = Nothing
        pDemo = False
        RunUI(Sub()
                  f = New ReportModule
                  f.Show()
              End Sub)
        Return f
    End Function

    ''' <summary>The newest open form of type T (on the UI thread), Nothing when none is open.</summary>
    Public Function OpenForm(Of T As Form)() As T
        Dim found As T = Nothing
        RunUI(Sub() found = Application.OpenForms.OfType(Of T)().LastOrDefault())
        Return found
    End Function

    ''' <summary>Closes every form the program opened.</summary>
    Public Sub CloseForms()
        RunUI(Sub()
                  For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                      f.Close()
                  Next
              End Sub)
    End Sub

    ''' <summary>The cells of a grid's rows as text, for comparing with what a test put in.</summary>
    Public Function GridRows(ByVal grid As DataGridView) As List(Of String())
        Dim rows As New List(Of String())
        RunUI(Sub()
                  For Each r As DataGridViewRow In grid.Rows
                      If Not r.IsNewRow Then rows.Add(r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.Value)).ToArray())
                  Next
              End Sub)
        Return rows
    End Function

    Private Sub StartUiThread()
        ' Mono's file dialog falls back to the Desktop folder and asks about it when it is missing.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop, Environment.SpecialFolderOption.DoNotVerify))
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Ui = New Control()
                                Ui.CreateControl()
                                Dim h As IntPtr = Ui.Handle
                                Answerer = New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler Answerer.Tick, AddressOf Answer
                                Answerer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        Try
            AnswerDialogs()
        Catch ex As Exception
            Seen.Add("answering failed: " & ex.Message)
        End Try
    End Sub

    ''' <summary>A dialog that hides may show again (a FileDialog keeps its form), and is then
    ''' answered again even when no tick fell in between.</summary>
    Private Sub Forget(ByVal sender As Object, ByVal e As EventArgs)
        If Not CType(sender, Form).Visible Then Answered.Remove(CType(sender, Form))
    End Sub

    Private Sub AnswerDialogs()
        Answered.RemoveWhere(Function(x) Not x.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Not Answered.Add(f) Then Continue For
            RemoveHandler f.VisibleChanged, AddressOf Forget
            AddHandler f.VisibleChanged, AddressOf Forget
            Dim buttons = f.Controls.OfType(Of Button)().ToList()
            Dim given As String = If(Answers.Count > 0, Answers.Peek(), Nothing)
            Dim box As TextBox = f.Controls.OfType(Of TextBox)().FirstOrDefault()
            Dim name As ComboBox = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            If f.GetType().Name = "MessageBoxForm" Then
                Seen.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                ' "OK@1000" takes OK after a second, as a user reading the message would.
                Dim wait As Integer = If(given IsNot Nothing AndAlso given.Contains("@"), CInt(given.Split("@"c)(1)), 0)
                If wait > 0 Then given = given.Split("@"c)(0)
                Dim b As Button = If(given Is Nothing, buttons(0), buttons.FirstOrDefault(Function(x) x.Text = given))
                If b Is Nothing Then b = buttons(0) Else If given IsNot Nothing Then Answers.Dequeue()
                Dim result = CType([Enum].Parse(GetType(DialogResult), b.Text.Replace("&", "")), DialogResult)
                If wait = 0 Then
                    f.DialogResult = result
                Else
                    Dim later As New System.Windows.Forms.Timer With {.Interval = wait}
                    AddHandler later.Tick, Sub()
                                               later.Stop()
                                               f.DialogResult = result
                                           End Sub
                    later.Start()
                End If
            ElseIf box IsNot Nothing Then
                Seen.Add(String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
                If given Is Nothing Then
                    f.DialogResult = DialogResult.Cancel
                Else
                    box.Text = Answers.Dequeue()
                    f.DialogResult = DialogResult.OK
                End If
            ElseIf name IsNot Nothing Then
                If given Is Nothing Then
                    Dim cancel As Button = buttons.First(Function(x) x.Text = "Cancel")
                    f.BeginInvoke(New Action(AddressOf cancel.PerformClick))
                Else
                    ' An empty answer keeps the name the dialog offers, in the temp folder.
                    Dim typed As String = Answers.Dequeue()
                    name.Text = If(typed = "", Path.Combine(Path.GetTempPath(), name.Text), typed)
                    ' Posted, so that a question the dialog asks in its turn (overwrite?) is answered too.
                    Dim ok As Button = buttons.First(Function(x) x.Text = "Open" OrElse x.Text = "Save")
                    f.BeginInvoke(New Action(AddressOf ok.PerformClick))
                End If
            End If
        Next
    End Sub

End Module
