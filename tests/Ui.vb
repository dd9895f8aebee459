Imports System.Reflection

''' <summary>
''' Runs the launcher's forms on one UI thread with a message loop, as the program does, and
''' answers the modal boxes it shows. The forms' default instances belong to that thread.
''' </summary>
Public Module Ui
    Private uiThread As Thread
    Private host As Control
    Private ReadOnly Boxes As New List(Of String)

    ''' <summary>Called on the UI thread for each modal form other than a message box.</summary>
    Public DialogHandler As Action(Of Form)

    Private Sub EnsureStarted()
        If uiThread IsNot Nothing AndAlso uiThread.IsAlive Then Return
        Dim ready As New ManualResetEventSlim()
        uiThread = New Thread(Sub()
                                  host = New Control()
                                  host.CreateControl()
                                  Dim answerTimer As New Windows.Forms.Timer With {.Interval = 100}
                                  AddHandler answerTimer.Tick, AddressOf AnswerModalForms
                                  answerTimer.Start()
                                  AddHandler Application.ThreadException, Sub(sender, e) Console.WriteLine("UI thread: " & e.Exception.ToString())
                                  ready.Set()
                                  Application.Run()
                              End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.Wait()
    End Sub

    Private Sub AnswerModalForms(sender As Object, e As EventArgs)
        For Each openForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not openForm.Visible OrElse Not openForm.Modal Then Continue For
            If openForm.GetType().Name = "MessageBoxForm" Then
                Dim textField = openForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                SyncLock Boxes
                    Boxes.Add(openForm.Text & ": " & CStr(textField?.GetValue(openForm)))
                End SyncLock
                openForm.Close()
            ElseIf DialogHandler IsNot Nothing Then
                DialogHandler(openForm)
            End If
        Next
    End Sub

    Public Function Run(Of T)(work As Func(Of T)) As T
        EnsureStarted()
        Dim pending = host.BeginInvoke(work)
        ' A loop ended by Application.Exit never runs what was posted to it: post again to a new one.
        While Not pending.AsyncWaitHandle.WaitOne(200)
            If Not uiThread.IsAlive Then
                EnsureStarted()
                pending = host.BeginInvoke(work)
            End If
        End While
        Return DirectCast(host.EndInvoke(pending), T)
    End Function

    Public Sub Run(work As Action)
        Run(Function()
                work()
                Return True
            End Function)
    End Sub

    ''' <summary>Waits, with the UI thread running, until the condition holds on it.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do
            If Run(condition) Then Return True
            Thread.Sleep(100)
        Loop While Date.Now < deadline
        Return False
    End Function

    ''' <summary>The message boxes answered since the last call, as "caption: text".</summary>
    Public Function TakeBoxes() As List(Of String)
        SyncLock Boxes
            Dim taken = Boxes.ToList()
            Boxes.Clear()
            Return taken
        End SyncLock
    End Function

    ''' <summary>The program's default instance of a form (My.Forms), on the UI thread.</summary>
    Public Function Forms(Of T As Form)() As T
        Dim myProject = GetType(Form1).Assembly.GetType("Apocalypse_Revived_Launcher.My.MyProject")
        Dim myForms = myProject.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return DirectCast(myForms.GetType().GetProperty(GetType(T).Name).GetValue(myForms), T)
    End Function

    ''' <summary>The program's My.Settings.</summary>
    Public Function Settings() As Object
        Return GetType(Form1).Assembly.GetType("Apocalypse_Revived_Launcher.My.MySettings").GetProperty("Default").GetValue(Nothing)
    End Function

    ''' <summary>A new main window as the program shows it, once AppisReady has set it up.</summary>
    Public Function MainWindow() As Form1
        Run(Sub()
                Fresh(Of Form1)()
                Forms(Of Form1)().Show()
            End Sub)
        Assert.True(WaitFor(Function() Member(Forms(Of Form1)(), "ServerInfo").CoreWebView2 IsNot Nothing AndAlso Member(Forms(Of Form1)(), "RtbTerms").Text <> ""))
        Return Run(Function() Forms(Of Form1)())
    End Function

    ''' <summary>Drops the default instance of a form, so the next use loads a new one.</summary>
    Public Sub Fresh(Of T As Form)()
        Dim myProject = GetType(Form1).Assembly.GetType("Apocalypse_Revived_Launcher.My.MyProject")
        Dim myForms = myProject.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        myForms.GetType().GetProperty(GetType(T).Name).SetValue(myForms, Nothing)
    End Sub

    Public Function Member(target As Object, name As String) As Object
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim field = target.GetType().GetField(name, flags)
        If field IsNot Nothing Then Return field.GetValue(target)
        Return target.GetType().GetProperty(name, flags).GetValue(target)
    End Function

    Public Function Invoke(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>Clicks a launcher control as the user does (raises its Click).</summary>
    Public Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub
End Module
