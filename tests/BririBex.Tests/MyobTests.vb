Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Jobs 12, 18 and 27 against the MYOB stand-in (stubs/myob): each test makes its own company file
''' from stubs/myob/schema.sql in a temp folder and points MYOBDatabase/MYOBExecutable at it. The
''' weekly report's Send To window (frmMYOBSendToView) and the company form's Import Contacts window
''' (frmImportMYOBUsersView), each opened from its own form and driven through its explorer bar, the
''' annual leave Send To, the rules of clsMYOBInterface.ImportTimeSheets and its error path.
''' </summary>
<TestFixture>
Public Class MyobTests
    ''' <summary>
    ''' Gives the ID of the Employer company type for NewEmployer.
    ''' </summary>
    Private ReadOnly adf As New clsApplicationDatabaseFunctions
    ''' <summary>
    ''' Set once in RegisterDriver and shared by every test, unlike the fields below, which each
    ''' SetUp replaces.
    ''' </summary>
    Private Shared stubDir As String
    Private tempDir As String
    Private companyFile As String
    ''' <summary>
    ''' Six hex characters from a new Guid; they are added to codes and last names so Lines() can
    ''' pick out this test's rows.
    ''' </summary>
    Private tag As String

#Region "Helpers"

    ''' <summary>
    ''' Runs register.sh through bash with the given arguments; reads all standard output, then all
    ''' standard error, then waits, and fails the test on a non-zero exit code with the error text.
    ''' </summary>
    Private Shared Function RunRegister(ByVal args As String) As String
        Dim psi As New ProcessStartInfo("bash", """" & Path.Combine(stubDir, "register.sh") & """ " & args) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p As Process = Process.Start(psi)
            Dim output As String = p.StandardOutput.ReadToEnd()
            Dim errors As String = p.StandardError.ReadToEnd()
            p.WaitForExit()
            Assert.That(p.ExitCode, [Is].EqualTo(0), "register.sh " & args & ": " & errors)
            Return output.Trim()
        End Using
    End Function

    Private Shared Sub Exec(ByVal sql As String, ParamArray args() As Object)
        Dim ps As SqlParameter() = args.Select(Function(v, i) New SqlParameter("@p" & i, v)).ToArray()
        SQLHelper.ExecuteNonQuery(gConnectionString, CommandType.Text, sql, ps)
    End Sub

    ''' <summary>
    ''' An UPDATE only, so a key that was never seeded stays absent and the call changes nothing.
    ''' </summary>
    Private Shared Sub SetConfig(ByVal key As String, ByVal value As String)
        Exec("UPDATE tConfiguration SET ConfigurationValue = @p1 WHERE ConfigurationKey = @p0", key, value)
    End Sub

    ''' <summary>
    ''' Reads the stored value, for example the category names that the expected lines are built
    ''' from.
    ''' </summary>
    Private Shared Function Config(ByVal key As String) As String
        Return CStr(Db.Scalar("SELECT ConfigurationValue FROM tConfiguration WHERE ConfigurationKey = @p0", key))
    End Function

    ''' <summary>Runs SQL on the company file through the stand-in driver.</summary>
    Private Function Myob(ByVal sql As String) As DataTable
        ' The ODBC driver named MYOAU1001 opens the test's own company file; Fill opens and closes
        ' the connection itself.
        Using cn As New OdbcConnection("Driver={MYOAU1001};Database=" & companyFile & ";")
            Dim t As New DataTable
            Using da As New OdbcDataAdapter(sql, cn)
                da.Fill(t)
            End Using
            Return t
        End Using
    End Function

    ''' <summary>This test's Import_Timesheets lines as "Last|First|Category|Date|Units".</summary>
    Private Function Lines() As List(Of String)
        ' Keeps the lines whose last name contains this test's tag; units print with up to four
        ' decimals in invariant culture, so 100 minutes, which is 100/60, reads "1.6667", and 60
        ' minutes reads "1".
        Return Myob("SELECT * FROM Import_Timesheets").Rows.Cast(Of DataRow)() _
            .Where(Function(r) CStr(r("EmpCoLastName")).Contains(tag)) _
            .Select(Function(r) String.Join("|", CStr(r("EmpCoLastName")).Trim(), CStr(r("EmpFirstName")), _
                     CStr(r("PayrollCategory")), CStr(r("TimesheetDate")), _
                     CDbl(r("Units")).ToString("0.####", Globalization.CultureInfo.InvariantCulture))).ToList()
    End Function

    ''' <summary>
    ''' Each call adds a new Employer company with code and name "MYOB " plus the tag and returns
    ''' its new CompanyID.
    ''' </summary>
    Private Function NewEmployer() As Long
        Return CLng(Db.Scalar("INSERT INTO xCompanies (CompanyCode, CompanyName, CompanyTypeID, CompanyDate) VALUES (@p0, @p0, @p1, GETDATE()); SELECT scope_identity()", _
                               "MYOB " & tag, adf.CompanyTypeGetID("Employer")))
    End Function

    ''' <summary>An employee of a new employer, with a payment type of that MYOB payroll category
    ''' (none when Nothing).</summary>
    Private Function NewEmployee(ByVal lastName As String, ByVal payroll As String) As Long
        ' The contact code starts with "M" and the tag, and the last name ends with the tag, so
        ' Lines() finds this employee's rows; each employee gets a new employer of its own.
        Dim id As Long = adf.ContactsInsert("M" & tag & lastName, "Pat", lastName & tag, "", "", "", "", "", True, 1, NewEmployer(), 1, 0, "", "")
        If payroll IsNot Nothing Then
            ' The payment type takes the payroll category given, so that category name is what the
            ' time sheet lines for this employee carry.
            Dim pt As Object = Db.Scalar("INSERT INTO tPaymentType (PaymentTypeDescription, PaymentTypeMYOBPayroll, PaymentTypeNormalHours) VALUES (@p0, @p1, 7.6); SELECT scope_identity()", _
                                         "MYOB " & tag, payroll)
            Exec("UPDATE xContacts SET PaymentTypeID = @p1 WHERE ContactID = @p0", id, pt)
        End If
        Return id
    End Function

    ''' <summary>
    ''' Returns the new TimeSheetID.
    ''' </summary>
    Private Shared Function NewTimeSheet(ByVal contactID As Long, ByVal start As DateTime, ByVal finished As Boolean, _
                                         ByVal shift As Integer, ByVal half As Integer, ByVal two As Integer) As Long
        ' A finished sheet ends nine hours after it starts; an unfinished one has a NULL end time.
        ' The shift total goes into both the shift total and normal time columns through @p3.
        Return CLng(Db.Scalar("INSERT INTO tTimeSheet (ContactID, TimeSheetStartTime, TimeSheetEndTime, TimeSheetShiftTotal, TimeSheetNormalTime, TimeSheetOneHalfTimes, TimeSheetTwoTimes) " & _
                              "VALUES (@p0, @p1, @p2, @p3, @p3, @p4, @p5); SELECT scope_identity()", _
                              contactID, start, If(finished, CObj(start.AddHours(9)), DBNull.Value), shift, half, two))
    End Function

    ''' <summary>
    ''' Reads the flag an import sets on a time sheet once it is sent.
    ''' </summary>
    Private Shared Function Sent(ByVal timeSheetID As Long) As Boolean
        Return CBool(Db.Scalar("SELECT TimeSheetIsSentToMYOB FROM tTimeSheet WHERE TimeSheetID = @p0", timeSheetID))
    End Function

    ''' <summary>A data set in the columns ImportTimeSheets reads.</summary>
    Private Shared Function SheetRows(ParamArray rows()() As Object) As DataSet
        ' TimesheetDate is DateTime, the Emp columns and PayrollCategory are String, and all the
        ' others are Integer, so each row must give its values in the order listed.
        Dim t As New DataTable
        For Each c In {"ID", "EmpCoLastName", "EmpFirstName", "PayrollCategory", "TimesheetDate", "Normal", "OneHalf", "Two", "Sick", "Annual"}
            t.Columns.Add(c, If(c = "TimesheetDate", GetType(DateTime), If(c.StartsWith("Emp") OrElse c = "PayrollCategory", GetType(String), GetType(Integer))))
        Next
        For Each r In rows
            t.Rows.Add(r)
        Next
        Dim ds As New DataSet
        ds.Tables.Add(t)
        Return ds
    End Function

    ''' <summary>Clicks an explorer bar item of the form by its text, as a user does.</summary>
    Private Shared Sub Item(ByVal f As Form, ByVal text As String)
        ' Lets queued window messages run first; the explorer bar's items are found as child
        ' Buttons by their text, and First throws if none matches.
        Application.DoEvents()
        FormDriver.Find(f, "UltraExplorerBar1").Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    ''' <summary>One column of the rows the form's grid dg shows.</summary>
    Private Shared Function Shown(ByVal f As Form, ByVal column As String) As List(Of String)
        ' Reads the DataGridView inside the dg control; Convert.ToString turns a DBNull cell into
        ' an empty string.
        Dim v As DataGridView = FormDriver.Find(f, "dg").Controls.OfType(Of DataGridView)().First()
        Return v.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(CType(r.DataBoundItem, DataRowView)(column))).ToList()
    End Function

    ''' <summary>Opens the weekly report and clicks its Send To item; in the Send To window clicks
    ''' Send To, then Close. Gives the time sheets listed before and after, and the messages shown.</summary>
    Private Shared Function WeeklySendTo() As (Listed As List(Of String), After As List(Of String), Messages As List(Of String))
        ' Filled by the handler below while the Send To window is open, before Send To and after
        ' it.
        Dim listed As List(Of String) = Nothing
        Dim after As List(Of String) = Nothing
        Using drv As New FormDriver
            ' The handler runs when the window named frmMYOBSendToView opens: it records the IDs,
            ' sends, records them again and closes the window.
            drv.On("frmMYOBSendToView", Sub(f)
                                            listed = Shown(f, "ID")
                                            Item(f, "Send To")
                                            after = Shown(f, "ID")
                                            Item(f, "Close")
                                        End Sub)
            Using weekly As New frmByWeeklyView
                weekly.Show()
                Item(weekly, "Send To")
            End Using
            ' Pending 0 is read as every registered window handler having run.
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Return (listed, after, drv.Messages)
        End Using
    End Function

#End Region

    <OneTimeSetUp>
    Public Sub RegisterDriver()
        ' Walks up from the test output folder to the first folder holding stubs/myob.
        Dim dir As New DirectoryInfo(TestContext.CurrentContext.TestDirectory)
        While dir IsNot Nothing AndAlso Not Directory.Exists(Path.Combine(dir.FullName, "stubs", "myob"))
            dir = dir.Parent
        End While
        Assert.That(dir, [Is].Not.Null, "stubs/myob not found")
        stubDir = Path.Combine(dir.FullName, "stubs", "myob")
        ' The start scripts export ODBCSYSINI from stubs/myob/register.sh; without it, register here.
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("ODBCSYSINI")) Then
            ' register.sh with no arguments prints the folder that ODBCSYSINI must point to; its
            ' trimmed output becomes the variable's value.
            Environment.SetEnvironmentVariable("ODBCSYSINI", RunRegister(""))
        End If
        ' Seeding first puts the MYOB configuration keys in place, so the SetConfig updates below
        ' have rows to change.
        mdlGeneralMethods.InsertProgramRequiredLookupData()
    End Sub

    <SetUp>
    Public Sub NewCompanyFile()
        ' Each test gets a new tag, and with it its own temp folder and company file.
        tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        tempDir = Path.Combine(Path.GetTempPath(), "myob-" & tag)
        companyFile = Path.Combine(tempDir, "Company.myo")
        ' register.sh with --create makes the company file at the given path; the configuration
        ' then points at it.
        RunRegister("--create """ & companyFile & """")
        SetConfig("MYOBDatabase", companyFile)
        SetConfig("MYOBExecutable", Path.Combine(tempDir, "MYOB.exe"))
    End Sub

    <TearDown>
    Public Sub RemoveCompanyFile()
        ' Deletes the folder and everything in it, and blanks both settings so no later test is
        ' pointed at a deleted file.
        If Directory.Exists(tempDir) Then Directory.Delete(tempDir, True)
        SetConfig("MYOBDatabase", "")
        SetConfig("MYOBExecutable", "")
    End Sub

#Region "Jobs"

    <Test>
    Public Sub WeeklySendToSendsFinishedTimeSheetsOnce()
        ' The paid employee's category is Base Hourly; the finished sheet has 450 minutes normal
        ' and 60 at time and a half; the open sheet has no end time.
        Dim day As New DateTime(2024, 3, 4, 8, 0, 0)
        Dim paid As Long = NewEmployee("Paid", "Base Hourly")
        Dim sheet As Long = NewTimeSheet(paid, day, True, 450, 60, 0)
        Dim open As Long = NewTimeSheet(paid, day.AddDays(1), False, 0, 0, 0)
        Dim noPayroll As Long = NewTimeSheet(NewEmployee("Unpaid", Nothing), day, True, 480, 0, 0)

        Dim window = WeeklySendTo()

        Assert.That(window.Messages, [Is].Empty)
        ' An unfinished sheet is not listed; both finished sheets are, whether or not they have a
        ' payroll category.
        Assert.That(window.Listed, Has.Member(CStr(sheet)).And.Member(CStr(noPayroll)).And.No.Member(CStr(open)))
        Assert.That(window.After, Has.No.Member(CStr(sheet)).And.No.Member(CStr(noPayroll)))
        ' The sheet without a MYOB payroll category is marked as sent without a line.
        Assert.That(Lines(), [Is].EquivalentTo({"Paid" & tag & "|Pat|Base Hourly|04/03/2024|7.5", _
                                                "Paid" & tag & "|Pat|" & Config("MYOBOvertimeOneTime") & "|04/03/2024|1"}))
        Assert.That(Sent(sheet) AndAlso Sent(noPayroll), [Is].True)
        Assert.That(Sent(open), [Is].False)
    End Sub

    <Test>
    Public Sub ImportContactsAddsNewMyobEmployeesToTheEmployer()
        ' This employee's contact code is later used as the CardID of one company file employee,
        ' so that employee already exists in the program.
        Dim knownCode As String = CStr(Db.Scalar("SELECT ContactCode FROM xContacts WHERE ContactID = @p0", NewEmployee("Known", Nothing)))
        Dim company As Long = NewEmployer()
        Using cn As New OdbcConnection("Driver={MYOAU1001};Database=" & companyFile & ";")
            cn.Open()
            ' A new active employee, the known employee, and an inactive one.
            Using cmd As New OdbcCommand("INSERT INTO Employees (CardID, LastName, FirstName, IsInactive) VALUES " & _
                                         "('N1" & tag & "', 'New" & tag & "', 'Ann', 0), ('" & knownCode & "', 'Known', 'Pat', 0), " & _
                                         "('N2" & tag & "', 'Gone" & tag & "', 'Bob', 1)", cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Dim listed As List(Of String) = Nothing
        Dim contacts As List(Of String) = Nothing

        ' The company form is expected to open on this company, whose contacts grid is read after
        ' the import; it is set back to 0 afterwards.
        gCompanyID = company
        Using drv As New FormDriver
            drv.On("frmCompanyAddEdit", Sub(f)
                                            Dim tabs = CType(FormDriver.Find(f, "tabCompany"), Infragistics.Win.UltraWinTabControl.UltraTabControl)
                                            ' Tab index 1 is made active before its explorer bar
                                            ' item is clicked.
                                            tabs.ActiveTab = tabs.Tabs(1)
                                            Item(f, "Synch") ' the Import Contacts item
                                            contacts = Shown(f, "ContactCode")
                                            f.Close()
                                        End Sub)
            ' Records the CardIDs offered, imports them, then closes, after which the company
            ' form's handler goes on to read its contacts grid.
            drv.On("frmImportMYOBUsersView", Sub(f)
                                                 listed = Shown(f, "CardID")
                                                 Item(f, "Import")
                                                 Item(f, "Close")
                                             End Sub)
            Call New frmCompanyAddEdit().ShowDialog()
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].Empty)
        End Using
        gCompanyID = 0

        ' The inactive employee is not offered; the known employee is offered.
        Assert.That(listed, [Is].EquivalentTo({"N1" & tag, knownCode}))
        ' The company form's contacts grid shows the new contact once the window closes.
        Assert.That(contacts, [Is].EqualTo({"N1" & tag}))
        Assert.That(Db.Rows("SELECT ContactFirstName, ContactLastName, ContactNote FROM xContacts WHERE CompanyID = @p0", company).Rows(0).ItemArray, _
                    [Is].EqualTo({"Ann", "New" & tag, "Imported from MYOB"}))
        ' The known code still belongs to only one contact after the import.
        Assert.That(Db.Scalar("SELECT COUNT(*) FROM xContacts WHERE ContactCode = @p0", knownCode), [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub AnnualLeaveSendToSendsApprovedLeaveAsHolidayPay()
        Dim emp As Long = NewEmployee("Leave", "Base Hourly")
        Dim annual As Long = New clsTimeAndattendanceSystem().AbsentTypeGetID("Annual Leave")
        ' Both leaves are single-day and 456 minutes long; only the first is approved.
        Dim leaveSql As String = "INSERT INTO tLeave (AbsentTypeID, ContactID, LeaveStartDate, LeaveEndDate, LeaveIsApprove, LeaveTotalHours) " & _
                                 "VALUES (@p0, @p1, @p2, @p2, @p3, @p4); SELECT scope_identity()"
        Dim approved As Long = CLng(Db.Scalar(leaveSql, annual, emp, New DateTime(2024, 5, 6, 8, 0, 0), True, 456))
        Dim pending As Long = CLng(Db.Scalar(leaveSql, annual, emp, New DateTime(2024, 5, 7, 8, 0, 0), False, 456))

        ' Reads the leave IDs in the Pending grid's data set; the approved leave is listed there
        ' and the unapproved one is not.
        Dim pendingIDs = Function(f As frmAnnualLeaveView) CType(f.dgPending.DataSource, DataSet).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("ID"))).ToList()
        ' Kept here and restored in Finally, so other tests keep the permission they started with.
        Dim permission As String = gPermission
        Try
            ' Only a Viewer loses Send To; a User sends, as an Administrator does.
            gPermission = "User"
            Using frm As New frmAnnualLeaveView
                frm.Show()
                frm.tabShow.ActiveTab = frm.tabShow.Tabs.First(Function(t) t.Key = "Pending")
                Application.DoEvents()
                Assert.That(pendingIDs(frm), Has.Member(approved).And.No.Member(pending))
                ' The Pending group's "Send To" item, clicked as a user does.
                frm.UltraExplorerBar1.Controls.OfType(Of Button)().First(Function(b) b.Text = "Send To").PerformClick()
                Assert.That(pendingIDs(frm), Has.No.Member(approved))
            End Using
        Finally
            gPermission = permission
        End Try

        ' 456 minutes gives 7.6 hours under the configured annual leave category, and only the
        ' approved leave produces a line.
        Assert.That(Lines(), [Is].EqualTo({"Leave" & tag & "|Pat|" & Config("MYOBAnnualLeave") & "|06/05/2024|7.6"}))
        Dim sentFlags As DataTable = Db.Rows("SELECT LeaveID, LeaveIsSentToMYOB FROM tLeave WHERE LeaveID IN (@p0, @p1) ORDER BY LeaveID", approved, pending)
        ' The approved leave was inserted first, so it has the lower LeaveID and comes first:
        ' sent, then not sent.
        Assert.That(sentFlags.Rows.Cast(Of DataRow)().Select(Function(r) CBool(r(1))), [Is].EqualTo({True, False}))
    End Sub

#End Region

#Region "ImportTimeSheets rules"

    <Test>
    Public Sub EachNonZeroColumnIsOneLineInHoursUnderItsConfiguredCategory()
        Dim emp As Long = NewEmployee("Rule", "Base Hourly")
        ' Sheet a has normal 450, time and a half 90 and two times 30; sheet b has only 100
        ' normal.
        Dim a As Long = NewTimeSheet(emp, New DateTime(2024, 3, 4), True, 450, 90, 30)
        Dim b As Long = NewTimeSheet(emp, New DateTime(2024, 3, 5), True, 100, 0, 0)
        Dim oneHalf As String = Config("MYOBOvertimeOneTime")
        ' Renaming the time-and-a-half category just for this call shows that the category is read
        ' from configuration at import time; Finally restores it.
        SetConfig("MYOBOvertimeOneTime", "Time Half " & tag)
        Dim err As String = ""
        Try
            ' The rows given carry the sheet IDs in their ID column, and the minutes are read from
            ' the rows rather than from the sheets; sick 60 and annual 120 exist only here.
            Call New clsMYOBInterface(True, gConnectionString).ImportTimeSheets(SheetRows(
                New Object() {a, "Rule" & tag, "Pat", "Base Hourly", New DateTime(2024, 3, 4), 450, 90, 30, 60, 120},
                New Object() {b, "Rule" & tag, "Pat", "Base Hourly", New DateTime(2024, 3, 5), 100, 0, 0, 0, 0}), err)
        Finally
            SetConfig("MYOBOvertimeOneTime", oneHalf)
        End Try

        Dim l As String = "Rule" & tag & "|Pat|"
        ' Each non-zero column makes one line: 450/60 = 7.5, 90/60 = 1.5, 30/60 = 0.5, sick 60/60
        ' = 1, annual 120/60 = 2, and for b 100/60 = 1.6667; b's zero columns give no lines.
        Assert.That(Lines(), [Is].EquivalentTo({l & "Base Hourly|04/03/2024|7.5", l & "Time Half " & tag & "|04/03/2024|1.5", _
                                                l & Config("MYOBOvertimeTwoTime") & "|04/03/2024|0.5", l & Config("MYOBSickLeave") & "|04/03/2024|1", _
                                                l & Config("MYOBAnnualLeave") & "|04/03/2024|2", l & "Base Hourly|05/03/2024|1.6667"}), err)
        ' Both sheets named in the ID column are marked as sent.
        Assert.That(Sent(a) AndAlso Sent(b), [Is].True)
    End Sub

    <Test>
    Public Sub LeaveRowsGoUnderTheConfiguredLeaveCategories()
        Dim emp As Long = NewEmployee("Away", Nothing)
        Dim ta As New clsTimeAndattendanceSystem
        Dim leaveSql As String = "INSERT INTO tLeave (AbsentTypeID, ContactID, LeaveStartDate, LeaveEndDate, LeaveIsApprove, LeaveTotalHours) " & _
                                 "VALUES (@p0, @p1, GETDATE(), GETDATE(), 1, 0); SELECT scope_identity()"
        Dim annual As Long = CLng(Db.Scalar(leaveSql, ta.AbsentTypeGetID("Annual Leave"), emp))
        Dim sick As Long = CLng(Db.Scalar(leaveSql, ta.AbsentTypeGetID("Sick Leave"), emp))
        Dim t As New DataTable
        ' This layout has a Note column and no overtime, sick or annual columns; ID and Normal are
        ' Decimal.
        For Each c In {"ID", "EmpCoLastName", "EmpFirstName", "PayrollCategory", "Note", "TimesheetDate", "Normal"}
            t.Columns.Add(c, If(c = "TimesheetDate", GetType(DateTime), If(c = "ID" OrElse c = "Normal", GetType(Decimal), GetType(String))))
        Next
        ' The ID column holds LeaveIDs here, and PayrollCategory holds the absent type name, not a
        ' payroll category.
        t.Rows.Add(annual, "Away" & tag, "Pat", "Annual Leave", "", New DateTime(2024, 6, 3), 456D)
        t.Rows.Add(sick, "Away" & tag, "Pat", "Sick Leave", "", New DateTime(2024, 6, 4), 30D)
        Dim ds As New DataSet
        ds.Tables.Add(t)

        Call New clsMYOBInterface(True, gConnectionString).ImportTimeSheets(ds, "")

        Dim l As String = "Away" & tag & "|Pat|"
        ' 456/60 = 7.6 goes under the configured annual leave category and 30/60 = 0.5 under the
        ' configured sick leave category, not under the category names in the rows.
        Assert.That(Lines(), [Is].EquivalentTo({l & Config("MYOBAnnualLeave") & "|03/06/2024|7.6", l & Config("MYOBSickLeave") & "|04/06/2024|0.5"}))
        ' Both leaves named by ID are marked as sent.
        Assert.That(Db.Scalar("SELECT COUNT(*) FROM tLeave WHERE LeaveID IN (@p0, @p1) AND LeaveIsSentToMYOB = 1", annual, sick), [Is].EqualTo(2))
    End Sub

    <Test>
    Public Sub NoCompanyFileGivesAnErrorAndSendsNothing()
        Dim emp As Long = NewEmployee("Lost", "Base Hourly")
        Dim sheet As Long = NewTimeSheet(emp, New DateTime(2024, 3, 4), True, 450, 0, 0)
        ' The configured company file path now lies in a folder that does not exist.
        SetConfig("MYOBDatabase", Path.Combine(tempDir, "missing", "Company.myo"))
        Dim err As String = ""

        Dim ok As Boolean = New clsMYOBInterface(True, gConnectionString).ImportTimeSheets(SheetRows(
            New Object() {sheet, "Lost" & tag, "Pat", "Base Hourly", New DateTime(2024, 3, 4), 450, 0, 0, 0, 0}), err)

        Assert.That(ok, [Is].False)
        ' The error text is set and does not begin with "No Error".
        Assert.That(err, [Is].Not.Empty.And.Not.StartWith("No Error"))
        Assert.That(Sent(sheet), [Is].False)

        ' The send-to window keeps the sheet listed.
        Dim window = WeeklySendTo()
        Assert.That(window.Messages, [Is].Empty)
        Assert.That(window.Listed, Has.Member(CStr(sheet)))
        Assert.That(window.After, Has.Member(CStr(sheet)))
        Assert.That(Sent(sheet), [Is].False)
    End Sub

#End Region

End Class
