' Shows the images packed in the game's data files. Picking a file in the combo box decodes every
' image in it into aGraph and stores each image's starting byte offset in aOffset. The list box
' then gets one entry per image, and picking an entry displays that image and its size. The two
' collections are filled together, so item n of aOffset is the start offset of item n of aGraph.
' The reader, size and palette for each image depend on the file name and on the image's byte
' position in the file.
Imports System.IO
Imports System.Drawing.Imaging

Public Class frmGraph
    ''' <summary>
    ''' One-based Collection of "&amp;H"-prefixed hex strings, each the stream position at which the
    ''' matching aGraph image began. It stays empty for MAIN.EXE.
    ''' </summary>
    Private aOffset As Collection
    ''' <summary>
    ''' One-based Collection of decoded images, filled in file order. For MAIN.EXE it is the same
    ''' Collection object as mTaiKou.aGraph, not a copy.
    ''' </summary>
    Private aGraph As Collection

    Private Sub frmGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each name added here must match a Case in cboFile_SelectedIndexChanged; the inner Case
        ' Else there sets sizes only for HIME.PUT, KAO.PUT, PTN.DAT and HEX.PUT.
        cboFile.Items.Clear()
        cboFile.Items.Add("1.PAT")
        cboFile.Items.Add("2.PAT")
        cboFile.Items.Add("ANIME.PUT")
        cboFile.Items.Add("END.DAT")
        cboFile.Items.Add("EV_PIC.DAT")
        cboFile.Items.Add("HEX.PUT")
        cboFile.Items.Add("HIME.PUT")
        cboFile.Items.Add("INT_BAK.NPK")
        cboFile.Items.Add("GRAPH.BRG")
        cboFile.Items.Add("GRAPH.DAT")
        cboFile.Items.Add("GRAPH.PUT")
        cboFile.Items.Add("KAO.PUT")
        cboFile.Items.Add("MAIN.EXE")
        cboFile.Items.Add("MONTA.PUT")
        cboFile.Items.Add("OPEN.DAT")
        cboFile.Items.Add("PTN.DAT")
        cboFile.Items.Add("SAIKORO.PUT")
        cboFile.Items.Add("UNIT.PUT")
    End Sub

    Private Sub cboFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFile.SelectedIndexChanged
        Dim fs As FileStream
        Dim br As BinaryReader
        Dim width As Integer
        Dim height As Integer
        Dim i As Integer
        Dim idxOffset As cIdx
        Dim idxGraph As cIdx
        Dim pal As ColorPalette

        ' Default palette for the file. END.DAT and EV_PIC.DAT replace it per image; every other
        ' reader uses it unchanged.
        If cboFile.Text = "INT_BAK.NPK" Then
            pal = aPalet(3)
        Else
            pal = aPalet(2)
        End If

        ' Fresh collections on every selection, so images from the previous file never mix with
        ' the new one.
        aOffset = New Collection
        aGraph = New Collection

        Select Case cboFile.Text
            Case "1.PAT", "2.PAT" 'SLG 未成功
                ' GameDir is joined by plain concatenation, so it must already end with a path
                ' separator. Every read loop below relies on each ReadBmp call advancing the
                ' stream; the loop stops once Position reaches Length.
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    ' The size repeats every 512 bytes. For example, position 1016 gives 1016 Mod
                    ' 512 = 504, so that image is read as 16 by 4; position 1024 gives 0, so it is
                    ' read as 16 by 14.
                    Select Case fs.Position Mod 512
                        Case Is >= 504 'NOT RIGHT
                            width = 16
                            height = 4
                        Case Else
                            width = 16
                            height = 14
                    End Select
                    aGraph.Add(ReadBmp28(br, width, height, pal))
                Loop
                br.Close()
            Case "ANIME.PUT"
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    ' Two layouts split at byte 41664. For example, position 66944 gives 66944 -
                    ' 41664 = 25280, which is 64 by 64. Position 50000 gives 8336, which falls in
                    ' the 4608 band and is 72 by 72. Below the split, position 30000 Mod 71040 =
                    ' 30000 reaches 28864, so it is 80 by 80.
                    If fs.Position >= 41664 Then
                        Select Case (fs.Position - 41664) Mod 33472
                            Case Is >= 25280
                                width = 64
                                height = 64
                            Case Is >= 20096
                                width = 72
                                height = 72
                            Case Is >= 17536
                                width = 64
                                height = 80
                            Case Is >= 12352
                                width = 72
                                height = 72
                            Case Is >= 9792
                                width = 64
                                height = 80
                            Case Is >= 4608
                                width = 72
                                height = 72
                            Case Else
                                width = 64
                                height = 72
                        End Select
                    Else
                        Select Case fs.Position Mod 71040
                            Case Is >= 28864
                                width = 80
                                height = 80
                            Case Is >= 23680
                                width = 72
                                height = 72
                            Case Is >= 20224
                                width = 72
                                height = 96
                            Case Is >= 15040
                                width = 72
                                height = 72
                            Case Is >= 11584
                                width = 72
                                height = 96
                            Case Is >= 6400
                                width = 72
                                height = 72
                            Case Else
                                width = 80
                                height = 80
                        End Select
                    End If
                    aGraph.Add(ReadBmp884(br, width, height, pal))
                Loop
                br.Close()
            Case "END.DAT"
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    ' Cases are tested top down and the first threshold the position reaches wins,
                    ' so each band runs up to the next higher number. For example, position 280000
                    ' is below 285167 but reaches 272132, so it gets aPalet(6).
                    Select Case fs.Position
                        Case Is >= 327591
                            pal = aPalet(2)
                        Case Is >= 309386
                            pal = aPalet(8)
                        Case Is >= 285167
                            pal = aPalet(7)
                        Case Is >= 272132
                            pal = aPalet(6)
                        Case Is >= 248974
                            pal = aPalet(5)
                        Case Else
                            pal = aPalet(2)
                    End Select
                    aGraph.Add(ReadBmp84(br, pal))
                Loop
                br.Close()
            Case "EV_PIC.DAT"
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    ' Same top-down banding as END.DAT, here with twelve position bands. For
                    ' example, position 100000 falls between 90944 and 139635 and gets aPalet(16).
                    Select Case fs.Position
                        Case Is >= 237009
                            pal = aPalet(19)
                        Case Is >= 221874
                            pal = aPalet(6)
                        Case Is >= 205146
                            pal = aPalet(18)
                        Case Is >= 181988
                            pal = aPalet(5)
                        Case Is >= 163854
                            pal = aPalet(2)
                        Case Is >= 139635
                            pal = aPalet(7)
                        Case Is >= 90944
                            pal = aPalet(16)
                        Case Is >= 74787
                            pal = aPalet(11)
                        Case Is >= 69843
                            pal = aPalet(10)
                        Case Is >= 55974
                            pal = aPalet(20)
                        Case Is >= 18205
                            pal = aPalet(9)
                        Case Else
                            pal = aPalet(8)
                    End Select
                    aGraph.Add(ReadBmp84(br, pal))
                Loop
                br.Close()
            Case "GRAPH.DAT", "INT_BAK.NPK", "OPEN.DAT"
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                ' These three files use only the default palette chosen above; INT_BAK.NPK is the
                ' one that gets aPalet(3).
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    aGraph.Add(ReadBmp84(br, pal))
                Loop
                br.Close()
            Case "GRAPH.BRG" '少图
                width = 32
                height = 32
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    ' All images are 32 by 32, and the reader alternates in 48640-byte blocks. For
                    ' example, position 40000 Mod 48640 = 40000 reaches 32256 and goes to
                    ' ReadBmp8F4, while position 50000 gives 1360 and goes to ReadBmp8F3.
                    If (fs.Position Mod 48640) >= 32256 Then
                        aGraph.Add(ReadBmp8F4(br, width, height, pal))
                    Else
                        aGraph.Add(ReadBmp8F3(br, width, height, pal))
                    End If
                Loop
                br.Close()
            Case "GRAPH.PUT"
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    ' The eGraph members act as start offsets and are tested in the listed order,
                    ' so the first one the position reaches picks the size. Adding a member means
                    ' placing its Case so that this top-down order still selects the right range.
                    Select Case fs.Position
                        Case Is >= eGraph.Skill
                            width = 56
                            height = 24
                        Case Is >= eGraph.Tea
                            width = 40
                            height = 24
                        Case Is >= eGraph.Ninja2
                            width = 56
                            height = 82
                        Case Is >= eGraph.Ninja8
                            width = 56
                            height = 82
                        Case Is >= eGraph.Item
                            width = 48
                            height = 48
                        Case Is >= eGraph.Castle
                            width = 80
                            height = 64
                        Case Is >= eGraph.Weather
                            width = 72
                            height = 32
                        Case Is >= eGraph.Button
                            width = 32
                            height = 32
                        Case Else
                            width = 64
                            height = 64
                    End Select
                    ' Only the image that starts exactly at Ninja2 is read with ReadBmp28. Later
                    ' images below Tea keep 56 by 82 but go through ReadBmp883.
                    If fs.Position = eGraph.Ninja2 Then
                        aGraph.Add(ReadBmp28(br, width, height, pal))
                    Else
                        aGraph.Add(ReadBmp883(br, width, height, pal))
                    End If
                Loop
                br.Close()
            Case "MAIN.EXE"
                ' Takes the images mTaiKou already holds instead of reading a file. aOffset stays
                ' empty, so the list further down falls back to plain index labels.
                aGraph = mTaiKou.aGraph
            Case "MONTA.PUT"
                width = 64
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    ' Width is fixed at 64 and the height repeats every 23184 bytes. For example,
                    ' position 40000 Mod 23184 = 16816, which lies between 15360 and 18432, so the
                    ' image is 64 by 16.
                    Select Case fs.Position Mod 23184
                        Case Is >= 18432
                            height = 18
                        Case Is >= 15360
                            height = 16
                        Case Else
                            height = 40
                    End Select
                    aGraph.Add(ReadBmp883(br, width, height, pal))
                Loop
                br.Close()
            Case "SAIKORO.PUT"
                width = 24
                height = 24
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    aGraph.Add(ReadBmp884(br, width, height, pal))
                Loop
                br.Close()
            Case "UNIT.PUT"
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    ' Size and reader are chosen separately. Size switches once at byte 10752,
                    ' while the reader repeats every 2688 bytes. For example, position 2400 is 24
                    ' by 32 and reaches 2304, so it goes to ReadBmp28. Position 13000 is 24 by 16
                    ' and gives 13000 Mod 2688 = 2248, so it goes to ReadBmp883.
                    If fs.Position >= 10752 Then
                        width = 24
                        height = 16
                    Else
                        width = 24
                        height = 32
                    End If
                    If (fs.Position Mod 2688) >= 2304 Then
                        aGraph.Add(ReadBmp28(br, width, height, pal))
                    Else
                        aGraph.Add(ReadBmp883(br, width, height, pal))
                    End If
                Loop
                br.Close()
            Case Else
                aGraph = New Collection
                Select Case cboFile.Text
                    ' Every remaining combo entry has a fixed size here, and each of these files
                    ' is read as a run of same-sized ReadBmp883 images.
                    Case "HIME.PUT", "KAO.PUT"
                        width = 64
                        height = 80
                    Case "PTN.DAT"
                        width = 32
                        height = 32
                    Case "HEX.PUT" '无压缩
                        width = 144
                        height = 112
                End Select
                fs = New FileStream(GameDir + cboFile.Text, FileMode.Open)
                br = New BinaryReader(fs)
                Do While fs.Position < fs.Length
                    aOffset.Add("&H" + Hex(fs.Position))
                    aGraph.Add(ReadBmp883(br, width, height, pal))
                Loop
                br.Close()
        End Select

        ' Built from the highest zero-based image index; its sPrefix and sIndex results label each
        ' list row.
        idxGraph = New cIdx(aGraph.Count - 1)

        ' BeginUpdate and EndUpdate bracket the adds so the list redraws once instead of per item.
        lstMain.BeginUpdate()
        lstMain.Items.Clear()
        If aOffset.Count > 0 Then
            ' Built from the last stored offset string, the largest in the file. Rows pair a
            ' zero-based image index with aOffset item i + 1, because Collection items start at 1.
            idxOffset = New cIdx(aOffset.Item(aOffset.Count))
            For i = 0 To aGraph.Count - 1
                lstMain.Items.Add(idxGraph.sPrefix(i) & idxOffset.sHex(aOffset.Item(i + 1)))
            Next
        Else
            For i = 0 To aGraph.Count - 1
                lstMain.Items.Add(idxGraph.sIndex(i))
            Next
        End If
        lstMain.EndUpdate()
        ' Setting the selection raises lstMain_SelectedIndexChanged, which puts the first image in
        ' the picture box right away.
        lstMain.SelectedIndex = 0
    End Sub

    Private Sub lstMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMain.SelectedIndexChanged
        ' SelectedIndex is zero-based and aGraph is a one-based Collection, hence the + 1. The
        ' size boxes show the decoded image's own width and height, not the values chosen while
        ' reading.
        picMain.Image = aGraph(lstMain.SelectedIndex + 1)
        txtWidth.Text = picMain.Image.Width
        txtHeight.Text = picMain.Image.Height
    End Sub
End Class
