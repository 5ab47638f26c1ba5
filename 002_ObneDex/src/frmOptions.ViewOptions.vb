' Lets the user pick how each calendar view on the main form is displayed, and exports a date
' range of calendar content to a text or Excel file. Each radio-button handler stores a view name
' in My.Settings and immediately pushes the same value to the matching calendar control on
' frmMain, so the saved setting and the live view stay the same. AdvanceExport asks for a file
' name, builds a DataTable for the chosen days through cContent, and writes it in the format given
' by the file's extension. Option Strict Off is needed because the handlers read Checked and
' Focused late-bound from an Object sender.
Option Strict Off

Imports System.Globalization
Imports System.Resources
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports Zmanim_Info_2013
Imports Zmanim_Info_2013.TZevaColor
Imports Zmanim_Info_2013.CSS
Imports Zmanim_Info_2013.DateTimeToString
Imports Zmanim_Info_2013.ToHebrewDate
Imports Zmanim_Info_2013.Refraction
Imports Zmanim_Info_2013.ToHebrewNum
Imports Zmanim_Info_2013.ModPublics_2013
Imports Zmanim_Info_2013.TimeDateZone
Imports Zmanim_Info_2013.ZmanimClass
Imports Zmanim_Info_2013.ModMath
Imports Zmanim_Info_2013.ModCivilDate
Imports Zmanim_Info_2013.ShaaZmanit
Imports Zmanim_Info_2013.ObjZmanim
Imports Zmanim_Info_2013.ModConvertGenericToPlaceProperty
Imports Zmanim_Info_2013.ModConvertFormToZmanim
Imports Zmanim_Info_2013.ClsTime
Imports Zmanim_Info_2013.ClsDate
Imports Zmanim_Info_2013.CsTevaBguf
Imports Zmanim_Info_2013.ModZmanim
Imports Zmanim_Info_2013.ModOptions
Imports Zmanim_Info_2013.ModDLSTrules
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths




Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Private r As Byte


    Private Sub rb_vo_Daily_Astro_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Daily_Astro.CheckedChanged
        ' CheckedChanged fires on both the button being checked and the one being cleared, and
        ' also when code sets Checked while loading. Requiring Checked limits this to the newly
        ' selected button, and requiring Focused limits it to a user click, so loading the form
        ' does not rewrite the setting.
        If sender.Checked And sender.Focused Then
            My.Settings.ucDailyCal1_ViewOption = "AstronomyData" : frmMain.ucDailyCal1.ConViewOption = My.Settings.ucDailyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Daily_Hamodia_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Daily_Hamodia.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucDailyCal1_ViewOption = "Daily Hamodia" : frmMain.ucDailyCal1.ConViewOption = My.Settings.ucDailyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Daily_Hamodia_French_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Daily_Hamodia_French.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucDailyCal1_ViewOption = "Hamodia French Daily" : frmMain.ucDailyCal1.ConViewOption = My.Settings.ucDailyCal1_ViewOption

        End If
    End Sub

    Private Sub rb_vo_Weekly_Zmanim_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Weekly_Zmanim.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucWeeklyCal1_ViewOption = "Zmanim" : frmMain.ucWeeklyCal1.ConViewOption = My.Settings.ucWeeklyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Weekly_Calendar_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Weekly_Calendar.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucWeeklyCal1_ViewOption = "Calendar" : frmMain.ucWeeklyCal1.ConViewOption = My.Settings.ucWeeklyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Hamodia_Weekly_Calendar_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Hamodia_Weekly_Calendar.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucWeeklyCal1_ViewOption = "Hamodia French Weekly" : frmMain.ucWeeklyCal1.ConViewOption = My.Settings.ucWeeklyCal1_ViewOption

        End If
    End Sub

    Private Sub rb_vo_Monthly_Zmanim_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Monthly_Zmanim.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucMonthlyCal1_ViewOption = "Zmanim" : frmMain.ucMonthlyCal1.ConViewOption = My.Settings.ucMonthlyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Monthly_Calendar_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Monthly_Calendar.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucMonthlyCal1_ViewOption = "Calendar" : frmMain.ucMonthlyCal1.ConViewOption = My.Settings.ucMonthlyCal1_ViewOption

        End If
    End Sub


    Private Sub rb_vo_Yearly_Zmanim_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Yearly_Zmanim.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucYearlyCal1_ViewOption = "Zmanim" : frmMain.ucYearlyCal1.ConViewOption = My.Settings.ucYearlyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Yearly_Calendar_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Yearly_Calendar.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucYearlyCal1_ViewOption = "Calendar" : frmMain.ucYearlyCal1.ConViewOption = My.Settings.ucYearlyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Yearly_Moladot_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Yearly_Moladot.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucYearlyCal1_ViewOption = "Moladot" : frmMain.ucYearlyCal1.ConViewOption = My.Settings.ucYearlyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Yearly_Shabat_4_Cities_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Yearly_Shabat_4_Cities.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucYearlyCal1_ViewOption = "Shabatot_4_Cities" : frmMain.ucYearlyCal1.ConViewOption = My.Settings.ucYearlyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Year_Properties_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Year_Properties.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucYearlyCal1_ViewOption = "YearData" : frmMain.ucYearlyCal1.ConViewOption = My.Settings.ucYearlyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_Yearly_Shabatot_a_Chagim_Zmanim_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_vo_Yearly_Shabatot_a_Chagim_Zmanim.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucYearlyCal1_ViewOption = "Shabatot_A_Chagim" : frmMain.ucYearlyCal1.ConViewOption = My.Settings.ucYearlyCal1_ViewOption

        End If
    End Sub
    Private Sub rb_vo_NewViews_CheckedChanged(sender As Object, e As System.EventArgs) Handles rb_vo_NewViews.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucYearlyCal1_ViewOption = "NewViews" : frmMain.ucYearlyCal1.ConViewOption = My.Settings.ucYearlyCal1_ViewOption

        End If
    End Sub
    ''' <summary>
    ''' This one writes the monthly view setting and monthly control, not the yearly one, even
    ''' though it sits among the yearly handlers.
    ''' </summary>
    Private Sub rb_vo_BetterViewData_CheckedChanged(sender As Object, e As System.EventArgs) Handles rb_vo_BetterViewData.CheckedChanged
        If sender.Checked And sender.Focused Then
            My.Settings.ucMonthlyCal1_ViewOption = "BetterViewData" : frmMain.ucMonthlyCal1.ConViewOption = My.Settings.ucMonthlyCal1_ViewOption
        End If
    End Sub

    Private Sub AdvanceExport()

        Dim saveFD As SaveFileDialog = SaveFileDialog1, ExportFileExt As String = "", dtContent As cContent
        Dim dt As DataTable, r_jd, j_cnt As Double, c, ndays As Integer
        Dim Shabat_Only, flgHolidays As Boolean

        Dim tpProperty As PlaceProperties, headerYear As String, StartDate, EndDate As Date
        Dim i_cnt As Int16, sFileHeder, sFileName As String, sPermHol As String, i_col As Int16, iAddMonth As Boolean

        ' The radio buttons only set the dialog's filter. The format actually written is chosen
        ' later from the extension of the name the user confirms.
        If rbnTxtFile.Checked = True Then
            saveFD.Filter = "Text Files (*.txt)|*.txt" : ExportFileExt = "txt"
        ElseIf rbnExcelFile2003.Checked = True Then
            saveFD.Filter = "Excel Files (*.xls)|*.xls" : ExportFileExt = "xls"
        Else
            saveFD.Filter = "Excel Files (*.xlsx)|*.xlsx" : ExportFileExt = "xlsx"
        End If

        ' The last exported path, kept in lblFileName, is offered again as the default name.
        saveFD.FileName = lblFileName.Text

        If saveFD.ShowDialog = DialogResult.OK Then

            Cursor.Current = Cursors.WaitCursor

            lblFileName.Text = saveFD.FileName
            ' Start and end are checked only after the user confirms a file, so cancelling the
            ' dialog never runs this check.
            If CheckStartEndDate(dtpStart.Value, dtpEnd.Value) = False Then Exit Sub

            dtContent = New cContent

            ' The main form's current location supplies the time zone for the day numbers and the
            ' place data for the content builder.
            tpProperty = frmMain.conLocation

            ' The start date is rebuilt at 12:00 so the picker's time of day does not affect the
            ' starting day number passed to Content_SomeDays.
            r_jd = DateToJD(New Date(dtpStart.Value.Year, dtpStart.Value.Month, dtpStart.Value.Day, 12, 0, 0), tpProperty.nTimeZone)

            ' Inclusive day count: the difference of the two day numbers plus one. For example, a
            ' start on day 1 and an end on day 10 of the same month gives 9 + 1 = 10 days.
            c = DateToJD(dtpEnd.Value, tpProperty.nTimeZone) - DateToJD(dtpStart.Value, tpProperty.nTimeZone) + 1
            Shabat_Only = False : flgHolidays = False
            ' When only Shabbatot are wanted, a Yes answer to the prompt becomes flgHolidays,
            ' which is passed on to Content_SomeDays.
            If Shabat_Only = True Then flgHolidays = MsgBox("שבתות בלבד", MsgBoxStyle.YesNo) = MsgBoxResult.Yes

            dt = dtContent.Content_SomeDays(r_jd, tpProperty, TextLanguage, frmMain.conDtZmanim, DtLocations, 562949953421312L, c, flgHolidays)

            If Shabat_Only = True Then
                ' Builds a text listing with one line per row: the row's date range and its
                ' parasha. Columns 2 and 3 hold the range ends, column 4 the parasha and column 5
                ' a second, joined parasha.
                sFileHeder = "" : For i_cnt = 0 To dt.Rows.Count - 1
                    Dim d1, d2 As Date, jd_Parasha As String
                    d1 = dt.Rows(i_cnt).Item(2) : d2 = dt.Rows(i_cnt).Item(3)
                    jd_Parasha = dt.Rows(i_cnt).Item(4)
                    ' Special-Shabbat names are stripped from column 4 and the cleaned text is
                    ' written back to the row, so the exported table changes as well as the
                    ' listing.
                    jd_Parasha = jd_Parasha.Replace("שובה", "")
                    jd_Parasha = jd_Parasha.Replace("חנוכה", "")
                    jd_Parasha = jd_Parasha.Replace("שירה", "")
                    jd_Parasha = jd_Parasha.Replace("שקלים", "")
                    jd_Parasha = jd_Parasha.Replace("זכור", "")
                    jd_Parasha = jd_Parasha.Replace("פרה", "")
                    jd_Parasha = jd_Parasha.Replace("החודש", "")
                    jd_Parasha = jd_Parasha.Replace("הגדול", "")
                    jd_Parasha = jd_Parasha.Replace("חזון", "")
                    dt.Rows(i_cnt).Item(4) = jd_Parasha

                    ' A range that crosses the year end is split. Day 30 of month 12 through day 2
                    ' of month 1 gives "30 - 31" of month 12, then a marker line with the new
                    ' year. d1 then moves to 1 January, so the normal code below writes "1 - 2" of
                    ' month 1.
                    If d1.Year < d2.Year Then
                        If d1.Month = 12 Then
                            sFileHeder = sFileHeder & d1.Day.ToString() & " - 31 " & LmonthNameHeb(d1.Month)
                            sFileHeder += " = פרשת " + dt.Rows(i_cnt).Item(4) + vbCrLf
                            sFileHeder = sFileHeder & " --- " & d2.Year.ToString() & " --- " & vbCrLf
                            d1 = New Date(d2.Year, 1, 1)

                        End If
                    End If

                    ' Within one month only the day numbers are joined. Otherwise each end carries
                    ' its own month name.
                    If d1.Month = d2.Month Then
                        sFileHeder = sFileHeder & d1.Day.ToString() & " - " & d2.Day.ToString & " " & LmonthNameHeb(d1.Month)
                    Else
                        sFileHeder = sFileHeder & d1.Day.ToString() & " " & LmonthNameHeb(d1.Month) & " - " & d2.Day.ToString & " " & LmonthNameHeb(d2.Month)
                    End If

                    ' An empty column 5 means a single parasha. Otherwise both names are written
                    ' as a joined pair.
                    If dt.Rows(i_cnt).Item(5) = "" Then
                        sFileHeder += " =  פרשת " + dt.Rows(i_cnt).Item(4) + vbCrLf
                    Else
                        sFileHeder += " = " + dt.Rows(i_cnt).Item(4) + " + " + " פרשת " + dt.Rows(i_cnt).Item(5) + vbCrLf
                    End If

                    ' A range ending exactly on 31 December does not reach the split above, so the
                    ' next year's marker is added here instead.
                    If d2.Month = 12 And d2.Day = 31 Then
                        sFileHeder = sFileHeder & " --- " & d2.Year + 1 & " --- " & vbCrLf
                    End If

                Next
            End If

            Try
                ' The branch is picked from the extension of the chosen name, in lower case. A
                ' name with any other extension matches no case, so nothing is written.
                Select Case Ext(saveFD.FileName).ToLower
                    Case "txt"
                        Dim str_File As String = ConvertDataTableToSimpleString(dt)
                        ' The "^^" sequences are removed from the text export only. The Excel path
                        ' keeps the cell text as built.
                        str_File = str_File.Replace("^^", "")
                        SaveUnicodeTextFile(lblFileName.Text, str_File)

                    Case "xls", "xlsx"

                        Dim sheetName As String
                        sheetName = dt.TableName

                        For i_col = 0 To dt.Columns.Count - 1
                            ' Line breaks inside column names become spaces so each header fits on
                            ' one line in the sheet.
                            dt.Columns(i_col).ColumnName = dt.Columns(i_col).ColumnName.Replace(vbCrLf, " ")
                        Next

                        ' Double and single quotes are removed from the table name, which becomes
                        ' the sheet name. The name is then cut to its first 30 characters, within
                        ' Excel's 31-character limit for sheet names. Substring(0, 30) needs at
                        ' least 30 characters; a shorter name raises an exception, which the Catch
                        ' shows as a message.
                        sheetName = sheetName.Replace(Chr(34), "")
                        sheetName = sheetName.Replace(Chr(39), "")
                        sheetName = sheetName.Substring(0, 30)
                        dt.TableName = sheetName

                        Call ExportDatatableToExcelNew(saveFD.FileName, dt)

                End Select

                ' The cursor is reset here only on success. The Catch leaves it as it is, and the
                ' shared reset comes after the Try block.
                Cursor.Current = Cursors.Default

            Catch ex As Exception

                ' A message that names the Excel interop assembly means that library could not be
                ' loaded. The user may open its download page, is told to put the file in the
                ' program's folder, and End then closes the whole application so the restart picks
                ' up the file. Any other error is only shown.
                If ex.Message.Contains("Office.Interop.Excel") Then
                    If MsgBox("חסר קובץ מערכת כדי לבצע פעולה זו, האם להורידו עכשיו", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Process.Start("http://www.downloads.example/downloads/Microsoft.Office.Interop.Excel.dll")
                        MsgBox("וודא שהקובץ נמצא בספריה של התוכנה והפעל התוכנה מחדש")
                        End

                    End If
                Else
                    MsgBox(ex.Message)
                End If

            End Try


        Else 'End if DialogResult.OK
            ' A cancelled dialog restores the normal cursor and leaves without building any
            ' content.
            Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ' Only the local reference is cleared. SaveFileDialog1 still belongs to the form and is
        ' reused on the next export.
        saveFD = Nothing
        Cursor.Current = Cursors.Default


    End Sub



End Class
