' Keeps parameter records in the shared table CommonClass.SEED and the callers' own structures in
' step. Each entry is addressed by a 1-based ID that maps to SEED(ID - 1), so ID 1 is SEED(0) and
' ID 14 is SEED(13). The Get methods copy fields out of SEED into a caller-supplied structure. The
' Set methods copy a structure's fields back into SEED, and CompFixedParam reports whether a
' structure matches what SEED holds for that ID. GetManagementParam does the Get step for the
' first fourteen entries at once, covering the fixed and basic groups that the per-ID methods
' handle and also the motor group.
Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form


#Region " Parameter Management Function "
    ''' <summary>
    ''' Fills Target from SEED for indexes 0 through 13. Target must already hold at least 14
    ''' elements because it is never resized. A shorter array raises IndexOutOfRangeException
    ''' partway through, after the earlier slots have been filled. SEED entries past index 13 are
    ''' not read.
    ''' </summary>
    Public Sub GetManagementParam(ByRef Target As Common.SetUp())
        ' cnt runs from 1 to 14 and every access subtracts one, matching the 1-based ID convention
        ' of the per-ID methods, so cnt = 1 reads and writes index 0.
        For cnt As Integer = 1 To 14
            'FixedParam
            Target(cnt - 1).FSet.Model = CommonClass.SEED(cnt - 1).FSet.Model
            ' Sizes the target serial array to five elements (indexes 0 to 4) before the copies
            ' below. ReDim Preserve allocates a new array that keeps any existing leading values,
            ' so this also works when Serial was Nothing, and Target never ends up sharing SEED's
            ' array.
            ReDim Preserve Target(cnt - 1).FSet.Serial(4)
            ' Copied element by element rather than by assigning the array, so later edits to
            ' Target's serial do not change SEED. SEED's serial must itself have at least five
            ' elements or this block throws.
            Target(cnt - 1).FSet.Serial(0) = CommonClass.SEED(cnt - 1).FSet.Serial(0)
            Target(cnt - 1).FSet.Serial(1) = CommonClass.SEED(cnt - 1).FSet.Serial(1)
            Target(cnt - 1).FSet.Serial(2) = CommonClass.SEED(cnt - 1).FSet.Serial(2)
            Target(cnt - 1).FSet.Serial(3) = CommonClass.SEED(cnt - 1).FSet.Serial(3)
            Target(cnt - 1).FSet.Serial(4) = CommonClass.SEED(cnt - 1).FSet.Serial(4)
            ' Nested values are copied member by member, so any member of a sub-structure not
            ' named in this loop keeps Target's earlier value. The same holds in the per-ID
            ' methods below.
            Target(cnt - 1).FSet.FirmVer.Ver = CommonClass.SEED(cnt - 1).FSet.FirmVer.Ver
            Target(cnt - 1).FSet.EditorVer.Ver = CommonClass.SEED(cnt - 1).FSet.EditorVer.Ver
            Target(cnt - 1).FSet.MtrType.Type = CommonClass.SEED(cnt - 1).FSet.MtrType.Type
            Target(cnt - 1).FSet.MtrType.Voltage = CommonClass.SEED(cnt - 1).FSet.MtrType.Voltage
            Target(cnt - 1).FSet.MtrCtrlType.Mode = CommonClass.SEED(cnt - 1).FSet.MtrCtrlType.Mode
            Target(cnt - 1).FSet.MtrCtrlType.FeadbackMode = CommonClass.SEED(cnt - 1).FSet.MtrCtrlType.FeadbackMode
            Target(cnt - 1).FSet.MtrCur.MaxDriver = CommonClass.SEED(cnt - 1).FSet.MtrCur.MaxDriver
            Target(cnt - 1).FSet.MtrCur.MaxADRate = CommonClass.SEED(cnt - 1).FSet.MtrCur.MaxADRate
            Target(cnt - 1).FSet.MtrCur.MaxMotor = CommonClass.SEED(cnt - 1).FSet.MtrCur.MaxMotor
            Target(cnt - 1).FSet.MtrPk.Current = CommonClass.SEED(cnt - 1).FSet.MtrPk.Current
            Target(cnt - 1).FSet.MtrPk.Time = CommonClass.SEED(cnt - 1).FSet.MtrPk.Time
            Target(cnt - 1).FSet.MtrEnc.Pulse = CommonClass.SEED(cnt - 1).FSet.MtrEnc.Pulse
            Target(cnt - 1).FSet.MtrEnc.MaxSpeed = CommonClass.SEED(cnt - 1).FSet.MtrEnc.MaxSpeed
            'BasicSetup
            Target(cnt - 1).BSet.ID = CommonClass.SEED(cnt - 1).BSet.ID
            Target(cnt - 1).BSet.FstpMd.Mode = CommonClass.SEED(cnt - 1).BSet.FstpMd.Mode
            Target(cnt - 1).BSet.FstpMd.IONo = CommonClass.SEED(cnt - 1).BSet.FstpMd.IONo
            Target(cnt - 1).BSet.FstpMd.IOSet = CommonClass.SEED(cnt - 1).BSet.FstpMd.IOSet
            Target(cnt - 1).BSet.FstpMd.ResetMode = CommonClass.SEED(cnt - 1).BSet.FstpMd.ResetMode
            Target(cnt - 1).BSet.StpMd.Motor = CommonClass.SEED(cnt - 1).BSet.StpMd.Motor
            Target(cnt - 1).BSet.StpMd.Script = CommonClass.SEED(cnt - 1).BSet.StpMd.Script
            Target(cnt - 1).BSet.MtCtrSt.AutoStart = CommonClass.SEED(cnt - 1).BSet.MtCtrSt.AutoStart
            Target(cnt - 1).BSet.MtCtrSt.ScriptRun = CommonClass.SEED(cnt - 1).BSet.MtCtrSt.ScriptRun
            Target(cnt - 1).BSet.MtCtrSt.PointGo = CommonClass.SEED(cnt - 1).BSet.MtCtrSt.PointGo
            Target(cnt - 1).BSet.MtCtrSt.Motor = CommonClass.SEED(cnt - 1).BSet.MtCtrSt.Motor
            Target(cnt - 1).BSet.MtCtrSt.IO = CommonClass.SEED(cnt - 1).BSet.MtCtrSt.IO
            Target(cnt - 1).BSet.OvrMd.Mode = CommonClass.SEED(cnt - 1).BSet.OvrMd.Mode
            Target(cnt - 1).BSet.OvrMd.Org = CommonClass.SEED(cnt - 1).BSet.OvrMd.Org
            Target(cnt - 1).BSet.OvrMd.OT = CommonClass.SEED(cnt - 1).BSet.OvrMd.OT
            Target(cnt - 1).BSet.OvrMd.IOSet = CommonClass.SEED(cnt - 1).BSet.OvrMd.IOSet
            Target(cnt - 1).BSet.ErrSnd.Temperature = CommonClass.SEED(cnt - 1).BSet.ErrSnd.Temperature
            Target(cnt - 1).BSet.ErrSnd.Motor = CommonClass.SEED(cnt - 1).BSet.ErrSnd.Motor
            Target(cnt - 1).BSet.ErrSnd.OT = CommonClass.SEED(cnt - 1).BSet.ErrSnd.OT
            Target(cnt - 1).BSet.ErrSnd.Voltage = CommonClass.SEED(cnt - 1).BSet.ErrSnd.Voltage
            Target(cnt - 1).BSet.RespMd = CommonClass.SEED(cnt - 1).BSet.RespMd
            Target(cnt - 1).BSet.IOMd.Ch1 = CommonClass.SEED(cnt - 1).BSet.IOMd.Ch1
            Target(cnt - 1).BSet.IOMd.Ch2 = CommonClass.SEED(cnt - 1).BSet.IOMd.Ch2
            Target(cnt - 1).BSet.IOMd.Ch3 = CommonClass.SEED(cnt - 1).BSet.IOMd.Ch3
            Target(cnt - 1).BSet.IOMd.Ch4 = CommonClass.SEED(cnt - 1).BSet.IOMd.Ch4
            Target(cnt - 1).BSet.ADMd.Ch1 = CommonClass.SEED(cnt - 1).BSet.ADMd.Ch1
            Target(cnt - 1).BSet.ADMd.Ch2 = CommonClass.SEED(cnt - 1).BSet.ADMd.Ch2
            Target(cnt - 1).BSet.ADMd.Ch3 = CommonClass.SEED(cnt - 1).BSet.ADMd.Ch3
            Target(cnt - 1).BSet.ADMd.Ch4 = CommonClass.SEED(cnt - 1).BSet.ADMd.Ch4
            Target(cnt - 1).BSet.ExIoMd.Bnk1 = CommonClass.SEED(cnt - 1).BSet.ExIoMd.Bnk1
            Target(cnt - 1).BSet.ExIoMd.Bnk2 = CommonClass.SEED(cnt - 1).BSet.ExIoMd.Bnk2
            Target(cnt - 1).BSet.ExIoMd.Bnk3 = CommonClass.SEED(cnt - 1).BSet.ExIoMd.Bnk3
            Target(cnt - 1).BSet.ExIoMd.Bnk4 = CommonClass.SEED(cnt - 1).BSet.ExIoMd.Bnk4
            'MotorSetup
            Target(cnt - 1).MSet.Curst.CurLmt = CommonClass.SEED(cnt - 1).MSet.Curst.CurLmt
            Target(cnt - 1).MSet.Curst.CurDwn = CommonClass.SEED(cnt - 1).MSet.Curst.CurDwn
            Target(cnt - 1).MSet.CPS3.CEDiffSpeed = CommonClass.SEED(cnt - 1).MSet.CPS3.CEDiffSpeed
            Target(cnt - 1).MSet.CPS3.CERateA = CommonClass.SEED(cnt - 1).MSet.CPS3.CERateA
            Target(cnt - 1).MSet.CPS3.CERateB = CommonClass.SEED(cnt - 1).MSet.CPS3.CERateB
            Target(cnt - 1).MSet.CPS3.OC = CommonClass.SEED(cnt - 1).MSet.CPS3.OC
            Target(cnt - 1).MSet.IDG3.IGain = CommonClass.SEED(cnt - 1).MSet.IDG3.IGain
            Target(cnt - 1).MSet.IDG3.DGain = CommonClass.SEED(cnt - 1).MSet.IDG3.DGain
            Target(cnt - 1).MSet.IDG3.SwThr = CommonClass.SEED(cnt - 1).MSet.IDG3.SwThr
            Target(cnt - 1).MSet.SpdLmt = CommonClass.SEED(cnt - 1).MSet.SpdLmt
            Target(cnt - 1).MSet.Inp = CommonClass.SEED(cnt - 1).MSet.Inp
            Target(cnt - 1).MSet.AR.Acc = CommonClass.SEED(cnt - 1).MSet.AR.Acc
            Target(cnt - 1).MSet.AR.Dec = CommonClass.SEED(cnt - 1).MSet.AR.Dec
            Target(cnt - 1).MSet.Gain.Proportion = CommonClass.SEED(cnt - 1).MSet.Gain.Proportion
            Target(cnt - 1).MSet.Gain.Integral = CommonClass.SEED(cnt - 1).MSet.Gain.Integral
            Target(cnt - 1).MSet.Gain.Differential = CommonClass.SEED(cnt - 1).MSet.Gain.Differential
            Target(cnt - 1).MSet.Gain.Punch = CommonClass.SEED(cnt - 1).MSet.Gain.Punch
            Target(cnt - 1).MSet.GMS3.StartRate = CommonClass.SEED(cnt - 1).MSet.GMS3.StartRate
            Target(cnt - 1).MSet.GMS3.SpeedGain = CommonClass.SEED(cnt - 1).MSet.GMS3.SpeedGain
            Target(cnt - 1).MSet.GMS3.ContinueRate = CommonClass.SEED(cnt - 1).MSet.GMS3.ContinueRate
            Target(cnt - 1).MSet.CwLmt = CommonClass.SEED(cnt - 1).MSet.CwLmt
            Target(cnt - 1).MSet.CcwLmt = CommonClass.SEED(cnt - 1).MSet.CcwLmt
            Target(cnt - 1).MSet.MtrReso.MicroStepResolution = CommonClass.SEED(cnt - 1).MSet.MtrReso.MicroStepResolution
            Target(cnt - 1).MSet.MtrReso.EncoderResolutuion = CommonClass.SEED(cnt - 1).MSet.MtrReso.EncoderResolutuion
            Target(cnt - 1).MSet.MtrReso.MotorDirection = CommonClass.SEED(cnt - 1).MSet.MtrReso.MotorDirection
            Target(cnt - 1).MSet.MtrReso.EncoderDirection = CommonClass.SEED(cnt - 1).MSet.MtrReso.EncoderDirection
            Target(cnt - 1).MSet.MtrReso.DCMotor2Direction = CommonClass.SEED(cnt - 1).MSet.MtrReso.DCMotor2Direction
            Target(cnt - 1).MSet.MtrErSt.TimeOut = CommonClass.SEED(cnt - 1).MSet.MtrErSt.TimeOut
            Target(cnt - 1).MSet.MtrErSt.Torelance = CommonClass.SEED(cnt - 1).MSet.MtrErSt.Torelance
            Target(cnt - 1).MSet.MtrCtrEr.Temprature = CommonClass.SEED(cnt - 1).MSet.MtrCtrEr.Temprature
            Target(cnt - 1).MSet.MtrCtrEr.LoVoltage = CommonClass.SEED(cnt - 1).MSet.MtrCtrEr.LoVoltage
            Target(cnt - 1).MSet.MtrCtrEr.HiVoltage = CommonClass.SEED(cnt - 1).MSet.MtrCtrEr.HiVoltage
            Target(cnt - 1).MSet.MtrCtrEr.Current = CommonClass.SEED(cnt - 1).MSet.MtrCtrEr.Current
        Next
    End Sub
#End Region

#Region " Fixed Parameter Set "

    ''' <summary>
    ''' Copies the fixed group of entry ID from SEED into Target, which is ByRef so the caller's
    ''' structure itself is filled. ID must lie between 1 and the size of SEED. ID 0 gives index -1
    ''' and raises IndexOutOfRangeException.
    ''' </summary>
    Public Sub GetFixedParam(ByVal ID As Integer, ByRef Target As Common.FixedSetup)
        Target.Model = CommonClass.SEED(ID - 1).FSet.Model
        ' Gives Target a five-element serial array of its own before filling it, as
        ' GetManagementParam does, so the caller can edit it without touching SEED.
        ReDim Preserve Target.Serial(4)
        ' SEED's stored serial needs at least five elements here; SetFixedParam leaves it at
        ' exactly five.
        Target.Serial(0) = CommonClass.SEED(ID - 1).FSet.Serial(0)
        Target.Serial(1) = CommonClass.SEED(ID - 1).FSet.Serial(1)
        Target.Serial(2) = CommonClass.SEED(ID - 1).FSet.Serial(2)
        Target.Serial(3) = CommonClass.SEED(ID - 1).FSet.Serial(3)
        Target.Serial(4) = CommonClass.SEED(ID - 1).FSet.Serial(4)
        Target.FirmVer.Ver = CommonClass.SEED(ID - 1).FSet.FirmVer.Ver
        Target.EditorVer.Ver = CommonClass.SEED(ID - 1).FSet.EditorVer.Ver
        Target.MtrType.Type = CommonClass.SEED(ID - 1).FSet.MtrType.Type
        Target.MtrType.Voltage = CommonClass.SEED(ID - 1).FSet.MtrType.Voltage
        Target.MtrCtrlType.Mode = CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode
        Target.MtrCtrlType.FeadbackMode = CommonClass.SEED(ID - 1).FSet.MtrCtrlType.FeadbackMode
        Target.MtrCur.MaxDriver = CommonClass.SEED(ID - 1).FSet.MtrCur.MaxDriver
        Target.MtrCur.MaxADRate = CommonClass.SEED(ID - 1).FSet.MtrCur.MaxADRate
        Target.MtrCur.MaxMotor = CommonClass.SEED(ID - 1).FSet.MtrCur.MaxMotor
        Target.MtrPk.Current = CommonClass.SEED(ID - 1).FSet.MtrPk.Current
        Target.MtrPk.Time = CommonClass.SEED(ID - 1).FSet.MtrPk.Time
        Target.MtrEnc.Pulse = CommonClass.SEED(ID - 1).FSet.MtrEnc.Pulse
        Target.MtrEnc.MaxSpeed = CommonClass.SEED(ID - 1).FSet.MtrEnc.MaxSpeed
    End Sub
    ''' <summary>
    ''' Writes Source's fixed group into SEED for entry ID, covering the same fields GetFixedParam
    ''' reads. Fields are written one at a time, so a failure partway leaves SEED half updated. For
    ''' example, if Source.Serial has only two elements, Model, Serial(0) and Serial(1) are stored
    ''' and then the read of Source.Serial(2) throws. Elements of Source.Serial beyond index 4 are
    ''' ignored.
    ''' </summary>
    Public Sub SetFixedParam(ByVal ID As Integer, ByVal Source As Common.FixedSetup)
        CommonClass.SEED(ID - 1).FSet.Model = Source.Model
        ' Resizes SEED's own serial array to exactly five elements so the five indexed writes
        ' below have room. Values already at indexes 0 to 4 are kept until they are overwritten.
        ReDim Preserve CommonClass.SEED(ID - 1).FSet.Serial(4)
        ' Each element is assigned individually, so SEED keeps its own array and later changes to
        ' Source.Serial do not reach it.
        CommonClass.SEED(ID - 1).FSet.Serial(0) = Source.Serial(0)
        CommonClass.SEED(ID - 1).FSet.Serial(1) = Source.Serial(1)
        CommonClass.SEED(ID - 1).FSet.Serial(2) = Source.Serial(2)
        CommonClass.SEED(ID - 1).FSet.Serial(3) = Source.Serial(3)
        CommonClass.SEED(ID - 1).FSet.Serial(4) = Source.Serial(4)
        CommonClass.SEED(ID - 1).FSet.FirmVer.Ver = Source.FirmVer.Ver
        CommonClass.SEED(ID - 1).FSet.EditorVer.Ver = Source.EditorVer.Ver
        CommonClass.SEED(ID - 1).FSet.MtrType.Type = Source.MtrType.Type
        CommonClass.SEED(ID - 1).FSet.MtrType.Voltage = Source.MtrType.Voltage
        CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode = Source.MtrCtrlType.Mode
        CommonClass.SEED(ID - 1).FSet.MtrCtrlType.FeadbackMode = Source.MtrCtrlType.FeadbackMode
        CommonClass.SEED(ID - 1).FSet.MtrCur.MaxDriver = Source.MtrCur.MaxDriver
        CommonClass.SEED(ID - 1).FSet.MtrCur.MaxADRate = Source.MtrCur.MaxADRate
        CommonClass.SEED(ID - 1).FSet.MtrCur.MaxMotor = Source.MtrCur.MaxMotor
        CommonClass.SEED(ID - 1).FSet.MtrPk.Current = Source.MtrPk.Current
        CommonClass.SEED(ID - 1).FSet.MtrPk.Time = Source.MtrPk.Time
        CommonClass.SEED(ID - 1).FSet.MtrEnc.Pulse = Source.MtrEnc.Pulse
        CommonClass.SEED(ID - 1).FSet.MtrEnc.MaxSpeed = Source.MtrEnc.MaxSpeed
    End Sub

    ''' <summary>
    ''' Returns True only when every fixed field stored for entry ID equals the matching field of
    ''' Source, returning False at the first difference. It checks the same fields SetFixedParam
    ''' writes. It reads SEED without changing it.
    ''' </summary>
    Public Function CompFixedParam(ByVal ID As Integer, ByVal Source As Common.FixedSetup) As Boolean
        If CommonClass.SEED(ID - 1).FSet.Model <> Source.Model Then Return False
        ' The stored serial must have upper bound 4, as GetFixedParam and SetFixedParam leave it,
        ' so a stored array of any other length counts as a mismatch before its elements are read.
        ' Source.Serial is not length-checked: fewer than five elements can raise
        ' IndexOutOfRangeException once the comparison reaches a missing index, and elements past
        ' index 4 do not affect the result.
        If UBound(CommonClass.SEED(ID - 1).FSet.Serial) <> 4 Then Return False
        If CommonClass.SEED(ID - 1).FSet.Serial(0) <> Source.Serial(0) Then Return False
        If CommonClass.SEED(ID - 1).FSet.Serial(1) <> Source.Serial(1) Then Return False
        If CommonClass.SEED(ID - 1).FSet.Serial(2) <> Source.Serial(2) Then Return False
        If CommonClass.SEED(ID - 1).FSet.Serial(3) <> Source.Serial(3) Then Return False
        If CommonClass.SEED(ID - 1).FSet.Serial(4) <> Source.Serial(4) Then Return False
        If CommonClass.SEED(ID - 1).FSet.FirmVer.Ver <> Source.FirmVer.Ver Then Return False
        If CommonClass.SEED(ID - 1).FSet.EditorVer.Ver <> Source.EditorVer.Ver Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrType.Type <> Source.MtrType.Type Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrType.Voltage <> Source.MtrType.Voltage Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode <> Source.MtrCtrlType.Mode Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrCtrlType.FeadbackMode <> Source.MtrCtrlType.FeadbackMode Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrCur.MaxDriver <> Source.MtrCur.MaxDriver Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrCur.MaxADRate <> Source.MtrCur.MaxADRate Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrCur.MaxMotor <> Source.MtrCur.MaxMotor Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrPk.Current <> Source.MtrPk.Current Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrPk.Time <> Source.MtrPk.Time Then Return False
        If CommonClass.SEED(ID - 1).FSet.MtrEnc.Pulse <> Source.MtrEnc.Pulse Then Return False
        ' Last field checked: a Source differing from SEED only in MtrEnc.MaxSpeed passes every
        ' earlier comparison and is rejected here.
        If CommonClass.SEED(ID - 1).FSet.MtrEnc.MaxSpeed <> Source.MtrEnc.MaxSpeed Then Return False
        Return True
    End Function

#End Region

#Region " Basic Setup Set "

    ''' <summary>
    ''' Copies the basic group of entry ID from SEED into the caller's Target, with the same 1-based
    ''' mapping, so ID 3 reads SEED(2). BSet holds no arrays here, so every member is a direct
    ''' assignment and no resizing is needed.
    ''' </summary>
    Public Sub GetBasicParam(ByVal ID As Integer, ByRef Target As Common.BasicSetup)
        ' Target.ID receives the ID stored in SEED, which can differ from the ID argument that
        ' chose the slot. Nothing here compares them.
        Target.ID = CommonClass.SEED(ID - 1).BSet.ID
        Target.FstpMd.Mode = CommonClass.SEED(ID - 1).BSet.FstpMd.Mode
        Target.FstpMd.IONo = CommonClass.SEED(ID - 1).BSet.FstpMd.IONo
        Target.FstpMd.IOSet = CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet
        Target.FstpMd.ResetMode = CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode
        Target.StpMd.Motor = CommonClass.SEED(ID - 1).BSet.StpMd.Motor
        Target.StpMd.Script = CommonClass.SEED(ID - 1).BSet.StpMd.Script
        Target.MtCtrSt.AutoStart = CommonClass.SEED(ID - 1).BSet.MtCtrSt.AutoStart
        Target.MtCtrSt.ScriptRun = CommonClass.SEED(ID - 1).BSet.MtCtrSt.ScriptRun
        Target.MtCtrSt.PointGo = CommonClass.SEED(ID - 1).BSet.MtCtrSt.PointGo
        Target.MtCtrSt.Motor = CommonClass.SEED(ID - 1).BSet.MtCtrSt.Motor
        Target.MtCtrSt.IO = CommonClass.SEED(ID - 1).BSet.MtCtrSt.IO
        Target.OvrMd.Mode = CommonClass.SEED(ID - 1).BSet.OvrMd.Mode
        Target.OvrMd.Org = CommonClass.SEED(ID - 1).BSet.OvrMd.Org
        Target.OvrMd.OT = CommonClass.SEED(ID - 1).BSet.OvrMd.OT
        Target.OvrMd.IOSet = CommonClass.SEED(ID - 1).BSet.OvrMd.IOSet
        Target.ErrSnd.Temperature = CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature
        Target.ErrSnd.Motor = CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor
        Target.ErrSnd.OT = CommonClass.SEED(ID - 1).BSet.ErrSnd.OT
        Target.ErrSnd.Voltage = CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage
        Target.RespMd = CommonClass.SEED(ID - 1).BSet.RespMd
        Target.IOMd.Ch1 = CommonClass.SEED(ID - 1).BSet.IOMd.Ch1
        Target.IOMd.Ch2 = CommonClass.SEED(ID - 1).BSet.IOMd.Ch2
        Target.IOMd.Ch3 = CommonClass.SEED(ID - 1).BSet.IOMd.Ch3
        Target.IOMd.Ch4 = CommonClass.SEED(ID - 1).BSet.IOMd.Ch4
        Target.ADMd.Ch1 = CommonClass.SEED(ID - 1).BSet.ADMd.Ch1
        Target.ADMd.Ch2 = CommonClass.SEED(ID - 1).BSet.ADMd.Ch2
        Target.ADMd.Ch3 = CommonClass.SEED(ID - 1).BSet.ADMd.Ch3
        Target.ADMd.Ch4 = CommonClass.SEED(ID - 1).BSet.ADMd.Ch4
        Target.ExIoMd.Bnk1 = CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk1
        Target.ExIoMd.Bnk2 = CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk2
        Target.ExIoMd.Bnk3 = CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk3
        Target.ExIoMd.Bnk4 = CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk4
    End Sub
    ''' <summary>
    ''' Writes Source's basic group into SEED for entry ID field by field over the same members
    ''' GetBasicParam reads. A Set followed by a Get for the same ID therefore returns the same
    ''' member values. Members of BSet not listed here are left untouched.
    ''' </summary>
    Public Sub SetBasicParam(ByVal ID As Integer, ByVal Source As Common.BasicSetup)
        ' Overwrites the stored BSet.ID with Source.ID, while the slot is chosen by the ID
        ' argument alone. For example, passing ID 2 with a Source whose ID field holds 5 stores 5
        ' in SEED(1).
        CommonClass.SEED(ID - 1).BSet.ID = Source.ID
        CommonClass.SEED(ID - 1).BSet.FstpMd.Mode = Source.FstpMd.Mode
        CommonClass.SEED(ID - 1).BSet.FstpMd.IONo = Source.FstpMd.IONo
        CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet = Source.FstpMd.IOSet
        CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode = Source.FstpMd.ResetMode
        CommonClass.SEED(ID - 1).BSet.StpMd.Motor = Source.StpMd.Motor
        CommonClass.SEED(ID - 1).BSet.StpMd.Script = Source.StpMd.Script
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.AutoStart = Source.MtCtrSt.AutoStart
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.ScriptRun = Source.MtCtrSt.ScriptRun
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.PointGo = Source.MtCtrSt.PointGo
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.Motor = Source.MtCtrSt.Motor
        CommonClass.SEED(ID - 1).BSet.MtCtrSt.IO = Source.MtCtrSt.IO
        CommonClass.SEED(ID - 1).BSet.OvrMd.Mode = Source.OvrMd.Mode
        CommonClass.SEED(ID - 1).BSet.OvrMd.Org = Source.OvrMd.Org
        CommonClass.SEED(ID - 1).BSet.OvrMd.OT = Source.OvrMd.OT
        CommonClass.SEED(ID - 1).BSet.OvrMd.IOSet = Source.OvrMd.IOSet
        CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature = Source.ErrSnd.Temperature
        CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor = Source.ErrSnd.Motor
        CommonClass.SEED(ID - 1).BSet.ErrSnd.OT = Source.ErrSnd.OT
        CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage = Source.ErrSnd.Voltage
        CommonClass.SEED(ID - 1).BSet.RespMd = Source.RespMd
        CommonClass.SEED(ID - 1).BSet.IOMd.Ch1 = Source.IOMd.Ch1
        CommonClass.SEED(ID - 1).BSet.IOMd.Ch2 = Source.IOMd.Ch2
        CommonClass.SEED(ID - 1).BSet.IOMd.Ch3 = Source.IOMd.Ch3
        CommonClass.SEED(ID - 1).BSet.IOMd.Ch4 = Source.IOMd.Ch4
        CommonClass.SEED(ID - 1).BSet.ADMd.Ch1 = Source.ADMd.Ch1
        CommonClass.SEED(ID - 1).BSet.ADMd.Ch2 = Source.ADMd.Ch2
        CommonClass.SEED(ID - 1).BSet.ADMd.Ch3 = Source.ADMd.Ch3
        CommonClass.SEED(ID - 1).BSet.ADMd.Ch4 = Source.ADMd.Ch4
        CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk1 = Source.ExIoMd.Bnk1
        CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk2 = Source.ExIoMd.Bnk2
        CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk3 = Source.ExIoMd.Bnk3
        ' No array is indexed in this method, so the partial update that a short serial array
        ' causes in SetFixedParam does not arise here.
        CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk4 = Source.ExIoMd.Bnk4
    End Sub

#End Region


End Class
