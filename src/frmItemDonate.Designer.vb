<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemDonate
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
        Me.numType3 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.numType2 = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numType1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.numType0 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.numType5 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.numType4 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.numType3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numType3
        '
        Me.numType3.Location = New System.Drawing.Point(184, 38)
        Me.numType3.Name = "numType3"
        Me.numType3.Size = New System.Drawing.Size(80, 20)
        Me.numType3.TabIndex = 15
        Me.numType3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(134, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "武器"
        '
        'numType2
        '
        Me.numType2.Location = New System.Drawing.Point(48, 38)
        Me.numType2.Name = "numType2"
        Me.numType2.Size = New System.Drawing.Size(80, 20)
        Me.numType2.TabIndex = 13
        Me.numType2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "财宝"
        '
        'numType1
        '
        Me.numType1.Location = New System.Drawing.Point(184, 12)
        Me.numType1.Name = "numType1"
        Me.numType1.Size = New System.Drawing.Size(80, 20)
        Me.numType1.TabIndex = 11
        Me.numType1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "美术品"
        '
        'numType0
        '
        Me.numType0.Location = New System.Drawing.Point(49, 12)
        Me.numType0.Name = "numType0"
        Me.numType0.Size = New System.Drawing.Size(80, 20)
        Me.numType0.TabIndex = 9
        Me.numType0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "茶器"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(203, 135)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'numType5
        '
        Me.numType5.Location = New System.Drawing.Point(184, 64)
        Me.numType5.Name = "numType5"
        Me.numType5.Size = New System.Drawing.Size(80, 20)
        Me.numType5.TabIndex = 20
        Me.numType5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(134, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "书籍"
        '
        'numType4
        '
        Me.numType4.Location = New System.Drawing.Point(48, 64)
        Me.numType4.Name = "numType4"
        Me.numType4.Size = New System.Drawing.Size(80, 20)
        Me.numType4.TabIndex = 18
        Me.numType4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "洋货"
        '
        'frmItemDonate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 170)
        Me.Controls.Add(Me.numType5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numType4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.numType3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numType2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numType1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numType0)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmItemDonate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "进献"
        CType(Me.numType3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numType3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numType2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numType1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numType0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents numType5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numType4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
