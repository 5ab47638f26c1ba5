<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbnAbout As System.Windows.Forms.RadioButton
    Friend WithEvents pnlRbnOptions As System.Windows.Forms.Panel
    Friend WithEvents rbnLicense As System.Windows.Forms.RadioButton
    Friend WithEvents rbnLanguage As System.Windows.Forms.RadioButton
    Friend WithEvents rbnView_a_Accessibility As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSelectZmanim As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMethodZmanim As System.Windows.Forms.RadioButton
    Friend WithEvents rbnExport As System.Windows.Forms.RadioButton
    Friend WithEvents lblAdvanceOptions As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlLanguage As System.Windows.Forms.Panel
    Friend WithEvents rbnHebrew As System.Windows.Forms.RadioButton
    Friend WithEvents rbnEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents lblT0 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Tc1 As System.Windows.Forms.TabControl
    Friend WithEvents tpAbout As System.Windows.Forms.TabPage
    Friend WithEvents tpInterface As System.Windows.Forms.TabPage
    Friend WithEvents tpMethod As System.Windows.Forms.TabPage
    Friend WithEvents lblZmanimFileName As System.Windows.Forms.Label
    Friend WithEvents btnOpenOtherMetod As System.Windows.Forms.Button
    Friend WithEvents tpNull As System.Windows.Forms.TabPage
    Friend WithEvents tpLicense As System.Windows.Forms.TabPage
    Friend WithEvents txtSerialCode As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialCode As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents tpSelectZmanim As System.Windows.Forms.TabPage
    Friend WithEvents btnEditZmanimFile As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rbnAdvance As System.Windows.Forms.RadioButton
    Friend WithEvents rbnPremium As System.Windows.Forms.RadioButton
    Friend WithEvents rbnFree As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rbnSummerTime As System.Windows.Forms.RadioButton
    Friend WithEvents tpSummerTime As System.Windows.Forms.TabPage
    Friend WithEvents rbnSummerAuto As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSummerAlways As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWinterAlways As System.Windows.Forms.RadioButton
    Friend WithEvents rbnLocation As System.Windows.Forms.RadioButton
    Friend WithEvents TpLocation As System.Windows.Forms.TabPage
    Friend WithEvents btnGlob As System.Windows.Forms.Button
    Friend WithEvents cmbLocations As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSortRegion As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtManagerCode As System.Windows.Forms.TextBox
    Friend WithEvents lblManagerCode As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSendMail As System.Windows.Forms.Button
    Friend WithEvents lblExplanation As System.Windows.Forms.Label
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents tpView_a_Accessibility As System.Windows.Forms.TabPage
    Friend WithEvents rbnLTR As System.Windows.Forms.RadioButton
    Friend WithEvents rbnRTL As System.Windows.Forms.RadioButton
    Friend WithEvents pnlOtherMethod As System.Windows.Forms.Panel
    Friend WithEvents btnDayNamePro As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents rbnShonot As System.Windows.Forms.RadioButton
    Friend WithEvents tpShonot As System.Windows.Forms.TabPage
    Friend WithEvents chkCopyColumnsNames As System.Windows.Forms.CheckBox
    Friend WithEvents chkMainTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplayYomTov As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ChkShowZmanimInCalendars As System.Windows.Forms.CheckBox
    Friend WithEvents lblt1 As System.Windows.Forms.Label
    Friend WithEvents lblt4 As System.Windows.Forms.Label
    Friend WithEvents pnlSelectZmanim As System.Windows.Forms.Panel
    Friend WithEvents lblt5 As System.Windows.Forms.Label
    Friend WithEvents lblt7 As System.Windows.Forms.Label
    Friend WithEvents lblt3 As System.Windows.Forms.Label
    Friend WithEvents lblt8 As System.Windows.Forms.Label
    Friend WithEvents lblt6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents chkShowAstronomyData As System.Windows.Forms.CheckBox
    Friend WithEvents btnCopyForm As Button
    Friend WithEvents rbnViewOptions As RadioButton
    Friend WithEvents tpViewOptions As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents tcViewOptions As TabControl
    Friend WithEvents tpViewOptions_Daily As TabPage
    Friend WithEvents tpViewOptions_Weekly As TabPage
    Friend WithEvents tpViewOptions_Monthly As TabPage
    Friend WithEvents tpViewOptions_Yearly As TabPage
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lbl_לא_ניתן_לשינוי_במצב_חינמי As Label
    Friend WithEvents rb_vo_Weekly_Zmanim As RadioButton
    Friend WithEvents rb_vo_Daily_Astro As RadioButton
    Friend WithEvents rb_vo_Daily_Zmanim As RadioButton
    Friend WithEvents rb_vo_Weekly_Calendar As RadioButton
    Friend WithEvents rb_vo_Monthly_Calendar As RadioButton
    Friend WithEvents rb_vo_Monthly_Zmanim As RadioButton
    Friend WithEvents rb_vo_Yearly_Moladot As RadioButton
    Friend WithEvents rb_vo_Year_Properties As RadioButton
    Friend WithEvents rb_vo_Yearly_Shabat_4_Cities As RadioButton
    Friend WithEvents rb_vo_Yearly_Calendar As RadioButton
    Friend WithEvents rb_vo_Yearly_Zmanim As RadioButton
    Friend WithEvents rb_vo_Yearly_Shabatot_a_Chagim_Zmanim As RadioButton
    Friend WithEvents tpExport As TabPage
    Friend WithEvents lblFileName As Label
    Friend WithEvents btnExport As Button
    Friend WithEvents lblHebEnd As Label
    Friend WithEvents lblHebStart As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblt9 As Label
    Friend WithEvents dtpEnd As DateTimePicker
    Friend WithEvents dtpStart As DateTimePicker
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents pnlExport As Panel
    Friend WithEvents rb_vo_NewViews As RadioButton
    Friend WithEvents rb_vo_BetterViewData As RadioButton
    Friend WithEvents btnOpenProcess As System.Windows.Forms.Button
    Friend WithEvents rbnExcelFile2003 As RadioButton
    Friend WithEvents rbnTxtFile As RadioButton
    Friend WithEvents pnlAdvanceExport As Panel
    Friend WithEvents lblLastMessage As Label
    Friend WithEvents chkShowIcon As CheckBox
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents lblEmail As Label
    Friend WithEvents pnlShonot As System.Windows.Forms.Panel
    Friend WithEvents chkShowPrivateEvents As CheckBox
    Friend WithEvents rb_vo_Tkufat_Real As RadioButton
    Friend WithEvents rb_vo_Tkufat_RavAda As RadioButton
    Friend WithEvents rb_vo_Tkufat_Shemuel As RadioButton
    Friend WithEvents rb_vo_Moladot_Classic As RadioButton
    Friend WithEvents btnOpenLevana As Button
    Friend WithEvents btnOpenTokachinski As Button
    Friend WithEvents btnOpenEurope As Button
    Friend WithEvents btnOpenSefardi As Button
    Friend WithEvents btnOpenAshkenzi As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents btnEditRefTable As Button
    Friend WithEvents chkSpecialAltitudeForAnyDay As CheckBox
    Friend WithEvents rb_vo_Daily_Hamodia As RadioButton
    Friend WithEvents rb_vo_Hamodia_French As RadioButton
    Friend WithEvents rb_vo_Daily_Hamodia_French As RadioButton
    Friend WithEvents rb_vo_Hamodia_Weekly_Calendar As System.Windows.Forms.RadioButton
    Friend WithEvents chk_Return_Midnight_If_No_Setting As System.Windows.Forms.CheckBox
    Friend WithEvents lblObnoLia As System.Windows.Forms.Label

    Private ucRbnExport As ucBtn
    Private ucRbnMethodZmanim As ucBtn
    Private ucRbnSelectZmanim As ucBtn
    Private ucRbnView_a_Accessibility As ucBtn
    Private ucRbnLanguage As ucBtn
    Private ucRbnUpdates_License As ucBtn
    Private ucRbnAbout As ucBtn
    Private ucRbnShonot As ucBtn
    Private ucRbnSummerTime As ucBtn
    Private ucRbnViewOptions As ucBtn
    Private ucRbnLocation As ucBtn

    Dim LastMessage As String

End Class
