''' <summary>
''' Builds an ordered run list of actions from the full action list, saves it to the run-selection
''' file, and starts a repeated run. On load, the action list file and the saved run-selection file
''' are read into shared global buffers, and each is shown as lines made of a right-aligned number
''' column, a space and the action name. The add, add-all, insert, remove and clear handlers edit
''' only the right-hand ListBox and show the NotRegist mark. Register turns that ListBox back into
''' the buffer and rewrites the file. Run also checks the loop count, stores it in GTMaxActionList,
''' hides this form and shows FrmAdvance.
''' </summary>
Public Class FrmActAdvance

    Private Sub FrmActAdvance_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' When the shared flag g_FlgEnd is 1, it is reset to 0 before the modal message box, so
        ' the repaint that follows closing the box does not show the completion message again.
        If g_FlgEnd = 1 Then
            g_FlgEnd = 0
            Call CenterToScreen()
            MsgBox("作業を完了しました。", , "PROP")
        End If

    End Sub

    Private Sub FrmActAdvance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Empties the shared action buffer so a missing action list file leaves nothing from an
        ' earlier load in it.
        ReDim G_BuffActionList(0)

        LstAction.Items.Clear()
        LstADVList.Items.Clear()

        '実行回数欄の初期化
        TxtLoopCnt.Text = "1"
        '------------------------------ 
        '関数名 CmDispActionList 
        '内  容 アクションリストをListBoxに表示  
        '  引数 無し  
        '返り値 0:ファイル無し     
        '     -1:異常終了() 
        '------------------------------ 
        Call CmDispActionList()

        '実行選択リストの読込み
        '------------------------------ 
        '関数名 CmDispActionADVList 
        '内  容 アクションリスト実行選択リストの読込みListBoxに表示  
        '  引数 無し  
        '返り値 0:ファイル無し     
        '     -1:異常終了() 
        '------------------------------ 
        Call CmDispActionADVList()
        ' Selecting the first entry of each list gives the add and insert handlers a SelectedItem
        ' to copy without a click first.
        If LstAction.Items.Count <> 0 Then LstAction.SelectedIndex = 0
        If LstADVList.Items.Count <> 0 Then LstADVList.SelectedIndex = 0

        ' Enables the run button only when G_Licence is 9; otherwise its enabled state is left as
        ' set on the form.
        If G_Licence = 9 Then CmdADV.Enabled = True

    End Sub

    Private Sub FrmActAdvance_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs for Cancel and for the window's own close, bringing FrmActList back; the run path
        ' hides this form instead, so FrmActList is not shown then.
        My.Forms.FrmActList.Visible = True
    End Sub

    Private Sub ComIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComIn.Click
        '実行リストに追加
        If LstAction.Items.Count = 0 Then Exit Sub
        ' NotRegist marks unsaved edits; each edit handler sets it, and Register and Run clear it,
        ' showing it again if saving fails.
        NotRegist.Visible = True
        LstADVList.Items.Add(LstAction.SelectedItem)
    End Sub
    Private Sub ComAllIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComAllIn.Click
        '実行リストに全追加
        If LstAction.Items.Count = 0 Then Exit Sub
        NotRegist.Visible = True

        Dim Max As Integer
        Dim CntAction As Integer

        Max = LstAction.Items.Count
        For CntAction = 0 To Max - 1
            ' Entries are appended after the existing ones as the same display strings, so an
            ' action may appear in the run list more than once.
            LstADVList.Items.Add(LstAction.Items.Item(CntAction))
        Next
    End Sub
    Private Sub ComOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComOut.Click
        '実行リストから削除
        If LstADVList.Items.Count = 0 Then Exit Sub
        NotRegist.Visible = True

        Dim CntAction As Integer
        Dim strSaveList(0) As String

        Dim CntIndex As Integer
        Dim Max As Integer

        ' With no selected entry there is nothing to remove, so the list is left unchanged.
        CntIndex = LstADVList.SelectedIndex
        Max = LstADVList.Items.Count
        If CntIndex = -1 Then
            Exit Sub
        End If

        ' The list is rebuilt by copying every string, clearing, and re-adding all but the
        ' selected index; for A, B, C with index 1 selected the result is A, C, and no entry is
        ' left selected.
        For CntAction = 0 To Max - 1
            ReDim Preserve strSaveList(CntAction)
            strSaveList(CntAction) = LstADVList.Items.Item(CntAction)
        Next CntAction

        LstADVList.Items.Clear()
        For CntAction = 0 To Max - 1
            If Not CntIndex = CntAction Then
                LstADVList.Items.Add(strSaveList(CntAction))
            End If
        Next
    End Sub
    Private Sub ComAllOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComAllOut.Click
        '実行リストから全削除
        If LstADVList.Items.Count = 0 Then Exit Sub
        NotRegist.Visible = True

        LstADVList.Items.Clear()
    End Sub
    Private Sub CmdRegist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRegist.Click

        ' Errors from here on are skipped, so Kill on an absent file does not stop the completion
        ' message. A failed save has shown its own message and keeps the not-registered mark.
        On Error Resume Next

        Dim CntAction As Integer
        Dim strBuff As String
        Dim ret As Integer

        '未登録の表示をOFF
        NotRegist.Visible = False

        ' Resetting to one element and then growing with ReDim Preserve, one element per entry,
        ' keeps a shorter list from leaving stale entries from an earlier load.
        ReDim G_BuffActionADVList(0)

        '<ファイルを更新無し>
        If LstADVList.Items.Count = 0 Then
            '実行選択リストファイルを削除
            Kill(G_FilActionADVList)
            ' An empty run list counts as registered: the file is deleted rather than written
            ' empty.
            MsgBox("実行選択リストを登録しました。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If

        '実行選択リストをバッファに設定
        For CntAction = 0 To LstADVList.Items.Count - 1
            ' Each string has the form built by the display routines: number column, space, name.
            ' Field 0 becomes AcChain and field 1 becomes ActionName, so AcChain carries the
            ' action list number the entry was copied from.
            strBuff = LstADVList.Items.Item(CntAction)
            ReDim Preserve G_BuffActionADVList(CntAction)
            G_BuffActionADVList(CntAction).AcChain = GetSpaceSelectData(strBuff, 0)
            G_BuffActionADVList(CntAction).ActionName = GetSpaceSelectData(strBuff, 1)
        Next

        'アクションリスト実行選択ファイル出力
        '------------------------------ 
        '関数名 SaveActionADVListInfo 
        '内  容 アクションリスト実行選択ファイルの書込み  
        '  引数 strFileName ：アクションリスト実行選択ファイル  
        '     G_BuffActionList ：アクションリスト実行選択 
        '返り値 0:正常     
        '     -1:異常終了() 
        '------------------------------ 
        ret = SaveActionADVListInfo(G_FilActionADVList, G_BuffActionADVList)
        ' SaveActionADVListInfo returns -1 on failure, and the mark is shown again so the edits
        ' still read as unsaved.
        If ret = -1 Then
            NotRegist.Visible = True
            Exit Sub
        End If

        MsgBox("実行選択リストを登録しました。", MsgBoxStyle.Information, "PROP")

    End Sub
    Private Sub CmdADV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdADV.Click

        ' Errors from here on are skipped, so Kill on an absent file falls through to the next
        ' line. A failed save has shown its own message, and the run does not start.
        On Error Resume Next

        Dim CntAction As Integer
        Dim strBuff As String
        Dim ret As Integer

        '未登録の表示をOFF
        NotRegist.Visible = False

        ReDim G_BuffActionADVList(0)

        '実行回数なし
        If Len(Trim(TxtLoopCnt.Text)) = 0 Then
            ' Three checks guard the loop count: it must not be blank, must be numeric, and must
            ' be -1 or a positive integer.
            MsgBox("実行回数が入力されていません。", MsgBoxStyle.Exclamation, "PROP")
            Exit Sub
        End If
        '数字以外
        If IsNumeric(TxtLoopCnt.Text) = False Then
            MsgBox("実行回数が入力されていません。", MsgBoxStyle.Exclamation, "PROP")
            Exit Sub
        End If
        '0以下-1以外
        If (CInt(TxtLoopCnt.Text) < -1) Or (CInt(TxtLoopCnt.Text) = 0) Then
            MsgBox("実行回数が入力されていません。", MsgBoxStyle.Exclamation, "PROP")
            Exit Sub
        End If

        '<ファイルを更新無し>
        If LstADVList.Items.Count = 0 Then
            '実行選択リストファイルを削除
            Kill(G_FilActionADVList)
            ' Unlike Register, an empty list is an error here: the file is still deleted but the
            ' run does not start.
            MsgBox("実行選択リストが登録されていません。", MsgBoxStyle.Exclamation, "PROP")
            Exit Sub
        End If

        '実行選択リストをバッファに設定
        For CntAction = 0 To LstADVList.Items.Count - 1
            strBuff = LstADVList.Items.Item(CntAction)
            ReDim Preserve G_BuffActionADVList(CntAction)
            G_BuffActionADVList(CntAction).AcChain = GetSpaceSelectData(strBuff, 0)
            G_BuffActionADVList(CntAction).ActionName = GetSpaceSelectData(strBuff, 1)
        Next

        'アクションリスト実行選択ファイル出力
        '------------------------------ 
        '関数名 SaveActionADVListInfo 
        '内  容 アクションリスト実行選択ファイルの書込み  
        '  引数 strFileName ：アクションリスト実行選択ファイル  
        '     G_BuffActionList ：アクションリスト実行選択 
        '返り値 0:正常     
        '     -1:異常終了() 
        '------------------------------ 
        ret = SaveActionADVListInfo(G_FilActionADVList, G_BuffActionADVList)
        If ret = -1 Then
            NotRegist.Visible = True
            Exit Sub
        End If

        '実行回数セット
        GTMaxActionList = CInt(TxtLoopCnt.Text)


        ' GTMaxActionList is set before FrmAdvance is shown. Hiding rather than closing keeps
        ' FormClosed from firing.
        Call Me.Hide()
        My.Forms.FrmAdvance.Show()
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Call Me.Close()
    End Sub
    'アクションリスト表示
    Private Function CmDispActionList() As Integer

        ' Errors are skipped, so a failed step leaves the list partly filled instead of stopping
        ' the load.
        On Error Resume Next

        Dim CntActions As Integer
        Dim bufActions As String
        Dim strAct As String
        Dim ret As Integer

        CmDispActionList = 0

        ' Dir returns an empty string when the file does not exist, giving a result of 0 and an
        ' empty list.
        bufActions = Dir(G_FilActionList)
        If bufActions = "" Then Exit Function

        'アクションリストをバッファに設定
        ret = GetActionList(G_FilActionList, G_BuffActionList)
        ' A read failure returns -1 with nothing shown; the load handler ignores the result.
        If ret = -1 Then
            CmDispActionList = -1
            Exit Function
        End If

        'アクションリストの表示
        For CntActions = 0 To G_BuffActionList.Length - 1
            strAct = ""

            ' Str puts a leading space before a non-negative number, so Str(3) is " 3" of length 2
            ' and gets five more spaces, right-aligning it to seven characters: "      3".
            If Len(Str(CntActions + 1)) >= 7 Then
                strAct = Str(CntActions + 1).Substring(0, 7)
            Else
                strAct = Space(7 - Len(Str(CntActions + 1))) & Str(CntActions + 1)
            End If

            strAct = strAct & " "

            strAct = strAct & G_BuffActionList(CntActions).ActionName
            LstAction.Items.Add(strAct)
        Next

    End Function
    '実行選択リスト表示処理
    Private Function CmDispActionADVList() As Integer
        On Error Resume Next

        Dim CntActions As Integer
        Dim bufActions As String
        Dim strAct As String
        Dim ret As Integer

        CmDispActionADVList = 0

        bufActions = Dir(G_FilActionADVList)
        If bufActions = "" Then Exit Function

        '実行選択リストをバッファに設定
        ret = GetActionADVList(G_FilActionADVList, G_BuffActionADVList)
        If ret = -1 Then
            CmDispActionADVList = -1
            Exit Function
        End If

        '実行選択リストの表示
        For CntActions = 0 To G_BuffActionADVList.Length - 1
            strAct = ""

            ' AcChain is right-aligned to seven characters in the same way; longer values are kept
            ' whole, without the leading space Str adds.
            If Len(G_BuffActionADVList(CntActions).AcChain) >= 7 Then
                strAct = G_BuffActionADVList(CntActions).AcChain
            Else
                strAct = Space(7 - Len(G_BuffActionADVList(CntActions).AcChain)) & G_BuffActionADVList(CntActions).AcChain
            End If

            strAct = strAct & " "

            strAct = strAct & G_BuffActionADVList(CntActions).ActionName
            LstADVList.Items.Add(strAct)
        Next

    End Function

    ''' <summary>
    ''' Double-clicking an action adds it to the end of the run list, the same as ComIn.
    ''' </summary>
    Private Sub LstAction_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstAction.DoubleClick
        '実行選択リストに追加
        If LstAction.Items.Count = 0 Then Exit Sub
        NotRegist.Visible = True
        LstADVList.Items.Add(LstAction.SelectedItem)
    End Sub

    ''' <summary>
    ''' Double-clicking a run-list entry removes it by the same copy, clear and re-add steps as
    ''' ComOut.
    ''' </summary>
    Private Sub LstADVList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstADVList.DoubleClick
        '実行選択リストから削除
        If LstADVList.Items.Count = 0 Then Exit Sub
        NotRegist.Visible = True

        Dim CntAction As Integer
        Dim strSaveList(0) As String

        Dim CntIndex As Integer
        Dim Max As Integer

        CntIndex = LstADVList.SelectedIndex
        Max = LstADVList.Items.Count
        If CntIndex = -1 Then
            Exit Sub
        End If

        For CntAction = 0 To Max - 1
            ReDim Preserve strSaveList(CntAction)
            strSaveList(CntAction) = LstADVList.Items.Item(CntAction)
        Next CntAction

        LstADVList.Items.Clear()
        For CntAction = 0 To Max - 1
            If Not CntIndex = CntAction Then
                LstADVList.Items.Add(strSaveList(CntAction))
            End If
        Next
    End Sub

    Private Sub ComInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComInsert.Click
        '実行リストに挿入
        If LstADVList.Items.Count = 0 Then Exit Sub
        If LstAction.Items.Count = 0 Then Exit Sub
        NotRegist.Visible = True
        ' NotRegist has already been set at this point even when the request stops here for lack
        ' of a selection.
        If LstADVList.SelectedIndex < 0 Then
            MsgBox("実行選択リストを選択してください。", MsgBoxStyle.Information, "PROP")
            Exit Sub
        End If
        ' Insert places the action before the selected entry; with index 2 selected, the new entry
        ' takes index 2 and the old one moves to 3.
        LstADVList.Items.Insert(LstADVList.SelectedIndex, LstAction.SelectedItem)
    End Sub
End Class
