''' <summary>
''' The administration window: an MDI parent whose menu opens each view.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Every view opens as a maximized MDI child of this window. Each menu click builds a new
    ''' instance, so clicking the same item twice opens two copies of that view.
    ''' </summary>
    Private Sub ShowView(ByVal frm As Form)
        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    Private Sub mnuImportOldVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportOldVersion.Click
        Dim frm As New frmImportDatabaseConnection()
        ' Unlike the views, this form is shown modally over the main window and blocks it until
        ' closed.
        frm.ShowDialog(Me)
    End Sub

    Private Sub mnuCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCompanies.Click
        ShowView(New frmCompanyView(Me))
    End Sub

    Private Sub mnuUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUsers.Click
        ShowView(New frmUsersView(Me))
    End Sub

    Private Sub mnuPaymentTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaymentTypes.Click
        ShowView(New frmPaymenttypeView(Me))
    End Sub

    Private Sub mnuConfiguration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfiguration.Click
        ShowView(New frmConfigurationView(Me))
    End Sub

    Private Sub mnuAnnouncements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnnouncements.Click
        ShowView(New frmAnnouncementsView(Me))
    End Sub

    Private Sub mnuDigitalOutputs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDigitalOutputs.Click
        ' This view and the on-site view below get no constructor argument, yet they still become
        ' MDI children through ShowView.
        ShowView(New frmDigitalOutPutAddEdit())
    End Sub

    Private Sub mnuJobs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJobs.Click
        ShowView(New frmJobSelect(Me))
    End Sub

    Private Sub mnuAnnualLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnnualLeave.Click
        ShowView(New frmAnnualLeaveView(Me))
    End Sub

    Private Sub mnuSickLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSickLeave.Click
        ShowView(New frmSickLeaveView(Me))
    End Sub

    Private Sub mnuContactsOnSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContactsOnSite.Click
        ShowView(New frmContactOnSiteView())
    End Sub

    Private Sub mnuLiveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLiveData.Click
        ShowView(New frmByLiveDataView(Me))
    End Sub

    Private Sub mnuByJobs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuByJobs.Click
        ShowView(New frmByJobsView(Me))
    End Sub

    Private Sub mnuJobSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJobSummary.Click
        ShowView(New frmByJobSummaryView(Me))
    End Sub

    Private Sub mnuWeekly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWeekly.Click
        ShowView(New frmByWeeklyView(Me))
    End Sub

    Private Sub mnuDatabaseSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatabaseSettings.Click
        ' Main calls the same routine with False when the connection test fails at start; this
        ' menu calls it with True.
        CheckFirstTimeRun(True)
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Closing the main form ends Application.Run in Main, which has nothing after it, so the
        ' program ends.
        Me.Close()
    End Sub
End Class
