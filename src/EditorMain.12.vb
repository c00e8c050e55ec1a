' Keeps per-device settings in the shared CommonClass.SEED collection and checks them against
' copies held elsewhere. Every method takes a 1-based ID and reads slot ID - 1, so ID 1 maps to
' the first entry. The methods cover two settings groups: BSet, which is only compared, and MSet,
' which can be read out, written back and compared. GetMotorParam, SetMotorParam and
' CompMotorParam all handle the same 33 motor fields in the same order, so a value copied in by
' SetMotorParam then compares equal in CompMotorParam. BytesToString hands byte data to
' GetPacketString and returns the text through a ByRef argument.
Imports System.Management
Imports System.IO.Ports
Imports System.Runtime.InteropServices.Marshal
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports System.Diagnostics.Eventing.Reader
Imports System.Security

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every listed field of the stored BSet for this ID equals the matching
    ''' field of Source. Each Return 0 or Return 1 is an Integer that becomes False or True because
    ''' the function returns Boolean.
    ''' </summary>
    Public Function CompBasicParam(ByVal ID As Integer, ByVal Source As Common.BasicSetup) As Boolean
        ' The checks stop at the first difference, so a False result does not say how many fields
        ' differ. The ID stored inside the setup is compared too, so a setup copied from another
        ' device will not match even if all its other values are the same.
        If CommonClass.SEED(ID - 1).BSet.ID <> Source.ID Then Return 0
        If CommonClass.SEED(ID - 1).BSet.FstpMd.Mode <> Source.FstpMd.Mode Then Return 0
        If CommonClass.SEED(ID - 1).BSet.FstpMd.IONo <> Source.FstpMd.IONo Then Return 0
        If CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet <> Source.FstpMd.IOSet Then Return 0
        If CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode <> Source.FstpMd.ResetMode Then Return 0
        If CommonClass.SEED(ID - 1).BSet.StpMd.Motor <> Source.StpMd.Motor Then Return 0
        If CommonClass.SEED(ID - 1).BSet.StpMd.Script <> Source.StpMd.Script Then Return 0
        If CommonClass.SEED(ID - 1).BSet.MtCtrSt.AutoStart <> Source.MtCtrSt.AutoStart Then Return 0
        If CommonClass.SEED(ID - 1).BSet.MtCtrSt.ScriptRun <> Source.MtCtrSt.ScriptRun Then Return 0
        If CommonClass.SEED(ID - 1).BSet.OvrMd.Mode <> Source.OvrMd.Mode Then Return 0
        If CommonClass.SEED(ID - 1).BSet.OvrMd.Org <> Source.OvrMd.Org Then Return 0
        If CommonClass.SEED(ID - 1).BSet.OvrMd.OT <> Source.OvrMd.OT Then Return 0
        If CommonClass.SEED(ID - 1).BSet.OvrMd.IOSet <> Source.OvrMd.IOSet Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature <> Source.ErrSnd.Temperature Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor <> Source.ErrSnd.Motor Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ErrSnd.OT <> Source.ErrSnd.OT Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage <> Source.ErrSnd.Voltage Then Return 0
        ' RespMd is compared as one value, while the groups around it are compared field by field.
        If CommonClass.SEED(ID - 1).BSet.RespMd <> Source.RespMd Then Return 0
        If CommonClass.SEED(ID - 1).BSet.IOMd.Ch1 <> Source.IOMd.Ch1 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.IOMd.Ch2 <> Source.IOMd.Ch2 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.IOMd.Ch3 <> Source.IOMd.Ch3 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.IOMd.Ch4 <> Source.IOMd.Ch4 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ADMd.Ch1 <> Source.ADMd.Ch1 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ADMd.Ch2 <> Source.ADMd.Ch2 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ADMd.Ch3 <> Source.ADMd.Ch3 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ADMd.Ch4 <> Source.ADMd.Ch4 Then Return 0
        ' The four ExIoMd banks close the list of 30 compared fields. A field added to BasicSetup
        ' is ignored here unless a line is added for it.
        If CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk1 <> Source.ExIoMd.Bnk1 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk2 <> Source.ExIoMd.Bnk2 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk3 <> Source.ExIoMd.Bnk3 Then Return 0
        If CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk4 <> Source.ExIoMd.Bnk4 Then Return 0
        ' This is reached only after all 30 checks pass, and the value converts to True.
        Return 1
    End Function

    ''' <summary>
    ''' Copies each motor setting of device ID from the shared store into Target, one field at a
    ''' time. Target is passed ByRef so that the caller sees the new values when Common.MotorSetup
    ''' is a value type. Any Target field that is not in this list keeps the value it had before the
    ''' call.
    ''' </summary>
    Public Sub GetMotorParam(ByVal ID As Integer, ByRef Target As Common.MotorSetup)

        ' Slot ID - 1 is looked up again on every line. For ID 4 each value comes from SEED(3), so
        ' the caller must pass a 1-based ID that has a slot.
        Target.Curst.CurLmt = CommonClass.SEED(ID - 1).MSet.Curst.CurLmt
        Target.Curst.CurDwn = CommonClass.SEED(ID - 1).MSet.Curst.CurDwn
        Target.SpdLmt = CommonClass.SEED(ID - 1).MSet.SpdLmt
        Target.CPS3.CERateA = CommonClass.SEED(ID - 1).MSet.CPS3.CERateA
        Target.CPS3.CERateB = CommonClass.SEED(ID - 1).MSet.CPS3.CERateB
        Target.CPS3.CEDiffSpeed = CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed
        Target.CPS3.OC = CommonClass.SEED(ID - 1).MSet.CPS3.OC
        Target.IDG3.IGain = CommonClass.SEED(ID - 1).MSet.IDG3.IGain
        Target.IDG3.DGain = CommonClass.SEED(ID - 1).MSet.IDG3.DGain
        Target.IDG3.SwThr = CommonClass.SEED(ID - 1).MSet.IDG3.SwThr
        Target.Inp = CommonClass.SEED(ID - 1).MSet.Inp
        Target.AR.Acc = CommonClass.SEED(ID - 1).MSet.AR.Acc
        Target.AR.Dec = CommonClass.SEED(ID - 1).MSet.AR.Dec
        Target.Gain.Proportion = CommonClass.SEED(ID - 1).MSet.Gain.Proportion
        Target.Gain.Integral = CommonClass.SEED(ID - 1).MSet.Gain.Integral
        Target.Gain.Differential = CommonClass.SEED(ID - 1).MSet.Gain.Differential
        Target.Gain.Punch = CommonClass.SEED(ID - 1).MSet.Gain.Punch
        Target.GMS3.StartRate = CommonClass.SEED(ID - 1).MSet.GMS3.StartRate
        Target.GMS3.SpeedGain = CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain
        Target.GMS3.ContinueRate = CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate
        Target.CwLmt = CommonClass.SEED(ID - 1).MSet.CwLmt
        Target.CcwLmt = CommonClass.SEED(ID - 1).MSet.CcwLmt
        ' The field names EncoderResolutuion, Torelance and Temprature are used exactly as
        ' declared, and the same spellings appear in all three motor methods.
        Target.MtrReso.MicroStepResolution = CommonClass.SEED(ID - 1).MSet.MtrReso.MicroStepResolution
        Target.MtrReso.EncoderResolutuion = CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderResolutuion
        Target.MtrReso.MotorDirection = CommonClass.SEED(ID - 1).MSet.MtrReso.MotorDirection
        Target.MtrReso.EncoderDirection = CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderDirection
        Target.MtrReso.DCMotor2Direction = CommonClass.SEED(ID - 1).MSet.MtrReso.DCMotor2Direction
        Target.MtrErSt.TimeOut = CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut
        Target.MtrErSt.Torelance = CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance
        Target.MtrCtrEr.Temprature = CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature
        Target.MtrCtrEr.LoVoltage = CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage
        Target.MtrCtrEr.HiVoltage = CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage
        Target.MtrCtrEr.Current = CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current

    End Sub

    ''' <summary>
    ''' Writes the 33 motor fields from Source back into the shared store for device ID, in the same
    ''' order as GetMotorParam reads them. Source is passed ByVal and only read, so the caller's
    ''' copy is left unchanged. Any other field of the stored MSet is not touched.
    ''' </summary>
    Public Sub SetMotorParam(ByVal ID As Integer, ByVal Source As Common.MotorSetup)

        ' Each field is assigned straight into the stored entry through SEED(ID - 1). A failure
        ' part way through, such as an exception while reading Source, would leave the earlier
        ' fields already written.
        CommonClass.SEED(ID - 1).MSet.Curst.CurLmt = Source.Curst.CurLmt
        CommonClass.SEED(ID - 1).MSet.Curst.CurDwn = Source.Curst.CurDwn
        CommonClass.SEED(ID - 1).MSet.SpdLmt = Source.SpdLmt
        CommonClass.SEED(ID - 1).MSet.CPS3.CERateA = Source.CPS3.CERateA
        CommonClass.SEED(ID - 1).MSet.CPS3.CERateB = Source.CPS3.CERateB
        CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed = Source.CPS3.CEDiffSpeed
        CommonClass.SEED(ID - 1).MSet.CPS3.OC = Source.CPS3.OC
        CommonClass.SEED(ID - 1).MSet.IDG3.IGain = Source.IDG3.IGain
        CommonClass.SEED(ID - 1).MSet.IDG3.DGain = Source.IDG3.DGain
        CommonClass.SEED(ID - 1).MSet.IDG3.SwThr = Source.IDG3.SwThr
        CommonClass.SEED(ID - 1).MSet.Inp = Source.Inp
        CommonClass.SEED(ID - 1).MSet.AR.Acc = Source.AR.Acc
        CommonClass.SEED(ID - 1).MSet.AR.Dec = Source.AR.Dec
        CommonClass.SEED(ID - 1).MSet.Gain.Proportion = Source.Gain.Proportion
        CommonClass.SEED(ID - 1).MSet.Gain.Integral = Source.Gain.Integral
        CommonClass.SEED(ID - 1).MSet.Gain.Differential = Source.Gain.Differential
        CommonClass.SEED(ID - 1).MSet.Gain.Punch = Source.Gain.Punch
        CommonClass.SEED(ID - 1).MSet.GMS3.StartRate = Source.GMS3.StartRate
        CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain = Source.GMS3.SpeedGain
        CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate = Source.GMS3.ContinueRate
        CommonClass.SEED(ID - 1).MSet.CwLmt = Source.CwLmt
        CommonClass.SEED(ID - 1).MSet.CcwLmt = Source.CcwLmt
        CommonClass.SEED(ID - 1).MSet.MtrReso.MicroStepResolution = Source.MtrReso.MicroStepResolution
        CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderResolutuion = Source.MtrReso.EncoderResolutuion
        CommonClass.SEED(ID - 1).MSet.MtrReso.MotorDirection = Source.MtrReso.MotorDirection
        CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderDirection = Source.MtrReso.EncoderDirection
        CommonClass.SEED(ID - 1).MSet.MtrReso.DCMotor2Direction = Source.MtrReso.DCMotor2Direction
        CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut = Source.MtrErSt.TimeOut
        CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance = Source.MtrErSt.Torelance
        CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature = Source.MtrCtrEr.Temprature
        CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage = Source.MtrCtrEr.LoVoltage
        CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage = Source.MtrCtrEr.HiVoltage
        CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current = Source.MtrCtrEr.Current

    End Sub

    ''' <summary>
    ''' Returns True only when all 33 motor fields stored for device ID equal those in Source. These
    ''' are exactly the fields GetMotorParam and SetMotorParam copy, so calling SetMotorParam(ID, s)
    ''' and then CompMotorParam(ID, s) gives True for the same s.
    ''' </summary>
    Public Function CompMotorParam(ByVal ID As Integer, ByVal Source As Common.MotorSetup) As Boolean

        ' Checking stops at the first field that differs and returns 0, which becomes False.
        If CommonClass.SEED(ID - 1).MSet.Curst.CurLmt <> Source.Curst.CurLmt Then Return 0
        If CommonClass.SEED(ID - 1).MSet.Curst.CurDwn <> Source.Curst.CurDwn Then Return 0
        If CommonClass.SEED(ID - 1).MSet.SpdLmt <> Source.SpdLmt Then Return 0
        If CommonClass.SEED(ID - 1).MSet.CPS3.CERateA <> Source.CPS3.CERateA Then Return 0
        If CommonClass.SEED(ID - 1).MSet.CPS3.CERateB <> Source.CPS3.CERateB Then Return 0
        If CommonClass.SEED(ID - 1).MSet.CPS3.CEDiffSpeed <> Source.CPS3.CEDiffSpeed Then Return 0
        If CommonClass.SEED(ID - 1).MSet.CPS3.OC <> Source.CPS3.OC Then Return 0
        If CommonClass.SEED(ID - 1).MSet.IDG3.IGain <> Source.IDG3.IGain Then Return 0
        If CommonClass.SEED(ID - 1).MSet.IDG3.DGain <> Source.IDG3.DGain Then Return 0
        If CommonClass.SEED(ID - 1).MSet.IDG3.SwThr <> Source.IDG3.SwThr Then Return 0
        If CommonClass.SEED(ID - 1).MSet.Inp <> Source.Inp Then Return 0
        If CommonClass.SEED(ID - 1).MSet.AR.Acc <> Source.AR.Acc Then Return 0
        If CommonClass.SEED(ID - 1).MSet.AR.Dec <> Source.AR.Dec Then Return 0
        If CommonClass.SEED(ID - 1).MSet.Gain.Proportion <> Source.Gain.Proportion Then Return 0
        If CommonClass.SEED(ID - 1).MSet.Gain.Integral <> Source.Gain.Integral Then Return 0
        If CommonClass.SEED(ID - 1).MSet.Gain.Differential <> Source.Gain.Differential Then Return 0
        If CommonClass.SEED(ID - 1).MSet.Gain.Punch <> Source.Gain.Punch Then Return 0
        If CommonClass.SEED(ID - 1).MSet.GMS3.StartRate <> Source.GMS3.StartRate Then Return 0
        If CommonClass.SEED(ID - 1).MSet.GMS3.SpeedGain <> Source.GMS3.SpeedGain Then Return 0
        If CommonClass.SEED(ID - 1).MSet.GMS3.ContinueRate <> Source.GMS3.ContinueRate Then Return 0
        If CommonClass.SEED(ID - 1).MSet.CwLmt <> Source.CwLmt Then Return 0
        If CommonClass.SEED(ID - 1).MSet.CcwLmt <> Source.CcwLmt Then Return 0
        ' Resolution and direction values are compared with plain <>, just like the gains and
        ' limits above.
        If CommonClass.SEED(ID - 1).MSet.MtrReso.MicroStepResolution <> Source.MtrReso.MicroStepResolution Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderResolutuion <> Source.MtrReso.EncoderResolutuion Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrReso.MotorDirection <> Source.MtrReso.MotorDirection Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrReso.EncoderDirection <> Source.MtrReso.EncoderDirection Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrReso.DCMotor2Direction <> Source.MtrReso.DCMotor2Direction Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrErSt.TimeOut <> Source.MtrErSt.TimeOut Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrErSt.Torelance <> Source.MtrErSt.Torelance Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Temprature <> Source.MtrCtrEr.Temprature Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrCtrEr.LoVoltage <> Source.MtrCtrEr.LoVoltage Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrCtrEr.HiVoltage <> Source.MtrCtrEr.HiVoltage Then Return 0
        If CommonClass.SEED(ID - 1).MSet.MtrCtrEr.Current <> Source.MtrCtrEr.Current Then Return 0

        ' This is reached only after every check has passed, and the 1 converts to True.
        Return 1

    End Function

    ''' <summary>
    ''' Turns a byte buffer into text by calling GetPacketString and storing the result in the
    ''' caller's variable. It is written as a Sub with a ByRef output instead of a Function, so
    ''' callers pass the target string in.
    ''' </summary>
    Public Sub BytesToString(BytesData() As Byte, ByRef Str As String)
        ' Whatever GetPacketString returns, including for an empty buffer, replaces the caller's
        ' previous Str value.
        Str = GetPacketString(BytesData)
    End Sub

End Class
