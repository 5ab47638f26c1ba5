' Lets the user fill a daily refraction table either by editing grid cells or by generating every
' day from four seasonal values. The text boxes feed the shared PointsValues array through
' GetPointsValues. btnSetDailyRef_Click pairs those values with the DatePoint dates and passes
' each day of 2000 to Average with the two points around it. The grid is bound to the shared dtRef
' table, which btnSave writes to a file.
Imports Zmanim_Info_2013.ModFiles
Friend Class frmEditDailyRefraction

    ''' <summary>
    ''' Six season dates set on Load, where index k pairs with PointsValues(k).
    ''' </summary>
    Dim DatePoint(5) As Date

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf frmEditDailyRefraction_Load
    End Sub

    Private Sub frmEditDailyRefraction_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' The season points at noon, as btnSetDailyRef walks the days of 2000: 21/12 before the
        ' year, then 21/3, 21/6, 23/9, 21/12 and 21/3 after it, the order GetPointsValues fills.
        DatePoint(0) = #12/21/1999 12:00:00 PM#
        DatePoint(1) = #3/21/2000 12:00:00 PM#
        DatePoint(2) = #6/21/2000 12:00:00 PM#
        DatePoint(3) = #9/23/2000 12:00:00 PM#
        DatePoint(4) = #12/21/2000 12:00:00 PM#
        DatePoint(5) = #3/21/2001 12:00:00 PM#
        GetPointsValues()
        ' Column 1 is the one btnSetDailyRef_Click overwrites.
        cn_date.DataPropertyName = dtRef.Columns(0).ColumnName
        Cn_Ref.DataPropertyName = dtRef.Columns(1).ColumnName
        dg1.DataSource = dtRef
    End Sub

    Private Sub btnSetDailyRef_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetDailyRef.Click
        Dim nSeviv As Integer
        Dim d As Date = #1/1/2000 12:00:00 PM#
        Dim ddd As Date
        Dim d0, d1, d2, d3, d4 As String
        Dim a1, a2 As Single
        Dim Ref As Single = 0
        Dim i As Short = 0


        ' i runs from 0 to 364 starting at 1/1/2000, so the last day is 30/12/2000 because 2000 is
        ' a leap year, and dtRef needs at least 365 rows.
        Do
            ddd = d.AddDays(i)
            ' Ranges are inclusive and all dates are at noon, so 21/3/2000 falls in segment 0 and
            ' 22/3 starts segment 1. No day of the walk reaches Case Else.
            Select Case ddd  '<- tests the first condition
                Case DatePoint(0) To DatePoint(1)
                    nSeviv = 0

                Case DatePoint(1).AddDays(1) To DatePoint(2)
                    nSeviv = 1
                Case DatePoint(2).AddDays(1) To DatePoint(3)
                    nSeviv = 2
                Case DatePoint(3).AddDays(1) To DatePoint(4)
                    nSeviv = 3
                Case DatePoint(4).AddDays(1) To DatePoint(5)
                    nSeviv = 4
                Case Else
            End Select

            ' For example, with nSeviv = 1 Average gets 21/3 and 21/6 with the txtPoint1 and
            ' txtPoint2 values.
            Ref = Average(DatePoint(0 + nSeviv), DatePoint(1 + nSeviv), PointsValues(0 + nSeviv), PointsValues(1 + nSeviv), ddd)

            ' Stored as text with four decimals, so 0.5 becomes "0.5000".
            dtRef.Rows(i).Item(1) = Format(Ref, "0.0000")
            i = i + 1
        Loop While i <= 364

    End Sub
   
    Private Sub txtPoint1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoint1.KeyUp, txtPoint2.KeyUp, txtPoint3.KeyUp, txtPoint4.KeyUp
        GetPointsValues()

    End Sub
    ''' <summary>
    ''' Indexes 0 and 4 repeat txtPoint4 and indexes 1 and 5 repeat txtPoint1, so the seasons wrap
    ''' past the year ends. Val gives 0 for non-numeric text.
    ''' </summary>
    Private Sub GetPointsValues()
        PointsValues(0) = Val(txtPoint4.Text)
        PointsValues(1) = Val(txtPoint1.Text)
        PointsValues(2) = Val(txtPoint2.Text)
        PointsValues(3) = Val(txtPoint3.Text)
        PointsValues(4) = Val(txtPoint4.Text)
        PointsValues(5) = Val(txtPoint1.Text)
    End Sub
    Private Sub txtPoint1_TextChanged(ByVal sender As System.Object, ByVal e1 As System.EventArgs) Handles txtPoint1.TextChanged


    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    Private Sub dg1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dg1.MouseClick

        dg1.Refresh()
    End Sub

    ''' <summary>
    ''' Grid editing and four-point editing are exclusive.
    ''' </summary>
    Private Sub rbnEditDaily_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnEditDaily.CheckedChanged
        dg1.ReadOnly = Not rbnEditDaily.Checked
        pnl4Points.Enabled = Not rbnEditDaily.Checked
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        frmMain.aaRefresh()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Commits pending row edits before the table is written.
        dtRef.AcceptChanges()
        SaveSimpleDataTable(MainPath & "GeneralData\DtRefTable.txt", dtRef)
    End Sub

    
End Class
