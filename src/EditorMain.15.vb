' Turns stored script steps into printable text lines and sends them to the printer or the print
' preview. The Print and Preview menu handlers call PrintTextForm, which fills ScrText with a
' title, a blank line and one line per step. ProgramAnalysisPrintOutText builds each step line; it
' uses ProgramAnalysisItem, CutSelCode, ConvertDispParamTitleToPrintForm and the Shift_JIS padding
' helpers, and it may set Input.SendCommandMode. BeginPrint resets a cursor through
' InitScrTextOut, and each PrintPage call then pulls lines through GetScrTextOut until the page is
' full or the text runs out. Setup text in SetText is printed the same way through InitSetTextOut
' and GetSetTextOut.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class EditorMain
    Inherits System.Windows.Forms.Form

    'プログラムIDを切り替える時のSEEDの機種位置情報保存バッファ

    '現在表示されているSEEDのプログラム番号

    'メンテモードを管理

    'CommonClass

    'DefineClass

    'Fnc

    'スクリプトのUNDO用領域

    '*******************************************************************************
    ' 機能      :  引数で渡された２次元配列に関して、1次元目を先頭としたソート
    ' 返り値    :  ソート後の２次元配列
    '*******************************************************************************
    Function SortArrayString(ByVal nDblArray(,) As String, ByVal iMax As Integer) As String(,)
        ' Rows 0 to iMax are read. Rows are sorted by the first column, each second-column value
        ' staying in its row, and the passed array is overwritten and also returned.
        Dim SortArray1(iMax) As String
        Dim SortArray2(iMax) As String
        Dim i As Integer

        For i = 0 To iMax
            SortArray1(i) = nDblArray(i, 0)
            SortArray2(i) = nDblArray(i, 1)
        Next i

        ' Array.Sort with two arrays orders the keys with the default string comparer and moves
        ' each second-column value with its key, so rows ("B","1"),("A","2") become
        ' ("A","2"),("B","1"). The sort is not stable, so the order of rows with equal keys is not
        ' fixed.
        Array.Sort(SortArray1, SortArray2)

        For i = 0 To iMax
            nDblArray(i, 0) = SortArray1(i)
            nDblArray(i, 1) = SortArray2(i)
        Next i

        SortArrayString = nDblArray

    End Function

    '*******************************************************************************
    '   １．機能：文字列の前に空白を設定する
    '       ３．発生プログラムで時の対応：root
    '*******************************************************************************
    Public Function SpacePlus(ByVal str As String, ByVal fig As Integer) As String
        Dim i As Integer
        Dim msal As Integer

        SpacePlus = str
        ' msal is how many characters str is short of fig. With ("12",4), msal is 2 and the result
        ' is "  12". With ("12345",3), msal is -2 and the string is cut instead of padded.
        msal = fig - str.Length

        If msal > 0 Then
            SpacePlus = str
            For i = 0 To msal - 1
                SpacePlus = " " & SpacePlus
            Next
        ElseIf msal < 0 Then
            ' Truncation keeps the rightmost fig characters, so ("12345",3) gives "345". A string
            ' of exactly fig characters is returned unchanged.
            SpacePlus = str.Substring(str.Length - fig, fig)
        End If
    End Function

    '*******************************************************************************
    '   １．機能：文字列の後ろに空白を挿入する
    '       ３．発生プログラムで時の対応：root
    '*******************************************************************************
    Public Function PlusSpace(ByVal str As String, ByVal fig As Integer) As String
        Dim i As Integer
        Dim msal As Integer

        PlusSpace = str
        ' Pads with spaces on the right up to fig characters, so ("ab",4) gives "ab  ".
        msal = fig - str.Length

        If msal > 0 Then
            PlusSpace = str
            For i = 0 To msal - 1
                PlusSpace = PlusSpace & " "
            Next
        ElseIf msal < 0 Then
            ' Truncation keeps the rightmost characters, as in SpacePlus, so ("abcdef",4) gives
            ' "cdef", not "abcd".
            PlusSpace = str.Substring(str.Length - fig, fig)
        End If
    End Function

    '*******************************************************************************
    ' 機能      :  日本国語版のために 文字列の前に空白を設定する
    '*******************************************************************************
    Public Function SpacePlusJis(ByVal str As String, ByVal fig As Integer) As String
        Dim i As Integer
        Dim msal
        Dim RealByteCount As Integer

        '文字コードを取得する
        RealByteCount = Encoding.GetEncoding("Shift_JIS").GetByteCount(str)
        SpacePlusJis = str
        ' The width is measured in Shift_JIS bytes rather than characters, so a full-width
        ' character counts as two columns. For "あA" (3 bytes) and fig 5, two spaces are added.
        msal = fig - RealByteCount

        If msal > 0 Then
            SpacePlusJis = str
            For i = 0 To msal - 1
                SpacePlusJis = " " & SpacePlusJis
            Next
        ElseIf msal < 0 Then
            ' Unlike SpacePlus, a string wider than fig is returned whole and never cut.
            SpacePlusJis = str
        End If
    End Function

    '*******************************************************************************
    ' 機能      :   日本国語版のために文字列の後ろに空白を挿入する
    '*******************************************************************************
    Public Function PlusSpaceJis(ByVal str As String, ByVal fig As Integer) As String
        Dim i As Integer
        Dim msal
        Dim RealByteCount As Integer

        '文字コードを取得する
        RealByteCount = Encoding.GetEncoding("Shift_JIS").GetByteCount(str)
        PlusSpaceJis = str
        ' The width is counted in Shift_JIS bytes, as in SpacePlusJis, so mixed full-width and
        ' half-width names line up in the printed columns.
        msal = fig - RealByteCount

        If msal > 0 Then
            PlusSpaceJis = str
            For i = 0 To msal - 1
                PlusSpaceJis = PlusSpaceJis & " "
            Next
        ElseIf msal < 0 Then
            ' A string wider than fig is returned unchanged, so a long name pushes the rest of the
            ' printed line to the right.
            PlusSpaceJis = str
        End If
    End Function

    '*******************************************************************************
    ' 機能      :   isHEXと同じ機能 全部に対応
    ' 返り値    :   String 
    '*******************************************************************************
    Public Function isHexString(ByVal Source As String) As Boolean
        Dim i As Integer
        Dim length As Integer

        ' The result is True only when Fnc.isHex returns True for every single character. The loop
        ' stops at the first False, and an empty string gives False.
        length = Source.Length

        If (length <> 0) Then
            For i = 0 To length - 1
                isHexString = Fnc.isHex(Source.Substring(i, 1))
                If (isHexString = False) Then
                    Exit For
                End If
            Next
        Else
            isHexString = False
        End If

    End Function

    '*******************************************************************************
    ' 機能      :   数値途中にある空白を押す
    ' 返り値    :   String  
    '*******************************************************************************
    Public Function SpaceFilter(ByVal Source As String) As String
        Dim i As Integer
        Dim length As Integer
        Dim ResultSpaceN As Integer
        Dim Result As String

        Result = Source
        length = Result.Length

        ' Each pass removes the first remaining space (U+0020 only, so tabs stay). There can be no
        ' more spaces than characters, so length passes are enough, and "1 2 3" becomes "123".
        If (length <> 0) Then
            For i = 0 To length - 1
                ResultSpaceN = Result.IndexOf(" ")
                If ResultSpaceN = -1 Then
                    Exit For
                End If
                Result = Result.Substring(0, ResultSpaceN) & Result.Substring(ResultSpaceN + 1)
            Next
        End If

        Return Result

    End Function


    '******************************************************************************
    ' 機能      :  印字用のスクリプトを作成する
    ' 返り値    :  None
    ' 機能説明  :  ID Script ---with Information
    ' 備考      : Input 区分
    '******************************************************************************
    Public Sub PrintTextForm(ByVal ID As Integer, ByVal ScrNo As Integer, ByVal StartLine As Integer, ByVal EndLine As Integer)
        Dim seperator As String 'データ系列間のセパレータ
        Dim StepNo As Integer
        Dim arrayPoint As Integer

        ' ScrText layout: index 0 holds the title, index 1 a blank line, and step lines start at
        ' index 2.
        seperator = PRINT_SEPERATOR
        arrayPoint = 1
        'スクリプトの表題印字
        ReDim Preserve ScrText(arrayPoint - 1)
        ScrText(arrayPoint - 1) = String.Format(TTL_PRINT_SCRIPT, (ID).ToString("d2"), ScrNo.ToString())
        arrayPoint = arrayPoint + 1
        ReDim Preserve ScrText(arrayPoint - 1)
        ScrText(arrayPoint - 1) = vbCrLf

        'スクリプトデータ印字
        For StepNo = StartLine To EndLine
            ' Step StepNo goes to index StepNo - StartLine + 2, so with StartLine 5, step 5 lands
            ' at index 2 and step 6 at index 3. If EndLine is below StartLine, only the title and
            ' blank line remain.
            ReDim Preserve ScrText(StepNo + arrayPoint - (StartLine - 1) - 1)
            ' Steps are numbered from 1, while SPDUndo rows for the displayed undo slot are
            ' indexed from 0, hence StepNo - 1.
            ScrText(StepNo + arrayPoint - (StartLine - 1) - 1) = ZeroPlus(StepNo.ToString("000"), LineNoFig) & " " & ProgramAnalysisPrintOutText(ID, StepNo, SPDUndo(UndoDisp, StepNo - 1), seperator)
        Next StepNo

    End Sub

    '******************************************************************************
    ' 機能      :  ID 指定行 データ解析関数
    ' 機能説明  :  ID Script ---with Information
    ' 備考      : Input 区分
    '******************************************************************************
    Public Function ProgramAnalysisPrintOutText(ByVal id As Integer, ByVal StepNo As Integer, ByVal data As String, ByVal seperator As String) As String
        Dim lAns As Integer
        Dim para As String
        Dim lString As Integer
        Dim sString As String
        Dim CnvString As String
        Dim lPrmFrom As Integer
        Dim lListNo As Integer

        Dim sParaTemp As String
        Dim lMask As Integer
        Dim sDummy As String
        Dim qChar As Integer
        Dim tChar As Integer
        Dim eChar As Integer
        Dim GetQ As Integer
        Dim GetT As Integer

        Dim OperationMode As Integer 'Operation Mode
        ' id is 1-based, so SEED and ModelName are indexed with id - 1. OperationMode later picks
        ' which half of the code-37 titles is printed.
        OperationMode = CommonClass.SEED(id - 1).FSet.MtrCtrlType.Mode

        ProgramAnalysisPrintOutText = ""
        sString = ""
        para = ""
        ' The first two hex characters of data are the command code, so data starting "91" gives
        ' lPrmFrom 145.
        lPrmFrom = Val("&H" & Mid(data(0) & data(1), 1))

        ' Codes 65 to 79 print two names: the element name for code 65, then the info element name
        ' for the actual code, each padded to its own print column.
        If (lPrmFrom >= 65 And lPrmFrom <= 79) Then
            'Global変数はScript表示領域
            ProgramAnalysisPrintOutText = PlusSpaceJis(DefineClass.ElementName(id, DefineClass.ParamForm_Find(id, 0, 65)), PRINT_CLM_COM)
            ProgramAnalysisPrintOutText = ProgramAnalysisPrintOutText & " " & PlusSpaceJis(DefineClass.GetInfoElementName(id, DefineClass.GetInfoParamForm_Find(id, 0, lPrmFrom)), PRINT_CLM_INF_COM)
        Else
            ProgramAnalysisPrintOutText = PlusSpaceJis(DefineClass.ElementName(id, DefineClass.ParamForm_Find(id, 0, lPrmFrom)), PRINT_CLM_COM)
        End If

        ' Code 100 with all parameter bytes FF (on models other than 2) prints the fixed TIM_REGI
        ' / TRG_REGI pair and skips the parameter list.
        If lPrmFrom = 100 And ModelName(id - 1) <> 2 And data.Equals("64FFFFFFFFFF") Then
            ProgramAnalysisPrintOutText = ProgramAnalysisPrintOutText & " " & DefineClass.TIM_REGI & seperator & DefineClass.TRG_REGI
        Else

            ' For code 145 the previous step's code (SPDUndo index StepNo - 2) is checked. Code
            ' 144 sets Input.SendCommandMode to 1, anything else sets it to 2, and the first step
            ' counts as "not 144". This shared mode is set before the parameters are read.
            If lPrmFrom = 145 Then
                'IF時=========================================================================================================================
                If StepNo >= 2 Then
                    qChar = Convert.ToInt32(SPDUndo(UndoDisp, StepNo - 2).Substring(0, 2), 16)

                Else
                    qChar = 0
                End If

                If qChar <> 144 Then
                    'GIVE INFOPRMFORM
                    Input.SendCommandMode = 2
                Else
                    'INPUT 
                    Input.SendCommandMode = 1
                End If
            End If
            'IF時=========================================================================================================================

            For lListNo = 0 To 5
                ' At most six parameters are read. PickUpSequenceData gets the data after the two
                ' code characters and returns para by reference, and a negative return ends the
                ' list. A positive return, passed on as paraNum, means the item is a list
                ' selection.
                lAns = CommonClass.PickUpSequenceData(id, lPrmFrom, lListNo, Mid(data, 3), para)
                sParaTemp = para  'Add 2012-01-17 LED 内容のLOG出力用に追加

                If lAns < 0 Then Exit For
                sString = ProgramAnalysisItem(id, StepNo, lPrmFrom, lListNo, lAns, data, para)
                'この行に設定されているデータを抽出時の機能コードを取り出し

                lPrmFrom = Val("&H" & data.Substring(0, 2))
                ' For a command with a jump entry, BlanchCom gives the byte offset of the jump
                ' target for conditions 1 and 2, and JpPrmNo tells which item (numbered from 1) is
                ' the jump parameter.
                Dim JumpI As Integer = Input.JpNoIndex(id, lPrmFrom)
                Dim JumpB As Integer


                If JumpI <> -1 Then

                    '条件１であって？ロード
                    JumpB = Input.BlanchCom(id, JumpI, 1)
                    If JumpB <> -1 Then
                        If Input.JpPrmNo(id, lPrmFrom, 1) = lListNo + 1 Then

                            ' When the jump item's text is not a plain integer, the target byte is
                            ' put in front as a line number. For example, JumpB 3 reads data
                            ' characters 6-7, and "0A" gives 10, so the text becomes
                            ' ZeroPlus("10") & ":" & the text.
                            If Int32.TryParse(sString, 0) = False Then
                                'Data Start
                                lString = Convert.ToInt32(data.Substring(JumpB * 2, 2), 16)
                                sString = ZeroPlus(lString.ToString, LineNoFig) & ":" & sString 'Load Data
                            End If

                        End If
                    End If

                    '条件２であって？ロード
                    JumpB = Input.BlanchCom(id, JumpI, 2)
                    If JumpB <> -1 Then
                        If Input.JpPrmNo(id, lPrmFrom, 2) = lListNo + 1 Then


                            If Int32.TryParse(sString, 0) = False Then

                                'Data Start
                                lString = Convert.ToInt32(data.Substring(JumpB * 2, 2), 16)
                                sString = ZeroPlus(lString.ToString, LineNoFig) & ":" & sString 'Load Data
                            End If

                        End If
                    End If



                End If


                ' For list items, sString holds the list index from ProgramAnalysisItem. It is
                ' parsed into lString and turned into the list text.
                If lAns > 0 Then
                    Int32.TryParse(sString, lString)
                    ' And binds tighter than Or, so this reads as (113, item 0) or (114, item 0 or
                    ' 2) or (128, item 1).
                    If lPrmFrom = 113 And lListNo = 0 Or lPrmFrom = 114 And (lListNo = 0 Or lListNo = 2) Or lPrmFrom = 128 And lListNo = 1 Then      '閾値設定の時はコンボボックスを変換しない
                        'リストコンボで出力

                        CnvString = DefineClass.ParamComboList(id, DefineClass(id, DefineClass.ParamForm_Find(id, 0, lPrmFrom), lListNo + 1), lString)

                        ' An index with no list entry falls back to entry 0, so something is still
                        ' printed.
                        If CnvString = "" Then
                            CnvString = DefineClass.ParamComboList(id, DefineClass(id, DefineClass.ParamForm_Find(id, 0, lPrmFrom), lListNo + 1), 0)
                        End If
                        sString = CutSelCode(CnvString)
                    ElseIf lPrmFrom >= 65 And lPrmFrom <= 79 Then     'Globar変数の内容をInfoPrm域にあるときの操作
                        ' Item 1 of code 74 prints the raw hex and its decimal value, so "1A"
                        ' gives "1A(26)". CutSelCode leaves it unchanged because it has no colon.
                        If lPrmFrom = 74 And lListNo = 1 Then 'Input  Number
                            sString = para & "(" & Convert.ToInt32(sParaTemp, 16).ToString & ")"
                            sString = CutSelCode(sString)
                        Else
                            CnvString = DefineClass.ParamComboList(id, DefineClass.GetInfoParamForm(id, DefineClass.GetInfoParamForm_Find(id, 0, lPrmFrom), lListNo + 1), lString)

                            If CnvString = "" Then
                                CnvString = DefineClass.ParamComboList(id, DefineClass.GetInfoParamForm(id, DefineClass.GetInfoParamForm_Find(id, 0, lPrmFrom), lListNo + 1), 0)
                            End If
                            sString = CutSelCode(CnvString)
                        End If
                    ElseIf lPrmFrom = 20 And (lListNo >= 1 And lListNo <= 2) And ModelName(id - 1) = 2 Then 'FIXの時は2進数表示
                        lString = Convert.ToInt32(data.Substring((lListNo + 1) * 2, 2), 16)
                        lMask = &H1 'Mask
                        sString = ""
                        ' Bits are added from the lowest bit upward, each one in front, and a
                        ' space goes in front after bit 3, so byte &HA5 prints as "1010 0101".
                        For qChar = 0 To 7
                            If (lString And lMask) = 0 Then
                                sDummy = "0" & sString
                            Else
                                sDummy = "1" & sString
                            End If
                            If qChar = 3 Then sDummy = " " & sDummy
                            lMask = lMask << 1
                            sString = sDummy
                        Next
                    ElseIf lPrmFrom = 85 And lListNo = 1 And ModelName(DispFixedID - 1) <> 2 Then 'Input  Number
                        sString = para & "(" & Convert.ToInt32(sParaTemp, 16).ToString & ")"
                        sString = CutSelCode(sString)
                    Else
                        ' All remaining list items are looked up in the parameter form's combo
                        ' list for this code, with fallback to entry 0 and the "XX:" prefix
                        ' removed.
                        CnvString = DefineClass.ParamComboList(id, DefineClass(id, DefineClass.ParamForm_Find(id, 0, lPrmFrom), lListNo + 1), lString)

                        If CnvString = "" Then
                            CnvString = DefineClass.ParamComboList(id, DefineClass(id, DefineClass.ParamForm_Find(id, 0, lPrmFrom), lListNo + 1), 0)
                        End If

                        sString = CutSelCode(CnvString)
                    End If
                ElseIf (ModelName(DispFixedID - 1) = 7 Or ModelName(DispFixedID - 1) = 8) And lPrmFrom = 87 And lListNo = 1 Then
                    lString = Convert.ToInt32(sString)
                    If lString And &HF000 Then
                        tChar = 1
                        lString = (lString And &HFFF) - 10
                        If lString < 0 Or lString > 15 Then lString = 0
                        para = DefineClass.ParamComboList(DispFixedID, 53, lString)
                        sString = CutSelCode(para)
                    Else
                        tChar = 0
                        sString = (lString And &HFFF).ToString
                    End If
                ElseIf (ModelName(DispFixedID - 1) = 7 Or ModelName(DispFixedID - 1) = 8) And lPrmFrom = 87 And lListNo = 2 Then
                    lString = Convert.ToInt32(sString)
                    If tChar = 1 Then
                        lString = (lString And &HFFF) - 10
                        If lString < 0 Or lString > 15 Then lString = 0
                        para = DefineClass.ParamComboList(DispFixedID, 53, lString)
                        sString = CutSelCode(para)
                    Else
                        sString = (lString And &HFFF).ToString
                    End If
                End If

                'タイトル文字列の取得
                If (lPrmFrom >= 65 And lPrmFrom <= 79) Then   'INFO用スクリプトの時
                    ' Info forms number their items from 1 (lListNo + 1), while ParamName and
                    ' ParamTanni receive lListNo directly.
                    sDummy = DefineClass.GetInfoParamName(id, DefineClass.GetInfoParamForm_Find(id, 0, lPrmFrom), lListNo + 1)
                    para = DefineClass.GetInfoParamTanni(id, DefineClass.GetInfoParamForm_Find(id, 0, lPrmFrom), lListNo + 1)
                Else                                                'ローダー用スクリプトの時
                    sDummy = DefineClass.ParamName(id, DefineClass.ParamForm_Find(id, 0, lPrmFrom), lListNo)
                    para = DefineClass.ParamTanni(id, DefineClass.ParamForm_Find(id, 0, lPrmFrom), lListNo)
                End If

                ' For item 0 of code 37 on models 2, 7 and 8, a two-line title or unit is split at
                ' CRLF. Modes other than 3/4 keep the first line, and modes 3/4 keep the second,
                ' so "A"+CRLF+"B" prints "A " or "B ".
                If lPrmFrom = 37 And lListNo = 0 Then
                    If ModelName(id - 1) = 2 Or ModelName(id - 1) = 7 Or ModelName(id - 1) = 8 Then
                        If OperationMode <> 3 And OperationMode <> 4 Then 'Alternating Flow Mode
                            GetQ = sDummy.IndexOf(vbCrLf)
                            GetT = para.IndexOf(vbCrLf)

                            If GetQ > 0 Then
                                sDummy = sDummy.Substring(0, GetQ) & " "
                            End If

                            If GetT > 0 Then
                                para = " " & para.Substring(0, GetT)
                            End If

                        Else
                            GetQ = sDummy.IndexOf(vbCrLf)
                            GetT = para.IndexOf(vbCrLf)

                            If GetQ > 0 Then
                                sDummy = sDummy.Substring(GetQ + 2) & " "
                            End If

                            If GetT > 0 Then
                                para = " " & para.Substring(GetT + 2)
                            End If
                        End If
                    Else
                        sDummy = ConvertDispParamTitleToPrintForm(sDummy, 0)
                        para = ConvertDispParamTitleToPrintForm(para, 1)
                    End If
                Else


                    ' For the jump parameter the unit is cleared, because its value already
                    ' carries the "NN:" line prefix.
                    JumpI = Input.JpNoIndex(id, lPrmFrom)
                    If JumpI <> -1 Then

                        '条件１であって？　その条件ジェンプなんだ
                        JumpB = Input.BlanchCom(id, JumpI, 1)
                        If JumpB <> -1 Then
                            If Input.JpPrmNo(id, lPrmFrom, 1) = lListNo + 1 Then
                                para = "" : sParaTemp = ""
                            End If
                        End If
                        '条件２であって？　その条件ジェンプなんだ
                        JumpB = Input.BlanchCom(id, JumpI, 2)
                        If JumpB <> -1 Then
                            If Input.JpPrmNo(id, lPrmFrom, 2) = lListNo + 1 Then
                                para = "" : sParaTemp = ""
                            End If
                        End If

                    End If

                    '↓補正スルー機能では以下が有効になる。
                    If lPrmFrom = 118 And lListNo = 0 Then
                        ' Code 118 item 0 prints only the first line of its title.
                        eChar = sDummy.IndexOf(vbCrLf)
                        sDummy = sDummy.Substring(0, eChar)
                    End If

                    sDummy = ConvertDispParamTitleToPrintForm(sDummy, 0)
                    para = ConvertDispParamTitleToPrintForm(para, 1)
                End If

                ' Per-item blanking: item 0 of code 119 loses title and unit. The listed items of
                ' codes 145, 85 and 115 lose only the unit. On models 1/2, code 37 blanks items
                ' 1-3 in modes other than 3/4 and items 1-2 in modes 3/4.
                If (lPrmFrom = 119 And lListNo = 0) Then
                    sDummy = ""
                    para = ""
                ElseIf lPrmFrom = 145 And lListNo = 0 Or lPrmFrom = 85 And (lListNo = 1 Or lListNo = 2) Or lPrmFrom = 115 And (lListNo = 0 Or lListNo = 1) Then
                    para = "" '               
                ElseIf lPrmFrom = 37 AndAlso (ModelName(id - 1) = 2 Or ModelName(id - 1) = 1) Then 'SYNC  ver00-10,00-11 SYNC 250
                    If OperationMode <> 3 And OperationMode <> 4 Then 'Alternating Flow Mode
                        Select Case lListNo
                            Case 1
                                sDummy = ""
                                para = ""
                                sString = ""
                            Case 2
                                sDummy = ""
                                para = ""
                                sString = ""
                            Case 3
                                sDummy = ""
                                para = ""
                                sString = ""
                        End Select
                    Else

                        Select Case lListNo
                            Case 1
                                sDummy = ""
                                para = ""
                                sString = ""
                            Case 2
                                sDummy = ""
                                para = ""
                                sString = ""
                        End Select

                    End If
                End If

                ' Item 0 follows the padded element name after a single space, and later items are
                ' joined with the separator.
                If lListNo = 0 Then
                    ProgramAnalysisPrintOutText = ProgramAnalysisPrintOutText & " " & sDummy & sString & para
                Else
                    ProgramAnalysisPrintOutText = ProgramAnalysisPrintOutText & seperator & sDummy & sString & para
                End If

            Next
        End If

    End Function

    '*******************************************************************************
    ' 機能説明  :  単表示されるアイテムを印刷用に変換
    '*******************************************************************************
    Public Function ConvertDispParamTitleToPrintForm(ByVal TtlStr As String, ByVal RLFlag As Integer) As String
        Dim res As Integer
        Dim mat As String
        Dim subs1 As String
        Dim subs2 As String

        mat = TtlStr

        ' RLFlag 0 is used for titles and adds a trailing space; RLFlag 1 is used for units and
        ' adds a leading space, so they frame the value between them.
        If RLFlag = 0 Then
            subs1 = " " : subs2 = ""
        Else
            subs1 = "" : subs2 = " "
        End If

        If mat <> "" Then
            ' A two-line text is joined with one space, so "Speed"+CRLF+"Max" with flag 0 becomes
            ' "Speed Max ". A leading CRLF is dropped first, so CRLF+"mm" with flag 1 becomes "
            ' mm".
            res = mat.IndexOf(vbCrLf)
            If res > 0 Then
                mat = subs2 & mat.Substring(0, res) & " " & mat.Substring(res + 2) & subs1
            ElseIf res = 0 Then
                mat = mat.Substring(2)
                res = mat.IndexOf(vbCrLf)
                If res <> -1 Then
                    mat = subs2 & mat.Substring(0, res) & " " & mat.Substring(res + 2) & subs1
                Else
                    mat = subs2 & mat & subs1
                End If
            Else
                mat = subs2 & mat & subs1
            End If
            ' When DisplayLanguge is 0, full-width characters are turned into narrow ones so the
            ' printed columns line up.
            If CommonClass.DisplayLanguge = 0 And mat <> "" Then
                mat = StrConv(mat, VbStrConv.Narrow, 0)
            End If
        End If
        ConvertDispParamTitleToPrintForm = mat
    End Function

    ''' <summary>
    ''' Each call draws the next lines from ScrText. The cursor in GetScrTextOut carries over
    ''' between pages, so every page continues where the last one stopped.
    ''' </summary>
    Private Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles pdScriptPDoc.PrintPage
        Dim linesPerPage As Single = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = ev.MarginBounds.Left
        Dim topMargin As Single = ev.MarginBounds.Top
        Dim line As String = Nothing
        ' Mono のプリンタの Graphics は 1/100 インチの値をポイント（1/72 インチ）で置くので、プレビュー以外は 0.72 倍にする
        ' （Graphics は全ページで同じもの：倍率は掛け重ねずに設定する）
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not CType(sender, System.Drawing.Printing.PrintDocument).PrintController.IsPreview Then ev.Graphics.Transform = New System.Drawing.Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)

        ' linesPerPage can be fractional, and the loop runs while count is below it, so 10.4 fits
        ' 11 lines.
        linesPerPage = ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)

        While count < linesPerPage
            line = GetScrTextOut()   'スクリプトテキストの取り出し
            If line Is Nothing Then
                Exit While
            End If

            yPos = topMargin + count * printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
            count = count + 1
        End While

        ' A non-null last line means the page filled before the text ran out, so the print system
        ' asks for another page.
        If line IsNot Nothing Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If

    End Sub

    ''' <summary>
    ''' Runs from BeginPrint, so every print or preview run starts again at ScrText(0) with the
    ''' current array size.
    ''' </summary>
    Private Sub InitScrTextOut()
        ' スクリプトの配列の要素数を取得する
        ScrTextLength = UBound(ScrText) + 1
        ' 配列の添え字を初期化
        ScrTextPoint = 0
    End Sub

    ''' <summary>
    ''' Nothing past the end tells PrintPage that the text is finished.
    ''' </summary>
    Private Function GetScrTextOut() As String
        Dim result As String = Nothing

        If ScrTextPoint < ScrTextLength Then
            ' 戻り値の取得
            result = ScrText(ScrTextPoint)
            ' 配列の添え字を1つ進める
            ScrTextPoint = ScrTextPoint + 1
        End If
        Return result
    End Function

    Private Sub tsmiScriptPRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiScriptPRange.Click
        ScriptPrintRangeDlg.ShowDialog()
    End Sub

    Private Sub tsmiScriptPrintPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiScriptPrintPageSetup.Click
        psScriptDlg.ShowDialog()
    End Sub

    Private Sub tsmiScriptPrintout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiScriptPrintout.Click
        ' ScrText is rebuilt for the displayed script and the chosen range before the dialog, so
        ' BeginPrint always finds fresh text.
        PrintTextForm(DispFixedID, Convert.ToInt32(nudScriptNo.Value), Print_StartLine, Print_EndLine)

        ' Nothing is printed unless the print dialog returns OK. The text built above simply stays
        ' unused otherwise.
        If (pScriptDlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            ' Mono のプレビューと印刷ダイアログは文書の PrintController を差し替えたままにする：印刷は毎回プリンタ用のものにする
            pdScriptPDoc.PrintController = New PrintControllerWithStatusDialog(New System.Drawing.Printing.StandardPrintController())
            pdScriptPDoc.Print()

        End If
    End Sub

    Private Sub tsmiScriptPrintView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiScriptPrintView.Click
        ' The text is rebuilt for each preview, and the preview window's icon follows Mainte_Mode.
        PrintTextForm(DispFixedID, Convert.ToInt32(nudScriptNo.Value), Print_StartLine, Print_EndLine)
        If (Mainte_Mode = 1) Then
            pprvScriptDlg.Icon() = My.Resources.SEED2ndMaintenance
        Else
            pprvScriptDlg.Icon() = My.Resources.SEED2nd
        End If
        pdScriptPDoc.PrintController = Nothing   ' 既定に戻す（Mono のプレビューは印刷用の PrintController があるとそれで印刷する）
        pprvScriptDlg.ShowDialog()
    End Sub

    Private Sub pdScriptPDoc_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles pdScriptPDoc.BeginPrint
        ' Resetting the cursor here lets the same ScrText be rendered again by a preview and then
        ' a print.
        InitScrTextOut()
    End Sub

    ''' <summary>
    ''' Must run before a setup print run, so that GetSetTextOut starts from SetText(0).
    ''' </summary>
    Private Sub InitSetTextOut()
        ' スクリプトの配列の要素数を取得する
        SetTextLength = UBound(SetText) + 1
        ' 配列の添え字を初期化
        SetTextPoint = 0
    End Sub

    ''' <summary>
    ''' Same page layout as PrintDoc_PrintPage, but the lines come from SetText through
    ''' GetSetTextOut.
    ''' </summary>
    Private Sub pdSetupPDoc_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles pdSetupPDoc.PrintPage
        Dim linesPerPage As Single = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = ev.MarginBounds.Left
        Dim topMargin As Single = ev.MarginBounds.Top
        Dim line As String = Nothing
        ' Mono のプリンタの Graphics は 1/100 インチの値をポイント（1/72 インチ）で置くので、プレビュー以外は 0.72 倍にする
        ' （Graphics は全ページで同じもの：倍率は掛け重ねずに設定する）
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not CType(sender, System.Drawing.Printing.PrintDocument).PrintController.IsPreview Then ev.Graphics.Transform = New System.Drawing.Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)

        linesPerPage = ev.MarginBounds.Height / printFont.GetHeight(ev.Graphics)

        While count < linesPerPage
            line = GetSetTextOut()  'データテキストの取り出し
            If line Is Nothing Then
                Exit While
            End If

            yPos = topMargin + count * printFont.GetHeight(ev.Graphics)
            ev.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat())
            count = count + 1
        End While

        If line IsNot Nothing Then
            ev.HasMorePages = True
        Else
            ev.HasMorePages = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the next SetText line and advances SetTextPoint, or Nothing once every line has been
    ''' handed out.
    ''' </summary>
    Private Function GetSetTextOut() As String
        Dim result As String = Nothing

        If SetTextPoint < SetTextLength Then
            ' 戻り値の取得
            result = SetText(SetTextPoint)
            ' 配列の添え字を1つ進める
            SetTextPoint = SetTextPoint + 1
        End If
        Return result
    End Function


    ''' <summary>
    ''' 1 パラメータの解析：para（PickUpSequenceData が取り出した 16 進文字列）を表示値にする。
    ''' paraNum &gt; 0（リスト選択）はリストの位置（該当無しは ""）、それ以外は値（3 バイトと &amp;H81 の 2 バイトは符号付き、
    ''' &amp;H77 と &amp;H91 の 5 バイトは文字列、&amp;H91 の 1 バイト項目は 16 進のまま）
    ''' </summary>
    Public Function ProgramAnalysisItem(ByVal ID As Integer, ByVal StepNo As Integer, ByRef cmd As Integer, ByRef listNo As Integer,
                                        ByRef paraNum As Integer, ByRef data As String, ByRef para As String) As String
        Dim value As Long
        Dim str As String = ""

        If para = "" Then Return ""
        If paraNum > 0 Then
            ' A list selection turns the hex code into its list index, so "03" becomes code 3. A
            ' code with no list entry gives "".
            value = DefineClass.GetComboListIndexFromCode(ID, cmd, listNo + 1, Convert.ToInt32(para, 16))
            If value < 0 Then Return ""
            Return value.ToString
        End If
        ' &H77 values of any length, and 10-character (5-byte) &H91 values, are decoded as text
        ' with trailing spaces trimmed.
        If cmd = &H77 Or (cmd = &H91 And para.Length = 10) Then
            Fnc.HexToASCII(para, str)
            Return str.TrimEnd()
        End If
        If cmd = &H91 Then Return para
        value = Convert.ToInt64(para, 16)
        ' Six hex characters are a signed 3-byte value, so "FFFFFE" (16777214) becomes -2.
        If para.Length = 6 And value > &H7FFFFF Then value -= &H1000000
        ' Four-character &H81 values are signed 16-bit, so "8000" becomes -32768.
        If cmd = &H81 And para.Length = 4 And value > &H7FFF Then value -= &H10000
        Return value.ToString
    End Function

    ''' <summary>
    ''' リスト項目 "XX:名称" の先頭コード "XX:" を取り除く
    ''' </summary>
    Public Function CutSelCode(ByVal s As String) As String
        ' Only the first colon counts: "03:Auto" gives "Auto". With no colon IndexOf returns -1,
        ' so the whole string is returned.
        Return s.Substring(s.IndexOf(":") + 1)
    End Function
End Class
