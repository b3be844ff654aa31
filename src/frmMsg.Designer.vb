<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsg
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvwMsg = New System.Windows.Forms.ListView()
        Me.lstLump = New System.Windows.Forms.ListBox()
        Me.txtMsg = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lvwMsg
        '
        Me.lvwMsg.FullRowSelect = True
        Me.lvwMsg.HideSelection = False
        Me.lvwMsg.Location = New System.Drawing.Point(138, 12)
        Me.lvwMsg.MultiSelect = False
        Me.lvwMsg.Name = "lvwMsg"
        Me.lvwMsg.Size = New System.Drawing.Size(640, 320)
        Me.lvwMsg.TabIndex = 65
        Me.lvwMsg.UseCompatibleStateImageBehavior = False
        Me.lvwMsg.View = System.Windows.Forms.View.Details
        '
        'lstLump
        '
        Me.lstLump.FormattingEnabled = True
        Me.lstLump.Location = New System.Drawing.Point(12, 12)
        Me.lstLump.Name = "lstLump"
        Me.lstLump.Size = New System.Drawing.Size(120, 446)
        Me.lstLump.TabIndex = 60
        '
        'txtMsg
        '
        Me.txtMsg.Location = New System.Drawing.Point(138, 338)
        Me.txtMsg.Multiline = True
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.Size = New System.Drawing.Size(640, 91)
        Me.txtMsg.TabIndex = 66
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(703, 435)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 67
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 464)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtMsg)
        Me.Controls.Add(Me.lvwMsg)
        Me.Controls.Add(Me.lstLump)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "对话 MESSAGE.DAT"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvwMsg As System.Windows.Forms.ListView
    Friend WithEvents lstLump As System.Windows.Forms.ListBox
    Friend WithEvents txtMsg As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
