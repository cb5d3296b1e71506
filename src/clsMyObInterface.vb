''' <summary>
''' Reads from and writes to a MYOB company file through one ODBC connection held in a field. Each
''' public operation opens that connection first and closes it in a Finally block. Connection
''' settings come from a tConfiguration table, read through returnSQLDataset, when the instance is
''' built in SQL mode, and from application settings otherwise. GetMYOBDataset runs a read query
''' into a DataSet. ImportTimeSheets turns each timesheet row into one or more inserts into
''' Import_Timesheets, each committed separately, and then flags the source row through
''' clsTimeAndattendanceSystem. ODBC failures become text in GetADONETError, which looks up MYOB
''' error and warning descriptions over the same connection.
''' </summary>
Public Class clsMYOBInterface
    ''' <summary>
    ''' Shared by every method: ConnectingToMYOB assigns a fresh connection string and opens it, and
    ''' DisconnectMYOB closes it. Because an OdbcConnection cannot be opened while already open,
    ''' calls on one instance must not overlap.
    ''' </summary>
    Private m_objOdbcConn As New Odbc.OdbcConnection
    ''' <summary>
    ''' Holds the SQL connection string given to the constructor in SQL mode.
    ''' </summary>
    Private strConnection As String
    ''' <summary>
    ''' Selects where ConnectingToMYOB reads its MYOB settings: True means the tConfiguration table,
    ''' False means application settings. It becomes True only when the constructor gets True and a
    ''' non-empty string.
    ''' </summary>
    Private blnUseSQL As Boolean

    ''' <summary>
    ''' Passing True with an empty or missing string throws MyException. Passing False ignores the
    ''' string and leaves the instance in application-settings mode.
    ''' </summary>
    Sub New(ByVal blnIsSQL As Boolean, Optional ByVal strSQLConnection As String = "")
        If blnIsSQL Then
            If String.IsNullOrEmpty(strSQLConnection) Then
                Throw New MyException("Require Connection String")
            Else
                blnUseSQL = blnIsSQL
                strConnection = strSQLConnection
            End If
        End If
    End Sub

#Region " --- MYOB Helper Methods --- "

    '*****************************************************
    '
    ' Name:			Get MYOB Dataset
    ' Description:	This function uses an ODBCCommand to open
    '				the MYOB database and add information to the dataset
    '				
    ' Parameters:	Query, passed by Reference for Error
    '				MUST BE MYOB comaptable (Not SQL Server)
    ' Return:		The filled DataSet, or Nothing on error
    '
    '*****************************************************
    Function GetMYOBDataset(ByVal strQry As String, ByRef strError As String) As DataSet
        ' Receives the connect and disconnect messages. Only a failed connect copies it into
        ' strError, so a successful call leaves the caller's strError untouched.
        Dim strErr As String = ""

        Try
            ' Opens m_objOdbcConn using the configured settings; when it returns False the query
            ' is never run.
            If ConnectingToMYOB(strErr) Then

                'Set up a DataSet.
                Dim MyDataSet As New DataSet()

                ' Open a DataAdapter to retrieve data from the database.

                '  Open a DataAdapter command.
                Dim myCommand As Odbc.OdbcDataAdapter
                Dim Cmd As New Odbc.OdbcCommand(strQry, m_objOdbcConn)


                myCommand = New Odbc.OdbcDataAdapter
                myCommand.SelectCommand = Cmd

                ' Pulls the Data
                Dim MyTable As New DataSet
                ' Results land in a table named "SELECT", so callers read them by that name or as
                ' Tables(0).
                myCommand.Fill(MyDataSet, "SELECT")

                ' The Finally block still runs after this Return and closes the connection. The
                ' filled DataSet holds its own copy of the rows, so it stays usable.
                Return MyDataSet
            Else
                strError = strErr
                Return Nothing
            End If

        Catch ex As DataException
            strError = ex.Message
            Return Nothing
        Catch ex As Exception
            strError = ex.Message
            Return Nothing
        Finally
            ' Disconnect from MYOB
            DisconnectMYOB(strErr)
        End Try

    End Function
#End Region

#Region " --- Customer --- "
    '  Checking the Customer Card is Available
    Private Function CheckCustomerCard(ByVal strCustomerName As String) As String

    End Function

#End Region

#Region " --- Creating Invoices --- "

    Function ImportInvoices(ByVal dsInformation As DataSet, ByRef strError As String) As Boolean

    End Function
    Sub CreateInvoices(ByVal dt As DateTime)
   
    End Sub
    Private Sub CreateInvoice(ByVal OrderID As Integer, ByVal Customer As String)

       
    End Sub

    Function CreateMYOBInvoice(ByVal CnnStr As String, ByVal dtDate As String, ByVal Customer As String, _
                ByVal ds As DataSet, ByVal dsPayment As DataSet, ByVal InvoiceNumber As String, ByVal Comment As String, ByVal Memo As String, _
                ByVal dblPriceExTax As Double, ByVal dblPriceIncTax As Double, ByRef strError As String) As Boolean

       
    End Function
#End Region

    ''' <summary>
    ''' Returns ConfigurationValue from the first matching row, ordered by key, or "" when nothing
    ''' matches. The key is matched with LIKE, so % or _ in the argument act as wildcards.
    ''' </summary>
    Private Function ConfigurationGetMYOB(ByVal strPayrollCategory As String) As String
        ' Get Configuration
        Dim strConfigValue As String = ""
        Dim ds As DataSet
        Dim strSQL As String

        strSQL = "SELECT ConfigurationKey, ConfigurationValue " & _
                "FROM tConfiguration WHERE (ConfigurationKey LIKE '" & strPayrollCategory & "') ORDER BY ConfigurationKey"
        ds = returnSQLDataset(strSQL, "tConfiguration", "")

        ' Got the information for the Database
        If ds.Tables(0).Rows.Count > 0 Then
            strConfigValue = CType(ds.Tables(0).Rows(0).Item("ConfigurationValue"), String)
        End If

        Return strConfigValue
    End Function

#Region " --- Timesheet Details --- "

    Private Enum TimeSheet_
        EmpCoLastName = 0
        EmpFirstName = 1
        PayrollCategory = 2
        Job = 3
        CustCoLastName = 4
        Note = 5
        TimesheetDate = 6
        Units = 7
    End Enum
    ''' <summary>
    ''' Expects rows with EmpCoLastName, EmpFirstName, PayrollCategory, ID, TimesheetDate, Normal,
    ''' OneHalf, Two, Sick and Annual. It returns True only when no row raised an OdbcException. A
    ''' failing row does not stop the loop, so strError ends up holding the message from the last
    ''' failing row.
    ''' </summary>
    Function ImportTimeSheets(ByVal dsInformation As DataSet, ByRef strError As String) As Boolean
        Dim objTandA As New clsTimeAndattendanceSystem
        Dim cmd As Odbc.OdbcCommand
        Dim trans As Odbc.OdbcTransaction
        Dim strErr As String = ""
        Dim strCommand, strLastName, strFirstName, strPayroll, strNote As String
        Dim blnLeave As Boolean = False
        Dim dblTime As Double
        Dim dteTime As DateTime
        Dim intCount As Integer
        Dim blnResult As Boolean = True

        strNote = ""

        Try
            ' Connect to MYOB
            ConnectingToMYOB(strError)

            ' Setup the MYOB Items ready to write
            cmd = m_objOdbcConn.CreateCommand()

            For intCount = 0 To dsInformation.Tables(0).Rows.Count - 1
                Try
                    blnLeave = False

                    ' Doubling apostrophes keeps a name inside its quoted SQL literal, so O'Brien
                    ' is written as O''Brien.
                    strLastName = Replace(CType(dsInformation.Tables(0).Rows(intCount).Item("EmpCoLastName"), String), "'", "''")
                    strFirstName = Replace(CType(dsInformation.Tables(0).Rows(intCount).Item("EmpFirstName"), String), "'", "''")
                    ' A non-null category marks a leave row. The three named categories are
                    ' swapped for the MYOB category stored under their configuration key and
                    ' flagged as leave. Any other text passes through unchanged with blnLeave
                    ' False, so that row's extra-hour columns are exported as well.
                    If Not (dsInformation.Tables(0).Rows(intCount).Item("PayrollCategory") Is DBNull.Value) Then
                        strPayroll = CType(dsInformation.Tables(0).Rows(intCount).Item("PayrollCategory"), String)
                        Select Case strPayroll
                            Case "Annual Leave"
                                strPayroll = ConfigurationGetMYOB("MYOBAnnualLeave")
                                blnLeave = True
                            Case "Sick Leave"
                                strPayroll = ConfigurationGetMYOB("MYOBSickLeave")
                                blnLeave = True
                            Case "Others"
                                strPayroll = ConfigurationGetMYOB("MYOBOthers")
                                blnLeave = True
                        End Select
                    Else
                        strPayroll = ConfigurationGetMYOB("MYOBBaseSalary")

                        ' Write as Imported
                        objTandA.TimeSheetMYOBStatus(CType(dsInformation.Tables(0).Rows(intCount).Item("ID"), Long))

                        ' A row with a null category skips every insert. It has already been
                        ' flagged through TimeSheetMYOBStatus, so nothing from it reaches
                        ' Import_Timesheets.
                        GoTo SkipSickBank
                    End If
                    dteTime = CType(dsInformation.Tables(0).Rows(intCount).Item("TimesheetDate"), Date)
                    ' Each insert divides these values by 60, so a Normal of 450 is written as 7.5
                    ' units.
                    dblTime = CType(dsInformation.Tables(0).Rows(intCount).Item("Normal"), Double)

                    ' The date is written day first with slashes, and Notes is always '' because
                    ' strNote is never changed.
                    strCommand = "INSERT INTO Import_Timesheets (EmpCoLastName, EmpFirstName, PayrollCategory, Notes, TimesheetDate, Units) VALUES ('" & strLastName & "', '" & strFirstName & "', '" & Replace(strPayroll, "'", "''") & "', '" & Replace(strNote, "'", "''") & "', '" & Format(dteTime, "dd/MM/yyyy") & "',  " & dblTime / 60 & " )"

                    ' Each insert has its own transaction, committed at once. If a later insert
                    ' for the same row fails, the earlier ones stay committed and the row is not
                    ' flagged, because flagging happens only after all its inserts.
                    trans = m_objOdbcConn.BeginTransaction()
                    cmd.Transaction = trans
                    cmd.CommandText = strCommand
                    cmd.ExecuteNonQuery()
                    trans.Commit()

                    ' Leave rows are flagged through LeaveMYOBStatus, and their OneHalf, Two, Sick
                    ' and Annual columns are not exported.
                    If blnLeave = True Then
                        ' Set as Leave has been imported
                        objTandA.LeaveMYOBStatus(CType(dsInformation.Tables(0).Rows(intCount).Item("ID"), Long))
                    Else
                        ' Each positive extra column adds one more insert, using the category
                        ' stored under its own configuration key. For example, Normal 480 with
                        ' OneHalf 60 yields rows of 8 and 1 units, and zero columns add nothing.
                        If dsInformation.Tables(0).Rows(intCount).Item("OneHalf") > 0 Then
                            dblTime = CType(dsInformation.Tables(0).Rows(intCount).Item("OneHalf"), Double)

                            ' Get Configuration
                            strPayroll = ConfigurationGetMYOB("MYOBOvertimeOneTime")

                            strCommand = "INSERT INTO Import_Timesheets (EmpCoLastName, EmpFirstName, PayrollCategory, Notes, TimesheetDate, Units) VALUES ('" & strLastName & "', '" & strFirstName & "', '" & Replace(strPayroll, "'", "''") & "', '" & Replace(strNote, "'", "''") & "', '" & Format(dteTime, "dd/MM/yyyy") & "',  " & dblTime / 60 & " )"

                            trans = m_objOdbcConn.BeginTransaction()
                            cmd.Transaction = trans
                            cmd.CommandText = strCommand
                            cmd.ExecuteNonQuery()
                            trans.Commit()
                        End If
                        If dsInformation.Tables(0).Rows(intCount).Item("Two") > 0 Then
                            dblTime = CType(dsInformation.Tables(0).Rows(intCount).Item("Two"), Double)

                            ' Get Configuration
                            strPayroll = ConfigurationGetMYOB("MYOBOvertimeTwoTime")

                            strCommand = "INSERT INTO Import_Timesheets (EmpCoLastName, EmpFirstName, PayrollCategory, Notes, TimesheetDate, Units) VALUES ('" & strLastName & "', '" & strFirstName & "', '" & Replace(strPayroll, "'", "''") & "', '" & Replace(strNote, "'", "''") & "', '" & Format(dteTime, "dd/MM/yyyy") & "',  " & dblTime / 60 & " )"

                            trans = m_objOdbcConn.BeginTransaction()
                            cmd.Transaction = trans
                            cmd.CommandText = strCommand
                            cmd.ExecuteNonQuery()
                            trans.Commit()
                        End If

                        ' Sick and Annual hours on an ordinary row use the same configuration keys
                        ' as whole leave rows.
                        If dsInformation.Tables(0).Rows(intCount).Item("Sick") > 0 Then
                            dblTime = CType(dsInformation.Tables(0).Rows(intCount).Item("Sick"), Double)

                            ' Get Configuration
                            strPayroll = ConfigurationGetMYOB("MYOBSickLeave")

                            strCommand = "INSERT INTO Import_Timesheets (EmpCoLastName, EmpFirstName, PayrollCategory, Notes, TimesheetDate, Units) VALUES ('" & strLastName & "', '" & strFirstName & "', '" & Replace(strPayroll, "'", "''") & "', '" & Replace(strNote, "'", "''") & "', '" & Format(dteTime, "dd/MM/yyyy") & "',  " & dblTime / 60 & " )"

                            trans = m_objOdbcConn.BeginTransaction()
                            cmd.Transaction = trans
                            cmd.CommandText = strCommand
                            cmd.ExecuteNonQuery()
                            trans.Commit()
                        End If

                        If dsInformation.Tables(0).Rows(intCount).Item("Annual") > 0 Then
                            dblTime = CType(dsInformation.Tables(0).Rows(intCount).Item("Annual"), Double)

                            ' Get Configuration
                            strPayroll = ConfigurationGetMYOB("MYOBAnnualLeave")

                            strCommand = "INSERT INTO Import_Timesheets (EmpCoLastName, EmpFirstName, PayrollCategory, Notes, TimesheetDate, Units) VALUES ('" & strLastName & "', '" & strFirstName & "', '" & Replace(strPayroll, "'", "''") & "', '" & Replace(strNote, "'", "''") & "', '" & Format(dteTime, "dd/MM/yyyy") & "',  " & dblTime / 60 & " )"

                            trans = m_objOdbcConn.BeginTransaction()
                            cmd.Transaction = trans
                            cmd.CommandText = strCommand
                            cmd.ExecuteNonQuery()
                            trans.Commit()
                        End If

                        ' Write as Imported
                        objTandA.TimeSheetMYOBStatus(CType(dsInformation.Tables(0).Rows(intCount).Item("ID"), Long))
                    End If

' Reached both by the GoTo for null categories and by normal fall-through; either way the next row
' follows.
SkipSickBank:

                Catch exOdbc As Odbc.OdbcException
                    ' Rollback the Transaction
                    If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
                    ' Only ODBC failures are absorbed per row. Any other exception, such as a
                    ' failed cast of a null column, goes to the outer handlers and ends the whole
                    ' loop.
                    strError = exOdbc.Message
                    blnResult = False
                End Try


            Next

            ' True only if no row hit the handler above; rows that failed remain unflagged.
            Return blnResult

        Catch exOdbc As Odbc.OdbcException
            ' Rollback the Transaction
            trans.Rollback()

            ' Get the Error Description and Return it
            strError = GetADONETError(exOdbc)
            ' An ODBC failure outside the row loop is thrown as MyException with the translated
            ' text, whereas any other exception returns False.
            Throw New MyException(strError)
        Catch ex As Exception
            strError = ex.Message
            Return False
        Finally
            ' Disconnect from MYOB
            DisconnectMYOB(strErr)
        End Try
    End Function

#End Region

#Region " --- ODBC Communications --- "
    '******************
    ' ConnectToDB
    '
    ' Parameters:	strError receives the error description, if any.
    '
    ' Return Value:	The boolean result of the connection attempt. 
    '				True if successful, false otherwise
    '******************
    Private Function ConnectingToMYOB(ByRef strError As String) As Boolean
        Dim strConn As String = ""
        Dim strMYOBDatabase As String = ""
        Dim strMYOBExecutable As String = ""
        Dim strMYOBKEY As String = ""
        Dim strMYOBUserName As String = ""
        Dim strMYOBPassword As String = ""
        Dim strConf As String = ""

        Dim dsConfig As DataSet
        Dim intRow As Integer

        ' Loads every key starting with MYOB and keeps five by exact name. Missing keys stay "",
        ' and unknown keys are ignored.
        If blnUseSQL Then
            ' Get the Information on MYOB
            strConf = "SELECT ConfigurationKey, ConfigurationValue FROM tConfiguration " & _
                    "WHERE (ConfigurationKey LIKE 'MYOB%') ORDER BY ConfigurationKey"
            dsConfig = returnSQLDataset(strConf, "Configurations", "")

            ' Get the Information
            For intRow = 0 To dsConfig.Tables(0).Rows.Count - 1
                Select Case dsConfig.Tables(0).Rows(intRow).Item("ConfigurationKey")
                    Case "MYOBDatabase"
                        strMYOBDatabase = CType(dsConfig.Tables(0).Rows(intRow).Item("ConfigurationValue"), String)
                    Case "MYOBExecutable"
                        strMYOBExecutable = CType(dsConfig.Tables(0).Rows(intRow).Item("ConfigurationValue"), String)
                    Case "MYOBKEY"
                        strMYOBKEY = CType(dsConfig.Tables(0).Rows(intRow).Item("ConfigurationValue"), String)
                    Case "MYOBUser"
                        strMYOBUserName = CType(dsConfig.Tables(0).Rows(intRow).Item("ConfigurationValue"), String)
                    Case "MYOBPassword"
                        strMYOBPassword = CType(dsConfig.Tables(0).Rows(intRow).Item("ConfigurationValue"), String)
                End Select
            Next

        Else
            ' Get the Connection String
            strMYOBExecutable = System.Configuration.ConfigurationManager.AppSettings("MYOBExecutable")
            strMYOBDatabase = System.Configuration.ConfigurationManager.AppSettings("MYOBDatabase")
            strMYOBKEY = System.Configuration.ConfigurationManager.AppSettings("MYOBKEY")
            ' The user name setting here is MYOBUserID, while the table branch reads MYOBUser.
            strMYOBUserName = System.Configuration.ConfigurationManager.AppSettings("MYOBUserID")
            strMYOBPassword = System.Configuration.ConfigurationManager.AppSettings("MYOBPassword")

        End If

        ' A configured executable path opens the file with READ_WRITE and HOST_EXE_PATH. Without
        ' one the driver gets ACCESS_TYPE=READ, which is not enough for ImportTimeSheets to
        ' insert.
        If Not String.IsNullOrEmpty(strMYOBExecutable) Then
            strConn = "Driver={MYOAU1001};Database=" & strMYOBDatabase & _
                    ";TYPE=MYOB;UID=" & strMYOBUserName & ";PWD=" & strMYOBPassword & ";KEY=" & strMYOBKEY & _
                    ";ACCESS_TYPE=READ_WRITE;HOST_EXE_PATH=" & strMYOBExecutable & _
                    ";DRIVER_COMPLETION=DRIVER_PROMPT;SQL_LOGIN_TIMEOUT=30;SUPPRESS_WARNINGS=false" & _
                    "; NETWORK_PROTOCOL=TCPIP;"

        Else
            strConn = "Driver={MYOAU1001};Database=" & strMYOBDatabase & _
                    ";TYPE=MYOB;UID=" & strMYOBUserName & ";PWD=" & strMYOBPassword & ";KEY=" & strMYOBKEY & _
                    ";ACCESS_TYPE=READ;DRIVER_COMPLETION=DRIVER_PROMPT;SQL_LOGIN_TIMEOUT=30" & _
                    "; NETWORK_PROTOCOL=TCPIP;"

        End If

        Try

            m_objOdbcConn.ConnectionString = strConn
            m_objOdbcConn.Open()

            ' Success also writes text into strError, so callers must rely on the return value,
            ' not on an empty message.
            strError = "No Error with Connect"
            Return True
        Catch exOdbc As Odbc.OdbcException
            ' Error with Connect
            strError = GetADONETError(exOdbc)
            Return False
        Catch ex As Exception
            strError = ex.Message
            Return False
        End Try
    End Function
    '******************
    ' DisconnectDB
    '
    ' Parameters:	We don’t need any parameters for this procedure, so we close
    '				the connection to the current database.
    '
    ' Return Value:	The boolean result of the disconnect attempt.
    '				True if successful, false otherwise
    '******************
    Private Function DisconnectMYOB(ByRef strError As String) As Boolean

        Try

            ' Closing an already closed ADO.NET connection does nothing, so the Finally blocks can
            ' call this after a failed connect.
            m_objOdbcConn.Close()
            strError = "No Error with Disconnect"
            Return True

        Catch ex As Odbc.OdbcException
            ' Error with Connect
            strError = GetADONETError(ex)
            Return False
        Catch ex As Exception
            strError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Turns an OdbcException into one line of text. It returns "" when the exception carries no
    ''' errors. Otherwise it takes the native number from the first error whose message ends with
    ''' "Transaction rollback", or uses 0 when none does.
    ''' </summary>
    Private Function GetADONETError(ByVal ex As System.Data.Odbc.OdbcException) As String
        Dim strErrList As String = ""
        Dim Msg As Odbc.OdbcError

        ' We must see if there are any errors
        If ex.Errors.Count = 0 Then
            Return strErrList
        End If
        Dim strAmpKey As String
        Dim rec3 As Odbc.OdbcDataAdapter
        Dim objds As DataSet
        Dim myRowsError As DataRow
        Dim lngNativeError As Long = 0

        ' Without a match, strErrList ends as the last message scanned, but the Else branch below
        ' replaces it with the first.
        For Each Msg In ex.Errors
            strErrList = Msg.Message
            If strErrList.EndsWith("Transaction rollback") Then
                ' Get the Native Number
                lngNativeError = Msg.NativeError
                Exit For
            End If
        Next

        ' Searching for the Code, only interested in a the last 4 numbers
        If lngNativeError >= 10000 And lngNativeError < 20000 Then
            ' MYOB is a Error
            strErrList = "Error: " & lngNativeError.ToString & " "
            ' Errors are numbered from 10000, so native 10123 becomes "Error: 10123 " and looks up
            ' ImportErrorID 123.
            lngNativeError -= 10000
            strAmpKey = "Select Description from ImportErrors where ImportErrorID = " & lngNativeError.ToString

        ElseIf lngNativeError >= 1 And lngNativeError < 10000 Then
            ' MYOB is a warning
            strAmpKey = "Select Description from ImportWarnings where ImportWarningID = " & lngNativeError.ToString
            ' A native number of 456 produces "Warning: 456 " and looks up ImportWarningID 456
            ' unchanged.
            strErrList = "Warning: " & lngNativeError.ToString & " "

        ElseIf lngNativeError >= 20000 Then
            ' Internal ODBC error
            strAmpKey = "Select Description from InternalODBCErrors where NativeErrorNumber = " & lngNativeError.ToString
            ' Values of 20000 and above keep only the number as prefix and are looked up by the
            ' full native number.
            strErrList = lngNativeError.ToString & " "

        Else
            ' Not a MYOB Error
            For Each Msg In ex.Errors
                strErrList = Msg.Message
                Exit For
            Next
            ' A native number of 0, meaning no rollback message was found, returns the first
            ' error's message with no lookup.
            Return strErrList
        End If

        ' The description lookup runs over m_objOdbcConn, so it depends on the MYOB connection
        ' still being open.
        rec3 = New Odbc.OdbcDataAdapter(strAmpKey, m_objOdbcConn)
        objds = New DataSet
        ' Every lookup fills a table named "ImportWarnings", whichever source table was queried.
        rec3.Fill(objds, "ImportWarnings")
        For Each myRowsError In objds.Tables("ImportWarnings").Rows
            ' Each matching description is appended to the prefix; with no match the result is
            ' just the prefix, such as "Error: 10123 ".
            strErrList &= myRowsError("Description")
        Next
        Return strErrList
    End Function
#End Region

End Class

''' <summary>
''' Thrown by the constructor and by ImportTimeSheets; it carries only the message text.
''' </summary>
Class MyException : Inherits Exception
    Sub New(ByVal strException As String)
        MyBase.New(strException)
    End Sub

End Class
