''' <summary>
''' Each overload titles a new frmCombo, seeds its Index, shows it as a modal dialog, reads the
''' chosen Index back and disposes the form. The list overloads return the chosen entry's text,
''' while the bare one disables cboText and returns the index as text.
''' </summary>
Module mCombo
    Public Const sEmpty As String = ""

    Public Sub ShowCombo(ByVal v_Title As String, ByVal v_List As cStrTab, ByRef v_Index As Integer, ByRef v_Text As String)
        Dim frmCB As New frmCombo()

        frmCB.Text = v_Title
        frmCB.pStrTab = v_List
        frmCB.Index = v_Index
        frmCB.ShowDialog()
        v_Index = frmCB.Index
        frmCB.Dispose()
        v_Text = v_List.Item(v_Index)
    End Sub
    Public Sub ShowCombo(ByVal v_Title As String, ByVal v_List As cTxtTab, ByRef v_Index As Integer, ByRef v_Text As String)
        Dim frmCB As New frmCombo()

        frmCB.Text = v_Title
        frmCB.pTxtTab = v_List
        frmCB.Index = v_Index
        frmCB.ShowDialog()
        v_Index = frmCB.Index
        frmCB.Dispose()
        v_Text = v_List.Item(v_Index)
    End Sub
    Public Sub ShowCombo(ByVal v_Title As String, ByRef v_Index As Integer, ByRef v_Text As String)
        Dim frmCB As New frmCombo()

        frmCB.Text = v_Title
        frmCB.Index = v_Index
        frmCB.cboText.Enabled = False
        frmCB.ShowDialog()
        v_Index = frmCB.Index
        frmCB.Dispose()

        ' Integer to String conversion, so index 7 comes back as "7".
        v_Text = v_Index
    End Sub
End Module
