''' <summary>
''' Shows a searchable grid of user accounts joined to their contact names, filtered by an active
''' checkbox and a user-name prefix. The grid reloads on form load, on Search and after every
''' side-bar action. Add and Edit set the shared gUserID, then open frmUserAddEdit modally. Restrict
''' marks the selected user inactive in the database.
''' </summary>
Public Class frmUsersView
    Dim FormParent As Form = Nothing
    Dim frm As Form

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Keeps the passed form in FormParent; otherwise it builds the form the same way as the
    ''' parameterless constructor.
    ''' </summary>
    Sub New(ByVal frm As Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FormParent = frm
    End Sub
    Private Sub PopulateDataGrid()

        Try


            Dim ds As DataSet
            Dim sqlstring As String
            Dim chkActive As Integer
            ' The checkbox becomes a numeric literal because it is concatenated straight into the
            ' WHERE clause below.
            If chkIsActive.Checked = True Then
                chkActive = 1
            Else
                chkActive = 0
            End If

            ' Quotes are doubled and a trailing % is added, so typing O'B becomes LIKE 'O''B%' and
            ' matches user names that start with O'B. The right outer join keeps users who have no
            ' matching contact. The password column is a fixed mask, so the real value is never
            ' selected.
            sqlstring = _
            "SELECT xUsers.UserID, xUsers.UserName, '******' AS UserPassword, xUsers.UserIsActive, xContacts.ContactID, " & _
            "xContacts.ContactCode, xContacts.ContactLastName + ', ' + xContacts.ContactFirstName AS Name " & _
            "FROM xContacts RIGHT OUTER JOIN xUsers ON xContacts.ContactID = xUsers.ContactID " & _
            "WHERE (xUsers.UserIsActive = " & chkActive & ") AND (xUsers.UserName LIKE '" & Replace(txtName.Text, "'", "''") & "%') " & _
            "ORDER BY Name"

            ds = returnSQLDataset(sqlstring, "Users", "")
            dg.DataSource = ds
            dg.DataBind()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Users", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        ' Column keys must match the aliases in the SELECT, or this handler throws on layout.
        dg.DisplayLayout.Bands(0).Columns("UserID").Hidden = True

        dg.DisplayLayout.Bands(0).Columns("UserName").Width = 150
        dg.DisplayLayout.Bands(0).Columns("UserName").Header.Caption = "User Name"
        dg.DisplayLayout.Bands(0).Columns("UserPassword").Width = 150
        dg.DisplayLayout.Bands(0).Columns("UserPassword").Header.Caption = "User Password"
        dg.DisplayLayout.Bands(0).Columns("UserIsActive").Hidden = True

        dg.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("ContactCode").Width = 100
        dg.DisplayLayout.Bands(0).Columns("ContactCode").Header.Caption = "Code"
        dg.DisplayLayout.Bands(0).Columns("Name").Width = 290
        dg.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"

    End Sub

    Private Sub dg_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles dg.InitializeRow
        ' Index 2 is UserPassword by its SELECT position. Reordering the query's columns would
        ' overwrite a different cell.
        e.Row.Cells(2).Value = "******"
    End Sub

    Private Sub frmUsersView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        PopulateDataGrid()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            Dim sqlstring As String
            Select Case e.Item.Key
                Case "Add"
                    ' gUserID is set before the dialog opens: 0 for Add, the selected row's UserID
                    ' for Edit.
                    gUserID = 0
                    frm = New frmUserAddEdit
                    frm.ShowDialog()
                    frm.Dispose()
                Case "Edit"
                    ' With no active row this throws; the Catch below reports it and the grid is
                    ' not reloaded.
                    gUserID = dg.ActiveRow.Cells("UserID").Value
                    frm = New frmUserAddEdit
                    frm.ShowDialog()
                    frm.Dispose()
                Case "Restrict"
                    gUserID = dg.ActiveRow.Cells("UserID").Value
                    ' The update runs only for a positive UserID, and the user is deactivated
                    ' rather than deleted.
                    If gUserID > 0 Then
                        sqlstring = "UPDATE xUsers SET UserIsActive = " & 0 & " WHERE (UserID = " & gUserID & ")"
                        nonquerySQL(sqlstring)
                    End If
                Case "Print"
            End Select

            ' The reload follows every case, including Print, but is skipped when a case throws.
            PopulateDataGrid()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Users", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
End Class
