''' <summary>
''' Lets a user add a new transaction or edit an existing one; the global gTransactionID decides
''' which. On load, the action and employer combos are filled from lookup tables before PopulateForm
''' sets their values, so the assigned IDs match rows already bound. Saving checks both combos and
''' merges the separate date and time pickers into one timestamp. It then either inserts a
''' tTransactions row, or updates the existing row and, for "Start Job" or "End Job", rewrites the
''' matching start or end of the tJobTimeSheet row chosen by gJobTimeSheetID. The globals
''' gTransactionID, gContactID and gJobTimeSheetID carry state in from the caller, and gContactID is
''' written back on save.
''' </summary>
Public Class frmTransactionAddEdit

    Private Sub PopulateForm()
        '****populate form
        Dim sql As String
        Dim ds As DataSet

        ' When no row matches gTransactionID, the Else branch below sets the form up as a new
        ' entry instead.
        sql = "SELECT TransactionID, TransactionDateTime, TransactionTypeID, TransactionIsActive, TransactionDate, " & _
                "TransactionComment, TransactionIsImported, ContactID FROM tTransactions WHERE(TransactionID = " & gTransactionID & ") "
        ds = returnSQLDataset(sql, "tTransactions", "")

        If ds.Tables(0).Rows.Count > 0 Then
            'populate the controls from the existing record
            Me.cmbAction.Value = ds.Tables(0).Rows(0).Item("TransactionTypeID")
            ' Both pickers get the same stored value; at save only the date part of dtDate and the
            ' time part of dtTime are used.
            Me.dtDate.Value = ds.Tables(0).Rows(0).Item("TransactionDateTime")
            Me.dtTime.Value = CDate(ds.Tables(0).Rows(0).Item("TransactionDateTime"))
            Me.cmbEmployer.Value = ds.Tables(0).Rows(0).Item("ContactID")
            ' The employer is locked when editing because the update statement never changes
            ' ContactID.
            Me.cmbEmployer.Enabled = False
        Else
            ' A contact supplied by the caller is preselected and locked; otherwise the user must
            ' pick one.
            If gContactID > 0 Then
                Me.cmbEmployer.Value = gContactID
                Me.cmbEmployer.Enabled = False
            Else
                Me.cmbEmployer.Enabled = True
            End If

            Me.dtDate.Value = Now
            Me.dtTime.Value = Now

        End If

    End Sub

    Private Sub PopulateEmployerCombo()

        Dim sql As String
        Dim ds As DataSet

        ' Lists only active contacts whose company type is Employer, shown as "Last, First" and
        ' sorted by that name; ContactID is the bound value.
        sql = "SELECT xContacts.ContactID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name " & _
                "FROM xContacts INNER JOIN xCompanies ON xContacts.CompanyID = xCompanies.CompanyID INNER JOIN " & _
                "xCompanyTypes ON xCompanies.CompanyTypeID = xCompanyTypes.CompanyTypeID " & _
                "WHERE (xCompanyTypes.CompanyTypeName = N'Employer') AND (xContacts.ContactIsActive = 1) " & _
                "ORDER BY Name"

        ds = returnSQLDataset(sql, "xContacts", "")
        Me.cmbEmployer.DataSource = ds
        Me.cmbEmployer.ValueMember = "ContactID"
        Me.cmbEmployer.DisplayMember = "Name"

        Me.cmbEmployer.DataBind()

    End Sub

    ''' <summary>
    ''' Runs when the dropdown builds its layout after DataBind; the column keys must match the SQL
    ''' aliases, or the lookups fail.
    ''' </summary>
    Private Sub cmbEmployer_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbEmployer.InitializeLayout

        Me.cmbEmployer.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4

        ' Hide a column.
        Me.cmbEmployer.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True

        Me.cmbEmployer.DisplayLayout.Bands(0).Columns("Name").Width = 290
        Me.cmbEmployer.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"

    End Sub

    Private Sub PopulateCombo()

        Dim sql As String
        Dim ds As DataSet

        sql = "SELECT TransactionTypeID, TransactionTypeDescription FROM tTransactionTypes"
        ds = returnSQLDataset(sql, "tTransactionTypes", "")

        Me.cmbAction.DataSource = ds
        Me.cmbAction.ValueMember = "TransactionTypeID"
        Me.cmbAction.DisplayMember = "TransactionTypeDescription"

        Me.cmbAction.DataBind()

    End Sub

    ''' <summary>
    ''' Same layout setup as the employer dropdown, keyed to the tTransactionTypes columns.
    ''' </summary>
    Private Sub cmbAction_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbAction.InitializeLayout

        Me.cmbAction.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4

        ' Hide a column.
        Me.cmbAction.DisplayLayout.Bands(0).Columns("TransactionTypeID").Hidden = True

        Me.cmbAction.DisplayLayout.Bands(0).Columns("TransactionTypeDescription").Width = 290
        Me.cmbAction.DisplayLayout.Bands(0).Columns("TransactionTypeDescription").Header.Caption = "Action"

    End Sub

    Private Sub frmTransactionAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Both combos must be bound before PopulateForm assigns values to them.
        PopulateCombo()
        PopulateEmployerCombo()
        PopulateForm()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim datetimeValue As DateTime
        Dim sql As String

        '****save form
        Try

            'Do some data validation
            If Me.cmbAction.Value Is Nothing Then
                MessageBox.Show("You have not select an action. Please select an action", "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Me.cmbEmployer.Value Is Nothing Then
                MessageBox.Show("You have not select an employee. Please select an employee", "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The selected employer becomes the global contact, which the INSERT below uses and
            ' later callers can read.
            gContactID = Me.cmbEmployer.Value

            ' For example, dtDate holding some day at 09:15 and dtTime holding 17:30 gives that
            ' day at 17:30.
            datetimeValue = CDate(Me.dtDate.Value).Date.Add(CDate(Me.dtTime.Value).TimeOfDay)

            ' A positive ID means an existing record is being edited; otherwise a new row is
            ' inserted.
            If gTransactionID > 0 Then
                'do some validation checks, then update calculated fields in job timesheet table

                sql = "UPDATE tTransactions SET TransactionDateTime = CONVERT(DATETIME, '" & Format$(datetimeValue, "yyyy-MM-dd HH:mm:ss") & "', 102), " & _
                        "TransactionTypeID = " & Me.cmbAction.Value & ", " & _
                        "TransactionIsActive = 1, " & _
                        "TransactionDate = CONVERT(DATETIME, '" & Format$(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), " & _
                        "TransactionComment = 'Edit-data' " & _
                        "WHERE(TransactionID = " & gTransactionID & ")"
                ' Sets TransactionDate to the current time and the comment to 'Edit-data'.
                nonquerySQL(sql)

                ' The timesheet row comes from the global gJobTimeSheetID, not from the
                ' transaction just updated.
                sql = "SELECT JobTimeSheetID, JobID, JobTimeSheetStart, JobTimeSheetEnd, JobTimeSheetIsActive, " & _
                        "JobTimeSheetComment, JobTimeSheetBreak, JobTimeSheetTotal " & _
                        "FROM tJobTimeSheet WHERE (JobTimeSheetID = " & gJobTimeSheetID & ")"
                Dim totalTime As Long

                Dim ds As DataSet
                ds = returnSQLDataset(sql, "tJobTimeSheet", "")

                ' The branch is chosen on the displayed description, so the tTransactionTypes text
                ' must match these strings exactly; any other action updates only the transaction.
                If cmbAction.Text = "Start Job" Then
                    ' The total is recomputed only when the row exists and already has an end
                    ' time.
                    Dim hasEnd As Boolean = ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0).Item("JobTimeSheetEnd"))
                    If hasEnd Then
                        ' For example, a new start of 08:00, an end of 16:30 and a break of 30
                        ' gives 510 - 30 = 480 minutes.
                        totalTime = DateDiff(DateInterval.Minute, datetimeValue, CDate(ds.Tables(0).Rows(0).Item("JobTimeSheetEnd"))) - ds.Tables(0).Rows(0).Item("JobTimeSheetBreak")
                    End If

                    ' The total clause is appended only when hasEnd is true, so a missing end time
                    ' leaves the stored total untouched.
                    sql = "UPDATE tJobTimeSheet SET JobTimeSheetStart = CONVERT(DATETIME, '" & _
                            Format$(datetimeValue, "yyyy-MM-dd HH:mm:ss") & "', 102) , " & _
                            "JobTimeSheetComment = 'Job Entry Updated' " & _
                            If(hasEnd, ", JobTimeSheetTotal = " & totalTime & " ", "") & _
                            "WHERE (JobTimeSheetID = " & gJobTimeSheetID & ")"
                    nonquerySQL(sql)

                ElseIf cmbAction.Text = "End Job" Then
                    ' This branch reads row 0 directly; if no timesheet row matches, the exception
                    ' goes to the Catch below. For example, a start of 08:00, a new end of 12:45
                    ' and a break of 15 gives 285 - 15 = 270 minutes.
                    totalTime = DateDiff(DateInterval.Minute, CDate(ds.Tables(0).Rows(0).Item("JobTimeSheetStart")), datetimeValue) - ds.Tables(0).Rows(0).Item("JobTimeSheetBreak")

                    sql = "UPDATE tJobTimeSheet SET JobTimeSheetEnd = CONVERT(DATETIME, '" & _
                            Format$(datetimeValue, "yyyy-MM-dd HH:mm:ss") & "', 102) , " & _
                            "JobTimeSheetComment = 'Job Entry Updated' , " & _
                            "JobTimeSheetTotal = " & totalTime & " " & _
                            "WHERE (JobTimeSheetID = " & gJobTimeSheetID & ")"
                    nonquerySQL(sql)

                End If

            Else
                'need to save data as normal
                sql = "INSERT INTO tTransactions (TransactionDateTime, TransactionTypeID, " & _
                        "TransactionIsActive, TransactionDate, TransactionComment, " & _
                        "TransactionIsImported, ContactID) VALUES " & _
                        "(CONVERT(DATETIME, '" & Format$(datetimeValue, "yyyy-MM-dd HH:mm:ss") & "', 102), " & _
                        Me.cmbAction.Value & ", 1, CONVERT(DATETIME, '" & Format$(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), " & _
                        "'user insert', 0, " & gContactID & ")"
                ' A new row is stored as active and not imported, with the comment 'user insert'
                ' and the employer chosen above.
                nonquerySQL(sql)

            End If

            ' The form closes only after a successful save; a validation exit or an exception
            ' leaves it open so the user can correct the entry and retry.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show("frmTransactionAddEdit (btnSave_Click) - " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without writing anything, so the globals keep the values they had on entry.
        Me.Close()
    End Sub
End Class
