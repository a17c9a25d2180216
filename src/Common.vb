' Provides shared routines for a Windows Forms tool that talks Modbus RTU to a module over a
' serial port. OpenCom opens or reuses the port named in InitValue(2). ReadWriteData builds each
' 8-byte request, checks the reply's CRC through Calc_CRC and ShiftR, retries, splits long
' register reads into chunks and unpacks the data into the shared InData array, and ReadModConfig
' chains three such reads to load a module's configuration. Other helpers convert signed and
' unsigned register values, pick bits and 4-bit fields out of registers, format durations, compare
' version strings and switch captions by language. ReadInitValue and SaveConfig load and store
' InitValue and the passwords in Init.ini, so OpenCom depends on ReadInitValue having filled
' InitValue(2), and transfers share module-level state such as COM, Com_Err, USB_Com, Com_Hold and
' the CRCH/CRCL pair.
Imports System.Text.RegularExpressions

Module Common
    ''' <summary>
    ''' One-shot receive timeout for ReadWriteData: ReadWriteData arms it and Tmr_Rxd_Tick raises
    ''' Tmr_Rxd_Flag and switches it off. Its Tick arrives through the window message loop, so every
    ''' wait on the flag has to pump Application.DoEvents or the timeout never fires.
    ''' </summary>
    Public WithEvents Tmr_Rxd As New Timer
    ''' <summary>
    ''' 验证版本的提示结果
    ''' </summary>
    ''' <remarks></remarks>
    Public ChkType_Result() As String = {"有最新版本是否更新?", "您的测试软件已经是最新版本!", "您的版本号有误，请通知厂商！", "版本号有误，请通知厂商！"}
    ''' <summary>
    ''' 打开通讯端口
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function OpenCom() As Boolean
        ' Any runtime error in the body jumps to RetureFalse, which shows the error text, sets
        ' Com_Err and returns False; the normal paths must Return before reaching that label.
        On Error GoTo RetureFalse
        ' The literal "USB" in the port setting selects the USB path, which only releases the
        ' serial port and sets USB_Com so that ReadWriteData switches its chunk size and address
        ' handling.
        If InitValue(2) = "USB" Then
            If COM.IsOpen = True Then
                COM.Close()
            End If
            USB_Com = True
        Else
            USB_Com = False
            ' With no serial port on the machine, Com_Err is raised and the function exits with
            ' its default value False without showing any message.
            If IO.Ports.SerialPort.GetPortNames.GetLongLength(0) = 0 Then
                Com_Err = True
                '没有检测到串口
                Exit Function
            End If
            ' An open port is reused when it already has the configured name; an open port with
            ' another name is closed and falls through to be reopened under the new name.
            If COM.IsOpen Then
                '串口已经处于打开状态
                If COM.PortName <> InitValue(2) Then
                    COM.Close()
                Else
                    Com_Err = False
                    Return True     '串口已经打开，不再重新打开
                End If
            Else
                ' A closed port that failed before under the same name is not retried, so it stays
                ' failed until the configured name changes or Com_Err is cleared.
                If Com_Err = True Then
                    If COM.PortName = InitValue(2) Then
                        Return False     '串口连接发生错误
                    End If
                End If
            End If
            ' PortName can only be changed while the port is closed; both branches above guarantee
            ' that before Open is called.
            COM.PortName = InitValue(2)
            COM.Open()
        End If
        Com_Err = False
        Return (True) '串口正常打开
RetureFalse:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Com_Err = True
        Return (False) '串口打开发生错误
    End Function
    ''' <summary>
    ''' 假定数据Data是表层数据，将Data转换为底层Short格式
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Cint16(ByVal Data As UInt16) As Int16
        ' Reinterprets the 16 raw bits as two's complement: values from &H8000 up become negative,
        ' e.g. &HFFFE (65534) minus &H10000 gives -2, and smaller values pass through unchanged.
        If Data >= &H8000 Then
            Return CShort(Data - &H10000)
        Else
            Return CShort(Data)
        End If
    End Function
    ''' <summary>
    ''' 假定数据Data是底层数据，将Data转换为表层UShort格式
    ''' </summary>
    ''' <param name="Data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Cuint16(ByVal Data As Int16) As UInt16
        ' Inverse of Cint16: a negative value gets &H10000 added, e.g. -2 becomes 65534, so the
        ' same bit pattern comes back as an unsigned register value.
        If Data < 0 Then
            Return CUShort(&H10000 + Data)
        Else
            Return CUShort(Data)
        End If
    End Function
    ''' <summary>
    ''' 读取用户配置信息，速度参数
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadModConfig() As Boolean
        ' Reads three holding-register blocks in a fixed order (engine, load, module) through
        ' ReadWriteData, which stores them in InData; the first failed block ends the function
        ' with False and leaves the later blocks unread.
        ReadModConfig = False
        If OpenCom() = False Then
            Exit Function
        End If
        '-----------------读取模块配置
        If RealTimeData(JianKongData.控制器软件版本) >= EngineType.MTU Then
            If ReadWriteData(ModAddr, ModbusFunNums.ReadHoldRegs, Mod_ComProtocol.EngineAddr, Config_Engine.总数) Then
                ' The progress bar only moves when no configuration write is running
                ' (ComCmd.WConfig is False).
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 60
                End If
            Else
                Exit Function
            End If
        Else
            If ReadWriteData(ModAddr, ModbusFunNums.ReadHoldRegs, Mod_ComProtocol.EngineAddr, Config_Engine.总数 - 1) Then
                If ComCmd.WConfig = False Then
                    FrmMain.ToolStripProgressBar1.Value = 60
                End If
            Else
                Exit Function
            End If
        End If
        ' The load and module blocks start at their own register addresses, and during a
        ' configuration read ReadWriteData places each one at its own offset in InData.
        If ReadWriteData(ModAddr, ModbusFunNums.ReadHoldRegs, Mod_ComProtocol.LoadAddr, Config_Load.总数) Then
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 80
            End If
        Else
            Exit Function
        End If
        '-----------------读取生产者信息
        If ReadWriteData(ModAddr, ModbusFunNums.ReadHoldRegs, Mod_ComProtocol.ModuleAddr, Config_Module.总数) Then
            If ComCmd.WConfig = False Then
                FrmMain.ToolStripProgressBar1.Value = 90
            End If
        Else
            Exit Function
        End If
        ' This returns True only when every block was read.
        ReadModConfig = True
    End Function
    ''' <summary>
    ''' 采用MODBUS协议读取或写数据
    ''' </summary>
    ''' <param name="Addr">设备地址</param>
    ''' <param name="FunNum">功能码</param>
    ''' <param name="StartAddr">起始地址</param>
    ''' <param name="DataLeng">寄存器个数，或者绝对值，主要是给功能码6使用，表示置某一个值;</param>
    ''' <param name="ByteNum">字节数，用于后续数据处理，地址和操作数量是不同的，给FunNum=5合约(3)时使用</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, _
                ByVal DataLeng As UInt16, Optional ByVal ByteNum As UInt16 = 0) As Boolean
        ' Outdata first holds the 8-byte request and is then resized to the expected reply length
        ' of ByteNum bytes.
        Dim Outdata() As Byte
        ' RcvCodeLeg is the number of payload bytes to copy out of the reply, and RcvDoff is the
        ' offset where they start after the address, function code and byte-count header.
        Dim RcvCodeLeg As UShort = 0
        Dim ReadDataLenth As UShort
        Dim ReadDataOK As Boolean = False
        Dim RcvDoff As Byte = 3
        Dim InitAddr As UShort = 0
        ' DataIndex is the register offset of the current chunk, both from StartAddr and inside
        ' this block's area of InData; it starts at 0 and grows by MaxDataLeng per chunk.
        Dim DataIndex As UShort
        Dim ByteIndex As UShort
        Dim MaxDataLeng As UShort               '一次性最大采集的数据长度
        ' Each chunk gets three attempts; the count is set back to 3 before the next chunk.
        Dim ReadInByte As Byte = 3              '重试次数
        '------------------
        On Error GoTo RET_FALSE
        ' Com_Hold stays True across all chunks of the transfer and is cleared at RET_FALSE.
        Com_Hold = True
1200:
        If USB_Com Then
            '   USB通信
            MaxDataLeng = 93
            ' On USB the address byte is replaced by the rolling counter YzCode, which cycles 1 to
            ' 255 (255 wraps to 0 and is then incremented to 1), so zero is never sent.
            If YzCode = 255 Then
                YzCode = 0
            End If
            YzCode = YzCode + 1
            Addr = YzCode
        Else
            '   RS485通信
            MaxDataLeng = 120
        End If
        ' Only holding-register reads are split; other function codes send DataLeng as given.
        ' Example: a 250-register read over RS485 asks for 120 registers first.
        If DataLeng > MaxDataLeng And FunNum = ModbusFunNums.ReadHoldRegs Then
            ReadDataLenth = MaxDataLeng
        Else
            ReadDataLenth = DataLeng
        End If
        Do
            ReadDataOK = False
            If Com_Err Then GoTo RET_FALSE
            ' When the caller leaves ByteNum at 0, the reply length comes from the function code.
            ' A read of n registers replies with address, function, byte count, 2n data bytes and
            ' 2 CRC bytes, so 120 registers give 245 bytes, with 240 payload bytes starting at
            ' offset 3.
            If ByteNum = 0 Then
                If (FunNum = ModbusFunNums.ReadHoldRegs) Or (FunNum = ModbusFunNums.ReadInputRegs) Then
                    ByteNum = ReadDataLenth * 2 + 5
                    RcvCodeLeg = ByteNum - 5
                    RcvDoff = 3
                ElseIf FunNum = ModbusFunNums.WriteSingle Then
                    ByteNum = 8
                    RcvCodeLeg = ByteNum - 6
                    RcvDoff = 4
                ElseIf FunNum = ModbusFunNums.WriteMulty Then
                    ByteNum = 8
                    RcvCodeLeg = ByteNum - 6
                    RcvDoff = 3
                End If
            Else
                'FFFE71E8A0030010 28 FFFE71E8A0030024 60
                'FFFE71E8 A003 0014 2A 000000000000000000000000000000000000000002FFFEFFFEFFFEFFFEFFFE0801D6
                If FunNum = 12 Then
                    RcvCodeLeg = ByteNum - 4
                    RcvDoff = 2
                Else
                    RcvCodeLeg = ByteNum - 5
                    RcvDoff = 3
                End If
            End If
            ' The request frame holds the address, the function code, the start register high and
            ' low (moved forward by DataIndex for each chunk), the count or write value high and
            ' low, and then the CRC with its low byte first, as Modbus RTU requires.
            ReDim Outdata(7)
            Outdata(0) = Addr
            Outdata(1) = FunNum
            Outdata(2) = (StartAddr + DataIndex) >> 8
            Outdata(3) = (StartAddr + DataIndex) And &HFF
            Outdata(4) = ReadDataLenth >> 8
            ' For input-register reads the low count byte is sent as &H1F, not as the low byte of
            ' ReadDataLenth.
            If FunNum = ModbusFunNums.ReadInputRegs Then
                Outdata(5) = &H1F
            Else
                Outdata(5) = (ReadDataLenth) And &HFF
            End If
            ' CRCH and CRCL are shared module state, so they are reset to &HFF before each frame;
            ' Calc_CRC then folds in the six header bytes.
            CRCH = &HFF
            CRCL = &HFF
            Calc_CRC(Outdata(0))
            Calc_CRC(Outdata(1))
            Calc_CRC(Outdata(2))
            Calc_CRC(Outdata(3))
            Calc_CRC(Outdata(4))
            Calc_CRC(Outdata(5))
            Outdata(6) = CRCL
            Outdata(7) = CRCH
            If USB_Com Then
                '---------------USB-------------------
            Else
                '--------------串口--------------------
                ' 设置超时，采用阻断模式
                COM.WriteTimeout = 1000
                COM.ReadTimeout = 400
                ' Both buffers are emptied before the write, so stale bytes from an earlier
                ' exchange cannot be taken for this reply.
                COM.DiscardOutBuffer()
                COM.DiscardInBuffer()
                COM.Write(Outdata, 0, 8)
            End If
            ' An unrecognised function code with no ByteNum has no reply length to wait for, so
            ' the call returns False right after sending.
            If ByteNum = 0 Then
                Return False
            Else
                ' ReDim without Preserve gives a fresh zero-filled buffer, so a reply that never
                ' arrives is CRC-checked as zeros.
                ReDim Outdata(ByteNum - 1)
            End If
            ' Arms the 400 ms timeout: the flag is cleared first, and Tmr_Rxd_Tick sets it when
            ' the interval runs out.
            Tmr_Rxd_Flag = False
            Tmr_Rxd.Interval = 400
            '------------启动超时缩小时钟
            Tmr_Rxd.Enabled = True
            ' The USB path waits out the whole timeout and then goes straight to the CRC check
            ' with whatever Outdata holds.
            If USB_Com Then
                While Not Tmr_Rxd_Flag
                    Application.DoEvents()
                End While
                Tmr_Rxd.Enabled = False
                GoTo NEXT01
            End If
            Do Until Tmr_Rxd_Flag
                ' The wait goes on until exactly ByteNum bytes are buffered; a reply of any other
                ' length is never read, and the loop ends on the timeout. DoEvents lets the UI and
                ' the timer Tick run while waiting.
                If COM.BytesToRead = ByteNum Then
                    COM.Read(Outdata, 0, ByteNum)
                    Exit Do
                Else
                    Application.DoEvents()
                    '--------------------等待延时到--------------------
                End If
            Loop
            '-------------停止超时缩小时钟
            Tmr_Rxd.Enabled = False
            ' Drops bytes that arrived after the read or during a timed-out wait, so the next
            ' exchange starts with an empty input buffer.
            COM.DiscardInBuffer()
NEXT01:
            CRCH = &HFF
            CRCL = &HFF
            ' The CRC covers every byte except the last two. For a 245-byte reply, bytes 0 to 242
            ' are folded in and compared with byte 243 (low) and byte 244 (high).
            For ByteIndex = 0 To ByteNum - 3
                Calc_CRC(Outdata(ByteIndex))
                Application.DoEvents()
            Next
            ' InData is grown to 200 elements and keeps its existing values; every offset written
            ' below, including InitAddr, must stay below that.
            ReDim Preserve InData(199)
            'CRC校验，最后的操作
            If (Outdata(ByteNum - 2) = CRCL) And (Outdata(ByteNum - 1) = CRCH) Then
                ' During configuration reads, the block's start register decides where it lands in
                ' InData: the engine block (or address 0) at 0, the load block at HPD300_PY1 and
                ' the module block at HPD300_PY2. Otherwise InitAddr stays 0.
                If ComCmd.RConfig Or ComCmd.RModeConfig Then
                    Select Case StartAddr
                        Case Mod_ComProtocol.EngineAddr, 0
                            InitAddr = 0
                        Case Mod_ComProtocol.LoadAddr
                            InitAddr = HPD300_PY1
                        Case Mod_ComProtocol.ModuleAddr
                            InitAddr = HPD300_PY2
                    End Select
                End If
                ' Input-register replies are copied one byte per InData element.
                If FunNum = ModbusFunNums.ReadInputRegs Then
                    For ByteIndex = 0 To RcvCodeLeg - 1
                        InData(InitAddr + ByteIndex + DataIndex) = Outdata(ByteIndex + RcvDoff)
                    Next
                Else
                    ' Other replies are packed big-endian, two bytes per register: bytes &H12 and
                    ' &H34 become &H1234 in InData(InitAddr + DataIndex + ByteIndex \ 2). With
                    ' DataIndex at 120, the second chunk's first register lands at offset 120.
                    For ByteIndex = 0 To RcvCodeLeg - 1 Step 2
                        InData(InitAddr + ByteIndex \ 2 + DataIndex) = Outdata(ByteIndex + RcvDoff)
                        InData(InitAddr + ByteIndex \ 2 + DataIndex) = (InData(InitAddr + ByteIndex \ 2 + DataIndex) << 8) + Outdata(ByteIndex + RcvDoff + 1)
                    Next
                End If
                ReadDataOK = True
            End If
            ' A good CRC ends the attempt loop; a bad or missing reply uses up one of the three
            ' attempts and sends the same request again.
            If ReadDataOK Then Exit Do
            ReadInByte = ReadInByte - 1
        Loop Until ReadInByte <= 0
        '-----------如果总的数据量大于MaxDataLeng且不是单次写或者功能码是6，就循环采集或者发送数据
        ' A chunk that failed all its attempts ends the transfer.
        If ReadDataOK And DataLeng > MaxDataLeng And FunNum <> ModbusFunNums.ReadInputRegs And FunNum <> ModbusFunNums.WriteSingle And FunNum <> ModbusFunNums.WriteMulty Then
            ' Chunking example for a 250-register serial read: after the first 120 registers,
            ' DataIndex becomes 120 and DataLeng 130, and the second chunk reads 120 more at
            ' StartAddr+120. DataLeng is then 10, and the last chunk reads 10 registers into
            ' offset 240. ByteNum is cleared so the reply length is worked out again for the
            ' smaller chunk.
            DataIndex = DataIndex + MaxDataLeng
            DataLeng = DataLeng - MaxDataLeng
            ByteNum = 0
            ReadInByte = 3
            GoTo 1200
        End If
RET_FALSE:
        ' Both normal completion and any runtime error caught by On Error arrive here; ComData_Err
        ' mirrors the final result, and Com_Hold is released.
        If Not ReadDataOK Then
            ComData_Err = True
        Else
            ComData_Err = False
        End If
        Com_Hold = False
        Return (ReadDataOK)
    End Function

    Public Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tmr_Rxd.Tick
        ' Switching the timer off here makes each arming a single timeout rather than a repeating
        ' tick.
        Tmr_Rxd_Flag = True
        Tmr_Rxd.Enabled = False
    End Sub
    ''' <summary>
    ''' CRC 计算，入口参数是通过 ShiftR函数计算，Modbus协议中，先移低字节
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Calc_CRC(ByVal Va As Byte)
        ' Modbus CRC-16 is kept as two bytes in the shared CRCH/CRCL, and each call folds in one
        ' byte. Callers therefore reset both to &HFF and then pass the frame bytes in the order
        ' they are sent.
        Dim i As Byte
        '多项式算法
        '除数为 1010 0000 0000 0001=A001(Hex), 最高位补0， 被除数为0000 0000 Va
        '因为是异或，因此可以先异或，调整被除数，再除运算
        CRCL = CRCL Xor Va
        For i = 0 To 7
            If (CRCL And 1) Then
                ShiftR(CRCH, CRCL)
                CRCH = CRCH Xor &HA0
                CRCL = CRCL Xor &H1
            Else
                ShiftR(CRCH, CRCL)
            End If
        Next
    End Sub
    ''' <summary>
    ''' 右移一位，串口是高字节先传
    ''' </summary>
    ''' <param name="VH"></param>
    ''' <param name="VL"></param>
    ''' <remarks></remarks>
    Public Sub ShiftR(ByRef VH As Byte, ByRef VL As Byte)
        ' Shifts the 16-bit value VH:VL right by one bit: the low bit of VH moves into bit 7 of
        ' VL, and VH's top bit becomes 0. Example: VH=&H01 and VL=&H02 give VH=&H00 and VL=&H81.
        VL = VL \ 2
        If ((VH) And 1) Then
            VL = VL Or &H80
        End If
        VH = (VH \ 2)
    End Sub
    ''' <summary>
    ''' 返回信息控制文本
    ''' </summary>
    ''' <param name="inftxt"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Info(ByVal inftxt As info_Text) As String
        ' The language in InitValue(1) picks the Chinese table or the English one; both tables are
        ' indexed by the same info_Text value.
        If InitValue(1) = Language.简体中文 Then
            Info = info_Text_C(inftxt)
        Else
            Info = info_Text_E(inftxt)
        End If
    End Function
    ''' <summary>
    ''' 写模块设置的值
    ''' </summary>
    ''' <param name="a">模块原始值</param>
    ''' <param name="b">设置值</param>
    ''' <param name="c">设置值掩码位置</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ValueSet(ByVal a As UShort, ByVal b As UShort, ByVal c As UShort) As UShort
        ' Replaces the 4-bit field starting at bit c (c taken mod 16) with b and keeps the bits
        ' below it. Example with a=&H1234, b=5, c=4: a\16=&H123, masked to &H120, plus 5 gives
        ' &H125, shifted back gives &H1250, and adding a Mod 16 (4) gives &H1254.
        Dim Bm As UShort = &HF                 'b值掩码
        Bm = Not Bm                           '掩码取反，得0xFFF0
        Dim da As UShort = a \ (2 ^ (c And &HF))        'a右移c位
        da = da And (Bm)                      '读取c位置的数值
        ' b is added rather than masked, so a value above 15 carries into the bits above the
        ' field.
        da = da + b                           'c位置的数值加上设置值
        da = da << (c And &HF)                'c位置移动n位
        da = da + (a Mod (2 ^ c))
        Return da

    End Function
    ''' <summary>
    ''' 设置寄存器位，适用于Bool量输入，默认是Bit寄存器
    ''' </summary>
    ''' <param name="Checked">控件状态，True就是置1，False 置0 </param>
    ''' <param name="a">需要设置寄存器的原始值</param>
    ''' <param name="b">置位位置，范围0 到15</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BitSet(ByVal Checked As Boolean, ByVal a As UInt16, ByVal b As UInt16) As UInt16
        ' Sets or clears bit b of a, using only the low 4 bits of b. Example: a=&H5 with b=3 and
        ' True gives &HD; a=&H5 with b=0 and False gives &H4.
        Return IIf(Checked, a Or (CType(1 << (b And &HF), UInt16)), a And (Not (CType(1 << (b And &HF), UInt16))))
    End Function
    ''' <summary>
    ''' 串口中的Bit量进行处理
    ''' </summary>
    ''' <param name="D">参数号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BitState(ByVal D As UInt16) As Boolean
        ' D numbers bits across the 16-bit registers in BitData: the register is D\16, and inside
        ' it the two bytes are swapped, so numbers 0 to 7 read bits 8 to 15 and numbers 8 to 15
        ' read bits 0 to 7. Example: D=19 reads bit 11 of BitData(1), and D=27 reads bit 3.
        If (D Mod 16) < 8 Then
            Return IIf((BitData(D \ 16) >> (((D Mod 16) + 8) And &HF)) And 1, True, False)           'Bit 是16位一个寄存器
        Else
            Return IIf((BitData(D \ 16) >> (((D Mod 16) - 8) And &HF)) And 1, True, False)           'Bit 是16位一个寄存器
        End If
    End Function
    ''' <summary>
    ''' LED灯信息指示
    ''' </summary>
    ''' <param name="Pbox">控件名称，完全中的名称， Form2.PictureBox1</param>
    ''' <param name="Bit">参数号</param>
    ''' <remarks></remarks>
    Public Sub LedDisplayN1(ByRef Pbox As PictureBox, ByVal Bit As UInt16, ByVal bit1 As UInt16)
        ' Shows the lit image when bit bit1 of BitData(Bit) is set, using BitDataN's plain
        ' register-and-bit addressing.
        If BitDataN(Bit, bit1) = True Then
            Pbox.Image = My.Resources.LED亮
        Else
            Pbox.Image = My.Resources.ULight
        End If
    End Sub
    ''' <summary>
    ''' 串口中的Bit量进行处理
    ''' </summary>
    ''' <param name="D">参数号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BitDataN(ByVal D As UInt16, ByVal d1 As UInt16) As Boolean
        ' Unlike BitState, the register index and the bit number come in separately and no byte
        ' swap is applied: the result is bit d1 (mod 16) of BitData(D).
        Return IIf((BitData(D) >> (d1 And &HF)) And 1, True, False)           'Bit 是16位一个寄存器
    End Function

    ''' <summary>
    ''' 返回输出接点的名称
    ''' </summary>
    ''' <param name="data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function OutItemStr(ByVal data As UInt16) As String
        ' The display name is the Output_C entry without its first four characters; an entry
        ' shorter than four characters makes Substring throw.
        Return Output_C(data).Substring(4)
    End Function
    ''' <summary>
    ''' 返回输入接点的名称
    ''' </summary>
    ''' <param name="data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DInItemStr(ByVal data As UInt16) As String
        Try
            ' The display name is the Input_C entry without its first three characters.
            Return Input_C(data).Substring(3)
        Catch ex As Exception
            Return Input_C(data).Substring(3)
        End Try
    End Function
    ''' <summary>
    ''' 将秒转化为一个格式化的时间
    ''' </summary>
    ''' <param name="Sec"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DisTime(ByVal Sec As UInt32, Optional ByVal multiple As Decimal = 1) As String
        Dim a As Decimal
        ' a is the number of seconds to show, Sec scaled by multiple; it may carry a fraction,
        ' e.g. Sec 125 with multiple 0.1 prints "12.5s". Each range below prints its largest unit
        ' first.
        a = multiple * Sec
        Select Case a
            Case Is < 60
                DisTime = CStr(a) & "s"
            Case Is < 60 * 60 '3600
                ' Whole minutes leave out the seconds part: 120 gives "2m " and 125 gives "2m 5s".
                If (a Mod 60) = 0 Then
                    DisTime = CLng(Int(a)) \ 60 & "m "
                Else
                    DisTime = CLng(Int(a)) \ 60 & "m " & CDec((a Mod 60)) & "s"
                End If
            Case Is < 60 * 60 * 24 '86400
                ' In the hour range a zero minute part is left out: 3605 gives "1h 5s", 3660 gives
                ' "1h 1m " and 3600 gives "1h ".
                If CLng(Int(a Mod 3600)) \ 60 = 0 Then
                    If CDec((a Mod 3600) Mod 60) = 0 Then
                        DisTime = CLng(Int(a)) \ 3600 & "h "
                    Else
                        DisTime = CLng(Int(a)) \ 3600 & "h " & CDec((a Mod 3600) Mod 60) & "s"
                    End If
                Else
                    If CDec((a Mod 3600) Mod 60) = 0 Then
                        DisTime = CLng(Int(a)) \ 3600 & "h " & CLng(Int(a Mod 3600)) \ 60 & "m "
                    Else
                        DisTime = CLng(Int(a)) \ 3600 & "h " & CLng(Int(a Mod 3600)) \ 60 & "m " & CDec((a Mod 3600) Mod 60) & "s"
                    End If
                End If
            Case Else
                ' Every zero part after the days is left out: 90061 gives "1d 1h 1m 1s" and 86400
                ' gives "1d ".
                DisTime = CLng(Int(a)) \ 86400 & "d " & IIf(CLng(Int(a Mod 86400)) \ 3600 = 0, "", CLng(Int(a Mod 86400)) \ 3600 & "h ") & IIf(CLng(Int(a Mod 86400 Mod 3600)) \ 60 = 0, "", CLng(Int(a Mod 86400 Mod 3600)) \ 60 & "m ") & IIf(CDec(a Mod 86400 Mod 3600 Mod 60) = 0, "", CDec(a Mod 86400 Mod 3600 Mod 60) & "s")
        End Select
    End Function
    ''' <summary>
    ''' 修改语言
    ''' </summary>
    ''' <param name="languageName">语言名称：zh或者en</param> 
    ''' <param name="frm">需要改变语言的窗体</param> 
    ''' <remarks></remarks>
    Public Sub changeLanguage(ByVal languageName As String, ByVal frm As Form)
        Try
            ' LanguageHelper applies languageName to frm. The FrmMain captions below are then
            ' chosen from InitValue(1), not from languageName, so InitValue(1) must already hold
            ' the new language.
            LanguageHelper.SetLanguage(languageName, frm)
            With FrmMain
                ' Each caption uses Chinese text only when InitValue(1) is Chinese; any other
                ' language value gets the English text.
                .TabPage配置选项.Text = IIf(InitValue(1) = Language.简体中文, "配置选项", "Edit Config")
                .GroupBox1.Text = IIf(InitValue(1) = Language.简体中文, "通讯设置", "Communicationgs Settings")
                .Label2.Text = IIf(InitValue(1) = Language.简体中文, "模块地址", "Slave ID")
                .Label11.Text = IIf(InitValue(1) = Language.简体中文, "波特率: ", "Baud Rate: ")
                .Label12.Text = IIf(InitValue(1) = Language.简体中文, "数据位: ", "Data Bit: ")
                .Label13.Text = IIf(InitValue(1) = Language.简体中文, "奇偶校验位: ", "Parity Bit: ")
                .Label18.Text = IIf(InitValue(1) = Language.简体中文, "无", "None")
                .Label14.Text = IIf(InitValue(1) = Language.简体中文, "停止位: ", "Stop Bit: ")
                '-----------负载选项---------------------------------------------------------------------
                .GroupBox3.Text = IIf(InitValue(1) = Language.简体中文, "负载选项", "Load Options")
                .Label5.Text = IIf(InitValue(1) = Language.简体中文, "电流互感器变比", "Current Transform")
                .Label3.Text = IIf(InitValue(1) = Language.简体中文, "额定满载电流", "Rated Current")
                .Label6.Text = IIf(InitValue(1) = Language.简体中文, "额定功率", "Rated Power")
                '-----------发电机选项---------------------------------------------------------------------
                .GroupBox6.Text = IIf(InitValue(1) = Language.简体中文, "发电机选项", "Generator Options")
                .Label24.Text = IIf(InitValue(1) = Language.简体中文, "交流供电模式", "AC System")
                .Label22.Text = IIf(InitValue(1) = Language.简体中文, "发电额定电压", "Rated Voltage")
                .Label20.Text = IIf(InitValue(1) = Language.简体中文, "发电额定频率", "Rated Frequency")

                .Label37.Text = IIf(InitValue(1) = Language.简体中文, "欠压保护阈值", "Under Voltage SetVal")
                .Label44.Text = IIf(InitValue(1) = Language.简体中文, "欠压继电器断开延时", "Under Volt Trip Delay")
                .CheckBox2.Text = IIf(InitValue(1) = Language.简体中文, "缺相检测", "Loss Of Phase")
                .CheckBox5.Text = IIf(InitValue(1) = Language.简体中文, "逆相序检测", "Reverse Phase")
                '------电压互感器--------------------------------------------------------------------
                .GroupBox4.Text = IIf(InitValue(1) = Language.简体中文, "     电压互感器", "     Voltage Transform(PT)")
                .Label35.Text = IIf(InitValue(1) = Language.简体中文, "初级电压", "PT Primary")
                .Label34.Text = IIf(InitValue(1) = Language.简体中文, "次级电压", "PT Secondary")
                '--------------------模块信息-------------------------------------------------------
                .TabPageModuleInf.Text = IIf(InitValue(1) = Language.简体中文, "模块信息", "Module Inf")
                .GroupBox15.Text = IIf(InitValue(1) = Language.简体中文, "模块信息", "Module Inf")
                '-----------产品型号-------------------------------------------------
                .Label116.Text = IIf(InitValue(1) = Language.简体中文, "模块型号", "Module Type")
                .Label89.Text = IIf(InitValue(1) = Language.简体中文, "软件发布日期", "Module Issue Date")
                .Label82.Text = IIf(InitValue(1) = Language.简体中文, "模块硬件版本", "Module HardWare Version")
                .Label83.Text = IIf(InitValue(1) = Language.简体中文, "模块软件版本", "Module SoftWare Version")
                '--------------发电机数据-------------------------------------------------------
                .TabPage校准数据.Text = IIf(InitValue(1) = Language.简体中文, "校准数据", "Data Adjust")
                .GroupBox16.Text = IIf(InitValue(1) = Language.简体中文, "发电电压", "Generator")
                .Button46.Text = IIf(InitValue(1) = Language.简体中文, "设置", "SET")
                .Button47.Text = IIf(InitValue(1) = Language.简体中文, "设置", "SET")
                .Button48.Text = IIf(InitValue(1) = Language.简体中文, "设置", "SET")
                .Button29.Text = IIf(InitValue(1) = Language.简体中文, "默认值", "Default")
                '-------------负载--------------------------------------------------------------------------------------------
                .GroupBox17.Text = IIf(InitValue(1) = Language.简体中文, "负载", "Load")
                .Button9.Text = IIf(InitValue(1) = Language.简体中文, "设置", "SET")
                .Button8.Text = IIf(InitValue(1) = Language.简体中文, "设置", "SET")
                .Button7.Text = IIf(InitValue(1) = Language.简体中文, "设置", "SET")
                .Button43.Text = IIf(InitValue(1) = Language.简体中文, "设置", "SET")
                .Button30.Text = IIf(InitValue(1) = Language.简体中文, "默认值", "Default")
                '_______________发电功率因数______________________________________________________________
                .GroupBox19.Text = IIf(InitValue(1) = Language.简体中文, "发电功率因数", "Power Factor")
                .Button42.Text = IIf(InitValue(1) = Language.简体中文, "默认值", "Default")
                '_______________型号设置______________________________________________________________
                .GroupBox5.Text = IIf(InitValue(1) = Language.简体中文, "型号设置", "Moudle Type")
                .Button2.Text = IIf(InitValue(1) = Language.简体中文, "设置", "SET")
                .Label36.Text = IIf(InitValue(1) = Language.简体中文, "模块型号设置", "Module Type Set")
                ' Only the tab of the module type in InitValue(0) gets new captions; the other
                ' types' tabs keep their earlier text.
                Select Case InitValue(0)
                    Case "HPD300"
                        '-----------------ans Display----------
                        .GroupBox20.Text = IIf(InitValue(1) = Language.简体中文, "电参量显示", "Generator Status")
                        '-------------------power------------------------------------------------------------------------
                        .GroupBox22.Text = IIf(InitValue(1) = Language.简体中文, "电压 频率", "Voltage and Frequency")
                        .Label197.Text = IIf(InitValue(1) = Language.简体中文, "频率", "Frequency")
                        .GroupBox32.Text = IIf(InitValue(1) = Language.简体中文, "相序", "Phase")
                        .GroupBox26.Text = IIf(InitValue(1) = Language.简体中文, "电流", "Current")
                        '--------------------------------------------------------------------------------------------
                        .GroupBox31.Text = IIf(InitValue(1) = Language.简体中文, "电位器", "Potentiometer")
                        .Label_HPD_PT1.Text = IIf(InitValue(1) = Language.简体中文, "逆功率值(%)", "LEVEL(%)")
                        .Label_HPD_PT2.Text = IIf(InitValue(1) = Language.简体中文, "延时值(s)", "DELAY(s)")
                        .Label_HPD_PT3.Text = IIf(InitValue(1) = Language.简体中文, "过载值(%)", "OVER(%)")
                        .Label_HPD_PT4.Text = IIf(InitValue(1) = Language.简体中文, "延时值(s)", "DELAY(s)")
                        '--------------------------------------------------------------------------------------------
                        .GroupBox25.Text = IIf(InitValue(1) = Language.简体中文, "无功功率(kVar)", "Reactive Power(kVar)")
                        .Label236.Text = IIf(InitValue(1) = Language.简体中文, "总无功功率", "Total")
                        .GroupBox27.Text = IIf(InitValue(1) = Language.简体中文, "有功功率(kW)", "Active Power(kW)")
                        .Label244.Text = IIf(InitValue(1) = Language.简体中文, "总有功功率", "Total")
                        .GroupBox23.Text = IIf(InitValue(1) = Language.简体中文, "视在功率(kVA)", "Apparent Power(kVA)")
                        .Label204.Text = IIf(InitValue(1) = Language.简体中文, "总视在功率", "Total")
                        .GroupBox21.Text = IIf(InitValue(1) = Language.简体中文, "功率因数", "Power Factor")
                        .Label142.Text = IIf(InitValue(1) = Language.简体中文, "平均功率因数", "AVG")
                        .GroupBox30.Text = IIf(InitValue(1) = Language.简体中文, "I/O状态", "I/O Status")
                        .Label186.Text = IIf(InitValue(1) = Language.简体中文, "逆功率跳闸输出口状态", "RP TRIP RELAY")
                        .Label252.Text = IIf(InitValue(1) = Language.简体中文, "过载跳闸输出口状态", "OC TRIP RELAY")
                    Case "HVD300"
                        '------------------Ans Display----------
                        .GroupBox33.Text = IIf(InitValue(1) = Language.简体中文, "电参量显示", "Generator Status")
                        '-------------Power----------------------------------------------------------------
                        .GroupBox41.Text = IIf(InitValue(1) = Language.简体中文, "电压 频率", "Voltage and Frequency")
                        .Label308.Text = IIf(InitValue(1) = Language.简体中文, "频率", "Frequency")
                        .GroupBox36.Text = IIf(InitValue(1) = Language.简体中文, "相序", "Phase")
                        '--------------------------------------------------------------------------------------------
                        .GroupBox37.Text = IIf(InitValue(1) = Language.简体中文, "电位器", "Potentiometer")
                        .Label_HVD_PT1.Text = IIf(InitValue(1) = Language.简体中文, "过压值(%)", "OVER(%)")
                        .Label_HVD_PT2.Text = IIf(InitValue(1) = Language.简体中文, "延时值(s)", "DELAY(s)")
                        .Label_HVD_PT3.Text = IIf(InitValue(1) = Language.简体中文, "欠压值(%)", "UNDER(%)")
                        .Label_HVD_PT4.Text = IIf(InitValue(1) = Language.简体中文, "延时值(s)", "DELAY(s)")
                        '-----------------I/O the state---------------------------------------------------
                        .GroupBox42.Text = IIf(InitValue(1) = Language.简体中文, "I/O状态", "I/O Status")
                        .Label291.Text = IIf(InitValue(1) = Language.简体中文, "过压输出口状态", "OVER VOLT RELAY")
                        .Label292.Text = IIf(InitValue(1) = Language.简体中文, "欠压输出口状态", "UNDER VOLT RELAY")
                    Case "HFT300"
                        '----------------Ans Display-------------------------------------------------------------
                        .GroupBox28.Text = IIf(InitValue(1) = Language.简体中文, "电参量显示", "Generator Status")
                        '-------------------POWER--------------------------------------------------------------
                        .GroupBox50.Text = IIf(InitValue(1) = Language.简体中文, "频率", "Frequency")
                        .Label409.Text = IIf(InitValue(1) = Language.简体中文, "频率", "Frequency")
                        '--------------------------------------------------------------------------------------------
                        .GroupBox_HFT_PT.Text = IIf(InitValue(1) = Language.简体中文, "电位器", "Potentiometer")
                        .Label_HFT_PT1.Text = IIf(InitValue(1) = Language.简体中文, "过频值(%)", "OVER(%)")
                        .Label_HFT_PT2.Text = IIf(InitValue(1) = Language.简体中文, "延时值(s)", "DELAY(s)")
                        .Label_HFT_PT3.Text = IIf(InitValue(1) = Language.简体中文, "欠频值(%)", "UNDER(%)")
                        .Label_HFT_PT4.Text = IIf(InitValue(1) = Language.简体中文, "延时值(s)", "DELAY(s)")
                        '-----------------I/0---------------------------------------------------------------
                        .GroupBox49.Text = IIf(InitValue(1) = Language.简体中文, "I/O状态", "I/O Status")
                        .Label253.Text = IIf(InitValue(1) = Language.简体中文, "过频输出口状态", "OVER FREQ RELAY")
                        .Label254.Text = IIf(InitValue(1) = Language.简体中文, "欠频输出口状态", "UNDER FREQ RELAY")
                    Case "HOC300"
                        '----------------Ans Display-------------------------------------------------------------
                        .GroupBox29.Text = IIf(InitValue(1) = Language.简体中文, "电参量显示", "Generator Status")
                        '-----------ampere--------------------------------------------------------------------
                        .GroupBox40.Text = IIf(InitValue(1) = Language.简体中文, "电流(A)", "Current(A)")
                        '--------------------------------------------------------------------------------------------
                        .GroupBox_HOC_PT.Text = IIf(InitValue(1) = Language.简体中文, "电位器", "Potentiometer")
                        .Label_HOC_PT1.Text = IIf(InitValue(1) = Language.简体中文, "过流值(%)", "TRIP(%)")
                        .Label_HOC_PT2.Text = IIf(InitValue(1) = Language.简体中文, "延时值(s)", "DELAY(s)")
                        .Label_HOC_PT3.Text = IIf(InitValue(1) = Language.简体中文, "预跳闸值(%)", "Pre-TRIP(%)")
                        .Label_HOC_PT4.Text = IIf(InitValue(1) = Language.简体中文, "延时值(s)", "DELAY(s)")
                        '----------------I/O-------------------------------------------------------------------
                        .GroupBox35.Text = IIf(InitValue(1) = Language.简体中文, "I/O状态", "I/O Status")
                        .Label181.Text = IIf(InitValue(1) = Language.简体中文, "过流跳闸输出口状态", "TRIP RELAY")
                        .Label182.Text = IIf(InitValue(1) = Language.简体中文, "预跳闸输出口状态", "Pre-TRIP RELAY")

                End Select
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' 初始化软件中所需要的值
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReadInitValue()
        Dim InLine As String = ""   '逐行读取
        Dim NumC As Byte = 0    '读取语言及端口
        Dim AllCOM() As String = IO.Ports.SerialPort.GetPortNames
        ' The settings file sits next to the executable.
        Dim FileN As String = Application.StartupPath & "\Init.ini"
        Dim FileNo As Integer
        ' Without the file, defaults are used: the first module type, Chinese when the UI culture
        ' name starts with "zh" and English otherwise, and the first serial port if there is one.
        ' InitValue(2) stays unset when there is no port.
        If Not IO.File.Exists(FileN) Then      '没有找到
            InitValue(0) = "HPD300"
            If Mid(System.Threading.Thread.CurrentThread.CurrentUICulture.CompareInfo.Name, 1, 2) = "zh" Then
                InitValue(1) = Language.简体中文
            Else
                InitValue(1) = Language.英文
            End If
            If AllCOM.Count <> 0 Then InitValue(2) = AllCOM(0)
            FrmMain.HPD300ToolStripMenuItem.Checked = True
            FrmMain.HPD300ToolStripMenuItem1.Checked = True
        Else
            Try
                FileNo = FreeFile()
                FileOpen(FileNo, FileN, OpenMode.Input)
                Do While Not EOF(FileNo)   ' Loop until end of file.
                    ' Keys are ignored: the text after the first "=" on each line goes into
                    ' InitValue in line order (module, language, port, then three passwords). A
                    ' line without "=" is stored whole, because IndexOf returns -1.
                    Input(FileNo, InLine) ' Read line into variable.
                    InLine = InLine.Substring(InLine.IndexOf("=") + 1)
                    InitValue(NumC) = InLine
                    NumC = NumC + 1
                Loop
                FileClose(FileNo)
                ' Entries 3 to 5 of the file are the passwords copied into OperatePW.
                OperatePW(0, 0) = InitValue(3)
                OperatePW(0, 1) = InitValue(4)
                OperatePW(1, 0) = InitValue(5)
            Catch ex As Exception
                ' A read error falls back to the same defaults as a missing file. Exit Sub then
                ' skips the tab removal below, so all module tabs stay in TabControl1.
                FileClose(FileNo)
                InitValue(0) = "HPD300"
                If AllCOM.Count <> 0 Then InitValue(2) = AllCOM(0)
                If Mid(System.Threading.Thread.CurrentThread.CurrentUICulture.CompareInfo.Name, 1, 2) = "zh" Then
                    InitValue(1) = Language.简体中文
                Else
                    InitValue(1) = Language.英文
                End If
                FrmMain.HPD300ToolStripMenuItem.Checked = True
                FrmMain.HPD300ToolStripMenuItem1.Checked = True
                Exit Sub
            End Try
        End If
        '----------------------------------
        If InitValue(0) = "HPD300" Then
            FrmMain.HPD300ToolStripMenuItem.Checked = True
            FrmMain.HPD300ToolStripMenuItem1.Checked = True
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHFT300)
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHVD300)
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHOC300)
        End If
        If InitValue(0) = "HVD300" Then
            FrmMain.HVD300ToolStripMenuItem1.Checked = True
            FrmMain.HVD300ToolStripMenuItem.Checked = True
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHFT300)
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHPD300)
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHOC300)
        End If
        If InitValue(0) = "HFT300" Then
            FrmMain.HFT300ToolStripMenuItem.Checked = True
            FrmMain.HFT300ToolStripMenuItem1.Checked = True
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHPD300)
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHVD300)
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHOC300)
        End If
        If InitValue(0) = "HOC300" Then
            FrmMain.HOC300ToolStripMenuItem1.Checked = True
            FrmMain.HOC300ToolStripMenuItem.Checked = True
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHFT300)
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHVD300)
            FrmMain.TabControl1.TabPages.Remove(FrmMain.TabPageHPD300)
        End If
        ' Missing password lines leave the OperatePW entries as Nothing; they are set to empty
        ' strings so later code always gets a string.
        If OperatePW(0, 0) Is Nothing Then OperatePW(0, 0) = ""
        If OperatePW(0, 1) Is Nothing Then OperatePW(0, 1) = ""
        If OperatePW(1, 0) Is Nothing Then OperatePW(1, 0) = ""
    End Sub
    ''' <summary>
    ''' 保存设置存储设置的密码及语言、初始化值
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveConfig()
        Dim NumC As Byte = 0    '读取语言及端口
        Dim FileN As String = Application.StartupPath & "\Init.ini"
        Dim FileNo As Integer
        FileNo = FreeFile()
        ' OpenMode.Output replaces the whole file. The passwords are copied from OperatePW into
        ' InitValue(3) to InitValue(5) first, so the loop writes them too.
        FileOpen(FileNo, FileN, OpenMode.Output)
        InitValue(3) = OperatePW(0, 0)
        InitValue(4) = OperatePW(0, 1)
        InitValue(5) = OperatePW(1, 0)

        ' Key names follow the current language, which ReadInitValue ignores because it reads by
        ' line position. With any other language value, InitStr keeps whatever it held before.
        If InitValue(1) = Language.简体中文 Then
            InitStr(0) = "模块"
            InitStr(1) = "语言"
            InitStr(2) = "端口"
            InitStr(3) = "技术员1"
            InitStr(4) = "技术员2"
            InitStr(5) = "工程师"

        ElseIf InitValue(1) = Language.英文 Then
            InitStr(0) = "Module"
            InitStr(1) = "Languange"
            InitStr(2) = "COM"
            InitStr(3) = "Technician1"
            InitStr(4) = "Technician2"
            InitStr(5) = "Engineer"
        End If
        ' Writes one "key=value" line per InitStr entry in index order; this order is the line
        ' order ReadInitValue depends on, and InitValue needs at least as many entries as InitStr.
        For NumC = 0 To UBound(InitStr)
            Print(FileNo, InitStr(NumC) & "=" & InitValue(NumC) & vbCrLf)
        Next
        FileClose(FileNo)
    End Sub
    ''' <summary>
    ''' 使文本框只能输入指定的字节数
    ''' </summary>
    ''' <param name="sender">控件名称</param>
    ''' <param name="MaxByte">最大字节数</param>
    ''' <remarks>汉字和英文符号不同字节</remarks>

    Public Sub ChkTxtMaxByte(ByVal sender As Object, ByVal MaxByte As Integer)
        Dim Num As Integer
        Dim GetLen As Integer
        ' 考查汉字字符数的中间位置
        If System.Text.Encoding.Default.GetBytes(sender.Text).Length > MaxByte Then
            ' The scan starts at MaxByte/2 characters and finds the longest prefix that fits.
            ' Example with a code page that uses two bytes per Chinese character, MaxByte 10 and
            ' "a" followed by five Chinese characters (11 bytes): 5 characters give 9 bytes and 6
            ' give 11, so the text is cut to 5 characters.
            For Num = Int(MaxByte / 2) To MaxByte
                GetLen = System.Text.Encoding.Default.GetBytes(Left(sender.Text, Num)).Length
                ' 判断定位位置，该位置处的汉字数量足够填满可用字节数时
                If GetLen = MaxByte Then
                    sender.Text = Left(sender.Text, Num)
                    Exit Sub
                ElseIf GetLen > MaxByte Then
                    sender.Text = Left(sender.Text, Num - 1)
                    Exit Sub
                End If
            Next
        End If
        ' The caret moves to the end only when nothing was cut, because both truncating branches
        ' return before this line.
        sender.SelectionStart = sender.Text.Length
    End Sub
    ''' <summary>
    ''' 验证新版本是否有新功能,Ver1是现有版本，Ver2是新版本，有新版本返回0，1：版本不高于现在版本；2：现有版本不规范；3：提供的版本不规范
    ''' </summary>
    ''' <param name="Ver1">当前版本</param>
    ''' <param name="Ver2">需要验证的版本，格式要求為 1.1.2.3</param>
    ''' <returns>返回验证结果</returns>
    ''' <remarks></remarks>
    Public Function ChkVersionType(ByVal Ver1 As String, ByVal Ver2 As String) As Byte
        Dim DotCmp As String = "^(\d\.){3}\d$"
        Dim TxtCmp As New Regex(DotCmp)
        Dim Ver1Arr() As String
        Dim Ver2Arr() As String
        Dim DoNum As Byte
        Dim Mtc1 As System.Text.RegularExpressions.Match
        ' The letters V and v are removed wherever they appear, and the result is trimmed before
        ' matching.
        Ver1 = Trim(Ver1.Replace("V", ""))      '去除大写V
        Ver1 = Trim(Ver1.Replace("v", ""))      '去除小写V
        Ver2 = Trim(Ver2.Replace("V", ""))      '未提供的版號     
        Ver2 = Trim(Ver2.Replace("v", ""))      '未提供的版號     
        Mtc1 = TxtCmp.Match(Ver1)
        If Mtc1.Success = False Then
            Return 2
        End If
        Mtc1 = TxtCmp.Match(Ver2)
        If Mtc1.Success = False Then
            '---------末提供的版本不規範
            Return 3
        End If
        Ver1Arr = Ver1.Split(".")
        Ver2Arr = Ver2.Split(".")
        For DoNum = 0 To Ver1Arr.Length - 1
            If Val(Ver1Arr(DoNum)) < Val(Ver2Arr(DoNum)) Then
                ' new version,
                Exit For
            ElseIf Val(Ver1Arr(DoNum)) > Val(Ver2Arr(DoNum)) Then
                Return 1   '版本低於現在
            End If
        Next
        If DoNum <= Ver1Arr.Length - 1 Then
            Return 0
        End If
        ' ChkType_Result lists its messages in the same order as these return codes 0 to 3.
        Return 1

    End Function
    ''' <summary>
    ''' 刷新工具栏控件选中
    ''' </summary>
    ''' <param name="ConType">相对应的控制器型号</param>
    ''' <remarks></remarks>
    Public Sub FreshMenuSelect(ByVal ConType As String, Optional ByVal ifClick As Boolean = False)
        ' Check marks are first cleared at every submenu level of the three menus, and then the
        ' chosen type's two menu items are checked.
        ClearFlgMenu(FrmMain.NewToolStripMenuItem)
        ClearFlgMenu(FrmMain.ToolStripSplitButton2)
        ClearFlgMenu(FrmMain.模块MToolStripMenuItem)
        With FrmMain
            Select Case ConType
                Case "HPD300"
                    .HPD300ToolStripMenuItem.Checked = True
                    .HPD300ToolStripMenuItem1.Checked = True
                    .HVD300ToolStripMenuItem.Checked = False
                    .HVD300ToolStripMenuItem1.Checked = False
                    .HFT300ToolStripMenuItem1.Checked = False
                    .HFT300ToolStripMenuItem.Checked = False
                    .HOC300ToolStripMenuItem.Checked = False
                    .HOC300ToolStripMenuItem1.Checked = False
                    ' With ifClick set, the type's third menu item is clicked as well, which runs
                    ' its Click handler.
                    If ifClick Then
                        .HPD300ToolStripMenuItem2.PerformClick()
                    End If
                    ' InitValue(0) records the choice so that SaveConfig writes it and the title
                    ' below shows it; an unrecognised ConType checks no item and leaves
                    ' InitValue(0) unchanged.
                    InitValue(0) = "HPD300"
                Case "HFT300"
                    FrmMain.HPD300ToolStripMenuItem.Checked = False
                    FrmMain.HPD300ToolStripMenuItem1.Checked = False
                    FrmMain.HVD300ToolStripMenuItem.Checked = False
                    FrmMain.HVD300ToolStripMenuItem1.Checked = False
                    FrmMain.HFT300ToolStripMenuItem1.Checked = True
                    FrmMain.HFT300ToolStripMenuItem.Checked = True
                    FrmMain.HOC300ToolStripMenuItem.Checked = False
                    FrmMain.HOC300ToolStripMenuItem1.Checked = False
                    If ifClick Then
                        .HFT300ToolStripMenuItem2.PerformClick()
                    End If
                    InitValue(0) = "HFT300"
                Case "HVD300"
                    FrmMain.HPD300ToolStripMenuItem.Checked = False
                    FrmMain.HPD300ToolStripMenuItem1.Checked = False
                    FrmMain.HVD300ToolStripMenuItem.Checked = True
                    FrmMain.HVD300ToolStripMenuItem1.Checked = True
                    FrmMain.HFT300ToolStripMenuItem1.Checked = False
                    FrmMain.HFT300ToolStripMenuItem.Checked = False
                    FrmMain.HOC300ToolStripMenuItem.Checked = False
                    FrmMain.HOC300ToolStripMenuItem1.Checked = False
                    If ifClick Then
                        .HVD300ToolStripMenuItem2.PerformClick()
                    End If
                    InitValue(0) = "HVD300"
                Case "HOC300"
                    FrmMain.HPD300ToolStripMenuItem.Checked = False
                    FrmMain.HPD300ToolStripMenuItem1.Checked = False
                    FrmMain.HVD300ToolStripMenuItem.Checked = False
                    FrmMain.HVD300ToolStripMenuItem1.Checked = False
                    FrmMain.HFT300ToolStripMenuItem1.Checked = False
                    FrmMain.HFT300ToolStripMenuItem.Checked = False
                    FrmMain.HOC300ToolStripMenuItem.Checked = True
                    FrmMain.HOC300ToolStripMenuItem1.Checked = True
                    If ifClick Then
                        .HOC300ToolStripMenuItem2.PerformClick()
                    End If
                    InitValue(0) = "HOC300"
            End Select
            ' The window title joins the module type with the application's product version.
            FrmMain.Text = InitValue(0) & "  V" & Application.ProductVersion
        End With
    End Sub
    ''' <summary>
    ''' 清除控件选中对象符号的标注
    ''' </summary>
    ''' <param name="TSMenu">动态控件</param>
    ''' <remarks></remarks>
    Private Sub ClearFlgMenu(ByVal TSMenu As Object)
        Dim TSM As ToolStripMenuItem
        ' TSMenu is late-bound, so the same routine handles the split button and menu items. Only
        ' menu items carry a check mark, but every level's DropDownItems is walked recursively.
        If TypeOf TSMenu Is ToolStripMenuItem Then TSMenu.Checked = False
        For Each TSM In TSMenu.DropDownItems
            ClearFlgMenu(TSM)
        Next
    End Sub
End Module
