' Moves data from an older SQL Server database into the current application through a Windows
' form. On load it lists the SQL servers found on the network and fills in the server, database,
' login and password fields from the saved ConnectionStringOldVersion setting. Choosing a server
' lists its non-system databases, Save writes the connection string built from the fields back to
' that setting, and Test checks it. Each import button rebuilds the connection string into
' strConnection and reads rows from the old database through GetSQLDataset. It then writes
' contacts, or shift and break transactions, through the application's database classes, matching
' transactions to contacts by code, so contacts must be imported first.
Imports System.Text
Imports System.IO
Imports System.Data.SqlClient
Public Class frmImportDatabaseConnection
    Private WithEvents brsFile As New OpenFileDialog
    ''' <summary>
    ''' Connection string to the old database. It is rebuilt from the form fields at the start of
    ''' each import and passed to GetSQLDataset in that import.
    ''' </summary>
    Private strConnection As String

    ''' <summary>
    ''' Returns the CompanyID of the employer-type company with the lowest ID, because of the ORDER
    ''' BY and taking row 0, or 0 when no such company exists. It queries through returnSQLDataset
    ''' rather than GetSQLDataset, so it does not use the strConnection built on this form.
    ''' </summary>
    Private Function GetEmloyerID() As Int64
        Dim lCompanyID As Int64 = 0
        Dim strQuery As String
        Dim ds As DataSet

        strQuery = "SELECT xCompanies.CompanyID FROM xCompanies INNER JOIN xCompanyTypes ON xCompanies.CompanyTypeID = xCompanyTypes.CompanyTypeID " & _
            "WHERE (xCompanyTypes.CompanyTypeName = N'Employer') ORDER BY xCompanies.CompanyID"
        ds = returnSQLDataset(strQuery, "xCompanies", "")
        If ds.Tables(0).Rows.Count > 0 Then
            lCompanyID = ds.Tables(0).Rows(0).Item("CompanyID")
        End If
        Return lCompanyID
    End Function
    ''' <summary>
    ''' Runs a query against the given connection string and returns the filled DataSet; the adapter
    ''' opens and closes the connection itself during Fill. A SqlException is rethrown as a plain
    ''' Exception carrying only its message, while other exceptions pass through unchanged.
    ''' </summary>
    Private Function GetSQLDataset(ByVal strConnectionString As String, ByVal strQuery As String) As DataSet
        Dim adapter As SqlDataAdapter
        Dim connection As SqlConnection
        Try
            connection = New SqlConnection(strConnectionString)
            Dim ds As New DataSet()
            adapter = New SqlDataAdapter(strQuery, connection)
            adapter.Fill(ds)
            Return ds
        Catch ex As SqlException
            Throw New Exception(ex.Message)
        Finally
            adapter.Dispose()
            connection.Close()
        End Try
    End Function
    
    Private Sub frmDatabaseConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim list As SQLDMO.NameList
            Dim srv As SQLDMO.Application
            Dim strCon As String
            Dim d, i As Integer
            lblMsgStatsus.Text = ""
            srv = New SQLDMO.Application
            Threading.Thread.Sleep(2000)
            list = srv.ListAvailableSQLServers()
            Threading.Thread.Sleep(2000)
            ' ListAvailableSQLServers returns a SQL-DMO NameList whose items are numbered from 1,
            ' hence the 1 To Count loop.
            For i = 1 To list.Count
                ' If adding any name throws, the loop stops and keeps the names already added; the
                ' saved settings below are still read.
                Try
                    cmbServerNames.Items.Add(list.Item(i).ToString)
                    Application.DoEvents()
                Catch ex As Exception
                    Exit For
                End Try
            Next

            'Get the current connection string from the old version
            If clsAppConfigSettings.ReadSetting("ConnectionStringOldVersion") IsNot Nothing Then
                strCon = clsAppConfigSettings.ReadSetting("ConnectionStringOldVersion")
                Dim aryCon As String()
                Dim aryServerName As String()
                Dim aryDatabaseName As String()
                Dim aryLogon As String()
                Dim aryPassword As String()
                Dim strServerName As String
                Dim strDatabaseName As String
                Dim strLogon As String
                Dim strPassword As String
                ' The saved string has the form written by btnSave_Click, such as Data
                ' Source=S;Initial Catalog=D;Persist Security Info=True;User ID=U;Password=P, so
                ' splitting on ';' gives one key=value segment per setting.
                aryCon = Split(strCon, ";")
                For d = 0 To aryCon.Length - 1
                    ' Segments are matched by substring and tested in this order, so a segment
                    ' goes to the first key it contains. The Persist Security Info segment matches
                    ' none and is ignored, and a later segment with the same key overwrites an
                    ' earlier one.
                    If InStr(aryCon(d), "Data Source") > 0 Then
                        strServerName = aryCon(d)
                    ElseIf InStr(aryCon(d), "Initial Catalog") > 0 Then
                        strDatabaseName = aryCon(d)
                    ElseIf InStr(aryCon(d), "User ID") > 0 Then
                        strLogon = aryCon(d)
                    ElseIf InStr(aryCon(d), "Password") > 0 Then
                        strPassword = aryCon(d)
                    End If

                Next

                ' Index 1 is the text after the first '=' up to any second '='. If a key was not
                ' found or its segment has no '=', index 1 is out of range and the Catch shows the
                ' error. Fields not yet assigned below keep their old values.
                aryServerName = Split(strServerName, "=")
                aryDatabaseName = Split(strDatabaseName, "=")
                aryLogon = Split(strLogon, "=")
                aryPassword = Split(strPassword, "=")

                cmbServerNames.Text = aryServerName(1)
                cmbDatabaseNames.Text = aryDatabaseName(1)
                txtLogin.Text = aryLogon(1)
                txtPassword.Text = aryPassword(1)
            End If
        Catch ex As Exception
            MessageBox.Show("frmDatabaseConnection (frmDatabaseConnection_Load) - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the databases of the chosen server using Windows authentication (LoginSecure) with a
    ''' 10 second login timeout, not the login and password typed on the form. System databases are
    ''' left out. The list is cleared only after Connect succeeds, so a failed connect keeps the
    ''' previous list.
    ''' </summary>
    Private Sub cmbServerNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbServerNames.SelectedIndexChanged
        Dim objDatabase As SQLDMO.Database
        Dim objSQl As New SQLDMO.SQLServer
        Try
            objSQl.LoginTimeout = 10
            objSQl.LoginSecure = True
            objSQl.Connect(cmbServerNames.Text)
            cmbDatabaseNames.Items.Clear()
            For Each objDatabase In objSQl.Databases
                If Not objDatabase.SystemObject Then
                    cmbDatabaseNames.Items.Add(objDatabase.Name)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("frmDatabaseConnection (cmbServerNames_SelectedIndexChanged) - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Checks server, database, login and password in that order, stopping with a message at the
    ''' first empty one.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim strServerName As String
            Dim strDatabaseName As String
            Dim strLogon As String
            Dim strPassword As String
            Dim strConnectionString As String
            If String.IsNullOrEmpty(cmbServerNames.Text) = True Then
                MessageBox.Show("You have not select a SQL server.", "Server Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(cmbDatabaseNames.Text) = True Then
                MessageBox.Show("You have not select a Database.", "Database Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(txtLogin.Text) = True Then
                MessageBox.Show("You have not enter a login name.", "Login Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(txtPassword.Text) = True Then
                MessageBox.Show("You have not enter a password name.", "Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            strServerName = cmbServerNames.Text
            strDatabaseName = cmbDatabaseNames.Text
            strLogon = txtLogin.Text
            strPassword = txtPassword.Text

            ' Values are joined without quoting, in the same key order that
            ' frmDatabaseConnection_Load parses back when the form next opens.
            strConnectionString = "Data Source=" & strServerName & ";Initial Catalog=" & strDatabaseName & ";Persist Security Info=True;User ID=" & strLogon & ";Password=" & strPassword & ""
            clsAppConfigSettings.WriteSetting("ConnectionStringOldVersion", strConnectionString)


            ' Setting DialogResult closes a form shown with ShowDialog and hands Retry back to the
            ' caller; the setting has already been written by then.
            Me.DialogResult = Windows.Forms.DialogResult.Retry
        Catch ex As Exception
            MessageBox.Show("frmDatabaseConnection (btnSave_Click) - " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Assigning an empty string to PasswordChar converts to the null character, which turns
    ''' masking off; '*' masks the text again.
    ''' </summary>
    Private Sub chkShowText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowText.CheckedChanged
        If chkShowText.Checked Then
            txtPassword.PasswordChar = ""
        Else
            txtPassword.PasswordChar = "*"
        End If
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim arr As String()
            Dim strFileName As String
            Dim i As Integer
            strFileName = clsAppConfigSettings.getConfigFilePath()
            arr = Split(strFileName, "\")
            strFileName = ""
            For i = 0 To arr.Length - 2
                If String.IsNullOrEmpty(strFileName) = True Then
                    strFileName = arr(i)
                Else
                    strFileName = strFileName & "\" & arr(i)
                End If
            Next
            brsFile.InitialDirectory = strFileName
            brsFile.Filter = "config files (*.config)|*.config|All files (*.*)|*.*"
            brsFile.FilterIndex = 1
            brsFile.RestoreDirectory = True
            brsFile.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("frmDatabaseConnection (btnBrowse_Click) - " & ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Closing this way leaves DialogResult at Cancel for a form shown with ShowDialog, unlike the
    ''' Retry set by Save.
    ''' </summary>
    Private Sub btnExitProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitProgram.Click
        Me.Close()
    End Sub
    Public Function GetFileContents(ByVal strFullPath As String) As String
        Try
            Dim strContents As String
            Dim objReader As StreamReader
            objReader = New StreamReader(strFullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents
        Catch ex As Exception
            MessageBox.Show("frmDatabaseConnection (GetFileContents) - " & ex.Message)
            Return ex.Message
        End Try
    End Function
    Private Function ParseContents(ByVal strContents As String, ByVal strOldConnectionString As String, ByVal strNewConnectionString As String) As String
        Dim sbContents As New StringBuilder(strContents)
        Dim sbCon As New StringBuilder

        sbCon.Append(strNewConnectionString.ToString)
        sbContents.Replace(strOldConnectionString, sbCon.ToString)
        Return sbContents.ToString
    End Function

    ''' <summary>
    ''' Repeats the server search done on load, but clears the list first and shows the wait cursor
    ''' while it runs.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            Dim list As SQLDMO.NameList
            Dim srv As SQLDMO.Application
            Dim i As Integer
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            cmbServerNames.Items.Clear()
            srv = New SQLDMO.Application
            list = srv.ListAvailableSQLServers()
            Threading.Thread.Sleep(5000)
            For i = 1 To list.Count
                Try
                    cmbServerNames.Items.Add(list.Item(i).ToString)
                    Application.DoEvents()
                Catch ex As Exception
                    Exit For
                End Try
            Next
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            MessageBox.Show("frmDatabaseConnection (btnRefresh_Click) - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same checks and connection string format as btnSave_Click but saves nothing. A
    ''' message appears only when TestSQLConnection returns True; nothing is shown here for False.
    ''' </summary>
    Private Sub btnTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnection.Click
        Try
            Dim strServerName As String
            Dim strDatabaseName As String
            Dim strLogon As String
            Dim strPassword As String
            Dim strConnectionString As String
            If String.IsNullOrEmpty(cmbServerNames.Text) = True Then
                MessageBox.Show("You have not select a SQL server.", "Server Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(cmbDatabaseNames.Text) = True Then
                MessageBox.Show("You have not select a Database.", "Database Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(txtLogin.Text) = True Then
                MessageBox.Show("You have not enter a login name.", "Login Name", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If String.IsNullOrEmpty(txtPassword.Text) = True Then
                MessageBox.Show("You have not enter a password name.", "Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            strServerName = cmbServerNames.Text
            strDatabaseName = cmbDatabaseNames.Text
            strLogon = txtLogin.Text
            strPassword = txtPassword.Text

            strConnectionString = "Data Source=" & strServerName & ";Initial Catalog=" & strDatabaseName & ";Persist Security Info=True;User ID=" & strLogon & ";Password=" & strPassword & ""
            If mdlGeneralMethods.TestSQLConnection(strConnectionString) = True Then
                MessageBox.Show("Connection - successful...")
            End If

        Catch ex As Exception
            MessageBox.Show("frmDatabaseConnection (btnSave_Click) - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies users whose UserStatus is '1' from the old Users table into contacts under the
    ''' employer company. Each contact gets fixed defaults: branch 1, contact status 1, contract
    ''' type 0 and an import note.
    ''' </summary>
    Private Sub btnImportContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportContacts.Click
        Dim objAppDb As New clsApplicationDatabaseFunctions
        Dim dsContacts As DataSet
        Dim lComapnyID As Int64
        Dim lDefaultBranchID As Int64 = 1
        Dim lContactID As Int64 = 0
        Dim lContractTypeID As Int64 = 0
        Dim strCode As String
        Dim strFirstName As String
        Dim strLastName As String
        Dim strTitle As String
        Dim strMiddlename As String
        Dim strNickname As String
        Dim strPosition As String
        Dim strNotes As String
        Dim blnStatus As Boolean
        Dim lContactStatusID As Int64
        Dim strError As String
        Dim strServerName As String
        Dim strDatabaseName As String
        Dim strLogon As String
        Dim strPassword As String
        Dim d As Integer

        Dim strSQLContacts As String


        ' Any error ends the loop with its message. Rows inserted before the error stay in place.
        Try

            strServerName = cmbServerNames.Text
            strDatabaseName = cmbDatabaseNames.Text
            strLogon = txtLogin.Text
            strPassword = txtPassword.Text

            lblMsgStatsus.Text = "Importing Contacts ..."
            strConnection = "Data Source=" & strServerName & ";Initial Catalog=" & strDatabaseName & ";Persist Security Info=True;User ID=" & strLogon & ";Password=" & strPassword & ""


            strSQLContacts = "SELECT UserID, UserCode, UserLastName, UserFirstName, UserPosition, UserStatus, ContractTypeID FROM Users WHERE (UserStatus = '1')"
            dsContacts = GetSQLDataset(strConnection, strSQLContacts)
            ProgressBar1.Minimum = 0
            ' The bar advances one step per row, so it reaches Maximum once every row has been
            ' handled.
            ProgressBar1.Maximum = dsContacts.Tables(0).Rows.Count
            ProgressBar1.Step = 1

            For d = 0 To dsContacts.Tables(0).Rows.Count - 1
                strCode = dsContacts.Tables(0).Rows(d).Item("UserCode")
                strFirstName = dsContacts.Tables(0).Rows(d).Item("UserFirstName")
                strLastName = dsContacts.Tables(0).Rows(d).Item("UserLastName")
                strTitle = ""
                strMiddlename = ""
                strNickname = ""
                strPosition = ""
                strNotes = "Imported from older version"
                blnStatus = dsContacts.Tables(0).Rows(d).Item("UserStatus")
                lContactStatusID = 1
                ' The employer ID is looked up again for every row. If none exists, the handler
                ' returns on the first row before anything is inserted, and the status label keeps
                ' its in-progress text. With zero source rows the loop never runs and success is
                ' reported.
                lComapnyID = GetEmloyerID()
                lDefaultBranchID = 1
                lContractTypeID = 0

                If lComapnyID = 0 Then
                    MessageBox.Show("There is no employer company in the system. You need to set one up.", "No employer company", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
                ' A contact whose code already exists is left untouched, so running the import
                ' again inserts only new codes.
                lContactID = objAppDb.ContactsGetIDByCode(strCode, clsApplicationDatabaseFunctions.CompanyType.Employer)

                If lContactID = 0 Then
                    lContactID = objAppDb.ContactsInsert(strCode, strFirstName, strLastName, strTitle, _
                            strMiddlename, strNickname, strPosition, strNotes, blnStatus, _
                            lContactStatusID, lComapnyID, lDefaultBranchID, lContractTypeID, "", "")
                    ' A returned ID of 0 marks the run as having errors, but the loop carries on
                    ' with the next row.
                    If lContactID = 0 Then
                        strError = "Import with errors"
                    End If
                End If

                ' DoEvents before and after the step lets the form repaint and handle input during
                ' the long loop, so other buttons can also be clicked while it runs.
                Application.DoEvents()
                ProgressBar1.PerformStep()
                Application.DoEvents()
            Next

            ' strError is set by any failed insert and never cleared, so a single failure makes
            ' the whole run report errors.
            If Not String.IsNullOrEmpty(strError) Then
                MessageBox.Show(strError, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                lblMsgStatsus.Text = "Importing Contacts Successful ..."
            End If

        Catch ex As Exception
            lblMsgStatsus.Text = "Importing Contacts Failed ..."
            MessageBox.Show(ex.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Copies shift and break records from the old Transactions table, joined to Actions for their
    ''' descriptions, into the new system's transactions for the matching contact.
    ''' </summary>
    Private Sub btnImportTransactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportTransactions.Click
        Dim objNew As New clsTimeAndattendanceSystem
        Dim objAppDb As New clsApplicationDatabaseFunctions
        Dim dsTransactions As DataSet
        Dim dtDateTime As Date
        Dim lTransTypeID As Int64
        Dim lShitStartID As Int64
        Dim lShitEndID As Int64
        Dim lBreakStartID As Int64
        Dim lBreakEndID As Int64
        Dim lSecurityLogin As Int64
        Dim strNotes As String
        Dim strServerName As String
        Dim strDatabaseName As String
        Dim strLogon As String
        Dim strPassword As String
        Dim strSQLTransactions As String
        Dim a As Integer
        Dim strError As String


        Try
            strServerName = cmbServerNames.Text
            strDatabaseName = cmbDatabaseNames.Text
            strLogon = txtLogin.Text
            strPassword = txtPassword.Text

            lblMsgStatsus.Text = "Importing Transactions ..."
            strConnection = "Data Source=" & strServerName & ";Initial Catalog=" & strDatabaseName & ";Persist Security Info=True;User ID=" & strLogon & ";Password=" & strPassword & ""

            ' IDs of the four transaction types in the new system, looked up by name once before
            ' the loop. The old action names use the reverse word order; for example, Shift Start
            ' maps to Start Shift.
            lShitStartID = objNew.TransactionTypeGetID("Start Shift")
            lShitEndID = objNew.TransactionTypeGetID("End Shift")
            lBreakStartID = objNew.TransactionTypeGetID("Start Break")
            lBreakEndID = objNew.TransactionTypeGetID("End Break")

            ' Rows run from a fixed lower bound up to the current time, formatted as yyyy-MM-dd
            ' HH:mm:ss for CONVERT, and are processed oldest first.
            strSQLTransactions = "SELECT Transactions.TransactionCode, Transactions.TransactionDate, Actions.ActionDescription FROM Transactions INNER JOIN Actions ON Transactions.ActionID = Actions.ActionID WHERE (Transactions.TransactionDate BETWEEN CONVERT(DATETIME, '2011-01-01 00:00:00', 102) AND CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 102)) " & _
            "ORDER BY Transactions.TransactionDate"
            dsTransactions = GetSQLDataset(strConnection, strSQLTransactions)
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = dsTransactions.Tables(0).Rows.Count
            ProgressBar1.Step = 1
            For a = 0 To dsTransactions.Tables(0).Rows.Count - 1
                dtDateTime = dsTransactions.Tables(0).Rows(a).Item("TransactionDate")
                ' The type is chosen from the Actions description text, not from ActionID, so it
                ' depends on the old system's wording.
                Select Case dsTransactions.Tables(0).Rows(a).Item("ActionDescription")
                    Case "Shift Start"
                        lTransTypeID = lShitStartID
                    Case "Shift End"
                        lTransTypeID = lShitEndID
                    Case "Break Start"
                        lTransTypeID = lBreakStartID
                    Case "Break End"
                        lTransTypeID = lBreakEndID
                    Case Else
                        lTransTypeID = 0
                End Select
                strNotes = "Data was imported from older version"

                ' TransactionCode is matched against contact codes, so contacts have to be
                ' imported first. Rows with no matching contact, or with an action other than the
                ' four above, are skipped without any message.
                lSecurityLogin = objAppDb.ContactsGetIDByCode(dsTransactions.Tables(0).Rows(a).Item("TransactionCode"), clsApplicationDatabaseFunctions.CompanyType.Employer)


                ' Unlike the contact import, nothing here checks whether a transaction was already
                ' imported, so each run passes every qualifying row to TransactionsInsert. A
                ' return of 0 flags the run as having errors without stopping it.
                If lSecurityLogin > 0 And lTransTypeID > 0 Then
                    If objNew.TransactionsInsert(dtDateTime, lTransTypeID, strNotes, lSecurityLogin) = 0 Then
                        strError = "Import with errors"
                    End If
                End If

                Application.DoEvents()
                ProgressBar1.PerformStep()
                Application.DoEvents()
            Next
            ' As with contacts, one failed insert is enough to show the error message instead of
            ' the success text.
            If Not String.IsNullOrEmpty(strError) Then
                MessageBox.Show(strError, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                lblMsgStatsus.Text = "Importing Transactions Successful ..."
            End If
        Catch ex As Exception
            lblMsgStatsus.Text = "Importing Transactions Failed ..."
            MessageBox.Show(ex.Message, "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
