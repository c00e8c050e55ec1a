Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BasicConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for components that need disposing along with the form; it stays Nothing until
    ''' something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared WithEvents, so any method with a Handles clause naming one of these controls is
    ''' attached when the field is assigned and detached when it is reassigned. Friend makes each
    ''' control reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents rbtADCh4OutputD As RadioButton
    Friend WithEvents rbtCh2OutputD As RadioButton
    Friend WithEvents rbtCh3OutputD As RadioButton
    Friend WithEvents rbtCh1OutputD As RadioButton
    Friend WithEvents rbtCh4OutputD As RadioButton
    Friend WithEvents lblOutputD As Label
    Friend WithEvents lblErVoltage As Label
    Friend WithEvents lblErOT As Label
    Friend WithEvents cbxErrScript As ComboBox
    Friend WithEvents lblErrScript As Label
    Friend WithEvents lblFStopRsetAction As Label
    Friend WithEvents cbxFStopRsetAction As ComboBox
    Friend WithEvents pbxLock As PictureBox
    Friend WithEvents gbxMSExtendedIO As GroupBox
    ''' <summary>
    ''' Each bank has its own combo box and label field, so logic applied to one bank has to be
    ''' repeated for all four.
    ''' </summary>
    Friend WithEvents cbxBank4 As ComboBox
    Friend WithEvents cbxBank3 As ComboBox
    Friend WithEvents cbxBank2 As ComboBox
    Friend WithEvents cbxBank1 As ComboBox
    Friend WithEvents lblBank4 As Label
    Friend WithEvents lblBank3 As Label
    Friend WithEvents lblBank2 As Label
    Friend WithEvents lblBank1 As Label
    Friend WithEvents pnlFstpMS As Panel
    Friend WithEvents pnlFstpSEED As Panel
    Friend WithEvents pnlOTMS As Panel
    Friend WithEvents pnlOTSEED As Panel
    Friend WithEvents lblFStopRsetActionMS As System.Windows.Forms.Label
    Friend WithEvents cbxFStopRsetActionMS As System.Windows.Forms.ComboBox
    Friend WithEvents lblFstpIOSet As System.Windows.Forms.Label
    Friend WithEvents cbxFstpIOSet As System.Windows.Forms.ComboBox
    Friend WithEvents lblFSTopIOSelMS As System.Windows.Forms.Label
    Friend WithEvents cbxFSTopModeMS As System.Windows.Forms.ComboBox
    Friend WithEvents lblFstpIONo As System.Windows.Forms.Label
    Friend WithEvents cbxFstpIONo As System.Windows.Forms.ComboBox
    Friend WithEvents lblOvrIOSet As System.Windows.Forms.Label
    Friend WithEvents cbxOvrIOSet As System.Windows.Forms.ComboBox
    Friend WithEvents lblOvrPIONo As System.Windows.Forms.Label
    Friend WithEvents cbxOvrPIONo As System.Windows.Forms.ComboBox
    Friend WithEvents lblOvrMIONo As System.Windows.Forms.Label
    Friend WithEvents cbxOvrMIONo As System.Windows.Forms.ComboBox
    Friend WithEvents ckbOverRunModeMS As System.Windows.Forms.CheckBox
    Friend WithEvents lblNoteWriteReboot As System.Windows.Forms.Label

    '-------------------------------------------------------------------------------
    ' プライベート定数/変数
    '-------------------------------------------------------------------------------

    Private Const LockStates As Integer = 0

    ''' <summary>
    ''' Integer field that starts at 0 until code in the class assigns it.
    ''' </summary>
    Private MotorType As Integer

    '--------------------------------------
    ' 文字リソース
    '--------------------------------------

    Public OldItemsName As ItemsTable()

    ''' <summary>
    ''' Also starts at 0, so this field alone cannot tell a real ID of 0 from one that was never
    ''' set.
    ''' </summary>
    Private SelectedID As Integer


    ''' <summary>
    ''' Private Common.BasicSetup field; code outside this class cannot reach it directly and must
    ''' go through members of the form.
    ''' </summary>
    Private bParam As Common.BasicSetup

    ''' <summary>
    ''' This is Public, so other classes can read or replace it. It is Nothing until assigned.
    ''' </summary>
    Public tstr As String


End Class
