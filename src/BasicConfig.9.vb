' Supplies the form's display string tables, interprets combo-box text as codes, keeps paired bit
' checkboxes from both being on, and shows which basic settings of a unit differ from a given
' parameter set. Each string getter reads EditorMain.CommonClass.DisplayLanguge and returns the
' Japanese table when it is 0 and the English table for any other value. CompBasicParam first
' calls EditorMain.GetBasicParam, then, only while FormInit is True, compares SEED(ID - 1).BSet
' field by field with Source. Each differing control is painted EditRenewBack and each matching
' one gets its normal system color. ModelName(ID - 1) = 2 selects the layout for the Fstop and
' over-run settings: bit checkboxes paired i with i + 4 (the same pairs that the ckb...Bits
' handlers keep exclusive), or whole-value combo boxes. The extended IO button copies the dialog's
' bank modes back into the four bank combos.
Option Strict Off
Option Explicit On

Imports System.Runtime.CompilerServices
Imports System.Xml.XPath
Imports NumericUpDownNoHw

Partial Public Class BasicConfig
    Inherits System.Windows.Forms.Form

    'Basic Config用構造体
    Public Structure ItemsTable
        Dim Name As String
        Dim No As Integer
    End Structure

    '基本設定項目番号
    Public Enum BasicConfigItemsNo
        ''' <summary>
        ''' Members take implicit values from 0, so FirmVer is 0, ExIo is 11 and BasicConfigItemsEnd
        ''' is 12, the number of items listed before it, which makes it usable as a count or as an
        ''' end marker.
        ''' </summary>
        FirmVer                     'ファーム Ver
        EditVer                     'Edit Ver
        ID                          'ID
        ErrRsp                      'Err Rsp
        StpMd                       'Stop Mode
        Fstp                        'Fstp
        MtCtrSt                     'Motor Ctr Start
        Ovr                         'ORマスク機能
        ErrSset                     'Err Sound設定
        Io                          'IO設定
        Ad                          'A/D設定
        ExIo
        BasicConfigItemsEnd
    End Enum

    ''' <summary>
    ''' Basic Config用各言語表示項目
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BasicConfigItems() As String()
        ' Only the value 0 picks the _J table; every other DisplayLanguge value, not just 1, falls
        ' to the _E table. The other string getters below use the same switch.
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return BasicConfigItems_J
        Else
            Return BasicConfigItems_E
        End If
    End Function


    ''' <summary>
    ''' Fstop時のIO設定項目
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IOSet() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return IOSet_J
        Else
            Return IOSet_E
        End If
    End Function

    ''' <summary>
    ''' Uses the same 0-means-Japanese switch as the documented getters, returning ScrMd_J or
    ''' ScrMd_E.
    ''' </summary>
    Public Function ScrMd() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return ScrMd_J
        Else
            Return ScrMd_E
        End If
    End Function

    ''' <summary>
    ''' Enebledの文字列を取得できます。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Enable() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return Enable_J
        Else
            Return Enable_E
        End If
    End Function

    ''' <summary>
    ''' FstpにてEnebled,Disable以外の文字列を取得できます
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FstpEnable() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return FstpEnable_J
        Else
            Return FstpEnable_E
        End If
    End Function

    ''' <summary>
    ''' SEED2用Err送信設定の文字列を取得できます
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ErSendSEED2() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return ErSendSEED2_J
        Else
            Return ErSendSEED2_E
        End If
    End Function

    ''' <summary>
    ''' SEED3用Err送信設定の文字列を取得できます
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ErSendSEED3() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return ErSendSEED3_J
        Else
            Return ErSendSEED3_E
        End If
    End Function

    ''' <summary>
    ''' MS-SEED用Err送信設定の文字列を取得できます
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ErSendMS() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return ErSendMS_J
        Else
            Return ErSendMS_E
        End If
    End Function

    ''' <summary>
    ''' Errスクリプト設定の文字列を取得できます
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ErrScript() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return ErrScript_J
        Else
            Return ErrScript_E
        End If
    End Function

    ''' <summary>
    ''' Bank IO設定の文字列を取得できます
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BankIO() As String()
        If EditorMain.CommonClass.DisplayLanguge = 0 Then
            Return BankIO_J
        Else
            Return BankIO_E
        End If
    End Function

    ''' <summary>
    ''' コンボボックスに指定されたテキストブロックに一致するだけのコードを返します。
    ''' </summary>
    ''' <param name="str">コードを得たいコンボボックスのテキスト</param>
    ''' <param name="table">0から始まるテキストテーブル</param>
    ''' <returns>指定されたテーブルにマッチしなかった場合は−１が戻ります</returns>
    ''' <remarks></remarks>
    Public Function GetCodeFromTextTable(ByVal str As String, ByVal table() As String) As Integer
        ' rtn stays -1 unless a colon prefix is parsed or a table entry matches, so -1 is the "no
        ' match" result.
        Dim idxStart As Integer
        Dim rtn As Integer = -1

        '文字列の先頭から":"までが16進のコードであると仮定し
        '16進をLONGに変換するための文字列を作成
        idxStart = str.IndexOf(":")
        ' An ASCII colon anywhere in str ends the search at once and the table is never consulted.
        ' For example "1A:Foo" gives Convert.ToInt32("1A", 16) = 26, and ":Foo" gives 0 because
        ' the prefix is empty.
        If idxStart >= 0 Then
            If idxStart = 0 Then
                rtn = 0
            Else
                ' Convert.ToInt32 with base 16 throws FormatException when the text before the
                ' colon is not hexadecimal (for example "Run:"), so only strings whose colon
                ' prefix is a hex code should reach this path.
                rtn = Convert.ToInt32(str.Substring(0, idxStart), 16)
            End If
            GetCodeFromTextTable = rtn
            Exit Function
        End If
        '文字列の先頭から"："までが16進のコードであると仮定し
        '16進をLONGに変換するための文字列を作成
        idxStart = str.IndexOf("：")
        If idxStart >= 0 Then
            If idxStart = 0 Then
                rtn = 0
            Else
                rtn = Convert.ToInt32(str.Substring(0, idxStart), 16)
            End If
            GetCodeFromTextTable = rtn
            Exit Function
        End If


        ' The scan tests whether str occurs inside each entry, not the other way round, and
        ' returns the first index that contains it. A short str such as "On" therefore matches the
        ' first entry containing "On", even if a later entry is exactly "On".
        For i As Integer = 0 To UBound(table)
            ' Empty entries are skipped, so gaps in a table never match. An empty str, however,
            ' matches the first non-empty entry, because String.IndexOf("") returns 0.
            If table(i) <> "" Then
                idxStart = table(i).IndexOf(str)
                If idxStart <> -1 Then
                    rtn = i
                    Exit For
                End If
            End If
        Next i

        GetCodeFromTextTable = rtn

    End Function

    ''' <summary>
    ''' Errシーケンスマスク機能のチェック
    ''' </summary>
    ''' <returns>TRUE:いずれかのErr送信設定が1または2　FALSE:それ以外</returns>
    ''' <remarks></remarks>
    Function ErScrpCheck() As Boolean
        ' SelectedIndex is -1 when a combo has no selection, so an empty combo never counts as a
        ' match.
        Dim ErrTempTel As Integer = cbxErTemp.SelectedIndex
        Dim ErrMotorTel As Integer = cbxErMotor.SelectedIndex
        Dim ErrOtTel As Integer = cbxErOt.SelectedIndex
        Dim ErrVoltageTel As Integer = cbxErVoltage.SelectedIndex

        ' True as soon as any one of the four error send combos has index 1 or 2. Indexes 0, 3 and
        ' above, and -1, all count as not set.
        If (ErrTempTel = 1 Or ErrTempTel = 2) Or (ErrMotorTel = 1 Or ErrMotorTel = 2) Or (ErrOtTel = 1 Or ErrOtTel = 2) Or (ErrVoltageTel = 1 Or ErrVoltageTel = 2) Then
            Return True
        Else
            Return False
        End If

    End Function


    Private Sub btnConfigMirror_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfigMirror.Click
        ' The array has 14 elements (indexes 0 to 13) and is passed to
        ' EditorMain.GetManagementParam.
        Dim tmpMgm(13) As Common.SetUp

        EditorMain.GetManagementParam(tmpMgm)
    End Sub

    '''<summary>
    ''' Fstop用チェックボックス型解除用
    ''' </summary>
    ''' <param name="sender">イベント名</param>
    ''' <remarks></remarks>
    Private Sub ckbFStopBits(ByVal sender As Object)

        ' The eight boxes form four exclusive pairs through (i + 4) Mod 8: 0 with 4, 1 with 5, 2
        ' with 6, 3 with 7. For example, checking box 5 clears box 1. Clearing the partner does
        ' not cascade back, because the test needs the sender to be Checked.
        For i As Integer = 0 To 7
            ' sender.Equals identifies which array element raised the event; a sender that is not
            ' one of the eight boxes changes nothing.
            If sender.Equals(ckbFStpBit(i)) AndAlso ckbFStpBit(i).Checked = True Then
                ckbFStpBit((i + 4) Mod 8).Checked = False
            End If
        Next i

    End Sub


    '''<summary>
    ''' Over Run Org用チェックボックス型解除用
    ''' </summary>
    ''' <param name="sender">イベント名</param>
    ''' <remarks></remarks>
    Private Sub ckbOROrgBits(ByVal sender As Object)

        ' Same pairing rule as the Fstop boxes: checking ORG box i clears box (i + 4) Mod 8,
        ' matching the i / i + 4 bit pairs that CompBasicParam highlights together.
        For i As Integer = 0 To 7
            If sender.Equals(ckbORORGBit(i)) AndAlso ckbORORGBit(i).Checked = True Then
                ckbORORGBit((i + 4) Mod 8).Checked = False
            End If
        Next i

    End Sub

    '''<summary>
    ''' Over Run OT用チェックボックス型解除用
    ''' </summary>
    ''' <param name="sender">イベント名</param>
    ''' <remarks></remarks>
    Private Sub ckbOROTBits(ByVal sender As Object)

        ' Same pairing rule for the OT boxes: box 2 being checked clears box 6, and box 6 clears
        ' box 2.
        For i As Integer = 0 To 7
            If sender.Equals(ckbOROTBit(i)) AndAlso ckbOROTBit(i).Checked = True Then
                ckbOROTBit((i + 4) Mod 8).Checked = False
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Basicのパラメータの比較
    ''' </summary>
    ''' <param name="ID">シードID</param>
    ''' <param name="Source">比べるベーシックパラメータソース</param>
    ''' <returns>False:基と異なっていた True:同じだった</returns>
    ''' <remarks></remarks>
    Private Function CompBasicParam(ByVal ID As Integer, ByVal Source As Common.BasicSetup) As Boolean
        Dim i As Integer
        Dim bName As Integer
        ' Starts as "same" and is cleared by any difference found below. Painting goes on after
        ' the first difference, so every control is refreshed.
        Dim tmp As Boolean = True

        '現在表示中のパラメータを読み込み
        EditorMain.GetBasicParam(ID, bParam)
        ' While FormInit is not True nothing is compared or repainted, and the function returns
        ' True.
        If FormInit = True Then
            ' For model value 2 the Fstop IO setting is a byte of bit flags shown on ckbFStpBit.
            ' Any other model value uses the MS combo boxes, which compare IONo and IOSet as whole
            ' values.
            If EditorMain.ModelName(ID - 1) = 2 Then


                If EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.Mode <> Source.FstpMd.Mode Then
                    tmp = False
                    cbxFSTopMode.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxFSTopMode.BackColor = SystemColors.Window

                End If

                Dim ss As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet

                bName = 1
                ' bName walks 1, 2, 4, 8 and bName << 4 walks 16, 32, 64, 128, so pass i checks
                ' bits i and i + 4 together and paints both boxes if either bit differs. For
                ' example, stored &H21 against source &H01: at i = 1, bit 2 matches but bit 32
                ' differs, so boxes 1 and 5 are highlighted.
                For i = 0 To 3
                    ' The shift binds tighter than And, so the second half reads IOSet And (bName
                    ' << 4).
                    If (EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet And bName) <> (Source.FstpMd.IOSet And bName) Or _
                       (EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet And bName << 4) <> (Source.FstpMd.IOSet And bName << 4) Then
                        tmp = False
                        ckbFStpBit(i).BackColor = EditorMain.DefineClass.EditRenewBack
                        ckbFStpBit(i + 4).BackColor = EditorMain.DefineClass.EditRenewBack
                    Else
                        ckbFStpBit(i).BackColor = SystemColors.Control
                        ckbFStpBit(i + 4).BackColor = SystemColors.Control
                    End If
                    bName = bName << 1
                Next i

                If EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode <> Source.FstpMd.ResetMode Then
                    tmp = False
                    cbxFStopRsetAction.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxFStopRsetAction.BackColor = SystemColors.Window

                End If
            Else

                If EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.Mode <> Source.FstpMd.Mode Then
                    tmp = False
                    cbxFSTopModeMS.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxFSTopModeMS.BackColor = SystemColors.Window

                End If

                ' In this layout the Fstop IO number and IO setting are single values tied to one
                ' combo each, so any difference highlights the whole combo.
                If EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.IONo <> Source.FstpMd.IONo Then
                    tmp = False
                    cbxFstpIONo.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxFstpIONo.BackColor = SystemColors.Window
                End If
                If EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.IOSet <> Source.FstpMd.IOSet Then
                    tmp = False
                    cbxFstpIOSet.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxFstpIOSet.BackColor = SystemColors.Window
                End If

                If EditorMain.CommonClass.SEED(ID - 1).BSet.FstpMd.ResetMode <> Source.FstpMd.ResetMode Then
                    tmp = False
                    cbxFStopRsetActionMS.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxFStopRsetActionMS.BackColor = SystemColors.Window

                End If
            End If

            ' The stop mode and motor control start flags map one-to-one to single checkboxes or
            ' combos, painted Control or Window to match their control type.
            If EditorMain.CommonClass.SEED(ID - 1).BSet.StpMd.Motor <> Source.StpMd.Motor Then
                tmp = False
                ckbMotorStopEn.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                ckbMotorStopEn.BackColor = SystemColors.Control
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.StpMd.Script <> Source.StpMd.Script Then
                tmp = False
                ckbScriptStopEn.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                ckbScriptStopEn.BackColor = SystemColors.Control
            End If

            If EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.Motor <> Source.MtCtrSt.Motor Then
                tmp = False
                ckbMotorComEn.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                ckbMotorComEn.BackColor = SystemColors.Control
            End If
            If EditorMain.CommonClass.SEED(SelectedID - 1).BSet.MtCtrSt.IO <> Source.MtCtrSt.IO Then
                tmp = False
                ckbIOEn.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                ckbIOEn.BackColor = SystemColors.Control
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.MtCtrSt.AutoStart <> Source.MtCtrSt.AutoStart Then
                tmp = False
                cbxScrAutoStart.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                cbxScrAutoStart.BackColor = SystemColors.Window
            End If

            bName = 1
            ' Each of the eight ScriptRun bits maps to ckbScrptEn(i) with the same index. For
            ' example, stored &H05 against source &H04 differs only in bit 0, so only
            ' ckbScrptEn(0) is highlighted.
            For i = 0 To 7
                If (EditorMain.CommonClass.SEED(ID - 1).BSet.MtCtrSt.ScriptRun And bName) <> (Source.MtCtrSt.ScriptRun And bName) Then
                    tmp = False
                    ckbScrptEn(i).BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    ckbScrptEn(i).BackColor = SystemColors.Control
                End If
                bName = bName << 1
            Next i

            If EditorMain.CommonClass.SEED(ID - 1).BSet.MtCtrSt.PointGo <> Source.MtCtrSt.PointGo Then
                tmp = False
                ckbEnPointGo.BackColor = EditorMain.DefineClass.EditRenewBack

            Else
                ckbEnPointGo.BackColor = SystemColors.Control
            End If

            ' The over-run ORG and OT values use the same bit-pair layout as Fstop for model value
            ' 2, and whole-value combo boxes otherwise.
            If EditorMain.ModelName(ID - 1) = 2 Then

                If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Mode <> Source.OvrMd.Mode Then
                    tmp = False
                    ckbOverRunMode.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    ckbOverRunMode.BackColor = SystemColors.Control
                End If

                bName = 1
                ' As with Fstop, pass i compares ORG bits i and i + 4 and highlights
                ' ckbORORGBit(i) and ckbORORGBit(i + 4) together.
                For i = 0 To 3
                    If (EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Org And bName) <> (Source.OvrMd.Org And bName) Or _
                       (EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Org And bName << 4) <> (Source.OvrMd.Org And bName << 4) Then
                        tmp = False
                        ckbORORGBit(i).BackColor = EditorMain.DefineClass.EditRenewBack
                        ckbORORGBit(i + 4).BackColor = EditorMain.DefineClass.EditRenewBack

                    Else
                        ckbORORGBit(i).BackColor = SystemColors.Control
                        ckbORORGBit(i + 4).BackColor = SystemColors.Control

                    End If
                    bName = bName << 1
                Next i

                bName = 1
                ' The same paired-bit comparison for OT drives ckbOROTBit(i) and ckbOROTBit(i +
                ' 4).
                For i = 0 To 3
                    If (EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.OT And bName) <> (Source.OvrMd.OT And bName) Or _
                       (EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.OT And bName << 4) <> (Source.OvrMd.OT And bName << 4) Then
                        tmp = False
                        ckbOROTBit(i).BackColor = EditorMain.DefineClass.EditRenewBack
                        ckbOROTBit(i + 4).BackColor = EditorMain.DefineClass.EditRenewBack

                    Else
                        ckbOROTBit(i).BackColor = SystemColors.Control
                        ckbOROTBit(i + 4).BackColor = SystemColors.Control

                    End If
                    bName = bName << 1
                Next i

            Else    'MS-SEED Over Run関連
                If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Mode <> Source.OvrMd.Mode Then
                    tmp = False
                    ckbOverRunModeMS.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    ckbOverRunModeMS.BackColor = SystemColors.Control
                End If

                ' In the combo layout Org and OT hold whole values shown in cbxOvrMIONo and
                ' cbxOvrPIONo, so they are compared without masking.
                If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.Org <> Source.OvrMd.Org Then
                    tmp = False
                    cbxOvrMIONo.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxOvrMIONo.BackColor = SystemColors.Window
                End If
                If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.OT <> Source.OvrMd.OT Then
                    tmp = False
                    cbxOvrPIONo.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxOvrPIONo.BackColor = SystemColors.Window
                End If
                If EditorMain.CommonClass.SEED(ID - 1).BSet.OvrMd.IOSet <> Source.OvrMd.IOSet Then
                    tmp = False
                    cbxOvrIOSet.BackColor = EditorMain.DefineClass.EditRenewBack
                Else
                    cbxOvrIOSet.BackColor = SystemColors.Window
                End If

            End If

            Dim tel As Integer
            ' Er marks whether the error script combo should be highlighted. It is set only when a
            ' differing error send field has a stored low nibble of 1 or 2 (the same values
            ' ErScrpCheck tests on the combo indexes) and its high nibble differs from Source.
            Dim Er As Integer = 0
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature <> Source.ErrSnd.Temperature Then
                tmp = False
                cbxErTemp.BackColor = EditorMain.DefineClass.EditRenewBack
                ' The low nibble (&HF) is the send setting and the high nibble (&HF0) is the part
                ' tied to the error script. For example, stored &H31 against source &H21 gives
                ' send setting 1 and high nibbles &H30 against &H20, so Er becomes 1.
                Dim tempErr As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature And &HF0
                Dim tempErrTel As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Temperature And &HF
                ' The send setting tested is the stored one, not Source's. Stored &H23 against
                ' &H13 still highlights cbxErTemp, but not cbxErrScript, because its low nibble is
                ' 3.
                If ((tempErrTel = 1) Or (tempErrTel = 2)) And (tempErr <> (Source.ErrSnd.Temperature And &HF0)) Then
                    Er = 1
                End If
            Else
                cbxErTemp.BackColor = SystemColors.Window
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor <> Source.ErrSnd.Motor Then
                tmp = False
                cbxErMotor.BackColor = EditorMain.DefineClass.EditRenewBack
                Dim tempErr As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor And &HF0
                Dim tempErrTel As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Motor And &HF
                If ((tempErrTel = 1) Or (tempErrTel = 2)) And (tempErr <> (Source.ErrSnd.Motor And &HF0)) Then
                    Er = 1
                End If
            Else
                cbxErMotor.BackColor = SystemColors.Window
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.OT <> Source.ErrSnd.OT Then
                tmp = False
                cbxErOt.BackColor = EditorMain.DefineClass.EditRenewBack
                Dim tempErr As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.OT And &HF0
                Dim tempErrTel As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.OT And &HF
                If ((tempErrTel = 1) Or (tempErrTel = 2)) And (tempErr <> (Source.ErrSnd.OT And &HF0)) Then
                    Er = 1
                End If

            Else
                cbxErOt.BackColor = SystemColors.Window
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage <> Source.ErrSnd.Voltage Then
                tmp = False
                cbxErVoltage.BackColor = EditorMain.DefineClass.EditRenewBack
                Dim tempErr As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage And &HF0
                Dim tempErrTel As Integer = EditorMain.CommonClass.SEED(ID - 1).BSet.ErrSnd.Voltage And &HF
                If ((tempErrTel = 1) Or (tempErrTel = 2)) And (tempErr <> (Source.ErrSnd.Voltage And &HF0)) Then
                    Er = 1
                End If
            Else
                cbxErVoltage.BackColor = SystemColors.Window
            End If
            ' cbxErrScript is repainted on every call, so a highlight from an earlier comparison
            ' is cleared when no field sets Er.
            If Er = 0 Then
                cbxErrScript.BackColor = SystemColors.Window
            Else
                cbxErrScript.BackColor = EditorMain.DefineClass.EditRenewBack
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.RespMd <> Source.RespMd Then
                tmp = False
                ckbRespMd.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                ckbRespMd.BackColor = SystemColors.Control
            End If

            ' Each IO channel is shown as a row of five radio buttons in rbtIOCh(channel, 0 to 4),
            ' so a difference paints the whole row rather than a single button.
            If EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch1 <> Source.IOMd.Ch1 Then
                tmp = False
                For tel = 0 To 4
                    rbtIOCh(0, tel).BackColor = EditorMain.DefineClass.EditRenewBack
                Next
            Else
                For tel = 0 To 4
                    rbtIOCh(0, tel).BackColor = SystemColors.Control
                Next
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch2 <> Source.IOMd.Ch2 Then
                tmp = False
                For tel = 0 To 4
                    rbtIOCh(1, tel).BackColor = EditorMain.DefineClass.EditRenewBack
                Next
            Else
                For tel = 0 To 4
                    rbtIOCh(1, tel).BackColor = SystemColors.Control
                Next
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch3 <> Source.IOMd.Ch3 Then
                tmp = False
                For tel = 0 To 4
                    rbtIOCh(2, tel).BackColor = EditorMain.DefineClass.EditRenewBack
                Next
            Else
                For tel = 0 To 4
                    rbtIOCh(2, tel).BackColor = SystemColors.Control
                Next
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.IOMd.Ch4 <> Source.IOMd.Ch4 Then
                tmp = False
                For tel = 0 To 4
                    rbtIOCh(3, tel).BackColor = EditorMain.DefineClass.EditRenewBack
                Next
            Else
                For tel = 0 To 4
                    rbtIOCh(3, tel).BackColor = SystemColors.Control
                Next
            End If

            ' The A/D channels use rows of six radio buttons, rbtADCh(channel, 0 to 5), and are
            ' painted as whole rows in the same way.
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ADMd.Ch1 <> Source.ADMd.Ch1 Then
                tmp = False
                For tel = 0 To 5
                    rbtADCh(0, tel).BackColor = EditorMain.DefineClass.EditRenewBack
                Next
            Else
                For tel = 0 To 5
                    rbtADCh(0, tel).BackColor = SystemColors.Control
                Next
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.ADMd.Ch2 <> Source.ADMd.Ch2 Then
                tmp = False
                For tel = 0 To 5
                    rbtADCh(1, tel).BackColor = EditorMain.DefineClass.EditRenewBack
                Next
            Else
                For tel = 0 To 5
                    rbtADCh(1, tel).BackColor = SystemColors.Control
                Next
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.ADMd.Ch3 <> Source.ADMd.Ch3 Then
                tmp = False
                For tel = 0 To 5
                    rbtADCh(2, tel).BackColor = EditorMain.DefineClass.EditRenewBack
                Next
            Else
                For tel = 0 To 5
                    rbtADCh(2, tel).BackColor = SystemColors.Control
                Next
            End If

            If EditorMain.CommonClass.SEED(ID - 1).BSet.ADMd.Ch4 <> Source.ADMd.Ch4 Then
                tmp = False
                For tel = 0 To 5
                    rbtADCh(3, tel).BackColor = EditorMain.DefineClass.EditRenewBack
                Next
            Else
                For tel = 0 To 5
                    rbtADCh(3, tel).BackColor = SystemColors.Control
                Next

            End If

            ' Each expansion IO bank maps to one combo. These are the same combos that
            ' btnExtendedIO_Click sets from the dialog.
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk1 <> Source.ExIoMd.Bnk1 Then
                tmp = False
                cbxBank1.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                cbxBank1.BackColor = SystemColors.Window
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk2 <> Source.ExIoMd.Bnk2 Then
                tmp = False
                cbxBank2.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                cbxBank2.BackColor = SystemColors.Window
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk3 <> Source.ExIoMd.Bnk3 Then
                tmp = False
                cbxBank3.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                cbxBank3.BackColor = SystemColors.Window
            End If
            If EditorMain.CommonClass.SEED(ID - 1).BSet.ExIoMd.Bnk4 <> Source.ExIoMd.Bnk4 Then
                tmp = False
                cbxBank4.BackColor = EditorMain.DefineClass.EditRenewBack
            Else
                cbxBank4.BackColor = SystemColors.Window
            End If

        End If

        ' True only when FormInit was True and every compared field matched, or when FormInit was
        ' not True.
        Return tmp
    End Function

    ''' <summary>
    ''' 拡張IO表示ボタン
    ''' </summary>
    ''' <param name="sender">btnExtendedIOを指す</param>
    ''' <param name="e">btnExtendedIOのクリックイベント</param>
    ''' <remarks>拡張IOの設定画面を表示する</remarks>
    Private Sub btnExtendedIO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExtendedIO.Click
        ' ShowDialog blocks until the extended IO form is closed.
        ' OKなら各BANKのコンボを拡張IOの表示に合わせる(コンボの変更処理でExIoMdへ保存される)
        If ExtendedIO.ShowDialog() = DialogResult.OK Then
            ' The four banks read IOMode at indexes 8 apart (&H10 = 16, &H18 = 24, &H20 = 32, &H28
            ' = 40). The returned mode is used directly as the combo index, so it must lie within
            ' the combo's item range or be -1, which clears the selection.
            cbxBank1.SelectedIndex = ExtendedIO.IOMode(&H10)
            cbxBank2.SelectedIndex = ExtendedIO.IOMode(&H18)
            cbxBank3.SelectedIndex = ExtendedIO.IOMode(&H20)
            cbxBank4.SelectedIndex = ExtendedIO.IOMode(&H28)
        End If
    End Sub
End Class
