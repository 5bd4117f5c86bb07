''' <summary>
''' Shows a chart of logged drink history read from settings under the BRALALIX/Monitor keys,
''' filtered to today, the last week, the calendar month or the calendar year. Form load and every
''' radio-button click go through CreateGraphByType. It sets the series choice in curval and picks
''' the period, then CreateGraph calls GetHistory to refill history1 and builds the ZedGraph curves
''' from it. Each history record is a semicolon-separated token whose pipe-separated columns are
''' date, time and two numeric values. The Facebook and Twitter picture boxes capture the window to
''' a JPEG, upload it and post the returned image address.
''' </summary>
Public Class Graph
    ''' <summary>
    ''' Records kept by the last GetHistory call, replaced by a new collection on each call, so
    ''' CreateGraph only ever reads the current period.
    ''' </summary>
    Private history1 As New Collection
    Private history2 As New Collection
    Private curtype As Integer
    ''' <summary>
    ''' Series choice: 0 volume drunk, 1 target volume, 2 both. It is set in CreateGraphByType and
    ''' read by CreateGraph.
    ''' </summary>
    Private curval As Integer

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Graph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        curval = 0
        CreateGraphByType()
        ' Making the share picture boxes children of the chart control keeps them drawn on top of
        ' the chart rather than hidden behind it.
        pbTwitter.Parent = ZedGraphControl1
        pbFacebook.Parent = ZedGraphControl1

        Call ConvertToGLabel(Me)
    End Sub
    Private Sub GetHistory(ByVal type As Integer)
        ' The "history" setting gates every period: when it is empty the collection stays empty
        ' and curtype is not updated, so the chart draws with no points.
        Dim history As String = GetSetting("BRALALIX", "Monitor", "history", "")
        history1 = New Collection
        If history = "" Then
            Exit Sub
        End If

        If type = 0 Then
            'Today 
            history = GetSetting("BRALALIX", "Monitor", "history_detail", "")
            Dim tokens As String() = Split(history, ";")
            For Each token As String In tokens
                If token = "" Then
                Else
                    Dim cols As String() = Split(token, "|")
                    Dim tstamp1 As String = Format(Now(), "yyyy-MM-dd")
                    If tstamp1 = cols(0) Then
                        history1.Add(token)
                    End If

                End If
            Next
        End If

        If type = 1 Then
            'This Week
            Dim tokens As String() = Split(history, ";")
            For Each token As String In tokens
                If token = "" Then
                Else
                    Dim cols As String() = Split(token, "|")
                    Dim dDate As DateTime
                    ' CDate parses with the current culture, and a token whose first column is not
                    ' a date throws out of this method.
                    dDate = CDate(cols(0))
                    ' DateDiff by day counts midnight boundaries crossed, so results 0 to 6 keep
                    ' today and the six previous calendar days; future dates give negative results
                    ' and are kept too.
                    If DateDiff(DateInterval.Day, dDate, Now) < 7 Then
                        history1.Add(token)
                    End If

                End If
            Next
        End If

        If type = 2 Then
            'This Month
            Dim tokens As String() = Split(history, ";")
            For Each token As String In tokens
                If token = "" Then
                Else
                    Dim cols As String() = Split(token, "|")
                    Dim dDate As DateTime
                    dDate = CDate(cols(0))
                    ' Month boundaries are counted, so a result below 1 keeps only the current
                    ' calendar month. For example, on the 3rd a record from the 28th of last month
                    ' gives 1 and is dropped.
                    If DateDiff(DateInterval.Month, dDate, Now) < 1 Then
                        history1.Add(token)
                    End If

                End If
            Next
        End If

        If type = 3 Then
            'This Year
            Dim tokens As String() = Split(history, ";")
            For Each token As String In tokens
                If token = "" Then
                Else
                    Dim cols As String() = Split(token, "|")
                    Dim dDate As DateTime
                    dDate = CDate(cols(0))
                    ' A year-boundary count below 1 likewise keeps only dates in the current
                    ' calendar year, plus any future dates.
                    If DateDiff(DateInterval.Year, dDate, Now) < 1 Then
                        history1.Add(token)
                    End If

                End If
            Next
        End If

        curtype = type

    End Sub
    Private Sub CreateGraph(ByVal zgc As ZedGraph.ZedGraphControl, ByVal type As Integer)
        GetHistory(type)
        Dim myPane As ZedGraph.GraphPane = zgc.GraphPane

        ' Curves are cleared on each redraw so that switching options replaces the series instead
        ' of stacking new ones on the old.
        myPane.CurveList.Clear()

        ' Set the titles and axis labels
        myPane.Title.Text = ""
        myPane.XAxis.Title.Text = "Time"
        myPane.YAxis.Title.Text = GetSetting("BRALALIX", "Monitor", "lastVesselDesc", "")

        Dim list As New ZedGraph.PointPairList
        Dim list2 As New ZedGraph.PointPairList

        ' Capacity falls back to 227 when the setting is missing. The stored string is converted
        ' to Integer here, so a non-numeric value throws before any point is added.
        Dim vesselcap As Integer = GetSetting("BRALALIX", "Monitor", "lastVesselCap", 227)

        For Each e As String In history1
            If e = "" Then
            Else
                Dim cols As String() = Split(e, "|")
                ' Columns 0 and 1 are joined into one date-time, and ToOADate turns it into the
                ' double that the Date axis expects.
                Dim tstamp As Date = CDate(cols(0) & " " & cols(1))
                If curval = 0 Then
                    ' Column 2 is divided by capacity and rounded by CInt: with capacity 227, a
                    ' value of 500 gives about 2.20 and is plotted as 2.
                    list.Add(tstamp.ToOADate, CInt(cols(2) / vesselcap))
                End If
                If curval = 1 Then
                    ' Column 3 is scaled by 1000 before the division: 0.5 with capacity 227 gives
                    ' 500/227, about 2.20, which is plotted as 2.
                    list.Add(tstamp.ToOADate, CInt(cols(3) * 1000 / vesselcap))
                End If
                If curval = 2 Then
                    'we get both
                    list.Add(tstamp.ToOADate, CInt(cols(2) / vesselcap))
                    ' In "both" mode the second series goes into list2 so each curve keeps its own
                    ' points.
                    list2.Add(tstamp.ToOADate, CInt(cols(3) * 1000 / vesselcap))
                End If

            End If
        Next

        ' Generate a red curve with diamond symbols, and "Volume Drunk" in the legend
        If curval = 0 Then
            Dim myCurve As ZedGraph.LineItem = myPane.AddCurve("Volume Drunk", list, Color.Red, ZedGraph.SymbolType.Diamond)
        End If


        ' Generate a blue curve with circle symbols, and "Target Volume" in the legend
        If curval = 1 Then
            Dim myCurve2 As ZedGraph.LineItem = myPane.AddCurve("Target Volume", list, Color.Blue, ZedGraph.SymbolType.Circle)
        End If


        ' Generate both curves
        If curval = 2 Then
            Dim myCurve As ZedGraph.LineItem = myPane.AddCurve("Volume Drunk", list, Color.Red, ZedGraph.SymbolType.Diamond)
            Dim myCurve2 As ZedGraph.LineItem = myPane.AddCurve("Target Volume", list2, Color.Blue, ZedGraph.SymbolType.Circle)
        End If
        ' The Date axis uses hourly major ticks and the long-time "T" format, so each tick shows a
        ' time of day whatever period is chosen.
        myPane.XAxis.Type = ZedGraph.AxisType.Date
        myPane.XAxis.Scale.MajorUnit = ZedGraph.DateUnit.Hour
        myPane.XAxis.Scale.Format = "T"


        ' Tell ZedGraph to refigure the
        ' axes since the data have changed
        myPane.YAxis.Scale.MajorStep = 1
        zgc.AxisChange()
        ' Repaints the form so the recalculated axes and new curves appear at once.
        Me.Refresh()
    End Sub

    Private Sub cmdClearHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearHistory.Click
        If MsgBox("Are you sure you want to remove all history data?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "BRALALIX Drink Alarm") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' Both settings are blanked. GetHistory then treats the empty "history" as no data, so the
        ' redraw below shows an empty chart.
        SaveSetting("BRALALIX", "Monitor", "history", "")
        SaveSetting("BRALALIX", "Monitor", "history_detail", "")
        MsgBox("History has been cleared.", MsgBoxStyle.Information, "BRALALIX Drink Alarm")
        CreateGraphByType()
    End Sub
    Private Sub CreateGraphByType()
        ' The series radios are tested in order, so the last checked one wins; if none is checked,
        ' curval keeps its previous value.
        If radTargetVol.Checked = True Then
            curval = 1
        End If
        If radVolDrunk.Checked = True Then
            curval = 0
        End If
        If radBoth.Checked = True Then
            curval = 2
        End If
        ' The period radios map to GetHistory types 0 to 3; if none of them is checked, no redraw
        ' happens at all.
        If radToday.Checked = True Then
            CreateGraph(ZedGraphControl1, 0)
        Else
            If radWeek.Checked = True Then
                CreateGraph(ZedGraphControl1, 1)
            Else
                If radMonth.Checked = True Then
                    CreateGraph(ZedGraphControl1, 2)
                Else
                    If radYear.Checked = True Then
                        CreateGraph(ZedGraphControl1, 3)
                    Else

                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every option handler only redraws from the current checked states, so clicking the same
    ''' option again simply rebuilds the same chart.
    ''' </summary>
    Private Sub radToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radToday.Click
        CreateGraphByType()
    End Sub

    Private Sub radBoth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radBoth.Click
        CreateGraphByType()
    End Sub

    Private Sub radMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMonth.Click
        CreateGraphByType()
    End Sub

    Private Sub radTargetVol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTargetVol.Click
        CreateGraphByType()
    End Sub

    Private Sub radVolDrunk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVolDrunk.Click
        CreateGraphByType()
    End Sub

    Private Sub radWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radWeek.Click
        CreateGraphByType()
    End Sub

    Private Sub radYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radYear.Click
        CreateGraphByType()
    End Sub

    Private Sub pbFacebook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbFacebook.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ss As New ScreenShot.ScreenCapture
            ' Overwrites graph.jpg in the program folder on every share. A failure in capture or
            ' upload is told in a message, and the cursor is still restored below.
            ss.CaptureWindowToFile(Me.Handle, My.Application.Info.DirectoryPath & "\graph.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            Dim iu As New ImageUpload
            Dim imageurl As String = iu.UploadImage(My.Application.Info.DirectoryPath & "\graph.jpg")
            Dim mf As New MyFacebook
            mf.Post("My Graph", imageurl)

        Catch ex As Exception
            MsgBox("The graph could not be shared: " & ex.Message)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub pbTwitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTwitter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ss As New ScreenShot.ScreenCapture
            ' This follows the same steps as the Facebook share: it overwrites graph.jpg, uploads
            ' it and posts the returned address, and any failure is reported before the cursor is
            ' restored.
            ss.CaptureWindowToFile(Me.Handle, My.Application.Info.DirectoryPath & "\graph.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            Dim iu As New ImageUpload
            Dim imageurl As String = iu.UploadImage(My.Application.Info.DirectoryPath & "\graph.jpg")
            Dim mt As New MyTwitter
            mt.Post("My Graph", imageurl)

        Catch ex As Exception
            MsgBox("The graph could not be shared: " & ex.Message)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
