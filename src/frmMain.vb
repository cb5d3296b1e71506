''' <summary>
''' The administration window: an MDI parent whose menu opens each view.
''' </summary>
Public Class frmMain

    Private Sub ShowView(ByVal frm As Form)
        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    Private Sub mnuDatabaseSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatabaseSettings.Click
        CheckFirstTimeRun(True)
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
End Class
