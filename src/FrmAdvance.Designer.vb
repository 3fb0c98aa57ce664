<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAdvance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdvance))
        Me.LabStatus = New System.Windows.Forms.Label
        Me.CmdStop = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabStatus
        '
        Me.LabStatus.AutoSize = True
        Me.LabStatus.Location = New System.Drawing.Point(6, 9)
        Me.LabStatus.Name = "LabStatus"
        Me.LabStatus.Size = New System.Drawing.Size(41, 12)
        Me.LabStatus.TabIndex = 1
        Me.LabStatus.Text = "実行中"
        '
        'CmdStop
        '
        Me.CmdStop.Location = New System.Drawing.Point(152, 29)
        Me.CmdStop.Name = "CmdStop"
        Me.CmdStop.Size = New System.Drawing.Size(67, 21)
        Me.CmdStop.TabIndex = 0
        Me.CmdStop.Text = "中止"
        Me.CmdStop.UseVisualStyleBackColor = True
        '
        'FrmAdvance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(225, 56)
        Me.Controls.Add(Me.CmdStop)
        Me.Controls.Add(Me.LabStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.MaximizeBox = False
        Me.Name = "FrmAdvance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "アクション実行"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabStatus As System.Windows.Forms.Label
    Friend WithEvents CmdStop As System.Windows.Forms.Button
End Class
