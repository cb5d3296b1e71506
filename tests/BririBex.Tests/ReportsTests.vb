Imports System.IO
Imports System.Reflection
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' The reports (jobs 24-27), each opened from the main window's Reports menu. Transactions and their
''' job links are made through the terminal's own methods; jobs, job time sheets and weekly time
''' sheets, which only an outside feed writes, are put straight into their tables.
''' </summary>
<TestFixture>
Public Class ReportsTests
    ''' <summary>
    ''' The MDI parent that every report opens under; a new one is built in setup for each test and
    ''' disposed in teardown.
    ''' </summary>
    Private main As frmMain
    ''' <summary>
    ''' Six hex characters of a new GUID after "Rp"; the tag goes into the company code, contact
    ''' codes, last names and job codes, so a search by name or code finds only this test's rows.
    ''' </summary>
    Private tag As String
    ''' <summary>
    ''' A folder named by the tag under the system temp path that holds this test's exported .xls
    ''' files; teardown deletes it with its contents.
    ''' </summary>
    Private tempDir As String
    ''' <summary>
    ''' The employer company's id, 0 until the first Employee call inserts the company; every
    ''' employee of one test shares it.
    ''' </summary>
    Private company As Long
    ''' <summary>
    ''' One counter shared by Employee and Job, so contacts and jobs are numbered in one sequence:
    ''' an Employee call and then a Job call give contact code tag&amp;1 and job code
    ''' "J"&amp;tag&amp;2, which is why the tests expect "J"&amp;tag&amp;2 and "J"&amp;tag&amp;4.
    ''' </summary>
    Private count As Integer

#Region "Helpers"

    ''' <summary>
    ''' Resets the counter and company so numbering starts at 1 in each test, and sets the
    ''' permission before frmMain is constructed and shown.
    ''' </summary>
    <SetUp>
    Public Sub OpenMainWindow()
        InsertProgramRequiredLookupData()
        gPermission = "Administrator"
        tag = "Rp" & Guid.NewGuid().ToString("N").Substring(0, 6)
        tempDir = Path.Combine(Path.GetTempPath(), tag)
        Directory.CreateDirectory(tempDir)
        company = 0
        count = 0
        main = New frmMain
        main.Show()
    End Sub

    <TearDown>
    Public Sub CloseMainWindow()
        ' Restores the permission global as well, so a test that changed it does not leak into the
        ' next one.
        main.Close()
        main.Dispose()
        gPermission = "Administrator"
        Directory.Delete(tempDir, True)
    End Sub

    ''' <summary>Opens a report from its Reports menu item and returns it.</summary>
    Private Function Open(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        ' DoEvents lets the click's pending window messages run before the MDI children are read;
        ' Last takes the newest open child of type T.
        item.PerformClick()
        Application.DoEvents()
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>Clicks an explorer bar item as a user does.</summary>
    Private Shared Sub ClickItem(ByVal bar As UltraExplorerBar, ByVal text As String)
        ' Explorer bar items are found as Button child controls by their exact text; First throws
        ' when no item has that text, which fails the test.
        Application.DoEvents()
        bar.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    ''' <summary>Clicks, in the given band's grid, the first row holding the text.</summary>
    Private Shared Sub ChooseRow(ByVal grid As UltraGrid, ByVal band As Integer, ByVal text As String)
        ' The band index picks the nth DataGridView inside the grid: 0 for the top rows and 1 for
        ' the rows beneath them, as the summary test uses it. The row is the first whose bound
        ' DataRow has any field whose string form equals the text exactly.
        Dim v As DataGridView = grid.Controls.OfType(Of DataGridView)()(band)
        Dim row As DataGridViewRow = v.Rows.Cast(Of DataGridViewRow)().First(
            Function(r) CType(r.DataBoundItem, DataRowView).Row.ItemArray.Any(Function(x) Convert.ToString(x) = text))
        ' OnCellMouseDown is protected, so reflection raises a left press on column 1 of that row;
        ' the form's own mouse handling then takes the row as chosen.
        GetType(DataGridView).GetMethod("OnCellMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v,
            {New DataGridViewCellMouseEventArgs(1, row.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
    End Sub

    ''' <summary>Print: the preview's page header and number of pages.</summary>
    Private Shared Function Preview(ByVal grid As UltraGrid, ByVal bar As UltraExplorerBar) As String
        ' The header comes from the grid's InitializePrint event, and the page count is the number
        ' of PictureBox controls found anywhere in the preview dialog. The result is
        ' "header|pages", for example "By Job View|1".
        Dim header As String = Nothing, pages As Integer = 0
        Dim h As EventHandler(Of CancelablePrintEventArgs) = Sub(s, e) header = e.DefaultLogicalPageLayoutInfo.PageHeader
        AddHandler grid.InitializePrint, h
        Using drv As New FormDriver
            drv.On("UltraPrintPreviewDialog", Sub(f)
                                                  ' The dialog is closed inside the action so the
                                                  ' Print click can return.
                                                  pages = Descend(f).OfType(Of PictureBox)().Count()
                                                  f.Close()
                                              End Sub)
            ClickItem(bar, "Print")
            ' Pending is 0 only when the registered form appeared and was handled.
            Assert.That(drv.Pending, [Is].EqualTo(0))
        End Using
        ' The handler is removed so a later Print in the same test does not write into this call's
        ' variables.
        RemoveHandler grid.InitializePrint, h
        Return header & "|" & pages
    End Function

    ''' <summary>Excel: saves through the form's save dialog and reads the .xls back.</summary>
    Private Function Excel(ByVal bar As UltraExplorerBar, ByVal dialog As SaveFileDialog) As List(Of String)
        ' The file name is set on the form's own SaveFileDialog before Excel is clicked, so when
        ' the dialog appears the driver only has to press Save.
        Dim file As String = Path.Combine(tempDir, Guid.NewGuid().ToString("N") & ".xls")
        dialog.FileName = file
        Using drv As New FormDriver
            drv.On("DialogForm", Sub(f) Descend(f).OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick())
            ClickItem(bar, "Excel")
            Assert.That(drv.Pending, [Is].EqualTo(0))
        End Using
        Return ReadXls(file)
    End Function

    ''' <summary>What the grid shows, through its exporter: one "a|b|c" line a row.</summary>
    Private Function Shown(ByVal exporter As ExcelExport.UltraGridExcelExporter, ByVal grid As UltraGrid) As List(Of String)
        ' Exports straight through the form's exporter with no dialog; the tests use it to read
        ' the grid again after switching its display format.
        Dim file As String = Path.Combine(tempDir, Guid.NewGuid().ToString("N") & ".xls")
        exporter.Export(grid, file)
        Return ReadXls(file)
    End Function

    ''' <summary>
    ''' Null rows are skipped, and each row's cells 0 to LastCellNum-1 are joined with "|", with a
    ''' missing cell as an empty string. A row whose first cell is empty therefore starts with "|",
    ''' as the summary export lines do.
    ''' </summary>
    Private Shared Function ReadXls(ByVal file As String) As List(Of String)
        Using fs As New FileStream(file, FileMode.Open, FileAccess.Read)
            Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
            Return Enumerable.Range(0, sheet.LastRowNum + 1).Select(Function(i) sheet.GetRow(i)).Where(Function(r) r IsNot Nothing) _
                .Select(Function(r) String.Join("|", Enumerable.Range(0, r.LastCellNum).Select(Function(c) If(r.GetCell(c) Is Nothing, "", r.GetCell(c).ToString())))).ToList()
        End Using
    End Function

    Private Shared Function Descend(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth first: each child comes before its own descendants, and the control passed in is
        ' not itself included.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descend(x)))
    End Function

    Private Shared Function Column(ByVal grid As UltraGrid, ByVal name As String) As List(Of String)
        ' Reads the named column of the DataSet's first table in table order, which need not match
        ' the grid's display order.
        Return CType(grid.DataSource, DataSet).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(name))).ToList()
    End Function

    ''' <summary>An employee of this test's employer company; its last name carries the tag.</summary>
    Private Function Employee(ByVal first As String, ByVal last As String) As Long
        ' The company is inserted once per test, with both its code and its name set to the tag
        ' and its type set to Employer.
        If company = 0 Then
            company = CLng(Db.Scalar("INSERT INTO xCompanies (CompanyCode, CompanyName, CompanyTypeID) VALUES (@p0, @p0, @p1); SELECT scope_identity()",
                                     tag, New clsApplicationDatabaseFunctions().CompanyTypeGetID("Employer")))
        End If
        count += 1
        ' The contact code is tag&count and the last name is last&tag, so searching for "Live"&tag
        ' matches this employee and no other test's.
        Return New clsApplicationDatabaseFunctions().ContactsInsert(tag & count, first, last & tag, "", "", "", "", "", True, 1, company, 1, 0, "", "")
    End Function

    ''' <summary>A clock event from the terminal, linked to the job when one is given.</summary>
    Private Shared Function Clock(ByVal contact As Long, ByVal at As DateTime, ByVal action As acAction, Optional ByVal job As Long = 0) As Long
        ' Both calls are the terminal's own routines; a job link is written only when a job id
        ' above 0 is given, and 0 is the default.
        Dim id As Long = SaveTransactionRecord(contact, at, action)
        If job > 0 Then SaveJobTransactionLink(job, id, at)
        Return id
    End Function

    ''' <summary>A job (code "J" + tag + n) and one job time sheet for it, clocked by the employee.</summary>
    Private Function Job(ByVal contact As Long, ByVal start As DateTime, ByVal [end] As DateTime, ByVal break As Integer, ByVal total As Integer) As Long
        ' Counting before the insert gives the code "J"&tag&count, and the same text is used as
        ' both JobCode and JobNumber. JobDate is the start's date.
        count += 1
        Dim jobID As Long = CLng(Db.Scalar("INSERT INTO tJobs (JobCode, JobNumber, JobDescription, JobDate, JobTotal) VALUES (@p0, @p0, @p1, @p2, @p3); SELECT scope_identity()",
                                           "J" & tag & count, "Job " & count, start.Date, total))
        ' Start Job and End Job transactions linked to the job, as the terminal records them.
        Clock(contact, start, acAction.Start_Job, jobID)
        Clock(contact, [end], acAction.End_Job, jobID)
        ' The sheet's total is taken as given and is not computed from start, end and break. For
        ' 08:00 to 16:30 with a 30 minute break, the callers pass 480.
        Return CLng(Db.Scalar("INSERT INTO tJobTimeSheet (JobID, JobTimeSheetStart, JobTimeSheetEnd, JobTimeSheetBreak, JobTimeSheetTotal) VALUES (@p0, @p1, @p2, @p3, @p4); SELECT scope_identity()",
                              jobID, start, [end], break, total))
    End Function

    Private Shared Sub TimeSheet(ByVal contact As Long, ByVal start As DateTime, ByVal normal As Integer, ByVal break As Integer, ByVal half As Integer, ByVal two As Integer, ByVal other As Integer, ByVal ot As Object)
        ' Start time is used for both start and end, and normal is used for both the shift total
        ' and the normal time (@p2 twice). A Nothing overtime is written as DBNull, and SELECT 0
        ' gives Scalar a value to return.
        Db.Scalar("INSERT INTO tTimeSheet (ContactID, TimeSheetStartTime, TimeSheetEndTime, TimeSheetShiftTotal, TimeSheetBreakTotal, TimeSheetNormalTime, TimeSheetOneHalfTimes, TimeSheetTwoTimes, TimeSheetOtherTime, TimeSheetOverTime) " &
                  "VALUES (@p0, @p1, @p1, @p2, @p3, @p2, @p4, @p5, @p6, @p7); SELECT 0", contact, start, normal, break, half, two, other, If(ot, DBNull.Value))
    End Sub

#End Region

#Region "Jobs"

    <Test>
    Public Sub LiveDataListsTransactionsByNameAndDatesAndPrints()
        Dim d As New DateTime(2031, 5, 6)
        Dim ann As Long = Employee("Ann", "Live")
        Clock(ann, d.AddHours(7), acAction.Start_Shift)
        Clock(ann, d.AddDays(1).AddHours(12), acAction.Start_Break)
        Clock(ann, d.AddDays(2).AddHours(8), acAction.End_Shift)
        Clock(Employee("Ben", "Other"), d.AddHours(9), acAction.Start_Shift)

        Dim frm = Open(Of frmByLiveDataView)(main.mnuLiveData)
        frm.txtName.Text = "Live" & tag
        ' From 15:00 on the 6th still takes the 07:00 event, and To at midnight on the 7th still
        ' takes 12:00 on the 7th, so only the pickers' dates count. The 8th's End Shift falls
        ' outside the range, and Ben is excluded by name.
        frm.dtDateFrom.Value = d.AddHours(15)
        frm.dtDateTo.Value = d.AddDays(1)
        frm.btnSearch.PerformClick()
        Dim rows = CType(frm.dg.DataSource, DataSet).Tables(0).Rows.Cast(Of DataRow)()
        Assert.That(rows.Select(Function(r) r("Name") & "|" & CDate(r("TransactionDateTime")).ToString("dd/MM HH:mm") & "|" & r("TransactionTypeDescription")),
                    [Is].EqualTo({"Live" & tag & ", Ann|06/05 07:00|Start Shift", "Live" & tag & ", Ann|07/05 12:00|Start Break"}))
        ' One page for the two rows.
        Assert.That(Preview(frm.dg, frm.UltraExplorerBar1), Does.EndWith("|1"))

        ' Cancel both closes and disposes the report.
        ClickItem(frm.UltraExplorerBar1, "Cancel")
        Assert.That(frm.IsDisposed, [Is].True)
    End Sub

    <Test>
    Public Sub ByJobsFiltersEditsTheJobsTransactionsDeletesPrintsAndExports()
        Dim d As New DateTime(2031, 6, 2)
        Dim ann As Long = Employee("Ann", "Jobs")
        ' Ann is contact 1 and her job is 2, with 8:00 to 16:30 less a 30 minute break giving 480.
        ' Ben is contact 3 with job 4, three days later.
        Dim sheet As Long = Job(ann, d.AddHours(8), d.AddHours(16.5), 30, 480)
        Job(Employee("Ben", "Later"), d.AddDays(3).AddHours(8), d.AddDays(3).AddHours(9), 0, 60)
        Dim code As String = "J" & tag & 2

        Dim frm = Open(Of frmByJobsView)(main.mnuByJobs)
        frm.txtJobCode.Text = tag
        frm.dtFrom.Value = d
        frm.dtTo.Value = d.AddDays(1)
        frm.btnSearch.PerformClick()
        ' The code filter matches part of a code, and the 2nd to 3rd June range leaves out Ben's
        ' job on the 5th.
        Assert.That(Column(frm.dg, "JobCode"), [Is].EqualTo({code}))
        frm.txtName.Text = "Later" & tag
        frm.dtTo.Value = d.AddDays(7)
        frm.btnSearch.PerformClick()
        ' The name filter together with a week's range leaves only Ben's job 4.
        Assert.That(Column(frm.dg, "JobCode"), [Is].EqualTo({"J" & tag & 4}))
        frm.txtName.Text = ""
        frm.dtTo.Value = d.AddDays(1)
        frm.btnSearch.PerformClick()

        ' The export shows the total of 480 minutes as 8:00.
        Assert.That(Preview(frm.dg, frm.UltraExplorerBar1), [Is].EqualTo("By Job View|1"))
        Assert.That(Excel(frm.UltraExplorerBar1, frm.SaveFileDialog1), [Is].EqualTo(
            {"Job Code|Description|Name|Start|End|Total Hrs", code & "|Job 2|Jobs" & tag & ", Ann|02/06/2031 08:00:00|02/06/2031 16:30:00|8:00"}))

        ' Edit with no row chosen opens nothing; with the row, frmByJobEdit lists the job's start and
        ' end, the end is moved to 17:00 (total rewritten), then the start is deleted.
        Dim listed As New List(Of String)
        ' With no row chosen, frmByJobEdit never appears, so its registration stays pending.
        Using drv As New FormDriver
            drv.On("frmByJobEdit", Sub(f) f.Close())
            ClickItem(frm.UltraExplorerBar1, "Edit")
            Assert.That(drv.Pending, [Is].EqualTo(1))
        End Using
        ChooseRow(frm.dg, 0, code)
        Using drv As New FormDriver
            ' The edit form lists the job's transactions, moves End Job to 17:00 through
            ' frmTransactionAddEdit, and then deletes Start Job after the confirmation message.
            ' The second listing leaves End Job only.
            drv.On("frmByJobEdit", Sub(f)
                                       Dim ed = CType(f, frmByJobEdit)
                                       listed.AddRange(Column(ed.dg, "TransactionTypeDescription"))
                                       ChooseRow(ed.dg, 0, "End Job")
                                       ClickItem(ed.UltraExplorerBar1, "Edit")
                                       ChooseRow(ed.dg, 0, "Start Job")
                                       ClickItem(ed.UltraExplorerBar1, "Delete")
                                       listed.AddRange(Column(ed.dg, "TransactionTypeDescription"))
                                       f.Close()
                                   End Sub)
            drv.On("frmTransactionAddEdit", Sub(f)
                                                CType(f, frmTransactionAddEdit).dtTime.Value = d.AddHours(17)
                                                CType(f, frmTransactionAddEdit).btnSave.PerformClick()
                                            End Sub)
            ClickItem(frm.UltraExplorerBar1, "Edit")
            Assert.That(drv.Pending, [Is].EqualTo(0))
            Assert.That(drv.Messages, [Is].EqualTo({"You are about to delete a record do you want to proceed? This will perminantly delete the record."}))
        End Using
        ' Two rows before the delete and one after it.
        Assert.That(listed, [Is].EqualTo({"Start Job", "End Job", "End Job"}))
        Dim row As DataRow = Db.Rows("SELECT JobTimeSheetEnd, JobTimeSheetTotal FROM tJobTimeSheet WHERE JobTimeSheetID = @p0", sheet).Rows(0)
        ' The rewritten total is 17:00 minus 08:00, which is 540 minutes, less the 30 minute
        ' break, giving 510.
        Assert.That(row.ItemArray, [Is].EqualTo(New Object() {d.AddHours(17), 510}))
        ' Only the moved 17:00 transaction remains linked to the job.
        Assert.That(Db.Rows("SELECT t.TransactionDateTime FROM tTransactions t INNER JOIN tlnkJobTransactions l ON t.TransactionID = l.TransactionID INNER JOIN tJobs j ON l.JobID = j.JobID WHERE j.JobCode = @p0", code) _
                    .Rows.Cast(Of DataRow)().Select(Function(r) r(0)), [Is].EqualTo({d.AddHours(17)}))
    End Sub

    <Test>
    Public Sub JobSummaryShowsJobsWithTheirTimeSheetsBeneathEditsPrintsAndExports()
        Dim d As New DateTime(2031, 7, 7)
        ' Ann is contact 1 with job 2, and 08:00 to 17:00 less 30 gives 510. Ben is contact 3 with
        ' job 4.
        Dim sheet As Long = Job(Employee("Ann", "Sum"), d.AddHours(8), d.AddHours(17), 30, 510)
        Dim benSheet As Long = Job(Employee("Ben", "Sum"), d.AddHours(9), d.AddHours(10), 0, 60)
        Dim code As String = "J" & tag & 2

        Dim frm = Open(Of frmByJobSummaryView)(main.mnuJobSummary)
        frm.txtJobCode.Text = tag
        frm.dtFrom.Value = d
        frm.dtTo.Value = d
        ' A range of From and To on the same date still takes that day's jobs.
        frm.btnSearch.PerformClick()
        Dim ds = CType(frm.dg.DataSource, DataSet)
        ' Table 1 holds the time sheets and is joined back to the jobs in table 0 by JobID;
        ' EquivalentTo ignores the row order.
        Assert.That(ds.Tables(1).Rows.Cast(Of DataRow)().Select(Function(r) ds.Tables(0).Select("JobID = " & r("JobID"))(0)("JobCode") & "|" & r("Name")),
                    [Is].EquivalentTo({code & "|Sum" & tag & ", Ann", "J" & tag & 4 & "|Sum" & tag & ", Ben"}))

        ' Edit on a job row asks for a daily entry; on a time sheet row beneath it opens that sheet.
        Dim edited As Long = 0
        Using drv As New FormDriver
            drv.On("frmByJobEdit", Sub(f)
                                       ' Records the global sheet id that the edit form was opened
                                       ' with.
                                       edited = gJobTimeSheetID
                                       f.Close()
                                   End Sub)
            ' With only a job row chosen, Edit shows a message instead of a form. Choosing the job
            ' and then Ann's sheet in band 1 opens the form.
            ChooseRow(frm.dg, 0, code)
            ClickItem(frm.UltraExplorerBar1, "Edit")
            Assert.That(drv.Messages, [Is].EqualTo({"Please select a daily entry to edit"}))
            ChooseRow(frm.dg, 0, code)
            ChooseRow(frm.dg, 1, "Sum" & tag & ", Ann")
            ClickItem(frm.UltraExplorerBar1, "Edit")
            Assert.That(drv.Pending, [Is].EqualTo(0))
        End Using
        Assert.That(edited, [Is].EqualTo(sheet))

        Assert.That(Preview(frm.dg, frm.UltraExplorerBar1), Does.StartWith("By Job View|"))
        Dim lines = Excel(frm.UltraExplorerBar1, frm.SaveFileDialog1)
        ' A job row starts with an empty cell, then code, description, date and the total of 510
        ' as 8:30. The child header and Ann's sheet follow beneath it.
        Dim at As Integer = lines.FindIndex(Function(l) l.StartsWith("|" & code & "|"))
        Assert.That(lines.Skip(at).Take(3), [Is].EqualTo(
            {"|" & code & "|Job 2|07/07/2031 00:00:00|8:30", "|Name|Start|End|Daily Hrs", "|Sum" & tag & ", Ann|07/07/2031 08:00:00|07/07/2031 17:00:00|8:30"}))

        ' A time sheet whose job has been made inactive still lets the active jobs load.
        Db.Scalar("UPDATE tJobs SET JobIsActive = 0 WHERE JobID = (SELECT JobID FROM tJobTimeSheet WHERE JobTimeSheetID = @p0); SELECT 0", benSheet)
        ' Searching again after Ben's job is made inactive shows Ann's job and not Ben's.
        frm.btnSearch.PerformClick()
        Dim jobs = CType(frm.dg.DataSource, DataSet).Tables(0)
        Assert.That({jobs.Select("JobCode = '" & code & "'").Length, jobs.Select("JobCode = 'J" & tag & 4 & "'").Length}, [Is].EqualTo({1, 0}))
    End Sub

    <Test>
    Public Sub WeeklyShowsSevenDaysFromTheDatePrintsAndExports()
        Dim d As New DateTime(2031, 9, 3)
        ' Ann has one sheet on the second day at 07:00 with 480 normal minutes and a 30 minute
        ' break; Ben has none but is still listed with zeros.
        TimeSheet(Employee("Ann", "Week"), d.AddDays(1).AddHours(7), 480, 30, 0, 0, 0, Nothing)
        Employee("Ben", "Week")

        Dim frm = Open(Of frmByWeeklyView)(main.mnuWeekly)
        frm.txtName.Text = "Week" & tag
        frm.dtDate.Value = d
        frm.btnSearch.PerformClick()
        ' After a search the bar offers Send To.
        Assert.That(frm.UltraExplorerBar1.Controls.OfType(Of Button)().Select(Function(b) b.Text), Has.Member("Send To"))
        Assert.That(Preview(frm.dg, frm.UltraExplorerBar1), [Is].EqualTo("By Weekly View|1"))
        ' The day columns are headed by weekday names starting at the chosen date's weekday.
        Dim days = String.Join("|", Enumerable.Range(0, 7).Select(Function(i) d.AddDays(i).DayOfWeek.ToString()))
        ' Ann's payable of 8:00 is normal 480 plus 0 for 1 half plus a null overtime.
        Assert.That(Excel(frm.UltraExplorerBar1, frm.SaveFileDialog1), [Is].EqualTo(
            {"Code|Name|" & days & "|1 half|2 times|OverTime|Other|Break|Payable (hrs)",
             tag & 1 & "|Week" & tag & ", Ann|0:00|8:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:30|8:00",
             tag & 2 & "|Week" & tag & ",Ben|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00|0:00"}))
    End Sub

#End Region

#Region "Rules"

    <Test>
    Public Sub JobGridsShowMinutesAsHoursOrHoursAndMinutes()
        Dim d As New DateTime(2031, 8, 4)
        Dim ann As Long = Employee("Ann", "Conv")
        ' One job an hour apart for each total, all on the same date. Decimal hours are
        ' minutes/60: 61 gives 1.0167, shown as 1.02; 1505 gives 25.083, shown as 25.08; 1505 as
        ' hours and minutes is 25:05.
        Dim minutes = {0, 61, 90, 100, 480, 1505}
        For i = 0 To minutes.Length - 1
            Job(ann, d.AddHours(i), d.AddHours(i + 1), 0, minutes(i))
        Next
        Dim hoursMinutes = {"0:00", "1:01", "1:30", "1:40", "8:00", "25:05"}
        Dim hours = {"0.00", "1.02", "1.5", "1.67", "8.00", "25.08"}

        Dim byJobs = Open(Of frmByJobsView)(main.mnuByJobs)
        byJobs.txtJobCode.Text = tag
        byJobs.dtFrom.Value = d
        byJobs.dtTo.Value = d
        byJobs.btnSearch.PerformClick()
        Dim summary = Open(Of frmByJobSummaryView)(main.mnuJobSummary)
        summary.txtJobCode.Text = tag
        summary.dtFrom.Value = d
        summary.dtTo.Value = d
        summary.btnSearch.PerformClick()
        For Each expected In {hoursMinutes, hours}
            ' By jobs: the last column is the total; job summary: each job's total, and the same
            ' again for its one time sheet beneath.
            Assert.That(Shown(byJobs.UltraGridExcelExporter1, byJobs.dg).Skip(1).Select(Function(l) l.Split("|"c).Last()), [Is].EqualTo(expected))
            ' Keeps the job rows (containing "|J"&tag) and the sheet rows (containing "Conv"&tag),
            ' so each total appears twice: first the job's, then its sheet's.
            Dim lines = Shown(summary.UltraGridExcelExporter1, summary.dg).Where(Function(l) l.Contains("|J" & tag) OrElse l.Contains("Conv" & tag)).ToList()
            Assert.That(lines.Select(Function(l) l.Split("|"c).Last()), [Is].EqualTo(expected.SelectMany(Function(x) {x, x})))
            ' Unchecking switches both grids to decimal hours for the loop's second pass.
            byJobs.chkViewHrMin.Checked = False
            summary.chkViewHrMin.Checked = False
        Next
    End Sub

    <Test>
    Public Sub WeeklyTotalsAndPayableHoursComeFromTheSevenDaysTimeSheets()
        Dim d As New DateTime(2031, 10, 6)
        Dim ann As Long = Employee("Ann", "Pay")
        ' The week runs from d to d+6. Normal minutes come to 450 on day 1, 480+60=540 (9:00) on
        ' day 3 and 100 (1:40) on day 7. 1 half is 60+30=90; overtime is 20+10=30, with null
        ' counted as 0. Break is 30+45+15=90. Payable is 1090+90+30=1210, which is 20:10.
        TimeSheet(ann, d.AddHours(-1), 999, 99, 99, 99, 99, 99)                      ' the day before: left out
        TimeSheet(ann, d.AddHours(6), 450, 30, 60, 0, 0, Nothing)                     ' day 1, no overtime
        TimeSheet(ann, d.AddDays(2).AddHours(6), 480, 45, 0, 30, 15, 20)              ' day 3
        TimeSheet(ann, d.AddDays(2).AddHours(15), 60, 15, 30, 0, 0, Nothing)          ' day 3 again: added to the first
        TimeSheet(ann, d.AddDays(6).AddHours(23), 100, 0, 0, 0, 0, 10)               ' day 7, late
        TimeSheet(ann, d.AddDays(7).AddMinutes(30), 999, 99, 99, 99, 99, 99)         ' the day after: left out

        Dim frm = Open(Of frmByWeeklyView)(main.mnuWeekly)
        frm.txtName.Text = "Pay" & tag
        frm.dtDate.Value = d
        frm.btnSearch.PerformClick()
        ' Days 1-7, then 1 half, 2 times, overtime, other, break and payable (normal + 1 half + overtime).
        Assert.That(Shown(frm.UltraGridExcelExporter1, frm.dg)(1), [Is].EqualTo(
            tag & 1 & "|Pay" & tag & ", Ann|7:30|0:00|9:00|0:00|0:00|0:00|1:40|1:30|0:30|0:30|0:15|1:30|20:10"))
        frm.chkViewHrMin.Checked = False
        ' In decimal hours the same totals drop trailing zeros: 1210/60 is 20.17, and 450 minutes
        ' is 7.5.
        Assert.That(Shown(frm.UltraGridExcelExporter1, frm.dg)(1), [Is].EqualTo(
            tag & 1 & "|Pay" & tag & ", Ann|7.5|0|9|0|0|0|1.67|1.5|0.5|0.5|0.25|1.5|20.17"))
    End Sub

    <Test>
    Public Sub EditingAJobStartRewritesTheTotalLessTheBreak()
        Dim d As New DateTime(2031, 11, 3)
        ' 08:00 to 16:30 is 510 minutes, less a 45 minute break, giving 465.
        Dim sheet As Long = Job(Employee("Ann", "Edit"), d.AddHours(8), d.AddHours(16.5), 45, 465)
        ' frmTransactionAddEdit takes no arguments, so the sheet and transaction ids are set
        ' through globals before it is constructed.
        gJobTimeSheetID = sheet
        ' Picks the Start Job transaction by its time and its type description.
        gTransactionID = CLng(Db.Scalar("SELECT t.TransactionID FROM tTransactions t INNER JOIN tTransactionTypes y ON t.TransactionTypeID = y.TransactionTypeID " &
                                        "WHERE t.TransactionDateTime = @p0 AND y.TransactionTypeDescription = 'Start Job'", d.AddHours(8)))
        Using drv As New FormDriver
            drv.On("frmTransactionAddEdit", Sub(f)
                                                CType(f, frmTransactionAddEdit).dtTime.Value = d.AddHours(7.25)
                                                CType(f, frmTransactionAddEdit).btnSave.PerformClick()
                                            End Sub)
            ' ShowDialog blocks while the driver's action sets the time to 07:15 and saves.
            Call New frmTransactionAddEdit().ShowDialog()
        End Using
        ' Cleared so later tests do not open an existing transaction.
        gTransactionID = 0
        Dim row As DataRow = Db.Rows("SELECT JobTimeSheetStart, JobTimeSheetTotal, JobTimeSheetComment FROM tJobTimeSheet WHERE JobTimeSheetID = @p0", sheet).Rows(0)
        ' 16:30 minus 07:15 is 555 minutes, less the 45 minute break, giving 510, and the sheet's
        ' comment is set to "Job Entry Updated".
        Assert.That(row.ItemArray, [Is].EqualTo(New Object() {d.AddHours(7.25), 510, "Job Entry Updated"}))
    End Sub

#End Region
End Class
