<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStrTab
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
		Me.lstStrTab = New System.Windows.Forms.ListBox
		Me.btnSave = New System.Windows.Forms.Button
		Me.txtBuffer = New System.Windows.Forms.TextBox
		Me.txtText = New System.Windows.Forms.TextBox
		Me.lvwStrTab = New System.Windows.Forms.ListView
		Me.txtLength = New System.Windows.Forms.TextBox
		Me.txtFrom = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'lstStrTab
		'
		Me.lstStrTab.FormattingEnabled = True
		Me.lstStrTab.Location = New System.Drawing.Point(12, 12)
		Me.lstStrTab.Name = "lstStrTab"
		Me.lstStrTab.Size = New System.Drawing.Size(156, 342)
		Me.lstStrTab.TabIndex = 3
		'
		'btnSave
		'
		Me.btnSave.Enabled = False
		Me.btnSave.Location = New System.Drawing.Point(543, 329)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(75, 23)
		Me.btnSave.TabIndex = 105
		Me.btnSave.Text = "保存"
		Me.btnSave.UseVisualStyleBackColor = True
		'
		'txtBuffer
		'
		Me.txtBuffer.Location = New System.Drawing.Point(174, 303)
		Me.txtBuffer.Name = "txtBuffer"
		Me.txtBuffer.ReadOnly = True
		Me.txtBuffer.Size = New System.Drawing.Size(444, 20)
		Me.txtBuffer.TabIndex = 110
		'
		'txtText
		'
		Me.txtText.Location = New System.Drawing.Point(174, 277)
		Me.txtText.Name = "txtText"
		Me.txtText.Size = New System.Drawing.Size(444, 20)
		Me.txtText.TabIndex = 109
		'
		'lvwStrTab
		'
		Me.lvwStrTab.FullRowSelect = True
		Me.lvwStrTab.HideSelection = False
		Me.lvwStrTab.Location = New System.Drawing.Point(174, 12)
		Me.lvwStrTab.MultiSelect = False
		Me.lvwStrTab.Name = "lvwStrTab"
		Me.lvwStrTab.Size = New System.Drawing.Size(444, 259)
		Me.lvwStrTab.TabIndex = 111
		Me.lvwStrTab.UseCompatibleStateImageBehavior = False
		Me.lvwStrTab.View = System.Windows.Forms.View.Details
		'
		'txtLength
		'
		Me.txtLength.Location = New System.Drawing.Point(334, 330)
		Me.txtLength.Name = "txtLength"
		Me.txtLength.ReadOnly = True
		Me.txtLength.Size = New System.Drawing.Size(80, 20)
		Me.txtLength.TabIndex = 115
		Me.txtLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtFrom
		'
		Me.txtFrom.Location = New System.Drawing.Point(211, 330)
		Me.txtFrom.Name = "txtFrom"
		Me.txtFrom.ReadOnly = True
		Me.txtFrom.Size = New System.Drawing.Size(80, 20)
		Me.txtFrom.TabIndex = 114
		Me.txtFrom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(297, 334)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(31, 13)
		Me.Label3.TabIndex = 113
		Me.Label3.Text = "长度"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.Location = New System.Drawing.Point(174, 334)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(31, 13)
		Me.Label26.TabIndex = 112
		Me.Label26.Text = "开始"
		'
		'frmStrTab
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(630, 364)
		Me.Controls.Add(Me.txtLength)
		Me.Controls.Add(Me.txtFrom)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.lvwStrTab)
		Me.Controls.Add(Me.txtBuffer)
		Me.Controls.Add(Me.txtText)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.lstStrTab)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmStrTab"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "文本"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents lstStrTab As System.Windows.Forms.ListBox
	Friend WithEvents btnSave As System.Windows.Forms.Button
	Friend WithEvents txtBuffer As System.Windows.Forms.TextBox
	Friend WithEvents txtText As System.Windows.Forms.TextBox
	Friend WithEvents lvwStrTab As System.Windows.Forms.ListView
	Friend WithEvents txtLength As System.Windows.Forms.TextBox
	Friend WithEvents txtFrom As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label

End Class
