''' <summary>
''' Touch number pad in the style of frmAlphaKeyBoard. Each key appends its digit to txtData, and
''' Enter or Cancel writes gKeyBoardResult and closes the form.
''' </summary>
Public Class frmNumericKeyBoard

    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click
        ' Digits are appended as text, so leading zeros are kept. For example, 0, 0 and 7 give
        ' "007". No key enforces a length limit, a sign or a decimal point.
        txtData.Text = txtData.Text + "0"
    End Sub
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
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Only empties the box; gKeyBoardResult is left alone until Enter or Cancel.
        txtData.Text = ""
    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' The guard stops Mid from being asked for a length of -1 when the box is empty.
        If Not String.IsNullOrEmpty(txtData.Text) Then
            ' Mid is 1-based and keeps all but the last character. For example, "123" has length
            ' 3, so Mid("123", 1, 2) gives "12".
            txtData.Text = Mid(txtData.Text, 1, txtData.Text.Length - 1)
        End If
    End Sub
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        ' The result leaves this form only through the shared global. Enter on an empty box writes
        ' "", the same value Cancel writes, so the two cannot be told apart from the result alone.
        gKeyBoardResult = txtData.Text
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        gKeyBoardResult = ""
        Me.Close()
    End Sub
End Class
