Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HPD300ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HVD300ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HFT300ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HOC300ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.另存为ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打印PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.连接EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.端口UToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.读取配置RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.写入配置WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.选项TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.模块MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HPD300ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HVD300ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HFT300ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HOC300ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.语言ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.中文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.英文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.操作权限ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.检测更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox4 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.HPD300ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HVD300ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HFT300ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HOC300ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage配置选项 = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.TrackBar7 = New System.Windows.Forms.TrackBar()
        Me.TrackBar8 = New System.Windows.Forms.TrackBar()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TrackBar10 = New System.Windows.Forms.TrackBar()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TrackBar9 = New System.Windows.Forms.TrackBar()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel45 = New System.Windows.Forms.Panel()
        Me.TrackBar5 = New System.Windows.Forms.TrackBar()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel44 = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TrackBar6 = New System.Windows.Forms.TrackBar()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel43 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TrackBar4 = New System.Windows.Forms.TrackBar()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage校准数据 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ModuleNameComboBox = New System.Windows.Forms.ComboBox()
        Me.TabPageHPD300 = New System.Windows.Forms.TabPage()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label276 = New System.Windows.Forms.Label()
        Me.Label277 = New System.Windows.Forms.Label()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.Panel_HPD_PT_Group2 = New System.Windows.Forms.Panel()
        Me.Label_HPD_PT3 = New System.Windows.Forms.Label()
        Me.Label_HPD_PT4 = New System.Windows.Forms.Label()
        Me.Label_HPD_PT3_Value = New System.Windows.Forms.Label()
        Me.Label_HPD_PT4_Value = New System.Windows.Forms.Label()
        Me.Panel_HPD_PT_Group1 = New System.Windows.Forms.Panel()
        Me.Label_HPD_PT1_Value = New System.Windows.Forms.Label()
        Me.Label_HPD_PT2_Value = New System.Windows.Forms.Label()
        Me.Label_HPD_PT1 = New System.Windows.Forms.Label()
        Me.Label_HPD_PT2 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.Label235 = New System.Windows.Forms.Label()
        Me.Label236 = New System.Windows.Forms.Label()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Label238 = New System.Windows.Forms.Label()
        Me.Label239 = New System.Windows.Forms.Label()
        Me.Label240 = New System.Windows.Forms.Label()
        Me.Label241 = New System.Windows.Forms.Label()
        Me.Label242 = New System.Windows.Forms.Label()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.TabPageHFT300 = New System.Windows.Forms.TabPage()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_HFT_PT = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label_HFT_PT3 = New System.Windows.Forms.Label()
        Me.Label_HFT_PT4 = New System.Windows.Forms.Label()
        Me.Label_HFT_PT3_Value = New System.Windows.Forms.Label()
        Me.Label_HFT_PT4_Value = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label_HFT_PT1_Value = New System.Windows.Forms.Label()
        Me.Label_HFT_PT2_Value = New System.Windows.Forms.Label()
        Me.Label_HFT_PT1 = New System.Windows.Forms.Label()
        Me.Label_HFT_PT2 = New System.Windows.Forms.Label()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.Label400 = New System.Windows.Forms.Label()
        Me.Label401 = New System.Windows.Forms.Label()
        Me.Label406 = New System.Windows.Forms.Label()
        Me.Label407 = New System.Windows.Forms.Label()
        Me.Label408 = New System.Windows.Forms.Label()
        Me.Label409 = New System.Windows.Forms.Label()
        Me.Label410 = New System.Windows.Forms.Label()
        Me.Label412 = New System.Windows.Forms.Label()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Label253 = New System.Windows.Forms.Label()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.TabPageHOC300 = New System.Windows.Forms.TabPage()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_HOC_PT = New System.Windows.Forms.GroupBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label_HOC_PT3 = New System.Windows.Forms.Label()
        Me.Label_HOC_PT4 = New System.Windows.Forms.Label()
        Me.Label_HOC_PT3_Value = New System.Windows.Forms.Label()
        Me.Label_HOC_PT4_Value = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label_HOC_PT1_Value = New System.Windows.Forms.Label()
        Me.Label_HOC_PT2_Value = New System.Windows.Forms.Label()
        Me.Label_HOC_PT1 = New System.Windows.Forms.Label()
        Me.Label_HOC_PT2 = New System.Windows.Forms.Label()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.Label339 = New System.Windows.Forms.Label()
        Me.Label340 = New System.Windows.Forms.Label()
        Me.Label341 = New System.Windows.Forms.Label()
        Me.Label342 = New System.Windows.Forms.Label()
        Me.Label343 = New System.Windows.Forms.Label()
        Me.Label344 = New System.Windows.Forms.Label()
        Me.TabPageHVD300 = New System.Windows.Forms.TabPage()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_HVD_PT3 = New System.Windows.Forms.Label()
        Me.Label_HVD_PT4 = New System.Windows.Forms.Label()
        Me.Label_HVD_PT3_Value = New System.Windows.Forms.Label()
        Me.Label_HVD_PT4_Value = New System.Windows.Forms.Label()
        Me.Panel_HVD_PT_Group1 = New System.Windows.Forms.Panel()
        Me.Label_HVD_PT1 = New System.Windows.Forms.Label()
        Me.Label_HVD_PT2_Value = New System.Windows.Forms.Label()
        Me.Label_HVD_PT2 = New System.Windows.Forms.Label()
        Me.Label_HVD_PT1_Value = New System.Windows.Forms.Label()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.Label298 = New System.Windows.Forms.Label()
        Me.Label299 = New System.Windows.Forms.Label()
        Me.Label300 = New System.Windows.Forms.Label()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.Label304 = New System.Windows.Forms.Label()
        Me.Label305 = New System.Windows.Forms.Label()
        Me.Label306 = New System.Windows.Forms.Label()
        Me.Label307 = New System.Windows.Forms.Label()
        Me.Label308 = New System.Windows.Forms.Label()
        Me.Label309 = New System.Windows.Forms.Label()
        Me.Label310 = New System.Windows.Forms.Label()
        Me.Label331 = New System.Windows.Forms.Label()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.Panel42 = New System.Windows.Forms.Panel()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.TabPageModuleInf = New System.Windows.Forms.TabPage()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage配置选项.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.Panel16.SuspendLayout()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel45.SuspendLayout()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel44.SuspendLayout()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel43.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage校准数据.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPageHPD300.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.Panel_HPD_PT_Group2.SuspendLayout()
        Me.Panel_HPD_PT_Group1.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.Panel30.SuspendLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel32.SuspendLayout()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel41.SuspendLayout()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageHFT300.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox_HFT_PT.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.Panel33.SuspendLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel34.SuspendLayout()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageHOC300.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel37.SuspendLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox_HOC_PT.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.TabPageHVD300.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel_HVD_PT_Group1.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.Panel39.SuspendLayout()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel42.SuspendLayout()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageModuleInf.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.连接EToolStripMenuItem, Me.选项TToolStripMenuItem, Me.HelpMenu})
        Me.MenuStrip.Name = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.另存为ToolStripMenuItem, Me.打印PToolStripMenuItem, Me.ToolStripSeparator4, Me.ExitToolStripMenuItem})
        resources.ApplyResources(Me.FileMenu, "FileMenu")
        Me.FileMenu.Name = "FileMenu"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HPD300ToolStripMenuItem, Me.HVD300ToolStripMenuItem, Me.HFT300ToolStripMenuItem, Me.HOC300ToolStripMenuItem})
        resources.ApplyResources(Me.NewToolStripMenuItem, "NewToolStripMenuItem")
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        '
        'HPD300ToolStripMenuItem
        '
        Me.HPD300ToolStripMenuItem.Name = "HPD300ToolStripMenuItem"
        resources.ApplyResources(Me.HPD300ToolStripMenuItem, "HPD300ToolStripMenuItem")
        '
        'HVD300ToolStripMenuItem
        '
        Me.HVD300ToolStripMenuItem.Name = "HVD300ToolStripMenuItem"
        resources.ApplyResources(Me.HVD300ToolStripMenuItem, "HVD300ToolStripMenuItem")
        '
        'HFT300ToolStripMenuItem
        '
        Me.HFT300ToolStripMenuItem.Name = "HFT300ToolStripMenuItem"
        resources.ApplyResources(Me.HFT300ToolStripMenuItem, "HFT300ToolStripMenuItem")
        '
        'HOC300ToolStripMenuItem
        '
        Me.HOC300ToolStripMenuItem.Name = "HOC300ToolStripMenuItem"
        resources.ApplyResources(Me.HOC300ToolStripMenuItem, "HOC300ToolStripMenuItem")
        '
        'OpenToolStripMenuItem
        '
        resources.ApplyResources(Me.OpenToolStripMenuItem, "OpenToolStripMenuItem")
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        '
        'SaveToolStripMenuItem
        '
        resources.ApplyResources(Me.SaveToolStripMenuItem, "SaveToolStripMenuItem")
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        '
        '另存为ToolStripMenuItem
        '
        resources.ApplyResources(Me.另存为ToolStripMenuItem, "另存为ToolStripMenuItem")
        Me.另存为ToolStripMenuItem.Name = "另存为ToolStripMenuItem"
        '
        '打印PToolStripMenuItem
        '
        Me.打印PToolStripMenuItem.Name = "打印PToolStripMenuItem"
        resources.ApplyResources(Me.打印PToolStripMenuItem, "打印PToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
        '
        '连接EToolStripMenuItem
        '
        Me.连接EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.端口UToolStripMenuItem, Me.toolStripSeparator13, Me.读取配置RToolStripMenuItem, Me.写入配置WToolStripMenuItem})
        Me.连接EToolStripMenuItem.Name = "连接EToolStripMenuItem"
        resources.ApplyResources(Me.连接EToolStripMenuItem, "连接EToolStripMenuItem")
        '
        '端口UToolStripMenuItem
        '
        Me.端口UToolStripMenuItem.Name = "端口UToolStripMenuItem"
        resources.ApplyResources(Me.端口UToolStripMenuItem, "端口UToolStripMenuItem")
        '
        'toolStripSeparator13
        '
        Me.toolStripSeparator13.Name = "toolStripSeparator13"
        resources.ApplyResources(Me.toolStripSeparator13, "toolStripSeparator13")
        '
        '读取配置RToolStripMenuItem
        '
        resources.ApplyResources(Me.读取配置RToolStripMenuItem, "读取配置RToolStripMenuItem")
        Me.读取配置RToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.读取配置RToolStripMenuItem.Name = "读取配置RToolStripMenuItem"
        '
        '写入配置WToolStripMenuItem
        '
        resources.ApplyResources(Me.写入配置WToolStripMenuItem, "写入配置WToolStripMenuItem")
        Me.写入配置WToolStripMenuItem.Name = "写入配置WToolStripMenuItem"
        '
        '选项TToolStripMenuItem
        '
        Me.选项TToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.模块MToolStripMenuItem, Me.语言ToolStripMenuItem, Me.操作权限ToolStripMenuItem})
        Me.选项TToolStripMenuItem.Name = "选项TToolStripMenuItem"
        resources.ApplyResources(Me.选项TToolStripMenuItem, "选项TToolStripMenuItem")
        '
        '模块MToolStripMenuItem
        '
        Me.模块MToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HPD300ToolStripMenuItem2, Me.HVD300ToolStripMenuItem2, Me.HFT300ToolStripMenuItem2, Me.HOC300ToolStripMenuItem2})
        resources.ApplyResources(Me.模块MToolStripMenuItem, "模块MToolStripMenuItem")
        Me.模块MToolStripMenuItem.Name = "模块MToolStripMenuItem"
        '
        'HPD300ToolStripMenuItem2
        '
        Me.HPD300ToolStripMenuItem2.Name = "HPD300ToolStripMenuItem2"
        resources.ApplyResources(Me.HPD300ToolStripMenuItem2, "HPD300ToolStripMenuItem2")
        '
        'HVD300ToolStripMenuItem2
        '
        Me.HVD300ToolStripMenuItem2.Name = "HVD300ToolStripMenuItem2"
        resources.ApplyResources(Me.HVD300ToolStripMenuItem2, "HVD300ToolStripMenuItem2")
        '
        'HFT300ToolStripMenuItem2
        '
        Me.HFT300ToolStripMenuItem2.Name = "HFT300ToolStripMenuItem2"
        resources.ApplyResources(Me.HFT300ToolStripMenuItem2, "HFT300ToolStripMenuItem2")
        '
        'HOC300ToolStripMenuItem2
        '
        Me.HOC300ToolStripMenuItem2.Name = "HOC300ToolStripMenuItem2"
        resources.ApplyResources(Me.HOC300ToolStripMenuItem2, "HOC300ToolStripMenuItem2")
        '
        '语言ToolStripMenuItem
        '
        Me.语言ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.中文ToolStripMenuItem, Me.英文ToolStripMenuItem})
        Me.语言ToolStripMenuItem.Name = "语言ToolStripMenuItem"
        resources.ApplyResources(Me.语言ToolStripMenuItem, "语言ToolStripMenuItem")
        '
        '中文ToolStripMenuItem
        '
        Me.中文ToolStripMenuItem.Checked = True
        Me.中文ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.中文ToolStripMenuItem.Name = "中文ToolStripMenuItem"
        resources.ApplyResources(Me.中文ToolStripMenuItem, "中文ToolStripMenuItem")
        '
        '英文ToolStripMenuItem
        '
        Me.英文ToolStripMenuItem.Name = "英文ToolStripMenuItem"
        resources.ApplyResources(Me.英文ToolStripMenuItem, "英文ToolStripMenuItem")
        '
        '操作权限ToolStripMenuItem
        '
        Me.操作权限ToolStripMenuItem.Name = "操作权限ToolStripMenuItem"
        resources.ApplyResources(Me.操作权限ToolStripMenuItem, "操作权限ToolStripMenuItem")
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem, Me.ToolStripSeparator2, Me.检测更新ToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        resources.ApplyResources(Me.HelpMenu, "HelpMenu")
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        resources.ApplyResources(Me.ContentsToolStripMenuItem, "ContentsToolStripMenuItem")
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        '检测更新ToolStripMenuItem
        '
        Me.检测更新ToolStripMenuItem.Name = "检测更新ToolStripMenuItem"
        resources.ApplyResources(Me.检测更新ToolStripMenuItem, "检测更新ToolStripMenuItem")
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6})
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.Name = "StatusStrip"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        '
        'ToolStripStatusLabel2
        '
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel3
        '
        resources.ApplyResources(Me.ToolStripStatusLabel3, "ToolStripStatusLabel3")
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        '
        'ToolStripProgressBar1
        '
        resources.ApplyResources(Me.ToolStripProgressBar1, "ToolStripProgressBar1")
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        '
        'ToolStripStatusLabel5
        '
        resources.ApplyResources(Me.ToolStripStatusLabel5, "ToolStripStatusLabel5")
        Me.ToolStripStatusLabel5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.ActiveLinkColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.ToolStripStatusLabel6, "ToolStripStatusLabel6")
        Me.ToolStripStatusLabel6.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        '
        'TmrMain
        '
        Me.TmrMain.Interval = 10
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        resources.ApplyResources(Me.ToolStripLabel3, "ToolStripLabel3")
        '
        'ToolStripTextBox3
        '
        resources.ApplyResources(Me.ToolStripTextBox3, "ToolStripTextBox3")
        Me.ToolStripTextBox3.ForeColor = System.Drawing.Color.Red
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        resources.ApplyResources(Me.ToolStripLabel5, "ToolStripLabel5")
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ToolStripSplitButton1, "ToolStripSplitButton1")
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        resources.ApplyResources(Me.ToolStripButton7, "ToolStripButton7")
        Me.ToolStripButton7.Name = "ToolStripButton7"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        resources.ApplyResources(Me.ToolStripLabel4, "ToolStripLabel4")
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStripTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ToolStripTextBox4, "ToolStripTextBox4")
        Me.ToolStripTextBox4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.ReadOnly = True
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton2, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.ToolStripButton9, Me.ToolStripButton8, Me.ToolStripLabel3, Me.ToolStripTextBox3, Me.ToolStripLabel5, Me.ToolStripSplitButton1, Me.ToolStripButton7, Me.ToolStripLabel4, Me.ToolStripTextBox4})
        Me.ToolStrip.Name = "ToolStrip"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HPD300ToolStripMenuItem1, Me.HVD300ToolStripMenuItem1, Me.HFT300ToolStripMenuItem1, Me.HOC300ToolStripMenuItem1})
        resources.ApplyResources(Me.ToolStripSplitButton2, "ToolStripSplitButton2")
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        '
        'HPD300ToolStripMenuItem1
        '
        Me.HPD300ToolStripMenuItem1.Name = "HPD300ToolStripMenuItem1"
        resources.ApplyResources(Me.HPD300ToolStripMenuItem1, "HPD300ToolStripMenuItem1")
        '
        'HVD300ToolStripMenuItem1
        '
        Me.HVD300ToolStripMenuItem1.Name = "HVD300ToolStripMenuItem1"
        resources.ApplyResources(Me.HVD300ToolStripMenuItem1, "HVD300ToolStripMenuItem1")
        '
        'HFT300ToolStripMenuItem1
        '
        Me.HFT300ToolStripMenuItem1.Name = "HFT300ToolStripMenuItem1"
        resources.ApplyResources(Me.HFT300ToolStripMenuItem1, "HFT300ToolStripMenuItem1")
        '
        'HOC300ToolStripMenuItem1
        '
        Me.HOC300ToolStripMenuItem1.Name = "HOC300ToolStripMenuItem1"
        resources.ApplyResources(Me.HOC300ToolStripMenuItem1, "HOC300ToolStripMenuItem1")
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.OpenToolStripButton, "OpenToolStripButton")
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.SaveToolStripButton, "SaveToolStripButton")
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton9, "ToolStripButton9")
        Me.ToolStripButton9.Name = "ToolStripButton9"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton8, "ToolStripButton8")
        Me.ToolStripButton8.Name = "ToolStripButton8"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage配置选项)
        Me.TabControl1.Controls.Add(Me.TabPage校准数据)
        Me.TabControl1.Controls.Add(Me.TabPageHPD300)
        Me.TabControl1.Controls.Add(Me.TabPageHFT300)
        Me.TabControl1.Controls.Add(Me.TabPageHOC300)
        Me.TabControl1.Controls.Add(Me.TabPageHVD300)
        Me.TabControl1.Controls.Add(Me.TabPageModuleInf)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage配置选项
        '
        resources.ApplyResources(Me.TabPage配置选项, "TabPage配置选项")
        Me.TabPage配置选项.BackColor = System.Drawing.Color.Transparent
        Me.TabPage配置选项.Controls.Add(Me.Panel11)
        Me.TabPage配置选项.Name = "TabPage配置选项"
        Me.TabPage配置选项.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Controls.Add(Me.GroupBox1)
        Me.Panel11.Controls.Add(Me.GroupBox4)
        Me.Panel11.Controls.Add(Me.GroupBox6)
        Me.Panel11.Controls.Add(Me.GroupBox3)
        Me.Panel11.Name = "Panel11"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox9)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox9, "ComboBox9")
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Name = "ComboBox9"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Name = "Label18"
        '
        'NumericUpDown1
        '
        resources.ApplyResources(Me.NumericUpDown1, "NumericUpDown1")
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Name = "Label17"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Name = "Label16"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Sienna
        Me.Label10.Name = "Label10"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Name = "Label14"
        '
        'TrackBar1
        '
        resources.ApplyResources(Me.TrackBar1, "TrackBar1")
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Maximum = 254
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar1.Value = 1
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Name = "Label13"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel3)
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.NumericUpDown7)
        Me.Panel3.Controls.Add(Me.NumericUpDown8)
        Me.Panel3.Controls.Add(Me.TrackBar7)
        Me.Panel3.Controls.Add(Me.TrackBar8)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label56)
        Me.Panel3.Controls.Add(Me.Label55)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Name = "Label32"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.Sienna
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Name = "Label25"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.Sienna
        Me.Label28.Name = "Label28"
        '
        'TrackBar7
        '
        resources.ApplyResources(Me.TrackBar7, "TrackBar7")
        Me.TrackBar7.LargeChange = 1
        Me.TrackBar7.Maximum = 1000
        Me.TrackBar7.Minimum = 30
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar7.Value = 100
        '
        'TrackBar8
        '
        resources.ApplyResources(Me.TrackBar8, "TrackBar8")
        Me.TrackBar8.LargeChange = 1
        Me.TrackBar8.Maximum = 30000
        Me.TrackBar8.Minimum = 30
        Me.TrackBar8.Name = "TrackBar8"
        Me.TrackBar8.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar8.Value = 100
        '
        'NumericUpDown7
        '
        resources.ApplyResources(Me.NumericUpDown7, "NumericUpDown7")
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'NumericUpDown8
        '
        resources.ApplyResources(Me.NumericUpDown8, "NumericUpDown8")
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Name = "Label34"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Name = "Label35"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Name = "Label56"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Name = "Label55"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel16)
        Me.GroupBox6.Controls.Add(Me.Panel4)
        Me.GroupBox6.Controls.Add(Me.Panel45)
        Me.GroupBox6.Controls.Add(Me.Panel44)
        Me.GroupBox6.Controls.Add(Me.Panel43)
        Me.GroupBox6.Controls.Add(Me.CheckBox5)
        Me.GroupBox6.Controls.Add(Me.CheckBox2)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.Label41)
        Me.Panel16.Controls.Add(Me.Label42)
        Me.Panel16.Controls.Add(Me.TrackBar10)
        Me.Panel16.Controls.Add(Me.NumericUpDown16)
        Me.Panel16.Controls.Add(Me.Label43)
        Me.Panel16.Controls.Add(Me.Label44)
        resources.ApplyResources(Me.Panel16, "Panel16")
        Me.Panel16.Name = "Panel16"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.Sienna
        Me.Label41.Name = "Label41"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Name = "Label42"
        '
        'TrackBar10
        '
        resources.ApplyResources(Me.TrackBar10, "TrackBar10")
        Me.TrackBar10.LargeChange = 1
        Me.TrackBar10.Maximum = 600
        Me.TrackBar10.Name = "TrackBar10"
        Me.TrackBar10.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar10.Value = 10
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.DecimalPlaces = 1
        resources.ApplyResources(Me.NumericUpDown16, "NumericUpDown16")
        Me.NumericUpDown16.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown16.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Name = "Label43"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Name = "Label44"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.Label39)
        Me.Panel4.Controls.Add(Me.TrackBar9)
        Me.Panel4.Controls.Add(Me.NumericUpDown17)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.Label37)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.Sienna
        Me.Label40.Name = "Label40"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Name = "Label39"
        '
        'TrackBar9
        '
        resources.ApplyResources(Me.TrackBar9, "TrackBar9")
        Me.TrackBar9.LargeChange = 1
        Me.TrackBar9.Maximum = 100
        Me.TrackBar9.Name = "TrackBar9"
        Me.TrackBar9.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar9.Value = 10
        '
        'NumericUpDown17
        '
        resources.ApplyResources(Me.NumericUpDown17, "NumericUpDown17")
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Name = "Label38"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Name = "Label37"
        '
        'Panel45
        '
        Me.Panel45.Controls.Add(Me.TrackBar5)
        Me.Panel45.Controls.Add(Me.Label20)
        Me.Panel45.Controls.Add(Me.NumericUpDown5)
        Me.Panel45.Controls.Add(Me.Label53)
        Me.Panel45.Controls.Add(Me.Label23)
        Me.Panel45.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.Panel45, "Panel45")
        Me.Panel45.Name = "Panel45"
        '
        'TrackBar5
        '
        resources.ApplyResources(Me.TrackBar5, "TrackBar5")
        Me.TrackBar5.LargeChange = 1
        Me.TrackBar5.Maximum = 4000
        Me.TrackBar5.Minimum = 100
        Me.TrackBar5.Name = "TrackBar5"
        Me.TrackBar5.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar5.Value = 500
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Name = "Label20"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.DecimalPlaces = 1
        resources.ApplyResources(Me.NumericUpDown5, "NumericUpDown5")
        Me.NumericUpDown5.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {4000, 0, 0, 65536})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {100, 0, 0, 65536})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Value = New Decimal(New Integer() {500, 0, 0, 65536})
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Name = "Label53"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Sienna
        Me.Label23.Name = "Label23"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Name = "Label7"
        '
        'Panel44
        '
        Me.Panel44.Controls.Add(Me.Label51)
        Me.Panel44.Controls.Add(Me.Label22)
        Me.Panel44.Controls.Add(Me.Label9)
        Me.Panel44.Controls.Add(Me.TrackBar6)
        Me.Panel44.Controls.Add(Me.NumericUpDown6)
        Me.Panel44.Controls.Add(Me.Label27)
        resources.ApplyResources(Me.Panel44, "Panel44")
        Me.Panel44.Name = "Panel44"
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Name = "Label51"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Name = "Label22"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Sienna
        Me.Label9.Name = "Label9"
        '
        'TrackBar6
        '
        resources.ApplyResources(Me.TrackBar6, "TrackBar6")
        Me.TrackBar6.LargeChange = 1
        Me.TrackBar6.Maximum = 30000
        Me.TrackBar6.Minimum = 30
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar6.Value = 380
        '
        'NumericUpDown6
        '
        resources.ApplyResources(Me.NumericUpDown6, "NumericUpDown6")
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.NumericUpDown6.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Name = "Label27"
        '
        'Panel43
        '
        Me.Panel43.Controls.Add(Me.ComboBox1)
        Me.Panel43.Controls.Add(Me.Label24)
        resources.ApplyResources(Me.Panel43, "Panel43")
        Me.Panel43.Name = "Panel43"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Name = "Label24"
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.ForeColor = System.Drawing.Color.Black
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel7)
        Me.GroupBox3.Controls.Add(Me.Panel5)
        Me.GroupBox3.Controls.Add(Me.Panel6)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.NumericUpDown2)
        Me.Panel7.Controls.Add(Me.Label30)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.TrackBar2)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Controls.Add(Me.Label21)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'TrackBar2
        '
        resources.ApplyResources(Me.TrackBar2, "TrackBar2")
        Me.TrackBar2.LargeChange = 1
        Me.TrackBar2.Maximum = 6000
        Me.TrackBar2.Minimum = 5
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar2.Value = 500
        '
        'NumericUpDown2
        '
        resources.ApplyResources(Me.NumericUpDown2, "NumericUpDown2")
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {6000, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Sienna
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Name = "Label21"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.NumericUpDown3)
        Me.Panel5.Controls.Add(Me.Label29)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.TrackBar3)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'TrackBar3
        '
        resources.ApplyResources(Me.TrackBar3, "TrackBar3")
        Me.TrackBar3.LargeChange = 1
        Me.TrackBar3.Maximum = 6000
        Me.TrackBar3.Minimum = 5
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar3.Value = 500
        '
        'NumericUpDown3
        '
        resources.ApplyResources(Me.NumericUpDown3, "NumericUpDown3")
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {6000, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Sienna
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Name = "Label8"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.TrackBar4)
        Me.Panel6.Controls.Add(Me.NumericUpDown4)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Controls.Add(Me.Label33)
        Me.Panel6.Controls.Add(Me.Label19)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'TrackBar4
        '
        resources.ApplyResources(Me.TrackBar4, "TrackBar4")
        Me.TrackBar4.LargeChange = 1
        Me.TrackBar4.Maximum = 6000
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar4.Value = 500
        '
        'NumericUpDown4
        '
        resources.ApplyResources(Me.NumericUpDown4, "NumericUpDown4")
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {6000, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Name = "Label33"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Sienna
        Me.Label19.Name = "Label19"
        '
        'TabPage校准数据
        '
        Me.TabPage校准数据.BackColor = System.Drawing.Color.Transparent
        Me.TabPage校准数据.Controls.Add(Me.FlowLayoutPanel2)
        resources.ApplyResources(Me.TabPage校准数据, "TabPage校准数据")
        Me.TabPage校准数据.Name = "TabPage校准数据"
        Me.TabPage校准数据.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2
        '
        resources.ApplyResources(Me.FlowLayoutPanel2, "FlowLayoutPanel2")
        Me.FlowLayoutPanel2.Controls.Add(Me.GroupBox16)
        Me.FlowLayoutPanel2.Controls.Add(Me.GroupBox17)
        Me.FlowLayoutPanel2.Controls.Add(Me.GroupBox19)
        Me.FlowLayoutPanel2.Controls.Add(Me.GroupBox5)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Button29)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown9)
        Me.GroupBox16.Controls.Add(Me.Button4)
        Me.GroupBox16.Controls.Add(Me.Label93)
        Me.GroupBox16.Controls.Add(Me.Label94)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown10)
        Me.GroupBox16.Controls.Add(Me.Button5)
        Me.GroupBox16.Controls.Add(Me.Label95)
        Me.GroupBox16.Controls.Add(Me.Label96)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown21)
        Me.GroupBox16.Controls.Add(Me.Button46)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown22)
        Me.GroupBox16.Controls.Add(Me.Button47)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown23)
        Me.GroupBox16.Controls.Add(Me.Button48)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown11)
        Me.GroupBox16.Controls.Add(Me.Button6)
        Me.GroupBox16.Controls.Add(Me.Label97)
        Me.GroupBox16.Controls.Add(Me.Label98)
        Me.GroupBox16.Controls.Add(Me.Label99)
        Me.GroupBox16.Controls.Add(Me.Label100)
        Me.GroupBox16.Controls.Add(Me.Label101)
        Me.GroupBox16.Controls.Add(Me.Label102)
        Me.GroupBox16.Controls.Add(Me.Label103)
        Me.GroupBox16.Controls.Add(Me.Label104)
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        '
        'Button29
        '
        resources.ApplyResources(Me.Button29, "Button29")
        Me.Button29.ForeColor = System.Drawing.Color.Black
        Me.Button29.Name = "Button29"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'NumericUpDown9
        '
        resources.ApplyResources(Me.NumericUpDown9, "NumericUpDown9")
        Me.NumericUpDown9.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown9.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.ForeColor = System.Drawing.Color.Purple
        Me.Label93.Name = "Label93"
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label94.Name = "Label94"
        '
        'NumericUpDown10
        '
        resources.ApplyResources(Me.NumericUpDown10, "NumericUpDown10")
        Me.NumericUpDown10.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown10.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.ForeColor = System.Drawing.Color.Purple
        Me.Label95.Name = "Label95"
        '
        'Label96
        '
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Name = "Label96"
        '
        'NumericUpDown21
        '
        resources.ApplyResources(Me.NumericUpDown21, "NumericUpDown21")
        Me.NumericUpDown21.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown21.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown21.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Button46
        '
        resources.ApplyResources(Me.Button46, "Button46")
        Me.Button46.ForeColor = System.Drawing.Color.Black
        Me.Button46.Name = "Button46"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'NumericUpDown22
        '
        resources.ApplyResources(Me.NumericUpDown22, "NumericUpDown22")
        Me.NumericUpDown22.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown22.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown22.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Button47
        '
        resources.ApplyResources(Me.Button47, "Button47")
        Me.Button47.ForeColor = System.Drawing.Color.Black
        Me.Button47.Name = "Button47"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'NumericUpDown23
        '
        resources.ApplyResources(Me.NumericUpDown23, "NumericUpDown23")
        Me.NumericUpDown23.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown23.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown23.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Value = New Decimal(New Integer() {380, 0, 0, 0})
        '
        'Button48
        '
        resources.ApplyResources(Me.Button48, "Button48")
        Me.Button48.ForeColor = System.Drawing.Color.Black
        Me.Button48.Name = "Button48"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'NumericUpDown11
        '
        resources.ApplyResources(Me.NumericUpDown11, "NumericUpDown11")
        Me.NumericUpDown11.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown11.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Value = New Decimal(New Integer() {220, 0, 0, 0})
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label97
        '
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label97.Name = "Label97"
        '
        'Label98
        '
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.ForeColor = System.Drawing.Color.Purple
        Me.Label98.Name = "Label98"
        '
        'Label99
        '
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label99.Name = "Label99"
        '
        'Label100
        '
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.ForeColor = System.Drawing.Color.Purple
        Me.Label100.Name = "Label100"
        '
        'Label101
        '
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label101.Name = "Label101"
        '
        'Label102
        '
        resources.ApplyResources(Me.Label102, "Label102")
        Me.Label102.ForeColor = System.Drawing.Color.Purple
        Me.Label102.Name = "Label102"
        '
        'Label103
        '
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.ForeColor = System.Drawing.Color.Purple
        Me.Label103.Name = "Label103"
        '
        'Label104
        '
        resources.ApplyResources(Me.Label104, "Label104")
        Me.Label104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label104.Name = "Label104"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Button30)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown12)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown13)
        Me.GroupBox17.Controls.Add(Me.Button43)
        Me.GroupBox17.Controls.Add(Me.Button7)
        Me.GroupBox17.Controls.Add(Me.Label105)
        Me.GroupBox17.Controls.Add(Me.Label106)
        Me.GroupBox17.Controls.Add(Me.Label107)
        Me.GroupBox17.Controls.Add(Me.Label108)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown14)
        Me.GroupBox17.Controls.Add(Me.Button8)
        Me.GroupBox17.Controls.Add(Me.Label109)
        Me.GroupBox17.Controls.Add(Me.Label110)
        Me.GroupBox17.Controls.Add(Me.NumericUpDown15)
        Me.GroupBox17.Controls.Add(Me.Button9)
        Me.GroupBox17.Controls.Add(Me.Label111)
        Me.GroupBox17.Controls.Add(Me.Label112)
        resources.ApplyResources(Me.GroupBox17, "GroupBox17")
        Me.GroupBox17.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabStop = False
        '
        'Button30
        '
        resources.ApplyResources(Me.Button30, "Button30")
        Me.Button30.ForeColor = System.Drawing.Color.Black
        Me.Button30.Name = "Button30"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.DecimalPlaces = 1
        resources.ApplyResources(Me.NumericUpDown12, "NumericUpDown12")
        Me.NumericUpDown12.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown12.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown12.Name = "NumericUpDown12"
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.DecimalPlaces = 1
        resources.ApplyResources(Me.NumericUpDown13, "NumericUpDown13")
        Me.NumericUpDown13.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown13.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown13.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown13.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Button43
        '
        resources.ApplyResources(Me.Button43, "Button43")
        Me.Button43.ForeColor = System.Drawing.Color.Black
        Me.Button43.Name = "Button43"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label105
        '
        resources.ApplyResources(Me.Label105, "Label105")
        Me.Label105.ForeColor = System.Drawing.Color.Purple
        Me.Label105.Name = "Label105"
        '
        'Label106
        '
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.ForeColor = System.Drawing.Color.Purple
        Me.Label106.Name = "Label106"
        '
        'Label107
        '
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label107.Name = "Label107"
        '
        'Label108
        '
        resources.ApplyResources(Me.Label108, "Label108")
        Me.Label108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label108.Name = "Label108"
        '
        'NumericUpDown14
        '
        Me.NumericUpDown14.DecimalPlaces = 1
        resources.ApplyResources(Me.NumericUpDown14, "NumericUpDown14")
        Me.NumericUpDown14.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown14.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown14.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown14.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label109
        '
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.ForeColor = System.Drawing.Color.Purple
        Me.Label109.Name = "Label109"
        '
        'Label110
        '
        resources.ApplyResources(Me.Label110, "Label110")
        Me.Label110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label110.Name = "Label110"
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.DecimalPlaces = 1
        resources.ApplyResources(Me.NumericUpDown15, "NumericUpDown15")
        Me.NumericUpDown15.ForeColor = System.Drawing.Color.Green
        Me.NumericUpDown15.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown15.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown15.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Button9
        '
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.ForeColor = System.Drawing.Color.Black
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label111
        '
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.ForeColor = System.Drawing.Color.Purple
        Me.Label111.Name = "Label111"
        '
        'Label112
        '
        resources.ApplyResources(Me.Label112, "Label112")
        Me.Label112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label112.Name = "Label112"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label118)
        Me.GroupBox19.Controls.Add(Me.Label119)
        Me.GroupBox19.Controls.Add(Me.Label120)
        Me.GroupBox19.Controls.Add(Me.Button12)
        Me.GroupBox19.Controls.Add(Me.Button13)
        Me.GroupBox19.Controls.Add(Me.Button14)
        Me.GroupBox19.Controls.Add(Me.Button23)
        Me.GroupBox19.Controls.Add(Me.Button40)
        Me.GroupBox19.Controls.Add(Me.Button41)
        Me.GroupBox19.Controls.Add(Me.Button42)
        Me.GroupBox19.Controls.Add(Me.Label121)
        Me.GroupBox19.Controls.Add(Me.Label122)
        Me.GroupBox19.Controls.Add(Me.Label123)
        Me.GroupBox19.Controls.Add(Me.Label126)
        Me.GroupBox19.Controls.Add(Me.Label127)
        Me.GroupBox19.Controls.Add(Me.Label128)
        resources.ApplyResources(Me.GroupBox19, "GroupBox19")
        Me.GroupBox19.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.TabStop = False
        '
        'Label118
        '
        resources.ApplyResources(Me.Label118, "Label118")
        Me.Label118.ForeColor = System.Drawing.Color.Green
        Me.Label118.Name = "Label118"
        '
        'Label119
        '
        resources.ApplyResources(Me.Label119, "Label119")
        Me.Label119.ForeColor = System.Drawing.Color.Green
        Me.Label119.Name = "Label119"
        '
        'Label120
        '
        resources.ApplyResources(Me.Label120, "Label120")
        Me.Label120.ForeColor = System.Drawing.Color.Green
        Me.Label120.Name = "Label120"
        '
        'Button12
        '
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Name = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.Name = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.Name = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button23
        '
        resources.ApplyResources(Me.Button23, "Button23")
        Me.Button23.Name = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button40
        '
        resources.ApplyResources(Me.Button40, "Button40")
        Me.Button40.Name = "Button40"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button41
        '
        resources.ApplyResources(Me.Button41, "Button41")
        Me.Button41.Name = "Button41"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button42
        '
        resources.ApplyResources(Me.Button42, "Button42")
        Me.Button42.ForeColor = System.Drawing.Color.Black
        Me.Button42.Name = "Button42"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Label121
        '
        resources.ApplyResources(Me.Label121, "Label121")
        Me.Label121.ForeColor = System.Drawing.Color.Purple
        Me.Label121.Name = "Label121"
        '
        'Label122
        '
        resources.ApplyResources(Me.Label122, "Label122")
        Me.Label122.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label122.Name = "Label122"
        '
        'Label123
        '
        resources.ApplyResources(Me.Label123, "Label123")
        Me.Label123.ForeColor = System.Drawing.Color.Purple
        Me.Label123.Name = "Label123"
        '
        'Label126
        '
        resources.ApplyResources(Me.Label126, "Label126")
        Me.Label126.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label126.Name = "Label126"
        '
        'Label127
        '
        resources.ApplyResources(Me.Label127, "Label127")
        Me.Label127.ForeColor = System.Drawing.Color.Purple
        Me.Label127.Name = "Label127"
        '
        'Label128
        '
        resources.ApplyResources(Me.Label128, "Label128")
        Me.Label128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label128.Name = "Label128"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.ModuleNameComboBox)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Button2
        '
        Me.Button2.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Name = "Label36"
        '
        'ModuleNameComboBox
        '
        resources.ApplyResources(Me.ModuleNameComboBox, "ModuleNameComboBox")
        Me.ModuleNameComboBox.FormattingEnabled = True
        Me.ModuleNameComboBox.Items.AddRange(New Object() {resources.GetString("ModuleNameComboBox.Items"), resources.GetString("ModuleNameComboBox.Items1"), resources.GetString("ModuleNameComboBox.Items2"), resources.GetString("ModuleNameComboBox.Items3")})
        Me.ModuleNameComboBox.Name = "ModuleNameComboBox"
        '
        'TabPageHPD300
        '
        Me.TabPageHPD300.Controls.Add(Me.Panel12)
        resources.ApplyResources(Me.TabPageHPD300, "TabPageHPD300")
        Me.TabPageHPD300.Name = "TabPageHPD300"
        Me.TabPageHPD300.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Controls.Add(Me.GroupBox20)
        Me.Panel12.Controls.Add(Me.GroupBox30)
        Me.Panel12.Name = "Panel12"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.GroupBox32)
        Me.GroupBox20.Controls.Add(Me.GroupBox31)
        Me.GroupBox20.Controls.Add(Me.GroupBox21)
        Me.GroupBox20.Controls.Add(Me.GroupBox22)
        Me.GroupBox20.Controls.Add(Me.GroupBox23)
        Me.GroupBox20.Controls.Add(Me.GroupBox25)
        Me.GroupBox20.Controls.Add(Me.GroupBox26)
        Me.GroupBox20.Controls.Add(Me.GroupBox27)
        resources.ApplyResources(Me.GroupBox20, "GroupBox20")
        Me.GroupBox20.ForeColor = System.Drawing.Color.Black
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.TabStop = False
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.Label275)
        Me.GroupBox32.Controls.Add(Me.Label276)
        Me.GroupBox32.Controls.Add(Me.Label277)
        Me.GroupBox32.Controls.Add(Me.Label278)
        Me.GroupBox32.Controls.Add(Me.Label279)
        Me.GroupBox32.Controls.Add(Me.Label280)
        resources.ApplyResources(Me.GroupBox32, "GroupBox32")
        Me.GroupBox32.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.TabStop = False
        '
        'Label275
        '
        Me.Label275.BackColor = System.Drawing.Color.Khaki
        Me.Label275.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label275, "Label275")
        Me.Label275.ForeColor = System.Drawing.Color.Black
        Me.Label275.Name = "Label275"
        '
        'Label276
        '
        Me.Label276.BackColor = System.Drawing.Color.Khaki
        Me.Label276.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label276, "Label276")
        Me.Label276.ForeColor = System.Drawing.Color.Black
        Me.Label276.Name = "Label276"
        '
        'Label277
        '
        resources.ApplyResources(Me.Label277, "Label277")
        Me.Label277.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label277.Name = "Label277"
        '
        'Label278
        '
        resources.ApplyResources(Me.Label278, "Label278")
        Me.Label278.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label278.Name = "Label278"
        '
        'Label279
        '
        resources.ApplyResources(Me.Label279, "Label279")
        Me.Label279.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label279.Name = "Label279"
        '
        'Label280
        '
        Me.Label280.BackColor = System.Drawing.Color.Khaki
        Me.Label280.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label280, "Label280")
        Me.Label280.ForeColor = System.Drawing.Color.Black
        Me.Label280.Name = "Label280"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.Panel_HPD_PT_Group2)
        Me.GroupBox31.Controls.Add(Me.Panel_HPD_PT_Group1)
        resources.ApplyResources(Me.GroupBox31, "GroupBox31")
        Me.GroupBox31.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.TabStop = False
        '
        'Panel_HPD_PT_Group2
        '
        Me.Panel_HPD_PT_Group2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_HPD_PT_Group2.Controls.Add(Me.Label_HPD_PT3)
        Me.Panel_HPD_PT_Group2.Controls.Add(Me.Label_HPD_PT4)
        Me.Panel_HPD_PT_Group2.Controls.Add(Me.Label_HPD_PT3_Value)
        Me.Panel_HPD_PT_Group2.Controls.Add(Me.Label_HPD_PT4_Value)
        resources.ApplyResources(Me.Panel_HPD_PT_Group2, "Panel_HPD_PT_Group2")
        Me.Panel_HPD_PT_Group2.Name = "Panel_HPD_PT_Group2"
        '
        'Label_HPD_PT3
        '
        resources.ApplyResources(Me.Label_HPD_PT3, "Label_HPD_PT3")
        Me.Label_HPD_PT3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HPD_PT3.Name = "Label_HPD_PT3"
        '
        'Label_HPD_PT4
        '
        resources.ApplyResources(Me.Label_HPD_PT4, "Label_HPD_PT4")
        Me.Label_HPD_PT4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HPD_PT4.Name = "Label_HPD_PT4"
        '
        'Label_HPD_PT3_Value
        '
        Me.Label_HPD_PT3_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HPD_PT3_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_HPD_PT3_Value.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Label_HPD_PT3_Value, "Label_HPD_PT3_Value")
        Me.Label_HPD_PT3_Value.Name = "Label_HPD_PT3_Value"
        '
        'Label_HPD_PT4_Value
        '
        Me.Label_HPD_PT4_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HPD_PT4_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_HPD_PT4_Value.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Label_HPD_PT4_Value, "Label_HPD_PT4_Value")
        Me.Label_HPD_PT4_Value.Name = "Label_HPD_PT4_Value"
        '
        'Panel_HPD_PT_Group1
        '
        Me.Panel_HPD_PT_Group1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_HPD_PT_Group1.Controls.Add(Me.Label_HPD_PT1_Value)
        Me.Panel_HPD_PT_Group1.Controls.Add(Me.Label_HPD_PT2_Value)
        Me.Panel_HPD_PT_Group1.Controls.Add(Me.Label_HPD_PT1)
        Me.Panel_HPD_PT_Group1.Controls.Add(Me.Label_HPD_PT2)
        resources.ApplyResources(Me.Panel_HPD_PT_Group1, "Panel_HPD_PT_Group1")
        Me.Panel_HPD_PT_Group1.Name = "Panel_HPD_PT_Group1"
        '
        'Label_HPD_PT1_Value
        '
        Me.Label_HPD_PT1_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HPD_PT1_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HPD_PT1_Value, "Label_HPD_PT1_Value")
        Me.Label_HPD_PT1_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HPD_PT1_Value.Name = "Label_HPD_PT1_Value"
        '
        'Label_HPD_PT2_Value
        '
        Me.Label_HPD_PT2_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HPD_PT2_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HPD_PT2_Value, "Label_HPD_PT2_Value")
        Me.Label_HPD_PT2_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HPD_PT2_Value.Name = "Label_HPD_PT2_Value"
        '
        'Label_HPD_PT1
        '
        resources.ApplyResources(Me.Label_HPD_PT1, "Label_HPD_PT1")
        Me.Label_HPD_PT1.CausesValidation = False
        Me.Label_HPD_PT1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HPD_PT1.Name = "Label_HPD_PT1"
        '
        'Label_HPD_PT2
        '
        resources.ApplyResources(Me.Label_HPD_PT2, "Label_HPD_PT2")
        Me.Label_HPD_PT2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HPD_PT2.Name = "Label_HPD_PT2"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label141)
        Me.GroupBox21.Controls.Add(Me.Label142)
        resources.ApplyResources(Me.GroupBox21, "GroupBox21")
        Me.GroupBox21.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.TabStop = False
        '
        'Label141
        '
        Me.Label141.BackColor = System.Drawing.Color.Khaki
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label141, "Label141")
        Me.Label141.ForeColor = System.Drawing.Color.Black
        Me.Label141.Name = "Label141"
        '
        'Label142
        '
        resources.ApplyResources(Me.Label142, "Label142")
        Me.Label142.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label142.Name = "Label142"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label187)
        Me.GroupBox22.Controls.Add(Me.Label188)
        Me.GroupBox22.Controls.Add(Me.Label189)
        Me.GroupBox22.Controls.Add(Me.Label190)
        Me.GroupBox22.Controls.Add(Me.Label191)
        Me.GroupBox22.Controls.Add(Me.Label192)
        Me.GroupBox22.Controls.Add(Me.Label193)
        Me.GroupBox22.Controls.Add(Me.Label194)
        Me.GroupBox22.Controls.Add(Me.Label195)
        Me.GroupBox22.Controls.Add(Me.Label196)
        Me.GroupBox22.Controls.Add(Me.Label197)
        Me.GroupBox22.Controls.Add(Me.Label199)
        Me.GroupBox22.Controls.Add(Me.Label200)
        Me.GroupBox22.Controls.Add(Me.Label201)
        resources.ApplyResources(Me.GroupBox22, "GroupBox22")
        Me.GroupBox22.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.TabStop = False
        '
        'Label187
        '
        resources.ApplyResources(Me.Label187, "Label187")
        Me.Label187.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label187.Name = "Label187"
        '
        'Label188
        '
        Me.Label188.BackColor = System.Drawing.Color.Khaki
        Me.Label188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label188, "Label188")
        Me.Label188.ForeColor = System.Drawing.Color.Black
        Me.Label188.Name = "Label188"
        '
        'Label189
        '
        Me.Label189.BackColor = System.Drawing.Color.Khaki
        Me.Label189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label189, "Label189")
        Me.Label189.ForeColor = System.Drawing.Color.Black
        Me.Label189.Name = "Label189"
        '
        'Label190
        '
        Me.Label190.BackColor = System.Drawing.Color.Khaki
        Me.Label190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label190, "Label190")
        Me.Label190.ForeColor = System.Drawing.Color.Black
        Me.Label190.Name = "Label190"
        '
        'Label191
        '
        resources.ApplyResources(Me.Label191, "Label191")
        Me.Label191.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label191.Name = "Label191"
        '
        'Label192
        '
        resources.ApplyResources(Me.Label192, "Label192")
        Me.Label192.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label192.Name = "Label192"
        '
        'Label193
        '
        Me.Label193.BackColor = System.Drawing.Color.Khaki
        Me.Label193.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label193, "Label193")
        Me.Label193.ForeColor = System.Drawing.Color.Black
        Me.Label193.Name = "Label193"
        '
        'Label194
        '
        Me.Label194.BackColor = System.Drawing.Color.Khaki
        Me.Label194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label194, "Label194")
        Me.Label194.ForeColor = System.Drawing.Color.Black
        Me.Label194.Name = "Label194"
        '
        'Label195
        '
        resources.ApplyResources(Me.Label195, "Label195")
        Me.Label195.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label195.Name = "Label195"
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.Color.Khaki
        Me.Label196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label196, "Label196")
        Me.Label196.ForeColor = System.Drawing.Color.Black
        Me.Label196.Name = "Label196"
        '
        'Label197
        '
        resources.ApplyResources(Me.Label197, "Label197")
        Me.Label197.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label197.Name = "Label197"
        '
        'Label199
        '
        resources.ApplyResources(Me.Label199, "Label199")
        Me.Label199.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label199.Name = "Label199"
        '
        'Label200
        '
        Me.Label200.BackColor = System.Drawing.Color.Khaki
        Me.Label200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label200, "Label200")
        Me.Label200.ForeColor = System.Drawing.Color.Black
        Me.Label200.Name = "Label200"
        '
        'Label201
        '
        resources.ApplyResources(Me.Label201, "Label201")
        Me.Label201.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label201.Name = "Label201"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label203)
        Me.GroupBox23.Controls.Add(Me.Label204)
        resources.ApplyResources(Me.GroupBox23, "GroupBox23")
        Me.GroupBox23.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.TabStop = False
        '
        'Label203
        '
        Me.Label203.BackColor = System.Drawing.Color.Khaki
        Me.Label203.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label203, "Label203")
        Me.Label203.ForeColor = System.Drawing.Color.Black
        Me.Label203.Name = "Label203"
        '
        'Label204
        '
        resources.ApplyResources(Me.Label204, "Label204")
        Me.Label204.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label204.Name = "Label204"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.Label235)
        Me.GroupBox25.Controls.Add(Me.Label236)
        resources.ApplyResources(Me.GroupBox25, "GroupBox25")
        Me.GroupBox25.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.TabStop = False
        '
        'Label235
        '
        Me.Label235.BackColor = System.Drawing.Color.Khaki
        Me.Label235.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label235, "Label235")
        Me.Label235.ForeColor = System.Drawing.Color.Black
        Me.Label235.Name = "Label235"
        '
        'Label236
        '
        resources.ApplyResources(Me.Label236, "Label236")
        Me.Label236.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label236.Name = "Label236"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Label238)
        Me.GroupBox26.Controls.Add(Me.Label239)
        Me.GroupBox26.Controls.Add(Me.Label240)
        Me.GroupBox26.Controls.Add(Me.Label241)
        Me.GroupBox26.Controls.Add(Me.Label242)
        Me.GroupBox26.Controls.Add(Me.Label243)
        resources.ApplyResources(Me.GroupBox26, "GroupBox26")
        Me.GroupBox26.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.TabStop = False
        '
        'Label238
        '
        Me.Label238.BackColor = System.Drawing.Color.Khaki
        Me.Label238.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label238, "Label238")
        Me.Label238.ForeColor = System.Drawing.Color.Black
        Me.Label238.Name = "Label238"
        '
        'Label239
        '
        Me.Label239.BackColor = System.Drawing.Color.Khaki
        Me.Label239.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label239, "Label239")
        Me.Label239.ForeColor = System.Drawing.Color.Black
        Me.Label239.Name = "Label239"
        '
        'Label240
        '
        resources.ApplyResources(Me.Label240, "Label240")
        Me.Label240.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label240.Name = "Label240"
        '
        'Label241
        '
        resources.ApplyResources(Me.Label241, "Label241")
        Me.Label241.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label241.Name = "Label241"
        '
        'Label242
        '
        resources.ApplyResources(Me.Label242, "Label242")
        Me.Label242.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label242.Name = "Label242"
        '
        'Label243
        '
        Me.Label243.BackColor = System.Drawing.Color.Khaki
        Me.Label243.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label243, "Label243")
        Me.Label243.ForeColor = System.Drawing.Color.Black
        Me.Label243.Name = "Label243"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label244)
        Me.GroupBox27.Controls.Add(Me.Label250)
        resources.ApplyResources(Me.GroupBox27, "GroupBox27")
        Me.GroupBox27.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.TabStop = False
        '
        'Label244
        '
        resources.ApplyResources(Me.Label244, "Label244")
        Me.Label244.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label244.Name = "Label244"
        '
        'Label250
        '
        Me.Label250.BackColor = System.Drawing.Color.Khaki
        Me.Label250.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label250, "Label250")
        Me.Label250.ForeColor = System.Drawing.Color.Black
        Me.Label250.Name = "Label250"
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Panel30)
        Me.GroupBox30.Controls.Add(Me.Panel32)
        Me.GroupBox30.Controls.Add(Me.Panel41)
        resources.ApplyResources(Me.GroupBox30, "GroupBox30")
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.TabStop = False
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.Label186)
        Me.Panel30.Controls.Add(Me.PictureBox21)
        resources.ApplyResources(Me.Panel30, "Panel30")
        Me.Panel30.Name = "Panel30"
        '
        'Label186
        '
        resources.ApplyResources(Me.Label186, "Label186")
        Me.Label186.ForeColor = System.Drawing.Color.Black
        Me.Label186.Name = "Label186"
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox21, "PictureBox21")
        Me.PictureBox21.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox21.Image = My.Resources.Resources.ULight
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.TabStop = False
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.Label252)
        Me.Panel32.Controls.Add(Me.PictureBox32)
        resources.ApplyResources(Me.Panel32, "Panel32")
        Me.Panel32.Name = "Panel32"
        '
        'Label252
        '
        resources.ApplyResources(Me.Label252, "Label252")
        Me.Label252.ForeColor = System.Drawing.Color.Black
        Me.Label252.Name = "Label252"
        '
        'PictureBox32
        '
        Me.PictureBox32.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox32, "PictureBox32")
        Me.PictureBox32.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox32.Image = My.Resources.Resources.ULight
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.TabStop = False
        '
        'Panel41
        '
        Me.Panel41.Controls.Add(Me.Label261)
        Me.Panel41.Controls.Add(Me.PictureBox33)
        resources.ApplyResources(Me.Panel41, "Panel41")
        Me.Panel41.Name = "Panel41"
        '
        'Label261
        '
        resources.ApplyResources(Me.Label261, "Label261")
        Me.Label261.ForeColor = System.Drawing.Color.Black
        Me.Label261.Name = "Label261"
        '
        'PictureBox33
        '
        Me.PictureBox33.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox33, "PictureBox33")
        Me.PictureBox33.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox33.Image = My.Resources.Resources.ULight
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.TabStop = False
        '
        'TabPageHFT300
        '
        Me.TabPageHFT300.Controls.Add(Me.Panel13)
        resources.ApplyResources(Me.TabPageHFT300, "TabPageHFT300")
        Me.TabPageHFT300.Name = "TabPageHFT300"
        Me.TabPageHFT300.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Controls.Add(Me.GroupBox28)
        Me.Panel13.Controls.Add(Me.GroupBox49)
        Me.Panel13.Name = "Panel13"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.GroupBox_HFT_PT)
        Me.GroupBox28.Controls.Add(Me.GroupBox50)
        resources.ApplyResources(Me.GroupBox28, "GroupBox28")
        Me.GroupBox28.ForeColor = System.Drawing.Color.Black
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.TabStop = False
        '
        'GroupBox_HFT_PT
        '
        Me.GroupBox_HFT_PT.Controls.Add(Me.Panel2)
        Me.GroupBox_HFT_PT.Controls.Add(Me.Panel8)
        resources.ApplyResources(Me.GroupBox_HFT_PT, "GroupBox_HFT_PT")
        Me.GroupBox_HFT_PT.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_HFT_PT.Name = "GroupBox_HFT_PT"
        Me.GroupBox_HFT_PT.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label_HFT_PT3)
        Me.Panel2.Controls.Add(Me.Label_HFT_PT4)
        Me.Panel2.Controls.Add(Me.Label_HFT_PT3_Value)
        Me.Panel2.Controls.Add(Me.Label_HFT_PT4_Value)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label_HFT_PT3
        '
        resources.ApplyResources(Me.Label_HFT_PT3, "Label_HFT_PT3")
        Me.Label_HFT_PT3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HFT_PT3.Name = "Label_HFT_PT3"
        '
        'Label_HFT_PT4
        '
        resources.ApplyResources(Me.Label_HFT_PT4, "Label_HFT_PT4")
        Me.Label_HFT_PT4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HFT_PT4.Name = "Label_HFT_PT4"
        '
        'Label_HFT_PT3_Value
        '
        Me.Label_HFT_PT3_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HFT_PT3_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_HFT_PT3_Value.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Label_HFT_PT3_Value, "Label_HFT_PT3_Value")
        Me.Label_HFT_PT3_Value.Name = "Label_HFT_PT3_Value"
        '
        'Label_HFT_PT4_Value
        '
        Me.Label_HFT_PT4_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HFT_PT4_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_HFT_PT4_Value.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Label_HFT_PT4_Value, "Label_HFT_PT4_Value")
        Me.Label_HFT_PT4_Value.Name = "Label_HFT_PT4_Value"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label_HFT_PT1_Value)
        Me.Panel8.Controls.Add(Me.Label_HFT_PT2_Value)
        Me.Panel8.Controls.Add(Me.Label_HFT_PT1)
        Me.Panel8.Controls.Add(Me.Label_HFT_PT2)
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Name = "Panel8"
        '
        'Label_HFT_PT1_Value
        '
        Me.Label_HFT_PT1_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HFT_PT1_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HFT_PT1_Value, "Label_HFT_PT1_Value")
        Me.Label_HFT_PT1_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HFT_PT1_Value.Name = "Label_HFT_PT1_Value"
        '
        'Label_HFT_PT2_Value
        '
        Me.Label_HFT_PT2_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HFT_PT2_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HFT_PT2_Value, "Label_HFT_PT2_Value")
        Me.Label_HFT_PT2_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HFT_PT2_Value.Name = "Label_HFT_PT2_Value"
        '
        'Label_HFT_PT1
        '
        resources.ApplyResources(Me.Label_HFT_PT1, "Label_HFT_PT1")
        Me.Label_HFT_PT1.CausesValidation = False
        Me.Label_HFT_PT1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HFT_PT1.Name = "Label_HFT_PT1"
        '
        'Label_HFT_PT2
        '
        resources.ApplyResources(Me.Label_HFT_PT2, "Label_HFT_PT2")
        Me.Label_HFT_PT2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HFT_PT2.Name = "Label_HFT_PT2"
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.Label400)
        Me.GroupBox50.Controls.Add(Me.Label401)
        Me.GroupBox50.Controls.Add(Me.Label406)
        Me.GroupBox50.Controls.Add(Me.Label407)
        Me.GroupBox50.Controls.Add(Me.Label408)
        Me.GroupBox50.Controls.Add(Me.Label409)
        Me.GroupBox50.Controls.Add(Me.Label410)
        Me.GroupBox50.Controls.Add(Me.Label412)
        resources.ApplyResources(Me.GroupBox50, "GroupBox50")
        Me.GroupBox50.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.TabStop = False
        '
        'Label400
        '
        Me.Label400.BackColor = System.Drawing.Color.Khaki
        Me.Label400.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label400, "Label400")
        Me.Label400.ForeColor = System.Drawing.Color.Black
        Me.Label400.Name = "Label400"
        '
        'Label401
        '
        Me.Label401.BackColor = System.Drawing.Color.Khaki
        Me.Label401.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label401, "Label401")
        Me.Label401.ForeColor = System.Drawing.Color.Black
        Me.Label401.Name = "Label401"
        '
        'Label406
        '
        Me.Label406.BackColor = System.Drawing.Color.Khaki
        Me.Label406.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label406, "Label406")
        Me.Label406.ForeColor = System.Drawing.Color.Black
        Me.Label406.Name = "Label406"
        '
        'Label407
        '
        resources.ApplyResources(Me.Label407, "Label407")
        Me.Label407.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label407.Name = "Label407"
        '
        'Label408
        '
        Me.Label408.BackColor = System.Drawing.Color.Khaki
        Me.Label408.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label408, "Label408")
        Me.Label408.ForeColor = System.Drawing.Color.Black
        Me.Label408.Name = "Label408"
        '
        'Label409
        '
        resources.ApplyResources(Me.Label409, "Label409")
        Me.Label409.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label409.Name = "Label409"
        '
        'Label410
        '
        resources.ApplyResources(Me.Label410, "Label410")
        Me.Label410.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label410.Name = "Label410"
        '
        'Label412
        '
        resources.ApplyResources(Me.Label412, "Label412")
        Me.Label412.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label412.Name = "Label412"
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.Panel33)
        Me.GroupBox49.Controls.Add(Me.Panel34)
        resources.ApplyResources(Me.GroupBox49, "GroupBox49")
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.TabStop = False
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.Label253)
        Me.Panel33.Controls.Add(Me.PictureBox22)
        resources.ApplyResources(Me.Panel33, "Panel33")
        Me.Panel33.Name = "Panel33"
        '
        'Label253
        '
        resources.ApplyResources(Me.Label253, "Label253")
        Me.Label253.ForeColor = System.Drawing.Color.Black
        Me.Label253.Name = "Label253"
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox22, "PictureBox22")
        Me.PictureBox22.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox22.Image = My.Resources.Resources.ULight
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.TabStop = False
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.Label254)
        Me.Panel34.Controls.Add(Me.PictureBox25)
        resources.ApplyResources(Me.Panel34, "Panel34")
        Me.Panel34.Name = "Panel34"
        '
        'Label254
        '
        resources.ApplyResources(Me.Label254, "Label254")
        Me.Label254.ForeColor = System.Drawing.Color.Black
        Me.Label254.Name = "Label254"
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox25, "PictureBox25")
        Me.PictureBox25.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox25.Image = My.Resources.Resources.ULight
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.TabStop = False
        '
        'TabPageHOC300
        '
        resources.ApplyResources(Me.TabPageHOC300, "TabPageHOC300")
        Me.TabPageHOC300.Controls.Add(Me.Panel14)
        Me.TabPageHOC300.Name = "TabPageHOC300"
        Me.TabPageHOC300.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.Controls.Add(Me.GroupBox35)
        Me.Panel14.Controls.Add(Me.GroupBox29)
        Me.Panel14.Name = "Panel14"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Panel36)
        Me.GroupBox35.Controls.Add(Me.Panel37)
        resources.ApplyResources(Me.GroupBox35, "GroupBox35")
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.TabStop = False
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.Label181)
        Me.Panel36.Controls.Add(Me.PictureBox27)
        resources.ApplyResources(Me.Panel36, "Panel36")
        Me.Panel36.Name = "Panel36"
        '
        'Label181
        '
        resources.ApplyResources(Me.Label181, "Label181")
        Me.Label181.ForeColor = System.Drawing.Color.Black
        Me.Label181.Name = "Label181"
        '
        'PictureBox27
        '
        Me.PictureBox27.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox27, "PictureBox27")
        Me.PictureBox27.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox27.Image = My.Resources.Resources.ULight
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.TabStop = False
        '
        'Panel37
        '
        Me.Panel37.Controls.Add(Me.Label182)
        Me.Panel37.Controls.Add(Me.PictureBox28)
        resources.ApplyResources(Me.Panel37, "Panel37")
        Me.Panel37.Name = "Panel37"
        '
        'Label182
        '
        resources.ApplyResources(Me.Label182, "Label182")
        Me.Label182.ForeColor = System.Drawing.Color.Black
        Me.Label182.Name = "Label182"
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox28, "PictureBox28")
        Me.PictureBox28.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox28.Image = My.Resources.Resources.ULight
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.TabStop = False
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.GroupBox_HOC_PT)
        Me.GroupBox29.Controls.Add(Me.GroupBox40)
        resources.ApplyResources(Me.GroupBox29, "GroupBox29")
        Me.GroupBox29.ForeColor = System.Drawing.Color.Black
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.TabStop = False
        '
        'GroupBox_HOC_PT
        '
        Me.GroupBox_HOC_PT.Controls.Add(Me.Panel9)
        Me.GroupBox_HOC_PT.Controls.Add(Me.Panel10)
        resources.ApplyResources(Me.GroupBox_HOC_PT, "GroupBox_HOC_PT")
        Me.GroupBox_HOC_PT.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_HOC_PT.Name = "GroupBox_HOC_PT"
        Me.GroupBox_HOC_PT.TabStop = False
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Label_HOC_PT3)
        Me.Panel9.Controls.Add(Me.Label_HOC_PT4)
        Me.Panel9.Controls.Add(Me.Label_HOC_PT3_Value)
        Me.Panel9.Controls.Add(Me.Label_HOC_PT4_Value)
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.Name = "Panel9"
        '
        'Label_HOC_PT3
        '
        resources.ApplyResources(Me.Label_HOC_PT3, "Label_HOC_PT3")
        Me.Label_HOC_PT3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HOC_PT3.Name = "Label_HOC_PT3"
        '
        'Label_HOC_PT4
        '
        resources.ApplyResources(Me.Label_HOC_PT4, "Label_HOC_PT4")
        Me.Label_HOC_PT4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HOC_PT4.Name = "Label_HOC_PT4"
        '
        'Label_HOC_PT3_Value
        '
        Me.Label_HOC_PT3_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HOC_PT3_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_HOC_PT3_Value.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Label_HOC_PT3_Value, "Label_HOC_PT3_Value")
        Me.Label_HOC_PT3_Value.Name = "Label_HOC_PT3_Value"
        '
        'Label_HOC_PT4_Value
        '
        Me.Label_HOC_PT4_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HOC_PT4_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_HOC_PT4_Value.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Label_HOC_PT4_Value, "Label_HOC_PT4_Value")
        Me.Label_HOC_PT4_Value.Name = "Label_HOC_PT4_Value"
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Label_HOC_PT1_Value)
        Me.Panel10.Controls.Add(Me.Label_HOC_PT2_Value)
        Me.Panel10.Controls.Add(Me.Label_HOC_PT1)
        Me.Panel10.Controls.Add(Me.Label_HOC_PT2)
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.Name = "Panel10"
        '
        'Label_HOC_PT1_Value
        '
        Me.Label_HOC_PT1_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HOC_PT1_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HOC_PT1_Value, "Label_HOC_PT1_Value")
        Me.Label_HOC_PT1_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HOC_PT1_Value.Name = "Label_HOC_PT1_Value"
        '
        'Label_HOC_PT2_Value
        '
        Me.Label_HOC_PT2_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HOC_PT2_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HOC_PT2_Value, "Label_HOC_PT2_Value")
        Me.Label_HOC_PT2_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HOC_PT2_Value.Name = "Label_HOC_PT2_Value"
        '
        'Label_HOC_PT1
        '
        resources.ApplyResources(Me.Label_HOC_PT1, "Label_HOC_PT1")
        Me.Label_HOC_PT1.CausesValidation = False
        Me.Label_HOC_PT1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HOC_PT1.Name = "Label_HOC_PT1"
        '
        'Label_HOC_PT2
        '
        resources.ApplyResources(Me.Label_HOC_PT2, "Label_HOC_PT2")
        Me.Label_HOC_PT2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HOC_PT2.Name = "Label_HOC_PT2"
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.Label339)
        Me.GroupBox40.Controls.Add(Me.Label340)
        Me.GroupBox40.Controls.Add(Me.Label341)
        Me.GroupBox40.Controls.Add(Me.Label342)
        Me.GroupBox40.Controls.Add(Me.Label343)
        Me.GroupBox40.Controls.Add(Me.Label344)
        resources.ApplyResources(Me.GroupBox40, "GroupBox40")
        Me.GroupBox40.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.TabStop = False
        '
        'Label339
        '
        Me.Label339.BackColor = System.Drawing.Color.Khaki
        Me.Label339.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label339, "Label339")
        Me.Label339.ForeColor = System.Drawing.Color.Black
        Me.Label339.Name = "Label339"
        '
        'Label340
        '
        Me.Label340.BackColor = System.Drawing.Color.Khaki
        Me.Label340.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label340, "Label340")
        Me.Label340.ForeColor = System.Drawing.Color.Black
        Me.Label340.Name = "Label340"
        '
        'Label341
        '
        resources.ApplyResources(Me.Label341, "Label341")
        Me.Label341.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label341.Name = "Label341"
        '
        'Label342
        '
        resources.ApplyResources(Me.Label342, "Label342")
        Me.Label342.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label342.Name = "Label342"
        '
        'Label343
        '
        resources.ApplyResources(Me.Label343, "Label343")
        Me.Label343.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label343.Name = "Label343"
        '
        'Label344
        '
        Me.Label344.BackColor = System.Drawing.Color.Khaki
        Me.Label344.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label344, "Label344")
        Me.Label344.ForeColor = System.Drawing.Color.Black
        Me.Label344.Name = "Label344"
        '
        'TabPageHVD300
        '
        Me.TabPageHVD300.Controls.Add(Me.Panel15)
        resources.ApplyResources(Me.TabPageHVD300, "TabPageHVD300")
        Me.TabPageHVD300.Name = "TabPageHVD300"
        Me.TabPageHVD300.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.Controls.Add(Me.GroupBox33)
        Me.Panel15.Controls.Add(Me.GroupBox42)
        Me.Panel15.Name = "Panel15"
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.GroupBox36)
        Me.GroupBox33.Controls.Add(Me.GroupBox37)
        Me.GroupBox33.Controls.Add(Me.GroupBox41)
        resources.ApplyResources(Me.GroupBox33, "GroupBox33")
        Me.GroupBox33.ForeColor = System.Drawing.Color.Black
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.TabStop = False
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Label183)
        Me.GroupBox36.Controls.Add(Me.Label184)
        Me.GroupBox36.Controls.Add(Me.Label185)
        Me.GroupBox36.Controls.Add(Me.Label281)
        Me.GroupBox36.Controls.Add(Me.Label282)
        Me.GroupBox36.Controls.Add(Me.Label283)
        resources.ApplyResources(Me.GroupBox36, "GroupBox36")
        Me.GroupBox36.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.TabStop = False
        '
        'Label183
        '
        Me.Label183.BackColor = System.Drawing.Color.Khaki
        Me.Label183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label183, "Label183")
        Me.Label183.ForeColor = System.Drawing.Color.Black
        Me.Label183.Name = "Label183"
        '
        'Label184
        '
        Me.Label184.BackColor = System.Drawing.Color.Khaki
        Me.Label184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label184, "Label184")
        Me.Label184.ForeColor = System.Drawing.Color.Black
        Me.Label184.Name = "Label184"
        '
        'Label185
        '
        resources.ApplyResources(Me.Label185, "Label185")
        Me.Label185.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label185.Name = "Label185"
        '
        'Label281
        '
        resources.ApplyResources(Me.Label281, "Label281")
        Me.Label281.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label281.Name = "Label281"
        '
        'Label282
        '
        resources.ApplyResources(Me.Label282, "Label282")
        Me.Label282.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label282.Name = "Label282"
        '
        'Label283
        '
        Me.Label283.BackColor = System.Drawing.Color.Khaki
        Me.Label283.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label283, "Label283")
        Me.Label283.ForeColor = System.Drawing.Color.Black
        Me.Label283.Name = "Label283"
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.Panel1)
        Me.GroupBox37.Controls.Add(Me.Panel_HVD_PT_Group1)
        resources.ApplyResources(Me.GroupBox37, "GroupBox37")
        Me.GroupBox37.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label_HVD_PT3)
        Me.Panel1.Controls.Add(Me.Label_HVD_PT4)
        Me.Panel1.Controls.Add(Me.Label_HVD_PT3_Value)
        Me.Panel1.Controls.Add(Me.Label_HVD_PT4_Value)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label_HVD_PT3
        '
        resources.ApplyResources(Me.Label_HVD_PT3, "Label_HVD_PT3")
        Me.Label_HVD_PT3.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HVD_PT3.Name = "Label_HVD_PT3"
        '
        'Label_HVD_PT4
        '
        resources.ApplyResources(Me.Label_HVD_PT4, "Label_HVD_PT4")
        Me.Label_HVD_PT4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HVD_PT4.Name = "Label_HVD_PT4"
        '
        'Label_HVD_PT3_Value
        '
        Me.Label_HVD_PT3_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HVD_PT3_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HVD_PT3_Value, "Label_HVD_PT3_Value")
        Me.Label_HVD_PT3_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HVD_PT3_Value.Name = "Label_HVD_PT3_Value"
        '
        'Label_HVD_PT4_Value
        '
        Me.Label_HVD_PT4_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HVD_PT4_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HVD_PT4_Value, "Label_HVD_PT4_Value")
        Me.Label_HVD_PT4_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HVD_PT4_Value.Name = "Label_HVD_PT4_Value"
        '
        'Panel_HVD_PT_Group1
        '
        Me.Panel_HVD_PT_Group1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_HVD_PT_Group1.Controls.Add(Me.Label_HVD_PT1)
        Me.Panel_HVD_PT_Group1.Controls.Add(Me.Label_HVD_PT2_Value)
        Me.Panel_HVD_PT_Group1.Controls.Add(Me.Label_HVD_PT2)
        Me.Panel_HVD_PT_Group1.Controls.Add(Me.Label_HVD_PT1_Value)
        resources.ApplyResources(Me.Panel_HVD_PT_Group1, "Panel_HVD_PT_Group1")
        Me.Panel_HVD_PT_Group1.Name = "Panel_HVD_PT_Group1"
        '
        'Label_HVD_PT1
        '
        resources.ApplyResources(Me.Label_HVD_PT1, "Label_HVD_PT1")
        Me.Label_HVD_PT1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HVD_PT1.Name = "Label_HVD_PT1"
        '
        'Label_HVD_PT2_Value
        '
        Me.Label_HVD_PT2_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HVD_PT2_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HVD_PT2_Value, "Label_HVD_PT2_Value")
        Me.Label_HVD_PT2_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HVD_PT2_Value.Name = "Label_HVD_PT2_Value"
        '
        'Label_HVD_PT2
        '
        resources.ApplyResources(Me.Label_HVD_PT2, "Label_HVD_PT2")
        Me.Label_HVD_PT2.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_HVD_PT2.Name = "Label_HVD_PT2"
        '
        'Label_HVD_PT1_Value
        '
        Me.Label_HVD_PT1_Value.BackColor = System.Drawing.Color.Khaki
        Me.Label_HVD_PT1_Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label_HVD_PT1_Value, "Label_HVD_PT1_Value")
        Me.Label_HVD_PT1_Value.ForeColor = System.Drawing.Color.Black
        Me.Label_HVD_PT1_Value.Name = "Label_HVD_PT1_Value"
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.Label298)
        Me.GroupBox41.Controls.Add(Me.Label299)
        Me.GroupBox41.Controls.Add(Me.Label300)
        Me.GroupBox41.Controls.Add(Me.Label301)
        Me.GroupBox41.Controls.Add(Me.Label302)
        Me.GroupBox41.Controls.Add(Me.Label303)
        Me.GroupBox41.Controls.Add(Me.Label304)
        Me.GroupBox41.Controls.Add(Me.Label305)
        Me.GroupBox41.Controls.Add(Me.Label306)
        Me.GroupBox41.Controls.Add(Me.Label307)
        Me.GroupBox41.Controls.Add(Me.Label308)
        Me.GroupBox41.Controls.Add(Me.Label309)
        Me.GroupBox41.Controls.Add(Me.Label310)
        Me.GroupBox41.Controls.Add(Me.Label331)
        resources.ApplyResources(Me.GroupBox41, "GroupBox41")
        Me.GroupBox41.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.TabStop = False
        '
        'Label298
        '
        resources.ApplyResources(Me.Label298, "Label298")
        Me.Label298.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label298.Name = "Label298"
        '
        'Label299
        '
        Me.Label299.BackColor = System.Drawing.Color.Khaki
        Me.Label299.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label299, "Label299")
        Me.Label299.ForeColor = System.Drawing.Color.Black
        Me.Label299.Name = "Label299"
        '
        'Label300
        '
        Me.Label300.BackColor = System.Drawing.Color.Khaki
        Me.Label300.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label300, "Label300")
        Me.Label300.ForeColor = System.Drawing.Color.Black
        Me.Label300.Name = "Label300"
        '
        'Label301
        '
        Me.Label301.BackColor = System.Drawing.Color.Khaki
        Me.Label301.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label301, "Label301")
        Me.Label301.ForeColor = System.Drawing.Color.Black
        Me.Label301.Name = "Label301"
        '
        'Label302
        '
        resources.ApplyResources(Me.Label302, "Label302")
        Me.Label302.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label302.Name = "Label302"
        '
        'Label303
        '
        resources.ApplyResources(Me.Label303, "Label303")
        Me.Label303.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label303.Name = "Label303"
        '
        'Label304
        '
        Me.Label304.BackColor = System.Drawing.Color.Khaki
        Me.Label304.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label304, "Label304")
        Me.Label304.ForeColor = System.Drawing.Color.Black
        Me.Label304.Name = "Label304"
        '
        'Label305
        '
        Me.Label305.BackColor = System.Drawing.Color.Khaki
        Me.Label305.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label305, "Label305")
        Me.Label305.ForeColor = System.Drawing.Color.Black
        Me.Label305.Name = "Label305"
        '
        'Label306
        '
        resources.ApplyResources(Me.Label306, "Label306")
        Me.Label306.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label306.Name = "Label306"
        '
        'Label307
        '
        Me.Label307.BackColor = System.Drawing.Color.Khaki
        Me.Label307.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label307, "Label307")
        Me.Label307.ForeColor = System.Drawing.Color.Black
        Me.Label307.Name = "Label307"
        '
        'Label308
        '
        resources.ApplyResources(Me.Label308, "Label308")
        Me.Label308.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label308.Name = "Label308"
        '
        'Label309
        '
        resources.ApplyResources(Me.Label309, "Label309")
        Me.Label309.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label309.Name = "Label309"
        '
        'Label310
        '
        Me.Label310.BackColor = System.Drawing.Color.Khaki
        Me.Label310.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label310, "Label310")
        Me.Label310.ForeColor = System.Drawing.Color.Black
        Me.Label310.Name = "Label310"
        '
        'Label331
        '
        resources.ApplyResources(Me.Label331, "Label331")
        Me.Label331.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label331.Name = "Label331"
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.Panel39)
        Me.GroupBox42.Controls.Add(Me.Panel42)
        resources.ApplyResources(Me.GroupBox42, "GroupBox42")
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.TabStop = False
        '
        'Panel39
        '
        Me.Panel39.Controls.Add(Me.Label291)
        Me.Panel39.Controls.Add(Me.PictureBox31)
        resources.ApplyResources(Me.Panel39, "Panel39")
        Me.Panel39.Name = "Panel39"
        '
        'Label291
        '
        resources.ApplyResources(Me.Label291, "Label291")
        Me.Label291.ForeColor = System.Drawing.Color.Black
        Me.Label291.Name = "Label291"
        '
        'PictureBox31
        '
        Me.PictureBox31.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox31, "PictureBox31")
        Me.PictureBox31.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox31.Image = My.Resources.Resources.ULight
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.TabStop = False
        '
        'Panel42
        '
        Me.Panel42.Controls.Add(Me.Label292)
        Me.Panel42.Controls.Add(Me.PictureBox34)
        resources.ApplyResources(Me.Panel42, "Panel42")
        Me.Panel42.Name = "Panel42"
        '
        'Label292
        '
        resources.ApplyResources(Me.Label292, "Label292")
        Me.Label292.ForeColor = System.Drawing.Color.Black
        Me.Label292.Name = "Label292"
        '
        'PictureBox34
        '
        Me.PictureBox34.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox34, "PictureBox34")
        Me.PictureBox34.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox34.Image = My.Resources.Resources.ULight
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.TabStop = False
        '
        'TabPageModuleInf
        '
        Me.TabPageModuleInf.Controls.Add(Me.GroupBox15)
        resources.ApplyResources(Me.TabPageModuleInf, "TabPageModuleInf")
        Me.TabPageModuleInf.Name = "TabPageModuleInf"
        Me.TabPageModuleInf.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.Controls.Add(Me.Label80)
        Me.GroupBox15.Controls.Add(Me.Label81)
        Me.GroupBox15.Controls.Add(Me.Label89)
        Me.GroupBox15.Controls.Add(Me.Label82)
        Me.GroupBox15.Controls.Add(Me.Label83)
        Me.GroupBox15.Controls.Add(Me.Label116)
        Me.GroupBox15.Controls.Add(Me.Label84)
        Me.GroupBox15.Controls.Add(Me.Label85)
        Me.GroupBox15.ForeColor = System.Drawing.Color.Black
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.ForeColor = System.Drawing.Color.Sienna
        Me.Label80.Name = "Label80"
        '
        'Label81
        '
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.ForeColor = System.Drawing.Color.Sienna
        Me.Label81.Name = "Label81"
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Name = "Label89"
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Name = "Label82"
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Name = "Label83"
        '
        'Label116
        '
        resources.ApplyResources(Me.Label116, "Label116")
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.Name = "Label116"
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.ForeColor = System.Drawing.Color.Sienna
        Me.Label84.Name = "Label84"
        '
        'Label85
        '
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.ForeColor = System.Drawing.Color.Sienna
        Me.Label85.Name = "Label85"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FrmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "FrmMain"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage配置选项.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        CType(Me.TrackBar10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.TrackBar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel45.ResumeLayout(False)
        Me.Panel45.PerformLayout()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel44.ResumeLayout(False)
        Me.Panel44.PerformLayout()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel43.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage校准数据.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPageHPD300.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.Panel_HPD_PT_Group2.ResumeLayout(False)
        Me.Panel_HPD_PT_Group2.PerformLayout()
        Me.Panel_HPD_PT_Group1.ResumeLayout(False)
        Me.Panel_HPD_PT_Group1.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageHFT300.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox_HFT_PT.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox49.ResumeLayout(False)
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageHOC300.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox_HOC_PT.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.TabPageHVD300.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel_HVD_PT_Group1.ResumeLayout(False)
        Me.Panel_HVD_PT_Group1.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox42.ResumeLayout(False)
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel42.ResumeLayout(False)
        Me.Panel42.PerformLayout()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageModuleInf.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
