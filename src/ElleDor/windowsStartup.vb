' Startup form that moves itself off screen, may launch the hidden updates check, then exits.
Namespace ElleDor
Public Class windowsStartup

    Private Sub windowsStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Left = Screen.PrimaryScreen.WorkingArea.Width 'push offscreen
        If net1common.doNeedRunHiddenUpdatesCheck() Then
            Threading.Thread.Sleep(5000)
            Process.Start(Application.StartupPath & "\cylerix.exe", "updatesHidden")
        End If
        End
    End Sub
End Class
End Namespace
