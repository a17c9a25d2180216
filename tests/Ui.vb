Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's own FrmMain on one message-loop thread, as the program starts it, and
''' answers its message boxes and dialogs: each open modal form is handed to Handler, and a
''' message box is answered with Answer and its text kept in Messages.
''' </summary>
Module Ui
    Private Window As FrmMain

    ''' <summary>The program's FrmMain, started on first use.</summary>
    Public ReadOnly Property Main As FrmMain
        Get
            Start()
            Return Window
        End Get
    End Property
    Public Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Public Handler As Func(Of Form, Boolean)
    ''' <summary>What the window showed right after it opened.</summary>
    Public StartTabs As String(), StartPorts As String(), MachinePorts As String(), StartModel As String, StartLanguage As String
    Private Ready As New ManualResetEvent(False)
    Private WithEvents Dismisser As Windows.Forms.Timer

    Public ReadOnly Property IniFile As String
        Get
            Return Application.StartupPath & "\Init.ini"
        End Get
    End Property

    Public Sub Start()
        If Window IsNot Nothing Then Exit Sub
        Dim t As New Thread(Sub()
                                IO.File.Delete(IniFile)
                                Window = NorleNix.My.MyProject.Forms.FrmMain
                                Dismisser = New Windows.Forms.Timer With {.Interval = 50}
                                Dismisser.Start()
                                AddHandler Window.Shown, Sub()
                                                           StartTabs = Main.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray()
                                                           StartPorts = Main.ToolStripSplitButton1.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
                                                           MachinePorts = IO.Ports.SerialPort.GetPortNames()
                                                           StartModel = InitValue(0)
                                                           StartLanguage = Main.TabPage配置选项.Text
                                                           Ready.Set()
                                                       End Sub
                                Application.Run(Window)
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Ready.WaitOne()
    End Sub

    ''' <summary>Runs a step on the window's thread and waits for it.</summary>
    Public Sub Run(ByVal a As System.Action)
        Run(Function()
                a()
                Return True
            End Function)
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Dim r = Main.BeginInvoke(f)
        ' An exception that escapes the window's message loop ends its thread; Invoke would then
        ' wait for ever.
        If Not r.AsyncWaitHandle.WaitOne(60000) Then Throw New TimeoutException("the window's thread does not answer")
        Return CType(Main.EndInvoke(r), T)
    End Function

    ''' <summary>Lets the window's timers run for a while.</summary>
    Public Sub Pump(ByVal ms As Integer)
        Thread.Sleep(ms)
        Run(Sub() Application.DoEvents())
    End Sub

    Private Sub Dismisser_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Dismisser.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f Is Window OrElse Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Answer
            ElseIf Handler IsNot Nothing AndAlso Handler(f) Then
                Handler = Nothing
            End If
        Next
    End Sub

    ''' <summary>Answers the next file dialog with this path.</summary>
    Public Sub PickFile(ByVal path As String)
        Handler = Function(f As Form)
                      Dim owner = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                      If owner Is Nothing OrElse Not TypeOf owner.GetValue(f) Is FileDialog Then Return False
                      Dim d As FileDialog = owner.GetValue(f)
                      CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), ComboBox).Text = path
                      CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), Button).PerformClick()
                      Return True
                  End Function
    End Sub

    ''' <summary>Hands the next open form of type T to fill.</summary>
    Public Sub Fill(Of T As Form)(ByVal fill As Action(Of T))
        Handler = Function(f As Form)
                      If Not TypeOf f Is T Then Return False
                      fill(CType(f, T))
                      Return True
                  End Function
    End Sub

    ''' <summary>Clicks a menu or tool item on the window's thread, answering its message boxes.</summary>
    Public Sub Click(ByVal item As ToolStripItem, Optional ByVal answer As DialogResult = DialogResult.OK)
        Ui.Answer = answer
        Messages.Clear()
        Run(Sub() item.PerformClick())
    End Sub
End Module
