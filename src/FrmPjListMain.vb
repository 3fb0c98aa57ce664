' The project list window sets the data folder to the current folder, makes its project subfolder
' and checks the licence on load, then lists every project read from the project info file.
' Create, update and delete set G_SelectProjectNo before they open DlgPjRegist or delete, and each
' refills the list afterwards through CmDispProjectList, which rebuilds G_BuffProjectInfo. Select
' hides this window and opens FrmActList for the chosen project.
Option Explicit On

Public Class FrmPjListMain

    Private Sub FrmPjListMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' MkDir raises an error when the folder already exists, and the load goes on past it.
        On Error Resume Next

        G_Dir = CurDir()
        MkDir(G_Dir & CDataCyrlDir)
        G_FilProjectInfo = G_Dir & CFilProjectInfo

        'ライセンスの確認
        If GetLicenceInputConfig(G_Dir & CFilLisence) = 0 Then G_Licence = 9

        Call CmDispProjectList()

        If LstProject.Items.Count <> 0 Then
            LstProject.SelectedIndex = 0
        End If

    End Sub

    Private Sub CmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCreate.Click

        G_SelectProjectNo = -1

        If DlgPjRegist.ShowDialog() = DialogResult.OK Then
            Call CmDispProjectList()
        End If

        ' The last line is selected whether or not the dialog was confirmed, so a newly added
        ' project ends up selected; on an empty list this is -1, which clears the selection.
        LstProject.SelectedIndex = LstProject.Items.Count - 1

    End Sub

    ''' <summary>
    ''' A double-click on a list line opens the same update dialog as the button.
    ''' </summary>
    Private Sub CmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdUpdate.Click, LstProject.DoubleClick

        Dim intEnd As Integer

        G_SelectProjectNo = LstProject.SelectedIndex

        If G_SelectProjectNo = -1 Then
            intEnd = MsgBox("更新するリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        If DlgPjRegist.ShowDialog() = DialogResult.OK Then
            Call CmDispProjectList()
        End If

        ' Refilling the list clears its selection, so the same index is selected again.
        LstProject.SelectedIndex = G_SelectProjectNo

    End Sub

    Private Sub CmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDelete.Click

        ' A failing Kill, RmDir or Rename does not stop the delete, and the later steps still run.
        On Error Resume Next

        Dim strFilNameBuff As String
        Dim Cnt As Integer
        Dim intOldListCnt As Integer
        Dim intRet As Integer

        G_SelectProjectNo = LstProject.SelectedIndex
        ' The count is taken before deleting, because the renaming loop below runs over the old
        ' number of projects.
        intOldListCnt = LstProject.Items.Count

        If G_SelectProjectNo = -1 Then
            intRet = MsgBox("削除するリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        intRet = MsgBox("指定したプロジェクトを削除します。宜しいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "PROP")
        If intRet <> MsgBoxResult.Yes Then Exit Sub

        'データが１件しか無い時はTcProjectInfo.datごと削除
        If intOldListCnt = 1 Then
            ' The folder path below is still read from G_BuffProjectInfo, so the buffer must not
            ' be refilled before that step.
            Kill(G_FilProjectInfo)
        Else
            If DelProjectInfo(G_FilProjectInfo, G_BuffProjectInfo, G_SelectProjectNo) = -1 Then Exit Sub
        End If

        'プロジェクトのフォルダ(DAT\n)を削除
        strFilNameBuff = G_Dir & CDataCyrlDir & "\" & G_BuffProjectInfo(G_SelectProjectNo).PIChain
        ' The folder's files are removed first, because RmDir only removes an empty folder.
        Kill(strFilNameBuff & "\*.*")
        RmDir(strFilNameBuff)

        ' The later projects were renumbered one down, so their folders move down with them and
        ' each project still opens its own action groups.
        For Cnt = G_SelectProjectNo + 1 To intOldListCnt - 1
            strFilNameBuff = G_Dir & CDataCyrlDir & "\" & G_BuffProjectInfo(Cnt).PIChain
            ' Deleting index 1 of four projects renames the folders of indexes 2 and 3 to 1 and 2.
            Rename(strFilNameBuff, G_Dir & CDataCyrlDir & "\" & Trim(Str(Cnt - 1)))
        Next

        Call CmDispProjectList()

        ' After a delete the first project is selected, when any project is left.
        If LstProject.Items.Count > 0 Then
            LstProject.SelectedIndex = 0
        End If

    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click

        Dim intBuff As Integer

        G_SelectProjectNo = LstProject.SelectedIndex

        If G_SelectProjectNo = -1 Then
            intBuff = MsgBox("対象のリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        ' FrmActList shows this window again when it closes.
        Me.Hide()

        FrmActList.Show()

    End Sub

    Private Sub CmdLicence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdLicence.Click

        FrmLicence.ShowDialog()

    End Sub

    Private Sub CmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEnd.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Reads TcProjectInfo.dat into G_BuffProjectInfo and lists one line a project; a missing file
    ''' leaves the list empty and returns 0, a failing read returns -1.
    ''' </summary>
    Private Function CmDispProjectList() As Integer

        On Error Resume Next

        Dim intCnt As Integer
        Dim strDisp As String

        CmDispProjectList = 0

        ' The buffer is cleared so that the save routines never see a deleted project.
        ReDim G_BuffProjectInfo(0)
        LstProject.Items.Clear()

        ' A missing file leaves G_BuffProjectInfo as one empty entry and the list with no lines.
        If Dir(G_FilProjectInfo) = "" Then Exit Function

        intCnt = GetProjectInfo(G_FilProjectInfo, G_BuffProjectInfo)
        If intCnt = -1 Then
            CmDispProjectList = -1
            Exit Function
        End If

        For intCnt = 0 To G_BuffProjectInfo.Length - 1
            ' Right-aligned to seven characters, as FrmActList lays out its lines.
            If Len(Str(intCnt + 1)) >= 7 Then
                strDisp = Str(intCnt + 1).Substring(0, 7)
            Else
                ' Str puts a leading space before a positive number, so 5 becomes " 5" with length
                ' 2, gets five more spaces and shows as "      5" followed by a space and the
                ' name.
                strDisp = Space(7 - Len(Str(intCnt + 1))) & Str(intCnt + 1)
            End If
            strDisp = strDisp & " "
            strDisp = strDisp & G_BuffProjectInfo(intCnt).ProjectName
            LstProject.Items.Add(strDisp)
        Next

    End Function

End Class
