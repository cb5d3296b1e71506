Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Job 23: import from the older version. An older-version database (OldVersion.sql) is made on
''' the SQL Server stand-in; the import window lists the servers the SQL Browser reports and the
''' chosen server's databases, tests and saves the connection, refuses to import contacts while
''' there is no employer company, then imports the active users as employees (once only) and their
''' shift and break transactions, skipping actions it has no type for.
''' </summary>
<TestFixture>
Public Class ImportOldVersionTests
    ''' <summary>
    ''' The name of the database OldVersion.sql creates; the test expects to find it in the database
    ''' list and selects it for the import.
    ''' </summary>
    Private Const OldDatabase As String = "BririBexOld"

    ''' <summary>
    ''' Runs one unparameterised statement on its own connection; the test uses it to change the
    ''' type of other companies and to restore it.
    ''' </summary>
    Private Shared Sub Exec(ByVal connectionString As String, ByVal sql As String)
        Using cn As New SqlConnection(connectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Runs OldVersion.sql statement by statement on the program's server.</summary>
    Private Shared Sub CreateOldVersionDatabase()
        ' Walks up from the test output folder to the first folder that holds OldVersion.sql; dir
        ' becomes Nothing if the root is passed, which the assertion reports.
        Dim dir As New DirectoryInfo(TestContext.CurrentContext.TestDirectory)
        While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir.FullName, "OldVersion.sql"))
            dir = dir.Parent
        End While
        Assert.That(dir, Iz.Not.Null, "OldVersion.sql not found")
        ' Connects to master rather than to the program's database, so the script can create its
        ' database and then switch to it.
        Dim master As New SqlConnectionStringBuilder(gConnectionString) With {.InitialCatalog = "master"}
        Using cn As New SqlConnection(master.ConnectionString)
            cn.Open()
            ' Each piece between semicolons runs as its own command, so a piece holding no
            ' statement would fail unless it is dropped first.
            For Each statement As String In File.ReadAllText(Path.Combine(dir.FullName, "OldVersion.sql")).Split(";"c)
                ' Drops whole lines that start with "--" after leading spaces; a comment that
                ' follows code on the same line stays in the statement.
                Dim sql As String = String.Join(vbLf, statement.Split(ControlChars.Lf).Where(Function(l) Not l.TrimStart().StartsWith("--"))).Trim()
                If sql = "" Then Continue For
                Using cmd As New SqlCommand(sql, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Turns each row into its values joined by spaces, with DateTime values cut to the minute and
    ''' other values through CStr, so a bit column reads "True".
    ''' </summary>
    Private Shared Function Lines(ByVal t As DataTable) As List(Of String)
        Return t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is DateTime, CDate(v).ToString("yyyy-MM-dd HH:mm"), CStr(v))))).ToList()
    End Function

    <Test>
    Public Sub ImportsActiveUsersAndTheirShiftAndBreakTransactions()
        CreateOldVersionDatabase()
        ' The Employer and Supplier company types and the transaction types this import maps onto
        ' must exist before they are looked up below.
        InsertProgramRequiredLookupData() ' as every start does: company and transaction types
        Dim program As New SqlConnectionStringBuilder(gConnectionString)
        Dim employerType As Object = Db.Scalar("SELECT CompanyTypeID FROM xCompanyTypes WHERE CompanyTypeName = N'Employer'")
        Dim supplierType As Object = Db.Scalar("SELECT CompanyTypeID FROM xCompanyTypes WHERE CompanyTypeName = N'Supplier'")
        ' Employer companies other tests made are set aside, so that first there is none.
        Dim others As List(Of String) = Db.Rows("SELECT CompanyID FROM xCompanies WHERE CompanyTypeID = @p0", employerType).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToList()
        ' The original employer IDs are kept in a list so the Finally block can give those
        ' companies back the Employer type.
        Dim otherList As String = String.Join(",", others)
        ' Existing employers become Suppliers for the test's length, so the import first finds no
        ' employer company.
        If others.Count > 0 Then Exec(gConnectionString, "UPDATE xCompanies SET CompanyTypeID = " & CStr(supplierType) & " WHERE CompanyID IN (" & otherList & ")")
        Dim frm As frmImportDatabaseConnection = Nothing
        Try
            Using drv As New FormDriver
                frm = New frmImportDatabaseConnection()
                frm.Show()
                ' The server list is filled when the form is shown, from the servers the SQL
                ' Browser reports.
                Dim servers As List(Of String) = frm.cmbServerNames.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToList()
                ' The server is the entry whose name ends in the instance name CYROFEN, in any
                ' case; the failure message lists what was found.
                Dim server As String = servers.FirstOrDefault(Function(s) s.EndsWith("\CYROFEN", StringComparison.OrdinalIgnoreCase))
                Assert.That(server, Iz.Not.Null, "servers listed: " & String.Join(", ", servers))
                ' Choosing a server fills the database list, which is read straight after.
                frm.cmbServerNames.SelectedItem = server
                Dim databases As List(Of String) = frm.cmbDatabaseNames.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToList()
                Assert.That(databases, Has.Member(OldDatabase).And.Member(program.InitialCatalog), String.Join(" | ", drv.Messages))
                ' System databases such as master are not offered.
                Assert.That(databases, Has.No.Member("master"))
                frm.txtLogin.Text = program.UserID
                frm.txtPassword.Text = program.Password
                ' The program's own database holds no older-version tables: both imports say so.
                frm.cmbDatabaseNames.SelectedItem = program.InitialCatalog
                frm.btnImportContacts.PerformClick()
                Assert.That(frm.lblMsgStatsus.Text, Iz.EqualTo("Importing Contacts Failed ..."))
                frm.btnImportTransactions.PerformClick()
                Assert.That(frm.lblMsgStatsus.Text, Iz.EqualTo("Importing Transactions Failed ..."))
                ' Each failed import shows one message, one naming Users and one naming
                ' Transactions, so exactly two such messages are expected.
                Assert.That(drv.Messages.Where(Function(m) m.Contains("Users") Or m.Contains("Transactions")).Count(), Iz.EqualTo(2))
                frm.cmbDatabaseNames.SelectedItem = OldDatabase

                frm.btnTestConnection.PerformClick()
                Assert.That(drv.Messages.LastOrDefault(), Iz.EqualTo("Connection - successful..."))

                frm.btnImportContacts.PerformClick()
                ' Without an employer company the contact import stops with this message and adds
                ' no contacts with 8801 codes.
                Assert.That(drv.Messages.LastOrDefault(), Iz.EqualTo("There is no employer company in the system. You need to set one up."))
                Assert.That(Db.Scalar("SELECT COUNT(*) FROM xContacts WHERE ContactCode LIKE '8801%'"), Iz.EqualTo(0))

                ' scope_identity returns the new CompanyID, which every imported contact must
                ' carry.
                Dim employerID As Object = Db.Scalar("INSERT INTO xCompanies (CompanyCode, CompanyName, CompanyDate, CompanyIsActive, CompanyTypeID) " &
                                                     "VALUES ('OLDV', 'Old Version Employer', GETDATE(), 1, @p0); SELECT scope_identity()", employerType)
                ' Marks how many messages have been shown so far; each later Skip(count) check
                ' means no message appeared after this point.
                Dim count As Integer = drv.Messages.Count
                frm.btnImportContacts.PerformClick()
                ' A second import right after the first must add nothing: the check below expects
                ' exactly two contacts, not four.
                frm.btnImportContacts.PerformClick()
                Assert.That(drv.Messages.Skip(count), Iz.Empty)
                Assert.That(frm.lblMsgStatsus.Text, Iz.EqualTo("Importing Contacts Successful ..."))
                ' Only two contacts come in, both active and both under the new employer.
                Assert.That(Lines(Db.Rows("SELECT ContactCode, ContactLastName, ContactFirstName, ContactIsActive, CompanyID FROM xContacts WHERE ContactCode LIKE '8801%' ORDER BY ContactCode")),
                            Iz.EqualTo({"880101 Hartley Joan True " & CStr(employerID), "880102 Okafor Ben True " & CStr(employerID)}))

                frm.btnImportTransactions.PerformClick()
                Assert.That(drv.Messages.Skip(count), Iz.Empty)
                Assert.That(frm.lblMsgStatsus.Text, Iz.EqualTo("Importing Transactions Successful ..."))
                ' The imported comment text is removed before comparing, so each row reads as
                ' code, time and transaction type; the six rows are ordered by time across both
                ' employees.
                Assert.That(Lines(Db.Rows("SELECT c.ContactCode, t.TransactionDateTime, y.TransactionTypeDescription, t.TransactionComment FROM tTransactions t " &
                                          "INNER JOIN xContacts c ON t.ContactID = c.ContactID INNER JOIN tTransactionTypes y ON t.TransactionTypeID = y.TransactionTypeID " &
                                          "WHERE c.ContactCode LIKE '8801%' ORDER BY t.TransactionDateTime")).Select(Function(l) l.Replace(" Data was imported from older version", "")),
                            Iz.EqualTo({"880101 2024-03-04 07:58 Start Shift", "880102 2024-03-04 09:00 Start Shift", "880101 2024-03-04 12:01 Start Break",
                                        "880101 2024-03-04 12:31 End Break", "880101 2024-03-04 16:30 End Shift", "880102 2024-03-04 17:15 End Shift"}))

                ' Saving stores the chosen connection; a new form then shows the saved server,
                ' database, login and password.
                frm.btnSave.PerformClick()
                Assert.That(drv.Messages.Skip(count), Iz.Empty)
                frm.Close()
                frm = New frmImportDatabaseConnection()
                frm.Show()
                Assert.That({frm.cmbServerNames.Text, frm.cmbDatabaseNames.Text, frm.txtLogin.Text, frm.txtPassword.Text},
                            Iz.EqualTo({server, OldDatabase, program.UserID, program.Password}))
                ' The exit button closes and disposes the form.
                frm.btnExitProgram.PerformClick()
                Assert.That(frm.IsDisposed, Iz.True)
            End Using
        Finally
            ' If an assertion failed while the form was open, the form is disposed here.
            If frm IsNot Nothing AndAlso Not frm.IsDisposed Then frm.Dispose()
            ' Gives the companies set aside at the start their Employer type back.
            If others.Count > 0 Then Exec(gConnectionString, "UPDATE xCompanies SET CompanyTypeID = " & CStr(employerType) & " WHERE CompanyID IN (" & otherList & ")")
        End Try
    End Sub
End Class
