' Shows rows from the tConfiguration table in an Infragistics grid, filtered by a key prefix typed
' into txtKey. Loading the form and clicking Search both run the same query-and-bind routine, and
' the grid's layout handler then hides the ID and relabels the columns. The explorer bar's Edit
' item stores the active row's ID in gConfigurationID, then opens frmConfigurationAddEdit modally;
' the grid reloads after each item click.
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win
Imports System.Data
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid

Public Class frmConfigurationView

    Private FormParent As Form = Nothing
    Private frm As Form

#Region "constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub New(ByVal frm As Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FormParent = frm

    End Sub
#End Region

#Region "methods"
    Private Sub PopulateDataGrid()
        ' Any failure is reported to the user and the grid keeps whatever it showed before.
        Try
            Dim ds As Data.DataSet

            ' Keys are matched by prefix: "app" gives LIKE 'app%', and doubling quotes turns
            ' O'Neil into 'O''Neil%'. An empty box gives LIKE '%', which matches every non-null
            ' key.
            Dim strSQL As String = "SELECT ConfigurationID, ConfigurationKey, ConfigurationValue, ConfigurationDescription FROM tConfiguration WHERE ConfigurationKey LIKE '" + Replace(Me.txtKey.Text, "'", "''") + "%'"
            ds = returnSQLDataset(strSQL, "tConfiguration", "")

            Me.dg.DataSource = ds
            Me.dg.DataBind()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region


    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        Me.dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched

        ' The ID stays in the bound data although it is hidden, so the Edit handler can still read
        ' it from the active row.
        Me.dg.DisplayLayout.Bands(0).Columns("ConfigurationID").Hidden = True

        Me.dg.DisplayLayout.Bands(0).Columns("ConfigurationKey").Width = 200
        Me.dg.DisplayLayout.Bands(0).Columns("ConfigurationKey").Header.Caption = "Key"

        Me.dg.DisplayLayout.Bands(0).Columns("ConfigurationValue").Width = 200
        Me.dg.DisplayLayout.Bands(0).Columns("ConfigurationValue").Header.Caption = "Value"

        Me.dg.DisplayLayout.Bands(0).Columns("ConfigurationDescription").Width = 500
        Me.dg.DisplayLayout.Bands(0).Columns("ConfigurationDescription").Header.Caption = "Description"
    End Sub

    Private Sub frmCompanyView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PopulateDataGrid()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            ' Item keys must match "Edit" or "Cancel" exactly. Any other key only reloads the
            ' grid.
            Select Case e.Item.Key
                Case "Edit"
                    gConfigurationID = CLng(Me.dg.ActiveRow.Cells.Item("ConfigurationID").Value)

                    frm = New frmConfigurationAddEdit
                    frm.ShowDialog()
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' disposed here.
                    frm.Dispose()
                Case "Cancel"
                    Me.Close()
                Case Else

            End Select
            PopulateDataGrid()

        Catch ex As Exception

        End Try
    End Sub
End Class
