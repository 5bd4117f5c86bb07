''' <summary>
''' This holds the day's drinks, target and schedule, and stores them in the "BRALALIX\Monitor"
''' application settings.
''' </summary>
Public Class Monitor

    ''' <summary>
    ''' Must be assigned before persist or getSecondsToNextAlarm is called, since both use it.
    ''' </summary>
    Public mySettings As Settings
    Public startTime As Date
    ''' <summary>
    ''' Each item is itself a Collection keyed "vesselIndex", "volume" and "date".
    ''' </summary>
    Public drinksTaken As New Collection
    Public targetVolume As Double
    Public status As Boolean
    Public vi As Integer
    Public hours As Integer
    ''' <summary>
    ''' Records the drink in memory and then updates two settings strings, both made of
    ''' "date|time|running total|target" entries ended by ";". "history" keeps one entry per day,
    ''' while "history_detail" gains one entry per drink.
    ''' </summary>
    Sub takeDrink(ByVal vesselIndex As Integer, ByVal volume As Integer)
        Dim t As New Collection
        t.Add(vesselIndex, "vesselIndex")
        t.Add(volume, "volume")
        t.Add(Now, "date")
        drinksTaken.Add(t)
        Dim today As String = Format(Now, "yyyy-MM-dd")
        Dim td As String
        ' "HH" is the 24-hour hour, as Graph reads it back.
        td = today & "|" & Format(Now, "HH:mm:ss") & "|" & volumeOfDrinksTaken() & "|" & targetVolume
        Dim dts As String = GetSetting("BRALALIX", "Monitor", "history", "")

        If Not dts = "" Then
            Dim entries As String() = Split(dts, ";")
            ' Split on a string that ends with ";" yields an empty last item. For example "a;b;"
            ' gives {"a","b",""}, which becomes {"a","b"} here.
            entries = cleanArray(entries)
            Dim lastEntry As String
            Dim fields As String()
            Dim lastDate As String
            lastEntry = entries(UBound(entries))
            ' lastEntry is empty only when every stored entry was empty; the new entry is then
            ' appended after the single empty slot.
            If Not lastEntry = "" Then
                fields = Split(lastEntry, "|")
                lastDate = fields(0)
                ' A drink on the same day overwrites that day's entry with the new running total;
                ' a drink on a new day appends an entry.
                If lastDate = today Then
                    entries(UBound(entries)) = td
                Else
                    ReDim Preserve entries(UBound(entries) + 1)
                    entries(UBound(entries)) = td
                End If
            Else
                ReDim Preserve entries(UBound(entries) + 1)
                entries(UBound(entries)) = td
            End If
            dts = Join(entries, ";") & ";"
        Else
            dts = td & ";"
        End If
        SaveSetting("BRALALIX", "Monitor", "history", dts)
        Dim dtsd As String = GetSetting("BRALALIX", "Monitor", "history_detail", "")
        If Not dtsd = "" Then
            dtsd = dtsd & td & ";"
        Else
            dtsd = td & ";"
        End If
        SaveSetting("BRALALIX", "Monitor", "history_detail", dtsd)
    End Sub
    ''' <summary>
    ''' Returns the non-empty items in their original order. The result starts as one empty slot
    ''' that the first kept item fills, so if no item is kept the result is a single "".
    ''' </summary>
    Function cleanArray(ByRef a() As String)
        Dim result(0) As String
        Dim item As String
        For Each item In a
            If Not item = "" Then
                If UBound(result) = 0 AndAlso result(0) = "" Then
                    result(0) = item
                Else
                    ReDim Preserve result(UBound(result) + 1)
                    result(UBound(result)) = item
                End If
            End If
        Next
        cleanArray = result
    End Function
    Function noOfDrinksTaken() As Integer
        noOfDrinksTaken = drinksTaken.Count
    End Function
    Function volumeOfDrinksTaken() As Integer
        Dim total As Integer = 0
        Dim amount As Integer
        Dim drink As Collection
        For Each drink In drinksTaken
            ' An unconvertible volume counts as 0, because MyCInt swallows the error.
            amount = MyCInt(drink("volume"))
            total += amount
        Next
        volumeOfDrinksTaken = total
    End Function
    ''' <summary>
    ''' On a failed conversion the function returns its default value, 0.
    ''' </summary>
    Private Function MyCInt(ByVal s As String) As Integer
        Try
            MyCInt = CInt(s)
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Writes each drink as a "vesselIndex|volume|date" line ended by vbCrLf, which is the layout
    ''' load splits apart.
    ''' </summary>
    Sub persist()
        mySettings.persist()
        Dim st As String = ""
        Dim drink As Collection
        Dim line As String
        For Each drink In drinksTaken
            line = drink("vesselIndex") & "|" & drink("volume") & "|" & drink("date") & vbCrLf
            st = st & line
        Next
        SaveSetting("BRALALIX", "Monitor", "drinksTaken", st)
        SaveSetting("BRALALIX", "Monitor", "startTime", CStr(startTime))
        SaveSetting("BRALALIX", "Monitor", "targetVolume", CStr(targetVolume))
        SaveSetting("BRALALIX", "Monitor", "status", CStr(status))
        SaveSetting("BRALALIX", "Monitor", "vi", CStr(vi))
        SaveSetting("BRALALIX", "Monitor", "hours", CStr(hours))
    End Sub
    Sub load()
        Dim st As String = GetSetting("BRALALIX", "Monitor", "drinksTaken", "")
        Dim lines As String()
        Dim line As String
        Dim fields As String()
        Dim drink As Collection
        ' When no drinks are stored, the in-memory collection is left as it is rather than
        ' cleared.
        If Not st = "" Then
            lines = Split(st, vbCrLf)
            drinksTaken = New Collection
            For Each line In lines
                If Not line = "" Then
                    fields = Split(line, "|")
                    drink = New Collection
                    drink.Add(CInt(fields(0)), "vesselIndex")
                    drink.Add(CInt(fields(1)), "volume")
                    drink.Add(CDate(fields(2)), "date")
                    drinksTaken.Add(drink)
                End If
            Next
        End If
        ' Each value falls back to a default when its key is missing; hours defaults to 8.
        startTime = CDate(GetSetting("BRALALIX", "Monitor", "startTime", "1970-01-01"))
        targetVolume = CDbl(GetSetting("BRALALIX", "Monitor", "targetVolume", "0"))
        status = CBool(GetSetting("BRALALIX", "Monitor", "status", "False"))
        vi = CInt(GetSetting("BRALALIX", "Monitor", "vi", "0"))
        hours = CInt(GetSetting("BRALALIX", "Monitor", "hours", "8"))
    End Sub
    ''' <summary>
    ''' Spreads the remaining volume over the remaining time. With hours = 8 and a start 2 hours
    ''' ago, co = 21600. With targetVolume = 2 the target is 2000; if 500 has been drunk and volume
    ''' = 250, six drinks remain, giving 21600 / 6 = 3600 seconds.
    ''' </summary>
    Function getSecondsToNextAlarm(ByVal volume As Integer)
        Dim ths As Integer
        Dim voi As Integer
        Dim co As Integer
        Dim sel As Integer
        ' A zero hours value falls back to the settings, then to 8, and the result is stored back
        ' in the field.
        If hours = 0 Then hours = mySettings.hours
        If hours = 0 Then hours = 8
        ths = targetVolume * 1000
        voi = volumeOfDrinksTaken()
        co = hours * 3600 - DateDiff(DateInterval.Second, startTime, Now())
        If ((ths - voi) / volume) > 0 Then
            sel = co / ((ths - voi) / volume)
            getSecondsToNextAlarm = sel
        Else
            ' Once the target is met, the result is simply the time left in the period, which goes
            ' negative after the period ends.
            getSecondsToNextAlarm = co
        End If
    End Function
End Class
