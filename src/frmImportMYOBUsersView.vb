''' <summary>
''' Import Contacts from MYOB (company form, employer): lists the active employee cards of the
''' MYOB company file; Import adds each card whose code is not yet an employer's contact as a
''' contact of the company being edited (gCompanyID), with the card ID as its code.
''' </summary>
Public Class frmImportMYOBUsersView

    Private Sub PopulateGrid()
        Dim clsMyob As New clsMYOBInterface(True, gConnectionString)
        Dim ds As DataSet
        Dim strSQL As String
        Dim strError As String = ""
        Try
            strSQL = "SELECT CardID, LastName, FirstName FROM Employees WHERE (IsInactive = 0) ORDER BY LastName, FirstName, CardID"
            ' GetMYOBDataset returns Nothing when the company file can't be read.
            ds = clsMyob.GetMYOBDataset(strSQL, strError)
            If ds Is Nothing Then Throw New Exception(strError)
            dg.DataSource = ds
            dg.DataBind()
        Catch ex As Exception
            MessageBox.Show("frmImportMYOBUsersView (PopulateGrid) - " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Column keys must match the names selected in PopulateGrid.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        dg.DisplayLayout.Bands(0).Columns("CardID").Width = 150
        dg.DisplayLayout.Bands(0).Columns("CardID").Header.Caption = "Card ID"
        dg.DisplayLayout.Bands(0).Columns("LastName").Width = 200
        dg.DisplayLayout.Bands(0).Columns("LastName").Header.Caption = "Last Name"
        dg.DisplayLayout.Bands(0).Columns("FirstName").Width = 200
        dg.DisplayLayout.Bands(0).Columns("FirstName").Header.Caption = "First Name"
    End Sub

    Private Sub frmImportMYOBUsersView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Dim clsDB As New clsApplicationDatabaseFunctions
        Dim ds As DataSet
        Dim strCode As String
        Try
            Select Case e.Item.Key
                Case "Import"
                    ' The cards listed are the ones imported.
                    ds = dg.DataSource
                    For Each dr As DataRow In ds.Tables(0).Rows
                        strCode = Trim(dr.Item("CardID") & "")
                        If clsDB.ContactsGetIDByCode(strCode, clsApplicationDatabaseFunctions.CompanyType.Employer) = 0 Then
                            clsDB.ContactsInsert(strCode, Trim(dr.Item("FirstName") & ""), Trim(dr.Item("LastName") & ""), "", _
                                                 "", "", "", "Imported from MYOB", True, 1, gCompanyID, 1, 0, "", "")
                        End If
                    Next
                    PopulateGrid()

                Case "Close"
                    Me.Close()
            End Select
        Catch ex As Exception
            MessageBox.Show("frmImportMYOBUsersView (UltraExplorerBar1_ItemClick) - " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
