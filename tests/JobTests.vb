Imports System.IO

''' <summary>
''' Each job of the main window's menus, run as a user does: open it from frmMain, edit, save, and
''' read the change back from the window and the file.
''' </summary>
Public Class JobTests
    Implements IDisposable

    Private ReadOnly f As frmMain

    Public Sub New()
        Game.Fresh()
        f = Game.Main()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        Game.Done()
    End Sub

    <Fact>
    Public Sub StartListsTheSlotsAndShowsTheChosenRecord()
        Assert.Equal(6, f.cboUser.Items.Count)
        Assert.Equal("新游戏", f.cboUser.Items(0))
        Assert.Equal("1560年01月11日 北甲", f.cboUser.Items(1))
        Assert.Equal(200D, f.numMoney.Value)
        f.cboUser.SelectedIndex = 3
        Assert.Equal(400D, f.numMoney.Value)
        Assert.Equal(1562D, f.numYear.Value)
        f.cboUser.SelectedIndex = 0
        Assert.Equal(100D, f.numMoney.Value)
    End Sub

    <Fact>
    Public Sub SaveWritesTheMainWindowBackIntoItsRecord()
        Dim before() As Byte = Game.Bytes("save.dat")
        f.numMoney.Value = 123.4D
        f.chkNinja.Checked = False
        Game.Pick(2)
        Game.Click(f.txtWeather)
        f.txtRev02.Text = "AB" & f.txtRev02.Text.Substring(2)
        f.mnuSave.PerformClick()

        Dim after() As Byte = Game.Bytes("save.dat")
        Dim changed As New List(Of Integer)
        For i As Integer = 0 To before.Length - 1
            If before(i) <> after(i) Then changed.Add(i - 25)
        Next
        Assert.Equal(New Integer() {0, 8, 40, 41, 2864}, changed.ToArray())
        Assert.Equal(1234, Game.UShortAt(after, 25 + 40))

        f.mnuLoad.PerformClick()
        Assert.Equal(123.4D, f.numMoney.Value)
        Assert.False(f.chkNinja.Checked)
        Assert.Equal("雨", f.txtWeather.Text)
        Assert.StartsWith("AB ", f.txtRev02.Text)
    End Sub

    <Fact>
    Public Sub TownStateIsSavedAndShownAgain()
        Game.OnDialog(Of frmTownVar)(Sub(d)
                                         d.lvwMarket.Items(3).Selected = True
                                         d.numState.Value = 9
                                         d.btnSave.PerformClick()
                                     End Sub)
        f.mnuUserTown.PerformClick()
        Assert.Equal(9, Game.Bytes("save.dat")(mTaiKou.aUser(1).fTownState + 3))
        Game.OnDialog(Of frmTownVar)(Sub(d) Assert.Equal("9", d.lvwMarket.Items(3).SubItems(1).Text))
        f.mnuUserTown.PerformClick()
    End Sub
End Class
