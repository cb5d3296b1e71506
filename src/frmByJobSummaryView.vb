' Shows active jobs in a two-level grid, where each job row lists under it the time-sheet entries
' that match the job code, name and date filters. PopulateDataGrid runs two queries, copies both
' results into one DataSet linked on JobID and binds it. It is called on load, on search, when the
' hours-view checkbox changes and after each explorer-bar click that raises no error. As the grid
' builds rows, InitializeRow rewrites each minute total as decimal hours or hours:minutes to match
' that checkbox, while InitializeLayout hides key columns and sets captions and formats. The
' explorer bar opens the editor for the selected entry through the shared gJobTimeSheetID,
' previews a landscape print, or exports the grid to an Excel file.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport

Public Class frmByJobSummaryView

    ''' <summary>
    ''' Holds the form passed to the second constructor, and stays Nothing when the parameterless
    ''' constructor is used.
    ''' </summary>
    Dim FormParent As Form = Nothing
    Private frm As Form

    Sub New()
        InitializeComponent()
    End Sub

    Sub New(ByVal frm As Form)
        InitializeComponent()
        FormParent = frm
    End Sub

    ''' <summary>
    ''' Builds a fresh DataSet on every call, so rows reach InitializeRow with their totals exactly
    ''' as the query returns them, not as text from an earlier conversion.
    ''' </summary>
    Private Sub PopulateDataGrid()
        Dim ds As New DataSet("Summary")
        ' Any failure while loading is reported, and the grid keeps whatever it showed before.
        Try
            ' Both halves of the OR require an active job and a non-null JobCode. One half takes
            ' jobs with no matching company and the other takes any non-null company name, so
            ' together they return every active job that has a job code. The search boxes do not
            ' filter this query, so a job with no matching time entries still shows as a parent
            ' row with no children.
            Dim sqlStr As String = "SELECT tJobs.JobID, xCompanies.CompanyName, tJobs.JobCode, tJobs.JobNumber, " & _
                                    "tJobs.JobDescription, tJobs.JobDate, tJobs.JobIsActive, " & _
                                    "tJobs.CompanyID, tJobs.JobIsComplete, tJobs.JobCompeteDate, " & _
                                    "JobTotal " & _
                                    "FROM tJobs LEFT OUTER JOIN " & _
                                    "xCompanies ON tJobs.CompanyID = xCompanies.CompanyID " & _
                                    "WHERE (tJobs.JobIsActive = 1) AND (xCompanies.CompanyName IS NULL) AND (tJobs.JobCode LIKE N'%') OR " & _
                                    "(tJobs.JobIsActive = 1) AND (xCompanies.CompanyName LIKE N'%') AND (tJobs.JobCode LIKE N'%')"

            Dim dsTemp As DataSet = SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, sqlStr, Nothing)
            Dim dsJobs As DataSet = returnSQLDataset(sqlStr, "Jobs", "")

            ' Time sheets reach contacts only through the job's transactions, so a sheet row
            ' repeats once per linked transaction. GROUP BY folds repeats with the same contact
            ' name into one row, and HAVING applies the filters to the grouped columns. Single
            ' quotes in the search text are doubled so the text stays inside its string literal.
            ' The date range runs from 00:00:00 on the From day to 23:59:59 on the To day.
            sqlStr = "SELECT tJobTimeSheet.JobTimeSheetID, tJobs.JobCode, tJobs.JobDescription, " & _
                       "xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name, tJobTimeSheet.JobTimeSheetStart, " & _
                       "tJobTimeSheet.JobTimeSheetEnd, tJobTimeSheet.JobTimeSheetTotal, tJobTimeSheet.JobTimeSheetBreak, " & _
                       "tJobTimeSheet.JobID " & _
                       "FROM tJobTimeSheet INNER JOIN " & _
                       "xContacts INNER JOIN " & _
                        "tlnkJobTransactions INNER JOIN " & _
                        "tJobs ON tlnkJobTransactions.JobID = tJobs.JobID INNER JOIN " & _
                        "tTransactions ON tlnkJobTransactions.TransactionID = tTransactions.TransactionID ON " & _
                        "xContacts.ContactID = tTransactions.ContactID ON tJobTimeSheet.JobID = tJobs.JobID " & _
                        "GROUP BY tJobTimeSheet.JobTimeSheetID, tJobs.JobCode, tJobs.JobDescription, " & _
                        "xContacts.ContactLastName + N', ' + xContacts.ContactFirstName, " & _
                        "tJobTimeSheet.JobTimeSheetStart, tJobTimeSheet.JobTimeSheetEnd, tJobTimeSheet.JobTimeSheetTotal, " & _
                        "tJobTimeSheet.JobTimeSheetBreak, tJobTimeSheet.JobID " & _
                        "HAVING (tJobs.JobCode LIKE '%" & Replace(txtJobCode.Text, "'", "''") & "%') AND (xContacts.ContactLastName + N', ' + xContacts.ContactFirstName LIKE '%" & _
                       Replace(txtName.Text, "'", "''") & "%') AND (tJobTimeSheet.JobTimeSheetStart BETWEEN CONVERT(DATETIME, '" & Format(dtFrom.Value, "yyyy-MM-dd") & _
                       " 00:00:00', 102) AND CONVERT(DATETIME, '" & Format(dtTo.Value, "yyyy-MM-dd") & " 23:59:59', 102)) " & _
                       "ORDER BY tJobs.JobCode, Name"

            Dim dsTime As DataSet = returnSQLDataset(sqlStr, "Time", "")

            ' Tables are copied because a DataTable that already belongs to one DataSet cannot be
            ' added to another; only the first table of each result is used.
            ds.Tables.Add(dsJobs.Tables(0).Copy)
            ds.Tables.Add(dsTime.Tables(0).Copy)

            ' The relation makes the time rows band 1 under each job. It is created without
            ' constraints, so a time row whose job is not in the jobs table (such as an inactive
            ' job) does not make Add throw; that row has no parent and is not shown.
            Dim rel As New System.Data.DataRelation("Summary", ds.Tables(0).Columns("JobID"), ds.Tables(1).Columns("JobID"), False)
            ds.Relations.Add(rel)
            ' Binding is what raises InitializeLayout and then InitializeRow, where columns are
            ' configured and totals converted.
            dg.DataSource = ds
            dg.DataBind()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Loading Jobs", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#Region "DataGrid Layout"
    ''' <summary>
    ''' Column keys here must match the query's column names exactly, because indexing Columns with
    ''' an unknown key throws. Band 1 exists only through the Summary relation, so its settings
    ''' depend on that relation being added.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout

        Me.dg.DisplayLayout.BorderStyle = UIElementBorderStyle.Rounded4

        e.Layout.Override.RowSizing = RowSizing.Free

        e.Layout.Bands(0).AutoPreviewEnabled = True


        ' JobID stays in both tables because the relation keys on it; it is only hidden from view.
        Me.dg.DisplayLayout.Bands(0).Columns("JobID").Hidden = True

        With Me.dg.DisplayLayout.Bands(0).Columns("CompanyName")
            .Header.Caption = "Company"
            .Width = 150
            .CellActivation = Activation.NoEdit
        End With

        With Me.dg.DisplayLayout.Bands(0).Columns("JobCode")
            .Header.Caption = "Job Code"
            .Width = 150
            .CellActivation = Activation.NoEdit
        End With

        With Me.dg.DisplayLayout.Bands(0).Columns("JobNumber")
            .Hidden = True
        End With

        With Me.dg.DisplayLayout.Bands(0).Columns("JobDescription")
            .Header.Caption = "Description"
            .Width = 300
            .CellActivation = Activation.NoEdit
        End With

        With Me.dg.DisplayLayout.Bands(0).Columns("JobDate")
            .Header.Caption = "Start"
            .Width = 150
            .Format = "dd/MM/yyyy HH:mm:ss"
            .CellActivation = Activation.NoEdit
        End With

        Me.dg.DisplayLayout.Bands(0).Columns("JobIsActive").Hidden = True
        Me.dg.DisplayLayout.Bands(0).Columns("CompanyID").Hidden = True
        Me.dg.DisplayLayout.Bands(0).Columns("JobIsComplete").Hidden = True
        Me.dg.DisplayLayout.Bands(0).Columns("JobCompeteDate").Hidden = True

        With Me.dg.DisplayLayout.Bands(0).Columns("JobTotal")
            .Header.Caption = "Total Hrs"
            .Width = 150
            .CellAppearance.TextHAlign = HAlign.Right
            .CellActivation = Activation.NoEdit
        End With

        ' Band 1 hides the sheet ID, break, JobID and the job code and description already shown
        ' on the parent row. JobTimeSheetID stays in the data because the Edit action reads it
        ' from the active row.
        With Me.dg.DisplayLayout.Bands(1).Columns("JobTimeSheetID")

            .Hidden = True
        End With

        With Me.dg.DisplayLayout.Bands(1).Columns("JobTimeSheetBreak")

            .Hidden = True
        End With

        With Me.dg.DisplayLayout.Bands(1).Columns("JobID")

            .Hidden = True
        End With

        With Me.dg.DisplayLayout.Bands(1).Columns("JobCode")

            .Hidden = True
        End With

        With Me.dg.DisplayLayout.Bands(1).Columns("JobDescription")

            .Hidden = True
        End With

        With Me.dg.DisplayLayout.Bands(1).Columns("Name")
            .Header.Caption = "Name"
            .Width = 150
            .CellActivation = Activation.NoEdit
        End With

        With Me.dg.DisplayLayout.Bands(1).Columns("JobTimeSheetStart")
            .Header.Caption = "Start"
            .Width = 150
            .Format = "dd/MM/yyyy HH:mm:ss"
            .CellActivation = Activation.NoEdit
        End With

        With Me.dg.DisplayLayout.Bands(1).Columns("JobTimeSheetEnd")
            .Header.Caption = "End"
            .Width = 150
            .Format = "dd/MM/yyyy HH:mm:ss"
            .CellActivation = Activation.NoEdit
        End With

        With Me.dg.DisplayLayout.Bands(1).Columns("JobTimeSheetTotal")
            .Header.Caption = "Daily Hrs"
            .Width = 150
            .CellAppearance.TextHAlign = HAlign.Right
            .CellActivation = Activation.NoEdit
        End With

    End Sub

    Private Sub dg_InitializePrint(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintEventArgs) Handles dg.InitializePrint
        SetupPrint(e)
    End Sub

    ''' <summary>
    ''' FitWidthToPages = 1 scales the grid so all its columns fit across one page width. The print
    ''' range ends up as all pages whether or not that setting throws.
    ''' </summary>
    Private Sub SetupPrint(ByVal e As CancelablePrintEventArgs)
        Try
            Dim i As Integer = 0
            e.DefaultLogicalPageLayoutInfo.FitWidthToPages = 1

            e.PrintDocument.PrinterSettings.PrintRange = PrintRange.AllPages
        Catch
            e.PrintDocument.PrinterSettings.PrintRange = PrintRange.AllPages
        End Try

        e.PrintDocument.DefaultPageSettings.Landscape = True
        e.DefaultLogicalPageLayoutInfo.PageHeader = "By Job View"
        e.DefaultLogicalPageLayoutInfo.PageHeaderHeight = 40
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.Bold = DefaultableBoolean.True
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.TextHAlign = HAlign.Center
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.SizeInPoints = 20

    End Sub

#End Region

    ''' <summary>
    ''' Runs for each row as the grid creates it and replaces the total, which the code treats as
    ''' minutes, with display text. A failure on any row, such as a null total, is swallowed and
    ''' leaves that cell unchanged.
    ''' </summary>
    Private Sub dg_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles dg.InitializeRow
        Dim clsTAA As New clsTimeAndattendanceSystem
        Dim ans As String
        Dim excep As Exception
        Try
            Select Case e.Row.Band.Index
                Case 0
                    If chkViewHrMin.Checked = True Then
                        ' The hours:minutes text comes from FormatHoursMinutes, given the total as
                        ' a whole number of minutes.
                        e.Row.Cells("JobTotal").Value = clsTAA.FormatHoursMinutes(CInt(e.Row.Cells("JobTotal").Value))
                    Else
                        ' Hours are rounded to two places and kept as text, and a whole result
                        ' gets .00 appended. For example, 120 minutes gives 2 and then 2.00, 100
                        ' minutes gives 1.67, and 90 minutes gives 1.5, which stays 1.5 because it
                        ' already has a point.
                        ans = Math.Round(e.Row.Cells("JobTotal").Value / 60, 2)
                        If InStr(ans, ".") <= 0 Then ans += ".00"
                        e.Row.Cells("JobTotal").Value = ans
                    End If

                ' Time rows apply the same conversion to their own daily total.
                Case 1
                    If chkViewHrMin.Checked = True Then
                        e.Row.Cells("JobTimeSheetTotal").Value = clsTAA.FormatHoursMinutes(CInt(e.Row.Cells("JobTimeSheetTotal").Value))
                    Else
                        ans = Math.Round(e.Row.Cells("JobTimeSheetTotal").Value / 60, 2)
                        If InStr(ans, ".") <= 0 Then ans += ".00"
                        e.Row.Cells("JobTimeSheetTotal").Value = ans
                    End If
            End Select

        Catch excep
        End Try

    End Sub

    Private Sub frmByJobSummaryView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsTAA As New clsTimeAndattendanceSystem
        Dim weekstartday As Integer
        weekstartday = clsTAA.CheckStartOfWeekDay
        ' The From date is set to now, shifted by the number of days CheckStartOfWeekDay returns;
        ' the To date keeps whatever value it already has.
        dtFrom.Value = Now.AddDays(weekstartday)

        PopulateDataGrid()
    End Sub


    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Dim frmTimeEdit As frmByJobEdit
        Dim strFileName As String
        Try
            Select Case e.Item.Key
                Case "Edit"
                    ' Only band 1 time rows have a JobTimeSheetID column, so with a job row active
                    ' this lookup throws the Key not found error handled below. With no active row
                    ' it fails earlier and shows the generic message. The ID reaches the edit form
                    ' through the shared gJobTimeSheetID, not through an argument.
                    gJobTimeSheetID = CLng(dg.ActiveRow.Cells("JobTimeSheetID").Value)
                    frmTimeEdit = New frmByJobEdit
                    ' ShowDialog blocks until the editor closes, so the reload below picks up any
                    ' saved change.
                    frmTimeEdit.ShowDialog()
                Case "Print"
                    Me.UltraPrintPreviewDialog1.ShowDialog(Me)
                Case "Excel"
                    SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
                    SaveFileDialog1.FilterIndex = 1
                    SaveFileDialog1.RestoreDirectory = True

                    If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        strFileName = SaveFileDialog1.FileName
                        ExportToExcel(strFileName)
                    End If
                Case Else

            End Select

            ' The grid reloads after every handled item, including print and export. The reload is
            ' skipped when an action throws.
            PopulateDataGrid()
        Catch ex As Exception
            ' The missing-column case gets a selection prompt. Every other error is shown as is.
            If InStr(ex.Message, "Key not found") Then
                MessageBox.Show("Please select a daily entry to edit", "Error Select Job", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        End Try

    End Sub

    Private Sub chkViewHrMin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewHrMin.CheckedChanged
        If Me.chkViewHrMin.Checked = True Then
            Me.chkViewHrMin.Text = "View (hrs:mins)"
        Else
            Me.chkViewHrMin.Text = "View (hrs)"
        End If
        ' Reloading is required because InitializeRow has already overwritten the cells with text
        ' in the old format, and a fresh load hands it raw minute totals again.
        PopulateDataGrid()
    End Sub
    ''' <summary>
    ''' Exports the grid's cell values, which InitializeRow has already converted, so the file shows
    ''' totals in whichever format the checkbox selects. An I/O error shows only its message; any
    ''' other error shows its full details.
    ''' </summary>
    Private Sub ExportToExcel(ByVal strFileName As String)
        Dim myFileName As String
        myFileName = strFileName
        Try
            UltraGridExcelExporter1.Export(Me.dg, myFileName)
        Catch ioEx As System.IO.IOException
            If ioEx.Message.Contains("it is being used by another process.") Then
            End If
            MsgBox(ioEx.Message, MsgBoxStyle.OkOnly)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub UltraPrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraPrintPreviewDialog1.Load
        Try
            ' Zoom is a fraction, so 100 * 0.01 sets the preview to 1.0, actual size. Any error
            ' while setting up the preview is ignored.
            UltraPrintPreviewDialog1.PreviewSettings.Zoom = Integer.Parse(CStr(100)) * 0.01
            UltraPrintPreviewDialog1.Document.DocumentName = "Preview"
            UltraPrintPreviewDialog1.Text = "Preview"

        Catch
        End Try
    End Sub

End Class
