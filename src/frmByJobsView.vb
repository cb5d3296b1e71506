' Lists job time-sheet entries in a grid, filtered by job code text, contact name text and a
' start-date range, and lets the user edit, print or export them. PopulateDataGrid runs the query
' and binds the result. The grid's InitializeLayout and InitializeRow events then hide, caption
' and format the columns and rewrite each total according to the hrs:mins check box. Load, the
' Search button, toggling the check box and each explorer-bar click that raises no error all call
' PopulateDataGrid again, so the grid follows the current filters. Editing hands the selected
' row's ID to the edit form through the shared gJobTimeSheetID.
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Public Class frmByJobsView
    Dim FormParent As Form = Nothing
    Dim frm As Form
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Keeps the given form in FormParent; the parameterless constructor leaves it Nothing.
    ''' </summary>
    Public Sub New(ByVal frm As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FormParent = frm

    End Sub
    '//////////////////////////////////////////////////////////////////////////////////
    Private Sub PopulateDataGrid()
        ' Any failure while querying or binding is shown as a message, and the grid keeps whatever
        ' it showed before.
        Try
            Dim sql As String = ""
            Dim ds As DataSet

            ' The nested joins link each time sheet to its job and, through the job's
            ' transactions, to the transaction contacts. Grouping on every selected column
            ' collapses duplicates that arise when several transactions link the same job and
            ' contact. Wrapping the text boxes in wildcards means empty boxes match every row. The
            ' date range runs from 00:00:00 on the From day to 23:59:59 on the To day, so both end
            ' days are included whatever times the pickers hold.
            sql = "SELECT tJobTimeSheet.JobTimeSheetID, tJobs.JobCode, tJobs.JobDescription, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name, tJobTimeSheet.JobTimeSheetStart, " & _
                       "tJobTimeSheet.JobTimeSheetEnd, tJobTimeSheet.JobTimeSheetTotal, tJobTimeSheet.JobTimeSheetBreak FROM tJobTimeSheet INNER JOIN xContacts INNER JOIN tlnkJobTransactions INNER JOIN " & _
                       "tJobs ON tlnkJobTransactions.JobID = tJobs.JobID INNER JOIN tTransactions ON tlnkJobTransactions.TransactionID = tTransactions.TransactionID ON xContacts.ContactID = tTransactions.ContactID ON " & _
                       "tJobTimeSheet.JobID = tJobs.JobID GROUP BY tJobTimeSheet.JobTimeSheetID, tJobs.JobCode, tJobs.JobDescription, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName, " & _
                       "tJobTimeSheet.JobTimeSheetStart, tJobTimeSheet.JobTimeSheetEnd, tJobTimeSheet.JobTimeSheetTotal, tJobTimeSheet.JobTimeSheetBreak HAVING (tJobs.JobCode LIKE '%' + @JobCode + " & _
                       "'%') AND (xContacts.ContactLastName + N', ' + xContacts.ContactFirstName LIKE '%' + @Name + '%') AND (tJobTimeSheet.JobTimeSheetStart BETWEEN CONVERT(DATETIME, '" & Format(dtFrom.Value, "yyyy-MM-dd") & " 00:00:00', 102) AND " & _
                       "CONVERT(DATETIME, '" & Format(dtTo.Value, "yyyy-MM-dd") & " 23:59:59', 102)) ORDER BY tJobs.JobCode, Name"

            ' The two text filters go in as parameters matching @JobCode and @Name in the HAVING
            ' clause.
            Dim params() As SqlParameter = {New SqlParameter("@JobCode", txtJobCode.Text), New SqlParameter("@Name", txtName.Text)}
            ds = SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, sql, params)
            ' Binding a new DataSet rebuilds the rows, so the layout and per-row handlers below
            ' run again on fresh values.
            dg.DataSource = ds
            dg.DataBind()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The column keys used here must match the column names the query returns, including the Name
    ''' alias.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        With dg.DisplayLayout
            .BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        End With
        e.Layout.Override.RowSizing = RowSizing.Free
        e.Layout.Bands(0).AutoPreviewEnabled = True
        ' The ID stays in each row, only hidden, because the Edit item reads it from the active
        ' row.
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetBreak").Hidden = True

        dg.DisplayLayout.Bands(0).Columns("JobCode").Header.Caption = "Job Code"
        dg.DisplayLayout.Bands(0).Columns("JobCode").Width = 150
        dg.DisplayLayout.Bands(0).Columns("JobDescription").Header.Caption = "Description"
        dg.DisplayLayout.Bands(0).Columns("JobDescription").Width = 300
        dg.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"
        dg.DisplayLayout.Bands(0).Columns("Name").Width = 150
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetStart").Header.Caption = "Start"
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetStart").Width = 150
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetStart").Format = "dd/MM/yyyy HH:mm:ss"
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetEnd").Header.Caption = "End"
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetEnd").Width = 150
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetEnd").Format = "dd/MM/yyyy HH:mm:ss"
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetTotal").Header.Caption = "Total Hrs"
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetTotal").Width = 60
        dg.DisplayLayout.Bands(0).Columns("JobTimeSheetTotal").CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
    End Sub
    Private Sub dg_InitializePrint(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintEventArgs) Handles dg.InitializePrint
        SetupPrint(e)
    End Sub

    ''' <summary>
    ''' Fits the grid to one page wide in landscape under a bold, centred 20-point header. The print
    ''' range is set again in the Catch so that all pages are still printed if setting the page fit
    ''' fails.
    ''' </summary>
    Private Sub SetupPrint(ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintEventArgs)
        'This code sets the printer settings
        Try
            Dim RowsPerPage As Integer = 0
            e.DefaultLogicalPageLayoutInfo.FitWidthToPages = 1
            e.PrintDocument.PrinterSettings.PrintRange = Printing.PrintRange.AllPages
        Catch
            e.PrintDocument.PrinterSettings.PrintRange = Printing.PrintRange.AllPages
        End Try
        e.PrintDocument.DefaultPageSettings.Landscape = True
        e.DefaultLogicalPageLayoutInfo.PageHeader = "By Job View"
        e.DefaultLogicalPageLayoutInfo.PageHeaderHeight = 40
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.TextHAlign = Infragistics.Win.HAlign.Center
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.SizeInPoints = 20
    End Sub
    ''' <summary>
    ''' The stored total is taken as minutes. With the box ticked, FormatHoursMinutes turns it into
    ''' hours and minutes. Otherwise it is divided by 60 and rounded to two places: 120 gives 2,
    ''' which becomes 2.00, while 90 gives 1.5, which already has a point and stays as it is. Any
    ''' failure leaves the cell unchanged.
    ''' </summary>
    Private Sub dg_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles dg.InitializeRow
        Dim func As New clsTimeAndattendanceSystem
        Try
            If chkViewHrMin.Checked = True Then
                e.Row.Cells.Item("JobTimeSheetTotal").Value = func.FormatHoursMinutes(CInt(e.Row.Cells.Item("JobTimeSheetTotal").Value))
            Else
                Dim strTotals As String = CStr(Math.Round(e.Row.Cells.Item("JobTimeSheetTotal").Value / 60, 2))
                If InStr(strTotals, ".") <= 0 Then strTotals &= ".00"
                e.Row.Cells.Item("JobTimeSheetTotal").Value = strTotals
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmByJobsView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim func As New clsTimeAndattendanceSystem
        Dim weekDayStart As Integer = func.CheckStartOfWeekDay()
        ' dtFrom is set to now plus the day offset returned by CheckStartOfWeekDay before the
        ' first query runs.
        dtFrom.Value = Now().AddDays(weekDayStart)
        PopulateDataGrid()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            ' The reload after the Select runs for every key, including Print, Excel and unknown
            ' keys, so changes made in the edit form show up.
            Select Case e.Item.Key
                Case "Edit"
                    ' The chosen ID is passed to the edit form through gJobTimeSheetID. With no
                    ' active row the error is shown as a message, the edit form does not open and
                    ' the reload is skipped.
                    gJobTimeSheetID = CLng(dg.ActiveRow.Cells("JobTimeSheetID").Value)
                    Using frm As New frmByJobEdit
                        frm.ShowDialog()
                    End Using
                Case "Print"
                    ' Opens the preview owned by this form; its Load handler below sets the zoom
                    ' and names.
                    UltraPrintPreviewDialog1.ShowDialog(Me)
                Case "Excel"
                    ' The .xls filter is selected first, and RestoreDirectory puts the current
                    ' directory back after the dialog closes.
                    SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
                    SaveFileDialog1.FilterIndex = 1
                    SaveFileDialog1.RestoreDirectory = True
                    If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
                        Dim strFileName As String = SaveFileDialog1.FileName
                        ExportToExcel(strFileName)
                    End If
                Case Else
            End Select
            PopulateDataGrid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The caption names the format that is now active. Re-querying matters because InitializeRow
    ''' replaces the raw minutes with text, so only fresh rows can be reformatted in the newly
    ''' chosen way.
    ''' </summary>
    Private Sub chkViewHrMin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewHrMin.CheckedChanged
        If chkViewHrMin.Checked = True Then
            chkViewHrMin.Text = "View (hrs:mins)"
        Else
            chkViewHrMin.Text = "View (hrs)"
        End If
        PopulateDataGrid()
    End Sub

    ''' <summary>
    ''' Writes the grid to the chosen file through the form's exporter. Other errors are shown in
    ''' full through ToString rather than only their message.
    ''' </summary>
    Private Sub ExportToExcel(ByVal strFileName As String)
        Dim FileName As String = strFileName
        Try
            UltraGridExcelExporter1.Export(Me.dg, FileName)
        Catch ioEX As System.IO.IOException
            ' IO errors, including a file in use, stop the export with a message, and all
            ' remaining errors are shown.
            MsgBox(ioEX.Message)
            If (ioEX.Message.Contains("it is being used by another process.")) Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub UltraPrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraPrintPreviewDialog1.Load
        Try
            'Change settings to make PP look better and set document name
            UltraPrintPreviewDialog1.PreviewSettings.Zoom = Int32.Parse(100) * 0.01
            UltraPrintPreviewDialog1.Document.DocumentName = "Preview"
            UltraPrintPreviewDialog1.Text = "Preview"
        Catch
        End Try
    End Sub


End Class
