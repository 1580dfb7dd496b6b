Imports System.Linq
Imports System.Windows.Forms
Imports Motion2210
Imports Xunit

''' <summary>
''' 启动、参数设置、计数功能、退出经程序自己的窗体与 ModuleInner 走一遍。
''' </summary>
Public Class MainJobsTests
    Inherits TestSupport

    <Fact>
    Public Sub Start_ListsCardAndSendsHardwareSettings()
        SetFromCfg(".\hardware_set.txt", "第1轴", "EZENABLE", 1)

        Dim main = Start()

        Assert.Equal(New String() {"0"}, main.CoB_CardNo.Items.Cast(Of String)().ToArray())
        Assert.Equal(0S, UseCard)
        '卡号框清空后用第0张卡
        main.CoB_CardNo.Text = "1"
        main.CoB_CardNo.Text = ""
        Assert.Equal(0S, UseCard)
        '第1轴的 EZ清零计数器 已到卡上：越过原点时清零标志置位
        d2210_set_position(1, -100)
        d2210_t_pmove(1, 200, 0)
        Assert.True(WaitFor(Function() (d2210_get_latch_flag(0) And &H20) <> 0))
    End Sub

    <Fact>
    Public Sub ParaSet_SavesAxes0And1AndLoadsThemBack()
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
    Public Sub Counter_EZClearsCounterAtOriginAndResetButtonsTurnLampsOff()
        Dim main = Start()
        Dim para = Opens(Of ParaForm)(main.CB_ParaSet)
        para.OB_EZEnable.Checked = True
        para.ChB_SaveHParaAxis(0).Checked = True
        para.CB_SaveHardPara.PerformClick()
        Dim counter = Opens(Of FormCounter)(main.CommandCounter)
        counter.OptionAutoLatch(1).Checked = True
        Dim motion = Opens(Of MotionForm)(main.CB_TestMotion)
        motion._ChB_MotionAxis_0.Checked = True
        motion._ChB_MotionAxis_1.Checked = False
        motion.OB_FixedMove.Checked = True
        motion.OB_ContraPosMove.Checked = True

        '第0轴正向走到 300，计数器清零，再负向走 500 越过原点：计数在原点清零，停在 -200 时显示 -200（不清零为 -500）
        motion._T_EndPosAxis_0.Text = "300"
        motion.CB_Start.PerformClick()
        Assert.True(WaitFor(Function() counter.T_PosAxis(0).Text = "300"))
        counter.commandClearCounter.PerformClick()
        motion._T_EndPosAxis_0.Text = "500"
        motion._CoB_DirAxis_0.Text = "负"
        motion.CB_Start.PerformClick()

        Assert.True(WaitFor(Function() counter.T_PosAxis(0).Text = "-200" AndAlso counter.TextLatchResult.Text.Contains("Xpos = -300") AndAlso
                                counter.S_ClsCounter(0).BackColor.ToArgb() = Lit AndAlso counter.S_ClsCounterState(0).BackColor.ToArgb() = Lit))
        Assert.Equal(Lit, counter.S_TriggerState(0).BackColor.ToArgb())
        counter.commandResetClsCounter.PerformClick()
        Assert.True(WaitFor(Function() counter.S_ClsCounter(0).BackColor.ToArgb() = Dark AndAlso counter.S_ClsCounterState(0).BackColor.ToArgb() = Dark))
        Assert.Equal(Lit, counter.S_TriggerState(0).BackColor.ToArgb())
        counter.commandResetTriggerFlag.PerformClick()
        Assert.True(WaitFor(Function() counter.S_TriggerState(0).BackColor.ToArgb() = Dark))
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

End Class
