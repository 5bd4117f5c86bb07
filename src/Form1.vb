''' <summary>
''' The main window: it shows today's target and progress, records drinks, reminds the user to
''' drink, opens the other windows and posts progress to Facebook and Twitter.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Each element is a Collection keyed "vesselCapacity", "name" and "desc". The Collection is
    ''' 1-based, so the zero-based vessel index vi maps to vessels(vi + 1).
    ''' </summary>
    Public vessels As New Collection
    Public mySettings As New Settings
    Public myMonitor As New Monitor
    Public facebook As New MyFacebook
    Public twitter As New MyTwitter
    ''' <summary>
    ''' An absolute time, so the countdown stays right whatever Timer1's interval is.
    ''' </summary>
    Private nextAlarm As Date
    ''' <summary>
    ''' MsgBox runs its own message loop and Timer1 keeps ticking during it. This flag keeps a
    ''' second popup from opening over the first.
    ''' </summary>
    Private reminding As Boolean

    Private Sub addVessel(ByVal capacity As Integer, ByVal name As String, ByVal desc As String)
        Dim vessel As New Collection
        vessel.Add(capacity, "vesselCapacity")
        vessel.Add(name, "name")
        vessel.Add(desc, "desc")
        vessels.Add(vessel)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In the order of the Estimator's vessel list.
        addVessel(227, "Small Glass", "Small Glasses")
        addVessel(255, "Cup", "Cups")
        addVessel(284, "1/2 Pint Glass", "1/2 Pint Glasses")
        addVessel(300, "Runners Bottle", "Runners Bottles")
        addVessel(500, "Small Bottled Water", "Small Bottled Waters")
        addVessel(568, "Pint Glass", "Pint Glasses")
        addVessel(750, "Bike Bottle", "Bike Bottles")
        addVessel(1000, "Sports Bottle", "Sports Bottles")
        ' Both services share this window's browser and can reach the form through Parent.
        facebook.wb = wb
        facebook.Parent = Me
        twitter.wb = wb
        twitter.Parent = Me
        mySettings.load()
        myMonitor.mySettings = mySettings
        myMonitor.load()
        ' A period started earlier today is resumed with its drinks. A period from any earlier day
        ' is replaced by reset, which empties the drinks.
        If myMonitor.startTime.Date = Today Then
            showFigures()
            schedule()
        Else
            reset()
        End If
        ' Summaries are posted only when at least one service holds an access token. Or evaluates
        ' both calls.
        Timer2.Enabled = facebook.GetAccessToken() <> "" Or twitter.GetAccessToken() <> ""
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' A first start: the installer clears "welcome".
        If GetSetting("BRALALIX", "General", "welcome", "") = "" Then
            SaveSetting("BRALALIX", "General", "welcome", "seen")
            openEstimator()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new period from the saved settings.
    ''' </summary>
    Public Sub reset()
        mySettings.load()
        With myMonitor
            .drinksTaken = New Collection
            .startTime = Now
            .targetVolume = mySettings.dailyEstimate
            .vi = mySettings.vesselIndex
            .hours = mySettings.hours
            .status = False
            .persist()
        End With
        SaveSetting("BRALALIX", "Monitor", "lastVesselCap", CStr(mySettings.vesselCapacity))
        ' The index is zero-based; for example, vi 7 reads vessels(8), "Sports Bottles".
        SaveSetting("BRALALIX", "Monitor", "lastVesselDesc", vessels(myMonitor.vi + 1)("desc"))
        showFigures()
        schedule()
    End Sub

    Private Sub showFigures()
        lblTarget.Text = "Today's target: " & Format(myMonitor.targetVolume, "0.0") & " litres"
        ' Drinks are in millilitres and the target is in litres, so 454 ml shows as "0.45".
        lblDrunk.Text = "Drunk so far: " & Format(myMonitor.volumeOfDrinksTaken() / 1000, "0.00") & " litres (" & myMonitor.noOfDrinksTaken() & " drinks)"
    End Sub

    Private Sub schedule()
        ' Asked first: it also fills in Monitor.hours from the settings when none is stored.
        Dim seconds As Integer = myMonitor.getSecondsToNextAlarm(mySettings.vesselCapacity)
        ' Reminders stop once hours × 3600 seconds have passed since startTime, for example 28800
        ' s for 8 hours.
        If DateDiff(DateInterval.Second, myMonitor.startTime, Now) >= myMonitor.hours * 3600 Then
            Timer1.Enabled = False
            lblNext.Text = "No more reminders today"
        Else
            nextAlarm = Now.AddSeconds(seconds)
            Timer1.Enabled = True
            showCountdown()
        End If
    End Sub

    Private Sub showCountdown()
        ' This clamps at zero for ticks that land after nextAlarm has passed.
        lblNext.Text = "Next reminder in " & TimeSpan.FromSeconds(Math.Max(0, DateDiff(DateInterval.Second, Now, nextAlarm))).ToString()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Ticks before the alarm only refresh the countdown.
        If nextAlarm > Now Then
            showCountdown()
            Exit Sub
        End If
        ' The next alarm, or the day's end, is set before the modal MsgBox blocks this handler.
        schedule()
        If mySettings.audio Then Beep()
        If mySettings.popup And Not reminding Then
            reminding = True
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
            MsgBox("Time for a drink of water!", MsgBoxStyle.Information, "BRALALIX Drink Alarm")
            reminding = False
        End If
    End Sub

    Private Sub cmdDrink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDrink.Click
        myMonitor.takeDrink(myMonitor.vi, mySettings.vesselCapacity)
        ' This is true only on the drink that first reaches the target, because status is set
        ' straight after. For a 0.4-litre target, drinks of 227 ml reach 454 ≥ 400 on the second
        ' drink.
        Dim targetMet As Boolean = Not myMonitor.status And myMonitor.volumeOfDrinksTaken() >= myMonitor.targetVolume * 1000
        If targetMet Then myMonitor.status = True
        ' Saved after status, so a restart does not announce the target again.
        myMonitor.persist()
        showFigures()
        schedule()
        ' Reloaded on each click, so changes made in the settings dialogs apply without a restart.
        Dim fb As New FaceBookSettings
        Dim tw As New TwitterSettings
        fb.load()
        tw.load()
        post("I have just had a drink: " & Format(myMonitor.volumeOfDrinksTaken() / 1000, "0.00") & " of my " & Format(myMonitor.targetVolume, "0.0") & " litres of water today.", fb.updateAfterDrink, tw.updateAfterDrink)
        If targetMet Then
            post("I have reached my target of " & Format(myMonitor.targetVolume, "0.0") & " litres of water today.", fb.updateAfterTargetMet, tw.updateAfterTargetMet)
        End If
    End Sub

    Private Sub post(ByVal msg As String, ByVal toFacebook As Boolean, ByVal toTwitter As Boolean)
        If toFacebook Then facebook.Post(msg)
        If toTwitter Then twitter.Post(msg)
    End Sub

    ''' <summary>
    ''' Litres drunk on the "history" days that fall within the given number of intervals of today.
    ''' </summary>
    Private Function litresDrunk(ByVal interval As DateInterval, ByVal within As Integer) As Double
        Dim total As Double = 0
        ' Entries are separated by ";" and their fields by "|". Column 0 holds the day and column
        ' 2 holds the millilitres.
        For Each entry As String In Split(GetSetting("BRALALIX", "Monitor", "history", ""), ";")
            If Not entry = "" Then
                Dim cols As String() = Split(entry, "|")
                ' DateDiff counts boundaries crossed. Day with 7 covers today and six earlier
                ' days; Month with 1 covers only the current calendar month.
                If DateDiff(interval, CDate(cols(0)), Now) < within Then total += CDbl(cols(2)) / 1000
            End If
        Next
        Return total
    End Function

    ''' <summary>
    ''' Posts the litres drunk within the last period (days within the same number of intervals
    ''' of today), at most once a period: lastName holds when it was last posted.
    ''' </summary>
    Private Sub postSummary(ByVal lastName As String, ByVal interval As DateInterval, ByVal within As Integer, ByVal period As String, ByVal toFacebook As Boolean, ByVal toTwitter As Boolean)
        If Not (toFacebook Or toTwitter) Then Exit Sub
        ' With no stored time, the 1970 default makes the first check post. After that, a weekly
        ' post waits for 7 day boundaries, and a monthly one waits for the month to change.
        If DateDiff(interval, CDate(GetSetting("BRALALIX", "General", lastName, "1970-01-01")), Now) < within Then Exit Sub
        post("I have drunk " & Format(litresDrunk(interval, within), "0.0") & " litres of water this " & period & ".", toFacebook, toTwitter)
        ' Saved only after post returns, so a post that throws is tried again on the next tick.
        SaveSetting("BRALALIX", "General", lastName, CStr(Now))
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim fb As New FaceBookSettings
        Dim tw As New TwitterSettings
        fb.load()
        tw.load()
        postSummary("lastWeekly", DateInterval.Day, 7, "week", fb.updateWeekly, tw.updateWeekly)
        postSummary("lastMonthly", DateInterval.Month, 1, "month", fb.updateMonthly, tw.updateMonthly)
    End Sub

    Private Sub openEstimator()
        Dim wiz As New EstimatorWiz
        ' The wizard works on this window's vessel list and receives the form itself.
        wiz.vessels = vessels
        wiz.daf = Me
        wiz.ShowDialog(Me)
    End Sub

    Private Sub cmdEstimator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEstimator.Click
        openEstimator()
    End Sub

    Private Sub cmdGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGraph.Click
        Dim dlg As New Graph
        dlg.ShowDialog(Me)
    End Sub

    Private Sub cmdSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettings.Click
        Dim dlg As New GeneralSettings
        ' OK starts a new period, so the drinks taken so far today are dropped.
        If dlg.ShowDialog(Me) = DialogResult.OK Then reset()
    End Sub

    Private Sub cmdPIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPIN.Click
        If twitter.ApplyPIN(txtPIN.Text) Then
            GroupBox1.Visible = False
            ' This narrows the window so the hidden PIN group is out of view. It stands at 640
            ' while the group shows.
            Me.Width = 325
        Else
            MsgBox("That PIN was not accepted. Please check it and try again.", MsgBoxStyle.Exclamation, "BRALALIX Drink Alarm")
        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Drinks recorded without cmdDrink, such as a direct takeDrink, are saved only here.
        myMonitor.persist()
    End Sub
End Class
