Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = true
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SeltaLor.Form1
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim CallingAssembly As String
            Dim frm As Global.SeltaLor.Form1
            If Not Global.SeltaLor.modstartup.CheckForUpdates() Then
                e.Cancel = True
            Else
                frm = New Global.SeltaLor.Form1
                frm.ShowDialog()
            End If
            CallingAssembly = ""
            For Each Arg As String In Environment.GetCommandLineArgs()
                If Arg.StartsWith("/CallingAssembly") Then
                    CallingAssembly = Arg.Replace("/CallingAssembly ", "")
                End If
            Next
            If CallingAssembly <> "" Then
                Process.Start(CallingAssembly)
            Else
                Process.Start(My.Application.Info.DirectoryPath & "\HerdMASTER.exe")
            End If
            e.Cancel = True
        End Sub
    End Class
End Namespace
