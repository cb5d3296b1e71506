Imports System.Data.SqlClient

''' <summary>
''' The data classes against the test database: start-up seeding, the announcement save rule, the
''' report week start, the hours:minutes display and the digital output timer dialog's saves.
''' </summary>
<TestFixture>
Public Class DataClassesTests
    Private ReadOnly adf As New clsApplicationDatabaseFunctions
    Private ReadOnly ta As New clsTimeAndattendanceSystem

    <OneTimeSetUp>
    Public Sub SeedLookups()
        mdlGeneralMethods.InsertProgramRequiredLookupData()
    End Sub

    <Test>
    Public Sub StartUpSeedingAddsEachRowOnce()
        mdlGeneralMethods.InsertProgramRequiredLookupData()
        mdlGeneralMethods.InsertProgramRequiredLookupData()

        Dim seeded As New List(Of String())
        For Each name In {"Start Shift", "End Shift", "Start Break", "End Break", "Start Job", "End Job"}
            seeded.Add({"tTransactionTypes", "TransactionTypeDescription", name})
        Next
        For Each name In {"Annual Leave", "Sick Leave", "Others", "Public Holiday"}
            seeded.Add({"tAbsentType", "AbsentTypeDescription", name})
        Next
        For Each name In {"Employer", "Supplier", "Customer", "Manufacturer"}
            seeded.Add({"xCompanyTypes", "CompanyTypeName", name})
        Next
        For Each name In {"Completed", "Pending", "On Hold"}
            seeded.Add({"xStatus", "StatusName", name})
        Next
        For Each name In {".", "Mr", "Mrs", "Miss", "Ms"}
            seeded.Add({"xSalutation", "SalutationName", name})
        Next
        For Each name In {"Administrator", "User", "Viewer"}
            seeded.Add({"xPrivileges", "PrivilegeDescription", name})
        Next
        For Each key In {"AutoReasonSelectDuration", "DefaultDeviceDuration", "AutoImportIsAllow", "DefaultImportPath", "DefaultExportPath", _
                         "AutoBreakStart", "AutoBreakEnd", "DefaultJobDuration", "DefaultDailyBreak", "DayStart", "DefaultHoursPerDay", _
                         "StartOfWeekDay", "MYOBDatabase", "MYOBExecutable", "MYOBKEY", "MYOBPassword", "MYOBUser", "IsMYOBInterface", _
                         "MYOBBaseSalary", "MYOBBaseHourly", "MYOBOvertimeOneTime", "MYOBOvertimeTwoTime", "MYOBSickLeave", "MYOBAnnualLeave"}
            seeded.Add({"tConfiguration", "ConfigurationKey", key})
        Next
        seeded.Add({"xCountries", "CountryName", "Australia"})
        seeded.Add({"xAddressType", "AddressTypeName", "Physical"})
        seeded.Add({"xAddressType", "AddressTypeName", "Shipping"})
        seeded.Add({"xDepartment", "DepartmentName", "Default"})
        seeded.Add({"xUsers", "UserName", "Admin"})

        For Each s In seeded
            Assert.That(CInt(Db.Scalar("SELECT COUNT(*) FROM " & s(0) & " WHERE " & s(1) & " = @p0", s(2))), [Is].EqualTo(1), s(0) & ": " & s(2))
        Next
        For order As Integer = 1 To 4
            Assert.That(CInt(Db.Scalar("SELECT COUNT(*) FROM tDigitalOutput WHERE TriggerOrder = @p0", order)), [Is].EqualTo(1), "device " & order)
        Next

        ' The seeded Admin signs in as an Administrator; the third argument leaves a user ID out.
        Dim adminID As Long = adf.UsersGetID("Admin", "Admin", -99)
        Assert.That(mdlGeneralMethods.UserGetPermission(adminID), [Is].EqualTo("Administrator"))
        Assert.That(adf.UsersGetID("Admin", "admin", -99), [Is].EqualTo(0L))
        Assert.That(adf.UsersGetID("Admin", "Admin", adminID), [Is].EqualTo(0L))
    End Sub

    <Test>
    Public Sub AnnouncementInsertAddsWhenIDIsZeroAndUpdatesOtherwise()
        Dim start As Date = Today
        Dim id As Long = ta.AnnouncementInsert(0, Nothing, True, "Announcement A", start, start.AddDays(7))
        Assert.That(id, [Is].GreaterThan(0L))
        Assert.That(Db.Scalar("SELECT ContactID FROM tAnnouncements WHERE AnnouncementID = @p0", id), [Is].EqualTo(DBNull.Value))

        Assert.That(ta.AnnouncementInsert(id, 7L, False, "Announcement B", start, start.AddDays(1)), [Is].EqualTo(id))
        Dim row As DataRow = Db.Rows("SELECT AnnouncementMessage, AnnouncementIsActive, ContactID FROM tAnnouncements WHERE AnnouncementID = @p0", id).Rows(0)
        Assert.That(row("AnnouncementMessage"), [Is].EqualTo("Announcement B"))
        Assert.That(CBool(row("AnnouncementIsActive")), [Is].False)
        Assert.That(CLng(row("ContactID")), [Is].EqualTo(7L))
        Assert.That(CInt(Db.Scalar("SELECT COUNT(*) FROM tAnnouncements WHERE AnnouncementMessage IN ('Announcement A', 'Announcement B')")), [Is].EqualTo(1))

        ' Contact 0, as leave approval passes it, means everyone.
        ta.AnnouncementInsert(id, 0L, True, "Announcement B", start, start.AddDays(1))
        Assert.That(Db.Scalar("SELECT ContactID FROM tAnnouncements WHERE AnnouncementID = @p0", id), [Is].EqualTo(DBNull.Value))
    End Sub

    <Test>
    Public Sub CheckStartOfWeekDayGoesBackToTheConfiguredDay()
        Dim saved As Object = Db.Scalar("SELECT ConfigurationValue FROM tConfiguration WHERE ConfigurationKey = 'StartOfWeekDay'")
        Try
            ' Today's weekday gives 0, tomorrow's a whole week back; a short lower-case name works too.
            Dim cases = {Tuple.Create(Today.DayOfWeek.ToString(), 0),
                         Tuple.Create(Today.AddDays(1).DayOfWeek.ToString(), -6),
                         Tuple.Create("Monday", -Enumerable.Range(0, 7).First(Function(d) Today.AddDays(-d).DayOfWeek = DayOfWeek.Monday)),
                         Tuple.Create("sat", -Enumerable.Range(0, 7).First(Function(d) Today.AddDays(-d).DayOfWeek = DayOfWeek.Saturday))}
            For Each c In cases
                SetStartOfWeekDay(c.Item1)
                Assert.That(ta.CheckStartOfWeekDay(), [Is].EqualTo(c.Item2), c.Item1)
            Next
        Finally
            SetStartOfWeekDay(saved)
        End Try
    End Sub

    Private Shared Sub SetStartOfWeekDay(ByVal value As Object)
        SQLHelper.ExecuteNonQuery(gConnectionString, CommandType.Text, "UPDATE tConfiguration SET ConfigurationValue = @Value WHERE ConfigurationKey = 'StartOfWeekDay'", _
                                  New SqlParameter() {New SqlParameter("@Value", value)})
    End Sub

    <Test>
    Public Sub FormatHoursMinutesShowsHoursAndMinutes()
        Assert.That(ta.FormatHoursMinutes(135), [Is].EqualTo("2:15"))
        Assert.That(ta.FormatHoursMinutes(480), [Is].EqualTo("8:00"))
        Assert.That(ta.FormatHoursMinutes(0), [Is].EqualTo("0:00"))
        Assert.That(ta.FormatHoursMinutes(1505.0 + 59.6), [Is].EqualTo("26:05"))
        Assert.That(ta.FormatHoursMinutes(CObj(61)), [Is].EqualTo("1:01"))
        Assert.That(ta.FormatHoursMinutes(DBNull.Value), [Is].EqualTo("0:00"))
    End Sub

    <Test>
    Public Sub DigitalOutputTimerSavesReturnOneRow()
        Dim deviceID As Long = adf.DigitalOutputCheck(2)
        Dim onTime As New DateTime(2024, 3, 4, 6, 30, 0)
        Assert.That(adf.DigitalOutputTimerInsert(deviceID, onTime, "15"), [Is].EqualTo(1))
        Dim timerID As Long = CLng(Db.Scalar("SELECT MAX(TriggerTimerID) FROM tTriggerTimer WHERE TriggerID = @p0", deviceID))

        Assert.That(adf.DigitalOutputTimerUpdate(timerID, deviceID, onTime.AddHours(1), "20", False), [Is].EqualTo(1))
        Dim all As DataTable = adf.DigitalOutputTimerGetDataSet(deviceID, True).Tables(0)
        Dim row As DataRow = all.Select("TriggerTimerID = " & timerID).Single()
        Assert.That(CInt(row("TriggerTimerDuration")), [Is].EqualTo(20))
        Assert.That(CDate(row("TriggerTimerOnTime")), [Is].EqualTo(onTime.AddHours(1)))
        Assert.That(adf.DigitalOutputTimerGetDataSet(deviceID, False).Tables(0).Select("TriggerTimerID = " & timerID), [Is].Empty)

        ' A timer that is gone writes nothing, so the dialog stays open.
        Assert.That(adf.DigitalOutputTimerUpdate(-1, deviceID, onTime, "20", True), [Is].EqualTo(0))
    End Sub
End Class
