' Lets the user edit each town's map number, horse price and horse yield, then writes those tables
' back into the file named by main_exe. Load fills the list and selects the row at iTown.
' Selecting a row copies that town's values into the editors. Save stores the editor values into
' the shared arrays at iTown, writes the three arrays at their fixed offsets and refreshes that
' row. Yield is kept divided by ProductScale and shown multiplied by it.
Imports System.IO

Public Class frmTownFix

    ''' <summary>
    ''' Stored yield is shown and edited multiplied by this factor, so a stored 3 displays as 150.
    ''' </summary>
    Private Const ProductScale As Integer = 50

    Private Sub frmTownFix_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numMap.Maximum = UInt16.MaxValue
        numPrice.Maximum = Byte.MaxValue
        ' 255 * 50 = 12750 is the most that still fits a byte after dividing by ProductScale, and
        ' stepping by 50 keeps values on exact multiples.
        numProduct.Maximum = Byte.MaxValue * ProductScale
        numProduct.Increment = ProductScale

        lvwTown.Columns.Clear()
        lvwTown.Columns.Add("城镇", 122)
        lvwTown.Columns.Add("地图", 82)
        lvwTown.Columns.Add("军马价格", 82)
        lvwTown.Columns.Add("军马产能", 82)

        Dim oIdx As New cIdx(aTownName.Count - 1)
        Dim i As Integer
        Dim oItem As ListViewItem
        For i = 0 To aTownName.Count - 1
            oItem = New ListViewItem
            oItem.Text = oIdx.sPrefix(i) & aTownName(i)
            oItem.SubItems.Add(aTownMap(i))
            oItem.SubItems.Add(aHorsePrice(i))
            oItem.SubItems.Add(aHorseYield(i) * ProductScale)
            lvwTown.Items.Add(oItem)
        Next
        ' Selecting the row raises SelectedIndexChanged, which fills the editors for it.
        lvwTown.Items(iTown).Selected = True
    End Sub

    ''' <summary>
    ''' Shared by the selection handler and Save, and keeps the last index when the list has no
    ''' selection.
    ''' </summary>
    Private iTown As Integer
    Private Sub lvwTown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwTown.SelectedIndexChanged
        If lvwTown.SelectedIndices.Count > 0 Then
            iTown = lvwTown.SelectedIndices.Item(0)
            txtName.Text = aTownName(iTown)
            numMap.Value = aTownMap(iTown)
            numPrice.Value = aHorsePrice(iTown)
            numProduct.Value = (aHorseYield(iTown) * ProductScale)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        aTownMap(iTown) = numMap.Value
        aHorsePrice(iTown) = numPrice.Value
        ' Reverses the display scaling, so an entry of 150 stores 3.
        aHorseYield(iTown) = numProduct.Value / ProductScale

        ' Opens the existing file for writing in place without truncating it, and closing oWriter
        ' also closes this stream.
        Dim fStream As New FileStream(main_exe, FileMode.Open)
        Dim oWriter As New BinaryWriter(fStream)

        'Town Location
        fStream.Seek(fTownMap, SeekOrigin.Begin)
        Dim i As Integer
        ' Elements are written one after another from fTownMap, each at its own type's width.
        For i = 0 To aTownMap.Length - 1
            oWriter.Write(aTownMap(i))
        Next

        'Horse Yield
        fStream.Seek(fHorseYield, SeekOrigin.Begin)
        oWriter.Write(aHorseYield)

        'Horse Price
        fStream.Seek(fHorsePrice, SeekOrigin.Begin)
        oWriter.Write(aHorsePrice)

        oWriter.Close()

        ' Only the edited row is refreshed, and the yield column is recomputed from the stored
        ' value.
        lvwTown.Items(iTown).SubItems(1).Text = numMap.Value
        lvwTown.Items(iTown).SubItems(2).Text = numPrice.Value
        lvwTown.Items(iTown).SubItems(3).Text = aHorseYield(iTown) * ProductScale

    End Sub
End Class
