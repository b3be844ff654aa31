''' <summary>
''' Holds a 24-byte record: a 9-byte encoded name, then byte and 16-bit counts, and a packed state
''' byte. The constructor reads the fields in order and decodes the name into sName. Write
''' re-encodes sName into bName before writing in the same order, so only changes made through sName
''' are saved. The default property reads and writes bit fields of the state byte, using the eState
''' values as bit offsets.
''' </summary>
Public Class cCastleVar
	Public bName() As Byte '_Name
	Public Head As Byte
	Public Org As Byte
	Public Crop As Byte '_Crop
	Public Control As Byte '_Control
	Public Money As UShort '_Money
	Public Food As UShort '_Food
	Public Rifle As Byte '_Rifle
	Public Horse As Byte '_Horse
	Public Soldier As UShort '_Soldier
	Public Morale As Byte '_Morale
	Public bState As Byte '_State
	Public Defense As Byte '_Defense

	Public sName As String

	Public Enum eState
		Capital = 7
		Combat = 6
		Direct = 5
		Link = 4

		Type = 2
		Lv = 0
	End Enum

#Region "Construct"
	Public Sub New(ByVal v_br As IO.BinaryReader)
		ReDim bName(8) : bName = v_br.ReadBytes(bName.Length)
		Head = v_br.ReadByte
		Org = v_br.ReadByte
		Crop = v_br.ReadByte
		Control = v_br.ReadByte
		Money = v_br.ReadUInt16
		Food = v_br.ReadUInt16
		Rifle = v_br.ReadByte
		Horse = v_br.ReadByte
		Soldier = v_br.ReadUInt16
		Morale = v_br.ReadByte
		bState = v_br.ReadByte
		Defense = v_br.ReadByte

		sName = mText.Decode(bName, 0, 0)
	End Sub

	Public Sub Write(ByVal v_bw As IO.BinaryWriter)
		mText.Encode(sName, bName, 0, 0)

		v_bw.Write(bName)
		v_bw.Write(Head)
		v_bw.Write(Org)

		v_bw.Write(Crop)
		v_bw.Write(Control)

		v_bw.Write(Money)
		v_bw.Write(Food)

		v_bw.Write(Rifle)
		v_bw.Write(Horse)

		v_bw.Write(Soldier)
		v_bw.Write(Morale)

		v_bw.Write(bState)
		v_bw.Write(Defense)
	End Sub
#End Region

	Default Public Property vState( _
	 ByVal v_Start As eState) As Byte
		Get
			' Lv is the only 2-bit field, at offset 0; every other eState member, Type included,
			' addresses a single bit.
			If v_Start = cCastleVar.eState.Lv Then
				Return mBit.GetBit(bState, v_Start, 2)
			Else
				Return mBit.GetBit(bState, v_Start, 1)
			End If
		End Get
		Set(ByVal value As Byte)
			If v_Start = cCastleVar.eState.Lv Then
				mBit.SetBit(bState, v_Start, 2, value)
			Else
				mBit.SetBit(bState, v_Start, 1, value)
			End If
		End Set
	End Property
End Class
