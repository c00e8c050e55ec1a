Partial Class ExtendedIO
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.gbxExtendedIO = New System.Windows.Forms.GroupBox()
        Me.lblIO20 = New System.Windows.Forms.Label()
        Me.pnlIOBit21 = New System.Windows.Forms.Panel()
        Me.RadioButton81 = New System.Windows.Forms.RadioButton()
        Me.RadioButton82 = New System.Windows.Forms.RadioButton()
        Me.rbtCh21PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh21Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh21PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit22 = New System.Windows.Forms.Panel()
        Me.RadioButton86 = New System.Windows.Forms.RadioButton()
        Me.RadioButton87 = New System.Windows.Forms.RadioButton()
        Me.rbtCh22PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh22Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh22PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit20 = New System.Windows.Forms.Panel()
        Me.RadioButton91 = New System.Windows.Forms.RadioButton()
        Me.RadioButton92 = New System.Windows.Forms.RadioButton()
        Me.rbtCh20PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh20Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh20PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit23 = New System.Windows.Forms.Panel()
        Me.RadioButton96 = New System.Windows.Forms.RadioButton()
        Me.RadioButton97 = New System.Windows.Forms.RadioButton()
        Me.rbtCh23PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh23Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh23PulUp = New System.Windows.Forms.RadioButton()
        Me.lblIO24 = New System.Windows.Forms.Label()
        Me.pnlIOBit25 = New System.Windows.Forms.Panel()
        Me.RadioButton101 = New System.Windows.Forms.RadioButton()
        Me.RadioButton102 = New System.Windows.Forms.RadioButton()
        Me.rbtCh25PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh25Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh25PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit26 = New System.Windows.Forms.Panel()
        Me.RadioButton106 = New System.Windows.Forms.RadioButton()
        Me.RadioButton107 = New System.Windows.Forms.RadioButton()
        Me.rbtCh26PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh26Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh26PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit24 = New System.Windows.Forms.Panel()
        Me.RadioButton111 = New System.Windows.Forms.RadioButton()
        Me.RadioButton112 = New System.Windows.Forms.RadioButton()
        Me.rbtCh24PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh24Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh24PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit27 = New System.Windows.Forms.Panel()
        Me.RadioButton116 = New System.Windows.Forms.RadioButton()
        Me.RadioButton117 = New System.Windows.Forms.RadioButton()
        Me.rbtCh27PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh27Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh27PulUp = New System.Windows.Forms.RadioButton()
        Me.lblIO28 = New System.Windows.Forms.Label()
        Me.pnlIOBit29 = New System.Windows.Forms.Panel()
        Me.RadioButton121 = New System.Windows.Forms.RadioButton()
        Me.RadioButton122 = New System.Windows.Forms.RadioButton()
        Me.rbtCh29PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh29Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh29PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit2A = New System.Windows.Forms.Panel()
        Me.RadioButton126 = New System.Windows.Forms.RadioButton()
        Me.RadioButton127 = New System.Windows.Forms.RadioButton()
        Me.rbtCh2APullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh2AStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh2APulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit28 = New System.Windows.Forms.Panel()
        Me.RadioButton131 = New System.Windows.Forms.RadioButton()
        Me.RadioButton132 = New System.Windows.Forms.RadioButton()
        Me.rbtCh28PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh28Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh28PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit2B = New System.Windows.Forms.Panel()
        Me.RadioButton136 = New System.Windows.Forms.RadioButton()
        Me.RadioButton137 = New System.Windows.Forms.RadioButton()
        Me.rbtCh2BPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh2BStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh2BPulUp = New System.Windows.Forms.RadioButton()
        Me.lblIO2C = New System.Windows.Forms.Label()
        Me.pnlIOBit2D = New System.Windows.Forms.Panel()
        Me.RadioButton141 = New System.Windows.Forms.RadioButton()
        Me.RadioButton142 = New System.Windows.Forms.RadioButton()
        Me.rbtCh2DPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh2DStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh2DPulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit2E = New System.Windows.Forms.Panel()
        Me.RadioButton146 = New System.Windows.Forms.RadioButton()
        Me.RadioButton147 = New System.Windows.Forms.RadioButton()
        Me.rbtCh2EPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh2EStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh2EPulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit2C = New System.Windows.Forms.Panel()
        Me.RadioButton151 = New System.Windows.Forms.RadioButton()
        Me.RadioButton152 = New System.Windows.Forms.RadioButton()
        Me.rbtCh2CPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh2CStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh2CPulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit2F = New System.Windows.Forms.Panel()
        Me.RadioButton156 = New System.Windows.Forms.RadioButton()
        Me.RadioButton157 = New System.Windows.Forms.RadioButton()
        Me.rbtCh2FPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh2FStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh2FPulUp = New System.Windows.Forms.RadioButton()
        Me.lblIO10 = New System.Windows.Forms.Label()
        Me.pnlIOBit11 = New System.Windows.Forms.Panel()
        Me.RadioButton41 = New System.Windows.Forms.RadioButton()
        Me.RadioButton42 = New System.Windows.Forms.RadioButton()
        Me.rbtCh11PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh11Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh11PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit12 = New System.Windows.Forms.Panel()
        Me.RadioButton46 = New System.Windows.Forms.RadioButton()
        Me.RadioButton47 = New System.Windows.Forms.RadioButton()
        Me.rbtCh12PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh12Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh12PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit10 = New System.Windows.Forms.Panel()
        Me.RadioButton51 = New System.Windows.Forms.RadioButton()
        Me.RadioButton52 = New System.Windows.Forms.RadioButton()
        Me.rbtCh10PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh10Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh10PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit13 = New System.Windows.Forms.Panel()
        Me.RadioButton56 = New System.Windows.Forms.RadioButton()
        Me.RadioButton57 = New System.Windows.Forms.RadioButton()
        Me.rbtCh13PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh13Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh13PulUp = New System.Windows.Forms.RadioButton()
        Me.lblIO14 = New System.Windows.Forms.Label()
        Me.pnlIOBit15 = New System.Windows.Forms.Panel()
        Me.RadioButton61 = New System.Windows.Forms.RadioButton()
        Me.RadioButton62 = New System.Windows.Forms.RadioButton()
        Me.rbtCh15PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh15Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh15PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit16 = New System.Windows.Forms.Panel()
        Me.RadioButton66 = New System.Windows.Forms.RadioButton()
        Me.RadioButton67 = New System.Windows.Forms.RadioButton()
        Me.rbtCh16PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh16Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh16PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit14 = New System.Windows.Forms.Panel()
        Me.RadioButton71 = New System.Windows.Forms.RadioButton()
        Me.RadioButton72 = New System.Windows.Forms.RadioButton()
        Me.rbtCh14PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh14Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh14PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit17 = New System.Windows.Forms.Panel()
        Me.RadioButton76 = New System.Windows.Forms.RadioButton()
        Me.RadioButton77 = New System.Windows.Forms.RadioButton()
        Me.rbtCh17PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh17Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh17PulUp = New System.Windows.Forms.RadioButton()
        Me.lblIO18 = New System.Windows.Forms.Label()
        Me.pnlIOBit19 = New System.Windows.Forms.Panel()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.rbtCh19PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh190Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh19PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit1A = New System.Windows.Forms.Panel()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.rbtCh1APullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh1AStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh1APulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit18 = New System.Windows.Forms.Panel()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.rbtCh18PullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh18Standard = New System.Windows.Forms.RadioButton()
        Me.rbtCh18PulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit1B = New System.Windows.Forms.Panel()
        Me.RadioButton36 = New System.Windows.Forms.RadioButton()
        Me.RadioButton37 = New System.Windows.Forms.RadioButton()
        Me.rbtCh1BPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh1BStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh1BPulUp = New System.Windows.Forms.RadioButton()
        Me.lblIO1C = New System.Windows.Forms.Label()
        Me.pnlIOBit1D = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.rbtCh1DPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh1DStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh1DPulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit1E = New System.Windows.Forms.Panel()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.rbtCh1EPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh1EStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh1EPulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit1C = New System.Windows.Forms.Panel()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.rbtCh1CPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh1CStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh1CPulUp = New System.Windows.Forms.RadioButton()
        Me.pnlIOBit1F = New System.Windows.Forms.Panel()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.rbtCh1FPullDown = New System.Windows.Forms.RadioButton()
        Me.rbtCh1FStandard = New System.Windows.Forms.RadioButton()
        Me.rbtCh1FPulUp = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbxExtendedIO.SuspendLayout()
        Me.pnlIOBit21.SuspendLayout()
        Me.pnlIOBit22.SuspendLayout()
        Me.pnlIOBit20.SuspendLayout()
        Me.pnlIOBit23.SuspendLayout()
        Me.pnlIOBit25.SuspendLayout()
        Me.pnlIOBit26.SuspendLayout()
        Me.pnlIOBit24.SuspendLayout()
        Me.pnlIOBit27.SuspendLayout()
        Me.pnlIOBit29.SuspendLayout()
        Me.pnlIOBit2A.SuspendLayout()
        Me.pnlIOBit28.SuspendLayout()
        Me.pnlIOBit2B.SuspendLayout()
        Me.pnlIOBit2D.SuspendLayout()
        Me.pnlIOBit2E.SuspendLayout()
        Me.pnlIOBit2C.SuspendLayout()
        Me.pnlIOBit2F.SuspendLayout()
        Me.pnlIOBit11.SuspendLayout()
        Me.pnlIOBit12.SuspendLayout()
        Me.pnlIOBit10.SuspendLayout()
        Me.pnlIOBit13.SuspendLayout()
        Me.pnlIOBit15.SuspendLayout()
        Me.pnlIOBit16.SuspendLayout()
        Me.pnlIOBit14.SuspendLayout()
        Me.pnlIOBit17.SuspendLayout()
        Me.pnlIOBit19.SuspendLayout()
        Me.pnlIOBit1A.SuspendLayout()
        Me.pnlIOBit18.SuspendLayout()
        Me.pnlIOBit1B.SuspendLayout()
        Me.pnlIOBit1D.SuspendLayout()
        Me.pnlIOBit1E.SuspendLayout()
        Me.pnlIOBit1C.SuspendLayout()
        Me.pnlIOBit1F.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxExtendedIO
        '
        Me.gbxExtendedIO.Controls.Add(Me.lblIO20)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit21)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit22)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit20)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit23)
        Me.gbxExtendedIO.Controls.Add(Me.lblIO24)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit25)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit26)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit24)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit27)
        Me.gbxExtendedIO.Controls.Add(Me.lblIO28)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit29)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit2A)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit28)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit2B)
        Me.gbxExtendedIO.Controls.Add(Me.lblIO2C)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit2D)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit2E)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit2C)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit2F)
        Me.gbxExtendedIO.Controls.Add(Me.lblIO10)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit11)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit12)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit10)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit13)
        Me.gbxExtendedIO.Controls.Add(Me.lblIO14)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit15)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit16)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit14)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit17)
        Me.gbxExtendedIO.Controls.Add(Me.lblIO18)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit19)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit1A)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit18)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit1B)
        Me.gbxExtendedIO.Controls.Add(Me.lblIO1C)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit1D)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit1E)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit1C)
        Me.gbxExtendedIO.Controls.Add(Me.pnlIOBit1F)
        Me.gbxExtendedIO.Location = New System.Drawing.Point(12, 12)
        Me.gbxExtendedIO.Name = "gbxExtendedIO"
        Me.gbxExtendedIO.Size = New System.Drawing.Size(482, 253)
        Me.gbxExtendedIO.TabIndex = 0
        Me.gbxExtendedIO.TabStop = False
        '
        'lblIO20
        '
        Me.lblIO20.AutoSize = True
        Me.lblIO20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIO20.Location = New System.Drawing.Point(373, 143)
        Me.lblIO20.Name = "lblIO20"
        Me.lblIO20.Size = New System.Drawing.Size(87, 13)
        Me.lblIO20.TabIndex = 65
        Me.lblIO20.Text = "23  22  21  20"
        '
        'pnlIOBit21
        '
        Me.pnlIOBit21.Controls.Add(Me.RadioButton81)
        Me.pnlIOBit21.Controls.Add(Me.RadioButton82)
        Me.pnlIOBit21.Controls.Add(Me.rbtCh21PullDown)
        Me.pnlIOBit21.Controls.Add(Me.rbtCh21Standard)
        Me.pnlIOBit21.Controls.Add(Me.rbtCh21PulUp)
        Me.pnlIOBit21.Location = New System.Drawing.Point(414, 150)
        Me.pnlIOBit21.Name = "pnlIOBit21"
        Me.pnlIOBit21.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit21.TabIndex = 68
        '
        'RadioButton81
        '
        Me.RadioButton81.AutoSize = True
        Me.RadioButton81.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton81.Name = "RadioButton81"
        Me.RadioButton81.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton81.TabIndex = 58
        Me.RadioButton81.TabStop = True
        Me.RadioButton81.UseVisualStyleBackColor = True
        '
        'RadioButton82
        '
        Me.RadioButton82.AutoSize = True
        Me.RadioButton82.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton82.Name = "RadioButton82"
        Me.RadioButton82.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton82.TabIndex = 57
        Me.RadioButton82.TabStop = True
        Me.RadioButton82.UseVisualStyleBackColor = True
        '
        'rbtCh21PullDown
        '
        Me.rbtCh21PullDown.AutoSize = True
        Me.rbtCh21PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh21PullDown.Name = "rbtCh21PullDown"
        Me.rbtCh21PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh21PullDown.TabIndex = 56
        Me.rbtCh21PullDown.TabStop = True
        Me.rbtCh21PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh21Standard
        '
        Me.rbtCh21Standard.AutoSize = True
        Me.rbtCh21Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh21Standard.Name = "rbtCh21Standard"
        Me.rbtCh21Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh21Standard.TabIndex = 55
        Me.rbtCh21Standard.TabStop = True
        Me.rbtCh21Standard.UseVisualStyleBackColor = True
        '
        'rbtCh21PulUp
        '
        Me.rbtCh21PulUp.AutoSize = True
        Me.rbtCh21PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh21PulUp.Name = "rbtCh21PulUp"
        Me.rbtCh21PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh21PulUp.TabIndex = 54
        Me.rbtCh21PulUp.TabStop = True
        Me.rbtCh21PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit22
        '
        Me.pnlIOBit22.Controls.Add(Me.RadioButton86)
        Me.pnlIOBit22.Controls.Add(Me.RadioButton87)
        Me.pnlIOBit22.Controls.Add(Me.rbtCh22PullDown)
        Me.pnlIOBit22.Controls.Add(Me.rbtCh22Standard)
        Me.pnlIOBit22.Controls.Add(Me.rbtCh22PulUp)
        Me.pnlIOBit22.Location = New System.Drawing.Point(393, 150)
        Me.pnlIOBit22.Name = "pnlIOBit22"
        Me.pnlIOBit22.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit22.TabIndex = 67
        '
        'RadioButton86
        '
        Me.RadioButton86.AutoSize = True
        Me.RadioButton86.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton86.Name = "RadioButton86"
        Me.RadioButton86.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton86.TabIndex = 54
        Me.RadioButton86.TabStop = True
        Me.RadioButton86.UseVisualStyleBackColor = True
        '
        'RadioButton87
        '
        Me.RadioButton87.AutoSize = True
        Me.RadioButton87.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton87.Name = "RadioButton87"
        Me.RadioButton87.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton87.TabIndex = 53
        Me.RadioButton87.TabStop = True
        Me.RadioButton87.UseVisualStyleBackColor = True
        '
        'rbtCh22PullDown
        '
        Me.rbtCh22PullDown.AutoSize = True
        Me.rbtCh22PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh22PullDown.Name = "rbtCh22PullDown"
        Me.rbtCh22PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh22PullDown.TabIndex = 52
        Me.rbtCh22PullDown.TabStop = True
        Me.rbtCh22PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh22Standard
        '
        Me.rbtCh22Standard.AutoSize = True
        Me.rbtCh22Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh22Standard.Name = "rbtCh22Standard"
        Me.rbtCh22Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh22Standard.TabIndex = 51
        Me.rbtCh22Standard.TabStop = True
        Me.rbtCh22Standard.UseVisualStyleBackColor = True
        '
        'rbtCh22PulUp
        '
        Me.rbtCh22PulUp.AutoSize = True
        Me.rbtCh22PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh22PulUp.Name = "rbtCh22PulUp"
        Me.rbtCh22PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh22PulUp.TabIndex = 50
        Me.rbtCh22PulUp.TabStop = True
        Me.rbtCh22PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit20
        '
        Me.pnlIOBit20.Controls.Add(Me.RadioButton91)
        Me.pnlIOBit20.Controls.Add(Me.RadioButton92)
        Me.pnlIOBit20.Controls.Add(Me.rbtCh20PullDown)
        Me.pnlIOBit20.Controls.Add(Me.rbtCh20Standard)
        Me.pnlIOBit20.Controls.Add(Me.rbtCh20PulUp)
        Me.pnlIOBit20.Location = New System.Drawing.Point(437, 150)
        Me.pnlIOBit20.Name = "pnlIOBit20"
        Me.pnlIOBit20.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit20.TabIndex = 69
        '
        'RadioButton91
        '
        Me.RadioButton91.AutoSize = True
        Me.RadioButton91.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton91.Name = "RadioButton91"
        Me.RadioButton91.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton91.TabIndex = 62
        Me.RadioButton91.TabStop = True
        Me.RadioButton91.UseVisualStyleBackColor = True
        '
        'RadioButton92
        '
        Me.RadioButton92.AutoSize = True
        Me.RadioButton92.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton92.Name = "RadioButton92"
        Me.RadioButton92.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton92.TabIndex = 61
        Me.RadioButton92.TabStop = True
        Me.RadioButton92.UseVisualStyleBackColor = True
        '
        'rbtCh20PullDown
        '
        Me.rbtCh20PullDown.AutoSize = True
        Me.rbtCh20PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh20PullDown.Name = "rbtCh20PullDown"
        Me.rbtCh20PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh20PullDown.TabIndex = 60
        Me.rbtCh20PullDown.TabStop = True
        Me.rbtCh20PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh20Standard
        '
        Me.rbtCh20Standard.AutoSize = True
        Me.rbtCh20Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh20Standard.Name = "rbtCh20Standard"
        Me.rbtCh20Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh20Standard.TabIndex = 59
        Me.rbtCh20Standard.TabStop = True
        Me.rbtCh20Standard.UseVisualStyleBackColor = True
        '
        'rbtCh20PulUp
        '
        Me.rbtCh20PulUp.AutoSize = True
        Me.rbtCh20PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh20PulUp.Name = "rbtCh20PulUp"
        Me.rbtCh20PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh20PulUp.TabIndex = 58
        Me.rbtCh20PulUp.TabStop = True
        Me.rbtCh20PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit23
        '
        Me.pnlIOBit23.Controls.Add(Me.RadioButton96)
        Me.pnlIOBit23.Controls.Add(Me.RadioButton97)
        Me.pnlIOBit23.Controls.Add(Me.rbtCh23PullDown)
        Me.pnlIOBit23.Controls.Add(Me.rbtCh23Standard)
        Me.pnlIOBit23.Controls.Add(Me.rbtCh23PulUp)
        Me.pnlIOBit23.Location = New System.Drawing.Point(372, 150)
        Me.pnlIOBit23.Name = "pnlIOBit23"
        Me.pnlIOBit23.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit23.TabIndex = 66
        '
        'RadioButton96
        '
        Me.RadioButton96.AutoSize = True
        Me.RadioButton96.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton96.Name = "RadioButton96"
        Me.RadioButton96.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton96.TabIndex = 50
        Me.RadioButton96.TabStop = True
        Me.RadioButton96.UseVisualStyleBackColor = True
        '
        'RadioButton97
        '
        Me.RadioButton97.AutoSize = True
        Me.RadioButton97.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton97.Name = "RadioButton97"
        Me.RadioButton97.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton97.TabIndex = 49
        Me.RadioButton97.TabStop = True
        Me.RadioButton97.UseVisualStyleBackColor = True
        '
        'rbtCh23PullDown
        '
        Me.rbtCh23PullDown.AutoSize = True
        Me.rbtCh23PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh23PullDown.Name = "rbtCh23PullDown"
        Me.rbtCh23PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh23PullDown.TabIndex = 48
        Me.rbtCh23PullDown.TabStop = True
        Me.rbtCh23PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh23Standard
        '
        Me.rbtCh23Standard.AutoSize = True
        Me.rbtCh23Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh23Standard.Name = "rbtCh23Standard"
        Me.rbtCh23Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh23Standard.TabIndex = 47
        Me.rbtCh23Standard.TabStop = True
        Me.rbtCh23Standard.UseVisualStyleBackColor = True
        '
        'rbtCh23PulUp
        '
        Me.rbtCh23PulUp.AutoSize = True
        Me.rbtCh23PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh23PulUp.Name = "rbtCh23PulUp"
        Me.rbtCh23PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh23PulUp.TabIndex = 46
        Me.rbtCh23PulUp.TabStop = True
        Me.rbtCh23PulUp.UseVisualStyleBackColor = True
        '
        'lblIO24
        '
        Me.lblIO24.AutoSize = True
        Me.lblIO24.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIO24.Location = New System.Drawing.Point(265, 143)
        Me.lblIO24.Name = "lblIO24"
        Me.lblIO24.Size = New System.Drawing.Size(87, 13)
        Me.lblIO24.TabIndex = 60
        Me.lblIO24.Text = "27  26  25  24"
        '
        'pnlIOBit25
        '
        Me.pnlIOBit25.Controls.Add(Me.RadioButton101)
        Me.pnlIOBit25.Controls.Add(Me.RadioButton102)
        Me.pnlIOBit25.Controls.Add(Me.rbtCh25PullDown)
        Me.pnlIOBit25.Controls.Add(Me.rbtCh25Standard)
        Me.pnlIOBit25.Controls.Add(Me.rbtCh25PulUp)
        Me.pnlIOBit25.Location = New System.Drawing.Point(307, 150)
        Me.pnlIOBit25.Name = "pnlIOBit25"
        Me.pnlIOBit25.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit25.TabIndex = 63
        '
        'RadioButton101
        '
        Me.RadioButton101.AutoSize = True
        Me.RadioButton101.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton101.Name = "RadioButton101"
        Me.RadioButton101.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton101.TabIndex = 58
        Me.RadioButton101.TabStop = True
        Me.RadioButton101.UseVisualStyleBackColor = True
        '
        'RadioButton102
        '
        Me.RadioButton102.AutoSize = True
        Me.RadioButton102.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton102.Name = "RadioButton102"
        Me.RadioButton102.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton102.TabIndex = 57
        Me.RadioButton102.TabStop = True
        Me.RadioButton102.UseVisualStyleBackColor = True
        '
        'rbtCh25PullDown
        '
        Me.rbtCh25PullDown.AutoSize = True
        Me.rbtCh25PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh25PullDown.Name = "rbtCh25PullDown"
        Me.rbtCh25PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh25PullDown.TabIndex = 56
        Me.rbtCh25PullDown.TabStop = True
        Me.rbtCh25PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh25Standard
        '
        Me.rbtCh25Standard.AutoSize = True
        Me.rbtCh25Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh25Standard.Name = "rbtCh25Standard"
        Me.rbtCh25Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh25Standard.TabIndex = 55
        Me.rbtCh25Standard.TabStop = True
        Me.rbtCh25Standard.UseVisualStyleBackColor = True
        '
        'rbtCh25PulUp
        '
        Me.rbtCh25PulUp.AutoSize = True
        Me.rbtCh25PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh25PulUp.Name = "rbtCh25PulUp"
        Me.rbtCh25PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh25PulUp.TabIndex = 54
        Me.rbtCh25PulUp.TabStop = True
        Me.rbtCh25PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit26
        '
        Me.pnlIOBit26.Controls.Add(Me.RadioButton106)
        Me.pnlIOBit26.Controls.Add(Me.RadioButton107)
        Me.pnlIOBit26.Controls.Add(Me.rbtCh26PullDown)
        Me.pnlIOBit26.Controls.Add(Me.rbtCh26Standard)
        Me.pnlIOBit26.Controls.Add(Me.rbtCh26PulUp)
        Me.pnlIOBit26.Location = New System.Drawing.Point(286, 150)
        Me.pnlIOBit26.Name = "pnlIOBit26"
        Me.pnlIOBit26.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit26.TabIndex = 62
        '
        'RadioButton106
        '
        Me.RadioButton106.AutoSize = True
        Me.RadioButton106.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton106.Name = "RadioButton106"
        Me.RadioButton106.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton106.TabIndex = 54
        Me.RadioButton106.TabStop = True
        Me.RadioButton106.UseVisualStyleBackColor = True
        '
        'RadioButton107
        '
        Me.RadioButton107.AutoSize = True
        Me.RadioButton107.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton107.Name = "RadioButton107"
        Me.RadioButton107.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton107.TabIndex = 53
        Me.RadioButton107.TabStop = True
        Me.RadioButton107.UseVisualStyleBackColor = True
        '
        'rbtCh26PullDown
        '
        Me.rbtCh26PullDown.AutoSize = True
        Me.rbtCh26PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh26PullDown.Name = "rbtCh26PullDown"
        Me.rbtCh26PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh26PullDown.TabIndex = 52
        Me.rbtCh26PullDown.TabStop = True
        Me.rbtCh26PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh26Standard
        '
        Me.rbtCh26Standard.AutoSize = True
        Me.rbtCh26Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh26Standard.Name = "rbtCh26Standard"
        Me.rbtCh26Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh26Standard.TabIndex = 51
        Me.rbtCh26Standard.TabStop = True
        Me.rbtCh26Standard.UseVisualStyleBackColor = True
        '
        'rbtCh26PulUp
        '
        Me.rbtCh26PulUp.AutoSize = True
        Me.rbtCh26PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh26PulUp.Name = "rbtCh26PulUp"
        Me.rbtCh26PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh26PulUp.TabIndex = 50
        Me.rbtCh26PulUp.TabStop = True
        Me.rbtCh26PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit24
        '
        Me.pnlIOBit24.Controls.Add(Me.RadioButton111)
        Me.pnlIOBit24.Controls.Add(Me.RadioButton112)
        Me.pnlIOBit24.Controls.Add(Me.rbtCh24PullDown)
        Me.pnlIOBit24.Controls.Add(Me.rbtCh24Standard)
        Me.pnlIOBit24.Controls.Add(Me.rbtCh24PulUp)
        Me.pnlIOBit24.Location = New System.Drawing.Point(330, 150)
        Me.pnlIOBit24.Name = "pnlIOBit24"
        Me.pnlIOBit24.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit24.TabIndex = 64
        '
        'RadioButton111
        '
        Me.RadioButton111.AutoSize = True
        Me.RadioButton111.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton111.Name = "RadioButton111"
        Me.RadioButton111.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton111.TabIndex = 62
        Me.RadioButton111.TabStop = True
        Me.RadioButton111.UseVisualStyleBackColor = True
        '
        'RadioButton112
        '
        Me.RadioButton112.AutoSize = True
        Me.RadioButton112.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton112.Name = "RadioButton112"
        Me.RadioButton112.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton112.TabIndex = 61
        Me.RadioButton112.TabStop = True
        Me.RadioButton112.UseVisualStyleBackColor = True
        '
        'rbtCh24PullDown
        '
        Me.rbtCh24PullDown.AutoSize = True
        Me.rbtCh24PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh24PullDown.Name = "rbtCh24PullDown"
        Me.rbtCh24PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh24PullDown.TabIndex = 60
        Me.rbtCh24PullDown.TabStop = True
        Me.rbtCh24PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh24Standard
        '
        Me.rbtCh24Standard.AutoSize = True
        Me.rbtCh24Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh24Standard.Name = "rbtCh24Standard"
        Me.rbtCh24Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh24Standard.TabIndex = 59
        Me.rbtCh24Standard.TabStop = True
        Me.rbtCh24Standard.UseVisualStyleBackColor = True
        '
        'rbtCh24PulUp
        '
        Me.rbtCh24PulUp.AutoSize = True
        Me.rbtCh24PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh24PulUp.Name = "rbtCh24PulUp"
        Me.rbtCh24PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh24PulUp.TabIndex = 58
        Me.rbtCh24PulUp.TabStop = True
        Me.rbtCh24PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit27
        '
        Me.pnlIOBit27.Controls.Add(Me.RadioButton116)
        Me.pnlIOBit27.Controls.Add(Me.RadioButton117)
        Me.pnlIOBit27.Controls.Add(Me.rbtCh27PullDown)
        Me.pnlIOBit27.Controls.Add(Me.rbtCh27Standard)
        Me.pnlIOBit27.Controls.Add(Me.rbtCh27PulUp)
        Me.pnlIOBit27.Location = New System.Drawing.Point(265, 150)
        Me.pnlIOBit27.Name = "pnlIOBit27"
        Me.pnlIOBit27.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit27.TabIndex = 61
        '
        'RadioButton116
        '
        Me.RadioButton116.AutoSize = True
        Me.RadioButton116.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton116.Name = "RadioButton116"
        Me.RadioButton116.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton116.TabIndex = 50
        Me.RadioButton116.TabStop = True
        Me.RadioButton116.UseVisualStyleBackColor = True
        '
        'RadioButton117
        '
        Me.RadioButton117.AutoSize = True
        Me.RadioButton117.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton117.Name = "RadioButton117"
        Me.RadioButton117.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton117.TabIndex = 49
        Me.RadioButton117.TabStop = True
        Me.RadioButton117.UseVisualStyleBackColor = True
        '
        'rbtCh27PullDown
        '
        Me.rbtCh27PullDown.AutoSize = True
        Me.rbtCh27PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh27PullDown.Name = "rbtCh27PullDown"
        Me.rbtCh27PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh27PullDown.TabIndex = 48
        Me.rbtCh27PullDown.TabStop = True
        Me.rbtCh27PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh27Standard
        '
        Me.rbtCh27Standard.AutoSize = True
        Me.rbtCh27Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh27Standard.Name = "rbtCh27Standard"
        Me.rbtCh27Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh27Standard.TabIndex = 47
        Me.rbtCh27Standard.TabStop = True
        Me.rbtCh27Standard.UseVisualStyleBackColor = True
        '
        'rbtCh27PulUp
        '
        Me.rbtCh27PulUp.AutoSize = True
        Me.rbtCh27PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh27PulUp.Name = "rbtCh27PulUp"
        Me.rbtCh27PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh27PulUp.TabIndex = 46
        Me.rbtCh27PulUp.TabStop = True
        Me.rbtCh27PulUp.UseVisualStyleBackColor = True
        '
        'lblIO28
        '
        Me.lblIO28.AutoSize = True
        Me.lblIO28.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIO28.Location = New System.Drawing.Point(156, 143)
        Me.lblIO28.Name = "lblIO28"
        Me.lblIO28.Size = New System.Drawing.Size(89, 13)
        Me.lblIO28.TabIndex = 55
        Me.lblIO28.Text = "2B  2A  29  28"
        '
        'pnlIOBit29
        '
        Me.pnlIOBit29.Controls.Add(Me.RadioButton121)
        Me.pnlIOBit29.Controls.Add(Me.RadioButton122)
        Me.pnlIOBit29.Controls.Add(Me.rbtCh29PullDown)
        Me.pnlIOBit29.Controls.Add(Me.rbtCh29Standard)
        Me.pnlIOBit29.Controls.Add(Me.rbtCh29PulUp)
        Me.pnlIOBit29.Location = New System.Drawing.Point(200, 150)
        Me.pnlIOBit29.Name = "pnlIOBit29"
        Me.pnlIOBit29.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit29.TabIndex = 58
        '
        'RadioButton121
        '
        Me.RadioButton121.AutoSize = True
        Me.RadioButton121.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton121.Name = "RadioButton121"
        Me.RadioButton121.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton121.TabIndex = 58
        Me.RadioButton121.TabStop = True
        Me.RadioButton121.UseVisualStyleBackColor = True
        '
        'RadioButton122
        '
        Me.RadioButton122.AutoSize = True
        Me.RadioButton122.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton122.Name = "RadioButton122"
        Me.RadioButton122.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton122.TabIndex = 57
        Me.RadioButton122.TabStop = True
        Me.RadioButton122.UseVisualStyleBackColor = True
        '
        'rbtCh29PullDown
        '
        Me.rbtCh29PullDown.AutoSize = True
        Me.rbtCh29PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh29PullDown.Name = "rbtCh29PullDown"
        Me.rbtCh29PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh29PullDown.TabIndex = 56
        Me.rbtCh29PullDown.TabStop = True
        Me.rbtCh29PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh29Standard
        '
        Me.rbtCh29Standard.AutoSize = True
        Me.rbtCh29Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh29Standard.Name = "rbtCh29Standard"
        Me.rbtCh29Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh29Standard.TabIndex = 55
        Me.rbtCh29Standard.TabStop = True
        Me.rbtCh29Standard.UseVisualStyleBackColor = True
        '
        'rbtCh29PulUp
        '
        Me.rbtCh29PulUp.AutoSize = True
        Me.rbtCh29PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh29PulUp.Name = "rbtCh29PulUp"
        Me.rbtCh29PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh29PulUp.TabIndex = 54
        Me.rbtCh29PulUp.TabStop = True
        Me.rbtCh29PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit2A
        '
        Me.pnlIOBit2A.Controls.Add(Me.RadioButton126)
        Me.pnlIOBit2A.Controls.Add(Me.RadioButton127)
        Me.pnlIOBit2A.Controls.Add(Me.rbtCh2APullDown)
        Me.pnlIOBit2A.Controls.Add(Me.rbtCh2AStandard)
        Me.pnlIOBit2A.Controls.Add(Me.rbtCh2APulUp)
        Me.pnlIOBit2A.Location = New System.Drawing.Point(179, 150)
        Me.pnlIOBit2A.Name = "pnlIOBit2A"
        Me.pnlIOBit2A.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit2A.TabIndex = 57
        '
        'RadioButton126
        '
        Me.RadioButton126.AutoSize = True
        Me.RadioButton126.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton126.Name = "RadioButton126"
        Me.RadioButton126.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton126.TabIndex = 54
        Me.RadioButton126.TabStop = True
        Me.RadioButton126.UseVisualStyleBackColor = True
        '
        'RadioButton127
        '
        Me.RadioButton127.AutoSize = True
        Me.RadioButton127.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton127.Name = "RadioButton127"
        Me.RadioButton127.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton127.TabIndex = 53
        Me.RadioButton127.TabStop = True
        Me.RadioButton127.UseVisualStyleBackColor = True
        '
        'rbtCh2APullDown
        '
        Me.rbtCh2APullDown.AutoSize = True
        Me.rbtCh2APullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh2APullDown.Name = "rbtCh2APullDown"
        Me.rbtCh2APullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2APullDown.TabIndex = 52
        Me.rbtCh2APullDown.TabStop = True
        Me.rbtCh2APullDown.UseVisualStyleBackColor = True
        '
        'rbtCh2AStandard
        '
        Me.rbtCh2AStandard.AutoSize = True
        Me.rbtCh2AStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh2AStandard.Name = "rbtCh2AStandard"
        Me.rbtCh2AStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2AStandard.TabIndex = 51
        Me.rbtCh2AStandard.TabStop = True
        Me.rbtCh2AStandard.UseVisualStyleBackColor = True
        '
        'rbtCh2APulUp
        '
        Me.rbtCh2APulUp.AutoSize = True
        Me.rbtCh2APulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh2APulUp.Name = "rbtCh2APulUp"
        Me.rbtCh2APulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2APulUp.TabIndex = 50
        Me.rbtCh2APulUp.TabStop = True
        Me.rbtCh2APulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit28
        '
        Me.pnlIOBit28.Controls.Add(Me.RadioButton131)
        Me.pnlIOBit28.Controls.Add(Me.RadioButton132)
        Me.pnlIOBit28.Controls.Add(Me.rbtCh28PullDown)
        Me.pnlIOBit28.Controls.Add(Me.rbtCh28Standard)
        Me.pnlIOBit28.Controls.Add(Me.rbtCh28PulUp)
        Me.pnlIOBit28.Location = New System.Drawing.Point(223, 150)
        Me.pnlIOBit28.Name = "pnlIOBit28"
        Me.pnlIOBit28.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit28.TabIndex = 59
        '
        'RadioButton131
        '
        Me.RadioButton131.AutoSize = True
        Me.RadioButton131.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton131.Name = "RadioButton131"
        Me.RadioButton131.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton131.TabIndex = 62
        Me.RadioButton131.TabStop = True
        Me.RadioButton131.UseVisualStyleBackColor = True
        '
        'RadioButton132
        '
        Me.RadioButton132.AutoSize = True
        Me.RadioButton132.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton132.Name = "RadioButton132"
        Me.RadioButton132.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton132.TabIndex = 61
        Me.RadioButton132.TabStop = True
        Me.RadioButton132.UseVisualStyleBackColor = True
        '
        'rbtCh28PullDown
        '
        Me.rbtCh28PullDown.AutoSize = True
        Me.rbtCh28PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh28PullDown.Name = "rbtCh28PullDown"
        Me.rbtCh28PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh28PullDown.TabIndex = 60
        Me.rbtCh28PullDown.TabStop = True
        Me.rbtCh28PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh28Standard
        '
        Me.rbtCh28Standard.AutoSize = True
        Me.rbtCh28Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh28Standard.Name = "rbtCh28Standard"
        Me.rbtCh28Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh28Standard.TabIndex = 59
        Me.rbtCh28Standard.TabStop = True
        Me.rbtCh28Standard.UseVisualStyleBackColor = True
        '
        'rbtCh28PulUp
        '
        Me.rbtCh28PulUp.AutoSize = True
        Me.rbtCh28PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh28PulUp.Name = "rbtCh28PulUp"
        Me.rbtCh28PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh28PulUp.TabIndex = 58
        Me.rbtCh28PulUp.TabStop = True
        Me.rbtCh28PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit2B
        '
        Me.pnlIOBit2B.Controls.Add(Me.RadioButton136)
        Me.pnlIOBit2B.Controls.Add(Me.RadioButton137)
        Me.pnlIOBit2B.Controls.Add(Me.rbtCh2BPullDown)
        Me.pnlIOBit2B.Controls.Add(Me.rbtCh2BStandard)
        Me.pnlIOBit2B.Controls.Add(Me.rbtCh2BPulUp)
        Me.pnlIOBit2B.Location = New System.Drawing.Point(158, 150)
        Me.pnlIOBit2B.Name = "pnlIOBit2B"
        Me.pnlIOBit2B.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit2B.TabIndex = 56
        '
        'RadioButton136
        '
        Me.RadioButton136.AutoSize = True
        Me.RadioButton136.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton136.Name = "RadioButton136"
        Me.RadioButton136.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton136.TabIndex = 50
        Me.RadioButton136.TabStop = True
        Me.RadioButton136.UseVisualStyleBackColor = True
        '
        'RadioButton137
        '
        Me.RadioButton137.AutoSize = True
        Me.RadioButton137.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton137.Name = "RadioButton137"
        Me.RadioButton137.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton137.TabIndex = 49
        Me.RadioButton137.TabStop = True
        Me.RadioButton137.UseVisualStyleBackColor = True
        '
        'rbtCh2BPullDown
        '
        Me.rbtCh2BPullDown.AutoSize = True
        Me.rbtCh2BPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh2BPullDown.Name = "rbtCh2BPullDown"
        Me.rbtCh2BPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2BPullDown.TabIndex = 48
        Me.rbtCh2BPullDown.TabStop = True
        Me.rbtCh2BPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh2BStandard
        '
        Me.rbtCh2BStandard.AutoSize = True
        Me.rbtCh2BStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh2BStandard.Name = "rbtCh2BStandard"
        Me.rbtCh2BStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2BStandard.TabIndex = 47
        Me.rbtCh2BStandard.TabStop = True
        Me.rbtCh2BStandard.UseVisualStyleBackColor = True
        '
        'rbtCh2BPulUp
        '
        Me.rbtCh2BPulUp.AutoSize = True
        Me.rbtCh2BPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh2BPulUp.Name = "rbtCh2BPulUp"
        Me.rbtCh2BPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2BPulUp.TabIndex = 46
        Me.rbtCh2BPulUp.TabStop = True
        Me.rbtCh2BPulUp.UseVisualStyleBackColor = True
        '
        'lblIO2C
        '
        Me.lblIO2C.AutoSize = True
        Me.lblIO2C.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIO2C.Location = New System.Drawing.Point(10, 143)
        Me.lblIO2C.Name = "lblIO2C"
        Me.lblIO2C.Size = New System.Drawing.Size(128, 12)
        Me.lblIO2C.TabIndex = 50
        Me.lblIO2C.Text = "拡張I/O 2F  2E  2D  2C"
        '
        'pnlIOBit2D
        '
        Me.pnlIOBit2D.Controls.Add(Me.RadioButton141)
        Me.pnlIOBit2D.Controls.Add(Me.RadioButton142)
        Me.pnlIOBit2D.Controls.Add(Me.rbtCh2DPullDown)
        Me.pnlIOBit2D.Controls.Add(Me.rbtCh2DStandard)
        Me.pnlIOBit2D.Controls.Add(Me.rbtCh2DPulUp)
        Me.pnlIOBit2D.Location = New System.Drawing.Point(93, 150)
        Me.pnlIOBit2D.Name = "pnlIOBit2D"
        Me.pnlIOBit2D.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit2D.TabIndex = 53
        '
        'RadioButton141
        '
        Me.RadioButton141.AutoSize = True
        Me.RadioButton141.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton141.Name = "RadioButton141"
        Me.RadioButton141.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton141.TabIndex = 58
        Me.RadioButton141.TabStop = True
        Me.RadioButton141.UseVisualStyleBackColor = True
        '
        'RadioButton142
        '
        Me.RadioButton142.AutoSize = True
        Me.RadioButton142.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton142.Name = "RadioButton142"
        Me.RadioButton142.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton142.TabIndex = 57
        Me.RadioButton142.TabStop = True
        Me.RadioButton142.UseVisualStyleBackColor = True
        '
        'rbtCh2DPullDown
        '
        Me.rbtCh2DPullDown.AutoSize = True
        Me.rbtCh2DPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh2DPullDown.Name = "rbtCh2DPullDown"
        Me.rbtCh2DPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2DPullDown.TabIndex = 56
        Me.rbtCh2DPullDown.TabStop = True
        Me.rbtCh2DPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh2DStandard
        '
        Me.rbtCh2DStandard.AutoSize = True
        Me.rbtCh2DStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh2DStandard.Name = "rbtCh2DStandard"
        Me.rbtCh2DStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2DStandard.TabIndex = 55
        Me.rbtCh2DStandard.TabStop = True
        Me.rbtCh2DStandard.UseVisualStyleBackColor = True
        '
        'rbtCh2DPulUp
        '
        Me.rbtCh2DPulUp.AutoSize = True
        Me.rbtCh2DPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh2DPulUp.Name = "rbtCh2DPulUp"
        Me.rbtCh2DPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2DPulUp.TabIndex = 54
        Me.rbtCh2DPulUp.TabStop = True
        Me.rbtCh2DPulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit2E
        '
        Me.pnlIOBit2E.Controls.Add(Me.RadioButton146)
        Me.pnlIOBit2E.Controls.Add(Me.RadioButton147)
        Me.pnlIOBit2E.Controls.Add(Me.rbtCh2EPullDown)
        Me.pnlIOBit2E.Controls.Add(Me.rbtCh2EStandard)
        Me.pnlIOBit2E.Controls.Add(Me.rbtCh2EPulUp)
        Me.pnlIOBit2E.Location = New System.Drawing.Point(72, 150)
        Me.pnlIOBit2E.Name = "pnlIOBit2E"
        Me.pnlIOBit2E.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit2E.TabIndex = 52
        '
        'RadioButton146
        '
        Me.RadioButton146.AutoSize = True
        Me.RadioButton146.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton146.Name = "RadioButton146"
        Me.RadioButton146.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton146.TabIndex = 54
        Me.RadioButton146.TabStop = True
        Me.RadioButton146.UseVisualStyleBackColor = True
        '
        'RadioButton147
        '
        Me.RadioButton147.AutoSize = True
        Me.RadioButton147.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton147.Name = "RadioButton147"
        Me.RadioButton147.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton147.TabIndex = 53
        Me.RadioButton147.TabStop = True
        Me.RadioButton147.UseVisualStyleBackColor = True
        '
        'rbtCh2EPullDown
        '
        Me.rbtCh2EPullDown.AutoSize = True
        Me.rbtCh2EPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh2EPullDown.Name = "rbtCh2EPullDown"
        Me.rbtCh2EPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2EPullDown.TabIndex = 52
        Me.rbtCh2EPullDown.TabStop = True
        Me.rbtCh2EPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh2EStandard
        '
        Me.rbtCh2EStandard.AutoSize = True
        Me.rbtCh2EStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh2EStandard.Name = "rbtCh2EStandard"
        Me.rbtCh2EStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2EStandard.TabIndex = 51
        Me.rbtCh2EStandard.TabStop = True
        Me.rbtCh2EStandard.UseVisualStyleBackColor = True
        '
        'rbtCh2EPulUp
        '
        Me.rbtCh2EPulUp.AutoSize = True
        Me.rbtCh2EPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh2EPulUp.Name = "rbtCh2EPulUp"
        Me.rbtCh2EPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2EPulUp.TabIndex = 50
        Me.rbtCh2EPulUp.TabStop = True
        Me.rbtCh2EPulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit2C
        '
        Me.pnlIOBit2C.Controls.Add(Me.RadioButton151)
        Me.pnlIOBit2C.Controls.Add(Me.RadioButton152)
        Me.pnlIOBit2C.Controls.Add(Me.rbtCh2CPullDown)
        Me.pnlIOBit2C.Controls.Add(Me.rbtCh2CStandard)
        Me.pnlIOBit2C.Controls.Add(Me.rbtCh2CPulUp)
        Me.pnlIOBit2C.Location = New System.Drawing.Point(116, 150)
        Me.pnlIOBit2C.Name = "pnlIOBit2C"
        Me.pnlIOBit2C.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit2C.TabIndex = 54
        '
        'RadioButton151
        '
        Me.RadioButton151.AutoSize = True
        Me.RadioButton151.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton151.Name = "RadioButton151"
        Me.RadioButton151.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton151.TabIndex = 62
        Me.RadioButton151.TabStop = True
        Me.RadioButton151.UseVisualStyleBackColor = True
        '
        'RadioButton152
        '
        Me.RadioButton152.AutoSize = True
        Me.RadioButton152.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton152.Name = "RadioButton152"
        Me.RadioButton152.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton152.TabIndex = 61
        Me.RadioButton152.TabStop = True
        Me.RadioButton152.UseVisualStyleBackColor = True
        '
        'rbtCh2CPullDown
        '
        Me.rbtCh2CPullDown.AutoSize = True
        Me.rbtCh2CPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh2CPullDown.Name = "rbtCh2CPullDown"
        Me.rbtCh2CPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2CPullDown.TabIndex = 60
        Me.rbtCh2CPullDown.TabStop = True
        Me.rbtCh2CPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh2CStandard
        '
        Me.rbtCh2CStandard.AutoSize = True
        Me.rbtCh2CStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh2CStandard.Name = "rbtCh2CStandard"
        Me.rbtCh2CStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2CStandard.TabIndex = 59
        Me.rbtCh2CStandard.TabStop = True
        Me.rbtCh2CStandard.UseVisualStyleBackColor = True
        '
        'rbtCh2CPulUp
        '
        Me.rbtCh2CPulUp.AutoSize = True
        Me.rbtCh2CPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh2CPulUp.Name = "rbtCh2CPulUp"
        Me.rbtCh2CPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2CPulUp.TabIndex = 58
        Me.rbtCh2CPulUp.TabStop = True
        Me.rbtCh2CPulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit2F
        '
        Me.pnlIOBit2F.Controls.Add(Me.RadioButton156)
        Me.pnlIOBit2F.Controls.Add(Me.RadioButton157)
        Me.pnlIOBit2F.Controls.Add(Me.rbtCh2FPullDown)
        Me.pnlIOBit2F.Controls.Add(Me.rbtCh2FStandard)
        Me.pnlIOBit2F.Controls.Add(Me.rbtCh2FPulUp)
        Me.pnlIOBit2F.Location = New System.Drawing.Point(51, 150)
        Me.pnlIOBit2F.Name = "pnlIOBit2F"
        Me.pnlIOBit2F.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit2F.TabIndex = 51
        '
        'RadioButton156
        '
        Me.RadioButton156.AutoSize = True
        Me.RadioButton156.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton156.Name = "RadioButton156"
        Me.RadioButton156.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton156.TabIndex = 50
        Me.RadioButton156.TabStop = True
        Me.RadioButton156.UseVisualStyleBackColor = True
        '
        'RadioButton157
        '
        Me.RadioButton157.AutoSize = True
        Me.RadioButton157.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton157.Name = "RadioButton157"
        Me.RadioButton157.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton157.TabIndex = 49
        Me.RadioButton157.TabStop = True
        Me.RadioButton157.UseVisualStyleBackColor = True
        '
        'rbtCh2FPullDown
        '
        Me.rbtCh2FPullDown.AutoSize = True
        Me.rbtCh2FPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh2FPullDown.Name = "rbtCh2FPullDown"
        Me.rbtCh2FPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2FPullDown.TabIndex = 48
        Me.rbtCh2FPullDown.TabStop = True
        Me.rbtCh2FPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh2FStandard
        '
        Me.rbtCh2FStandard.AutoSize = True
        Me.rbtCh2FStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh2FStandard.Name = "rbtCh2FStandard"
        Me.rbtCh2FStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2FStandard.TabIndex = 47
        Me.rbtCh2FStandard.TabStop = True
        Me.rbtCh2FStandard.UseVisualStyleBackColor = True
        '
        'rbtCh2FPulUp
        '
        Me.rbtCh2FPulUp.AutoSize = True
        Me.rbtCh2FPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh2FPulUp.Name = "rbtCh2FPulUp"
        Me.rbtCh2FPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh2FPulUp.TabIndex = 46
        Me.rbtCh2FPulUp.TabStop = True
        Me.rbtCh2FPulUp.UseVisualStyleBackColor = True
        '
        'lblIO10
        '
        Me.lblIO10.AutoSize = True
        Me.lblIO10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIO10.Location = New System.Drawing.Point(373, 20)
        Me.lblIO10.Name = "lblIO10"
        Me.lblIO10.Size = New System.Drawing.Size(87, 13)
        Me.lblIO10.TabIndex = 45
        Me.lblIO10.Text = "13  12  11  10"
        '
        'pnlIOBit11
        '
        Me.pnlIOBit11.Controls.Add(Me.RadioButton41)
        Me.pnlIOBit11.Controls.Add(Me.RadioButton42)
        Me.pnlIOBit11.Controls.Add(Me.rbtCh11PullDown)
        Me.pnlIOBit11.Controls.Add(Me.rbtCh11Standard)
        Me.pnlIOBit11.Controls.Add(Me.rbtCh11PulUp)
        Me.pnlIOBit11.Location = New System.Drawing.Point(414, 27)
        Me.pnlIOBit11.Name = "pnlIOBit11"
        Me.pnlIOBit11.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit11.TabIndex = 48
        '
        'RadioButton41
        '
        Me.RadioButton41.AutoSize = True
        Me.RadioButton41.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton41.TabIndex = 58
        Me.RadioButton41.TabStop = True
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.AutoSize = True
        Me.RadioButton42.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton42.TabIndex = 57
        Me.RadioButton42.TabStop = True
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'rbtCh11PullDown
        '
        Me.rbtCh11PullDown.AutoSize = True
        Me.rbtCh11PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh11PullDown.Name = "rbtCh11PullDown"
        Me.rbtCh11PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh11PullDown.TabIndex = 56
        Me.rbtCh11PullDown.TabStop = True
        Me.rbtCh11PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh11Standard
        '
        Me.rbtCh11Standard.AutoSize = True
        Me.rbtCh11Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh11Standard.Name = "rbtCh11Standard"
        Me.rbtCh11Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh11Standard.TabIndex = 55
        Me.rbtCh11Standard.TabStop = True
        Me.rbtCh11Standard.UseVisualStyleBackColor = True
        '
        'rbtCh11PulUp
        '
        Me.rbtCh11PulUp.AutoSize = True
        Me.rbtCh11PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh11PulUp.Name = "rbtCh11PulUp"
        Me.rbtCh11PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh11PulUp.TabIndex = 54
        Me.rbtCh11PulUp.TabStop = True
        Me.rbtCh11PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit12
        '
        Me.pnlIOBit12.Controls.Add(Me.RadioButton46)
        Me.pnlIOBit12.Controls.Add(Me.RadioButton47)
        Me.pnlIOBit12.Controls.Add(Me.rbtCh12PullDown)
        Me.pnlIOBit12.Controls.Add(Me.rbtCh12Standard)
        Me.pnlIOBit12.Controls.Add(Me.rbtCh12PulUp)
        Me.pnlIOBit12.Location = New System.Drawing.Point(393, 27)
        Me.pnlIOBit12.Name = "pnlIOBit12"
        Me.pnlIOBit12.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit12.TabIndex = 47
        '
        'RadioButton46
        '
        Me.RadioButton46.AutoSize = True
        Me.RadioButton46.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton46.TabIndex = 54
        Me.RadioButton46.TabStop = True
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'RadioButton47
        '
        Me.RadioButton47.AutoSize = True
        Me.RadioButton47.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton47.TabIndex = 53
        Me.RadioButton47.TabStop = True
        Me.RadioButton47.UseVisualStyleBackColor = True
        '
        'rbtCh12PullDown
        '
        Me.rbtCh12PullDown.AutoSize = True
        Me.rbtCh12PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh12PullDown.Name = "rbtCh12PullDown"
        Me.rbtCh12PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh12PullDown.TabIndex = 52
        Me.rbtCh12PullDown.TabStop = True
        Me.rbtCh12PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh12Standard
        '
        Me.rbtCh12Standard.AutoSize = True
        Me.rbtCh12Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh12Standard.Name = "rbtCh12Standard"
        Me.rbtCh12Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh12Standard.TabIndex = 51
        Me.rbtCh12Standard.TabStop = True
        Me.rbtCh12Standard.UseVisualStyleBackColor = True
        '
        'rbtCh12PulUp
        '
        Me.rbtCh12PulUp.AutoSize = True
        Me.rbtCh12PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh12PulUp.Name = "rbtCh12PulUp"
        Me.rbtCh12PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh12PulUp.TabIndex = 50
        Me.rbtCh12PulUp.TabStop = True
        Me.rbtCh12PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit10
        '
        Me.pnlIOBit10.Controls.Add(Me.RadioButton51)
        Me.pnlIOBit10.Controls.Add(Me.RadioButton52)
        Me.pnlIOBit10.Controls.Add(Me.rbtCh10PullDown)
        Me.pnlIOBit10.Controls.Add(Me.rbtCh10Standard)
        Me.pnlIOBit10.Controls.Add(Me.rbtCh10PulUp)
        Me.pnlIOBit10.Location = New System.Drawing.Point(437, 27)
        Me.pnlIOBit10.Name = "pnlIOBit10"
        Me.pnlIOBit10.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit10.TabIndex = 49
        '
        'RadioButton51
        '
        Me.RadioButton51.AutoSize = True
        Me.RadioButton51.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton51.TabIndex = 62
        Me.RadioButton51.TabStop = True
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'RadioButton52
        '
        Me.RadioButton52.AutoSize = True
        Me.RadioButton52.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton52.TabIndex = 61
        Me.RadioButton52.TabStop = True
        Me.RadioButton52.UseVisualStyleBackColor = True
        '
        'rbtCh10PullDown
        '
        Me.rbtCh10PullDown.AutoSize = True
        Me.rbtCh10PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh10PullDown.Name = "rbtCh10PullDown"
        Me.rbtCh10PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh10PullDown.TabIndex = 60
        Me.rbtCh10PullDown.TabStop = True
        Me.rbtCh10PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh10Standard
        '
        Me.rbtCh10Standard.AutoSize = True
        Me.rbtCh10Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh10Standard.Name = "rbtCh10Standard"
        Me.rbtCh10Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh10Standard.TabIndex = 59
        Me.rbtCh10Standard.TabStop = True
        Me.rbtCh10Standard.UseVisualStyleBackColor = True
        '
        'rbtCh10PulUp
        '
        Me.rbtCh10PulUp.AutoSize = True
        Me.rbtCh10PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh10PulUp.Name = "rbtCh10PulUp"
        Me.rbtCh10PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh10PulUp.TabIndex = 58
        Me.rbtCh10PulUp.TabStop = True
        Me.rbtCh10PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit13
        '
        Me.pnlIOBit13.Controls.Add(Me.RadioButton56)
        Me.pnlIOBit13.Controls.Add(Me.RadioButton57)
        Me.pnlIOBit13.Controls.Add(Me.rbtCh13PullDown)
        Me.pnlIOBit13.Controls.Add(Me.rbtCh13Standard)
        Me.pnlIOBit13.Controls.Add(Me.rbtCh13PulUp)
        Me.pnlIOBit13.Location = New System.Drawing.Point(372, 27)
        Me.pnlIOBit13.Name = "pnlIOBit13"
        Me.pnlIOBit13.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit13.TabIndex = 46
        '
        'RadioButton56
        '
        Me.RadioButton56.AutoSize = True
        Me.RadioButton56.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton56.Name = "RadioButton56"
        Me.RadioButton56.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton56.TabIndex = 50
        Me.RadioButton56.TabStop = True
        Me.RadioButton56.UseVisualStyleBackColor = True
        '
        'RadioButton57
        '
        Me.RadioButton57.AutoSize = True
        Me.RadioButton57.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton57.TabIndex = 49
        Me.RadioButton57.TabStop = True
        Me.RadioButton57.UseVisualStyleBackColor = True
        '
        'rbtCh13PullDown
        '
        Me.rbtCh13PullDown.AutoSize = True
        Me.rbtCh13PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh13PullDown.Name = "rbtCh13PullDown"
        Me.rbtCh13PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh13PullDown.TabIndex = 48
        Me.rbtCh13PullDown.TabStop = True
        Me.rbtCh13PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh13Standard
        '
        Me.rbtCh13Standard.AutoSize = True
        Me.rbtCh13Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh13Standard.Name = "rbtCh13Standard"
        Me.rbtCh13Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh13Standard.TabIndex = 47
        Me.rbtCh13Standard.TabStop = True
        Me.rbtCh13Standard.UseVisualStyleBackColor = True
        '
        'rbtCh13PulUp
        '
        Me.rbtCh13PulUp.AutoSize = True
        Me.rbtCh13PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh13PulUp.Name = "rbtCh13PulUp"
        Me.rbtCh13PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh13PulUp.TabIndex = 46
        Me.rbtCh13PulUp.TabStop = True
        Me.rbtCh13PulUp.UseVisualStyleBackColor = True
        '
        'lblIO14
        '
        Me.lblIO14.AutoSize = True
        Me.lblIO14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIO14.Location = New System.Drawing.Point(265, 20)
        Me.lblIO14.Name = "lblIO14"
        Me.lblIO14.Size = New System.Drawing.Size(87, 13)
        Me.lblIO14.TabIndex = 40
        Me.lblIO14.Text = "17  16  15  14"
        '
        'pnlIOBit15
        '
        Me.pnlIOBit15.Controls.Add(Me.RadioButton61)
        Me.pnlIOBit15.Controls.Add(Me.RadioButton62)
        Me.pnlIOBit15.Controls.Add(Me.rbtCh15PullDown)
        Me.pnlIOBit15.Controls.Add(Me.rbtCh15Standard)
        Me.pnlIOBit15.Controls.Add(Me.rbtCh15PulUp)
        Me.pnlIOBit15.Location = New System.Drawing.Point(307, 27)
        Me.pnlIOBit15.Name = "pnlIOBit15"
        Me.pnlIOBit15.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit15.TabIndex = 43
        '
        'RadioButton61
        '
        Me.RadioButton61.AutoSize = True
        Me.RadioButton61.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton61.TabIndex = 58
        Me.RadioButton61.TabStop = True
        Me.RadioButton61.UseVisualStyleBackColor = True
        '
        'RadioButton62
        '
        Me.RadioButton62.AutoSize = True
        Me.RadioButton62.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton62.TabIndex = 57
        Me.RadioButton62.TabStop = True
        Me.RadioButton62.UseVisualStyleBackColor = True
        '
        'rbtCh15PullDown
        '
        Me.rbtCh15PullDown.AutoSize = True
        Me.rbtCh15PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh15PullDown.Name = "rbtCh15PullDown"
        Me.rbtCh15PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh15PullDown.TabIndex = 56
        Me.rbtCh15PullDown.TabStop = True
        Me.rbtCh15PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh15Standard
        '
        Me.rbtCh15Standard.AutoSize = True
        Me.rbtCh15Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh15Standard.Name = "rbtCh15Standard"
        Me.rbtCh15Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh15Standard.TabIndex = 55
        Me.rbtCh15Standard.TabStop = True
        Me.rbtCh15Standard.UseVisualStyleBackColor = True
        '
        'rbtCh15PulUp
        '
        Me.rbtCh15PulUp.AutoSize = True
        Me.rbtCh15PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh15PulUp.Name = "rbtCh15PulUp"
        Me.rbtCh15PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh15PulUp.TabIndex = 54
        Me.rbtCh15PulUp.TabStop = True
        Me.rbtCh15PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit16
        '
        Me.pnlIOBit16.Controls.Add(Me.RadioButton66)
        Me.pnlIOBit16.Controls.Add(Me.RadioButton67)
        Me.pnlIOBit16.Controls.Add(Me.rbtCh16PullDown)
        Me.pnlIOBit16.Controls.Add(Me.rbtCh16Standard)
        Me.pnlIOBit16.Controls.Add(Me.rbtCh16PulUp)
        Me.pnlIOBit16.Location = New System.Drawing.Point(286, 27)
        Me.pnlIOBit16.Name = "pnlIOBit16"
        Me.pnlIOBit16.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit16.TabIndex = 42
        '
        'RadioButton66
        '
        Me.RadioButton66.AutoSize = True
        Me.RadioButton66.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton66.TabIndex = 54
        Me.RadioButton66.TabStop = True
        Me.RadioButton66.UseVisualStyleBackColor = True
        '
        'RadioButton67
        '
        Me.RadioButton67.AutoSize = True
        Me.RadioButton67.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton67.Name = "RadioButton67"
        Me.RadioButton67.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton67.TabIndex = 53
        Me.RadioButton67.TabStop = True
        Me.RadioButton67.UseVisualStyleBackColor = True
        '
        'rbtCh16PullDown
        '
        Me.rbtCh16PullDown.AutoSize = True
        Me.rbtCh16PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh16PullDown.Name = "rbtCh16PullDown"
        Me.rbtCh16PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh16PullDown.TabIndex = 52
        Me.rbtCh16PullDown.TabStop = True
        Me.rbtCh16PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh16Standard
        '
        Me.rbtCh16Standard.AutoSize = True
        Me.rbtCh16Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh16Standard.Name = "rbtCh16Standard"
        Me.rbtCh16Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh16Standard.TabIndex = 51
        Me.rbtCh16Standard.TabStop = True
        Me.rbtCh16Standard.UseVisualStyleBackColor = True
        '
        'rbtCh16PulUp
        '
        Me.rbtCh16PulUp.AutoSize = True
        Me.rbtCh16PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh16PulUp.Name = "rbtCh16PulUp"
        Me.rbtCh16PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh16PulUp.TabIndex = 50
        Me.rbtCh16PulUp.TabStop = True
        Me.rbtCh16PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit14
        '
        Me.pnlIOBit14.Controls.Add(Me.RadioButton71)
        Me.pnlIOBit14.Controls.Add(Me.RadioButton72)
        Me.pnlIOBit14.Controls.Add(Me.rbtCh14PullDown)
        Me.pnlIOBit14.Controls.Add(Me.rbtCh14Standard)
        Me.pnlIOBit14.Controls.Add(Me.rbtCh14PulUp)
        Me.pnlIOBit14.Location = New System.Drawing.Point(330, 27)
        Me.pnlIOBit14.Name = "pnlIOBit14"
        Me.pnlIOBit14.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit14.TabIndex = 44
        '
        'RadioButton71
        '
        Me.RadioButton71.AutoSize = True
        Me.RadioButton71.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton71.Name = "RadioButton71"
        Me.RadioButton71.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton71.TabIndex = 62
        Me.RadioButton71.TabStop = True
        Me.RadioButton71.UseVisualStyleBackColor = True
        '
        'RadioButton72
        '
        Me.RadioButton72.AutoSize = True
        Me.RadioButton72.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton72.Name = "RadioButton72"
        Me.RadioButton72.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton72.TabIndex = 61
        Me.RadioButton72.TabStop = True
        Me.RadioButton72.UseVisualStyleBackColor = True
        '
        'rbtCh14PullDown
        '
        Me.rbtCh14PullDown.AutoSize = True
        Me.rbtCh14PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh14PullDown.Name = "rbtCh14PullDown"
        Me.rbtCh14PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh14PullDown.TabIndex = 60
        Me.rbtCh14PullDown.TabStop = True
        Me.rbtCh14PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh14Standard
        '
        Me.rbtCh14Standard.AutoSize = True
        Me.rbtCh14Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh14Standard.Name = "rbtCh14Standard"
        Me.rbtCh14Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh14Standard.TabIndex = 59
        Me.rbtCh14Standard.TabStop = True
        Me.rbtCh14Standard.UseVisualStyleBackColor = True
        '
        'rbtCh14PulUp
        '
        Me.rbtCh14PulUp.AutoSize = True
        Me.rbtCh14PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh14PulUp.Name = "rbtCh14PulUp"
        Me.rbtCh14PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh14PulUp.TabIndex = 58
        Me.rbtCh14PulUp.TabStop = True
        Me.rbtCh14PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit17
        '
        Me.pnlIOBit17.Controls.Add(Me.RadioButton76)
        Me.pnlIOBit17.Controls.Add(Me.RadioButton77)
        Me.pnlIOBit17.Controls.Add(Me.rbtCh17PullDown)
        Me.pnlIOBit17.Controls.Add(Me.rbtCh17Standard)
        Me.pnlIOBit17.Controls.Add(Me.rbtCh17PulUp)
        Me.pnlIOBit17.Location = New System.Drawing.Point(265, 27)
        Me.pnlIOBit17.Name = "pnlIOBit17"
        Me.pnlIOBit17.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit17.TabIndex = 41
        '
        'RadioButton76
        '
        Me.RadioButton76.AutoSize = True
        Me.RadioButton76.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton76.Name = "RadioButton76"
        Me.RadioButton76.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton76.TabIndex = 50
        Me.RadioButton76.TabStop = True
        Me.RadioButton76.UseVisualStyleBackColor = True
        '
        'RadioButton77
        '
        Me.RadioButton77.AutoSize = True
        Me.RadioButton77.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton77.Name = "RadioButton77"
        Me.RadioButton77.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton77.TabIndex = 49
        Me.RadioButton77.TabStop = True
        Me.RadioButton77.UseVisualStyleBackColor = True
        '
        'rbtCh17PullDown
        '
        Me.rbtCh17PullDown.AutoSize = True
        Me.rbtCh17PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh17PullDown.Name = "rbtCh17PullDown"
        Me.rbtCh17PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh17PullDown.TabIndex = 48
        Me.rbtCh17PullDown.TabStop = True
        Me.rbtCh17PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh17Standard
        '
        Me.rbtCh17Standard.AutoSize = True
        Me.rbtCh17Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh17Standard.Name = "rbtCh17Standard"
        Me.rbtCh17Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh17Standard.TabIndex = 47
        Me.rbtCh17Standard.TabStop = True
        Me.rbtCh17Standard.UseVisualStyleBackColor = True
        '
        'rbtCh17PulUp
        '
        Me.rbtCh17PulUp.AutoSize = True
        Me.rbtCh17PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh17PulUp.Name = "rbtCh17PulUp"
        Me.rbtCh17PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh17PulUp.TabIndex = 46
        Me.rbtCh17PulUp.TabStop = True
        Me.rbtCh17PulUp.UseVisualStyleBackColor = True
        '
        'lblIO18
        '
        Me.lblIO18.AutoSize = True
        Me.lblIO18.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIO18.Location = New System.Drawing.Point(156, 20)
        Me.lblIO18.Name = "lblIO18"
        Me.lblIO18.Size = New System.Drawing.Size(89, 13)
        Me.lblIO18.TabIndex = 35
        Me.lblIO18.Text = "1B  1A  19  18"
        '
        'pnlIOBit19
        '
        Me.pnlIOBit19.Controls.Add(Me.RadioButton21)
        Me.pnlIOBit19.Controls.Add(Me.RadioButton22)
        Me.pnlIOBit19.Controls.Add(Me.rbtCh19PullDown)
        Me.pnlIOBit19.Controls.Add(Me.rbtCh190Standard)
        Me.pnlIOBit19.Controls.Add(Me.rbtCh19PulUp)
        Me.pnlIOBit19.Location = New System.Drawing.Point(200, 27)
        Me.pnlIOBit19.Name = "pnlIOBit19"
        Me.pnlIOBit19.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit19.TabIndex = 38
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton21.TabIndex = 58
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton22.TabIndex = 57
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'rbtCh19PullDown
        '
        Me.rbtCh19PullDown.AutoSize = True
        Me.rbtCh19PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh19PullDown.Name = "rbtCh19PullDown"
        Me.rbtCh19PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh19PullDown.TabIndex = 56
        Me.rbtCh19PullDown.TabStop = True
        Me.rbtCh19PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh190Standard
        '
        Me.rbtCh190Standard.AutoSize = True
        Me.rbtCh190Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh190Standard.Name = "rbtCh190Standard"
        Me.rbtCh190Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh190Standard.TabIndex = 55
        Me.rbtCh190Standard.TabStop = True
        Me.rbtCh190Standard.UseVisualStyleBackColor = True
        '
        'rbtCh19PulUp
        '
        Me.rbtCh19PulUp.AutoSize = True
        Me.rbtCh19PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh19PulUp.Name = "rbtCh19PulUp"
        Me.rbtCh19PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh19PulUp.TabIndex = 54
        Me.rbtCh19PulUp.TabStop = True
        Me.rbtCh19PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit1A
        '
        Me.pnlIOBit1A.Controls.Add(Me.RadioButton26)
        Me.pnlIOBit1A.Controls.Add(Me.RadioButton27)
        Me.pnlIOBit1A.Controls.Add(Me.rbtCh1APullDown)
        Me.pnlIOBit1A.Controls.Add(Me.rbtCh1AStandard)
        Me.pnlIOBit1A.Controls.Add(Me.rbtCh1APulUp)
        Me.pnlIOBit1A.Location = New System.Drawing.Point(179, 27)
        Me.pnlIOBit1A.Name = "pnlIOBit1A"
        Me.pnlIOBit1A.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit1A.TabIndex = 37
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton26.TabIndex = 54
        Me.RadioButton26.TabStop = True
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton27.TabIndex = 53
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'rbtCh1APullDown
        '
        Me.rbtCh1APullDown.AutoSize = True
        Me.rbtCh1APullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh1APullDown.Name = "rbtCh1APullDown"
        Me.rbtCh1APullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1APullDown.TabIndex = 52
        Me.rbtCh1APullDown.TabStop = True
        Me.rbtCh1APullDown.UseVisualStyleBackColor = True
        '
        'rbtCh1AStandard
        '
        Me.rbtCh1AStandard.AutoSize = True
        Me.rbtCh1AStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh1AStandard.Name = "rbtCh1AStandard"
        Me.rbtCh1AStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1AStandard.TabIndex = 51
        Me.rbtCh1AStandard.TabStop = True
        Me.rbtCh1AStandard.UseVisualStyleBackColor = True
        '
        'rbtCh1APulUp
        '
        Me.rbtCh1APulUp.AutoSize = True
        Me.rbtCh1APulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh1APulUp.Name = "rbtCh1APulUp"
        Me.rbtCh1APulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1APulUp.TabIndex = 50
        Me.rbtCh1APulUp.TabStop = True
        Me.rbtCh1APulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit18
        '
        Me.pnlIOBit18.Controls.Add(Me.RadioButton31)
        Me.pnlIOBit18.Controls.Add(Me.RadioButton32)
        Me.pnlIOBit18.Controls.Add(Me.rbtCh18PullDown)
        Me.pnlIOBit18.Controls.Add(Me.rbtCh18Standard)
        Me.pnlIOBit18.Controls.Add(Me.rbtCh18PulUp)
        Me.pnlIOBit18.Location = New System.Drawing.Point(223, 27)
        Me.pnlIOBit18.Name = "pnlIOBit18"
        Me.pnlIOBit18.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit18.TabIndex = 39
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton31.TabIndex = 62
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton32.TabIndex = 61
        Me.RadioButton32.TabStop = True
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'rbtCh18PullDown
        '
        Me.rbtCh18PullDown.AutoSize = True
        Me.rbtCh18PullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh18PullDown.Name = "rbtCh18PullDown"
        Me.rbtCh18PullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh18PullDown.TabIndex = 60
        Me.rbtCh18PullDown.TabStop = True
        Me.rbtCh18PullDown.UseVisualStyleBackColor = True
        '
        'rbtCh18Standard
        '
        Me.rbtCh18Standard.AutoSize = True
        Me.rbtCh18Standard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh18Standard.Name = "rbtCh18Standard"
        Me.rbtCh18Standard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh18Standard.TabIndex = 59
        Me.rbtCh18Standard.TabStop = True
        Me.rbtCh18Standard.UseVisualStyleBackColor = True
        '
        'rbtCh18PulUp
        '
        Me.rbtCh18PulUp.AutoSize = True
        Me.rbtCh18PulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh18PulUp.Name = "rbtCh18PulUp"
        Me.rbtCh18PulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh18PulUp.TabIndex = 58
        Me.rbtCh18PulUp.TabStop = True
        Me.rbtCh18PulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit1B
        '
        Me.pnlIOBit1B.Controls.Add(Me.RadioButton36)
        Me.pnlIOBit1B.Controls.Add(Me.RadioButton37)
        Me.pnlIOBit1B.Controls.Add(Me.rbtCh1BPullDown)
        Me.pnlIOBit1B.Controls.Add(Me.rbtCh1BStandard)
        Me.pnlIOBit1B.Controls.Add(Me.rbtCh1BPulUp)
        Me.pnlIOBit1B.Location = New System.Drawing.Point(158, 27)
        Me.pnlIOBit1B.Name = "pnlIOBit1B"
        Me.pnlIOBit1B.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit1B.TabIndex = 36
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton36.TabIndex = 50
        Me.RadioButton36.TabStop = True
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton37.TabIndex = 49
        Me.RadioButton37.TabStop = True
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'rbtCh1BPullDown
        '
        Me.rbtCh1BPullDown.AutoSize = True
        Me.rbtCh1BPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh1BPullDown.Name = "rbtCh1BPullDown"
        Me.rbtCh1BPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1BPullDown.TabIndex = 48
        Me.rbtCh1BPullDown.TabStop = True
        Me.rbtCh1BPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh1BStandard
        '
        Me.rbtCh1BStandard.AutoSize = True
        Me.rbtCh1BStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh1BStandard.Name = "rbtCh1BStandard"
        Me.rbtCh1BStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1BStandard.TabIndex = 47
        Me.rbtCh1BStandard.TabStop = True
        Me.rbtCh1BStandard.UseVisualStyleBackColor = True
        '
        'rbtCh1BPulUp
        '
        Me.rbtCh1BPulUp.AutoSize = True
        Me.rbtCh1BPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh1BPulUp.Name = "rbtCh1BPulUp"
        Me.rbtCh1BPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1BPulUp.TabIndex = 46
        Me.rbtCh1BPulUp.TabStop = True
        Me.rbtCh1BPulUp.UseVisualStyleBackColor = True
        '
        'lblIO1C
        '
        Me.lblIO1C.AutoSize = True
        Me.lblIO1C.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIO1C.Location = New System.Drawing.Point(10, 20)
        Me.lblIO1C.Name = "lblIO1C"
        Me.lblIO1C.Size = New System.Drawing.Size(128, 12)
        Me.lblIO1C.TabIndex = 30
        Me.lblIO1C.Text = "拡張I/O 1F  1E  1D  1C"
        '
        'pnlIOBit1D
        '
        Me.pnlIOBit1D.Controls.Add(Me.RadioButton1)
        Me.pnlIOBit1D.Controls.Add(Me.RadioButton2)
        Me.pnlIOBit1D.Controls.Add(Me.rbtCh1DPullDown)
        Me.pnlIOBit1D.Controls.Add(Me.rbtCh1DStandard)
        Me.pnlIOBit1D.Controls.Add(Me.rbtCh1DPulUp)
        Me.pnlIOBit1D.Location = New System.Drawing.Point(93, 27)
        Me.pnlIOBit1D.Name = "pnlIOBit1D"
        Me.pnlIOBit1D.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit1D.TabIndex = 33
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 58
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton2.TabIndex = 57
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'rbtCh1DPullDown
        '
        Me.rbtCh1DPullDown.AutoSize = True
        Me.rbtCh1DPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh1DPullDown.Name = "rbtCh1DPullDown"
        Me.rbtCh1DPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1DPullDown.TabIndex = 56
        Me.rbtCh1DPullDown.TabStop = True
        Me.rbtCh1DPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh1DStandard
        '
        Me.rbtCh1DStandard.AutoSize = True
        Me.rbtCh1DStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh1DStandard.Name = "rbtCh1DStandard"
        Me.rbtCh1DStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1DStandard.TabIndex = 55
        Me.rbtCh1DStandard.TabStop = True
        Me.rbtCh1DStandard.UseVisualStyleBackColor = True
        '
        'rbtCh1DPulUp
        '
        Me.rbtCh1DPulUp.AutoSize = True
        Me.rbtCh1DPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh1DPulUp.Name = "rbtCh1DPulUp"
        Me.rbtCh1DPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1DPulUp.TabIndex = 54
        Me.rbtCh1DPulUp.TabStop = True
        Me.rbtCh1DPulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit1E
        '
        Me.pnlIOBit1E.Controls.Add(Me.RadioButton6)
        Me.pnlIOBit1E.Controls.Add(Me.RadioButton7)
        Me.pnlIOBit1E.Controls.Add(Me.rbtCh1EPullDown)
        Me.pnlIOBit1E.Controls.Add(Me.rbtCh1EStandard)
        Me.pnlIOBit1E.Controls.Add(Me.rbtCh1EPulUp)
        Me.pnlIOBit1E.Location = New System.Drawing.Point(72, 27)
        Me.pnlIOBit1E.Name = "pnlIOBit1E"
        Me.pnlIOBit1E.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit1E.TabIndex = 32
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton6.TabIndex = 54
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton7.TabIndex = 53
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'rbtCh1EPullDown
        '
        Me.rbtCh1EPullDown.AutoSize = True
        Me.rbtCh1EPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh1EPullDown.Name = "rbtCh1EPullDown"
        Me.rbtCh1EPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1EPullDown.TabIndex = 52
        Me.rbtCh1EPullDown.TabStop = True
        Me.rbtCh1EPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh1EStandard
        '
        Me.rbtCh1EStandard.AutoSize = True
        Me.rbtCh1EStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh1EStandard.Name = "rbtCh1EStandard"
        Me.rbtCh1EStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1EStandard.TabIndex = 51
        Me.rbtCh1EStandard.TabStop = True
        Me.rbtCh1EStandard.UseVisualStyleBackColor = True
        '
        'rbtCh1EPulUp
        '
        Me.rbtCh1EPulUp.AutoSize = True
        Me.rbtCh1EPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh1EPulUp.Name = "rbtCh1EPulUp"
        Me.rbtCh1EPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1EPulUp.TabIndex = 50
        Me.rbtCh1EPulUp.TabStop = True
        Me.rbtCh1EPulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit1C
        '
        Me.pnlIOBit1C.Controls.Add(Me.RadioButton11)
        Me.pnlIOBit1C.Controls.Add(Me.RadioButton12)
        Me.pnlIOBit1C.Controls.Add(Me.rbtCh1CPullDown)
        Me.pnlIOBit1C.Controls.Add(Me.rbtCh1CStandard)
        Me.pnlIOBit1C.Controls.Add(Me.rbtCh1CPulUp)
        Me.pnlIOBit1C.Location = New System.Drawing.Point(116, 27)
        Me.pnlIOBit1C.Name = "pnlIOBit1C"
        Me.pnlIOBit1C.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit1C.TabIndex = 34
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton11.TabIndex = 62
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(6, 54)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton12.TabIndex = 61
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'rbtCh1CPullDown
        '
        Me.rbtCh1CPullDown.AutoSize = True
        Me.rbtCh1CPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh1CPullDown.Name = "rbtCh1CPullDown"
        Me.rbtCh1CPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1CPullDown.TabIndex = 60
        Me.rbtCh1CPullDown.TabStop = True
        Me.rbtCh1CPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh1CStandard
        '
        Me.rbtCh1CStandard.AutoSize = True
        Me.rbtCh1CStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh1CStandard.Name = "rbtCh1CStandard"
        Me.rbtCh1CStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1CStandard.TabIndex = 59
        Me.rbtCh1CStandard.TabStop = True
        Me.rbtCh1CStandard.UseVisualStyleBackColor = True
        '
        'rbtCh1CPulUp
        '
        Me.rbtCh1CPulUp.AutoSize = True
        Me.rbtCh1CPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh1CPulUp.Name = "rbtCh1CPulUp"
        Me.rbtCh1CPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1CPulUp.TabIndex = 58
        Me.rbtCh1CPulUp.TabStop = True
        Me.rbtCh1CPulUp.UseVisualStyleBackColor = True
        '
        'pnlIOBit1F
        '
        Me.pnlIOBit1F.Controls.Add(Me.RadioButton16)
        Me.pnlIOBit1F.Controls.Add(Me.RadioButton17)
        Me.pnlIOBit1F.Controls.Add(Me.rbtCh1FPullDown)
        Me.pnlIOBit1F.Controls.Add(Me.rbtCh1FStandard)
        Me.pnlIOBit1F.Controls.Add(Me.rbtCh1FPulUp)
        Me.pnlIOBit1F.Location = New System.Drawing.Point(51, 27)
        Me.pnlIOBit1F.Name = "pnlIOBit1F"
        Me.pnlIOBit1F.Size = New System.Drawing.Size(25, 87)
        Me.pnlIOBit1F.TabIndex = 31
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton16.TabIndex = 50
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(6, 53)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton17.TabIndex = 49
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'rbtCh1FPullDown
        '
        Me.rbtCh1FPullDown.AutoSize = True
        Me.rbtCh1FPullDown.Location = New System.Drawing.Point(6, 38)
        Me.rbtCh1FPullDown.Name = "rbtCh1FPullDown"
        Me.rbtCh1FPullDown.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1FPullDown.TabIndex = 48
        Me.rbtCh1FPullDown.TabStop = True
        Me.rbtCh1FPullDown.UseVisualStyleBackColor = True
        '
        'rbtCh1FStandard
        '
        Me.rbtCh1FStandard.AutoSize = True
        Me.rbtCh1FStandard.Location = New System.Drawing.Point(6, 23)
        Me.rbtCh1FStandard.Name = "rbtCh1FStandard"
        Me.rbtCh1FStandard.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1FStandard.TabIndex = 47
        Me.rbtCh1FStandard.TabStop = True
        Me.rbtCh1FStandard.UseVisualStyleBackColor = True
        '
        'rbtCh1FPulUp
        '
        Me.rbtCh1FPulUp.AutoSize = True
        Me.rbtCh1FPulUp.Location = New System.Drawing.Point(6, 8)
        Me.rbtCh1FPulUp.Name = "rbtCh1FPulUp"
        Me.rbtCh1FPulUp.Size = New System.Drawing.Size(14, 13)
        Me.rbtCh1FPulUp.TabIndex = 46
        Me.rbtCh1FPulUp.TabStop = True
        Me.rbtCh1FPulUp.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(334, 271)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(419, 271)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ExtendedIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 299)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbxExtendedIO)
        Me.Name = "ExtendedIO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MS 拡張IO"
        Me.gbxExtendedIO.ResumeLayout(False)
        Me.gbxExtendedIO.PerformLayout()
        Me.pnlIOBit21.ResumeLayout(False)
        Me.pnlIOBit21.PerformLayout()
        Me.pnlIOBit22.ResumeLayout(False)
        Me.pnlIOBit22.PerformLayout()
        Me.pnlIOBit20.ResumeLayout(False)
        Me.pnlIOBit20.PerformLayout()
        Me.pnlIOBit23.ResumeLayout(False)
        Me.pnlIOBit23.PerformLayout()
        Me.pnlIOBit25.ResumeLayout(False)
        Me.pnlIOBit25.PerformLayout()
        Me.pnlIOBit26.ResumeLayout(False)
        Me.pnlIOBit26.PerformLayout()
        Me.pnlIOBit24.ResumeLayout(False)
        Me.pnlIOBit24.PerformLayout()
        Me.pnlIOBit27.ResumeLayout(False)
        Me.pnlIOBit27.PerformLayout()
        Me.pnlIOBit29.ResumeLayout(False)
        Me.pnlIOBit29.PerformLayout()
        Me.pnlIOBit2A.ResumeLayout(False)
        Me.pnlIOBit2A.PerformLayout()
        Me.pnlIOBit28.ResumeLayout(False)
        Me.pnlIOBit28.PerformLayout()
        Me.pnlIOBit2B.ResumeLayout(False)
        Me.pnlIOBit2B.PerformLayout()
        Me.pnlIOBit2D.ResumeLayout(False)
        Me.pnlIOBit2D.PerformLayout()
        Me.pnlIOBit2E.ResumeLayout(False)
        Me.pnlIOBit2E.PerformLayout()
        Me.pnlIOBit2C.ResumeLayout(False)
        Me.pnlIOBit2C.PerformLayout()
        Me.pnlIOBit2F.ResumeLayout(False)
        Me.pnlIOBit2F.PerformLayout()
        Me.pnlIOBit11.ResumeLayout(False)
        Me.pnlIOBit11.PerformLayout()
        Me.pnlIOBit12.ResumeLayout(False)
        Me.pnlIOBit12.PerformLayout()
        Me.pnlIOBit10.ResumeLayout(False)
        Me.pnlIOBit10.PerformLayout()
        Me.pnlIOBit13.ResumeLayout(False)
        Me.pnlIOBit13.PerformLayout()
        Me.pnlIOBit15.ResumeLayout(False)
        Me.pnlIOBit15.PerformLayout()
        Me.pnlIOBit16.ResumeLayout(False)
        Me.pnlIOBit16.PerformLayout()
        Me.pnlIOBit14.ResumeLayout(False)
        Me.pnlIOBit14.PerformLayout()
        Me.pnlIOBit17.ResumeLayout(False)
        Me.pnlIOBit17.PerformLayout()
        Me.pnlIOBit19.ResumeLayout(False)
        Me.pnlIOBit19.PerformLayout()
        Me.pnlIOBit1A.ResumeLayout(False)
        Me.pnlIOBit1A.PerformLayout()
        Me.pnlIOBit18.ResumeLayout(False)
        Me.pnlIOBit18.PerformLayout()
        Me.pnlIOBit1B.ResumeLayout(False)
        Me.pnlIOBit1B.PerformLayout()
        Me.pnlIOBit1D.ResumeLayout(False)
        Me.pnlIOBit1D.PerformLayout()
        Me.pnlIOBit1E.ResumeLayout(False)
        Me.pnlIOBit1E.PerformLayout()
        Me.pnlIOBit1C.ResumeLayout(False)
        Me.pnlIOBit1C.PerformLayout()
        Me.pnlIOBit1F.ResumeLayout(False)
        Me.pnlIOBit1F.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
