''' <summary>
''' Keeps five Facebook update flags and saves or restores them through the VB application settings
''' store under "BRALALIX"/"FBSettings". load reads them back only when the "fbSave" marker that
''' persist writes equals "1".
''' </summary>
Public Class FaceBookSettings
  Public updateAfterDrink As Boolean
  Public updateAfterTargetMet As Boolean = True
  Public updateWeekly As Boolean
  Public updateMonthly As Boolean
  Public useFB As Boolean

  Public Sub load()
    ' -- check version
    Dim saveVersion As String = GetSetting("BRALALIX", "FBSettings", "fbSave", "")
    ' Before any persist call the marker is empty, so every field keeps its declared default, with
    ' only updateAfterTargetMet on.
    If saveVersion = "1" Then
      Me.updateAfterDrink = GetSetting("BRALALIX", "FBSettings", "updateAfterDrink", False)
      Me.updateAfterTargetMet = GetSetting("BRALALIX", "FBSettings", "updateAfterTargetMet", True)
      Me.updateWeekly = GetSetting("BRALALIX", "FBSettings", "updateWeekly", False)
      Me.updateMonthly = GetSetting("BRALALIX", "FBSettings", "updateMonthly", False)
      Me.useFB = GetSetting("BRALALIX", "FBSettings", "useFB", False)
    End If
  End Sub

  Public Sub persist()
    SaveSetting("BRALALIX", "FBSettings", "updateAfterDrink", Me.updateAfterDrink)
    SaveSetting("BRALALIX", "FBSettings", "updateAfterTargetMet", Me.updateAfterTargetMet)
    SaveSetting("BRALALIX", "FBSettings", "updateWeekly", Me.updateWeekly)
    SaveSetting("BRALALIX", "FBSettings", "updateMonthly", Me.updateMonthly)
    SaveSetting("BRALALIX", "FBSettings", "useFB", Me.useFB)
    ' The marker is written after the five flags, so load reads stored flags only once a save has
    ' reached this point.
    SaveSetting("BRALALIX", "FBSettings", "fbSave", "1")
  End Sub
End Class
