Imports System.IO
Imports Motion2210
Imports Xunit

''' <summary>
''' 运动操作测试（MotionForm）：从主窗体的"运动测试"打开，像用户一样填参数、点按钮，
''' 在模拟卡上看 Timer1 显示的位置和速度。每个测试结束时恢复 Motion_set.txt。
''' </summary>
Public Class MotionFormTests
    Inherits TestSupport

    Private ReadOnly f As MotionForm

    Public Sub New()
        f = Opens(Of MotionForm)(Start().CB_TestMotion)
        '只选第0轴，速度调快，相对运动，位置清零
        f._ChB_MotionAxis_0.Checked = True
        f._ChB_MotionAxis_1.Checked = False
        f._T_MaxVelAxis_0.Text = "20000"
        f.T_InterMaxVel.Text = "20000"
        f.OB_ContraPosMove.Checked = True
        f.CB_ClrPos.PerformClick()
    End Sub

    '先等显示出运动，再等两轴速度都回到 0、位置显示赶上卡上停下的位置
    '（Timer1 逐轴先读位置后读速度，运动在两次读之间结束时速度已是 0 而位置还是旧值）；每轮调用 seen
    Private Function MoveDone(Optional ByVal seen As Action = Nothing) As Boolean
        WaitFor(Function() f._T_SpeedAxis_0.Text <> "0" OrElse f._T_SpeedAxis_1.Text <> "0", 5000, seen)
        Return WaitFor(Function() f._T_SpeedAxis_0.Text = "0" AndAlso f._T_SpeedAxis_1.Text = "0" AndAlso
                           f._T_PosAxis_0.Text = CStr(d2210_get_position(0)) AndAlso f._T_PosAxis_1.Text = CStr(d2210_get_position(1)), 5000, seen)
    End Function

    <Fact>
    Public Sub FixedMove_PositionClimbsTo5000AndSpeedBackTo0()
        Dim between = False
        f.OB_FixedMove.Checked = True
        f._T_EndPosAxis_0.Text = "5000"

        f.CB_Start.PerformClick()

        Assert.True(WaitFor(Function() f._T_PosAxis_0.Text = "5000" AndAlso f._T_SpeedAxis_0.Text = "0", 5000,
                            Sub() between = between OrElse (Val(f._T_PosAxis_0.Text) > 0 AndAlso Val(f._T_PosAxis_0.Text) < 5000)))
        Assert.True(between)
    End Sub

    <Fact>
    Public Sub ContinuousMove_RunsUntilStop()
        f.OB_ContiMove.Checked = True
        f._CoB_DirAxis_0.Text = "负"

        f.CB_Start.PerformClick()

        Assert.True(WaitFor(Function() Val(f._T_PosAxis_0.Text) < -3000))
        Assert.Equal("20000", f._T_SpeedAxis_0.Text)
        f.CB_Stop.PerformClick()
        Assert.True(WaitFor(Function() f._T_SpeedAxis_0.Text = "0"))
        Dim stopped = f._T_PosAxis_0.Text
        WaitFor(Function() False, 200)
        Assert.Equal(stopped, f._T_PosAxis_0.Text)
    End Sub

    <Fact>
    Public Sub Home_ReturnsTo0()
        d2210_set_position(0, 3000)
        f.OB_HomeMove.Checked = True

        f.CB_Start.PerformClick()

        Assert.True(MoveDone())
        Assert.Equal("0", f._T_PosAxis_0.Text)
        Assert.Equal(0, d2210_get_encoder(0))
    End Sub

    <Fact>
    Public Sub LinearInterpolation_Axes0And1EndAtBothEndPoints()
        f._ChB_MotionAxis_1.Checked = True
        f.OB_LinearInte.Checked = True
        f.OB_RealPosMotion.Checked = True
        f._T_ArcEndPos_0.Text = "3000"
        f._T_ArcEndPos_1.Text = "-4000"

        f.CB_Start.PerformClick()

        Assert.True(MoveDone())
        Assert.Equal("3000", f._T_PosAxis_0.Text)
        Assert.Equal("-4000", f._T_PosAxis_1.Text)
    End Sub

    <Fact>
    Public Sub Arc_EndsAtItsEndPoint()
        '起点 (0,0)，圆心 (2000,0)：顺时针走上半圆的四分之一到 (2000,2000)
        Dim below = False
        f._ChB_MotionAxis_1.Checked = True
        f.OB_ArcInte.Checked = True
        f.OB_ClockArc.Checked = True
        f._T_ArcEndPos_0.Text = "2000"
        f._T_ArcEndPos_1.Text = "2000"
        f._T_ArcCenter_0.Text = "2000"
        f._T_ArcCenter_1.Text = "0"

        f.CB_Start.PerformClick()

        Assert.True(MoveDone(Sub() below = below OrElse Val(f._T_PosAxis_1.Text) < 0))
        Assert.Equal("2000", f._T_PosAxis_0.Text)
        Assert.Equal("2000", f._T_PosAxis_1.Text)
        Assert.False(below)
    End Sub

    <Fact>
    Public Sub ClearPosition_ZeroesCommandAndEncoder()
        d2210_set_position(0, 1234)
        d2210_set_encoder(0, 1234)
        Assert.True(WaitFor(Function() f._T_PosAxis_0.Text = "1234"))

        f.CB_ClrPos.PerformClick()

        Assert.True(WaitFor(Function() f._T_PosAxis_0.Text = "0"))
        f.OB_EncCounter.Checked = True
        WaitFor(Function() False, 100)
        Assert.Equal("0", f._T_PosAxis_0.Text)
    End Sub

    <Fact>
    Public Sub SaveThenLoad_RestoresSettingsFromMotionSetFile()
        f.OB_ContiMove.Checked = True
        f._T_EndPosAxis_0.Text = "1234"
        f._CoB_DirAxis_0.Text = "负"
        f.OB_SCurveSlect.Checked = True
        f.T_InterStrVel.Text = "321"
        f.CB_SaveMotPara.PerformClick()

        f.OB_FixedMove.Checked = True
        f._T_EndPosAxis_0.Text = "1"
        f._CoB_DirAxis_0.Text = "正"
        f.OB_TCurveSelect.Checked = True
        f.T_InterStrVel.Text = "1"
        f.CB_LoadMotPara.PerformClick()

        Assert.True(f.OB_ContiMove.Checked)
        Assert.Equal("1234", f._T_EndPosAxis_0.Text)
        Assert.Equal("负", f._CoB_DirAxis_0.Text)
        Assert.True(f.OB_SCurveSlect.Checked)
        Assert.Equal("321", f.T_InterStrVel.Text)
    End Sub

    <Fact>
    Public Sub LoadFromFileWithoutAxis3_FixedMoveStillRuns()
        '文件里没有第3轴的键：加载后该轴的参数框为空，开始运动时按 0 读
        Dim text = File.ReadAllText("Motion_set.txt")
        Dim axis3 = text.IndexOf("[第3轴]")
        File.WriteAllText("Motion_set.txt", text.Remove(axis3, text.IndexOf("[UTILITY]") - axis3))
        f.CB_LoadMotPara.PerformClick()
        Assert.Equal("", f._T_StrVelAxis_3.Text)
        f._T_EndPosAxis_0.Text = "1000"

        f.CB_Start.PerformClick()

        Assert.True(WaitFor(Function() f._T_PosAxis_0.Text = "1000"))
    End Sub

End Class
