' Edits one row of the shared dvLocations view, the one at FrmLocationsList.SelRowIndex, and
' writes it back only when OK is pressed. Coordinates are held twice: as signed decimal degrees in
' TxtLongitude and TxtLatitude, which are what gets saved, and as degree, minute and second combo
' boxes with direction radio buttons. ReCalculate_Minutes_Seconds_or_Decimal derives the combos
' from the text boxes, and ReCalculate_Location does the reverse. The NoEvents flag and the
' Focused checks stop a change made by code from echoing back the other way. Edits raise the
' shared LocationTableChanged flag, which the sunrise and sunset buttons check before opening
' their editor.
Imports Zmanim_Info_2013

Public Class frmEditLocationRec
    ''' <summary>
    ''' Starts True so the text box handlers do nothing while Load fills the form; Load clears it
    ''' once the combos are built, and ReCalculate_Location raises it around its own writes to the
    ''' text boxes.
    ''' </summary>
    Private NoEvents As Boolean = True
    Private North As Boolean
    Private West As Boolean

    ''' <summary>
    ''' Only a combo the user is working in (Focused) rebuilds the decimal values; combo text set by
    ''' ReCalculate_Minutes_Seconds_or_Decimal arrives while focus is elsewhere, so it does not loop
    ''' back.
    ''' </summary>
    Private Sub Cmb_Text_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbLatDeg.TextChanged, CmbLatMin.TextChanged, CmbLatSec.TextChanged, CmbLongDeg.TextChanged, CmbLongMin.TextChanged, CmbLongSec.TextChanged
        If sender.Focused Then
            ReCalculate_Location()
            LocationTableChanged = True
        End If
    End Sub
    Private Sub TxtLatitude_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLatitude.TextChanged
        Dim s As String
        s = TxtLatitude.Text
        ' Skipped during Load and while ReCalculate_Location writes this box, so a value built
        ' from the combos is not split back into them.
        If NoEvents Then Exit Sub
        ReCalculate_Minutes_Seconds_or_Decimal()
    End Sub
    Private Sub TxtLongitude_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLongitude.TextChanged
        If NoEvents Then Exit Sub
        ReCalculate_Minutes_Seconds_or_Decimal()
    End Sub
    ''' <summary>
    ''' Interface languages 1 and 5 get Hebrew captions and any other value gets English. Load calls
    ''' DecimalOrMinutes after this, which replaces the degree, minute and second unit captions set
    ''' here.
    ''' </summary>
    Private Sub SetLanguage()

        If InterfaceLanguage = 1 Or InterfaceLanguage = 5 Then
            btnOK.Text = "אשר"
            btnCancel.Text = "בטל"
            grpEditLocationName.Text = "עריכת שם המקום"
            grpHeight.Text = "גובה מעל האופק"
            grpRealSunrise.Text = "זריחה\שקיעה נראית"
            grpTimeZone.Text = "אזור זמן"
            grpLocation.Text = "מעלת האורך והרוחב"
            LblDegLat.Text = "מעלות"
            LblDegLong.Text = "מעלות"
            lblSunriseData.Text = "זריחה נראית"
            lblSunsetData.Text = "שקיעה נראית"
            lblHours.Text = "שעות"
            lblLatitude.Text = "רוחב"
            lblLongitude.Text = "אורך"
            lblMeter.Text = "מטרים"
            LblMinLat.Text = "דקות"
            LblRegion.Text = "איזור זמן"
            LblSecLat.Text = "שניות"
            LblSecLong.Text = "שניות"
            RbnDec.Text = "עשרוני"
            RbnEast.Text = "מזרח"
            RbnMinSec.Text = "דקות ושניות"
            RbnNorth.Text = "צפון"
            RbnSouth.Text = "דרום"
            RbnWest.Text = "מערב"
        Else
            btnOK.Text = "OK"
            btnCancel.Text = "Cancel"
            grpEditLocationName.Text = "Edit Location Name"
            grpHeight.Text = "distance above Horizon"
            grpRealSunrise.Text = "Real Sunrise/set"
            grpTimeZone.Text = "Time Zone"
            grpLocation.Text = "Longidute && Latitude"
            LblDegLat.Text = "Degrees"
            LblDegLong.Text = "Degrees"
            lblSunriseData.Text = "Real Sunrise"
            lblSunsetData.Text = "Real Sunset"
            lblHours.Text = "Hours"
            lblLatitude.Text = "Latitude"
            lblLongitude.Text = "Longitude"
            lblMeter.Text = "Meters"
            LblMinLat.Text = "Minutes"
            LblRegion.Text = "Region"
            LblSecLat.Text = "Seconds"
            LblSecLong.Text = "Seconds"
            RbnDec.Text = "Dec"
            RbnEast.Text = "East"
            RbnMinSec.Text = "Min && Sec"
            RbnNorth.Text = "North"
            RbnSouth.Text = "South"
            RbnWest.Text = "West"
        End If
    End Sub
    ''' <summary>
    ''' Switching mode refills the minute and second lists and re-derives the combos from the
    ''' decimal text boxes, so the stored decimal value is kept and only the way it is split
    ''' changes.
    ''' </summary>
    Private Sub RbnMinSec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbnMinSec.CheckedChanged
        DecimalOrMinutes(Not RbnMinSec.Checked)
        ReCalculate_Minutes_Seconds_or_Decimal()
    End Sub
    ''' <summary>
    ''' Splits each signed decimal value into a direction, whole degrees and two smaller parts. In
    ''' Min &amp;&amp; Sec mode, 34.7818 gives 46 minutes (0.7818 × 60 = 46.908) and 54 seconds
    ''' (0.908 × 60 = 54.48, rounded by CInt). In decimal mode the parts are hundredths and one
    ''' thousandths digit, so 31.776 gives 77 and 6. Val turns empty or non-numeric text into 0,
    ''' which shows as 0 degrees West and North.
    ''' </summary>
    Private Sub ReCalculate_Minutes_Seconds_or_Decimal()
        ' Always True, so each ElseIf below acts as a plain Else.
        Const bMinSec As Boolean = True
        Dim TP As CSS.PlaceProperties
        TP.nLongitude = Val(TxtLongitude.Text)
        TP.nLatitude = Val(TxtLatitude.Text)
        ' Zero and positive longitudes count as West and negative ones as East;
        ' ReCalculate_Location applies the same sign rule when it rebuilds the value.
        RbnWest.Checked = TP.nLongitude >= 0
        RbnEast.Checked = TP.nLongitude < 0
        Dim l, frac As Double
        l = Math.Abs(TP.nLongitude)
        CmbLongDeg.Text = Int(l)
        frac = l - Int(l)

        If Not RbnMinSec.Checked Then
            frac = frac * 100 'Decimal Minutes ( 25/100 or 1/4000526 etc.)
            CmbLongMin.Text = Format(Int(frac), "00")
            frac = frac - Int(frac)
            frac = frac * 10
            CmbLongSec.Text = CInt(frac)
            ' CInt rounds, so a thousandths part of 9.5 or more becomes 10; it carries into the
            ' hundredths, and 100 hundredths carry into the degrees, so 31.9996 shows as 32, 0, 0.
            If CmbLongSec.Text = 10 Then
                CmbLongSec.Text = 0
                CmbLongMin.Text = Val(CmbLongMin.Text) + 1
                If CmbLongMin.Text = 100 Then
                    CmbLongMin.Text = 0
                    CmbLongDeg.Text = Val(CmbLongDeg.Text) + 1
                End If
            End If

        ElseIf RbnMinSec.Checked = bMinSec Then
            frac = frac * 60
            CmbLongMin.Text = Format(Int(frac), "00")
            frac = frac - Int(frac)
            frac = frac * 60
            CmbLongSec.Text = Format(CInt(frac), "00")
            ' Rounded seconds reach 60 from 59.5 upward; the carry adds a minute, and 60 minutes
            ' add a degree.
            If CmbLongSec.Text = 60 Then
                CmbLongSec.Text = 0
                CmbLongMin.Text = Val(CmbLongMin.Text) + 1
                If CmbLongMin.Text = 60 Then
                    CmbLongMin.Text = 0
                    CmbLongDeg.Text = Val(CmbLongDeg.Text) + 1
                End If
            End If
        End If
        ' Latitude uses the same split and carry as longitude, with zero and positive values
        ' counted as North.
        RbnNorth.Checked = TP.nLatitude >= 0
        RbnSouth.Checked = TP.nLatitude < 0
        l = Math.Abs(TP.nLatitude)
        CmbLatDeg.Text = Int(l)
        frac = l - Int(l)

        If Not RbnMinSec.Checked Then
            frac = frac * 100 'Decimal Minutes ( 25/100 or 1/4000526 etc.)
            CmbLatMin.Text = Format(Int(frac), "00")
            frac = frac - Int(frac)
            frac = frac * 10
            CmbLatSec.Text = Format(CInt(frac), "0")
            If CmbLatSec.Text = 10 Then
                CmbLatSec.Text = 0
                CmbLatMin.Text = Val(CmbLatMin.Text) + 1
                If CmbLatMin.Text = 100 Then
                    CmbLatMin.Text = 0
                    CmbLatDeg.Text = Val(CmbLatDeg.Text) + 1
                End If
            End If

        ElseIf RbnMinSec.Checked = bMinSec Then
            frac = frac * 60
            CmbLatMin.Text = Format(Int(frac), "00")
            frac = frac - Int(frac)
            frac = frac * 60
            CmbLatSec.Text = Format(CInt(frac), "00")
            If CmbLatSec.Text = 60 Then
                CmbLatSec.Text = 0
                CmbLatMin.Text = Val(CmbLatMin.Text) + 1
                If CmbLatMin.Text = 60 Then
                    CmbLatMin.Text = 0
                    CmbLatDeg.Text = Val(CmbLatDeg.Text) + 1
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Used by Load to fill the combos from the text boxes while NoEvents is raised.
    ''' </summary>
    Private Sub Refresh_Location_Interface()
        NoEvents = True
        ReCalculate_Minutes_Seconds_or_Decimal()
        NoEvents = False
    End Sub


    ''' <summary>
    ''' Rebuilds the signed decimal values from the combos and direction buttons. In decimal mode
    ''' 31, 77, 6 gives 31.776. In Min &amp;&amp; Sec mode 34, 46, 54 gives 34 + 46/60 + 54/3600 =
    ''' 34.7817 to four places. NoEvents stays raised while the text boxes are written, so their
    ''' handlers do not re-split the value and overwrite the combo the user is editing.
    ''' </summary>
    Private Sub ReCalculate_Location()
        Const bMinSec As Boolean = True
        NoEvents = True
        Dim a As CSS.PlaceProperties

        If Not RbnMinSec.Checked Then
            a.nLongitude = Val(CmbLongDeg.Text) + Val(CmbLongMin.Text) / 100 + Val(CmbLongSec.Text) / 1000
            a.nLatitude = Val(CmbLatDeg.Text) + Val(CmbLatMin.Text) / 100 + Val(CmbLatSec.Text) / 1000
        ElseIf RbnMinSec.Checked = bMinSec Then
            a.nLongitude = Val(CmbLongDeg.Text) + Val(CmbLongMin.Text) / 60 + Val(CmbLongSec.Text) / 3600
            a.nLatitude = Val(CmbLatDeg.Text) + Val(CmbLatMin.Text) / 60 + Val(CmbLatSec.Text) / 3600
        End If

        ' The combos hold magnitudes only; the sign comes from South and East.
        If RbnSouth.Checked Then a.nLatitude = -a.nLatitude
        If RbnEast.Checked Then a.nLongitude = -a.nLongitude

        TxtLongitude.Text = a.nLongitude
        TxtLatitude.Text = a.nLatitude
        NoEvents = False
    End Sub

    ''' <summary>
    ''' Handles all four direction buttons. A direction set by code, as in
    ''' ReCalculate_Minutes_Seconds_or_Decimal, comes from an unfocused button and only updates
    ''' North and West; a click by the user re-signs the decimal value.
    ''' </summary>
    Private Sub RbnEast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbnWest.CheckedChanged, RbnSouth.CheckedChanged, RbnNorth.CheckedChanged, RbnEast.CheckedChanged
        West = RbnWest.Checked
        North = RbnNorth.Checked
        If sender.Focused Then
            ReCalculate_Location()
            LocationTableChanged = True
        End If
    End Sub

    Private Sub frmEditLocationRec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' TempTp is filled from the stored row before any control is touched; GetTP falls back to
        ' frmMain.conLocation if reading the row fails.
        TempTp = GetTP()

        Init_Location_Interface()
        SetLanguage()

        ' Setting the text boxes here does not split them yet, because NoEvents is still True;
        ' Refresh_Location_Interface does that once, after DecimalOrMinutes has built the lists
        ' for the current mode.
        With dvLocations(FrmLocationsList.SelRowIndex)
            TxtLongitude.Text = .Item("Longitude")
            TxtLatitude.Text = .Item("Latitude")
            txtHebrewName.Text = .Item("Hebrew")
            txtEnglishName.Text = .Item("English")
            txtTimeZone.Text = .Item("TimeZone")
            TxtPlaceHeight.Text = .Item("PlaceHeight")
            TxtSecondAdditionSunrise.Text = .Item("Seconds_addition_to_Sunrise").ToString
            TxtSecondAdditionSunset.Text = .Item("Seconds_addition_to_Sunset").ToString
            CmbRegion.Text = .Item("Region")
            cmbCandleLight.Text = .Item("Candle_Light_Time")
            lblID.Text = .Item("ID").ToString
            ChkConsiderHeightOnSunset.Checked = .Item("Consider_Height_On_Sunset")
        End With
        DecimalOrMinutes(Not RbnMinSec.Checked)
        Refresh_Location_Interface()

        NoEvents = False
    End Sub

    Private Sub Init_Location_Interface()
        ' Degree lists run from 0 to 180 for longitude and from 0 to 90 for latitude; the
        ' direction is chosen separately with the radio buttons.
        For i As Int16 = 0 To 180
            CmbLongDeg.Items.Add(i.ToString)
        Next i
        For i As Int16 = 0 To 90
            CmbLatDeg.Items.Add(i.ToString)
        Next i
        CmbRegion.Items.Add("Israel")
        CmbRegion.Items.Add("US")
        CmbRegion.Items.Add("Canada")
        CmbRegion.Items.Add("Europe")
        CmbRegion.Items.Add("Australasia")
        CmbRegion.Items.Add("Cairo")
        CmbRegion.Items.Add("Else")
    End Sub

    ''' <summary>
    ''' Builds a place record from the stored row, not from the form's controls, so unsaved edits
    ''' made here are left out. Any exception while reading or converting a column, such as a DBNull
    ''' passed to CStr or CBool, makes it return frmMain.conLocation instead.
    ''' </summary>
    Private Function GetTP() As CSS.PlaceProperties
        Dim r As DataRowView

        Try
            r = dvLocations(FrmLocationsList.SelRowIndex)
            GetTP.HebName = CStr(r.Item("Hebrew"))
            GetTP.EngName = CStr(r.Item("English"))
            GetTP.iHeight = Val(r.Item("PlaceHeight"))
            GetTP.Seconds_addition_to_Sunrise = CStr((r.Item("Seconds_addition_to_Sunrise").ToString))
            GetTP.Seconds_addition_to_Sunset = CStr((r.Item("Seconds_addition_to_Sunset").ToString))
            GetTP.ConsiderHeightOnSunset = CBool((r.Item("Consider_Height_On_Sunset")))
            GetTP.Candle_Light_Time = CInt(Val(r.Item("Candle_Light_Time").ToString))
            GetTP.nLatitude = CSng(Val(r.Item("Latitude")))
            GetTP.nLongitude = CSng(Val(r.Item("Longitude")))
            GetTP.nTimeZone = CSng(Val(r.Item("TimeZone")))
            GetTP.sRegion = CStr(r.Item("Region"))
        Catch ex As Exception
            GetTP = frmMain.conLocation
        End Try

    End Function

    ''' <summary>
    ''' Clears and refills the minute and second lists for the chosen mode: 00 to 59 for both in Min
    ''' &amp;&amp; Sec mode, or 00 to 99 hundredths and 0 to 9 thousandths in decimal mode. The unit
    ''' captions set here replace those from SetLanguage.
    ''' </summary>
    Private Sub DecimalOrMinutes(ByVal bDecimal As Boolean)
        CmbLatMin.Items.Clear()
        CmbLatSec.Items.Clear()
        CmbLongMin.Items.Clear()
        CmbLongSec.Items.Clear()
        If Not bDecimal Then
            For i As Int16 = 0 To 59
                CmbLatMin.Items.Add(Format(i, "00"))
                CmbLatSec.Items.Add(Format(i, "00"))
                CmbLongMin.Items.Add(Format(i, "00"))
                CmbLongSec.Items.Add(Format(i, "00"))
            Next i
            LblDegLat.Text = "Deg"
            LblDegLong.Text = "Deg"
            LblMinLat.Text = "Min"
            LblMinLong.Text = "Min"
            LblSecLat.Text = "Sec"
            LblSecLong.Text = "Sec"
        Else
            LblDegLat.Text = "מעלות"
            LblDegLong.Text = "מעלות"
            LblMinLat.Text = "מאיות"
            LblMinLong.Text = "מאיות"
            LblSecLat.Text = "אלפיות"
            LblSecLong.Text = "אלפיות"
            For i As Int16 = 0 To 99
                CmbLatMin.Items.Add(Format(i, "00"))
                CmbLongMin.Items.Add(Format(i, "00"))
            Next i
            For i As Int16 = 0 To 9
                CmbLatSec.Items.Add(i.ToString)
                CmbLongSec.Items.Add(i.ToString)
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Writes the controls into the selected row first, then builds the same values as a place
    ''' record for FrmLocationsList.SignSelectPlace. Text goes straight into the row's columns, and
    ''' the DataTable converts it to each column's type.
    ''' </summary>
    Private Sub Confirm()
        With dvLocations(FrmLocationsList.SelRowIndex)
            .Item("Longitude") = TxtLongitude.Text
            .Item("Latitude") = TxtLatitude.Text
            .Item("Hebrew") = txtHebrewName.Text
            .Item("English") = txtEnglishName.Text
            .Item("TimeZone") = txtTimeZone.Text
            .Item("PlaceHeight") = TxtPlaceHeight.Text
            .Item("Seconds_addition_to_Sunrise") = TxtSecondAdditionSunrise.Text
            .Item("Seconds_addition_to_Sunset") = TxtSecondAdditionSunset.Text
            .Item("Region") = CmbRegion.Text
            .Item("Candle_Light_Time") = Val(cmbCandleLight.Text)
            ' A place just added has no ID yet, and Val stores 0 for it.
            .Item("ID") = Val(lblID.Text)
            .Item("Consider_Height_On_Sunset") = ChkConsiderHeightOnSunset.Checked

        End With
        'Sign the location in the array
        Dim TP As CSS.PlaceProperties = New CSS.PlaceProperties
        ' Val reads the numeric fields as GetTP does, so non-numeric text becomes 0 here.
        TP.nLongitude = Val(TxtLongitude.Text)
        TP.nLatitude = Val(TxtLatitude.Text)
        TP.HebName = txtHebrewName.Text
        TP.EngName = txtEnglishName.Text
        TP.nTimeZone = Val(txtTimeZone.Text)
        TP.iHeight = Val(TxtPlaceHeight.Text)
        TP.Seconds_addition_to_Sunrise = TxtSecondAdditionSunrise.Text
        TP.Seconds_addition_to_Sunset = TxtSecondAdditionSunset.Text
        TP.ConsiderHeightOnSunset = ChkConsiderHeightOnSunset.Checked
        TP.sRegion = CmbRegion.Text
        TP.Candle_Light_Time = CInt(Val(cmbCandleLight.Text))

        ' AcceptChanges clears the row's modified state before SignSelectPlace and SaveLocationsDt
        ' run, so nothing after this point can find these edits through RowState.
        DtLocations.AcceptChanges()

        FrmLocationsList.SignSelectPlace(TP)
        LocationTableChanged = True
        frmMain.SaveLocationsDt()
    End Sub

    ''' <summary>
    ''' The dialog is not opened if LocationTableChanged is still set after AlramAboutChange. TempTp
    ''' is reloaded from the stored row for the dialog, and whatever sunrise addition TempTp holds
    ''' when the dialog closes is copied into the text box; it reaches the row only through Confirm.
    ''' </summary>
    Private Sub btnEditSunriseData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSunriseData.Click
        FrmLocationsList.AlramAboutChange()
        If LocationTableChanged Then Exit Sub
        TempTp = GetTP()
        frmCreate_Real_Sunrise_Set_Data.frmSunMode = "Sunrise"
        frmCreate_Real_Sunrise_Set_Data.ShowDialog()
        TxtSecondAdditionSunrise.Text = TempTp.Seconds_addition_to_Sunrise
    End Sub

    ''' <summary>
    ''' Same flow as the sunrise button, for the sunset addition.
    ''' </summary>
    Private Sub btnEditSunsetData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSunsetData.Click
        FrmLocationsList.AlramAboutChange()
        If LocationTableChanged Then Exit Sub
        TempTp = GetTP()
        frmCreate_Real_Sunrise_Set_Data.frmSunMode = "Sunset"
        frmCreate_Real_Sunrise_Set_Data.ShowDialog()
        TxtSecondAdditionSunset.Text = TempTp.Seconds_addition_to_Sunset
    End Sub

    ''' <summary>
    ''' Confirm writes the row and saves it before the list title is updated and the form closes.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Confirm()
        LocationTableChanged = True
        FrmLocationsList.UpdateTitle()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is written back, because the row changes only in Confirm; closing here drops the
    ''' edits, though editing may already have raised LocationTableChanged.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
