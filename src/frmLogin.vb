Imports System.Data.SqlClient

''' <summary>
''' Signs a user in: the name and password must match an active xUsers row. gUserID and
''' gPermission are set for the forms that read them.
''' </summary>
Public Class frmLogin

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim clsDB As New clsApplicationDatabaseFunctions
            ' UsersGetID gets the typed name and password plus -99. Only a result above 0 counts
            ' as a match, so 0 or any negative value is treated as a failed login.
            Dim lngUserID As Long = clsDB.UsersGetID(txtUserName.Text, txtPassword.Text, -99)
            If lngUserID > 0 AndAlso UserIsActive(lngUserID) Then
                gUserID = lngUserID
                ' gUserID is assigned before its permission is read, and both are set before
                ' DialogResult OK closes the dialog.
                gPermission = UserGetPermission(gUserID)
                Me.DialogResult = Windows.Forms.DialogResult.OK
            ElseIf lngUserID > 0 Then
                MessageBox.Show("This user is restricted.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show("Invalid user name or password.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtPassword.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("frmLogin (btnOK_Click) - " & ex.Message)
        End Try
    End Sub

    Private Function UserIsActive(ByVal lngUserID As Long) As Boolean
        Dim ds As DataSet = SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, "SELECT UserID FROM xUsers WHERE (UserID = @UserID) AND (UserIsActive = 1)", _
            New SqlParameter() {New SqlParameter("@UserID", lngUserID)})
        ' Any returned row means the user is active; no row means inactive.
        Return ds.Tables(0).Rows.Count > 0
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Main opens frmMain only when the login dialog returns OK, so Cancel ends the program.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
