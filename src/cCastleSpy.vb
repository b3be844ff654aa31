''' <summary>
''' Holds an 11-byte numeric record that the constructor reads and Write emits in the same field
''' order. Each field's type sets its width: one byte for Byte and two for UShort.
''' </summary>
Public Class cCastleSpy
	Public Crop As Byte
	Public Control As Byte
	Public Money As UShort
	Public Food As UShort
	Public Rifle As Byte
	Public Horse As Byte
	Public Soldier As UShort
	Public Morale As Byte

#Region "Construct"
	Public Sub New(ByVal v_br As IO.BinaryReader)
		Crop = v_br.ReadByte
		Control = v_br.ReadByte
		Money = v_br.ReadUInt16
		Food = v_br.ReadUInt16
		Rifle = v_br.ReadByte
		Horse = v_br.ReadByte
		Soldier = v_br.ReadUInt16
		Morale = v_br.ReadByte
	End Sub

	Public Sub Write(ByVal v_bw As IO.BinaryWriter)
		v_bw.Write(Crop)
		v_bw.Write(Control)
		v_bw.Write(Money)
		v_bw.Write(Food)

		v_bw.Write(Rifle)
		v_bw.Write(Horse)

		v_bw.Write(Soldier)
		v_bw.Write(Morale)
	End Sub
#End Region
End Class
