''' <summary>
''' Bit-field helpers that count from the least significant bit: the UInt64 overloads read or write
''' v_Length bits starting at v_Start, and the byte-array overloads address single bits, bit n being
''' bit n And 7 of byte n &gt;&gt; 3.
''' </summary>
Module mBit
    Public Function GetBit(ByVal v_data As UInt64, ByVal v_Start As Integer, ByVal v_Length As Integer) As UInt64
        Dim i As Integer
        Dim mask As ULong = &H0UL
        For i = 0 To v_Length - 1
            mask = (mask << 1) Or &H1UL
        Next
        Return (v_data >> v_Start) And mask
    End Function
    Public Sub SetBit(ByRef v_data As UInt64, ByVal v_Start As Integer, ByVal v_Length As Integer, ByVal v_Value As UInt64)
        Dim i As Integer
        Dim mask As UInt64 = &H0UL
        For i = 0 To v_Length - 1
            mask = (mask << 1) Or &H1
        Next
        ' Clears the field, then ORs in the value cut to the mask; start 4, length 4, value &H1F
        ' writes &HF into bits 4 to 7.
        v_data = (v_data And Not (mask << v_Start)) Or ((v_Value And mask) << v_Start)
    End Sub
    Public Function GetBit(ByVal v_data() As Byte, ByVal v_Start As Integer) As Byte
        Return v_data(v_Start >> 3) >> (v_Start And 7) And 1
    End Function
    Public Sub SetBit(ByVal v_data() As Byte, ByVal v_Start As Integer, ByVal v_Value As Byte)
        Dim i As Integer
        Dim mask As Byte = 1 << (v_Start And 7)
        i = v_Start >> 3

        ' Only the low bit of v_Value counts.
        If (v_Value And 1) <> 0 Then
            v_data(i) = v_data(i) Or mask
        Else
            v_data(i) = v_data(i) And Not mask
        End If
    End Sub
End Module
