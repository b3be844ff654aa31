<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCastleDef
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.numLv0 = New System.Windows.Forms.NumericUpDown
        Me.numLv1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.numLv2 = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numLv3 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        CType(Me.numLv0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLv3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "空城"
        '
        'numLv0
        '
        Me.numLv0.Location = New System.Drawing.Point(49, 12)
        Me.numLv0.Name = "numLv0"
        Me.numLv0.Size = New System.Drawing.Size(80, 20)
        Me.numLv0.TabIndex = 1
        Me.numLv0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numLv1
        '
        Me.numLv1.Location = New System.Drawing.Point(49, 38)
        Me.numLv1.Name = "numLv1"
        Me.numLv1.Size = New System.Drawing.Size(80, 20)
        Me.numLv1.TabIndex = 3
        Me.numLv1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "一层"
        '
        'numLv2
        '
        Me.numLv2.Location = New System.Drawing.Point(49, 64)
        Me.numLv2.Name = "numLv2"
        Me.numLv2.Size = New System.Drawing.Size(80, 20)
        Me.numLv2.TabIndex = 5
        Me.numLv2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "二层"
        '
        'numLv3
        '
        Me.numLv3.Location = New System.Drawing.Point(49, 90)
        Me.numLv3.Name = "numLv3"
        Me.numLv3.Size = New System.Drawing.Size(80, 20)
        Me.numLv3.TabIndex = 7
        Me.numLv3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "三层"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(203, 135)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmCastleDef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 170)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.numLv3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numLv2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numLv1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numLv0)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCastleDef"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "城防"
        CType(Me.numLv0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLv3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numLv0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLv1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numLv2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numLv3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
