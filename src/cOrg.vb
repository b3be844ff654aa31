' Holds one 33-byte record, read and written field by field in the same order. Two packed parts
' are exposed as bit fields through mBit, with the enum value as the start and a fixed width. The
' title byte splits into two 4-bit halves. Each of the 20 foreign bytes holds a 3-bit Amity from
' bit 0, a one-bit Marry at bit 3 and a 2-bit Ally from bit 4.
Option Explicit On

Public Class cOrg
  Public Head As Byte
  Private aForeign(19) As Byte
  Public Capital As Byte
  Public Donate As UShort
  Private bTitle As Byte
  Public Govern As UShort
  Public Trust As Byte
  Public Action As Byte
  Public Partner As Byte
  Public Subject As Byte
  Public Policy As Byte
  Public Target As Byte

  Public Sub New(ByVal v_br As System.IO.BinaryReader)
    Head = v_br.ReadByte
    aForeign = v_br.ReadBytes(aForeign.Length)
    Capital = v_br.ReadByte
    Donate = v_br.ReadUInt16
    bTitle = v_br.ReadByte
    Govern = v_br.ReadUInt16
    Trust = v_br.ReadByte
    Action = v_br.ReadByte
    Partner = v_br.ReadByte
    Subject = v_br.ReadByte
    Policy = v_br.ReadByte
    Target = v_br.ReadByte
  End Sub
  Public Sub Write(ByVal v_bw As System.IO.BinaryWriter)
    v_bw.Write(Head)
    v_bw.Write(aForeign)
    v_bw.Write(Capital)
    v_bw.Write(Donate)
    v_bw.Write(bTitle)
    v_bw.Write(Govern)
    v_bw.Write(Trust)
    v_bw.Write(Action)
    v_bw.Write(Partner)
    v_bw.Write(Subject)
    v_bw.Write(Policy)
    v_bw.Write(Target)
  End Sub

  Public Enum eTitle
    Name = 4
    Rank = 0
  End Enum
  ''' <summary>
  ''' For example, bTitle &amp;H3A gives Rank 10 and Name 3.
  ''' </summary>
  Default Public Property vTitle(ByVal v_Start As eTitle) As Byte
    Get
      vTitle = CByte(mBit.GetBit(bTitle, v_Start, 4))
    End Get
    Set(ByVal Value As Byte)
      mBit.SetBit(bTitle, v_Start, 4, Value)
    End Set
  End Property

  Public Enum eForeign
    Ally = 4
    Marry = 3
    Amity = 0
  End Enum
  ''' <summary>
  ''' v_Index picks one of the 20 entries, 0 to 19. For example, a byte &amp;H2D gives Amity 5,
  ''' Marry 1 and Ally 2.
  ''' </summary>
  Public Property vForeign(ByVal v_Index As Integer, ByVal v_Start As eForeign) As Byte
    Get
      Select Case v_Start
        Case eForeign.Amity
          vForeign = CByte(mBit.GetBit(aForeign(v_Index), v_Start, 3))
        Case eForeign.Marry
          vForeign = CByte(mBit.GetBit(aForeign(v_Index), v_Start, 1))
        Case Else
          vForeign = CByte(mBit.GetBit(aForeign(v_Index), v_Start, 2))
      End Select
    End Get
    Set(ByVal Value As Byte)
      Select Case v_Start
        Case eForeign.Amity
          mBit.SetBit(aForeign(v_Index), v_Start, 3, Value)
        Case eForeign.Marry
          mBit.SetBit(aForeign(v_Index), v_Start, 1, Value)
        Case Else
          mBit.SetBit(aForeign(v_Index), v_Start, 2, Value)
      End Select
    End Set
  End Property
End Class
