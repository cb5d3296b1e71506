''' <summary>
''' This form is an on-screen keyboard that builds a string in txtData from button clicks and hands
''' it back through the shared variable gKeyBoardResult. Digit, letter and punctuation handlers each
''' append one fixed character to the end of the text. Back removes the last character, and Clear
''' empties the box. Enter publishes the typed text and Cancel publishes an empty string, and both
''' then close the form. The result is read from gKeyBoardResult rather than returned, so a caller
''' should read it only after the form has closed.
''' </summary>
Public Class frmAlphaKeyBoard

    ''' <summary>
    ''' Each digit handler rebuilds the whole Text by appending its character at the end, so input
    ''' always goes to the end whatever the caret position; pressing 1 then 2 on an empty box gives
    ''' "12".
    ''' </summary>
    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        txtData.Text = txtData.Text + "1"
    End Sub
    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        txtData.Text = txtData.Text + "2"
    End Sub
    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        txtData.Text = txtData.Text + "3"
    End Sub
    Private Sub btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4.Click
        txtData.Text = txtData.Text + "4"
    End Sub
    Private Sub btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5.Click
        txtData.Text = txtData.Text + "5"
    End Sub
    Private Sub btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn6.Click
        txtData.Text = txtData.Text + "6"
    End Sub
    Private Sub btn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn7.Click
        txtData.Text = txtData.Text + "7"
    End Sub
    Private Sub btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn8.Click
        txtData.Text = txtData.Text + "8"
    End Sub
    Private Sub btn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn9.Click
        txtData.Text = txtData.Text + "9"
    End Sub
    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click
        txtData.Text = txtData.Text + "0"
    End Sub
    ''' <summary>
    ''' Letter keys follow keyboard row order (Q to P, A to L, Z to M) and always append upper-case
    ''' letters, so text typed here never contains lower-case letters from these handlers.
    ''' </summary>
    Private Sub btnQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQ.Click
        txtData.Text = txtData.Text + "Q"
    End Sub
    Private Sub btnW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnW.Click
        txtData.Text = txtData.Text + "W"
    End Sub
    Private Sub btnE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE.Click
        txtData.Text = txtData.Text + "E"
    End Sub
    Private Sub btnR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR.Click
        txtData.Text = txtData.Text + "R"
    End Sub
    Private Sub btnT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnT.Click
        txtData.Text = txtData.Text + "T"
    End Sub
    Private Sub btnY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnY.Click
        txtData.Text = txtData.Text + "Y"
    End Sub
    Private Sub btnU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU.Click
        txtData.Text = txtData.Text + "U"
    End Sub
    Private Sub btnI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnI.Click
        txtData.Text = txtData.Text + "I"
    End Sub
    Private Sub btnO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnO.Click
        txtData.Text = txtData.Text + "O"
    End Sub
    Private Sub btnP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP.Click
        txtData.Text = txtData.Text + "P"
    End Sub
    Private Sub btnA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA.Click
        txtData.Text = txtData.Text + "A"
    End Sub
    Private Sub btnS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnS.Click
        txtData.Text = txtData.Text + "S"
    End Sub
    Private Sub btnD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD.Click
        txtData.Text = txtData.Text + "D"
    End Sub
    Private Sub btnF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF.Click
        txtData.Text = txtData.Text + "F"
    End Sub
    Private Sub btnG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnG.Click
        txtData.Text = txtData.Text + "G"
    End Sub
    Private Sub btnH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnH.Click
        txtData.Text = txtData.Text + "H"
    End Sub
    Private Sub btnJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ.Click
        txtData.Text = txtData.Text + "J"
    End Sub
    Private Sub btnK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK.Click
        txtData.Text = txtData.Text + "K"
    End Sub
    Private Sub btnL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnL.Click
        txtData.Text = txtData.Text + "L"
    End Sub
    Private Sub btnZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZ.Click
        txtData.Text = txtData.Text + "Z"
    End Sub
    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        txtData.Text = txtData.Text + "X"
    End Sub
    Private Sub btnC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC.Click
        txtData.Text = txtData.Text + "C"
    End Sub
    Private Sub btnV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnV.Click
        txtData.Text = txtData.Text + "V"
    End Sub
    Private Sub btnB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB.Click
        txtData.Text = txtData.Text + "B"
    End Sub
    Private Sub btnN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN.Click
        txtData.Text = txtData.Text + "N"
    End Sub
    Private Sub btnM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM.Click
        txtData.Text = txtData.Text + "M"
    End Sub
    ''' <summary>
    ''' The full stop and comma keys append punctuation in the same way as the letters and digits,
    ''' with no checks on position or repetition, so "1..,," is accepted as typed.
    ''' </summary>
    Private Sub btnfullStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfullStop.Click
        txtData.Text = txtData.Text + "."
    End Sub
    Private Sub btnComma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComma.Click
        txtData.Text = txtData.Text + ","
    End Sub
    ''' <summary>
    ''' Clear empties only the local text box; gKeyBoardResult is left unchanged until Enter or
    ''' Cancel runs.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtData.Text = ""
    End Sub
    ''' <summary>
    ''' Enter is one of only two handlers here that write gKeyBoardResult, and both write it before
    ''' closing the form.
    ''' </summary>
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        ' The value is set before Me.Close so that code running once the form closes already sees
        ' the new text; an empty box gives the same empty result as Cancel.
        gKeyBoardResult = txtData.Text
        Me.Close()
    End Sub
    ''' <summary>
    ''' Back deletes the single last character, reusing the same append-at-end model as the key
    ''' handlers.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' The guard is needed because on empty text Length - 1 would be -1, and Mid raises an
        ' ArgumentException for a negative length.
        If Not String.IsNullOrEmpty(txtData.Text) Then
            ' Mid is 1-based, so starting at 1 and taking Length - 1 characters keeps all but the
            ' last; "AB1" (length 3) becomes Mid("AB1", 1, 2) = "AB", and a one-character text
            ' becomes empty.
            txtData.Text = Mid(txtData.Text, 1, txtData.Text.Length - 1)
        End If
    End Sub
    ''' <summary>
    ''' Cancel discards whatever was typed instead of publishing it.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Resetting to an empty string overwrites any result left from an earlier use of the
        ' keyboard; closing the window by any route other than Enter or Cancel leaves the earlier
        ' value in place.
        gKeyBoardResult = ""
        Me.Close()
    End Sub
End Class
