Imports Zmanim_Info_2013.CSS

Public Module modToday_Tommorow

    ' Whether a zman row shows on the local date D: the day must fit the row's Today_Is code and
    ' the next day its Tommorow_Is code. The codes are the positions in FrmEditZmanimTable's lists:
    ' 0 weekday, 1 Chol HaMoed, 2 weekday or Chol HaMoed (no fast), 3 Shabbat, 4 Yom Tov,
    ' 5 Shabbat or Yom Tov, 6 every day, 7 fast, 8 fast, weekday or Chol HaMoed,
    ' 9 candle-lighting day, 10 Erev Pesach.
    Public Function CheckTodayTomorrow(ByVal Today_Is As Byte, ByVal Tommorow_Is As Byte, ByVal D As Civil_Date, ByVal Chool As Boolean, ByVal TimeZone As Single) As Boolean
        Return DayFits(Today_Is, D, Chool, TimeZone) And DayFits(Tommorow_Is, AddDaysToCivilDate(D, 1), Chool, TimeZone)
    End Function

    Private Function DayFits(ByVal Code As Byte, ByVal D As Civil_Date, ByVal Chool As Boolean, ByVal TimeZone As Single) As Boolean
        Dim H As Hebrew_Date = CivilDateToHebrew_Date(D, TimeZone)
        Dim Shabat As Boolean = CivilDateToDay(D, TimeZone) = 7
        Dim YomTov As Boolean = IsYomTovDay(H.Year, H.Month, H.Day, Chool)
        Dim Moed As Boolean = Not Shabat And IsCholHamoedDay(H.Year, H.Month, H.Day, Chool)
        Dim Fast As Boolean = FastName(H.Year, H.Month, H.Day) <> ""
        Dim Chol As Boolean = Not (Shabat Or YomTov Or Moed Or Fast)
        Select Case Code
            Case 0 : Return Chol
            Case 1 : Return Moed
            Case 2 : Return Chol Or Moed
            Case 3 : Return Shabat
            Case 4 : Return YomTov
            Case 5 : Return Shabat Or YomTov
            Case 7 : Return Fast
            Case 8 : Return Chol Or Moed Or Fast
            Case 9
                ' Candles are lit before sunset on the eve of Shabbat, and on the eve of a Yom Tov
                ' that does not follow Shabbat or another Yom Tov day.
                Dim N As Civil_Date = AddDaysToCivilDate(D, 1)
                Dim NH As Hebrew_Date = CivilDateToHebrew_Date(N, TimeZone)
                If Shabat Then Return False
                Return CivilDateToDay(N, TimeZone) = 7 Or (Not YomTov And IsYomTovDay(NH.Year, NH.Month, NH.Day, Chool))
            Case 10
                Return HebMonthNameHeb(H.Year, H.Month, False) = "ניסן" And H.Day = 14
        End Select
        Return True
    End Function

End Module
