<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.cboUser = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserTown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserToff = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserGirl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserOrg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserSamurai = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserCastle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSys = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMsg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSysItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSysSamurai = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSysCastle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSysTown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCastleDef = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItemDonate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPgm = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtRev02 = New System.Windows.Forms.TextBox()
        Me.txtRev04 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numMonth = New System.Windows.Forms.NumericUpDown()
        Me.numDay = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numYear = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numHour = New System.Windows.Forms.NumericUpDown()
        Me.numMoney = New System.Windows.Forms.NumericUpDown()
        Me.txtRev05 = New System.Windows.Forms.TextBox()
        Me.txtRev06 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numSpeed = New System.Windows.Forms.NumericUpDown()
        Me.chkNinja = New System.Windows.Forms.CheckBox()
        Me.chkMusic = New System.Windows.Forms.CheckBox()
        Me.chkAnimate = New System.Windows.Forms.CheckBox()
        Me.chkInfo = New System.Windows.Forms.CheckBox()
        Me.ssbMain = New System.Windows.Forms.StatusStrip()
        Me.sslAbout = New System.Windows.Forms.ToolStripStatusLabel()
        Me.numMap = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numMapY = New System.Windows.Forms.NumericUpDown()
        Me.numMapX = New System.Windows.Forms.NumericUpDown()
        Me.txtRev03 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTrace = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtTaskType = New System.Windows.Forms.TextBox()
        Me.txtTaskTarget = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtRev08 = New System.Windows.Forms.TextBox()
        Me.lblTaskDataW = New System.Windows.Forms.Label()
        Me.numTaskDataW = New System.Windows.Forms.NumericUpDown()
        Me.numTaskData1 = New System.Windows.Forms.NumericUpDown()
        Me.lblTaskData1 = New System.Windows.Forms.Label()
        Me.txtTaskData2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.numEventStage = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblTaskData2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.numTaskTerm = New System.Windows.Forms.NumericUpDown()
        Me.chkAttend = New System.Windows.Forms.CheckBox()
        Me.chkGrace = New System.Windows.Forms.CheckBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.chkOver = New System.Windows.Forms.CheckBox()
        Me.chkDelay = New System.Windows.Forms.CheckBox()
        Me.chkLeave = New System.Windows.Forms.CheckBox()
        Me.chkFail = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCate = New System.Windows.Forms.TextBox()
        Me.txtWeather = New System.Windows.Forms.TextBox()
        Me.txtMapType = New System.Windows.Forms.TextBox()
        Me.txtCmdRev = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkWaiJiao = New System.Windows.Forms.CheckBox()
        Me.chkMouLue = New System.Windows.Forms.CheckBox()
        Me.chkGongZhu = New System.Windows.Forms.CheckBox()
        Me.chkNeiZheng = New System.Windows.Forms.CheckBox()
        Me.chkHuiJian = New System.Windows.Forms.CheckBox()
        Me.chkHuiJia = New System.Windows.Forms.CheckBox()
        Me.chkHuiYi = New System.Windows.Forms.CheckBox()
        Me.chkJieJian = New System.Windows.Forms.CheckBox()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkAbort = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtAbsent = New System.Windows.Forms.TextBox()
        Me.txtJpMap = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkSound = New System.Windows.Forms.CheckBox()
        Me.txtEvent = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.numAddSamurai = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.numAddItem = New System.Windows.Forms.NumericUpDown()
        Me.txtRev09 = New System.Windows.Forms.TextBox()
        Me.chkEventRename = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.numEventRecruit = New System.Windows.Forms.NumericUpDown()
        Me.txtRev10 = New System.Windows.Forms.TextBox()
        Me.txtEventSamurai0 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtEventSamurai1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtEventSamurai2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtRev11 = New System.Windows.Forms.TextBox()
        Me.txtRev12 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.numAttend = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lvwEventOrg = New System.Windows.Forms.ListView()
        Me.lvwEventState = New System.Windows.Forms.ListView()
        Me.mnuMain.SuspendLayout()
        CType(Me.numMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssbMain.SuspendLayout()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMapY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMapX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTaskDataW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTaskData1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEventStage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTaskTerm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numAddSamurai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAddItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEventRecruit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAttend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cboUser, Me.mnuUser, Me.mnuSys, Me.mnuLoad, Me.mnuSave, Me.mnuHelp, Me.mnuTool, Me.mnuPgm})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(790, 25)
        Me.mnuMain.TabIndex = 0
        Me.mnuMain.Text = "MenuStrip1"
        '
        'cboUser
        '
        Me.cboUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUser.Name = "cboUser"
        Me.cboUser.Size = New System.Drawing.Size(140, 21)
        '
        'mnuUser
        '
        Me.mnuUser.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUserTown, Me.mnuUserItem, Me.mnuUserToff, Me.mnuUserGirl, Me.mnuUserOrg, Me.mnuUserSamurai, Me.mnuUserCastle})
        Me.mnuUser.Name = "mnuUser"
        Me.mnuUser.Size = New System.Drawing.Size(43, 21)
        Me.mnuUser.Text = "进度"
        '
        'mnuUserTown
        '
        Me.mnuUserTown.Name = "mnuUserTown"
        Me.mnuUserTown.Size = New System.Drawing.Size(98, 22)
        Me.mnuUserTown.Text = "城镇"
        '
        'mnuUserItem
        '
        Me.mnuUserItem.Name = "mnuUserItem"
        Me.mnuUserItem.Size = New System.Drawing.Size(98, 22)
        Me.mnuUserItem.Text = "物品"
        '
        'mnuUserToff
        '
        Me.mnuUserToff.Name = "mnuUserToff"
        Me.mnuUserToff.Size = New System.Drawing.Size(98, 22)
        Me.mnuUserToff.Text = "名人"
        '
        'mnuUserGirl
        '
        Me.mnuUserGirl.Name = "mnuUserGirl"
        Me.mnuUserGirl.Size = New System.Drawing.Size(98, 22)
        Me.mnuUserGirl.Text = "姬"
        '
        'mnuUserOrg
        '
        Me.mnuUserOrg.Name = "mnuUserOrg"
        Me.mnuUserOrg.Size = New System.Drawing.Size(98, 22)
        Me.mnuUserOrg.Text = "势力"
        '
        'mnuUserSamurai
        '
        Me.mnuUserSamurai.Name = "mnuUserSamurai"
        Me.mnuUserSamurai.Size = New System.Drawing.Size(98, 22)
        Me.mnuUserSamurai.Text = "武将"
        '
        'mnuUserCastle
        '
        Me.mnuUserCastle.Name = "mnuUserCastle"
        Me.mnuUserCastle.Size = New System.Drawing.Size(98, 22)
        Me.mnuUserCastle.Text = "城堡"
        '
        'mnuSys
        '
        Me.mnuSys.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuText, Me.mnuMenu, Me.mnuMsg, Me.mnuSysItem, Me.mnuSysSamurai, Me.mnuSysCastle, Me.mnuGate, Me.mnuSysTown, Me.mnuSite, Me.mnuGraph, Me.mnuCastleDef, Me.mnuItemDonate})
        Me.mnuSys.Name = "mnuSys"
        Me.mnuSys.Size = New System.Drawing.Size(43, 21)
        Me.mnuSys.Text = "系统"
        '
        'mnuText
        '
        Me.mnuText.Name = "mnuText"
        Me.mnuText.Size = New System.Drawing.Size(122, 22)
        Me.mnuText.Text = "文本"
        '
        'mnuMenu
        '
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(122, 22)
        Me.mnuMenu.Text = "菜单"
        '
        'mnuMsg
        '
        Me.mnuMsg.Name = "mnuMsg"
        Me.mnuMsg.Size = New System.Drawing.Size(122, 22)
        Me.mnuMsg.Text = "对话"
        '
        'mnuSysItem
        '
        Me.mnuSysItem.Name = "mnuSysItem"
        Me.mnuSysItem.Size = New System.Drawing.Size(122, 22)
        Me.mnuSysItem.Text = "候补物品"
        '
        'mnuSysSamurai
        '
        Me.mnuSysSamurai.Name = "mnuSysSamurai"
        Me.mnuSysSamurai.Size = New System.Drawing.Size(122, 22)
        Me.mnuSysSamurai.Text = "候补武将"
        '
        'mnuSysCastle
        '
        Me.mnuSysCastle.Name = "mnuSysCastle"
        Me.mnuSysCastle.Size = New System.Drawing.Size(122, 22)
        Me.mnuSysCastle.Text = "城堡"
        '
        'mnuGate
        '
        Me.mnuGate.Name = "mnuGate"
        Me.mnuGate.Size = New System.Drawing.Size(122, 22)
        Me.mnuGate.Text = "城镇入口"
        '
        'mnuSysTown
        '
        Me.mnuSysTown.Name = "mnuSysTown"
        Me.mnuSysTown.Size = New System.Drawing.Size(122, 22)
        Me.mnuSysTown.Text = "城镇"
        '
        'mnuSite
        '
        Me.mnuSite.Name = "mnuSite"
        Me.mnuSite.Size = New System.Drawing.Size(122, 22)
        Me.mnuSite.Text = "店铺"
        '
        'mnuGraph
        '
        Me.mnuGraph.Name = "mnuGraph"
        Me.mnuGraph.Size = New System.Drawing.Size(122, 22)
        Me.mnuGraph.Text = "图片"
        '
        'mnuCastleDef
        '
        Me.mnuCastleDef.Name = "mnuCastleDef"
        Me.mnuCastleDef.Size = New System.Drawing.Size(122, 22)
        Me.mnuCastleDef.Text = "城防"
        '
        'mnuItemDonate
        '
        Me.mnuItemDonate.Name = "mnuItemDonate"
        Me.mnuItemDonate.Size = New System.Drawing.Size(122, 22)
        Me.mnuItemDonate.Text = "进献"
        '
        'mnuLoad
        '
        Me.mnuLoad.Name = "mnuLoad"
        Me.mnuLoad.Size = New System.Drawing.Size(43, 21)
        Me.mnuLoad.Text = "载入"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(43, 21)
        Me.mnuSave.Text = "保存"
        '
        'mnuHelp
        '
        Me.mnuHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(43, 21)
        Me.mnuHelp.Text = "帮助"
        '
        'mnuTool
        '
        Me.mnuTool.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(43, 21)
        Me.mnuTool.Text = "工具"
        '
        'mnuPgm
        '
        Me.mnuPgm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuPgm.Name = "mnuPgm"
        Me.mnuPgm.Size = New System.Drawing.Size(43, 21)
        Me.mnuPgm.Text = "程序"
        '
        'txtRev02
        '
        Me.txtRev02.Location = New System.Drawing.Point(12, 517)
        Me.txtRev02.Name = "txtRev02"
        Me.txtRev02.Size = New System.Drawing.Size(395, 20)
        Me.txtRev02.TabIndex = 39
        '
        'txtRev04
        '
        Me.txtRev04.Location = New System.Drawing.Point(6, 201)
        Me.txtRev04.Name = "txtRev04"
        Me.txtRev04.Size = New System.Drawing.Size(50, 20)
        Me.txtRev04.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(146, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "月"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(214, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "日"
        '
        'numMonth
        '
        Me.numMonth.Location = New System.Drawing.Point(103, 30)
        Me.numMonth.Name = "numMonth"
        Me.numMonth.Size = New System.Drawing.Size(37, 20)
        Me.numMonth.TabIndex = 2
        Me.numMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numDay
        '
        Me.numDay.Location = New System.Drawing.Point(171, 30)
        Me.numDay.Name = "numDay"
        Me.numDay.Size = New System.Drawing.Size(37, 20)
        Me.numDay.TabIndex = 4
        Me.numDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(78, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "年"
        '
        'numYear
        '
        Me.numYear.Location = New System.Drawing.Point(12, 30)
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(60, 20)
        Me.numYear.TabIndex = 0
        Me.numYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(282, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "时"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(92, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "自带款"
        '
        'numHour
        '
        Me.numHour.Location = New System.Drawing.Point(239, 30)
        Me.numHour.Name = "numHour"
        Me.numHour.Size = New System.Drawing.Size(37, 20)
        Me.numHour.TabIndex = 6
        Me.numHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numMoney
        '
        Me.numMoney.Location = New System.Drawing.Point(153, 134)
        Me.numMoney.Name = "numMoney"
        Me.numMoney.Size = New System.Drawing.Size(80, 20)
        Me.numMoney.TabIndex = 29
        Me.numMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRev05
        '
        Me.txtRev05.Location = New System.Drawing.Point(6, 97)
        Me.txtRev05.Name = "txtRev05"
        Me.txtRev05.Size = New System.Drawing.Size(50, 20)
        Me.txtRev05.TabIndex = 3
        '
        'txtRev06
        '
        Me.txtRev06.Location = New System.Drawing.Point(6, 149)
        Me.txtRev06.Name = "txtRev06"
        Me.txtRev06.Size = New System.Drawing.Size(50, 20)
        Me.txtRev06.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(92, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "显示速度"
        '
        'numSpeed
        '
        Me.numSpeed.Location = New System.Drawing.Point(153, 56)
        Me.numSpeed.Name = "numSpeed"
        Me.numSpeed.Size = New System.Drawing.Size(80, 20)
        Me.numSpeed.TabIndex = 26
        Me.numSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkNinja
        '
        Me.chkNinja.AutoSize = True
        Me.chkNinja.Location = New System.Drawing.Point(12, 58)
        Me.chkNinja.Name = "chkNinja"
        Me.chkNinja.Size = New System.Drawing.Size(74, 17)
        Me.chkNinja.TabIndex = 9
        Me.chkNinja.Text = "忍者报告"
        Me.chkNinja.UseVisualStyleBackColor = True
        '
        'chkMusic
        '
        Me.chkMusic.AutoSize = True
        Me.chkMusic.Location = New System.Drawing.Point(12, 136)
        Me.chkMusic.Name = "chkMusic"
        Me.chkMusic.Size = New System.Drawing.Size(74, 17)
        Me.chkMusic.TabIndex = 12
        Me.chkMusic.Text = "背景音乐"
        Me.chkMusic.UseVisualStyleBackColor = True
        '
        'chkAnimate
        '
        Me.chkAnimate.AutoSize = True
        Me.chkAnimate.Location = New System.Drawing.Point(12, 162)
        Me.chkAnimate.Name = "chkAnimate"
        Me.chkAnimate.Size = New System.Drawing.Size(74, 17)
        Me.chkAnimate.TabIndex = 13
        Me.chkAnimate.Text = "地图动画"
        Me.chkAnimate.UseVisualStyleBackColor = True
        '
        'chkInfo
        '
        Me.chkInfo.AutoSize = True
        Me.chkInfo.Location = New System.Drawing.Point(12, 84)
        Me.chkInfo.Name = "chkInfo"
        Me.chkInfo.Size = New System.Drawing.Size(74, 17)
        Me.chkInfo.TabIndex = 10
        Me.chkInfo.Text = "情报地图"
        Me.chkInfo.UseVisualStyleBackColor = True
        '
        'ssbMain
        '
        Me.ssbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sslAbout})
        Me.ssbMain.Location = New System.Drawing.Point(0, 542)
        Me.ssbMain.Name = "ssbMain"
        Me.ssbMain.Size = New System.Drawing.Size(790, 22)
        Me.ssbMain.TabIndex = 77
        Me.ssbMain.Text = "StatusStrip1"
        '
        'sslAbout
        '
        Me.sslAbout.Name = "sslAbout"
        Me.sslAbout.Size = New System.Drawing.Size(775, 17)
        Me.sslAbout.Spring = True
        Me.sslAbout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numMap
        '
        Me.numMap.Location = New System.Drawing.Point(153, 239)
        Me.numMap.Name = "numMap"
        Me.numMap.Size = New System.Drawing.Size(80, 20)
        Me.numMap.TabIndex = 34
        Me.numMap.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(92, 243)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 13)
        Me.Label28.TabIndex = 22
        Me.Label28.Text = "地图编号"
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(196, 265)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(37, 20)
        Me.numY.TabIndex = 36
        Me.numY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(92, 269)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(30, 13)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "(X,Y)"
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(153, 265)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(37, 20)
        Me.numX.TabIndex = 35
        Me.numX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(92, 191)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "地图(X,Y)"
        '
        'numMapY
        '
        Me.numMapY.Location = New System.Drawing.Point(196, 187)
        Me.numMapY.Name = "numMapY"
        Me.numMapY.Size = New System.Drawing.Size(37, 20)
        Me.numMapY.TabIndex = 32
        Me.numMapY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numMapX
        '
        Me.numMapX.Location = New System.Drawing.Point(153, 187)
        Me.numMapX.Name = "numMapX"
        Me.numMapX.Size = New System.Drawing.Size(37, 20)
        Me.numMapX.TabIndex = 31
        Me.numMapX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRev03
        '
        Me.txtRev03.Location = New System.Drawing.Point(6, 227)
        Me.txtRev03.Name = "txtRev03"
        Me.txtRev03.Size = New System.Drawing.Size(50, 20)
        Me.txtRev03.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(92, 164)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "当前地图"
        '
        'txtTrace
        '
        Me.txtTrace.Location = New System.Drawing.Point(153, 291)
        Me.txtTrace.Name = "txtTrace"
        Me.txtTrace.ReadOnly = True
        Me.txtTrace.Size = New System.Drawing.Size(80, 20)
        Me.txtTrace.TabIndex = 37
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(242, 364)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "任务类别"
        '
        'txtTaskType
        '
        Me.txtTaskType.Location = New System.Drawing.Point(301, 360)
        Me.txtTaskType.Name = "txtTaskType"
        Me.txtTaskType.ReadOnly = True
        Me.txtTaskType.Size = New System.Drawing.Size(106, 20)
        Me.txtTaskType.TabIndex = 67
        '
        'txtTaskTarget
        '
        Me.txtTaskTarget.Location = New System.Drawing.Point(300, 386)
        Me.txtTaskTarget.Name = "txtTaskTarget"
        Me.txtTaskTarget.ReadOnly = True
        Me.txtTaskTarget.Size = New System.Drawing.Size(107, 20)
        Me.txtTaskTarget.TabIndex = 68
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(242, 390)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "任务目标"
        '
        'txtRev08
        '
        Me.txtRev08.Location = New System.Drawing.Point(6, 19)
        Me.txtRev08.Name = "txtRev08"
        Me.txtRev08.Size = New System.Drawing.Size(50, 20)
        Me.txtRev08.TabIndex = 0
        '
        'lblTaskDataW
        '
        Me.lblTaskDataW.AutoSize = True
        Me.lblTaskDataW.Location = New System.Drawing.Point(242, 442)
        Me.lblTaskDataW.Name = "lblTaskDataW"
        Me.lblTaskDataW.Size = New System.Drawing.Size(55, 13)
        Me.lblTaskDataW.TabIndex = 63
        Me.lblTaskDataW.Text = "任务数据"
        '
        'numTaskDataW
        '
        Me.numTaskDataW.Location = New System.Drawing.Point(301, 438)
        Me.numTaskDataW.Name = "numTaskDataW"
        Me.numTaskDataW.Size = New System.Drawing.Size(106, 20)
        Me.numTaskDataW.TabIndex = 70
        Me.numTaskDataW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numTaskData1
        '
        Me.numTaskData1.Location = New System.Drawing.Point(301, 465)
        Me.numTaskData1.Name = "numTaskData1"
        Me.numTaskData1.Size = New System.Drawing.Size(106, 20)
        Me.numTaskData1.TabIndex = 71
        Me.numTaskData1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTaskData1
        '
        Me.lblTaskData1.AutoSize = True
        Me.lblTaskData1.Location = New System.Drawing.Point(242, 469)
        Me.lblTaskData1.Name = "lblTaskData1"
        Me.lblTaskData1.Size = New System.Drawing.Size(55, 13)
        Me.lblTaskData1.TabIndex = 64
        Me.lblTaskData1.Text = "任务数据"
        '
        'txtTaskData2
        '
        Me.txtTaskData2.Location = New System.Drawing.Point(301, 491)
        Me.txtTaskData2.Name = "txtTaskData2"
        Me.txtTaskData2.ReadOnly = True
        Me.txtTaskData2.Size = New System.Drawing.Size(106, 20)
        Me.txtTaskData2.TabIndex = 72
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(420, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "事件名称"
        '
        'numEventStage
        '
        Me.numEventStage.Hexadecimal = True
        Me.numEventStage.Location = New System.Drawing.Point(481, 56)
        Me.numEventStage.Name = "numEventStage"
        Me.numEventStage.Size = New System.Drawing.Size(116, 20)
        Me.numEventStage.TabIndex = 50
        Me.numEventStage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(420, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 13)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "事件进展"
        '
        'lblTaskData2
        '
        Me.lblTaskData2.AutoSize = True
        Me.lblTaskData2.Location = New System.Drawing.Point(242, 495)
        Me.lblTaskData2.Name = "lblTaskData2"
        Me.lblTaskData2.Size = New System.Drawing.Size(55, 13)
        Me.lblTaskData2.TabIndex = 65
        Me.lblTaskData2.Text = "任务数据"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(242, 416)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 13)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "任务期限"
        '
        'numTaskTerm
        '
        Me.numTaskTerm.Location = New System.Drawing.Point(301, 412)
        Me.numTaskTerm.Name = "numTaskTerm"
        Me.numTaskTerm.Size = New System.Drawing.Size(106, 20)
        Me.numTaskTerm.TabIndex = 69
        Me.numTaskTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAttend
        '
        Me.chkAttend.AutoSize = True
        Me.chkAttend.Location = New System.Drawing.Point(6, 19)
        Me.chkAttend.Name = "chkAttend"
        Me.chkAttend.Size = New System.Drawing.Size(50, 17)
        Me.chkAttend.TabIndex = 0
        Me.chkAttend.Text = "会议"
        Me.chkAttend.UseVisualStyleBackColor = True
        '
        'chkGrace
        '
        Me.chkGrace.AutoSize = True
        Me.chkGrace.Location = New System.Drawing.Point(118, 65)
        Me.chkGrace.Name = "chkGrace"
        Me.chkGrace.Size = New System.Drawing.Size(50, 17)
        Me.chkGrace.TabIndex = 7
        Me.chkGrace.Text = "戴罪"
        Me.chkGrace.UseVisualStyleBackColor = True
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Location = New System.Drawing.Point(6, 42)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(50, 17)
        Me.chkActive.TabIndex = 2
        Me.chkActive.Text = "生效"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'chkOver
        '
        Me.chkOver.AutoSize = True
        Me.chkOver.Location = New System.Drawing.Point(62, 42)
        Me.chkOver.Name = "chkOver"
        Me.chkOver.Size = New System.Drawing.Size(50, 17)
        Me.chkOver.TabIndex = 3
        Me.chkOver.Text = "结束"
        Me.chkOver.UseVisualStyleBackColor = True
        '
        'chkDelay
        '
        Me.chkDelay.AutoSize = True
        Me.chkDelay.Location = New System.Drawing.Point(62, 65)
        Me.chkDelay.Name = "chkDelay"
        Me.chkDelay.Size = New System.Drawing.Size(50, 17)
        Me.chkDelay.TabIndex = 6
        Me.chkDelay.Text = "逾期"
        Me.chkDelay.UseVisualStyleBackColor = True
        '
        'chkLeave
        '
        Me.chkLeave.AutoSize = True
        Me.chkLeave.Location = New System.Drawing.Point(62, 19)
        Me.chkLeave.Name = "chkLeave"
        Me.chkLeave.Size = New System.Drawing.Size(50, 17)
        Me.chkLeave.TabIndex = 1
        Me.chkLeave.Text = "休假"
        Me.chkLeave.UseVisualStyleBackColor = True
        '
        'chkFail
        '
        Me.chkFail.AutoSize = True
        Me.chkFail.Location = New System.Drawing.Point(6, 65)
        Me.chkFail.Name = "chkFail"
        Me.chkFail.Size = New System.Drawing.Size(50, 17)
        Me.chkFail.TabIndex = 5
        Me.chkFail.Text = "失败"
        Me.chkFail.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(242, 338)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "任务相关"
        '
        'txtCate
        '
        Me.txtCate.Location = New System.Drawing.Point(301, 334)
        Me.txtCate.Name = "txtCate"
        Me.txtCate.Size = New System.Drawing.Size(106, 20)
        Me.txtCate.TabIndex = 66
        '
        'txtWeather
        '
        Me.txtWeather.Location = New System.Drawing.Point(307, 30)
        Me.txtWeather.Name = "txtWeather"
        Me.txtWeather.ReadOnly = True
        Me.txtWeather.Size = New System.Drawing.Size(80, 20)
        Me.txtWeather.TabIndex = 8
        '
        'txtMapType
        '
        Me.txtMapType.Location = New System.Drawing.Point(153, 160)
        Me.txtMapType.Name = "txtMapType"
        Me.txtMapType.ReadOnly = True
        Me.txtMapType.Size = New System.Drawing.Size(80, 20)
        Me.txtMapType.TabIndex = 30
        '
        'txtCmdRev
        '
        Me.txtCmdRev.Location = New System.Drawing.Point(61, 88)
        Me.txtCmdRev.Name = "txtCmdRev"
        Me.txtCmdRev.Size = New System.Drawing.Size(107, 20)
        Me.txtCmdRev.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "连续缺勤"
        '
        'chkWaiJiao
        '
        Me.chkWaiJiao.AutoSize = True
        Me.chkWaiJiao.Location = New System.Drawing.Point(62, 65)
        Me.chkWaiJiao.Name = "chkWaiJiao"
        Me.chkWaiJiao.Size = New System.Drawing.Size(50, 17)
        Me.chkWaiJiao.TabIndex = 7
        Me.chkWaiJiao.Text = "外交"
        Me.chkWaiJiao.UseVisualStyleBackColor = True
        '
        'chkMouLue
        '
        Me.chkMouLue.AutoSize = True
        Me.chkMouLue.Location = New System.Drawing.Point(6, 65)
        Me.chkMouLue.Name = "chkMouLue"
        Me.chkMouLue.Size = New System.Drawing.Size(50, 17)
        Me.chkMouLue.TabIndex = 6
        Me.chkMouLue.Text = "谋略"
        Me.chkMouLue.UseVisualStyleBackColor = True
        '
        'chkGongZhu
        '
        Me.chkGongZhu.AutoSize = True
        Me.chkGongZhu.Location = New System.Drawing.Point(118, 42)
        Me.chkGongZhu.Name = "chkGongZhu"
        Me.chkGongZhu.Size = New System.Drawing.Size(50, 17)
        Me.chkGongZhu.TabIndex = 5
        Me.chkGongZhu.Text = "公主"
        Me.chkGongZhu.UseVisualStyleBackColor = True
        '
        'chkNeiZheng
        '
        Me.chkNeiZheng.AutoSize = True
        Me.chkNeiZheng.Location = New System.Drawing.Point(62, 42)
        Me.chkNeiZheng.Name = "chkNeiZheng"
        Me.chkNeiZheng.Size = New System.Drawing.Size(50, 17)
        Me.chkNeiZheng.TabIndex = 4
        Me.chkNeiZheng.Text = "内政"
        Me.chkNeiZheng.UseVisualStyleBackColor = True
        '
        'chkHuiJian
        '
        Me.chkHuiJian.AutoSize = True
        Me.chkHuiJian.Location = New System.Drawing.Point(6, 42)
        Me.chkHuiJian.Name = "chkHuiJian"
        Me.chkHuiJian.Size = New System.Drawing.Size(50, 17)
        Me.chkHuiJian.TabIndex = 3
        Me.chkHuiJian.Text = "会见"
        Me.chkHuiJian.UseVisualStyleBackColor = True
        '
        'chkHuiJia
        '
        Me.chkHuiJia.AutoSize = True
        Me.chkHuiJia.Location = New System.Drawing.Point(62, 19)
        Me.chkHuiJia.Name = "chkHuiJia"
        Me.chkHuiJia.Size = New System.Drawing.Size(50, 17)
        Me.chkHuiJia.TabIndex = 1
        Me.chkHuiJia.Text = "回家"
        Me.chkHuiJia.UseVisualStyleBackColor = True
        '
        'chkHuiYi
        '
        Me.chkHuiYi.AutoSize = True
        Me.chkHuiYi.Location = New System.Drawing.Point(6, 19)
        Me.chkHuiYi.Name = "chkHuiYi"
        Me.chkHuiYi.Size = New System.Drawing.Size(50, 17)
        Me.chkHuiYi.TabIndex = 0
        Me.chkHuiYi.Text = "会议"
        Me.chkHuiYi.UseVisualStyleBackColor = True
        '
        'chkJieJian
        '
        Me.chkJieJian.AutoSize = True
        Me.chkJieJian.Location = New System.Drawing.Point(118, 19)
        Me.chkJieJian.Name = "chkJieJian"
        Me.chkJieJian.Size = New System.Drawing.Size(50, 17)
        Me.chkJieJian.TabIndex = 2
        Me.chkJieJian.Text = "竭见"
        Me.chkJieJian.UseVisualStyleBackColor = True
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(118, 65)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(50, 17)
        Me.chkAll.TabIndex = 8
        Me.chkAll.Text = "全部"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkHuiJia)
        Me.GroupBox1.Controls.Add(Me.chkAll)
        Me.GroupBox1.Controls.Add(Me.chkHuiYi)
        Me.GroupBox1.Controls.Add(Me.txtCmdRev)
        Me.GroupBox1.Controls.Add(Me.chkJieJian)
        Me.GroupBox1.Controls.Add(Me.chkHuiJian)
        Me.GroupBox1.Controls.Add(Me.chkWaiJiao)
        Me.GroupBox1.Controls.Add(Me.chkNeiZheng)
        Me.GroupBox1.Controls.Add(Me.chkMouLue)
        Me.GroupBox1.Controls.Add(Me.chkGongZhu)
        Me.GroupBox1.Location = New System.Drawing.Point(239, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 120)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "失效命令"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "其他"
        '
        'chkAbort
        '
        Me.chkAbort.AutoSize = True
        Me.chkAbort.Location = New System.Drawing.Point(118, 42)
        Me.chkAbort.Name = "chkAbort"
        Me.chkAbort.Size = New System.Drawing.Size(50, 17)
        Me.chkAbort.TabIndex = 4
        Me.chkAbort.Text = "中止"
        Me.chkAbort.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtAbsent)
        Me.GroupBox2.Controls.Add(Me.chkAbort)
        Me.GroupBox2.Controls.Add(Me.chkFail)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.chkAttend)
        Me.GroupBox2.Controls.Add(Me.chkGrace)
        Me.GroupBox2.Controls.Add(Me.chkActive)
        Me.GroupBox2.Controls.Add(Me.chkLeave)
        Me.GroupBox2.Controls.Add(Me.chkOver)
        Me.GroupBox2.Controls.Add(Me.chkDelay)
        Me.GroupBox2.Location = New System.Drawing.Point(239, 182)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(175, 120)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "任务状态"
        '
        'txtAbsent
        '
        Me.txtAbsent.Location = New System.Drawing.Point(62, 88)
        Me.txtAbsent.Name = "txtAbsent"
        Me.txtAbsent.ReadOnly = True
        Me.txtAbsent.Size = New System.Drawing.Size(106, 20)
        Me.txtAbsent.TabIndex = 9
        '
        'txtJpMap
        '
        Me.txtJpMap.Location = New System.Drawing.Point(153, 213)
        Me.txtJpMap.Name = "txtJpMap"
        Me.txtJpMap.ReadOnly = True
        Me.txtJpMap.Size = New System.Drawing.Size(80, 20)
        Me.txtJpMap.TabIndex = 33
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(92, 217)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "日本地图"
        '
        'chkSound
        '
        Me.chkSound.AutoSize = True
        Me.chkSound.Location = New System.Drawing.Point(12, 110)
        Me.chkSound.Name = "chkSound"
        Me.chkSound.Size = New System.Drawing.Size(74, 17)
        Me.chkSound.TabIndex = 11
        Me.chkSound.Text = "声音效果"
        Me.chkSound.UseVisualStyleBackColor = True
        '
        'txtEvent
        '
        Me.txtEvent.Location = New System.Drawing.Point(481, 30)
        Me.txtEvent.Name = "txtEvent"
        Me.txtEvent.ReadOnly = True
        Me.txtEvent.Size = New System.Drawing.Size(116, 20)
        Me.txtEvent.TabIndex = 49
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(92, 86)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "补充武将"
        '
        'numAddSamurai
        '
        Me.numAddSamurai.Location = New System.Drawing.Point(153, 82)
        Me.numAddSamurai.Name = "numAddSamurai"
        Me.numAddSamurai.Size = New System.Drawing.Size(80, 20)
        Me.numAddSamurai.TabIndex = 27
        Me.numAddSamurai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(92, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "补充物品"
        '
        'numAddItem
        '
        Me.numAddItem.Location = New System.Drawing.Point(153, 108)
        Me.numAddItem.Name = "numAddItem"
        Me.numAddItem.Size = New System.Drawing.Size(80, 20)
        Me.numAddItem.TabIndex = 28
        Me.numAddItem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRev09
        '
        Me.txtRev09.Location = New System.Drawing.Point(6, 45)
        Me.txtRev09.Name = "txtRev09"
        Me.txtRev09.Size = New System.Drawing.Size(50, 20)
        Me.txtRev09.TabIndex = 1
        '
        'chkEventRename
        '
        Me.chkEventRename.AutoSize = True
        Me.chkEventRename.Location = New System.Drawing.Point(481, 162)
        Me.chkEventRename.Name = "chkEventRename"
        Me.chkEventRename.Size = New System.Drawing.Size(74, 17)
        Me.chkEventRename.TabIndex = 54
        Me.chkEventRename.Text = "改姓羽柴"
        Me.chkEventRename.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(420, 191)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 13)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "三请竹中"
        '
        'numEventRecruit
        '
        Me.numEventRecruit.Location = New System.Drawing.Point(481, 187)
        Me.numEventRecruit.Name = "numEventRecruit"
        Me.numEventRecruit.Size = New System.Drawing.Size(116, 20)
        Me.numEventRecruit.TabIndex = 55
        Me.numEventRecruit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRev10
        '
        Me.txtRev10.Location = New System.Drawing.Point(6, 71)
        Me.txtRev10.Name = "txtRev10"
        Me.txtRev10.Size = New System.Drawing.Size(50, 20)
        Me.txtRev10.TabIndex = 2
        '
        'txtEventSamurai0
        '
        Me.txtEventSamurai0.Location = New System.Drawing.Point(481, 82)
        Me.txtEventSamurai0.Name = "txtEventSamurai0"
        Me.txtEventSamurai0.ReadOnly = True
        Me.txtEventSamurai0.Size = New System.Drawing.Size(116, 20)
        Me.txtEventSamurai0.TabIndex = 56
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(420, 86)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 13)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "事件武将"
        '
        'txtEventSamurai1
        '
        Me.txtEventSamurai1.Location = New System.Drawing.Point(481, 108)
        Me.txtEventSamurai1.Name = "txtEventSamurai1"
        Me.txtEventSamurai1.ReadOnly = True
        Me.txtEventSamurai1.Size = New System.Drawing.Size(116, 20)
        Me.txtEventSamurai1.TabIndex = 57
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(420, 112)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 13)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "事件武将"
        '
        'txtEventSamurai2
        '
        Me.txtEventSamurai2.Location = New System.Drawing.Point(481, 134)
        Me.txtEventSamurai2.Name = "txtEventSamurai2"
        Me.txtEventSamurai2.ReadOnly = True
        Me.txtEventSamurai2.Size = New System.Drawing.Size(116, 20)
        Me.txtEventSamurai2.TabIndex = 58
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(420, 138)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 13)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "事件武将"
        '
        'txtRev11
        '
        Me.txtRev11.Location = New System.Drawing.Point(6, 123)
        Me.txtRev11.Name = "txtRev11"
        Me.txtRev11.Size = New System.Drawing.Size(50, 20)
        Me.txtRev11.TabIndex = 4
        '
        'txtRev12
        '
        Me.txtRev12.Location = New System.Drawing.Point(6, 175)
        Me.txtRev12.Name = "txtRev12"
        Me.txtRev12.Size = New System.Drawing.Size(50, 20)
        Me.txtRev12.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(92, 295)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 13)
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "跟踪武将"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(242, 312)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(55, 13)
        Me.Label29.TabIndex = 25
        Me.Label29.Text = "出席状态"
        '
        'numAttend
        '
        Me.numAttend.Location = New System.Drawing.Point(301, 308)
        Me.numAttend.Name = "numAttend"
        Me.numAttend.Size = New System.Drawing.Size(106, 20)
        Me.numAttend.TabIndex = 38
        Me.numAttend.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtRev08)
        Me.GroupBox4.Controls.Add(Me.txtRev09)
        Me.GroupBox4.Controls.Add(Me.txtRev10)
        Me.GroupBox4.Controls.Add(Me.txtRev05)
        Me.GroupBox4.Controls.Add(Me.txtRev12)
        Me.GroupBox4.Controls.Add(Me.txtRev11)
        Me.GroupBox4.Controls.Add(Me.txtRev06)
        Me.GroupBox4.Controls.Add(Me.txtRev04)
        Me.GroupBox4.Controls.Add(Me.txtRev03)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 185)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(74, 326)
        Me.GroupBox4.TabIndex = 75
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "保留"
        '
        'lvwEventOrg
        '
        Me.lvwEventOrg.CheckBoxes = True
        Me.lvwEventOrg.FullRowSelect = True
        Me.lvwEventOrg.HideSelection = False
        Me.lvwEventOrg.Location = New System.Drawing.Point(603, 30)
        Me.lvwEventOrg.Name = "lvwEventOrg"
        Me.lvwEventOrg.Size = New System.Drawing.Size(175, 509)
        Me.lvwEventOrg.TabIndex = 79
        Me.lvwEventOrg.UseCompatibleStateImageBehavior = False
        Me.lvwEventOrg.View = System.Windows.Forms.View.Details
        '
        'lvwEventState
        '
        Me.lvwEventState.CheckBoxes = True
        Me.lvwEventState.FullRowSelect = True
        Me.lvwEventState.HideSelection = False
        Me.lvwEventState.Location = New System.Drawing.Point(422, 213)
        Me.lvwEventState.Name = "lvwEventState"
        Me.lvwEventState.Size = New System.Drawing.Size(175, 326)
        Me.lvwEventState.TabIndex = 80
        Me.lvwEventState.UseCompatibleStateImageBehavior = False
        Me.lvwEventState.View = System.Windows.Forms.View.Details
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 564)
        Me.Controls.Add(Me.lvwEventState)
        Me.Controls.Add(Me.lvwEventOrg)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.numAttend)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtEventSamurai2)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtEventSamurai1)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtEventSamurai0)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.numEventRecruit)
        Me.Controls.Add(Me.chkEventRename)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.numAddItem)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.numAddSamurai)
        Me.Controls.Add(Me.txtEvent)
        Me.Controls.Add(Me.chkSound)
        Me.Controls.Add(Me.txtJpMap)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtMapType)
        Me.Controls.Add(Me.txtWeather)
        Me.Controls.Add(Me.txtCate)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.numTaskTerm)
        Me.Controls.Add(Me.lblTaskData2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.numEventStage)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtTaskData2)
        Me.Controls.Add(Me.lblTaskDataW)
        Me.Controls.Add(Me.numTaskDataW)
        Me.Controls.Add(Me.numTaskData1)
        Me.Controls.Add(Me.lblTaskData1)
        Me.Controls.Add(Me.txtTaskTarget)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTaskType)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTrace)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numMapY)
        Me.Controls.Add(Me.numMapX)
        Me.Controls.Add(Me.numMap)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.numY)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.numX)
        Me.Controls.Add(Me.ssbMain)
        Me.Controls.Add(Me.chkInfo)
        Me.Controls.Add(Me.chkAnimate)
        Me.Controls.Add(Me.chkMusic)
        Me.Controls.Add(Me.chkNinja)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numSpeed)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numHour)
        Me.Controls.Add(Me.numMoney)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numMonth)
        Me.Controls.Add(Me.numDay)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.numYear)
        Me.Controls.Add(Me.txtRev02)
        Me.Controls.Add(Me.mnuMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.mnuMain
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "太阁立志传"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        CType(Me.numMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMoney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssbMain.ResumeLayout(False)
        Me.ssbMain.PerformLayout()
        CType(Me.numMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMapY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMapX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTaskDataW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTaskData1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEventStage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTaskTerm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numAddSamurai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAddItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEventRecruit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAttend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserToff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserGirl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserSamurai As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserCastle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboUser As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents txtRev02 As System.Windows.Forms.TextBox
    Friend WithEvents txtRev04 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMoney As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRev05 As System.Windows.Forms.TextBox
    Friend WithEvents txtRev06 As System.Windows.Forms.TextBox
    Friend WithEvents mnuSys As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSysItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSysSamurai As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserOrg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMsg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkNinja As System.Windows.Forms.CheckBox
    Friend WithEvents chkMusic As System.Windows.Forms.CheckBox
    Friend WithEvents chkAnimate As System.Windows.Forms.CheckBox
    Friend WithEvents chkInfo As System.Windows.Forms.CheckBox
    Friend WithEvents mnuLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ssbMain As System.Windows.Forms.StatusStrip
    Friend WithEvents sslAbout As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuSysCastle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents numMap As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numMapY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMapX As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRev03 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTrace As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTaskType As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskTarget As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRev08 As System.Windows.Forms.TextBox
    Friend WithEvents lblTaskDataW As System.Windows.Forms.Label
    Friend WithEvents numTaskDataW As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTaskData1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTaskData1 As System.Windows.Forms.Label
    Friend WithEvents txtTaskData2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents numEventStage As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents mnuSysTown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserTown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTaskData2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents numTaskTerm As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAttend As System.Windows.Forms.CheckBox
    Friend WithEvents chkGrace As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkOver As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelay As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeave As System.Windows.Forms.CheckBox
    Friend WithEvents chkFail As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCate As System.Windows.Forms.TextBox
    Friend WithEvents txtWeather As System.Windows.Forms.TextBox
    Friend WithEvents txtMapType As System.Windows.Forms.TextBox
    Friend WithEvents txtCmdRev As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkWaiJiao As System.Windows.Forms.CheckBox
    Friend WithEvents chkMouLue As System.Windows.Forms.CheckBox
    Friend WithEvents chkGongZhu As System.Windows.Forms.CheckBox
    Friend WithEvents chkNeiZheng As System.Windows.Forms.CheckBox
    Friend WithEvents chkHuiJian As System.Windows.Forms.CheckBox
    Friend WithEvents chkHuiJia As System.Windows.Forms.CheckBox
    Friend WithEvents chkHuiYi As System.Windows.Forms.CheckBox
    Friend WithEvents chkJieJian As System.Windows.Forms.CheckBox
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkAbort As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtJpMap As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkSound As System.Windows.Forms.CheckBox
    Friend WithEvents txtAbsent As System.Windows.Forms.TextBox
    Friend WithEvents txtEvent As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents numAddSamurai As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents numAddItem As System.Windows.Forms.NumericUpDown
    Friend WithEvents mnuPgm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtRev09 As System.Windows.Forms.TextBox
    Friend WithEvents chkEventRename As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents numEventRecruit As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRev10 As System.Windows.Forms.TextBox
    Friend WithEvents txtEventSamurai0 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtEventSamurai1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtEventSamurai2 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtRev11 As System.Windows.Forms.TextBox
    Friend WithEvents txtRev12 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents numAttend As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents mnuCastleDef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemDonate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvwEventOrg As System.Windows.Forms.ListView
    Friend WithEvents lvwEventState As System.Windows.Forms.ListView
End Class
