' Prepares the configuration form for the unit chosen in EditorMain.DispFixedID when it first
' loads. It reads the unit's basic parameters and model, then fills each combo box with the option
' list for that model. It maps designer controls into indexed arrays and shows, hides or resizes
' panels to suit the model. Finally it shows or hides the communication buttons by connection and
' lock state, loads the values into the controls and flags the unit as modified when its
' parameters differ from the first snapshot. FormInit and DataDispInit stay False until their
' steps finish.
Imports QuateNex.Common
Imports NumericUpDownNoHw
Imports QuateNex.Protocol
Imports System.Threading

Partial Public Class BasicConfig
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Runs once through the MyBase.Load event, so every combo list, control array and panel layout
    ''' below is in place before ItemsInit writes values into them near the end.
    ''' </summary>
    Private Sub SEEDConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If EditorMain.Mainte_Mode = 1 Then Me.Icon = My.Resources.SEED2ndMaintenance

        ' SelectedID is 1-based; every per-unit array below is read at SelectedID - 1, so unit 1
        ' reads element 0.
        SelectedID = EditorMain.DispFixedID
        Me.txtSelectID.Text = SelectedID

        ' The unit's basic parameters go into bParam before any control is built, so the data is
        ' ready when ItemsInit runs later.
        EditorMain.GetBasicParam(SelectedID, bParam)

        ' Both flags stay False for the rest of loading. FormInit turns True once the lists and
        ' layout are ready and Language has run, and DataDispInit turns True after ItemsInit has
        ' shown the values.
        FormInit = False
        DataDispInit = False

        ' The motor control mode is read from the shared settings of the same unit, again at index
        ' SelectedID - 1.
        MotorType = EditorMain.CommonClass.SEED(SelectedID - 1).FSet.MtrCtrlType.Mode

        ' ReDim Preserve gives exactly five entries, indices 0 to 4, and keeps any earlier
        ' contents before each entry is set to a name paired with a number.
        ReDim Preserve OldItemsName(4)
        OldItemsName(0).Name = "強制停止設定"
        OldItemsName(0).No = 5
        OldItemsName(1).Name = "停止モード受付"
        OldItemsName(1).No = 4
        OldItemsName(2).Name = "オーバーラン設定"
        OldItemsName(2).No = 7
        OldItemsName(3).Name = "エラー送信設定"
        OldItemsName(3).No = 8
        OldItemsName(4).Name = "標準ＩＯ設定"
        OldItemsName(4).No = 9

        ' *************************************
        ' * Initialize combo box for Fstp Mode
        ' *************************************
        If EditorMain.ModelName(SelectedID - 1) = productName.SEED2 Then
            ' Only productName.SEED2 uses the cbxFSTopMode/cbxFStopRsetAction pair and the
            ' forced-stop bit checkboxes. Every other model takes the Else branch, which uses the
            ' MS-suffixed combos and IO number/level selectors instead.
            Me.cbxFSTopMode.Items.Clear()
            ' Each list is copied in full from index 0 to UBound. Setting SelectedIndex to 0
            ' afterwards needs at least one item, because an empty ComboBox throws
            ' ArgumentOutOfRangeException.
            For Lp = 0 To UBound(FstpEnable)
                Me.cbxFSTopMode.Items.Add(FstpEnable(Lp))
            Next
            Me.cbxFSTopMode.SelectedIndex = 0

            For Lp = 0 To 7
                ckbFStpBit(Lp) = New CheckBox
            Next
            ' The array index is the bit position. Indices 0 to 3 hold the L1 to L4 boxes and 4 to
            ' 7 hold H1 to H4, so code can walk the bits with one loop.
            ckbFStpBit(0) = ckbFStopL1
            ckbFStpBit(1) = ckbFStopL2
            ckbFStpBit(2) = ckbFStopL3
            ckbFStpBit(3) = ckbFStopL4
            ckbFStpBit(4) = ckbFStopH1
            ckbFStpBit(5) = ckbFStopH2
            ckbFStpBit(6) = ckbFStopH3
            ckbFStpBit(7) = ckbFStopH4
            Me.cbxFStopRsetAction.Items.Clear()
            For Lp = 0 To UBound(FstpEnable)
                Me.cbxFStopRsetAction.Items.Add(FstpEnable(Lp))
            Next
            Me.cbxFStopRsetAction.SelectedIndex = 0
        Else ' Combination of SEED 2nd and SEED 3rd
            Me.cbxFSTopModeMS.Items.Clear()
            For Lp = 0 To UBound(FstpEnable)
                Me.cbxFSTopModeMS.Items.Add(FstpEnable(Lp))
            Next
            Me.cbxFSTopModeMS.SelectedIndex = 0
            Me.cbxFstpIONo.Items.Clear()
            ' The IO number list depends on the model: productName.MS02 and productName.MS05 use
            ' IoNoMS, and every other model in this branch uses IoNoSEED3.
            If EditorMain.ModelName(SelectedID - 1) = productName.MS02 Or EditorMain.ModelName(SelectedID - 1) = productName.MS05 Then
                For Lp = 0 To UBound(IoNoMS)
                    Me.cbxFstpIONo.Items.Add(IoNoMS(Lp))
                Next
            Else
                For Lp = 0 To UBound(IoNoSEED3)
                    Me.cbxFstpIONo.Items.Add(IoNoSEED3(Lp))
                Next
            End If
            Me.cbxFstpIONo.SelectedIndex = 0
            Me.cbxFstpIOSet.Items.Clear()
            For Lp = 0 To UBound(IOHL)
                Me.cbxFstpIOSet.Items.Add(IOHL(Lp))
            Next
            Me.cbxFstpIOSet.SelectedIndex = 0
            Me.cbxFStopRsetActionMS.Items.Clear()
            For Lp = 0 To UBound(FstpEnable)
                Me.cbxFStopRsetActionMS.Items.Add(FstpEnable(Lp))
            Next
            Me.cbxFStopRsetActionMS.SelectedIndex = 0
        End If

        ' ******************************************
        ' * Initialize combo box for Script auto run
        ' ******************************************
        Me.cbxScrAutoStart.Items.Clear()
        ' Script auto-start options are the same for all models, so this combo is filled
        ' unconditionally.
        For Lp = 0 To UBound(ScrMd)
            Me.cbxScrAutoStart.Items.Add(ScrMd(Lp))
        Next
        Me.cbxScrAutoStart.SelectedIndex = 0

        For Lp = 0 To 7
            ckbScrptEn(Lp) = New CheckBox
        Next
        ' Index 0 to 7 here corresponds to script 1 to 8.
        ckbScrptEn(0) = ckbEnScript1
        ckbScrptEn(1) = ckbEnScript2
        ckbScrptEn(2) = ckbEnScript3
        ckbScrptEn(3) = ckbEnScript4
        ckbScrptEn(4) = ckbEnScript5
        ckbScrptEn(5) = ckbEnScript6
        ckbScrptEn(6) = ckbEnScript7
        ckbScrptEn(7) = ckbEnScript8


        ' **********************************
        ' * Initialize ckb for Overrun
        ' **********************************
        If EditorMain.ModelName(SelectedID - 1) = productName.SEED2 Then
            For Lp = 0 To 3
                ckbORORGBit(Lp) = New CheckBox
            Next
            ' Same layout as the forced-stop array: L1 to L4 at indices 0 to 3 and H1 to H4 at 4
            ' to 7.
            ckbORORGBit(0) = ckbOROrgL1
            ckbORORGBit(1) = ckbOROrgL2
            ckbORORGBit(2) = ckbOROrgL3
            ckbORORGBit(3) = ckbOROrgL4
            ckbORORGBit(4) = ckbOROrgH1
            ckbORORGBit(5) = ckbOROrgH2
            ckbORORGBit(6) = ckbOROrgH3
            ckbORORGBit(7) = ckbOROrgH4

            For Lp = 0 To 3
                ckbOROTBit(Lp) = New CheckBox
            Next
            ckbOROTBit(0) = ckbOROTL1
            ckbOROTBit(1) = ckbOROTL2
            ckbOROTBit(2) = ckbOROTL3
            ckbOROTBit(3) = ckbOROTL4
            ckbOROTBit(4) = ckbOROTH1
            ckbOROTBit(5) = ckbOROTH2
            ckbOROTBit(6) = ckbOROTH3
            ckbOROTBit(7) = ckbOROTH4
        Else
            ' ***************************************
            ' * Initialize Overrun monitor IO cbx - SEED3
            ' ***************************************
            Me.cbxOvrMIONo.Items.Clear()
            ' Models other than productName.SEED2 choose overrun monitor and protection IO by
            ' number and level instead of by bit checkboxes. The IO number list again depends on
            ' whether the model is MS02/MS05.
            If EditorMain.ModelName(SelectedID - 1) = productName.MS02 Or EditorMain.ModelName(SelectedID - 1) = productName.MS05 Then
                For Lp = 0 To UBound(IoNoMS)
                    Me.cbxOvrMIONo.Items.Add(IoNoMS(Lp))
                Next
            Else
                For Lp = 0 To UBound(IoNoSEED3)
                    Me.cbxOvrMIONo.Items.Add(IoNoSEED3(Lp))
                Next
            End If
            Me.cbxOvrMIONo.SelectedIndex = 0

            ' ***************************************
            ' * Initialize Overrun protection IO cbx - SEED3
            ' ***************************************
            Me.cbxOvrPIONo.Items.Clear()
            If EditorMain.ModelName(SelectedID - 1) = productName.MS02 Or EditorMain.ModelName(SelectedID - 1) = productName.MS05 Then
                For Lp = 0 To UBound(IoNoMS)
                    Me.cbxOvrPIONo.Items.Add(IoNoMS(Lp))
                Next
            Else
                For Lp = 0 To UBound(IoNoSEED3)
                    Me.cbxOvrPIONo.Items.Add(IoNoSEED3(Lp))
                Next
            End If
            Me.cbxOvrPIONo.SelectedIndex = 0

            ' ***************************************
            ' * Initialize Overrun protection IO set cbx - For SEED3
            ' ***************************************
            Me.cbxOvrIOSet.Items.Clear()
            For Lp = 0 To UBound(IOHL)
                Me.cbxOvrIOSet.Items.Add(IOHL(Lp))
            Next
            Me.cbxOvrIOSet.SelectedIndex = 0

        End If
        ' ******************************************
        ' * Initialize combo box for Error Send
        ' ******************************************
        Dim tempErrItems() As String
        ' One error-send list is chosen per model: ErSendSEED2 for SEED2, ErSendMS for MS02 or
        ' MS05, and ErSendSEED3 for all others. The same list then fills all four error combos.
        If EditorMain.ModelName(SelectedID - 1) = productName.SEED2 Then
            tempErrItems = ErSendSEED2()
        Else
            If EditorMain.ModelName(SelectedID - 1) = productName.MS02 Or EditorMain.ModelName(SelectedID - 1) = productName.MS05 Then
                tempErrItems = ErSendMS()
            Else
                tempErrItems = ErSendSEED3()
            End If
        End If

        Me.cbxErTemp.Items.Clear()
        For Lp = 0 To UBound(tempErrItems)
            Me.cbxErTemp.Items.Add(tempErrItems(Lp))
        Next
        Me.cbxErTemp.SelectedIndex = 0

        Me.cbxErMotor.Items.Clear()
        For Lp = 0 To UBound(tempErrItems)
            Me.cbxErMotor.Items.Add(tempErrItems(Lp))
        Next
        Me.cbxErMotor.SelectedIndex = 0

        Me.cbxErOt.Items.Clear()
        For Lp = 0 To UBound(tempErrItems)
            Me.cbxErOt.Items.Add(tempErrItems(Lp))
        Next
        Me.cbxErOt.SelectedIndex = 0

        Me.cbxErVoltage.Items.Clear()
        For Lp = 0 To UBound(tempErrItems)
            Me.cbxErVoltage.Items.Add(tempErrItems(Lp))
        Next
        Me.cbxErVoltage.SelectedIndex = 0

        ' This uses DispFixedID directly. It matches SelectedID because SelectedID was copied from
        ' it at the start, and for MS02/MS05 the motor error choice is shown but disabled.
        If EditorMain.ModelName(EditorMain.DispFixedID - 1) = productName.MS02 Or EditorMain.ModelName(EditorMain.DispFixedID - 1) = productName.MS05 Then
            Me.lblErMotor.Enabled = False
            Me.cbxErMotor.Enabled = False
        Else
            Me.lblErMotor.Enabled = True
            Me.cbxErMotor.Enabled = True

        End If

        Me.cbxErrScript.Items.Clear()
        For Lp = 0 To UBound(ErrScript)
            Me.cbxErrScript.Items.Add(ErrScript(Lp))
        Next
        Me.cbxErrScript.SelectedIndex = 0

        ' *************************************************************************************
        ' * Copy each radio button for ch1-4 to another radiobutton to process in multi sendsing
        ' *************************************************************************************
        Me.rbtIOCh(0, 0) = Me.rbtCh1Standard
        ' rbtIOCh is indexed as (channel, option): channel 0 to 3 is Ch1 to Ch4 and option 0 to 4
        ' is Standard, PulUp, PullDown, OutputE and OutputD. Code can then set or read a channel's
        ' mode by number.
        Me.rbtIOCh(0, 1) = Me.rbtCh1PulUp
        Me.rbtIOCh(0, 2) = Me.rbtCh1PullDown
        Me.rbtIOCh(0, 3) = Me.rbtCh1OutputE
        Me.rbtIOCh(0, 4) = Me.rbtCh1OutputD

        Me.rbtIOCh(1, 0) = Me.rbtCh2Standard
        Me.rbtIOCh(1, 1) = Me.rbtCh2PulUp
        Me.rbtIOCh(1, 2) = Me.rbtCh2PullDown
        Me.rbtIOCh(1, 3) = Me.rbtCh2OutputE
        Me.rbtIOCh(1, 4) = Me.rbtCh2OutputD

        Me.rbtIOCh(2, 0) = Me.rbtCh3Standard
        Me.rbtIOCh(2, 1) = Me.rbtCh3PulUp
        Me.rbtIOCh(2, 2) = Me.rbtCh3PullDown
        Me.rbtIOCh(2, 3) = Me.rbtCh3OutputE
        Me.rbtIOCh(2, 4) = Me.rbtCh3OutputD

        Me.rbtIOCh(3, 0) = Me.rbtCh4Standard
        Me.rbtIOCh(3, 1) = Me.rbtCh4PulUp
        Me.rbtIOCh(3, 2) = Me.rbtCh4PullDown
        Me.rbtIOCh(3, 3) = Me.rbtCh4OutputE
        Me.rbtIOCh(3, 4) = Me.rbtCh4OutputD

        ' rbtADCh uses the same layout with one extra column: option 5 is the Analog button. For
        ' example, rbtADCh(2, 5) is the analog button of AD channel 3.
        Me.rbtADCh(0, 0) = Me.rbtADCh1Standard
        Me.rbtADCh(0, 1) = Me.rbtADCh1PulUp
        Me.rbtADCh(0, 2) = Me.rbtADCh1PullDown
        Me.rbtADCh(0, 3) = Me.rbtADCh1OutputE
        Me.rbtADCh(0, 4) = Me.rbtADCh1OutputD
        Me.rbtADCh(0, 5) = Me.rbtADCh1Analog

        Me.rbtADCh(1, 0) = Me.rbtADCh2Standard
        Me.rbtADCh(1, 1) = Me.rbtADCh2PulUp
        Me.rbtADCh(1, 2) = Me.rbtADCh2PullDown
        Me.rbtADCh(1, 3) = Me.rbtADCh2OutputE
        Me.rbtADCh(1, 4) = Me.rbtADCh2OutputD
        Me.rbtADCh(1, 5) = Me.rbtADCh2Analog

        Me.rbtADCh(2, 0) = Me.rbtADCh3Standard
        Me.rbtADCh(2, 1) = Me.rbtADCh3PulUp
        Me.rbtADCh(2, 2) = Me.rbtADCh3PullDown
        Me.rbtADCh(2, 3) = Me.rbtADCh3OutputE
        Me.rbtADCh(2, 4) = Me.rbtADCh3OutputD
        Me.rbtADCh(2, 5) = Me.rbtADCh3Analog

        Me.rbtADCh(3, 0) = Me.rbtADCh4Standard
        Me.rbtADCh(3, 1) = Me.rbtADCh4PulUp
        Me.rbtADCh(3, 2) = Me.rbtADCh4PullDown
        Me.rbtADCh(3, 3) = Me.rbtADCh4OutputE
        Me.rbtADCh(3, 4) = Me.rbtADCh4OutputD
        Me.rbtADCh(3, 5) = Me.rbtADCh4Analog

        ' ******************************************
        ' * Change Layout depends on Model & version
        ' ******************************************
        If EditorMain.ModelName(SelectedID - 1) = productName.SEED2 Then
            ' Under SEED2 the SEED panels are shown and only the AD bit panels 3 and 4 are
            ' visible. gbxIO is widened to 877 pixels to make room for them.
            Me.pnlFstpMS.Visible = False
            Me.pnlFstpSEED.Visible = True

            Me.pnlOTMS.Visible = False
            Me.pnlOTSEED.Visible = True

            If EditorMain.ModelName(SelectedID - 1) = productName.SEED2 Then
                Me.lblADBit1.Visible = True
                Me.lblADBit1.Text = "AD 3    2"

                Me.pnlADBit1.Visible = False
                Me.pnlADBit2.Visible = False
                Me.pnlADBit3.Visible = True
                Me.pnlADBit4.Visible = True
                Me.gbxIO.Size = New System.Drawing.Size(877, 141)
                Me.gbxMSExtendedIO.Visible = False

                Me.lblADIn.Visible = True
            Else
                Me.lblADBit1.Visible = False
                Me.pnlADBit1.Visible = False
                Me.pnlADBit2.Visible = False
                Me.pnlADBit3.Visible = False
                Me.pnlADBit4.Visible = False
                Me.gbxIO.Size = New System.Drawing.Size(451, 141)
                Me.gbxMSExtendedIO.Visible = False
                Me.lblADIn.Visible = False
            End If
        Else
            ' The MS panels are moved onto the hidden SEED panels' positions, so the visible panel
            ' sits in the same place whatever the model.
            Me.pnlFstpMS.Location = Me.pnlFstpSEED.Location
            Me.pnlFstpMS.Visible = True
            Me.pnlFstpSEED.Visible = False

            Me.pnlOTMS.Location = Me.pnlOTSEED.Location
            Me.pnlOTMS.Visible = True
            Me.pnlOTSEED.Visible = False

            ' MS02/MS05 narrow gbxIO to 451 pixels and show the extended IO group. Bank 1 gets the
            ' whole BankIO list, while banks 2 to 4 stop at UBound - 1 and lack its last entry.
            ' With four BankIO entries, bank 1 offers four and the others three.
            If EditorMain.ModelName(SelectedID - 1) = productName.MS02 Or EditorMain.ModelName(SelectedID - 1) = productName.MS05 Then
                Me.lblADBit1.Visible = False
                Me.pnlADBit1.Visible = False
                Me.pnlADBit2.Visible = False
                Me.pnlADBit3.Visible = False
                Me.pnlADBit4.Visible = False
                Me.lblADIn.Visible = False
                Me.gbxIO.Size = New System.Drawing.Size(451, 141)
                Me.gbxMSExtendedIO.Visible = True

                Me.cbxBank1.Items.Clear()
                For Lp = 0 To UBound(BankIO)
                    Me.cbxBank1.Items.Add(BankIO(Lp))
                Next

                Me.cbxBank2.Items.Clear()
                For Lp = 0 To UBound(BankIO) - 1
                    Me.cbxBank2.Items.Add(BankIO(Lp))
                Next

                Me.cbxBank3.Items.Clear()
                For Lp = 0 To UBound(BankIO) - 1
                    Me.cbxBank3.Items.Add(BankIO(Lp))
                Next

                Me.cbxBank4.Items.Clear()
                For Lp = 0 To UBound(BankIO) - 1
                    Me.cbxBank4.Items.Add(BankIO(Lp))
                Next
            Else
                ' Other models hide all AD and extended IO controls but leave gbxIO at its
                ' designer size.
                Me.lblADBit1.Visible = False
                Me.pnlADBit1.Visible = False
                Me.pnlADBit2.Visible = False
                Me.pnlADBit3.Visible = False
                Me.pnlADBit4.Visible = False
                Me.lblADIn.Visible = False
                Me.gbxMSExtendedIO.Visible = False
            End If
        End If

        ' Language runs after all lists and layout are built and before FormInit is set True.
        Language()

        FormInit = True

        ' The reference snapshot in BasicConfTempDt is taken only the first time, while
        ' BasicConfTempFlg is False. Later loads keep that first snapshot, so the comparison below
        ' measures changes since then, not since this load.
        If EditorMain.BasicConfTempFlg = False Then
            EditorMain.GetBasicParam(SelectedID, EditorMain.BasicConfTempDt)
            EditorMain.BasicConfTempFlg = True
        End If

        ' A ConnectedID of 0 means no link to the unit, so reading, unlocking, sending and the ID
        ' display are all hidden.
        If EditorMain.ConnectedID(SelectedID - 1) = 0 Then
            Me.btnRomRead.Visible = False
            Me.btnUnlock.Visible = False
            Me.btnSend.Visible = False

            Me.LblSelectID.Visible = False
            Me.txtSelectID.Visible = False
        Else
            Me.btnRomRead.Visible = True
            Me.btnSend.Visible = True

            Me.LblSelectID.Visible = True
            Me.txtSelectID.Visible = True

            ' Any result other than 1 from LockComSend is treated as locked. Send is hidden,
            ' Unlock is offered and the red lock image is shown. A result of 1 shows Send with the
            ' green unlocked image.
            If EditorMain.LockComSend(SelectedID, 0, 2, 0) <> 1 Then
                Me.btnSend.Visible = False
                Me.btnUnlock.Visible = True
                Me.pbxLock.Image = My.Resources.Locked_Red32
            Else
                Me.btnSend.Visible = True
                Me.btnUnlock.Visible = False
                Me.pbxLock.Image = My.Resources.Unlocked_Green32
            End If
        End If


        ' Values are written into the controls only after FormInit is True but while DataDispInit
        ' is still False.
        ItemsInit(SelectedID)


        DataDispInit = True

        ' SeedEnable runs after the values are displayed and DataDispInit is True.
        SeedEnable(SelectedID)

        ' When the current parameters differ from the stored snapshot, the unit's modify flag at
        ' DispFixedID - 1 is set to 1. An equal comparison leaves the flag as it was.
        If (CompBasicParam(SelectedID, EditorMain.BasicConfTempDt)) = False Then
            EditorMain.BasicConfigModifyFlag(EditorMain.DispFixedID - 1) = 1
        End If

        ' The Rom Read button is recoloured last, once the connection, lock and modify state above
        ' have been applied.
        btnRomRead_Color()

    End Sub


End Class
