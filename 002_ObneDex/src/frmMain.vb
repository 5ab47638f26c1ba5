Option Explicit On
Option Strict On

''' <summary>
''' Main form of the Lannenia_Net program
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form release its window handle even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects such
            ' as the container must not be touched. The container is Nothing when the designer
            ' added no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tsmDefaultZmanimFile As ToolStripMenuItem
    Friend WithEvents tsmOpenLanneniaNet1File As ToolStripMenuItem
    Friend WithEvents tsmLuahBBRagil As ToolStripMenuItem
    Friend WithEvents tsmLuahJerusalemRagil As ToolStripMenuItem
    Friend WithEvents tsmLuahBBShabatot As ToolStripMenuItem
    Friend WithEvents tsmLuahJerusalemShabatot As ToolStripMenuItem
    Friend WithEvents tsmLuahAmamiShabatot As ToolStripMenuItem
    Friend WithEvents tsmTime As ToolStripMenuItem
    Friend WithEvents tsmTimeZone_0 As ToolStripMenuItem
    Friend WithEvents tsmTimeZone_1 As ToolStripMenuItem
    Friend WithEvents tsmTimeZone_2 As ToolStripMenuItem
    Friend WithEvents tsmLongYearList As ToolStripMenuItem
    Friend WithEvents tsmTools As ToolStripMenuItem
    Friend WithEvents TsmiAutoColumns As ToolStripMenuItem
    Friend WithEvents tsmiOptions As ToolStripMenuItem
    Friend WithEvents tsmInterfaceLanguage As ToolStripMenuItem
    Friend WithEvents tsmEnglish As ToolStripMenuItem
    Friend WithEvents tsmHebrew As ToolStripMenuItem
    Friend WithEvents tsmRussian As ToolStripMenuItem
    Friend WithEvents tsmFrench As ToolStripMenuItem
    Friend WithEvents tsmSpanish As ToolStripMenuItem
    Friend WithEvents tsmYiddish As ToolStripMenuItem
    Friend WithEvents tsmTextLang As ToolStripMenuItem
    Friend WithEvents tsmEnglishText As ToolStripMenuItem
    Friend WithEvents tsmHebrewText As ToolStripMenuItem
    Friend WithEvents tsmRussianText As ToolStripMenuItem
    Friend WithEvents tsmFrenchText As ToolStripMenuItem
    Friend WithEvents tsmSpanishText As ToolStripMenuItem
    Friend WithEvents tsmYiddishText As ToolStripMenuItem
    Friend WithEvents tsmHelp As ToolStripMenuItem
    Friend WithEvents tsmAbout As ToolStripMenuItem
    Friend WithEvents rbnAlarms As RadioButton


#Region " Global Variables and Constants"
#Region " --License Handling-"

    ''' <summary>
    ''' A serial number for the user computer.
    ''' </summary>
    Public Serial_Code As String
#End Region

    ''' <summary>
    ''' Base filename of the tables of extra events to add to this mode.
    ''' </summary>
    Public Events_Tables_FileName As String

#Region " User Selected date & location (public)"
    ''' <summary>
    ''' Starts as Nothing, so code that uses the selected date must run only after it has been set.
    ''' </summary>
    Private myCivilDate As Zmanim_Info_2013.CSS.Civil_Date

    ''' <summary>
    ''' Like the date, the location is Nothing until assigned.
    ''' </summary>
    Private myLocation As Zmanim_Info_2013.CSS.PlaceProperties

#End Region

#Region " User defined Controls "
    ''' <summary>
    ''' These views are declared without WithEvents, so their events cannot be bound with Handles
    ''' clauses. Any handler must be attached with AddHandler and detached when an instance is
    ''' replaced.
    ''' </summary>
    Public ucDailyCal1 As ucDailyCal
    Public ucWeeklyCal1 As ucWeeklyCal
    Public ucMonthlyCal1 As ucMonthlyCal_New
    Public ucYearlyCal1 As ucYearlyCal

    ''' <summary>
    ''' The alarm view follows the same rule: its events must be wired with AddHandler, not Handles.
    ''' </summary>
    Public ucAlarms1 As ucAlarms
#End Region

#Region " Flags (public)"
    ''' <summary>
    ''' Use this flag to delay other activities until all program settings are set, *after* the main form is shown
    ''' </summary>
    Public AfterLoad As Boolean

#End Region


    ''' <summary>
    ''' Holds Nothing until a table is assigned, so readers must check for Nothing before using it.
    ''' </summary>
    Public DtZmanim As DataTable

    ''' <summary>
    ''' Starts False, so private events are hidden until this flag is set.
    ''' </summary>
    Private myShowPrivateEvents As Boolean

#Region " Classes Constants"
#End Region


#End Region


End Class
