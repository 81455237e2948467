''' <summary>
''' Builds a register map view inside gbRegMap when the form loads, scaled by the ratio of the
''' form's actual size to its design size, and then, on each timer tick, polls the device registers
''' and flushes queued writes while the main form is connected. isStarted keeps the timer idle until
''' the map exists. buildMsdPriorityRegisters relies on aRegMap already being built, so it only
''' works after Load has run; it replaces the item lists of four priority fields and gives each
''' field the same text mapper.
''' </summary>
Public Class OBDEREN9101p1_aux

    ''' <summary>
    ''' Design-time form size; Load divides the actual size by these, so a form 1182 pixels wide
    ''' gives scaleX 2.0.
    ''' </summary>
    Private gcFormWidth As Integer = 591
    Private gcFormHeight As Integer = 529
    Private gButtonOffset As Integer = 69
    Private gButtonWidth As Integer = 53
    ''' <summary>
    ''' Evaluates to 17.
    ''' </summary>
    Private gButtonHeight As Integer = 24 - 4 - 3
    Private gComboHeight As Integer = 19
    ''' <summary>
    ''' Entries are ordered so that an item's index equals the value its 3-bit pattern encodes, from
    ''' 0 to 7.
    ''' </summary>
    Private msdList1 As String() = {"000 Priority1=0", "001 Priority1=1", "010 Priority1=2", "011 Priority1=3", "100 Priority1=4", "101 Priority1=5", "110 Priority1=6", "111 Priority1=7"}
    Private msdList2 As String() = {"000 Priority2=0", "001 Priority2=1", "010 Priority2=2", "011 Priority2=3", "100 Priority2=4", "101 Priority2=5", "110 Priority2=6", "111 Priority2=7"}
    Private msdList3 As String() = {"000 Priority3=0", "001 Priority3=1", "010 Priority3=2", "011 Priority3=3", "100 Priority3=4", "101 Priority3=5", "110 Priority3=6", "111 Priority3=7"}
    Private msdList4 As String() = {"000 Priority4=0", "001 Priority4=1", "010 Priority4=2", "011 Priority4=3", "100 Priority4=4", "101 Priority4=5", "110 Priority4=6", "111 Priority4=7"}
    Private aRegMap As regModule.regMap
    ''' <summary>
    ''' Stays False until the register map exists, so timer ticks that arrive before Load finishes
    ''' do nothing.
    ''' </summary>
    Public isStarted As Boolean = False

    Private Sub OBDEREN427n_aux_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '
        Call createRegMap(Me.Size.Width / gcFormWidth, Me.Size.Height / gcFormHeight)
        isStarted = True

    End Sub

    Private Sub createRegMap(scaleX As Double, scaleY As Double)
        '
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                    ControlStyles.UserPaint Or _
                    ControlStyles.DoubleBuffer, True) 'stops flicker
        ' Applies the styles set just above to the form.
        Me.UpdateStyles()
        '
        Call gbRegMap.SuspendLayout()
        '
        aRegMap = New regModule.regMap(gbRegMap, scaleX, scaleY, ToolTip1, True)
        '
        Call gbRegMap.ResumeLayout()

        '
    End Sub

    Public Sub buildMsdPriorityRegisters()
        Dim aRegField As regModule.regField
        Dim aComboBox As regModule.regFieldComboBox
        '
        'msd priority registers
        '
        aRegField = Me.aRegMap.lookupRegField(&H5C, &H0)
        ' Registers &H5C and &H5D each hold two fields, at offsets &H0 and &H4, and all four
        ' fields share this mapper.
        aRegField.f_TextMapperHook = AddressOf Me.msdPriorityTextMapper
        aComboBox = aRegField.f_Control
        ' Clearing the items first makes a repeated call replace the list rather than append
        ' duplicates.
        aComboBox.Items.Clear()
        aComboBox.Items.AddRange(msdList1)
        aComboBox = Nothing
        '
        aRegField = Me.aRegMap.lookupRegField(&H5C, &H4)
        aRegField.f_TextMapperHook = AddressOf Me.msdPriorityTextMapper
        aComboBox = aRegField.f_Control
        aComboBox.Items.Clear()
        aComboBox.Items.AddRange(msdList2)
        aComboBox = Nothing
        '
        aRegField = Me.aRegMap.lookupRegField(&H5D, &H0)
        aRegField.f_TextMapperHook = AddressOf Me.msdPriorityTextMapper
        aComboBox = aRegField.f_Control
        aComboBox.Items.Clear()
        aComboBox.Items.AddRange(msdList3)
        aComboBox = Nothing
        '
        aRegField = Me.aRegMap.lookupRegField(&H5D, &H4)
        aRegField.f_TextMapperHook = AddressOf Me.msdPriorityTextMapper
        aComboBox = aRegField.f_Control
        aComboBox.Items.Clear()
        aComboBox.Items.AddRange(msdList4)
        aComboBox = Nothing
    End Sub

    ''' <summary>
    ''' The name argument is ignored, so a value of 5 gives "Priority = 5" for any field.
    ''' </summary>
    Public Function msdPriorityTextMapper(ByVal name As String, ByVal value As Byte) As String
        '
        msdPriorityTextMapper = "Priority = " & value
        '
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim aRegField As regModule.regField
        Dim aScrollBar As regModule.regFieldPoliceScrollBar
        ' Moves and resizes the full label of the scroll bar for the field at register &H60,
        ' offset 0.
        aRegField = aRegMap.lookupRegField(&H60, 0)
        aScrollBar = aRegField.f_Control
        aScrollBar.f_FullLabel.Size = New System.Drawing.Size(417, 17)
        aScrollBar.f_FullLabel.Location = New Point(121, 175)
        aScrollBar = Nothing
    End Sub

    Private Sub PollTimer_Tick(sender As Object, e As EventArgs) Handles PollTimer.Tick

        ' And does not short-circuit, so FTDItestSemaphore is called even while isStarted is
        ' False.
        If isStarted = True And FTDItestSemaphore() = False Then
            ' Stopping the timer here makes the next interval count from the end of this poll.
            PollTimer.Stop()
            '
            'poll timer is only allowed to access the device when in connect mode
            '
            If OBDEREN9101p1.bScanControl.Text = "Disconnect" Then
                '
                'bScanControl.Text = "Connect" refers to disconnected state
                'bScanControl.Text = "Disconnect" refers to connected state
                '
                aRegMap.pollRegMap()
                ' Queued writes go out in the same tick, after the poll.
                aRegMap.performQueuedWrites()
            End If
            ' The timer restarts even when disconnected, so polling resumes as soon as the button
            ' reads "Disconnect".
            PollTimer.Start()
        End If

    End Sub

End Class
