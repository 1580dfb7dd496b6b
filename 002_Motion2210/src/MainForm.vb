''' <summary>
''' Main window of the motion-card tool. On load it initializes the control cards, lists one card
''' number per card found, and picks card 0. Its buttons open the other forms, and closing the
''' window shuts the cards down. The card chosen in the combo box is stored in the shared UseCard
''' value.
''' </summary>
Friend Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub CB_Exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_Exit.Click

        Me.Close()

    End Sub


    Private Sub CB_IoCheck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_IoCheck.Click

        IoFormControl.Show()

    End Sub

    Private Sub CB_ParaSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_ParaSet.Click

        ParaForm.Show()


    End Sub


    Private Sub CB_TestMotion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_TestMotion.Click

        MotionForm.Show()

    End Sub

    Private Sub CoB_CardNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CoB_CardNo.TextChanged

        ' Typed text that is empty, not a whole number, or outside the Short range selects card 0.
        Short.TryParse(CoB_CardNo.Text, UseCard)

    End Sub

    Private Sub CoB_CardNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CoB_CardNo.SelectedIndexChanged

        ' List items are only the strings "0" to TotalCards-1 added at load, so this conversion
        ' gets a whole number.
        UseCard = CShort(CoB_CardNo.Text)


    End Sub
    Private Sub Command1_Click()
        Dim current_pos As Integer
        Dim i As Short

        current_pos = d2210_get_position(1)

        For i = 0 To 3

        Next i
    End Sub
    Private Sub CommandCounter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCounter.Click

        FormCounter.Show()
    End Sub

    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim j As Integer

        '回调硬件及运动控制卡的配置
        HardCfgPath = ".\hardware_set.txt"   '设置硬件信息自动保存文件
        MotCfgPath = ".\Motion_set.txt"      '设置运动参数自动保存文件

        ' The return value holds a code: 0 means no card, above 1000 means a failed card, with its
        ' index equal to the value minus 1000 (1003 names card 3), and otherwise it is the card
        ' count. A negative value matches no branch, so the list stays empty.
        TotalCards = d2210_board_init() '进行控制卡的初始化
        If TotalCards = 0 Then '没有定义控制卡
            MsgBox("未找到DMC2200运动控制卡，单击<确定>进入模拟演示界面！")
        ElseIf TotalCards > 1000 Then '初始化失败,返回值是(code-1000)
            MsgBox("第" & CStr(TotalCards - 1000) & "张卡初始化失败，请检测硬件！")
            ' Calling the exit handler closes the form, which also raises FormClosed and its
            ' shutdown calls.
            CB_Exit_Click(CB_Exit, New System.EventArgs())
        ElseIf TotalCards > 0 Then '初始化成功，界面上给出卡号
            ' With TotalCards = 2, this adds "0" and "1".
            For j = 0 To TotalCards - 1
                CoB_CardNo.Items.Add(CStr(j))
            Next j

            UseCard = 0  '使用初始化成功的第一张卡
           
            SetHardPara()

        End If

    End Sub

    Private Sub MainForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' This runs on every close, including the one after a failed initialization.
        Fenratix_Shutdown(False) '控制卡关闭,关闭所有定义过得控制卡
        d2210_board_close()

    End Sub

    Private Sub Text1_Change()

    End Sub
End Class
