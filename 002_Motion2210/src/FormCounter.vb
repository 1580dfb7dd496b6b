' Runs latch and counter tests on the motion card selected by UseCard. Timer1 polls the card's
' latch flag word, each axis's encoder count and latch value, and several PLD registers. It
' colours indicator controls red or green from the flag bits and logs latched X/Y positions to
' TextLatchResult. Buttons write pin modes, the trigger channel, speaker logic and PLD registers,
' and clear encoders or flags. Flag_latched is shared between the timer and the reset-trigger
' button, and pauses logging after a latch in manual mode.
Option Strict Off
Option Explicit On
Friend Class FormCounter
	Inherits System.Windows.Forms.Form
	'锁存测试
	
	Const DMC2200_PLDADDR_CMR As Short = 64s ''脉冲输出或编码计数模式
	Const DMC2200_PLDADDR_ELL_REG As Short = 120s
	Const DMC2200_PLDADDR_GOUT As Short = 68s 'GOUT r/w 0 figure
	Const DMC2200_PLDADDR_GIN As Short = 76s 'GIN r 0 figure
	
	Const DMC2200_PLDADDR_SEL_EDGE_REG As Short = 72s
	
	Dim Flag_latched As Short
	
	''' <summary>
	''' Both branches click CommandPLDsetReg, so the PLD registers are written whatever ver is; ver
	''' only decides whether the register labels, text boxes and the two toggle buttons are shown.
	''' </summary>
	Private Sub verson_control(ByVal ver As Short)
		With Me
			If ver = 0 Then
				.LabelELL.Visible = True
				.LabelCMR.Visible = True
				.LabelGin.Visible = True
				.LabelGout.Visible = True
				.LabelSEL.Visible = True
				.CommandPLDsetReg.PerformClick()
				
				.Label6.Visible = True
				.Label7.Visible = True
				.Label8.Visible = True
				.Label9.Visible = True
				.Label10.Visible = True
				.TextCMR.Visible = True
				.TextGin.Visible = True
				.TextGout.Visible = True
				.TextSEL.Visible = True
				.CommandCh.Visible = True
				.CommandLeclogic.Visible = True
				
			Else
				.LabelELL.Visible = False
				.LabelCMR.Visible = False
				.LabelGin.Visible = False
				.LabelGout.Visible = False
				.LabelSEL.Visible = False
				.CommandPLDsetReg.PerformClick()
				
				.Label6.Visible = False
				.Label7.Visible = False
				.Label8.Visible = False
				.Label9.Visible = False
				.Label10.Visible = False
				.TextCMR.Visible = False
				.TextGin.Visible = False
				.TextGout.Visible = False
				.TextSEL.Visible = False
				.CommandCh.Visible = False
				.CommandLeclogic.Visible = False
				
			End If
		End With
	End Sub
	
	Private Sub CommandCls_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCLS.Click
		With Me.TextLatchResult
			.Text = ""
		End With
		
	End Sub
	
	Private Sub CommandEZmdoe_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandEZmdoe.Click
		Dim i As Short
		
		' The same EZ and LTC mode text goes to all four axes, each with 0 as the second argument.
		For i = 0 To 3
			Call d2210_config_EZ_PIN(i, 0, Me.TextEZmode.Text)
			Call d2210_config_LTC_PIN(i, 0, Me.TextLTCmode.Text)
		Next 
	End Sub
	
	Private Sub CommandLeclogic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandLeclogic.Click
		With Me.CommandLeclogic
			' The button caption holds the current state, so each click writes the opposite logic
			' level and flips the caption to match.
			If .Text = "LedLg0" Then
				Call d2210_set_speaker_logic(UseCard, 1)
				.Text = "LedLg1"
			Else
				Call d2210_set_speaker_logic(UseCard, 0)
				.Text = "LedLg0"
			End If
		End With
		
	End Sub
	
	Private Sub CommandCh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandCh.Click
		With Me.CommandCh
			If .Text = "LTC0" Then
				Call d2210_triger_chunnel(UseCard, 1)
				.Text = "LTC1"
			Else
				Call d2210_triger_chunnel(UseCard, 0)
				.Text = "LTC0"
			End If
		End With
	End Sub
	
	Private Sub commandClearCounter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles commandClearCounter.Click
		Dim j As Short
		' Zeroes the four encoders that belong to the current card.
		For j = 0 To 3
			
			Call d2210_set_encoder(UseCard * 4 + j, 0)
		Next 
	End Sub
	
	Private Sub CommandConfigureCounter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandConfigureCounter.Click
		ParaForm.Show()
		' Index 2 opens the third tab of ParaForm.
		ParaForm.SSTab1.SelectedIndex = 2
	End Sub
	
	
	Private Sub CommandPLDsetReg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandPLDsetReg.Click
		Dim i As Short
		
		With Me
			' The text boxes hold bare hex digits; the "&H" prefix makes the conversion read them
			' as hex, so "1F" gives 31. CDbl throws on text it cannot parse, while Val returns 0
			' instead.
			Call write_dword_pld_register(UseCard, DMC2200_PLDADDR_CMR, CDbl("&H" & .TextCMR.Text))
			Call write_dword_pld_register(UseCard, DMC2200_PLDADDR_ELL_REG, "&H" & .TextELL.Text)
			
			For i = 0 To 0
			Next 
			
			Call write_dword_pld_register(UseCard, DMC2200_PLDADDR_SEL_EDGE_REG, Val("&H" & .TextSEL.Text))
		End With
	End Sub
	
	Private Sub commandResetClsCounter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles commandResetClsCounter.Click
		Call d2210_reset_clear_flag(UseCard)
	End Sub
	
	Private Sub commandResetTriggerFlag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles commandResetTriggerFlag.Click
		Call d2210_reset_latch_flag(UseCard)
		
		' Clearing Flag_latched lets Timer1 log the next latch again after manual mode paused it.
		Flag_latched = 0
	End Sub
	
	Private Sub FormCounter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Timer1.Enabled = True
		
		
		Flag_latched = 0
		
		Flag_latched = 0
		' Option 0 selects auto mode, where the timer resets the hardware latch flag itself after
		' each logged latch.
		OptionAutoLatch(0).Checked = True
		
	End Sub
	
	Private Sub FormCounter_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		' Stops polling the card once the form is gone.
		Timer1.Enabled = False
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim flag As Integer
		Dim i As Short
		
		' The flag word holds four bit groups per axis i: bit i is Trigger, i+4 is ClsCounter, i+8
		' is TriggerState and i+12 is ClsCounterState. For axis 2 these are bits 2, 6, 10 and 14,
		' so &H400 lights only S_TriggerState(2).
		flag = d2210_get_latch_flag(UseCard)
		
		For i = 0 To AXES - 1
			If (flag And 2 ^ i) <> 0 Then
				' OLE colours are in BGR order, so &HFF is red for a set bit and &HFF00 is green
				' for a clear one.
				S_Trigger(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
				
			Else
				S_Trigger(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00&)
			End If
			
			If (flag And 2 ^ (i + 4)) <> 0 Then
				S_ClsCounter(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
				
			Else
				S_ClsCounter(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00&)
			End If
			
			If (flag And 2 ^ (i + 8)) <> 0 Then
				S_TriggerState(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
				
			Else
				S_TriggerState(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00&)
			End If
			
			If (flag And 2 ^ (i + 12)) <> 0 Then
				S_ClsCounterState(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
				
			Else
				S_ClsCounterState(i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFF00&)
			End If
			
			' Encoder numbers here are UseCard*4+i, so card 1, axis 0 reads encoder 4.
			T_PosAxis(i).Text = CStr(d2210_get_encoder(UseCard * 4 + i))
			
			'双曲线研究，坐标是连续的2个轴
			T_LatchAxis(i).Text = CStr(d2210_get_latch_value(UseCard * 4 + i))
			
		Next 
		
		' &HF00 tests the TriggerState bits 8 to 11. The logged X and Y values are the axis 0 and
		' 1 latch values that the loop above has just shown. In auto mode the flag is reset so
		' logging goes on. Otherwise Flag_latched=1 stops further lines until the reset-trigger
		' button is pressed.
		If Flag_latched = 0 Then
			flag = d2210_get_latch_flag(UseCard)
			If (flag And &HF00L) <> 0 Then
				TextLatchResult.Text = TextLatchResult.Text & "Xpos = " & T_LatchAxis(0).Text & "   Ypos = " & T_LatchAxis(1).Text
				TextLatchResult.Text = TextLatchResult.Text & vbNewLine
				If OptionAutoLatch(0).Checked Then
					Flag_latched = 0
					Call d2210_reset_latch_flag(UseCard)
				Else
					Flag_latched = 1
				End If
			End If
		End If
		
		' The registers are read back on every tick and shown in hex without a prefix, the same
		' form the text boxes take for writing.
		LabelCMR.Text = Hex(read_dword_pld_register(UseCard, DMC2200_PLDADDR_CMR))
		LabelSEL.Text = Hex(read_dword_pld_register(UseCard, DMC2200_PLDADDR_SEL_EDGE_REG))
		LabelGout.Text = Hex(read_dword_pld_register(UseCard, DMC2200_PLDADDR_GOUT))
		LabelGin.Text = Hex(read_dword_pld_register(UseCard, DMC2200_PLDADDR_GIN))
		LabelELL.Text = Hex(read_dword_pld_register(UseCard, DMC2200_PLDADDR_ELL_REG))
		
		
	End Sub
	
End Class
