''' <summary>
''' Lets the user pick an active job from a grid filtered by a fragment of its job code, and passes
''' the chosen job's ID back through the shared gKeyBoardResult variable, which a caller can read
''' once the form closes. Loading the form, pressing search and entering text through the on-screen
''' keyboard all rerun the same query and rebind the grid. The grid's layout handler then hides the
''' key and flag columns and sets widths and captions.
''' </summary>
Public Class frmJobSelect
    Dim FormParent As Form = Nothing
    Dim frm As Form

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub New(ByVal frm As System.Windows.Forms.Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FormParent = frm
    End Sub
    Private Sub PopulateDataGrid()
        Dim i As Integer = 0

        Try
            ' Single quotes are doubled so the typed text stays inside the LIKE literal, so ab'c
            ' becomes '%ab''c%'. An empty box gives '%%', which lists every active job.
            Dim strSQL As String = "SELECT tJobs.JobID, xCompanies.CompanyName, tJobs.JobNumber, tJobs.JobCode, " _
                & "tJobs.JobDate, tJobs.JobDescription, tJobs.JobIsActive, tJobs.CompanyID, tJobs.JobIsComplete, " _
                & "tJobs.JobCompeteDate FROM tJobs LEFT OUTER JOIN xCompanies ON tJobs.CompanyID = xCompanies.CompanyID" _
                & " WHERE (tJobs.JobIsActive = 1) AND (tJobs.JobCode LIKE '%" & txtJobNo.Text.Replace("'", "''") & "%') ORDER BY xCompanies.CompanyName, tJobs.JobDate, tJobs.JobNumber"

            Dim ds As DataSet

            ds = mdlGeneralMethods.returnSQLDataset(strSQL, "tJobs", "")

            dg.DataSource = ds
            dg.DataBind()

        Catch ex As Exception
            ' The grid is only rebound after a successful query, so on failure it keeps showing
            ' the previous results.
            MessageBox.Show(ex.Message)


        End Try

    End Sub

    ''' <summary>
    ''' The column keys used here must match the column names in the SELECT in PopulateDataGrid.
    ''' </summary>
    Private Sub dg_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout

        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.SolidAutoErase

        dg.DisplayLayout.Bands(0).Columns("JobID").Hidden = True

        dg.DisplayLayout.Bands(0).Columns("CompanyName").Width = 200
        dg.DisplayLayout.Bands(0).Columns("CompanyName").Header.Caption = "Company"

        dg.DisplayLayout.Bands(0).Columns("JobNumber").Width = 150
        dg.DisplayLayout.Bands(0).Columns("JobNumber").Header.Caption = "Number"

        dg.DisplayLayout.Bands(0).Columns("JobCode").Width = 150
        dg.DisplayLayout.Bands(0).Columns("JobCode").Header.Caption = "Code"

        dg.DisplayLayout.Bands(0).Columns("JobDate").Width = 150
        dg.DisplayLayout.Bands(0).Columns("JobDate").Header.Caption = "Date"
        dg.DisplayLayout.Bands(0).Columns("JobDate").Format = "dd/MM/yyyy"

        dg.DisplayLayout.Bands(0).Columns("JobDescription").Width = 500
        dg.DisplayLayout.Bands(0).Columns("JobDescription").Header.Caption = "Description"

        dg.DisplayLayout.Bands(0).Columns("JobIsActive").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("CompanyID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("JobIsComplete").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("JobCompeteDate").Hidden = True

    End Sub

    Private Sub frmCompanyView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateDataGrid()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub btnKeyboard_Click(sender As Object, e As EventArgs) Handles btnKeyboard.Click
        ' The result is cleared before the keyboard opens, so an empty value afterwards means no
        ' text was entered. It is cleared again after use so it is not later read as a selected
        ' JobID.
        gKeyBoardResult = ""
        Dim frm As New frmAlphaKeyBoard
        frm.ShowDialog()
        frm.Dispose()
        If String.IsNullOrEmpty(gKeyBoardResult) = False Then
            txtJobNo.Text = gKeyBoardResult
            gKeyBoardResult = ""
            PopulateDataGrid()
        End If

    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click

        Try

            ' With no active row, ActiveRow is Nothing. The exception is swallowed and the form
            ' stays open.
            gKeyBoardResult = CStr(dg.ActiveRow.Cells("JobID").Value)
            Me.Close()

        Catch ex As Exception

        End Try
    End Sub

End Class
