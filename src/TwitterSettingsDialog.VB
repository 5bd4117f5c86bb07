Option Explicit On

Public Class TwitterSettingsDialog

    Dim twSettings As TwitterSettings = New TwitterSettings()
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        twSettings.updateMonthly = chkMonthlyUpdate.Checked
        twSettings.updateWeekly = chkWeeklyUpdate.Checked
        twSettings.updateAfterTargetMet = chkUpdateWhenTargetMet.Checked
        twSettings.updateAfterDrink = chkUpdateAfterDrink.Checked
        twSettings.useTW = chkUseTW.Checked
        twSettings.persist()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TwitterSettingsDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        twSettings.load()
        chkMonthlyUpdate.Checked = twSettings.updateMonthly
        chkWeeklyUpdate.Checked = twSettings.updateWeekly
        chkUpdateWhenTargetMet.Checked = twSettings.updateAfterTargetMet
        chkUpdateAfterDrink.Checked = twSettings.updateAfterDrink
        chkUseTW.Checked = twSettings.useTW

        modLabels.ConvertToGLabel(Me)
    End Sub

    Private Sub pbTwitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTwitter.Click
        Form1.twitter.Authorise(True)
    End Sub

    Private Sub chkUseTW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseTW.CheckedChanged
        If Not chkUseTW.Checked Then
            SaveSetting("BRALALIX", "TW", "access_token", "")
            SaveSetting("BRALALIX", "TW", "access_secret", "")
        End If
    End Sub
End Class
