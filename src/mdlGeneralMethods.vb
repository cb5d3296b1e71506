' Shared database helpers for a time-and-attendance program: they seed the lookup and
' configuration rows it needs, record shift, break and job transactions, track who is on site,
' rotate announcements, and look up users and jobs. Most queries go through executescalarSQL,
' nonquerySQL or returnSQLDataset, which read the ConnectionString app setting, while some use
' SQLHelper with mdlStartUp.gConnectionString instead. Transaction types are found by their
' description text on every call, so the rows InsertProgramRequiredLookupData seeds must exist
' before transactions are saved, or type 0 is written. Several functions write shared state in
' mdlStartUp: gMessageID, gContactID and gDayStartHour.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Configuration

Module mdlGeneralMethods
    ''' <summary>
    ''' Module-level helpers used by the seeding routine; GetLastTransaction declares its own local
    ''' clsDB that hides this one.
    ''' </summary>
    Private clsDB As New clsApplicationDatabaseFunctions()
    Private clsTime As New clsTimeAndattendanceSystem()

  ''' <summary>
  ''' Treats the connection as good only if the schema query returns at least one row; an empty or
  ''' omitted string falls back to the app setting inside returnSQLDataset.
  ''' </summary>
  Public Function TestSQLConnection(Optional ByVal strConnectionString As String = "") As Boolean
    Try
      Dim strQuery As String
      Dim dst As DataSet
      strQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES"
      If String.IsNullOrEmpty(strConnectionString) Then
        dst = returnSQLDataset(strQuery, "test")
      Else
        dst = returnSQLDataset(strQuery, "test", strConnectionString)
      End If
      ' A database with no tables or views returns zero rows here, so it reports False even though
      ' the connection opened.
      If dst.Tables(0).Rows.Count > 0 Then
        TestSQLConnection = True
      Else
        TestSQLConnection = False
      End If
    Catch ex As Exception
      ' Every failure, including a bad connection string, is shown to the user in a message box
      ' rather than thrown.
      TestSQLConnection = False
      MessageBox.Show("TestSQLConnection - " & ex.Message, "Connection Test")
    End Try

  End Function

  ''' <summary>
  ''' Opens a fresh connection per call and returns the first column of the first row as a Long;
  ''' SaveTransactionRecord relies on this to read the identity value its batch selects.
  ''' </summary>
  Public Function executescalarSQL(ByVal strQuery As String) As Long
    Dim strCnn As String = ConfigurationManager.AppSettings("ConnectionString")
    executescalarSQL = 0
    Try  'execute query
      Using SQLConnection As New SqlConnection(strCnn)
        Dim SQLCmd As New SqlCommand(strQuery, SQLConnection)
        SQLCmd.Connection.Open()
        ' A query with no rows gives Nothing, which converts to 0; a database null cannot convert
        ' to Long and raises a cast error, which the SqlException handler below does not catch.
        executescalarSQL = SQLCmd.ExecuteScalar
      End Using
    Catch ex As SqlException
      ' Only the message is kept; the SqlException's error number and other details are not passed
      ' on, so callers cannot tell SQL errors apart by type.
      Throw New Exception(ex.Message)   'throw the error in the form
    End Try
  End Function

  ''' <summary>
  ''' Returns the number of rows the statement affected; SaveJobTransactionLink treats exactly 1 as
  ''' success, and SaveOnSiteRecord passes the count straight back.
  ''' </summary>
  Public Function nonquerySQL(ByVal strQuery As String) As Integer
    Dim strCnn As String = ConfigurationManager.AppSettings("ConnectionString")
    nonquerySQL = 0
    Try  'execute query
      Using SQLConnection As New SqlConnection(strCnn)
        Dim SQLCmd As New SqlCommand(strQuery, SQLConnection)
        SQLCmd.Connection.Open()
        nonquerySQL = SQLCmd.ExecuteNonQuery
      End Using
    Catch ex As SqlException
      Throw New Exception(ex.Message)   'throw the error in the form
    End Try
  End Function

  ''' <summary>
  ''' Fills a new DataSet with one table named strTable. The adapter opens the closed connection for
  ''' the fill and closes it afterwards, and the Finally block releases both objects even when the
  ''' fill fails. Errors other than SqlException pass through unchanged.
  ''' </summary>
  Public Function returnSQLDataset(ByVal strQuery As String, ByVal strTable As String, Optional ByVal strDBConnection As String = "") As DataSet
    Dim SQLConnection As SqlConnection
    Dim sqlDscmd As SqlDataAdapter
    Dim strCnn As String = ""
    Try
      If String.IsNullOrEmpty(strDBConnection) Then      'check if a connection string was given, if not, then read the value in the initialization file
        strCnn = ConfigurationManager.AppSettings("ConnectionString")
      Else
        strCnn = strDBConnection
      End If
      SQLConnection = New SqlConnection(strCnn)   'open connection to database
      Dim sqlDst As New DataSet
      sqlDscmd = New SqlDataAdapter(strQuery, SQLConnection)  'execute the Query
      sqlDscmd.Fill(sqlDst, strTable)    'feed the answers into a dataset
      returnSQLDataset = sqlDst
    Catch ex As SqlException
      Throw New Exception(ex.Message)   'throw the error in the form
    Finally
      ' Either object can still be Nothing here when the failure happened before it was created.
      If sqlDscmd IsNot Nothing Then sqlDscmd.Dispose()
      If SQLConnection IsNot Nothing Then SQLConnection.Close()
    End Try
  End Function

  Private Function GetTransactionTypeID(ByVal strAction As String) As Long
    Try
      Dim strQuery As String
      ' The match is on the exact description text, so the strings used by
      ' InsertProgramRequiredLookupData, SaveTransactionRecord and GetLastTransaction must agree
      ' letter for letter with the stored descriptions.
      strQuery = "SELECT TransactionTypeID FROM tTransactionTypes WHERE (TransactionTypeDescription = '" & strAction & "')"
      Dim dst As DataSet = returnSQLDataset(strQuery, "tTransactionTypes")

      ' Zero matching rows and several matching rows both give 0. An exception is passed on to the
      ' caller.
      If dst.Tables(0).Rows.Count = 1 Then
        Return CLng(dst.Tables(0).Rows(0).Item("TransactionTypeID"))
      Else
        Return 0
      End If

    Catch ex As Exception
      Throw
    End Try
  End Function

  ''' <summary>
  ''' Adds an active transaction type stamped with the current time. Any error is discarded, so the
  ''' only sign of a failed insert is that a later lookup of the same description still gives 0.
  ''' </summary>
  Private Sub InsertData(ByVal strAction As String)
    Try
      Dim strQuery As String
      strQuery = "INSERT INTO tTransactionTypes (TransactionTypeDescription, TransactionTypeIsActive, TransactionTypeDate) VALUES ('" & strAction & "', 1, CONVERT(DATETIME, '" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "', 102))"
      nonquerySQL(strQuery)
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Seeds every lookup, user and configuration row the program depends on. Each row is inserted
  ''' only when its lookup returns 0, so running it again adds nothing for rows that are found.
  ''' </summary>
  Public Sub InsertProgramRequiredLookupData()

    ' Transaction types come first because SaveTransactionRecord, GetLastTransaction and the job
    ' functions look them up by these exact names.
    If GetTransactionTypeID("Start Shift") = 0 Then InsertData("Start Shift")
    If GetTransactionTypeID("End Shift") = 0 Then InsertData("End Shift")

    If GetTransactionTypeID("Start Break") = 0 Then InsertData("Start Break")
    If GetTransactionTypeID("End Break") = 0 Then InsertData("End Break")

    If GetTransactionTypeID("Start Job") = 0 Then InsertData("Start Job")
    If GetTransactionTypeID("End Job") = 0 Then InsertData("End Job")

    If clsDB.CountryGetID("Australia") = 0 Then clsDB.CountryInsert("Australia")

    If clsDB.AddressTypeGetID("Physical") = 0 Then clsDB.AddressTypeInsert("Physical")
    If clsDB.AddressTypeGetID("Shipping") = 0 Then clsDB.AddressTypeInsert("Shipping")

    If clsTime.AbsentTypeGetID("Annual Leave") = 0 Then clsTime.AbsentTypeInsert("Annual Leave")
    If clsTime.AbsentTypeGetID("Sick Leave") = 0 Then clsTime.AbsentTypeInsert("Sick Leave")
    If clsTime.AbsentTypeGetID("Others") = 0 Then clsTime.AbsentTypeInsert("Others")
    If clsTime.AbsentTypeGetID("Public Holiday") = 0 Then clsTime.AbsentTypeInsert("Public Holiday")

    If clsDB.CompanyTypeGetID("Employer") = 0 Then clsDB.CompanyTypeInsert("Employer")  ' important
    If clsDB.CompanyTypeGetID("Supplier") = 0 Then clsDB.CompanyTypeInsert("Supplier")
    If clsDB.CompanyTypeGetID("Customer") = 0 Then clsDB.CompanyTypeInsert("Customer")
    If clsDB.CompanyTypeGetID("Manufacturer") = 0 Then clsDB.CompanyTypeInsert("Manufacturer")

    If clsDB.StatusGetID("Completed") = 0 Then clsDB.StatusInsert("Completed")
    If clsDB.StatusGetID("Pending") = 0 Then clsDB.StatusInsert("Pending")
    If clsDB.StatusGetID("On Hold") = 0 Then clsDB.StatusInsert("On Hold")

    'basic salute
    If clsDB.SaluteGetID(".") = 0 Then clsDB.SaluteInsert(".")
    If clsDB.SaluteGetID("Mr") = 0 Then clsDB.SaluteInsert("Mr")
    If clsDB.SaluteGetID("Mrs") = 0 Then clsDB.SaluteInsert("Mrs")
    If clsDB.SaluteGetID("Miss") = 0 Then clsDB.SaluteInsert("Miss")
    If clsDB.SaluteGetID("Ms") = 0 Then clsDB.SaluteInsert("Ms")

    'User priviledges
    If clsDB.PrivilegesGetID("Administrator") = 0 Then clsDB.PrivilegesInsert("Administrator")
    If clsDB.PrivilegesGetID("User") = 0 Then clsDB.PrivilegesInsert("User")
    If clsDB.PrivilegesGetID("Viewer") = 0 Then clsDB.PrivilegesInsert("Viewer")

    ' The Admin user takes its privilege ID from the Administrator row, so the privileges block
    ' above must run before this line.
    If clsDB.UsersGetID("Admin", "Admin", -99) = 0 Then clsDB.UsersInsert("Admin", "Admin", True, clsDB.PrivilegesGetID("Administrator")) ' important

    'user department
    If clsDB.DepartmentGetID("Default") = 0 Then clsDB.DepartmentInsert("Default")

    'Configuration
    If clsDB.ConfigurationGetID("AutoReasonSelectDuration") = 0 Then clsDB.ConfigurationInsert("AutoReasonSelectDuration", "30", "Auto Reason Select Duration (secs)")
    If clsDB.ConfigurationGetID("DefaultDeviceDuration") = 0 Then clsDB.ConfigurationInsert("DefaultDeviceDuration", "5", "Default Device Duration (sec)- default device is device 1.")
    If clsDB.ConfigurationGetID("AutoImportIsAllow") = 0 Then clsDB.ConfigurationInsert("AutoImportIsAllow", "False", "Allow Auto Import of employees and jobs from Pronto.")
    If clsDB.ConfigurationGetID("DefaultImportPath") = 0 Then clsDB.ConfigurationInsert("DefaultImportPath", "c:\", "Default csv Import Path.")
    If clsDB.ConfigurationGetID("DefaultExportPath") = 0 Then clsDB.ConfigurationInsert("DefaultExportPath", "c:\", "Default csv Export Path.")
    If clsDB.ConfigurationGetID("AutoBreakStart") = 0 Then clsDB.ConfigurationInsert("AutoBreakStart", "12:00:00", "Auto Break Start Time (24hr format) OR 0 (zero) if not use.")
    If clsDB.ConfigurationGetID("AutoBreakEnd") = 0 Then clsDB.ConfigurationInsert("AutoBreakEnd", "13:00:00", "Auto Break End Time (24hr format) OR 0 (zero) if not use.")
    If clsDB.ConfigurationGetID("DefaultJobDuration") = 0 Then clsDB.ConfigurationInsert("DefaultJobDuration", "15", "Default Job Duration in minutes")
    If clsDB.ConfigurationGetID("DefaultDailyBreak") = 0 Then clsDB.ConfigurationInsert("DefaultDailyBreak", "15", "Default Daily Break in minutes")
    If clsDB.ConfigurationGetID("DayStart") = 0 Then clsDB.ConfigurationInsert("DayStart", "23:59:59", "Day start time (24hr format)")
    If clsDB.ConfigurationGetID("DefaultHoursPerDay") = 0 Then clsDB.ConfigurationInsert("DefaultHoursPerDay", "8", "Default hours per day")
    If clsDB.ConfigurationGetID("StartOfWeekDay") = 0 Then clsDB.ConfigurationInsert("StartOfWeekDay", "Monday", "Default starting day of the week")

    If clsDB.ConfigurationGetID("MYOBDatabase") = 0 Then clsDB.ConfigurationInsert("MYOBDatabase", "", "MYOB MYO file")
    If clsDB.ConfigurationGetID("MYOBExecutable") = 0 Then clsDB.ConfigurationInsert("MYOBExecutable", "", "MYOB executable")
    If clsDB.ConfigurationGetID("MYOBKEY") = 0 Then clsDB.ConfigurationInsert("MYOBKEY", "YOUR_MYOB_KEY", "MYOB Key")
    If clsDB.ConfigurationGetID("MYOBPassword") = 0 Then clsDB.ConfigurationInsert("MYOBPassword", "", "Password to MYOB file")
    If clsDB.ConfigurationGetID("MYOBUser") = 0 Then clsDB.ConfigurationInsert("MYOBUser", "", "MYOB User account")
    If clsDB.ConfigurationGetID("IsMYOBInterface") = 0 Then clsDB.ConfigurationInsert("IsMYOBInterface", "True", "Set if program connect to MYOB")
    If clsDB.ConfigurationGetID("MYOBBaseSalary") = 0 Then clsDB.ConfigurationInsert("MYOBBaseSalary", "Base Salary", "Base Salary")
    If clsDB.ConfigurationGetID("MYOBBaseHourly") = 0 Then clsDB.ConfigurationInsert("MYOBBaseHourly", "Base Hourly", "Base Hourly")
    If clsDB.ConfigurationGetID("MYOBOvertimeOneTime") = 0 Then clsDB.ConfigurationInsert("MYOBOvertimeOneTime", "Overtime (1.5x)", "Overtime (1.5x)")
    If clsDB.ConfigurationGetID("MYOBOvertimeTwoTime") = 0 Then clsDB.ConfigurationInsert("MYOBOvertimeTwoTime", "Overtime (2x)", "Overtime (2x)")
    If clsDB.ConfigurationGetID("MYOBSickLeave") = 0 Then clsDB.ConfigurationInsert("MYOBSickLeave", "Sick Pay", "Sick Pay")
    If clsDB.ConfigurationGetID("MYOBAnnualLeave") = 0 Then clsDB.ConfigurationInsert("MYOBAnnualLeave", "Holiday Pay", "Holiday Pay")

    ' One digital output row is ensured for each device number from 1 to 4, named after its
    ' number.
    If clsDB.DigitalOutputCheck(1) = 0 Then clsDB.DigitalOutputInsert("Device 1", False, 1)
    If clsDB.DigitalOutputCheck(2) = 0 Then clsDB.DigitalOutputInsert("Device 2", False, 2)
    If clsDB.DigitalOutputCheck(3) = 0 Then clsDB.DigitalOutputInsert("Device 3", False, 3)
    If clsDB.DigitalOutputCheck(4) = 0 Then clsDB.DigitalOutputInsert("Device 4", False, 4)

  End Sub

#Region "Formal functions"
  ''' <summary>
  ''' Clears the on-site flag on every record dated from the query's fixed lower bound up to
  ''' midnight at the start of today, so people still marked on site from an earlier day are treated
  ''' as gone. Records made later today keep their flag. BETWEEN is inclusive, so a record stamped
  ''' exactly at midnight today is also cleared. Errors are ignored.
  ''' </summary>
  Public Sub OnSiteCheckAndUpdate()
    Dim strSQL As String
    Try
      strSQL = "UPDATE tContactOnSite SET ContactOnSiteIsOnSite = 0 " & _
      " WHERE (ContactOnSiteDate BETWEEN CONVERT(DATETIME, '2000-01-01 00:00:00', 102) AND CONVERT(DATETIME, '" & Format(Now(), "yyyy-MM-dd") & " 00:00:00', 102)) AND (ContactOnSiteIsOnSite = 1)"

      ' Runs through SQLHelper with mdlStartUp.gConnectionString rather than the app setting that
      ' the wrappers above read.
      SQLHelper.ExecuteNonQuery(mdlStartUp.gConnectionString, CommandType.Text, strSQL)

    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "Message functions"

  ''' <summary>
  ''' Returns one announcement per call and cycles through them. The first query looks for the next
  ''' active, general announcement after the one last shown; when none is left, the second query
  ''' starts again from the lowest ID. Example: with today's announcements 4, 7 and 9 and gMessageID
  ''' = 7, the call returns 9 and stores 9; the next call finds nothing above 9 and returns 4. An
  ''' empty string comes back when there is nothing to show or a query fails.
  ''' </summary>
  Public Function GetDailyMessage(ByVal strPreviousMessage As String) As String
    Dim dst As DataSet
    Dim strQuery As String
    Dim strMessages As String = ""
    Try
      ' An announcement counts for today when it starts by the end of today and ends after today's
      ' midnight. Rows with a ContactID other than 0 are left out, and ordering by ID makes row 0
      ' the next in sequence.
      strQuery = "SELECT AnnouncementID, AnnouncementMessage, AnnouncementStartDate, AnnouncementEndDate, AnnouncementIsActive, AnnouncementIsComplete " & _
      "FROM tAnnouncements WHERE (AnnouncementStartDate <= CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd") & " 23:59:59', 102)) AND " & _
      "(AnnouncementEndDate > CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd") & " 00:00:00', 102)) AND " & _
      "(AnnouncementIsActive = 1) AND (AnnouncementID > " & mdlStartUp.gMessageID & ") AND ((ContactID IS NULL) OR (ContactID = 0)) ORDER BY AnnouncementID"
      dst = returnSQLDataset(strQuery, "tAnnouncements")

      If dst.Tables(0).Rows.Count > 0 Then              'if msg found, return it. Then mark latest. 
        strMessages = CStr(dst.Tables(0).Rows(0).Item("AnnouncementMessage"))
        mdlStartUp.gMessageID = CLng(dst.Tables(0).Rows(0).Item("AnnouncementID"))
        Return strMessages
      Else                                              'no messages, get 1st message
        strQuery = "SELECT AnnouncementID, AnnouncementMessage, AnnouncementStartDate, AnnouncementEndDate, AnnouncementIsActive, AnnouncementIsComplete " & _
        "FROM tAnnouncements WHERE (AnnouncementStartDate <= CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd") & " 23:59:59', 102)) AND " & _
        "(AnnouncementEndDate > CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd") & " 00:00:00', 102)) AND " & _
        "(AnnouncementIsActive = 1) AND ((ContactID IS NULL) OR (ContactID = 0)) ORDER BY AnnouncementID"
        dst = returnSQLDataset(strQuery, "tAnnouncements")

        If dst.Tables(0).Rows.Count > 0 Then
          strMessages = CStr(dst.Tables(0).Rows(0).Item("AnnouncementMessage"))
          mdlStartUp.gMessageID = CLng(dst.Tables(0).Rows(0).Item("AnnouncementID"))
          Return strMessages
        End If
      End If

    Catch ex As Exception

    End Try
    Return strMessages
  End Function

#End Region

#Region "User Functions"

  ''' <summary>
  ''' Looks up an active contact by code, passing the code as a parameter rather than building it
  ''' into the string. Exactly one match returns "LastName, FirstName" and sets
  ''' mdlStartUp.gContactID. No match, several matches, an empty code or any error returns an empty
  ''' string and leaves gContactID as it was.
  ''' </summary>
  Public Function CheckUserCredential(ByVal strCode As String) As String
    Dim dst As DataSet
    Dim strQuery As String
    Dim strContactName As String = ""

    Try

      If Not String.IsNullOrEmpty(strCode) Then
        strQuery = "SELECT ContactID AS ID, ContactFirstName, ContactLastName FROM xContacts WHERE (ContactCode = @ContactCode) AND (ContactIsActive = 1)"
        dst = New DataSet
        Using SQLConnection As New SqlConnection(ConfigurationManager.AppSettings("ConnectionString"))
          Using sqlDscmd As New SqlDataAdapter(strQuery, SQLConnection)
            sqlDscmd.SelectCommand.Parameters.AddWithValue("@ContactCode", strCode)
            sqlDscmd.Fill(dst, "xContacts")
          End Using
        End Using

        If dst.Tables(0).Rows.Count = 1 Then
          strContactName = dst.Tables(0).Rows(0).Item("ContactLastName") & ", " & dst.Tables(0).Rows(0).Item("ContactFirstName")
          mdlStartUp.gContactID = CLng(dst.Tables(0).Rows(0).Item("ID"))
        End If

      End If

    Catch ex As Exception
    End Try

    Return strContactName

  End Function

#End Region

  ''' <summary>
  ''' Returns this contact's shift and break transactions for the current working day, newest first,
  ''' or Nothing on any error, so callers must check for Nothing before reading Tables(0).
  ''' </summary>
  Public Function GetLastTransaction(ByVal lngContactID As Long) As DataSet
    Dim dst As DataSet
    Dim strQuery As String
    Dim strReturn As String = ""

    Dim dt As DateTime
    Dim dtStart As DateTime
    Dim clsDB As New clsApplicationDatabaseFunctions

    Try
      Dim lngStartJobTransID As Long = GetTransactionTypeID("Start Job")
      Dim lngEndJobTransID As Long = GetTransactionTypeID("End Job")


      ' The day boundary is read from configuration and kept in mdlStartUp.gDayStartHour; it is
      ' placed after today's date to build today's boundary time.
      mdlStartUp.gDayStartHour = clsDB.ConfigurationGetDayStart()
      dtStart = CDate(Format(Now, "yyyy-MM-dd " & mdlStartUp.gDayStartHour))
      ' The window runs from one second after a boundary to the next boundary. Example with a
      ' boundary of 06:00:00: at 02:00 the window is yesterday 06:00:01 to today 06:00:00. At
      ' 09:00, today 06:00:01 is not after Now, so both ends move a day forward and the window
      ' becomes today 06:00:01 to tomorrow 06:00:00.
      dt = dtStart.AddDays(-1).AddSeconds(1)
      If dt.AddDays(1) <= Now Then
        dt = dt.AddDays(1)
        dtStart = dtStart.AddDays(1)
      End If

      ' The query window is the day-start period that contains Now. Job start and end rows are excluded, so only
      ' shift and break events remain, newest first, and row 0 is the latest.
      strQuery = "SELECT tTransactions.TransactionID, tTransactionTypes.TransactionTypeDescription, tTransactionTypes.TransactionTypeID, tTransactions.TransactionDate " & _
      "FROM tTransactionTypes INNER JOIN tTransactions ON tTransactionTypes.TransactionTypeID = tTransactions.TransactionTypeID " & _
      "WHERE (tTransactions.ContactID = " & lngContactID & ") AND (tTransactionTypes.TransactionTypeIsActive = 1) AND (tTransactions.TransactionDate BETWEEN CONVERT(DATETIME, '" & Format(dt, "yyyy-MM-dd HH:mm:ss") & "', 102) AND CONVERT(DATETIME, '" & Format(dtStart, "yyyy-MM-dd HH:mm:ss") & "', 102)) AND (tTransactions.TransactionIsActive = 1) " & _
      "AND (tTransactionTypes.TransactionTypeID <> " & lngStartJobTransID & ") AND (tTransactionTypes.TransactionTypeID <> " & lngEndJobTransID & ") ORDER BY tTransactions.TransactionDate DESC"

      ' The filter is on TransactionDate, which SaveTransactionRecord fills with the time the row
      ' was written, not on the event time in TransactionDateTime.
      dst = returnSQLDataset(strQuery, "tTransactions")
      Return dst

    Catch ex As Exception
      Return Nothing
    End Try

  End Function

#Region "Job functions"

  ''' <summary>
  ''' Returns the JobID of the first job whose code matches the parameter under LIKE. Wildcard
  ''' characters in the job number therefore act as patterns, and a plain number must match the
  ''' whole code. No match or any error gives 0.
  ''' </summary>
  Public Function GetJobID(ByVal strJobNumber As String) As Long
    Dim lngJobID As Long = 0

    'get JobTransaction ID
    Try
      Dim strQuery As String
      strQuery = "SELECT tJobs.JobID, tJobs.JobDescription, xCompanies.CompanyName, tJobs.JobCode FROM tJobs LEFT OUTER JOIN xCompanies ON tJobs.CompanyID = xCompanies.CompanyID WHERE " & _
      "(tJobs.JobCode LIKE @JobNumber)"
      Using SQLConnection As New SqlConnection(ConfigurationManager.AppSettings("ConnectionString"))
        Dim SQLCmd As New SqlCommand(strQuery, SQLConnection)
        ' A Nothing job number is sent as an empty string, which LIKE matches only against an
        ' empty code.
        SQLCmd.Parameters.AddWithValue("@JobNumber", If(strJobNumber, ""))
        SQLCmd.Connection.Open()
        ' With no ORDER BY, the server decides which row comes first when several codes match;
        ' ExecuteScalar returns Nothing when there are no rows, which CLng turns into 0.
        lngJobID = CLng(SQLCmd.ExecuteScalar)
      End Using
    Catch ex As Exception

    End Try
    Return lngJobID
  End Function

  ''' <summary>
  ''' Writes an active, checked link between a job and a transaction, stamped with dtDate. Returns
  ''' True when exactly one row was inserted; on an error the Catch falls through and the function
  ''' returns its default, False.
  ''' </summary>
  Public Function SaveJobTransactionLink(ByVal lngJobID As Long, ByVal lngTransactionID As Long, ByVal dtDate As DateTime) As Boolean
    Try
      Dim strQuery As String
      strQuery = "INSERT INTO tlnkJobTransactions (JobID, TransactionID, lnkJobTransactionDate, lnkJobTransactionIsActive, lnkJobTransactionIsCheck) VALUES (" & _
        lngJobID & ", " & lngTransactionID & ", CONVERT(DATETIME, '" & Format(dtDate, "yyyy-MM-dd HH:mm:ss") & "', 102), 1, 1)"

      If nonquerySQL(strQuery) = 1 Then Return True Else Return False
    Catch ex As Exception

    End Try
  End Function

#End Region

#Region "Transaction functions"

  ''' <summary>
  ''' Maps the action to its transaction type by description and inserts a valid, active,
  ''' not-imported transaction, returning the new TransactionID. An action not listed in the Select
  ''' leaves the type as 0. Nothing is caught here, so database errors reach the caller.
  ''' </summary>
  Public Function SaveTransactionRecord(ByVal lngContactID As Long, ByVal dtDateTime As DateTime, ByVal acTye As mdlStartUp.acAction, Optional ByVal lngAbsentTypeID As Long = 0) As Long
    Dim strSQL As String = ""
    Dim lngTransactionTypeID As Long = 0

    Select Case acTye
      Case mdlStartUp.acAction.Start_Shift
        lngTransactionTypeID = GetTransactionTypeID("Start Shift")
      Case mdlStartUp.acAction.End_Shift
        lngTransactionTypeID = GetTransactionTypeID("End Shift")
      Case mdlStartUp.acAction.Start_Break
        lngTransactionTypeID = GetTransactionTypeID("Start Break")
      Case mdlStartUp.acAction.End_Break
        lngTransactionTypeID = GetTransactionTypeID("End Break")
      Case mdlStartUp.acAction.Start_Job
        lngTransactionTypeID = GetTransactionTypeID("Start Job")
      Case mdlStartUp.acAction.End_Job
        lngTransactionTypeID = GetTransactionTypeID("End Job")
    End Select

    'get last insert ID
    If lngAbsentTypeID > 0 Then
      ' TransactionDateTime holds the event time passed in, while TransactionDate records when the
      ' row was written; the absent type column is filled only for a positive lngAbsentTypeID.
      strSQL = "INSERT INTO tTransactions(ContactID, TransactionDateTime, TransactionTypeID, TransactionIsActive, TransactionDate, " & _
    "TransactionComment, TransactionIsImported, AbsentTypeID) VALUES (" & lngContactID & ", CONVERT(DATETIME, '" & Format(dtDateTime, "yyyy-MM-dd HH:mm:ss") & "', 102), " & lngTransactionTypeID & ", " & _
    "1, CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), 'Valid',0, " & lngAbsentTypeID & ");select scope_identity()"
    Else
      strSQL = "INSERT INTO tTransactions(ContactID, TransactionDateTime, TransactionTypeID, TransactionIsActive, TransactionDate, " & _
    "TransactionComment, TransactionIsImported) VALUES (" & lngContactID & ", CONVERT(DATETIME, '" & Format(dtDateTime, "yyyy-MM-dd HH:mm:ss") & "', 102), " & lngTransactionTypeID & ", " & _
    "1, CONVERT(DATETIME, '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 102), 'Valid',0);select scope_identity()"
    End If


    ' The batch ends with select scope_identity(), so the scalar is the identity just generated by
    ' this insert, converted to Long.
    Return executescalarSQL(strSQL)

  End Function

  ''' <summary>
  ''' Arriving always inserts a new on-site row for the contact; leaving closes every open row for
  ''' that contact and stamps when they left. The result is the affected row count, so leaving with
  ''' no open row returns 0. Errors reach the caller.
  ''' </summary>
  Public Function SaveOnSiteRecord(ByVal lngContactID As Long, ByVal blnIsOnSite As Boolean) As Integer
    Dim strSQL As String

    If blnIsOnSite Then
      strSQL = "INSERT INTO tContactOnSite (ContactOnSiteDate, ContactID, ContactOnSiteIsOnSite, ContactOnSiteIsActive) VALUES (CONVERT(DATETIME, '" & _
      Format(Now(), "yyyy-MM-dd HH:mm:ss") & "', 102), " & lngContactID & ", 1, 1)"
    Else
      strSQL = "UPDATE tContactOnSite SET ContactOnSiteIsOnSite = 0, ContactOnSiteLeftSiteDate = CONVERT(DATETIME, '" & _
      Format(Now(), "yyyy-MM-dd HH:mm:ss") & "', 102) WHERE(ContactID = " & lngContactID & " AND ContactOnSiteIsOnSite = 1)"
    End If



    Return nonquerySQL(strSQL)
  End Function

  ''' <summary>
  ''' Returns the JobID of the first active link for the transaction, or 0 when there is none or the
  ''' query fails.
  ''' </summary>
  Public Function JobGetIDByTransactionID(ByVal lngTransactionID As Long) As Long
    Dim lngJobID As Long = 0
    Try
      Dim strQuery As String
      strQuery = "SELECT JobID FROM tlnkJobTransactions WHERE (TransactionID = " & lngTransactionID & ") And (lnkJobTransactionIsActive = 1)"
      Dim dst As DataSet = SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, strQuery, Nothing)

      If dst.Tables(0).Rows.Count > 0 Then
        lngJobID = CLng(dst.Tables(0).Rows(0).Item("JobID"))
      End If

    Catch ex As Exception

    End Try

    Return lngJobID
  End Function

  ''' <summary>
  ''' Decides from the contact's last job event today, counting the calendar day from midnight
  ''' rather than the configured day start. The inner join keeps only job transactions that have a
  ''' link row, and rows are in ascending time, so the last row is the latest.
  ''' </summary>
  Public Function JobCheckStart(ByVal lngContactID As Long) As Long
    'returns 0 if the last job started has closed, else returns the last JobID
    Try
      Dim strQuery As String
      strQuery = "SELECT tTransactions.TransactionDateTime, tTransactions.ContactID, tTransactionTypes.TransactionTypeDescription, tTransactions.TransactionID, tlnkJobTransactions.JobID " & _
      "FROM tTransactions INNER JOIN tTransactionTypes ON tTransactions.TransactionTypeID = tTransactionTypes.TransactionTypeID INNER JOIN tlnkJobTransactions ON tTransactions.TransactionID = tlnkJobTransactions.TransactionID " & _
      "WHERE (tTransactions.ContactID = " & lngContactID & ") " & _
      " AND (tTransactions.TransactionDateTime BETWEEN CONVERT(DATETIME, '" & Format(Now(), "yyyy-MM-dd") & " 00:00:00', 102) AND " & _
      "CONVERT(DATETIME, '" & Format(Now(), "yyyy-MM-dd") & " 23:59:59', 102)) " & _
      "AND (tTransactions.TransactionIsActive = 1) " & _
      " AND (tTransactionTypes.TransactionTypeDescription LIKE '%job%') " & _
      " ORDER BY tTransactions.TransactionDateTime"
      Dim dst As DataSet = SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, strQuery, Nothing)
      Dim y As Integer = dst.Tables(0).Rows.Count - 1

      If dst.Tables(0).Rows.Count > 0 Then
        ' If the latest description is neither Start Job nor End Job, no branch returns and the
        ' function ends with its default of 0, as it also does when no rows are found.
        Select Case dst.Tables(0).Rows(y).Item("TransactionTypeDescription")
          Case "Start Job"
            Return CLng(dst.Tables(0).Rows(y).Item("JobID"))
          Case "End Job"
            Return 0
        End Select
      End If
    Catch ex As Exception
      Return 0
    End Try
  End Function

  ''' <summary>
  ''' True when the contact has at least one active Start Shift with an event time today between
  ''' midnight and 23:59:59. End Shift rows are not consulted, so the answer stays True for the rest
  ''' of the day once a shift has started. A failed query gives False.
  ''' </summary>
  Public Function ShiftStartCheck(ByVal lngContactID As Long) As Boolean
    Dim blnIsShiftStarted As Boolean = False
    Try
      Dim strQuery As String
      Dim lngTransactionID As Long

      strQuery = "SELECT tTransactions.TransactionID " & _
      "FROM tTransactions INNER JOIN tTransactionTypes ON tTransactions.TransactionTypeID = tTransactionTypes.TransactionTypeID WHERE (tTransactions.ContactID = " & lngContactID & ") " & _
      "AND (tTransactionTypes.TransactionTypeDescription = 'Start Shift') AND (tTransactions.TransactionIsActive = 1) AND (tTransactions.TransactionDateTime BETWEEN CONVERT(DATETIME, '" & _
      Format(Now(), "yyyy-MM-dd") & " 00:00:00', 102) AND CONVERT(DATETIME, '" & _
      Format(Now(), "yyyy-MM-dd") & " 23:59:59', 102)) ORDER BY tTransactions.TransactionDateTime"

      Dim dst As DataSet = SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, strQuery, Nothing)

      If dst.Tables(0).Rows.Count > 0 Then 'Shift had started
        lngTransactionID = CLng(dst.Tables(0).Rows(0).Item("TransactionID"))
        blnIsShiftStarted = True
      End If
    Catch ex As Exception
      Return False
    End Try

    Return blnIsShiftStarted

  End Function

  ''' <summary>
  ''' Closes the contact's most recent active Start Job by writing an End Job for it at the current
  ''' time and linking it to the same job. It returns True both after doing so and when no Start Job
  ''' exists, and False only if a step throws.
  ''' </summary>
  Public Function JobEndPreviousJob(ByVal lngContactID As Long) As Boolean
    Dim lngTransactionID As Long
    Dim lngJobID As Long = 0
    JobEndPreviousJob = False

    Try
      Dim strQuery = "SELECT tTransactions.TransactionID " & _
      "FROM tTransactions INNER JOIN tTransactionTypes ON tTransactions.TransactionTypeID = tTransactionTypes.TransactionTypeID WHERE (tTransactions.ContactID = " & lngContactID & ") " & _
      "AND (tTransactionTypes.TransactionTypeDescription = 'Start Job') AND (tTransactions.TransactionIsActive = 1) ORDER BY tTransactions.TransactionDateTime DESC"
      Dim dst As DataSet = SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, strQuery, Nothing)

      If dst.Tables(0).Rows.Count > 0 Then 'Job had started

        ' Rows are descending by time with no date filter, so row 0 is this contact's latest
        ' active Start Job on any day.
        lngTransactionID = CLng(dst.Tables(0).Rows(0).Item("TransactionID"))
        ' The job comes from the link row of that Start Job; if there is none, 0 comes back and
        ' the End Job is linked to JobID 0.
        lngJobID = JobGetIDByTransactionID(lngTransactionID)

        ' Every call that finds a Start Job writes a fresh End Job, whether or not one was already
        ' recorded for it; JobCheckStart reports whether today's last job event is still a Start
        ' Job.
        lngTransactionID = SaveTransactionRecord(lngContactID, Now, mdlStartUp.acAction.End_Job)
        SaveJobTransactionLink(lngJobID, lngTransactionID, Now)

      End If

      Return True
    Catch ex As Exception
      Return False
    End Try

  End Function

#End Region

  Public Sub LoggingError(ByVal strMsg As String)
    Exit Sub

  End Sub

#Region "privileges - user permissions functions"

  ''' <summary>
  ''' Returns the user's privilege description through the join with xPrivileges. An unknown user, a
  ''' user whose PrivilegeID has no matching privilege row, or any error gives an empty string.
  ''' </summary>
  Public Function UserGetPermission(ByVal lngUserID As Long) As String
    Dim strPrivilege As String = ""
    Try
      Dim strQuery As String
      Dim dst As DataSet
      strQuery = "SELECT xUsers.UserID, xUsers.UserName, xUsers.UserPassword, xUsers.UserIsActive, xUsers.PrivilegeID, xUsers.ContactID, xPrivileges.PrivilegeDescription " & _
      "FROM xUsers INNER JOIN xPrivileges ON xUsers.PrivilegeID = xPrivileges.PrivilegeID WHERE (xUsers.UserID = " & lngUserID & ")"
      dst = returnSQLDataset(strQuery, "xUsers")

      If dst.Tables(0).Rows.Count > 0 Then
        strPrivilege = dst.Tables(0).Rows(0).Item("PrivilegeDescription")
      End If
    Catch ex As Exception

    End Try
    Return strPrivilege
  End Function

#End Region

End Module
