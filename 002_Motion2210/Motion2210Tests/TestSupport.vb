Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Motion2210
Imports Xunit

'窗体和模拟卡是全进程共用的，测试依次运行
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 各测试类共用：在测试输出目录运行，模拟卡从已知状态开始（轴停、位置与计数为 0、输出全关、锁存标志清除），
''' 测试结束时停轴、关输出、关掉程序的窗体并恢复 hardware_set.txt 与 Motion_set.txt。
''' </summary>
Public MustInherit Class TestSupport
    Implements IDisposable

    Private ReadOnly savedHardPara As Byte()
    Private ReadOnly savedMotPara As Byte()
    ''' <summary>
    ''' 代表测试进程本身的窗体，先于程序的窗体打开、拒绝关闭：退出时 Fenratix_Shutdown 关到它就停，
    ''' 不执行 End（否则测试进程随之结束）。
    ''' </summary>
    Protected ReadOnly host As New Form With {.ShowInTaskbar = False}
    Private hostMayClose As Boolean

    '灯色：红 = 信号为 1，绿 = 信号为 0（实例字段：在 host 占住 X 连接之后才算）
    Protected ReadOnly Lit As Integer = ColorTranslator.FromOle(&HFF).ToArgb()
    Protected ReadOnly Dark As Integer = ColorTranslator.FromOle(&HFF00).ToArgb()

    Protected Sub New()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        savedHardPara = File.ReadAllBytes("hardware_set.txt")
        savedMotPara = File.ReadAllBytes("Motion_set.txt")
        For axis As Short = 0 To 3
            d2210_imd_stop(axis)
            d2210_set_position(axis, 0)
            d2210_set_encoder(axis, 0)
        Next
        d2210_write_outport(0, 0)
        d2210_reset_latch_flag(0)
        d2210_reset_clear_flag(0)
        AddHandler host.FormClosing, Sub(sender, e) e.Cancel = Not hostMayClose
        host.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For axis As Short = 0 To 3
            d2210_imd_stop(axis)
        Next
        d2210_write_outport(0, 0)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            f.Close()
        Next
        hostMayClose = True
        host.Close()
        File.WriteAllBytes("hardware_set.txt", savedHardPara)
        File.WriteAllBytes("Motion_set.txt", savedMotPara)
    End Sub

    '如用户一样启动程序：主窗体 Load 时初始化卡、发送硬件参数
    Friend Shared Function Start() As MainForm
        Dim main As New MainForm()
        main.Show()
        Return main
    End Function

    '点按钮，返回它打开的窗体
    Friend Shared Function Opens(Of T As Form)(ByVal button As Button) As T
        button.PerformClick()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    '处理窗体消息（Timer1 刷新显示），直到条件成立或超时；每轮调用 seen
    Protected Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000, Optional ByVal seen As Action = Nothing) As Boolean
        Dim watch = Stopwatch.StartNew()
        While Not condition() AndAlso watch.ElapsedMilliseconds < ms
            Application.DoEvents()
            If seen IsNot Nothing Then seen()
            Threading.Thread.Sleep(5)
        End While
        Return condition()
    End Function

End Class
