''' <summary>
''' Lets a user add a pair of attendance transactions (the start and end of a shift, break or job)
''' for an employer contact, or change the time of an existing transaction. On load the lists are
''' bound first, and then PopulateForm loads the row for the shared gTransactionID or sets defaults
''' when there is no such row. A gTransactionID above zero also sends Save down the update path
''' instead of the insert. The four time combos' GotFocus handlers mark which field is current, and
''' the numeric keyboard button writes gKeyBoardResult into that field. Save writes the chosen
''' employer back to gContactID and closes the form only when the database reports the expected row
''' count.
''' </summary>
Public Class frmTransactionUserAddEdit
    ''' <summary>
    ''' Only the matching combo's GotFocus handler sets one of these four flags, naming the time
    ''' field the numeric keyboard will fill. All four are cleared once a keyboard value is
    ''' accepted.
    ''' </summary>
    Dim blnHours As Boolean = False
    Dim blnMins As Boolean = False
    Dim blnHoursEnd As Boolean = False
    Dim blnMinsEnd As Boolean = False

    ''' <summary>
    ''' Fills the fields from the tTransactions row whose ID is gTransactionID. When no row comes
    ''' back it acts as a new entry: the date and time are set to now, and the employer is fixed to
    ''' gContactID if that is above zero, or left for the user to pick otherwise.
    ''' </summary>
    Private Sub PopulateForm()
        Dim strSQL As String
        Dim dsTrans As DataSet
        strSQL = "SELECT TransactionID, TransactionDateTime, TransactionTypeID, TransactionIsActive, " & _
                 "TransactionDate, TransactionComment, " & _
                 "TransactionIsImported, ContactID " & _
                 "FROM tTransactions " & _
                 "WHERE(TransactionID = " & gTransactionID & ") "
        dsTrans = returnSQLDataset(strSQL, "tTransactions", "")

        If (dsTrans.Tables(0).Rows.Count > 0) Then
            cmbAction.Value = dsTrans.Tables(0).Rows(0).Item("TransactionTypeID")
            dtDate.Value = dsTrans.Tables(0).Rows(0).Item("TransactionDateTime")
            ' The hour and minute combos get two-digit text from the stored date-time, so 07:45
            ' gives 07 and 45, matching the zero-padded list entries.
            cmbHours.Value = Format(dsTrans.Tables(0).Rows(0).Item("TransactionDateTime"), "HH")
            cmbMinutes.Value = Format(dsTrans.Tables(0).Rows(0).Item("TransactionDateTime"), "mm")
            dtTime.Value = CDate(dsTrans.Tables(0).Rows(0).Item("TransactionDateTime"))
            cmbEmployer.Value = dsTrans.Tables(0).Rows(0).Item("ContactID")
            ' An existing transaction keeps its employer, so the list is locked.
            cmbEmployer.Enabled = False
        Else
            If gContactID > 0 Then
                cmbEmployer.Value = gContactID
                cmbEmployer.Enabled = False
            Else
                cmbEmployer.Enabled = True
            End If
            dtDate.Value = Now
            dtTime.Value = Now
        End If

    End Sub

    ''' <summary>
    ''' Binds the employer list to active contacts whose company type is Employer, shown as last
    ''' name, comma, first name and sorted by that text. ContactID is the value that Save reads.
    ''' </summary>
    Private Sub PopulateEmployerCombo()

        Dim strSQL As String
        Dim dsTransactionTypes As DataSet
        strSQL = "SELECT xContacts.ContactID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name " & _
                 "FROM xContacts INNER JOIN " & _
                 "xCompanies ON xContacts.CompanyID = xCompanies.CompanyID INNER JOIN " & _
                 "xCompanyTypes ON xCompanies.CompanyTypeID = xCompanyTypes.CompanyTypeID " & _
                 "WHERE (xCompanyTypes.CompanyTypeName = N'Employer') AND (xContacts.ContactIsActive = 1) " & _
                 "ORDER BY Name"

        dsTransactionTypes = returnSQLDataset(strSQL, "xContacts", "")

        cmbEmployer.DataSource = dsTransactionTypes
        cmbEmployer.ValueMember = "ContactID"
        cmbEmployer.DisplayMember = "Name"
        cmbEmployer.DataBind()

    End Sub

    ''' <summary>
    ''' Runs when the employer list is bound. The column keys must match the names selected in
    ''' PopulateEmployerCombo, and the ID column is hidden so only the name shows.
    ''' </summary>
    Private Sub cmbEmployer_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbEmployer.InitializeLayout
        cmbEmployer.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        cmbEmployer.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True
        cmbEmployer.DisplayLayout.Bands(0).Columns("Name").Width = 290
        cmbEmployer.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"
    End Sub

    ''' <summary>
    ''' Builds the action list in memory with the entries Shift, Break and Job, using the same text
    ''' as value and display. btnSave_Click matches these exact strings to pick the start and end
    ''' transaction types, so both places must change together.
    ''' </summary>
    Private Sub PopulateCombo()

        Dim dsTransactionTypes As New DataSet
        Dim dtTransactionType As New DataTable
        Dim drTransactionTypeRow As DataRow
        Dim dcTypeCol As DataColumn

        dcTypeCol = New DataColumn("Transaction", Type.GetType("System.String"))
        dtTransactionType.Columns.Add(dcTypeCol)

        drTransactionTypeRow = dtTransactionType.NewRow()
        drTransactionTypeRow("Transaction") = "Shift"
        dtTransactionType.Rows.Add(drTransactionTypeRow)

        drTransactionTypeRow = dtTransactionType.NewRow()
        drTransactionTypeRow("Transaction") = "Break"
        dtTransactionType.Rows.Add(drTransactionTypeRow)

        drTransactionTypeRow = dtTransactionType.NewRow()
        drTransactionTypeRow("Transaction") = "Job"
        dtTransactionType.Rows.Add(drTransactionTypeRow)

        dsTransactionTypes.Tables.Add(dtTransactionType)

        cmbAction.DataSource = dsTransactionTypes
        cmbAction.ValueMember = "Transaction"
        cmbAction.DisplayMember = "Transaction"
        cmbAction.DataBind()

    End Sub

    ''' <summary>
    ''' Fills both the start and end hour lists from one shared dataset of 25 text entries, 00 to
    ''' 24.
    ''' </summary>
    Private Sub PopulateHoursCombo()
        Dim dsHours As New DataSet
        Dim dtHours As New DataTable
        Dim drdHours As DataRow

        Dim dcHour As DataColumn

        dcHour = New DataColumn("Hours", Type.GetType("System.String"))
        dtHours.Columns.Add(dcHour)

        For intHour As Integer = 0 To 24
            drdHours = dtHours.NewRow()
            ' Values below 10 get a leading zero so they match Format's HH output, so 7 becomes
            ' 07. Values of 10 and above are stored as their plain digits.
            If intHour <= 9 Then
                drdHours("Hours") = "0" & intHour
            Else
                drdHours("Hours") = intHour
            End If
            dtHours.Rows.Add(drdHours)
        Next

        dsHours.Tables.Add(dtHours)

        cmbHours.DataSource = dsHours
        cmbHours.ValueMember = "Hours"
        cmbHours.DisplayMember = "Hours"
        cmbHours.DataBind()

        cmbHoursEnd.DataSource = dsHours
        cmbHoursEnd.ValueMember = "Hours"
        cmbHoursEnd.DisplayMember = "Hours"
        cmbHoursEnd.DataBind()

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the hours list, with 60 entries from 00 to 59 shared by the
    ''' start and end minute lists.
    ''' </summary>
    Private Sub PopulateMinutesCombo()
        Dim dsMinutes As New DataSet
        Dim dtMinutes As New DataTable
        Dim drdMinutes As DataRow

        Dim dcMinute As DataColumn

        dcMinute = New DataColumn("Minutes", Type.GetType("System.String"))
        dtMinutes.Columns.Add(dcMinute)

        For intMinute As Integer = 0 To 59
            drdMinutes = dtMinutes.NewRow()
            If intMinute <= 9 Then
                drdMinutes("Minutes") = "0" & intMinute
            Else
                drdMinutes("Minutes") = intMinute
            End If
            dtMinutes.Rows.Add(drdMinutes)
        Next

        dsMinutes.Tables.Add(dtMinutes)

        cmbMinutes.DataSource = dsMinutes
        cmbMinutes.ValueMember = "Minutes"
        cmbMinutes.DisplayMember = "Minutes"
        cmbMinutes.DataBind()

        cmbMinsEnd.DataSource = dsMinutes
        cmbMinsEnd.ValueMember = "Minutes"
        cmbMinsEnd.DisplayMember = "Minutes"
        cmbMinsEnd.DataBind()

    End Sub

    ''' <summary>
    ''' Sets today's date and default times of 08:00 to 17:00, then binds the lists. PopulateForm
    ''' runs last so a loaded transaction's date and start time replace these defaults, and the
    ''' employer list must already be bound when PopulateForm assigns a ContactID to it.
    ''' </summary>
    Private Sub frmTransactionAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        dtDate.Value = Now
        cmbHours.Value = "08"
        cmbMinutes.Value = "00"
        cmbHoursEnd.Value = "17"
        cmbMinsEnd.Value = "00"

        PopulateCombo()
        PopulateHoursCombo()
        PopulateMinutesCombo()
        PopulateEmployerCombo()
        PopulateForm()

    End Sub

    ''' <summary>
    ''' Checks that an action and an employer are chosen, then either updates the existing
    ''' transaction's time or inserts a start and end pair. Any exception, including a failed number
    ''' or date conversion, is shown in a message box and the form stays open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim clsAttend As New clsTimeAndattendanceSystem

        Try

            If cmbAction.Value Is Nothing Then
                MessageBox.Show("You have not select an action. Please select an action", "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf cmbEmployer.Value Is Nothing Then
                MessageBox.Show("You have not select an employee. Please select an employee", "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The chosen employer is written back to the shared gContactID, which stays set after
            ' this form closes.
            gContactID = CLng(cmbEmployer.Value)

            Dim aDateTimeIn As Date
            Dim intTransStart As Long
            Dim intTransEnd As Long

            aDateTimeIn = CDate(dtDate.Value).Date.Add(CDate(dtTime.Value).TimeOfDay)

            ' A positive gTransactionID means edit mode. Only TransactionDateTime changes, rebuilt
            ' from the date picker's day plus the start hour and minute combos, so the row's type
            ' and employer stay as stored.
            If gTransactionID > 0 Then
                aDateTimeIn = CDate(dtDate.Value).Date.AddHours(CInt(cmbHours.Value)).AddMinutes(CInt(cmbMinutes.Value))

                ' Values are passed as parameters here. The form closes only if exactly one row
                ' was updated; otherwise it stays open with no message.
                If clsApplicationDatabaseFunctions.Execute("UPDATE tTransactions SET TransactionDateTime = @DateTime WHERE (TransactionID = @TransactionID)", _
                        clsApplicationDatabaseFunctions.Param("@DateTime", aDateTimeIn), clsApplicationDatabaseFunctions.Param("@TransactionID", gTransactionID)) = 1 Then
                    Me.Close()
                End If
            Else
                Dim SQLquery As String

                ' Each action maps to a pair of type IDs looked up by name; for example, Break
                ' gives the IDs of Start Break and End Break. Action text outside the three cases
                ' leaves both IDs at their default of zero.
                Select Case cmbAction.Value
                    Case "Shift"
                        intTransStart = clsAttend.TransactionTypeGetID("Start Shift")
                        intTransEnd = clsAttend.TransactionTypeGetID("End Shift")
                    Case "Break"
                        intTransStart = clsAttend.TransactionTypeGetID("Start Break")
                        intTransEnd = clsAttend.TransactionTypeGetID("End Break")
                    Case "Job"
                        intTransStart = clsAttend.TransactionTypeGetID("Start Job")
                        intTransEnd = clsAttend.TransactionTypeGetID("End Job")
                End Select

                ' The hours and minutes are added to the chosen date without parsing text, so hour
                ' 24 becomes midnight of the next day. For example, 08 and 30 on the chosen
                ' date give a start of 08:30:00.
                aDateTimeIn = CDate(dtDate.Value).Date.AddHours(CInt(cmbHours.Value)).AddMinutes(CInt(cmbMinutes.Value))

                ' The first selected row is the start. Its TransactionDateTime is the chosen time,
                ' while TransactionDate records the moment of saving. Both are sent as yyyy-MM-dd
                ' HH:mm:ss text converted with style 102, and the row is marked active and not
                ' imported, with the comment user insert.
                SQLquery = "INSERT INTO tTransactions (TransactionDateTime, TransactionTypeID, TransactionIsActive, TransactionDate, " & _
                           "TransactionComment, TransactionIsImported, ContactID) " & _
                           "SELECT CONVERT(DATETIME, '" & Format(aDateTimeIn, "yyyy-MM-dd HH:mm:ss") & "', 102), " & intTransStart & ", 1, CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), " & _
                                   "'user insert', 0, " & gContactID & " "

                ' The start and end rows go in as one statement, so either both are written or
                ' neither is, and the form closes only if both are.
                aDateTimeIn = CDate(dtDate.Value).Date.AddHours(CInt(cmbHoursEnd.Value)).AddMinutes(CInt(cmbMinsEnd.Value))

                ' The end row uses the end hour and minute on the same chosen date, and UNION ALL
                ' keeps both rows without de-duplicating them. For example, choosing 08 00 and 17
                ' 00 gives a start at 08:00:00 and an end at 17:00:00 on that day.
                SQLquery &= "UNION ALL " & _
                            "SELECT CONVERT(DATETIME, '" & Format(aDateTimeIn, "yyyy-MM-dd HH:mm:ss") & "', 102), " & intTransEnd & ", 1, CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), " & _
                                    "'user insert', 0, " & gContactID

                ' Any result other than 2 leaves the form open without a message.
                If nonquerySQL(SQLquery) = 2 Then
                    Me.Close()
                End If
            End If



        Catch ex As Exception
            MessageBox.Show("frmTransactionAddEdit (btnSave_Click) - " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Opens the numeric keyboard as a modal dialog and puts its result into whichever time combo
    ''' last set its flag. An empty result, or no flag being set, leaves every field unchanged. An
    ''' accepted value is stored as the text typed, such as 8 rather than 08, and Save later
    ''' converts it with CInt. A value over the limit shows an error and keeps the flag set so the
    ''' user can enter it again.
    ''' </summary>
    Private Sub btnKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeyboard.Click
        ' Cleared first so a value left from an earlier keyboard use is not taken as this one's
        ' result.
        gKeyBoardResult = ""
        Dim frmKey As New frmNumericKeyBoard
        frmKey.ShowDialog()
        If gKeyBoardResult = "" Then Exit Sub

        If blnHours = True And blnMins = False And blnHoursEnd = False And blnMinsEnd = False Then
            ' Start hours up to 24 are accepted, matching the list's 00 to 24 range.
            If CInt(gKeyBoardResult) <= 24 Then
                cmbHours.Value = gKeyBoardResult
                blnHours = False
                blnMins = False
                blnHoursEnd = False
                blnMinsEnd = False
            Else
                MessageBox.Show("Value entered for hours is invalid. Please enter a value 0-24.", "Error Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If

        ElseIf blnHours = False And blnMins = True And blnHoursEnd = False And blnMinsEnd = False Then
            ' Start minutes up to 59 are accepted, matching the 00 to 59 list.
            If CInt(gKeyBoardResult) <= 59 Then
                cmbMinutes.Value = gKeyBoardResult
                blnHours = False
                blnMins = False
                blnHoursEnd = False
                blnMinsEnd = False
            Else
                MessageBox.Show("Value entered for minutes is invalid. Please enter a value 0-59.", "Error Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If

        ElseIf blnHours = False And blnMins = False And blnHoursEnd = True And blnMinsEnd = False Then
            ' The end hour follows the same 24 limit as the start hour.
            If CInt(gKeyBoardResult) <= 24 Then
                cmbHoursEnd.Value = gKeyBoardResult
                blnHours = False
                blnMins = False
                blnHoursEnd = False
                blnMinsEnd = False
            Else
                MessageBox.Show("Value entered for hours is invalid. Please enter a value 0-24.", "Error Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If

        ElseIf blnHours = False And blnMins = False And blnHoursEnd = False And blnMinsEnd = True Then
            ' The end minute follows the same 59 limit as the start minute.
            If CInt(gKeyBoardResult) <= 59 Then
                cmbMinsEnd.Value = gKeyBoardResult
                blnHours = False
                blnMins = False
                blnHoursEnd = False
                blnMinsEnd = False
            Else
                MessageBox.Show("Value entered for minutes is invalid. Please enter a value 0-59.", "Error Invalid Value", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Focus on the start hour list makes it the keyboard target. Because every handler below sets
    ''' its own flag and clears the other three, at most one flag is ever true.
    ''' </summary>
    Private Sub cmbHours_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHours.GotFocus
        blnHours = True
        blnMins = False
        blnHoursEnd = False
        blnMinsEnd = False

    End Sub

    Private Sub cmbMinutes_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMinutes.GotFocus
        blnHours = False
        blnMins = True
        blnHoursEnd = False
        blnMinsEnd = False
    End Sub

    Private Sub cmbHoursEnd_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoursEnd.GotFocus
        blnHours = False
        blnMins = False
        blnHoursEnd = True
        blnMinsEnd = False
    End Sub

    ''' <summary>
    ''' The end minute list becomes the keyboard target, which the last branch of btnKeyboard_Click
    ''' fills.
    ''' </summary>
    Private Sub cmbMinsEnd_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMinsEnd.GotFocus
        blnHours = False
        blnMins = False
        blnHoursEnd = False
        blnMinsEnd = True
    End Sub
End Class
