''' <summary>
''' Send To MYOB from the weekly report: the finished time sheets not yet sent, in the columns
''' clsMYOBInterface.ImportTimeSheets reads (amounts in minutes). ImportTimeSheets marks each sheet
''' it has handled as sent, so it drops off the list.
''' </summary>
Public Class frmMYOBSendToView

    ''' <summary>
    ''' Normal is the shift total. tTimeSheet keeps no sick or annual minutes (leave goes through
    ''' the annual leave view), so those two are 0. An empty MYOB payroll category counts as none,
    ''' and ImportTimeSheets marks such a sheet as sent without writing a line. Sheets still open
    ''' (no end time) are left out.
    ''' </summary>
    Private Function GetTimeSheetDataset() As DataSet
        Dim strSQL As String
        strSQL = "SELECT tTimeSheet.TimeSheetID AS ID, xContacts.ContactLastName AS EmpCoLastName, xContacts.ContactFirstName AS EmpFirstName, " & _
                 "NULLIF(LTRIM(RTRIM(tPaymentType.PaymentTypeMYOBPayroll)), N'') AS PayrollCategory, tTimeSheet.TimeSheetStartTime AS TimesheetDate, " & _
                 "tTimeSheet.TimeSheetShiftTotal AS Normal, tTimeSheet.TimeSheetOneHalfTimes AS OneHalf, tTimeSheet.TimeSheetTwoTimes AS Two, " & _
                 "0 AS Sick, 0 AS Annual " & _
                 "FROM tTimeSheet INNER JOIN xContacts ON tTimeSheet.ContactID = xContacts.ContactID " & _
                 "LEFT OUTER JOIN tPaymentType ON xContacts.PaymentTypeID = tPaymentType.PaymentTypeID " & _
                 "WHERE (tTimeSheet.TimeSheetIsSentToMYOB = 0) AND (tTimeSheet.TimeSheetEndTime IS NOT NULL) " & _
                 "ORDER BY tTimeSheet.TimeSheetStartTime, xContacts.ContactLastName, xContacts.ContactFirstName"
        Return returnSQLDataset(strSQL, "tTimeSheet", "")
    End Function

    Private Sub PopulateGrid()
        Try
            dg.DataSource = GetTimeSheetDataset()
            dg.DataBind()
        Catch ex As Exception
            MessageBox.Show("frmMYOBSendToView (PopulateGrid) - " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Column keys must match the aliases in GetTimeSheetDataset.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        dg.DisplayLayout.Bands(0).Columns("ID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("Sick").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("Annual").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("EmpCoLastName").Width = 150
        dg.DisplayLayout.Bands(0).Columns("EmpCoLastName").Header.Caption = "Last Name"
        dg.DisplayLayout.Bands(0).Columns("EmpFirstName").Width = 150
        dg.DisplayLayout.Bands(0).Columns("EmpFirstName").Header.Caption = "First Name"
        dg.DisplayLayout.Bands(0).Columns("PayrollCategory").Width = 120
        dg.DisplayLayout.Bands(0).Columns("PayrollCategory").Header.Caption = "Payroll"
        dg.DisplayLayout.Bands(0).Columns("TimesheetDate").Width = 100
        dg.DisplayLayout.Bands(0).Columns("TimesheetDate").Header.Caption = "Date"
        dg.DisplayLayout.Bands(0).Columns("TimesheetDate").Format = "dd/MM/yyyy"
        dg.DisplayLayout.Bands(0).Columns("Normal").Width = 100
        dg.DisplayLayout.Bands(0).Columns("Normal").Header.Caption = "Normal (mins)"
        dg.DisplayLayout.Bands(0).Columns("OneHalf").Width = 100
        dg.DisplayLayout.Bands(0).Columns("OneHalf").Header.Caption = "1 half (mins)"
        dg.DisplayLayout.Bands(0).Columns("Two").Width = 100
        dg.DisplayLayout.Bands(0).Columns("Two").Header.Caption = "2 times (mins)"
    End Sub

    Private Sub frmMYOBSendToView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Dim clsMyob As New clsMYOBInterface(True, gConnectionString)
        Dim ds As DataSet
        Dim strError As String = ""
        Try
            Select Case e.Item.Key
                Case "Send To"
                    Dim waitForm As New frmWait("")
                    waitForm.Show()
                    Try
                        Application.DoEvents()
                        ' Read again rather than taken from the grid, so what is sent is what is
                        ' pending now.
                        ds = GetTimeSheetDataset()
                        If ds.Tables(0).Rows.Count > 0 Then
                            clsMyob.ImportTimeSheets(ds, strError)
                        End If
                    Finally
                        waitForm.Close()
                    End Try
                    PopulateGrid()

                Case "Close"
                    Me.Close()
            End Select
        Catch ex As Exception
            MessageBox.Show("frmMYOBSendToView (UltraExplorerBar1_ItemClick) - " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
