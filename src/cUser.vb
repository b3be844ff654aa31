' Holds one fixed-layout binary record: a header of single bytes and words, several bit-packed
' fields, a run of town bytes, and fixed-size arrays of cItem, cToff, cGirl, cOrg, cSamurai,
' cCastleVar and cCastleSpy records. The constructor reads the layout front to back from one
' BinaryReader, handing the same reader to each sub-record's constructor so they advance through
' the stream in turn. Write emits the same fields in the same order, so the two methods must
' change together. Packed bytes are exposed through indexed properties that pass an enum start
' value and a width to GetBit and SetBit.
Imports System.IO
Public Class cUser
    Public File As String               'Easy to access
    ''' <summary>
    ''' Stream position where the constructor began reading this record; Write never emits it.
    ''' </summary>
    Public Offset As Long               'Easy to View
    ''' <summary>
    ''' The f-prefixed fields hold stream positions taken in the constructor at the start of each
    ''' array block; like Offset and File, they are not written back.
    ''' </summary>
    Public fTownState As Long
    Public fItem As Long
    Public fToff As Long
    Public fGirl As Long
    Public fOrg As Long
    Public fSamurai As Long
    Public fCastleVar As Long


    ''' <summary>
    ''' Each enum here supplies the start argument for one packed field below, and the property
    ''' picks the width.
    ''' </summary>
    Enum eConfig As Integer
        Ninja = 5
        Info = 4
        Sound = 3
        Music = 2
        Animate = 1
    End Enum
    ''' <summary>
    ''' Type has width 5 from start 0, Cate width 2 from 5, and Abort width 1 at 7, so 5+2+1 covers
    ''' all eight bits of bTaskType.
    ''' </summary>
    Enum eTaskType As Integer
        Abort = 7
        Cate = 5
        Type = 0
    End Enum
    Enum eTaskSpy As Integer
        Inn = 7
        Pub = 6
        Temple = 5
        Enemy = 4
    End Enum
    ''' <summary>
    ''' Value has width 15 from 0 and Fail width 1 at 15, together the 16 bits of bTaskDataW.
    ''' </summary>
    Enum eTaskDataW As Integer
        Fail = 15
        Value = 0
    End Enum
    ''' <summary>
    ''' Absent is the only member given width 2 (starts 4 and 5); every other member has width 1.
    ''' </summary>
    Enum eTaskState As Integer
        Attend = 7
        Grace = 6
        Absent = 4
        Active = 3
        Over = 2
        Leave = 1
        Delay = 0
    End Enum
    ''' <summary>
    ''' Members All to Rev-less entries 0 to 8 are single bits; Rev takes width 7 from 9, filling
    ''' bits 9 to 15 of bAbateCmd.
    ''' </summary>
    Enum eAbateCmd As Integer
        Rev = 9
        HuiYi = 8
        HuiJia = 7
        JieJian = 6
        HuiJian = 5
        NeiZheng = 4
        GongZhu = 3
        MouLue = 2
        WaiJiao = 1
        All = 0
    End Enum

    ''' <summary>
    ''' In VB.NET the trailing As Byte applies to every name in the list, so each of these is one
    ''' byte in the stream.
    ''' </summary>
    Public Speed, Year, Month, Day, Hour, MapX, MapY As Byte
    Public Weather, MapType, JpMap, Trace As Byte

    Private bConfig As Byte
    ''' <summary>
    ''' As the Default property, a cUser can be indexed directly, e.g. u(eConfig.Sound) reads width
    ''' 1 at start 3 of bConfig.
    ''' </summary>
    Default Public Property vConfig(ByVal v_Start As eConfig) As Byte
        Get
            Return GetBit(bConfig, v_Start, 1)
        End Get
        Set(ByVal value As Byte)
            SetBit(bConfig, v_Start, 1, value)
        End Set
    End Property


    Public TaskTarget, TaskTerm As Byte
    Public Rev08 As Byte

    Private bTaskType As Byte
    Public Property vTaskType(ByVal v_Start As eTaskType) As Byte
        Get
            ' Width depends on the member asked for: Type gives 5, Abort gives 1, and anything
            ' else (Cate) gives 2.
            If v_Start = eTaskType.Type Then Return GetBit(bTaskType, v_Start, 5)
            If v_Start = eTaskType.Abort Then Return GetBit(bTaskType, v_Start, 1)
            Return GetBit(bTaskType, v_Start, 2)
        End Get
        Set(ByVal value As Byte)
            ' The colon keeps Exit Property inside the single-line If, so only the SetBit for the
            ' matching member runs.
            If v_Start = eTaskType.Type Then SetBit(bTaskType, v_Start, 5, value) : Exit Property
            If v_Start = eTaskType.Abort Then SetBit(bTaskType, v_Start, 1, value) : Exit Property
            SetBit(bTaskType, v_Start, 2, value)
        End Set
    End Property

    Private bTaskDataW As UInt16
    Public Property vTaskDataW(ByVal v_Start As eTaskDataW) As UInt16
        Get
            If v_Start = eTaskDataW.Value Then Return GetBit(bTaskDataW, v_Start, 15)
            Return GetBit(bTaskDataW, v_Start, 1)
        End Get
        Set(ByVal value As UInt16)
            If v_Start = eTaskDataW.Value Then SetBit(bTaskDataW, v_Start, 15, value) : Exit Property
            SetBit(bTaskDataW, v_Start, 1, value)
        End Set
    End Property

    Private bTaskState As Byte
    Public Property vTaskState(ByVal v_Start As eTaskState) As Byte
        Get
            If v_Start = eTaskState.Absent Then Return GetBit(bTaskState, v_Start, 2)
            Return GetBit(bTaskState, v_Start, 1)
        End Get
        Set(ByVal value As Byte)
            If v_Start = eTaskState.Absent Then SetBit(bTaskState, v_Start, 2, value) : Exit Property
            SetBit(bTaskState, v_Start, 1, value)
        End Set
    End Property


    Public TaskData1, TaskData2 As Byte

    Public EventNum, EventStage As Byte
    Public Rev09 As Byte

    Private bEventState As UInt16
    ''' <summary>
    ''' Start is a plain Integer rather than an enum, so the caller chooses the position; width is
    ''' always 1.
    ''' </summary>
    Public Property vEventState(ByVal v_Start As Integer) As Byte
        Get
            Return GetBit(bEventState, v_Start, 1)
        End Get
        Set(ByVal value As Byte)
            SetBit(bEventState, v_Start, 1, value)
        End Set
    End Property
    ''' <summary>
    ''' Upper bound 2 means three bytes; these calls use the GetBit/SetBit forms taking an array and
    ''' no width.
    ''' </summary>
    Private bEventOrg(2) As Byte
    Public Property vEventOrg(ByVal v_Start As Integer) As Byte
        Get
            Return GetBit(bEventOrg, v_Start)
        End Get
        Set(ByVal value As Byte)
            SetBit(bEventOrg, v_Start, value)
        End Set
    End Property

    Public EventRename, EventRecruit As Byte
    Public Rev10 As Byte
    ''' <summary>
    ''' VB array bounds are upper indexes: (2) gives three elements, so three bytes are read and
    ''' written.
    ''' </summary>
    Public EventSamurai(2) As Byte
    Public Rev05 As Byte

    Public AddSamurai As UInt16
    Public AddItem As Byte
    Public Rev11 As Byte

    Public Money As UInt16
    Private bAbateCmd As UInt16
    Public Property vAbateCmd(ByVal v_Start As eAbateCmd) As UInt16
        Get
            If v_Start = eAbateCmd.Rev Then Return GetBit(bAbateCmd, v_Start, 7)
            Return GetBit(bAbateCmd, v_Start, 1)
        End Get
        Set(ByVal value As UInt16)
            If v_Start = eAbateCmd.Rev Then SetBit(bAbateCmd, v_Start, 7, value) : Exit Property
            SetBit(bAbateCmd, v_Start, 1, value)
        End Set
    End Property

    Public Attend, Rev06 As Byte
    Public aTownState(16) As Byte
    Public Rev12 As Byte

    ''' <summary>
    ''' Counts are bound plus one: 80 items, 20 toffs, 30 girls, 20 orgs, 26 reserved bytes, 241
    ''' samurai, 123 castle vars and 123 castle spies.
    ''' </summary>
    Public aItem(79) As cItem
    Public aToff(19) As cToff
    Public aGirl(29) As cGirl
    Public aOrg(19) As cOrg
    Public Rev02(25) As Byte
    Public aSamurai(240) As cSamurai
    Public Rev03 As Byte
    Public aCastleVar(122) As cCastleVar
    Public aCastleSpy(122) As cCastleSpy
    Public Rev04 As Byte

    Public Map, X, Y As UInt16

    ''' <summary>
    ''' A stream that ends early makes ReadByte and ReadUInt16 throw EndOfStreamException, while
    ''' ReadBytes returns a shorter array that then replaces the field.
    ''' </summary>
    Public Sub New(ByVal v_br As BinaryReader)
        Offset = v_br.BaseStream.Position
        bConfig = v_br.ReadByte()
        Speed = v_br.ReadByte()
        Year = v_br.ReadByte()
        Month = v_br.ReadByte()
        Day = v_br.ReadByte()
        Hour = v_br.ReadByte()
        MapX = v_br.ReadByte()
        MapY = v_br.ReadByte()
        Weather = v_br.ReadByte()
        MapType = v_br.ReadByte()
        JpMap = v_br.ReadByte()
        Trace = v_br.ReadByte()
        bTaskType = v_br.ReadByte()
        TaskTarget = v_br.ReadByte()
        TaskTerm = v_br.ReadByte()
        Rev08 = v_br.ReadByte()
        bTaskDataW = v_br.ReadUInt16()
        bTaskState = v_br.ReadByte()
        TaskData1 = v_br.ReadByte()
        TaskData2 = v_br.ReadByte()
        EventNum = v_br.ReadByte()
        EventStage = v_br.ReadByte()
        Rev09 = v_br.ReadByte()
        bEventState = v_br.ReadUInt16()
        ' ReadBytes replaces the preallocated array; its Length only sets how many bytes to read.
        bEventOrg = v_br.ReadBytes(bEventOrg.Length)
        EventRename = v_br.ReadByte()
        EventRecruit = v_br.ReadByte()
        Rev10 = v_br.ReadByte()
        EventSamurai = v_br.ReadBytes(EventSamurai.Length)
        Rev05 = v_br.ReadByte()
        AddSamurai = v_br.ReadUInt16()
        AddItem = v_br.ReadByte()
        Rev11 = v_br.ReadByte()
        Money = v_br.ReadUInt16()
        bAbateCmd = v_br.ReadUInt16()
        Attend = v_br.ReadByte()
        Rev06 = v_br.ReadByte()

        ' The header read so far is 46 bytes, so fTownState equals Offset + 46; after 17 town
        ' bytes and Rev12, fItem equals Offset + 64.
        fTownState = v_br.BaseStream.Position
        aTownState = v_br.ReadBytes(aTownState.Length)
        Rev12 = v_br.ReadByte()
        fItem = v_br.BaseStream.Position
        For i As Integer = 0 To aItem.Length - 1
            aItem(i) = New cItem(v_br)
        Next
        fToff = v_br.BaseStream.Position
        For i As Integer = 0 To aToff.Length - 1
            aToff(i) = New cToff(v_br)
        Next
        fGirl = v_br.BaseStream.Position
        For i As Integer = 0 To aGirl.Length - 1
            aGirl(i) = New cGirl(v_br)
        Next
        fOrg = v_br.BaseStream.Position
        For i As Integer = 0 To aOrg.Length - 1
            aOrg(i) = New cOrg(v_br)
        Next
        Rev02 = v_br.ReadBytes(Rev02.Length)
        fSamurai = v_br.BaseStream.Position
        For i As Integer = 0 To aSamurai.Length - 1
            aSamurai(i) = New cSamurai(v_br)
            ' Index is the array slot (0 to 240), set after construction rather than read from the
            ' stream.
            aSamurai(i).Index = i
        Next
        Rev03 = v_br.ReadByte()
        fCastleVar = v_br.BaseStream.Position
        For i As Integer = 0 To aCastleVar.Length - 1
            aCastleVar(i) = New cCastleVar(v_br)
        Next
        ' Castle spy records follow the castle var block directly, and no position is kept for
        ' them.
        For i As Integer = 0 To aCastleSpy.Length - 1
            aCastleSpy(i) = New cCastleSpy(v_br)
        Next
        Rev04 = v_br.ReadByte()
        Map = v_br.ReadUInt16()
        X = v_br.ReadUInt16()
        Y = v_br.ReadUInt16()
    End Sub

    ''' <summary>
    ''' Requires every array slot to hold an object, as the constructor leaves them; sub-records
    ''' write themselves in the same order they were read.
    ''' </summary>
    Public Sub Write(ByVal v_bw As BinaryWriter)
        v_bw.Write(bConfig)
        v_bw.Write(Speed)
        v_bw.Write(Year)
        v_bw.Write(Month)
        v_bw.Write(Day)
        v_bw.Write(Hour)
        v_bw.Write(MapX)
        v_bw.Write(MapY)
        v_bw.Write(Weather)
        v_bw.Write(MapType)
        v_bw.Write(JpMap)
        v_bw.Write(Trace)
        v_bw.Write(bTaskType)
        v_bw.Write(TaskTarget)
        v_bw.Write(TaskTerm)
        v_bw.Write(Rev08)
        ' The UInt16 overload writes two bytes in little-endian order, matching ReadUInt16 in the
        ' constructor.
        v_bw.Write(bTaskDataW)
        v_bw.Write(bTaskState)
        v_bw.Write(TaskData1)
        v_bw.Write(TaskData2)
        v_bw.Write(EventNum)
        v_bw.Write(EventStage)
        v_bw.Write(Rev09)
        v_bw.Write(bEventState)
        ' Whole arrays are written at their current length, so a shorter array from a truncated
        ' read shifts every later field.
        v_bw.Write(bEventOrg)
        v_bw.Write(EventRename)
        v_bw.Write(EventRecruit)
        v_bw.Write(Rev10)
        v_bw.Write(EventSamurai)
        v_bw.Write(Rev05)
        v_bw.Write(AddSamurai)
        v_bw.Write(AddItem)
        v_bw.Write(Rev11)
        v_bw.Write(Money)
        v_bw.Write(bAbateCmd)
        v_bw.Write(Attend)
        v_bw.Write(Rev06)
        v_bw.Write(aTownState)
        v_bw.Write(Rev12)

        For i As Integer = 0 To aItem.Length - 1
            aItem(i).Write(v_bw)
        Next
        For i As Integer = 0 To aToff.Length - 1
            aToff(i).Write(v_bw)
        Next
        For i As Integer = 0 To aGirl.Length - 1
            aGirl(i).Write(v_bw)
        Next
        For i As Integer = 0 To aOrg.Length - 1
            aOrg(i).Write(v_bw)
        Next
        v_bw.Write(Rev02)
        For i As Integer = 0 To aSamurai.Length - 1
            aSamurai(i).Write(v_bw)
        Next
        v_bw.Write(Rev03)
        For i As Integer = 0 To aCastleVar.Length - 1
            aCastleVar(i).Write(v_bw)
        Next
        For i As Integer = 0 To aCastleSpy.Length - 1
            aCastleSpy(i).Write(v_bw)
        Next
        v_bw.Write(Rev04)
        v_bw.Write(Map)
        v_bw.Write(X)
        v_bw.Write(Y)
    End Sub

End Class
