<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCastleVar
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
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstCastleVar = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.numFood = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.numMoney = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.numControl = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.numDefense = New System.Windows.Forms.NumericUpDown()
        Me.numHorse = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numRifle = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.numMorale = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.numSoldier = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numCrop = New System.Windows.Forms.NumericUpDown()
        Me.txtOrg = New System.Windows.Forms.TextBox()
        Me.txtHead = New System.Windows.Forms.TextBox()
        Me.chkCapital = New System.Windows.Forms.CheckBox()
        Me.chkLink = New System.Windows.Forms.CheckBox()
        Me.btnNone = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.chkCombat = New System.Windows.Forms.CheckBox()
        Me.chkDirect = New System.Windows.Forms.CheckBox()
        Me.picCastle = New System.Windows.Forms.PictureBox()
        Me.chkType = New System.Windows.Forms.CheckBox()
        Me.Label = New System.Windows.Forms.Label()
        Me.numLv = New System.Windows.Forms.NumericUpDown()
        Me.numSpyCrop = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numSpyFood = New System.Windows.Forms.NumericUpDown()
        Me.numSpySoldier = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numSpyMoney = New System.Windows.Forms.NumericUpDown()
        Me.numSpyMorale = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numSpyControl = New System.Windows.Forms.NumericUpDown()
        Me.numSpyRifle = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numSpyHorse = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.numLimit = New System.Windows.Forms.NumericUpDown()
        CType(Me.numFood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDefense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHorse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRifle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMorale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSoldier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCrop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCastle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpyCrop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpyFood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpySoldier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpyMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpyMorale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpyControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpyRifle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpyHorse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(415, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(80, 20)
        Me.txtName.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(378, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "名称"
        '
        'lstCastleVar
        '
        Me.lstCastleVar.FormattingEnabled = True
        Me.lstCastleVar.Location = New System.Drawing.Point(12, 12)
        Me.lstCastleVar.Name = "lstCastleVar"
        Me.lstCastleVar.Size = New System.Drawing.Size(237, 342)
        Me.lstCastleVar.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(378, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "城主"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(378, 42)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(31, 13)
        Me.Label26.TabIndex = 115
        Me.Label26.Text = "势力"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(255, 172)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(31, 13)
        Me.Label21.TabIndex = 113
        Me.Label21.Text = "军粮"
        '
        'numFood
        '
        Me.numFood.Location = New System.Drawing.Point(292, 168)
        Me.numFood.Name = "numFood"
        Me.numFood.Size = New System.Drawing.Size(80, 20)
        Me.numFood.TabIndex = 112
        Me.numFood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(255, 146)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 13)
        Me.Label22.TabIndex = 111
        Me.Label22.Text = "军费"
        '
        'numMoney
        '
        Me.numMoney.Location = New System.Drawing.Point(292, 142)
        Me.numMoney.Name = "numMoney"
        Me.numMoney.Size = New System.Drawing.Size(80, 20)
        Me.numMoney.TabIndex = 110
        Me.numMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(255, 120)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 109
        Me.Label23.Text = "掌握"
        '
        'numControl
        '
        Me.numControl.Location = New System.Drawing.Point(292, 116)
        Me.numControl.Name = "numControl"
        Me.numControl.Size = New System.Drawing.Size(80, 20)
        Me.numControl.TabIndex = 108
        Me.numControl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(501, 172)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 107
        Me.Label14.Text = "防御"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(378, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 106
        Me.Label15.Text = "军马"
        '
        'numDefense
        '
        Me.numDefense.Location = New System.Drawing.Point(538, 168)
        Me.numDefense.Name = "numDefense"
        Me.numDefense.Size = New System.Drawing.Size(80, 20)
        Me.numDefense.TabIndex = 105
        Me.numDefense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numHorse
        '
        Me.numHorse.Location = New System.Drawing.Point(415, 168)
        Me.numHorse.Name = "numHorse"
        Me.numHorse.Size = New System.Drawing.Size(80, 20)
        Me.numHorse.TabIndex = 104
        Me.numHorse.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(378, 146)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 13)
        Me.Label17.TabIndex = 102
        Me.Label17.Text = "枪支"
        '
        'numRifle
        '
        Me.numRifle.Location = New System.Drawing.Point(415, 142)
        Me.numRifle.Name = "numRifle"
        Me.numRifle.Size = New System.Drawing.Size(80, 20)
        Me.numRifle.TabIndex = 100
        Me.numRifle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(378, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 98
        Me.Label19.Text = "士气"
        '
        'numMorale
        '
        Me.numMorale.Location = New System.Drawing.Point(415, 116)
        Me.numMorale.Name = "numMorale"
        Me.numMorale.Size = New System.Drawing.Size(80, 20)
        Me.numMorale.TabIndex = 96
        Me.numMorale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(378, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "士兵"
        '
        'numSoldier
        '
        Me.numSoldier.Location = New System.Drawing.Point(415, 90)
        Me.numSoldier.Name = "numSoldier"
        Me.numSoldier.Size = New System.Drawing.Size(80, 20)
        Me.numSoldier.TabIndex = 93
        Me.numSoldier.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(255, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 91
        Me.Label8.Text = "生产"
        '
        'numCrop
        '
        Me.numCrop.Location = New System.Drawing.Point(292, 90)
        Me.numCrop.Name = "numCrop"
        Me.numCrop.Size = New System.Drawing.Size(80, 20)
        Me.numCrop.TabIndex = 89
        Me.numCrop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOrg
        '
        Me.txtOrg.Location = New System.Drawing.Point(415, 38)
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.ReadOnly = True
        Me.txtOrg.Size = New System.Drawing.Size(80, 20)
        Me.txtOrg.TabIndex = 118
        '
        'txtHead
        '
        Me.txtHead.Location = New System.Drawing.Point(415, 64)
        Me.txtHead.Name = "txtHead"
        Me.txtHead.ReadOnly = True
        Me.txtHead.Size = New System.Drawing.Size(80, 20)
        Me.txtHead.TabIndex = 119
        '
        'chkCapital
        '
        Me.chkCapital.AutoSize = True
        Me.chkCapital.Location = New System.Drawing.Point(501, 40)
        Me.chkCapital.Name = "chkCapital"
        Me.chkCapital.Size = New System.Drawing.Size(50, 17)
        Me.chkCapital.TabIndex = 121
        Me.chkCapital.Text = "居城"
        Me.chkCapital.UseVisualStyleBackColor = True
        '
        'chkLink
        '
        Me.chkLink.AutoSize = True
        Me.chkLink.Location = New System.Drawing.Point(557, 40)
        Me.chkLink.Name = "chkLink"
        Me.chkLink.Size = New System.Drawing.Size(50, 17)
        Me.chkLink.TabIndex = 123
        Me.chkLink.Text = "连接"
        Me.chkLink.UseVisualStyleBackColor = True
        '
        'btnNone
        '
        Me.btnNone.Location = New System.Drawing.Point(381, 329)
        Me.btnNone.Name = "btnNone"
        Me.btnNone.Size = New System.Drawing.Size(75, 23)
        Me.btnNone.TabIndex = 127
        Me.btnNone.Text = "无"
        Me.btnNone.UseVisualStyleBackColor = True
        Me.btnNone.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(462, 329)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 126
        Me.btnSelect.Text = "选择"
        Me.btnSelect.UseVisualStyleBackColor = True
        Me.btnSelect.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(543, 329)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 125
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'chkCombat
        '
        Me.chkCombat.AutoSize = True
        Me.chkCombat.Location = New System.Drawing.Point(557, 66)
        Me.chkCombat.Name = "chkCombat"
        Me.chkCombat.Size = New System.Drawing.Size(50, 17)
        Me.chkCombat.TabIndex = 129
        Me.chkCombat.Text = "困守"
        Me.chkCombat.UseVisualStyleBackColor = True
        '
        'chkDirect
        '
        Me.chkDirect.AutoSize = True
        Me.chkDirect.Location = New System.Drawing.Point(501, 66)
        Me.chkDirect.Name = "chkDirect"
        Me.chkDirect.Size = New System.Drawing.Size(50, 17)
        Me.chkDirect.TabIndex = 128
        Me.chkDirect.Text = "直辖"
        Me.chkDirect.UseVisualStyleBackColor = True
        '
        'picCastle
        '
        Me.picCastle.Location = New System.Drawing.Point(262, 12)
        Me.picCastle.Name = "picCastle"
        Me.picCastle.Size = New System.Drawing.Size(80, 64)
        Me.picCastle.TabIndex = 130
        Me.picCastle.TabStop = False
        '
        'chkType
        '
        Me.chkType.AutoSize = True
        Me.chkType.Location = New System.Drawing.Point(501, 92)
        Me.chkType.Name = "chkType"
        Me.chkType.Size = New System.Drawing.Size(50, 17)
        Me.chkType.TabIndex = 131
        Me.chkType.Text = "山城"
        Me.chkType.UseVisualStyleBackColor = True
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(501, 120)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(31, 13)
        Me.Label.TabIndex = 133
        Me.Label.Text = "等级"
        '
        'numLv
        '
        Me.numLv.Location = New System.Drawing.Point(538, 116)
        Me.numLv.Name = "numLv"
        Me.numLv.Size = New System.Drawing.Size(80, 20)
        Me.numLv.TabIndex = 132
        Me.numLv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numSpyCrop
        '
        Me.numSpyCrop.Location = New System.Drawing.Point(292, 220)
        Me.numSpyCrop.Name = "numSpyCrop"
        Me.numSpyCrop.Size = New System.Drawing.Size(80, 20)
        Me.numSpyCrop.TabIndex = 150
        Me.numSpyCrop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(378, 250)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "军粮"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(255, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 151
        Me.Label12.Text = "生产"
        '
        'numSpyFood
        '
        Me.numSpyFood.Location = New System.Drawing.Point(415, 246)
        Me.numSpyFood.Name = "numSpyFood"
        Me.numSpyFood.Size = New System.Drawing.Size(80, 20)
        Me.numSpyFood.TabIndex = 164
        Me.numSpyFood.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numSpySoldier
        '
        Me.numSpySoldier.Location = New System.Drawing.Point(415, 272)
        Me.numSpySoldier.Name = "numSpySoldier"
        Me.numSpySoldier.Size = New System.Drawing.Size(80, 20)
        Me.numSpySoldier.TabIndex = 152
        Me.numSpySoldier.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(378, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 163
        Me.Label4.Text = "军费"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(378, 276)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 153
        Me.Label11.Text = "士兵"
        '
        'numSpyMoney
        '
        Me.numSpyMoney.Location = New System.Drawing.Point(415, 220)
        Me.numSpyMoney.Name = "numSpyMoney"
        Me.numSpyMoney.Size = New System.Drawing.Size(80, 20)
        Me.numSpyMoney.TabIndex = 162
        Me.numSpyMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numSpyMorale
        '
        Me.numSpyMorale.Location = New System.Drawing.Point(292, 272)
        Me.numSpyMorale.Name = "numSpyMorale"
        Me.numSpyMorale.Size = New System.Drawing.Size(80, 20)
        Me.numSpyMorale.TabIndex = 154
        Me.numSpyMorale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(255, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 161
        Me.Label5.Text = "掌握"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(255, 276)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 155
        Me.Label9.Text = "士气"
        '
        'numSpyControl
        '
        Me.numSpyControl.Location = New System.Drawing.Point(292, 246)
        Me.numSpyControl.Name = "numSpyControl"
        Me.numSpyControl.Size = New System.Drawing.Size(80, 20)
        Me.numSpyControl.TabIndex = 160
        Me.numSpyControl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numSpyRifle
        '
        Me.numSpyRifle.Location = New System.Drawing.Point(292, 298)
        Me.numSpyRifle.Name = "numSpyRifle"
        Me.numSpyRifle.Size = New System.Drawing.Size(80, 20)
        Me.numSpyRifle.TabIndex = 156
        Me.numSpyRifle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(378, 302)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 159
        Me.Label6.Text = "军马"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(255, 302)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 157
        Me.Label7.Text = "枪支"
        '
        'numSpyHorse
        '
        Me.numSpyHorse.Location = New System.Drawing.Point(415, 298)
        Me.numSpyHorse.Name = "numSpyHorse"
        Me.numSpyHorse.Size = New System.Drawing.Size(80, 20)
        Me.numSpyHorse.TabIndex = 158
        Me.numSpyHorse.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(255, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 166
        Me.Label13.Text = "已知情报"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(501, 146)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 168
        Me.Label16.Text = "上限"
        '
        'numLimit
        '
        Me.numLimit.Enabled = False
        Me.numLimit.Location = New System.Drawing.Point(538, 142)
        Me.numLimit.Name = "numLimit"
        Me.numLimit.Size = New System.Drawing.Size(80, 20)
        Me.numLimit.TabIndex = 167
        Me.numLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmCastleVar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 364)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.numLimit)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.numSpyCrop)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.numSpyFood)
        Me.Controls.Add(Me.numSpySoldier)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numSpyMoney)
        Me.Controls.Add(Me.numSpyMorale)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.numSpyControl)
        Me.Controls.Add(Me.numSpyRifle)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.numSpyHorse)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.numLv)
        Me.Controls.Add(Me.chkType)
        Me.Controls.Add(Me.picCastle)
        Me.Controls.Add(Me.chkCombat)
        Me.Controls.Add(Me.chkDirect)
        Me.Controls.Add(Me.btnNone)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.chkLink)
        Me.Controls.Add(Me.chkCapital)
        Me.Controls.Add(Me.txtHead)
        Me.Controls.Add(Me.txtOrg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.numFood)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.numMoney)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.numControl)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.numDefense)
        Me.Controls.Add(Me.numHorse)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.numRifle)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.numMorale)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.numSoldier)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.numCrop)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstCastleVar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCastleVar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "城堡"
        CType(Me.numFood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDefense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHorse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRifle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMorale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSoldier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCrop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCastle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpyCrop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpyFood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpySoldier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpyMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpyMorale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpyControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpyRifle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpyHorse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstCastleVar As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents numFood As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents numMoney As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents numControl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numDefense As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHorse As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents numRifle As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents numMorale As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents numSoldier As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numCrop As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtOrg As System.Windows.Forms.TextBox
    Friend WithEvents txtHead As System.Windows.Forms.TextBox
    Friend WithEvents chkCapital As System.Windows.Forms.CheckBox
    Friend WithEvents chkLink As System.Windows.Forms.CheckBox
    Friend WithEvents btnNone As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents chkCombat As System.Windows.Forms.CheckBox
    Friend WithEvents chkDirect As System.Windows.Forms.CheckBox
    Friend WithEvents picCastle As System.Windows.Forms.PictureBox
    Friend WithEvents chkType As System.Windows.Forms.CheckBox
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents numLv As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSpyCrop As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents numSpyFood As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSpySoldier As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numSpyMoney As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSpyMorale As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numSpyControl As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSpyRifle As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numSpyHorse As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents numLimit As System.Windows.Forms.NumericUpDown
End Class
