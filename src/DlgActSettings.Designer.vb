<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgActSettings
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DlgActSettings))
        Me.Label9 = New System.Windows.Forms.Label
        Me.RTxtNote = New System.Windows.Forms.RichTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkWaitMode = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CmdBackData = New System.Windows.Forms.Button
        Me.CmdInputData = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtSleepTime = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtSoftwareText = New System.Windows.Forms.TextBox
        Me.TxtLocate = New System.Windows.Forms.TextBox
        Me.CmdSoftware = New System.Windows.Forms.Button
        Me.CmbActKind = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmdVisibleDisp = New System.Windows.Forms.Button
        Me.TxtInputText = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CmdInputText = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.LstAction = New System.Windows.Forms.ListBox
        Me.TxtActionGroupName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.CmdCancel2 = New System.Windows.Forms.Button
        Me.CmdRegist = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.CmdListDelete = New System.Windows.Forms.Button
        Me.CmdListUp = New System.Windows.Forms.Button
        Me.CmdListDown = New System.Windows.Forms.Button
        Me.RadMode = New System.Windows.Forms.RadioButton
        Me.RadMode2 = New System.Windows.Forms.RadioButton
        Me.CmdListInsert = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(22, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "備考"
        '
        'RTxtNote
        '
        Me.RTxtNote.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.RTxtNote.Location = New System.Drawing.Point(26, 78)
        Me.RTxtNote.Name = "RTxtNote"
        Me.RTxtNote.Size = New System.Drawing.Size(310, 115)
        Me.RTxtNote.TabIndex = 1
        Me.RTxtNote.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChkWaitMode)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.CmdBackData)
        Me.GroupBox1.Controls.Add(Me.CmdInputData)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtSleepTime)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtSoftwareText)
        Me.GroupBox1.Controls.Add(Me.TxtLocate)
        Me.GroupBox1.Controls.Add(Me.CmdSoftware)
        Me.GroupBox1.Controls.Add(Me.CmbActKind)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CmdVisibleDisp)
        Me.GroupBox1.Controls.Add(Me.TxtInputText)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.CmdInputText)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 225)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 279)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "アクション入力情報"
        '
        'ChkWaitMode
        '
        Me.ChkWaitMode.AutoSize = True
        Me.ChkWaitMode.Location = New System.Drawing.Point(12, 108)
        Me.ChkWaitMode.Name = "ChkWaitMode"
        Me.ChkWaitMode.Size = New System.Drawing.Size(69, 16)
        Me.ChkWaitMode.TabIndex = 38
        Me.ChkWaitMode.TabStop = False
        Me.ChkWaitMode.Text = "待ち時間"
        Me.ChkWaitMode.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(92, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 12)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "F1キーで座標入力"
        '
        'CmdBackData
        '
        Me.CmdBackData.Location = New System.Drawing.Point(186, 247)
        Me.CmdBackData.Name = "CmdBackData"
        Me.CmdBackData.Size = New System.Drawing.Size(85, 22)
        Me.CmdBackData.TabIndex = 8
        Me.CmdBackData.Text = "戻る"
        Me.CmdBackData.UseVisualStyleBackColor = True
        '
        'CmdInputData
        '
        Me.CmdInputData.Location = New System.Drawing.Point(77, 247)
        Me.CmdInputData.Name = "CmdInputData"
        Me.CmdInputData.Size = New System.Drawing.Size(85, 22)
        Me.CmdInputData.TabIndex = 7
        Me.CmdInputData.Text = "入力"
        Me.CmdInputData.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(186, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 12)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "ミリ秒"
        '
        'TxtSleepTime
        '
        Me.TxtSleepTime.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtSleepTime.Location = New System.Drawing.Point(94, 102)
        Me.TxtSleepTime.Name = "TxtSleepTime"
        Me.TxtSleepTime.Size = New System.Drawing.Size(86, 19)
        Me.TxtSleepTime.TabIndex = 3
        Me.TxtSleepTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "アクション種別"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "座標"
        '
        'TxtSoftwareText
        '
        Me.TxtSoftwareText.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtSoftwareText.Location = New System.Drawing.Point(14, 219)
        Me.TxtSoftwareText.Name = "TxtSoftwareText"
        Me.TxtSoftwareText.Size = New System.Drawing.Size(311, 19)
        Me.TxtSoftwareText.TabIndex = 6
        '
        'TxtLocate
        '
        Me.TxtLocate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtLocate.Location = New System.Drawing.Point(94, 56)
        Me.TxtLocate.Name = "TxtLocate"
        Me.TxtLocate.Size = New System.Drawing.Size(86, 19)
        Me.TxtLocate.TabIndex = 1
        '
        'CmdSoftware
        '
        Me.CmdSoftware.Location = New System.Drawing.Point(241, 191)
        Me.CmdSoftware.Name = "CmdSoftware"
        Me.CmdSoftware.Size = New System.Drawing.Size(85, 22)
        Me.CmdSoftware.TabIndex = 5
        Me.CmdSoftware.Text = "ファイル"
        Me.CmdSoftware.UseVisualStyleBackColor = True
        '
        'CmbActKind
        '
        Me.CmbActKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbActKind.FormattingEnabled = True
        Me.CmbActKind.Location = New System.Drawing.Point(94, 18)
        Me.CmbActKind.Name = "CmbActKind"
        Me.CmbActKind.Size = New System.Drawing.Size(133, 20)
        Me.CmbActKind.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 196)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 12)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "外部ソフトウェア"
        '
        'CmdVisibleDisp
        '
        Me.CmdVisibleDisp.Location = New System.Drawing.Point(241, 54)
        Me.CmdVisibleDisp.Name = "CmdVisibleDisp"
        Me.CmdVisibleDisp.Size = New System.Drawing.Size(85, 22)
        Me.CmdVisibleDisp.TabIndex = 2
        Me.CmdVisibleDisp.Text = "縮小画面"
        Me.CmdVisibleDisp.UseVisualStyleBackColor = True
        '
        'TxtInputText
        '
        Me.TxtInputText.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtInputText.Location = New System.Drawing.Point(14, 162)
        Me.TxtInputText.Name = "TxtInputText"
        Me.TxtInputText.Size = New System.Drawing.Size(311, 19)
        Me.TxtInputText.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 12)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "クリップボード入力テキスト"
        '
        'CmdInputText
        '
        Me.CmdInputText.Location = New System.Drawing.Point(241, 134)
        Me.CmdInputText.Name = "CmdInputText"
        Me.CmdInputText.Size = New System.Drawing.Size(85, 22)
        Me.CmdInputText.TabIndex = 27
        Me.CmdInputText.Text = "ファイル"
        Me.CmdInputText.UseVisualStyleBackColor = True
        Me.CmdInputText.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(591, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "アクションリスト"
        '
        'LstAction
        '
        Me.LstAction.FormattingEnabled = True
        Me.LstAction.HorizontalScrollbar = True
        Me.LstAction.ItemHeight = 12
        Me.LstAction.Location = New System.Drawing.Point(353, 35)
        Me.LstAction.Name = "LstAction"
        Me.LstAction.Size = New System.Drawing.Size(558, 448)
        Me.LstAction.TabIndex = 3
        '
        'TxtActionGroupName
        '
        Me.TxtActionGroupName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtActionGroupName.Location = New System.Drawing.Point(24, 37)
        Me.TxtActionGroupName.Name = "TxtActionGroupName"
        Me.TxtActionGroupName.Size = New System.Drawing.Size(313, 19)
        Me.TxtActionGroupName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 12)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "アクショングループ名"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "txt files (*.txt)|*.txt"
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "exe files (*.exe)|*.exe"
        Me.OpenFileDialog2.RestoreDirectory = True
        '
        'CmdCancel2
        '
        Me.CmdCancel2.Location = New System.Drawing.Point(844, 527)
        Me.CmdCancel2.Name = "CmdCancel2"
        Me.CmdCancel2.Size = New System.Drawing.Size(67, 21)
        Me.CmdCancel2.TabIndex = 5
        Me.CmdCancel2.Text = "キャンセル"
        Me.CmdCancel2.UseVisualStyleBackColor = True
        '
        'CmdRegist
        '
        Me.CmdRegist.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdRegist.Location = New System.Drawing.Point(771, 527)
        Me.CmdRegist.Name = "CmdRegist"
        Me.CmdRegist.Size = New System.Drawing.Size(67, 21)
        Me.CmdRegist.TabIndex = 4
        Me.CmdRegist.Text = "登録"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(356, 492)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(276, 12)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "・アクションリストの指定行をＷクリックすると、修正出来ます"
        '
        'CmdListDelete
        '
        Me.CmdListDelete.Location = New System.Drawing.Point(803, 487)
        Me.CmdListDelete.Name = "CmdListDelete"
        Me.CmdListDelete.Size = New System.Drawing.Size(85, 22)
        Me.CmdListDelete.TabIndex = 47
        Me.CmdListDelete.TabStop = False
        Me.CmdListDelete.Text = "1行削除"
        Me.CmdListDelete.UseVisualStyleBackColor = True
        '
        'CmdListUp
        '
        Me.CmdListUp.Location = New System.Drawing.Point(705, 487)
        Me.CmdListUp.Name = "CmdListUp"
        Me.CmdListUp.Size = New System.Drawing.Size(36, 22)
        Me.CmdListUp.TabIndex = 48
        Me.CmdListUp.TabStop = False
        Me.CmdListUp.Text = "↑"
        Me.CmdListUp.UseVisualStyleBackColor = True
        '
        'CmdListDown
        '
        Me.CmdListDown.Location = New System.Drawing.Point(747, 487)
        Me.CmdListDown.Name = "CmdListDown"
        Me.CmdListDown.Size = New System.Drawing.Size(36, 22)
        Me.CmdListDown.TabIndex = 49
        Me.CmdListDown.TabStop = False
        Me.CmdListDown.Text = "↓"
        Me.CmdListDown.UseVisualStyleBackColor = True
        '
        'RadMode
        '
        Me.RadMode.AutoSize = True
        Me.RadMode.Checked = True
        Me.RadMode.Location = New System.Drawing.Point(23, 202)
        Me.RadMode.Name = "RadMode"
        Me.RadMode.Size = New System.Drawing.Size(75, 16)
        Me.RadMode.TabIndex = 50
        Me.RadMode.TabStop = True
        Me.RadMode.Text = "追加モード"
        Me.RadMode.UseVisualStyleBackColor = True
        '
        'RadMode2
        '
        Me.RadMode2.AutoSize = True
        Me.RadMode2.Location = New System.Drawing.Point(105, 202)
        Me.RadMode2.Name = "RadMode2"
        Me.RadMode2.Size = New System.Drawing.Size(75, 16)
        Me.RadMode2.TabIndex = 51
        Me.RadMode2.Text = "挿入モード"
        Me.RadMode2.UseVisualStyleBackColor = True
        '
        'CmdListInsert
        '
        Me.CmdListInsert.Location = New System.Drawing.Point(803, 7)
        Me.CmdListInsert.Name = "CmdListInsert"
        Me.CmdListInsert.Size = New System.Drawing.Size(85, 22)
        Me.CmdListInsert.TabIndex = 52
        Me.CmdListInsert.TabStop = False
        Me.CmdListInsert.Text = "グループ挿入"
        Me.CmdListInsert.UseVisualStyleBackColor = True
        '
        'DlgActSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 560)
        Me.Controls.Add(Me.CmdListInsert)
        Me.Controls.Add(Me.RadMode2)
        Me.Controls.Add(Me.RadMode)
        Me.Controls.Add(Me.CmdListDown)
        Me.Controls.Add(Me.CmdListUp)
        Me.Controls.Add(Me.CmdListDelete)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CmdRegist)
        Me.Controls.Add(Me.CmdCancel2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.RTxtNote)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LstAction)
        Me.Controls.Add(Me.TxtActionGroupName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DlgActSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "アクション設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents RTxtNote As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdBackData As System.Windows.Forms.Button
    Friend WithEvents CmdInputData As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSleepTime As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSoftwareText As System.Windows.Forms.TextBox
    Friend WithEvents TxtLocate As System.Windows.Forms.TextBox
    Friend WithEvents CmdSoftware As System.Windows.Forms.Button
    Friend WithEvents CmbActKind As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmdVisibleDisp As System.Windows.Forms.Button
    Friend WithEvents TxtInputText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmdInputText As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LstAction As System.Windows.Forms.ListBox
    Friend WithEvents TxtActionGroupName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CmdCancel2 As System.Windows.Forms.Button
    Friend WithEvents CmdRegist As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CmdListDelete As System.Windows.Forms.Button
    Friend WithEvents CmdListUp As System.Windows.Forms.Button
    Friend WithEvents CmdListDown As System.Windows.Forms.Button
    Friend WithEvents RadMode As System.Windows.Forms.RadioButton
    Friend WithEvents RadMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkWaitMode As System.Windows.Forms.CheckBox
    Friend WithEvents CmdListInsert As System.Windows.Forms.Button
End Class
