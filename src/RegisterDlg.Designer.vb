<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegisterDlg
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegisterDlg))
        Me.lblRegA = New System.Windows.Forms.Label()
        Me.lblRegB = New System.Windows.Forms.Label()
        Me.lblRegC = New System.Windows.Forms.Label()
        Me.lblRegD = New System.Windows.Forms.Label()
        Me.lblRegE = New System.Windows.Forms.Label()
        Me.lblRegF = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbxRegister = New System.Windows.Forms.GroupBox()
        Me.pnlRegF = New System.Windows.Forms.Panel()
        Me.lblRegFData = New System.Windows.Forms.Label()
        Me.pnlRegE = New System.Windows.Forms.Panel()
        Me.lblRegEData = New System.Windows.Forms.Label()
        Me.pnlRegD = New System.Windows.Forms.Panel()
        Me.lblRegDData = New System.Windows.Forms.Label()
        Me.pnlRegC = New System.Windows.Forms.Panel()
        Me.lblRegCData = New System.Windows.Forms.Label()
        Me.pnlRegB = New System.Windows.Forms.Panel()
        Me.lblRegBData = New System.Windows.Forms.Label()
        Me.pnlRegA = New System.Windows.Forms.Panel()
        Me.lblRegAData = New System.Windows.Forms.Label()
        Me.btnReRead = New System.Windows.Forms.Button()
        Me.tmRegMonit = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCont = New System.Windows.Forms.Button()
        Me.gbxRegister.SuspendLayout()
        Me.pnlRegF.SuspendLayout()
        Me.pnlRegE.SuspendLayout()
        Me.pnlRegD.SuspendLayout()
        Me.pnlRegC.SuspendLayout()
        Me.pnlRegB.SuspendLayout()
        Me.pnlRegA.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRegA
        '
        Me.lblRegA.AutoSize = True
        Me.lblRegA.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegA.Location = New System.Drawing.Point(7, 21)
        Me.lblRegA.Name = "lblRegA"
        Me.lblRegA.Size = New System.Drawing.Size(16, 15)
        Me.lblRegA.TabIndex = 1
        Me.lblRegA.Text = "A"
        '
        'lblRegB
        '
        Me.lblRegB.AutoSize = True
        Me.lblRegB.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegB.Location = New System.Drawing.Point(7, 50)
        Me.lblRegB.Name = "lblRegB"
        Me.lblRegB.Size = New System.Drawing.Size(17, 15)
        Me.lblRegB.TabIndex = 4
        Me.lblRegB.Text = "B"
        '
        'lblRegC
        '
        Me.lblRegC.AutoSize = True
        Me.lblRegC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegC.Location = New System.Drawing.Point(7, 79)
        Me.lblRegC.Name = "lblRegC"
        Me.lblRegC.Size = New System.Drawing.Size(17, 15)
        Me.lblRegC.TabIndex = 7
        Me.lblRegC.Text = "C"
        '
        'lblRegD
        '
        Me.lblRegD.AutoSize = True
        Me.lblRegD.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegD.Location = New System.Drawing.Point(7, 108)
        Me.lblRegD.Name = "lblRegD"
        Me.lblRegD.Size = New System.Drawing.Size(17, 15)
        Me.lblRegD.TabIndex = 10
        Me.lblRegD.Text = "D"
        '
        'lblRegE
        '
        Me.lblRegE.AutoSize = True
        Me.lblRegE.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegE.Location = New System.Drawing.Point(7, 137)
        Me.lblRegE.Name = "lblRegE"
        Me.lblRegE.Size = New System.Drawing.Size(15, 15)
        Me.lblRegE.TabIndex = 13
        Me.lblRegE.Text = "E"
        '
        'lblRegF
        '
        Me.lblRegF.AutoSize = True
        Me.lblRegF.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegF.Location = New System.Drawing.Point(7, 167)
        Me.lblRegF.Name = "lblRegF"
        Me.lblRegF.Size = New System.Drawing.Size(15, 15)
        Me.lblRegF.TabIndex = 16
        Me.lblRegF.Text = "F"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(126, 224)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(60, 23)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "終了"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'gbxRegister
        '
        Me.gbxRegister.Controls.Add(Me.pnlRegF)
        Me.gbxRegister.Controls.Add(Me.pnlRegE)
        Me.gbxRegister.Controls.Add(Me.pnlRegD)
        Me.gbxRegister.Controls.Add(Me.pnlRegC)
        Me.gbxRegister.Controls.Add(Me.pnlRegB)
        Me.gbxRegister.Controls.Add(Me.pnlRegA)
        Me.gbxRegister.Controls.Add(Me.lblRegA)
        Me.gbxRegister.Controls.Add(Me.lblRegF)
        Me.gbxRegister.Controls.Add(Me.lblRegB)
        Me.gbxRegister.Controls.Add(Me.lblRegE)
        Me.gbxRegister.Controls.Add(Me.lblRegC)
        Me.gbxRegister.Controls.Add(Me.lblRegD)
        Me.gbxRegister.ForeColor = System.Drawing.SystemColors.WindowText
        Me.gbxRegister.Location = New System.Drawing.Point(12, 12)
        Me.gbxRegister.Name = "gbxRegister"
        Me.gbxRegister.Size = New System.Drawing.Size(166, 196)
        Me.gbxRegister.TabIndex = 19
        Me.gbxRegister.TabStop = False
        Me.gbxRegister.Text = "レジスタ"
        '
        'pnlRegF
        '
        Me.pnlRegF.BackColor = System.Drawing.Color.White
        Me.pnlRegF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRegF.Controls.Add(Me.lblRegFData)
        Me.pnlRegF.Location = New System.Drawing.Point(29, 163)
        Me.pnlRegF.Name = "pnlRegF"
        Me.pnlRegF.Size = New System.Drawing.Size(131, 22)
        Me.pnlRegF.TabIndex = 62
        '
        'lblRegFData
        '
        Me.lblRegFData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegFData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblRegFData.Location = New System.Drawing.Point(-2, 3)
        Me.lblRegFData.Name = "lblRegFData"
        Me.lblRegFData.Size = New System.Drawing.Size(131, 22)
        Me.lblRegFData.TabIndex = 1
        Me.lblRegFData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlRegE
        '
        Me.pnlRegE.BackColor = System.Drawing.Color.White
        Me.pnlRegE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRegE.Controls.Add(Me.lblRegEData)
        Me.pnlRegE.Location = New System.Drawing.Point(29, 134)
        Me.pnlRegE.Name = "pnlRegE"
        Me.pnlRegE.Size = New System.Drawing.Size(131, 22)
        Me.pnlRegE.TabIndex = 61
        '
        'lblRegEData
        '
        Me.lblRegEData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegEData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblRegEData.Location = New System.Drawing.Point(-2, 3)
        Me.lblRegEData.Name = "lblRegEData"
        Me.lblRegEData.Size = New System.Drawing.Size(131, 22)
        Me.lblRegEData.TabIndex = 1
        Me.lblRegEData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlRegD
        '
        Me.pnlRegD.BackColor = System.Drawing.Color.White
        Me.pnlRegD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRegD.Controls.Add(Me.lblRegDData)
        Me.pnlRegD.Location = New System.Drawing.Point(29, 105)
        Me.pnlRegD.Name = "pnlRegD"
        Me.pnlRegD.Size = New System.Drawing.Size(131, 22)
        Me.pnlRegD.TabIndex = 60
        '
        'lblRegDData
        '
        Me.lblRegDData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegDData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblRegDData.Location = New System.Drawing.Point(-2, 3)
        Me.lblRegDData.Name = "lblRegDData"
        Me.lblRegDData.Size = New System.Drawing.Size(131, 22)
        Me.lblRegDData.TabIndex = 1
        Me.lblRegDData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlRegC
        '
        Me.pnlRegC.BackColor = System.Drawing.Color.White
        Me.pnlRegC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRegC.Controls.Add(Me.lblRegCData)
        Me.pnlRegC.Location = New System.Drawing.Point(29, 76)
        Me.pnlRegC.Name = "pnlRegC"
        Me.pnlRegC.Size = New System.Drawing.Size(131, 22)
        Me.pnlRegC.TabIndex = 59
        '
        'lblRegCData
        '
        Me.lblRegCData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegCData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblRegCData.Location = New System.Drawing.Point(-2, 3)
        Me.lblRegCData.Name = "lblRegCData"
        Me.lblRegCData.Size = New System.Drawing.Size(131, 22)
        Me.lblRegCData.TabIndex = 1
        Me.lblRegCData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlRegB
        '
        Me.pnlRegB.BackColor = System.Drawing.Color.White
        Me.pnlRegB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRegB.Controls.Add(Me.lblRegBData)
        Me.pnlRegB.Location = New System.Drawing.Point(29, 47)
        Me.pnlRegB.Name = "pnlRegB"
        Me.pnlRegB.Size = New System.Drawing.Size(131, 22)
        Me.pnlRegB.TabIndex = 58
        '
        'lblRegBData
        '
        Me.lblRegBData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegBData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblRegBData.Location = New System.Drawing.Point(-2, 3)
        Me.lblRegBData.Name = "lblRegBData"
        Me.lblRegBData.Size = New System.Drawing.Size(131, 22)
        Me.lblRegBData.TabIndex = 1
        Me.lblRegBData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlRegA
        '
        Me.pnlRegA.BackColor = System.Drawing.Color.White
        Me.pnlRegA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRegA.Controls.Add(Me.lblRegAData)
        Me.pnlRegA.Location = New System.Drawing.Point(29, 18)
        Me.pnlRegA.Name = "pnlRegA"
        Me.pnlRegA.Size = New System.Drawing.Size(131, 22)
        Me.pnlRegA.TabIndex = 57
        '
        'lblRegAData
        '
        Me.lblRegAData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRegAData.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblRegAData.Location = New System.Drawing.Point(-2, 3)
        Me.lblRegAData.Name = "lblRegAData"
        Me.lblRegAData.Size = New System.Drawing.Size(131, 22)
        Me.lblRegAData.TabIndex = 1
        Me.lblRegAData.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnReRead
        '
        Me.btnReRead.Location = New System.Drawing.Point(5, 224)
        Me.btnReRead.Name = "btnReRead"
        Me.btnReRead.Size = New System.Drawing.Size(60, 23)
        Me.btnReRead.TabIndex = 20
        Me.btnReRead.Text = "再表示"
        Me.btnReRead.UseVisualStyleBackColor = True
        '
        'tmRegMonit
        '
        '
        'btnCont
        '
        Me.btnCont.Location = New System.Drawing.Point(66, 224)
        Me.btnCont.Name = "btnCont"
        Me.btnCont.Size = New System.Drawing.Size(60, 23)
        Me.btnCont.TabIndex = 21
        Me.btnCont.Text = "連続"
        Me.btnCont.UseVisualStyleBackColor = True
        '
        'RegisterDlg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(193, 257)
        Me.Controls.Add(Me.btnCont)
        Me.Controls.Add(Me.btnReRead)
        Me.Controls.Add(Me.gbxRegister)
        Me.Controls.Add(Me.btnExit)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "RegisterDlg"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "レジスタ参照"
        Me.gbxRegister.ResumeLayout(False)
        Me.gbxRegister.PerformLayout()
        Me.pnlRegF.ResumeLayout(False)
        Me.pnlRegE.ResumeLayout(False)
        Me.pnlRegD.ResumeLayout(False)
        Me.pnlRegC.ResumeLayout(False)
        Me.pnlRegB.ResumeLayout(False)
        Me.pnlRegA.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRegA As System.Windows.Forms.Label
    Friend WithEvents lblRegB As System.Windows.Forms.Label
    Friend WithEvents lblRegC As System.Windows.Forms.Label
    Friend WithEvents lblRegD As System.Windows.Forms.Label
    Friend WithEvents lblRegE As System.Windows.Forms.Label
    Friend WithEvents lblRegF As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbxRegister As System.Windows.Forms.GroupBox
    Friend WithEvents btnReRead As System.Windows.Forms.Button
    Friend WithEvents tmRegMonit As System.Windows.Forms.Timer
    Friend WithEvents pnlRegF As System.Windows.Forms.Panel
    Friend WithEvents lblRegFData As System.Windows.Forms.Label
    Friend WithEvents pnlRegE As System.Windows.Forms.Panel
    Friend WithEvents lblRegEData As System.Windows.Forms.Label
    Friend WithEvents pnlRegD As System.Windows.Forms.Panel
    Friend WithEvents lblRegDData As System.Windows.Forms.Label
    Friend WithEvents pnlRegC As System.Windows.Forms.Panel
    Friend WithEvents lblRegCData As System.Windows.Forms.Label
    Friend WithEvents pnlRegB As System.Windows.Forms.Panel
    Friend WithEvents lblRegBData As System.Windows.Forms.Label
    Friend WithEvents pnlRegA As System.Windows.Forms.Panel
    Friend WithEvents lblRegAData As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnCont As System.Windows.Forms.Button

End Class
