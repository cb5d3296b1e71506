''' <summary>
''' A small "please wait" window shown (modeless) while a long job runs: the caller shows it, calls
''' Application.DoEvents so it paints, does the work and closes it. An empty message keeps the
''' default text.
''' </summary>
Public Class frmWait

    Public Sub New(ByVal strMessage As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If strMessage <> "" Then lblMessage.Text = strMessage
    End Sub

End Class
