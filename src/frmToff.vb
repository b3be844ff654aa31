''' <summary>
''' Lets the user browse and edit the cToff records in aToff and write them all back into a binary
''' file. The caller sets File, Offset, aToff and Index before the form loads. Selecting a list
''' entry copies that record into the controls. Save copies the controls back into the record,
''' rewrites every record starting at Offset, and rebuilds the list. LoadOthers fills the
''' background, town and memo fields from the current values, and the Token flag stops it running
''' while the controls are being filled. When the form closes, Index holds the chosen position or
''' &amp;HFF.
''' </summary>
Public Class frmToff
    Const FaceBase As Integer = &HD0
    ''' <summary>
    ''' Position of the record being edited; it outlives LoadList's clearing so btnSave_Click can
    ''' select it again.
    ''' </summary>
    Dim iToff As Integer
    Public File As String
    Public Offset As Long
    Public aToff() As cToff
    Public Index As Integer
    Dim aJob As cTxtTab
    ''' <summary>
    ''' False while the selection handler sets control values, so the ValueChanged handlers that
    ''' call LoadOthers do nothing until every field is filled.
    ''' </summary>
    Dim Token As Boolean


    Private Sub frmToff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The maxima are set before any record value is assigned, because a NumericUpDown throws
        ' when Value is set above Maximum.
        numPic.Maximum = &H2F
        numLv.Maximum = &HFF
        numAmity.Maximum = &HFF
        numMap.Maximum = &HFFFF
        numX.Maximum = &HFF
        numY.Maximum = &HFF
        numState.Maximum = &HFF

        ' Table mapping Job codes 0 to 7 to display text, used by txtJob and ShowCombo.
        aJob = New cTxtTab
        aJob(0) = "茶人"
        aJob(1) = "商人"
        aJob(2) = "艺术家"
        aJob(3) = "南蛮人"
        aJob(4) = "僧侣"
        aJob(5) = "神父"
        aJob(6) = "天皇"
        aJob(7) = "公卿"

        LoadList()
        ' An Index outside the list leaves nothing selected and the controls unfilled.
        If Index >= 0 And Index < lstToff.Items.Count Then
            lstToff.SelectedIndex = Index
        End If
    End Sub

    Private Sub lstToff_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstToff.SelectedIndexChanged
        ' LoadList's Items.Clear leaves no selection; iToff is kept for btnSave_Click to select again.
        If lstToff.SelectedIndex < 0 Then Exit Sub
        iToff = lstToff.SelectedIndex

        With aToff(iToff)
            Token = False

            txtFirst.Text = .sFirst
            txtLast.Text = .sLast
            numPic.Value = .Pic
            txtJob.Text = aJob(.Job)

            numLv.Value = .Lv
            numAmity.Value = .Amity
            numMap.Value = .Map
            numX.Value = .X
            numY.Value = .Y
            numState.Value = .State

            ' ValueChanged does not fire when Pic is 0 and the control already shows 0, so the
            ' face is loaded here the first time.
            If IsNothing(picFace.Image) And numPic.Value = 0 Then
                picFace.Image = GetFace(numPic.Value + FaceBase)
            End If

            Token = True


            LoadOthers()

            btnSave.Enabled = True
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Job is not read from any control here.
        With aToff(iToff)
            .sFirst = txtFirst.Text
            .sLast = txtLast.Text
            .Pic = numPic.Value

            .Lv = numLv.Value
            .Amity = numAmity.Value
            .Map = numMap.Value
            .X = numX.Value
            .Y = numY.Value
            .State = numState.Value

            ' Every record is rewritten, not only this one; LoadList then shows edited names, and
            ' reselecting iToff reloads the controls.
            SaveFile()
            LoadList()
            lstToff.SelectedIndex = iToff
        End With
    End Sub
    Private Sub LoadList()
        Dim i As Integer
        Dim oIdx As New cIdx(aToff.Length - 1)
        lstToff.Items.Clear()
        For i = 0 To aToff.Length - 1
            lstToff.Items.Add(oIdx.sPrefix(i) & aToff(i).sFull)
        Next
    End Sub
    Private Sub SaveFile()
        ' FileMode.Open needs the file to exist; records are overwritten one after another in
        ' place from Offset.
        Dim oStream As New System.IO.FileStream(File, IO.FileMode.Open)
        Dim oWriter As New IO.BinaryWriter(oStream)
        oStream.Seek(Offset, IO.SeekOrigin.Begin)
        For Each oToff As cToff In aToff
            oToff.Write(oWriter)
        Next
        ' Closing the BinaryWriter also closes the FileStream under it.
        oWriter.Close()
    End Sub


    Private Sub numPic_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPic.ValueChanged
        ' Pic 0 to &H2F maps onto face numbers from FaceBase upward, e.g. Pic 5 gives &HD5.
        picFace.Image = GetFace(numPic.Value + FaceBase)
    End Sub

    Private Sub btnNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNone.Click
        ' &HFF is returned instead of a list position.
        Index = &HFF
        Me.Close()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Index = iToff
        Me.Close()
    End Sub

    Private Sub txtJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJob.Click
        ShowCombo("职业", aJob, aToff(iToff).Job, txtJob.Text)
        LoadOthers()
    End Sub

    Private Sub LoadOthers()
        If Not Token Then Return

        With aToff(iToff)
            ' The background number is Job plus one, e.g. Job 0 gives 1.
            picPlace.Image = GetToffBg(.Job + 1)
            ' Uses control values rather than the record, so unsaved edits show at once.
            txtTown.Text = Locate(numMap.Value, numX.Value, numY.Value)

            Select Case .Job
                Case 1
                    lblMemo.Text = "枪支"
                    lblMemo.Show()
                    If numState.Value > 0 Then
                        ' Integer division: State 3 and Amity 47 give 300 + (4 * 30) = 420.
                        txtMemo.Text = (numState.Value * 100) + ((numAmity.Value \ 10) * 30)
                    Else
                        txtMemo.Text = 0
                    End If
                    txtMemo.TextAlign = HorizontalAlignment.Right
                    txtMemo.Show()

                Case 2
                    lblMemo.Text = "工期"
                    lblMemo.Show()
                    ' State 200 gives 55.
                    txtMemo.Text = (255 - numState.Value)
                    txtMemo.TextAlign = HorizontalAlignment.Right
                    txtMemo.Show()

                Case 3
                    lblMemo.Text = "枪支"
                    lblMemo.Show()

                    If numState.Value > 0 Then
                        txtMemo.Text = "有"
                    Else
                        txtMemo.Text = "无"
                    End If

                    txtMemo.TextAlign = HorizontalAlignment.Left
                    txtMemo.Show()

                Case 4, 5
                    lblMemo.Text = "委托"
                    lblMemo.Show()

                    ' State is used as an index into sOrg.
                    txtMemo.Text = sOrg(numState.Value)
                    txtMemo.TextAlign = HorizontalAlignment.Left
                    txtMemo.Show()
                ' Any other Job, such as 0, 6 or 7, hides the memo label and field.
                Case Else
                    lblMemo.Hide()
                    txtMemo.Hide()

            End Select


        End With
    End Sub
    ''' <summary>
    ''' These handlers keep the derived fields in step with each edit.
    ''' </summary>
    Private Sub numState_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numState.ValueChanged
        LoadOthers()
    End Sub
    Private Sub numMap_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMap.ValueChanged
        LoadOthers()
    End Sub

    Private Sub numX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numX.ValueChanged
        LoadOthers()
    End Sub

    Private Sub numY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numY.ValueChanged
        LoadOthers()
    End Sub

End Class
