' Decodes packed images from data files into .NET Bitmap objects. Most images use three bit
' planes, so each pixel's three bits pick one of the first eight palette entries. Some formats add
' a fourth plane that marks pixels transparent, and ReadBmp84 reads a run-length compressed
' format. Each ReadBmp decoder expands its input into a buffer of four bytes per pixel and passes
' it to Buf2Bmp, which copies it into a new Bitmap. The Get functions open a file named in
' mTaiKou, seek to a computed offset, pick the image size and decoder, and close the file before
' returning; GetFace can also build a face from five overlaid parts.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Module mGraph
    '延段大繩武藏炭房
    Public Enum eGraph As Long
        Confirm = &H0 '0x0        0
        Button = &H600 '0x600      1536
        Weather = &H1B00 '0x1B00     6912
        Time = &H2520 '0x2520     9504
        Castle = &H32A0 '0x32A0     12960
        Item = &H5FA0 '0x5FA0     24480
        Ninja8 = &H9FC0 '0x9FC0     40896
        Ninja2 = &HAD34 '0xAD34     44340
        Tea = &HAF72 '0xAF72     44914
        Skill = &HB3AA '0xB3AA     45994
    End Enum

    ''' <summary>
    ''' A ColorPalette has no public constructor, so a throwaway 1x1 bitmap of the wanted indexed
    ''' format supplies one; Format4bppIndexed gives 16 entries.
    ''' </summary>
    Public Function NewPalette(ByVal v_PixFmt As PixelFormat) As ColorPalette
        Dim bmp As Bitmap
        bmp = New Bitmap(1, 1, v_PixFmt)
        NewPalette = bmp.Palette
    End Function

    ''' <summary>
    ''' Reads eight 3-byte colors. The Byte shift left by 4 keeps only the low nibble and moves it
    ''' to the high nibble, so a stored 5 becomes 80. Entries 8-15 keep the values the new palette
    ''' already held.
    ''' </summary>
    Public Function ReadPalette8(ByVal v_br As BinaryReader) As ColorPalette
        Dim r, g, b As Byte
        ReadPalette8 = NewPalette(PixelFormat.Format4bppIndexed)
        For i As Integer = 0 To 7
            r = v_br.ReadByte << 4
            g = v_br.ReadByte << 4
            b = v_br.ReadByte << 4
            ' FromArgb receives the bytes in the order first, third, second, so the second byte
            ' read becomes blue and the third becomes green.
            ReadPalette8.Entries(i) = Color.FromArgb(r, b, g)
        Next
    End Function

    ''' <summary>
    ''' Copies v_nData unchanged into the locked pixel memory at Scan0. Callers pass 32-bit formats,
    ''' whose rows are width*4 bytes with no padding, so a width*height*4 buffer lines up row for
    ''' row.
    ''' </summary>
    Public Function Buf2Bmp(ByVal v_nWidth As Integer, ByVal v_nHeight As Integer, ByVal v_PixFmt As PixelFormat, ByVal v_nData() As Byte) As Bitmap
        Dim bmp As Bitmap
        Dim bd As BitmapData
        Dim Ptr As IntPtr
        bmp = New Bitmap(v_nWidth, v_nHeight, v_PixFmt)
        bd = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadWrite, bmp.PixelFormat)
        Ptr = bd.Scan0
        '-----------------------------
        Marshal.Copy(v_nData, 0, Ptr, v_nData.Length)
        '-----------------------------
        bmp.UnlockBits(bd)
        Buf2Bmp = bmp
    End Function

    '****************************************************************************

    Public Function ReadBmp28(ByVal v_br As BinaryReader,
                             ByVal v_Width As Integer, ByVal v_height As Integer, ByVal v_Palette As ColorPalette) As Bitmap
        Dim c As Byte
        Dim bits As Byte
        ' The buffer holds four bytes per pixel; the fourth byte is never written and stays 0,
        ' which Format32bppRgb ignores.
        Dim aBuf(v_Width * v_height * 4 - 1) As Byte

        Dim btData As Byte
        Dim index As Integer = 0
        Dim clr As Color

        ' Each input byte covers eight pixels, high bit first, so width*height/8 bytes are read;
        ' for example, a 16x16 image reads 32 bytes.
        For x As Double = 0 To (v_Width * v_height) / 8 - 1
            btData = v_br.ReadByte()
            bits = &H80
            For n As Integer = 0 To 7
                c = 0
                ' A set bit picks palette entry 7 and a clear bit picks entry 0, so only two
                ' colors appear.
                If btData And bits Then
                    c = 7
                Else
                    c = 0
                End If

                clr = v_Palette.Entries(c)
                aBuf(index) = clr.R
                aBuf(index + 1) = clr.G
                aBuf(index + 2) = clr.B
                index += 4
                bits = bits >> 1
            Next n
        Next x
        ReadBmp28 = Buf2Bmp(v_Width, v_height, PixelFormat.Format32bppRgb, aBuf)
    End Function

    ''' <summary>
    ''' Each 3-byte group gives eight pixels, high bit first. Byte 0 gives bit 0 of each pixel's
    ''' palette index, byte 1 gives bit 1 and byte 2 gives bit 2. For example, the bytes &amp;H80,
    ''' &amp;H00, &amp;H80 give the first pixel index 1 Or 4 = 5 and the other seven index 0. A
    ''' 64x80 image takes 1920 bytes.
    ''' </summary>
    Public Function ReadBmp883(ByVal v_br As BinaryReader,
                             ByVal v_Width As Integer, ByVal v_height As Integer, ByVal v_Palette As ColorPalette) As Bitmap
        Dim bits As Byte
        Dim Buf(2) As Byte
        Dim aBuf(v_Width * v_height * 4 - 1) As Byte

        Dim index As Integer = 0
        Dim clr As Color
        Dim bRGB As Byte
        For x As Double = 0 To (v_Width * v_height) / 8 - 1
            Buf = v_br.ReadBytes(Buf.Length)
            bits = &H80
            For n As Integer = 0 To 7
                bRGB = 0
                If Buf(0) And bits Then
                    bRGB = bRGB Or 1
                Else
                    bRGB = bRGB And &HFE
                End If
                If Buf(1) And bits Then
                    bRGB = bRGB Or 2
                Else
                    bRGB = bRGB And &HFD
                End If
                If Buf(2) And bits Then
                    bRGB = bRGB Or 4
                Else
                    bRGB = bRGB And &HFB
                End If
                clr = v_Palette.Entries(bRGB)
                aBuf(index) = clr.R
                aBuf(index + 1) = clr.G
                aBuf(index + 2) = clr.B
                index += 4
                bits = bits >> 1
            Next n
        Next x
        ReadBmp883 = Buf2Bmp(v_Width, v_height, PixelFormat.Format32bppRgb, aBuf)
    End Function

    ''' <summary>
    ''' Works like ReadBmp883 but with four bytes per group: byte 0 is a transparency plane and
    ''' bytes 1-3 hold the index bits. A set bit in byte 0 gives alpha 0 and a clear bit gives 255,
    ''' which is why the result uses Format32bppArgb.
    ''' </summary>
    Public Function ReadBmp884(ByVal v_br As BinaryReader,
                             ByVal v_Width As Integer, ByVal v_height As Integer, ByVal v_Palette As ColorPalette) As Bitmap
        Dim bits As Byte
        Dim Buf(3) As Byte
        Dim aBuf(v_Width * v_height * 4 - 1) As Byte

        Dim index As Integer = 0
        Dim clr As Color
        Dim bRGB As Byte
        For x As Double = 0 To (v_Width * v_height) / 8 - 1
            Buf = v_br.ReadBytes(Buf.Length)
            bits = &H80
            For n As Integer = 0 To 7
                bRGB = 0
                If Buf(0) And bits Then
                    aBuf(index + 3) = 0
                Else
                    aBuf(index + 3) = 255
                End If
                If Buf(1) And bits Then
                    bRGB = bRGB Or 1
                Else
                    bRGB = bRGB And &HFE
                End If
                If Buf(2) And bits Then
                    bRGB = bRGB Or 2
                Else
                    bRGB = bRGB And &HFD
                End If
                If Buf(3) And bits Then
                    bRGB = bRGB Or 4
                Else
                    bRGB = bRGB And &HFB
                End If
                clr = v_Palette.Entries(bRGB)
                aBuf(index) = clr.R
                aBuf(index + 1) = clr.G
                aBuf(index + 2) = clr.B
                index += 4
                bits = bits >> 1
            Next n
        Next x
        ReadBmp884 = Buf2Bmp(v_Width, v_height, PixelFormat.Format32bppArgb, aBuf)
    End Function

    Public Function ReadBmp8F3(ByVal v_br As BinaryReader,
                             ByVal v_Width As Integer, ByVal v_height As Integer, ByVal v_Palette As ColorPalette) As Bitmap
        '这应该是mask3777的位图
        Dim l As Integer = v_Width * v_height / 8
        Dim bits As Byte
        ' Pixels are first gathered here as one palette index byte each, then mapped to colors in
        ' a second pass.
        Dim aBuf(v_Width * v_height - 1) As Byte
        Dim aBmp(v_Width * v_height * 4 - 1) As Byte
        Dim j, i, p As Integer
        Dim mask As Byte
        Dim clr As Color
        Dim bRGB As Byte
        ' mask goes from 1 to 2 to 4 as the planes pass, so plane n sets only bit n; the three
        ' passes therefore combine without overwriting each other.
        mask = 1
        ' Planar layout: three whole planes of width*height/8 bytes follow one another, and each
        ' plane sets its own bit of each pixel's index, plane 0 the lowest.
        For plane As Integer = 0 To 2
            ' p restarts at pixel 0 for each plane because every plane covers the whole image.
            p = 0
            For j = 0 To l - 1
                bRGB = v_br.ReadByte()
                bits = &H80
                For i = 0 To 7
                    If bRGB And bits Then
                        aBuf(p) = aBuf(p) Or mask
                    Else
                        aBuf(p) = aBuf(p) And Not mask
                    End If
                    bits = bits >> 1
                    p += 1
                Next i
            Next j
            mask = mask << 1
        Next plane
        j = 0
        ' Each index from 0 to 7 becomes its palette color; for example, bits 1, 0, 1 in planes
        ' 0-2 give index 5.
        For p = 0 To aBuf.Length - 1
            clr = v_Palette.Entries(aBuf(p))
            aBmp(j) = clr.R
            aBmp(j + 1) = clr.G
            aBmp(j + 2) = clr.B
            j += 4
        Next

        ReadBmp8F3 = Buf2Bmp(v_Width, v_height, PixelFormat.Format32bppRgb, aBmp)
    End Function

    ''' <summary>
    ''' Reads the same three whole planes as ReadBmp8F3, followed by a fourth plane of
    ''' width*height/8 bytes. In that plane a set bit makes the pixel transparent (alpha 0) and a
    ''' clear bit makes it opaque (255).
    ''' </summary>
    Public Function ReadBmp8F4(ByVal v_br As BinaryReader,
                             ByVal v_Width As Integer, ByVal v_height As Integer, ByVal v_Palette As ColorPalette) As Bitmap
        '帯有透明信息的图，只有几张
        '每点二个字节，第一个字节是mask3777，c第二字节是halfton透明
        Dim l As Integer = v_Width * v_height / 8
        Dim bits As Byte
        Dim aBuf(v_Width * v_height - 1) As Byte
        Dim aBmp(v_Width * v_height * 4 - 1) As Byte
        Dim j, i, m, p As Integer
        Dim mask As Byte
        Dim clr As Color
        Dim bRGB As Byte
        mask = 1
        For plane As Integer = 0 To 2
            m = 0
            For j = 0 To l - 1
                bRGB = v_br.ReadByte()
                bits = &H80
                For i = 0 To 7
                    If bRGB And bits Then
                        aBuf(m) = aBuf(m) Or mask
                    Else
                        aBuf(m) = aBuf(m) And Not mask
                    End If
                    bits = bits >> 1
                    m += 1
                Next i
            Next j
            mask = mask << 1
        Next plane
        j = 0
        m = 0
        ' The color lookup runs inside the fourth-plane loop, so m steps through pixels and j
        ' steps through output bytes together.
        For p = 0 To l - 1
            bRGB = v_br.ReadByte
            bits = &H80
            For i = 0 To 7

                clr = v_Palette.Entries(aBuf(m))
                aBmp(j) = clr.R
                aBmp(j + 1) = clr.G
                aBmp(j + 2) = clr.B
                If bRGB And bits Then
                    aBmp(j + 3) = 0
                Else
                    aBmp(j + 3) = 255
                End If
                bits = bits >> 1
                m += 1
                j += 4
            Next i
        Next p
        ReadBmp8F4 = Buf2Bmp(v_Width, v_height, PixelFormat.Format32bppArgb, aBmp)
    End Function

    '+++++++++++++++++++++++++++++++++++++++++++++++++

    Public Function ReadBmp84(ByVal v_br As BinaryReader, ByVal v_Palette As ColorPalette) As Bitmap
        Dim Buf() As Byte
        Dim c As Integer
        Dim btFlag As Byte
        Dim m, n, jmp, i As Integer
        Dim k As Byte
        Dim Width, Height As Integer
        Dim clr As Color
        ' The header gives width then height as little-endian UInt16 values. Width is rounded up
        ' to a multiple of 4 because the codec works in groups of four pixels; for example, 61
        ' becomes (15+1)<<2 = 64.
        Width = v_br.ReadUInt16()
        If (Width And 3) > 0 Then Width = ((Width >> 2) + 1) << 2
        Height = v_br.ReadUInt16
        ' Shift binds more loosely than multiply, so this is Width*Height*4 bytes, four per pixel.
        ReDim Buf((Width * Height << 2) - 1)
        Dim Rgb(2) As Byte
        i = 0
        ' Each step reads one flag byte and fills whole 16-byte groups of four pixels; the loop
        ' ends once i reaches the end of the buffer.
        Do While i < Buf.Length
            btFlag = v_br.ReadByte()
            ' When bit 7 is set, earlier output is copied. The low nibble plus 1 gives the count c
            ' of groups, from 1 to 16.
            If btFlag And &H80 Then
                If btFlag And &H40 Then
                    c = ((btFlag) And &HF) + 1
                    ' When bit 6 is set, the copy source is d+1 rows up, where d is bits 4-5; +
                    ' binds tighter than <<, so the distance is Width*(d+1)*4 bytes. For example,
                    ' flag &HD2 copies 3 groups from 2 rows up.
                    jmp = i - Width * (((btFlag And &H30) >> 4) + 1 << 2)
                    For m = 1 To c << 4
                        Buf(i) = Buf(jmp)
                        jmp += 1
                        i += 1
                    Next m
                Else
                    c = ((btFlag) And &HF) + 1
                    ' When bit 6 is clear, the source lies (d+1)*16 bytes back in the same data.
                    ' The byte-by-byte copy can read bytes it has just written, so flag &H83
                    ' repeats the last group four times.
                    jmp = i - (((btFlag And &H30) >> 4) + 1 << 4)
                    For m = 1 To c << 4
                        Buf(i) = Buf(jmp)
                        jmp += 1
                        i += 1
                    Next m
                End If
            Else
                ' When bit 7 is clear, the step is literal. Bits 4-6 plus 1 give the repeat count
                ' c (1 to 8). The flag's low nibble is plane 2, and the next byte gives plane 0 in
                ' its low nibble and plane 1 in its high nibble, for four pixels.
                c = ((btFlag And &H70) >> 4) + 1
                Rgb(2) = btFlag And &HF
                btFlag = v_br.ReadByte()
                Rgb(0) = btFlag And &HF
                Rgb(1) = (btFlag And &HF0) >> 4
                ' k goes through 8, 4, 2, 1, so each nibble's top bit is the leftmost pixel. For
                ' example, flag &H25 followed by &HA3 gives planes 3, &HA and 5, which yields
                ' indices 2, 4, 3, 5 with c = 3.
                k = 8
                For m = 0 To 3
                    n = 0
                    If Rgb(0) And k Then
                        n = n Or 1
                    Else
                        n = n And &HFE
                    End If
                    If Rgb(1) And k Then
                        n = n Or 2
                    Else
                        n = n And &HFD
                    End If
                    If Rgb(2) And k Then
                        n = n Or 4
                    Else
                        n = n And &HFB
                    End If

                    clr = v_Palette.Entries(n)
                    Buf(i) = clr.R
                    Buf(i + 1) = clr.G
                    Buf(i + 2) = clr.B
                    i += 4
                    k >>= 1
                Next m
                ' The four pixels are repeated c-1 more times by copying from 16 bytes back, so
                ' &H25 yields 12 pixels in all.
                jmp = i - 16
                For m = 1 To (c - 1) << 4
                    Buf(i) = Buf(jmp)
                    jmp += 1
                    i += 1
                Next m
            End If
        Loop
        ReadBmp84 = Buf2Bmp(Width, Height, PixelFormat.Format32bppRgb, Buf)
    End Function

    '================================================================================
    Public Function GetFace(ByVal v_Face As UInt16) As Bitmap
        Dim fp As FileStream
        Dim br As BinaryReader
        ' The buffer holds one 64x80 image in the 3-bytes-per-8-pixels layout; every 24 bytes is
        ' one row, which is how the part offsets below map to rows.
        Dim aRawData(1991) As Byte
        ' Codes below &H4000 index whole 1920-byte faces (64*80*3/8) in kao_put; for example, face
        ' 3 starts at byte 5760. An offset past the end of the file gives Nothing.
        If v_Face < &H4000 Then
            fp = New FileStream(mTaiKou.kao_put, FileMode.Open)
            br = New BinaryReader(fp)
            Dim l As Long = 1920 * v_Face
            If l < fp.Length Then
                fp.Seek(l, SeekOrigin.Begin)
                GetFace = ReadBmp883(br, 64, 80, mTaiKou.aPalet(2))
            Else
                GetFace = Nothing
            End If
            ' Closing the reader also closes its FileStream.
            br.Close()
        Else

            ' Higher codes build a face from parts in monta_put. Each set is 23184 bytes, exactly
            ' the five tables that follow: 7680 + 7680 + 3072 + 3456 + 1296.
            fp = New FileStream(mTaiKou.monta_put, FileMode.Open)
            br = New BinaryReader(fp)
            Dim iSet As Integer
            Dim iPart As Integer
            ' For example, &H4925 selects set 1, part 1 of each of the next four tables and part 0
            ' of the last table.
            iSet = v_Face And 3
            Dim nByte As Long
            Dim cnt As Integer
            nByte = iSet * 23184
            cnt = 960
            ' Bits 11-13 pick one of eight 960-byte parts, which is copied into bytes 0-959 (rows
            ' 0-39). A seek origin of 0 is SeekOrigin.Begin.
            iPart = (v_Face And &H3800) >> 11
            fp.Seek(nByte + cnt * iPart, 0)
            ReadBytes(br, aRawData, 0, cnt)
            nByte += 7680

            cnt = 960
            ' Bits 8-10 pick rows 40-79 (bytes 960-1919). These two plain copies have to come
            ' before the ORs below, because the ORs combine with what these copies wrote.
            iPart = (v_Face And &H700%) >> 8

            fp.Seek(nByte + cnt * iPart, 0)
            ReadBytes(br, aRawData, 960, cnt)

            nByte += 7680

            cnt = 384
            ' Bits 5-7 pick one of eight 384-byte parts, which is ORed into bytes 528-911 (rows
            ' 22-37), so the index bits of both layers merge.
            iPart = (v_Face And &HE0%) >> 5

            fp.Seek(nByte + cnt * iPart, 0)
            ReadBytesOr(br, aRawData, 528, cnt)

            nByte += 3072

            cnt = 432
            ' Bits 2-4 pick one of eight 432-byte parts, which is ORed into bytes 1104-1535 (rows
            ' 46-63).
            iPart = (v_Face And &H1C%) >> 2
            fp.Seek(nByte + cnt * iPart, 0)
            ReadBytesOr(br, aRawData, 1104, cnt)

            nByte += 3456

            cnt = 432
            ' This branch only runs for v_Face >= &H4000, so bits 14-15 are 1 to 3 and iPart is 0
            ' to 2, matching the three 432-byte entries. Bytes 768-1199 are rows 32-49.
            iPart = CInt(v_Face >> 14) - 1
            fp.Seek(nByte + cnt * iPart, 0)
            ReadBytesOr(br, aRawData, 768, cnt)

            br.Close()
            ' The assembled bytes are decoded from memory with the same 64x80 decoder used for
            ' whole faces.
            Dim ms As New MemoryStream(aRawData)
            br = New BinaryReader(ms)
            GetFace = ReadBmp883(br, 64, 80, mTaiKou.aPalet(2))
            br.Close()
        End If
    End Function

    ''' <summary>
    ''' Copies up to v_Count bytes to v_Offset. If the stream ends early, fewer bytes are copied and
    ''' the rest of the buffer keeps its contents.
    ''' </summary>
    Public Sub ReadBytes(ByVal v_br As BinaryReader, ByVal v_buffer As Byte(), ByVal v_Offset As Integer, ByVal v_Count As Integer)
        Dim aByte() As Byte
        aByte = v_br.ReadBytes(v_Count)
        For i As Integer = 0 To aByte.Length - 1
            v_buffer(v_Offset + i) = aByte(i)
        Next
    End Sub

    ''' <summary>
    ''' Works like ReadBytes but ORs each byte into the existing contents, so bits set by an earlier
    ''' part stay set.
    ''' </summary>
    Public Sub ReadBytesOr(ByVal v_br As BinaryReader, ByVal v_buffer As Byte(), ByVal v_Offset As Integer, ByVal v_Count As Integer)
        Dim aByte() As Byte
        aByte = v_br.ReadBytes(v_Count)
        For i As Integer = 0 To aByte.Length - 1
            v_buffer(v_Offset + i) = v_buffer(v_Offset + i) Or aByte(i)
        Next
    End Sub
    '=====================================================================================

    Public Function GetHime(ByVal v_Index As UInt16) As Bitmap
        Dim fp As FileStream
        Dim br As BinaryReader
        ' Uses the same layout as whole faces: 1920-byte 64x80 images back to back in hime_put,
        ' with Nothing returned past the end of the file.
        fp = New FileStream(mTaiKou.hime_put, FileMode.Open)
        br = New BinaryReader(fp)
        Dim l As Long = 1920 * v_Index
        If l < fp.Length Then
            fp.Seek(l, SeekOrigin.Begin)
            GetHime = ReadBmp883(br, 64, 80, mTaiKou.aPalet(2))
        Else
            GetHime = Nothing
        End If
        br.Close()
    End Function

    '=====================================================================================
    Public Function GetGraph(ByVal v_Offset As eGraph, ByVal v_Index As Integer) As Bitmap

        Dim fp As FileStream
        Dim br As BinaryReader
        Dim w As Integer
        Dim h As Integer
        Select Case v_Offset
            Case eGraph.Confirm : w = 64 : h = 64
            Case eGraph.Button : w = 32 : h = 32
            Case eGraph.Weather : w = 72 : h = 32
            Case eGraph.Time : w = 72 : h = 32
            Case eGraph.Castle : w = 80 : h = 64
            Case eGraph.Item : w = 48 : h = 48
            Case eGraph.Ninja8 : w = 56 : h = 82
            Case eGraph.Ninja2 : w = 56 : h = 82
            Case eGraph.Tea : w = 40 : h = 24
            Case eGraph.Skill : w = 56 : h = 24
        End Select
        ' Gives the size of one image in the 3-plane layout; for example, Castle is 80*64*3/8 =
        ' 1920 bytes.
        Dim l As Integer = (w * h * 3) / 8
        ' Images of a group lie back to back after the group's base, so Item index 2 (864 bytes
        ' each) starts at 24480 + 1728 = 26208.
        Dim o As Long = v_Offset + l * v_Index
        fp = New FileStream(mTaiKou.graph_put, FileMode.Open)
        br = New BinaryReader(fp)
        If o < fp.Length Then
            fp.Seek(o, SeekOrigin.Begin)
            ' Only an image that starts exactly at the Ninja2 base is read as a 1-bit image.
            ' Ninja8 index 2 reaches the same byte (40896 + 2*1722), and other Ninja2 indices use
            ' the 3-plane decoder.
            If o = eGraph.Ninja2 Then
                GetGraph = ReadBmp28(br, w, h, mTaiKou.aPalet(2))
            Else
                GetGraph = ReadBmp883(br, w, h, mTaiKou.aPalet(2))
            End If
        Else
            GetGraph = Nothing
        End If
        br.Close()
    End Function

    ''' <summary>
    ''' Reads one compressed image from graph_dat at an absolute byte offset; the image header
    ''' supplies its own size.
    ''' </summary>
    Public Function GetGraph(ByVal v_Offset As UInteger) As Bitmap
        Dim fp As FileStream
        Dim br As BinaryReader
        fp = New FileStream(mTaiKou.graph_dat, FileMode.Open)
        br = New BinaryReader(fp)
        fp.Seek(v_Offset, SeekOrigin.Begin)
        GetGraph = ReadBmp84(br, mTaiKou.aPalet(2))
        br.Close()
    End Function


    '************************************************************************************'
    Public Function GetSiteBg(ByVal v_Index As Integer) As Bitmap
        ' The mTaiKou tables hold compressed-image offsets; an index outside the table returns
        ' Nothing.
        If v_Index >= 0 And v_Index < mTaiKou.aSiteBg.Length Then
            GetSiteBg = GetGraph(mTaiKou.aSiteBg(v_Index))
        Else
            GetSiteBg = Nothing
        End If
    End Function

    '************************************************************************************'
    Public Function GetToffBg(ByVal v_Index As Integer) As Bitmap
        ' Works like GetSiteBg but uses the aHouseBg table.
        If v_Index >= 0 And v_Index < mTaiKou.aHouseBg.Length Then
            GetToffBg = GetGraph(mTaiKou.aHouseBg(v_Index))
        Else
            GetToffBg = Nothing
        End If
    End Function

    '================================================================================
    Public Function GetChar(ByVal v_Code As UInt16) As Bitmap
        Dim fp As FileStream
        Dim br As BinaryReader
        ' A 16x16 1-bit glyph needs 32 bytes. Only bytes 2-29 are filled, so row 0 (bytes 0-1) and
        ' row 15 (bytes 30-31) stay blank around the 14 stored rows.
        Dim aRawData(32) As Byte

        Dim nLead, nTrail As Byte
        Dim idx As Integer
        Dim sFile As String
        ' The high byte is the lead byte. 33072-44904 is &H8130-&HAF68 and is served by pat_1;
        ' 45104-55491 is &HB030-&HD8C3 and is served by pat_2.
        Select Case v_Code
            Case 33072 To 44904
                sFile = mTaiKou.pat_1
            Case 45104 To 55491
                sFile = mTaiKou.pat_2
            Case Else
                GetChar = Nothing
                Exit Function
        End Select
        nLead = v_Code >> 8
        nTrail = v_Code And &HFF
        ' The four accepted trail ranges (10 + 26 + 26 + 126 values) are packed into 188
        ' consecutive slots, which is why each lead byte advances idx by 188; idx is 1-based.
        Select Case nLead
            Case &H81
                Select Case nTrail
                    Case 48 To 57
                        idx = nTrail - 48 + 1
                    Case 65 To 90
                        idx = nTrail - 65 + 11
                    Case 97 To 122
                        idx = nTrail - 97 + 37
                    Case 128 To 253
                        idx = nTrail - 128 + 63
                    Case Else
                        idx = 8744
                End Select
            Case &H82
                If nTrail >= 160 And nTrail <= 243 Then
                    idx = nTrail - 160 + 235
                Else
                    idx = 8744
                End If
            ' For example, &H8341 gives 2*188 + 601 = 977.
            Case &H83 To &HAF
                idx = nLead - &H81
                idx = idx * 188
                Select Case nTrail
                    Case 48 To 57
                        idx = idx + nTrail - 48 + 591
                    Case 65 To 90
                        idx = idx + nTrail - 65 + 601
                    Case 97 To 122
                        idx = idx + nTrail - 97 + 627
                    Case 128 To 253
                        idx = idx + nTrail - 128 + 653
                    Case Else
                        idx = 8744
                End Select
            ' Numbering in pat_2 restarts at 1; for example, &HB130 gives 188 + 1 = 189.
            Case &HB0 To &HD8
                idx = (nLead - &HB0) * 188
                Select Case nTrail
                    Case 48 To 57
                        idx = idx + nTrail - 48 + 1
                    Case 65 To 90
                        idx = idx + nTrail - 65 + 11
                    Case 97 To 122
                        idx = idx + nTrail - 97 + 37
                    Case 128 To 253
                        idx = idx + nTrail - 128 + 63
                    Case Else
                        idx = 8744
                End Select
            Case Else
                idx = 8744
        End Select

        ' The value 8744 marks an unmapped code, which returns Nothing without opening a file.
        If idx = 8744 Then
            GetChar = Nothing
        Else
            idx -= 1
            ' Each glyph is 28 bytes, and 8 bytes are skipped after every 18 glyphs (18*28 + 8 =
            ' 512). For example, zero-based glyph 19 starts at 28*19 + 8 = 540.
            Dim l As Long = (28 * idx) + ((idx \ 18) << 3)

            fp = New FileStream(sFile, FileMode.Open)
            br = New BinaryReader(fp)
            fp.Seek(l, SeekOrigin.Begin)
            For i As Integer = 2 To 29
                aRawData(i) = br.ReadByte()
            Next
            br.Close()
            Dim ms As New MemoryStream(aRawData)
            br = New BinaryReader(ms)
            ' Each glyph row is 2 bytes covering 16 pixels; set bits are drawn in palette entry 7
            ' over entry 0.
            GetChar = ReadBmp28(br, 16, 16, mTaiKou.aPalet(2))
            br.Close()
        End If
    End Function


End Module
