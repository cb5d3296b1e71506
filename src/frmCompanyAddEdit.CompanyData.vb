' Fills the suburb, state and postcode combos for both the physical and the shipping address from
' lookup tables, adds typed-in lookup values on the fly, lists the company's active contacts in a
' grid, and saves the company with its two addresses. Each populate routine runs one query and
' binds the same DataSet to the physical and the shipping combo, and the InitializeLayout handlers
' then hide the ID column and size the visible one. The ItemNotInList handlers insert the typed
' text, repopulate the combos, and then select the new row's ID. SaveData and the contact grid
' both key on the shared gCompanyID: SaveData updates or inserts the company row, sets gCompanyID
' for a new row, and then writes the physical and shipping addresses against it.
Partial Public Class frmCompanyAddEdit
    Inherits System.Windows.Forms.Form


#Region "Company Data Combos"


    '############################################################################################
    'This part of module is populating all company related datasource and layout (suburb, state, postcode, ...)
    '############################################################################################

#Region "Populating Suburbs"

    ''' <summary>
    ''' Loads every suburb, sorted by name, into both suburb combos. It is called again after a
    ''' suburb is inserted, so the rebinding also refreshes whichever combo the user did not type
    ''' into.
    ''' </summary>
    Private Sub PopulatSuburbCombo()

        Try

            Dim ds As DataSet
            Dim IsActive As Integer

            If chkIsActive.Checked = True Then
                IsActive = 1
            Else
                IsActive = 0
            End If


            Dim strSQL As String
            strSQL = "SELECT SuburbID, SuburbName " & _
                    "FROM xSuburbs " & _
                    "ORDER BY SuburbName"

            ' If the query throws, the Catch shows the message and neither combo is rebound, so
            ' both keep whatever list they had before.
            ds = returnSQLDataset(strSQL, "xSuburbs", "")
            ' Both combos share this one DataSet instance. ValueMember holds the SuburbID that
            ' SaveData passes to the address calls, and DisplayMember holds the text the user sees
            ' and types against.
            cmbPhysicalSuburb.DataSource = ds
            cmbPhysicalSuburb.ValueMember = "SuburbID"
            cmbPhysicalSuburb.DisplayMember = "SuburbName"
            cmbPhysicalSuburb.DataBind()

            cmbShippingSuburb.DataSource = ds
            cmbShippingSuburb.ValueMember = "SuburbID"
            cmbShippingSuburb.DisplayMember = "SuburbName"
            cmbShippingSuburb.DataBind()

        Catch ex As Exception
            MessageBox.Show("Error loading suburbs: " & ex.Message, "Error - Suburbs", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' Runs when the combo's layout is initialised after binding. The column keys must match the
    ''' names in the SELECT above, so renaming a column in the query means changing it here as well.
    ''' </summary>
    Private Sub cmbPhysicalSuburb_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbPhysicalSuburb.InitializeLayout

        cmbPhysicalSuburb.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        ' The ID column is hidden because it is only needed as the bound value, and the name
        ' column fills the dropdown at 290 pixels.
        cmbPhysicalSuburb.DisplayLayout.Bands(0).Columns("SuburbID").Hidden = True
        cmbPhysicalSuburb.DisplayLayout.Bands(0).Columns("SuburbName").Width = 290
        cmbPhysicalSuburb.DisplayLayout.Bands(0).Columns("SuburbName").Header.Caption = "Name"

    End Sub
    ''' <summary>
    ''' Same layout as the physical suburb combo. The two handlers are kept separate because each
    ''' one is wired to its own control through Handles.
    ''' </summary>
    Private Sub cmbShippingSuburb_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbShippingSuburb.InitializeLayout

        cmbShippingSuburb.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        cmbShippingSuburb.DisplayLayout.Bands(0).Columns("SuburbID").Hidden = True
        cmbShippingSuburb.DisplayLayout.Bands(0).Columns("SuburbName").Width = 290
        cmbShippingSuburb.DisplayLayout.Bands(0).Columns("SuburbName").Header.Caption = "Name"

    End Sub

#End Region

#Region "Populating States"

    ''' <summary>
    ''' Loads every state, sorted by name, into both state combos, following the same pattern as the
    ''' suburb loader. Errors are reported and the combos are left as they were.
    ''' </summary>
    Private Sub PopulatStateCombo()


        Try

            Dim ds As DataSet
            Dim IsActive As Integer

            If chkIsActive.Checked = True Then
                IsActive = 1
            Else
                IsActive = 0
            End If


            Dim strSQL As String
            strSQL = "SELECT StateID, StateName " & _
                    "FROM xStates " & _
                    "ORDER BY StateName"

            ds = returnSQLDataset(strSQL, "xStates", "")

            cmbPhysicalState.DataSource = ds
            cmbPhysicalState.ValueMember = "StateID"
            cmbPhysicalState.DisplayMember = "StateName"
            cmbPhysicalState.DataBind()

            ' The shipping combo is bound to the same DataSet as the physical combo, so one query
            ' serves both address sections.
            cmbShippingState.DataSource = ds
            cmbShippingState.ValueMember = "StateID"
            cmbShippingState.DisplayMember = "StateName"
            cmbShippingState.DataBind()


        Catch ex As Exception
            MessageBox.Show("Error loading states: " & ex.Message, "Error - States", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' Hides StateID and shows StateName under the caption "Name". The keys must match the column
    ''' names in the state query.
    ''' </summary>
    Private Sub cmbPhysicalState_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbPhysicalState.InitializeLayout

        cmbPhysicalState.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        cmbPhysicalState.DisplayLayout.Bands(0).Columns("StateID").Hidden = True
        cmbPhysicalState.DisplayLayout.Bands(0).Columns("StateName").Width = 290
        cmbPhysicalState.DisplayLayout.Bands(0).Columns("StateName").Header.Caption = "Name"

    End Sub
    ''' <summary>
    ''' Shipping counterpart of the physical state layout, with the same column keys and width.
    ''' </summary>
    Private Sub cmbShippingState_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbShippingState.InitializeLayout

        cmbShippingState.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        cmbShippingState.DisplayLayout.Bands(0).Columns("StateID").Hidden = True
        cmbShippingState.DisplayLayout.Bands(0).Columns("StateName").Width = 290
        cmbShippingState.DisplayLayout.Bands(0).Columns("StateName").Header.Caption = "Name"

    End Sub

#End Region

#Region "Populating Postcodes"

    ''' <summary>
    ''' Loads every postcode into both postcode combos, ordered by PostcodeNumber. The order
    ''' therefore follows that column's database type.
    ''' </summary>
    Private Sub PopulatPostcodeCombo()


        Try

            Dim ds As DataSet
            Dim IsActive As Integer

            If chkIsActive.Checked = True Then
                IsActive = 1
            Else
                IsActive = 0
            End If


            Dim strSQL As String
            strSQL = "SELECT PostcodeID, PostcodeNumber " & _
                    "FROM xPostcodes " & _
                    "ORDER BY PostcodeNumber"

            ds = returnSQLDataset(strSQL, "xPostcodes", "")

            cmbPhysicalPostcode.DataSource = ds
            cmbPhysicalPostcode.ValueMember = "PostcodeID"
            cmbPhysicalPostcode.DisplayMember = "PostcodeNumber"
            cmbPhysicalPostcode.DataBind()

            ' The shipping postcode combo shares the physical combo's DataSet, as the suburb and
            ' state combos do.
            cmbShippingPostcode.DataSource = ds
            cmbShippingPostcode.ValueMember = "PostcodeID"
            cmbShippingPostcode.DisplayMember = "PostcodeNumber"
            cmbShippingPostcode.DataBind()


        Catch ex As Exception
            MessageBox.Show("Error loading postcodes: " & ex.Message, "Error - Postcodes", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' Hides PostcodeID and widens PostcodeNumber, giving it the caption "Name" like the other
    ''' lookup combos.
    ''' </summary>
    Private Sub cmbPhysicalPostcode_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbPhysicalPostcode.InitializeLayout

        cmbPhysicalPostcode.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        cmbPhysicalPostcode.DisplayLayout.Bands(0).Columns("PostcodeID").Hidden = True
        cmbPhysicalPostcode.DisplayLayout.Bands(0).Columns("PostcodeNumber").Width = 290
        cmbPhysicalPostcode.DisplayLayout.Bands(0).Columns("PostcodeNumber").Header.Caption = "Name"

    End Sub
    ''' <summary>
    ''' Shipping counterpart of the physical postcode layout.
    ''' </summary>
    Private Sub cmbShippingPostcode_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbShippingPostcode.InitializeLayout

        cmbShippingPostcode.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        cmbShippingPostcode.DisplayLayout.Bands(0).Columns("PostcodeID").Hidden = True
        cmbShippingPostcode.DisplayLayout.Bands(0).Columns("PostcodeNumber").Width = 290
        cmbShippingPostcode.DisplayLayout.Bands(0).Columns("PostcodeNumber").Header.Caption = "Name"

    End Sub

#End Region

#Region "Add New Items"

#Region "Add New Country"

    ''' <summary>
    ''' Runs when the text typed into the physical country combo matches no list entry, and turns
    ''' that text into a new country row.
    ''' </summary>
    Private Sub cmbPhysicalCountry_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbPhysicalCountry.ItemNotInList

        Dim strCountry As String
        strCountry = cmbPhysicalCountry.Text

        ' Empty text leaves the combo untouched, so clearing the field never inserts a blank
        ' country.
        If String.IsNullOrEmpty(strCountry) = True Then Exit Sub

        ' Order matters here. The insert must come before PopulateCountryCombo so the new row is
        ' in the list, and the Value is set last so the looked-up ID matches a bound item.
        clsDB.CountryInsert(strCountry)
        PopulateCountryCombo()
        cmbPhysicalCountry.Value = clsDB.CountryGetID(strCountry)

    End Sub
    ''' <summary>
    ''' Shipping version of the country add. It inserts the same way and assigns the new ID to the
    ''' shipping combo only.
    ''' </summary>
    Private Sub cmbShippingCountry_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbShippingCountry.ItemNotInList

        Dim strCountry As String
        strCountry = cmbShippingCountry.Text

        If String.IsNullOrEmpty(strCountry) = True Then Exit Sub

        clsDB.CountryInsert(strCountry)
        PopulateCountryCombo()
        cmbShippingCountry.Value = clsDB.CountryGetID(strCountry)

    End Sub

#End Region

#Region "Add New Suburb"

    ''' <summary>
    ''' Adds the typed suburb and then reselects it. PopulatSuburbCombo rebinds both suburb combos,
    ''' so the new suburb also becomes available in the shipping section.
    ''' </summary>
    Private Sub cmbPhysicalSuburb_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbPhysicalSuburb.ItemNotInList

        Dim strSuburb As String
        strSuburb = cmbPhysicalSuburb.Text

        If String.IsNullOrEmpty(strSuburb) = True Then Exit Sub

        ' The ID is fetched again by name through SuburbGetID rather than returned by the insert,
        ' so the lookup depends on that name matching the row just inserted.
        clsDB.SuburbInsert(strSuburb)
        PopulatSuburbCombo()
        cmbPhysicalSuburb.Value = clsDB.SuburbGetID(strSuburb)

    End Sub
    ''' <summary>
    ''' Shipping version of the suburb add. It rebinds both suburb combos and sets only the shipping
    ''' value.
    ''' </summary>
    Private Sub cmbShippingSuburb_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbShippingSuburb.ItemNotInList

        Dim strSuburb As String
        strSuburb = cmbShippingSuburb.Text

        If String.IsNullOrEmpty(strSuburb) = True Then Exit Sub

        clsDB.SuburbInsert(strSuburb)
        PopulatSuburbCombo()
        cmbShippingSuburb.Value = clsDB.SuburbGetID(strSuburb)

    End Sub

#End Region

#Region "Add New State"

    ''' <summary>
    ''' Adds a typed state, rebinds both state combos through PopulatStateCombo, and then selects
    ''' the new StateID in the physical combo.
    ''' </summary>
    Private Sub cmbPhysicalState_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbPhysicalState.ItemNotInList

        Dim strState As String
        strState = cmbPhysicalState.Text

        If String.IsNullOrEmpty(strState) = True Then Exit Sub

        clsDB.StateInsert(strState)
        PopulatStateCombo()
        cmbPhysicalState.Value = clsDB.StateGetID(strState)

    End Sub
    ''' <summary>
    ''' Shipping version of the state add, with the same insert, repopulate and select order.
    ''' </summary>
    Private Sub cmbShippingState_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbShippingState.ItemNotInList

        Dim strState As String
        strState = cmbShippingState.Text

        If String.IsNullOrEmpty(strState) = True Then Exit Sub

        clsDB.StateInsert(strState)
        PopulatStateCombo()
        cmbShippingState.Value = clsDB.StateGetID(strState)

    End Sub

#End Region

#Region "Add New Company Postcode"

    ''' <summary>
    ''' Adds a typed postcode as text and rebinds both postcode combos. It then selects the ID that
    ''' PostcodeGetID returns for that text.
    ''' </summary>
    Private Sub cmbPhysicalPostcode_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbPhysicalPostcode.ItemNotInList

        Dim strPostcode As String
        strPostcode = cmbPhysicalPostcode.Text

        If String.IsNullOrEmpty(strPostcode) = True Then Exit Sub

        clsDB.PostcodeInsert(strPostcode)
        PopulatPostcodeCombo()
        cmbPhysicalPostcode.Value = clsDB.PostcodeGetID(strPostcode)

    End Sub
    ''' <summary>
    ''' Shipping version of the postcode add.
    ''' </summary>
    Private Sub cmbShippingPostcode_ItemNotInList(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles cmbShippingPostcode.ItemNotInList

        Dim strPostcode As String
        strPostcode = cmbShippingPostcode.Text

        If String.IsNullOrEmpty(strPostcode) = True Then Exit Sub

        clsDB.PostcodeInsert(strPostcode)
        PopulatPostcodeCombo()
        cmbShippingPostcode.Value = clsDB.PostcodeGetID(strPostcode)

    End Sub

#End Region

#End Region


#End Region

    ''' <summary>
    ''' Fills the contact grid with the current company's contacts, filtered on gCompanyID. When
    ''' gCompanyID is 0 the filter is CompanyID = 0.
    ''' </summary>
    Private Sub PopulateDataGrid()

        Try

            Dim ds As DataSet
            Dim IsActive As Integer

            If chkIsActive.Checked = True Then
                IsActive = 1
            Else
                IsActive = 0
            End If
            Dim strSQL As String
            ' Only contacts with ContactIsActive = 1 are listed. The INNER JOIN drops any contact
            ' whose DepartmentID has no match in xDepartment. Name is built as last name, comma,
            ' first name, for example "Smith, Jan". Rows are sorted by department and then by
            ' name.
            strSQL = "SELECT xContacts.ContactID, xDepartment.DepartmentName, xContacts.ContactCode, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS [Name], " & _
                    "xContacts.ContactPhone1, " & _
                    "xContacts.ContactMobile, " & _
                    "xContacts.ContactFax, " & _
                    "xContacts.ContactEmail " & _
                    "FROM xContacts " & _
                    "INNER JOIN xDepartment ON xContacts.DepartmentID = xDepartment.DepartmentID " & _
                    "WHERE(xContacts.ContactIsActive = 1) And (xContacts.CompanyID = " & gCompanyID & ") " & _
                    "ORDER BY xDepartment.DepartmentName, xContacts.ContactLastName, xContacts.ContactFirstName"
            ds = returnSQLDataset(strSQL, "xContacts", "")

            dg.DataSource = ds
            dg.DataBind()

        Catch ex As Exception
            MessageBox.Show("Error loading contacts: " & ex.Message, "Error - Contacts", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' Sets widths and captions for the contact grid. Every key must exist in the SELECT, including
    ''' the computed alias Name.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout

        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        dg.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True

        dg.DisplayLayout.Bands(0).Columns("DepartmentName").Width = 150
        dg.DisplayLayout.Bands(0).Columns("DepartmentName").Header.Caption = "Department"
        dg.DisplayLayout.Bands(0).Columns("ContactCode").Width = 100
        dg.DisplayLayout.Bands(0).Columns("ContactCode").Header.Caption = "Code"
        dg.DisplayLayout.Bands(0).Columns("Name").Width = 200
        dg.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"
        dg.DisplayLayout.Bands(0).Columns("ContactPhone1").Width = 150
        dg.DisplayLayout.Bands(0).Columns("ContactPhone1").Header.Caption = "Phone"
        dg.DisplayLayout.Bands(0).Columns("ContactMobile").Width = 150
        dg.DisplayLayout.Bands(0).Columns("ContactMobile").Header.Caption = "Mobile"
        dg.DisplayLayout.Bands(0).Columns("ContactFax").Width = 150
        dg.DisplayLayout.Bands(0).Columns("ContactFax").Header.Caption = "Fax"
        dg.DisplayLayout.Bands(0).Columns("ContactEmail").Width = 200
        dg.DisplayLayout.Bands(0).Columns("ContactEmail").Header.Caption = "Email"

    End Sub

#Region "Company Data"

    ''' <summary>
    ''' Saves the company row first and then the physical and shipping addresses. Any failure in the
    ''' company step exits before the addresses are touched.
    ''' </summary>
    Private Sub SaveData()

        ' The result is compared with gCompanyID to decide between update, rejection and insert.
        ' The branches below read any positive value as "this name already belongs to that company
        ' ID".
        lngID = CheckIfNameExists()

        Dim strSQL As String
        Dim intIsActive As Integer

        If chkIsActive.Checked = True Then
            intIsActive = 1
        Else
            intIsActive = 0
        End If

        ' Branches, traced for an edit of company 42: a lookup result of 42 means the name is its
        ' own, so it updates here. A result of 17 means another company has the name, so the save
        ' is rejected. A result of 0 means the name is new, so it updates by gCompanyID. For a new
        ' company gCompanyID is 0, so it inserts only when a type is chosen.
        If lngID = gCompanyID And gCompanyID <> 0 Then
            ' Single quotes are doubled for the SQL literals, so O'Brien is sent as O''Brien.
            ' CompanyDate is stamped with the current local time on every save.
            strSQL = "UPDATE xCompanies SET CompanyCode = '" & Replace(txtCode.Text, "'", "''") & "', " & _
                                           "CompanyName = '" & Replace(txtName.Text, "'", "''") & "', " & _
                                           "CompanyDate = CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), " & _
                                           "CompanyIsActive = " & intIsActive & ", " & _
                                           "CompanyNote = '" & Replace(txtNote.Text, "'", "''") & "', " & _
                                           "CompanyTypeID = " & CLng(cmbType.Value) & ", " & _
                                           "CompanyWebsite = '" & Replace(txtWebSite.Text, "'", "''") & "' " & _
                                "WHERE (CompanyID = " & gCompanyID & ")"

            ' A result other than exactly 1 affected row counts as failure, and the address saves
            ' are skipped.
            If nonquerySQL(strSQL) <> 1 Then
                MessageBox.Show("Error, company could not be saved", "Error - Company Save", MessageBoxButtons.OK)
                Exit Sub
            End If

        ElseIf lngID > 0 Then

            ' The name belongs to a different company. The name is selected and focused so the
            ' user can change it, and nothing is written.
            MessageBox.Show("Error, company name already exists", "Error - Company Name", MessageBoxButtons.OK)
            txtName.SelectAll()
            txtName.Focus()
            Exit Sub

        ElseIf gCompanyID > 0 Then          'UPDATE EXISTING

            ' Reached when editing an existing company whose new name is not yet used. It builds
            ' the same UPDATE as the first branch.
            strSQL = "UPDATE xCompanies SET CompanyCode = '" & Replace(txtCode.Text, "'", "''") & "', " & _
                                           "CompanyName = '" & Replace(txtName.Text, "'", "''") & "', " & _
                                           "CompanyDate = CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), " & _
                                           "CompanyIsActive = " & intIsActive & ", " & _
                                           "CompanyNote = '" & Replace(txtNote.Text, "'", "''") & "', " & _
                                           "CompanyTypeID = " & CLng(cmbType.Value) & ", " & _
                                           "CompanyWebsite = '" & Replace(txtWebSite.Text, "'", "''") & "' " & _
                                "WHERE (CompanyID = " & gCompanyID & ")"

            If nonquerySQL(strSQL) <> 1 Then
                MessageBox.Show("Error, company could not be saved", "Error - Company Save", MessageBoxButtons.OK)
                Exit Sub
            End If

        ElseIf cmbType.Value > 0 Then

            ' A new row takes CompanyIsActive from chkIsActive, as the updates above do. The
            ' trailing select scope_identity() runs in the same batch, so executescalarSQL returns
            ' the identity this insert created.
            strSQL = "INSERT INTO xCompanies (CompanyCode, CompanyName, CompanyABN, CompanyDate, CompanyIsActive, CompanyNote, CompanyTypeID, CompanyWebsite) " & _
                                    "VALUES ('" & Replace(txtCode.Text, "'", "''") & "', " & _
                                             "'" & Replace(txtName.Text, "'", "''") & "', " & _
                                             "'" & "" & "', " & _
                                             "CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), " & intIsActive & ", " & _
                                             "'" & Replace(txtNote.Text, "'", "''") & "', " & _
                                             "" & CLng(cmbType.Value) & ", " & _
                                             "'" & Replace(txtWebSite.Text, "'", "''") & "')" & _
                                             ";select scope_identity()"

            ' lngID now holds the new CompanyID instead of the name lookup result.
            lngID = executescalarSQL(strSQL)

            ' On success gCompanyID takes the new ID. The address steps below and any later save
            ' then treat this company as existing and update it instead of inserting again.
            If lngID > 0 Then
                gCompanyID = lngID
            Else
                MessageBox.Show("Error, company could not be saved", "Error - Company Save", MessageBoxButtons.OK)
                Exit Sub
            End If

        Else

            ' Reached only for a new company with no type selected. No row is created.
            MessageBox.Show("Error, select company type", "Error - No company type selected", MessageBoxButtons.OK)
            Exit Sub

        End If

        '###############################################################################################################
        '###############################################################################################################
        '###############################################################################################################

        If ValidateData(True) = True Then

            Dim lngType As Long
            ' ValidateData is called with True before the physical block and with False before the
            ' shipping block. Each address is written only when its call returns True, so one can
            ' be saved while the other is skipped.
            lngType = clsDB.AddressTypeGetID("Physical")

            ' Looks up any existing address of this type for the company. A positive ID means an
            ' update, and anything else means an insert, so each company keeps at most one address
            ' per type through this path.
            lngID = clsDB.AddressGetID(gCompanyID, lngType)

            If lngID > 0 Then

                ' The update is keyed by company and address type rather than by the address ID
                ' just found. The combo Values are the bound IDs of the suburb, state, postcode
                ' and country.
                clsDB.AddressUpdate(txtPhysicalAddress.Text, cmbPhysicalSuburb.Value, cmbPhysicalState.Value, lngType, cmbPhysicalPostcode.Value, cmbPhysicalCountry.Value, _
                                    gCompanyID)

            Else

                clsDB.AddressInsert(txtPhysicalAddress.Text, cmbPhysicalSuburb.Value, cmbPhysicalState.Value, lngType, cmbPhysicalPostcode.Value, cmbPhysicalCountry.Value, _
                                    gCompanyID)

            End If

        End If


        If ValidateData(False) = True Then

            Dim lngType As Long
            ' The shipping type ID is looked up by the name "Shipping" on each save, just as the
            ' physical one is.
            lngType = clsDB.AddressTypeGetID("Shipping")

            lngID = clsDB.AddressGetID(gCompanyID, lngType)

            ' Same update-or-insert rule as for the physical address, using the shipping fields.
            If lngID > 0 Then

                clsDB.AddressUpdate(txtShippingAddress.Text, cmbShippingSuburb.Value, cmbShippingState.Value, lngType, cmbShippingPostcode.Value, cmbShippingCountry.Value, _
                                    gCompanyID)

            Else

                clsDB.AddressInsert(txtShippingAddress.Text, cmbShippingSuburb.Value, cmbShippingState.Value, lngType, cmbShippingPostcode.Value, cmbShippingCountry.Value, _
                                    gCompanyID)

            End If

        End If


        ' The second explorer group and second tab are enabled only after a save gets past the
        ' company step. Every early Exit Sub path leaves them as they were.
        UltraExplorerBar1.Groups(1).Enabled = True

        tabCompany.Tabs(1).Enabled = True

    End Sub

#End Region

End Class
