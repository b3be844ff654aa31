<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFace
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
        Me.picFace = New System.Windows.Forms.PictureBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.numIndex = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numMouth = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numNose = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numEye = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numBelow = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numAbove = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numType = New System.Windows.Forms.NumericUpDown()
        Me.txtIndex = New System.Windows.Forms.TextBox()
        CType(Me.picFace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMouth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEye, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBelow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAbove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picFace
        '
        Me.picFace.Location = New System.Drawing.Point(12, 12)
        Me.picFace.Name = "picFace"
        Me.picFace.Size = New System.Drawing.Size(64, 80)
        Me.picFace.TabIndex = 0
        Me.picFace.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(253, 144)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'numIndex
        '
        Me.numIndex.Location = New System.Drawing.Point(125, 12)
        Me.numIndex.Name = "numIndex"
        Me.numIndex.Size = New System.Drawing.Size(80, 20)
        Me.numIndex.TabIndex = 2
        Me.numIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(88, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "编码"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(211, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "嘴巴"
        '
        'numMouth
        '
        Me.numMouth.Location = New System.Drawing.Point(248, 38)
        Me.numMouth.Name = "numMouth"
        Me.numMouth.Size = New System.Drawing.Size(80, 20)
        Me.numMouth.TabIndex = 26
        Me.numMouth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(211, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "眼睛"
        '
        'numNose
        '
        Me.numNose.Location = New System.Drawing.Point(248, 90)
        Me.numNose.Name = "numNose"
        Me.numNose.Size = New System.Drawing.Size(80, 20)
        Me.numNose.TabIndex = 24
        Me.numNose.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(211, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "鼻子"
        '
        'numEye
        '
        Me.numEye.Location = New System.Drawing.Point(248, 64)
        Me.numEye.Name = "numEye"
        Me.numEye.Size = New System.Drawing.Size(80, 20)
        Me.numEye.TabIndex = 22
        Me.numEye.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(88, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "下部"
        '
        'numBelow
        '
        Me.numBelow.Location = New System.Drawing.Point(125, 90)
        Me.numBelow.Name = "numBelow"
        Me.numBelow.Size = New System.Drawing.Size(80, 20)
        Me.numBelow.TabIndex = 20
        Me.numBelow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(88, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "上部"
        '
        'numAbove
        '
        Me.numAbove.Location = New System.Drawing.Point(125, 64)
        Me.numAbove.Name = "numAbove"
        Me.numAbove.Size = New System.Drawing.Size(80, 20)
        Me.numAbove.TabIndex = 18
        Me.numAbove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(88, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "类型"
        '
        'numType
        '
        Me.numType.Location = New System.Drawing.Point(125, 38)
        Me.numType.Name = "numType"
        Me.numType.Size = New System.Drawing.Size(80, 20)
        Me.numType.TabIndex = 16
        Me.numType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIndex
        '
        Me.txtIndex.Location = New System.Drawing.Point(211, 12)
        Me.txtIndex.Name = "txtIndex"
        Me.txtIndex.ReadOnly = True
        Me.txtIndex.Size = New System.Drawing.Size(117, 20)
        Me.txtIndex.TabIndex = 28
        '
        'frmFace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 179)
        Me.Controls.Add(Me.txtIndex)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.numMouth)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.numNose)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numEye)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numBelow)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numAbove)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.numIndex)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.picFace)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "肖像"
        CType(Me.picFace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMouth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEye, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBelow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAbove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picFace As System.Windows.Forms.PictureBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents numIndex As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numMouth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numNose As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numEye As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numBelow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numAbove As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numType As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtIndex As System.Windows.Forms.TextBox
End Class
