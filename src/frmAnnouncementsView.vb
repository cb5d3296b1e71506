''' <summary>
''' Shows announcements in an Infragistics grid, filtered by two checkboxes, and lets the user add,
''' edit or deactivate them from an explorer bar. PopulateDataGrid builds a query from the checkbox
''' state, loads a DataSet through returnSQLDataset and binds it to the grid. It runs on load, on
''' Search, and after each explorer bar click, so the grid reflects changes. The add/edit dialog
''' learns which announcement to work on from the shared gMessageID, which is set before the dialog
''' is shown modally.
''' </summary>
Public Class frmAnnouncementsView
    Dim FormParent As Form = Nothing
    Dim frm As Form
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(ByVal frm As Form)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FormParent = frm
    End Sub
    Private Sub PopulateDataGrid()
        Try
            Dim iActive As Integer
            Dim iComplete As Integer
            ' Each checkbox maps to 1 or 0, so the grid shows only rows whose flags match both
            ' boxes exactly.
            If chkIsActive.Checked Then
                iActive = 1
            Else
                iActive = 0
            End If
            If chkIsComplete.Checked Then
                iComplete = 1
            Else
                iComplete = 0
            End If


            ' With Active checked and Complete unchecked, this yields WHERE(AnnouncementIsActive =
            ' 1) And (AnnouncementIsComplete = 0). Rows come back sorted by start date.
            Dim SqlString As String = "SELECT AnnouncementID, AnnouncementMessage, " & _
                                      "AnnouncementStartDate, AnnouncementEndDate, AnnouncementIsActive, " & _
                                      "AnnouncementIsComplete " & _
                                      "FROM tAnnouncements " & _
                                      "WHERE(AnnouncementIsActive = " & iActive & ") And (AnnouncementIsComplete = " & iComplete & ") ORDER BY AnnouncementStartDate"
            Dim ds As DataSet
            ds = returnSQLDataset(SqlString, "tAnnouncements", "")
            dg.DataSource = ds
            dg.DataBind()
        Catch ex As Exception
            ' On failure the message is shown and the grid keeps its previous contents.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded3
        ' Column keys must match the column names selected in PopulateDataGrid; renaming one means
        ' changing both places.
        With dg.DisplayLayout.Bands(0)
            .Columns("AnnouncementID").Hidden = True
            .Columns("AnnouncementIsActive").Hidden = True
            .Columns("AnnouncementIsComplete").Hidden = True
            .Columns("AnnouncementMessage").Width = 550
            .Columns("AnnouncementMessage").Header.Caption = "Message"
            .Columns("AnnouncementStartDate").Width = 150
            .Columns("AnnouncementStartDate").Header.Caption = "Start Date"
            .Columns("AnnouncementEndDate").Width = 150
            .Columns("AnnouncementEndDate").Header.Caption = "End Date"


        End With
    End Sub
    Private Sub frmAnnouncementsView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call PopulateDataGrid()
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call PopulateDataGrid()
    End Sub
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            Dim SqlString As String

            Select Case e.Item.Key
                Case "Add"
                    ' Zero tells the add/edit form, through gMessageID, that a new announcement is
                    ' being created.
                    gMessageID = 0
                    frm = New frmAnnouncementAddEdit
                    frm.ShowDialog()
                    frm.Dispose()

                Case "Edit"
                    ' The ID column is hidden but still present in the row, so the selected
                    ' announcement's key can be read here.
                    gMessageID = dg.ActiveRow.Cells("AnnouncementID").Value

                    frm = New frmAnnouncementAddEdit
                    frm.ShowDialog()
                    frm.Dispose()


                ' Cancel only clears the active flag; the row stays in the table and shows again
                ' when Active is unchecked and Complete matches.
                Case "Cancel"
                    gMessageID = dg.ActiveRow.Cells("AnnouncementID").Value
                    If gMessageID > 0 Then
                        SqlString = "UPDATE tAnnouncements SET AnnouncementIsActive = 0 " & _
                                    "WHERE (AnnouncementID = " & gMessageID & ")"

                        Call nonquerySQL(SqlString)
                    End If

                Case Else

            End Select

            ' Runs after every key, including unrecognised ones, so edits made in the dialog or by
            ' the update appear at once.
            Call PopulateDataGrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
