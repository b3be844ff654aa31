Public Class FormatTests
    Public Sub New()
        Game.Fresh()
    End Sub

    <Fact>
    Public Sub LoadSysReadsTheGameFolder()
        Assert.Equal(Game.Dir & "\", mTaiKou.GameDir)
        Assert.Equal(17, mTaiKou.aTownName.Count)
        Assert.Equal("東丁", mTaiKou.aTownName(0))
        Assert.Equal(61, mTaiKou.aLabel(1).Year)
        Assert.Equal("乙西野", mTaiKou.aUser(1).aSamurai(0).sFull)
        Assert.Equal(mTaiKou.save_dat, mTaiKou.aUser(5).File)
    End Sub
End Class
