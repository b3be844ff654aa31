' Holds one eight-byte record that pairs a position on one map with a position on another. It is
' read and written field by field in the same order, so an untouched record round-trips unchanged.
Option Strict On
Option Explicit On

Public Class cGate
  Public WideMap As UShort 'ชื่อแผนที่ท้องทะเล
  Public WideX, WideY As Byte 'ตำแหน่งบนท้องทะเล
  Public TownMap As UShort 'ชื่อแผนที่ในเมือง
  Public TownX, TownY As Byte 'ตำแหน่งในเมือง

  Public Sub New(ByVal v_br As System.IO.BinaryReader)
    WideMap = v_br.ReadUInt16
    WideX = v_br.ReadByte
    WideY = v_br.ReadByte
    TownMap = v_br.ReadUInt16
    TownX = v_br.ReadByte
    TownY = v_br.ReadByte
  End Sub
  Public Sub Write(ByVal v_bw As System.IO.BinaryWriter)
    v_bw.Write(WideMap)
    v_bw.Write(WideX)
    v_bw.Write(WideY)
    v_bw.Write(TownMap)
    v_bw.Write(TownX)
    v_bw.Write(TownY)
  End Sub
End Class
