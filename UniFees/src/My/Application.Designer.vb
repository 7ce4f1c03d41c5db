Namespace My
    ' The start: VB's application framework with frmMain as the main form; settings are saved on exit.
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.UniFees.frmMain
        End Sub

        ''' <summary>Thoát at login closes frmMain in its Load; Mono then shows the disposed form: the program ends quietly, as on Windows.</summary>
        Protected Overrides Sub OnRun()
            Try
                MyBase.OnRun()
            Catch ex As ObjectDisposedException When ex.ObjectName = GetType(Global.UniFees.frmMain).FullName
            End Try
        End Sub
    End Class
End Namespace
