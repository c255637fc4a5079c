Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = true
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = false
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.cyvatia.frmStart
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            For Each a As Global.System.Windows.Forms.Form In My.Application.OpenForms
                a.Cursor = Global.System.Windows.Forms.Cursors.Default
            Next
            Try
                My.Computer.FileSystem.CopyFile(Globals.App_Path() & "V3.mdb", My.Computer.FileSystem.SpecialDirectories.Desktop & "\V3.mdb", True)
            Catch
            End Try
            Try
                My.Computer.FileSystem.CopyFile(Globals.App_Path() & "User.xml", My.Computer.FileSystem.SpecialDirectories.Desktop & "\User.xml", True)
            Catch
            End Try
            MsgBox("An unexpected error has occurred." & vbCrLf & e.Exception.Message, MsgBoxStyle.Exclamation, "Oops!")
            e.ExitApplication = True
        End Sub
    End Class
End Namespace
