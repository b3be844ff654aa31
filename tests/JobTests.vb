Imports System.IO

''' <summary>
''' Each job of the main window's menus, run as a user does: open it from frmMain, edit, save, and
''' read the change back from the window and the file.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' The main window that every step of one test drives. xUnit creates a new instance of this
    ''' class for each test and disposes it afterwards, so no test reuses another test's window.
    ''' </summary>
    Private ReadOnly f As frmMain

    ''' <summary>
    ''' Runs before each test. Game.Fresh is called before Game.Main opens the window, and the fixed
    ''' values the tests assert are checked against that starting state.
    ''' </summary>
    Public Sub New()
        Game.Fresh()
        f = Game.Main()
    End Sub

    ''' <summary>
    ''' Runs after each test. The window is closed before Game.Done is called.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        Game.Done()
    End Sub

    <Fact>
    Public Sub StartListsTheSlotsAndShowsTheChosenRecord()
        ' The slot list has six entries. Index 0 is the new-game entry, and later entries show a
        ' date followed by a name, as index 1 does.
        Assert.Equal(6, f.cboUser.Items.Count)
        Assert.Equal("新游戏", f.cboUser.Items(0))
        Assert.Equal("1560年01月11日 北甲", f.cboUser.Items(1))
        ' Before any selection the fields show money 200. Choosing slot 3 loads 400 and year 1562,
        ' and going back to index 0 loads 100, so each change of selection reloads the fields.
        Assert.Equal(200D, f.numMoney.Value)
        f.cboUser.SelectedIndex = 3
        Assert.Equal(400D, f.numMoney.Value)
        Assert.Equal(1562D, f.numYear.Value)
        f.cboUser.SelectedIndex = 0
        Assert.Equal(100D, f.numMoney.Value)
    End Sub

    <Fact>
    Public Sub SaveWritesTheMainWindowBackIntoItsRecord()
        ' The file is read before any edit so that the byte-by-byte compare below can find every
        ' byte the save touched.
        Dim before() As Byte = Game.Bytes("save.dat")
        f.numMoney.Value = 123.4D
        f.chkNinja.Checked = False
        Game.Pick(2)
        Game.Click(f.txtWeather)
        ' Only the first two characters are replaced and the rest of the text is kept. After
        ' reloading, the text must begin with "AB " followed by a space.
        f.txtRev02.Text = "AB" & f.txtRev02.Text.Substring(2)
        f.mnuSave.PerformClick()

        Dim after() As Byte = Game.Bytes("save.dat")
        Dim changed As New List(Of Integer)
        ' Changed positions are stored relative to byte 25, the base used for all the record
        ' offsets below. The loop assumes the saved file is at least as long as the one read
        ' before.
        For i As Integer = 0 To before.Length - 1
            If before(i) <> after(i) Then changed.Add(i - 25)
        Next
        ' Exactly five bytes may differ. Money fills two of them (40 and 41), and the other edits
        ' account for 0, 8 and 2864; any other changed byte fails the test.
        Assert.Equal(New Integer() {0, 8, 40, 41, 2864}, changed.ToArray())
        ' Money is kept in tenths: 123.4 is written as the 16-bit value 1234 at record offset 40.
        Assert.Equal(1234, Game.UShortAt(after, 25 + 40))

        ' Loading the slot again must bring back every edited value. This shows that save and load
        ' agree on where each field lives.
        f.mnuLoad.PerformClick()
        Assert.Equal(123.4D, f.numMoney.Value)
        Assert.False(f.chkNinja.Checked)
        Assert.Equal("雨", f.txtWeather.Text)
        Assert.StartsWith("AB ", f.txtRev02.Text)
    End Sub

    <Fact>
    Public Sub TownStateIsSavedAndShownAgain()
        ' The handler is registered before the menu click that opens the dialog. It selects market
        ' row 3, sets its state to 9 and saves.
        Game.OnDialog(Of frmTownVar)(Sub(d)
                                         d.lvwMarket.Items(3).Selected = True
                                         d.numState.Value = 9
                                         d.btnSave.PerformClick()
                                     End Sub)
        f.mnuUserTown.PerformClick()
        ' One byte per row: row 3's state sits at fTownState + 3 of slot 1's record in the saved
        ' file.
        Assert.Equal(9, Game.Bytes("save.dat")(mTaiKou.aUser(1).fTownState + 3))
        ' This second handler applies to the next opening. It checks that the second column of row
        ' 3 shows the saved 9.
        Game.OnDialog(Of frmTownVar)(Sub(d) Assert.Equal("9", d.lvwMarket.Items(3).SubItems(1).Text))
        f.mnuUserTown.PerformClick()
    End Sub
    <Fact>
    Public Sub ItemIsRenamedTypedOwnedValuedAndSorted()
        ' Row 0 of slot 1 is the item edited, so its 16-byte record at user.fItem is what is read
        ' back below.
        Dim user As cUser = mTaiKou.aUser(1)
        Game.OnDialog(Of frmItemList)(
            Sub(d)
                d.lvwItem.Items(0).Selected = True
                ' The item dialog opens from the list's edit button. Inside it, the message-box
                ' answer and the owner picker handler are set up before the owner click that needs
                ' them.
                Game.OnDialog(Of frmItemItem)(
                    Sub(it)
                        it.txtName.Text = "新刀"
                        Game.Pick(3)
                        Game.Click(it.txtType)
                        Game.OnMsgBox("物主", DialogResult.No)
                        ' Picker row 4 becomes the owner. The list then shows sToff(4), and the
                        ' saved record holds 304.
                        Game.OnDialog(Of frmToff)(Sub(t)
                                                      t.lstToff.SelectedIndex = 4
                                                      t.btnSelect.PerformClick()
                                                  End Sub)
                        Game.Click(it.txtOwner)
                        it.numValue.Value = 7
                        it.btnSave.PerformClick()
                    End Sub)
                d.btnEdit.PerformClick()
                Assert.Equal("新刀", d.lvwItem.Items(0).SubItems(1).Text)
                Assert.Equal(mTaiKou.aItemType(3), d.lvwItem.Items(0).SubItems(3).Text)
                Assert.Equal(mTaiKou.sToff(4), d.lvwItem.Items(0).SubItems(2).Text)
                ' Price column, descending on the second click.
                Game.Raise(d.lvwItem, "OnColumnClick", New ColumnClickEventArgs(6))
                Game.Raise(d.lvwItem, "OnColumnClick", New ColumnClickEventArgs(6))
                ' "79 [4F]" gives the same number in decimal and in hex, since &H4F is 79. After
                ' the descending sort on the price column, that row comes first.
                Assert.Equal("79 [4F]", d.lvwItem.Items(0).Text)
            End Sub)
        f.mnuUserItem.PerformClick()
        Dim b() As Byte = Game.Bytes("save.dat")
        ' The 16-byte record is rebuilt from the file on disk at user.fItem rather than from
        ' memory, so the check covers what was actually written.
        Dim item As New cItem(New BinaryReader(New MemoryStream(b, CInt(user.fItem), 16)))
        Assert.Equal("新刀", item.sName)
        Assert.Equal(304, CInt(item.Owner))
        ' Type 3 matches Game.Pick(3), and value 7 matches the numValue edit.
        Assert.Equal(3, CInt(item(cItem.eAttrib.Type)))
        Assert.Equal(7, CInt(item(cItem.eAttrib.Value)))
    End Sub

    <Fact>
    Public Sub CelebrityNameJobAndLevelAreSaved()
        ' Celebrity entry 2 gets a new first name, job 4 from the picker, and level 9.
        Game.OnDialog(Of frmToff)(Sub(d)
                                      d.lstToff.SelectedIndex = 2
                                      d.txtFirst.Text = "茶"
                                      Game.Pick(4)
                                      Game.Click(d.txtJob)
                                      d.numLv.Value = 9
                                      d.btnSave.PerformClick()
                                      ' Saving rebuilds the list row, and its text must end with
                                      ' the new name followed by 先生.
                                      Assert.EndsWith("茶先生", CStr(d.lstToff.Items(2)))
                                  End Sub)
        f.mnuUserToff.PerformClick()
        Dim b() As Byte = Game.Bytes("save.dat")
        ' Celebrity records are 25 bytes long, so entry 2 starts at fToff + 50.
        Dim pos As Long = mTaiKou.aUser(1).fToff + 2 * 25
        ' The name takes the first 6 bytes of the record. Job is one byte at +17 and level one
        ' byte at +18.
        Assert.Equal("茶", mText.Decode(b, CInt(pos), CInt(pos + 6)))
        Assert.Equal(4, CInt(b(pos + 17)))
        Assert.Equal(9, CInt(b(pos + 18)))
    End Sub

    <Fact>
    Public Sub PrincessAndTheWifeEntryAreSaved()
        ' One opening saves two entries: entry 1 gets a name, amity and the beauty flag, then
        ' entry 29 gets title, advice and two flags. Each entry is saved with its own click.
        Game.OnDialog(Of frmGirl)(Sub(d)
                                      d.lstGirl.SelectedIndex = 1
                                      d.txtName.Text = "花姫"
                                      d.numAmity.Value = 77
                                      d.chkBeauty.Checked = True
                                      d.btnSave.PerformClick()
                                      Assert.EndsWith("花姫", CStr(d.lstGirl.Items(1)))
                                      d.lstGirl.SelectedIndex = 29
                                      Game.Pick(3)
                                      Game.Click(d.txtTitle)
                                      Game.Pick(2)
                                      Game.Click(d.txtAdvice)
                                      d.chkIdle.Checked = True
                                      d.chkEvade.Checked = True
                                      d.btnSave.PerformClick()
                                  End Sub)
        f.mnuUserGirl.PerformClick()
        Dim b() As Byte = Game.Bytes("save.dat")
        ' Records are 12 bytes long with the name in the first 6, so entry 1's name runs from
        ' fGirl + 12 to fGirl + 18.
        Dim pos As Long = mTaiKou.aUser(1).fGirl
        Assert.Equal("花姫", mText.Decode(b, CInt(pos + 12), CInt(pos + 18)))
        ' Amity is one byte at +10 of the record.
        Assert.Equal(77, CInt(b(pos + 12 + 10)))
        ' Byte +11 holds packed bits. The expected value keeps 37 and adds &H10 for the checked
        ' beauty box: 37 Or 16 = 53.
        Assert.Equal(37 Or &H10, CInt(b(pos + 12 + 11)))
        ' Entry 29's byte +11 packs title 3 in the low bits, advice 2 shifted left by four, and
        ' the two checked boxes as &HC0. Because << binds tighter than Or, the value is 3 + 32 +
        ' 192 = 227.
        Assert.Equal(3 Or 2 << 4 Or &HC0, CInt(b(pos + 29 * 12 + 11)))
    End Sub

    <Fact>
    Public Sub FactionValuesRankTitleAndPolicyAreSaved()
        Game.OnDialog(Of frmOrg)(
            Sub(d)
                ' Faction entry 2 is edited. The rank, title, action and policy come from
                ' Game.Pick before each field click.
                d.lstOrg.SelectedIndex = 2
                Game.Pick(3)
                Game.Click(d.txtRank)
                Game.Pick(1)
                Game.Click(d.txtTitle)
                ' The title text joins two tables: aOrgTitle2 at the picked index 1, then
                ' aOrgTitle1 at the index given by aTitleShift(2).
                Assert.Equal(mTaiKou.aOrgTitle2(1) & mTaiKou.aOrgTitle1(mTaiKou.aTitleShift(2)), d.txtTitle.Text)
                Game.Pick(2)
                Game.Click(d.txtAction)
                Game.Pick(3)
                Game.Click(d.txtPolicy)
                ' The target picker is set up before the target click, and castle row 7 is chosen.
                Game.OnDialog(Of frmCastleVar)(Sub(c)
                                                   c.lstCastleVar.SelectedIndex = 7
                                                   c.btnSelect.PerformClick()
                                               End Sub)
                Game.Click(d.txtTarget)
                ' Foreign entry 4 is selected before the marriage box is checked, so the flag
                ' lands on that entry.
                d.lvwForeign.Items(4).Selected = True
                d.chkMarry.Checked = True
                d.numDonate.Value = 555
                d.numGovern.Value = 66
                d.numTrust.Value = 77
                d.btnSave.PerformClick()
            End Sub)
        f.mnuUserOrg.PerformClick()
        Dim b() As Byte = Game.Bytes("save.dat")
        ' Faction records are 33 bytes long, so entry 2 starts at fOrg + 66.
        Dim pos As Long = mTaiKou.aUser(1).fOrg + 2 * 33
        ' Donation is a 16-bit value at +22, and governing is a 16-bit value at +25.
        Assert.Equal(555, Game.UShortAt(b, pos + 22))
        ' &H13 is the packed byte expected at +24 after the action and policy picks.
        Assert.Equal(&H13, CInt(b(pos + 24)))
        Assert.Equal(66, Game.UShortAt(b, pos + 25))
        ' Trust 77 is one byte at +27, followed by 2 at +28.
        Assert.Equal(New Byte() {77, 2}, New Byte() {b(pos + 27), b(pos + 28)})
        ' +32 holds 7, the castle row chosen in the target picker, and +31 holds 3.
        Assert.Equal(New Byte() {3, 7}, New Byte() {b(pos + 31), b(pos + 32)})
        ' Each foreign entry has its own byte starting at pos + 1. Entry 4's byte must have bit 8
        ' set once the marriage box is checked.
        Assert.Equal(8, b(pos + 1 + 4) And 8)
    End Sub

    <Fact>
    Public Sub WarriorViewsSortAndEditAreSaved()
        Dim user As cUser = mTaiKou.aUser(1)
        Game.OnDialog(Of frmSamuraiList)(
            Sub(d)
                ' Each of the six views must give every row exactly as many subitems as the view
                ' has columns.
                For v As Integer = 0 To 5
                    d.cboView.SelectedIndex = v
                    Assert.Equal(d.lvwSamurai.Columns.Count, d.lvwSamurai.Items(0).SubItems.Count)
                Next
                d.cboView.SelectedIndex = 0
                ' Two clicks on column 5 sort it descending, and the top row then shows aTitle(6).
                Game.Raise(d.lvwSamurai, "OnColumnClick", New ColumnClickEventArgs(5))
                Game.Raise(d.lvwSamurai, "OnColumnClick", New ColumnClickEventArgs(5))
                Assert.Equal(mTaiKou.aTitle(6), d.lvwSamurai.Items(0).SubItems(5).Text)
                ' Row 3 is opened for editing. aSamurai(3) gets its Over flag, DestX and CurAction
                ' further down, before the menu click, so the dialog sees those values here.
                Game.Choose(d.lvwSamurai, 3)
                Game.OnDialog(Of frmSamuraiItem)(
                    Sub(it)
                        ' A set Over flag is only shown: opening does not send the warrior home.
                        Assert.True(it.chkOver.Checked)
                        ' The 9 and the 3 checked here are the values placed on aSamurai(3) just
                        ' before the menu opened the list.
                        Assert.Equal(9D, it.numDestX.Value)
                        Assert.Equal(3, CInt(it.pSamurai.CurAction))
                        it.txtFirst.Text = "竹"
                        ' The face picker is set up before the picture click, and index 100
                        ' becomes the saved Pic.
                        Game.OnDialog(Of frmFace)(Sub(fc)
                                                      fc.numIndex.Value = 100
                                                      fc.btnSave.PerformClick()
                                                  End Sub)
                        Game.Click(it.picFace)
                        Game.OnDialog(Of frmOrg)(Sub(o)
                                                     o.lstOrg.SelectedIndex = 5
                                                     o.btnSelect.PerformClick()
                                                 End Sub)
                        Game.Click(it.txtOrg)
                        Game.OnDialog(Of frmCastleVar)(Sub(c)
                                                           c.lstCastleVar.SelectedIndex = 9
                                                           c.btnSelect.PerformClick()
                                                       End Sub)
                        Game.Click(it.txtHome)
                        Game.Pick(4)
                        Game.Click(it.txtTitle)
                        it.numRifleLv.Value = 3
                        Game.Pick(17)
                        Game.Click(it.txtTask)
                        ' The same list form serves as the warrior picker. The extra text argument
                        ' tells this opening apart from the list window already open, and row 12
                        ' becomes the target value.
                        Game.OnDialog(Of frmSamuraiList)(Sub(s)
                                                             Game.Choose(s.lvwSamurai, 12)
                                                             s.btnSelect.PerformClick()
                                                         End Sub, "选择武将")
                        Game.Click(it.txtTarget)
                        it.btnSave.PerformClick()
                    End Sub)
                ' The list reopens the chosen row through its edit button. After the dialog
                ' closes, the selected row shows the new first name joined to the unchanged last
                ' name.
                d.btnEdit.PerformClick()
                Assert.Equal("竹" & user.aSamurai(3).sLast, d.lvwSamurai.SelectedItems(0).SubItems(1).Text)
            End Sub)
        ' These values are set after the handler is registered but before the menu click, so they
        ' are already in memory when the edit dialog opens and shows them.
        With user.aSamurai(3)
            .vTask(cSamurai.eTask.Over) = 1
            .DestX = 9
            .CurAction = 3
        End With
        f.mnuUserSamurai.PerformClick()
        Dim b() As Byte = Game.Bytes("save.dat")
        ' Warrior records are 71 bytes long, so warrior 3 is read from the saved file at fSamurai
        ' + 213.
        Dim s3 As New cSamurai(New BinaryReader(New MemoryStream(b, CInt(user.fSamurai + 3 * 71), 71)))
        Assert.Equal("竹", s3.sFirst)
        Assert.Equal(100, CInt(s3.Pic))
        ' Org 5, home 9 and title 4 match the picker rows and Game.Pick(4).
        Assert.Equal(New Integer() {5, 9, 4}, New Integer() {s3.Org, s3.Home, s3.Title})
        Assert.Equal(640, CInt(s3.Trust))
        Assert.Equal(3, CInt(s3.vSkill(cSamurai.eSkill.Rifle)))
        Assert.Equal(17, CInt(s3.vTask(cSamurai.eTask.Type)))
        ' Target value 12 is the row chosen in the warrior picker, and task type 17 comes from
        ' Game.Pick(17).
        Assert.Equal(12, CInt(s3.vTarget(cSamurai.eTarget.Value)))
        ' SrcMap follows the home castle: it must equal the map of fixed castle 9, the row picked
        ' for home.
        Assert.Equal(CInt(mTaiKou.aCastleFix(9).Map), CInt(s3.SrcMap))
    End Sub

    <Fact>
    Public Sub CastleAndItsSpyRecordAreSaved()
        Dim user As cUser = mTaiKou.aUser(1)
        Game.OnDialog(Of frmCastleVar)(
            Sub(d)
                ' Castle entry 4 is edited. The head is warrior row 8 and the faction is org row
                ' 6, both set through pickers registered before their clicks.
                d.lstCastleVar.SelectedIndex = 4
                d.txtName.Text = "新城"
                d.numMoney.Value = 5000
                d.numSpyMoney.Value = 3000
                d.chkCapital.Checked = True
                Game.OnDialog(Of frmSamuraiList)(Sub(s)
                                                     Game.Choose(s.lvwSamurai, 8)
                                                     s.btnSelect.PerformClick()
                                                 End Sub, "选择武将")
                Game.Click(d.txtHead)
                Game.OnDialog(Of frmOrg)(Sub(o)
                                             o.lstOrg.SelectedIndex = 6
                                             o.btnSelect.PerformClick()
                                         End Sub)
                Game.Click(d.txtOrg)
                d.btnSave.PerformClick()
                Assert.EndsWith("新城", CStr(d.lstCastleVar.Items(4)))
            End Sub)
        f.mnuUserCastle.PerformClick()
        Dim b() As Byte = Game.Bytes("save.dat")
        ' Castle records are 24 bytes long, so entry 4 starts at fCastleVar + 96. The name takes
        ' its first 8 bytes.
        Dim pos As Long = user.fCastleVar + 4 * 24
        Assert.Equal("新城", mText.Decode(b, CInt(pos), CInt(pos + 8)))
        ' Head is at +9 and faction at +10.
        Assert.Equal(New Byte() {8, 6}, New Byte() {b(pos + 9), b(pos + 10)})
        ' Money is kept in tenths, so 5000 is saved as the 16-bit value 500 at +13.
        Assert.Equal(500, Game.UShortAt(b, pos + 13))
        ' The capital box sets bit &H80 of byte +22.
        Assert.Equal(&H80, b(pos + 22) And &H80)
        ' Spy records of 11 bytes follow the 123 castle records. Entry 4's spy money is at
        ' fCastleVar + 2952 + 44 + 2, in tenths, so 3000 is saved as 300.
        Assert.Equal(300, Game.UShortAt(b, user.fCastleVar + 123 * 24 + 4 * 11 + 2))
    End Sub

    <Fact>
    Public Sub StringIsSavedInItsRangeOfMainExe()
        Game.OnDialog(Of frmStrTab)(Sub(d)
                                        ' String table 2, entry 1 is replaced with a two-character
                                        ' text.
                                        d.lstStrTab.SelectedIndex = 2
                                        d.lvwStrTab.Items(1).Selected = True
                                        d.txtText.Text = "森林"
                                        d.btnSave.PerformClick()
                                    End Sub)
        f.mnuText.PerformClick()
        Dim b() As Byte = Game.Bytes("main.exe")
        ' aTownName reflects the same range of the exe: entry 1 starts 5 bytes past the range
        ' start &H62171.
        Dim from As Integer = mTaiKou.aTownName.From(1)
        Assert.Equal(&H62171 + 5, from)
        ' Two characters encode to 4 bytes, and a zero byte must end the string.
        Assert.Equal("森林", mText.Decode(b, from, from + 4))
        Assert.Equal(0, CInt(b(from + 4)))
        ' Reading the range &H62171 to &H621C7 afresh from the saved file must still yield 17
        ' strings.
        Assert.Equal(17, New cStrTab(New BinaryReader(New MemoryStream(b)), &H62171, &H621C7, 0).Count)
    End Sub

    <Fact>
    Public Sub MenuItemIsSavedAndTheFileReadsBack()
        Game.OnDialog(Of frmMenu)(Sub(d)
                                      d.lstMenu.SelectedIndex = 5
                                      d.lvwText.Items(1).Selected = True
                                      d.txtItem.Text = "城"
                                      d.btnSave.PerformClick()
                                  End Sub)
        f.mnuMenu.PerformClick()
        ' The whole menu file is read back from disk into its lumps.
        Dim back() As cLump = cLump.Read(mTaiKou.menu_dat)
        ' Lump 5 item 1 holds the new text, and lump 41, which was not edited, still has its 4
        ' items.
        Assert.Equal("城", New cMenu(back(5).Buffer).sItem(1))
        Assert.Equal(4, New cMenu(back(41).Buffer).sItem.Length)
    End Sub

    <Fact>
    Public Sub MessageIsSavedAndTheFileReadsBack()
        Game.OnDialog(Of frmMsg)(Sub(d)
                                     d.lstLump.SelectedIndex = 3
                                     d.lvwMsg.Items(2).Selected = True
                                     d.txtMsg.Text = "事件"
                                     d.btnSave.PerformClick()
                                 End Sub)
        f.mnuMsg.PerformClick()
        ' The message file is read back from disk into its lumps.
        Dim back() As cLump = cLump.Read(mTaiKou.message_dat)
        ' Lump 3 message 2 holds the new text, and lump 59, which was not edited, still reads as 3
        ' messages.
        Assert.Equal("事件", cMsg.Read(back(3).Buffer)(2).Text)
        Assert.Equal(3, cMsg.Read(back(59).Buffer).Length)
    End Sub

    <Fact>
    Public Sub SpareItemIsSavedInTitemDat()
        Game.OnDialog(Of frmItemList)(Sub(d)
                                          d.lvwItem.Items(2).Selected = True
                                          Game.OnDialog(Of frmItemItem)(Sub(it)
                                                                            it.txtName.Text = "宝刀"
                                                                            it.numPrice.Value = 99
                                                                            it.btnSave.PerformClick()
                                                                        End Sub)
                                          d.btnEdit.PerformClick()
                                      End Sub, "候补物品 TITEM.DAT")
        f.mnuSysItem.PerformClick()
        Dim b() As Byte = Game.Bytes("titem.dat")
        ' The file keeps its 20 records of 16 bytes after the save.
        Assert.Equal(20 * 16, b.Length)
        ' Entry 2 starts at byte 32. Its name takes 10 bytes, and the price is one byte at +11.
        Assert.Equal("宝刀", mText.Decode(b, 32, 42))
        Assert.Equal(99, CInt(b(32 + 11)))
    End Sub

    <Fact>
    Public Sub SpareWarriorIsSavedInTbsDat()
        Game.OnDialog(Of frmSamuraiList)(Sub(d)
                                             Game.Choose(d.lvwSamurai, 1)
                                             Game.OnDialog(Of frmSamuraiItem)(Sub(it)
                                                                                  it.txtLast.Text = "林"
                                                                                  it.numSword.Value = 88
                                                                                  Game.Pick(4)
                                                                                  Game.Click(it.txtOrg)
                                                                                  ' The org field shows sOrg for the picked index, and
                                                                                  ' the same index 4 is saved as Org.
                                                                                  Assert.Equal(mTaiKou.sOrg(4), it.txtOrg.Text)
                                                                                  it.btnSave.PerformClick()
                                                                              End Sub)
                                             d.btnEdit.PerformClick()
                                         End Sub, "候补武将 TBS.DAT")
        f.mnuSysSamurai.PerformClick()
        ' Spare warriors use the same 71-byte layout, so entry 1 is read from byte 71 of tbs.dat.
        Dim s1 As New cSamurai(New BinaryReader(New MemoryStream(Game.Bytes("tbs.dat"), 71, 71)))
        Assert.Equal("林", s1.sLast)
        Assert.Equal(88, CInt(s1.Sword))
        Assert.Equal(4, CInt(s1.Org))
    End Sub

    <Fact>
    Public Sub FixedCastleIsSaved()
        ' Fixed castle entry 3 is edited. Double-clicking link row 0 opens the castle picker, and
        ' row 50 becomes that link.
        Game.OnDialog(Of frmCastleFix)(Sub(d)
                                           d.lstCastleFix.SelectedIndex = 3
                                           d.numMap.Value = 300
                                           d.numX.Value = 9
                                           d.numY.Value = 10
                                           d.numCitizen.Value = 1
                                           d.numProduct.Value = 22
                                           d.numLimit.Value = 2
                                           d.lvwLink.Items(0).Selected = True
                                           Game.OnDialog(Of frmCastleVar)(Sub(c)
                                                                              c.lstCastleVar.SelectedIndex = 50
                                                                              c.btnSelect.PerformClick()
                                                                          End Sub)
                                           Game.Raise(d.lvwLink, "OnDoubleClick", EventArgs.Empty)
                                           d.btnSave.PerformClick()
                                       End Sub)
        f.mnuSysCastle.PerformClick()
        Dim b() As Byte = Game.Bytes("main.exe")
        ' Fixed castle records are 9 bytes long in main.exe from &H63852, so entry 3 starts 27
        ' bytes in.
        Dim cf As New cCastleFix(New BinaryReader(New MemoryStream(b, &H63852 + 3 * 9, 9)))
        Assert.Equal(50, CInt(cf.aLink(0)))
        Assert.Equal(New Integer() {300, 9, 10}, New Integer() {cf.Map, cf.X, cf.Y})
        Assert.Equal(1, CInt(cf(cCastleFix.eAttrib.Citizen)))
        ' Product shown as 22 is stored as 4. Limit 2 and citizen 1 are stored as entered.
        Assert.Equal(4, CInt(cf(cCastleFix.eAttrib.Product)))
        Assert.Equal(2, CInt(cf(cCastleFix.eAttrib.Limit)))
        Game.OnDialog(Of frmCastleFix)(Sub(d)
                                           d.lstCastleFix.SelectedIndex = 3
                                           ' On reopening, the stored 4 is shown as 22 again.
                                           Assert.Equal(New Decimal() {22, 2}, New Decimal() {d.numProduct.Value, d.numLimit.Value})
                                           ' NumericUpDown throws ArgumentOutOfRangeException for
                                           ' a value outside its Minimum..Maximum, so 5 lies
                                           ' outside the range the product control allows.
                                           Assert.Throws(Of ArgumentOutOfRangeException)(Sub() d.numProduct.Value = 5)
                                       End Sub)
        f.mnuSysCastle.PerformClick()
    End Sub

    <Fact>
    Public Sub GateFollowsItsTownAndIsSaved()
        Game.OnDialog(Of frmGate)(Sub(d)
                                      d.lstTown.SelectedIndex = 2
                                      d.numTownMap.Value = 16
                                      ' Changing the map to 16 makes the town text follow, to
                                      ' aTownName(5).
                                      Assert.Equal(mTaiKou.aTownName(5), d.txtTown.Text)
                                      d.numWideX.Value = 7
                                      d.btnSave.PerformClick()
                                  End Sub)
        f.mnuGate.PerformClick()
        Dim b() As Byte = Game.Bytes("main.exe")
        ' Gate records are 8 bytes long from &H674DA, so entry 2 starts 16 bytes in. Its width is
        ' one byte at +2 and its map a 16-bit value at +4.
        Assert.Equal(7, CInt(b(&H674DA + 2 * 8 + 2)))
        Assert.Equal(16, Game.UShortAt(b, &H674DA + 2 * 8 + 4))
    End Sub

    <Fact>
    Public Sub TownMapHorsePriceAndYieldAreSaved()
        Game.OnDialog(Of frmTownFix)(Sub(d)
                                         d.lvwTown.Items(4).Selected = True
                                         d.numMap.Value = 200
                                         d.numPrice.Value = 77
                                         d.numProduct.Value = 300
                                         d.btnSave.PerformClick()
                                     End Sub)
        f.mnuSysTown.PerformClick()
        Dim b() As Byte = Game.Bytes("main.exe")
        ' The map is a 16-bit value at &H63280 + 756 + 8.
        Assert.Equal(200, Game.UShortAt(b, &H63280 + 756 + 8))
        ' Price and yield sit in separate one-byte tables, each at index 4. Yield 300 is stored as
        ' 6.
        Assert.Equal(New Byte() {77, 6}, New Byte() {b(&H65D98 + 4), b(&H65688 + 4)})
    End Sub

    <Fact>
    Public Sub ShopOwnerAndPlaceAreSaved()
        Game.OnDialog(Of frmSite)(Sub(d)
                                      d.lstSite.SelectedIndex = 3
                                      Game.Pick(5)
                                      Game.Click(d.txtType)
                                      ' The owner text comes from aSiteOwner at the picked index,
                                      ' and a background picture must be shown.
                                      Assert.Equal(mTaiKou.aSiteOwner(5), d.txtType.Text)
                                      Assert.NotNull(d.picBg.Image)
                                      d.numMap.Value = 6
                                      ' Map 6 makes the location text follow, to aTownName(2).
                                      Assert.Equal(mTaiKou.aTownName(2), d.txtLocate.Text)
                                      d.btnSave.PerformClick()
                                  End Sub)
        f.mnuSite.PerformClick()
        Dim b() As Byte = Game.Bytes("main.exe")
        ' Site records are 5 bytes long from &H635A8, so entry 3 starts at +15: the owner byte,
        ' then the 16-bit map.
        Assert.Equal(5, CInt(b(&H635A8 + 3 * 5)))
        Assert.Equal(6, Game.UShortAt(b, &H635A8 + 3 * 5 + 1))
    End Sub

    <Fact>
    Public Sub EveryPictureFileShowsItsPictures()
        Game.OnDialog(Of frmGraph)(Sub(d)
                                       ' Every file in the combo must list at least one picture
                                       ' and show one; the file name is passed as the failure
                                       ' message.
                                       For i As Integer = 0 To d.cboFile.Items.Count - 1
                                           d.cboFile.SelectedIndex = i
                                           Assert.True(d.lstMain.Items.Count > 0, CStr(d.cboFile.Text))
                                           Assert.NotNull(d.picMain.Image)
                                       Next
                                   End Sub)
        f.mnuGraph.PerformClick()
    End Sub

    <Fact>
    Public Sub CastleDefenceLevelsAreSaved()
        Game.OnDialog(Of frmCastleDef)(Sub(d)
                                           d.numLv2.Value = 99
                                           d.btnSave.PerformClick()
                                       End Sub)
        f.mnuCastleDef.PerformClick()
        ' The four defence levels are consecutive bytes at &H67890. Lv2 is the third, and the
        ' other three must keep 10, 20 and 40.
        Assert.Equal(New Byte() {10, 20, 99, 40}, Game.Bytes("main.exe").Skip(&H67890).Take(4).ToArray())
    End Sub

    <Fact>
    Public Sub ItemDonationsAreSaved()
        Game.OnDialog(Of frmItemDonate)(Sub(d)
                                            d.numType3.Value = 1234
                                            d.btnSave.PerformClick()
                                        End Sub)
        f.mnuItemDonate.PerformClick()
        ' Donations are 16-bit values, so type 3 sits at &H6588A + 6.
        Assert.Equal(1234, Game.UShortAt(Game.Bytes("main.exe"), &H6588A + 6))
    End Sub

    <Fact>
    Public Sub PatchPointsAreSavedAndTheDataFilesFollow()
        Game.OnDialog(Of frmPgm)(Sub(d)
                                     ' The unaltered exe shows no warning.
                                     Assert.False(d.lblWarn.Visible)
                                     d.numSamurai.Value = 52
                                     d.numItem.Value = 18
                                     d.chkBribe.Checked = True
                                     d.btnSave.PerformClick()
                                 End Sub)
        f.mnuPgm.PerformClick()
        Dim b() As Byte = Game.Bytes("main.exe")
        ' The warrior count is a 16-bit value at &H15168 + 4, the item count one byte at &H151CC +
        ' 4, and the bribe box writes &H40 at &H452CD + 4.
        Assert.Equal(52, Game.UShortAt(b, &H15168 + 4))
        Assert.Equal(New Byte() {18, &H40}, New Byte() {b(&H151CC + 4), b(&H452CD + 4)})
        ' Both data files are resized to the new counts: 52 warriors of 71 bytes, and 18 items of
        ' 16 bytes instead of 20.
        Assert.Equal(52 * 71, Game.Bytes("tbs.dat").Length)
        Assert.Equal(18 * 16, Game.Bytes("titem.dat").Length)

        ' With one byte of the saved exe zeroed and written back, the dialog must show its warning
        ' and hide the save button.
        b(&H2CFB0) = 0
        File.WriteAllBytes(mTaiKou.main_exe, b)
        Game.OnDialog(Of frmPgm)(Sub(d)
                                     Assert.True(d.lblWarn.Visible)
                                     Assert.False(d.btnSave.Visible)
                                 End Sub)
        f.mnuPgm.PerformClick()

        ' A file that ends inside a signature is not valid.
        Dim cut As String = Path.Combine(Game.Dir, "cut.exe")
        ' The copy keeps only the bytes up to &H15106 + 2.
        File.WriteAllBytes(cut, b.Take(&H15106 + 2).ToArray())
        Assert.False(cChgPnt.FileValid(cut, {New cChgPnt(&H15106, &H81, &H3E, &H66, &H0, 2)}))
    End Sub

    <Fact>
    Public Sub TextEncodesDecodesAndShowsAGlyph()
        Game.OnDialog(Of frmTransfer)(Sub(d)
                                          d.txtText.Text = "東A"
                                          d.btnEncode.PerformClick()
                                          ' Encode fills the code box with the hex of
                                          ' mText.Encode. The text box is then emptied, so the
                                          ' text produced by decode can only come from the code.
                                          Assert.Equal(Byte2Hex(mText.Encode("東A")), d.txtCode.Text)
                                          d.txtText.Text = ""
                                          d.btnDecode.PerformClick()
                                          Assert.Equal("東A", d.txtText.Text)
                                          Dim code() As Byte = mText.Encode("東")
                                          ' numChar takes both bytes as one number: the first byte
                                          ' times 256 plus the second.
                                          d.numChar.Value = code(0) * 256 + code(1)
                                          Assert.NotNull(d.picChar.Image)

                                          ' Lead bytes &H83 and &H94, and &H90 and &H91, have glyphs of their own: the ones of
                                          ' &H8381 and &H9081 are blanked.
                                          Dim pat() As Byte = Game.Bytes("1.pat")
                                          For Each lead As Integer In {&H83, &H90}
                                              ' The glyph index for second byte &H81 is (lead -
                                              ' &H81) * 188 + 653. For lead &H83 that gives 1029,
                                              ' and for &H90 it gives 3473.
                                              Dim idx As Integer = (lead - &H81) * 188 + &H81 - 128 + 653 - 1
                                              ' Glyphs are 28 bytes each, with 8 more bytes after
                                              ' every 18 glyphs. Glyph 1029 starts at 28 * 1029 +
                                              ' 57 * 8 = 29268, and its 28 bytes are cleared.
                                              Array.Clear(pat, 28 * idx + (idx \ 18) * 8, 28)
                                          Next
                                          ' The cleared font file is written before the characters
                                          ' are chosen, and the checks below rely on the pictures
                                          ' being drawn from it.
                                          File.WriteAllBytes(mTaiKou.pat_1, pat)
                                          d.numChar.Value = &H8381
                                          ' Pixel (0,1) of a cleared glyph serves as the reference
                                          ' blank colour.
                                          Dim blank As Color = CType(d.picChar.Image, Bitmap).GetPixel(0, 1)
                                          d.numChar.Value = &H9081
                                          Assert.Equal(blank, CType(d.picChar.Image, Bitmap).GetPixel(0, 1))
                                          For Each other As Integer In {&H9481, &H9181}
                                              d.numChar.Value = other
                                              Assert.NotEqual(blank, CType(d.picChar.Image, Bitmap).GetPixel(0, 1))
                                          Next
                                      End Sub)
        f.mnuTool.PerformClick()
    End Sub

    <Fact>
    Public Sub HelpShowsTheTips()
        ' The help window lists 10 tips.
        Game.OnDialog(Of frmHelp)(Sub(d) Assert.Equal(10, d.lstMain.Items.Count))
        f.mnuHelp.PerformClick()
    End Sub
End Class
