''' <summary>The action screens: FrmActList, DlgActSettings, FrmPointInput and FrmActAdvance.</summary>
Public Class ActionScreensTests
    Inherits FormTest

    ''' <summary>
    ''' The list lines DlgActSettings is expected to show for kinds 0 to 7 in that order, as
    ''' EachKindEnablesItsInputsAndIsSavedAndShownAgain enters them with point 10,20 and the Add
    ''' defaults. Fields whose input the kind leaves disabled come back empty; for example, kind 5
    ''' keeps only wait 5 and text t.
    ''' </summary>
    Private Shared ReadOnly KindLines() As String = {"10,20,左クリック,5,,", "10,20,右クリック,5,,", "10,20,左Ｗクリック,5,,", "10,20,左クリック（押す）,5,,",
        "10,20,左クリック（放す）,5,,", ",,クリップボード,5,t,", ",,外部ソフトウェア起動,,,s", ",,画面キャプチャ,,,"}

    ''' <summary>Opens DlgActSettings for a new group of a new project and runs pAction on it.</summary>
    Private Sub WithNewGroup(ByVal pAction As Action(Of DlgActSettings))
        MakeProjects("P")
        OpenProject()
        ' Registered before the click. CmdCreate shows the dialog modally, so PerformClick returns
        ' only after pAction, run from FormTest's timer, has closed it.
        OnModal(pAction)
        Frm.FrmActList.CmdCreate.PerformClick()
    End Sub

    ''' <summary>Fills the inputs of DlgActSettings and presses 入力.</summary>
    Private Shared Sub Add(ByVal d As DlgActSettings, ByVal pKind As Integer, ByVal pLocate As String, Optional ByVal pWait As String = "5", Optional ByVal pText As String = "t", Optional ByVal pSoft As String = "s")
        ' Every input is filled whatever the kind, so one helper serves all kinds; KindLines shows
        ' which of them the dialog keeps.
        d.CmbActKind.SelectedIndex = pKind
        d.TxtLocate.Text = pLocate
        d.TxtSleepTime.Text = pWait
        d.TxtInputText.Text = pText
        d.TxtSoftwareText.Text = pSoft
        ' A refused entry raises a message box, which FormTest's timer records and answers, so the
        ' caller reads the reasons from Messages.
        d.CmdInputData.PerformClick()
    End Sub

    <Fact>
    Public Sub GroupListAddsOpensAndRunsGroups()
        MakeProjects("P")
        MakeGroup(0, 0, "G0", Stp(CS_LeftTextInput, pWait:="5", pText:="abc"))
        OpenProject()
        ' Each group line is its 1-based number right-aligned to seven characters, then a space
        ' and the name: six spaces, then "1 G0".
        Assert.Equal({"      1 G0"}, Items(Frm.FrmActList.LstAction))

        OnModal(Of DlgActSettings)(
            Sub(d)
                d.TxtActionGroupName.Text = "G1"
                Add(d, CS_LeftScreenCapture, "")
                d.CmdRegist.PerformClick()
            End Sub)
        Frm.FrmActList.CmdCreate.PerformClick()
        Assert.Equal({"      1 G0", "      2 G1"}, Items(Frm.FrmActList.LstAction))
        ' The new group is the second one, so its steps go to Tc_1. Its one screen-capture step is
        ' saved as empty X and Y, kind 7 and an empty wait.
        Assert.StartsWith(""""","""",""7"",""""", File.ReadAllText(Dat("0", "Tc_1_Action.dat")))

        Dim strSeen As New List(Of String)
        For Each i In {0, 1}
            ' Registered anew on each pass, because each entry in Pending is used once.
            OnModal(Of DlgActSettings)(
                Sub(d)
                    strSeen.Add(d.TxtActionGroupName.Text & ":" & String.Join("|", Items(d.LstAction)))
                    d.CmdCancel2.PerformClick()
                End Sub)
            Frm.FrmActList.LstAction.SelectedIndex = i
            ' Index 0 opens through CmdUpdate and index 1 through a double click, so both ways of
            ' opening a group are covered.
            If i = 0 Then Frm.FrmActList.CmdUpdate.PerformClick() Else Raise(Frm.FrmActList.LstAction, "OnDoubleClick", EventArgs.Empty)
        Next
        ' Each dialog showed its own group's name and steps, joined here by "|".
        Assert.Equal({"G0:,,クリップボード,5,abc,", "G1:,,画面キャプチャ,,,"}, strSeen)

        ' Walks the window chain: CmdSelect hides the group list for FrmActAdvance, CmdCancel
        ' brings the list back, and CmdEnd returns to FrmPjListMain.
        Frm.FrmActList.CmdSelect.PerformClick()
        Assert.True(Frm.FrmActAdvance.Visible)
        Assert.False(Frm.FrmActList.Visible)
        Frm.FrmActAdvance.CmdCancel.PerformClick()
        Assert.True(Frm.FrmActList.Visible)
        Frm.FrmActList.CmdEnd.PerformClick()
        Assert.True(Frm.FrmPjListMain.Visible)
    End Sub

    <Fact>
    Public Sub DeletingAGroupMovesTheLaterFilesDown()
        MakeProjects("P")
        For i As Integer = 0 To 2
            MakeGroup(0, i, "G" & i, Stp(CS_LeftTextInput, pText:="step" & i))
        Next
        ' A run list naming group 1 G0, so that the deletion can be seen to clear it.
        File.WriteAllText(Dat("0", "TcActionSelect.dat"), """1"",""G0""")
        OpenProject()
        ' The first confirmation is answered No and must leave all three groups. The second is
        ' answered Yes and deletes the first group, G0.
        MsgAnswer = DialogResult.No
        Frm.FrmActList.CmdDelete.PerformClick()
        Assert.Equal(3, Frm.FrmActList.LstAction.Items.Count)
        MsgAnswer = DialogResult.Yes
        Frm.FrmActList.CmdDelete.PerformClick()
        ' Only the two confirmation boxes appear, with no error message.
        Assert.Equal(2, Messages.Count)
        Assert.Equal({"      1 G1", "      2 G2"}, Items(Frm.FrmActList.LstAction))
        ' The later step files move down one number: Tc_1 becomes Tc_0, Tc_2 becomes Tc_1, and the
        ' last number is left unused.
        Assert.Contains("step1", File.ReadAllText(Dat("0", "Tc_0_Action.dat")))
        Assert.Contains("step2", File.ReadAllText(Dat("0", "Tc_1_Action.dat")))
        Assert.False(File.Exists(Dat("0", "Tc_2_Action.dat")))
        Assert.False(File.Exists(Dat("0", "TcActionSelect.dat")))
        ' The group list is renumbered to match, so G2 is now number 1 on the second line.
        Assert.StartsWith("""1"",""G2""", File.ReadAllLines(Dat("0", "TcActionList.dat"))(1))
    End Sub

    <Fact>
    Public Sub RegistWithoutEditsSavesNothingButANewNameIsSaved()
        ' Registering a new group with nothing entered writes no file and adds no list line.
        WithNewGroup(Sub(d) d.CmdRegist.PerformClick())
        Assert.Empty(Items(Frm.FrmActList.LstAction))
        Assert.Empty(Directory.GetFiles(Dat("0")))

        MakeGroup(0, 0, "G0", Stp(CS_LeftScreenCapture))
        ' Closing and reopening the project makes the group list reread the group written by
        ' MakeGroup.
        Frm.FrmActList.CmdEnd.PerformClick()
        OpenProject()
        OnModal(Of DlgActSettings)(
            Sub(d)
                d.TxtActionGroupName.Text = "G0b"
                ' Setting Text from code clears TextBox.Modified, so it is set by hand to look
                ' like a typed edit; the rename is expected to be saved only then.
                d.TxtActionGroupName.Modified = True
                d.CmdRegist.PerformClick()
            End Sub)
        Frm.FrmActList.CmdUpdate.PerformClick()
        Assert.Equal({"      1 G0b"}, Items(Frm.FrmActList.LstAction))
    End Sub

    <Fact>
    Public Sub GroupButtonsAskForASelectedGroup()
        MakeProjects("P")
        OpenProject()
        ' With no groups, nothing is selected, so each button only shows its own message, in click
        ' order.
        Frm.FrmActList.CmdUpdate.PerformClick()
        Frm.FrmActList.CmdDelete.PerformClick()
        Frm.FrmActList.CmdSelect.PerformClick()
        WaitFor(Function() Messages.Count = 3)
        Assert.Equal({"更新するリストを選択してください。", "削除するリストを選択してください。", "対象のリストを選択してください。"}, Messages)
    End Sub

    <Fact>
    Public Sub EachKindEnablesItsInputsAndIsSavedAndShownAgain()
        Dim strEnabled As New List(Of String)
        WithNewGroup(
            Sub(d)
                For i As Integer = 0 To 7
                    d.CmbActKind.SelectedIndex = i
                    ' Four flags in the order locate, wait, text, software, where 1 means enabled.
                    ' For example, "0110" is wait and text only.
                    strEnabled.Add(String.Concat({d.TxtLocate, d.TxtSleepTime, d.TxtInputText, d.TxtSoftwareText}.Select(Function(c) If(c.Enabled, "1", "0"))))
                    Add(d, i, "10,20")
                Next
                d.TxtActionGroupName.Text = "Kinds"
                d.CmdRegist.PerformClick()
            End Sub)
        Assert.Equal({"1100", "1100", "1100", "1100", "1100", "0110", "0101", "0000"}, strEnabled)
        ' The third comma-separated field of each saved line, with its quotes trimmed, is the kind
        ' number. The point 10,20 is saved as separate X and Y fields, so the split count stays
        ' fixed.
        Assert.Equal(Enumerable.Range(0, 8).Select(Function(i) CStr(i)), File.ReadAllLines(Dat("0", "Tc_0_Action.dat")).Select(Function(l) l.Split(","c)(2).Trim(""""c)))
        ' The new group is saved as number 0 under the name Kinds.
        Assert.StartsWith("""0"",""Kinds""", File.ReadAllText(Dat("0", "TcActionList.dat")))

        Dim strLines() As String = Nothing
        OnModal(Of DlgActSettings)(
            Sub(d)
                strLines = Items(d.LstAction)
                d.CmdCancel2.PerformClick()
            End Sub)
        Frm.FrmActList.CmdUpdate.PerformClick()
        Assert.Equal(KindLines, strLines)
    End Sub

    <Fact>
    Public Sub BadInputsAreRefusedWithTheirMessages()
        Dim intCount As Integer = -1
        WithNewGroup(
            Sub(d)
                ' Refused in order: empty point, point without a comma, a non-numeric wait, a wait
                ' with a comma, text with a comma, and an empty program path. No line is added.
                Add(d, CS_LeftClick, "")
                Add(d, CS_LeftClick, "1020")
                Add(d, CS_LeftClick, "10,20", pWait:="x")
                Add(d, CS_LeftClick, "10,20", pWait:="1,0")
                Add(d, CS_LeftTextInput, "", pText:="a,b")
                Add(d, CS_LeftSoft, "", pSoft:="")
                intCount = d.LstAction.Items.Count
                d.CmdCancel2.PerformClick()
            End Sub)
        Assert.Equal(0, intCount)
        Assert.Equal({"必須項目に、入力がありません。", "入力した座標に、カンマが入っていません。", "入力した値に誤りがあります。",
                      "入力した値に誤りがあります。", "入力した値に誤りがあります。", "必須項目に、入力がありません。"}, Messages)
    End Sub

    <Fact>
    Public Sub TheListIsEditedByModesMovesDeleteBackAndUpdate()
        Dim strSteps As New List(Of String)
        Dim d As DlgActSettings = Nothing
        WithNewGroup(
            Sub(dlg)
                d = dlg
                ' The points of the lines, in list order.
                Dim points = Function() String.Join("|", Items(d.LstAction).Select(Function(l) l.Substring(0, 3)))
                Add(d, CS_LeftClick, "1,1")
                Add(d, CS_LeftClick, "2,2")
                Add(d, CS_LeftClick, "3,3")
                ' RadMode2 inserts before the selected line, so 4,4 goes in at the top.
                d.RadMode2.Checked = True
                d.LstAction.SelectedIndex = 0
                Add(d, CS_LeftClick, "4,4")
                strSteps.Add(points())
                d.LstAction.SelectedIndex = 1
                d.CmdListUp.PerformClick()
                strSteps.Add(points() & "@" & d.LstAction.SelectedIndex)
                d.CmdListDown.PerformClick()
                strSteps.Add(points() & "@" & d.LstAction.SelectedIndex)
                MsgAnswer = DialogResult.No
                d.CmdListDelete.PerformClick()
                MsgAnswer = DialogResult.Yes
                ' The No answer keeps the line; the Yes answer removes the selected 1,1.
                d.CmdListDelete.PerformClick()
                d.CmdBackData.PerformClick()
                ' CmdBackData took 3,3 out of the list and put its point back into TxtLocate.
                strSteps.Add(points() & " back " & d.TxtLocate.Text)
                d.LstAction.SelectedIndex = 0
                Raise(d.LstAction, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                strSteps.Add(d.CmdInputData.Text & " " & d.TxtLocate.Text & " " & d.CmdRegist.Enabled)
                Add(d, CS_RightClick, "9,9")
                strSteps.Add(d.CmdInputData.Text & " " & Items(d.LstAction)(0))
                MsgAnswer = DialogResult.No
                ' Cancel asks first. No leaves the dialog open, and Yes closes it with
                ' DialogResult.Cancel.
                d.CmdCancel2.PerformClick()
                strSteps.Add("open " & d.Visible)
                MsgAnswer = DialogResult.Yes
                d.CmdCancel2.PerformClick()
            End Sub)
        Assert.Equal({"4,4|1,1|2,2|3,3", "1,1|4,4|2,2|3,3@0", "4,4|1,1|2,2|3,3@1", "4,4|2,2 back 3,3", "更新 4,4 False", "入力 9,9,右クリック,5,,", "open True"}, strSteps)
        Assert.Equal(DialogResult.Cancel, d.DialogResult)
        ' Two delete confirmations and two cancel confirmations, and nothing was saved.
        Assert.Equal(4, Messages.Count)
        Assert.False(File.Exists(Dat("0", "Tc_0_Action.dat")))
    End Sub

    <Fact>
    Public Sub PointerKeysAndFileButtonsFillTheInputs()
        MakeProjects("P")
        MakeGroup(0, 0, "G0", Stp(CS_LeftTextInput, pText:="a"), Stp(CS_LeftScreenCapture))
        OpenProject()
        Dim strProgram As String = Path.Combine(DataDir, "prog.sh")
        File.WriteAllText(strProgram, "")
        Dim strSeen As New List(Of String)
        OnModal(Of DlgActSettings)(
            Sub(d)
                SetCursorPos(123, 234)
                ' F1 in TxtLocate copies the pointer position as "x,y".
                Raise(d.TxtLocate, "OnKeyDown", New KeyEventArgs(Keys.F1))
                strSeen.Add(d.TxtLocate.Text)
                ' Kind CS_LeftSoft enables the program input that CmdSoftware fills from
                ' OpenFileDialog1.
                d.CmbActKind.SelectedIndex = CS_LeftSoft
                OnFileDialog(d.OpenFileDialog1, strProgram)
                d.CmdSoftware.PerformClick()
                strSeen.Add(d.TxtSoftwareText.Text)
                OnFileDialog(d.OpenFileDialog2, Dat("0", "Tc_0_Action.dat"))
                ' CmdListInsert loads the steps of the chosen step file into the list. The empty
                ' wait written by Stp stays empty.
                d.CmdListInsert.PerformClick()
                strSeen.AddRange(Items(d.LstAction))
                d.CmdCancel2.PerformClick()
            End Sub)
        Frm.FrmActList.CmdCreate.PerformClick()
        Assert.Equal({"123,234", strProgram, ",,クリップボード,,a,", ",,画面キャプチャ,,,"}, strSeen)
    End Sub

    <Fact>
    Public Sub PointInputTakesThePointerAndAddsLines()
        Dim strSeen As New List(Of String)
        WithNewGroup(
            Sub(d)
                d.TxtSleepTime.Text = "5"
                d.RadMode2.Checked = True
                ' FrmPointInput is opened modally by CmdVisibleDisp at the end of this lambda, so
                ' its handler is registered first.
                OnModal(Of FrmPointInput)(
                    Sub(p)
                        SetCursorPos(50, 60)
                        Raise(p, "OnKeyDown", New KeyEventArgs(Keys.F1))
                        strSeen.Add(p.TxtLocate.Text)
                        SetCursorPos(70, 80)
                        ' F12 on TxtLocate also takes the pointer, replacing the 50,60 taken by
                        ' F1.
                        Raise(p.TxtLocate, "OnKeyDown", New KeyEventArgs(Keys.F12))
                        p.CmdRegistNext.PerformClick()
                        d.CmdInputData.Text = "更新"
                        ' While the dialog's button reads 更新, CmdRegistNext is refused with a
                        ' message, so only the first press adds a line.
                        p.CmdRegistNext.PerformClick()
                        d.CmdInputData.Text = "入力"
                        p.CmdOk.PerformClick()
                    End Sub)
                d.CmdVisibleDisp.PerformClick()
                ' The last point taken in FrmPointInput stays in the dialog's TxtLocate.
                strSeen.Add(d.TxtLocate.Text)
                strSeen.AddRange(Items(d.LstAction))
                d.CmdCancel2.PerformClick()
            End Sub)
        Assert.Equal({"50,60", "70,80", "70,80,左クリック,5,,"}, strSeen)
        Assert.Equal("更新モードでは実行できません。", Messages(0))
    End Sub

    <Fact>
    Public Sub RunListButtonsChangeSaveAndReloadTheList()
        MakeProjects("P")
        For i As Integer = 0 To 2
            MakeGroup(0, i, "G" & i, Stp(CS_LeftScreenCapture))
        Next
        OpenProject()
        Frm.FrmActList.CmdSelect.PerformClick()
        Dim a As FrmActAdvance = Frm.FrmActAdvance
        ' The run list lines with the alignment spaces trimmed.
        Dim adv = Function() String.Join("|", Items(a.LstADVList).Select(Function(l) l.Trim()))
        a.LstAction.SelectedIndex = 1
        ' Adding a group marks the list as unsaved with NotRegist.
        a.ComIn.PerformClick()
        Assert.True(a.NotRegist.Visible)
        a.ComAllIn.PerformClick()
        a.LstADVList.SelectedIndex = 0
        a.LstAction.SelectedIndex = 2
        a.ComInsert.PerformClick()
        Assert.Equal("3 G2|2 G1|1 G0|2 G1|3 G2", adv())
        a.LstADVList.SelectedIndex = 1
        a.ComOut.PerformClick()
        a.LstADVList.SelectedIndex = 3
        Raise(a.LstADVList, "OnDoubleClick", EventArgs.Empty)
        a.LstAction.SelectedIndex = 0
        Raise(a.LstAction, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("3 G2|1 G0|2 G1|1 G0", adv())
        a.CmdRegist.PerformClick()
        Assert.False(a.NotRegist.Visible)
        ' Saving writes one quoted number and name for each line, in list order, and hides the
        ' mark.
        Assert.Equal({"""3"",""G2""", """1"",""G0""", """2"",""G1""", """1"",""G0"""}, File.ReadAllLines(Dat("0", "TcActionSelect.dat")))

        a.CmdCancel.PerformClick()
        Frm.FrmActList.CmdSelect.PerformClick()
        a = Frm.FrmActAdvance
        ' Reopening the run window reads the saved list back.
        Assert.Equal({"      3 G2", "      1 G0", "      2 G1", "      1 G0"}, Items(a.LstADVList))
        a.ComAllOut.PerformClick()
        a.CmdRegist.PerformClick()
        ' Saving an empty list removes the file instead of writing an empty one.
        Assert.False(File.Exists(Dat("0", "TcActionSelect.dat")))
        Assert.Equal({"実行選択リストを登録しました。", "実行選択リストを登録しました。"}, Messages)
    End Sub

    <Fact>
    Public Sub RunListKeepsItsMarkWhenTheSaveFailsAndInsertNeedsAGroup()
        MakeProjects("P")
        MakeGroup(0, 0, "G0", Stp(CS_LeftScreenCapture))
        ' A folder in place of TcActionSelect.dat makes the save fail, so the mark must stay
        ' visible.
        Directory.CreateDirectory(Dat("0", "TcActionSelect.dat"))
        OpenProject()
        Frm.FrmActList.CmdSelect.PerformClick()
        Frm.FrmActAdvance.ComIn.PerformClick()
        Frm.FrmActAdvance.CmdRegist.PerformClick()
        Assert.True(Frm.FrmActAdvance.NotRegist.Visible)
        Assert.Equal({"実行選択リストにエラーがあり、実行出来ませんでした。"}, Messages)

        ' A saved run list whose group list file is gone: insert has no group to add.
        Frm.FrmActAdvance.CmdCancel.PerformClick()
        Directory.Delete(Dat("0", "TcActionSelect.dat"))
        File.WriteAllText(Dat("0", "TcActionSelect.dat"), """1"",""G0""")
        ' With the group list file gone, LstAction is empty. ComInsert then has no group to add
        ' and leaves the saved G0 as it is.
        File.Delete(Dat("0", "TcActionList.dat"))
        Frm.FrmActList.CmdSelect.PerformClick()
        Frm.FrmActAdvance.ComInsert.PerformClick()
        Assert.Equal({"      1 G0"}, Items(Frm.FrmActAdvance.LstADVList))
    End Sub

    <Fact>
    Public Sub RunRefusesBadCountsAndAnEmptyList()
        MakeProjects("P")
        MakeGroup(0, 0, "G0", Stp(CS_LeftScreenCapture))
        OpenProject()
        ' Set as FrmPjListMain_Load sets it when the licence check returns 0.
        G_Licence = 9
        Frm.FrmActList.CmdSelect.PerformClick()
        ' "", "abc", "0" and "-2" each get the count message. "1" passes the count check and is
        ' stopped by the empty run list.
        For Each strCount In {"", "abc", "0", "-2", "1"}
            Frm.FrmActAdvance.TxtLoopCnt.Text = strCount
            Frm.FrmActAdvance.CmdADV.PerformClick()
        Next
        Assert.Equal(Enumerable.Repeat("実行回数が入力されていません。", 4).Concat({"実行選択リストが登録されていません。"}), Messages)
        Assert.True(Frm.FrmActAdvance.Visible)
        ' No FrmAdvance window was opened, so no run started.
        Assert.False(Application.OpenForms.OfType(Of FrmAdvance)().Any())
    End Sub

End Class
