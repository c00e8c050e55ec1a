' Declares part of a Windows Forms dialog named Input: its WithEvents controls, its per-instance
' state fields, three integer lookup tables, and the standard constructor and Dispose override.
' The constructor calls InitializeComponent once. Dispose releases the components container before
' the base form. SelMode, TargetIDSet, SendCommandMode and Current are public so other code can
' read or set them.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Input
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblOvrunMinusLo As System.Windows.Forms.Label
    Friend WithEvents lblOvrunMinus As System.Windows.Forms.Label
    Friend WithEvents lblOvrunMinusHi As System.Windows.Forms.Label
    Friend WithEvents nudDataBox1 As NumericUpDownNoHw.NumericUpdownNoHw
    Friend WithEvents cbxSelMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelMode As System.Windows.Forms.Label
    Friend WithEvents tmPSet As System.Windows.Forms.Timer
    Friend WithEvents ckbNumeric As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    Dim DispInitFlag As Integer = 0
    Dim ScrNoFocus As Boolean = False
    Public SelMode As Integer = 0
    Dim Data31Location As System.Drawing.Point
    Dim Data31Size As System.Drawing.Size

    Dim DataLabelLocation As System.Drawing.Point
    Dim UnitLabelLocation As System.Drawing.Point

    Dim DataInputBox_1() As TextBox
    Dim DataInputBox_2() As ComboBox
    Dim DataInputLabel() As Label
    Dim DatainputLabel2() As Label
    Dim MotorType As Integer

    ''' <summary>
    ''' The bound 3 is an upper bound, so this array holds four radio buttons at indices 0 through
    ''' 3.
    ''' </summary>
    Public rbtPointGo(3) As RadioButton
    Public tbxDisBackColor As System.Drawing.Color

    ''' <summary>
    ''' TargetIDSet starts at 999 for each new form instance.
    ''' </summary>
    Public TargetIDSet As Integer = 999

    Public SendCommandMode As Integer
    Public Current As Integer

    ''' <summary>
    ''' Each of these arrays holds eight check boxes at indices 0 to 7, and every element is Nothing
    ''' until it is filled.
    ''' </summary>
    Dim ckbORMnBit(7) As CheckBox
    Dim ckbORPlBit(7) As CheckBox
    Dim ckbFStpBit(7) As CheckBox

    ''' <summary>
    ''' Each row holds three integers, and a final all -1 row ends the table. Code that scans the
    ''' table can therefore stop at that row.
    ''' </summary>
    Public BlanchCom2(,) As Integer = {{112, 3, -1}, {113, 5, -1}, _
                                 {114, 4, 5}, {115, 3, -1}, _
                                 {116, 2, 3}, {118, 2, 3}, _
                                 {120, 1, -1}, {96, 4, -1}, _
                                 {92, 4, -1}, {94, 4, -1}, _
                                 {-1, -1, -1}}
    ''' <summary>
    ''' This table differs from BlanchCom2 only in the rows starting with 92 and 94, whose third
    ''' value is 5 instead of -1.
    ''' </summary>
    Public BlanchCom3(,) As Integer = {{112, 3, -1}, {113, 5, -1}, _
                                 {114, 4, 5}, {115, 3, -1}, _
                                 {116, 2, 3}, {118, 2, 3}, _
                                 {120, 1, -1}, {96, 4, -1}, _
                                 {92, 4, 5}, {94, 4, 5}, _
                                 {-1, -1, -1}}
    ''' <summary>
    ''' This table holds the same values as BlanchCom3, row for row.
    ''' </summary>
    Public BlanchComMS(,) As Integer = {{112, 3, -1}, {113, 5, -1}, _
                                 {114, 4, 5}, {115, 3, -1}, _
                                 {116, 2, 3}, {118, 2, 3}, _
                                 {120, 1, -1}, {96, 4, -1}, _
                                 {92, 4, 5}, {94, 4, 5}, _
                                 {-1, -1, -1}}

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs if components.Dispose throws.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
