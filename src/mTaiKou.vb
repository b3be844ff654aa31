' Loads the editor's working data at startup and offers lookup and picker helpers built on it.
' LoadSys builds file paths beside the executable and stops the program unless koeicht.txt and
' main.exe are both present. It then reads palettes, small bitmaps, string tables and fixed-offset
' tables from main.exe, menus from menu.dat, and save slots from save.dat into module fields.
' aUser(0) is read from main.exe and aUser(1) to aUser(5) from save.dat; iUser picks the slot used
' by the helpers. The s* functions turn an index into display text, and the Sel* routines open a
' picker, write back the chosen index and refresh the text, so LoadSys must run first.
Option Explicit On
Module mTaiKou
#Region "内部数据"
	''' <summary>
	''' Every path below is built in LoadSys by appending a file name to GameDir; each stays Nothing
	''' until LoadSys runs.
	''' </summary>
	Public GameDir As String
	Public koeicht As String
	Public pat_1 As String
	Public pat_2 As String
	Public graph_dat As String
	Public graph_put As String
	Public hime_put As String
	Public kao_put As String
	Public main_exe As String
	Public message_dat As String
	Public menu_dat As String
	Public monta_put As String
	Public save_dat As String
	Public titem_dat As String
	Public tbs_dat As String
	''' <summary>
	''' Small integer-keyed text tables; LoadSys fills the first three by hand, and the last three
	''' come from menu.dat entries.
	''' </summary>
	Public aCheck As cTxtTab
	Public aNpcTask As cTxtTab
	Public aArmyPos As cTxtTab
	''' <summary>
	''' A VB Collection, so it is 1-based: aPalet(2) is the second palette read, the second of the
	''' four read from &amp;H645D0.
	''' </summary>
	Public aPalet As Collection
	Public aGraph As Collection
	''' <summary>
	''' Holds every string table in the order it was added; the named cStrTab fields below are the
	''' same instances, also reachable through this collection.
	''' </summary>
	Public aStrTab As Collection
	Public aTownName As cStrTab
	Public aCountryName As cStrTab
	Public aTitle As cStrTab
	Public aAmity As cStrTab
	Public aUserTask As cStrTab
	Public aAlly As cStrTab
	Public aMarry As cStrTab
	Public aItemType As cStrTab
	Public aSiteOwner As cStrTab
	Public aRank As cTxtTab
	Public aOrgTitle1 As cTxtTab
	Public aOrgTitle2 As cTxtTab
	''' <summary>
	''' When True, sOrg reads slot 0 instead of iUser, and SelOrg and SelCastle show a plain combo
	''' list instead of the editing forms.
	''' </summary>
	Public Predefine As Boolean
	''' <summary>
	''' Each f* field records the offset in main.exe where LoadSys read the matching table.
	''' </summary>
	Public fCountryMap As Int64
	Public fTownMap As Int64
	Public fSite As Int64
	Public fCastleFix As Int64
	Public fTitleShift As Int64
	Public fHorseYield As Int64
	Public fItemDonate As Int64
	Public fHorsePrice As Int64
	Public fGate As Int64
	Public fCastleDef As Int64
#End Region
	Public Sub LoadSys()
		' StartupPath has no trailing separator, so one is appended before the file names are
		' joined on.
		GameDir = Application.StartupPath & "\"
		koeicht = GameDir & "koeicht.txt"
		pat_1 = GameDir & "1.pat"
		pat_2 = GameDir & "2.pat"
		graph_dat = GameDir & "graph.dat"
		graph_put = GameDir & "graph.put"
		hime_put = GameDir & "hime.put"
		kao_put = GameDir & "kao.put"
		main_exe = GameDir & "main.exe"
		message_dat = GameDir & "message.dat"
		menu_dat = GameDir & "menu.dat"
		monta_put = GameDir & "monta.put"
		save_dat = GameDir & "save.dat"
		titem_dat = GameDir & "titem.dat"
		tbs_dat = GameDir & "tbs.dat"

		' VB's And evaluates both Exists calls; if either file is missing the message is shown and
		' End stops the whole process, so no later read runs.
		If Not (System.IO.File.Exists(koeicht) And System.IO.File.Exists(main_exe)) Then
			MsgBox("请将本程序及koeicht.txt拷贝到太阁立志传一代的游戏目录下运行。", vbCritical, Application.ProductName)
			End
		End If

		' Runs before any table or string is read from the game files.
		LoadCodePage(koeicht, 936)

		aCheck = New cTxtTab()
		' Keys are set explicitly, so a table can have gaps, as aArmyPos does at 5 to 7.
		aCheck(0) = "×"
		aCheck(1) = "○"

		aNpcTask = New cTxtTab()
		' These keys are the task type codes that sNpcTarget and SelNpcTarget branch on; for
		' example type 16 is resolved through sCastle.
		aNpcTask(0) = "回國"
		aNpcTask(1) = "*驅逐回國"
		aNpcTask(2) = "送禮"
		aNpcTask(3) = "收為部屬"
		aNpcTask(4) = "講和交涉"
		aNpcTask(5) = "*要求援軍"
		aNpcTask(6) = "*聯合作戰"
		aNpcTask(7) = "結盟交涉"
		aNpcTask(8) = "謀職"
		aNpcTask(9) = "*策略"
		aNpcTask(10) = "*攻城"
		aNpcTask(11) = "買入槍枝"
		aNpcTask(12) = "買入軍馬"
		aNpcTask(13) = "賣出軍糧"
		aNpcTask(14) = "買入軍糧"
		aNpcTask(15) = "偵察內情"
		aNpcTask(16) = "偵察城防"
		aNpcTask(17) = "謀略"
		aNpcTask(18) = "開發新田"
		aNpcTask(19) = "築城"
		aNpcTask(20) = "申請官職"
		aNpcTask(21) = "回城待機"
		aNpcTask(22) = "*進攻"
		aNpcTask(23) = "暗殺"
		aNpcTask(24) = "部隊進攻"
		aNpcTask(25) = "攻城"
		aNpcTask(26) = "轉移居城"
		aNpcTask(27) = "隨軍"
		aNpcTask(28) = "送信"
		aNpcTask(29) = "改建"
		aNpcTask(30) = "*部隊進攻"
		aNpcTask(31) = "提拔"

		aArmyPos = New cTxtTab()
		aArmyPos(0) = "無"
		aArmyPos(1) = "先鋒"
		aArmyPos(2) = "左軍"
		aArmyPos(3) = "右軍"
		aArmyPos(4) = "後衛"
		aArmyPos(8) = "主將"

		' Every read below depends either on the Seek before it or on the position left by the
		' read before it.
		Dim fs As New System.IO.FileStream(main_exe, IO.FileMode.Open, IO.FileAccess.Read)
		Dim br As New System.IO.BinaryReader(fs)
		Dim i As Integer

		aPalet = New Collection
		fs.Seek(&H645D0, IO.SeekOrigin.Begin)
		' Each ReadPalette8 call consumes one palette and advances the stream, so the four
		' palettes are read back to back.
		For i = 1 To 4
			aPalet.Add(mGraph.ReadPalette8(br))
		Next
		fs.Seek(&H67A98, IO.SeekOrigin.Begin)
		aPalet.Add(mGraph.ReadPalette8(br))
		fs.Seek(&H67AC0, IO.SeekOrigin.Begin)
		For i = 1 To 4
			aPalet.Add(mGraph.ReadPalette8(br))
		Next
		fs.Seek(&H67B22, IO.SeekOrigin.Begin)
		For i = 1 To 8
			aPalet.Add(mGraph.ReadPalette8(br))
		Next
		fs.Seek(&H67BFA, IO.SeekOrigin.Begin)
		aPalet.Add(mGraph.ReadPalette8(br))
		fs.Seek(&H67C36, IO.SeekOrigin.Begin)
		aPalet.Add(mGraph.ReadPalette8(br))
		fs.Seek(&H67C54, IO.SeekOrigin.Begin)
		For i = 1 To 2
			aPalet.Add(mGraph.ReadPalette8(br))
		Next
		'调色板'

		aGraph = New Collection
		fs.Seek(&H63268, IO.SeekOrigin.Begin)
		' Every bitmap here is decoded with aPalet(2); reads without a Seek continue where the
		' previous bitmap ended.
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		fs.Seek(&H63D5C, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp28(br, 16, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp28(br, 16, 8, aPalet(2)))
		fs.Seek(&H644E2, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		fs.Seek(&H6458C, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		fs.Seek(&H6472E, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp883(br, 16, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 16, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 16, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 16, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 16, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 16, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 16, 32, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 16, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 16, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 16, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 16, 32, aPalet(2)))
		fs.Seek(&H64C32, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp28(br, 16, 16, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp28(br, 16, 16, aPalet(2)))
		fs.Seek(&H66FC8, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		fs.Seek(&H67582, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp883(br, 16, 16, aPalet(2)))
		fs.Seek(&H67BE2, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		fs.Seek(&H67C9A, IO.SeekOrigin.Begin)
		aGraph.Add(mGraph.ReadBmp883(br, 8, 8, aPalet(2)))
		'建筑背景'
		fs.Seek(&H65956, IO.SeekOrigin.Begin)
		' aHouseBg has 9 entries, so 36 bytes are read from &H65956; the array size alone sets how
		' much is read.
		For i = 0 To aHouseBg.Length - 1
			aHouseBg(i) = br.ReadUInt32
		Next
		'控件背景'
		fs.Seek(&H659B4, IO.SeekOrigin.Begin)
		' aSiteBg has 6 entries, so 24 bytes are read from &H659B4.
		For i = 0 To aSiteBg.Length - 1
			aSiteBg(i) = br.ReadUInt32
		Next
		'字符串'
		aStrTab = New Collection
		' cStrTab receives the reader plus start and end offsets, so no Seek precedes these calls;
		' three of them pass &H3A4 as the last argument instead of 0.
		aStrTab.Add(New cStrTab(br, &H620FE, &H6211F, 0))
		aStrTab.Add(New cStrTab(br, &H62120, &H62170, 0))
		' The named tables are assigned first and then added, so each is reachable both by name
		' and by its position in aStrTab; the order of Add calls fixes those positions, and
		' inserting one shifts every later index.
		aTownName = New cStrTab(br, &H62171, &H621C7, 0)
		aStrTab.Add(aTownName)
		aStrTab.Add(New cStrTab(br, &H621C8, &H6222E, 0))
		aCountryName = New cStrTab(br, &H6222F, &H622F1, 0)
		aStrTab.Add(aCountryName)
		aTitle = New cStrTab(br, &H622F2, &H62320, 0)
		aStrTab.Add(aTitle)
		aAmity = New cStrTab(br, &H62321, &H62343, 0)
		aStrTab.Add(aAmity)
		aUserTask = New cStrTab(br, &H62344, &H623B6, 0)
		aStrTab.Add(aUserTask)
		aStrTab.Add(New cStrTab(br, &H623B7, &H623E0, 0))
		aStrTab.Add(New cStrTab(br, &H63CA6, &H63CC8, 0))
		aStrTab.Add(New cStrTab(br, &H63D0E, &H63D39, &H3A4))
		aStrTab.Add(New cStrTab(br, &H63DAE, &H63DB6, 0))
		aStrTab.Add(New cStrTab(br, &H643D6, &H643F0, &H3A4))
		aStrTab.Add(New cStrTab(br, &H64414, &H6441F, 0))
		aStrTab.Add(New cStrTab(br, &H644BC, &H644E0, 0))
		aStrTab.Add(New cStrTab(br, &H64572, &H6458A, 0))
		aStrTab.Add(New cStrTab(br, &H645BC, &H645CB, 0))
		aStrTab.Add(New cStrTab(br, &H64640, &H64645, 0))
		aStrTab.Add(New cStrTab(br, &H64646, &H64667, 0))
		aStrTab.Add(New cStrTab(br, &H64668, &H6466C, 0))
		aStrTab.Add(New cStrTab(br, &H6467A, &H6468B, 0))
		aAlly = New cStrTab(br, &H6468D, &H6469B, 0)
		aStrTab.Add(aAlly)
		aMarry = New cStrTab(br, &H6469C, &H646AF, 0)
		aStrTab.Add(aMarry)
		aStrTab.Add(New cStrTab(br, &H646B0, &H646CD, 0))
		aStrTab.Add(New cStrTab(br, &H646DC, &H64700, 0))
		aStrTab.Add(New cStrTab(br, &H64A8E, &H64ADF, 0))
		aStrTab.Add(New cStrTab(br, &H64AEC, &H64AF0, 0))
		aStrTab.Add(New cStrTab(br, &H64B50, &H64BFB, 0))
		aStrTab.Add(New cStrTab(br, &H64C00, &H64C2B, 0))
		aStrTab.Add(New cStrTab(br, &H64C72, &H64C92, 0))
		aStrTab.Add(New cStrTab(br, &H64C93, &H64CE0, 0))
		aStrTab.Add(New cStrTab(br, &H64CF2, &H64D85, 0))
		aStrTab.Add(New cStrTab(br, &H64DB6, &H64DBD, 0))
		aStrTab.Add(New cStrTab(br, &H64DCE, &H64E0D, 0))
		aStrTab.Add(New cStrTab(br, &H64E13, &H64E27, 0))
		aStrTab.Add(New cStrTab(br, &H64E28, &H64E40, 0))
		aStrTab.Add(New cStrTab(br, &H64E41, &H64E8C, 0))
		aStrTab.Add(New cStrTab(br, &H64E8D, &H64EA1, &H3A4))
		aStrTab.Add(New cStrTab(br, &H64EA2, &H64EAD, 0))
		aStrTab.Add(New cStrTab(br, &H64EC8, &H64EF9, 0))
		aStrTab.Add(New cStrTab(br, &H64F1A, &H64F27, 0))
		aStrTab.Add(New cStrTab(br, &H64F30, &H64F40, 0))
		aStrTab.Add(New cStrTab(br, &H64F41, &H64F4C, 0))
		aStrTab.Add(New cStrTab(br, &H64F54, &H64F70, 0))
		aStrTab.Add(New cStrTab(br, &H64FDA, &H65083, 0))
		aStrTab.Add(New cStrTab(br, &H650A2, &H65218, 0))
		aStrTab.Add(New cStrTab(br, &H65236, &H6535D, 0))
		aStrTab.Add(New cStrTab(br, &H65364, &H653E0, 0))
		aStrTab.Add(New cStrTab(br, &H653EF, &H65479, 0))
		aItemType = New cStrTab(br, &H65480, &H654A4, 0)
		aStrTab.Add(aItemType)
		aStrTab.Add(New cStrTab(br, &H654A5, &H654D5, 0))
		aStrTab.Add(New cStrTab(br, &H654E4, &H6550C, 0))
		aStrTab.Add(New cStrTab(br, &H65518, &H65572, 0))
		aStrTab.Add(New cStrTab(br, &H65573, &H655B1, 0))
		aStrTab.Add(New cStrTab(br, &H655DC, &H655E5, 0))
		aStrTab.Add(New cStrTab(br, &H655F2, &H65600, 0))
		aStrTab.Add(New cStrTab(br, &H6564D, &H65659, 0))
		aStrTab.Add(New cStrTab(br, &H6565C, &H6566E, 0))
		aStrTab.Add(New cStrTab(br, &H6569A, &H656A5, 0))
		aStrTab.Add(New cStrTab(br, &H656A7, &H656AB, 0))
		aStrTab.Add(New cStrTab(br, &H656BB, &H656E2, 0))
		aStrTab.Add(New cStrTab(br, &H656F5, &H656FD, 0))
		aStrTab.Add(New cStrTab(br, &H656FF, &H65707, 0))
		aStrTab.Add(New cStrTab(br, &H6571D, &H65727, 0))
		aStrTab.Add(New cStrTab(br, &H65728, &H6573B, 0))
		aStrTab.Add(New cStrTab(br, &H65770, &H6577D, 0))
		aStrTab.Add(New cStrTab(br, &H6577F, &H65789, 0))
		aStrTab.Add(New cStrTab(br, &H657DF, &H657F5, 0))
		aStrTab.Add(New cStrTab(br, &H657F7, &H657FB, 0))
		aStrTab.Add(New cStrTab(br, &H657FC, &H65843, 0))
		aStrTab.Add(New cStrTab(br, &H65874, &H6587D, 0))
		aStrTab.Add(New cStrTab(br, &H65896, &H658A9, 0))
		aStrTab.Add(New cStrTab(br, &H658AB, &H658AF, 0))
		aStrTab.Add(New cStrTab(br, &H658B1, &H658B5, 0))
		aStrTab.Add(New cStrTab(br, &H658CF, &H658D3, 0))
		aStrTab.Add(New cStrTab(br, &H658D5, &H658D9, 0))
		aStrTab.Add(New cStrTab(br, &H658DB, &H658DF, 0))
		aSiteOwner = New cStrTab(br, &H658E0, &H65921, 0)
		aStrTab.Add(aSiteOwner)
		aStrTab.Add(New cStrTab(br, &H65923, &H6592A, 0))
		aStrTab.Add(New cStrTab(br, &H6592C, &H65930, 0))
		aStrTab.Add(New cStrTab(br, &H659D4, &H659E7, 0))
		aStrTab.Add(New cStrTab(br, &H659F1, &H659FD, 0))
		aStrTab.Add(New cStrTab(br, &H65A00, &H65A04, 0))
		aStrTab.Add(New cStrTab(br, &H65A05, &H65A31, 0))
		aStrTab.Add(New cStrTab(br, &H65A3D, &H65A41, 0))
		aStrTab.Add(New cStrTab(br, &H65A42, &H65A55, 0))
		aStrTab.Add(New cStrTab(br, &H65A5E, &H65A71, 0))
		aStrTab.Add(New cStrTab(br, &H65A7A, &H65A8B, 0))
		aStrTab.Add(New cStrTab(br, &H65A8D, &H65A9E, 0))
		aStrTab.Add(New cStrTab(br, &H65AAA, &H65B04, 0))
		aStrTab.Add(New cStrTab(br, &H65B05, &H65BDC, 0))
		aStrTab.Add(New cStrTab(br, &H65BDD, &H65C09, 0))
		aStrTab.Add(New cStrTab(br, &H65C0A, &H65C46, 0))
		aStrTab.Add(New cStrTab(br, &H65C47, &H65C66, 0))
		aStrTab.Add(New cStrTab(br, &H65C6E, &H65C7C, 0))
		aStrTab.Add(New cStrTab(br, &H65C7D, &H65CC2, 0))
		aStrTab.Add(New cStrTab(br, &H65CC3, &H65CDA, 0))
		aStrTab.Add(New cStrTab(br, &H65CDB, &H65D22, 0))
		aStrTab.Add(New cStrTab(br, &H65D54, &H65D8D, 0))
		aStrTab.Add(New cStrTab(br, &H65DAA, &H65DC0, 0))
		aStrTab.Add(New cStrTab(br, &H65DCF, &H65DF0, 0))
		aStrTab.Add(New cStrTab(br, &H65DF8, &H65E12, 0))
		aStrTab.Add(New cStrTab(br, &H65E1A, &H65E27, 0))
		aStrTab.Add(New cStrTab(br, &H65E5C, &H65EA0, 0))
		aStrTab.Add(New cStrTab(br, &H65F28, &H65F2F, 0))
		aStrTab.Add(New cStrTab(br, &H65F30, &H65F49, 0))
		aStrTab.Add(New cStrTab(br, &H65F4E, &H65F50, 0))
		aStrTab.Add(New cStrTab(br, &H65F56, &H65F5A, 0))
		aStrTab.Add(New cStrTab(br, &H65F5E, &H65F62, 0))
		aStrTab.Add(New cStrTab(br, &H65F64, &H65F6D, 0))
		aStrTab.Add(New cStrTab(br, &H65F9E, &H65FED, 0))
		aStrTab.Add(New cStrTab(br, &H65FFC, &H66014, 0))
		aStrTab.Add(New cStrTab(br, &H66015, &H66075, 0))
		aStrTab.Add(New cStrTab(br, &H66086, &H660EE, 0))
		aStrTab.Add(New cStrTab(br, &H660F8, &H66154, 0))
		aStrTab.Add(New cStrTab(br, &H6615C, &H661D1, 0))
		aStrTab.Add(New cStrTab(br, &H661DA, &H661F8, 0))
		aStrTab.Add(New cStrTab(br, &H66776, &H6677D, 0))
		aStrTab.Add(New cStrTab(br, &H66B0E, &H66B23, 0))
		aStrTab.Add(New cStrTab(br, &H66BB6, &H66BC0, 0))
		aStrTab.Add(New cStrTab(br, &H66C42, &H66C6C, 0))
		aStrTab.Add(New cStrTab(br, &H66C74, &H66C83, 0))
		aStrTab.Add(New cStrTab(br, &H66C8E, &H66CED, 0))
		aStrTab.Add(New cStrTab(br, &H66CEE, &H66D18, 0))
		aStrTab.Add(New cStrTab(br, &H66D20, &H66D36, 0))
		aStrTab.Add(New cStrTab(br, &H66D4D, &H66D7C, 0))
		aStrTab.Add(New cStrTab(br, &H66D80, &H66DDD, 0))
		aStrTab.Add(New cStrTab(br, &H66F42, &H66F4B, 0))
		aStrTab.Add(New cStrTab(br, &H66F68, &H66F7B, 0))
		aStrTab.Add(New cStrTab(br, &H66F86, &H66F8F, 0))
		aStrTab.Add(New cStrTab(br, &H66FF8, &H67047, 0))
		aStrTab.Add(New cStrTab(br, &H67288, &H672F6, 0))
		aStrTab.Add(New cStrTab(br, &H672F8, &H67302, 0))
		aStrTab.Add(New cStrTab(br, &H6730D, &H67311, 0))
		aStrTab.Add(New cStrTab(br, &H6731E, &H67326, 0))
		aStrTab.Add(New cStrTab(br, &H6732B, &H67337, 0))
		aStrTab.Add(New cStrTab(br, &H6733D, &H6740D, 0))
		aStrTab.Add(New cStrTab(br, &H67490, &H674BD, 0))
		aStrTab.Add(New cStrTab(br, &H6764F, &H676A1, 0))
		aStrTab.Add(New cStrTab(br, &H676AB, &H676B8, 0))
		aStrTab.Add(New cStrTab(br, &H676C7, &H67712, 0))
		aStrTab.Add(New cStrTab(br, &H67722, &H6774C, 0))
		aStrTab.Add(New cStrTab(br, &H67804, &H6781C, 0))
		aStrTab.Add(New cStrTab(br, &H6782A, &H67847, 0))
		aStrTab.Add(New cStrTab(br, &H67894, &H67957, 0))
		aStrTab.Add(New cStrTab(br, &H67998, &H679A8, 0))
		aStrTab.Add(New cStrTab(br, &H679A9, &H67A45, 0))
		'加载格式
		fs.Seek(&H5C1C2, IO.SeekOrigin.Begin)
		' Slot 0 is the only cUser read from main.exe; File records its source for the editing
		' forms, which get pUser.File.
		aUser(0) = New cUser(br)
		aUser(0).File = main_exe
		'地图'
		fCountryMap = &H63280
		' aCountryMap has 378 UInt16 entries, so this read consumes 756 bytes.
		fs.Seek(fCountryMap, IO.SeekOrigin.Begin)
		For i = 0 To aCountryMap.Length - 1
			aCountryMap(i) = br.ReadUInt16
		Next
		' The town map is not at a fixed constant: it starts right after the country map, at
		' &H63280 + &H2F4 = &H63574.
		fTownMap = fs.Position
		For i = 0 To aTownMap.Length - 1
			aTownMap(i) = br.ReadUInt16
		Next
		fSite = &H635A8
		fs.Seek(fSite, IO.SeekOrigin.Begin)
		For i = 0 To aSite.Length - 1
			' Each cSite constructor reads its own record from the current position, so 90 records
			' are read in sequence.
			aSite(i) = New cSite(br)
		Next
		fCastleFix = &H63852
		fs.Seek(fCastleFix, IO.SeekOrigin.Begin)
		For i = 0 To aCastleFix.Length - 1
			aCastleFix(i) = New cCastleFix(br)
		Next
		fTitleShift = &H65098
		fs.Seek(fTitleShift, IO.SeekOrigin.Begin)
		' ReadBytes returns a new array with the requested count, replacing the declared one;
		' aTitleShift(9) means 10 bytes.
		aTitleShift = br.ReadBytes(aTitleShift.Length)
		fHorseYield = &H65688
		fs.Seek(fHorseYield, IO.SeekOrigin.Begin)
		aHorseYield = br.ReadBytes(aHorseYield.Length)
		fItemDonate = &H6588A
		fs.Seek(fItemDonate, IO.SeekOrigin.Begin)
		For i = 0 To aItemDonate.Length - 1
			aItemDonate(i) = br.ReadUInt16
		Next
		fHorsePrice = &H65D98
		fs.Seek(fHorsePrice, IO.SeekOrigin.Begin)
		aHorsePrice = br.ReadBytes(aHorsePrice.Length)
		fGate = &H674DA
		fs.Seek(fGate, IO.SeekOrigin.Begin)
		For i = 0 To aGate.Length - 1
			aGate(i) = New cGate(br)
		Next
		fCastleDef = &H67890
		fs.Seek(fCastleDef, IO.SeekOrigin.Begin)
		aCastleDef = br.ReadBytes(aCastleDef.Length)
		' Closing the BinaryReader also closes fs, so fs is replaced by a new stream before
		' save.dat is read.
		br.Close()
		'加载菜单'
		aLump = cLump.Read(menu_dat)
		' aMenu is sized to the lump count, one cMenu per lump buffer.
		ReDim aMenu(0 To aLump.Length - 1)
		For i = 0 To aLump.Length - 1
			aMenu(i) = New cMenu(aLump(i).Buffer)
		Next
		' Menu entries 39 to 41 supply the rank and organization title texts, so menu.dat must
		' yield at least 42 lumps.
		aRank = New cTxtTab(aMenu(39).sItem)
		aOrgTitle1 = New cTxtTab(aMenu(40).sItem)
		aOrgTitle2 = New cTxtTab(aMenu(41).sItem)
		'加载存档'
		fs = New System.IO.FileStream(save_dat, IO.FileMode.Open, IO.FileAccess.Read)
		br = New System.IO.BinaryReader(fs)

		' save.dat is read strictly in sequence: 5 validity bytes, 5 labels, then users 1 to 5.
		aValid = br.ReadBytes(aValid.Length)
		For i = 0 To aLabel.Length - 1
			aLabel(i) = New cLabel(br)
		Next

		' Starts at 1 so slot 0 keeps the data read from main.exe.
		For i = 1 To aUser.Length - 1
			aUser(i) = New cUser(br)
			aUser(i).File = save_dat
		Next
		br.Close()
	End Sub
#Region "枚举变量"
	''' <summary>
	''' Defaults to 1, the first slot read from save.dat.
	''' </summary>
	Public iUser As Integer = 1
#End Region
#Region "全局实例"
	''' <summary>
	''' Six slots: index 0 from main.exe, 1 to 5 from save.dat.
	''' </summary>
	Public aUser(5) As cUser
#End Region
#Region "缓存变量"
	Public aSiteBg(5) As UInt32
	Public aHouseBg(8) As UInt32
	Public aLump() As cLump
	Public aMenu() As cMenu
	''' <summary>
	''' The declared size of each array below decides how many items LoadSys reads into it.
	''' </summary>
	Public aCountryMap(377) As UInt16
	Public aTownMap(16) As UInt16
	Public aSite(89) As cSite
	Public aCastleFix(122) As cCastleFix
	Public aTitleShift(9) As Byte
	Public aHorseYield(16) As Byte
	Public aItemDonate(5) As UInt16
	Public aHorsePrice(16) As Byte
	Public aGate(19) As cGate
	Public aCastleDef(3) As Byte
	Public aValid(4) As Byte
	Public aLabel(4) As cLabel
#End Region
#Region "选择窗体"
	''' <summary>
	''' Returns the full name of the organization's head samurai. It falls back to the index as text
	''' when either the organization or its head is out of range, and in Predefine mode indices 17
	''' and 18 always get fixed names.
	''' </summary>
	Public Function sOrg(ByVal v_Index As Byte) As String
		Dim pHead As Integer
		Dim pUser As cUser
		' Predefine switches the lookup to slot 0, the data read from main.exe.
		If Predefine Then
			pUser = aUser(0)
		Else
			pUser = aUser(iUser)
		End If
		If v_Index < pUser.aOrg.Length Then
			pHead = pUser.aOrg(v_Index).Head
			If pHead < pUser.aSamurai.Length Then
				sOrg = pUser.aSamurai(pHead).sFull
			Else
				sOrg = CStr(v_Index)
			End If
			If Predefine Then
				Select Case v_Index
					Case 17
						sOrg = "德川家康"
					Case 18
						sOrg = "羽柴秀吉"
				End Select
			End If
		Else
			sOrg = CStr(v_Index)
		End If
	End Function
	''' <summary>
	''' Returns the chosen organization index and its display text through the ByRef arguments.
	''' </summary>
	Public Sub SelOrg(ByRef v_Index As Integer, ByRef v_Text As String)
		Dim pUser As cUser = aUser(iUser)
		If Predefine Then
			Dim A_Org As New cTxtTab
			Dim i As Integer
			' The list length comes from the iUser slot, while each label comes from sOrg, which
			' reads slot 0 in this mode.
			For i = pUser.aOrg.Length - 1 To 0 Step -1
				A_Org(i) = sOrg(CByte(i))
			Next
			ShowCombo("势力", A_Org, v_Index, v_Text)
		Else
			Dim frm As New frmOrg
			frm.File = pUser.File
			frm.Offset = pUser.fOrg
			frm.aOrg = pUser.aOrg
			frm.Index = v_Index
			frm.btnNone.Visible = True
			frm.btnSelect.Visible = True
			frm.ShowDialog()
			v_Index = frm.Index
			' CByte needs the returned index to be within 0 to 255; a larger value raises an
			' overflow.
			v_Text = sOrg(CByte(v_Index))
		End If
	End Sub
	''' <summary>
	''' Both bounds are checked, so -1 or an index past the end returns the number as text, for
	''' example "-1".
	''' </summary>
	Public Function sSamurai(ByVal v_Index As Integer) As String
		Dim A_Samurai() As cSamurai = aUser(iUser).aSamurai
		If v_Index >= 0 And v_Index < A_Samurai.Length Then
			Return A_Samurai(v_Index).sFull
		Else
			Return CStr(v_Index)
		End If
	End Function
	''' <summary>
	''' Opens the samurai list form on the current slot's data and returns the picked index and its
	''' name.
	''' </summary>
	Public Sub SelSamurai(ByRef v_Index As Integer, ByRef v_Text As String)
		Dim frm As New frmSamuraiList
		Dim pUser As cUser = aUser(iUser)
		frm.Text = "选择武将"
		frm.File = pUser.File
		frm.Offset = pUser.fSamurai
		frm.aSamurai = pUser.aSamurai
		frm.Index = v_Index
		frm.btnNone.Visible = True
		frm.btnSelect.Visible = True
		frm.ShowDialog()
		v_Index = frm.Index
		v_Text = sSamurai(v_Index)
	End Sub
	''' <summary>
	''' Resolves a castle index to its name in the current slot, or to the number as text when it is
	''' out of range.
	''' </summary>
	Public Function sCastle(ByVal v_Index As Integer) As String
		Dim A_Castle() As cCastleVar = aUser(iUser).aCastleVar
		If v_Index >= 0 And v_Index < A_Castle.Length Then
			Return A_Castle(v_Index).sName
		Else
			Return CStr(v_Index)
		End If
	End Function
	''' <summary>
	''' Like SelOrg, it shows a plain combo list in Predefine mode and otherwise opens the castle
	''' form, which also gets the slot's castle spy data.
	''' </summary>
	Public Sub SelCastle(ByRef v_Index As Integer, ByRef v_Text As String)
		Dim pUser As cUser = aUser(iUser)
		If Predefine Then
			Dim A_Castle As New cTxtTab
			Dim i As Integer
			For i = pUser.aCastleVar.Length - 1 To 0 Step -1
				A_Castle(i) = pUser.aCastleVar(i).sName
			Next
			ShowCombo("城堡", A_Castle, v_Index, v_Text)
		Else
			Dim frm As New frmCastleVar
			frm.File = pUser.File
			frm.Offset = pUser.fCastleVar
			frm.aCastleVar = pUser.aCastleVar
			frm.aCastleSpy = pUser.aCastleSpy
			frm.Index = v_Index
			frm.btnNone.Visible = True
			frm.btnSelect.Visible = True
			frm.ShowDialog()
			v_Index = frm.Index
			v_Text = sCastle(v_Index)
		End If
	End Sub
	''' <summary>
	''' The index must fit in a UInt16 for CUShort; the returned image is rebuilt from the index the
	''' form ends with.
	''' </summary>
	Public Sub SelFace(ByRef v_Index As Integer, ByRef v_Image As Image)
		Dim frm As New frmFace
		frm.Index = CUShort(v_Index)
		frm.ShowDialog()
		v_Index = frm.Index
		v_Image = GetFace(CUShort(v_Index))
	End Sub
	''' <summary>
	''' Same bounds rule as sSamurai, applied to the current slot's aToff.
	''' </summary>
	Public Function sToff(ByVal v_Index As Integer) As String
		Dim A_Toff() As cToff = aUser(iUser).aToff
		If v_Index >= 0 And v_Index < A_Toff.Length Then
			Return aUser(iUser).aToff(v_Index).sFull
		Else
			Return CStr(v_Index)
		End If
	End Function
	''' <summary>
	''' Opens the toff list form on the current slot and returns the picked index and its text.
	''' </summary>
	Public Sub SelToff(ByRef v_Index As Integer, ByRef v_Text As String)
		Dim frm As New frmToff
		Dim pUser As cUser = aUser(iUser)
		frm.File = pUser.File
		frm.Offset = pUser.fToff
		frm.aToff = pUser.aToff
		frm.Index = v_Index
		frm.btnNone.Visible = True
		frm.btnSelect.Visible = True
		frm.ShowDialog()
		v_Index = frm.Index
		v_Text = sToff(v_Index)
	End Sub
#End Region 'UI选择窗体
#Region "Get和Set的常用函数"
	''' <summary>
	''' Each town covers a 3×3 block of map cells with a row stride of 27. If aTownMap(i) = 100,
	''' cells 100–102, 127–129 and 154–156 all match town i. The first match wins, and 255 means no
	''' town.
	''' </summary>
	Public Function GetTown(ByVal v_Map As Integer) As Byte
		Dim i, x, y As Integer
		GetTown = 255
		For i = 0 To aTownMap.Length - 1
			For x = 0 To 2
				For y = 0 To 2
					If v_Map = aTownMap(i) + 27 * x + y Then
						GetTown = CByte(i)
						Exit Function
					End If
				Next y
			Next x
		Next i
	End Function 'GetTown
	''' <summary>
	''' Tries an exact castle match on map, X and Y first, then a town block via GetTown, then a
	''' country region; if none matches, it returns the map number as text.
	''' </summary>
	Public Function Locate(ByVal v_Map As Integer, ByVal v_X As Integer, ByVal v_Y As Integer) As String
		Dim i As Integer
		Dim bFound As Boolean
		For i = 0 To aCastleFix.Length - 1
			If (v_Map = aCastleFix(i).Map) And (v_X = aCastleFix(i).X) And (v_Y = aCastleFix(i).Y) Then
				' aCastleFix and aCastleVar share indices, so castle i's name comes from the
				' current slot.
				Return aUser(iUser).aCastleVar(i).sName
			End If
		Next i
		i = GetTown(v_Map)
		If i <> 255 Then
			Return aTownName(i)
		End If
		bFound = False
		Dim Index As Integer = 0
		' In aCountryMap, 65535 separates countries, and the number of separators before the match
		' is the country index. For [5, 6, 65535, 9] and v_Map 9, Index is 1.
		For i = 0 To aCountryMap.Length - 1
			If aCountryMap(i) = 65535 Then
				Index = Index + 1
			ElseIf aCountryMap(i) = v_Map Then
				bFound = True
				Exit For
			End If
		Next i
		If bFound Then
			Return aCountryName(Index)
		Else
			Return CStr(v_Map)
		End If
	End Function
	''' <summary>
	''' Groups task types by the kind of target they use; Case Else returns the raw Byte, which is
	''' why the result is Object.
	''' </summary>
	Public Function sNpcTarget(v_Type As Byte, v_Target As Byte) As Object
		Select Case v_Type
			Case 2, 3, 4, 5, 6, 7, 8, 15, 28
				Return sOrg(v_Target)
			Case 16, 18, 19, 25, 29
				Return sCastle(v_Target)
			Case 17, 23, 24, 27, 31
				Return sSamurai(v_Target)
			Case Else
				Return v_Target
		End Select
	End Function
	''' <summary>
	''' The Case groups must match sNpcTarget, or the picker and the displayed text would disagree
	''' about the same task type.
	''' </summary>
	Public Sub SelNpcTarget(v_Type As Byte, ByRef v_Target As Byte, ByRef v_Text As String)
		Dim pTarget As Integer
		Select Case v_Type
			Case 2, 3, 4, 5, 6, 7, 8, 15, 28
				pTarget = v_Target
				SelOrg(pTarget, v_Text)
				v_Target = CByte(pTarget)
			Case 16, 18, 19, 25, 29
				pTarget = v_Target
				SelCastle(pTarget, v_Text)
				v_Target = CByte(pTarget)
			Case 17, 23, 24, 27, 31
				pTarget = v_Target
				SelSamurai(pTarget, v_Text)
				v_Target = CByte(pTarget)
			Case Else
				pTarget = v_Target
				' With no list passed, ShowCombo offers the raw number for editing.
				ShowCombo("任务目标", pTarget, v_Text)
				v_Target = CByte(pTarget)
		End Select
	End Sub
	''' <summary>
	''' Values below cItem.ToffBase are samurai indices, and values at or above it are toff indices
	''' shifted up by ToffBase; for example, ToffBase + 3 resolves through sToff(3).
	''' </summary>
	Public Function sOwner(ByVal v_Index As UInt16) As String
		If v_Index < cItem.ToffBase Then
			Return sSamurai(v_Index)
		Else
			Return sToff(v_Index - cItem.ToffBase)
		End If
	End Function
	Public Sub SelOwner(ByRef v_Index As UInt16, ByRef v_Text As String)
		Dim pToff As Integer
		' Yes picks a samurai, No picks a toff, and Cancel leaves v_Index unchanged while still
		' refreshing the text below.
		Select Case MsgBox("是武将选是，是名人选否。", vbYesNoCancel, "物主")
			Case vbYes
				Dim pSamurai As Integer = v_Index
				SelSamurai(pSamurai, v_Text)
				v_Index = CUShort(pSamurai)
			Case vbNo
				' If the current owner is a samurai, this difference is negative, and it is passed
				' to the toff picker as it is.
				pToff = CInt(v_Index) - cItem.ToffBase
				SelToff(pToff, v_Text)
				' A returned 255 is stored unshifted, while any other toff index gets ToffBase
				' added back.
				If pToff = 255 Then
					v_Index = CUShort(pToff)
				Else
					v_Index = CUShort(pToff + cItem.ToffBase)
				End If
		End Select 'v_Index取值（0至299武将，300以上名人）
		v_Text = sOwner(v_Index)
	End Sub
#End Region 'Get和Set的常用函数
End Module
