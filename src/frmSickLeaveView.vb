Public Class frmSickLeaveView
    ''' <summary>
    ''' FormParent is set only by the second constructor, and nothing else in this class reads it.
    ''' </summary>
    Private FormParent As Form = Nothing
    ''' <summary>
    ''' Holds the dialog opened from the explorer bar. It is disposed as soon as ShowDialog returns,
    ''' so between clicks it never refers to a live form.
    ''' </summary>
    Dim frm As Form

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(ByVal frm As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.FormParent = frm
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Builds the query from the two check boxes and the date range, fetches it with
    ''' returnSQLDataset and binds the result to dg. dg_InitializeLayout then styles the columns by
    ''' the names and alias this SELECT produces.
    ''' </summary>
    Private Sub PopulateDataGrid()
        Try

            Dim SQL As String
            Dim dsData As DataSet
            Dim isApprove As Integer
            Dim isRejected As Integer

            ' Each check box becomes 0 or 1 so it can be compared with LeaveIsApprove and
            ' LeaveIsRejected. With both boxes unchecked, only requests that are neither approved
            ' nor rejected match.
            If chkIsApproved.Checked Then
                isApprove = 1
            Else
                isApprove = 0
            End If
            If chkIsRejected.Checked Then
                isRejected = 1
            Else
                isRejected = 0
            End If


            ' The start day is widened to 00:00:00 and the end day to 23:59:59. Picking days 2 to
            ' 5 of one month therefore lists leave starting anywhere from the first moment of day
            ' 2 to the last second of day 5. Style 102 makes CONVERT read the yyyy-MM-dd text, and
            ' the Name alias is what the ORDER BY and the layout code refer to.
            SQL = "SELECT tLeave.LeaveID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name, tAbsentType.AbsentTypeDescription, " & _
            "tLeave.LeaveStartDate, tLeave.LeaveEndDate, tLeave.LeaveIsApprove, tLeave.LeaveIsRejected, tLeave.LeaveResponseNote, " & _
            "tLeave.LeaveApproveBy, tLeave.LeaveDescription FROM tLeave INNER JOIN xContacts ON tLeave.ContactID = xContacts.ContactID INNER JOIN tAbsentType ON tLeave.AbsentTypeID = tAbsentType.AbsentTypeID " & _
            "WHERE  (tLeave.LeaveIsActive = 1) AND (tAbsentType.AbsentTypeDescription = 'Sick leave') AND (tLeave.LeaveIsApprove = " & isApprove & ") AND (tLeave.LeaveIsRejected = " & isRejected & ") AND (tLeave.LeaveStartDate BETWEEN CONVERT(DATETIME, '" & Format(dtFrom.Value, "yyyy-MM-dd") & " 00:00:00', 102) AND CONVERT(DATETIME, '" & Format(dtTo.Value, "yyyy-MM-dd") & " 23:59:59', 102)) ORDER BY tLeave.LeaveStartDate, tAbsentType.AbsentTypeDescription, Name"



            dsData = returnSQLDataset(SQL, "Users", "")

            dg.DataSource = dsData
            dg.DataBind()
        Catch ex As Exception
            ' A failure while building, fetching or binding is shown in a message box, and the
            ' grid keeps the data it already had.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub

    ''' <summary>
    ''' Every column key here must match a column name or alias in the SELECT of PopulateDataGrid.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout

        dg.DisplayLayout.BorderStyle = CType(11, Infragistics.Win.UIElementBorderStyle)

        ' LeaveID stays in the band while hidden because the explorer bar handler reads it from
        ' the active row.
        dg.DisplayLayout.Bands(0).Columns("LeaveID").Hidden = True

        dg.DisplayLayout.Bands(0).Columns("Name").Width = 100
        dg.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"

        dg.DisplayLayout.Bands(0).Columns("AbsentTypeDescription").Width = 150
        dg.DisplayLayout.Bands(0).Columns("AbsentTypeDescription").Header.Caption = "Absent"

        dg.DisplayLayout.Bands(0).Columns("LeaveStartDate").Width = 150
        dg.DisplayLayout.Bands(0).Columns("LeaveStartDate").Header.Caption = "Start"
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
    ''' Loads the grid once, then hides Approve and Reject only for Viewer. The Administrator and
    ''' User cases do nothing, and any other value also leaves both items visible.
    ''' </summary>
    Private Sub frmUsersView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateDataGrid()

        Select Case gPermission
            Case "Administrator"
            Case "User"
            Case "Viewer"

                UltraExplorerBar1.Groups(0).Items.Item("Reject").Visible = False
                UltraExplorerBar1.Groups(0).Items.Item("Approve").Visible = False
        End Select

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        ' Set before the item key is checked, so it changes for every item, Print included.
        gAbsentType = "Sick Leave"
        Try


            ' Approve and Reject both hand the active row's LeaveID to frmLeaveAddEdit through
            ' gLeaveID and open it modally, passing True for Approve and False for Reject.
            ' gLeaveID is reset to 0 once the dialog closes.
            Select Case e.Item.Key
                Case "Approve"
                    gLeaveID = dg.ActiveRow.Cells.Item("LeaveID").Value
                    frm = New frmLeaveAddEdit(True)
                    frm.ShowDialog()
                    frm.Dispose()

                    gLeaveID = 0
                Case "Reject"
                    gLeaveID = dg.ActiveRow.Cells.Item("LeaveID").Value
                    frm = New frmLeaveAddEdit(False)
                    frm.ShowDialog()
                    frm.Dispose()

                    gLeaveID = 0
                Case "Print"

            End Select
            ' Reloads after every item click, Print included, so the grid reflects whatever the
            ' dialog saved under the current filter.
            PopulateDataGrid()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The two handlers keep both boxes from being checked at once. Clearing the other box fires
    ''' its handler, but that handler does nothing because its box is now unchecked.
    ''' </summary>
    Private Sub chkIsRejected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsRejected.CheckedChanged
        If chkIsRejected.Checked Then
            chkIsApproved.Checked = False
        End If
    End Sub

    Private Sub chkIsApproved_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsApproved.CheckedChanged
        If chkIsApproved.Checked Then
            chkIsRejected.Checked = False
        End If
    End Sub

End Class
