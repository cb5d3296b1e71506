Public Class frmBookingLeave
    Dim m_ChildFormNumber As Integer
    Private Sub PopulateName()
        'Purpose: to populate the name in the name combo box

        Dim ds As DataSet
        Dim strSQL As String
        strSQL = "SELECT ContactID, ContactFirstName + N', ' + ContactLastName AS Name FROM xContacts "
        ds = mdlGeneralMethods.returnSQLDataset(strSQL, "xContacts", "")
        cmbName.DataSource = ds
        cmbName.ValueMember = "ContactID"
        cmbName.DisplayMember = "Name"
        cmbName.DataBind()
        ' The name is fixed to the signed-in contact and cannot be changed.
        cmbName.Value = gContactID
        cmbName.Enabled = False
    End Sub
    Private Sub cmbName_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbName.InitializeLayout
        cmbName.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        ' These column names must match the aliases in the PopulateName query.
        cmbName.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True
        cmbName.DisplayLayout.Bands(0).Columns("Name").Width = 290
        cmbName.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"
    End Sub

    Private Sub cmbName_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbName.ItemNotInList
        If Not cmbName.Value Is Nothing Then
            MessageBox.Show("Contact does not exist in the system.", "Contact Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub PopulateAbsentType()
        'Purpose: to populate the leave type in the combo list

        Dim ds As DataSet
        Dim strSQL As String
        strSQL = "SELECT AbsentTypeID, AbsentTypeDescription FROM tAbsentType"
        ds = mdlGeneralMethods.returnSQLDataset(strSQL, "tAbsentType", "")
        cmbAbsenceType.DataSource = ds
        cmbAbsenceType.ValueMember = "AbsentTypeID"
        cmbAbsenceType.DisplayMember = "AbsentTypeDescription"
        cmbAbsenceType.DataBind()
        If ds.Tables(0).Rows.Count > 0 Then
            ' Defaults to the first absence type. An empty table leaves the value Nothing, which
            ' SaveData rejects.
            cmbAbsenceType.Value = ds.Tables(0).Rows(0)("AbsentTypeID")
        End If
    End Sub

    Private Sub cmbAbsenceType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbAbsenceType.InitializeLayout
        cmbAbsenceType.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        cmbAbsenceType.DisplayLayout.Bands(0).Columns("AbsentTypeID").Hidden = True
        cmbAbsenceType.DisplayLayout.Bands(0).Columns("AbsentTypeDescription").Width = 290
        cmbAbsenceType.DisplayLayout.Bands(0).Columns("AbsentTypeDescription").Header.Caption = "Absent type"
    End Sub


    Private Sub frmBookingLeave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Purpose: to populate all data shown in the form

        If String.IsNullOrEmpty(gKeyBoardResult) Then
            Me.Close()
        Else
            ' gKeyBoardResult holds the text last entered on the on-screen keyboard.
            gContact = mdlGeneralMethods.CheckUserCredential(gKeyBoardResult)
            If String.IsNullOrEmpty(gContact) Then
                Me.Close()
            End If
        End If

        Call PopulateName()
        Call PopulateAbsentType()

        Try
            dtStartDate.Value = Now
            ' The default span is 8:00 AM to 5:00 PM today.
            dtStartTime.Value = Today.AddHours(8)

            dtEndDate.Value = Now
            dtEndTime.Value = Today.AddHours(17)

        Catch ex As Exception

        End Try


    End Sub

    Private Sub calSelectDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub calSelectDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dtStartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStartDate.ValueChanged
        'Purpose: automatically move the leave end date if the start date passes it

        If dtStartDate.Value > dtEndDate.Value Then
            dtEndDate.Value = dtStartDate.Value
        End If
    End Sub
    Private Sub chkAllDay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllDay.CheckedChanged
        'Purpose: to toggle between all day leave and certain time leave

        If chkAllDay.Checked Then
            dtStartTime.Visible = False
            dtEndTime.Visible = False
        Else
            dtStartTime.Visible = True
            dtEndTime.Visible = True
        End If
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        'Purpose: to close the form (returning to the form which call this form)

        Me.Close()
    End Sub

    Private Sub SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SToolStripMenuItem.Click
        'Purpose: to save and close the form

        If SaveData() > 0 Then
            Me.Close()
        End If
      
    End Sub
    ''' <summary>
    ''' Returns the new tLeave ID. It returns 0 when validation fails or any error is reported, so
    ''' the caller closes the form only on a positive result.
    ''' </summary>
    Private Function SaveData() As Long
        'Purpose: to save the data

        Dim StartDate As Date    'Start date of the leave
        Dim EndDate As Date      'End date of the leave
        Dim strSQL As String     'SQL
        Dim retID As Long = 0    'Return ID from the insert query

        Try
            'Check are you select all day leave
            If chkAllDay.Checked Then
                ' All day covers the start date from midnight to 23:59:59 on the end date. For
                ' example, a request from the 3rd to the 4th is stored as 3rd 00:00:00 to 4th
                ' 23:59:59.
                StartDate = CDate(dtStartDate.Value).Date
                EndDate = CDate(dtEndDate.Value).Date.AddDays(1).AddSeconds(-1)
            Else
                ' The date part comes from the calendar combo and the time part from the time
                ' picker, so both controls must hold valid values.
                StartDate = CDate(dtStartDate.Value).Date.Add(CDate(dtStartTime.Value).TimeOfDay)
                EndDate = CDate(dtEndDate.Value).Date.Add(CDate(dtEndTime.Value).TimeOfDay)

            End If

            If cmbName.Value Is Nothing Then
                MessageBox.Show("You have not select your name. Please select your name.", "Error - not contact", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            ElseIf cmbAbsenceType.Value Is Nothing Then
                MessageBox.Show("You have not select type of leave. Please select type of leave.", "Error - data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            Else
                ' Description quotes are doubled for the SQL literal, and both IDs use the
                ' invariant culture. Dates go in as yyyy-MM-dd HH:mm:ss under style 102. The flags
                ' 0, 1, 0 store the request as unapproved, active and not rejected, which is the
                ' pending state. The trailing scope_identity() makes the scalar call return the
                ' new row's ID.
                strSQL = "INSERT INTO tLeave (AbsentTypeID, LeaveDescription, LeaveStartDate, LeaveEndDate, LeaveIsApprove, LeaveIsActive, LeaveIsRejected, LeaveResponseNote, ContactID, LeaveApproveBy) VALUES (" & CLng(cmbAbsenceType.Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & Replace(txtDescription.Text, "'", "''") & "', CONVERT(DATETIME, '" & Format(StartDate, "yyyy-MM-dd HH:mm:ss") & "', 102), CONVERT(DATETIME, '" & Format(EndDate, "yyyy-MM-dd HH:mm:ss") & "', 102), " & "0, 1, 0, '', " & CLng(cmbName.Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '');" _
                & "select scope_identity()"
                retID = mdlGeneralMethods.executescalarSQL(strSQL)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error - save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return retID

    End Function
    Private Sub btnKeyBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeyBoard.Click
        'Purpose: to open up the keyboard form

        Dim frmAlphaKeyBoard As New frmAlphaKeyBoard
        frmAlphaKeyBoard.ShowDialog()
        ' This replaces the whole description with the keyboard text.
        txtDescription.Text = gKeyBoardResult
    End Sub
End Class
