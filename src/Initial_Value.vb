''' <summary>
''' Fills the name and default tables that Works loads at start-up. AlarmName builds the 144-entry
''' GetActionName table in blocks of 16, one per status word. It places reserved-bit labels by
''' parsing the enum member names 保留N of JianKong1 to JianKong9, so each block's layout follows its
''' enum. Fun_Name_init labels the 18 configuration indices. IndataConfig_Init gives their defaults,
''' which Works copies into both configuration arrays, and HGM_Action_Init fills ActionType.
''' </summary>
Module Initial_Value
    Public Sub AlarmName()
        Dim ICount As Integer = 0
        Dim EnumText As String

        ' 144 slots make nine blocks of 16, with the start of the current block kept in ICount.
        ReDim GetActionName(143)
        ' Labels are filled only when InitValue(1) matches Language.简体中文.
        If InitValue(1) = Language.简体中文 Then
            GetActionName(0) = "公共报警"

            For EnumCount = 1 To 15
                EnumText = "保留" & EnumCount
                ' The enum value of member 保留N is its bit offset within the block; for example, a
                ' value of 3 fills GetActionName(3). [Enum].Parse throws if no member of that name
                ' exists.
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong1), EnumText))) = "保留"
            Next
            ' Block starts are absolute multiples of 16: 16 here, then 32, 48 and so on, up to 128
            ' for the last block.
            ICount = 16
            GetActionName(ICount + 0) = "发电过压停机报警"
            GetActionName(ICount + 1) = "发电欠压停机报警"
            GetActionName(ICount + 2) = "发电缺相报警"
            GetActionName(ICount + 3) = "发电逆相序报警"
            GetActionName(ICount + 4) = "发电过频停机报警"
            GetActionName(ICount + 5) = "发电欠频停机报警"
            GetActionName(ICount + 6) = "发电过流跳闸输出"
            GetActionName(ICount + 7) = "发电过流瞬时输出"
            GetActionName(ICount + 8) = "发电过功率跳闸输出"
            GetActionName(ICount + 9) = "发电过功率瞬时输出"
            GetActionName(ICount + 10) = "发电逆功率跳闸输出"
            GetActionName(ICount + 11) = "发电逆功率瞬时输出"
            For EnumCount = 1 To 4
                EnumText = "保留" & EnumCount
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong2), EnumText))) = "保留"
            Next
            ICount += 16
            For EnumCount = 1 To 16
                EnumText = "保留" & EnumCount
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong3), EnumText))) = "保留"
            Next
            ICount += 16
            For EnumCount = 1 To 16
                EnumText = "保留" & EnumCount
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong4), EnumText))) = "保留"
            Next
            ICount += 16
            For EnumCount = 1 To 16
                EnumText = "保留" & EnumCount
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong5), EnumText))) = "保留"
            Next
            ICount += 16
            ' In the block at 64, offset 0 is named and the offsets held by 保留1-保留15 of JianKong6
            ' are reserved.
            GetActionName(ICount + 0) = "复位输入状态"

            For EnumCount = 1 To 15
                EnumText = "保留" & EnumCount
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong6), EnumText))) = "保留"
            Next
            ICount += 16
            For EnumCount = 1 To 16
                EnumText = "保留" & EnumCount
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong7), EnumText))) = "保留"
            Next
            ICount += 16
            GetActionName(ICount + 0) = "过压输出口状态"
            GetActionName(ICount + 1) = "欠压输出口状态"
            GetActionName(ICount + 2) = "过频输出口状态"
            GetActionName(ICount + 3) = "欠频输出口状态"
            GetActionName(ICount + 4) = "过流跳闸输出口状态"
            GetActionName(ICount + 5) = "过流瞬时输出口状态"
            GetActionName(ICount + 6) = "逆功率跳闸输出口状态"
            GetActionName(ICount + 7) = "逆功率瞬时输出口状态"
            For EnumCount = 1 To 8
                EnumText = "保留" & EnumCount
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong8), EnumText))) = "保留"
            Next

            ICount += 16
            For EnumCount = 1 To 16
                EnumText = "保留" & EnumCount
                GetActionName(ICount + CInt([Enum].Parse(GetType(JianKong9), EnumText))) = "保留"
            Next
        ElseIf InitValue(1) = Language.英文 Then

        End If
    End Sub

    Public Sub Fun_Name_init()
        Dim ICount As Integer = 0
        ' Offsets restart at HPD300_PY1 (10) and HPD300_PY2 (13), matching WriteConfig's register
        ' ranges.
        ReDim GetName(HPD300_PY_Max - 1)
        GetName(ICount + 0) = "交流供电模式"
        GetName(ICount + 1) = "发电额定电压"
        GetName(ICount + 2) = "发电额定频率"
        GetName(ICount + 3) = "电压互感器使能"
        GetName(ICount + 4) = "电压互感器初级电压"
        GetName(ICount + 5) = "电压互感器次级电压"
        GetName(ICount + 6) = "缺相监测使能"
        GetName(ICount + 7) = "逆相序监测使能"
        GetName(ICount + 8) = "欠压保护阈值"
        GetName(ICount + 9) = "欠压继电器断开延时"
        ICount += 10
        GetName(ICount + 0) = "电流互感器变比/5"
        GetName(ICount + 1) = "额定满载电流"
        GetName(ICount + 2) = "额定功率"
        ICount += 3
        ' Index 13 holds the controller type name; WriteConfig never sends this entry.
        GetName(ICount + 0) = "HPD300"
        GetName(ICount + 1) = "模块地址"
        GetName(ICount + 2) = ""
        GetName(ICount + 3) = ""
        GetName(ICount + 4) = "通信停止位设置"
    End Sub

    Public Sub IndataConfig_Init()
        ' ReDim zero-fills the array, so index 13, which is not assigned below, defaults to 0.
        ReDim InitConfig(HPD300_PY_Max - 1)
        Dim ICount As Integer = 0
        InitConfig(ICount + 0) = 0
        InitConfig(ICount + 1) = 380
        InitConfig(ICount + 2) = 500
        InitConfig(ICount + 3) = 0
        InitConfig(ICount + 4) = 100
        InitConfig(ICount + 5) = 100
        InitConfig(ICount + 6) = 1
        InitConfig(ICount + 7) = 1
        InitConfig(ICount + 8) = 10
        InitConfig(ICount + 9) = 0
        ICount += 10
        InitConfig(ICount + 0) = 500
        InitConfig(ICount + 1) = 500
        InitConfig(ICount + 2) = 500
        ICount += 3
        InitConfig(ICount + 1) = 1
        InitConfig(ICount + 2) = 0
        InitConfig(ICount + 3) = 0
        InitConfig(ICount + 4) = 0
    End Sub

    Public Sub HGM_Action_Init()
        ' Six entries, each set to Action.报警停机 and stored in a String array.
        ReDim ActionType(5)
        ActionType(0) = Action.报警停机
        ActionType(1) = Action.报警停机
        ActionType(2) = Action.报警停机
        ActionType(3) = Action.报警停机
        ActionType(4) = Action.报警停机
        ActionType(5) = Action.报警停机
    End Sub

End Module
