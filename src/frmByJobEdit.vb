''' <summary>
''' Shows the clock-in and clock-out transactions for one timesheet entry in a grid and lets the
''' user add, edit or delete transactions from an explorer bar. PopulateGrid reads the entry's start
''' and end times for gJobTimeSheetID, finds the 'Start Job' and 'End Job' transactions stamped at
''' those exact times, then binds those rows, with job and contact details, to dg. gJobTimeSheetID
''' must be set before the form loads. gTransactionID carries the chosen transaction to
''' frmTransactionAddEdit, and every explorer-bar action ends by reloading the grid.
''' </summary>
Public Class frmByJobEdit


    ''' <summary>
    ''' Loads the clock-in and clock-out records for the timesheet entry in gJobTimeSheetID. Any
    ''' failure is reported to the user, and the grid keeps whatever it showed before.
    ''' </summary>
    Private Sub PopulateGrid()
        Dim ds As DataSet
        Dim strSQL As String
        Dim dtStart As Date
        Dim dtEnd As Date
        Dim lngTransactionStartID As Long
        Dim lngTransactionEndID As Long
        Try
            strSQL = "SELECT JobID, JobTimeSheetStart, JobTimeSheetEnd, JobTimeSheetIsActive, JobTimeSheetComment, JobTimeSheetBreak, JobTimeSheetTotal, JobTimeSheetID " & _
                      "FROM tJobTimeSheet " & _
                      "WHERE (JobTimeSheetID = @JobTimeSheetID)"
            Using cn As New SqlClient.SqlConnection(gConnectionString)
                Dim cm As New SqlClient.SqlCommand(strSQL, cn)
                cm.Parameters.AddWithValue("@JobTimeSheetID", gJobTimeSheetID)
                cn.Open()
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                ' The loop overwrites on each row, so the last row read wins; if no row matches,
                ' dtStart and dtEnd keep the default Date value.
                While dr.Read
                    ' Items 1 and 2 are JobTimeSheetStart and JobTimeSheetEnd by their position in
                    ' the SELECT list; a NULL there cannot convert to Date and ends up in the
                    ' Catch below.
                    dtStart = dr.Item(1)
                    dtEnd = dr.Item(2)
                End While
                dr.Close()
            End Using
            ' Both ends of the BETWEEN use the same parameter, so only 'Start Job' transactions
            ' stamped at exactly the start second match. The time is passed as a yyyy-MM-dd
            ' HH:mm:ss string and converted with style 102.
            strSQL = "SELECT tTransactions.TransactionID " & _
                        "FROM tTransactions INNER JOIN " & _
                         "tTransactionTypes ON tTransactions.TransactionTypeID = tTransactionTypes.TransactionTypeID " & _
                        "WHERE (tTransactions.TransactionDateTime BETWEEN CONVERT(DATETIME, @StartDateTime, 102) AND CONVERT(DATETIME, @StartDateTime, 102)) AND (tTransactionTypes.TransactionTypeDescription = 'Start Job') " & _
                        "ORDER BY tTransactions.TransactionDateTime"
            Using cn As New SqlClient.SqlConnection(gConnectionString)
                Dim cm As New SqlClient.SqlCommand(strSQL, cn)
                cm.Parameters.AddWithValue("@StartDateTime", Format(dtStart, "yyyy-MM-dd HH:mm:ss"))
                cn.Open()
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                While dr.Read
                    lngTransactionStartID = dr.Item(0)
                End While
                dr.Close()
            End Using

            ' Same exact-second match as above, against the timesheet end time and the 'End Job'
            ' type.
            strSQL = "SELECT tTransactions.TransactionID " & _
                        "FROM tTransactions INNER JOIN " & _
                         "tTransactionTypes ON tTransactions.TransactionTypeID = tTransactionTypes.TransactionTypeID " & _
                        "WHERE (tTransactions.TransactionDateTime BETWEEN CONVERT(DATETIME, @EndDateTime, 102) AND CONVERT(DATETIME, @EndDateTime, 102)) AND (tTransactionTypes.TransactionTypeDescription = 'End Job') " & _
                        "ORDER BY tTransactions.TransactionDateTime"
            Using cn As New SqlClient.SqlConnection(gConnectionString)
                Dim cm As New SqlClient.SqlCommand(strSQL, cn)
                cm.Parameters.AddWithValue("@EndDateTime", Format(dtEnd, "yyyy-MM-dd HH:mm:ss"))
                cn.Open()
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                While dr.Read
                    lngTransactionEndID = dr.Item(0)
                End While
                dr.Close()
            End Using

            ' The two IDs are concatenated into the text; an ID left at 0 by a failed lookup
            ' matches no row unless a transaction has ID 0. The inner joins drop any transaction
            ' lacking a job link or contact, and the time ordering lists start before end.
            strSQL = "SELECT tTransactions.TransactionID, tJobs.JobNumber, tJobs.JobCode, tJobs.JobDescription, tTransactions.TransactionDateTime, xContacts.ContactLastName, xContacts.ContactFirstName, tTransactionTypes.TransactionTypeDescription " & _
                        "FROM tTransactions INNER JOIN " & _
                         "tTransactionTypes ON tTransactions.TransactionTypeID = tTransactionTypes.TransactionTypeID INNER JOIN " & _
                         "tlnkJobTransactions ON tTransactions.TransactionID = tlnkJobTransactions.TransactionID INNER JOIN " & _
                        "tJobs ON tlnkJobTransactions.JobID = tJobs.JobID INNER JOIN " & _
                        "xContacts ON tTransactions.ContactID = xContacts.ContactID " & _
                                    "WHERE(tTransactions.TransactionID = " & lngTransactionStartID & ")" & _
                                        " Or (tTransactions.TransactionID = " & lngTransactionEndID & ")" & _
                            " ORDER BY tTransactions.TransactionDateTime"

            ds = returnSQLDataset(strSQL, "tJobTimeSheet", "")
            dg.DataSource = ds
            dg.DataBind()
        Catch ex As Exception
            MessageBox.Show("The records could not be loaded: " & ex.Message, "Load Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' The column keys here must match the column names of the final query in PopulateGrid, so
    ''' renaming one means renaming both.
    ''' </summary>
    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4

        ' TransactionID is only hidden, not removed, because Edit and Delete read it from the
        ' active row.
        dg.DisplayLayout.Bands(0).Columns("TransactionID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("JobNumber").Hidden = True


        dg.DisplayLayout.Bands(0).Columns("JobCode").Width = 200
        dg.DisplayLayout.Bands(0).Columns("JobCode").Header.Caption = "Code"
        dg.DisplayLayout.Bands(0).Columns("JobDescription").Width = 200
        dg.DisplayLayout.Bands(0).Columns("JobDescription").Header.Caption = "Description"

        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Width = 150
        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Header.Caption = "Date Time"
        ' This only sets the display format and is independent of the string format used for the
        ' lookup parameters.
        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Format = "dd/MM/yyyy HH:mm:ss"
        dg.DisplayLayout.Bands(0).Columns("TransactionTypeDescription").Width = 100
        dg.DisplayLayout.Bands(0).Columns("TransactionTypeDescription").Header.Caption = "Action"
    End Sub

    Private Sub frmByJobEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The keys must match the explorer bar item keys; an unmatched key falls through to
            ' the reload below.
            Select Case e.Item.Key
                Case "Insert"
                    ' gTransactionID is set to 0 before the dialog opens and reset to 0 afterward,
                    ' so the shared value does not carry a selected row into later uses.
                    gTransactionID = 0
                    Dim frm As New frmTransactionAddEdit
                    frm.ShowDialog()
                    frm.Dispose()
                    gTransactionID = 0

                Case "Edit"
                    ' With no active row, ActiveRow is Nothing and the exception is shown by the
                    ' Catch below.
                    gTransactionID = dg.ActiveRow.Cells("TransactionID").Value
                    Dim frm As New frmTransactionAddEdit
                    frm.ShowDialog()
                    frm.Dispose()
                    gTransactionID = 0

                Case "Delete"
                    gTransactionID = dg.ActiveRow.Cells("TransactionID").Value
                    Dim result As DialogResult = MessageBox.Show("You are about to delete a record do you want to proceed? This will perminantly delete the record.", "Deleting Record", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                    If result = Windows.Forms.DialogResult.OK Then
                        Dim strSQL As String
                        ' The ID is concatenated into the statement, and the row is removed only
                        ' after the user confirms with OK; Cancel still leads to the reload.
                        strSQL = "DELETE FROM tTransactions " & _
                                 "WHERE(TransactionID = " & gTransactionID & ")"
                        nonquerySQL(strSQL)
                    Else

                    End If

                ' Refresh has no work of its own and relies on the shared reload after the Select.
                Case "Refresh"

            End Select
            ' Every branch, including a cancelled delete, waits one second and pumps pending
            ' messages before PopulateGrid reloads the grid.
            System.Threading.Thread.Sleep(1000)
            Application.DoEvents()
            PopulateGrid()
            Application.DoEvents()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("The action could not be completed: " & ex.Message, "Action Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub


End Class
