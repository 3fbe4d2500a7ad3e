''' <summary>
''' A password prompt that sits in front of a locked window, whose handle is in appHW and whose
''' title is in lockedApp. A matching password shows that window again, marks the app as unlocked in
''' shared flags and closes the prompt. Cancelling instead asks the window to close and waits for it
''' to disappear. The prompt stays in front through its load step and a repeating timer, and a
''' timeout timer ends the attempt.
''' </summary>
Public Class mesg

    Private Sub cmdcontinue_Click(sender As Object, e As EventArgs) Handles cmdcontinue.Click


        ' A wrong password does nothing, and the prompt stays open without any message.
        If txtpwd.Text = userPWD Then

            ' The value 1 is the Win32 command to show the window normally, which undoes the
            ' hiding of the locked window.
            ShowWindow(appHW, 1)
            allowedApp = lockedApp

            If lockedApp = "Administrator Tools" Then
                adminToolsUnlocked = True
            End If

            If lockedApp = "Internet Explorer" Then
                ieUnlocked = True
            End If

            If lockedApp = "File Explorer" Then
                fileTempUnlocked = True
            End If

            If lockedApp = "Installation Package" Then
                setupUnlocked = True
            End If

            If lockedApp = "Task Manager" Then
                taskmanUnLocked = True
            End If

            ' The entries "Exit" and "Restart" act on this application itself rather than
            ' unlocking a window.
            If lockedApp = "Exit" Then
                Application.Exit()
            End If

            If lockedApp = "Restart" Then
                Application.Restart()
            End If

            Me.Close()


        End If

    End Sub

    Private Sub cmdclose_Click(sender As Object, e As EventArgs) Handles cmdclose.Click
        ' Any error jumps to EndApp, which ends the handler with cmdclose still disabled and the
        ' form still open.
        On Error GoTo EndApp
        cmdclose.Enabled = False
        Dim retval As Long
        Call PostMessage(appHW, WM_CLOSE, 0, 0)
        ' The one-second pause gives the window time to handle WM_CLOSE before polling starts.
        Call Threading.Thread.Sleep(1000)
        retval = 1
        LoopTimer = 0
        Timer2.Enabled = True
        ' The loop stops when FindWindow returns 0, meaning no window is titled lockedApp, or
        ' after Timer2 has ticked six times. DoEvents lets those ticks run during the loop.
        Do Until retval = 0
            Application.DoEvents()
            retval = FindWindow(vbNullString, lockedApp)
            If LoopTimer >= 6 Then
                Exit Do
            End If
        Loop
        cmdclose.Enabled = True
        Timer2.Enabled = False
        Me.Close()
        Exit Sub
EndApp:

    End Sub

    Private Sub mesg_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SetForegroundWindow(Me.Handle)

        boxy.Top = Me.ClientSize.Height / 2 - boxy.Height / 2
        boxy.Left = Me.ClientSize.Width / 2 - boxy.Width / 2

        boxy.Visible = True
        ' With no stored password, the label tells the user to set one up before continuing.
        If userPWD = "" Then

            Me.Label3.Text = "No Password Found. You'll need to setup a password in WinGuard Pro Configuration. Press Continue."
        End If

        If lockedApp <> "" Then
            Me.Label1.Text = lockedApp
        End If

    End Sub

    Private Sub cmdhelp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdhelp.LinkClicked
        MessageBox.Show("Sometimes you cannot Cancel the Password dialog because the program that is Locked by ProgramLock needs Administrator permission. Contact your System Administrator for help.", "Password Help")
    End Sub

    Private Sub cmdwinkey_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdwinkey.LinkClicked
        Try
            SendKeys.Send("^{ESC}")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdsignout_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdsignout.LinkClicked
        Try
            Process.Start("shutdown.exe", "-l")  'sign-out
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdpwd_Click(sender As Object, e As EventArgs) Handles cmdpwd.Click
        lblpwd.Visible = True
        txtpwd.Visible = True
        txtpwd.Focus()
        cmdpwd.Enabled = False
        cmdcontinue.Enabled = True
        ' When NoOptions is set, the extra options frame stays hidden.
        If NoOptions = True Then
            frameOptions.Visible = False
            cmdpwd.Enabled = False
        Else
            frameOptions.Visible = True
        End If
    End Sub


    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        LoopTimer = LoopTimer + 1
    End Sub

    Private Sub timerOut_Tick(sender As Object, e As EventArgs) Handles timerOut.Tick
        ' On timeout the locked window is told to close and password entry is disabled, but the
        ' prompt itself stays open.
        PostMessage(appHW, WM_CLOSE, 0, 0)
        cmdcontinue.Enabled = False
        txtpwd.Enabled = False
        Me.Label3.Text = "Password time-out has been reached."
    End Sub

    Private Sub TimerActivate_Tick(sender As Object, e As EventArgs) Handles TimerActivate.Tick
        ' Called on every tick so the prompt keeps taking the foreground.
        SetForegroundWindow(Me.Handle)
    End Sub
End Class
