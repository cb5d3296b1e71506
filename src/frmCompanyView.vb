''' <summary>
''' Lists companies in a grid, filtered by active flag, by company type name prefix and by company
''' name prefix. On load the type combo is filled, set to the "Employer" type and disabled, so after
''' that the type changes only through the tabs. The search button, tab changes and explorer bar
''' actions all re-run the grid query, which reads the combo's text as its type filter. Add and Edit
''' open frmCompanyAddEdit modally, pass the chosen company through the shared gCompanyID, and
''' reload the grid when the dialog closes.
''' </summary>
Public Class frmCompanyView
    Dim FormParent As Form = Nothing
    ''' <summary>
    ''' Holds the add/edit dialog while it is shown modally; it is disposed as soon as ShowDialog
    ''' returns.
    ''' </summary>
    Dim frm As Form

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal frm As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.FormParent = frm
    End Sub

    ''' <summary>
    ''' Loads every company type with no filter, so the combo can show any type; errors are reported
    ''' in a message box.
    ''' </summary>
    Private Sub PopulateCombo()
        Try
            Dim iActive As Integer
            If chkIsActive.Checked = True Then
                iActive = 1
            Else
                iActive = 0
            End If

            Dim strSQL As String = "SELECT CompanyTypeID, CompanyTypeName, CompanyTypeShow " & _
                    "FROM xCompanyTypes"

            Dim dsData As DataSet = returnSQLDataset(strSQL, "xCompanyTypes", "")

            cmbType.DataSource = dsData
            cmbType.ValueMember = "CompanyTypeID"
            cmbType.DisplayMember = "CompanyTypeName"
            cmbType.DataBind()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the ID and show-flag columns so that only the type name shows, under the caption
    ''' "Type".
    ''' </summary>
    Private Sub cmbType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbType.InitializeLayout
        With cmbType.DisplayLayout
            .BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
            .Bands(0).Columns("CompanyTypeID").Hidden = True
            .Bands(0).Columns("CompanyTypeShow").Hidden = True
            .Bands(0).Columns("CompanyTypeName").Width = 290
            .Bands(0).Columns("CompanyTypeName").Header.Caption = "Type"
        End With
    End Sub

    ''' <summary>
    ''' Checked active box gives CompanyIsActive = 1, unchecked gives 0. Type and name match as
    ''' prefixes, sorted by type, then name.
    ''' </summary>
    Private Sub PopulateDataGrid()
        Try
            Dim iActive As Integer
            If chkIsActive.Checked = True Then
                iActive = 1
            Else
                iActive = 0
            End If

            ' Single quotes are doubled so the text stays inside the N'...' literal: typing
            ' O'Brien gives LIKE N'O''Brien%'. An empty box gives LIKE N'%', which matches every
            ' non-null name.
            Dim strSQL As String = "SELECT xCompanies.CompanyID, xCompanyTypes.CompanyTypeName, xCompanies.CompanyCode, xCompanies.CompanyName, xCompanies.CompanyWebsite FROM xCompanies INNER JOIN xCompanyTypes ON xCompanies.CompanyTypeID = xCompanyTypes.CompanyTypeID WHERE(xCompanies.CompanyIsActive = " & iActive & ") AND (xCompanyTypes.CompanyTypeName LIKE N'" & Replace(cmbType.Text, "'", "''") & "%') AND (xCompanies.CompanyName LIKE N'" & Replace(txtName.Text, "'", "''") & "%') ORDER BY xCompanyTypes.CompanyTypeName, xCompanies.CompanyName"

            Dim dsData As DataSet = returnSQLDataset(strSQL, "xCompanies", "")

            dg.DataSource = dsData
            dg.DataBind()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        ''''''''''''''''''''''''''''''''''''''''''
        'Set up the layout of the companies grid
        ''''''''''''''''''''''''''''''''''''''''''
        ' Set banding characteristics for this band
        With dg.DisplayLayout
            .BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4

            ' CompanyID stays in the data though hidden, because Edit reads it from the active
            ' row.
            .Bands(0).Columns("CompanyID").Hidden = True

            .Bands(0).Columns("CompanyTypeName").Width = 150
            .Bands(0).Columns("CompanyTypeName").Header.Caption = "Type"

            .Bands(0).Columns("CompanyCode").Width = 150
            .Bands(0).Columns("CompanyCode").Header.Caption = "Code"

            .Bands(0).Columns("CompanyName").Width = 300
            .Bands(0).Columns("CompanyName").Header.Caption = "Name"

            .Bands(0).Columns("CompanyWebsite").Width = 250
            .Bands(0).Columns("CompanyWebsite").Header.Caption = "Web site"
        End With

    End Sub

    Private Sub frmCompanyView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TS As New clsApplicationDatabaseFunctions

        ' The combo must be filled before its Value is set, so that the looked-up ID matches a
        ' loaded row and its text becomes the type filter.
        PopulateCombo()
        cmbType.Value = TS.CompanyTypeGetID("Employer")
        cmbType.Enabled = False

        PopulateDataGrid()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            ' Only "Add" and "Edit" open the dialog; any other key falls through to the grid
            ' refresh.
            Select Case e.Item.Key
                Case "Add"
                    ' gCompanyID carries the company to the dialog: 0 for Add, and the active
                    ' row's CompanyID for Edit.
                    gCompanyID = 0
                    frm = New frmCompanyAddEdit
                    frm.ShowDialog()
                    frm.Dispose()

                Case "Edit"
                    ' With no active row, reading Cells throws, the empty Catch swallows it, and
                    ' the refresh is skipped.
                    With dg.ActiveRow
                        gCompanyID = CLng(.Cells("CompanyID").Value)
                        frm = New frmCompanyAddEdit
                        frm.ShowDialog()
                        frm.Dispose()
                    End With

                Case Else

            End Select

            ' Reloads after the dialog closes so that added or edited companies appear.
            PopulateDataGrid()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tabContact_ActiveTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) Handles tabContact.ActiveTabChanged
        Dim TC As New clsApplicationDatabaseFunctions

        Dim id As Long

        ' Each tab key is mapped to the type ID of the same name; a key outside these four leaves
        ' id at 0.
        Select Case tabContact.ActiveTab.Key
            Case "Employer"
                id = TC.CompanyTypeGetID("Employer")

            Case "Supplier"
                id = TC.CompanyTypeGetID("Supplier")

            Case "Manufacturer"
                id = TC.CompanyTypeGetID("Manufacturer")

            Case "Customer"
                id = TC.CompanyTypeGetID("Customer")

        End Select

        ' Setting Value changes the combo's text, which PopulateDataGrid uses as the type prefix
        ' filter.
        cmbType.Value = id

        PopulateDataGrid()
    End Sub
End Class
