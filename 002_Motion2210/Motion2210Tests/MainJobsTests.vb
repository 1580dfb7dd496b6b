Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Motion2210
Imports Xunit

''' <summary>
''' 作业 1-4（启动、参数设置、计数功能、退出）经程序自己的窗体与 ModuleInner 走一遍，外加中文节名的 INI 往返。
''' </summary>
Public Class MainJobsTests
    Inherits TestSupport

    '读回卡上的脉冲输出模式，看参数是否到了卡上
    Private Declare Function d2210_get_pulse_outmode Lib "DMC2210.dll" (ByVal axis As Short) As Short

    <Fact>
    Public Sub Start_ListsCardAndSendsHardwareSettings()
        SetFromCfg(".\hardware_set.txt", "第1轴", "PULSEOUTMODE", Str(4))

        Dim main = Start()

        Assert.Equal(New String() {"0"}, main.CoB_CardNo.Items.Cast(Of String)().ToArray())
        Assert.Equal(0S, UseCard)
        Assert.Equal(4S, d2210_get_pulse_outmode(1))
    End Sub

    <Fact>
    Public Sub ParaSet_SavesAxes0And1ToFileAndCard()
        Dim main = Start()
        Dim para = Opens(Of ParaForm)(main.CB_ParaSet)
        Assert.True(para.OB_PulseMode(0).Checked)

        para.OB_PulseMode(3).Checked = True
        para.T_SPLPos.Text = "1200"
        para.ChB_SaveHParaAxis(0).Checked = True
        para.CB_SaveHardPara.PerformClick()
        para.OB_PulseMode(5).Checked = True
        para.T_SPLPos.Text = "-800"
        para.ChB_SaveHParaAxis(0).Checked = False
        para.ChB_SaveHParaAxis(1).Checked = True
        para.CB_SaveHardPara.PerformClick()

        Assert.Equal(3S, d2210_get_pulse_outmode(0))
        Assert.Equal(5S, d2210_get_pulse_outmode(1))

        para.Close()
        para = Opens(Of ParaForm)(main.CB_ParaSet)
        Assert.True(para.OB_PulseMode(3).Checked)
        Assert.Equal("1200", para.T_SPLPos.Text)
        para.OB_LoadHParaAxis(1).Checked = True
        para.CB_LoadHardPara.PerformClick()
        Assert.True(para.OB_PulseMode(5).Checked)
        Assert.Equal("-800", para.T_SPLPos.Text)
    End Sub

    <Fact>
    Public Sub LoadHardPara_ShowsSoftLimitEnableAndSingleAxisLatch()
        SetFromCfg(".\hardware_set.txt", "第0轴", "SNLENABLE", 1)
        SetFromCfg(".\hardware_set.txt", "UTILITY", "LATCHALLAXIS", 0)

        Dim para = Opens(Of ParaForm)(Start().CB_ParaSet)

        Assert.True(para.OB_SNLEnable(0).Checked)
        Assert.True(para.OptionLatchALL(1).Checked)
    End Sub

    <Fact>
    Public Sub Counter_ShowsCountsClearsThemAndOpensCounterTab()
        Dim counter = Opens(Of FormCounter)(Start().CommandCounter)
        Dim e0 = d2210_get_encoder(0), e1 = d2210_get_encoder(1)

        d2210_t_pmove(0, 300, 0)
        d2210_t_pmove(1, -200, 0)

        Assert.True(WaitFor(Function() counter.T_PosAxis(0).Text = CStr(e0 + 300) AndAlso counter.T_PosAxis(1).Text = CStr(e1 - 200)))
        counter.commandClearCounter.PerformClick()
        Assert.True(WaitFor(Function() counter.T_PosAxis(0).Text = "0" AndAlso counter.T_PosAxis(1).Text = "0"))

        Dim para = Opens(Of ParaForm)(counter.CommandConfigureCounter)
        Assert.True(para.Visible)
        Assert.Equal(2, para.SSTab1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Counter_LogsLatchAndResetButtonsClearCardFlags()
        Dim counter = Opens(Of FormCounter)(Start().CommandCounter)
        counter.OptionAutoLatch(1).Checked = True
        d2210_config_CUN_CLR(0, 0, 1)
        Try
            d2210_set_position(0, -100)
            Dim latch = d2210_get_encoder(0) + 100

            d2210_t_pmove(0, 150, 0)

            Assert.True(WaitFor(Function() d2210_check_done(0) = 1 AndAlso counter.TextLatchResult.Text.Contains("Xpos = " & latch)))
            Assert.Equal(&H1111, d2210_get_latch_flag(0) And &H1111)
            counter.commandResetClsCounter.PerformClick()
            Assert.Equal(&H101, d2210_get_latch_flag(0) And &H1111)
            counter.commandResetTriggerFlag.PerformClick()
            Assert.Equal(0, d2210_get_latch_flag(0) And &H1111)
        Finally
            d2210_config_CUN_CLR(0, 0, 0)
        End Try
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheProgramsForms()
        Dim main = Start()
        Dim para = Opens(Of ParaForm)(main.CB_ParaSet)

        main.CB_Exit.PerformClick()

        Assert.True(main.IsDisposed)
        Assert.True(para.IsDisposed)
        Assert.Equal(New Form() {host}, Application.OpenForms.Cast(Of Form)().ToArray())
    End Sub

    <Fact>
    Public Sub Ini_RoundTripsChineseSection()
        Dim path = ".\ini_round_trip.txt"
        File.Delete("ini_round_trip.txt")
        Dim section = "第2轴"

        SetFromCfg(path, section, "MAXVEL", Str(2500))
        SetFromCfg(path, "UTILITY", "MOTIONMODE", 3)
        SetFromCfg(path, section, "MAXVEL", Str(3000))

        Assert.Equal("3000", GetFromCfg(section, "MAXVEL", path))
        Assert.Equal("3", GetFromCfg("UTILITY", "MOTIONMODE", path))
        Assert.Equal("第2轴", section)
        Assert.Equal("", GetFromCfg("第3轴", "MAXVEL", path))
        Assert.Contains("[第2轴]", File.ReadAllText("ini_round_trip.txt"))
    End Sub

End Class
