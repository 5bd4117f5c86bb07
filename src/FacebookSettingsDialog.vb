''' <summary>
''' Lets the user edit the Facebook flags: Load restores them from the store into the checkboxes, OK
''' copies the checkboxes back and persists them, and Cancel closes without saving.
''' </summary>
Public Class FacebookSettingsDialog

#Region "Member Variables"

  Private fbSettings As New FaceBookSettings

#End Region

#Region "Event Handlers"

  Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click

    fbSettings.updateMonthly = chkMonthlyUpdate.Checked
    fbSettings.updateWeekly = chkWeeklyUpdate.Checked
    fbSettings.updateAfterTargetMet = chkUpdateWhenTargetMet.Checked
    fbSettings.updateAfterDrink = chkUpdateAfterDrink.Checked
    fbSettings.useFB = chkUseFB.Checked

    ' Saved before closing so the next load sees these values.
    fbSettings.persist()

    Me.DialogResult = DialogResult.OK
    Me.Close()
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
    Me.DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub FacebookSettingsDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    ' --- convert labels to gLabels
    ConvertToGLabel(Me)

    ' Must run before the checkboxes are set, or they would show the declared defaults instead of
    ' the saved values.
    fbSettings.load()

    chkMonthlyUpdate.Checked = fbSettings.updateMonthly
    chkWeeklyUpdate.Checked = fbSettings.updateWeekly
    chkUpdateWhenTargetMet.Checked = fbSettings.updateAfterTargetMet
    chkUpdateAfterDrink.Checked = fbSettings.updateAfterDrink
    chkUseFB.Checked = fbSettings.useFB

  End Sub

  Private Sub pbFacebook_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbFacebook.Click
    Form1.facebook.Authorise(True)
  End Sub

  Private Sub chkUseFB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUseFB.CheckedChanged
    If chkUseFB.Checked = False Then
      ' The stored token is cleared as soon as the box is unchecked, not on OK, so cancelling the
      ' dialog does not restore it.
      SaveSetting("BRALALIX", "FB", "access_token", "")
    End If
  End Sub

#End Region

End Class
