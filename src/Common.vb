''' <summary>
''' Holds the editor's shared settings and converts sequence commands between per-field user values
''' and hex text. The settings are serial-port defaults, jog defaults, a password table and SEED, a
''' table of 15 SetUp records indexed by ID - 1. ResistSequenceData copies six text boxes into an
''' array and passes it to ResistSequenceDataLine with EditorMain.InputOn raised.
''' ResistSequenceDataLine encodes each field at the byte width that DefineClass.SeqByteValue gives,
''' then pads the line to 12 characters. PickUpSequenceData goes the other way: it finds one field
''' in a hex line by summing the widths of the fields before it, and the two HexString methods turn
''' hex text into an Integer or a byte array. Encoding reads state held in EditorMain and Input, so
''' callers must set that state before calling.
''' </summary>
Public Class Common
    ''' <summary>
    ''' Passed as the second argument to ParamForm_Find and GetInfoParamForm_Find in
    ''' PickUpSequenceData. ResistSequenceDataLine passes a literal 0 in the same position, so the
    ''' two agree only while this stays 0.
    ''' </summary>
    Public Const StartCommandNo As Integer = 0

    Public DisplayLanguge As Integer = 0
    ''' <summary>
    ''' Equals the upper bound of PASSWORD, so it is the highest valid index and not the number of
    ''' slots.
    ''' </summary>
    Public Const PasswordItemsNo As Integer = 4
    Public CM4U As String = "CM4U"

    ''' <summary>
    ''' Defaults for a System.IO.Ports serial connection: port name, baud rate, data bits, parity,
    ''' stop bits and buffer sizes. They are plain public fields, so any caller can overwrite them
    ''' before the port is opened.
    ''' </summary>
    Public CANPortName As String = "COM6"
    Public CANBaudRate As Integer = 115200
    Public CANDataBits As Integer = 8
    Public CANParity As IO.Ports.Parity = IO.Ports.Parity.None
    Public CANStopBits As IO.Ports.StopBits = IO.Ports.StopBits.One
    Public CANReadBuffer As Integer = 8192
    Public CANWriteBuffer As Integer = 512

    Public CANHandshake As IO.Ports.Handshake = IO.Ports.Handshake.None

    ''' <summary>
    ''' Declared with upper bound 4, so it holds five strings at indices 0 to 4. That is the same
    ''' range as the values of the PasswordSet enum.
    ''' </summary>
    Public PASSWORD(4) As String

    ''' <summary>
    ''' Default jog profile values. Nothing in this class checks or clamps them.
    ''' </summary>
    Public JOGAccel As Integer = 10000
    Public JOGDecel As Integer = 10000
    Public JOGStartSpeed As Integer = 200
    Public JOGMaxCurrent As Integer = 50

    ''' <summary>
    ''' Starts as Nothing until a caller assigns a path.
    ''' </summary>
    Public CurrentFolder As String

    ''' <summary>
    ''' Fifteen SetUp records, read as SEED(ID - 1), so IDs run from 1 to 15. SetUp and its members
    ''' are structures, so writing through SEED(i).FSet... changes the array element in place, while
    ''' copying an element into a local variable and changing the copy leaves the array unchanged.
    ''' </summary>
    Public SEED(14) As SetUp


    ''' <summary>
    ''' Pads an even-length hex line with "00" pairs until it reaches 12 characters. For example,
    ''' "0A012C05" (length 8) gives 6 - 4 = 2 passes and becomes "0A012C050000". At 12 characters or
    ''' more the loop bound is 0 or less, so nothing is added.
    ''' </summary>
    Private Sub AddZeroString(ByRef Str As String)
        Dim CharLen, i As Integer

        CharLen = Str.Length

        For i = 1 To (6 - CharLen / 2)
            Str &= "00"
        Next

    End Sub

    ''' <summary>
    ''' Collects the six text boxes for one command and builds its hex line through
    ''' ResistSequenceDataLine, returning the result in Data. Element is the command code and Start
    ''' is the offset into the copied field array.
    ''' </summary>
    Public Sub ResistSequenceData(ID As Integer, ByRef Data As String, ByVal Element As Integer, ByVal StepNo As Integer,
                                  ByVal SorceData() As Windows.Forms.TextBox, ByVal Start As Integer)
        Dim StrDst(6), Dst, StrDst2 As String, i As Integer

        ' The six values land in slots 0 to 5 of a seven-slot array, and slot 6 stays Nothing.
        ' With Start = 1, the sixth field reads slot 6. ResistSequenceDataLine turns it into "0"
        ' because VB compares a Nothing string as equal to "".
        For i = 0 To 5
            StrDst(i) = SorceData(i).Text
        Next

        ' InputOn = True makes ResistSequenceDataLine take its combo-list branches, which map an
        ' index to the code stored in the list text. It is lowered again after the line is built.
        EditorMain.InputOn = True
        StrDst2 = ""
        Call ResistSequenceDataLine(ID, StrDst2, Element, StrDst, Start)

        Data = StrDst2
        EditorMain.InputOn = False
    End Sub


    ''' <summary>
    ''' Returns the hex of the first character's code, so "A" gives "41". An empty string gives
    ''' "20", the same result a space gives. ResistSequenceDataLine relies on this when it pads text
    ''' fields with spaces.
    ''' </summary>
    Public Function ConvertToASCIIHex(ByVal srcString As String) As String
        If srcString.Length = 0 Then Return ("20")

        Return Hex(Asc(srcString.Substring(0, 1)))

    End Function
    ''' <summary>
    ''' Extracts field Param + 1 of command Command from the hex line Org into Dst. It returns 0
    ''' when the field was taken whole, -1 when it has no width, and otherwise the 1-based character
    ''' position of a single-byte field. Example: with widths 1, 2 and 3 and Param = 2, End2 = (1 +
    ''' 2) * 2 = 6. Characters 6 to 11 then go into Dst and the function returns 0.
    ''' </summary>
    Public Function PickUpSequenceData(ByVal ID As Integer, ByVal Command As Integer, ByVal Param As Integer, ByVal Org As String, ByRef Dst As String) As Integer
        Dim Start As Integer
        Dim End2 As Integer
        Dim i, Start2 As Integer

        End2 = 0
        ' Sums the byte widths of the fields before the wanted one. Command 145 in SendCommandMode
        ' 1 counts every field as one byte instead of asking SeqByteValue.
        For i = 1 To Param
            If Command = 145 And Input.SendCommandMode = 1 Then
                End2 += 1
            Else
                End2 += EditorMain.DefineClass.SeqByteValue(ID, Command, i)
            End If

        Next i

        ' Converts the byte offset into a character offset, because each byte is two hex
        ' characters.
        End2 *= 2

        Dst = ""
        ' Single-byte fields, and every field of command 145 in SendCommandMode 1, are checked
        ' against the parameter-form tables. A form value of 1 means the field is copied and 0 is
        ' returned. Any other value falls through to the position-returning code.
        If EditorMain.DefineClass.SeqByteValue(ID, Command, Param + 1) = 1 Or (Command = 145 And Input.SendCommandMode = 1) Then
            ' Commands 65 to 79 take their form from the GetInfoParamForm table, and all other
            ' commands take it from ParamForm.
            If Command >= 65 And Command <= 79 Then
                If EditorMain.DefineClass.GetInfoParamForm(ID, EditorMain.DefineClass.GetInfoParamForm_Find(ID, StartCommandNo, Command), Param + 1) = 1 Then
                    For i = End2 + 1 To End2 + EditorMain.DefineClass.SeqByteValue(ID, Command, Param + 1) * 2
                        Dst &= Org(i - 1)
                    Next i
                    Start = 0
                    Return (Start)
                End If
            Else
                If EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, StartCommandNo, Command), Param + 1) = 1 Then
                    ' In this mode each field is taken as exactly two characters, matching the
                    ' one-byte count used for End2.
                    If Command = 145 And Input.SendCommandMode = 1 Then
                        For i = End2 + 1 To End2 + 2
                            Dst &= Org(i - 1)
                        Next i
                        Start = 0
                    Else
                        For i = End2 + 1 To End2 + EditorMain.DefineClass.SeqByteValue(ID, Command, Param + 1) * 2
                            Dst &= Org(i - 1)
                        Next i
                        Start = 0
                    End If

                    Return (Start)
                End If

            End If
            ' Reached when the form is not 1. The field is still copied, but the return value
            ' tells the caller it is not a form-1 field.
            If Command = 145 And Input.SendCommandMode = 1 Then
                For i = End2 + 1 To End2 + EditorMain.DefineClass.SeqByteValue(ID, Command, Param + 1) * 2
                    Dst &= Org(i - 1)
                Next i
                Start = -1
            Else
                For i = End2 + 1 To End2 + EditorMain.DefineClass.SeqByteValue(ID, Command, Param + 1) * 2
                    Dst &= Org(i - 1)
                Next i
                ' Returns the 1-based position of the field's first character. For example, with
                ' widths 1 and 1 and Param = 1, End2 = 2, Org(2) and Org(3) are copied, and 3 is
                ' returned.
                Start = End2 + 1
            End If
        Else
            ' Multi-byte fields use 0-based indexes, so they copy the same characters, End2 to
            ' End2 + width * 2 - 1, as the 1-based loops above.
            If EditorMain.DefineClass.SeqByteValue(ID, Command, Param + 1) > 1 Then
                For i = End2 To End2 + EditorMain.DefineClass.SeqByteValue(ID, Command, Param + 1) * 2 - 1
                    Dst &= Org(i)
                Next i
                Start = 0
            Else
                ' A width of 0 or less leaves Dst empty.
                Start = -1
            End If
        End If

        Return (Start)
    End Function

    ''' <summary>
    ''' Reads ByteLen hex characters starting at character Start as one big-endian number. Here
    ''' ByteLen counts characters, not bytes. For example, "01F4" with ByteLen = 4 gives 1 * 16^2 +
    ''' 244 * 16^0 = 500.
    ''' </summary>
    Public Function HexStringToOctBinaryChange(ByVal srcData As String, ByVal ByteLen As Integer, ByVal Start As Integer) As Integer
        Dim SrdByteLen As Integer
        Dim StrLen As Integer
        Dim i As Integer

        SrdByteLen = ByteLen * 2
        StrLen = 0
        ' The last pair starts at i = ByteLen - 2, so srcData must hold characters up to Start +
        ' ByteLen - 1. Start is a 0-based character index.
        For i = 0 To ByteLen - 2 Step 2
            ' Each pair is parsed with Val and an "&H" prefix, so it is read as hex. The pair is
            ' then weighted by a power of 16, computed as a Double, before CInt converts the sum.
            StrLen = CInt(StrLen + Val("&H" & Mid(srcData(Start + i) & srcData(Start + i + 1), 1)) * (16 ^ (ByteLen - 2 - i)))
        Next i
        Return (StrLen)
    End Function

    ''' <summary>
    ''' Writes ByteLen bytes, parsed from pairs of hex characters starting at character Start, into
    ''' dstData. Unlike HexStringToOctBinaryChange, ByteLen here counts bytes. dstData must already
    ''' have at least ByteLen elements. For example, "0A1B" with ByteLen = 2 fills dstData(0) = 10
    ''' and dstData(1) = 27.
    ''' </summary>
    Public Sub HexStringToOctBinaryArrayChange(ByVal srcData As String, ByRef dstData() As Byte, ByVal ByteLen As Integer, ByVal Start As Integer)
        Dim SrdByteLen As Integer
        Dim i As Integer

        For i = 0 To ByteLen * 2 - 1 Step 2
            ' i only takes even values, so i / 2 is a whole number and converts exactly to the
            ' array index.
            dstData(i / 2) = Convert.ToByte(Val("&H" & Mid(srcData(Start + i) & srcData(Start + i + 1), 1)))
        Next i
    End Sub

    ''' <summary>
    ''' Builds the hex line for one command. The line is the two-character command code followed by
    ''' each field at the width that SeqByteValue gives, padded to 12 characters by AddZeroString.
    ''' Fields are read from SorceData(Start) onward. Each (Element, field) pair takes the first
    ''' matching ElseIf, so the order of the branches decides which rule applies when conditions
    ''' overlap.
    ''' </summary>
    Public Sub ResistSequenceDataLine(ByVal ID As Integer, ByRef Data As String, ByVal Element As Integer,
                                      ByVal SorceData() As String, ByVal Start As Integer)
        Dim StrDst, Num, TextData As String
        Dim i, kotae, paramNo, Form, value, ByteLen As Integer
        ' Zero prefixes for the default encoding. They are indexed by width / 2: width 1 gives
        ' index 0, width 2 gives index 1, and widths 3 and 4 give index 2.
        Dim NoBank As String() = New String(2) {"0", "000", "0000000"}
        Dim MtrCtrl As Integer

        ' The motor control mode of this ID. Only the Element 36 limits depend on it.
        MtrCtrl = EditorMain.CommonClass.SEED(ID - 1).FSet.MtrCtrlType.Mode

        StrDst = ""
        For i = 1 To 6

            ' Writing "0" into an empty field also changes the caller's array, because arrays are
            ' passed by reference even when the parameter is ByVal.
            If SorceData(i + Start - 1) = "" Then SorceData(i + Start - 1) = "0"

            ' All three branches make the same call, each with the value of Element. kotae then
            ' holds the byte width of field i.
            If Element = 127 Then
                kotae = EditorMain.DefineClass.SeqByteValue(ID, 127, i)
            ElseIf Element = 0 Then
                kotae = EditorMain.DefineClass.SeqByteValue(ID, 0, i)
            Else
                kotae = EditorMain.DefineClass.SeqByteValue(ID, Element, i)
            End If
            ' The first field with zero width ends the line, so any fields after it are never
            ' encoded.
            If kotae = 0 Then Exit For

            ' The combo-list lookup runs whether InputOn is True or False, because both branches
            ' below are identical.
            If (Element = 115 And (i = 1 Or i = 2)) Then
                If EditorMain.InputOn = False Then
                    value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))

                    TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), value)
                    If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), 0)
                    ' The list entry's text must start with two hex digits, which become the byte.
                    ' Substring throws if the text is shorter than two characters.
                    value = Convert.ToInt32(TextData.Substring(0, 2), 16)

                    StrDst &= EditorMain.ZeroPlus(Hex(value), 2)
                ElseIf EditorMain.InputOn = True Then
                    value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))

                    TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), value)
                    If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), 0)
                    value = Convert.ToInt32(TextData.Substring(0, 2), 16)

                    StrDst &= EditorMain.ZeroPlus(Hex(value), 2)
                End If

            ElseIf (Element = 95 And i = 2) Or (Element = 122 And i = 1) Then
                ' Stored one higher than entered, so 0 becomes Hex(1).
                StrDst &= EditorMain.ZeroPlus(Hex(EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1)) + 1), 2)

            ElseIf (EditorMain.ModelName(ID - 1) = 2 And Element = 37 And (i = 2 Or i = 3 Or i = 4)) Or
                    (EditorMain.ModelName(ID - 1) <> 2 And Element = 37 And i = 3) Then
                ' Element 37 keeps its model-dependent one-byte fields here. Field 1 of Element 37
                ' is handled by a later branch as a 16-bit value.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < 0 Then
                    value = 0
                ElseIf value > 255 Then
                    value = 255
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf Element = 129 And i = 4 Then
                ' Clamped to ±32767 before being passed to ZeroPlus with a width argument of 4.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < -32767 Then
                    value = -32767
                ElseIf value > 32767 Then
                    value = 32767
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 4)

            ElseIf (Element = 117 And i = 2) Then
                ' Clamped to the unsigned 16-bit range 0 to 65535.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < 0 Then
                    value = 0
                ElseIf value > 65535 Then
                    value = 65535
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 4)

            ElseIf Element = 35 And i = 1 Then
                ' Same as the branch above, but the lower limit is 1, so 0 or a negative value is
                ' stored as 1.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < 1 Then
                    value = 1
                ElseIf value > 65535 Then
                    value = 65535
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 4)

            ElseIf Element = 36 And (i = 1 Or i = 2) Then
                ' Models 3 to 6 in motor control mode 3 use the ACDC limits from DefineClass.
                ' Every other case uses the STMC limits.
                If (EditorMain.ModelName(ID - 1) = 3 Or EditorMain.ModelName(ID - 1) = 4 _
                        Or EditorMain.ModelName(ID - 1) = 5 Or EditorMain.ModelName(ID - 1) = 6) And MtrCtrl = 3 Then
                    value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                    If value < EditorMain.DefineClass.SEED3_ACDC_RAT_MIN Then
                        value = EditorMain.DefineClass.SEED3_ACDC_RAT_MIN
                    ElseIf value > EditorMain.DefineClass.SEED3_ACDC_RAT_MAX Then
                        value = EditorMain.DefineClass.SEED3_ACDC_RAT_MAX
                    End If
                    StrDst &= EditorMain.ZeroPlus(Hex(value), 4)
                Else
                    value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                    If value < EditorMain.DefineClass.SEED3_STMC_RAT_MIN Then
                        value = EditorMain.DefineClass.SEED3_STMC_RAT_MIN
                    ElseIf value > EditorMain.DefineClass.SEED3_STMC_RAT_MAX Then
                        value = EditorMain.DefineClass.SEED3_STMC_RAT_MAX
                    End If
                    StrDst &= EditorMain.ZeroPlus(Hex(value), 4)
                End If

            ElseIf (Element = 95 And i = 3) Or
                        (Element = 128 And i = 3) Then
                ' Clamped to the signed 24-bit range, -8388608 to 8388607, which fits the six hex
                ' digits requested.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < -8388608 Then
                    value = -8388608
                ElseIf value > 8388607 Then
                    value = 8388607
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 6)

            ElseIf (Element = 32 And i = 1) Then
                ' Field 1 of Element 32 ignores the text box and uses Input.Current instead,
                ' clamped to 1 to 200.
                value = Input.Current
                If value < 1 Then
                    value = 1
                ElseIf value > 200 Then
                    value = 200
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 4)

            ElseIf (Element = 32 And i = 2) Then
                ' Clamped to 0 to 100 and passed with a width argument of 2.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < 0 Then
                    value = 0
                ElseIf value > 100 Then
                    value = 100
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (((Element = 98 Or Element = 101 Or Element = 107) And i = 1)) Then
                ' Out-of-range values are not clamped and converted. They are replaced directly
                ' with "0000" below 0 or "FFFF" above 65535.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < 0 Then
                    StrDst &= ("0000")
                ElseIf value > 65535 Then
                    StrDst &= ("FFFF")
                Else
                    StrDst &= EditorMain.ZeroPlus(Hex(value), 4)
                End If

            ElseIf (((Element = 99 Or Element = 102 Or Element = 108 Or Element = 37) And i = 1)) Then
                ' Behaves exactly like the branch above. Field 1 of Element 37 lands here because
                ' the earlier Element 37 branch never covers field 1.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < 0 Then
                    StrDst &= ("0000")
                ElseIf value > 65535 Then
                    StrDst &= ("FFFF")
                Else
                    StrDst &= EditorMain.ZeroPlus(Hex(value), 4)
                End If


            ElseIf ((((Element = 100 Or Element = 101 Or Element = 102 Or Element = 97 Or Element = 98 Or Element = 99) And i = 2) _
                            Or ((Element = 38 Or Element = 39) And i = 1))) Then
                ' On models 3 to 8, field 2 of Element 100 may hold the TRG_REGI text instead of a
                ' number. That text is written as "FFFFFF", and any other text is parsed and
                ' clamped to 24 bits.
                If (EditorMain.ModelName(ID - 1) = 3 Or EditorMain.ModelName(ID - 1) = 4 Or EditorMain.ModelName(ID - 1) = 5 Or EditorMain.ModelName(ID - 1) = 6 _
                                Or EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8) And Element = 100 And i = 2 Then
                    If (SorceData(i + Start - 1).Equals(EditorMain.DefineClass.TRG_REGI)) Then
                        StrDst &= ("FFFFFF")
                    Else
                        value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                        If value < -8388608 Then
                            value = -8388608
                        ElseIf value > 8388607 Then
                            value = 8388607
                        End If
                        StrDst &= EditorMain.ZeroPlus(Hex(value), 6)
                    End If
                Else
                    value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                    If value < -8388608 Then
                        value = -8388608
                    ElseIf value > 8388607 Then
                        value = 8388607
                    End If
                    StrDst &= EditorMain.ZeroPlus(Hex(value), 6)
                End If

            ElseIf (Element = 106 Or Element = 107 Or Element = 108) And i = 2 Then
                ' Written without any clamp.
                StrDst &= EditorMain.ZeroPlus(Hex(EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))), 2)

            ElseIf (Element = 93) And i = 2 Then
                ' 0 to 254 are written as they are, a negative value becomes "01", and 255 or more
                ' becomes "FF".
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value >= 0 And value < 255 Then
                    StrDst &= EditorMain.ZeroPlus(Hex(value), 2)
                ElseIf value < 0 Then
                    StrDst &= "01"
                Else
                    StrDst &= "FF"
                End If

            ElseIf (Element = 93 Or Element = 80 Or Element = 81 Or Element = 95 _
                            Or Element = 82 Or Element = 83 Or Element = 84 Or Element = 85 Or Element = 144) And i = 1 Then
                ' The raw number is kept when InputOn is False. When it is True, the number is
                ' used as an index into the combo list, and the entry's text decides the byte.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If EditorMain.InputOn = True Then
                    TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), value)
                    If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), 0)
                    ' Entries longer than two characters give their first two characters as hex.
                    ' Shorter entries are parsed as a whole decimal number, which throws on
                    ' non-numeric text.
                    If TextData.Length > 2 Then
                        value = Convert.ToInt32(TextData.Substring(0, 2), 16)
                    Else
                        value = Convert.ToInt32(TextData)
                    End If

                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (EditorMain.InputOn = True) And (Element = 85 And i = 2) And (EditorMain.ModelName(ID - 1) <> 2) Then
                ' On models 3 to 8 with the Numeric box checked, the typed number is written
                ' directly. Otherwise it goes through the combo list like the other InputOn
                ' fields.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))

                If Not ((EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8 Or EditorMain.ModelName(ID - 1) = 3 Or EditorMain.ModelName(ID - 1) = 4 _
                                            Or EditorMain.ModelName(ID - 1) = 5 Or EditorMain.ModelName(ID - 1) = 6) And Input.ckbNumeric.Checked = True) Then

                    TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), value)
                    If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), 0)
                    value = Convert.ToInt32(TextData.Substring(0, 2), 16)
                End If

                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (Element = 65 Or Element = 66 Or Element = 67 Or Element = 68 Or Element = 69 _
                            Or Element = 71 Or Element = 72 Or Element = 74) And i = 1 Then
                ' Commands 65 to 74 in this set take their list from the GetInfoParamForm table
                ' instead of ParamForm. In the same way, PickUpSequenceData treats 65 to 79.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If EditorMain.InputOn = True Then
                    TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.GetInfoParamForm(ID, EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Element), i), value)
                    If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.GetInfoParamForm(ID, EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Element), i), 0)
                    If TextData.Length > 2 Then
                        value = Convert.ToInt32(TextData.Substring(0, 2), 16)
                    Else
                        value = Convert.ToInt32(TextData)
                    End If
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (Element = 96 And i = 2) Or (Element = 94 And i = 2) Or (Element = 92 And i = 2) Or
                        ((Element = 112 Or Element = 97 Or Element = 100 Or Element = 106 Or Element = 121) And i = 1) Then
                ' Works like the TRG_REGI case, but for 16-bit fields. On models 3 to 8, field 1
                ' of Element 100 equal to TIM_REGI becomes "FFFF".
                If (EditorMain.ModelName(ID - 1) = 3 Or EditorMain.ModelName(ID - 1) = 4 Or EditorMain.ModelName(ID - 1) = 5 Or EditorMain.ModelName(ID - 1) = 6 _
                                Or EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8) And (Element = 100 And i = 1) Then
                    If (SorceData(i + Start - 1).Equals(EditorMain.DefineClass.TIM_REGI)) Then
                        StrDst &= ("FFFF")
                    Else
                        value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                        If value < 0 Then
                            StrDst &= ("0000")
                        ElseIf value > 65535 Then
                            StrDst &= ("FFFF")
                        Else
                            StrDst &= EditorMain.ZeroPlus(Hex(value), 4)
                        End If
                    End If
                Else
                    value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                    If value < 0 Then
                        StrDst &= ("0000")
                    ElseIf value > 65535 Then
                        StrDst &= ("FFFF")
                    Else
                        StrDst &= EditorMain.ZeroPlus(Hex(value), 4)
                    End If
                End If

            ElseIf (EditorMain.InputOn = True) And (Element = 116 And i = 1) And (EditorMain.ModelName(ID - 1) <> 2) Then
                ' Reached only with InputOn True on models other than 2. Otherwise field 1 of
                ' Element 116 falls through to a later branch.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), value)
                If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), 0)
                value = Convert.ToInt32(TextData.Substring(0, 2), 16)

                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (Element = 96 Or Element = 94 Or Element = 92) And i = 3 Then
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                ' Field 1 of the same command is read again here as a count.
                ByteLen = Convert.ToInt32(SorceData(1 + Start - 1))

                ' The line-number field is encoded only when field 1 holds 1. Any other count
                ' gives "00". Field 1 goes through Convert.ToInt32, so non-numeric text throws
                ' here. Values below 1 become "01" and values at or above MaxLineNo become "63".
                If ByteLen = 1 Then
                    If value < 1 Then
                        StrDst &= "01"
                    ElseIf value > 0 And value < 16 Then
                        StrDst &= "0" & Hex(value)
                    ElseIf value > 15 And value < EditorMain.DefineClass.MaxLineNo(ID - 1) Then
                        StrDst &= Hex(value)
                    ElseIf value >= EditorMain.DefineClass.MaxLineNo(ID - 1) Then
                        StrDst &= "63"
                    End If
                Else
                    StrDst &= "00"
                End If

            ElseIf (Element = 118 And (i = 2 Or i = 3)) Or
                        (Element = 113 And i = 4) Or
                        (Element = 114 And (i = 4 Or i = 5)) Or
                        (Element = 120 And i = 1) Then
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                ' Same mapping as the line-number field above, without the count check. Values
                ' below 1 become "01" and values from MaxLineNo up become "63".
                If value < 1 Then
                    StrDst &= "01"
                ElseIf value > 0 And value < 16 Then
                    StrDst &= "0" & Hex(value)
                ElseIf value > 15 And value < EditorMain.DefineClass.MaxLineNo(ID - 1) Then
                    StrDst &= Hex(value)
                ElseIf value >= EditorMain.DefineClass.MaxLineNo(ID - 1) Then
                    StrDst &= "63"
                End If

            ElseIf (Element = 116 And (i = 2 Or i = 3)) Or
                        (Element = 112 And i = 2) Then
                ' Unlike the line-number branches above, 0 is allowed here and written as "00". A
                ' negative value also becomes "00".
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value < 0 Then
                    StrDst &= "00"
                ElseIf value >= 0 And value < 16 Then
                    StrDst &= "0" & Hex(value)
                ElseIf value > 15 And value < EditorMain.DefineClass.MaxLineNo(ID - 1) Then
                    StrDst &= Hex(value)
                ElseIf value >= EditorMain.DefineClass.MaxLineNo(ID - 1) Then
                    StrDst &= "63"
                End If

            ElseIf (EditorMain.InputOn = True) And (Element = 114 And (i = 1 Or i = 3)) Or
                        (Element = 113 And i = 1) Or
                        (Element = 129 And i = 1) Or
                        (Element = 128 And i = 2) Or
                        (Element = 128 And i = 1) Then
                ' And binds tighter than Or, so InputOn only gates Element 114. Field 1 of Element
                ' 113, fields 1 and 2 of Element 128, and field 1 of Element 129 use the combo
                ' list even when InputOn is False.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), value)
                If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), 0)
                value = Convert.ToInt32(TextData.Substring(0, 2), 16)

                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf EditorMain.InputOn = True And Element = 129 And i = 2 Then
                ' Uses the same combo-list mapping as the branch above, for field 2 of Element
                ' 129.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), value)
                If (TextData = "") Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), 0)
                value = Convert.ToInt32(TextData.Substring(0, 2), 16)

                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (EditorMain.InputOn = True) And (Element = 74 And i = 2) Then
                ' Same Numeric-box bypass as Element 85 field 2, but the list comes from the
                ' GetInfoParamForm table.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))

                If Not ((EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8 Or EditorMain.ModelName(ID - 1) = 3 Or EditorMain.ModelName(ID - 1) = 4 _
                                            Or EditorMain.ModelName(ID - 1) = 5 Or EditorMain.ModelName(ID - 1) = 6) And Input.ckbNumeric.Checked = True) Then

                    TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.GetInfoParamForm(ID, EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Element), i), value)
                    If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.GetInfoParamForm(ID, EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Element), i), 0)
                    value = Convert.ToInt32(TextData.Substring(0, 2), 16)
                End If

                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (Element = 93 And i = 3) Then
                ' 0 stays "00". Any other value is shifted up by 9, so 1 is passed as Hex(10).
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value = 0 Then
                    StrDst &= "00"
                Else
                    StrDst &= EditorMain.ZeroPlus(Hex(value + 10 - 1), 2)
                End If

            ElseIf ((Element = 129) And i = 3) Then
                ' Stored one higher than entered, like the other offset-by-one fields.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                StrDst &= EditorMain.ZeroPlus(Hex(value + 1), 2)

            ElseIf ((Element = 114 Or Element = 113) And i = 2) Then
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                StrDst &= EditorMain.ZeroPlus(Hex(value + 1), 2)

            ElseIf (Element = 145) Then
                ' In SendCommandMode 1, each field of Element 145 appends SorceData(0) to
                ' SorceData(4), upper-cased. The hex text is taken as typed, and Start is not
                ' applied. kotae is reused as the counter, which is harmless because it is reset
                ' at the top of the next pass.
                If Input.SendCommandMode = 1 Then
                    For kotae = 1 To 5
                        StrDst &= EditorMain.ZeroPlus(UCase(SorceData(kotae - 1)), 2)
                    Next
                Else
                    ' Text shorter than 5 characters is padded with spaces, and only the first 5
                    ' characters are encoded. For example, "AB" becomes "AB   " and then
                    ' "4142202020".
                    Num = SorceData(i + Start - 1)
                    Form = Num.Length
                    If Form < 5 Then
                        For kotae = 1 To 5 - Form
                            Num &= " "
                        Next
                    End If

                    For kotae = 1 To 5
                        StrDst &= ConvertToASCIIHex(Num.Substring(kotae - 1, 1))
                    Next
                End If

            ElseIf (Element = 119 And i = 1) Then
                ' Same 5-character text encoding as Element 145 in its normal mode.
                Num = SorceData(i + Start - 1)
                Form = Num.Length
                If Form < 5 Then
                    For kotae = 1 To 5 - Form
                        Num &= " "
                    Next
                End If

                For kotae = 1 To 5
                    StrDst &= ConvertToASCIIHex(Num.Substring(kotae - 1, 1))
                Next

            ElseIf (Element = 144 And i = 2) Then
                ' Appends SorceData(1) upper-cased as hex text, whatever Start is. As a side
                ' effect, it stores the value of nudDataBox1 in Input.TargetIDSet.
                StrDst &= UCase(SorceData(1))
                Input.TargetIDSet = Convert.ToInt32(CType(Input.nudDataBox1, NumericUpDown).Value)

            ElseIf ((Element = 117 Or Element = 118) And i = 1) Then
                ' Stored one higher than entered.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1)) + 1
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf ((Element = 118) And i = 2) Then
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (EditorMain.InputOn = True) And (Element = 71 And i = 2) Then
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))

                TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.GetInfoParamForm(ID, EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Element), i), value)
                If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.GetInfoParamForm(ID, EditorMain.DefineClass.GetInfoParamForm_Find(ID, 0, Element), i), 0)
                value = Convert.ToInt32(TextData.Substring(0, 2), 16)
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (Element = 111 And i = 1) Then
                ' 0 and 1 are kept, and anything above 1 is stored as 255, which Hex gives as
                ' "FF".
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                If value > 1 Then
                    value = 255
                End If
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (EditorMain.InputOn = True) And (Element = 20 And (i = 2 Or i = 3)) And (EditorMain.ModelName(ID - 1) = 2) Then
                ' Packs a string of binary digits into one byte. Characters 8, 7, 6 and 5 become
                ' bits 0 to 3, characters 3, 2, 1 and 0 become bits 4 to 7, and character 4 is
                ' skipped. For example, "100000001" gives &H80 Or &H01 = &H81.
                value = 0

                Dim value2 As Integer = &H1

                For kotae = 0 To 7
                    If kotae < 4 Then
                        paramNo = 8 - kotae
                    Else
                        paramNo = 8 - kotae - 1
                    End If
                    Try
                        If SorceData(i + Start - 1).Substring(paramNo, 1) = "1" Then
                            value = value Or value2
                        End If
                    Catch
                        ' Positions past the end of a short string throw and reset value to 0. The
                        ' highest positions are visited first, so this only clears bits that could
                        ' not have been set yet, and the missing digits read as 0.
                        value = CInt("0")
                    End Try
                    value2 <<= 1

                Next
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf (EditorMain.InputOn = True) And (Element = 20 And (i = 2 Or i = 3)) And (EditorMain.ModelName(ID - 1) <> 2) Then
                ' On models other than 2, fields 2 and 3 of Element 20 use the combo list instead
                ' of a binary string.
                value = EditorMain.Fnc.ConvertToInt32(SorceData(i + Start - 1))
                TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), value)
                If TextData = "" Then TextData = EditorMain.DefineClass.ParamComboList(ID, EditorMain.DefineClass.ParamForm(ID, EditorMain.DefineClass.ParamForm_Find(ID, 0, Element), i), 0)
                value = Convert.ToInt32(TextData.Substring(0, 2), 16)
                StrDst &= EditorMain.ZeroPlus(Hex(value), 2)

            ElseIf Element = 58 Then
                If EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8 Then
                    ' On models 7 and 8 the field is parsed with Convert.ToInt32, which throws on
                    ' non-numeric text, unlike Val. It is formatted with ToString("X") and passed
                    ' to PadZeroM with a width argument of width * 4.
                    StrDst &= EditorMain.PadZeroM(Convert.ToInt32(SorceData(i + Start - 1)).ToString("X"), kotae * 4)
                Else
                    ' Prefixes zeros from NoBank and keeps the rightmost width * 2 characters. For
                    ' example, width 2 and "300" give "000" & "12C", which becomes "012C". Val
                    ' turns non-numeric text into 0.
                    StrDst &= Right(NoBank(kotae / 2) & Hex(Val(SorceData(i + Start - 1))), kotae * 2)
                End If

            ElseIf Element = 59 Then
                ' i never drops below 1, so the model 7 and 8 path applies only to field 1. Other
                ' fields use the default encoding.
                If (EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8) And (i = 0 Or i = 1) Then
                    StrDst &= EditorMain.PadZeroM(Convert.ToInt32(SorceData(i + Start - 1)).ToString("X"), kotae * 4)
                Else
                    StrDst &= Right(NoBank(kotae / 2) & Hex(Val(SorceData(i + Start - 1))), kotae * 2)
                End If

            ElseIf (EditorMain.InputOn = True) And ((Element = 87 And Input.SelMode = 1) And (EditorMain.ModelName(ID - 1) = 7 Or EditorMain.ModelName(ID - 1) = 8) And (i = 2 Or i = 3)) Then

                ' Parsed with Convert.ToInt32, so non-numeric text throws, and then offset by 10.
                value = Convert.ToInt32(SorceData(i + Start - 1))
                value += 10

                If i = 2 Then
                    If Input.SelMode = 1 Then
                        ' Sets the top four bits of the 16-bit value. For example, field "5"
                        ' becomes 15 Or 61440 = 61455, which ToString("X") gives as "F00F".
                        value = 61440 Or value
                    End If

                    StrDst &= EditorMain.PadZeroM(value.ToString("X"), kotae * 2)
                ElseIf i = 3 Then
                    If Input.SelMode = 1 Then
                        value = 61440 Or value
                    End If

                    StrDst &= EditorMain.PadZeroM(value.ToString("X"), kotae * 2)
                End If

            Else
                ' Default encoding for every (Element, field) pair not matched above. For example,
                ' width 1 and "5" give "0" & "5", which becomes "05".
                StrDst &= Right(NoBank(kotae / 2) & Hex(Val(SorceData(i + Start - 1))), kotae * 2)
            End If

        Next i
        ' Prefixes the two-character hex command code. For example, Element 10 with default fields
        ' "300" (width 2) and "5" (width 1) gives "0A012C05" before padding.
        Data = Right("0" & Hex(Element), 2) & StrDst
        ' Pads the finished line to 12 characters, so "0A012C05" becomes "0A012C050000".
        AddZeroString(Data)
    End Sub

    ''' <summary>
    ''' Calls EditorMain.DebugFunc(True) only when flag is True, and returns 0 in every case.
    ''' </summary>
    Public Function CommonDebug(ByVal flag As Boolean) As Integer
        If flag = True Then
            EditorMain.DebugFunc(True)
        End If
        Return (0)
    End Function

    ''' <summary>
    ''' Its five members take the values 0 to 4, the same range as the indices of PASSWORD.
    ''' </summary>
    Public Enum PasswordSet
        KeyPassword
        keyBasicPassword
        KeyMotorPassword
        KeyProgramPassword
        KeyBatchPassword
    End Enum

    ''' <summary>
    ''' A single ULong field, used for the firmware and editor versions in FixedSetup.
    ''' </summary>
    Public Structure Version
        Public Ver As ULong
    End Structure
    Public Structure AccRate
        Public Acc As Integer
        Public Dec As Integer
    End Structure
    Public Structure BLIDGainS3
        Public IGain As Integer
        Public DGain As Integer
        Public SwThr As Integer
    End Structure

    Public Structure CurrentParameterS3
        Public CERateA As Integer
        Public CERateB As Integer
        Public CEDiffSpeed As Integer
        Public OC As Integer
    End Structure
    Public Structure CurrentSetup
        Public CurLmt As Integer
        Public CurDwn As Integer
    End Structure
    Public Structure EncoderSetup
        Public Pulse As Integer
        Public MaxSpeed As Integer
    End Structure
    Public Structure ErrorSend
        Public Temperature As Integer
        Public Motor As Integer
        Public OT As Integer
        Public Voltage As Integer
    End Structure
    ''' <summary>
    ''' Serial starts as Nothing in every new FixedSetup, including those in SEED, until a caller
    ''' assigns an array. Model also starts as Nothing.
    ''' </summary>
    Public Structure FixedSetup
        Public Model As String
        Public Serial() As Byte
        Public FirmVer As Version
        Public EditorVer As Version
        Public MtrType As MotorType
        Public MtrCtrlType As MotorControlType
        Public MtrCur As MotorCurrent
        Public MtrPk As MotorPeek
        Public MtrEnc As EncoderSetup

    End Structure
    Public Structure ForceStopMode
        Public Mode As Integer
        Public IONo As Integer
        Public IOSet As Integer
        Public ResetMode As Integer
    End Structure
    Public Structure GainMode
        Public Proportion As Integer
        Public Integral As Integer
        Public Differential As Integer
        Public Punch As Integer
    End Structure
    Public Structure GainModeS3
        Public StartRate As Integer
        Public SpeedGain As Integer
        Public ContinueRate As Integer
    End Structure
    Public Structure IOSet
        Public Ch1 As Integer
        Public Ch2 As Integer
        Public Ch3 As Integer
        Public Ch4 As Integer
    End Structure
    Public Structure MotionControlSet
        Public AutoStart As Integer
        Public ScriptRun As Integer
        Public PointGo As Integer
        Public Motor As Integer
        Public IO As Integer
    End Structure
    Public Structure MotorControlError
        Public Temprature As Integer
        Public LoVoltage As Integer
        Public HiVoltage As Integer
        Public Current As Integer
    End Structure
    ''' <summary>
    ''' Mode is the value ResistSequenceDataLine reads to choose between the ACDC and STMC limits
    ''' for Element 36.
    ''' </summary>
    Public Structure MotorControlType
        Public Mode As Integer
        Public FeadbackMode As Integer
    End Structure
    Public Structure MotorCurrent
        Public MaxDriver As Integer
        Public MaxMotor As Integer
        Public MaxADRate As Integer
    End Structure
    Public Structure MotorMotionError
        Public TimeOut As Integer
        Public Torelance As Integer
    End Structure
    Public Structure MotorPeek
        Public Current As Integer
        Public Time As Integer
    End Structure
    Public Structure MotorResolution
        Public MicroStepResolution As Integer
        Public EncoderResolutuion As Integer
        Public MotorDirection As Integer
        Public EncoderDirection As Integer
        Public DCMotor2Direction As Integer
    End Structure
    Public Structure MotorSetup
        Public Curst As CurrentSetup
        Public CPS3 As CurrentParameterS3
        Public IDG3 As BLIDGainS3
        Public CurRate As AccRate
        Public SpdLmt As Integer
        Public Inp As Integer
        Public AR As AccRate
        Public Gain As GainMode
        Public GMS3 As GainModeS3

        Public CwLmt As Integer
        Public CcwLmt As Integer

        Public MtrReso As MotorResolution
        Public MtrErSt As MotorMotionError
        Public MtrCtrEr As MotorControlError
    End Structure
    Public Structure MotorType
        Public Type As Integer
        Public Voltage As Integer
    End Structure
    Public Structure OverRunMode
        Public Mode As Integer
        Public Org As Integer
        Public OT As Integer
        Public IOSet As Integer
    End Structure
    Public Structure StopMode
        Public Motor As Integer
        Public Script As Integer
    End Structure
    ''' <summary>
    ''' One complete setup record for one ID: fixed data, basic settings and motor settings. Fifteen
    ''' of these make up SEED.
    ''' </summary>
    Public Structure SetUp
        Public FSet As FixedSetup
        Public BSet As BasicSetup
        Public MSet As MotorSetup
    End Structure
    ''' <summary>
    ''' Each nested member is itself a structure, so copying a BasicSetup copies all of its
    ''' settings.
    ''' </summary>
    Public Structure BasicSetup
        Public ID As Integer
        Public FstpMd As ForceStopMode
        Public StpMd As StopMode
        Public MtCtrSt As MotionControlSet
        Public OvrMd As OverRunMode
        Public ErrSnd As ErrorSend
        Public RespMd As Integer
        Public IOMd As IOSet
        Public ADMd As IOSet
        Public ExIoMd As BankSet
    End Structure
    ''' <summary>
    ''' Four integer bank values, used as the ExIoMd member of BasicSetup.
    ''' </summary>
    Public Structure BankSet
        Public Bnk1 As Integer
        Public Bnk2 As Integer
        Public Bnk3 As Integer
        Public Bnk4 As Integer
    End Structure
End Class
