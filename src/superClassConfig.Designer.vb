<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class superClassConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(superClassConfig))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbPD = New System.Windows.Forms.TextBox()
        Me.udClass1Current = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.udClass2Current = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.udClass3Current = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bOk = New System.Windows.Forms.Button()
        Me.bApply = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.tbStatus = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.udMarkCurrent = New System.Windows.Forms.NumericUpDown()
        Me.bRefresh = New System.Windows.Forms.Button()
        Me.bBroadcast = New System.Windows.Forms.Button()
        Me.udClass4Current = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.udClass5Current = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        CType(Me.udClass1Current, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udClass2Current, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udClass3Current, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMarkCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udClass4Current, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udClass5Current, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PD Under Modification"
        '
        'tbPD
        '
        Me.tbPD.Location = New System.Drawing.Point(153, 6)
        Me.tbPD.Name = "tbPD"
        Me.tbPD.ReadOnly = True
        Me.tbPD.Size = New System.Drawing.Size(40, 20)
        Me.tbPD.TabIndex = 1
        Me.tbPD.TabStop = False
        '
        'udClass1Current
        '
        Me.udClass1Current.DecimalPlaces = 2
        Me.udClass1Current.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.udClass1Current.Location = New System.Drawing.Point(95, 32)
        Me.udClass1Current.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udClass1Current.Name = "udClass1Current"
        Me.udClass1Current.Size = New System.Drawing.Size(98, 20)
        Me.udClass1Current.TabIndex = 0
        Me.udClass1Current.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.udClass1Current.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Class 1 Current"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Class 2 Current"
        '
        'udClass2Current
        '
        Me.udClass2Current.DecimalPlaces = 2
        Me.udClass2Current.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.udClass2Current.Location = New System.Drawing.Point(95, 58)
        Me.udClass2Current.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udClass2Current.Name = "udClass2Current"
        Me.udClass2Current.Size = New System.Drawing.Size(98, 20)
        Me.udClass2Current.TabIndex = 1
        Me.udClass2Current.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.udClass2Current.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Class 3 Current"
        '
        'udClass3Current
        '
        Me.udClass3Current.DecimalPlaces = 2
        Me.udClass3Current.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.udClass3Current.Location = New System.Drawing.Point(95, 84)
        Me.udClass3Current.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udClass3Current.Name = "udClass3Current"
        Me.udClass3Current.Size = New System.Drawing.Size(98, 20)
        Me.udClass3Current.TabIndex = 2
        Me.udClass3Current.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.udClass3Current.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(199, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "mA"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(199, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "mA"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(199, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(22, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "mA"
        '
        'bOk
        '
        Me.bOk.Location = New System.Drawing.Point(245, 12)
        Me.bOk.Name = "bOk"
        Me.bOk.Size = New System.Drawing.Size(75, 23)
        Me.bOk.TabIndex = 4
        Me.bOk.Text = "OK"
        Me.bOk.UseVisualStyleBackColor = True
        '
        'bApply
        '
        Me.bApply.Location = New System.Drawing.Point(245, 41)
        Me.bApply.Name = "bApply"
        Me.bApply.Size = New System.Drawing.Size(75, 23)
        Me.bApply.TabIndex = 3
        Me.bApply.Text = "Apply"
        Me.bApply.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(245, 128)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(75, 23)
        Me.bCancel.TabIndex = 5
        Me.bCancel.Text = "Cancel"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'tbStatus
        '
        Me.tbStatus.Location = New System.Drawing.Point(95, 188)
        Me.tbStatus.Name = "tbStatus"
        Me.tbStatus.ReadOnly = True
        Me.tbStatus.Size = New System.Drawing.Size(98, 20)
        Me.tbStatus.TabIndex = 6
        Me.tbStatus.TabStop = False
        Me.tbStatus.Text = "OK"
        Me.tbStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Status"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Mark Current"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(199, 164)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "mA"
        '
        'udMarkCurrent
        '
        Me.udMarkCurrent.DecimalPlaces = 2
        Me.udMarkCurrent.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.udMarkCurrent.Location = New System.Drawing.Point(95, 162)
        Me.udMarkCurrent.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udMarkCurrent.Name = "udMarkCurrent"
        Me.udMarkCurrent.Size = New System.Drawing.Size(98, 20)
        Me.udMarkCurrent.TabIndex = 2
        Me.udMarkCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.udMarkCurrent.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'bRefresh
        '
        Me.bRefresh.Location = New System.Drawing.Point(245, 99)
        Me.bRefresh.Name = "bRefresh"
        Me.bRefresh.Size = New System.Drawing.Size(75, 23)
        Me.bRefresh.TabIndex = 22
        Me.bRefresh.Text = "Refresh"
        Me.bRefresh.UseVisualStyleBackColor = True
        '
        'bBroadcast
        '
        Me.bBroadcast.Location = New System.Drawing.Point(245, 70)
        Me.bBroadcast.Name = "bBroadcast"
        Me.bBroadcast.Size = New System.Drawing.Size(75, 23)
        Me.bBroadcast.TabIndex = 23
        Me.bBroadcast.Text = "Broadcast"
        Me.bBroadcast.UseVisualStyleBackColor = True
        '
        'udClass4Current
        '
        Me.udClass4Current.DecimalPlaces = 2
        Me.udClass4Current.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.udClass4Current.Location = New System.Drawing.Point(95, 110)
        Me.udClass4Current.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udClass4Current.Name = "udClass4Current"
        Me.udClass4Current.Size = New System.Drawing.Size(98, 20)
        Me.udClass4Current.TabIndex = 26
        Me.udClass4Current.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.udClass4Current.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(199, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "mA"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Class 4 Current"
        '
        'udClass5Current
        '
        Me.udClass5Current.DecimalPlaces = 2
        Me.udClass5Current.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.udClass5Current.Location = New System.Drawing.Point(95, 136)
        Me.udClass5Current.Maximum = New Decimal(New Integer() {2500, 0, 0, 0})
        Me.udClass5Current.Name = "udClass5Current"
        Me.udClass5Current.Size = New System.Drawing.Size(98, 20)
        Me.udClass5Current.TabIndex = 29
        Me.udClass5Current.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.udClass5Current.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(199, 138)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(22, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "mA"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 138)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Class 5 Current"
        '
        'superClassConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(332, 218)
        Me.Controls.Add(Me.udClass5Current)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.udClass4Current)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.bBroadcast)
        Me.Controls.Add(Me.bRefresh)
        Me.Controls.Add(Me.tbStatus)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bApply)
        Me.Controls.Add(Me.bOk)
        Me.Controls.Add(Me.udMarkCurrent)
        Me.Controls.Add(Me.udClass3Current)
        Me.Controls.Add(Me.udClass2Current)
        Me.Controls.Add(Me.udClass1Current)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbPD)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "superClassConfig"
        Me.ShowIcon = False
        Me.Text = "Super PD Class Configuration"
        CType(Me.udClass1Current, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udClass2Current, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udClass3Current, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMarkCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udClass4Current, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udClass5Current, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents tbPD As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents udClass1Current As NumericUpDown
    Friend WithEvents udClass2Current As NumericUpDown
    Friend WithEvents udClass3Current As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents bOk As Button
    Friend WithEvents bApply As Button
    Friend WithEvents bCancel As Button
    Friend WithEvents tbStatus As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents udMarkCurrent As NumericUpDown
    Friend WithEvents bRefresh As Button
    Friend WithEvents bBroadcast As Button
    Friend WithEvents udClass4Current As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents udClass5Current As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
End Class
