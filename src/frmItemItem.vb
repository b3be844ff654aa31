''' <summary>
''' Dialog that edits one cItem passed in through pItem. Load copies the item's fields into the
''' controls, and btnSave copies the editable fields back and sets Save before closing. The caller
''' assigns pItem before showing the form and reads Save afterwards to decide whether to persist.
''' Owner and type are chosen by clicking their text boxes.
''' </summary>
Public Class frmItemItem
    Public pItem As cItem
    Public Save As Boolean
    Private Sub frmItemItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Maxima are set before any Value assignment, because a NumericUpDown throws when Value
        ' exceeds Maximum; for example, a price up to 255 is accepted.
        numPrice.Maximum = [Byte].MaxValue
        numValue.Maximum = 15
        numPic.Maximum = 18

        txtName.Text = pItem.sName
        numPrice.Value = pItem.Price
        txtOwner.Text = mTaiKou.sOwner(pItem.Owner)
        numValue.Value = pItem(cItem.eAttrib.Value)
        chkAssay.Checked = pItem(cItem.eAttrib.Assay)
        txtType.Text = mTaiKou.aItemType(pItem(cItem.eAttrib.Type))
        numPic.Value = pItem.Pic
        ' ValueChanged fires only on an actual change, so when the index ends at 0 with no image
        ' shown, the image is fetched here directly.
        If IsNothing(picItem.Image) And numPic.Value = 0 Then picItem.Image = mGraph.GetGraph(mGraph.eGraph.Item, numPic.Value)
    End Sub

    Private Sub numPic_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPic.ValueChanged
        picItem.Image = mGraph.GetGraph(mGraph.eGraph.Item, numPic.Value)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        pItem.sName = txtName.Text
        pItem.Price = numPrice.Value
        pItem(cItem.eAttrib.Value) = numValue.Value
        pItem(cItem.eAttrib.Assay) = chkAssay.Checked
        pItem.Pic = numPic.Value
        Save = True
        Me.Close()
    End Sub

    Private Sub txtType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.Click
        ShowCombo("类别", mTaiKou.aItemType, pItem(cItem.eAttrib.Type), txtType.Text)
        ' A type above 5 also sets the picture.
        numPic.Value = pItem.Pic
    End Sub

    Private Sub txtOwner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOwner.Click
        mTaiKou.SelOwner(pItem.Owner, txtOwner.Text)
    End Sub

End Class
