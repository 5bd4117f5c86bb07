''' <summary>
''' The rules the jobs rest on, each once seen to give a wrong result.
''' </summary>
Public Class RuleTests
    Public Sub New()
        FreshStart()
    End Sub

    <Fact>
    Public Sub UpdateAfterDrinkComesBackAsSaved()
        ' Each flag is written by one instance and read back by a new one, so the check covers the
        ' stored value rather than the object in memory.
        Dim fb As New FaceBookSettings With {.updateAfterDrink = True}
        fb.persist()
        Dim tw As New TwitterSettings With {.updateAfterDrink = True}
        tw.persist()
        Dim fbLoaded As New FaceBookSettings
        fbLoaded.load()
        Dim twLoaded As New TwitterSettings
        twLoaded.load()
        Assert.True(fbLoaded.updateAfterDrink)
        Assert.True(twLoaded.updateAfterDrink)
    End Sub

    <Fact>
    Public Sub DrinkTimesAreStoredOnTheTwentyFourHourClock()
        ' A zone where it is now 15:xx, so a 12-hour clock would write 03.
        Dim utcHour As Integer = DateTime.UtcNow.Hour
        ' Picks a whole-hour offset, from -12 to 11, that makes local time 15:xx. For example, at
        ' 10 UTC it gives (41 Mod 24) - 12 = 5, and at 3 UTC it gives -12, where 3 - 12 is 15 on
        ' the previous day.
        Dim offset As Integer = ((15 - utcHour + 36) Mod 24) - 12
        Dim zone As String = Environment.GetEnvironmentVariable("TZ")
        ' Etc/GMT zone names carry the inverted sign, so an offset of +5 becomes Etc/GMT-5.
        Environment.SetEnvironmentVariable("TZ", "Etc/GMT" & If(offset > 0, "-", "+") & Math.Abs(offset))
        ' Drops the cached local zone so Now and the program both use the new TZ.
        TimeZoneInfo.ClearCachedData()
        Try
            Dim m As New Monitor With {.mySettings = New Settings, .targetVolume = 2}
            m.takeDrink(0, 250)
            Dim hour As String = Format(Now, "HH")
            For Each history As String In {"history", "history_detail"}
                ' Both records are "|"-separated, and their second field must begin with the
                ' 24-hour hour.
                Dim fields As String() = Split(GetSetting("BRALALIX", "Monitor", history, ""), "|")
                Assert.Equal(hour, Left(fields(1), 2))
            Next
        Finally
            Environment.SetEnvironmentVariable("TZ", zone)
            TimeZoneInfo.ClearCachedData()
        End Try
    End Sub

    <Fact>
    Public Sub RemindersSpreadTheTimeLeftOverTheDrinksLeft()
        ' hours = 8 with a start one hour ago leaves 25200 seconds.
        Dim m As New Monitor With {.mySettings = New Settings, .hours = 8, .targetVolume = 2, .startTime = Now.AddHours(-1)}
        ' 25200 / 6 = 4200 seconds per drink. The lower bound allows for the time that passes
        ' before the call.
        m.takeDrink(0, 500)
        ' 7 hours left for (2000 - 500) / 250 = 6 drinks.
        Assert.InRange(CInt(m.getSecondsToNextAlarm(250)), 4199, 4200)
    End Sub

    <Fact>
    Public Sub GlowingLabelsGetAThreeStepBlend()
        Dim f As New Form
        Dim p As New Panel
        f.Controls.Add(New Label With {.Text = "on the form"})
        p.Controls.Add(New Label With {.Text = "in the panel"})
        modLabels.ConvertToGLabel(f)
        ' A bare Form and a bare Panel cover both a top-level container and a nested one.
        modLabels.ConvertToGLabel(p)
        For Each glow As gLabel.gLabel In f.Controls.OfType(Of gLabel.gLabel)().Concat(p.Controls.OfType(Of gLabel.gLabel)())
            Assert.Equal(New Single() {0.0F, 0.5F, 1.0F}, glow.ForeColorBlend.iPoint)
            Assert.Equal(New Drawing.Color() {Drawing.Color.AliceBlue, Drawing.Color.White, Drawing.Color.White}, glow.ForeColorBlend.iColor)
        Next
        ' Each container starts with one label and is expected to hold two controls afterwards.
        Assert.Equal(4, f.Controls.Count + p.Controls.Count)
    End Sub

    <Fact>
    Public Sub InstallStartsTheProgramAndClearsWelcome()
        ' The marker is set here so that the check below can only pass if the install step empties
        ' it.
        SaveSetting("BRALALIX", "General", "welcome", "seen")
        ' The started program keeps its settings in a home of its own.
        Dim home As String = Environment.GetEnvironmentVariable("HOME")
        ' A random directory gives the started program an empty settings store of its own.
        Dim programHome As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        ' This file is created only when the started program writes its Monitor settings, so its
        ' existence shows the program ran.
        Dim started As String = IO.Path.Combine(programHome, ".mono/registry/CurrentUser/software/vb and vba program settings/bralalix/monitor/values.xml")
        Environment.SetEnvironmentVariable("HOME", programHome)
        Try
            ' Mono's Installer.Commit raises no events: this raises Committed as the installer does.
            GetType(Configuration.Install.Installer).GetMethod("OnCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(New OffLine.Installer.InstallerClass, {New Hashtable})
            ' The program starts on its own, so the test polls for up to 30 seconds instead of
            ' waiting on a process.
            Dim until As Date = Now.AddSeconds(30)
            While Not IO.File.Exists(started) AndAlso Now < until
                Threading.Thread.Sleep(100)
            End While
            Assert.True(IO.File.Exists(started), "the program did not start")
            ' An empty result rather than the default shows the value was set to empty, not
            ' deleted.
            Assert.Equal("", GetSetting("BRALALIX", "General", "welcome", "unset"))
        Finally
            ' The restore sits in Finally so a failed wait cannot leave later tests with the
            ' temporary HOME.
            Environment.SetEnvironmentVariable("HOME", home)
            ' Ends only the copy that the installer started, from beside the program's assembly here.
            Dim program As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "BRALALIX Drink Alarm.exe")
            ' pkill -f matches the whole command line, so only the copy started from this path is
            ' ended.
            Diagnostics.Process.Start("pkill", "-f """ & program & """").WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub EstimatorSaveKeepsPopupAndAudio()
        ' Both flags are stored as False first. A copyToSettings that wrote its own values for
        ' them would then turn up on reload.
        Dim general As New Settings With {.popup = False, .audio = False}
        general.persist()
        Dim est As New Estimator
        est.copyToSettings()
        Dim saved As New Settings
        saved.load()
        Assert.False(saved.popup)
        Assert.False(saved.audio)
    End Sub
End Class
