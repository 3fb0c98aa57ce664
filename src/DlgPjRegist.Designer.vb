<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgPjRegist
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DlgPjRegist))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.CmdRegist = New System.Windows.Forms.Button
        Me.CmdCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtProjectName = New System.Windows.Forms.TextBox
        Me.TxtProjectNo = New System.Windows.Forms.TextBox
        Me.TxtPMName = New System.Windows.Forms.TextBox
        Me.RTxtNote = New System.Windows.Forms.RichTextBox
        Me.TxtSEName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtChargeName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.CmdRegist, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CmdCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 253)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'CmdRegist
        '
        Me.CmdRegist.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdRegist.Location = New System.Drawing.Point(3, 3)
        Me.CmdRegist.Name = "CmdRegist"
        Me.CmdRegist.Size = New System.Drawing.Size(67, 21)
        Me.CmdRegist.TabIndex = 0
        Me.CmdRegist.Text = "登録"
        '
        'CmdCancel
        '
        Me.CmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdCancel.Location = New System.Drawing.Point(76, 3)
        Me.CmdCancel.Name = "CmdCancel"
        Me.CmdCancel.Size = New System.Drawing.Size(67, 21)
        Me.CmdCancel.TabIndex = 1
        Me.CmdCancel.Text = "キャンセル"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "プロジェクト名"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "整理記号"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "マネジャー"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "備考"
        '
        'TxtProjectName
        '
        Me.TxtProjectName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtProjectName.Location = New System.Drawing.Point(40, 82)
        Me.TxtProjectName.MaxLength = 60
        Me.TxtProjectName.Name = "TxtProjectName"
        Me.TxtProjectName.Size = New System.Drawing.Size(352, 19)
        Me.TxtProjectName.TabIndex = 1
        '
        'TxtProjectNo
        '
        Me.TxtProjectNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtProjectNo.Location = New System.Drawing.Point(40, 30)
        Me.TxtProjectNo.MaxLength = 20
        Me.TxtProjectNo.Name = "TxtProjectNo"
        Me.TxtProjectNo.Size = New System.Drawing.Size(124, 19)
        Me.TxtProjectNo.TabIndex = 0
        '
        'TxtPMName
        '
        Me.TxtPMName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtPMName.Location = New System.Drawing.Point(40, 136)
        Me.TxtPMName.MaxLength = 20
        Me.TxtPMName.Name = "TxtPMName"
        Me.TxtPMName.Size = New System.Drawing.Size(82, 19)
        Me.TxtPMName.TabIndex = 2
        '
        'RTxtNote
        '
        Me.RTxtNote.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.RTxtNote.Location = New System.Drawing.Point(43, 187)
        Me.RTxtNote.MaxLength = 80
        Me.RTxtNote.Name = "RTxtNote"
        Me.RTxtNote.Size = New System.Drawing.Size(348, 55)
        Me.RTxtNote.TabIndex = 5
        Me.RTxtNote.Text = ""
        '
        'TxtSEName
        '
        Me.TxtSEName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtSEName.Location = New System.Drawing.Point(158, 136)
        Me.TxtSEName.MaxLength = 20
        Me.TxtSEName.Name = "TxtSEName"
        Me.TxtSEName.Size = New System.Drawing.Size(82, 19)
        Me.TxtSEName.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(142, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "リーダー"
        '
        'TxtChargeName
        '
        Me.TxtChargeName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtChargeName.Location = New System.Drawing.Point(277, 136)
        Me.TxtChargeName.MaxLength = 20
        Me.TxtChargeName.Name = "TxtChargeName"
        Me.TxtChargeName.Size = New System.Drawing.Size(82, 19)
        Me.TxtChargeName.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(261, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "担当者"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(34, 256)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "※太字は必須項目"
        '
        'DlgPjRegist
        '
        Me.AcceptButton = Me.CmdRegist
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CmdCancel
        Me.ClientSize = New System.Drawing.Size(435, 291)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtChargeName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtSEName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.RTxtNote)
        Me.Controls.Add(Me.TxtPMName)
        Me.Controls.Add(Me.TxtProjectNo)
        Me.Controls.Add(Me.TxtProjectName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DlgPjRegist"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "プロジェクト登録"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CmdRegist As System.Windows.Forms.Button
    Friend WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents TxtProjectNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtPMName As System.Windows.Forms.TextBox
    Friend WithEvents RTxtNote As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtSEName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtChargeName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
