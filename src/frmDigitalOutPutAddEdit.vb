' A form for editing four digital output triggers, each with a name, an active flag and a grid of
' on-times. PopulateForm reads the trigger rows and routes each one by its TriggerOrder value (1
' to 4) into a fixed set of controls, keeping that row's TriggerID in the matching lngDeviceNID
' field. Save writes all four slots back with SQL UPDATE statements and then reloads the form. The
' Add and Edit time buttons open the timer dialog modally with the slot's trigger ID, then reload.
' The four ID fields are the state that ties loading, saving and the dialogs together, and
' PopulateForm is the only code here that sets them.
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win

Public Class frmDigitalOutPutAddEdit

#Region "Global Variables"
    ''' <summary>
    ''' Data access object that supplies both the trigger rows and the per-trigger timer rows used
    ''' by PopulateForm.
    ''' </summary>
    Private cls As New clsApplicationDatabaseFunctions
    ''' <summary>
    ''' TriggerID of the row whose TriggerOrder is 1. It keeps its previous value, initially 0, if
    ''' no such row is read. Save and both timer dialogs for slot 1 use whatever value is held here.
    ''' </summary>
    Private lngDevice1ID As Long
    Private lngDevice2ID As Long
    Private lngDevice3ID As Long
    Private lngDevice4ID As Long
    Private lngTimer As Long = 0
#End Region

#Region "IGD Framework Methods"

    ''' <summary>
    ''' Rebuilds every slot from the database. It is called on load, after Save, and after each
    ''' timer dialog closes, so the grids and enabled states always follow the stored data. If the
    ''' data set is Nothing, nothing on the form changes.
    ''' </summary>
    Private Sub PopulateForm()


        Dim ds As DataSet
        Dim dsDevice1 As DataSet
        Dim dsDevice2 As DataSet
        Dim dsDevice3 As DataSet
        Dim dsDevice4 As DataSet

        ds = cls.DigitalOutputGetDataSet()

        If Not ds Is Nothing Then
            For intRow = 0 To ds.Tables(0).Rows.Count - 1
                ' The order value is matched against the strings "1" to "4". A row with any other
                ' order is ignored. If two rows share an order, the later row overwrites the
                ' earlier row's name, flag and ID.
                Select Case ds.Tables(0).Rows(intRow).Item("TriggerOrder")
                    Case "1"
                        Me.txtDevice1.Text = ds.Tables(0).Rows(intRow).Item("TriggerName")
                        Me.chkIsActiveDevice1.Checked = CBool(ds.Tables(0).Rows(intRow).Item("TriggerIsActive"))
                        lngDevice1ID = ds.Tables(0).Rows(intRow).Item("TriggerID")
                        ' An inactive trigger disables its name box and both timer buttons. Its
                        ' grid is bound to the timer set fetched for ID 0 instead of this
                        ' trigger's ID. The active checkbox is not changed here, so it stays
                        ' usable.
                        If ds.Tables(0).Rows(intRow).Item("TriggerIsActive") = False Then
                            Me.txtDevice1.Enabled = False
                            Me.btnAddTime1.Enabled = False
                            Me.btnEditTime1.Enabled = False
                            dsDevice1 = Me.cls.DigitalOutputTimerGetDataSet(0, True)
                        Else
                            Me.txtDevice1.Enabled = True
                            dsDevice1 = Me.cls.DigitalOutputTimerGetDataSet(lngDevice1ID, True)
                            Me.btnAddTime1.Enabled = True
                            Me.btnEditTime1.Enabled = True
                        End If
                        ' Binding fires dgDevice1_InitializeLayout. That handler looks up the
                        ' timer columns by name, so the data set must contain them.
                        dgDevice1.DataSource = dsDevice1
                        dgDevice1.DataBind()
                    Case "2"
                        Me.txtDevice2.Text = ds.Tables(0).Rows(intRow).Item("TriggerName")
                        Me.chkIsActiveDevice2.Checked = CBool(ds.Tables(0).Rows(intRow).Item("TriggerIsActive"))
                        lngDevice2ID = ds.Tables(0).Rows(intRow).Item("TriggerID")
                        ' Same routing as slot 1, for the row with TriggerOrder 2.
                        If ds.Tables(0).Rows(intRow).Item("TriggerIsActive") = False Then
                            Me.txtDevice2.Enabled = False
                            Me.btnAddTime2.Enabled = False
                            Me.btnEditTime2.Enabled = False
                            dsDevice2 = Me.cls.DigitalOutputTimerGetDataSet(0, True)
                        Else
                            Me.txtDevice2.Enabled = True
                            dsDevice2 = Me.cls.DigitalOutputTimerGetDataSet(lngDevice2ID, True)
                            Me.btnAddTime2.Enabled = True
                            Me.btnEditTime2.Enabled = True
                        End If
                        dgDevice2.DataSource = dsDevice2
                        dgDevice2.DataBind()
                    Case "3"
                        Me.txtDevice3.Text = ds.Tables(0).Rows(intRow).Item("TriggerName")
                        Me.chkIsActiveDevice3.Checked = CBool(ds.Tables(0).Rows(intRow).Item("TriggerIsActive"))
                        lngDevice3ID = ds.Tables(0).Rows(intRow).Item("TriggerID")
                        ' Same routing as slot 1, for the row with TriggerOrder 3.
                        If ds.Tables(0).Rows(intRow).Item("TriggerIsActive") = False Then
                            Me.txtDevice3.Enabled = False
                            Me.btnAddTime3.Enabled = False
                            Me.btnEditTime3.Enabled = False
                            dsDevice3 = Me.cls.DigitalOutputTimerGetDataSet(0, True)
                        Else
                            Me.txtDevice3.Enabled = True
                            dsDevice3 = Me.cls.DigitalOutputTimerGetDataSet(lngDevice3ID, True)
                            Me.btnAddTime3.Enabled = True
                            Me.btnEditTime3.Enabled = True
                        End If
                        dgDevice3.DataSource = dsDevice3
                        dgDevice3.DataBind()
                    Case "4"
                        Me.txtDevice4.Text = ds.Tables(0).Rows(intRow).Item("TriggerName")
                        Me.chkIsActiveDevice4.Checked = CBool(ds.Tables(0).Rows(intRow).Item("TriggerIsActive"))
                        lngDevice4ID = ds.Tables(0).Rows(intRow).Item("TriggerID")
                        ' Same routing as slot 1, for the row with TriggerOrder 4.
                        If ds.Tables(0).Rows(intRow).Item("TriggerIsActive") = False Then
                            Me.txtDevice4.Enabled = False
                            Me.btnAddTime4.Enabled = False
                            Me.btnEditTime4.Enabled = False
                            dsDevice4 = Me.cls.DigitalOutputTimerGetDataSet(0, True)
                        Else
                            Me.txtDevice4.Enabled = True
                            dsDevice4 = Me.cls.DigitalOutputTimerGetDataSet(lngDevice4ID, True)
                            Me.btnAddTime4.Enabled = True
                            Me.btnEditTime4.Enabled = True
                        End If
                        dgDevice4.DataSource = dsDevice4
                        dgDevice4.DataBind()
                End Select
            Next
        End If

    End Sub

    ''' <summary>
    ''' Fills every slot once when the form opens. Until then the four ID fields are 0.
    ''' </summary>
    Private Sub frmDeviceAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateForm()
    End Sub

#End Region

#Region "Tasks"
    '**************************************************************************************************************
    '***
    '*** Adds / Updates Device
    '***
    '**************************************************************************************************************
    Private Sub SaveDevice(ByVal lngID As Long, ByVal strDeviceName As String, ByVal blnIsActive As Boolean, ByVal intOrder As Integer)


        Dim strSQL As String

        Try
            ' Single quotes in the name are doubled. For example, Pump 'A' becomes 'Pump ''A'''.
            ' CInt(True) is -1 in VB, so Math.Abs turns the flag into 1 or 0. Every save also
            ' resets TriggerState to 0 and rewrites TriggerOrder to the slot number.
            strSQL = "UPDATE tDigitalOutput SET TriggerName = '" & Replace(strDeviceName, "'", "''") & "', TriggerState = 0, TriggerIsActive = " & Math.Abs(CInt(blnIsActive)) & ", TriggerOrder = " & intOrder & " WHERE(TriggerID = " & lngID & ")"
            nonquerySQL(strSQL)
        Catch ex As Exception
            ' Errors are shown and swallowed here. The caller therefore goes on to save the next
            ' slot even when this one fails.
            MessageBox.Show(ex.Message, "Save Device", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Handles the explorer bar items by key. Save writes the four slots in order, each with its
    ''' fixed order number. Cancel closes the form without writing anything.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick

        Try

            Select Case e.Item.Key
                Case "Save"
                    SaveDevice(lngDevice1ID, txtDevice1.Text, chkIsActiveDevice1.Checked, 1)
                    SaveDevice(lngDevice2ID, txtDevice2.Text, chkIsActiveDevice2.Checked, 2)
                    SaveDevice(lngDevice3ID, txtDevice3.Text, chkIsActiveDevice3.Checked, 3)
                    SaveDevice(lngDevice4ID, txtDevice4.Text, chkIsActiveDevice4.Checked, 4)
                    ' The reload is required because a changed active flag decides which timer set
                    ' each grid shows and which buttons are enabled.
                    PopulateForm()
                Case "Cancel"
                    Me.Close()
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Digital Output", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Passing 0 as the timer ID opens the dialog for a new timer on trigger slot 1.
    ''' </summary>
    Private Sub btnAddTime1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTime1.Click

        Dim frmAddEdit As New frmDigitalOutPutTimerAddEdit(lngDevice1ID, 0)
        frmAddEdit.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly before the grid is reloaded.
        frmAddEdit.Dispose()
        PopulateForm()

    End Sub

    Private Sub btnEditTime1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditTime1.Click

        ' Guards against having no selected row or an empty ID cell. In either case the user is
        ' prompted and nothing opens.
        If dgDevice1.ActiveRow Is Nothing OrElse dgDevice1.ActiveRow.Cells("TriggerTimerID").Value Is Nothing Then
            MessageBox.Show("Select a time to edit in the grid.", "Select Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' The selected timer ID is stored in gTriggerTimerID, which lives outside this form, and
        ' is also passed to the dialog below.
        gTriggerTimerID = dgDevice1.ActiveRow.Cells("TriggerTimerID").Value

        Dim frmAddEdit As New frmDigitalOutPutTimerAddEdit(lngDevice1ID, gTriggerTimerID)

        frmAddEdit.ShowDialog()
        frmAddEdit.Dispose()

        ' Reloads so that edits made in the dialog appear in the grid.
        PopulateForm()

    End Sub

    ''' <summary>
    ''' Hides the two ID columns, which are still read by the Edit button. It sets widths and
    ''' captions for the visible columns. The HH:mm:ss format shows a 24-hour time such as 14:05:00.
    ''' A missing column name throws here.
    ''' </summary>
    Private Sub dgDevice1_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dgDevice1.InitializeLayout
        Me.dgDevice1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerTimerID").Hidden = True
        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerID").Hidden = True

        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Width = 120
        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Header.Caption = "Time"
        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Format = "HH:mm:ss"

        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerTimerDuration").Width = 100
        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerTimerDuration").Header.Caption = "Duration"

        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerTimerIsActive").Width = 100
        Me.dgDevice1.DisplayLayout.Bands(0).Columns("TriggerTimerIsActive").Header.Caption = "Is Active"
    End Sub

    ''' <summary>
    ''' Same as btnAddTime1_Click, but for the trigger held in lngDevice2ID.
    ''' </summary>
    Private Sub btnAddTime2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTime2.Click

        Dim frmAddEdit As New frmDigitalOutPutTimerAddEdit(lngDevice2ID, 0)
        frmAddEdit.ShowDialog()
        frmAddEdit.Dispose()
        PopulateForm()

    End Sub

    ''' <summary>
    ''' Same guard and flow as btnEditTime1_Click, reading from the slot 2 grid.
    ''' </summary>
    Private Sub btnEditTime2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditTime2.Click

        If dgDevice2.ActiveRow Is Nothing OrElse dgDevice2.ActiveRow.Cells("TriggerTimerID").Value Is Nothing Then
            MessageBox.Show("Select a time to edit in the grid.", "Select Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' The global gTriggerTimerID is overwritten with the slot 2 selection.
        gTriggerTimerID = dgDevice2.ActiveRow.Cells("TriggerTimerID").Value

        Dim frmAddEdit As New frmDigitalOutPutTimerAddEdit(lngDevice2ID, gTriggerTimerID)

        frmAddEdit.ShowDialog()
        frmAddEdit.Dispose()

        PopulateForm()

    End Sub

    ''' <summary>
    ''' Same column setup as the slot 1 grid. It runs when PopulateForm binds dgDevice2.
    ''' </summary>
    Private Sub dgDevice2_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dgDevice2.InitializeLayout
        Me.dgDevice2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerTimerID").Hidden = True
        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerID").Hidden = True

        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Width = 120
        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Header.Caption = "Time"
        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Format = "HH:mm:ss"

        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerTimerDuration").Width = 100
        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerTimerDuration").Header.Caption = "Duration"

        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerTimerIsActive").Width = 100
        Me.dgDevice2.DisplayLayout.Bands(0).Columns("TriggerTimerIsActive").Header.Caption = "Is Active"
    End Sub

    ''' <summary>
    ''' Opens a new-timer dialog (timer ID 0) for the trigger held in lngDevice3ID.
    ''' </summary>
    Private Sub btnAddTime3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTime3.Click

        Dim frmAddEdit As New frmDigitalOutPutTimerAddEdit(lngDevice3ID, 0)
        frmAddEdit.ShowDialog()
        frmAddEdit.Dispose()
        PopulateForm()

    End Sub

    ''' <summary>
    ''' Same guard and flow as btnEditTime1_Click, reading from the slot 3 grid.
    ''' </summary>
    Private Sub btnEditTime3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditTime3.Click

        If dgDevice3.ActiveRow Is Nothing OrElse dgDevice3.ActiveRow.Cells("TriggerTimerID").Value Is Nothing Then
            MessageBox.Show("Select a time to edit in the grid.", "Select Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        gTriggerTimerID = dgDevice3.ActiveRow.Cells("TriggerTimerID").Value

        ' The dialog receives the slot 3 trigger ID together with the selected timer ID.
        Dim frmAddEdit As New frmDigitalOutPutTimerAddEdit(lngDevice3ID, gTriggerTimerID)

        frmAddEdit.ShowDialog()
        frmAddEdit.Dispose()

        PopulateForm()

    End Sub

    ''' <summary>
    ''' Same column setup as the slot 1 grid, for dgDevice3.
    ''' </summary>
    Private Sub dgDevice3_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dgDevice3.InitializeLayout
        Me.dgDevice3.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerTimerID").Hidden = True
        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerID").Hidden = True

        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Width = 120
        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Header.Caption = "Time"
        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Format = "HH:mm:ss"

        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerTimerDuration").Width = 100
        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerTimerDuration").Header.Caption = "Duration"

        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerTimerIsActive").Width = 100
        Me.dgDevice3.DisplayLayout.Bands(0).Columns("TriggerTimerIsActive").Header.Caption = "Is Active"
    End Sub

    ''' <summary>
    ''' Opens a new-timer dialog (timer ID 0) for the trigger held in lngDevice4ID, then reloads.
    ''' </summary>
    Private Sub btnAddTime4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTime4.Click

        Dim frmAddEdit As New frmDigitalOutPutTimerAddEdit(lngDevice4ID, 0)
        frmAddEdit.ShowDialog()
        frmAddEdit.Dispose()
        PopulateForm()

    End Sub

    ''' <summary>
    ''' Same guard and flow as btnEditTime1_Click, reading from the slot 4 grid.
    ''' </summary>
    Private Sub btnEditTime4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditTime4.Click

        If dgDevice4.ActiveRow Is Nothing OrElse dgDevice4.ActiveRow.Cells("TriggerTimerID").Value Is Nothing Then
            MessageBox.Show("Select a time to edit in the grid.", "Select Time", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        gTriggerTimerID = dgDevice4.ActiveRow.Cells("TriggerTimerID").Value

        ' The dialog receives the slot 4 trigger ID together with the selected timer ID.
        Dim frmAddEdit As New frmDigitalOutPutTimerAddEdit(lngDevice4ID, gTriggerTimerID)

        frmAddEdit.ShowDialog()
        frmAddEdit.Dispose()

        ' Reloads every slot, not only slot 4, because PopulateForm has no per-slot form.
        PopulateForm()

    End Sub

    ''' <summary>
    ''' Same column setup as the slot 1 grid, for dgDevice4.
    ''' </summary>
    Private Sub dgDevice4_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dgDevice4.InitializeLayout
        Me.dgDevice4.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerTimerID").Hidden = True
        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerID").Hidden = True

        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Width = 120
        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Header.Caption = "Time"
        ' Shows the on-time as a 24-hour clock value, matching the other three grids.
        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerTimerOnTime").Format = "HH:mm:ss"

        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerTimerDuration").Width = 100
        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerTimerDuration").Header.Caption = "Duration"

        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerTimerIsActive").Width = 100
        Me.dgDevice4.DisplayLayout.Bands(0).Columns("TriggerTimerIsActive").Header.Caption = "Is Active"
    End Sub


#End Region

End Class
