''' <summary>
''' Runs a kiosk-style loop that shows one modal dialog at a time, driven by a timer and a state
''' field. Each timer tick shows the dialog for the current state and reads the choice from the
''' shared global gKeyBoardResult. It then records shift, break or job transactions through helper
''' routines, picks the next state and re-arms the timer. The steps go from a numeric code entry and
''' credential check to an action choice, and then, for jobs, to a job number entry and a job
''' action. Contact and job details live in globals that are set here and read by later steps.
''' </summary>
Public Class frmUserInterface
    Private frm As Form
    Private WithEvents tmrTimer As New Timer
    Private Enum frmType
        Key_Board
        Select_Action
        Select_Job
        Job_Action
    End Enum
    ''' <summary>
    ''' Holds which dialog the next timer tick will open, and is changed by every branch of
    ''' ShowForm.
    ''' </summary>
    Private frmSelect As frmType


    Private Sub frmUserInterface_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sProductName As String
        Dim sVersion As String
        Dim sCopyright As String

        ' Fill Form w/ Assembly Information...
        If My.Application.Info.Title <> "" Then
            sProductName = My.Application.Info.Title
        Else
            sProductName = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        sVersion = "  Version : " & Application.ProductVersion
        sCopyright = ""

        ' ... and set the title
        Me.Text = String.Format("{0} {1} {2}", sProductName, sVersion, sCopyright)

        lblMsg.Text = ""
        ' Scheduling the first dialog through the timer lets Load return and the main window
        ' appear before any modal dialog blocks it.
        frmSelect = frmType.Key_Board
        SetTimer()
    End Sub

    Private Sub ShowForm()
        Select Case frmSelect
            Case frmType.Key_Board
                ' The announcement is refreshed each time the numeric keypad is about to open.
                lblAnnouncement.Text = GetDailyMessage(lblAnnouncement.Text)
                frm = New frmNumericKeyBoard
                frm.ShowDialog()

                ' One fixed entry closes the application instead of being checked as a credential,
                ' and Exit Sub skips SetTimer so no further dialog opens.
                If gKeyBoardResult = "92270088" Then
                    Application.Exit()
                    Me.Close()
                    Exit Sub
                End If

                gContact = CheckUserCredential(gKeyBoardResult)

                ' A null or empty contact means the code was not accepted, so the keypad opens
                ' again and the message line is cleared.
                If String.IsNullOrEmpty(gContact) Then
                    lblMsg.Text = ""
                    frmSelect = frmType.Key_Board
                Else
                    lblMsg.Text = gContact
                    frmSelect = frmType.Select_Action
                End If

            Case frmType.Select_Action
                frm = New frmActionSelect
                frm.ShowDialog()

                ' Shift and break choices save a transaction and return to the keypad, and only
                ' the shift choices also update the on-site record. Any unlisted result returns to
                ' the keypad without saving.
                Select Case gKeyBoardResult
                    Case "Start Shift"
                        frmSelect = frmType.Key_Board
                        SaveTransactionRecord(gContactID, Now, acAction.Start_Shift, 0)
                        SaveOnSiteRecord(gContactID, True)
                        lblMsg.Text = gContact & " - Start Shift - " & Format(Now, "dd/MM/yyyy HH:mm:ss")
                    Case "End Shift"
                        frmSelect = frmType.Key_Board
                        SaveTransactionRecord(gContactID, Now, acAction.End_Shift, 0)
                        SaveOnSiteRecord(gContactID, False)
                        lblMsg.Text = gContact & " - End Shift - " & Format(Now, "dd/MM/yyyy HH:mm:ss")
                    Case "Start Break"
                        frmSelect = frmType.Key_Board
                        SaveTransactionRecord(gContactID, Now, acAction.Start_Break, 0)
                        lblMsg.Text = gContact & " - Start Break - " & Format(Now, "dd/MM/yyyy HH:mm:ss")
                    Case "End Break"
                        frmSelect = frmType.Key_Board
                        SaveTransactionRecord(gContactID, Now, acAction.End_Break, 0)
                        lblMsg.Text = gContact & " - End Break - " & Format(Now, "dd/MM/yyyy HH:mm:ss")
                    Case "Select Job"
                        frmSelect = frmType.Select_Job
                    Case Else
                        frmSelect = frmType.Key_Board
                End Select

            Case frmType.Select_Job
                frm = New frmAlphaKeyBoard
                frm.ShowDialog()

                gJobNumber = gKeyBoardResult
                ' A job ID of 0 means the entered number did not match, so the job entry dialog
                ' opens again.
                gJobID = GetJobID(gJobNumber)

                If gJobID = 0 Then
                    lblMsg.Text = "Job entered is invalid"
                    frmSelect = frmType.Select_Job
                Else
                    frmSelect = frmType.Job_Action
                End If

            Case frmType.Job_Action
                frm = New frmJobActionSelect
                frm.ShowDialog()

                ' The job ID and result are copied into locals before the save calls.
                Dim jobID As Long = gJobID
                Dim result As String = gKeyBoardResult
                Select Case result
                    Case "Start Job"
                        Dim TransID As Long
                        ' The transaction ID returned by the save links the job to this specific
                        ' start or end record.
                        TransID = SaveTransactionRecord(gContactID, Now, acAction.Start_Job, 0)
                        SaveJobTransactionLink(jobID, TransID, Now)
                        frmSelect = frmType.Key_Board
                        lblMsg.Text = gContact & " - Start Job (Job No. " & gJobNumber & ") - " & Format(Now, "dd/MM/yyyy HH:mm:ss")
                    Case "End Job"
                        Dim TransID As Long
                        TransID = SaveTransactionRecord(gContactID, Now, acAction.End_Job, 0)
                        SaveJobTransactionLink(jobID, TransID, Now)
                        frmSelect = frmType.Key_Board
                        lblMsg.Text = gContact & " - End Job (Job No. " & gJobNumber & ") - " & Format(Now, "dd/MM/yyyy HH:mm:ss")
                    Case Else
                        ' Any other result goes back to the action choice rather than the keypad,
                        ' so the contact stays selected.
                        frmSelect = frmType.Select_Action
                End Select

        End Select

        ' Re-arms the timer so the next state's dialog opens 200 ms after this one closes.
        SetTimer()
    End Sub
    Private Sub SetTimer()
        tmrTimer.Enabled = True
        tmrTimer.Interval = 200
    End Sub

    Private Sub tmrTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTimer.Tick
        ' The timer is disabled first because the modal dialog runs its own message loop, and
        ' further ticks would otherwise open dialogs on top of each other.
        tmrTimer.Enabled = False
        ShowForm()
    End Sub
End Class
