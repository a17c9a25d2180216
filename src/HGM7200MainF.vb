' Drives the serial link to the controller. Works sizes the shared buffers, loads defaults into
' both configuration copies and sets the port's framing before enabling the main timer.
' HGM7200_Main is a step machine: each call advances WorkNum and runs one step, from opening the
' port through polling live data, reading or writing the configuration and handling the JZ
' registers. Any failed transfer resets WorkNum to 0, so the next call starts again at step 1.
' ReadConfig and WriteConfig are its helpers and return False while Com_Hold is set.
Imports System.IO.Ports
Module HGM7200MainF
    Public Sub Works()

        ReDim IndataConfig(HPD300_PY_Max - 1)
        ReDim ModConfig(HPD300_PY_Max - 1)
        ReDim BitData(JianKongBitData.总数 - 1)
        ReDim RealTimeData(JianKongData.总数 - 1)
        ReDim JZSJData(CompanyJZ.总数 - 1)

        ReDim GetName(HPD300_PY_Max - 1)
        ReDim InitConfig(HPD300_PY_Max - 1)

        ReadInitValue()
        IndataConfig_Init()
        AlarmName()
        ' Both copies start equal. WriteConfig only sends entries where the two differ, so it has
        ' nothing to write until IndataConfig is edited.
        InitConfig.CopyTo(IndataConfig, 0)
        InitConfig.CopyTo(ModConfig, 0)
        FreshMenuSelect(InitValue(0), True)

        '初始化串口
        COM.BaudRate = 9600
        COM.DataBits = 8
        COM.StopBits = StopBits.One

        FrmMain.TmrMain.Enabled = True
    End Sub

    Public Function ReadConfig() As Boolean
        Dim rc As Boolean = False
        ' Returns False without touching the form while Com_Hold is set.
        If Com_Hold Then
            Exit Function
        End If
        ReadWriteFlag = False
        FrmMain.RefreshForm()

        ' On success the callers copy the registers from InData into the configuration arrays.
        If ReadModConfig() = False Then
            MsgBox(Info(ParaSet.info_Text.读取数据失败), MsgBoxStyle.Critical)
        Else
            rc = True
        End If

        Return rc
    End Function

    Public Function WriteConfig() As Boolean
        Dim i As Short
        Dim Addr As UInt16 = 0
        Dim SkipRegister As Boolean = False
        Dim WriteComplete As Boolean = False
        If Com_Hold Then
            Exit Function
        End If
        ' Maps each changed index to a register; for example, i = 11 becomes LoadAddr + 1 and i =
        ' 15 becomes ModuleAddr + 2. Index 13 is never written. Engine entries from
        ' Config_Engine.欠压继电器断开延时 upward are also not written when the reported software version
        ' is below EngineType.MTU.
        For i = 0 To IndataConfig.GetLongLength(0) - 1
            If ModConfig(i) <> IndataConfig(i) And CancelFlag <> 0 Then
                If i < HPD300_PY1 Then
                    Addr = EngineAddr + i
                    If i >= Config_Engine.欠压继电器断开延时 And RealTimeData(JianKongData.控制器软件版本) < EngineType.MTU Then
                        SkipRegister = True
                    End If
                End If
                If i >= HPD300_PY1 And i < HPD300_PY2 Then
                    Addr = LoadAddr + i - HPD300_PY1

                End If
                If i >= HPD300_PY2 And i < HPD300_PY_Max Then
                    Addr = ModuleAddr + i - HPD300_PY2
                    If i = HPD300_PY2 Then
                        SkipRegister = True
                    End If
                End If

                ' Clearing the flag after a skip limits the skip to that one index.
                If SkipRegister = False Then
                    If Not ReadWriteData(ModAddr, ModbusFunNums.WriteSingle, Addr, IndataConfig(i), 0) Then 'command,len,addr
                        If (MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical)) = MsgBoxResult.Retry Then
                            ' Stepping back lets Next land on the same index again, so that
                            ' register is retried.
                            i -= 1
                        Else
                            Exit For
                        End If
                    End If
                Else
                    SkipRegister = False

                End If
            ElseIf CancelFlag = 0 Then
                WriteComplete = False
                FrmMain.ToolStripProgressBar1.Visible = False

                FrmMain.Button1.Visible = False
                Exit Function
            End If
            ' Progress runs from 70 to 100. With 18 entries, i = 0 gives 70 and i = 17 gives 70 +
            ' 510 \ 17 = 100.
            FrmMain.ToolStripProgressBar1.Value = 70 + i * 30 \ (IndataConfig.GetLongLength(0) - 1)
        Next
        ' Only a pass that reaches the last index sets 100, so an Exit For after a failed write
        ' returns False.
        If FrmMain.ToolStripProgressBar1.Value = 100 Then
            WriteComplete = True
            FrmMain.ToolStripProgressBar1.Visible = False

            FrmMain.Button1.Visible = False
        End If
        Return WriteComplete
    End Function
    Public Sub HGM7200_Main()
        Dim i As Integer
        WorkNum += 1
        ' A pending JZ write preempts whatever step would come next.
        If ComCmd.WriteJZData > 0 Then WorkNum = 7
        Select Case WorkNum
            ' Step 1 runs only from WorkNum 0, at start or after a failure, because Case Else
            ' resumes the cycle at step 2. It drops any pending request and queues one
            ' module-configuration read per connection.
            Case 1
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ComCmd.RData = 0
                ComCmd.RModeConfig = True
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0
                If Com_Err = False Then
                    If OpenCom() = False Then
                        WorkNum = 0
                    End If
                Else
                    ' With a port error WorkNum stays 0, so every call retries step 1.
                    WorkNum = 0
                End If
            Case 2
                ' Both reads land in InData, so each result is copied out before the next read
                ' overwrites it. The bit data starts at register 0.
                If Not ReadWriteData(ModAddr, ModbusFunNums.ReadHoldRegs, JianKongAddr, JianKongData.总数, 0) Then
                    WorkNum = 0
                    Exit Sub
                End If

                ReDim RealTimeData(JianKongData.总数 - 1)
                For i = 0 To JianKongData.总数 - 1
                    RealTimeData(i) = InData(i)
                Next

                If Not ReadWriteData(ModAddr, ModbusFunNums.ReadHoldRegs, 0, JianKongBitData.总数, 0) Then
                    WorkNum = 0
                    Exit Sub
                End If
                ReDim BitData(JianKongBitData.总数 - 1)
                For i = 0 To JianKongBitData.总数 - 1
                    BitData(i) = InData(i)
                Next
                ' Model codes 301-304 select the controller type; any other code keeps the
                ' previous type.
                Select Case RealTimeData(JianKongData.控制器型号)
                    Case 301
                        RealTimeControlType = C_Type.HPD300
                    Case 302
                        RealTimeControlType = C_Type.HFT300
                    Case 303
                        RealTimeControlType = C_Type.HVD300
                    Case 304
                        RealTimeControlType = C_Type.HOC300
                End Select
                InitValue(0) = RealTimeControlType
            Case 3
                If ComCmd.RModeConfig = False Then Exit Select
                If ReadModConfig() = False Then
                    WorkNum = 0
                Else
                    ' Trimming or padding InData to the table length makes CopyTo fit the 18-entry
                    ' configuration array.
                    ReDim Preserve InData(HPD300_PY_Max - 1)
                    InData.CopyTo(ModConfig, 0)
                End If
                ComCmd.RModeConfig = False
            Case 4
                If ComCmd.RConfig = False Then Exit Select
                ' Waits while the module-configuration read of step 3 is still pending.
                If ComCmd.RModeConfig = True Then Exit Select
                If ReadConfig() Then
                    FrmMain.ToolStripProgressBar1.Value = 100
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.ToolStripProgressBar1.Value = 0
                    ReDim Preserve InData(HPD300_PY_Max - 1)
                    InData.CopyTo(IndataConfig, 0)
                    ' Both copies now hold what the device reported, so nothing is pending for
                    ' WriteConfig.
                    InData.CopyTo(ModConfig, 0)
                    ReadWriteFlag = True
                    FrmMain.RefreshForm()
                    InitValue(0) = RealTimeControlType
                    FrmMain.ToolStripTextBox4.Text = InitValue(0)
                    FrmMain.ToolStripTextBox4.Visible = True
                    FreshMenuSelect(InitValue(0), True)
                    MsgBox(Info(ParaSet.info_Text.读取配置完成), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))

                Else
                    MsgBox(Info(ParaSet.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                End If
                ComCmd.RConfig = False

            Case 5
                If ComCmd.WConfig = False Then Exit Select
                ' Power 0 or 3 asks for a password first; only levels 1, 2, 4 and 5 may write the
                ' configuration.
                If OperatePower = 0 Or OperatePower = 3 Then
                    InPW.ShowDialog()
                End If

                If OperatePower = 1 Or OperatePower = 2 Or OperatePower = 4 Or OperatePower = 5 Then
                    FrmMain.ToolStripProgressBar1.Value = 0
                    FrmMain.ToolStripProgressBar1.Visible = True
                    FrmMain.Button1.Text = "取消"
                    FrmMain.Button1.Visible = True
                    ' Exit Select skips clearing WConfig, so the write waits for a later pass.
                    If ComCmd.RModeConfig = True Then Exit Select
                    ReadWriteFlag = False
                    FrmMain.RefreshForm()
                    If WriteConfig() Then
                        MsgBox(Info(ParaSet.info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                        FrmMain.TabPage配置选项_Enter(FrmMain.TabPage配置选项, Nothing)
                       
                    Else
                        MsgBox(Info(ParaSet.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                        FrmMain.Button1.Visible = False
                        FrmMain.ToolStripProgressBar1.Value = 0
                        FrmMain.ToolStripProgressBar1.Visible = False

                    End If
                Else
                    MsgBox(Info(ParaSet.info_Text.密码错误或无权操作), MsgBoxStyle.Information, Info(ParaSet.info_Text.提示))
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.Button1.Visible = False
                    FrmMain.ToolStripProgressBar1.Value = 0
                    FrmMain.ToolStripProgressBar1.Visible = False
                End If
                ' Restores CancelFlag so the next write is not cancelled at once.
                CancelFlag = 1
                ComCmd.WConfig = False
            Case 6
                If ComCmd.ReadJZData = False Then Exit Select

                If Not ReadWriteData(ModAddr, ModbusFunNums.ReadHoldRegs, JianKongAddr, JianKongData.总数, 0) Then
                    WorkNum = 0
                    Exit Sub
                End If
                ' Only this second read is copied, into JZSJData.
                If Not ReadWriteData(ModAddr, ModbusFunNums.ReadHoldRegs, CompanyJZAddr, CompanyJZ.总数, 0) Then
                    WorkNum = 0
                    Exit Sub
                End If
                ReDim JZSJData(CompanyJZ.总数 - 1)
                For i = 0 To CompanyJZ.总数 - 1
                    JZSJData(i) = InData(i)
                Next
            Case 7
                If ComCmd.WriteJZData = 0 Then Exit Select
                ' Here power 0 or 2 prompts, and levels 1, 3, 4 and 5 may write.
                If OperatePower = 0 Or OperatePower = 2 Then
                    InPW.ShowDialog()
                End If
                If OperatePower = 1 Or OperatePower = 3 Or OperatePower = 4 Or OperatePower = 5 Then
                    For i = 0 To JZDataBuf.Length - 1
                        ' Entries of &HFFFF are left unwritten. With WriteJZData = &H10064, slave
                        ' 1 receives JZDataBuf(i) at register 100 + i.
                        If JZDataBuf(i) = &HFFFF Then Continue For
                        If Not ReadWriteData(CByte(ComCmd.WriteJZData >> 16), ModbusFunNums.WriteSingle, (ComCmd.WriteJZData And &HFFFF) + i, JZDataBuf(i), 0) Then
                            ' A failed write drops the whole request and restarts the link at step
                            ' 1.
                            WorkNum = 0
                            ComCmd.WriteJZData = 0
                            Exit Sub
                        End If
                    Next
                End If
                ' The request is cleared even when the operator lacks permission.
                ComCmd.WriteJZData = 0
            Case Else
                WorkNum = 1
        End Select
    End Sub

   
End Module
