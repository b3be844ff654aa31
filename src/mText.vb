''' <summary>
''' The game's own text code. A byte below &amp;H80 is that ASCII character; a byte from &amp;H80 up
''' is the lead byte of a two-byte code looked up in the code table (koeicht.txt).
''' </summary>
Module mText
    Private aCode As New Dictionary(Of Integer, Char)
    Private aChar As New Dictionary(Of Char, Integer)

    ''' <summary>
    ''' One entry a line: the two-byte code in four hex digits, a space and the character.
    ''' </summary>
    Public Sub LoadCodePage(ByVal v_File As String, ByVal v_CodePage As Integer)
        Dim sLine As String
        Dim nCode As Integer
        aCode.Clear()
        aChar.Clear()
        For Each sLine In System.IO.File.ReadAllLines(v_File, System.Text.Encoding.GetEncoding(v_CodePage))
            If sLine.Length >= 6 Then
                nCode = Convert.ToInt32(sLine.Substring(0, 4), 16)
                aCode(nCode) = sLine(5)
                aChar(sLine(5)) = nCode
            End If
        Next
    End Sub

    Public Function Decode(ByVal v_Bytes() As Byte) As String
        Return Decode(v_Bytes, 0, 0)
    End Function

    ''' <summary>
    ''' Decodes v_From to v_To inclusive, a v_To of 0 meaning the end of the array, and stops at the
    ''' first zero byte. A code missing from the table decodes as "?".
    ''' </summary>
    Public Function Decode(ByVal v_Bytes() As Byte, ByVal v_From As Integer, ByVal v_To As Integer) As String
        Dim sb As New System.Text.StringBuilder
        Dim i As Integer = v_From
        Dim nCode As Integer
        If v_To = 0 Then v_To = v_Bytes.Length - 1
        Do While i <= v_To AndAlso v_Bytes(i) <> 0
            If v_Bytes(i) < &H80 Then
                sb.Append(ChrW(v_Bytes(i)))
            ElseIf i < v_To Then
                nCode = CInt(v_Bytes(i)) << 8 Or v_Bytes(i + 1)
                If aCode.ContainsKey(nCode) Then sb.Append(aCode(nCode)) Else sb.Append("?"c)
                i += 1
            End If
            i += 1
        Loop
        Return sb.ToString
    End Function

    ''' <summary>
    ''' The game bytes of v_Text followed by one zero byte. Nothing encodes as empty.
    ''' </summary>
    Public Function Encode(ByVal v_Text As String) As Byte()
        Dim aBuf As New List(Of Byte)
        Dim nCode As Integer
        For Each c As Char In If(v_Text, "")
            If AscW(c) < &H80 Then
                aBuf.Add(CByte(AscW(c)))
            ElseIf aChar.TryGetValue(c, nCode) Then
                aBuf.Add(CByte(nCode >> 8))
                aBuf.Add(CByte(nCode And &HFF))
            Else
                aBuf.Add(AscW("?"c))
            End If
        Next
        aBuf.Add(0)
        Return aBuf.ToArray
    End Function

    Public Sub Encode(ByVal v_Text As String, ByVal v_Buffer() As Byte)
        Encode(v_Text, v_Buffer, 0, 0)
    End Sub

    ''' <summary>
    ''' Writes into v_From to v_To inclusive (the whole buffer when v_To is 0). The text is cut at a
    ''' whole character so at least one zero byte follows it, and the rest is zero-filled.
    ''' </summary>
    Public Sub Encode(ByVal v_Text As String, ByVal v_Buffer() As Byte, ByVal v_From As Integer, ByVal v_To As Integer)
        Dim aSour() As Byte = Encode(v_Text)
        Dim nLen As Integer = 0
        Dim i As Integer
        If v_To = 0 Then v_To = v_Buffer.Length - 1
        ' nLen only stops on a character boundary: a lead byte takes its trail byte with it.
        Do While nLen < aSour.Length - 1
            i = If(aSour(nLen) >= &H80, 2, 1)
            If nLen + i > v_To - v_From Then Exit Do
            nLen += i
        Loop
        For i = v_From To v_To
            If i - v_From < nLen Then v_Buffer(i) = aSour(i - v_From) Else v_Buffer(i) = 0
        Next
    End Sub
End Module
