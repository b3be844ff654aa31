''' <summary>
''' Wraps a string array as a list indexed from 0 that grows when written past its end.
''' </summary>
Public Class cTxtTab
    Dim aItem() As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal v_Items() As String)
        aItem = v_Items
    End Sub

    Default Public Property Item(ByVal v_Index As Integer) As String
        Get
            If Not IsNothing(aItem) AndAlso v_Index >= 0 AndAlso v_Index < aItem.Length Then
                Return aItem(v_Index)
            Else
                ' Missing entries read back as the index converted to text.
                Return v_Index
            End If
        End Get
        Set(ByVal value As String)
            If IsNothing(aItem) OrElse v_Index >= aItem.Length Then
                ReDim Preserve aItem(v_Index)
            End If
            aItem(v_Index) = value

            Dim xIdx As Integer
            For xIdx = 0 To v_Index
                ' VB treats an empty string as equal to Nothing here, so empty or unset entries up
                ' to v_Index become their index text: setting 3 on an empty table gives "0", "1",
                ' "2" and the value.
                If aItem(xIdx) = Nothing Then aItem(xIdx) = xIdx
            Next
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            If IsNothing(aItem) Then Return 0
            Return aItem.Length
        End Get
    End Property

End Class
