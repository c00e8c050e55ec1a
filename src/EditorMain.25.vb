' Declares the types that the editor's main form shares: enumerations for interface, connection,
' model, script and LED states, a unit-conversion structure, and delegate signatures for
' callbacks. Several enumerations take their numbers from others (STATE_LED, SCRIPT, MODEL_NAME,
' Define.MotorType). Their members therefore compare equal, as integers, to the members they
' alias.
Imports System.Threading
Imports NumericUpDownNoHw
Imports System.Management

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    Public Enum CANInterface As Integer
        CANUSB = 0
        CANMS = 1
        MS4U = 2
    End Enum

    Public Enum CONNECT As Integer
        NO = 0
        OK = 1
    End Enum

    ''' <summary>
    ''' Only carries a unit label with two integer rates; the structure itself applies no conversion
    ''' between UnitRate and PulsRate.
    ''' </summary>
    Public Structure DIST_UNIT_CONVERT
        Public UnitStr As String
        Public UnitRate As Integer
        Public PulsRate As Integer
    End Structure

    Public Enum EdtVerConf As Integer
        OK = 0
        PROBABLY_USEABLE = 1
        NO = 2
    End Enum

    Public Enum LS_TABLE_ASSIGN As Integer
        STATE = 0
        LINE = 1
    End Enum

    Public Enum LS_TABLE_STATE As Integer
        NORMAL = 0
        SELECTED = 1
    End Enum

    Public Enum MODEL_NAME As Integer
        SEED = 1
        SEED2 = 2
        MC1A3 = 3
        MC3A3 = 4
        BL1A3 = 5
        BL3A3 = 6
        MS1A = 7
        MS3A = 8
        MSFL = 9
    End Enum

    Public Enum MTStateFunc As Integer
        DRIVED = 0
        READY = 1
        DRIVE_STATE = 2
        READY_STATE = 3
    End Enum

    ''' <summary>
    ''' A callback of this shape receives a packet's bytes and returns its text through the ByRef
    ''' string rather than a return value.
    ''' </summary>
    Public Delegate Sub PacketString(pkt As Byte(), ByRef str As String)

    ''' <summary>
    ''' Apart from NON (0), the values are distinct powers of two, so READ, WRITE, FREAD and FWRITE
    ''' can be combined with Or and tested with And.
    ''' </summary>
    Public Enum RCFState As Integer
        NON = 0
        READ = 1
        WRITE = 2
        FREAD = 4
        FWRITE = 8
    End Enum

    Public Delegate Sub RingCountDisp(cnt As Integer)

    Public Enum SCRIPT As Integer
        NOMAL = 0
        PAUSE = 1
    End Enum

    Public Enum SCRP_MODIFIED As Integer
        MODIFY = 0
        NOT_MODIFY = 1
    End Enum

    Public Enum STATE_LED As Integer
        STOPED = 0
        RUN = 1
        PAUSE = 2
        FSTOP = 3
    End Enum

    ''' <summary>
    ''' CtrlTbl() の値（STATE_LED と同じ）
    ''' </summary>
    Public Enum MACHINE_CONTROL_STATUS As Integer
        ''' <summary>
        ''' These equal STATE_LED.PAUSE (2) and STATE_LED.FSTOP (3), so a status held as STATE_LED
        ''' compares directly against these members.
        ''' </summary>
        SCRIPTSTOP_ = STATE_LED.PAUSE
        MECHASTOP_ = STATE_LED.FSTOP
    End Enum

    Public Enum SCRIPT_STOP_STATUS As Integer
        ''' <summary>
        ''' Mirrors SCRIPT: NORMAL is 0 like SCRIPT.NOMAL, and STOPED is 1 like SCRIPT.PAUSE.
        ''' </summary>
        NORMAL = SCRIPT.NOMAL
        STOPED = SCRIPT.PAUSE
    End Enum

    ''' <summary>
    ''' FSet.MtrCtrlType.Mode の値。Stepmotor と DCmotor が Mode 3, 4（2's の &H25 パラメータ4 は
    ''' この2つで入力でき、印字も Mode 3, 4 で表示する）
    ''' </summary>
    Public Enum MotorType As Integer
        ''' <summary>
        ''' Each member copies a Define.MotorType value, so casting between the two enumerations
        ''' keeps the number unchanged.
        ''' </summary>
        Stepmotor = Define.MotorType.BLUSHLESS
        ServoMotor1 = Define.MotorType.STEPPER
        ServoMotor2 = Define.MotorType.MICRO_STEPPER
        DCmotor = Define.MotorType.DC
    End Enum

    Public Enum EnumMotorType As Integer
        ''' <summary>
        ''' Uses the same BLUSHLESS and DC values as MotorType, so Movingcoil equals Stepmotor and
        ''' Movingmagnet equals DCmotor as integers.
        ''' </summary>
        Movingcoil = Define.MotorType.BLUSHLESS
        Movingmagnet = Define.MotorType.DC
    End Enum

    ''' <summary>
    ''' Input の cbxSelMode のインデックス
    ''' </summary>
    Public Enum cSelectWord As Integer
        ''' <summary>
        ''' Several names share one index (0, 1 or 2), so ToString cannot recover which alias was
        ''' meant; compare by value.
        ''' </summary>
        SELECT_M_CODE = 0
        SELECT_MT_CODE = 0
        SELECT_PP_CODE = 1
        SELECT_PGCIRQ = 1
        SELECT_IOCIRQ = 1
        SELECT_TR_CODE = 2
    End Enum

    ''' <summary>
    ''' モータ設定のない機種（MODEL_NAME.MS1A / MS3A）
    ''' </summary>
    Public Enum TspModelName As Integer
        ''' <summary>
        ''' Takes MODEL_NAME values 7 and 8; enumModel below reuses the same pair, so DS_LT3 equals
        ''' CRLK12A.
        ''' </summary>
        CRLK12A = MODEL_NAME.MS1A
        Advance_A = MODEL_NAME.MS3A
    End Enum

    Public Enum enumModel As Integer
        DS_LT3 = MODEL_NAME.MS1A
        DS_LC1 = MODEL_NAME.MS3A
    End Enum

    Public Delegate Sub TargetPositionDisplay(ID As Byte)

    Public Delegate Sub errCodeDispDelegate(Code As Byte, Message As String)

    Public Delegate Sub errDispDelegate(Message As String)

End Class
