' Keeps user-defined private events in a DataTable and decides which of them apply on a chosen
' date and time. Each event row holds a calendar type (Hebrew or civil), a date sort (every date,
' monthly, yearly or one date), a rule that moves the date off days not reported as "חול", a
' seven-character weekday mask, and start and end time kinds. CheckDate resolves a row's date
' through Change_Hebrew_Table_Date or Change_Civil_Table_Date, and both of these apply
' Hebrew_Date_By_Change_Date_Rule. SetStatus combines that test with the weekday mask and
' CheckTimeMatching to write each row's Status, while CreateYearEventsTable runs the weekday and
' date tests over a whole year into the shared DtYearlyEvents table and its sorted view
' DvYearlyEvents, which GetPrivateMessages searches. The remaining members load, create and save
' event tables, build new rows with defaults, pick event files and enforce the free-version alarm
' limit.
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.CSS

Public Module modPrivateEvents
    ''' <summary>
    ''' התשתית כוללת שלוש אפשרויות של קביעת תאריך:
    ''' לפי חג(מועד) ויום בשבוע
    ''' לפי חודש ויום בחודש
    ''' לפי שנה חודש ויום בחודש
    ''' </summary>

#Region "Constants"
    ''' <summary>
    ''' String marker constant; the code here does not read it.
    ''' </summary>
    Public Const NoAudio = "NoAudio"
    ''' <summary>
    ''' Subfolder under MainPath that holds the event files. SelectEventsFile and
    ''' EventTableAlramAboutChange join it directly to MainPath, so it keeps its trailing backslash.
    ''' </summary>
    Public Const PathEventsTables = "EventsTables\"
    ''' <summary>
    ''' האירוע מתקיים בכל תאריך
    ''' </summary>
    Public Const DateSort_Every_Date As Byte = 0
    ''' <summary>
    ''' המשתמש בוחר יום
    ''' </summary>
    Public Const DateSort_Once_a_Month As Byte = 1
    ''' <summary>
    ''' המשתמש בוחר בוחר יום וחודש
    ''' </summary>
    Public Const DateSort_Once_a_Year As Byte = 2

    ''' <summary>
    ''' המשתמש בוחר תאריכים ספציפיים עבור האירוע
    ''' </summary>
    Public Const DateSort_Unique As Byte = 3

    ''' <summary>
    ''' אין שינוי בתאריך
    ''' </summary>
    Public Const ChangeDate_None As Byte = 0
    ''' <summary>
    ''' החוג או המועד קודמים לתאריך הנתון
    ''' </summary>
    Public Const ChangeDate_Before6 As Byte = 1
    ''' <summary>
    ''' החוג או המועד קודמים לתאריך הנתון עם הגבלת מעבר על ימים קדושים
    ''' יום שישי ושבת
    ''' </summary>
    Public Const ChangeDate_Before5 As Byte = 2
    ''' <summary>
    ''' החוג או המועד מאוחרים לתאריך הנתון
    ''' </summary>
    Public Const ChangeDate_After1 As Byte = 3


    ''' <summary>
    ''' Weekday mask with every position set. A row matches a day only when the character at index
    ''' DayOfWeek - 1 is "*", so this value lets all seven days through.
    ''' </summary>
    Public Const Day_Of_Week_All_Days As String = "*******"

    ''' <summary>
    ''' Values stored in the CalendarType column. CheckDate compares only against these two, and any
    ''' other value leaves its date comparisons unapplied.
    ''' </summary>
    Public Const CalendarType_Hebrew As Byte = 0
    Public Const CalendarType_Civil As Byte = 1

    ''' <summary>
    ''' כל היום
    ''' </summary>
    Public Const Time_Kind_AllDay As Byte = 0
    ''' <summary>
    ''' שעה קבועה
    ''' </summary>
    Public Const Time_Kind_FixedHour As Byte = 1
    ''' <summary>
    ''' שעות לפני הנץ החמה
    ''' </summary>
    Public Const Time_Kind_Before_Sunrise As Byte = 2
    ''' <summary>
    ''' שעות אחרי הנץ החמה
    ''' </summary>
    Public Const Time_Kind_After_Sunrise As Byte = 3
    ''' <summary>
    ''' שעות לפני חצות היום
    ''' </summary>
    Public Const Time_Kind_Before_Midday As Byte = 4
    ''' <summary>
    ''' שעות אחרי חצות היום
    ''' </summary>
    Public Const Time_Kind_After_Midday As Byte = 5
    ''' <summary>
    ''' שעות לפני שקיעת החמה
    ''' </summary>
    Public Const Time_Kind_Before_Sunset As Byte = 6
    ''' <summary>
    ''' שעות אחרי שקיעת החמה
    ''' </summary>
    Public Const Time_Kind_After_Sunset As Byte = 7

    ''' <summary>
    ''' התחלת הפיקול היא מועד תחילת האירוע
    ''' </summary>
    Public Const Duration_Kind_Start_on_Start As Byte = 0
    ''' <summary>
    ''' פיקול האירוע בו דבר מסתיים "משך"
    ''' </summary>
    Public Const Duration_Kind_End_on_End As Byte = 1
    ''' <summary>
    ''' הפיקול תואם את כל משך האירוע
    ''' </summary>
    Public Const Duration_Kind_AllTime As Byte = 2
#End Region


    ''' <summary>
    ''' הקובץ מכיל רק צלצול
    ''' </summary>
    Public Const FileKind_NoFile = "NoFile"
    ''' <summary>
    ''' הקובץ הוא תמונה (*.jpg,*jpeg,*.gif,*.png,*.tif,*.bmp,*.ico)
    ''' </summary>
    Public Const FileKind_Picture = "Picture"
    ''' <summary>
    ''' הקובץ הוא צלצול
    ''' </summary>
    Public Const FileKind_Audio = "Audio"
    ''' <summary>
    ''' הקובץ הוא קובץ טקטס
    ''' </summary>
    Public Const FileKind_Txt = "Txt"

    ''' <summary>
    ''' מצב עריכה
    ''' </summary>
    Public Const AlarmsFormState_Edit As Byte = 0
    '''<summary>
    ''' מצב סימולציה 
    ''' </summary>
    Public Const AlarmsFormState_Simulation As Byte = 1
    '''<summary>
    ''' מצב זמן -אמת
    ''' </summary>
    Public Const AlarmsFormState_RealTime As Byte = 2

    ''' <summary>
    ''' Column names of the private events table. Some constants differ from the column they name;
    ''' for example Ev_Start_Time maps to "Time_Start" and Ev_AlarmFileName maps to "AudioFileName".
    ''' </summary>
    Public Const Ev_CalendarType = "CalendarType"
    Public Const Ev_DateSort = "DateSort"
    Public Const Ev_Day_of_Week = "Day_of_Week"
    Public Const Ev_Change_Date = "Change_Date"
    Public Const Ev_HebDay = "HebDay"
    Public Const Ev_HebMonth = "HebMonth"
    Public Const Ev_HebYear = "HebYear"
    Public Const Ev_CivilDay = "CivilDay"
    Public Const Ev_CivilMonth = "CivilMonth"
    Public Const Ev_CivilYear = "CivilYear"

    ''' <summary>
    ''' Time kind columns hold one of the Time_Kind_ values. The matching Time_Start and Time_End
    ''' columns hold an offset in seconds that CheckTimeMatching applies to the base time.
    ''' </summary>
    Public Const Ev_Start_Time_Kind = "Start_Time_Kind"
    Public Const Ev_End_Time_Kind = "End_Time_Kind"
    Public Const Ev_Start_Time = "Time_Start"
    Public Const Ev_End_Time = "Time_End"

    Public Const Ev_AlarmFileName = "AudioFileName"

    ''' <summary>
    ''' Duration_Kind takes a Duration_Kind_ value. Alarm_Duration is the audio length in seconds
    ''' that GetAlarm_Enable uses to size the alarm window.
    ''' </summary>
    Public Const Ev_Duration_Kind = "Duration_Kind"
    Public Const Ev_Alarm_Duration = "Alarm_Duration"
    Public Const Ev_Alarm_Enable = "Alarm_Enable"
    Public Const Ev_Alarm_Volume = "Alarm_Volume"

    Public Const Ev_PictureFileName = "PictureFileName"
    Public Const Ev_Picture_Enable = "DisPlayPicture"

    ''' <summary>
    ''' Boolean result column that SetStatus rewrites for every row on each call.
    ''' </summary>
    Public Const Ev_Status = "Status"
    '#######################################################################
    Public Const WM_APPCOMMAND As Integer = &H319
    ''' <summary>
    ''' Speaker Mute
    ''' </summary>
    Public APPCOMMAND_VOLUME_MUTE As IntPtr = &H80000

    ''' <summary>
    ''' Win32 SendMessageW from user32. When it is sent with WM_APPCOMMAND and
    ''' APPCOMMAND_VOLUME_MUTE as lParam, the system speaker mute is toggled.
    ''' </summary>
    Public Declare Function SendMessageW Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    '#######################################################################

    Public Structure Two_Booleans
        ''' <summary>
        ''' True when the selected time falls strictly inside the row's start and finish window.
        ''' </summary>
        Public Enable As Boolean
        ''' <summary>
        ''' True when the selected time falls inside the audio window and the row's Alarm_Enable
        ''' column is also True.
        ''' </summary>
        Public Alarm_Enable As Boolean
    End Structure

    ''' <summary>
    ''' In the free stage (License_Stage 0), the count of rows with Alarm_Enable True may not exceed
    ''' AudioCount. For example, AudioCount 3 with 4 enabled rows shows the message and returns
    ''' False. Every other stage returns True without counting.
    ''' </summary>
    Friend Function CheckAudioLicence(ByVal DT As DataTable, ByVal License_Stage As Byte, ByVal AudioCount As Byte) As Boolean
        Dim view = DT.DefaultView

        ' The filter stays set on DT.DefaultView after the function returns.
        view.RowFilter = "Alarm_Enable = 'True'"
        If License_Stage = 0 Then

            If view.Count > AudioCount Then
                MsgBox("אין להשתמש ביותר מ" & Gim(AudioCount, True) & " צלצולים בגירסא החינמית" & vbCrLf & _
                       "עבור לגירסת הפרמיום")
                CheckAudioLicence = False
            Else
                CheckAudioLicence = True
            End If
        Else

            CheckAudioLicence = True
        End If
    End Function


    ''' <summary>
    ''' Fills DtYearlyEvents with one row for each event and day pair it finds across a year. A
    ''' civil run covers selCivilDate.Year. A Hebrew run covers the Hebrew year that contains
    ''' selCivilDate. DtPrivateEvents must already be loaded.
    ''' </summary>
    Public Sub CreateYearEventsTable _
    (ByVal selCivilDate As Civil_Date, ByVal TP As PlaceProperties, ByVal YearType As String)


        Dim selHebrewDate As Hebrew_Date = CivilDateToHebrew_Date(selCivilDate, TP.nTimeZone)
        Dim selYear = selHebrewDate.Year
        ' The shared table is created only once. Later calls reuse its columns and clear its rows,
        ' so earlier results never carry over.
        If DtYearlyEvents Is Nothing Then
            DtYearlyEvents = New DataTable
            With DtYearlyEvents.Columns
                .Add("EventText")
                .Add(Ev_PictureFileName)
                .Add(Ev_Picture_Enable)
                .Add(Ev_HebMonth)
                .Add(Ev_HebDay)
                .Add(Ev_CivilMonth)
                .Add(Ev_CivilDay)
            End With
        End If
        DtYearlyEvents.Rows.Clear()
        Dim MonthsCount As Short
        ' Any YearType other than "Civil" or "Hebrew" leaves MonthsCount at 0. In that case no day
        ' is visited, the table stays empty and DvYearlyEvents is not reassigned.
        Select Case YearType
            Case "Civil"
                MonthsCount = 12

            Case "Hebrew"
                ' The Hebrew month count comes from the year, so a leap year gives one more month
                ' than a common year.
                MonthsCount = GetMonthsInYear(selYear)

        End Select


        For MonthIndex As Short = 1 To MonthsCount
            Dim DaysCount As Short
            Select Case YearType
                Case "Civil"
                    DaysCount = MonthDays(selCivilDate.Year, MonthIndex)
                Case "Hebrew"
                    DaysCount = HebMonthDaysCount(selYear, MonthIndex)

            End Select

            For DayIndex As Short = 1 To DaysCount
                Dim MyHebrewDate As Hebrew_Date
                Dim MyCivilDate As Civil_Date
                Dim DayJD As Double
                Select Case YearType
                    Case "Civil"
                        ' Each day is built at hour 12 in its own calendar, then converted through
                        ' the Julian day to the other calendar. This way both dates describe the
                        ' same day, and both can be stored in the result row.
                        MyCivilDate = CivilDate(selCivilDate.Year, MonthIndex, DayIndex, 12)
                        DayJD = CivilDateToJD(MyCivilDate, TP.nTimeZone)
                        MyHebrewDate = JdToHebDate(DayJD, TP.nTimeZone)
                    Case "Hebrew"
                        MyHebrewDate = HebrewDate(selYear, MonthIndex, DayIndex, 12)
                        DayJD = HebDateToJd(MyHebrewDate, TP.nTimeZone)
                        MyCivilDate = JdToCivilDate(DayJD, TP.nTimeZone)
                End Select


                For Index As Short = 0 To DtPrivateEvents.Rows.Count - 1
                    Dim DR As DataRow = DtPrivateEvents.Rows(Index)


                    Dim flg = True
                    Dim Chag = Chag_Shabat_By_CivilDate(DayJD, TP)
                    Dim DayOfWeek = JdToDay(DayJD, TP.nTimeZone)

                    ' The weekday mask is read without first filling an empty value. SetStatus is
                    ' the method that replaces empty masks with Day_Of_Week_All_Days.
                    flg = CStr(DR.Item(Ev_Day_of_Week))(DayOfWeek - 1) = "*"

                    ' The mask result and CheckDate are combined with And, so both tests must pass
                    ' for the row to be added.
                    flg = flg And CheckDate _
                    (DtPrivateEvents.Rows(Index), MyCivilDate, MyHebrewDate, TP)


                    If flg Then
                        ' Each match stores the event's text and picture fields together with both
                        ' calendars' month and day. The same rows can therefore back either sort
                        ' order.
                        Dim DvR As DataRow = DtYearlyEvents.NewRow

                        DvR.Item("EventText") = DR.Item("EventText")
                        DvR.Item(Ev_PictureFileName) = DR.Item(Ev_PictureFileName)
                        DvR.Item(Ev_Picture_Enable) = DR.Item(Ev_Picture_Enable)
                        DvR.Item(Ev_HebMonth) = MyHebrewDate.Month
                        DvR.Item(Ev_HebDay) = MyHebrewDate.Day
                        DvR.Item(Ev_CivilMonth) = MyCivilDate.Month
                        DvR.Item(Ev_CivilDay) = MyCivilDate.Day

                        DtYearlyEvents.Rows.Add(DvR)
                    End If
                Next


            Next
        Next
        ' The sort columns become the search keys for DvYearlyEvents.FindRows in
        ' GetPrivateMessages. A Civil table is keyed by CivilMonth and CivilDay; a Hebrew table is
        ' keyed by HebMonth and HebDay.
        Select Case YearType
            Case "Civil"
                DvYearlyEvents = _
              New DataView(DtYearlyEvents, "", "CivilMonth , CivilDay", DataViewRowState.CurrentRows)

            Case "Hebrew"
                DvYearlyEvents = _
              New DataView(DtYearlyEvents, "", "HebMonth , HebDay", DataViewRowState.CurrentRows)
        End Select
    End Sub
    ''' <summary>
    ''' The texts of the year table's events on the given day, one a line. DvYearlyEvents is sorted
    ''' by month and day of the calendar the table was built for.
    ''' </summary>
    Public Function GetPrivateMessages(ByVal SelCivilDate As Civil_Date, ByVal CalendarType As String, ByVal TP As PlaceProperties) As String
        ' Before any year table has been built, the function returns an empty string.
        If DvYearlyEvents Is Nothing Then Return ""
        Dim Key() As Object = {SelCivilDate.Month, SelCivilDate.Day}
        ' Any CalendarType other than "Hebrew" searches with the civil month and day of
        ' SelCivilDate.
        If CalendarType = "Hebrew" Then
            Dim H As Hebrew_Date = CivilDateToHebrew_Date(SelCivilDate, TP.nTimeZone)
            Key = {H.Month, H.Day}
        End If
        Dim Lines As New List(Of String)
        For Each DRV As DataRowView In DvYearlyEvents.FindRows(Key)
            Lines.Add(DRV.Item("EventText").ToString)
        Next
        ' With no matching rows, String.Join returns an empty string.
        Return String.Join(vbCrLf, Lines)
    End Function
    ''' <summary>
    ''' Writes each event row's Status for the selected date. When CheckTime is True, the time of
    ''' day must also fall inside the row's window. The table's pending changes are accepted
    ''' afterwards.
    ''' </summary>
    Public Sub SetStatus(ByVal selCivilDate As Civil_Date, ByVal TP As PlaceProperties, ByVal CheckTime As Boolean)
        ' When no events table is loaded, there is nothing to update.
        If DtPrivateEvents Is Nothing Then Exit Sub


        Dim selHebrewDate As Hebrew_Date = CivilDateToHebrew_Date(selCivilDate, TP.nTimeZone)
        For Index As Short = 0 To DtPrivateEvents.Rows.Count - 1
            Dim flg = True
            Dim Chag = Chag_Shabat_By_CivilDate(CivilDateToJD(selCivilDate, TP.nTimeZone), TP)
            Dim DayOfWeek = CivilDateToDay(selCivilDate, TP.nTimeZone)
            ' An empty weekday mask is replaced with all days before it is indexed. Indexing an
            ' empty string would throw.
            If DtPrivateEvents.Rows(Index).Item(Ev_Day_of_Week).ToString = "" Then
                DtPrivateEvents.Rows(Index).Item(Ev_Day_of_Week) = Day_Of_Week_All_Days
            End If

            flg = DtPrivateEvents.Rows(Index).Item(Ev_Day_of_Week).ToString()(DayOfWeek - 1) = "*"
            ' When the weekday test fails, the date and time tests are skipped and Status becomes
            ' False.
            If flg Then
                flg = flg And _
               CheckDate(DtPrivateEvents.Rows(Index), selCivilDate, selHebrewDate, TP)
                If CheckTime Then
                    Dim two As Two_Booleans = _
                    CheckTimeMatching(DtPrivateEvents.Rows(Index), selCivilDate, TP)
                    flg = flg And two.Enable
                End If

            End If

            ' prFileChanged is saved before Status is written and restored right after. This way
            ' the status write leaves the editor's changed flag as it was.
            Dim FormChanged = frmMain.ucAlarms1.ucEvents1.prFileChanged
            DtPrivateEvents.Rows(Index).Item(Ev_Status) = flg
            frmMain.ucAlarms1.ucEvents1.prFileChanged = FormChanged

        Next
        ' AcceptChanges commits every pending change in the table, not only the Status values
        ' written above.
        DtPrivateEvents.AcceptChanges()
    End Sub
    Public Sub ChangeTime(ByVal LastDate As Date, ByRef dtp1 As System.Windows.Forms.DateTimePicker)

    End Sub
    ''' <summary>
    ''' Packs a month and day into one number as MonthNum * 100 + DayNum, so the results sort by
    ''' month and then day. For example, month 3 and day 15 give 315.
    ''' </summary>
    Public Function convertMonthAndDayToNumber(ByVal Hy As Short, ByVal MonthStr As String, ByVal DayStr As String, ByVal selCalendar As String) As Short
        Dim MonthNum As Short
        Dim DayNum As Short
        Select Case selCalendar
            Case "Hebrew"
                MonthNum = HebMonthNumber(Hy, MonthStr)
                DayNum = ArcGimNoElef(DayStr)

            Case "Civil"
                MonthNum = ConvertLmonthNameEng_To_Num(MonthStr)
                DayNum = Val(DayStr)
        End Select
        convertMonthAndDayToNumber = MonthNum * 100 + DayNum
    End Function
    ''' <summary>
    ''' Builds the Hebrew date a row points to in the selected period, then applies the row's
    ''' Change_Date rule. Single dates use the row's own year. Yearly dates use the selected year,
    ''' and monthly dates use the selected month and year.
    ''' </summary>
    Public Function Change_Hebrew_Table_Date(ByVal DR As DataRow, ByVal selHebrewDate As Hebrew_Date, ByVal TP As PlaceProperties) As Hebrew_Date

        With DR
            Dim DateSort = Val(.Item(Ev_DateSort).ToString)
            Select Case DateSort
                Case DateSort_Unique
                    ' The stored year is offset by 5000. The month name is resolved against that
                    ' year, because HebMonthNumber is given the year.
                    Change_Hebrew_Table_Date.Day = ArcGimNoElef(.Item(Ev_HebDay))
                    Change_Hebrew_Table_Date.Year = 5000 + ArcGimNoElef(.Item(Ev_HebYear))
                    Change_Hebrew_Table_Date.Month = HebMonthNumber(Change_Hebrew_Table_Date.Year, .Item(Ev_HebMonth))

                Case DateSort_Once_a_Year
                    Change_Hebrew_Table_Date.Day = ArcGimNoElef(.Item(Ev_HebDay))
                    Change_Hebrew_Table_Date.Month = HebMonthNumber(selHebrewDate.Year, .Item(Ev_HebMonth))
                    Change_Hebrew_Table_Date.Year = selHebrewDate.Year

                Case DateSort_Once_a_Month
                    Change_Hebrew_Table_Date.Day = ArcGimNoElef(.Item(Ev_HebDay))
                    Change_Hebrew_Table_Date.Month = selHebrewDate.Month
                    Change_Hebrew_Table_Date.Year = selHebrewDate.Year

                ' Every_Date leaves the function's Hebrew_Date result at its default fields before
                ' the change rule is applied.
                Case DateSort_Every_Date
            End Select

            Dim ChangeRule As Byte = Val(.Item(Ev_Change_Date).ToString)
            Return Hebrew_Date_By_Change_Date_Rule(ChangeRule, Change_Hebrew_Table_Date, TP)

        End With
    End Function

    ''' <summary>
    ''' Shifts a date one day at a time until Chag_Shabat reports it as "חול". After1 moves forward,
    ''' while Before6 and Before5 move back. Before5 also needs the next day to be "חול". For
    ''' example, under Before5 a day that is "חול" but whose next day is not keeps moving back.
    ''' ChangeDate_None returns the date unchanged.
    ''' </summary>
    Public Function Hebrew_Date_By_Change_Date_Rule _
    (ByVal ChangeDateRule As Byte, ByVal HebrewTableDate As Hebrew_Date, ByVal TP As PlaceProperties) As Hebrew_Date
        Dim Diff As Short
        Select Case ChangeDateRule
            Case ChangeDate_None
                Return HebrewTableDate

            Case ChangeDate_After1
                Diff = 1
            Case ChangeDate_Before5, ChangeDate_Before6
                Diff = -1

        End Select
        Do
            ' Both days are classed on every pass, although only Before5 uses TommorowType.
            Dim TodayType = Chag_Shabat(HebrewTableDate, TP)
            Dim TommorowType = Chag_Shabat(AddDaysToHebrewDate(HebrewTableDate, 1), TP)

            Select Case ChangeDateRule

                Case ChangeDate_Before6, ChangeDate_After1

                    If TodayType = "חול" Then Return HebrewTableDate
                Case ChangeDate_Before5
                    If TodayType = "חול" And TommorowType = "חול" Then Return HebrewTableDate

            End Select
            ' The step is applied only after the current day fails its test. A date that already
            ' passes is returned unchanged.
            HebrewTableDate = AddDaysToHebrewDate(HebrewTableDate, Diff)
        Loop
    End Function
    ''' <summary>
    ''' Builds the civil date a row points to and keeps the selected hour. The date is then
    ''' converted to Hebrew so the change rule can judge holidays and Shabbat, and the result is
    ''' converted back to civil.
    ''' </summary>
    Public Function Change_Civil_Table_Date _
    (ByVal DR As DataRow, _
    ByVal selCivilDate As Civil_Date, _
    ByVal selHebrewDate As Hebrew_Date, _
    ByVal TP As PlaceProperties) As Civil_Date

        With DR
            Dim DateSort = Val(.Item(Ev_DateSort).ToString)
            Select Case DateSort
                Case DateSort_Unique
                    Change_Civil_Table_Date.Day = .Item(Ev_CivilDay)
                    ' Single civil dates take their month straight from the column. The yearly
                    ' case instead converts an English month name, which is the form
                    ' NewDataRowEvent stores (its first three letters).
                    Change_Civil_Table_Date.Month = .Item(Ev_CivilMonth)
                    Change_Civil_Table_Date.Year = .Item(Ev_CivilYear)

                Case DateSort_Once_a_Year
                    Change_Civil_Table_Date.Day = .Item(Ev_CivilDay)
                    Change_Civil_Table_Date.Month = ConvertLmonthNameEng_To_Num(.Item(Ev_CivilMonth))
                    Change_Civil_Table_Date.Year = selCivilDate.Year

                Case DateSort_Once_a_Month
                    Change_Civil_Table_Date.Day = .Item(Ev_CivilDay)
                    Change_Civil_Table_Date.Month = selCivilDate.Month
                    Change_Civil_Table_Date.Year = selCivilDate.Year

                Case DateSort_Every_Date
            End Select
            ' Copying the selected hour keeps the civil-to-Hebrew conversion at the same time of
            ' day as the date being tested.
            Change_Civil_Table_Date.Hours = selCivilDate.Hours
            Dim Change_Hebrew_Date As Hebrew_Date = _
            CivilDateToHebrew_Date(Change_Civil_Table_Date, TP.nTimeZone)

            Dim ChangeRule As Byte = Val(.Item(Ev_Change_Date).ToString)
            Change_Hebrew_Date = _
            Hebrew_Date_By_Change_Date_Rule(ChangeRule, Change_Hebrew_Date, TP)

            Return HebDateToCivilDate(Change_Hebrew_Date, TP.nTimeZone)
        End With
    End Function
    ''' <summary>
    ''' Returns True when the row's shifted date equals the selected date at the precision its date
    ''' sort needs. Single dates compare day, month and year; yearly dates compare day and month;
    ''' monthly dates compare day; Every_Date always passes. For example, a yearly Hebrew event with
    ''' the Before6 rule matches the earlier day the rule moves it to, not its table date.
    ''' </summary>
    Public Function CheckDate(ByVal DR As DataRow, _
                              ByVal selCivilDate As Civil_Date, _
                              ByVal selHebrewDate As Hebrew_Date, ByVal TP As PlaceProperties) As Boolean
        CheckDate = True
        Dim ChangedCivilDate As Civil_Date
        Dim ChangedHebrewDate As Hebrew_Date

        With DR
            ' Only the calendar the row uses is resolved. The other Changed date stays at its
            ' default and is never compared.
            Select Case Val(.Item(Ev_CalendarType).ToString)
                Case CalendarType_Civil
                    ChangedCivilDate = _
                    Change_Civil_Table_Date(DR, selCivilDate, selHebrewDate, TP)

                Case CalendarType_Hebrew
                    ChangedHebrewDate = _
                    Change_Hebrew_Table_Date(DR, selHebrewDate, TP)
            End Select

            Select Case Val(.Item(Ev_DateSort).ToString)
                Case DateSort_Unique


                    Select Case Val(.Item(Ev_CalendarType).ToString)
                        Case CalendarType_Civil
                            CheckDate = CheckDate And ChangedCivilDate.Day = selCivilDate.Day
                            CheckDate = CheckDate And ChangedCivilDate.Month = selCivilDate.Month
                            CheckDate = CheckDate And ChangedCivilDate.Year = selCivilDate.Year

                        Case CalendarType_Hebrew
                            ' myYear is trimmed, but it takes no part in the comparison below.
                            Dim myYear = .Item(Ev_HebYear).ToString.Trim
                            CheckDate = CheckDate And ChangedHebrewDate.Day = selHebrewDate.Day
                            CheckDate = CheckDate And ChangedHebrewDate.Month = selHebrewDate.Month
                            CheckDate = CheckDate And ChangedHebrewDate.Year = selHebrewDate.Year

                    End Select

                Case DateSort_Once_a_Year

                    Select Case Val(.Item(Ev_CalendarType).ToString)
                        Case CalendarType_Civil
                            CheckDate = CheckDate And ChangedCivilDate.Day = selCivilDate.Day
                            CheckDate = CheckDate And ChangedCivilDate.Month = selCivilDate.Month
                        Case CalendarType_Hebrew
                            CheckDate = CheckDate And ChangedHebrewDate.Day = selHebrewDate.Day
                            CheckDate = CheckDate And ChangedHebrewDate.Month = selHebrewDate.Month
                    End Select

                Case DateSort_Once_a_Month
                    Select Case Val(.Item(Ev_CalendarType).ToString)
                        Case CalendarType_Civil
                            CheckDate = CheckDate And ChangedCivilDate.Day = selCivilDate.Day
                        Case CalendarType_Hebrew
                            CheckDate = CheckDate And ChangedHebrewDate.Day = selHebrewDate.Day
                    End Select


                Case DateSort_Every_Date
                    CheckDate = True
            End Select
        End With
    End Function
    ''' <summary>
    ''' Returns True only when SelSeconds lies strictly between the alarm window's ends.
    ''' Start_on_Start counts AudioLength forward from the start, End_on_End counts it back from the
    ''' end, and AllTime spans start to end. For example, StartSeconds 3600 with AudioLength 60
    ''' under Start_on_Start is True from 3601 to 3659. Any other Duration_Kind leaves both ends at
    ''' 0, so the result is False.
    ''' </summary>
    Public Function GetAlarm_Enable _
        (ByVal Duration_Kind As Byte, _
         ByVal AudioLength As Integer, _
         ByVal StartSeconds As Integer, _
         ByVal EndSeconds As Integer, _
         ByVal SelSeconds As Integer) As Boolean
        Dim StartTest, EndTest As Integer
        Select Case Duration_Kind

            Case Duration_Kind_Start_on_Start
                StartTest = StartSeconds
                EndTest = StartSeconds + AudioLength
            Case Duration_Kind_AllTime
                StartTest = StartSeconds
                EndTest = EndSeconds
            Case Duration_Kind_End_on_End
                StartTest = EndSeconds - AudioLength
                EndTest = EndSeconds
        End Select
        Return SelSeconds > StartTest And SelSeconds < EndTest
    End Function
    ''' <summary>
    ''' Works in seconds since local midnight for the selected hour. It uses sun times computed with
    ''' the summer and time-zone offset, and -0.833 degrees as the horizon altitude of the sun.
    ''' </summary>
    Private Function CheckTimeMatching _
    (ByVal Dr As DataRow, ByVal selCivilDate As Civil_Date, ByVal TP As PlaceProperties) As Two_Booleans


        Dim Diff As Integer = 0
        Dim StartSeconds As Integer
        ' Only the Hours field of the selected date feeds the time of day.
        Dim SelSeconds As Integer = (selCivilDate.Hours * 3600)

        Dim RisingSeconds As Integer
        Dim SettingSeconds As Integer
        Dim MidDaySeconds As Integer


        Dim objJd = CivilDateToJD(selCivilDate, TP.nSummer + TP.nTimeZone)

        Dim objAlt As Single = -0.833

        Dim Rising = Set_Rise_JD(objJd, TP, "Sun", objAlt, "Rising")
        Dim Setting = Set_Rise_JD(objJd, TP, "Sun", objAlt, "Setting")
        Dim MidDay_JD = Transit_JD(objJd, TP, "Sun", False)
        Dim tRising As Civil_Date = _
        JdToCivilDate((Setting), TP.nSummer + TP.nTimeZone)
        Dim tSetting As Civil_Date = _
        JdToCivilDate((Rising), TP.nSummer + TP.nTimeZone)

        Dim tMidday As Civil_Date = _
        JdToCivilDate(MidDay_JD, TP.nSummer + TP.nTimeZone)

        RisingSeconds = (tRising.Hours * 3600)
        SettingSeconds = (tSetting.Hours * 3600)

        MidDaySeconds = (tMidday.Hours * 3600)
        Dim FinishSeconds As Integer
        Dim rc As New Two_Booleans

        Diff = 0

        ' The Before_ kinds subtract this offset from their base time and the After_ kinds add it.
        ' AllDay starts at 0, and FixedHour uses the offset as the time itself. For example,
        ' FixedHour 28800 means 08:00. A kind with no matching case leaves StartSeconds at 0.
        Diff = Val(Dr.Item(Ev_Start_Time))
        Select Case Dr.Item(Ev_Start_Time_Kind)
            Case Time_Kind_AllDay
                StartSeconds = 0
            Case Time_Kind_FixedHour
                StartSeconds = Diff
            Case Time_Kind_Before_Sunrise
                StartSeconds = SettingSeconds - Diff
            Case Time_Kind_After_Sunrise
                StartSeconds = SettingSeconds + Diff
            Case Time_Kind_Before_Midday
                StartSeconds = MidDaySeconds - Diff
            Case Time_Kind_After_Midday
                StartSeconds = MidDaySeconds + Diff
            Case Time_Kind_Before_Sunset
                StartSeconds = RisingSeconds - Diff
            Case Time_Kind_After_Sunset
                StartSeconds = RisingSeconds + Diff

        End Select
        Diff = Val(Dr.Item(Ev_End_Time))
        Select Case Dr.Item(Ev_End_Time_Kind)
            Case Time_Kind_AllDay
                ' An AllDay end is 86400, the length of a whole day in seconds. Because the test
                ' below is strict, times of exactly 0 or 86400 still fall outside the window.
                FinishSeconds = 86400
            Case Time_Kind_FixedHour
                FinishSeconds = Diff
            Case Time_Kind_Before_Sunrise
                FinishSeconds = SettingSeconds - Diff
            Case Time_Kind_After_Sunrise
                FinishSeconds = SettingSeconds + Diff
            Case Time_Kind_Before_Midday
                FinishSeconds = MidDaySeconds - Diff
            Case Time_Kind_After_Midday
                FinishSeconds = MidDaySeconds + Diff
            Case Time_Kind_Before_Sunset
                FinishSeconds = RisingSeconds - Diff
            Case Time_Kind_After_Sunset
                FinishSeconds = RisingSeconds + Diff
        End Select

        ' The test is strict on both ends. For example, start 28800 and finish 30600 give Enable
        ' True at 29000 but False at exactly 28800.
        rc.Enable = SelSeconds > StartSeconds And SelSeconds < FinishSeconds
        Dim DR_Alarm_Enable As Boolean = Dr.Item(Ev_Alarm_Enable)
        Dim lngAudioLength As Integer = Val(Dr.Item(Ev_Alarm_Duration).ToString)
        Dim Duration_Kind As Byte = Dr.Item(Ev_Duration_Kind)

        If Duration_Kind > 0 Then
            Duration_Kind = Duration_Kind
        End If
        rc.Alarm_Enable = GetAlarm_Enable _
        (Duration_Kind, lngAudioLength, StartSeconds, FinishSeconds, SelSeconds)

        ' Both values must be True: the alarm window must contain the time, and the row's
        ' Alarm_Enable column must be True.
        rc.Alarm_Enable = rc.Alarm_Enable And _
                        DR_Alarm_Enable

        Return rc

    End Function
    ''' <summary>
    ''' Loads a saved events table and calls AddColumnToTable for each expected column with its type
    ''' and default value. For example, the weekday mask default "*****00" marks only the first five
    ''' positions. The start and end times are then normalized.
    ''' </summary>
    Public Function OpenPrivateEventsTable(ByVal FileName As String) As DataTable

        OpenPrivateEventsTable = ImportSimpleDataTable(FileName)
        AddColumnToTable(OpenPrivateEventsTable, Ev_Alarm_Volume, GetType(System.Int32), 100)
        AddColumnToTable(OpenPrivateEventsTable, Ev_Start_Time_Kind, GetType(System.Int32), 0)
        AddColumnToTable(OpenPrivateEventsTable, Ev_End_Time_Kind, GetType(System.Int32), 0)
        AddColumnToTable(OpenPrivateEventsTable, Ev_DateSort, GetType(Byte), DateSort_Once_a_Year)
        AddColumnToTable(OpenPrivateEventsTable, Ev_Change_Date, GetType(Byte), ChangeDate_None)
        AddColumnToTable(OpenPrivateEventsTable, Ev_Status, GetType(Boolean), False)
        AddColumnToTable(OpenPrivateEventsTable, "Text_Enable", GetType(Boolean), True)
        AddColumnToTable(OpenPrivateEventsTable, Ev_Alarm_Enable, GetType(Boolean), True)
        AddColumnToTable(OpenPrivateEventsTable, Ev_Start_Time, GetType(String), "0")

        AddColumnToTable(OpenPrivateEventsTable, Ev_Day_of_Week, GetType(String), "*****00")

        AddColumnToTable(OpenPrivateEventsTable, Ev_HebYear, GetType(String), "")
        AddColumnToTable(OpenPrivateEventsTable, Ev_HebMonth, GetType(String), "")
        AddColumnToTable(OpenPrivateEventsTable, Ev_HebDay, GetType(String), "")
        AddColumnToTable(OpenPrivateEventsTable, Ev_CivilYear, GetType(String), "")
        AddColumnToTable(OpenPrivateEventsTable, Ev_CivilMonth, GetType(String), "")
        AddColumnToTable(OpenPrivateEventsTable, Ev_CivilDay, GetType(String), "")
        AddColumnToTable(OpenPrivateEventsTable, Ev_End_Time, GetType(String), "0")
        AddColumnToTable(OpenPrivateEventsTable, Ev_CalendarType, GetType(Byte), CalendarType_Hebrew)
        AddColumnToTable(OpenPrivateEventsTable, Ev_AlarmFileName, GetType(String), "")

        AddColumnToTable(OpenPrivateEventsTable, Ev_PictureFileName, GetType(String), "")

        AddColumnToTable(OpenPrivateEventsTable, Ev_Alarm_Duration, GetType(Int32), 60)
        AddColumnToTable(OpenPrivateEventsTable, Ev_Duration_Kind, GetType(Byte), Duration_Kind_Start_on_Start)
        AddColumnToTable(OpenPrivateEventsTable, Ev_Picture_Enable, GetType(Boolean), False)
        AddColumnToTable(OpenPrivateEventsTable, "EventText", GetType(String), "")


        For Index = 0 To OpenPrivateEventsTable.Rows.Count - 1
            With OpenPrivateEventsTable.Rows(Index)
                ' Times are stored as five-digit strings, which is enough for any second of the
                ' day up to 86400. For example, "90" becomes "00090".
                .Item(Ev_Start_Time) = Format(Val(.Item(Ev_Start_Time)), "00000")
                .Item(Ev_End_Time) = Format(Val(.Item(Ev_End_Time)), "00000")
            End With
        Next
    End Function

    ''' <summary>
    ''' יוצר טבלת אירועים חדשה
    ''' </summary>
    ''' <param name="TableName">שם הטבלה</param>
    ''' <returns>אובייקט DataTable</returns>
    Friend Function CreateNewTable(ByVal TableName As String) As DataTable
        ' Defines the event table schema with typed columns. The row defaults are set separately
        ' by NewDataRowEvent.
        Dim mydt As DataTable = New DataTable
        With mydt
            .Columns.Add("EventText", GetType(String))
            .Columns.Add("Text_Enable", GetType(Boolean))
            .Columns.Add(Ev_CalendarType, GetType(Byte))
            .Columns.Add(Ev_DateSort, GetType(Byte))
            .Columns.Add(Ev_Change_Date, GetType(Byte))
            .Columns.Add(Ev_Day_of_Week, GetType(String))
            .Columns.Add(Ev_HebDay, GetType(String))
            .Columns.Add(Ev_HebMonth, GetType(String))
            .Columns.Add(Ev_HebYear, GetType(String))
            .Columns.Add(Ev_CivilDay, GetType(String))
            .Columns.Add(Ev_CivilMonth, GetType(String))
            .Columns.Add(Ev_CivilYear, GetType(String))
            .Columns.Add(Ev_Start_Time_Kind, GetType(Byte))
            .Columns.Add(Ev_End_Time_Kind, GetType(Byte))

            .Columns.Add(Ev_Start_Time, GetType(String))
            .Columns.Add(Ev_End_Time, GetType(String))

            .Columns.Add(Ev_AlarmFileName, GetType(String))

            .Columns.Add(Ev_Duration_Kind, GetType(Byte))
            .Columns.Add(Ev_Alarm_Enable, GetType(Boolean))
            .Columns.Add(Ev_Alarm_Duration, GetType(Int32))
            .Columns.Add(Ev_Alarm_Volume, GetType(Int32))
            .Columns.Add(Ev_PictureFileName, GetType(String))
            .Columns.Add(Ev_Picture_Enable, GetType(Boolean))
            .Columns.Add(Ev_Status, GetType(Boolean))
            .TableName = TableName
        End With
        Return mydt

    End Function
    ''' <summary>
    ''' Returns only the chosen file's name, without its folder, or an empty string when the user
    ''' cancels or declines the copy. Files from outside the tables folder are used only after the
    ''' user answers Yes to copying them there.
    ''' </summary>
    Friend Function SelectEventsFile(ByVal FileName As String) As String

        Dim OpenDIF As New OpenFileDialog
        With OpenDIF
            .FileName = ""
            .Filter = "Events Files (*.Events)|*.Events"
            .InitialDirectory = MainPath & PathEventsTables
            .FileName = FileName

            Dim DR As DialogResult = .ShowDialog
            If DR = DialogResult.OK Then
                ' The check is a substring test of the full chosen path against the tables folder.
                If .FileName.Contains(.InitialDirectory) = False Then
                    If MsgBox("הקובץ הנבחר הוא מספריה אחרת. העתק לספריית הטבלאות?", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.YesNoCancel) <> vbYes Then
                        Return ""
                    End If
                End If
                CopyFileToSelectDir(.FileName, .InitialDirectory)
                Dim finf As New System.IO.FileInfo(.FileName)
                Return finf.Name
            Else
                Return ""
            End If
        End With
    End Function
    ''' <summary>
    ''' Builds a row with default values, but does not add it to DT; the caller must add it. The
    ''' default event is a yearly Hebrew one on the first of "תשרי", shown on every weekday and
    ''' named "New" plus Index.
    ''' </summary>
    Public Function NewDataRowEvent _
    (ByVal Index As Short, ByVal DT As DataTable) As DataRow


        NewDataRowEvent = DT.NewRow

        With NewDataRowEvent
            .Item("EventText") = "New" & Index.ToString
            .Item("Text_Enable") = True
            .Item(Ev_CalendarType) = CalendarType_Hebrew
            .Item(Ev_DateSort) = DateSort_Once_a_Year
            .Item(Ev_Change_Date) = ChangeDate_None

            .Item(Ev_Day_of_Week) = Day_Of_Week_All_Days
            .Item(Ev_CivilDay) = 1
            .Item(Ev_CivilMonth) = LmonthNameEng(1).Substring(0, 3)
            .Item(Ev_CivilYear) = 2010
            .Item(Ev_HebDay) = Gim(1, True)
            .Item(Ev_HebMonth) = "תשרי"
            .Item(Ev_HebYear) = "תשעא"


            ' The time kinds are set only when frmMain.conMode is 0. In any other mode these two
            ' columns keep their default values.
            Select Case frmMain.conMode

                Case 0 'Edit
                    .Item(Ev_Start_Time_Kind) = Time_Kind_AllDay
                    .Item(Ev_End_Time_Kind) = Time_Kind_AllDay

            End Select

            .Item(Ev_Start_Time) = "0"
            .Item(Ev_End_Time) = "0"
            .Item(Ev_AlarmFileName) = ""
            .Item(Ev_Duration_Kind) = Duration_Kind_Start_on_Start

            ' The string values "True" and "False" are stored into the Boolean columns defined by
            ' CreateNewTable.
            .Item(Ev_Alarm_Enable) = "True"
            .Item(Ev_Alarm_Duration) = 60
            .Item(Ev_Alarm_Volume) = 100
            .Item(Ev_PictureFileName) = ""

            .Item(Ev_Picture_Enable) = "False"
        End With
    End Function

    ''' <summary>
    ''' Returns Ok when nothing changed or when the save succeeded. It returns No when the user
    ''' declines or when SaveSimpleDataTable throws; in that case the exception message is shown
    ''' first.
    ''' </summary>
    Public Function EventTableAlramAboutChange _
    (ByVal TableChanged As Boolean, ByVal FileName As String, ByVal Dt As DataTable) As MsgBoxResult
        Dim Answer As MsgBoxResult
        Dim Result As MsgBoxResult = MsgBoxResult.Ok
        If TableChanged Then
            ' InterfaceLanguage 1 gets the Hebrew right-to-left prompt, and every other value gets
            ' the English one. Both prompts show the file name without the tables folder.
            If Not InterfaceLanguage = 1 Then
                Answer = MsgBox(FileName.Replace(MainPath & PathEventsTables, "") & vbCrLf & _
                                "Do you want to save Events file?", MsgBoxStyle.YesNo)
            Else
                Answer = MsgBox(FileName.Replace(MainPath & PathEventsTables, "") & vbCrLf & _
                                "האם ברצונך לשמור את קובץ האירועים?", _
                                MsgBoxStyle.YesNo Or MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading)
            End If
            Select Case Answer
                Case MsgBoxResult.Yes
                    Try
                        SaveSimpleDataTable(FileName, Dt)
                        Result = MsgBoxResult.Ok
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Result = MsgBoxResult.No
                    End Try
                Case Else
                    Result = MsgBoxResult.No
            End Select
        End If
        Return Result
    End Function

End Module
