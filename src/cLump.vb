' Splits a file into lumps using an offset table at its start, and writes such a file back. The
' table holds one four-byte offset per lump, so the first offset also gives the table size and the
' lump count. Each lump runs from its offset to the next lump's offset, and the last runs to the
' end of the file. Write recomputes every offset from the buffer lengths, then writes the table
' followed by the buffers.
Option Strict On
Option Explicit On

Public Class cLump
  Public Offset As UInteger
  Public Buffer() As Byte

  Public Shared Function Read(ByVal v_File As String) As cLump()
    Dim Lump(0) As cLump
    Dim br As System.IO.BinaryReader
    Dim fs As New System.IO.FileStream(v_File, System.IO.FileMode.Open, System.IO.FileAccess.Read)
    br = New System.IO.BinaryReader(fs)

    Lump(0) = New cLump
    Lump(0).Offset = br.ReadUInt32
    ' A first offset of 40 means a 40-byte table and therefore 10 lumps.
    ReDim Preserve Lump(CInt(Lump(0).Offset \ 4) - 1)
    For i As Integer = 1 To Lump.Length - 1
      Lump(i) = New cLump
      Lump(i).Offset = br.ReadUInt32
    Next i
    For i As Integer = 0 To Lump.Length - 1
      fs.Seek(Lump(i).Offset, IO.SeekOrigin.Begin)
      If i = Lump.Length - 1 Then
        Lump(i).Buffer = br.ReadBytes(CInt(fs.Length - Lump(i).Offset))
      Else
        Lump(i).Buffer = br.ReadBytes(CInt(Lump(i + 1).Offset - Lump(i).Offset))
      End If
    Next i
    br.Close()

    Return Lump
  End Function
  Public Shared Sub Write(ByVal v_File As String, ByVal v_Lump() As cLump)
    Dim bw As System.IO.BinaryWriter
    Dim fs As System.IO.FileStream

    'Calculate offset
    v_Lump(0).Offset = CUInt(v_Lump.Length * 4)
    For i As Integer = 1 To v_Lump.Length - 1
      ' Lumps are packed back to back after the table. A 40-byte table and a 100-byte first buffer
      ' put lump 1 at 140. Old Offset values are overwritten, so only buffer contents and order
      ' matter.
      v_Lump(i).Offset = CUInt(v_Lump(i - 1).Offset + v_Lump(i - 1).Buffer.Length)
    Next i

    fs = New System.IO.FileStream(v_File, IO.FileMode.Create)
    bw = New System.IO.BinaryWriter(fs)

    'Write lump(s)
    For i As Integer = 0 To v_Lump.Length - 1
      bw.Write(v_Lump(i).Offset)
    Next i
    For i As Integer = 0 To v_Lump.Length - 1
      bw.Write(v_Lump(i).Buffer)
    Next i

    bw.Close()
  End Sub
End Class
