''' <summary>
''' Lets the user pick a 16-bit face index either directly or as six packed fields, and shows the
''' name from pIdx and the picture from mGraph.GetFace for it. numIndex_ValueChanged unpacks the
''' index into the field boxes, and UpdateIndex packs the field boxes back into the index. Bits 0-1
''' hold type, 2-4 mouth, 5-7 eye, 8-10 below, 11-13 above and 14-15 nose, so each field box's
''' Maximum matches its bit width. The caller sets Index before showing the form and reads it
''' afterwards.
''' </summary>
Public Class frmFace
    Dim iFace As UInt16
    Public Index As UInt16
    ''' <summary>
    ''' Re-entrancy guard: False while one handler pushes values into the other boxes, so their
    ''' ValueChanged handlers do nothing instead of recomputing and recursing.
    ''' </summary>
    Dim Token As Boolean

    Dim pIdx As New cIdx(65535)

    Private Sub frmFace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        numIndex.Maximum = 65535
        numType.Maximum = 3
        numAbove.Maximum = 7
        numBelow.Maximum = 7
        numEye.Maximum = 7
        numMouth.Maximum = 7
        numNose.Maximum = 3
        Token = True
        ' Setting numIndex to its current value raises no ValueChanged, so the name and the picture
        ' are loaded here.
        If Index = numIndex.Value Then
            txtIndex.Text = pIdx.sData(Index)
            picFace.Image = mGraph.GetFace(Index)
        Else
            numIndex.Value = Index
        End If
    End Sub

    Private Sub numIndex_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numIndex.ValueChanged
        If Token Then
            iFace = numIndex.Value
            txtIndex.Text = pIdx.sData(iFace)
            picFace.Image = mGraph.GetFace(iFace)
            Token = False
            ' For example, 4660 gives type 0, mouth 5, eye 1, below 2, above 2 and nose 0.
            numType.Value = iFace And 3
            numMouth.Value = (iFace >> 2) And 7
            numEye.Value = (iFace >> 5) And 7
            numBelow.Value = (iFace >> 8) And 7
            numAbove.Value = (iFace >> 11) And 7
            numNose.Value = (iFace >> 14) And 3
            Token = True
        End If
    End Sub

    Private Sub numType_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numType.ValueChanged
        UpdateIndex()
    End Sub

    Private Sub numAbove_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numAbove.ValueChanged
        UpdateIndex()
    End Sub

    Private Sub numBelow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numBelow.ValueChanged
        UpdateIndex()
    End Sub

    Private Sub numEye_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numEye.ValueChanged
        UpdateIndex()
    End Sub

    Private Sub numNose_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numNose.ValueChanged
        UpdateIndex()
    End Sub

    Private Sub numMouth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numMouth.ValueChanged
        UpdateIndex()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Index changes only here, so closing the form any other way leaves the caller's value
        ' unchanged.
        Index = iFace
        Me.Close()
    End Sub

    Private Sub UpdateIndex()
        If Token Then
            iFace = numType.Value
            iFace = iFace Or (numMouth.Value << 2)
            iFace = iFace Or (numEye.Value << 5)
            iFace = iFace Or (numBelow.Value << 8)
            iFace = iFace Or (numAbove.Value << 11)
            iFace = iFace Or (numNose.Value << 14)
            txtIndex.Text = pIdx.sData(iFace)
            picFace.Image = mGraph.GetFace(iFace)
            ' Stops numIndex_ValueChanged from decoding the value that was just encoded.
            Token = False
            numIndex.Value = iFace
            Token = True
        End If
    End Sub
End Class
