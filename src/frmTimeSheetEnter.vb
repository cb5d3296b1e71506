''' <summary>
''' Shows one contact's transactions for a single day in a grid and lets the user add or edit them
''' through a dialog. On load it first fills a combo with active transaction types, then fills the
''' grid for gContactID and the date picker's value. The grid's type column uses that combo as its
''' value list, so stored type IDs show as descriptions. Add and Edit set the shared gTransactionID
''' (zero for Add, the active row's ID for Edit) before opening frmTransactionUserAddEdit. Both
''' reload the grid once the dialog closes.
''' </summary>
Public Class frmTimeSheetEnter
    Dim FormParent As Form = Nothing
    Dim frm As Form
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Keeps the given form in FormParent; otherwise it matches the parameterless constructor.
    ''' </summary>
    Sub New(ByVal frm As Form)
        InitializeComponent()
        Me.FormParent = frm
    End Sub

    Private Sub PopulateCombo()

        Dim intCount As Integer = 0

        ' Any error here is swallowed by the empty Catch, so the combo is simply left unbound.
        Try
            Dim stSQL As String
            stSQL = "SELECT TransactionTypeID, TransactionTypeDescription FROM tTransactionTypes WHERE (TransactionTypeIsActive = 1)"
            Dim ds As DataSet

            ds = returnSQLDataset(stSQL, "tTransactionTypes", "")

            cmbTransactionType.DataSource = ds
            cmbTransactionType.DisplayMember = "TransactionTypeDescription"
            cmbTransactionType.ValueMember = "TransactionTypeID"
            cmbTransactionType.DataBind()


        Catch ex As Exception
        End Try

    End Sub
    Private Sub cmbTransactionType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cmbTransactionType.InitializeLayout
        ' Hides the ID so the dropdown lists only descriptions, while ValueMember still supplies
        ' the ID that is stored.
        cmbTransactionType.DisplayLayout.Bands(0).Columns("TransactionTypeID").Hidden = True
    End Sub
 
    Private Sub PopulateDataGrid(ByVal lngContactID As Long, ByVal dt As Date)

        Dim intCount As Integer = 0

        Try
            Dim strSQL As String

            ' The day is covered by two bounds built from the same yyyy-MM-dd text: 00:00:00 and
            ' 23:59:59 of the picked date, inclusive under BETWEEN. Style 102 makes CONVERT read
            ' that text in year-month-day order.
            strSQL = "SELECT TransactionID, TransactionDateTime, TransactionTypeID, TransactionIsActive, TransactionDate, TransactionComment, TransactionIsImported, ContactID, AbsentTypeID " & _
                    "FROM tTransactions " & _
                    "WHERE (ContactID = " & lngContactID & ") AND (TransactionDateTime BETWEEN CONVERT(DATETIME, '" & Format(dt, "yyyy-MM-dd") & " 00:00:00', 102) AND CONVERT(DATETIME, '" & Format(dt, "yyyy-MM-dd") & " 23:59:59', 102)) " & _
                    "ORDER BY TransactionDateTime"
            Dim ds As DataSet
            ds = returnSQLDataset(strSQL, "tTransactions", "")

            dg.DataSource = ds
            dg.DataBind()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dg_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles dg.InitializeLayout

        dg.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched

        dg.DisplayLayout.Bands(0).Columns("TransactionID").Hidden = True

        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Width = 400
        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Header.Caption = "Date/Time"
        ' Only the time is shown, since every row in the grid falls on the picked date.
        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Format = "HH:mm"
        dg.DisplayLayout.Bands(0).Columns("TransactionDateTime").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Time

        dg.DisplayLayout.Bands(0).Columns("TransactionTypeID").Width = 400
        dg.DisplayLayout.Bands(0).Columns("TransactionTypeID").Header.Caption = "Type"
        ' Maps each stored TransactionTypeID to its description through the combo, so the combo
        ' must already be bound.
        dg.DisplayLayout.Bands(0).Columns("TransactionTypeID").ValueList = Me.cmbTransactionType

        dg.DisplayLayout.Bands(0).Columns("TransactionIsActive").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("TransactionDate").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("TransactionComment").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("TransactionIsImported").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("ContactID").Hidden = True
        dg.DisplayLayout.Bands(0).Columns("AbsentTypeID").Hidden = True

    End Sub

    Private Sub frmCompanyView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo is filled before the grid so it holds the types when the grid layout attaches
        ' it as a value list.
        PopulateCombo()
        PopulateDataGrid(gContactID, dtDate.Value)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        gKeyBoardResult = ""
        Me.Close()
    End Sub
  
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim frmDialog As frmTransactionUserAddEdit
        Try

            ' If no row is active, ActiveRow is Nothing and the exception is caught, so no dialog
            ' opens.
            gTransactionID = CLng(dg.ActiveRow.Cells("TransactionID").Value)

            frmDialog = New frmTransactionUserAddEdit
            frmDialog.ShowDialog()
            frmDialog.Dispose()

            ' Zeroed after the dialog so the shared value no longer names the edited row.
            gTransactionID = 0
            PopulateDataGrid(gContactID, dtDate.Value)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmDialog As frmTransactionUserAddEdit

        gTransactionID = 0

        frmDialog = New frmTransactionUserAddEdit
        frmDialog.ShowDialog()
        frmDialog.Dispose()

        ' Reloads with the picker's current date, so the grid shows whatever day is selected now.
        PopulateDataGrid(gContactID, dtDate.Value)

    End Sub
End Class
