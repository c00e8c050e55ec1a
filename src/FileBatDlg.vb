' Holds the form's control fields and its shared public state: check boxes, panels, picture boxes
' and a tooltip declared WithEvents, plus public arrays, counters and timestamps that other code
' can read and fill. The arrays are declared without bounds, so each stays Nothing until it is
' sized or assigned, and that must happen before any element is used. Because the class is
' Partial, the language merges these declarations with every other Partial Class FileBatDlg in the
' assembly into one form type.
Imports DictionaryExtensions
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FileBatDlg
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method bind to these controls' events with a Handles clause, and assigning
    ''' a new control to the field moves that binding to it.
    ''' </summary>
    Friend WithEvents cbxScB8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScB7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScC4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScB6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScB5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScB4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScB3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScB2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScC3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScC2 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlIDES As System.Windows.Forms.Panel
    Friend WithEvents cbxScE8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScE7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScE6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScE5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScE4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScE3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScE2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScE1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbxScC1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScB1 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlIDDS As System.Windows.Forms.Panel
    Friend WithEvents cbxScD8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScD7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScD6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScD5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScD4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScD3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScD2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScD1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScC5 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlID1S As System.Windows.Forms.Panel
    Friend WithEvents cbxSc18 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSc17 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSc16 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSc15 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSc14 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSc13 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSc12 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSc11 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScA8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScC6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxScA7 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The picture boxes come in MC and BC pairs numbered 3 to 14, twelve pairs in all.
    ''' </summary>
    Friend WithEvents pbxMC3 As PictureBox
    Friend WithEvents pbxBC3 As PictureBox
    Friend WithEvents pbxMC4 As PictureBox
    Friend WithEvents pbxBC4 As PictureBox
    Friend WithEvents pbxMC5 As PictureBox
    Friend WithEvents pbxBC5 As PictureBox
    Friend WithEvents pbxMC6 As PictureBox
    Friend WithEvents pbxBC6 As PictureBox
    Friend WithEvents pbxMC7 As PictureBox
    Friend WithEvents pbxBC7 As PictureBox
    Friend WithEvents pbxMC8 As PictureBox
    Friend WithEvents pbxBC8 As PictureBox
    Friend WithEvents pbxMC9 As PictureBox
    Friend WithEvents pbxBC9 As PictureBox
    Friend WithEvents pbxMC10 As PictureBox
    Friend WithEvents pbxBC10 As PictureBox
    Friend WithEvents pbxMC11 As PictureBox
    Friend WithEvents pbxBC11 As PictureBox
    Friend WithEvents pbxMC12 As PictureBox
    Friend WithEvents pbxBC12 As PictureBox
    Friend WithEvents pbxMC13 As PictureBox
    Friend WithEvents pbxBC13 As PictureBox
    Friend WithEvents pbxMC14 As PictureBox
    Friend WithEvents pbxBC14 As PictureBox

    'ファイル名に使用禁止文字
    '禁止文字に対する置換文字

    Public SelFileTitle As String
    ''' <summary>
    ''' Like SelFileTitle, the String fields start as Nothing until assigned.
    ''' </summary>
    Public SelFileMessage As String
    Public ReadFolder As String
    ''' <summary>
    ''' tmpIDPath is Nothing until assigned, and IDPathCount is a separate value that nothing here
    ''' ties to the array's length.
    ''' </summary>
    Public tmpIDPath() As String
    Public IDPathCount As Integer
    Public DispID As Integer
    Public DispScr As Integer
    Public AccFlag As Integer
    ''' <summary>
    ''' cbxID, cbxCnfAll, cbxScrAll and cbxPd are one-dimensional while cbxCnf and cbxScr are
    ''' two-dimensional; these arrays only hold references, so filling them does not add any control
    ''' to the form.
    ''' </summary>
    Public cbxID() As CheckBox
    Public cbxCnfAll() As CheckBox
    Public cbxScrAll() As CheckBox
    Public cbxCnf(,) As CheckBox
    Public cbxScr(,) As CheckBox
    Public cbxPd() As CheckBox
    Public pbxLock(,) As PictureBox
    ''' <summary>
    ''' Each TlTp array has the same rank as the check box array whose name it ends with, so one
    ''' index can serve both when they are sized alike.
    ''' </summary>
    Public TlTpcbxID() As String
    Public TlTpcbxCnfAll() As String
    Public TlTpcbxScrAll() As String
    Public TlTpcbxCnf(,) As String
    Public TlTpcbxScr(,) As String
    Public TlTpcbxPd() As String
    ''' <summary>
    ''' pnlIDTbl is two-dimensional like pbxLock, and the panel fields above, such as pnlID1S, are
    ''' separate references, not elements of it.
    ''' </summary>
    Public pnlIDTbl(,) As Panel
    ''' <summary>
    ''' A Color field defaults to Color.Empty, for which IsEmpty is True, until it is set.
    ''' </summary>
    Public bc As System.Drawing.Color
    Public SelectNumber As Integer

    ''' <summary>
    ''' LastID is private and starts at 0, unlike the public fields that other classes can write.
    ''' </summary>
    Private LastID As Integer

    ''' <summary>
    ''' Subtracting one DateTime from another yields a TimeSpan, the type of TimeLapTime; until set,
    ''' these fields hold DateTime.MinValue and TimeSpan.Zero.
    ''' </summary>
    Public TimeLapStart As DateTime
    Public TimeLapEnd As DateTime
    Public TimeLapTime As TimeSpan
End Class
