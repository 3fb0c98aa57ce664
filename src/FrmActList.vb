' Lists the actions of the selected project and lets the user add, edit, delete or open them. Each
' action's position in the list matches the number in its Tc_N_Action.dat file. The list file path
' is set on load, and each handler writes G_SelectActionNo and the file path globals before it
' opens DlgActSettings or FrmActAdvance. After a dialog returns OK, the handler clears and
' rebuilds the list so its order again matches TcActionList.dat.
Option Explicit On

Public Class FrmActList

    Private Sub FrmActList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Lets MkDir fail quietly when the project folder already exists.
        On Error Resume Next

        MkDir(G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain)
        G_FilActionList = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\TcActionList.dat"
        ' Resets the buffer to one element; if no list file exists, CmDispActionList returns early
        ' and the list stays empty.
        ReDim G_BuffActionList(0)

        LstAction.Items.Clear()

        LabProjectName.Text = G_BuffProjectInfo(G_SelectProjectNo).ProjectName

        Call CmDispActionList()

        If LstAction.Items.Count <> 0 Then
            LstAction.SelectedIndex = 0
        End If

    End Sub

    Private Sub CmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCreate.Click

        Dim intEnd As Integer

        ' -1 tells the settings dialog that a new action is being made, not an existing one
        ' edited.
        G_SelectActionNo = -1
        Me.Visible = False

        ' Both branches give Tc_<count>_Action.dat (for example Tc_3 when three actions exist), so
        ' the new file takes the next free position.
        If LstAction.Items.Count = 0 Then
            G_FilActionData = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\Tc_0" & "_Action.dat"
        Else
            G_FilActionData = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\Tc_" & Trim(Str(LstAction.Items.Count)) & "_Action.dat"
        End If

        intEnd = DlgActSettings.ShowDialog()

        Me.Visible = True

        If intEnd = DialogResult.OK Then
            LstAction.Items.Clear()
            CmDispActionList()
        End If

        ' Selects the newest entry; with an empty list this is -1, which just clears the
        ' selection.
        LstAction.SelectedIndex = LstAction.Items.Count - 1


    End Sub

    Private Sub CmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpdate.Click

        Dim strBuff As String
        Dim intEnd As Integer

        G_SelectActionNo = LstAction.SelectedIndex

        If G_SelectActionNo = -1 Then
            intEnd = MsgBox("更新するリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        ' Dir returns an empty string when the list file does not exist, so there is nothing to
        ' edit.
        strBuff = Dir(G_FilActionList)

        If strBuff = "" Then Exit Sub

        Me.Visible = False
        G_FilActionData = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\Tc_" & Trim(Str(G_SelectActionNo)) & "_Action.dat"

        intEnd = DlgActSettings.ShowDialog()
        Me.Visible = True

        If intEnd = DialogResult.OK Then
            LstAction.Items.Clear()
            CmDispActionList()
        End If

        ' Restores the selection at the same position after the list is rebuilt.
        LstAction.SelectedIndex = G_SelectActionNo

    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click

        ' Every later Kill and Rename error is skipped, so a missing file does not stop the rest
        ' of the clean-up.
        On Error Resume Next

        Dim strBuff As String

        Dim strFilNameBuff As String
        Dim strFilNameBuff2 As String
        Dim Cnt As Integer

        Dim intOldListCnt As Integer
        Dim intRet As Integer

        G_SelectActionNo = LstAction.SelectedIndex
        ' The count is saved before the list is rebuilt, because the renumbering loop below needs
        ' the old length.
        intOldListCnt = LstAction.Items.Count

        If G_SelectActionNo = -1 Then
            intRet = MsgBox("削除するリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        strBuff = Dir(G_FilActionList)
        If strBuff = "" Then Exit Sub

        intRet = MsgBox("指定したアクションデータを削除します。宜しいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "PROP")
        If intRet = MsgBoxResult.Yes Then

            'データが１件しか無い時はTcActionList.datごと削除
            If LstAction.Items.Count = 1 Then
                Kill(G_FilActionList)
            Else
                'アクションデータから削除
                If DelActionList(G_FilActionList, G_BuffActionList, G_SelectActionNo) = -1 Then Exit Sub
            End If

            LstAction.Items.Clear()
            CmDispActionList()

            'アクションデータファイル(Tc.)を削除
            strFilNameBuff = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\Tc_" & Trim(Str(G_SelectActionNo)) & "_Action.dat"
            Kill(strFilNameBuff)

            'アクションデータファイル(Tc.)のチェイン部を変更
            If intOldListCnt - 1 > G_SelectActionNo Then
                For Cnt = G_SelectActionNo To intOldListCnt - 1
                    strFilNameBuff = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\Tc_" & Trim(Str(Cnt)) & "_Action.dat"
                    strFilNameBuff2 = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\Tc_" & Trim(Str(Cnt + 1)) & "_Action.dat"
                    Rename(strFilNameBuff2, strFilNameBuff)
                Next
            End If

            G_FilActionADVList = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\TcActionSelect.dat"

            ' The selection file is removed after any delete, whichever action was deleted.
            Kill(G_FilActionADVList)

        End If

        If LstAction.Items.Count > 0 Then
            LstAction.SelectedIndex = 0
        End If

    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click

        Dim intBuff As Integer

        G_SelectActionNo = LstAction.SelectedIndex

        If G_SelectActionNo = -1 Then
            intBuff = MsgBox("対象のリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        G_FilActionData = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\Tc_" & Trim(Str(G_SelectActionNo)) & "_Action.dat"

        G_FilActionADVList = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\TcActionSelect.dat"

        ' Hides rather than closes, because closing would show the project list again through
        ' FormClosed.
        Me.Hide()

        FrmActAdvance.Show()

    End Sub

    Private Sub CmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnd.Click

        Me.Close()

    End Sub

    Private Sub FrmActList_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Shows the project list form again, since this form takes its place while open.
        FrmPjListMain.Visible = True

    End Sub

    Private Function CmDispActionList() As Integer

        On Error Resume Next

        Dim intCnt As Integer
        Dim strDisp As String
        Dim strBuff As String

        ' Returns 0 when there is no list file or the list loads, and -1 when GetActionList
        ' reports failure.
        CmDispActionList = 0

        strBuff = Dir(G_FilActionList)
        If strBuff = "" Then Exit Function

        intCnt = GetActionList(G_FilActionList, G_BuffActionList)
        If intCnt = -1 Then
            CmDispActionList = -1
            Exit Function
        End If

        For intCnt = 0 To G_BuffActionList.Length - 1
            strDisp = ""
            ' Str puts a leading space before positive numbers, so Str(1) is " 1". Five spaces of
            ' padding make it seven characters wide, and the numbers stay right-aligned.
            If Len(Str(intCnt + 1)) >= 7 Then
                strDisp = Str(intCnt + 1).Substring(0, 7)
            Else
                strDisp = Space(7 - Len(Str(intCnt + 1))) & Str(intCnt + 1)
            End If
            strDisp = strDisp & " "
            strDisp = strDisp & G_BuffActionList(intCnt).ActionName
            LstAction.Items.Add(strDisp)
        Next

    End Function

    ''' <summary>
    ''' Does the same as CmdUpdate_Click, so a double-click opens the selected action for editing.
    ''' </summary>
    Private Sub LstAction_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstAction.DoubleClick

        Dim strBuff As String
        Dim intEnd As Integer

        G_SelectActionNo = LstAction.SelectedIndex

        If G_SelectActionNo = -1 Then
            intEnd = MsgBox("更新するリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        strBuff = Dir(G_FilActionList)

        If strBuff = "" Then Exit Sub

        Me.Visible = False
        G_FilActionData = G_Dir & "\DAT\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain & "\Tc_" & Trim(Str(G_SelectActionNo)) & "_Action.dat"
        intEnd = DlgActSettings.ShowDialog()
        Me.Visible = True

        If intEnd = DialogResult.OK Then
            LstAction.Items.Clear()
            CmDispActionList()
        End If

        LstAction.SelectedIndex = G_SelectActionNo

    End Sub

End Class
