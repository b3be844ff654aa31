' Lets the user pick one gate entry from mTaiKou.aGate, edit its wide-map and town coordinates,
' and write the whole gate table back into the file mTaiKou.main_exe. Selecting a list item copies
' that entry into the spinners, and Save copies them back and rewrites every entry from offset
' fGate. The Token flag stops the town lookup while the spinners are filled in code, so it runs
' once, with all three values set.
Option Strict On
Option Explicit On

Imports System.IO

Public Class frmGate
    ''' <summary>
    ''' Index of the entry being edited, shared by the load, selection and save handlers.
    ''' </summary>
    Dim iPortal As Byte
    Dim Token As Boolean

    Private Sub frmGate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These maxima match the UInt16 and Byte fields the values are saved into, so the
        ' conversions in btnSave_Click cannot overflow.
        numWideMap.Maximum = 65535
        numWideX.Maximum = 255
        numWideY.Maximum = 255

        numTownMap.Maximum = 65535
        numTownX.Maximum = 255
        numTownY.Maximum = 255

        Dim i As Integer
        Dim idx As New cIdx(CUInt(UBound(mTaiKou.aGate)))

        Me.lstTown.Items.Clear()
        For i = 0 To UBound(mTaiKou.aGate)
            Me.lstTown.Items.Add(idx.sIndex(CUInt(i)))
        Next

        ' Setting SelectedIndex raises SelectedIndexChanged, which fills the spinners for entry
        ' iPortal.
        lstTown.SelectedIndex = iPortal
    End Sub

    Private Sub lstTown_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTown.SelectedIndexChanged
        iPortal = CByte(lstTown.SelectedIndex)

        With mTaiKou.aGate(iPortal)
            ' Without this, each of the three town assignments would trigger a lookup with a mix
            ' of old and new coordinates.
            Token = False
            numWideMap.Value = .WideMap
            numWideX.Value = .WideX
            numWideY.Value = .WideY

            numTownMap.Value = .TownMap
            numTownX.Value = .TownX
            numTownY.Value = .TownY
            Token = True

            Call LoadOthers()
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        With mTaiKou.aGate(iPortal)
            .WideMap = Convert.ToUInt16(numWideMap.Value)
            .WideX = Convert.ToByte(numWideX.Value)
            .WideY = Convert.ToByte(numWideY.Value)

            .TownMap = Convert.ToUInt16(numTownMap.Value)
            .TownX = Convert.ToByte(numTownX.Value)
            .TownY = Convert.ToByte(numTownY.Value)
        End With

        Call SaveFile()
    End Sub

    Private Sub SaveFile()
        ' FileMode.Open requires an existing file and overwrites bytes in place instead of
        ' truncating it.
        Dim FS As New FileStream(mTaiKou.main_exe, FileMode.Open)
        Dim BW As New BinaryWriter(FS)

        FS.Seek(mTaiKou.fGate, SeekOrigin.Begin)

        ' Every entry is rewritten in array order, not only the edited one.
        For Each T As cGate In mTaiKou.aGate
            T.Write(BW)
        Next T

        ' Closing the writer also closes the FileStream under it.
        BW.Close()
    End Sub

    Private Sub LoadOthers()
        If Token = False Then Exit Sub

        txtTown.Text = mTaiKou.Locate(Convert.ToInt32(numTownMap.Value), Convert.ToInt32(numTownX.Value), Convert.ToInt32(numTownY.Value))
    End Sub

    Private Sub numTownMap_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTownMap.ValueChanged
        LoadOthers()
    End Sub

    Private Sub numTownX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTownX.ValueChanged
        LoadOthers()
    End Sub

    Private Sub numTownY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTownY.ValueChanged
        LoadOthers()
    End Sub

End Class
