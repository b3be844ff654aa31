' Holds one four-byte record of three date parts and a country byte, read and written in the same
' order.
Option Strict On
Option Explicit On

Public Class cLabel
  Public Year, Month, Day, Country As Byte

  Public Sub New(ByVal v_br As System.IO.BinaryReader)
    Year = v_br.ReadByte
    Month = v_br.ReadByte
    Day = v_br.ReadByte
    Country = v_br.ReadByte
  End Sub
  Public Sub Write(ByVal v_bw As System.IO.BinaryWriter)
    v_bw.Write(Year)
    v_bw.Write(Month)
    v_bw.Write(Day)
    v_bw.Write(Country)
  End Sub
End Class
