''' <summary>
''' Main window of an editor for the game's save and system files. Loading goes through LoadAll,
''' which reads system data, lists the new-game record and each save label, then selects one; the
''' selection handler copies that record into the controls, and mnuSave_Click copies them back and
''' writes the record over its bytes in its file. Click-to-pick text boxes write their codes into
''' the record at once, so Save does not touch those fields. Token is False while the controls are
''' being filled, which keeps LoadOthers from relabelling fields before the load is complete. The
''' other menu items open dialogs for sub-blocks of the record or for system files.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Years are stored as offsets from this base. A stored 60 is shown as 1560, and the largest
    ''' stored value, 255, is shown as 1755.
    ''' </summary>
    Private Const Century As Integer = 1500
    ''' <summary>
    ''' Money is stored in tenths. A stored 1234 is shown as 123.4, and Save divides the value by
    ''' the same factor.
    ''' </summary>
    Private Const MoneyScale As Double = 0.1

    ''' <summary>
    ''' Lookup tables from stored codes to display names. They feed both the read-only text boxes
    ''' and the pickers in mCombo.ShowCombo.
    ''' </summary>
    Private aWeather As cTxtTab
    Private aMapType As cTxtTab
    Private aJpMap As cTxtTab
    Private aAbsent As cTxtTab
    Private aEvent As cTxtTab

    ''' <summary>
    ''' Stays False while cboUser_SelectedIndexChanged fills the controls and becomes True once they
    ''' are filled. It is also False from construction until the first selection completes.
    ''' </summary>
    Private Token As Boolean

    Public Sub New()

        InitializeComponent()

        ' Save is wired here rather than with a Handles clause, so this is the only place the menu
        ' item is connected to mnuSave_Click.
        AddHandler mnuSave.Click, AddressOf mnuSave_Click

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim lItem As ListViewItem
        Dim aIdx As cIdx
        Dim iIdx As Integer

        sslAbout.Text = "太阁立志传 修改器 v" & Application.ProductVersion & " © 2008 dalnefen"

        ' Maxima of 255 and 65535 are the largest unsigned 8-bit and 16-bit values. Each spinner
        ' therefore cannot hand Save a number above that bound.
        numSpeed.Maximum = 255
        ' The limit is Century plus 255, so the year spinner cannot go past a stored offset of
        ' 255.
        numYear.Maximum = 1755
        numMonth.Maximum = 255
        numDay.Maximum = 255
        numHour.Maximum = 255
        numMapX.Maximum = 255
        numMapY.Maximum = 255
        numTaskTerm.Maximum = 255
        numTaskDataW.Maximum = 32767.5D
        numTaskData1.Maximum = 255
        numEventStage.Maximum = 255
        numEventRecruit.Maximum = 255
        numAddSamurai.Maximum = 65535
        numAddItem.Maximum = 255
        ' One decimal place, a 0.1 step and a maximum of 6553.5 (65535 × MoneyScale) let every
        ' stored tenth from 0 to 65535 be shown and reached.
        numMoney.DecimalPlaces = 1
        numMoney.Maximum = 6553.5D
        numMoney.Increment = 0.1D
        numAttend.Maximum = 255
        numMap.Maximum = 65535
        numX.Maximum = 255
        numY.Maximum = 255

        aWeather = New cTxtTab
        aWeather(0) = "晴"
        aWeather(1) = "陰"
        aWeather(2) = "雨"

        aMapType = New cTxtTab
        aMapType(0) = "城鎮地圖"
        aMapType(1) = "日本地圖"

        aJpMap = New cTxtTab
        aJpMap(0) = "関西地圖"
        aJpMap(1) = "關東地圖"

        aAbsent = New cTxtTab
        aAbsent(0) = "無"
        aAbsent(1) = "一月 饒恕"
        aAbsent(2) = "兩月 斥責"
        aAbsent(3) = "兩月以上 斬首"

        ' Only codes 0–7, 9 and 15 get names. The event-state rows for 8 and 10–14 show whatever
        ' this table returns for an unset index.
        aEvent = New cTxtTab
        aEvent(0) = "桶狹間會戰"
        aEvent(1) = "墨俁筑城"
        aEvent(2) = "金崎殿后"
        aEvent(3) = "姊川會戰"
        aEvent(4) = "火燒比叡山"
        aEvent(5) = "三方原會戰"
        aEvent(6) = "長筱會戰"
        aEvent(7) = "安土筑城"
        aEvent(9) = "本能寺事變"
        aEvent(15) = "大阪筑城"

        aIdx = New cIdx(15)

        lvwEventState.Columns.Clear()
        lvwEventState.Columns.Add("编号", 70)
        lvwEventState.Columns.Add("已发事件", 80)

        lvwEventState.Items.Clear()
        ' Sixteen rows, 0 to 15. The row count sets how many vEventState entries the selection
        ' handler reads and Save writes.
        For iIdx = 0 To 15
            lItem = New ListViewItem
            lItem.Text = aIdx.sIndex(iIdx)
            lItem.SubItems.Add(aEvent(iIdx))
            lvwEventState.Items.Add(lItem)
        Next

        aIdx = New cIdx(23)

        lvwEventOrg.Columns.Clear()
        lvwEventOrg.Columns.Add("编号", 70)
        lvwEventOrg.Columns.Add("灭亡大名", 80)

        lvwEventOrg.Items.Clear()
        ' Twenty-four rows, 0 to 23, with the name column left blank here. LoadAll fills the names
        ' after system data is loaded, so a reload from the menu renames them too.
        For iIdx = 0 To 23
            lItem = New ListViewItem
            lItem.Text = aIdx.sIndex(iIdx)
            lItem.SubItems.Add("")
            lvwEventOrg.Items.Add(lItem)
        Next

        ' Runs last so the list views already have their rows when the selection handler checks
        ' them.
        LoadAll()

    End Sub

    ''' <summary>
    ''' The combo index is used directly as the record index: entry 0 is the new-game record and
    ''' entry i is save label i − 1. Every control is refilled from that record, and the handler
    ''' ends by relabelling through LoadOthers.
    ''' </summary>
    Private Sub cboUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUser.SelectedIndexChanged

        Dim iIdx As Integer

        mTaiKou.iUser = cboUser.SelectedIndex
        With mTaiKou.aUser(mTaiKou.iUser)

            ' Setting chkOver and numTaskData1 below raises their change events, which call
            ' LoadOthers. Token stays False until every control holds the new record's values.
            Token = False

            chkNinja.Checked = (.vConfig(cUser.eConfig.Ninja) <> 0)
            chkInfo.Checked = (.vConfig(cUser.eConfig.Info) <> 0)
            chkSound.Checked = (.vConfig(cUser.eConfig.Sound) <> 0)
            chkMusic.Checked = (.vConfig(cUser.eConfig.Music) <> 0)
            chkAnimate.Checked = (.vConfig(cUser.eConfig.Animate) <> 0)

            numSpeed.Value = .Speed

            numYear.Value = Century + .Year
            numMonth.Value = .Month
            numDay.Value = .Day
            numHour.Value = .Hour

            numMapX.Value = .MapX
            numMapY.Value = .MapY

            txtWeather.Text = aWeather(.Weather)
            txtMapType.Text = aMapType(.MapType)
            txtJpMap.Text = aJpMap(.JpMap)

            txtTrace.Text = mTaiKou.sSamurai(.Trace)

            txtTaskType.Text = mTaiKou.aUserTask(.vTaskType(cUser.eTaskType.Type))
            ' The category bits are shown as 2-digit binary text, and Save parses the same text
            ' back with Bin2Ulng.
            txtCate.Text = mConvert.ULng2Bin( _
                .vTaskType(cUser.eTaskType.Cate), _
                2)
            chkAbort.Checked = (.vTaskType(cUser.eTaskType.Abort) <> 0)

            ' The task type decides which list names the target. For example, type 12 shows a
            ' castle name, type 14 a samurai name, and an unlisted type such as 9 shows the raw
            ' number. txtTaskTarget_Click uses the same case lists, so both must change together.
            Select Case .vTaskType(cUser.eTaskType.Type)
                Case 0, 1, 2, 3, 4, 11, 15, 17
                    txtTaskTarget.Text = mTaiKou.sOrg(.TaskTarget)
                Case 10, 12, 13, 16
                    txtTaskTarget.Text = mTaiKou.sCastle(.TaskTarget)
                Case 14
                    txtTaskTarget.Text = mTaiKou.sSamurai(.TaskTarget)
                Case Else
                    txtTaskTarget.Text = .TaskTarget
            End Select

            numTaskTerm.Value = .TaskTerm
            txtRev08.Text = mConvert.Byte2Hex(.Rev08)

            numTaskDataW.Value = .vTaskDataW(cUser.eTaskDataW.Value)
            chkFail.Checked = (.vTaskDataW(cUser.eTaskDataW.Fail) <> 0)

            chkDelay.Checked = (.vTaskState(cUser.eTaskState.Delay) <> 0)
            chkLeave.Checked = (.vTaskState(cUser.eTaskState.Leave) <> 0)
            chkOver.Checked = (.vTaskState(cUser.eTaskState.Over) <> 0)
            chkActive.Checked = (.vTaskState(cUser.eTaskState.Active) <> 0)

            txtAbsent.Text = aAbsent(.vTaskState(cUser.eTaskState.Absent))
            chkGrace.Checked = (.vTaskState(cUser.eTaskState.Grace) <> 0)
            chkAttend.Checked = (.vTaskState(cUser.eTaskState.Attend) <> 0)

            numTaskData1.Value = .TaskData1

            ' For types 4 and 17 the meaning depends on chkOver, which was already set from this
            ' record above. Moving this block above that assignment would read the previous
            ' record's flag.
            Select Case .vTaskType(cUser.eTaskType.Type)
                Case 0, 1, 2, 3, 10, 11, 12, 13, 14
                    txtTaskData2.Text = mTaiKou.sOrg(.TaskData2)
                Case 4, 17
                    If chkOver.Checked Then
                        txtTaskData2.Text = mTaiKou.sSamurai(.TaskData2)
                    Else
                        txtTaskData2.Text = mTaiKou.sOrg(.TaskData2)
                    End If
                Case Else
                    txtTaskData2.Text = .TaskData2
            End Select

            txtEvent.Text = aEvent(.EventNum)
            numEventStage.Value = .EventStage
            txtRev09.Text = mConvert.Byte2Hex(.Rev09)

            ' Each list-view row is checked from the matching entry, row i to index i, for as many
            ' rows as the Load handler created.
            For iIdx = 0 To lvwEventState.Items.Count - 1
                lvwEventState.Items(iIdx).Checked = (.vEventState(iIdx) <> 0)
            Next

            For iIdx = 0 To lvwEventOrg.Items.Count - 1
                lvwEventOrg.Items(iIdx).Checked = (.vEventOrg(iIdx) <> 0)
            Next

            chkEventRename.Checked = (.EventRename <> 0)
            numEventRecruit.Value = .EventRecruit
            txtRev10.Text = mConvert.Byte2Hex(.Rev10)

            txtEventSamurai0.Text = mTaiKou.sSamurai(.EventSamurai(0))
            txtEventSamurai1.Text = mTaiKou.sSamurai(.EventSamurai(1))
            txtEventSamurai2.Text = mTaiKou.sSamurai(.EventSamurai(2))
            txtRev05.Text = mConvert.Byte2Hex(.Rev05)

            numAddSamurai.Value = .AddSamurai
            numAddItem.Value = .AddItem
            txtRev11.Text = mConvert.Byte2Hex(.Rev11)
            ' The stored tenths become the displayed amount, so 1234 becomes 123.4.
            numMoney.Value = .Money * MoneyScale

            chkAll.Checked = (.vAbateCmd(cUser.eAbateCmd.All) <> 0)
            chkWaiJiao.Checked = (.vAbateCmd(cUser.eAbateCmd.WaiJiao) <> 0)
            chkMouLue.Checked = (.vAbateCmd(cUser.eAbateCmd.MouLue) <> 0)
            chkGongZhu.Checked = (.vAbateCmd(cUser.eAbateCmd.GongZhu) <> 0)
            chkNeiZheng.Checked = (.vAbateCmd(cUser.eAbateCmd.NeiZheng) <> 0)
            chkHuiJian.Checked = (.vAbateCmd(cUser.eAbateCmd.HuiJian) <> 0)
            chkJieJian.Checked = (.vAbateCmd(cUser.eAbateCmd.JieJian) <> 0)
            chkHuiJia.Checked = (.vAbateCmd(cUser.eAbateCmd.HuiJia) <> 0)
            chkHuiYi.Checked = (.vAbateCmd(cUser.eAbateCmd.HuiYi) <> 0)

            ' The reserved command bits are shown as 7-digit binary text and parsed back on Save.
            txtCmdRev.Text = mConvert.ULng2Bin( _
                .vAbateCmd(cUser.eAbateCmd.Rev), _
                7)
            numAttend.Value = .Attend

            txtRev06.Text = mConvert.Byte2Hex(.Rev06)
            txtRev12.Text = mConvert.Byte2Hex(.Rev12)
            txtRev02.Text = mConvert.Byte2Hex(.Rev02)
            txtRev03.Text = mConvert.Byte2Hex(.Rev03)
            txtRev04.Text = mConvert.Byte2Hex(.Rev04)

            numMap.Value = .Map
            numX.Value = .X
            numY.Value = .Y

            ' Re-enabled only after every control is filled. The explicit LoadOthers call below
            ' then relabels once with complete data.
            Token = True

            LoadOthers()

        End With

    End Sub

    ''' <summary>
    ''' Every field goes back into the record, the inverse of cboUser_SelectedIndexChanged. The
    ''' pickers have already stored their values.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim iIdx As Integer

        With mTaiKou.aUser(mTaiKou.iUser)

            ' The flags are copied back from the checkboxes. Weather, map type, Japan map, trace,
            ' task type, target, TaskData2, absence, event number and event samurai are not
            ' written here, because their pickers already wrote them.
            .vConfig(cUser.eConfig.Ninja) = chkNinja.Checked
            .vConfig(cUser.eConfig.Info) = chkInfo.Checked
            .vConfig(cUser.eConfig.Sound) = chkSound.Checked
            .vConfig(cUser.eConfig.Music) = chkMusic.Checked
            .vConfig(cUser.eConfig.Animate) = chkAnimate.Checked

            .Speed = numSpeed.Value

            ' This is the inverse of the load step, so 1560 is stored as 60.
            .Year = numYear.Value - Century
            .Month = numMonth.Value
            .Day = numDay.Value
            .Hour = numHour.Value

            .MapX = numMapX.Value
            .MapY = numMapY.Value

            ' Any hand edits to the binary text are parsed back into the category bits.
            .vTaskType(cUser.eTaskType.Cate) = mConvert.Bin2Ulng(txtCate.Text)
            .vTaskType(cUser.eTaskType.Abort) = chkAbort.Checked

            .TaskTerm = numTaskTerm.Value
            mConvert.Hex2Byte(txtRev08.Text, .Rev08)

            .vTaskDataW(cUser.eTaskDataW.Value) = numTaskDataW.Value
            .vTaskDataW(cUser.eTaskDataW.Fail) = chkFail.Checked

            .vTaskState(cUser.eTaskState.Delay) = chkDelay.Checked
            .vTaskState(cUser.eTaskState.Leave) = chkLeave.Checked
            .vTaskState(cUser.eTaskState.Over) = chkOver.Checked
            .vTaskState(cUser.eTaskState.Active) = chkActive.Checked
            .vTaskState(cUser.eTaskState.Grace) = chkGrace.Checked
            .vTaskState(cUser.eTaskState.Attend) = chkAttend.Checked

            .TaskData1 = numTaskData1.Value

            .EventStage = numEventStage.Value
            mConvert.Hex2Byte(txtRev09.Text, .Rev09)

            For iIdx = 0 To lvwEventState.Items.Count - 1
                .vEventState(iIdx) = lvwEventState.Items(iIdx).Checked
            Next

            For iIdx = 0 To lvwEventOrg.Items.Count - 1
                .vEventOrg(iIdx) = lvwEventOrg.Items(iIdx).Checked
            Next

            ' The rename flag is stored as 1 or 0.
            .EventRename = If(chkEventRename.Checked, 1, 0)
            .EventRecruit = numEventRecruit.Value
            mConvert.Hex2Byte(txtRev10.Text, .Rev10)
            mConvert.Hex2Byte(txtRev05.Text, .Rev05)

            .AddSamurai = numAddSamurai.Value
            .AddItem = numAddItem.Value
            mConvert.Hex2Byte(txtRev11.Text, .Rev11)
            ' The displayed amount is turned back into tenths, so 123.4 is stored as 1234.
            .Money = numMoney.Value / MoneyScale

            .vAbateCmd(cUser.eAbateCmd.All) = chkAll.Checked
            .vAbateCmd(cUser.eAbateCmd.WaiJiao) = chkWaiJiao.Checked
            .vAbateCmd(cUser.eAbateCmd.MouLue) = chkMouLue.Checked
            .vAbateCmd(cUser.eAbateCmd.GongZhu) = chkGongZhu.Checked
            .vAbateCmd(cUser.eAbateCmd.NeiZheng) = chkNeiZheng.Checked
            .vAbateCmd(cUser.eAbateCmd.HuiJian) = chkHuiJian.Checked
            .vAbateCmd(cUser.eAbateCmd.JieJian) = chkJieJian.Checked
            .vAbateCmd(cUser.eAbateCmd.HuiJia) = chkHuiJia.Checked
            .vAbateCmd(cUser.eAbateCmd.HuiYi) = chkHuiYi.Checked
            .vAbateCmd(cUser.eAbateCmd.Rev) = mConvert.Bin2Ulng(txtCmdRev.Text)

            .Attend = numAttend.Value

            mConvert.Hex2Byte(txtRev06.Text, .Rev06)
            mConvert.Hex2Byte(txtRev12.Text, .Rev12)
            mConvert.Hex2Byte(txtRev02.Text, .Rev02)
            mConvert.Hex2Byte(txtRev03.Text, .Rev03)
            mConvert.Hex2Byte(txtRev04.Text, .Rev04)

            .Map = numMap.Value
            .X = numX.Value
            .Y = numY.Value

            ' The record goes back where it was read: main.exe for 新游戏, save.dat for the saves.
            Dim bw As New System.IO.BinaryWriter(New System.IO.FileStream(.File, System.IO.FileMode.Open))
            ' FileMode.Open keeps the file's existing contents. Seeking to the record's offset
            ' means the write replaces only that record's bytes, and the rest of main.exe or
            ' save.dat stays as it was.
            bw.BaseStream.Seek(.Offset, System.IO.SeekOrigin.Begin)
            .Write(bw)
            bw.Close()

        End With

    End Sub

    ''' <summary>
    ''' Each sub-block dialog gets the current record's file, the offset of its own block and its
    ''' data, so the dialog can write that block back itself.
    ''' </summary>
    Private Sub mnuUserTown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserTown.Click

        Dim frmTownVar As New frmTownVar

        With mTaiKou.aUser(mTaiKou.iUser)
            frmTownVar.File = .File
            frmTownVar.Offset = .fTownState
            frmTownVar.aTownState = .aTownState
        End With

        frmTownVar.ShowDialog()

    End Sub

    Private Sub mnuUserItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserItem.Click

        Dim frmItemList As New frmItemList

        With mTaiKou.aUser(mTaiKou.iUser)
            frmItemList.Text = "出场物品"
            frmItemList.File = .File
            frmItemList.Offset = .fItem
            frmItemList.aItem = .aItem
        End With

        frmItemList.ShowDialog()

    End Sub

    Private Sub mnuUserToff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserToff.Click

        Dim frmToff As New frmToff

        With mTaiKou.aUser(mTaiKou.iUser)
            frmToff.File = .File
            frmToff.Offset = .fToff
            frmToff.aToff = .aToff
        End With

        frmToff.ShowDialog()

    End Sub

    Private Sub mnuUserGirl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserGirl.Click

        Dim frmGirl As New frmGirl

        With mTaiKou.aUser(mTaiKou.iUser)
            frmGirl.File = .File
            frmGirl.Offset = .fGirl
            frmGirl.aGirl = .aGirl
        End With

        frmGirl.ShowDialog()

    End Sub

    Private Sub mnuUserOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserOrg.Click

        Dim frmOrg As New frmOrg

        With mTaiKou.aUser(mTaiKou.iUser)
            frmOrg.File = .File
            frmOrg.Offset = .fOrg
            frmOrg.aOrg = .aOrg
            ' This is the only dialog here that is also given a starting index, which is 0.
            frmOrg.Index = 0
        End With

        frmOrg.ShowDialog()

    End Sub

    Private Sub mnuUserSamurai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserSamurai.Click

        Dim frmSamuraiList As New frmSamuraiList

        With mTaiKou.aUser(mTaiKou.iUser)
            frmSamuraiList.Text = "出场武将"
            frmSamuraiList.File = .File
            frmSamuraiList.Offset = .fSamurai
            frmSamuraiList.aSamurai = .aSamurai
        End With

        frmSamuraiList.ShowDialog()

    End Sub

    Private Sub mnuUserCastle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserCastle.Click

        Dim frmCastleVar As New frmCastleVar

        With mTaiKou.aUser(mTaiKou.iUser)
            frmCastleVar.File = .File
            frmCastleVar.Offset = .fCastleVar
            frmCastleVar.aCastleVar = .aCastleVar
            frmCastleVar.aCastleSpy = .aCastleSpy
        End With

        frmCastleVar.ShowDialog()

    End Sub

    Private Sub mnuText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuText.Click

        Dim frmStrTab As New frmStrTab

        frmStrTab.ShowDialog()

    End Sub

    Private Sub mnuMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMenu.Click

        Dim frmMenu As New frmMenu

        frmMenu.ShowDialog()

    End Sub

    Private Sub mnuMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMsg.Click

        Dim frmMsg As New frmMsg

        frmMsg.ShowDialog()

    End Sub

    ''' <summary>
    ''' Loads the whole candidate-item file, then lets the item dialog edit it and write back to the
    ''' same file.
    ''' </summary>
    Private Sub mnuSysItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSysItem.Click

        Dim frmItemList As New frmItemList
        Dim aItem As cItem()
        Dim fs As System.IO.FileStream
        Dim br As System.IO.BinaryReader
        Dim iPos As Integer

        ' The file is opened read-only for loading. The dialog receives only the path, so it opens
        ' the file again to save.
        fs = New System.IO.FileStream(mTaiKou.titem_dat, System.IO.FileMode.Open, System.IO.FileAccess.Read)

        br = New System.IO.BinaryReader(fs)

        ' The record count is the file length divided by the record size, rounded down. Trailing
        ' bytes shorter than one record are ignored, and a file smaller than one record gives an
        ' empty array.
        ReDim aItem(fs.Length \ cItem.Size - 1)

        For iPos = 0 To aItem.Length - 1
            aItem(iPos) = New cItem(br)
        Next

        ' Closing the reader here also closes the stream, so the file is not held open while the
        ' dialog is shown.
        br.Close()

        frmItemList.Text = "候补物品 TITEM.DAT"

        frmItemList.File = mTaiKou.titem_dat
        ' The records start at byte 0 of the file, unlike the save records, which sit at an
        ' offset.
        frmItemList.Offset = 0
        frmItemList.aItem = aItem

        frmItemList.ShowDialog()

    End Sub

    ''' <summary>
    ''' Follows the same read-then-edit path as the item file, using TBS.DAT and cSamurai records.
    ''' </summary>
    Private Sub mnuSysSamurai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSysSamurai.Click

        Dim frmSamuraiList As New frmSamuraiList
        Dim aSamurai As cSamurai()
        Dim fs As System.IO.FileStream
        Dim br As System.IO.BinaryReader
        Dim iPos As Integer

        fs = New System.IO.FileStream(mTaiKou.tbs_dat, System.IO.FileMode.Open, System.IO.FileAccess.Read)

        br = New System.IO.BinaryReader(fs)

        ReDim aSamurai(fs.Length \ cSamurai.Size - 1)

        For iPos = 0 To aSamurai.Length - 1
            aSamurai(iPos) = New cSamurai(br)
        Next

        br.Close()

        ' Predefine stays True only while this dialog is open and is cleared once ShowDialog
        ' returns. Lookups made by the dialog therefore see the flag set.
        mTaiKou.Predefine = True

        frmSamuraiList.Text = "候补武将 TBS.DAT"

        frmSamuraiList.File = mTaiKou.tbs_dat
        frmSamuraiList.Offset = 0
        frmSamuraiList.aSamurai = aSamurai

        frmSamuraiList.ShowDialog()

        mTaiKou.Predefine = False

    End Sub

    Private Sub mnuSysCastle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSysCastle.Click

        Dim frmCastleFix As New frmCastleFix

        frmCastleFix.ShowDialog()

    End Sub

    Private Sub mnuGate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGate.Click

        Dim frmGate As New frmGate

        frmGate.ShowDialog()

    End Sub

    Private Sub mnuSysTown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSysTown.Click

        Dim frmTownFix As New frmTownFix

        frmTownFix.ShowDialog()

    End Sub

    Private Sub mnuSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSite.Click

        Dim frmSite As New frmSite

        frmSite.ShowDialog()

    End Sub

    Private Sub mnuGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraph.Click

        Dim frmGraph As New frmGraph

        frmGraph.ShowDialog()

    End Sub

    Private Sub mnuCastleDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCastleDef.Click

        Dim frmCastleDef As New frmCastleDef

        frmCastleDef.ShowDialog()

    End Sub

    Private Sub mnuItemDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemDonate.Click

        Dim frmItemDonate As New frmItemDonate

        frmItemDonate.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reloads system data and the save list from disk. Unsaved edits in the controls are replaced,
    ''' though values already written into records by the pickers remain in memory.
    ''' </summary>
    Private Sub mnuLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoad.Click

        LoadAll()

    End Sub

    Private Sub mnuPgm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPgm.Click

        Dim frmPgm As New frmPgm

        frmPgm.ShowDialog()

    End Sub

    Private Sub mnuTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTool.Click

        Dim frmTransfer As New frmTransfer

        frmTransfer.ShowDialog()

    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        Dim frmHelp As New frmHelp

        frmHelp.ShowDialog()

    End Sub

    ''' <summary>
    ''' The picker works on a copy of the code, and the result is stored back into the record right
    ''' away.
    ''' </summary>
    Private Sub txtTaskType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaskType.Click

        Dim iCode As Integer
        Dim iIndex As Integer

        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).vTaskType(cUser.eTaskType.Type)

        mCombo.ShowCombo("任务类别", mTaiKou.aUserTask, iCode, txtTaskType.Text)

        mTaiKou.aUser(iIndex).vTaskType(cUser.eTaskType.Type) = iCode

        ' The field labels depend on the task type, so they are refreshed after a pick.
        LoadOthers()

    End Sub

    Private Sub txtTaskTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaskTarget.Click

        Dim iCode As Integer
        Dim iIndex As Integer


        With mTaiKou.aUser(mTaiKou.iUser)
            ' The record index is captured here so the write after the picker goes to the same
            ' record.
            iIndex = mTaiKou.iUser
            iCode = .TaskTarget
            ' The case lists must match the display mapping in cboUser_SelectedIndexChanged.
            ' Otherwise the picker offers one kind of entry while the box shows another.
            Select Case .vTaskType(cUser.eTaskType.Type)

                Case 0, 1, 2, 3, 4, 11, 15, 17
                    mTaiKou.SelOrg(iCode, txtTaskTarget.Text)
                Case 10, 12, 13, 16
                    mTaiKou.SelCastle(iCode, txtTaskTarget.Text)
                Case 14
                    mTaiKou.SelSamurai(iCode, txtTaskTarget.Text)
                Case Else
                    mCombo.ShowCombo("任务目标", iCode, txtTaskTarget.Text)

            End Select
        End With

        mTaiKou.aUser(iIndex).TaskTarget = iCode

    End Sub

    ''' <summary>
    ''' The case lists match the TaskData2 display in cboUser_SelectedIndexChanged. For types 4 and
    ''' 17, the current state of chkOver chooses between samurai and organization.
    ''' </summary>
    Private Sub txtTaskData2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaskData2.Click

        Dim iCode As Integer
        Dim iIndex As Integer

        With mTaiKou.aUser(mTaiKou.iUser)
            iIndex = mTaiKou.iUser
            iCode = .TaskData2
            Select Case .vTaskType(cUser.eTaskType.Type)
                Case 0, 1, 2, 3, 10, 11, 12, 13, 14
                    mTaiKou.SelOrg(iCode, txtTaskData2.Text)
                Case 4, 17
                    If chkOver.Checked Then
                        mTaiKou.SelSamurai(iCode, txtTaskData2.Text)
                    Else
                        mTaiKou.SelOrg(iCode, txtTaskData2.Text)
                    End If
                Case Else
                    mCombo.ShowCombo("任务数据", iCode, txtTaskData2.Text)
            End Select
        End With

        mTaiKou.aUser(iIndex).TaskData2 = iCode

        ' The labels for types 4 and 17 depend on this field's mode, so they are refreshed after
        ' the pick.
        LoadOthers()

    End Sub

    ''' <summary>
    ''' The labels for types 4, 5, 6, 7, 10, 17 and 18 depend on this flag. LoadOthers ignores the
    ''' call while Token is False.
    ''' </summary>
    Private Sub chkOver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOver.CheckedChanged

        LoadOthers()

    End Sub

    ''' <summary>
    ''' The type-12 label depends on whether this value is 255, so each change relabels.
    ''' </summary>
    Private Sub numTaskData1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTaskData1.ValueChanged

        LoadOthers()

    End Sub

    ''' <summary>
    ''' This pattern repeats for each lookup field below: read the stored code, let the picker
    ''' change it and update the text box, then store the resulting code. The file is written only
    ''' on Save.
    ''' </summary>
    Private Sub txtWeather_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeather.Click

        Dim iCode As Integer
        Dim iIndex As Integer

        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).Weather

        mCombo.ShowCombo("天气", aWeather, iCode, txtWeather.Text)

        mTaiKou.aUser(iIndex).Weather = iCode

    End Sub

    Private Sub txtMapType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMapType.Click

        Dim iCode As Integer
        Dim iIndex As Integer

        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).MapType

        mCombo.ShowCombo("当前地图", aMapType, iCode, txtMapType.Text)

        mTaiKou.aUser(iIndex).MapType = iCode

    End Sub

    Private Sub txtJpMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJpMap.Click

        Dim iCode As Integer
        Dim iIndex As Integer

        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).JpMap

        mCombo.ShowCombo("日本地图", aJpMap, iCode, txtJpMap.Text)

        mTaiKou.aUser(iIndex).JpMap = iCode

    End Sub

    Private Sub txtAbsent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAbsent.Click

        Dim iCode As Integer
        Dim iIndex As Integer

        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).vTaskState(cUser.eTaskState.Absent)

        mCombo.ShowCombo("连续缺勤", aAbsent, iCode, txtAbsent.Text)

        mTaiKou.aUser(iIndex).vTaskState(cUser.eTaskState.Absent) = iCode

    End Sub

    Private Sub txtEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvent.Click

        Dim iCode As Integer
        Dim iIndex As Integer

        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).EventNum

        mCombo.ShowCombo("事件名称", aEvent, iCode, txtEvent.Text)

        mTaiKou.aUser(iIndex).EventNum = iCode

    End Sub

    ''' <summary>
    ''' The three event-samurai slots are edited the same way, each through the samurai selector and
    ''' each with its own index.
    ''' </summary>
    Private Sub txtEventSamurai0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEventSamurai0.Click

        Dim iCode As Integer
        Dim iIndex As Integer


        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).EventSamurai(0)

        mTaiKou.SelSamurai(iCode, txtEventSamurai0.Text)

        mTaiKou.aUser(iIndex).EventSamurai(0) = iCode

    End Sub

    Private Sub txtEventSamurai1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEventSamurai1.Click

        Dim iCode As Integer
        Dim iIndex As Integer


        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).EventSamurai(1)

        mTaiKou.SelSamurai(iCode, txtEventSamurai1.Text)

        mTaiKou.aUser(iIndex).EventSamurai(1) = iCode

    End Sub

    Private Sub txtEventSamurai2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEventSamurai2.Click

        Dim iCode As Integer
        Dim iIndex As Integer


        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).EventSamurai(2)

        mTaiKou.SelSamurai(iCode, txtEventSamurai2.Text)

        mTaiKou.aUser(iIndex).EventSamurai(2) = iCode

    End Sub

    Private Sub txtTrace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTrace.Click

        Dim iCode As Integer
        Dim iIndex As Integer

        iIndex = mTaiKou.iUser
        iCode = mTaiKou.aUser(iIndex).Trace

        mTaiKou.SelSamurai(iCode, txtTrace.Text)

        mTaiKou.aUser(iIndex).Trace = iCode

    End Sub

    ''' <summary>
    ''' LoadSys must run first, because the organization names and save labels used below come from
    ''' it.
    ''' </summary>
    Private Sub LoadAll()

        Dim iIdx As Integer
        Dim aLabel As cLabel

        mTaiKou.LoadSys()

        ' Predefine is raised only around the name lookups, so those names are read with the flag
        ' set.
        mTaiKou.Predefine = True
        For iIdx = 0 To lvwEventOrg.Items.Count - 1
            lvwEventOrg.Items(iIdx).SubItems(1).Text = mTaiKou.sOrg(iIdx)
        Next
        mTaiKou.Predefine = False

        cboUser.Items.Clear()

        ' Entry 0 is the new-game record, which keeps the combo index equal to the record index in
        ' aUser.
        cboUser.Items.Add("新游戏")

        For iIdx = 0 To mTaiKou.aLabel.Length - 1
            aLabel = mTaiKou.aLabel(iIdx)
            With aLabel
                ' Each label reads year, month and day, then country. For example, Year 60, Month
                ' 3 and Day 7 give "1560年03月07日 " followed by the country name.
                cboUser.Items.Add(String.Format("15{0:D2}年{1:D2}月{2:D2}日 ", .Year, .Month, .Day) & mTaiKou.aCountryName(.Country))
            End With
        Next

        ' Items.Clear resets the selection, so setting the index here raises SelectedIndexChanged
        ' and refills the controls even when the index is unchanged.
        cboUser.SelectedIndex = mTaiKou.iUser

    End Sub

    ''' <summary>
    ''' Renames the three task-data labels to fit the current task type, the chkOver flag and, for
    ''' type 12, the TaskData1 value.
    ''' </summary>
    Private Sub LoadOthers()

        ' Skipped while the controls are still being filled. Otherwise chkOver and numTaskData1
        ' could reflect a half-loaded record.
        If Not Token Then Exit Sub

        With mTaiKou.aUser(mTaiKou.iUser)

            ' The defaults are reset on every call, so a label set for the previous task type does
            ' not linger.
            lblTaskDataW.Text = "任务成绩"
            lblTaskData1.Text = "任务数据"
            lblTaskData2.Text = "目标势力"

            ' Types not listed here, such as 9, 13, 14 and 16, keep the default labels.
            Select Case .vTaskType(cUser.eTaskType.Type)
                Case 0  '进贡
                    lblTaskDataW.Text = "贡品金额"
                Case 4  '招揽
                    If chkOver.Checked Then
                        lblTaskData2.Text = "策反武将"
                    End If
                Case 5
                    If Not chkOver.Checked Then
                        lblTaskDataW.Text = "礼金"
                    End If
                Case 6  '贸易
                    If Not chkOver.Checked Then
                        lblTaskDataW.Text = "任务资金"
                    End If
                Case 7  '铁砲铸造
                    If chkOver.Checked Then
                        lblTaskDataW.Text = "购得枪支"
                    Else
                        lblTaskDataW.Text = "任务资金"
                    End If
                Case 8  '军马调度
                    lblTaskDataW.Text = "任务资金"
                    lblTaskData1.Text = "已购军马"
                Case 10
                    If Not chkOver.Checked Then
                        lblTaskDataW.Text = "任务资金"
                    End If
                Case 11
                    lblTaskData1.Text = "任务进展"
                Case 12 '农地开发
                    ' A TaskData1 of 255 selects the funds label, and any other value selects the
                    ' yield-increase label.
                    If numTaskData1.Value = 255 Then
                        lblTaskDataW.Text = "任务资金"
                    Else
                        lblTaskDataW.Text = "提高产量"
                    End If
                    lblTaskData1.Text = "预计工期"
                Case 15
                    lblTaskData1.Text = "越权处罚"
                Case 17
                    If chkOver.Checked Then
                        lblTaskData2.Text = "录用武将"
                    End If
                Case 18
                    If chkOver.Checked Then
                        lblTaskDataW.Text = "回收货款"
                    Else
                        lblTaskDataW.Text = "待售军粮"
                    End If
            End Select

        End With

    End Sub

End Class
