<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPointInput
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPointInput))
        Me.CmdOk = New System.Windows.Forms.Button
        Me.TxtLocate = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CmdRegistNext = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ChkClip = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'CmdOk
        '
        Me.CmdOk.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdOk.Location = New System.Drawing.Point(6, 37)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(68, 21)
        Me.CmdOk.TabIndex = 1
        Me.CmdOk.Text = "OK"
        '
        'TxtLocate
        '
        Me.TxtLocate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtLocate.Location = New System.Drawing.Point(6, 14)
        Me.TxtLocate.Name = "TxtLocate"
        Me.TxtLocate.Size = New System.Drawing.Size(103, 19)
        Me.TxtLocate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "F1"
        '
        'CmdRegistNext
        '
        Me.CmdRegistNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdRegistNext.Location = New System.Drawing.Point(76, 37)
        Me.CmdRegistNext.Name = "CmdRegistNext"
        Me.CmdRegistNext.Size = New System.Drawing.Size(42, 21)
        Me.CmdRegistNext.TabIndex = 3
        Me.CmdRegistNext.Text = "連続"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'ChkClip
        '
        Me.ChkClip.AutoSize = True
        Me.ChkClip.Location = New System.Drawing.Point(70, -2)
        Me.ChkClip.Name = "ChkClip"
        Me.ChkClip.Size = New System.Drawing.Size(56, 16)
        Me.ChkClip.TabIndex = 4
        Me.ChkClip.Text = "クリッﾌﾟ"
        Me.ChkClip.UseVisualStyleBackColor = True
        Me.ChkClip.Visible = False
        '
        'FrmPointInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(122, 63)
        Me.Controls.Add(Me.ChkClip)
        Me.Controls.Add(Me.CmdRegistNext)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtLocate)
        Me.Controls.Add(Me.CmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmPointInput"
        Me.Opacity = 0.8
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "座標"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdOk As System.Windows.Forms.Button
    Friend WithEvents TxtLocate As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdRegistNext As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ChkClip As System.Windows.Forms.CheckBox
End Class
