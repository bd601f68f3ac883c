Imports System.Reflection

''' <summary>
''' Drives the program's own main form on the test thread: starts and stops the sensor stand-in,
''' pumps the message loop, answers the program's message boxes and fills its file dialogs.
''' </summary>
Public Module Harness
    Public Messages As New List(Of String)
    Public Answers As New Queue(Of DialogResult)
    ''' <summary>Paths the file and folder dialogs are filled with; Nothing cancels.</summary>
    Public FileAnswers As New Queue(Of String)
    Private WithEvents Closer As Timer
    ''' <summary>An exception the program's event handlers let out; Mono would show a modal dialog for it.</summary>
    Private Failure As Exception
    Private Standin As Process

    Public ReadOnly Property App As Draviro.Menu
        Get
            Return Draviro.My.MyProject.Forms.Menu
        End Get
    End Property

    Public Function Text(MessageID As String, ParamArray Pars() As String) As String
        Dim P(5) As String
        For i As Integer = 0 To 5
            P(i) = If(i < Pars.Length, Pars(i), "")
        Next
        Return Draviro.Functions.TranslateMessage(MessageID, P(0), P(1), P(2), P(3), P(4), P(5))
    End Function

    ''' <summary>Starts the sensor stand-in in the folder the program runs in; its input is a pipe, so it
    ''' ends with the test run even when a test leaves it running.</summary>
    Public Sub StartSensor(Optional Options As String = "")
        StopSensor()
        Standin = Process.Start(New ProcessStartInfo("mono", "SensorStandin.exe . " & Options) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True, .WorkingDirectory = Environment.CurrentDirectory})
        Dim Ready As Threading.Tasks.Task(Of String) = Standin.StandardOutput.ReadLineAsync()
        Assert.True(Ready.Wait(20000), "The sensor stand-in did not start")
        Assert.StartsWith("ready", Ready.Result)
    End Sub

    Public Sub StopSensor()
        If Standin IsNot Nothing AndAlso Not Standin.HasExited Then
            Standin.Kill()
            Standin.WaitForExit()
        End If
        Standin = Nothing
        For Each Link As String In IO.Directory.GetFiles(Environment.CurrentDirectory, "COM*")
            IO.File.Delete(Link)
        Next
    End Sub

    ''' <summary>Shows the main form as the program does at its start, once per test run.</summary>
    Public Sub StartProgram()
        If Closer Is Nothing Then
            Closer = New Timer With {.Interval = 50}
            Closer.Start()
            AddHandler Application.ThreadException, Sub(sender, e) Failure = e.Exception
        End If
        If Not App.Visible Then App.Show()
        Pump(300)
    End Sub

    ''' <summary>Connects through the connection tab and waits until the tabs of the level show.</summary>
    Public Sub Connect()
        Click(App.Com_Button_Refresh)
        Click(App.Com_Button_Connect)
        Assert.True(WaitFor(Function() Draviro.CommConnected And Draviro.ModbusQueue.Count = 0))
        Pump(300)
    End Sub

    Public Sub Disconnect()
        If Draviro.CommConnected Then Click(App.Com_Button_Disconnect)
        Messages.Clear()
    End Sub

    ''' <summary>Shows the tab pages that hold the button, as a user does, and clicks it.</summary>
    Public Sub Click(Target As Button)
        Dim Parent As Control = Target.Parent
        While Parent IsNot Nothing
            If TypeOf Parent Is TabPage Then CType(Parent.Parent, System.Windows.Forms.TabControl).SelectedTab = CType(Parent, TabPage)
            Parent = Parent.Parent
        End While
        Pump(50)
        Target.PerformClick()
    End Sub

    Public Sub Pump(Milliseconds As Integer)
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        While Watch.ElapsedMilliseconds < Milliseconds
            DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    Public Function WaitFor(Condition As Func(Of Boolean), Optional Milliseconds As Integer = 20000) As Boolean
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        While Watch.ElapsedMilliseconds < Milliseconds
            If Condition() Then Return True
            DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Return Condition()
    End Function

    ''' <summary>Runs the program's events and fails the test with an exception one of them let out.</summary>
    Private Sub DoEvents()
        Application.DoEvents()
        If Failure IsNot Nothing Then
            Dim Thrown As Exception = Failure
            Failure = Nothing
            Throw New InvalidOperationException("The program failed: " & Thrown.Message, Thrown)
        End If
    End Sub

    Private Sub Closer_Tick(sender As Object, e As EventArgs) Handles Closer.Tick
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Dialog.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(Dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog)))
                Dialog.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            ElseIf Dialog.GetType().Name = "DialogForm" Then
                Dim Answer As String = If(FileAnswers.Count > 0, FileAnswers.Dequeue(), Nothing)
                Dim FileDialog As FileDialog = {CType(App.OpenFileDialog1, FileDialog), App.SaveFileDialog1}.FirstOrDefault(Function(Candidate) Field(Candidate, "form") Is Dialog)
                If FileDialog Is Nothing Then
                    App.FolderBrowserDialog1.SelectedPath = Answer
                    Dialog.DialogResult = If(Answer Is Nothing, DialogResult.Cancel, DialogResult.OK)
                ElseIf Answer Is Nothing Then
                    CType(Field(FileDialog, "cancelButton"), Button).PerformClick()
                Else
                    CType(Field(FileDialog, "fileNameComboBox"), ComboBox).Text = Answer
                    CType(Field(FileDialog, "openSaveButton"), Button).PerformClick()
                End If
            End If
        Next
    End Sub

    Private Function Field(Dialog As FileDialog, Name As String) As Object
        Return GetType(FileDialog).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog)
    End Function
End Module

''' <summary>A test class that runs against the program and a sensor stand-in started with the given options;
''' it disconnects and stops the stand-in after each test.</summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Sub New(Optional SensorOptions As String = "")
        StartSensor(SensorOptions)
        StartProgram()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Disconnect()
        StopSensor()
    End Sub
End Class
