Imports System.IO

''' <summary>
''' The file formats under the jobs: the text code, string tables, lump files, menus, messages and
''' the player record.
''' </summary>
Public Class FormatTests
    Public Sub New()
        ' The test framework makes a new instance for each test, so each test starts from a
        ' freshly written game folder and finds none of the edits an earlier test saved.
        Game.Fresh()
    End Sub

    <Fact>
    Public Sub LoadSysReadsTheGameFolder()
        Assert.Equal(Game.Dir & "\", mTaiKou.GameDir)
        Assert.Equal(17, mTaiKou.aTownName.Count)
        ' The town table is filled from Names(Towns, "", 60), so town 0 is Name(60): Family(60 Mod
        ' 20 = 0) is 東 and Given((60 \ 20) Mod 22 = 3) is 丁.
        Assert.Equal("東丁", mTaiKou.aTownName(0))
        Assert.Equal(61, mTaiKou.aLabel(1).Year)
        ' Save slot 1 is User(1), so warrior 0 comes from SamuraiRecord(0, 1): the given name is
        ' Given(1), 乙, and the family name is Family(1) & "野", 西野.
        Assert.Equal("乙西野", mTaiKou.aUser(1).aSamurai(0).sFull)
        Assert.Equal(mTaiKou.save_dat, mTaiKou.aUser(5).File)
        Assert.Equal(mTaiKou.main_exe, mTaiKou.aUser(0).File)
    End Sub

    <Fact>
    Public Sub TextCodeRoundTripsTableCharactersAndAscii()
        Dim b() As Byte = mText.Encode("東A1城")
        ' There are two bytes each for 東 and 城, one each for A and 1, and the closing zero, which
        ' makes 7.
        Assert.Equal(7, b.Length)
        Assert.True(b(0) >= &H80)
        Assert.Equal(New Byte() {&H41, &H31}, New Byte() {b(2), b(3)})
        Assert.Equal(0, b(6))
        Assert.Equal("東A1城", mText.Decode(b))
        ' From..to is inclusive, and to = 0 runs to the end; a zero byte ends the text.
        Assert.Equal("東A1城", mText.Decode(b, 0, 0))
        Assert.Equal("A1", mText.Decode(b, 2, 3))
        Assert.Equal(New Byte() {0}, mText.Encode(Nothing))
    End Sub

    <Fact>
    Public Sub TextCodeCutsAtAWholeCharacterToFitABuffer()
        Dim buf() As Byte = {9, 9, 9, 9, 9, 9}
        ' Five bytes are free before the last zero: "A東西" takes exactly five.
        mText.Encode("A東西南", buf)
        Assert.Equal("A東西", mText.Decode(buf))
        Assert.Equal(0, buf(5))
        ' Four free bytes cannot hold half of 西: it is dropped and the rest is zero.
        mText.Encode("A東西", buf, 1, 5)
        Assert.Equal(&H41, CInt(buf(0)))
        Assert.Equal("A東", mText.Decode(buf, 1, 5))
        Assert.Equal(New Byte() {0, 0}, New Byte() {buf(4), buf(5)})
    End Sub

    <Fact>
    Public Sub StringTableEditKeepsTheRangeSize()
        Dim ms As New MemoryStream(New Byte(15) {})
        Dim bw As New BinaryWriter(ms)
        ms.Seek(3, SeekOrigin.Begin)
        bw.Write(mText.Encode("AB"))
        bw.Write(mText.Encode("東"))
        bw.Write(mText.Encode("CDE"))
        ' Range 3..12 holds the three items, the last one ending on byte 12.
        Dim br As New BinaryReader(ms)
        ' The items are AB plus zero at 3..5, 東 plus zero at 6..8 and CDE plus zero at 9..12, so
        ' item 2 starts at 9 and has a length of 4 with its zero.
        Dim tab As New cStrTab(br, 3, 12, 0)
        Assert.Equal(3, tab.Count)
        Assert.Equal("東", tab(1))
        Assert.Equal(9, tab.From(2))
        Assert.Equal(4, tab.Length(2))
        tab(2) = "XYZUVW"
        ' A longer value is cut to the item's length less its zero, and a shorter one is padded
        ' with spaces, so every item keeps its bytes and the range keeps its size.
        Assert.Equal("XYZ", tab(2))
        tab(0) = "Q"
        Assert.Equal("Q ", tab(0))
        tab.Write(bw)
        Assert.Equal(New Byte() {0, 0, 0, &H51, &H20, 0}, ms.ToArray().Take(6).ToArray())
        Assert.Equal(New Byte() {&H58, &H59, &H5A, 0, 0, 0, 0}, ms.ToArray().Skip(9).ToArray())
    End Sub

    <Fact>
    Public Sub LumpsMenusAndMessagesWriteThenReadBack()
        ' Menu lump 2 was written from Words(3, "2", 2), so it has three items such as 南甲2. Each
        ' of these is 2 + 2 + 1 = 5 bytes, and the width stays 5 after the 3-byte 城A.
        Dim menu As New cMenu(mTaiKou.aLump(2).Buffer)
        menu.sItem(0) = "城A"
        Dim msg() As cMsg = cMsg.Read(cLump.Read(mTaiKou.message_dat)(4).Buffer)
        msg(1).Text = "B事件"

        Dim aLump() As cLump = cLump.Read(mTaiKou.menu_dat)
        aLump(2).Buffer = menu.Write()
        aLump(3).Buffer = cMsg.Write(msg)
        cLump.Write(mTaiKou.menu_dat, aLump)

        Dim back() As cLump = cLump.Read(mTaiKou.menu_dat)
        Assert.Equal(aLump.Length, back.Length)
        Dim menuBack As New cMenu(back(2).Buffer)
        Assert.Equal("城A", menuBack.sItem(0))
        Assert.Equal(3, menuBack.Row)
        Assert.Equal(5, menuBack.Column)
        Dim msgBack() As cMsg = cMsg.Read(back(3).Buffer)
        Assert.Equal(3, msgBack.Length)
        Assert.Equal("B事件", msgBack(1).Text)
        Assert.Equal(msg(2).Text, msgBack(2).Text)
    End Sub

    <Fact>
    Public Sub PlayerRecordWritesBackByteForByteAtItsOffset()
        Dim before() As Byte = Game.Bytes("save.dat")
        Dim user As cUser = mTaiKou.aUser(2)
        ' save.dat begins with 5 bytes and then five 4-byte labels, 25 bytes in all, and slot 2
        ' follows slot 1's 24314-byte record.
        Assert.Equal(25 + 24314, user.Offset)
        user.Money = 4321
        user.aSamurai(7).sFirst = "梅"
        Dim fs As New FileStream(user.File, FileMode.Open)
        fs.Seek(user.Offset, SeekOrigin.Begin)
        user.Write(New BinaryWriter(fs))
        Assert.Equal(user.Offset + 24314, fs.Position)
        fs.Close()

        Dim after() As Byte = Game.Bytes("save.dat")
        Dim changed As New List(Of Long)
        For i As Integer = 0 To before.Length - 1
            If before(i) <> after(i) Then changed.Add(i - user.Offset)
        Next
        ' Warrior 7 begins 7 * 71 bytes into the warrior block, and its given name fills the first
        ' 7 bytes.
        Dim firstName As Long = user.fSamurai - user.Offset + 7 * 71
        Assert.True(changed.All(Function(p) p = 40 Or p = 41 Or (p >= firstName And p < firstName + 7)))
        Assert.Contains(changed, Function(p) p >= firstName)
        ' In User, the fields before the money come to 12 + 4 + 2 + 6 + 2 + 3 + 7 + 2 + 2 = 40
        ' bytes, so the money is the UShort at bytes 40 and 41.
        Assert.Equal(4321, Game.UShortAt(after, user.Offset + 40))
    End Sub
End Class
