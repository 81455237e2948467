''' <summary>
''' Builds and drives an on-screen register map. Rows of strings from createMainFormStrings or
''' createAuxFormStrings become sections, registers and bit fields, and each field is drawn inside a
''' GroupBox as a label-style button, text box, combo box or scroll bar. The regMap constructor
''' splits the rows at section headings, each regSection splits its rows at register rows, and each
''' regRegister turns its remaining rows into regField objects, filling bit gaps with reserved
''' fields. All of them place their controls through the shared locX/locY cursor on the regMap, so
''' the order of construction fixes the layout. User edits go through setWriteBits, which merges the
''' field into the register's pending byte and flags it, and performQueuedWrites later sends all
''' flagged registers in one string. pollRegMap sends one read per pollable register and feeds each
''' reply back down to the field controls, with pollInProgress set so those refreshes do not queue
''' writes.
''' </summary>
Module regModule

   ''' <summary>
   ''' Layout sizes in unscaled pixels. Each control takes its size and position from these and is
   ''' then multiplied by regMap.scaleF through Control.Scale.
   ''' </summary>
   Private Const gcRegDescHeight As Integer = 17
   Private Const gcRegComboHeight As Integer = 21
   Private Const gcRegAddrWidth As Integer = 23
   Private Const gcRegNameWidth As Integer = 48
   Private Const gcRegAuxNameWidth As Integer = 96
   ''' <summary>
   ''' Width of one bit cell. An n-bit control is 53*n-(n-1) wide and the cursor moves 52*n, so
   ''' neighbouring cells share a one-pixel border; a 4-bit field is 209 wide and advances the
   ''' cursor 208.
   ''' </summary>
   Private Const gcRegBitWidth As Integer = 53
   Private Const gcRegByteWidth As Integer = 417
   Private Const gcRegSectionWidth As Integer = 250
   Private Const gcRegSectionPadding As Integer = 4
   Private Const gcRegHScrollPoliceWidth As Integer = 250
   Private Const gcRegHScrollWidth As Integer = 200
   Private Const gcRegHScrollHeight As Integer = 13
   Private Const gcRegHScrollOffsetX As Integer = 30
   Private Const gcRegHScrollOffsetY As Integer = 2
   Private Const gcColumnOffset As Integer = 4
   ''' <summary>
   ''' Horizontal distance between layout columns: column 0 starts at x = 4 and column 1 at x = 4 +
   ''' 496 = 500.
   ''' </summary>
   Private Const gcColumnWidth As Integer = 496
   Private Const gcRowOffset As Integer = 1

   ''' <summary>
   ''' Column indices into each string row of the register table. The section, bundle, MSB, LSB,
   ''' column, address and read/write cells drive the grouping and control choice below.
   ''' </summary>
   Public Const gcRegSection As Integer = 0
   Public Const gcRegName As Integer = 1
   Public Const gcRegBundle As Integer = 2
   Public Const gcRegByte As Integer = 3
   Public Const gcRegMsbit As Integer = 4
   Public Const gcRegLsbit As Integer = 5
   Public Const gcRegType As Integer = 6
   Public Const gcRegColumn As Integer = 7
   Public Const gcRegPort As Integer = 8
   Public Const gcRegDecaddr As Integer = 9
   Public Const gcRegSmbaddr As Integer = 10
   Public Const gcRegSmbrw As Integer = 11
   Public Const gcRegMpbaddr As Integer = 12
   Public Const gcRegMpbrw As Integer = 13
   Public Const gcRegPgmaddr As Integer = 14
   Public Const gcRegPgmrw As Integer = 15
   Public Const gcRegAuxn As Integer = 16
   Public Const gcRegAuxa As Integer = 17
   Public Const gcRegAuxr As Integer = 18
   Public Const gcRegResetl As Integer = 19
   Public Const gcRegReseth As Integer = 20
   Public Const gcRegTarget As Integer = 21
   Public Const gcRegModule As Integer = 22
   Public Const gcRegSdesc As Integer = 23
   Public Const gcRegLinenum As Integer = 24

   Public ReadOnly gcUnknown As String = "Unknown"
   Public ReadOnly gcNA As String = "N/A"

   ''' <summary>
   ''' Rw colours are for writable fields and Ro colours for read-only ones. Set and Clr are for a
   ''' bit that reads 1 or 0, and Rsvd is for reserved cells and text boxes.
   ''' </summary>
   Public ReadOnly gcColorLabels As Color = Color.Maroon
   Public ReadOnly gcColorLabelText As Color = Color.White
   Public ReadOnly gcColorRwTextSet As Color = Color.White
   Public ReadOnly gcColorRwTextClr As Color = Color.Black
   Public ReadOnly gcColorRwCntlSet As Color = Color.SteelBlue
   ''' <summary>
   ''' Background for set read-only bits in the registers named statpwr and fltevn.
   ''' </summary>
   Public ReadOnly gcColorRwAlarmSet As Color = Color.FromArgb(239, 255, 224)
   Public ReadOnly gcColorRwCntlClr As Color = Color.LightSteelBlue
   Public ReadOnly gcColorRwRsvd As Color = Color.FromArgb(157, 172, 193)
   Public ReadOnly gcColorRoTextSet As Color = Color.White
   Public ReadOnly gcColorRoTextClr As Color = Color.Black
   Public ReadOnly gcColorRoCntlSet As Color = Color.DarkGray
   Public ReadOnly gcColorRoCntlClr As Color = Color.Gainsboro
   Public ReadOnly gcColorRoRsvd As Color = Color.FromArgb(204, 204, 204)

   Public fBold As New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold)
   Public fNormal As New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular)

   ' regField, regRegister, regSection, and regMap are used to describe a single group of 8
   ' registers as displayed by the OBDEREN9101-1 GUI.  Names, Descriptions, etc. file read from a text file.
   ' The structure implemented attempts to mirror the structure of the physical chip.

   Public Class regMap
      ''' <summary>
      ''' Set while pollRegMap stores replies. setWriteBits and regFieldComboBox_Leave return early
      ''' while it is True, so values read from the chip are not queued back as writes.
      ''' </summary>
      Friend pollInProgress As Boolean = False                                    ' Flag used to prevent a click during pollRegMap
      ''' <summary>
      ''' Applied with Control.Scale after each control is positioned, so locX and locY stay in
      ''' unscaled units while both size and location get scaled.
      ''' </summary>
      Friend scaleF As SizeF                                                      ' Used to scale user controls based on resolution/DPI
      ''' <summary>
      ''' Layout cursor shared by every section, register and field constructor. Each one places its
      ''' control at (locX, locY) and then advances the cursor, so controls must be created in table
      ''' order.
      ''' </summary>
      Friend locX As Integer = gcColumnOffset                                     ' Used locX along with locY to indicate the next control's location
      Friend locY As Integer = gcRowOffset
      ''' <summary>
      ''' True for the auxiliary map. It selects createAuxFormStrings and 96-pixel register name
      ''' labels, and it stops edits from moving focus to the main form.
      ''' </summary>
      Friend f_isAux As Boolean

      Friend f_toolTip As ToolTip

      ''' <summary>
      ''' Starts as a zero-length array, so UBound gives -1 and the first ReDim Preserve makes
      ''' exactly one slot.
      ''' </summary>
      Private f_sectionArray As regSection() = New regSection() {}     ' Vector of the 8 regSections (each with 8 regRegisters, each with 8 regFields)

      ''' <summary>
      ''' Reads the table and groups the rows into sections, building one regSection per group. The
      ''' sections build their registers and fields, and those add their controls to gbRegMap.
      ''' </summary>
      Public Sub New(gbRegMap As GroupBox, scaleX As Double, scaleY As Double, ByRef aToolTip As ToolTip, isAux As Boolean)
         Dim tableString()() As String = Nothing
         Dim tableSection()() As String = Nothing
         Dim first As Boolean = True

         f_isAux = isAux
         If isAux Then
            tableString = createAuxFormStrings()
         Else
            tableString = createMainFormStrings()
         End If
         f_toolTip = aToolTip
         scaleF = New SizeF(scaleX, scaleY)

         ' Step through strings from .csv file and make vector of 8 regSections 
         ' (each with vector of 8 regRegisters)
         If tableString Is Nothing Then Return
         ' Rows are grouped by their section cell: a non-empty cell starts a new group and a row
         ' with an empty cell joins the current one. A group becomes a regSection only when the
         ' next heading arrives, so the first heading just starts the buffer. The first row must
         ' be a heading, since a blank-section row has no buffer to join.
         For index As Integer = 0 To UBound(tableString)
            ' A row whose first cell is End stops parsing, and any rows after it are ignored.
            If tableString(index)(0) = "End" Then Exit For

            If tableString(index)(gcRegSection) <> "" Then
               If first = False Then
                  ReDim Preserve f_sectionArray(UBound(f_sectionArray) + 1)
                  f_sectionArray(UBound(f_sectionArray)) = New regSection(tableSection, gbRegMap, Me)
               Else
                  first = False
               End If
               ' ReDim Preserve to size 0 keeps only slot 0, which is then overwritten, so the
               ' buffer is reset to hold just the new heading row.
               ReDim Preserve tableSection(0)
               tableSection(0) = tableString(index)
            Else
               ReDim Preserve tableSection(UBound(tableSection) + 1)
               tableSection(UBound(tableSection)) = tableString(index)
            End If
         Next

         ' The last group has no following heading, so it is built here. If the table was empty or
         ' began with End, tableSection is Nothing and the regSection constructor returns at once,
         ' leaving an empty section.
         ReDim Preserve f_sectionArray(UBound(f_sectionArray) + 1)
         f_sectionArray(UBound(f_sectionArray)) = New regSection(tableSection, gbRegMap, Me)

      End Sub

      ''' <summary>
      ''' Reads every pollable register in one exchange. Replies are drained with FTDIpop in the
      ''' same section-then-register order that getReadString used, skipping the same non-pollable
      ''' registers, so each popped hex string lands in the register it was requested for. Changing
      ''' the order or the filter in either loop would misassign values. The semaphore is held from
      ''' the send to the last pop.
      ''' </summary>
      Public Sub pollRegMap()
         Dim writeString As String = getReadString()

         FTDIwaitSemaphore()
         FTDIsend(writeString)
         ' Set before any reply is stored, so the SetValue calls made by the field controls do not
         ' queue writes.
         pollInProgress = True

         For Each aSection As regSection In f_sectionArray
            For regIndex As Integer = 0 To aSection.f_numRegisters - 1
               If aSection.isPollable(regIndex) Then
                  ' Each reply is parsed as hex, so the text 3F becomes 63 before it is passed on
                  ' as a Byte.
                  aSection.storeReadResult(Val("&H" & FTDIpop()), regIndex)
               End If
            Next
         Next
         pollInProgress = False
         FTDIfreeSemaphore()

      End Sub

      ''' <summary>
      ''' Concatenates each section's read commands, to which only pollable registers contribute.
      ''' </summary>
      Public Function getReadString() As String
         Dim readString As String = ""

         For Each aSection As regSection In f_sectionArray
            readString &= aSection.getReadString()
         Next

         Return readString

      End Function

      ''' <summary>
      ''' Sends the writes queued by setWriteBits in one string under the semaphore. getWriteString
      ''' clears each register's request flag as it builds its part, so a second call with no new
      ''' edits builds an empty string.
      ''' </summary>
      Public Sub performQueuedWrites()
         Dim writeString As String = getWriteString()

         FTDIwaitSemaphore()
         FTDIsend(writeString)
         FTDIfreeSemaphore()

      End Sub

      ''' <summary>
      ''' Only registers with a pending write request add a command; all others add an empty string.
      ''' </summary>
      Public Function getWriteString() As String
         Dim writeString As String = ""

         For Each aSection As regSection In f_sectionArray
            writeString &= aSection.getWriteString()
         Next

         Return writeString

      End Function

      ''' <summary>
      ''' Searches all fields linearly and returns the first one at this register address whose
      ''' MSB..LSB range contains bit, or Nothing if none matches. The current scroll bar uses it to
      ''' find the bit 7 and bit 6 fields of its own register.
      ''' </summary>
      Public Function lookupRegField(address As Byte, bit As Byte) As regField
         For Each aSection As regSection In f_sectionArray
            For Each aRegister As regRegister In aSection.f_regArray
               For Each aRegField As regField In aRegister.f_fieldArray
                  If aRegField.isMatch(address, bit) Then Return aRegField
               Next
            Next
         Next

         Return Nothing

      End Function

      ''' <summary>
      ''' Compares the register's stored address text with twoNibbleHex(address). A hit therefore
      ''' depends on cleanHex and twoNibbleHex producing the same text for the address. Returns the
      ''' first match or Nothing.
      ''' </summary>
      Public Function lookupRegister(address As Byte) As regRegister
         For Each aSection As regSection In f_sectionArray
            For Each aRegister As regRegister In aSection.f_regArray
               If aRegister.isMatch(address) Then Return aRegister
            Next
         Next

         Return Nothing

      End Function

      ''' <summary>
      ''' columnNum comes from the table's column cell; for example, column 1 gives locX = 4 + 496 *
      ''' 1 = 500.
      ''' </summary>
      Friend Sub resetLocX(columnNum As Integer)
         locX = gcColumnOffset + gcColumnWidth * columnNum

      End Sub

      ''' <summary>
      ''' Advances past a control of the given bit width, one pixel less per bit than gcRegBitWidth
      ''' so that borders overlap. One bit moves 52 pixels and eight bits move 416.
      ''' </summary>
      Friend Sub incrementLocX(Optional bits As Integer = 1)
         locX += gcRegBitWidth * bits - bits ' Per bit is 53 minus 1 -- last subtraction accounts for overlap of controls.

      End Sub

      ''' <summary>
      ''' Moves by an exact pixel amount, used after the address and name labels, whose widths are
      ''' not multiples of a bit cell.
      ''' </summary>
      Friend Sub incrementLocXSpecial(amount As Integer)
         locX += amount

      End Sub


      ''' <summary>
      ''' Returns to the top row, used when the section named Limit Timing starts so that it begins
      ''' at the top of its column.
      ''' </summary>
      Friend Sub resetLocY()
         locY = gcRowOffset

      End Sub

      ''' <summary>
      ''' Moves down one register row of 16 pixels, so that 17-pixel rows share a one-pixel border.
      ''' </summary>
      Friend Sub incrementLocY()
         locY += gcRegDescHeight - 1

      End Sub

      ''' <summary>
      ''' Moves down 21 pixels before a section title: one row height plus 4 pixels of padding.
      ''' </summary>
      Friend Sub incrementLocYPreSection()
         locY += gcRegDescHeight + gcRegSectionPadding

      End Sub

      Friend Sub incrementLocYPostSection()
      End Sub
   End Class

   Public Class regSection
      ''' <summary>
      ''' Filled in table order. pollRegMap indexes it from 0 to f_numRegisters-1.
      ''' </summary>
      Friend f_regArray As regRegister() = New regRegister(-1) {}
      Friend f_numRegisters As Integer
      ''' <summary>
      ''' Count of registers whose isPollable is True.
      ''' </summary>
      Friend f_numPollRegisters As Integer
      Public f_Name As String
      Private f_gbRegMap As GroupBox
      Friend f_regMap As regMap
      Private f_nameLabel As Label

      ' regSection constructor -- passed an array of strings describing the registers that make up
      ' the section.
      Public Sub New(ByRef regTableSection()() As String, ByRef gbRegMap As GroupBox, ByRef myRegMap As regMap)
         ' regTableSection(0) is the heading row, which supplies the title and the layout column.
         ' Rows from 1 onward are register rows and field rows.
         Dim tableRegister()() As String = Nothing
         Dim first As Boolean = True

         ' A Nothing table leaves the section with no title and a zero-length register array. The
         ' read, write and lookup loops then treat it as having no registers.
         If regTableSection Is Nothing Then Return

         f_regMap = myRegMap
         f_Name = regTableSection(0)(gcRegSection)
         f_gbRegMap = gbRegMap
         f_numRegisters = 0
         f_numPollRegisters = 0
         ' The column cell is text converted to an Integer here, so it must hold a number.
         f_regMap.resetLocX(regTableSection(0)(gcRegColumn))

         'tableRegister is an array of strings representing the fields that make up a register.  Create
         'a vector of 8 of these and pass them to the registers constructors to create a vector of registers.
         ' Step through strings from .csv file and make vector of 8 regRegisters.
         If f_Name = "Limit Timing" Then f_regMap.resetLocY()

         ' Every section moves down by a row plus padding before its title, so the very first
         ' title sits at y = 1 + 21 = 22. locY is not reset when the column changes; only Limit
         ' Timing resets it.
         f_regMap.incrementLocYPreSection()

         f_nameLabel = New Label
         With f_nameLabel
            .Text = f_Name
            .Size = New Size(gcRegSectionWidth, gcRegDescHeight)
            .AutoSize = False
            .TextAlign = ContentAlignment.TopLeft
            .Font = New Font(f_nameLabel.Font, FontStyle.Bold)
            .Location = New Point(f_regMap.locX, f_regMap.locY)
            .Scale(f_regMap.scaleF)
            f_regMap.incrementLocYPostSection()
         End With
         gbRegMap.Controls.Add(f_nameLabel)

         ' Grouping works like the section grouping in regMap. A non-empty bundle cell starts a
         ' new register and the other rows are its fields. Each finished group becomes a
         ' regRegister when the next one starts, and the pollable count is updated as it is added.
         For index As Integer = 1 To UBound(regTableSection)
            If regTableSection(index)(gcRegBundle) <> "" Then
               If first = False Then
                  ReDim Preserve f_regArray(UBound(f_regArray) + 1)
                  f_regArray(UBound(f_regArray)) = New regRegister(tableRegister, gbRegMap, myRegMap)
                  If f_regArray(UBound(f_regArray)).isPollable Then f_numPollRegisters += 1
                  f_numRegisters += 1
               Else
                  first = False
               End If
               ReDim Preserve tableRegister(0)
               tableRegister(0) = regTableSection(index)
            Else
               ReDim Preserve tableRegister(UBound(tableRegister) + 1)
               tableRegister(UBound(tableRegister)) = regTableSection(index)
            End If
         Next


         ' tableRegister stays Nothing when the heading has no rows under it. The title is then
         ' hidden and no register is added.
         If tableRegister Is Nothing Then
            f_nameLabel.Visible = False
         Else
            ReDim Preserve f_regArray(UBound(f_regArray) + 1)
            f_regArray(UBound(f_regArray)) = New regRegister(tableRegister, gbRegMap, myRegMap)
            f_numRegisters += 1
            If f_regArray(UBound(f_regArray)).isPollable Then f_numPollRegisters += 1
         End If

         ' Puts the title behind the register controls wherever they overlap.
         f_nameLabel.SendToBack()

      End Sub

      ''' <summary>
      ''' Skips non-pollable registers; pollRegMap depends on this same filter and order when it
      ''' pops replies.
      ''' </summary>
      Public Function getReadString() As String
         Dim readString As String = ""

         For Each aReg As regRegister In f_regArray
            If aReg.isPollable Then readString &= aReg.getReadString()
         Next

         Return readString

      End Function

      Public Function getWriteString() As String
         Dim writeString As String = ""

         For Each aReg As regRegister In f_regArray
            writeString &= aReg.getWriteString()
         Next

         Return writeString

      End Function

      ''' <summary>
      ''' regIndex is a position in f_regArray, not a register address.
      ''' </summary>
      Public Sub storeReadResult(readData As Byte, regIndex As Integer)
         f_regArray(regIndex).storeReadResult(readData)

      End Sub

      Public Function isPollable(ByRef regIndex As Integer) As Boolean
         Return f_regArray(regIndex).isPollable

      End Function

   End Class

   ' regRegister class -- one instance for each register listed in the FAT.
   ' Class includes one sub-class for each bit or group of bits in the register.
   ' Repeat for 8 registers listed in the FAT.

   Public Class regRegister
      Friend f_regMap As regMap
      Private f_gbRegMap As GroupBox
      ''' <summary>
      ''' Address as hex text from cleanHex. It is turned back into a number with Val("&amp;H" &amp;
      ''' f_Addr) when commands are built and when fields are created.
      ''' </summary>
      Private f_Addr As String
      Friend f_Name As String
      ''' <summary>
      ''' Register type from the header row. R/C keeps the register out of polling, and this type is
      ''' also given to the reserved fields that fill gaps.
      ''' </summary>
      Private f_rwType As String
      Friend f_fieldArray As regField() = New regField(-1) {}             ' One regField object for each bit or group of bits in the register
      Protected f_lastReadValue As Byte
      ''' <summary>
      ''' The byte the next write sends. It is replaced by each polled value while no write is
      ''' pending, and changed one bit range at a time through setWriteBits.
      ''' </summary>
      Protected f_lastWriteValue As Byte
      ''' <summary>
      ''' Set by setWriteBits and cleared by getWriteString. While it is set, polled values are not
      ''' applied, so a queued edit is not overwritten before it is sent.
      ''' </summary>
      Protected f_requestWrite As Boolean
      Private f_addrLabel As Label
      Private f_nameLabel As Label

      ' Constructor for regRegister class -- Passed strings describing columns in register
      ' Example: FAT, I2C Decimal Address, I2C Hex Address, Word/Byte, Bits, Label, Reset, R/W, Description
      Public Sub New(ByRef regTable()() As String, ByRef gbRegMap As GroupBox, ByRef myRegMap As regMap)
         ' regTable(0) is the register row with the address and name; the later rows are its
         ' fields, listed from the most significant bit down. firstBit holds the highest bit not
         ' yet covered, starting at 7.
         Dim first As Boolean = True
         Dim firstBit As Integer = 7

         f_regMap = myRegMap
         f_gbRegMap = gbRegMap
         ' Each register starts a new row at its column's left edge.
         f_regMap.resetLocX(regTable(0)(gcRegColumn))
         f_regMap.incrementLocY()
         For index As Integer = 0 To UBound(regTable)
            If first Then
               first = False

               ' The address comes from the gcRegMpbaddr column and the register type from
               ' gcRegSmbrw.
               f_Addr = cleanHex(regTable(index)(gcRegMpbaddr))
               f_Name = regTable(index)(gcRegName)
               f_rwType = regTable(index)(gcRegSmbrw)
               f_lastReadValue = &H0

               f_addrLabel = New Label
               With f_addrLabel
                  .Text = f_Addr
                  .Size = New Size(gcRegAddrWidth, gcRegDescHeight)
                  .AutoSize = False
                  .BackColor = gcColorLabels
                  .ForeColor = gcColorLabelText
                  .BorderStyle = BorderStyle.FixedSingle
                  .TextAlign = ContentAlignment.MiddleCenter
                  .Location = New Point(f_regMap.locX, f_regMap.locY)
                  ' The cursor moves by the width minus one, so the name label overlaps the
                  ' address label's border.
                  f_regMap.incrementLocXSpecial(gcRegAddrWidth - 1)
                  .Scale(f_regMap.scaleF)
               End With
               gbRegMap.Controls.Add(f_addrLabel)
               f_addrLabel.BringToFront()
               ' Clicking the address opens the register query dialog through addrLabel_Click.
               AddHandler f_addrLabel.Click, AddressOf addrLabel_Click

               f_nameLabel = New Label
               With f_nameLabel
                  .Text = f_Name
                  If f_regMap.f_isAux Then .Size = New Size(gcRegAuxNameWidth, gcRegDescHeight) Else .Size = New Size(gcRegNameWidth, gcRegDescHeight)
                  .AutoSize = False
                  .BackColor = gcColorLabels
                  .ForeColor = gcColorLabelText
                  .BorderStyle = BorderStyle.FixedSingle
                  .TextAlign = ContentAlignment.MiddleLeft
                  .Location = New Point(f_regMap.locX, f_regMap.locY)
                  .Scale(f_regMap.scaleF)
               End With
               ' Advances 47 or 95 pixels, matching the name label width chosen above.
               If f_regMap.f_isAux Then f_regMap.incrementLocXSpecial(gcRegAuxNameWidth - 1) Else f_regMap.incrementLocXSpecial(gcRegNameWidth - 1)

               gbRegMap.Controls.Add(f_nameLabel)
               f_nameLabel.BringToFront()

            Else
               ' A gap above this field's MSB becomes a reserved field. For example, after a 7:6
               ' field firstBit is 5, so a next field at 3:0 first creates a reserved field at
               ' 5:4.
               If firstBit > regTable(index)(gcRegMsbit) Then
                  ReDim Preserve f_fieldArray(UBound(f_fieldArray) + 1)
                  f_fieldArray(UBound(f_fieldArray)) = New regField(firstBit, regTable(index)(gcRegMsbit) + 1, Val("&H" & f_Addr), f_rwType, "reserved", "reserved", gbRegMap, Me)
               End If
               ReDim Preserve f_fieldArray(UBound(f_fieldArray) + 1)
               ' Each field row supplies its own bits, type, name and tool-tip text.
               f_fieldArray(UBound(f_fieldArray)) = New regField(regTable(index)(gcRegMsbit), regTable(index)(gcRegLsbit), Val("&H" & f_Addr), regTable(index)(gcRegSmbrw), regTable(index)(gcRegName), regTable(index)(gcRegSdesc), gbRegMap, Me)
               ' The next expected bit is just below this field's LSB, and it becomes -1 once bit
               ' 0 is covered.
               firstBit = regTable(index)(gcRegLsbit) - 1

            End If

         Next

         ' Any bits left below the last field become one reserved field down to bit 0. If the last
         ' field is 7:4, firstBit is 3 and a reserved 3:0 is added. With rows in descending order
         ' the fields therefore cover bits 7 to 0.
         If firstBit > -1 Then
            ReDim Preserve f_fieldArray(UBound(f_fieldArray) + 1)
            f_fieldArray(UBound(f_fieldArray)) = New regField(firstBit, 0, Val("&H" & f_Addr), regTable(0)(gcRegSmbrw), "reserved", "reserved", gbRegMap, Me)
         End If

      End Sub

      ''' <summary>
      ''' Runs only when the main form's bScanControl text is not Connect. It reads the register
      ''' directly with registerRead, using the device address held in cbI2CAddress.Tag. It then
      ''' opens regQuery modally with the address filled in and the value read placed in both the
      ''' read box and the write box.
      ''' </summary>
      Public Sub addrLabel_Click(sender As Object, e As EventArgs)
         If OBDEREN9101p1.bScanControl.Text <> "Connect" Then
            Dim readValue As Byte

            With CType(sender, Label)
               regQuery.tbI2CAddress.Text = .Text
               readValue = registerRead(OBDEREN9101p1.cbI2CAddress.Tag, Val("&H" & .Text))
               regQuery.tbI2CRdData.Text = twoNibbleHex(readValue)
               regQuery.tbI2CWrData.Text = twoNibbleHex(readValue)
               regQuery.tbI2CWrData.Focus()
               regQuery.ShowDialog()
            End With
         End If

      End Sub


      Public Sub setVisible(visibility As Boolean)
         f_addrLabel.Visible = visibility
         f_nameLabel.Visible = visibility
         For Each aField As regField In f_fieldArray
            aField.setVisible(visibility)
         Next
      End Sub


      Public Sub setEnable(enabled As Boolean)
         For Each aField As regField In f_fieldArray
            aField.setEnable(enabled)
         Next
      End Sub


      ''' <summary>
      ''' Merges a field value into the pending write byte and flags the register, and does nothing
      ''' during a poll. value must already fit in MSBit..LSBit, since it is shifted and ORed in
      ''' without a mask. Example: with a pending byte of FFh and value 2 at bits 5:4, clearing bits
      ''' 5 and 4 gives CFh, and ORing in 2 &lt;&lt; 4 = 20h gives EFh.
      ''' </summary>
      Public Sub setWriteBits(value As Byte, MSBit As Byte, LSBit As Byte)
         Dim index As Byte

         If f_regMap.pollInProgress Then Return

         value = CByte(value << LSBit) ' Shift the bits to the correct location
         For index = LSBit To MSBit
            f_lastWriteValue = f_lastWriteValue And Not CByte((1 << index))
         Next
         f_lastWriteValue = f_lastWriteValue Or value
         f_requestWrite = True

      End Sub

      ''' <summary>
      ''' R/C registers are left out of polling; every other type is polled.
      ''' </summary>
      Public Function isPollable() As String
         If f_rwType = "R/C" Then
            Return False
         Else
            Return True
         End If

      End Function

      ' Return the SMBUS string to read the register
      Public Function getReadString() As String
         ' The device address comes from cbI2CAddress.Tag on the main form, and the register
         ' address is f_Addr parsed as hex.
         Return addRegisterReadString(OBDEREN9101p1.cbI2CAddress.Tag, Val("&H" & f_Addr))
      End Function

      ' Store readData (read from the register)
      Public Sub storeReadResult(readData As Byte)
         If f_Addr = "12" Then f_Addr = f_Addr
         ' A pending write blocks the update, so an edit queued since the last write survives the
         ' poll. Otherwise each field shows its bits, and the pending byte becomes the value read,
         ' so the next edit changes only its own bits of the hardware value.
         If f_requestWrite Then Return
         For Each aField As regField In f_fieldArray
            aField.storeReadResult(readData)
         Next
         f_lastWriteValue = readData
      End Sub

      ' Return the SMBUS string to write the register
      Public Function getWriteString() As String
         ' Returns one write command and clears the request, so each queued change is sent once.
         If f_requestWrite Then
            f_requestWrite = False
            Return addRegisterWriteString(OBDEREN9101p1.cbI2CAddress.Tag, Val("&H" & f_Addr), f_lastWriteValue)
         End If

         Return ""

      End Function

      Public Function isMatch(address As Byte) As Boolean
         If f_Addr = twoNibbleHex(address) Then Return True
         Return False
      End Function

   End Class

   ' regField class -- one instance of this class for each block of bits in a register listed in 
   ' the FAT.
   Public Class regField
      Friend f_Msb As Byte                             ' Most significant bit of the field
      Friend f_Lsb As Byte                             ' Least significant bit of the field
      Friend f_addr As Byte                            ' Address of register containing this field
      Friend f_rwType As String                        ' R/O, R/W, W/C, etc
      Friend f_Name As String
      Friend f_Description As String
      ''' <summary>
      ''' Display control chosen in the constructor; storeReadResult dispatches on its runtime type.
      ''' </summary>
      Friend f_Control As Control
      ''' <summary>
      ''' Field value aligned so that its LSB is bit 0, kept current by the controls.
      ''' </summary>
      Friend f_Value As Byte
      Private f_Parent As regRegister
      ''' <summary>
      ''' Optional hooks set from outside. regFieldButton calls setValueHook when its value changes,
      ''' and regFieldComboBox.SetValue uses it to map a raw value to a list index. setIndexHook
      ''' maps an index back to a value, and TextMapperHook formats button text.
      ''' </summary>
      Public f_setValueHook As setValueDelegate
      Public f_setIndexHook As setIndexDelegate
      Public f_TextMapperHook As TextMapperDelegate

      Public Delegate Function TextMapperDelegate(name As String, value As Byte) As String
      Public Delegate Function setIndexDelegate(name As String, index As Integer) As Byte
      Public Delegate Function setValueDelegate(name As String, readData As Byte) As Integer

      Public Sub New(msb As Byte, lsb As Byte, addr As Byte, rwType As String, fieldName As String, Description As String, ByRef gbRegMap As GroupBox, ByRef parent As regRegister)
         f_Parent = parent
         f_Msb = msb
         f_Lsb = lsb
         f_rwType = rwType
         f_Name = fieldName
         f_Value = 0
         f_addr = addr
         f_Description = Description

         ' Reserved names get a reserved cell. One bit, or any multi-bit field typed RO, gets a
         ' button. Fields wider than 4 bits get a scroll bar, combo box or text box according to
         ' the name, and fields of 2 to 4 bits get a combo box. A writable 7:2 field named cut is
         ' 6 bits wide and gets the 0..63 current scroll bar.
         If fieldName = "reserved" Then
            f_Control = New regFieldReserved(f_Parent, Me)
         Else
            If msb = lsb Then
               f_Control = New regFieldButton(f_Parent, Me)
            ElseIf rwType = "RO" Then
               f_Control = New regFieldButton(f_Parent, Me)
            ElseIf (msb - lsb) > 3 Then
               If fieldName = "cut" Then
                  f_Control = New regFieldIcutScrollBar(f_Parent, Me)
                  With CType(f_Control, regFieldIcutScrollBar)
                     ' The control constructors only create their companion labels, so they are
                     ' added to the GroupBox here. The value label goes to the front and the
                     ' framed label to the back, so the scroll bar sits inside the frame.
                     gbRegMap.Controls.Add(.f_ValueLabel)
                     .f_ValueLabel.BringToFront()
                     gbRegMap.Controls.Add(.f_FullLabel)
                     .f_FullLabel.SendToBack()
                  End With
               ElseIf fieldName.StartsWith("lim") Then
                  f_Control = New regFieldComboBox(f_Parent, Me)

                  With CType(f_Control, regFieldComboBox)
                     gbRegMap.Controls.Add(.f_label)
                     .f_label.BringToFront()
                  End With
               ElseIf fieldName.Contains("pol") Then
                  f_Control = New regFieldPoliceScrollBar(f_Parent, Me)
                  With CType(f_Control, regFieldPoliceScrollBar)
                     gbRegMap.Controls.Add(.f_ValueLabel)
                     .f_ValueLabel.BringToFront()
                     gbRegMap.Controls.Add(.f_FullLabel)
                     .f_FullLabel.SendToBack()
                  End With
               Else
                  f_Control = New regFieldTextBox(f_Parent, Me)
               End If
            Else
               f_Control = New regFieldComboBox(f_Parent, Me)

               With CType(f_Control, regFieldComboBox)
                  gbRegMap.Controls.Add(.f_label)
                  .f_label.BringToFront()
               End With

            End If
         End If

         ' The control is added last and brought to the front above its companion labels. Its tool
         ' tip is the field description.
         gbRegMap.Controls.Add(f_Control)
         f_Control.BringToFront()
         f_Parent.f_regMap.f_toolTip.SetToolTip(f_Control, Description)
      End Sub

      Public Sub setVisible(visibility As Boolean)
         f_Control.Visible = visibility
      End Sub

      Public Sub setVisibleDesc(visibility As Boolean)
      End Sub

      ''' <summary>
      ''' Fields whose names start with rdis stay disabled whenever the selected cbI2CAddress entry
      ''' ends with 4259, whatever enabled is.
      ''' </summary>
      Public Sub setEnable(enabled As Boolean)
         If f_Name.StartsWith("rdis") Then
            If OBDEREN9101p1.cbI2CAddress.SelectedItem <> Nothing AndAlso OBDEREN9101p1.cbI2CAddress.SelectedItem.ToString.EndsWith("4259") Then
               f_Control.Enabled = False
            Else
               f_Control.Enabled = enabled
            End If
         Else
            f_Control.Enabled = enabled
         End If
      End Sub

      Public Sub storeReadResult(readData As Byte)
         If f_Name = "legen" Then readData = readData
         If f_Name = "reserved" Then Return

         ' Buttons, combo boxes and both scroll bars get the field's bits of readData through
         ' getBitsByLMsb. Text box fields are not refreshed here.
         If TypeOf f_Control Is regFieldButton Then
            CType(f_Control, regFieldButton).SetValue(getBitsByLMsb(readData, f_Lsb, f_Msb))

         ElseIf TypeOf f_Control Is regFieldComboBox Then
            CType(f_Control, regFieldComboBox).SetValue(getBitsByLMsb(readData, f_Lsb, f_Msb))

         ElseIf TypeOf f_Control Is regFieldIcutScrollBar Then
            CType(f_Control, regFieldIcutScrollBar).SetValue(getBitsByLMsb(readData, f_Lsb, f_Msb))

         ElseIf TypeOf f_Control Is regFieldPoliceScrollBar Then
            CType(f_Control, regFieldPoliceScrollBar).SetValue(getBitsByLMsb(readData, f_Lsb, f_Msb))

         End If


      End Sub

      ''' <summary>
      ''' True when the address matches and bit lies within LSB..MSB; for example, a 5:4 field
      ''' matches bits 5 and 4 of its register.
      ''' </summary>
      Public Function isMatch(address As Byte, bit As Byte) As Boolean
         If f_addr = address And f_Msb >= bit And bit >= f_Lsb Then
            Return True
         Else
            Return False

         End If

      End Function
   End Class

   ' To display a single bit or a group of bits, a variety of classes derived from Label, ComboBox, 
   ' HScrollBar, etc objects are used.  Each corresponds to an object created by the way-back 
   ' GUI designer previously used for these GUIs.  The SetValue functions are passed a value 
   ' described as follows:
   '   regFieldIcutScrollBar -- value between 0 and 63
   '   regFieldPoliceScrollBar -- value between 0 and 255

   ' regFieldButton class -- A single bit field that looks like a button.
   ' Called GB_Ind in the OBDEREN9101-1 GUI.
   Public Class regFieldButton
      Inherits Label
      Public f_regField As regField
      Public f_regRegister As regRegister

      Public Sub New(ByRef aRegRegister As regRegister, ByRef aRegField As regField)
         Dim MSBit = aRegField.f_Msb
         Dim LSBit = aRegField.f_Lsb
         f_regRegister = aRegRegister
         f_regField = aRegField
         MyBase.Text = f_regField.f_Name
         ' The width rule gives 53 pixels for one bit and 105 for two.
         Me.Size = New Size(gcRegBitWidth * (MSBit - LSBit + 1) - (MSBit - LSBit), gcRegDescHeight)
         MyBase.TextAlign = ContentAlignment.MiddleCenter
         MyBase.BorderStyle = BorderStyle.FixedSingle
         Me.Location = New Point(f_regRegister.f_regMap.locX, f_regRegister.f_regMap.locY)
         Me.Scale(f_regRegister.f_regMap.scaleF)
         ' The cursor moves after placement, ready for the next field of the same register.
         f_regRegister.f_regMap.incrementLocX(MSBit - LSBit + 1)

         ' Read-only buttons get no click or enabled-change handler, so they cannot be toggled and
         ' keep their colours.
         If f_regField.f_rwType = "RO" Then
            Me.BackColor = gcColorRoCntlClr
         Else
            Me.BackColor = gcColorRwCntlClr
            AddHandler MyBase.Click, AddressOf regFieldButton_Click
            AddHandler MyBase.EnabledChanged, AddressOf regFieldButton_EnabledChanged
         End If

      End Sub

      Public Sub SetValue(value As Byte)
         ' Updates colour and text from value. When the value differs from f_Value it also queues
         ' the write and calls setValueHook. It is called both by polling, where setWriteBits does
         ' nothing, and by clicks.
         Dim changed As Boolean = False

         If f_regField.f_Name.StartsWith("hpen") Then value = value
         ' Colours apply only to single-bit buttons. Set read-only bits in statpwr or fltevn use
         ' the alarm colour and other set read-only bits dark grey. Set writable bits are steel
         ' blue when enabled and dark grey when disabled.
         If f_regField.f_Msb = f_regField.f_Lsb Then
            ' The Byte converts to False only for 0.
            If value Then
               Me.ForeColor = gcColorRwTextSet
               If f_regField.f_rwType = "RO" And (f_regRegister.f_Name = "statpwr" Or f_regRegister.f_Name = "fltevn") Then
                  Me.BackColor = gcColorRwAlarmSet
               ElseIf f_regField.f_rwType = "RO" Then
                  Me.BackColor = gcColorRoCntlSet
               ElseIf Me.Enabled Then
                  Me.BackColor = gcColorRwCntlSet
               Else
                  Me.BackColor = gcColorRoCntlSet

               End If

            Else
               Me.ForeColor = gcColorRwTextClr
               If f_regField.f_rwType = "RO" Then
                  Me.BackColor = gcColorRoCntlClr
               ElseIf Me.Enabled Then
                  Me.BackColor = gcColorRwCntlClr
               Else
                  Me.BackColor = gcColorRoCntlClr

               End If
            End If
         End If

         If f_regField.f_Value <> value Then changed = True
         f_regField.f_Value = value

         If f_regField.f_TextMapperHook IsNot Nothing Then
            MyBase.Text = f_regField.f_TextMapperHook(f_regField.f_Name, value)
         ElseIf f_regField.f_Msb - f_regField.f_Lsb >= 4 Then
            MyBase.Text = f_regField.f_Name & " = " & twoNibbleHex(value) & "h"
         ElseIf f_regField.f_Msb <> f_regField.f_Lsb Then
            MyBase.Text = f_regField.f_Name & " = " & oneNibbleHex(value) & "h"
         End If

         If f_regField.f_Name = "rdis1" Then value = value
         ' The write and the hook run only on an actual change, so reading the same value again
         ' queues nothing.
         If changed Then
            f_regRegister.setWriteBits(value, f_regField.f_Msb, f_regField.f_Lsb)
            If f_regField.f_setValueHook IsNot Nothing Then f_regField.f_setValueHook(f_regField.f_Name, value)
         End If
      End Sub

      ''' <summary>
      ''' Toggles between 0 and 1 through SetValue, which queues the write.
      ''' </summary>
      Public Sub regFieldButton_Click(sender As Object, e As EventArgs)
         If f_regField.f_rwType <> "RO" Then
            If f_regField.f_Value = 1 Then
               SetValue(0)
            Else
               SetValue(1)
            End If
         End If
         ' On the main map, focus then moves to the main form's pbLedOff control.
         If f_regRegister.f_regMap.f_isAux = False Then OBDEREN9101p1.pbLedOff.Focus()
      End Sub

      Public Sub regFieldButton_EnabledChanged(sender As Object, e As EventArgs)
         ' Resets to the cleared colours whatever the bit value; the next SetValue repaints a set
         ' bit.
         If Me.Enabled Then Me.BackColor = gcColorRwCntlClr Else Me.BackColor = gcColorRoCntlClr
      End Sub

   End Class

   ' fieldTextBox class -- Used when a group of bits in a register is too wide for a combo box.
   ' Value is entered in hex.
   Public Class regFieldTextBox
      Inherits TextBox

      Public f_regField As regField
      Public f_regRegister As regRegister

      Public Sub New(ByRef aRegRegister As regRegister, ByRef aRegField As regField)
         Dim MSBit = aRegField.f_Msb
         Dim LSBit = aRegField.f_Lsb
         f_regRegister = aRegRegister
         f_regField = aRegField
         ' The initial text shows the width as [n-1:0], so a 6-bit field reads name[5:0]= 00h.
         MyBase.Text = f_regField.f_Name & "[" & CByte(MSBit - LSBit) & ":0]= 00h"
         MyBase.TextAlign = HorizontalAlignment.Center
         ' Text boxes are 53*n + 6*(n-1) pixels wide, which is 348 for a 6-bit field, while the
         ' cursor still advances 52*n.
         Me.Size = New Size(gcRegBitWidth * (MSBit - LSBit + 1) + 6 * (MSBit - LSBit), gcRegDescHeight)
         Me.Location = New Point(f_regRegister.f_regMap.locX, f_regRegister.f_regMap.locY)
         Me.Scale(f_regRegister.f_regMap.scaleF)
         f_regRegister.f_regMap.incrementLocX(MSBit - LSBit + 1)

         AddHandler MyBase.Enter, AddressOf regFieldTextBox_Enter
         AddHandler MyBase.Leave, AddressOf regFieldTextBox_Leave
         AddHandler MyBase.EnabledChanged, AddressOf regFieldTextBox_EnabledChanged

      End Sub

      Public Sub regFieldTextBox_EnabledChanged(sender As Object, e As EventArgs)
         If Me.Enabled Then Me.BackColor = gcColorRwRsvd Else Me.BackColor = gcColorRoRsvd
      End Sub

      ''' <summary>
      ''' On entry the box shows only the two-digit hex value, ready for editing.
      ''' </summary>
      Public Sub regFieldTextBox_Enter(sender As Object, e As EventArgs)
         With CType(sender, regFieldTextBox)
            .Text = twoNibbleHex(.f_regField.f_Value)
         End With
      End Sub

      ''' <summary>
      ''' On leaving, the text is parsed and queued for non-RO fields, and the display text is
      ''' rebuilt.
      ''' </summary>
      Public Sub regFieldTextBox_Leave(sender As Object, e As EventArgs)
         With CType(sender, regFieldTextBox)
            If .f_regField.f_rwType <> "RO" Then
               ' The text is parsed as hex with Val, and text with no valid hex digits gives 0. Only
               ' the field's own low bits are kept, so 1FF in a 4-bit field gives F.
               Dim fieldMask As Long = (1 << (.f_regField.f_Msb - .f_regField.f_Lsb + 1)) - 1
               Dim typedValue As Long = CLng(Val("&H" & .Text)) And fieldMask
               If .f_regField.f_Value <> typedValue Then
                  .f_regField.f_Value = typedValue
                  .f_regRegister.setWriteBits(.f_regField.f_Value, .f_regField.f_Msb, .f_regField.f_Lsb)

               End If
            End If
            ' Redisplays the field as, for example, name[5:0] = 1Fh, for RO fields and unchanged
            ' values as well.
            .Text = .f_regField.f_Name & "[" & CByte(.f_regField.f_Msb - .f_regField.f_Lsb) & ":0] = " & twoNibbleHex(.f_regField.f_Value) & "h"
         End With
      End Sub

   End Class

   ' regFieldReserved class -- Used when a field is reserved.  Looks like a button.
   Public Class regFieldReserved
      Inherits Label

      Public f_regField As regField
      Public f_regRegister As regRegister

      Public Sub New(ByRef aRegRegister As regRegister, ByRef aRegField As regField)
         f_regRegister = aRegRegister
         f_regField = aRegField
         MyBase.Text = f_regField.f_Name
         ' Same width rule as buttons. Reserved cells hold no value, and storeReadResult skips
         ' them.
         Me.Size = New Size(gcRegBitWidth * (f_regField.f_Msb - f_regField.f_Lsb + 1) - (f_regField.f_Msb - f_regField.f_Lsb), gcRegDescHeight)
         MyBase.TextAlign = ContentAlignment.MiddleCenter
         MyBase.BorderStyle = BorderStyle.FixedSingle
         Me.Location = New Point(f_regRegister.f_regMap.locX, f_regRegister.f_regMap.locY)
         Me.Scale(f_regRegister.f_regMap.scaleF)
         f_regRegister.f_regMap.incrementLocX(f_regField.f_Msb - f_regField.f_Lsb + 1)
         ' The colour follows the register type given to the reserved field.
         If f_regField.f_rwType = "RO" Then
            Me.BackColor = gcColorRoRsvd
         Else
            Me.BackColor = gcColorRwRsvd
            AddHandler MyBase.EnabledChanged, AddressOf regFieldReserved_EnabledChanged

         End If
      End Sub

      Public Sub regFieldReserved_EnabledChanged(sender As Object, e As EventArgs)
         If Me.Enabled Then Me.BackColor = gcColorRwRsvd Else Me.BackColor = gcColorRoRsvd
      End Sub
   End Class

   ' regFieldIcutScrollBar class -- Implements horizontal scroll bar class with a text box used for
   ' cLoad readback and another text box to display expected current. Called GB_HS_IOut in OBDEREN9101-1 
   Public Class regFieldIcutScrollBar
      Inherits HScrollBar

      Friend f_regField As regField
      Friend f_regRegister As regRegister

      ''' <summary>
      ''' Two companion labels: a small one showing the raw hex value at the left of the cell, and a
      ''' framed one as wide as the field showing the computed current. regField adds both to the
      ''' GroupBox.
      ''' </summary>
      Friend f_ValueLabel As New Label
      Friend f_FullLabel As New Label

      Public Sub New(ByRef aRegRegister As regRegister, ByRef aRegField As regField)
         f_regRegister = aRegRegister
         f_regField = aRegField

         f_ValueLabel.Text = "??"
         f_ValueLabel.TextAlign = ContentAlignment.MiddleCenter
         ' Placed one pixel in from the cell corner, inside the framed label's border.
         f_ValueLabel.Size = New Size(gcRegAddrWidth, 15)
         f_ValueLabel.Location = New Point(f_regRegister.f_regMap.locX + 1, f_regRegister.f_regMap.locY + 1)
         f_ValueLabel.Scale(f_regRegister.f_regMap.scaleF)
         f_ValueLabel.BackColor = gcColorRwCntlClr
         f_regRegister.f_regMap.f_toolTip.SetToolTip(f_ValueLabel, f_regField.f_Description)

         f_FullLabel.Text = "iCUT = ????ma"
         f_FullLabel.TextAlign = ContentAlignment.MiddleRight
         f_FullLabel.Size = New Size(gcRegBitWidth * (f_regField.f_Msb - f_regField.f_Lsb + 1) - (f_regField.f_Msb - f_regField.f_Lsb), gcRegDescHeight)
         f_FullLabel.Location = New Point(f_regRegister.f_regMap.locX, f_regRegister.f_regMap.locY)
         f_FullLabel.Scale(f_regRegister.f_regMap.scaleF)
         f_FullLabel.BorderStyle = BorderStyle.FixedSingle
         f_FullLabel.BackColor = gcColorRwCntlClr
         f_regRegister.f_regMap.f_toolTip.SetToolTip(f_FullLabel, f_regField.f_Description)

         MyBase.Size = New Size(gcRegHScrollWidth, gcRegHScrollHeight)
         ' The bar sits 30 pixels in from the left and 2 down, to the right of the value label.
         MyBase.Location = New Point(f_regRegister.f_regMap.locX + gcRegHScrollOffsetX, f_regRegister.f_regMap.locY + gcRegHScrollOffsetY)
         Me.Scale(f_regRegister.f_regMap.scaleF)
         MyBase.SmallChange = 1
         MyBase.LargeChange = 1
         ' With Maximum 63 and LargeChange 1, every position from 0 to 63 can be reached by
         ' scrolling. SetValue outside that range throws from the Value setter.
         MyBase.Maximum = &H3F

         AddHandler MyBase.Scroll, AddressOf regFieldIcutScrollBar_Scroll
         AddHandler MyBase.EnabledChanged, AddressOf regFieldIcutScrollBar_EnabledChanged

      End Sub


      Public Sub SetValue(newValue As Byte)
         Dim integerIcut As Integer
         Dim currentRegisterAddr = f_regField.f_addr
         Dim icutMultiplier As Double = 18.75
         ' The current per step depends on the bit 7 and bit 6 fields of the same register. These
         ' fields must exist, or the lookups return Nothing.
         Dim IR0regfield As regField = f_regRegister.f_regMap.lookupRegField(currentRegisterAddr, 7)
         Dim IR1regfield As regField = f_regRegister.f_regMap.lookupRegField(currentRegisterAddr, 6)

         ' Bit 7 set gives 37.5 mA per step, otherwise 18.75, and bit 6 set halves it. Value 32
         ' with only bit 7 set gives 1200 mA, and with both set 600 mA. During a poll, fields are
         ' refreshed from bit 7 down, so both already hold the new reading here.
         If IR0regfield.f_Value = 1 Then icutMultiplier = 37.5 Else icutMultiplier = 18.75
         If IR1regfield.f_Value = 1 Then icutMultiplier = icutMultiplier / 2.0
         MyBase.Value = newValue
         ' The product is converted to Integer, so 3 * 9.375 = 28.125 shows as 28.
         integerIcut = newValue * icutMultiplier
         f_ValueLabel.Text = twoNibbleHex(newValue)
         f_FullLabel.Text = "iCUT = " & integerIcut & "ma"
         f_regField.f_Value = newValue
         ' Queues the value every time; during a poll setWriteBits ignores it.
         f_regRegister.setWriteBits(newValue, f_regField.f_Msb, f_regField.f_Lsb)

      End Sub

      ''' <summary>
      ''' Same current calculation for a user scroll, using the bar's current Value instead of a
      ''' read result.
      ''' </summary>
      Public Sub regFieldIcutScrollBar_Scroll(sender As Object, e As ScrollEventArgs)
         Dim integerIcut As Integer
         Dim currentRegisterAddr = f_regField.f_addr
         With CType(sender, regFieldIcutScrollBar)

            Dim icutMultiplier As Double = 18.75
            Dim IR0regfield As regField = f_regRegister.f_regMap.lookupRegField(currentRegisterAddr, 7)
            Dim IR1regfield As regField = f_regRegister.f_regMap.lookupRegField(currentRegisterAddr, 6)

            If IR0regfield.f_Value = 1 Then icutMultiplier = 37.5 Else icutMultiplier = 18.75
            If IR1regfield.f_Value = 1 Then icutMultiplier = icutMultiplier / 2.0
            integerIcut = .Value * icutMultiplier
            .f_ValueLabel.Text = twoNibbleHex(.Value)
            .f_FullLabel.Text = "iCUT = " & integerIcut & "ma"
            .f_regField.f_Value = .Value
            .f_regRegister.setWriteBits(CByte(.Value), .f_regField.f_Msb, .f_regField.f_Lsb)
         End With
      End Sub

      ''' <summary>
      ''' Both labels follow the bar's enabled state and switch between the writable and read-only
      ''' clear colours.
      ''' </summary>
      Public Sub regFieldIcutScrollBar_EnabledChanged(sender As Object, e As EventArgs)
         With CType(sender, regFieldIcutScrollBar)
            .f_ValueLabel.Enabled = .Enabled
            .f_FullLabel.Enabled = .Enabled
            If .Enabled Then
               .f_ValueLabel.BackColor = gcColorRwCntlClr
               .f_FullLabel.BackColor = gcColorRwCntlClr
            Else
               .f_ValueLabel.BackColor = gcColorRoCntlClr
               .f_FullLabel.BackColor = gcColorRoCntlClr
            End If


         End With

      End Sub
   End Class

   ' regFieldPoliceScrollBar  class Implements horizontal scroll bar class with a text box used for
   ' police level readback and another text box to display expected police level. 
   ' Called GB_HS_polXXXX in OBDEREN9101-1 
   Public Class regFieldPoliceScrollBar
      Inherits HScrollBar

      Friend f_regField As regField
      Friend f_regRegister As regRegister

      Friend f_ValueLabel As New Label
      Friend f_FullLabel As New Label


      Public Sub New(ByRef aRegRegister As regRegister, ByRef aRegField As regField)
         f_regRegister = aRegRegister
         f_regField = aRegField

         f_ValueLabel.Text = "??"
         f_ValueLabel.TextAlign = ContentAlignment.MiddleCenter
         f_ValueLabel.Size = New Size(gcRegAddrWidth, 15)
         f_ValueLabel.Location = New Point(f_regRegister.f_regMap.locX + 1, f_regRegister.f_regMap.locY + 1)
         f_ValueLabel.Scale(f_regRegister.f_regMap.scaleF)
         f_ValueLabel.BackColor = gcColorRwCntlClr
         f_regRegister.f_regMap.f_toolTip.SetToolTip(f_ValueLabel, f_regField.f_Description)

         f_FullLabel.Text = f_regField.f_Name & " = ????ma"
         f_FullLabel.TextAlign = ContentAlignment.MiddleRight
         f_FullLabel.Size = New Size(gcRegBitWidth * (f_regField.f_Msb - f_regField.f_Lsb + 1) - (f_regField.f_Msb - f_regField.f_Lsb), gcRegDescHeight)
         f_FullLabel.Location = New Point(f_regRegister.f_regMap.locX, f_regRegister.f_regMap.locY)
         f_FullLabel.Scale(f_regRegister.f_regMap.scaleF)
         f_FullLabel.BorderStyle = BorderStyle.FixedSingle
         f_FullLabel.BackColor = gcColorRwCntlClr
         f_regRegister.f_regMap.f_toolTip.SetToolTip(f_FullLabel, f_regField.f_Description)

         ' 250 pixels wide, 50 more than the current scroll bar.
         MyBase.Size = New Size(gcRegHScrollPoliceWidth, gcRegHScrollHeight)
         MyBase.Location = New Point(f_regRegister.f_regMap.locX + gcRegHScrollOffsetX, f_regRegister.f_regMap.locY + gcRegHScrollOffsetY)
         Me.Scale(f_regRegister.f_regMap.scaleF)
         MyBase.SmallChange = 1
         MyBase.LargeChange = 1
         ' Covers the full byte range, 0 to 255.
         MyBase.Maximum = &HFF

         AddHandler MyBase.Scroll, AddressOf regFieldPoliceScrollBar_Scroll
         AddHandler MyBase.EnabledChanged, AddressOf regFieldPoliceScrollBar_EnabledChanged

      End Sub

      Public Sub SetValue(newValue As Byte)
         Dim integerCurrentLimit As Integer

         MyBase.Value = newValue
         ' Each step is 5000/320 = 15.625 mA, so 64 gives 1000 mA and 255 gives 3984.375, which is
         ' shown as 3984.
         integerCurrentLimit = newValue * (5000 / 320)
         f_ValueLabel.Text = twoNibbleHex(newValue)
         f_FullLabel.Text = f_regField.f_Name & " = " & integerCurrentLimit & "ma"
         f_regField.f_Value = newValue
         f_regRegister.setWriteBits(newValue, f_regField.f_Msb, f_regField.f_Lsb)

      End Sub

      Public Sub regFieldPoliceScrollBar_Scroll(sender As Object, e As ScrollEventArgs)
         Dim integerCurrentLimit As Integer
         With CType(sender, regFieldPoliceScrollBar)
            integerCurrentLimit = .Value * (5000 / 320)
            .f_ValueLabel.Text = twoNibbleHex(.Value)
            .f_FullLabel.Text = f_regField.f_Name & " = " & integerCurrentLimit & "ma"
            .f_regField.f_Value = .Value
            .f_regRegister.setWriteBits(CByte(.Value), .f_regField.f_Msb, .f_regField.f_Lsb)
         End With

      End Sub

      Public Sub regFieldPoliceScrollBar_EnabledChanged(sender As Object, e As EventArgs)
         With CType(sender, regFieldPoliceScrollBar)
            .f_ValueLabel.Enabled = .Enabled
            .f_FullLabel.Enabled = .Enabled
            If .Enabled Then
               .f_ValueLabel.BackColor = gcColorRwCntlClr
               .f_FullLabel.BackColor = gcColorRwCntlClr
            Else
               .f_ValueLabel.BackColor = gcColorRoCntlClr
               .f_FullLabel.BackColor = gcColorRoCntlClr

            End If

         End With

      End Sub

   End Class

   ''' <summary>
   ''' Label shown in place of a closed combo box. It carries the field and register so that the
   ''' click handler can find its combo box.
   ''' </summary>
   Public Class regFieldComboLabel
      Inherits Label
      Public f_regField As regField
      Public f_regRegister As regRegister

      Public Sub New(ByRef aRegRegister As regRegister, ByRef aRegField As regField)
         f_regRegister = aRegRegister
         f_regField = aRegField
      End Sub
   End Class

   ' regFieldComboBox class -- Used for narrow groups of bits in a register and for limit fields.
   Public Class regFieldComboBox
      Inherits ComboBox

      Public f_regField As regField
      Public f_regRegister As regRegister
      ''' <summary>
      ''' The label is what the user normally sees; the combo box itself stays hidden until the
      ''' label is clicked.
      ''' </summary>
      Public f_label As regFieldComboLabel

      Public Sub New(ByRef aRegRegister As regRegister, ByRef aRegField As regField)
         Dim MSBit = aRegField.f_Msb
         Dim LSBit = aRegField.f_Lsb
         Dim index As Integer

         f_label = New regFieldComboLabel(aRegRegister, aRegField)

         f_regRegister = aRegRegister
         f_regField = aRegField
         ' Initial text, shown until the first SetValue replaces it with the selected item text.
         f_label.Text = aRegField.f_Name & " = 0h"

         f_label.Size = New Size(gcRegBitWidth * (MSBit - LSBit + 1) - (MSBit - LSBit), gcRegDescHeight)
         f_label.TextAlign = ContentAlignment.MiddleCenter
         f_label.BorderStyle = BorderStyle.FixedSingle
         f_label.Location = New Point(f_regRegister.f_regMap.locX, f_regRegister.f_regMap.locY)
         f_label.Scale(f_regRegister.f_regMap.scaleF)
         f_label.BackColor = gcColorRwCntlClr
         f_regRegister.f_regMap.f_toolTip.SetToolTip(f_label, f_regField.f_Description)

         AddHandler f_label.Click, AddressOf regFieldComboLabel_Click

         ' The combo box and the label share position and width, so swapping their visibility
         ' shows one in place of the other.
         MyBase.Size = New Size(gcRegBitWidth * (MSBit - LSBit + 1) - (MSBit - LSBit), gcRegComboHeight)
         MyBase.Location = New Point(f_regRegister.f_regMap.locX, f_regRegister.f_regMap.locY)
         MyBase.Scale(f_regRegister.f_regMap.scaleF)
         MyBase.DropDownStyle = ComboBoxStyle.DropDownList

         MyBase.DropDownWidth = gcRegBitWidth * (MSBit - LSBit + 1) - (MSBit - LSBit)
         ' Fields under 4 bits get a wider list. A 2-bit field's 105-pixel width becomes 157.5,
         ' which is stored as 158.
         If MSBit - LSBit + 1 < 4 Then MyBase.DropDownWidth *= 1.5

         MyBase.Visible = False
         MyBase.BackColor = gcColorRwCntlClr


         ' One item per field value, as decimal text, so a 3-bit field gets the 8 items 0 to 7.
         For index = 0 To 2 ^ (MSBit - LSBit + 1) - 1
            MyBase.Items.Add(Convert.ToString(index))
         Next
         MyBase.SelectedIndex = 0

         f_regRegister.f_regMap.incrementLocX(MSBit - LSBit + 1)

         AddHandler MyBase.Leave, AddressOf regFieldComboBox_Leave
         ' Choosing from the list and leaving the box both commit through the same handler. Once
         ' the first call hides the box, the second finds it hidden and skips the commit.
         AddHandler MyBase.SelectionChangeCommitted, AddressOf regFieldComboBox_Leave
         AddHandler MyBase.EnabledChanged, AddressOf regFieldComboBox_EnabledChanged

      End Sub

      Public Sub SetValue(value As Byte)
         ' Polling leaves the combo alone while its label is hidden, that is, while the user has
         ' the list open.
         If f_label.Visible = False Then Return
         If f_regField.f_setValueHook IsNot Nothing Then
            ' With a hook, the raw value is mapped to a list index. Without one the value itself
            ' is the index, so it must be below the item count.
            MyBase.SelectedIndex = f_regField.f_setValueHook(f_regField.f_Name, value)
         Else
            MyBase.SelectedIndex = value
         End If
         CType(f_label, Label).Text = MyBase.SelectedItem
         ' Unlike the button, no write is queued here.
         f_regField.f_Value = value

      End Sub

      Public Sub regFieldComboLabel_Click(sender As Object, e As EventArgs)
         With CType(sender, regFieldComboLabel)
            Dim aComboBox As regFieldComboBox = CType(.f_regField.f_Control, regFieldComboBox)

            ' For limit fields the main form refreshes the list from the register address and LSB
            ' before the list opens, and the selection is set back to the field's value.
            If .f_regField.f_Name.StartsWith("lim") Then
               OBDEREN9101p1.refreshLimList(.f_regField.f_addr, .f_regField.f_Lsb)
               aComboBox.SelectedIndex = OBDEREN9101p1.limSetValue(.f_regField.f_Name, .f_regField.f_Value)
            End If
            ' The label is hidden and the combo is shown in its place with its list open.
            .Visible = False

            With aComboBox
               .BringToFront()
               .Visible = True
               .Focus()
               .DroppedDown = True
            End With
         End With
      End Sub

      Public Sub regFieldComboBox_Leave(sender As Object, e As EventArgs)

         With CType(sender, regFieldComboBox)
            ' Acts only when no poll is running and the combo is showing. A missing selection is
            ' treated as index 0.
            If f_regRegister.f_regMap.pollInProgress = False And .Visible Then
               Dim newIndex As Integer

               If .SelectedIndex < 0 Then .SelectedIndex = 0

               ' When setValueHook is installed, f_setIndexHook maps the index back to a field
               ' value, so the code expects f_setIndexHook to be set whenever f_setValueHook is.
               If f_regField.f_setValueHook IsNot Nothing Then
                  newIndex = f_regField.f_setIndexHook(.f_regField.f_Name, .SelectedIndex)
               Else
                  newIndex = .SelectedIndex
               End If

               ' A change is queued with setWriteBits and shown on the label. An unchanged choice
               ' only swaps the controls back.
               If .f_regField.f_Value <> newIndex Then
                  .f_regField.f_Value = newIndex
                  .f_regRegister.setWriteBits(newIndex, .f_regField.f_Msb, .f_regField.f_Lsb)
                  CType(.f_label, Label).Text = .SelectedItem
               End If

               ' Swaps back: the combo goes behind and is hidden, and the label shows again.
               .SendToBack()
               .f_label.Visible = True

               .Visible = False


            End If
         End With

         If f_regRegister.f_regMap.f_isAux = False Then OBDEREN9101p1.pbLedOff.Focus()

      End Sub

      ''' <summary>
      ''' The label mirrors the combo's enabled state and colour, since the label is what is on
      ''' screen.
      ''' </summary>
      Public Sub regFieldComboBox_EnabledChanged(sender As Object, e As EventArgs)
         f_label.Enabled = sender.Enabled
         If f_label.Enabled Then f_label.BackColor = gcColorRwCntlClr Else f_label.BackColor = gcColorRoCntlClr
      End Sub

      ''' <summary>
      ''' Text for a value: the hook's text if a hook is set, otherwise name=Ah for a value of 10.
      ''' </summary>
      Public Function TextMapper(name As String, value As Byte) As String
         If f_regField.f_TextMapperHook IsNot Nothing Then
            Return f_regField.f_TextMapperHook(name, value)
         Else
            Return name & "=" & Hex(value) & "h"
         End If
      End Function

   End Class

End Module
