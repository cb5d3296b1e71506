''' <summary>
''' Send To MYOB from the weekly report: lists the finished time sheets not yet sent to MYOB, one
''' row per sheet, in the columns clsMYOBInterface.ImportTimeSheets reads (amounts in minutes, shown
''' as hours), and sends them as MYOB timesheet import lines. ImportTimeSheets marks each sheet it
''' has handled as sent, so it drops off the list.
''' </summary>
Public Class frmMYOBSendToView

    ' Normal is the shift total, the figure the weekly report shows as Normal. tTimeSheet keeps no
    ' sick or annual minutes (leave goes through the annual-leave view), so those two are 0. An
    ' empty MYOB payroll category counts as none: ImportTimeSheets marks such a sheet as sent
    ' without writing a line. Sheets still open (no end time) are not listed.
    Private Const PendingSQL As String = _
        "SELECT tTimeSheet.TimeSheetID AS ID, xContacts.ContactLastName AS EmpCoLastName, xContacts.ContactFirstName AS EmpFirstName, " & _
        "NULLIF(LTRIM(RTRIM(tPaymentType.PaymentTypeMYOBPayroll)), N'') AS PayrollCategory, tTimeSheet.TimeSheetStartTime AS TimesheetDate, " & _
        "tTimeSheet.TimeSheetShiftTotal AS Normal, tTimeSheet.TimeSheetOneHalfTimes AS OneHalf, tTimeSheet.TimeSheetTwoTimes AS Two, " & _
        "0 AS Sick, 0 AS Annual " & _
        "FROM tTimeSheet INNER JOIN xContacts ON tTimeSheet.ContactID = xContacts.ContactID " & _
        "LEFT OUTER JOIN tPaymentType ON xContacts.PaymentTypeID = tPaymentType.PaymentTypeID " & _
        "WHERE (tTimeSheet.TimeSheetIsSentToMYOB = 0) AND (tTimeSheet.TimeSheetEndTime IS NOT NULL) " & _
        "ORDER BY tTimeSheet.TimeSheetStartTime, xContacts.ContactLastName, xContacts.ContactFirstName, tTimeSheet.TimeSheetID"

    Friend Const CheckSettings As String = "Check the MYOB company file (MYOBDatabase in Configuration)."

    Private Shared ReadOnly MinuteColumns As String() = {"Normal", "OneHalf", "Two", "Sick", "Annual"}

    Private Function GetPending() As DataSet
        Return SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, PendingSQL, Nothing)
    End Function

    Private Sub PopulateGrid()
        Try
            dg.DataSource = GetPending().Tables(0)
            lblStatus.Text = dg.Rows.Count & " time sheet(s) waiting to be sent to MYOB."
            btnSend.Enabled = dg.Rows.Count > 0
        Catch ex As Exception
            dg.DataSource = Nothing
            btnSend.Enabled = False
            lblStatus.Text = "Error reading the time sheets: " & ex.Message
        End Try
    End Sub

    Private Sub dg_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dg.DataBindingComplete
        If dg.Columns.Count = 0 Then Return
        dg.Columns("ID").Visible = False
        dg.Columns("EmpCoLastName").HeaderText = "Last Name"
        dg.Columns("EmpFirstName").HeaderText = "First Name"
        dg.Columns("PayrollCategory").HeaderText = "Payroll"
        dg.Columns("TimesheetDate").HeaderText = "Date"
        dg.Columns("TimesheetDate").DefaultCellStyle.Format = "dd/MM/yyyy"
        dg.Columns("OneHalf").HeaderText = "1.5x"
        dg.Columns("Two").HeaderText = "2x"
        For Each strColumn As String In MinuteColumns
            dg.Columns(strColumn).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dg.Columns(strColumn).Width = 60
        Next
    End Sub

    ''' <summary>The amounts are held in minutes and shown as hours with two decimals.</summary>
    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dg.CellFormatting
        If e.ColumnIndex < 0 OrElse Not MinuteColumns.Contains(dg.Columns(e.ColumnIndex).Name) Then Return
        If e.Value Is Nothing OrElse IsDBNull(e.Value) Then Return
        e.Value = Format(CDbl(e.Value) / 60, "0.00")
        e.FormattingApplied = True
    End Sub

    Private Sub frmMYOBSendToView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateGrid()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopulateGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim ds As DataSet
        Dim strError As String = ""
        Dim lstIDs As New List(Of Long)
        Dim intLeft As Integer

        Try
            ' The rows are read again rather than taken from the grid, so what is sent is what is
            ' pending now.
            ds = GetPending()
        Catch ex As Exception
            MessageBox.Show("Error reading the time sheets: " & ex.Message, "Send To MYOB", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        If ds.Tables(0).Rows.Count = 0 Then
            PopulateGrid()
            Return
        End If
        For Each dr As DataRow In ds.Tables(0).Rows
            lstIDs.Add(CLng(dr.Item("ID")))
        Next

        Dim waitForm As New frmWait("Sending time sheets to MYOB...")
        waitForm.Show()
        Application.DoEvents()
        Try
            Dim objMYOB As New clsMYOBInterface(True, gConnectionString)
            objMYOB.ImportTimeSheets(ds, strError)
        Catch ex As Exception
            ' ImportTimeSheets throws its ODBC errors on as MyException.
            strError = ex.Message
        Finally
            waitForm.Close()
        End Try

        PopulateGrid()

        ' A sheet is sent once ImportTimeSheets has marked it. Its return value alone can't tell:
        ' it comes back False also after every line went in, so the sheets still waiting decide.
        intLeft = lstIDs.Count
        If TypeOf dg.DataSource Is DataTable Then
            intLeft = 0
            For Each dr As DataRow In CType(dg.DataSource, DataTable).Rows
                If lstIDs.Contains(CLng(dr.Item("ID"))) Then intLeft += 1
            Next
        End If

        If intLeft = 0 Then
            Dim intNoPayroll As Integer = ds.Tables(0).Select("PayrollCategory IS NULL").Length
            lblStatus.Text = lstIDs.Count & " time sheet(s) sent to MYOB" & _
                If(intNoPayroll > 0, " (" & intNoPayroll & " without a MYOB payroll category, marked only)", "") & ". " & lblStatus.Text
        Else
            ' strError holds "No Error with Connect" when the connection worked but the lines didn't.
            If String.IsNullOrEmpty(strError) OrElse strError.StartsWith("No Error") Then
                strError = CheckSettings
            Else
                strError &= vbCrLf & CheckSettings
            End If
            MessageBox.Show(intLeft & " of " & lstIDs.Count & " time sheet(s) were not sent to MYOB." & vbCrLf & strError, _
                            "Send To MYOB", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
