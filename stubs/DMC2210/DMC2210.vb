' 代替运动控制卡 DMC2210 的函数库 DMC2210.dll 中 Motion2210 调用、而没有任何文件声明的函数。
' 这里只有声明；Mono 把 Lib "DMC2210.dll" 找成程序旁的 libDMC2210.so，即 DMC2210.c 模拟的卡（一张卡，4 轴）。
' WORD → Short，long → Integer，double → Double；数组参数按首元素 ByRef 传递。返回 0 表示成功。
Option Strict Off
Option Explicit On

Module DMC2210

    '板卡
    Public Declare Function d2210_board_init Lib "DMC2210.dll" () As Short
    Public Declare Function d2210_board_close Lib "DMC2210.dll" () As Integer

    '硬件配置
    Public Declare Function d2210_set_pulse_outmode Lib "DMC2210.dll" (ByVal axis As Short, ByVal outmode As Short) As Integer
    Public Declare Function d2210_set_HOME_pin_logic Lib "DMC2210.dll" (ByVal axis As Short, ByVal org_logic As Short, ByVal filter As Short) As Integer
    Public Declare Function d2210_config_home_mode Lib "DMC2210.dll" (ByVal axis As Short, ByVal mode As Short, ByVal EZ_count As Short) As Integer
    Public Declare Function d2210_config_EZ_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal ez_logic As Short, ByVal ez_mode As Short) As Integer
    Public Declare Function d2210_config_LTC_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal ltc_logic As Short, ByVal ltc_mode As Short) As Integer
    Public Declare Function d2210_counter_config Lib "DMC2210.dll" (ByVal axis As Short, ByVal mode As Short) As Integer
    Public Declare Function d2210_config_SD_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal enable As Short, ByVal sd_logic As Short, ByVal sd_mode As Short) As Integer
    Public Declare Function d2210_config_INP_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal enable As Short, ByVal inp_logic As Short) As Integer
    Public Declare Function d2210_config_ALM_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal alm_logic As Short, ByVal alm_action As Short) As Integer
    Public Declare Function d2210_config_PCS_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal enable As Short, ByVal pcs_logic As Short) As Integer
    Public Declare Function d2210_config_ERC_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal enable As Short, ByVal erc_logic As Short, ByVal erc_width As Short, ByVal erc_off_time As Short) As Integer
    Public Declare Function d2210_config_EL_MODE Lib "DMC2210.dll" (ByVal axis As Short, ByVal el_mode As Short) As Integer
    Public Declare Function d2210_config_EMG_PIN Lib "DMC2210.dll" (ByVal cardno As Short, ByVal enable As Short, ByVal emg_logic As Short) As Integer
    Public Declare Function d2210_config_latch_mode Lib "DMC2210.dll" (ByVal cardno As Short, ByVal all_enable As Short) As Integer

    '通用 I/O 与专用信号
    Public Declare Function d2210_read_inbit Lib "DMC2210.dll" (ByVal cardno As Short, ByVal bitno As Short) As Integer
    Public Declare Function d2210_read_outbit Lib "DMC2210.dll" (ByVal cardno As Short, ByVal bitno As Short) As Integer
    Public Declare Function d2210_write_outbit Lib "DMC2210.dll" (ByVal cardno As Short, ByVal bitno As Short, ByVal on_off As Short) As Integer
    Public Declare Function d2210_read_inport Lib "DMC2210.dll" (ByVal cardno As Short) As Integer
    Public Declare Function d2210_read_outport Lib "DMC2210.dll" (ByVal cardno As Short) As Integer
    Public Declare Function d2210_write_outport Lib "DMC2210.dll" (ByVal cardno As Short, ByVal port_value As Integer) As Integer
    Public Declare Function d2210_write_SEVON_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal on_off As Short) As Integer
    Public Declare Function d2210_read_SEVON_PIN Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_write_ERC_PIN Lib "DMC2210.dll" (ByVal axis As Short, ByVal sel As Short) As Integer
    Public Declare Function d2210_read_RDY_PIN Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_axis_io_status Lib "DMC2210.dll" (ByVal axis As Short) As Short
    Public Declare Function d2210_axis_status Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_get_rsts Lib "DMC2210.dll" (ByVal axis As Short) As Integer

    '计数与锁存
    Public Declare Function d2210_get_encoder Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_set_encoder Lib "DMC2210.dll" (ByVal axis As Short, ByVal encoder_value As Integer) As Integer
    Public Declare Function d2210_get_latch_value Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_get_latch_flag Lib "DMC2210.dll" (ByVal cardno As Short) As Integer
    Public Declare Function d2210_reset_latch_flag Lib "DMC2210.dll" (ByVal cardno As Short) As Integer
    Public Declare Function d2210_reset_clear_flag Lib "DMC2210.dll" (ByVal cardno As Short) As Integer
    Public Declare Function d2210_set_speaker_logic Lib "DMC2210.dll" (ByVal cardno As Short, ByVal logic As Short) As Integer
    Public Declare Function d2210_triger_chunnel Lib "DMC2210.dll" (ByVal cardno As Short, ByVal num As Short) As Integer

    '位置与速度
    Public Declare Function d2210_get_position Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_set_position Lib "DMC2210.dll" (ByVal axis As Short, ByVal current_position As Integer) As Integer
    Public Declare Function d2210_read_current_speed Lib "DMC2210.dll" (ByVal axis As Short) As Double

    '单轴运动：posi_mode 0 相对、1 绝对；dir 0 负向、1 正向
    Public Declare Function d2210_set_profile Lib "DMC2210.dll" (ByVal axis As Short, ByVal Min_Vel As Double, ByVal Max_Vel As Double, ByVal Tacc As Double, ByVal Tdec As Double) As Integer
    Public Declare Function d2210_set_s_profile Lib "DMC2210.dll" (ByVal axis As Short, ByVal Min_Vel As Double, ByVal Max_Vel As Double, ByVal Tacc As Double, ByVal Tdec As Double, ByVal Tsacc As Double, ByVal Tsdec As Double) As Integer
    Public Declare Function d2210_t_pmove Lib "DMC2210.dll" (ByVal axis As Short, ByVal Dist As Integer, ByVal posi_mode As Short) As Integer
    Public Declare Function d2210_s_pmove Lib "DMC2210.dll" (ByVal axis As Short, ByVal Dist As Integer, ByVal posi_mode As Short) As Integer
    Public Declare Function d2210_t_vmove Lib "DMC2210.dll" (ByVal axis As Short, ByVal dir As Short) As Integer
    Public Declare Function d2210_s_vmove Lib "DMC2210.dll" (ByVal axis As Short, ByVal dir As Short) As Integer
    Public Declare Function d2210_home_move Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_change_speed Lib "DMC2210.dll" (ByVal axis As Short, ByVal Curr_Vel As Double) As Integer

    '插补运动（axis、位置数组按首元素传递）：posi_mode 0 相对、1 绝对；t_line3 的 axis 为 3 个轴号，t_line4 用卡的 0-3 轴；
    'arc_move 的 axis、target_pos（终点，绝对）、cen_pos（圆心，绝对）各 2 个元素，arc_dir 0 顺时针、1 逆时针
    Public Declare Function d2210_set_vector_profile Lib "DMC2210.dll" (ByVal Vec_Min_Vel As Double, ByVal Vec_Max_Vel As Double, ByVal Vec_Tacc As Double, ByVal Vec_Tdec As Double) As Integer
    Public Declare Function d2210_t_line2 Lib "DMC2210.dll" (ByVal axis1 As Short, ByVal Dist1 As Integer, ByVal axis2 As Short, ByVal Dist2 As Integer, ByVal posi_mode As Short) As Integer
    Public Declare Function d2210_t_line3 Lib "DMC2210.dll" (ByRef axis As Short, ByVal Dist1 As Integer, ByVal Dist2 As Integer, ByVal Dist3 As Integer, ByVal posi_mode As Short) As Integer
    Public Declare Function d2210_t_line4 Lib "DMC2210.dll" (ByVal cardno As Short, ByVal Dist1 As Integer, ByVal Dist2 As Integer, ByVal Dist3 As Integer, ByVal Dist4 As Integer, ByVal posi_mode As Short) As Integer
    Public Declare Function d2210_arc_move Lib "DMC2210.dll" (ByRef axis As Short, ByRef target_pos As Integer, ByRef cen_pos As Integer, ByVal arc_dir As Short) As Integer

    '停止
    Public Declare Function d2210_decel_stop Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_imd_stop Lib "DMC2210.dll" (ByVal axis As Short) As Integer
    Public Declare Function d2210_simultaneous_stop Lib "DMC2210.dll" (ByVal axis As Short) As Integer

End Module
