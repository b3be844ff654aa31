''' <summary>
''' Shows six 16-bit values from mTaiKou.aItemDonate for editing. On save it copies them back into
''' the array and then writes the array into mTaiKou.main_exe, starting at offset
''' mTaiKou.fItemDonate.
''' </summary>
Public Class frmItemDonate

    Private Sub frmItemDonate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Maximum must be raised before Value is set, because assigning a value above the default
        ' maximum of 100 throws.
        numType0.Maximum = 65535
        numType1.Maximum = 65535
        numType2.Maximum = 65535
        numType3.Maximum = 65535
        numType4.Maximum = 65535
        numType5.Maximum = 65535
        numType0.Value = mTaiKou.aItemDonate(0)
        numType1.Value = mTaiKou.aItemDonate(1)
        numType2.Value = mTaiKou.aItemDonate(2)
        numType3.Value = mTaiKou.aItemDonate(3)
        numType4.Value = mTaiKou.aItemDonate(4)
        numType5.Value = mTaiKou.aItemDonate(5)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        mTaiKou.aItemDonate(0) = Convert.ToUInt16(numType0.Value)
        mTaiKou.aItemDonate(1) = Convert.ToUInt16(numType1.Value)
        mTaiKou.aItemDonate(2) = Convert.ToUInt16(numType2.Value)
        mTaiKou.aItemDonate(3) = Convert.ToUInt16(numType3.Value)
        mTaiKou.aItemDonate(4) = Convert.ToUInt16(numType4.Value)
        mTaiKou.aItemDonate(5) = Convert.ToUInt16(numType5.Value)

        ' FileMode.Open requires the file to exist and does not truncate it, so only the bytes at
        ' the offset are overwritten.
        Dim fs As New System.IO.FileStream(mTaiKou.main_exe, System.IO.FileMode.Open)
        Dim bw As New System.IO.BinaryWriter(fs)
        fs.Seek(mTaiKou.fItemDonate, System.IO.SeekOrigin.Begin)
        Dim i As Integer
        For i = 0 To mTaiKou.aItemDonate.Length - 1
            ' Each UInt16 is written as two little-endian bytes, so 300 becomes 2C 01.
            bw.Write(mTaiKou.aItemDonate(i))
        Next
        ' Closing the writer also flushes and closes the underlying FileStream.
        bw.Close()

        Me.Close()
    End Sub
End Class
