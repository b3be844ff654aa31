''' <summary>
''' Edits an array of cOrg records supplied by the caller and writes the whole array back into a
''' binary file at a given offset. Before showing the form, the caller sets aOrg, File, Offset and
''' Index. Load builds the relations list, fills the organisation list and preselects Index.
''' Selecting an organisation stores its position in iOrg and copies its fields into the controls;
''' selecting a relations row stores iForeign for the per-pair fields. The click handlers edit
''' aOrg(iOrg) in place, Save copies the remaining controls and rewrites the file, and Select and
''' None return a choice through Index and close the form.
''' </summary>
Public Class frmOrg
    ''' <summary>
    ''' Position of the record being edited in both lstOrg and aOrg, shared by every handler.
    ''' </summary>
    Private iOrg As Integer
    ''' <summary>
    ''' Row of lvwForeign, which is also the index of the other organisation in vForeign and sOrg;
    ''' it starts at 0, so the first row is highlighted on first display.
    ''' </summary>
    Private iForeign As Integer

    ''' <summary>
    ''' SaveFile opens File with FileMode.Open, so the file must already exist; writing starts at
    ''' Offset.
    ''' </summary>
    Public File As String
    Public Offset As Long

    ''' <summary>
    ''' Must be set before the form loads, because LoadList walks it and fills one lvwForeign row
    ''' per entry, and only rows 0 to 19 exist.
    ''' </summary>
    Public aOrg() As cOrg

    ''' <summary>
    ''' Input is the entry to preselect when it is in range; output is iOrg after Select, or
    ''' &amp;HFF after None.
    ''' </summary>
    Public Index As Integer

    Private pIdx As New cIdx(19)

    Private aAction, aPolicy As cTxtTab

    Public Sub New()
        InitializeComponent()
        ' These two handlers have no Handles clause, so they are attached here; adding Handles as
        ' well would run them twice.
        AddHandler txtTitle.Click, AddressOf txtTitle_Click
        AddHandler txtRank.Click, AddressOf txtRank_Click
    End Sub

    Private Sub frmOrg_Load( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles MyBase.Load
        ' ** 初始化窗体设置 **
        ' 配置控件
        numDonate.Maximum = UInt16.MaxValue
        numGovern.Maximum = UInt16.MaxValue
        numTrust.Maximum = Byte.MaxValue
        ' 配置列表
        lvwForeign.Columns.Clear()
        lvwForeign.Columns.Add("序号", 62)
        lvwForeign.Columns.Add("势力", 102)
        lvwForeign.Columns.Add("外交", 42)
        lvwForeign.Columns.Add("婚姻", 42)
        lvwForeign.Columns.Add("友好", 42)

        ' ** 设置列表项 **
        Dim li As ListViewItem
        ' One row per organisation index 0 to 19: subitem 1 gets the name in LoadList, and
        ' subitems 2 to 4 get the relation texts when an organisation is selected.
        For i As Integer = 0 To 19
            li = New ListViewItem
            li.Text = pIdx.sIndex(i)
            li.SubItems.Add("")
            li.SubItems.Add("")
            li.SubItems.Add("")
            li.SubItems.Add("")
            lvwForeign.Items.Add(li)
        Next

        ' ** 加载文本表 **
        aAction = New cTxtTab
        ' Codes 9 and &HA have no text in this table.
        aAction(&H0) = "开战"
        aAction(&H1) = "议和"
        aAction(&H2) = "结盟"
        aAction(&H3) = "投降"
        aAction(&H4) = "招降"
        aAction(&H5) = "送嫁"
        aAction(&H6) = "迎娶"
        aAction(&H7) = "进贡"
        aAction(&H8) = "收礼"
        aAction(&HB) = "独立"
        aPolicy = New cTxtTab
        aPolicy(&H0) = "待机"
        aPolicy(&H1) = "敦睦"
        aPolicy(&H2) = "谋略"
        aPolicy(&H3) = "战斗"
        aPolicy(&H4) = "胁迫"
        aPolicy(&H5) = "议和"

        ' 加载列表
        LoadList()

        ' ** 初始化窗体数据 **
        If Index >= 0 And Index < lstOrg.Items.Count Then
            lstOrg.SelectedIndex = Index
        End If
    End Sub

    Private Sub lstOrg_SelectedIndexChanged( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) _
                Handles lstOrg.SelectedIndexChanged
        ' ** 显示势力信息 **
        ' LoadList's Items.Clear leaves no selection; iOrg is kept for btnSave_Click to select again.
        If lstOrg.SelectedIndex < 0 Then Exit Sub
        ' 设置当前索引
        iOrg = lstOrg.SelectedIndex

        ' 加载势力信息
        Dim o As cOrg = aOrg(iOrg)
        txtHead.Text = mTaiKou.sSamurai(o.Head)

        ' 加载势力列表
        For i As Integer = 0 To lvwForeign.Items.Count - 1
            ' Row i holds this organisation's relation to organisation i; each stored code is
            ' turned into text through its own table.
            lvwForeign.Items(i).SubItems(2).Text = mTaiKou.aAlly(o.vForeign(i, cOrg.eForeign.Ally))
            lvwForeign.Items(i).SubItems(3).Text = mTaiKou.aMarry(o.vForeign(i, cOrg.eForeign.Marry))
            lvwForeign.Items(i).SubItems(4).Text = mTaiKou.aAmity(o.vForeign(i, cOrg.eForeign.Amity))
        Next

        ' 加载更多信息
        txtCapital.Text = mTaiKou.sCastle(o.Capital)
        numDonate.Value = o.Donate

        ' 显示出仕官衔
        txtRank.Text = mTaiKou.aRank(o(cOrg.eTitle.Rank))
        ' Rank 0 has no title. Ranks 1 and 3 join a name from aOrgTitle2 with the rank's base
        ' title in aOrgTitle1. Other ranks read aOrgTitle1 at aTitleShift(rank - 1) plus Name, so
        ' if aTitleShift(1) were 10, rank 2 with Name 4 would show entry 14.
        Select Case o(cOrg.eTitle.Rank)
            Case 0
                txtTitle.Text = ""
            Case 1, 3
                txtTitle.Text = mTaiKou.aOrgTitle2(o(cOrg.eTitle.Name)) & mTaiKou.aOrgTitle1(mTaiKou.aTitleShift(o(cOrg.eTitle.Rank) - 1))
            Case Else
                txtTitle.Text = mTaiKou.aOrgTitle1(mTaiKou.aTitleShift(o(cOrg.eTitle.Rank) - 1) + o(cOrg.eTitle.Name))
        End Select

        numGovern.Value = o.Govern
        numTrust.Value = o.Trust
        txtAction.Text = aAction(o.Action)
        txtPartner.Text = mTaiKou.sOrg(o.Partner)
        txtSubject.Text = mTaiKou.sOrg(o.Subject)
        txtPolicy.Text = aPolicy(o.Policy)
        ' Policies 2 and 3 show Target as a castle name; every other policy shows the raw number.
        Select Case o.Policy
            Case &H2, &H3 ' 谋略，战斗
                txtTarget.Text = mTaiKou.sCastle(o.Target)
            Case Else
                txtTarget.Text = o.Target
        End Select

        ' Keeps the previously chosen relations row highlighted when moving to another
        ' organisation.
        lvwForeign.Items(iForeign).Selected = True

        btnSave.Show()
    End Sub

    Private Sub btnSave_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnSave.Click
        ' ** 保存势力信息 **
        ' 保存势力信息
        Dim o As cOrg = aOrg(iOrg)
        ' Only these four values are copied from controls; the other fields were already changed
        ' on aOrg(iOrg) by the picker handlers.
        o.vForeign(iForeign, cOrg.eForeign.Marry) = chkMarry.Checked

        o.Donate = numDonate.Value
        o.Govern = numGovern.Value
        o.Trust = numTrust.Value

        ' 保存文件
        SaveFile()
        ' LoadList clears lstOrg, so selecting iOrg again redraws the record from the data just
        ' saved.
        LoadList()
        lstOrg.SelectedIndex = iOrg
    End Sub

    Private Sub btnSelect_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnSelect.Click
        Index = iOrg
        Me.Close()
    End Sub

    Private Sub btnNone_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
                Handles btnNone.Click
        ' &HFF tells the caller that no organisation was chosen.
        Index = &HFF
        Me.Close()
    End Sub

    Private Sub LoadList()
        ' ** 设置势力列表 **
        Me.lstOrg.Items.Clear()

        For i As Integer = 0 To aOrg.Length - 1
            ' The list text and the relations-row name both come from sOrg(i), so a renamed
            ' organisation shows the same name in both places after a reload.
            Me.lstOrg.Items.Add(pIdx.sPrefix(i) & mTaiKou.sOrg(i))
            lvwForeign.Items(i).SubItems(1).Text = mTaiKou.sOrg(i)
        Next
    End Sub

    ' *** 保存文件 ***
    Private Sub SaveFile()
        ' 打开数据流
        Dim fs As New System.IO.FileStream(File, System.IO.FileMode.Open)
        Dim bw As New System.IO.BinaryWriter(fs)

        ' 设置数据流指针
        fs.Seek(Offset, IO.SeekOrigin.Begin)

        ' ** 保存数据 **
        For Each o As cOrg In aOrg
            o.Write(bw)
        Next

        ' 关闭数据流
        bw.Close()
    End Sub

    Private Sub txtHead_Click( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) _
                Handles txtHead.Click
        SelSamurai(aOrg(iOrg).Head, txtHead.Text)
    End Sub

    Private Sub txtCapital_Click( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs) _
                Handles txtCapital.Click
        SelCastle(aOrg(iOrg).Capital, txtCapital.Text)
    End Sub

    Private Sub lvwForeign_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwForeign.SelectedIndexChanged
        If lvwForeign.SelectedIndices.Count > 0 Then
            ' 设置选中索引
            iForeign = lvwForeign.SelectedIndices(0)

            Dim o As cOrg = aOrg(iOrg)

            txtOrg.Text = mTaiKou.sOrg(iForeign)
            txtAlly.Text = mTaiKou.aAlly(o.vForeign(iForeign, cOrg.eForeign.Ally))
            chkMarry.Checked = o.vForeign(iForeign, cOrg.eForeign.Marry)
            txtAmity.Text = mTaiKou.aAmity(o.vForeign(iForeign, cOrg.eForeign.Amity))
        End If
    End Sub

    Private Sub txtRank_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowCombo("官衔", mTaiKou.aRank, aOrg(iOrg)(cOrg.eTitle.Rank), txtRank.Text)
        ' Rank and name together decide the title text, so the whole record is redrawn after
        ' either one changes.
        lstOrg_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub txtTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim o As cOrg = aOrg(iOrg)
        Select Case o(cOrg.eTitle.Rank)
            Case 0
                Exit Sub
            Case 1, 3
                ShowCombo("官职", mTaiKou.aOrgTitle2, o(cOrg.eTitle.Name), txtTitle.Text)
            Case Else
                ' The name is counted from this rank's first entry in aOrgTitle1.
                Dim iShift As Integer = mTaiKou.aTitleShift(o(cOrg.eTitle.Rank) - 1)
                Dim iName As Integer = iShift + o(cOrg.eTitle.Name)
                ShowCombo("官职", mTaiKou.aOrgTitle1, iName, txtTitle.Text)
                ' Subtracting iShift stores Name again as an offset within the rank's titles,
                ' which is the form the display code adds the shift back to.
                o(cOrg.eTitle.Name) = iName - iShift
        End Select
        lstOrg_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub txtAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAction.Click
        ShowCombo("动向", aAction, aOrg(iOrg).Action, txtAction.Text)
    End Sub

    Private Sub txtPolicy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPolicy.Click
        ShowCombo("方针", aPolicy, aOrg(iOrg).Policy, txtPolicy.Text)
    End Sub

    Private Sub txtPartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartner.Click
        SelOrg(aOrg(iOrg).Partner, txtPartner.Text)
    End Sub

    Private Sub txtSubject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.Click
        SelOrg(aOrg(iOrg).Subject, txtSubject.Text)
    End Sub

    Private Sub txtTarget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTarget.Click
        With aOrg(iOrg)
            ' Policy 2 may aim at either a castle or a samurai, so the user is asked which; Cancel
            ' leaves Target unchanged.
            Select Case .Policy
                Case 2
                    Select Case MsgBox("以城堡为对象选是，以武将为对象选否。", _
                            vbYesNoCancel, "方针对象")
                        Case vbYes
                            SelCastle(.Target, txtTarget.Text)
                        Case vbNo
                            SelSamurai(.Target, txtTarget.Text)
                    End Select
                Case 3
                    SelCastle(.Target, txtTarget.Text)
                Case Else
                    ' For other policies the combo has no list and edits only the number.
                    ShowCombo("", .Target, txtTarget.Text)
            End Select
        End With
    End Sub

    Private Sub txtAmity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmity.Click
        ' Edits the pair chosen in lvwForeign, so the amity value belongs to organisation iForeign
        ' as seen by aOrg(iOrg).
        ShowCombo("友好", aAmity, aOrg(iOrg).vForeign(iForeign, cOrg.eForeign.Amity), CType(sender, TextBox).Text)
    End Sub

    Private Sub txtAlly_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlly.Click
        ShowCombo("同盟", aAlly, aOrg(iOrg).vForeign(iForeign, cOrg.eForeign.Ally), CType(sender, TextBox).Text)
    End Sub
End Class
