' Stand-in for the game's files. The game is a host these machines lack, so this program writes a
' small game folder in the layouts the editor reads: main.exe (tables, strings, patch points, the
' new-game record), save.dat, menu.dat, message.dat, tbs.dat, titem.dat and the picture files.
' Names and text are short and made up, encoded with the editor's code table (koeicht.txt in the
' folder); every picture is a plain placeholder.
' Use: GameFolder.exe <folder that holds koeicht.txt>
Imports System.IO
Imports System.Text

Public Module GameFolder
    Const Countries As Integer = 39, Towns As Integer = 17, Castles As Integer = 123, Samurai As Integer = 241
    Const Factions As Integer = 20, Faces As Integer = 256, Princesses As Integer = 30
    Const TbsCount As Integer = 50, TitemCount As Integer = 20
    Const Family As String = "東西南北山川田中村井木森林石岡島本松竹梅"
    Const Given As String = "甲乙丙丁戊己庚辛壬癸子丑寅卯辰巳午未申酉戌亥"

    ' From..to (inclusive) of every string table in main.exe.
    ReadOnly aRange() As Integer = { _
        &H620FE, &H6211F, &H62120, &H62170, &H62171, &H621C7, &H621C8, &H6222E, &H6222F, &H622F1, _
        &H622F2, &H62320, &H62321, &H62343, &H62344, &H623B6, &H623B7, &H623E0, &H63CA6, &H63CC8, _
        &H63D0E, &H63D39, &H63DAE, &H63DB6, &H643D6, &H643F0, &H64414, &H6441F, &H644BC, &H644E0, _
        &H64572, &H6458A, &H645BC, &H645CB, &H64640, &H64645, &H64646, &H64667, &H64668, &H6466C, _
        &H6467A, &H6468B, &H6468D, &H6469B, &H6469C, &H646AF, &H646B0, &H646CD, &H646DC, &H64700, _
        &H64A8E, &H64ADF, &H64AEC, &H64AF0, &H64B50, &H64BFB, &H64C00, &H64C2B, &H64C72, &H64C92, _
        &H64C93, &H64CE0, &H64CF2, &H64D85, &H64DB6, &H64DBD, &H64DCE, &H64E0D, &H64E13, &H64E27, _
        &H64E28, &H64E40, &H64E41, &H64E8C, &H64E8D, &H64EA1, &H64EA2, &H64EAD, &H64EC8, &H64EF9, _
        &H64F1A, &H64F27, &H64F30, &H64F40, &H64F41, &H64F4C, &H64F54, &H64F70, &H64FDA, &H65083, _
        &H650A2, &H65218, &H65236, &H6535D, &H65364, &H653E0, &H653EF, &H65479, &H65480, &H654A4, _
        &H654A5, &H654D5, &H654E4, &H6550C, &H65518, &H65572, &H65573, &H655B1, &H655DC, &H655E5, _
        &H655F2, &H65600, &H6564D, &H65659, &H6565C, &H6566E, &H6569A, &H656A5, &H656A7, &H656AB, _
        &H656BB, &H656E2, &H656F5, &H656FD, &H656FF, &H65707, &H6571D, &H65727, &H65728, &H6573B, _
        &H65770, &H6577D, &H6577F, &H65789, &H657DF, &H657F5, &H657F7, &H657FB, &H657FC, &H65843, _
        &H65874, &H6587D, &H65896, &H658A9, &H658AB, &H658AF, &H658B1, &H658B5, &H658CF, &H658D3, _
        &H658D5, &H658D9, &H658DB, &H658DF, &H658E0, &H65921, &H65923, &H6592A, &H6592C, &H65930, _
        &H659D4, &H659E7, &H659F1, &H659FD, &H65A00, &H65A04, &H65A05, &H65A31, &H65A3D, &H65A41, _
        &H65A42, &H65A55, &H65A5E, &H65A71, &H65A7A, &H65A8B, &H65A8D, &H65A9E, &H65AAA, &H65B04, _
        &H65B05, &H65BDC, &H65BDD, &H65C09, &H65C0A, &H65C46, &H65C47, &H65C66, &H65C6E, &H65C7C, _
        &H65C7D, &H65CC2, &H65CC3, &H65CDA, &H65CDB, &H65D22, &H65D54, &H65D8D, &H65DAA, &H65DC0, _
        &H65DCF, &H65DF0, &H65DF8, &H65E12, &H65E1A, &H65E27, &H65E5C, &H65EA0, &H65F28, &H65F2F, _
        &H65F30, &H65F49, &H65F4E, &H65F50, &H65F56, &H65F5A, &H65F5E, &H65F62, &H65F64, &H65F6D, _
        &H65F9E, &H65FED, &H65FFC, &H66014, &H66015, &H66075, &H66086, &H660EE, &H660F8, &H66154, _
        &H6615C, &H661D1, &H661DA, &H661F8, &H66776, &H6677D, &H66B0E, &H66B23, &H66BB6, &H66BC0, _
        &H66C42, &H66C6C, &H66C74, &H66C83, &H66C8E, &H66CED, &H66CEE, &H66D18, &H66D20, &H66D36, _
        &H66D4D, &H66D7C, &H66D80, &H66DDD, &H66F42, &H66F4B, &H66F68, &H66F7B, &H66F86, &H66F8F, _
        &H66FF8, &H67047, &H67288, &H672F6, &H672F8, &H67302, &H6730D, &H67311, &H6731E, &H67326, _
        &H6732B, &H67337, &H6733D, &H6740D, &H67490, &H674BD, &H6764F, &H676A1, &H676AB, &H676B8, _
        &H676C7, &H67712, &H67722, &H6774C, &H67804, &H6781C, &H6782A, &H67847, &H67894, &H67957, _
        &H67998, &H679A8, &H679A9, &H67A45}
    ReadOnly aShiftJis() As Integer = {&H63D0E, &H643D6, &H64E8D}

    Private aCode As New Dictionary(Of Char, Integer)
    ''' <summary>
    ''' Every byte this writer does not set stays zero, so the main.exe it writes holds only the
    ''' tables, strings, records and patch bytes placed below; it has none of the header or program
    ''' code that a real executable has.
    ''' </summary>
    Private exe(&H67CB1) As Byte

    Sub Main(ByVal args() As String)
        Write(args(0))
    End Sub

    Public Sub Write(ByVal v_Dir As String)
        For Each sLine As String In File.ReadAllLines(Path.Combine(v_Dir, "koeicht.txt"), Encoding.GetEncoding(936))
            If sLine.Length >= 6 Then aCode(sLine(5)) = Convert.ToInt32(sLine.Substring(0, 4), 16)
        Next
        Array.Clear(exe, 0, exe.Length)
        WriteExe()
        File.WriteAllBytes(Path.Combine(v_Dir, "main.exe"), exe)

        Dim save As New BinaryWriter(New MemoryStream)
        save.Write(New Byte() {1, 1, 1, 1, 1})
        For i As Integer = 1 To 5
            save.Write(New Byte() {CByte(59 + i), CByte(i), CByte(10 + i), CByte(i * 3)})
        Next
        For i As Integer = 1 To 5
            save.Write(User(i))
        Next
        Keep(v_Dir, "save.dat", save)

        Dim menus As New List(Of Byte())
        For i As Integer = 0 To 41
            Select Case i
                Case 39 : menus.Add(Menu("无位|足轻|组头|侍大将|部将|家老|城主|宿老|奉行|大名|天下人"))
                Case 40 : menus.Add(Menu(Words(20, "", 0)))
                Case 41 : menus.Add(Menu("左|右|中|东"))
                Case Else : menus.Add(Menu(Words(3, CStr(i), i)))
            End Select
        Next
        File.WriteAllBytes(Path.Combine(v_Dir, "menu.dat"), Lumps(menus, 4))

        Dim msgs As New List(Of Byte())
        For i As Integer = 0 To 59
            Dim aMsg As New List(Of Byte())
            For j As Integer = 0 To 2
                aMsg.Add(Enc(Name(i + j) & "对话" & j, True))
            Next
            msgs.Add(Lumps(aMsg, 2))
        Next
        File.WriteAllBytes(Path.Combine(v_Dir, "message.dat"), Lumps(msgs, 4))

        Dim tbs As New BinaryWriter(New MemoryStream)
        For i As Integer = 0 To TbsCount - 1
            tbs.Write(SamuraiRecord(i, i + 100))
        Next
        Keep(v_Dir, "tbs.dat", tbs)
        Dim titem As New BinaryWriter(New MemoryStream)
        For i As Integer = 0 To TitemCount - 1
            titem.Write(ItemRecord(i, i + 80))
        Next
        Keep(v_Dir, "titem.dat", titem)

        ' Pictures: 64x80 faces, montage sets, princesses, the graph.put sections, glyphs.
        File.WriteAllBytes(Path.Combine(v_Dir, "kao.put"), Planes(64 * 80, Faces))
        File.WriteAllBytes(Path.Combine(v_Dir, "monta.put"), New Byte(4 * 23184 - 1) {})
        File.WriteAllBytes(Path.Combine(v_Dir, "hime.put"), Planes(64 * 80, Princesses))
        Dim put As New BinaryWriter(New MemoryStream)
        put.Write(Planes(64 * 64, 1))
        put.Write(Planes(32 * 32, 14))
        put.Write(Planes(72 * 32, 3 + 4))
        put.Write(Planes(80 * 64, 6))
        put.Write(Planes(48 * 48, 19))
        put.Write(Planes(56 * 82, 2))
        put.Write(New Byte(56 * 82 \ 8 - 1) {})
        put.Write(Planes(40 * 24, 3))
        put.Write(Planes(56 * 24, 7))
        Keep(v_Dir, "graph.put", put)
        File.WriteAllBytes(Path.Combine(v_Dir, "graph.dat"), Packed(15))
        File.WriteAllBytes(Path.Combine(v_Dir, "1.pat"), Glyphs(516))
        File.WriteAllBytes(Path.Combine(v_Dir, "2.pat"), Glyphs(429))

        ' One picture each for the other files the picture viewer lists.
        File.WriteAllBytes(Path.Combine(v_Dir, "anime.put"), New Byte(80 * 80 \ 2 - 1) {})
        File.WriteAllBytes(Path.Combine(v_Dir, "end.dat"), Packed(1))
        File.WriteAllBytes(Path.Combine(v_Dir, "ev_pic.dat"), Packed(1))
        File.WriteAllBytes(Path.Combine(v_Dir, "open.dat"), Packed(1))
        File.WriteAllBytes(Path.Combine(v_Dir, "int_bak.npk"), Packed(1))
        File.WriteAllBytes(Path.Combine(v_Dir, "hex.put"), Planes(144 * 112, 1))
        File.WriteAllBytes(Path.Combine(v_Dir, "graph.brg"), Planes(32 * 32, 1))
        File.WriteAllBytes(Path.Combine(v_Dir, "ptn.dat"), Planes(32 * 32, 1))
        File.WriteAllBytes(Path.Combine(v_Dir, "saikoro.put"), New Byte(24 * 24 \ 2 - 1) {})
        File.WriteAllBytes(Path.Combine(v_Dir, "unit.put"), Planes(24 * 32, 1))
    End Sub

    Private Sub WriteExe()
        ' Palettes: eight 3-byte entries, each colour a nibble.
        For Each p As Integer() In {New Integer() {&H645D0, 4}, New Integer() {&H67A98, 1}, New Integer() {&H67AC0, 4},
                                    New Integer() {&H67B22, 8}, New Integer() {&H67BFA, 1}, New Integer() {&H67C36, 1}, New Integer() {&H67C54, 2}}
            For i As Integer = 0 To p(1) * 8 - 1
                Dim k As Integer = i Mod 8
                Put(p(0) + i * 3, New Byte() {CByte((k And 1) * 15), CByte((k >> 1 And 1) * 15), CByte((k >> 2 And 1) * 12)})
            Next
        Next
        ' Offsets of the house and shop backgrounds in graph.dat.
        For i As Integer = 0 To 14
            Put(If(i < 9, &H65956 + i * 4, &H659B4 + (i - 9) * 4), BitConverter.GetBytes(CUInt(i * PackedSize)))
        Next

        For i As Integer = 0 To aRange.Length - 1 Step 2
            Select Case aRange(i)
                Case &H62171 : StrTab(aRange(i), aRange(i + 1), Names(Towns, "", 60), False)
                Case &H6222F : StrTab(aRange(i), aRange(i + 1), Names(Countries, "", 0), False)
                Case &H622F2 : StrTab(aRange(i), aRange(i + 1), Split("浪人|足轻|组头|侍大将|部将|家老|城主", "|"), True)
                Case Else : StrTab(aRange(i), aRange(i + 1), New String() {}, True)
            End Select
        Next

        Put(&H5C1C2, User(0))

        ' The country map lists each country's cells, 65535 between countries; 340 cells of a
        ' 27-wide map are shared out, and each town covers a 3x3 block.
        Dim w As New BinaryWriter(New MemoryStream)
        For cell As Integer = 0 To 339
            If cell > 0 AndAlso cell * Countries \ 340 <> (cell - 1) * Countries \ 340 Then w.Write(UShort.MaxValue)
            w.Write(CUShort(cell))
        Next
        For i As Integer = 0 To Towns - 1
            w.Write(CUShort(TownCell(i)))
        Next
        Put(&H63280, w)
        For i As Integer = 0 To 89
            w.Write(CByte(i Mod 6)) : w.Write(CUShort(TownCell(i Mod Towns))) : w.Write(CByte(i Mod 16)) : w.Write(CByte(2))
        Next
        Put(&H635A8, w)
        For i As Integer = 0 To Castles - 1
            w.Write(New Byte() {CByte((i + 1) Mod Castles), CByte((i + Castles - 1) Mod Castles), 255, 255})
            w.Write(CUShort(CastleCell(i))) : w.Write(CByte(8)) : w.Write(CByte(8))
            w.Write(CByte((i Mod 4) Or (i Mod 3) << 2 Or (2 + i Mod 5) << 4 Or (i Mod 2) << 6))
        Next
        Put(&H63852, w)
        Put(&H65098, New Byte() {0, 2, 4, 6, 8, 10, 12, 14, 16, 18})
        For i As Integer = 0 To Towns - 1
            exe(&H65688 + i) = CByte(2 + i Mod 5)
            exe(&H65D98 + i) = CByte(20 + i)
        Next
        For i As Integer = 0 To 5
            w.Write(CUShort(100 * (i + 1)))
        Next
        Put(&H6588A, w)
        For i As Integer = 0 To 19
            w.Write(CUShort(TownCell(i Mod Towns))) : w.Write(CByte(1)) : w.Write(CByte(1))
            w.Write(CUShort(TownCell(i Mod Towns) + 1)) : w.Write(CByte(2)) : w.Write(CByte(2))
        Next
        Put(&H674DA, w)
        Put(&H67890, New Byte() {10, 20, 30, 40})

        ' Patch points: four signature bytes, then the value.
        Put(&H42DEB, New Byte() {&HE, &H24, &HF, &HB1, 2})
        Put(&H42E4E, New Byte() {&H8A, &H46, &HFC, &HB1, 4})
        Put(&H15106, New Byte() {&H81, &H3E, &H66, &H0, TbsCount, 0})
        Put(&H15168, New Byte() {&H81, &H3E, &H66, &H0, TbsCount, 0})
        Put(&H151A7, New Byte() {&H80, &H3E, &H68, &H0, TitemCount})
        Put(&H151CC, New Byte() {&H80, &H3E, &H68, &H0, TitemCount})
        Put(&H452CD, New Byte() {&H66, &H0, &H0, &H5B, &H90})
        Put(&H2CFB0, New Byte() {&H47, &H35, &H2A, &HE4, &H40})
        Put(&H11989, New Byte() {&H80, &H3E, &H96, &H62, 90})
    End Sub

    ''' <summary>
    ''' Items back to back, each ending in a zero, the last zero on the range's last byte; made-up
    ''' words follow the given items while v_More is set, and spaces pad the last item.
    ''' </summary>
    Private Sub StrTab(ByVal v_From As Integer, ByVal v_To As Integer, ByVal v_Items() As String, ByVal v_More As Boolean)
        Dim sjis As Boolean = Array.IndexOf(aShiftJis, v_From) >= 0
        Dim pos As Integer = v_From
        Dim i As Integer = 0
        Do
            Dim s As String
            If i < v_Items.Length Then
                s = v_Items(i)
            ElseIf v_More Then
                s = If(sjis, "テスト", Name(v_From + i))
            Else
                Exit Do
            End If
            Dim b() As Byte = If(sjis, Encoding.GetEncoding(932).GetBytes(s), Enc(s, False))
            If pos + b.Length > v_To Then Exit Do
            Put(pos, b)
            pos += b.Length + 1
            i += 1
        Loop
        For pos = Math.Max(pos - 1, v_From) To v_To - 1
            exe(pos) = &H20
        Next
        exe(v_To) = 0
    End Sub

    ''' <summary>
    ''' One player record (24314 bytes); slot 0 is the new game, 1-5 the saves.
    ''' </summary>
    Private Function User(ByVal s As Integer) As Byte()
        Dim w As New BinaryWriter(New MemoryStream)
        w.Write(New Byte() {CByte(&H3C Or s << 1 And 2), 3, CByte(59 + s), CByte(1 + s), CByte(10 + s), 8, 10, 10, CByte(s Mod 3), 0, 0, 1})
        w.Write(New Byte() {0, 1, 3, 0}) : w.Write(CUShort(100))
        w.Write(New Byte() {0, 0, 1, 0, 0, 0}) : w.Write(CUShort(1)) : w.Write(New Byte() {0, 0, 0})
        w.Write(New Byte() {0, 0, 0, 1, 2, 3, 0}) : w.Write(CUShort(0)) : w.Write(New Byte() {0, 0})
        w.Write(CUShort(1000 * (s + 1))) : w.Write(CUShort(0)) : w.Write(New Byte() {0, 0})
        For i As Integer = 0 To Towns - 1
            w.Write(CByte(i Mod 4))
        Next
        w.Write(CByte(0))
        For i As Integer = 0 To 79
            w.Write(ItemRecord(i, i + s))
        Next
        For i As Integer = 0 To 19
            w.Write(Fixed(Name(i + s), 7)) : w.Write(Fixed("先生", 9))
            w.Write(New Byte() {CByte(i), CByte(i Mod 8), CByte(1 + i Mod 5), 50})
            w.Write(CUShort(TownCell(i Mod Towns))) : w.Write(New Byte() {1, 1, 0})
        Next
        For i As Integer = 0 To Princesses - 1
            w.Write(Fixed(Name(i + 40) & "姫", 7)) : w.Write(CUShort(i))
            w.Write(New Byte() {CByte(i Mod Factions), 30, CByte(If(i = 29, 2, i * 37 Mod 256))})
        Next
        For i As Integer = 0 To Factions - 1
            w.Write(CByte(i))
            For j As Integer = 0 To Factions - 1
                w.Write(CByte((i + j) Mod 8 Or (i + j) Mod 4 << 4))
            Next
            w.Write(CByte(i)) : w.Write(CUShort(100)) : w.Write(CByte((i Mod 2) << 4 Or i Mod 11)) : w.Write(CUShort(50))
            w.Write(New Byte() {50, 0, CByte((i + 1) Mod Factions), 255, CByte(i Mod 6), CByte((i + 1) Mod Castles)})
        Next
        w.Write(New Byte(25) {})
        For i As Integer = 0 To Samurai - 1
            w.Write(SamuraiRecord(i, i + s))
        Next
        w.Write(CByte(0))
        For i As Integer = 0 To Castles - 1
            w.Write(Fixed(Name(i) & "城", 9)) : w.Write(New Byte() {CByte(i), CByte(i Mod Factions), 50, 50})
            w.Write(CUShort(100 + s)) : w.Write(CUShort(200)) : w.Write(New Byte() {1, 1}) : w.Write(CUShort(500))
            w.Write(New Byte() {60, CByte(i Mod 4 Or (i Mod 2) << 7), 30})
        Next
        For i As Integer = 0 To Castles - 1
            w.Write(New Byte() {40, 40}) : w.Write(CUShort(90)) : w.Write(CUShort(180)) : w.Write(New Byte() {1, 1})
            w.Write(CUShort(400)) : w.Write(CByte(50))
        Next
        w.Write(CByte(0)) : w.Write(CUShort(CastleCell(0))) : w.Write(CUShort(8)) : w.Write(CUShort(8))
        Return Bytes(w)
    End Function

    ''' <summary>
    ''' A 71-byte warrior; warrior i lives in castle i Mod 123 and serves that castle's faction.
    ''' </summary>
    Private Function SamuraiRecord(ByVal i As Integer, ByVal n As Integer) As Byte()
        Dim w As New BinaryWriter(New MemoryStream)
        Dim home As Integer = i Mod Castles
        Dim title As Integer = i Mod 7
        w.Write(Fixed(Given(n Mod Given.Length), 7)) : w.Write(Fixed(Family(n Mod Family.Length) & "野", 7))
        w.Write(CUShort(i Mod &HD0))
        For j As Integer = 0 To 2
            w.Write(CUShort(CastleCell(home))) : w.Write(CByte(8)) : w.Write(CByte(8))
        Next
        w.Write(CByte(20)) : w.Write(New Byte(4) {}) : w.Write(CByte(20)) : w.Write(New Byte(4) {})
        w.Write(New Byte() {CByte(home Mod Factions), CByte(home), CByte(title)})
        w.Write(CUShort(If(title > 0, 80 << (title - 1), 0))) : w.Write(CUShort(100)) : w.Write(CByte(1))
        w.Write(CUShort(200)) : w.Write(CByte(2))
        w.Write(New Byte() {CByte(40 + i Mod 50), CByte(50 + i Mod 40), 60, 70, CByte(30 + i Mod 60), 20})
        w.Write(CUShort(i * 7919 And &HFFFF))
        w.Write(New Byte() {100, CByte(If(title > 0, Math.Min(200, 5 << (title - 1)), 0)), 21, 0})
        w.Write(CUShort(100)) : w.Write(New Byte() {1, 1, 50, 0, 0, CByte(i Mod 256)})
        Return Bytes(w)
    End Function

    ''' <summary>
    ''' A 16-byte item: owners below 300 are warriors, from 300 up celebrities.
    ''' </summary>
    Private Function ItemRecord(ByVal i As Integer, ByVal n As Integer) As Byte()
        Dim w As New BinaryWriter(New MemoryStream)
        w.Write(Fixed(Name(n) & "刀", 11)) : w.Write(CByte(10 + i))
        w.Write(CUShort(If(i Mod 3 = 1, 300 + i Mod 20, i)))
        w.Write(CByte((i Mod 5) << 5 Or (i Mod 2) << 4 Or i Mod 16)) : w.Write(CByte(i Mod 19))
        Return Bytes(w)
    End Function

    Private Function Menu(ByVal v_Items As String) As Byte()
        Dim aItem() As String = Split(v_Items, "|")
        Dim w As New BinaryWriter(New MemoryStream)
        Dim nCol As Integer = 0
        For Each s As String In aItem
            nCol = Math.Max(nCol, Enc(s, False).Length)
        Next
        w.Write(CByte(nCol)) : w.Write(CByte(aItem.Length))
        For Each s As String In aItem
            w.Write(Enc(s, True))
        Next
        Return Bytes(w)
    End Function

    ''' <summary>
    ''' An offset table (UInt32 or UInt16) whose first offset is its own size, then the pieces.
    ''' </summary>
    Private Function Lumps(ByVal v_Lump As List(Of Byte()), ByVal v_Size As Integer) As Byte()
        Dim w As New BinaryWriter(New MemoryStream)
        Dim nPos As Integer = v_Lump.Count * v_Size
        For Each b As Byte() In v_Lump
            If v_Size = 4 Then w.Write(CUInt(nPos)) Else w.Write(CUShort(nPos))
            nPos += b.Length
        Next
        For Each b As Byte() In v_Lump
            w.Write(b)
        Next
        Return Bytes(w)
    End Function

    ''' <summary>
    ''' Pictures of three bit planes (3 bytes to 8 pixels), each a plain colour.
    ''' </summary>
    Private Function Planes(ByVal v_Pixels As Integer, ByVal v_Count As Integer) As Byte()
        Dim w As New BinaryWriter(New MemoryStream)
        For i As Integer = 0 To v_Count - 1
            Dim c As Integer = 1 + i Mod 7
            For j As Integer = 1 To v_Pixels \ 8
                w.Write(New Byte() {CByte((c And 1) * 255), CByte((c >> 1 And 1) * 255), CByte((c >> 2 And 1) * 255)})
            Next
        Next
        Return Bytes(w)
    End Function

    ' Size of one compressed 64x48 picture: the two sizes and 96 two-byte runs.
    Const PackedSize As Integer = 4 + 64 * 48 \ 16

    ''' <summary>
    ''' Compressed pictures of 64x48: width, height, then literal runs of eight 4-pixel groups.
    ''' </summary>
    Private Function Packed(ByVal v_Count As Integer) As Byte()
        Dim w As New BinaryWriter(New MemoryStream)
        For i As Integer = 0 To v_Count - 1
            Dim c As Integer = 1 + i Mod 7
            w.Write(CUShort(64)) : w.Write(CUShort(48))
            For j As Integer = 1 To 64 * 48 \ 32
                w.Write(CByte(&H70 Or (c >> 2 And 1) * 15)) : w.Write(CByte((c And 1) * 15 Or (c >> 1 And 1) * &HF0))
            Next
        Next
        Return Bytes(w)
    End Function

    ''' <summary>
    ''' 512-byte blocks of eighteen 16x14 glyphs (28 bytes), each a hollow box, and 8 spare bytes.
    ''' </summary>
    Private Function Glyphs(ByVal v_Blocks As Integer) As Byte()
        Dim aBuf(v_Blocks * 512 - 1) As Byte
        For b As Integer = 0 To v_Blocks - 1
            For g As Integer = 0 To 17
                For r As Integer = 0 To 13
                    Dim o As Integer = b * 512 + g * 28 + r * 2
                    aBuf(o) = CByte(If(r = 0 Or r = 13, &HFF, &H80))
                    aBuf(o + 1) = CByte(If(r = 0 Or r = 13, &HFF, &H1))
                Next
            Next
        Next
        Return aBuf
    End Function

    Private Function TownCell(ByVal i As Integer) As Integer
        Return (i \ 9) * 3 * 27 + (i Mod 9) * 3
    End Function

    Private Function CastleCell(ByVal i As Integer) As Integer
        Return 162 + i
    End Function

    Private Function Name(ByVal i As Integer) As String
        Return Family(i Mod Family.Length) & Given((i \ Family.Length) Mod Given.Length)
    End Function

    Private Function Names(ByVal v_Count As Integer, ByVal v_Suffix As String, ByVal v_First As Integer) As String()
        Dim a(v_Count - 1) As String
        For i As Integer = 0 To v_Count - 1
            a(i) = Name(v_First + i) & v_Suffix
        Next
        Return a
    End Function

    Private Function Words(ByVal v_Count As Integer, ByVal v_Tag As String, ByVal v_First As Integer) As String
        Return Join(Names(v_Count, v_Tag, v_First), "|")
    End Function

    ''' <summary>
    ''' The game's text code: ASCII as is, every other character its two-byte code from the table.
    ''' </summary>
    Private Function Enc(ByVal s As String, ByVal v_Zero As Boolean) As Byte()
        Dim a As New List(Of Byte)
        For Each c As Char In s
            If AscW(c) < &H80 Then
                a.Add(CByte(AscW(c)))
            Else
                a.Add(CByte(aCode(c) >> 8)) : a.Add(CByte(aCode(c) And &HFF))
            End If
        Next
        If v_Zero Then a.Add(0)
        Return a.ToArray
    End Function

    Private Function Fixed(ByVal s As String, ByVal v_Len As Integer) As Byte()
        Dim a(v_Len - 1) As Byte
        Dim b() As Byte = Enc(s, False)
        Array.Copy(b, a, Math.Min(b.Length, v_Len - 1))
        Return a
    End Function

    Private Function Bytes(ByVal w As BinaryWriter) As Byte()
        Return CType(w.BaseStream, MemoryStream).ToArray
    End Function

    Private Sub Put(ByVal v_Pos As Integer, ByVal v_Bytes() As Byte)
        Array.Copy(v_Bytes, 0, exe, v_Pos, v_Bytes.Length)
    End Sub

    Private Sub Put(ByVal v_Pos As Integer, ByVal w As BinaryWriter)
        Put(v_Pos, Bytes(w))
        w.BaseStream.SetLength(0)
    End Sub

    Private Sub Keep(ByVal v_Dir As String, ByVal v_File As String, ByVal w As BinaryWriter)
        File.WriteAllBytes(Path.Combine(v_Dir, v_File), Bytes(w))
    End Sub
End Module
