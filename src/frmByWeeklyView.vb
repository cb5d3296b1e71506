' Shows a seven-day summary of time sheet totals for each active contact whose name matches the
' search text, starting from the chosen date, in a grid that can be printed or exported to Excel.
' PopulateDataGrid drives it: CreateDS gets the contact list from GetUserCodeBetweenDates, queries
' each contact's sheets, sorts them into day buckets by their offset from dtDate, builds one row
' per contact, and the grid is then rebound. dg_InitializeLayout hides the ID column and captions
' the seven day columns with weekdays that start at the chosen date's weekday. The grid is rebuilt
' on load, on Search, when the hours display toggle changes and after each explorer bar click, and
' CreateDS reads dtDate, txtName and chkViewHrMin on each rebuild.
Imports Infragistics.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Public Class frmByWeeklyView

    ''' <summary>
    ''' Holds the form passed to the second constructor; the parameterless constructor leaves it
    ''' Nothing.
    ''' </summary>
    Dim FormParent As System.Windows.Forms.Form = Nothing
    Dim frm As Form

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub


    ''' <summary>
    ''' Does the same designer setup as the parameterless constructor and also keeps frm in
    ''' FormParent.
    ''' </summary>
    Public Sub New(ByVal frm As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.FormParent = frm
    End Sub
    ''' <summary>
    ''' Returns the active contacts whose first name, a space and last name contain txtName's text,
    ''' with Code and a Name made of the last name, a comma and the first name with no space, sorted
    ''' by that Name and then by Code. Doubling each single quote keeps a quote in the search text
    ''' inside the SQL string literal. An empty box gives the pattern '%%', which matches every
    ''' active contact.
    ''' </summary>
    Private Function GetUserCodeBetweenDates() As DataSet

        Dim clsTimeAttendance As clsTimeAndattendanceSystem
        clsTimeAttendance = New clsTimeAndattendanceSystem

        Dim dStartDate As DateTime
        Dim dEndDate As DateTime
        Dim dDayStartTime As DateTime
        Dim endDay As DateTime
        endDay = dtDate.Value.AddDays(7)
        dDayStartTime = Format(endDay, "yyyy-MM-dd") & " " & clsTimeAttendance.ConfigurationGetDayStartTime()
        dStartDate = Format(dtDate.Value, "yyyy-MM-dd") & " " & Format(dDayStartTime.AddSeconds(1), "HH:mm:ss")
        dEndDate = dStartDate

        Dim sSQL As String

        sSQL = "SELECT ContactCode AS Code, " & _
                        "ContactLastName + N',' + ContactFirstName AS Name " & _
                        "FROM xContacts " & _
                        "WHERE(ContactIsActive = 1) AND (xContacts.ContactFirstName + N' ' + xContacts.ContactLastName LIKE '%" & Replace(txtName.Text, "'", "''") & "%') " & _
                        "ORDER BY ContactLastName + N',' + ContactFirstName, " & _
                        "Code"

        Return returnSQLDataset(sSQL, "xContacts", "")

    End Function

    ''' <summary>
    ''' Builds a one-table DataSet with one row per contact returned by GetUserCodeBetweenDates, in
    ''' that query's order. Each contact's sheets in the weekly window are added into seven per-day
    ''' accumulators for Normal, Half, Two, Break, Other and OT, picked by the calendar-day offset
    ''' of the sheet's start from dtDate. The row then holds the per-day Normal totals, the weekly
    ''' category totals and a payable total. These are formatted by FormatHoursMinutes or divided by
    ''' 60 and rounded, depending on chkViewHrMin.
    ''' </summary>
    Private Function CreateDS() As DataSet
        Dim ds As DataSet = New DataSet()

        'Temp Data
        Dim dblBreak As Double
        Dim dblMONBreak As Double
        Dim dblTUEBreak As Double
        Dim dblWEDBreak As Double
        Dim dblTHUBreak As Double
        Dim dblFRIBreak As Double
        Dim dblSATBreak As Double

        Dim dblSUN As Double
        Dim dblMON As Double
        Dim dblTUE As Double
        Dim dblWED As Double
        Dim dblTHU As Double
        Dim dblFRI As Double
        Dim dblSAT As Double

        Dim dblSUNHalf As Double
        Dim dblMONHalf As Double
        Dim dblTUEHalf As Double
        Dim dblWEDHalf As Double
        Dim dblTHUHalf As Double
        Dim dblFRIHalf As Double
        Dim dblSATHalf As Double

        Dim dblSUNTwo As Double
        Dim dblMONTwo As Double
        Dim dblTUETwo As Double
        Dim dblWEDTwo As Double
        Dim dblTHUTwo As Double
        Dim dblFRITwo As Double
        Dim dblSATTwo As Double

        Dim dblSUNOther As Double
        Dim dblMONOther As Double
        Dim dblTUEOther As Double
        Dim dblWEDOther As Double
        Dim dblTHUOther As Double
        Dim dblFRIOther As Double
        Dim dblSATOther As Double

        Dim dblSUNOT As Double
        Dim dblMONOT As Double
        Dim dblTUEOT As Double
        Dim dblWEDOT As Double
        Dim dblTHUOT As Double
        Dim dblFRIOT As Double
        Dim dblSATOT As Double


        Dim dblTotal As Double
        Dim dblTotalOther As Double
        Dim dblTotalTwo As Double
        Dim dblTotalBreak As Double
        Dim dblTotalPayable As Double

        ' The order in which columns are added below matters, because dg_InitializeLayout refers
        ' to them by index: ID at 0, Code 1, Name 2, day1 to day7 at 3 to 9, then 1 half, 2 times,
        ' OverTime, Other and Break at 10 to 14, and Payable (hrs) at 15. The variable names do
        ' not follow the column names; rows and the grid use only the strings given to each
        ' DataColumn.
        Dim dtTable As DataTable = New DataTable()

        Dim column As DataColumn = New DataColumn("ID", Type.GetType("System.Int32"))
        Dim columnBreak As DataColumn = New DataColumn("Code", Type.GetType("System.String"))
        Dim columnSUN As DataColumn = New DataColumn("Name", Type.GetType("System.String"))
        Dim columnMON As DataColumn = New DataColumn("day1", Type.GetType("System.String"))
        Dim columnTUE As DataColumn = New DataColumn("day2", Type.GetType("System.String"))
        Dim columnWED As DataColumn = New DataColumn("day3", Type.GetType("System.String"))
        Dim columnTHU As DataColumn = New DataColumn("day4", Type.GetType("System.String"))
        Dim columnFRI As DataColumn = New DataColumn("day5", Type.GetType("System.String"))
        Dim columnSAT As DataColumn = New DataColumn("day6", Type.GetType("System.String"))
        Dim columnSUNDay As DataColumn = New DataColumn("day7", Type.GetType("System.String"))

        Dim column1Half As DataColumn = New DataColumn("1 half", Type.GetType("System.String"))
        Dim column2Times As DataColumn = New DataColumn("2 times", Type.GetType("System.String"))
        Dim columnOt As DataColumn = New DataColumn("OverTime", Type.GetType("System.String"))
        Dim columnOthre As DataColumn = New DataColumn("Other", Type.GetType("System.String"))
        Dim columnBre As DataColumn = New DataColumn("Break", Type.GetType("System.String"))
        ' All value columns are typed String, so the rounded numbers in hours mode are stored as
        ' text as well.
        Dim columnPayable As DataColumn = New DataColumn("Payable (hrs)", Type.GetType("System.String"))

        dtTable.Columns.Add(column)
        dtTable.Columns.Add(columnBreak)
        dtTable.Columns.Add(columnSUN)
        dtTable.Columns.Add(columnMON)
        dtTable.Columns.Add(columnTUE)
        dtTable.Columns.Add(columnWED)
        dtTable.Columns.Add(columnTHU)
        dtTable.Columns.Add(columnFRI)
        dtTable.Columns.Add(columnSAT)
        dtTable.Columns.Add(columnSUNDay)
        dtTable.Columns.Add(column1Half)
        dtTable.Columns.Add(column2Times)
        dtTable.Columns.Add(columnOt)
        dtTable.Columns.Add(columnOthre)
        dtTable.Columns.Add(columnBre)
        dtTable.Columns.Add(columnPayable)

        Dim userCodes As DataSet
        userCodes = GetUserCodeBetweenDates()

        Dim rowUsers As DataRow

        Dim sSQL As String
        Dim dsTimeSheet As DataSet
        Dim iindex As Integer

        Dim dDayStartTime As DateTime
        Dim dEndDate, dStartDate As DateTime
        Dim paymentTypeID As Integer

        ' Gives each contact row a 1-based number in the hidden ID column; it goes up by one per
        ' contact, including contacts with no sheets.
        Dim id As Int64 = 1
        Dim clsTimeAttendance As New clsTimeAndattendanceSystem

        dEndDate = dtDate.Value.AddDays(7)
        ' dDayStartTime becomes the upper bound of the window: the date seven days after the
        ' chosen date, joined to the configured day start. The concatenated string is converted to
        ' DateTime without an explicit call, so ConfigurationGetDayStartTime must return time text
        ' that parses in that position.
        dDayStartTime = Format(dEndDate, "yyyy-MM-dd") & " " & clsTimeAttendance.ConfigurationGetDayStartTime()
        ' The window opens one second after the configured day start on the chosen day and closes
        ' at the day start seven days later, both ends inclusive in the BETWEEN below. With a day
        ' start of 06:00:00 it runs from 06:00:01 on day one to 06:00:00 on day eight, so a sheet
        ' starting exactly at 06:00:00 on day one is left out and one starting exactly then on day
        ' eight is kept.
        dEndDate = Format(dtDate.Value, "yyyy-MM-dd") & " " & Format(dDayStartTime.AddSeconds(1), "HH:mm:ss")

        ' dStartDate is the lower bound used in the query. Only the time part of dDayStartTime
        ' plus one second is kept, so a day start of 23:59:59 wraps to 00:00:00, and the window
        ' then opens at midnight on the chosen date.
        dStartDate = dEndDate

        ' A single Try covers the loop over all contacts. The first exception shows its message
        ' and ends the loop, but rows already added stay, and the partial table is still returned
        ' below.
        Try
            Dim i As Integer

            ' Runs one time sheet query per contact. An empty contact list skips the loop and
            ' produces an empty table that still has all the columns.
            For i = 0 To userCodes.Tables(0).Rows.Count - 1
                ' Joins sheets to contacts by ContactID and filters by contact code and by a start
                ' time inside the window, with both bounds inclusive. Both bounds are written as
                ' yyyy-MM-dd HH:mm:ss text for CONVERT style 102. Because the filter is by code,
                ' two contacts sharing a code would both have their sheets added into each of
                ' their rows.
                sSQL = "SELECT xContacts.ContactCode AS Code, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name, tTimeSheet.TimeSheetStartTime AS [Start], tTimeSheet.TimeSheetEndTime AS [End], " & _
                         "tTimeSheet.TimeSheetShiftTotal AS [Normal], tTimeSheet.TimeSheetBreakTotal AS [Break], tTimeSheet.TimeSheetNormalTime, tTimeSheet.TimeSheetOneHalfTimes AS [Half], tTimeSheet.TimeSheetTwoTimes AS [Two], " & _
                         "xContacts.PaymentTypeID, tTimeSheet.TimeSheetID, " & _
                         " tTimeSheet.TimeSheetOtherTime AS Other, tTimeSheet.TimeSheetOverTime AS OT" & _
                         " FROM xContacts INNER JOIN tTimeSheet ON xContacts.ContactID = tTimeSheet.ContactID" & _
                         " WHERE (tTimeSheet.TimeSheetStartTime BETWEEN CONVERT(DATETIME, '" & Format(dStartDate, "yyyy-MM-dd HH:mm:ss") & "', 102) AND CONVERT(DATETIME, '" & Format(dDayStartTime, "yyyy-MM-dd HH:mm:ss") & "', 102)) AND " & _
                         "(xContacts.ContactCode = '" & Replace(userCodes.Tables(0).Rows(i).Item("Code").ToString(), "'", "''") & "') " & _
                         "ORDER BY tTimeSheet.TimeSheetStartTime"
                dsTimeSheet = returnSQLDataset(sSQL, "TimeSheets", "")

                ' Every sheet in the window is added into the buckets of the current contact. The
                ' accumulators keep their values until the reset after the row is written.
                For iindex = 0 To dsTimeSheet.Tables(0).Rows.Count - 1

                    If Not dsTimeSheet.Tables(0).Rows(0).Item("PaymentTypeID") Is DBNull.Value Then
                        paymentTypeID = dsTimeSheet.Tables(0).Rows(0).Item("PaymentTypeID")
                    Else
                        paymentTypeID = 0
                    End If
                    ' Taking only the date part drops the time, so DateDiff counts calendar days
                    ' rather than 24-hour spans: a sheet starting at 01:00 on the day after the
                    ' chosen date gives 1.
                    Dim adate As Date = dtDate.Value.Date
                    Dim bdate As Date = CDate(dsTimeSheet.Tables(0).Rows(iindex).Item("Start")).Date

                    ' Offsets 0 to 6 go to the buckets for day1 to day7. The SUN to SAT names mark
                    ' positions, not weekdays: day1 is always the chosen date's own weekday. For
                    ' example, if the chosen date is a Wednesday, a sheet starting Friday at 09:00
                    ' has offset 2 and goes into day3, which dg_InitializeLayout captions Friday.
                    ' A sheet starting exactly at the window's end on day eight has offset 7,
                    ' matches no case, and adds to no bucket.
                    Select Case DateDiff(DateInterval.Day, adate, bdate)
                        Case 0
                            ' Normal, Half, Two, Break and Other are converted without a DBNull
                            ' check, so a NULL in any of them throws into the Catch below. Only OT
                            ' skips a NULL, which adds nothing.
                            dblSUN += dsTimeSheet.Tables(0).Rows(iindex).Item("Normal")
                            dblSUNHalf += dsTimeSheet.Tables(0).Rows(iindex).Item("Half")
                            dblSUNTwo += dsTimeSheet.Tables(0).Rows(iindex).Item("Two")
                            dblBreak += dsTimeSheet.Tables(0).Rows(iindex).Item("Break")
                            dblSUNOther += dsTimeSheet.Tables(0).Rows(iindex).Item("Other")
                            If Not IsDBNull(dsTimeSheet.Tables(0).Rows(iindex).Item("OT")) Then
                                dblSUNOT += dsTimeSheet.Tables(0).Rows(iindex).Item("OT")
                            End If

                        Case 1
                            dblMON += dsTimeSheet.Tables(0).Rows(iindex).Item("Normal")
                            dblMONHalf += dsTimeSheet.Tables(0).Rows(iindex).Item("Half")
                            dblMONTwo += dsTimeSheet.Tables(0).Rows(iindex).Item("Two")
                            dblMONBreak += dsTimeSheet.Tables(0).Rows(iindex).Item("Break")
                            dblMONOther += dsTimeSheet.Tables(0).Rows(iindex).Item("Other")
                            If Not IsDBNull(dsTimeSheet.Tables(0).Rows(iindex).Item("OT")) Then
                                dblMONOT += dsTimeSheet.Tables(0).Rows(iindex).Item("OT")
                            End If
                        Case 2
                            dblTUE += dsTimeSheet.Tables(0).Rows(iindex).Item("Normal")
                            dblTUEHalf += dsTimeSheet.Tables(0).Rows(iindex).Item("Half")
                            dblTUETwo += dsTimeSheet.Tables(0).Rows(iindex).Item("Two")
                            dblTUEBreak += dsTimeSheet.Tables(0).Rows(iindex).Item("Break")
                            dblTUEOther += dsTimeSheet.Tables(0).Rows(iindex).Item("Other")
                            If Not IsDBNull(dsTimeSheet.Tables(0).Rows(iindex).Item("OT")) Then
                                dblTUEOT += dsTimeSheet.Tables(0).Rows(iindex).Item("OT")
                            End If
                        Case 3
                            dblWED += dsTimeSheet.Tables(0).Rows(iindex).Item("Normal")
                            dblWEDHalf += dsTimeSheet.Tables(0).Rows(iindex).Item("Half")
                            dblWEDTwo += dsTimeSheet.Tables(0).Rows(iindex).Item("Two")
                            dblWEDBreak += dsTimeSheet.Tables(0).Rows(iindex).Item("Break")
                            dblWEDOther += dsTimeSheet.Tables(0).Rows(iindex).Item("Other")

                            If Not IsDBNull(dsTimeSheet.Tables(0).Rows(iindex).Item("OT")) Then
                                dblWEDOT += dsTimeSheet.Tables(0).Rows(iindex).Item("OT")
                            End If
                        Case 4
                            dblTHU += dsTimeSheet.Tables(0).Rows(iindex).Item("Normal")
                            dblTHUHalf += dsTimeSheet.Tables(0).Rows(iindex).Item("Half")
                            dblTHUTwo += dsTimeSheet.Tables(0).Rows(iindex).Item("Two")
                            dblTHUBreak += dsTimeSheet.Tables(0).Rows(iindex).Item("Break")
                            dblTHUOther += dsTimeSheet.Tables(0).Rows(iindex).Item("Other")

                            If Not IsDBNull(dsTimeSheet.Tables(0).Rows(iindex).Item("OT")) Then
                                dblTHUOT += dsTimeSheet.Tables(0).Rows(iindex).Item("OT")
                            End If
                        Case 5
                            dblFRI += dsTimeSheet.Tables(0).Rows(iindex).Item("Normal")
                            dblFRIHalf += dsTimeSheet.Tables(0).Rows(iindex).Item("Half")
                            dblFRITwo += dsTimeSheet.Tables(0).Rows(iindex).Item("Two")
                            dblFRIBreak += dsTimeSheet.Tables(0).Rows(iindex).Item("Break")
                            dblFRIOther += dsTimeSheet.Tables(0).Rows(iindex).Item("Other")

                            If Not IsDBNull(dsTimeSheet.Tables(0).Rows(iindex).Item("OT")) Then
                                dblFRIOT += dsTimeSheet.Tables(0).Rows(iindex).Item("OT")
                            End If
                        Case 6
                            dblSAT += dsTimeSheet.Tables(0).Rows(iindex).Item("Normal")
                            dblSATHalf += dsTimeSheet.Tables(0).Rows(iindex).Item("Half")
                            dblSATTwo += dsTimeSheet.Tables(0).Rows(iindex).Item("Two")
                            dblSATBreak += dsTimeSheet.Tables(0).Rows(iindex).Item("Break")
                            dblSATOther += dsTimeSheet.Tables(0).Rows(iindex).Item("Other")

                            If Not IsDBNull(dsTimeSheet.Tables(0).Rows(iindex).Item("OT")) Then
                                dblSATOT += dsTimeSheet.Tables(0).Rows(iindex).Item("OT")
                            End If
                    End Select

                    ' This running break total is replaced by the sum of the seven per-day Break
                    ' buckets before it is written to the row. So the Break column reflects only
                    ' sheets with offsets 0 to 6, and a NULL Break also throws here.
                    dblTotalBreak = dblTotalBreak + dsTimeSheet.Tables(0).Rows(iindex).Item("Break")

                Next

                ' Each contact gets a row, even with no sheets; in that case every value shows the
                ' formatting of zero.
                rowUsers = dtTable.NewRow

                rowUsers.Item("ID") = id
                ' Code and Name are taken from the first sheet when there is one, and from the
                ' contact list otherwise. The two queries build Name differently, so contacts with
                ' sheets show a comma followed by a space, while contacts without sheets show only
                ' a comma.
                If dsTimeSheet.Tables(0).Rows.Count > 0 Then
                    rowUsers.Item("Code") = dsTimeSheet.Tables(0).Rows(0).Item("Code")
                    rowUsers.Item("Name") = dsTimeSheet.Tables(0).Rows(0).Item("Name")
                Else
                    rowUsers.Item("Code") = userCodes.Tables(0).Rows(i).Item("Code")
                    rowUsers.Item("Name") = userCodes.Tables(0).Rows(i).Item("Name")

                End If

                ' Whichever mode is shown, the checkbox is read at build time, so changing it
                ' calls for a rebuild, which chkViewHrMin_CheckedChanged performs.
                If chkViewHrMin.Checked = True Then

                    rowUsers.Item("day1") = clsTimeAttendance.FormatHoursMinutes(dblSUN)
                    rowUsers.Item("day2") = clsTimeAttendance.FormatHoursMinutes(dblMON)
                    rowUsers.Item("day3") = clsTimeAttendance.FormatHoursMinutes(dblTUE)
                    rowUsers.Item("day4") = clsTimeAttendance.FormatHoursMinutes(dblWED)
                    rowUsers.Item("day5") = clsTimeAttendance.FormatHoursMinutes(dblTHU)
                    rowUsers.Item("day6") = clsTimeAttendance.FormatHoursMinutes(dblFRI)
                    rowUsers.Item("day7") = clsTimeAttendance.FormatHoursMinutes(dblSAT)

                    dblTotalBreak = dblBreak + dblMONBreak + dblTUEBreak + dblWEDBreak + dblTHUBreak + dblFRIBreak + dblSATBreak

                    rowUsers.Item("Break") = clsTimeAttendance.FormatHoursMinutes(dblTotalBreak)
                    rowUsers.Item("1 half") = clsTimeAttendance.FormatHoursMinutes(dblSUNHalf + dblMONHalf + dblTUEHalf + dblWEDHalf + dblTHUHalf + dblFRIHalf + dblSATHalf)
                    rowUsers.Item("2 times") = clsTimeAttendance.FormatHoursMinutes(dblSUNTwo + dblMONTwo + dblTUETwo + dblWEDTwo + dblTHUTwo + dblFRITwo + dblSATTwo)
                    rowUsers.Item("Other") = clsTimeAttendance.FormatHoursMinutes(dblSUNOther + dblMONOther + dblTUEOther + dblWEDOther + dblTHUOther + dblFRIOther + dblSATOther)
                    rowUsers.Item("OverTime") = clsTimeAttendance.FormatHoursMinutes(dblSUNOT + dblMONOT + dblTUEOT + dblWEDOT + dblTHUOT + dblFRIOT + dblSATOT)
                    ' The payable total is the sum of the seven Normal and seven Half buckets. The
                    ' line below adds OT, while Two, Other and Break are left out. For example,
                    ' Normal 480, Half 60, Two 30 and OT 45 give 585, which shows as 9.75 in hours
                    ' mode.
                    dblTotalPayable = dblSUN + dblMON + dblTUE + dblWED + dblTHU + dblFRI + dblSAT + _
                                                  dblSUNHalf + dblMONHalf + dblTUEHalf + dblWEDHalf + dblTHUHalf + dblFRIHalf + dblSATHalf
                    rowUsers.Item("Payable (hrs)") = clsTimeAttendance.FormatHoursMinutes(dblTotalPayable + dblSUNOT + dblMONOT + dblTUEOT + dblWEDOT + dblTHUOT + dblFRIOT + dblSATOT)



                Else

                    ' Hours mode divides each stored total by 60 and rounds it to two places. For
                    ' example, 450 becomes 7.5 and 100 becomes 1.67.
                    rowUsers.Item("day1") = Math.Round(dblSUN / 60, 2)
                    rowUsers.Item("day2") = Math.Round(dblMON / 60, 2)
                    rowUsers.Item("day3") = Math.Round(dblTUE / 60, 2)
                    rowUsers.Item("day4") = Math.Round(dblWED / 60, 2)
                    rowUsers.Item("day5") = Math.Round(dblTHU / 60, 2)
                    rowUsers.Item("day6") = Math.Round(dblFRI / 60, 2)
                    rowUsers.Item("day7") = Math.Round(dblSAT / 60, 2)
                    dblTotalBreak = dblBreak + dblMONBreak + dblTUEBreak + dblWEDBreak + dblTHUBreak + dblFRIBreak + dblSATBreak
                    rowUsers.Item("Break") = Math.Round(dblTotalBreak / 60, 2)
                    rowUsers.Item("1 half") = Math.Round((dblSUNHalf + dblMONHalf + dblTUEHalf + dblWEDHalf + dblTHUHalf + dblFRIHalf + dblSATHalf) / 60, 2)
                    rowUsers.Item("2 times") = Math.Round((dblSUNTwo + dblMONTwo + dblTUETwo + dblWEDTwo + dblTHUTwo + dblFRITwo + dblSATTwo) / 60, 2)
                    rowUsers.Item("Other") = Math.Round((dblSUNOther + dblMONOther + dblTUEOther + dblWEDOther + dblTHUOther + dblFRIOther + dblSATOther) / 60, 2)
                    rowUsers.Item("OverTime") = Math.Round((dblSUNOT + dblMONOT + dblTUEOT + dblWEDOT + dblTHUOT + dblFRIOT + dblSATOT) / 60, 2)
                    dblTotalPayable = dblSUN + dblMON + dblTUE + dblWED + dblTHU + dblFRI + dblSAT + _
                                       dblSUNHalf + dblMONHalf + dblTUEHalf + dblWEDHalf + dblTHUHalf + dblFRIHalf + dblSATHalf
                    rowUsers.Item("Payable (hrs)") = Math.Round((dblTotalPayable + dblSUNOT + dblMONOT + dblTUEOT + dblWEDOT + dblTHUOT + dblFRIOT + dblSATOT) / 60, 2)

                End If

                dtTable.Rows.Add(rowUsers)

                'Reset Running Totals
                dblSUN = 0.0
                ' The accumulators are declared outside the contact loop, so without these resets
                ' the next contact's row would include this contact's sums.
                dblMON = 0.0
                dblTUE = 0.0
                dblWED = 0.0
                dblTHU = 0.0
                dblFRI = 0.0
                dblSAT = 0.0

                dblTotalBreak = 0.0
                dblTotal = 0.0
                dblTotalOther = 0.0
                dblTotalTwo = 0.0

                dblBreak = 0.0
                dblMONBreak = 0.0
                dblTUEBreak = 0.0
                dblWEDBreak = 0.0
                dblTHUBreak = 0.0
                dblFRIBreak = 0.0
                dblSATBreak = 0.0

                dblSUNHalf = 0.0
                dblMONHalf = 0.0
                dblTUEHalf = 0.0
                dblWEDHalf = 0.0
                dblTHUHalf = 0.0
                dblFRIHalf = 0.0
                dblSATHalf = 0.0

                dblSUNTwo = 0.0
                dblMONTwo = 0.0
                dblTUETwo = 0.0
                dblWEDTwo = 0.0
                dblTHUTwo = 0.0
                dblFRITwo = 0.0
                dblSATTwo = 0.0

                dblSUNOther = 0.0
                dblMONOther = 0.0
                dblTUEOther = 0.0
                dblWEDOther = 0.0
                dblTHUOther = 0.0
                dblFRIOther = 0.0
                dblSATOther = 0.0

                dblSUNOT = 0.0
                dblMONOT = 0.0
                dblTUEOT = 0.0
                dblWEDOT = 0.0
                dblTHUOT = 0.0
                dblFRIOT = 0.0
                dblSATOT = 0.0

                id = id + 1

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' The table is added to the DataSet even after a caught exception, so the grid shows any
        ' rows built before the failure.
        ds.Tables.Add(dtTable)

        Return ds


    End Function

    ''' <summary>
    ''' Rebuilds the whole DataSet from the database on each call and rebinds the grid to it. The
    ''' grid keeps no rows from the previous binding.
    ''' </summary>
    Private Sub PopulateDataGrid()
        Dim ds As DataSet = CreateDS()

        dg.DataSource = ds
        dg.DataBind()

    End Sub

    ''' <summary>
    ''' Sets up the layout for CreateDS's table. It relies on that table's column order, so adding
    ''' or moving a column there changes what each index below refers to.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        e.Layout.Bands(0).AutoPreviewEnabled = True
        ' Column 0 is the ID counter, which is used only as a row number and is not shown.
        dg.DisplayLayout.Bands(0).Columns(0).Hidden = True

        ' Right-aligns columns 3 to 14, which are the seven day columns followed by 1 half, 2
        ' times, OverTime, Other and Break.
        dg.DisplayLayout.Bands(0).Columns(3).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(4).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(5).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(6).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(7).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(8).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(9).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right

        dg.DisplayLayout.Bands(0).Columns(10).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(11).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(12).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(13).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
        dg.DisplayLayout.Bands(0).Columns(14).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right


        ' Rotates the weekday captions so that column 3 (day1) is the chosen date's weekday and
        ' each following column is the next day. This matches the offsets used in CreateDS. For
        ' example, a Thursday date captions day1 Thursday and day7 Wednesday.
        Select Case dtDate.Value.DayOfWeek
            Case System.DayOfWeek.Sunday
                dg.DisplayLayout.Bands(0).Columns(3).Header.Caption = "Sunday"
                dg.DisplayLayout.Bands(0).Columns(4).Header.Caption = "Monday"
                dg.DisplayLayout.Bands(0).Columns(5).Header.Caption = "Tuesday"
                dg.DisplayLayout.Bands(0).Columns(6).Header.Caption = "Wednesday"
                dg.DisplayLayout.Bands(0).Columns(7).Header.Caption = "Thursday"
                dg.DisplayLayout.Bands(0).Columns(8).Header.Caption = "Friday"
                dg.DisplayLayout.Bands(0).Columns(9).Header.Caption = "Saturday"

            Case System.DayOfWeek.Monday
                dg.DisplayLayout.Bands(0).Columns(3).Header.Caption = "Monday"
                dg.DisplayLayout.Bands(0).Columns(4).Header.Caption = "Tuesday"
                dg.DisplayLayout.Bands(0).Columns(5).Header.Caption = "Wednesday"
                dg.DisplayLayout.Bands(0).Columns(6).Header.Caption = "Thursday"
                dg.DisplayLayout.Bands(0).Columns(7).Header.Caption = "Friday"
                dg.DisplayLayout.Bands(0).Columns(8).Header.Caption = "Saturday"
                dg.DisplayLayout.Bands(0).Columns(9).Header.Caption = "Sunday"

            Case System.DayOfWeek.Tuesday
                dg.DisplayLayout.Bands(0).Columns(3).Header.Caption = "Tuesday"
                dg.DisplayLayout.Bands(0).Columns(4).Header.Caption = "Wednesday"
                dg.DisplayLayout.Bands(0).Columns(5).Header.Caption = "Thursday"
                dg.DisplayLayout.Bands(0).Columns(6).Header.Caption = "Friday"
                dg.DisplayLayout.Bands(0).Columns(7).Header.Caption = "Saturday"
                dg.DisplayLayout.Bands(0).Columns(8).Header.Caption = "Sunday"
                dg.DisplayLayout.Bands(0).Columns(9).Header.Caption = "Monday"

            Case System.DayOfWeek.Wednesday
                dg.DisplayLayout.Bands(0).Columns(3).Header.Caption = "Wednesday"
                dg.DisplayLayout.Bands(0).Columns(4).Header.Caption = "Thursday"
                dg.DisplayLayout.Bands(0).Columns(5).Header.Caption = "Friday"
                dg.DisplayLayout.Bands(0).Columns(6).Header.Caption = "Saturday"
                dg.DisplayLayout.Bands(0).Columns(7).Header.Caption = "Sunday"
                dg.DisplayLayout.Bands(0).Columns(8).Header.Caption = "Monday"
                dg.DisplayLayout.Bands(0).Columns(9).Header.Caption = "Tuesday"

            Case System.DayOfWeek.Thursday
                dg.DisplayLayout.Bands(0).Columns(3).Header.Caption = "Thursday"
                dg.DisplayLayout.Bands(0).Columns(4).Header.Caption = "Friday"
                dg.DisplayLayout.Bands(0).Columns(5).Header.Caption = "Saturday"
                dg.DisplayLayout.Bands(0).Columns(6).Header.Caption = "Sunday"
                dg.DisplayLayout.Bands(0).Columns(7).Header.Caption = "Monday"
                dg.DisplayLayout.Bands(0).Columns(8).Header.Caption = "Tuesday"
                dg.DisplayLayout.Bands(0).Columns(9).Header.Caption = "Wednesday"

            Case System.DayOfWeek.Friday
                dg.DisplayLayout.Bands(0).Columns(3).Header.Caption = "Friday"
                dg.DisplayLayout.Bands(0).Columns(4).Header.Caption = "Saturday"
                dg.DisplayLayout.Bands(0).Columns(5).Header.Caption = "Sunday"
                dg.DisplayLayout.Bands(0).Columns(6).Header.Caption = "Monday"
                dg.DisplayLayout.Bands(0).Columns(7).Header.Caption = "Tuesday"
                dg.DisplayLayout.Bands(0).Columns(8).Header.Caption = "Wednesday"
                dg.DisplayLayout.Bands(0).Columns(9).Header.Caption = "Thursday"

            Case System.DayOfWeek.Saturday
                dg.DisplayLayout.Bands(0).Columns(3).Header.Caption = "Saturday"
                dg.DisplayLayout.Bands(0).Columns(4).Header.Caption = "Sunday"
                dg.DisplayLayout.Bands(0).Columns(5).Header.Caption = "Monday"
                dg.DisplayLayout.Bands(0).Columns(6).Header.Caption = "Tuesday"
                dg.DisplayLayout.Bands(0).Columns(7).Header.Caption = "Wednesday"
                dg.DisplayLayout.Bands(0).Columns(8).Header.Caption = "Thursday"
                dg.DisplayLayout.Bands(0).Columns(9).Header.Caption = "Friday"


        End Select

    End Sub
    ''' <summary>
    ''' Runs when the grid prepares a print job, including the one behind the print preview opened
    ''' from the explorer bar.
    ''' </summary>
    Private Sub dg_InitializePrint(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintEventArgs) Handles dg.InitializePrint

        SetupPrint(e)

    End Sub

    ''' <summary>
    ''' Fits the grid's width to one page, prints all pages in landscape, and adds a large bold
    ''' centred page header.
    ''' </summary>
    Private Sub SetupPrint(ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintEventArgs)
        Try

            Dim i As Integer = 0
            ' If setting the page fit throws, the Catch still sets the print range to all pages,
            ' so the header and landscape settings below are applied either way.
            e.DefaultLogicalPageLayoutInfo.FitWidthToPages = 1
            e.PrintDocument.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.AllPages
        Catch ex As Exception
            e.PrintDocument.PrinterSettings.PrintRange = Drawing.Printing.PrintRange.AllPages
        End Try

        e.PrintDocument.DefaultPageSettings.Landscape = True



        e.DefaultLogicalPageLayoutInfo.PageHeader = "By Weekly View"
        e.DefaultLogicalPageLayoutInfo.PageHeaderHeight = 40
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.SizeInPoints = 20

    End Sub

    ''' <summary>
    ''' Reformats time values in each row as it is initialised, using FormatHoursMinutes or division
    ''' by 60 depending on chkViewHrMin. The empty Catch swallows any failed cell lookup or
    ''' conversion and leaves the row as bound.
    ''' </summary>
    Private Sub dg_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles dg.InitializeRow
        Dim clsTimeAttendance As New clsTimeAndattendanceSystem
        Try


            If chkViewHrMin.Checked = True Then
                e.Row.Cells.Item("TimeSheetShiftTotal").Value = clsTimeAttendance.FormatHoursMinutes(e.Row.Cells.Item("TimeSheetShiftTotal").Value)
                e.Row.Cells.Item("TimeSheetBreakTotal").Value = clsTimeAttendance.FormatHoursMinutes(e.Row.Cells.Item("TimeSheetBreakTotal").Value)
                e.Row.Cells.Item("TimeSheetNormalTime").Value = clsTimeAttendance.FormatHoursMinutes(e.Row.Cells.Item("TimeSheetNormalTime").Value)
                e.Row.Cells.Item("TimeSheetOneHalfTimes").Value = clsTimeAttendance.FormatHoursMinutes(e.Row.Cells.Item("TimeSheetOneHalfTimes").Value)
                e.Row.Cells.Item("TimeSheetTwoTimes").Value = clsTimeAttendance.FormatHoursMinutes(e.Row.Cells.Item("TimeSheetTwoTimes").Value)

            Else
                e.Row.Cells.Item("TimeSheetShiftTotal").Value = Math.Round(e.Row.Cells.Item("TimeSheetShiftTotal").Value / 60, 2)
                e.Row.Cells.Item("TimeSheetBreakTotal").Value = Math.Round(e.Row.Cells.Item("TimeSheetBreakTotal").Value / 60, 2)
                e.Row.Cells.Item("TimeSheetOneHalfTimes").Value = Math.Round(e.Row.Cells.Item("TimeSheetOneHalfTimes").Value / 60, 2)
                e.Row.Cells.Item("TimeSheetTwoTimes").Value = Math.Round(e.Row.Cells.Item("TimeSheetTwoTimes").Value / 60, 2)
            End If



        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Moves the date by the offset from CheckStartOfWeekDay, builds the grid, and then applies the
    ''' permission rules. Only the date part of dtDate is used later, since CreateDS formats it as
    ''' yyyy-MM-dd or takes .Date, and the layout reads only DayOfWeek. So the time carried over
    ''' from Now has no effect.
    ''' </summary>
    Private Sub frmByDailyView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsTimeAttendance As New clsTimeAndattendanceSystem
        Dim val As Integer = clsTimeAttendance.CheckStartOfWeekDay()
        dtDate.Value = Now.AddDays(val)
        PopulateDataGrid()
        ' Hides the Send To item for User and Viewer. Administrator and any other value leave it
        ' visible.
        Select Case gPermission
            Case "Administrator"

            Case "User"

                UltraExplorerBar1.Groups(0).Items("Send To").Visible = False
            Case "Viewer"

                UltraExplorerBar1.Groups(0).Items("Send To").Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the grid so that changes to the search text or the date take effect.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()

    End Sub

    ''' <summary>
    ''' Runs the chosen explorer bar action. Send To opens frmMYOBSendToView modally, Print opens
    ''' the print preview, and Excel asks for a file name and then exports the grid.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick

        Dim clsMyob As New clsMYOBInterface(True, gConnectionString)

        Dim ds As DataSet
        Dim strSQL As String = ""

        Try

            Select Case e.Item.Key

                Case "Send To"

                    Dim frm As New frmMYOBSendToView
                    frm.ShowDialog()

                Case "Print"

                    UltraPrintPreviewDialog1.ShowDialog(Me)

                Case "Excel"

                    SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
                    SaveFileDialog1.FilterIndex = 1
                    SaveFileDialog1.RestoreDirectory = True
                    ' The export runs only after OK; a cancelled dialog leaves the file untouched,
                    ' but the grid is still rebuilt below.
                    If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                        Dim strFileName As String = SaveFileDialog1.FileName
                        ExportToExcel(strFileName)
                    End If


                Case Else

            End Select

            ' The grid is rebuilt after every item, including keys not listed above. An exception
            ' thrown earlier in the Try skips the rebuild and is swallowed without a message.
            PopulateDataGrid()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Updates the checkbox label to name the chosen unit and rebuilds the grid, because CreateDS
    ''' reads the checkbox when it formats each value.
    ''' </summary>
    Private Sub chkViewHrMin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewHrMin.CheckedChanged
        If chkViewHrMin.Checked Then
            chkViewHrMin.Text = "View (hrs:mins)"
        Else
            chkViewHrMin.Text = "View (hrs)"
        End If

        PopulateDataGrid()

    End Sub

    ''' <summary>
    ''' Writes the grid dg, not the DataSet, to strFileName, so the file reflects the grid as last
    ''' built by PopulateDataGrid.
    ''' </summary>
    Private Sub ExportToExcel(ByVal strFileName As String)

        Dim filePath As String
        filePath = strFileName

        ' Any IOException, including one for a file held open elsewhere, ends the export with its
        ' message; other failures show the full exception text.
        Try

            UltraGridExcelExporter1.Export(dg, filePath)


        Catch io As System.IO.IOException
            If (io.Message.Contains("it is being used by another process.")) Then
            End If
            MsgBox(io.Message)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Integer.Parse turns 100 into 100, and multiplying by 0.01 sets the zoom to 1.0, which is 100
    ''' percent. Any failure while setting up the preview is ignored.
    ''' </summary>
    Private Sub UltraPrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraPrintPreviewDialog1.Load
        Try
            UltraPrintPreviewDialog1.PreviewSettings.Zoom = Integer.Parse(100) * 0.01
            UltraPrintPreviewDialog1.Document.DocumentName = "Preview"
            UltraPrintPreviewDialog1.Text = "Preview"
        Catch ex As Exception
        End Try
    End Sub
End Class
