<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActAdvance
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmActAdvance))
        Me.CmdRegist = New System.Windows.Forms.Button()
        Me.TxtLoopCnt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComOut = New System.Windows.Forms.Button()
        Me.ComIn = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LstADVList = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LstAction = New System.Windows.Forms.ListBox()
        Me.CmdADV = New System.Windows.Forms.Button()
        Me.CmdCancel = New System.Windows.Forms.Button()
        Me.NotRegist = New System.Windows.Forms.Label()
        Me.ComAllIn = New System.Windows.Forms.Button()
        Me.ComAllOut = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComInsert = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CmdRegist
        '
        Me.CmdRegist.Location = New System.Drawing.Point(486, 273)
        Me.CmdRegist.Name = "CmdRegist"
        Me.CmdRegist.Size = New System.Drawing.Size(67, 21)
        Me.CmdRegist.TabIndex = 5
        Me.CmdRegist.Text = "登録のみ"
        Me.CmdRegist.UseVisualStyleBackColor = True
        '
        'TxtLoopCnt
        '
        Me.TxtLoopCnt.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtLoopCnt.Location = New System.Drawing.Point(551, 236)
        Me.TxtLoopCnt.Name = "TxtLoopCnt"
        Me.TxtLoopCnt.Size = New System.Drawing.Size(75, 19)
        Me.TxtLoopCnt.TabIndex = 4
        Me.TxtLoopCnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(486, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "実行回数"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(510, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "実行選択リスト"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(123, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 12)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "アクショングループリスト"
        '
        'ComOut
        '
        Me.ComOut.Location = New System.Drawing.Point(343, 171)
        Me.ComOut.Name = "ComOut"
        Me.ComOut.Size = New System.Drawing.Size(36, 21)
        Me.ComOut.TabIndex = 2
        Me.ComOut.Text = "<"
        Me.ComOut.UseVisualStyleBackColor = True
        '
        'ComIn
        '
        Me.ComIn.Location = New System.Drawing.Point(343, 98)
        Me.ComIn.Name = "ComIn"
        Me.ComIn.Size = New System.Drawing.Size(36, 21)
        Me.ComIn.TabIndex = 1
        Me.ComIn.Text = ">"
        Me.ComIn.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(432, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 12)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "アクショングループ名"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(397, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 12)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "No"
        '
        'LstADVList
        '
        Me.LstADVList.FormattingEnabled = True
        Me.LstADVList.ItemHeight = 12
        Me.LstADVList.Location = New System.Drawing.Point(392, 71)
        Me.LstADVList.Name = "LstADVList"
        Me.LstADVList.Size = New System.Drawing.Size(310, 148)
        Me.LstADVList.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(61, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 12)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "アクショングループ名"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 12)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "No"
        '
        'LstAction
        '
        Me.LstAction.FormattingEnabled = True
        Me.LstAction.ItemHeight = 12
        Me.LstAction.Location = New System.Drawing.Point(18, 71)
        Me.LstAction.Name = "LstAction"
        Me.LstAction.Size = New System.Drawing.Size(310, 148)
        Me.LstAction.TabIndex = 0
        '
        'CmdADV
        '
        Me.CmdADV.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdADV.Enabled = False
        Me.CmdADV.Location = New System.Drawing.Point(561, 273)
        Me.CmdADV.Name = "CmdADV"
        Me.CmdADV.Size = New System.Drawing.Size(67, 21)
        Me.CmdADV.TabIndex = 6
        Me.CmdADV.Text = "実行"
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancel.Location = New System.Drawing.Point(634, 273)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(67, 21)
        Me.CmdCancel.TabIndex = 7
        Me.CmdCancel.Text = "キャンセル"
        '
        'NotRegist
        '
        Me.NotRegist.AutoSize = True
        Me.NotRegist.ForeColor = System.Drawing.Color.Red
        Me.NotRegist.Location = New System.Drawing.Point(657, 58)
        Me.NotRegist.Name = "NotRegist"
        Me.NotRegist.Size = New System.Drawing.Size(41, 12)
        Me.NotRegist.TabIndex = 51
        Me.NotRegist.Text = "未登録"
        Me.NotRegist.Visible = False
        '
        'ComAllIn
        '
        Me.ComAllIn.Location = New System.Drawing.Point(343, 71)
        Me.ComAllIn.Name = "ComAllIn"
        Me.ComAllIn.Size = New System.Drawing.Size(36, 21)
        Me.ComAllIn.TabIndex = 52
        Me.ComAllIn.Text = ">>"
        Me.ComAllIn.UseVisualStyleBackColor = True
        '
        'ComAllOut
        '
        Me.ComAllOut.Location = New System.Drawing.Point(343, 198)
        Me.ComAllOut.Name = "ComAllOut"
        Me.ComAllOut.Size = New System.Drawing.Size(36, 21)
        Me.ComAllOut.TabIndex = 53
        Me.ComAllOut.Text = "<<"
        Me.ComAllOut.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(636, 239)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 12)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "-1は無限"
        '
        'ComInsert
        '
        Me.ComInsert.Location = New System.Drawing.Point(343, 125)
        Me.ComInsert.Name = "ComInsert"
        Me.ComInsert.Size = New System.Drawing.Size(36, 21)
        Me.ComInsert.TabIndex = 55
        Me.ComInsert.Text = "挿"
        Me.ComInsert.UseVisualStyleBackColor = True
        '
        'FrmActAdvance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 306)
        Me.Controls.Add(Me.ComInsert)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComAllOut)
        Me.Controls.Add(Me.ComAllIn)
        Me.Controls.Add(Me.NotRegist)
        Me.Controls.Add(Me.CmdCancel)
        Me.Controls.Add(Me.CmdADV)
        Me.Controls.Add(Me.CmdRegist)
        Me.Controls.Add(Me.TxtLoopCnt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComOut)
        Me.Controls.Add(Me.ComIn)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LstADVList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LstAction)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmActAdvance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "アクションリスト実行選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdRegist As System.Windows.Forms.Button
    Friend WithEvents TxtLoopCnt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComOut As System.Windows.Forms.Button
    Friend WithEvents ComIn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LstADVList As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LstAction As System.Windows.Forms.ListBox
    Friend WithEvents CmdADV As System.Windows.Forms.Button
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents NotRegist As System.Windows.Forms.Label
    Friend WithEvents ComAllIn As System.Windows.Forms.Button
    Friend WithEvents ComAllOut As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComInsert As System.Windows.Forms.Button
End Class
