''' <summary>
''' Provides an editor for the message texts stored in mTaiKou.message_dat. Loading reads the file
''' into aLump and lists each lump with an index prefix and a category name. Choosing a lump decodes
''' its buffer into aMsg and lists every message in it. Choosing a message puts its text into
''' txtMsg. Saving updates that message, re-encodes all of aMsg into the lump's buffer and rewrites
''' the whole file. iLump and iMsg carry the current selection between handlers.
''' </summary>
Public Class frmMsg
    Private aLump() As cLump
    Private iLump As Integer
    Private aMsg() As cMsg
    Private iMsg As Integer
    Private aCategory As cTxtTab
    ' 加载
    Private Sub frmMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lvwMsg.Columns.Clear()
        lvwMsg.Columns.Add("序号", 62)
        lvwMsg.Columns.Add("文本", 552)

        ' Category names are looked up by lump position, and name i labels lump i. Some names
        ' repeat, such as positions 14 and 42, or 36 and 46, so they serve as display text and not
        ' as keys.
        aCategory = New cTxtTab()
        aCategory(0) = "谋略"
        aCategory(1) = "茶人"
        aCategory(2) = "商人"
        aCategory(3) = "艺术家"
        aCategory(4) = "南蛮人"
        aCategory(5) = "僧侣"
        aCategory(6) = "神父"
        aCategory(7) = "医师"
        aCategory(8) = "路遇武将"
        aCategory(9) = "酒场女郎"
        aCategory(10) = "客店女老板"
        aCategory(11) = "信长军议"
        aCategory(12) = "米店老板"
        aCategory(13) = "城堡杂项"
        aCategory(14) = "会战"
        aCategory(15) = "个人战"
        aCategory(16) = "信长政议"
        aCategory(17) = "外交出访"
        aCategory(18) = "会见"
        aCategory(19) = "马店老板"
        aCategory(20) = "查看任务"
        aCategory(21) = "铁匠铺老板"
        aCategory(22) = "掷骰子"
        aCategory(23) = "玩纸牌"
        aCategory(24) = "就学同仁"
        aCategory(25) = "公卿"
        aCategory(26) = "天皇"
        aCategory(27) = "庭院门卫"
        aCategory(28) = "贵夫人"
        aCategory(29) = "公主"
        aCategory(30) = "人事"
        aCategory(31) = "回家"
        aCategory(32) = "工作"
        aCategory(33) = "进献"
        aCategory(34) = "桶狹間會戰"
        aCategory(35) = "秀吉军议"
        aCategory(36) = "开发新田"
        aCategory(37) = "下属报告"
        aCategory(38) = "送信"
        aCategory(39) = "新武将"
        aCategory(40) = "修建筑城"
        aCategory(41) = "墨俣筑城"
        aCategory(42) = "会战"
        aCategory(43) = "信长人事"
        aCategory(44) = "金崎姊川"
        aCategory(45) = "就学属下"
        aCategory(46) = "开发新田"
        aCategory(47) = "本能寺事变"
        aCategory(48) = "秀吉政议"
        aCategory(49) = "情报"
        aCategory(50) = "信长评价"
        aCategory(51) = "大名传闻"
        aCategory(52) = "秀吉城主"
        aCategory(53) = "运送"
        aCategory(54) = "织田家法"
        aCategory(55) = "接见来宾"
        aCategory(56) = "事件"
        aCategory(57) = "城堡门卫"
        aCategory(58) = "结局"
        aCategory(59) = "事件"

        ' The file is read once here. Edits change these in-memory lumps, and saving writes all of
        ' them back.
        aLump = cLump.Read(mTaiKou.message_dat)
        Dim i As Integer
        Dim idx As New cIdx(aLump.Length - 1)    ' 索引前缀类
        lstLump.Items.Clear()
        For i = 0 To aLump.Length - 1
            lstLump.Items.Add(idx.sPrefix(i) & aCategory(i))
        Next
        ' Setting SelectedIndex raises lstLump_SelectedIndexChanged, which fills the message list.
        ' iLump is still 0 on first load, so the first lump is shown.
        lstLump.SelectedIndex = iLump
    End Sub
    ' 切换
    Private Sub lstLump_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLump.SelectedIndexChanged
        iLump = lstLump.SelectedIndex
        ' aMsg holds only the messages of the lump currently selected and is replaced on every
        ' switch.
        aMsg = cMsg.Read(aLump(iLump).Buffer)
        Dim i As Integer
        Dim lvwi As ListViewItem
        Dim idx As New cIdx(aMsg.Length - 1)    ' 索引前缀类
        lvwMsg.Items.Clear()
        For i = 0 To aMsg.Length - 1
            lvwi = New ListViewItem()
            lvwi.Text = idx.sIndex(i)
            lvwi.SubItems.Add(aMsg(i).Text)
            lvwMsg.Items.Add(lvwi)
        Next

        ' 选中上次选中的项
        If iMsg >= aMsg.Length Then
            iMsg = aMsg.Length - 1
        End If
        lvwMsg.Items(iMsg).Selected = True

    End Sub
    ' 选择
    Private Sub lvwMsg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwMsg.SelectedIndexChanged
        If lvwMsg.SelectedIndices.Count > 0 Then
            iMsg = lvwMsg.SelectedIndices(0)
            txtMsg.Text = aMsg(iMsg).Text
            btnSave.Enabled = True
        End If
    End Sub
    ' 保存
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        aMsg(iMsg).Text = txtMsg.Text
        ' Every message of the lump is re-encoded into a new buffer before all lumps are written
        ' back to message_dat.
        aLump(iLump).Buffer = cMsg.Write(aMsg)
        cLump.Write(mTaiKou.message_dat, aLump)
        ' 刷新
        lvwMsg.Items(iMsg).SubItems(1).Text = txtMsg.Text
    End Sub

End Class
