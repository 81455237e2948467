<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class regQuery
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(regQuery))
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbI2CWrData = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.bWrI2C = New System.Windows.Forms.Button()
        Me.tbI2CRdData = New System.Windows.Forms.TextBox()
        Me.tbI2CAddress = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.bClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(41, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 173
        Me.Label15.Text = "Write Data"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbI2CWrData
        '
        Me.tbI2CWrData.AcceptsReturn = True
        Me.tbI2CWrData.BackColor = System.Drawing.SystemColors.Window
        Me.tbI2CWrData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbI2CWrData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbI2CWrData.Location = New System.Drawing.Point(105, 58)
        Me.tbI2CWrData.MaxLength = 0
        Me.tbI2CWrData.Name = "tbI2CWrData"
        Me.tbI2CWrData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbI2CWrData.Size = New System.Drawing.Size(25, 20)
        Me.tbI2CWrData.TabIndex = 0
        Me.tbI2CWrData.Text = "00"
        Me.tbI2CWrData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(40, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(59, 13)
        Me.Label29.TabIndex = 172
        Me.Label29.Text = "Read Data"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bWrI2C
        '
        Me.bWrI2C.BackColor = System.Drawing.SystemColors.Control
        Me.bWrI2C.Cursor = System.Windows.Forms.Cursors.Default
        Me.bWrI2C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bWrI2C.Location = New System.Drawing.Point(75, 84)
        Me.bWrI2C.Name = "bWrI2C"
        Me.bWrI2C.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bWrI2C.Size = New System.Drawing.Size(55, 23)
        Me.bWrI2C.TabIndex = 2
        Me.bWrI2C.Text = "Write"
        Me.bWrI2C.UseVisualStyleBackColor = False
        '
        'tbI2CRdData
        '
        Me.tbI2CRdData.AcceptsReturn = True
        Me.tbI2CRdData.BackColor = System.Drawing.SystemColors.Control
        Me.tbI2CRdData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbI2CRdData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbI2CRdData.Location = New System.Drawing.Point(105, 32)
        Me.tbI2CRdData.MaxLength = 0
        Me.tbI2CRdData.Name = "tbI2CRdData"
        Me.tbI2CRdData.ReadOnly = True
        Me.tbI2CRdData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbI2CRdData.Size = New System.Drawing.Size(25, 20)
        Me.tbI2CRdData.TabIndex = 169
        Me.tbI2CRdData.TabStop = False
        Me.tbI2CRdData.Text = "00"
        Me.tbI2CRdData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbI2CAddress
        '
        Me.tbI2CAddress.AcceptsReturn = True
        Me.tbI2CAddress.BackColor = System.Drawing.SystemColors.Control
        Me.tbI2CAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbI2CAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbI2CAddress.Location = New System.Drawing.Point(105, 6)
        Me.tbI2CAddress.MaxLength = 0
        Me.tbI2CAddress.Name = "tbI2CAddress"
        Me.tbI2CAddress.ReadOnly = True
        Me.tbI2CAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbI2CAddress.Size = New System.Drawing.Size(25, 20)
        Me.tbI2CAddress.TabIndex = 171
        Me.tbI2CAddress.TabStop = False
        Me.tbI2CAddress.Text = "1B"
        Me.tbI2CAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(12, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(87, 13)
        Me.Label30.TabIndex = 174
        Me.Label30.Text = "Register Address"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bClose
        '
        Me.bClose.BackColor = System.Drawing.SystemColors.Control
        Me.bClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.bClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bClose.Location = New System.Drawing.Point(14, 84)
        Me.bClose.Name = "bClose"
        Me.bClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bClose.Size = New System.Drawing.Size(55, 23)
        Me.bClose.TabIndex = 1
        Me.bClose.Text = "Close"
        Me.bClose.UseVisualStyleBackColor = False
        '
        'regQuery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(144, 119)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.tbI2CWrData)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.bWrI2C)
        Me.Controls.Add(Me.tbI2CRdData)
        Me.Controls.Add(Me.tbI2CAddress)
        Me.Controls.Add(Me.Label30)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "regQuery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Register Query"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label15 As Label
    Public WithEvents tbI2CWrData As TextBox
    Public WithEvents Label29 As Label
    Public WithEvents bWrI2C As Button
    Public WithEvents tbI2CRdData As TextBox
    Public WithEvents tbI2CAddress As TextBox
    Public WithEvents Label30 As Label
    Public WithEvents bClose As Button
End Class
