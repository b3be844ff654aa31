''' <summary>
''' Edits castle records in aCastleVar and the spy-view records in aCastleSpy that share their
''' positions, then writes both arrays back to a binary file. The caller sets File, Offset, both
''' arrays and Index before showing the form. Load sets control ranges, fills the list and selects
''' Index. Picking a castle copies its fields into the controls, and Save copies them back, rewrites
''' the file and reloads the list. Money and food are shown times 10, rifles and horses times 100.
''' On close, Index holds the chosen castle, or 255 for none.
''' </summary>
Public Class frmCastleVar

    ''' <summary>
    ''' Displayed value = stored value × scale, so stored Money 6553 shows as 65530; the Load
    ''' maximums are the scale times 65535 or 255.
    ''' </summary>
    Public Const MoneyScale As Integer = 10
    Public Const FoodScale As Integer = 10
    Public Const RifleScale As Integer = 100
    Public Const HorseScale As Integer = 100

    Private iCastle As Integer
    Public File As String
    Public Offset As Int64
    Public aCastleVar() As cCastleVar
    Public aCastleSpy() As cCastleSpy
    Public Index As Integer

    ''' <summary>
    ''' False while a castle's values are being copied into the controls, so numLv and chkType
    ''' change events don't run LoadOthers on half-loaded values; it stays False until the first
    ''' selection.
    ''' </summary>
    Dim Token As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub

    Private Sub frmCastleVar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numCrop.Maximum = 255
        numControl.Maximum = 255
        numMoney.Maximum = 655350
        numMoney.Increment = MoneyScale
        numFood.Maximum = 655350
        numFood.Increment = FoodScale
        numSoldier.Maximum = 65535
        numMorale.Maximum = 255
        numRifle.Maximum = 25500
        numRifle.Increment = RifleScale
        numHorse.Maximum = 25500
        numHorse.Increment = HorseScale
        numLv.Maximum = 3
        numLimit.Maximum = 255
        numDefense.Maximum = 255

        numSpyCrop.Maximum = 255
        numSpyControl.Maximum = 255
        numSpyMoney.Maximum = 655350
        numSpyMoney.Increment = MoneyScale
        numSpyFood.Maximum = 655350
        numSpyFood.Increment = FoodScale
        numSpySoldier.Maximum = 65535
        numSpyMorale.Maximum = 255
        numSpyRifle.Maximum = 25500
        numSpyRifle.Increment = RifleScale
        numSpyHorse.Maximum = 25500
        numSpyHorse.Increment = HorseScale

        LoadList()
        ' An Index outside the list leaves nothing selected until the user picks a castle.
        If Index >= 0 And Index < lstCastleVar.Items.Count Then
            lstCastleVar.SelectedIndex = Index
        End If

    End Sub

    Private Sub lstCastleVar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCastleVar.SelectedIndexChanged
        ' LoadList's Items.Clear leaves no selection; iCastle is kept for btnSave_Click to select again.
        If lstCastleVar.SelectedIndex < 0 Then Exit Sub
        ' List positions equal array positions, and the same index reads aCastleSpy, so that array
        ' needs at least as many entries as aCastleVar.
        iCastle = lstCastleVar.SelectedIndex
        Dim CastleVar As cCastleVar = Me.aCastleVar(iCastle)
        Dim CastleSpy As cCastleSpy = Me.aCastleSpy(iCastle)
        With CastleVar

            Token = False
            txtName.Text = .sName
            txtHead.Text = mTaiKou.sSamurai(.Head)
            txtOrg.Text = mTaiKou.sOrg(.Org)

            numCrop.Value = .Crop
            numControl.Value = .Control
            numMoney.Value = .Money * MoneyScale
            numFood.Value = .Food * FoodScale
            numSoldier.Value = .Soldier
            numMorale.Value = .Morale
            numRifle.Value = .Rifle * RifleScale
            numHorse.Value = .Horse * HorseScale

            ' Any nonzero state byte reads as checked.
            chkCapital.Checked = .vState(cCastleVar.eState.Capital) <> 0
            chkCombat.Checked = .vState(cCastleVar.eState.Combat) <> 0
            chkDirect.Checked = .vState(cCastleVar.eState.Direct) <> 0
            chkLink.Checked = .vState(cCastleVar.eState.Link) <> 0
            chkType.Checked = .vState(cCastleVar.eState.Type) <> 0
            numLv.Value = .vState(cCastleVar.eState.Lv)

            numDefense.Value = .Defense
        End With

        With CastleSpy
            numSpyCrop.Value = .Crop
            numSpyControl.Value = .Control
            numSpyMoney.Value = .Money * MoneyScale
            numSpyFood.Value = .Food * FoodScale
            numSpySoldier.Value = .Soldier
            numSpyMorale.Value = .Morale
            numSpyRifle.Value = .Rifle * RifleScale
            numSpyHorse.Value = .Horse * HorseScale
        End With
        ' Set before LoadOthers so the picture and limit are computed once from the complete set
        ' of values.
        Token = True
        LoadOthers()


        btnSave.Enabled = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Me.aCastleVar(iCastle)
            .sName = txtName.Text
            .Crop = numCrop.Value
            .Control = numControl.Value
            ' A value typed off the increment, such as 65535, gives a fractional quotient (6553.5)
            ' that is converted on assignment to the field.
            .Money = numMoney.Value / MoneyScale
            .Food = numFood.Value / FoodScale
            .Soldier = numSoldier.Value
            .Morale = numMorale.Value
            .Rifle = numRifle.Value / RifleScale
            .Horse = numHorse.Value / HorseScale

            .vState(cCastleVar.eState.Capital) = chkCapital.Checked
            .vState(cCastleVar.eState.Combat) = chkCombat.Checked
            .vState(cCastleVar.eState.Direct) = chkDirect.Checked
            .vState(cCastleVar.eState.Link) = chkLink.Checked
            .vState(cCastleVar.eState.Type) = chkType.Checked
            .vState(cCastleVar.eState.Lv) = numLv.Value

            .Defense = numDefense.Value
        End With

        With Me.aCastleSpy(iCastle)
            .Crop = numSpyCrop.Value
            .Control = numSpyControl.Value
            .Money = numSpyMoney.Value / MoneyScale
            .Food = numSpyFood.Value / FoodScale
            .Soldier = numSpySoldier.Value
            .Morale = numSpyMorale.Value
            .Rifle = numSpyRifle.Value / RifleScale
            .Horse = numSpyHorse.Value / HorseScale
        End With

        ' Every record is rewritten, not only this one. LoadList then shows a changed name, and
        ' reselecting iCastle reruns SelectedIndexChanged, so the controls show the stored,
        ' rescaled values.
        SaveFile()
        LoadList()
        lstCastleVar.SelectedIndex = iCastle
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' iCastle is 0 if no castle was ever selected.
        Me.Index = iCastle
        Me.Close()
    End Sub

    Private Sub btnNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNone.Click
        ' 255 is returned instead of a list position to mean no castle.
        Me.Index = 255
        Me.Close()
    End Sub


    Private Sub LoadList()
        Dim idx As New cIdx(Me.aCastleVar.Length - 1)
        lstCastleVar.Items.Clear()
        Dim I As Integer
        For I = 0 To Me.aCastleVar.Length - 1
            lstCastleVar.Items.Add(idx.sPrefix(CUInt(I)) & Me.aCastleVar(I).sName)
        Next
    End Sub

    Private Sub SaveFile()
        ' FileMode.Open needs an existing file. All castle records, then all spy records, are
        ' written from Offset in array order, so the file must hold them contiguously. Closing the
        ' writer also closes the stream.
        Dim FileStream As New IO.FileStream(File, IO.FileMode.Open)
        Dim Writer As New IO.BinaryWriter(FileStream)
        FileStream.Seek(Offset, IO.SeekOrigin.Begin)

        For Each CastleVar As cCastleVar In Me.aCastleVar
            CastleVar.Write(Writer)
        Next
        For Each CastleSpy As cCastleSpy In Me.aCastleSpy
            CastleSpy.Write(Writer)
        Next
        Writer.Close()
    End Sub

    Private Sub txtOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrg.Click
        With Me.aCastleVar(iCastle)
            Dim Org As Integer = .Org
            ' This changes the record at once, without waiting for Save. CByte throws if the
            ' returned value is outside 0–255.
            mTaiKou.SelOrg(Org, txtOrg.Text)
            .Org = CByte(Org)
        End With

    End Sub

    Private Sub txtHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHead.Click
        With Me.aCastleVar(iCastle)
            Dim Head As Integer = .Head
            mTaiKou.SelSamurai(Head, txtHead.Text)
            ' As with Org, the head is stored immediately and narrowed with CByte.
            .Head = CByte(Head)
        End With

    End Sub

    Private Sub chkType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkType.CheckedChanged
        LoadOthers()
    End Sub

    Private Sub numLv_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLv.ValueChanged
        LoadOthers()
    End Sub

    Private Sub LoadOthers()
        If Not Token Then Exit Sub
        ' Level 3, or level 2 with chkType checked, uses the next castle image: level 2 with the
        ' type set gives image 3, without it image 2.
        If numLv.Value > 2 Or (numLv.Value = 2 And chkType.Checked) Then
            picCastle.Image = mGraph.GetGraph(mGraph.eGraph.Castle, numLv.Value + 1)
        Else
            picCastle.Image = mGraph.GetGraph(mGraph.eGraph.Castle, numLv.Value)
        End If
        ' The limit is CropBase plus this castle's Product attribute times the level, so a Product
        ' of 20 at level 2 adds 40. It is display only, since btnSave never reads numLimit.
        numLimit.Value = cCastleFix.CropBase + mTaiKou.aCastleFix(iCastle)(cCastleFix.eAttrib.Product) * numLv.Value
    End Sub
End Class
