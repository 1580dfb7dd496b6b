' Windows form that drives the four axes of one motion card, picked by UseCard, and shows their
' state on a timer. The start buttons first call ReadMotPara. They then use the shared motion
' values (MotionMode, VelCurve, PosMode, the per-axis arrays) to set a speed profile and issue
' homing, continuous, fixed-length, linear or arc moves. The stop, clear and speed buttons act on
' the same axes. Every card call addresses an axis as UseCard * 4 plus the local index, so UseCard
' 1, axis 2 gives axis 6. Parameters are loaded on Load and by the load and save buttons.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MotionForm
	Inherits System.Windows.Forms.Form
#Region "Windows 窗體設計工具產生的程式碼 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'此為 Windows 窗體設計工具所需的呼叫。
		InitializeComponent()
	End Sub
	'Form 覆寫 Dispose 以清除元件清單。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only on an explicit Dispose call, not from the finalizer
		' path.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'為 Windows Form 設計工具的必要項
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents _TextPclEncoder_0 As System.Windows.Forms.TextBox
	Public WithEvents CommandCloseTimer As System.Windows.Forms.Button
	Public WithEvents _OptionScale_0 As System.Windows.Forms.RadioButton
	Public WithEvents _OptionScale_1 As System.Windows.Forms.RadioButton
	Public WithEvents Frame11 As System.Windows.Forms.GroupBox
	Public WithEvents CommandCstop As System.Windows.Forms.Button
	Public WithEvents CommandCstart As System.Windows.Forms.Button
	Public WithEvents _TextPclEncoder_3 As System.Windows.Forms.TextBox
	Public WithEvents _TextPclEncoder_2 As System.Windows.Forms.TextBox
	Public WithEvents _TextPclEncoder_1 As System.Windows.Forms.TextBox
	Public WithEvents CommandCycleMove As System.Windows.Forms.Button
	Public WithEvents commandIntP45 As System.Windows.Forms.Button
	Public WithEvents OB_EncCounter As System.Windows.Forms.RadioButton
	Public WithEvents OB_ComCounter As System.Windows.Forms.RadioButton
	Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Public WithEvents CB_LoadMotPara As System.Windows.Forms.Button
	Public WithEvents CB_SaveMotPara As System.Windows.Forms.Button
	Public WithEvents T_Tsacc As System.Windows.Forms.TextBox
	Public WithEvents T_Tacc As System.Windows.Forms.TextBox
#End Region
	
	''' <summary>
	''' Four-element scratch arrays (indexes 0 to 3), filled afresh by each interpolation case with
	''' the selected axes in ascending order.
	''' </summary>
	Dim pAxis(3) As Short
	Dim pDist(3) As Integer
	
	
	Private Sub MotionForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		
		'运行方向下拉框：正/负
		For i = 0 To 3
			' Each combo gets item 0 for positive and item 1 for negative, matching the DirAxis 0
			' and 1 meaning stated in the continuous-move case.
			CoB_DirAxis(i).Items.Add("正")
			CoB_DirAxis(i).Items.Add("负")
		Next i
		
		'调入运动参数(Motion_set.txt)
		LoadMotPara()
	End Sub
	
	Private Sub MotionForm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Stopping the timer keeps Tick from writing to text boxes once the form has closed.
		Timer1.Enabled = False
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim i As Short
		
		'显示各轴当前位置(命令位置或反馈位置)和当前速度
		For i = 0 To AXES - 1
			' The radio buttons pick which counter is shown: command position or encoder feedback.
			If OB_ComCounter.Checked = True Then
				T_PosAxis(i).Text = CStr(d2210_get_position(UseCard * 4 + i))
			Else
				T_PosAxis(i).Text = CStr(d2210_get_encoder(UseCard * 4 + i))
			End If
			T_SpeedAxis(i).Text = CStr(d2210_read_current_speed(UseCard * 4 + i))
		Next i
	End Sub
	
	Private Sub CB_LoadMotPara_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_LoadMotPara.Click
		LoadMotPara()
	End Sub
	
	Private Sub CB_SaveMotPara_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_SaveMotPara.Click
		SaveMotPara()
	End Sub
	
	'单轴速度曲线：梯形或S形
	Private Sub SetAxisProfile(ByVal axis As Short)
		' VelCurve 0 selects the trapezoidal profile; any other value selects the S profile with
		' the extra TsaccAxis time. The same Tacc value is passed for both acceleration and
		' deceleration.
		If VelCurve = 0 Then
			Call d2210_set_profile(UseCard * 4 + axis, StrVelAxis(axis), MaxVelAxis(axis), TaccAxis(axis), TaccAxis(axis))
		Else
			Call d2210_set_s_profile(UseCard * 4 + axis, StrVelAxis(axis), MaxVelAxis(axis), TaccAxis(axis), TaccAxis(axis), TsaccAxis(axis), TsaccAxis(axis))
		End If
	End Sub
	
	'单轴定长运动：相对运动时按运行方向取距离的正负
	Private Sub StartFixedMove(ByVal axis As Short)
		Dim Dist As Integer
		
		Dist = EndPos(axis)
		' Only relative moves (PosMode 0) are negated. For example, EndPos 1000 with DirAxis 1
		' becomes -1000. In absolute mode EndPos is the target and the direction setting is
		' ignored.
		If PosMode = 0 And DirAxis(axis) = 1 Then
			Dist = -Dist
		End If
		If VelCurve = 0 Then
			Call d2210_t_pmove(UseCard * 4 + axis, Dist, PosMode)
		Else
			Call d2210_s_pmove(UseCard * 4 + axis, Dist, PosMode)
		End If
	End Sub
	
	Private Sub CB_Start_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_Start.Click
		Dim i As Short
		Dim n As Short
		Dim Cen(1) As Integer
		
		' ReadMotPara runs before MotionMode and the per-axis values are read below.
		ReadMotPara()
		
		Select Case MotionMode
			Case 0 '回原点
				For i = 0 To AXES - 1
					If MotionAxis(i) = AXISSelect Then
						SetAxisProfile(i)
						Call d2210_home_move(UseCard * 4 + i)
					End If
				Next i
				
			Case 1 '连续运动：DirAxis 0 为正(卡方向 1)，1 为负(卡方向 0)
				For i = 0 To AXES - 1
					If MotionAxis(i) = AXISSelect Then
						SetAxisProfile(i)
						If VelCurve = 0 Then
							' 1 - DirAxis maps the UI direction to the card direction: 0 becomes 1
							' and 1 becomes 0.
							Call d2210_t_vmove(UseCard * 4 + i, 1 - DirAxis(i))
						Else
							Call d2210_s_vmove(UseCard * 4 + i, 1 - DirAxis(i))
						End If
					End If
				Next i
				
			Case 2 '定长运动
				For i = 0 To AXES - 1
					If MotionAxis(i) = AXISSelect Then
						SetAxisProfile(i)
						StartFixedMove(i)
					End If
				Next i
				
			Case 3 '线性插补：选中的轴按顺序到 LineEnd
				' n counts the selected axes and decides which line call runs. With zero or one
				' axis selected, the vector profile is still set but no move starts.
				n = 0
				For i = 0 To 3
					If MotionAxis(i) = AXISSelect Then
						pAxis(n) = UseCard * 4 + i
						pDist(n) = LineEnd(i)
						n = n + 1
					End If
				Next i
				Call d2210_set_vector_profile(InterStrVel, InterMaxVel, InterTacc, InterTacc)
				If n = 2 Then
					Call d2210_t_line2(pAxis(0), pDist(0), pAxis(1), pDist(1), PosMode)
				ElseIf n = 3 Then
					Call d2210_t_line3(pAxis(0), pDist(0), pDist(1), pDist(2), PosMode)
				ElseIf n = 4 Then
					Call d2210_t_line4(UseCard, pDist(0), pDist(1), pDist(2), pDist(3), PosMode)
				End If
				
			Case 4 '圆弧插补：两个选中的轴，终点和圆心为绝对位置
				n = 0
				For i = 0 To 3
					' n < 2 caps the arc at the first two selected axes. Any further selected axes
					' are ignored.
					If MotionAxis(i) = AXISSelect And n < 2 Then
						pAxis(n) = UseCard * 4 + i
						pDist(n) = ArcEnd(i)
						Cen(n) = ArcCenter(i)
						n = n + 1
					End If
				Next i
				' With fewer than two axes selected, nothing is sent to the card.
				If n = 2 Then
					Call d2210_set_vector_profile(InterStrVel, InterMaxVel, InterTacc, InterTacc)
					Call d2210_arc_move(pAxis(0), pDist(0), Cen(0), ArcDir)
				End If
		End Select
	End Sub
	
	Private Sub CB_Stop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_Stop.Click
		Dim i As Short
		
		'停止模式：0 减速停止，1 立即停止
		If OB_DecelStop.Checked = True Then
			' The radio button is read at click time, so StopMode always reflects the current
			' choice. Every axis is stopped, whether or not it is selected.
			StopMode = 0
		Else
			StopMode = 1
		End If
		
		For i = 0 To AXES - 1
			If StopMode = 0 Then
				Call d2210_decel_stop(UseCard * 4 + i)
			Else
				Call d2210_imd_stop(UseCard * 4 + i)
			End If
		Next i
	End Sub
	
	Private Sub CB_ClrPos_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_ClrPos.Click
		Dim i As Short
		
		'命令位置和反馈位置清零
		For i = 0 To AXES - 1
			' Both counters are zeroed, so either display mode reads 0 afterwards.
			Call d2210_set_position(UseCard * 4 + i, 0)
			Call d2210_set_encoder(UseCard * 4 + i, 0)
		Next i
	End Sub
	
	Private Sub CB_DynaDec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_DynaDec.Click
		Dim i As Short
		
		'运动中把选中轴的速度降为当前速度的一半
		For i = 0 To AXES - 1
			' Selection comes from the check boxes directly rather than from ReadMotPara values,
			' so this works mid-move without re-reading parameters.
			If ChB_MotionAxis(i).CheckState = AXISSelect Then
				' Each selected axis gets half its speed reading at click time; for example, 4000
				' becomes 2000.
				Call d2210_change_speed(UseCard * 4 + i, d2210_read_current_speed(UseCard * 4 + i) / 2)
			End If
		Next i
	End Sub
	
	Private Sub commandIntP45_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles commandIntP45.Click
		'第0轴和第1轴等距离的45度直线插补(相对运动，距离取第0轴终点位置)
		ReadMotPara()
		Call d2210_set_vector_profile(InterStrVel, InterMaxVel, InterTacc, InterTacc)
		' Both axes get the same distance EndPos(0) in relative mode 0, so they move equally and
		' the path is at 45 degrees.
		Call d2210_t_line2(UseCard * 4 + AXIS0, EndPos(0), UseCard * 4 + AXIS1, EndPos(0), 0)
	End Sub
	
	Private Sub CommandCstart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCstart.Click
		Dim i As Short
		
		'选中的轴先设好速度，再一起启动定长运动
		ReadMotPara()
		' Profiles for all selected axes are set in a first pass. The second pass then issues the
		' starts back to back, with no profile calls between them.
		For i = 0 To AXES - 1
			If MotionAxis(i) = AXISSelect Then
				SetAxisProfile(i)
			End If
		Next i
		For i = 0 To AXES - 1
			If MotionAxis(i) = AXISSelect Then
				StartFixedMove(i)
			End If
		Next i
	End Sub
	
	Private Sub CommandCstop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCstop.Click
		Dim i As Short
		
		For i = 0 To AXES - 1
			If ChB_MotionAxis(i).CheckState = AXISSelect Then
				' Only checked axes get the simultaneous stop call.
				Call d2210_simultaneous_stop(UseCard * 4 + i)
			End If
		Next i
	End Sub
	
	Private Sub CommandCloseTimer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCloseTimer.Click
		' This toggles polling, and the button caption shows the resulting state.
		If Timer1.Enabled = True Then
			Timer1.Enabled = False
			CommandCloseTimer.Text = "定时器为关"
		Else
			Timer1.Enabled = True
			CommandCloseTimer.Text = "定时器为开"
		End If
	End Sub
	
End Class
