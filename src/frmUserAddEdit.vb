''' <summary>
''' Adds or edits a row in xUsers: when gUserID is 0 the form works in add mode, otherwise it loads
''' that user and edits it. On load, both combos are bound from database queries before any stored
''' values are assigned, so those assignments can find their rows. Saving first looks up which user,
''' if any, already holds the typed password. That result, kept in lngUserID, is combined with
''' gUserID to choose between an UPDATE, an INSERT and a rejection. The explorer bar's Save and
''' Cancel items drive saving and closing, and errors raised while saving are shown there in a
''' message box.
''' </summary>
Public Class frmUserAddEdit
    ''' <summary>
    ''' Holds the UserID found by the latest lookup; PopulateForm, SaveUser and
    ''' CheckIfConactAlreadyLink all write it, so its value depends on which of them ran last.
    ''' </summary>
    Private lngUserID As Long

#Region "Populate"
    Private Sub PopulatePriviledgeCombo()
        Try
            Dim strSQLCommand As String
            Dim strTableName As String = "xPrivileges"
            Dim ds As DataSet
            strSQLCommand = "SELECT PrivilegeID, PrivilegeDescription FROM xPrivileges ORDER BY PrivilegeDescription"
            ds = mdlGeneralMethods.returnSQLDataset(strSQLCommand, strTableName, "")
            Me.cmbPriviledge.DataSource = ds
            Me.cmbPriviledge.ValueMember = "PrivilegeID"
            Me.cmbPriviledge.DisplayMember = "PrivilegeDescription"
            Me.cmbPriviledge.DataBind()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error - Privileges", MessageBoxButtons.OK)
        End Try
    End Sub
    Private Sub cmbPriviledge_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbPriviledge.InitializeLayout
        Me.cmbPriviledge.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        ' These column keys must match the names selected in PopulatePriviledgeCombo, or the
        ' lookup by key fails.
        Me.cmbPriviledge.DisplayLayout.Bands(0).Columns("PrivilegeID").Hidden = True
        Me.cmbPriviledge.DisplayLayout.Bands(0).Columns("PrivilegeDescription").Width = 290
        Me.cmbPriviledge.DisplayLayout.Bands(0).Columns("PrivilegeDescription").Header.Caption = "Privilege"
    End Sub
    Private Sub PopulateContactCombo()
        Try
            Dim strSQLCommand As String
            Dim strTableName As String = "xContacts"
            Dim ds As DataSet
            ' In add mode, only active contacts with no linked user are offered, because the outer
            ' join leaves UserID NULL for them. In edit mode, all active contacts are listed, so
            ' the edited user's own contact is present for PopulateForm to select.
            If gUserID = 0 Then
                strSQLCommand = "SELECT xContacts.ContactID, xUsers.UserID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name FROM xUsers RIGHT OUTER JOIN xContacts ON xUsers.ContactID = xContacts.ContactID WHERE (xUsers.UserID Is NULL) And (xContacts.ContactIsActive = 1) ORDER BY Name"
            Else
                strSQLCommand = "SELECT xContacts.ContactID, xUsers.UserID, xContacts.ContactLastName + N', ' + xContacts.ContactFirstName AS Name FROM xUsers RIGHT OUTER JOIN xContacts ON xUsers.ContactID = xContacts.ContactID WHERE  (xContacts.ContactIsActive = 1) ORDER BY Name"
            End If
            ds = mdlGeneralMethods.returnSQLDataset(strSQLCommand, strTableName, "")
            Me.cmbContact.DataSource = ds
            Me.cmbContact.ValueMember = "ContactID"
            Me.cmbContact.DisplayMember = "Name"
            Me.cmbContact.DataBind()
            ' An empty result makes Rows(0) throw; the empty Catch below then leaves the combo
            ' bound but with no active row.
            Me.cmbContact.Rows(0).Activate()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub cmbContact_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbContact.InitializeLayout
        Me.cmbContact.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        ' Keys ContactID, UserID and Name must match the columns and alias selected in
        ' PopulateContactCombo.
        Me.cmbContact.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True
        Me.cmbContact.DisplayLayout.Bands(0).Columns("UserID").Hidden = True
        Me.cmbContact.DisplayLayout.Bands(0).Columns("Name").Width = 290
        Me.cmbContact.DisplayLayout.Bands(0).Columns("Name").Header.Caption = "Last Name"
    End Sub
#End Region

#Region "Save / Load"
    Private Sub SaveUser()
        ' Passwords are treated as unique codes: this returns the UserID that holds the typed
        ' password, or 0 when none does or the box is empty.
        lngUserID = CheckIfUserCodeExists()
        Dim Update As Integer
        Dim intIsActive As Integer
        Dim strSQL As String
        If chkIsActive.Checked = True Then
            intIsActive = 1
        Else
            intIsActive = 0
        End If

        ' Example: editing user 5 (gUserID 5) with a password owned by user 8 gives lngUserID 8,
        ' skips the first two branches and lands on 3, so nothing is written. If no branch
        ' matches, for instance a negative gUserID with an unused password, Update stays 0 and the
        ' Select does nothing.
        If gUserID = lngUserID And gUserID > 0 Then
            Update = 1
        ElseIf gUserID = 0 And lngUserID = 0 Then
            Update = 2
        ElseIf lngUserID > 0 Then
            Update = 3
        ElseIf gUserID > 0 And lngUserID = 0 Then
            Update = 1
        End If

        Select Case Update
            Case 1
                ' Quotes are doubled so the typed text stays inside its SQL literal; ContactID is
                ' not changed, which matches the contact combo being disabled in edit mode.
                strSQL = "UPDATE xUsers SET UserName = '" & Replace(Me.txtName.Text, "'", "''") & "', " & _
                "UserPassword = '" & Replace(Me.txtPassword.Text, "'", "''") & "', " & _
                "UserIsActive = " & intIsActive & ", " & _
                "PrivilegeID = " & Me.cmbPriviledge.Value & " " & _
                "WHERE (UserID = " & gUserID & ")"

                mdlGeneralMethods.nonquerySQL(strSQL)
                Me.Close()

            Case 2
                ' The new row links to the contact chosen in cmbContact, which in add mode only
                ' lists contacts without a user.
                strSQL = "INSERT INTO xUsers (UserName, UserPassword, UserIsActive, PrivilegeID, ContactID) " & _
                "VALUES ('" & Replace(Me.txtName.Text, "'", "''") & "', '" & Replace(Me.txtPassword.Text, "'", "''") & "', " & intIsActive & ", " & Me.cmbPriviledge.Value & ", " & Me.cmbContact.Value & ")"

                mdlGeneralMethods.nonquerySQL(strSQL)
                Me.Close()
            Case 3
                ' The form stays open so the password can be changed and saved again.
                MessageBox.Show("Error, user password already exists", "Error - User Password", MessageBoxButtons.OK)
                Me.txtPassword.SelectAll()
                Me.txtPassword.Focus()
        End Select
    End Sub
    Private Function CheckIfUserCodeExists() As Long
        Try
            ' With an empty password no query runs and the function returns the Long default of 0,
            ' so an empty password never counts as taken.
            If Not String.IsNullOrEmpty(txtPassword.Text) Then
                Dim strTableName As String = "xUsers"
                Dim strSQLCommand As String
                Dim objDataSet As DataSet
                strSQLCommand = "SELECT UserID, UserName, UserPassword, UserIsActive, PrivilegeID, ContactID " & _
                                "FROM xUsers " & _
                                "WHERE (UserPassword = '" & Replace(txtPassword.Text, "'", "''") & "')"

                objDataSet = mdlGeneralMethods.returnSQLDataset(strSQLCommand, strTableName, "")

                If objDataSet.Tables(0).Rows.Count > 0 Then
                    ' Only the first match is used; SaveUser just needs to know whether the owner
                    ' is the user being edited.
                    CheckIfUserCodeExists = objDataSet.Tables(0).Rows(0).Item("UserID")
                Else
                    CheckIfUserCodeExists = 0
                End If
            End If


        Catch ex As Exception
            ' Rethrown so the explorer bar handler reports the error and nothing is saved.
            Throw
        End Try
    End Function
    Private Function CheckIfConactAlreadyLink() As Long
        Try
            ' With nothing selected the value converts to 0, the query is skipped and lngUserID is
            ' returned unchanged.
            Dim lngContactID As Long = Me.cmbContact.Value
            Dim strTableName As String
            Dim strSQLCommand As String
            Dim objDataSet As DataSet

            If lngContactID > 0 Then

                strTableName = "xUsers"
                strSQLCommand = "SELECT UserID, UserName, UserPassword, UserIsActive, PrivilegeID, ContactID " & _
                                "FROM xUsers " & _
                                "WHERE (ContactID = " & lngContactID & ")"
                objDataSet = mdlGeneralMethods.returnSQLDataset(strSQLCommand, strTableName, "")

                If objDataSet.Tables(0).Rows.Count > 0 Then
                    ' With more than one linked user, lngUserID keeps its earlier value; with
                    ' none, it is reset to 0.
                    If objDataSet.Tables(0).Rows.Count = 1 Then
                        lngUserID = objDataSet.Tables(0).Rows(0).Item("UserID")
                    End If

                Else
                    lngUserID = 0
                End If
            End If



        Catch ex As Exception

        End Try
        Return lngUserID
    End Function
    Private Sub PopulateForm()
        Try
            Dim strTableName As String = "xUsers"
            Dim strSQLCommand As String
            Dim objDataSet As DataSet
            strSQLCommand = "SELECT UserID, UserName, UserPassword, UserIsActive, PrivilegeID, ContactID " & _
                            "FROM xUsers " & _
                            "WHERE (UserID = " & gUserID & ")"

            objDataSet = mdlGeneralMethods.returnSQLDataset(strSQLCommand, strTableName, "")

            If objDataSet.Tables(0).Rows.Count > 0 Then
                ' SaveUser recomputes lngUserID from the password before reading it, so this value
                ' only lasts until a save.
                lngUserID = gUserID
                Me.txtName.Text = objDataSet.Tables(0).Rows(0).Item("UserName")
                Me.txtPassword.Text = objDataSet.Tables(0).Rows(0).Item("UserPassword")
                Me.cmbPriviledge.Value = objDataSet.Tables(0).Rows(0).Item("PrivilegeID")
                Me.chkIsActive.Checked = objDataSet.Tables(0).Rows(0).Item("UserIsActive")
                Me.cmbContact.Value = objDataSet.Tables(0).Rows(0).Item("ContactID")
                ' The contact link is fixed while editing, and the UPDATE in SaveUser never
                ' changes ContactID.
                Me.cmbContact.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub frmUserAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both combos are bound before PopulateForm assigns their Value, so the stored IDs can
        ' match existing rows.
        PopulateContactCombo()
        PopulatePriviledgeCombo()
        If gUserID > 0 Then
            Me.Text = "User - Edit"
            PopulateForm()
        Else
            Me.Text = "User - Add"
        End If
    End Sub
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            ' Keys must match the item keys set on the explorer bar; any other key is ignored.
            Select Case e.Item.Key
                Case Is = "Save"
                    SaveUser()
                Case Is = "Cancel"
                    Me.Close()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error - Save", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub UltraLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraLabel3.Click

    End Sub
End Class
