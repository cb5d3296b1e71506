''' <summary>
''' Dialog for adding or editing one digital-output timer for a device, backed by the tTriggerTimer
''' table. The two-argument constructor stores the device and timer IDs, the Load handler fills the
''' controls from the timer's row, and the Save item writes them back through
''' clsApplicationDatabaseFunctions. A timer ID above zero means update; zero or less means insert.
''' The form closes on Cancel, on a load failure, or when the save call returns 1.
''' </summary>
Public Class frmDigitalOutPutTimerAddEdit

    Private cls As New clsApplicationDatabaseFunctions

    Private lngDeviceID As Long
    Private lngTimerID As Long

    ''' <summary>
    ''' Leaves both IDs at zero, so Save always takes the insert path.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal lngDevice As Long, ByVal lngTimer As Long)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        lngDeviceID = lngDevice
        lngTimerID = lngTimer

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub PopulateForm()

        Dim ds As DataSet

        Try

            Dim strSQL As String

            strSQL = "SELECT TriggerTimerID, TriggerID, TriggerTimerOnTime, TriggerTimerDuration, TriggerTimerIsActive " & _
                    "FROM tTriggerTimer WHERE (TriggerTimerID = " & lngTimerID & ") ORDER BY TriggerTimerOnTime"

            ds = SQLHelper.ExecuteDataSet(gConnectionString, CommandType.Text, strSQL, Nothing)

            ' Only the first row is read; if no row matches, the form shows the current time and a
            ' zero duration for a new timer.
            If ds.Tables(0).Rows.Count > 0 Then

                dtTime.Value = ds.Tables(0).Rows(0).Item("TriggerTimerOnTime")
                Me.txtDuration.Text = ds.Tables(0).Rows(0).Item("TriggerTimerDuration")

                chkIsActive.Checked = ds.Tables(0).Rows(0).Item("TriggerTimerIsActive")

            Else

                dtTime.Value = Now
                Me.txtDuration.Text = 0

            End If

        Catch ex As Exception
            ds = Nothing
            MessageBox.Show("The timer could not be loaded: " & ex.Message, "Load Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Posts Close to run after the Load handler returns instead of closing the form from
            ' inside Load.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End Try

    End Sub

    Private Sub frmDeviceAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PopulateForm()

    End Sub


    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick

        Dim intValue As Integer = 0

        Try

            Select Case e.Item.Key

                Case "Save"

                    ' Check the duration is numeric before submitting
                    If IsNumeric(txtDuration.Text) Then

                        If lngTimerID > 0 Then
                            ' Update
                            intValue = cls.DigitalOutputTimerUpdate(lngTimerID, lngDeviceID, dtTime.Value, txtDuration.Text, chkIsActive.Checked)
                        Else
                            ' Add New
                            intValue = cls.DigitalOutputTimerInsert(lngDeviceID, dtTime.Value, txtDuration.Text, chkIsActive.Checked)
                        End If

                        ' Only a return of exactly 1 closes the form; any other value keeps it
                        ' open with the entered values.
                        If intValue = 1 Then
                            Me.Close()
                        End If

                    Else
                        ' Display Warning Message as the duration is not numeric
                        MessageBox.Show("Duration field require a numeric value.", "Duration Wrong Data Type", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End If

                Case "Cancel"

                    Me.Close()

            End Select

        Catch ex As Exception
            ' An exception from the insert or update lands here and leaves the form open, so the
            ' user can correct the values and save again.
            MessageBox.Show("The timer could not be saved: " & ex.Message, "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

End Class
