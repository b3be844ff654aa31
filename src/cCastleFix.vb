''' <summary>
''' Holds one 9-byte record (4 link bytes, a 16-bit map number, X, Y and an attribute byte) that the
''' constructor reads and Write emits in the same order. The default property splits the attribute
''' byte into 2-bit fields, using the eAttrib values as bit offsets.
''' </summary>
Public Class cCastleFix
	Public Const CropBase As Integer = 10

	Public aLink() As Byte '_Link
	Public Map As UShort '_Map
	Public X As Byte '_X
	Public Y As Byte '_Y
	Public bAttrib As Byte '_Attrib

	Public Enum eAttrib
		Limit = 6
		Product = 4
		Rev = 2
		Citizen = 0
	End Enum

#Region "Construct"
	Public Sub New(ByVal v_br As IO.BinaryReader)
		ReDim aLink(3) : aLink = v_br.ReadBytes(aLink.Length)
		Map = v_br.ReadUInt16
		X = v_br.ReadByte
		Y = v_br.ReadByte
		bAttrib = v_br.ReadByte
	End Sub

	Public Sub Write(ByVal v_bw As IO.BinaryWriter)
		v_bw.Write(aLink)
		v_bw.Write(Map)

		v_bw.Write(X)
		v_bw.Write(Y)

		v_bw.Write(bAttrib)
	End Sub
#End Region

	Default Public Property vAttrib( _
	 ByVal v_Start As eAttrib) As Byte
		Get
			Select Case v_Start
				Case eAttrib.Citizen
					' Citizen is stored inverted: a stored 1 reads as 2, and the setter stores 3 -
					' value to match.
					Return 3 - mBit.GetBit(bAttrib, v_Start, 2)
				Case eAttrib.Product
					Return mBit.GetBit(bAttrib, v_Start, 2) << 1
				Case Else
					Return mBit.GetBit(bAttrib, v_Start, 2)
			End Select
		End Get
		Set(ByVal value As Byte)
			Select Case v_Start
				Case eAttrib.Citizen
					mBit.SetBit(bAttrib, v_Start, 2, 3 - value)
				Case eAttrib.Product
					' Product keeps only half its value, so it always reads back even: setting 5
					' stores 2, which the getter returns as 4.
					value >>= 1
					mBit.SetBit(bAttrib, v_Start, 2, value)
				Case Else
					mBit.SetBit(bAttrib, v_Start, 2, value)
			End Select
		End Set
	End Property
End Class
