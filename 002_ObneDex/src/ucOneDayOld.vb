' Draws one calendar day as a custom control, in day, week or month layout or in a large-letter
' mode, and reports clicks with the day's date. Setting conCivilDate or conClock runs SetCaption,
' which builds the text that paint later draws: the Hebrew day letters, the day or portion
' description, private messages and sunrise/sunset times. That text is cached in fields, and both
' the Paint handler and conBitmap pass it to PaintMe. PaintMe splits the control into rectangles
' for the chosen layout. It sizes each string to its rectangle through DrawTextOnRectangle.
' ConvertTextToDataTable is a separate helper that parses tab-separated text into a DataTable.
Option Explicit On
Imports Zmanim_Info_2013

Partial Public Class ucOneDay
    '----------------------------------------------
    Public Event ucOneDay_Click(ByVal selCivilDate As CSS.Civil_Date, ByVal UcName As String)
    ''' <summary>
    ''' Text cached by SetCaption and read by PaintMe. It is only refreshed when SetCaption runs
    ''' again, so changing ShowPrivateEvents or conPlace alone does not update what is drawn.
    ''' </summary>
    Private sHebDay As String
    Private sHebDate As String
    Private sDescription As String
    Public ShowPrivateEvents As Boolean = True
    Private sTimes As String
    Private sTitle As String
    ''' <summary>
    ''' True when SetCaption found day 7 or a day Hag reports as a holiday; PaintMe then uses the
    ''' Shabat/Chag colours.
    ''' </summary>
    Private bIsChagOrShabat As Boolean
    Private FontSize As Single = 14.0F
    Private Rectangles() As RectangleF
    Private RectBrushs() As Brush
    Private RctTollTip() As String
    Private P As String = "٠١٢٣٤٥٦٧٨٩"

    ''' <summary>
    ''' Set in the constructor from whether the passed number equals a fixed constant.
    ''' </summary>
    Private Password_Is_True As Boolean = True
    Private clcShabatName As Collection
    Private CmbHmonth As Collection
    Private InterfaceLanguage As Byte
#Region "Events in ucOneDay"
    Private MyColRow As System.Drawing.Point
    Private Wd As Short
    Private NumWeeks As Short
    Private NoEvents As Boolean = True
    Private MyMonthlyColRow As System.Drawing.Point
#End Region
    Private clrLine As System.Drawing.Color = System.Drawing.SystemColors.ControlDark

    ''' <summary>
    ''' Language codes passed to WeekDayNameLang; PaintMe uses lHebrew and lEnglish.
    ''' </summary>
    Private Const lEnglish As Byte = 0
    Private Const lHebrew As Byte = 1
    Private Const lRussian As Byte = 2
    Private Const lFrench As Byte = 3
    Private Const lSpanish As Byte = 4
    Private Const lYiddish As Byte = 5
    Private Const lPersian As Byte = 6


    ' Values of conPeriod, in step with DayView, WeekView and MonthView.
    Public Enum Period As Byte
        Daily = 0
        Weekly = 1
        Monthly = 2
        Yearly = 3
    End Enum

    Public dvDailyEvents As DataView
    Public SelIndex As Short
    Private myOutOfMonth As Boolean
    Private myCivilDate As CSS.Civil_Date
    Private myCalendarType As String = "Hebrew"
    ''' <summary>
    ''' Compared as a string against CStr(DayView), CStr(WeekView) and CStr(MonthView) in PaintMe,
    ''' so conPeriod must be set with the same string form.
    ''' </summary>
    Private myPeriod As String = CStr(DayView)
    Private myShabat_Chag_BackColor As System.Drawing.Color
    Private myShabat_Chag_ForeColor As System.Drawing.Color
    ''' <summary>
    ''' Set in the constructor from place number 0; SetCaption and PaintMe dereference it, so
    ''' assigning Nothing through conPlace makes them fail.
    ''' </summary>
    Private myPlace As CSS.PlaceProperties = Nothing
    Private myIsSelected As Boolean
    Private mySelColor As System.Drawing.Color
    Private myIsDrawDividerLines As Boolean
    Private myIsMaxLetterSize As Boolean = False
    Private myHebAndCivil As Boolean = True
    Private myClock As Byte
    Private myDayNameProStr As String
    '----------------------------------------------
#Region "Properties in ucOneDay"
    Public Property conDayNameProperties() As String
        Get
            Return myDayNameProStr
        End Get
        Set(ByVal value As String)
            myDayNameProStr = value
        End Set
    End Property
    ''' <summary>
    ''' Summer-time mode: 2 means SetCaption asks AutoSummerTime for the offset, any other value is
    ''' used directly as the summer offset. Setting it rebuilds the caption and repaints
    ''' immediately.
    ''' </summary>
    Public Property conClock() As Byte
        Get
            Return myClock
        End Get
        Set(ByVal value As Byte)
            myClock = value
            SetCaption()
            Me.Refresh()
        End Set
    End Property
    Public Property conHebAndCivil() As Boolean
        Get
            Return myHebAndCivil
        End Get
        Set(ByVal value As Boolean)
            myHebAndCivil = value
        End Set
    End Property
    Public Property conPlace() As CSS.PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal value As CSS.PlaceProperties)
            myPlace = value
        End Set
    End Property
    Public Property conShabat_Chag_BackColor() As System.Drawing.Color
        Get
            Return myShabat_Chag_BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            myShabat_Chag_BackColor = value
        End Set
    End Property

    Public Property conShabat_Chag_ForeColor() As System.Drawing.Color
        Get
            Return myShabat_Chag_ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            myShabat_Chag_ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' The fixed number only decides Password_Is_True. The default place is loaded after
    ''' InitializeComponent, so it exists before any date is set.
    ''' </summary>
    Public Sub New(ByVal PasswordNum As Long)
        ' This call is required by the Windows Form Designer.
        ' Add any initialization after the InitializeComponent() call.
        If PasswordNum = 2345604793847321L Then
            Password_Is_True = True
        Else
            Password_Is_True = False
        End If
        InitializeComponent()
        myPlace = ModAstroFunction.PlaceDataByNumber(0)
    End Sub
    ''' <summary>
    ''' Expected values in PaintMe are "Hebrew" and "Civil"; any other string draws no day text in
    ''' month view and nothing in single-calendar max-letter mode.
    ''' </summary>
    Public Property conCalendarType() As String
        Get
            Return myCalendarType
        End Get
        Set(ByVal value As String)
            myCalendarType = value
            If Me.Visible = True Then Me.Refresh()
        End Set
    End Property


    Public Property conPeriod() As String
        Get
            Return myPeriod
        End Get
        Set(ByVal value As String)

            myPeriod = value
        End Set
    End Property
    Public Property conMonthlyRowCol() As System.Drawing.Point
        Get
            Return MyMonthlyColRow
        End Get
        Set(ByVal value As System.Drawing.Point)
            MyMonthlyColRow = value
        End Set
    End Property


    Public Property conColRow() As System.Drawing.Point
        Get
            Return MyColRow
        End Get
        Set(ByVal value As System.Drawing.Point)
            MyColRow = value
        End Set
    End Property
    ''' <summary>
    ''' Visibility rule: in month view the control always stays visible, and so does a cell in row
    ''' 0. Any other out-of-month cell is hidden. PaintMe still draws only the background for an
    ''' out-of-month day.
    ''' </summary>
    Public Property conOutOfMonth() As Boolean
        Get
            Return myOutOfMonth
        End Get
        Set(ByVal value As Boolean)
            myOutOfMonth = value
            If conPeriod = MonthView Then
                Me.Visible = True
            ElseIf conColRow.Y > 0 Then
                Me.Visible = Not value
            Else
                Me.Visible = True
            End If
            Me.Refresh()
        End Set
    End Property
    Public Property conIsMaxLetterSize() As Boolean
        Get
            Return myIsMaxLetterSize
        End Get
        Set(ByVal value As Boolean)
            myIsMaxLetterSize = value

        End Set
    End Property
    Public Property conIsDrawDividerLines() As Boolean
        Get
            Return myIsDrawDividerLines
        End Get
        Set(ByVal value As Boolean)
            myIsDrawDividerLines = value

        End Set
    End Property
    ''' <summary>
    ''' The four two-letter controls are shown only while selected. Setting the same value again
    ''' skips the repaint.
    ''' </summary>
    Public Property conIsSelected() As Boolean
        Get
            Return myIsSelected
        End Get
        Set(ByVal value As Boolean)
            If myIsSelected <> value Then

                myIsSelected = value
                r0.Visible = value
                r1.Visible = value
                c0.Visible = value
                c1.Visible = value
                Me.Refresh()
            End If
        End Set
    End Property
    Public Property conForeColor() As System.Drawing.Color
        Get
            Return Me.ForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            Me.ForeColor = Value
        End Set
    End Property
    Public Property conSelColor() As System.Drawing.Color
        Get
            Return mySelColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            mySelColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Renders the cached caption through the same PaintMe path as the screen into a new bitmap
    ''' sized like the control; the caller receives and owns the bitmap.
    ''' </summary>
    Public ReadOnly Property conBitmap() As System.Drawing.Bitmap
        Get
            Dim bt As New System.Drawing.Bitmap(Me.Width, Me.Height)
            Dim Gr As Graphics = Graphics.FromImage(bt)

            PaintMe(Gr, sHebDay, sDescription, bIsChagOrShabat)
            Gr.Dispose()


            Return bt
        End Get
    End Property
    Public Property conFont() As System.Drawing.Font
        Get
            Return Me.Font
        End Get
        Set(ByVal Value As System.Drawing.Font)
            Me.Font = Value
        End Set
    End Property

    ''' <summary>
    ''' Changes only the hour of the stored date; the caption and times are not recomputed until
    ''' conCivilDate or conClock is set.
    ''' </summary>
    Public Sub SetHours(ByVal Hours As Double)
        myCivilDate.Hours = Hours

    End Sub

    ''' <summary>
    ''' Setting the date rebuilds all caption text but does not repaint; callers rely on a later
    ''' Refresh or Paint.
    ''' </summary>
    Public Property conCivilDate() As CSS.Civil_Date
        Get
            Return myCivilDate
        End Get
        Set(ByVal Value As CSS.Civil_Date)
            myCivilDate = Value
            SetCaption()
        End Set
    End Property


#End Region
    ''' <summary>
    ''' Builds the cached caption strings for myCivilDate and myPlace. The date conversions at the
    ''' top use myPlace.nSummer as it stands, before the summer offset is recalculated further down.
    ''' Only the rise/set times use the new offset.
    ''' </summary>
    Private Sub SetCaption()
        Dim She As CSS.Hebrew_Date = CivilDateToHebrew_Date(myCivilDate, myPlace.nSummer + myPlace.nTimeZone)

        ' Day letters without geresh and gershayim marks, for the large day label; sHebDate keeps
        ' them.
        sHebDay = Gim(She.Day, True).Replace("׳", "").Replace("״", "")

        sHebDate = Gim(She.Day, True) & " " & HebMonthNameHeb(She.Year, (She.Month), False) & " " & Gim(She.Year, True)
        Dim DayJd As Double = CivilDateToJD(myCivilDate, myPlace.nSummer + myPlace.nTimeZone)


        Dim DayNum As Short = JdToDay(DayJd, myPlace.nSummer + myPlace.nTimeZone)
        ' Day number 7 takes the Parasha text and is always marked Shabbat/chag. Short results get
        ' the "פרשת " prefix, so a 5-letter name becomes "פרשת " plus the name.
        If DayNum = 7 Then
            sDescription = Parasha(She, IsChool(myPlace), False)
            If sDescription.Length < 7 Then sDescription = "פרשת " & sDescription
            bIsChagOrShabat = True
        Else
            sDescription = HebDayName(She, DayNum, IsChool(myPlace), "אשכנז", conDayNameProperties)
            If Hag(She.Year, She.Month, She.Day, IsChool(myPlace)) = "חג" Then
                bIsChagOrShabat = True
            Else
                bIsChagOrShabat = False
            End If

        End If
        ' Private messages are appended on a new line only when a description already exists, so
        ' an empty description never starts with a blank line.
        If ShowPrivateEvents = True Then
            If sDescription.Trim <> "" Then sDescription &= vbCrLf

            sDescription &= GetPrivateMessages(myCivilDate, conCalendarType, myPlace)
        End If
        Dim SunRise_SunSet As Double

        ' Standard sunrise/sunset altitude of -0.833 degrees, lowered for elevation when enabled.
        ' Example: iHeight 100 gives 0.0353*sqrt(100)=0.353, so Altitude=-1.186. Negative heights
        ' use the sign so the root stays real: -100 gives Altitude=-0.48.
        Dim Altitude As Single = -0.833
        If myPlace.ConsiderHeightOnSunset = True Then
            Dim HeightFactor As Single = (Math.Sign(myPlace.iHeight) * 0.0353 * Math.Sqrt(Math.Sign(myPlace.iHeight) * myPlace.iHeight))
            Altitude -= HeightFactor
        End If
        SunRise_SunSet = ModCivilDate.CivilDateToJD(myCivilDate, myPlace.nSummer + myPlace.nTimeZone)
        ' Mode 2 derives the summer offset from the day's JD; otherwise conClock itself becomes
        ' nSummer, and that value feeds every JdToTime call below.
        If conClock = 2 Then
            myPlace.nSummer = AutoSummerTime(SunRise_SunSet, myPlace)


        Else
            myPlace.nSummer = conClock
        End If
        If myPlace.nSummer = 1 Then myPlace.nSummer = 1
        If myPlace.nSummer = 0 Then myPlace.nSummer = 0

        Dim dblSunR As Double = ModAstroFunction.Set_Rise_JD(SunRise_SunSet, myPlace, "Sun", Altitude, "Rising")

        Dim dblSunSet As Double = ModAstroFunction.Set_Rise_JD(SunRise_SunSet, myPlace, "Sun", Altitude, "Setting")

        Dim sunR As String = JdToTime(dblSunR, myPlace.nTimeZone + myPlace.nSummer, "H:mm")
        Dim sunSet As String = JdToTime(dblSunSet, myPlace.nTimeZone + myPlace.nSummer, "H:mm")
        ' Default two rows of labels and times; Friday and day 7 replace them with three rows.
        ' PaintMe draws sTitle and sTimes side by side, so their line counts must match.
        sTitle = "זריחה " & vbCrLf & "שקיעה "
        sTimes = sunR & vbCrLf & sunSet
        If DayNum = 6 Then
            ' Candle-lighting time is sunset minus Candle_Light_Time minutes converted to days.
            ' Example: 18 minutes gives 18/60/24 = 0.0125 days earlier.
            Dim ChalArvit As String = JdToTime(dblSunSet - myPlace.Candle_Light_Time / 60 / 24, myPlace.nTimeZone + myPlace.nSummer, "H:mm")
            sTitle = "זריחה " & vbCrLf & "הד״נ" & vbCrLf & "שקיעה "
            sTimes = sunR & vbCrLf & ChalArvit & vbCrLf & sunSet
        End If

        If DayNum = 7 Then
            ' End of Shabbat is taken as the sun at -8.5 degrees after setting, reusing dblSunSet;
            ' the ordinary sunset string was already formatted above.
            dblSunSet = Set_Rise_JD(SunRise_SunSet, myPlace, "Sun", -8.5, "Setting")
            Dim EndShabat As String = JdToTime(dblSunSet, myPlace.nTimeZone + myPlace.nSummer, "H:mm")
            sTitle = "זריחה " & vbCrLf & "שקיעה " & vbCrLf & "מוצ״ש "
            sTimes = sunR & vbCrLf & sunSet & vbCrLf & EndShabat


        End If

    End Sub

    Public Sub SetTime(ByVal SelHours As Double)
        myCivilDate.Hours = SelHours

    End Sub

    Public Function ConvertTextToDataTable(ByVal AllText$) As DataTable
        '1. find the column titles
        Dim MyDatatable As New DataTable
        Dim ch As Short
        Dim LinesStr$()
        LinesStr = Split(AllText, vbCrLf)
        Dim TableName As String = LinesStr(0).Replace("<Table Name:>", "")
        MyDatatable.TableName = TableName

        Dim Column_Names() As String = Split(LinesStr(1), vbTab)
        Dim Column_Types() As String = Split(LinesStr(2), vbTab)
        Dim ColType As System.Type

        Dim Msg As String
        For ch = 0 To UBound(Column_Names)
            If ch > 0 Then
                ' An adjacent duplicate name gets "A" appended, e.g. "Date\tDate" becomes Date and
                ' DateA. Only the immediately previous name is compared.
                If Column_Names(ch) = Column_Names(ch - 1) Then Column_Names(ch) = Column_Names(ch) & "A"
            End If
            ColType = System.Type.GetType("System.String")

            Try
                ' Type names are looked up as "System." plus the given name, e.g. "Int16" becomes
                ' System.Int16. Unknown names return Nothing and fall back to String.
                ColType = System.Type.GetType("System." & Column_Types(ch))

            Catch ex As Exception
                ColType = System.Type.GetType("System.String")

            End Try
            If ColType Is Nothing Then ColType = System.Type.GetType("System.String")

            MyDatatable.Columns.Add(Column_Names(ch), ColType)
        Next
        Dim ColItems() As String
        Dim GuideLinesStartK As Integer = 3
        Dim colDataType As String
        For ch = GuideLinesStartK To UBound(LinesStr)
            ColItems = Split(LinesStr(ch), vbTab)

            ' The first line with fewer fields than columns ends the parse, so a trailing empty
            ' line or short line stops reading. Extra fields beyond the column count are ignored.
            If UBound(ColItems) < UBound(Column_Names) Then Exit For ' The end of data
            Dim myRow As DataRow = MyDatatable.NewRow
            For h As Short = 0 To UBound(Column_Names)
                colDataType = MyDatatable.Columns(h).DataType.ToString
                ' Empty Boolean and Int16 fields become False and 0; empty fields of other types
                ' are left unassigned in the new row.
                If ColItems(h).ToString = "" Then
                    Select Case colDataType
                        Case "System.Boolean"
                            ColItems(h) = "False"
                            myRow(h) = CBool(ColItems(h))
                        Case "System.Int16"
                            ColItems(h) = "0"
                            myRow(h) = 0
                    End Select
                Else
                    ' "^^" marks an intentionally empty string and "$$" an embedded line break;
                    ' the string is assigned and the DataRow converts it to the column type.
                    If ColItems(h) = "^^" Then ColItems(h) = ""
                    ColItems(h) = ColItems(h).Replace("$$", vbCrLf)
                    myRow(h) = ColItems(h)
                End If

            Next
            ch = ch
            MyDatatable.Rows.Add(myRow)
        Next
        Return MyDatatable
    End Function

    Private Sub ucDayView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    '----------------------------------------------
    Private Sub ucDayView_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick

        ' Right and other buttons raise the same event, passing the date and this control's Name
        ' so a host can tell which day cell was clicked.
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                RaiseEvent ucOneDay_Click(conCivilDate, Me.Name)


            Case Else
                RaiseEvent ucOneDay_Click(conCivilDate, Me.Name)

        End Select

    End Sub
    Public Event uc_DoubleClick(ByVal selCivilDate As CSS.Civil_Date)

    '----------------------------------------------
    Private Sub ucOneDay_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDoubleClick
        ' Every button raises the same double-click event with the current date.
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                RaiseEvent uc_DoubleClick(conCivilDate)


            Case Else
                RaiseEvent uc_DoubleClick(conCivilDate)

        End Select
    End Sub
    Private Sub ucDayView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PaintMe(e.Graphics, sHebDay, sDescription, bIsChagOrShabat)
    End Sub
    ''' <summary>
    ''' Picks a font size from the rectangle, clamps it, then positions the text by alignment. The
    ''' size is the smaller of MaxFontSize*Height/60 and 1.4*MaxFontSize*Width/120. Example: Max 30
    ''' in a 60x30 rectangle gives 15 and 21, so 15. Text whose final size is 6 or less is skipped
    ''' unless large-letter mode is on.
    ''' </summary>
    Private Sub DrawTextOnRectangle(ByRef grObj As System.Drawing.Graphics, ByVal Rect As System.Drawing.RectangleF, ByVal Txt As String, ByVal MinFontSize As Single, ByVal MaxFontSize As Single, ByVal FontName As String, ByVal Rtl As Boolean, ByVal Alignment As System.Drawing.ContentAlignment, ByVal Bold As Boolean, ByVal SelForeColor As System.Drawing.Color)
        Dim FontStl As System.Drawing.FontStyle
        If Bold = True Then
            FontStl = Drawing.FontStyle.Bold
        Else
            FontStl = Drawing.FontStyle.Regular
        End If

        Dim oneLen As Single
        Dim Size As SizeF
        Using fMax As New Font(FontName, MaxFontSize, FontStl)
            Size = grObj.MeasureString(Txt, fMax)
        End Using
        Dim NewFontSize As Single = MaxFontSize * Rect.Height / 60

        oneLen = 1.4 * MaxFontSize * Rect.Width / 120
        If oneLen < NewFontSize Then NewFontSize = oneLen


        NewFontSize = CheckMinMax(NewFontSize, MinFontSize, MaxFontSize)
        Dim f1 As New Font(FontName, NewFontSize, FontStl)
        Size = grObj.MeasureString(Txt, f1)
        Dim stf As New System.Drawing.StringFormat
        If Rtl = True Then stf.FormatFlags = Drawing.StringFormatFlags.DirectionRightToLeft
        Dim vLeft As Single, vTop As Single
        Select Case Alignment
            Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                stf.Alignment = StringAlignment.Near
                ' DrawString is given a point rather than the rectangle, so each alignment sets
                ' its own anchor: left shifts a quarter of the text height outward. Right anchors
                ' past the right edge, with Near meaning right-aligned under right-to-left. Center
                ' uses the midpoint.
                vLeft = Rect.Left - Size.Height / 4
            Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                If Rtl = True Then
                    stf.Alignment = StringAlignment.Near
                Else
                    stf.Alignment = StringAlignment.Far

                End If
                vLeft = Rect.Right + Size.Height / 5

            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                stf.Alignment = StringAlignment.Center
                vLeft = Rect.Left + Rect.Width / 2 - 1
        End Select
        Select Case Alignment
            Case ContentAlignment.BottomCenter, ContentAlignment.BottomLeft, ContentAlignment.BottomRight
                vTop = Rect.Bottom - Size.Height
            Case ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight
                vTop = Rect.Top + (Rect.Height - Size.Height) / 2
            Case ContentAlignment.TopCenter, ContentAlignment.TopLeft, ContentAlignment.TopRight
                vTop = Rect.Top
        End Select
        If f1.Size > 6 Or myIsMaxLetterSize Then
            Using br As New SolidBrush(SelForeColor)
                grObj.DrawString(Txt, f1, br, vLeft, vTop, stf)
            End Using
        End If
        f1.Dispose()
        stf.Dispose()
    End Sub

    ''' <summary>
    ''' Clamps to the range; the maximum is tested first, so if MinFontSize exceeded MaxFontSize the
    ''' maximum would win. Example: 42 with 3..30 returns 30.
    ''' </summary>
    Private Function CheckMinMax(ByVal NewFontSize As Single, ByVal MinFontSize As Single, ByVal MaxFontSize As Single) As Single
        If NewFontSize > MaxFontSize Then
            Return MaxFontSize
        ElseIf NewFontSize < MinFontSize Then
            Return MinFontSize
        Else
            Return NewFontSize

        End If


    End Function
    ''' <summary>
    ''' Lays out rectangles as fractions of the current size, chooses colours, then draws the texts
    ''' for the active period. Rectangles not built for a period stay empty, and empty rectangles
    ''' fall back to the minimum font.
    ''' </summary>
    Private Sub PaintMe(ByRef Gr As Graphics, ByVal Hd As String, ByVal Description As String, ByVal IsChagOrShabat As Boolean)
        Dim BuildingColumns As Boolean = True
        ' The four two-letter controls are forced to one pixel thick on every paint, regardless of
        ' the designer size.
        c0.Width = 1
        c1.Width = 1
        r0.Height = 1
        r1.Height = 1
        Dim MyStr As String
        Dim Hi As Single = Me.Height
        Dim Rc1 As RectangleF, R2 As RectangleF, R3 As RectangleF, R4 As RectangleF, R5 As RectangleF, R6 As RectangleF
        Dim ForeColor As Color
        Dim MyWi As Single = Me.Width
        Dim I As Short, J As Short, Itm As DataRowView, wDay As String, wDayHeb As String, bShowZmanimInCalendar As Boolean
        Dim x As Single = 0

        If myIsMaxLetterSize = False Then
            Select Case myPeriod
                Case CStr(MonthView)

                    R3 = New RectangleF(MyWi * 0, Hi * -0.03, MyWi * 1, Hi * 0.35)
                    Rc1 = New RectangleF(MyWi * 0, Hi * 0.28, MyWi * 1, Hi * 0.35)
                    R2 = New RectangleF(MyWi * 0, Hi * 0.5, MyWi * 1, Hi * 0.3)

                Case CStr(WeekView)
                    Rc1 = New RectangleF(MyWi * 0.05, Hi * 0.026, MyWi * 1, Hi * 0.47)
                    R3 = New RectangleF(MyWi * -0.07, Hi * 0, MyWi * 1, Hi * 0.5)
                    R4 = New RectangleF(MyWi * 0.52, Hi * 0.27, MyWi * 0.17, Hi * 0.4)
                    R5 = New RectangleF(MyWi * 0.74, Hi * 0.27, MyWi * 0.17, Hi * 0.4)
                    R2 = New RectangleF(MyWi * -0.05, Hi * 0.78, MyWi * 1, Hi * 0.18)

                Case CStr(DayView)
                    ' Day view is packed left to right. With width 500: Rc1 0-35, R3 35-70, R4
                    ' 70-95, R5 95-120, R2 120-440, and R6 placed separately at 450-490.
                    Rc1 = New RectangleF(x, Hi * 0, MyWi * 0.07, Hi * 1)
                    x += Rc1.Width
                    R3 = New RectangleF(x, Hi * 0, MyWi * 0.07, Hi * 1)
                    x += R3.Width

                    R4 = New RectangleF(x, Hi * 0, MyWi * 0.05, Hi * 1)
                    x += R4.Width + MyWi * 0
                    R5 = New RectangleF(x, Hi * 0, MyWi * 0.05, Hi * 1)
                    x += R5.Width
                    R2 = New RectangleF(x, Hi * 0, MyWi * 0.64, Hi * 1)
                    x += R2.Width
                    R6 = New RectangleF(MyWi * 0.9, Hi * 0.05, MyWi * 0.08, Hi * 1)

            End Select
        Else
            ' Large-letter mode ignores the period: both numbers share the width half and half, or
            ' each rectangle takes the whole control when only one calendar is shown.
            If myHebAndCivil = True Then
                Rc1 = New RectangleF(MyWi * 0, Hi * 0, MyWi * 0.5, Hi * 1)
                R3 = New RectangleF(MyWi * 0.5, Hi * 0, MyWi * 0.5, Hi * 1)
            Else
                Rc1 = New RectangleF(MyWi * 0, Hi * 0, MyWi * 1, Hi * 1)
                R3 = New RectangleF(MyWi * 0, Hi * 0, MyWi * 1, Hi * 1)
            End If
        End If
        MyStr = myCivilDate.Day.ToString.Trim
        Dim j1 As Short = CivilDateToDay(myCivilDate, myPlace.nTimeZone)
        wDay = WeekDayNameLang(j1, lHebrew) & " "
        wDayHeb = WeekDayNameLang(j1, lEnglish).Substring(0, 3) & " "
        bShowZmanimInCalendar = My.Settings.ShowZmanimInCalendars

        ' A selected month cell swaps fore and back colours. Otherwise the Shabat/Chag colours
        ' apply when flagged, so one branch is always taken.
        If conIsSelected = True And conPeriod = MonthView Then
            Gr.Clear(Me.ForeColor)
            ForeColor = Me.BackColor
        ElseIf IsChagOrShabat = False Then
            Gr.Clear(Me.BackColor)
            ForeColor = Me.ForeColor
        ElseIf IsChagOrShabat = True Then
            Gr.Clear(conShabat_Chag_BackColor)
            ForeColor = conShabat_Chag_ForeColor
        End If
        ' Lines are drawn at R3, R4 and R6 left edges; in layouts that build no R4 or R6 those
        ' rectangles are empty, so their lines fall at x=0.
        If conIsDrawDividerLines = True Then
            x = R3.X
            Dim MyPen As New Pen(Color.FromArgb(205, 212, 218))
            Gr.DrawLine(MyPen, x, 0, x, Hi)
            x = R4.X
            Gr.DrawLine(MyPen, x, 0, x, Hi)

            x = R6.X
            Gr.DrawLine(MyPen, x, 0, x, Hi)
            MyPen.Dispose()
        End If

        ' Out-of-month days keep only the cleared background and divider lines; no text is drawn.
        If conOutOfMonth = True Then

        Else
            If myIsMaxLetterSize = False Then


                Select Case myPeriod
                    Case CStr(MonthView)
                        Dim MyStrUp = ""
                        Dim MyStrDown = ""

                        Dim FontHeaderFontBig As Single = 40
                        Dim FontHeaderFontSmall As Single = 30
                        ' Hebrew type puts the day letters large on top and the civil number
                        ' below. Civil swaps them, uses a smaller top font and moves the top
                        ' rectangle 2 pixels down.
                        Select Case conCalendarType
                            Case "Hebrew"
                                MyStrUp = Hd
                                MyStrDown = MyStr
                                FontHeaderFontBig = 40
                                FontHeaderFontSmall = 30
                                R3.Y += 0
                            Case "Civil"
                                MyStrDown = Hd

                                MyStrUp = MyStr
                                FontHeaderFontBig = 35
                                FontHeaderFontSmall = 30
                                R3.Y += 2
                        End Select


                        DrawTextOnRectangle(Gr, Rc1, MyStrDown, 3, FontHeaderFontSmall, "Tahoma", False, ContentAlignment.MiddleCenter, False, ForeColor)
                        DrawTextOnRectangle(Gr, R3, MyStrUp, 3.0F, FontHeaderFontBig, "Tahoma", True, ContentAlignment.MiddleCenter, True, ForeColor)

                        ' Month cells drop the portion prefix and turn spaces into line breaks,
                        ' then split on carriage return. Only the first two pieces are drawn, and
                        ' the second rectangle moves up 15% of its height before drawing the
                        ' second piece.
                        Description = Description.Replace("פרשת ", "")
                        Description = Description.Replace(" ", vbCrLf)
                        Dim strDes() As String
                        strDes = Description.Split(CChar(vbCr))
                        DrawTextOnRectangle(Gr, R2, strDes(0), 3, 30, Font.Name, False, ContentAlignment.TopCenter, False, ForeColor)
                        R2.Y -= R2.Height * 0.15

                        If strDes.Length > 1 Then DrawTextOnRectangle(Gr, R2, strDes(1), 3, 30, Font.Name, False, ContentAlignment.TopCenter, False, ForeColor)

                    Case CStr(WeekView)

                        DrawTextOnRectangle(Gr, Rc1, MyStr, 3, 25, Font.Name, False, ContentAlignment.TopLeft, False, ForeColor)
                        DrawTextOnRectangle(Gr, R3, Hd, 3, 25, Font.Name, True, (ContentAlignment.TopRight), False, ForeColor)
                        ' Zmanim labels and times are drawn only when the user setting is on; R5
                        ' holds labels and R4 the times.
                        If bShowZmanimInCalendar Then

                            DrawTextOnRectangle(Gr, R5, sTitle, 3, 25, "Tahoma", False, (ContentAlignment.TopRight), False, ForeColor)
                            DrawTextOnRectangle(Gr, R4, sTimes, 3, 25, "Tahoma", False, (ContentAlignment.TopRight), False, ForeColor)

                        End If
                        DrawTextOnRectangle(Gr, R2, Description, 3, 25, Font.Name, False, ContentAlignment.MiddleRight, False, ForeColor)
                    Case CStr(DayView)
                        DrawTextOnRectangle(Gr, Rc1, MyStr, 3, 30, "Tahoma", False, (ContentAlignment.MiddleCenter), False, ForeColor)
                        DrawTextOnRectangle(Gr, R3, Hd, 3, 30, "Tahoma", True, (ContentAlignment.MiddleCenter), False, ForeColor)
                        If bShowZmanimInCalendar Then
                            DrawTextOnRectangle(Gr, R5, sTitle, 3, 17, "Tahoma", False, (ContentAlignment.MiddleRight), False, ForeColor)
                            DrawTextOnRectangle(Gr, R4, sTimes, 3, 17, "Tahoma", False, (ContentAlignment.MiddleRight), False, ForeColor)
                        End If
                        DrawTextOnRectangle(Gr, R2, Description, 3, 15, Font.Name, False, (ContentAlignment.MiddleRight), False, ForeColor)
                        DrawTextOnRectangle(Gr, R6, wDay, 3, 22, Font.Name, True, (ContentAlignment.MiddleRight), False, ForeColor)

                End Select
            Else
                If myHebAndCivil = True Then

                    DrawTextOnRectangle(Gr, Rc1, MyStr, 3, 40, "Tahoma", False, (ContentAlignment.MiddleCenter), False, ForeColor)
                    DrawTextOnRectangle(Gr, R3, Hd, 3, 45, "Tahoma", True, (ContentAlignment.MiddleCenter), False, ForeColor)
                Else
                    Select Case myCalendarType
                        Case "Civil"
                            DrawTextOnRectangle(Gr, Rc1, MyStr, 3, 27, "Tahoma", False, (ContentAlignment.MiddleCenter), False, ForeColor)

                        Case "Hebrew"
                            DrawTextOnRectangle(Gr, R3, Hd, 3, 32, "Tahoma", True, (ContentAlignment.MiddleCenter), False, ForeColor)

                    End Select
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Any resize repaints, since every rectangle and font size is derived from the current width
    ''' and height.
    ''' </summary>
    Private Sub ucDayView_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Me.Refresh()
    End Sub
End Class
