' Picks, for a 1-based unit Id, one of several parallel lookup tables and reads, sizes or searches
' it. The tables are outgoing-parameter layouts, get-info layouts, names, units and combo lists.
' The table is chosen by the unit's value in EditorMain.ModelName and, for many tables, by the
' Mode in EditorMain.CommonClass.SEED. Every property setter is empty, so assignments are silently
' dropped and the members behave as read-only lookups. GetComboListIndexFromCode ties the pieces
' together: it finds a command's row, reads the combo-list row stored for one of its parameters,
' and then matches a raw code against that list. A separate group of serial-setting tables maps
' index to text and back.
Option Explicit On

Partial Public Class Define

    'コマンド定義
    '復路シーケンス

    '往路パラメータ
    'Get情報パラメータ

    Default Public Property ParamForm(ByVal Id As Integer, _
                               ByVal Prm1 As Integer, _
                               ByVal Prm2 As Integer) As Integer
        Get
            ' ParamForm is the class's default property, so EditorMain.DefineClass(Id, r, c) reads
            ' here. It returns cell (Prm1, Prm2) of the outgoing-parameter table chosen for unit
            ' Id. Id is 1-based: Id 1 reads ModelName(0) and SEED(0).
            Dim ModelType As Integer

            ' Mode is read before the model test because models 3 and 4 use their own tables only
            ' when Mode is neither 3 nor 4. For example, model 3 with Mode 4 falls through to
            ' _ParamForm3BLDC.
            ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
            If EditorMain.ModelName(Id - 1) = 2 Then
                Return _ParamForm2(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then
                Return _ParamFormMS(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 3 _
                And ModelType <> 3 _
                And ModelType <> 4 Then
                Return _ParamFormMC1A3(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 4 _
                And ModelType <> 3 _
                And ModelType <> 4 Then
                Return _ParamFormMC3A3(Prm1, Prm2)
            Else
                ' The Else branch also catches every model value not tested above, such as 5 or 6,
                ' whatever its Mode.
                Return _ParamForm3BLDC(Prm1, Prm2)
            End If
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    ''' <summary>
    ''' Returns cell (Prm1, Prm2) of the get-info parameter table. Unlike ParamForm, Mode is never
    ''' read here. Model 5 joins model 3 on _GetInfoParamFormMC1A3, and every other unmatched model,
    ''' including 4, reads _GetInfoParamFormMC3A3.
    ''' </summary>
    Public Property GetInfoParamForm(ByVal Id As Integer, _
                               ByVal Prm1 As Integer, _
                               ByVal Prm2 As Integer) As Integer
        Get
            '指定した行、列番号のデータを返す
            If EditorMain.ModelName(Id - 1) = 2 Then
                Return _GetInfoParamForm2(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then
                Return _GetInfoParamFormMS(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 5 _
                Or EditorMain.ModelName(Id - 1) = 3 Then
                Return _GetInfoParamFormMC1A3(Prm1, Prm2)
            Else
                Return _GetInfoParamFormMC3A3(Prm1, Prm2)
            End If
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    '============================================================
    '機能：往路パラメータの要素数を返す
    '
    '引き数：
    '        Id : キャンシードid
    '
    '機能説明：
    '============================================================
    Public Property ParamForm_Length(ByVal Id As Integer) As Integer
        Get
            ' Table choice follows exactly the same rules as ParamForm, so both chains need the
            ' same change when a model is added. Length on a two-dimensional array counts all
            ' cells: a table of 10 rows and 4 columns yields 40, not 10. The Find methods use
            ' UBound, which gives the last row index instead.
            Dim ModelType As Integer
            ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
            If EditorMain.ModelName(Id - 1) = 2 Then
                Return _ParamForm2.Length
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then
                Return _ParamFormMS.Length
            ElseIf EditorMain.ModelName(Id - 1) = 3 _
                And ModelType <> 3 _
                And ModelType <> 4 Then
                Return _ParamFormMC1A3.Length
            ElseIf EditorMain.ModelName(Id - 1) = 4 _
                And ModelType <> 3 _
                And ModelType <> 4 Then
                Return _ParamFormMC3A3.Length
            Else
                Return _ParamForm3BLDC.Length
            End If
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    '============================================================
    '機能：往路パラメータの値を検索し、テーブル番号を返す
    '
    '引き数：
    '        Id : キャンシードid
    '        row : 列番号
    '        target : 検索する値
    '
    '機能説明：値が存在しない場合は0を返す
    '============================================================
    Public Property ParamForm_Find(ByVal Id As Integer, _
                                    ByVal row As Integer, _
                                    ByVal target As Integer) As Integer
        Get
            ' Scans rows 0 through UBound of the selected table's first dimension, comparing only
            ' column row, and returns the first matching row index; later duplicates are never
            ' reached.
            Dim i, nInitCount As Integer
            Dim ModelType As Integer

            ' Table selection matches ParamForm, so a row index found here can be passed straight
            ' back to ParamForm with the same Id.
            ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
            If EditorMain.ModelName(Id - 1) = 2 Then            '2'sキャンシード
                nInitCount = UBound(_ParamForm2)
                For i = 0 To nInitCount
                    If _ParamForm2(i, row) = target Then
                        Return i
                    End If
                Next
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MS
                nInitCount = UBound(_ParamFormMS)
                For i = 0 To nInitCount
                    If _ParamFormMS(i, row) = target Then
                        Return i
                    End If
                Next
            ElseIf EditorMain.ModelName(Id - 1) = 3 _
            And ModelType <> 3 _
            And ModelType <> 4 Then
                '3,5's
                nInitCount = UBound(_ParamFormMC1A3)
                For i = 0 To nInitCount
                    If _ParamFormMC1A3(i, row) = target Then
                        Return i
                    End If
                Next
            ElseIf EditorMain.ModelName(Id - 1) = 4 _
                And ModelType <> 3 _
                And ModelType <> 4 Then
                '5's
                nInitCount = UBound(_ParamFormMC3A3)
                For i = 0 To nInitCount
                    If _ParamFormMC3A3(i, row) = target Then
                        Return i
                    End If
                Next
            Else
                nInitCount = UBound(_ParamForm3BLDC)            '3,5's
                For i = 0 To nInitCount
                    If _ParamForm3BLDC(i, row) = target Then
                        Return i
                    End If
                Next
            End If
            ' A miss returns 0, the same value as a hit in row 0. GetComboListIndexFromCode
            ' therefore reads row 0 for a command that is not listed.
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    '***********************************************************************/
    ' 機能：    往路パラメータの値が存在するかチェックする関数
    ' 返り値：  テーブル番号
    ' 引き数：  Id:キャンシードID, row:列, target:検索する値
    ' 機能説明：パラメータの値が存在する場合はテーブル番号を返す
    '           パラメータの値が存在しない場合は-1を返す
    '***********************************************************************/
    Public Property ParamForm_Find2(ByVal Id As Integer, _
        ByVal row As Integer, ByVal target As Integer) As Integer
        Get
            ' Same table choice and scan as ParamForm_Find; only the miss value differs. If the
            ' target sits in row 3, both return 3, but for an absent target this returns -1 where
            ' ParamForm_Find returns 0.
            Dim i, j, ModelType As Integer
            ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
            If EditorMain.ModelName(Id - 1) = 2 Then
                '2's
                j = UBound(_ParamForm2)
                For i = 0 To j
                    If _ParamForm2(i, row) = target Then
                        Return i
                    End If
                Next
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then
                'MS
                j = UBound(_ParamFormMS)
                For i = 0 To j
                    If _ParamFormMS(i, row) = target Then
                        Return i
                    End If
                Next
            ElseIf EditorMain.ModelName(Id - 1) = 3 _
            And ModelType <> 3 _
            And ModelType <> 4 Then
                '3,5's
                j = UBound(_ParamFormMC1A3)
                For i = 0 To j
                    If _ParamFormMC1A3(i, row) = target Then
                        Return i
                    End If
                Next
            ElseIf EditorMain.ModelName(Id - 1) = 4 _
                And ModelType <> 3 _
                And ModelType <> 4 Then
                '5's
                j = UBound(_ParamFormMC3A3)
                For i = 0 To j
                    If _ParamFormMC3A3(i, row) = target Then
                        Return i
                    End If
                Next
            Else
                j = UBound(_ParamForm3BLDC)
                For i = 0 To j
                    If _ParamForm3BLDC(i, row) = target Then
                        Return i
                    End If
                Next
            End If
            ' -1 lets callers tell absence apart from a match in row 0.
            Return -1
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    '============================================================
    '機能：Get情報パラメータの値を検索し、テーブル番号を返す
    '
    '引き数：
    '        Id : キャンシードid
    '        row : 列番号
    '        target : 検索する値
    '
    '機能説明：値が存在しない場合は0を返す
    '============================================================
    Public Property GetInfoParamForm_Find(ByVal Id As Integer, _
                                    ByVal row As Integer, _
                                    ByVal target As Integer) As Integer
        Get
            ' Picks the get-info table by the same model test as GetInfoParamForm, with no Mode
            ' check. It searches only when target lies in the inclusive range COM_READ_TPSN to
            ' COM_DEF_4F; a target outside it skips every scan.
            Dim i, nInitCount As Integer

            If EditorMain.ModelName(Id - 1) = 2 Then
                '"READ TPSN" 以外は何もしない
                If target >= COM_READ_TPSN _
                    And target <= COM_DEF_4F Then
                    '2's
                    nInitCount = UBound(_GetInfoParamForm2)
                    For i = 0 To nInitCount
                        If _GetInfoParamForm2(i, row) = target Then
                            Return i
                        End If
                    Next
                End If
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then
                '"READ TPSN" 以外は何もしない
                If target >= COM_READ_TPSN _
                    And target <= COM_DEF_4F Then
                    'MS
                    nInitCount = UBound(_GetInfoParamFormMS)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMS(i, row) = target Then
                            Return i
                        End If
                    Next
                End If
            ElseIf EditorMain.ModelName(Id - 1) = 3 _
                Or EditorMain.ModelName(Id - 1) = 5 Then
                If target >= COM_READ_TPSN _
                    And target <= COM_DEF_4F Then
                    '3,5's
                    nInitCount = UBound(_GetInfoParamFormMC1A3)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMC1A3(i, row) = target Then
                            Return i
                        End If
                    Next
                End If
            Else
                If target >= COM_READ_TPSN _
                    And target <= COM_DEF_4F Then
                    '5's
                    nInitCount = UBound(_GetInfoParamFormMC3A3)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMC3A3(i, row) = target Then
                            Return i
                        End If
                    Next
                End If
            End If
            ' 0 covers three cases: out-of-range targets, misses, and a genuine hit in row 0.
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    '***********************************************************************/
    ' 機能：    Get情報パラメータの値が存在するかチェックする関数
    ' 返り値：  テーブル番号
    ' 引き数：  Id:キャンシードID, row:列, target:検索する値
    ' 機能説明：パラメータの値が存在する場合はテーブル番号を返す
    '           パラメータの値が存在しない場合は-1を返す
    '***********************************************************************/
    Public Property GetInfoParamForm_Find2(ByVal Id As Integer, _
                                    ByVal row As Integer, _
                                    ByVal target As Integer) As Integer
        Get
            ' Same range gate, table choice and scan as GetInfoParamForm_Find, but both an
            ' out-of-range target and an absent one return -1.
            Dim i, nInitCount As Integer

            If EditorMain.ModelName(Id - 1) = 2 Then
                '"READ TPSN" 以外は何もしない
                If target >= COM_READ_TPSN _
                    And target <= COM_DEF_4F Then
                    '2's
                    nInitCount = UBound(_GetInfoParamForm2)
                    For i = 0 To nInitCount
                        If _GetInfoParamForm2(i, row) = target Then
                            Return i
                        End If
                    Next
                End If
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then
                '"READ TPSN" 以外は何もしない
                If target >= COM_READ_TPSN _
                    And target <= COM_DEF_4F Then
                    'MS
                    nInitCount = UBound(_GetInfoParamFormMS)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMS(i, row) = target Then
                            Return i
                        End If
                    Next
                End If
            ElseIf EditorMain.ModelName(Id - 1) = 3 _
                Or EditorMain.ModelName(Id - 1) = 5 Then
                If target >= COM_READ_TPSN _
                    And target <= COM_DEF_4F Then
                    '3,5's
                    nInitCount = UBound(_GetInfoParamFormMC1A3)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMC1A3(i, row) = target Then
                            Return i
                        End If
                    Next
                End If
            Else
                If target >= COM_READ_TPSN _
                    And target <= COM_DEF_4F Then
                    '5's
                    nInitCount = UBound(_GetInfoParamFormMC3A3)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMC3A3(i, row) = target Then
                            Return i
                        End If
                    Next
                End If
            End If
            Return -1
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    '============================================================
    '機能：往路パラメータの値が存在するかチェックするメソッド
    '
    '引き数：
    '        Id : キャンシードid
    '        com : コマンド
    '
    '機能説明：パラメータの値が存在する場合はテーブル番号+1を返す
    '         パラメータの値が存在しない場合は0を返す
    '============================================================
    Public Function ParamForm_Check(ByVal Id As Integer, ByVal com As Integer) As Integer
        ' Searches only column 0 of the outgoing table picked by the ParamForm rules and returns
        ' the row index plus one. This lets 0 mean absent and any nonzero value act as true: a
        ' command in row 0 returns 1, in row 5 returns 6. Subtract one before using the result as
        ' a row index.
        Dim i, nInitCount As Integer
        Dim ModelType As Integer
        ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
        If EditorMain.ModelName(Id - 1) = 2 Then            '2Sキャンシード
            nInitCount = UBound(_ParamForm2)
            For i = 0 To nInitCount
                If _ParamForm2(i, 0) = com Then
                    Return (i + 1)
                End If
            Next
        ElseIf EditorMain.ModelName(Id - 1) = 7 _
            Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
            nInitCount = UBound(_ParamFormMS)
            For i = 0 To nInitCount
                If _ParamFormMS(i, 0) = com Then
                    Return (i + 1)
                End If
            Next
        ElseIf EditorMain.ModelName(Id - 1) = 3 _
            And ModelType <> 3 _
            And ModelType <> 4 Then
            '注）3's A3 （3's A5も含む）
            nInitCount = UBound(_ParamFormMC1A3)
            For i = 0 To nInitCount
                If _ParamFormMC1A3(i, 0) = com Then
                    Return (i + 1)
                End If
            Next
        ElseIf EditorMain.ModelName(Id - 1) = 4 _
            And ModelType <> 3 _
            And ModelType <> 4 Then
            '5's B3
            nInitCount = UBound(_ParamFormMC3A3)
            For i = 0 To nInitCount
                If _ParamFormMC3A3(i, 0) = com Then
                    Return (i + 1)
                End If
            Next
        Else
            nInitCount = UBound(_ParamForm3BLDC)
            For i = 0 To nInitCount
                If _ParamForm3BLDC(i, 0) = com Then
                    Return (i + 1)
                End If
            Next
        End If

        Return 0
    End Function

    '============================================================
    '機能：Get情報パラメータの値が存在するかチェックする
    '
    '引き数：
    '        Id : キャンシードid
    '        com : コマンド
    '
    '機能説明：パラメータの値が存在する場合はテーブル番号+1を返す
    '         パラメータの値が存在しない場合は0を返す
    '============================================================

    Public Property GetInfoParamForm_Check(ByVal Id As Integer, ByVal com As Integer) As Integer
        Get
            ' Get-info counterpart of ParamForm_Check: it searches column 0 only and returns row
            ' plus one on a hit. It returns 0 both for a miss and for any com outside
            ' COM_READ_TPSN to COM_DEF_4F.
            Dim i, nInitCount As Integer

            If EditorMain.ModelName(Id - 1) = 2 Then                '2's
                '"READ TPSN" 以外は何もしない
                If com >= COM_READ_TPSN _
                    And com <= COM_DEF_4F Then
                    nInitCount = UBound(_GetInfoParamForm2)
                    For i = 0 To nInitCount
                        If _GetInfoParamForm2(i, 0) = com Then
                            Return (i + 1)
                        End If
                    Next
                End If
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
                If com >= COM_READ_TPSN _
                   And com <= COM_DEF_4F Then
                    nInitCount = UBound(_GetInfoParamFormMS)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMS(i, 0) = com Then
                            Return (i + 1)
                        End If
                    Next
                End If
            ElseIf EditorMain.ModelName(Id - 1) = 3 _
                Or EditorMain.ModelName(Id - 1) = 5 Then
                '注)３'sA3 (3's A5も含む)
                If com >= COM_READ_TPSN _
                   And com <= COM_DEF_4F Then
                    nInitCount = UBound(_GetInfoParamFormMC1A3)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMC1A3(i, 0) = com Then
                            Return (i + 1)
                        End If
                    Next
                End If
            Else
                If com >= COM_READ_TPSN _
                       And com <= COM_DEF_4F Then
                    '5's
                    nInitCount = UBound(_GetInfoParamFormMC3A3)
                    For i = 0 To nInitCount
                        If _GetInfoParamFormMC3A3(i, 0) = com Then
                            Return (i + 1)
                        End If
                    Next
                End If
            End If
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    Public Property ParamComboList(ByVal Id As Integer, _
                               ByVal Prm1 As Integer, _
                               ByVal Prm2 As Integer) As String
        Get
            ' Counts the entries in row Prm1 by stepping i from 1 until it meets an empty string.
            ' Because the increment comes first, column 0 is never tested and is always treated as
            ' present. For a row with three entries and then "", i stops at 3, so Prm2 0 to 2
            ' return entries and 3 or more returns "". Id is not used.
            Dim i As Integer = 0
            '必ずParamComlistは3文字以下という前提の元でデータが定義されている。
            Do
                ' The row must hold an empty entry after its last item; without one, i passes the
                ' array's last column and the access throws.
                i = i + 1
            Loop While _ParamComboList(Prm1, i) <> ""
            If Prm2 < i Then
                Return _ParamComboList(Prm1, Prm2)
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' After models 2, 7 and 8, the name table depends on Mode alone, not on the model: Mode 3 or 4
    ''' reads _ParamName3BLDC and any other Mode reads _ParamName3STMC. So a model 5 unit with Mode
    ''' 1 takes its layout from _ParamForm3BLDC in ParamForm but its names from _ParamName3STMC
    ''' here.
    ''' </summary>
    Public Property ParamName(ByVal Id As Integer, _
                               ByVal Prm1 As Integer, _
                               ByVal Prm2 As Integer) As String
        Get
            Dim ModelType As Integer
            ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
            If EditorMain.ModelName(Id - 1) = 2 Then                '2's
                Return _ParamName2(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
                Return _ParamNameMS(Prm1, Prm2)
            ElseIf ModelType <> 3 _
                And ModelType <> 4 Then
                '注）3'sA3 3's A5含む
                Return _ParamName3STMC(Prm1, Prm2)
            Else
                Return _ParamName3BLDC(Prm1, Prm2)
            End If
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Uses only three tables: model 2, models 7 and 8, and _GetInfoParamName3 for every other
    ''' model regardless of Mode.
    ''' </summary>
    Public Property GetInfoParamName(ByVal Id As Integer, _
                               ByVal Prm1 As Integer, _
                               ByVal Prm2 As Integer) As String
        Get
            If EditorMain.ModelName(Id - 1) = 2 Then                '2's
                Return _GetInfoParamName2(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
                Return _GetInfoParamNameMS(Prm1, Prm2)
            Else
                Return _GetInfoParamName3(Prm1, Prm2)
            End If
        End Get
        Set(ByVal value As String)

        End Set
    End Property


    ''' <summary>
    ''' Uses the same selection as ParamName, on a one-index list addressed by Prm1 alone.
    ''' </summary>
    Public Property ElementName(ByVal Id As Integer, ByVal Prm1 As Integer) As String
        Get
            Dim ModelType As Integer
            ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
            If EditorMain.ModelName(Id - 1) = 2 Then                '2's
                Return _ElementName2(Prm1)
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
                Return _ElementNameMS(Prm1)
            ElseIf ModelType <> 3 _
                    And ModelType <> 4 Then
                '注）3'sA3（3's A5含む）
                Return _ElementName3STMC(Prm1)
            Else
                Return _ElementName3BLDC(Prm1)
            End If
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Mirrors ElementName's selection so the count matches the list being read. For these
    ''' one-index lists Length is the entry count, so valid Prm1 values run from 0 to Length minus
    ''' 1.
    ''' </summary>
    Public Property ElementName_Length(ByVal Id As Integer) As Integer
        Get
            Dim ModelType As Integer
            ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
            If EditorMain.ModelName(Id - 1) = 2 Then                '2's
                Return _ElementName2.Length
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
                Return _ElementNameMS.Length
            ElseIf ModelType <> 3 _
                   And ModelType <> 4 Then
                '注）3'sA3（3's A5含む）
                Return _ElementName3STMC.Length
            Else
                Return _ElementName3BLDC.Length
            End If
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property


    ''' <summary>
    ''' Same three-way split as GetInfoParamName: model 2, models 7 and 8, and _GetInfoNameList3 for
    ''' all others.
    ''' </summary>
    Public Property GetInfoElementName(ByVal Id As Integer, ByVal Prm1 As Integer) As String
        Get
            If EditorMain.ModelName(Id - 1) = 2 Then                '2's
                Return _GetInfoNameList2(Prm1)
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
                Return _GetInfoNameListMS(Prm1)
            Else
                Return _GetInfoNameList3(Prm1)
            End If
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Unit text uses the same selection as ParamName, so a name and a unit read with the same Id,
    ''' Prm1 and Prm2 come from matching tables.
    ''' </summary>
    Public Property ParamTanni(ByVal Id As Integer, _
                                ByVal Prm1 As Integer, _
                                ByVal Prm2 As Integer) As String
        Get
            Dim ModelType As Integer
            ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
            If EditorMain.ModelName(Id - 1) = 2 Then                '2's
                Return _ParamTanni2(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
                Return _ParamTanniMS(Prm1, Prm2)
            ElseIf ModelType <> 3 _
                    And ModelType <> 4 Then
                '注）3'sA3（3's A5含む）
                Return _ParamTanni3STMC(Prm1, Prm2)
            Else
                Return _ParamTanni3BLDC(Prm1, Prm2)
            End If
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' Unit text for get-info parameters, with the same three-way split as GetInfoParamName and no
    ''' Mode check.
    ''' </summary>
    Public Property GetInfoParamTanni(ByVal Id As Integer, _
                                       ByVal Prm1 As Integer, _
                                       ByVal Prm2 As Integer) As String
        Get
            If EditorMain.ModelName(Id - 1) = 2 Then                '2's
                Return _GetInfoParamUnit2(Prm1, Prm2)
            ElseIf EditorMain.ModelName(Id - 1) = 7 _
                Or EditorMain.ModelName(Id - 1) = 8 Then  'MSシリーズキャンシード
                Return _GetInfoParamUnitMS(Prm1, Prm2)
            Else
                Return _GetInfoParamUnit3(Prm1, Prm2)
            End If
        End Get
        Set(ByVal value As String)

        End Set
    End Property

    ''' <summary>
    ''' The accepted range is fixed at 0 to 3 in code, not taken from _BaudRateName. Any other index
    ''' returns "" instead of reaching the array.
    ''' </summary>
    Public Property BaudRateName(ByVal Prm As Integer) As String
        Get
            If Prm >= 0 _
                And Prm <= 3 Then
                Return _BaudRateName(Prm)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)

        End Set
    End Property

    ''' <summary>
    ''' Reverse of BaudRateName. Array.IndexOf uses string equality, so the match is exact and
    ''' case-sensitive, and a name not in the list returns -1.
    ''' </summary>
    Public Function BaudRateIndex(ByVal Prm As String) As Integer
        Return Array.IndexOf(_BaudRateName, Prm)
    End Function

    ''' <summary>
    ''' ParityName accepts 0 to 4, one more index than the other serial-setting lookups, and returns
    ''' "" outside that range.
    ''' </summary>
    Public Property ParityName(ByVal Prm As Integer) As String
        Get
            If Prm >= 0 _
                And Prm <= 4 Then
                Return _ParityName(Prm)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)

        End Set
    End Property

    ''' <summary>
    ''' Reverse of ParityName: exact, case-sensitive match, or -1 when the text is not in
    ''' _ParityName.
    ''' </summary>
    Public Function ParityIndex(ByVal Prm As String) As Integer
        Return Array.IndexOf(_ParityName, Prm)
    End Function

    ''' <summary>
    ''' Accepts 0 to 3 and returns "" for any other index.
    ''' </summary>
    Public Property DataBitsName(ByVal Prm As Integer) As String
        Get
            If Prm >= 0 _
                And Prm <= 3 Then
                Return _DataBitsName(Prm)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)

        End Set
    End Property

    ''' <summary>
    ''' Reverse of DataBitsName: exact match, or -1 when absent.
    ''' </summary>
    Public Function DataBitsIndex(ByVal Prm As String) As Integer
        Return Array.IndexOf(_DataBitsName, Prm)
    End Function

    ''' <summary>
    ''' Accepts 0 to 3 and returns "" for any other index.
    ''' </summary>
    Public Property StopBitsName(ByVal Prm As Integer) As String
        Get
            If Prm >= 0 _
                And Prm <= 3 Then
                Return _StopBitsName(Prm)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)

        End Set
    End Property

    ''' <summary>
    ''' Reverse of StopBitsName: exact match, or -1 when absent.
    ''' </summary>
    Public Function StopBitsIndex(ByVal Prm As String) As Integer
        Return Array.IndexOf(_StopBitsName, Prm)
    End Function

    ''' <summary>
    ''' Delegates to a model-specific function with (ComTbNo, Row). Models 3 to 6, and any model not
    ''' listed, split on Mode alone: Mode 3 or 4 goes to SeqByteValue3BLDC, any other Mode to
    ''' SeqByteValue3STMC. So model 4 with Mode 1 uses SeqByteValue3STMC here, while ParamForm uses
    ''' _ParamFormMC3A3 for it.
    ''' </summary>
    Public Function SeqByteValue(ByVal Id As Integer, ByVal ComTbNo As Integer, ByVal Row As Integer) As Integer
        Dim ModelType As Integer
        ModelType = EditorMain.CommonClass.SEED(Id - 1).FSet.MtrCtrlType.Mode
        Select Case EditorMain.ModelName(Id - 1)
            Case 2
                Return SeqByteValue2(ComTbNo, Row)
            ' This case and Case Else run the identical Mode test, so adding a model number to
            ' this list alone changes no result.
            Case 3, 4, 5, 6
                If ModelType <> 3 _
                    And ModelType <> 4 Then
                    Return SeqByteValue3STMC(ComTbNo, Row)
                Else
                    Return SeqByteValue3BLDC(ComTbNo, Row)
                End If
            Case 7, 8
                Return SeqByteValueMS(ComTbNo, Row)
            Case Else
                If ModelType <> 3 _
                    And ModelType <> 4 Then
                    Return SeqByteValue3STMC(ComTbNo, Row)
                Else
                    Return SeqByteValue3BLDC(ComTbNo, Row)
                End If
        End Select
    End Function

    ''' <summary>
    ''' Turns a raw code into the index of its entry in the combo list of parameter PNo of Command,
    ''' or -1 when no entry matches. All lookups go through EditorMain.DefineClass rather than Me,
    ''' so they read that shared instance's tables.
    ''' </summary>
    Public Function GetComboListIndexFromCode(ByVal Id As Integer, ByVal Command As Integer, _
                                              ByVal PNo As Integer, ByVal code As Integer) As Integer
        Dim IndexLCmd, index As Integer
        Dim ComboListIndex As Integer = -1

        ' Commands in COM_READ_TPSN to COM_DEF_4F use the get-info tables, all others the outgoing
        ' tables. Both paths find the command's row in column 0, then read cell (row, PNo), whose
        ' value is the ParamComboList row to search.
        If Command >= COM_READ_TPSN _
            And Command <= COM_DEF_4F Then
            '往路パラメータコマンドを検索
            IndexLCmd = EditorMain.DefineClass.GetInfoParamForm_Find(Id, _
                                 0, Command)
            'コマンドからGET情報パラメータ情報を求める
            index = EditorMain.DefineClass.GetInfoParamForm(Id, IndexLCmd, PNo)
        Else
            '往路パラメータコマンドを検索
            IndexLCmd = EditorMain.DefineClass.ParamForm_Find(Id, _
                                 0, Command)

            'コマンドから往路パラメータ情報を求める
            index = EditorMain.DefineClass.ParamForm(Id, IndexLCmd, PNo)
        End If

        'パラメータリストからコードが一致する名称を求める
        Dim ind, i, pos As Integer
        Dim str As String

        ' ind stays -1 unless an entry's code matches.
        ind = -1            'コマンドコードが見つからない場合に-1を返す
        i = 0
        Do
            str = EditorMain.DefineClass.ParamComboList(Id, index, i)
            ' Each entry is read as a hex code, a colon, then text. An entry without a colon ends
            ' the search, including the "" that ParamComboList returns past a row's end.
            pos = str.IndexOf(":")
            If pos = -1 Then
                Exit Do
            End If

            ' The text before the colon is parsed in base 16: an entry starting "1A:" gives 26 and
            ' matches code 26. A prefix that is not valid hex makes Convert.ToInt32 throw a
            ' FormatException.
            If Convert.ToInt32(str.Substring(0, pos), 16) = code Then
                ind = i
                Exit Do
            End If
            i = i + 1
        Loop Until EditorMain.DefineClass.ParamComboList(Id, index, i) = ""
        ComboListIndex = ind

        ' The result is the position of the first matching entry, counted from 0, or -1.
        Return ComboListIndex

    End Function

End Class
