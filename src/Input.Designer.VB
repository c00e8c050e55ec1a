Partial Class Input
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Input))
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCange = New System.Windows.Forms.Button()
        Me.DataLabel25 = New System.Windows.Forms.Label()
        Me.DataLabel24 = New System.Windows.Forms.Label()
        Me.DataLabel23 = New System.Windows.Forms.Label()
        Me.DataLabel22 = New System.Windows.Forms.Label()
        Me.DataLabel21 = New System.Windows.Forms.Label()
        Me.DataLabel20 = New System.Windows.Forms.Label()
        Me.DataBox8_2 = New System.Windows.Forms.ComboBox()
        Me.DataBox7_2 = New System.Windows.Forms.ComboBox()
        Me.DataBox6_2 = New System.Windows.Forms.ComboBox()
        Me.DataBox5_2 = New System.Windows.Forms.ComboBox()
        Me.DataBox4_2 = New System.Windows.Forms.ComboBox()
        Me.DataBox3_2 = New System.Windows.Forms.ComboBox()
        Me.DataLabel10 = New System.Windows.Forms.Label()
        Me.DataLabel9 = New System.Windows.Forms.Label()
        Me.DataLabel8 = New System.Windows.Forms.Label()
        Me.DataLabel7 = New System.Windows.Forms.Label()
        Me.DataLabel6 = New System.Windows.Forms.Label()
        Me.DataLabel5 = New System.Windows.Forms.Label()
        Me.DataBox2 = New System.Windows.Forms.ComboBox()
        Me.DataBox8_1 = New System.Windows.Forms.TextBox()
        Me.DataBox7_1 = New System.Windows.Forms.TextBox()
        Me.DataBox6_1 = New System.Windows.Forms.TextBox()
        Me.DataBox5_1 = New System.Windows.Forms.TextBox()
        Me.DataBox4_1 = New System.Windows.Forms.TextBox()
        Me.DataBox3_1 = New System.Windows.Forms.TextBox()
        Me.DataLabel4 = New System.Windows.Forms.Label()
        Me.DataLabel3 = New System.Windows.Forms.Label()
        Me.btnTeaching = New System.Windows.Forms.Button()
        Me.ckbORPlL0 = New System.Windows.Forms.CheckBox()
        Me.ckbORMnL0 = New System.Windows.Forms.CheckBox()
        Me.ckbORPlH3 = New System.Windows.Forms.CheckBox()
        Me.ckbORMnH3 = New System.Windows.Forms.CheckBox()
        Me.ckbORMnL1 = New System.Windows.Forms.CheckBox()
        Me.ckbORPlL1 = New System.Windows.Forms.CheckBox()
        Me.ckbORMnH2 = New System.Windows.Forms.CheckBox()
        Me.lblOvrunPlus = New System.Windows.Forms.Label()
        Me.ckbORMnH1 = New System.Windows.Forms.CheckBox()
        Me.ckbORMnL3 = New System.Windows.Forms.CheckBox()
        Me.ckbORPlL3 = New System.Windows.Forms.CheckBox()
        Me.ckbORMnL2 = New System.Windows.Forms.CheckBox()
        Me.ckbORMnH0 = New System.Windows.Forms.CheckBox()
        Me.ckbORPlH2 = New System.Windows.Forms.CheckBox()
        Me.ckbORPlL2 = New System.Windows.Forms.CheckBox()
        Me.lblOvrunPlusHi = New System.Windows.Forms.Label()
        Me.ckbORPlH0 = New System.Windows.Forms.CheckBox()
        Me.lblOvrunPlusLo = New System.Windows.Forms.Label()
        Me.ckbORPlH1 = New System.Windows.Forms.CheckBox()
        Me.lblOvrunPlusBit = New System.Windows.Forms.Label()
        Me.lblOvrunMinusBit = New System.Windows.Forms.Label()
        Me.lblOvrunMinusLo = New System.Windows.Forms.Label()
        Me.lblOvrunMinus = New System.Windows.Forms.Label()
        Me.lblOvrunMinusHi = New System.Windows.Forms.Label()
        Me.nudDataBox1 = New NumericUpDownNoHw.NumericUpdownNoHw()
        Me.cbxSelMode = New System.Windows.Forms.ComboBox()
        Me.lblSelMode = New System.Windows.Forms.Label()
        Me.tmPSet = New System.Windows.Forms.Timer(Me.components)
        Me.ckbNumeric = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nudDataBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Pink
        Me.btnDelete.Location = New System.Drawing.Point(156, 61)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 15
        Me.btnDelete.Text = "削除"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnInsert
        '
        Me.btnInsert.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnInsert.Location = New System.Drawing.Point(81, 61)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(75, 23)
        Me.btnInsert.TabIndex = 14
        Me.btnInsert.Text = "挿入"
        Me.btnInsert.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(834, 61)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "取り消し"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnCange
        '
        Me.btnCange.BackColor = System.Drawing.Color.LightGreen
        Me.btnCange.Location = New System.Drawing.Point(5, 61)
        Me.btnCange.Name = "btnCange"
        Me.btnCange.Size = New System.Drawing.Size(75, 23)
        Me.btnCange.TabIndex = 13
        Me.btnCange.Text = "変更"
        Me.btnCange.UseVisualStyleBackColor = False
        '
        'DataLabel25
        '
        Me.DataLabel25.AutoSize = True
        Me.DataLabel25.Location = New System.Drawing.Point(699, 59)
        Me.DataLabel25.Name = "DataLabel25"
        Me.DataLabel25.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel25.TabIndex = 134
        '
        'DataLabel24
        '
        Me.DataLabel24.AutoSize = True
        Me.DataLabel24.Location = New System.Drawing.Point(609, 59)
        Me.DataLabel24.Name = "DataLabel24"
        Me.DataLabel24.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel24.TabIndex = 133
        '
        'DataLabel23
        '
        Me.DataLabel23.AutoSize = True
        Me.DataLabel23.Location = New System.Drawing.Point(516, 59)
        Me.DataLabel23.Name = "DataLabel23"
        Me.DataLabel23.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel23.TabIndex = 132
        '
        'DataLabel22
        '
        Me.DataLabel22.AutoSize = True
        Me.DataLabel22.Location = New System.Drawing.Point(425, 59)
        Me.DataLabel22.Name = "DataLabel22"
        Me.DataLabel22.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel22.TabIndex = 131
        '
        'DataLabel21
        '
        Me.DataLabel21.AutoSize = True
        Me.DataLabel21.Location = New System.Drawing.Point(362, 59)
        Me.DataLabel21.Name = "DataLabel21"
        Me.DataLabel21.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel21.TabIndex = 130
        '
        'DataLabel20
        '
        Me.DataLabel20.AutoSize = True
        Me.DataLabel20.Location = New System.Drawing.Point(239, 59)
        Me.DataLabel20.Name = "DataLabel20"
        Me.DataLabel20.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel20.TabIndex = 114
        '
        'DataBox8_2
        '
        Me.DataBox8_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataBox8_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox8_2.FormattingEnabled = True
        Me.DataBox8_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox8_2.Location = New System.Drawing.Point(797, 34)
        Me.DataBox8_2.Name = "DataBox8_2"
        Me.DataBox8_2.Size = New System.Drawing.Size(113, 20)
        Me.DataBox8_2.TabIndex = 12
        Me.DataBox8_2.Visible = False
        '
        'DataBox7_2
        '
        Me.DataBox7_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataBox7_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox7_2.FormattingEnabled = True
        Me.DataBox7_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox7_2.Location = New System.Drawing.Point(684, 34)
        Me.DataBox7_2.Name = "DataBox7_2"
        Me.DataBox7_2.Size = New System.Drawing.Size(113, 20)
        Me.DataBox7_2.TabIndex = 10
        Me.DataBox7_2.Visible = False
        '
        'DataBox6_2
        '
        Me.DataBox6_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataBox6_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox6_2.FormattingEnabled = True
        Me.DataBox6_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox6_2.Location = New System.Drawing.Point(571, 34)
        Me.DataBox6_2.Name = "DataBox6_2"
        Me.DataBox6_2.Size = New System.Drawing.Size(113, 20)
        Me.DataBox6_2.TabIndex = 8
        Me.DataBox6_2.Visible = False
        '
        'DataBox5_2
        '
        Me.DataBox5_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataBox5_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox5_2.FormattingEnabled = True
        Me.DataBox5_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox5_2.Location = New System.Drawing.Point(458, 34)
        Me.DataBox5_2.Name = "DataBox5_2"
        Me.DataBox5_2.Size = New System.Drawing.Size(113, 20)
        Me.DataBox5_2.TabIndex = 6
        Me.DataBox5_2.Visible = False
        '
        'DataBox4_2
        '
        Me.DataBox4_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataBox4_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox4_2.FormattingEnabled = True
        Me.DataBox4_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox4_2.Location = New System.Drawing.Point(345, 34)
        Me.DataBox4_2.Name = "DataBox4_2"
        Me.DataBox4_2.Size = New System.Drawing.Size(113, 20)
        Me.DataBox4_2.TabIndex = 4
        Me.DataBox4_2.Visible = False
        '
        'DataBox3_2
        '
        Me.DataBox3_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataBox3_2.DropDownWidth = 113
        Me.DataBox3_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.DataBox3_2.FormattingEnabled = True
        Me.DataBox3_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox3_2.Location = New System.Drawing.Point(232, 34)
        Me.DataBox3_2.Name = "DataBox3_2"
        Me.DataBox3_2.Size = New System.Drawing.Size(113, 20)
        Me.DataBox3_2.TabIndex = 2
        Me.DataBox3_2.Visible = False
        '
        'DataLabel10
        '
        Me.DataLabel10.AccessibleDescription = "      "
        Me.DataLabel10.AutoSize = True
        Me.DataLabel10.Location = New System.Drawing.Point(698, 8)
        Me.DataLabel10.Name = "DataLabel10"
        Me.DataLabel10.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel10.TabIndex = 123
        Me.DataLabel10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DataLabel9
        '
        Me.DataLabel9.AccessibleDescription = "      "
        Me.DataLabel9.AutoSize = True
        Me.DataLabel9.Location = New System.Drawing.Point(607, 8)
        Me.DataLabel9.Name = "DataLabel9"
        Me.DataLabel9.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel9.TabIndex = 122
        Me.DataLabel9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DataLabel8
        '
        Me.DataLabel8.AccessibleDescription = "      "
        Me.DataLabel8.AutoSize = True
        Me.DataLabel8.Location = New System.Drawing.Point(516, 8)
        Me.DataLabel8.Name = "DataLabel8"
        Me.DataLabel8.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel8.TabIndex = 121
        Me.DataLabel8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DataLabel7
        '
        Me.DataLabel7.AccessibleDescription = "      "
        Me.DataLabel7.AutoSize = True
        Me.DataLabel7.Location = New System.Drawing.Point(426, 8)
        Me.DataLabel7.Name = "DataLabel7"
        Me.DataLabel7.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel7.TabIndex = 120
        Me.DataLabel7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DataLabel6
        '
        Me.DataLabel6.AccessibleDescription = "      "
        Me.DataLabel6.AutoSize = True
        Me.DataLabel6.Location = New System.Drawing.Point(336, 8)
        Me.DataLabel6.Name = "DataLabel6"
        Me.DataLabel6.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel6.TabIndex = 119
        Me.DataLabel6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DataLabel5
        '
        Me.DataLabel5.AccessibleDescription = "      "
        Me.DataLabel5.AutoSize = True
        Me.DataLabel5.Location = New System.Drawing.Point(239, 8)
        Me.DataLabel5.Name = "DataLabel5"
        Me.DataLabel5.Size = New System.Drawing.Size(0, 12)
        Me.DataLabel5.TabIndex = 118
        Me.DataLabel5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'DataBox2
        '
        Me.DataBox2.AccessibleDescription = "      "
        Me.DataBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DataBox2.DropDownWidth = 170
        Me.DataBox2.Font = New System.Drawing.Font("MS UI Gothic", 10.0!)
        Me.DataBox2.FormattingEnabled = True
        Me.DataBox2.Location = New System.Drawing.Point(61, 33)
        Me.DataBox2.Name = "DataBox2"
        Me.DataBox2.Size = New System.Drawing.Size(170, 21)
        Me.DataBox2.TabIndex = 0
        '
        'DataBox8_1
        '
        Me.DataBox8_1.AccessibleDescription = "      "
        Me.DataBox8_1.BackColor = System.Drawing.SystemColors.Window
        Me.DataBox8_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox8_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox8_1.Location = New System.Drawing.Point(765, 34)
        Me.DataBox8_1.MaxLength = 8
        Me.DataBox8_1.Name = "DataBox8_1"
        Me.DataBox8_1.Size = New System.Drawing.Size(112, 20)
        Me.DataBox8_1.TabIndex = 11
        '
        'DataBox7_1
        '
        Me.DataBox7_1.AccessibleDescription = "      "
        Me.DataBox7_1.BackColor = System.Drawing.SystemColors.Window
        Me.DataBox7_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox7_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox7_1.Location = New System.Drawing.Point(660, 34)
        Me.DataBox7_1.MaxLength = 8
        Me.DataBox7_1.Name = "DataBox7_1"
        Me.DataBox7_1.Size = New System.Drawing.Size(112, 20)
        Me.DataBox7_1.TabIndex = 9
        '
        'DataBox6_1
        '
        Me.DataBox6_1.AccessibleDescription = "      "
        Me.DataBox6_1.BackColor = System.Drawing.SystemColors.Window
        Me.DataBox6_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox6_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox6_1.Location = New System.Drawing.Point(555, 34)
        Me.DataBox6_1.MaxLength = 8
        Me.DataBox6_1.Name = "DataBox6_1"
        Me.DataBox6_1.Size = New System.Drawing.Size(112, 20)
        Me.DataBox6_1.TabIndex = 7
        '
        'DataBox5_1
        '
        Me.DataBox5_1.AccessibleDescription = "      "
        Me.DataBox5_1.BackColor = System.Drawing.SystemColors.Window
        Me.DataBox5_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox5_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox5_1.Location = New System.Drawing.Point(450, 34)
        Me.DataBox5_1.MaxLength = 8
        Me.DataBox5_1.Name = "DataBox5_1"
        Me.DataBox5_1.Size = New System.Drawing.Size(112, 20)
        Me.DataBox5_1.TabIndex = 5
        '
        'DataBox4_1
        '
        Me.DataBox4_1.AccessibleDescription = "      "
        Me.DataBox4_1.BackColor = System.Drawing.SystemColors.Window
        Me.DataBox4_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox4_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox4_1.Location = New System.Drawing.Point(345, 34)
        Me.DataBox4_1.MaxLength = 8
        Me.DataBox4_1.MinimumSize = New System.Drawing.Size(50, 4)
        Me.DataBox4_1.Name = "DataBox4_1"
        Me.DataBox4_1.Size = New System.Drawing.Size(112, 20)
        Me.DataBox4_1.TabIndex = 3
        '
        'DataBox3_1
        '
        Me.DataBox3_1.AccessibleDescription = "      "
        Me.DataBox3_1.BackColor = System.Drawing.SystemColors.Window
        Me.DataBox3_1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataBox3_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.DataBox3_1.Location = New System.Drawing.Point(232, 34)
        Me.DataBox3_1.MaxLength = 8
        Me.DataBox3_1.Name = "DataBox3_1"
        Me.DataBox3_1.Size = New System.Drawing.Size(112, 20)
        Me.DataBox3_1.TabIndex = 1
        '
        'DataLabel4
        '
        Me.DataLabel4.AutoSize = True
        Me.DataLabel4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataLabel4.Location = New System.Drawing.Point(64, 6)
        Me.DataLabel4.Name = "DataLabel4"
        Me.DataLabel4.Size = New System.Drawing.Size(72, 16)
        Me.DataLabel4.TabIndex = 109
        Me.DataLabel4.Text = "動作種別"
        '
        'DataLabel3
        '
        Me.DataLabel3.AutoSize = True
        Me.DataLabel3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DataLabel3.Location = New System.Drawing.Point(6, 6)
        Me.DataLabel3.Name = "DataLabel3"
        Me.DataLabel3.Size = New System.Drawing.Size(53, 16)
        Me.DataLabel3.TabIndex = 108
        Me.DataLabel3.Text = "ステップ"
        '
        'btnTeaching
        '
        Me.btnTeaching.BackColor = System.Drawing.Color.Khaki
        Me.btnTeaching.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTeaching.Location = New System.Drawing.Point(834, 5)
        Me.btnTeaching.Name = "btnTeaching"
        Me.btnTeaching.Size = New System.Drawing.Size(75, 23)
        Me.btnTeaching.TabIndex = 17
        Me.btnTeaching.Text = "POS　SET"
        Me.btnTeaching.UseVisualStyleBackColor = False
        Me.btnTeaching.Visible = False
        '
        'ckbORPlL0
        '
        Me.ckbORPlL0.AutoSize = True
        Me.ckbORPlL0.Location = New System.Drawing.Point(651, 49)
        Me.ckbORPlL0.Name = "ckbORPlL0"
        Me.ckbORPlL0.Size = New System.Drawing.Size(15, 14)
        Me.ckbORPlL0.TabIndex = 231
        Me.ckbORPlL0.UseVisualStyleBackColor = True
        '
        'ckbORMnL0
        '
        Me.ckbORMnL0.AutoSize = True
        Me.ckbORMnL0.Location = New System.Drawing.Point(496, 50)
        Me.ckbORMnL0.Name = "ckbORMnL0"
        Me.ckbORMnL0.Size = New System.Drawing.Size(15, 14)
        Me.ckbORMnL0.TabIndex = 223
        Me.ckbORMnL0.UseVisualStyleBackColor = True
        '
        'ckbORPlH3
        '
        Me.ckbORPlH3.AutoSize = True
        Me.ckbORPlH3.Location = New System.Drawing.Point(595, 34)
        Me.ckbORPlH3.Name = "ckbORPlH3"
        Me.ckbORPlH3.Size = New System.Drawing.Size(15, 14)
        Me.ckbORPlH3.TabIndex = 237
        Me.ckbORPlH3.UseVisualStyleBackColor = True
        '
        'ckbORMnH3
        '
        Me.ckbORMnH3.AutoSize = True
        Me.ckbORMnH3.Location = New System.Drawing.Point(441, 34)
        Me.ckbORMnH3.Name = "ckbORMnH3"
        Me.ckbORMnH3.Size = New System.Drawing.Size(15, 14)
        Me.ckbORMnH3.TabIndex = 228
        Me.ckbORMnH3.UseVisualStyleBackColor = True
        '
        'ckbORMnL1
        '
        Me.ckbORMnL1.AutoSize = True
        Me.ckbORMnL1.Location = New System.Drawing.Point(478, 50)
        Me.ckbORMnL1.Name = "ckbORMnL1"
        Me.ckbORMnL1.Size = New System.Drawing.Size(15, 14)
        Me.ckbORMnL1.TabIndex = 225
        Me.ckbORMnL1.UseVisualStyleBackColor = True
        '
        'ckbORPlL1
        '
        Me.ckbORPlL1.AutoSize = True
        Me.ckbORPlL1.Location = New System.Drawing.Point(632, 49)
        Me.ckbORPlL1.Name = "ckbORPlL1"
        Me.ckbORPlL1.Size = New System.Drawing.Size(15, 14)
        Me.ckbORPlL1.TabIndex = 234
        Me.ckbORPlL1.UseVisualStyleBackColor = True
        '
        'ckbORMnH2
        '
        Me.ckbORMnH2.AutoSize = True
        Me.ckbORMnH2.Location = New System.Drawing.Point(460, 34)
        Me.ckbORMnH2.Name = "ckbORMnH2"
        Me.ckbORMnH2.Size = New System.Drawing.Size(15, 14)
        Me.ckbORMnH2.TabIndex = 226
        Me.ckbORMnH2.UseVisualStyleBackColor = True
        '
        'lblOvrunPlus
        '
        Me.lblOvrunPlus.AutoSize = True
        Me.lblOvrunPlus.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOvrunPlus.Location = New System.Drawing.Point(518, 36)
        Me.lblOvrunPlus.Name = "lblOvrunPlus"
        Me.lblOvrunPlus.Size = New System.Drawing.Size(55, 12)
        Me.lblOvrunPlus.TabIndex = 232
        Me.lblOvrunPlus.Text = "プラス方向"
        '
        'ckbORMnH1
        '
        Me.ckbORMnH1.AutoSize = True
        Me.ckbORMnH1.Location = New System.Drawing.Point(478, 34)
        Me.ckbORMnH1.Name = "ckbORMnH1"
        Me.ckbORMnH1.Size = New System.Drawing.Size(15, 14)
        Me.ckbORMnH1.TabIndex = 224
        Me.ckbORMnH1.UseVisualStyleBackColor = True
        '
        'ckbORMnL3
        '
        Me.ckbORMnL3.AutoSize = True
        Me.ckbORMnL3.Location = New System.Drawing.Point(441, 50)
        Me.ckbORMnL3.Name = "ckbORMnL3"
        Me.ckbORMnL3.Size = New System.Drawing.Size(15, 14)
        Me.ckbORMnL3.TabIndex = 229
        Me.ckbORMnL3.UseVisualStyleBackColor = True
        '
        'ckbORPlL3
        '
        Me.ckbORPlL3.AutoSize = True
        Me.ckbORPlL3.Location = New System.Drawing.Point(595, 49)
        Me.ckbORPlL3.Name = "ckbORPlL3"
        Me.ckbORPlL3.Size = New System.Drawing.Size(15, 14)
        Me.ckbORPlL3.TabIndex = 238
        Me.ckbORPlL3.UseVisualStyleBackColor = True
        '
        'ckbORMnL2
        '
        Me.ckbORMnL2.AutoSize = True
        Me.ckbORMnL2.Location = New System.Drawing.Point(460, 50)
        Me.ckbORMnL2.Name = "ckbORMnL2"
        Me.ckbORMnL2.Size = New System.Drawing.Size(15, 14)
        Me.ckbORMnL2.TabIndex = 227
        Me.ckbORMnL2.UseVisualStyleBackColor = True
        '
        'ckbORMnH0
        '
        Me.ckbORMnH0.AutoSize = True
        Me.ckbORMnH0.Location = New System.Drawing.Point(496, 34)
        Me.ckbORMnH0.Name = "ckbORMnH0"
        Me.ckbORMnH0.Size = New System.Drawing.Size(15, 14)
        Me.ckbORMnH0.TabIndex = 222
        Me.ckbORMnH0.UseVisualStyleBackColor = True
        '
        'ckbORPlH2
        '
        Me.ckbORPlH2.AutoSize = True
        Me.ckbORPlH2.Location = New System.Drawing.Point(613, 34)
        Me.ckbORPlH2.Name = "ckbORPlH2"
        Me.ckbORPlH2.Size = New System.Drawing.Size(15, 14)
        Me.ckbORPlH2.TabIndex = 235
        Me.ckbORPlH2.UseVisualStyleBackColor = True
        '
        'ckbORPlL2
        '
        Me.ckbORPlL2.AutoSize = True
        Me.ckbORPlL2.Location = New System.Drawing.Point(613, 49)
        Me.ckbORPlL2.Name = "ckbORPlL2"
        Me.ckbORPlL2.Size = New System.Drawing.Size(15, 14)
        Me.ckbORPlL2.TabIndex = 236
        Me.ckbORPlL2.UseVisualStyleBackColor = True
        '
        'lblOvrunPlusHi
        '
        Me.lblOvrunPlusHi.AutoSize = True
        Me.lblOvrunPlusHi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOvrunPlusHi.Location = New System.Drawing.Point(575, 36)
        Me.lblOvrunPlusHi.Name = "lblOvrunPlusHi"
        Me.lblOvrunPlusHi.Size = New System.Drawing.Size(18, 12)
        Me.lblOvrunPlusHi.TabIndex = 239
        Me.lblOvrunPlusHi.Text = "Hi."
        '
        'ckbORPlH0
        '
        Me.ckbORPlH0.AutoSize = True
        Me.ckbORPlH0.Location = New System.Drawing.Point(651, 34)
        Me.ckbORPlH0.Name = "ckbORPlH0"
        Me.ckbORPlH0.Size = New System.Drawing.Size(15, 14)
        Me.ckbORPlH0.TabIndex = 230
        Me.ckbORPlH0.UseVisualStyleBackColor = True
        '
        'lblOvrunPlusLo
        '
        Me.lblOvrunPlusLo.AutoSize = True
        Me.lblOvrunPlusLo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOvrunPlusLo.Location = New System.Drawing.Point(575, 52)
        Me.lblOvrunPlusLo.Name = "lblOvrunPlusLo"
        Me.lblOvrunPlusLo.Size = New System.Drawing.Size(19, 12)
        Me.lblOvrunPlusLo.TabIndex = 243
        Me.lblOvrunPlusLo.Text = "Lo."
        '
        'ckbORPlH1
        '
        Me.ckbORPlH1.AutoSize = True
        Me.ckbORPlH1.Location = New System.Drawing.Point(632, 34)
        Me.ckbORPlH1.Name = "ckbORPlH1"
        Me.ckbORPlH1.Size = New System.Drawing.Size(15, 14)
        Me.ckbORPlH1.TabIndex = 233
        Me.ckbORPlH1.UseVisualStyleBackColor = True
        '
        'lblOvrunPlusBit
        '
        Me.lblOvrunPlusBit.AutoSize = True
        Me.lblOvrunPlusBit.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOvrunPlusBit.Location = New System.Drawing.Point(578, 21)
        Me.lblOvrunPlusBit.Name = "lblOvrunPlusBit"
        Me.lblOvrunPlusBit.Size = New System.Drawing.Size(84, 11)
        Me.lblOvrunPlusBit.TabIndex = 245
        Me.lblOvrunPlusBit.Text = "Bit  3    2    1    0"
        '
        'lblOvrunMinusBit
        '
        Me.lblOvrunMinusBit.AutoSize = True
        Me.lblOvrunMinusBit.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOvrunMinusBit.Location = New System.Drawing.Point(424, 21)
        Me.lblOvrunMinusBit.Name = "lblOvrunMinusBit"
        Me.lblOvrunMinusBit.Size = New System.Drawing.Size(84, 11)
        Me.lblOvrunMinusBit.TabIndex = 244
        Me.lblOvrunMinusBit.Text = "Bit  3    2    1    0"
        '
        'lblOvrunMinusLo
        '
        Me.lblOvrunMinusLo.AutoSize = True
        Me.lblOvrunMinusLo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOvrunMinusLo.Location = New System.Drawing.Point(421, 51)
        Me.lblOvrunMinusLo.Name = "lblOvrunMinusLo"
        Me.lblOvrunMinusLo.Size = New System.Drawing.Size(19, 12)
        Me.lblOvrunMinusLo.TabIndex = 242
        Me.lblOvrunMinusLo.Text = "Lo."
        '
        'lblOvrunMinus
        '
        Me.lblOvrunMinus.AutoSize = True
        Me.lblOvrunMinus.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOvrunMinus.Location = New System.Drawing.Point(357, 36)
        Me.lblOvrunMinus.Name = "lblOvrunMinus"
        Me.lblOvrunMinus.Size = New System.Drawing.Size(66, 12)
        Me.lblOvrunMinus.TabIndex = 241
        Me.lblOvrunMinus.Text = "マイナス方向"
        '
        'lblOvrunMinusHi
        '
        Me.lblOvrunMinusHi.AutoSize = True
        Me.lblOvrunMinusHi.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOvrunMinusHi.Location = New System.Drawing.Point(421, 36)
        Me.lblOvrunMinusHi.Name = "lblOvrunMinusHi"
        Me.lblOvrunMinusHi.Size = New System.Drawing.Size(18, 12)
        Me.lblOvrunMinusHi.TabIndex = 240
        Me.lblOvrunMinusHi.Text = "Hi."
        '
        'nudDataBox1
        '
        Me.nudDataBox1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudDataBox1.Location = New System.Drawing.Point(5, 34)
        Me.nudDataBox1.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudDataBox1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDataBox1.Name = "nudDataBox1"
        Me.nudDataBox1.Size = New System.Drawing.Size(54, 19)
        Me.nudDataBox1.TabIndex = 18
        Me.nudDataBox1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDataBox1.WheelEnable = False
        '
        'cbxSelMode
        '
        Me.cbxSelMode.BackColor = System.Drawing.SystemColors.Window
        Me.cbxSelMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSelMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSelMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxSelMode.FormattingEnabled = True
        Me.cbxSelMode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cbxSelMode.Location = New System.Drawing.Point(167, 5)
        Me.cbxSelMode.Name = "cbxSelMode"
        Me.cbxSelMode.Size = New System.Drawing.Size(92, 20)
        Me.cbxSelMode.TabIndex = 246
        Me.cbxSelMode.Visible = False
        '
        'lblSelMode
        '
        Me.lblSelMode.AutoSize = True
        Me.lblSelMode.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelMode.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSelMode.Location = New System.Drawing.Point(153, 17)
        Me.lblSelMode.Name = "lblSelMode"
        Me.lblSelMode.Size = New System.Drawing.Size(70, 12)
        Me.lblSelMode.TabIndex = 247
        Me.lblSelMode.Text = "lblSelMode"
        Me.lblSelMode.Visible = False
        '
        'tmPSet
        '
        Me.tmPSet.Interval = 500
        '
        'ckbNumeric
        '
        Me.ckbNumeric.AutoSize = True
        Me.ckbNumeric.Location = New System.Drawing.Point(478, 2)
        Me.ckbNumeric.Name = "ckbNumeric"
        Me.ckbNumeric.Size = New System.Drawing.Size(72, 16)
        Me.ckbNumeric.TabIndex = 248
        Me.ckbNumeric.Text = "数値入力"
        Me.ckbNumeric.UseVisualStyleBackColor = True
        '
        'Input
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(915, 89)
        Me.Controls.Add(Me.ckbNumeric)
        Me.Controls.Add(Me.lblSelMode)
        Me.Controls.Add(Me.cbxSelMode)
        Me.Controls.Add(Me.nudDataBox1)
        Me.Controls.Add(Me.ckbORPlL0)
        Me.Controls.Add(Me.ckbORMnL0)
        Me.Controls.Add(Me.ckbORPlH3)
        Me.Controls.Add(Me.ckbORMnH3)
        Me.Controls.Add(Me.ckbORMnL1)
        Me.Controls.Add(Me.ckbORPlL1)
        Me.Controls.Add(Me.ckbORMnH2)
        Me.Controls.Add(Me.lblOvrunPlus)
        Me.Controls.Add(Me.ckbORMnH1)
        Me.Controls.Add(Me.ckbORMnL3)
        Me.Controls.Add(Me.ckbORPlL3)
        Me.Controls.Add(Me.ckbORMnL2)
        Me.Controls.Add(Me.ckbORMnH0)
        Me.Controls.Add(Me.ckbORPlH2)
        Me.Controls.Add(Me.ckbORPlL2)
        Me.Controls.Add(Me.lblOvrunPlusHi)
        Me.Controls.Add(Me.ckbORPlH0)
        Me.Controls.Add(Me.lblOvrunPlusLo)
        Me.Controls.Add(Me.ckbORPlH1)
        Me.Controls.Add(Me.lblOvrunPlusBit)
        Me.Controls.Add(Me.lblOvrunMinusBit)
        Me.Controls.Add(Me.lblOvrunMinusLo)
        Me.Controls.Add(Me.lblOvrunMinus)
        Me.Controls.Add(Me.lblOvrunMinusHi)
        Me.Controls.Add(Me.btnTeaching)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCange)
        Me.Controls.Add(Me.DataLabel25)
        Me.Controls.Add(Me.DataLabel24)
        Me.Controls.Add(Me.DataLabel23)
        Me.Controls.Add(Me.DataLabel22)
        Me.Controls.Add(Me.DataLabel21)
        Me.Controls.Add(Me.DataLabel20)
        Me.Controls.Add(Me.DataBox8_2)
        Me.Controls.Add(Me.DataBox7_2)
        Me.Controls.Add(Me.DataBox6_2)
        Me.Controls.Add(Me.DataBox5_2)
        Me.Controls.Add(Me.DataBox4_2)
        Me.Controls.Add(Me.DataBox3_2)
        Me.Controls.Add(Me.DataLabel10)
        Me.Controls.Add(Me.DataLabel9)
        Me.Controls.Add(Me.DataLabel8)
        Me.Controls.Add(Me.DataLabel7)
        Me.Controls.Add(Me.DataLabel6)
        Me.Controls.Add(Me.DataLabel5)
        Me.Controls.Add(Me.DataBox2)
        Me.Controls.Add(Me.DataBox8_1)
        Me.Controls.Add(Me.DataBox7_1)
        Me.Controls.Add(Me.DataBox6_1)
        Me.Controls.Add(Me.DataBox5_1)
        Me.Controls.Add(Me.DataBox4_1)
        Me.Controls.Add(Me.DataBox3_1)
        Me.Controls.Add(Me.DataLabel4)
        Me.Controls.Add(Me.DataLabel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Input"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "スクリプト編集"
        CType(Me.nudDataBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
