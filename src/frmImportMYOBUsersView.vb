''' <summary>
''' Import Contacts from MYOB (company form, employer): lists the active employee cards of the MYOB
''' company file and adds the ticked ones as contacts of the company being edited (gCompanyID). The
''' card ID becomes the contact code; a card whose code is already an employee's is shown as such
''' and not added again.
''' </summary>
Public Class frmImportMYOBUsersView

    Private Const EmployeesSQL As String = _
        "SELECT CardID, LastName, FirstName FROM Employees WHERE (IsInactive = 0) ORDER BY LastName, FirstName, CardID"

    Private Const StatusNew As String = "New"
    Private Const StatusExists As String = "Already a contact"
    Private Const StatusNoCard As String = "No card ID"

    Private dtEmployees As DataTable

    ''' <summary>Reads the cards from MYOB and marks each one New, existing or without card ID.</summary>
    Private Sub PopulateGrid()
        Dim clsDB As New clsApplicationDatabaseFunctions
        Dim objMYOB As New clsMYOBInterface(True, gConnectionString)
        Dim ds As DataSet
        Dim strError As String = ""
        Dim strCode As String

        dg.DataSource = Nothing
        btnImport.Enabled = False

        ds = objMYOB.GetMYOBDataset(EmployeesSQL, strError)
        If ds Is Nothing Then
            lblStatus.Text = "Could not read the employees from MYOB: " & strError & " " & frmMYOBSendToView.CheckSettings
            Return
        End If

        dtEmployees = New DataTable("Employees")
        dtEmployees.Columns.Add("Import", GetType(Boolean))
        dtEmployees.Columns.Add("CardID", GetType(String))
        dtEmployees.Columns.Add("LastName", GetType(String))
        dtEmployees.Columns.Add("FirstName", GetType(String))
        dtEmployees.Columns.Add("Status", GetType(String))

        For Each dr As DataRow In ds.Tables(0).Rows
            strCode = Convert.ToString(dr.Item("CardID")).Trim()
            Dim row As DataRow = dtEmployees.NewRow()
            row.Item("CardID") = strCode
            row.Item("LastName") = Convert.ToString(dr.Item("LastName")).Trim()
            row.Item("FirstName") = Convert.ToString(dr.Item("FirstName")).Trim()
            If strCode.Length = 0 Then
                row.Item("Status") = StatusNoCard
            ElseIf clsDB.ContactsGetIDByCode(strCode, clsApplicationDatabaseFunctions.CompanyType.Employer) > 0 Then
                row.Item("Status") = StatusExists
            Else
                row.Item("Status") = StatusNew
            End If
            row.Item("Import") = (row.Item("Status") = StatusNew)
            dtEmployees.Rows.Add(row)
        Next

        dg.DataSource = dtEmployees
        Dim intNew As Integer = dtEmployees.Select("Status = '" & StatusNew & "'").Length
        lblStatus.Text = dtEmployees.Rows.Count & " employee(s) in MYOB, " & intNew & " not yet contacts."
        If gCompanyID <= 0 Then
            lblStatus.Text &= " Save the company before importing."
        Else
            btnImport.Enabled = intNew > 0
        End If
    End Sub

    Private Sub dg_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dg.DataBindingComplete
        If dg.Columns.Count = 0 Then Return
        For Each col As DataGridViewColumn In dg.Columns
            col.ReadOnly = (col.Name <> "Import")
        Next
        dg.Columns("Import").Width = 50
        dg.Columns("CardID").HeaderText = "Card ID"
        dg.Columns("LastName").HeaderText = "Last Name"
        dg.Columns("FirstName").HeaderText = "First Name"
        dg.Columns("Status").Width = 150
        ' Only new cards can be ticked.
        For Each gridRow As DataGridViewRow In dg.Rows
            If CStr(gridRow.Cells("Status").Value) <> StatusNew Then gridRow.Cells("Import").ReadOnly = True
        Next
    End Sub

    Private Sub frmImportMYOBUsersView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateGrid()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopulateGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim clsDB As New clsApplicationDatabaseFunctions
        Dim intAdded As Integer = 0
        Dim intFailed As Integer = 0
        Dim strCode As String

        If dtEmployees Is Nothing OrElse gCompanyID <= 0 Then Return
        dg.EndEdit()
        Me.BindingContext(dtEmployees).EndCurrentEdit()

        For Each dr As DataRow In dtEmployees.Rows
            If Not (dr.Item("Import") = True AndAlso dr.Item("Status") = StatusNew) Then Continue For
            strCode = CStr(dr.Item("CardID"))
            ' Checked again, so a card imported since the list was read is not added twice.
            If clsDB.ContactsGetIDByCode(strCode, clsApplicationDatabaseFunctions.CompanyType.Employer) > 0 Then Continue For
            If clsDB.ContactsInsert(strCode, CStr(dr.Item("FirstName")), CStr(dr.Item("LastName")), "", _
                                    "", "", "", "Imported from MYOB", True, _
                                    1, gCompanyID, 1, 0, "", "") > 0 Then
                intAdded += 1
            Else
                intFailed += 1
            End If
        Next

        PopulateGrid()
        lblStatus.Text = intAdded & " contact(s) added. " & lblStatus.Text
        If intFailed > 0 Then
            MessageBox.Show(intFailed & " employee(s) could not be added as contacts.", "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
