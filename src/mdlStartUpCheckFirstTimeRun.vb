''' <summary>
''' Runs a startup check driven by the first-run flag. When the flag is "1", it offers manual
''' connection setup or automatic creation of a local database from script files; otherwise it
''' reports a lost connection and offers to reconfigure. Database creation runs a create-database
''' script against master, then a create-tables script against the new database. The Single
''' functions split scripts on GO lines through ExecuteSqlBatches, while the Enterprise functions
''' send each script as one command. All script text comes from GetFileContents, and the module
''' fields frm, intResult and strText are reused by each dialog step in turn.
''' </summary>
Module mdlStartUpCheckFirstTimeRun
    Private frm As Form
    Private intResult As System.Windows.Forms.DialogResult
    Private tempArr As String() = Nothing
    Private strText As String = ""

    ''' <summary>
    ''' When blnViewOnly is True, no abort path kills the process and the sub just returns to its
    ''' caller. With False, declining or cancelling a dialog shows a warning and ends the program.
    ''' Nothing happens at all when gStrFirstTimeRun is Nothing.
    ''' </summary>
    Public Sub CheckFirstTimeRun(ByVal blnViewOnly As Boolean)
        Try
            If Not gStrFirstTimeRun Is Nothing Then
                ' Only the exact string "1" selects the first-run path; any other non-null value,
                ' such as "0", goes to the lost-connection path below.
                If gStrFirstTimeRun.Equals("1") Then
                    strText = "Server / Database Not Found !!!" + ControlChars.NewLine + ControlChars.NewLine + _
                        "Please select one of the following options: "
                    frm = New frmDatabaseConnectionLost(strText, True)
                    intResult = frm.ShowDialog()
                    ' Yes on the lost-connection form leads to manual connection setup, OK leads
                    ' to automatic database creation, and any other result is treated as an abort.
                    If intResult = Windows.Forms.DialogResult.Yes Then
                        frm = New frmDatabaseConnection(gStrSoftwareVersion)
                        intResult = frm.ShowDialog()
                        If intResult = Windows.Forms.DialogResult.No Then
                            If Not blnViewOnly = True Then
                                System.Windows.Forms.MessageBox.Show("User aborted operation! Exiting Program!", "Connecting To Database", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                                ' Kill ends the process immediately, without normal application
                                ' shutdown and without reaching the Catch block below.
                                Process.GetCurrentProcess().Kill()
                            End If
                        ElseIf intResult = Windows.Forms.DialogResult.Yes Then
                            'SHOW RESTART APPLICATION SCREEN
                            MessageBox.Show("Connection string saved. You must restart program to activate new setting", "Save Connection String", Windows.Forms.MessageBoxButtons.OK, _
                                            Windows.Forms.MessageBoxIcon.Information)
                            ' Application.Run starts a message loop on the restart form and
                            ' returns only after that form closes; Exit Sub then skips the rest of
                            ' the check.
                            Application.Run(New frmRestartScreen)
                            Exit Sub

                        End If
                    ElseIf intResult = Windows.Forms.DialogResult.OK Then
                        Dim ErrorMessage As String = ""
                        Dim ConnectionString As String = ""
                        ' Only the single version is handled here; for any other version, choosing
                        ' OK does nothing and the sub falls through to its end.
                        If gStrSoftwareVersion.ToLower.Equals("single") Then
                            If CreateDatabaseForSingle(ErrorMessage) = True Then
                                ' Tables are created only after the database script succeeds, and
                                ' ConnectionString is filled only when table creation also
                                ' succeeds.
                                If CreateTablesForSingle(ErrorMessage, ConnectionString) = True Then
                                    'SHOW RESTART APPLICATION SCREEN
                                    gConnectionString = ConnectionString
                                    Call clsAppConfigSettings.WriteSetting("ConnectionString", gConnectionString)
                                    ' Clearing the flag both in memory and in settings makes the
                                    ' next startup take the lost-connection path instead of this
                                    ' one.
                                    gStrFirstTimeRun = "0"
                                    Call clsAppConfigSettings.WriteSetting("FirstRun", "0")
                                    MsgBox("Database and Tables Created. You need to exit and restart application to apply new settings !", MsgBoxStyle.Information, "Create New Database")
                                    Application.Run(New frmRestartScreen)
                                Else
                                    ' On either failure the flag stays "1" and nothing is saved,
                                    ' so the next start offers creation again.
                                    MsgBox("Failed to create Tables !" + ControlChars.NewLine + ErrorMessage, MsgBoxStyle.Exclamation, "Create New Database")
                                End If
                            Else
                                MsgBox("Failed to create Database !" + ControlChars.NewLine + ErrorMessage, MsgBoxStyle.Exclamation, "Create New Database")
                            End If
                        End If

                    Else
                        If Not blnViewOnly = True Then
                            System.Windows.Forms.MessageBox.Show("User aborted operation! Exiting Program!", "Connecting To Database", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            Process.GetCurrentProcess().Kill()
                        End If
                    End If

                Else
                    If Not blnViewOnly = True Then
                        ' Outside view-only mode the prompt explains the connection failure; in
                        ' view-only mode it just asks about reconfiguring.
                        strText = "System can not connect to Database Server. Please check your connection. Check your cables. Make sure you are connected to the network. Do you want to re-configure Database Settings now?"
                    Else
                        strText = "Do you want to re-configure Database Settings now?"
                    End If
                    frm = New frmDatabaseConnectionLost(strText, False)
                    intResult = frm.ShowDialog()

                    If intResult = Windows.Forms.DialogResult.Yes Then
                        frm = New frmDatabaseConnection(gStrSoftwareVersion)
                        intResult = frm.ShowDialog()
                        If intResult = Windows.Forms.DialogResult.Yes Then
                            'SHOW RESTART APPLICATION SCREEN
                            MessageBox.Show("Database Settings has been changed. You must restart program to apply", "Database Settings", Windows.Forms.MessageBoxButtons.OK, _
                                            Windows.Forms.MessageBoxIcon.Information)
                            Dim frmRestart As New frmRestartScreen
                            ' Unlike the first-run path, the restart screen here is shown modally
                            ' with ShowDialog rather than through Application.Run.
                            frmRestart.ShowDialog()
                            Exit Sub
                        Else
                            If Not blnViewOnly = True Then
                                System.Windows.Forms.MessageBox.Show("User aborted operation! Exiting Program!", "Connecting To Database", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                                Process.GetCurrentProcess().Kill()
                            End If
                        End If
                    Else
                        If Not blnViewOnly = True Then
                            System.Windows.Forms.MessageBox.Show("User aborted operation! Exiting Program!", "Connecting To Database", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                            Process.GetCurrentProcess().Kill()
                        End If
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception from the dialogs, file reading or database work is reported here, and
            ' the sub then returns normally instead of ending the program.
            MessageBox.Show("First Time Run Check: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the script file is non-empty and every batch runs. An empty or
    ''' unreadable file gives False with ErrorMessage left as passed in, while a connection or SQL
    ''' error stores the exception message there.
    ''' </summary>
    Public Function CreateDatabaseForSingle(ByRef ErrorMessage As String) As Boolean
        CreateDatabaseForSingle = True
        ' Connects to master on a fixed named instance of the local machine, with login and
        ' password read from settings, because the target database does not exist yet.
        Dim ConnectionString As String = "Data Source=" + Environment.MachineName + "\CYROFEN;Initial Catalog=master;Persist Security Info=True;User ID=" + clsAppConfigSettings.ReadSetting("SingleDBLogin") + ";Password=" + clsAppConfigSettings.ReadSetting("SingleDBPassword")
        Dim SqlContents As String = ""
        Try
            SqlContents = GetFileContents(gStrCreateDBFilePath)
            If SqlContents.Length > 0 Then
                'check for GO statement
                ' The script's preset file paths are swapped for the configured ones by exact,
                ' case-sensitive match.
                SqlContents = SqlContents.Replace(gStrPresetDBFilePath, gStrDBFilePath)
                SqlContents = SqlContents.Replace(gStrPresetDBLogPath, gStrDBLogPath)
                ' Batches run in order on one open connection, so a later batch can rely on
                ' objects or a USE set by an earlier one.
                ExecuteSqlBatches(ConnectionString, SqlContents)
            Else
                CreateDatabaseForSingle = False
                Exit Function
            End If
        Catch ex As Exception
            CreateDatabaseForSingle = False
            ErrorMessage = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Works like the single version but targets the given server and credentials, and sends the
    ''' whole script as one command after every occurrence of the text "GO" is replaced by a line
    ''' break.
    ''' </summary>
    Public Function CreateDatabaseForEnterprise(ByRef ErrorMessage As String, ByVal strServer As String, ByVal strDBName As String, ByVal strUser As String, ByVal strPass As String) As Boolean
        CreateDatabaseForEnterprise = True
        Dim ConnectionString As String = "Data Source=" + strServer + ";Initial Catalog=master;Persist Security Info=True;User ID=" + strUser + ";Password=" + strPass
        Dim SqlContents As String = ""
        Try
            SqlContents = GetFileContents(gStrCreateDBFilePath)
            If SqlContents.Length > 0 Then
                'check for GO statement
                SqlContents = SqlContents.Replace("GO", ControlChars.NewLine)
                SqlContents = SqlContents.Replace(gStrPresetDBFilePath, gStrDBFilePath)
                SqlContents = SqlContents.Replace(gStrPresetDBLogPath, gStrDBLogPath)
                SQLHelper.ExecuteNonQuery(ConnectionString, CommandType.Text, SqlContents)
            Else
                CreateDatabaseForEnterprise = False
                Exit Function
            End If
        Catch ex As Exception
            CreateDatabaseForEnterprise = False
            ErrorMessage = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Runs the table script against gStrDatabaseName on the local instance. Only on success does
    ''' it hand back the connection string that the caller saves as gConnectionString; on failure,
    ''' ConnectionString keeps its incoming value.
    ''' </summary>
    Public Function CreateTablesForSingle(ByRef ErrorMessage As String, ByRef ConnectionString As String) As Boolean
        CreateTablesForSingle = True
        Dim strConnectionString As String = "Data Source=" + Environment.MachineName + "\CYROFEN;Initial Catalog=" + gStrDatabaseName + ";Persist Security Info=True;User ID=" + clsAppConfigSettings.ReadSetting("SingleDBLogin") + ";Password=" + clsAppConfigSettings.ReadSetting("SingleDBPassword")
        Dim SqlContents As String = ""
        Try
            SqlContents = GetFileContents(gStrCreateTableFilePath)
            If SqlContents.Length > 0 Then
                'check for GO statement
                ExecuteSqlBatches(strConnectionString, SqlContents)
                ConnectionString = strConnectionString
            Else
                CreateTablesForSingle = False
                Exit Function
            End If
        Catch ex As Exception
            CreateTablesForSingle = False
            ErrorMessage = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of CreateTablesForSingle for a given server, database name and credentials,
    ''' executed as a single ExecuteNonQuery rather than as separate batches.
    ''' </summary>
    Public Function CreateTablesForEnterprise(ByRef ErrorMessage As String, ByRef ConnectionString As String, ByVal strServer As String, ByVal strDBName As String, ByVal strUser As String, ByVal strPass As String) As Boolean
        CreateTablesForEnterprise = True
        Dim strConnectionString As String = "Data Source=" + strServer + ";Initial Catalog=" + strDBName + ";Persist Security Info=True;User ID=" + strUser + ";Password=" + strPass
        Dim SqlContents As String = ""
        Try
            SqlContents = GetFileContents(gStrCreateTableFilePath)
            If SqlContents.Length > 0 Then
                'check for GO statement
                SqlContents = SqlContents.Replace("GO", ControlChars.NewLine)
                SQLHelper.ExecuteNonQuery(strConnectionString, CommandType.Text, SqlContents)
                ConnectionString = strConnectionString
            Else
                CreateTablesForEnterprise = False
                Exit Function
            End If
        Catch ex As Exception
            CreateTablesForEnterprise = False
            ErrorMessage = ex.Message
        End Try
    End Function


    ''' <summary>
    ''' Returns the whole file as text. If the file cannot be opened or read, it shows a message box
    ''' and returns an empty string, which the creation functions treat as failure.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String) As String
        Dim strContents As String = ""
        Try
            Dim objReader As System.IO.StreamReader
            objReader = New System.IO.StreamReader(FullPath)

            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents
        Catch Ex As Exception
            MessageBox.Show("mdlStartUpCheckFirstTimeRun (GetFileContents) - " + Ex.Message)
        End Try
        Return strContents
    End Function

    Private Sub ExecuteSqlBatches(ByVal strConnection As String, ByVal strScript As String)
        Using objConnection As New SqlConnection(strConnection)
            objConnection.Open()
            ' Multiline makes ^ and $ match at line ends, so only a line holding nothing but GO,
            ' in any case and with optional spaces, splits the script. For example, "CREATE
            ' DATABASE A" + newline + "GO" + newline + "USE A" gives two batches, while a GO
            ' inside a longer line is left alone.
            For Each strBatch As String In Regex.Split(strScript, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                ' Pieces before the first GO or after the last one can be blank; these are skipped
                ' rather than sent as empty commands.
                If strBatch.Trim().Length > 0 Then
                    Using objCommand As New SqlCommand(strBatch, objConnection)
                        objCommand.ExecuteNonQuery()
                    End Using
                End If
            Next
        End Using
    End Sub


End Module
