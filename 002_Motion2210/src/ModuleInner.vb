''' <summary>
''' Shared state and helpers for driving the DMC2210.dll card library: constants and native
''' declarations, per-axis parameter arrays, and INI persistence for two configuration files.
''' Hardware settings go from ParaForm into HardCfgPath through SaveHardPara, come back into the
''' form through LoadHardPara, and go from the file to the card through SetHardPara, which also
''' fills the per-axis arrays on the way. Motion settings follow a parallel path: SaveMotPara and
''' LoadMotPara move MotionForm fields to and from MotCfgPath, while ReadMotPara copies the form
''' straight into the module-level arrays and scalars without touching any file. Per-axis INI
''' sections are named from the axis number, and card-wide settings sit in a UTILITY section.
''' HardCfgPath, MotCfgPath and UseCard must be set before these routines run.
''' </summary>
Module ModuleInner

    ''' <summary>
    ''' Number of axes SetHardPara pushes to the card; its loop runs while AxisNo is below this
    ''' value, so only axis sections 0 and 1 are applied, even though the per-axis arrays and the
    ''' motion routines cover four axes.
    ''' </summary>
    Public Const AXES As Short = 2
    '板卡数
    Public TotalCards As Short
    '最大卡数

    Public m_nAxisST As Short
    ''' <summary>
    ''' Card index used to form logical axis numbers: SetHardPara passes UseCard * 4 + AxisNo, so
    ''' each card owns four consecutive axis numbers (card 1, local axis 1 gives 5), while the EMG
    ''' and latch calls receive UseCard itself.
    ''' </summary>
    Public UseCard As Short
    Public g_useCard As Short


    '2210库文件名
    Public Const d2210_VERSON_DEBUG As Short = 0
    Public Const d2210_VERSON_RELEASE As Short = 1

    ''' <summary>
    ''' Small 0/1/2/3 selectors in which several names share a value (HPL and SPL are both 0, CWCCW
    ''' and LogicHigh are both 1), so a constant's meaning depends on the parameter it is passed to,
    ''' not on its value.
    ''' </summary>
    Public Const AXIS0 As Short = 0
    Public Const AXIS1 As Short = 1
    Public Const AXIS2 As Short = 2
    Public Const AXIS3 As Short = 3
    Public Const AXISUnSelect As Short = 0
    Public Const AXISSelect As Short = 1
    Public Const HPL As Short = 0
    Public Const HNL As Short = 1
    Public Const SPL As Short = 0
    Public Const SNL As Short = 1
    Public Const PlsDir As Short = 0
    Public Const CWCCW As Short = 1
    Public Const LogicLow As Short = 0
    Public Const LogicHigh As Short = 1
    Public Const HomeMode0 As Short = 0
    Public Const HomeMode1 As Short = 1
    Public Const HomeMode2 As Short = 2
    Public Const HomeMode3 As Short = 3
    Public Const SetDisable As Short = 0
    Public Const SetEnable As Short = 1
    Public Const EmgStop As Short = 0
    Public Const DecStop As Short = 1
    Public Const ComCounter As Short = 0
    Public Const EncCounter As Short = 1
    Public Const IptModePULSEDIR As Short = 0
    Public Const IptModeAB1 As Short = 1
    Public Const IptModeAB2 As Short = 2
    Public Const IptModeAB4 As Short = 3
    Public Const ExDisable As Short = 0
    Public Const ExJOGMode As Short = 1
    Public Const ExHWheelMode As Short = 2
    Public Const ExOutMode0 As Short = 0
    Public Const ExOutMode1 As Short = 1
    Public Const ExOutMode2 As Short = 2
    Public Const OutBitLow As Short = 0
    Public Const OutBitHigh As Short = 1

    ''' <summary>
    ''' Identifiers for library operations, each a distinct Short, with values that ascend but leave
    ''' gaps between groups.
    ''' </summary>
    Public Const d2210_BOARD_INIT_ID As Short = 1
    Public Const d2210_BOARD_CLOSE_ID As Short = 2
    Public Const d2210_SET_INT_ENABLE_ID As Short = 4
    Public Const d2210_SET_INT_DISABLE_ID As Short = 5
    Public Const d2210_SET_BOARD_ISR_ID As Short = 6
    Public Const d2210_SET_INT_FACTOR_ID As Short = 7
    Public Const d2210_READ_EVENT_INT_FACTOR_ID As Short = 8
    Public Const d2210_READ_ERROR_INT_FACTOR_ID As Short = 9
    Public Const d2210_SET_PULSE_OUTMODE_ID As Short = 11
    Public Const d2210_SET_PULSE_INMODE_ID As Short = 12
    Public Const d2210_SET_HANDWHEEL_INMODE_ID As Short = 13
    Public Const d2210_CONFIG_SD_PIN_ID As Short = 16
    Public Const d2210_CONFIG_PCS_PIN_ID As Short = 17
    Public Const d2210_CONFIG_INP_PIN_ID As Short = 18
    Public Const d2210_CONFIG_ERC_PIN_ID As Short = 19
    Public Const d2210_CONFIG_ALM_PIN_ID As Short = 20
    Public Const d2210_CONFIG_LTC_PIN_ID As Short = 21
    Public Const d2210_CONFIG_CUN_CLR_ID As Short = 22
    Public Const d2210_CONFIG_EL_MODE_ID As Short = 23
    Public Const d2210_SET_HOME_PIN_LOGIC_ID As Short = 24
    Public Const d2210_SET_EZ_LOGIC_ID As Short = 25
    Public Const d2210_READ_INBIT_ID As Short = 28
    Public Const d2210_WRITE_OUTBIT_ID As Short = 29
    Public Const d2210_READ_OUTBIT_ID As Short = 30
    Public Const d2210_READ_INPORT_ID As Short = 31
    Public Const d2210_READ_OUTPORT_ID As Short = 32
    Public Const d2210_DECEL_STOP_ID As Short = 35
    Public Const d2210_IMD_STOP_ID As Short = 36
    Public Const d2210_EMG_STOP_ID As Short = 37
    Public Const d2210_SIMULTANEOUS_STOP_ID As Short = 38
    Public Const d2210_CONFIG_SOFTLIMIT_ID As Short = 41
    Public Const d2210_ENABLE_SOFTLIMIT_ID As Short = 42
    Public Const d2210_SET_SOFTLIMIT_DATA_ID As Short = 43
    Public Const d2210_GET_POSITION_ID As Short = 46
    Public Const d2210_SET_POSITION_ID As Short = 47
    Public Const d2210_GET_ENCODER_ID As Short = 48
    Public Const d2210_SET_ENCODER_ID As Short = 49
    Public Const d2210_GET_POSTION_DEVIATION_ID As Short = 51
    Public Const d2210_CLS_POSTION_DEVIATION_ID As Short = 52
    Public Const d2210_GET_HANDWHEEL_PULSE_ID As Short = 54
    Public Const d2210_SET_HANDWHEEL_PULSE_ID As Short = 55
    Public Const d2210_AXIS_IO_STATUS_ID As Short = 58
    Public Const d2210_AXIS_STATUS_ID As Short = 59
    Public Const d2210_GET_RSTS_ID As Short = 60
    Public Const d2210_CHECK_DONE_ID As Short = 61
    Public Const d2210_PREBUFF_STATUS_ID As Short = 62
    Public Const d2210_GET_ERROR_INTFACTOR_ID As Short = 63
    Public Const d2210_GET_RCUN_LATCH_VALUE_ID As Short = 64
    Public Const d2210_SET_LATCH_TRIGGER_SOURCE_ID As Short = 65
    Public Const d2210_T_PMOVE_ID As Short = 68
    Public Const d2210_EX_T_PMOVE_ID As Short = 69
    Public Const d2210_S_PMOVE_ID As Short = 70
    Public Const d2210_EX_S_PMOVE_ID As Short = 71
    Public Const d2210_T_VMOVE_ID As Short = 73
    Public Const d2210_S_VMOVE_ID As Short = 74
    Public Const d2210_VARIETY_SPEED_RANGE_ID As Short = 77
    Public Const d2210_CHANGE_SPEED_ID As Short = 78
    Public Const d2210_READ_CURRENT_SPEED_ID As Short = 79
    Public Const d2210_SET_VECTOR_PROFILE_ID As Short = 80
    Public Const d2210_SET_PROFILE_ID As Short = 81
    Public Const d2210_SET_S_PROFILE_ID As Short = 82
    Public Const d2210_RESET_TARGET_POSITION_ID As Short = 84
    Public Const d2210_T_LINE2_ID As Short = 87
    Public Const d2210_T_LINE3_ID As Short = 88
    Public Const d2210_T_LINE4_ID As Short = 89
    Public Const d2210_ARC_MOVE_ID As Short = 91
    Public Const d2210_CONFIG_HOME_MODE_ID As Short = 94
    Public Const d2210_HOME_MOVE_ID As Short = 95
    Public Const d2210_HANDWHEEL_MOVE_ID As Short = 97
    Public Const d2210_WRITE_PCL_REGISTER_ID As Short = 100
    Public Const d2210_READ_PCL_REGISTER_ID As Short = 101
    Public Const d2210_BOARD_CONFIG_ID As Short = 105
    Public Const d2210_SET_FORM_HWND_ID As Short = 106
    Public Const d2210_PRE_ARC_MOVE_ID As Short = 107
    Public Const d2210_REL_ARC_MOVE_ID As Short = 108


    ''' <summary>
    ''' Path of the hardware-parameter INI file, read by LoadHardPara and SetHardPara and written by
    ''' SaveHardPara; it must be assigned before any of them runs, and LoadHardPara returns silently
    ''' when no file exists at this path.
    ''' </summary>
    Public HardCfgPath As String
    ''' <summary>
    ''' Path of the motion-parameter INI file; SaveMotPara and LoadMotPara both return without doing
    ''' anything when no file exists here, so saving never creates it.
    ''' </summary>
    Public MotCfgPath As String

    Public EXInAxis As Short 'Ex输入轴
    Public LoadHParaAxis As Short '初始化调入硬件参数轴


    '定义运动参数
    Public MotionMode As Short '运动模式
    ''' <summary>
    ''' 0 when OB_ContraPosMove is checked, otherwise 1; StopMode, VelCurve and ArcDir follow the
    ''' same pattern in ReadMotPara, with 0 for the first radio option and 1 for anything else.
    ''' </summary>
    Public PosMode As Short '位置模式
    Public StopMode As Short '停止模式
    Public VelCurve As Short '速度曲线
    Public ArcDir As Short '圆弧方向
    ''' <summary>
    ''' Velocities are Integers and times are Doubles, each converted from MotionForm text in
    ''' ReadMotPara.
    ''' </summary>
    Public InterStrVel As Integer '起始速度
    Public InterMaxVel As Integer '最大速度
    Public InterTacc As Double '加速度时间
    Public InterTsacc As Double 'S速度时间

    ''' <summary>
    ''' Native entry points in DMC2210.dll, bound by name; Short maps to a 16-bit argument and
    ''' Integer to a 32-bit one, and the unitmm variants return their results through ByRef Double
    ''' parameters.
    ''' </summary>
    Public Declare Function write_word_pcl_otpw Lib "DMC2210.dll" (ByVal card As Short, ByVal offset As Short, ByVal value As Short) As Integer
    Public Declare Function d2210_read_CMP_PIN Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Sub d2210_write_CMP_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal on_off As Short)
    Public Declare Sub d2210_config_CMP_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal cmp1_enable As Short, ByVal cmp2_enable As Short, ByVal CMP_logic As Short)
    Public Declare Function d2210_config_CSTA_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal edge_mode As Short) As Integer
    Public Declare Sub d2210_config_axis_io_filter Lib "DMC2210.dll" (ByVal axis As Short, ByVal width As Short, ByVal enable As Short)
    Public Declare Function d2210_get_encoder_pcl Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Sub d2210_set_encoder_pcl Lib "DMC2210.dll" (ByVal axis As Short, ByVal encoder_value As Integer)
    Public Declare Sub d2210_config_CUN_CLR Lib "DMC2210.dll" (ByVal axis As Short, ByVal trigger_mode As Short, ByVal enable As Short)
    Public Declare Sub d2210_config_softlimit Lib "DMC2210.dll" (ByVal axis As Short, ByVal source_sel As Short, ByVal SL_action As Short)
    Public Declare Sub d2210_enable_softlimit Lib "DMC2210.dll" (ByVal axis As Short, ByVal on_off As Short)
    Public Declare Sub d2210_set_softlimit_data Lib "DMC2210.dll" (ByVal axis As Short, ByVal N_limit As Integer, ByVal P_limit As Integer)
    Public Declare Function d2210_get_error_intfactor Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Sub d2210_set_latch_trigger_source Lib "DMC2210.dll" (ByVal axis As Short, ByVal sel As Short)
    Public Declare Function d2210_get_rcun_latch_value Lib "DMC2210.dll" (ByVal axis As Short, ByVal sel As Short) As Integer
    Public Declare Sub d2210_set_handwheel_pulse Lib "DMC2210.dll" (ByVal axis As Short, ByVal hPulse As Integer)
    Public Declare Function d2210_get_handwheel_pulse Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_get_postion_deviation Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Sub d2210_cls_postion_deviation Lib "DMC2210.dll" (ByVal axis As Short)
    Public Declare Function d2210_get_equiv Lib "DMC2210.dll" (ByVal axis As Short, ByRef equiv As Double) As Integer
    Public Declare Function d2210_set_equiv Lib "DMC2210.dll" (ByVal axis As Short, ByVal new_equiv As Double) As Integer
    Public Declare Function d2210_get_position_unitmm Lib "DMC2210.dll" (ByVal axis As Short, ByRef pos_by_mm As Double) As Integer
    Public Declare Function d2210_set_position_unitmm Lib "DMC2210.dll" (ByVal axis As Short, ByVal pos_by_mm As Double) As Integer
    Public Declare Function d2210_read_current_speed_unitmm Lib "DMC2210.dll" (ByVal axis As Short, ByRef current_speed As Double) As Integer
    Public Declare Function d2210_get_encoder_unitmm Lib "DMC2210.dll" (ByVal axis As Short, ByRef encoder_pos_by_mm As Double) As Integer
    Public Declare Function d2210_set_encoder_unitmm Lib "DMC2210.dll" (ByVal axis As Short, ByVal encoder_pos_by_mm As Double) As Integer
    Public Declare Sub d2210_arc_move_unitmm Lib "DMC2210.dll" (ByRef axis As Short, ByRef target_pos As Double, ByRef cen_pos As Double, ByVal arc_dir As Short)
    Public Declare Sub d2210_rel_arc_move_unitmm Lib "DMC2210.dll" (ByRef axis As Short, ByRef rel_pos As Double, ByRef rel_cen As Double, ByVal arc_dir As Short)
    Public Declare Function d2210_pulse_loop Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Sub d2210_write_pcl_register Lib "DMC2210.dll" (ByVal card As Short, ByVal axis As Short, ByVal reg_name As Short, ByVal value As Integer)
    Public Declare Function d2210_read_pcl_register Lib "DMC2210.dll" (ByVal card As Short, ByVal axis As Short, ByVal reg_name As Short) As Integer
    Public Declare Sub write_dword_pld_register Lib "DMC2210.dll" (ByVal card As Short, ByVal reg_name As Short, ByVal value As Integer)
    Public Declare Function read_dword_pld_register Lib "DMC2210.dll" (ByVal card As Short, ByVal reg_name As Short) As Integer
    ''' <summary>
    ''' p_info is a ByVal String, which Declare marshals as an ANSI buffer, so the caller must pass
    ''' a string already long enough for the library to fill.
    ''' </summary>
    Public Declare Function d2210_read_company_information Lib "DMC2210.dll" (ByVal cardno As Short, ByVal p_info As String) As Integer
    Public Declare Function d2210_read_password Lib "DMC2210.dll" (ByVal cardno As Short, ByRef p_password As Integer) As Integer


    ''' <summary>
    ''' ANSI profile reader used by GetFromCfg: the value is written into the caller's preallocated
    ''' lpRetunedString buffer, and the return value is the number of characters copied, not
    ''' counting the terminating null.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "Kernel32" Alias "GetPrivateProfileStringA" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpRetunedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Writes one key under a section and creates the file, section or key when needed; a nonzero
    ''' return means success.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "Kernel32" Alias "WritePrivateProfileStringA" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lplFileName As String) As Integer

    ''' <summary>
    ''' Per-axis arrays: a bound of (3) gives indices 0 to 3, one slot per axis of a card, indexed
    ''' by the local axis number and not by the UseCard-based logical one.
    ''' </summary>
    Public PulseOutMode(3) As Short
    Public PulseOutLogic(3) As Short
    Public DirLogic(3) As Short

    Public HomeMode(3) As Short
    ''' <summary>
    ''' HomeSpeedMode keeps the raw Val of HOMESPEEDMODE, while HomeMode, HomeLogic, EZEnable and
    ''' EZLogic are forced to 0 or 1 by SetHardPara.
    ''' </summary>
    Public HomeSpeedMode(3) As Short
    Public BackHomeMode(3) As Short
    Public BackEZMode(3) As Short
    Public HomeEnable(3) As Short
    Public HomeLogic(3) As Short
    Public EZEnable(3) As Short
    Public EZLogic(3) As Short
    ''' <summary>
    ''' Filled by SetHardPara from LOGICHOME, a key that SaveHardPara always writes as 0.
    ''' </summary>
    Public LogicHome(3) As Integer

    ''' <summary>
    ''' Holds the raw Val of PULSEINMODE, which is 0 to 3 when SaveHardPara wrote it.
    ''' </summary>
    Public PulseInMode(3) As Short
    Public INPEnable(3) As Short
    Public INPLogic(3) As Short

    ''' <summary>
    ''' Forced to 0 or 1 by SetHardPara; ALMStopMode 0 corresponds to the OB_ALMimdstop choice saved
    ''' by SaveHardPara.
    ''' </summary>
    Public ALMEnable(3) As Short
    Public ALMLogic(3) As Short
    Public ALMStopMode(3) As Short

    ''' <summary>
    ''' After SetHardPara, each HPLStop entry holds the packed EL mode (stop flag + logic * 2, range
    ''' 0 to 3), not just the stop flag read from HPLSTOP.
    ''' </summary>
    Public HPLStop(3) As Short
    Public HPLLogic(3) As Short
    Public HNLStop(3) As Short
    Public HNLLogic(3) As Short

    ''' <summary>
    ''' SPLEnable and SPLCounter are set to 0 or 1 by SetHardPara; a counter value of 0 matches
    ''' ComCounter and 1 matches EncCounter.
    ''' </summary>
    Public SPLEnable(3) As Short
    Public SPLCounter(3) As Short
    Public SNLEnable(3) As Short
    Public SNLCounter(3) As Short

    ''' <summary>
    ''' SetHardPara fills only entry 0 of EXDriveMode, and it reads that entry from the axis 0
    ''' section.
    ''' </summary>
    Public EXDriveMode(3) As Short
    Public EXOutAxes(3) As Short
    Public SaveHParaAxes(3) As Short

    ''' <summary>
    ''' Sixteen entries, indices 0 to 15.
    ''' </summary>
    Public OutPut(15) As Short

    ''' <summary>
    ''' Filled by ReadMotPara from MotionForm for all four axes; speeds and positions are Integers,
    ''' and the acceleration times are Doubles.
    ''' </summary>
    Public MotionAxis(3) As Short
    Public StrVelAxis(3) As Integer
    Public MaxVelAxis(3) As Integer
    Public EndPos(3) As Integer
    Public DirAxis(3) As Short
    Public TaccAxis(3) As Double
    Public TsaccAxis(3) As Double

    ''' <summary>
    ''' End points indexed by local axis: LineEnd holds the end points for linear interpolation, and
    ''' ArcEnd with ArcCenter hold them for arcs.
    ''' </summary>
    Public LineEnd(3) As Integer
    Public ArcEnd(3) As Integer
    Public ArcCenter(3) As Integer




    ''' <summary>
    ''' VBFixedArray(3) only records a four-element size; the PulseOutMode field stays Nothing until
    ''' Initialize runs ReDim, so call Initialize on each new instance before indexing the array.
    ''' </summary>
    Public Structure Card_HardParameter

        <VBFixedArray(3)> Public PulseOutMode() As Short

        Public Sub Initialize()
            ReDim PulseOutMode(3)
        End Sub

    End Structure

    ''' <summary>
    ''' One axis's motion values in a single record, with the same field names and types as the
    ''' module-level per-axis arrays.
    ''' </summary>
    Public Structure Card_MotionParameter
        Public MotionAxis As Short
        Public StrVelAxis As Integer
        Public MaxVelAxis As Integer
        Public EndPos As Integer
        Public DirAxis As Short
        Public TaccAxis As Double
        Public TsaccAxis As Double
        Public LineEnd As Integer
        Public ArcEnd As Integer
        Public ArcCenter As Integer
    End Structure

    Public Structure MultiMoveData
        Public axis As Short
        Public TS As Short
        Public Pos As Integer
        Public StrVel As Integer
        Public MaxVel As Integer
        Public Acc As Integer
        Public Dec As Integer
        Public Jerk As Integer
    End Structure

    ''' <summary>
    ''' Reads one INI value. The 256-character null buffer gives the API room for 255 characters
    ''' plus a terminator, and Left keeps only the n characters it reported, which drops the
    ''' trailing nulls. A missing file, section or key returns the empty default, so callers that
    ''' test for "0" treat a missing key as the non-zero option. Longer values come back truncated.
    ''' </summary>
    Public Function GetFromCfg(ByRef AppName As String, ByRef KeyName As String, ByRef CfgPath As String) As String
        Dim n As Integer
        Dim sData As String
        sData = New String(Chr(0), 256)
        n = GetPrivateProfileString(AppName, KeyName, "", sData, Len(sData), CfgPath)
        GetFromCfg = Microsoft.VisualBasic.Left(sData, n)
    End Function


    ''' <summary>
    ''' Writes value under AppName/KeyName in CfgPath and returns the API result, which is nonzero
    ''' on success. The path comes first here but last in GetFromCfg. Integer arguments such as 0
    ''' are converted implicitly to their text form.
    ''' </summary>
    Public Function SetFromCfg(ByVal CfgPath As String, ByVal AppName As String, ByVal KeyName As String, ByVal value As String) As Integer
        Dim n As Integer
        n = WritePrivateProfileString(AppName, KeyName, value, CfgPath)
        SetFromCfg = n
    End Function

    ''' <summary>
    ''' Copies the ParaForm controls into HardCfgPath for one axis. The per-axis section is named
    ''' from AxisNo (axis 2 writes section 第2轴), while the latch and EMG settings go to the shared
    ''' UTILITY section. Each two-way choice is stored as 0 for the first radio button and 1
    ''' otherwise, which is what LoadHardPara and SetHardPara test for. There is no existence check,
    ''' because the profile API creates the file.
    ''' </summary>
    Public Sub SaveHardPara(ByRef AxisNo As Short)
        Dim SectionName As String
        Dim TmpKey As Short
        Dim result As Short

        Dim M_ParaForm As ParaForm
        ' Uses the ParaForm default instance, so the values saved are whatever that shared form
        ' currently shows.
        M_ParaForm = ParaForm

        '********存取脉冲输出模式参数(共八种模式)*************

        SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"
        ' Scans the eight pulse-mode buttons and writes the index of the checked one. Str puts a
        ' leading space before non-negative numbers (Str(5) is " 5"), and Val ignores that space
        ' when the value is read back. If no button is checked, the key keeps its previous value.
        TmpKey = 0
        While TmpKey < 8
            If (M_ParaForm.OB_PulseMode(TmpKey).Checked = True) Then
                SetFromCfg(HardCfgPath, SectionName, "PULSEOUTMODE", Str(TmpKey))
            End If
            TmpKey = TmpKey + 1
        End While

        '********存取回原点模式***********
        If (M_ParaForm.OptionSMChomeOnly.Checked = True) Then
            ' HOMEMODE is 0 only for OptionSMChomeOnly; any other selection stores 1, which
            ' LoadHardPara shows as OptionSMChomeEZ.
            SetFromCfg(HardCfgPath, SectionName, "HOMEMODE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "HOMEMODE", 1)
        End If

        '********存取原点信号逻辑*******
        If (M_ParaForm.OB_HomeLogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "HOMELOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "HOMELOGIC", 1)
        End If

        '********存取回原点自动切速度模式*******
        If (M_ParaForm.OptionSMCHomeLowV.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "HOMESPEEDMODE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "HOMESPEEDMODE", 1)
        End If

        '********存取EZ信号有效*******
        If (M_ParaForm.OB_EZDisable.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "EZENABLE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "EZENABLE", 1)
        End If

        '********存取EZ信号逻辑*******
        If (M_ParaForm.OB_EZLogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "EZLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "EZLOGIC", 1)
        End If

        '********存取LTC信号有效*******
        If (M_ParaForm.OB_LTCLogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "LTCLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "LTCLOGIC", 1)
        End If

        '********存取回原点位置*******
        SetFromCfg(HardCfgPath, SectionName, "LOGICHOME", 0)

        '********存取外部脉冲输入方式*********
        If (M_ParaForm.OB_IptmodeAB1.Checked = True) Then
            ' PULSEINMODE stores 1 to 3 for the AB options and falls back to 0 when none of them
            ' is checked; LoadHardPara maps 0 back to OB_IptmodeCWCCW.
            SetFromCfg(HardCfgPath, SectionName, "PULSEINMODE", 1)
        ElseIf (M_ParaForm.OB_IptmodeAB2.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "PULSEINMODE", 2)
        ElseIf (M_ParaForm.OB_IptmodeAB4.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "PULSEINMODE", 3)
        Else
            SetFromCfg(HardCfgPath, SectionName, "PULSEINMODE", 0)
        End If

        '********存取减速停止信号有效*******
        If (M_ParaForm.OptionSDdisable.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "SDENABLE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "SDENABLE", 1)
        End If

        '********存取减速停止信号逻辑*******
        If (M_ParaForm.OptionSDlogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "SDLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "SDLOGIC", 1)
        End If

        '********存取减速停止模式*******
        TmpKey = 0
        ' Same index scan as for the pulse mode, here over four SD mode buttons; LoadHardPara
        ' limits the read-back index with Val < 4.
        While (TmpKey < 4)
            If (M_ParaForm.OptionSDMode(TmpKey).Checked = True) Then
                result = SetFromCfg(HardCfgPath, SectionName, "SDMODE", Str(TmpKey))
            End If
            TmpKey = TmpKey + 1
        End While

        '********存取ALM报警停止模式*******
        If (M_ParaForm.OB_ALMimdstop.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "ALMSTOPMODE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "ALMSTOPMODE", 1)
        End If

        '********存取ALM信号逻辑*******
        If (M_ParaForm.OB_ALMLogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "ALMLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "ALMLOGIC", 1)
        End If

        '********存取PCS信号有效*******
        If (M_ParaForm.OB_PCSdisable.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "PCSENABLE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "PCSENABLE", 1)
        End If

        '********存取PCS信号逻辑*******
        If (M_ParaForm.OB_PCSLogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "PCSLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "PCSLOGIC", 1)
        End If

        '********存取INP信号有效*******
        If (M_ParaForm.OB_INPDisable.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "INPENABLE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "INPENABLE", 1)
        End If

        '********存取INP信号逻辑*******
        If (M_ParaForm.OB_INPLogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "INPLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "INPLOGIC", 1)
        End If

        '********存取ERC信号有效*******
        If (M_ParaForm.OB_ERCdisable.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "ERCENABLE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "ERCENABLE", 1)
        End If

        '********存取ERC信号逻辑*******
        If (M_ParaForm.OB_ERCLogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "ERCLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "ERCLOGIC", 1)
        End If

        '********存取HPL正限位信号作为EmgStop*******
        If (M_ParaForm.OB_HPLEmgStop.Checked = True) Then
            ' HPLSTOP is 0 when OB_HPLEmgStop is checked; SetHardPara later packs it together with
            ' HPLLOGIC into a single EL mode value.
            SetFromCfg(HardCfgPath, SectionName, "HPLSTOP", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "HPLSTOP", 1)
        End If

        '********存取HPL正限位信号逻辑*******
        If (M_ParaForm.OB_HPLLogLow.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "HPLLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "HPLLOGIC", 1)
        End If

        '********存取SPL信号是否有效*******
        If (M_ParaForm.OB_SPLDisable.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "SPLENABLE", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "SPLENABLE", 1)
        End If
        '********存取SPLCounter作为指令脉冲计数器或编码器计数器*******
        If (M_ParaForm.OB_SPLComCounter.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "SPLCOUNTER", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "SPLCOUNTER", 1)
        End If
        '********存取SPL限位信号输入位置*******
        SetFromCfg(HardCfgPath, SectionName, "SPLPOS", M_ParaForm.T_SPLPos.Text)

        '********存取SNLCounter作为指令脉冲计数器或编码器计数器*******
        If (M_ParaForm.OB_SNLComCounter.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "SNLCOUNTER", 0)
        Else
            SetFromCfg(HardCfgPath, SectionName, "SNLCOUNTER", 1)
        End If

        '********存取SNL限位信号输入位置*******
        SetFromCfg(HardCfgPath, SectionName, "SNLPOS", M_ParaForm.T_SNLPos.Text)

        '********存储Ex驱动方式*******
        If (M_ParaForm.OB_EXDisable.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "EXDRIVEMODE", 0)
        ElseIf (M_ParaForm.OB_EXJOG.Checked = True) Then
            SetFromCfg(HardCfgPath, SectionName, "EXDRIVEMODE", 1)
        Else
            SetFromCfg(HardCfgPath, SectionName, "EXDRIVEMODE", 2)
        End If

        ' Text boxes are stored verbatim, including empty text; SetHardPara reads HWHEELLENGTH and
        ' EXDRIVEVEL back only from the axis 0 section.
        SetFromCfg(HardCfgPath, SectionName, "HWHEELLENGTH", M_ParaForm.T_HWheelLength.Text)
        SetFromCfg(HardCfgPath, SectionName, "EXDRIVEVEL", M_ParaForm.T_ExDriveVel.Text)

        '********存取锁存模式*******
        If (M_ParaForm.OptionLatchALL(0).Checked = True) Then
            ' Inverted mapping: OptionLatchALL(0) stores 1 and anything else stores 0; SetHardPara
            ' then passes the matching 0 or 1 to d2210_config_latch_mode.
            SetFromCfg(HardCfgPath, "UTILITY", "LATCHALLAXIS", 1)
        Else
            SetFromCfg(HardCfgPath, "UTILITY", "LATCHALLAXIS", 0)
        End If

        '********存取EMG紧急停止信号有效*******
        If (M_ParaForm.OptionEMGDisable.Checked = True) Then
            ' EMG keys are card-wide, so they go to UTILITY whatever AxisNo is, and saving any
            ' axis overwrites them.
            SetFromCfg(HardCfgPath, "UTILITY", "EMGENABLE", 0)
        Else
            SetFromCfg(HardCfgPath, "UTILITY", "EMGENABLE", 1)
        End If

        '********存取EMG紧急停止信号逻辑*******
        If (M_ParaForm.OptionEmgLogicLow.Checked = True) Then
            SetFromCfg(HardCfgPath, "UTILITY", "EMGLOGIC", 0)
        Else
            SetFromCfg(HardCfgPath, "UTILITY", "EMGLOGIC", 1)
        End If


    End Sub

    ''' <summary>
    ''' Restores the ParaForm controls for one axis from HardCfgPath, the reverse of SaveHardPara.
    ''' Most keys are two-way: "0" selects the first button, and anything else, including a missing
    ''' key that reads as empty, selects the second. The routine returns without touching the form
    ''' when Dir reports that the file is absent.
    ''' </summary>
    Public Sub LoadHardPara(ByRef AxisNo As Short)
        Dim SectionName As String
        Dim KeyName As String
        Dim Buffer As String

        If (Dir(HardCfgPath) = "") Then
            Exit Sub
        End If

        SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"

        '复位脉冲输出模式
        With ParaForm
            KeyName = "PULSEOUTMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' Val of an empty or missing value is 0, so a missing key selects OB_PulseMode(0); the
            ' stored index must lie within the control array.
            .OB_PulseMode(Val(Buffer)).Checked = True

            '回原点模式
            KeyName = "HOMEMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OptionSMChomeOnly.Checked = True
            Else
                .OptionSMChomeEZ.Checked = True
            End If

            '回原自动变速
            KeyName = "HOMESPEEDMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OptionSMCHomeLowV.Checked = True
            Else
                .OptionSMCHomeHighV.Checked = True
            End If

            '复位回原点信号逻辑
            KeyName = "HOMELOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_HomeLogicLow.Checked = True
            Else
                .OB_HomeLogicHigh.Checked = True
            End If

            '复位EZ信号允许
            KeyName = "EZENABLE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_EZDisable.Checked = True
            Else
                .OB_EZEnable.Checked = True
            End If

            '复位EZ信号逻辑
            KeyName = "EZLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_EZLogicLow.Checked = True
            Else
                .OB_EZLogicHigh.Checked = True
            End If



            KeyName = "LTCLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_LTCLogicLow.Checked = True
            Else
                .OB_LTCLogicHigh.Checked = True
            End If

            '复位外部脉冲输入方式
            KeyName = "PULSEINMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' Unlike the two-way keys, an unrecognised or missing PULSEINMODE leaves all four
            ' input-mode buttons as they were.
            If (Buffer = "1") Then
                .OB_IptmodeAB1.Checked = True
            ElseIf (Buffer = "2") Then
                .OB_IptmodeAB2.Checked = True
            ElseIf (Buffer = "3") Then
                .OB_IptmodeAB4.Checked = True
            ElseIf (Buffer = "0") Then
                .OB_IptmodeCWCCW.Checked = True
            End If

            '复位INP信号允许
            KeyName = "INPENABLE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_INPDisable.Checked = True
            Else
                .OB_INPEnable.Checked = True
            End If

            '复位INP信号逻辑
            KeyName = "INPLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_INPLogicLow.Checked = True
            Else
                .OB_INPLogicHigh.Checked = True
            End If


            KeyName = "ALMSTOPMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_ALMimdstop.Checked = True
            Else
                .OB_ALMdecstop.Checked = True
            End If

            '复位ALM信号逻辑
            KeyName = "ALMLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_ALMLogicLow.Checked = True
            Else
                .OB_ALMLogicHigh.Checked = True
            End If


            '复位SD减速信号允许
            KeyName = "SDENABLE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OptionSDdisable.Checked = True
            Else
                .OptionSDenable.Checked = True
            End If

            '复位SD减速信号逻辑
            KeyName = "SDLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OptionSDlogicLow.Checked = True
            Else
                .OptionSDlogicHigh.Checked = True
            End If

            KeyName = "SDMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' Val(Buffer) < 4 keeps the index inside OptionSDMode; an empty value gives 0 and
            ' selects the first mode.
            If (Val(Buffer) < 4) Then
                .OptionSDMode(Val(Buffer)).Checked = True
            End If

            '复位ERC信号允许
            KeyName = "ERCENABLE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_ERCdisable.Checked = True
            Else
                .OB_ERCenable.Checked = True
            End If

            KeyName = "ERCLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_ERCLogicLow.Checked = True
            Else
                .OB_ERCLogicHigh.Checked = True
            End If



            '复位PCS信号允许
            KeyName = "PCSENABLE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_PCSdisable.Checked = True
            Else
                .OB_PCSenable.Checked = True
            End If

            '复位PCS信号逻辑
            KeyName = "PCSLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_PCSLogicLow.Checked = True
            Else
                .OB_PCSLogicHigh.Checked = True
            End If

            '作为EmgStop
            KeyName = "HPLSTOP"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_HPLEmgStop.Checked = True
            Else
                .OB_HPLDecStop.Checked = True
            End If

            '正极限接入逻辑Low/High
            KeyName = "HPLLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_HPLLogLow.Checked = True
            Else
                .OB_HPLLogHigh.Checked = True
            End If


            'HPL/SPL不同通道-RB
            KeyName = "SPLENABLE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_SPLDisable.Checked = True
            Else
                .OB_SPLEnable.Checked = True
            End If

            KeyName = "SPLCOUNTER"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OB_SPLComCounter.Checked = True
            Else
                .OB_SPLEncCounter.Checked = True
            End If
            '软限位位置
            KeyName = "SPLPOS"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' Text values are copied verbatim, so a missing key clears the box.
            .T_SPLPos.Text = Buffer

            'HPL/SPL不同通道-RB
            KeyName = "SNLENABLE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                ' The SNL enable buttons are indexed with (0), unlike their SPL counterparts, so
                ' these controls are arrays on the form.
                .OB_SNLDisable(0).Checked = True
            Else
                .OB_SNLEnable(0).Checked = True
            End If
            KeyName = "SNLCOUNTER"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)

            If (Buffer = "0") Then
                .OB_SNLComCounter.Checked = True
            Else
                .OB_SNLEncCounter.Checked = True
            End If
            '软限位位置
            KeyName = "SNLPOS"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            .T_SNLPos.Text = Buffer

            '复位外部驱动模式
            KeyName = "EXDRIVEMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' Three-way mapping: "0" selects disabled, "1" selects JOG, and anything else,
            ' including a missing key, selects the handwheel option.
            If (Buffer = "0") Then
                .OB_EXDisable.Checked = True
            ElseIf (Buffer = "1") Then
                .OB_EXJOG.Checked = True
            Else
                .OB_EXHWheel.Checked = True
            End If

            KeyName = "HWHEELLENGTH"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            .T_HWheelLength.Text = Buffer

            KeyName = "EXDRIVEVEL"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            .T_ExDriveVel.Text = Buffer

            ' The remaining keys are card-wide and come from UTILITY; SectionName is reassigned
            ' here, so any per-axis key added after this point must set the section again.
            SectionName = "UTILITY"
            '复位保存模式
            KeyName = "LATCHALLAXIS"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                ' Mirrors the inverted save: a stored 0 selects OptionLatchALL(1), and anything
                ' else selects OptionLatchALL(0).
                .OptionLatchALL(1).Checked = True
            Else
                .OptionLatchALL(0).Checked = True
            End If


            '复位EMG紧急停止信号有效
            KeyName = "EMGENABLE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OptionEMGDisable.Checked = True
            Else
                .OptionEMGEnable.Checked = True
            End If

            '复位EMG紧急停止信号有效
            KeyName = "EMGLOGIC"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (Buffer = "0") Then
                .OptionEmgLogicLow.Checked = True
            Else
                .OptionEmgLogicHigh.Checked = True
            End If


        End With

    End Sub

    ''' <summary>
    ''' Writes MotionForm's per-axis and shared settings into MotCfgPath: four axis sections plus
    ''' UTILITY. It returns at once if the file does not exist, so nothing is created. Direction is
    ''' stored as 0 when the combo text is exactly 正 and as 1 for any other text.
    ''' </summary>
    Public Sub SaveMotPara()
        Dim SectionName As String
        Dim AxisNo As Short
        Dim M_MotionForm As MotionForm

        If (Dir(MotCfgPath) = "") Then
            Exit Sub
        End If

        M_MotionForm = MotionForm

        '脉冲速度设置
        '存取起始速度,最大速度,加速度时间,S速度时间,圆弧圆心,终点,方向
        AxisNo = 0
        While AxisNo < 4
            SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"

            SetFromCfg(MotCfgPath, SectionName, "STRVEL", M_MotionForm.T_StrVelAxis(AxisNo).Text)
            SetFromCfg(MotCfgPath, SectionName, "MAXVEL", M_MotionForm.T_MaxVelAxis(AxisNo).Text)
            SetFromCfg(MotCfgPath, SectionName, "POSITION", M_MotionForm.T_EndPosAxis(AxisNo).Text)

            SetFromCfg(MotCfgPath, SectionName, "TACC", M_MotionForm.T_TaccAxis(AxisNo).Text)
            SetFromCfg(MotCfgPath, SectionName, "TSACC", M_MotionForm.T_TsaccAxis(AxisNo).Text)

            ' Compares the displayed text, so any other text, including an empty box, is saved as
            ' direction 1.
            If M_MotionForm.CoB_DirAxis(AxisNo).Text = "正" Then
                SetFromCfg(MotCfgPath, SectionName, "DIR", 0)
            Else
                SetFromCfg(MotCfgPath, SectionName, "DIR", 1)
            End If

            AxisNo = AxisNo + 1
        End While


        '圆弧插补参数
        '圆弧或者直线
        If M_MotionForm.OB_ArcInte.Checked = True Then
            AxisNo = 0
            While AxisNo < 4
                SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"
                SetFromCfg(MotCfgPath, SectionName, "ARCEND", M_MotionForm.T_ArcEndPos(AxisNo).Text)
                SetFromCfg(MotCfgPath, SectionName, "ARCCENTER", M_MotionForm.T_ArcCenter(AxisNo).Text)
                AxisNo = AxisNo + 1
            End While
        Else
            AxisNo = 0
            While AxisNo < 4
                SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"
                SetFromCfg(MotCfgPath, SectionName, "LINEEND", M_MotionForm.T_ArcEndPos(AxisNo).Text)
                AxisNo = AxisNo + 1
            End While
        End If


        '存储其他参数
        '运动模式(运动界面)
        SectionName = "UTILITY"
        ' MOTIONMODE 0 to 3 follow the first four buttons, and 4 is the fallback; LoadMotPara maps
        ' any other stored value back to OB_ArcInte.
        If M_MotionForm.OB_HomeMove.Checked = True Then
            SetFromCfg(MotCfgPath, SectionName, "MOTIONMODE", 0)
        ElseIf M_MotionForm.OB_ContiMove.Checked = True Then
            SetFromCfg(MotCfgPath, SectionName, "MOTIONMODE", 1)
        ElseIf M_MotionForm.OB_FixedMove.Checked = True Then
            SetFromCfg(MotCfgPath, SectionName, "MOTIONMODE", 2)
        ElseIf M_MotionForm.OB_LinearInte.Checked = True Then
            SetFromCfg(MotCfgPath, SectionName, "MOTIONMODE", 3)
        Else
            SetFromCfg(MotCfgPath, SectionName, "MOTIONMODE", 4)
        End If

        '存储位置模式(运动界面)
        If M_MotionForm.OB_ContraPosMove.Checked = True Then
            SetFromCfg(MotCfgPath, SectionName, "POSMODE", 0)
        Else
            SetFromCfg(MotCfgPath, SectionName, "POSMODE", 1)
        End If

        '停止模式(运动界面)
        If M_MotionForm.OB_DecelStop.Checked = True Then
            SetFromCfg(MotCfgPath, SectionName, "STOPMODE", 0)
        Else
            SetFromCfg(MotCfgPath, SectionName, "STOPMODE", 1)
        End If

        '速度曲线(运动界面)
        If M_MotionForm.OB_TCurveSelect.Checked = True Then
            SetFromCfg(MotCfgPath, SectionName, "VELCURVE", 0)
        Else
            SetFromCfg(MotCfgPath, SectionName, "VELCURVE", 1)
        End If

        '圆弧方向(运动界面)
        If M_MotionForm.OB_ClockArc.Checked = True Then
            SetFromCfg(MotCfgPath, SectionName, "ARCDIR", 0)
        Else
            SetFromCfg(MotCfgPath, SectionName, "ARCDIR", 1)
        End If


        '存储运动设置(不含脉冲设置)起始速度,最大速度,加速度时间,减速度时间
        SetFromCfg(MotCfgPath, SectionName, "INTERSTRVEL", M_MotionForm.T_InterStrVel.Text)
        SetFromCfg(MotCfgPath, SectionName, "INTERMAXVEL", M_MotionForm.T_InterMaxVel.Text)
        SetFromCfg(MotCfgPath, SectionName, "INTERTACC", M_MotionForm.T_Tacc.Text)
        SetFromCfg(MotCfgPath, SectionName, "INTERTSACC", M_MotionForm.T_Tsacc.Text)

    End Sub

    ''' <summary>
    ''' Fills MotionForm from MotCfgPath in a fixed order: per-axis speeds, positions, direction and
    ''' times first, then the motion mode, then the end points, then the remaining UTILITY options.
    ''' Returns without changes when the file is missing.
    ''' </summary>
    Public Sub LoadMotPara()
        Dim SectionName As String
        Dim KeyName As String
        Dim Buffer As String
        Dim AxisNo As Short

        If (Dir(MotCfgPath) = "") Then
            Exit Sub
        End If

        With MotionForm

            '脉冲设置
            '起始速度,最大速度,加速度时间,减速度时间
            AxisNo = 0
            While AxisNo < 4
                SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"

                KeyName = "STRVEL"
                Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                .T_StrVelAxis(AxisNo).Text = Buffer

                KeyName = "MAXVEL"
                Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                .T_MaxVelAxis(AxisNo).Text = Buffer

                KeyName = "POSITION"
                Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                .T_EndPosAxis(AxisNo).Text = Buffer

                '方向负和正需输入数字
                KeyName = "DIR"
                Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                ' Only a stored "0" shows 正; any other value, including a missing key, shows 负.
                If (Buffer = "0") Then
                    .CoB_DirAxis(AxisNo).Text = "正"
                Else
                    .CoB_DirAxis(AxisNo).Text = "负"
                End If

                KeyName = "TACC"
                Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                .T_TaccAxis(AxisNo).Text = Buffer

                KeyName = "TSACC"
                Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                .T_TsaccAxis(AxisNo).Text = Buffer

                AxisNo = AxisNo + 1
            End While

            '运动模式(运动界面)
            SectionName = "UTILITY"
            ' The motion mode must be restored before the end points, because the OB_ArcInte state
            ' set here decides whether ARCEND/ARCCENTER or LINEEND is read into T_ArcEndPos.
            KeyName = "MOTIONMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
            If (Buffer = "0") Then
                .OB_HomeMove.Checked = True
            ElseIf (Buffer = "1") Then
                .OB_ContiMove.Checked = True
            ElseIf (Buffer = "2") Then
                .OB_FixedMove.Checked = True
            ElseIf (Buffer = "3") Then
                .OB_LinearInte.Checked = True
            Else
                .OB_ArcInte.Checked = True
            End If

            '圆弧插补参数
            '圆弧或者直线
            If (.OB_ArcInte.Checked = True) Then
                ' The label changes with the mode so that the shared T_ArcEndPos boxes are
                ' captioned for arc or for linear end points.
                .L_ArcEnd.Text = "圆弧插补终点"
                AxisNo = 0
                While AxisNo < 4
                    SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"
                    KeyName = "ARCEND"
                    Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                    .T_ArcEndPos(AxisNo).Text = Buffer

                    KeyName = "ARCCENTER"
                    Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                    .T_ArcCenter(AxisNo).Text = Buffer

                    AxisNo = AxisNo + 1
                End While
            Else
                .L_ArcEnd.Text = "线性插补终点"
                AxisNo = 0
                While AxisNo < 4
                    SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"
                    KeyName = "LINEEND"
                    Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
                    .T_ArcEndPos(AxisNo).Text = Buffer
                    AxisNo = AxisNo + 1
                End While
            End If

            ' Reset to UTILITY because the end-point loops above left SectionName on the last axis
            ' section.
            SectionName = "UTILITY"
            KeyName = "POSMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
            If (Buffer = "0") Then
                .OB_ContraPosMove.Checked = True
            Else
                .OB_RealPosMotion.Checked = True
            End If

            KeyName = "STOPMODE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
            If (Buffer = "0") Then
                .OB_DecelStop.Checked = True
            Else
                .OB_EmgStop.Checked = True
            End If

            KeyName = "VELCURVE"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
            If (Buffer = "0") Then
                .OB_TCurveSelect.Checked = True
            Else
                .OB_SCurveSlect.Checked = True
            End If

            KeyName = "ARCDIR"
            Buffer = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
            If (Buffer = "0") Then
                .OB_ClockArc.Checked = True
            Else
                .OB_CClockArc.Checked = True
            End If

            '读取运动设置起始速度,最大速度,加速度时间,S减速度时间
            SectionName = "UTILITY"
            KeyName = "INTERSTRVEL"
            ' Each value is assigned straight from the reader, so a missing key empties the box.
            .T_InterStrVel.Text = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
            KeyName = "INTERMAXVEL"
            .T_InterMaxVel.Text = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
            KeyName = "INTERTACC"
            .T_Tacc.Text = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)
            KeyName = "INTERTSACC"
            .T_Tsacc.Text = Motion2210.GetFromCfg(SectionName, KeyName, MotCfgPath)

        End With

    End Sub




    ''' <summary>
    ''' Pushes the stored hardware parameters to the card. It reads each key from HardCfgPath and
    ''' calls the library for each local axis below AXES, then applies the card-wide EMG and latch
    ''' settings. Along the way it fills per-axis arrays such as PulseOutMode, HomeMode and EZLogic,
    ''' so those arrays reflect the file, not ParaForm. There is no file check: missing keys read as
    ''' empty, which Val turns into 0 and the "0" tests turn into 1.
    ''' </summary>
    Public Sub SetHardPara()
        Dim SectionName As String
        Dim AxisNo As Short
        Dim strOut As String
        Dim strout1 As String
        Dim strout2 As String
        Dim KeyName As String


        AxisNo = 0
        '设置脉冲输出模式 (CWCCW/PULSEDIR/CCWCWDIR)
        '设置原点模式 (HOMEUNUSE/HOMEEZ/HOMELTC)
        '设置原点信号逻辑
        '设置自动高低速切换模式
        '设置EZ信号允许
        '设置EZ信号逻辑
        '设置LTC信号逻辑
        '设置回原点位置
        '设置外部脉冲输入方式Ipt  0:  CWCCW
        '设置减速停止信号SD有效
        '设置减速停止信号SD逻辑
        '设置减速停止模式
        '设置报警ALM信号有效
        '设置报警信号ALM逻辑
        '设置报警停止模式
        '设置定位完成信号INP有效
        '设置定位完成信号INP逻辑
        '设置误差计数器清除信号有效
        '设置误差计数器清除信号逻辑
        '设置正限位信号HPL模式
        '设置正限位信号HPL逻辑
        '设置负限位信号HNL模式
        '设置负限位信号HNL逻辑
        '设置软正限位信号SPL有效
        '指令计数器做软限位
        '设置软负限位信号SNL有效
        '编码器计数器做软限位
        While (AxisNo < AXES)

            SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"


            KeyName = "PULSEOUTMODE"
            ' PULSEOUTMODE was written with Str and may carry a leading space; Val skips it, and
            ' an empty value gives mode 0.
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            PulseOutMode(AxisNo) = Val(strOut)
            ' The library takes a logical axis number, UseCard * 4 + AxisNo; with UseCard 0 the
            ' local and logical numbers are the same.
            d2210_set_pulse_outmode(UseCard * 4 + AxisNo, PulseOutMode(AxisNo))


            ' Anything but the exact text "0", including an empty read, becomes 1; HOMELOGIC below
            ' follows the same rule.
            KeyName = "HOMEMODE"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                HomeMode(AxisNo) = 0
            Else
                HomeMode(AxisNo) = 1
            End If

            KeyName = "HOMELOGIC"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                HomeLogic(AxisNo) = 0
            Else
                HomeLogic(AxisNo) = 1
            End If
            ' The home pin logic is sent before the home mode; both values have been coerced to 0
            ' or 1 above.
            d2210_set_HOME_pin_logic(UseCard * 4 + AxisNo, HomeLogic(AxisNo), 1)

            d2210_config_home_mode(UseCard * 4 + AxisNo, HomeMode(AxisNo), 1)

            KeyName = "HOMESPEEDMODE"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            HomeSpeedMode(AxisNo) = Val(strOut)


            KeyName = "EZENABLE"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                EZEnable(AxisNo) = 0
            Else
                EZEnable(AxisNo) = 1
            End If

            KeyName = "EZLOGIC"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                EZLogic(AxisNo) = 0
            Else
                EZLogic(AxisNo) = 1
            End If
            ' EZ logic and EZ enable come from two keys and are passed together, so both must be
            ' resolved before this call.
            d2210_config_EZ_PIN(UseCard * 4 + AxisNo, EZLogic(AxisNo), EZEnable(AxisNo))

            KeyName = "LTCLOGIC"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' LTCLOGIC goes straight through Val without the 0/1 coercion used for the other keys,
            ' so a stored 2 would be passed on as 2.
            d2210_config_LTC_PIN(UseCard * 4 + AxisNo, Val(strOut), 1)


            KeyName = "LOGICHOME"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            LogicHome(AxisNo) = Val(strOut)

            KeyName = "PULSEINMODE"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            PulseInMode(AxisNo) = Val(strOut)
            ' Values 0 to 3 line up with the IptMode constants and are passed through Val
            ' unchanged.
            d2210_counter_config(UseCard * 4 + AxisNo, PulseInMode(AxisNo))

            KeyName = "SDENABLE"
            strout1 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            KeyName = "SDLOGIC"
            strout2 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            KeyName = "SDMODE"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' SD enable, logic and mode come from three keys combined in one call; each is passed
            ' through Val, so a missing key becomes 0.
            d2210_config_SD_PIN(UseCard * 4 + AxisNo, Val(strout1), Val(strout2), Val(strOut))

            KeyName = "INPENABLE"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                INPEnable(AxisNo) = 0
            Else
                INPEnable(AxisNo) = 1
            End If

            KeyName = "INPLOGIC"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                INPLogic(AxisNo) = 0
            Else
                INPLogic(AxisNo) = 1
            End If
            ' INP takes enable first and then logic, both coerced to 0/1 above.
            d2210_config_INP_PIN(UseCard * 4 + AxisNo, INPEnable(AxisNo), INPLogic(AxisNo))

            KeyName = "ALMSTOPMODE"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                ALMStopMode(AxisNo) = 0
            Else
                ALMStopMode(AxisNo) = 1
            End If

            KeyName = "ALMLOGIC"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                ALMLogic(AxisNo) = 0
            Else
                ALMLogic(AxisNo) = 1
            End If
            ' The argument order here is logic and then stop mode, whereas the INP call above
            ' takes enable first and logic second.
            d2210_config_ALM_PIN(UseCard * 4 + AxisNo, ALMLogic(AxisNo), ALMStopMode(AxisNo))

            KeyName = "PCSENABLE"
            strout1 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            KeyName = "PCSLOGIC"
            strout2 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' PCS enable and logic go through Val directly, so empty keys become 0, unlike the
            ' coerced keys above, where empty means 1.
            d2210_config_PCS_PIN(UseCard * 4 + AxisNo, Val(strout1), Val(strout2))

            KeyName = "ERCENABLE"
            strout1 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            KeyName = "ERCLOGIC"
            strout2 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' Same direct Val conversion as for PCS, so missing ERC keys give 0, the value
            ' SaveHardPara writes for OB_ERCdisable and OB_ERCLogicLow.
            d2210_config_ERC_PIN(UseCard * 4 + AxisNo, Val(strout1), Val(strout2), 1, 1)

            KeyName = "HPLSTOP"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                HPLStop(AxisNo) = 0
            Else
                HPLStop(AxisNo) = 1
            End If

            KeyName = "HPLLOGIC"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                HPLLogic(AxisNo) = 0
            Else
                HPLLogic(AxisNo) = 1
            End If
            ' Packs two flags into one value, with the stop flag in bit 0 and the logic in bit 1.
            ' HPLSTOP 1 with HPLLOGIC 1 gives 1 + 1 * 2 = 3, and HPLSTOP 0 with logic 1 gives 2.
            ' The array entry is overwritten with the packed value.
            HPLStop(AxisNo) = HPLStop(AxisNo) + HPLLogic(AxisNo) * 2 '2210开始HPL/HNL信号共用通道
            d2210_config_EL_MODE(UseCard * 4 + AxisNo, HPLStop(AxisNo))

            KeyName = "SPLENABLE"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                SPLEnable(AxisNo) = 0
            Else
                SPLEnable(AxisNo) = 1
            End If

            KeyName = "SPLCOUNTER"
            strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            If (strOut = "0") Then
                SPLCounter(AxisNo) = 0
            Else
                SPLCounter(AxisNo) = 1
            End If

            KeyName = "SPLPOS"
            strout1 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)


            KeyName = "SNLPOS"
            strout2 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
            ' The While condition uses AXES, so AXES must not exceed 4, or AxisNo would index past
            ' the bound of 3 on the per-axis arrays.
            AxisNo = AxisNo + 1
        End While

        '设置2210 EMG 信号
        '设置外部驱动模式(应注意OB_ExJOG/HWhell的控件索引，一致则不循环出错)
        '设置Ex方式下施加驱动脉冲的轴
        '手轮方式时，设置手轮脉冲输出长度，单位约0.2uS
        '外部驱动脉冲设置
        '有效时，开启手轮/JOG方式
        '无效时，关闭手轮/JOG方式
        '设置L1门的数据锁存模式,分为单轴和多轴
        SectionName = "UTILITY"
        ' AxisNo is reset to 0 so that the external-drive keys below come from the 第0轴 section,
        ' the only axis section read for them.
        AxisNo = 0

        KeyName = "EMGENABLE"
        strout1 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
        KeyName = "EMGLOGIC"
        strout2 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
        ' EMG is configured per card, so it receives UseCard rather than a logical axis number;
        ' both values go through Val, so missing keys become 0.
        d2210_config_EMG_PIN(UseCard, Val(strout1), Val(strout2))


        KeyName = "LATCHALLAXIS"
        strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
        If (strOut = "0") Then
            ' LATCHALLAXIS "0" selects latch mode 0; any other stored text, including a missing
            ' key, selects 1.
            d2210_config_latch_mode(UseCard, 0)
        Else
            d2210_config_latch_mode(UseCard, 1)
        End If

        '外部驱动
        '复位EXDRIVEMODE获得外部驱动方式
        SectionName = "第" + Microsoft.VisualBasic.Compatibility.VB6.Format(AxisNo) + "轴"
        KeyName = "EXDRIVEMODE"
        strOut = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
        ' EXDriveMode(0) gets 0 or 1 for those exact strings and 2 for anything else, the same
        ' fallback LoadHardPara uses for the handwheel option.
        If (strOut = "0") Then
            EXDriveMode(AxisNo) = 0
        ElseIf (strOut = "1") Then
            EXDriveMode(AxisNo) = 1
        Else
            EXDriveMode(AxisNo) = 2
        End If
        '获得Ex驱动的轴号
        KeyName = "EXOUTAXES"
        ' EXOUTAXES is card-wide and read from UTILITY, while the handwheel length and drive speed
        ' below come from the axis 0 section.
        strOut = Motion2210.GetFromCfg("UTILITY", KeyName, HardCfgPath)
        '设置手轮脉冲输入长度strout1
        KeyName = "HWHEELLENGTH"
        strout1 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)
        '设置JOG速度strout2
        KeyName = "EXDRIVEVEL"
        strout2 = Motion2210.GetFromCfg(SectionName, KeyName, HardCfgPath)

        If EXDriveMode(AxisNo) = 0 Then
            '无效时，关闭手轮/JOG方式
        ElseIf EXDriveMode(AxisNo) = 1 Then
            '开启JOG方式
        ElseIf EXDriveMode(AxisNo) = 2 Then
            '开启手轮方式
        End If

    End Sub

    ''' <summary>
    ''' Prepares text for numeric conversion: Nothing, empty or whitespace-only text becomes "0",
    ''' and anything else is returned unchanged, surrounding spaces included, so the conversion
    ''' itself still decides what is valid.
    ''' </summary>
    Private Function NumText(ByVal Text As String) As String
        If Text Is Nothing OrElse Text.Trim() = "" Then
            Return "0"
        End If
        Return Text
    End Function

    ''' <summary>
    ''' Copies MotionForm's current values into the module-level arrays and scalars for all four
    ''' axes without touching any file. The radio-button mappings match those of SaveMotPara and
    ''' LoadMotPara, so an in-memory value equals the number that would be saved for the same form
    ''' state.
    ''' </summary>
    Public Sub ReadMotPara()
        Dim AxisNo As Short

        With MotionForm
            AxisNo = 0
            While AxisNo < 4
                ' CheckState converts to its enum value: 0 unchecked, 1 checked, 2 indeterminate.
                MotionAxis(AxisNo) = .ChB_MotionAxis(AxisNo).CheckState
                ' Text converts implicitly, with empty text taken as 0. Non-numeric text throws
                ' InvalidCastException, and text outside the Integer range throws OverflowException.
                ' Fractions round to even, so "2.5" becomes 2 and "3.5" becomes 4.
                StrVelAxis(AxisNo) = NumText(.T_StrVelAxis(AxisNo).Text)
                MaxVelAxis(AxisNo) = NumText(.T_MaxVelAxis(AxisNo).Text)
                EndPos(AxisNo) = NumText(.T_EndPosAxis(AxisNo).Text)
                ' Times convert to Double using the current culture's decimal separator. Empty
                ' text is taken as 0 here as well.
                TaccAxis(AxisNo) = NumText(.T_TaccAxis(AxisNo).Text)
                TsaccAxis(AxisNo) = NumText(.T_TsaccAxis(AxisNo).Text)
                ' Direction is 0 only for the exact text 正, matching the DIR key written by
                ' SaveMotPara.
                If (.CoB_DirAxis(AxisNo).Text = "正") Then
                    DirAxis(AxisNo) = 0
                Else
                    DirAxis(AxisNo) = 1
                End If
                ' Only one set of end points is refreshed per call, chosen by OB_ArcInte; LineEnd,
                ' or ArcEnd and ArcCenter, keep their earlier values when not chosen.
                If (.OB_ArcInte.Checked = True) Then
                    ArcEnd(AxisNo) = NumText(.T_ArcEndPos(AxisNo).Text)
                    ArcCenter(AxisNo) = NumText(.T_ArcCenter(AxisNo).Text)
                Else
                    LineEnd(AxisNo) = NumText(.T_ArcEndPos(AxisNo).Text)
                End If
                AxisNo = AxisNo + 1
            End While

            ' Falls through to 4 when none of the first four buttons is checked, the same mapping
            ' as the MOTIONMODE key.
            If (.OB_HomeMove.Checked = True) Then
                MotionMode = 0
            ElseIf (.OB_ContiMove.Checked = True) Then
                MotionMode = 1
            ElseIf (.OB_FixedMove.Checked = True) Then
                MotionMode = 2
            ElseIf (.OB_LinearInte.Checked = True) Then
                MotionMode = 3
            Else
                MotionMode = 4
            End If

            If (.OB_ContraPosMove.Checked = True) Then
                PosMode = 0
            Else
                PosMode = 1
            End If

            If (.OB_DecelStop.Checked = True) Then
                StopMode = 0
            Else
                StopMode = 1
            End If

            If (.OB_TCurveSelect.Checked = True) Then
                VelCurve = 0
            Else
                VelCurve = 1
            End If

            If (.OB_ClockArc.Checked = True) Then
                ArcDir = 0
            Else
                ArcDir = 1
            End If

            ' Unlike the per-axis fields, these four are converted without NumText, so the boxes
            ' must hold numeric text; empty text raises InvalidCastException instead of becoming
            ' 0.
            InterStrVel = .T_InterStrVel.Text
            InterMaxVel = .T_InterMaxVel.Text
            InterTacc = .T_Tacc.Text
            InterTsacc = .T_Tsacc.Text
        End With

    End Sub

    ''' <summary>
    ''' Closes the open forms from last to first, then ends the process. Without Force it stops at
    ''' the first form that is still open after Close, which happens when a closing handler cancels,
    ''' and returns without ending. With Force it tries every form and ends regardless.
    ''' </summary>
    Public Sub Fenratix_Shutdown(Optional ByVal Force As Boolean = False)
        ' Errors are swallowed so that a form that throws while closing, or an index that shifts
        ' when one Close also closes other forms, does not stop the shutdown.
        On Error Resume Next
        Dim i As Short

        ' Walks backwards because each successful Close removes the form from OpenForms; a forward
        ' walk would skip the entry that moves into the closed form's place.
        For i = My.Application.OpenForms.Count - 1 To 0 Step -1
            My.Application.OpenForms.Item(i).Close()
            If Not Force Then
                ' A count still above i means form i is still open, so its close was cancelled.
                If My.Application.OpenForms.Count > i Then
                    Exit For  ' cancelled the closing process
                End If
            End If
        Next

        ' FileClose with no arguments closes every file opened through the VB FileOpen functions,
        ' and End then terminates the application immediately.
        If Force Or My.Application.OpenForms.Count = 0 Then
            FileSystem.FileClose() ' Be sure to close any open files
            End ' End the program

        End If

    End Sub

End Module
