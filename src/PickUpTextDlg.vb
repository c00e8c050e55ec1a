Imports System.IO
''' <summary>
''' Collects the user-visible texts and tooltips of a fixed set of the application's dialogs, and
''' the string-bearing lines of a fixed set of source files, into the tbxText box. The load handler
''' fills EditorForms, ToolTips and EditorSourceList. The button handlers then pass each dialog with
''' its index-paired ToolTip to GetControls (Start) or GetControls2 (Control Search), and each file
''' name to TextSearch. The GetControls family walks a form one nesting level per block, using the
''' shared pgControl field as the queue of Panels and GroupBoxes and ControlLabeled for trailing
''' type labels. Each result is appended to the box until Clear empties it.
''' </summary>
Public Class PickUpTextDlg

    ''' <summary>
    ''' Holds the containers (Panel or GroupBox) found at one nesting level of the form being
    ''' walked.
    ''' </summary>
    Structure BLOCK
        ''' <summary>
        ''' pg grows by one slot at a time as containers are found, so after a walk that found
        ''' containers at this level its length equals that level's count. Each entry is read back
        ''' by the following level's block through its Controls collection.
        ''' </summary>
        Dim pg() As Control
    End Structure
    ''' <summary>
    ''' Indexed by nesting level. This field is shared by GetControls, GetControls2 and
    ''' GetControlsX; each call resizes and overwrites it, and after a call it still holds that
    ''' form's containers.
    ''' </summary>
    Public pgControl() As BLOCK
    Public Forms() As Form                          'Form一覧
    ''' <summary>
    ''' Dialogs walked by Start and Control Search; filled at load.
    ''' </summary>
    Public EditorForms() As Form                    'Editorソースファイル一覧
    ''' <summary>
    ''' Tooltip components paired by index with EditorForms.
    ''' </summary>
    Public ToolTips() As ToolTip
    ''' <summary>
    ''' File names scanned by Text Search; filled at load.
    ''' </summary>
    Public EditorSourceList() As String             'Editor Ssource code List

    '========================================================================================
    '   フォームロード時処理
    '========================================================================================
    Private Sub PickUpTextDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The dialogs walked by Start and Control Search, in output order. Each entry's Controls
        ' and Text are read when a button is pressed, so the listing shows their state at that
        ' moment.
        EditorForms = New Form() {
        BasicConfig,
        CANSend,
        ConformVersionDlg,
        EditorMain,
        ExtendedIO,
        FileBatDlg,
        FixedInfo,
        IDChangeDlg,
        IDSelectDlg,
        QuateNex.Input,
        LockSetup,
        LockUnlock,
        Maintenance,
        MemLineDlg,
        MotorConfig,
        MotorStatusDlg,
        PadTimeDlg,
        ParamPrintSelectDlg,
        Password,
        PasswordChange,
        PasswordMaintenance,
        PointDataDlg,
        RegisterDlg,
        ScriptPrintRangeDlg,
        SeedWrConfDlg,
        SelFolder,
        SetConfig,
        VerifyDlg,
        VerifyResultDlg,
        WarningDlg,
        WarningLabelDlg,
        WarningLineDlg,
        WarningLines,
        PointWriteConf
        }

        ' Must match EditorForms entry for entry and in the same order. Every dialog listed there
        ' needs a ToolTip component reachable as ToolTip1.
        ToolTips = New ToolTip() {
            BasicConfig.ToolTip1,
            CANSend.ToolTip1,
            ConformVersionDlg.ToolTip1,
            EditorMain.ToolTip1,
            ExtendedIO.ToolTip1,
            FileBatDlg.ToolTip1,
            FixedInfo.ToolTip1,
            IDChangeDlg.ToolTip1,
            IDSelectDlg.ToolTip1,
            QuateNex.Input.ToolTip1,
            LockSetup.ToolTip1,
            LockUnlock.ToolTip1,
            Maintenance.ToolTip1,
            MemLineDlg.ToolTip1,
            MotorConfig.ToolTip1,
            MotorStatusDlg.ToolTip1,
            PadTimeDlg.ToolTip1,
            ParamPrintSelectDlg.ToolTip1,
            Password.ToolTip1,
            PasswordChange.ToolTip1,
            PasswordMaintenance.ToolTip1,
            PointDataDlg.ToolTip1,
            RegisterDlg.ToolTip1,
            ScriptPrintRangeDlg.ToolTip1,
            SeedWrConfDlg.ToolTip1,
            SelFolder.ToolTip1,
            SetConfig.ToolTip1,
            VerifyDlg.ToolTip1,
            VerifyResultDlg.ToolTip1,
            WarningDlg.ToolTip1,
            WarningLabelDlg.ToolTip1,
            WarningLineDlg.ToolTip1,
            WarningLines.ToolTip1,
            PointWriteConf.ToolTip1
        }


        ' Source files scanned by Text Search, in output order. This list is independent of
        ' EditorForms and also holds files that are not dialogs. Names are resolved by TextSearch
        ' two folders above the working directory.
        EditorSourceList = New String() {
            "BasicConfig.vb",
            "CANSend.vb",
            "ConformVersionDlg.vb",
            "EditorMain.vb",
            "ExtendedIO.vb",
            "FileBatDlg.vb",
            "FixedInfo.vb",
            "IDChangeDlg.vb",
            "IDSelectDlg.vb",
            "Input.vb",
            "LockSetup.vb",
            "LockUnlock.vb",
            "Maintenance.vb",
            "MemLineDlg.vb",
            "MessageBx.vb",
            "MotorConfig.vb",
            "MotorStatusDlg.vb",
            "PadTimeDlg.vb",
            "ParamPrintSelectDlg.vb",
            "Password.vb",
            "PasswordChange.vb",
            "PasswordMaintenance.vb",
            "PointDataDlg.vb",
            "RegisterDlg.vb",
            "ScriptPrintRangeDlg.vb",
            "SeedWrConfDlg.vb",
            "SelFolder.vb",
            "SetConfig.vb",
            "VerifyDlg.vb",
            "VerifyResultDlg.vb",
            "WarningDlg.vb",
            "WarningLabelDlg.vb",
            "WarningLineDlg.vb",
            "WarningLines.vb",
            "WriteConf.vb",
            "Define.vb",
            "ScriptLabel.vb",
            "SEEDScript.vb",
            "Common.vb"
        }

    End Sub

    '======================================================================================
    '   "半角スペース" を抑止する。
    '======================================================================================
    Public Function SpaceSuppress(ByVal str As String) As String
        Dim resstr As String = ""

        ' Reading Length on Nothing throws NullReferenceException, so callers must pass a string.
        ' An empty string skips the loop and returns the initial "".
        If str.Length <> 0 Then
            ' Only the ASCII space U+0020 is removed; tabs, line breaks and the full-width space
            ' U+3000 are kept. Example: "Motor Speed 1" gives "MotorSpeed1".
            For idx As Integer = 0 To str.Length - 1
                ' Compares one UTF-16 unit at a time. Characters outside the BMP pass through as
                ' two units, unchanged.
                If Not str.Substring(idx, 1).Equals(" ") Then
                    resstr = resstr + str.Substring(idx, 1)
                End If
            Next
        End If
        ' A new string is returned even when nothing was removed, and the caller's string is left
        ' as it was.
        Return resstr
    End Function

    '=====================================================================================
    '   Get Text of Form
    '=====================================================================================
    Public Function GetControls(ByVal frm As Form, ByVal tltp As ToolTip) As String
        ' str accumulates this form's whole block and is returned once at the end, where the
        ' caller appends it to tbxText.
        Dim str As String = ""
        ' blk(n) counts the containers gathered at nesting level n during this call. It gains one
        ' slot per level as the walk descends, and blk(idx-1) bounds the loop that reads that
        ' level.
        Dim blk() As Integer
        ' idx is the nesting level currently being gathered; 0 means controls placed directly on
        ' the form.
        Dim idx As Integer = 0
        Dim tmpstr As String
        Dim tmpstr2 As String
        ' rt records whether the current control or container wrote any line, and decides whether
        ' a blank line follows it.
        Dim rt As Boolean

        ' Each form's block opens with a comment header, so the output can be pasted as code
        ' without this line breaking it.
        str = "'------------------- Form : " + frm.Name + " -------------------" + vbCrLf

        ' The form title line is written even when frm.Text is empty; control lines are written
        ' only for non-empty texts.
        str += frm.Name + ".Text = " + Chr(34) + frm.Text + Chr(34) + vbCrLf + vbCrLf

        ' blk(0) counts the containers sitting directly on the form; it must start at zero for
        ' each call.
        ReDim Preserve blk(idx)
        blk(idx) = 0

        ' frm.Controls holds only direct children. Nested controls are reached only through the
        ' pgControl levels below.
        For Each cntrl As Control In frm.Controls

            rt = False

            ' Only these control types produce lines; TextBox, ListBox, TabControl and any other
            ' type are passed over. Panel and GroupBox are not listed directly but are kept for
            ' the next level. FlowLayoutPanel and TableLayoutPanel derive from Panel and are
            ' handled as Panel. A TabControl is neither, so controls on its pages are never
            ' reached.
            If TypeOf cntrl Is Label Or TypeOf cntrl Is Button Or TypeOf cntrl Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl Is CheckBox Or TypeOf cntrl Is VScrollBar Or TypeOf cntrl Is ComboBox Or TypeOf cntrl Is RadioButton Then

                If TypeOf cntrl Is ComboBox Then
                    tmpstr2 = tltp.GetToolTip(cntrl)
                End If

                ' For a ComboBox, Text is its current edit or selected text, not its Items, so
                ' list entries do not appear in the output.
                tmpstr = cntrl.Text

                If tmpstr.Length <> 0 Then
                    ' Output line example: form MotorConfig with label lblSpeed showing "Speed"
                    ' gives MotorConfig.lblSpeed.Text = "Speed", then a tab and 'Label lblSpeed.
                    ' Controls inside containers are written the same way, form name then control
                    ' name, with no container in the path.
                    str += frm.Name + "." + cntrl.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl) + vbCrLf
                    rt = True
                End If

                ' ToolTip.GetToolTip returns an empty string for a control with no tooltip set, so
                ' the Length test cannot fail on a control without one.
                tmpstr2 = tltp.GetToolTip(cntrl)
                If tmpstr2.Length <> 0 Then

                    ' Writes a SetToolTip call on the form's ToolTip1. A pasted line only compiles
                    ' where the form exposes a ToolTip component under that name, which the
                    ' ToolTips array built at load also relies on.
                    str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + cntrl.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl) + Chr(34) + ")" + vbTab + "'" + ControlLabeled(cntrl) + vbCrLf
                    rt = True
                End If
            ElseIf TypeOf cntrl Is Panel Or TypeOf cntrl Is GroupBox Then
                ' The count is raised first so the next two lines size and fill pg from the new
                ' total. Example: the third container found directly on the form makes blk(0)=3
                ' and is stored at pgControl(0).pg(2).
                blk(idx) += 1
                ' ReDim Preserve pgControl(idx) sets the outer array to idx+1 levels. Deeper
                ' levels kept in this shared field from the previous form are dropped as soon as a
                ' container is found at a shallower depth.
                ReDim Preserve pgControl(idx)
                ' ReDim Preserve with an upper bound of blk(idx)-1 sets pg to exactly blk(idx)
                ' entries, so it grows by one per container found. Because blk restarts at zero on
                ' every call, entries left from an earlier form are cut off or overwritten here
                ' and never read.
                ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                ' Only the control reference is stored, so its Controls collection is enumerated
                ' later, when the next level's block reaches this entry.
                pgControl(idx).pg(blk(idx) - 1) = cntrl
            End If
            ' rt marks that this control produced at least one line, so a blank line separates it
            ' from the next group.
            If rt Then
                str += vbCrLf
            End If
        Next

        ' Level scheme: pgControl(0) holds containers placed directly on the form. Each following
        ' block reads level idx-1, lists that level's children, and gathers their containers into
        ' pgControl(idx). Five blocks run, so listed controls can sit up to five containers deep.
        ' Containers met at the fifth level are stored in pgControl(5), but no block reads them,
        ' so their children are not listed.
        If blk(idx) > 0 Then
            ' From here idx names the level being gathered and idx-1 the level being read;
            ' blk(idx-1) is the number of containers to read.
            idx += 1
            ' idx is now 1, so this loop reads pgControl(0). Example: gbxA and pnlB placed on the
            ' form give blk(0)=2, and idx2 takes 0 then 1, in the order they appeared in
            ' frm.Controls.
            For idx2 As Integer = 0 To blk(idx - 1) - 1
                rt = False
                ' A GroupBox gets a header line plus its caption and tooltip. A Panel has no
                ' caption of its own, so only a header and tooltip are written for it.
                If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                    ' The header is written for every GroupBox read here, even one with no
                    ' caption, tooltip or listed child. Example: a line break, then '--- GroupBox
                    ' : MotorConfig.gbxMotor ---.
                    str += vbCrLf + "'--- GroupBox : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf
                    tmpstr = pgControl(idx - 1).pg(idx2).Text

                    If tmpstr.Length <> 0 Then
                        str += frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                        rt = True
                    End If

                    tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))
                    If tmpstr2.Length <> 0 Then
                        str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                        rt = True
                    End If
                    If rt Then
                        str += vbCrLf
                    End If
                ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                    ' Every Panel read here gets this header even when neither it nor its children
                    ' produce lines, so empty panels still show up in the listing.
                    str += vbCrLf + "'--- Panel : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf
                    tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                    If tmpstr2.Length <> 0 Then
                        ' This tooltip line carries its own trailing blank line, unlike the
                        ' GroupBox lines above, and rt is set as well.
                        str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf + vbCrLf
                        rt = True
                    End If

                End If
                ' ReDim Preserve blk(idx) adds the counter for the next depth, starting at zero.
                ' On later passes of this loop it keeps its count, so blk(idx) totals the
                ' containers found under all containers of the previous level.
                ReDim Preserve blk(idx)
                ' Walks the children of one container found at the level being read. Any Panel or
                ' GroupBox among them is queued for the next level rather than opened here.
                For Each cntrl2 As Control In pgControl(idx - 1).pg(idx2).Controls
                    ' Same type filter as the top level. A child of any other type, such as a
                    ' TextBox, writes nothing and is not descended into.
                    If TypeOf cntrl2 Is Label Or TypeOf cntrl2 Is Button Or TypeOf cntrl2 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl2 Is CheckBox Or TypeOf cntrl2 Is VScrollBar Or TypeOf cntrl2 Is ComboBox Or TypeOf cntrl2 Is RadioButton Then
                        If TypeOf cntrl2 Is ComboBox Then
                            tmpstr2 = tltp.GetToolTip(cntrl2)
                        End If
                        tmpstr = cntrl2.Text
                        If tmpstr.Length <> 0 Then
                            str += frm.Name + "." + cntrl2.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl2) + vbCrLf
                            rt = True
                        End If
                        tmpstr2 = tltp.GetToolTip(cntrl2)
                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + cntrl2.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl2) + Chr(34) + ")" + vbTab + "'" + ControlLabeled(cntrl2) + vbCrLf
                            rt = True
                        End If
                    ElseIf TypeOf cntrl2 Is Panel Or TypeOf cntrl2 Is GroupBox Then
                        ' Queues the child container for level 2. blk(1) keeps counting across all
                        ' level-1 containers. For example, one nested box in each of two level-1
                        ' panels gives blk(1)=2, stored at pg(0) and pg(1).
                        blk(idx) += 1
                        ReDim Preserve pgControl(idx)
                        ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                        pgControl(idx).pg(blk(idx) - 1) = cntrl2
                    End If
                    ' rt is not cleared per child at this level. Once any child of this container
                    ' has written a line, every later child, listed or not, is followed by another
                    ' blank line.
                    If rt Then
                        str += vbCrLf
                    End If
                Next
                ' A further blank line closes the container's group when any line was written for
                ' it.
                If rt Then
                    str += vbCrLf
                End If
            Next
            ' Runs only when level 1 found containers; idx becomes 2 and the loop reads
            ' pgControl(1).
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    ' Same container handling as level 1: a header for every container, then
                    ' caption and tooltip lines where present.
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        str += vbCrLf + "'--- GroupBox : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                            rt = True
                        End If
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        str += vbCrLf + "'--- Panel : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf + vbCrLf
                            rt = True
                        End If
                    End If
                    ReDim Preserve blk(idx)
                    For Each cntrl3 As Control In pgControl(idx - 1).pg(idx2).Controls
                        ' At this level rt is cleared for each child, so a blank line follows only
                        ' children that wrote a line. The flag set by the container's own lines
                        ' does not carry into its children.
                        rt = False
                        If TypeOf cntrl3 Is Label Or TypeOf cntrl3 Is Button Or TypeOf cntrl3 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl3 Is CheckBox Or TypeOf cntrl3 Is VScrollBar Or TypeOf cntrl3 Is ComboBox Or TypeOf cntrl3 Is RadioButton Then
                            If TypeOf cntrl3 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl3)
                            End If
                            tmpstr = cntrl3.Text
                            If tmpstr.Length <> 0 Then
                                str += frm.Name + "." + cntrl3.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl3) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl3)
                            If tmpstr2.Length <> 0 Then
                                str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + cntrl3.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl3) + Chr(34) + ")" + vbTab + "'" + ControlLabeled(cntrl3) + vbCrLf
                                rt = True
                            End If

                            If rt Then
                                str += vbCrLf
                            End If

                        ElseIf TypeOf cntrl3 Is Panel Or TypeOf cntrl3 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl3
                        End If
                    Next
                    ' Because rt is reset per child, this closing break depends only on whether
                    ' the container's last child wrote a line.
                    If rt Then
                        str += vbCrLf
                    End If
                Next
                ' After the loop rt reflects the last child of the last container read, so at most
                ' one more break is added here.
                If rt Then
                    str += vbCrLf
                End If
            End If

            ' If the previous level gathered no containers, idx is not advanced. This check and
            ' the later ones then read the same zero count, so every remaining level is skipped.
            If blk(idx) > 0 Then
                ' idx becomes 3 and this loop reads pgControl(2). It runs only when level 2
                ' gathered at least one container.
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        ' At this depth the GroupBox header is followed by an empty line before
                        ' its caption, unlike the two levels above.
                        str += vbCrLf + "'--- GroupBox : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        str += vbCrLf + "'--- Panel : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf + vbCrLf
                            rt = True
                        End If
                    End If
                    ReDim Preserve blk(idx)
                    ' As at level 1, rt is not reset per child here. Once a child writes a line,
                    ' each later child adds a blank line.
                    For Each cntrl4 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl4 Is Label Or TypeOf cntrl4 Is Button Or TypeOf cntrl4 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl4 Is CheckBox Or TypeOf cntrl4 Is VScrollBar Or TypeOf cntrl4 Is ComboBox Or TypeOf cntrl4 Is RadioButton Then
                            If TypeOf cntrl4 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl4)
                            End If
                            tmpstr = cntrl4.Text
                            If tmpstr.Length <> 0 Then
                                str += frm.Name + "." + cntrl4.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl4) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl4)
                            If tmpstr2.Length <> 0 Then
                                str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + cntrl4.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl4) + Chr(34) + ")" + vbTab + "'" + ControlLabeled(cntrl4) + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl4 Is Panel Or TypeOf cntrl4 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl4
                        End If
                        If rt Then
                            str += vbCrLf
                        End If
                    Next
                    If rt Then
                        str += vbCrLf
                    End If
                Next
            End If

            ' idx becomes 4 and the loop reads pgControl(3), the containers nested four deep.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        str += vbCrLf + "'--- GroupBox : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        ' At this depth the Panel header starts with a tab and reads '--- Pannel
                        ' :, so it differs from the Panel headers written at other depths.
                        str += vbCrLf + vbTab + "'--- Pannel : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    ReDim Preserve blk(idx)
                    For Each cntrl5 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl5 Is Label Or TypeOf cntrl5 Is Button Or TypeOf cntrl5 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl5 Is CheckBox Or TypeOf cntrl5 Is VScrollBar Or TypeOf cntrl5 Is ComboBox Or TypeOf cntrl5 Is RadioButton Then
                            If TypeOf cntrl5 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl5)
                            End If
                            tmpstr = cntrl5.Text
                            If tmpstr.Length <> 0 Then
                                str += frm.Name + "." + cntrl5.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl5) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl5)
                            If tmpstr2.Length <> 0 Then
                                str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + cntrl5.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl5) + Chr(34) + ")" + vbTab + "'" + ControlLabeled(cntrl5) + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl5 Is Panel Or TypeOf cntrl5 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl5
                        End If
                        If rt Then
                            str += vbCrLf
                        End If
                    Next
                    If rt Then
                        str += vbCrLf
                    End If
                Next
            End If

            ' idx becomes 5 and this last block reads pgControl(4), the containers nested five
            ' deep.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        str += vbCrLf + "'--- GroupBox : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        str += vbCrLf + "'--- Panel : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbTab + "'" + ControlLabeled(pgControl(idx - 1).pg(idx2)) + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    ReDim Preserve blk(idx)
                    ' Children of the fifth-level containers are listed like any other. Panels and
                    ' GroupBoxes among them are only counted and stored.
                    For Each cntrl6 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl6 Is Label Or TypeOf cntrl6 Is Button Or TypeOf cntrl6 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl6 Is CheckBox Or TypeOf cntrl6 Is VScrollBar Or TypeOf cntrl6 Is ComboBox Or TypeOf cntrl6 Is RadioButton Then
                            If TypeOf cntrl6 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl6)
                            End If
                            tmpstr = cntrl6.Text
                            If tmpstr.Length <> 0 Then
                                str += frm.Name + "." + cntrl6.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl6) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl6)
                            If tmpstr2.Length <> 0 Then
                                str += frm.Name + ".ToolTip1.SetToolTip(" + frm.Name + "." + cntrl6.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl6) + Chr(34) + ")" + vbTab + "'" + ControlLabeled(cntrl6) + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl6 Is Panel Or TypeOf cntrl6 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl6
                        End If
                        ' rt is not reset per child here either, so the break pattern matches
                        ' levels 1 and 3 rather than level 2.
                        If rt Then
                            str += vbCrLf
                        End If
                    Next
                    If rt Then
                        str += vbCrLf
                    End If
                Next
            End If
        End If
        ' The extra line break leaves a blank line between one form's block and the next in the
        ' text box.
        Return str + vbCrLf
    End Function

    '=====================================================================================
    '   Get Control label
    '=====================================================================================
    Public Function ControlLabeled(ByVal cont As Control) As String
        ' Returns the type word and the Name joined by a space, which callers write after an
        ' apostrophe as a trailing comment. A type not tested below, such as TextBox, yields an
        ' empty string, leaving a bare apostrophe in the line.
        Dim str As String = ""

        ' The first matching test wins. RadioButton and CheckBox derive from ButtonBase rather
        ' than Button, so they reach their own branches. FlowLayoutPanel and TableLayoutPanel
        ' derive from Panel and are labelled Panel. Example: Label lblSpeed gives "Label
        ' lblSpeed".
        If TypeOf cont Is Label Then
            str = "Label" + " " + cont.Name
        ElseIf TypeOf cont Is Panel Then
            str = "Panel" + " " + cont.Name
        ElseIf TypeOf cont Is GroupBox Then
            str = "GroupBox" + " " + cont.Name
        ElseIf TypeOf cont Is Button Then
            str = "Button" + " " + cont.Name
        ElseIf TypeOf cont Is NumericUpDownNoHw.NumericUpdownNoHw Then
            str = "NumericUpdownNoHw" + " " + cont.Name
        ElseIf TypeOf cont Is RadioButton Then
            str = "RadioButton" + " " + cont.Name
        ElseIf TypeOf cont Is CheckBox Then
            str = "CheckBox" + " " + cont.Name
        ElseIf TypeOf cont Is VScrollBar Then
            str = "VScrollBar" + " " + cont.Name
        ElseIf TypeOf cont Is ComboBox Then
            str = "ComboBox" + " " + cont.Name
        End If
        Return str
    End Function

    '========================================================================================
    '   テキスト検索開始ボタンクリック処理
    '========================================================================================
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click

        Dim frm As Form
        Dim tltp As ToolTip

        ' ToolTips(idx) is taken as the tooltip component of EditorForms(idx), so both arrays must
        ' keep the same order and length. A shorter ToolTips throws IndexOutOfRangeException. A
        ' shifted one pairs a form with another form's ToolTip, whose GetToolTip returns "" for
        ' controls it does not hold, so tooltips silently drop out.
        For idx As Integer = 0 To EditorForms.Length - 1

            frm = EditorForms(idx)                  ' Form Object
            tltp = ToolTips(idx)                    ' ToolTip Object

            ' Output is appended, so pressing Start twice lists every form twice until Clear
            ' empties the box.
            tbxText.Text += GetControls(frm, tltp)
        Next
    End Sub

    '========================================================================================
    '   クリアボタンクリック処理
    '========================================================================================
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Only empties the text box; the form, tooltip and file lists built at load are kept.
        tbxText.Text = ""
    End Sub

    '========================================================================================
    '   テキストサーチボタンクリック処理
    '========================================================================================
    Private Sub btnTextSearch_Click(sender As Object, e As EventArgs) Handles btnTextSearch.Click

        ' The file list is fixed at load, so including another file in the search means adding its
        ' name to EditorSourceList.
        For idx As Integer = 0 To EditorSourceList.Length - 1

            ' Each file's block ends with an extra blank line, and results are appended after
            ' whatever the box already holds.
            tbxText.Text += TextSearch(EditorSourceList(idx)) + vbCrLf
        Next
    End Sub

    '=====================================================================================
    '   Get Text of Source File
    '=====================================================================================
    Public Function TextSearch(ByVal FileName As String) As String
        ' Counts every physical line from 1, including dropped ones, so printed numbers match the
        ' line numbers in the source editor.
        Dim idx As Integer = 1
        ' tmpstr holds one physical line as read, without its line terminator.
        Dim tmpstr As String
        ' Each block starts with a header such as '------ File Name : Define.vb ------ and a blank
        ' line, then one numbered entry per kept source line.
        Dim str As String = "'------ File Name : " + FileName + " ------" + vbCrLf + vbCrLf
        Dim sr As StreamReader

        ' The path is relative to the current directory. For example, a process started in
        ' bin\Debug under the project reads the project folder's copy of the file. A missing file
        ' raises FileNotFoundException, which nothing here catches; it stops the Text Search loop,
        ' but results for earlier files are already in the text box.
        sr = New StreamReader("..\..\" + FileName, System.Text.Encoding.GetEncoding("shift_jis"))

        ' Reads the file to its end, one line at a time. A file with no qualifying line yields
        ' just its header.
        Do While Not sr.EndOfStream
            ' ReadLine cannot return Nothing here because EndOfStream was checked first, so
            ' IndexOf is always called on a string.
            tmpstr = sr.ReadLine()
            ' IndexOf returns -1 when the character is absent. Only the first quote and the first
            ' apostrophe are compared, so any quote after a leading comment apostrophe is not
            ' examined.
            Dim ret1 As Integer = tmpstr.IndexOf("""")
            Dim ret2 As Integer = tmpstr.IndexOf("'")

            ' And binds tighter than Or, so a line is kept when it has a double quote and either
            ' no apostrophe or its first apostrophe comes after the first quote. Examples:
            ' MsgBox("Can't") is kept because the quote comes first. ' x = "a" is dropped. y = 1 '
            ' "note" is dropped because the apostrophe comes first.
            If (ret1 >= 0) AndAlso ((ret2 < 0) Or (ret2 >= 0) And (ret2 > ret1)) Then
                str += idx.ToString("D5") + vbTab + tmpstr + vbCrLf
            End If
            idx += 1
        Loop

        ' Closes the reader and its file before the next name in the list is opened.
        sr.Close()

        ' The header is returned even when no line qualified, so every file that opens appears in
        ' the output.
        Return str

    End Function

    '========================================================================================
    '   コントロール検索ボタンクリック処理
    '========================================================================================
    Private Sub btnControlSearch_Click(sender As Object, e As EventArgs) Handles btnControlSearch.Click


        ' Each dialog's Language method runs before the walk, so the listing shows the texts as
        ' they stand after those calls.
        BasicConfig.Language()
        ' CANSend and Maintenance are in EditorForms but get no Language call in this sequence, so
        ' those two are listed with whatever texts they currently hold.
        ConformVersionDlg.Language()
        EditorMain.Language()
        ExtendedIO.Language()
        FileBatDlg.Language()
        FixedInfo.Language()
        IDChangeDlg.Language()
        ' VB names are case-insensitive, so language here calls the same Language method as the
        ' other lines.
        IDSelectDlg.language()
        Input.Language()
        LockSetup.Language()
        LockUnlock.Language()
        MemLineDlg.Language()
        MotorConfig.Language()
        MotorStatusDlg.Language()
        PadTimeDlg.Language()
        ' VB lets a method with no arguments be called without parentheses, so this line calls
        ' Language like the others.
        ParamPrintSelectDlg.Language
        Password.Language()
        PasswordChange.Language()
        PasswordMaintenance.Language()
        PointDataDlg.Language()
        RegisterDlg.Language()
        ScriptPrintRangeDlg.Language()
        SeedWrConfDlg.Language()
        SelFolder.Language()
        SetConfig.Language()
        VerifyDlg.Language()
        VerifyResultDlg.Language()
        WarningDlg.Language()
        WarningLabelDlg.Language()
        WarningLineDlg.Language()
        WarningLines.Language()
        PointWriteConf.Language()

        Dim frm As Form
        Dim tltp As ToolTip

        ' Walks the same index-paired arrays as Start, so the same length and order rule holds for
        ' EditorForms and ToolTips.
        For idx As Integer = 0 To EditorForms.Length - 1

            frm = EditorForms(idx)                  ' Form Object
            tltp = ToolTips(idx)                    ' ToolTip Object

            ' Uses the GetControls2 layout and appends, like Start.
            tbxText.Text += GetControls2(frm, tltp)
        Next
    End Sub

    '=====================================================================================
    '   Get Text of Form
    '=====================================================================================
    Public Function GetControls2(ByVal frm As Form, ByVal tltp As ToolTip) As String
        Dim str As String = ""
        ' cnt is the number of lines held in tbl for the container being read. It restarts at zero
        ' for each container.
        Dim cnt As Integer
        ' tbl buffers one container's child lines so they can be sorted before being appended to
        ' str.
        Dim tbl() As String
        Dim blk() As Integer
        Dim idx As Integer = 0
        Dim tmpstr As String
        Dim tmpstr2 As String
        Dim rt As Boolean

        ' Here the header is followed by a blank line, and the control lines that follow carry no
        ' form-name prefix.
        str = "'------------------- Form : " + frm.Name + " -------------------" + vbCrLf + vbCrLf

        str += frm.Name + ".Text = " + Chr(34) + frm.Text + Chr(34) + vbCrLf + vbCrLf

        ' blk(0) counts containers placed directly on the form and must start at zero for each
        ' form.
        ReDim Preserve blk(idx)
        blk(idx) = 0

        For Each cntrl As Control In frm.Controls

            rt = False

            If TypeOf cntrl Is Label Or TypeOf cntrl Is Button Or TypeOf cntrl Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl Is CheckBox Or TypeOf cntrl Is VScrollBar Or TypeOf cntrl Is ComboBox Or TypeOf cntrl Is RadioButton Then

                If TypeOf cntrl Is ComboBox Then
                    tmpstr2 = tltp.GetToolTip(cntrl)
                End If
                tmpstr = cntrl.Text

                If tmpstr.Length <> 0 Then
                    ' Top-level lines are kept in frm.Controls order and are not sorted; only
                    ' lines inside containers pass through tbl.
                    str += cntrl.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbCrLf
                    rt = True
                End If

                tmpstr2 = tltp.GetToolTip(cntrl)
                If tmpstr2.Length <> 0 Then
                    ' Example: lblSpeed with tooltip "Rated speed" gives lblSpeed.ToolTip1 =
                    ' "Rated speed".
                    str += cntrl.Name.ToString + ".ToolTip1 = " + Chr(34) + tltp.GetToolTip(cntrl) + Chr(34) + vbCrLf
                    rt = True
                End If
            ElseIf TypeOf cntrl Is Panel Or TypeOf cntrl Is GroupBox Then
                ' Containers on the form are queued in the shared pgControl(0) exactly as in
                ' GetControls.
                blk(idx) += 1
                ReDim Preserve pgControl(idx)
                ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                pgControl(idx).pg(blk(idx) - 1) = cntrl
            End If
            If rt Then
                str += vbCrLf
            End If
        Next

        ' Same level scheme as GetControls: each block reads level idx-1 and gathers the next
        ' level into pgControl(idx), down to five containers deep.
        If blk(idx) > 0 Then
            idx += 1
            For idx2 As Integer = 0 To blk(idx - 1) - 1
                rt = False
                ' This layout writes no header comment for containers. A GroupBox shows only
                ' through its caption, its tooltip and its children's prefixed lines.
                If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                    ' A GroupBox's own caption is written unsorted, before its children's sorted
                    ' lines.
                    tmpstr = pgControl(idx - 1).pg(idx2).Text

                    If tmpstr.Length <> 0 Then
                        str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                        rt = True
                    End If

                    tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))
                    If tmpstr2.Length <> 0 Then
                        ' Example: gbxMotor with tooltip "Motor settings" gives gbxMotor.ToolTip1
                        ' = "Motor settings".
                        str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf
                        rt = True
                    End If
                    ' Clearing rt here stops the caption's lines from also triggering the
                    ' sorted-block break below when no child writes a line.
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                    ' A Panel shows no caption, so only its tooltip, if any, is written.
                    tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                    If tmpstr2.Length <> 0 Then
                        ' The Panel tooltip line carries its own blank line, but rt stays set. The
                        ' sort-and-output step below then runs even when no child adds a line,
                        ' writing only an extra break.
                        str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf + vbCrLf
                        rt = True
                    End If

                End If
                cnt = 0
                ' cnt is 0, so ReDim with an upper bound of -1 leaves a zero-length array. This
                ' empties the table for each container, so the sort and output below cover only
                ' this container's children.
                ReDim Preserve tbl(cnt - 1)
                ReDim Preserve blk(idx)
                ' Children of this container go into tbl for sorting instead of straight into str.
                ' Nested containers are queued in pgControl for the next level.
                For Each cntrl2 As Control In pgControl(idx - 1).pg(idx2).Controls
                    If TypeOf cntrl2 Is Label Or TypeOf cntrl2 Is Button Or TypeOf cntrl2 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl2 Is CheckBox Or TypeOf cntrl2 Is VScrollBar Or TypeOf cntrl2 Is ComboBox Or TypeOf cntrl2 Is RadioButton Then
                        If TypeOf cntrl2 Is ComboBox Then
                            tmpstr2 = tltp.GetToolTip(cntrl2)
                        End If
                        tmpstr = cntrl2.Text
                        If tmpstr.Length <> 0 Then
                            cnt += 1
                            ' tbl is resized to exactly cnt entries, so Array.Sort sees no empty
                            ' slots.
                            ReDim Preserve tbl(cnt - 1)
                            ' Example: label lblSpeed inside gbxMotor gives gbxMotor.lblSpeed.Text
                            ' = "Speed". Only the immediate container's name is used, not the
                            ' whole chain of containers.
                            tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl2.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbCrLf
                            rt = True
                        End If
                        tmpstr2 = tltp.GetToolTip(cntrl2)
                        If tmpstr2.Length <> 0 Then
                            cnt += 1
                            ReDim Preserve tbl(cnt - 1)
                            ' Tooltip lines share tbl with Text lines, so after sorting a
                            ' control's two lines stay together only when no other line sorts
                            ' between them. With a single control, gbxMotor.lblSpeed.Text comes
                            ' before gbxMotor.lblSpeed.ToolTip1 because e precedes o.
                            tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl2.Name.ToString + ".ToolTip1 = " + Chr(34) + tltp.GetToolTip(cntrl2) + Chr(34) + vbCrLf
                            rt = True
                        End If
                    ElseIf TypeOf cntrl2 Is Panel Or TypeOf cntrl2 Is GroupBox Then
                        ' Nested containers are counted across all containers of this level, as in
                        ' GetControls, and get no line of their own in this layout.
                        blk(idx) += 1
                        ReDim Preserve pgControl(idx)
                        ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                        pgControl(idx).pg(blk(idx) - 1) = cntrl2
                    End If
                Next
                If rt Then
                    ' Array.Sort on strings uses the default culture-aware comparison and sorts
                    ' each line by its full text. The order therefore follows container and
                    ' control names rather than the order of the container's Controls collection.
                    Array.Sort(tbl)
                    ' cnt equals tbl's length here, so each sorted entry is written once, in
                    ' sorted order.
                    For idx3 As Integer = 0 To cnt - 1
                        str += tbl(idx3)
                    Next
                    ' One blank line closes each container's sorted group.
                    str += vbCrLf
                    rt = False
                End If
            Next
            ' idx becomes 2 and the level-1 containers queued above are read in the order they
            ' were found.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                            rt = True
                        End If
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))
                        If tmpstr2.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf + vbCrLf
                            rt = True
                        End If
                    End If
                    cnt = 0
                    ReDim Preserve tbl(cnt - 1)
                    ReDim Preserve blk(idx)
                    For Each cntrl3 As Control In pgControl(idx - 1).pg(idx2).Controls
                        ' rt is cleared for each child at this level, so after the loop it only
                        ' tells whether the last child wrote a line.
                        rt = False
                        If TypeOf cntrl3 Is Label Or TypeOf cntrl3 Is Button Or TypeOf cntrl3 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl3 Is CheckBox Or TypeOf cntrl3 Is VScrollBar Or TypeOf cntrl3 Is ComboBox Or TypeOf cntrl3 Is RadioButton Then
                            If TypeOf cntrl3 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl3)
                            End If
                            tmpstr = cntrl3.Text
                            If tmpstr.Length <> 0 Then
                                cnt += 1
                                ReDim Preserve tbl(cnt - 1)
                                tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl3.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl3)
                            If tmpstr2.Length <> 0 Then
                                cnt += 1
                                ReDim Preserve tbl(cnt - 1)
                                tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl3.Name.ToString + ".ToolTip1 = " + Chr(34) + tltp.GetToolTip(cntrl3) + Chr(34) + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl3 Is Panel Or TypeOf cntrl3 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl3
                        End If
                    Next
                    ' The cnt > 0 test keeps a container's lines when its last child wrote
                    ' nothing, since rt alone would then be False.
                    If rt Or cnt > 0 Then
                        Array.Sort(tbl)
                        For idx3 As Integer = 0 To cnt - 1
                            str += tbl(idx3)
                        Next
                        str += vbCrLf
                        rt = False
                    End If
                Next
                If rt Then
                    str += vbCrLf
                    rt = False
                End If
            End If

            ' idx becomes 3. From here rt is not reset per child, so it stays set once any child
            ' of the container has written a line.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    cnt = 0
                    ReDim Preserve tbl(cnt - 1)
                    ReDim Preserve blk(idx)
                    For Each cntrl4 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl4 Is Label Or TypeOf cntrl4 Is Button Or TypeOf cntrl4 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl4 Is CheckBox Or TypeOf cntrl4 Is VScrollBar Or TypeOf cntrl4 Is ComboBox Or TypeOf cntrl4 Is RadioButton Then
                            If TypeOf cntrl4 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl4)
                            End If
                            tmpstr = cntrl4.Text
                            If tmpstr.Length <> 0 Then
                                cnt += 1
                                ReDim Preserve tbl(cnt - 1)
                                tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl4.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl4)
                            If tmpstr2.Length <> 0 Then
                                cnt += 1
                                ReDim Preserve tbl(cnt - 1)
                                tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl4.Name.ToString + ".ToolTip1 = " + Chr(34) + tltp.GetToolTip(cntrl4) + Chr(34) + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl4 Is Panel Or TypeOf cntrl4 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl4
                        End If
                    Next
                    ' At this depth rt is true when any child wrote a line or when a Panel's own
                    ' tooltip was written, so the sort-and-output step runs in both cases.
                    If rt Then
                        Array.Sort(tbl)
                        For idx3 As Integer = 0 To cnt - 1
                            str += tbl(idx3)
                        Next
                        str += vbCrLf
                        rt = False
                    End If
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                Next
            End If

            ' idx becomes 4 and the loop reads the containers nested four deep from pgControl(3).
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    cnt = 0
                    ReDim Preserve tbl(cnt - 1)
                    ReDim Preserve blk(idx)
                    For Each cntrl5 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl5 Is Label Or TypeOf cntrl5 Is Button Or TypeOf cntrl5 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl5 Is CheckBox Or TypeOf cntrl5 Is VScrollBar Or TypeOf cntrl5 Is ComboBox Or TypeOf cntrl5 Is RadioButton Then
                            If TypeOf cntrl5 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl5)
                            End If
                            tmpstr = cntrl5.Text
                            If tmpstr.Length <> 0 Then
                                cnt += 1
                                ReDim Preserve tbl(cnt - 1)
                                tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl5.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl5)
                            If tmpstr2.Length <> 0 Then
                                cnt += 1
                                ReDim Preserve tbl(cnt - 1)
                                tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl5.Name.ToString + ".ToolTip1 = " + Chr(34) + tltp.GetToolTip(cntrl5) + Chr(34) + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl5 Is Panel Or TypeOf cntrl5 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl5
                        End If
                    Next
                    If rt Then
                        Array.Sort(tbl)
                        For idx3 As Integer = 0 To cnt - 1
                            str += tbl(idx3)
                        Next
                        str += vbCrLf
                        rt = False
                    End If
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                Next
            End If

            ' idx becomes 5 and this final block reads pgControl(4). Containers gathered here get
            ' no block of their own.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".ToolTip1 = " + Chr(34) + tmpstr2 + Chr(34) + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    cnt = 0
                    ReDim Preserve tbl(cnt - 1)
                    ReDim Preserve blk(idx)
                    ' The deepest children are still prefixed only with their immediate
                    ' container's name, for example pnlInner.lblX.Text = "...".
                    For Each cntrl6 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl6 Is Label Or TypeOf cntrl6 Is Button Or TypeOf cntrl6 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl6 Is CheckBox Or TypeOf cntrl6 Is VScrollBar Or TypeOf cntrl6 Is ComboBox Or TypeOf cntrl6 Is RadioButton Then
                            If TypeOf cntrl6 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl6)
                            End If
                            tmpstr = cntrl6.Text
                            If tmpstr.Length <> 0 Then
                                cnt += 1
                                ReDim Preserve tbl(cnt - 1)
                                tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl6.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl6)
                            If tmpstr2.Length <> 0 Then
                                cnt += 1
                                ReDim Preserve tbl(cnt - 1)
                                tbl(cnt - 1) = pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl6.Name.ToString + ".ToolTip1 = " + Chr(34) + tltp.GetToolTip(cntrl6) + Chr(34) + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl6 Is Panel Or TypeOf cntrl6 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl6
                        End If
                    Next
                    If rt Then
                        Array.Sort(tbl)
                        For idx3 As Integer = 0 To cnt - 1
                            str += tbl(idx3)
                        Next
                        str += vbCrLf
                        rt = False
                    End If
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                Next
            End If
        End If
        Return str + vbCrLf
    End Function

    '=====================================================================================
    '   Get Text of Form
    '=====================================================================================
    Public Function GetControlsX(ByVal frm As Form, ByVal tltp As ToolTip) As String
        ' Builds the same level-by-level listing as GetControls, but with names relative to the
        ' form class, so lines read as they would inside that form's own code.
        Dim str As String = ""
        Dim blk() As Integer
        Dim idx As Integer = 0
        Dim tmpstr As String
        Dim tmpstr2 As String
        Dim rt As Boolean

        ' As in GetControls2, the header is followed by a blank line.
        str = "'------------------- Form : " + frm.Name + " -------------------" + vbCrLf + vbCrLf

        str += frm.Name + ".Text = " + Chr(34) + frm.Text + Chr(34) + vbCrLf + vbCrLf

        ReDim Preserve blk(idx)
        blk(idx) = 0

        For Each cntrl As Control In frm.Controls

            rt = False

            If TypeOf cntrl Is Label Or TypeOf cntrl Is Button Or TypeOf cntrl Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl Is CheckBox Or TypeOf cntrl Is VScrollBar Or TypeOf cntrl Is ComboBox Or TypeOf cntrl Is RadioButton Then

                If TypeOf cntrl Is ComboBox Then
                    tmpstr2 = tltp.GetToolTip(cntrl)
                End If
                tmpstr = cntrl.Text

                If tmpstr.Length <> 0 Then
                    ' Example: lblSpeed.Text = "Speed", then a tab and 'Label lblSpeed.
                    str += cntrl.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl) + vbCrLf
                    rt = True
                End If

                tmpstr2 = tltp.GetToolTip(cntrl)
                If (tmpstr2.Length <> 0) Then
                    ' Example: lblSpeed with tooltip "Rated speed" gives
                    ' ToolTip1.SetToolTip(lblSpeed,"Rated speed"), then a tab and 'Label lblSpeed.
                    str += "ToolTip1.SetToolTip(" + cntrl.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl) + Chr(34) + ")" + vbTab + "'" + ControlLabeled(cntrl) + vbCrLf
                    rt = True
                End If
            ElseIf TypeOf cntrl Is Panel Or TypeOf cntrl Is GroupBox Then
                ' Containers on the form are queued in the shared pgControl(0) exactly as in
                ' GetControls.
                blk(idx) += 1
                ReDim Preserve pgControl(idx)
                ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                pgControl(idx).pg(blk(idx) - 1) = cntrl
            End If
            If rt Then
                str += vbCrLf
            End If
        Next

        ' Same level scheme as GetControls, with lines written for use inside the form class.
        If blk(idx) > 0 Then
            idx += 1
            For idx2 As Integer = 0 To blk(idx - 1) - 1
                rt = False
                If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                    ' Level-1 headers name only the container, for example '--- GroupBox :
                    ' gbxMotor ---, and are followed by a blank line.
                    str += vbCrLf + "'--- GroupBox : " + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                    tmpstr = pgControl(idx - 1).pg(idx2).Text

                    If tmpstr.Length <> 0 Then
                        str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                        rt = True
                    End If
                    tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))
                    If tmpstr2.Length <> 0 Then
                        ' Container tooltip lines carry no trailing type comment, unlike the
                        ' top-level control lines.
                        str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf
                        rt = True
                    End If
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                    str += vbCrLf + "'--- Panel : " + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                    tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                    If tmpstr2.Length <> 0 Then
                        str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf + vbCrLf
                        rt = True
                    End If

                End If
                ReDim Preserve blk(idx)
                For Each cntrl2 As Control In pgControl(idx - 1).pg(idx2).Controls
                    If TypeOf cntrl2 Is Label Or TypeOf cntrl2 Is Button Or TypeOf cntrl2 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl2 Is CheckBox Or TypeOf cntrl2 Is VScrollBar Or TypeOf cntrl2 Is ComboBox Or TypeOf cntrl2 Is RadioButton Then
                        If TypeOf cntrl2 Is ComboBox Then
                            tmpstr2 = tltp.GetToolTip(cntrl2)
                        End If
                        tmpstr = cntrl2.Text
                        If tmpstr.Length <> 0 Then
                            ' Controls inside a container are written as container.control, the
                            ' immediate container only.
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl2.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbCrLf
                            rt = True
                        End If
                        tmpstr2 = tltp.GetToolTip(cntrl2)
                        If tmpstr2.Length <> 0 Then
                            ' The tooltip of a nested control is written as
                            ' ToolTip1.SetToolTip(container.control,"text").
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl2.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl2) + Chr(34) + ")" + vbCrLf
                            rt = True
                        End If
                    ElseIf TypeOf cntrl2 Is Panel Or TypeOf cntrl2 Is GroupBox Then
                        blk(idx) += 1
                        ReDim Preserve pgControl(idx)
                        ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                        pgControl(idx).pg(blk(idx) - 1) = cntrl2
                    End If
                    ' Clearing rt after the break means each child that wrote a line is followed
                    ' by exactly one blank line, and the next child starts fresh.
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                Next
                ' This closing break fires only when rt is still set after the loop. For example,
                ' a Panel whose tooltip was written and which has no children at all.
                If rt Then
                    str += vbCrLf
                    rt = False
                End If
            Next

            ' idx becomes 2. At this depth GroupBox headers include the form name, as in
            ' GetControls, while Panel headers do not.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        str += vbCrLf + "'--- GroupBox : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                            rt = True
                        End If
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))
                        If tmpstr2.Length <> 0 Then
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        str += vbCrLf + "'--- Panel : " + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    ReDim Preserve blk(idx)
                    For Each cntrl3 As Control In pgControl(idx - 1).pg(idx2).Controls
                        rt = False
                        If TypeOf cntrl3 Is Label Or TypeOf cntrl3 Is Button Or TypeOf cntrl3 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl3 Is CheckBox Or TypeOf cntrl3 Is VScrollBar Or TypeOf cntrl3 Is ComboBox Or TypeOf cntrl3 Is RadioButton Then
                            If TypeOf cntrl3 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl3)
                            End If
                            tmpstr = cntrl3.Text
                            If tmpstr.Length <> 0 Then
                                ' From this depth down, child Text lines end with the
                                ' ControlLabeled trailer, while their tooltip lines do not.
                                str += pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl3.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl3) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl3)
                            If tmpstr2.Length <> 0 Then
                                str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl3.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl3) + Chr(34) + ")" + vbCrLf
                                rt = True
                            End If

                            If rt Then
                                str += vbCrLf
                                rt = False
                            End If

                        ElseIf TypeOf cntrl3 Is Panel Or TypeOf cntrl3 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl3
                        End If
                    Next
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                Next
                If rt Then
                    str += vbCrLf
                    rt = False
                End If
            End If

            ' idx becomes 3. Here the Panel header includes the form name and the GroupBox header
            ' does not.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        str += vbCrLf + "'--- GroupBox : " + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        str += vbCrLf + "'--- Panel : " + frm.Name + "." + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    ReDim Preserve blk(idx)
                    For Each cntrl4 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl4 Is Label Or TypeOf cntrl4 Is Button Or TypeOf cntrl4 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl4 Is CheckBox Or TypeOf cntrl4 Is VScrollBar Or TypeOf cntrl4 Is ComboBox Or TypeOf cntrl4 Is RadioButton Then
                            If TypeOf cntrl4 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl4)
                            End If
                            tmpstr = cntrl4.Text
                            If tmpstr.Length <> 0 Then
                                str += pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl4.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl4) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl4)
                            If tmpstr2.Length <> 0 Then
                                str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl4.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl4) + Chr(34) + ")" + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl4 Is Panel Or TypeOf cntrl4 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl4
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    Next
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                Next
            End If

            ' idx becomes 4. Panel headers at this depth start with a tab and read '--- Pannel :.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        str += vbCrLf + "'--- GroupBox : " + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        str += vbCrLf + vbTab + "'--- Pannel : " + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    ReDim Preserve blk(idx)
                    For Each cntrl5 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl5 Is Label Or TypeOf cntrl5 Is Button Or TypeOf cntrl5 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl5 Is CheckBox Or TypeOf cntrl5 Is VScrollBar Or TypeOf cntrl5 Is ComboBox Or TypeOf cntrl5 Is RadioButton Then
                            If TypeOf cntrl5 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl5)
                            End If
                            tmpstr = cntrl5.Text
                            If tmpstr.Length <> 0 Then
                                str += pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl5.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl5) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl5)
                            If tmpstr2.Length <> 0 Then
                                str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl5.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl5) + Chr(34) + ")" + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl5 Is Panel Or TypeOf cntrl5 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl5
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    Next
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                Next
            End If

            ' idx becomes 5 and this last block reads pgControl(4), the containers nested five
            ' deep.
            If blk(idx) > 0 Then
                idx += 1
                For idx2 As Integer = 0 To blk(idx - 1) - 1
                    rt = False
                    If TypeOf pgControl(idx - 1).pg(idx2) Is GroupBox Then
                        str += vbCrLf + "'--- GroupBox : " + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr = pgControl(idx - 1).pg(idx2).Text

                        If tmpstr.Length <> 0 Then
                            str += pgControl(idx - 1).pg(idx2).Name.ToString + ".Text = " + Chr(34) + pgControl(idx - 1).pg(idx2).Text + Chr(34) + vbCrLf
                            rt = True
                        End If

                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf
                            rt = True
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    ElseIf TypeOf pgControl(idx - 1).pg(idx2) Is Panel Then

                        str += vbCrLf + "'--- Panel : " + pgControl(idx - 1).pg(idx2).Name.ToString + " ---" + vbCrLf + vbCrLf
                        tmpstr2 = tltp.GetToolTip(pgControl(idx - 1).pg(idx2))

                        If tmpstr2.Length <> 0 Then
                            str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "," + Chr(34) + tmpstr2 + Chr(34) + ")" + vbCrLf + vbCrLf
                            rt = True
                        End If

                    End If
                    ReDim Preserve blk(idx)
                    For Each cntrl6 As Control In pgControl(idx - 1).pg(idx2).Controls
                        If TypeOf cntrl6 Is Label Or TypeOf cntrl6 Is Button Or TypeOf cntrl6 Is NumericUpDownNoHw.NumericUpdownNoHw Or TypeOf cntrl6 Is CheckBox Or TypeOf cntrl6 Is VScrollBar Or TypeOf cntrl6 Is ComboBox Or TypeOf cntrl6 Is RadioButton Then
                            If TypeOf cntrl6 Is ComboBox Then
                                tmpstr2 = tltp.GetToolTip(cntrl6)
                            End If
                            tmpstr = cntrl6.Text
                            If tmpstr.Length <> 0 Then
                                str += pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl6.Name.ToString + ".Text = " + Chr(34) + tmpstr + Chr(34) + vbTab + "'" + ControlLabeled(cntrl6) + vbCrLf
                                rt = True
                            End If
                            tmpstr2 = tltp.GetToolTip(cntrl6)
                            If tmpstr2.Length <> 0 Then
                                str += "ToolTip1.SetToolTip(" + pgControl(idx - 1).pg(idx2).Name.ToString + "." + cntrl6.Name.ToString + "," + Chr(34) + tltp.GetToolTip(cntrl6) + Chr(34) + ")" + vbCrLf
                                rt = True
                            End If
                        ElseIf TypeOf cntrl6 Is Panel Or TypeOf cntrl6 Is GroupBox Then
                            blk(idx) += 1
                            ReDim Preserve pgControl(idx)
                            ReDim Preserve pgControl(idx).pg(blk(idx) - 1)
                            pgControl(idx).pg(blk(idx) - 1) = cntrl6
                        End If
                        If rt Then
                            str += vbCrLf
                            rt = False
                        End If
                    Next
                    If rt Then
                        str += vbCrLf
                        rt = False
                    End If
                Next
            End If
        End If
        ' The final break leaves a blank line after this form's block when results are joined
        ' together.
        Return str + vbCrLf
    End Function

End Class
