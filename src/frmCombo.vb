''' <summary>
''' Dialog for choosing a code from 0 to 255 while showing its text, keeping a numeric box and a
''' combo list of prefixed table entries in step. On load it fills the list from pStrTab, or from
''' pTxtTab if that is absent, then shows the code in Index. The Token flag makes the two change
''' handlers skip each other's echo event. Closing leaves the result in Index.
''' </summary>
Public Class frmCombo
    Public pStrTab As cStrTab
    Public pTxtTab As cTxtTab
    Public Index As Integer
    Private Token As Boolean = True

    Private Sub frmCombo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numCode.Maximum = 255         '初始化代码空间数
        cboText.Items.Clear()
        Dim i As Integer
        Dim idx As cIdx
        If Not IsNothing(pStrTab) Then
            idx = New cIdx(pStrTab.Count - 1)
            For i = 0 To pStrTab.Count - 1
                cboText.Items.Add(idx.sPrefix(i) & pStrTab(i))
            Next i
        ElseIf Not IsNothing(pTxtTab) Then
            idx = New cIdx(pTxtTab.Count - 1)
            For i = 0 To pTxtTab.Count - 1
                cboText.Items.Add(idx.sPrefix(i) & pTxtTab(i))
            Next
        End If
        ' Setting Value to the value it already holds raises no ValueChanged, so LoadText is
        ' called directly here.
        If numCode.Value = Index Then
            LoadText()
        Else
            numCode.Value = Index
        End If
    End Sub

    Private Sub numCode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCode.ValueChanged
        If Token Then
            Token = False
            LoadText()
            Token = True
        End If
    End Sub

    Private Sub LoadText()     '从cboText中选择一个合法的项目
        ' Code 7 with five texts has no item, so the selection is cleared.
        If numCode.Value < cboText.Items.Count Then     '文本存在时
            cboText.SelectedIndex = numCode.Value
        Else                   '文本不存在时
            cboText.SelectedIndex = -1
        End If
    End Sub

    Private Sub btnNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNone.Click
        ' 255 means no text, and it is also the top of the code range.
        Index = 255
        Me.Close()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Index = numCode.Value
        Me.Close()
    End Sub

    Private Sub cboText_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboText.SelectedIndexChanged
        If Token Then
            Token = False
            ' Item i holds table entry i, so the code is the selected index.
            numCode.Value = cboText.SelectedIndex
            Token = True
        End If
    End Sub


End Class
