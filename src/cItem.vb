' Holds one 16-byte item record, matching Size: an 11-byte encoded name, a price, a two-byte
' owner, a packed attribute byte and a picture number. The name is decoded on read and re-encoded
' from sName on write. vAttrib splits the attribute byte into a 4-bit value from bit 0, a one-bit
' flag at bit 4 and a 3-bit type from bit 5.
Option Explicit On

Public Class cItem
  Public Const Size As Integer = 16
  Public Const ToffBase As UShort = 300

  Public bName(10) As Byte
  Public Price As Byte
  Public Owner As UShort
  Private bAttrib As Byte
  Public Pic As Byte
  Public sName As String

  Public Sub New()
  End Sub
  Public Sub New(ByVal v_br As System.IO.BinaryReader)
    bName = v_br.ReadBytes(bName.Length)
    Price = v_br.ReadByte
    Owner = v_br.ReadUInt16
    bAttrib = v_br.ReadByte
    Pic = v_br.ReadByte
    sName = Decode(bName)
  End Sub

  Public Sub Write(ByVal v_bw As System.IO.BinaryWriter)
    Encode(sName, bName)
    v_bw.Write(bName)
    v_bw.Write(Price)
    v_bw.Write(Owner)
    v_bw.Write(bAttrib)
    v_bw.Write(Pic)
  End Sub

  Public Enum eAttrib
    Type = 5
    Assay = 4
    Value = 0
  End Enum
  Default Public Property vAttrib(ByVal v_Start As eAttrib) As Byte
    Get
      Select Case v_Start
        Case eAttrib.Assay
          vAttrib = CByte(mBit.GetBit(bAttrib, v_Start, 1))
        Case eAttrib.Value
          vAttrib = CByte(mBit.GetBit(bAttrib, v_Start, 4))
        Case Else
          vAttrib = CByte(mBit.GetBit(bAttrib, v_Start, 3))
          ' The type read depends on Pic: a stored 5 reads as 6 unless Pic is 9.
          If vAttrib = 5 And Pic <> 9 Then vAttrib = 6
      End Select
    End Get
    Set(ByVal Value As Byte)
      Select Case v_Start
        Case eAttrib.Assay
          mBit.SetBit(bAttrib, v_Start, 1, Value)
        Case eAttrib.Value
          mBit.SetBit(bAttrib, v_Start, 4, Value)
        Case Else
          ' A type above 5 is stored as 5 and Pic is set to 10, so setting 6 or 7 reads back as 6.
          If Value > 5 Then
            Pic = 10
            Value = 5
          End If
          mBit.SetBit(bAttrib, v_Start, 3, Value)
      End Select
    End Set
  End Property
End Class
