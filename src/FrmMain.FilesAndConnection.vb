' Handles file loading and saving, serial port choice and link polling for a configuration tool
' that knows four controller models. Opening and saving move IndataConfig to and from .hgm text
' files of name=value fields. InitValue(0) holds the model, InitValue(1) the language and
' InitValue(2) the last chosen port. ComCheck fills the port combo and the port menu from the same
' port list, and both pick ports by index, so the two lists must stay in step. Each TmrMain tick
' runs one HGM7200_Main pass, while the read and write toolbar handlers only set ComCmd request
' flags.
Imports System.IO.Ports

Partial Public Class FrmMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Reads the file twice: a first pass finds the version level and the model, and only when the
  ''' model is one of the four known ones does a second pass fill IndataConfig by position.
  ''' </summary>
  Private Sub OpenFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
    Dim FNum As Integer
    Dim openDialog As New OpenFileDialog
    Dim fileName As String = ""
    Dim ReadNum As UInt16 = 0
    Dim displaystring As String = ""
    Dim ReadCount As UInt16
    Dim ReadCount02 As UInt16 = 0
    Dim level As Integer = 0

    openDialog.Filter = "config.hgm|*.hgm"

    If openDialog.ShowDialog(Me) = DialogResult.OK Then

      fileName = openDialog.FileName


      ToolStripTextBox4.Text = fileName
      ToolStripTextBox4.Visible = True
      ToolStripLabel4.Text = IIf(InitValue(1) = Language.英文, "Config File:", "配置文件：")

      ToolStripLabel4.Visible = True
      Try
        FNum = FreeFile()
        FileOpen(FNum, fileName, OpenMode.Input)

        ' Input reads one comma- or line-delimited field per call; text up to the first "=" is
        ' dropped, and a field with no "=" is kept whole because IndexOf then gives -1.
        Do While Not EOF(FNum)
          Input(FNum, displaystring)

          displaystring = displaystring.Substring(displaystring.IndexOf("=") + 1)

          If Mid(displaystring, 1, 3) = "Ver" Then
            level = Val(Mid(displaystring, 4, 1) & Mid(displaystring, 6, 1) & Mid(displaystring, 8, 1) & Mid(displaystring, 10, 1))


          Else

            ' The first field that is not a version is taken as the model name and overwrites
            ' fileName; the path is still in openDialog.FileName for the second pass.
            fileName = displaystring

            Exit Do

          End If
        Loop

        FileClose(FNum)
        ' An unknown model, or an empty file, reaches the error message without changing InitValue
        ' or IndataConfig.
        If fileName = "HPD300" Or fileName = "HVD300" Or fileName = "HOC300" Or fileName = "HFT300" Then

          InitValue(0) = fileName
          ' ReadNum counts skipped leading fields and ReadCount is the next IndataConfig index;
          ' both are still 0 when the second pass starts.
          FNum = FreeFile()
          FileOpen(FNum, openDialog.FileName, OpenMode.Input)


          ' Files at 1003 or later skip two fields, the version and the model, then fill
          ' IndataConfig(0) to (17) by position. SaveFile leaves out the unnamed entries 15 and
          ' 16, so the value after index 14 is index 17. This loop reads to EOF, so the While
          ' loop below does nothing for them.
          If level >= 1003 Then
            ReadCount02 = 1

            Do Until EOF(FNum)
              Input(FNum, displaystring)
              displaystring = displaystring.Substring(displaystring.IndexOf("=") + 1)
              ' With ReadCount02 at 1, fields one and two raise ReadNum to 2, and the third field
              ' is the first stored, at index 0.
              If ReadNum > ReadCount02 Then
                If ReadCount = 15 Then ReadCount = 17

                If ReadCount <= 17 Then
                  IndataConfig(ReadCount) = displaystring
                End If
                ReadCount = ReadCount + 1
              Else
                ReadNum = ReadNum + 1


              End If
            Loop
          End If

          ' For older files ReadCount02 stays 0, so only the first field is skipped, and index 8
          ' is never filled: the value met at position 8 goes to index 9 and later ones shift up
          ' by one, while values past index 17 are read and dropped.
          While Not EOF(FNum)
            Input(FNum, displaystring)
            displaystring = displaystring.Substring(displaystring.IndexOf("=") + 1)
            If ReadNum > ReadCount02 Then

              If ReadCount = 8 Then
                ReadCount = ReadCount + 1
                IndataConfig(ReadCount) = displaystring
              ElseIf ReadCount <= 17 Then
                IndataConfig(ReadCount) = displaystring

              End If
              ReadCount = ReadCount + 1
            Else
              ReadNum = ReadNum + 1


            End If


          End While

          FileClose(FNum)
          ' ReadWriteFlag is set True before RefreshForm here, while SaveFile sets it False before
          ' its own RefreshForm call, so the flag selects what that refresh does in each case.
          ReadWriteFlag = True
          RefreshForm()
          TabPage配置选项_Enter(TabPage配置选项, e)

        Else
          MsgBox(Info(info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(info_Text.提示))

          FileClose(FNum)

        End If
      Catch
        ' Any exception in either pass lands here, and FileClose runs on FNum whatever state the
        ' file was left in.
        MsgBox(Info(info_Text.打开文件时出错), MsgBoxStyle.Exclamation, Info(info_Text.提示))
        FileClose(FNum)
      End Try
    End If

  End Sub

  Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
    Close()
  End Sub


  Public Sub FrmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' SaveConfig runs before the user is asked, so settings are saved even when closing is then
    ' cancelled.
    SaveConfig()

    Select Case MsgBox(Info(info_Text.退出), MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Info(info_Text.警告))

      Case MsgBoxResult.Ok
        ' OK ends the whole application at once with End instead of letting the form finish
        ' closing.
        e.Cancel = False

        End

      Case MsgBoxResult.Cancel

        e.Cancel = True

    End Select

  End Sub


  Private Sub FrmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    ' Characters 10 and 26 are Ctrl+J and Ctrl+Z; typing them in that order toggles TabPage校准数据,
    ' and any other key clears the sequence.
    If e.KeyChar = Chr(10) Then
      KeyName = KeyName & "J"
    ElseIf e.KeyChar = Chr(26) Then
      KeyName = KeyName & "Z"
    Else
      KeyName = ""
    End If
    If KeyName = "JZ" Then
      ' ChangeTabPages leaves exactly three pages for a known model, so more than three means
      ' TabPage校准数据 is showing; SelectTab(1) moves off it before it is removed.
      If TabControl1.TabPages.Count > 3 Then
        TabControl1.SelectTab(1)
        TabControl1.TabPages.Remove(TabPage校准数据)
      Else
        TabControl1.TabPages.Add(TabPage校准数据)
        TabControl1.SelectTab(TabPage校准数据)
      End If
      KeyName = ""
    End If
  End Sub


  Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim i As Integer = 0


    ToolStripTextBox3.BeginUpdate()
    ' The address list holds 1 to 254, the same range ToolStripTextBox3_TextChanged clamps ModAddr
    ' to.
    For i = 1 To 254
      ToolStripTextBox3.Items.Add(i)
    Next

    ToolStripTextBox3.EndUpdate()
    HGM7200MainF.Works()
    ComCheck()
    If InitValue(1) = Language.简体中文 Then
      中文ToolStripMenuItem.PerformClick()
    ElseIf InitValue(1) = Language.英文 Then
      英文ToolStripMenuItem.PerformClick()
    End If
    LFlag = True
    ChangeTabPages()

    TabControl1.SelectTab(TabPage配置选项)
    TabPage配置选项_Enter(TabPage配置选项, e)
    WindowState = FormWindowState.Normal
    If InitValue(1) = Language.简体中文 Then
      changeLanguage("zh-CN", Me)
    Else
      changeLanguage("en-US", Me)
    End If
    ' TabPage配置选项_Enter runs a second time here, after changeLanguage has been applied to the
    ' form.
    TabPage配置选项_Enter(TabPage配置选项, e)
    Text = InitValue(0) & "  V" & Application.ProductVersion

  End Sub

  ''' <summary>
  ''' Rebuilds the tabs as the options page, the model's own page and the module info page; an
  ''' InitValue(0) outside the four models leaves the current pages as they are.
  ''' </summary>
  Public Sub ChangeTabPages()
    If InitValue(0) = "HPD300" Then

      TabControl1.TabPages.Clear()
      TabControl1.TabPages.Add(TabPage配置选项)
      TabPage配置选项.Refresh()
      TabControl1.TabPages.Add(TabPageHPD300)
      TabControl1.TabPages.Add(TabPageModuleInf)

    ElseIf InitValue(0) = "HVD300" Then

      TabControl1.TabPages.Clear()
      TabControl1.TabPages.Add(TabPage配置选项)
      TabControl1.TabPages.Add(TabPageHVD300)
      TabControl1.TabPages.Add(TabPageModuleInf)
    ElseIf InitValue(0) = "HFT300" Then

      TabControl1.TabPages.Clear()
      TabControl1.TabPages.Add(TabPage配置选项)
      TabControl1.TabPages.Add(TabPageHFT300)
      TabControl1.TabPages.Add(TabPageModuleInf)
    ElseIf InitValue(0) = "HOC300" Then

      TabControl1.TabPages.Clear()
      TabControl1.TabPages.Add(TabPage配置选项)
      TabControl1.TabPages.Add(TabPageHOC300)
      TabControl1.TabPages.Add(TabPageModuleInf)

    End If
  End Sub
  Private Sub ToolStripTextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox3.TextChanged
    ' Val gives 0 for text with no leading number, so empty or non-numeric input becomes address
    ' 1, as does anything above 254; "12abc" gives 12 and "300" gives 1.
    ModAddr = IIf(Val(ToolStripTextBox3.Text) > 254 Or Val(ToolStripTextBox3.Text) < 1, 1, Val(ToolStripTextBox3.Text))
    ' Writing the text back raises TextChanged again, but that pass finds the text equal to
    ' ModAddr and stops.
    If ToolStripTextBox3.Text <> CStr(ModAddr) Then ToolStripTextBox3.Text = ModAddr
  End Sub

  Public Sub ComCheck()
    ' With On Error Resume Next, any failure while listing or selecting ports is skipped and the
    ' next statement runs.
    On Error Resume Next
    Dim i As Integer
    Dim allcom As Array
    端口UToolStripMenuItem.DropDownItems.Clear()
    ToolStripSplitButton1.Items.Clear()
    ' The combo and the port menu are both filled from GetPortNames in the same order, which the
    ' index-based handlers below rely on.
    ToolStripSplitButton1.Items.AddRange(SerialPort.GetPortNames())
    allcom = SerialPort.GetPortNames()

    ' With no ports both lists stay empty and OpenCom is not called.
    If allcom.GetLongLength(0) = 0 Then Exit Sub

    For i = 0 To allcom.GetLongLength(0) - 1
      端口UToolStripMenuItem.DropDownItems.Add(SerialPort.GetPortNames()(i))
    Next
    If ToolStripSplitButton1.Items.Count > 0 Then

      ' An empty InitValue(2), meaning no remembered port, selects the first port.
      If Len(InitValue(2)) = 0 Then
        ToolStripSplitButton1.SelectedIndex = 0
        端口UToolStripMenuItem.DropDownItems(0).Select()
      Else
        ' 查找下拉菜单中是否存在用户上次选中的端口
        ToolStripSplitButton1.SelectedItem = InitValue(2)
        ' Assigning a port name that is not in the list leaves SelectedItem as Nothing, so the
        ' first port is used instead.
        If ToolStripSplitButton1.SelectedItem Is Nothing Then
          ToolStripSplitButton1.SelectedIndex = 0  ' 默认选择第一个端口
        End If
      End If
      ' Selecting a port above already raised SelectedIndexChanged, which calls OpenCom; this call
      ' runs once more unless USB_Com is set.
      If Not USB_Com Then OpenCom()


    End If


  End Sub
  ''' <summary>
  ''' Maps the highlighted menu item to the combo by index; the combo's SelectedIndexChanged then
  ''' stores and opens that port.
  ''' </summary>
  Private Sub 端口UToolStripMenuItem_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 端口UToolStripMenuItem.DropDownItemClicked
    Dim k As Integer
    For k = 0 To 端口UToolStripMenuItem.DropDownItems.Count - 1

      If 端口UToolStripMenuItem.DropDownItems(k).Selected Then
        ToolStripSplitButton1.SelectedIndex = k
        Exit For
      End If
    Next


  End Sub

  Private Sub 端口UToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 端口UToolStripMenuItem.DropDownOpening
    ' Highlights the menu item at the combo's index so the open menu shows the current port; an
    ' index of -1 is skipped.
    If ToolStripSplitButton1.SelectedIndex >= 0 Then 端口UToolStripMenuItem.DropDownItems(ToolStripSplitButton1.SelectedIndex).Select()
  End Sub

  Private Sub ToolStripSplitButton1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.SelectedIndexChanged
    ' The combo text is kept in InitValue(2) so ComCheck can pick the same port again later.
    InitValue(2) = ToolStripSplitButton1.Text
    OpenCom()

  End Sub

  Private Sub TmrMain_Tick(sender As System.Object, e As System.EventArgs) Handles TmrMain.Tick

    ' The timer is stopped while HGM7200_Main runs, so ticks never overlap, and it is restarted at
    ' the end.
    TmrMain.Stop()

    HGM7200MainF.HGM7200_Main()

    If ComData_Err Or Com_Err Then
      ' On a link or data fault polling slows to 500 ms and the read and write commands are
      ' disabled.
      TmrMain.Interval = 500
      With ToolStripStatusLabel2
        .Text = Info(info_Text.未连接)
        ToolStripButton9.Enabled = False
        ToolStripButton8.Enabled = False
        写入配置WToolStripMenuItem.Enabled = False
        读取配置RToolStripMenuItem.Enabled = False
        ' Tag flips between 0 and 1 on each tick, swapping the two images so the status icon
        ' blinks every 500 ms.
        If .Tag = 1 Then
          .BackgroundImage = My.Resources.通讯连接
          .Tag = 0
        Else
          .BackgroundImage = My.Resources.通讯故障
          .Tag = 1
        End If
      End With

      ' While a read or write request is set, the progress bar and Button1 are hidden once the
      ' link fails.
      If ComCmd.RModeConfig Or ComCmd.WConfig Then
        ToolStripProgressBar1.Visible = False
        Button1.Visible = False
      End If

      ToolStripStatusLabel6.Visible = False

    Else
      ' When connected, polling runs every 100 ms, commands are enabled, and bit (0,0) of BitDataN
      ' shows the warning label in black on yellow.
      TmrMain.Interval = 100
      ToolStripStatusLabel2.Text = Info(info_Text.已连接) & " - " & RealTimeControlType
      ToolStripStatusLabel2.BackgroundImage = My.Resources.通讯正常
      ToolStripButton9.Enabled = True
      读取配置RToolStripMenuItem.Enabled = True

      ToolStripButton8.Enabled = True
      写入配置WToolStripMenuItem.Enabled = True
      With ToolStripStatusLabel6
        If BitDataN(0, 0) Then
          .Visible = True
          .Text = Info(info_Text.警告报警)

          .ForeColor = Color.Black
          .BackColor = Color.Yellow
        Else
          .Text = ""
          .Visible = False
        End If

      End With
    End If
    ChangeToolStripMenuItemCheckState()
    TmrMain.Start()
  End Sub

  ''' <summary>
  ''' Each model has two menu items; the pair matching InitValue(0) is checked and the other six
  ''' cleared, while an unknown model leaves all eight as they were.
  ''' </summary>
  Private Sub ChangeToolStripMenuItemCheckState()
    Select Case InitValue(0)

      Case "HPD300"
        HPD300ToolStripMenuItem.Checked = True
        HPD300ToolStripMenuItem1.Checked = True
        HVD300ToolStripMenuItem.Checked = False
        HVD300ToolStripMenuItem1.Checked = False
        HFT300ToolStripMenuItem1.Checked = False
        HFT300ToolStripMenuItem.Checked = False
        HOC300ToolStripMenuItem.Checked = False
        HOC300ToolStripMenuItem1.Checked = False

      Case "HVD300"
        HPD300ToolStripMenuItem.Checked = False
        HPD300ToolStripMenuItem1.Checked = False
        HVD300ToolStripMenuItem.Checked = True
        HVD300ToolStripMenuItem1.Checked = True
        HFT300ToolStripMenuItem1.Checked = False
        HFT300ToolStripMenuItem.Checked = False
        HOC300ToolStripMenuItem.Checked = False
        HOC300ToolStripMenuItem1.Checked = False
      Case "HFT300"
        HPD300ToolStripMenuItem.Checked = False
        HPD300ToolStripMenuItem1.Checked = False
        HVD300ToolStripMenuItem.Checked = False
        HVD300ToolStripMenuItem1.Checked = False
        HFT300ToolStripMenuItem1.Checked = True
        HFT300ToolStripMenuItem.Checked = True
        HOC300ToolStripMenuItem.Checked = False
        HOC300ToolStripMenuItem1.Checked = False
      Case "HOC300"
        HPD300ToolStripMenuItem.Checked = False
        HPD300ToolStripMenuItem1.Checked = False
        HVD300ToolStripMenuItem.Checked = False
        HVD300ToolStripMenuItem1.Checked = False
        HFT300ToolStripMenuItem1.Checked = False
        HFT300ToolStripMenuItem.Checked = False
        HOC300ToolStripMenuItem.Checked = True
        HOC300ToolStripMenuItem1.Checked = True
    End Select
  End Sub

  Private Sub ToolStripButton9_Click(sender As System.Object, e As System.EventArgs) Handles 读取配置RToolStripMenuItem.Click, ToolStripButton9.Click
    ' Only sets the RConfig request and resets the progress bar; no data moves in this handler.
    ComCmd.RConfig = True
    ToolStripProgressBar1.Value = 0
    ToolStripProgressBar1.Visible = True

  End Sub

  Private Sub ToolStripButton8_Click(sender As System.Object, e As System.EventArgs) Handles 写入配置WToolStripMenuItem.Click, ToolStripButton8.Click

    If MsgBox(Info(info_Text.确认将配置写入模块_非专业人员请勿操作), MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, Info(info_Text.警告)) = MsgBoxResult.Ok Then
      ' After confirmation the RModeConfig and WConfig requests are set together.
      ComCmd.RModeConfig = True

      ComCmd.WConfig = True

    End If

  End Sub

  Private Sub ToolStripButton7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton7.Click
    ComCheck()
  End Sub

  ''' <summary>
  ''' Returns True only after writing the file; a name shorter than five characters or not ending in
  ''' ".hgm" in any letter case returns False without opening anything, and I/O errors from FileOpen
  ''' or Print are not caught here.
  ''' </summary>
  Private Function SaveFile(ByVal FileName As String) As Boolean

    Dim SaveFileNum As Integer

    Dim i As Integer = 0
    SaveFile = False


    If Len(FileName) >= 5 Then
      ' Mid from Len - 3 for four characters takes the last four characters, so "a.hgm" checks
      ' ".hgm".
      If LCase(Mid(FileName, Len(FileName) - 3, 4)) = ".hgm" Then

        Fun_Name_init()
        SaveFileNum = FreeFile()

        FileOpen(SaveFileNum, FileName, OpenMode.Output)
        ReadWriteFlag = False
        RefreshForm()
        ' "Ver" plus the product version is the line OpenFile turns into its level; the model
        ' label depends on the language, but OpenFile drops everything before "=", so either label
        ' reads back.
        Print(SaveFileNum, "File version=Ver" & Application.ProductVersion & vbCrLf)
        If InitValue(1) = Language.简体中文 Then
          Print(SaveFileNum, "控制器型号=" & InitValue(0) & vbCrLf) '控制器型号保存
        Else

          Print(SaveFileNum, "Controller Type=" & InitValue(0) & vbCrLf) '控制器型号保存
        End If
        ' Entries whose GetName is empty are skipped, so the file holds only named indexes in
        ' ascending order, which OpenFile depends on when it assigns values by position.
        For i = 0 To 17
          If GetName(i) = "" Then
          Else
            Print(SaveFileNum, GetName(i) & "=" & Cint16(IndataConfig(i)) & vbCrLf)
            '保存配置参数
          End If
        Next

        FileClose(SaveFileNum)
        SaveFile = True
      End If

    End If
  End Function

  Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click

    ' A False result, from no path yet or a name not ending in .hgm, falls back to Save As.
    If SaveFile(ToolStripTextBox4.Text) = False Then
      另存为ToolStripMenuItem_Click(sender, e)
    End If

  End Sub


  Private Sub 另存为ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 另存为ToolStripMenuItem.Click

    Dim SaveDialog As New SaveFileDialog

    With SaveDialog
      .FileName = ""
      .Filter = "config.hgm|*.hgm"
      .InitialDirectory = System.IO.Directory.GetCurrentDirectory
      If .ShowDialog = DialogResult.OK Then

        ' The path box is updated before saving, so a later Save writes to this same file.
        ToolStripLabel4.Text = IIf(InitValue(1) = Language.英文, "Config File:", "配置文件：")

        ToolStripLabel4.Visible = True
        ToolStripTextBox4.Text = .FileName
        ToolStripTextBox4.Visible = True
        If SaveFile(ToolStripTextBox4.Text) Then
          MsgBox(Info(info_Text.文件保存成功), MsgBoxStyle.Exclamation, Info(info_Text.保存))
        Else
          MsgBox(Info(info_Text.错误), MsgBoxStyle.OkOnly)

        End If

      End If
    End With
  End Sub

  Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

    ' The main form stays disabled while About is shown; nothing in this handler enables it again.
    Me.Enabled = False
    Frm_About.Show()

  End Sub

  Private Sub 操作权限ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 操作权限ToolStripMenuItem.Click

    If InPW.ShowDialog() = Windows.Forms.DialogResult.Cancel Then

      Exit Sub

    Else

      ' OperateSet opens only when InPW was not cancelled and OperatePower is above 0.
      If OperatePower > 0 Then OperateSet.ShowDialog()

    End If


  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    If MsgBox(Info(info_Text.确定要取消), MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, Info(info_Text.警告)) = MsgBoxResult.Ok Then

      ' CancelFlag is set to 0 and DoEvents lets pending messages be processed at once.
      CancelFlag = 0
      Application.DoEvents()
    End If
  End Sub

  Private Sub 检测更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 检测更新ToolStripMenuItem.Click
    Dim Webstrings As String
    Dim SoftVer As String = Application.ProductVersion '这里获取软件的实际版本
    Dim SoftMsg As MsgBoxResult
    ' Stops early with the network error message when no network is available or when GetPage sets
    ' NetErr.
    If My.Computer.Network.IsAvailable = False Then

      MsgBox(Info(info_Text.网络检测失败))
      Exit Sub
    End If
    Webstrings = GetPage("http://www.vendor.example/ziliao.html")
    If NetErr Then
      MsgBox(Info(info_Text.网络检测失败))
      Exit Sub
    End If

    ' An empty page means no version has been published for this software.
    If Len(Webstrings) = 0 Then

      If InitValue(1) = Language.简体中文 Then
        MsgBox("该型号控制器的测试软件尚未上传," & vbCrLf & "请通知厂商添加!")
      ElseIf InitValue(1) = Language.英文 Then

        MsgBox("Doesn't upload this type of module's test soft," & vbCrLf & "and please inform manufacturer to add!")
      End If
      Exit Sub
    End If


    ' Case 0 offers the update, 1 reports that the software is current, and 2 and 3 both show a
    ' version error, 3 by falling through to the message after End Select; any other value exits
    ' silently.
    Select Case ChkVersionType(SoftVer, Webstrings)
      Case 0
        '提示
        If InitValue(1) = Language.简体中文 Then
          SoftMsg = MsgBox("当前版本:V" + SoftVer + vbCrLf & "最新版本:" + Webstrings + vbCrLf + "您确定要更新吗?", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "提示")
        ElseIf InitValue(1) = Language.英文 Then

          SoftMsg = MsgBox("Current Version:V" + SoftVer + vbCrLf & "Latest Version:" + Webstrings + vbCrLf + "Are you sure you want to update it?", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "Prompt")
        End If
        If SoftMsg = MsgBoxResult.Ok Then
          ' The download address is built from the page text escaped with Uri.EscapeDataString,
          ' and Process.Start hands it to the system's default handler.
          Process.Start("http://www.vendor.example/soft/shuomingshu/HXX300" + Uri.EscapeDataString(Webstrings) + ".rar")
        ElseIf SoftMsg = MsgBoxResult.Cancel Then
          '取消
          Exit Sub
        End If
        Exit Sub
      Case 1
        If InitValue(1) = Language.简体中文 Then
          MsgBox("当前版本:" & SoftVer & vbCrLf & "您的测试软件已经是最新版本!")
        ElseIf InitValue(1) = Language.英文 Then
          MsgBox("Current Version:" & Webstrings & vbCrLf & "Your test software is the latest version!")
        End If
        Exit Sub
      Case 2
        If InitValue(1) = Language.简体中文 Then
          MsgBox("您的版本号有误，请通知厂商！")
        ElseIf InitValue(1) = Language.英文 Then

          MsgBox("The version is wrong,inform the manufacturer " & " please!")
        End If
        Exit Sub
      Case 3

      Case Else
        Exit Sub
    End Select
    If InitValue(1) = Language.简体中文 Then
      MsgBox("版本号有误，请通知厂商！")
    ElseIf InitValue(1) = Language.英文 Then

      MsgBox("The version is wrong,inform the manufacturer " & " please!")
    End If

    Exit Sub

  End Sub
End Class
