' Saves one board's basic settings to a text file, one line per setting group, each line being a
' BasicConfigItems label followed by values joined with SEPERATOR. BasicConfigFileWrite reads the
' board's data from CommonClass.SEED(id - 1) and picks lookup tables by ModelName(id - 1), so id
' is 1-based and must fall within both arrays. Stored codes become table text either by direct
' indexing or through BasicConfig.GetIndexFromCode, whose -1 result falls back to entry 0. The
' first group that throws shows a message, sets -4 and jumps to ExitBlock, which closes the
' writer; lines written before it stay in the file.
Option Explicit On

Imports System.IO

Partial Public Class EditorMain
    Inherits Form

    '******************************************************
    '   Function    : BasicConfigFileWrite
    '   Summary     : ファイル書き込み
    '   Arguments   : id       ... ボード番号
    '               : filename ... 書込ファイル名
    '   Returns     : 0       ... 正常終了
    '               : -4 ...ファイルのオープンに失敗、ファイル書き込みエラー
    '******************************************************
    Function BasicConfigFileWrite(ByVal id As Integer, ByVal filename As String) As Integer
        Dim Rtn As Integer
        Dim IoNo() As String


        ' IoNo is assigned only for models 7 and 8 (MS table) and 3 to 6 (SEED3 table); the model
        ' 2 branches below never read it.
        If ModelName(id - 1) = 7 Or ModelName(id - 1) = 8 Then
            IoNo = BasicConfig.IoNoMS
        ElseIf ModelName(id - 1) = 3 Or ModelName(id - 1) = 4 Or ModelName(id - 1) = 5 Or ModelName(id - 1) = 6 Then
            IoNo = BasicConfig.IoNoSEED3
        End If

        Dim fs As StreamWriter ' ファイルストリーム
        Dim s As String
        Dim i, j As Integer
        Dim astr, bstr, [cstr], dstr As String
        Dim ErSend() As String
        ' Models 3 to 6 use the SEED3 error-notification table; every other model, including 7 and
        ' 8, uses the SEED2 table.
        If ModelName(id - 1) = 3 Or ModelName(id - 1) = 4 Or ModelName(id - 1) = 5 Or ModelName(id - 1) = 6 Then
            ErSend = BasicConfig.ErSendSEED3
        Else
            ErSend = BasicConfig.ErSendSEED2
        End If

        Dim seedData = CommonClass.SEED(id - 1)
        '１ファイル分のイメージを、メモリー上
        Rtn = 0

        'ファイル書き込み
        Try
            ' The default StreamWriter constructor replaces any existing file of that name, so the
            ' old contents are gone even if a later group fails.
            fs = New StreamWriter(filename)
            ' ファイルオープン
        Catch ex As System.Exception
            ' The open failure goes to the status display rather than a message box, and returns
            ' directly because there is no writer to close.
            StatusDisplay(String.Format(ERR_MSG_BASIC_SETUP_FILE_OPEN_EX(), filename, ex.Message))
            Return -4
        End Try


        'ファームバージョン
        Try
            ' Groups are written in label order 0, 1, 2, 5, 4, 6, 7, 8, 3, 9, 10 and then 11, not
            ' by index; the firmware version is the hex text of FirmVer.Ver passed through
            ' ZeroPlus with 10.
            s = BasicConfig.BasicConfigItems()(0) & SEPERATOR & ZeroPlus(Hex(CommonClass.SEED(id - 1).FSet.FirmVer.Ver), 10)
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(0)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        'ソフトバージョン
        Try
            ' The software version comes from the form's label text, not from the board data.
            s = BasicConfig.BasicConfigItems()(1) & SEPERATOR & lblVersion.Text
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(1)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        'ボードＩＤ 
        Try
            s = BasicConfig.BasicConfigItems()(2) & SEPERATOR & CommonClass.SEED(id - 1).BSet.ID.ToString
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(2)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        'First Point
        Try
            ' Model 2 writes three fields (Mode text, IOSet as hex, ResetMode text); other models
            ' write four (Mode text, IONo text, IOSet text, ResetMode text).
            If ModelName(id - 1) = 2 Then
                'SEED：反転位置を保存
                s = BasicConfig.BasicConfigItems()(5)
                i = BasicConfig.GetIndexFromCode(BasicConfig.FstpEnable(), CommonClass.SEED(id - 1).BSet.FstpMd.Mode)
                ' A code not found in the table gives -1; index 0 is used instead, so the line
                ' always has a value and never throws here.
                If i = -1 Then
                    i = 0
                End If
                s = s & SEPERATOR & BasicConfig.FstpEnable()(i)
                s = s & SEPERATOR & ZeroPlus(Hex(CommonClass.SEED(id - 1).BSet.FstpMd.IOSet), 2)
                i = BasicConfig.GetIndexFromCode(BasicConfig.FstpEnable(), CommonClass.SEED(id - 1).BSet.FstpMd.ResetMode)
                If i = -1 Then
                    i = 0
                End If
                s = s & SEPERATOR & BasicConfig.FstpEnable()(i)
            Else
                s = BasicConfig.BasicConfigItems()(5)
                i = BasicConfig.GetIndexFromCode(BasicConfig.FstpEnable(), CommonClass.SEED(id - 1).BSet.FstpMd.Mode)
                If i = -1 Then
                    i = 0
                End If
                s = s & SEPERATOR & BasicConfig.FstpEnable()(i)
                ' The I/O number is written as the entry of the model-specific IoNo table that
                ' matches its code.
                i = BasicConfig.GetIndexFromCode(IoNo, CommonClass.SEED(id - 1).BSet.FstpMd.IONo)
                If i = -1 Then
                    i = 0
                End If
                s = s & SEPERATOR & IoNo(i)
                ' IOSet is converted by looking up its code in IOHL, with the same fallback to
                ' entry 0.
                i = BasicConfig.GetIndexFromCode(BasicConfig.IOHL, CommonClass.SEED(id - 1).BSet.FstpMd.IOSet)
                If i = -1 Then
                    i = 0
                End If
                s += SEPERATOR & BasicConfig.IOHL(i)
                i = BasicConfig.GetIndexFromCode(BasicConfig.FstpEnable(), CommonClass.SEED(id - 1).BSet.FstpMd.ResetMode)
                If i = -1 Then
                    i = 0
                End If
                s = s & SEPERATOR & BasicConfig.FstpEnable()(i)
            End If
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(5)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        '原点復帰--手関節軸ステッピングモータ
        Try
            ' Motor and Script index Enable directly, so a stored value outside its range throws
            ' and ends the save with -4.
            s = BasicConfig.BasicConfigItems()(4) & SEPERATOR & BasicConfig.Enable()(CommonClass.SEED(id - 1).BSet.StpMd.Motor) & SEPERATOR & BasicConfig.Enable()(CommonClass.SEED(id - 1).BSet.StpMd.Script)
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(4)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        '原点復帰--ロボット側Ｉ／Ｆ
        Try
            ' The fields are AutoStart as ScrMd text, ScriptRun as hex through ZeroPlus with 2,
            ' PointGo in decimal, then Motor and IO as Enable text.
            s = BasicConfig.BasicConfigItems()(6) & SEPERATOR & BasicConfig.ScrMd()(CommonClass.SEED(id - 1).BSet.MtCtrSt.AutoStart) _
                & SEPERATOR & ZeroPlus(Hex(CommonClass.SEED(id - 1).BSet.MtCtrSt.ScriptRun), 2) _
                & SEPERATOR & CommonClass.SEED(id - 1).BSet.MtCtrSt.PointGo.ToString _
                & SEPERATOR & BasicConfig.Enable()(CommonClass.SEED(id - 1).BSet.MtCtrSt.Motor) _
                & SEPERATOR & BasicConfig.Enable()(CommonClass.SEED(id - 1).BSet.MtCtrSt.IO)
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(6)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try


        '原点補正
        '   原点復帰出力：ON の設定機能を追加
        Try
            ' For model 2, Org and OT are written as plain decimal numbers; other models convert
            ' both to IoNo text and add an IOSet field.
            If ModelName(id - 1) = 2 Then
                '"Mode,Org,Ot"
                s = BasicConfig.BasicConfigItems()(7) _
                    & SEPERATOR & BasicConfig.Enable()(CommonClass.SEED(id - 1).BSet.OvrMd.Mode) _
                    & SEPERATOR & CommonClass.SEED(id - 1).BSet.OvrMd.Org.ToString _
                    & SEPERATOR & CommonClass.SEED(id - 1).BSet.OvrMd.OT.ToString
            Else
                s = BasicConfig.BasicConfigItems()(7)
                s = s & SEPERATOR & BasicConfig.Enable()(CommonClass.SEED(id - 1).BSet.OvrMd.Mode)

                i = BasicConfig.GetIndexFromCode(IoNo, CommonClass.SEED(id - 1).BSet.OvrMd.Org)
                If i = -1 Then
                    i = 0
                End If
                s = s & SEPERATOR & IoNo(i)
                i = BasicConfig.GetIndexFromCode(IoNo, CommonClass.SEED(id - 1).BSet.OvrMd.OT)
                If i = -1 Then
                    i = 0
                End If
                s = s & SEPERATOR & IoNo(i)
                ' Here IOSet indexes IOHL directly instead of being looked up by code as in the
                ' First Point line, so an out-of-range value throws.
                s += SEPERATOR & BasicConfig.IOHL(CommonClass.SEED(id - 1).BSet.OvrMd.IOSet)
            End If
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(7)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        'エラー通知機能
        Try
            ' Only the low nibble decides the case. For example, Temperature = &H21 gives 1, so
            ' entry ErSend(1) is used with its first two characters replaced by
            ' ZeroPlus(Hex(&H21), 2), keeping the full stored byte in the file.
            i = CommonClass.SEED(id - 1).BSet.ErrSnd.Temperature And &HF
            If i = 1 Or i = 2 Then
                'HIGHかLOWの場合、0X10 + 0X01
                astr = ErSend(i)
                ' Substring(2, Length - 2) needs the table entry to be at least two characters
                ' long, or it throws and the save returns -4.
                astr = ZeroPlus(Hex(CommonClass.SEED(id - 1).BSet.ErrSnd.Temperature), 2) & astr.Substring(2, astr.Length - 2)
            Else
                ' Low nibbles other than 1 and 2 map the whole code to a table row through
                ' GetErSendCodeToIndex, which also receives the board id.
                astr = ErSend(BasicConfig.GetErSendCodeToIndex(id, CommonClass.SEED(id - 1).BSet.ErrSnd.Temperature))
            End If

            ' Motor follows the same rule as Temperature: low nibble 1 or 2 keeps the stored byte
            ' as the prefix, and any other value uses the table row as is.
            j = CommonClass.SEED(id - 1).BSet.ErrSnd.Motor And &HF
            If j = 1 Or j = 2 Then
                'HIGHかLOWの場合、0X20 + 0X02
                bstr = ErSend(j)
                bstr = ZeroPlus(Hex(CommonClass.SEED(id - 1).BSet.ErrSnd.Motor), 2) & bstr.Substring(2, bstr.Length - 2)
            Else
                bstr = ErSend(BasicConfig.GetErSendCodeToIndex(id, CommonClass.SEED(id - 1).BSet.ErrSnd.Motor))
            End If

            Dim m As Integer
            ' OT follows the same low-nibble rule.
            m = CommonClass.SEED(id - 1).BSet.ErrSnd.OT And &HF
            If m = 1 Or m = 2 Then
                'HIGHかLOWの場合、0X20 + 0X02
                [cstr] = ErSend(m)
                [cstr] = ZeroPlus(Hex(CommonClass.SEED(id - 1).BSet.ErrSnd.OT), 2) & [cstr].Substring(2, [cstr].Length - 2)
            Else
                [cstr] = ErSend(BasicConfig.GetErSendCodeToIndex(id, CommonClass.SEED(id - 1).BSet.ErrSnd.OT))
            End If

            Dim n As Integer
            ' Voltage follows the same low-nibble rule.
            n = CommonClass.SEED(id - 1).BSet.ErrSnd.Voltage And &HF
            If n = 1 Or n = 2 Then
                'HIGHかLOWの場合、0X30 + 0X03
                dstr = ErSend(n)
                dstr = ZeroPlus(Hex(CommonClass.SEED(id - 1).BSet.ErrSnd.Voltage), 2) & dstr.Substring(2, dstr.Length - 2)
            Else
                dstr = ErSend(BasicConfig.GetErSendCodeToIndex(id, CommonClass.SEED(id - 1).BSet.ErrSnd.Voltage))
            End If

            ' The four notification fields are written in the order temperature, motor, OT,
            ' voltage.
            s = BasicConfig.BasicConfigItems()(8) & SEPERATOR & astr & SEPERATOR & bstr & SEPERATOR & [cstr] & SEPERATOR & dstr
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(8)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        '応答機能
        Try
            ' The response mode is written as Enable text, indexed directly by RespMd.
            s = BasicConfig.BasicConfigItems()(3) & SEPERATOR & BasicConfig.Enable()(CommonClass.SEED(id - 1).BSet.RespMd)
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(3)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        'Ｉ／Ｏ設定モード（ＣＨ１～ＣＨ４まで）
        Try
            ' Each of the four I/O channel modes indexes the IOSet table directly, so each stored
            ' value must be a valid index.
            s = BasicConfig.BasicConfigItems()(9) & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.IOMd.Ch1) _
                & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.IOMd.Ch2) _
                & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.IOMd.Ch3) _
                & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.IOMd.Ch4)
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(9)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        Try
            ' The four AD channel modes are also written as IOSet text, indexed directly in the
            ' same way.
            s = BasicConfig.BasicConfigItems()(10) & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.ADMd.Ch1) _
                & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.ADMd.Ch2) _
                & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.ADMd.Ch3) _
                & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.ADMd.Ch4)
            fs.WriteLine(s)
        Catch ex As System.Exception
            MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(10)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Rtn = -4
            GoTo ExitBlock
        End Try

        'ＭＳＴＣ／ＩＯに拡張ＩＯ設定モード
        If ModelName(id - 1) = 7 Or ModelName(id - 1) = 8 Then
            ' The extended I/O line is written only for models 7 and 8. Its Catch has no GoTo, but
            ' control reaches ExitBlock next either way.
            Try
                s = BasicConfig.BasicConfigItems()(11) & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.ExIoMd.Bnk1) _
                    & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.ExIoMd.Bnk2) _
                    & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.ExIoMd.Bnk3) _
                    & SEPERATOR & BasicConfig.IOSet()(CommonClass.SEED(id - 1).BSet.ExIoMd.Bnk4)
                fs.WriteLine(s)
            Catch ex As System.Exception
                MessageBx(String.Format(ERR_MSG_FILE_SAVE(), BasicConfig.BasicConfigItems()(11)) & ex.Message, TTL_ERR_PARAM(), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Rtn = -4
            End Try

        End If

ExitBlock:
        ' Every path after a successful open ends here. Close flushes the buffered lines to disk
        ' and releases the file.
        fs.Close()
        ' The result is 0 when every group was written, and -4 after the first failure.
        Return Rtn
    End Function
End Class
