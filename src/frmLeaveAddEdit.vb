''' <summary>
''' A dialog for approving or rejecting one existing leave request, the one identified by the global
''' gLeaveID. On load it fills the absence-type and approver combos and sets the title and
''' explorer-bar groups from gAbsentType. PopulateForm then loads the leave row, locks the request
''' fields and fixes the approve/reject choice from the constructor flag. Either save item calls
''' SaveData, which caps the leave minutes at the contact's normal daily hours and updates the
''' tLeave row; when exactly one row changes, it posts an announcement to the requester and closes.
''' lngConID is set by PopulateForm and read by SaveData, so loading must happen before saving.
''' </summary>
Public Class frmLeaveAddEdit

    Dim lngID As Long
    Dim clsdb As New clsApplicationDatabaseFunctions
    ''' <summary>
    ''' Set once in the constructor; PopulateForm uses it to decide which of the approve or reject
    ''' checkboxes is ticked.
    ''' </summary>
    Dim blnIsApprove As Boolean
    ''' <summary>
    ''' ContactID of the person who requested the leave, filled by PopulateForm and used by SaveData
    ''' as the announcement recipient; it stays 0 if no active leave row was found.
    ''' </summary>
    Dim lngConID As Long
    Public Sub New(ByVal IsApprove As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        blnIsApprove = IsApprove

    End Sub

    Private Sub PopulateAbsentTypeCombo()
        Dim ds As DataSet
        Dim strSQLNew As String
        Try
            ' All absence types, unfiltered; the ID is the combo value and the description is the
            ' visible text.
            strSQLNew = "SELECT AbsentTypeID, AbsentTypeDescription FROM tAbsentType"
            ds = returnSQLDataset(strSQLNew, "tAbsentType", "")

            cmbAbsentType.DataSource = ds
            cmbAbsentType.ValueMember = "AbsentTypeID"
            cmbAbsentType.DisplayMember = "AbsentTypeDescription"

            cmbAbsentType.DataBind()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs when the combo binds its data; only the description column stays visible, captioned
    ''' "Type".
    ''' </summary>
    Private Sub cmbAbsentType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbAbsentType.InitializeLayout
        cmbAbsentType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched

        'Hide the ID column
        cmbAbsentType.DisplayLayout.Bands(0).Columns("AbsentTypeID").Hidden = True

        cmbAbsentType.DisplayLayout.Bands(0).Columns("AbsentTypeDescription").Width = 290
        cmbAbsentType.DisplayLayout.Bands(0).Columns("AbsentTypeDescription").Header.Caption = "Type"
    End Sub

    Private Sub PopulateApproveByCombo()
        Dim ds As DataSet
        Dim strSQLNew As String
        Try
            ' Lists only active contacts whose company type is 'Employer', formatted "Last, First"
            ' and sorted by that text.
            strSQLNew = "SELECT xContacts.ContactID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name FROM xContacts INNER JOIN xCompanies ON xContacts.CompanyID = xCompanies.CompanyID INNER JOIN xCompanyTypes ON xCompanies.CompanyTypeID = xCompanyTypes.CompanyTypeID WHERE (xCompanyTypes.CompanyTypeName = 'Employer') AND (xContacts.ContactIsActive = 1) ORDER BY Name"
            ds = returnSQLDataset(strSQLNew, "xContacts", "")

            cmbContact.DataSource = ds
            ' The value is the Name text, not ContactID, so the approver is stored and matched by
            ' display name; PopulateForm assigns LeaveApproveBy to it and SaveData writes it back.
            cmbContact.ValueMember = "Name"
            cmbContact.DisplayMember = "Name"

            cmbContact.DataBind()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbContact_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbContact.InitializeLayout
        cmbContact.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched

        'Hide the ID column
        cmbContact.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True

        cmbContact.DisplayLayout.Bands(0).Columns("Name").Width = 290
        cmbContact.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"
    End Sub

    ''' <summary>
    ''' Raised when the typed text matches no row in the approver list.
    ''' </summary>
    Private Sub cmbContact_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbContact.ItemNotInList
        MessageBox.Show("Name entered does not exist in teh system.", "Wrong Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Returns the contact's normal daily hours from their payment type, falling back to the
    ''' configured daily hours.
    ''' </summary>
    Private Function PaymentTypeGetNormalHours(ByVal lngLeaveID As Long) As Double
        Dim clsdb As New clsApplicationDatabaseFunctions
        Dim strSQLNew As String
        Dim ds As DataSet

        Dim dblConfigHour As Double
        dblConfigHour = clsdb.ConfigurationGetDailyHours

        ' The RIGHT OUTER JOIN keeps the leave row even when the contact has no payment type,
        ' giving a NULL value so the configured default is kept.
        strSQLNew = "SELECT tPaymentType.PaymentTypeNormalHours" & _
                    " FROM tPaymentType INNER JOIN" & _
                    " xContacts ON tPaymentType.PaymentTypeID = xContacts.PaymentTypeID RIGHT OUTER JOIN" & _
                    " tLeave ON xContacts.ContactID = tLeave.ContactID" & _
                    " WHERE(tLeave.LeaveID = " & lngLeaveID & ")"

        ds = returnSQLDataset(strSQLNew, "tPaymentType", "")

        If ds.Tables(0).Rows.Count > 0 Then
            ' A NULL normal-hours value also leaves the configured default in place.
            If Not ds.Tables(0).Rows(0).Item("PaymentTypeNormalHours") Is DBNull.Value Then
                dblConfigHour = CType(ds.Tables(0).Rows(0).Item("PaymentTypeNormalHours"), Double)
            End If

        End If

        Return dblConfigHour
    End Function

    Private Sub SaveData()
        Dim clsdb As New clsTimeAndattendanceSystem
        Dim dblTotalTime As Double
        Dim dblConfigHour As Double
        Dim intIsApprove As Integer
        Dim intIsReject As Integer

        Try
            ' PopulateForm always ticks exactly one of these and disables both, so one branch is
            ' taken; if neither were ticked, both flags would stay 0.
            If chkIsApprove.Checked = True Then
                intIsApprove = 1
                intIsReject = 0
            ElseIf chkIsReject.Checked = True Then
                intIsApprove = 0
                intIsReject = 1
            End If

            ' Minutes between start and end; for example, 08:00 to 17:00 on the same day gives
            ' 540.
            dblTotalTime = DateDiff(DateInterval.Minute, CDate(txtStartDate.Text), CDate(txtEndDate.Text))

            ' Normal hours are converted to minutes so they can be compared with dblTotalTime; for
            ' example, 7.6 hours gives 456.
            dblConfigHour = PaymentTypeGetNormalHours(CLng(gLeaveID)) * 60
            ' Caps the leave at one normal day; with the numbers above, 540 becomes 456, and that
            ' minute count is what gets written.
            If dblTotalTime > dblConfigHour Then
                dblTotalTime = dblConfigHour
            End If

            Dim strSQLUpdate As String

            ' Single quotes in the free-text fields are doubled so they stay inside the SQL string
            ' literals; the update also resets the sent flag to 0.
            strSQLUpdate = "UPDATE tLeave SET LeaveDescription = '" & Replace(txtDescription.Text, "'", "''") & "', " & _
                            "LeaveIsApprove = " & intIsApprove & ", " & _
                            "LeaveIsRejected = " & intIsReject & ", " & _
                            "LeaveResponseNote = '" & Replace(txtNote.Text, "'", "''") & "', " & _
                            "LeaveApproveBy = '" & Replace(cmbContact.Value & "", "'", "''") & "', " & _
                            "LeaveTotalHours = '" & dblTotalTime & "', " & _
                            "LeaveIsSentToMYOB = 0 " & _
                            "WHERE (LeaveID = " & CLng(gLeaveID) & ")"

            'Use this function to INSERT, UPDATE, DELETE, ect...
            If nonquerySQL(strSQLUpdate) = 1 Then
                ' The announcement shows from 14 days before the leave starts until its end date,
                ' with text that depends on approve or reject.
                If chkIsApprove.Checked = True Then
                    clsdb.AnnouncementInsert(0, lngConID, True, "Holiday leave approved - From " & CType(txtStartDate.Text, Date) & " To " & CType(txtEndDate.Text, Date), CType(txtStartDate.Text, Date).AddDays(-14), CType(txtEndDate.Text, Date))
                ElseIf chkIsReject.Checked = True Then
                    clsdb.AnnouncementInsert(0, lngConID, True, "Request leave is rejected. Please see your supervisor - From " & CType(txtStartDate.Text, Date) & " To " & CType(txtEndDate.Text, Date), CType(txtStartDate.Text, Date).AddDays(-14), CType(txtEndDate.Text, Date))
                End If

                ' The form closes only after exactly one row was updated; otherwise it stays open
                ' with no message.
                Me.Close()
            End If

        Catch ex As Exception
            MessageBox.Show("frmLeaveAddEdit (SaveData) - " & ex.Message)
        End Try

    End Sub

    Private Sub PopulateForm()
        Dim strSQLNew As String
        Dim ds As DataSet

        Try
            ' The decision comes from the constructor, and both checkboxes are then disabled so
            ' the user cannot change it.
            If blnIsApprove = True Then
                chkIsApprove.Checked = True
                chkIsReject.Checked = False
            Else
                chkIsApprove.Checked = False
                chkIsReject.Checked = True
            End If
            chkIsApprove.Enabled = False
            chkIsReject.Enabled = False

            ' Matches only active leave rows, joined to the requester's name and the absence type.
            strSQLNew = "SELECT tLeave.LeaveID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name, tAbsentType.AbsentTypeDescription, " & _
            "tLeave.LeaveStartDate, tLeave.LeaveEndDate, tLeave.LeaveIsApprove, tLeave.LeaveIsRejected, tLeave.LeaveResponseNote, " & _
            "tLeave.LeaveApproveBy, tLeave.LeaveDescription, tAbsentType.AbsentTypeID, xContacts.ContactID " & _
            "FROM tLeave INNER JOIN " & _
            "xContacts ON tLeave.ContactID = xContacts.ContactID INNER JOIN " & _
            "tAbsentType ON tLeave.AbsentTypeID = tAbsentType.AbsentTypeID " & _
            "WHERE(tLeave.LeaveIsActive = 1) And (tLeave.LeaveID = " & gLeaveID & ") "

            ds = returnSQLDataset(strSQLNew, "tLeave", "")

            ' If no row matches, the fields stay empty and lngConID stays 0.
            If ds.Tables(0).Rows.Count > 0 Then
                txtName.Text = CType(ds.Tables(0).Rows(0).Item("Name"), String)
                cmbAbsentType.Value = ds.Tables(0).Rows(0).Item("AbsentTypeID")
                txtStartDate.Text = CStr(ds.Tables(0).Rows(0).Item("LeaveStartDate"))
                txtEndDate.Text = CStr(ds.Tables(0).Rows(0).Item("LeaveEndDate"))
                ' ToString turns a NULL note into an empty string.
                txtNote.Text = ds.Tables(0).Rows(0).Item("LeaveResponseNote").ToString()
                cmbContact.Value = ds.Tables(0).Rows(0).Item("LeaveApproveBy")
                txtDescription.Text = CType(ds.Tables(0).Rows(0).Item("LeaveDescription"), String)
                lngConID = CLng(ds.Tables(0).Rows(0).Item("ContactID"))
            End If

            ' The request details are read-only; only the note and the approver can be edited.
            txtName.Enabled = False
            cmbAbsentType.Enabled = False
            txtStartDate.Enabled = False
            txtEndDate.Enabled = False
            txtDescription.Enabled = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The combos are filled before PopulateForm so that the values it assigns can match their
    ''' rows.
    ''' </summary>
    Private Sub frmContactAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateAbsentTypeCombo()
        PopulateApproveByCombo()

        ' Annual Leave selects group 0 and disables group 1, and Sick Leave does the reverse; any
        ' other value keeps the designer's title and groups.
        If gAbsentType = "Annual Leave" Then
            Me.Text = "Annual Leave - Edit"
            UltraExplorerBar1.Groups(0).Selected = True
            UltraExplorerBar1.Groups(1).Enabled = False
        ElseIf gAbsentType = "Sick Leave" Then
            Me.Text = "Sick Leave - Edit"
            UltraExplorerBar1.Groups(0).Enabled = False
            UltraExplorerBar1.Groups(1).Selected = True
        End If


        PopulateForm()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Dim strKey As String
        Try
            strKey = e.Item.Key

            ' Both save keys run the same SaveData, and both cancel keys close the form without
            ' saving.
            If strKey = "Save" Then
                SaveData()
            ElseIf strKey = "Cancel" Then
                Me.Close()
            ElseIf strKey = "SickSave" Then
                SaveData()
            ElseIf strKey = "SickCancel" Then
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
