#If _MyType <> "Empty" Then

Namespace My
    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            ' Several copies may run at once, so StartupNextInstance is never raised.
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            ' Settings are written only on normal shutdown, so changes are lost if the program
            ' ends abnormally.
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Mono saves a setting still at its default as an empty value, which the next start
            ' cannot read back (an empty date throws). Assigning each its own value saves it whole.
            For Each p As Global.System.Configuration.SettingsProperty In My.Settings.Properties
                My.Settings(p.Name) = My.Settings(p.Name)
            Next
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' As Windows Forms does on .NET, an error in an event handler is shown in its own error
            ' dialog and the program goes on, unless the user ends it there. Mono would end it.
            Using Dlg As New Global.System.Windows.Forms.ThreadExceptionDialog(e.Exception)
                e.ExitApplication = Dlg.ShowDialog() = Global.System.Windows.Forms.DialogResult.Abort
            End Using
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            ' Closing this default instance of frmMain ends the program, per ShutdownStyle.
            Me.MainForm = My.Forms.frmMain
        End Sub

    End Class


End Namespace

#End If
