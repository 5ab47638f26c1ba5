' Builds the options form's left-hand column of image buttons and handles the location pickers.
' CreateSelViewButtons must run before any click, because All_Buttons_Click compares the incoming
' name with the Name of each ucRbn field that it creates. A click selects the matching tab page,
' saves the button's name in My.Settings and passes that button to SetUcBtnState. Choosing a
' region filters the dvLocations view. Choosing a place turns its row into a PlaceProperties,
' stores it in frmMain.conLocation and calls frmMain.aaRefresh.
Imports System.Windows.Forms
Imports System
Imports ObneDex.My.Resources
Imports Zmanim_Info_2013.CSS

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents rb_vo_Daily_Privolia As System.Windows.Forms.RadioButton
    Friend WithEvents rb_vo_Privolia_French As System.Windows.Forms.RadioButton
    Friend WithEvents rb_vo_Daily_Privolia_French As System.Windows.Forms.RadioButton
    Friend WithEvents rb_vo_Privolia_Weekly_Calendar As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Every button shares the same normal and active bitmaps and wraps one rbn control, which
    ''' supplies its text, name and visibility tag.
    ''' </summary>
    Private Sub CreateSelViewButtons()
        Dim btnImage As Bitmap = rbnOption_Normal
        Dim btnActiveImage As Bitmap = RbnOption_Active

        ucRbnExport = New ucBtn(btnImage, Nothing, btnActiveImage, rbnExport)
        ucRbnMethodZmanim = New ucBtn(btnImage, Nothing, btnActiveImage, rbnMethodZmanim)
        ucRbnSelectZmanim = New ucBtn(btnImage, Nothing, btnActiveImage, rbnSelectZmanim)
        ucRbnView_a_Accessibility = New ucBtn(btnImage, Nothing, btnActiveImage, rbnView_a_Accessibility)
        ucRbnLanguage = New ucBtn(btnImage, Nothing, btnActiveImage, rbnLanguage)
        ucRbnUpdates_License = New ucBtn(btnImage, Nothing, btnActiveImage, rbnLicense)
        ucRbnAbout = New ucBtn(btnImage, Nothing, btnActiveImage, rbnAbout)
        ucRbnShonot = New ucBtn(btnImage, Nothing, btnActiveImage, rbnShonot)
        ucRbnSummerTime = New ucBtn(btnImage, Nothing, btnActiveImage, rbnSummerTime)
        ucRbnLocation = New ucBtn(btnImage, Nothing, btnActiveImage, rbnLocation)
        ucRbnViewOptions = New ucBtn(btnImage, Nothing, btnActiveImage, rbnViewOptions)

        ' Outside Full mode, three categories get the marker tag that InitUcBtn uses to hide them,
        ' while rbnShonot's tag is cleared so it stays shown.
        If frmMain.conMode <> enumGuiLevel.Full Then
            rbnExport.Tag = "לא גמור"
            rbnShonot.Tag = ""
            rbnViewOptions.Tag = "לא גמור"
            rbnView_a_Accessibility.Tag = "לא גמור"
        End If

        InitUcBtn(ucRbnExport, rbnExport)
        InitUcBtn(ucRbnMethodZmanim, rbnMethodZmanim)
        InitUcBtn(ucRbnSelectZmanim, rbnSelectZmanim)
        InitUcBtn(ucRbnView_a_Accessibility, rbnView_a_Accessibility)
        InitUcBtn(ucRbnLanguage, rbnLanguage)
        InitUcBtn(ucRbnUpdates_License, rbnLicense)
        InitUcBtn(ucRbnAbout, rbnAbout)
        InitUcBtn(ucRbnShonot, rbnShonot)
        InitUcBtn(ucRbnSummerTime, rbnSummerTime)
        InitUcBtn(ucRbnLocation, rbnLocation)
        InitUcBtn(ucRbnViewOptions, rbnViewOptions)

    End Sub

    ''' <summary>
    ''' The name "uc" + cnt.Name is the key that All_Buttons_Click matches and that Controls.Item
    ''' later looks up.
    ''' </summary>
    Private Sub InitUcBtn(ByVal ucBtn1 As ucBtn, ByVal cnt As Control)
        With ucBtn1
            .Font = New System.Drawing.Font("Arial", 13.0!, System.Drawing.FontStyle.Regular)
            .ForeColor = System.Drawing.Color.White
            .prText = cnt.Text
            .Name = "uc" + cnt.Name
            .prIsRbn = True
            .prTextAlign = ContentAlignment.MiddleRight
            .BackgroundImageLayout = ImageLayout.Stretch
            pnlRbnOptions.Controls.Add(ucBtn1)
            ' Each new button is brought to the front before it gets Dock Top, so the buttons
            ' stack downward in the order InitUcBtn is called.
            .BringToFront()
            AddHandler .btn_Click, AddressOf All_Buttons_Click
            ' Only the exact marker string hides a button; any other tag, including an empty one,
            ' leaves it visible.
            .Visible = Not cnt.Tag = "לא גמור"
            .Dock = DockStyle.Top
        End With
    End Sub
    Public Sub All_Buttons_Click(ByVal str As String)
        Select Case str
            Case ucRbnExport.Name : Tc1.SelectedTab = tpExport
            Case ucRbnMethodZmanim.Name : Tc1.SelectedTab = tpMethod
            Case ucRbnSelectZmanim.Name : Tc1.SelectedTab = tpSelectZmanim
            Case ucRbnView_a_Accessibility.Name : Tc1.SelectedTab = tpView_a_Accessibility
            Case ucRbnLanguage.Name : Tc1.SelectedTab = tpInterface
            Case ucRbnUpdates_License.Name
                Tc1.SelectedTab = tpLicense
                tpLicenseUpdates_Selected(frmMain.conLicense_Stage)
            Case ucRbnAbout.Name : Tc1.SelectedTab = tpAbout
            Case ucRbnShonot.Name : Tc1.SelectedTab = tpShonot
            Case ucRbnSummerTime.Name : Tc1.SelectedTab = tpSummerTime
            Case ucRbnLocation.Name : Tc1.SelectedTab = TpLocation
            Case ucRbnView_a_Accessibility.Name : Tc1.SelectedTab = tpView_a_Accessibility
            Case ucRbnViewOptions.Name : Tc1.SelectedTab = tpViewOptions

        End Select

        ' The trimmed name is saved so the selection persists, and the same name finds the button
        ' in pnlRbnOptions to mark it active.
        My.Settings.ucRbnName = str.Trim
        SetUcBtnState(DirectCast(pnlRbnOptions.Controls.Item(My.Settings.ucRbnName), ucBtn))
    End Sub

    Private Sub CmbSortRegion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSortRegion.SelectedIndexChanged
        ' The Focused check makes the handler react only to user selection, not to Text or index
        ' changes made in code.
        If Not CmbSortRegion.Focused Then Exit Sub

        My.Settings.Region = CmbSortRegion.Text
        dvLocations.Sort = cmbLocations.DisplayMember
        ' Apostrophes are doubled so the region stays one quoted literal in the filter expression,
        ' e.g. O'Hara becomes 'O''Hara'.
        dvLocations.RowFilter = "Region = '" & CmbSortRegion.Text.Replace("'", "''") & "'"
        cmbLocations.Text = ""
    End Sub
    Private Sub cmbLocations_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocations.SelectedIndexChanged
        If Not cmbLocations.Focused Then Exit Sub

        frmMain.conLocation = GetTP()
        frmMain.aaRefresh()
    End Sub
    ''' <summary>
    ''' Reads the row at cmbLocations.SelectedIndex from dvLocations, so the combo's item order must
    ''' match the view's sorted and filtered rows.
    ''' </summary>
    Private Function GetTP() As PlaceProperties
        Dim TP As New PlaceProperties
        With dvLocations.Item(cmbLocations.SelectedIndex)
            TP.HebName = .Item("Hebrew").ToString
            TP.EngName = .Item("English").ToString
            ' Val reads only a leading number, so a missing or non-numeric height gives 0.
            TP.iHeight = CInt(Val(.Item("PlaceHeight")))
            TP.Seconds_addition_to_Sunrise = .Item("Seconds_addition_to_Sunrise").ToString
            TP.Seconds_addition_to_Sunset = .Item("Seconds_addition_to_Sunset").ToString
            TP.ConsiderHeightOnSunset = CBool(.Item("Consider_Height_On_Sunset"))

            Dim Candle As Single = CSng(Val(.Item("Candle_Light_Time")))
            ' A zero or unparsable candle-lighting value falls back to 30.
            If Candle = 0 Then Candle = 30
            TP.Candle_Light_Time = CInt(Candle)

            TP.nLatitude = CSng(Val(.Item("Latitude")))
            TP.nLongitude = CSng(Val(.Item("Longitude")))
            TP.nTimeZone = CSng(Val(.Item("TimeZone")))
            TP.sRegion = CStr(.Item("Region"))

        End With

        Return TP
    End Function
End Class
