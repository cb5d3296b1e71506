' Presents a menu of time-clock actions and hands the chosen one back through the shared
' gKeyBoardResult string, then closes itself. Each action button sets that string to a fixed label
' such as "Start Shift", while Cancel, Timesheet and Leave set it to an empty string. On load, the
' contact's last transaction from GetLastTransaction(gContactID) decides which shift and break
' buttons are enabled, so that only plausible next steps are offered.
Imports System.Data.SqlClient

Public Class frmActionSelect

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' An empty result marks that no clock action was chosen.
        gKeyBoardResult = ""
        Me.Close()
    End Sub

    Private Sub btnSelectJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectJob.Click
        gKeyBoardResult = "Select Job"
        Me.Close()
    End Sub

    Private Sub btnStartShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartShift.Click
        gKeyBoardResult = "Start Shift"
        Me.Close()
    End Sub

    Private Sub btnEndShift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndShift.Click
        gKeyBoardResult = "End Shift"
        Me.Close()
    End Sub

    Private Sub btnStartBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartBreak.Click
        gKeyBoardResult = "Start Break"
        Me.Close()
    End Sub

    Private Sub btnEndBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndBreak.Click
        gKeyBoardResult = "End Break"
        Me.Close()
    End Sub

    Private Sub frmActionSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As DataSet
        Dim lAction As String
        Try
            btnSelectJob.Enabled = True
            ' Row 0 of the first table is treated as the latest transaction, and its
            ' TransactionTypeDescription chooses the button states below.
            DS = GetLastTransaction(gContactID)
            If DS.Tables(0).Rows.Count >= 1 Then
                lAction = DS.Tables(0).Rows(0).Item("TransactionTypeDescription")
                ' For example, after "Start Break" only End Shift and End Break stay enabled, so a
                ' second break cannot start until this one ends.
                Select Case lAction
                    Case Is = "Start Shift"
                        btnStartShift.Enabled = False
                        btnEndShift.Enabled = True
                        btnStartBreak.Enabled = True
                        btnEndBreak.Enabled = False
                    Case Is = "End Shift"
                        btnStartShift.Enabled = True
                        btnEndShift.Enabled = False
                        btnStartBreak.Enabled = False
                        btnEndBreak.Enabled = False
                    Case Is = "Start Break"
                        btnStartShift.Enabled = False
                        btnEndShift.Enabled = True
                        btnStartBreak.Enabled = False
                        btnEndBreak.Enabled = True
                    Case Is = "End Break"
                        btnStartShift.Enabled = False
                        btnEndShift.Enabled = True
                        btnStartBreak.Enabled = True
                        btnEndBreak.Enabled = False
                    ' An unrecognised description enables all four buttons rather than picking one
                    ' state.
                    Case Else
                        btnStartShift.Enabled = True
                        btnEndShift.Enabled = True
                        btnStartBreak.Enabled = True
                        btnEndBreak.Enabled = True
                End Select
            Else
                ' A contact with no transaction rows can only start a shift.
                btnStartShift.Enabled = True
                btnEndShift.Enabled = False
                btnStartBreak.Enabled = False
                btnEndBreak.Enabled = False
            End If
            ' If the lookup throws, the exception is swallowed and the remaining buttons keep
            ' whatever state they already had.
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimesheet.Click
        Dim frm As New frmTimeSheetEnter
        ' The timesheet dialog runs modally first, and the result is cleared afterwards so no
        ' clock action is reported.
        frm.ShowDialog()
        gKeyBoardResult = ""
        Me.Close()
    End Sub

    Private Sub btnLeave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeave.Click
        Dim frm As New frmBookingLeave
        ' Leave booking follows the same pattern: it runs modally, then reports no clock action.
        frm.ShowDialog()
        gKeyBoardResult = ""
        Me.Close()
    End Sub
End Class
