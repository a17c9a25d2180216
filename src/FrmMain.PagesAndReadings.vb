' Reads a version suffix from a web page, resets the form for one of four controller models, and
' shows live controller readings and configuration values in the form's controls. The "new model"
' handlers store the model name in InitValue(0), copy InitConfig into IndataConfig and rebuild the
' tabs. Every one of them ends by entering the configuration tab, which loads IndataConfig into
' the controls through ReadValue1. Entering or leaving a model or calibration tab sets or clears
' the ComCmd request flags and starts the timers. Display and Electrical then render RealTimeData.
' Display replaces every readout with dashes while ComData_Err or Com_Err is set.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Net
Imports System
Imports System.IO
Imports System.Text

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the response line by line as GB2312 text and stops at the first line whose match ends
    ''' in a literal .rar followed by a quote. The text between the prefix and that ending is
    ''' returned, so a line holding soft/shuomingshu/HXX300_A1.rar" followed by a quote gives "_A1".
    ''' NetErr tells callers whether the request succeeded, because the string is empty both when no
    ''' line matches and, often, after a failure.
    ''' </summary>
    Public Function GetPage(ByVal WebUrl As String) As String
        Dim VersionText As String
        Dim MyWebRequest As HttpWebRequest
        Dim MyWebResponse As HttpWebResponse = Nothing
        Dim MyUri As Uri
        ' The Uri is built outside the Try, so a malformed WebUrl raises to the caller, and NetErr
        ' is left unchanged.
        MyUri = New Uri(WebUrl)
        Dim regexStr As String
        Dim LinkPrefix As String
        Dim myRegex As System.Text.RegularExpressions.Regex
        ' The dots in the pattern are unescaped, so they match any character, and the lazy group
        ' ends at the first "rar" plus quote. The Contains test below is what requires a real
        ' ".rar" ending.
        regexStr = "soft/shuomingshu/HXX300(.*?).rar" & Chr(34)
        LinkPrefix = "soft/shuomingshu/HXX300"
        myRegex = New System.Text.RegularExpressions.Regex(regexStr, RegexOptions.Multiline)
        VersionText = ""
        Try
            MyWebRequest = CType(WebRequest.Create(MyUri), HttpWebRequest)
            MyWebRequest.Method = "GET"
            MyWebResponse = MyWebRequest.GetResponse
            MyWebRequest.KeepAlive = False
            Dim sr As IO.StreamReader = New System.IO.StreamReader(MyWebResponse.GetResponseStream(), System.Text.Encoding.GetEncoding("GB2312"))
            While Not sr.EndOfStream
                VersionText = sr.ReadLine()
                If (myRegex.IsMatch(VersionText)) Then
                    VersionText = myRegex.Match(VersionText).Value
                    ' Continue While skips the clearing at the end of the loop, but the next
                    ' ReadLine overwrites VersionText anyway.
                    If Not VersionText.Contains(".rar" & Chr(34)) Then
                        Continue While
                    End If
                    ' Both Replace calls remove every occurrence, not only the leading prefix and
                    ' the trailing ending.
                    VersionText = VersionText.Replace(LinkPrefix, "")
                    VersionText = VersionText.Replace(".rar" & Chr(34), "")
                    Exit While
                End If

                ' Each line read replaces VersionText, so it is cleared when the line has no link.
                ' If no line matches, the result is an empty string.
                VersionText = ""
            End While
            MyWebResponse.Close()
            NetErr = False
            GetPage = VersionText
        Catch ex As Exception
            ' On any exception, VersionText is returned as it stands, with NetErr set to True so
            ' callers can tell a failed fetch from a page with no link.
            If MyWebResponse IsNot Nothing Then MyWebResponse.Close()
            NetErr = True
            GetPage = VersionText
        End Try
    End Function
    ''' <summary>
    ''' The work runs only after the user presses OK in the warning box. The configuration tab is
    ''' entered at the end in every case, so pressing Cancel still reloads the controls from the
    ''' current IndataConfig.
    ''' </summary>
    Private Sub NewHPD300_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HPD300ToolStripMenuItem.Click, HPD300ToolStripMenuItem1.Click
        Dim response As Integer

        ' Only the OK result continues, and any other button leaves the model and the
        ' configuration untouched.
        response = MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告))
        If response = MsgBoxResult.Ok Then
            InitValue(0) = "HPD300"

            Initial_Value.IndataConfig_Init()
            ' CopyTo overwrites IndataConfig from index 0 with every element of InitConfig, and it
            ' throws if IndataConfig is shorter.
            InitConfig.CopyTo(IndataConfig, 0)
            '更新配置选项卡
            Me.Text = (InitValue(0) & "  V" & System.Windows.Forms.Application.ProductVersion)
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False

            ToolStripTextBox4.Text = ""
            TabControl1.SelectTab(0)
            ' The tabs are rebuilt in a fixed order so that index 0 is always the configuration
            ' page, which the SelectTab(0) calls rely on.
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage配置选项)
            TabControl1.TabPages.Add(TabPageHPD300)
            TabControl1.TabPages.Add(TabPageModuleInf)

            ' Any value of InitValue(1) other than the Simplified Chinese one selects en-US.
            If InitValue(1) = Language.简体中文 Then 'islanguage=0 汉语
                changeLanguage("zh-CN", Me)

            Else
                changeLanguage("en-US", Me)
            End If

            ' Unlike the other three handlers, this one forces a relayout by calling OnResize and
            ' toggling the tab control's visibility, rather than reassigning WindowState.
            OnResize(Nothing)
            TabControl1.Visible = False
            TabControl1.Visible = True
            TabControl1.Refresh()
            TabControl1.SelectTab(0)
            ' With ReadWriteFlag set, RefreshForm loads IndataConfig into the controls instead of
            ' calling WriteValue.
            ReadWriteFlag = True '本地校准读板子数据
            Call RefreshForm()


        End If
        TabPage配置选项_Enter(TabPage配置选项, e)
    End Sub

    ''' <summary>
    ''' Follows the same flow as the HPD300 handler with TabPageHVD300, and additionally calls
    ''' ChangeTabPages after the three tabs are added.
    ''' </summary>
    Private Sub NewHVD300_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HVD300ToolStripMenuItem.Click, HVD300ToolStripMenuItem1.Click
        Dim response As Integer

        response = MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) '" 新建文件警告"
        If response = MsgBoxResult.Ok Then
            InitValue(0) = "HVD300"
            Initial_Value.IndataConfig_Init()
            InitConfig.CopyTo(IndataConfig, 0)

            '更新配置选项卡
            Me.Text = (InitValue(0) & "  V" & System.Windows.Forms.Application.ProductVersion)
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False

            ToolStripTextBox4.Text = ""
            TabControl1.SelectTab(0)
            TabControl1.TabPages.Clear()

            TabControl1.TabPages.Add(TabPage配置选项)
            TabControl1.TabPages.Add(TabPageHVD300)
            TabControl1.TabPages.Add(TabPageModuleInf)
            ChangeTabPages()

            If InitValue(1) = Language.简体中文 Then
                changeLanguage("zh-CN", Me)

            Else
                changeLanguage("en-US", Me)
            End If


            TabControl1.SelectTab(0)
            ReadWriteFlag = True '本地校准读板子数据
            Call RefreshForm()
            ' Reassigning the state keeps a maximized window maximized and turns any other state,
            ' including Minimized, into Normal.
            If WindowState = FormWindowState.Maximized Then
                WindowState = FormWindowState.Maximized
            Else
                WindowState = FormWindowState.Normal
            End If
        End If

        TabPage配置选项_Enter(TabPage配置选项, e)
    End Sub

    ''' <summary>
    ''' Follows the same flow as the HVD300 handler with TabPageHFT300, but without the
    ''' ChangeTabPages call.
    ''' </summary>
    Private Sub NewHFT300_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HFT300ToolStripMenuItem.Click, HFT300ToolStripMenuItem1.Click
        Dim response As Integer

        response = MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) '" 新建文件警告"
        If response = MsgBoxResult.Ok Then
            InitValue(0) = "HFT300"
            Initial_Value.IndataConfig_Init()
            InitConfig.CopyTo(IndataConfig, 0)


            '更新配置选项卡
            Me.Text = (InitValue(0) & "  V" & System.Windows.Forms.Application.ProductVersion)
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False

            ToolStripTextBox4.Text = ""

            TabControl1.SelectTab(0)
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage配置选项)
            TabControl1.TabPages.Add(TabPageHFT300)
            TabControl1.TabPages.Add(TabPageModuleInf)

            If InitValue(1) = Language.简体中文 Then 'islanguage=0 汉语
                changeLanguage("zh-CN", Me)

            Else
                changeLanguage("en-US", Me)

            End If
            TabControl1.SelectTab(0)
            ReadWriteFlag = True '本地校准读板子数据
            Call RefreshForm()

            If WindowState = FormWindowState.Maximized Then
                WindowState = FormWindowState.Maximized
            Else
                WindowState = FormWindowState.Normal
            End If
        End If
        TabPage配置选项_Enter(TabPage配置选项, e)
    End Sub

    ''' <summary>
    ''' Follows the same flow as the HFT300 handler with TabPageHOC300 as the model page.
    ''' </summary>
    Private Sub NewHOC300_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HOC300ToolStripMenuItem.Click, HOC300ToolStripMenuItem1.Click
        Dim response As Integer

        response = MsgBox(Info(info_Text.新建), MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question, Info(info_Text.警告)) '" 新建文件警告"
        If response = MsgBoxResult.Ok Then
            InitValue(0) = "HOC300"
            Initial_Value.IndataConfig_Init()
            InitConfig.CopyTo(IndataConfig, 0)

            '更新配置选项卡
            Me.Text = (InitValue(0) & "  V" & System.Windows.Forms.Application.ProductVersion)
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False

            ToolStripTextBox4.Text = ""

            TabControl1.SelectTab(0)
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(TabPage配置选项)
            TabControl1.TabPages.Add(TabPageHOC300)
            TabControl1.TabPages.Add(TabPageModuleInf)


            If InitValue(1) = Language.简体中文 Then 'islanguage=0 汉语
                changeLanguage("zh-CN", Me)
            Else
                changeLanguage("en-US", Me)

            End If

            TabControl1.SelectTab(0)
            ReadWriteFlag = True '本地校准读板子数据
            Call RefreshForm()


            If WindowState = FormWindowState.Maximized Then
                WindowState = FormWindowState.Maximized
            Else
                WindowState = FormWindowState.Normal
            End If
        End If
        TabPage配置选项_Enter(TabPage配置选项, e)
    End Sub

    ''' <summary>
    ''' Entering any of the four model pages requests mode configuration and calibration data and
    ''' starts Timer1. Leaving clears both request flags but does not stop Timer1.
    ''' </summary>
    Private Sub ModelPage_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageHFT300.Enter, TabPageHOC300.Enter, TabPageHVD300.Enter, TabPageHPD300.Enter
        ComCmd.RModeConfig = True
        ComCmd.ReadJZData = True
        Timer1.Enabled = True
    End Sub

    Private Sub ModelPage_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPageHFT300.Leave, TabPageHOC300.Leave, TabPageHVD300.Leave, TabPageHPD300.Leave
        ComCmd.RModeConfig = False
        ComCmd.ReadJZData = False
    End Sub
    ''' <summary>
    ''' Chooses its indicators by the model loaded in the form, InitValue(0), whereas Electrical
    ''' uses the model reported by the controller. Each model has its own two PictureBoxes, and all
    ''' calls pass 7 as the first argument. The second arguments run from 0 to 7 with no overlap
    ''' between models. An unrecognised model name draws nothing.
    ''' </summary>
    Sub InputState()
        Select Case InitValue(0)
            Case "HPD300"
                LedDisplayN1(PictureBox21, 7, 6)
                LedDisplayN1(PictureBox32, 7, 7)
            Case "HVD300"
                LedDisplayN1(PictureBox31, 7, 0)
                LedDisplayN1(PictureBox34, 7, 1)
            Case "HOC300"
                LedDisplayN1(PictureBox27, 7, 4)
                LedDisplayN1(PictureBox28, 7, 5)
            Case "HFT300"
                LedDisplayN1(PictureBox22, 7, 2)
                LedDisplayN1(PictureBox25, 7, 3)
        End Select
    End Sub
    ''' <summary>
    ''' The request flags are set again on every call, so readings keep being requested even after a
    ''' tab's Leave handler has cleared them.
    ''' </summary>
    Private Sub Display()
        ComCmd.RModeConfig = True
        ComCmd.ReadJZData = True
        GensACSystem = ModConfig(0)

        ' Either error flag replaces the readouts of all four model pages with dashes, not just
        ' the page of the current model.
        If (ComData_Err) Or (Com_Err) Then
            Label85.Text = "- - -"
            Label80.Text = "- - -"
            Label81.Text = "- - -"
            Label84.Text = "- - -"
            Label190.Text = "-"
            Label193.Text = "-"
            Label200.Text = "-"
            Label276.Text = "-"
            Label280.Text = "-"
            Label275.Text = "-"
            Label189.Text = "-"
            Label239.Text = "-"
            Label243.Text = "-"
            Label238.Text = "-"
            Label250.Text = "-"
            Label235.Text = "-"
            Label203.Text = "-"

            Label141.Text = "-"
            Label_HPD_PT1_Value.Text = "-"
            Label_HPD_PT2_Value.Text = "-"
            Label_HPD_PT3_Value.Text = "-"
            Label_HPD_PT4_Value.Text = "-"

            'HVD300

            Label301.Text = "-"
            Label304.Text = "-"
            Label310.Text = "-"
            Label300.Text = "-"
            Label184.Text = "-"
            Label283.Text = "-"
            Label183.Text = "-"

            Label_HVD_PT1_Value.Text = "-"
            Label_HVD_PT2_Value.Text = "-"
            Label_HVD_PT3_Value.Text = "-"
            Label_HVD_PT4_Value.Text = "-"

            'HOC300
            Label340.Text = "-"
            Label344.Text = "-"
            Label339.Text = "-"
            Label_HOC_PT1_Value.Text = "-"
            Label_HOC_PT2_Value.Text = "-"
            Label_HOC_PT3_Value.Text = "-"
            Label_HOC_PT4_Value.Text = "-"

            'HFT300
            Label401.Text = "-"
            Label_HFT_PT1_Value.Text = "-"
            Label_HFT_PT2_Value.Text = "-"
            Label_HFT_PT3_Value.Text = "-"
            Label_HFT_PT4_Value.Text = "-"
        Else
            ' A model code above zero means the controller has reported its type, so the tabs are
            ' adapted and the reported name is shown. Until then, a "checking" text appears in the
            ' current language.
            If RealTimeData(JianKongData.控制器型号) > 0 Then
                RealTimeChangeTabPages()
                Label85.Text = RealTimeControlType
            Else
                Label85.Text = IIf(InitValue(1) = Language.简体中文, "型号检测中", "Type is checking ")
            End If

            ' Versions arrive in tenths. String.Format uses CStr of the quotient as its format
            ' text, so the "0.00" argument has no effect. A value of 12 gives "V 1.2", and 20
            ' gives "2", which the appended ".0" turns into "V 2.0".
            If RealTimeData(JianKongData.控制器软件版本) Mod 10 = 0 Then
                Label81.Text = "V " & String.Format(CStr(RealTimeData(JianKongData.控制器软件版本) / 10), "0.00") & ".0"
            Else
                Label81.Text = "V " & String.Format(CStr(RealTimeData(JianKongData.控制器软件版本) / 10), "0.00")
            End If
            If RealTimeData(JianKongData.控制器硬件版本) Mod 10 = 0 Then
                Label80.Text = "V " & String.Format(CStr(RealTimeData(JianKongData.控制器硬件版本) / 10), "0.00") & ".0"
            Else
                Label80.Text = "V " & String.Format(CStr(RealTimeData(JianKongData.控制器硬件版本) / 10), "0.00")
            End If

            ' Each date field is padded to two digits, and the year is prefixed with "20", so a
            ' year value of 7 becomes "2007".
            Label84.Text = "20" & Format(RealTimeData(JianKongData.发布年), "00") & "-" & Format(RealTimeData(JianKongData.发布月), "00") & "-" & Format(RealTimeData(JianKongData.发布日), "00")

            Electrical()
            InputState()

        End If

    End Sub
    ''' <summary>
    ''' Branches on RealTimeControlType, the model reported by the controller, so the labels filled
    ''' belong to that model's page even if another model is loaded in the form. An unrecognised
    ''' type updates nothing.
    ''' </summary>
    Private Sub Electrical()


        If RealTimeControlType = "HPD300" Then
            'GCB
            Label190.Text = CStr(RealTimeData(JianKongData.发电UAB)) & "V" 'UAB
            Label193.Text = CStr(RealTimeData(JianKongData.发电UBC)) & "V" 'UBC
            Label200.Text = CStr(RealTimeData(JianKongData.发电UCA)) & "V" 'UCA

            ' 32767 and 32766 are special values, shown as "++++" and "####" instead of the angle.
            If RealTimeData(JianKongData.发电UA相位) = 32767 Then
                Label276.Text = "++++" & "°"
            ElseIf RealTimeData(JianKongData.发电UA相位) = 32766 Then
                Label276.Text = "####" & "°"
            Else
                Label276.Text = CStr(RealTimeData(JianKongData.发电UA相位)) & "°"
            End If

            If RealTimeData(JianKongData.发电UB相位) = 32767 Then
                Label280.Text = "++++" & "°"
            ElseIf RealTimeData(JianKongData.发电UB相位) = 32766 Then
                Label280.Text = "####" & "°"
            Else
                Label280.Text = CStr(RealTimeData(JianKongData.发电UB相位)) & "°"
            End If
            If RealTimeData(JianKongData.发电UC相位) = 32767 Then
                Label275.Text = "++++" & "°"
            ElseIf RealTimeData(JianKongData.发电UC相位) = 32766 Then
                Label275.Text = "####" & "°"
            Else
                Label275.Text = CStr(RealTimeData(JianKongData.发电UC相位)) & "°"
            End If

            ' Frequency arrives in tenths, and because the format argument is ignored, 501 shows
            ' as "50.1Hz" and 500 as "50Hz".
            Label189.Text = String.Format(CStr(RealTimeData(JianKongData.发电频率) / 10), "0.0") & "Hz" 'Freq

            ' Phase currents also arrive in tenths but are shown without a unit.
            Label239.Text = String.Format(CStr(RealTimeData(JianKongData.A相电流) / 10), "0.0")

            'AC
            Label243.Text = String.Format(CStr(RealTimeData(JianKongData.B相电流) / 10), "0.0")
            Label238.Text = String.Format(CStr(RealTimeData(JianKongData.C相电流) / 10), "0.0")

            ' Each total power is split into two 16-bit words. The high word is widened to
            ' UInteger and shifted left by 16 before the low word is added, and the sum is shown
            ' in tenths. High 1 and low 10 give 65546, shown as "6554.6".
            Label250.Text = String.Format(CStr(((CUInt(RealTimeData(JianKongData.总有功功率高位)) << 16) + (RealTimeData(JianKongData.总有功功率低位))) / 10), "0.0") 'RC_KW
            Label235.Text = String.Format(CStr(((CUInt(RealTimeData(JianKongData.总无功功率高位)) << 16) + (RealTimeData(JianKongData.总无功功率低位))) / 10), "0.0") 'RC_KVAR
            Label203.Text = String.Format(CStr(((CUInt(RealTimeData(JianKongData.总视在功率高位)) << 16) + (RealTimeData(JianKongData.总视在功率低位))) / 10), "0.0") 'RC_KVA

            ' Unlike the lines above, this uses the VB Format function, so the two decimals are
            ' kept: a converted value of 85 shows "0.85".
            Label141.Text = Format(Cint16(RealTimeData(JianKongData.平均功率因数)) / 100, "0.00") ' Fg PF
            '油
            Label_HPD_PT1_Value.Text = CStr(RealTimeData(JianKongData.电位器1值)) & "%"
            Label_HPD_PT2_Value.Text = CStr(RealTimeData(JianKongData.电位器2值)) & "s"
            Label_HPD_PT3_Value.Text = CStr(RealTimeData(JianKongData.电位器3值)) & "%"
            Label_HPD_PT4_Value.Text = CStr(RealTimeData(JianKongData.电位器4值)) & "s"


        ElseIf RealTimeControlType = "HVD300" Then
            'GCB
            Label301.Text = CStr(RealTimeData(JianKongData.发电UAB)) & "V" 'UAB
            Label304.Text = CStr(RealTimeData(JianKongData.发电UBC)) & "V" 'UBC
            Label310.Text = CStr(RealTimeData(JianKongData.发电UCA)) & "V" 'UCA

            Label300.Text = String.Format(CStr(RealTimeData(JianKongData.发电频率) / 10), "0.0") & "Hz" 'Freq

            If RealTimeData(JianKongData.发电UA相位) = 32767 Then
                Label184.Text = "++++" & "°"
            ElseIf RealTimeData(JianKongData.发电UA相位) = 32766 Then
                Label184.Text = "####" & "°"
            Else
                Label184.Text = CStr(RealTimeData(JianKongData.发电UA相位)) & "°"
            End If

            If RealTimeData(JianKongData.发电UB相位) = 32767 Then
                Label283.Text = "++++" & "°"
            ElseIf RealTimeData(JianKongData.发电UB相位) = 32766 Then
                Label283.Text = "####" & "°"
            Else
                Label283.Text = CStr(RealTimeData(JianKongData.发电UB相位)) & "°"
            End If
            If RealTimeData(JianKongData.发电UC相位) = 32767 Then
                Label183.Text = "++++" & "°"
            ElseIf RealTimeData(JianKongData.发电UC相位) = 32766 Then
                Label183.Text = "####" & "°"
            Else
                Label183.Text = CStr(RealTimeData(JianKongData.发电UC相位)) & "°"
            End If

            'PID
            Label_HVD_PT1_Value.Text = CStr(RealTimeData(JianKongData.电位器1值)) & "%"
            Label_HVD_PT2_Value.Text = CStr(RealTimeData(JianKongData.电位器2值)) & "s"
            Label_HVD_PT3_Value.Text = CStr(RealTimeData(JianKongData.电位器3值)) & "%"
            Label_HVD_PT4_Value.Text = CStr(RealTimeData(JianKongData.电位器4值)) & "s"


        ElseIf RealTimeControlType = "HOC300" Then



            'AC
            Label340.Text = String.Format(CStr(RealTimeData(JianKongData.A相电流) / 10), "0.0")
            Label344.Text = String.Format(CStr(RealTimeData(JianKongData.B相电流) / 10), "0.0")
            Label339.Text = String.Format(CStr(RealTimeData(JianKongData.C相电流) / 10), "0.0")

            'PID

            Label_HOC_PT1_Value.Text = CStr(RealTimeData(JianKongData.电位器1值)) & "%"
            Label_HOC_PT2_Value.Text = CStr(RealTimeData(JianKongData.电位器2值)) & "s"
            Label_HOC_PT3_Value.Text = CStr(RealTimeData(JianKongData.电位器3值)) & "%"
            Label_HOC_PT4_Value.Text = CStr(RealTimeData(JianKongData.电位器4值)) & "s"

        ElseIf RealTimeControlType = "HFT300" Then
            ' The HFT300 page shows only the frequency, scaled as on the other pages, and the
            ' potentiometer values.
            Label401.Text = String.Format(CStr(RealTimeData(JianKongData.发电频率) / 10), "0.0") & "Hz" 'Freq

            'PID
            Label_HFT_PT1_Value.Text = CStr(RealTimeData(JianKongData.电位器1值)) & "%"
            Label_HFT_PT2_Value.Text = CStr(RealTimeData(JianKongData.电位器2值)) & "s"
            Label_HFT_PT3_Value.Text = CStr(RealTimeData(JianKongData.电位器3值)) & "%"
            Label_HFT_PT4_Value.Text = CStr(RealTimeData(JianKongData.电位器4值)) & "s"

        End If

    End Sub
    Private Sub TabPage校准数据_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage校准数据.Enter
        LoadData()
    End Sub
    ''' <summary>
    ''' Leaving the calibration tab stops Timer2 and the calibration request but leaves RModeConfig
    ''' set.
    ''' </summary>
    Private Sub TabPage校准数据_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage校准数据.Leave

        Timer2.Enabled = False
        ComCmd.ReadJZData = False
    End Sub
    ''' <summary>
    ''' The combo index order here (HPD300, HFT300, HVD300, HOC300) differs from the order of the
    ''' menu handlers, and an unknown model leaves the selection unchanged.
    ''' </summary>
    Private Sub LoadData()
        Timer2.Enabled = True
        ComCmd.ReadJZData = True
        ComCmd.RModeConfig = True
        GensACSystem = ModConfig(0)

        Select Case InitValue(0)
            Case "HPD300"
                ModuleNameComboBox.SelectedIndex = 0
            Case "HFT300"
                ModuleNameComboBox.SelectedIndex = 1
            Case "HVD300"
                ModuleNameComboBox.SelectedIndex = 2
            Case "HOC300"
                ModuleNameComboBox.SelectedIndex = 3

        End Select

        ' ReDim without Preserve discards the previous contents, so every entry to the calibration
        ' tab starts from zeroed arrays. The bounds are upper indices, so GenVolt(5) holds 6
        ' elements and SensorD(0) holds 1.
        ReDim RValue.GenVolt(5)
        ReDim RValue.Current(3)
        ReDim RValue.PFM(5)
        ReDim RValue.PFG(5)
        ReDim RValue.SensorD(0)


        ReDim RXishu.GenVolt1(5)
        ReDim RXishu.GenVolt2(5)
        ReDim RXishu.Current(3)
        ReDim RXishu.PFM(5)
        ReDim RXishu.PFG1(5)
        ReDim RXishu.PFG2(5)
        ReDim RXishu.SensorD(0)

    End Sub
    Public Sub RefreshForm()

        ' ReadWriteFlag chooses the direction: True loads IndataConfig into the controls, and
        ' False calls WriteValue.
        If ReadWriteFlag Then
            ReadValue1()
        Else
            WriteValue()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the configuration tab always calls WriteValue, whatever ReadWriteFlag holds.
    ''' </summary>
    Private Sub TabPage配置选项_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage配置选项.Leave
        WriteValue()
    End Sub
    Public Sub TabPage配置选项_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage配置选项.Enter
        ' Both combo boxes are cleared before being refilled, so repeated entries do not duplicate
        ' items. ComboBox9 holds 2 then 1, so a stored index of 0 shows 2.
        ComboBox9.Items.Clear()
        ComboBox9.Items.Add(2)
        ComboBox9.Items.Add(1)

        ComboBox1.Items.Clear()
        If InitValue(1) = Language.简体中文 Then
            ComboBox1.Items.AddRange(ParaSet.MainsType_C)
        Else
            ComboBox1.Items.AddRange(ParaSet.MainsType_E)
        End If
        ' The text is set from the Chinese list even when the English list was loaded, and
        ' ReadValue1 below replaces it by setting SelectedIndex.
        ComboBox1.Text = ParaSet.MainsType_C(0)
        ' Each model enables its own set of panels and check boxes, and an unrecognised model
        ' leaves every control as it was.
        If InitValue(0) = "HPD300" Then
            Panel5.Enabled = True
            Panel7.Enabled = True
            Panel6.Enabled = True

            Panel43.Enabled = True
            Panel44.Enabled = True
            Panel45.Enabled = True

            Panel4.Enabled = False
            Panel16.Enabled = False
            CheckBox2.Enabled = False
            CheckBox5.Enabled = False
            CheckBox1.Enabled = True

        ElseIf InitValue(0) = "HVD300" Then
            Panel5.Enabled = False
            Panel7.Enabled = False
            Panel6.Enabled = False

            Panel43.Enabled = True
            Panel44.Enabled = True
            Panel45.Enabled = True
            CheckBox2.Enabled = True
            CheckBox5.Enabled = True
            Panel4.Enabled = True
            Panel16.Enabled = True
            CheckBox1.Enabled = True

        ElseIf InitValue(0) = "HFT300" Then
            Panel5.Enabled = False
            Panel7.Enabled = False
            Panel6.Enabled = False

            Panel43.Enabled = False
            Panel44.Enabled = False
            Panel45.Enabled = True
            CheckBox2.Enabled = False
            CheckBox5.Enabled = False
            Panel4.Enabled = False
            Panel16.Enabled = False
            CheckBox1.Enabled = False

        ElseIf InitValue(0) = "HOC300" Then
            Panel5.Enabled = True
            Panel7.Enabled = True
            Panel6.Enabled = False

            Panel43.Enabled = True
            Panel44.Enabled = False
            Panel45.Enabled = False
            ' HOC300 unchecks both boxes here, but ReadValue1 then sets them again from
            ' IndataConfig(6) and IndataConfig(7), while they stay disabled.
            CheckBox2.Checked = False
            CheckBox2.Enabled = False
            CheckBox5.Checked = False
            CheckBox5.Enabled = False
            Panel4.Enabled = False
            Panel16.Enabled = False
            CheckBox1.Enabled = False
        End If
        ReadValue1()
        ' Panel3 follows CheckBox1 only after ReadValue1 has set the box from IndataConfig(3).
        Panel3.Enabled = CheckBox1.Checked
    End Sub
    Private Sub ReadValue1()
        Try
            ' Each assignment throws if the stored value is outside the TrackBar's Minimum to
            ' Maximum range or is not a valid combo index. The single Catch then shows one message
            ' and skips every later assignment, so those controls keep their old values.
            TrackBar1.Value = IndataConfig(14)
            ComboBox9.SelectedIndex = IndataConfig(17)
            Label10.Text = TrackBar1.Value


            TrackBar3.Value = IndataConfig(10)
            TrackBar2.Value = IndataConfig(11)
            TrackBar4.Value = IndataConfig(12)
            ' A stored 100 shows as "100/5".
            Label4.Text = TrackBar3.Value & "/5"
            Label1.Text = TrackBar2.Value & "A"
            Label19.Text = TrackBar4.Value & "kW"
            ComboBox1.SelectedIndex = IndataConfig(0)
            TrackBar6.Value = IndataConfig(1)
            TrackBar5.Value = IndataConfig(2)
            CheckBox2.Checked = CBool(IndataConfig(6))
            CheckBox5.Checked = CBool(IndataConfig(7))
            CheckBox1.Checked = CBool(IndataConfig(3))
            TrackBar8.Value = IndataConfig(4)
            TrackBar7.Value = IndataConfig(5)
            TrackBar9.Value = IndataConfig(8)
            TrackBar10.Value = IndataConfig(9)

            Label9.Text = TrackBar6.Value & "V"
            ' The frequency setting is in tenths: 500 shows as 50.0Hz.
            Label23.Text = Format(TrackBar5.Value / 10, "0.0") & "Hz"
            Label28.Text = TrackBar8.Value & "V"
            Label26.Text = TrackBar7.Value & "V"
            Label40.Text = TrackBar9.Value & "%"
            ' The setting is in tenths of a second, and because CStr already fixes the text, 30
            ' shows as "3s" and 35 as "3.5s".
            Label41.Text = String.Format(CStr(TrackBar10.Value / 10), "0.0") & "s"

        Catch ex As Exception
            MsgBox(Me.Text & "   " & Info(info_Text.读取配置数据错误))
        End Try

    End Sub

End Class
