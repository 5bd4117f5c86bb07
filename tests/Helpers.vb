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
    ''' The main window as the program starts it: My.Forms' Form1, shown.
    ''' </summary>
    Public Function StartMain() As Form1
        Dim main As Form1 = Global.RalviNor.My.MyProject.Forms.Form1
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Public Sub CloseMain()
        Global.RalviNor.My.MyProject.Forms.Form1.Close()
        Global.RalviNor.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ''' <summary>
    ''' Runs body; each modal window that opens meanwhile is handed to answer, which must close
    ''' it. Returns the titles of those windows in order.
    ''' </summary>
    Public Function Answering(ByVal answer As Action(Of Form), ByVal body As Action) As List(Of String)
        Dim seen As New List(Of Form)
        Dim titles As New List(Of String)
        Dim failure As Exception = Nothing
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Modal AndAlso Not seen.Contains(f) Then
                                           seen.Add(f)
                                           titles.Add(f.Text)
                                           Try
                                               answer(f)
                                           Catch ex As Exception
                                               failure = If(failure, ex)
                                               f.Close()
                                           End Try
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
        If failure IsNot Nothing Then Throw New Exception("answering " & titles.Last() & ": " & failure.Message, failure)
        Return titles
    End Function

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
