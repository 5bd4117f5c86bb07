''' <summary>
''' Computes a daily quantity from weight, optional exercise periods and hours, then converts it
''' into a whole number of vessels of a given capacity. The constructor takes its field values from
''' a Settings instance, and copyToSettings pushes them back after refreshing the estimate.
''' Separately, persist and load store and read the same fields under the BRALALIX/Estimator program
''' settings. Until persist has saved the used flag once, load falls back to fixed defaults.
''' </summary>
Public Class Estimator

    Public used As Boolean = False

    Public exercisePeriods As Boolean = False

    Public numExercisePeriods As Integer = 0

    Public weight As Integer = 0

    Public vesselCapacity As Integer = 227

    Public vesselIndex As Integer

    Public dailyEstimate As Double

    Public hours As Integer

    Public mySettings As New Settings

    Public Sub New()
        mySettings.load()
        With mySettings
            exercisePeriods = .exercisePeriods
            numExercisePeriods = .numExercisePeriods
            weight = .weight
            vesselCapacity = .vesselCapacity
            hours = .hours
        End With
    End Sub

    ''' <summary>
    ''' Besides returning the result, stores it in dailyEstimate and zeroes numExercisePeriods when
    ''' exercise is off, so both fields change.
    ''' </summary>
    Public Function getDailyEstimate() As Double
        If Not exercisePeriods Then
            numExercisePeriods = 0
        End If
        ' With weight 70, two exercise periods and 8 hours, 70*2.2*0.66666*0.03 is about 3.080,
        ' plus 0.06 gives 3.140; divided by 17 and times 8 gives about 1.478.
        dailyEstimate = weight * 2.2 * 0.66666 * 0.03 + numExercisePeriods * 0.03
        dailyEstimate = dailyEstimate / 17 * hours
        Return dailyEstimate
    End Function

    Public Function getDailyEstimateVessels() As Double
        Dim dailyEstVessels As Double = getDailyEstimate()
        dailyEstVessels = dailyEstVessels / (vesselCapacity / 1000)
        ' Rounds up to a whole vessel: 1.478 / 0.227 = 6.51 becomes 7, while an exact whole number
        ' stays as it is.
        If Not dailyEstVessels = Int(dailyEstVessels) Then
            dailyEstVessels = Int(dailyEstVessels) + 1
        End If
        Return CInt(dailyEstVessels)
    End Function

    Public Sub copyToSettings()
        With mySettings
            .exercisePeriods = exercisePeriods
            .numExercisePeriods = numExercisePeriods
            .weight = weight
            .vesselCapacity = vesselCapacity
            .hours = hours
            ' Called to refresh the dailyEstimate field before it is copied.
            getDailyEstimate()
            .dailyEstimate = dailyEstimate
            .vesselIndex = vesselIndex
            .persist()
        End With
    End Sub

    Public Sub persist()
        ' Saved as True, so a later load keeps the stored values.
        used = True
        SaveSetting("BRALALIX", "Estimator", "used", used)
        SaveSetting("BRALALIX", "Estimator", "exercisePeriods", exercisePeriods)
        SaveSetting("BRALALIX", "Estimator", "numExercisePeriods", numExercisePeriods)
        SaveSetting("BRALALIX", "Estimator", "weight", weight)
        SaveSetting("BRALALIX", "Estimator", "vesselCapacity", vesselCapacity)
        SaveSetting("BRALALIX", "Estimator", "vesselIndex", vesselIndex)
        SaveSetting("BRALALIX", "Estimator", "dailyEstimate", dailyEstimate)
        SaveSetting("BRALALIX", "Estimator", "hours", hours)
    End Sub

    Public Sub load()
        used = GetSetting("BRALALIX", "Estimator", "used", False)
        exercisePeriods = GetSetting("BRALALIX", "Estimator", "exercisePeriods", False)
        numExercisePeriods = GetSetting("BRALALIX", "Estimator", "numExercisePeriods", 0)
        weight = GetSetting("BRALALIX", "Estimator", "weight", 0)
        vesselCapacity = GetSetting("BRALALIX", "Estimator", "vesselCapacity", 0)
        vesselIndex = GetSetting("BRALALIX", "Estimator", "vesselIndex", 0)
        dailyEstimate = GetSetting("BRALALIX", "Estimator", "dailyEstimate", 0)
        hours = GetSetting("BRALALIX", "Estimator", "hours", 0)
        ' Nothing has been saved yet, so the values just read are replaced with fixed starting
        ' values.
        If Not used Then
            exercisePeriods = False
            numExercisePeriods = 0
            weight = 0
            vesselCapacity = 300
            vesselIndex = 0
            dailyEstimate = 5.5
            hours = 8
        End If
    End Sub
End Class
