''' <summary>
''' Runs a six-step wizard that gathers body weight, exercise and drinking-period settings and shows
''' a daily fluid target, in litres and in drink vessels. Only one of Panel1 to Panel6 is on screen
''' at a time; the Next and Previous buttons move between them by position and by the curpan
''' counter. Each edit is copied into an Estimator, which is saved through persist. Weight edits run
''' doDrinkEstimate, which recomputes the target from the vessels collection, and so does each Next
''' step. Activation reloads the Estimator and fills the controls from it. Save copies the result to
''' settings and resets the owning Form1.
''' </summary>
Public Class EstimatorWiz
    ''' <summary>
    ''' The one-based number of the panel on screen, from 1 to MAXPANS. Navigation builds the
    ''' control name "Panel" &amp; curpan from it, so a panel with each name must exist.
    ''' </summary>
    Dim curpan As Integer = 1
    Const MAXPANS As Integer = 6
    Public est As Estimator
    ''' <summary>
    ''' This is a one-based Collection whose items are indexed by the string keys "vesselCapacity",
    ''' "name" and "desc". It is not assigned in this class, and doDrinkEstimate reads from it.
    ''' </summary>
    Public vessels As Collection
    Public daf As Form1

    Private Sub EstimatorWiz_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs on each activation, so the Estimator is built again from its stored state
        ' every time the form regains focus.
        Call loadEst()
    End Sub

    ''' <summary>
    ''' Item positions 0 to 7 are both the stored vesselIndex and the image index used for the
    ''' preview picture.
    ''' </summary>
    Private WithEvents MyCombo As New ComboIcon


    Private Sub EstimatorWiz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        curpan = 1
        Me.Width = 325
        Me.BackgroundImage = New Bitmap("assets/background.png")


        ' The centre is computed as a Double and is rounded when it is assigned to the Integer
        ' Left property.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)

        ' Panels 2 to 6 are moved off-screen and disabled, so Panel1 is the only step visible at
        ' start-up.
        For i = 2 To MAXPANS
            ' Get the right panel
            Dim ctrlname As String = "Panel" & i
            ' The search is recursive and takes the first match, so it throws if a panel with that
            ' name is missing.
            Dim ctrl As Control = Me.Controls.Find(ctrlname, True)(0)
            ctrl.Parent = Me
            ctrl.Top = 1000
            ctrl.Enabled = False
        Next
        For i = 1 To MAXPANS
            ' Get the right panel
            Dim ctrlname As String = "Panel" & i
            Dim ctrl As Control = Me.Controls.Find(ctrlname, True)(0)
            Dim pan As Panel = ctrl
            Call modLabels.ConvertToGLabel(pan)

        Next

        MyCombo.ImageList = imlVessels
        MyCombo.Items.Add(New ComboBoxIconItem("Small Glass (8oz)", 0))
        MyCombo.Items.Add(New ComboBoxIconItem("Cup (9oz)", 1))
        MyCombo.Items.Add(New ComboBoxIconItem("1/2 Pint Glass (10oz)", 2))
        MyCombo.Items.Add(New ComboBoxIconItem("Runners Bottle (300ml)", 3))
        MyCombo.Items.Add(New ComboBoxIconItem("Small Bottled Water (500ml)", 4))
        MyCombo.Items.Add(New ComboBoxIconItem("Pint Glass (20oz)", 5))
        MyCombo.Items.Add(New ComboBoxIconItem("Bike Bottle (750ml)", 6))
        MyCombo.Items.Add(New ComboBoxIconItem("Sports Bottle (1 litre)", 7))


        MyCombo.Top = 120
        MyCombo.Left = (Me.Width - 250) / 2
        MyCombo.Width = 250

        ' The combo is added to the form and then reparented, so it ends up on Panel4 in front of
        ' that panel's other controls.
        Me.Controls.Add(MyCombo)
        MyCombo.Parent = Panel4
        MyCombo.BringToFront()
        Call modLabels.ConvertToGLabel(Me)

    End Sub

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click


        ' The current panel is moved off-screen and disabled before the bounds check.
        Dim ctrlname As String = "Panel" & curpan
        Dim ctrl As Control = Me.Controls.Find(ctrlname, True)(0)
        ctrl.SendToBack()
        ctrl.Top = 0
        ctrl.Left = 1000
        ctrl.Enabled = False

        If curpan >= MAXPANS Then Exit Sub
        curpan = curpan + 1
        cmdPrevious.Visible = True
        cmdNext.Visible = True
        If curpan = 1 Then
            cmdPrevious.Visible = False
            cmdNext.Visible = True
        End If
        ' Previous is hidden on the first panel and Next on the last, which keeps curpan between 1
        ' and MAXPANS through normal clicks.
        If curpan = MAXPANS Then
            cmdPrevious.Visible = True
            cmdNext.Visible = False
        End If

        ctrlname = "Panel" & curpan
        ctrl = Me.Controls.Find(ctrlname, True)(0)
        ctrl.BringToFront()
        ctrl.Top = 0
        ctrl.Left = 0
        ctrl.Enabled = True

        ' The estimate is recomputed on each forward step, so the result panel shows current
        ' values.
        Call doDrinkEstimate()

        If cboVessels.SelectedIndex = -1 Then
            cboVessels.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click

        Dim ctrlname As String = "Panel" & curpan
        Dim ctrl As Control = Me.Controls.Find(ctrlname, True)(0)
        ctrl.SendToBack()
        ctrl.Top = 0
        ctrl.Left = 1000
        ctrl.Enabled = False


        If curpan <= 1 Then Exit Sub
        curpan = curpan - 1

        cmdPrevious.Visible = True
        cmdNext.Visible = True
        If curpan = 1 Then
            cmdPrevious.Visible = False
            cmdNext.Visible = True
        End If
        If curpan = MAXPANS Then
            cmdPrevious.Visible = True
            cmdNext.Visible = False
        End If

        ctrlname = "Panel" & curpan
        ctrl = Me.Controls.Find(ctrlname, True)(0)
        ctrl.BringToFront()
        ctrl.Top = 0
        ctrl.Left = 0
        ctrl.Enabled = True

        If cboVessels.SelectedIndex = -1 Then
            cboVessels.SelectedIndex = 0
        End If


    End Sub

    Private bkg As Boolean
    Private bst As Boolean

    ''' <summary>
    ''' The pounds value is rounded to an Integer. For example, 75 kg times 2.2 gives 165 lb, which
    ''' is 11 stone (floor of 11.79) plus 165 Mod 14 = 11 lb. A text box that does not parse counts
    ''' as 0.
    ''' </summary>
    Public Sub CalcWeightsKg()
        If bst Then
            Exit Sub
        End If
        ' Setting the stone and pound boxes below raises their TextChanged events. Because bkg is
        ' set, CalcWeightsSt returns at once instead of writing back into the kg box.
        bkg = True
        Dim wstone As Double
        Dim wlb As Integer
        Dim tlb As Integer
        tlb = MyCInt(Me.txtWeightKg.Text) * 2.2
        wstone = tlb / 14
        wstone = Math.Floor(wstone)
        wlb = tlb Mod 14
        Me.txtWeightSt.Text = Format(wstone, "0")
        Me.txtWeightLbs.Text = wlb
        Call doDrinkEstimate()

        bkg = False
    End Sub

    Public Sub CalcWeightsSt()
        If bkg Then
            Exit Sub
        End If
        bst = True
        Dim wlb As Double
        Dim tlb As Integer
        ' Pounds above 14 are clamped to 14. Writing the box raises TextChanged again, but bst is
        ' already set, so that call returns at once.
        If MyCInt(Me.txtWeightLbs.Text) > 14 Then
            Me.txtWeightLbs.Text = 14
        End If
        ' For example, 11 st 11 lb is 165 lb, and 165 / 2.2 = 75, which is shown as "75" kg. That
        ' write raises the kg TextChanged, which bst blocks.
        tlb = (MyCInt(Me.txtWeightSt.Text) * 14) + MyCInt(Me.txtWeightLbs.Text)

        wlb = (tlb / 2.2)

        Me.txtWeightKg.Text = Format(wlb, "0")
        Call doDrinkEstimate()

        bst = False
    End Sub

    Private Sub txtWeightKg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeightKg.TextChanged
        CalcWeightsKg()

    End Sub
    ''' <summary>
    ''' A failed conversion is swallowed, so the function returns the Integer default of 0.
    ''' </summary>
    Private Function MyCInt(ByVal s As String) As Integer
        Try
            MyCInt = CInt(s)
        Catch ex As Exception
            'nop
        End Try
    End Function

    Private Sub txtWeightSt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeightSt.TextChanged
        CalcWeightsSt()
    End Sub

    Private Sub txtWeightLbs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeightLbs.TextChanged
        CalcWeightsSt()
    End Sub

    Public Sub loadEst()
        est = New Estimator
        est.load()
        If est.exercisePeriods Then
            ' Setting SelectedIndex raises cboExercise_SelectedIndexChanged, which writes the same
            ' value back to est and persists it.
            Me.cboExercise.SelectedIndex = 1
        Else
            Me.cboExercise.SelectedIndex = 0
        End If
        ' The stored vesselIndex is MyCombo's own zero-based index.
        MyCombo.SelectedIndex = est.vesselIndex
        radExerciseMins0.Checked = False
        radExerciseMins30.Checked = False
        radExerciseMins60.Checked = False
        radExerciseMins90.Checked = False
        radExerciseMins120.Checked = False


        ' numExercisePeriods 0 to 4 matches 0, 30, 60, 90 and 120 minutes. Any other value leaves
        ' every radio button cleared.
        Select Case est.numExercisePeriods
            Case 0
                radExerciseMins0.Checked = True
            Case 1
                radExerciseMins30.Checked = True
            Case 2
                radExerciseMins60.Checked = True
            Case 3
                radExerciseMins90.Checked = True
            Case 4
                radExerciseMins120.Checked = True
        End Select

        ' This assignment raises TextChanged, which runs CalcWeightsKg and then doDrinkEstimate.
        ' The radios and the exercise combo are set before it, so the estimate reads the loaded
        ' values.
        Me.txtWeightKg.Text = est.weight
        Call CalcWeightsKg()
        ' Zero hours falls back to 8 before the value is shown and persisted.
        If est.hours = 0 Then
            est.hours = 8
        End If
        Me.txtHours1.Text = est.hours
        Me.txtHours.Value = est.hours
        est.persist()
    End Sub

    Private Sub cboExercise_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExercise.SelectedIndexChanged
        If cboExercise.SelectedIndex = 0 Then
            est.exercisePeriods = False
        Else
            est.exercisePeriods = True
        End If
        est.persist()
    End Sub


    Private Sub pbFacebook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbFacebook.Click

        Dim dlg As New FacebookSettingsDialog()
        dlg.ShowDialog()

    End Sub

    Private Sub pbTwitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTwitter.Click

        Dim dlg As New TwitterSettingsDialog()
        dlg.ShowDialog()

    End Sub

    Private Sub doDrinkEstimate()
        Try
            est.weight = MyCInt(txtWeightKg.Text)

            ' Index 0 means exercise periods are off, and any other index means they are on.
            If cboExercise.SelectedIndex = 0 Then
                est.exercisePeriods = False
            Else
                est.exercisePeriods = True
            End If

            If radExerciseMins0.Checked Then est.numExercisePeriods = 0
            If radExerciseMins30.Checked Then est.numExercisePeriods = 1
            If radExerciseMins60.Checked Then est.numExercisePeriods = 2
            If radExerciseMins90.Checked Then est.numExercisePeriods = 3
            If radExerciseMins120.Checked Then est.numExercisePeriods = 4

            Dim iv As Integer = MyCombo.SelectedIndex
            ' With no vessel selected, the first vessel is used.
            If iv = -1 Then
                iv = 0
            End If
            ' The Collection is one-based, so combo index iv maps to item iv + 1. For example,
            ' index 0 reads vessels(1).
            est.vesselCapacity = CInt(vessels(iv + 1)("vesselCapacity"))
            est.vesselIndex = iv

            Dim db As Double
            db = est.getDailyEstimate


            Me.lblTarget.Text = Format(db, "0.0") & " litres"

            db = est.getDailyEstimateVessels()

            Dim name As String
            Dim desc As String


            name = CStr(vessels(iv + 1)("name"))
            desc = CStr(vessels(iv + 1)("desc"))

            Dim vs As String

            vs = name

            ' The "name" text is used when the count is 1 or lies between 0 and 1, and "desc" is
            ' used otherwise. For example, 1 shows "1 " & name, while 0 or 6 shows the count
            ' followed by desc.
            If db > 1 Or db = 0 Then
                vs = desc
            End If

            Me.lblTargetVessels.Text = Format(db, "0") & " " & vs
            Me.lblTargetHours.Text = "over " & est.hours & " hours"

            est.persist()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtHours1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHours1.TextChanged
        ' Text that does not parse stores 0 hours. Save later replaces that with 8.
        est.hours = MyCInt(txtHours1.Text)
        est.persist()
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' The same 8-hour default as loadEst is applied before the final recalculation and save.
        If est.hours = 0 Then
            est.hours = 8
        End If
        Call doDrinkEstimate()
        est.persist()
        est.copyToSettings()
        daf.reset()
        Me.Close()
    End Sub

    Private Sub MyCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyCombo.SelectedIndexChanged
        If Not MyCombo.SelectedIndex = -1 Then
            ' The preview image is picked from ImageList1 at the combo's index, so that list needs
            ' an image for each vessel position.
            PictureBox2.Image = ImageList1.Images.Item(MyCombo.SelectedIndex)

        End If

    End Sub

    Private Sub lblTargetHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTargetHours.Click

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtHours.DownButton()
        est.hours = MyCInt(txtHours.Text)
        est.persist()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtHours.UpButton()
        est.hours = MyCInt(txtHours.Text)
        est.persist()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The control is stepped down, and then its displayed text is read back into est.hours.
        txtHours.DownButton()
        est.hours = MyCInt(txtHours.Text)
        est.persist()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        txtHours.UpButton()
        est.hours = MyCInt(txtHours.Text)
        est.persist()
    End Sub

    Private Sub txtHours_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHours.ValueChanged
        ' Value is converted through MyCInt, so a fractional value is rounded to a whole number of
        ' hours.
        est.hours = MyCInt(txtHours.Value)
        est.persist()
    End Sub
End Class
