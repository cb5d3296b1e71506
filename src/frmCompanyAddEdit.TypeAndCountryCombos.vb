' Loads the company type list and the country list from database tables into drop-down combos and
' sets how each combo's grid columns show. PopulateTypeCombo and PopulateCountryCombo run a query
' through returnSQLDataset and bind the resulting DataSet. The InitializeLayout handlers then hide
' the key columns and set the width and caption of the one shown column. Those handlers find
' columns by name, so the column names in each SELECT must match the names used there.
Imports System.Windows.Forms.Form
Partial Public Class frmCompanyAddEdit
    Inherits System.Windows.Forms.Form

    Private Sub PopulateTypeCombo()
        ' Any exception from the query or the binding is caught and shown to the user, so the list
        ' may stay empty.
        Try

            Dim ds As DataSet
            Dim IsActive As Integer
            If chkIsActive.Checked = True Then
                IsActive = 1
            Else
                IsActive = 0
            End If

            ' The query has no WHERE or ORDER BY, so every company type row is returned in
            ' whatever order the database gives. CompanyTypeShow is fetched but hidden in the
            ' layout.
            Dim strSQL As String = String.Format("SELECT CompanyTypeID, CompanyTypeName, CompanyTypeShow " & _
                                                 "FROM xCompanyTypes")

            ds = returnSQLDataset(strSQL, "xCompanyTypes", "")
            cmbType.DataSource = ds
            ' ValueMember and DisplayMember must name columns from the SELECT, so the combo shows
            ' CompanyTypeName while its value is CompanyTypeID.
            cmbType.ValueMember = "CompanyTypeID"
            cmbType.DisplayMember = "CompanyTypeName"
            cmbType.DataBind()

        Catch ex As Exception
            MessageBox.Show("Could not load company types: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbType.InitializeLayout
        With cmbType
            .DisplayLayout.BorderStyle = CType(11, Infragistics.Win.UIElementBorderStyle)
            ' A missing or renamed column makes these name lookups fail, so the query and this
            ' layout change together.
            .DisplayLayout.Bands(0).Columns("CompanyTypeID").Hidden = True
            .DisplayLayout.Bands(0).Columns("CompanyTypeShow").Hidden = True
            .DisplayLayout.Bands(0).Columns("CompanyTypeName").Width = 290
            .DisplayLayout.Bands(0).Columns("CompanyTypeName").Header.Caption = "Type"
        End With
    End Sub

    Private Sub PopulateCountryCombo()
        ' Errors are caught and shown as in PopulateTypeCombo, so either country combo may stay
        ' unbound.
        Try

            Dim ds As DataSet
            Dim IsActive As Integer
            If chkIsActive.Checked = True Then
                IsActive = 1
            Else
                IsActive = 0
            End If

            ' ORDER BY CountryName lists both country combos alphabetically by name.
            Dim strSQL As String = String.Format("SELECT CountryID, CountryName, CountryCode " & _
                                                 "FROM xCountries " & _
                                                 "ORDER BY CountryName")

            ds = returnSQLDataset(strSQL, "xCountries", "")
            ' One DataSet feeds both the physical and the shipping combo, so both lists always
            ' hold the same rows from a single query.
            cmbPhysicalCountry.DataSource = ds
            cmbPhysicalCountry.ValueMember = "CountryID"
            cmbPhysicalCountry.DisplayMember = "CountryName"
            cmbPhysicalCountry.DataBind()

            cmbShippingCountry.DataSource = ds
            cmbShippingCountry.ValueMember = "CountryID"
            cmbShippingCountry.DisplayMember = "CountryName"
            cmbShippingCountry.DataBind()

        Catch ex As Exception
            MessageBox.Show("Could not load countries: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbPhysicalCountry_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbPhysicalCountry.InitializeLayout
        With cmbPhysicalCountry
            .DisplayLayout.BorderStyle = CType(11, Infragistics.Win.UIElementBorderStyle)
            ' The shipping handler repeats these settings, so a change to one country list's look
            ' belongs in both handlers.
            .DisplayLayout.Bands(0).Columns("CountryID").Hidden = True
            .DisplayLayout.Bands(0).Columns("CountryCode").Hidden = True
            .DisplayLayout.Bands(0).Columns("CountryName").Width = 290
            .DisplayLayout.Bands(0).Columns("CountryName").Header.Caption = "Name"
        End With
    End Sub

    Private Sub cmbShippingCountry_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbShippingCountry.InitializeLayout
        With cmbShippingCountry
            .DisplayLayout.BorderStyle = CType(11, Infragistics.Win.UIElementBorderStyle)
            .DisplayLayout.Bands(0).Columns("CountryID").Hidden = True
            .DisplayLayout.Bands(0).Columns("CountryCode").Hidden = True
            .DisplayLayout.Bands(0).Columns("CountryName").Width = 290
            .DisplayLayout.Bands(0).Columns("CountryName").Header.Caption = "Name"
        End With
    End Sub

End Class
