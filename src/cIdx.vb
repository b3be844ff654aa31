' Formats an index for display in three ways: decimal, hex and raw little-endian bytes. The widths
' are fixed once from the largest expected value. The constructor counts the bytes, decimal digits
' and hex digits that v_Max needs and builds zero-padded formats from them, so all indexes shown
' by one cIdx line up. For v_Max 300 that is 2 bytes, 3 decimal digits and 3 hex digits, and
' sIndex(5) gives "005 [05 00]".
Option Explicit On

Public Class cIdx
  Private DataLen As UInteger
  Private DecLen As UInteger
  Private DecFmt As String
  Private HexLen As UInteger
  Private HexFmt As String

  Public Sub New(ByVal v_Max As UInteger)
    Dim iMax As UInteger

    'คำนวณขนาดอักขระที่ใช้แสดงข้อมูล
    iMax = v_Max
    DataLen = 0
    While iMax > 0
      DataLen += 1
      iMax = iMax >> 8
    End While

    'คำนวณขนาดอักขระที่ใช้แสดงต่างๆ
    iMax = v_Max
    DecLen = 0
    While iMax > 0
      DecLen += 1
      iMax = CUInt(iMax \ 10)
    End While
    DecFmt = "{0:D" & DecLen & "}"

    iMax = v_Max
    HexLen = 0
    While iMax > 0
      HexLen += 1
      iMax = iMax >> 4
    End While
    HexFmt = "{0:X" & HexLen & "}"
  End Sub
  Public Function sDec(ByVal v_Index As UInteger) As String
    Return String.Format(DecFmt, v_Index)
  End Function
  Public Function sHex(ByVal v_Index As UInteger) As String
    Return String.Format(HexFmt, v_Index)
  End Function
  Public Function sData(ByVal v_Index As UInteger) As String
    ' The low byte comes first, and the loop adds one pair for each further byte. With DataLen 0
    ' or 1, only one byte is shown.
    sData = String.Format("{0:X2}", v_Index And CUInt(255))
    For iData As Long = 1 To CLng(DataLen) - 1
      v_Index = v_Index >> 8
      sData &= String.Format(" {0:X2}", v_Index And CUInt(255))
    Next iData
  End Function

  Public Function sIndex(ByVal v_Index As UInteger) As Object
    Return sDec(v_Index) & " [" & sData(v_Index) & "]"
  End Function
  Public Function sPrefix(ByVal v_Index As UInteger) As Object
    ' Same text as sIndex plus a trailing space, for putting in front of other text.
    Return sDec(v_Index) & " [" & sData(v_Index) & "] "
  End Function
End Class
