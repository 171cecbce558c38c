<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManScale
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSet = New System.Windows.Forms.Button
        Me.chkDefSet11 = New System.Windows.Forms.CheckBox
        Me.chkDefSet10 = New System.Windows.Forms.CheckBox
        Me.chkDefSet9 = New System.Windows.Forms.CheckBox
        Me.chkDefSet8 = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkManSet11 = New System.Windows.Forms.CheckBox
        Me.chkManSet10 = New System.Windows.Forms.CheckBox
        Me.chkManSet9 = New System.Windows.Forms.CheckBox
        Me.chkManSet8 = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtUsrVal11 = New System.Windows.Forms.TextBox
        Me.txtUsrVal10 = New System.Windows.Forms.TextBox
        Me.txtUsrVal9 = New System.Windows.Forms.TextBox
        Me.txtUsrVal8 = New System.Windows.Forms.TextBox
        Me.chkDefSet7 = New System.Windows.Forms.CheckBox
        Me.chkDefSet6 = New System.Windows.Forms.CheckBox
        Me.chkDefSet5 = New System.Windows.Forms.CheckBox
        Me.chkDefSet4 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkManSet7 = New System.Windows.Forms.CheckBox
        Me.chkManSet6 = New System.Windows.Forms.CheckBox
        Me.chkManSet5 = New System.Windows.Forms.CheckBox
        Me.chkManSet4 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtUsrVal7 = New System.Windows.Forms.TextBox
        Me.txtUsrVal6 = New System.Windows.Forms.TextBox
        Me.txtUsrVal5 = New System.Windows.Forms.TextBox
        Me.txtUsrVal4 = New System.Windows.Forms.TextBox
        Me.chkDefSet3 = New System.Windows.Forms.CheckBox
        Me.chkDefSet2 = New System.Windows.Forms.CheckBox
        Me.chkDefSet1 = New System.Windows.Forms.CheckBox
        Me.chkDefSet0 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkManSet3 = New System.Windows.Forms.CheckBox
        Me.chkManSet2 = New System.Windows.Forms.CheckBox
        Me.chkManSet1 = New System.Windows.Forms.CheckBox
        Me.chkManSet0 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtUsrVal3 = New System.Windows.Forms.TextBox
        Me.txtUsrVal2 = New System.Windows.Forms.TextBox
        Me.txtUsrVal1 = New System.Windows.Forms.TextBox
        Me.txtUsrVal0 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(643, 211)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 105
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSet
        '
        Me.cmdSet.Location = New System.Drawing.Point(110, 211)
        Me.cmdSet.Name = "cmdSet"
        Me.cmdSet.Size = New System.Drawing.Size(75, 23)
        Me.cmdSet.TabIndex = 104
        Me.cmdSet.Text = "Set Scale"
        Me.cmdSet.UseVisualStyleBackColor = True
        '
        'chkDefSet11
        '
        Me.chkDefSet11.AutoSize = True
        Me.chkDefSet11.Location = New System.Drawing.Point(808, 161)
        Me.chkDefSet11.Name = "chkDefSet11"
        Me.chkDefSet11.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet11.TabIndex = 103
        Me.chkDefSet11.UseVisualStyleBackColor = True
        '
        'chkDefSet10
        '
        Me.chkDefSet10.AutoSize = True
        Me.chkDefSet10.Location = New System.Drawing.Point(808, 134)
        Me.chkDefSet10.Name = "chkDefSet10"
        Me.chkDefSet10.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet10.TabIndex = 102
        Me.chkDefSet10.UseVisualStyleBackColor = True
        '
        'chkDefSet9
        '
        Me.chkDefSet9.AutoSize = True
        Me.chkDefSet9.Location = New System.Drawing.Point(808, 90)
        Me.chkDefSet9.Name = "chkDefSet9"
        Me.chkDefSet9.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet9.TabIndex = 101
        Me.chkDefSet9.UseVisualStyleBackColor = True
        '
        'chkDefSet8
        '
        Me.chkDefSet8.AutoSize = True
        Me.chkDefSet8.Location = New System.Drawing.Point(808, 63)
        Me.chkDefSet8.Name = "chkDefSet8"
        Me.chkDefSet8.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet8.TabIndex = 100
        Me.chkDefSet8.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(752, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 99
        Me.Label11.Text = "Manual / Default"
        '
        'chkManSet11
        '
        Me.chkManSet11.AutoSize = True
        Me.chkManSet11.Location = New System.Drawing.Point(768, 161)
        Me.chkManSet11.Name = "chkManSet11"
        Me.chkManSet11.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet11.TabIndex = 98
        Me.chkManSet11.UseVisualStyleBackColor = True
        '
        'chkManSet10
        '
        Me.chkManSet10.AutoSize = True
        Me.chkManSet10.Location = New System.Drawing.Point(768, 134)
        Me.chkManSet10.Name = "chkManSet10"
        Me.chkManSet10.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet10.TabIndex = 97
        Me.chkManSet10.UseVisualStyleBackColor = True
        '
        'chkManSet9
        '
        Me.chkManSet9.AutoSize = True
        Me.chkManSet9.Location = New System.Drawing.Point(766, 90)
        Me.chkManSet9.Name = "chkManSet9"
        Me.chkManSet9.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet9.TabIndex = 96
        Me.chkManSet9.UseVisualStyleBackColor = True
        '
        'chkManSet8
        '
        Me.chkManSet8.AutoSize = True
        Me.chkManSet8.Location = New System.Drawing.Point(766, 63)
        Me.chkManSet8.Name = "chkManSet8"
        Me.chkManSet8.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet8.TabIndex = 95
        Me.chkManSet8.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(593, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "Tics"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(583, 137)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 13)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "Grid Lines"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(592, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 13)
        Me.Label14.TabIndex = 92
        Me.Label14.Text = "Tics"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(583, 66)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 13)
        Me.Label15.TabIndex = 91
        Me.Label15.Text = "Grid Lines"
        '
        'txtUsrVal11
        '
        Me.txtUsrVal11.Location = New System.Drawing.Point(645, 158)
        Me.txtUsrVal11.Name = "txtUsrVal11"
        Me.txtUsrVal11.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal11.TabIndex = 90
        '
        'txtUsrVal10
        '
        Me.txtUsrVal10.Location = New System.Drawing.Point(645, 131)
        Me.txtUsrVal10.Name = "txtUsrVal10"
        Me.txtUsrVal10.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal10.TabIndex = 89
        '
        'txtUsrVal9
        '
        Me.txtUsrVal9.Location = New System.Drawing.Point(645, 87)
        Me.txtUsrVal9.Name = "txtUsrVal9"
        Me.txtUsrVal9.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal9.TabIndex = 88
        '
        'txtUsrVal8
        '
        Me.txtUsrVal8.Location = New System.Drawing.Point(645, 60)
        Me.txtUsrVal8.Name = "txtUsrVal8"
        Me.txtUsrVal8.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal8.TabIndex = 87
        '
        'chkDefSet7
        '
        Me.chkDefSet7.AutoSize = True
        Me.chkDefSet7.Location = New System.Drawing.Point(536, 161)
        Me.chkDefSet7.Name = "chkDefSet7"
        Me.chkDefSet7.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet7.TabIndex = 86
        Me.chkDefSet7.UseVisualStyleBackColor = True
        '
        'chkDefSet6
        '
        Me.chkDefSet6.AutoSize = True
        Me.chkDefSet6.Location = New System.Drawing.Point(536, 134)
        Me.chkDefSet6.Name = "chkDefSet6"
        Me.chkDefSet6.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet6.TabIndex = 85
        Me.chkDefSet6.UseVisualStyleBackColor = True
        '
        'chkDefSet5
        '
        Me.chkDefSet5.AutoSize = True
        Me.chkDefSet5.Location = New System.Drawing.Point(536, 90)
        Me.chkDefSet5.Name = "chkDefSet5"
        Me.chkDefSet5.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet5.TabIndex = 84
        Me.chkDefSet5.UseVisualStyleBackColor = True
        '
        'chkDefSet4
        '
        Me.chkDefSet4.AutoSize = True
        Me.chkDefSet4.Location = New System.Drawing.Point(536, 63)
        Me.chkDefSet4.Name = "chkDefSet4"
        Me.chkDefSet4.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet4.TabIndex = 83
        Me.chkDefSet4.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(480, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "Manual / Default"
        '
        'chkManSet7
        '
        Me.chkManSet7.AutoSize = True
        Me.chkManSet7.Location = New System.Drawing.Point(496, 161)
        Me.chkManSet7.Name = "chkManSet7"
        Me.chkManSet7.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet7.TabIndex = 81
        Me.chkManSet7.UseVisualStyleBackColor = True
        '
        'chkManSet6
        '
        Me.chkManSet6.AutoSize = True
        Me.chkManSet6.Location = New System.Drawing.Point(496, 134)
        Me.chkManSet6.Name = "chkManSet6"
        Me.chkManSet6.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet6.TabIndex = 80
        Me.chkManSet6.UseVisualStyleBackColor = True
        '
        'chkManSet5
        '
        Me.chkManSet5.AutoSize = True
        Me.chkManSet5.Location = New System.Drawing.Point(494, 90)
        Me.chkManSet5.Name = "chkManSet5"
        Me.chkManSet5.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet5.TabIndex = 79
        Me.chkManSet5.UseVisualStyleBackColor = True
        '
        'chkManSet4
        '
        Me.chkManSet4.AutoSize = True
        Me.chkManSet4.Location = New System.Drawing.Point(494, 63)
        Me.chkManSet4.Name = "chkManSet4"
        Me.chkManSet4.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet4.TabIndex = 78
        Me.chkManSet4.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(317, 164)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "Precision"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(306, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Scale Label"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(317, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Precision"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(305, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 74
        Me.Label10.Text = "Scale Label"
        '
        'txtUsrVal7
        '
        Me.txtUsrVal7.Location = New System.Drawing.Point(373, 158)
        Me.txtUsrVal7.Name = "txtUsrVal7"
        Me.txtUsrVal7.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal7.TabIndex = 73
        '
        'txtUsrVal6
        '
        Me.txtUsrVal6.Location = New System.Drawing.Point(373, 131)
        Me.txtUsrVal6.Name = "txtUsrVal6"
        Me.txtUsrVal6.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal6.TabIndex = 72
        '
        'txtUsrVal5
        '
        Me.txtUsrVal5.Location = New System.Drawing.Point(373, 87)
        Me.txtUsrVal5.Name = "txtUsrVal5"
        Me.txtUsrVal5.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal5.TabIndex = 71
        '
        'txtUsrVal4
        '
        Me.txtUsrVal4.Location = New System.Drawing.Point(373, 60)
        Me.txtUsrVal4.Name = "txtUsrVal4"
        Me.txtUsrVal4.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal4.TabIndex = 70
        '
        'chkDefSet3
        '
        Me.chkDefSet3.AutoSize = True
        Me.chkDefSet3.Location = New System.Drawing.Point(273, 161)
        Me.chkDefSet3.Name = "chkDefSet3"
        Me.chkDefSet3.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet3.TabIndex = 69
        Me.chkDefSet3.UseVisualStyleBackColor = True
        '
        'chkDefSet2
        '
        Me.chkDefSet2.AutoSize = True
        Me.chkDefSet2.Location = New System.Drawing.Point(273, 134)
        Me.chkDefSet2.Name = "chkDefSet2"
        Me.chkDefSet2.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet2.TabIndex = 68
        Me.chkDefSet2.UseVisualStyleBackColor = True
        '
        'chkDefSet1
        '
        Me.chkDefSet1.AutoSize = True
        Me.chkDefSet1.Location = New System.Drawing.Point(273, 90)
        Me.chkDefSet1.Name = "chkDefSet1"
        Me.chkDefSet1.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet1.TabIndex = 67
        Me.chkDefSet1.UseVisualStyleBackColor = True
        '
        'chkDefSet0
        '
        Me.chkDefSet0.AutoSize = True
        Me.chkDefSet0.Location = New System.Drawing.Point(273, 63)
        Me.chkDefSet0.Name = "chkDefSet0"
        Me.chkDefSet0.Size = New System.Drawing.Size(15, 14)
        Me.chkDefSet0.TabIndex = 66
        Me.chkDefSet0.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(217, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Manual / Default"
        '
        'chkManSet3
        '
        Me.chkManSet3.AutoSize = True
        Me.chkManSet3.Location = New System.Drawing.Point(233, 161)
        Me.chkManSet3.Name = "chkManSet3"
        Me.chkManSet3.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet3.TabIndex = 64
        Me.chkManSet3.UseVisualStyleBackColor = True
        '
        'chkManSet2
        '
        Me.chkManSet2.AutoSize = True
        Me.chkManSet2.Location = New System.Drawing.Point(233, 134)
        Me.chkManSet2.Name = "chkManSet2"
        Me.chkManSet2.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet2.TabIndex = 63
        Me.chkManSet2.UseVisualStyleBackColor = True
        '
        'chkManSet1
        '
        Me.chkManSet1.AutoSize = True
        Me.chkManSet1.Location = New System.Drawing.Point(231, 90)
        Me.chkManSet1.Name = "chkManSet1"
        Me.chkManSet1.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet1.TabIndex = 62
        Me.chkManSet1.UseVisualStyleBackColor = True
        '
        'chkManSet0
        '
        Me.chkManSet0.AutoSize = True
        Me.chkManSet0.Location = New System.Drawing.Point(231, 63)
        Me.chkManSet0.Name = "chkManSet0"
        Me.chkManSet0.Size = New System.Drawing.Size(15, 14)
        Me.chkManSet0.TabIndex = 61
        Me.chkManSet0.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(54, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Y Max"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(54, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Y Min"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(54, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "X Max"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "X Min"
        '
        'txtUsrVal3
        '
        Me.txtUsrVal3.Location = New System.Drawing.Point(110, 158)
        Me.txtUsrVal3.Name = "txtUsrVal3"
        Me.txtUsrVal3.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal3.TabIndex = 56
        '
        'txtUsrVal2
        '
        Me.txtUsrVal2.Location = New System.Drawing.Point(110, 131)
        Me.txtUsrVal2.Name = "txtUsrVal2"
        Me.txtUsrVal2.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal2.TabIndex = 55
        '
        'txtUsrVal1
        '
        Me.txtUsrVal1.Location = New System.Drawing.Point(110, 87)
        Me.txtUsrVal1.Name = "txtUsrVal1"
        Me.txtUsrVal1.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal1.TabIndex = 54
        '
        'txtUsrVal0
        '
        Me.txtUsrVal0.Location = New System.Drawing.Point(110, 60)
        Me.txtUsrVal0.Name = "txtUsrVal0"
        Me.txtUsrVal0.Size = New System.Drawing.Size(73, 20)
        Me.txtUsrVal0.TabIndex = 53
        '
        'frmManScale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(892, 262)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSet)
        Me.Controls.Add(Me.chkDefSet11)
        Me.Controls.Add(Me.chkDefSet10)
        Me.Controls.Add(Me.chkDefSet9)
        Me.Controls.Add(Me.chkDefSet8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.chkManSet11)
        Me.Controls.Add(Me.chkManSet10)
        Me.Controls.Add(Me.chkManSet9)
        Me.Controls.Add(Me.chkManSet8)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtUsrVal11)
        Me.Controls.Add(Me.txtUsrVal10)
        Me.Controls.Add(Me.txtUsrVal9)
        Me.Controls.Add(Me.txtUsrVal8)
        Me.Controls.Add(Me.chkDefSet7)
        Me.Controls.Add(Me.chkDefSet6)
        Me.Controls.Add(Me.chkDefSet5)
        Me.Controls.Add(Me.chkDefSet4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkManSet7)
        Me.Controls.Add(Me.chkManSet6)
        Me.Controls.Add(Me.chkManSet5)
        Me.Controls.Add(Me.chkManSet4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtUsrVal7)
        Me.Controls.Add(Me.txtUsrVal6)
        Me.Controls.Add(Me.txtUsrVal5)
        Me.Controls.Add(Me.txtUsrVal4)
        Me.Controls.Add(Me.chkDefSet3)
        Me.Controls.Add(Me.chkDefSet2)
        Me.Controls.Add(Me.chkDefSet1)
        Me.Controls.Add(Me.chkDefSet0)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkManSet3)
        Me.Controls.Add(Me.chkManSet2)
        Me.Controls.Add(Me.chkManSet1)
        Me.Controls.Add(Me.chkManSet0)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUsrVal3)
        Me.Controls.Add(Me.txtUsrVal2)
        Me.Controls.Add(Me.txtUsrVal1)
        Me.Controls.Add(Me.txtUsrVal0)
        Me.Name = "frmManScale"
        Me.Text = "Manual Graph Control"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSet As System.Windows.Forms.Button
    Friend WithEvents chkDefSet11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkManSet11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtUsrVal11 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal10 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal9 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal8 As System.Windows.Forms.TextBox
    Friend WithEvents chkDefSet7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkManSet7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtUsrVal7 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal6 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal5 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal4 As System.Windows.Forms.TextBox
    Friend WithEvents chkDefSet3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefSet0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkManSet3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkManSet0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUsrVal3 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal2 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrVal0 As System.Windows.Forms.TextBox
End Class
