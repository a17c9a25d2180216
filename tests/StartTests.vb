''' <summary>
''' The jobs of the window without a module: start, New, Save and Open, editing, language, model
''' menu, passwords, About and Exit.
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' Ui.Start runs only once, and it captures these values in the window's Shown handler, so they
    ''' describe the first opening whichever test starts the window. Start deletes Init.ini first,
    ''' so the window opens without saved settings.
    ''' </summary>
    <Fact>
    Public Sub StartOpensConfigurationAndModelPage()
        Ui.Start()
        Assert.Equal({"TabPage配置选项", "TabPageHPD300", "TabPageModuleInf"}, Ui.StartTabs)
        Assert.Equal("HPD300", Ui.StartModel)
        Assert.Equal(Ui.MachinePorts, Ui.StartPorts)
        ' The expected tab text follows the current UI culture: a name starting with "zh" expects
        ' the Chinese text, and any other culture expects "Edit Config".
        Assert.Equal(If(Threading.Thread.CurrentThread.CurrentUICulture.Name.StartsWith("zh"), "配置选项", "Edit Config"), Ui.StartLanguage)
    End Sub

    <Fact>
    Public Sub NewLoadsDefaultsAndModelPage()
        For Each m In {"HVD300", "HFT300", "HOC300", "HPD300"}
            ' Each model's item is looked up by name in the New menu's drop-down, and the lookup
            ' runs on the window's thread.
            Dim item As ToolStripItem = Ui.Run(Function() Ui.Main.NewToolStripMenuItem.DropDownItems(m & "ToolStripMenuItem"))
            ' Moving TrackBar6 off its default before the click shows that New reloads the
            ' defaults instead of keeping the edited value.
            Ui.Run(Sub() Ui.Main.TrackBar6.Value = 400)
            Ui.Click(item)
            ' Click clears Messages before clicking, so index 0 is the first message box this New
            ' raised.
            Assert.Equal(Info(info_Text.新建), Ui.Messages(0))
            Assert.Equal(m, InitValue(0))
            Assert.Contains("TabPage" & m, Ui.Run(Function() Ui.Main.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray()))
            Assert.Equal(380, Ui.Run(Function() Ui.Main.TrackBar6.Value))
            ' After New, both TrackBar6 and IndataConfig(1) hold 380, so index 1 of the config
            ' array carries that trackbar's value.
            Assert.Equal(CUShort(380), IndataConfig(1))
        Next
        ' The tool strip's split button takes the same path.
        Ui.Click(Ui.Main.HVD300ToolStripMenuItem1)
        ' The loop ends on HPD300, so reading HVD300 here shows the split-button item changed the
        ' model.
        Assert.Equal("HVD300", InitValue(0))
    End Sub

    <Fact>
    Public Sub SaveThenOpenBringsValuesBack()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "norlenix-test.hgm")
        Ui.Click(Ui.Main.HPD300ToolStripMenuItem)
        Ui.Run(Sub()
                   Ui.Main.TrackBar6.Value = 400
                   Ui.Main.ComboBox9.SelectedIndex = 1
                   ' Save is clicked without PickFile, so it writes to the path in
                   ' ToolStripTextBox4 and no file dialog needs answering.
                   Ui.Main.ToolStripTextBox4.Text = file
               End Sub)
        Ui.Click(Ui.Main.SaveToolStripMenuItem)
        ' Under the test host Application.ProductVersion is the host's; the program writes its own,
        ' a four-part version that OpenFile reads as level 1003 and ChkVersionType accepts.
        Dim lines = IO.File.ReadAllLines(file, Text.Encoding.Default)
        Assert.Equal("File version=Ver" & Application.ProductVersion, lines(0))
        Dim own = GetType(FrmMain).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False)(0).InformationalVersion
        ' The program's own version compared with itself gives 1, the answer Open accepts.
        Assert.Equal(1, ChkVersionType(own, own))
        ' The first line is rewritten with the program's own version, in the same Default encoding
        ' it was read in, so that Open does not reject the file.
        lines(0) = "File version=Ver" & own
        IO.File.WriteAllLines(file, lines, Text.Encoding.Default)
        ' The controls are moved away from the saved 400 and index 1, so the later asserts can
        ' only pass if Open restores them.
        Ui.Run(Sub()
                   Ui.Main.TrackBar6.Value = 300
                   Ui.Main.ComboBox9.SelectedIndex = 0
                   IndataConfig(17) = 0
               End Sub)
        ' PickFile arms Handler, so the Open dialog receives this path.
        Ui.PickFile(file)
        Ui.Click(Ui.Main.OpenToolStripMenuItem)
        ' No message box means Open accepted both the file's kind and its version.
        Assert.Empty(Ui.Messages)
        Assert.Equal(400, Ui.Run(Function() Ui.Main.TrackBar6.Value))
        Assert.Equal(1, Ui.Run(Function() Ui.Main.ComboBox9.SelectedIndex))
        Assert.Equal(CUShort(0), IndataConfig(15))
    End Sub

    <Fact>
    Public Sub OpenRejectsAnotherKindOfFile()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "norlenix-other.hgm")
        ' Only the controller type ABC100 differs from a valid file, so the rejection comes from
        ' the type check alone, with exactly one 文件类型错误 message.
        IO.File.WriteAllText(file, "File version=Ver1.0.0.3" & vbCrLf & "Controller Type=ABC100" & vbCrLf & "x=1" & vbCrLf)
        Ui.PickFile(file)
        Ui.Click(Ui.Main.OpenToolStripMenuItem)
        Assert.Equal({Info(info_Text.文件类型错误)}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub OpenReadsTheOlderLayout()
        ' Before level 1003 a file has no version line, only the model, and no value for index 8.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "norlenix-old.hgm")
        ' The values are taken in order: a goes to index 0 and b=390 to index 1. Because this
        ' layout has no value for index 8, the ninth value i=7 lands in index 9.
        IO.File.WriteAllText(file, "控制器型号=HPD300" & vbCrLf & "a=1" & vbCrLf & "b=390" & vbCrLf & "c=600" & vbCrLf & "d=1" & vbCrLf & "e=100" & vbCrLf & "f=100" & vbCrLf & "g=1" & vbCrLf & "h=1" & vbCrLf & "i=7" & vbCrLf, Text.Encoding.Default)
        ' TrackBar9 is set first; the assert on index 8 shows that the slot the file skips keeps
        ' this control's value.
        Ui.Run(Sub() Ui.Main.TrackBar9.Value = 10)
        Ui.PickFile(file)
        Ui.Click(Ui.Main.OpenToolStripMenuItem)
        Assert.Equal(CUShort(390), IndataConfig(1))
        Assert.Equal(CUShort(10), IndataConfig(8))
        Assert.Equal(CUShort(7), IndataConfig(9))
    End Sub

    <Fact>
    Public Sub TrackBarsAndNumbersFollowEachOther()
        Ui.Click(Ui.Main.HPD300ToolStripMenuItem)
        ' All steps run in one call on the window's thread, because the pairing happens in the
        ' controls' change events.
        Ui.Run(Sub()
                   Dim f = Ui.Main
                   f.TrackBar2.Value = 700
                   Assert.Equal(700D, f.NumericUpDown2.Value)
                   ' The number box and TrackBar5 differ by a factor of ten: 60.5 on the box
                   ' becomes 605 on the trackbar. TrackBar2 and TrackBar8 map one to one.
                   f.NumericUpDown5.Value = 60.5D
                   Assert.Equal(605, f.TrackBar5.Value)
                   f.NumericUpDown8.Value = 200
                   Assert.Equal(200, f.TrackBar8.Value)
                   f.CheckBox1.Checked = True
                   Assert.True(f.Panel3.Enabled)
                   f.CheckBox1.Checked = False
                   Assert.False(f.Panel3.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub LanguageMenuSwitchesTexts()
        Ui.Click(Ui.Main.中文ToolStripMenuItem)
        Assert.Equal("配置选项", Ui.Run(Function() Ui.Main.TabPage配置选项.Text))
        Assert.Equal("文件(&F)", Ui.Run(Function() Ui.Main.FileMenu.Text))
        ' Choosing Chinese stores 0 in InitValue(1).
        Assert.Equal(0, CInt(InitValue(1)))
        Ui.Click(Ui.Main.英文ToolStripMenuItem)
        Assert.Equal("Edit Config", Ui.Run(Function() Ui.Main.TabPage配置选项.Text))
        Assert.Equal("Module Inf", Ui.Run(Function() Ui.Main.TabPageModuleInf.Text))
        Assert.Equal("&File", Ui.Run(Function() Ui.Main.FileMenu.Text))
        Assert.Equal("Read Config", Ui.Run(Function() Ui.Main.ToolStripButton9.ToolTipText))
    End Sub

    <Fact>
    Public Sub ModuleMenuChecksEachModel()
        For Each m In {"HVD300", "HFT300", "HOC300", "HPD300"}
            ' The Module menu items share the model names with the suffix 2; choosing one also
            ' checks the matching New menu item.
            Ui.Click(Ui.Run(Function() Ui.Main.模块MToolStripMenuItem.DropDownItems(m & "ToolStripMenuItem2")))
            Assert.Equal(m, InitValue(0))
            Assert.True(Ui.Run(Function() CType(Ui.Main.NewToolStripMenuItem.DropDownItems(m & "ToolStripMenuItem"), ToolStripMenuItem).Checked))
        Next
    End Sub

    <Fact>
    Public Sub PasswordsAreSetKeptInInitIniAndAskedFor()
        ' With OperatePower at 0 the password menu first shows InPW, which is answered with the
        ' current OperatePW(1, 0).
        OperatePower = 0
        Ui.Fill(Of InPW)(Sub(d)
                             d.TextBox1.Text = OperatePW(1, 0)
                             d.ButtonOK.PerformClick()
                         End Sub)
        ' Fill replaces Handler, so the InPW answer is kept in chain and wrapped.
        Dim chain = Ui.Handler
        Ui.Handler = Function(f As Form)
                         ' Once InPW is handled, the wrapper arms the OperateSet answer and
                         ' returns False. That stops Dismisser_Tick from clearing Handler, which
                         ' now holds the new answer.
                         If Not chain(f) Then Return False
                         Ui.Fill(Of OperateSet)(Sub(d)
                                                    d.PWBox(0).Text = "eng"
                                                    d.PWBox(1).Text = "tech1"
                                                    d.PWBox(2).Text = "tech2"
                                                    d.ButtonOK.PerformClick()
                                                End Sub)
                         Return False
                     End Function
        Ui.Click(Ui.Main.操作权限ToolStripMenuItem)
        Assert.Equal("eng", OperatePW(1, 0))
        ' Exit saves Init.ini before it asks; Cancel keeps the window open.
        Ui.Click(Ui.Main.ExitToolStripMenuItem, DialogResult.Cancel)
        Assert.Equal({Info(info_Text.退出)}, Ui.Messages)
        Assert.True(Ui.Run(Function() Ui.Main.Visible))
        ' Init.ini now contains the level-3 password written by PWBox(2).
        Assert.Contains("=tech2", IO.File.ReadAllText(Ui.IniFile, Text.Encoding.Default))
        ' The password is cleared in memory first, so the reload can only find it in Init.ini.
        OperatePW(0, 1) = ""
        Ui.Run(Sub() ReadInitValue())
        Assert.Equal("tech2", OperatePW(0, 1))
        ' After a start OperatePower is 0 again, so a write asks for the password.
        Assert.Equal(0, EnterPassword("wrong"))
        ' The level-3 password gives OperatePower 3.
        Assert.Equal(3, EnterPassword("tech2"))
    End Sub

    <Fact>
    Public Sub PasswordLevels()
        ' The slot levels are: (1, 0) gives 1, (0, 0) gives 2 and (0, 1) gives 3.
        OperatePW(1, 0) = "e" : OperatePW(0, 0) = "t1" : OperatePW(0, 1) = "t2"
        Assert.Equal(1, EnterPassword("e"))
        Assert.Equal(2, EnterPassword("t1"))
        Assert.Equal(3, EnterPassword("t2"))
        ' An empty entry matches none of the set passwords and gives 0.
        Assert.Equal(0, EnterPassword(""))
        ' When two slots hold the same password, level 1 is reported.
        OperatePW(0, 0) = "e"
        Assert.Equal(1, EnterPassword("e"))
        OperatePW(1, 0) = "" : OperatePW(0, 0) = "" : OperatePW(0, 1) = ""
        ' When all three passwords are empty, an empty entry gives level 1.
        Assert.Equal(1, EnterPassword(""))
    End Sub

    ''' <summary>
    ''' The InPW answer is armed first, then InPW is shown modally on the window's thread. Its modal
    ''' loop keeps Dismisser ticking, so the dialog is filled and closed, and the level it set is
    ''' returned.
    ''' </summary>
    Private Function EnterPassword(ByVal pw As String) As Integer
        Ui.Fill(Of InPW)(Sub(d)
                             d.TextBox1.Text = pw
                             d.ButtonOK.PerformClick()
                         End Sub)
        Assert.Equal(DialogResult.OK, Ui.Run(Function() NorleNix.My.MyProject.Forms.InPW.ShowDialog()))
        Return OperatePower
    End Function

    <Fact>
    Public Sub AboutDisablesTheWindowUntilClosed()
        Ui.Click(Ui.Main.AboutToolStripMenuItem)
        ' About disables the main window rather than blocking it, so the Click returns while About
        ' is still open.
        Assert.False(Ui.Run(Function() Ui.Main.Enabled))
        Dim about As Form = Ui.Run(Function() Application.OpenForms.Cast(Of Form).First(Function(f) TypeOf f Is Frm_About))
        Assert.Contains(Application.ProductVersion, Ui.Run(Function() CType(about, Frm_About).Label1.Text))
        ' Closing About with OK enables the main window again.
        Ui.Run(Sub() CType(about, Frm_About).ButtonOK.PerformClick())
        Assert.True(Ui.Run(Function() Ui.Main.Enabled))
    End Sub
End Class
