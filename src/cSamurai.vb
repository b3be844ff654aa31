''' <summary>
''' Holds one 71-byte record. The constructor reads it field by field from a BinaryReader, and Write
''' writes it back in the identical order, so the two member lists must change together to keep the
''' byte layout. The name bytes are decoded into sFirst, sLast and sFull on read, and are refreshed
''' from sFirst and sLast on write. Several packed bytes stay private and are reached through
''' indexed properties. These properties pass a start value from the matching enum, with a count
''' chosen per case, to mBit.GetBit or mBit.SetBit. vTarget reads the task type through vTask to
''' pick its layout, and Corps, StdTrust and StdSalary derive values from these fields.
''' </summary>
Public Class cSamurai
    ''' <summary>
    ''' Matches the bytes the constructor reads: 7 and 7 name bytes, then the map, position, action
    ''' and stat fields, ending with bStyle as byte 71; any field added to or removed from the
    ''' record changes this count.
    ''' </summary>
    Public Const Size As Integer = 71%
    Public Const uHorse As Integer = 100
    Public Const uRifle As Integer = 100
    ''' <summary>
    ''' Declared with upper bound 6, so 7 bytes; the constructor replaces the array with what
    ''' ReadBytes returns, which is shorter if the stream ends first.
    ''' </summary>
    Public bFirst(6) As Byte '名前(半角12)
    Public bLast(6) As Byte '姓(半角14)
    Public Pic As UInt16 '似顔絵番号()
    Public CurMap As UInt16 '見た目の現在地(Map番号)
    Public CurX As Byte '見た目の現在地(x座標)
    Public CurY As Byte '見た目の現在地(y座標)
    Public SrcMap As UInt16 '行動開始地(Map番号)
    Public SrcX As Byte '行動開始地(x座標)
    Public SrcY As Byte '行動開始地(y座標)
    Public DestMap As UInt16 '移動終着地(Map番号)
    Public DestX As Byte '移動終着地(x座標)
    Public DestY As Byte '移動終着地(y座標)
    Public CurAction As Byte '現在の行動()
    ''' <summary>
    ''' Read and written back unchanged, so these five bytes survive a round trip.
    ''' </summary>
    Public Rev01(4) As Byte 'Rev
    Public TgtAction As Byte '行動目標()
    Public Rev03(4) As Byte 'Rev
    Public Org As Byte '旧国
    Public Home As Byte '本国
    Public Title As Byte '官位(0:無職 1:〜 6:最高)
    Public Trust As UInt16 '忠誠度(Max800?)
    Public StrategyXp As UInt16 '戦術経験(Max9999)
    Public StrategyLv As Byte '戦術Lv
    Public TacticXp As UInt16 '戦法経験(Max9999)
    Public TacticLv As Byte '戦法Lv
    Public Foreign As Byte   '外交
    Public Biz As Byte       '産業開発
    Public Charm As Byte     '内乱鎮圧
    Public Conduct As Byte   '政治
    Public Sword As Byte     '槍剣
    Public Ambition As Byte
    Public bSkill As UInt16 '技能
    Public HP As Byte '自国外でHPが減少
    Public Salary As Byte '給料
    Private bTask As Byte '武将の任務(bit反転あり)
    Private bTarget As Byte '任務の目標(bit反転?)
    Public Soldier As UInt16 '所属する部隊に属する足軽
    Private bHorse As Byte '所持している騎馬数
    Private bRifle As Byte '所持している鉄砲数
    Public Morale As Byte '士気(部隊に属する足軽が所持)
    Private bPerson As Byte '武将に対する感情(部隊に属する足軽が所持)
    Private bArmy As Byte '武将の所属(1000)編成(007:大将,004:部隊の将,003:部隊の侍大将,002:雑兵,001:顔あり,000:顔なし)
    Private bStyle As Byte
    Public sFirst As String
    Public sLast As String
    Public sFull As String
    ''' <summary>
    ''' Neither read nor written with the record; Corps returns it when vArmy(eArmy.Pos) is 8.
    ''' </summary>
    Public Index As UInt16
    Public Order As Integer


    Public Sub New()
    End Sub

    ''' <summary>
    ''' UInt16 fields come little-endian from BinaryReader, and a stream that ends early makes
    ''' ReadByte or ReadUInt16 throw EndOfStreamException.
    ''' </summary>
    Public Sub New(ByVal v_br As IO.BinaryReader)
        bFirst = v_br.ReadBytes(bFirst.Length)
        bLast = v_br.ReadBytes(bLast.Length)
        Pic = v_br.ReadUInt16()
        CurMap = v_br.ReadUInt16()
        CurX = v_br.ReadByte
        CurY = v_br.ReadByte
        SrcMap = v_br.ReadUInt16()
        SrcX = v_br.ReadByte
        SrcY = v_br.ReadByte
        DestMap = v_br.ReadUInt16()
        DestX = v_br.ReadByte
        DestY = v_br.ReadByte
        CurAction = v_br.ReadByte
        Rev01 = v_br.ReadBytes(Rev01.Length)
        TgtAction = v_br.ReadByte
        Rev03 = v_br.ReadBytes(Rev03.Length)
        Org = v_br.ReadByte
        Home = v_br.ReadByte
        Title = v_br.ReadByte
        Trust = v_br.ReadUInt16
        StrategyXp = v_br.ReadUInt16
        StrategyLv = v_br.ReadByte
        TacticXp = v_br.ReadUInt16
        TacticLv = v_br.ReadByte
        Foreign = v_br.ReadByte
        Biz = v_br.ReadByte
        Charm = v_br.ReadByte
        Conduct = v_br.ReadByte
        Sword = v_br.ReadByte
        Ambition = v_br.ReadByte
        bSkill = v_br.ReadUInt16
        HP = v_br.ReadByte
        Salary = v_br.ReadByte
        bTask = v_br.ReadByte
        bTarget = v_br.ReadByte
        Soldier = v_br.ReadUInt16
        bHorse = v_br.ReadByte
        bRifle = v_br.ReadByte
        Morale = v_br.ReadByte
        bPerson = v_br.ReadByte
        bArmy = v_br.ReadByte
        bStyle = v_br.ReadByte
        sFirst = mText.Decode(bFirst)
        sLast = mText.Decode(bLast)
        sFull = sFirst & sLast
    End Sub

    ''' <summary>
    ''' sFull is rebuilt here as well, so edits to sFirst or sLast show in sFull after Write runs.
    ''' </summary>
    Public Sub Write(ByVal v_bw As IO.BinaryWriter)
        sFull = sFirst & sLast
        ' mText.Encode receives each name string with its array before that array is written to
        ' the stream.
        mText.Encode(sFirst, bFirst)
        mText.Encode(sLast, bLast)
        v_bw.Write(bFirst)
        v_bw.Write(bLast)
        v_bw.Write(Pic)
        v_bw.Write(CurMap)
        v_bw.Write(CurX)
        v_bw.Write(CurY)
        v_bw.Write(SrcMap)
        v_bw.Write(SrcX)
        v_bw.Write(SrcY)
        v_bw.Write(DestMap)
        v_bw.Write(DestX)
        v_bw.Write(DestY)
        v_bw.Write(CurAction)
        v_bw.Write(Rev01)
        v_bw.Write(TgtAction)
        v_bw.Write(Rev03)
        v_bw.Write(Org)
        v_bw.Write(Home)
        v_bw.Write(Title)
        v_bw.Write(Trust)
        v_bw.Write(StrategyXp)
        v_bw.Write(StrategyLv)
        v_bw.Write(TacticXp)
        v_bw.Write(TacticLv)
        v_bw.Write(Foreign)
        v_bw.Write(Biz)
        v_bw.Write(Charm)
        v_bw.Write(Conduct)
        v_bw.Write(Sword)
        v_bw.Write(Ambition)
        v_bw.Write(bSkill)
        v_bw.Write(HP)
        v_bw.Write(Salary)
        v_bw.Write(bTask)
        v_bw.Write(bTarget)
        v_bw.Write(Soldier)
        v_bw.Write(bHorse)
        v_bw.Write(bRifle)
        v_bw.Write(Morale)
        v_bw.Write(bPerson)
        v_bw.Write(bArmy)
        v_bw.Write(bStyle)
    End Sub

#Region "Enum"
    ''' <summary>
    ''' Values are the start arguments passed with bSkill to mBit: the indexer gives Fill and Award
    ''' a count of 1 and every other member a count of 2, and the starts of the count-2 members step
    ''' by 2.
    ''' </summary>
    Enum eSkill '技能(bit反転なし)
        Rifle = 6
        Horse = 4
        Build = 2
        Argue = 0
        Trick = 14
        Tea = 12
        Art = 10
        Fill = 9
        Award = 8
    End Enum

    ''' <summary>
    ''' Start arguments for vArmy: Pos goes with a count of 4 and each other member with a count of
    ''' 1.
    ''' </summary>
    Enum eArmy '所属
        Chief = 7  '大将
        Pos = 4    '将(Captain)
        Team = 3   '侍大将(Sergeant)
        Combat = 2 '雑兵
        Aged = 1   '顔あり(老人)
        Protege = 0  '顔あり(若者)
    End Enum

    Enum ePerson 'あの武将に対する感情()
        Dead = 7  '死亡(逃亡)
        Rev6 = 6  '不明(0)
        Rev5 = 5  '不明(0)
        Hate = 4  '嫌い(2)
        Rev3 = 3  '不明(0)
        Know = 2  '知人(2)
        Rev1 = 1  '不明(1)
        Betray = 0 '寝返り(2)
    End Enum

    Enum eStyle '性格
        Brave = 7 'ブレイブ
        Mind = 6  'マインド
        Honest = 5
        Firm = 4
        Type = 0
    End Enum

    ''' <summary>
    ''' Type uses a count of 5 in vTask; Over, Abort and Done use a count of 1.
    ''' </summary>
    Enum eTask '武将の任務
        Over = 7
        Abort = 6
        Done = 5
        Type = 0
    End Enum

    Enum eTarget '任務の目標()
        Wait = 7
        Value = 0
    End Enum
#End Region

#Region "Indexer"
    ''' <summary>
    ''' Being Default, it lets callers write s(eSkill.Tea) for s.vSkill(eSkill.Tea); get and set
    ''' pick the same count for each skill.
    ''' </summary>
    Default Public Property vSkill(ByVal v_Start As eSkill) As Byte
        Get
            Select Case v_Start
                Case cSamurai.eSkill.Fill, cSamurai.eSkill.Award
                    Return CByte(mBit.GetBit(bSkill, v_Start, 1))
                Case Else
                    Return CByte(mBit.GetBit(bSkill, v_Start, 2))
            End Select
        End Get
        Set(ByVal value As Byte)
            Select Case v_Start
                Case cSamurai.eSkill.Fill, cSamurai.eSkill.Award
                    mBit.SetBit(bSkill, v_Start, 1, value)
                Case Else
                    mBit.SetBit(bSkill, v_Start, 2, value)
            End Select
        End Set
    End Property

    Public Property vTask(ByVal v_Start As eTask) As Byte
        Get
            Select Case v_Start
                Case cSamurai.eTask.Type
                    Return CByte(mBit.GetBit(bTask, v_Start, 5))
                Case Else
                    Return CByte(mBit.GetBit(bTask, v_Start, 1))
            End Select
        End Get
        Set(ByVal value As Byte)
            Select Case v_Start
                Case cSamurai.eTask.Type
                    mBit.SetBit(bTask, v_Start, 5, value)
                Case Else
                    mBit.SetBit(bTask, v_Start, 1, value)
            End Select
        End Set
    End Property

    Public Property vTarget(ByVal v_Start As eTarget) As Byte
        Get
            ' The layout of bTarget depends on the task type held in bTask, so vTask(eTask.Type)
            ' must be set before vTarget; changing the type afterwards changes how the same byte
            ' is read.
            Dim xType As Integer = Me.vTask(eTask.Type)

            Select Case v_Start
                Case cSamurai.eTarget.Value
                    Select Case xType
                        ' Task types 1 to 8 and 28 share bTarget with Wait, so Value takes a count
                        ' of 7; any other type, e.g. 10, gives Value a count of 8.
                        Case 1 To 8, 28 : Return CByte(mBit.GetBit(bTarget, v_Start, 7))
                        Case Else
                            Return CByte(mBit.GetBit(bTarget, v_Start, 8))
                    End Select
                Case Else
                    Select Case xType
                        Case 1 To 8, 28
                            Return CByte(mBit.GetBit(bTarget, v_Start, 1))
                        Case Else
                            ' Outside those task types Wait is not stored, so the getter reports
                            ' 0.
                            Return 0
                    End Select
            End Select
        End Get
        Set(ByVal value As Byte)
            Dim xType As Integer = Me.vTask(eTask.Type)

            Select Case v_Start
                Case cSamurai.eTarget.Value
                    Select Case xType
                        Case 1 To 8, 28 : mBit.SetBit(bTarget, v_Start, 7, value)
                        Case Else
                            mBit.SetBit(bTarget, v_Start, 8, value)
                    End Select
                Case Else
                    ' With no Case Else, setting Wait for other task types leaves bTarget
                    ' unchanged.
                    Select Case xType
                        Case 1 To 8, 28 : mBit.SetBit(bTarget, v_Start, 1, value)
                    End Select
            End Select
        End Set
    End Property

    Public Property vHorse() As UInt16
        Get
            ' Stored in units of uHorse: bHorse 7 reads as 700, and the largest byte, 255, gives
            ' 25500, which fits a UInt16.
            Return CUShort(uHorse * bHorse)
        End Get
        Set(ByVal value As UInt16)
            ' Integer division truncates, so setting 750 stores 7 and reads back 700; 25600 or
            ' more gives a quotient over 255, and CByte throws OverflowException.
            bHorse = CByte(value \ uHorse)
        End Set
    End Property

    Public Property vRifle() As UInt16
        Get
            Return CUShort(uRifle * bRifle)
        End Get
        Set(ByVal value As UInt16)
            ' Same unit rule as vHorse: 1234 stores 12 and reads back 1200.
            bRifle = CByte(value \ uRifle)
        End Set
    End Property

    Public Property vPerson(ByVal v_Start As ePerson) As Byte
        Get
            Return CByte(mBit.GetBit(bPerson, v_Start, 1))
        End Get
        Set(ByVal value As Byte)
            mBit.SetBit(bPerson, v_Start, 1, value)
        End Set
    End Property

    Public Property vArmy(ByVal v_Start As eArmy) As Byte
        Get
            Select Case v_Start
                Case cSamurai.eArmy.Pos
                    Return CByte(mBit.GetBit(bArmy, v_Start, 4))
                Case Else
                    Return CByte(mBit.GetBit(bArmy, v_Start, 1))
            End Select
        End Get
        Set(ByVal value As Byte)
            Select Case v_Start
                Case cSamurai.eArmy.Pos
                    mBit.SetBit(bArmy, v_Start, 4, value)
                Case Else
                    mBit.SetBit(bArmy, v_Start, 1, value)
            End Select
        End Set
    End Property

    Public Property vStyle(ByVal v_Start As eStyle) As Byte
        Get
            ' Type uses a count of 4; Brave, Mind, Honest and Firm each use a count of 1.
            Select Case v_Start
                Case eStyle.Type
                    Return CByte(mBit.GetBit(bStyle, v_Start, 4))
                Case Else
                    Return CByte(mBit.GetBit(bStyle, v_Start, 1))
            End Select
        End Get
        Set(ByVal value As Byte)
            Select Case v_Start
                Case eStyle.Type
                    mBit.SetBit(bStyle, v_Start, 4, value)
                Case Else
                    mBit.SetBit(bStyle, v_Start, 1, value)
            End Select
        End Set
    End Property
#End Region

    Public ReadOnly Property Corps() As Byte
        Get
            ' Positions 1 to 4 return vTarget(eTarget.Value), so the result also depends on the
            ' task type; 8 returns Index, which CByte rejects above 255; any other value, such as
            ' 0 or 5, gives 255.
            Select Case Me.vArmy(eArmy.Pos)
                Case 1, 2, 3, 4
                    Return Me.vTarget(eTarget.Value)
                Case 8
                    Return CByte(Index)
                Case Else
                    Return 255
            End Select
        End Get
    End Property

    Public ReadOnly Property StdTrust() As Integer
        Get
            Dim xResult As Integer = 0
            If Me.Title > 0 Then
                ' Doubles with each title step: Title 1 gives 80, 2 gives 160, and 6 gives 80 << 5
                ' = 2560; Title 0 skips the shift and gives 0.
                xResult = 80 << (Me.Title - 1)
            End If
            Return xResult
        End Get
    End Property

    Public ReadOnly Property StdSalary() As Integer
        Get
            Dim xResult As Integer = 0
            If Me.Title > 0 Then
                ' Title 1 gives 5 and Title 6 gives 5 << 5 = 160; from Title 7 on, 5 << 6 = 320,
                ' and the cap below brings it to 200.
                xResult = 5 << (Me.Title - 1)
            End If

            If xResult > 200 Then xResult = 200

            Return xResult
        End Get
    End Property

End Class
