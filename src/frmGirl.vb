' Edits an array of cGirl records that the caller supplies in aGirl, together with the File path
' and the Offset where the records start in it. These three fields must be set before the form
' loads. Selecting a list entry copies that record into the controls. Save copies the controls
' back, rewrites every record at Offset, then rebuilds the list. Entry 29 is handled apart: it
' shows vWife flags, title and advice instead of the eight vAttrib checkboxes.
Imports System.IO

Public Class frmGirl

    ''' <summary>
    ''' Index of the record being edited; it starts at 0. LoadList selects this index again after
    ''' each rebuild, and Save and the pickers act on it.
    ''' </summary>
    Dim iGirl As Integer
    Public File As String
    Public Offset As Long
    Public aGirl() As cGirl
    Dim aAdvice As cTxtTab

    Public Sub New()
        InitializeComponent()
        ' btnSave_Click has no Handles clause, so this line is its only wiring.
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub

    Private Sub frmGirl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Raising the limits lets any 16-bit picture number and any one-byte amity value be shown
        ' without the control rejecting it.
        numPic.Maximum = UShort.MaxValue
        numAmity.Maximum = 255
        ' Advice labels for values 0 to 2, looked up by the record's Advice value.
        aAdvice = New cTxtTab
        aAdvice(0) = "学剑术"
        aAdvice(1) = "学骑马"
        aAdvice(2) = "学铁炮"
        ' LoadList ends by setting SelectedIndex, which raises SelectedIndexChanged and fills the
        ' controls for entry 0.
        LoadList()
    End Sub

    Private Sub lstGirl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstGirl.SelectedIndexChanged
        ' LoadList's Items.Clear leaves no selection; iGirl is kept for LoadList to select again.
        If lstGirl.SelectedIndex < 0 Then Exit Sub
        iGirl = lstGirl.SelectedIndex
        With aGirl(iGirl)
            txtName.Text = .sName
            numPic.Value = .Pic
            txtOrg.Text = sOrg(.Org)
            numAmity.Value = .Amity
            ' Entry 29 swaps the attribute checkboxes for the title, advice, idle and evade
            ' controls.
            If iGirl = 29 Then
                chkSimple.Hide()
                chkVanity.Hide()
                chkGentle.Hide()
                chkBeauty.Hide()
                chkCommit.Hide()
                chkRev.Hide()
                chkMadam.Hide()
                chkNoble.Hide()
                txtTitle.Show()
                txtAdvice.Show()
                chkIdle.Show()
                chkEvade.Show()
                txtTitle.Text = aTitle(.vWife(cGirl.eWife.Title))
                txtAdvice.Text = aAdvice(.vWife(cGirl.eWife.Advice))
                chkEvade.Checked = .vWife(cGirl.eWife.Evade)
                chkIdle.Checked = .vWife(cGirl.eWife.Idle)
            Else
                chkSimple.Show()
                chkVanity.Show()
                chkGentle.Show()
                chkBeauty.Show()
                chkCommit.Show()
                chkRev.Show()
                chkMadam.Show()
                chkNoble.Show()
                txtTitle.Hide()
                txtAdvice.Hide()
                chkIdle.Hide()
                chkEvade.Hide()
                chkNoble.Checked = .vAttrib(cGirl.eAttrib.Noble)
                chkMadam.Checked = .vAttrib(cGirl.eAttrib.Madam)
                chkRev.Checked = .vAttrib(cGirl.eAttrib.Rev)
                chkCommit.Checked = .vAttrib(cGirl.eAttrib.Commit)
                chkBeauty.Checked = .vAttrib(cGirl.eAttrib.Beauty)
                chkGentle.Checked = .vAttrib(cGirl.eAttrib.Gentle)
                chkVanity.Checked = .vAttrib(cGirl.eAttrib.Vanity)
                chkSimple.Checked = .vAttrib(cGirl.eAttrib.Simple)
            End If
            ' Setting numPic.Value raises ValueChanged only when the number differs, so the
            ' picture is refreshed here as well. For example, two records with the same Pic would
            ' otherwise keep a stale image.
            picHime.Image = GetHime(numPic.Value)
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With aGirl(iGirl)
            .sName = txtName.Text
            .Pic = numPic.Value
            .Amity = numAmity.Value
            ' Entry 29 keeps title and advice in the same byte; they are set by their pickers.
            If iGirl = 29 Then
                .vWife(cGirl.eWife.Idle) = chkIdle.Checked
                .vWife(cGirl.eWife.Evade) = chkEvade.Checked
            Else
                .vAttrib(cGirl.eAttrib.Noble) = chkNoble.Checked
                .vAttrib(cGirl.eAttrib.Madam) = chkMadam.Checked
                .vAttrib(cGirl.eAttrib.Rev) = chkRev.Checked
                .vAttrib(cGirl.eAttrib.Commit) = chkCommit.Checked
                .vAttrib(cGirl.eAttrib.Beauty) = chkBeauty.Checked
                .vAttrib(cGirl.eAttrib.Gentle) = chkGentle.Checked
                .vAttrib(cGirl.eAttrib.Vanity) = chkVanity.Checked
                .vAttrib(cGirl.eAttrib.Simple) = chkSimple.Checked
            End If
        End With
        ' LoadList runs after the write, so a renamed entry shows its new name and the same entry
        ' is selected again.
        SaveFile()
        LoadList()
    End Sub

    Private Sub LoadList()
        ' Built from the highest index, aGirl.Length - 1, and used to prefix each list row.
        Dim idx As New cIdx(aGirl.Length - 1)
        Dim I As Integer
        lstGirl.Items.Clear()
        For I = 0 To aGirl.Length - 1
            lstGirl.Items.Add(idx.sPrefix(I) & aGirl(I).sName)
        Next I
        lstGirl.SelectedIndex = iGirl
    End Sub

    Private Sub SaveFile()
        ' FileMode.Open needs the file to exist and leaves its length as is, so only the bytes
        ' from Offset onward are overwritten.
        Dim f As New FileStream(File, FileMode.Open)
        Dim w As New BinaryWriter(f)
        Dim oGirl As cGirl
        f.Seek(Offset, SeekOrigin.Begin)
        ' Each Write advances the stream, so the records land back to back in array order.
        For Each oGirl In aGirl
            oGirl.Write(w)
        Next oGirl
        ' Closing the BinaryWriter also closes the FileStream under it.
        w.Close()
    End Sub

    Private Sub txtOrg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrg.Click
        With aGirl(iGirl)
            SelOrg(.Org, txtOrg.Text)
        End With
    End Sub

    Private Sub numPic_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numPic.ValueChanged
        picHime.Image = GetHime(numPic.Value)
    End Sub

    Private Sub txtTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.Click
        With aGirl(iGirl)
            ' The picker gets the current Title value and the text box, because Save does not
            ' write this byte back.
            ShowCombo("头衔", aTitle, .vWife(cGirl.eWife.Title), txtTitle.Text)
        End With
    End Sub

    Private Sub txtAdvice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdvice.Click
        With aGirl(iGirl)
            ShowCombo("建议", aAdvice, .vWife(cGirl.eWife.Advice), txtAdvice.Text)
        End With
    End Sub

End Class
