' Declares the controls of a Windows Forms main window (labels, track bars, numeric up-down boxes,
' panels, group boxes, buttons, and a tab page holding a flow layout panel) along with a few state
' fields. The DesignerGenerated attribute marks the class as Windows Forms Designer code. Every
' field starts at its type's default value: False for Boolean, 0 for the integer types, and
' Nothing for each control and object reference until it is assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields visible to any code in the same assembly. WithEvents lets methods
    ''' attach to a control's events through Handles clauses. If a new instance is assigned to one
    ''' of these fields, those Handles bindings move to the new instance.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The field name is used exactly as it stands, including its non-ASCII characters, so any
    ''' Handles clause or reference must spell it the same way.
    ''' </summary>
    Friend WithEvents TabPage校准数据 As System.Windows.Forms.TabPage
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label

#Region " 变量定义区 "
    ''' <summary>
    ''' This is Public, so any code holding a reference to the form can read or change it. It starts
    ''' as False.
    ''' </summary>
    Public LFlag As Boolean
    ''' <summary>
    ''' A class-level Dim is Private. Both indexes start at 0, which cannot be told apart from a
    ''' real first index, so a caller cannot use 0 to detect an unset value.
    ''' </summary>
    Dim PNodeIndex, ChildIndex As Int32 '父级节点，子节点索引
    ''' <summary>
    ''' This is Private and stays False until code in this class sets it.
    ''' </summary>
    Dim NetErr As Boolean
#End Region

#Region "模块设置变量定义"
    ''' <summary>
    ''' This holds a TabPage reference and is Nothing until assigned, so any use before assignment
    ''' throws NullReferenceException.
    ''' </summary>
    Dim TabPage As TabPage
    ''' <summary>
    ''' As an unsigned 16-bit field it holds 0 to 65535 and starts at 0. Assigning a negative
    ''' number, such as -1, throws OverflowException rather than wrapping around.
    ''' </summary>
    Dim GensACSystem As UInt16      '表示单相、三相系统
    ''' <summary>
    ''' Both reader fields are Private and stay Nothing until an instance is created and assigned.
    ''' </summary>
    Private RValue As ReadValue
    Private RXishu As ReadXishu
#End Region

End Class
