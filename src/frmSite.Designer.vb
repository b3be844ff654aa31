<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSite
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
        Me.lstSite = New System.Windows.Forms.ListBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.numY = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.numX = New System.Windows.Forms.NumericUpDown
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.picBg = New System.Windows.Forms.PictureBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.numMap = New System.Windows.Forms.NumericUpDown
        Me.txtType = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLocate = New System.Windows.Forms.TextBox
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstSite
        '
        Me.lstSite.FormattingEnabled = True
        Me.lstSite.Location = New System.Drawing.Point(12, 12)
        Me.lstSite.Name = "lstSite"
        Me.lstSite.Size = New System.Drawing.Size(133, 251)
        Me.lstSite.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(341, 68)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(14, 13)
        Me.Label35.TabIndex = 133
        Me.Label35.Text = "Y"
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(378, 64)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(80, 20)
        Me.numY.TabIndex = 132
        Me.numY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(341, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(14, 13)
        Me.Label36.TabIndex = 131
        Me.Label36.Text = "X"
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(378, 38)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(80, 20)
        Me.numX.TabIndex = 130
        Me.numX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(341, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 13)
        Me.Label34.TabIndex = 134
        Me.Label34.Text = "地图"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(151, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "店主"
        '
        'picBg
        '
        Me.picBg.Location = New System.Drawing.Point(151, 39)
        Me.picBg.Name = "picBg"
        Me.picBg.Size = New System.Drawing.Size(184, 128)
        Me.picBg.TabIndex = 138
        Me.picBg.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(383, 235)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 139
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'numMap
        '
        Me.numMap.Location = New System.Drawing.Point(378, 12)
        Me.numMap.Name = "numMap"
        Me.numMap.Size = New System.Drawing.Size(80, 20)
        Me.numMap.TabIndex = 140
        Me.numMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(188, 12)
        Me.txtType.Name = "txtType"
        Me.txtType.ReadOnly = True
        Me.txtType.Size = New System.Drawing.Size(147, 20)
        Me.txtType.TabIndex = 141
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(341, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "地名"
        '
        'txtLocate
        '
        Me.txtLocate.Location = New System.Drawing.Point(378, 90)
        Me.txtLocate.Name = "txtLocate"
        Me.txtLocate.ReadOnly = True
        Me.txtLocate.Size = New System.Drawing.Size(80, 20)
        Me.txtLocate.TabIndex = 143
        '
        'frmSite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 270)
        Me.Controls.Add(Me.txtLocate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.numMap)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.picBg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.numY)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.numX)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.lstSite)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "店铺"
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstSite As System.Windows.Forms.ListBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picBg As System.Windows.Forms.PictureBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents numMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLocate As System.Windows.Forms.TextBox
End Class
