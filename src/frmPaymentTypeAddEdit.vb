''' <summary>
''' Adds or edits one row of tPaymentType. On load, a positive global gPaymentTypeID selects edit
''' mode, and PopulateForm reads that row into the text boxes and copies the ID into lngID. SaveData
''' later reads lngID to choose between an UPDATE of that row and an INSERT of a new one, building
''' each statement by string concatenation. SqlText doubles apostrophes in text values, and
''' SqlNumber reformats the weekend and public-holiday hour boxes so their decimals use a dot. After
''' a save the form closes only when nonquerySQL returns 1, and the explorer bar's ItemClick starts
''' Save and Cancel.
''' </summary>
Public Class frmPaymentTypeAddEdit

    ''' <summary>
    ''' Stays zero until PopulateForm finds the row, so it is zero in add mode and also when
    ''' gPaymentTypeID matches no row. SaveData treats any value above zero as the ID of the row to
    ''' update.
    ''' </summary>
    Private lngID As Long
    Private clsdb As clsApplicationDatabaseFunctions = New clsApplicationDatabaseFunctions

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal frm As Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Doubles every apostrophe so the value can sit inside a single-quoted SQL literal, e.g. it's
    ''' becomes it''s. The caller writes the surrounding quotes itself.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String

        Return Replace(strValue, "'", "''")

    End Function

    ''' <summary>
    ''' Parses with the current culture, which the boxes are filled with, and re-emits with the
    ''' invariant culture so the SQL literal always uses "." as decimal separator, e.g. "7,5" under
    ''' comma regional settings becomes "7.5". Empty or
    ''' non-numeric text throws FormatException, which SaveData catches and reports.
    ''' </summary>
    Private Function SqlNumber(ByVal strValue As String) As String

        Return Double.Parse(strValue, Globalization.CultureInfo.CurrentCulture).ToString(Globalization.CultureInfo.InvariantCulture)

    End Function

    Private Sub SaveData()

        ' Holds 24 minus the weekday Normal hours and is written with the invariant culture, so
        ' 7.5 normal hours is stored as 16.5, never as 16,5.
        Dim dblOthers As Double
        Dim strSQL As String

        ' Every SqlNumber call runs while strSQL is being built, before nonquerySQL is reached, so
        ' one box that does not parse ends the save with nothing sent to the database.
        Try

            ' Text is converted to Double using the current culture, so a weekday Normal of "8"
            ' stores 16 in PaymentTypeOthers. Non-numeric text throws to the Catch below, which
            ' reports it; the form stays open.
            dblOthers = 24 - txtNormal.Text

            ' A value above zero means PopulateForm loaded an existing row, e.g. lngID 5 yields
            ' UPDATE ... WHERE(PaymentTypeID = 5). Otherwise a new row is inserted.
            If lngID > 0 Then

                ' Description, the MYOB code and the four weekday boxes go in as quoted text with
                ' only apostrophes doubled, so they are not checked as numbers here. The Sat, Sun
                ' and Pub boxes go in as bare numbers and must parse.
                strSQL = "UPDATE tPaymentType SET PaymentTypeDescription = '" & SqlText(Me.txtDescription.Text) & "', " & _
                            "PaymentTypeMYOBPayroll = '" & SqlText(Me.txtMYOB.Text) & "', " & _
                            "PaymentTypeOthers = " & dblOthers.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & _
                            "PaymentTypeNormalHours = '" & SqlText(Me.txtNormal.Text) & "', " & _
                            "PaymentTypeOneHalf = '" & SqlText(Me.txtHalf.Text) & "', " & _
                            "PaymentTypeTwo = '" & SqlText(Me.txtTwo.Text) & "', " & _
                            "PaymentTypeTwoHalf = '" & SqlText(Me.txtTwoHalf.Text) & "', " & _
                            "PaymentTypeSatNormal = " & SqlNumber(Me.txtSatNormal.Text) & ", " & _
                            "PaymentTypeSatOneHalf = " & SqlNumber(Me.txtSatOneHalf.Text) & ", " & _
                            "PaymentTypeSatTwo = " & SqlNumber(Me.txtSatTwo.Text) & ", " & _
                            "PaymentTypeSatTwoHalf = " & SqlNumber(Me.txtSatTwoHalf.Text) & ", " & _
                            "PaymentTypeSunNormal = " & SqlNumber(Me.txtSunNormal.Text) & ", " & _
                            "PaymentTypeSunOneHalf = " & SqlNumber(Me.txtSunOneHalf.Text) & ", " & _
                            "PaymentTypeSunTwo = " & SqlNumber(Me.txtSunTwo.Text) & ", " & _
                            "PaymentTypeSunTwoHalf = " & SqlNumber(Me.txtSunTwoHalf.Text) & ", " & _
                            "PaymentTypePubNormal = " & SqlNumber(Me.txtPublicNormal.Text) & ", " & _
                            "PaymentTypePubOneHalf = " & SqlNumber(Me.txtPublicOneHalf.Text) & ", " & _
                            "PaymentTypePubTwo = " & SqlNumber(Me.txtPublicTwo.Text) & ", " & _
                            "PaymentTypePubTwoHalf = " & SqlNumber(Me.txtPublicTwoHalf.Text) & _
                            " WHERE(PaymentTypeID = " & lngID & ")"

            Else

                ' The VALUES list matches the column list position by position, in an order
                ' different from the UPDATE, so adding or moving a column means editing both lists
                ' in step. Unlike the UPDATE, txtTwoHalf passes through SqlNumber here, so when
                ' adding it must hold a number.
                strSQL = "INSERT INTO tPaymentType " & _
                                    "(PaymentTypeDescription, " & _
                                    "PaymentTypeNormalHours, " & _
                                    "PaymentTypeOneHalf, " & _
                                    "PaymentTypeTwo, " & _
                                    "PaymentTypeMYOBPayroll, " & _
                                    "PaymentTypeOthers, " & _
                                    "PaymentTypeSatNormal, " & _
                                    "PaymentTypeSatOneHalf, " & _
                                    "PaymentTypeSatTwo, " & _
                                    "PaymentTypeSunNormal, " & _
                                    "PaymentTypeSunOneHalf, " & _
                                    "PaymentTypeSunTwo, " & _
                                    "PaymentTypePubNormal, " & _
                                    "PaymentTypePubOneHalf, " & _
                                    "PaymentTypePubTwo, " & _
                                    "PaymentTypeTwoHalf, " & _
                                    "PaymentTypeSatTwoHalf, " & _
                                    "PaymentTypeSunTwoHalf, " & _
                                    "PaymentTypePubTwoHalf) " & _
                            "VALUES " & _
                            "('" & SqlText(Me.txtDescription.Text) & "', " & _
                            "'" & SqlText(Me.txtNormal.Text) & "', " & _
                            "'" & SqlText(Me.txtHalf.Text) & "', " & _
                            "'" & SqlText(Me.txtTwo.Text) & "', " & _
                            "'" & SqlText(Me.txtMYOB.Text) & "', " & _
                            "" & dblOthers.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & _
                            "" & SqlNumber(Me.txtSatNormal.Text) & ", " & _
                            "" & SqlNumber(Me.txtSatOneHalf.Text) & ", " & _
                            "" & SqlNumber(Me.txtSatTwo.Text) & ", " & _
                            "" & SqlNumber(Me.txtSunNormal.Text) & ", " & _
                            "" & SqlNumber(Me.txtSunOneHalf.Text) & ", " & _
                            "" & SqlNumber(Me.txtSunTwo.Text) & ", " & _
                            "" & SqlNumber(Me.txtPublicNormal.Text) & ", " & _
                            "" & SqlNumber(Me.txtPublicOneHalf.Text) & ", " & _
                            "" & SqlNumber(Me.txtPublicTwo.Text) & ", " & _
                            "" & SqlNumber(Me.txtTwoHalf.Text) & ", " & _
                            "" & SqlNumber(Me.txtSatTwoHalf.Text) & ", " & _
                            "" & SqlNumber(Me.txtSunTwoHalf.Text) & ", " & _
                            "" & SqlNumber(Me.txtPublicTwoHalf.Text) & ")"

            End If

            ' The form closes only when the call returns 1. Any other result leaves it open with
            ' no message, so the user can try again or cancel.
            If nonquerySQL(strSQL) = 1 Then

                Me.Close()

            End If

        Catch ex As Exception

            ' Also reached when nonquerySQL raises an exception. The form stays open with the
            ' entered values intact.
            MessageBox.Show("frmPaymentTypeAddEdit (SaveContact) - " & ex.Message)

        End Try

    End Sub

    Private Sub PopulateForm()

        Dim strSQL As String
        Dim dsData As DataSet

        Try

            ' gPaymentTypeID is numeric, so it goes into the WHERE clause unquoted. Only the first
            ' returned row is read below.
            strSQL = "SELECT PaymentTypeID, PaymentTypeDescription, PaymentTypeNormalHours, " & _
                        "PaymentTypeOneHalf, PaymentTypeTwo, PaymentTypeMYOBPayroll, PaymentTypeOthers, " & _
                        "PaymentTypeSatNormal, PaymentTypeSatOneHalf, PaymentTypeSatTwo, PaymentTypeSunNormal, " & _
                        "PaymentTypeSunOneHalf, PaymentTypeSunTwo, PaymentTypePubNormal, PaymentTypePubOneHalf, " & _
                        "PaymentTypePubTwo, PaymentTypeTwoHalf, PaymentTypeSatTwoHalf, PaymentTypeSunTwoHalf, PaymentTypePubTwoHalf " & _
                    "FROM tPaymentType " & _
                    "WHERE(PaymentTypeID = " & gPaymentTypeID & ") " & _
                    "ORDER BY PaymentTypeDescription"

            ' Only the first table of the returned DataSet is read.
            dsData = returnSQLDataset(strSQL, "tPaymentType", "")

            ' With no matching row the boxes keep their designer values and lngID stays zero, so a
            ' later save inserts a new row even though the title says Edit.
            If dsData.Tables(0).Rows.Count > 0 Then

                lngID = gPaymentTypeID
                Me.txtDescription.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeDescription")
                Me.txtMYOB.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeMYOBPayroll")
                ' These three columns have no null check. A null throws, and the Catch reports
                ' it and closes the form so nothing is saved from a partly filled form.
                Me.txtNormal.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeNormalHours")
                Me.txtHalf.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeOneHalf")
                Me.txtTwo.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeTwo")

                ' 20230810 New Works Sat, Sun, Pub Double Time and Halft
                If dsData.Tables(0).Rows(0).Item("PaymentTypeTwoHalf") Is System.DBNull.Value Then
                    ' A null column shows as 0, because the integer converts to the text "0".
                    ' SqlNumber later parses that, so a row with nulls in these columns can be
                    ' saved without typing into every box.
                    Me.txtTwoHalf.Text = 0
                Else
                    Me.txtTwoHalf.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeTwoHalf")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypeSatNormal") Is System.DBNull.Value Then
                    Me.txtSatNormal.Text = 0
                Else
                    Me.txtSatNormal.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeSatNormal")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypeSatOneHalf") Is System.DBNull.Value Then
                    Me.txtSatOneHalf.Text = 0
                Else
                    Me.txtSatOneHalf.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeSatOneHalf")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypeSatTwo") Is System.DBNull.Value Then
                    Me.txtSatTwo.Text = 0
                Else
                    Me.txtSatTwo.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeSatTwo")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypeSatTwoHalf") Is System.DBNull.Value Then
                    Me.txtSatTwoHalf.Text = 0
                Else
                    Me.txtSatTwoHalf.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeSatTwoHalf")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypeSunNormal") Is System.DBNull.Value Then
                    Me.txtSunNormal.Text = 0
                Else
                    Me.txtSunNormal.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeSunNormal")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypeSunOneHalf") Is System.DBNull.Value Then
                    Me.txtSunOneHalf.Text = 0
                Else
                    Me.txtSunOneHalf.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeSunOneHalf")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypeSunTwo") Is System.DBNull.Value Then
                    Me.txtSunTwo.Text = 0
                Else
                    Me.txtSunTwo.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeSunTwo")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypeSunTwoHalf") Is System.DBNull.Value Then
                    Me.txtSunTwoHalf.Text = 0
                Else
                    Me.txtSunTwoHalf.Text = dsData.Tables(0).Rows(0).Item("PaymentTypeSunTwoHalf")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypePubNormal") Is System.DBNull.Value Then
                    Me.txtPublicNormal.Text = 0
                Else
                    Me.txtPublicNormal.Text = dsData.Tables(0).Rows(0).Item("PaymentTypePubNormal")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypePubOneHalf") Is System.DBNull.Value Then
                    Me.txtPublicOneHalf.Text = 0
                Else
                    Me.txtPublicOneHalf.Text = dsData.Tables(0).Rows(0).Item("PaymentTypePubOneHalf")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypePubTwo") Is System.DBNull.Value Then
                    Me.txtPublicTwo.Text = 0
                Else
                    Me.txtPublicTwo.Text = dsData.Tables(0).Rows(0).Item("PaymentTypePubTwo")
                End If

                If dsData.Tables(0).Rows(0).Item("PaymentTypePubTwoHalf") Is System.DBNull.Value Then
                    Me.txtPublicTwoHalf.Text = 0
                Else
                    Me.txtPublicTwoHalf.Text = dsData.Tables(0).Rows(0).Item("PaymentTypePubTwoHalf")
                End If

            End If

        Catch ex As Exception

            MessageBox.Show("frmPaymentTypeAddEdit (PopulateForm) - " & ex.Message)
            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' gPaymentTypeID must be set before the form is shown. Above zero loads that row for editing,
    ''' while zero or below leaves the boxes as designed and lngID at zero, so Save inserts.
    ''' </summary>
    Private Sub frmPaymentTypeAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If gPaymentTypeID > 0 Then

            Me.Text = "Payment Type - Edit"
            PopulateForm()

        Else

            Me.Text = "Payment Type - Add"

        End If

    End Sub

    ''' <summary>
    ''' Only the Save and Cancel keys act, and other items are ignored. Exceptions that escape
    ''' either branch are dropped without a message, while SaveData reports its own errors.
    ''' </summary>
    Private Sub UltraExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs) Handles UltraExplorerBar1.ItemClick

        Try
            Select Case e.Item.Key
                Case "Save"
                    SaveData()
                Case "Cancel"
                    ' Closes without saving, so values typed since the form loaded are discarded.
                    Me.Close()
            End Select
        Catch ex As Exception
        End Try

    End Sub
End Class
