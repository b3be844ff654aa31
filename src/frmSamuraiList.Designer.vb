<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSamuraiList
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
        Me.lvwSamurai = New System.Windows.Forms.ListView
        Me.btnNone = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.cboView = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'lvwSamurai
        '
        Me.lvwSamurai.FullRowSelect = True
        Me.lvwSamurai.HideSelection = False
        Me.lvwSamurai.Location = New System.Drawing.Point(12, 41)
        Me.lvwSamurai.MultiSelect = False
        Me.lvwSamurai.Name = "lvwSamurai"
        Me.lvwSamurai.Size = New System.Drawing.Size(766, 417)
        Me.lvwSamurai.TabIndex = 0
        Me.lvwSamurai.UseCompatibleStateImageBehavior = False
        Me.lvwSamurai.View = System.Windows.Forms.View.Details
        '
        'btnNone
        '
        Me.btnNone.Location = New System.Drawing.Point(541, 12)
        Me.btnNone.Name = "btnNone"
        Me.btnNone.Size = New System.Drawing.Size(75, 23)
        Me.btnNone.TabIndex = 116
        Me.btnNone.Text = "无"
        Me.btnNone.UseVisualStyleBackColor = True
        Me.btnNone.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(622, 12)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 115
        Me.btnSelect.Text = "选择"
        Me.btnSelect.UseVisualStyleBackColor = True
        Me.btnSelect.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(703, 12)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 117
        Me.btnEdit.Text = "编辑"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'cboView
        '
        Me.cboView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboView.FormattingEnabled = True
        Me.cboView.Location = New System.Drawing.Point(12, 13)
        Me.cboView.Name = "cboView"
        Me.cboView.Size = New System.Drawing.Size(121, 21)
        Me.cboView.TabIndex = 118
        '
        'frmSamuraiList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 470)
        Me.Controls.Add(Me.cboView)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnNone)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.lvwSamurai)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSamuraiList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmList"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lvwSamurai As System.Windows.Forms.ListView
    Friend WithEvents btnNone As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents cboView As System.Windows.Forms.ComboBox
End Class
