' Turns a table of zman definitions into Julian-day times, and holds the helpers that create,
' load, save and label those definitions. CalculateZmanim walks the rows and picks the day of the
' week each row applies to. It then calls CalculateZman, which writes CalculateZmanFun's result
' into the shared UTtimeArr at the row's index. CalculateZmanFun reads the row's serialized base,
' start and end times, resolves each one through CalcBaseTime, and adds fixed minutes plus a share
' of the start-to-end span. When Password_Is_True is false, CalculateZmanim does nothing and
' CalcBaseTime returns its input JD.
Imports System.Math
Imports Zmanim_Info_2013.CSS
Imports Zmanim_Info_2013.modToday_Tommorow
Public Module ModCalculateZmanim
    '###########################################
    'English baseTime Names.
    Public Const Av_Dawn = "Dawn"
    Public Const Av_Dawn_Relative_Mintues = "Dawn as Relative Mintues"
    Public Const Av_Dawn_Fixed_Minutes = "Dawn as Fixed Minutes"
    Public Const Av_Dawn_Minutes_as_Degrees = "Dawn Minutes as Degrees"

    Public Const Av_Midday = "Midday"
    Public Const Av_MeanMidday = "Mean Midday"
    Public Const Av_NextMidnight = "Next Midnight"
    Public Const Av_LastMidnight = "Last Midnight"
    '### Nightfall = Set of a specific altitude. Rise or Set
    Public Const Av_FixedMinutes_After_Midnight = "Fixed Minutes After Midnight"
    Public Const Av_RealSunrise = "Real Sunrise"
    Public Const Av_RealSunset = "Real Sunset"
    Public Const Av_Sunset = "Sunset"

    Public Const Av_Yesterday_Sunset = "Yesterday Sunset"

    Public Const Av_Sunrise = "Sunrise"

    Public Const Av_System_Time = "System Time"

    ''' <summary>
    ''' Only the string value is stored in tables; the identifier's Arabic-Indic zero and degree
    ''' sign matter only in source, where it must be written exactly as it stands.
    ''' </summary>
    Public Const Av_Nightfall8٠5º = "Nightfall 8.5"
    Public Const Av_Nightfall_Relative_Minutes = "Nightfall as Relative Minutes"
    Public Const Av_Nightfall = "Nightfall"
    Public Const Av_Nightfall_Fixed_Minutes = "Nightfall as Fixed Minutes"
    Public Const Av_Nightfall_Minutes_as_Degrees = "Nightfall Minutes as Degrees"



    '###########################################
    Public Const Av_Tokatzinski_Alot As String = "Tokatzinski Alot"
    Public Const Av_Tokatzinski_Sunrise As String = "Tokatzinski Sunrise"
    Public Const Av_Tokatzinski_KS As String = "Tokatzinski KS"
    Public Const Av_Tokatzinski_Mincha As String = "Tokatzinski Mincha"
    Public Const Av_Tokatzinski_Sunset As String = "Tokatzinski Sunset"
    Public Const Av_Tokatzinski_Shabat_End As String = "Tokatzinski Shabat End"


    'Hebrew baseTime Names
    Public Const Heb_Dawn = "עה״ש במעלות"
    Public Const Heb_Dawn_Relative_Mintues = "עה״ש בדקות זמניות"
    Public Const Heb_Dawn_Fixed_Minutes = "עה״ש בדקות קבועות"
    Public Const Heb_Dawn_Minutes_as_Degrees = "עה״ש בדקות מתורגם למעלות"

    Public Const Heb_Midday = "חצות היום"

    Public Const Heb_MeanMidday = "חצות היום הממוצע"
    Public Const Heb_NextMidnight = "חצות הלילה הבא"
    Public Const Heb_LastMidnight = "חצות ליל שעבר"
    Public Const Heb_FixedMinutes_After_Midnight = "מספר דקות קבוע אחר חצות"
    Public Const Heb_RealSunrise = "זריחה נראית"
    Public Const Heb_RealSunset = "שקיעה נראית"

    Public Const Heb_Sunset As String = "שקיעה"
    Public Const Heb_Yesterday_Sunset As String = "שקיעת אמש"
    Public Const Heb_Sunrise As String = "זריחה"

    Public Const Heb_Tk_Alot = "טוקצינסקי עה״ש"
    Public Const Heb_Tk_Sunrise = "טוקצינסקי זריחה"
    Public Const Heb_Tk_KS = "טוקצינסקי ק״ש"
    Public Const Heb_Tk_Mincha = "טוקצינסקי מנחה"
    Public Const Heb_Tk_Sunset = "טוקצינסקי שקיעה"
    Public Const Heb_Tk_Motz = "טוקצינסקי מוצ״ש"

    Public Const Heb_SystemTime = "זמן מערכת"

    Public Const Heb_Nightfall8٠5º As String = "צה״כ 8.5"

    Public Const Heb_Nightfall_Relative_Minutes = "צה״כ בדקות זמניות"

    Public Const Heb_Nightfall As String = "צה״כ במעלות"
    Public Const Heb_Nightfall_Fixed_Minutes = "צה״כ בדקות קבועות"


    Public Const Heb_Nightfall_Minutes_as_Degrees = "צה״כ בדקות מתורגם למעלות"


    Public dtPersonal As DataTable
    ''' <summary>
    ''' ZmanimTable_Save_Or_Open clears this flag after a successful load or save; when it is set, a
    ''' save first calls AcceptChanges on the table.
    ''' </summary>
    Public ZmanimTableChangedDll As Boolean
    Public SelBaseTime As CSS.BaseTime

    Private ArabicDigits As String = "٠١٢٣٤٥٦٧٨٩"
    ''' <summary>
    ''' These codes are stored in a row's Special_Day column. Sunday through Thursday equal 1
    ''' through 5, so CalculateZmanim can use the code minus today's weekday as the day offset. Erev
    ''' Shabat and Shabat use the fixed numbers 6 and 7, and the two festival codes are resolved by
    ''' searching the week.
    ''' </summary>
    Public Zman_None As Byte = 0
    Public Zman_Sunday As Byte = 1
    Public Zman_Monday As Byte = 2
    Public Zman_Tuesday As Byte = 3
    Public Zman_Wednesday As Byte = 4
    Public Zman_Thursday As Byte = 5
    Public Zman_Erev_Shabat As Byte = 6
    Public Zman_Shabat As Byte = 7
    Public Zman_Erev_Chag As Byte = 8
    Public Zman_Chag As Byte = 9

    Public LocationTableChanged As Boolean = False
    '##########################
    'Return the moment of the sunrise or the sunset, according to SunMode.
    Public Function Real_Sunrise_or_sunset(ByVal TP As PlaceProperties, ByVal JD As Double, ByVal SunMode As String) As Double
        Dim Ret As Double
        Dim SunDataJD As Double
        Dim Sunrise As Double
        Dim SunSet As Double
        Dim RealSunAlt As Single = -0.78311
        Dim SunData As StarData
        Sunrise = Set_Rise_JD(JD, TP, "Sun", RealSunAlt, "Rising")
        SunSet = Set_Rise_JD(JD, TP, "Sun", RealSunAlt, "Setting")
        ' DeltaT is divided by 86400 before it is added, so it is treated as seconds; SunData
        ' receives the shifted JD when it works out the azimuth.
        SunDataJD = Sunrise + DeltaT(Sunrise) / 86400
        ModAstroFunction.SunData(SunDataJD, TP, SunData)

        Select Case SunMode
            Case Av_Sunrise
                ' Example: a table entry of 90 seconds returns 90 / 3600 / 24 = 0.0010417 days,
                ' which is added to the rise or set JD below.
                Ret = Real_Sunrise_Diff(TP.Seconds_addition_to_Sunrise, SunData.Azimuth)
            Case Av_Sunset
                Ret = Real_sunset_Diff(TP.Seconds_addition_to_Sunset, SunData.Azimuth)
        End Select
        If Ret = 10 ^ -20 Then
            Return 10 ^ 50
        End If
        Select Case SunMode
            Case Av_Sunrise
                Return Sunrise + (Ret)
            Case Else
                Return SunSet + (Ret)
        End Select
    End Function

    '############
    Public Function Real_Sunrise_Diff(ByVal Str As String, ByVal Azimuth As Double) As Double
        Static SecDt As DataTable
        Static OldStr As String
        Dim Sec As Integer
        Dim OldAzimuth As String

        If Str Is Nothing Then Return 0
        If Str.ToString = "" Then Return 0
        If Str <> OldStr Then SecDt = Convert_String_Azimuth_a_Diff_to_Dt(Str)
        ' Rounds to the nearest half degree: 101.3 * 2 = 202.6, CInt gives 203, and / 2 gives
        ' 101.5. CInt rounds halves to even, so 101.25 becomes 101. The result is held as a String
        ' because it is used as a column name, so the source string's keys must be written the
        ' same way, e.g. '101' and '101.5'.
        OldAzimuth = CInt(Azimuth * 2) / 2
        OldStr = Str
        Try
            ' A column name that is not in the table throws, and the Catch returns 0, so azimuths
            ' without an entry get no correction. Val reads the cell as a number, and assigning it
            ' to an Integer rounds away any fraction.
            Sec = Val(SecDt.Rows(0).Item(OldAzimuth))
            Return Sec / 3600 / 24
        Catch ex As Exception
            Return 0
        End Try
    End Function
    '############
    Public Function Real_sunset_Diff(ByVal Str As String, ByVal Azimuth As Double) As Double
        Static SecDt As DataTable = Convert_String_Azimuth_a_Diff_to_Dt(Str)
        Static OldStr As String
        Dim OldAzimuth As String

        If Str Is Nothing Then Return 0
        If Str.ToString = "" Then Return 0
        If Str <> OldStr Then SecDt = Convert_String_Azimuth_a_Diff_to_Dt(Str)
        OldAzimuth = CInt(Azimuth * 2) / 2
        OldStr = Str
        Try
            Return Val(SecDt.Rows(0).Item(OldAzimuth)) / 3600 / 24
        Catch ex As Exception
            Return 0
        End Try
    End Function
    '############
    Public Function Convert_Dt_Azimuth_a_Diff_To_String(ByVal dt As DataTable) As String
        Dim Ret As String = ""
        For i As Int16 = 0 To dt.Columns.Count - 1
            Ret += dt.Columns(i).ColumnName + "=" + dt.Rows(0).Item(i)
            If i < dt.Columns.Count - 1 Then Ret += " "
        Next

        Return Ret
    End Function
    '############
    Public Function Convert_String_Azimuth_a_Diff_to_Dt(ByVal Str As String) As DataTable
        If Str = "" Or Str Is Nothing Then Return Nothing
        Dim StArr() As String = Split(Str, " ")
        Dim Ret As New DataTable
        Ret.Rows.Add()
        Dim Stmp() As String
        For i As Int16 = 0 To StArr.Length - 1
            Stmp = Split(StArr(i), "=")
            Ret.Columns.Add(Stmp(0))
            If Stmp.Length = 2 Then Ret.Rows(0).Item(Stmp(0)) = Stmp(1)
        Next
        Return Ret

    End Function
    '###########################################
    '////////////////////////////////////////////////////////
    Public Sub CalculateZmanim(ByVal JD As Double, ByRef dtZmanim As DataTable, ByVal MasterPlace As PlaceProperties, ByVal dtLocations As DataTable, Optional ByVal Sel_Zman As Short = -1)
        Dim MinDay As Short
        Dim SelDay As Short 'מונה יום כל יום שניצב עליו מתקיים מחזור מלא
        Dim FirstZman As Short
        Dim LastZman As Short
        Dim Day As Short
        Dim ToDay As Short
        Dim Rng As DataRow
        Dim Chag As Byte
        Dim Delta As Double
        Dim TempJD As Double
        Dim TempMin As Double
        Dim ChagDay As Short
        Dim HebDate As Hebrew_Date
        Dim HebDay As String
        Dim i As Short
        Dim ZeroDelta As Short
        Dim MinRow As Short
        'Release
        If Not Password_Is_True Then Exit Sub
        '
        If Sel_Zman = -1 Then
            FirstZman = 0
            LastZman = dtZmanim.Rows.Count - 1
        Else
            FirstZman = Sel_Zman
            LastZman = Sel_Zman
        End If
        '
        ToDay = JdToDay(JD, MasterPlace.nTimeZone + MasterPlace.nSummer)
        '
        ZeroDelta = 0

        ' The arithmetic in this loop treats ToDay as a weekday number on the Zman_ scale, Sunday
        ' = 1 through Shabbat = 7, so JD - ToDay + d is day d of the current week.
        For i = 0 To dtZmanim.Rows.Count - 1

            ' ZeroDelta is this row's day offset from JD. It is reset so that a row without
            ' Special_Day is computed for JD itself, and the duplicate-row check below reuses the
            ' offset of the row just handled.
            ZeroDelta = 0
            '
            Rng = dtZmanim.Rows(i)
            '
            If Rng.Item("ZmanDisplay") = True Then
                If Rng.Item("Earliest") = False Then
                    ChagDay = -1
                    ' Special_Day is read through Val of its text, so an empty or DBNull cell
                    ' counts as Zman_None.
                    Chag = CByte(Val(Rng.Item("Special_Day").ToString))

                    If Chag <> Zman_None Then
                        ' Scans from today up to day 6 of the week for the first date that
                        ' ModHebDate.Chag reports as a festival. Day 7 is not scanned, and ChagDay
                        ' stays -1 when none is found.
                        For Day = ToDay To 6
                            HebDate = JdToHebDate(JD - ToDay + Day, MasterPlace.nTimeZone + MasterPlace.nSummer)
                            HebDay = ModHebDate.Chag(HebDate.Year, HebDate.Month, HebDate.Day, IsChool(MasterPlace))
                            If HebDay = "חג" Then
                                ChagDay = Day
                                Exit For
                            End If
                        Next

                        ' Offsets land inside the current week, so they are negative for days
                        ' already past. Example with ToDay = 3: Special_Day = Erev Shabat gives 6
                        ' - 3 = 3. A festival found on day 5 gives 2 for Chag and 1 for Erev Chag.
                        ' Special_Day = Sunday gives 1 - 3 = -2.
                        Select Case Chag
                            Case Zman_Sunday
                                ZeroDelta = Chag - ToDay
                            Case Zman_Monday
                                ZeroDelta = Chag - ToDay
                            Case Zman_Tuesday
                                ZeroDelta = Chag - ToDay
                            Case Zman_Wednesday
                                ZeroDelta = Chag - ToDay
                            Case Zman_Thursday
                                ZeroDelta = Chag - ToDay
                            Case Zman_Shabat
                                ZeroDelta = 7 - ToDay
                            Case Zman_Erev_Shabat
                                ZeroDelta = 6 - ToDay
                            Case Zman_Chag
                                ZeroDelta = ChagDay - ToDay
                            Case Zman_Erev_Chag
                                ZeroDelta = ChagDay - ToDay - 1
                        End Select
                    End If


                    ' Festival rows in a week without a festival get the -10^-18 marker instead of
                    ' a time; CalculateZmanFun returns the same marker for a day that its weekday
                    ' rule rejects.
                    If (Chag = Zman_Chag Or Chag = Zman_Erev_Chag) And ChagDay = -1 Then
                        UTtimeArr(i) = -10 ^ -18
                    Else
                        CalculateZman(JD + ZeroDelta, CShort(i), dtZmanim, MasterPlace, dtLocations)
                    End If
                Else
                    ' Both start at 10^20 so the first accepted day always becomes the minimum. If
                    ' every day is rejected, MinRow stays 1 and day 1 is computed.
                    TempJD = 10 ^ 20
                    TempMin = 10 ^ 20
                    MinRow = 1
                    For SelDay = 1 To 7
                        TempJD = CalculateZmanFun(JD + (SelDay) - ToDay, CShort(i), dtZmanim, MasterPlace, dtLocations)
                        ' A day that the row's weekday rule rejects gives the -10^-18 marker and is
                        ' skipped, so it cannot win the minimum.
                        If TempJD = -10 ^ -18 Then Continue For
                        ' Subtracting SelDay - 1 days moves each result back onto day 1, so only
                        ' the time of day is compared. Example: day 1 gives 100.30 and day 2 gives
                        ' 101.28; day 2's value becomes 100.28, and day 2 wins.
                        TempJD = TempJD - SelDay + 1
                        If TempJD < TempMin Then
                            TempMin = TempJD
                            MinRow = SelDay
                        End If
                    Next
                    ' The winning day is computed again through CalculateZman so that its value is
                    ' stored in UTtimeArr.
                    ZeroDelta = MinRow - ToDay
                    CalculateZman(JD + ZeroDelta, CShort(i), dtZmanim, MasterPlace, dtLocations)
                End If
                'Check if earliest is enable the it will be doing if a zman is there is the same zman one day before. Now if the zman is earliyest is False there is a chipe and not changing when the zman is the same as last zman.
                If i > 0 Then
                    ' Two consecutive rows with the same ZmanName and Hebrew text form a pair. The
                    ' previous row is computed again with this row's day offset. This row then
                    ' keeps the earlier of the two times when its name contains '-', and the later
                    ' one otherwise. Example: 18:02 before and 18:05 now stays 18:05 without '-',
                    ' and becomes 18:02 with it.
                    If Rng.Item("ZmanName") = dtZmanim.Rows(i - 1).Item("ZmanName") And Rng.Item("Hebrew").ToString = dtZmanim.Rows(i - 1).Item("Hebrew").ToString Then

                        CalculateZman(JD + ZeroDelta, CShort(i - 1), dtZmanim, MasterPlace, dtLocations)
                        If Rng.Item("ZmanName").ToString.Contains("-") Then
                            If UTtimeArr(i) > UTtimeArr(i - 1) Then UTtimeArr(i) = UTtimeArr(i - 1)
                        Else
                            If UTtimeArr(i) < UTtimeArr(i - 1) Then UTtimeArr(i) = UTtimeArr(i - 1)
                        End If
                    End If
                End If


            End If
            Rng = Nothing
        Next

    End Sub
    '/////////////
    Public Function GetDefaultZmanimRow(ByVal Dt As DataTable, ByVal Chool As Boolean) As DataRow
        Dim rw As DataRow = Dt.NewRow
        Try
            With rw
                .Item("ZmanName") = "New Zman"
                .Item("FixedMinutesAddition") = 0
                .Item("RelativeHoursAddition") = 0
                .Item("RelHoursForDay") = 12
                .Item("ViewOption") = "Time/12h Closest minute"
                .Item("ZmanDisplay") = True
                .Item("PlaceHeightCal") = False
                .Item("SpecialLoaction") = False
                .Item("Text") = ""
                .Item("Earliest") = False
                .Item("SubtractMinutesByPlaceDT") = False
                .Item("Hebrew") = ""
                .Item("Details") = ""
                .Item("From_1_to_7") = False
                .Item("Special_Day") = Zman_None
                ' 6 is the same default that AddColumnsToTable and the file loader put into
                ' Today_Is and Tommorow_Is.
                .Item("Today_Is") = CByte(6)
                .Item("Tommorow_Is") = CByte(6)
                Dim bt As BaseTime = DefaultBaseTime(Chool)
                .Item("BaseTime_Properties") = Convert_BaseTime_To_String(bt)
                .Item("StartTime_Properties") = Convert_BaseTime_To_String(bt)
                .Item("EndTime_Properties") = Convert_BaseTime_To_String(bt)
            End With

        Catch ex As Exception
            Dim Dummy = ex
        End Try
        Return rw
    End Function
    '######################
    Public Function CreateNewDtZmanim(ByVal Chool As Boolean) As DataTable
        Dim Ret As New DataTable
        Try
            With Ret
                .TableName = "New Table"
                .Columns.Add("ZmanName", GetType(String))
                .Columns.Add("FixedMinutesAddition", GetType(Single))
                .Columns.Add("RelativeHoursAddition", GetType(Single))
                .Columns.Add("RelHoursForDay", GetType(Short))
                .Columns.Add("ViewOption", GetType(String))
                .Columns.Add("ZmanDisplay", GetType(Boolean))
                .Columns.Add("PlaceHeightCal", GetType(Boolean))
                .Columns.Add("SpecialLoaction", GetType(Boolean))
                .Columns.Add("Today_Is", GetType(Byte))
                .Columns.Add("Tommorow_Is", GetType(Byte))
                .Columns.Add("Details", GetType(String))
                .Columns.Add("From_1_to_7", GetType(Boolean))
                .Columns.Add("Earliest", GetType(Boolean))
                .Columns.Add("Special_Day", GetType(Byte))
                .Columns.Add("Text", GetType(String))
                .Columns.Add("SubtractMinutesByPlaceDT", GetType(Boolean))
                .Columns.Add("Hebrew", GetType(String))
                .Columns.Add("Region", GetType(String))
                .Columns.Add("BaseTime_Properties", GetType(String))
                .Columns.Add("StartTime_Properties", GetType(String))
                .Columns.Add("EndTime_Properties", GetType(String))
                .Rows.Add(GetDefaultZmanimRow(Ret, Chool))
            End With
        Catch ex As Exception
            If ShowMsgBox Then MsgBox(ex.Message)
        End Try
        Return Ret
    End Function
    '##################
    Public Function Convert_BaseTime_To_String(ByVal Av As CSS.BaseTime) As String
        Select Case Av.Type
            Case Av_Midday, Av_RealSunrise, Av_RealSunset, Av_LastMidnight, Av_NextMidnight, Av_Nightfall8٠5º, Av_MeanMidday, Av_System_Time
                Return Av.Type
            Case Av_Yesterday_Sunset, Av_Sunrise, Av_Sunset
                Return Av.Type + "//" + Av.SetOrRiseAltitude.ToString + "/" + Av.ConsiderLocationAlt.ToString
            Case Av_Dawn, Av_Nightfall, Av_FixedMinutes_After_Midnight
                Return Av.Type + "/" + Av.Num.ToString + "//" + Av.ConsiderLocationAlt.ToString
            Case Else
                Return Av.Type + "/" + Av.Num.ToString + "/" + Av.SetOrRiseAltitude.ToString + "/" + Av.ConsiderLocationAlt.ToString
        End Select
    End Function
    '###########################################
    Public Function Convert_BaseTime_To_Hebrew_String(ByVal Av As CSS.BaseTime) As String
        Dim Ret As String = Convert_Eng_Type_To_Heb_Type(Av.Type)
        Select Case Av.Type
            Case Av_Midday, Av_RealSunrise, Av_RealSunset, Av_LastMidnight, Av_NextMidnight, Av_Nightfall8٠5º, Av_MeanMidday, Av_System_Time
                Return Ret
            Case Av_Tokatzinski_Alot, Av_Tokatzinski_Sunrise, Av_Tokatzinski_KS, Av_Tokatzinski_Mincha, Av_Tokatzinski_Sunset, Av_Tokatzinski_Shabat_End
                Return Ret
            Case Av_Yesterday_Sunset, Av_Sunrise, Av_Sunset
                Return Ret + "//" + Av.SetOrRiseAltitude.ToString + "/" + HebTrueOrFalse(Av.ConsiderLocationAlt)
            Case Av_Dawn, Av_Nightfall, Av_FixedMinutes_After_Midnight
                Return Ret + "/" + Av.Num.ToString + "//" + HebTrueOrFalse(Av.ConsiderLocationAlt)
            Case Else
                Return Ret + "/" + Av.Num.ToString + "/" + Av.SetOrRiseAltitude.ToString + "/" + HebTrueOrFalse(Av.ConsiderLocationAlt)
        End Select
    End Function
    '###########################################
    Public Function HebTrueOrFalse(ByVal Bool As Boolean) As String
        If Bool Then
            Return "כן"
        Else
            Return "לא"
        End If
    End Function
    '###########################################
    Public Function Convert_Eng_Type_To_Heb_Type(ByVal EngType As String)
        Dim Ret As Object = ""
        Select Case EngType
            Case Av_Yesterday_Sunset
                Ret = Heb_Yesterday_Sunset

            Case Av_LastMidnight
                Ret = Heb_LastMidnight
            Case Av_Dawn
                Ret = Heb_Dawn
            Case Av_Dawn_Relative_Mintues
                Ret = Heb_Dawn_Relative_Mintues
            Case Av_Dawn_Fixed_Minutes
                Ret = Heb_Dawn_Fixed_Minutes
            Case Av_Dawn_Minutes_as_Degrees
                Ret = Heb_Dawn_Minutes_as_Degrees

            Case Av_Sunrise
                Ret = Heb_Sunrise
            Case Av_System_Time
                Ret = Heb_SystemTime
            Case Av_Tokatzinski_Alot
                Ret = Heb_Tk_Alot
            Case Av_Tokatzinski_Sunrise
                Ret = Heb_Tk_Sunrise
            Case Av_Tokatzinski_KS
                Ret = Heb_Tk_KS
            Case Av_Tokatzinski_Mincha
                Ret = Heb_Tk_Mincha
            Case Av_Tokatzinski_Sunset
                Ret = Heb_Tk_Sunset
            Case Av_Tokatzinski_Shabat_End
                Ret = Heb_Tk_Motz
            Case Av_RealSunrise
                Ret = Heb_RealSunrise
            Case Av_Midday
                Ret = Heb_Midday
            Case Av_MeanMidday
                Ret = Heb_MeanMidday
            Case Av_FixedMinutes_After_Midnight
                Ret = Heb_FixedMinutes_After_Midnight
            Case Av_RealSunset
                Ret = Heb_RealSunset
            Case Av_Sunset
                Ret = Heb_Sunset
            Case Av_Nightfall
                Ret = Heb_Nightfall
            Case Av_Nightfall8٠5º
                Ret = Heb_Nightfall8٠5º

            Case Av_Nightfall_Relative_Minutes
                Ret = Heb_Nightfall_Relative_Minutes


            Case Av_Nightfall_Fixed_Minutes
                Ret = Heb_Nightfall_Fixed_Minutes

            Case Av_Nightfall_Minutes_as_Degrees
                Ret = Heb_Nightfall_Minutes_as_Degrees
            Case Av_NextMidnight
                Ret = Heb_NextMidnight
            Case Else

        End Select

        Return Ret
    End Function
    ''' <summary>
    ''' The base time used for new rows and as the starting point for parsing: midday, Num 0,
    ''' altitude -0.833 and no height correction.
    ''' </summary>
    Public Function DefaultBaseTime(ByVal Chool As Boolean) As CSS.BaseTime
        Return New CSS.BaseTime() With {.Type = Av_Midday, .ConsiderLocationAlt = False, .Num = 0, .SetOrRiseAltitude = -0.833}
    End Function
    '###########################################
    Public Function Convert_Eng_BaseTime_String_To_Hebrew(ByVal Str As String, ByVal MyInterfaceLanguage As Byte) As String
        If MyInterfaceLanguage = 0 Then Return Str
        Dim Av As CSS.BaseTime = Convert_String_To_BaseTime(Str)
        Return Convert_BaseTime_To_Hebrew_String(Av)
    End Function
    '###########################################

    '###########################################
    Public Function Convert_String_To_BaseTime(ByVal Str As String) As CSS.BaseTime
        Dim Ret As CSS.BaseTime = DefaultBaseTime(False)
        Try
            ' An empty string returns the plain default, so its Type is Midday.
            If Str = "" Then Return DefaultBaseTime(False)
            '
            Dim StrArr() As String = Split(Str, "/")
            '
            Ret.Type = StrArr(0)
            '
            Select Case Ret.Type
                Case Av_Midday, Av_RealSunrise, Av_RealSunset, Av_LastMidnight, Av_NextMidnight, Av_Nightfall8٠5º, Av_MeanMidday, Av_System_Time
                    Return Ret
                Case Av_Yesterday_Sunset, Av_Sunrise, Av_Sunset
                    Ret.SetOrRiseAltitude = Val(StrArr(2))
                    Ret.ConsiderLocationAlt = StrArr(3)
                Case Av_Dawn, Av_Nightfall
                    Ret.Num = Val(StrArr(1))
                    Ret.ConsiderLocationAlt = StrArr(3)

                ' Only Num is read for this type; the height flag keeps its default False.
                Case Av_FixedMinutes_After_Midnight
                    Ret.Num = Val(StrArr(1))

                ' Any other type string, known or unknown, is read as all four fields.
                Case Else
                    Ret.Num = Val(StrArr(1))
                    Ret.SetOrRiseAltitude = Val(StrArr(2))
                    Ret.ConsiderLocationAlt = StrArr(3)

            End Select

        Catch ex As Exception
            Dim Dummy = ex
        End Try
        Return Ret
    End Function
    '###########################################
    '###########################################
    Public Function TempSunrise() As CSS.BaseTime
        Dim Ret As CSS.BaseTime
        Ret.SetOrRiseAltitude = -0.833
        Ret.Type = Av_Sunrise
        Ret.ConsiderLocationAlt = False
        Return Ret
    End Function
    Public Function TempSunset() As CSS.BaseTime
        Dim Ret As CSS.BaseTime
        Ret.SetOrRiseAltitude = -0.833
        Ret.Type = Av_Sunset
        Ret.ConsiderLocationAlt = False
        Return Ret
    End Function
    '###########################################
    Public Function Temp8_5() As CSS.BaseTime
        Dim Ret As CSS.BaseTime
        Ret.SetOrRiseAltitude = -0.833
        Ret.Type = Av_Nightfall8٠5º
        Ret.ConsiderLocationAlt = False
        Return Ret
    End Function
    '###########################################
    Public Function CalcBaseTime(ByVal JD As Double, ByVal Av As BaseTime, ByVal TP As PlaceProperties, Optional ByVal Special_altitude_Sunrise_Sunset As Boolean = False) As Double
        'Return The JD of the time of this sunrise or sunset.
        '##############################
        ' Slashes in the format of hebrewBaseTimes are:
        ' Num1/Num2/NumMinDiff/ConsiderLocationAlt
        '##############################
        'Release
        If Not Password_Is_True Then Return JD
        Dim Month As Short
        Dim Day As Short
        Dim Year As Short
        Dim Hour As Single
        ' Replaces the altitude with the one in row N of dtRef, where N is the day of the year
        ' counted from 0. In leap years, indexes above 58 move down one, so Feb 28 and Feb 29
        ' share row 58 and the table needs 365 rows. Example: Mar 1 of a leap year is 60 days
        ' after Jan 1 and reads row 59, the same row as Mar 1 of a common year.
        If Special_altitude_Sunrise_Sunset Then
            NJDTLD(JD, TP.nTimeZone, TP.nSummer, Year, Month, Day, Hour)
            Dim FirstDay As Double
            ' Jan 1 is converted with the same Hour, so the difference below is a whole number of
            ' days.
            LDTNJD(FirstDay, TP.nTimeZone, TP.nSummer, Year, 1, 1, Hour)
            Dim NJDate As Int32 = JD - FirstDay
            If IsLeapCivil(Year) And NJDate > 58 Then NJDate -= 1
            Av.SetOrRiseAltitude = -Val(dtRef.Rows(NJDate).Item(1))
        End If
        Dim Delta As Single = 0
        Dim HeightForCal As Single = TP.iHeight
        Dim Def_SunALt As Single
        Dim mDeg As Double
        Dim mRad As Double
        Dim SunriseJD As Double
        Dim SetJD As Double

        Dim MeanMidDay As Double

        '############
        'Diff type of baseTimes
        Select Case Av.Type
            Case Av_Tokatzinski_Alot, Av_Tokatzinski_Sunrise, Av_Tokatzinski_KS, Av_Tokatzinski_Mincha, Av_Tokatzinski_Sunset, Av_Tokatzinski_Shabat_End
                Dim tkStr As String
                ' The local date uses TP's summer offset, but midnight is rebuilt with a summer
                ' offset of 0, so the table times are added to standard-time midnight.
                NJDTLD(JD, TP.nTimeZone, TP.nSummer, Year, Month, Day, Hour)
                Dim JDmidNight As Double = 0
                LDTNJD(JDmidNight, TP.nTimeZone, 0, Year, Month, Day, 0)

                '########################
                Select Case Av.Type
                    Case Av_Tokatzinski_Alot
                        tkStr = Tokatzinski(Month, Day, False, "Tak_Alot")
                        Return JDmidNight + (TimeString_To_Hour(tkStr) / 24)
                    Case Av_Tokatzinski_Sunrise
                        tkStr = Tokatzinski(Month, Day, False, "tak_Sunrise")
                        Return JDmidNight + (TimeString_To_Hour(tkStr) / 24)
                    Case Av_Tokatzinski_KS
                        tkStr = Tokatzinski(Month, Day, False, "tak_Sof_KS")
                        Return JDmidNight + (TimeString_To_Hour(tkStr) / 24)
                    Case Av_Tokatzinski_Mincha
                        tkStr = Tokatzinski(Month, Day, False, "tak_Mg")
                        Return JDmidNight + (TimeString_To_Hour(tkStr) / 24)
                    Case Av_Tokatzinski_Sunset
                        tkStr = Tokatzinski(Month, Day, False, "tak_Sunset")
                        ' The extra 0.5 adds twelve hours, so for sunset and end of Shabbat the
                        ' table time is read as a clock time after noon.
                        Return JDmidNight + (TimeString_To_Hour(tkStr) / 24) + 0.5
                    Case Av_Tokatzinski_Shabat_End
                        tkStr = Tokatzinski(Month, Day, False, "tak_Motzae")
                        Return JDmidNight + (TimeString_To_Hour(tkStr) / 24) + 0.5
                End Select
            Case Av_System_Time
                Return JD
            Case Av_Sunset, Av_Sunrise
                Def_SunALt = Av.SetOrRiseAltitude
                ' Height correction: Delta = Sign(h) * 0.0353 * Sqrt(|h|), subtracted from the
                ' altitude. Example: h = 100 gives 0.353, so -0.833 becomes -1.186; a negative
                ' height raises the altitude instead. CalculateZmanFun zeroes iHeight when the
                ' place does not consider height, and then Delta is 0.
                If Av.ConsiderLocationAlt Then
                    Delta = Sign(HeightForCal) * 0.0353 * Sqrt(Sign(HeightForCal) * HeightForCal)
                    Def_SunALt -= Delta
                End If
                SunriseJD = Set_Rise_JD(JD, TP, "Sun", Def_SunALt, "Rising")
                SetJD = Set_Rise_JD(JD, TP, "Sun", Def_SunALt, "Setting")
                If Av.Type = Av_Sunset Then Return SetJD
                Return SunriseJD
            Case Av_LastMidnight, Av_NextMidnight
                Dim Todangit As Double
                Dim NextMidnight As Double
                ' Both midnights come from today's transit T0 and tomorrow's transit T1. The
                ' amount by which T1 - T0 exceeds one day is halved and added outward from T0 ±
                ' 0.5. Example: T0 = 100.500 and T1 = 101.502 give an excess of 0.002, so next
                ' midnight is 101.001 and last midnight is 99.999.
                Todangit = Transit_JD(JD, TP, "Sun", False)
                NextMidnight = Transit_JD(JD + 1, TP, "Sun", False)

                If Av.Type = Av_LastMidnight Then mRad = Todangit - 0.5 - ((NextMidnight - Todangit - 1) / 2)

                If Av.Type = Av_NextMidnight Then mRad = Todangit + 0.5 + ((NextMidnight - Todangit - 1) / 2)
                Return mRad
            Case Av_FixedMinutes_After_Midnight
                'Actually it is available only when Summer time set to OFF
                NJDTLD(JD, TP.nTimeZone, TP.nSummer, Year, Month, Day, Hour)
                Dim x As Single
                ' Num is minutes after local midnight; Num = 30 gives x = 0.5 hours.
                x = Av.Num / 60
                Dim ret As Double
                LDTNJD(ret, TP.nTimeZone, TP.nSummer, Year, Month, Day, x)
                ' When SelDllClock is 2, AutoSummerTime gives the offset at that moment; any other
                ' value is used directly as the summer offset in hours. That offset is then
                ' subtracted from the result.
                If SelDllClock = 2 Then
                    TP.nSummer = AutoSummerTime(ret, TP)
                Else
                    TP.nSummer = SelDllClock
                End If
                Return ret - TP.nSummer / 24
            Case Av_Midday
                Dim ret As Double
                ret = Transit_JD(JD, TP, "Sun", False)
                Return ret

            Case Av_RealSunrise
                ' Real sunrise and sunset ignore Av's altitude and height flag;
                ' Real_Sunrise_or_sunset uses its own fixed altitude plus the place's azimuth
                ' corrections.
                Return Real_Sunrise_or_sunset(TP, JD, Av_Sunrise)
            Case Av_RealSunset
                Return Real_Sunrise_or_sunset(TP, JD, Av_Sunset)
            Case Av_Nightfall8٠5º
                ' The altitude is fixed for this type; of the row's settings, only the height flag
                ' is used.
                Def_SunALt = -8.5
                If Av.ConsiderLocationAlt Then
                    Delta = Sign(HeightForCal) * 0.0353 * Sqrt(Sign(HeightForCal) * HeightForCal)
                    Def_SunALt -= Delta
                End If
                SetJD = Set_Rise_JD(JD, TP, "Sun", Def_SunALt, "Setting")
                Return SetJD
            Case Av_Dawn
                ' For Dawn and Nightfall, Num itself is the altitude passed to Set_Rise_JD, so it
                ' must be given with its sign.
                Def_SunALt = Av.Num
                If Av.ConsiderLocationAlt Then
                    Delta = Sign(HeightForCal) * 0.0353 * Sqrt(Sign(HeightForCal) * HeightForCal)
                    Def_SunALt -= Delta
                End If
                SunriseJD = Set_Rise_JD(JD, TP, "Sun", Def_SunALt, "Rising")
                Return SunriseJD
            Case Av_Nightfall
                Def_SunALt = Av.Num
                If Av.ConsiderLocationAlt Then
                    Delta = Sign(HeightForCal) * 0.0353 * Sqrt(Sign(HeightForCal) * HeightForCal)
                    Def_SunALt -= Delta
                End If
                SetJD = Set_Rise_JD(JD, TP, "Sun", Def_SunALt, "Setting")
                Return SetJD
            Case Av_MeanMidday
                ' Builds 12:00 of the UT date, with both zone offsets at zero, and shifts it by
                ' longitude / 15 hours. Example: longitude 35 adds 35 / 15 = 2.333 hours, or
                ' 0.0972 days.
                NJDTLD(JD, 0, 0, Year, Month, Day, Hour)
                LDTNJD(MeanMidDay, 0, 0, Year, Month, Day, 12)
                Return MeanMidDay + (TP.nLongitude / 15 / 24)
            Case Av_Dawn_Relative_Mintues
                Dim BaseSunrise As CSS.BaseTime
                Dim BaseSunset As CSS.BaseTime
                Dim SunSet As Double
                Dim Sunrise As Double
                BaseSunrise = New CSS.BaseTime
                BaseSunset = New CSS.BaseTime
                ' Sunrise and sunset use the row's altitude and height flag; only Type is swapped.
                ' A temporal hour is a twelfth of the sunrise-to-sunset span, and Num is counted
                ' in minutes of such hours. Example: a 14-hour day has 70-minute hours, so Num =
                ' 72 places dawn 72 / 60 * 70 = 84 minutes before sunrise.
                BaseSunrise = Av
                BaseSunset = Av
                BaseSunrise.Type = Av_Sunrise
                BaseSunset.Type = Av_Sunset
                Sunrise = CalcBaseTime(JD, BaseSunrise, TP)
                SunSet = CalcBaseTime(JD, BaseSunset, TP)
                Return (Sunrise - (((SunSet - Sunrise) / 12) * Av.Num / 60))
            Case Av_Nightfall_Relative_Minutes
                Dim BaseSunrise As BaseTime
                Dim BaseSunset As BaseTime
                Dim SunSet As Double
                Dim Sunrise As Double
                BaseSunrise = New CSS.BaseTime
                BaseSunset = New CSS.BaseTime

                BaseSunrise = Av
                BaseSunset = Av
                BaseSunrise.Type = Av_Sunrise
                BaseSunset.Type = Av_Sunset
                Sunrise = CalcBaseTime(JD, BaseSunrise, TP)
                SunSet = CalcBaseTime(JD, BaseSunset, TP)
                ' Mirror of the dawn case: the same number of relative minutes after sunset.
                Return (SunSet + (((SunSet - Sunrise) / 12) * Av.Num / 60))
            Case Av_Yesterday_Sunset
                Dim Tp_Sun_Set As CSS.BaseTime
                Tp_Sun_Set = Av
                Tp_Sun_Set.Type = Av_Sunset
                Dim HName As String
                HName = TP.HebName
                ' Yesterday's sunset is the ordinary sunset type computed for JD - 1.
                Return CalcBaseTime((JD - 1), Tp_Sun_Set, TP)

            Case Av_Dawn_Fixed_Minutes
                Dim BaseSunset As CSS.BaseTime
                Dim SunSet As Double
                BaseSunset = Av
                BaseSunset.Type = Av_Sunrise
                SunSet = CalcBaseTime(JD, BaseSunset, TP)
                ' Num is plain minutes converted to days: 72 gives 72 / 60 / 24 = 0.05 days before
                ' sunrise. In this case the local variable named SunSet holds the sunrise.
                Return (SunSet - (Av.Num / 60) / 24)
            Case Av_Nightfall_Fixed_Minutes
                Dim BaseSunset As CSS.BaseTime
                Dim SunSet As Double
                BaseSunset = Av
                BaseSunset.Type = Av_Sunset
                SunSet = CalcBaseTime(JD, BaseSunset, TP)
                ' Num minutes after sunset, with the same conversion to days.
                Return (SunSet + (Av.Num / 60) / 24)
            Case Av_Dawn_Minutes_as_Degrees, Av_Nightfall_Minutes_as_Degrees
                Dim BaseSunsrise As BaseTime
                BaseSunsrise = Av
                Dim Min As Single = Av.Num
                Dim a As Single = Av.SetOrRiseAltitude
                Dim Sunrise As Double
                Dim SunSet As Double
                If Av.ConsiderLocationAlt Then
                    Delta = Sign(TP.iHeight) * 0.0353 * Sqrt(Sign(TP.iHeight) * TP.iHeight)
                    a -= Delta
                End If


                ' MinuteToDeg turns the Num minutes, counted from altitude a, into an altitude
                ' that then drives an ordinary rise or set search. The height correction is
                ' applied to a before the conversion.
                Def_SunALt = MinuteToDeg(Min, a, 32)
                SunriseJD = Set_Rise_JD(JD, TP, "Sun", Def_SunALt, "Rising")
                SetJD = Set_Rise_JD(JD, TP, "Sun", Def_SunALt, "Setting")
                If Av.Type = Av_Dawn_Minutes_as_Degrees Then

                    Return SunriseJD
                Else
                    Return SetJD
                End If



        End Select
        ' Reached only when no case returned a value, which means the type string matched none of
        ' them.
        MsgBox("CalcBaseTime")
        Return 0
    End Function
    '/////////////////
    Public Function LocationByID(ByVal ID As Short) As PlaceProperties
        Static dtWorld As DataView
        Dim ix As Short
        If dtWorld Is Nothing Then
            Dim dt As DataTable = ConvertTextToDataTable(My.Resources.res_Fixed_Texts_Dll.WorldPlc)
            dtWorld = dt.DefaultView
            dtWorld.Sort = "ID"
        End If
        ix = dtWorld.Find(ID)
        If ix = -1 Then
            Return PlaceDataByNumber(0)
        Else
            Return New PlaceProperties() With {.EngName = dtWorld.Item(ix).Item("English").ToString, .HebName = dtWorld.Item(ix).Item("Hebrew").ToString, .iHeight = CInt(Val(dtWorld.Item(ix).Item("PlaceHeight"))), .Seconds_addition_to_Sunrise = dtWorld.Item(ix).Item("Seconds_addition_to_Sunrise").ToString, .Seconds_addition_to_Sunset = dtWorld.Item(ix).Item("Seconds_addition_to_Sunset").ToString, .ConsiderHeightOnSunset = CBool(dtWorld.Item(ix).Item("Consider_Height_On_Sunset")), .Candle_Light_Time = CInt(dtWorld.Item(ix).Item("Candle_Light_Time")), .nLatitude = Val(dtWorld.Item(ix).Item("Latitude")), .nLongitude = Val(dtWorld.Item(ix).Item("Longitude")), .nTimeZone = Val(dtWorld.Item(ix).Item("TimeZone")), .sRegion = dtWorld.Item(ix).Item("Region")}
        End If
    End Function
    ''' <summary>
    ''' Finds a location row in dtLocations by trimmed name and exact region and copies it into a
    ''' PlaceProperties. The Hebrew column is compared unless SelectByEnglishName is set, and the
    ''' first match is returned. When NewPlace is set, the function returns PlaceDataByNumber(-1)
    ''' without searching.
    ''' </summary>
    Public Function NameToLocationProperties(ByVal Location_Name_Str As String, ByVal oRegion As String, ByVal NewPlace As Boolean, ByVal dtLocations As DataTable, Optional ByVal SelectByEnglishName As Boolean = False) As PlaceProperties
        Dim NewPlce As PlaceProperties
        NewPlce = PlaceDataByNumber(0)
        Dim One As Boolean = True

        If Not NewPlace Then
            Dim Found As Boolean
            Dim Row As DataRow
            Dim LocationNameOpt As String
            Dim LocationNameOptHeb As String
            Dim Region As String
            Dim i As Short

            For i = 0 To dtLocations.Rows.Count - 1
                Row = dtLocations.Rows(i)
                LocationNameOptHeb = Row.Item("Hebrew")
                LocationNameOpt = Row.Item("English")
                Region = Row.Item("Region")

                If Not SelectByEnglishName Then
                    Found = Trim(Location_Name_Str) = Trim(LocationNameOptHeb) And oRegion = Region
                Else
                    If SelectByEnglishName = One Then
                        Found = Trim(Location_Name_Str) = Trim(LocationNameOpt) And oRegion = Region
                    End If
                End If
                If Found Then
                    NewPlce.EngName = Row.Item("English").ToString
                    NewPlce.HebName = Row.Item("Hebrew").ToString
                    NewPlce.iHeight = CInt(Val(Row.Item("PlaceHeight")))
                    NewPlce.Seconds_addition_to_Sunrise = Row.Item("Seconds_addition_to_Sunrise").ToString
                    NewPlce.Seconds_addition_to_Sunset = Row.Item("Seconds_addition_to_Sunset").ToString
                    NewPlce.ConsiderHeightOnSunset = CBool(Row.Item("Consider_Height_On_Sunset"))
                    NewPlce.Candle_Light_Time = Val(Row.Item("Candle_Light_Time").ToString)
                    NewPlce.nLatitude = Val(Row.Item("Latitude"))
                    NewPlce.nLongitude = Val(Row.Item("Longitude"))
                    NewPlce.nTimeZone = Val(Row.Item("TimeZone"))
                    NewPlce.sRegion = Row.Item("Region")
                    Return NewPlce
                End If
            Next
            ' The loop ends without returning only when nothing matched, leaving i equal to
            ' Rows.Count, so this branch runs in that case, including for an empty table. It shows
            ' a message when ShowMsgBox is set and returns PlaceDataByNumber(0).
            If i = dtLocations.Rows.Count Then
                If ShowMsgBox Then MsgBox(Location_Name_Str & "  No location match. the select place is Jerusalem")
                NewPlce = PlaceDataByNumber(0)
                Return NewPlce
            End If
        Else
            Return PlaceDataByNumber(-1)
        End If
        Return NewPlce
    End Function
    '######################################
    Public Sub AddColumnsToTable(ByRef dtZmanim As DataTable)
        AddColumnToTable(dtZmanim, "Hebrew", GetType(String), "")
        AddColumnToTable(dtZmanim, "Text", GetType(String), "")
        AddColumnToTable(dtZmanim, "Region", GetType(String), "")
        AddColumnToTable(dtZmanim, "Today_Is", GetType(Byte), CByte(6))
        AddColumnToTable(dtZmanim, "Tommorow_Is", GetType(Byte), CByte(6))
        AddColumnToTable(dtZmanim, "Details", GetType(String), "")
        AddColumnToTable(dtZmanim, "From_1_to_7", GetType(Boolean), False)
        AddColumnToTable(dtZmanim, "Earliest", GetType(Boolean), False)
        AddColumnToTable(dtZmanim, "Special_Day", GetType(Byte), Zman_None)
        AddColumnToTable(dtZmanim, "PlaceHeightCal", GetType(Boolean), False)
        AddColumnToTable(dtZmanim, "SubtractMinutesByPlaceDT", GetType(Boolean), False)
    End Sub


    ''' <summary>
    ''' In Input mode, loads Filename into dt, upgrades its columns and blank values, and at once
    ''' writes the upgraded table back to the same file. In Output mode, writes dt, calling
    ''' AcceptChanges first when ZmanimTableChangedDll is set. Both modes clear that flag on
    ''' success. A missing input file shows a message and returns False.
    ''' </summary>
    Public Function ZmanimTable_Save_Or_Open(ByVal Filename As String, ByVal OpenMode As OpenMode, ByRef dt As DataTable, Optional ByVal Check_Preserved_Name As Boolean = True) As Boolean

        Select Case OpenMode
            Case OpenMode.Input
                If Not FileExist(Filename) Then
                    MsgBox("file not found. " & Filename)
                    Return False
                End If
                Try
                    ' An existing table is cleared of its rows and reused rather than replaced.
                    If Not dt Is Nothing Then
                        dt.Clear()
                    Else
                        dt = New DataTable
                    End If
                    OpenSimpleDataTable(Filename, dt)
                    '###################
                    'sHebName->Hebrew, sRegion->Region
                    Try
                        ' Old column names are renamed to the ones the rest of the module reads.
                        ' If both the old and the new name exist, the rename throws, the Catch
                        ' ignores it, and the Remove calls below drop the old column.
                        If dt.Columns.Contains("sRegion") Then
                            dt.Columns("sRegion").ColumnName = "Region"
                            dt.AcceptChanges()
                        End If
                        If dt.Columns.Contains("sHebName") Then
                            dt.Columns("sHebName").ColumnName = "Hebrew"
                            dt.AcceptChanges()
                        End If

                    Catch ex As Exception
                        Dim Dummy = ex
                    End Try
                    '###################
                    AddColumnsToTable(dt)
                    ' These location and computed-time columns are not kept in a zmanim table;
                    ' each Remove does nothing when the column is absent.
                    Remove_Column_From_Table(dt, "CandleLightCal")
                    Remove_Column_From_Table(dt, "iCandleLight")
                    Remove_Column_From_Table(dt, "iHeight")
                    Remove_Column_From_Table(dt, "nLatitude")
                    Remove_Column_From_Table(dt, "nLongitude")
                    Remove_Column_From_Table(dt, "nSummer")
                    Remove_Column_From_Table(dt, "nTimeZone")
                    Remove_Column_From_Table(dt, "Seconds_addition_to_Sunrise")
                    Remove_Column_From_Table(dt, "Seconds_addition_to_Sunset")
                    Remove_Column_From_Table(dt, "sName")
                    Remove_Column_From_Table(dt, "UTtime")

                    Remove_Column_From_Table(dt, "sRegion")
                    Remove_Column_From_Table(dt, "sHebName")

                    Dim rw As DataRow
                    For j As Int16 = 0 To dt.Rows.Count - 1
                        rw = dt.Rows(j)
                        With rw
                            ' Fills empty cells. Val of an empty or DBNull cell's text is 0, so
                            ' the number 0 is written back. RelHoursForDay may be left at 0 here;
                            ' CalculateZmanFun replaces 0 with 1 before dividing.
                            If .Item("ZmanName").ToString = "" Then .Item("ZmanName") = ""
                            If Val(.Item("FixedMinutesAddition").ToString) = 0 Then .Item("FixedMinutesAddition") = 0
                            If Val(.Item("RelativeHoursAddition").ToString) = 0 Then .Item("RelativeHoursAddition") = 0
                            If Val(.Item("RelHoursForDay").ToString) = 0 Then .Item("RelHoursForDay") = 0
                            If .Item("ViewOption").ToString = "" Then .Item("ViewOption") = ""
                            If .Item("Today_Is").ToString = "" Then .Item("Today_Is") = CByte(6)
                            If .Item("Tommorow_Is").ToString = "" Then .Item("Tommorow_Is") = CByte(6)
                        End With
                        rw = Nothing
                    Next

                    ' Saving right after loading rewrites the file in the upgraded layout.
                    SaveSimpleDataTable(Filename, dt)
                    ZmanimTableChangedDll = False
                Catch ex As Exception
                    If ShowMsgBox Then MsgBox("ZmanimTable_Save_Or_Open" & vbCrLf & ex.Message)
                End Try
            Case OpenMode.Output
                Try
                    If ZmanimTableChangedDll Then
                        dt.AcceptChanges()
                    End If

                    SaveSimpleDataTable(Filename, dt)
                    ZmanimTableChangedDll = False
                    Return True
                Catch ex As Exception
                    If ShowMsgBox Then MsgBox("ZmanimTable_Save_Or_Open" & vbCrLf & ex.Message)
                    Return False
                End Try
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Builds a zmanim table from text. Only Hebrew and Region are added and the location columns
    ''' removed; unlike the file loader, this does not add the other newer columns or drop UTtime.
    ''' </summary>
    Public Function Zmanim_Table_From_String(ByVal Str As String) As DataTable
        Dim Ret As New DataTable
        Ret = ConvertTextToDataTable(Str)
        AddColumnToTable(Ret, "Hebrew", GetType(String), "")
        AddColumnToTable(Ret, "Region", GetType(String), "")
        '
        Remove_Column_From_Table(Ret, "CandleLightCal")
        Remove_Column_From_Table(Ret, "iCandleLight")
        Remove_Column_From_Table(Ret, "iHeight")
        Remove_Column_From_Table(Ret, "nLatitude")
        Remove_Column_From_Table(Ret, "nLongitude")
        Remove_Column_From_Table(Ret, "nSummer")
        Remove_Column_From_Table(Ret, "nTimeZone")
        Remove_Column_From_Table(Ret, "Seconds_addition_to_Sunrise")
        Remove_Column_From_Table(Ret, "Seconds_addition_to_Sunset")
        Remove_Column_From_Table(Ret, "sName")

        Return Ret
    End Function
    ''' <summary>
    ''' Removes the named column only when a column with that exact name exists, so absent names do
    ''' nothing.
    ''' </summary>
    Public Sub Remove_Column_From_Table(ByRef Dt As DataTable, ByVal ColumnName As String)
        Dim find As Boolean = False
        For i As Int16 = 0 To Dt.Columns.Count - 1
            If ColumnName = Dt.Columns.Item(i).ColumnName Then
                find = True
                Exit For
            End If
        Next
        If find Then Dt.Columns.Remove(ColumnName)
    End Sub
    '/////////////////////
    Public Sub CalculateZman(ByVal JD As Double, ByVal SelectTolNum As Short, ByRef dtZmanim As DataTable, ByVal MasterPlace As PlaceProperties, ByVal dtLocations As DataTable)
        UTtimeArr(SelectTolNum) = CalculateZmanFun(JD, SelectTolNum, dtZmanim, MasterPlace, dtLocations)
    End Sub
    ''' <summary>
    ''' Computes one row's JD for the day of JD: the base time, plus fixed or candle-lighting
    ''' minutes, plus RelativeHoursAddition shares of the start-to-end span divided into
    ''' RelHoursForDay parts. A day that the row's Today_Is/Tommorow_Is rule rejects returns the
    ''' -10^-18 marker unless AllwaysShow is set.
    ''' </summary>
    Public Function CalculateZmanFun(ByVal JD As Double, ByVal SelectTolNum As Short, ByVal dtZmanim As DataTable, ByVal MasterPlace As PlaceProperties, ByVal dtLocations As DataTable, Optional ByVal AllwaysShow As Boolean = False) As Double
        Dim Delta As Single
        Dim Rng As DataRow
        Rng = dtZmanim.Rows(SelectTolNum)
        '### If spesial latitude
        Dim tmpSpecialLoaction As String
        Dim tmpPlace As PlaceProperties
        With dtZmanim.Rows(SelectTolNum)
            tmpSpecialLoaction = .Item("SpecialLoaction").ToString

            ' SpecialLoaction is compared as text, where a Boolean True formats as 'True'; the
            ' row's Hebrew name and Region then select a location from dtLocations.
            If tmpSpecialLoaction = "True" Then
                tmpPlace = NameToLocationProperties(.Item("Hebrew").ToString, .Item("Region").ToString, False, dtLocations)
            Else
                tmpPlace = MasterPlace
            End If
            ' Zeroing the height here makes every height correction in CalcBaseTime zero for
            ' places that do not consider height.
            If Not tmpPlace.ConsiderHeightOnSunset Then tmpPlace.iHeight = 0
            If Not AllwaysShow Then
                ' The civil date uses the chosen place's offsets, while the last argument uses the
                ' master place's.
                If CheckTodayTomorrow(CByte(.Item("Today_Is")), CByte(.Item("Tommorow_Is")), JdToCivilDate(JD, tmpPlace.nSummer + tmpPlace.nTimeZone), IsChool(tmpPlace), MasterPlace.nTimeZone + MasterPlace.nSummer) = False Then
                    Return -10 ^ -18
                End If
            End If

        End With

        '##################################
        Dim BaseTime As CSS.BaseTime
        Dim EndTime As CSS.BaseTime
        Dim StartTime As CSS.BaseTime
        BaseTime = Convert_String_To_BaseTime(Rng.Item("BaseTime_Properties").ToString)
        EndTime = Convert_String_To_BaseTime(Rng.Item("EndTime_Properties").ToString)
        StartTime = Convert_String_To_BaseTime(Rng.Item("StartTime_Properties").ToString)
        Dim hsd As String
        hsd = BaseTime.Type
        BaseTime.JD = CalcBaseTime(JD, BaseTime, tmpPlace)
        ' A base time equal to 10^89 is returned as it is, without offsets.
        If BaseTime.JD = 10 ^ 89 Then Return 10 ^ 89
        ' Start and end are computed only when a relative addition exists; otherwise their JD is
        ' not used.
        If Rng.Item("RelativeHoursAddition") <> 0 Then
            EndTime.JD = CalcBaseTime(JD, EndTime, tmpPlace)
            StartTime.JD = CalcBaseTime(JD, StartTime, tmpPlace)
        End If
        ''######################################
        If Rng.Item("SubtractMinutesByPlaceDT") = True Then Delta = -tmpPlace.Candle_Light_Time Else Delta = Rng.Item("FixedMinutesAddition")
        ' With SubtractMinutesByPlaceDT set, Delta is minus the place's Candle_Light_Time;
        ' otherwise it is the row's FixedMinutesAddition. A RelHoursForDay of 0 is written back
        ' into the table as 1, so the division below never uses 0.
        If Rng.Item("RelHoursForDay") = 0 Then Rng.Item("RelHoursForDay") = 1
        ' Delta is in minutes, 1440 per day. Example with a sunrise base: Delta 20 adds 0.013889
        ' days. RelativeHoursAddition 3 with a 12-hour (0.5 day) start-to-end span and
        ' RelHoursForDay 12 adds 3 * 0.5 / 12 = 0.125 days, which is three hours.
        CalculateZmanFun = BaseTime.JD + (Delta / 1440)
        If Rng.Item("RelativeHoursAddition") <> 0 Then CalculateZmanFun += (Rng.Item("RelativeHoursAddition") * (EndTime.JD - StartTime.JD)) / Rng.Item("RelHoursForDay")
        Rng = Nothing

        '###### End spesial latitude


    End Function
End Module
