Imports Motion2210
Imports Xunit

''' <summary>
''' I/O检测（IoFormControl）：经窗体自己的按钮与 Timer1 在模拟卡上走一遍。
''' 红灯 = 信号为 1，绿灯 = 信号为 0。
''' </summary>
Public Class IoFormControlTests
    Inherits TestSupport

    Private ReadOnly form As IoFormControl

    Public Sub New()
        '如用户一样：主窗体启动（初始化卡、发送硬件参数），再点 I/O检测
        form = Opens(Of IoFormControl)(Start().CB_IoCheck)
    End Sub

    <Fact>
    Public Sub OrgLamp_LitWhileAxisStandsAtZero()
        d2210_set_position(0, 0)
        d2210_set_position(1, 500)
        Try
            Assert.True(WaitFor(Function() form.S_ORG.Item(0).BackColor.ToArgb() = Lit))
            Assert.Equal(Dark, form.S_ORG.Item(1).BackColor.ToArgb())
        Finally
            d2210_set_position(1, 0)
        End Try
        Assert.True(WaitFor(Function() form.S_ORG.Item(1).BackColor.ToArgb() = Lit))
    End Sub

    <Fact>
    Public Sub OutputToggle3_SwitchesOutput3AndItsLamp()
        form._CB_OutNo_2.PerformClick()
        Assert.Equal(1, d2210_read_outbit(0, 3))
        Assert.True(WaitFor(Function() form.S_OutputNo.Item(2).BackColor.ToArgb() = Lit))

        form._CB_OutNo_2.PerformClick()
        Assert.Equal(0, d2210_read_outbit(0, 3))
        Assert.True(WaitFor(Function() form.S_OutputNo.Item(2).BackColor.ToArgb() = Dark))
    End Sub

    <Fact>
    Public Sub AllOnAllOff_SetTheOutputPort()
        form.CommandOn.PerformClick()
        Assert.Equal(1, d2210_read_outbit(0, 1))
        Assert.Equal(1, d2210_read_outbit(0, 20))
        Assert.True(WaitFor(Function() form.S_OutputNo.Item(19).BackColor.ToArgb() = Lit))

        form.CmdOFF.PerformClick()
        Assert.Equal(0, d2210_read_outport(0))
        Assert.True(WaitFor(Function() form.S_OutputNo.Item(19).BackColor.ToArgb() = Dark))
    End Sub

    <Fact>
    Public Sub ServoOnAndCmpButtons_ChangePinsAndLamps()
        form._Command_SEVON_1.PerformClick()
        form._Command_CMP_1.PerformClick()
        Assert.Equal(1, d2210_read_SEVON_PIN(1))
        Assert.Equal(1, d2210_read_CMP_PIN(1))
        Assert.True(WaitFor(Function() form.S_SEVON.Item(1).BackColor.ToArgb() = Lit AndAlso form.S_cmp.Item(1).BackColor.ToArgb() = Lit))

        form._Command_SEVON_0.PerformClick()
        form._Command_CMP_0.PerformClick()
        Assert.Equal(0, d2210_read_SEVON_PIN(1))
        Assert.Equal(0, d2210_read_CMP_PIN(1))
        Assert.True(WaitFor(Function() form.S_SEVON.Item(1).BackColor.ToArgb() = Dark AndAlso form.S_cmp.Item(1).BackColor.ToArgb() = Dark))
    End Sub

    <Fact>
    Public Sub HexTexts_ShowTheCardStatusWords()
        d2210_write_outport(0, &H15)
        d2210_t_vmove(0, 1)
        Assert.True(WaitFor(Function() form.TextOutState.Text = "15" AndAlso form.TextOption.Item(0).Text = "1"))
        Assert.Equal("0", form.TextState.Text)
        Assert.Equal("0", form.TextOption.Item(1).Text)
    End Sub

    <Fact>
    Public Sub WriteWord_TakesFFFFAndSkipsTextThatIsNotHex()
        '写入框按 16 位十六进制读：超过 7FFF 的字和非十六进制的文字都不让按钮抛异常
        form.TextOption.Item(2).Text = "FFFF"
        Assert.Null(Record.Exception(Sub() form.CommandWop.PerformClick()))
        form.TextOption.Item(2).Text = "zz"
        Assert.Null(Record.Exception(Sub() form.CommandWop.PerformClick()))
    End Sub

End Class
