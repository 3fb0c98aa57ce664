''' <summary>
''' Keeps the program's shared record arrays and reads and writes them as comma-delimited text files
''' through the VB Write/Input file functions. Each record kind (projects, action lists, action
''' steps and the run-selection list) has a Get function that grows an array by one element per
''' record until end of file. Its Save or Del functions delete the file and write it again in full
''' from the array. Callers load an array with Get, change it, and pass it back with a selected
''' index. On an I/O error each function closes its file number and returns -1, and all but
''' GetLicenceInputConfig also show a message box.
''' </summary>
Module ModFile
    Public G_Dir As String  'カレントディレクトリ
    Public G_Licence As Integer 'ライセンス(9:登録済)
    Public g_FlgEnd As Integer '実行完了フラグ
    Public GTMaxActionList As Integer '実行回数

    Public G_FilProjectInfo As String
    ''' <summary>
    ''' Element order follows the file's record order; GetProjectInfo fills such an array and
    ''' SaveProjectInfo/DelProjectInfo take it back together with an index into it.
    ''' </summary>
    Public G_BuffProjectInfo() As CStrProjectInfo
    Public G_SelectProjectNo As Integer

    Public G_FilActionList As String
    Public G_BuffActionList() As CStrActionList
    Public G_SelectActionNo As Integer

    Public G_FilActionData As String
    Public G_BuffAction() As CStrAction

    Public G_FilActionADVList As String
    Public G_BuffActionADVList() As CStrActionADVList

    ''' <summary>
    ''' The path fragments below begin with a backslash, so they are appended to a directory string
    ''' rather than used alone.
    ''' </summary>
    Public Const CDataCyrlDir As String = "\DAT"
    Public Const CFilLisence As String = "\TcLCD.exe"

    Public Const CFilProjectInfo As String = CDataCyrlDir & "\TcProjectInfo.dat"
    Public Const CFilActionList As String = CDataCyrlDir & "\"
    Public Const CFilActionList2 As String = "\TcActionList.dat"

    Public Const CFilAction As String = CDataCyrlDir & "\"
    Public Const CFilAction2 As String = "\Tc"
    Public Const CFilAction3 As String = "Action.dat"

    Public Const CFilActionADVList As String = CDataCyrlDir & "\"
    Public Const CFilActionADVList2 As String = "\TcActionSelect.dat"

    Public Const CFilTemp As String = "c:\PROP"
    Public Const CFilCapture As String = "\Capture"

    ''' <summary>
    ''' Every field is a String, so numbers and dates round-trip as text; the field order here is
    ''' the column order that GetProjectInfo reads and the save functions write.
    ''' </summary>
    Public Structure CStrProjectInfo 'プロジェクト基本情報
        Dim PIChain As String 'プロジェクトチェイン
        Dim ProjectName As String 'プロジェクト名
        Dim ProjectNo As String 'プロジェクト番号
        Dim PMName As String 'PM名
        Dim SEName As String 'SE名
        Dim ChargeName As String '担当者
        Dim Note As String '備考
        Dim UpdateDate As String '更新日
    End Structure

    Public Structure CStrActionList 'アクションリスト
        Dim AcChain As String 'アクションチェイン
        Dim ActionName As String   'アクション名
        Dim Note As String '備考
        Dim UpdateDate As String '更新日
    End Structure

    ''' <summary>
    ''' One action step per file line in seven columns; unlike the list records it has no chain
    ''' number, so its position in the file is its only order.
    ''' </summary>
    Public Structure CStrAction 'アクション
        Dim XPoint As String
        Dim YPoint As String
        Dim ActionKind As String   '種類
        Dim SleepTime As String
        Dim TextPass As String
        Dim SoftPass As String
        Dim UpdateDate As String '更新日
    End Structure

    ''' <summary>
    ''' Two columns per line; SaveActionADVListInfo writes AcChain back exactly as held, with no
    ''' renumbering.
    ''' </summary>
    Public Structure CStrActionADVList 'アクション実行選択
        Dim AcChain As String 'アクションチェイン
        Dim ActionName As String   'アクション名
    End Structure

    ''' <summary>
    ''' Returns 0 only when the file exists and its first field equals the fixed token that
    ''' SetLicence writes; a missing file, a different value or a read error all give -1.
    ''' </summary>
    Public Function GetLicenceInputConfig(ByVal pFileName As String) As Integer

        On Error GoTo ErrProc

        Dim Fno As Integer
        Dim name As String
        Dim sTmp As String
        Dim lRet As Integer
        Dim FF As Integer
        lRet = 0
        sTmp = ""
        Fno = 0
        ' Dir returns an empty string when nothing matches the path, so this serves as the
        ' existence check before opening.
        name = Dir(pFileName)
        If name = "" Then
            GetLicenceInputConfig = -1
            Exit Function
        End If
        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Input)
        ' Input reads a single comma-delimited field, so anything after the first field in the
        ' file is ignored.
        Input(FF, sTmp)
        FileClose(FF)

        If sTmp <> "L20091005Zba960" Then
            GetLicenceInputConfig = -1
            Exit Function
        End If

        GetLicenceInputConfig = lRet
        Exit Function
ErrProc:
        '===== エラー処理 =====

        lRet = -1
        FileClose(FF)
        GetLicenceInputConfig = lRet

        Exit Function
    End Function

    ''' <summary>
    ''' Replaces the licence file with the single token checked by GetLicenceInputConfig and returns
    ''' 0, or -1 after a message box if the write fails.
    ''' </summary>
    Public Function SetLicence(ByVal pFileName As String) As Integer
        Dim FF As Integer
        Dim lRet As Integer
        Dim Fno As Integer

        ' Resume Next lets Kill fail silently when no file exists yet; error trapping is switched
        ' back to ErrProc before the real write.
        On Error Resume Next

        Kill(pFileName)

        On Error GoTo ErrProc

        lRet = 0
        Fno = 0

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Output)
        ' Write puts the string in double quotes and Input removes them when reading, so
        ' GetLicenceInputConfig compares against the bare token.
        Write(FF, "L20091005Zba960")
        FileClose(FF)

        SetLicence = lRet
        Exit Function

ErrProc:
        '===== エラー処理 =====
        lRet = -1

        FileClose(FF)
        MsgBox("ライセンス登録が出来ません。ファイルＩＯエラーです。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        SetLicence = lRet

    End Function

    ''' <summary>
    ''' Reads the project file eight fields at a time, in structure order, into pData, and returns
    ''' 0; on a read error it shows a message and returns -1.
    ''' </summary>
    Public Function GetProjectInfo(ByVal pFileName As String, ByRef pData() As CStrProjectInfo) As Integer
        '個別情報ファイルを読み込む

        On Error GoTo ErrProc

        Dim Fno As Integer
        Dim name As String
        Dim sTmp As String
        Dim lRet As Integer
        Dim FF As Integer
        Dim iCount As Integer
        iCount = 0
        name = Dir(pFileName)
        If name = "" Then
            MsgBox("プロジェクト情報がありません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
            Exit Function
        End If

        lRet = 0
        Fno = 0

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Input)

        ' Input reads fields without regard to line breaks, so a file that ends partway through a
        ' record raises an error and control passes to ErrProc.
        Do Until EOF(FF)
            ' ReDim Preserve sets the upper bound to the record count so far, so the array ends
            ' exactly as long as the file: a 5-element array passed in after reading 3 records
            ' comes back with 3 elements, and an empty file leaves pData untouched.
            ReDim Preserve pData(iCount)

            Input(FF, pData(iCount).PIChain)
            Input(FF, pData(iCount).ProjectName)
            Input(FF, pData(iCount).ProjectNo)
            Input(FF, pData(iCount).PMName)
            Input(FF, pData(iCount).SEName)
            Input(FF, pData(iCount).ChargeName)
            Input(FF, pData(iCount).Note)
            Input(FF, pData(iCount).UpdateDate)

            iCount += 1
        Loop

        FileClose(FF)

        GetProjectInfo = lRet
        Exit Function

ErrProc:
        '===== エラー処理 =====

        lRet = -1

        FileClose(FF)
        MsgBox("プロジェクト情報にエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        GetProjectInfo = lRet

    End Function
    ''' <summary>
    ''' Rewrites the project file without the record at pSelectPJNo and returns 0, or -1 after a
    ''' message box on a write error; an index outside the array removes nothing and only renumbers.
    ''' </summary>
    Public Function DelProjectInfo(ByVal pFileName As String, ByRef pData() As CStrProjectInfo, pSelectPJNo As Integer) As Integer

        Dim FF As Integer
        Dim lRet As Integer
        Dim Fno As Integer

        On Error Resume Next

        Kill(pFileName)

        On Error GoTo ErrProc

        Dim i As Integer
        Dim j As Integer

        lRet = 0
        Fno = 0
        j = 0

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Output)

        ' Every record except index pSelectPJNo is written back renumbered 0..n-1, as
        ' DelActionList does, so each chain matches its list position.
        For i = 0 To pData.Length - 1
            ' Example: with records 0, 1, 2 and pSelectPJNo = 1, records 0 and 2 are written with
            ' chains "0" and "1", so j rather than i supplies the new number.
            If pSelectPJNo <> i Then
                'fileのpData(i).のところをCStrProjectInfoの構造体から取得する。
                Write(FF, Trim(Str(j)))
                Write(FF, pData(i).ProjectName)
                Write(FF, pData(i).ProjectNo)
                Write(FF, pData(i).PMName)
                Write(FF, pData(i).SEName)
                Write(FF, pData(i).ChargeName)
                Write(FF, pData(i).Note)
                ' Write separates fields with commas; WriteLine ends the record line, which keeps
                ' one record per line for the matching Get function.
                WriteLine(FF, pData(i).UpdateDate)
                j += 1
            End If

        Next

        FileClose(FF)

        DelProjectInfo = lRet
        Exit Function

ErrProc:
        lRet = -1
        FileClose(FF)
        MsgBox("プロジェクト情報にエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        DelProjectInfo = lRet
    End Function

    ''' <summary>
    ''' Writes the project file in one of three modes: a first record when no file exists and
    ''' nothing is selected, an append when nothing is selected, or a replacement of the record at
    ''' pSelectPJNo.
    ''' </summary>
    Public Function SaveProjectInfo(ByVal pFileName As String, ByRef pData() As CStrProjectInfo, pSelectPJNo As Integer, pInputData As CStrProjectInfo) As Integer
        '個別情報ファイルを保存する

        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim name As String
        Dim sTmp As String
        Dim lRet As Integer
        Dim FF As Integer
        Dim Flag As Integer
        ' Flag 0 means no file and no selection, Flag 1 means append to an existing file, Flag 2
        ' means replace the selected index; Kill runs under Resume Next, so a missing file in the
        ' replace case is ignored.
        If pSelectPJNo = -1 Then
            name = Dir(pFileName)
            If name = "" Then
                Flag = 0
            Else
                Kill(pFileName)
                Flag = 1
            End If
        Else
            Kill(pFileName)
            Flag = 2
        End If

        On Error GoTo ErrProc

        lRet = 0
        j = 0
        ' n is the last valid index; a zero-length array gives n = -1, so the loops below write
        ' nothing from it.
        n = pData.Length - 1

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Output)


        If Flag = 0 Then
            Write(FF, "0")
            Write(FF, pInputData.ProjectName)
            Write(FF, pInputData.ProjectNo)
            Write(FF, pInputData.PMName)
            Write(FF, pInputData.SEName)
            Write(FF, pInputData.ChargeName)
            Write(FF, pInputData.Note)
            ' Only records written from pInputData are stamped with the current date, as year,
            ' month and day in eight digits with no separators.
            WriteLine(FF, Format(Now, "yyyyMMdd"))

        ElseIf Flag = 1 Then

            For j = 0 To n
                'fileのpData(i).のところをCStrProjectInfoの構造体から取得する。
                Write(FF, Trim(Str(j)))
                Write(FF, pData(j).ProjectName)
                Write(FF, pData(j).ProjectNo)
                Write(FF, pData(j).PMName)
                Write(FF, pData(j).SEName)
                Write(FF, pData(j).ChargeName)
                Write(FF, pData(j).Note)
                ' Existing records keep their stored UpdateDate in both the append and the replace
                ' modes.
                WriteLine(FF, pData(j).UpdateDate)

            Next
            ' After For j = 0 To n finishes, j equals n + 1, so with 3 existing records the new
            ' one gets chain "3", numbered directly after the last.
            Write(FF, Trim(Str(j)))
            Write(FF, pInputData.ProjectName)
            Write(FF, pInputData.ProjectNo)
            Write(FF, pInputData.PMName)
            Write(FF, pInputData.SEName)
            Write(FF, pInputData.ChargeName)
            Write(FF, pInputData.Note)
            WriteLine(FF, Format(Now, "yyyyMMdd"))

        ElseIf Flag = 2 Then

            For j = 0 To n
                ' Every record keeps chain j, so renumbering also happens here; the selected slot
                ' takes the input fields and a fresh date in place of the old record.
                If pSelectPJNo <> j Then
                    'fileのpData(i).のところをCStrProjectInfoの構造体から取得する。
                    Write(FF, Trim(Str(j)))
                    Write(FF, pData(j).ProjectName)
                    Write(FF, pData(j).ProjectNo)
                    Write(FF, pData(j).PMName)
                    Write(FF, pData(j).SEName)
                    Write(FF, pData(j).ChargeName)
                    Write(FF, pData(j).Note)
                    WriteLine(FF, pData(j).UpdateDate)
                Else
                    Write(FF, Trim(Str(j)))
                    Write(FF, pInputData.ProjectName)
                    Write(FF, pInputData.ProjectNo)
                    Write(FF, pInputData.PMName)
                    Write(FF, pInputData.SEName)
                    Write(FF, pInputData.ChargeName)
                    Write(FF, pInputData.Note)
                    WriteLine(FF, Format(Now, "yyyyMMdd"))
                End If
            Next

        End If

        FileClose(FF)

        SaveProjectInfo = lRet
        Exit Function
ErrProc:
        '===== エラー処理 =====

        lRet = -1

        FileClose(FF)
        MsgBox("プロジェクト情報にエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        SaveProjectInfo = lRet
    End Function

    ''' <summary>
    ''' Reads the action list four fields per record into pData, growing it as GetProjectInfo does,
    ''' and returns 0, or -1 after a message on a read error.
    ''' </summary>
    Public Function GetActionList(ByVal pFileName As String, ByRef pData() As CStrActionList) As Integer
        '個別情報ファイルを読み込む

        On Error GoTo ErrProc

        Dim Fno As Integer
        Dim name As String
        Dim sTmp As String
        Dim lRet As Integer
        Dim FF As Integer
        Dim iCount As Integer
        iCount = 0
        name = Dir(pFileName)
        If name = "" Then
            MsgBox("アクションリストがありません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
            Exit Function
        End If

        lRet = 0
        Fno = 0

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Input)

        Do Until EOF(FF)
            ReDim Preserve pData(iCount)

            Input(FF, pData(iCount).AcChain)
            Input(FF, pData(iCount).ActionName)
            Input(FF, pData(iCount).Note)
            Input(FF, pData(iCount).UpdateDate)

            iCount += 1
        Loop

        FileClose(FF)

        GetActionList = lRet
        Exit Function

ErrProc:
        '===== エラー処理 =====

        lRet = -1

        FileClose(FF)
        MsgBox("アクションリストにエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        GetActionList = lRet

    End Function

    ''' <summary>
    ''' Same deletion and renumbering as DelProjectInfo, over the four-column action list: the
    ''' record at pSelectPJNo is dropped and the rest get chains 0 to n-1.
    ''' </summary>
    Public Function DelActionList(ByVal pFileName As String, ByRef pData() As CStrActionList, pSelectPJNo As Integer) As Integer

        Dim FF As Integer
        Dim lRet As Integer
        Dim Fno As Integer

        On Error Resume Next

        Kill(pFileName)

        On Error GoTo ErrProc

        Dim i As Integer
        Dim j As Integer

        lRet = 0
        Fno = 0
        j = 0

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Output)

        For i = 0 To pData.Length - 1
            If pSelectPJNo <> i Then
                'fileのpData(i).のところをCStrProjectInfoの構造体から取得する。
                Write(FF, Trim(Str(j)))
                Write(FF, pData(i).ActionName)
                Write(FF, pData(i).Note)
                WriteLine(FF, pData(i).UpdateDate)
                j += 1
            End If

        Next

        FileClose(FF)

        DelActionList = lRet
        Exit Function

ErrProc:
        lRet = -1
        FileClose(FF)
        MsgBox("プロジェクト情報にエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        DelActionList = lRet
    End Function

    ''' <summary>
    ''' Reads the seven columns of each action step into pData in file order, using the same growth
    ''' and error handling as the other Get functions.
    ''' </summary>
    Public Function GetActionData(ByVal pFileName As String, ByRef pData() As CStrAction) As Integer
        '個別情報ファイルを読み込む

        On Error GoTo ErrProc

        Dim Fno As Integer

        Dim lRet As Integer
        Dim FF As Integer
        Dim iCount As Integer
        Dim Result As String
        iCount = 0

        Result = Dir(pFileName)
        If Result = "" Then
            MsgBox("アクションデータがありません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
            Exit Function
        End If

        lRet = 0
        Fno = 0

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Input)

        Do Until EOF(FF)
            ReDim Preserve pData(iCount)

            Input(FF, pData(iCount).XPoint)
            Input(FF, pData(iCount).YPoint)
            Input(FF, pData(iCount).ActionKind)
            Input(FF, pData(iCount).SleepTime)
            Input(FF, pData(iCount).TextPass)
            Input(FF, pData(iCount).SoftPass)
            Input(FF, pData(iCount).UpdateDate)

            iCount += 1
        Loop

        FileClose(FF)

        GetActionData = lRet
        Exit Function

ErrProc:
        '===== エラー処理 =====

        lRet = -1

        FileClose(FF)
        MsgBox("アクションリストにエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        GetActionData = lRet
    End Function

    ''' <summary>
    ''' Uses the same three modes as SaveProjectInfo (new file, append, replace at pSelectNo), over
    ''' the four-column action list.
    ''' </summary>
    Public Function SaveActionListInfo(ByVal pFileName As String, ByRef pData() As CStrActionList, pSelectNo As Integer, pInputData As CStrActionList) As Integer
        '個別情報ファイルを保存する

        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim name As String
        Dim sTmp As String
        Dim lRet As Integer
        Dim FF As Integer
        Dim Flag As Integer
        If pSelectNo = -1 Then
            name = Dir(pFileName)
            If name = "" Then
                Flag = 0
            Else
                Kill(pFileName)
                Flag = 1
            End If
        Else
            Kill(pFileName)
            Flag = 2
        End If

        On Error GoTo ErrProc

        lRet = 0
        j = 0
        n = pData.Length - 1

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Output)

        If Flag = 0 Then
            Write(FF, "0")
            Write(FF, pInputData.ActionName)
            Write(FF, pInputData.Note)
            WriteLine(FF, Format(Now, "yyyyMMdd"))

        ElseIf Flag = 1 Then

            For j = 0 To n
                'fileのpData(i).のところをCStrProjectInfoの構造体から取得する。
                Write(FF, Trim(Str(j)))
                Write(FF, pData(j).ActionName)
                Write(FF, pData(j).Note)
                ' Unlike SaveProjectInfo, every record in this function is written with the
                ' current date instead of its stored UpdateDate, so any save resets all dates in
                ' the list.
                WriteLine(FF, Format(Now, "yyyyMMdd"))

            Next
            ' As in SaveProjectInfo, j equals n + 1 here, so the appended entry is numbered after
            ' the last existing one.
            Write(FF, Trim(Str(j)))
            Write(FF, pInputData.ActionName)
            Write(FF, pInputData.Note)
            WriteLine(FF, Format(Now, "yyyyMMdd"))

        ElseIf Flag = 2 Then

            For j = 0 To n
                If pSelectNo <> j Then
                    'fileのpData(i).のところをCStrProjectInfoの構造体から取得する。
                    Write(FF, Trim(Str(j)))
                    Write(FF, pData(j).ActionName)
                    Write(FF, pData(j).Note)
                    WriteLine(FF, Format(Now, "yyyyMMdd"))
                Else
                    Write(FF, Trim(Str(j)))
                    Write(FF, pInputData.ActionName)
                    Write(FF, pInputData.Note)
                    WriteLine(FF, Format(Now, "yyyyMMdd"))
                End If
            Next

        End If

        FileClose(FF)

        SaveActionListInfo = lRet
        Exit Function
ErrProc:
        '===== エラー処理 =====

        lRet = -1

        FileClose(FF)
        MsgBox("アクションリストにエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        SaveActionListInfo = lRet
    End Function

    ''' <summary>
    ''' Deletes the file, then writes every element of pData as one seven-column line, keeping each
    ''' stored UpdateDate; a zero-length array leaves an empty file.
    ''' </summary>
    Public Function SaveActionDataInfo(ByVal pFileName As String, ByRef pData() As CStrAction) As Integer
        '個別情報ファイルを保存する


        On Error Resume Next
        Dim lRet As Integer
        Dim FF As Integer
        Dim Flag As Integer, j As Integer
        Dim n As Integer

        Kill(pFileName)

        On Error GoTo ErrProc

        lRet = 0
        j = 0
        n = pData.Length - 1

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Output)


        For j = 0 To n
            'fileのpData(i).のところをCStrProjectInfoの構造体から取得する。
            Write(FF, pData(j).XPoint)
            Write(FF, pData(j).YPoint)
            Write(FF, pData(j).ActionKind)
            Write(FF, pData(j).SleepTime)
            Write(FF, pData(j).TextPass)
            Write(FF, pData(j).SoftPass)
            WriteLine(FF, pData(j).UpdateDate)

        Next

        FileClose(FF)

        SaveActionDataInfo = lRet
        Exit Function
ErrProc:
        '===== エラー処理 =====

        lRet = -1

        FileClose(FF)
        MsgBox("プロジェクト情報にエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        SaveActionDataInfo = lRet
    End Function

    ''' <summary>
    ''' Reads two fields per record into pData; when the file does not exist it returns the Integer
    ''' default 0 with no message and leaves pData as it was.
    ''' </summary>
    Public Function GetActionADVList(ByVal pFileName As String, ByRef pData() As CStrActionADVList) As Integer
        '個別情報ファイルを読み込む

        On Error GoTo ErrProc

        Dim Fno As Integer
        Dim name As String

        Dim lRet As Integer
        Dim FF As Integer
        Dim iCount As Integer
        Dim Result As String
        iCount = 0

        Result = Dir(pFileName)
        If Result = "" Then
            Exit Function
        End If

        lRet = 0
        Fno = 0

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Input)

        Do Until EOF(FF)
            ReDim Preserve pData(iCount)

            Input(FF, pData(iCount).AcChain)
            Input(FF, pData(iCount).ActionName)

            iCount += 1
        Loop

        FileClose(FF)

        GetActionADVList = lRet
        Exit Function

ErrProc:
        '===== エラー処理 =====

        lRet = -1

        FileClose(FF)
        MsgBox("実行選択リストにエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        GetActionADVList = lRet

    End Function


    ''' <summary>
    ''' Deletes the file and writes each element as an AcChain, ActionName line in array order,
    ''' keeping AcChain values unchanged.
    ''' </summary>
    Public Function SaveActionADVListInfo(ByVal pFileName As String, ByRef pData() As CStrActionADVList) As Integer
        '個別情報ファイルを保存する
        Dim i As Integer
        Dim j As Integer
        Dim n As Integer
        Dim name As String
        Dim sTmp As String
        Dim lRet As Integer
        Dim FF As Integer
        Dim Flag As Integer
        On Error Resume Next

        Kill(pFileName)

        On Error GoTo ErrProc

        lRet = 0
        j = 0
        n = pData.Length - 1

        FF = FreeFile()
        FileOpen(FF, pFileName, OpenMode.Output)

        For j = 0 To n
            'fileのpData(i).のところをCStrProjectInfoの構造体から取得する。
            Write(FF, pData(j).AcChain)
            ' WriteLine closes the two-field record, so GetActionADVList reads back exactly one
            ' element per array entry written.
            WriteLine(FF, pData(j).ActionName)
        Next

        FileClose(FF)

        SaveActionADVListInfo = lRet
        Exit Function
ErrProc:
        '===== エラー処理 =====

        lRet = -1

        FileClose(FF)
        MsgBox("実行選択リストにエラーがあり、実行出来ませんでした。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "PROP")
        SaveActionADVListInfo = lRet
    End Function

End Module
