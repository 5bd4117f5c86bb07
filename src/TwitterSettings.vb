' Keeps five update flags and stores them in the VB application settings store under one section.
' load reads them back only after persist has written the "1" marker, so until the first save the
' field defaults stay in place.
Option Explicit On

Public Class TwitterSettings
    Public updateAfterDrink As Boolean
    Public updateAfterTargetMet As Boolean = True
    Public updateWeekly As Boolean
    Public updateMonthly As Boolean
    Public useTW As Boolean

    Public Sub load()
        Dim saved As String
        saved = GetSetting("BRALALIX", "TWSettings", "twSave", "")
        If saved = "1" Then
            ' Each stored value is a string such as "True" and is converted to Boolean on
            ' assignment.
            updateAfterDrink = GetSetting("BRALALIX", "TWSettings", "updateAfterDrink", False)
            updateAfterTargetMet = GetSetting("BRALALIX", "TWSettings", "updateAfterTargetMet", True)
            updateWeekly = GetSetting("BRALALIX", "TWSettings", "updateWeekly", False)
            updateMonthly = GetSetting("BRALALIX", "TWSettings", "updateMonthly", False)
            useTW = GetSetting("BRALALIX", "TWSettings", "useTW", False)
        End If
    End Sub

    Public Sub persist()
        SaveSetting("BRALALIX", "TWSettings", "updateAfterDrink", updateAfterDrink)
        SaveSetting("BRALALIX", "TWSettings", "updateAfterTargetMet", updateAfterTargetMet)
        SaveSetting("BRALALIX", "TWSettings", "updateWeekly", updateWeekly)
        SaveSetting("BRALALIX", "TWSettings", "updateMonthly", updateMonthly)
        SaveSetting("BRALALIX", "TWSettings", "useTW", useTW)
        ' The marker is written last, so load only trusts the values once all five have been
        ' saved.
        SaveSetting("BRALALIX", "TWSettings", "twSave", "1")
    End Sub
End Class
