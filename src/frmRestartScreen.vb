''' <summary>
''' Shown after the database settings change: the program must be started again to use them.
''' </summary>
Public Class frmRestartScreen

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
        Application.Exit()
    End Sub
End Class
