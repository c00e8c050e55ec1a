' Supplies the wording used when printing the basic-parameter and motor-parameter sheets, and
' handles the Help menu actions of this editor form. Each getter reads CommonClass.DisplayLanguge
' at the moment it is called and returns its _J-suffixed member when that value is 0, or its
' _E-suffixed member otherwise, so nothing is cached. The help handlers find a PDF, open it with
' Process.Start, and show a warning through MessageBx when the file is not found. The
' operation-manual handler relies on FileSearch, which searches under CurrentFolder and returns
' the newest match.
Option Explicit On
Imports NumericUpDownNoHw
Imports System.IO

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

#Region "Constants"
#End Region
    '2.0.0 現在実行中のディレクトリパス

#Region "印字対応定数"
    '=========================================================================================
    'アプリケーションフォーム
    'frmGunAllBasicPrm
    '基本パラメータ
    '＜日本語表示用＞

    '＜英語表示用＞
    '=========================================================================================
    'アプリケーションフォーム
    'frmGunAllMotorPrm

    '＜日本語表示用＞

    '＜英語表示用＞

#End Region
#Region "言語取得"
    '印字言語取得
    Public Function BasicPrmEIOCm__() As String                                       '*****No171*****
        ' Every getter in this region tests only for 0. A DisplayLanguge of 0 yields the _J
        ' member, and any other value, such as 1, 2 or -1, yields the _E member; the constants
        ' region labels these as its Japanese-display and English-display groups. The setting is
        ' read on each call, so a caller that switches the language and then rebuilds a printout
        ' gets the new wording with no reset step here.
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            ' The result is set by assigning to the function name, then execution falls through to
            ' End Function. Both branches assign, so the return value is whatever the chosen
            ' member holds, including Nothing if that member was never set.
            BasicPrmEIOCm__ = BasicPrmEIOCm___J
        Else
            BasicPrmEIOCm__ = BasicPrmEIOCm___E
        End If
    End Function
    Public Function BasicPrmErSetTl() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmErSetTl = BasicPrmErSetTl_J
        Else
            BasicPrmErSetTl = BasicPrmErSetTl_E
        End If
    End Function
    Public Function BasicPrmEFStp__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmEFStp__ = BasicPrmEFStp___J
        Else
            BasicPrmEFStp__ = BasicPrmEFStp___E
        End If
    End Function
    Public Function BasicPrmEFSIO__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmEFSIO__ = BasicPrmEFSIO___J
        Else
            BasicPrmEFSIO__ = BasicPrmEFSIO___E
        End If
    End Function
    Public Function BasicPrmIORst__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmIORst__ = BasicPrmIORst___J
        Else
            BasicPrmIORst__ = BasicPrmIORst___E
        End If
    End Function
    Public Function BasicPrmIONo___() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmIONo___ = BasicPrmIONo____J
        Else
            BasicPrmIONo___ = BasicPrmIONo____E
        End If
    End Function
    Public Function BasicPrmIOLg___() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmIOLg___ = BasicPrmIOLg____J
        Else
            BasicPrmIOLg___ = BasicPrmIOLg____E
        End If
    End Function
    ''' <summary>
    ''' The error-related getters from here onward use the same two-way choice. Each getter names
    ''' both its _J and _E member, so a new label needs both members declared, or this code will not
    ''' compile.
    ''' </summary>
    Public Function BasicPrmErTmp__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmErTmp__ = BasicPrmErTmp___J
        Else
            BasicPrmErTmp__ = BasicPrmErTmp___E
        End If
    End Function
    Public Function BasicPrmErMtr__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmErMtr__ = BasicPrmErMtr___J
        Else
            BasicPrmErMtr__ = BasicPrmErMtr___E
        End If
    End Function
    Public Function BasicPrmErOT___() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmErOT___ = BasicPrmErOT____J
        Else
            BasicPrmErOT___ = BasicPrmErOT____E
        End If
    End Function
    Public Function BasicPrmErVol__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmErVol__ = BasicPrmErVol___J
        Else
            BasicPrmErVol__ = BasicPrmErVol___E
        End If
    End Function
    Public Function BasicPrmErScr__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmErScr__ = BasicPrmErScr___J
        Else
            BasicPrmErScr__ = BasicPrmErScr___E
        End If
    End Function
    Public Function BasicPrmOvrTr__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmOvrTr__ = BasicPrmOvrTr___J
        Else
            BasicPrmOvrTr__ = BasicPrmOvrTr___E
        End If
    End Function
    Public Function BasicPrmOvrTM__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmOvrTM__ = BasicPrmOvrTM___J
        Else
            BasicPrmOvrTM__ = BasicPrmOvrTM___E
        End If
    End Function
    Public Function BasicPrmOvrTP__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmOvrTP__ = BasicPrmOvrTP___J
        Else
            BasicPrmOvrTP__ = BasicPrmOvrTP___E
        End If
    End Function
    Public Function BasicPrmOvrTMNo() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmOvrTMNo = BasicPrmOvrTMNo_J
        Else
            BasicPrmOvrTMNo = BasicPrmOvrTMNo_E
        End If
    End Function
    Public Function BasicPrmOvrTPNo() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmOvrTPNo = BasicPrmOvrTPNo_J
        Else
            BasicPrmOvrTPNo = BasicPrmOvrTPNo_E
        End If
    End Function
    ''' <summary>
    ''' The section-title getters, such as this one and BasicPrmStdIOTl, differ from the item
    ''' getters only in which pair of members they choose between.
    ''' </summary>
    Public Function BasicPrmScrStTl() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmScrStTl = BasicPrmScrStTl_J
        Else
            BasicPrmScrStTl = BasicPrmScrStTl_E
        End If
    End Function
    Public Function BasicPrmAutSt__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmAutSt__ = BasicPrmAutSt___J
        Else
            BasicPrmAutSt__ = BasicPrmAutSt___E
        End If
    End Function
    Public Function BasicPrmEnScT__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmEnScT__ = BasicPrmEnScT___J
        Else
            BasicPrmEnScT__ = BasicPrmEnScT___E
        End If
    End Function
    Public Function BasicPrmEnScSet() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmEnScSet = BasicPrmEnScSet_J
        Else
            BasicPrmEnScSet = BasicPrmEnScSet_E
        End If
    End Function
    Public Function BasicPrmStdIOTl() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmStdIOTl = BasicPrmStdIOTl_J
        Else
            BasicPrmStdIOTl = BasicPrmStdIOTl_E
        End If
    End Function
    Public Function BasicPrmIOSetTl() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmIOSetTl = BasicPrmIOSetTl_J
        Else
            BasicPrmIOSetTl = BasicPrmIOSetTl_E
        End If
    End Function
    ''' <summary>
    ''' The IO slots are four separate getters, IO0 to IO3, with the index built into the name
    ''' rather than looked up in an array. Another slot would need its own getter and its own _J/_E
    ''' pair.
    ''' </summary>
    Public Function BasicPrmIO0____() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmIO0____ = BasicPrmIO0_____J
        Else
            BasicPrmIO0____ = BasicPrmIO0_____E
        End If
    End Function
    Public Function BasicPrmIO1____() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmIO1____ = BasicPrmIO1_____J
        Else
            BasicPrmIO1____ = BasicPrmIO1_____E
        End If
    End Function
    Public Function BasicPrmIO2____() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmIO2____ = BasicPrmIO2_____J
        Else
            BasicPrmIO2____ = BasicPrmIO2_____E
        End If
    End Function
    Public Function BasicPrmIO3____() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmIO3____ = BasicPrmIO3_____J
        Else
            BasicPrmIO3____ = BasicPrmIO3_____E
        End If
    End Function
    Public Function BasicPrmADSetTl() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmADSetTl = BasicPrmADSetTl_J
        Else
            BasicPrmADSetTl = BasicPrmADSetTl_E
        End If
    End Function
    ''' <summary>
    ''' The AD getters repeat the IO pattern for indexes 0 to 3, one named getter per index.
    ''' </summary>
    Public Function BasicPrmAD0____() As String '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmAD0____ = BasicPrmAD0_____J
        Else
            BasicPrmAD0____ = BasicPrmAD0_____E
        End If
    End Function

    Public Function BasicPrmAD1____() As String '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmAD1____ = BasicPrmAD1_____J
        Else
            BasicPrmAD1____ = BasicPrmAD1_____E
        End If
    End Function

    Public Function BasicPrmAD2____() As String '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmAD2____ = BasicPrmAD2_____J
        Else
            BasicPrmAD2____ = BasicPrmAD2_____E
        End If
    End Function

    Public Function BasicPrmAD3____() As String '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmAD3____ = BasicPrmAD3_____J
        Else
            BasicPrmAD3____ = BasicPrmAD3_____E
        End If
    End Function
    Public Function BasicPrmExpIOTl() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmExpIOTl = BasicPrmExpIOTl_J
        Else
            BasicPrmExpIOTl = BasicPrmExpIOTl_E
        End If
    End Function
    ''' <summary>
    ''' The ExBk getters are numbered 1 to 4 while the IO and AD getters start at 0. Each is a
    ''' separately named member, so no index arithmetic links these groups.
    ''' </summary>
    Public Function BasicPrmExBk1__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmExBk1__ = BasicPrmExBk1___J
        Else
            BasicPrmExBk1__ = BasicPrmExBk1___E
        End If
    End Function
    Public Function BasicPrmExBk2__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmExBk2__ = BasicPrmExBk2___J
        Else
            BasicPrmExBk2__ = BasicPrmExBk2___E
        End If
    End Function
    Public Function BasicPrmExBk3__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmExBk3__ = BasicPrmExBk3___J
        Else
            BasicPrmExBk3__ = BasicPrmExBk3___E
        End If
    End Function
    Public Function BasicPrmExBk4__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            BasicPrmExBk4__ = BasicPrmExBk4___J
        Else
            BasicPrmExBk4__ = BasicPrmExBk4___E
        End If
    End Function

    ''' <summary>
    ''' The motor-parameter getters start here and match the frmGunAllMotorPrm group in the
    ''' constants region. They choose their wording with the same 0-versus-other test.
    ''' </summary>
    Public Function MotorPrmTitle__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmTitle__ = MotorPrmTitle___J
        Else
            MotorPrmTitle__ = MotorPrmTitle___E
        End If
    End Function
    Public Function MotorPrmSetupTl() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmSetupTl = MotorPrmSetupTl_J
        Else
            MotorPrmSetupTl = MotorPrmSetupTl_E
        End If
    End Function
    Public Function MotorPrmMxCur__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmMxCur__ = MotorPrmMxCur___J
        Else
            MotorPrmMxCur__ = MotorPrmMxCur___E
        End If
    End Function
    Public Function MotorPrmCurDn__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmCurDn__ = MotorPrmCurDn___J
        Else
            MotorPrmCurDn__ = MotorPrmCurDn___E
        End If
    End Function
    Public Function MotorPrmSwThr__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmSwThr__ = MotorPrmSwThr___J
        Else
            MotorPrmSwThr__ = MotorPrmSwThr___E
        End If
    End Function
    Public Function MotorPrmMxVel__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmMxVel__ = MotorPrmMxVel___J
        Else
            MotorPrmMxVel__ = MotorPrmMxVel___E
        End If
    End Function
    Public Function MotorPrmCurCERA() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmCurCERA = MotorPrmCurCERA_J
        Else
            MotorPrmCurCERA = MotorPrmCurCERA_E
        End If
    End Function
    Public Function MotorPrmCurCERB() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmCurCERB = MotorPrmCurCERB_J
        Else
            MotorPrmCurCERB = MotorPrmCurCERB_E
        End If
    End Function
    Public Function MotorPrmCurCEDS() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmCurCEDS = MotorPrmCurCEDS_J
        Else
            MotorPrmCurCEDS = MotorPrmCurCEDS_E
        End If
    End Function
    Public Function MotorPrmCurOC__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmCurOC__ = MotorPrmCurOC___J
        Else
            MotorPrmCurOC__ = MotorPrmCurOC___E
        End If
    End Function
    Public Function MotorPrmIGain__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmIGain__ = MotorPrmIGain___J
        Else
            MotorPrmIGain__ = MotorPrmIGain___E
        End If
    End Function
    Public Function MotorPrmDGain__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmDGain__ = MotorPrmDGain___J
        Else
            MotorPrmDGain__ = MotorPrmDGain___E
        End If
    End Function
    Public Function MotorPrmInpos__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmInpos__ = MotorPrmInpos___J
        Else
            MotorPrmInpos__ = MotorPrmInpos___E
        End If
    End Function
    ''' <summary>
    ''' This getter follows the same selection as the other motor-parameter getters.
    ''' </summary>
    Public Function MotorPrmADCel__() As String                             '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                              '2.0.0
            MotorPrmADCel__ = MotorPrmADCel___J                             '2.0.0
        Else                                                                '2.0.0
            MotorPrmADCel__ = MotorPrmADCel___E                             '2.0.0
        End If                                                              '2.0.0
    End Function                                                            '2.0.0
    Public Function MotorPrmStVel__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmStVel__ = MotorPrmStVel___J
        Else
            MotorPrmStVel__ = MotorPrmStVel___E
        End If
    End Function
    Public Function MotorPrmPGain__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmPGain__ = MotorPrmPGain___J
        Else
            MotorPrmPGain__ = MotorPrmPGain___E
        End If
    End Function
    Public Function MotorPrmGain___() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmGain___ = MotorPrmGain____J
        Else
            MotorPrmGain___ = MotorPrmGain____E
        End If
    End Function
    Public Function MotorPrmPunch__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmPunch__ = MotorPrmPunch___J
        Else
            MotorPrmPunch__ = MotorPrmPunch___E
        End If
    End Function
    Public Function MotorPrmCont___() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmCont___ = MotorPrmCont____J
        Else
            MotorPrmCont___ = MotorPrmCont____E
        End If
    End Function
    Public Function MotorPrmLmtPl__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmLmtPl__ = MotorPrmLmtPl___J
        Else
            MotorPrmLmtPl__ = MotorPrmLmtPl___E
        End If
    End Function
    Public Function MotorPrmLmtMn__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmLmtMn__ = MotorPrmLmtMn___J
        Else
            MotorPrmLmtMn__ = MotorPrmLmtMn___E
        End If
    End Function
    Public Function MotorPrmPlsDv__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmPlsDv__ = MotorPrmPlsDv___J
        Else
            MotorPrmPlsDv__ = MotorPrmPlsDv___E
        End If
    End Function
    Public Function MotorPrmRoTat__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmRoTat__ = MotorPrmRoTat___J
        Else
            MotorPrmRoTat__ = MotorPrmRoTat___E
        End If
    End Function
    Public Function MotorPrmRotWs__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmRotWs__ = MotorPrmRotWs___J
        Else
            MotorPrmRotWs__ = MotorPrmRotWs___E
        End If
    End Function
    ''' <summary>
    ''' This heading getter introduces the motor error items that follow, from MotorPrmErEncTm
    ''' through MotorPrmErCur__.
    ''' </summary>
    Public Function MotorPrmErSetTl() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmErSetTl = MotorPrmErSetTl_J
        Else
            MotorPrmErSetTl = MotorPrmErSetTl_E
        End If
    End Function
    Public Function MotorPrmErEncTm() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmErEncTm = MotorPrmErEncTm_J
        Else
            MotorPrmErEncTm = MotorPrmErEncTm_E
        End If
    End Function
    Public Function MotorPrmErMgn__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmErMgn__ = MotorPrmErMgn___J
        Else
            MotorPrmErMgn__ = MotorPrmErMgn___E
        End If
    End Function
    Public Function MotorPrmErTemp_() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmErTemp_ = MotorPrmErTemp__J
        Else
            MotorPrmErTemp_ = MotorPrmErTemp__E
        End If
    End Function
    Public Function MotorPrmErVol__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmErVol__ = MotorPrmErVol___J
        Else
            MotorPrmErVol__ = MotorPrmErVol___E
        End If
    End Function
    Public Function MotorPrmErCur__() As String
        If CommonClass.DisplayLanguge = 0 Then                                  '2.0.0
            MotorPrmErCur__ = MotorPrmErCur___J
        Else
            MotorPrmErCur__ = MotorPrmErCur___E
        End If
    End Function
    ''' <summary>
    ''' stMtr__ and stEnc__ return single strings chosen by the same rule. The caller decides where
    ''' the string is placed.
    ''' </summary>
    Public Function stMtr__() As String                                     '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                              '2.0.0
            stMtr__ = stMtr___J                                             '2.0.0
        Else                                                                '2.0.0
            stMtr__ = stMtr___E                                             '2.0.0
        End If                                                              '2.0.0
    End Function                                                            '2.0.0
    Public Function stEnc__() As String                                     '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                              '2.0.0
            stEnc__ = stEnc___J                                             '2.0.0
        Else                                                                '2.0.0
            stEnc__ = stEnc___E                                             '2.0.0
        End If                                                              '2.0.0
    End Function                                                            '2.0.0
    ''' <summary>
    ''' Unlike the scalar getters, stCW___ and stDsEn_ return String arrays, and a caller picks an
    ''' element by index. That index is the same whichever language is active, so an element matches
    ''' across languages only if the _J and _E arrays keep their entries in the same order.
    ''' </summary>
    Public Function stCW___() As String()                                   '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                              '2.0.0
            stCW___ = stCW____J                                             '2.0.0
        Else                                                                '2.0.0
            stCW___ = stCW____E                                             '2.0.0
        End If                                                              '2.0.0
    End Function                                                            '2.0.0
    Public Function stDsEn_() As String()                                   '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                              '2.0.0
            stDsEn_ = stDsEn__J                                             '2.0.0
        Else                                                                '2.0.0
            stDsEn_ = stDsEn__E                                             '2.0.0
        End If                                                              '2.0.0
    End Function                                                            '2.0.0
    ''' <summary>
    ''' uCDgree is again a single string, chosen between its _J and _E members.
    ''' </summary>
    Public Function uCDgree() As String                                     '2.0.0
        If CommonClass.DisplayLanguge = 0 Then                              '2.0.0
            uCDgree = uCDgree_J                                             '2.0.0
        Else                                                                '2.0.0
            uCDgree = uCDgree_E                                             '2.0.0
        End If                                                              '2.0.0
    End Function                                                            '2.0.0
    Private Sub btnUnitDebug_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnitDebug.Click

    End Sub
    ''' <summary>
    ''' The startup manual is opened by a bare relative file name. File.Exists and Process.Start
    ''' resolve such names against the process working directory, not against CurrentFolder and its
    ''' subfolders, which FileSearch scans.
    ''' </summary>
    Private Sub SEEDPicselスタートアップToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CommonClass.DisplayLanguge = 0 Then
            ' File.Exists returns False rather than throwing on an invalid path or denied access.
            ' Those cases therefore also end in the warning box.
            If File.Exists("スタートアップマニュアル_SEED+Picsel_SEED3_V0.701.pdf") Then
                ' Passing a document path to Process.Start opens the file in whatever application
                ' is associated with .pdf. The handler does not wait for that application or
                ' inspect the returned process.
                Process.Start("スタートアップマニュアル_SEED+Picsel_SEED3_V0.701.pdf")
            Else
                ' String.Format puts the missing file name wherever the WRN_MSG_UNFOUND_PDF text
                ' contains {0}. TTL_HELP_FILE_UNFOUND supplies the dialog title.
                MessageBx( _
                    String.Format(WRN_MSG_UNFOUND_PDF(), "スタートアップマニュアル_SEED+Picsel_SEED3_V0.701.pdf"), _
                    TTL_HELP_FILE_UNFOUND(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ' This branch repeats the check-then-open sequence. A missing file here also ends at
            ' the warning box, before Process.Start could fail.
            If File.Exists("スタートアップマニュアル_SEED+Picsel_SEED3_V0.701.pdf") Then
                Process.Start("スタートアップマニュアル_SEED+Picsel_SEED3_V0.701.pdf")
            Else
                MessageBx( _
                    String.Format(WRN_MSG_UNFOUND_PDF(), "スタートアップマニュアル_SEED+Picsel_SEED3_V0.701.pdf"), _
                    TTL_HELP_FILE_UNFOUND(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The instruction-manual handler works like the startup-manual handler: it checks the working
    ''' directory, opens the file, or shows a warning. It does not call FileSearch, so a copy in a
    ''' subfolder is not found.
    ''' </summary>
    Private Sub SEEDPicsel取扱説明書ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CommonClass.DisplayLanguge = 0 Then
            If File.Exists("取扱説明書_SEED+Picsel_SEED3_V0.701.pdf") Then
                Process.Start("取扱説明書_SEED+Picsel_SEED3_V0.701.pdf")
            Else
                MessageBx( _
                    String.Format(WRN_MSG_UNFOUND_PDF(), "取扱説明書_SEED+Picsel_SEED3_V0.701.pdf"), _
                    TTL_HELP_FILE_UNFOUND(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            If File.Exists("取扱説明書_SEED+Picsel_SEED3_V0.701.pdf") Then
                Process.Start("取扱説明書_SEED+Picsel_SEED3_V0.701.pdf")
            Else
                MessageBx( _
                    String.Format(WRN_MSG_UNFOUND_PDF(), "取扱説明書_SEED+Picsel_SEED3_V0.701.pdf"), _
                    TTL_HELP_FILE_UNFOUND(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>バージョン情報：エディタ名とバージョンを表示する</summary>
    Private Sub SEEDEDITORのバージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SEEDEDITORのバージョン情報AToolStripMenuItem.Click
        ' The message body joins the two labels with two spaces; for example, "Editor" and "Ver A"
        ' give "Editor  Ver A". The text shows whatever the labels display at the moment of the
        ' click.
        MessageBx(lblMainTitle.Text & "  " & lblVersion.Text, TTL_ABOUT_EDITOR(), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The operation-manual handler picks a file name by language, then hands it to FileSearch.
    ''' That search covers CurrentFolder and all its subfolders, while the two handlers above look
    ''' only in the working directory.
    ''' </summary>
    Private Sub SEEDEditor操作マニュアルToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim fn As String

        ' The same rule as the label getters applies: only 0 selects the _J name.
        If CommonClass.DisplayLanguge = 0 Then
            fn = SEED_EDITOR_OPERATION_MANUAL_J
        Else
            fn = SEED_EDITOR_OPERATION_MANUAL_E
        End If

        ' FileSearch returns an empty string when nothing matches, so "" means not found. Because
        ' fn is used as a search pattern, wildcard characters in it could match several files, and
        ' FileSearch would return the newest of them.
        Dim pdfFn As String = FileSearch(fn)
        If pdfFn <> "" Then
            Process.Start(pdfFn)
            ' Leaving here keeps the warning below from appearing after a successful open.
            ' Reaching the warning means nothing matched anywhere under CurrentFolder.
            Exit Sub
        End If

        ' The warning shows the bare name fn, because no matching path exists to display.
        MessageBx( _
            String.Format(WRN_MSG_UNFOUND_PDF(), fn), _
            TTL_HELP_FILE_UNFOUND(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' FileSearch returns the full path of the most recently written file matching fn under
    ''' CurrentFolder and its subfolders, or "" if there is none. For example, a match in the root
    ''' written at time T and a match in a subfolder written at T+1h give the subfolder's path.
    ''' </summary>
    Public Function FileSearch(ByVal fn As String) As String
        ' m_files and m_infos are parallel arrays. The same index in both refers to the same file.
        Dim m_files() As String
        Dim m_infos() As FileInfo
        Dim i As Integer
        Dim max_i As Integer
        Dim max_time As DateTime
        Dim fpath As String = ""

        ' GetFiles treats fn as a search pattern, and AllDirectories makes it descend into every
        ' subfolder. A missing CurrentFolder, an unreadable subfolder, or invalid characters in fn
        ' raise an exception here that FileSearch does not catch.
        m_files = System.IO.Directory.GetFiles( _
                CurrentFolder, _
                fn, _
                System.IO.SearchOption.AllDirectories)
        ' This early return is required. With no matches, m_infos is never dimensioned, and
        ' reading m_infos(0) below would throw a NullReferenceException.
        If m_files.Length = 0 Then
            Return ""
        End If

        For i = 0 To m_files.Length - 1
            ' ReDim Preserve grows the array by one element per pass and keeps the earlier
            ' entries. After the loop, its length equals m_files.Length.
            ReDim Preserve m_infos(i)
            m_infos(i) = New FileInfo(m_files(i))
        Next i

        ' The search for the newest file is seeded with the first one, so comparisons start at
        ' index 1. With a single match, the loop is skipped and index 0 is returned.
        max_i = 0
        max_time = m_infos(0).LastWriteTime
        If m_files.Length > 1 Then
            For i = 1 To m_files.Length - 1
                ' The strict greater-than keeps the earlier index when times are equal. For times
                ' T, T+2h and T+2h at indexes 0, 1 and 2, max_i ends at 1, so among equally recent
                ' copies the winner depends on the order GetFiles listed them in.
                If m_infos(i).LastWriteTime > max_time Then
                    max_time = m_infos(i).LastWriteTime
                    max_i = i
                End If
            Next i
        End If
        ' The returned value is the full path string exactly as GetFiles produced it from
        ' CurrentFolder and the matching file's location.
        fpath = m_files(max_i)

        Return fpath
    End Function

#End Region

End Class
