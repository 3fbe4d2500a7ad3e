Module main

    ' Shared state of the prompt: the settings, the locked program and the flags that an unlock sets.
    Public userPWD As String
    Public NoOptions As Boolean
    Public lockedApp As String
    Public allowedApp As String
    Public appHW As IntPtr
    Public LoopTimer As Integer
    Public adminToolsUnlocked, ieUnlocked, fileTempUnlocked, setupUnlocked, taskmanUnLocked As Boolean

    Public Const WM_CLOSE As Integer = &H10

    ' DllImport rather than Declare: it passes vbNullString as a null pointer.
    <DllImport("user32.dll")>
    Public Function FindWindow(lpClassName As String, lpWindowName As String) As IntPtr
    End Function
    Public Declare Function ShowWindow Lib "user32.dll" (hWnd As IntPtr, nCmdShow As Integer) As Boolean
    Public Declare Function PostMessage Lib "user32.dll" (hWnd As IntPtr, Msg As Integer, wParam As IntPtr, lParam As IntPtr) As Boolean
    Public Declare Function SetForegroundWindow Lib "user32.dll" (hWnd As IntPtr) As Boolean

    ' tracker.exe "<window title>" hides that window behind the prompt; "Exit" or "Restart" guards
    ' this program itself.
    Sub Main(args As String())
        userPWD = ConfigurationManager.AppSettings("userPWD")
        NoOptions = ConfigurationManager.AppSettings("NoOptions")
        lockedApp = If(args.Length > 0, args(0), "")
        appHW = FindWindow(vbNullString, lockedApp)
        ShowWindow(appHW, 0)
        ' Modeless: the prompt's buttons carry DialogResult Cancel and would end a modal dialog.
        Application.Run(New mesg())
    End Sub

End Module
