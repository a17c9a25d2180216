''' <summary>
''' Holds the fixed layout of a device protocol: base addresses for several register blocks and
''' enums whose members count from zero, so each member's value is its offset inside its block and
''' each trailing 总数 equals the number of members before it. Reserved 保留 entries hold the gaps, so
''' removing or inserting any member shifts every later offset.
''' </summary>
Module Mod_ComProtocol
    Public JianKongAddr As UInt16 = 9
    ''' <summary>
    ''' EngineAddr, LoadAddr and ModuleAddr are 100 apart, so a block of under 100 offsets from one
    ''' base stays clear of the next; Config_Engine's 总数 is 10.
    ''' </summary>
    Public EngineAddr As UInt32 = 1000
    Public LoadAddr As UInt32 = 1100
    Public ModuleAddr As UInt32 = 1200

    Public CompanyJZAddr As UInt32 = 9000

    ''' <summary>
    ''' 总数 here works out to 83, the length of the real-time block.
    ''' </summary>
    Public Enum JianKongData        '实时数据
        发电UAB
        发电UBC
        发电UCA

        保留1
        保留2
        保留3

        发电UA相位
        发电UB相位
        发电UC相位

        发电频率
        保留4
        保留5
        保留6
        ''' <summary>
        ''' The three phase currents sit at offsets 13, 14 and 15.
        ''' </summary>
        A相电流
        B相电流
        C相电流
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        ''' <summary>
        ''' Each low-part member comes right before its high part, so A相有功功率低位 is 26 and A相有功功率高位 is
        ''' 27; the total active power pair is 32 and 33.
        ''' </summary>
        A相有功功率低位
        A相有功功率高位
        B相有功功率低位
        B相有功功率高位
        C相有功功率低位
        C相有功功率高位
        总有功功率低位
        总有功功率高位


        ''' <summary>
        ''' The reactive power pairs fill 34 to 41, and the apparent power pairs fill 42 to 49.
        ''' </summary>
        A相无功功率低位
        A相无功功率高位
        B相无功功率低位
        B相无功功率高位
        C相无功功率低位
        C相无功功率高位
        总无功功率低位
        总无功功率高位


        A相视在功率低位
        A相视在功率高位
        B相视在功率低位
        B相视在功率高位
        C相视在功率低位
        C相视在功率高位
        总视在功率低位
        总视在功率高位

        ''' <summary>
        ''' The power factors are 50 to 53, and the controller model is 64.
        ''' </summary>
        A相功率因数
        B相功率因数
        C相功率因数
        平均功率因数

        保留17
        保留18
        保留19
        保留20
        保留21
        保留22
        保留23
        保留24
        保留25
        保留26

        控制器型号
        控制器软件版本
        控制器硬件版本
        发布年
        发布月
        发布日
        保留27
        保留28
        电池电压
        保留29
        保留30
        保留31
        电位器1值
        电位器2值
        电位器3值
        保留35
        电位器4值
        保留37
        保留38
        总数
    End Enum


    ''' <summary>
    ''' 总数 here is 9, with 过压输出口状态 at 7.
    ''' </summary>
    Public Enum JianKongBitData
        公共报警
        发电过压停机报警
        保留1
        保留2
        保留3

        复位输入状态
        保留4

        过压输出口状态
        保留5
        总数

    End Enum


    '--------------Config_Engine1------------------------
    Public Enum Config_Engine
        交流供电模式
        发电额定电压
        发电额定频率
        电压互感器使能
        电压互感器初级电压
        电压互感器次级电压
        缺相监测使能
        逆相序监测使能
        欠压保护阈值
        欠压继电器断开延时
        总数
    End Enum


    ''' <summary>
    ''' Its 总数 is 3.
    ''' </summary>
    Public Enum Config_Load

        电流互感器变比
        额定满载电流
        额定功率
        总数
    End Enum

    '--------------Config_Module------------------------
    Public Enum Config_Module
        模块型号
        模块地址
        保留2
        保留3
        通信停止位设置
        总数
    End Enum


    ''' <summary>
    ''' These members are offsets from CompanyJZAddr (9000): the voltage factors are 0 to 11 and the
    ''' current factors are 12 to 15.
    ''' </summary>
    Public Enum CompanyJZ
        UAB1系数
        UBC1系数
        UCA1系数
        UAB2系数
        UBC2系数
        UCA2系数

        UA1系数
        UB1系数
        UC1系数
        UA2系数
        UB2系数
        UC2系数
        IA系数
        IB系数
        IC系数
        ''' <summary>
        ''' 电池电压系数 sits between the 3P4L2 group (22 to 24) and the 3P3L2 group, so it is 25 and
        ''' 3P3L2 starts at 26, which gives a 总数 of 29.
        ''' </summary>
        IN系数

        发电A相功率因数系数3P4L1
        发电B相功率因数系数3P4L1
        发电C相功率因数系数3P4L1

        发电A相功率因数系数3P3L1
        发电B相功率因数系数3P3L1
        发电C相功率因数系数3P3L1

        发电A相功率因数系数3P4L2
        发电B相功率因数系数3P4L2
        发电C相功率因数系数3P4L2
        电池电压系数
        发电A相功率因数系数3P3L2
        发电B相功率因数系数3P3L2
        发电C相功率因数系数3P3L2
        总数
    End Enum


    ''' <summary>
    ''' JianKong1 through JianKong9 each have 16 members before 总数, so their values run 0 to 15, one
    ''' per bit of a 16-bit word.
    ''' </summary>
    Public Enum JianKong1
        公共报警
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum

    ''' <summary>
    ''' The alarms fill 0 to 11, and reserved entries pad the enum out to 16.
    ''' </summary>
    Public Enum JianKong2
        发电过压停机报警
        发电欠压停机报警
        发电缺相报警
        发电逆相序报警
        发电过频停机报警
        发电欠频停机报警
        发电过流跳闸输出
        发电过流瞬时输出
        发电过功率跳闸输出
        发电过功率瞬时输出
        发电逆功率跳闸输出
        发电逆功率瞬时输出

        保留1
        保留2
        保留3
        保留4

        总数
    End Enum

    Public Enum JianKong3
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        总数
    End Enum

    Public Enum JianKong4
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        总数
    End Enum

    Public Enum JianKong5
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        总数
    End Enum
    Public Enum JianKong6  '输入状态
        复位输入状态
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        总数
    End Enum


    Public Enum JianKong7
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        总数
    End Enum

    ''' <summary>
    ''' The output-port states are 0 to 7, and 保留1 to 保留8 fill 8 to 15.
    ''' </summary>
    Public Enum JianKong8
        过压输出口状态
        欠压输出口状态
        过频输出口状态
        欠频输出口状态
        过流跳闸输出口状态
        过流瞬时输出口状态
        逆功率跳闸输出口状态
        逆功率瞬时输出口状态
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        总数
    End Enum

    ''' <summary>
    ''' Even with every member reserved, 总数 stays 16 so the size matches the other words.
    ''' </summary>
    Public Enum JianKong9
        保留1
        保留2
        保留3
        保留4
        保留5
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        总数
    End Enum
End Module
