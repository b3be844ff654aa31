''' <summary>
''' Loads a byte range of a file into Data and splits it into zero-terminated items. Each item's
''' start offset is kept in fItem and its decoded text in sItem. Items are edited in place inside
''' Data without changing their lengths, and Write puts the whole range back at the same file
''' offset. With code page 0, text goes through mText; otherwise it goes through the System.Text
''' encoding for that code page.
''' </summary>
Public Class cStrTab
    Private Offset As Integer '開始位置(ファイル先頭から)
    Private CodePage As Integer 'コードページ番号
    Private Data() As Byte '文字列データ配列
    Private fItem(0) As Integer 'インデックス
    Private sItem() As String '文字列配列

    Public Sub New(ByVal v_br As IO.BinaryReader, ByVal v_From As Integer, ByVal v_To As Integer, Optional ByVal v_codepage As Integer = 0)
        Offset = v_From
        CodePage = v_codepage

        Dim xEncode As System.Text.Encoding
        If CodePage = 0 Then
            xEncode = Nothing
        Else
            xEncode = System.Text.Encoding.GetEncoding(CodePage)
        End If

        v_br.BaseStream.Seek(Offset, IO.SeekOrigin.Begin)
        ' v_To is inclusive: from 100 to 109 reads 10 bytes.
        Data = v_br.ReadBytes(v_To - v_From + 1)

        Dim xItem As Integer = 0
        Dim xIdx As Integer

        fItem(xItem) = 0
        For xIdx = 0 To Data.Length - 1
            ' An item ends at each zero byte, or at the last byte even without a zero, and its
            ' terminator stays in its range. For bytes 41 42 00 43 00, fItem becomes {0, 3, 5} and
            ' Length(0) is 3; adjacent zeros give empty items.
            If Data(xIdx) = 0 Or xIdx = (Data.Length - 1) Then
                ReDim Preserve sItem(xItem)
                If CodePage = 0 Then
                    sItem(xItem) = mText.Decode(Data, fItem(xItem), xIdx)
                Else
                    ' The count includes the terminating byte.
                    sItem(xItem) = xEncode.GetString(Data, fItem(xItem), xIdx - fItem(xItem) + 1)
                End If
                xItem += 1
                ReDim Preserve fItem(xItem)
                fItem(xItem) = xIdx + 1
            End If
        Next
    End Sub

    Public Sub Write(ByVal v_bw As IO.BinaryWriter)
        v_bw.BaseStream.Seek(Offset, IO.SeekOrigin.Begin)
        v_bw.Write(Data)
    End Sub

    Default Public Property Item(ByVal v_Index As Integer) As String
        Get
            If v_Index >= 0 And v_Index < Count Then
                Return sItem(v_Index)
            Else
                ' An out-of-range index returns the index itself converted to text, e.g. -1 gives
                ' "-1".
                Return v_Index
            End If
        End Get
        Set(ByVal value As String)
            Dim xPad As Boolean
            Dim xIdx As Integer
            Dim xEncode As System.Text.Encoding
            If CodePage = 0 Then
                xEncode = Nothing
            Else
                xEncode = System.Text.Encoding.GetEncoding(CodePage)
            End If

            If CodePage = 0 Then
                mText.Encode(value, Data, fItem(v_Index), fItem(v_Index + 1) - 1)
            Else
                Dim xSour() As Byte = xEncode.GetBytes(value)
                Dim xTo As Integer
                ' Copies at most Length - 1 bytes, so the slot keeps room for its terminator;
                ' longer text is cut.
                If Length(v_Index) - 1 > xSour.Length Then
                    xTo = xSour.Length
                Else
                    xTo = Length(v_Index) - 1
                End If

                For xIdx = 0 To xTo - 1
                    Data(fItem(v_Index) + xIdx) = xSour(xIdx)
                Next
                Data(fItem(v_Index) + xTo) = 0
            End If

            xPad = False
            ' From the first zero onward, every byte up to the one before the terminator becomes a
            ' space: a 6-byte slot set to "abc" ends as a, b, c, space, space, 0.
            For xIdx = fItem(v_Index) To fItem(v_Index + 1) - 2
                If Data(xIdx) = 0 Then xPad = True
                If xPad Then Data(xIdx) = &H20
            Next
            Data(fItem(v_Index + 1) - 1) = 0
            If CodePage = 0 Then
                ' The cached string is rebuilt from Data, so it includes the padding.
                sItem(v_Index) = mText.Decode(Data, fItem(v_Index), fItem(v_Index + 1) - 1)
            Else
                sItem(v_Index) = xEncode.GetString(Data, fItem(v_Index), Length(v_Index))
            End If
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return sItem.Length
        End Get
    End Property

    Public ReadOnly Property Buffer(ByVal v_Index As Integer) As Byte()
        Get
            Dim xResult(fItem(v_Index + 1) - fItem(v_Index) - 1) As Byte
            Dim xIdx As Integer
            For xIdx = 0 To xResult.Length - 1
                xResult(xIdx) = Data(fItem(v_Index) + xIdx)
            Next
            Return xResult
        End Get
    End Property

    Public ReadOnly Property From(ByVal v_Index As Integer) As Integer
        Get
            Return Offset + fItem(v_Index)
        End Get
    End Property

    Public ReadOnly Property Length(ByVal v_Index As Integer) As Integer
        Get
            Return fItem(v_Index + 1) - fItem(v_Index)
        End Get
    End Property
End Class
