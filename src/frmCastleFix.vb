' Edits the castle records in mTaiKou.aCastleFix and writes them back into the main_exe file. Load
' sets the control ranges, builds the link rows and fills the castle list. It then selects entry
' iCastleFix, which fills the controls from that record. Save copies the controls into that record
' and rewrites every record at fCastleFix.
Partial Public Class frmCastleFix
    Const MaxLv = 3
    ''' <summary>
    ''' Index of the shown record, read by save and by link double-click; it starts at 0, so the
    ''' first entry is selected on load.
    ''' </summary>
    Dim iCastleFix As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' btnSave_Click has no Handles clause, so it is wired here.
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub

    Private Sub frmCastleFix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numMap.Maximum = UInt16.MaxValue
        numX.Maximum = Byte.MaxValue
        numY.Maximum = Byte.MaxValue

        numCitizen.Maximum = MaxLv
        numRev.Maximum = MaxLv
        numLimit.Maximum = MaxLv
        ' A stored production of 0 displays as CropBase, so nothing lower can be entered.
        numProduct.Minimum = cCastleFix.CropBase

        lvwLink.Columns.Clear()
        lvwLink.Columns.Add("序号", 40)
        lvwLink.Columns.Add("连接", 160)
        ' 0 To MaxLv makes four rows, and row i shows cf.aLink(i).
        For i = 0 To MaxLv
            Dim item As New ListViewItem
            item.Text = i
            item.SubItems.Add("")
            lvwLink.Items.Add(item)
        Next

        LoadList()
        ' Setting SelectedIndex after LoadList raises SelectedIndexChanged, which fills the
        ' controls.
        lstCastleFix.SelectedIndex = iCastleFix
    End Sub

    Private Sub LoadList()
        Dim idx As New cIdx(mTaiKou.aCastleFix.Length - 1)
        lstCastleFix.Items.Clear()

        For i As Integer = 0 To mTaiKou.aCastleFix.Length - 1
            lstCastleFix.Items.Add(idx.sPrefix(i) & mTaiKou.sCastle(i))
        Next
    End Sub

    Private Sub lstCastleFix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCastleFix.SelectedIndexChanged
        iCastleFix = lstCastleFix.SelectedIndex
        Dim cf As cCastleFix = mTaiKou.aCastleFix(iCastleFix)

        txtName.Text = mTaiKou.sCastle(iCastleFix)
        For i As Integer = 0 To lvwLink.Items.Count - 1
            ' Each link value is an index into sCastle.
            lvwLink.Items(i).SubItems(1).Text = mTaiKou.sCastle(cf.aLink(i))
        Next

        numMap.Value = cf.Map
        numX.Value = cf.X
        numY.Value = cf.Y
        numCitizen.Value = cf(cCastleFix.eAttrib.Citizen)
        numRev.Value = cf(cCastleFix.eAttrib.Rev)
        ' Stored production is shown as CropBase + value * 3, so a stored 2 displays as 16.
        numProduct.Value = cCastleFix.CropBase + cf(cCastleFix.eAttrib.Product) * 3
        numLimit.Value = cf(cCastleFix.eAttrib.Limit)
    End Sub

    Private Sub lvwLink_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwLink.DoubleClick
        Dim i As Integer = lvwLink.SelectedIndices(0)
        mTaiKou.SelCastle(mTaiKou.aCastleFix(iCastleFix).aLink(i), lvwLink.Items(i).SubItems(1).Text)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cf As cCastleFix = mTaiKou.aCastleFix(iCastleFix)

        cf.Map = numMap.Value
        cf.X = numX.Value
        cf.Y = numY.Value
        cf(cCastleFix.eAttrib.Citizen) = numCitizen.Value
        cf(cCastleFix.eAttrib.Rev) = numRev.Value
        cf(cCastleFix.eAttrib.Limit) = numLimit.Value
        ' The inverse of the display CropBase + value * 3.
        cf(cCastleFix.eAttrib.Product) = (numProduct.Value - cCastleFix.CropBase) \ 3

        SaveFile()
    End Sub

    Private Sub SaveFile()
        Dim bw As IO.BinaryWriter

        Dim fs As New IO.FileStream(mTaiKou.main_exe, IO.FileMode.Open)
        bw = New IO.BinaryWriter(fs)

        ' Records are written back to back in array order from fCastleFix, so the array order must
        ' match the file layout.
        fs.Seek(mTaiKou.fCastleFix, IO.SeekOrigin.Begin)
        For Each cf As cCastleFix In mTaiKou.aCastleFix
            cf.Write(bw)
        Next

        ' Closing the writer also closes fs.
        bw.Close()
    End Sub
End Class
