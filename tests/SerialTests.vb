''' <summary>
''' The jobs on the serial line, against the module stand-in, driven by the window's own polling
''' (HGM7200_Main on TmrMain) and handlers.
''' </summary>
Public Class SerialTests
    Implements IClassFixture(Of Line)

    Public Sub New(ByVal line As Line)
        OperatePW(1, 0) = "e" : OperatePW(0, 0) = "t1" : OperatePW(0, 1) = "t2"
        Ui.Messages.Clear()
    End Sub

    Private Shared Function Pixel(ByVal img As Drawing.Image) As Drawing.Color
        Return CType(img, Drawing.Bitmap).GetPixel(0, 0)
    End Function

    <Fact>
    Public Sub PortIsListedAndAddressKeptInRange()
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Assert.Contains(Line.Port, f.ToolStripSplitButton1.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                   Assert.Contains(Line.Port, f.端口UToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                   f.ToolStripTextBox3.Text = "300"
                   Assert.Equal(1, CInt(ModAddr))
                   Assert.Equal("1", f.ToolStripTextBox3.Text)
                   f.ToolStripTextBox3.Text = "254"
                   Assert.Equal(254, CInt(ModAddr))
                   f.ToolStripTextBox3.Text = "1"
               End Sub)
    End Sub

    <Fact>
    Public Sub StatusBarFollowsTheLink()
        Line.WaitFor(Function() Ui.Main.ToolStripStatusLabel2.Text = Info(info_Text.已连接) & " - HPD300")
        Assert.Equal(Drawing.Color.FromArgb(0, 255, 0).ToArgb(), Ui.Run(Function() Pixel(Ui.Main.ToolStripStatusLabel2.BackgroundImage).ToArgb()))
        Line.SetInputs("r0=1")
        Line.WaitFor(Function() Ui.Main.ToolStripStatusLabel6.Visible AndAlso Ui.Main.ToolStripStatusLabel6.Text = Info(info_Text.警告报警))
        Line.SetInputs("r0=0")
        Line.WaitFor(Function() Not Ui.Main.ToolStripStatusLabel6.Visible)
        Line.Script("stop-module")
        Line.WaitFor(Function() Ui.Main.ToolStripStatusLabel2.Text = Info(info_Text.未连接))
        Line.Script("start-module")
        Line.WaitFor(Function() Ui.Main.ToolStripStatusLabel2.Text.StartsWith(Info(info_Text.已连接)))
    End Sub

    <Fact>
    Public Sub ReadConfigurationShowsTheModulesValues()
        Line.SetInputs("r1001=400", "r1100=300")
        Ui.Click(Ui.Main.ToolStripButton9)
        Line.WaitFor(Function() Ui.Messages.Contains(Info(info_Text.读取配置完成)))
        Assert.Equal(400, Ui.Run(Function() Ui.Main.TrackBar6.Value))
        Assert.Equal(300, Ui.Run(Function() Ui.Main.TrackBar3.Value))
    End Sub

    <Fact>
    Public Sub WriteConfigurationWritesOnlyChangedRegistersWithPassword()
        ' A read still showing its message would clear the new request once the message closes.
        Line.WaitFor(Function() Not ComCmd.RConfig)
        Ui.Click(Ui.Main.读取配置RToolStripMenuItem)
        Line.WaitFor(Function() Ui.Messages.Contains(Info(info_Text.读取配置完成)))
        ' A wrong password writes nothing.
        OperatePower = 0
        Ui.Run(Sub() Ui.Main.TrackBar6.Value = Ui.Main.TrackBar6.Value + 7)
        Dim mark = Line.Requests().Length
        Ui.Fill(Of InPW)(Sub(d)
                             d.TextBox1.Text = "wrong"
                             d.ButtonOK.PerformClick()
                         End Sub)
        Ui.Click(Ui.Main.ToolStripButton8)
        Line.WaitFor(Function() Ui.Messages.Contains(Info(info_Text.密码错误或无权操作)))
        Assert.Empty(Line.WritesSince(mark))
        ' 技术员1 may write the configuration.
        Dim value = Ui.Run(Function() Ui.Main.TrackBar6.Value)
        Ui.Fill(Of InPW)(Sub(d)
                             d.TextBox1.Text = "t1"
                             d.ButtonOK.PerformClick()
                         End Sub)
        Ui.Click(Ui.Main.写入配置WToolStripMenuItem)
        Assert.Equal(Info(info_Text.确认将配置写入模块_非专业人员请勿操作), Ui.Messages(0))
        Line.WaitFor(Function() Ui.Messages.Contains(Info(info_Text.模块配置写入完成)))
        Assert.Equal({"write 1001=" & value}, Line.WritesSince(mark))
        Assert.Equal(2, CInt(OperatePower))
    End Sub

    <Fact>
    Public Sub ModelPageShowsLiveReadingsAndFollowsTheModel()
        Line.SetInputs("uab=400", "ia=500", "pf=80", "anga=32767", "angb=32766", "r7=64")
        Ui.Run(Sub() Ui.Main.TabControl1.SelectTab(Ui.Main.TabPageHPD300))
        Line.WaitFor(Function() Ui.Main.Label276.Text = "++++°")
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   Assert.Equal("400V", f.Label190.Text)
                   Assert.Equal("####°", f.Label280.Text)
                   Assert.Equal("50", f.Label239.Text)
                   Assert.Equal("27.7", f.Label250.Text)
                   Assert.Equal("0.80", f.Label141.Text)
                   Assert.Equal("50%", f.Label_HPD_PT1_Value.Text)
                   Assert.Equal(Drawing.Color.FromArgb(255, 0, 0).ToArgb(), Pixel(f.PictureBox21.Image).ToArgb())
                   Assert.NotEqual(Drawing.Color.FromArgb(255, 0, 0).ToArgb(), Pixel(f.PictureBox32.Image).ToArgb())
               End Sub)
        ' Totals past 65535 (0.1 kW, 0.1 kVA) carry a high word. The stand-in's factors are 1.000
        ' here, so each phase is 11000 V / √3 × 500.0 A, at pf 0.80 for the active power.
        Line.SetInputs("uab=11000", "ubc=11000", "uca=11000", "ia=5000", "ib=5000", "ic=5000")
        Dim kva = 3 * 11000 / Math.Sqrt(3) * 5000 / 1000
        Line.WaitFor(Function() Ui.Main.Label190.Text = "11000V" AndAlso Ui.Main.Label239.Text = "500")
        Ui.Run(Sub()
                   Assert.Equal(CStr(CLng(kva * 0.8) / 10), Ui.Main.Label250.Text)
                   Assert.Equal(CStr(CLng(kva) / 10), Ui.Main.Label203.Text)
               End Sub)
        Line.SetInputs("uab=400", "ubc=400", "uca=400", "ia=500", "ib=500", "ic=500")
        Line.SetInputs("r1200=303")
        Line.WaitFor(Function() Ui.Main.TabControl1.TabPages.Contains(Ui.Main.TabPageHVD300))
        Line.WaitFor(Function() Ui.Main.Label301.Text = "400V")
        Line.SetInputs("r1200=301", "anga=0", "angb=120", "r7=0")
        Line.WaitFor(Function() Ui.Main.TabControl1.TabPages.Contains(Ui.Main.TabPageHPD300))
    End Sub

    <Fact>
    Public Sub ModuleInformationShowsVersionsAndDate()
        Line.SetInputs("sw=21", "hw=10", "year=24", "month=6", "day=1")
        Ui.Run(Sub() Ui.Main.TabControl1.SelectTab(Ui.Main.TabPageHPD300))
        Line.WaitFor(Function() Ui.Main.Label81.Text = "V 2.1")
        Ui.Run(Sub()
                   Assert.Equal("HPD300", Ui.Main.Label85.Text)
                   Assert.Equal("V 1.0", Ui.Main.Label80.Text)
                   Assert.Equal("2024-06-01", Ui.Main.Label84.Text)
               End Sub)
    End Sub

    ''' <summary>Ctrl+J then Ctrl+Z, as FrmMain_KeyPress gets them, adds or removes the calibration page.</summary>
    Private Shared Sub ToggleCalibrationPage()
        Ui.Run(Sub()
                   Dim key = GetType(FrmMain).GetMethod("FrmMain_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   key.Invoke(Ui.Main, {Ui.Main, New KeyPressEventArgs(Chr(10))})
                   key.Invoke(Ui.Main, {Ui.Main, New KeyPressEventArgs(Chr(26))})
               End Sub)
    End Sub

    ''' <summary>Puts the focus in the UAB target box of the calibration page.</summary>
    Private Shared Sub FocusCalibrationBox()
        Ui.Run(Sub() Ui.Main.NumericUpDown21.Focus())
        Line.WaitFor(Function() Ui.Main.NumericUpDown21.ContainsFocus)
    End Sub

    Private Shared Function PageNames() As String()
        Return Ui.Run(Function() Ui.Main.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray())
    End Function

    <Fact>
    Public Sub CalibrationPageLeavesWithTheFocusInIt()
        ' Mono moves the focus on from a removed selected page before it updates the selection, so
        ' the window selects another page first.
        Line.WaitFor(Function() Ui.Main.TabControl1.TabPages.Contains(Ui.Main.TabPageHPD300))
        ToggleCalibrationPage()
        FocusCalibrationBox()
        ToggleCalibrationPage()
        Assert.Equal({"TabPage配置选项", "TabPageHPD300", "TabPageModuleInf"}, PageNames())
        Assert.Equal(1, Ui.Run(Function() Ui.Main.TabControl1.SelectedIndex))
        ToggleCalibrationPage()
        FocusCalibrationBox()
        Ui.Click(Ui.Main.HPD300ToolStripMenuItem1)
        Assert.Equal({"TabPage配置选项", "TabPageHPD300", "TabPageModuleInf"}, PageNames())
        Assert.Equal(0, Ui.Run(Function() Ui.Main.TabControl1.SelectedIndex))
    End Sub

    <Fact>
    Public Sub CalibrationTurnsTargetsIntoFactors()
        Line.SetInputs("uab=400", "ia=500", "r1000=0")
        OperatePower = 1
        ToggleCalibrationPage()
        ' The targets are worked out from the factors, which the page's timer copies in from the
        ' calibration read; a reading shown after that read is in shows that they are there.
        Line.WaitFor(Function() JZSJData(0) = 1000)
        Ui.Run(Sub() Ui.Main.Label98.Text = "")
        Line.WaitFor(Function() Ui.Main.TabControl1.SelectedTab Is Ui.Main.TabPage校准数据 AndAlso Ui.Main.Label98.Text = "400" AndAlso Ui.Main.Button46.Enabled)
        Dim mark = Line.Requests().Length
        ' Voltage: target 420 against a reading of 400 gives factor 1050, and the next reading meets it.
        Ui.Run(Sub()
                   Ui.Main.NumericUpDown21.Value = 420
                   Ui.Main.Button46.PerformClick()
               End Sub)
        Line.WaitFor(Function() Ui.Main.Label98.Text = "420")
        ' Broadcast is not answered, so ReadWriteData sends it three times before it gives up.
        Assert.Equal({"write 9000=1050 broadcast"}, Line.WritesSince(mark).Distinct())
        ' Current: 52.0 A against 50.0 A gives 1040.
        Ui.Run(Sub()
                   Ui.Main.NumericUpDown15.Value = 52
                   Ui.Main.Button9.PerformClick()
               End Sub)
        Line.WaitFor(Function() Ui.Main.Label111.Text = "52")
        ' A target too far off writes nothing.
        mark = Line.Requests().Length
        Ui.Messages.Clear()
        Ui.Run(Sub()
                   Ui.Main.NumericUpDown22.Value = 900
                   Ui.Main.Button47.PerformClick()
               End Sub)
        Assert.Equal({Info(info_Text.误差太大_不能写入)}, Ui.Messages)
        ' A small reading gives a factor past 65535, which is refused too.
        Line.SetInputs("uab=3", "ia=3")
        Line.WaitFor(Function() Ui.Main.Label98.Text = "3" AndAlso Ui.Main.Label111.Text = "0.3")
        Ui.Messages.Clear()
        Ui.Run(Sub()
                   Ui.Main.NumericUpDown21.Value = 380
                   Ui.Main.Button46.PerformClick()
                   Ui.Main.Button9.PerformClick()
               End Sub)
        Assert.Equal({Info(info_Text.误差太大_不能写入), Info(info_Text.误差太大_不能写入)}, Ui.Messages)
        Line.SetInputs("uab=400", "ia=500")
        ' The default and step buttons write their factors.
        For Each b In {"Button29", "Button30", "Button40"}
            Dim button = CType(GetType(FrmMain).GetProperty(b, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(Ui.Main), Button)
            ' A broadcast gets no answer, so the buttons are off until the next poll succeeds. The
            ' click comes in the same step as the check, before a poll can turn them off again.
            Line.WaitFor(Function()
                             If ComCmd.WriteJZData <> 0 OrElse Not button.Enabled Then Return False
                             button.PerformClick()
                             Return True
                         End Function)
        Next
        Line.WaitFor(Function() Line.WritesSince(mark).Distinct().Count() = 3)
        Assert.Equal({"write 9000=1000 broadcast", "write 9012=1000 broadcast", "write 9016=1001 broadcast"}, Line.WritesSince(mark).Distinct())
        Line.WaitFor(Function() Ui.Main.Label98.Text = "400")
        ' 模块型号设置 changes the module's model, and the pages follow, with the focus on the page.
        FocusCalibrationBox()
        ' SET writes at once, so the polling pauses meanwhile: the two reads must not run inside
        ' each other.
        Alone(Function()
                  Ui.Main.ModuleNameComboBox.SelectedIndex = 3
                  Ui.Main.Button2.PerformClick()
                  Return True
              End Function)
        Line.WaitFor(Function() Ui.Main.TabControl1.TabPages.Contains(Ui.Main.TabPageHOC300))
        Line.SetInputs("r1200=301", "r9016=1000")
        Line.WaitFor(Function() Ui.Main.TabControl1.TabPages.Contains(Ui.Main.TabPageHPD300))
    End Sub

    <Fact>
    Public Sub CrcOfAKnownFrame()
        CRCH = &HFF : CRCL = &HFF
        For Each b As Byte In {1, 3, 0, 0, 0, &HA}
            Calc_CRC(b)
        Next
        Assert.Equal({&HC5, &HCD}, {CInt(CRCL), CInt(CRCH)})
    End Sub

    ''' <summary>Runs a step with the polling stopped, so that only the step talks on the line.</summary>
    Private Shared Function Alone(Of T)(ByVal f As Func(Of T)) As T
        Dim result As T
        ' The check and the step come in one go: a poll started between them would have the step
        ' run inside the poll's read. Inside a poll's message box the timer is already stopped,
        ' and the poll starts it again.
        Line.WaitFor(Function()
                         If Com_Hold Then Return False
                         Dim polling = Ui.Main.TmrMain.Enabled
                         Ui.Main.TmrMain.Stop()
                         Try
                             result = f()
                         Finally
                             Ui.Main.TmrMain.Enabled = polling
                         End Try
                         Return True
                     End Function)
        Return result
    End Function

    <Fact>
    Public Sub BadCrcIsTriedThreeTimesThenFails()
        Line.SetInputs("badcrc=1")
        Threading.Thread.Sleep(300)
        Dim mark = Line.Requests().Length
        Assert.False(Alone(Function() ReadWriteData(1, 3, 1100, 3, 0)))
        Assert.True(ComData_Err)
        Line.SetInputs("badcrc=0")
        Assert.Equal(3, Line.Requests().Skip(mark).Count(Function(l) l = "read 1100 3"))
    End Sub

    <Fact>
    Public Sub AFailedBlockFailsTheRead()
        ' Registers 8880 to 8999 are refused, so the first chunk of 120 fails and the rest is not asked for.
        Dim mark = Line.Requests().Length
        Assert.False(Alone(Function() ReadWriteData(1, 3, 8880, 130, 0)))
        Assert.DoesNotContain("read 9000 10", Line.Requests().Skip(mark))
        ' No module answers at address 2.
        Assert.False(Alone(Function()
                               ModAddr = 2
                               Try
                                   Return ReadModConfig()
                               Finally
                                   ModAddr = 1
                               End Try
                           End Function))
    End Sub

    <Fact>
    Public Sub EngineBlockLengthFollowsSoftwareVersion()
        For Each version In {18, 19}
            Dim mark = Line.Requests().Length
            Assert.True(Alone(Function()
                                  RealTimeData(65) = version
                                  Return ReadModConfig()
                              End Function))
            Assert.Contains("read 1000 " & If(version < 19, 9, 10), Line.Requests().Skip(mark))
        Next
    End Sub

    <Fact>
    Public Sub WriteConfigSkipsIndex13AndIndex9BeforeVersion19()
        For Each version In {18, 19}
            Dim mark = Line.Requests().Length
            Alone(Function()
                      RealTimeData(65) = version
                      IndataConfig.CopyTo(ModConfig, 0)
                      IndataConfig(9) = ModConfig(9) + 1
                      IndataConfig(10) = ModConfig(10) + 1
                      IndataConfig(13) = ModConfig(13) + 1
                      Return WriteConfig()
                  End Function)
            Dim writes = Line.WritesSince(mark).Select(Function(l) l.Split("="c)(0)).ToArray()
            Assert.Equal(If(version < 19, {"write 1100"}, {"write 1009", "write 1100"}), writes)
        Next
    End Sub
End Class
