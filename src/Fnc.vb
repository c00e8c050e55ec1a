''' <summary>
''' Turns user-entered text into numbers and checks characters. The decimal and hexadecimal parsers
''' return 0 for bad input instead of throwing. isHex and isChar test characters by ASCII code
''' range, and HexToASCII decodes hex-digit pairs into characters. The methods share no state.
''' </summary>
Public Class Fnc

    '■数字以外が▲された場合、０0にする
    Public Function ConvertToInt32(ByVal data As String) As Int32

        Dim writeData As String
        Dim Num As Integer

        ' TryParse rejects blanks, non-digits and values outside Int32, so "12a", "" and
        ' "2147483648" all give 0.
        If Int32.TryParse(data, Num) = False Then
            writeData = "0"

        Else
            writeData = data

        End If

        Return System.Convert.ToInt32(writeData)

    End Function

    '■16進数以外が▲された場合、０0にする
    Public Function ConvertToInt32X(ByVal data As String) As Int32

        Dim writeData As String

        ' Length is tested first because isHex returns True for an empty string.
        If data.Length = 0 OrElse Me.isHex(data) = False Then
            writeData = 0
        Else
            writeData = data
        End If

        ' Base 16 reads up to eight digits as a 32-bit pattern, so "FF" gives 255 and "FFFFFFFF"
        ' gives -1. Nine or more digits raise OverflowException.
        Return System.Convert.ToInt32(writeData, 16)

    End Function

    '■16進数以外が▲された場合、０0にする
    Public Function ConvertToUInt64X(ByVal data As String) As UInt64

        Dim writeData As String

        If data.Length = 0 Then
            writeData = "0"

        ElseIf Me.isHex(data) = False Then
            writeData = 0

        Else
            writeData = data

        End If

        Return System.Convert.ToUInt64(writeData, 16)

    End Function

    '■16進数か？
    Public Function isHex(ByVal data As String) As Boolean

        Dim ret As Boolean = False
        Dim i As Integer
        Dim code As Integer
        Dim len As Integer = data.Length

        ' Returns False at the first character outside 0-9 (48-57), A-F (65-70) or a-f (97-102).
        For i = 0 To len - 1

            code = Asc(data.Substring(i, 1))
            If code < 48 Or code > 57 Then
                If code < 65 Or code > 70 Then
                    If code < 97 Or code > 102 Then
                        Return ret
                    End If
                End If
            End If
        Next

        ret = True

        Return ret

    End Function

    ''' <summary>
    ''' 入力された文字列が、指定した型の文字列項目か確認する
    ''' </summary>
    ''' <param name="data">対象の文字列</param>
    ''' <param name="code">0 ⇒ 全て, 10 ⇒ 10進数, 16 ⇒ 16進数</param>
    Public Function isChar(data As String, code As Integer) As Boolean

        Dim ret As Boolean = True
        Dim i As Integer
        Dim ascCode As Integer
        Dim len As Integer = data.Length

        Select Case code

            ' ret starts True, so an empty string passes the decimal check.
            Case 10
                '10進数
                For i = 0 To len - 1

                    ascCode = Asc(data.Substring(i, 1))

                    If ascCode >= 48 And ascCode <= 57 Then
                        ret = True
                    Else
                        ret = False
                        Exit For
                    End If
                Next

            Case 16
                '16進数
                For i = 0 To len - 1

                    ascCode = Asc(data.Substring(i, 1))

                    If ascCode >= 48 And ascCode <= 57 Then

                    ElseIf ascCode >= 65 And ascCode <= 70 Then

                    ElseIf ascCode >= 97 And ascCode <= 102 Then

                    Else
                        Return False

                    End If
                Next

            ' Code 0, and any code other than 10 or 16, returns True without checking.
            Case 0


        End Select


        Return ret

    End Function


    ''' <summary>
    ''' ２バイトデータをＡＳＣＩＩに変換する
    ''' </summary>
    Public Sub HexToASCII(ByVal HexStr As String, ByRef ASCIIStr As String)

        Dim wData As Integer
        Dim wLen As Integer

        ' An odd length drops the last character, so "4142F" yields "AB".
        wLen = CInt(Math.Floor(HexStr.Length / 2))

        ASCIIStr = ""

        For count As Integer = 1 To wLen

            ' A non-hex pair makes Convert.ToInt32 throw FormatException; for example, "414243"
            ' becomes "ABC".
            wData = Convert.ToInt32(HexStr.Substring(((count - 1) * 2), 2), 16)
            ASCIIStr += Convert.ToString(Chr(wData))

        Next

    End Sub

End Class
