<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGirl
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
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstGirl = New System.Windows.Forms.ListBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtOrg = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblAmity = New System.Windows.Forms.Label
        Me.numAmity = New System.Windows.Forms.NumericUpDown
        Me.btnSave = New System.Windows.Forms.Button
        Me.picHime = New System.Windows.Forms.PictureBox
        Me.numPic = New System.Windows.Forms.NumericUpDown
        Me.chkSimple = New System.Windows.Forms.CheckBox
        Me.chkVanity = New System.Windows.Forms.CheckBox
        Me.chkGentle = New System.Windows.Forms.CheckBox
        Me.chkBeauty = New System.Windows.Forms.CheckBox
        Me.chkCommit = New System.Windows.Forms.CheckBox
        Me.chkRev = New System.Windows.Forms.CheckBox
        Me.chkMadam = New System.Windows.Forms.CheckBox
        Me.chkNoble = New System.Windows.Forms.CheckBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.txtAdvice = New System.Windows.Forms.TextBox
        Me.chkIdle = New System.Windows.Forms.CheckBox
        Me.chkEvade = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.numAmity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(255, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(80, 20)
        Me.txtName.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "姓名"
        '
        'lstGirl
        '
        Me.lstGirl.FormattingEnabled = True
        Me.lstGirl.Location = New System.Drawing.Point(12, 12)
        Me.lstGirl.Name = "lstGirl"
        Me.lstGirl.Size = New System.Drawing.Size(130, 251)
        Me.lstGirl.TabIndex = 13
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(218, 42)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(31, 13)
        Me.Label27.TabIndex = 92
        Me.Label27.Text = "肖像"
        '
        'txtOrg
        '
        Me.txtOrg.Location = New System.Drawing.Point(378, 12)
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.ReadOnly = True
        Me.txtOrg.Size = New System.Drawing.Size(80, 20)
        Me.txtOrg.TabIndex = 95
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(341, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(31, 13)
        Me.Label26.TabIndex = 94
        Me.Label26.Text = "势力"
        '
        'lblAmity
        '
        Me.lblAmity.AutoSize = True
        Me.lblAmity.Location = New System.Drawing.Point(218, 68)
        Me.lblAmity.Name = "lblAmity"
        Me.lblAmity.Size = New System.Drawing.Size(31, 13)
        Me.lblAmity.TabIndex = 97
        Me.lblAmity.Text = "好感"
        '
        'numAmity
        '
        Me.numAmity.Location = New System.Drawing.Point(255, 64)
        Me.numAmity.Name = "numAmity"
        Me.numAmity.Size = New System.Drawing.Size(80, 20)
        Me.numAmity.TabIndex = 96
        Me.numAmity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(383, 235)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 99
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'picHime
        '
        Me.picHime.Location = New System.Drawing.Point(148, 12)
        Me.picHime.Name = "picHime"
        Me.picHime.Size = New System.Drawing.Size(64, 80)
        Me.picHime.TabIndex = 100
        Me.picHime.TabStop = False
        '
        'numPic
        '
        Me.numPic.Location = New System.Drawing.Point(255, 38)
        Me.numPic.Name = "numPic"
        Me.numPic.Size = New System.Drawing.Size(80, 20)
        Me.numPic.TabIndex = 101
        Me.numPic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSimple
        '
        Me.chkSimple.AutoSize = True
        Me.chkSimple.Location = New System.Drawing.Point(148, 98)
        Me.chkSimple.Name = "chkSimple"
        Me.chkSimple.Size = New System.Drawing.Size(50, 17)
        Me.chkSimple.TabIndex = 102
        Me.chkSimple.Text = "单纯"
        Me.chkSimple.UseVisualStyleBackColor = True
        '
        'chkVanity
        '
        Me.chkVanity.AutoSize = True
        Me.chkVanity.Location = New System.Drawing.Point(204, 98)
        Me.chkVanity.Name = "chkVanity"
        Me.chkVanity.Size = New System.Drawing.Size(50, 17)
        Me.chkVanity.TabIndex = 103
        Me.chkVanity.Text = "虚荣"
        Me.chkVanity.UseVisualStyleBackColor = True
        '
        'chkGentle
        '
        Me.chkGentle.AutoSize = True
        Me.chkGentle.Location = New System.Drawing.Point(260, 98)
        Me.chkGentle.Name = "chkGentle"
        Me.chkGentle.Size = New System.Drawing.Size(50, 17)
        Me.chkGentle.TabIndex = 104
        Me.chkGentle.Text = "温柔"
        Me.chkGentle.UseVisualStyleBackColor = True
        '
        'chkBeauty
        '
        Me.chkBeauty.AutoSize = True
        Me.chkBeauty.Location = New System.Drawing.Point(316, 98)
        Me.chkBeauty.Name = "chkBeauty"
        Me.chkBeauty.Size = New System.Drawing.Size(50, 17)
        Me.chkBeauty.TabIndex = 105
        Me.chkBeauty.Text = "美丽"
        Me.chkBeauty.UseVisualStyleBackColor = True
        '
        'chkCommit
        '
        Me.chkCommit.AutoSize = True
        Me.chkCommit.Location = New System.Drawing.Point(148, 121)
        Me.chkCommit.Name = "chkCommit"
        Me.chkCommit.Size = New System.Drawing.Size(50, 17)
        Me.chkCommit.TabIndex = 106
        Me.chkCommit.Text = "委托"
        Me.chkCommit.UseVisualStyleBackColor = True
        '
        'chkRev
        '
        Me.chkRev.AutoSize = True
        Me.chkRev.Location = New System.Drawing.Point(204, 121)
        Me.chkRev.Name = "chkRev"
        Me.chkRev.Size = New System.Drawing.Size(50, 17)
        Me.chkRev.TabIndex = 107
        Me.chkRev.Text = "未知"
        Me.chkRev.UseVisualStyleBackColor = True
        '
        'chkMadam
        '
        Me.chkMadam.AutoSize = True
        Me.chkMadam.Location = New System.Drawing.Point(260, 121)
        Me.chkMadam.Name = "chkMadam"
        Me.chkMadam.Size = New System.Drawing.Size(50, 17)
        Me.chkMadam.TabIndex = 108
        Me.chkMadam.Text = "夫人"
        Me.chkMadam.UseVisualStyleBackColor = True
        '
        'chkNoble
        '
        Me.chkNoble.AutoSize = True
        Me.chkNoble.Location = New System.Drawing.Point(316, 121)
        Me.chkNoble.Name = "chkNoble"
        Me.chkNoble.Size = New System.Drawing.Size(50, 17)
        Me.chkNoble.TabIndex = 109
        Me.chkNoble.Text = "贵族"
        Me.chkNoble.UseVisualStyleBackColor = True
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(378, 38)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.ReadOnly = True
        Me.txtTitle.Size = New System.Drawing.Size(80, 20)
        Me.txtTitle.TabIndex = 112
        '
        'txtAdvice
        '
        Me.txtAdvice.Location = New System.Drawing.Point(378, 64)
        Me.txtAdvice.Name = "txtAdvice"
        Me.txtAdvice.ReadOnly = True
        Me.txtAdvice.Size = New System.Drawing.Size(80, 20)
        Me.txtAdvice.TabIndex = 114
        '
        'chkIdle
        '
        Me.chkIdle.AutoSize = True
        Me.chkIdle.Location = New System.Drawing.Point(372, 98)
        Me.chkIdle.Name = "chkIdle"
        Me.chkIdle.Size = New System.Drawing.Size(50, 17)
        Me.chkIdle.TabIndex = 111
        Me.chkIdle.Text = "空闲"
        Me.chkIdle.UseVisualStyleBackColor = True
        '
        'chkEvade
        '
        Me.chkEvade.AutoSize = True
        Me.chkEvade.Location = New System.Drawing.Point(372, 121)
        Me.chkEvade.Name = "chkEvade"
        Me.chkEvade.Size = New System.Drawing.Size(50, 17)
        Me.chkEvade.TabIndex = 110
        Me.chkEvade.Text = "回避"
        Me.chkEvade.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(341, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "建议"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(341, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "职务"
        '
        'frmGirl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 270)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkSimple)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkCommit)
        Me.Controls.Add(Me.chkIdle)
        Me.Controls.Add(Me.txtAdvice)
        Me.Controls.Add(Me.chkNoble)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.chkEvade)
        Me.Controls.Add(Me.numPic)
        Me.Controls.Add(Me.chkBeauty)
        Me.Controls.Add(Me.picHime)
        Me.Controls.Add(Me.chkRev)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkVanity)
        Me.Controls.Add(Me.lblAmity)
        Me.Controls.Add(Me.chkGentle)
        Me.Controls.Add(Me.numAmity)
        Me.Controls.Add(Me.chkMadam)
        Me.Controls.Add(Me.txtOrg)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstGirl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGirl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "姬"
        CType(Me.numAmity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstGirl As System.Windows.Forms.ListBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtOrg As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblAmity As System.Windows.Forms.Label
    Friend WithEvents numAmity As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents picHime As System.Windows.Forms.PictureBox
    Friend WithEvents numPic As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSimple As System.Windows.Forms.CheckBox
    Friend WithEvents chkVanity As System.Windows.Forms.CheckBox
    Friend WithEvents chkGentle As System.Windows.Forms.CheckBox
    Friend WithEvents chkBeauty As System.Windows.Forms.CheckBox
    Friend WithEvents chkCommit As System.Windows.Forms.CheckBox
    Friend WithEvents chkRev As System.Windows.Forms.CheckBox
    Friend WithEvents chkMadam As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoble As System.Windows.Forms.CheckBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvice As System.Windows.Forms.TextBox
    Friend WithEvents chkIdle As System.Windows.Forms.CheckBox
    Friend WithEvents chkEvade As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
