<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmActList))
        Me.Label4 = New System.Windows.Forms.Label
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.CmdUpdate = New System.Windows.Forms.Button
        Me.CmdCreate = New System.Windows.Forms.Button
        Me.LstAction = New System.Windows.Forms.ListBox
        Me.CmdDelete = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabProjectName = New System.Windows.Forms.Label
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "No"
        '
        'CmdEnd
        '
        Me.CmdEnd.Location = New System.Drawing.Point(490, 435)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(100, 32)
        Me.CmdEnd.TabIndex = 5
        Me.CmdEnd.Text = "キャンセル"
        Me.CmdEnd.UseVisualStyleBackColor = True
        '
        'CmdUpdate
        '
        Me.CmdUpdate.Location = New System.Drawing.Point(110, 419)
        Me.CmdUpdate.Name = "CmdUpdate"
        Me.CmdUpdate.Size = New System.Drawing.Size(100, 23)
        Me.CmdUpdate.TabIndex = 2
        Me.CmdUpdate.Text = "更新"
        Me.CmdUpdate.UseVisualStyleBackColor = True
        '
        'CmdCreate
        '
        Me.CmdCreate.Location = New System.Drawing.Point(4, 419)
        Me.CmdCreate.Name = "CmdCreate"
        Me.CmdCreate.Size = New System.Drawing.Size(100, 23)
        Me.CmdCreate.TabIndex = 1
        Me.CmdCreate.Text = "アクション追加"
        Me.CmdCreate.UseVisualStyleBackColor = True
        '
        'LstAction
        '
        Me.LstAction.FormattingEnabled = True
        Me.LstAction.ItemHeight = 12
        Me.LstAction.Location = New System.Drawing.Point(0, 63)
        Me.LstAction.Name = "LstAction"
        Me.LstAction.Size = New System.Drawing.Size(603, 352)
        Me.LstAction.TabIndex = 0
        '
        'CmdDelete
        '
        Me.CmdDelete.Location = New System.Drawing.Point(216, 419)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(100, 23)
        Me.CmdDelete.TabIndex = 3
        Me.CmdDelete.Text = "削除"
        Me.CmdDelete.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "アクショングループ名"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 12)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "プロジェクト名："
        '
        'LabProjectName
        '
        Me.LabProjectName.AutoSize = True
        Me.LabProjectName.Location = New System.Drawing.Point(92, 9)
        Me.LabProjectName.Name = "LabProjectName"
        Me.LabProjectName.Size = New System.Drawing.Size(47, 12)
        Me.LabProjectName.TabIndex = 17
        Me.LabProjectName.Text = "XXXXXX"
        '
        'CmdSelect
        '
        Me.CmdSelect.Location = New System.Drawing.Point(384, 435)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(100, 32)
        Me.CmdSelect.TabIndex = 4
        Me.CmdSelect.Text = "実行選択"
        Me.CmdSelect.UseVisualStyleBackColor = True
        '
        'FrmActList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(601, 481)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.LabProjectName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdDelete)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.CmdUpdate)
        Me.Controls.Add(Me.CmdCreate)
        Me.Controls.Add(Me.LstAction)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmActList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "アクショングループリスト"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents CmdUpdate As System.Windows.Forms.Button
    Friend WithEvents CmdCreate As System.Windows.Forms.Button
    Friend WithEvents LstAction As System.Windows.Forms.ListBox
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabProjectName As System.Windows.Forms.Label
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
End Class
