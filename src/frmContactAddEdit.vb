''' <summary>
''' Lets a user add a new contact or edit an existing one for the current company, driven by the
''' shared gContactID and gCompanyID values. On load the department, salutation and payment-type
''' combos are filled from lookup tables, and when gContactID is above zero the stored row is read
''' into the controls and lngID is set to that ID. Saving from the explorer bar checks the contact
''' code against the company's other contacts and, if lngID is still zero, looks for a contact with
''' the same first and last name. It then runs an UPDATE or INSERT built from the control values and
''' writes the auto-logon option to tContactOptions before closing. Typing an unknown department or
''' salutation inserts it through clsdb and rebinds the combo so the new entry is selected.
''' </summary>
Public Class frmContactAddEdit

    ''' <summary>
    ''' ID of the contact row being saved. It stays zero for a new contact until PopulateForm or the
    ''' name lookup in SaveContact sets it, and a value above zero makes SaveContact run an UPDATE
    ''' instead of an INSERT.
    ''' </summary>
    Dim lngID As Long
    ''' <summary>
    ''' Helper instance used for the contact-options existence check and for inserting new
    ''' department and salutation rows.
    ''' </summary>
    Dim clsdb As New clsApplicationDatabaseFunctions

    ''' <summary>
    ''' Binds the department combo to every department, sorted by name, and activates the second row
    ''' (index 1). With fewer than two rows the Rows(1) access throws after binding, and the empty
    ''' Catch leaves the combo bound with no active row. ItemNotInList calls this again to rebind
    ''' after an insert.
    ''' </summary>
    Private Sub PopulateDepartmentCombo()
        Try
            Dim sSQL As String = "SELECT DepartmentID, DepartmentName FROM xDepartment ORDER BY DepartmentName"
            Dim ds As DataSet = returnSQLDataset(sSQL, "xDepartment", "")
            cmbDepartment.DataSource = ds
            cmbDepartment.ValueMember = "DepartmentID"
            cmbDepartment.DisplayMember = "DepartmentName"
            cmbDepartment.DataBind()
            cmbDepartment.Rows(1).Activate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs when the combo builds its layout. It hides the ID column so only the name shows, at
    ''' width 290.
    ''' </summary>
    Private Sub cmbDepartment_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbDepartment.InitializeLayout
        cmbDepartment.DisplayLayout.BorderStyle = CType(11, Infragistics.Win.UIElementBorderStyle)
        cmbDepartment.DisplayLayout.Bands(0).Columns("DepartmentID").Hidden = True
        cmbDepartment.DisplayLayout.Bands(0).Columns("DepartmentName").Width = 290
        cmbDepartment.DisplayLayout.Bands(0).Columns("DepartmentName").Header.Caption = "Last Name"
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the department combo, but the query has no ORDER BY, so row
    ''' order is whatever the database returns. The same Rows(1) activation and silent failure
    ''' apply.
    ''' </summary>
    Private Sub PopulateSaluteCombo()
        Try
            Dim sSQL As String = "SELECT SalutationID, SalutationName FROM xSalutation"
            Dim ds As DataSet = returnSQLDataset(sSQL, "xSalutation", "")
            cmbSalute.DataSource = ds
            cmbSalute.ValueMember = "SalutationID"
            cmbSalute.DisplayMember = "SalutationName"
            cmbSalute.DataBind()
            cmbSalute.Rows(1).Activate()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the same layout to the salutation combo: hidden ID column and a 290-wide name
    ''' column.
    ''' </summary>
    Private Sub cmbSalute_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbSalute.InitializeLayout
        cmbSalute.DisplayLayout.BorderStyle = CType(11, Infragistics.Win.UIElementBorderStyle)
        cmbSalute.DisplayLayout.Bands(0).Columns("SalutationID").Hidden = True
        cmbSalute.DisplayLayout.Bands(0).Columns("SalutationName").Width = 290
        cmbSalute.DisplayLayout.Bands(0).Columns("SalutationName").Header.Caption = "Last Name"
    End Sub

    ''' <summary>
    ''' Binds payment types without activating a row, so the combo starts empty. SaveContact treats
    ''' that empty value as "no payment type" and writes Null or omits the column.
    ''' </summary>
    Private Sub PopulatePaymentCombo()
        Try
            Dim sSQL As String = "SELECT PaymentTypeID, PaymentTypeDescription FROM tPaymentType"
            Dim ds As DataSet = returnSQLDataset(sSQL, "tPaymentType", "")
            cmbPaymentType.DataSource = ds
            cmbPaymentType.ValueMember = "PaymentTypeID"
            cmbPaymentType.DisplayMember = "PaymentTypeDescription"
            cmbPaymentType.DataBind()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hides the payment type ID and shows only the description column.
    ''' </summary>
    Private Sub cmbPaymentType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbPaymentType.InitializeLayout
        cmbPaymentType.DisplayLayout.BorderStyle = CType(11, Infragistics.Win.UIElementBorderStyle)
        cmbPaymentType.DisplayLayout.Bands(0).Columns("PaymentTypeID").Hidden = True
        cmbPaymentType.DisplayLayout.Bands(0).Columns("PaymentTypeDescription").Width = 290
        cmbPaymentType.DisplayLayout.Bands(0).Columns("PaymentTypeDescription").Header.Caption = "Type"
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the text can sit inside a '...' SQL literal; for example a'b
    ''' becomes a''b. A Nothing input is returned as Nothing, which concatenates as empty text.
    ''' </summary>
    Private Function SqlText(ByVal sValue As String) As String
        If sValue Is Nothing Then Return sValue
        Return sValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Steps run in a fixed order: duplicate-code check, name lookup, UPDATE or INSERT of
    ''' xContacts, then the tContactOptions write. Any exception shows a message box, and the form
    ''' stays open with its values intact.
    ''' </summary>
    Private Sub SaveContact()

        Dim intIsActive As Integer
        Dim intAutoBreak As Integer

        Dim ContactID As Long
        Dim intContactID As Long

        Dim sSQL As String

        Try

            ' check for duplicate contact code
            intContactID = CheckIfContactCode()

            ' A matching code blocks the save only when it belongs to another contact. When
            ' editing, finding the contact's own row (ID equal to gContactID) is allowed, while in
            ' add mode any match above zero blocks.
            If intContactID > 0 And intContactID <> gContactID Then
                MessageBox.Show("Contact code entered already exists. Select new code.", "Data Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCode.SelectAll()
                txtCode.Focus()
                Exit Sub
            End If

            ' With no loaded record, an existing company contact with identical first and last
            ' names is reused, so the save becomes an UPDATE of that row rather than a second
            ' insert.
            If lngID = 0 Then lngID = CheckIfContactExists()

            If Me.chkIsActive.Checked = True Then
                intIsActive = 1
            Else
                intIsActive = 0
            End If

            If lngID > 0 Then
                'update
                If Me.cmbPaymentType.Value = Nothing Then
                    ' This branch runs when no payment type is chosen, so PaymentTypeID is set to
                    ' Null. Position, initials and second phone have no controls and are blanked.
                    ' The combo and company IDs are concatenated unquoted as numbers.
                    sSQL = "UPDATE xContacts SET ContactCode = '" & SqlText(Me.txtCode.Text) & "', " & _
                    "ContactPosition = '', " & _
                    "ContactFirstName = '" & SqlText(Me.txtFirstName.Text) & "', " & _
                    "ContactLastName = '" & SqlText(Me.txtLastName.Text) & "', " & _
                    "ContactInitials = '', " & _
                    "ContactPhone1 = '" & SqlText(Me.txtPhone.Text) & "', " & _
                    "ContactPhone2 = '', " & _
                    "ContactMobile = '" & SqlText(Me.txtMobile.Text) & "', " & _
                    "ContactFax = '" & SqlText(Me.txtFax.Text) & "', " & _
                    "ContactEmail = '" & SqlText(Me.txtEmail.Text) & "', " & _
                    "ContactNote = '" & SqlText(Me.txtNote.Text) & "', " & _
                    "ContactIsActive = " & intIsActive & ", " & _
                    "SalutationID = " & Me.cmbSalute.Value & ", " & _
                    "CompanyID = " & gCompanyID & ", " & _
                    "PaymentTypeID = Null, " & _
                    "ContactEmployeeCode = '" & SqlText(Me.txtEmpCode.Text) & "', " & _
                    "ContactEmployeeNumber = '" & SqlText(Me.txtEmpNumber.Text) & "', " & _
                       "DepartmentID = " & Me.cmbDepartment.Value & " " & _
                   "WHERE(ContactID = " & lngID & ")"

                Else
                    ' Same UPDATE as the branch above, but it stores the chosen payment type ID.
                    sSQL = "UPDATE xContacts SET ContactCode = '" & SqlText(Me.txtCode.Text) & "', " & _
                    "ContactPosition = '', " & _
                    "ContactFirstName = '" & SqlText(Me.txtFirstName.Text) & "', " & _
                    "ContactLastName = '" & SqlText(Me.txtLastName.Text) & "', " & _
                    "ContactInitials = '', " & _
                    "ContactPhone1 = '" & SqlText(Me.txtPhone.Text) & "', " & _
                    "ContactPhone2 = '', " & _
                    "ContactMobile = '" & SqlText(Me.txtMobile.Text) & "', " & _
                    "ContactFax = '" & SqlText(Me.txtFax.Text) & "', " & _
                    "ContactEmail = '" & SqlText(Me.txtEmail.Text) & "', " & _
                    "ContactNote = '" & SqlText(Me.txtNote.Text) & "', " & _
                    "ContactIsActive = " & intIsActive & ", " & _
                    "SalutationID = " & Me.cmbSalute.Value & ", " & _
                    "CompanyID = " & gCompanyID & ", " & _
                    "PaymentTypeID = " & Me.cmbPaymentType.Value & ", " & _
                    "ContactEmployeeCode = '" & SqlText(Me.txtEmpCode.Text) & "', " & _
                    "ContactEmployeeNumber = '" & SqlText(Me.txtEmpNumber.Text) & "', " & _
                       "DepartmentID = " & Me.cmbDepartment.Value & " " & _
                   "WHERE(ContactID = " & lngID & ")"

                End If

            Else
                'insert
                If Me.cmbPaymentType.Value = Nothing Then
                    ' Omits PaymentTypeID when none is chosen. The trailing "select
                    ' scope_identity()" makes the batch return the new row's identity as the
                    ' scalar result.
                    sSQL = "INSERT INTO xContacts (ContactCode, ContactPosition, ContactFirstName, ContactLastName, ContactInitials, " & _
                        "ContactPhone1, ContactPhone2, ContactMobile, ContactFax, ContactEmail, ContactNote, ContactIsActive, " & _
                        "SalutationID, CompanyID, DepartmentID, ContactEmployeeCode, ContactEmployeeNumber) VALUES ('" & SqlText(Me.txtCode.Text) & "', " & _
                        "'', '" & SqlText(Me.txtFirstName.Text) & "', '" & SqlText(Me.txtLastName.Text) & "', '', '" & SqlText(Me.txtPhone.Text) & "', '', '" & _
                        SqlText(Me.txtMobile.Text) & "', '" & SqlText(Me.txtFax.Text) & "', " & _
                        "'" & SqlText(Me.txtEmail.Text) & "', '" & SqlText(Me.txtNote.Text) & "', " & intIsActive & ", " & Me.cmbSalute.Value & ", " & _
                        gCompanyID & ", " & Me.cmbDepartment.Value & ", '" & SqlText(Me.txtEmpCode.Text) & "', '" & SqlText(Me.txtEmpNumber.Text) & "') " & ";" & _
                        "select scope_identity()"
                Else
                    ' Same INSERT as the branch above, with the chosen PaymentTypeID added to both
                    ' the column and value lists.
                    sSQL = "INSERT INTO xContacts (ContactCode, ContactPosition, ContactFirstName, ContactLastName, ContactInitials, " & _
                        "ContactPhone1, ContactPhone2, ContactMobile, ContactFax, ContactEmail, ContactNote, ContactIsActive, " & _
                        "SalutationID, CompanyID, DepartmentID, PaymentTypeID, ContactEmployeeCode, ContactEmployeeNumber) VALUES ('" & SqlText(Me.txtCode.Text) & "', " & _
                        "'', '" & SqlText(Me.txtFirstName.Text) & "', '" & SqlText(Me.txtLastName.Text) & "', '', '" & SqlText(Me.txtPhone.Text) & "', '', '" & _
                        SqlText(Me.txtMobile.Text) & "', '" & SqlText(Me.txtFax.Text) & "', " & _
                        "'" & SqlText(Me.txtEmail.Text) & "', '" & SqlText(Me.txtNote.Text) & "', " & intIsActive & ", " & Me.cmbSalute.Value & ", " & _
                        gCompanyID & ", " & Me.cmbDepartment.Value & ", " & Me.cmbPaymentType.Value & ", '" & SqlText(Me.txtEmpCode.Text) & "', '" & SqlText(Me.txtEmpNumber.Text) & "') " & ";" & _
                        "select scope_identity()"
                End If

            End If
            ' For an INSERT this captures the new contact's ID from scope_identity. An UPDATE has
            ' no identity to return, so the next line takes the ID from lngID instead.
            ContactID = executescalarSQL(sSQL)

            ' Keeps the options row keyed to the edited contact, whatever the UPDATE returned.
            If lngID > 0 Then ContactID = lngID

            If Me.chkAllowAutoBreak.Checked = True Then
                intAutoBreak = 1
            Else
                intAutoBreak = 0
            End If

            ' Keeps one tContactOptions row per contact: it inserts when ContactCheckOptionsExists
            ' returns 0 and updates otherwise. The UPDATE filters on lngID, which equals ContactID
            ' whenever an existing contact was saved.
            If clsdb.ContactCheckOptionsExists(ContactID) = 0 Then
                sSQL = "INSERT INTO tContactOptions (ContactOptionsAutoLogOn, ContactID) VALUES (" & _
                intAutoBreak & ", " & ContactID & ")"
            Else
                sSQL = "UPDATE tContactOptions SET ContactOptionsAutoLogOn = " & intAutoBreak & " WHERE(ContactID = " & lngID & ")"
            End If

            ' The scalar result is ignored. The form closes only after both statements complete
            ' without an exception.
            executescalarSQL(sSQL)
            Me.Close()

        Catch ex As Exception
            MessageBox.Show("frmContactAddEdit (SaveContact) - " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the ContactID of the first contact in the current company whose code equals the
    ''' typed code, or 0 when there is none. A query error is swallowed and also yields 0, so the
    ''' save then proceeds as if the code were unused.
    ''' </summary>
    Private Function CheckIfContactCode() As Long

        Dim ds As DataSet
        Dim sSQL As String
        Dim lng As Long

        Try
            sSQL = "SELECT ContactID FROM xContacts WHERE (CompanyID = " & gCompanyID & ") " & _
                "AND (ContactCode = '" & SqlText(Me.txtCode.Text) & "')"
            ds = returnSQLDataset(sSQL, "xContacts", "")

            If ds.Tables(0).Rows.Count > 0 Then
                lng = ds.Tables(0).Rows(0)("ContactID")
            Else
                lng = 0
            End If

        Catch ex As Exception

        End Try

        Return lng

    End Function

    ''' <summary>
    ''' Returns the first ContactID in the current company with exactly the typed first and last
    ''' name, or 0. When several contacts share the name, the first row returned wins, and errors
    ''' also yield 0.
    ''' </summary>
    Private Function CheckIfContactExists() As Long

        Dim ds As DataSet
        Dim sSQL As String
        Dim lng As Long

        Try
            sSQL = "SELECT ContactID FROM xContacts WHERE (ContactFirstName = '" & SqlText(Me.txtFirstName.Text) & "') AND " & _
                    "(ContactLastName = '" & SqlText(Me.txtLastName.Text) & "') AND " & _
                    "(CompanyID = " & gCompanyID & ")"

            ds = returnSQLDataset(sSQL, "xContacts", "")

            If ds.Tables(0).Rows.Count > 0 Then
                lng = ds.Tables(0).Rows(0)("ContactID")
            Else
                lng = 0
            End If

        Catch ex As Exception

        End Try

        Return lng

    End Function

    Private Function CheckIfConactAlreadyLink() As Long

    End Function

    ''' <summary>
    ''' Loads the contact at gContactID into the controls. The text columns are assigned without
    ''' null checks, so a NULL in one raises an exception, and the empty Catch leaves the remaining
    ''' controls as they were.
    ''' </summary>
    Private Sub PopulateForm()
        Dim ds As DataSet
        Dim sSQL As String
        Try
            sSQL = "SELECT ContactID, ContactCode, ContactPosition, ContactFirstName, ContactLastName, " & _
                "ContactInitials, " & _
                "ContactPhone1, ContactPhone2, ContactMobile, ContactFax, ContactEmail, ContactNote, ContactIsActive, " & _
                "SalutationID, CompanyID, DepartmentID, ContactPicture, PaymentTypeID, ContactEmployeeCode, ContactEmployeeNumber FROM xContacts " & _
                "WHERE (ContactID = " & gContactID & ")"
            ds = returnSQLDataset(sSQL, "xContacts", "")

            If ds.Tables(0).Rows.Count > 0 Then
                ' Set before the fields are filled, so even a partly loaded form saves as an
                ' UPDATE of this contact.
                lngID = gContactID
                Me.txtCode.Text = ds.Tables(0).Rows(0)("ContactCode")

                Me.txtFirstName.Text = ds.Tables(0).Rows(0)("ContactFirstName")
                Me.txtLastName.Text = ds.Tables(0).Rows(0)("ContactLastName")

                Me.txtPhone.Text = ds.Tables(0).Rows(0)("ContactPhone1")
                Me.txtMobile.Text = ds.Tables(0).Rows(0)("ContactMobile")
                Me.txtFax.Text = ds.Tables(0).Rows(0)("ContactFax")
                Me.txtEmail.Text = ds.Tables(0).Rows(0)("ContactEmail")
                Me.txtNote.Text = ds.Tables(0).Rows(0)("ContactNote")
                Me.txtEmpCode.Text = ds.Tables(0).Rows(0)("ContactEmployeeCode")
                Me.txtEmpNumber.Text = ds.Tables(0).Rows(0)("ContactEmployeeNumber")

                Me.chkIsActive.Checked = ds.Tables(0).Rows(0)("ContactIsActive")
                Me.cmbDepartment.Value = ds.Tables(0).Rows(0)("DepartmentID")
                Me.cmbSalute.Value = ds.Tables(0).Rows(0)("SalutationID")
                ' Only PaymentTypeID is checked for NULL. When it is NULL the combo keeps no
                ' value, and a later save writes Null again.
                If Not ds.Tables(0).Rows(0)("PaymentTypeID") Is System.DBNull.Value Then
                    Me.cmbPaymentType.Value = ds.Tables(0).Rows(0)("PaymentTypeID")
                End If
                ' Reads the auto-logon flag through a parameterised query and ticks the box when
                ' the value is non-zero.
                Me.chkAllowAutoBreak.Checked = clsApplicationDatabaseFunctions.GetID("SELECT ContactOptionsAutoLogOn FROM tContactOptions WHERE (ContactID = @ContactID)", _
                        clsApplicationDatabaseFunctions.Param("@ContactID", gContactID)) <> 0

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The combos are filled before PopulateForm so that the stored department, salutation and
    ''' payment IDs assigned to them match bound rows. A gContactID above zero selects edit mode.
    ''' </summary>
    Private Sub frmContactAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PopulateDepartmentCombo()
        PopulateSaluteCombo()
        PopulatePaymentCombo()

        If gContactID > 0 Then
            Me.Text = "Contact - Edit"
            PopulateForm()
        Else
            Me.Text = "Contact - Add"
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the explorer bar item key. "Save" closes the form only when SaveContact
    ''' succeeds, while "Cancel" closes without writing anything. Other keys are ignored.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            Select Case e.Item.Key
                Case "Save"
                    SaveContact()
                Case "Cancel"
                    Me.Close()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fires when the typed department text matches no row. Non-empty text is inserted as a new
    ''' department, the combo is rebound, and the ID returned by DepartmentInsert is selected. Empty
    ''' text is ignored.
    ''' </summary>
    Private Sub cmbDepartment_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbDepartment.ItemNotInList
        Dim lng As Long
        Dim sValue As String = Me.cmbDepartment.Text

        If String.IsNullOrEmpty(sValue) Then
            Exit Sub
        Else
            lng = clsdb.DepartmentInsert(sValue)

            Call PopulateDepartmentCombo()
            Me.cmbDepartment.Value = lng

        End If
    End Sub

    ''' <summary>
    ''' Does the same for salutations: it inserts the typed text through SaluteInsert, rebinds the
    ''' combo, then selects the returned ID.
    ''' </summary>
    Private Sub cmbSalute_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbSalute.ItemNotInList
        Dim lng As Long
        Dim sValue As String = Me.cmbSalute.Text

        If String.IsNullOrEmpty(sValue) Then
            Exit Sub
        Else
            lng = clsdb.SaluteInsert(sValue)

            Call PopulateSaluteCombo()
            Me.cmbSalute.Value = lng

        End If
    End Sub
End Class
