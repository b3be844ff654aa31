' Lets the user edit a one-byte state per town and writes the whole state array back into File at
' Offset. The caller must set File, Offset and aTownState before the form loads. In the list, the
' horse count and gun period columns are both derived from that same state byte. Save writes the
' full array, not just the edited entry.
Imports System.IO

Public Class frmTownVar

    ''' <summary>
    ''' Horse count is shown as state times this factor, so a state of 4 shows 200.
    ''' </summary>
    Private Const HorseScale As Integer = 50

    Public File As String
    Public Offset As Long

    ''' <summary>
    ''' One byte per town, indexed the same way as aTownName.
    ''' </summary>
    Public aTownState() As Byte

    Private Sub frmTownVar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numState.Maximum = Byte.MaxValue

        lvwMarket.Columns.Clear()
        lvwMarket.Columns.Add("城镇", 122)
        lvwMarket.Columns.Add("状态", 82)
        lvwMarket.Columns.Add("军马价格", 82)
        lvwMarket.Columns.Add("军马数量", 82)
        lvwMarket.Columns.Add("枪支工期", 82)

        Dim oIdx As New cIdx(aTownName.Count - 1)
        Dim i As Integer
        Dim oItem As ListViewItem
        For i = 0 To aTownName.Count - 1
            oItem = New ListViewItem
            oItem.Text = oIdx.sPrefix(i) & aTownName(i)
            oItem.SubItems.Add(aTownState(i))
            oItem.SubItems.Add(aHorsePrice(i))
            ' For example, a state of 6 shows 300 horses.
            oItem.SubItems.Add(HorseScale * CInt(aTownState(i)))
            oItem.SubItems.Add(aTownState(i))
            lvwMarket.Items.Add(oItem)
        Next
        lvwMarket.Items(iMarket).Selected = True
    End Sub

    Private iMarket As Integer
    Private Sub lvwMarket_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwMarket.SelectedIndexChanged
        If lvwMarket.SelectedIndices.Count > 0 Then
            iMarket = lvwMarket.SelectedIndices.Item(0)
            txtName.Text = aTownName(iMarket)
            numState.Value = aTownState(iMarket)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' numState is capped at 255 on load, so the value always fits this byte.
        aTownState(iMarket) = numState.Value

        Dim fStream As New FileStream(File, FileMode.Open)
        Dim oWriter As New BinaryWriter(fStream)

        fStream.Seek(Offset, SeekOrigin.Begin)
        ' Writes the raw bytes consecutively, one per town, starting at Offset.
        oWriter.Write(aTownState)

        oWriter.Close()

        lvwMarket.Items(iMarket).SubItems(1).Text = numState.Value
        ' The price column is left alone because it does not depend on the state.
        lvwMarket.Items(iMarket).SubItems(3).Text = HorseScale * numState.Value
        lvwMarket.Items(iMarket).SubItems(4).Text = numState.Value
    End Sub
End Class
