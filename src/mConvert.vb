''' <summary>
''' Converts among bytes, hex text, code-page strings, segment:offset pointers and binary text. Hex
''' text is two uppercase digits per byte separated by single spaces, the form Byte2Hex writes and
''' Hex2Byte splits on.
''' </summary>
Module mConvert
    Public Function Byte2Hex(ByVal v_nByte As Byte) As String
        Return String.Format("{0:X2}", v_nByte)
    End Function
    Public Function Byte2Hex(ByVal v_nBytes() As Byte) As String
        Dim nIdx As Integer

        If v_nBytes.Length > 0 Then
            Byte2Hex = String.Format("{0:X2}", v_nBytes(0))
            For nIdx = 1 To v_nBytes.Length - 1
                Byte2Hex += String.Format(" {0:X2}", v_nBytes(nIdx))
            Next
        Else
            ' An empty array yields Nothing, not an empty string.
            Byte2Hex = Nothing
        End If
    End Function
    Public Function Byte2Hex(ByVal v_nBytes() As Byte, ByVal v_nStart As Integer, ByVal v_nLen As Integer) As String
        Dim nIdx As Integer

        ' The first byte is always emitted, so v_nLen 0 still gives one pair; start 2, length 3
        ' gives bytes 2, 3 and 4.
        Byte2Hex = String.Format("{0:X2}", v_nBytes(v_nStart))
        For nIdx = v_nStart + 1 To v_nStart + v_nLen - 1
            Byte2Hex += String.Format(" {0:X2}", v_nBytes(nIdx))
        Next
    End Function
    Public Function Str2Byte(ByVal v_sText As String, _
                             ByVal v_nCodePage As Int32, _
                             ByVal v_nBufLen As Integer) _
                      As Byte()
        Dim nBufByte() As Byte, nIdx As Integer, nLen As Integer

        ReDim nBufByte(v_nBufLen - 1)

        ' Drops one trailing character at a time until the encoded size is strictly below
        ' v_nBufLen, leaving at least one zero byte; with buffer 4 and "ABCD" in a single-byte
        ' code page, 4 is not below 4, so "ABC" is stored followed by 0.
        Do
            nLen = System.Text.Encoding.GetEncoding(v_nCodePage).GetByteCount(v_sText)
            If nLen < v_nBufLen Then
                nLen = System.Text.Encoding.GetEncoding(v_nCodePage).GetBytes(v_sText, 0, v_sText.Length, nBufByte, 0)
                Exit Do
            End If
            v_sText = Left(v_sText, v_sText.Length - 1)
        Loop

        For nIdx = nLen To nBufByte.Length - 1
            nBufByte(nIdx) = 0
        Next

        Return nBufByte
    End Function
    Public Function Hex2Byte(ByVal v_Str As String) As Byte()
        Dim sText() As String, nBuf() As Byte, nIdx As Integer

        sText = Split(v_Str, " ")
        ReDim nBuf(sText.Length - 1)

        For nIdx = 0 To sText.Length - 1
            nBuf(nIdx) = Convert.ToByte(sText(nIdx), 16)
        Next

        Return nBuf
    End Function
    Public Sub Hex2Byte(ByVal v_Str As String, ByVal v_Buf() As Byte)
        Dim sText() As String, nIdx As Integer, nLen As Integer

        sText = Split(v_Str, " ")

        ' Fills only as many bytes as both the tokens and the buffer allow; later buffer bytes
        ' keep their values.
        If sText.Length < v_Buf.Length Then
            nLen = sText.Length
        Else
            nLen = v_Buf.Length
        End If

        For nIdx = 0 To nLen - 1
            v_Buf(nIdx) = Convert.ToByte(sText(nIdx), 16)
        Next
    End Sub
    Public Sub Hex2Byte(ByVal v_Str As String, ByRef v_Buf As Byte)
        Dim sText() As String

        sText = Split(v_Str, " ")

        ' Only the first token is parsed.
        v_Buf = Convert.ToByte(sText(0), 16)
    End Sub
    Public Function Ptr2Str(ByVal v_nPtr As UInt32) As String
        Dim nOff As Integer, nSeg As Integer

        ' &H12345678 formats as "1234:5678", with the high word as segment.
        nOff = v_nPtr And &HFFFFUI
        nSeg = v_nPtr >> 16

        Return String.Format("{0:X4}:{1:X4}", nSeg, nOff)
    End Function
    Public Function ULng2Bin(ByVal v_Value As UInt64, ByVal v_Length As Integer) As String
        Dim nIdx As Integer
        ' Digits are prepended, so the "B" marker stays last: 5 becomes "101B".
        ULng2Bin = "B"
        Do While v_Value > 0
            If v_Value And &H1 Then
                ULng2Bin = "1" & ULng2Bin
            Else
                ULng2Bin = "0" & ULng2Bin
            End If
            v_Value >>= 1
        Loop
        ' Pads until there are v_Length digits plus the marker: "101B" with v_Length 8 gets five
        ' zeros, giving "00000101B"; longer results are left as they are.
        For nIdx = ULng2Bin.Length To v_Length
            ULng2Bin = "0" & ULng2Bin
        Next
    End Function
    Public Function Bin2Ulng(ByVal v_Bin As String) As UInt64
        ' Strips the marker before parsing base 2.
        v_Bin = Replace(v_Bin, "B", "")
        Return Convert.ToUInt64(v_Bin, 2)
    End Function
End Module
