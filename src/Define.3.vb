' Holds the enumerations and constants for the configuration keys, serial link settings, motor
' types and motor states, plus accessors that return the Japanese or English version of the text
' tables for names, units, mode labels and status strings. Each accessor reads
' EditorMain.CommonClass.DisplayLanguge on every call. It returns the _J table when that value is
' 0 and the _E table for any other value. A table fetched before a language switch therefore keeps
' its old language, so callers should fetch again rather than cache. GetComboListCodeFromIndex is
' the only method with parsing logic: it resolves a parameter key through EditorMain.DefineClass,
' looks up the combo entry at the given index, and reads a hexadecimal code from before the first
' colon.
Partial Public Class Define

#Region "変数宣言"

    '-----------------------------------------------------------------------------------
    'COMコンボ
    '-----------------------------------------------------------------------------------
    Public Enum CANConfigKeyNo
        keyLanguage            '表示言語
        keyBasicPassword       '基本パスワード
        KeyMotorPassword       'モータパスワード
        KeyProgramPassword     'プログラムパスワード
        KeyBatchPassword       'バッチパスワード
        KeyCom                 'CANポート
        KeyBaudRate            'ボーレイト
        KeyParity              'パリティ
        KeyDataBits            'データビット
        KeyStopBits            'ストップビット
        KeyReadBuffer          '読み込みタイムアウト
        keyWriteBuffer         '書き込みタイムアウト
        KeyEnd
    End Enum

    ''' <summary>
    ''' Numbered 0 to 3 in declaration order; unlike CANConfigKeyNo there is no end marker, so any
    ''' count of these keys must be kept in step by hand.
    ''' </summary>
    Public Enum JOGKeyNo
        KeyJOGAccel
        KeyJOGDecel
        KeyJOGStartSpeed
        KeyJOGMAXCurrent   '運転時の最大電流
    End Enum


    Public Enum PasswordMode
        Send
        Write
        Other
    End Enum

    Enum BaudRate
        BPS_9600
        BPS_19200
        BPS_57600
        BPS_115200
    End Enum

    Enum Parity
        NONE
        ODD    '奇数
        EVEN   '偶数
        MARK
        SPACE
    End Enum

    Enum StopBits
        NONE
        ONE
        TWO
        ONE_POINT_FIVE
    End Enum

    ''' <summary>
    ''' Values are list positions, not bit counts: BITS5 is 0 and BITS8 is 3.
    ''' </summary>
    Enum DataBits
        BITS5
        BITS6
        BITS7
        BITS8
    End Enum

    ''' <summary>
    ''' Each of the Max constants equals the number of members in its enum, not the highest value:
    ''' BaudRate runs 0 to 3 and BaudRateMax is 4, so use them as exclusive bounds.
    ''' </summary>
    Public Const BaudRateMax As Integer = 4
    ''' <summary>
    ''' Integer copies of the enum values, for code that needs a plain Integer without a cast; they
    ''' follow the enum automatically if its order changes.
    ''' </summary>
    Public Const PARITY_NONE As Integer = Parity.NONE
    Public Const PARITY_ODD As Integer = Parity.ODD
    Public Const PARITY_EVEN As Integer = Parity.EVEN
    Public Const PARITY_MARK As Integer = Parity.MARK
    Public Const PARITY_SPACE As Integer = Parity.SPACE
    Public Const ParityMax As Integer = 5
    Public Const StopBits_NONE As Integer = StopBits.NONE
    Public Const StopBits_1 As Integer = StopBits.ONE
    Public Const StopBits_2 As Integer = StopBits.TWO
    Public Const StopBits_1_5 As Integer = StopBits.ONE_POINT_FIVE
    Public Const StopBitsMax As Integer = 4
    Public Const DataBitsMax As Integer = 4
    ''' <summary>
    ''' Language.Japanese is 0, the same value every accessor below tests with Case 0.
    ''' </summary>
    Public Const JPN As Integer = Language.Japanese
    Public Const MAINTE_NORMAL As Integer = 1

    ''' <summary>
    ''' Japanese is 0 and English is 1; EndOfLanguage is 2, the number of languages. The accessors
    ''' do not use it as a bound: any value other than 0 selects English.
    ''' </summary>
    Enum Language
        Japanese
        English
        EndOfLanguage
    End Enum

    Public Enum ParamMode
        MODE00
        MODE01
        MODE02
        MODE03
    End Enum

    ''' <summary>
    ''' 負荷形態
    ''' </summary>
    Enum FEEDBACK
        OPEN
        ENCODER
        POTENTIOMETER
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so a variable of this type that has never been assigned holds 0,
    ''' which matches no named member.
    ''' </summary>
    Enum MotorType
        STEPPER = 1
        MICRO_STEPPER = 2
        BLUSHLESS = 3
        DC = 4
    End Enum

    ''' <summary>
    ''' Values are explicit and have gaps: the operating states are 0 to 3, the error states are 11
    ''' to 14, and the network error is 20. The enum cannot serve as a dense array index, and a new
    ''' member needs its own explicit value.
    ''' </summary>
    Enum MotorState
        MOTOR_OFF = 0

        MOTOR_ON = 1

        INPOSITION = 2

        CURRENT_DOWN = 3

        TMPR_ERROR = 11

        'モータ過負荷エラー状態　
        MOTOR_ERROR = 12

        'モータ過負荷状態
        OT_STOP = 13

        VOLTAGE_ERROR = 14

        'ネットワークエラー状態
        NET_ERROR = 20     '通信障害
    End Enum


#End Region

#Region "多言語化対応"
#End Region

#Region "変数宣言"

    '-----------------------------------------------------------------------------------
    'パラメータデータ名称
    '-----------------------------------------------------------------------------------
    '第1要素:モータ位相(相), 第2要素:パラメータ的種類(16点×群数分), 第3要素:パラメータグループ

    '-------------------------------------------------------
    'パラメータデータ単位
    '-------------------------------------------------------

    '第1要素:モータ位相(相), 第2要素:パラメータ的種類(16点×群数分), 第3要素:パラメータグループ


    '----------------------------------------------------------------------------------
    '第1要素:区分ページの位置　　　第2要素:要素内項目
    '----------------------------------------------------------------------------------


    '-----------------------------------------------------------------------------------------
    '取得情報
    '-----------------------------------------------------------------------------------------
    '第1要素:グループ(群)No　第2要素:モータ相数, 第3要素:項目
    '-----------------------------------------------------------------------------------------
    '取得情報
    '-----------------------------------------------------------------------------------------
    '第1要素:モータ相数 第2要素:項目


    '-----------------------------------------------------------------------------------------
    'パラメータタブ用
    '-----------------------------------------------------------------------------------------

#End Region
#Region "定数定義"
#End Region
#Region "関数"
    ''' <summary>
    ''' Returns 0 and fills code and PrmStr only when the combo entry starts with a hexadecimal code
    ''' followed by a colon. Otherwise it returns -1 with code 0 and PrmStr "". Example: if the
    ''' entry is "1A:xyz" and isHex accepts "1A", then code becomes 26 and PrmStr is the whole entry
    ''' "1A:xyz".
    ''' </summary>
    Public Function GetComboListCodeFromIndex(ByVal Id As Integer, ByVal Com As Integer, ByVal PNo As Integer, ByVal Index As Integer, ByRef code As Integer, ByRef PrmStr As String) As Integer
        Dim ret As Integer = -1
        ' The outputs are reset first, so callers that ignore the return value still see defined
        ' values after a failed lookup.
        code = 0
        PrmStr = ""
        ' The second index comes from ParamForm_Find with 0 as its middle argument, and PNo is
        ' shifted up by one before use as the third index; the resulting string p is the key
        ' passed to ParamComboList.
        Dim p As String = EditorMain.DefineClass(Id, EditorMain.DefineClass.ParamForm_Find(Id, 0, Com), PNo + 1)
        Dim idx1 As Integer
        Dim CdStr As String = ""
        Dim pp As String = EditorMain.DefineClass.ParamComboList(Id, p, Index)


        '"0x:" がついている場合、取り出し
        If pp <> "" Then
            idx1 = pp.IndexOf(":")
            ' idx1 > 0 rejects both a missing colon (IndexOf gives -1) and a colon in the first
            ' position, which would leave an empty code.
            If idx1 > 0 Then
                CdStr = pp.Substring(0, idx1)
                If EditorMain.Fnc.isHex(CdStr) = True Then
                    ' Convert.ToInt32 with base 16 reads the digits as an unsigned 32-bit pattern:
                    ' "FFFFFFFF" gives -1, and more than eight significant digits raise an
                    ' OverflowException that this method does not catch.
                    code = Convert.ToInt32(CdStr, 16)
                    PrmStr = pp
                    ret = 0
                End If
            End If
        End If


        Return ret
    End Function

    Function MOTOR_STATUS() As String()
        ' Case 0 means Japanese, matching JPN; any other value, including one outside the Language
        ' enum, falls through to English. The returned value is the shared array itself, so
        ' changing an element changes it for every later caller.
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return MOTOR_STATUS_J
            Case Else
                Return MOTOR_STATUS_E
        End Select

    End Function

    Function _ParamComboList() As String(,)
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamComboList_J
            Case Else
                Return _ParamComboList_E
        End Select

    End Function
#End Region
    '-----------------------------------------------------------------------------------------
    'パラメータデータ名称
    '-----------------------------------------------------------------------------------------
    '第1要素:モータ位相(相), 第2要素:パラメータグループ

#Region "関数"

    ''' <summary>
    ''' The 2, 3STMC, 3BLDC and MS variants are separate accessors; the caller chooses which family
    ''' to use, and each follows the same language rule.
    ''' </summary>
    Function _ElementName2() As String()

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ElementName2_J
            Case Else
                Return _ElementName2_E
        End Select

    End Function

    Function _ElementName3STMC() As String()

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ElementName3STMC_J
            Case Else
                Return _ElementName3STMC_E
        End Select

    End Function

    Function _ElementName3BLDC() As String()

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ElementName3BLDC_J
            Case Else
                Return _ElementName3BLDC_E
        End Select

    End Function

    Function _ElementNameMS() As String()

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ElementNameMS_J
            Case Else
                Return _ElementNameMS_E
        End Select

    End Function


    Function _GetInfoNameList2() As String()

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoNameList2_J
            Case Else
                Return _GetInfoNameList2_E
        End Select

    End Function

    Function _GetInfoNameList3() As String()

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoNameList3_J
            Case Else
                Return _GetInfoNameList3_E
        End Select

    End Function

    Function _GetInfoNameListMS() As String()

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoNameListMS_J
            Case Else
                Return _GetInfoNameListMS_E
        End Select

    End Function


    ''' <summary>
    ''' Two-dimensional tables are indexed the same way whatever the language, so the _J and _E
    ''' tables must share the same bounds; a shorter table in one language would fail only when that
    ''' language is active.
    ''' </summary>
    Function _ParamName2() As String(,)

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamName2_J
            Case Else
                Return _ParamName2_E
        End Select

    End Function

    Function _ParamName3STMC() As String(,)

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamName3STMC_J
            Case Else
                Return _ParamName3STMC_E
        End Select

    End Function

    Function _ParamName3BLDC() As String(,)

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamName3BLDC_J
            Case Else
                Return _ParamName3BLDC_E
        End Select

    End Function


    Function _ParamNameMS() As String(,)

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamNameMS_J
            Case Else
                Return _ParamNameMS_E
        End Select

    End Function

    '-------------------------------------------------------
    'パラメータデータ単位名
    '-------------------------------------------------------

    Function _ParamTanni2() As String(,)

        ' The unit tables are chosen by the same test as the name tables. A name and its unit come
        ' from the same language only if DisplayLanguge does not change between the two fetches.
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamTanni2_J
            Case Else
                Return _ParamTanni2_E
        End Select

    End Function

    Function _ParamTanni3STMC() As String(,)

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamTanni3STMC_J
            Case Else
                Return _ParamTanni3STMC_E
        End Select

    End Function

    Function _ParamTanni3BLDC() As String(,)

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamTanni3BLDC_J
            Case Else
                Return _ParamTanni3BLDC_E
        End Select

    End Function

    Function _ParamTanniMS() As String(,)

        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _ParamTanniMS_J
            Case Else
                Return _ParamTanniMS_E
        End Select

    End Function

    '----------------------------------------------------------------------------------
    '第1要素:モータ位相(相),　第2要素:区分ページの位置　　　第3要素:要素内項目
    '----------------------------------------------------------------------------------

    '二相モータ時は,アブソリュートエンコーダなし
    '（非薄型のみ）

    Function PTGO_MODE_LABEL() As String
        ' Returns a single String, while the matching PTGO_MODE accessor returns an array. The
        ' same label-and-array pairing repeats for SCRP, MCNT, SBST and TAMV.
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return PTGO_MODE_LABEL_J
            Case Else
                Return PTGO_MODE_LABEL_E
        End Select
    End Function

    Function PTGO_MODE() As String()
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return PTGO_MODE_J
            Case Else
                Return PTGO_MODE_E
        End Select
    End Function

    Function SCRP_MODE_LABEL() As String
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return SCRP_MODE_LABEL_J
            Case Else
                Return SCRP_MODE_LABEL_E
        End Select
    End Function

    Function SCRP_MODE() As String()
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return SCRP_MODE_J
            Case Else
                Return SCRP_MODE_E
        End Select
    End Function


    Function MCNT_MODE_LABEL() As String
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return MCNT_MODE_LABEL_J
            Case Else
                Return MCNT_MODE_LABEL_E
        End Select
    End Function

    Function MCNT_MODE() As String()
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return MCNT_MODE_J
            Case Else
                Return MCNT_MODE_E
        End Select
    End Function

    Function SBST_MODE_LABEL() As String
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return SBST_MODE_LABEL_J
            Case Else
                Return SBST_MODE_LABEL_E
        End Select
    End Function

    Function SBST_MODE() As String()
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return SBST_MODE_J
            Case Else
                Return SBST_MODE_E
        End Select
    End Function

    Function TAMV_MODE_LABEL() As String
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return TAMV_MODE_LABEL_J
            Case Else
                Return TAMV_MODE_LABEL_E
        End Select
    End Function

    Function TAMV_MODE() As String()
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return TAMV_MODE_J
            Case Else
                Return TAMV_MODE_E
        End Select
    End Function


#End Region

    ''' <summary>
    ''' Returns a single String chosen by the same language test as the tables above.
    ''' </summary>
    Function TIM_REGI() As String
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return TIM_REGI_J
            Case Else
                Return TIM_REGI_E
        End Select
    End Function

    Function TRG_REGI() As String
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return TRG_REGI_J
            Case Else
                Return TRG_REGI_E
        End Select
    End Function


    '-----------------------------------------------------------------------------------------
    '取得情報用関数
    '-----------------------------------------------------------------------------------------

    Function _GetInfoParamName2() As String(,)
        ' The GetInfo name accessors come in 2, 3 and MS families, like the parameter name tables,
        ' and return two-dimensional tables.
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoParamName2_J
            Case Else
                Return _GetInfoParamName2_E
        End Select
    End Function

    Function _GetInfoParamName3() As String(,)             '薄型用パラメータ
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoParamName3_J
            Case Else
                Return _GetInfoParamName3_E
        End Select
    End Function

    Function _GetInfoParamNameMS() As String(,)
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoParamNameMS_J
            Case Else
                Return _GetInfoParamNameMS_E
        End Select
    End Function


    '-----------------------------------------------------------------------------------------
    'パラメータデータ単位
    '-----------------------------------------------------------------------------------------

    Function _GetInfoParamUnit2() As String(,)
        ' Unit tables for the GetInfo families, chosen by the same language test as the GetInfo
        ' name tables, so fetch both under the same language setting.
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoParamUnit2_J
            Case Else
                Return _GetInfoParamUnit2_E
        End Select
    End Function

    Function _GetInfoParamUnit3() As String(,)             '薄型用パラメータ
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoParamUnit3_J
            Case Else
                Return _GetInfoParamUnit3_E
        End Select
    End Function

    Function _GetInfoParamUnitMS() As String(,)
        Select Case EditorMain.CommonClass.DisplayLanguge
            Case 0
                Return _GetInfoParamUnitMS_J
            Case Else
                Return _GetInfoParamUnitMS_E
        End Select
    End Function

End Class

''' <summary>
''' IsScriptState の戻り値
''' </summary>
Public Enum ScriptState As Integer
    ''' <summary>
    ''' NotActive and Finish share a value, and so do TemporaryStop and Halt. A returned state
    ''' cannot tell the two names in a pair apart, and in a Select Case over them only the first
    ''' matching case is ever reached.
    ''' </summary>
    NotActive = EditorMain.NO_SCRIPT
    Finish = EditorMain.NO_SCRIPT
    TemporaryStop = EditorMain.ACTIVE_NO_WRITE_READ
    Halt = EditorMain.ACTIVE_NO_WRITE_READ
End Enum

''' <summary>
''' IsMotorState の戻り値
''' </summary>
Public Enum MtrStateDefine As Integer
    ''' <summary>
    ''' The value is taken from EditorMain.NORMAL_CHECK, so comparisons against it stay in step if
    ''' that constant changes.
    ''' </summary>
    STOP_DONE = EditorMain.NORMAL_CHECK
End Enum

''' <summary>
''' ReadConfigFlag のビット
''' </summary>
Public Enum ConfigReadFlag As Integer
    ''' <summary>
    ''' The value 1 is the lowest bit of the flag word and should be tested with And rather than
    ''' equality: a flag of 3 And 1 gives 1, so the bit is set even though 3 is not equal to 1.
    ''' </summary>
    PointData_conf = 1
End Enum
