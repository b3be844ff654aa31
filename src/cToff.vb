''' <summary>
''' Holds one 25-byte record: 7 and 9 name bytes, four single bytes, a UInt16 map number, then X, Y
''' and State, read by the constructor and written by Write in the same order. Names are decoded
''' into sFirst, sLast and sFull on read. Write passes sFirst and sLast to mText.Encode with the
''' name arrays before writing them.
''' </summary>
Public Class cToff
    Public bFirst(6) As Byte
    Public bLast(8) As Byte
    Public Pic As Byte
    Public Job As Byte
    Public Lv As Byte
    Public Amity As Byte
    Public Map As UInt16
    Public X As Byte
    Public Y As Byte
    Public State As Byte
    Public sFirst As String
    Public sLast As String
    Public sFull As String

    Public Sub New(ByVal v_br As IO.BinaryReader)
        bFirst = v_br.ReadBytes(bFirst.Length)
        bLast = v_br.ReadBytes(bLast.Length)
        Pic = v_br.ReadByte
        Job = v_br.ReadByte
        Lv = v_br.ReadByte
        Amity = v_br.ReadByte
        Map = v_br.ReadUInt16
        X = v_br.ReadByte
        Y = v_br.ReadByte
        State = v_br.ReadByte
        sFirst = mText.Decode(bFirst)
        sLast = mText.Decode(bLast)
        sFull = sFirst & sLast
    End Sub

    Public Sub Write(ByVal v_bw As IO.BinaryWriter)
        sFull = sFirst & sLast
        mText.Encode(sFirst, bFirst)
        mText.Encode(sLast, bLast)
        v_bw.Write(bFirst)
        v_bw.Write(bLast)
        v_bw.Write(Pic)
        v_bw.Write(Job)
        v_bw.Write(Lv)
        v_bw.Write(Amity)
        v_bw.Write(Map)
        v_bw.Write(X)
        v_bw.Write(Y)
        v_bw.Write(State)
    End Sub
End Class
