Public Class frmItemDonate

    Private Sub frmItemDonate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Maximum is raised before Value is set, because a Value above the default maximum of 100
        ' throws; 65535 keeps Convert.ToUInt16 from overflowing.
        numType0.Maximum = CType(65535, Decimal)
        numType1.Maximum = CType(65535, Decimal)
        numType2.Maximum = CType(65535, Decimal)
        numType3.Maximum = CType(65535, Decimal)
        numType4.Maximum = CType(65535, Decimal)
        numType5.Maximum = CType(65535, Decimal)
        numType0.Value = CType(mTaiKou.aItemDonate(0), Decimal)
        numType1.Value = CType(mTaiKou.aItemDonate(1), Decimal)
        numType2.Value = CType(mTaiKou.aItemDonate(2), Decimal)
        numType3.Value = CType(mTaiKou.aItemDonate(3), Decimal)
        numType4.Value = CType(mTaiKou.aItemDonate(4), Decimal)
        numType5.Value = CType(mTaiKou.aItemDonate(5), Decimal)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        mTaiKou.aItemDonate(0) = Convert.ToUInt16(numType0.Value)
        mTaiKou.aItemDonate(1) = Convert.ToUInt16(numType1.Value)
        mTaiKou.aItemDonate(2) = Convert.ToUInt16(numType2.Value)
        mTaiKou.aItemDonate(3) = Convert.ToUInt16(numType3.Value)
        mTaiKou.aItemDonate(4) = Convert.ToUInt16(numType4.Value)
        mTaiKou.aItemDonate(5) = Convert.ToUInt16(numType5.Value)

        ' Patches the executable in place: Open throws if the file is missing and does not
        ' truncate it.
        Dim fs As New System.IO.FileStream(mTaiKou.main_exe, System.IO.FileMode.Open)
        Dim bw As New System.IO.BinaryWriter(fs)
        fs.Seek(mTaiKou.fItemDonate, System.IO.SeekOrigin.Begin)
        Dim i As Integer
        ' Values are written back to back from fItemDonate, index 0 first.
        For i = 0 To mTaiKou.aItemDonate.Length - 1
            bw.Write(mTaiKou.aItemDonate(i))
        Next
        bw.Close()

        Me.Close()
    End Sub
End Class
