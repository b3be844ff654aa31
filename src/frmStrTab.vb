''' <summary>
''' A form for browsing and editing the string tables in aStrTab. Loading lists the tables, picking
''' a table fills the entry list, and picking an entry shows its text, bytes as hex, start offset
''' and length. Saving puts the edited text into the chosen table, writes that table back into
''' main_exe, then shows the stored values again. iStrTab (table number from 1) and iText (entry
''' index from 0) carry the selection between the handlers.
''' </summary>
Public Class frmStrTab

	Private iStrTab As Integer = 1
	Private iText As Integer

	Private Sub frmStrTab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		lvwStrTab.Columns.Clear()
		lvwStrTab.Columns.Add("序号", 62)
		lvwStrTab.Columns.Add("文本", 352)

		lstStrTab.Items.Clear()
		Dim i As Integer
		For i = 0 To aStrTab.Count - 1
			lstStrTab.Items.Add(i)
		Next
		' Setting SelectedIndex raises lstStrTab_SelectedIndexChanged, which fills the entry list.
		lstStrTab.SelectedIndex = iStrTab - 1
	End Sub

	Private Sub lstStrTab_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstStrTab.SelectedIndexChanged
		' List positions start at 0, but aStrTab is read with numbers from 1, so position 0
		' becomes table 1.
		iStrTab = lstStrTab.SelectedIndex + 1

		Dim pStrTab As cStrTab = aStrTab.Item(iStrTab)
		Dim idx As New cIdx(pStrTab.Count - 1)

		lvwStrTab.Items.Clear()

		Dim lvwItem As ListViewItem
		Dim i As Integer
		For i = 0 To pStrTab.Count - 1
			lvwItem = New ListViewItem
			lvwItem.Text = idx.sIndex(i)
			lvwItem.SubItems.Add(pStrTab.Item(i))
			lvwStrTab.Items.Add(lvwItem)
		Next

		' Keeps the last entry index in range when switching to a shorter table; for example, 7
		' becomes 4 for a table of five entries.
		If iText > (pStrTab.Count() - 1) Then
			iText = pStrTab.Count() - 1
		End If

		lvwStrTab.Items(iText).Selected = True

	End Sub


	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		Dim pStrTab As cStrTab = aStrTab.Item(iStrTab)
		pStrTab.Item(iText) = txtText.Text

		Call SaveFile()

		lvwStrTab.Items(iText).SubItems(1).Text = pStrTab.Item(iText)
		txtText.Text = pStrTab.Item(iText)
		txtBuffer.Text = Byte2Hex(pStrTab.Buffer(iText))

	End Sub

	Private Sub SaveFile()
		Dim bw As IO.BinaryWriter
		' FileMode.Open does not truncate the file, so only the bytes the table writes are
		' replaced.
		Dim fs As New IO.FileStream(main_exe, IO.FileMode.Open)
		bw = New IO.BinaryWriter(fs)
		aStrTab(iStrTab).Write(bw)
		bw.Close()
	End Sub

	Private Sub lvwStrTab_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwStrTab.SelectedIndexChanged
		' Skips events where nothing is selected, such as when the list is refilled.
		If lvwStrTab.SelectedIndices.Count > 0 Then
			iText = lvwStrTab.SelectedIndices.Item(0)

			Dim pStrTab As cStrTab = aStrTab.Item(iStrTab)

			txtText.Text = pStrTab.Item(iText)
			txtBuffer.Text = Byte2Hex(pStrTab.Buffer(iText))

			txtFrom.Text = "&H" & Hex$(pStrTab.From(iText))
			txtLength.Text = CStr(pStrTab.Length(iText))

			btnSave.Enabled = True

		End If

	End Sub
End Class
