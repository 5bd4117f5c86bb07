<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows as the program does: on one STA thread, with a fresh set of
''' settings, answering the modal windows they open.
''' </summary>
Public Module UI
    Public Sub RunOnUI(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Threading.Thread(Sub()
                                               Try
                                                   body()
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                           End Sub)
        worker.SetApartmentState(Threading.ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Clears every setting the program keeps and the Twitter stand-in's timeline.
    ''' </summary>
    Public Sub FreshStart()
        Try
            DeleteSetting("BRALALIX")
        Catch ex As ArgumentException
        End Try
        SaveSetting("BRALALIX", "General", "welcome", "seen")
        IO.File.Delete(TwitterVB2.TwitterAPI.TimelineFile)
    End Sub

    Public Function Timeline() As String
        If Not IO.File.Exists(TwitterVB2.TwitterAPI.TimelineFile) Then Return ""
        Return IO.File.ReadAllText(TwitterVB2.TwitterAPI.TimelineFile)
    End Function

    ''' <summary>
    ''' The main window as the program starts it: My.Forms' Form1, shown and active.
    ''' </summary>
    Public Function StartMain() As Form1
        Dim main As Form1 = Global.RalviNor.My.MyProject.Forms.Form1
        main.Show()
        WaitFor(Function() Form.ActiveForm Is main, "the main window's activation")
        Return main
    End Function

    Public Sub CloseMain()
        Global.RalviNor.My.MyProject.Forms.Form1.Close()
        Global.RalviNor.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ''' <summary>
    ''' How long, in seconds, a window may take to become active, or to be answered and closed.
    ''' </summary>
    Public Const Patience As Integer = 20

    ''' <summary>
    ''' Runs body; each modal window that opens meanwhile is handed to answer, which must close
    ''' it, as a user would: only once the window is active (a window whose Activated handler
    ''' loads it waits for that too: Mono posts the activation after it makes the window active).
    ''' A window still open after Patience seconds is closed and fails the test. Returns the
    ''' titles of the answered windows in order.
    ''' </summary>
    Public Function Answering(ByVal answer As Action(Of Form), ByVal body As Action) As List(Of String)
        Dim seen As New List(Of Form)
        Dim titles As New List(Of String)
        Dim failure As Exception = Nothing
        Dim until As Date = Now.AddSeconds(Patience)
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Modal Then Continue For
                                       If Now > until Then
                                           failure = If(failure, New TimeoutException(f.Text & " was still open after " & Patience & " seconds"))
                                           f.Close()
                                       ElseIf Form.ActiveForm Is f AndAlso Not seen.Contains(f) Then
                                           seen.Add(f)
                                           titles.Add(f.Text)
                                           ' Posted, so that this timer goes on watching while the answer runs: a
                                           ' window that the answer opens is met and fails the test, not hangs it.
                                           f.BeginInvoke(Sub()
                                                             Try
                                                                 answer(f)
                                                             Catch ex As Exception
                                                                 failure = If(failure, New Exception("answering " & f.Text & ": " & ex.Message, ex))
                                                                 f.Close()
                                                             End Try
                                                         End Sub)
                                       End If
                                   Next
                               End Sub
        watch.Start()
        Try
            body()
        Finally
            watch.Stop()
            watch.Dispose()
        End Try
        If failure IsNot Nothing Then Throw failure
        Return titles
    End Function

    ''' <summary>
    ''' Waits, handling the window messages meanwhile, until condition holds; fails after
    ''' Patience seconds.
    ''' </summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal what As String)
        Dim until As Date = Now.AddSeconds(Patience)
        While Not condition()
            If Now > until Then Throw New TimeoutException(what & " did not come within " & Patience & " seconds")
            Wait(20)
        End While
    End Sub

    Public Sub Wait(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Sub Click(ByVal button As Button)
        button.PerformClick()
        Application.DoEvents()
    End Sub
End Module

Public Module Clicks
    ''' <summary>
    ''' A click on a control that has no PerformClick, such as a PictureBox.
    ''' </summary>
    Public Sub ClickOn(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
        Application.DoEvents()
    End Sub
End Module
