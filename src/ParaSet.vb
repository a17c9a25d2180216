Module ParaSet
    ''' <summary>
    ''' The program's messages. Each member indexes info_Text_C and info_Text_E, so the three lists
    ''' keep the same order.
    ''' </summary>
    Public Enum info_Text
        提示
        警告
        新建
        保存
        错误
        退出
        已连接
        未连接
        警告报警
        读取数据失败
        写入数据失败
        读取配置完成
        读取配置数据错误
        模块配置写入完成
        确认将配置写入模块_非专业人员请勿操作
        确定要取消
        密码错误或无权操作
        误差太大_不能写入
        文件类型错误
        文件保存成功
        打开文件时出错
        网络检测失败
    End Enum

    Public info_Text_C() As String = {"提示", "警告", "新建将用默认值替换当前配置，是否继续？", "保存", "错误", "确定要退出吗？", _
        "已连接", "未连接", "警告报警", "读取数据失败！", "写入数据失败！", "读取配置完成！", "读取配置数据错误！", _
        "模块配置写入完成！", "确认将配置写入模块？非专业人员请勿操作！", "确定要取消吗？", "密码错误或无权操作！", _
        "误差太大，不能写入！", "文件类型错误！", "文件保存成功！", "打开文件时出错！", "网络检测失败！"}

    Public info_Text_E() As String = {"Prompt", "Warning", "New replaces the current configuration with the defaults. Continue?", "Save", "Error", "Are you sure you want to exit?", _
        "Connected", "Disconnected", "Alarm", "Failed to read data!", "Failed to write data!", "Configuration read completed!", "Configuration data error!", _
        "Module configuration written!", "Write the configuration to the module? Qualified personnel only!", "Are you sure you want to cancel?", "Wrong password or no permission!", _
        "Error too large, cannot write!", "Wrong file type!", "File saved successfully!", "Error opening file!", "Network check failed!"}

    ''' <summary>
    ''' AC system names by register 1000 (交流供电模式): 0 three-phase four-wire, 1 three-phase
    ''' three-wire (the 3P3L coefficients), 2 single phase.
    ''' </summary>
    Public MainsType_C() As String = {"三相四线", "三相三线", "单相"}
    Public MainsType_E() As String = {"3P4W", "3P3W", "1P2W"}

    ''' <summary>
    ''' Contact names of the status bits (JianKong6 inputs, JianKong8 outputs). DInItemStr strips
    ''' the 3-character prefix and OutItemStr the 4-character one.
    ''' </summary>
    Public Input_C() As String = {"I1:复位输入状态"}
    Public Output_C() As String = {"Q01:过压输出口状态", "Q02:欠压输出口状态", "Q03:过频输出口状态", "Q04:欠频输出口状态", _
        "Q05:过流跳闸输出口状态", "Q06:过流瞬时输出口状态", "Q07:逆功率跳闸输出口状态", "Q08:逆功率瞬时输出口状态"}

    Public Enum ModbusFunNums
        ReadHoldRegs = 3
        ReadInputRegs = 4
        WriteSingle = 6
        WriteMulty = 16
    End Enum

    ''' <summary>
    ''' MTU is the module software version from which the engine block has its 10th register.
    ''' </summary>
    Public Enum EngineType
        MTU = 19
    End Enum
End Module
