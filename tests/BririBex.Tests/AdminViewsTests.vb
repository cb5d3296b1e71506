Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Reflection
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl

''' <summary>
''' Jobs 12-22 and 28: the administration views, each opened from the main window's menu and
''' driven through its own dialogs, and the rules they rest on (duplicate company names and contact
''' codes, the address insert-or-update, the leave cap).
''' </summary>
<TestFixture>
Public Class AdminViewsTests
    Private ReadOnly adf As New clsApplicationDatabaseFunctions
    Private main As frmMain
    ''' <summary>
    ''' Six uppercase hex digits, new for each test, added to every name and code the test creates
    ''' so that its rows can be picked out from all other rows in the same database. The keyboard
    ''' test also needs it uppercase, since it clicks one button per character.
    ''' </summary>
    Private tag As String

#Region "Helpers"

    <OneTimeSetUp>
    Public Sub SeedLookups()
        ' Runs once for the fixture, before the first SetUp; the helpers below look up company,
        ' address and absent types by name and need such lookups present.
        InsertProgramRequiredLookupData()
    End Sub

    <SetUp>
    Public Sub OpenMainWindow()
        tag = Guid.NewGuid().ToString("N").Substring(0, 6).ToUpperInvariant()
        ' Set before the main window is built, so that window and every view opened from it start
        ' with Administrator rights; AViewerSeesNoApproveOrReject lowers it afterwards.
        gPermission = "Administrator"
        main = New frmMain
        main.Show()
    End Sub

    <TearDown>
    Public Sub CloseMainWindow()
        main.Close()
        ' Cleared so that the permission set for these tests does not carry over into other
        ' fixtures.
        gPermission = ""
    End Sub

    ''' <summary>Opens a view from the main window's menu.</summary>
    Private Function Open(Of T As Form)(ByVal menu As ToolStripMenuItem) As T
        ' DoEvents lets the click's work finish before the MDI children are read. Last takes the
        ' newest child of type T, in case an older one of that type is still open; if none was
        ' opened, Last throws and the test fails.
        menu.PerformClick()
        Application.DoEvents()
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

    Private Shared Function Find(ByVal f As Control, ByVal name As String) As Control
        Return FormDriver.Find(f, name)
    End Function

    ''' <summary>Clicks an enabled explorer bar item of the form by its text.</summary>
    Private Shared Sub Item(ByVal f As Form, ByVal text As String)
        Application.DoEvents()
        ' First throws when no enabled button carries this text, so clicking an item that is
        ' hidden or disabled fails the test instead of silently doing nothing; DoEvents before it
        ' lets the bar catch up with the previous action.
        Find(f, "UltraExplorerBar1").Controls.OfType(Of Button)().First(Function(b) b.Text = text AndAlso b.Enabled).PerformClick()
    End Sub

    ''' <summary>Types into a combo and leaves it, as a user does (ItemNotInList for new text).</summary>
    Private Shared Sub TypeIn(ByVal f As Control, ByVal name As String, ByVal text As String)
        Dim c As Control = Find(f, name)
        c.Text = text
        ' Setting Text alone raises no Validating, which normally comes with a focus change.
        ' OnValidating is protected, so it is reached by reflection; being virtual, it runs the
        ' control's own override, as leaving the control would.
        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New CancelEventArgs()})
    End Sub

    Private Shared Function Rows(ByVal f As Control, Optional ByVal grid As String = "dg") As DataTable
        ' Assumes the grid is bound to a DataSet and reads its first table; any other DataSource
        ' makes the casts throw.
        Return CType(CType(Find(f, grid), UltraGrid).DataSource, DataSet).Tables(0)
    End Function

    Private Shared Function Lines(ByVal t As DataTable) As List(Of String)
        ' Joins each row's values with '|'. For example, a row (Physical, 1 Main St, …) becomes
        ' "Physical|1 Main St|…". A Boolean reads "True" or "False" and a database null becomes an
        ' empty field, which is how the expected strings in the tests are written.
        Return t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToList()
    End Function

    Private Shared Sub Exec(ByVal sql As String, ParamArray args() As Object)
        ' Parameters are named by position, so the SQL must use these names: Exec(sql, id, x)
        ' binds id to @p0 and x to @p1. A single Object array, as in the digital output test,
        ' spreads the same way.
        SQLHelper.ExecuteNonQuery(gConnectionString, CommandType.Text, sql, args.Select(Function(v, i) New SqlParameter("@p" & i, v)).ToArray())
    End Sub

    Private Function NewCompany(ByVal type As String, Optional ByVal name As String = Nothing) As Long
        ' The code is "C"+tag and the name defaults to "Co "+tag, the exact strings later searches
        ' and queries compare against. SELECT scope_identity() yields a numeric value, which CLng
        ' turns into the new ID.
        Return CLng(Db.Scalar("INSERT INTO xCompanies (CompanyCode, CompanyName, CompanyTypeID, CompanyDate) VALUES (@p0, @p1, @p2, GETDATE()); SELECT scope_identity()", _
                              "C" & tag, If(name, "Co " & tag), adf.CompanyTypeGetID(type)))
    End Function

    ''' <summary>An employee "&lt;last&gt;&lt;tag&gt;, Pat" of a new employer, with a payment type of these
    ''' normal hours (none when 0).</summary>
    Private Function NewEmployee(ByVal last As String, ByVal normalHours As Decimal) As Long
        Dim id As Long = adf.ContactsInsert(last & tag, "Pat", last & tag, "", "", "", "", "", True, 1, NewCompany("Employer", last & tag), 1, 0, "", "")
        ' With normalHours 0 the contact keeps no payment type; the leave cap test uses that case
        ' for an employee without normal hours. Otherwise a new payment type holding only a
        ' description and these hours is created and linked.
        If normalHours > 0 Then
            Exec("UPDATE xContacts SET PaymentTypeID = @p1 WHERE ContactID = @p0", id, _
                 Db.Scalar("INSERT INTO tPaymentType (PaymentTypeDescription, PaymentTypeNormalHours) VALUES (@p0, @p1); SELECT scope_identity()", "PT " & tag, normalHours))
        End If
        Return id
    End Function

    Private Shared Function NewLeave(ByVal type As String, ByVal contactID As Long, ByVal start As DateTime, ByVal finish As DateTime) As Long
        ' The absent type is found by name through clsTimeAndattendanceSystem. The row is given
        ' only its type, contact, description and times, and the approval fields are left to the
        ' views under test.
        Return CLng(Db.Scalar("INSERT INTO tLeave (AbsentTypeID, ContactID, LeaveDescription, LeaveStartDate, LeaveEndDate) VALUES (@p0, @p1, 'Away', @p2, @p3); SELECT scope_identity()", _
                              New clsTimeAndattendanceSystem().AbsentTypeGetID(type), contactID, start, finish))
    End Function

#End Region

#Region "Companies and contacts (jobs 12, 13)"

    <Test>
    Public Sub CompanyAddedWithNewAddressLookupsIsListedUnderItsTypeTab()
        Dim view = Open(Of frmCompanyView)(main.mnuCompanies)
        Using drv As New FormDriver
            ' Clicking Add on the view is expected to open this form. The handler fills it in,
            ' saves, and then closes it with Cancel.
            drv.On("frmCompanyAddEdit", Sub(f)
                                            TypeIn(f, "cmbType", "Supplier")
                                            Find(f, "txtCode").Text = "C" & tag
                                            Find(f, "txtName").Text = "Co " & tag
                                            Find(f, "txtPhysicalAddress").Text = "1 Main St"
                                            Find(f, "txtShippingAddress").Text = "PO Box 9"
                                            For Each part In {"Suburb", "State", "Postcode", "Country"}
                                                ' Every suburb, state, postcode and country is text
                                                ' that does not exist yet, for example
                                                ' "PSuburb"+tag. Each combo therefore takes its
                                                ' not-in-list path and has to create the lookup; the
                                                ' query below finds these names again through the
                                                ' address rows.
                                                TypeIn(f, "cmbPhysical" & part, "P" & part & tag)
                                                TypeIn(f, "cmbShipping" & part, "S" & part & tag)
                                            Next
                                            Item(f, "Save")
                                            Item(f, "Cancel")
                                        End Sub)
            Item(view, "Add")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].Empty)
        End Using

        Assert.That(Lines(Db.Rows("SELECT t.AddressTypeName, a.AddressLine1, s.SuburbName, st.StateName, p.PostcodeNumber, c.CountryName " & _
                                  "FROM xAddress a INNER JOIN xCompanies co ON a.CompanyID = co.CompanyID INNER JOIN xAddressType t ON a.AddressTypeID = t.AddressTypeID " & _
                                  "INNER JOIN xSuburbs s ON a.SuburbID = s.SuburbID INNER JOIN xStates st ON a.StateID = st.StateID " & _
                                  "INNER JOIN xPostcodes p ON a.PostcodeID = p.PostcodeID INNER JOIN xCountries c ON a.CountryID = c.CountryID " & _
                                  "WHERE co.CompanyName = @p0 ORDER BY t.AddressTypeName", "Co " & tag)), [Is].EqualTo({
            "Physical|1 Main St|PSuburb" & tag & "|PState" & tag & "|PPostcode" & tag & "|PCountry" & tag,
            "Shipping|PO Box 9|SSuburb" & tag & "|SState" & tag & "|SPostcode" & tag & "|SCountry" & tag}))

        ' Listed under its own type's tab only, and found by the start of its name.
        Dim listed = Function() Rows(view).Select("CompanyName = 'Co " & tag & "'").Length
        ' The new Supplier is expected to be missing from the tab the view opens on and present on
        ' the tab at index 1; this is how the test checks that companies are listed by type.
        Assert.That(listed(), [Is].EqualTo(0))
        view.tabContact.ActiveTab = view.tabContact.Tabs(1)
        Assert.That(listed(), [Is].EqualTo(1))
        ' Only "Co " plus the first three tag characters are searched, so other companies may
        ' match as well. The check is that every result starts with that text and is a Supplier,
        ' and that the new company is among them.
        view.txtName.Text = "Co " & tag.Substring(0, 3)
        view.btnSearch.PerformClick()
        Assert.That(Rows(view).Rows.Cast(Of DataRow)().All(Function(r) CStr(r("CompanyName")).StartsWith("Co " & tag.Substring(0, 3)) AndAlso CStr(r("CompanyTypeName")) = "Supplier"))
        Assert.That(listed(), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub SavingAnExistingCompanyUpdatesItsAddressAndAddsTheMissingOne()
        Dim id As Long = NewCompany("Customer")
        ' The company gets only a Physical address, whose suburb, state and postcode are new rows
        ' named after the tag.
        adf.AddressInsert("Old St", adf.SuburbInsert("Sub" & tag), adf.StateInsert("St" & tag), adf.AddressTypeGetID("Physical"), _
                          adf.PostcodeInsert(tag), adf.CountryGetID("Australia"), id)
        Dim view = Open(Of frmCompanyView)(main.mnuCompanies)
        ' The test expects this Customer company on the tab at index 2.
        view.tabContact.ActiveTab = view.tabContact.Tabs(2)
        Using drv As New FormDriver
            drv.On("frmCompanyAddEdit", Sub(f)
                                            Find(f, "txtPhysicalAddress").Text = "New St"
                                            Find(f, "txtShippingAddress").Text = "PO Box 1"
                                            For Each part In {"Suburb", "State", "Postcode", "Country"}
                                                ' Copying each physical value into the shipping
                                                ' combo means the Shipping address added on save
                                                ' shares the Physical address's suburb, state,
                                                ' postcode and country.
                                                CType(Find(f, "cmbShipping" & part), UltraCombo).Value = CType(Find(f, "cmbPhysical" & part), UltraCombo).Value
                                            Next
                                            Item(f, "Save")
                                            Item(f, "Cancel")
                                        End Sub)
            Item(view, "Edit") ' no row chosen: nothing opens
            Pick(view, Function(r) CLng(r("CompanyID")) = id)
            Item(view, "Edit")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].Empty)
        End Using
        ' Exactly two rows must come back: the Physical row changed in place (not a second
        ' Physical row) and a new Shipping row with the same suburb. ORDER BY AddressTypeID
        ' expects Physical's ID to be the lower of the two.
        Assert.That(Lines(Db.Rows("SELECT AddressLine1, SuburbID FROM xAddress WHERE CompanyID = @p0 ORDER BY AddressTypeID", id)), _
                    [Is].EqualTo({"New St|" & adf.SuburbGetID("Sub" & tag), "PO Box 1|" & adf.SuburbGetID("Sub" & tag)}))
    End Sub

    <Test>
    Public Sub ACompanyNameIsRefusedOnlyForASecondCompanyOfTheSameType()
        ' A Supplier named "Co "+tag already exists. The dialog then tries "co " with the
        ' lowercase tag, first as a Supplier, which is expected to be refused, and then as a
        ' Manufacturer, which is expected to be saved. The duplicate check is thus expected to
        ' ignore case and to apply within one company type only.
        NewCompany("Supplier")
        For Each type In {"Supplier", "Manufacturer"}
            ' Reset before each dialog; the test relies on 0 meaning the dialog adds a company.
            gCompanyID = 0
            Using drv As New FormDriver
                drv.On("frmCompanyAddEdit", Sub(f)
                                                TypeIn(f, "cmbType", type)
                                                Find(f, "txtName").Text = "co " & tag.ToLowerInvariant()
                                                Item(f, "Save")
                                                f.Close()
                                            End Sub)
                Call New frmCompanyAddEdit().ShowDialog()
                Assert.That(drv.Messages, [Is].EqualTo(If(type = "Supplier", {"Error, company name already exists"}, New String() {})), type)
            End Using
        Next
        ' LIKE without wildcards compares the whole name. Both "Co "+tag and the lowercase "co
        ' "+tag are expected to match, in the order they were created.
        Assert.That(Lines(Db.Rows("SELECT t.CompanyTypeName FROM xCompanies c INNER JOIN xCompanyTypes t ON c.CompanyTypeID = t.CompanyTypeID " & _
                                  "WHERE c.CompanyName LIKE @p0 ORDER BY c.CompanyID", "co " & tag)), [Is].EqualTo({"Supplier", "Manufacturer"}))
    End Sub

    <Test>
    Public Sub ContactsTabAddsAndEditsContacts()
        Dim id As Long = NewCompany("Employer")
        ' A payment type holding only a description; the edit below chooses it, so the stored
        ' PaymentTypeID can be compared with this ID.
        Dim paymentType As Long = CLng(Db.Scalar("INSERT INTO tPaymentType (PaymentTypeDescription) VALUES (@p0); SELECT scope_identity()", "PT " & tag))
        ' Queried again on each call: the options rows of this company's contacts. It is used to
        ' show that the edit neither adds nor drops a row.
        Dim options = Function() Lines(Db.Rows("SELECT o.ContactOptionsAutoLogOn FROM tContactOptions o INNER JOIN xContacts c ON o.ContactID = c.ContactID WHERE c.CompanyID = @p0", id))
        Dim view = Open(Of frmCompanyView)(main.mnuCompanies)
        Dim listed As List(Of String) = Nothing
        Dim added As List(Of String) = Nothing
        Using drv As New FormDriver
            ' The test relies on handlers for one form name being used in the order they are
            ' registered. Edit on the view opens this company form; its Add opens the first
            ' frmContactAddEdit handler, and its Edit opens the second.
            drv.On("frmCompanyAddEdit", Sub(f)
                                            Dim tabs = CType(Find(f, "tabCompany"), UltraTabControl)
                                            tabs.ActiveTab = tabs.Tabs(1)
                                            Item(f, "Add")
                                            ' Read inside the company form, between the add and
                                            ' the edit, so it shows the state just after the
                                            ' contact was added.
                                            added = options()
                                            Pick(f, Function(r) CStr(r("ContactCode")) = "K1")
                                            Item(f, "Edit")
                                            ' ToTable(False, …) keeps only these four columns, in
                                            ' this order, so a line reads department|code|"Last,
                                            ' First"|phone.
                                            listed = Lines(Rows(f).DefaultView.ToTable(False, "DepartmentName", "ContactCode", "Name", "ContactPhone1"))
                                            Item(f, "Cancel")
                                        End Sub)
            drv.On("frmContactAddEdit", Sub(f)
                                            TypeIn(f, "cmbSalute", "S" & tag)
                                            Find(f, "txtCode").Text = "K1"
                                            Find(f, "txtFirstName").Text = "Ann"
                                            Find(f, "txtLastName").Text = "Lee"
                                            TypeIn(f, "cmbDepartment", "D" & tag)
                                            CType(Find(f, "chkAllowAutoBreak"), CheckBox).Checked = True
                                            Item(f, "Save")
                                        End Sub)
            drv.On("frmContactAddEdit", Sub(f)
                                            Find(f, "txtLastName").Text = "Lee-Ray"
                                            Find(f, "txtPhone").Text = "5550"
                                            CType(Find(f, "cmbPaymentType"), UltraCombo).Value = paymentType
                                            Item(f, "Save")
                                        End Sub)
            Pick(view, Function(r) CLng(r("CompanyID")) = id)
            Item(view, "Edit")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].Empty)
        End Using

        ' The edit changed the contact in place: one contact, one options row, the option kept.
        Assert.That(added, [Is].EqualTo({"True"}))
        Assert.That(listed, [Is].EqualTo({"D" & tag & "|K1|Lee-Ray, Ann|5550"}))
        Assert.That(options(), [Is].EqualTo({"True"}))
        Assert.That(Lines(Db.Rows("SELECT s.SalutationName, c.PaymentTypeID FROM xContacts c INNER JOIN xSalutation s ON c.SalutationID = s.SalutationID WHERE c.CompanyID = @p0", id)), _
                    [Is].EqualTo({"S" & tag & "|" & paymentType}))
    End Sub

    <Test>
    Public Sub AContactCodeIsRefusedOnlyForASecondContactOfTheSameCompany()
        Dim first As Long = NewCompany("Customer")
        Dim other As Long = NewCompany("Customer", "Other " & tag)
        adf.ContactsInsert("K" & tag, "Ann", "Lee", "", "", "", "", "", True, 1, first, 1, 0, "", "")
        For Each companyID In {first, other}
            ' The code "K"+tag already belongs to a contact of the first company. gContactID 0
            ' makes each dialog add a contact to the company set in gCompanyID.
            gCompanyID = companyID
            gContactID = 0
            Using drv As New FormDriver
                drv.On("frmContactAddEdit", Sub(f)
                                                Find(f, "txtCode").Text = "K" & tag
                                                Find(f, "txtFirstName").Text = "Bob"
                                                Find(f, "txtLastName").Text = "Ray"
                                                CType(Find(f, "chkIsActive"), CheckBox).Checked = False
                                                CType(Find(f, "cmbDepartment"), UltraCombo).Value = adf.DepartmentGetID("Default")
                                                Item(f, "Save")
                                                ' Closed only if the save left the dialog open, so
                                                ' that ShowDialog returns whether the save was
                                                ' refused or accepted.
                                                If f.Visible Then f.Close()
                                            End Sub)
                Call New frmContactAddEdit().ShowDialog()
                Assert.That(drv.Messages, [Is].EqualTo(If(companyID = first, {"Contact code entered already exists. Select new code."}, New String() {})))
            End Using
        Next
        ' Expected result: the original Ann under the first company, still active, and Bob added
        ' under the other company, inactive as ticked.
        Assert.That(Lines(Db.Rows("SELECT CompanyID, ContactFirstName, ContactIsActive FROM xContacts WHERE ContactCode = @p0 ORDER BY ContactID", "K" & tag)), _
                    [Is].EqualTo({first & "|Ann|True", other & "|Bob|False"}))
    End Sub

#End Region

#Region "Users, payment types, configuration, announcements (jobs 14-17)"

    <Test>
    Public Sub UsersAreAddedEditedAndRestrictedWithPasswordsMaskedAndUnique()
        ' With 0 the contact gets no payment type; it only has to exist so the user can be linked
        ' to it.
        Dim contact As Long = NewEmployee("User", 0)
        Dim view = Open(Of frmUsersView)(main.mnuUsers)
        Dim fill = Sub(f As Form, password As String)
                       CType(Find(f, "cmbContact"), UltraCombo).Value = contact
                       Find(f, "txtName").Text = "u" & tag
                       Find(f, "txtPassword").Text = password
                       TypeIn(f, "cmbPriviledge", "User")
                       Item(f, "Save")
                   End Sub
        Using drv As New FormDriver
            drv.On("frmUserAddEdit", Sub(f)
                                         fill(f, "Admin") ' the seeded Admin's password: refused
                                         Item(f, "Cancel")
                                     End Sub)
            drv.On("frmUserAddEdit", Sub(f) fill(f, "pw" & tag))
            drv.On("frmUserAddEdit", Sub(f)
                                         TypeIn(f, "cmbPriviledge", "Viewer")
                                         Item(f, "Save")
                                     End Sub)
            ' There are two Adds: the first uses the refused password and cancels, the second
            ' saves. Edit then changes only the privilege, so the stored password must still be
            ' "pw"+tag.
            Item(view, "Add")
            Item(view, "Add")
            Pick(view, Function(r) CStr(r("UserName")) = "u" & tag)
            Item(view, "Edit")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].EqualTo({"Error, user password already exists"}))
        End Using
        ' The grid shows the password as six asterisks, while the table keeps the text as typed,
        ' as the next query expects.
        Assert.That(Lines(Rows(view).DefaultView.ToTable(False, "UserName", "UserPassword", "Name")), Has.Member("u" & tag & "|******|User" & tag & ", Pat"))
        Assert.That(Lines(Db.Rows("SELECT u.UserPassword, u.UserIsActive, p.PrivilegeDescription, u.ContactID FROM xUsers u INNER JOIN xPrivileges p ON u.PrivilegeID = p.PrivilegeID WHERE u.UserName = @p0", "u" & tag)), _
                    [Is].EqualTo({"pw" & tag & "|True|Viewer|" & contact}))

        Pick(view, Function(r) CStr(r("UserName")) = "u" & tag)
        ' Restrict is expected to drop the user from the default list. Searching with chkIsActive
        ' cleared is expected to find the user again.
        Item(view, "Restrict")
        Assert.That(Rows(view).Select("UserName = 'u" & tag & "'"), [Is].Empty)
        view.chkIsActive.Checked = False
        view.txtName.Text = "u" & tag
        view.btnSearch.PerformClick()
        Assert.That(Lines(Rows(view).DefaultView.ToTable(False, "UserName")), [Is].EqualTo({"u" & tag}))
    End Sub

    <Test>
    Public Sub PaymentTypesAreAddedWithEveryRateAndEdited()
        Dim view = Open(Of frmPaymenttypeView)(main.mnuPaymentTypes)
        ' There are sixteen rate boxes, in the same order as the columns queried below. Box i
        ' receives (i+1) & ".5", so txtNormal gets "1.5" and txtHalf gets "2.5".
        Dim boxes = {"txtNormal", "txtHalf", "txtTwo", "txtTwoHalf", "txtSatNormal", "txtSatOneHalf", "txtSatTwo", "txtSatTwoHalf", _
                     "txtSunNormal", "txtSunOneHalf", "txtSunTwo", "txtSunTwoHalf", "txtPublicNormal", "txtPublicOneHalf", "txtPublicTwo", "txtPublicTwoHalf"}
        Using drv As New FormDriver
            drv.On("frmPaymentTypeAddEdit", Sub(f)
                                                Find(f, "txtDescription").Text = "Pay " & tag
                                                Find(f, "txtMYOB").Text = "Base Hourly"
                                                For i = 0 To boxes.Length - 1
                                                    Find(f, boxes(i)).Text = (i + 1) & ".5"
                                                Next
                                                Item(f, "Save")
                                            End Sub)
            drv.On("frmPaymentTypeAddEdit", Sub(f)
                                                Find(f, "txtNormal").Text = "7.6"
                                                Item(f, "Save")
                                            End Sub)
            Item(view, "Add")
            Pick(view, Function(r) CStr(r("PaymentTypeDescription")) = "Pay " & tag)
            Item(view, "Edit")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].Empty)
        End Using
        Dim row As DataRow = Db.Rows("SELECT PaymentTypeNormalHours, PaymentTypeOneHalf, PaymentTypeTwo, PaymentTypeTwoHalf, " & _
                                     "PaymentTypeSatNormal, PaymentTypeSatOneHalf, PaymentTypeSatTwo, PaymentTypeSatTwoHalf, PaymentTypeSunNormal, PaymentTypeSunOneHalf, " & _
                                     "PaymentTypeSunTwo, PaymentTypeSunTwoHalf, PaymentTypePubNormal, PaymentTypePubOneHalf, PaymentTypePubTwo, PaymentTypePubTwoHalf, " & _
                                     "PaymentTypeOthers FROM tPaymentType WHERE PaymentTypeDescription = @p0", "Pay " & tag).Rows(0)
        ' Expected values: 7.6 from the edit of txtNormal, then 2.5 through 16.5 for the other
        ' fifteen boxes (Range(2, 15) gives 2 to 16), then 16.4 for PaymentTypeOthers. No box sets
        ' that last value in this test, so the form is expected to store it itself.
        Assert.That(row.ItemArray.Select(Function(v) CDec(v)), [Is].EqualTo({7.6D}.Concat(Enumerable.Range(2, 15).Select(Function(i) i + 0.5D)).Concat({16.4D})))
        Assert.That(Rows(view).Select("PaymentTypeDescription = 'Pay " & tag & "'").Single()("PaymentTypeMYOBPayroll"), [Is].EqualTo("Base Hourly"))
    End Sub

    <Test>
    Public Sub ConfigurationValueIsEditedFromTheListByKey()
        Dim view = Open(Of frmConfigurationView)(main.mnuConfiguration)
        view.txtKey.Text = "DefaultDaily"
        view.btnSearch.PerformClick()
        ' The key search is expected to match the start of the key, and only DefaultDailyBreak
        ' starts with DefaultDaily.
        Assert.That(Lines(Rows(view).DefaultView.ToTable(False, "ConfigurationKey")), [Is].EqualTo({"DefaultDailyBreak"}))
        ' Kept so that the Finally block puts this shared configuration value back, whether or not
        ' the assertions pass.
        Dim saved As Object = Rows(view).Rows(0)("ConfigurationValue")
        Try
            Using drv As New FormDriver
                drv.On("frmConfigurationAddEdit", Sub(f)
                                                      Assert.That(Find(f, "txtKey").Text, [Is].EqualTo("DefaultDailyBreak"))
                                                      Find(f, "txtValue").Text = "25"
                                                      Item(f, "Save")
                                                  End Sub)
                Pick(view, Function(r) True)
                Item(view, "Edit")
                Assert.That(drv.Pending, [Is].EqualTo(0))
            End Using
            Assert.That(Rows(view).Rows(0)("ConfigurationValue"), [Is].EqualTo("25"))
        Finally
            Exec("UPDATE tConfiguration SET ConfigurationValue = @p0 WHERE ConfigurationKey = 'DefaultDailyBreak'", saved)
        End Try
    End Sub

    <Test>
    Public Sub AnnouncementsAreAddedEditedAndCancelled()
        Dim view = Open(Of frmAnnouncementsView)(main.mnuAnnouncements)
        Using drv As New FormDriver
            drv.On("frmAnnouncementAddEdit", Sub(f)
                                                 Find(f, "txtMessage").Text = "Drill " & tag
                                                 Item(f, "Save")
                                             End Sub)
            drv.On("frmAnnouncementAddEdit", Sub(f)
                                                 Assert.That(Find(f, "txtMessage").Text, [Is].EqualTo("Drill " & tag))
                                                 Find(f, "txtMessage").Text = "Drill moved " & tag
                                                 Item(f, "Save")
                                             End Sub)
            Item(view, "Add")
            Pick(view, Function(r) CStr(r("AnnouncementMessage")) = "Drill " & tag)
            Item(view, "Edit")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].Empty)
        End Using
        Dim row As DataRow = Db.Rows("SELECT AnnouncementStartDate, AnnouncementEndDate, ContactID FROM tAnnouncements WHERE AnnouncementMessage = @p0", "Drill moved " & tag).Rows(0)
        ' No dates are typed in, so the announcement is expected to run for seven days; the
        ' one-minute tolerance absorbs the time the test takes. A null ContactID means it is tied
        ' to no contact.
        Assert.That(CDate(row(1)) - CDate(row(0)), [Is].EqualTo(TimeSpan.FromDays(7)).Within(TimeSpan.FromMinutes(1)))
        Assert.That(row(2), [Is].EqualTo(DBNull.Value))

        Pick(view, Function(r) CStr(r("AnnouncementMessage")) = "Drill moved " & tag)
        Item(view, "Cancel")
        ' DataTable.Select's LIKE uses * as its wildcard. After Cancel, the announcement must
        ' leave the active list and come back once inactive rows are searched.
        Assert.That(Rows(view).Select("AnnouncementMessage LIKE '*" & tag & "'"), [Is].Empty)
        view.chkIsActive.Checked = False
        view.btnSearch.PerformClick()
        Assert.That(Rows(view).Select("AnnouncementMessage LIKE '*" & tag & "'").Length, [Is].EqualTo(1))
    End Sub

#End Region

#Region "Contacts on site, digital outputs, jobs (jobs 20-22)"

    <Test>
    Public Sub SignOutTakesTheContactOffSite()
        Dim contact As Long = NewEmployee("Site", 0)
        SaveOnSiteRecord(contact, True)
        Dim view = Open(Of frmContactOnSiteView)(main.mnuContactsOnSite)
        Assert.That(Rows(view).Select("ContactID = " & contact).Single()("Name"), [Is].EqualTo("Site" & tag & ", Pat"))
        Pick(view, Function(r) CLng(r("ContactID")) = contact)
        view.btnSignOut.PerformClick()
        Assert.That(Rows(view).Select("ContactID = " & contact), [Is].Empty)
        ' InstanceOf(DateTime) fails on a null date, so this checks that the left-site date was
        ' written on the row now marked off site.
        Assert.That(Db.Scalar("SELECT ContactOnSiteLeftSiteDate FROM tContactOnSite WHERE ContactID = @p0 AND ContactOnSiteIsOnSite = 0", contact), [Is].InstanceOf(Of DateTime))
    End Sub

    <Test>
    Public Sub DigitalOutputTimersAreAddedAndEditedAndADurationMustBeANumber()
        Dim view = Open(Of frmDigitalOutPutAddEdit)(main.mnuDigitalOutputs)
        ' The fourth output's name and active flag are shared data. This array is restored at the
        ' end, its two values binding to @p0 and @p1 in order.
        Dim saved As Object() = Db.Rows("SELECT TriggerName, TriggerIsActive FROM tDigitalOutput WHERE TriggerOrder = 4").Rows(0).ItemArray
        view.chkIsActiveDevice4.Checked = True
        view.txtDevice4.Text = "Bell " & tag
        Item(view, "Save")
        ' Saving the device as active is expected to enable adding times to it.
        Assert.That(view.btnAddTime4.Enabled, [Is].True)
        Using drv As New FormDriver
            drv.On("frmDigitalOutPutTimerAddEdit", Sub(f)
                                                       ' Only the time of day is compared later, using
                                                       ' HH:mm, so the date part here has no effect.
                                                       CType(Find(f, "dtTime"), DateTimePicker).Value = New DateTime(2024, 1, 1, 7, 30, 0)
                                                       CType(Find(f, "chkIsActive"), CheckBox).Checked = False
                                                       ' A non-numeric duration is tried first; it is
                                                       ' expected to be refused with a message while the
                                                       ' form stays open. Then 10 is entered, and that save
                                                       ' goes through.
                                                       Find(f, "txtDuration").Text = "ten"
                                                       Item(f, "Save")
                                                       Find(f, "txtDuration").Text = "10"
                                                       Item(f, "Save")
                                                   End Sub)
            drv.On("frmDigitalOutPutTimerAddEdit", Sub(f)
                                                       Assert.That(Find(f, "txtDuration").Text, [Is].EqualTo("10"))
                                                       Assert.That(CType(Find(f, "chkIsActive"), CheckBox).Checked, [Is].False)
                                                       Find(f, "txtDuration").Text = "45"
                                                       Item(f, "Save")
                                                   End Sub)
            ' Edit with no time chosen is expected to give the first of the two messages asserted
            ' below; the list follows the order of these steps.
            view.btnEditTime4.PerformClick() ' no row chosen
            view.btnAddTime4.PerformClick()
            Pick(view, Function(r) CInt(r("TriggerTimerDuration")) = 10, "dgDevice4")
            view.btnEditTime4.PerformClick()
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].EqualTo({"Select a time to edit in the grid.", "Duration field require a numeric value."}))
        End Using
        Assert.That(Lines(Db.Rows("SELECT TriggerName, TriggerIsActive FROM tDigitalOutput WHERE TriggerOrder = 4")), [Is].EqualTo({"Bell " & tag & "|True"}))
        ' Finding 07:30 with 45 and no 07:30 with 10 shows that the edit changed the timer instead
        ' of adding a second one.
        Assert.That(Rows(view, "dgDevice4").Rows.Cast(Of DataRow)().Select(Function(r) CDate(r("TriggerTimerOnTime")).ToString("HH:mm") & " " & r("TriggerTimerDuration")), _
                    Has.Member("07:30 45").And.No.Member("07:30 10"))
        Exec("UPDATE tDigitalOutput SET TriggerName = @p0, TriggerIsActive = @p1 WHERE TriggerOrder = 4", saved)
    End Sub

    <Test>
    Public Sub JobsListsActiveJobsByCodeAndTheKeyboardSearches()
        ' Two active jobs and one inactive job; the list is expected to show only the active ones.
        Exec("INSERT INTO tJobs (JobCode, JobNumber, JobDescription, JobDate, JobIsActive) VALUES (@p0, '1', 'Fit-out', GETDATE(), 1), (@p1, '2', 'Repair', GETDATE(), 1), (@p2, '3', 'Closed', GETDATE(), 0)", _
             "J" & tag, "K" & tag, "L" & tag)
        Dim view = Open(Of frmJobSelect)(main.mnuJobs)
        Assert.That(Lines(Rows(view).DefaultView.ToTable(False, "JobCode")), Has.Member("J" & tag).And.Member("K" & tag).And.No.Member("L" & tag))
        Using drv As New FormDriver
            drv.On("frmAlphaKeyBoard", Sub(f)
                                           ' The tag consists of uppercase hex digits, so each
                                           ' character needs a keyboard button named "btn" plus
                                           ' that character, which this loop clicks.
                                           For Each ch In "J" & tag
                                               FormDriver.Click(f, "btn" & ch)
                                           Next
                                           FormDriver.Click(f, "btnEnter")
                                       End Sub)
            view.btnKeyboard.PerformClick()
            Assert.That(drv.Pending, [Is].EqualTo(0))
        End Using
        Assert.That(Lines(Rows(view).DefaultView.ToTable(False, "JobCode")), [Is].EqualTo({"J" & tag}))
    End Sub

#End Region

#Region "Leave (jobs 18, 19, 28)"

    <Test>
    Public Sub AnnualLeaveApprovalIsCappedAndAnnouncedToTheEmployee()
        Dim emp As Long = NewEmployee("Annual", 7.6D)
        ' The leave starts two days ago at 08:00 and lasts 9.5 hours, ending at 17:30. That is 570
        ' minutes, more than the 7.6-hour normal day.
        Dim start As DateTime = Today.AddDays(-2).AddHours(8)
        Dim leave As Long = NewLeave("Annual Leave", emp, start, start.AddHours(9.5))
        Dim view = Open(Of frmAnnualLeaveView)(main.mnuAnnualLeave)
        Using drv As New FormDriver
            drv.On("frmLeaveAddEdit", Sub(f)
                                          Assert.That(CType(Find(f, "chkIsApprove"), CheckBox).Checked, [Is].True)
                                          ' The combo value is the approver's display name, which
                                          ' later appears as LeaveApproveBy.
                                          CType(Find(f, "cmbContact"), UltraCombo).Value = "Annual" & tag & ", Pat"
                                          Find(f, "txtNote").Text = "Enjoy"
                                          Item(f, "Save")
                                      End Sub)
            Pick(view, Function(r) CLng(r("LeaveID")) = leave)
            Item(view, "Approve")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].Empty)
        End Using
        Assert.That(Rows(view).Select("LeaveID = " & leave), [Is].Empty)
        view.chkIsApproved.Checked = True
        view.btnSearch.PerformClick()
        Assert.That(Rows(view).Select("LeaveID = " & leave).Single()("LeaveApproveBy"), [Is].EqualTo("Annual" & tag & ", Pat"))
        Dim stored As DataRow = Db.Rows("SELECT LeaveIsApprove, LeaveIsRejected, LeaveResponseNote, LeaveTotalHours FROM tLeave WHERE LeaveID = @p0", leave).Rows(0)
        ' 456 is 7.6 × 60, the normal hours expressed in minutes, stored in place of the 570
        ' minutes of the leave.
        Assert.That({stored(0), stored(1), stored(2), CDec(stored(3))}, [Is].EqualTo(New Object() {True, False, "Enjoy", 456D}))
        Dim note As DataRow = Db.Rows("SELECT AnnouncementMessage, AnnouncementStartDate, AnnouncementEndDate FROM tAnnouncements WHERE ContactID = @p0", emp).Rows(0)
        ' The announcement is expected to start 14 days before the leave and end when the leave
        ' ends. Its text embeds both times in DateTime's default string form, so it follows the
        ' current culture.
        Assert.That(note.ItemArray, [Is].EqualTo(New Object() {"Holiday leave approved - From " & start & " To " & start.AddHours(9.5), start.AddDays(-14), start.AddHours(9.5)}))
    End Sub

    <Test>
    Public Sub SickLeaveRejectionIsRecordedAndAnnounced()
        Dim emp As Long = NewEmployee("Sick", 0)
        ' The sick leave runs today from 09:00 to 12:00, three hours, so no cap comes into play.
        Dim leave As Long = NewLeave("Sick Leave", emp, Today.AddHours(9), Today.AddHours(12))
        Dim view = Open(Of frmSickLeaveView)(main.mnuSickLeave)
        Using drv As New FormDriver
            drv.On("frmLeaveAddEdit", Sub(f)
                                          Assert.That(CType(Find(f, "chkIsReject"), CheckBox).Checked, [Is].True)
                                          Find(f, "txtNote").Text = "See me"
                                          Item(f, "Save")
                                      End Sub)
            Pick(view, Function(r) CLng(r("LeaveID")) = leave)
            Item(view, "Reject")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].Empty)
        End Using
        view.chkIsRejected.Checked = True
        view.btnSearch.PerformClick()
        Assert.That(Rows(view).Select("LeaveID = " & leave).Single()("LeaveResponseNote"), [Is].EqualTo("See me"))
        ' Only the start of the message is fixed; the rest may differ.
        Assert.That(Db.Scalar("SELECT AnnouncementMessage FROM tAnnouncements WHERE ContactID = @p0", emp), Does.StartWith("Request leave is rejected."))
    End Sub

    <Test>
    Public Sub LeaveMinutesAreCappedAtTheEmployeesNormalHours()
        Dim withType As Long = NewEmployee("Cap", 7.6D)
        Dim without As Long = NewEmployee("NoCap", 0)
        Dim start As DateTime = Today.AddDays(-1).AddHours(8)
        ' gAbsentType and gLeaveID choose the leave the dialog opens; gLeaveID changes for each
        ' case below.
        gAbsentType = "Annual Leave"
        ' Each case gives an employee, the leave length in hours and the expected minutes. For 9.5
        ' hours against a 7.6-hour day the answer is 456, not 570. Four hours stays at 240, under
        ' the cap. The employee without a payment type is capped at the configured daily hours
        ' times 60.
        For Each c In {Tuple.Create(withType, 9.5, 456D), Tuple.Create(withType, 4.0, 240D), Tuple.Create(without, 10.0, CDec(adf.ConfigurationGetDailyHours() * 60))}
            gLeaveID = NewLeave("Annual Leave", c.Item1, start, start.AddHours(c.Item2))
            Using drv As New FormDriver
                drv.On("frmLeaveAddEdit", Sub(f) Item(f, "Save"))
                Call New frmLeaveAddEdit(True).ShowDialog()
            End Using
            Assert.That(CDec(Db.Scalar("SELECT LeaveTotalHours FROM tLeave WHERE LeaveID = @p0", gLeaveID)), [Is].EqualTo(c.Item3), c.ToString())
        Next
        ' Reset so that later tests do not open the dialog on this test's last leave.
        gLeaveID = 0
    End Sub

    <Test>
    Public Sub AViewerSeesNoApproveOrReject()
        ' Set after SetUp built the main window as Administrator, so only the views opened below
        ' see Viewer rights.
        gPermission = "Viewer"
        For Each view As Form In {Open(Of frmAnnualLeaveView)(main.mnuAnnualLeave), Open(Of frmSickLeaveView)(main.mnuSickLeave)}
            ' DoEvents lets the explorer bar build its buttons before they are read.
            Application.DoEvents()
            Dim items = Find(view, "UltraExplorerBar1").Controls.OfType(Of Button)().Select(Function(b) b.Text).ToList()
            Assert.That(items, Has.Member("Print").And.No.Member("Approve").And.No.Member("Reject").And.No.Member("Send To"), view.Name)
        Next
    End Sub

    <Test>
    Public Sub LeaveReasonSelectSetsTheChosenReasonOrOthersAfterTheTimeout()
        Dim saved As Object = Db.Scalar("SELECT ConfigurationValue FROM tConfiguration WHERE ConfigurationKey = 'AutoReasonSelectDuration'")
        ' Set to 1; the timings below depend on it. A clicked button must return in under 0.9 s,
        ' and the timeout must fire between 0.9 and 5 s.
        Exec("UPDATE tConfiguration SET ConfigurationValue = '1' WHERE ConfigurationKey = 'AutoReasonSelectDuration'")
        Try
            ' Each entry is button|expected result. "btnCancel|" expects an empty result, and
            ' "|Others" registers no handler, so the dialog is left to time out.
            For Each b In {"btnAnnualLeave|Annual Leave", "btnSickLeave|Sick Leave", "btnOthers|Others", "btnCancel|", "|Others"}
                ' Preset to "?" so that a dialog which sets no result fails the comparison.
                gKeyBoardResult = "?"
                Dim watch = Stopwatch.StartNew()
                Using drv As New FormDriver
                    If b.StartsWith("btn") Then drv.On("frmLeaveReasonSelect", Sub(f) FormDriver.Click(f, b.Split("|"c)(0)))
                    Call New frmLeaveReasonSelect().ShowDialog()
                End Using
                Assert.That(gKeyBoardResult, [Is].EqualTo(b.Split("|"c)(1)), b)
                Assert.That(watch.Elapsed.TotalSeconds, If(b.StartsWith("btn"), [Is].LessThan(0.9), [Is].InRange(0.9, 5)), b)
            Next
        Finally
            Exec("UPDATE tConfiguration SET ConfigurationValue = @p0 WHERE ConfigurationKey = 'AutoReasonSelectDuration'", saved)
            ' The closed forms' timers still tick once; let them now, so that no later test sees it.
            Dim until As DateTime = Now.AddSeconds(1.5)
            While Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Try
    End Sub

#End Region

End Class
