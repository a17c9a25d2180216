' Shared module state for a serial Modbus configuration tool. It holds the register buffers and
' the serial port. It also holds the Cmd request flags, which UI code sets and HGM7200_Main
' consumes one step at a time. Constants split the configuration table into register ranges.
Imports System.IO.Ports

Module Define
    Public Enum Action As Byte
        报警停机
        总数
    End Enum

    ''' <summary>
    ''' Pending requests for the polling steps. WriteJZData packs the slave address in its upper 16
    ''' bits and the first register in its lower 16. Any nonzero value sends the next poll straight
    ''' to step 7.
    ''' </summary>
    Structure Cmd
        Dim RConfig As Boolean
        Dim WConfig As Boolean
        Dim RemoteControl As Byte
        Dim RData As Byte
        Dim RModeConfig As Boolean
        Dim RLCDDisPlay As Boolean

        Dim ClrEventLog As Boolean
        Dim ReadEventLog As Boolean
        Dim ReadJZData As Boolean
        Dim WriteJZData As UInt32
    End Structure

    Public Enum Language
        简体中文
        英文
        其它
    End Enum
    Public InitConfig() As UInt16
    Public IndataConfig() As UInt16
    Public ModConfig() As UInt16
    Public RealTimeData() As UInt16
    Public BitData() As UInt16
    Public COM As SerialPort = New SerialPort
    Public fr As Form = New Form
    Public ReadWriteFlag As Boolean
    Public CRCL As Byte
    Public CRCH As Byte
    Public InData() As UInt16
    Public RemoteContorlFlag As Byte = 1
    ''' <summary>
    ''' WriteConfig aborts while this is 0, and step 5 sets it back to 1 afterwards.
    ''' </summary>
    Public CancelFlag As Byte = 1
    Public ModAddr As Byte
    Public Tmr_Rxd_Flag As Boolean
    Public SpeedFlag As Boolean = True
    Public Com_Hold As Boolean
    Public Com_Err As Boolean
    Public ComData_Err As Boolean
    Public WorkNum As Byte
    Public DelayDisplayTime As Byte
    Public EventLog(,) As String
    Public GetName() As String
    Public GetActionName() As String
    Public GetValue() As String
    Public OperatePW(1, 1) As String
    Public OperatePower As Byte
    Public ComCmd As Cmd
    Public RealTimeControlType As String = C_Type.HPD300
    Public CloseForm As String
    Public JZSJData() As UInt16
    Public JZDataBuf() As UInt16

    ''' <summary>
    ''' Configuration indices 0-9 map to engine registers, 10-12 to load registers and 13-17 to
    ''' module registers.
    ''' </summary>
    Public Const HPD300_PY1 As Integer = 10
    Public Const HPD300_PY2 As Integer = 13
    Public Const HPD300_PY_Max As Integer = 18
    Structure C_Type
        Const HPD300 As String = "HPD300"
        Const HOC300 As String = "HOC300"
        Const HVD300 As String = "HVD300"
        Const HFT300 As String = "HFT300"

        Dim HGM As String
    End Structure
    Public YzCode As Byte

    Public USB_Com As Boolean
    Public KeyName As String
    Public ActionType() As String

    Public InitStr() As String = {"模块", "语言", "端口", "技术员1", "技术员2", "工程师"}
    Public InitValue(5) As String
   
End Module
