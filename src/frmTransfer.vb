''' <summary>
''' Converts between text and spaced hex bytes through mText.Encode and mText.Decode, and shows the
''' image mGraph.GetChar returns for the code chosen in numChar.
''' </summary>
Public Class frmTransfer
    Private Sub btnEncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncode.Click
        txtCode.Text = Byte2Hex(mText.Encode(txtText.Text))
    End Sub

    Private Sub btnDecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecode.Click
        txtText.Text = mText.Decode(Hex2Byte(txtCode.Text), 0, 0)
    End Sub

    Private Sub numChar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numChar.ValueChanged
        picChar.Image = mGraph.GetChar(CUShort(numChar.Value))
    End Sub

    Private Sub frmTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raises the spinner limit to 65535, the top of the UShort range that CUShort accepts in
        ' numChar_ValueChanged.
        numChar.Maximum = 65535
    End Sub

End Class
