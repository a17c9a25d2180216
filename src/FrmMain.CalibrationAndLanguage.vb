Imports System.Threading.Thread



Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    '#####################################################################################################

    ''##########################临时变量 查看写入值，查看
    Structure ReadValue '临时模拟量,存放从DSP中读出的值
        ''' <summary>
        ''' Only elements 3 to 5 are filled by Timer2_Tick, from the UAB, UBC and UCA readings in
        ''' RealTimeData. The voltage calibration buttons divide by these elements.
        ''' </summary>
        Dim GenVolt() As UInt16
        ''' <summary>
        ''' Timer2_Tick fills elements 0 to 2 with the phase A, B and C currents, counted in tenths
        ''' of an amp. Each current calibration handler returns early if its element is 0.
        ''' </summary>
        Dim Current() As UInt16
        ''' <summary>
        ''' Elements 0 to 2 hold the three phase power-factor readings. Timer2_Tick shows them
        ''' divided by 100.
        ''' </summary>
        Dim PFM() As UInt16
        Dim PFG() As UInt16
        ''' <summary>
        ''' Element 0 holds the battery voltage reading copied in Timer2_Tick.
        ''' </summary>
        Dim SensorD() As UInt16
    End Structure

    ''' <summary>
    ''' Holds the factors copied from JZSJData on each Timer2_Tick. A handler computes the new
    ''' factor from a copy and queues it at the JZSJData index it came from plus CompanyJZAddr.
    ''' </summary>
    Structure ReadXishu '临时模拟量系数,存放从DSP中读出的值
        ''' <summary>
        ''' Used when RealTimeData(发电频率) is not 4000. Elements 0 to 5 mirror the UA, UB, UC, UAB,
        ''' UBC and UCA factors of the first set.
        ''' </summary>
        Dim GenVolt1() As UInt16
        ''' <summary>
        ''' Same layout as GenVolt1, but used when RealTimeData(发电频率) is 4000.
        ''' </summary>
        Dim GenVolt2() As UInt16
        ''' <summary>
        ''' Elements 0 to 3 are the IA, IB, IC and IN factors. The calibration handlers use only
        ''' elements 0 to 2.
        ''' </summary>
        Dim Current() As UInt16
        Dim PFM() As UInt16
        ''' <summary>
        ''' Elements 0 to 2 are the A, B and C factors for the 3P3L1 addresses, and 3 to 5 are those
        ''' for 3P4L1. GensACSystem = 1 selects elements 0 to 2 in every handler below.
        ''' </summary>
        Dim PFG1() As UInt16
        ''' <summary>
        ''' Same split as PFG1, for the 3P3L2 and 3P4L2 addresses. It is used only when
        ''' RealTimeData(发电频率) is 4000.
        ''' </summary>
        Dim PFG2() As UInt16
        Dim SensorR() As UInt16
        ''' <summary>
        ''' Element 0 mirrors the battery voltage factor.
        ''' </summary>
        Dim SensorD() As UInt16
    End Structure

    ''' <summary>
    ''' Computes all three current factors from one press and queues a single three-word write at
    ''' the IA factor address. Each phase entry is scaled by its own constant: 15, 14 or 13.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A nonzero WriteJZData means a calibration write is still queued. Every handler leaves at
        ' once so a second click cannot overwrite JZDataBuf while it is pending.
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        ' Only the phase A reading is tested against zero here.
        If RValue.Current(0) = 0 Then Exit Sub
        ' A new array replaces the shared buffer, so an earlier write's words are never mixed into
        ' this one.
        Define.JZDataBuf = New UInt16(2) {}
        ' The new coefficient is target × factor × old coefficient ÷ reading. For a reading of 1
        ' or more the denominator equals the reading. For example, 10 × 15 × 1000 ÷ 150 gives
        ' 1000. A reading of 0 gives a denominator of 2, so there is no division by zero.
        Define.JZDataBuf(0) = (Me.NumericUpDown9.Value * 15) * RXishu.Current(0) / (Math.Abs(RValue.Current(0) - 1) + 1)
        ' NumericUpDown8 is also kept in step with TrackBar8 by MultiNumericUpDown_ValueChanged,
        ' so changing it moves that slider too. Example: 10 × 14 × 1000 ÷ 140 gives 1000.
        Define.JZDataBuf(1) = (Me.NumericUpDown8.Value * 14) * RXishu.Current(1) / (Math.Abs(RValue.Current(1) - 1) + 1)
        ' NumericUpDown7 is likewise paired with TrackBar7. Example: 10 × 13 × 1000 ÷ 130 gives
        ' 1000.
        Define.JZDataBuf(2) = (Me.NumericUpDown7.Value * 13) * RXishu.Current(2) / (Math.Abs(RValue.Current(2) - 1) + 1)
        ' Results must stay within 700 to 1300, which is ±30% around the reset value of 1000. A
        ' result outside 0 to 65535 cannot be stored in UInt16 and raises an overflow before this
        ' check runs.
        If Define.JZDataBuf(0) < 700 Or Define.JZDataBuf(0) > 1300 Or Define.JZDataBuf(1) < 700 Or Define.JZDataBuf(1) > 1300 Or Define.JZDataBuf(2) < 700 Or Define.JZDataBuf(2) > 1300 Then
            ' On refusal the computed words stay in JZDataBuf, but WriteJZData remains 0, so
            ' nothing is queued.
            MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
            Exit Sub
        End If
        ' The command is set only after all three buffer words are filled. A nonzero value is what
        ' the other handlers treat as a pending write.
        Define.ComCmd.WriteJZData = (CompanyJZ.IA系数 + CompanyJZAddr)
    End Sub

    ''' <summary>
    ''' Writes 1000 to all three current factors regardless of the readings. No division happens, so
    ''' no zero check is needed.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' A press made while any calibration write is still queued is dropped without a message.
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        Define.JZDataBuf = New UInt16(2) {}
        ' 1000 is the neutral coefficient for all three current channels.
        Define.JZDataBuf(0) = 1000
        Define.JZDataBuf(1) = 1000
        Define.JZDataBuf(2) = 1000
        ' The target is the IA factor address, which is the same start address Button22 uses for
        ' its three words.
        Define.ComCmd.WriteJZData = (CompanyJZ.IA系数 + CompanyJZAddr)
    End Sub
    ''' <summary>
    ''' Resets the three power-factor factors of whichever set and wiring is active. The 4000 test
    ''' and the GensACSystem test together choose one of four start addresses.
    ''' </summary>
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        Define.JZDataBuf = New UInt16(2) {}
        ' When RealTimeData(9) is 4000, the PFG2 coefficients are used, at offsets 22–28.
        ' Otherwise the PFG1 coefficients are used, at offsets 16–21.
        If Define.RealTimeData(JianKongData.发电频率) = 4000 Then
            ' In this mode the reset value is 1100; in the other mode it is 1000. Three words are
            ' sent, starting at the phase A offset.
            Define.JZDataBuf(0) = 1100
            Define.JZDataBuf(1) = 1100
            Define.JZDataBuf(2) = 1100
            ' GensACSystem is copied from ModConfig(0) in Timer2_Tick. The value 1 selects the
            ' 3P3L addresses, and any other value selects 3P4L.
            If GensACSystem = 1 Then
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P3L2 + CompanyJZAddr)
            Else
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P4L2 + CompanyJZAddr)
            End If
        Else
            ' The first set resets to 1000. Example: with RealTimeData(发电频率) at 3999 and
            ' GensACSystem = 2, the three words of 1000 go to the 3P4L1 phase A address.
            Define.JZDataBuf(0) = 1000
            Define.JZDataBuf(1) = 1000
            Define.JZDataBuf(2) = 1000
            If GensACSystem = 1 Then
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P3L1 + CompanyJZAddr)
            Else
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P4L1 + CompanyJZAddr)
            End If
        End If
    End Sub

    '电压_电压(单相A) -
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        ' Every step button below shares this guard. A rapid second press is ignored until the
        ' queued write is cleared.
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        ' Only one word is sent. It goes to the single offset chosen below.
        Define.JZDataBuf = New UInt16(0) {}
        ' This test must agree with Timer2_Tick, which uses the same 4000 comparison to choose
        ' which factors Label120, Label119 and Label118 show.
        If Define.RealTimeData(JianKongData.发电频率) = 4000 Then
            ' The 3P3L branch reads element 0 of the set, and the 3P4L branch reads element 3.
            If GensACSystem = 1 Then
                ' This handler lowers the phase A coefficient by one count.
                Define.JZDataBuf(0) = RXishu.PFG2(0) - 1
                ' The upper limit is 5000. A step past it is refused and nothing is queued.
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    ' The stored factor is left as it was. Timer2_Tick keeps refreshing RXishu, so
                    ' the next press starts again from the value read back.
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P3L2 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG2(3) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P4L2 + CompanyJZAddr)
            End If
        Else
            If GensACSystem = 1 Then
                ' Example: a stored factor of 1000 gives 999, which is queued at the 3P3L1 phase A
                ' address.
                Define.JZDataBuf(0) = RXishu.PFG1(0) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P3L1 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG1(3) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P4L1 + CompanyJZAddr)
            End If
        End If
    End Sub

    '电压_电压(单相A) +
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        Define.JZDataBuf = New UInt16(0) {}
        ' As in Button41, the frequency reading chooses between PFG2 and PFG1 before wiring picks
        ' the element.
        If Define.RealTimeData(JianKongData.发电频率) = 4000 Then
            If GensACSystem = 1 Then
                ' This handler raises the phase A coefficient by one count.
                Define.JZDataBuf(0) = RXishu.PFG2(0) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P3L2 + CompanyJZAddr)
            Else
                ' The 3P4L2 phase A factor is element 3 of PFG2, not element 0.
                Define.JZDataBuf(0) = RXishu.PFG2(3) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P4L2 + CompanyJZAddr)
            End If
        Else
            If GensACSystem = 1 Then
                ' Example: 1000 becomes 1001. A factor of 5000 becomes 5001 and is refused by the
                ' check below.
                Define.JZDataBuf(0) = RXishu.PFG1(0) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P3L1 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG1(3) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电A相功率因数系数3P4L1 + CompanyJZAddr)
            End If
        End If
    End Sub

    '电压_电压(单相B) -
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' The guard, the buffer size and the four-way branch match Button41. Only the element
        ' index (1 or 4) and the phase B addresses differ.
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        Define.JZDataBuf = New UInt16(0) {}
        If Define.RealTimeData(JianKongData.发电频率) = 4000 Then
            If GensACSystem = 1 Then
                ' This handler lowers the phase B coefficient by one count, at offsets 17, 20, 23
                ' or 27.
                Define.JZDataBuf(0) = RXishu.PFG2(1) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电B相功率因数系数3P3L2 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG2(4) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电B相功率因数系数3P4L2 + CompanyJZAddr)
            End If
        Else
            If GensACSystem = 1 Then
                ' Example: PFG1(1) at 1000 gives 999, queued at the 3P3L1 phase B address.
                Define.JZDataBuf(0) = RXishu.PFG1(1) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电B相功率因数系数3P3L1 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG1(4) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电B相功率因数系数3P4L1 + CompanyJZAddr)
            End If
        End If
    End Sub

    '电压_电压(单相B) +
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' The phase B raise step mirrors Button23, adding 1 instead of subtracting.
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        Define.JZDataBuf = New UInt16(0) {}
        If Define.RealTimeData(JianKongData.发电频率) = 4000 Then
            If GensACSystem = 1 Then
                ' This handler raises the phase B coefficient by one count.
                Define.JZDataBuf(0) = RXishu.PFG2(1) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电B相功率因数系数3P3L2 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG2(4) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电B相功率因数系数3P4L2 + CompanyJZAddr)
            End If
        Else
            If GensACSystem = 1 Then
                ' Example: PFG1(1) at 4999 gives 5000, which is still accepted because the check
                ' refuses only values above 5000.
                Define.JZDataBuf(0) = RXishu.PFG1(1) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电B相功率因数系数3P3L1 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG1(4) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电B相功率因数系数3P4L1 + CompanyJZAddr)
            End If
        End If
    End Sub

    '电压_电压(单相C) -
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Phase C reads element 2 for 3P3L wiring and element 5 for 3P4L wiring.
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        Define.JZDataBuf = New UInt16(0) {}
        If Define.RealTimeData(JianKongData.发电频率) = 4000 Then
            If GensACSystem = 1 Then
                ' This handler lowers the phase C coefficient by one count, at offsets 18, 21, 24
                ' or 28.
                Define.JZDataBuf(0) = RXishu.PFG2(2) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电C相功率因数系数3P3L2 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG2(5) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电C相功率因数系数3P4L2 + CompanyJZAddr)
            End If
        Else
            If GensACSystem = 1 Then  '三相四线
                Define.JZDataBuf(0) = RXishu.PFG1(2) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电C相功率因数系数3P3L1 + CompanyJZAddr)
            Else '三相三线
                Define.JZDataBuf(0) = RXishu.PFG1(5) - 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电C相功率因数系数3P4L1 + CompanyJZAddr)
            End If
        End If
    End Sub

    '电压_电压(单相C) +
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The phase C raise step mirrors Button13, adding 1.
        If Define.ComCmd.WriteJZData <> 0 Then Exit Sub
        Define.JZDataBuf = New UInt16(0) {}
        If Define.RealTimeData(JianKongData.发电频率) = 4000 Then
            If GensACSystem = 1 Then
                ' This handler raises the phase C coefficient by one count.
                Define.JZDataBuf(0) = RXishu.PFG2(2) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电C相功率因数系数3P3L2 + CompanyJZAddr)
            Else
                Define.JZDataBuf(0) = RXishu.PFG2(5) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电C相功率因数系数3P4L2 + CompanyJZAddr)
            End If
        Else
            If GensACSystem = 1 Then
                Define.JZDataBuf(0) = RXishu.PFG1(2) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电C相功率因数系数3P3L1 + CompanyJZAddr)
            Else
                ' Example: PFG1(5) at 1200 gives 1201, queued at the 3P4L1 phase C address.
                Define.JZDataBuf(0) = RXishu.PFG1(5) + 1
                If Define.JZDataBuf(0) < 0 Or Define.JZDataBuf(0) > 5000 Then
                    MsgBox(Common.Info(ParaSet.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
                    Exit Sub
                End If
                Define.ComCmd.WriteJZData = (CompanyJZ.发电C相功率因数系数3P4L1 + CompanyJZAddr)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the calibration handlers, this sends its write directly through Common.ReadWriteData
    ''' instead of queuing it in WriteJZData.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Each model index maps to the code 301–304 and is written with the same call. If nothing
        ' is selected, no case matches and nothing is sent.
        Select Case Me.ModuleNameComboBox.SelectedIndex
            Case 0
                ' The model name is stored before the write. The page refresh that follows reads
                ' it.
                Define.InitValue(0) = "HPD300"
                ' Each case differs only in the model code passed as the fourth argument. The
                ' other arguments are the same in every case.
                Common.ReadWriteData(Define.ModAddr, ModbusFunNums.WriteSingle, ModuleAddr, 301, 7)
                ' The configuration page is reloaded so it shows the newly chosen model.
                Me.TabPage配置选项_Enter(TabPage配置选项, e)
            ' The combo box items must stay in the order HPD300, HFT300, HVD300, HOC300 for the
            ' codes 301 to 304 to line up.
            Case 1
                Define.InitValue(0) = "HFT300"
                Common.ReadWriteData(Define.ModAddr, ModbusFunNums.WriteSingle, ModuleAddr, 302, 7)
                Me.TabPage配置选项_Enter(TabPage配置选项, e)
            Case 2
                Define.InitValue(0) = "HVD300"
                Common.ReadWriteData(Define.ModAddr, ModbusFunNums.WriteSingle, ModuleAddr, 303, 7)
                Me.TabPage配置选项_Enter(TabPage配置选项, e)
            Case 3
                Define.InitValue(0) = "HOC300"
                Common.ReadWriteData(Define.ModAddr, ModbusFunNums.WriteSingle, ModuleAddr, 304, 7)
                Me.TabPage配置选项_Enter(TabPage配置选项, e)
        End Select

    End Sub
#Region "菜单切换"
    ''' <summary>
    ''' The menu path changes only the local model and menus. Nothing is sent to the module.
    ''' </summary>
    Private Sub HPD300ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HPD300ToolStripMenuItem2.Click
        Define.InitValue(0) = "HPD300"
        ChangeType("HPD300")
    End Sub

    Private Sub HVD300ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HVD300ToolStripMenuItem2.Click
        Define.InitValue(0) = "HVD300"
        ChangeType("HVD300")
    End Sub

    Private Sub HFT300ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HFT300ToolStripMenuItem2.Click
        Define.InitValue(0) = "HFT300"
        ChangeType("HFT300")
    End Sub

    Private Sub HOC300ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HOC300ToolStripMenuItem2.Click
        Define.InitValue(0) = "HOC300"
        ChangeType("HOC300")
    End Sub

#End Region

#Region "菜单切换"

    ''' <summary>
    ''' The menu refresh is driven by InitValue(0), which each caller sets to the same string it
    ''' passes here.
    ''' </summary>
    Private Sub ChangeType(ByVal strType As String)
        Me.Text = "HPD300"
        ' The menu refresh reads InitValue(0), so callers must set it before calling here.
        Common.FreshMenuSelect(Define.InitValue(0), False)
    End Sub

#End Region

#Region "语言切换"
    ''' <summary>
    ''' The check marks are flipped first, then the language code is stored, then the culture is
    ''' applied, and finally the page is reloaded.
    ''' </summary>
    Private Sub 中文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 中文ToolStripMenuItem.Click
        Try
            英文ToolStripMenuItem.Checked = False
            中文ToolStripMenuItem.Checked = True
            ' 0 marks Chinese. The English handler stores 1.
            Define.InitValue(1) = Language.简体中文
            If LFlag = False Then
                ' Both LFlag branches make the same call.
                Common.changeLanguage("zh-CN", Me)
            Else
                Common.changeLanguage("zh-CN", Me)
            End If
            ' The configuration page is reloaded so its contents are rebuilt in the new language.
            Me.TabPage配置选项_Enter(Me.TabPage配置选项, e)
        Catch ex As Exception
            ' The menu check marks are already flipped when an exception is shown here.
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' InitValue(1) is also read by RealTimeChangeTabPages, which reapplies this language whenever
    ''' it rebuilds the tabs.
    ''' </summary>
    Private Sub 英文ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 英文ToolStripMenuItem.Click
        Try
            英文ToolStripMenuItem.Checked = True
            中文ToolStripMenuItem.Checked = False
            ' 1 marks English.
            Define.InitValue(1) = Language.英文
            If LFlag = False Then
                Common.changeLanguage("en-US", Me)
            Else
                Common.changeLanguage("en-US", Me)
            End If
            ' The page is reloaded after the culture change so its text follows the new language.
            Me.TabPage配置选项_Enter(Me.TabPage配置选项, e)
        Catch ex As Exception
            ' When this message appears, InitValue(1) and the check marks already say English,
            ' even if the culture change failed.
            MsgBox(ex.Message)
        End Try
    End Sub




#End Region
End Class
