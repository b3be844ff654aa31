' Shows an array of cItem records in a sortable ListView and writes them back to a binary file
' after an edit. The caller sets File, Offset and aItem before the form loads. Each row's first
' Tag holds that item's array index, which ties a sorted or selected row back to aItem. Editing
' opens frmItemItem on the chosen item; if it was saved, every item is rewritten from Offset and
' the list is rebuilt.
Imports System.IO
Public Class frmItemList
    Public File As String
    Public Offset As Long
    Public aItem() As cItem
    Private pLviSorter As cLviSorter
    Private Sub frmItemList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pLviSorter = New cLviSorter
        lvwItem.ListViewItemSorter = pLviSorter
        lvwItem.Items.Clear()

        lvwItem.Columns.Clear()
        lvwItem.Columns.Add("编号", 80)
        lvwItem.Columns.Add("名称", 80)
        lvwItem.Columns.Add("物主", 90)
        lvwItem.Columns.Add("类别", 50)
        lvwItem.Columns.Add("鉴定", 40, HorizontalAlignment.Center)
        lvwItem.Columns.Add("价值", 40, HorizontalAlignment.Right)
        lvwItem.Columns.Add("价格", 40, HorizontalAlignment.Right)
        LoadList()
    End Sub
    Private Sub LoadList(Optional ByVal v_Sel As Integer = 0)
        Dim idx As New cIdx(aItem.Length - 1)
        lvwItem.Items.Clear()
        Dim I As Integer, item As ListViewItem, pItem As cItem
        For I = 0 To aItem.Length - 1
            pItem = aItem(I)
            item = New ListViewItem
            item.Text = idx.sIndex(I)
            ' The array index survives sorting, so btnEdit_Click and the reselect loop below use
            ' it rather than the row position.
            item.SubItems(0).Tag = I
            item.SubItems.Add(pItem.sName)
            item.SubItems.Add(mTaiKou.sOwner(pItem.Owner))
            item.SubItems(2).Tag = pItem.Owner
            item.SubItems.Add(mTaiKou.aItemType(pItem(cItem.eAttrib.Type)))
            item.SubItems(3).Tag = pItem(cItem.eAttrib.Type)
            item.SubItems.Add(mTaiKou.aCheck(pItem(cItem.eAttrib.Assay)))
            item.SubItems(4).Tag = pItem(cItem.eAttrib.Assay)
            item.SubItems.Add(pItem(cItem.eAttrib.Value))
            item.SubItems(5).Tag = pItem(cItem.eAttrib.Value)
            item.SubItems.Add(pItem.Price)
            item.SubItems(6).Tag = pItem.Price
            lvwItem.Items.Add(item)
        Next
        For I = 0 To lvwItem.Items.Count - 1
            ' Reselects the row for array index v_Sel. With the default of 0, the row for the
            ' first array item is selected, wherever sorting has placed it.
            If lvwItem.Items(I).SubItems(0).Tag = v_Sel Then
                lvwItem.Items(I).Selected = True
                lvwItem.EnsureVisible(I)
                Exit For
            End If
        Next
    End Sub
    Private Sub lvwItem_ColumnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwItem.ColumnClick
        pLviSorter.ColumnClick(CType(e, ColumnClickEventArgs))
        ' Only the name column is compared as text. Every other column, including the index, is
        ' compared with IsText off.
        Select Case pLviSorter.Column
            Case 1
                pLviSorter.IsText = True
            Case Else
                pLviSorter.IsText = False
        End Select
        lvwItem.Sort()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If lvwItem.SelectedIndices.Count > 0 Then
            Dim f As New frmItemItem
            Dim iPos As Integer = lvwItem.SelectedItems(0).SubItems(0).Tag
            f.pItem = aItem(iPos)
            f.ShowDialog()

            If f.Save Then
                ' FileMode.Open fails if the file is missing. All items are rewritten in array
                ' order starting at Offset, so aItem must match the file's layout. Closing the
                ' writer also closes the stream.
                Dim fs As New FileStream(File, FileMode.Open)
                Dim bw As New BinaryWriter(fs)
                fs.Seek(Offset, SeekOrigin.Begin)
                Dim pItem As cItem
                For Each pItem In aItem
                    pItem.Write(bw)
                Next
                bw.Close()
                ' Rebuilding shows the edited values and reselects the edited item by its array
                ' index.
                LoadList(iPos)
            End If
            f.Dispose()
        End If
    End Sub
End Class
