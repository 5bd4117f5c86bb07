''' <summary>
''' Opens the main window, then the estimator wizard and four settings and graph dialogs on the
''' single STA thread that RunOnUI supplies, and checks that each one shows with its icon and images
''' loaded. The constructor calls FreshStart, so the test begins with cleared settings and the
''' welcome already marked seen.
''' </summary>
Public Class FormsTests
    Public Sub New()
        FreshStart()
    End Sub

    <Fact>
    Public Sub EachFormOpensWithItsResources()
        RunOnUI(Sub()
                    Dim main As Form1 = StartMain()
                    Assert.True(main.Visible)
                    Assert.StartsWith("Today's target:", main.lblTarget.Text)
                    Dim wiz As New EstimatorWiz With {.vessels = main.vessels, .daf = main}
                    wiz.Show()
                    ' Lets the wizard's Load and first paint run before its image lists and
                    ' picture are checked.
                    Application.DoEvents()
                    Assert.Equal(8, wiz.imlVessels.Images.Count)
                    Assert.Equal(8, wiz.ImageList1.Images.Count)
                    Assert.NotNull(wiz.Icon)
                    Assert.NotNull(wiz.pbTwitter.Image)
                    wiz.Close()
                    For Each dialog As Form In New Form() {New Graph, New GeneralSettings, New FacebookSettingsDialog, New TwitterSettingsDialog}
                        dialog.Show()
                        Application.DoEvents()
                        Assert.True(dialog.Visible, dialog.Name)
                        Assert.NotNull(dialog.Icon)
                        dialog.Close()
                    Next
                    ' Also clears My.Forms' Form1, so a later test builds a new main window.
                    CloseMain()
                End Sub)
    End Sub
End Class
