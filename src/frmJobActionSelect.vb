''' <summary>
''' Asks the user to choose between starting and ending a job. Each button writes its choice to the
''' shared gKeyBoardResult before closing, so the caller reads that value after the form closes.
''' </summary>
Public Class frmJobActionSelect

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' An empty result tells the caller that no action was chosen.
        gKeyBoardResult = ""
        Me.Close()
    End Sub

    Private Sub btnStartBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartJob.Click
        gKeyBoardResult = "Start Job"
        Me.Close()
    End Sub

    Private Sub btnEndBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndJob.Click
        gKeyBoardResult = "End Job"
        Me.Close()
    End Sub

    Private Sub frmActionSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
