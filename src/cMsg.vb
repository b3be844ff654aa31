' Parses and rebuilds a message table kept in a byte buffer. The buffer starts with a header of
' two-byte offsets, one per message, followed by the message bytes. Read takes the count from the
' first offset and slices each message from its offset to the next one, the last to the end of the
' buffer. It then decodes each slice into text. Setting Text re-encodes Buffer, and Write
' recomputes every offset from buffer lengths, so a message may change length.
Option Strict On
Option Explicit On

Public Class cMsg
  Private Offset As UInt16
  Private Buffer() As Byte
  Private Data As String

  Public Shared Function Read(ByVal v_Buffer() As Byte) As cMsg()
    Dim Diag(0) As cMsg
    Dim br As System.IO.BinaryReader
    Dim ms As New System.IO.MemoryStream(v_Buffer)
    br = New System.IO.BinaryReader(ms)
    Dim Index, Count As Integer

    ' Read message Header
    ' Get ending
    Diag(0) = New cMsg
    Diag(0).Offset = br.ReadUInt16()
    ' A first offset of 20 means a 20-byte header and therefore 10 messages.
    Count = Diag(0).Offset \ 2 ' because each address has 1 offset with length = InfoInt16

    ' Add ending to array
    ReDim Preserve Diag(Count - 1)
    For Index = 1 To Diag.Length - 1
      Diag(Index) = New cMsg
      Diag(Index).Offset = br.ReadUInt16()
    Next Index

    ' Read each diag to array
    For Index = 0 To Diag.Length - 1
      ' Get each diag
      ms.Seek(Diag(Index).Offset, IO.SeekOrigin.Begin)

      If Index = Diag.Length - 1 Then
        Diag(Index).Buffer = br.ReadBytes(CInt(ms.Length - Diag(Index).Offset))
      Else
        Diag(Index).Buffer = br.ReadBytes(CInt(Diag(Index + 1).Offset - Diag(Index).Offset))
      End If

      ' Decode
      Diag(Index).Data = mText.Decode(Diag(Index).Buffer)
    Next

    br.Close()

    Return Diag
  End Function
  Public Shared Function Write(ByVal v_Msg() As cMsg) As Byte()
    ' Calculate offset
    v_Msg(0).Offset = CType(v_Msg.Length * 2, UInt16)
    For Index As Integer = 1 To v_Msg.Length - 1
      ' Each message starts where the previous one ends. If the running offset passes 65535,
      ' CUShort raises an overflow.
      v_Msg(Index).Offset = CUShort(v_Msg(Index - 1).Offset + v_Msg(Index - 1).Buffer.Length)
    Next

    ' Get output stream
    Dim ms As New System.IO.MemoryStream( _
                CInt(v_Msg(v_Msg.Length - 1).Offset + v_Msg(v_Msg.Length - 1).Buffer.Length))
    Dim bw As New System.IO.BinaryWriter(ms)
    ' Write array to output stream
    For Index As Integer = 0 To v_Msg.Length - 1
      bw.Write(v_Msg(Index).Offset)
    Next
    For Index As Integer = 0 To v_Msg.Length - 1
      bw.Write(v_Msg(Index).Buffer)
    Next

    Write = ms.GetBuffer()

    bw.Close()
  End Function

  Public Property Text() As String
    Get
      Text = Data
    End Get
    Set(ByVal Value As String)
      Data = Value
      ' Buffer is kept in step with Data here, and Write uses Buffer rather than the text.
      Buffer = Encode(Value)
    End Set
  End Property
End Class
