Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread of their own and answers its modal dialogs the way a
''' person would, from a timer on that thread.
''' </summary>
Public Module Harness
    Public ReadOnly ProgramDir As String = Path.GetDirectoryName(GetType(ZalneRex.Form1).Assembly.Location)
    ''' <summary>Each message box answered, as "title: text".</summary>
    Public Shown As New List(Of String)
    ''' <summary>The button to press on the next message boxes; the first button when empty.</summary>
    Public Answers As New Queue(Of String)
    ''' <summary>The path to pick in the next file or folder dialogs; Nothing cancels.</summary>
    Public Picks As New Queue(Of String)
    Private ReadOnly Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Mono's own call that sets the process's arguments: the program reads them with Command(),
    ''' and a start with the runner's arguments would take them for an archive to unpack.
    ''' </summary>
    <DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(argc As Integer, argv As String()) As Integer
    End Function

    Public Function ProgramFile(name As String) As String
        Return Path.Combine(ProgramDir, name)
    End Function

    Public Function ProgramLines(name As String) As String()
        Return File.ReadAllLines(ProgramFile(name))
    End Function

    ''' <summary>Writes the three settings files as a first start leaves them, so a start shows no reset message.</summary>
    Public Sub WriteDefaultSettings()
        File.WriteAllLines(ProgramFile("settings.ini"), {"False", "False", "False", "False", "False", "Default", "No"})
        File.WriteAllLines(ProgramFile("parameters.cfg"), {"Default", "Nothing"})
        File.WriteAllLines(ProgramFile("options.ini"), {"False", "Default", "None", "BCSMC", "English", "Default"})
    End Sub

    ''' <summary>Removes what earlier runs left beside the program, for a first start.</summary>
    Public Sub ResetProgramFiles()
        For Each name In {"settings.ini", "parameters.cfg", "options.ini"}
            File.Delete(ProgramFile(name))
        Next
        For Each name In {"scripts", "unpacked", "skins"}
            If Directory.Exists(ProgramFile(name)) Then Directory.Delete(ProgramFile(name), True)
        Next
    End Sub

    ''' <summary>
    ''' Runs body on a new STA thread, so the default form instances are new, and closes every form
    ''' afterwards.
    ''' </summary>
    Public Sub OnUiThread(body As Action)
        Dim err As Exception = Nothing
        mono_runtime_set_main_args(1, {ProgramFile("ZalneRex.exe")})
        Dim t As New Thread(Sub()
                                Shown.Clear() : Answers.Clear() : Picks.Clear()
                                Dim answerer As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler answerer.Tick, AddressOf AnswerDialogs
                                answerer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    err = ex
                                Finally
                                    answerer.Stop()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>Starts the program as My.Application does: its default Form1 is shown.</summary>
    Public Function StartProgram() As ZalneRex.Form1
        Dim main As ZalneRex.Form1 = ZalneRex.My.MyProject.Forms.Form1
        main.Show()
        Pump(100)
        Return main
    End Function

    Friend Function Forms() As ZalneRex.My.MyProject.MyForms
        Return ZalneRex.My.MyProject.Forms
    End Function

    ''' <summary>Lets the message loop run, timers included, for ms milliseconds.</summary>
    Public Sub Pump(ms As Integer)
        Dim stopAt = DateTime.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While DateTime.Now < stopAt
    End Sub

    ''' <summary>Pumps until done() holds, for at most ten seconds.</summary>
    Public Function PumpUntil(done As Func(Of Boolean)) As Boolean
        Dim stopAt = DateTime.Now.AddSeconds(10)
        Do Until done() OrElse DateTime.Now > stopAt
            Pump(20)
        Loop
        Return done()
    End Function

    ''' <summary>Raises a protected On... event method of a control, as its user would.</summary>
    Public Sub Raise(c As Control, method As String, Optional e As EventArgs = Nothing)
        GetType(Control).GetMethods(Hidden).First(Function(m) m.Name = method AndAlso m.GetParameters().Length = 1).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    Public Sub ClickOn(c As Control)
        Raise(c, "OnClick")
    End Sub

    ''' <summary>Starts the program as a process of its own, on this display.</summary>
    Public Function StartOwnProcess(arguments As String) As Process
        Dim start As New ProcessStartInfo("mono", """" & ProgramFile("ZalneRex.exe") & """ " & arguments) With {
            .UseShellExecute = False, .WorkingDirectory = ProgramDir, .RedirectStandardError = True}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim program = Process.Start(start)
        program.BeginErrorReadLine()
        Return program
    End Function

    Public Function Xdotool(arguments As String) As String
        Dim start As New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using tool = Process.Start(start)
            Dim output = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    ''' <summary>The visible window of that title, waiting up to 20 seconds for it while program runs.</summary>
    Public Function FindWindow(program As Process, title As String) As String
        Dim stopAt = DateTime.Now.AddSeconds(20)
        Do Until program.HasExited OrElse DateTime.Now > stopAt
            Dim found = Xdotool("search --onlyvisible --name ""^" & title & "$""")
            If found <> "" Then Return found.Split(ControlChars.Lf)(0)
            Thread.Sleep(200)
        Loop
        Return Nothing
    End Function

    ''' <summary>Presses Enter on the message box of that title, as a person would.</summary>
    Public Function AnswerWindow(program As Process, title As String) As Boolean
        Dim window = FindWindow(program, title)
        If window Is Nothing Then Return False
        Xdotool("windowfocus --sync " & window & " key Return")
        Return True
    End Function

    ''' <summary>Clicks after this tick, so a dialog that the click opens gets answered too.</summary>
    Private Sub Press(b As Button)
        b.BeginInvoke(New Action(AddressOf b.PerformClick))
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        Dim waiting = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Tag Is Nothing).ToList()
        Dim box = waiting.FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
        If box IsNot Nothing Then
            box.Tag = "answered"
            Shown.Add(box.Text & ": " & box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
            Dim want As String = If(Answers.Count > 0, Answers.Dequeue(), Nothing)
            Press(box.Controls.OfType(Of Button)().First(Function(x) want Is Nothing OrElse x.Text = want))
            Return
        End If
        For Each f In waiting.Where(Function(x) x.GetType().Name = "DialogForm")
            f.Tag = "answered"
            Dim owner = f.GetType().GetField("owner", Hidden).GetValue(f)
            Dim pick As String = If(Picks.Count > 0, Picks.Dequeue(), Nothing)
            Dim buttons = f.Controls.OfType(Of Button)()
            If pick Is Nothing Then
                Press(buttons.First(Function(x) x.Text = "Cancel"))
            ElseIf TypeOf owner Is FileDialog Then
                f.Controls.OfType(Of ComboBox)().First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = pick
                Press(buttons.First(Function(x) x.Text = "Open" OrElse x.Text = "Save"))
            Else
                DirectCast(owner, FolderBrowserDialog).SelectedPath = pick
                Press(buttons.First(Function(x) x.Text = "OK"))
            End If
        Next
    End Sub
End Module
