' Shows and drives the digital I/O of one motion card, chosen by UseCard, through calls named
' d2210_*. Load configures the ERC and EMG pins and then calls SetHardPara. Timer1_Tick polls
' ports, registers and per-axis status words, and colors each indicator label green when its pin
' or bit reads 0 and red when it is set. The click handlers write output bits, the whole output
' port, or the CMP, SEVON and ERC pins of the card's four axes, numbered UseCard * 4 to UseCard *
' 4 + 3. The timer shows each written state on its next tick.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Color

Partial Friend Class IoFormControl
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' These two boxes get the input and output port values as hex text on every tick.
	''' </summary>
	Public WithEvents TextOutState As System.Windows.Forms.TextBox
	Public WithEvents TextState As System.Windows.Forms.TextBox
	''' <summary>
	''' These four labels are single controls, not per-axis arrays, so the timer loop repaints them
	''' once per axis and the last axis read decides their color.
	''' </summary>
	Public WithEvents S_CEMG As System.Windows.Forms.Label
	Public WithEvents S_CSD As System.Windows.Forms.Label
	Public WithEvents S_CSTP As System.Windows.Forms.Label
	Public WithEvents S_CSTA As System.Windows.Forms.Label

    ''' <summary>
    ''' Button index i maps to output channel i + 1. The handler reads the bit first and writes its
    ''' opposite, so each click flips it.
    ''' </summary>
    Private Sub CB_OutNo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CB_OutNo.Click
        Dim Index As Short = CB_OutNo.GetIndex(eventSender)
        If d2210_read_outbit(UseCard, Index + 1) = 0 Then
            d2210_write_outbit(UseCard, Index + 1, 1)
        Else
            d2210_write_outbit(UseCard, Index + 1, 0)
        End If

    End Sub

    Private Sub CmdOFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOFF.Click
        ' Writing 0 clears every bit of the output port. CommandOn does the reverse.
        d2210_write_outport((UseCard), &H0)
    End Sub

    ''' <summary>
    ''' Index 0 writes 0 to all four CMP pins and any other index writes 1. The loop always covers
    ''' four axes, not AXES.
    ''' </summary>
    Private Sub Command_CMP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command_CMP.Click
        Dim index As Short = Command_CMP.GetIndex(eventSender)
        Dim i As Short

        For i = 0 To 3
            If index = 0 Then
                d2210_write_CMP_PIN(UseCard * 4 + i, 0)
            Else
                d2210_write_CMP_PIN(UseCard * 4 + i, 1)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Works the same way as Command_CMP_Click, for the SEVON pins: index 0 writes 0 and any other
    ''' index writes 1.
    ''' </summary>
    Private Sub Command_SEVON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command_SEVON.Click
        Dim index As Short = Command_SEVON.GetIndex(eventSender)
        Dim i As Short

        For i = 0 To 3
            If index = 0 Then
                d2210_write_SEVON_PIN(UseCard * 4 + i, 0)
            Else
                d2210_write_SEVON_PIN(UseCard * 4 + i, 1)
            End If
        Next i
    End Sub

    Private Sub CommandERC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandERC.Click
        Dim i As Short
        ' 2 ^ 9 = 512 = &H200, the same bit the S_ERC indicator shows. The state is read from the
        ' selected card's first axis only. When it is set, all four pins are written 0, otherwise 1,
        ' so each click flips them.
        If (d2210_get_rsts(UseCard * 4) And (2 ^ 9)) <> 0 Then
            For i = 0 To 3
                d2210_write_ERC_PIN(UseCard * 4 + i, 0)
            Next i
        Else
            For i = 0 To 3
                d2210_write_ERC_PIN(UseCard * 4 + i, 1)
            Next
        End If
    End Sub

    Private Sub CommandOn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandOn.Click
        ' As a VB literal, &HFFFFFFFF is the Integer -1, so all 32 port bits are written as 1.
        d2210_write_outport((UseCard), &HFFFFFFFF)
    End Sub

    Private Sub CommandWop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CommandWop.Click
        ' The box text is parsed as a 16-bit hex word. Text that is not a hex number is ignored.
        Dim WordValue As Short
        ' For example, "FFFF" parses to -1, with all 16 bits set. "10000" overflows a Short, so
        ' TryParse fails and nothing is written.
        If Short.TryParse(TextOption.Item(2).Text, System.Globalization.NumberStyles.HexNumber, Nothing, WordValue) Then
            write_word_pcl_otpw(UseCard, 8, WordValue)
        End If
    End Sub

    Private Sub IoFormControl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim i As Short

        For i = 0 To AXES - 1
            ' ERC pins are configured for UseCard * 4 + i, the axis numbers used elsewhere. The
            ' EMG call repeats with the same arguments on each pass.
            d2210_config_ERC_PIN(UseCard * 4 + i, 1, 0, 6, 1)
            d2210_config_EMG_PIN(UseCard, 1, 0)
        Next i
        ' This runs once, after the pin settings of every axis have been written.
        SetHardPara()
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim StsValue As Short
        Dim RsValue As Integer
        Dim TempLatch As Integer
        Dim i As Short
        Dim Value As Integer

        ' These two status reads use the selected card's first two axes, with the same UseCard
        ' offset as the loop below.
        TextOption.Item(0).Text = Hex(d2210_axis_status(UseCard * 4))
        TextOption.Item(1).Text = Hex(d2210_axis_status(UseCard * 4 + 1))

        ' These register reads pass the card and an in-card index of 0 or 1, not the UseCard * 4
        ' axis numbers.
        TextRenv2.Item(0).Text = Hex(d2210_read_pcl_register(UseCard, 0, &HDD))
        TextRenv2.Item(1).Text = Hex(d2210_read_pcl_register(UseCard, 1, &HDD))
        TextState.Text = Hex(d2210_read_inport(UseCard))
        TextOutState.Text = Hex(d2210_read_outport(UseCard))

        ' The latch flags are read once, before the loop, and bit i is tested for axis i.
        TempLatch = d2210_get_latch_flag(UseCard)
        ' numbers of the axises are from 0  to 1
        For i = 0 To AXES - 1
            ' The io status word feeds the ALM, PEL, NEL and ORG lamps, and the rsts word feeds
            ' the rest.
            StsValue = d2210_axis_io_status(UseCard * 4 + i)
            RsValue = d2210_get_rsts(UseCard * 4 + i)

            Value = d2210_read_RDY_PIN(UseCard * 4 + i)
            If Value = 0 Then
                ' OLE colors are BGR, so &HFF00 gives green and &HFF gives red. A pin read of 0
                ' shows green.
                S_RDY.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_RDY.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If

            Value = d2210_read_SEVON_PIN(UseCard * 4 + i)
            If Value = 0 Then
                S_SEVON.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_SEVON.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If

            Value = d2210_read_CMP_PIN(UseCard * 4 + i)
            If Value = 0 Then
                S_cmp.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_cmp.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If

            ' For example, StsValue = &H1800 sets &H800 and &H1000, so ALM and PEL turn red while
            ' NEL and ORG stay green.
            If ((StsValue And &H800) = &H0) Then
                S_ALM.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_ALM.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
            If ((StsValue And &H1000) = &H0) Then
                S_PEL.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_PEL.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
            If ((StsValue And &H2000) = &H0) Then
                S_NEL.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_NEL.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
            If ((StsValue And &H4000) = &H0) Then
                S_ORG.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_ORG.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If

            If ((RsValue And &H10) = &H0) Then
                S_CSD.BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_CSD.BackColor = ColorTranslator.FromOle(&HFF)
            End If

            If ((RsValue And &H20) = &H0) Then
                S_CSTA.BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_CSTA.BackColor = ColorTranslator.FromOle(&HFF)
            End If

            If ((RsValue And &H40) = &H0) Then
                S_CSTP.BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_CSTP.BackColor = ColorTranslator.FromOle(&HFF)
            End If
            If ((RsValue And &H80) = &H0) Then
                S_CEMG.BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_CEMG.BackColor = ColorTranslator.FromOle(&HFF)
            End If

            ' This is the &H200 bit that CommandERC_Click tests on the card's first axis before it
            ' writes the ERC pins.
            If ((RsValue And &H200) = &H0) Then
                S_ERC.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_ERC.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
            If ((RsValue And &H800) = &H0) Then
                S_EXPP.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_EXPP.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
            If ((RsValue And &H1000) = &H0) Then
                S_EXPM.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_EXPM.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
            If ((RsValue And &H4000) = &H0) Then
                S_SD.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_SD.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
            If ((RsValue And &H8000) = &H0) Then
                S_INP.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_INP.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If

            ' The INDEX lamp tests &H400, which lies between the ERC bit and the EXPP bit in the
            ' rsts word.
            If ((RsValue And &H400) = &H0) Then
                S_INDEX.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_INDEX.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If

            ' With Option Strict Off, the Double from 2 ^ i is converted so that And can test one
            ' bit. For example, with TempLatch = &H3 and i = 1, the test gives 2, so axis 1 shows
            ' red.
            If (TempLatch And 2 ^ i) <> &H0 Then

                S_LTC.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            Else

                S_LTC.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            End If
        Next i
        ' numbers of the channel of input signals are from 1  to 20
        For i = 0 To 20 - 1
            ' Label index i shows channel i + 1, so label 0 reflects input 1.
            If d2210_read_inbit(UseCard, i + 1) = 0 Then
                S_InputNo.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_InputNo.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
        Next i
        ' numbers of the channel of output signals are from 1  to 20
        For i = 0 To 20 - 1
            ' The output lamps read back bit by bit, so the bits that CB_OutNo flips show here on
            ' the next tick.
            If d2210_read_outbit(UseCard, i + 1) = 0 Then
                S_OutputNo.Item(i).BackColor = ColorTranslator.FromOle(&HFF00)
            Else
                S_OutputNo.Item(i).BackColor = ColorTranslator.FromOle(&HFF)
            End If
        Next i

    End Sub

End Class
