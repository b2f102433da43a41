' When another launch is attempted, the running instance unhides its main form, restores it from
' minimized or maximized, and brings it forward.
Option Strict On

Imports Microsoft.VisualBasic.ApplicationServices

Namespace My
Partial Friend Class MyApplication

    Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
        frmMain.Visible = True
        frmMain.WindowState = FormWindowState.Normal
        e.BringToForeground = True
    End Sub
End Class
End Namespace
