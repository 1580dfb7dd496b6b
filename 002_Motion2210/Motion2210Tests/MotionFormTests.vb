Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Motion2210
Imports Xunit

''' <summary>
''' 运动操作测试（MotionForm）：从主窗体的"运动测试"打开，像用户一样填参数、点按钮，
''' 在模拟卡上看 Timer1 显示的位置和速度。每个测试结束时恢复 Motion_set.txt。
''' </summary>
Public Class MotionFormTests
    Implements IDisposable

    Private ReadOnly savedMotPara As Byte()
    '先于程序的窗体打开、拒绝关闭：主窗体关闭时 Fenratix_Shutdown 关到它就停，不执行 End
    Private ReadOnly host As New Form With {.ShowInTaskbar = False}
    Private hostMayClose As Boolean
    Private ReadOnly f As MotionForm

    Public Sub New()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        savedMotPara = File.ReadAllBytes("Motion_set.txt")
        AddHandler host.FormClosing, Sub(sender, e) e.Cancel = Not hostMayClose
        host.Show()

        Dim main As New MainForm()
        main.Show()
        main.CB_TestMotion.PerformClick()
        f = Global.Motion2210.My.MyProject.Forms.MotionForm
        '只选第0轴，速度调快，相对运动，位置清零
        f._ChB_MotionAxis_0.Checked = True
        f._ChB_MotionAxis_1.Checked = False
        f._T_MaxVelAxis_0.Text = "20000"
        f.T_InterMaxVel.Text = "20000"
        f.OB_ContraPosMove.Checked = True
        f.CB_ClrPos.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        d2210_emg_stop()
        For Each form As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            form.Close()
        Next
        hostMayClose = True
        host.Close()
        File.WriteAllBytes("Motion_set.txt", savedMotPara)
    End Sub

    '处理窗体消息（Timer1 刷新显示），直到条件成立或超时；每轮调用 seen
    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000, Optional ByVal seen As Action = Nothing) As Boolean
        Dim watch = Stopwatch.StartNew()
        While Not condition() AndAlso watch.ElapsedMilliseconds < ms
            Application.DoEvents()
            If seen IsNot Nothing Then seen()
            Threading.Thread.Sleep(5)
        End While
        Return condition()
    End Function

    '先等显示出运动，再等两轴速度都回到 0
    Private Function MoveDone() As Boolean
        WaitFor(Function() f._T_SpeedAxis_0.Text <> "0" OrElse f._T_SpeedAxis_1.Text <> "0")
        Return WaitFor(Function() f._T_SpeedAxis_0.Text = "0" AndAlso f._T_SpeedAxis_1.Text = "0")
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

        WaitFor(Function() f._T_SpeedAxis_0.Text <> "0" OrElse f._T_SpeedAxis_1.Text <> "0")
        Assert.True(WaitFor(Function() f._T_SpeedAxis_0.Text = "0" AndAlso f._T_SpeedAxis_1.Text = "0", 5000,
                            Sub() below = below OrElse Val(f._T_PosAxis_1.Text) < 0))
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

End Class
