''' <summary>
''' A picker form that lists an array of cSamurai records in a ListView under one of six column
''' sets, lets the user sort rows, choose one record, or edit one and save the whole array back to a
''' file. On load the sorter and view combo are set up, then LoadHeader builds the columns for View
''' and calls LoadList, which fills one row per record and reselects a given record. Every row keeps
''' its record's array position in SubItems(0).Tag, so selecting, editing and switching views find
''' the record after sorting has moved the rows. File, Offset, aSamurai, Index and View are read
''' here but never set before Load, so they must be filled before the form is shown; Index also
''' carries the result back, with 255 meaning nothing was chosen.
''' </summary>
Public Class frmSamuraiList

    ''' <summary>
    ''' Path of the data file that btnEdit_Click opens for writing after an edit is saved.
    ''' </summary>
    Public File As String
    ''' <summary>
    ''' Byte position in File where the first record starts; saving seeks here and writes every
    ''' record back-to-back from this point.
    ''' </summary>
    Public Offset As Long
    ''' <summary>
    ''' Records to list; a record's position in this array is its identity in the list, stored in
    ''' each row's SubItems(0).Tag.
    ''' </summary>
    Public aSamurai() As cSamurai
    ''' <summary>
    ''' On entry, the array position of the record to preselect; on close, the chosen position, or
    ''' 255 when none was chosen.
    ''' </summary>
    Public Index As Integer
    ''' <summary>
    ''' Active column set, 0 to 5, in the same order as the cboView entries added in Load.
    ''' </summary>
    Public View As Integer

    ''' <summary>
    ''' Sorter shared by the ListView; its Column value of -1 is treated by
    ''' cboView_SelectedIndexChanged as "not sorted".
    ''' </summary>
    Private pLviSorter As cLviSorter

    Private Sub frmSamuraiList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        pLviSorter = New cLviSorter
        lvwSamurai.ListViewItemSorter = pLviSorter

        ' The position of each entry must match the Case numbers in LoadHeader and LoadList, since
        ' the selected position becomes View.
        cboView.Items.Clear()
        cboView.Items.Add("归属")
        cboView.Items.Add("能力")
        cboView.Items.Add("技能")
        cboView.Items.Add("工作")
        cboView.Items.Add("个人")
        cboView.Items.Add("部队")

        ' Setting SelectedIndex raises cboView_SelectedIndexChanged, which sets View and builds
        ' the list once already; View must be a valid entry position here or the assignment
        ' throws.
        cboView.SelectedIndex = View
        LoadHeader(Index)

    End Sub

    ''' <summary>
    ''' Rebuilds the columns for the current View, then refills the rows and selects the record
    ''' whose array position is v_Sel.
    ''' </summary>
    Private Sub LoadHeader(ByVal v_Sel As Integer)

        ' Rows are cleared before columns because rows built for another view would not match the
        ' new column layout.
        lvwSamurai.Items.Clear()
        lvwSamurai.Columns.Clear()

        ' Number and name are always columns 0 and 1, so each view's own columns start at 2,
        ' matching the subitems LoadList adds from index 2.
        lvwSamurai.Columns.Add("编号", 80)
        lvwSamurai.Columns.Add("姓名", 80)

        ' Each Case must add columns in exactly the order LoadList adds subitems for the same
        ' view; a View outside 0 to 5 leaves only number and name, and LoadList adds nothing more,
        ' so they still agree.
        Select Case View
            Case 0
                lvwSamurai.Columns.Add("势力", 80)
                lvwSamurai.Columns.Add("城堡", 80)
                lvwSamurai.Columns.Add("信赖", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("职务", 60, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("俸禄", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("勇敢", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("理智", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("诚实", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("果断", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("相性", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("谋反", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("死亡", 40, HorizontalAlignment.Center)

            Case 1
                lvwSamurai.Columns.Add("外交", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("内政", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("魅力", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("统御", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("武力", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("野心", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("战术", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("经验", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("战略", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("经验", 40, HorizontalAlignment.Right)

            Case 2
                lvwSamurai.Columns.Add("铁炮", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("骑马", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("筑城", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("辩才", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("谋略", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("茶道", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("艺术", 40, HorizontalAlignment.Right)

            Case 3
                lvwSamurai.Columns.Add("任务", 80)
                lvwSamurai.Columns.Add("目标", 80)
                lvwSamurai.Columns.Add("现在", 80)
                lvwSamurai.Columns.Add("等待", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("中止", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("结束", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("完成", 40, HorizontalAlignment.Center)

            Case 4
                lvwSamurai.Columns.Add("死亡", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("未知", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("未知", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("敌对", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("未知", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("认识", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("未知", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("谋反", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("替补", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("奖励", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("元服", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("亲信", 40, HorizontalAlignment.Center)

            Case 5
                lvwSamurai.Columns.Add("军团", 80)
                lvwSamurai.Columns.Add("军职", 40)
                lvwSamurai.Columns.Add("士兵", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("枪支", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("军马", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("士气", 40, HorizontalAlignment.Right)
                lvwSamurai.Columns.Add("带兵", 40, HorizontalAlignment.Center)
                lvwSamurai.Columns.Add("战斗", 40, HorizontalAlignment.Center)

        End Select

        LoadList(v_Sel)
    End Sub

    ''' <summary>
    ''' Fills one row per record for the current View; the row's text comes from idx.sIndex for the
    ''' record's array position.
    ''' </summary>
    Private Sub LoadList(ByVal v_Sel As Integer)
        Dim idx As cIdx = New cIdx(aSamurai.Length - 1)

        lvwSamurai.Items.Clear()

        Dim pSamurai As cSamurai
        Dim pLvi As ListViewItem
        Dim iCnt As Integer
        For iCnt = 0 To aSamurai.Length - 1
            pSamurai = aSamurai(iCnt)
            pLvi = New ListViewItem
            ' The item Tag carries the record's Order, which cboView_SelectedIndexChanged fills
            ' from the display position before a view change.
            pLvi.Tag = pSamurai.Order
            pLvi.Text = idx.sIndex(iCnt)
            ' Array position of the record; selection, editing and view switching read this back
            ' instead of the row index, which sorting changes.
            pLvi.SubItems(0).Tag = iCnt                                 '数据偏移号
            ' Name is always subitem 1, so each view's cells below start at index 2.
            pLvi.SubItems.Add(pSamurai.sFull)

            Select Case View
                Case 0
                    ' Each cell pairs display text with the raw value in its Tag: codes pass
                    ' through lookups such as sOrg, sCastle, aTitle or aCheck for the text, while
                    ' the Tag keeps the underlying number.
                    pLvi.SubItems.Add(sOrg(pSamurai.Org))
                    pLvi.SubItems(2).Tag = pSamurai.Org
                    pLvi.SubItems.Add(sCastle(pSamurai.Home))
                    pLvi.SubItems(3).Tag = pSamurai.Home
                    pLvi.SubItems.Add(pSamurai.Trust)
                    pLvi.SubItems(4).Tag = pSamurai.Trust
                    pLvi.SubItems.Add(aTitle(pSamurai.Title))
                    pLvi.SubItems(5).Tag = pSamurai.Title
                    pLvi.SubItems.Add(pSamurai.Salary)
                    pLvi.SubItems(6).Tag = pSamurai.Salary
                    pLvi.SubItems.Add(aCheck(pSamurai.vStyle(cSamurai.eStyle.Brave)))
                    pLvi.SubItems(7).Tag = pSamurai.vStyle(cSamurai.eStyle.Brave)
                    pLvi.SubItems.Add(aCheck(pSamurai.vStyle(cSamurai.eStyle.Mind)))
                    pLvi.SubItems(8).Tag = pSamurai.vStyle(cSamurai.eStyle.Mind)
                    pLvi.SubItems.Add(aCheck(pSamurai.vStyle(cSamurai.eStyle.Honest)))
                    pLvi.SubItems(9).Tag = pSamurai.vStyle(cSamurai.eStyle.Honest)
                    pLvi.SubItems.Add(aCheck(pSamurai.vStyle(cSamurai.eStyle.Firm)))
                    pLvi.SubItems(10).Tag = pSamurai.vStyle(cSamurai.eStyle.Firm)
                    ' Unlike the other style fields, Type is shown as its raw number rather than
                    ' through aCheck.
                    pLvi.SubItems.Add(pSamurai.vStyle(cSamurai.eStyle.Type))
                    pLvi.SubItems(11).Tag = pSamurai.vStyle(cSamurai.eStyle.Type)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Betray)))
                    pLvi.SubItems(12).Tag = pSamurai.vPerson(cSamurai.ePerson.Betray)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Dead)))
                    pLvi.SubItems(13).Tag = pSamurai.vPerson(cSamurai.ePerson.Dead)
                Case 1
                    pLvi.SubItems.Add(pSamurai.Foreign)
                    pLvi.SubItems(2).Tag = pSamurai.Foreign
                    pLvi.SubItems.Add(pSamurai.Biz)
                    pLvi.SubItems(3).Tag = pSamurai.Biz
                    pLvi.SubItems.Add(pSamurai.Charm)
                    pLvi.SubItems(4).Tag = pSamurai.Charm
                    pLvi.SubItems.Add(pSamurai.Conduct)
                    pLvi.SubItems(5).Tag = pSamurai.Conduct
                    pLvi.SubItems.Add(pSamurai.Sword)
                    pLvi.SubItems(6).Tag = pSamurai.Sword
                    pLvi.SubItems.Add(pSamurai.Ambition)
                    pLvi.SubItems(7).Tag = pSamurai.Ambition

                    ' Tactic and strategy each take two cells, level then experience, matching the
                    ' two pairs of columns in LoadHeader.
                    pLvi.SubItems.Add(pSamurai.TacticLv)
                    pLvi.SubItems(8).Tag = pSamurai.TacticLv
                    pLvi.SubItems.Add(pSamurai.TacticXp)
                    pLvi.SubItems(9).Tag = pSamurai.TacticXp

                    pLvi.SubItems.Add(pSamurai.StrategyLv)
                    pLvi.SubItems(10).Tag = pSamurai.StrategyLv
                    pLvi.SubItems.Add(pSamurai.StrategyXp)
                    pLvi.SubItems(11).Tag = pSamurai.StrategyXp
                Case 2
                    pLvi.SubItems.Add(pSamurai.vSkill(cSamurai.eSkill.Rifle))
                    pLvi.SubItems(2).Tag = pSamurai.vSkill(cSamurai.eSkill.Rifle)
                    pLvi.SubItems.Add(pSamurai.vSkill(cSamurai.eSkill.Horse))
                    pLvi.SubItems(3).Tag = pSamurai.vSkill(cSamurai.eSkill.Horse)
                    pLvi.SubItems.Add(pSamurai.vSkill(cSamurai.eSkill.Build))
                    pLvi.SubItems(4).Tag = pSamurai.vSkill(cSamurai.eSkill.Build)
                    pLvi.SubItems.Add(pSamurai.vSkill(cSamurai.eSkill.Argue))
                    pLvi.SubItems(5).Tag = pSamurai.vSkill(cSamurai.eSkill.Argue)
                    pLvi.SubItems.Add(pSamurai.vSkill(cSamurai.eSkill.Trick))
                    pLvi.SubItems(6).Tag = pSamurai.vSkill(cSamurai.eSkill.Trick)
                    pLvi.SubItems.Add(pSamurai.vSkill(cSamurai.eSkill.Tea))
                    pLvi.SubItems(7).Tag = pSamurai.vSkill(cSamurai.eSkill.Tea)
                    pLvi.SubItems.Add(pSamurai.vSkill(cSamurai.eSkill.Art))
                    pLvi.SubItems(8).Tag = pSamurai.vSkill(cSamurai.eSkill.Art)
                Case 3
                    ' Target text depends on both the task type and the target value, while the
                    ' Tag keeps only the target value.
                    pLvi.SubItems.Add(aNpcTask(pSamurai.vTask(cSamurai.eTask.Type)))
                    pLvi.SubItems(2).Tag = pSamurai.vTask(cSamurai.eTask.Type)
                    pLvi.SubItems.Add(sNpcTarget(pSamurai.vTask(cSamurai.eTask.Type), pSamurai.vTarget(cSamurai.eTarget.Value)))
                    pLvi.SubItems(3).Tag = pSamurai.vTarget(cSamurai.eTarget.Value)
                    ' Location text is built from map and coordinates, but only the map number is
                    ' kept in the Tag.
                    pLvi.SubItems.Add(Locate(pSamurai.CurMap, pSamurai.CurX, pSamurai.CurY))
                    pLvi.SubItems(4).Tag = pSamurai.CurMap
                    pLvi.SubItems.Add(aCheck(pSamurai.vTarget(cSamurai.eTarget.Wait)))
                    pLvi.SubItems(5).Tag = pSamurai.vTarget(cSamurai.eTarget.Wait)
                    pLvi.SubItems.Add(aCheck(pSamurai.vTask(cSamurai.eTask.Abort)))
                    pLvi.SubItems(6).Tag = pSamurai.vTask(cSamurai.eTask.Abort)
                    pLvi.SubItems.Add(aCheck(pSamurai.vTask(cSamurai.eTask.Over)))
                    pLvi.SubItems(7).Tag = pSamurai.vTask(cSamurai.eTask.Over)
                    pLvi.SubItems.Add(aCheck(pSamurai.vTask(cSamurai.eTask.Done)))
                    pLvi.SubItems(8).Tag = pSamurai.vTask(cSamurai.eTask.Done)
                Case 4
                    ' The Rev fields fill the columns headed 未知 in LoadHeader, in the same order
                    ' as those headings.
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Dead)))
                    pLvi.SubItems(2).Tag = pSamurai.vPerson(cSamurai.ePerson.Dead)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Rev6)))
                    pLvi.SubItems(3).Tag = pSamurai.vPerson(cSamurai.ePerson.Rev6)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Rev5)))
                    pLvi.SubItems(4).Tag = pSamurai.vPerson(cSamurai.ePerson.Rev5)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Hate)))
                    pLvi.SubItems(5).Tag = pSamurai.vPerson(cSamurai.ePerson.Hate)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Rev3)))
                    pLvi.SubItems(6).Tag = pSamurai.vPerson(cSamurai.ePerson.Rev3)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Know)))
                    pLvi.SubItems(7).Tag = pSamurai.vPerson(cSamurai.ePerson.Know)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Rev1)))
                    pLvi.SubItems(8).Tag = pSamurai.vPerson(cSamurai.ePerson.Rev1)
                    pLvi.SubItems.Add(aCheck(pSamurai.vPerson(cSamurai.ePerson.Betray)))
                    pLvi.SubItems(9).Tag = pSamurai.vPerson(cSamurai.ePerson.Betray)
                    ' This view mixes flags from several groups: Fill and Award come from vSkill,
                    ' Aged and Protege from vArmy.
                    pLvi.SubItems.Add(aCheck(pSamurai.vSkill(cSamurai.eSkill.Fill)))
                    pLvi.SubItems(10).Tag = pSamurai.vSkill(cSamurai.eSkill.Fill)
                    pLvi.SubItems.Add(aCheck(pSamurai.vSkill(cSamurai.eSkill.Award)))
                    pLvi.SubItems(11).Tag = pSamurai.vSkill(cSamurai.eSkill.Award)
                    pLvi.SubItems.Add(aCheck(pSamurai.vArmy(cSamurai.eArmy.Aged)))
                    pLvi.SubItems(12).Tag = pSamurai.vArmy(cSamurai.eArmy.Aged)
                    pLvi.SubItems.Add(aCheck(pSamurai.vArmy(cSamurai.eArmy.Protege)))
                    pLvi.SubItems(13).Tag = pSamurai.vArmy(cSamurai.eArmy.Protege)
                Case 5
                    ' Corps is looked up through sSamurai for its text, while the Tag keeps the
                    ' Corps value.
                    pLvi.SubItems.Add(sSamurai(pSamurai.Corps))
                    pLvi.SubItems(2).Tag = pSamurai.Corps
                    pLvi.SubItems.Add(aArmyPos(pSamurai.vArmy(cSamurai.eArmy.Pos)))
                    pLvi.SubItems(3).Tag = pSamurai.vArmy(cSamurai.eArmy.Pos)
                    pLvi.SubItems.Add(pSamurai.Soldier)
                    pLvi.SubItems(4).Tag = pSamurai.Soldier
                    pLvi.SubItems.Add(pSamurai.vRifle)
                    pLvi.SubItems(5).Tag = pSamurai.vRifle
                    pLvi.SubItems.Add(pSamurai.vHorse)
                    pLvi.SubItems(6).Tag = pSamurai.vHorse
                    pLvi.SubItems.Add(pSamurai.Morale)
                    pLvi.SubItems(7).Tag = pSamurai.Morale
                    pLvi.SubItems.Add(aCheck(pSamurai.vArmy(cSamurai.eArmy.Team)))
                    pLvi.SubItems(8).Tag = pSamurai.vArmy(cSamurai.eArmy.Team)
                    pLvi.SubItems.Add(aCheck(pSamurai.vArmy(cSamurai.eArmy.Combat)))
                    pLvi.SubItems(9).Tag = pSamurai.vArmy(cSamurai.eArmy.Combat)
            End Select

            lvwSamurai.Items.Add(pLvi)

        Next

        ' Matches on the stored array position, not the row index, and stops at the first match; a
        ' v_Sel found in no row, such as 255, leaves nothing selected.
        For iCnt = 0 To lvwSamurai.Items.Count - 1
            If lvwSamurai.Items(iCnt).SubItems(0).Tag = v_Sel Then
                lvwSamurai.Items(iCnt).Selected = True
                ' EnsureVisible takes the row index, so iCnt is passed here rather than v_Sel.
                lvwSamurai.EnsureVisible(iCnt)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lets the sorter update its column from the click, then compares only column 1, the name, as
    ''' text and every other column as non-text before sorting.
    ''' </summary>
    Private Sub lvwSamurai_ColumnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSamurai.ColumnClick
        pLviSorter.ColumnClick(e)

        Select Case pLviSorter.Column
            Case 1
                pLviSorter.IsText = True
            Case Else
                pLviSorter.IsText = False
        End Select

        lvwSamurai.Sort()
    End Sub

    Private Sub btnNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNone.Click
        ' 255 tells the caller that no record was chosen.
        Index = 255
        Me.Close()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The selected row's SubItems(0).Tag is returned rather than its row index, since sorting
        ' reorders rows.
        If lvwSamurai.SelectedIndices.Count > 0 Then
            Index = lvwSamurai.SelectedItems(0).SubItems(0).Tag
        Else
            Index = 255
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the selected record object to the edit dialog; if the dialog reports Save, every
    ''' record is rewritten to File starting at Offset.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If lvwSamurai.SelectedIndices.Count > 0 Then
            Dim pDlg As frmSamuraiItem = New frmSamuraiItem
            Dim iIdx As Integer = lvwSamurai.SelectedItems(0).SubItems(0).Tag
            pDlg.pSamurai = aSamurai(iIdx)
            pDlg.ShowDialog()
            If pDlg.Save Then
                Dim pFs As IO.FileStream = New IO.FileStream(File, IO.FileMode.Open)
                Dim pBw As IO.BinaryWriter = New IO.BinaryWriter(pFs)
                pFs.Seek(Offset, IO.SeekOrigin.Begin)
                Dim pSamurai As cSamurai
                ' Records go out in array order, not display order, so the file layout follows
                ' array position whatever sort is shown.
                For Each pSamurai In aSamurai
                    pSamurai.Write(pBw)
                Next
                ' Closing the BinaryWriter also closes the FileStream beneath it.
                pBw.Close()
                ' Only rows are refreshed since the columns are unchanged; the edited record is
                ' reselected by its array position.
                LoadList(iIdx)
            End If
            pDlg.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Switches column sets while keeping the current row order and selection where possible.
    ''' </summary>
    Private Sub cboView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboView.SelectedIndexChanged

        View = cboView.SelectedIndex

        ' Column numbers mean different fields in each view, so an active sort cannot carry over;
        ' the displayed order is stored in each record's Order first, and LoadList puts it back
        ' into the item Tags.
        If pLviSorter.Column >= 0 Then                               '如果已经排序

            Dim iCnt As Integer
            For iCnt = 0 To lvwSamurai.Items.Count - 1               '记录排序顺序
                aSamurai(lvwSamurai.Items(iCnt).SubItems(0).Tag).Order = iCnt
            Next

            ' -1 marks the list as unsorted so the next view does not sort by the old column
            ' number.
            pLviSorter.Column = -1                                  '取消排序
        End If

        ' Keeps the currently selected record selected in the new view, falling back to Index when
        ' no row is selected.
        If lvwSamurai.SelectedIndices.Count > 0 Then
            LoadHeader(lvwSamurai.SelectedItems(0).SubItems(0).Tag)
        Else
            LoadHeader(Index)
        End If

    End Sub

End Class
