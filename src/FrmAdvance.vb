''' <summary>
''' Run window: replays the groups of G_BuffActionADVList GTMaxActionList times (-1 until 中止),
''' then shows FrmActAdvance again.
''' </summary>
Public Class FrmAdvance
    Dim MeFlgStop As Integer

    Private Sub FrmAdvance_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim CntLoop As Integer
        Dim CntList As Integer
        Dim CntAction As Integer
        Dim strFilName As String

        CntLoop = 0
        ' -1 is the endless run, ended by 中止 or the close box.
        Do While (GTMaxActionList = -1) Or (CntLoop < GTMaxActionList)
            CntLoop += 1
            For CntList = 0 To G_BuffActionADVList.Length - 1
                LabStatus.Text = Trim(Str(CntLoop)) & "回目  " & G_BuffActionADVList(CntList).ActionName

                ' AcChain is the 1-based group number, and the group's file is Tc_<number - 1>.
                strFilName = G_Dir & CFilAction & G_BuffProjectInfo(G_SelectProjectNo).PIChain & CFilAction2 & "_" & Trim(Str(CInt(G_BuffActionADVList(CntList).AcChain) - 1)) & "_" & CFilAction3
                ReDim G_BuffAction(0)
                GetActionData(strFilName, G_BuffAction)

                For CntAction = 0 To G_BuffAction.Length - 1
                    Call CmActionRun(G_BuffAction(CntAction))
                    Call CmWait(G_BuffAction(CntAction).SleepTime)
                    If MeFlgStop = 1 Then Exit Sub
                Next
            Next
        Loop

        '完了
        g_FlgEnd = 1
        Me.Close()

    End Sub

    Private Sub CmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdStop.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' However the window closes, the run stops and FrmActAdvance shows again.
    ''' </summary>
    Private Sub FrmAdvance_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MeFlgStop = 1
        My.Forms.FrmActAdvance.Visible = True
    End Sub

    '1アクションの実行
    Private Sub CmActionRun(ByVal pAction As CStrAction)

        Select Case pAction.ActionKind
            Case CStr(CS_LeftClick)
                SetCursorPos(CInt(pAction.XPoint), CInt(pAction.YPoint))
                mouse_event(MOUSEEVENTF_LEFTDOWN, 0, 0, 0, 0)
                mouse_event(MOUSEEVENTF_LEFTUP, 0, 0, 0, 0)
            Case CStr(CS_RightClick)
                SetCursorPos(CInt(pAction.XPoint), CInt(pAction.YPoint))
                mouse_event(MOUSEEVENTF_RIGHTDOWN, 0, 0, 0, 0)
                mouse_event(MOUSEEVENTF_RIGHTUP, 0, 0, 0, 0)
            Case CStr(CS_LeftWClick)
                SetCursorPos(CInt(pAction.XPoint), CInt(pAction.YPoint))
                mouse_event(MOUSEEVENTF_LEFTDOWN, 0, 0, 0, 0)
                mouse_event(MOUSEEVENTF_LEFTUP, 0, 0, 0, 0)
                mouse_event(MOUSEEVENTF_LEFTDOWN, 0, 0, 0, 0)
                mouse_event(MOUSEEVENTF_LEFTUP, 0, 0, 0, 0)
            Case CStr(CS_LeftClickOn)
                SetCursorPos(CInt(pAction.XPoint), CInt(pAction.YPoint))
                mouse_event(MOUSEEVENTF_LEFTDOWN, 0, 0, 0, 0)
            Case CStr(CS_LeftClickOff)
                SetCursorPos(CInt(pAction.XPoint), CInt(pAction.YPoint))
                mouse_event(MOUSEEVENTF_LEFTUP, 0, 0, 0, 0)
            Case CStr(CS_LeftTextInput)
                Clipboard.SetText(pAction.TextPass)
            Case CStr(CS_LeftSoft)
                Shell(pAction.SoftPass, AppWinStyle.NormalFocus)
            Case CStr(CS_LeftScreenCapture)
                Call CmScreenCapture()
        End Select

    End Sub

    ''' <summary>
    ''' Waits pSleepTime ms when it holds a number, keeping the window responsive so that 中止 is
    ''' taken between steps.
    ''' </summary>
    Private Sub CmWait(ByVal pSleepTime As String)
        Dim dtEnd As Date = Now
        If IsNumeric(pSleepTime) Then dtEnd = dtEnd.AddMilliseconds(CDbl(pSleepTime))
        Do
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop While (MeFlgStop = 0) And (Now < dtEnd)
    End Sub

    ''' <summary>
    ''' Saves the whole screen as one new image file, named by date and time, in G_Dir\Capture.
    ''' </summary>
    Private Sub CmScreenCapture()

        On Error Resume Next

        Dim bmpCapture As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
        Dim grpCapture As Graphics = Graphics.FromImage(bmpCapture)
        grpCapture.CopyFromScreen(0, 0, 0, 0, bmpCapture.Size)

        ' MkDir raises an error when the folder already exists, and On Error Resume Next goes on.
        MkDir(G_Dir & CFilCapture)
        ' Image.Save with a path does not map the backslashes under Mono, a FileStream does.
        Dim fsCapture As New IO.FileStream(G_Dir & CFilCapture & "\" & Format(Now, "yyyyMMddHHmmssfff") & ".png", IO.FileMode.Create)
        bmpCapture.Save(fsCapture, Imaging.ImageFormat.Png)
        fsCapture.Close()
        grpCapture.Dispose()
        bmpCapture.Dispose()

    End Sub

End Class
