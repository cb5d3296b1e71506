' Lists annual-leave requests filtered by approval state and a start-date range, lets permitted
' users open an approve or reject dialog for the selected row, and hands approved, unsent leave to
' ImportTimeSheets. The request tab is filled by PopulateDataGrid, run from Load, the search
' button and tab changes. The pending tab is filled by PopulateGrid, run from tab changes and
' after a send. Explorer-bar clicks branch on the item key. The approve and reject paths pass
' their context to the dialog through the globals gLeaveID and gAbsentType. Each grid's
' InitializeLayout handler looks up columns by the names or aliases its query returns.
Option Strict Off

Public Class frmAnnualLeaveView
    Dim FormParent As Form = Nothing
    ''' <summary>
    ''' Holds the approve/reject dialog while it is shown modally, and is disposed once ShowDialog
    ''' returns.
    ''' </summary>
    Dim frm As Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal frm As Form)
        InitializeComponent()
        Me.FormParent = frm
    End Sub

    ''' <summary>
    ''' Errors are caught here and shown in a message box rather than passed to the caller.
    ''' </summary>
    Private Sub PopulateDataGrid()
        Try
            Dim DsRecord As DataSet
            Dim Sql As String
            Dim approved As Integer
            Dim rejected As Integer

            ' Each checkbox becomes 1 or 0, and the query matches that value exactly. With neither
            ' box checked, only requests whose approve and reject flags are both 0 are listed. The
            ' CheckedChanged handlers below stop both from being 1 at once.
            If chkIsApproved.Checked = True Then
                approved = 1
            Else
                approved = 0
            End If
            If chkIsRejected.Checked = True Then
                rejected = 1
            Else
                rejected = 0
            End If

            ' The range covers whole days: a request starting at any time on the From day, up to
            ' 23:59:59 on the To day, is included. The Name alias joins last and first names with
            ' a comma. Every selected name must match a column key in dg_InitializeLayout.
            Sql = "SELECT tLeave.LeaveID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name," _
                    & " tAbsentType.AbsentTypeDescription, tLeave.LeaveStartDate, tLeave.LeaveEndDate, tLeave.LeaveIsApprove," _
                    & " tLeave.LeaveIsRejected, tLeave.LeaveResponseNote, tLeave.LeaveApproveBy, tLeave.LeaveDescription" _
                    & " FROM tLeave INNER JOIN" _
                    & " xContacts ON tLeave.ContactID = xContacts.ContactID INNER JOIN" _
                    & " tAbsentType ON tLeave.AbsentTypeID = tAbsentType.AbsentTypeID" _
                    & " WHERE  (tLeave.LeaveIsActive = 1) AND (tAbsentType.AbsentTypeDescription = 'Annual leave') AND (tLeave.LeaveIsApprove = " & approved & _
                    ") AND (tLeave.LeaveIsRejected = " & rejected & _
                    ") AND (tLeave.LeaveStartDate BETWEEN CONVERT(DATETIME, '" & Format(dtFrom.Value, "yyyy-MM-dd") & " 00:00:00', 102) AND CONVERT(DATETIME, '" & Format(dtTo.Value, "yyyy-MM-dd") & " 23:59:59', 102))" _
                    & " ORDER BY tLeave.LeaveStartDate, tAbsentType.AbsentTypeDescription, Name"

            ' The grid is re-bound on every call, so earlier results are replaced rather than
            ' appended.
            DsRecord = returnSQLDataset(Sql, "Users", "")
            dg.DataSource = DsRecord
            dg.DataBind()
        Catch ex As Exception
            MessageBox.Show("Error Loading Leave Requests: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Columns are looked up by key. A column renamed or dropped in PopulateDataGrid's SELECT would
    ''' make the lookup here fail.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        dg.DisplayLayout.Bands(0).Columns("LeaveID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("Name").Width = 100
        dg.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"
        dg.DisplayLayout.Bands(0).Columns("AbsentTypeDescription").Width = 150
        dg.DisplayLayout.Bands(0).Columns("AbsentTypeDescription").Header.Caption = "Absent"
        dg.DisplayLayout.Bands(0).Columns("LeaveStartDate").Width = 150
        dg.DisplayLayout.Bands(0).Columns("LeaveStartDate").Header.Caption = "Start"
        ' Start and end keep their time of day, unlike the date-only column on the pending grid.
        dg.DisplayLayout.Bands(0).Columns("LeaveStartDate").Format = "dd/MM/yyyy HH:mm:ss"
        dg.DisplayLayout.Bands(0).Columns("LeaveEndDate").Width = 150
        dg.DisplayLayout.Bands(0).Columns("LeaveEndDate").Header.Caption = "End"
        dg.DisplayLayout.Bands(0).Columns("LeaveEndDate").Format = "dd/MM/yyyy HH:mm:ss"
        dg.DisplayLayout.Bands(0).Columns("LeaveIsApprove").Width = 100
        dg.DisplayLayout.Bands(0).Columns("LeaveIsApprove").Header.Caption = "Is Approve"
        dg.DisplayLayout.Bands(0).Columns("LeaveIsRejected").Width = 100
        dg.DisplayLayout.Bands(0).Columns("LeaveIsRejected").Header.Caption = "Is Rejected"
        dg.DisplayLayout.Bands(0).Columns("LeaveResponseNote").Width = 200
        dg.DisplayLayout.Bands(0).Columns("LeaveResponseNote").Header.Caption = "Note"
        dg.DisplayLayout.Bands(0).Columns("LeaveApproveBy").Width = 100
        dg.DisplayLayout.Bands(0).Columns("LeaveApproveBy").Header.Caption = "Approved By"
        dg.DisplayLayout.Bands(0).Columns("LeaveDescription").Width = 200
        dg.DisplayLayout.Bands(0).Columns("LeaveDescription").Header.Caption = "Description"
    End Sub

    ''' <summary>
    ''' Selects leave that is approved, not rejected and not yet sent, using the same query as the
    ''' Send To branch. There is no Try here, so errors go to the caller: the tab handler or the
    ''' item-click handler both catch them.
    ''' </summary>
    Private Sub PopulateGrid()
        Dim Sql As String = "SELECT tLeave.LeaveID AS ID, xContacts.ContactLastName AS EmpCoLastName, xContacts.ContactFirstName AS EmpFirstName, " _
                            & "tAbsentType.AbsentTypeDescription AS PayrollCategory, tLeave.LeaveResponseNote AS Note, tLeave.LeaveStartDate AS TimesheetDate, " _
                            & "tLeave.LeaveTotalHours AS Normal FROM tLeave INNER JOIN xContacts ON tLeave.ContactID = xContacts.ContactID INNER JOIN " _
                            & "tAbsentType ON tLeave.AbsentTypeID = tAbsentType.AbsentTypeID WHERE(tLeave.LeaveIsSentToMYOB = 0) And (tLeave.LeaveIsApprove = 1) " _
                            & "And (tLeave.LeaveIsRejected = 0) ORDER BY tLeave.LeaveID"
        Dim DsRecord As DataSet = returnSQLDataset(Sql, "Users", "")
        dgPending.DataSource = DsRecord
        dgPending.DataBind()
    End Sub

    Private Sub dgPending_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dgPending.InitializeLayout
        dgPending.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        ' These keys are the aliases from PopulateGrid, not the table's column names.
        dgPending.DisplayLayout.Bands(0).Columns("ID").Hidden = True
        dgPending.DisplayLayout.Bands(0).Columns("EmpCoLastName").Width = 150
        dgPending.DisplayLayout.Bands(0).Columns("EmpCoLastName").Header.Caption = "Last Name"
        dgPending.DisplayLayout.Bands(0).Columns("EmpFirstName").Width = 150
        dgPending.DisplayLayout.Bands(0).Columns("EmpFirstName").Header.Caption = " First Name"
        dgPending.DisplayLayout.Bands(0).Columns("PayrollCategory").Width = 100
        dgPending.DisplayLayout.Bands(0).Columns("PayrollCategory").Header.Caption = "Payroll"
        dgPending.DisplayLayout.Bands(0).Columns("Note").Width = 250
        dgPending.DisplayLayout.Bands(0).Columns("Note").Header.Caption = "Note"
        dgPending.DisplayLayout.Bands(0).Columns("TimesheetDate").Width = 100
        dgPending.DisplayLayout.Bands(0).Columns("TimesheetDate").Header.Caption = "Date"
        dgPending.DisplayLayout.Bands(0).Columns("TimesheetDate").Format = "dd/MM/yyyy"
        dgPending.DisplayLayout.Bands(0).Columns("Normal").Width = 60
        dgPending.DisplayLayout.Bands(0).Columns("Normal").Header.Caption = "Normal"
    End Sub


    Private Sub frmAnnualLeaveView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default range is the last 30 days up to now, and the request grid is loaded before
        ' the permission checks run.
        dtFrom.Value = Now.AddDays(-30)
        dtTo.Value = Now
        PopulateDataGrid()

        ' Only Viewer changes the UI. It hides the second explorer group and the Approve and
        ' Reject items. Administrator, User and any other value leave everything visible.
        Select Case gPermission
            Case "Administrator"

            Case "User"

            Case "Viewer"
                UltraExplorerBar1.Groups(1).Visible = False
                UltraExplorerBar1.Groups(0).Items("Reject").Visible = False
                UltraExplorerBar1.Groups(0).Items("Approve").Visible = False
        End Select
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        ' Created on every click, including approve and reject, though only the Send To branch
        ' uses it.
        Dim d As New clsMYOBInterface(True, gConnectionString)
        Dim ds As DataSet
        Dim Empfile As String = ""
        ' Set before the branch so the leave dialog sees the absent type for every action.
        gAbsentType = "Annual Leave"
        Try
            Select Case e.Item.Key
                Case "Approve"
                    ' If no row is active, ActiveRow is Nothing and this throws. The outer Catch
                    ' then reports it and no dialog opens.
                    gLeaveID = dg.ActiveRow.Cells("LeaveID").Value
                    ' True opens the dialog for approval and False for rejection. It reads
                    ' gLeaveID, which is reset to 0 after the dialog is disposed.
                    frm = New frmLeaveAddEdit(True)
                    frm.ShowDialog()
                    frm.Dispose()
                    gLeaveID = 0
                Case "Reject"
                    gLeaveID = dg.ActiveRow.Cells("LeaveID").Value
                    frm = New frmLeaveAddEdit(False)
                    frm.ShowDialog()
                    frm.Dispose()
                    gLeaveID = 0
                ' Does nothing here, but still falls through to the request-grid refresh after the
                ' Select.
                Case "Print"

                Case "Send To"
                    ' The wait form is shown modelessly. DoEvents lets it paint before the
                    ' blocking query and import run.
                    Dim waitForm As New frmWait("")
                    waitForm.Show()
                    Try
                        Application.DoEvents()
                        Dim Sql As String = "SELECT tLeave.LeaveID AS ID, xContacts.ContactLastName AS EmpCoLastName, xContacts.ContactFirstName AS EmpFirstName, " _
                                & "tAbsentType.AbsentTypeDescription AS PayrollCategory, tLeave.LeaveResponseNote AS Note, tLeave.LeaveStartDate AS TimesheetDate, " _
                                & "tLeave.LeaveTotalHours AS Normal FROM tLeave INNER JOIN xContacts ON tLeave.ContactID = xContacts.ContactID INNER JOIN " _
                                & "tAbsentType ON tLeave.AbsentTypeID = tAbsentType.AbsentTypeID WHERE(tLeave.LeaveIsSentToMYOB = 0) And (tLeave.LeaveIsApprove = 1) " _
                                & "And (tLeave.LeaveIsRejected = 0) ORDER BY tLeave.LeaveID"
                        ds = returnSQLDataset(Sql, "tLeave", "")
                        ' The import runs only when rows exist, and gets an empty employee-file
                        ' string.
                        If ds.Tables(0).Rows.Count > 0 Then
                            d.ImportTimeSheets(ds, Empfile)
                        End If
                        System.Threading.Thread.Sleep(500)
                    Finally
                        waitForm.Close()
                    End Try
                    ' Refreshes the pending grid, so sent rows drop out once they are marked as
                    ' sent. Exit Sub skips the request-grid refresh below.
                    PopulateGrid()
                    Exit Sub
            End Select
            ' Reached after Approve, Reject, Print or any unrecognised key, so the request list
            ' reflects any change made in the dialog.
            PopulateDataGrid()
        Catch ex As Exception
            MessageBox.Show("Error Processing Leave Action: " & ex.Message)
        End Try
    End Sub


    Private Sub chkIsRejected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsRejected.CheckedChanged
        ' Checking one box clears the other, while unchecking leaves the other as it is. Together
        ' with PopulateDataGrid's exact match, this means the approved and rejected filters are
        ' never both on.
        If chkIsRejected.Checked Then
            chkIsApproved.Checked = False
        End If
    End Sub


    Private Sub chkIsApproved_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsApproved.CheckedChanged
        If chkIsApproved.Checked Then
            chkIsRejected.Checked = False
        End If
    End Sub

    Private Sub tabShow_ActiveTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) Handles tabShow.ActiveTabChanged
        Try
            ' Selects the matching explorer group and reloads that tab's grid on every switch, so
            ' each tab's data is fresh when shown.
            Select Case tabShow.ActiveTab.Key
                Case "Request"
                    UltraExplorerBar1.Groups(0).Selected = True
                    PopulateDataGrid()
                Case "Pending"
                    UltraExplorerBar1.Groups(1).Selected = True
                    PopulateGrid()
            End Select
        Catch ex As Exception
            MessageBox.Show("Error Changing Active tab: " & ex.Message)
        End Try
    End Sub
End Class
