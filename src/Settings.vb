''' <summary>
''' Holds the user's general preferences with built-in defaults, and saves and restores them through
''' the per-user settings store under "BRALALIX", section "General". persist writes every field as a
''' string and then a "saved" marker. load reads the fields back only when that marker exists, so a
''' first run keeps the defaults. The CBool, CInt and CDbl conversions in load throw if a stored
''' value is missing or unparseable, and load does not catch that.
''' </summary>
Public Class Settings
    Public exercisePeriods As Boolean = False
    Public numExercisePeriods As Integer = 0
    Public weight As Integer = 0
    Public vesselCapacity As Integer = 227
    Public vesselIndex As Integer
    Public dailyEstimate As Double = 4.4
    Public hours As Integer = 8
    Public popup As Boolean = True
    Public audio As Boolean = True

    Public Sub persist()
        SaveSetting("BRALALIX", "General", "exercisePeriods", CStr(exercisePeriods))
        SaveSetting("BRALALIX", "General", "numExercisePeriods", CStr(numExercisePeriods))
        SaveSetting("BRALALIX", "General", "weight", CStr(weight))
        SaveSetting("BRALALIX", "General", "vesselCapacity", CStr(vesselCapacity))
        SaveSetting("BRALALIX", "General", "vesselIndex", CStr(vesselIndex))
        SaveSetting("BRALALIX", "General", "dailyEstimate", CStr(dailyEstimate))
        SaveSetting("BRALALIX", "General", "hours", CStr(hours))
        SaveSetting("BRALALIX", "General", "popup", CStr(popup))
        SaveSetting("BRALALIX", "General", "audio", CStr(audio))
        ' The marker is written last, so if an earlier write fails on a first save, load still
        ' keeps the defaults.
        SaveSetting("BRALALIX", "General", "saved", "saved")
    End Sub

    Public Sub load()
        If GetSetting("BRALALIX", "General", "saved", "") = "" Then
            'No saved settings
        Else
            exercisePeriods = CBool(GetSetting("BRALALIX", "General", "exercisePeriods", ""))
            numExercisePeriods = CInt(GetSetting("BRALALIX", "General", "numExercisePeriods", ""))
            weight = CInt(GetSetting("BRALALIX", "General", "weight", ""))
            vesselCapacity = CInt(GetSetting("BRALALIX", "General", "vesselCapacity", ""))
            vesselIndex = CInt(GetSetting("BRALALIX", "General", "vesselIndex", ""))
            ' CStr and CDbl both use the current culture, so 4.4 written as "4,4" under a
            ' comma-decimal locale reads back correctly only under a compatible locale.
            dailyEstimate = CDbl(GetSetting("BRALALIX", "General", "dailyEstimate", ""))
            hours = CInt(GetSetting("BRALALIX", "General", "hours", ""))
            popup = CBool(GetSetting("BRALALIX", "General", "popup", ""))
            audio = CBool(GetSetting("BRALALIX", "General", "audio", ""))
        End If
    End Sub
End Class
