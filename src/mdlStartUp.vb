''' <summary>
''' Program start: the settings are read into the globals the forms share, the database is checked
''' (first-run setup or reconfiguration when it can't be reached), the lookup data is seeded, and
''' then either the clock terminal ("terminal" on the command line) or the login and main window run.
''' </summary>
Module mdlStartUp
    ''' <summary>
    ''' These start values last only until ReadSettings replaces them with the stored settings at
    ''' startup.
    ''' </summary>
    Public gConnectionString As String = ""
    Public gStrFirstTimeRun As String = Nothing
    Public gStrSoftwareVersion As String = "single"
    Public gStrDatabaseName As String = ""
    Public gStrCreateDBFilePath As String = ""
    Public gStrCreateTableFilePath As String = ""
    Public gStrPresetDBFilePath As String = ""
    Public gStrDBFilePath As String = ""
    Public gStrPresetDBLogPath As String = ""
    Public gStrDBLogPath As String = ""

    ''' <summary>
    ''' Shared between forms. For example, frmNumericKeyBoard writes gKeyBoardResult, frmLogin sets
    ''' gUserID and gPermission, and the MYOB import reads gCompanyID.
    ''' </summary>
    Public gKeyBoardResult As String = ""
    Public gContact As String = ""
    Public gContactID As Long = 0
    Public gCompanyID As Long = 0
    Public gUserID As Long = 0
    Public gPermission As String = ""
    Public gMessageID As Long = 0
    Public gTransactionID As Long = 0
    Public gJobTimeSheetID As Long = 0
    Public gJobNumber As String = ""
    Public gJobID As Long = 0
    Public gLeaveID As Long = 0
    Public gAbsentType As String = ""
    Public gPaymentTypeID As Long = 0
    Public gConfigurationID As Long = 0
    Public gTriggerTimerID As Long = 0
    Public gDayStartHour As String = ""

    Public Enum acAction
        Start_Shift
        End_Shift
        Start_Break
        End_Break
        Start_Job
        End_Job
    End Enum

    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        ' Settings are read first, because the connection check and everything after it work from
        ' the globals this fills.
        ReadSettings()

        If Not TestSQLConnection() Then
            ' Main returns right after the setup path, so neither the terminal nor the login
            ' window runs in this start.
            CheckFirstTimeRun(False)
            Exit Sub
        End If

        ' Lookup data is seeded only after a successful connection test and before any window
        ' opens.
        InsertProgramRequiredLookupData()
        OnSiteCheckAndUpdate()

        ' Only the first argument is checked, ignoring case, so "Terminal" starts the terminal
        ' with no login. Any further arguments are ignored.
        If args.Length > 0 AndAlso args(0).ToLower = "terminal" Then
            Application.Run(New frmUserInterface)
        ElseIf New frmLogin().ShowDialog() = DialogResult.OK Then
            Application.Run(New frmMain)
        End If
    End Sub

    Public Sub ReadSettings()
        ' Each key is read by name. frmDatabaseConnection writes the ConnectionString key back
        ' under the same name when Save is pressed.
        gConnectionString = clsAppConfigSettings.ReadSetting("ConnectionString")
        gStrFirstTimeRun = clsAppConfigSettings.ReadSetting("FirstRun")
        gStrSoftwareVersion = clsAppConfigSettings.ReadSetting("SoftwareVersion")
        gStrDatabaseName = clsAppConfigSettings.ReadSetting("DatabaseName")
        gStrCreateDBFilePath = clsAppConfigSettings.ReadSetting("CreateDBFilePath")
        gStrCreateTableFilePath = clsAppConfigSettings.ReadSetting("CreateTableFilePath")
        gStrPresetDBFilePath = clsAppConfigSettings.ReadSetting("PresetDBFilePath")
        gStrDBFilePath = clsAppConfigSettings.ReadSetting("DBFilePath")
        gStrPresetDBLogPath = clsAppConfigSettings.ReadSetting("PresetDBLogPath")
        gStrDBLogPath = clsAppConfigSettings.ReadSetting("DBLogPath")
    End Sub
End Module
