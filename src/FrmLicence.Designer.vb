<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLicence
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLicence))
        Me.ComRegist = New System.Windows.Forms.Button
        Me.ComCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtLicence = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ComRegist
        '
        Me.ComRegist.Location = New System.Drawing.Point(77, 68)
        Me.ComRegist.Name = "ComRegist"
        Me.ComRegist.Size = New System.Drawing.Size(113, 22)
        Me.ComRegist.TabIndex = 0
        Me.ComRegist.Text = "登録"
        Me.ComRegist.UseVisualStyleBackColor = True
        '
        'ComCancel
        '
        Me.ComCancel.Location = New System.Drawing.Point(209, 68)
        Me.ComCancel.Name = "ComCancel"
        Me.ComCancel.Size = New System.Drawing.Size(113, 22)
        Me.ComCancel.TabIndex = 1
        Me.ComCancel.Text = "キャンセル"
        Me.ComCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(251, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ライセンスキーを入力し、登録ボタンを押してください。"
        '
        'TxtLicence
        '
        Me.TxtLicence.Location = New System.Drawing.Point(35, 35)
        Me.TxtLicence.Name = "TxtLicence"
        Me.TxtLicence.Size = New System.Drawing.Size(326, 19)
        Me.TxtLicence.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(365, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "お振込み後、ライセンスキーが届かない場合は、こちらにお問い合わせ下さい。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(129, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "licence@mail.example"
        '
        'FrmLicence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 147)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtLicence)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComCancel)
        Me.Controls.Add(Me.ComRegist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmLicence"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ライセンス登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComRegist As System.Windows.Forms.Button
    Friend WithEvents ComCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtLicence As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
