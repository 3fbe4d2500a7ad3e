' The jobs of the prompt, through the start and mesg, against real X windows under Xvfb.
Public Class MesgTests

    ' Whether the locked window (appHW) is shown; by id, since mesg's Label1 carries the same name.
    Private Shared Function Mapped() As Boolean
        ' xwininfo lists the window's map state, and "IsViewable" appears only while the window is
        ' shown, so its absence means ShowWindow has hidden it.
        Dim info As New ProcessStartInfo("xwininfo", "-id " & appHW.ToInt64()) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Return Process.Start(info).StandardOutput.ReadToEnd().Contains("IsViewable")
    End Function

    ' Opens an xmessage window with the title, starts the program as tracker.exe "title" does,
    ' and acts on the prompt once it is shown.
    Private Shared Sub Start(title As String, act As Action(Of mesg, Process))
        ' The title is quoted so that a title with a space, such as "Task Manager", stays one
        ' argument. The loop polls every 50 ms until the window exists, because main.Main looks it
        ' up by title at once and would otherwise get IntPtr.Zero.
        Dim x = Process.Start("xmessage", "-title """ & title & """ locked")
        Do While FindWindow(vbNullString, title) = IntPtr.Zero
            Threading.Thread.Sleep(50)
        Loop
        Dim failure As Exception = Nothing
        Dim shown As EventHandler = Nothing
        ' This runs on the first Idle after Application.Run starts its loop, when the form exists.
        ' It removes itself first so that later idle passes don't repeat the action. OpenForms
        ' finds the form by its Name.
        shown = Sub()
                    RemoveHandler Application.Idle, shown
                    Dim f = DirectCast(Application.OpenForms("mesg"), mesg)
                    ' Failures are caught here rather than escaping the message loop, so the form
                    ' still closes, Application.Run returns and cleanup happens before the failure
                    ' is rethrown.
                    Try
                        act(f, x)
                    Catch ex As Exception
                        failure = ex
                    End Try
                    ' Closing the main form ends Application.Run. The check skips forms that the
                    ' action has already disposed.
                    If Not f.IsDisposed Then f.Close()
                End Sub
        AddHandler Application.Idle, shown
        ' This blocks until the prompt closes.
        main.Main({title})
        ' Killing the xmessage leaves no titled window behind for the next test.
        If Not x.HasExited Then x.Kill()
        ' The original exception rides along as the inner exception.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    <Fact>
    Public Sub StartHidesTheWindowAndShowsThePrompt()
        Start("Calc", Sub(f, x)
                          Assert.False(Mapped())
                          Assert.True(f.Visible)
                          Assert.Equal("Calc", f.Label1.Text)
                          Assert.StartsWith("No Password Found.", f.Label3.Text)
                      End Sub)
    End Sub

    <Fact>
    Public Sub OnlyTheRightPasswordUnlocks()
        Start("Task Manager", Sub(f, x)
                                  ' userPWD is set inside the action because main.Main reloads it
                                  ' from the configuration, which would overwrite a value set
                                  ' before Start.
                                  userPWD = "secret"
                                  f.txtpwd.Text = "wrong"
                                  f.cmdcontinue.PerformClick()
                                  Assert.True(f.Visible)
                                  Assert.False(Mapped())
                                  f.txtpwd.Text = "secret"
                                  f.cmdcontinue.PerformClick()
                                  Assert.False(f.Visible)
                                  Assert.True(Mapped())
                                  Assert.Equal("Task Manager", allowedApp)
                                  Assert.True(taskmanUnLocked)
                              End Sub)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        ' The built program runs in its own process because "Exit" is expected to end that
        ' process, which would otherwise end the test run.
        Dim app = Process.Start("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tracker.exe") & """ Exit")
        ' xdotool waits for a visible window named exactly mesg, focuses it and presses Return.
        Process.Start("xdotool", "search --sync --onlyvisible --name ^mesg$ windowfocus --sync key Return").WaitForExit()
        Dim ended = app.WaitForExit(10000)
        ' A prompt that is still running after 10 seconds is killed so it doesn't outlive the
        ' test.
        If Not ended Then app.Kill()
        Assert.True(ended)
    End Sub

    <Fact>
    Public Sub CancelClosesTheLockedProgram()
        Start("Notes", Sub(f, x)
                           Dim clicked = Now
                           f.cmdclose.PerformClick()
                           ' Cancel must finish within five seconds, and the xmessage must already
                           ' have exited when PerformClick returns.
                           Assert.True(Now - clicked < TimeSpan.FromSeconds(5))
                           Assert.True(x.HasExited)
                           Assert.False(f.Visible)
                       End Sub)
    End Sub

    <Fact>
    Public Sub OptionsShowTheLinksUnlessNoOptions()
        For Each hidden In {True, False}
            Start("Paint", Sub(f, x)
                               ' NoOptions is set inside the action because main.Main reloads it
                               ' from the configuration.
                               NoOptions = hidden
                               f.cmdpwd.PerformClick()
                               Assert.Equal(Not hidden, f.frameOptions.Visible)
                           End Sub)
        Next
    End Sub

    <Fact>
    Public Sub SignOutRunsShutdownWithL()
        ' A shutdown.exe of the test's own, first on PATH, writes down its arguments.
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "signout")).FullName
        Dim said = IO.Path.Combine(dir, "said")
        ' The script runs through its shebang despite the name and writes its arguments to the
        ' "said" file.
        IO.File.WriteAllText(IO.Path.Combine(dir, "shutdown.exe"), "#!/bin/sh" & vbLf & "echo ""$@"" > " & said & vbLf)
        Process.Start("chmod", "+x " & dir & "/shutdown.exe").WaitForExit()
        ' This deletes any stale "said" file so that an earlier run can't pass the test.
        IO.File.Delete(said)
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Start("Paint", Sub(f, x)
                           f.cmdpwd.PerformClick()
                           ' LinkClicked is raised only through the protected OnLinkClicked, so
                           ' that method is invoked by reflection with the link's first Link.
                           Dim click = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                           click.Invoke(f.cmdsignout, {New LinkLabelLinkClickedEventArgs(f.cmdsignout.Links(0))})
                       End Sub)
        ' The shutdown process runs on its own, so the test polls for up to five seconds for its
        ' output.
        Dim deadline = Now.AddSeconds(5)
        Do Until IO.File.Exists(said) OrElse Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        Assert.Equal("-l", IO.File.ReadAllText(said).Trim())
    End Sub

    <Fact>
    Public Sub TimeOutClosesTheLockedProgramAndDisablesThePassword()
        Start("Mail", Sub(f, x)
                          ' The time-out is cut to 100 ms, and DoEvents pumps messages so the
                          ' timer can tick until cmdcontinue is disabled or five seconds pass.
                          f.timerOut.Interval = 100
                          Dim deadline = Now.AddSeconds(5)
                          Do While f.cmdcontinue.Enabled And Now < deadline
                              Application.DoEvents()
                          Loop
                          Assert.False(f.txtpwd.Enabled)
                          Assert.Equal("Password time-out has been reached.", f.Label3.Text)
                          ' The time-out must also close the locked program within five seconds.
                          Assert.True(x.WaitForExit(5000))
                      End Sub)
    End Sub

End Class
