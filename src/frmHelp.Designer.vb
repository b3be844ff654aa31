<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Me.lstMain = New System.Windows.Forms.ListBox
        Me.lnkUpdate = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'lstMain
        '
        Me.lstMain.FormattingEnabled = True
        Me.lstMain.Location = New System.Drawing.Point(12, 12)
        Me.lstMain.Name = "lstMain"
        Me.lstMain.Size = New System.Drawing.Size(446, 225)
        Me.lstMain.TabIndex = 0
        '
        'lnkUpdate
        '
        Me.lnkUpdate.AutoSize = True
        Me.lnkUpdate.Location = New System.Drawing.Point(403, 248)
        Me.lnkUpdate.Name = "lnkUpdate"
        Me.lnkUpdate.Size = New System.Drawing.Size(55, 13)
        Me.lnkUpdate.TabIndex = 1
        Me.lnkUpdate.TabStop = True
        Me.lnkUpdate.Text = "更新程序"
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 270)
        Me.Controls.Add(Me.lnkUpdate)
        Me.Controls.Add(Me.lstMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "帮助"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstMain As System.Windows.Forms.ListBox
    Friend WithEvents lnkUpdate As System.Windows.Forms.LinkLabel
End Class
