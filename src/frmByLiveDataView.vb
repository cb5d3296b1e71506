' Shows active transactions in a grid, filtered by a contact-name fragment and a date range, and
' offers a landscape print preview. On load the pickers default to yesterday through today and
' PopulateDataGrid runs; the Search button reruns it with the current inputs. PopulateDataGrid
' builds a query from the text box and pickers, fetches a DataSet and binds it to the grid, whose
' InitializeLayout handler then sizes and captions the three returned columns. The explorer bar's
' Print item opens the preview dialog, and the grid's InitializePrint handler sets page layout for
' each print job.
Option Explicit On

Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Printing
Imports System.Drawing.Printing

Public Class frmByLiveDataView


    ''' <summary>
    ''' Holds the form passed to the second constructor; stays Nothing when the parameterless
    ''' constructor is used.
    ''' </summary>
    Dim FormParent As Form = Nothing
    Dim frm As Form
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal frm As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FormParent = frm
    End Sub

    Private Sub PopulateDataGrid()

        Dim ds As DataSet
        Dim strSql As String

        ' Single quotes in the name are doubled so a name containing an apostrophe stays inside
        ' the string literal; an empty name gives LIKE '%%', which matches every contact. Only the
        ' date part of each picker is kept, widened to 00:00:00 on the From day and 23:59:59 on
        ' the To day, so picking the same day for both still covers that whole day. The aliases
        ' Name, TransactionDateTime and TransactionTypeDescription must match the column keys used
        ' in dg_InitializeLayout.
        strSql = "SELECT xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name, " _
                & "tTransactions.TransactionDateTime, tTransactionTypes.TransactionTypeDescription FROM tTransactions " _
                & "INNER JOIN xContacts ON tTransactions.ContactID = xContacts.ContactID " _
                & "INNER JOIN tTransactionTypes ON tTransactions.TransactionTypeID = tTransactionTypes.TransactionTypeID " _
                & "WHERE(tTransactions.TransactionIsActive = 1) AND (xContacts.ContactLastName + N', ' + xContacts.ContactFirstName LIKE '%" & Me.txtName.Text.Replace("'", "''") & "%') AND (tTransactions.TransactionDateTime BETWEEN CONVERT(DATETIME, '" & Format(Me.dtDateFrom.Value, "yyyy-MM-dd") & " 00:00:00', 102) AND CONVERT(DATETIME, '" & Format(Me.dtDateTo.Value, "yyyy-MM-dd") & " 23:59:59', 102)) " _
                & "ORDER BY tTransactions.TransactionDateTime"

        ds = returnSQLDataset(strSql, "tTransactions", "")


        dg.DataSource = ds
        dg.DataBind()

    End Sub

    ''' <summary>
    ''' Looks columns up by key, so a column missing from the bound data would make this handler
    ''' fail.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout

        dg.DisplayLayout.BorderStyle = UIElementBorderStyle.Rounded4Thick

        dg.DisplayLayout.Bands(0).Columns("Name").Width = 200
        dg.DisplayLayout.Bands(0).Columns("Name").Header.Caption = " Name"

        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Width = 150
        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Header.Caption = "Date Time"
        ' Overrides the display format only; sorting and the underlying value stay as the database
        ' datetime.
        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Format = "dd/MM/yyyy HH:mm:ss"

        dg.DisplayLayout.Bands(0).Columns("TransactionTypeDescription").Width = 150
        dg.DisplayLayout.Bands(0).Columns("TransactionTypeDescription").Header.Caption = "Transaction Type"

    End Sub

    Private Sub dg_InitializePrint(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintEventArgs) Handles dg.InitializePrint

        SetupPrint(e)

    End Sub

    ''' <summary>
    ''' Fits the grid to one page wide and prints all pages; the Catch retries just the print range
    ''' if setting the fit width throws.
    ''' </summary>
    Private Sub SetupPrint(ByVal e As Infragistics.Win.UltraWinGrid.CancelablePrintEventArgs)
        ' Set the fit to page property in the print options
        Try
            Dim iMultiply As Int32 = 0
            e.DefaultLogicalPageLayoutInfo.FitWidthToPages = 1
            e.PrintDocument.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.AllPages
        Catch
            e.PrintDocument.PrinterSettings.PrintRange = PrintRange.AllPages
        End Try

        ' print landscape
        e.PrintDocument.DefaultPageSettings.Landscape = True

        e.DefaultLogicalPageLayoutInfo.PageHeader = "By Live Data View"
        e.DefaultLogicalPageLayoutInfo.PageHeaderHeight = 40
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.Bold = DefaultableBoolean.True '<- use a bit more bold
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.TextHAlign = HAlign.Center
        e.DefaultLogicalPageLayoutInfo.PageHeaderAppearance.FontData.SizeInPoints = 20
    End Sub

    Private Sub frmByDailyView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' set start date to -1 day
        dtDateFrom.Value = Now.AddDays(-1)
        dtDateTo.Value = Now


        PopulateDataGrid()

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call PopulateDataGrid()
    End Sub
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick

        Try
            ' Keys other than Cancel and Print are ignored.
            Select Case e.Item.Key
                Case "Cancel"
                    Me.Close()
                    Exit Sub
                Case "Print"
                    UltraPrintPreviewDialog1.ShowDialog(Me)
                    Exit Sub
                Case Else

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print Preview", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    Private Sub ExportToExcel()
    End Sub

    Private Sub UltraPrintPreviewDialog1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraPrintPreviewDialog1.Load
        Try
            ' Parses 100 and scales by 0.01, giving a zoom factor of 1.0, i.e. actual size.
            UltraPrintPreviewDialog1.PreviewSettings.Zoom = Int32.Parse(100) * 0.01
            UltraPrintPreviewDialog1.Document.DocumentName = "Preview"
            UltraPrintPreviewDialog1.Text = "Preview"
        Catch

        End Try

    End Sub
End Class
