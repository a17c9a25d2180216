' Handles the configuration and calibration screens of the main form. Track bars and numeric boxes
' are kept in step, and their settings are gathered into the configuration array. A second timer
' copies live readings and calibration factors into shared holders, shows them, and enables the
' calibration buttons only while no communication error is flagged. Each calibration button
' computes a new correction factor from the target the user typed, the present factor and the live
' reading. If the factor lies between 700 and 1300, the button queues the write by putting the
' values in JZDataBuf and the register address in ComCmd.WriteJZData. While ComCmd.WriteJZData
' holds an address, every such handler returns at once. RealTimeChangeTabPages rebuilds the tab
' set for each controller type, and the type it stores in InitValue(0) later decides which group
' boxes the timer shows.
Imports System.IO.Ports

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gathers the control settings into Define.IndataConfig, each control at a fixed slot, so
    ''' whatever reads a slot depends on this mapping. Check boxes are stored as 1 or 0. Slots 0 to
    ''' 12, 14 and 17 are written; slots 13, 15 and 16 keep whatever they held before.
    ''' </summary>
    Private Sub WriteValue()
        Define.IndataConfig(14) = TrackBar1.Value
        Define.IndataConfig(17) = ComboBox9.SelectedIndex
        Define.IndataConfig(10) = TrackBar3.Value
        Define.IndataConfig(11) = TrackBar2.Value
        Define.IndataConfig(12) = TrackBar4.Value
        Define.IndataConfig(0) = ComboBox1.SelectedIndex

        Define.IndataConfig(1) = TrackBar6.Value
        Define.IndataConfig(2) = TrackBar5.Value
        Define.IndataConfig(6) = IIf(CheckBox2.Checked, 1, 0)
        Define.IndataConfig(7) = IIf(CheckBox5.Checked, 1, 0)
        Define.IndataConfig(8) = TrackBar9.Value
        Define.IndataConfig(9) = TrackBar10.Value
        Define.IndataConfig(3) = IIf(CheckBox1.Checked, 1, 0)
        Define.IndataConfig(4) = TrackBar8.Value
        Define.IndataConfig(5) = TrackBar7.Value
    End Sub

    ''' <summary>
    ''' Each track-bar handler copies the bar's value into its paired numeric box and onto a label
    ''' with a unit. It runs on both Scroll and ValueChanged, so values set from code are shown too,
    ''' including those coming back from MultiNumericUpDown_ValueChanged.
    ''' </summary>
    Private Sub TrackBar6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll, TrackBar6.ValueChanged
        NumericUpDown6.Value = TrackBar6.Value
        Label9.Text = TrackBar6.Value & "V"
    End Sub
    Private Sub TrackBar5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll, TrackBar5.ValueChanged
        ' This bar counts tenths: a bar value of 25 gives 2.5 in the numeric box and "2.5Hz" on
        ' the label. The numeric handler multiplies by 10 to go back.
        NumericUpDown5.Value = String.Format((TrackBar5.Value / 10), "0.0")
        Label23.Text = Format((TrackBar5.Value / 10), "0.0") & "Hz"
    End Sub

    Private Sub TrackBar8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar8.Scroll, TrackBar8.ValueChanged
        NumericUpDown8.Value = TrackBar8.Value
        Label28.Text = TrackBar8.Value & "V"
    End Sub

    Private Sub TrackBar7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar7.Scroll, TrackBar7.ValueChanged
        NumericUpDown7.Value = TrackBar7.Value
        Label26.Text = TrackBar7.Value & "V"
    End Sub
    ''' <summary>
    ''' Panel3 can be edited only while CheckBox1 is ticked; WriteValue stores the same box at slot
    ''' 3.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel3.Enabled = CheckBox1.Checked

    End Sub
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll, TrackBar1.ValueChanged
        NumericUpDown1.Value = TrackBar1.Value
        Label10.Text = TrackBar1.Value

    End Sub
    ''' <summary>
    ''' The label shows the bar's value out of 5, for example "3/5".
    ''' </summary>
    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll, TrackBar3.ValueChanged
        NumericUpDown3.Value = TrackBar3.Value
        Label4.Text = TrackBar3.Value & "/5"
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll, TrackBar2.ValueChanged
        NumericUpDown2.Value = TrackBar2.Value
        Label1.Text = TrackBar2.Value & "A"
    End Sub

    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll, TrackBar4.ValueChanged
        NumericUpDown4.Value = TrackBar4.Value
        Label19.Text = TrackBar4.Value & "kW"
    End Sub
    Private Sub TrackBar9_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar9.Scroll, TrackBar9.ValueChanged
        NumericUpDown17.Value = TrackBar9.Value
        Label40.Text = TrackBar9.Value & "%"
    End Sub
    Private Sub TrackBar10_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar10.Scroll, TrackBar10.ValueChanged
        ' Like TrackBar5, this bar counts tenths, so 15 shows as 1.5 and "1.5s".
        NumericUpDown16.Value = String.Format((TrackBar10.Value / 10), "0.0")
        Label41.Text = String.Format((TrackBar10.Value / 10), "0.0") & "s"
    End Sub
    ''' <summary>
    ''' Reverse of the track-bar handlers: a numeric box edited by the user pushes its value back to
    ''' its bar. The sender's Name picks the bar, so renaming a control breaks the link silently.
    ''' The loop between the two handlers stops once the values agree, because setting a control to
    ''' the value it already holds raises no ValueChanged.
    ''' </summary>
    Private Sub MultiNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown17.ValueChanged, NumericUpDown5.ValueChanged, NumericUpDown6.ValueChanged, NumericUpDown7.ValueChanged, NumericUpDown8.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown4.ValueChanged, NumericUpDown1.ValueChanged, NumericUpDown16.ValueChanged
        Dim NumericUDtmp As NumericUpDown = CType(sender, NumericUpDown)
        Select Case NumericUDtmp.Name()
            Case "NumericUpDown1"
                TrackBar1.Value = CType(NumericUpDown1.Value, Int32)
            Case "NumericUpDown2"
                TrackBar2.Value = CType(NumericUpDown2.Value, Int32)
            Case "NumericUpDown3"
                TrackBar3.Value = CType(NumericUpDown3.Value, Int32)
            Case "NumericUpDown4"
                TrackBar4.Value = CType(NumericUpDown4.Value, Int32)
            Case "NumericUpDown5"
                ' The box shows tenths, so 2.5 becomes bar value 25. CType rounds to the nearest
                ' whole number, so 2.54 gives 25.
                TrackBar5.Value = CType(NumericUpDown5.Value * 10, Int32)
            Case "NumericUpDown6"
                TrackBar6.Value = CType(NumericUpDown6.Value, Int32)
            Case "NumericUpDown7"
                TrackBar7.Value = CType(NumericUpDown7.Value, Int32)
            Case "NumericUpDown8"
                TrackBar8.Value = CType(NumericUpDown8.Value, Int32)
            Case "NumericUpDown17"
                ' NumericUpDown17 drives TrackBar9 and NumericUpDown16 drives TrackBar10; the box
                ' numbers do not follow the bar numbers.
                TrackBar9.Value = CType(NumericUpDown17.Value, Int32)
            Case "NumericUpDown16"
                TrackBar10.Value = CType(NumericUpDown16.Value * 10, Int32)
        End Select
    End Sub

#Region "ModBus485"


    ''' <summary>
    ''' Each tick of Timer1 refreshes the form through Display.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Display()
    End Sub


#End Region
    ''' <summary>
    ''' Keeps the tab set in line with the controller type in RealTimeControlType. The pages are
    ''' rebuilt only when that type's own page is missing, so calling this on every update costs
    ''' nothing while the type stays the same. The rebuilt set is always the configuration page, the
    ''' type's page and the module page.
    ''' </summary>
    Public Sub RealTimeChangeTabPages()

        ' InitValue(0) is what Timer2_Tick later checks to choose which group boxes are visible,
        ' so it is updated even when the tabs are not rebuilt.
        InitValue(0) = RealTimeControlType
        If RealTimeControlType = "HPD300" Then
            If TabControl1.TabPages.Contains(Me.TabPageHPD300) = False Then
                ' The selection moves to the first tab before all pages are removed, and then the
                ' three pages are added back in a fixed order.
                TabControl1.SelectTab(0)
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Add(Me.TabPage配置选项)
                TabControl1.TabPages.Add(Me.TabPageHPD300)
                TabControl1.TabPages.Add(Me.TabPageModuleInf)
                ' The language stored in InitValue(1) is applied again to the whole form; any
                ' value other than Simplified Chinese falls back to English.
                If InitValue(1) = Language.简体中文 Then
                    Common.changeLanguage("zh-CN", Me)
                Else : Common.changeLanguage("en-US", Me)
                End If
            End If
        End If
        If RealTimeControlType = "HVD300" Then
            If TabControl1.TabPages.Contains(Me.TabPageHVD300) = False Then
                TabControl1.SelectTab(0)
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Add(Me.TabPage配置选项)
                TabControl1.TabPages.Add(Me.TabPageHVD300)
                TabControl1.TabPages.Add(Me.TabPageModuleInf)
                If InitValue(1) = Language.简体中文 Then
                    Common.changeLanguage("zh-CN", Me)
                Else : Common.changeLanguage("en-US", Me)
                End If

            End If
        End If
        If RealTimeControlType = "HFT300" Then
            If TabControl1.TabPages.Contains(Me.TabPageHFT300) = False Then
                TabControl1.SelectTab(0)
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Add(Me.TabPage配置选项)
                TabControl1.TabPages.Add(Me.TabPageHFT300)
                TabControl1.TabPages.Add(Me.TabPageModuleInf)
                If InitValue(1) = Language.简体中文 Then
                    Common.changeLanguage("zh-CN", Me)
                Else : Common.changeLanguage("en-US", Me)
                End If

            End If
        End If
        If RealTimeControlType = "HOC300" Then
            If TabControl1.TabPages.Contains(Me.TabPageHOC300) = False Then
                TabControl1.SelectTab(0)
                TabControl1.TabPages.Clear()
                TabControl1.TabPages.Add(Me.TabPage配置选项)
                TabControl1.TabPages.Add(Me.TabPageHOC300)
                TabControl1.TabPages.Add(Me.TabPageModuleInf)
                If InitValue(1) = Language.简体中文 Then
                    Common.changeLanguage("zh-CN", Me)
                Else : Common.changeLanguage("en-US", Me)
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Timer2 refreshes the calibration view. It copies the live readings into RValue and the
    ''' stored factors into RXishu, the same holders the calibration buttons read. So a button press
    ''' always works on the values from the last tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' A change of the AC system setting in ModConfig(0) resets the three line-voltage targets
        ' to 380. These are the targets that Button46, Button47 and Button48 calibrate against.
        If GensACSystem <> ModConfig(0) Then
            GensACSystem = ModConfig(0)
            NumericUpDown21.Value = 380
            NumericUpDown22.Value = 380
            NumericUpDown23.Value = 380
        End If
        ' Readings are taken as raw device units. Only the three line voltages, the three power
        ' factors, the three phase currents and the battery voltage are copied here.
        RValue.GenVolt(3) = RealTimeData(JianKongData.发电UAB)
        RValue.GenVolt(4) = RealTimeData(JianKongData.发电UBC)
        RValue.GenVolt(5) = RealTimeData(JianKongData.发电UCA)
        RValue.PFM(0) = RealTimeData(JianKongData.A相功率因数)
        RValue.PFM(1) = RealTimeData(JianKongData.B相功率因数)
        RValue.PFM(2) = RealTimeData(JianKongData.C相功率因数)
        RValue.Current(0) = RealTimeData(JianKongData.A相电流)
        RValue.Current(1) = RealTimeData(JianKongData.B相电流)
        RValue.Current(2) = RealTimeData(JianKongData.C相电流)
        RValue.SensorD(0) = RealTimeData(JianKongData.电池电压)

        ' Two sets of voltage factors are kept, set 1 and set 2; the frequency check in each
        ' button decides which set is used and written.
        RXishu.GenVolt1(0) = JZSJData(CompanyJZ.UA1系数)
        RXishu.GenVolt1(1) = JZSJData(CompanyJZ.UB1系数)
        RXishu.GenVolt1(2) = JZSJData(CompanyJZ.UC1系数)
        RXishu.GenVolt1(3) = JZSJData(CompanyJZ.UAB1系数)
        RXishu.GenVolt1(4) = JZSJData(CompanyJZ.UBC1系数)
        RXishu.GenVolt1(5) = JZSJData(CompanyJZ.UCA1系数)
        RXishu.GenVolt2(0) = JZSJData(CompanyJZ.UA2系数)
        RXishu.GenVolt2(1) = JZSJData(CompanyJZ.UB2系数)
        RXishu.GenVolt2(2) = JZSJData(CompanyJZ.UC2系数)
        RXishu.GenVolt2(3) = JZSJData(CompanyJZ.UAB2系数)
        RXishu.GenVolt2(4) = JZSJData(CompanyJZ.UBC2系数)
        RXishu.GenVolt2(5) = JZSJData(CompanyJZ.UCA2系数)

        ' Indices 0 to 2 of each power-factor set hold the 3P3L factors and indices 3 to 5 hold
        ' the 3P4L factors; GensACSystem chooses between them below.
        RXishu.PFG1(0) = JZSJData(CompanyJZ.发电A相功率因数系数3P3L1)
        RXishu.PFG1(1) = JZSJData(CompanyJZ.发电B相功率因数系数3P3L1)
        RXishu.PFG1(2) = JZSJData(CompanyJZ.发电C相功率因数系数3P3L1)
        RXishu.PFG1(3) = JZSJData(CompanyJZ.发电A相功率因数系数3P4L1)
        RXishu.PFG1(4) = JZSJData(CompanyJZ.发电B相功率因数系数3P4L1)
        RXishu.PFG1(5) = JZSJData(CompanyJZ.发电C相功率因数系数3P4L1)
        RXishu.PFG2(0) = JZSJData(CompanyJZ.发电A相功率因数系数3P3L2)
        RXishu.PFG2(1) = JZSJData(CompanyJZ.发电B相功率因数系数3P3L2)
        RXishu.PFG2(2) = JZSJData(CompanyJZ.发电C相功率因数系数3P3L2)
        RXishu.PFG2(3) = JZSJData(CompanyJZ.发电A相功率因数系数3P4L2)
        RXishu.PFG2(4) = JZSJData(CompanyJZ.发电B相功率因数系数3P4L2)
        RXishu.PFG2(5) = JZSJData(CompanyJZ.发电C相功率因数系数3P4L2)
        RXishu.Current(0) = JZSJData(CompanyJZ.IA系数)
        RXishu.Current(1) = JZSJData(CompanyJZ.IB系数)
        RXishu.Current(2) = JZSJData(CompanyJZ.IC系数)
        RXishu.Current(3) = JZSJData(CompanyJZ.IN系数)
        RXishu.SensorD(0) = JZSJData(CompanyJZ.电池电压系数)

        Label98.Text = RValue.GenVolt(3)
        Label100.Text = RValue.GenVolt(4)
        Label102.Text = RValue.GenVolt(5)

        ' Currents arrive in tenths of an amp, so a raw 123 is shown as 12.3.
        Label111.Text = RValue.Current(0) / 10
        Label109.Text = RValue.Current(1) / 10
        Label106.Text = RValue.Current(2) / 10

        ' Power factors arrive in hundredths: a raw 85 shows as "0.850".
        Label127.Text = Format(RValue.PFM(0) / 100, "#0.000")
        Label123.Text = Format(RValue.PFM(1) / 100, "#0.000")
        Label121.Text = Format(RValue.PFM(2) / 100, "#0.000")
        ' Only an exact frequency reading of 4000 selects factor set 2; any other reading uses set
        ' 1. GensACSystem = 1 selects the 3P3L factors and any other value the 3P4L factors. The
        ' calibration buttons make the same 4000 check.
        If RealTimeData(JianKongData.发电频率) = 4000 Then
            If GensACSystem = 1 Then
                Label120.Text = RXishu.PFG2(0)
                Label119.Text = RXishu.PFG2(1)
                Label118.Text = RXishu.PFG2(2)
            Else
                Label120.Text = RXishu.PFG2(3)
                Label119.Text = RXishu.PFG2(4)
                Label118.Text = RXishu.PFG2(5)
            End If
        Else
            If GensACSystem = 1 Then
                Label120.Text = RXishu.PFG1(0)
                Label119.Text = RXishu.PFG1(1)
                Label118.Text = RXishu.PFG1(2)
            Else
                Label120.Text = RXishu.PFG1(3)
                Label119.Text = RXishu.PFG1(4)
                Label118.Text = RXishu.PFG1(5)
            End If
        End If

        ' A controller type other than these four leaves the group boxes as they were.
        Select Case InitValue(0)
            Case "HFT300"
                GroupBox16.Visible = False
                GroupBox17.Visible = False
                GroupBox19.Visible = False

            Case "HOC300"
                GroupBox16.Visible = False
                GroupBox17.Visible = True
                GroupBox19.Visible = False

            Case "HPD300"
                GroupBox16.Visible = True
                GroupBox17.Visible = True
                GroupBox19.Visible = True

            Case "HVD300"
                GroupBox16.Visible = True
                GroupBox17.Visible = False
                GroupBox19.Visible = False

        End Select

        ' Either error flag disables every calibration and reset button in this view; the buttons
        ' come back on the first tick after both flags clear.
        If ComData_Err Or Com_Err Then
            Button46.Enabled = False
            Button47.Enabled = False
            Button48.Enabled = False
            Button29.Enabled = False
            Button9.Enabled = False
            Button8.Enabled = False
            Button7.Enabled = False

            Button30.Enabled = False
            Button41.Enabled = False
            Button40.Enabled = False
            Button23.Enabled = False
            Button14.Enabled = False
            Button13.Enabled = False
            Button12.Enabled = False
            Button42.Enabled = False
        Else
            Button46.Enabled = True
            Button47.Enabled = True
            Button48.Enabled = True
            Button29.Enabled = True
            Button9.Enabled = True
            Button8.Enabled = True
            Button7.Enabled = True

            Button30.Enabled = True
            Button41.Enabled = True
            Button40.Enabled = True
            Button23.Enabled = True
            Button14.Enabled = True
            Button13.Enabled = True
            Button12.Enabled = True
            Button42.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Calibrates the UAB line voltage from the target in NumericUpDown21. It does nothing while
    ''' another write is queued or while the reading is zero.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        If ComCmd.WriteJZData Then Exit Sub
        If (RValue.GenVolt(3) = 0) = True Then Exit Sub
        ' JZDataBuf is resized to hold one value, so only the UAB factor is written.
        ReDim JZDataBuf(0)

        If RealTimeData(JianKongData.发电频率) = 4000 Then
            ' New factor = target × present factor ÷ reading. The divisor |reading − 1| + 1 equals
            ' the reading for any reading of 1 or more, and it is never below 1. Example: target
            ' 380, factor 1000 and reading 400 give 950, which is written. A reading of 190 gives
            ' 2000, which is refused.
            JZDataBuf(0) = CType(Math.Min(NumericUpDown21.Value() * RXishu.GenVolt2(3) / (Math.Abs(RValue.GenVolt(3) - 1) + 1), UInt16.MaxValue), UInt16)
            ' Only factors from 700 to 1300 are written, and 1000 is the value the reset button
            ' writes. A result above 65535 (a small reading) is held at 65535 before the UInt16
            ' conversion, so this check refuses it too.
            If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
                MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Exit Sub
            End If

            ' Setting the address queues the write of JZDataBuf at that register, and it also
            ' blocks every other button here until the field is cleared.
            ComCmd.WriteJZData = CompanyJZ.UAB2系数 + CompanyJZAddr
        Else
            JZDataBuf(0) = CType(Math.Min(NumericUpDown21.Value() * RXishu.GenVolt1(3) / (Math.Abs(RValue.GenVolt(3) - 1) + 1), UInt16.MaxValue), UInt16)
            If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
                MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Exit Sub
            End If

            ComCmd.WriteJZData = CompanyJZ.UAB1系数 + CompanyJZAddr
        End If

    End Sub
    ''' <summary>
    ''' Same as Button46, for the UBC line voltage with NumericUpDown22 and reading index 4.
    ''' </summary>
    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        If ComCmd.WriteJZData Then Exit Sub
        If (RValue.GenVolt(4) = 0) = True Then Exit Sub
        ReDim JZDataBuf(0)


        If RealTimeData(JianKongData.发电频率) = 4000 Then
            JZDataBuf(0) = CType(Math.Min(NumericUpDown22.Value() * RXishu.GenVolt2(4) / (Math.Abs(RValue.GenVolt(4) - 1) + 1), UInt16.MaxValue), UInt16)
            If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
                MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Exit Sub
            End If
            ComCmd.WriteJZData = CompanyJZ.UBC2系数 + CompanyJZAddr
        Else
            JZDataBuf(0) = CType(Math.Min(NumericUpDown22.Value() * RXishu.GenVolt1(4) / (Math.Abs(RValue.GenVolt(4) - 1) + 1), UInt16.MaxValue), UInt16)
            If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
                MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Exit Sub
            End If
            ComCmd.WriteJZData = CompanyJZ.UBC1系数 + CompanyJZAddr
        End If

    End Sub
    ''' <summary>
    ''' Same as Button46, for the UCA line voltage with NumericUpDown23 and reading index 5.
    ''' </summary>
    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        If ComCmd.WriteJZData Then Exit Sub
        If (RValue.GenVolt(5) = 0) = True Then Exit Sub
        ReDim JZDataBuf(0)

        If RealTimeData(JianKongData.发电频率) = 4000 Then
            JZDataBuf(0) = CType(Math.Min(NumericUpDown23.Value() * RXishu.GenVolt2(5) / (Math.Abs(RValue.GenVolt(5) - 1) + 1), UInt16.MaxValue), UInt16)
            If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
                MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Exit Sub
            End If
            ComCmd.WriteJZData = CompanyJZ.UCA2系数 + CompanyJZAddr
        Else
            JZDataBuf(0) = CType(Math.Min(NumericUpDown23.Value() * RXishu.GenVolt1(5) / (Math.Abs(RValue.GenVolt(5) - 1) + 1), UInt16.MaxValue), UInt16)
            If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
                MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Exit Sub
            End If
            ComCmd.WriteJZData = CompanyJZ.UCA1系数 + CompanyJZAddr

        End If

    End Sub
    ''' <summary>
    ''' Computes all three line-voltage factors together and queues one write of three values,
    ''' starting at the UAB factor of the set chosen by frequency. It has no Handles clause, so
    ''' nothing in this file calls it.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ComCmd.WriteJZData Then Exit Sub
        If (RValue.GenVolt(3) = 0) = True Then Exit Sub
        ReDim JZDataBuf(2)

        If RealTimeData(JianKongData.发电频率) = 4000 Then
            ' These results are not held at 65535 before conversion, unlike in the single-phase
            ' buttons.
            JZDataBuf(0) = CType((NumericUpDown21.Value() * RXishu.GenVolt2(3) / (Math.Abs(RValue.GenVolt(3) - 1) + 1)), UInt16)
            JZDataBuf(1) = CType((NumericUpDown22.Value() * RXishu.GenVolt2(4) / (Math.Abs(RValue.GenVolt(4) - 1) + 1)), UInt16)
            JZDataBuf(2) = CType((NumericUpDown23.Value() * RXishu.GenVolt2(5) / (Math.Abs(RValue.GenVolt(5) - 1) + 1)), UInt16)
            ' If any one of the three factors is outside 700 to 1300, none of them is written.
            If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Or (JZDataBuf(1) < 700 Or JZDataBuf(1) > 1300) Or (JZDataBuf(2) < 700 Or JZDataBuf(2) > 1300) Then
                MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Exit Sub
            End If
            ComCmd.WriteJZData = CompanyJZ.UAB2系数 + CompanyJZAddr
        Else
            JZDataBuf(0) = CType((NumericUpDown21.Value() * RXishu.GenVolt1(3) / (Math.Abs(RValue.GenVolt(3) - 1) + 1)), UInt16)
            JZDataBuf(1) = CType((NumericUpDown22.Value() * RXishu.GenVolt1(4) / (Math.Abs(RValue.GenVolt(4) - 1) + 1)), UInt16)
            JZDataBuf(2) = CType((NumericUpDown23.Value() * RXishu.GenVolt1(5) / (Math.Abs(RValue.GenVolt(5) - 1) + 1)), UInt16)
            If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Or (JZDataBuf(1) < 700 Or JZDataBuf(1) > 1300) Or (JZDataBuf(2) < 700 Or JZDataBuf(2) > 1300) Then
                MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                Exit Sub
            End If
            ComCmd.WriteJZData = CompanyJZ.UAB1系数 + CompanyJZAddr
        End If


    End Sub
    ''' <summary>
    ''' Resets the three line-voltage factors of the active set to 1000. The write starts at the
    ''' set's UAB factor and carries three values. It needs no live reading, so it only waits for a
    ''' pending write to finish.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If ComCmd.WriteJZData Then Exit Sub
        ReDim JZDataBuf(2)

        JZDataBuf(0) = 1000
        JZDataBuf(1) = 1000
        JZDataBuf(2) = 1000
        If RealTimeData(JianKongData.发电频率) = 4000 Then
            ComCmd.WriteJZData = CompanyJZ.UAB2系数 + CompanyJZAddr
        Else
            ComCmd.WriteJZData = CompanyJZ.UAB1系数 + CompanyJZAddr
        End If

    End Sub
#Region "校准"
    ''' <summary>
    ''' Calibrates phase A current from the target in amps in NumericUpDown15. The target is
    ''' multiplied by 10 to match the reading's tenths of an amp.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If ComCmd.WriteJZData Then Exit Sub
        If (RValue.Current(0) = 0) = True Then Exit Sub
        ReDim JZDataBuf(0)

        ' Example: target 50.0 A gives 500; with factor 1000 and a reading of 520 the result is
        ' 961.5. That rounds to 962 and is written. A reading of 350 would give about 1429, which
        ' is refused.
        JZDataBuf(0) = CType(Math.Min(NumericUpDown15.Value() * 10 * RXishu.Current(0) / (Math.Abs(RValue.Current(0) - 1) + 1), UInt16.MaxValue), UInt16)
        If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
            MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
            Exit Sub
        End If
        ComCmd.WriteJZData = CompanyJZ.IA系数 + CompanyJZAddr

    End Sub

    ''' <summary>
    ''' Same as Button9, for phase B with NumericUpDown14 and the IB factor.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ComCmd.WriteJZData Then Exit Sub
        If (RValue.Current(1) = 0) = True Then Exit Sub
        ReDim JZDataBuf(0)

        JZDataBuf(0) = CType(Math.Min(NumericUpDown14.Value() * 10 * RXishu.Current(1) / (Math.Abs(RValue.Current(1) - 1) + 1), UInt16.MaxValue), UInt16)
        If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
            MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
            Exit Sub
        End If
        ComCmd.WriteJZData = CompanyJZ.IB系数 + CompanyJZAddr

    End Sub
    ''' <summary>
    ''' Same as Button9, for phase C with NumericUpDown13 and the IC factor.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' This button tests for a value greater than zero, where the other buttons test for any
        ' nonzero value.
        If ComCmd.WriteJZData > 0 Then Exit Sub
        If (RValue.Current(2) = 0) = True Then Exit Sub
        ReDim JZDataBuf(0)

        JZDataBuf(0) = CType(Math.Min(NumericUpDown13.Value() * 10 * RXishu.Current(2) / (Math.Abs(RValue.Current(2) - 1) + 1), UInt16.MaxValue), UInt16)
        If (JZDataBuf(0) < 700 Or JZDataBuf(0) > 1300) Then
            MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
            Exit Sub
        End If
        ComCmd.WriteJZData = CompanyJZ.IC系数 + CompanyJZAddr

    End Sub
#End Region

End Class
