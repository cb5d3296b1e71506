''' <summary>
''' The data classes against the test database: start-up seeding.
''' </summary>
<TestFixture>
Public Class DataClassesTests
    ''' <summary>
    ''' Shared by the test's user lookups below; the seeding calls go through mdlGeneralMethods
    ''' instead.
    ''' </summary>
    Private ReadOnly adf As New clsApplicationDatabaseFunctions

    ''' <summary>
    ''' Runs once before the fixture, so the lookup rows exist before any test reads them.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub SeedLookups()
        mdlGeneralMethods.InsertProgramRequiredLookupData()
    End Sub

    <Test>
    Public Sub StartUpSeedingAddsEachRowOnce()
        ' Together with the one-time set-up, seeding has now run three times, so any row added
        ' again on a repeated start would show as a count above 1.
        mdlGeneralMethods.InsertProgramRequiredLookupData()
        mdlGeneralMethods.InsertProgramRequiredLookupData()

        ' Each entry is {table, column, value}; every value must appear exactly once in its
        ' table's column.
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
            ' The table and column names come from the literal list above and are joined into the
            ' SQL, while the value goes in as @p0; the failure message names the table and value.
            Assert.That(CInt(Db.Scalar("SELECT COUNT(*) FROM " & s(0) & " WHERE " & s(1) & " = @p0", s(2))), [Is].EqualTo(1), s(0) & ": " & s(2))
        Next
        ' The four digital output rows are told apart only by TriggerOrder 1 to 4, and each order
        ' must appear once.
        For order As Integer = 1 To 4
            Assert.That(CInt(Db.Scalar("SELECT COUNT(*) FROM tDigitalOutput WHERE TriggerOrder = @p0", order)), [Is].EqualTo(1), "device " & order)
        Next

        ' The seeded Admin signs in as an Administrator; the third argument leaves a user ID out.
        Dim adminID As Long = adf.UsersGetID("Admin", "Admin", -99)
        Assert.That(mdlGeneralMethods.UserGetPermission(adminID), [Is].EqualTo("Administrator"))
        ' The same call with "admin" in the second argument finds no user, so that argument is
        ' matched case-sensitively.
        Assert.That(adf.UsersGetID("Admin", "admin", -99), [Is].EqualTo(0L))
        ' Passing the Admin's own ID as the third argument excludes that user, so the lookup
        ' returns 0.
        Assert.That(adf.UsersGetID("Admin", "Admin", adminID), [Is].EqualTo(0L))
    End Sub
End Class
