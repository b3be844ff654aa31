' Holds one 12-byte character record: a 7-byte encoded name, a picture number, two one-byte values
' and a packed attribute byte. The constructor decodes the name into sName, and Write re-encodes
' sName into bName before writing, so edits made to sName are the ones saved. Two properties
' expose the attribute byte as bit fields through mBit, with the enum value as the start and the
' third argument as the width.
Option Explicit On

Public Class cGirl
  Public bName(6) As Byte
  Public Pic As UShort
  Public Org As Byte
  Public Amity As Byte
  Private bAttrib As Byte
  Public sName As String

  Public Sub New(ByVal v_br As System.IO.BinaryReader)
    bName = v_br.ReadBytes(bName.Length)
    Pic = v_br.ReadUInt16
    Org = v_br.ReadByte
    Amity = v_br.ReadByte
    bAttrib = v_br.ReadByte

    sName = Decode(bName)
  End Sub
  Public Sub Write(ByVal v_bw As System.IO.BinaryWriter)
    Encode(sName, bName)
    v_bw.Write(bName)
    v_bw.Write(Pic)
    v_bw.Write(Org)
    v_bw.Write(Amity)
    v_bw.Write(bAttrib)
  End Sub

  Public Enum eAttrib
    Simple = 7
    Vanity = 6
    Gentle = 5
    Beauty = 4
    Commit = 3
    Rev = 2
    Madam = 1
    Noble = 0
  End Enum
  ''' <summary>
  ''' Each eAttrib value names one single-bit flag; Beauty, for example, is bit 4.
  ''' </summary>
  Default Public Property vAttrib(ByVal v_Start As eAttrib) As Byte
    Get
      vAttrib = CByte(mBit.GetBit(bAttrib, v_Start, 1))
    End Get
    Set(ByVal Value As Byte)
      mBit.SetBit(bAttrib, v_Start, 1, Value)
    End Set
  End Property

  Public Enum eWife
    Idle = 7
    Evade = 6
    Advice = 4
    Title = 0
  End Enum
  ''' <summary>
  ''' eWife lays a second layout over the same byte: Title is 4 bits from bit 0, Advice 2 bits from
  ''' bit 4, and Evade and Idle one bit each at 6 and 7. Setting Title therefore also changes the
  ''' Noble, Madam, Rev and Commit flags seen through vAttrib.
  ''' </summary>
  Public Property vWife(ByVal v_Start As eWife) As Byte
    Get
      Select Case v_Start
        Case eWife.Advice
          vWife = CByte(mBit.GetBit(bAttrib, v_Start, 2))
        Case eWife.Title
          vWife = CByte(mBit.GetBit(bAttrib, v_Start, 4))
        Case Else
          vWife = CByte(mBit.GetBit(bAttrib, v_Start, 1))
      End Select
    End Get
    Set(ByVal Value As Byte)
      Select Case v_Start
        Case eWife.Advice
          mBit.SetBit(bAttrib, v_Start, 2, Value)
        Case eWife.Title
          mBit.SetBit(bAttrib, v_Start, 4, Value)
        Case Else
          mBit.SetBit(bAttrib, v_Start, 1, Value)
      End Select
    End Set
  End Property
End Class
