Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Add_Plus_Minus_Sign() As Boolean
            Get
                Return CType(Me("Add_Plus_Minus_Sign"),Boolean)
            End Get
            Set
                Me("Add_Plus_Minus_Sign") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MyLandscape() As Boolean
            Get
                Return CType(Me("MyLandscape"),Boolean)
            End Get
            Set
                Me("MyLandscape") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MyPaperSize() As Global.System.Drawing.Printing.PaperSize
            Get
                Return CType(Me("MyPaperSize"),Global.System.Drawing.Printing.PaperSize)
            End Get
            Set
                Me("MyPaperSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SelPrinterName() As String
            Get
                Return CType(Me("SelPrinterName"),String)
            End Get
            Set
                Me("SelPrinterName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property ucDaily_FontSize() As Single
            Get
                Return CType(Me("ucDaily_FontSize"),Single)
            End Get
            Set
                Me("ucDaily_FontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property ucWeekly_FontSize() As Single
            Get
                Return CType(Me("ucWeekly_FontSize"),Single)
            End Get
            Set
                Me("ucWeekly_FontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property ucMnthly_FontSize() As Single
            Get
                Return CType(Me("ucMnthly_FontSize"),Single)
            End Get
            Set
                Me("ucMnthly_FontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property ucYearly_FontSize() As Single
            Get
                Return CType(Me("ucYearly_FontSize"),Single)
            End Get
            Set
                Me("ucYearly_FontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ירושלים")>  _
        Public Property PlaceName() As String
            Get
                Return CType(Me("PlaceName"),String)
            End Get
            Set
                Me("PlaceName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Period() As Byte
            Get
                Return CType(Me("Period"),Byte)
            End Get
            Set
                Me("Period") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Israel")>  _
        Public Property Region() As String
            Get
                Return CType(Me("Region"),String)
            End Get
            Set
                Me("Region") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AutoLanguageSelection() As Boolean
            Get
                Return CType(Me("AutoLanguageSelection"),Boolean)
            End Get
            Set
                Me("AutoLanguageSelection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DisplayYomTov() As Boolean
            Get
                Return CType(Me("DisplayYomTov"),Boolean)
            End Get
            Set
                Me("DisplayYomTov") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ashkenazi.UniZman")>  _
        Public Property ZmanimFileName() As String
            Get
                Return CType(Me("ZmanimFileName"),String)
            End Get
            Set
                Me("ZmanimFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property InterfaceLanguage() As Byte
            Get
                Return CType(Me("InterfaceLanguage"),Byte)
            End Get
            Set
                Me("InterfaceLanguage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1024, 768")>  _
        Public Property MeSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("MeSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("MeSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Clock() As Byte
            Get
                Return CType(Me("Clock"),Byte)
            End Get
            Set
                Me("Clock") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TextLanguage() As Byte
            Get
                Return CType(Me("TextLanguage"),Byte)
            End Get
            Set
                Me("TextLanguage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CopyColumnsNames() As Boolean
            Get
                Return CType(Me("CopyColumnsNames"),Boolean)
            End Get
            Set
                Me("CopyColumnsNames") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CopyMainTitle() As Boolean
            Get
                Return CType(Me("CopyMainTitle"),Boolean)
            End Get
            Set
                Me("CopyMainTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property SomeDaysPerTable() As Integer
            Get
                Return CType(Me("SomeDaysPerTable"),Integer)
            End Get
            Set
                Me("SomeDaysPerTable") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Special_altitude_Sunrise_Sunset() As Boolean
            Get
                Return CType(Me("Special_altitude_Sunrise_Sunset"),Boolean)
            End Get
            Set
                Me("Special_altitude_Sunrise_Sunset") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Calendar")>  _
        Public Property ucDailyCal1_ViewOption() As String
            Get
                Return CType(Me("ucDailyCal1_ViewOption"),String)
            End Get
            Set
                Me("ucDailyCal1_ViewOption") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Calendar")>  _
        Public Property ucWeeklyCal1_ViewOption() As String
            Get
                Return CType(Me("ucWeeklyCal1_ViewOption"),String)
            End Get
            Set
                Me("ucWeeklyCal1_ViewOption") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Calendar")>  _
        Public Property ucMonthlyCal1_ViewOption() As String
            Get
                Return CType(Me("ucMonthlyCal1_ViewOption"),String)
            End Get
            Set
                Me("ucMonthlyCal1_ViewOption") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Calendar")>  _
        Public Property ucYearlyCal1_ViewOption() As String
            Get
                Return CType(Me("ucYearlyCal1_ViewOption"),String)
            End Get
            Set
                Me("ucYearlyCal1_ViewOption") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("אשכנז")>  _
        Public Property Nusach() As String
            Get
                Return CType(Me("Nusach"),String)
            End Get
            Set
                Me("Nusach") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PersonalFileName() As String
            Get
                Return CType(Me("PersonalFileName"),String)
            End Get
            Set
                Me("PersonalFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300, 200")>  _
        Public Property Calendar_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("Calendar_Size"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Calendar_Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 100")>  _
        Public Property Calendar_Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Calendar_Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Calendar_Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RightToLeft")>  _
        Public Property Calendar_RightToLeft() As String
            Get
                Return CType(Me("Calendar_RightToLeft"),String)
            End Get
            Set
                Me("Calendar_RightToLeft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hebrew")>  _
        Public Property Calendar_Type() As String
            Get
                Return CType(Me("Calendar_Type"),String)
            End Get
            Set
                Me("Calendar_Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Calendar_HebAndCivil() As Boolean
            Get
                Return CType(Me("Calendar_HebAndCivil"),Boolean)
            End Get
            Set
                Me("Calendar_HebAndCivil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("333")>  _
        Public Property Daily_Comments_Width() As Integer
            Get
                Return CType(Me("Daily_Comments_Width"),Integer)
            End Get
            Set
                Me("Daily_Comments_Width") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("333")>  _
        Public Property Daily_Table_Width() As Integer
            Get
                Return CType(Me("Daily_Table_Width"),Integer)
            End Get
            Set
                Me("Daily_Table_Width") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("333")>  _
        Public Property Daily_Calendar_Height() As Integer
            Get
                Return CType(Me("Daily_Calendar_Height"),Integer)
            End Get
            Set
                Me("Daily_Calendar_Height") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hebrew")>  _
        Public Property sel_Calendar_Type() As String
            Get
                Return CType(Me("sel_Calendar_Type"),String)
            End Get
            Set
                Me("sel_Calendar_Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("RightToLeft")>  _
        Public Property Sel_RightToLeft() As String
            Get
                Return CType(Me("Sel_RightToLeft"),String)
            End Get
            Set
                Me("Sel_RightToLeft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DayNameProperties() As String
            Get
                Return CType(Me("DayNameProperties"),String)
            End Get
            Set
                Me("DayNameProperties") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowZmanimInCalendars() As Boolean
            Get
                Return CType(Me("ShowZmanimInCalendars"),Boolean)
            End Get
            Set
                Me("ShowZmanimInCalendars") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowAstronomyData() As Boolean
            Get
                Return CType(Me("ShowAstronomyData"),Boolean)
            End Get
            Set
                Me("ShowAstronomyData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("AllYear")>  _
        Public Property EventsFileName() As String
            Get
                Return CType(Me("EventsFileName"),String)
            End Get
            Set
                Me("EventsFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12")>  _
        Public Property PrintingFontSize() As Single
            Get
                Return CType(Me("PrintingFontSize"),Single)
            End Get
            Set
                Me("PrintingFontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MuteSounds() As Boolean
            Get
                Return CType(Me("MuteSounds"),Boolean)
            End Get
            Set
                Me("MuteSounds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property AudioPerShabatFileName() As String
            Get
                Return CType(Me("AudioPerShabatFileName"),String)
            End Get
            Set
                Me("AudioPerShabatFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Round_Rule() As Byte
            Get
                Return CType(Me("Round_Rule"),Byte)
            End Get
            Set
                Me("Round_Rule") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property zalvaria() As Boolean
            Get
                Return CType(Me("zalvaria"),Boolean)
            End Get
            Set
                Me("zalvaria") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowPrivateEvents() As Boolean
            Get
                Return CType(Me("ShowPrivateEvents"),Boolean)
            End Get
            Set
                Me("ShowPrivateEvents") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("World.plc")>  _
        Public Property LocationFileName() As String
            Get
                Return CType(Me("LocationFileName"),String)
            End Get
            Set
                Me("LocationFileName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Hebrew")>  _
        Public Property EventsCalendarType() As String
            Get
                Return CType(Me("EventsCalendarType"),String)
            End Get
            Set
                Me("EventsCalendarType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property AudioDeviceIndex() As Byte
            Get
                Return CType(Me("AudioDeviceIndex"),Byte)
            End Get
            Set
                Me("AudioDeviceIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property AlarmsFormState() As Byte
            Get
                Return CType(Me("AlarmsFormState"),Byte)
            End Get
            Set
                Me("AlarmsFormState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(" ucRbnAbout")>  _
        Public Property ucRbnName() As String
            Get
                Return CType(Me("ucRbnName"),String)
            End Get
            Set
                Me("ucRbnName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12:11:11")>  _
        Public Property Test12() As Global.System.TimeSpan
            Get
                Return CType(Me("Test12"),Global.System.TimeSpan)
            End Get
            Set
                Me("Test12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.833")>  _
        Public Property Refration1() As String
            Get
                Return CType(Me("Refration1"),String)
            End Get
            Set
                Me("Refration1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.833")>  _
        Public Property Refration2() As String
            Get
                Return CType(Me("Refration2"),String)
            End Get
            Set
                Me("Refration2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.833")>  _
        Public Property Refration3() As String
            Get
                Return CType(Me("Refration3"),String)
            End Get
            Set
                Me("Refration3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.833")>  _
        Public Property Refration4() As String
            Get
                Return CType(Me("Refration4"),String)
            End Get
            Set
                Me("Refration4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2012-09-16")>  _
        Public Property ExportStartDate() As Date
            Get
                Return CType(Me("ExportStartDate"),Date)
            End Get
            Set
                Me("ExportStartDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2013-11-28")>  _
        Public Property ExportEndDate() As Date
            Get
                Return CType(Me("ExportEndDate"),Date)
            End Get
            Set
                Me("ExportEndDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Return_Midnight_If_No_Setting() As Boolean
            Get
                Return CType(Me("Return_Midnight_If_No_Setting"),Boolean)
            End Get
            Set
                Me("Return_Midnight_If_No_Setting") = value
            End Set
        End Property
        
        Private Sub MySettings_SettingChanging(ByVal sender As Object, ByVal e As Global.System.Configuration.SettingChangingEventArgs) Handles Me.SettingChanging
            
        End Sub
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.ObneDex.My.MySettings
            Get
                Return Global.ObneDex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
