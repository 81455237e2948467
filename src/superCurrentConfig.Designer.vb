<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class superCurrentConfig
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
        Me.bCancel = New System.Windows.Forms.Button()
        Me.bApply = New System.Windows.Forms.Button()
        Me.bOk = New System.Windows.Forms.Button()
        Me.udCurrent2 = New System.Windows.Forms.NumericUpDown()
        Me.udCurrent1 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbPD = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.udCurrent3 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkEvilPD = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.udTime3 = New System.Windows.Forms.NumericUpDown()
        Me.udTime2 = New System.Windows.Forms.NumericUpDown()
        Me.udTime1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.udInrushTime = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.udInrushCurrent = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbStatus = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkLimTest = New System.Windows.Forms.CheckBox()
        Me.bPulseNow = New System.Windows.Forms.Button()
        Me.rbPulse = New System.Windows.Forms.RadioButton()
        Me.rbContinous = New System.Windows.Forms.RadioButton()
        Me.bRefresh = New System.Windows.Forms.Button()
        Me.bBroadcast = New System.Windows.Forms.Button()
        CType(Me.udCurrent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCurrent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udCurrent3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.udTime3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udTime2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udTime1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.udInrushTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udInrushCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(382, 147)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 23)
        Me.bCancel.TabIndex = 5
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'bApply
        '
        Me.bApply.Location = New System.Drawing.Point(382, 31)
        Me.bApply.Name = "bApply"
        Me.bApply.Size = New System.Drawing.Size(75, 23)
        Me.bApply.TabIndex = 3
        Me.bApply.Text = "Apply"
        Me.bApply.UseVisualStyleBackColor = True
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(382, 2)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(75, 23)
        Me.bOk.TabIndex = 4
        Me.bOk.Text = "OK"
        Me.bOk.UseVisualStyleBackColor = True
        '
        'udCurrent2
        '
        Me.udCurrent2.DecimalPlaces = 1
        Me.udCurrent2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udCurrent2.Location = New System.Drawing.Point(90, 77)
        Me.udCurrent2.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udCurrent2.Name = "udCurrent2"
        Me.udCurrent2.Size = New System.Drawing.Size(98, 20)
        Me.udCurrent2.TabIndex = 2
        Me.udCurrent2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'udCurrent1
        '
        Me.udCurrent1.DecimalPlaces = 1
        Me.udCurrent1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udCurrent1.Location = New System.Drawing.Point(90, 25)
        Me.udCurrent1.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udCurrent1.Name = "udCurrent1"
        Me.udCurrent1.Size = New System.Drawing.Size(98, 20)
        Me.udCurrent1.TabIndex = 0
        Me.udCurrent1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(194, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "mA"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(194, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "mA"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Current 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Current 1"
        '
        'tbPD
        '
        Me.tbPD.Location = New System.Drawing.Point(153, 12)
        Me.tbPD.Name = "tbPD"
        Me.tbPD.ReadOnly = True
        Me.tbPD.Size = New System.Drawing.Size(40, 20)
        Me.tbPD.TabIndex = 11
        Me.tbPD.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "PD Under Modification"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Current 3"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(194, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(22, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "mA"
        '
        'udCurrent3
        '
        Me.udCurrent3.DecimalPlaces = 1
        Me.udCurrent3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.udCurrent3.Location = New System.Drawing.Point(90, 129)
        Me.udCurrent3.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udCurrent3.Name = "udCurrent3"
        Me.udCurrent3.Size = New System.Drawing.Size(98, 20)
        Me.udCurrent3.TabIndex = 4
        Me.udCurrent3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkEvilPD)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.udCurrent3)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.udCurrent2)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.udTime3)
        Me.GroupBox1.Controls.Add(Me.udTime2)
        Me.GroupBox1.Controls.Add(Me.udTime1)
        Me.GroupBox1.Controls.Add(Me.udCurrent1)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(221, 207)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Port On Current/Duty Cycle"
        '
        'chkEvilPD
        '
        Me.chkEvilPD.AutoSize = True
        Me.chkEvilPD.Location = New System.Drawing.Point(9, 181)
        Me.chkEvilPD.Name = "chkEvilPD"
        Me.chkEvilPD.Size = New System.Drawing.Size(165, 17)
        Me.chkEvilPD.TabIndex = 15
        Me.chkEvilPD.Text = "Evil PD as Current Source #3"
        Me.chkEvilPD.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 157)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Time 1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Time 1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Time 1"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(194, 157)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "mS"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(194, 105)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "mS"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(194, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "mS"
        '
        'udTime3
        '
        Me.udTime3.Location = New System.Drawing.Point(90, 155)
        Me.udTime3.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.udTime3.Name = "udTime3"
        Me.udTime3.Size = New System.Drawing.Size(98, 20)
        Me.udTime3.TabIndex = 5
        Me.udTime3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'udTime2
        '
        Me.udTime2.Location = New System.Drawing.Point(90, 103)
        Me.udTime2.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.udTime2.Name = "udTime2"
        Me.udTime2.Size = New System.Drawing.Size(98, 20)
        Me.udTime2.TabIndex = 3
        Me.udTime2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'udTime1
        '
        Me.udTime1.Location = New System.Drawing.Point(90, 51)
        Me.udTime1.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.udTime1.Name = "udTime1"
        Me.udTime1.Size = New System.Drawing.Size(98, 20)
        Me.udTime1.TabIndex = 1
        Me.udTime1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.udInrushTime)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.udInrushCurrent)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Location = New System.Drawing.Point(241, 169)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(221, 76)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Inrush"
        '
        'udInrushTime
        '
        Me.udInrushTime.Location = New System.Drawing.Point(90, 45)
        Me.udInrushTime.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.udInrushTime.Name = "udInrushTime"
        Me.udInrushTime.Size = New System.Drawing.Size(98, 20)
        Me.udInrushTime.TabIndex = 1
        Me.udInrushTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Inrush Time"
        '
        'udInrushCurrent
        '
        Me.udInrushCurrent.Location = New System.Drawing.Point(90, 19)
        Me.udInrushCurrent.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udInrushCurrent.Name = "udInrushCurrent"
        Me.udInrushCurrent.Size = New System.Drawing.Size(98, 20)
        Me.udInrushCurrent.TabIndex = 0
        Me.udInrushCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(194, 47)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "mS"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Inrush Current"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(194, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(22, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "mA"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(209, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Status"
        '
        'tbStatus
        '
        Me.tbStatus.Location = New System.Drawing.Point(249, 12)
        Me.tbStatus.Name = "tbStatus"
        Me.tbStatus.ReadOnly = True
        Me.tbStatus.Size = New System.Drawing.Size(101, 20)
        Me.tbStatus.TabIndex = 11
        Me.tbStatus.TabStop = False
        Me.tbStatus.Text = "OK"
        Me.tbStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkLimTest)
        Me.GroupBox3.Controls.Add(Me.bPulseNow)
        Me.GroupBox3.Controls.Add(Me.rbPulse)
        Me.GroupBox3.Controls.Add(Me.rbContinous)
        Me.GroupBox3.Location = New System.Drawing.Point(241, 38)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(138, 125)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Waveshape"
        '
        'chkLimTest
        '
        Me.chkLimTest.AutoSize = True
        Me.chkLimTest.Location = New System.Drawing.Point(65, 43)
        Me.chkLimTest.Name = "chkLimTest"
        Me.chkLimTest.Size = New System.Drawing.Size(68, 17)
        Me.chkLimTest.TabIndex = 2
        Me.chkLimTest.Text = "LIM Test"
        Me.chkLimTest.UseVisualStyleBackColor = True
        '
        'bPulseNow
        '
        Me.bPulseNow.Location = New System.Drawing.Point(6, 73)
        Me.bPulseNow.Name = "bPulseNow"
        Me.bPulseNow.Size = New System.Drawing.Size(126, 46)
        Me.bPulseNow.TabIndex = 1
        Me.bPulseNow.Text = "Pulse Now"
        Me.bPulseNow.UseVisualStyleBackColor = True
        '
        'rbPulse
        '
        Me.rbPulse.AutoSize = True
        Me.rbPulse.Checked = True
        Me.rbPulse.Location = New System.Drawing.Point(8, 42)
        Me.rbPulse.Name = "rbPulse"
        Me.rbPulse.Size = New System.Drawing.Size(51, 17)
        Me.rbPulse.TabIndex = 0
        Me.rbPulse.TabStop = True
        Me.rbPulse.Text = "Pulse"
        Me.rbPulse.UseVisualStyleBackColor = True
        '
        'rbContinous
        '
        Me.rbContinous.AutoSize = True
        Me.rbContinous.Location = New System.Drawing.Point(8, 19)
        Me.rbContinous.Name = "rbContinous"
        Me.rbContinous.Size = New System.Drawing.Size(78, 17)
        Me.rbContinous.TabIndex = 0
        Me.rbContinous.Text = "Continuous"
        Me.rbContinous.UseVisualStyleBackColor = True
        '
        'bRefresh
        '
        Me.bRefresh.Location = New System.Drawing.Point(382, 118)
        Me.bRefresh.Name = "bRefresh"
        Me.bRefresh.Size = New System.Drawing.Size(75, 23)
        Me.bRefresh.TabIndex = 21
        Me.bRefresh.Text = "Refresh"
        Me.bRefresh.UseVisualStyleBackColor = True
        '
        'bBroadcast
        '
        Me.bBroadcast.Location = New System.Drawing.Point(382, 60)
        Me.bBroadcast.Name = "bBroadcast"
        Me.bBroadcast.Size = New System.Drawing.Size(75, 23)
        Me.bBroadcast.TabIndex = 22
        Me.bBroadcast.Text = "Broadcast"
        Me.bBroadcast.UseVisualStyleBackColor = True
        '
        'superCurrentConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 485)
        Me.Controls.Add(Me.bBroadcast)
        Me.Controls.Add(Me.bRefresh)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bApply)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.tbStatus)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbPD)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "superCurrentConfig"
        Me.ShowIcon = False
        Me.Text = "Super PD Current Configuration"
        CType(Me.udCurrent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCurrent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udCurrent3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.udTime3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udTime2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udTime1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.udInrushTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udInrushCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bCancel As Button
    Friend WithEvents bApply As Button
    Friend WithEvents bOk As Button
    Friend WithEvents udCurrent2 As NumericUpDown
    Friend WithEvents udCurrent1 As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents tbPD As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents udCurrent3 As NumericUpDown
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents udTime3 As NumericUpDown
    Friend WithEvents udTime2 As NumericUpDown
    Friend WithEvents udTime1 As NumericUpDown
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents udInrushTime As NumericUpDown
    Friend WithEvents Label19 As Label
    Friend WithEvents udInrushCurrent As NumericUpDown
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents chkEvilPD As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents tbStatus As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents bPulseNow As Button
    Friend WithEvents rbPulse As RadioButton
    Friend WithEvents rbContinous As RadioButton
    Friend WithEvents bRefresh As Button
    Friend WithEvents chkLimTest As CheckBox
    Friend WithEvents bBroadcast As Button
End Class
