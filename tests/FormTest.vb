<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: a new data folder as the current folder, a Windows Forms timer that answers
''' message boxes (keeping their text) and hands modal windows to the test, and every window
''' closed afterwards.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly DataDir As String
    Private ReadOnly OldDir As String
    Protected ReadOnly Messages As New List(Of String)
    Protected MsgAnswer As DialogResult = DialogResult.Yes
    Private ReadOnly Pending As New List(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private WithEvents Tmr As New Timer With {.Interval = 50}

    Protected Sub New()
        OldDir = CurDir()
        DataDir = Path.Combine(Path.GetTempPath(), "proptest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(DataDir)
        ChDir(DataDir)
        G_Licence = 0
        g_FlgEnd = 0
        ' A fault in an event handler is kept as a message instead of opening the exception dialog.
        AddHandler Application.ThreadException, AddressOf OnThreadException
        Tmr.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tmr.Stop()
        RemoveHandler Application.ThreadException, AddressOf OnThreadException
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        ChDir(OldDir)
        Directory.Delete(DataDir, True)
    End Sub

    Private Sub OnThreadException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Messages.Add(e.Exception.GetType().Name)
    End Sub

    ''' <summary>The program's default form instances.</summary>
    Friend ReadOnly Property Frm As Global.PROP.My.MyProject.MyForms
        Get
            Return Global.PROP.My.MyProject.Forms
        End Get
    End Property

    Private Sub Tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = MsgAnswer
                Return
            End If
            For Each p In Pending.ToList()
                If p.Key(f) Then
                    Pending.Remove(p)
                    ' Run from the message queue, so that a modal window it opens is served too; a fault
                    ' is kept as a message and closes the window, so that the test ends.
                    f.BeginInvoke(New Action(
                        Sub()
                            Try
                                p.Value.Invoke(f)
                            Catch ex As Exception
                                Messages.Add(ex.GetType().Name)
                                f.Close()
                            End Try
                        End Sub))
                    Return
                End If
            Next
        Next
    End Sub

    ''' <summary>Runs pAction once on the first shown window for which pCond holds.</summary>
    Protected Sub OnWindow(ByVal pCond As Func(Of Form, Boolean), ByVal pAction As Action(Of Form))
        Pending.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(pCond, pAction))
    End Sub

    ''' <summary>Runs pAction on the next modal window of type T.</summary>
    Protected Sub OnModal(Of T As Form)(ByVal pAction As Action(Of T))
        OnWindow(Function(f) TypeOf f Is T AndAlso f.Modal, Sub(f) pAction(DirectCast(f, T)))
    End Sub

    ''' <summary>Chooses pFile in the open file dialog pDialog when it shows.</summary>
    Protected Sub OnFileDialog(ByVal pDialog As FileDialog, ByVal pFile As String)
        Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(pDialog)
        OnWindow(Function(f) CType(field("openSaveButton"), Button).FindForm() Is f,
            Sub(f)
                ' The folder first, then the file, whichever folder the dialog remembered.
                For Each strName In {Path.GetDirectoryName(pFile), Path.GetFileName(pFile)}
                    CType(field("fileNameComboBox"), ComboBox).Text = strName
                    CType(field("openSaveButton"), Button).PerformClick()
                Next
            End Sub)
    End Sub

    Protected Shared Sub Pump(Optional ByVal pMs As Integer = 100)
        Dim dtEnd As Date = Now.AddMilliseconds(pMs)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < dtEnd
    End Sub

    Protected Shared Function WaitFor(ByVal pCond As Func(Of Boolean), Optional ByVal pMs As Integer = 10000) As Boolean
        Dim dtEnd As Date = Now.AddMilliseconds(pMs)
        Do Until pCond() OrElse Now > dtEnd
            Pump(20)
        Loop
        Return pCond()
    End Function

    ''' <summary>Raises a control's protected event method, such as OnDoubleClick or OnKeyDown.</summary>
    Protected Shared Sub Raise(ByVal pCtrl As Control, ByVal pMethod As String, ByVal pArgs As EventArgs)
        pCtrl.GetType().InvokeMember(pMethod, BindingFlags.InvokeMethod Or BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, pCtrl, {pArgs})
    End Sub

    Protected Function Dat(ByVal ParamArray pParts() As String) As String
        Return Path.Combine({DataDir, "DAT"}.Concat(pParts).ToArray())
    End Function

    ''' <summary>Writes DAT\TcProjectInfo.dat with one project a name, chains 0..n-1.</summary>
    Protected Sub MakeProjects(ByVal ParamArray pNames() As String)
        Directory.CreateDirectory(Dat())
        File.WriteAllLines(Dat("TcProjectInfo.dat"), pNames.Select(Function(n, i) String.Format("""{0}"",""{1}"",""No{0}"","""","""","""","""",""20240101""", i, n)))
    End Sub

    ''' <summary>Adds group pNo named pName to project pChain, with one data line a step.</summary>
    Protected Sub MakeGroup(ByVal pChain As Integer, ByVal pNo As Integer, ByVal pName As String, ByVal ParamArray pSteps() As String)
        Directory.CreateDirectory(Dat(CStr(pChain)))
        File.AppendAllText(Dat(CStr(pChain), "TcActionList.dat"), String.Format("""{0}"",""{1}"","""",""20240101""", pNo, pName) & vbCrLf)
        File.WriteAllLines(Dat(CStr(pChain), "Tc_" & pNo & "_Action.dat"), pSteps)
    End Sub

    ''' <summary>One step as DlgActSettings saves it.</summary>
    Protected Shared Function Stp(ByVal pKind As Integer, Optional ByVal pX As String = "", Optional ByVal pY As String = "", Optional ByVal pWait As String = "", Optional ByVal pText As String = "", Optional ByVal pSoft As String = "") As String
        Return String.Format("""{0}"",""{1}"",""{2}"",""{3}"",""{4}"",""{5}"",""20240101""", pX, pY, pKind, pWait, pText, pSoft)
    End Function

    ''' <summary>Starts the program's main window and opens project pIndex's action groups.</summary>
    Protected Sub OpenProject(Optional ByVal pIndex As Integer = 0)
        Frm.FrmPjListMain.Show()
        Frm.FrmPjListMain.LstProject.SelectedIndex = pIndex
        Frm.FrmPjListMain.CmdSelect.PerformClick()
        Pump()
    End Sub

    Protected Shared Function Items(ByVal pList As ListBox) As String()
        Return pList.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

End Class
