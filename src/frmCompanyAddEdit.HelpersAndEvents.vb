' Drives the add/edit screen for one company record, chosen by the shared gCompanyID. On load, the
' lookup combos are filled first; then the form either reads the company, its physical and
' shipping addresses and its contact grid (edit), or locks the contact features (add).
' Explorer-bar clicks are dispatched by item key to save, close or open contact dialogs, and the
' grid is refreshed after each dialog closes. The helpers share form state: lngID, blnIsEmployer
' and gContactID. ValidateData checks one address block, and CheckIfNameExists looks up a
' duplicate name within a company type.
Partial Public Class frmCompanyAddEdit
    Inherits System.Windows.Forms.Form

#Region "Helper Functions"

    ''' <summary>
    ''' Checks only the address block picked by blnPhysical: True for physical, False for shipping.
    ''' A combo Value of zero or less counts as not selected. Each missing combo shows its own
    ''' message, so one call can raise up to four boxes; the checks do not stop at the first
    ''' failure.
    ''' </summary>
    Private Function ValidateData(ByVal blnPhysical As Boolean) As Boolean

        Dim blnReturnValue As Boolean = True

        If blnPhysical = True Then
            If Not String.IsNullOrEmpty(txtPhysicalAddress.Text) Then
                If cmbPhysicalCountry.Value <= 0 Then
                    MessageBox.Show("Select Physical Country", "Error - Required Field", MessageBoxButtons.OK)
                    blnReturnValue = False
                End If
                If cmbPhysicalPostcode.Value <= 0 Then
                    MessageBox.Show("Select Physical Postcode", "Error - Required Field", MessageBoxButtons.OK)
                    blnReturnValue = False
                End If
                If cmbPhysicalState.Value <= 0 Then
                    MessageBox.Show("Select Physical State", "Error - Required Field", MessageBoxButtons.OK)
                    blnReturnValue = False
                End If
                If cmbPhysicalSuburb.Value <= 0 Then
                    MessageBox.Show("Select Physical Suburb", "Error - Required Field", MessageBoxButtons.OK)
                    blnReturnValue = False
                End If
            Else
                ' A blank physical address returns False without any message, so False alone does
                ' not mean a combo was missing.
                blnReturnValue = False
            End If
        Else
            If Not String.IsNullOrEmpty(txtShippingAddress.Text) Then
                If cmbShippingCountry.Value <= 0 Then
                    MessageBox.Show("Select Shipping Country", "Error - Required Field", MessageBoxButtons.OK)
                    blnReturnValue = False
                End If
                If cmbShippingPostcode.Value <= 0 Then
                    MessageBox.Show("Select Shipping Postcode", "Error - Required Field", MessageBoxButtons.OK)
                    blnReturnValue = False
                End If
                If cmbShippingState.Value <= 0 Then
                    MessageBox.Show("Select Shipping State", "Error - Required Field", MessageBoxButtons.OK)
                    blnReturnValue = False
                End If
                If cmbShippingSuburb.Value <= 0 Then
                    MessageBox.Show("Select Shipping Suburb", "Error - Required Field", MessageBoxButtons.OK)
                    blnReturnValue = False
                End If
            Else
                ' Same rule for shipping: blank text gives False silently.
                blnReturnValue = False
            End If
        End If

        Return blnReturnValue

    End Function

    ''' <summary>
    ''' Returns the CompanyID of a company with the same name and the same type, or 0 if there is
    ''' none. The type is part of the match, so one name can exist once per type. A blank name or
    ''' any exception also yields 0, the Long default.
    ''' </summary>
    Private Function CheckIfNameExists() As Long

        Dim tblCompany As DataSet
        Dim lngReturnValue As Long
        Dim strQuery As String

        Try

            '-------------------------------------------------------------------------------
            'check if the company Name & Type combination alreay exists We should allow
            'Employers AND Clients to have the same code.
            '-------------------------------------------------------------------------------

            If Not String.IsNullOrEmpty(txtName.Text) Then

                ' Single quotes are doubled, so a name like O'Brien becomes 'O''Brien'. The type
                ' ID is formatted with the invariant culture so no locale digit grouping enters
                ' the SQL. If cmbType.Value cannot convert, CLng throws and the result is 0.
                strQuery = "SELECT CompanyID " & _
                     "FROM xCompanies " & _
                     "WHERE (CompanyName = '" & txtName.Text.Replace("'", "''") & "') AND (CompanyTypeID = " & CLng(cmbType.Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"

                tblCompany = returnSQLDataset(strQuery, "xCompanies", "")

                If tblCompany.Tables(0).Rows.Count > 0 Then
                    ' Only the first matching row is used, even if several rows match.
                    lngReturnValue = tblCompany.Tables(0).Rows(0)("CompanyID")
                Else
                    lngReturnValue = 0
                End If

            End If

        Catch ex As Exception
            'return value already initialised
        End Try

        Return lngReturnValue

    End Function

    ''' <summary>
    ''' Loads the company, its addresses and its grid in three separate Try blocks, so an error in
    ''' one step still lets the later steps run. Every error is silently ignored.
    ''' </summary>
    Private Sub PopulateForm()

        Dim rstData As DataSet
        Dim strQuery As String

        Try
            strQuery = "SELECT CompanyID, CompanyCode, CompanyName, CompanyWebsite, CompanyNote, CompanyTypeID, CompanyIsActive " & _
                        "FROM xCompanies " & _
                        "WHERE(CompanyID = " & gCompanyID & ") ORDER BY CompanyName"

            rstData = returnSQLDataset(strQuery, "xCompanies", "")

            If rstData.Tables(0).Rows.Count > 0 Then

                ' lngID first holds the company ID, but the address lookups below overwrite it
                ' with address IDs.
                lngID = gCompanyID
                txtName.Text = rstData.Tables(0).Rows(0)("CompanyName")
                txtCode.Text = rstData.Tables(0).Rows(0)("CompanyCode")
                cmbType.Value = rstData.Tables(0).Rows(0)("CompanyTypeID")
                ' The type is locked in edit mode because name uniqueness is checked per type.
                cmbType.Enabled = False
                chkIsActive.Checked = rstData.Tables(0).Rows(0)("CompanyIsActive")
                ' Website and note go through ToString, so a null column becomes an empty string.
                txtWebSite.Text = rstData.Tables(0).Rows(0)("CompanyWebsite").ToString()
                txtNote.Text = rstData.Tables(0).Rows(0)("CompanyNote").ToString()

            End If

            rstData.Clear()

            ' The employer test uses the combo's display text, not its ID. Item 3 of explorer
            ' group 1 is shown only when the text is exactly "Employer".
            If cmbType.Text = "Employer" Then
                blnIsEmployer = True
                UltraExplorerBar1.Groups(1).Items(3).Visible = True
            Else
                blnIsEmployer = False
                UltraExplorerBar1.Groups(1).Items(3).Visible = False
            End If

        Catch ex As Exception
            'do nothing
        End Try

        Try
            ' The address row is fetched only when an ID greater than zero exists for that type.
            ' The four combos are then set from the stored suburb, state, postcode and country
            ' IDs.
            lngID = clsDB.AddressGetID(gCompanyID, clsDB.AddressTypeGetID("Physical"))

            If lngID > 0 Then

                rstData = clsDB.AddressGetDataset(gCompanyID, clsDB.AddressTypeGetID("Physical"))

                If rstData.Tables(0).Rows.Count > 0 Then

                    txtPhysicalAddress.Text = rstData.Tables(0).Rows(0)("AddressLine1")
                    cmbPhysicalSuburb.Value = rstData.Tables(0).Rows(0)("SuburbID")
                    cmbPhysicalState.Value = rstData.Tables(0).Rows(0)("StateID")
                    cmbPhysicalPostcode.Value = rstData.Tables(0).Rows(0)("PostcodeID")
                    cmbPhysicalCountry.Value = rstData.Tables(0).Rows(0)("CountryID")

                End If
            End If

            ' Shipping shares the physical block's Try, so an exception while loading the physical
            ' address skips shipping as well.
            lngID = clsDB.AddressGetID(gCompanyID, clsDB.AddressTypeGetID("Shipping"))
            If lngID > 0 Then

                rstData = clsDB.AddressGetDataset(gCompanyID, clsDB.AddressTypeGetID("Shipping"))

                If rstData.Tables(0).Rows.Count > 0 Then

                    txtShippingAddress.Text = rstData.Tables(0).Rows(0)("AddressLine1")
                    cmbShippingSuburb.Value = rstData.Tables(0).Rows(0)("SuburbID")
                    cmbShippingState.Value = rstData.Tables(0).Rows(0)("StateID")
                    cmbShippingPostcode.Value = rstData.Tables(0).Rows(0)("PostcodeID")
                    cmbShippingCountry.Value = rstData.Tables(0).Rows(0)("CountryID")

                End If
            End If

        Catch ex As Exception
            'do nothing
        End Try

        Try
            PopulateDataGrid()

        Catch ex As Exception
            'do nothing
        End Try

    End Sub


#End Region


#Region "Events"

    ''' <summary>
    ''' The combos are filled before any record values are assigned to them. A gCompanyID greater
    ''' than zero selects edit mode; otherwise the form opens in add mode.
    ''' </summary>
    Private Sub frmCompanyAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'populate all combos

        PopulateTypeCombo()
        PopulateCountryCombo()
        PopulatSuburbCombo()
        PopulatStateCombo()
        PopulatPostcodeCombo()

        '-----------------------------------------------------------------------------------

        If gCompanyID > 0 Then

            Me.Text = "Company - Edit"

            'populate the fields
            Call PopulateForm()

        Else

            ' In add mode there is no company ID yet, so the contacts group and contacts tab stay
            ' disabled.
            Me.Text = "Company - Add"
            'disable all the other options in the explorer bar and disable the contacts tab
            UltraExplorerBar1.Groups(1).Enabled = False
            tabCompany.Tabs(1).Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Routes each explorer-bar click by its item key, and unknown keys do nothing. Any exception
    ''' is swallowed, so a failing action ends with no message.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick

        Try

            Select Case e.Item.Key

                Case "Save"
                    SaveData()

                Case "Cancel"
                    Me.Close()

                Case "Add"

                    ' Zero is set before the dialog opens, while Edit passes the selected row's
                    ' ContactID instead.
                    gContactID = 0
                    Dim frmChild As New frmContactAddEdit
                    frmChild.ShowDialog()

                    ' ShowDialog blocks until the child closes, so the grid refresh sees any
                    ' contact it changed.
                    PopulateDataGrid()

                Case "Edit"

                    ' With no active grid row this throws, and the catch means no dialog opens.
                    gContactID = dg.ActiveRow.Cells("ContactID").Value
                    Dim frmChild As New frmContactAddEdit
                    frmChild.ShowDialog()

                    PopulateDataGrid()

                Case "ContactCancel"
                    Me.Close()

                Case "Import Contacts"

                    Dim frmChild As New frmImportMYOBUsersView
                    frmChild.ShowDialog()
                    PopulateDataGrid()

                Case Else
                    'do nothing

            End Select

        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the explorer bar in step with the tab: Company Details selects group 0 and Contacts
    ''' selects group 1. Other tab keys change nothing, and errors are reported in a message box.
    ''' </summary>
    Private Sub tabCompany_ActiveTabChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) Handles tabCompany.ActiveTabChanged

        Try

            Select Case tabCompany.ActiveTab.Key
                Case "Company Details"
                    UltraExplorerBar1.Groups(0).Selected = True
                Case "Contacts"
                    UltraExplorerBar1.Groups(1).Selected = True
            End Select

        Catch ex As Exception
            MessageBox.Show("Error Changing Active tab: " & ex.Message)
        End Try

    End Sub


#End Region


End Class
