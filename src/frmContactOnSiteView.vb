''' <summary>
''' Shows the contacts currently flagged as on site in a grid and lets the user sign one out.
''' PopulateGrid runs when the form loads and again after each sign-out, so the list is re-read from
''' the database after every save. The layout handler hides the ContactID column, but the sign-out
''' button still reads it from the selected row.
''' </summary>
Public Class frmContactOnSiteView

    Private Sub PopulateGrid()
        Try
            Dim dsGrid As DataSet
            Dim SQLString As String
            ' GROUP BY collapses several on-site rows for the same contact into one, so a contact
            ' with two open records appears only once.
            SQLString = "SELECT tContactOnSite.ContactID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name FROM tContactOnSite INNER JOIN xContacts ON tContactOnSite.ContactID = xContacts.ContactID WHERE(tContactOnSite.ContactOnSiteIsOnSite = 1) GROUP BY tContactOnSite.ContactID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName"
            dsGrid = returnSQLDataset(SQLString, "tContactOnSite", "")
            dg.DataSource = dsGrid
            dg.DataBind()
        Catch ex As Exception
            ' On failure the grid keeps whatever it showed before, and the user sees the error
            ' text.
            MessageBox.Show("The on-site contact list could not be loaded." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        e.Layout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        e.Layout.Override.RowSizingArea = Infragistics.Win.UltraWinGrid.RowSizingArea.EntireRow

        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4

        ' The ID stays bound even though it is hidden, because btnSignOut_Click reads it from the
        ' active row.
        dg.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("Name").Width = 500


        dg.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"


    End Sub

    Private Sub frmContactOnSiteView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        PopulateGrid()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSignOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSignOut.Click
        Dim ContactID As Long
        ' With no row selected there is no contact to sign out, so nothing is saved.
        If dg.ActiveRow Is Nothing Then Exit Sub
        ContactID = CLng(dg.ActiveRow.Cells("ContactID").Value)
        SaveOnSiteRecord(ContactID, False)
        ' Reloading after the save lets the contact drop off the list once they are no longer
        ' flagged as on site.
        PopulateGrid()
    End Sub
End Class
