<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectDebugDlg
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドして コンポーネントリストをクリーンアップします。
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.ckbID1 = New System.Windows.Forms.CheckBox()
        Me.ckbID2 = New System.Windows.Forms.CheckBox()
        Me.ckbID3 = New System.Windows.Forms.CheckBox()
        Me.ckbID4 = New System.Windows.Forms.CheckBox()
        Me.ckbID5 = New System.Windows.Forms.CheckBox()
        Me.ckbID6 = New System.Windows.Forms.CheckBox()
        Me.ckbID7 = New System.Windows.Forms.CheckBox()
        Me.ckbID8 = New System.Windows.Forms.CheckBox()
        Me.ckbID9 = New System.Windows.Forms.CheckBox()
        Me.ckbID10 = New System.Windows.Forms.CheckBox()
        Me.ckbID11 = New System.Windows.Forms.CheckBox()
        Me.ckbID12 = New System.Windows.Forms.CheckBox()
        Me.ckbID13 = New System.Windows.Forms.CheckBox()
        Me.ckbID14 = New System.Windows.Forms.CheckBox()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.lblID = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(15, 69)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ckbID1
        '
        Me.ckbID1.AutoSize = True
        Me.ckbID1.Location = New System.Drawing.Point(33, 43)
        Me.ckbID1.Name = "ckbID1"
        Me.ckbID1.Size = New System.Drawing.Size(15, 14)
        Me.ckbID1.TabIndex = 1
        Me.ckbID1.UseVisualStyleBackColor = True
        '
        'ckbID2
        '
        Me.ckbID2.AutoSize = True
        Me.ckbID2.Location = New System.Drawing.Point(55, 43)
        Me.ckbID2.Name = "ckbID2"
        Me.ckbID2.Size = New System.Drawing.Size(15, 14)
        Me.ckbID2.TabIndex = 2
        Me.ckbID2.UseVisualStyleBackColor = True
        '
        'ckbID3
        '
        Me.ckbID3.AutoSize = True
        Me.ckbID3.Location = New System.Drawing.Point(77, 43)
        Me.ckbID3.Name = "ckbID3"
        Me.ckbID3.Size = New System.Drawing.Size(15, 14)
        Me.ckbID3.TabIndex = 3
        Me.ckbID3.UseVisualStyleBackColor = True
        '
        'ckbID4
        '
        Me.ckbID4.AutoSize = True
        Me.ckbID4.Location = New System.Drawing.Point(99, 43)
        Me.ckbID4.Name = "ckbID4"
        Me.ckbID4.Size = New System.Drawing.Size(15, 14)
        Me.ckbID4.TabIndex = 3
        Me.ckbID4.UseVisualStyleBackColor = True
        '
        'ckbID5
        '
        Me.ckbID5.AutoSize = True
        Me.ckbID5.Location = New System.Drawing.Point(121, 43)
        Me.ckbID5.Name = "ckbID5"
        Me.ckbID5.Size = New System.Drawing.Size(15, 14)
        Me.ckbID5.TabIndex = 3
        Me.ckbID5.UseVisualStyleBackColor = True
        '
        'ckbID6
        '
        Me.ckbID6.AutoSize = True
        Me.ckbID6.Location = New System.Drawing.Point(143, 43)
        Me.ckbID6.Name = "ckbID6"
        Me.ckbID6.Size = New System.Drawing.Size(15, 14)
        Me.ckbID6.TabIndex = 3
        Me.ckbID6.UseVisualStyleBackColor = True
        '
        'ckbID7
        '
        Me.ckbID7.AutoSize = True
        Me.ckbID7.Location = New System.Drawing.Point(165, 43)
        Me.ckbID7.Name = "ckbID7"
        Me.ckbID7.Size = New System.Drawing.Size(15, 14)
        Me.ckbID7.TabIndex = 3
        Me.ckbID7.UseVisualStyleBackColor = True
        '
        'ckbID8
        '
        Me.ckbID8.AutoSize = True
        Me.ckbID8.Location = New System.Drawing.Point(187, 43)
        Me.ckbID8.Name = "ckbID8"
        Me.ckbID8.Size = New System.Drawing.Size(15, 14)
        Me.ckbID8.TabIndex = 3
        Me.ckbID8.UseVisualStyleBackColor = True
        '
        'ckbID9
        '
        Me.ckbID9.AutoSize = True
        Me.ckbID9.Location = New System.Drawing.Point(209, 43)
        Me.ckbID9.Name = "ckbID9"
        Me.ckbID9.Size = New System.Drawing.Size(15, 14)
        Me.ckbID9.TabIndex = 3
        Me.ckbID9.UseVisualStyleBackColor = True
        '
        'ckbID10
        '
        Me.ckbID10.AutoSize = True
        Me.ckbID10.Location = New System.Drawing.Point(233, 43)
        Me.ckbID10.Name = "ckbID10"
        Me.ckbID10.Size = New System.Drawing.Size(15, 14)
        Me.ckbID10.TabIndex = 3
        Me.ckbID10.UseVisualStyleBackColor = True
        '
        'ckbID11
        '
        Me.ckbID11.AutoSize = True
        Me.ckbID11.Location = New System.Drawing.Point(256, 43)
        Me.ckbID11.Name = "ckbID11"
        Me.ckbID11.Size = New System.Drawing.Size(15, 14)
        Me.ckbID11.TabIndex = 3
        Me.ckbID11.UseVisualStyleBackColor = True
        '
        'ckbID12
        '
        Me.ckbID12.AutoSize = True
        Me.ckbID12.Location = New System.Drawing.Point(280, 43)
        Me.ckbID12.Name = "ckbID12"
        Me.ckbID12.Size = New System.Drawing.Size(15, 14)
        Me.ckbID12.TabIndex = 3
        Me.ckbID12.UseVisualStyleBackColor = True
        '
        'ckbID13
        '
        Me.ckbID13.AutoSize = True
        Me.ckbID13.Location = New System.Drawing.Point(304, 43)
        Me.ckbID13.Name = "ckbID13"
        Me.ckbID13.Size = New System.Drawing.Size(15, 14)
        Me.ckbID13.TabIndex = 3
        Me.ckbID13.UseVisualStyleBackColor = True
        '
        'ckbID14
        '
        Me.ckbID14.AutoSize = True
        Me.ckbID14.Location = New System.Drawing.Point(328, 43)
        Me.ckbID14.Name = "ckbID14"
        Me.ckbID14.Size = New System.Drawing.Size(15, 14)
        Me.ckbID14.TabIndex = 3
        Me.ckbID14.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Location = New System.Drawing.Point(102, 69)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(24, 26)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(320, 12)
        Me.lblID.TabIndex = 5
        Me.lblID.Text = "ID:1    2    3    4    5    6    7    8    9   10   11   12   13   14"
        '
        'ConnectDebugDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(362, 104)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.ckbID14)
        Me.Controls.Add(Me.ckbID13)
        Me.Controls.Add(Me.ckbID12)
        Me.Controls.Add(Me.ckbID11)
        Me.Controls.Add(Me.ckbID10)
        Me.Controls.Add(Me.ckbID9)
        Me.Controls.Add(Me.ckbID8)
        Me.Controls.Add(Me.ckbID7)
        Me.Controls.Add(Me.ckbID6)
        Me.Controls.Add(Me.ckbID5)
        Me.Controls.Add(Me.ckbID4)
        Me.Controls.Add(Me.ckbID3)
        Me.Controls.Add(Me.ckbID2)
        Me.Controls.Add(Me.ckbID1)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "ConnectDebugDlg"
        Me.Text = "Check Up Connected ID"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOK As Button
    Friend WithEvents ckbID1 As CheckBox
    Friend WithEvents ckbID2 As CheckBox
    Friend WithEvents ckbID3 As CheckBox
    Friend WithEvents ckbID4 As CheckBox
    Friend WithEvents ckbID5 As CheckBox
    Friend WithEvents ckbID6 As CheckBox
    Friend WithEvents ckbID7 As CheckBox
    Friend WithEvents ckbID8 As CheckBox
    Friend WithEvents ckbID9 As CheckBox
    Friend WithEvents ckbID10 As CheckBox
    Friend WithEvents ckbID11 As CheckBox
    Friend WithEvents ckbID12 As CheckBox
    Friend WithEvents ckbID13 As CheckBox
    Friend WithEvents ckbID14 As CheckBox
    Friend WithEvents Cancel As Button
    Friend WithEvents lblID As Label
End Class
