''' <summary>
''' Settings dialog. Only OK persists, so Cancel leaves the stored settings untouched.
''' </summary>
Public Class GeneralSettings

    ' The settings.
    Dim Settings As New Settings

    ' The "OK" button was clicked. Save the user's configuration.
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Save the settings.
        Try
            Me.Settings.dailyEstimate = CDbl(txtDailyEstimate.Text)
            ' CInt rounds halves to the nearest even number, so "2.5" is saved as 2 and "3.7" as 4.
            Me.Settings.vesselCapacity = CInt(txtVesselCapacity.Text)
            Me.Settings.hours = CInt(txtHours.Text)
            Me.Settings.popup = chkPopup.Checked
            Me.Settings.audio = chkAudio.Checked()
            Me.Settings.exercisePeriods = chkExercisePeriods.Checked
            Me.Settings.numExercisePeriods = CInt(txtNumExercisePeriods.Text)
            Me.Settings.weight = CInt(txtWeightKg.Text)
        Catch ex As InvalidCastException
            ' Empty or non-numeric text: nothing is saved and the dialog stays open.
            MsgBox("Please enter a number in each box.", MsgBoxStyle.Exclamation, "BRALALIX Drink Alarm")
            Exit Sub
        End Try

        ' Persist them.
        Me.Settings.persist()

        ' Lets the caller tell a confirmed save from a cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ' The "Cancel" button was clicked. Abort all changes.
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ' The form was loaded. Initialize its contents. 
    Private Sub GeneralSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load the settings.
        Me.Settings.load()

        ' Set the controls to displayt the current settings.
        Me.txtDailyEstimate.Text = Me.Settings.dailyEstimate
        Me.txtVesselCapacity.Text = Me.Settings.vesselCapacity
        Me.txtHours.Text = Me.Settings.hours
        Me.chkPopup.Checked = Me.Settings.popup
        Me.chkAudio.Checked = Me.Settings.audio
        Me.chkExercisePeriods.Checked = Me.Settings.exercisePeriods
        Me.txtNumExercisePeriods.Text = Me.Settings.numExercisePeriods
        Me.txtWeightKg.Text = Me.Settings.weight

        modLabels.ConvertToGLabel(Me)
    End Sub

End Class
