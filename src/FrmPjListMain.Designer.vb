<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPjListMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPjListMain))
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LstProject = New System.Windows.Forms.ListBox
        Me.CmdCreate = New System.Windows.Forms.Button
        Me.CmdUpdate = New System.Windows.Forms.Button
        Me.CmdDelete = New System.Windows.Forms.Button
        Me.CmdLicence = New System.Windows.Forms.Button
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.CmdEnd = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "No"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "プロジェクト名"
        '
        'LstProject
        '
        Me.LstProject.FormattingEnabled = True
        Me.LstProject.ItemHeight = 12
        Me.LstProject.Location = New System.Drawing.Point(0, 33)
        Me.LstProject.Name = "LstProject"
        Me.LstProject.Size = New System.Drawing.Size(603, 376)
        Me.LstProject.TabIndex = 0
        '
        'CmdCreate
        '
        Me.CmdCreate.Location = New System.Drawing.Point(4, 419)
        Me.CmdCreate.Name = "CmdCreate"
        Me.CmdCreate.Size = New System.Drawing.Size(100, 23)
        Me.CmdCreate.TabIndex = 1
        Me.CmdCreate.Text = "新規プロジェクト"
        Me.CmdCreate.UseVisualStyleBackColor = True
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
        'CmdDelete
        '
        Me.CmdDelete.Location = New System.Drawing.Point(216, 419)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(100, 23)
        Me.CmdDelete.TabIndex = 3
        Me.CmdDelete.Text = "削除"
        Me.CmdDelete.UseVisualStyleBackColor = True
        '
        'CmdLicence
        '
        Me.CmdLicence.Location = New System.Drawing.Point(4, 448)
        Me.CmdLicence.Name = "CmdLicence"
        Me.CmdLicence.Size = New System.Drawing.Size(100, 23)
        Me.CmdLicence.TabIndex = 6
        Me.CmdLicence.Text = "ライセンス登録"
        Me.CmdLicence.UseVisualStyleBackColor = True
        '
        'CmdSelect
        '
        Me.CmdSelect.Location = New System.Drawing.Point(384, 435)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(100, 32)
        Me.CmdSelect.TabIndex = 4
        Me.CmdSelect.Text = "アクショングループ"
        Me.CmdSelect.UseVisualStyleBackColor = True
        '
        'CmdEnd
        '
        Me.CmdEnd.Location = New System.Drawing.Point(490, 435)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(100, 32)
        Me.CmdEnd.TabIndex = 5
        Me.CmdEnd.Text = "終了"
        Me.CmdEnd.UseVisualStyleBackColor = True
        '
        'FrmPjListMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(601, 481)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.CmdLicence)
        Me.Controls.Add(Me.CmdDelete)
        Me.Controls.Add(Me.CmdUpdate)
        Me.Controls.Add(Me.CmdCreate)
        Me.Controls.Add(Me.LstProject)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmPjListMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "プロジェクトリスト"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LstProject As System.Windows.Forms.ListBox
    Friend WithEvents CmdCreate As System.Windows.Forms.Button
    Friend WithEvents CmdUpdate As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdLicence As System.Windows.Forms.Button
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
End Class
