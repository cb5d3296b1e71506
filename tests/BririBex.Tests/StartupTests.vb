''' <summary>
''' The start (jobs 1-5): first-run database setup (done by the [SetUpFixture] through the program's
''' own first-run code), login, and the database settings from the main window.
''' </summary>
<TestFixture>
Public Class StartupTests

    <Test>
    Public Sub FirstRunCreatesTheDatabaseAndSavesTheSettings()
        ' The setup fixture answered the first-run prompt with btnCreate and kept every message
        ' box; one of them must report the database as created.
        Assert.That(TestSetup.FirstRunMessages, Has.Some.StartsWith("Database and Tables Created"))
        ' Setup wrote FirstRun as "1", so "0" shows that the first-run code cleared it.
        Assert.That(clsAppConfigSettings.ReadSetting("FirstRun"), [Is].EqualTo("0"))
        ' Setup blanked the connection string, so this value was written by the first run.
        Assert.That(clsAppConfigSettings.ReadSetting("ConnectionString"), Does.Contain("Initial Catalog=BririBex"))
        Assert.That(TestSQLConnection(), [Is].True)
        ' More than 20 tables shows the schema was built, not just an empty catalog.
        Assert.That(Db.Rows("SELECT * FROM INFORMATION_SCHEMA.TABLES").Rows.Count, [Is].GreaterThan(20))
    End Sub

    <Test>
    Public Sub LoginAcceptsTheSeededAdminAndRefusesAWrongOrRestrictedUser()
        InsertProgramRequiredLookupData()
        Using drv As New FormDriver
            drv.On("frmLogin", Sub(f)
                                   FormDriver.Find(f, "txtUserName").Text = "Admin"
                                   FormDriver.Find(f, "txtPassword").Text = "wrong"
                                   ' The wrong password raises a message box, which the driver
                                   ' records and answers; the dialog stays open for a second try.
                                   FormDriver.Click(f, "btnOK")
                                   FormDriver.Find(f, "txtPassword").Text = "Admin"
                                   ' Posted with BeginInvoke, so the closing OK runs after this
                                   ' step has returned rather than inside it.
                                   f.BeginInvoke(New MethodInvoker(Sub() FormDriver.Click(f, "btnOK")))
                               End Sub)
            Assert.That(New frmLogin().ShowDialog(), [Is].EqualTo(DialogResult.OK))
            ' There is only one message: the wrong password was refused and the right one was
            ' accepted without a box.
            Assert.That(drv.Messages, [Is].EqualTo({"Invalid user name or password."}))
        End Using
        Assert.That(gPermission, [Is].EqualTo("Administrator"))

        Dim clsDB As New clsApplicationDatabaseFunctions
        ' A Viewer user with False as the third argument, which the login is expected to refuse as
        ' restricted.
        clsDB.UsersInsert("Restricted", "Gone1", False, clsDB.PrivilegesGetID("Viewer"))
        Using drv As New FormDriver
            drv.On("frmLogin", Sub(f)
                                   FormDriver.Find(f, "txtUserName").Text = "Restricted"
                                   FormDriver.Find(f, "txtPassword").Text = "Gone1"
                                   FormDriver.Click(f, "btnOK")
                                   f.BeginInvoke(New MethodInvoker(Sub() FormDriver.Click(f, "btnCancel")))
                               End Sub)
            Assert.That(New frmLogin().ShowDialog(), [Is].EqualTo(DialogResult.Cancel))
            Assert.That(drv.Messages, [Is].EqualTo({"This user is restricted."}))
        End Using
    End Sub

    <Test>
    Public Sub DatabaseSettingsFromTheMainWindowSaveOrCancel()
        ' Kept so that Finally can restore both the stored setting and the global that Db queries
        ' use.
        Dim saved As String = gConnectionString
        Dim main As New frmMain
        main.Show()
        Try
            ' Cancel on the connection form returns to the main window with nothing changed.
            Using drv As New FormDriver
                ' The menu opens frmDatabaseConnectionLost first, and Yes leads on to the
                ' connection form, so the steps are queued in that order.
                drv.On("frmDatabaseConnectionLost", Sub(f) FormDriver.Click(f, "btnYes"))
                drv.On("frmDatabaseConnection", Sub(f) FormDriver.Click(f, "btnCancel"))
                main.mnuDatabaseSettings.PerformClick()
                ' Zero pending steps means both forms were shown and answered.
                Assert.That(drv.Pending, [Is].EqualTo(0))
            End Using
            Assert.That(main.IsDisposed, [Is].False)
            Assert.That(clsAppConfigSettings.ReadSetting("ConnectionString"), [Is].EqualTo(saved))

            ' Save writes the typed connection and shows the restart screen.
            Using drv As New FormDriver
                drv.On("frmDatabaseConnectionLost", Sub(f) FormDriver.Click(f, "btnYes"))
                ' Only the login is typed; the catalog already in the form must survive into the
                ' saved string.
                drv.On("frmDatabaseConnection", Sub(f)
                                                    FormDriver.Find(f, "txtLogin").Text = "clerk"
                                                    FormDriver.Click(f, "btnSave")
                                                End Sub)
                drv.On("frmRestartScreen", Sub(f) f.Close())
                main.mnuDatabaseSettings.PerformClick()
                Assert.That(drv.Pending, [Is].EqualTo(0))
                Assert.That(drv.Messages, Has.Some.StartsWith("Database Settings has been changed"))
            End Using
            Assert.That(clsAppConfigSettings.ReadSetting("ConnectionString"), Does.Contain("User ID=clerk").And.Contains("Initial Catalog=BririBex"))
        Finally
            clsAppConfigSettings.WriteSetting("ConnectionString", saved)
            gConnectionString = saved
            main.Close()
        End Try
    End Sub
End Class
