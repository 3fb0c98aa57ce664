' Edits one action group, made of a name, a note and an ordered list of action rows; each row is
' held in the list box as a six-field comma string of X, Y, kind label, sleep time, text and
' software path. On load the list is filled from the shared action data file through
' CmDispActionListBox, but only when a group is selected. CmdInputData validates the input fields
' and joins them into a row. Rows can be popped back into the fields, edited by double-click,
' deleted, moved, or appended from another file. CmdRegist turns kind labels into kind codes and
' saves the group header and then the rows, while MeFlgInput records whether anything changed so
' that Regist and Cancel can decide whether to write or to ask.
Option Explicit On

Public Class DlgActSettings
    ''' <summary>
    ''' Stays 0 from load until the first change, then 1. Point input, adding, popping, editing,
    ''' deleting and moving rows all set it; CmdRegist and CmdCancel2 read it.
    ''' </summary>
    Dim MeFlgInput As Integer
    ''' <summary>
    ''' Row index taken from the double-clicked row; CmdInputData writes the rebuilt row back here
    ''' while its caption is the update label.
    ''' </summary>
    Dim MeUpdateIndex As Integer
    '********************************************
    'Name     :Load
    'Function :フォームロード処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub DlgActSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MeFlgInput = 0

        ' The order of these labels must match the CS_ kind constants, because other handlers
        ' compare SelectedIndex with those constants and assign them to it directly.
        CmbActKind.Items.Clear()
        CmbActKind.Items.Add("左クリック")
        CmbActKind.Items.Add("右クリック")
        CmbActKind.Items.Add("左Ｗクリック")
        CmbActKind.Items.Add("左クリック（押す）")
        CmbActKind.Items.Add("左クリック（放す）")
        CmbActKind.Items.Add("クリップボード")
        CmbActKind.Items.Add("外部ソフトウェア起動")
        CmbActKind.Items.Add("画面キャプチャ")
        CmbActKind.SelectedIndex = 0

        LstAction.Items.Clear()
        TxtActionGroupName.Text = ""
        RTxtNote.Text = ""
        TxtLocate.Text = ""
        TxtSleepTime.Text = ""
        TxtInputText.Text = ""
        TxtSoftwareText.Text = ""

        ' Resets the shared action buffer so that rows from an earlier opening of the dialog are
        ' not reused.
        ReDim G_BuffAction(0)
        ' When G_SelectActionNo is -1 the group fields and the list stay empty; otherwise the
        ' header comes from G_BuffActionList and the rows from G_FilActionData.
        If G_SelectActionNo <> -1 Then
            TxtActionGroupName.Text = G_BuffActionList(G_SelectActionNo).ActionName
            RTxtNote.Text = G_BuffActionList(G_SelectActionNo).Note
            CmDispActionListBox(G_FilActionData)
            If LstAction.Items.Count > 0 Then
                LstAction.SelectedIndex = 0
            End If
        End If
        ' Focus goes to the group name, since it is kept whether or not any rows exist.
        TxtActionGroupName.Select()
    End Sub
    '********************************************
    'Name     :VisibleDisp
    'Function :フォーム表示処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdVisibleDisp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdVisibleDisp.Click
        ' The dialog is hidden while FrmPointInput runs modally, so it does not cover the screen.
        ' Its TxtLocate text is then copied in as-is.
        Me.Visible = False
        FrmPointInput.ShowDialog()
        TxtLocate.Text = FrmPointInput.TxtLocate.Text
        TxtLocate.Select()
        Me.Visible = True
        MeFlgInput = 1
    End Sub

    Private Sub TxtLocate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtLocate.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' Pressing F1 in the coordinate box fills it with the current cursor position in the
            ' same "X,Y" form that CmdInputData parses.
            GetCursorPos(MoP)
            TxtLocate.Text = MoP.X & "," & MoP.Y
        End If
    End Sub


    '*********************************************
    'Name     : InputTextファイル取得処理
    'Function : パスを取得
    'Return   :
    'Argment  :
    'Note     :
    '*********************************************
    Private Sub CmdInputText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdInputText.Click

    End Sub


    '*********************************************
    'Name     : 外部ソフトファイル取得処理
    'Function : パスを取得
    'Return   :
    'Argment  :
    'Note     :
    '*********************************************
    Private Sub CmdSoftware_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSoftware.Click
        ' Any file can be picked; the path becomes the sixth field of a software row.
        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.Filter = "ALL files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        ' On cancel the path field is left as it was.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TxtSoftwareText.Text = OpenFileDialog1.FileName
        End If
    End Sub


    '********************************************
    'Name     :InputData
    'Function : 入力データ取得処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdInputData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdInputData.Click
        Dim WVal As String = ""

        ' The slots stand for coordinates, sleep time, text and software path; 1 means the field
        ' is required and validated, and 0 means an empty placeholder is written.
        Dim CheckFlg() As Integer = New Integer() {0, 0, 0, 0}

        ' The required fields per kind follow the enabling in CmbActKind_SelectedIndexChanged,
        ' with two exceptions: software and screen capture rows write no sleep time.
        Select Case CmbActKind.SelectedIndex
            Case CS_LeftClick
                CheckFlg(0) = 1
                CheckFlg(1) = 1
                CheckFlg(2) = 0
                CheckFlg(3) = 0
            Case CS_RightClick
                CheckFlg(0) = 1
                CheckFlg(1) = 1
                CheckFlg(2) = 0
                CheckFlg(3) = 0
            Case CS_LeftWClick
                CheckFlg(0) = 1
                CheckFlg(1) = 1
                CheckFlg(2) = 0
                CheckFlg(3) = 0
            Case CS_LeftClickOn
                CheckFlg(0) = 1
                CheckFlg(1) = 1
                CheckFlg(2) = 0
                CheckFlg(3) = 0
            Case CS_LeftClickOff
                CheckFlg(0) = 1
                CheckFlg(1) = 1
                CheckFlg(2) = 0
                CheckFlg(3) = 0
            Case CS_LeftTextInput
                CheckFlg(0) = 0
                CheckFlg(1) = 1
                CheckFlg(2) = 1
                CheckFlg(3) = 0
            Case CS_LeftSoft
                CheckFlg(0) = 0
                CheckFlg(1) = 0
                CheckFlg(2) = 0
                CheckFlg(3) = 1
            Case CS_LeftScreenCapture
                CheckFlg(0) = 0
                CheckFlg(1) = 0
                CheckFlg(2) = 0
                CheckFlg(3) = 0
        End Select

        ' Each check that fails shows a message, focuses the field in question and leaves without
        ' adding a row.
        If CheckFlg(0) = 1 Then
            If Trim(TxtLocate.Text) = "" Then
                MsgBox("必須項目に、入力がありません。", MsgBoxStyle.Information, "PROP")
                TxtLocate.Select()
                Exit Sub
            Else
                If InStr(TxtLocate.Text, ",") > 0 Then
                    ' Only the first two comma fields are kept, so "10,20,30" becomes "10,20,".
                    WVal = GetCommaSelectData(TxtLocate.Text, 0) & ","
                    WVal = WVal & GetCommaSelectData(TxtLocate.Text, 1) & ","
                Else
                    MsgBox("入力した座標に、カンマが入っていません。", MsgBoxStyle.Information, "PROP")
                    TxtLocate.Select()
                    Exit Sub
                End If
            End If
        Else
            ' Two empty fields keep the kind label at field index 2 for rows that have no
            ' coordinates.
            WVal = WVal & "," & ","
        End If

        ' The list stores the visible label, not the kind code; CmdRegist turns it back into a
        ' code.
        WVal = WVal & CmbActKind.Text & ","

        If CheckFlg(1) = 1 Then
            If Trim(TxtSleepTime.Text) = "" Then
                MsgBox("必須項目に、入力がありません。", MsgBoxStyle.Information, "PROP")
                TxtSleepTime.Select()
                Exit Sub
            Else
                ' A comma here would shift every later field of the row, so it is refused before
                ' the numeric check.
                If InStr(TxtSleepTime.Text, ",") > 0 Then
                    MsgBox("入力した値に誤りがあります。", MsgBoxStyle.Information, "PROP")
                    TxtSleepTime.Select()
                    Exit Sub
                Else
                    ' IsNumeric accepts forms such as decimals or leading spaces, and the text is
                    ' stored exactly as typed.
                    If IsNumeric(TxtSleepTime.Text) = False Then
                        MsgBox("入力した値に誤りがあります。", MsgBoxStyle.Information, "PROP")
                        TxtSleepTime.Select()
                        Exit Sub
                    Else
                        WVal = WVal & TxtSleepTime.Text & ","
                    End If
                End If
            End If
        Else
            WVal = WVal & ","
        End If

        ' Only clipboard rows require this field; any other kind writes an empty field here.
        If CheckFlg(2) = 1 Then
            If Trim(TxtInputText.Text) = "" Then
                MsgBox("必須項目に、入力がありません。", MsgBoxStyle.Information, "PROP")
                TxtInputText.Select()
                Exit Sub
            Else
                If InStr(TxtInputText.Text, ",") > 0 Then
                    MsgBox("入力した値に誤りがあります。", MsgBoxStyle.Information, "PROP")
                    TxtInputText.Select()
                    Exit Sub
                Else
                    WVal = WVal & TxtInputText.Text & ","
                End If
            End If
        Else
            WVal = WVal & ","
        End If

        ' For example, a left click at "100,200" with sleep 500 gives "100,200,左クリック,500,,", and a
        ' software row gives ",,外部ソフトウェア起動,,,C:\a.exe".
        If CheckFlg(3) = 1 Then
            If Trim(TxtSoftwareText.Text) = "" Then
                MsgBox("必須項目に、入力がありません。", MsgBoxStyle.Information, "PROP")
                TxtSoftwareText.Select()
                Exit Sub
            Else
                If InStr(TxtSoftwareText.Text, ",") > 0 Then
                    MsgBox("入力した値に誤りがあります。", MsgBoxStyle.Information, "PROP")
                    TxtSoftwareText.Select()
                    Exit Sub
                Else
                    ' The software path is the last field, so no comma follows it; when the path
                    ' is not required, the line ends with the comma left by the text field.
                    WVal = WVal & TxtSoftwareText.Text
                End If
            End If
        End If

        ' The button caption serves as the mode: the input caption adds a row, and the caption set
        ' by a double-click replaces row MeUpdateIndex.
        If CmdInputData.Text = "入力" Then
            ' With RadMode checked, or with no row selected, the row is appended; otherwise it is
            ' inserted above the selected row.
            If RadMode.Checked Then
                LstAction.Items.Add(WVal)
            ElseIf LstAction.SelectedIndex < 0 Then
                LstAction.Items.Add(WVal)
            Else
                LstAction.Items.Insert(LstAction.SelectedIndex, WVal)
            End If
        Else
            ' Leaves update mode: the caption goes back and the buttons disabled on double-click
            ' are enabled again.
            LstAction.Items(MeUpdateIndex) = WVal
            CmdInputData.Text = "入力"
            CmdBackData.Enabled = True
            CmdListUp.Enabled = True
            CmdListDown.Enabled = True
            CmdListDelete.Enabled = True
            CmdRegist.Enabled = True

        End If
        ' The fields are cleared for the next row. With ChkWaitMode checked the sleep time is
        ' kept, so it repeats for each added row.
        TxtLocate.Text = ""
        CmbActKind.SelectedIndex = 0
        If ChkWaitMode.Checked = False Then
            TxtSleepTime.Text = ""
        End If
        TxtInputText.Text = ""
        TxtSoftwareText.Text = ""
        TxtLocate.Select()
        MeFlgInput = 1
    End Sub


    '********************************************
    'Name     :BackData
    'Function : データ戻し処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdBackData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdBackData.Click
        If LstAction.Items.Count = 0 Then
            Exit Sub
        End If

        Dim WLine As String
        Dim pActKind As String
        ' Takes the last row, whatever row is selected, and loads it into the fields so it can be
        ' re-entered; this undoes the most recent add.
        WLine = CStr(LstAction.Items(LstAction.Items.Count - 1))

        ' Rebuilds the "X,Y" text from fields 0 and 1; a row without coordinates gives ",".
        TxtLocate.Text = GetCommaSelectData(WLine, 0) & "," & GetCommaSelectData(WLine, 1)
        pActKind = GetCommaSelectData(WLine, 2)
        ' Maps the stored label back to a combo index. A label that matches none leaves the
        ' current selection unchanged.
        If pActKind = "左クリック" Then
            CmbActKind.SelectedIndex = CS_LeftClick
        ElseIf pActKind = "右クリック" Then
            CmbActKind.SelectedIndex = CS_RightClick
        ElseIf pActKind = "左Ｗクリック" Then
            CmbActKind.SelectedIndex = CS_LeftWClick
        ElseIf pActKind = "左クリック（押す）" Then
            CmbActKind.SelectedIndex = CS_LeftClickOn
        ElseIf pActKind = "左クリック（放す）" Then
            CmbActKind.SelectedIndex = CS_LeftClickOff
        ElseIf pActKind = "クリップボード" Then
            CmbActKind.SelectedIndex = CS_LeftTextInput
        ElseIf pActKind = "外部ソフトウェア起動" Then
            CmbActKind.SelectedIndex = CS_LeftSoft
        ElseIf pActKind = "画面キャプチャ" Then
            CmbActKind.SelectedIndex = CS_LeftScreenCapture
        End If
        TxtSleepTime.Text = GetCommaSelectData(WLine, 3)
        TxtInputText.Text = GetCommaSelectData(WLine, 4)
        TxtSoftwareText.Text = GetCommaSelectData(WLine, 5)
        ' The row is removed only after its fields have been copied out.
        LstAction.Items.RemoveAt(LstAction.Items.Count - 1)
        MeFlgInput = 1
    End Sub


    '********************************************
    'Name     :Regist
    'Function : 保存処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdRegist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdRegist.Click
        ' 0 means no line was edited since load; with the name and note as loaded, nothing is saved.
        If MeFlgInput = 0 And Not TxtActionGroupName.Modified And Not RTxtNote.Modified Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Exit Sub
        End If


        Dim R As Integer
        Dim ActionList As CStrActionList
        ' The group header is saved first; G_SelectActionNo tells SaveActionListInfo which entry
        ' of G_BuffActionList the header belongs to.
        ActionList.ActionName = TxtActionGroupName.Text
        ActionList.Note = RTxtNote.Text
        ActionList.AcChain = ""
        ActionList.UpdateDate = ""
        SaveActionListInfo(G_FilActionList, G_BuffActionList, G_SelectActionNo, ActionList)

        Dim StrAction() As CStrAction
        ' The array starts with one element, and each pass grows it by one while keeping the
        ' earlier rows.
        ReDim StrAction(0)
        Dim WLine As String
        For R = 0 To LstAction.Items.Count - 1
            WLine = CStr(LstAction.Items(R))
            ReDim Preserve StrAction(R)
            StrAction(R).XPoint = GetCommaSelectData(WLine, 0)
            StrAction(R).YPoint = GetCommaSelectData(WLine, 1)

            Dim pActKind As String
            pActKind = GetCommaSelectData(WLine, 2)
            ' The inverse of the label mapping in CmDispActionListBox: each label becomes its CS_
            ' constant stored as a string.
            If pActKind = "左クリック" Then
                StrAction(R).ActionKind = CStr(CS_LeftClick)
            ElseIf pActKind = "右クリック" Then
                StrAction(R).ActionKind = CStr(CS_RightClick)
            ElseIf pActKind = "左Ｗクリック" Then
                StrAction(R).ActionKind = CStr(CS_LeftWClick)
            ElseIf pActKind = "左クリック（押す）" Then
                StrAction(R).ActionKind = CStr(CS_LeftClickOn)
            ElseIf pActKind = "左クリック（放す）" Then
                StrAction(R).ActionKind = CStr(CS_LeftClickOff)
            ElseIf pActKind = "クリップボード" Then
                StrAction(R).ActionKind = CStr(CS_LeftTextInput)
            ElseIf pActKind = "外部ソフトウェア起動" Then
                StrAction(R).ActionKind = CStr(CS_LeftSoft)
            ElseIf pActKind = "画面キャプチャ" Then
                StrAction(R).ActionKind = CStr(CS_LeftScreenCapture)
            End If

            StrAction(R).SleepTime = GetCommaSelectData(WLine, 3)
            StrAction(R).TextPass = GetCommaSelectData(WLine, 4)
            StrAction(R).SoftPass = GetCommaSelectData(WLine, 5)
            ' Every row gets the save day as an eight-digit year, month and day string.
            StrAction(R).UpdateDate = Format(Now, "yyyyMMdd")
        Next


        ' The whole list is passed to SaveActionDataInfo together with G_FilActionData; its
        ' returned flag is not checked before the dialog closes.
        Dim Flg As Integer = SaveActionDataInfo(G_FilActionData, StrAction)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    '********************************************
    'Name     :BackHome
    'Function : 戻り処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdCancel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancel2.Click
        ' The question is asked only when MeFlgInput shows a change; otherwise the dialog cancels
        ' at once.
        If MeFlgInput = 1 Then
            Dim RtStr As Integer = MsgBox("入力したデータが全て失われますが、宜しいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "PROP")
            If RtStr = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    '*********************************************
    'Name     : アクションテキストファイルの表示処理
    'Function : アクションデータを作成する
    'Return   : RetStr : アクションデータ情報変換
    'Argment  :pFileName:アクションテキストデータ'
    'Note     :
    '*********************************************
    Private Function CmDispActionListBox(ByVal pFileName As String) As Integer
        ' Runtime errors below are skipped and execution continues with the next statement, so a
        ' bad record is not reported here.
        On Error Resume Next

        CmDispActionListBox = 0
        Dim t As Integer, WBuff As String = ""
        Dim WTx As String

        '座標情報の取得
        WTx = Dir(pFileName)
        ' Dir returns an empty string when no file matches, and the function then returns 0
        ' without touching the list.
        If WTx = "" Then
            Exit Function
        End If

        ' GetActionData fills the shared G_BuffAction; a return of -1 aborts with -1 before any
        ' row is added.
        Dim Flg As Integer = GetActionData(pFileName, G_BuffAction)
        If Flg = -1 Then
            CmDispActionListBox = -1
            Exit Function
        End If

        ' Each record is rebuilt in the same six-field row form that CmdInputData produces, and
        ' rows are appended after any already listed.
        For t = 0 To G_BuffAction.Length - 1
            WBuff = ""
            WBuff = G_BuffAction(t).XPoint & ","
            WBuff = WBuff & G_BuffAction(t).YPoint & ","

            'アクションの変換処理
            Select Case G_BuffAction(t).ActionKind
                ' Kind codes are compared as strings. A code that matches no case leaves the label
                ' empty, but the field is still delimited.
                Case CStr(CS_LeftClick)
                    WBuff = WBuff & "左クリック"
                Case CStr(CS_RightClick)
                    WBuff = WBuff & "右クリック"
                Case CStr(CS_LeftWClick)
                    WBuff = WBuff & "左Ｗクリック"
                Case CStr(CS_LeftClickOn)
                    WBuff = WBuff & "左クリック（押す）"
                Case CStr(CS_LeftClickOff)
                    WBuff = WBuff & "左クリック（放す）"
                Case CStr(CS_LeftTextInput)
                    WBuff = WBuff & "クリップボード"
                Case CStr(CS_LeftSoft)
                    WBuff = WBuff & "外部ソフトウェア起動"
                Case CStr(CS_LeftScreenCapture)
                    WBuff = WBuff & "画面キャプチャ"
            End Select
            WBuff = WBuff & ","

            WBuff = WBuff & G_BuffAction(t).SleepTime & ","
            WBuff = WBuff & G_BuffAction(t).TextPass & ","
            WBuff = WBuff & G_BuffAction(t).SoftPass
            LstAction.Items.Add(WBuff)
        Next

    End Function
    '********************************************
    'Name     :CmbActKind_SelectedIndexChanged
    'Function : アクション種別変更処理
    'Return   :
    'Argment  :sender,e
    'Note     :
    '********************************************
    Private Sub CmbActKind_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbActKind.SelectedIndexChanged
        ' Turns on only the inputs the chosen kind uses; the handler also runs when Load and the
        ' other handlers set SelectedIndex.
        Select Case CmbActKind.SelectedIndex
            Case CS_LeftClick '左クリック
                TxtLocate.Enabled = True
                CmdVisibleDisp.Enabled = True
                TxtSleepTime.Enabled = True
                CmdInputText.Enabled = False
                TxtInputText.Enabled = False
                CmdSoftware.Enabled = False
                TxtSoftwareText.Enabled = False
            Case CS_RightClick '右クリック
                TxtLocate.Enabled = True
                CmdVisibleDisp.Enabled = True
                TxtSleepTime.Enabled = True
                CmdInputText.Enabled = False
                TxtInputText.Enabled = False
                CmdSoftware.Enabled = False
                TxtSoftwareText.Enabled = False
            Case CS_LeftWClick '左Ｗクリック
                TxtLocate.Enabled = True
                CmdVisibleDisp.Enabled = True
                TxtSleepTime.Enabled = True
                CmdInputText.Enabled = False
                TxtInputText.Enabled = False
                CmdSoftware.Enabled = False
                TxtSoftwareText.Enabled = False
            Case CS_LeftClickOn '左クリック（押す）
                TxtLocate.Enabled = True
                CmdVisibleDisp.Enabled = True
                TxtSleepTime.Enabled = True
                CmdInputText.Enabled = False
                TxtInputText.Enabled = False
                CmdSoftware.Enabled = False
                TxtSoftwareText.Enabled = False
            Case CS_LeftClickOff '左クリック（放す）
                TxtLocate.Enabled = True
                CmdVisibleDisp.Enabled = True
                TxtSleepTime.Enabled = True
                CmdInputText.Enabled = False
                TxtInputText.Enabled = False
                CmdSoftware.Enabled = False
                TxtSoftwareText.Enabled = False
            ' Clipboard rows use the sleep time and the text field, but no coordinates.
            Case CS_LeftTextInput 'クリップボード
                TxtLocate.Enabled = False
                CmdVisibleDisp.Enabled = False
                TxtSleepTime.Enabled = True
                CmdInputText.Enabled = True
                TxtInputText.Enabled = True
                CmdSoftware.Enabled = False
                TxtSoftwareText.Enabled = False
            ' Sleep time stays enabled here, yet CmdInputData writes an empty sleep field for this
            ' kind.
            Case CS_LeftSoft '外部ソフトウェア起動
                TxtLocate.Enabled = False
                CmdVisibleDisp.Enabled = False
                CmdInputText.Enabled = False
                TxtInputText.Enabled = False
                TxtSleepTime.Enabled = True
                CmdSoftware.Enabled = True
                TxtSoftwareText.Enabled = True
            ' Screen capture uses no inputs at all, so its row is ",,画面キャプチャ,,,".
            Case CS_LeftScreenCapture '画面キャプチャ
                TxtLocate.Enabled = False
                CmdVisibleDisp.Enabled = False
                CmdInputText.Enabled = False
                TxtInputText.Enabled = False
                TxtSleepTime.Enabled = False
                CmdSoftware.Enabled = False
                TxtSoftwareText.Enabled = False
        End Select
    End Sub


    '********************************************
    'Name     :LstAction_MouseDoubleClick
    'Function : リストボックスダブルクリック処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub LstAction_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LstAction.MouseDoubleClick
        ' A double-click on the list's blank area, with no row selected, does nothing.
        If LstAction.Items.Count = 0 Then
            Exit Sub
        End If
        If LstAction.SelectedIndex < 0 Then
            Exit Sub
        End If

        Dim WLine As String
        Dim pActKind As String
        WLine = CStr(LstAction.Items(LstAction.SelectedIndex))
        MeUpdateIndex = LstAction.SelectedIndex

        ' Update mode disables every button that could change row positions or save, so
        ' MeUpdateIndex still points to the same row when CmdInputData writes it back.
        CmdInputData.Text = "更新"
        CmdBackData.Enabled = False
        CmdListUp.Enabled = False
        CmdListDown.Enabled = False
        CmdListDelete.Enabled = False
        CmdRegist.Enabled = False
        ' The row is copied into the fields and left in the list; it is replaced only when
        ' CmdInputData runs.
        TxtLocate.Text = GetCommaSelectData(WLine, 0) & "," & GetCommaSelectData(WLine, 1)
        pActKind = GetCommaSelectData(WLine, 2)
        If pActKind = "左クリック" Then
            CmbActKind.SelectedIndex = CS_LeftClick
        ElseIf pActKind = "右クリック" Then
            CmbActKind.SelectedIndex = CS_RightClick
        ElseIf pActKind = "左Ｗクリック" Then
            CmbActKind.SelectedIndex = CS_LeftWClick
        ElseIf pActKind = "左クリック（押す）" Then
            CmbActKind.SelectedIndex = CS_LeftClickOn
        ElseIf pActKind = "左クリック（放す）" Then
            CmbActKind.SelectedIndex = CS_LeftClickOff
        ElseIf pActKind = "クリップボード" Then
            CmbActKind.SelectedIndex = CS_LeftTextInput
        ElseIf pActKind = "外部ソフトウェア起動" Then
            CmbActKind.SelectedIndex = CS_LeftSoft
        ElseIf pActKind = "画面キャプチャ" Then
            CmbActKind.SelectedIndex = CS_LeftScreenCapture
        End If
        TxtSleepTime.Text = GetCommaSelectData(WLine, 3)
        TxtInputText.Text = GetCommaSelectData(WLine, 4)
        TxtSoftwareText.Text = GetCommaSelectData(WLine, 5)

        MeFlgInput = 1
    End Sub

    '********************************************
    'Name     :ListDelete
    'Function : リスト削除処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdListDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdListDelete.Click
        ' Deleting asks for confirmation and removes only the selected row.
        If LstAction.Items.Count = 0 Then
            Exit Sub
        End If

        Dim WIdx As Integer
        WIdx = LstAction.SelectedIndex
        If WIdx < 0 Then
            MsgBox("削除するリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        Dim R As Integer = MsgBox("選択した行を削除します。宜しいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "PROP")
        If R = MsgBoxResult.Yes Then
            LstAction.Items.RemoveAt(WIdx)
        End If
        MeFlgInput = 1
    End Sub


    '********************************************
    'Name     :ListUp
    'Function : リスト上に移動処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdListUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdListUp.Click
        If LstAction.Items.Count = 0 Then
            Exit Sub
        End If

        Dim WIdx As Integer
        Dim WIdxLine As String
        WIdx = LstAction.SelectedIndex
        If WIdx < 0 Then
            MsgBox("対象のリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If
        ' The first row cannot move up, and the selection stays where it is.
        If WIdx = 0 Then
            Exit Sub
        End If
        ' The two rows are swapped through a temporary string, and the selection follows the moved
        ' row.
        WIdxLine = CStr(LstAction.Items(WIdx - 1))
        LstAction.Items(WIdx - 1) = LstAction.Items(WIdx)
        LstAction.Items(WIdx) = WIdxLine
        LstAction.SelectedIndex = WIdx - 1
        MeFlgInput = 1
    End Sub

    '********************************************
    'Name     :ListDown
    'Function : リスト下に移動処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdListDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdListDown.Click
        If LstAction.Items.Count = 0 Then
            Exit Sub
        End If

        Dim WIdx As Integer
        Dim WIdxLine As String
        WIdx = LstAction.SelectedIndex
        If WIdx < 0 Then
            MsgBox("対象のリストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If
        ' The last row cannot move down.
        If WIdx = LstAction.Items.Count - 1 Then
            Exit Sub
        End If
        ' This is the same swap as in CmdListUp_Click, done with the row below.
        WIdxLine = CStr(LstAction.Items(WIdx + 1))
        LstAction.Items(WIdx + 1) = LstAction.Items(WIdx)
        LstAction.Items(WIdx) = WIdxLine
        LstAction.SelectedIndex = WIdx + 1
        MeFlgInput = 1
    End Sub


    '********************************************
    'Name     :ListInsert
    'Function : リスト挿入処理
    'Return   :
    'Argment  :
    'Note     :
    '********************************************
    Private Sub CmdListInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdListInsert.Click
        ' The file dialog opens at G_FilActionData and shows only files that match the Tc_*.dat
        ' pattern.
        MsgBox("アクショングループリストの順番に、Tc_??_Action.datを表示します。", MsgBoxStyle.OkOnly, "PROP")
        OpenFileDialog2.InitialDirectory = G_FilActionData
        OpenFileDialog2.Filter = "DAT files (Tc_*.dat)|Tc_*.dat"
        OpenFileDialog2.FilterIndex = 1
        ' The chosen file's rows are appended to the end of the list.
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            ' The rows go through the same conversion as at load, and a file that is not found
            ' leaves the list unchanged.
            CmDispActionListBox(OpenFileDialog2.FileName)
        End If

    End Sub
End Class
