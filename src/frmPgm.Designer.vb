<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPgm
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
        Me.btnSave = New System.Windows.Forms.Button
        Me.lblWarn = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.numSamurai = New System.Windows.Forms.NumericUpDown
        Me.numItem = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.numItemMul = New System.Windows.Forms.NumericUpDown
        Me.numArmsDiv = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkBribe = New System.Windows.Forms.CheckBox
        Me.chkRifle = New System.Windows.Forms.CheckBox
        Me.numYear = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.numSamurai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numItemMul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numArmsDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(383, 235)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblWarn
        '
        Me.lblWarn.AutoSize = True
        Me.lblWarn.Location = New System.Drawing.Point(12, 240)
        Me.lblWarn.Name = "lblWarn"
        Me.lblWarn.Size = New System.Drawing.Size(163, 13)
        Me.lblWarn.TabIndex = 2
        Me.lblWarn.Text = "非已知游戏版本，不能修改。"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "候补武将"
        '
        'numSamurai
        '
        Me.numSamurai.Location = New System.Drawing.Point(73, 64)
        Me.numSamurai.Name = "numSamurai"
        Me.numSamurai.Size = New System.Drawing.Size(80, 20)
        Me.numSamurai.TabIndex = 4
        Me.numSamurai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numItem
        '
        Me.numItem.Location = New System.Drawing.Point(73, 90)
        Me.numItem.Name = "numItem"
        Me.numItem.Size = New System.Drawing.Size(80, 20)
        Me.numItem.TabIndex = 6
        Me.numItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "候补物品"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "物品价值能力乘数因子"
        '
        'numItemMul
        '
        Me.numItemMul.Location = New System.Drawing.Point(145, 12)
        Me.numItemMul.Name = "numItemMul"
        Me.numItemMul.Size = New System.Drawing.Size(80, 20)
        Me.numItemMul.TabIndex = 8
        Me.numItemMul.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numArmsDiv
        '
        Me.numArmsDiv.Location = New System.Drawing.Point(145, 38)
        Me.numArmsDiv.Name = "numArmsDiv"
        Me.numArmsDiv.Size = New System.Drawing.Size(80, 20)
        Me.numArmsDiv.TabIndex = 10
        Me.numArmsDiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "武器价值能力除数因子"
        '
        'chkBribe
        '
        Me.chkBribe.AutoSize = True
        Me.chkBribe.Location = New System.Drawing.Point(15, 142)
        Me.chkBribe.Name = "chkBribe"
        Me.chkBribe.Size = New System.Drawing.Size(186, 17)
        Me.chkBribe.TabIndex = 11
        Me.chkBribe.Text = """公主 - 行贿 - 极少""的程序漏洞"
        Me.chkBribe.UseVisualStyleBackColor = True
        '
        'chkRifle
        '
        Me.chkRifle.AutoSize = True
        Me.chkRifle.Location = New System.Drawing.Point(15, 165)
        Me.chkRifle.Name = "chkRifle"
        Me.chkRifle.Size = New System.Drawing.Size(110, 17)
        Me.chkRifle.TabIndex = 12
        Me.chkRifle.Text = "属下买枪升魅力"
        Me.chkRifle.UseVisualStyleBackColor = True
        '
        'numYear
        '
        Me.numYear.Location = New System.Drawing.Point(73, 116)
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(80, 20)
        Me.numYear.TabIndex = 14
        Me.numYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "游戏年限"
        '
        'frmPgm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 270)
        Me.Controls.Add(Me.numYear)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkRifle)
        Me.Controls.Add(Me.chkBribe)
        Me.Controls.Add(Me.numArmsDiv)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numItemMul)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numItem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numSamurai)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblWarn)
        Me.Controls.Add(Me.btnSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPgm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "程序修改"
        CType(Me.numSamurai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numItemMul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numArmsDiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblWarn As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numSamurai As System.Windows.Forms.NumericUpDown
    Friend WithEvents numItem As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numItemMul As System.Windows.Forms.NumericUpDown
    Friend WithEvents numArmsDiv As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkBribe As System.Windows.Forms.CheckBox
    Friend WithEvents chkRifle As System.Windows.Forms.CheckBox
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
