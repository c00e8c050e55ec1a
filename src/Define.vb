' Define collects the ini file names and keys, serial and CAN port settings, packet and message
' codes, the full table of one-byte script command codes, and the editor's per-model lookup tables
' for command forms, names, units, byte counts and combo lists. The constructor derives these
' tables from a few Shared ReadOnly source tables (CmdForm, CmdName_J/E, PrmName_J/E, PrmUnit,
' CmdBytes, InfoForm) through SplitTable, AddRow and NewComboList. Many per-model fields end up
' referencing the same array object, so an element written through one field shows up in every
' field that shares it; only SeqByteValue2 and _ParamForm2 are cloned before changes. Every
' non-constant table field is Nothing until New has run.
Partial Public Class Define

#Region "ini file"

    Public Const FixedPASSWORD As String = "<FIXED_PASSWORD>"

    ''' <summary>
    ''' Main settings file name; the maintenance variant below uses the same section and key
    ''' constants.
    ''' </summary>
    Public Const CommonFileName As String = "QuateNex.ini"

    Public Const CommonFileNameMainte As String = "QuateNexMainte.ini"

    ''' <summary>
    ''' Section name for the serial/CAN port settings; KeyCom through KeyWriteBuffer are the key
    ''' names grouped under it in the "ini key config" region.
    ''' </summary>
    Public Const SectionCAN As String = "CAN Port"

#Region "ini key config"

    Public Const KeyCom As String = "ComPort"
    Public Const KeyBaudRate As String = "BaudPort"
    Public Const KeyParity As String = "ParityBits"
    Public Const KeyDataBits As String = "DataBits"
    Public Const KeyStopBits As String = "StopBits"
    Public Const KeyReadBuffer As String = "ReadBuffer"
    Public Const KeyWriteBuffer As String = "WriteBuffer"

#End Region

    ''' <summary>
    ''' Section name for system settings; the "ini key sys" keys below belong to it.
    ''' </summary>
    Public Const SectionSys As String = "System"

#Region "ini key sys"

    ''' <summary>
    ''' The key text is used exactly as written; the constructor puts it first in PassWordKey, ahead
    ''' of the basic, motor, program and batch password keys.
    ''' </summary>
    Public Const KeyPassword As String = "Passward"
    Public Const KeyLanguage As String = "Language"
    Public Const KeyBasicPassword As String = "BasicPassword"
    Public Const KeyMotorPassword As String = "MotorPassword"
    Public Const KeyProgramPassword As String = "ProgramPassword"
    Public Const KeyBatchPassword As String = "BatchPassword"

#End Region

    '----------------------------------------------------------
    ' Password
    ' 1 : SEED-Editor起動(起動画面)
    ' 2 : PASS-WORD
    ' 3 : BASIC-CONF
    ' 4 : MOTOR-CONF
    ' 5 : PROGR-CONF
    ' 6 : Batch
    '----------------------------------------------------------
    Public PassWordKey As String()

    '----------------------------------------------------------
    ' Limit Param
    '----------------------------------------------------------
    Public NUD8_MAX As Integer
        ' コントロールのパラメータ桁：最大８bit数
    Public NUD16_MAX As Integer
        ' コントロールのパラメータ桁：最大１６bit数
    Public NUD24_MAX As Integer
        ' コントロールのパラメータ桁：最大２４bit数
    Public SEED2_PUNCH_MAX As Integer
    ''' <summary>
    ''' The constructor sets SEED2 to 0–255 and SEED3 to 1–65535, so zero is valid only for SEED2.
    ''' </summary>
    Public SEED2_PUNCH_MIN As Integer
    Public SEED3_PUNCH_MAX As Integer
    Public SEED3_PUNCH_MIN As Integer

    ' Structures
    Public Const PacketHeaderLen As Integer = 5
    ''' <summary>
    ''' PacketSpace has four characters while PacketSpaceLen is 2, which matches the two characters
    ''' per value used by PacketSender and PacketResponse.
    ''' </summary>
    Public Const PacketSpace As String = "0000"
    Public Const PacketSpaceLen As Integer = 2
    ''' <summary>
    ''' "00" and "FF" are the two-character direction markers for a sent packet and a response.
    ''' </summary>
    Public Const PacketSender As String = "00"
    Public Const PacketResponse As String = "FF"

    ''----------------------------------------------------------
    '' Comnunication
    '' SEED-Stepを使用する場合、不要になる可能性有
    ''----------------------------------------------------------
    Public Const MessageSpecial As Integer = &H0
    ''' <summary>
    ''' Message types are multiples of &amp;H100, so the low byte stays zero; a value built as type
    ''' plus a low byte, such as &amp;H300 + &amp;H05 = &amp;H305, still gives type 3 after integer
    ''' division by &amp;H100.
    ''' </summary>
    Public Const MessageCommandSend As Integer = &H100
    Public Const MessageCommandRecv As Integer = &H200
    Public Const MessageShortData As Integer = &H300
    Public Const MessageLongData As Integer = &H400
    Public Const MessageHeartBeat As Integer = &H500

    ' SEED-Editer Internal
    Public Const MAX_DATA_LEN As Integer = 8

    ' ID
    Public Const SelfID As Integer = 15  ' 0x0F
    ''' <summary>
    ''' SelfID 15 (0x0F) is the same code NewComboList writes as the "0F:Own ID" entry; the out and
    ''' in port numbers are 1 and 2.
    ''' </summary>
    Public Const SelfOutPort As Integer = 1
    Public Const SelfInPort As Integer = 2

    '全ポートRead
    Public Const TrgInport As Integer = 15

    ' RTC
    Public Const RTCActivate As String = "00"                 'ActivateRequest
    ''' <summary>
    ''' RTC request codes are two-character strings grouped by leading digit: 0x for activation,
    ''' reset and exit, 1x for configuration and status, 2x for connect notifications and 30 for the
    ''' error log.
    ''' </summary>
    Public Const RTCDeactivate As String = "01"               'DestroyRequest
    Public Const RTCReset As String = "02"                     'ResetRequest
    Public Const RTCExit As String = "03"                       'FinalizeExecution
    Public Const RTCSetConfigurationValue As String = "10"    'SetConfigurationValue
    Public Const RTCGetConfigurationValue As String = "11"    'GetConfigurationValue
    Public Const RTCGetComponentProfile As String = "12"        'GetComponentProfile
    Public Const RTCGetStatus As String = "13"                    'GetStatus
    Public Const RTCConnect As String = "20"                        'ConnectNotification
    Public Const RTCDisConnect As String = "21"                  'DisConnectNotification
    Public Const RTCErrorLog As String = "30"                     'ErrorLogRequest

    ''----------------------------------------------------------
    '' Script
    ''----------------------------------------------------------
    Public Const MaxIDNo As Integer = 14           ' ID数
    ' Script Command
    Public Const MaxParamNo As Integer = 6         ' 最大パラメータ数
    ''' <summary>
    ''' Parameters start at position 3, and at most MaxParamNo = 6 parameters fit, the same six
    ''' columns that SplitTable builds and CmdForm holds after its code column.
    ''' </summary>
    Public Const ParamOffset As Integer = 3        ' パラメータの開始位置
    ''' <summary>
    ''' The inline comment ties the 10-unit minimum to the SCRP_STRT command.
    ''' </summary>
    Public Const MinCommandPacketLength As Integer = 10  'SCRP_STRT

    ''' <summary>
    ''' NewComboList turns this into script choices "01:Script1" through "08:Script8".
    ''' </summary>
    Public Const MaxScriptNo As Integer = 8
    ''' <summary>
    ''' NewComboList turns this into counter choices "01:Counter1" through "0A:Counter10"; Hex(10)
    ''' gives "A", padded to "0A".
    ''' </summary>
    Public Const MaxLoopCounterNo As Integer = 10
    ''' <summary>
    ''' The constructor allocates indexes 0 to 14 (15 entries, one per ID up to MaxIDNo = 14) and
    ''' fills each with MaxScriptSEED = 100.
    ''' </summary>
    Public MaxLineNo() As Integer
    ''' <summary>
    ''' Per-model script line limits: SEED and SEED2 allow 100 lines, SEED3 and MS allow 256.
    ''' </summary>
    Public Const MaxScriptSEED As Integer = 100    '(＞＜)SEED  行数
    Public Const MaxScriptSEED2 As Integer = 100   '(*>v<)SEED2 行数
    Public Const MaxScriptSEED3 As Integer = 256   'SEED3 行数
    Public Const MaxScriptMS As Integer = 256      'MS 行数

    ''' <summary>
    ''' The constructor sets both SEED3 rate ranges to 1–65535.
    ''' </summary>
    Public SEED3_ACDC_RAT_MAX As Integer
    Public SEED3_ACDC_RAT_MIN As Integer
    Public SEED3_STMC_RAT_MAX As Integer
    Public SEED3_STMC_RAT_MIN As Integer

    ' Register
    Public Const MaxRegisterNo As Integer = 6

    ' Display
    Public DispLines As Integer
    ''' <summary>
    ''' Copied into DispLines by the constructor, so DispLines starts at 10.
    ''' </summary>
    Public Const DefaultDispLines As Integer = 10
    Public Const MONITOR_SCRIPT_DISP_OFFSET As Integer = 5

    '実行モード
    Public Const AutoExeMode As Integer = &H0      'オートスタート
    ''' <summary>
    ''' Execution mode codes are 0 auto start, 1 step and 2 program select.
    ''' </summary>
    Public Const StepExeMode As Integer = &H1      'ステップ
    Public Const NumberExeMode As Integer = &H2    'プログラム選択

    ' 実行完了
    Public Const SequenceStop As Integer = &HFF         '(&HFF) = 255

    ' 通信ポート種別
    Public Const CANPort As Integer = &H0                   ' 0:CAN
    ''' <summary>
    ''' Port kinds are 0 CAN, 1 and 2 the two serial uses, 3 clipboard and 4 string read from a
    ''' binary file.
    ''' </summary>
    Public Const SerialPort As Integer = &H1                ' 1:DebugPortが使用するSerial
    Public Const StepPort As Integer = &H2                  ' 2:SEED-Stepが使用するSerial
    Public Const ClipPort As Integer = &H3                  ' 3:クリップボード使用
    Public Const StringPort As Integer = &H4                ' 4:バイナリファイルから文字列読出

    ''' <summary>
    ''' Per its inline comment, the response wait of 20 is retried at most twice.
    ''' </summary>
    Public Const CANResponseWait As Integer = 20            ' CAN通信の応答待ち(最大２回まで)
    ''' <summary>
    ''' Six bytes per CAN transfer, the same count as CommandLength.
    ''' </summary>
    Public Const CANPacketLength As Integer = 6             ' 転送バイト数

    ' プログラムのレジスター保持期限
    Public Const ProgramResistON As Integer = 0
    ''' <summary>
    ''' The register retention setting uses 0 for ON and 1 for OFF, not 1 for ON.
    ''' </summary>
    Public Const ProgramResistOFF As Integer = 1

    ' 実行ステップ／モード
    Public Const StepExecuteON As Boolean = True
    Public Const StepExecuteOFF As Boolean = False

    ''' <summary>
    ''' MaxADCh feeds NewComboList list 22 ("00:AD1" to "03:AD4"), and MaxIOCh feeds lists 9 and 15
    ''' ("01:OUT1" to "04:OUT4", "01:IN1" to "04:IN4"); the AD list numbers its codes from 00, the
    ''' I/O lists from 01.
    ''' </summary>
    Public Const MaxADCh As Integer = 4
    Public Const MaxIOCh As Integer = 4
    Public Const MaxADMode As Integer = 6
    Public Const MaxIOMode As Integer = 5
    Public Const ExtendedIOStart As Integer = 16
    Public Const IO_BIT As Integer = 8
    Public Const IO_PARAM_NO As Integer = 4
    Public Const SCRIPT_NO As Integer = 8

    ''' <summary>
    ''' Register codes begin at 10, so NewComboList's register list runs "0A:Register1" to
    ''' "0F:Register6" (RegisterStart plus MaxRegisterNo - 1 = 15).
    ''' </summary>
    Public Const RegisterStart As Integer = 10
    ''' <summary>
    ''' A factor of 10, the same multiplier shown in the "(x10)pps" speed units of PrmUnit.
    ''' </summary>
    Public Const SpeedUnitRate As Integer = 10

    ' Property
    Public Const COMMAND_MODE As Integer = 1    ' KeyEvent : Command Mode
    ''' <summary>
    ''' Key input modes are 1 and 2; property operations use 0 LOCK, 1 UNLOCK, 2 INQUIRY and 3 no
    ''' access.
    ''' </summary>
    Public Const ASCII_MODE As Integer = 2      ' KeyEvent : ASCII Input Mode
    Public Const SLEEP_TIME As Integer = 0      ' 実行を待つ時間
    Public Const LOCK As Integer = 0            ' プロパティの操作：LOCK
    Public Const UNLOCK As Integer = 1          ' プロパティの操作：UNLOCK
    Public Const INQUIRY As Integer = 2         ' プロパティの操作：INQUIRY
    Public Const NO_SUPPORT As Integer = 3      ' アクセス不可
    ''' <summary>
    ''' Lock targets 0–2 index the basic, motor and program configuration groups in that order.
    ''' </summary>
    Public Const LOCK_BASIC_CONF As Integer = 0
    Public Const LOCK_MOTOR_CONF As Integer = 1
    Public Const LOCK_PROGR_CONF As Integer = 2

    '----------------------------------------------------------
    ' Script     コマンド定義
    ' ION で始まる物は機能優先で定義する
    '----------------------------------------------------------
    Public Const COM_DEF_00 As Integer = &H0
    Public Const COM_FIXED_MODEL As Integer = &H1           'Fixed Area (ReadOnly) 0x01
    Public Const COM_FIXED_SRIAL As Integer = &H2           'Fixed Area (ReadOnly) 0x02
    Public Const COM_FIXED_FARMV As Integer = &H3           'Fixed Area (ReadOnly) 0x03
    Public Const COM_FIXED_EDITV As Integer = &H4           'Fixed Area (ReadOnly) 0x04
    Public Const COM_FIXED_MTTYP As Integer = &H5           'Fixed Area (ReadOnly) 0x05
    Public Const COM_FIXED_MTCTR As Integer = &H6           'Fixed Area (ReadOnly) 0x06
    Public Const COM_FIXED_MTCUR As Integer = &H7           'Fixed Area (ReadOnly) 0x07
    Public Const COM_FIXED_MTPKC As Integer = &H8           'Fixed Area (ReadOnly) 0x08
    Public Const COM_FIXED_ENCST As Integer = &H9           'Fixed Area (ReadOnly) 0x09
    Public Const COM_DEF_0A As Integer = &HA
    Public Const COM_DEF_0B As Integer = &HB
    Public Const COM_DEF_0C As Integer = &HC
    Public Const COM_DEF_0D As Integer = &HD
    Public Const COM_DEF_0E As Integer = &HE
    Public Const COM_DEF_0F As Integer = &HF
    ''' <summary>
    ''' Basic settings occupy &amp;H10–&amp;H19 plus lock &amp;H1E and &amp;H1F; the constructor's
    ''' BasicParamTable lists &amp;H10–&amp;H18, and BasicParamTableMS adds &amp;H19 (EXIO).
    ''' </summary>
    Public Const COM_BASIC_CFG_IDST As Integer = &H10       'Basic Setting(変更前
    Public Const COM_BASIC_CFG_FSTP As Integer = &H11       'Basic Setting(変更前
    Public Const COM_BASIC_CFG_NSTP As Integer = &H12       'Basic Setting(変更前
    Public Const COM_BASIC_CFG_MCST As Integer = &H13       'Basic Setting(変更前)
    Public Const COM_BASIC_CFG_OVRN As Integer = &H14       'Basic Setting(変更前
    Public Const COM_BASIC_CFG_ERST As Integer = &H15       'Basic Setting(変更前)
    Public Const COM_BASIC_CFG_RESP As Integer = &H16       'Basic Setting(変更前
    Public Const COM_BASIC_CFG_IOST As Integer = &H17       'Basic Setting
    Public Const COM_BASIC_CFG_ADST As Integer = &H18       'Basic Setting
    Public Const COM_BASIC_CFG_EXIO As Integer = &H19       'Basic Setting
    Public Const COM_DEF_1A As Integer = &H1A
    Public Const COM_DEF_1B As Integer = &H1B
    Public Const COM_DEF_1C As Integer = &H1C
    Public Const COM_DEF_1D As Integer = &H1D
    Public Const COM_BASIC_CFG_LOCK As Integer = &H1E       'Basic Setting(変更前)
    Public Const COM_BASIC_CFG_RMWR As Integer = &H1F       'Basic Setting
    ''' <summary>
    ''' Motor settings occupy &amp;H20–&amp;H2A plus &amp;H2E and &amp;H2F, mirroring the
    ''' &amp;H1E/&amp;H1F pair of the basic group.
    ''' </summary>
    Public Const COM_MOTOR_CFG_CRLM As Integer = &H20       'Motor Setting
    Public Const COM_MOTOR_CFG_SPLM As Integer = &H21       'Motor Setting
    Public Const COM_MOTOR_CFG_CRCF As Integer = &H22       'Motor Setting(変更前)
    Public Const COM_MOTOR_CFG_INPS As Integer = &H23       'Motor Setting(変更前)
    Public Const COM_MOTOR_CFG_SPRT As Integer = &H24       'Motor Setting(変更前)
    Public Const COM_MOTOR_CFG_ISGN As Integer = &H25       'Motor Setting
    Public Const COM_MOTOR_CFG_CWLM As Integer = &H26       'Motor Setting
    Public Const COM_MOTOR_CFG_CCLM As Integer = &H27       'Motor Setting
    Public Const COM_MOTOR_CFG_MTDV As Integer = &H28       'Motor Setting
    Public Const COM_MOTOR_CFG_MTER As Integer = &H29       'Motor Setting
    Public Const COM_MOTOR_CFG_MTLM As Integer = &H2A       'Motor Setting
    Public Const COM_DEF_2B As Integer = &H2B
    Public Const COM_DEF_2C As Integer = &H2C
    Public Const COM_DEF_2D As Integer = &H2D
    Public Const COM_MOTOR_CFG_LOCK As Integer = &H2E       'Motor Setting
    Public Const COM_MOTOR_CFG_RMWR As Integer = &H2F       'Motor Setting
    ''' <summary>
    ''' Script read, write and line delete use even codes &amp;H30, &amp;H32 and &amp;H34.
    ''' </summary>
    Public Const COM_READ_SCRP As Integer = &H30            'Read Script
    Public Const COM_DEF_31 As Integer = &H31
    Public Const COM_WRIT_SCRP As Integer = &H32            'Write Script
    Public Const COM_DEF_33 As Integer = &H33
    Public Const COM_LDEL_SCRP As Integer = &H34            'Line Delete
    Public Const COM_DEF_35 As Integer = &H35
    Public Const COM_DEF_36 As Integer = &H36
    Public Const COM_DEF_37 As Integer = &H37
    Public Const COM_DEF_38 As Integer = &H38
    Public Const COM_DEF_39 As Integer = &H39
    Public Const COM_READ_PONT As Integer = &H3A            'モニタリング表示中の点滅位置情報を取得
    Public Const COM_WRIT_PONT As Integer = &H3B            'モニタリング表示中の点滅位置情報を指定
    Public Const COM_DEF_3C As Integer = &H3C
    Public Const COM_DEF_3D As Integer = &H3D
    Public Const COM_SCRP_LOCK As Integer = &H3E            'Script関連の設定
    Public Const COM_SCRP_RMWR As Integer = &H3F            'Script関連の設定
    ''' <summary>
    ''' The read codes &amp;H41–&amp;H48 and &amp;H4A are the codes InfoForm lists, in the same
    ''' order as the Get information name lists built in the constructor.
    ''' </summary>
    Public Const COM_READ_CNFG As Integer = &H40            'Read Configuration
    Public Const COM_READ_TPSN As Integer = &H41            'Read Tension
    Public Const COM_READ_NPSN As Integer = &H42            'Read Tension
    Public Const COM_READ_CURR As Integer = &H43            'Read current
    Public Const COM_READ_MTST As Integer = &H44            'Read Motor Status
    Public Const COM_READ_SENS As Integer = &H45            'Read Sensor
    Public Const COM_DEF_46 As Integer = &H46
    Public Const COM_READ_ADDT As Integer = &H47            'Read AD Data
    Public Const COM_READ_DGIO As Integer = &H48            'DIOの状態を取得
    Public Const COM_DEF_49 As Integer = &H49
    Public Const COM_READ_REGV As Integer = &H4A            'Read Registers
    Public Const COM_DEF_4B As Integer = &H4B
    Public Const COM_DEF_4C As Integer = &H4C
    Public Const COM_DEF_4D As Integer = &H4D
    Public Const COM_DEF_4E As Integer = &H4E
    Public Const COM_DEF_4F As Integer = &H4F
    ''' <summary>
    ''' Direct control codes &amp;H50–&amp;H57; CmdForm gives most of them the full-ID list (13) as
    ''' their first parameter.
    ''' </summary>
    Public Const COM_EXITATION As Integer = &H50
    Public Const COM_MOTR_STOP As Integer = &H51
    Public Const COM_SCRP_STOP As Integer = &H52
    Public Const COM_FORC_STOP As Integer = &H53
    Public Const COM_ERRO_RSET As Integer = &H54
    Public Const COM_DIGI_BOUT As Integer = &H55
    Public Const COM_DIGI_AOUT As Integer = &H56
    Public Const COM_MOTR_CONT As Integer = &H57            '(1.2.27)+++モータドライバ制御+++
    Public Const COM_DEF_58 As Integer = &H58
    Public Const COM_DEF_59 As Integer = &H59
    Public Const COM_DEF_5A As Integer = &H5A
    Public Const COM_CMPL_MODE As Integer = &H5B            'Compulsion Mode
    Public Const COM_PTGO_WAIT As Integer = &H5C            'Program Start(Wait)
    Public Const COM_PTGO_STRT As Integer = &H5D            'Program Start
    Public Const COM_SCRP_WAIT As Integer = &H5E            'Script Start(Wait)
    Public Const COM_SCRP_STRT As Integer = &H5F            'Script Start
    Public Const COM_MOTR_WAIT As Integer = &H60            'Motor Running Finished(Wait)
    ''' <summary>
    ''' Move commands come in three groups of three (time, current, speed): relative
    ''' &amp;H61–&amp;H63, absolute &amp;H64–&amp;H66 and continuous &amp;H6A–&amp;H6C; CmdBytes
    ''' gives the first two groups a 2-byte and a 3-byte parameter and the third a 2-byte and a
    ''' 1-byte parameter.
    ''' </summary>
    Public Const COM_TIME_RMOV As Integer = &H61            'Time Move1
    Public Const COM_CURR_RMOV As Integer = &H62            'Current Running
    Public Const COM_SPED_RMOV As Integer = &H63            'Speed Move1
    Public Const COM_TIME_AMOV As Integer = &H64            'Time Move2
    Public Const COM_CURR_AMOV As Integer = &H65            'Current Accel
    Public Const COM_SPED_AMOV As Integer = &H66            'Speed Move2
    Public Const COM_NSPD_RMOV As Integer = &H67            'Position Move1 (speed profile none)
    Public Const COM_NSPD_AMOV As Integer = &H68            'Position Move2 (speed profile none)
    Public Const COM_DEF_69 As Integer = &H69
    Public Const COM_TIME_MOVE As Integer = &H6A            'Time Move3
    Public Const COM_CURR_MOVE As Integer = &H6B            'Current Moving
    Public Const COM_SPED_MOVE As Integer = &H6C            'Speed Move3
    Public Const COM_DEF_6D As Integer = &H6D
    Public Const COM_ILED_ONOF As Integer = &H6E            'Intensity LED on/off
    Public Const COM_NPOS_RSET As Integer = &H6F            'Initial Position
    ''' <summary>
    ''' Branch and flow codes &amp;H70–&amp;H7B; &amp;H7F ends a script and has no parameters in
    ''' CmdForm.
    ''' </summary>
    Public Const COM_BRNC_TIME As Integer = &H70            'Time Branch
    Public Const COM_BRNC_VALU As Integer = &H71            'Value Branch
    Public Const COM_BRNC_VARI As Integer = &H72            'Variable Branch
    Public Const COM_BRNC_DIOP As Integer = &H73            'DIOP Branch
    Public Const COM_BRNC_BITP As Integer = &H74            'BITP Branch
    Public Const COM_LPLC_SETC As Integer = &H75            'Loop Start Comment(Set count)
    Public Const COM_BRNC_CNTR As Integer = &H76            'Counter Branch
    Public Const COM_LABL_CMMT As Integer = &H77            'Label/Comment
    Public Const COM_BRNC_LINE As Integer = &H78            'Line Branch
    Public Const COM_WAIT_TIME As Integer = &H79            'Wait Time
    Public Const COM_SCRP_CALL As Integer = &H7A            'Script Call(Label指定)
    Public Const COM_SCRP_RETS As Integer = &H7B            'Script Return
    Public Const COM_DEF_7C As Integer = &H7C
    Public Const COM_DEF_7D As Integer = &H7D
    Public Const COM_DEF_7E As Integer = &H7E
    Public Const COM_SCRP_ENDF As Integer = &H7F            'Script End
    ''' <summary>
    ''' Register substitution and calculation; CmdBytes gives substitution a 3-byte value and
    ''' calculation a 2-byte value.
    ''' </summary>
    Public Const COM_SBST_REGI As Integer = &H80            'Substitution
    Public Const COM_CALC_REGI As Integer = &H81            'Calculation
    Public Const COM_DEF_82 As Integer = &H82
    Public Const COM_DEF_83 As Integer = &H83
    Public Const COM_DEF_84 As Integer = &H84
    Public Const COM_DEF_85 As Integer = &H85
    Public Const COM_DEF_86 As Integer = &H86
    Public Const COM_DEF_87 As Integer = &H87
    Public Const COM_DEF_88 As Integer = &H88
    Public Const COM_DEF_89 As Integer = &H89
    Public Const COM_DEF_8A As Integer = &H8A
    Public Const COM_DEF_8B As Integer = &H8B
    Public Const COM_DEF_8C As Integer = &H8C
    Public Const COM_DEF_8D As Integer = &H8D
    Public Const COM_DEF_8E As Integer = &H8E
    Public Const COM_DEF_8F As Integer = &H8F
    ''' <summary>
    ''' Target ID and command send, the last two rows of CmdForm.
    ''' </summary>
    Public Const COM_TRGT_ID As Integer = &H90              '(1.2.27)+++ターゲットID+++
    Public Const COM_COMD_SEND As Integer = &H91            '(1.2.27)+++コマンド送信+++
    Public Const COM_DEF_92 As Integer = &H92
    Public Const COM_DEF_93 As Integer = &H93
    Public Const COM_DEF_94 As Integer = &H94
    Public Const COM_DEF_95 As Integer = &H95
    Public Const COM_DEF_96 As Integer = &H96
    Public Const COM_DEF_97 As Integer = &H97
    Public Const COM_DEF_98 As Integer = &H98
    Public Const COM_DEF_99 As Integer = &H99
    Public Const COM_DEF_9A As Integer = &H9A
    Public Const COM_DEF_9B As Integer = &H9B
    Public Const COM_DEF_9C As Integer = &H9C
    Public Const COM_DEF_9D As Integer = &H9D
    Public Const COM_DEF_9E As Integer = &H9E
    Public Const COM_DEF_9F As Integer = &H9F
    Public Const COM_DEF_A0 As Integer = &HA0
    Public Const COM_DEF_A1 As Integer = &HA1
    Public Const COM_DEF_A2 As Integer = &HA2
    Public Const COM_DEF_A3 As Integer = &HA3
    Public Const COM_DEF_A4 As Integer = &HA4
    Public Const COM_DEF_A5 As Integer = &HA5
    Public Const COM_DEF_A6 As Integer = &HA6
    Public Const COM_DEF_A7 As Integer = &HA7
    Public Const COM_DEF_A8 As Integer = &HA8
    Public Const COM_DEF_A9 As Integer = &HA9
    Public Const COM_DEF_AA As Integer = &HAA
    Public Const COM_DEF_AB As Integer = &HAB
    Public Const COM_DEF_AC As Integer = &HAC
    Public Const COM_DEF_AD As Integer = &HAD
    Public Const COM_DEF_AE As Integer = &HAE
    Public Const COM_DEF_AF As Integer = &HAF

#End Region

#Region "Parameter settings(bytes) variable declarations"

    'bytes表示も必要な項目
    Public FixedParamTable As Byte()
    ''' <summary>
    ''' Filled by the constructor with codes &amp;H10–&amp;H18 followed by &amp;HFF; the MS version
    ''' inserts &amp;H19 before the &amp;HFF.
    ''' </summary>
    Public BasicParamTable As Byte()
    Public BasicParamTableMS As Byte()
    Public MotorParamTable As Byte()
    Public MotorParamTableS3 As Byte()

    ''' <summary>
    ''' Indexed (command code, parameter number) to give each parameter's byte count; column 0 is
    ''' never written by the constructor, and codes absent from CmdBytes stay 0.
    ''' </summary>
    Public SeqByteValue2(,) As Byte
    Public SeqByteValue3STMC(,) As Byte
    Public SeqByteValue3BLDC(,) As Byte
    Public SeqByteValueMS(,) As Byte

#End Region

#Region "Boundary Variables of Infomation of Parameters and Commands     For SEED-Editor"

    '''------------------------------------------------ EditorInfo Start
    ''' 操作対象
    Public Const SENCE_TMPR As Integer = 1                           '温度センサー = 1
    Public Const SENCE_PWRV As Integer = 2                           '電圧センサー = 2
    Public Const SENCR_CURR As Integer = 3                           '電流センサー = 3

    '''------------------------------------------------ EditorInfo End

    ' ===========================================================
    ' モニタ表示 : Start
    ' ===========================================================
    Public MatchColor As System.Drawing.Color
    ''' <summary>
    ''' These colors are not set in the constructor, so they keep Color's default value until
    ''' assigned elsewhere.
    ''' </summary>
    Public BtnBackDefault As System.Drawing.Color
    Public EditRenewBack As System.Drawing.Color

    ' ===========================================================
    ' モニタ表示 : End
    ' ===========================================================

    '----------------------------------------------------------
    ' Script Editor
    '----------------------------------------------------------
    ' Script Editor標準通信形式
    Public Const CR As Integer = &HD
    ''' <summary>
    ''' ASCII codes of BEL and the letters z, t, S, C and F; 't' (&amp;H74) is also the first
    ''' character of both frame heads below.
    ''' </summary>
    Public Const BEL As Integer = &H7
    Public Const z As Integer = &H7A
    Public Const t As Integer = &H74
    Public Const S As Integer = &H53
    Public Const C As Integer = &H43
    Public Const F As Integer = &H46
    ''' <summary>
    ''' Both heads start with "t3" and differ only in the last character.
    ''' </summary>
    Public Const StdComHead As String = "t30"
    Public Const RtcComHead As String = "t3F"

    ''' <summary>
    ''' The two clear flags are separate bits, so combining them with Or gives &amp;HC to clear both
    ''' buffers.
    ''' </summary>
    Public Const SEND_BUFF_CLEAR As Integer = &H4
    Public Const RECV_BUFF_CLEAR As Integer = &H8

#End Region

    '----------------------------------------------------------
    ' Port environment    For SEED-Editor
    '----------------------------------------------------------
    'Ini file
    Public CANConfigKey As String(,)

    'Language
    Public LanguageStr As Object()

    '--- CAN Pamameters ---------------------------------------

    Public CAN_READ_BUFFER_SIZE As Integer
    ''' <summary>
    ''' Read and write buffer sizes are not given values in the constructor and start at 0.
    ''' </summary>
    Public CAN_WRITE_BUFFER_SIZE As Integer

    '-----------------------------------------------------------------------
    ' History Buffer Max
    '-----------------------------------------------------------------------
    Public Const COM_LEN As Integer = 8

    ' ===========================================================
    ' モニタ表示 : Start
    ' ===========================================================
    '-----------------------------------------------------------------------
    ' DIO bit
    '-----------------------------------------------------------------------
    Public Const DIO_BIT_NUM As Integer = 4
    ''' <summary>
    ''' A 4-bit DIO field next to 8 bits per extended bank.
    ''' </summary>
    Public Const EX_BANK_BIT_NUM As Integer = 8

    '-----------------------------------------------------------------------
    '  Motor状態
    '-----------------------------------------------------------------------
    Public MOTOR_STATUS_J() As String
    ''' <summary>
    ''' The constructor fills both arrays with 21 entries indexed 0 to 20, with the same positions
    ''' in both languages.
    ''' </summary>
    Public MOTOR_STATUS_E() As String

    ' ===========================================================
    ' モニタ表示 : End
    ' ===========================================================

#Region "制定グループ"

    '------------------------------------------------ Script Start

    Public Const MinPoint As Integer = 1
    ''' <summary>
    ''' Starts at MaxPointSeed3 = 255 from the constructor; the other MaxPoint constants hold the
    ''' per-model values.
    ''' </summary>
    Public MaxPoint As Integer
    Public Const PointItem As Integer = 2
    ''' <summary>
    ''' 10 to 999 bounds the point limit, while the model maxima are 255 for SEED2 and SEED3 and
    ''' 2047 for MS.
    ''' </summary>
    Public Const MaxPointLimit As Integer = 999
    Public Const MinPointLimit As Integer = 10
    Public Const MaxPointSeed2 As Integer = 255
    Public Const MaxPointSeed3 As Integer = 255
    Public Const MaxPointMS As Integer = 2047

    ' Script Editor
    Public Const CommandLength As Integer = 6

    '------------------------------------------------ Script End

    ' SEED-Editor
#Region "SEED-Editor Command Informations"
    '----------------------------------------------------------------------------
    ' Script Editor
    ' Information of Parameters and Commands     For SEED-Editor
    '----------------------------------------------------------------------------
    ' 2bit(MSBが1)の場合、そのコマンドはLong Data Setになる

    ' パラメータ数 パラメータ位置テーブル変数、コマンド配置フォーマット テーブル変数
    '              及び、モータの代表名称 MotorDefName の宣言部
    ' Information of parameters and Commands
    ' 1 byte

    ' ★事前に共通フォーマットを用意
    Private _ParamForm2 As Integer(,)
    ''' <summary>
    ''' Command form tables per model: each row is a command code followed by six parameter kinds (0
    ''' hidden, 1 text, 2 or more a combo list row).
    ''' </summary>
    Private _ParamFormMC1A3 As Integer(,)
    Private _ParamFormMC3A3 As Integer(,)
    Private _ParamForm3BLDC As Integer(,)
    Private _ParamFormMS As Integer(,)

    'それらを元に，各コマンドパラメタフォーマットを作成

    Public Const FullIDTbl As Integer = 13
    ''' <summary>
    ''' Row numbers in the combo list table: row 13 holds "00:All ID", then IDs 01–0E, then "0F:Own
    ''' ID"; row 34 holds IDs 01–0E followed by Own ID, with no All entry.
    ''' </summary>
    Public Const IDTbl As Integer = 34
    '------------------------------------------------------------------------------
    ' パラメータのコンボボックス表示用テーブル(74行(MAX_コマンドNo)×6列(パラメータ数))
    ' 仕様では定義されていない部分もComboBoxの位置を保持するために項目を設けている
    Private _ParamComboList_J As String(,)
    ''' <summary>
    ''' Built by NewComboList as 74 rows by 18 columns; a parameter kind of 2 or more in a form
    ''' table picks the row.
    ''' </summary>
    Private _ParamComboList_E As String(,)

    ''' <summary>
    ''' Name and unit tables have one row per command, in CmdForm row order, and six columns for
    ''' parameters 1 to 6; the constructor makes most model variants reference one shared table.
    ''' </summary>
    Private _ParamName2_J As String(,)
    Private _ParamName2_E As String(,)
    Private _ParamName3STMC_J As String(,)
    Private _ParamName3STMC_E As String(,)
    Private _ParamName3BLDC_J As String(,)
    Private _ParamName3BLDC_E As String(,)
    Private _ParamNameMS_J As String(,)
    Private _ParamNameMS_E As String(,)
    Private _ParamTanni2_J As String(,)
    ''' <summary>
    ''' This and the other _ParamTanni fields, public or private, all reference the single table
    ''' split from PrmUnit, except the MS pair, which share an AddRow copy.
    ''' </summary>
    Public _ParamTanni2_E As String(,)
    Private _ParamTanni3STMC_J As String(,)
    Public _ParamTanni3STMC_E As String(,)
    Private _ParamTanni3BLDC_J As String(,)
    Public _ParamTanni3BLDC_E As String(,)
    Private _ParamTanniMS_J As String(,)
    Public _ParamTanniMS_E As String(,)
    Private _ElementName2_J As String()
    Private _ElementName2_E As String()
    Private _ElementName3STMC_J As String()
    Private _ElementName3STMC_E As String()
    Private _ElementName3BLDC_J As String()
    Private _ElementName3BLDC_E As String()
    Private _ElementNameMS_J As String()
    Private _ElementNameMS_E As String()
    ''' <summary>
    ''' The Get information lists have nine entries: eight names in InfoForm row order and a
    ''' trailing empty string.
    ''' </summary>
    Public _GetInfoNameList2_J As String()
    Public _GetInfoNameList2_E As String()
    Public _GetInfoNameList3_J As String()
    Public _GetInfoNameList3_E As String()
    Public _GetInfoNameListMS_J As String()
    Public _GetInfoNameListMS_E As String()
    ''' <summary>
    ''' All four Get information form fields reference the one shared InfoForm array.
    ''' </summary>
    Public _GetInfoParamForm2 As Integer(,)
    Public _GetInfoParamFormMC1A3 As Integer(,)
    Public _GetInfoParamFormMC3A3 As Integer(,)
    Public _GetInfoParamFormMS As Integer(,)
    Public _GetInfoParamName2_J As String(,)
    Public _GetInfoParamName2_E As String(,)
    Public _GetInfoParamName3_J As String(,)
    Public _GetInfoParamName3_E As String(,)
    Public _GetInfoParamNameMS_J As String(,)
    Public _GetInfoParamNameMS_E As String(,)
    Public _GetInfoParamUnit2_J As String(,)
    Public _GetInfoParamUnit2_E As String(,)
    Public _GetInfoParamUnit3_J As String(,)
    Public _GetInfoParamUnit3_E As String(,)
    Public _GetInfoParamUnitMS_J As String(,)
    Public _GetInfoParamUnitMS_E As String(,)
    ''' <summary>
    ''' Display names for the serial settings, listed in their combo order.
    ''' </summary>
    Private _BaudRateName As String()
    Private _ParityName As String()
    Private _DataBitsName As String()
    Private _StopBitsName As String()

    '-----------------------
    ' Decl. for send the blank command.
    '-----------------------
    Public NullCommand As String
    ''' <summary>
    ''' Twelve zeros, which is two characters for each of the six bytes in CANPacketLength.
    ''' </summary>
    Public Const BlankCommand As String = "000000000000"

#End Region


    ''' <summary>
    ''' Mode labels and combo lists are filled by the constructor; some English lists reference the
    ''' same array as the Japanese one.
    ''' </summary>
    Public PTGO_MODE_LABEL_J As String    '****
    Public PTGO_MODE_LABEL_E As String    'プログラム開始モード
    Public PTGO_MODE_J As String()        ' コンボボックスのListの日本語版英語版  ****
    Public PTGO_MODE_E As String()        ' コンボボックスのListの日本語版英語版 "SA", "SA(Wait)


    Public SCRP_MODE_LABEL_J As String    '****
    Public SCRP_MODE_LABEL_E As String    'スクリプト開始モード
    Public SCRP_MODE_J As String()        ' コンボボックスのListの日本語版英語版 "SA", "STA(Wait)"  ****
    Public SCRP_MODE_E As String()        ' コンボボックスのListの日本語版英語版

    Public SBST_MODE_LABEL_J As String    '****
    Public SBST_MODE_LABEL_E As String    '代入モード         ****
    Public SBST_MODE_J As String()        ' コンボボックスのListの日本語版英語版 "SET", "ADD", "SUB", "RNG"     ****
    Public SBST_MODE_E As String()        ' コンボボックスのListの日本語版英語版 "SET", "ADD", "SUB", "RNG"

    Public MCNT_MODE_LABEL_J As String    '****
    Public MCNT_MODE_LABEL_E As String    'モーターカウントモード
    Public MCNT_MODE_J As String()        ' コンボボックスのListの日本語版英語版 "COU", "VAR", "BIT", "DIO", "ADC"    *****
    Public MCNT_MODE_E As String()        ' コンボボックスのListの日本語版英語版 "COU", "VAR", "BIT", "DIO"

    Public TAMV_MODE_LABEL_J As String    '****
    Public TAMV_MODE_LABEL_E As String    '移動指令
    Public TAMV_MODE_J As String()        ' コンボボックスのListの日英語版     ****
    Public TAMV_MODE_E As String()        ' コンボボックスのListの日英語版

    ''' <summary>
    ''' Register combo captions for the timer and target position registers, as Japanese/English
    ''' constant pairs.
    ''' </summary>
    Public Const TIM_REGI_J As String = "ﾀｲﾏｰ"        '****
    Public Const TIM_REGI_E As String = "Timer"     'TimeレジスタのComboBox

    Public Const TRG_REGI_J As String = "目標位置"       '****
    Public Const TRG_REGI_E As String = "Trg Pos"     'NowPositionレジスタのComboBox

#End Region

#Region "テーブル初期化"

    '----------------------------------------------------------
    ' コマンド一覧(全モデル共通の行順)
    ' 列0:コマンドコード, 列1～6:パラメータ1～6の形式(0:非表示, 1:テキスト, 2以上:コンボリスト番号)
    '----------------------------------------------------------
    Private Shared ReadOnly CmdForm As Integer(,) = {
        {&H0, 0, 0, 0, 0, 0, 0}, {&H14, 1, 21, 21, 1, 0, 0}, {&H20, 1, 1, 0, 0, 0, 0}, {&H23, 1, 0, 0, 0, 0, 0},
        {&H24, 1, 1, 0, 0, 0, 0}, {&H25, 1, 1, 1, 1, 0, 0}, {&H26, 1, 0, 0, 0, 0, 0}, {&H27, 1, 0, 0, 0, 0, 0},
        {&H41, 2, 34, 0, 0, 0, 0}, {&H50, 13, 3, 0, 0, 0, 0}, {&H51, 13, 0, 0, 0, 0, 0}, {&H52, 13, 0, 0, 0, 0, 0},
        {&H53, 13, 6, 0, 0, 0, 0}, {&H54, 13, 0, 0, 0, 0, 0}, {&H55, 13, 9, 10, 1, 0, 0}, {&H5B, 7, 7, 0, 0, 0, 0},
        {&H5C, 4, 1, 1, 1, 0, 0}, {&H5D, 13, 1, 12, 1, 1, 0}, {&H5E, 4, 1, 1, 1, 0, 0}, {&H5F, 13, 11, 1, 0, 0, 0},
        {&H60, 5, 1, 1, 0, 0, 0}, {&H61, 1, 1, 0, 0, 0, 0}, {&H62, 1, 1, 0, 0, 0, 0}, {&H63, 1, 1, 0, 0, 0, 0},
        {&H64, 1, 1, 0, 0, 0, 0}, {&H65, 1, 1, 0, 0, 0, 0}, {&H66, 1, 1, 0, 0, 0, 0}, {&H68, 1, 1, 0, 0, 0, 0},
        {&H6A, 1, 8, 0, 0, 0, 0}, {&H6B, 1, 8, 0, 0, 0, 0}, {&H6C, 1, 8, 0, 0, 0, 0}, {&H6F, 1, 0, 0, 0, 0, 0},
        {&H70, 1, 1, 0, 0, 0, 0}, {&H71, 17, 18, 1, 1, 0, 0}, {&H72, 17, 18, 17, 1, 1, 0}, {&H73, 15, 16, 1, 0, 0, 0},
        {&H74, 15, 1, 1, 0, 0, 0}, {&H75, 14, 1, 0, 0, 0, 0}, {&H76, 14, 1, 1, 0, 0, 0}, {&H77, 1, 0, 0, 0, 0, 0},
        {&H78, 1, 0, 0, 0, 0, 0}, {&H79, 1, 0, 0, 0, 0, 0}, {&H7A, 11, 0, 0, 0, 0, 0}, {&H7F, 0, 0, 0, 0, 0, 0},
        {&H80, 17, 19, 1, 0, 0, 0}, {&H81, 17, 17, 20, 1, 0, 0}, {&H90, 13, 1, 0, 0, 0, 0}, {&H91, 1, 1, 1, 1, 1, 0}}

    ' コマンド名称(CmdFormと同じ行順) 日本語版／英語版
    Private Shared ReadOnly CmdName_J As String() = {"", "オーバーラン設定", "電流制限", "インポジション", "加減速レート", "同期設定", "ソフトリミット(CW)", "ソフトリミット(CCW)",
        "情報取得", "励磁", "モータ停止", "スクリプト停止", "強制停止", "エラーリセット", "デジタル出力", "強制モード",
        "プログラム開始(Wait)", "ポイントＧｏ", "スクリプト開始(Wait)", "スクリプト開始", "モータ動作完了(Wait)", "時間指定移動1", "電流指定移動1", "速度指定移動1",
        "時間指定移動2", "電流指定移動2", "速度指定移動2", "位置移動2(速度ﾌﾟﾛﾌｧｲﾙなし)", "時間指定移動3", "電流指定移動3", "速度指定移動3", "現在位置初期化",
        "時間分岐", "値分岐", "変数分岐", "DIO分岐", "ビット分岐", "ループ開始(回数設定)", "カウンタ分岐", "ラベル/コメント",
        "行分岐", "待ち時間", "スクリプト呼出し", "スクリプト終了", "代入", "演算", "ターゲットID", "コマンド送信"}
    ''' <summary>
    ''' Rows follow CmdForm order (48 entries); the constructor finds rows by English name with
    ''' Array.IndexOf, so renaming "Overrun Setting" or "BITP Branch" makes IndexOf return -1 and
    ''' the later array write throws.
    ''' </summary>
    Private Shared ReadOnly CmdName_E As String() = {"", "Overrun Setting", "Current Limit", "In Position", "Accel/Decel Rate", "Sync Setting", "Soft Limit(CW)", "Soft Limit(CCW)",
        "Get Information", "Excitation", "Motor Stop", "Script Stop", "Forced Stop", "Error Reset", "Digital Output", "Compulsion Mode",
        "Program Start(Wait)", "Point Go", "Script Start(Wait)", "Script Start", "Motor Running Finished(Wait)", "Time Move1", "Current Running", "Speed Move1",
        "Time Move2", "Current Accel", "Speed Move2", "Position Move2", "Time Move3", "Current Moving", "Speed Move3", "Initial Position",
        "Time Branch", "Value Branch", "Variable Branch", "DIOP Branch", "BITP Branch", "Loop Start(Set count)", "Counter Branch", "Label/Comment",
        "Line Branch", "Wait Time", "Script Call", "Script End", "Substitution", "Calculation", "Target ID", "Command Send"}

    ' パラメータ名称：1コマンド1文字列、パラメータ1～6を "|" で区切る
    Private Shared ReadOnly PrmName_J As String() = {"", "モード|原点|OT|IO設定", "最大電流|電流", "許容誤差", "加速レート|減速レート",
        "オート・カレント・ダウン" & vbCrLf & "逆起係数|パラメータ2|パラメータ3|パラメータ4", "リミット位置", "リミット位置",
        "取得情報|ID", "ID|励磁", "ID", "ID", "ID|停止方法", "ID", "ID|出力|状態|パルス時間", "モード1|モード2",
        "待ちモード|時間|ステップ行番号|ステップ行番号", "ID|ポイントNo|レジスタ|パラメータ4|パラメータ5", "待ちモード|時間|ステップ行番号|ステップ行番号", "ID|スクリプトNo|パラメータ",
        "待ちモード|時間|ステップ行番号", "時間|移動量", "電流|移動量", "速度|移動量", "時間|目標位置", "電流|目標位置", "速度|目標位置", "速度|目標位置",
        "時間|方向", "電流|方向", "速度|方向", "初期化", "時間|ステップ行番号", "レジスタ|比較|値|ステップ行番号", "レジスタ|比較|レジスタ|ステップ行番号(真)|ステップ行番号(偽)",
        "入力|状態|ステップ行番号", "入力|ステップ行番号(ON)|ステップ行番号(OFF)", "カウンタ|回数", "カウンタ" & vbCrLf & "No|ステップ行番号(継続)|ステップ行番号(終了)", "ラベル名（５文字）",
        "ステップ行番号", "時間", "スクリプトNo", "", "代入先|代入元|値", "レジスタ|レジスタ|演算|値", "ID|コマンド", "文字列|データ2|データ3|データ4|データ5"}
    ''' <summary>
    ''' Each entry holds the names for one command's parameters separated by "|", and SplitTable
    ''' spreads them over columns 0–5. For example, "Mode|Origin|OT|IO Setting" fills four columns
    ''' and leaves two empty. Some first names contain vbCrLf for a two-line caption.
    ''' </summary>
    Private Shared ReadOnly PrmName_E As String() = {"", "Mode|Origin|OT|IO Setting", "Max Current|Current", "Tolerance Pulse", "Acceleration Rate|Deceleration Rate",
        "Automatic Current Down" & vbCrLf & "Counter Electromotive Coefficient|Parameter 2|Parameter 3|Parameter 4", "Limit Position", "Limit Position",
        "Information|ID", "ID|Excitation", "ID", "ID", "ID|Stop Mode", "ID", "ID|Output|State|Pulse Time", "Mode 1|Mode 2",
        "Wait Mode|Time|Step Line No|Step Line No", "ID|Point No|Register|Parameter 4|Parameter 5", "Wait Mode|Time|Step Line No|Step Line No", "ID|Script No|Parameter",
        "Wait Mode|Time|Step Line No", "Time|Distance", "Current|Distance", "Speed|Distance", "Time|Target Position", "Current|Target Position", "Speed|Target Position", "Speed|Target Position",
        "Time|Direction", "Current|Direction", "Speed|Direction", "Initialize", "Time|Step Line No", "Register|Compare|Value|Step Line No", "Register|Compare|Register|Step Line No(True)|Step Line No(False)",
        "Input|State|Step Line No", "Input|Step Line No(ON)|Step Line No(OFF)", "Counter|Count", "Counter" & vbCrLf & "No|Step Line No(Loop)|Step Line No(End)", "Label Name (5 characters)",
        "Step Line No", "Time", "Script No", "", "Destination|Source|Value", "Register|Register|Operation|Value", "ID|Command", "String|Data 2|Data 3|Data 4|Data 5"}
    ' 単位(言語共通)
    Private Shared ReadOnly PrmUnit As String() = {"", "", "%|%", "Pulse", "", "", "Pulse", "Pulse",
        "", "", "", "", "", "", "|||ms", "",
        "|ms", "", "|ms", "||Pulse", "|ms", "ms|Pulse", "mA|Pulse", "(x10)pps|Pulse", "ms|Pulse", "mA|Pulse", "(x10)pps|Pulse", "(x10)pps|Pulse",
        "ms", "mA", "(x10)pps", "", "ms", "", "", "", "", "", "", "",
        "", "ms", "", "", "", "", "", ""}

    ' 各コマンドのパラメータのバイト数 {コード, パラメータ1, 2, …}
    Private Shared ReadOnly CmdBytes As Integer()() = {
        New Integer() {&H14, 1, 1, 1, 1}, New Integer() {&H20, 2, 1}, New Integer() {&H23, 2}, New Integer() {&H24, 2, 2},
        New Integer() {&H25, 2, 1, 1, 1}, New Integer() {&H26, 3}, New Integer() {&H27, 3}, New Integer() {&H30, 1, 1, 1},
        New Integer() {&H3A, 1, 1}, New Integer() {&H3B, 1, 1}, New Integer() {&H41, 1}, New Integer() {&H42, 1}, New Integer() {&H43, 1},
        New Integer() {&H44, 1}, New Integer() {&H45, 1}, New Integer() {&H47, 1, 1}, New Integer() {&H48, 1},
        New Integer() {&H4A, 1, 1}, New Integer() {&H50, 1, 1}, New Integer() {&H51, 1}, New Integer() {&H52, 1},
        New Integer() {&H53, 1, 1}, New Integer() {&H54, 1}, New Integer() {&H55, 1, 1, 1, 1}, New Integer() {&H57, 1, 2, 2},
        New Integer() {&H5B, 1, 1}, New Integer() {&H5C, 1, 2, 1, 1}, New Integer() {&H5D, 1, 1, 1, 1, 1}, New Integer() {&H5E, 1, 2, 1, 1},
        New Integer() {&H5F, 1, 1, 3}, New Integer() {&H60, 1, 2, 1}, New Integer() {&H61, 2, 3}, New Integer() {&H62, 2, 3},
        New Integer() {&H63, 2, 3}, New Integer() {&H64, 2, 3}, New Integer() {&H65, 2, 3}, New Integer() {&H66, 2, 3},
        New Integer() {&H68, 2, 3}, New Integer() {&H6A, 2, 1}, New Integer() {&H6B, 2, 1}, New Integer() {&H6C, 2, 1},
        New Integer() {&H6F, 1}, New Integer() {&H70, 2, 1}, New Integer() {&H71, 1, 1, 2, 1}, New Integer() {&H72, 1, 1, 1, 1, 1},
        New Integer() {&H73, 1, 1, 1}, New Integer() {&H74, 1, 1, 1}, New Integer() {&H75, 1, 2}, New Integer() {&H76, 1, 1, 1},
        New Integer() {&H77, 5}, New Integer() {&H78, 1}, New Integer() {&H79, 2}, New Integer() {&H7A, 1},
        New Integer() {&H80, 1, 1, 3}, New Integer() {&H81, 1, 1, 1, 2}, New Integer() {&H90, 1, 1}, New Integer() {&H91, 5}}

    ' Get情報 {コード, 情報パラメータ1～5の形式}
    Private Shared ReadOnly InfoForm As Integer(,) = {
        {&H41, 34, 0, 0, 0, 0}, {&H42, 34, 0, 0, 0, 0}, {&H43, 34, 0, 0, 0, 0}, {&H44, 34, 0, 0, 0, 0},
        {&H45, 34, 0, 0, 0, 0}, {&H47, 34, 22, 0, 0, 0}, {&H48, 34, 0, 0, 0, 0}, {&H4A, 34, 17, 0, 0, 0}}

    ''' <summary>
    ''' The order of steps matters: the byte table must be filled before SeqByteValue2 clones it,
    ''' and the shared source tables must be split or extended before the aliases that copy their
    ''' references.
    ''' </summary>
    Public Sub New()
        Dim i, j As Integer

        ' Five System-section key names, in the order basic, motor, program, batch after the
        ' general password key.
        PassWordKey = New String() {KeyPassword, KeyBasicPassword, KeyMotorPassword, KeyProgramPassword, KeyBatchPassword}
        ' NUD8_MAX and NUD16_MAX are the full unsigned ranges 2^8-1 and 2^16-1; NUD24_MAX is not
        ' set here and stays 0.
        NUD8_MAX = 255
        NUD16_MAX = 65535
        SEED2_PUNCH_MIN = 0
        SEED2_PUNCH_MAX = 255
        SEED3_PUNCH_MIN = 1
        SEED3_PUNCH_MAX = 65535
        SEED3_ACDC_RAT_MIN = 1
        SEED3_ACDC_RAT_MAX = 65535
        SEED3_STMC_RAT_MIN = 1
        SEED3_STMC_RAT_MAX = 65535

        ' スクリプト行数はID毎(モデル判明時に MaxScriptSEED～MaxScriptMS を設定する)
        MaxLineNo = New Integer(14) {}
        ' Index 0 is filled too, so 15 entries exist even though IDs in the combo lists start at
        ' 1.
        For i = 0 To 14
            MaxLineNo(i) = MaxScriptSEED
        Next
        MaxPoint = MaxPointSeed3
        DispLines = DefaultDispLines

        BasicParamTable = New Byte() {&H10, &H11, &H12, &H13, &H14, &H15, &H16, &H17, &H18, &HFF}
        BasicParamTableMS = New Byte() {&H10, &H11, &H12, &H13, &H14, &H15, &H16, &H17, &H18, &H19, &HFF}

        ' パラメータのバイト数
        SeqByteValue3STMC = New Byte(255, 7) {}
        ' Each CmdBytes row is {code, bytes for parameter 1, 2, ...} and is written at that code's
        ' row; for example, {&H5F, 1, 1, 3} sets (&H5F,1)=1, (&H5F,2)=1 and (&H5F,3)=3.
        For Each item2 As Integer() In CmdBytes
            For j = 1 To UBound(item2)
                ' The longest row, {&H5D,1,1,1,1,1}, reaches column 5, within the 0–7 column
                ' bound; every count is small enough for CByte.
                SeqByteValue3STMC(item2(0), j) = CByte(item2(j))
            Next
        Next
        ' The BLDC and MS fields take the same array reference, not a copy, so a later write
        ' through any of the three changes all of them.
        SeqByteValue3BLDC = SeqByteValue3STMC
        SeqByteValueMS = SeqByteValue3STMC
        ' Clone copies the byte elements into a new array, so the change on the next line affects
        ' SEED2 only.
        SeqByteValue2 = CType(SeqByteValue3STMC.Clone(), Byte(,))
        ' Row &H14 (Overrun Setting) loses its fourth parameter byte count, leaving 1,1,1 for
        ' SEED2.
        SeqByteValue2(&H14, 4) = 0                          '2's : IO設定なし

        ' コマンド形式
        _ParamForm3BLDC = CmdForm
        ' These fields reference the Shared CmdForm array itself; ReadOnly only blocks reassigning
        ' CmdForm, so writing an element through any of them would change the table for every
        ' instance.
        _ParamFormMC1A3 = CmdForm
        _ParamFormMC3A3 = CmdForm
        ' A private copy, so the two changes below leave CmdForm and the other models unchanged.
        _ParamForm2 = CType(CmdForm.Clone(), Integer(,))
        ' IndexOf returns 1, and row 1 {&H14,1,21,21,1,0,0} becomes {&H14,1,0,0,0,0,0}: only
        ' parameter 1 stays, as a text box.
        i = Array.IndexOf(CmdName_E, "Overrun Setting")
        _ParamForm2(i, 2) = 0 : _ParamForm2(i, 3) = 0 : _ParamForm2(i, 4) = 0    '2's : ビットパターン入力
        ' "BITP Branch" is row 36 (&H74); its first parameter changes from combo row 15 (IN list)
        ' to a plain text box for SEED2.
        _ParamForm2(Array.IndexOf(CmdName_E, "BITP Branch"), 1) = 1
        ' AddRow returns a new 49-row table whose last row (index 48) is &H57 with three text
        ' parameters, the same index the MS name and parameter tables get from their own appended
        ' row.
        _ParamFormMS = AddRow(CmdForm, New Integer() {&H57, 1, 1, 1, 0, 0, 0})

        ' 名称・単位
        _ElementName3STMC_J = CmdName_J : _ElementName3STMC_E = CmdName_E
        _ElementName3BLDC_J = CmdName_J : _ElementName3BLDC_E = CmdName_E
        _ElementName2_J = CmdName_J : _ElementName2_E = CmdName_E
        ' Concat builds new arrays, so the MS name lists have 49 entries and CmdName_J/E stay at
        ' 48.
        _ElementNameMS_J = CmdName_J.Concat({"モータドライバ制御"}).ToArray()
        _ElementNameMS_E = CmdName_E.Concat({"Motor Driver Control"}).ToArray()
        ' SplitTable makes independent 48 x 6 tables; the BLDC and SEED2 fields on the next lines
        ' then share these same two tables.
        _ParamName3STMC_J = SplitTable(PrmName_J) : _ParamName3STMC_E = SplitTable(PrmName_E)
        _ParamName3BLDC_J = _ParamName3STMC_J : _ParamName3BLDC_E = _ParamName3STMC_E
        _ParamName2_J = _ParamName3STMC_J : _ParamName2_E = _ParamName3STMC_E
        ' The appended MS row names three parameters, matching the three text columns added to
        ' _ParamFormMS.
        _ParamNameMS_J = AddRow(_ParamName3STMC_J, New String() {"ID", "値1", "値2", "", "", ""})
        _ParamNameMS_E = AddRow(_ParamName3STMC_E, New String() {"ID", "Value 1", "Value 2", "", "", ""})
        ' Units are language-independent, so all J and E unit fields share one table. For example,
        ' entry 14 "|||ms" puts "ms" under Digital Output's fourth parameter, Pulse Time.
        _ParamTanni3STMC_J = SplitTable(PrmUnit) : _ParamTanni3STMC_E = _ParamTanni3STMC_J
        _ParamTanni3BLDC_J = _ParamTanni3STMC_J : _ParamTanni3BLDC_E = _ParamTanni3STMC_J
        _ParamTanni2_J = _ParamTanni3STMC_J : _ParamTanni2_E = _ParamTanni3STMC_J
        _ParamTanniMS_J = AddRow(_ParamTanni3STMC_J, New String() {"", "", "", "", "", ""}) : _ParamTanniMS_E = _ParamTanniMS_J

        ' Get情報
        _GetInfoParamForm2 = InfoForm : _GetInfoParamFormMC1A3 = InfoForm
        _GetInfoParamFormMC3A3 = InfoForm : _GetInfoParamFormMS = InfoForm
        ' Names follow InfoForm row order: &H41 target position through &H4A register, ending with
        ' an empty entry.
        _GetInfoNameList3_J = New String() {"目標位置取得", "現在位置取得", "電流値取得", "動作情報取得", "システムセンサ情報取得", "AD情報取得", "IO情報取得", "レジスタ値取得", ""}
        _GetInfoNameList3_E = New String() {"Get Target Position", "Get Now Position", "Get Current", "Get Motor Status", "Get System Sensor", "Get AD Data", "Get I/O", "Get Register", ""}
        _GetInfoNameList2_J = _GetInfoNameList3_J : _GetInfoNameList2_E = _GetInfoNameList3_E
        _GetInfoNameListMS_J = _GetInfoNameList3_J : _GetInfoNameListMS_E = _GetInfoNameList3_E
        ' Column 0 names the information choice itself, so name column n lines up with InfoForm
        ' column n. For example, "Information|ID|AD Channel" puts ID under 34 and AD Channel under
        ' 22.
        _GetInfoParamName3_J = SplitTable({"取得情報|ID", "取得情報|ID", "取得情報|ID", "取得情報|ID", "取得情報|ID", "取得情報|ID|ADチャンネル", "取得情報|ID", "取得情報|ID|レジスタ"})
        _GetInfoParamName3_E = SplitTable({"Information|ID", "Information|ID", "Information|ID", "Information|ID", "Information|ID", "Information|ID|AD Channel", "Information|ID", "Information|ID|Register"})
        _GetInfoParamName2_J = _GetInfoParamName3_J : _GetInfoParamName2_E = _GetInfoParamName3_E
        _GetInfoParamNameMS_J = _GetInfoParamName3_J : _GetInfoParamNameMS_E = _GetInfoParamName3_E
        ' Eight empty strings give an 8 x 6 table of empty units, shared by every Get unit field.
        _GetInfoParamUnit3_J = SplitTable({"", "", "", "", "", "", "", ""})
        _GetInfoParamUnit3_E = _GetInfoParamUnit3_J : _GetInfoParamUnit2_J = _GetInfoParamUnit3_J : _GetInfoParamUnit2_E = _GetInfoParamUnit3_J
        _GetInfoParamUnitMS_J = _GetInfoParamUnit3_J : _GetInfoParamUnitMS_E = _GetInfoParamUnit3_J

        ' コンボリスト ("コード:名称"、コードは送信する値の16進2桁)
        _ParamComboList_J = NewComboList(True)
        _ParamComboList_E = NewComboList(False)

        ' Positions 4–10 and 15–19 are "Unknown"; named states sit at 0–3, 11–14 and 20.
        MOTOR_STATUS_J = New String() {"モータ駆動OFF", "モータ駆動ON", "インポジション", "カレントダウン", "Unknown", "Unknown", "Unknown", "Unknown", "Unknown", "Unknown", "Unknown",
            "温度異常", "モータ異常", "OT停止", "電圧異常", "Unknown", "Unknown", "Unknown", "Unknown", "Unknown", "ネットワーク異常"}
        MOTOR_STATUS_E = New String() {"Motor OFF", "Motor ON", "In Position", "Current Down", "Unknown", "Unknown", "Unknown", "Unknown", "Unknown", "Unknown", "Unknown",
            "Temp. Error", "Motor Error", "OT Stop", "Volt Error", "Unknown", "Unknown", "Unknown", "Unknown", "Unknown", "Network Error"}

        PTGO_MODE_LABEL_J = "プログラム開始モード" : PTGO_MODE_LABEL_E = "Program Start Mode"
        ' PTGO mode entries, in this order, are relative, absolute and direct in both languages.
        PTGO_MODE_J = New String() {"差分", "絶対", "直接指定"} : PTGO_MODE_E = New String() {"Relative", "Absolute", "Direct"}
        SCRP_MODE_LABEL_J = "スクリプト開始モード" : SCRP_MODE_LABEL_E = "Script Start Mode"
        ' SCRP_MODE_E and SBST_MODE_E reference the Japanese arrays because their captions are the
        ' same text.
        SCRP_MODE_J = New String() {"SA", "STA(Wait)"} : SCRP_MODE_E = SCRP_MODE_J
        SBST_MODE_LABEL_J = "代入モード" : SBST_MODE_LABEL_E = "Substitution Mode"
        SBST_MODE_J = New String() {"SET", "ADD", "SUB", "RNG"} : SBST_MODE_E = SBST_MODE_J
        MCNT_MODE_LABEL_J = "モーターカウントモード" : MCNT_MODE_LABEL_E = "Motor Count Mode"
        MCNT_MODE_J = New String() {"COU", "VAR", "BIT", "DIO", "ADC"} : MCNT_MODE_E = New String() {"COU", "VAR", "BIT", "DIO"}
        TAMV_MODE_LABEL_J = "移動指令" : TAMV_MODE_LABEL_E = "Move Command"
        TAMV_MODE_J = New String() {"数値", "レジスタ"} : TAMV_MODE_E = New String() {"Value", "Register"}

        ' The stop bits list begins with "NONE", so "1" is at index 1 and "1.5" at index 3.
        _BaudRateName = New String() {"9600", "19200", "57600", "115200"}
        _ParityName = New String() {"NONE", "ODD", "EVEN", "MARK", "SPACE"}
        _DataBitsName = New String() {"5", "6", "7", "8"}
        _StopBitsName = New String() {"NONE", "1", "2", "1.5"}
    End Sub

    ' "a|b|c" の並びを (行, 0～5) の表にする
    Private Shared Function SplitTable(ByVal rows As String()) As String(,)
        ' One row per input string and six columns (0–5); an empty input array gives a table with
        ' zero rows.
        Dim tbl(UBound(rows), 5) As String
        For i As Integer = 0 To UBound(rows)
            ' Split with no "|" returns the whole string as one part, so "" yields a single empty
            ' part.
            Dim cols As String() = rows(i).Split("|"c)
            For j As Integer = 0 To 5
                ' Missing parts become "" and parts beyond the sixth are dropped. For example,
                ' "a|b" gives a, b, "", "", "", "".
                tbl(i, j) = If(j <= UBound(cols), cols(j), "")
            Next
        Next
        Return tbl
    End Function

    ' 表の最後に1行追加した表を返す
    Private Shared Function AddRow(Of TCell)(ByVal src As TCell(,), ByVal row As TCell()) As TCell(,)
        ' The new table has one more row and the same column count; row must have at least that
        ' many elements or the last-row copy throws.
        Dim tbl(UBound(src, 1) + 1, UBound(src, 2)) As TCell
        For i As Integer = 0 To UBound(tbl, 1)
            For j As Integer = 0 To UBound(tbl, 2)
                ' VB's If operator evaluates only the chosen branch, so src is never read at the
                ' new last row index.
                tbl(i, j) = If(i <= UBound(src, 1), src(i, j), row(j))
            Next
        Next
        Return tbl
    End Function

    Private Shared Function NewComboList(ByVal jpn As Boolean) As String(,)
        ' 74 rows by 18 columns; a new String array holds Nothing, so the loop below sets every
        ' cell to "" first.
        Dim tbl(73, 17) As String
        Dim i As Integer
        For i = 0 To 73
            For j As Integer = 0 To 17
                tbl(i, j) = ""
            Next
        Next
        ' Writes items into consecutive columns of one row starting at first, with no bounds
        ' check, so a list longer than 18 minus first throws.
        Dim SetList = Sub(no As Integer, first As Integer, items As String())
                          For k As Integer = 0 To UBound(items)
                              tbl(no, first + k) = items(k)
                          Next
                      End Sub
        ' Builds "code:nameN" entries with the code as two-digit uppercase hex and N counting from
        ' 1. For example, Numbered(10, 6, "Register") gives "0A:Register1" to "0F:Register6".
        Dim Numbered = Function(first As Integer, count As Integer, name As String) As String()
                           Return Enumerable.Range(first, count).Select(Function(n) Hex(n).PadLeft(2, "0"c) & ":" & name & (n - first + 1).ToString()).ToArray()
                       End Function
        Dim Reg As String() = Numbered(RegisterStart, MaxRegisterNo, If(jpn, "レジスタ", "Register"))
        ' IDs 1 to 14 give "01:ID1" to "0E:ID14".
        Dim IDs As String() = Numbered(1, MaxIDNo, "ID")
        Dim OwnID As String = If(jpn, "0F:自ID", "0F:Own ID")
        SetList(3, 0, {"00:OFF", "01:ON"})
        SetList(4, 0, If(jpn, {"00:完了待ち", "01:完了待ち(時間分岐)", "02:待たない", "03:分岐"}, {"00:Wait", "01:Wait(Time Branch)", "02:No Wait", "03:Branch"}))
        SetList(5, 0, If(jpn, {"00:完了待ち", "01:完了待ち(時間分岐)", "02:待たない"}, {"00:Wait", "01:Wait(Time Branch)", "02:No Wait"}))
        SetList(6, 0, If(jpn, {"00:減速停止", "01:即停止"}, {"00:Decel Stop", "01:Immediate Stop"}))
        SetList(7, 0, {"00:OFF", "01:ON"})
        SetList(8, 0, {"00:CW", "01:CCW"})
        SetList(9, 0, Numbered(1, MaxIOCh, "OUT"))
        SetList(10, 0, If(jpn, {"00:OFF", "01:ON", "02:パルス"}, {"00:OFF", "01:ON", "02:Pulse"}))
        SetList(11, 0, Numbered(1, MaxScriptNo, If(jpn, "スクリプト", "Script")))
        SetList(12, 0, {If(jpn, "00:なし", "00:None")})
        SetList(12, 1, Reg)
        ' Row 13 is All ID at column 0, IDs at columns 1–14, and Own ID at column MaxIDNo + 1 =
        ' 15.
        SetList(FullIDTbl, 0, {If(jpn, "00:全ID", "00:All ID")})
        SetList(FullIDTbl, 1, IDs)
        SetList(FullIDTbl, MaxIDNo + 1, {OwnID})
        ' Row 34 starts IDs at column 0, so Own ID lands at column MaxIDNo = 14.
        SetList(IDTbl, 0, IDs)
        SetList(IDTbl, MaxIDNo, {OwnID})
        SetList(14, 0, Numbered(1, MaxLoopCounterNo, If(jpn, "カウンタ", "Counter")))
        SetList(15, 0, Numbered(1, MaxIOCh, "IN"))
        SetList(16, 0, {"00:OFF", "01:ON"})
        SetList(17, 0, Reg)
        ' Comparison codes start at 01, not 00, so the combo position and the sent code differ by
        ' one.
        SetList(18, 0, {"01:=", "02:<>", "03:>", "04:>=", "05:<", "06:<="})
        SetList(19, 0, Reg)
        ' Six registers fill columns 0–5, and "FF:Value" at column 6 selects an immediate value
        ' instead of a register.
        SetList(19, MaxRegisterNo, {If(jpn, "FF:値", "FF:Value")})
        SetList(20, 0, {"01:+", "02:-", "03:*", "04:/"})
        SetList(21, 0, If(jpn, {"00:無効", "01:有効"}, {"00:Disable", "01:Enable"}))
        ' AD channels start at code 00, giving "00:AD1" to "03:AD4".
        SetList(22, 0, Numbered(0, MaxADCh, "AD"))
        ' Row 53 repeats the register list and is not referenced by any CmdForm or InfoForm entry.
        SetList(53, 0, Reg)
        Return tbl
    End Function

#End Region

End Class
