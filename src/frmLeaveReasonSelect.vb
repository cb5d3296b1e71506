Public Class frmLeaveReasonSelect

    Dim WithEvents tmrClose As New Timer
    Dim intDuration As Integer

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' An empty result means cancelled, unlike a timeout, which records Others.
        gKeyBoardResult = ""
        Me.Close()
    End Sub

    Private Sub btnOthers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOthers.Click
        gKeyBoardResult = "Others"
        Me.Close()
    End Sub

    Private Sub btnAnnualLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnualLeave.Click
        gKeyBoardResult = "Annual Leave"
        Me.Close()
    End Sub

    Private Sub btnSickLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSickLeave.Click
        gKeyBoardResult = "Sick Leave"
        Me.Close()
    End Sub

    Private Sub frmActionSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cAppDatabase As New clsApplicationDatabaseFunctions
        intDuration = CInt(cAppDatabase.ConfigurationGetAutoReasonSelectDuration())
        ' Configured seconds become milliseconds, e.g. 30 gives 30000; a value below 1 makes
        ' Interval throw.
        Me.tmrClose.Interval = intDuration * 1000
        Me.tmrClose.Enabled = True
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        ' Stop the timer first so it cannot tick again while the form closes.
        Me.tmrClose.Enabled = False
        Me.tmrClose.Dispose()
        gKeyBoardResult = "Others"
        Me.Close()
    End Sub

End Class
