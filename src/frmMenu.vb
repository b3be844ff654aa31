''' <summary>
''' Provides an editor for the menu text entries held in mTaiKou.aMenu. Loading lists one label per
''' menu. Choosing a menu fills lvwText with that menu's items and reselects the last used item
''' position. Choosing an item copies its text into txtItem and enables btnSave. Saving writes the
''' edited text into the menu, re-serializes that menu into the matching entry of mTaiKou.aLump, and
''' rewrites menu_dat from all lumps. iMenu and iItem carry the current selection between these
''' handlers.
''' </summary>
Public Class frmMenu
    Private iMenu As Integer
    Private iItem As Integer
    ' 加载
    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' cIdx is given the highest menu index and supplies the label shown for each position.
        Dim idx As New cIdx(mTaiKou.aMenu.Length - 1)    ' 索引前缀类
        Dim i As Integer
        lvwText.Columns.Clear()
        lvwText.Columns.Add("序号", 62)
        lvwText.Columns.Add("文本", 152)
        lstMenu.Items.Clear()
        For i = 0 To mTaiKou.aMenu.Length - 1
            lstMenu.Items.Add(idx.sIndex(i))
        Next
    End Sub
    ' 切换
    Private Sub lstMenu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMenu.SelectedIndexChanged
        ' The later handlers index aMenu with the iMenu stored here.
        iMenu = lstMenu.SelectedIndex
        Dim pMenu As cMenu = mTaiKou.aMenu(iMenu)
        Dim i As Integer
        Dim lvwi As ListViewItem
        Dim idx As cIdx
        txtColumn.Text = pMenu.Column
        txtRow.Text = pMenu.Row
        idx = New cIdx(pMenu.sItem.Length - 1)
        lvwText.Items.Clear()
        For i = 0 To pMenu.sItem.Length - 1
            lvwi = New ListViewItem()
            lvwi.Text = idx.sIndex(i)
            lvwi.SubItems.Add(pMenu.sItem(i))
            lvwText.Items.Add(lvwi)
        Next
        ' 选中上次选中的项
        If iItem > pMenu.sItem.Length - 1 Then
            iItem = pMenu.sItem.Length - 1
        End If
        lvwText.Items(iItem).Selected = True
    End Sub
    ' 选择
    Private Sub lvwText_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwText.SelectedIndexChanged
        If lvwText.SelectedIndices.Count > 0 Then
            iItem = lvwText.SelectedIndices(0)
            txtItem.Text = mTaiKou.aMenu(iMenu).sItem(iItem)
            btnSave.Enabled = True
        End If
    End Sub
    ' 保存
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        mTaiKou.aMenu(iMenu).sItem(iItem) = txtItem.Text
        ' Each menu's serialized form is kept in the lump at the same index.
        mTaiKou.aLump(iMenu).Buffer = mTaiKou.aMenu(iMenu).Write
        cLump.Write(mTaiKou.menu_dat, mTaiKou.aLump)
        ' 刷新
        Dim pMenu As cMenu = mTaiKou.aMenu(iMenu)
        txtColumn.Text = pMenu.Column
        txtRow.Text = pMenu.Row
        ' Only the edited row is updated, so the list keeps its selection and is not rebuilt.
        lvwText.Items(iItem).SubItems(1).Text = txtItem.Text
    End Sub
End Class
