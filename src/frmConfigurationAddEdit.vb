''' <summary>
''' Edits the value of one configuration row, chosen by the shared gConfigurationID. On load, a
''' positive ID switches the form to edit mode, locks the key and description boxes and fills all
''' three from tConfiguration. The explorer bar's Save item writes only the value back and closes
''' the form, while Cancel just closes it.
''' </summary>
Public Class frmConfigurationAddEdit

    '******************************************************************************************
    'Add your own local variables here
    '
    Private lngID As Long
    Private clsDB As New clsApplicationDatabaseFunctions
    '
    '******************************************************************************************

#Region "Methods"

    Private Sub SaveData()

        Try
            ' Single quotes are doubled so the typed text stays inside the SQL literal; O'Brien
            ' becomes O''Brien. Key and description are never written.
            Dim strQry As String = "UPDATE tConfiguration SET ConfigurationValue = '" & Replace(txtValue.Text, "'", "''") & "' WHERE(ConfigurationID = " & gConfigurationID & ")"
            nonquerySQL(strQry)


        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The exception is rethrown so the Save handler skips Me.Close and the form stays open
            ' for correction.
            Throw
        End Try

    End Sub

    Private Sub PopulateForm()

        Try
            Dim strQry As String = "SELECT ConfigurationID, ConfigurationKey, ConfigurationValue, ConfigurationDescription FROM tConfiguration WHERE(ConfigurationID = " & gConfigurationID & ")"
            Dim ds As DataSet = returnSQLDataset(strQry, "tConfiguration", "")

            ' No matching row leaves the boxes empty; any error here is swallowed, leaving later
            ' boxes unfilled.
            If ds.Tables(0).Rows.Count > 0 Then
                txtKey.Text = ds.Tables(0).Rows(0).Item("ConfigurationKey")
                txtValue.Text = ds.Tables(0).Rows(0).Item("ConfigurationValue")
                txtDescription.Text = ds.Tables(0).Rows(0).Item("ConfigurationDescription")
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Control Handlers"

    Private Sub frmCompanyAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If gConfigurationID > 0 Then
            Me.Text = "Configuration - Edit"
            txtKey.Enabled = False
            txtDescription.Enabled = False
            txtValue.Focus()
            PopulateForm()
        Else

        End If

    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            Select Case e.Item.Key

                Case "Save"
                    Call SaveData()
                    Me.Close()

                Case "Cancel"
                    Me.Close()

            End Select

        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class
