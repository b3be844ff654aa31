' Dialog that shows four castle defence levels from aCastleDef and, on save, writes all four back
' into the file at main_exe, starting at position fCastleDef.
Imports System.IO
Public Class frmCastleDef

    Private Sub frmCastleDef_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Maximum is raised before Value is set, since NumericUpDown rejects a Value above Maximum
        ' (default 100).
        numLv0.Maximum = 255
        numLv1.Maximum = 255
        numLv2.Maximum = 255
        numLv3.Maximum = 255
        numLv0.Value = aCastleDef(0)
        numLv1.Value = aCastleDef(1)
        numLv2.Value = aCastleDef(2)
        numLv3.Value = aCastleDef(3)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        aCastleDef(0) = numLv0.Value
        aCastleDef(1) = numLv1.Value
        aCastleDef(2) = numLv2.Value
        aCastleDef(3) = numLv3.Value

        ' FileMode.Open requires an existing file and overwrites bytes in place without
        ' truncating; closing the writer also closes fs.
        Dim fs As New FileStream(main_exe, FileMode.Open)
        Dim bw As New BinaryWriter(fs)
        fs.Seek(fCastleDef, SeekOrigin.Begin)
        bw.Write(aCastleDef)
        bw.Close()
        Me.Close()
    End Sub

End Class
