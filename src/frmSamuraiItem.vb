''' <summary>
''' Edits the cSamurai record in pSamurai. Load sets the range of each control, copies the record
''' into the controls and turns on Token, and btnSave_Click copies the editable controls back, sets
''' Save and closes. Organisation, home, title, face, actions, task, target and army post are not
''' copied on save; their click handlers hand the record field and its display text straight to a
''' picker. Token gates LoadOthers, which rebuilds the current and destination location text from
''' the position boxes. Load and GoHome turn Token off while they fill those boxes, so the location
''' text is rebuilt once instead of per box.
''' </summary>
Public Class frmSamuraiItem
    ''' <summary>
    ''' The record being edited. It must be set before the form loads, because Load reads every
    ''' field from it. GoHome writes both action codes into it directly, without waiting for a save.
    ''' </summary>
    Public pSamurai As cSamurai
    ''' <summary>
    ''' Set True only by btnSave_Click, so the caller can tell a save from a plain close.
    ''' </summary>
    Public Save As Boolean
    ''' <summary>
    ''' Table of action labels. Only code 20 gets a label here, and that is the code GoHome assigns.
    ''' </summary>
    Private aAction As cTxtTab
    ''' <summary>
    ''' While False, LoadOthers returns at once and chkOver's handler does nothing. That keeps
    ''' programmatic value changes from triggering updates.
    ''' </summary>
    Private Token As Boolean

    Public Sub New()
        InitializeComponent()
        ' btnSave_Click has no Handles clause, so this is its only subscription. Adding a second
        ' one would run the save twice per click.
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub

    Private Sub frmSamuraiItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Maximums must be raised before the Value assignments below. NumericUpDown rejects a
        ' Value above Maximum, and its default Maximum is 100.
        Me.numCurMap.Maximum = UShort.MaxValue
        Me.numCurX.Maximum = Byte.MaxValue
        Me.numCurY.Maximum = Byte.MaxValue
        Me.numSrcMap.Maximum = UShort.MaxValue
        Me.numSrcX.Maximum = Byte.MaxValue
        Me.numSrcY.Maximum = Byte.MaxValue
        Me.numDestMap.Maximum = UShort.MaxValue
        Me.numDestX.Maximum = Byte.MaxValue
        Me.numDestY.Maximum = Byte.MaxValue
        Me.numTrust.Maximum = UShort.MaxValue
        Me.numStrategyXp.Maximum = UShort.MaxValue
        Me.numStrategyLv.Maximum = Byte.MaxValue
        Me.numTacticXp.Maximum = UShort.MaxValue
        Me.numTacticLv.Maximum = Byte.MaxValue
        Me.numForeign.Maximum = Byte.MaxValue
        Me.numBiz.Maximum = Byte.MaxValue
        Me.numCharm.Maximum = Byte.MaxValue
        Me.numConduct.Maximum = Byte.MaxValue
        Me.numSword.Maximum = Byte.MaxValue
        Me.numAmbition.Maximum = Byte.MaxValue
        ' Skill levels are limited to 0 through 3.
        Me.numRifleLv.Maximum = 3
        Me.numHorseLv.Maximum = 3
        Me.numBuild.Maximum = 3
        Me.numArgue.Maximum = 3
        Me.numTrick.Maximum = 3
        Me.numTea.Maximum = 3
        Me.numArt.Maximum = 3
        Me.numHP.Maximum = Byte.MaxValue
        Me.numSalary.Maximum = Byte.MaxValue
        Me.numSoldier.Maximum = UShort.MaxValue
        ' Horse and rifle counts move in whole units. With a unit of 10, for instance, the box
        ' runs 0 to 2550 in steps of 10.
        Me.numHorseQty.Maximum = Byte.MaxValue * cSamurai.uHorse
        Me.numHorseQty.Increment = cSamurai.uHorse
        Me.numRifleQty.Maximum = Byte.MaxValue * cSamurai.uRifle
        Me.numRifleQty.Increment = cSamurai.uRifle
        Me.numMorale.Maximum = Byte.MaxValue
        ' The style type is kept to 0 through 15.
        Me.numType.Maximum = 15
        Me.numType.Minimum = 0

        Me.aAction = New cTxtTab
        Me.aAction(20) = "移动"

        ' Token stays off while the boxes are filled, so their ValueChanged events skip
        ' LoadOthers.
        Me.Token = False

        With Me.pSamurai
            Me.txtFirst.Text = .sFirst
            Me.txtLast.Text = .sLast
            Me.picFace.Image = GetFace(.Pic)

            Me.numCurMap.Value = .CurMap
            Me.numCurX.Value = .CurX
            Me.numCurY.Value = .CurY

            Me.numSrcMap.Value = .SrcMap
            Me.numSrcX.Value = .SrcX
            Me.numSrcY.Value = .SrcY

            Me.numDestMap.Value = .DestMap
            Me.numDestX.Value = .DestX
            Me.numDestY.Value = .DestY

            Me.txtCurAction.Text = Me.aAction(.CurAction)
            ' The two reserved bytes are edited as hex text and parsed back by Hex2Byte on save.
            Me.txtRev01.Text = Byte2Hex(.Rev01)
            Me.txtTgtAction.Text = Me.aAction(.TgtAction)
            Me.txtRev03.Text = Byte2Hex(.Rev03)

            Me.txtOrg.Text = sOrg(.Org)
            Me.txtHome.Text = sCastle(.Home)
            Me.txtTitle.Text = aTitle(.Title)

            Me.numTrust.Value = .Trust

            Me.numStrategyXp.Value = .StrategyXp
            Me.numStrategyLv.Value = .StrategyLv
            Me.numTacticXp.Value = .TacticXp
            Me.numTacticLv.Value = .TacticLv

            Me.numForeign.Value = .Foreign
            Me.numBiz.Value = .Biz
            Me.numCharm.Value = .Charm
            Me.numConduct.Value = .Conduct
            Me.numSword.Value = .Sword
            Me.numAmbition.Value = .Ambition

            Me.numRifleLv.Value = .vSkill(.eSkill.Rifle)
            Me.numHorseLv.Value = .vSkill(.eSkill.Horse)
            Me.numBuild.Value = .vSkill(.eSkill.Build)
            Me.numArgue.Value = .vSkill(.eSkill.Argue)
            Me.numTrick.Value = .vSkill(.eSkill.Trick)
            Me.numTea.Value = .vSkill(.eSkill.Tea)
            Me.numArt.Value = .vSkill(.eSkill.Art)

            ' Flag bytes are shown as checkboxes, and any nonzero value counts as checked.
            Me.chkAward.Checked = (.vSkill(.eSkill.Award) <> 0)
            Me.chkFill.Checked = (.vSkill(.eSkill.Fill) <> 0)

            Me.numHP.Value = .HP
            Me.numSalary.Value = .Salary

            Me.txtTask.Text = aNpcTask(.vTask(.eTask.Type))
            Me.chkDone.Checked = (.vTask(.eTask.Done) <> 0)
            Me.chkAbort.Checked = (.vTask(.eTask.Abort) <> 0)
            Me.chkOver.Checked = (.vTask(.eTask.Over) <> 0)
            ' The target text depends on both the task type and the stored target value.
            Me.txtTarget.Text = mTaiKou.sNpcTarget(.vTask(.eTask.Type), .vTarget(.eTarget.Value))
            Me.chkWait.Checked = (.vTarget(.eTarget.Wait) <> 0)

            Me.numSoldier.Value = .Soldier
            Me.numHorseQty.Value = .vHorse
            Me.numRifleQty.Value = .vRifle
            Me.numMorale.Value = .Morale

            Me.chkBetray.Checked = (.vPerson(.ePerson.Betray) <> 0)
            Me.chkPersonRev1.Checked = (.vPerson(.ePerson.Rev1) <> 0)
            Me.chkKnow.Checked = (.vPerson(.ePerson.Know) <> 0)
            Me.chkPersonRev3.Checked = (.vPerson(.ePerson.Rev3) <> 0)
            Me.chkHate.Checked = (.vPerson(.ePerson.Hate) <> 0)
            Me.chkPersonRev5.Checked = (.vPerson(.ePerson.Rev5) <> 0)
            Me.chkPersonRev6.Checked = (.vPerson(.ePerson.Rev6) <> 0)
            Me.chkDead.Checked = (.vPerson(.ePerson.Dead) <> 0)

            Me.chkArmyProtege.Checked = (.vArmy(.eArmy.Protege) <> 0)
            Me.chkArmyAged.Checked = (.vArmy(.eArmy.Aged) <> 0)
            Me.chkCombat.Checked = (.vArmy(.eArmy.Combat) <> 0)
            Me.txtTroop.Text = mTaiKou.aArmyPos(.vArmy(.eArmy.Pos))
            Me.chkTeam.Checked = (.vArmy(.eArmy.Team) <> 0)

            Me.numType.Value = .vStyle(.eStyle.Type)
            Me.chkFirm.Checked = (.vStyle(.eStyle.Firm) <> 0)
            Me.chkHonest.Checked = (.vStyle(.eStyle.Honest) <> 0)
            Me.chkMind.Checked = (.vStyle(.eStyle.Mind) <> 0)
            Me.chkBrave.Checked = (.vStyle(.eStyle.Brave) <> 0)
        End With

        ' With all six position boxes filled, Token goes on and the location texts are built once.
        Me.Token = True
        LoadOthers()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Org, home, title, face, actions, task type, target and army post are stored by their
        ' pickers; everything else is taken from the controls here.
        With Me.pSamurai
            .sFirst = Me.txtFirst.Text
            .sLast = Me.txtLast.Text

            ' Decimal Values and Boolean Checked states are converted implicitly into the record's
            ' fields. The Maximums set in Load keep the numbers inside each field's range.
            .CurMap = Me.numCurMap.Value
            .CurX = Me.numCurX.Value
            .CurY = Me.numCurY.Value
            .SrcMap = Me.numSrcMap.Value
            .SrcX = Me.numSrcX.Value
            .SrcY = Me.numSrcY.Value
            .DestMap = Me.numDestMap.Value
            .DestX = Me.numDestX.Value
            .DestY = Me.numDestY.Value

            ' Hex2Byte reads the hex text into the reserved byte.
            Hex2Byte(Me.txtRev01.Text, .Rev01)
            Hex2Byte(Me.txtRev03.Text, .Rev03)

            .Trust = Me.numTrust.Value
            .StrategyXp = Me.numStrategyXp.Value
            .StrategyLv = Me.numStrategyLv.Value
            .TacticXp = Me.numTacticXp.Value
            .TacticLv = Me.numTacticLv.Value

            .Foreign = Me.numForeign.Value
            .Biz = Me.numBiz.Value
            .Charm = Me.numCharm.Value
            .Conduct = Me.numConduct.Value
            .Sword = Me.numSword.Value
            .Ambition = Me.numAmbition.Value

            .vSkill(.eSkill.Rifle) = Me.numRifleLv.Value
            .vSkill(.eSkill.Horse) = Me.numHorseLv.Value
            .vSkill(.eSkill.Build) = Me.numBuild.Value
            .vSkill(.eSkill.Argue) = Me.numArgue.Value
            .vSkill(.eSkill.Trick) = Me.numTrick.Value
            .vSkill(.eSkill.Tea) = Me.numTea.Value
            .vSkill(.eSkill.Art) = Me.numArt.Value
            .vSkill(.eSkill.Award) = Me.chkAward.Checked
            .vSkill(.eSkill.Fill) = Me.chkFill.Checked

            .HP = Me.numHP.Value
            .Salary = Me.numSalary.Value

            .vTask(.eTask.Done) = Me.chkDone.Checked
            .vTask(.eTask.Abort) = Me.chkAbort.Checked
            .vTask(.eTask.Over) = Me.chkOver.Checked
            .vTarget(.eTarget.Wait) = Me.chkWait.Checked

            .Soldier = Me.numSoldier.Value
            .vHorse = Me.numHorseQty.Value
            .vRifle = Me.numRifleQty.Value
            .Morale = Me.numMorale.Value

            .vPerson(.ePerson.Betray) = Me.chkBetray.Checked
            .vPerson(.ePerson.Rev1) = Me.chkPersonRev1.Checked
            .vPerson(.ePerson.Know) = Me.chkKnow.Checked
            .vPerson(.ePerson.Rev3) = Me.chkPersonRev3.Checked
            .vPerson(.ePerson.Hate) = Me.chkHate.Checked
            .vPerson(.ePerson.Rev5) = Me.chkPersonRev5.Checked
            .vPerson(.ePerson.Rev6) = Me.chkPersonRev6.Checked
            .vPerson(.ePerson.Dead) = Me.chkDead.Checked

            .vArmy(.eArmy.Protege) = Me.chkArmyProtege.Checked
            .vArmy(.eArmy.Aged) = Me.chkArmyAged.Checked
            .vArmy(.eArmy.Combat) = Me.chkCombat.Checked
            .vArmy(.eArmy.Team) = Me.chkTeam.Checked

            .vStyle(.eStyle.Type) = Me.numType.Value
            .vStyle(.eStyle.Firm) = Me.chkFirm.Checked
            .vStyle(.eStyle.Honest) = Me.chkHonest.Checked
            .vStyle(.eStyle.Mind) = Me.chkMind.Checked
            .vStyle(.eStyle.Brave) = Me.chkBrave.Checked
        End With

        ' Save is set only after every field has been written, then the form closes.
        Me.Save = True
        Me.Close()
    End Sub

    Private Sub txtOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrg.Click
        With Me.pSamurai
            ' SelOrg gets the organisation field and the display text to update.
            SelOrg(.Org, Me.txtOrg.Text)
        End With
    End Sub

    Private Sub txtHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHome.Click
        With Me.pSamurai
            SelCastle(.Home, Me.txtHome.Text)
            ' If the chosen castle index has an entry in aCastleFix, the source position is moved
            ' to that castle's map and coordinates. Indexes past the table leave the source boxes
            ' unchanged.
            If (.Home < aCastleFix.Length) Then
                Dim cf As cCastleFix = aCastleFix(.Home)
                Me.numSrcMap.Value = cf.Map
                Me.numSrcX.Value = cf.X
                Me.numSrcY.Value = cf.Y
            End If
        End With
    End Sub

    Private Sub picFace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFace.Click
        With Me.pSamurai
            ' SelFace gets the picture field and the shown image.
            SelFace(.Pic, Me.picFace.Image)
        End With
    End Sub

    Private Sub txtTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.Click
        With Me.pSamurai
            ' Trust and salary are read from the record after the pick. They replace whatever was
            ' typed in those boxes before.
            ShowCombo("职位", aTitle, .Title, Me.txtTitle.Text)
            Me.numTrust.Value = .StdTrust
            Me.numSalary.Value = .StdSalary
        End With
    End Sub

    Private Sub txtTroop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTroop.Click
        With Me.pSamurai
            ' The army post is picked into its slot of vArmy.
            ShowCombo("军职", aArmyPos, .vArmy(.eArmy.Pos), Me.txtTroop.Text)
        End With
    End Sub

    Private Sub txtCurAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCurAction.Click
        With Me.pSamurai
            ' The current action can only be chosen from the entries in aAction.
            ShowCombo("当前行动", Me.aAction, .CurAction, Me.txtCurAction.Text)
        End With
    End Sub

    Private Sub txtTgtAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTgtAction.Click
        With Me.pSamurai
            ShowCombo("目标行动", Me.aAction, .TgtAction, Me.txtTgtAction.Text)
        End With
    End Sub

    Private Sub txtTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTask.Click
        With Me.pSamurai
            ShowCombo("任务", aNpcTask, .vTask(.eTask.Type), Me.txtTask.Text)

            ' Task codes 0 and 21 send the general home. For example, picking 21 copies the source
            ' position into the destination and sets both actions to 20.
            Select Case .vTask(.eTask.Type)
                Case 0, 21
                    Me.GoHome()
            End Select
        End With
    End Sub

    Private Sub chkOver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOver.CheckedChanged
        ' Only the user checking the box sends the general home: Token is off while Load fills it,
        ' and clearing it changes nothing else.
        If Me.Token And Me.chkOver.Checked Then
            Me.GoHome()
        End If
    End Sub

    Private Sub txtTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTarget.Click
        With Me.pSamurai
            ' The target list depends on the task type, so the task should be chosen first.
            ' txtTask_Click does not redraw txtTarget.
            SelNpcTarget(.vTask(.eTask.Type), .vTarget(.eTarget.Value), Me.txtTarget.Text)
        End With
    End Sub

    ''' <summary>
    ''' Each of the six position handlers rebuilds both location strings, not just the one whose box
    ''' changed.
    ''' </summary>
    Private Sub numCurMap_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCurMap.ValueChanged
        Me.LoadOthers()
    End Sub

    Private Sub numCurX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCurX.ValueChanged
        Me.LoadOthers()
    End Sub

    Private Sub numCurY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCurY.ValueChanged
        Me.LoadOthers()
    End Sub

    Private Sub numDestMap_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDestMap.ValueChanged
        Me.LoadOthers()
    End Sub

    Private Sub numDestX_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDestX.ValueChanged
        Me.LoadOthers()
    End Sub

    Private Sub numDestY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDestY.ValueChanged
        Me.LoadOthers()
    End Sub

    ''' <summary>
    ''' Refreshes the current and destination location texts from the box values, not from the
    ''' record. Edits therefore show up before they are saved.
    ''' </summary>
    Private Sub LoadOthers()
        If Not Me.Token Then
            Return
        End If

        With Me
            ' Locate turns a map number and X/Y pair into display text.
            .txtCurLocate.Text = Locate(.numCurMap.Value, .numCurX.Value, .numCurY.Value)
            .txtDestLocate.Text = Locate(.numDestMap.Value, .numDestX.Value, .numDestY.Value)
        End With
    End Sub

    ''' <summary>
    ''' Turns Token off so the three destination assignments below don't each rebuild the locations.
    ''' It rebuilds them once at the end.
    ''' </summary>
    Private Sub GoHome()
        Me.Token = False

        With Me.pSamurai
            ' The destination is changed only in the boxes, so it reaches the record only if the
            ' user saves.
            Me.numDestMap.Value = Me.numSrcMap.Value
            Me.numDestX.Value = Me.numSrcX.Value
            Me.numDestY.Value = Me.numSrcY.Value

            ' Code 20 is the one entry in aAction, so the label lookup is always filled.
            .TgtAction = 20
            Me.txtTgtAction.Text = Me.aAction(20)

            .CurAction = 20
            Me.txtCurAction.Text = Me.aAction(20)
        End With

        Me.Token = True
        Me.LoadOthers()
    End Sub
End Class
