' Builds a printable text listing of one device's stored settings into the form-level SetText
' string array, one element per output line. Three blocks may appear: fixed device information,
' basic settings and motor settings. Each is added only when its print flag (FixedParamPrint,
' BasicParamPrint, MotorParamPrint) is True, and the blocks are separated by an empty line. The
' motor block is never printed for model codes 7 and 8. All values come from SEED(Id - 1), so Id
' is a one-based device number. ModelName(Id - 1) and the motor control mode decide which lines
' appear and which lookup table turns a stored value into text.
Option Strict Off
Option Explicit On
Imports System
Imports System.Math
Imports System.Threading
Imports System.ComponentModel.BackgroundWorker
Imports System.Management


Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Id is an Object, so Id - 1, Id.ToString and CInt(Id) are resolved at run time and Id must
    ''' hold something convertible to a number. The counter i always equals the number of lines in
    ''' SetText. Every line is appended the same way: increment i, grow the array with ReDim
    ''' Preserve to upper bound i - 1, then fill the new last slot.
    ''' </summary>
    Private Function SetPrintOutSetupPrm(ByVal Id As Object) As Integer
        Dim i As Integer
        Dim s As Integer
        Dim item As String
        Dim ItemLen As Integer
        Dim Index As Integer
        Dim dmy1, dmy2 As Integer
        Dim CErrList() As String
        ' The IO number list is used later to turn fast-stop IO and overtravel input codes into
        ' text. Models 7 and 8 use IoNoMS and every other code uses IoNoSEED3. The list is only
        ' read in the branches taken for models other than 2.
        Select Case ModelName(Id - 1)
            Case 7, 8 'Seed4P
                CErrList = BasicConfig.IoNoMS
            Case Else
                CErrList = BasicConfig.IoNoSEED3
        End Select
        Dim ErSendList() As String
        ' This error-send text table has three variants: model 2, models 7 and 8, and all other
        ' codes. It is indexed only through GetErSendCodeToIndex in the error-send part below.
        Select Case ModelName(Id - 1)
            Case 2 'Seed2
                ErSendList = BasicConfig.ErSendSEED2
            Case 7, 8 'Seed4P
                ErSendList = BasicConfig.ErSendMS
            Case Else
                ErSendList = BasicConfig.ErSendSEED3
        End Select

        'get current motor driver mode
        s = SEED(Id - 1).FSet.MtrCtrlType.Mode


        i = 0
        ' ReDim Preserve with upper bound -1 leaves a zero-length array. This drops any lines left
        ' from an earlier call, so the listing always starts empty with i = 0.
        ReDim Preserve SetText(i - 1)
        If (FixedParamPrint = True) Then
            i += 1
            ReDim Preserve SetText(i - 1)
            ' The "ID:" marker in the title template is replaced by the device number while
            ' keeping the template's length. Example: template length 20, Index 5, Id 12: the
            ' prefix takes 8 characters and itemLen = 20 - (5 + 3 + 2) = 10. Substring(9, 10) then
            ' gives 20 characters in all: the character after "ID:" and the last character are
            ' overwritten. If Id has more digits than the template has room for after the marker,
            ' itemLen goes negative and Substring throws.
            Index = FixedPrmTitle__.IndexOf("ID:")
            ' When the template has no "ID:", the new slot is left as Nothing rather than holding
            ' the title.
            If (Index <> -1) Then
                SetText(i - 1) = FixedPrmTitle__.Substring(0, Index + 3)
                item = Id.ToString
                itemLen = (FixedPrmTitle__.Length - (Index + 3 + item.Length))
                SetText(i - 1) += item + FixedPrmTitle__.Substring(Index + 4, itemLen)
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmModel__ & SEED(Id - 1).FSet.Model
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmSeril__ & FixedInfo.GetSerialString(Id)
            i += 1
            ReDim Preserve SetText(i - 1)
            ' The firmware version is converted to hex text and passed through PadZeroM with width
            ' 10. The editor version on the next line gets the same treatment.
            SetText(i - 1) = FixedPrmFVers__ & PadZeroM(Hex(SEED(Id - 1).FSet.FirmVer.Ver), 10)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmEVers__ & PadZeroM(Hex(SEED(Id - 1).FSet.EditorVer.Ver), 10)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmMtTyp__ & SEED(Id - 1).FSet.MtrType.Type.ToString
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmMtVol__ & SEED(Id - 1).FSet.MtrType.Voltage.ToString + " " + uMTVolt
            i += 1
            ReDim Preserve SetText(i - 1)
            ' The Motor and Feadback tables are indexed directly by the stored mode values. Unlike
            ' the code lookups in the basic block, there is no fallback for an out-of-range value.
            SetText(i - 1) = FixedPrmMtMod__ & FixedInfo.Motor()(SEED(Id - 1).FSet.MtrCtrlType.Mode)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmMtFbk__ & FixedInfo.Feadback()(SEED(Id - 1).FSet.MtrCtrlType.FeadbackMode)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmMCuDr__ & SEED(Id - 1).FSet.MtrCur.MaxDriver.ToString
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmMCuRs__ & SEED(Id - 1).FSet.MtrCur.MaxMotor.ToString
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmMCuMx__ & SEED(Id - 1).FSet.MtrCur.MaxADRate.ToString
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmPCuMx__ & SEED(Id - 1).FSet.MtrPk.Current.ToString
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmPCuTm__ & SEED(Id - 1).FSet.MtrPk.Time.ToString() + " " + umsTime
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmMDvid__ & SEED(Id - 1).FSet.MtrEnc.Pulse.ToString() + " " + uPLen__
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = FixedPrmEDvid__ & SEED(Id - 1).FSet.MtrEnc.MaxSpeed.ToString() + " " + uPLen__
        End If

        If (BasicParamPrint = True) Then
            ' The blank separator is added only when earlier lines exist, so the listing never
            ' begins with an empty line.
            If (i <> 0) Then
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = ""
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            Index = BasicPrmTitle__.IndexOf("ID:")
            If (Index <> -1) Then
                SetText(i - 1) = BasicPrmTitle__.Substring(0, Index + 3)
                item = Id.ToString
                itemLen = (BasicPrmTitle__.Length - (Index + 3 + item.Length))
                SetText(i - 1) += item + BasicPrmTitle__.Substring(Index + 4, itemLen)
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmExtCmTl()
            i += 1
            ReDim Preserve SetText(i - 1)
            ' RespMd and the four stop and control settings below index FstpEnable directly as
            ' positions, not as codes.
            SetText(i - 1) = BasicPrmRespM__ & BasicConfig.FstpEnable()(SEED(Id - 1).BSet.RespMd)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmEStpM__ & BasicConfig.FstpEnable()(SEED(Id - 1).BSet.StpMd.Motor)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmEStpS__ & BasicConfig.FstpEnable()(SEED(Id - 1).BSet.StpMd.Script)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmEMtCm__ & BasicConfig.FstpEnable()(SEED(Id - 1).BSet.MtCtrSt.Motor)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmEIOCm__ & BasicConfig.FstpEnable()(SEED(Id - 1).BSet.MtCtrSt.IO)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmErSetTl()
            i += 1
            ReDim Preserve SetText(i - 1)
            Dim EC As Integer
            Dim EF As Integer
            ' FstpMd.Mode is a code, not a position. GetIndexFromCode finds where the code sits in
            ' FstpEnable, and a result of -1 (not found) falls back to entry 0, so an unknown code
            ' prints the first entry instead of failing.
            EC = SEED(Id - 1).BSet.FstpMd.Mode
            EF = BasicConfig.GetIndexFromCode(BasicConfig.FstpEnable(), EC)
            If (EF = -1) Then EF = 0
            SetText(i - 1) = BasicPrmEFStp__ & BasicConfig.FstpEnable()(EF)
            i += 1
            ReDim Preserve SetText(i - 1)
            ' Model 2 packs two IO settings into the nibbles of IOSet and prints them on one line.
            ' For example, &H31 prints IoBit(3) after stHi___ and IoBit(1) after stLo___.
            If ModelName(Id - 1) = 2 Then
                SetText(i - 1) = BasicPrmEFSIO__ & stHi___ & IoBit((SEED(Id - 1).BSet.FstpMd.IOSet And &HF0) >> 4) + " " + stLo___ & IoBit(SEED(Id - 1).BSet.FstpMd.IOSet And &HF)

            Else
                ' Other models map IONo through CErrList with the same fallback to entry 0. They
                ' then add a second line with the IO logic from IOHL, so this part yields two
                ' lines instead of one.
                EF = SEED(Id - 1).BSet.FstpMd.IONo
                EF = BasicConfig.GetIndexFromCode(CErrList, EF)
                If (EF = -1) Then EF = 0
                SetText(i - 1) = BasicPrmIONo___ & CErrList(EF)
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmIOLg___ + BasicConfig.IOHL(SEED(Id - 1).BSet.FstpMd.IOSet)
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            ' ResetMode is also a code looked up in FstpEnable, falling back to entry 0 when not
            ' found.
            EC = SEED(Id - 1).BSet.FstpMd.ResetMode
            EF = BasicConfig.GetIndexFromCode(BasicConfig.FstpEnable(), EC)
            If (EF = -1) Then EF = 0
            SetText(i - 1) = BasicPrmIORst__ & BasicConfig.FstpEnable()(EF)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = ParamSeparator_
            '-----------------------
            dmy1 = 0
            ' Each ErrSnd byte is read as two nibbles: the low nibble chooses the send action and
            ' the high nibble holds a script number. dmy2 keeps the latest high nibble, and dmy1
            ' collects the script number printed after the four fields.
            dmy2 = (SEED(Id - 1).BSet.ErrSnd.Temperature And &HF0) >> 4
            EF = SEED(Id - 1).BSet.ErrSnd.Temperature And &HF
            i += 1
            ReDim Preserve SetText(i - 1)
            ' Low nibble 1 or 2 converts only that nibble to a table index and takes the high
            ' nibble as the script number. Any other low nibble passes the whole byte to
            ' GetErSendCodeToIndex.
            If ((EF = 1) Or (EF = 2)) Then
                SetText(i - 1) = BasicPrmErTmp__ & ErSendList(BasicConfig.GetErSendCodeToIndex(CInt(Id), EF))
                ' Example: Temperature = &H31 gives EF = 1 and dmy2 = 3, so the line uses code 1
                ' and dmy1 becomes 3.
                dmy1 = dmy2
            Else
                SetText(i - 1) = BasicPrmErTmp__ & ErSendList(BasicConfig.GetErSendCodeToIndex(CInt(Id), SEED(Id - 1).BSet.ErrSnd.Temperature))
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            ' dmy2 is refreshed only while no script number has been taken. dmy1 therefore ends as
            ' the high nibble of the first field, in the order Temperature, Motor, OT, Voltage,
            ' whose low nibble is 1 or 2 and whose high nibble is nonzero.
            If (dmy1 = 0) Then
                dmy2 = (SEED(Id - 1).BSet.ErrSnd.Motor And &HF0) >> 4
            End If
            EF = SEED(Id - 1).BSet.ErrSnd.Motor And &HF
            If ((EF = 1) Or (EF = 2)) Then
                SetText(i - 1) = BasicPrmErMtr__ & ErSendList(BasicConfig.GetErSendCodeToIndex(CInt(Id), EF))
                dmy1 = dmy2
            Else
                SetText(i - 1) = BasicPrmErMtr__ & ErSendList(BasicConfig.GetErSendCodeToIndex(CInt(Id), SEED(Id - 1).BSet.ErrSnd.Motor))
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            If (dmy1 = 0) Then
                dmy2 = (SEED(Id - 1).BSet.ErrSnd.OT And &HF0) >> 4
            End If
            EF = SEED(Id - 1).BSet.ErrSnd.OT And &HF
            If ((EF = 1) Or (EF = 2)) Then
                SetText(i - 1) = BasicPrmErOT___ & ErSendList(BasicConfig.GetErSendCodeToIndex(CInt(Id), EF))
                dmy1 = dmy2
            Else
                SetText(i - 1) = BasicPrmErOT___ & ErSendList(BasicConfig.GetErSendCodeToIndex(CInt(Id), SEED(Id - 1).BSet.ErrSnd.OT))
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            If (dmy1 = 0) Then
                dmy2 = (SEED(Id - 1).BSet.ErrSnd.Voltage And &HF0) >> 4
            End If
            EF = SEED(Id - 1).BSet.ErrSnd.Voltage And &HF
            If ((EF = 1) Or (EF = 2)) Then
                SetText(i - 1) = BasicPrmErVol__ & ErSendList(BasicConfig.GetErSendCodeToIndex(CInt(Id), EF))
                dmy1 = dmy2
            Else
                SetText(i - 1) = BasicPrmErVol__ & ErSendList(BasicConfig.GetErSendCodeToIndex(CInt(Id), SEED(Id - 1).BSet.ErrSnd.Voltage))
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            ' dmy1 indexes ErrScript and stays 0 when no field qualified. Example: Temperature
            ' &H02 and Motor &H41 leave dmy1 = 4 after the Motor field, and this line prints
            ' ErrScript()(4).
            SetText(i - 1) = BasicPrmErScr__ & BasicConfig.ErrScript()(dmy1)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = ParamSeparator_
            '------------------
            i += 1
            ReDim Preserve SetText(i - 1)
            ' OvrMd.Mode indexes FstpEnable directly as a position.
            SetText(i - 1) = BasicPrmOvrTr__ & BasicConfig.FstpEnable()(SEED(Id - 1).BSet.OvrMd.Mode)
            ' Model 2 splits the Org and OT bytes into high and low nibbles, like FstpMd.IOSet.
            ' Other models look both up as codes in CErrList with fallback 0 and add an IO logic
            ' line.
            If ModelName(Id - 1) = 2 Then
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmOvrTM__ + stHi___ & IoBit((SEED(Id - 1).BSet.OvrMd.Org And &HF0) >> 4) + " " + stLo___ & IoBit(SEED(Id - 1).BSet.OvrMd.Org And &HF)
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmOvrTP__ + stHi___ & IoBit((SEED(Id - 1).BSet.OvrMd.OT And &HF0) >> 4) + " " + stLo___ & IoBit(SEED(Id - 1).BSet.OvrMd.OT And &HF)
            Else
                i += 1
                ReDim Preserve SetText(i - 1)
                EC = SEED(Id - 1).BSet.OvrMd.Org
                EF = BasicConfig.GetIndexFromCode(CErrList, EC)
                If (EF = -1) Then EF = 0
                SetText(i - 1) = BasicPrmOvrTMNo() & CErrList(EF)
                i += 1
                ReDim Preserve SetText(i - 1)
                EC = SEED(Id - 1).BSet.OvrMd.OT
                EF = BasicConfig.GetIndexFromCode(CErrList, EC)
                If (EF = -1) Then EF = 0
                SetText(i - 1) = BasicPrmOvrTPNo() & CErrList(EF)
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmIOLg___ + BasicConfig.IOHL(SEED(Id - 1).BSet.OvrMd.IOSet)
            End If
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmScrStTl()
            i += 1
            ReDim Preserve SetText(i - 1)
            ' AutoStart is used directly as a position in the ScrMd table.
            SetText(i - 1) = BasicPrmAutSt__ & BasicConfig.ScrMd()(SEED(Id - 1).BSet.MtCtrSt.AutoStart)

            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmEnScT__()

            i += 1
            ReDim Preserve SetText(i - 1)
            ' This row starts with the spacer and gets one two-character cell per script-run bit,
            ' so each bit keeps a fixed column.
            SetText(i - 1) = ParamTtlSpacer_
            Dim source As Integer
            source = 1
            ' dmy2 is reused as the loop counter, since its nibble meaning ended at the script
            ' line above. source walks the bit masks 1, 2, 4 up to 128. Example: ScriptRun = &H05
            ' yields "o   o " followed by ten spaces.
            For dmy2 = 0 To 7
                If (SEED(Id - 1).BSet.MtCtrSt.ScriptRun And source) = 0 Then
                    SetText(i - 1) += "  "
                Else
                    SetText(i - 1) += "o "
                End If
                source = source << 1
            Next
            ' Any nonzero PointGo adds a ninth cell after the eight script bits.
            If (SEED(Id - 1).BSet.MtCtrSt.PointGo <> 0) Then SetText(i - 1) += "  o"
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmStdIOTl()
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmIOSetTl()
            i += 1
            ReDim Preserve SetText(i - 1)
            ' Each of the four standard IO channel settings indexes the IOSet table directly.
            SetText(i - 1) = BasicPrmIO0____ & BasicConfig.IOSet()(SEED(Id - 1).BSet.IOMd.Ch1)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmIO1____ & BasicConfig.IOSet()(SEED(Id - 1).BSet.IOMd.Ch2)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmIO2____ & BasicConfig.IOSet()(SEED(Id - 1).BSet.IOMd.Ch3)
            i += 1
            ReDim Preserve SetText(i - 1)
            SetText(i - 1) = BasicPrmIO3____ & BasicConfig.IOSet()(SEED(Id - 1).BSet.IOMd.Ch4)
            ' Only model codes 2, 7 and 8 print the AD channel section.
            If ModelName(Id - 1) = 2 Or ModelName(Id - 1) = 7 Or ModelName(Id - 1) = 8 Then
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmADSetTl()
                ' Within the AD section, models 7 and 8 also print AD0 and AD1. Model 2 prints
                ' only the AD2 and AD3 lines.
                If ModelName(Id - 1) = 7 Or ModelName(Id - 1) = 8 Then 'SEED4P
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = BasicPrmAD0____ & BasicConfig.IOSet()(SEED(Id - 1).BSet.ADMd.Ch1)
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = BasicPrmAD1____ & BasicConfig.IOSet()(SEED(Id - 1).BSet.ADMd.Ch2)
                End If
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmAD2____ & BasicConfig.IOSet()(SEED(Id - 1).BSet.ADMd.Ch3)
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmAD3____ & BasicConfig.IOSet()(SEED(Id - 1).BSet.ADMd.Ch4)
            End If
            ' Expansion IO banks are printed only for models 7 and 8, with each bank setting
            ' indexing BankIO directly.
            If ModelName(Id - 1) = 7 Or ModelName(Id - 1) = 8 Then 'SEED4P
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmExpIOTl()

                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmExBk1__ & BasicConfig.BankIO()(SEED(Id - 1).BSet.ExIoMd.Bnk1)
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmExBk2__ & BasicConfig.BankIO()(SEED(Id - 1).BSet.ExIoMd.Bnk2)
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmExBk3__ & BasicConfig.BankIO()(SEED(Id - 1).BSet.ExIoMd.Bnk3)
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = BasicPrmExBk4__ & BasicConfig.BankIO()(SEED(Id - 1).BSet.ExIoMd.Bnk4)

            End If
        End If

        ' The whole motor block is skipped for model codes 7 and 8, even when MotorParamPrint is
        ' True.
        If ModelName(Id - 1) <> 7 And ModelName(Id - 1) <> 8 Then 'SEED4P
            If (MotorParamPrint = True) Then
                If (i <> 0) Then
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = ""
                End If
                i += 1
                ReDim Preserve SetText(i - 1)
                ' The motor title uses the same ID substitution and has the same length
                ' precondition as the fixed-information title.
                Index = MotorPrmTitle__.IndexOf("ID:")
                If (Index <> -1) Then
                    SetText(i - 1) = MotorPrmTitle__.Substring(0, Index + 3)
                    item = Id.ToString
                    itemLen = (MotorPrmTitle__.Length - (Index + 3 + item.Length))
                    SetText(i - 1) += item + MotorPrmTitle__.Substring(Index + 4, itemLen)
                End If
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmSetupTl()
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmMxCur__ & SEED(Id - 1).MSet.Curst.CurLmt.ToString + " " + uPercnt
                ' Models 3 to 6 outside modes 3 and 4 print the current-down value. Every other
                ' case prints IDG3.SwThr under the switching-threshold label instead: model 2, any
                ' other model code, or mode 3 or 4.
                If ((ModelName(Id - 1) = 3 Or ModelName(Id - 1) = 4 Or ModelName(Id - 1) = 5 Or ModelName(Id - 1) = 6) And _
                    s <> 3 And s <> 4) Then
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmCurDn__ & SEED(Id - 1).MSet.Curst.CurDwn.ToString + " " + uPercnt

                Else
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmSwThr__ & SEED(Id - 1).MSet.IDG3.SwThr.ToString + " " + uPercnt
                End If
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmMxVel__ & SEED(Id - 1).MSet.SpdLmt.ToString + " " + uPPS___
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = ParamSeparator_
                ' There are three outcomes here. Models 3 to 6 outside modes 3 and 4 get four CPS3
                ' lines, and models 3 to 6 in modes 3 or 4 get three gain lines. Any other model
                ' gets nothing between the separator and the in-position line.
                If ((ModelName(Id - 1) = 3 Or ModelName(Id - 1) = 4 Or ModelName(Id - 1) = 5 Or ModelName(Id - 1) = 6) And _
                     s <> 3 And s <> 4) Then
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmCurCERA() & SEED(Id - 1).MSet.CPS3.CERateA.ToString
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmCurCERB() & SEED(Id - 1).MSet.CPS3.CERateB.ToString
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmCurCEDS() & SEED(Id - 1).MSet.CPS3.CEDiffSpeed.ToString
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmCurOC__ & SEED(Id - 1).MSet.CPS3.OC.ToString

                Else
                    If ((ModelName(Id - 1) = 3 Or ModelName(Id - 1) = 4 Or ModelName(Id - 1) = 5 Or ModelName(Id - 1) = 6) And _
                        (s = 3 Or s = 4)) Then
                        i += 1
                        ReDim Preserve SetText(i - 1)
                        SetText(i - 1) = MotorPrmPGain__ & SEED(Id - 1).MSet.GMS3.SpeedGain.ToString
                        i += 1
                        ReDim Preserve SetText(i - 1)
                        SetText(i - 1) = MotorPrmIGain__ & SEED(Id - 1).MSet.IDG3.IGain.ToString
                        i += 1
                        ReDim Preserve SetText(i - 1)
                        SetText(i - 1) = MotorPrmDGain__ & SEED(Id - 1).MSet.IDG3.DGain.ToString
                    End If
                End If
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmInpos__ & SEED(Id - 1).MSet.Inp.ToString + " " + uPLen__
                ' Outside modes 3 and 4, the accel/decel line is printed, and the start velocity
                ' source depends on the model: Gain.Proportion for model 2 and GMS3.StartRate for
                ' models 3 to 6. Other models get only the accel/decel line.
                If (s <> 3 And s <> 4) Then
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmADCel__ & SEED(Id - 1).MSet.AR.Acc.ToString + "  " & SEED(Id - 1).MSet.AR.Dec.ToString + " " + uPPSPS_
                    If (ModelName(Id - 1) = 2) Then
                        i += 1
                        ReDim Preserve SetText(i - 1)
                        SetText(i - 1) = MotorPrmStVel__ & SEED(Id - 1).MSet.Gain.Proportion.ToString + " " + uPPS___
                    Else
                        If (ModelName(Id - 1) = 3 Or ModelName(Id - 1) = 4 Or ModelName(Id - 1) = 5 Or ModelName(Id - 1) = 6) Then
                            i += 1
                            ReDim Preserve SetText(i - 1)
                            SetText(i - 1) = MotorPrmStVel__ & SEED(Id - 1).MSet.GMS3.StartRate.ToString + " " + uPPS___

                        End If
                    End If
                Else
                    ' This test always holds here, since this is the Else of s <> 3 And s <> 4.
                    ' Model 2 prints accel/decel, proportional gain and punch. Gain.Proportion,
                    ' shown as start velocity in other modes, appears under the gain label here.
                    If (s = 3 Or s = 4) Then
                        If (ModelName(Id - 1) = 2) Then
                            i += 1
                            ReDim Preserve SetText(i - 1)
                            SetText(i - 1) = MotorPrmADCel__ & SEED(Id - 1).MSet.AR.Acc.ToString + "  " & SEED(Id - 1).MSet.AR.Dec.ToString + " " + uPPSPS_
                            i += 1
                            ReDim Preserve SetText(i - 1)
                            SetText(i - 1) = MotorPrmPGain__ & SEED(Id - 1).MSet.Gain.Proportion.ToString
                            i += 1
                            ReDim Preserve SetText(i - 1)
                            SetText(i - 1) = MotorPrmPunch__ & SEED(Id - 1).MSet.Gain.Punch.ToString + " " + uPunch_

                        Else

                            ' In modes 3 and 4, models 3 to 6 print GMS3.StartRate under the punch
                            ' label with the uPunch_ unit. This is the same field shown as start
                            ' velocity outside these modes.
                            If (ModelName(Id - 1) = 3 Or ModelName(Id - 1) = 4 Or ModelName(Id - 1) = 5 Or ModelName(Id - 1) = 6) Then

                                i += 1
                                ReDim Preserve SetText(i - 1)
                                SetText(i - 1) = MotorPrmADCel__ & SEED(Id - 1).MSet.AR.Acc.ToString + "  " & SEED(Id - 1).MSet.AR.Dec.ToString + " " + uPPSPS_
                                i += 1
                                ReDim Preserve SetText(i - 1)
                                SetText(i - 1) = MotorPrmPunch__ & SEED(Id - 1).MSet.GMS3.StartRate.ToString + " " + uPunch_


                            End If
                        End If
                    End If
                End If
                ' The continue rate is printed only for models 3 to 6, in every mode.
                If (ModelName(Id - 1) = 3 Or ModelName(Id - 1) = 4 Or ModelName(Id - 1) = 5 Or ModelName(Id - 1) = 6) Then
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmCont___ & SEED(Id - 1).MSet.GMS3.ContinueRate.ToString + " " + uPercnt
                End If
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = ParamSeparator_

                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmLmtPl__ & SEED(Id - 1).MSet.CwLmt.ToString + " " + uPLen__
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmLmtMn__ & SEED(Id - 1).MSet.CcwLmt.ToString + " " + uPLen__
                ' Models 3 to 6 outside modes 3 and 4 print the micro-step resolution value. Every
                ' other case prints only the fixed text from MotorPrmRoTat__, with no device
                ' value.
                If ((ModelName(Id - 1) = 3 Or ModelName(Id - 1) = 4 Or ModelName(Id - 1) = 5 Or ModelName(Id - 1) = 6) And _
                    s <> 3 And s <> 4) Then
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmPlsDv__ & SEED(Id - 1).MSet.MtrReso.MicroStepResolution.ToString
                Else
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmRoTat__()
                End If
                i += 1
                ReDim Preserve SetText(i - 1)
                ' The motor and encoder directions share one line, and each stored direction value
                ' indexes the stCW___ table directly.
                SetText(i - 1) = MotorPrmRotWs__ & stMtr__() + " " + stCW___()(SEED(Id - 1).MSet.MtrReso.MotorDirection) + "  " & stEnc__() + " " + stCW___()(SEED(Id - 1).MSet.MtrReso.EncoderDirection)
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmErSetTl()
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmErEncTm & SEED(Id - 1).MSet.MtrErSt.TimeOut.ToString + " " + umsTime
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmErMgn__ & SEED(Id - 1).MSet.MtrErSt.Torelance.ToString + " " + uPLen__
                i += 1
                ReDim Preserve SetText(i - 1)
                SetText(i - 1) = MotorPrmErTemp_ & SEED(Id - 1).MSet.MtrCtrEr.Temprature.ToString + " " + uCDgree()
                i += 1
                ReDim Preserve SetText(i - 1)
                ' The voltage error limits print as a range, low value, " - ", then high value,
                ' followed by the uVolt__ unit.
                SetText(i - 1) = MotorPrmErVol__ & SEED(Id - 1).MSet.MtrCtrEr.LoVoltage.ToString + " - " + SEED(Id - 1).MSet.MtrCtrEr.HiVoltage.ToString + " " + uVolt__
                ' The current error line is added only for models 3 to 6, and it is the last line
                ' written for those models.
                If (ModelName(Id - 1) = 3 Or ModelName(Id - 1) = 4 Or ModelName(Id - 1) = 5 Or ModelName(Id - 1) = 6) Then
                    i += 1
                    ReDim Preserve SetText(i - 1)
                    SetText(i - 1) = MotorPrmErCur__ & SEED(Id - 1).MSet.MtrCtrEr.Current.ToString
                End If
            End If
        End If
    End Function


End Class
