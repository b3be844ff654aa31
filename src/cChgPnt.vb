' Patches small values inside an existing binary file, where each cChgPnt guards one location with
' a four-byte signature. FileValid opens the file and calls Read on every point in turn. Read
' seeks to the point's offset, compares the four bytes there with the expected signature, and
' loads the value that follows. FileValid returns True only if every point matched. FileWrite then
' reopens the file and calls Write on each point, and Write writes back only the points Read
' marked valid. So FileValid must run before FileWrite on the same points for any change to reach
' the file.
Option Strict On
Option Explicit On

Public Class cChgPnt
  Private Offset As Long
  Private Verify(3) As Byte
  Private bValid As Boolean
  Private Len As Integer
  Public nByte As Byte
  Public nUShort As UShort

  Public Sub New(ByVal v_Offset As Long, ByVal v_Verify0 As Byte, ByVal v_Verify1 As Byte, ByVal v_Verify2 As Byte, ByVal v_Verify3 As Byte, ByVal v_Len As Integer)
    Offset = v_Offset
    Verify(0) = v_Verify0
    Verify(1) = v_Verify1
    Verify(2) = v_Verify2
    Verify(3) = v_Verify3
    Len = v_Len
  End Sub

  Public Sub Read(ByVal v_br As System.IO.BinaryReader)
    Dim aTemp() As Byte

    v_br.BaseStream.Seek(Offset, System.IO.SeekOrigin.Begin)
    ' A file too short to hold the signature and the value is not valid.
    If Offset + 4 + Len > v_br.BaseStream.Length Then
      bValid = False
      Return
    End If
    aTemp = v_br.ReadBytes(4)
    ' The value after the signature is read even when the signature does not match; Write later
    ' skips such a point.
    If aTemp(0) = Verify(0) And aTemp(1) = Verify(1) And aTemp(2) = Verify(2) And aTemp(3) = Verify(3) Then
      bValid = True
    Else
      bValid = False
    End If
    ' Len sets the value width: 1 fills nByte, 2 fills nUShort as a little-endian pair, and any
    ' other width reads nothing.
    Select Case Len
      Case 1
        nByte = v_br.ReadByte
      Case 2
        nUShort = v_br.ReadUInt16
    End Select
  End Sub
  Public Sub Write(ByVal v_bw As System.IO.BinaryWriter)
    If bValid Then
      ' The write lands just past the signature, so for Offset 100 the value goes to 104.
      v_bw.BaseStream.Seek(Offset + 4, System.IO.SeekOrigin.Begin)
      Select Case Len
        Case 1
          v_bw.Write(nByte)
        Case 2
          v_bw.Write(Me.nUShort)
      End Select
    End If
  End Sub

  Public ReadOnly Property Valid() As Boolean
    Get
      Valid = bValid
    End Get
  End Property

  Public Shared Function FileValid(ByVal v_File As String, ByVal v_ChgPnt() As cChgPnt) As Boolean
    Dim br As System.IO.BinaryReader
    Dim bValid As Boolean = True
    Dim fs As New System.IO.FileStream(v_File, IO.FileMode.Open)
    br = New System.IO.BinaryReader(fs)

    For i As Integer = 0 To v_ChgPnt.Length - 1
      v_ChgPnt(i).Read(br)
      If Not v_ChgPnt(i).Valid Then bValid = False
    Next i
    br.Close()
    Return bValid
  End Function
  Public Shared Sub FileWrite(ByVal v_File As String, ByVal v_ChgPnt() As cChgPnt)
    Dim bw As System.IO.BinaryWriter
    Dim fs As New System.IO.FileStream(v_File, IO.FileMode.Open)
    bw = New System.IO.BinaryWriter(fs)

    For i As Integer = 0 To v_ChgPnt.Length - 1
      v_ChgPnt(i).Write(bw)
    Next i
    bw.Close()
  End Sub
End Class
