''' <summary>
''' A small "please wait" window shown (modeless) while a long job runs: the caller shows it, calls
''' Application.DoEvents so it paints, does the work and closes it. An empty message shows the
''' default text.
''' </summary>
Public Class frmWait

    Private Const DefaultMessage As String = "Please wait..."

    Public Sub New()
        Me.New("")
    End Sub

    Public Sub New(ByVal strMessage As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Message = strMessage
    End Sub

    ''' <summary>The text shown; setting it repaints the label at once.</summary>
    Public Property Message() As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                lblMessage.Text = DefaultMessage
            Else
                lblMessage.Text = value
            End If
            lblMessage.Refresh()
        End Set
    End Property

End Class
