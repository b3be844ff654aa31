' Converts a menu block between bytes and strings. The block holds two header bytes, Column and
' Row, followed by zero-terminated encoded items.
Option Explicit On

Public Class cMenu
  Public Column, Row As Byte
  Public sItem() As String

  Public Sub New(ByVal v_Buffer() As Byte)
    Dim Start, Index As Integer
    Dim Count As Integer

    Column = v_Buffer(0)
    Row = v_Buffer(1)

    Count = 0
    Start = 2
    ' Each zero byte ends an item. Bytes after the last zero are dropped, and a buffer with no
    ' zero leaves sItem Nothing.
    For Index = 2 To v_Buffer.Length - 1
      If v_Buffer(Index) = 0 Then
        ReDim Preserve sItem(Count)
        sItem(Count) = Decode(v_Buffer, Start, Index)
        Count += 1
        Start = Index + 1
      End If
    Next Index
  End Sub

  ' Function to write data
  Public Function Write() As Byte()
    Dim Buffer() As Byte
    Dim bw As System.IO.BinaryWriter
    Dim BufferCol As Microsoft.VisualBasic.Collection
    Dim Index As Integer
    Dim ms As System.IO.MemoryStream
    Dim Size As Integer = 2
    Dim ItemLen As Integer

    BufferCol = New Microsoft.VisualBasic.Collection

    ' Convert data to array
    Row = CByte(sItem.Length)

    Column = 0
    For Index = 0 To sItem.Length - 1
      Buffer = Encode(sItem(Index))
      ' Get max length
      ItemLen = Buffer.Length

      If Column < ItemLen - 1 Then Column = CByte(ItemLen - 1)

      Size += ItemLen
      BufferCol.Add(Buffer)
    Next Index

    ' Get output stream
    ms = New System.IO.MemoryStream(Size)
    bw = New System.IO.BinaryWriter(ms)
    bw.Write(Column)
    bw.Write(Row)
    ' Write array to output stream
    For Index = 1 To BufferCol.Count
      bw.Write(BufferCol(Index))
    Next
    ' Size is the exact byte total, so the array GetBuffer returns holds only the written data.
    Write = ms.GetBuffer()
    bw.Close()
  End Function
End Class
