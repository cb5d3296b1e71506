Imports System.Reflection

''' <summary>
''' The clock terminal (jobs 6-11): a shift and a job clocked through frmUserInterface's own forms,
''' and the rules they rest on: the action buttons from the day's last action, the job link, the
''' announcement rotation, the time-sheet pair of entries and its edit, and the leave spans.
''' </summary>
<TestFixture>
Public Class TerminalTests
    ''' <summary>
    ''' One shared instance inserts every announcement in this fixture.
    ''' </summary>
    Private Shared ReadOnly ta As New clsTimeAndattendanceSystem
    ''' <summary>
    ''' Whole seconds since year one, folded into the range 60,000,000 to 68,999,999, so each run
    ''' starts its codes at a different point; for example, a remainder of 123,456 after Mod
    ''' 9,000,000 gives 60,123,456.
    ''' </summary>
    Private Shared nextCode As Long = 60000000 + (Now.Ticks \ 10000000) Mod 9000000
    ''' <summary>
    ''' Set once by the fixture setup; NewEmployee attaches each new contact to this company.
    ''' </summary>
    Private companyID As Long

    <OneTimeSetUp>
    Public Sub AddAnEmployerAndTodaysAnnouncements()
        InsertProgramRequiredLookupData()
        ' The employer type is looked up by name, so it must already exist after the lookup data
        ' is inserted.
        Dim employer As Object = Db.Scalar("SELECT CompanyTypeID FROM xCompanyTypes WHERE CompanyTypeName = 'Employer'")
        ' @p0 serves as both code and name, and SELECT scope_identity() returns the new row's ID
        ' through Db.Scalar.
        companyID = CLng(Db.Scalar("INSERT INTO xCompanies (CompanyCode, CompanyName, CompanyTypeID) VALUES (@p0, @p0, @p1); SELECT scope_identity()", "T" & nextCode, employer))
        For Each m In {"Terminal notice one ", "Terminal notice two "}
            ' Two general, active announcements dated today to tomorrow give the terminal
            ' something to rotate through in the keypad test.
            ta.AnnouncementInsert(0, Nothing, True, m & nextCode, Today, Today.AddDays(1))
        Next
    End Sub

    Private Function NewEmployee(ByVal first As String) As (ID As Long, Code As String)
        ' Bumped before use, so each call gets a new code that differs from the one the company
        ' took.
        nextCode += 1
        Dim code As String = nextCode.ToString()
        Dim id As Long = CLng(Db.Scalar("INSERT INTO xContacts (ContactCode, ContactFirstName, ContactLastName, SalutationID, CompanyID, DepartmentID) " &
                                        "VALUES (@p0, @p1, 'Tester', 1, @p2, 1); SELECT scope_identity()", code, first, companyID))
        Return (id, code)
    End Function

    Private Shared Function NewJob(ByVal code As String) As Long
        ' The code is stored as both JobCode and JobNumber; the keypad test types it to pick the
        ' job.
        Return CLng(Db.Scalar("INSERT INTO tJobs (JobCode, JobNumber, JobDescription) VALUES (@p0, @p0, 'Terminal test'); SELECT scope_identity()", code))
    End Function

    ''' <summary>Presses the keys of the text on a keyboard form, then Enter.</summary>
    Private Shared Sub Press(ByVal f As Form, ByVal text As String)
        ' Each character maps to a button named btn plus that character, so only characters the
        ' keyboard form has a button for can be pressed.
        For Each ch As Char In text
            FormDriver.Click(f, "btn" & ch)
        Next
        FormDriver.Click(f, "btnEnter")
    End Sub

    <Test>
    Public Sub TerminalClocksAShiftAndAJobFromTheKeypad()
        Dim emp = NewEmployee("Tess")
        Dim jobCode As String = "TJ" & emp.Code
        Dim jobID As Long = NewJob(jobCode)
        Dim ui As New frmUserInterface
        Dim msgs As New List(Of String), shown As New List(Of String), keys As New List(Of String)
        Dim onSite As Object = Nothing
        ' Records the terminal's message and announcement each time a keypad opens, then types the
        ' given code if there is one.
        Dim note As Action(Of Form, String) = Sub(f, typed)
                                                  msgs.Add(ui.lblMsg.Text)
                                                  shown.Add(ui.lblAnnouncement.Text)
                                                  If typed IsNot Nothing Then Press(f, typed)
                                              End Sub
        Using drv As New FormDriver
            ' First keypad: it checks the editing keys (4, 2, Back, 7 leaves "47", and Clear
            ' empties the field), then enters the code with a leading 1, which is expected to
            ' match no contact.
            drv.On("frmNumericKeyBoard", Sub(f)
                                             note(f, Nothing)
                                             For Each k In {"btn4", "btn2", "btnBack", "btn7"}
                                                 FormDriver.Click(f, k)
                                             Next
                                             keys.Add(FormDriver.Find(f, "txtData").Text)
                                             FormDriver.Click(f, "btnClear")
                                             keys.Add(FormDriver.Find(f, "txtData").Text)
                                             Press(f, "1" & emp.Code)
                                         End Sub)
            ' The unknown code brought the terminal back to the keypad; now the real code is
            ' typed.
            drv.On("frmNumericKeyBoard", Sub(f) note(f, emp.Code))
            drv.On("frmActionSelect", Sub(f) FormDriver.Click(f, "btnStartShift"))
            drv.On("frmNumericKeyBoard", Sub(f)
                                             ' Read while the shift is running: Start Shift must
                                             ' already have put the contact on site.
                                             onSite = Db.Scalar("SELECT COUNT(*) FROM tContactOnSite WHERE ContactID = @p0 AND ContactOnSiteIsOnSite = 1", emp.ID)
                                             note(f, emp.Code)
                                         End Sub)
            drv.On("frmActionSelect", Sub(f) FormDriver.Click(f, "btnSelectJob"))
            ' A job code that no job has; the terminal reports it and opens the alpha keyboard
            ' again.
            drv.On("frmAlphaKeyBoard", Sub(f) Press(f, "NOJOB" & emp.Code))
            drv.On("frmAlphaKeyBoard", Sub(f) note(f, jobCode))
            drv.On("frmJobActionSelect", Sub(f) FormDriver.Click(f, "btnStartJob"))
            drv.On("frmNumericKeyBoard", Sub(f) note(f, emp.Code))
            drv.On("frmActionSelect", Sub(f) FormDriver.Click(f, "btnEndShift"))
            ' Last keypad: its message is the End Shift one; Cancel closes it, and the terminal's
            ' own close is posted to run after that.
            drv.On("frmNumericKeyBoard", Sub(f)
                                             note(f, Nothing)
                                             FormDriver.Click(f, "btnCancel")
                                             ui.BeginInvoke(New MethodInvoker(AddressOf ui.Close))
                                         End Sub)
            ' Blocks until the terminal closes; the driver runs each queued step as its form
            ' appears, so the queue order must match the order in which the terminal opens its
            ' forms.
            ui.ShowDialog()
            ' The terminal re-arms its timer after each dialog, and the timer is not one of the form's
            ' components, so it is disposed here: no keypad of this run opens in a later test.
            CType(GetType(frmUserInterface).GetProperty("tmrTimer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ui), Timer).Dispose()
            ui.Dispose()
            ' No step left means every form in the sequence appeared.
            Assert.That(drv.Pending, [Is].EqualTo(0))
        End Using

        ' Back removed the 2, and Clear left the field empty.
        Assert.That(keys, [Is].EqualTo({"47", ""}))
        Dim name As String = "Tester, Tess - "
        ' The indexes follow the calls to note: 0 is the first keypad, 1 follows the unknown code,
        ' 2 follows Start Shift, 3 is the alpha form after the bad job, 4 follows Start Job and 5
        ' follows End Shift.
        Assert.That(msgs(0), [Is].Empty)
        Assert.That(msgs(1), [Is].Empty, "an unknown code goes back to the keypad")
        Assert.That(msgs(2), Does.StartWith(name & "Start Shift - " & Format(Today, "dd/MM/yyyy")))
        Assert.That(msgs(3), [Is].EqualTo("Job entered is invalid"))
        Assert.That(msgs(4), Does.StartWith(name & "Start Job (Job No. " & jobCode & ") - "))
        Assert.That(msgs(5), Does.StartWith(name & "End Shift - "))
        ' The next of today's announcements each time the terminal comes back to the keypad.
        Assert.That(shown(1), [Is].Not.EqualTo(shown(0)))
        Assert.That(shown(2), [Is].Not.EqualTo(shown(1)))

        Dim trans As DataTable = Db.Rows("SELECT t.TransactionID, y.TransactionTypeDescription FROM tTransactions t INNER JOIN tTransactionTypes y ON t.TransactionTypeID = y.TransactionTypeID " &
                                         "WHERE t.ContactID = @p0 ORDER BY t.TransactionID", emp.ID)
        ' Exactly three transactions, in order: the unknown contact code and the bad job code
        ' wrote none.
        Assert.That(trans.Rows.Cast(Of DataRow)().Select(Function(r) r(1)), [Is].EqualTo({"Start Shift", "Start Job", "End Shift"}))
        ' The second transaction, Start Job, is linked to the job created for this test.
        Assert.That(Db.Scalar("SELECT JobID FROM tlnkJobTransactions WHERE TransactionID = @p0", trans.Rows(1)(0)), [Is].EqualTo(jobID))

        ' Start Shift put the contact on site; End Shift took them off with the time they left.
        Assert.That(CInt(onSite), [Is].EqualTo(1))
        ' Single fails on zero or several rows, so End Shift must have updated the on-site row
        ' rather than added another.
        Dim site As DataRow = Db.Rows("SELECT ContactOnSiteIsOnSite, ContactOnSiteLeftSiteDate FROM tContactOnSite WHERE ContactID = @p0", emp.ID).Rows.Cast(Of DataRow).Single()
        Assert.That(CBool(site(0)), [Is].False)
        Assert.That(site(1), [Is].Not.EqualTo(DBNull.Value))
    End Sub

    ''' <summary>The clock buttons frmActionSelect enables for gContactID, by name.</summary>
    Private Shared Function EnabledClockButtons() As String
        ' The enabled button names are joined by spaces in this fixed order, so a test compares a
        ' single string.
        Dim names As String = ""
        Using drv As New FormDriver
            drv.On("frmActionSelect", Sub(f)
                                          names = String.Join(" ", {"btnStartShift", "btnEndShift", "btnStartBreak", "btnEndBreak"}.Where(Function(n) FormDriver.Find(f, n).Enabled))
                                          ' Cancel closes the form, so the ShowDialog below
                                          ' returns.
                                          FormDriver.Click(f, "btnCancel")
                                      End Sub)
            Using frm As New frmActionSelect
                frm.ShowDialog()
            End Using
        End Using
        Return names
    End Function

    <Test>
    Public Sub ActionButtonsFollowTheLastShiftOrBreakOfTheDay()
        Dim emp = NewEmployee("Abe")
        ' frmActionSelect reads the contact from this global.
        gContactID = emp.ID
        Assert.That(EnabledClockButtons(), [Is].EqualTo("btnStartShift"), "nothing yet today")
        ' Each event is recorded at its own time of today, as the terminal writes it; a job event does not count.
        Dim types As New clsTimeAndattendanceSystem
        ' Each pair holds a transaction type and the buttons expected once it is the day's newest
        ' event.
        Dim steps = {("Start Shift", "btnEndShift btnStartBreak"),
                     ("Start Job", "btnEndShift btnStartBreak"),
                     ("Start Break", "btnEndShift btnEndBreak"),
                     ("End Break", "btnEndShift btnStartBreak"),
                     ("End Shift", "btnStartShift")}
        For i As Integer = 0 To steps.Length - 1
            ' The times are 00:10, 00:20 and so on up to 00:50 today, so each row is later than
            ' the one before; for example, i = 2 records Start Break at 00:30.
            Dim recorded As Date = Today.AddMinutes(10 * (i + 1))
            ' TransactionDate gets the same value as the time; the trailing SELECT 1 gives Db.Rows
            ' the result table it reads Tables(0) from.
            Db.Rows("INSERT INTO tTransactions (ContactID, TransactionDateTime, TransactionTypeID, TransactionIsActive, TransactionDate, TransactionComment, TransactionIsImported) " &
                    "VALUES (@p0, @p1, @p2, 1, @p1, 'Valid', 0); SELECT 1", emp.ID, recorded, types.TransactionTypeGetID(steps(i).Item1))
            ' Checked after each insert, so every step sees only the rows up to and including it.
            Assert.That(EnabledClockButtons(), [Is].EqualTo(steps(i).Item2), "after " & steps(i).Item1)
        Next
    End Sub

    <Test>
    Public Sub AnnouncementsRotateThroughTodaysGeneralOnes()
        Dim emp = NewEmployee("Ann")
        ' General and active, begun two days ago and ending an hour into today, so it counts as
        ' one of today's.
        Dim first As Long = ta.AnnouncementInsert(0, Nothing, True, "Rotation first " & emp.Code, Today.AddDays(-2), Today.AddHours(1))
        ' Tied to this contact, so the general rotation skips it.
        ta.AnnouncementInsert(0, emp.ID, True, "Rotation private " & emp.Code, Today, Today.AddDays(1))
        ' Ended one second before today began.
        ta.AnnouncementInsert(0, Nothing, True, "Rotation over " & emp.Code, Today.AddDays(-3), Today.AddSeconds(-1))
        ' Inactive, though dated for today.
        ta.AnnouncementInsert(0, Nothing, False, "Rotation inactive " & emp.Code, Today, Today.AddDays(1))
        ' Starts at 23:00 today; it still counts as today's although it has not begun.
        Dim last As Long = ta.AnnouncementInsert(0, Nothing, True, "Rotation last " & emp.Code, Today.AddHours(23), Today.AddDays(5))

        ' Set one below first, so the rotation's next announcement is first.
        gMessageID = first - 1
        Assert.That(GetDailyMessage(""), [Is].EqualTo("Rotation first " & emp.Code))
        Assert.That(GetDailyMessage(""), [Is].EqualTo("Rotation last " & emp.Code), "one for a contact, past or inactive is skipped")
        Assert.That(gMessageID, [Is].EqualTo(last))
        ' After the newest one the rotation starts again from the oldest of today.
        Assert.That(GetDailyMessage(""), [Is].Not.Empty)
        ' The setup's two announcements are older than first and still run today, so the wrap
        ' lands at or before first.
        Assert.That(gMessageID, [Is].LessThanOrEqualTo(first))
    End Sub

    <Test>
    Public Sub TimeSheetAddWritesAStartAndAnEndEntryAndEditMovesOne()
        Dim emp = NewEmployee("Pat")
        gContactID = emp.ID
        Dim defaults As String = ""
        Dim editOpen As Boolean = True
        Using drv As New FormDriver
            ' Adds a break, picks its 08:00 start and edits it, then adds a shift; each press
            ' opens a frmTransactionUserAddEdit that the next steps in the queue answer.
            drv.On("frmTimeSheetEnter", Sub(f)
                                            Dim sheet = CType(f, frmTimeSheetEnter)
                                            sheet.btnAdd.PerformClick()
                                            ' At this point the only 08:00 row is the break's
                                            ' start, because the shift has not been added yet.
                                            Pick(sheet, Function(r) CDate(r("TransactionDateTime")).Hour = 8)
                                            sheet.btnEdit.PerformClick()
                                            sheet.btnAdd.PerformClick()
                                            sheet.Close()
                                        End Sub)
            drv.On("frmTransactionUserAddEdit", Sub(f)
                                                    Dim t = CType(f, frmTransactionUserAddEdit)
                                                    ' Captures the defaults a new entry opens with,
                                                    ' before anything is changed.
                                                    defaults = t.cmbHours.Value & ":" & t.cmbMinutes.Value & "-" & t.cmbHoursEnd.Value & ":" & t.cmbMinsEnd.Value
                                                    t.cmbAction.Value = "Break"
                                                    ' The keypad writes into the time combo that last had the focus.
                                                    t.cmbHoursEnd.Focus()
                                                    t.btnKeyboard.PerformClick()
                                                    ' Saved with the default start, so the break runs
                                                    ' from 08:00 to 13:00.
                                                    t.btnSave.PerformClick()
                                                    t.Close()
                                                End Sub)
            drv.On("frmNumericKeyBoard", Sub(f) Press(f, "13"))
            drv.On("frmTransactionUserAddEdit", Sub(f)
                                                    Dim t = CType(f, frmTransactionUserAddEdit)
                                                    ' The edit moves the start: hour 9 from the keypad
                                                    ' and minutes 45 give 09:45.
                                                    t.cmbHours.Focus()
                                                    t.btnKeyboard.PerformClick()
                                                    t.cmbMinutes.Value = "45"
                                                    t.btnSave.PerformClick()
                                                    ' Read after Save and before Close: False shows that
                                                    ' Save closed the edit form itself.
                                                    editOpen = t.Visible
                                                    t.Close()
                                                End Sub)
            drv.On("frmNumericKeyBoard", Sub(f) Press(f, "9"))
            ' A shift that ends at midnight: hour 24 is the next day's 00:00.
            drv.On("frmTransactionUserAddEdit", Sub(f)
                                                    Dim t = CType(f, frmTransactionUserAddEdit)
                                                    ' The shift keeps the default 08:00 start.
                                                    t.cmbAction.Value = "Shift"
                                                    t.cmbHoursEnd.Focus()
                                                    t.btnKeyboard.PerformClick()
                                                    t.btnSave.PerformClick()
                                                    t.Close()
                                                End Sub)
            drv.On("frmNumericKeyBoard", Sub(f) Press(f, "24"))
            Using frm As New frmTimeSheetEnter
                frm.ShowDialog()
            End Using
            Assert.That(drv.Pending, [Is].EqualTo(0))
            ' No message box appeared, so no entry was refused.
            Assert.That(drv.Messages, [Is].Empty)
        End Using

        Assert.That(defaults, [Is].EqualTo("08:00-17:00"))
        Assert.That(editOpen, [Is].False)
        Dim rows As DataTable = Db.Rows("SELECT t.TransactionDateTime, y.TransactionTypeDescription, t.TransactionComment, t.TransactionIsActive FROM tTransactions t " &
                                        "INNER JOIN tTransactionTypes y ON t.TransactionTypeID = y.TransactionTypeID WHERE t.ContactID = @p0 ORDER BY t.TransactionDateTime", emp.ID)
        ' Each entry became a start and end pair marked user insert; the break start is the edited
        ' 09:45, and the shift ends at tomorrow's 00:00.
        Assert.That(rows.Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray), [Is].EqualTo({
            New Object() {Today.AddHours(8), "Start Shift", "user insert", True},
            New Object() {Today.AddHours(9).AddMinutes(45), "Start Break", "user insert", True},
            New Object() {Today.AddHours(13), "End Break", "user insert", True},
            New Object() {Today.AddDays(1), "End Shift", "user insert", True}}))
    End Sub

    ''' <summary>Books leave on frmBookingLeave for the contact whose code was typed last.</summary>
    Private Shared Sub BookLeave(ByVal code As String, ByVal fill As Action(Of Form))
        ' frmBookingLeave takes its contact from this global, as if the code had just been typed
        ' on a keypad.
        gKeyBoardResult = code
        Using drv As New FormDriver
            drv.On("frmBookingLeave", Sub(f)
                                          fill(f)
                                          ' This menu item saves the request before the form is
                                          ' closed.
                                          CType(f, frmBookingLeave).SToolStripMenuItem.PerformClick()
                                          f.Close()
                                      End Sub)
            Using frm As New frmBookingLeave
                frm.ShowDialog()
            End Using
            Assert.That(drv.Pending, [Is].EqualTo(0))
        End Using
    End Sub

    <Test>
    Public Sub BookLeaveSavesAPendingRequestForAllDaysOrBetweenTimes()
        Dim emp = NewEmployee("Lee")
        ' A week ahead, so every date is in the future.
        Dim day As Date = Today.AddDays(7)
        Dim pick As Func(Of Form, String, DateTimePicker) = Function(f, n) CType(FormDriver.Find(f, n), DateTimePicker)
        BookLeave(emp.Code, Sub(f)
                                pick(f, "dtStartDate").Value = day
                                pick(f, "dtEndDate").Value = day.AddDays(2)
                                ' All Day with a three-day span; the saved end becomes 23:59:59 on
                                ' the last day.
                                CType(FormDriver.Find(f, "chkAllDay"), CheckBox).Checked = True
                                FormDriver.Find(f, "txtDescription").Text = "Holiday"
                            End Sub)
        BookLeave(emp.Code, Sub(f)
                                pick(f, "dtStartDate").Value = day
                                ' A span within one day, from 09:00 to 12:30, with no description.
                                pick(f, "dtStartTime").Value = day.AddHours(9)
                                pick(f, "dtEndDate").Value = day
                                pick(f, "dtEndTime").Value = day.AddHours(12).AddMinutes(30)
                            End Sub)

        ' Both rows are pending, neither approved nor rejected, and active; the all-day request
        ' starts at midnight of its first day.
        Dim rows As DataTable = Db.Rows("SELECT LeaveStartDate, LeaveEndDate, LeaveIsApprove, LeaveIsRejected, LeaveIsActive, LeaveDescription FROM tLeave WHERE ContactID = @p0 ORDER BY LeaveID", emp.ID)
        Assert.That(rows.Rows.Cast(Of DataRow)().Select(Function(r) r.ItemArray), [Is].EqualTo({
            New Object() {day, day.AddDays(2).AddHours(23).AddMinutes(59).AddSeconds(59), False, False, True, "Holiday"},
            New Object() {day.AddHours(9), day.AddHours(12).AddMinutes(30), False, False, True, ""}}))
    End Sub
End Class
