''' <summary>
''' The main window's jobs, as the program joins its parts.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from cleared settings.
    ''' </summary>
    Public Sub New()
        FreshStart()
    End Sub

    <Fact>
    Public Sub ADrinkRaisesTheTotalAndTheHistory()
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    Click(main.cmdDrink)
                    Click(main.cmdDrink)
                    ' Two default Small Glasses: 2 × 227 = 454 ml, shown as 0.45 litres.
                    Assert.Equal("Drunk so far: 0.45 litres (2 drinks)", main.lblDrunk.Text)
                    CloseMain()
                End Sub)
        Dim today As String = Format(Now, "yyyy-MM-dd")
        Dim history As String() = Split(GetSetting("BRALALIX", "Monitor", "history", ""), "|")
        ' Splitting on "|" gives the day, the 454 ml in column 2 and the 4.4-litre target. That
        ' target still carries its entry's ";".
        Assert.Equal({today, "454", "4.4;"}, {history(0), history(2), history(3)})
        ' history_detail gains one entry per drink.
        Assert.Equal(2, Split(GetSetting("BRALALIX", "Monitor", "history_detail", ""), ";").Count(Function(entry) entry.StartsWith(today)))
        ' Read back from the registry, the Monitor shows that each drink was persisted.
        Dim monitor As New Monitor With {.mySettings = New Settings}
        monitor.load()
        Assert.Equal(454, monitor.volumeOfDrinksTaken())
    End Sub

    <Fact>
    Public Sub EstimatorSaveStartsANewPeriodFromItsSettings()
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    Click(main.cmdDrink)
                    Answering(Sub(dialog)
                                  Dim wiz As EstimatorWiz = dialog
                                  ' Its Activated handler loads est: a user types only after that.
                                  WaitFor(Function() wiz.est IsNot Nothing, "the Estimator's activation")
                                  wiz.txtWeightKg.Text = "70"
                                  wiz.Panel4.Controls.OfType(Of ComboIcon)().Single().SelectedIndex = 7
                                  wiz.cmdSave.PerformClick()
                              End Sub, Sub() Click(main.cmdEstimator))
                    Assert.Equal("Today's target: 1.4 litres", main.lblTarget.Text)
                    ' A new period starts, so the drink taken earlier no longer counts.
                    Assert.Equal("Drunk so far: 0.00 litres (0 drinks)", main.lblDrunk.Text)
                    ' Reopened, it shows the saved vessel and hours: one hour up from 8 is 9.
                    Answering(Sub(dialog)
                                  Dim wiz As EstimatorWiz = dialog
                                  WaitFor(Function() wiz.est IsNot Nothing, "the Estimator's activation")
                                  Assert.Equal(7, wiz.Panel4.Controls.OfType(Of ComboIcon)().Single().SelectedIndex)
                                  ' Two pages further on, Button2 raises the hours. The larger
                                  ' target checked at 564 follows from that.
                                  wiz.cmdNext.PerformClick()
                                  wiz.cmdNext.PerformClick()
                                  wiz.Button2.PerformClick()
                                  wiz.cmdSave.PerformClick()
                              End Sub, Sub() Click(main.cmdEstimator))
                    Assert.Equal("Today's target: 1.6 litres", main.lblTarget.Text)
                    CloseMain()
                End Sub)
        Assert.Equal("1000", GetSetting("BRALALIX", "Monitor", "lastVesselCap", ""))
        Assert.Equal("Sports Bottles", GetSetting("BRALALIX", "Monitor", "lastVesselDesc", ""))
    End Sub

    <Fact>
    Public Sub GeneralSettingsOkAppliesTheNewTarget()
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    Dim general As GeneralSettings = Nothing
                    Dim opened As List(Of String) = Answering(Sub(dialog)
                                                                  ' The message that letters are not a number is closed.
                                                                  If general IsNot Nothing Then dialog.Close() : Exit Sub
                                                                  general = dialog
                                                                  ' Letters are refused with a message and the window
                                                                  ' stays open, so the second OK can go through.
                                                                  general.txtHours.Text = "eight"
                                                                  general.cmdOK.PerformClick()
                                                                  general.txtHours.Text = "8"
                                                                  general.txtDailyEstimate.Text = "2.5"
                                                                  general.cmdOK.PerformClick()
                                                              End Sub, Sub() Click(main.cmdSettings))
                    ' Answering lists the titles of the windows shown, in order: the settings
                    ' window, then the message.
                    Assert.Equal({general.Text, "BRALALIX Drink Alarm"}, opened.ToArray())
                    ' Disposed with the message that it owns: Mono's finalizer of an owned window lays out
                    ' its owner, and at the runner's shutdown that owner's fonts are gone, which hangs it.
                    general.Dispose()
                    Assert.Equal("Today's target: 2.5 litres", main.lblTarget.Text)
                    CloseMain()
                End Sub)
    End Sub

    <Fact>
    Public Sub TheReminderCountsDownThenPopsUpAndSoundsAsSet()
        RunOnUI(Sub()
                    ' A new period of 8 hours for 4.4 litres in 227 ml glasses: 28800 s / 19.4 glasses.
                    Dim main As Form1 = StartMain()
                    ' 4400 / 227 is about 19.38 glasses, so 28800 s gives about 1486 s, which
                    ' reads as 00:24:45 or 00:24:46.
                    Assert.StartsWith("Next reminder in 00:24:4", main.lblNext.Text)
                    CloseMain()
                End Sub)
        For Each choice As Boolean In {True, False}
            ' One run turns both popup and sound on, the other both off, so presence and absence
            ' are each checked.
            Dim general As New Settings With {.hours = 1, .popup = choice, .audio = choice}
            general.persist()
            ' Two seconds of the hour are left, so the reminder is due at once, then the hour is over.
            SaveSetting("BRALALIX", "Monitor", "startTime", CStr(Now.AddSeconds(-3598)))
            SaveSetting("BRALALIX", "Monitor", "hours", "1")
            SaveSetting("BRALALIX", "Monitor", "targetVolume", "2")
            ' Beep writes the bell character (7) to standard output. Restoring it in Finally keeps
            ' a failure from leaving it captured.
            Dim sound As New IO.StringWriter
            Dim standardOut As IO.TextWriter = Console.Out
            Console.SetOut(sound)
            Dim popups As List(Of String) = Nothing
            Try
                RunOnUI(Sub()
                            Dim main As Form1 = StartMain()
                            ' 3.5 s outlasts the 2 s left, and each popup is closed as it appears.
                            popups = Answering(Sub(dialog) dialog.Close(), Sub() Wait(3500))
                            Assert.Equal("No more reminders today", main.lblNext.Text)
                            CloseMain()
                        End Sub)
            Finally
                Console.SetOut(standardOut)
            End Try
            Assert.Equal(choice, popups.Count > 0)
            Assert.All(popups, Sub(title) Assert.Equal("BRALALIX Drink Alarm", title))
            Assert.Equal(choice, sound.ToString().Contains(ChrW(7)))
        Next
    End Sub

    <Fact>
    Public Sub AFirstStartOpensTheEstimator()
        SaveSetting("BRALALIX", "General", "welcome", "")
        ' The first start opens the Estimator and stores "seen", so the second start opens
        ' nothing.
        For Each expected As String() In {New String() {"Estimator"}, New String() {}}
            Dim opened As List(Of String) = Nothing
            RunOnUI(Sub()
                        opened = Answering(Sub(dialog) dialog.Close(), Sub()
                                                                           StartMain()
                                                                           Wait(500)
                                                                       End Sub)
                        CloseMain()
                    End Sub)
            Assert.Equal(expected, opened.ToArray())
        Next
    End Sub

    <Fact>
    Public Sub EachPostTriggerReachesTwitter()
        ' All four triggers are on and tokens are saved, so TwitterAPI.Update writes each post to
        ' the timeline file.
        Dim tw As New TwitterSettings With {.useTW = True, .updateAfterDrink = True, .updateAfterTargetMet = True, .updateWeekly = True, .updateMonthly = True}
        tw.persist()
        SaveSetting("BRALALIX", "TW", "access_token", "token")
        SaveSetting("BRALALIX", "TW", "access_secret", "secret")
        Dim general As New Settings With {.dailyEstimate = 0.4}
        general.persist()
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    Click(main.cmdDrink)
                    Click(main.cmdDrink)
                    Click(main.cmdDrink)
                    ' A 100 ms interval lets both summaries fire within the one-second wait. Each
                    ' one then records its time, so it is posted only once.
                    main.Timer2.Interval = 100
                    Wait(1000)
                    CloseMain()
                End Sub)
        Dim posts As String() = Split(Timeline().TrimEnd(), Environment.NewLine)
        ' Three drinks, one target post, one week post and one month post make 6.
        Assert.Equal(6, posts.Length)
        Assert.StartsWith("I have just had a drink: 0.23 of my 0.4 litres of water today.", posts(0))
        Assert.StartsWith("I have just had a drink: 0.45 of", posts(1))
        ' The second drink gives 454 ml, which reaches the 400 ml target, so this post follows the
        ' drink post.
        Assert.StartsWith("I have reached my target of 0.4 litres of water today.", posts(2))
        Assert.StartsWith("I have just had a drink: 0.68 of", posts(3))
        ' Three drinks give 681 ml, which the "0.0" format shows as 0.7.
        Assert.StartsWith("I have drunk 0.7 litres of water this week.", posts(4))
        Assert.StartsWith("I have drunk 0.7 litres of water this month.", posts(5))
    End Sub

    <Fact>
    Public Sub TwitterConnectsWithAPinAndRefusesAnEmptyOne()
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    Dim dialog As New TwitterSettingsDialog
                    dialog.Show()
                    ' No message opens, the browser goes to twitter.com, and the PIN group shows
                    ' at width 640.
                    Assert.Empty(Answering(Sub(box) box.Close(), Sub() ClickOn(dialog.pbTwitter)))
                    Assert.True(main.GroupBox1.Visible)
                    Assert.Equal(640, main.Width)
                    Assert.Equal("twitter.com", main.wb.Url.Host)
                    ' An earlier connection's tokens outlive a refused PIN.
                    SaveSetting("BRALALIX", "TW", "access_token", "earlier")
                    ' txtPIN is still empty, and ValidatePIN refuses an empty PIN, so one message
                    ' opens.
                    Dim refused As List(Of String) = Answering(Sub(box) box.Close(), Sub() Click(main.cmdPIN))
                    Assert.Equal({"BRALALIX Drink Alarm"}, refused.ToArray())
                    Assert.True(main.GroupBox1.Visible)
                    Assert.Equal("earlier", GetSetting("BRALALIX", "TW", "access_token", ""))
                    ' A refused PIN leaves Timer2 off. The accepted PIN below turns it on.
                    Assert.False(main.Timer2.Enabled)
                    ' Digits only, which ValidatePIN accepts.
                    main.txtPIN.Text = "1234567"
                    Click(main.cmdPIN)
                    Assert.False(main.GroupBox1.Visible)
                    Assert.Equal(325, main.Width)
                    Assert.True(main.Timer2.Enabled)
                    dialog.Close()
                    CloseMain()
                End Sub)
        Assert.NotEqual("", GetSetting("BRALALIX", "TW", "access_token", ""))
        Assert.NotEqual("", GetSetting("BRALALIX", "TW", "access_secret", ""))
    End Sub

    <Fact>
    Public Sub FacebookConnectsThroughTheBrowser()
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    Dim dialog As New FacebookSettingsDialog
                    dialog.Show()
                    Assert.Empty(Answering(Sub(box) box.Close(), Sub() ClickOn(dialog.pbFacebook)))
                    Assert.Equal("www.brightspring.example", main.wb.Url.Host)
                    Assert.True(main.Timer2.Enabled)
                    dialog.Close()
                    CloseMain()
                End Sub)
        Assert.Matches("^[0-9a-f]{32}$", GetSetting("BRALALIX", "FB", "access_token", ""))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowKeepsTheDay()
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    ' Called directly rather than through cmdDrink, so only FormClosing's persist
                    ' can save it.
                    main.myMonitor.takeDrink(0, 300)
                    CloseMain()
                End Sub)
        Dim monitor As New Monitor With {.mySettings = New Settings}
        monitor.load()
        Assert.Equal(300, monitor.volumeOfDrinksTaken())
    End Sub
End Class
