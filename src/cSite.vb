''' <summary>
''' Holds one 5-byte entry: a type byte, a little-endian UInt16 map number, X and Y, read and
''' written in that order.
''' </summary>
Public Class cSite
    Public Type As Byte
    Public Map As UInt16
    Public X As Byte
    Public Y As Byte

    Public Sub New(ByVal v_br As IO.BinaryReader)
        Type = v_br.ReadByte
        Map = v_br.ReadUInt16
        X = v_br.ReadByte
        Y = v_br.ReadByte
    End Sub

    Public Sub Write(ByVal v_bw As IO.BinaryWriter)
        v_bw.Write(Type)
        v_bw.Write(Map)
        v_bw.Write(X)
        v_bw.Write(Y)
    End Sub
End Class
