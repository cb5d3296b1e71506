''' <summary>
''' Lists payment types in a grid, filtered by a description prefix, and opens an add/edit dialog
''' for them. Loading the form and clicking the search button both call PopulateDataGrid, which
''' builds a query on tPaymentType, runs it through returnSQLDataset and binds the result. The
''' grid's InitializeLayout handler then hides the key columns and sets column widths and captions.
''' The explorer bar passes the chosen record to the dialog through the shared gPaymentTypeID, set
''' before the dialog is created, and the grid is reloaded after the dialog closes.
''' </summary>
Public Class frmPaymenttypeView
    ''' <summary>
    ''' Holds the form passed to the second constructor; it stays Nothing when the parameterless
    ''' constructor is used.
    ''' </summary>
    Private FormParent As System.Windows.Forms.Form = Nothing
    ''' <summary>
    ''' Holds the add/edit dialog opened from the explorer bar; a new one is created on each click
    ''' and disposed once ShowDialog returns.
    ''' </summary>
    Private frm As System.Windows.Forms.Form
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub New(ByVal frm As System.Windows.Forms.Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.FormParent = frm
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Reloads the grid from tPaymentType, ordered by description. Any exception is caught here, so
    ''' a failed query leaves the grid showing its previous rows and shows the error message.
    ''' </summary>
    Private Sub PopulateDataGrid()
        Try
            Dim str As String
            Dim i As Integer
            Dim ds As DataSet
            If chkIsActive.Checked = True Then
                i = 1
            Else
                i = 0
            End If
            ' The search text is used as a prefix: each single quote is doubled so it stays inside
            ' the SQL string literal, then % is appended. For example, O'Br becomes LIKE 'O''Br%',
            ' and an empty box gives LIKE '%', which matches every non-null description.
            str = "SELECT PaymentTypeID, " & _
                        "PaymentTypeDescription, " & _
                        "PaymentTypeMYOBPayroll, " & _
                        "PaymentTypeNormalHours, " & _
                        "PaymentTypeOneHalf, " & _
                        "PaymentTypeTwo, " & _
            "PaymentTypeOthers, " & _
                        "PaymentTypeSatNormal, " & _
                        "PaymentTypeSatOneHalf, " & _
                        "PaymentTypeSatTwo, " & _
                        "PaymentTypeSunNormal, " & _
                        "PaymentTypeSunOneHalf, " & _
                        "PaymentTypeSunTwo, " & _
                        "PaymentTypePubNormal, " & _
                        "PaymentTypePubOneHalf, " & _
                        "PaymentTypePubTwo " & _
                        "FROM tPaymentType " & _
                        "WHERE (PaymentTypeDescription LIKE '" & Replace(txtType.Text, "'", "''") & "%') " & _
                        "ORDER BY PaymentTypeDescription"
            ' The layout handler looks up columns by name, so every column it touches must appear
            ' in this SELECT.
            ds = returnSQLDataset(str, "tPaymentType", "")
            dg.DataSource = ds
            dg.DataBind()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try


    End Sub

    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout
        dg.DisplayLayout.BorderStyle = CType(11, Infragistics.Win.UIElementBorderStyle)

        ' The ID column is still fetched, though hidden, because Edit reads it from the active
        ' row's cells. Looking up a column name absent from the query throws here.
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeOthers").Hidden = True

        dg.DisplayLayout.Bands(0).Columns("PaymentTypeDescription").Width = 250
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeDescription").Header.Caption = "Type"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeMYOBPayroll").Width = 150
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeMYOBPayroll").Header.Caption = "MYOB Payroll"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeNormalHours").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeNormalHours").Header.Caption = "Normal Hrs"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeOneHalf").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeOneHalf").Header.Caption = "1 Half"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeTwo").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeTwo").Header.Caption = "Two"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSatNormal").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSatNormal").Header.Caption = "Sat Normal"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSatOneHalf").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSatOneHalf").Header.Caption = "Sat half"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSatTwo").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSatTwo").Header.Caption = "Sat Two"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSunNormal").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSunNormal").Header.Caption = "Sun Normal"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSunOneHalf").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSunOneHalf").Header.Caption = "Sun Half"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSunTwo").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypeSunTwo").Header.Caption = "Sun Two"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypePubNormal").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypePubNormal").Header.Caption = "Pub Normal"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypePubOneHalf").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypePubOneHalf").Header.Caption = "Pub Half"
        dg.DisplayLayout.Bands(0).Columns("PaymentTypePubTwo").Width = 80
        dg.DisplayLayout.Bands(0).Columns("PaymentTypePubTwo").Header.Caption = "Pub Two"

    End Sub

    Private Sub frmPaymenttypeView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsADF As New clsApplicationDatabaseFunctions

        PopulateDataGrid()

    End Sub

    ''' <summary>
    ''' Reruns the query with the current text in the search box.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        PopulateDataGrid()
    End Sub

    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick
        Try
            ' The keys "Add" and "Edit" must match the explorer bar item keys; any other item only
            ' reloads the grid.
            Select Case e.Item.Key
                Case "Add"
                    ' Add sets the shared ID to 0 before creating the dialog, while Edit sets it
                    ' to the selected row's ID, so the dialog reads which record is meant.
                    gPaymentTypeID = 0
                    frm = New frmPaymentTypeAddEdit
                    frm.ShowDialog()
                    frm.Dispose()
                Case "Edit"
                    ' If no row is active, ActiveRow is Nothing and this throws. The Catch then
                    ' shows the message and skips the reload.
                    gPaymentTypeID = CLng(dg.ActiveRow.Cells("PaymentTypeID").Value)
                    frm = New frmPaymentTypeAddEdit
                    frm.ShowDialog()
                    frm.Dispose()
                Case Else
            End Select
            ' Runs after the dialog closes, whether or not anything was saved, so the grid shows
            ' the current table contents under the same filter.
            PopulateDataGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
