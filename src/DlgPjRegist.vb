''' <summary>
''' Dialog for adding or editing one project. It reports OK to the caller after a save and Cancel
''' otherwise; after a failed save it stays open.
''' </summary>
Public Class DlgPjRegist
    Dim MeFlgInput As Integer
    Private Sub DlgPjRegist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rtn As Integer
        MeFlgInput = 0
        '問題データの初期設定
        TxtProjectNo.Text = ""
        TxtProjectName.Text = ""
        TxtPMName.Text = ""
        TxtSEName.Text = ""
        TxtChargeName.Text = ""
        RTxtNote.Text = ""
        ' A selected index above -1 means an existing project is being edited, so its stored
        ' values are loaded; otherwise the cleared fields stay blank for a new entry.
        If G_SelectProjectNo > -1 Then
            '更新の場合は画面に表示する
            rtn = CmDispProject(G_SelectProjectNo)
        End If
        TxtProjectNo.Select()
    End Sub

    Private Sub CmdRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRegist.Click
        Dim rtn As Integer
        Dim paramProjectInfo As CStrProjectInfo

        ' The project name is checked before the project number, so if both are blank only the
        ' name message appears and focus lands on the name box.
        If Trim(TxtProjectName.Text) = "" Then
            MsgBox("プロジェクト名が入力されていません。", MsgBoxStyle.Information, "PROP")
            TxtProjectName.Select()
            Exit Sub
        End If
        If Trim(TxtProjectNo.Text) = "" Then
            MsgBox("整理記号が入力されていません。", MsgBoxStyle.Information, "PROP")
            TxtProjectNo.Select()
            Exit Sub
        End If

        ' パラメータの作成
        paramProjectInfo.PIChain = ""
        ' Only the typed fields come from the form; PIChain and UpdateDate are passed as empty
        ' strings.
        paramProjectInfo.ProjectName = TxtProjectName.Text
        paramProjectInfo.ProjectNo = TxtProjectNo.Text
        paramProjectInfo.PMName = TxtPMName.Text
        paramProjectInfo.SEName = TxtSEName.Text
        paramProjectInfo.ChargeName = TxtChargeName.Text
        paramProjectInfo.Note = RTxtNote.Text
        paramProjectInfo.UpdateDate = ""

        'プロジェクト情報の更新
        rtn = SaveProjectInfo(G_FilProjectInfo, G_BuffProjectInfo, G_SelectProjectNo, paramProjectInfo)
        ' A result of -1 leaves DialogResult unset and the form open, so the user can correct the
        ' input and retry.
        If rtn = -1 Then Exit Sub

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies record pRecordNo of G_BuffProjectInfo into the text boxes and returns 0. Because of
    ''' On Error Resume Next, a failing assignment is skipped, the remaining fields still load, and
    ''' 0 is still returned.
    ''' </summary>
    Private Function CmDispProject(ByVal pRecordNo As Integer) As Integer
        On Error Resume Next

        CmDispProject = 0
        'プロジェクト名の表示
        TxtProjectName.Text = G_BuffProjectInfo(pRecordNo).ProjectName
        'プロジェクトNoの表示
        TxtProjectNo.Text = G_BuffProjectInfo(pRecordNo).ProjectNo
        'PMNameの表示
        TxtPMName.Text = G_BuffProjectInfo(pRecordNo).PMName
        'SENameの表示
        TxtSEName.Text = G_BuffProjectInfo(pRecordNo).SEName
        'ChargeNameの表示
        TxtChargeName.Text = G_BuffProjectInfo(pRecordNo).ChargeName
        'Noteの表示
        RTxtNote.Text = G_BuffProjectInfo(pRecordNo).Note

    End Function

End Class
