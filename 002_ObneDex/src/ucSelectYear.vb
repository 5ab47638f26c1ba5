' Lets the user pick a year digit by digit in a 4-by-12 grid. Each row holds one decimal place,
' from thousands down to units, and columns 1 to 10 stand for digits 0 to 9. The chosen digit in
' each row is marked by painting that cell with the selection colours, and GetYear reads the year
' back from the painted cells. A click runs through DataGridView1_SelectionChanged, which repaints
' the row, reads and clamps the year, repaints every row through SetYear, updates the civil and
' Hebrew dates together and raises CivilDate_Changed. For civil years the check box marks years
' before the count: the year is stored as negative while the grid shows its magnitude.
Imports Zmanim_Info_2013

Public Class ucSelectYear

    ''' <summary>
    ''' SelRow is the row last clicked, and SetYear selects it again at the end. SetYearProcess is
    ''' True while SetYear changes the selection, so the SelectionChanged handler ignores those
    ''' changes.
    ''' </summary>
    Private dt As New DataTable, SelYear As Int16 = 2010, SelCol As Int16, SelRow As Int16, SetYearProcess As Boolean = False
    ''' <summary>
    ''' Either "Civil" or "Hebrew". It decides which date the grid shows, which year limits apply
    ''' and which date is converted from the other.
    ''' </summary>
    Private myCalendarType As String = "Civil"
    Private myRightToLeft As String = "RightToLeft"
    Public IsFocused As Boolean = True

    Private myCivilDate As CSS.Civil_Date
    Private myHebDate As CSS.Hebrew_Date
    Private myPlace As CSS.PlaceProperties


    Public Property conPlace() As CSS.PlaceProperties
        Get
            Return myPlace
        End Get
        Set(ByVal value As CSS.PlaceProperties)
            myPlace = value
        End Set
    End Property
    ''' <summary>
    ''' "RightToLeft" sets the grid's RightToLeft to No and "LeftToRight" sets it to Yes. Any other
    ''' string is stored but leaves the grid unchanged. VisibleChanged reassigns this property to
    ''' apply it again.
    ''' </summary>
    Public Property conRightToLeft() As String
        Get
            Return myRightToLeft
        End Get
        Set(ByVal value As String)
            myRightToLeft = value
            Select Case myRightToLeft
                Case "RightToLeft"
                    Me.DataGridView1.RightToLeft = Windows.Forms.RightToLeft.No
                Case "LeftToRight"
                    Me.DataGridView1.RightToLeft = Windows.Forms.RightToLeft.Yes
            End Select
        End Set
    End Property
    Public Property conCivilDate() As CSS.Civil_Date
        Get
            Return myCivilDate
        End Get
        Set(ByVal value As CSS.Civil_Date)

            ' The old date is compared before it is overwritten. The Hebrew date is then refreshed
            ' on every set, but the grid is repainted only when the day, month or year changed.
            Dim IsSameDate As Boolean = True
            IsSameDate = IsSameDate And myCivilDate.Day = value.Day
            IsSameDate = IsSameDate And myCivilDate.Month = value.Month
            IsSameDate = IsSameDate And myCivilDate.Year = value.Year

            myCivilDate = value
            myHebDate = CivilDateToHebrew_Date(myCivilDate, 0)

            If IsSameDate Then Exit Property
            Select Case myCalendarType
                Case "Civil"
                    ' The grid shows the magnitude of the year. For example, year -586 shows 0586
                    ' with the check box ticked.
                    Me.SelYear = Math.Abs(myCivilDate.Year)

                    chkBeforeCount.Checked = (myCivilDate.Year < 0)

                    Me.SetYear(Me.SelYear)
                Case "Hebrew"
                    Me.SetYear(myHebDate.Year)

            End Select

        End Set
    End Property
    Public Property conBackColor() As Color
        Get
            Return DataGridView1.DefaultCellStyle.BackColor
        End Get
        Set(ByVal value As Color)
            DataGridView1.DefaultCellStyle.BackColor = value
        End Set
    End Property
    Public Property conForeColor() As Color
        Get
            Return DataGridView1.DefaultCellStyle.ForeColor
        End Get
        Set(ByVal value As Color)
            DataGridView1.DefaultCellStyle.ForeColor = value
        End Set
    End Property

    Public Property conCalendarType() As String
        Get
            Return myCalendarType
        End Get
        Set(ByVal value As String)
            ' This only switches the check box. The grid is repainted for the new calendar when
            ' the control next becomes visible or receives a date.
            myCalendarType = value
            chkBeforeCount.Enabled = (myCalendarType = "Civil")
            chkBeforeCount.Visible = (myCalendarType = "Civil")
        End Set
    End Property
    ''' <summary>
    ''' Builds the 4-by-12 table the grid binds to. Rows 1 to 3 show digits 0 to 9 in columns 1 to
    ''' 10, with blank edge columns 0 and 11. Row 0, the thousands row, shows only 0 to 6 in columns
    ''' 1 to 7, which matches the largest year limit of 6000.
    ''' </summary>
    Private Sub SetDT()
        Dim i1, i2, col, row,k As Int16
        For i1 = 0 To 11
            Me.dt.Columns.Add(i1.ToString)
        Next
        For row = 0 To 3
            Me.dt.Rows.Add()
        Next
        For row = 0 To 3
            If row = 0 Then
                k = 0
            Else
                k = 0
            End If
            For col = 0 To 11
                If row > 0 Then
                    Select Case col
                        Case 0
                            Me.dt.Rows(row)(col) = ""
                        Case 11
                            Me.dt.Rows(row)(col) = ""
                        Case Else
                            dt.Rows(row)(col) = col - 1 - k
                    End Select
                Else

                    If col < 8 And col > 0 Then
                        Me.dt.Rows(row)(col) = (col - 1)
                    Else
                        Me.dt.Rows(row)(col) = ""
                    End If

                End If
            Next
        Next
    End Sub


    Private Sub ucSelectYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' For each row i0, adds (column - 1) × 10^(3 - i0) for the cell painted with the selection
    ''' back colour. For example, painted columns 3, 1, 2 and 5 give 2000 + 0 + 10 + 4 = 2014. A row
    ''' with no painted cell adds 0.
    ''' </summary>
    Private Function GetYear() As Int16
        Dim i0, i1, i, k, K1, k6, k7, k8 As Int16, A As Int64 = 0
        With Me.DataGridView1
            For i0 = 0 To 3
                For i = 0 To 11
                    If .Item(i, i0).Style.BackColor = .DefaultCellStyle.SelectionBackColor Then
                        If i0 = 0 Then
                            K1 = CInt(i - 1)
                        Else
                            K1 = i - 1
                        End If
                        A = A + K1 * 10 ^ (3 - i0)
                    End If
                Next
            Next
        End With
        ' Repaints the grid from the previous SelYear before returning. The caller repaints again
        ' once the new year has been clamped.
        Me.SetYear(Me.SelYear)
        Return A
    End Function
    Private Sub SetYear(ByVal Year As Int16)

        ' The year is padded to four digits, for example 2014 becomes "2014", and digit d in row
        ' i0 is the cell in column d + 1.
        Dim sYear As String = Format(Year, "0000"), i0 As Int16

        Me.SetYearProcess = True
        For i0 = 0 To 3
            With Me.DataGridView1

                .Item(CType(Val(sYear.Chars(i0)) + 1, Int32), i0).Selected = True
                ChangeColors(CType(Val(sYear.Chars(i0)) + 1, Int16), i0)
            End With
        Next i0
        With Me.DataGridView1
            ' Selects a cell in the last clicked row again, so the grid's current selection stays
            ' in the row the user is working in.
            .Item(CType(Val(sYear.Chars(SelRow)) + 1, Int32), SelRow).Selected = True
        End With
        Me.SetYearProcess = False
    End Sub
    ''' <summary>
    ''' Sets the selection colours to black on white so the selected cell and the painted cells look
    ''' alike. It then paints the cell in ColIndex and resets the rest of the row to the default
    ''' colours. GetYear depends on this painting to find each digit.
    ''' </summary>
    Private Sub ChangeColors(ByVal ColIndex As Int16, ByVal RowIndex As Int16)
        Dim iCol As Int16
        With Me.DataGridView1
            .DefaultCellStyle.SelectionBackColor = Color.White
            .DefaultCellStyle.SelectionForeColor = Color.Black
            For iCol = 0 To 11
                If iCol = ColIndex Then
                    .Item(iCol, RowIndex).Style.BackColor = .DefaultCellStyle.SelectionBackColor
                    .Item(iCol, RowIndex).Style.ForeColor = .DefaultCellStyle.SelectionForeColor
                Else
                    .Item(iCol, RowIndex).Style.BackColor = .DefaultCellStyle.BackColor
                    .Item(iCol, RowIndex).Style.ForeColor = .DefaultCellStyle.ForeColor
                End If
            Next iCol
        End With

    End Sub
    Private Sub DataGridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        If SetYearProcess Then Exit Sub
        ' Skips events raised while the grid is still being bound, before all 12 columns and 4
        ' rows exist.
        If Me.DataGridView1.Columns.Count < 10 Or Me.DataGridView1.Rows.Count < 4 Then
            Exit Sub
        End If

        Try
            With Me.DataGridView1.SelectedCells(0)

                SelRow = .RowIndex
                If SelRow = 0 Then
                    ' Row 0 holds only thousands digits 0 to 6, in columns 1 to 7, so a click
                    ' further along that row is refused with a beep.
                    If .ColumnIndex > 7 Then Beep() : Exit Sub
                End If
                ChangeColors(.ColumnIndex, .RowIndex)
            End With

        Catch ex As Exception

            ' SelectedCells(0) throws when no cell is selected, and the event is then ignored.
            Exit Sub
        End Try
        SelYear = GetYear()
        Dim MinYear, MaxYear As Int16
        Select Case myCalendarType
            Case "Civil"
                MinYear = 0
                ' Civil years run from 0 to 2214, or up to 3759 before the count. Hebrew years run
                ' from 1 to 6000. For example, in Hebrew with 5784 shown, clicking 6 in row 0
                ' gives 6784, which is clamped to 6000 with a beep.
                MaxYear = If(chkBeforeCount.Checked = False, 2214, 3759)
            Case "Hebrew"
                MinYear = 1
                MaxYear = 6000
        End Select

        Select Case SelYear
            Case Is < MinYear
                SelYear = MinYear : Beep()
            Case Is > MaxYear
                SelYear = MaxYear : Beep()
        End Select
        Me.SetYear(SelYear)

        ' Stores the year in the active calendar's date, negated when the before-count box is
        ' ticked. It then converts to the other calendar so both dates agree before the event is
        ' raised.
        Select Case myCalendarType
            Case "Civil"
                If chkBeforeCount.Checked = False Then
                    myCivilDate.Year = SelYear
                ElseIf chkBeforeCount.Checked = True Then
                    myCivilDate.Year = -SelYear
                End If
                myHebDate = CivilDateToHebrew_Date(myCivilDate, 0)
            Case "Hebrew"
                myHebDate.Year = SelYear
                myCivilDate = HebDateToCivilDate(myHebDate, 0)
        End Select


        RaiseEvent CivilDate_Changed(myCivilDate, Me.Name)

    End Sub
    ''' <summary>
    ''' Lays out the grid from its size. The edge columns are 2 pixels wide, the ten digit columns
    ''' share the rest equally and each row takes a quarter of the height less 1. For example, width
    ''' 204 and height 100 give columns of 20 and rows of 24.
    ''' </summary>
    Public Sub SetSizesDataGridView()

        If Me.Width = 0 Then Exit Sub
        With Me.DataGridView1
            If .Columns.Count = 0 Then Exit Sub
            .Columns(0).MinimumWidth = 2
            .Columns(11).MinimumWidth = 2
            .Columns(0).Width = 2
            .Columns(11).Width = 2
            Dim i As Int16, i2 As Int16
            For i = 1 To 10
                .Columns(i).Width = Int((.Width - 2 * .Columns(0).Width) / 10)
            Next
            For i = 0 To 3
                .Rows(i).Height = Int(.Height / 4) - 1
            Next
            With chkBeforeCount
                ' The check box sits in row 0 over column 10, which is blank in that row. With the
                ' grid right to left, that column is measured from the left edge; otherwise it is
                ' measured from the right.
                .Top = CInt(((DataGridView1.Rows(0).Height - .Height) / 2))
                Dim LoLeft As Int32
                If (DataGridView1.RightToLeft = Windows.Forms.RightToLeft.Yes) Then
                    .Left = CInt((DataGridView1.Columns(11).Width + (DataGridView1.Columns(10).Width - .Width) / 2))
                Else
                    .Left = CInt((Me.Width - DataGridView1.Columns(11).Width - DataGridView1.Columns(10).Width + (DataGridView1.Columns(10).Width - .Width) / 2))
                End If
            End With
            ' The font size is 55% of the smaller of cell width and row height. For 20 by 24 that
            ' is min(11, 13.2) = 11.
            Dim W1 As Single = .Columns(1).Width * 0.55
            Dim H1 As Single = .Rows(0).Height * 0.55
            If H1 < W1 Then W1 = H1

            .Font = New Font("Tahoma", W1, FontStyle.Regular)
        End With
    End Sub
    Private Sub DataGridView1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.SizeChanged
    End Sub

    Private Sub chkBeforeCount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBeforeCount.CheckedChanged
    End Sub

    Public Event CivilDate_Changed(ByVal selCivilDate As CSS.Civil_Date, ByVal ucName As String)
    ''' <summary>
    ''' Setting Checked from code raises no Click, so the update in conCivilDate does not flip the
    ''' sign a second time.
    ''' </summary>
    Private Sub chkBeforeCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBeforeCount.Click
        ' Ticking the box makes the stored year negative, and unticking makes it positive. The
        ' grid digits stay the same because only the sign changes.
        If chkBeforeCount.Checked = True Then
            myCivilDate.Year = -myCivilDate.Year
        Else
            myCivilDate.Year = Math.Abs(myCivilDate.Year)

        End If
        myHebDate = CivilDateToHebrew_Date(myCivilDate, 0)
        RaiseEvent CivilDate_Changed(myCivilDate, Me.Name)
    End Sub

    Private Sub ucSelectYear_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.SetSizesDataGridView()

    End Sub

    Private Sub ucSelectYear_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' When the control becomes visible, it re-lays out the grid and repaints it from the
        ' stored date in the current calendar. It then reassigns conRightToLeft to apply the grid
        ' direction again.
        If Me.Visible Then
            Me.SetSizesDataGridView()
            Select Case myCalendarType
                Case "Civil"
                    Me.SetYear(Math.Abs(myCivilDate.Year))

                Case "Hebrew"
                    Me.SetYear(myHebDate.Year)

            End Select
            conRightToLeft = conRightToLeft
        End If
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetDT()
        With Me.DataGridView1

            ' SetDT must run before binding so the grid gets its 12 columns and 4 rows. Clearing
            ' DataSource first makes the grid bind to dt afresh.
            .DataSource = Nothing
            .DataSource = dt
            .ColumnHeadersVisible = False
            .RightToLeft = Windows.Forms.RightToLeft.No
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With
    End Sub
End Class
