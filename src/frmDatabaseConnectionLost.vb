''' <summary>
''' Tells that the database can't be reached. On a first run it offers to configure the connection
''' (Yes), to create a local database (OK) or to exit (Cancel); otherwise it asks Yes or No.
''' </summary>
Public Class frmDatabaseConnectionLost

    Public Sub New(ByVal strText As String, ByVal blnFirstRun As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        lblMessage.Text = strText
        btnCreate.Visible = blnFirstRun
        If blnFirstRun Then
            btnYes.Text = "Configure Connection"
            btnNo.Text = "Exit"
            btnNo.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
End Class
