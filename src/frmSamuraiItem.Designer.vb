<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSamuraiItem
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
        Me.txtLast = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numStrategyXp = New System.Windows.Forms.NumericUpDown()
        Me.numStrategyLv = New System.Windows.Forms.NumericUpDown()
        Me.txtRev01 = New System.Windows.Forms.TextBox()
        Me.txtFirst = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numTacticXp = New System.Windows.Forms.NumericUpDown()
        Me.numTacticLv = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numTrust = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numSalary = New System.Windows.Forms.NumericUpDown()
        Me.numHP = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.numArgue = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.numArt = New System.Windows.Forms.NumericUpDown()
        Me.numBuild = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numTea = New System.Windows.Forms.NumericUpDown()
        Me.numHorseLv = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.numTrick = New System.Windows.Forms.NumericUpDown()
        Me.numRifleLv = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.numConduct = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.numCharm = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.numBiz = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.numForeign = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.numAmbition = New System.Windows.Forms.NumericUpDown()
        Me.numSword = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtOrg = New System.Windows.Forms.TextBox()
        Me.txtHome = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.numCurY = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.numCurX = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.numSrcY = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.numSrcX = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.numDestY = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.numDestX = New System.Windows.Forms.NumericUpDown()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.numType = New System.Windows.Forms.NumericUpDown()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtTask = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.numRifleQty = New System.Windows.Forms.NumericUpDown()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.numHorseQty = New System.Windows.Forms.NumericUpDown()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.numSoldier = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.numMorale = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.picFace = New System.Windows.Forms.PictureBox()
        Me.numCurMap = New System.Windows.Forms.NumericUpDown()
        Me.numSrcMap = New System.Windows.Forms.NumericUpDown()
        Me.numDestMap = New System.Windows.Forms.NumericUpDown()
        Me.txtRev03 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.txtTroop = New System.Windows.Forms.TextBox()
        Me.chkDead = New System.Windows.Forms.CheckBox()
        Me.chkHate = New System.Windows.Forms.CheckBox()
        Me.chkKnow = New System.Windows.Forms.CheckBox()
        Me.chkTeam = New System.Windows.Forms.CheckBox()
        Me.txtCurAction = New System.Windows.Forms.TextBox()
        Me.txtTgtAction = New System.Windows.Forms.TextBox()
        Me.chkFill = New System.Windows.Forms.CheckBox()
        Me.chkAward = New System.Windows.Forms.CheckBox()
        Me.txtCurLocate = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkCombat = New System.Windows.Forms.CheckBox()
        Me.chkBetray = New System.Windows.Forms.CheckBox()
        Me.chkArmyProtege = New System.Windows.Forms.CheckBox()
        Me.chkArmyAged = New System.Windows.Forms.CheckBox()
        Me.chkFirm = New System.Windows.Forms.CheckBox()
        Me.chkHonest = New System.Windows.Forms.CheckBox()
        Me.chkMind = New System.Windows.Forms.CheckBox()
        Me.chkBrave = New System.Windows.Forms.CheckBox()
        Me.chkPersonRev5 = New System.Windows.Forms.CheckBox()
        Me.chkPersonRev6 = New System.Windows.Forms.CheckBox()
        Me.chkPersonRev3 = New System.Windows.Forms.CheckBox()
        Me.chkPersonRev1 = New System.Windows.Forms.CheckBox()
        Me.chkDone = New System.Windows.Forms.CheckBox()
        Me.chkAbort = New System.Windows.Forms.CheckBox()
        Me.chkOver = New System.Windows.Forms.CheckBox()
        Me.chkWait = New System.Windows.Forms.CheckBox()
        Me.txtDestLocate = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        CType(Me.numStrategyXp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numStrategyLv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTacticXp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTacticLv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTrust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numArgue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBuild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHorseLv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTrick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRifleLv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numConduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCharm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBiz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numForeign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAmbition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCurY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCurX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSrcY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSrcX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDestY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDestX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRifleQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHorseQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSoldier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMorale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCurMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSrcMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDestMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLast
        '
        Me.txtLast.Location = New System.Drawing.Point(255, 12)
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(117, 20)
        Me.txtLast.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(255, 328)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "经验"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(255, 302)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "战略"
        '
        'numStrategyXp
        '
        Me.numStrategyXp.Location = New System.Drawing.Point(292, 324)
        Me.numStrategyXp.Name = "numStrategyXp"
        Me.numStrategyXp.Size = New System.Drawing.Size(80, 20)
        Me.numStrategyXp.TabIndex = 37
        Me.numStrategyXp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numStrategyLv
        '
        Me.numStrategyLv.Location = New System.Drawing.Point(292, 298)
        Me.numStrategyLv.Name = "numStrategyLv"
        Me.numStrategyLv.Size = New System.Drawing.Size(80, 20)
        Me.numStrategyLv.TabIndex = 36
        Me.numStrategyLv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRev01
        '
        Me.txtRev01.Location = New System.Drawing.Point(135, 90)
        Me.txtRev01.Name = "txtRev01"
        Me.txtRev01.Size = New System.Drawing.Size(114, 20)
        Me.txtRev01.TabIndex = 35
        '
        'txtFirst
        '
        Me.txtFirst.Location = New System.Drawing.Point(169, 12)
        Me.txtFirst.Name = "txtFirst"
        Me.txtFirst.Size = New System.Drawing.Size(80, 20)
        Me.txtFirst.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(132, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "姓名"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(132, 328)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "经验"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(132, 302)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "战术"
        '
        'numTacticXp
        '
        Me.numTacticXp.Location = New System.Drawing.Point(169, 324)
        Me.numTacticXp.Name = "numTacticXp"
        Me.numTacticXp.Size = New System.Drawing.Size(80, 20)
        Me.numTacticXp.TabIndex = 44
        Me.numTacticXp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numTacticLv
        '
        Me.numTacticLv.Location = New System.Drawing.Point(169, 298)
        Me.numTacticLv.Name = "numTacticLv"
        Me.numTacticLv.Size = New System.Drawing.Size(80, 20)
        Me.numTacticLv.TabIndex = 43
        Me.numTacticLv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(132, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "信赖"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(378, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "职务"
        '
        'numTrust
        '
        Me.numTrust.Location = New System.Drawing.Point(169, 64)
        Me.numTrust.Name = "numTrust"
        Me.numTrust.Size = New System.Drawing.Size(80, 20)
        Me.numTrust.TabIndex = 48
        Me.numTrust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(255, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "月俸"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(378, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "体力"
        '
        'numSalary
        '
        Me.numSalary.Location = New System.Drawing.Point(292, 64)
        Me.numSalary.Name = "numSalary"
        Me.numSalary.Size = New System.Drawing.Size(80, 20)
        Me.numSalary.TabIndex = 52
        Me.numSalary.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numHP
        '
        Me.numHP.Location = New System.Drawing.Point(415, 64)
        Me.numHP.Name = "numHP"
        Me.numHP.Size = New System.Drawing.Size(80, 20)
        Me.numHP.TabIndex = 51
        Me.numHP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(132, 276)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 69
        Me.Label13.Text = "辩才"
        '
        'numArgue
        '
        Me.numArgue.Location = New System.Drawing.Point(169, 272)
        Me.numArgue.Name = "numArgue"
        Me.numArgue.Size = New System.Drawing.Size(80, 20)
        Me.numArgue.TabIndex = 67
        Me.numArgue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(255, 250)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "艺术"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(132, 250)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 65
        Me.Label15.Text = "筑城"
        '
        'numArt
        '
        Me.numArt.Location = New System.Drawing.Point(292, 246)
        Me.numArt.Name = "numArt"
        Me.numArt.Size = New System.Drawing.Size(80, 20)
        Me.numArt.TabIndex = 64
        Me.numArt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numBuild
        '
        Me.numBuild.Location = New System.Drawing.Point(169, 246)
        Me.numBuild.Name = "numBuild"
        Me.numBuild.Size = New System.Drawing.Size(80, 20)
        Me.numBuild.TabIndex = 63
        Me.numBuild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(255, 224)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "茶道"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(132, 224)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 13)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "骑马"
        '
        'numTea
        '
        Me.numTea.Location = New System.Drawing.Point(292, 220)
        Me.numTea.Name = "numTea"
        Me.numTea.Size = New System.Drawing.Size(80, 20)
        Me.numTea.TabIndex = 60
        Me.numTea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numHorseLv
        '
        Me.numHorseLv.Location = New System.Drawing.Point(169, 220)
        Me.numHorseLv.Name = "numHorseLv"
        Me.numHorseLv.Size = New System.Drawing.Size(80, 20)
        Me.numHorseLv.TabIndex = 59
        Me.numHorseLv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(255, 198)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "谋略"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(132, 198)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "铁炮"
        '
        'numTrick
        '
        Me.numTrick.Location = New System.Drawing.Point(292, 194)
        Me.numTrick.Name = "numTrick"
        Me.numTrick.Size = New System.Drawing.Size(80, 20)
        Me.numTrick.TabIndex = 56
        Me.numTrick.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numRifleLv
        '
        Me.numRifleLv.Location = New System.Drawing.Point(169, 194)
        Me.numRifleLv.Name = "numRifleLv"
        Me.numRifleLv.Size = New System.Drawing.Size(80, 20)
        Me.numRifleLv.TabIndex = 55
        Me.numRifleLv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 276)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 82
        Me.Label20.Text = "统御"
        '
        'numConduct
        '
        Me.numConduct.Location = New System.Drawing.Point(46, 272)
        Me.numConduct.Name = "numConduct"
        Me.numConduct.Size = New System.Drawing.Size(80, 20)
        Me.numConduct.TabIndex = 81
        Me.numConduct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(9, 250)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(31, 13)
        Me.Label21.TabIndex = 80
        Me.Label21.Text = "魅力"
        '
        'numCharm
        '
        Me.numCharm.Location = New System.Drawing.Point(46, 246)
        Me.numCharm.Name = "numCharm"
        Me.numCharm.Size = New System.Drawing.Size(80, 20)
        Me.numCharm.TabIndex = 79
        Me.numCharm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(9, 224)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 13)
        Me.Label22.TabIndex = 78
        Me.Label22.Text = "内政"
        '
        'numBiz
        '
        Me.numBiz.Location = New System.Drawing.Point(46, 220)
        Me.numBiz.Name = "numBiz"
        Me.numBiz.Size = New System.Drawing.Size(80, 20)
        Me.numBiz.TabIndex = 77
        Me.numBiz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 198)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 76
        Me.Label23.Text = "外交"
        '
        'numForeign
        '
        Me.numForeign.Location = New System.Drawing.Point(46, 194)
        Me.numForeign.Name = "numForeign"
        Me.numForeign.Size = New System.Drawing.Size(80, 20)
        Me.numForeign.TabIndex = 75
        Me.numForeign.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(9, 328)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 13)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "野心"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 302)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(31, 13)
        Me.Label25.TabIndex = 73
        Me.Label25.Text = "武力"
        '
        'numAmbition
        '
        Me.numAmbition.Location = New System.Drawing.Point(46, 324)
        Me.numAmbition.Name = "numAmbition"
        Me.numAmbition.Size = New System.Drawing.Size(80, 20)
        Me.numAmbition.TabIndex = 72
        Me.numAmbition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numSword
        '
        Me.numSword.Location = New System.Drawing.Point(46, 298)
        Me.numSword.Name = "numSword"
        Me.numSword.Size = New System.Drawing.Size(80, 20)
        Me.numSword.TabIndex = 71
        Me.numSword.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(255, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "城堡"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(132, 42)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(31, 13)
        Me.Label26.TabIndex = 85
        Me.Label26.Text = "势力"
        '
        'txtOrg
        '
        Me.txtOrg.Location = New System.Drawing.Point(169, 38)
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.ReadOnly = True
        Me.txtOrg.Size = New System.Drawing.Size(80, 20)
        Me.txtOrg.TabIndex = 88
        '
        'txtHome
        '
        Me.txtHome.Location = New System.Drawing.Point(292, 38)
        Me.txtHome.Name = "txtHome"
        Me.txtHome.ReadOnly = True
        Me.txtHome.Size = New System.Drawing.Size(80, 20)
        Me.txtHome.TabIndex = 89
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(9, 120)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 13)
        Me.Label28.TabIndex = 96
        Me.Label28.Text = "当前"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(255, 120)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(14, 13)
        Me.Label29.TabIndex = 95
        Me.Label29.Text = "Y"
        '
        'numCurY
        '
        Me.numCurY.Location = New System.Drawing.Point(292, 116)
        Me.numCurY.Name = "numCurY"
        Me.numCurY.Size = New System.Drawing.Size(80, 20)
        Me.numCurY.TabIndex = 94
        Me.numCurY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(132, 120)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(14, 13)
        Me.Label30.TabIndex = 93
        Me.Label30.Text = "X"
        '
        'numCurX
        '
        Me.numCurX.Location = New System.Drawing.Point(169, 116)
        Me.numCurX.Name = "numCurX"
        Me.numCurX.Size = New System.Drawing.Size(80, 20)
        Me.numCurX.TabIndex = 92
        Me.numCurX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(9, 146)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(31, 13)
        Me.Label31.TabIndex = 102
        Me.Label31.Text = "出发"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(255, 146)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(14, 13)
        Me.Label32.TabIndex = 101
        Me.Label32.Text = "Y"
        '
        'numSrcY
        '
        Me.numSrcY.Location = New System.Drawing.Point(292, 142)
        Me.numSrcY.Name = "numSrcY"
        Me.numSrcY.Size = New System.Drawing.Size(80, 20)
        Me.numSrcY.TabIndex = 100
        Me.numSrcY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(132, 146)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(14, 13)
        Me.Label33.TabIndex = 99
        Me.Label33.Text = "X"
        '
        'numSrcX
        '
        Me.numSrcX.Location = New System.Drawing.Point(169, 142)
        Me.numSrcX.Name = "numSrcX"
        Me.numSrcX.Size = New System.Drawing.Size(80, 20)
        Me.numSrcX.TabIndex = 98
        Me.numSrcX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 172)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 13)
        Me.Label34.TabIndex = 108
        Me.Label34.Text = "目的"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(255, 172)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(14, 13)
        Me.Label35.TabIndex = 107
        Me.Label35.Text = "Y"
        '
        'numDestY
        '
        Me.numDestY.Location = New System.Drawing.Point(292, 168)
        Me.numDestY.Name = "numDestY"
        Me.numDestY.Size = New System.Drawing.Size(80, 20)
        Me.numDestY.TabIndex = 106
        Me.numDestY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(132, 172)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(14, 13)
        Me.Label36.TabIndex = 105
        Me.Label36.Text = "X"
        '
        'numDestX
        '
        Me.numDestX.Location = New System.Drawing.Point(169, 168)
        Me.numDestX.Name = "numDestX"
        Me.numDestX.Size = New System.Drawing.Size(80, 20)
        Me.numDestX.TabIndex = 104
        Me.numDestX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(543, 415)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 112
        Me.btnSave.Text = "保存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(9, 403)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 13)
        Me.Label37.TabIndex = 116
        Me.Label37.Text = "相性"
        '
        'numType
        '
        Me.numType.Location = New System.Drawing.Point(46, 399)
        Me.numType.Name = "numType"
        Me.numType.Size = New System.Drawing.Size(80, 20)
        Me.numType.TabIndex = 115
        Me.numType.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTarget
        '
        Me.txtTarget.Location = New System.Drawing.Point(415, 220)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.ReadOnly = True
        Me.txtTarget.Size = New System.Drawing.Size(80, 20)
        Me.txtTarget.TabIndex = 124
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(378, 224)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(31, 13)
        Me.Label38.TabIndex = 123
        Me.Label38.Text = "目标"
        '
        'txtTask
        '
        Me.txtTask.Location = New System.Drawing.Point(415, 194)
        Me.txtTask.Name = "txtTask"
        Me.txtTask.ReadOnly = True
        Me.txtTask.Size = New System.Drawing.Size(80, 20)
        Me.txtTask.TabIndex = 122
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(378, 198)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 121
        Me.Label39.Text = "任务"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(378, 302)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(31, 13)
        Me.Label40.TabIndex = 130
        Me.Label40.Text = "洋枪"
        '
        'numRifleQty
        '
        Me.numRifleQty.Location = New System.Drawing.Point(415, 298)
        Me.numRifleQty.Name = "numRifleQty"
        Me.numRifleQty.Size = New System.Drawing.Size(80, 20)
        Me.numRifleQty.TabIndex = 129
        Me.numRifleQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(378, 276)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(31, 13)
        Me.Label41.TabIndex = 128
        Me.Label41.Text = "军马"
        '
        'numHorseQty
        '
        Me.numHorseQty.Location = New System.Drawing.Point(415, 272)
        Me.numHorseQty.Name = "numHorseQty"
        Me.numHorseQty.Size = New System.Drawing.Size(80, 20)
        Me.numHorseQty.TabIndex = 127
        Me.numHorseQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(378, 250)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(31, 13)
        Me.Label42.TabIndex = 126
        Me.Label42.Text = "士兵"
        '
        'numSoldier
        '
        Me.numSoldier.Location = New System.Drawing.Point(415, 246)
        Me.numSoldier.Name = "numSoldier"
        Me.numSoldier.Size = New System.Drawing.Size(80, 20)
        Me.numSoldier.TabIndex = 125
        Me.numSoldier.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(378, 328)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(31, 13)
        Me.Label43.TabIndex = 132
        Me.Label43.Text = "士气"
        '
        'numMorale
        '
        Me.numMorale.Location = New System.Drawing.Point(415, 324)
        Me.numMorale.Name = "numMorale"
        Me.numMorale.Size = New System.Drawing.Size(80, 20)
        Me.numMorale.TabIndex = 131
        Me.numMorale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(9, 377)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(31, 13)
        Me.Label45.TabIndex = 137
        Me.Label45.Text = "军职"
        '
        'picFace
        '
        Me.picFace.Location = New System.Drawing.Point(12, 12)
        Me.picFace.Name = "picFace"
        Me.picFace.Size = New System.Drawing.Size(64, 80)
        Me.picFace.TabIndex = 140
        Me.picFace.TabStop = False
        '
        'numCurMap
        '
        Me.numCurMap.Location = New System.Drawing.Point(46, 116)
        Me.numCurMap.Name = "numCurMap"
        Me.numCurMap.Size = New System.Drawing.Size(80, 20)
        Me.numCurMap.TabIndex = 141
        Me.numCurMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numSrcMap
        '
        Me.numSrcMap.Location = New System.Drawing.Point(46, 142)
        Me.numSrcMap.Name = "numSrcMap"
        Me.numSrcMap.Size = New System.Drawing.Size(80, 20)
        Me.numSrcMap.TabIndex = 142
        Me.numSrcMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numDestMap
        '
        Me.numDestMap.Location = New System.Drawing.Point(46, 168)
        Me.numDestMap.Name = "numDestMap"
        Me.numDestMap.Size = New System.Drawing.Size(80, 20)
        Me.numDestMap.TabIndex = 143
        Me.numDestMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRev03
        '
        Me.txtRev03.Location = New System.Drawing.Point(255, 90)
        Me.txtRev03.Name = "txtRev03"
        Me.txtRev03.Size = New System.Drawing.Size(117, 20)
        Me.txtRev03.TabIndex = 144
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(378, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 146
        Me.Label1.Text = "行动"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(378, 120)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(31, 13)
        Me.Label27.TabIndex = 145
        Me.Label27.Text = "行动"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(415, 38)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.ReadOnly = True
        Me.txtTitle.Size = New System.Drawing.Size(80, 20)
        Me.txtTitle.TabIndex = 149
        '
        'txtTroop
        '
        Me.txtTroop.Location = New System.Drawing.Point(46, 373)
        Me.txtTroop.Name = "txtTroop"
        Me.txtTroop.ReadOnly = True
        Me.txtTroop.Size = New System.Drawing.Size(80, 20)
        Me.txtTroop.TabIndex = 154
        '
        'chkDead
        '
        Me.chkDead.AutoSize = True
        Me.chkDead.Location = New System.Drawing.Point(23, 350)
        Me.chkDead.Name = "chkDead"
        Me.chkDead.Size = New System.Drawing.Size(50, 17)
        Me.chkDead.TabIndex = 155
        Me.chkDead.Text = "死亡"
        Me.chkDead.UseVisualStyleBackColor = True
        '
        'chkHate
        '
        Me.chkHate.AutoSize = True
        Me.chkHate.Location = New System.Drawing.Point(191, 350)
        Me.chkHate.Name = "chkHate"
        Me.chkHate.Size = New System.Drawing.Size(50, 17)
        Me.chkHate.TabIndex = 156
        Me.chkHate.Text = "敌对"
        Me.chkHate.UseVisualStyleBackColor = True
        '
        'chkKnow
        '
        Me.chkKnow.AutoSize = True
        Me.chkKnow.Location = New System.Drawing.Point(303, 350)
        Me.chkKnow.Name = "chkKnow"
        Me.chkKnow.Size = New System.Drawing.Size(50, 17)
        Me.chkKnow.TabIndex = 157
        Me.chkKnow.Text = "认识"
        Me.chkKnow.UseVisualStyleBackColor = True
        '
        'chkTeam
        '
        Me.chkTeam.AutoSize = True
        Me.chkTeam.Location = New System.Drawing.Point(135, 375)
        Me.chkTeam.Name = "chkTeam"
        Me.chkTeam.Size = New System.Drawing.Size(50, 17)
        Me.chkTeam.TabIndex = 159
        Me.chkTeam.Text = "带兵"
        Me.chkTeam.UseVisualStyleBackColor = True
        '
        'txtCurAction
        '
        Me.txtCurAction.Location = New System.Drawing.Point(415, 116)
        Me.txtCurAction.Name = "txtCurAction"
        Me.txtCurAction.ReadOnly = True
        Me.txtCurAction.Size = New System.Drawing.Size(80, 20)
        Me.txtCurAction.TabIndex = 160
        '
        'txtTgtAction
        '
        Me.txtTgtAction.Location = New System.Drawing.Point(415, 168)
        Me.txtTgtAction.Name = "txtTgtAction"
        Me.txtTgtAction.ReadOnly = True
        Me.txtTgtAction.Size = New System.Drawing.Size(80, 20)
        Me.txtTgtAction.TabIndex = 161
        '
        'chkFill
        '
        Me.chkFill.AutoSize = True
        Me.chkFill.Location = New System.Drawing.Point(359, 375)
        Me.chkFill.Name = "chkFill"
        Me.chkFill.Size = New System.Drawing.Size(50, 17)
        Me.chkFill.TabIndex = 166
        Me.chkFill.Text = "替补"
        Me.chkFill.UseVisualStyleBackColor = True
        '
        'chkAward
        '
        Me.chkAward.AutoSize = True
        Me.chkAward.Location = New System.Drawing.Point(415, 375)
        Me.chkAward.Name = "chkAward"
        Me.chkAward.Size = New System.Drawing.Size(50, 17)
        Me.chkAward.TabIndex = 167
        Me.chkAward.Text = "奖励"
        Me.chkAward.UseVisualStyleBackColor = True
        '
        'txtCurLocate
        '
        Me.txtCurLocate.Location = New System.Drawing.Point(538, 116)
        Me.txtCurLocate.Name = "txtCurLocate"
        Me.txtCurLocate.ReadOnly = True
        Me.txtCurLocate.Size = New System.Drawing.Size(80, 20)
        Me.txtCurLocate.TabIndex = 169
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(501, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 168
        Me.Label12.Text = "地名"
        '
        'chkCombat
        '
        Me.chkCombat.AutoSize = True
        Me.chkCombat.Location = New System.Drawing.Point(191, 375)
        Me.chkCombat.Name = "chkCombat"
        Me.chkCombat.Size = New System.Drawing.Size(50, 17)
        Me.chkCombat.TabIndex = 172
        Me.chkCombat.Text = "战斗"
        Me.chkCombat.UseVisualStyleBackColor = True
        '
        'chkBetray
        '
        Me.chkBetray.AutoSize = True
        Me.chkBetray.Location = New System.Drawing.Point(415, 350)
        Me.chkBetray.Name = "chkBetray"
        Me.chkBetray.Size = New System.Drawing.Size(50, 17)
        Me.chkBetray.TabIndex = 173
        Me.chkBetray.Text = "谋反"
        Me.chkBetray.UseVisualStyleBackColor = True
        '
        'chkArmyProtege
        '
        Me.chkArmyProtege.AutoSize = True
        Me.chkArmyProtege.Location = New System.Drawing.Point(303, 375)
        Me.chkArmyProtege.Name = "chkArmyProtege"
        Me.chkArmyProtege.Size = New System.Drawing.Size(50, 17)
        Me.chkArmyProtege.TabIndex = 175
        Me.chkArmyProtege.Text = "亲信"
        Me.chkArmyProtege.UseVisualStyleBackColor = True
        '
        'chkArmyAged
        '
        Me.chkArmyAged.AutoSize = True
        Me.chkArmyAged.Location = New System.Drawing.Point(247, 375)
        Me.chkArmyAged.Name = "chkArmyAged"
        Me.chkArmyAged.Size = New System.Drawing.Size(50, 17)
        Me.chkArmyAged.TabIndex = 174
        Me.chkArmyAged.Text = "元服"
        Me.chkArmyAged.UseVisualStyleBackColor = True
        '
        'chkFirm
        '
        Me.chkFirm.AutoSize = True
        Me.chkFirm.Location = New System.Drawing.Point(303, 401)
        Me.chkFirm.Name = "chkFirm"
        Me.chkFirm.Size = New System.Drawing.Size(50, 17)
        Me.chkFirm.TabIndex = 179
        Me.chkFirm.Text = "果断"
        Me.chkFirm.UseVisualStyleBackColor = True
        '
        'chkHonest
        '
        Me.chkHonest.AutoSize = True
        Me.chkHonest.Location = New System.Drawing.Point(247, 401)
        Me.chkHonest.Name = "chkHonest"
        Me.chkHonest.Size = New System.Drawing.Size(50, 17)
        Me.chkHonest.TabIndex = 178
        Me.chkHonest.Text = "诚实"
        Me.chkHonest.UseVisualStyleBackColor = True
        '
        'chkMind
        '
        Me.chkMind.AutoSize = True
        Me.chkMind.Location = New System.Drawing.Point(191, 401)
        Me.chkMind.Name = "chkMind"
        Me.chkMind.Size = New System.Drawing.Size(50, 17)
        Me.chkMind.TabIndex = 177
        Me.chkMind.Text = "理智"
        Me.chkMind.UseVisualStyleBackColor = True
        '
        'chkBrave
        '
        Me.chkBrave.AutoSize = True
        Me.chkBrave.Location = New System.Drawing.Point(135, 401)
        Me.chkBrave.Name = "chkBrave"
        Me.chkBrave.Size = New System.Drawing.Size(50, 17)
        Me.chkBrave.TabIndex = 176
        Me.chkBrave.Text = "勇敢"
        Me.chkBrave.UseVisualStyleBackColor = True
        '
        'chkPersonRev5
        '
        Me.chkPersonRev5.AutoSize = True
        Me.chkPersonRev5.Location = New System.Drawing.Point(135, 350)
        Me.chkPersonRev5.Name = "chkPersonRev5"
        Me.chkPersonRev5.Size = New System.Drawing.Size(50, 17)
        Me.chkPersonRev5.TabIndex = 181
        Me.chkPersonRev5.Text = "未知"
        Me.chkPersonRev5.UseVisualStyleBackColor = True
        '
        'chkPersonRev6
        '
        Me.chkPersonRev6.AutoSize = True
        Me.chkPersonRev6.Location = New System.Drawing.Point(79, 350)
        Me.chkPersonRev6.Name = "chkPersonRev6"
        Me.chkPersonRev6.Size = New System.Drawing.Size(50, 17)
        Me.chkPersonRev6.TabIndex = 180
        Me.chkPersonRev6.Text = "未知"
        Me.chkPersonRev6.UseVisualStyleBackColor = True
        '
        'chkPersonRev3
        '
        Me.chkPersonRev3.AutoSize = True
        Me.chkPersonRev3.Location = New System.Drawing.Point(247, 350)
        Me.chkPersonRev3.Name = "chkPersonRev3"
        Me.chkPersonRev3.Size = New System.Drawing.Size(50, 17)
        Me.chkPersonRev3.TabIndex = 182
        Me.chkPersonRev3.Text = "未知"
        Me.chkPersonRev3.UseVisualStyleBackColor = True
        '
        'chkPersonRev1
        '
        Me.chkPersonRev1.AutoSize = True
        Me.chkPersonRev1.Location = New System.Drawing.Point(359, 350)
        Me.chkPersonRev1.Name = "chkPersonRev1"
        Me.chkPersonRev1.Size = New System.Drawing.Size(50, 17)
        Me.chkPersonRev1.TabIndex = 183
        Me.chkPersonRev1.Text = "未知"
        Me.chkPersonRev1.UseVisualStyleBackColor = True
        '
        'chkDone
        '
        Me.chkDone.AutoSize = True
        Me.chkDone.Location = New System.Drawing.Point(560, 222)
        Me.chkDone.Name = "chkDone"
        Me.chkDone.Size = New System.Drawing.Size(50, 17)
        Me.chkDone.TabIndex = 185
        Me.chkDone.Text = "完成"
        Me.chkDone.UseVisualStyleBackColor = True
        '
        'chkAbort
        '
        Me.chkAbort.AutoSize = True
        Me.chkAbort.Location = New System.Drawing.Point(560, 196)
        Me.chkAbort.Name = "chkAbort"
        Me.chkAbort.Size = New System.Drawing.Size(50, 17)
        Me.chkAbort.TabIndex = 184
        Me.chkAbort.Text = "中止"
        Me.chkAbort.UseVisualStyleBackColor = True
        '
        'chkOver
        '
        Me.chkOver.AutoSize = True
        Me.chkOver.Location = New System.Drawing.Point(504, 222)
        Me.chkOver.Name = "chkOver"
        Me.chkOver.Size = New System.Drawing.Size(50, 17)
        Me.chkOver.TabIndex = 186
        Me.chkOver.Text = "结束"
        Me.chkOver.UseVisualStyleBackColor = True
        '
        'chkWait
        '
        Me.chkWait.AutoSize = True
        Me.chkWait.Location = New System.Drawing.Point(504, 196)
        Me.chkWait.Name = "chkWait"
        Me.chkWait.Size = New System.Drawing.Size(50, 17)
        Me.chkWait.TabIndex = 187
        Me.chkWait.Text = "等待"
        Me.chkWait.UseVisualStyleBackColor = True
        '
        'txtDestLocate
        '
        Me.txtDestLocate.Location = New System.Drawing.Point(538, 168)
        Me.txtDestLocate.Name = "txtDestLocate"
        Me.txtDestLocate.ReadOnly = True
        Me.txtDestLocate.Size = New System.Drawing.Size(80, 20)
        Me.txtDestLocate.TabIndex = 189
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(501, 172)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(31, 13)
        Me.Label44.TabIndex = 188
        Me.Label44.Text = "地名"
        '
        'frmSamuraiItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 450)
        Me.Controls.Add(Me.txtDestLocate)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.chkWait)
        Me.Controls.Add(Me.chkOver)
        Me.Controls.Add(Me.chkDone)
        Me.Controls.Add(Me.chkAbort)
        Me.Controls.Add(Me.chkPersonRev1)
        Me.Controls.Add(Me.chkPersonRev3)
        Me.Controls.Add(Me.chkPersonRev5)
        Me.Controls.Add(Me.chkPersonRev6)
        Me.Controls.Add(Me.chkFirm)
        Me.Controls.Add(Me.chkHonest)
        Me.Controls.Add(Me.chkMind)
        Me.Controls.Add(Me.chkBrave)
        Me.Controls.Add(Me.chkArmyProtege)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.chkArmyAged)
        Me.Controls.Add(Me.chkTeam)
        Me.Controls.Add(Me.chkCombat)
        Me.Controls.Add(Me.chkBetray)
        Me.Controls.Add(Me.txtTroop)
        Me.Controls.Add(Me.txtCurLocate)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.chkAward)
        Me.Controls.Add(Me.chkFill)
        Me.Controls.Add(Me.txtTgtAction)
        Me.Controls.Add(Me.txtCurAction)
        Me.Controls.Add(Me.chkKnow)
        Me.Controls.Add(Me.chkHate)
        Me.Controls.Add(Me.chkDead)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtRev03)
        Me.Controls.Add(Me.numDestMap)
        Me.Controls.Add(Me.numSrcMap)
        Me.Controls.Add(Me.numCurMap)
        Me.Controls.Add(Me.picFace)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.numMorale)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.numRifleQty)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.numHorseQty)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.numSoldier)
        Me.Controls.Add(Me.txtTarget)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtTask)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.numType)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.numDestY)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.numDestX)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.numSrcY)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.numSrcX)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.numCurY)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.numCurX)
        Me.Controls.Add(Me.txtHome)
        Me.Controls.Add(Me.txtOrg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.numConduct)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.numCharm)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.numBiz)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.numForeign)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.numAmbition)
        Me.Controls.Add(Me.numSword)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.numArgue)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.numArt)
        Me.Controls.Add(Me.numBuild)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.numTea)
        Me.Controls.Add(Me.numHorseLv)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.numTrick)
        Me.Controls.Add(Me.numRifleLv)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numSalary)
        Me.Controls.Add(Me.numHP)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.numTrust)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.numTacticXp)
        Me.Controls.Add(Me.numTacticLv)
        Me.Controls.Add(Me.txtLast)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numStrategyXp)
        Me.Controls.Add(Me.numStrategyLv)
        Me.Controls.Add(Me.txtRev01)
        Me.Controls.Add(Me.txtFirst)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSamuraiItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "武将"
        CType(Me.numStrategyXp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numStrategyLv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTacticXp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTacticLv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTrust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSalary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numArgue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBuild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHorseLv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTrick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRifleLv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numConduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCharm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBiz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numForeign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAmbition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCurY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCurX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSrcY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSrcX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDestY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDestX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRifleQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHorseQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSoldier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMorale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCurMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSrcMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDestMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLast As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numStrategyXp As System.Windows.Forms.NumericUpDown
    Friend WithEvents numStrategyLv As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRev01 As System.Windows.Forms.TextBox
    Friend WithEvents txtFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numTacticXp As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTacticLv As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numTrust As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numSalary As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHP As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents numArgue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numArt As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBuild As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents numTea As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHorseLv As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents numTrick As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRifleLv As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents numConduct As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents numCharm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents numBiz As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents numForeign As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents numAmbition As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSword As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtOrg As System.Windows.Forms.TextBox
    Friend WithEvents txtHome As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents numCurY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents numCurX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents numSrcY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents numSrcX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents numDestY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents numDestX As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents numType As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTarget As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtTask As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents numRifleQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents numHorseQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents numSoldier As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents numMorale As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents picFace As System.Windows.Forms.PictureBox
    Friend WithEvents numCurMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSrcMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDestMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRev03 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtTroop As System.Windows.Forms.TextBox
    Friend WithEvents chkDead As System.Windows.Forms.CheckBox
    Friend WithEvents chkHate As System.Windows.Forms.CheckBox
    Friend WithEvents chkKnow As System.Windows.Forms.CheckBox
    Friend WithEvents chkTeam As System.Windows.Forms.CheckBox
    Friend WithEvents txtCurAction As System.Windows.Forms.TextBox
    Friend WithEvents txtTgtAction As System.Windows.Forms.TextBox
    Friend WithEvents chkFill As System.Windows.Forms.CheckBox
    Friend WithEvents chkAward As System.Windows.Forms.CheckBox
    Friend WithEvents txtCurLocate As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkCombat As System.Windows.Forms.CheckBox
    Friend WithEvents chkBetray As System.Windows.Forms.CheckBox
    Friend WithEvents chkArmyProtege As System.Windows.Forms.CheckBox
    Friend WithEvents chkArmyAged As System.Windows.Forms.CheckBox
    Friend WithEvents chkFirm As System.Windows.Forms.CheckBox
    Friend WithEvents chkHonest As System.Windows.Forms.CheckBox
    Friend WithEvents chkMind As System.Windows.Forms.CheckBox
    Friend WithEvents chkBrave As System.Windows.Forms.CheckBox
    Friend WithEvents chkPersonRev5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPersonRev6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPersonRev3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPersonRev1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDone As System.Windows.Forms.CheckBox
    Friend WithEvents chkAbort As System.Windows.Forms.CheckBox
    Friend WithEvents chkOver As System.Windows.Forms.CheckBox
    Friend WithEvents chkWait As System.Windows.Forms.CheckBox
    Friend WithEvents txtDestLocate As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label

End Class
