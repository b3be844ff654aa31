' Lets the user pick an entry of aSite, edit its map and X/Y position, and write the whole array
' back into main_exe. Selecting an entry fills the controls, any change refreshes the preview
' through LoadOthers, and Save copies the control values into the selected entry before rewriting
' the file.
Imports System.IO

Public Class frmSite

    Private iSite As Byte
    ''' <summary>
    ''' Cleared while the controls are filled from an entry, so the ValueChanged handlers skip
    ''' LoadOthers until all three values are set.
    ''' </summary>
    Private Token As Boolean

    Private Sub frmSite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初始化
        Dim i As Integer

        ' Limits the map to 0–65535 and X and Y to 0–255.
        numMap.Maximum = &HFFFF
        numX.Maximum = &HFF
        numY.Maximum = &HFF

        Dim idx As cIdx = New cIdx(aSite.Length - 1)

        lstSite.Items.Clear()
        For i = 0 To aSite.Length - 1
            lstSite.Items.Add(idx.sIndex(i))
        Next
        ' Setting the index raises SelectedIndexChanged, which fills the controls; iSite starts at
        ' 0, so the first entry is shown.
        lstSite.SelectedIndex = iSite
    End Sub

    Private Sub lstSite_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSite.SelectedIndexChanged

        iSite = lstSite.SelectedIndex

        With aSite(iSite)
            Token = False

            txtType.Text = aSiteOwner(.Type)
            numMap.Value = .Map
            numX.Value = .X
            numY.Value = .Y

            Token = True

            LoadOthers()

        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        '保存
        With aSite(iSite)
            .Map = numMap.Value
            .X = numX.Value
            .Y = numY.Value
        End With

        SaveFile()
    End Sub
    Private Sub SaveFile()
        '保存文件
        Dim fs As FileStream = New FileStream(main_exe, FileMode.Open)
        Dim bw As BinaryWriter = New BinaryWriter(fs)

        '指针定位
        fs.Seek(fSite, SeekOrigin.Begin)

        Dim pSite As cSite
        ' Every entry is rewritten in array order from fSite, not just the edited one.
        For Each pSite In aSite
            pSite.Write(bw)
        Next

        bw.Close()

    End Sub

    Private Sub txtType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtType.Click
        With aSite(iSite)
            mCombo.ShowCombo("店主", aSiteOwner, .Type, txtType.Text)
            LoadOthers()
        End With
    End Sub

    Private Sub numMap_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMap.ValueChanged
        LoadOthers()
    End Sub

    Private Sub numX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numX.ValueChanged
        LoadOthers()
    End Sub

    Private Sub numY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numY.ValueChanged
        LoadOthers()
    End Sub

    Private Sub LoadOthers()
        If Token = False Then Exit Sub

        picBg.Image = mGraph.GetSiteBg(aSite(iSite).Type)
        ' Reads the controls rather than the stored entry, so the text follows unsaved edits.
        txtLocate.Text = Locate(numMap.Value, numX.Value, numY.Value)

    End Sub
End Class
