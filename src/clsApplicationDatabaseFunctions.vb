Imports System.Data.SqlClient
Imports System.Globalization

''' <summary>
''' Lookups, addresses, users, configuration, digital outputs and contacts. Every statement takes
''' its values as parameters and runs on mdlStartUp.gConnectionString through SQLHelper. Failures
''' are passed to LoggingError and reported as 0 / Nothing, which the callers already test for.
''' </summary>
Public Class clsApplicationDatabaseFunctions

    ''' <summary>The company types; each member is stored as the xCompanyTypes.CompanyTypeName of
    ''' the same name.</summary>
    Public Enum CompanyType
        ''' <summary>
        ''' Only the member names reach the database. ContactsGetDataset and ContactsGetIDByCode
        ''' pass enmType.ToString(), so Supplier searches for the text "Supplier", and renaming a
        ''' member changes which rows match.
        ''' </summary>
        Employer
        Supplier
        Customer
        Manufacturer
    End Enum

#Region "Helpers"

    ''' <summary>
    ''' Nothing becomes DBNull.Value because ADO.NET leaves out a parameter whose Value is Nothing,
    ''' while DBNull sends SQL NULL. The SQL type is inferred from the value's .NET type; for
    ''' example, a Long becomes bigint.
    ''' </summary>
    Friend Shared Function Param(ByVal strName As String, ByVal objValue As Object) As SqlParameter
        If objValue Is Nothing Then objValue = DBNull.Value
        Return New SqlParameter(strName, objValue)
    End Function

    ''' <summary>Runs the query and returns the first column of its first row as a Long, or 0 when
    ''' there is no row, the value is NULL or the query fails.</summary>
    Friend Shared Function GetID(ByVal strSQL As String, ByVal ParamArray params() As SqlParameter) As Long
        ' Shared and Friend so clsTimeAndattendanceSystem can call it through its Imports of this
        ' class. Every exception, from the connection to the conversion, is logged and turned into
        ' 0, so a caller cannot tell a failure from a missing row.
        Try
            Dim ds As DataSet = SQLHelper.ExecuteDataSet(mdlStartUp.gConnectionString, CommandType.Text, strSQL, params)
            ' Tables.Count is tested because a batch with no SELECT fills no table. For the INSERT
            ' ...; SELECT scope_identity() batches, the one table is the SELECT's.
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
                ' scope_identity() comes back as a Decimal, so CLng turns 42D into 42. Text that
                ' is not numeric throws here and ends as 0.
                Return CLng(ds.Tables(0).Rows(0).Item(0))
            End If
        Catch ex As Exception
            LoggingError("clsApplicationDatabaseFunctions.GetID - " & ex.Message)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Returns the rows affected, for example 1 for an UPDATE that matched one row. A failure is
    ''' logged and also gives 0, the same as an UPDATE that matched nothing.
    ''' </summary>
    Friend Shared Function Execute(ByVal strSQL As String, ByVal ParamArray params() As SqlParameter) As Integer
        Try
            Return SQLHelper.ExecuteNonQuery(mdlStartUp.gConnectionString, CommandType.Text, strSQL, params)
        Catch ex As Exception
            LoggingError("clsApplicationDatabaseFunctions.Execute - " & ex.Message)
            Return 0
        End Try
    End Function

    Private Function LookupGetID(ByVal strTable As String, ByVal strIDColumn As String, ByVal strNameColumn As String, ByVal strName As String) As Long
        ' Only the name is a parameter; the table and column names are joined into the SQL text,
        ' and every caller passes fixed literals. Nothing is searched as "", and when a name
        ' repeats, the ORDER BY makes the lowest ID win.
        Return GetID("SELECT " & strIDColumn & " FROM " & strTable & " WHERE (" & strNameColumn & " = @Name) ORDER BY " & strIDColumn, Param("@Name", If(strName, "")))
    End Function

    ''' <summary>Adds the name unless it is already there; returns the row's ID either way.</summary>
    Private Function LookupInsert(ByVal strTable As String, ByVal strIDColumn As String, ByVal strNameColumn As String, ByVal strName As String) As Long
        ' Looks first so that an existing name is reused: "Sydney" already stored as 7 returns 7
        ' with no insert. A name that is not found, or a failed lookup, which also gives 0, leads
        ' to the INSERT, and its scope_identity() is the new ID.
        Dim lngID As Long = LookupGetID(strTable, strIDColumn, strNameColumn, strName)
        If lngID > 0 Then Return lngID
        Return GetID("INSERT INTO " & strTable & " (" & strNameColumn & ") VALUES (@Name); SELECT scope_identity()", Param("@Name", If(strName, "")))
    End Function

    ''' <summary>A combo value as a nullable ID: Nothing, DBNull, empty or non-numeric text become
    ''' NULL.</summary>
    Private Shared Function IDOrNull(ByVal objValue As Object) As Object
        ' IsNumeric accepts text such as "12", which CLng turns into 12. CLng rounds a fraction to
        ' the nearest whole number with halves to even, so 12.5 gives 12.
        If objValue Is Nothing OrElse IsDBNull(objValue) OrElse Not IsNumeric(objValue) Then Return DBNull.Value
        Return CLng(objValue)
    End Function

    ''' <summary>
    ''' Instance method; clsTimeAndattendanceSystem creates one with New to call it. A missing key,
    ''' a NULL value or a failure all give Nothing.
    ''' </summary>
    Friend Function ConfigurationGetValue(ByVal strKey As String) As String
        Try
            Dim ds As DataSet = SQLHelper.ExecuteDataSet(mdlStartUp.gConnectionString, CommandType.Text, _
                "SELECT ConfigurationValue FROM tConfiguration WHERE (ConfigurationKey = @Key) ORDER BY ConfigurationID", New SqlParameter() {Param("@Key", strKey)})
            ' A SELECT fills one table even when it has no rows, so Tables(0) exists whenever the
            ' query succeeds.
            If ds.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(ds.Tables(0).Rows(0).Item(0)) Then
                ' Surrounding spaces are removed, so a stored "7.6 " is returned as "7.6".
                Return CStr(ds.Tables(0).Rows(0).Item(0)).Trim()
            End If
        Catch ex As Exception
            LoggingError("clsApplicationDatabaseFunctions.ConfigurationGetValue - " & ex.Message)
        End Try
        Return Nothing
    End Function

#End Region

#Region "Lookups"

    ''' <summary>
    ''' Each Get/Insert pair below binds one lookup table to its ID and name columns. The Insert
    ''' returns the same ID the Get would, after adding the row when it was absent.
    ''' </summary>
    Public Function CountryGetID(ByVal strName As String) As Long
        Return LookupGetID("xCountries", "CountryID", "CountryName", strName)
    End Function

    Public Function CountryInsert(ByVal strName As String) As Long
        Return LookupInsert("xCountries", "CountryID", "CountryName", strName)
    End Function

    Public Function SuburbGetID(ByVal strName As String) As Long
        Return LookupGetID("xSuburbs", "SuburbID", "SuburbName", strName)
    End Function

    Public Function SuburbInsert(ByVal strName As String) As Long
        Return LookupInsert("xSuburbs", "SuburbID", "SuburbName", strName)
    End Function

    Public Function StateGetID(ByVal strName As String) As Long
        Return LookupGetID("xStates", "StateID", "StateName", strName)
    End Function

    Public Function StateInsert(ByVal strName As String) As Long
        Return LookupInsert("xStates", "StateID", "StateName", strName)
    End Function

    Public Function PostcodeGetID(ByVal strPostcode As String) As Long
        Return LookupGetID("xPostcodes", "PostcodeID", "PostcodeNumber", strPostcode)
    End Function

    Public Function PostcodeInsert(ByVal strPostcode As String) As Long
        Return LookupInsert("xPostcodes", "PostcodeID", "PostcodeNumber", strPostcode)
    End Function

    Public Function AddressTypeGetID(ByVal strName As String) As Long
        Return LookupGetID("xAddressType", "AddressTypeID", "AddressTypeName", strName)
    End Function

    Public Function AddressTypeInsert(ByVal strName As String) As Long
        Return LookupInsert("xAddressType", "AddressTypeID", "AddressTypeName", strName)
    End Function

    Public Function CompanyTypeGetID(ByVal strName As String) As Long
        Return LookupGetID("xCompanyTypes", "CompanyTypeID", "CompanyTypeName", strName)
    End Function

    Public Function CompanyTypeInsert(ByVal strName As String) As Long
        Return LookupInsert("xCompanyTypes", "CompanyTypeID", "CompanyTypeName", strName)
    End Function

    Public Function StatusGetID(ByVal strName As String) As Long
        Return LookupGetID("xStatus", "StatusID", "StatusName", strName)
    End Function

    Public Function StatusInsert(ByVal strName As String) As Long
        Return LookupInsert("xStatus", "StatusID", "StatusName", strName)
    End Function

    Public Function SaluteGetID(ByVal strName As String) As Long
        Return LookupGetID("xSalutation", "SalutationID", "SalutationName", strName)
    End Function

    ''' <summary>Returns the SalutationID, new or existing; the contact form selects it.</summary>
    Public Function SaluteInsert(ByVal strName As String) As Long
        Return LookupInsert("xSalutation", "SalutationID", "SalutationName", strName)
    End Function

    Public Function DepartmentGetID(ByVal strName As String) As Long
        Return LookupGetID("xDepartment", "DepartmentID", "DepartmentName", strName)
    End Function

    ''' <summary>Returns the DepartmentID, new or existing; the contact form selects it.</summary>
    Public Function DepartmentInsert(ByVal strName As String) As Long
        Return LookupInsert("xDepartment", "DepartmentID", "DepartmentName", strName)
    End Function

    Public Function PrivilegesGetID(ByVal strName As String) As Long
        ' The name column of xPrivileges is PrivilegeDescription, so the text passed is matched
        ' against the description.
        Return LookupGetID("xPrivileges", "PrivilegeID", "PrivilegeDescription", strName)
    End Function

    Public Function PrivilegesInsert(ByVal strName As String) As Long
        Return LookupInsert("xPrivileges", "PrivilegeID", "PrivilegeDescription", strName)
    End Function

#End Region

#Region "Addresses (one per company and address type)"

    ''' <summary>
    ''' When a company has several addresses of the type, the ORDER BY gives the lowest AddressID,
    ''' which is also the first row AddressGetDataset lists.
    ''' </summary>
    Public Function AddressGetID(ByVal lngCompanyID As Long, ByVal lngTypeID As Long) As Long
        Return GetID("SELECT AddressID FROM xAddress WHERE (CompanyID = @CompanyID) AND (AddressTypeID = @TypeID) ORDER BY AddressID", _
                     Param("@CompanyID", lngCompanyID), Param("@TypeID", lngTypeID))
    End Function

    ''' <summary>
    ''' Returns the stored suburb, state, postcode and country IDs, not their names, so a form can
    ''' set combo Values from them directly. It returns Nothing on failure and an empty table when
    ''' there is no address.
    ''' </summary>
    Public Function AddressGetDataset(ByVal lngCompanyID As Long, ByVal lngTypeID As Long) As DataSet
        Try
            Return SQLHelper.ExecuteDataSet(mdlStartUp.gConnectionString, CommandType.Text, _
                "SELECT AddressLine1, SuburbID, StateID, PostcodeID, CountryID FROM xAddress WHERE (CompanyID = @CompanyID) AND (AddressTypeID = @TypeID) ORDER BY AddressID", _
                New SqlParameter() {Param("@CompanyID", lngCompanyID), Param("@TypeID", lngTypeID)})
        Catch ex As Exception
            LoggingError("clsApplicationDatabaseFunctions.AddressGetDataset - " & ex.Message)
            Return Nothing
        End Try
    End Function

    Public Function AddressInsert(ByVal strLine1 As String, ByVal objSuburbID As Object, ByVal objStateID As Object, ByVal lngTypeID As Long, _
                                  ByVal objPostcodeID As Object, ByVal objCountryID As Object, ByVal lngCompanyID As Long) As Integer
        ' Always inserts. SaveData in frmCompanyAddEdit calls AddressGetID first and uses
        ' AddressUpdate when a row exists. Each combo value passes through IDOrNull, so an empty
        ' combo stores NULL.
        Return Execute("INSERT INTO xAddress (CompanyID, AddressTypeID, AddressLine1, SuburbID, StateID, PostcodeID, CountryID) " & _
                       "VALUES (@CompanyID, @TypeID, @Line1, @SuburbID, @StateID, @PostcodeID, @CountryID)", _
                       Param("@CompanyID", lngCompanyID), Param("@TypeID", lngTypeID), Param("@Line1", If(strLine1, "")), _
                       Param("@SuburbID", IDOrNull(objSuburbID)), Param("@StateID", IDOrNull(objStateID)), _
                       Param("@PostcodeID", IDOrNull(objPostcodeID)), Param("@CountryID", IDOrNull(objCountryID)))
    End Function

    ''' <summary>No address ID is passed: the row is the company's address of that type.</summary>
    Public Function AddressUpdate(ByVal strLine1 As String, ByVal objSuburbID As Object, ByVal objStateID As Object, ByVal lngTypeID As Long, _
                                  ByVal objPostcodeID As Object, ByVal objCountryID As Object, ByVal lngCompanyID As Long) As Integer
        ' The WHERE has no AddressID, so every row of this company and type gets the same values.
        ' Returns how many rows changed, which is 0 when none exists or the statement fails.
        Return Execute("UPDATE xAddress SET AddressLine1 = @Line1, SuburbID = @SuburbID, StateID = @StateID, PostcodeID = @PostcodeID, CountryID = @CountryID " & _
                       "WHERE (CompanyID = @CompanyID) AND (AddressTypeID = @TypeID)", _
                       Param("@Line1", If(strLine1, "")), Param("@SuburbID", IDOrNull(objSuburbID)), Param("@StateID", IDOrNull(objStateID)), _
                       Param("@PostcodeID", IDOrNull(objPostcodeID)), Param("@CountryID", IDOrNull(objCountryID)), _
                       Param("@CompanyID", lngCompanyID), Param("@TypeID", lngTypeID))
    End Function

#End Region

#Region "Users"

    ''' <summary>
    ''' The UserID of the user with this name and exactly this password (compared case-sensitively
    ''' here, whatever the collation), or 0. Inactive users are found too.
    ''' </summary>
    Public Function UsersGetID(ByVal strName As String, ByVal strPassword As String, ByVal lngExcludeUserID As Long) As Long
        ' lngExcludeUserID: a user ID left out of the search (e.g. the user being edited); -99 excludes nobody.
        Try
            ' SQL filters only on the name, under the column's collation. The password is checked
            ' row by row in .NET below.
            Dim ds As DataSet = SQLHelper.ExecuteDataSet(mdlStartUp.gConnectionString, CommandType.Text, _
                "SELECT UserID, UserPassword FROM xUsers WHERE (UserName = @Name) AND (UserID <> @ExcludeID) ORDER BY UserID", _
                New SqlParameter() {Param("@Name", If(strName, "")), Param("@ExcludeID", lngExcludeUserID)})
            ' Rows arrive in UserID order, so when several users share the name, the lowest UserID
            ' whose password matches is returned.
            For Each row As DataRow In ds.Tables(0).Rows
                ' Ordinal comparison, so "Secret" and "secret" differ. A strPassword of Nothing is
                ' compared as "".
                If String.Equals(row.Item("UserPassword").ToString(), If(strPassword, ""), StringComparison.Ordinal) Then
                    Return CLng(row.Item("UserID"))
                End If
            Next
        Catch ex As Exception
            LoggingError("clsApplicationDatabaseFunctions.UsersGetID - " & ex.Message)
        End Try
        Return 0
    End Function

    ''' <summary>Adds a user with no contact; returns the new UserID.</summary>
    Public Function UsersInsert(ByVal strName As String, ByVal strPassword As String, ByVal blnIsActive As Boolean, ByVal lngPrivilegeID As Long) As Long
        ' The name is not checked for duplicates here. The insert and scope_identity() share one
        ' batch, so the ID returned belongs to this row, or is 0 when the insert fails.
        Return GetID("INSERT INTO xUsers (UserName, UserPassword, UserIsActive, PrivilegeID) VALUES (@Name, @Password, @IsActive, @PrivilegeID); SELECT scope_identity()", _
                     Param("@Name", If(strName, "")), Param("@Password", If(strPassword, "")), Param("@IsActive", blnIsActive), Param("@PrivilegeID", lngPrivilegeID))
    End Function

#End Region

#Region "Configuration"

    ''' <summary>
    ''' Returns the lowest ConfigurationID for the key, which is the same row ConfigurationGetValue
    ''' reads.
    ''' </summary>
    Public Function ConfigurationGetID(ByVal strKey As String) As Long
        Return GetID("SELECT ConfigurationID FROM tConfiguration WHERE (ConfigurationKey = @Key) ORDER BY ConfigurationID", Param("@Key", If(strKey, "")))
    End Function

    Public Function ConfigurationInsert(ByVal strKey As String, ByVal strValue As String, ByVal strDescription As String) As Long
        ' Inserts even when the key already exists. Readers take the lowest ConfigurationID, so a
        ' later row with the same key is not read.
        Return GetID("INSERT INTO tConfiguration (ConfigurationKey, ConfigurationValue, ConfigurationDescription) VALUES (@Key, @Value, @Description); SELECT scope_identity()", _
                     Param("@Key", If(strKey, "")), Param("@Value", If(strValue, "")), Param("@Description", If(strDescription, "")))
    End Function

    ''' <summary>The DayStart setting as "HH:mm:ss" text.</summary>
    Public Function ConfigurationGetDayStart() As String
        ' Nothing when DayStart is missing or cannot be read.
        Return ConfigurationGetValue("DayStart")
    End Function

    ''' <summary>DefaultHoursPerDay as a number (e.g. 7.6).</summary>
    Public Function ConfigurationGetDailyHours() As Double
        ' CDbl parses with the current culture's number format. A missing key gives Nothing, which
        ' CDbl turns into 0. Text that is not a number throws out of this method, since no Try
        ' surrounds it.
        Return CDbl(ConfigurationGetValue("DefaultHoursPerDay"))
    End Function

    ''' <summary>AutoReasonSelectDuration in seconds.</summary>
    Public Function ConfigurationGetAutoReasonSelectDuration() As Integer
        ' Handled like ConfigurationGetDailyHours: a missing key gives 0 and non-numeric text
        ' throws. "2.5" rounds half to even, giving 2.
        Return CInt(ConfigurationGetValue("AutoReasonSelectDuration"))
    End Function

#End Region

#Region "Digital outputs"

    ''' <summary>The TriggerID of the device in that slot (1 to 4), or 0.</summary>
    Public Function DigitalOutputCheck(ByVal intOrder As Integer) As Long
        ' When two devices share a slot, the lowest TriggerID is returned.
        Return GetID("SELECT TriggerID FROM tDigitalOutput WHERE (TriggerOrder = @Order) ORDER BY TriggerID", Param("@Order", intOrder))
    End Function

    Public Function DigitalOutputInsert(ByVal strName As String, ByVal blnIsActive As Boolean, ByVal intOrder As Integer) As Long
        ' A new device always starts with TriggerState 0. The slot is not checked here;
        ' DigitalOutputCheck reports whether a slot is taken.
        Return GetID("INSERT INTO tDigitalOutput (TriggerName, TriggerState, TriggerIsActive, TriggerOrder) VALUES (@Name, 0, @IsActive, @Order); SELECT scope_identity()", _
                     Param("@Name", If(strName, "")), Param("@IsActive", blnIsActive), Param("@Order", intOrder))
    End Function

    ''' <summary>TriggerID, TriggerName, TriggerIsActive, TriggerOrder of every device, or Nothing
    ''' when the query fails.</summary>
    Public Function DigitalOutputGetDataSet() As DataSet
        Try
            ' Passing Nothing as the parameters adds none. Rows come by slot, then by ID within a
            ' slot.
            Return SQLHelper.ExecuteDataSet(mdlStartUp.gConnectionString, CommandType.Text, _
                "SELECT TriggerID, TriggerName, TriggerIsActive, TriggerOrder FROM tDigitalOutput ORDER BY TriggerOrder, TriggerID", Nothing)
        Catch ex As Exception
            LoggingError("clsApplicationDatabaseFunctions.DigitalOutputGetDataSet - " & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The timers of a device, by time. blnShowInactive True lists the inactive timers too (the grid
    ''' shows an Is Active column), False only the active ones.
    ''' </summary>
    Public Function DigitalOutputTimerGetDataSet(ByVal lngDeviceID As Long, ByVal blnShowInactive As Boolean) As DataSet
        Dim strSQL As String = "SELECT TriggerTimerID, TriggerID, TriggerTimerOnTime, TriggerTimerDuration, TriggerTimerIsActive FROM tTriggerTimer WHERE (TriggerID = @DeviceID)"
        ' The active filter is fixed text appended before the ORDER BY, so @DeviceID is the only
        ' parameter.
        If Not blnShowInactive Then strSQL &= " AND (TriggerTimerIsActive = 1)"
        Try
            Return SQLHelper.ExecuteDataSet(mdlStartUp.gConnectionString, CommandType.Text, strSQL & " ORDER BY TriggerTimerOnTime", _
                                            New SqlParameter() {Param("@DeviceID", lngDeviceID)})
        Catch ex As Exception
            LoggingError("clsApplicationDatabaseFunctions.DigitalOutputTimerGetDataSet - " & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>Adds a timer; returns the rows written (1), 0 on failure.</summary>
    Public Function DigitalOutputTimerInsert(ByVal lngDeviceID As Long, ByVal dtTime As DateTime, ByVal objDuration As Object, ByVal blnIsActive As Boolean) As Integer
        ' CInt(objDuration) runs while the parameters are built, before Execute's Try. Nothing
        ' becomes 0 and 15.5 becomes 16 (halves to even). Non-numeric text throws out of this
        ' method instead of returning 0.
        Return Execute("INSERT INTO tTriggerTimer (TriggerID, TriggerTimerOnTime, TriggerTimerDuration, TriggerTimerIsActive) VALUES (@DeviceID, @OnTime, @Duration, @IsActive)", _
                       Param("@DeviceID", lngDeviceID), Param("@OnTime", dtTime), Param("@Duration", CInt(objDuration)), Param("@IsActive", blnIsActive))
    End Function

    ''' <summary>Returns the rows written (1 when the timer exists), 0 on failure.</summary>
    Public Function DigitalOutputTimerUpdate(ByVal lngTimerID As Long, ByVal lngDeviceID As Long, ByVal dtTime As DateTime, ByVal objDuration As Object, ByVal blnIsActive As Boolean) As Integer
        ' TriggerID is written too, so passing another device ID moves the timer to that device.
        ' The duration follows the same CInt rules as DigitalOutputTimerInsert.
        Return Execute("UPDATE tTriggerTimer SET TriggerID = @DeviceID, TriggerTimerOnTime = @OnTime, TriggerTimerDuration = @Duration, TriggerTimerIsActive = @IsActive WHERE (TriggerTimerID = @TimerID)", _
                       Param("@DeviceID", lngDeviceID), Param("@OnTime", dtTime), Param("@Duration", CInt(objDuration)), _
                       Param("@IsActive", blnIsActive), Param("@TimerID", lngTimerID))
    End Function

#End Region

#Region "Contacts"

    ''' <summary>
    ''' Shared FROM clause. The inner joins drop contacts whose company or company type has no
    ''' matching row, and the trailing space lets a WHERE follow directly.
    ''' </summary>
    Private Const ContactsOfTypeFrom As String = "FROM xContacts INNER JOIN xCompanies ON xContacts.CompanyID = xCompanies.CompanyID " & _
        "INNER JOIN xCompanyTypes ON xCompanies.CompanyTypeID = xCompanyTypes.CompanyTypeID "

    ''' <summary>ContactID, Name ("Last, First") and CompanyTypeName of the contacts of every
    ''' company of that type, active or not (an announcement may name a former employee).</summary>
    Public Function ContactsGetDataset(ByVal enmType As CompanyType) As DataSet
        Try
            ' Name is NULL when either part is NULL under SQL Server's default concatenation rule.
            ' Rows sort by last name, first name, then ID.
            Return SQLHelper.ExecuteDataSet(mdlStartUp.gConnectionString, CommandType.Text, _
                "SELECT xContacts.ContactID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name, xCompanyTypes.CompanyTypeName " & _
                ContactsOfTypeFrom & "WHERE (xCompanyTypes.CompanyTypeName = @TypeName) " & _
                "ORDER BY xContacts.ContactLastName, xContacts.ContactFirstName, xContacts.ContactID", _
                New SqlParameter() {Param("@TypeName", enmType.ToString())})
        Catch ex As Exception
            LoggingError("clsApplicationDatabaseFunctions.ContactsGetDataset - " & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>The ContactID of the contact with this code in a company of that type, or 0.</summary>
    Public Function ContactsGetIDByCode(ByVal objCode As Object, ByVal enmType As CompanyType) As Long
        ' Nothing and DBNull return 0 at once, without a query.
        If objCode Is Nothing OrElse IsDBNull(objCode) Then Return 0
        ' The code is converted to invariant-culture text and trimmed, so the number 1234 and the
        ' text " 1234 " both search for "1234". On duplicate codes the lowest ContactID wins.
        Return GetID("SELECT xContacts.ContactID " & ContactsOfTypeFrom & _
                     "WHERE (xContacts.ContactCode = @Code) AND (xCompanyTypes.CompanyTypeName = @TypeName) ORDER BY xContacts.ContactID", _
                     Param("@Code", Convert.ToString(objCode, CultureInfo.InvariantCulture).Trim()), Param("@TypeName", enmType.ToString()))
    End Function

    ''' <summary>
    ''' Adds a contact to the company and returns its ContactID, 0 on failure. The title becomes the
    ''' salutation ("." when empty) and the department is "Default", so the contact shows in the
    ''' company's contact grid. Middle name, nickname, contact status, branch and contract type
    ''' have no column and are not stored.
    ''' </summary>
    Public Function ContactsInsert(ByVal strCode As String, ByVal strFirstName As String, ByVal strLastName As String, ByVal strTitle As String, _
                                   ByVal strMiddleName As String, ByVal strNickname As String, ByVal strPosition As String, ByVal strNotes As String, _
                                   ByVal blnIsActive As Boolean, ByVal lngContactStatusID As Long, ByVal lngCompanyID As Long, ByVal lngBranchID As Long, _
                                   ByVal lngContractTypeID As Long, ByVal strEmployeeCode As String, ByVal strEmployeeNumber As String) As Long
        ' " Mr " becomes "Mr". A title of only spaces is not empty, so it trims to "" and that
        ' empty name is looked up or added instead of ".".
        Dim lngSaluteID As Long = SaluteInsert(If(String.IsNullOrEmpty(strTitle), ".", strTitle.Trim()))
        Dim lngDepartmentID As Long = DepartmentInsert("Default")
        ' Both lookups run, and may add rows, before this test. When either returns 0, no contact
        ' is inserted and 0 is returned, but a salutation or department just added stays in its
        ' table.
        If lngSaluteID = 0 OrElse lngDepartmentID = 0 Then Return 0

        ' Text arguments that are Nothing are stored as "" rather than NULL. The insert and
        ' scope_identity() share one batch, so the returned ID is this contact's.
        Return GetID("INSERT INTO xContacts (ContactCode, ContactFirstName, ContactLastName, ContactPosition, ContactNote, ContactIsActive, " & _
                     "SalutationID, CompanyID, DepartmentID, ContactEmployeeCode, ContactEmployeeNumber) " & _
                     "VALUES (@Code, @FirstName, @LastName, @Position, @Note, @IsActive, @SalutationID, @CompanyID, @DepartmentID, @EmployeeCode, @EmployeeNumber); " & _
                     "SELECT scope_identity()", _
                     Param("@Code", If(strCode, "")), Param("@FirstName", If(strFirstName, "")), Param("@LastName", If(strLastName, "")), _
                     Param("@Position", If(strPosition, "")), Param("@Note", If(strNotes, "")), Param("@IsActive", blnIsActive), _
                     Param("@SalutationID", lngSaluteID), Param("@CompanyID", lngCompanyID), Param("@DepartmentID", lngDepartmentID), _
                     Param("@EmployeeCode", If(strEmployeeCode, "")), Param("@EmployeeNumber", If(strEmployeeNumber, "")))
    End Function

    ''' <summary>The ContactOptionsID of the contact's options row, or 0 when it has none.</summary>
    Public Function ContactCheckOptionsExists(ByVal lngContactID As Long) As Long
        ' Returns the lowest ContactOptionsID when a contact has several rows. A failed query also
        ' gives 0, the same as having no row.
        Return GetID("SELECT ContactOptionsID FROM tContactOptions WHERE (ContactID = @ContactID) ORDER BY ContactOptionsID", Param("@ContactID", lngContactID))
    End Function

#End Region

End Class
