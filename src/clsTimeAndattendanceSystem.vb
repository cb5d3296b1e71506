Imports BririBex.clsApplicationDatabaseFunctions

''' <summary>
''' Absence and transaction types, imported transactions, announcements, the week and day
''' settings the reports start from, the hours:minutes display and the "sent to MYOB" marks.
''' </summary>
Public Class clsTimeAndattendanceSystem

#Region "Types"

    Public Function AbsentTypeGetID(ByVal strDescription As String) As Long
        Return GetID("SELECT AbsentTypeID FROM tAbsentType WHERE (AbsentTypeDescription = @Description) ORDER BY AbsentTypeID", Param("@Description", If(strDescription, "")))
    End Function

    ''' <summary>Adds the absence type unless it exists; returns its ID either way.</summary>
    Public Function AbsentTypeInsert(ByVal strDescription As String) As Long
        Dim lngID As Long = AbsentTypeGetID(strDescription)
        If lngID > 0 Then Return lngID
        Return GetID("INSERT INTO tAbsentType (AbsentTypeDescription) VALUES (@Description); SELECT scope_identity()", Param("@Description", If(strDescription, "")))
    End Function

    Public Function TransactionTypeGetID(ByVal strDescription As String) As Long
        Return GetID("SELECT TransactionTypeID FROM tTransactionTypes WHERE (TransactionTypeDescription = @Description) ORDER BY TransactionTypeID", Param("@Description", If(strDescription, "")))
    End Function

#End Region

#Region "Transactions and announcements"

    ''' <summary>Adds an active, not imported clock event of the contact at dtDateTime, recorded
    ''' now; returns the new TransactionID, 0 on failure.</summary>
    Public Function TransactionsInsert(ByVal dtDateTime As DateTime, ByVal lngTypeID As Long, ByVal strComment As String, ByVal lngContactID As Long) As Long
        Return GetID("INSERT INTO tTransactions (ContactID, TransactionDateTime, TransactionTypeID, TransactionIsActive, TransactionDate, TransactionComment, TransactionIsImported) " & _
                     "VALUES (@ContactID, @DateTime, @TypeID, 1, @Now, @Comment, 0); SELECT scope_identity()", _
                     Param("@ContactID", lngContactID), Param("@DateTime", dtDateTime), Param("@TypeID", lngTypeID), _
                     Param("@Now", Now), Param("@Comment", If(strComment, "")))
    End Function

    ''' <summary>
    ''' Saves an announcement: a new one when lngID is 0 (or less), else an update of announcement
    ''' lngID. A contact of Nothing, DBNull or 0 is stored as NULL, meaning everyone. Returns the
    ''' announcement's ID, 0 on failure.
    ''' </summary>
    Public Function AnnouncementInsert(ByVal lngID As Long, ByVal objContactID As Object, ByVal blnIsActive As Boolean, ByVal strMessage As String, _
                                       ByVal dtStart As DateTime, ByVal dtEnd As DateTime) As Long
        Dim objContact As Object = DBNull.Value
        If objContactID IsNot Nothing AndAlso Not IsDBNull(objContactID) AndAlso IsNumeric(objContactID) AndAlso CLng(objContactID) > 0 Then
            objContact = CLng(objContactID)
        End If

        If lngID > 0 Then
            If Execute("UPDATE tAnnouncements SET AnnouncementMessage = @Message, AnnouncementStartDate = @Start, AnnouncementEndDate = @End, " & _
                       "AnnouncementIsActive = @IsActive, ContactID = @ContactID WHERE (AnnouncementID = @ID)", _
                       Param("@Message", If(strMessage, "")), Param("@Start", dtStart), Param("@End", dtEnd), _
                       Param("@IsActive", blnIsActive), Param("@ContactID", objContact), Param("@ID", lngID)) > 0 Then Return lngID
            Return 0
        End If

        Return GetID("INSERT INTO tAnnouncements (AnnouncementMessage, AnnouncementStartDate, AnnouncementEndDate, AnnouncementIsActive, AnnouncementIsComplete, ContactID) " & _
                     "VALUES (@Message, @Start, @End, @IsActive, 0, @ContactID); SELECT scope_identity()", _
                     Param("@Message", If(strMessage, "")), Param("@Start", dtStart), Param("@End", dtEnd), _
                     Param("@IsActive", blnIsActive), Param("@ContactID", objContact))
    End Function

#End Region

#Region "Week, day and hours"

    ''' <summary>
    ''' Days from today back to the last configured StartOfWeekDay (a weekday name such as "Monday"),
    ''' 0 to -6, for Now.AddDays.
    ''' </summary>
    Public Function CheckStartOfWeekDay() As Integer
        Dim startDay As DayOfWeek = [Enum].Parse(GetType(DayOfWeek), New clsApplicationDatabaseFunctions().ConfigurationGetValue("StartOfWeekDay"))
        Return -((CInt(Today.DayOfWeek) - CInt(startDay) + 7) Mod 7)
    End Function

    ''' <summary>The DayStart setting as "HH:mm:ss" text.</summary>
    Public Function ConfigurationGetDayStartTime() As String
        Return New clsApplicationDatabaseFunctions().ConfigurationGetDayStart()
    End Function

    ''' <summary>
    ''' Minutes as "h:mm" text, e.g. 135 gives "2:15" and 480 gives "8:00". Nothing or DBNull gives
    ''' "0:00".
    ''' </summary>
    Public Function FormatHoursMinutes(ByVal objMinutes As Object) As String
        If objMinutes Is Nothing OrElse IsDBNull(objMinutes) Then Return "0:00"
        Dim lngMinutes As Long = CLng(objMinutes)
        Return (lngMinutes \ 60) & ":" & Format(lngMinutes Mod 60, "00")
    End Function

#End Region

#Region "MYOB"

    ''' <summary>Marks the leave as sent to MYOB; returns the rows written.</summary>
    Public Function LeaveMYOBStatus(ByVal lngLeaveID As Long) As Integer
        Return Execute("UPDATE tLeave SET LeaveIsSentToMYOB = 1 WHERE (LeaveID = @ID)", Param("@ID", lngLeaveID))
    End Function

    ''' <summary>Marks the time sheet as sent to MYOB; returns the rows written.</summary>
    Public Function TimeSheetMYOBStatus(ByVal lngTimeSheetID As Long) As Integer
        Return Execute("UPDATE tTimeSheet SET TimeSheetIsSentToMYOB = 1 WHERE (TimeSheetID = @ID)", Param("@ID", lngTimeSheetID))
    End Function

#End Region

End Class
