Option Strict On
Option Explicit On


Namespace My
    
    'Opens FaxClientEx; started with the argument FaxClient, it opens the FaxClient window.
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            If Me.CommandLineArgs.Contains("FaxClient") Then
                Me.MainForm = New Global.FaxWSVBNETSample.FaxWSVBNETSample.FaxClient()
            Else
                Me.MainForm = New Global.FaxWSVBNETSample.FaxWSVBNETSample.FaxClientEx()
            End If
        End Sub
    End Class
End Namespace
