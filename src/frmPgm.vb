' Loads a form whose controls edit nine patch points in main_exe and record counts in two data
' files, then writes changes back on save. On load, the patch-point table is built, and the save
' button is shown only if cChgPnt.FileValid accepts the file. The controls are seeded from the
' table's values. On save, tbs_dat and titem_dat are rewritten only when their counts changed, and
' then the table is updated and written to main_exe.
Imports System.IO
Public Class frmPgm

    ''' <summary>
    ''' Nine entries, indices 0 to 8, filled in on load and reused on save so FileWrite gets the
    ''' same entries.
    ''' </summary>
    Dim aChgPnt(8) As cChgPnt

    Private Sub frmPgm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numItemMul.Maximum = 255
        numArmsDiv.Maximum = 255
        numArmsDiv.Minimum = 1
        numSamurai.Maximum = 65535
        numItem.Maximum = 255
        numYear.Maximum = 255

        aChgPnt(0) = New cChgPnt(&H42DEB, &HE, &H24, &HF, &HB1, 1)
        aChgPnt(1) = New cChgPnt(&H42E4E, &H8A, &H46, &HFC, &HB1, 1)

        ' Entries 2 and 3 take 2 as their last argument and are used through nUShort, while the
        ' rest are used through nByte.
        aChgPnt(2) = New cChgPnt(&H15106, &H81, &H3E, &H66, &H0, 2)
        aChgPnt(3) = New cChgPnt(&H15168, &H81, &H3E, &H66, &H0, 2)
        aChgPnt(4) = New cChgPnt(&H151A7, &H80, &H3E, &H68, &H0, 1)
        aChgPnt(5) = New cChgPnt(&H151CC, &H80, &H3E, &H68, &H0, 1)

        aChgPnt(6) = New cChgPnt(&H452CD, &H66, &H0, &H0, &H5B, 1)
        aChgPnt(7) = New cChgPnt(&H2CFB0, &H47, &H35, &H2A, &HE4, 1)
        aChgPnt(8) = New cChgPnt(&H11989, &H80, &H3E, &H96, &H62, 1)

        If cChgPnt.FileValid(main_exe, aChgPnt) Then
            lblWarn.Hide()
            btnSave.Show()
        Else
            lblWarn.Show()
            btnSave.Hide()
        End If

        numItemMul.Value = aChgPnt(0).nByte
        numArmsDiv.Value = aChgPnt(1).nByte

        numSamurai.Value = aChgPnt(2).nUShort

        numItem.Value = aChgPnt(4).nByte

        ' Only &H40 shows as checked, so any other byte is rewritten as &H90 on save.
        chkBribe.Checked = (aChgPnt(6).nByte = &H40)
        chkRifle.Checked = (aChgPnt(7).nByte = &H40)

        numYear.Value = aChgPnt(8).nByte
    End Sub

    ''' <summary>
    ''' 保存修改
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim 候补武将 As New Collection
        Dim 候补物品 As New Collection

        Dim br As BinaryReader
        Dim bw As BinaryWriter

        Dim fs As FileStream

        If numSamurai.Value <> aChgPnt(2).nUShort Then
            fs = New FileStream(tbs_dat, FileMode.Open)
            br = New BinaryReader(fs)
            ' Reads records until the end of the stream, and Collection indexes them from 1.
            Do While fs.Position < fs.Length
                候补武将.Add(New cSamurai(br))
            Loop

            br.Close()

            ' Pads from Count up to the new value, so 300 records with a value of 320 adds 21 and
            ' writes the first 320, while a smaller value drops the trailing records.
            For i As Integer = 候补武将.Count To numSamurai.Value
                候补武将.Add(New cSamurai)
            Next

            fs = New FileStream(tbs_dat, FileMode.Create)
            bw = New BinaryWriter(fs)
            Dim smr As cSamurai
            For i As Integer = 1 To numSamurai.Value
                smr = 候补武将.Item(i)
                smr.Write(bw)
            Next

            bw.Close()
        End If

        If numItem.Value <> aChgPnt(4).nByte Then
            fs = New FileStream(titem_dat, FileMode.Open)
            br = New BinaryReader(fs)
            Do While fs.Position < fs.Length
                候补物品.Add(New cItem(br))
            Loop
            br.Close()

            For i As Integer = 候补物品.Count To numItem.Value
                候补物品.Add(New cItem)
            Next

            fs = New FileStream(titem_dat, FileMode.Create)
            bw = New BinaryWriter(fs)
            Dim itm As cItem
            For i As Integer = 1 To numItem.Value
                itm = 候补物品.Item(i)
                itm.Write(bw)
            Next
            bw.Close()
        End If

        aChgPnt(0).nByte = numItemMul.Value
        aChgPnt(1).nByte = numArmsDiv.Value

        ' The paired entries 2/3 and 4/5 always receive the same value.
        aChgPnt(2).nUShort = numSamurai.Value
        aChgPnt(3).nUShort = numSamurai.Value
        aChgPnt(4).nByte = numItem.Value
        aChgPnt(5).nByte = numItem.Value

        If chkBribe.Checked Then
            aChgPnt(6).nByte = &H40
        Else
            aChgPnt(6).nByte = &H90
        End If

        If chkRifle.Checked Then
            aChgPnt(7).nByte = &H40
        Else
            aChgPnt(7).nByte = &H90
        End If

        aChgPnt(8).nByte = numYear.Value

        cChgPnt.FileWrite(main_exe, aChgPnt)

        Me.Close()
    End Sub
End Class
