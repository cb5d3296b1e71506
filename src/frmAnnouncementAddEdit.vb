''' <summary>
''' Adds or edits one announcement, picked by the shared gMessageID. On load it binds the employer
''' contact list to the combo. It then fills the fields from tAnnouncements when gMessageID is
''' positive, or defaults the dates to now and seven days ahead. The Save item sends the field
''' values and gMessageID to AnnouncementInsert and closes the form, while Cancel only closes it.
''' The combo is bound before PopulateForm sets its value.
''' </summary>
Public Class frmAnnouncementAddEdit

    ''' <summary>
    ''' Any load failure is reported to the user and leaves the combo unbound.
    ''' </summary>
    Private Sub PopulateCombo()
        Dim db As New clsApplicationDatabaseFunctions
        Try
            Dim ds As DataSet = db.ContactsGetDataset(clsApplicationDatabaseFunctions.CompanyType.Employer)
            cmbContacts.DataSource = ds
            cmbContacts.ValueMember = "ContactID"
            cmbContacts.DisplayMember = "Name"
            cmbContacts.DataBind()
        Catch ex As Exception
            MessageBox.Show("The contact list could not be loaded: " & ex.Message, "Error - Load Contacts", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fires while the combo's grid layout is built from the bound dataset, and expects band 0 to
    ''' contain the ContactID, Name and CompanyTypeName columns.
    ''' </summary>
    Private Sub cmbContacts_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbContacts.InitializeLayout
        With cmbContacts
            .DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
            .DisplayLayout.Bands(0).Columns("ContactID").Hidden = True
            .DisplayLayout.Bands(0).Columns("Name").Width = 290
            .DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Name"
            .DisplayLayout.Bands(0).Columns("CompanyTypeName").Hidden = True
        End With
    End Sub

    Private Sub PopulateForm()

        Dim ds As DataSet
        ' gMessageID is written straight into the WHERE clause. Only the first returned row is
        ' used, and with no rows the controls keep their current values.
        Dim strSQLString As String = "SELECT AnnouncementID, AnnouncementMessage, AnnouncementStartDate, AnnouncementEndDate, AnnouncementIsActive, AnnouncementIsComplete, ContactID FROM tAnnouncements WHERE (AnnouncementID = " & gMessageID & ")"
        ds = mdlGeneralMethods.returnSQLDataset(strSQLString, "tAnnouncements", "")
        If ds.Tables(0).Rows.Count > 0 Then

            txtMessage.Text = ds.Tables(0).Rows(0).Item("AnnouncementMessage")
            dtStart.Value = ds.Tables(0).Rows(0).Item("AnnouncementStartDate")
            dtEnd.Value = ds.Tables(0).Rows(0).Item("AnnouncementEndDate")
            chkIsActive.Checked = ds.Tables(0).Rows(0).Item("AnnouncementIsActive")
            ' A null ContactID leaves the combo with no selection rather than assigning DBNull.
            If ds.Tables(0).Rows(0).Item("ContactID") IsNot DBNull.Value Then
                cmbContacts.Value = ds.Tables(0).Rows(0).Item("ContactID")
            End If
        End If
    End Sub

    Private Sub SaveData()
        Dim tasdb As New clsTimeAndattendanceSystem

        ' The same call serves both add and edit. Any exception it raises reaches the ItemClick
        ' handler.
        tasdb.AnnouncementInsert(gMessageID, cmbContacts.Value, chkIsActive.Checked, txtMessage.Text, dtStart.Value, dtEnd.Value)
    End Sub

    Private Sub frmUserAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call PopulateCombo()
        ' A value above zero selects edit mode, and zero or below selects add mode.
        If gMessageID > 0 Then
            Me.Text = "Announcement - Edit"
            Call PopulateForm()
        Else
            Me.Text = "Announcement - Add"
            dtStart.Value = Now()
            ' Setting dtEnd fires dtEnd_ValueChanged. Seven days ahead compares as later than now,
            ' so no warning appears.
            dtEnd.Value = Now.AddDays(7)
        End If
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            Select Case e.Item.Key
                Case "Save"
                    Call SaveData()
                Case "Cancel"

            End Select

            ' Both Save and Cancel close the dialog, but if SaveData throws, the error is
            ' shown and the dialog stays open.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("The announcement could not be saved: " & ex.Message, "Error - Save Announcement", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub dtEnd_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtEnd.ValueChanged
        ' Compare is negative when the end is earlier than now; for example, yesterday warns. The
        ' value is not reset, and loading a stored past end date also warns.
        Dim i As Integer = DateTime.Compare(dtEnd.Value, Now)
        If i < 0 Then MessageBox.Show("Selected date end, has already passed", "Error - Select Date", MessageBoxButtons.OK)

    End Sub
End Class
