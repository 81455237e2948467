''' <summary>
''' Builds two register-map tables and returns them as jagged String arrays, one inner array per
''' row. Each row is a tab-separated literal describing a section header, a register, or one bit
''' field of the register above it. initTabString and initAuxTabString append these literals to the
''' private ArrayLists regString and auxString. createMainFormStrings and createAuxFormStrings call
''' them, then split every row on tabs and grow the public arrays regArray and auxArray by one
''' element per row. Neither the lists nor the arrays are ever cleared, so each further call to a
''' create function appends another full copy of its table.
''' </summary>
Module regData

    ''' <summary>
    ''' Raw rows of the main table, in the order initTabString adds them. That order becomes the
    ''' order of regArray, so moving a row here moves it in the output. Nothing removes entries; the
    ''' list only grows.
    ''' </summary>
    Private regString As New ArrayList()
    ''' <summary>
    ''' Jagged array declared with upper bound -1, so it starts with no elements and UBound returns
    ''' -1. That is what lets the first ReDim in createMainFormStrings produce index 0. Each element
    ''' is the String array from one split row.
    ''' </summary>
    Public regArray(-1)() As String
    ''' <summary>
    ''' Raw rows of the second table, filled by initAuxTabString. It follows the same only-grows
    ''' rule as regString.
    ''' </summary>
    Private auxString As New ArrayList()
    ''' <summary>
    ''' Split rows of the second table. It starts empty with UBound -1 and is grown one element at a
    ''' time by createAuxFormStrings.
    ''' </summary>
    Public auxArray(-1)() As String

    ''' <summary>
    ''' Appends the main table's rows in display order, ending with "End". Section header rows have
    ''' no leading tab, so after splitting they carry their name in element 0. Register and
    ''' bit-field rows start with a tab, so their element 0 is empty. Each register row is followed
    ''' directly by its own field rows, and a field belongs to the nearest register row above it. A
    ''' new row must keep this tab layout, because the column index of every value depends only on
    ''' how many tabs precede it.
    ''' </summary>
    Private Sub initTabString()
        ' Section header row: its text comes before the first tab, so element 0 is "Interrupts",
        ' elements 1 to 6 are empty and element 7 is "0". The register and field rows of a section
        ' repeat that same value in element 7: sections from here through Pushbuttons use 0, and
        ' those from Limit Timing on use 1.
        regString.Add("Interrupts							0									#REF!							")
        ' Register row shape: element 0 is empty, and elements 1 and 2 both hold the name. Element
        ' 3 is "1" here, and elements 4 and 5 give a bit range of 7 to 0. Element 7 is the section
        ' value, and element 8 is "g" or a set of port digits. Element 10 holds the address "00h",
        ' with an access code after it in element 11. Elements 12 to 15 hold two more
        ' address/access pairs. The description is the text after the last tab.
        regString.Add("	intstat	intstat	1	7	0		0	g		00h	RO	00h	RO	-		-					`xreg_mem.INT_REG		Interrupt Status Register, RO. Summarizes events from registers 02h through 0Ah.")
        ' Bit-field row shape: element 2 is empty, which is what tells it apart from a register
        ' row. Elements 4 and 5 are the high and low bit numbers, so supply covers bit 7 only, a
        ' width of 7 - 7 + 1 = 1. This row belongs to intstat, the register row above it.
        regString.Add("	supply			7	7		0				RO								1	1			Supply Interrupt. Set if any of the bits in register 0Ah are set.")
        regString.Add("	tstart			6	6		0				RO								0	0			tSTART Interrupt. Set if any of the tSTART bits in the tsevn register (08h) are set.")
        regString.Add("	tcut			5	5		0				RO								0	0			tCUT Interrupt. Set if any of the tCUT bits in the fltevn register (06h) are set or if any of the tLIM bits in the tsevn register (08h) are set.")
        regString.Add("	class			4	4		0				RO								0	0			Class Interrupt. Set if any of the class bits in the detevn register (04h) are set.")
        regString.Add("	det			3	3		0				RO								0	0			Detect Interrupt. Set if any of the detect bits in the detevn register (04h) are set.")
        regString.Add("	dis			2	2		0				RO								0	0			Disconnect Interrupt. Set if any of the tDIS bits in the fltevn register (06h) are set.")
        regString.Add("	pwrgd			1	1		0				RO								0	0			Power Good Interrupt. Set if any of the pwrgd bits in the pwrevn register (02h) are set.")
        regString.Add("	pwrena			0	0		0				RO								0	0			Power Enable Interrupt. Set if any of the pwrena bits in the pwrevn register (02h) are set.")
        ' This row holds the name-through-access run twice, so it splits into more elements than
        ' other register rows. Its description therefore lands at a higher index; in both shapes
        ' it is still the last element.
        regString.Add("	intmask	intmask					0	g		01h	R/W	01h	R/W	01h	R/W		intmask	intmask					0	g		01h	R/W	01h	R/W	01h	R/W	-					`xreg_mem.INT_MSK		Interrupt Mask Register, R/W. Bits in this register control which events will pull the _INT pin low.")
        ' The two short columns just before the description hold bit strings, here 1 and 1. Rows
        ' may differ between the two: tstart on the next row has 0 and 1.
        regString.Add("	supply			7	7		0				R/W								1	1			Supply events will pull the _INT pin low if this bit is set.")
        regString.Add("	tstart			6	6		0				R/W								0	1			tSTART events will pull the _INT pin low if this bit is set.")
        regString.Add("	tcut			5	5		0				R/W								0	1			tCUT events will pull the _INT pin low if this bit is set.")
        regString.Add("	class			4	4		0				R/W								0	0			Class events will pull the _INT pin low if this bit is set.")
        regString.Add("	det			3	3		0				R/W								0	0			Detect events will pull the _INT pin low if this bit is set.")
        regString.Add("	dis			2	2		0				R/W								0	1			Disconnect events will pull the _INT pin low if this bit is set.")
        regString.Add("	pwrgd			1	1		0				R/W								0	0			Power Good events will pull the _INT pin low if this bit is set.")
        regString.Add("	pwrena			0	0		0				R/W								0	0			Power Enable events will pull the _INT pin low if this bit is set.")
        ' Header for the event registers; element 7 is 0, as in the rows that follow.
        regString.Add("Events							0																")
        ' An element 8 of "4321" marks a register that spans all four ports. Its field rows carry
        ' a single port digit in element 8 (pwrgd4 has "4"), while field rows under a "g"
        ' register, such as those of intstat, leave element 8 empty.
        regString.Add("	pwrevn	pwrevn					0	4321		02h	RO	02h	R/S	02h	R/S	-					`xreg_mem.XPWR_EVNT.REG		Power Event Register, RO. The lower 4 bits indicate that port power has turned on or off. The upper 4 bits indicate that the Power Good status of the port has changed. See the statpwr register at 10h.")
        regString.Add("	pwrgd4			7	7		0	4			RO								0	0			Port 4 Power Good Change.")
        regString.Add("	pwrgd3			6	6		0	3			RO								0	0			Port 3 Power Good Change.")
        regString.Add("	pwrgd2			5	5		0	2			RO								0	0			Port 2 Power Good Change.")
        regString.Add("	pwrgd1			4	4		0	1			RO								0	0			Port 1 Power Good Change.")
        regString.Add("	pwrena4			3	3		0	4			RO								0	0			Port 4 Power Status Change.")
        regString.Add("	pwrena3			2	2		0	3			RO								0	0			Port 3 Power Status Change.")
        regString.Add("	pwrena2			1	1		0	2			RO								0	0			Port 2 Power Status Change.")
        regString.Add("	pwrena1			0	0		0	1			RO								0	0			Port 1 Power Status Change.")
        ' A one-line literal holding several sentences stays one element: only tab characters end
        ' a column.
        regString.Add("	detevn	detevn					0	4321		04h	RO	04h	R/S	04h	R/S	-					`xreg_mem.XDET_EVNT.REG		Detect and Classification Event Register, RO. The 4 lower bits indicate that the port has completed detecting a PD and the result is available in the appropriate statp register (0Ch to 0Fh). The 4 upper bits indicate that the port has completed classifying a PD and the result is available in port's statp register.")
        regString.Add("	class4			7	7		0	4			RO								0	0			Port 4 Classification Complete.")
        regString.Add("	class3			6	6		0	3			RO								0	0			Port 3 Classification Complete.")
        regString.Add("	class2			5	5		0	2			RO								0	0			Port 2 Classification Complete.")
        regString.Add("	class1			4	4		0	1			RO								0	0			Port 1 Classification Complete.")
        regString.Add("	det4			3	3		0	4			RO								0	0			Port 4 Detection Complete.")
        regString.Add("	det3			2	2		0	3			RO								0	0			Port 3 Detection Complete.")
        regString.Add("	det2			1	1		0	2			RO								0	0			Port 2 Detection Complete.")
        regString.Add("	det1			0	0		0	1			RO								0	0			Port 1 Detection Complete.")
        regString.Add("	fltevn	fltevn					0	4321		06h	RO	06h	R/S	06h	R/S	-					`xreg_mem.XFAULT_EVNT.REG		Fault Event Register, RO. The lower 4 bits indicate that the port has been turned off because the load current was above ICUT or ILIM for more than tICUT. Bits in upper nibble are set when the port has been turned off due to the load current falling below 5mA for more than tDIS.")
        regString.Add("	dis4			7	7		0	4			RO								0	0			Port 4 DC disconnect undercurrent time out (tDIS).")
        regString.Add("	dis3			6	6		0	3			RO								0	0			Port 3 DC disconnect undercurrent time out (tDIS).")
        regString.Add("	dis2			5	5		0	2			RO								0	0			Port 2 DC disconnect undercurrent time out (tDIS).")
        regString.Add("	dis1			4	4		0	1			RO								0	0			Port 1 DC disconnect undercurrent time out (tDIS).")
        regString.Add("	tcut4			3	3		0	4			RO								0	0			Port 4 overcurrent time out (tCUT). While the port was powered, current exceeded ICUT for longer than tCUT.")
        regString.Add("	tcut3			2	2		0	3			RO								0	0			Port 3 overcurrent time out (tCUT). While the port was powered, current exceeded ICUT for longer than tCUT.")
        regString.Add("	tcut2			1	1		0	2			RO								0	0			Port 2 overcurrent time out (tCUT). While the port was powered, current exceeded ICUT for longer than tCUT.")
        regString.Add("	tcut1			0	0		0	1			RO								0	0			Port 1 overcurrent time out (tCUT). While the port was powered, current exceeded ICUT for longer than tCUT.")
        regString.Add("	tsevn	tsevn					0	4321		08h	RO	08h	R/S	08h	R/S	-					`xreg_mem.XTSTRT_EVNT.REG		tSTART Event Register, RO. The lower nibble bits are set to indicate an overcurrent fault (and consequent port turn off) during port power up. The upper 4 bits are set when the corresponding port current limit timer has expired and the port has been turned off.  See tlim register (1Eh).")
        ' The & vbCrLf joins are evaluated before the row is stored. Because Split cuts only at
        ' tabs, the CR LF pair stays inside the description element, which therefore spans two
        ' lines.
        regString.Add("	tlim4			7	7		0	4			RO								0	0			Port 4 current limit time out. " & vbCrLf & "The length of the current limit (tLIM) is controlled by the tLIM4 field of the tlim at 1Eh.")
        regString.Add("	tlim3			6	6		0	3			RO								0	0			Port 3 current limit time out. " & vbCrLf & "The length of the current limit (tLIM) is controlled by the tLIM3 field of the tlim at 1Eh.")
        regString.Add("	tlim2			5	5		0	2			RO								0	0			Port 2 current limit time out. " & vbCrLf & "The length of the current limit (tLIM) is controlled by the tLIM2 field of the tlim at 1Eh.")
        regString.Add("	tlim1			4	4		0	1			RO								0	0			Port 1 current limit time out. " & vbCrLf & "The length of the current limit (tLIM) is controlled by the tLIM1 field of the tlim at 1Eh.")
        regString.Add("	tstart4			3	3		0	4			RO								0	0			Port 4 startup overcurrent time out (tSTART). " & vbCrLf & "While turning on the port, the PD has drawn more than 425mA for longer than tSTART causing the port to turn off.")
        regString.Add("	tstart3			2	2		0	3			RO								0	0			Port 3 startup overcurrent time out (tSTART). " & vbCrLf & "While turning on the port, the PD has drawn more than 425mA for longer than tSTART causing the port to turn off.")
        regString.Add("	tstart2			1	1		0	2			RO								0	0			Port 2 startup overcurrent time out (tSTART). " & vbCrLf & "While turning on the port, the PD has drawn more than 425mA for longer than tSTART causing the port to turn off.")
        regString.Add("	tstart1			0	0		0	1			RO								0	0			Port 1 startup overcurrent time out (tSTART). " & vbCrLf & "While turning on the port, the PD has drawn more than 425mA for longer than tSTART causing the port to turn off.")
        regString.Add("	supevn	supevn					0	g		0Ah	RO	0Ah	R/S	0Ah	R/S	-					`xreg_mem.XSPLY_EVNT.REG		Supply Event Register, RO. Bits in this register are set to indicate problems with external power supplies or temperature, affecting all ports.")
        ' This description contains two vbCrLf joins, so its final element holds three lines of
        ' text.
        regString.Add("	overtemp			7	7		0				RO								0	0			Over Temperature. Set when die temperature is too high and operation of most functions are disabled.  " & vbCrLf & "The tsd bit in the wdog register (42h) will remain set while the condition persists." & vbCrLf & "After the overtemp condition is clears, PD detection will not resume until detect and class are reenabled.")
        regString.Add("	fetbad			6	6		0				RO								0	0			An external fet has likely failed.")
        ' No rows cover bits 3 to 0 of supevn, so a register's field rows need not account for
        ' every bit of its byte.
        regString.Add("	uvlo3			5	5		0				RO								1	1			Digital Supply (VDD) UVLO. Set when the PSE comes out of Under Voltage Lockout (UVLO).")
        regString.Add("	uvlo48			4	4		0				RO								1	1			Analog Supply (VEE) Under Voltage Lock Out (UVLO). Set when the 48V supply is too low for the PSE to operate properly. Cannot be cleared while the condition persists.")
        regString.Add("Status							0																")
        regString.Add("	statp1	statp1					0	1		0Ch	RO	0Ch	R/W	0Ch	R/W	-					`xreg_mem.XSTATP1.REG		Port 1 Status, RO. Shows the results of detection and classification measurements.")
        ' Multi-bit field: bits 7 to 4, a width of 4. For a register byte 34h, shifting right by 4
        ' and masking with 0Fh gives 3, and the low bits 2 to 0 (for detect1 below) give 4. Bit 3
        ' has no row in any statp register.
        regString.Add("	class1			7	4		0	1			RO								000	000			Last classification result for port 1. 0=Unknown; 1=Class 1; 2=Class 2; 3=Class 3; 4=Class 4; 5=Reserved; 6=Class 0; 7=Overcurrent; 9=52.7W; A=70W; B=90W; E=38.7W; Others=reserved.")
        regString.Add("	detect1			2	0		0	1			RO								000	000			Last detection result for port 1. 0=Unknown; 1=Short; 2=Cpd Too High; 3=Rsig Low; 4=Good; 5=Rsig High; 6=Open; 7=Reserved.")
        ' The three address columns can differ within one row: elements 10 and 12 are 0Dh while
        ' element 14 is 0Ch. A reader must pick the column it needs rather than treat them as
        ' copies.
        regString.Add("	statp2	statp2					0	2		0Dh	RO	0Dh	R/W	0Ch	R/W	-					`xreg_mem.XSTATP2.REG		Port 2 Status, RO. Shows the results of detection and classification. See the statp1 register at 0Ch for a description of encoding.")
        regString.Add("	class2			7	4		0	2			RO								000	000			Last classification result for port 2. 0=Unknown; 1=Class 1; 2=Class 2; 3=Class 3; 4=Class 4; 5=Reserved; 6=Class 0; 7=Overcurrent; 9=52.7W; A=70W; B=90W; E=38.7W; Others=reserved.")
        regString.Add("	detect2			2	0		0	2			RO								000	000			Last detection result for port 2. 0=Unknown; 1=Short; 2=Cpd Too High; 3=Rsig Low; 4=Good; 5=Rsig High; 6=Open; 7=Reserved.")
        regString.Add("	statp3	statp3					0	3		0Eh	RO	0Eh	R/W	0Ch	R/W	-					`xreg_mem.XSTATP3.REG		Port 3 Status, RO. Shows the results of detection and classification. See the statp1 register at 0Ch for a description of encoding.")
        regString.Add("	class3			7	4		0	3			RO								000	000			Last classification result for port 3. 0=Unknown; 1=Class 1; 2=Class 2; 3=Class 3; 4=Class 4; 5=Reserved; 6=Class 0; 7=Overcurrent; 9=52.7W; A=70W; B=90W; E=38.7W; Others=reserved.")
        regString.Add("	detect3			2	0		0	3			RO								000	000			Last detection result for port 3. 0=Unknown; 1=Short; 2=Cpd Too High; 3=Rsig Low; 4=Good; 5=Rsig High; 6=Open; 7=Reserved.")
        regString.Add("	statp4	statp4					0	4		0Fh	RO	0Fh	R/W	0Ch	R/W	-					`xreg_mem.XSTATP4.REG		Port 4 Status, RO. Shows the results of detection and classification. See the statp1 register at 0Ch for a description of encoding.")
        regString.Add("	class4			7	4		0	4			RO								000	000			Last classification result for port 4. 0=Unknown; 1=Class 1; 2=Class 2; 3=Class 3; 4=Class 4; 5=Reserved; 6=Class 0; 7=Overcurrent; 9=52.7W; A=70W; B=90W; E=38.7W; Others=reserved.")
        regString.Add("	detect4			2	0		0	4			RO								000	000			Last detection result for port 4. 0=Unknown; 1=Short; 2=Cpd Too High; 3=Rsig Low; 4=Good; 5=Rsig High; 6=Open; 7=Reserved.")
        ' A row's description may end with a trailing space; Split keeps it, since it never trims.
        regString.Add("	statpwr	statpwr					0	4321		10h	RO	10h	R/W	10h	R/W	-					`xreg_mem.XSTATPWR.REG		Power Status, RO. Indicates the power status of each port. The power good bits are set once the voltage between the OUT pin and the VEE pin falls below 2.4V (typ.). ")
        regString.Add("	pg4			7	7		0	4			RO								0	0			Power good on port 4.")
        regString.Add("	pg3			6	6		0	3			RO								0	0			Power good on port 3.")
        regString.Add("	pg2			5	5		0	2			RO								0	0			Power good on port 2.")
        regString.Add("	pg1			4	4		0	1			RO								0	0			Power good on port 1.")
        regString.Add("	pe4			3	3		0	4			RO								0	0			Power enabled on port 4.")
        regString.Add("	pe3			2	2		0	3			RO								0	0			Power enabled on port 3.")
        regString.Add("	pe2			1	1		0	2			RO								0	0			Power enabled on port 2.")
        regString.Add("	pe1			0	0		0	1			RO								0	0			Power enabled on port 1.")
        ' statpin has no text in the column that other register rows use for a backtick-prefixed
        ' path, so that column can be empty in any row.
        regString.Add("	statpin	statpin					0	g		11h	RO	11h	R	11h	R	-							Pin Status, R. Bits in this register indicates the present logic level of input pins. The AD3--0 pins control the PSE SMBus address. MID and AUTO pins are also shown.")
        ' These field rows also put "R" into later access columns and carry a path string, columns
        ' that most field rows leave empty.
        regString.Add("	ad6			6	6		0				RO		R		R				0	0	`xchip.XDIO_N_DIG.AD_BUF[3]		SMBus address 6 (AD6 pin logic state).")
        regString.Add("	ad3			5	5		0				RO		R		R				0	0	`xchip.XDIO_N_DIG.AD_BUF[3]		SMBus address 3 (AD3 pin logic state).")
        regString.Add("	ad2			4	4		0				RO		R		R				0	0	`xchip.XDIO_N_DIG.AD_BUF[2]		SMBus address 2 (AD2 pin logic state).")
        regString.Add("	ad1			3	3		0				RO		R		R				0	0	`xchip.XDIO_N_DIG.AD_BUF[1]		SMBus address 1 (AD1 pin logic state).")
        regString.Add("	ad0			2	2		0				RO		R		R				0	0	`xchip.XDIO_N_DIG.AD_BUF[0]		SMBus address 0 (AD0 pin logic state).")
        regString.Add("	mid			1	1		0				RO		R		R				0	0	`xchip.XDIO_N_DIG.MID_BUF		MID pin logic state.")
        regString.Add("	auto			0	0		0				RO		R		R				0	1	`xchip.XDIO_N_DIG.AUTO_BUF		AUTO pin logic state.")
        ' Configuration section header. The same name appears again further down with value 1, so
        ' section names are not unique.
        regString.Add("Configuration							0																")
        ' Each port gets a two-bit field. A byte of E4h, binary 11 10 01 00, reads as port 4 = 3,
        ' port 3 = 2, port 2 = 1 and port 1 = 0, per the encoding in the description.
        regString.Add("	opmd	opmd					0	4321		12h	R/W	12h	R/W	12h	R/W	-					`xreg_ram.reg_12h		Operating Mode, R/W. Selects between 4 modes of operation for each of the 4 ports. The 2 bit fields for each port are interpreted as: 0=Shutdown; 1=Manual; 2=Semi-Auto; 3=Auto. These modes determine if the port will automatically detect, class, and power a port on.")
        ' Two-bit field from bit 7 to bit 6. Its two value columns, "00" and "11", are written as
        ' two-character bit strings.
        regString.Add("	opmd4			7	6		0	4			R/W								00	11			Operating mode, port 4. 0=Shutdown; 1=Manual; 2=Semi-Auto; 3=AUTO.")
        regString.Add("	opmd3			5	4		0	3			R/W								00	11			Operating mode, port 3. 0=Shutdown; 1=Manual; 2=Semi-Auto; 3=AUTO.")
        regString.Add("	opmd2			3	2		0	2			R/W								00	11			Operating mode, port 2. 0=Shutdown; 1=Manual; 2=Semi-Auto; 3=AUTO.")
        regString.Add("	opmd1			1	0		0	1			R/W								00	11			Operating mode, port 1. 0=Shutdown; 1=Manual; 2=Semi-Auto; 3=AUTO.")
        ' disena's path column is empty, as is the element before the description.
        regString.Add("	disena	disena					0	4321		13h	R/W	13h	R/W	13h	R/W	-							Disconnect Sensing Enable, R/W. Enables disconnect sensing on a per-port basis. This is used to determine if a PD has been disconnected from a port. If the load current falls below 5mA for tDIS the port will be turned off.")
        regString.Add("	eml_ac4			7	7		0	4			R/W								0	1			Emulate AC disconnect on port 4. " & vbCrLf & "Because AC disconnect is emulated with DC disconnect, setting this bit is equivalent to setting the dc4 bit.")
        regString.Add("	eml_ac3			6	6		0	3			R/W								0	1			Emulate AC disconnect on port 3. " & vbCrLf & "Because AC disconnect is emulated with DC disconnect, setting this bit is equivalent to setting the dc3 bit.")
        regString.Add("	eml_ac2			5	5		0	2			R/W								0	1			Emulate AC disconnect on port 2. " & vbCrLf & "Because AC disconnect is emulated with DC disconnect, setting this bit is equivalent to setting the dc2 bit.")
        regString.Add("	eml_ac1			4	4		0	1			R/W								0	1			Emulate AC disconnect on port 1. " & vbCrLf & "Because AC disconnect is emulated with DC disconnect, setting this bit is equivalent to setting the dc1 bit.")
        regString.Add("	dc4			3	3		0	4			R/W								0	0			Enable DC disconnect on port 4.")
        regString.Add("	dc3			2	2		0	3			R/W								0	0			Enable DC disconnect on port 3.")
        regString.Add("	dc2			1	1		0	2			R/W								0	0			Enable DC disconnect on port 2.")
        regString.Add("	dc1			0	0		0	1			R/W								0	0			Enable DC disconnect on port 1.")
        regString.Add("	detena	detena					0	4321		14h	R/W	14h	RC	14h	RC	-					`xreg_mem.XDETENA.REG		Detect and Class Enable, RC. Enables PD detection and classification on each of the ports. These bits can also be set by writing to the detpb register at 18h. The behavior of these bits depends on the port's operating mode (see opmd at 12h). ")
        regString.Add("	cls4			7	7		0	4			R/W								0	1			Enable classification on port 4. " & vbCrLf & "In AUTO and Semi-auto modes setting this bit enables classification following a successful detect. " & vbCrLf & "In Manual mode setting this bit causes the port to perform one classification then clear the bit. In Shutdown mode this bit has no effect.")
        regString.Add("	cls3			6	6		0	3			R/W								0	1			Enable classification on port 3. " & vbCrLf & "In AUTO and Semi-auto modes setting this bit enables classification following a successful detect. " & vbCrLf & "In Manual mode setting this bit causes the port to perform one classification then clear the bit. In Shutdown mode this bit has no effect.")
        regString.Add("	cls2			5	5		0	2			R/W								0	1			Enable classification on port 2. " & vbCrLf & "In AUTO and Semi-auto modes setting this bit enables classification following a successful detect. " & vbCrLf & "In Manual mode setting this bit causes the port to perform one classification then clear the bit. In Shutdown mode this bit has no effect.")
        regString.Add("	cls1			4	4		0	1			R/W								0	1			Enable classification on port 1. " & vbCrLf & "In AUTO and Semi-auto modes setting this bit enables classification following a successful detect. " & vbCrLf & "In Manual mode setting this bit causes the port to perform one classification then clear the bit. In Shutdown mode this bit has no effect.")
        regString.Add("	det4			3	3		0	4			R/W								0	1			Enable detection on port 4. In AUTO and Semi-auto modes setting this bit enables detection. " & vbCrLf & "The PSE will periodically detect and report the result. " & vbCrLf & "In Manual mode when this bit is set the port performs one detection then clears the bit. In Shutdown mode this bit has no effect.")
        regString.Add("	det3			2	2		0	3			R/W								0	1			Enable detection on port 3. In AUTO and Semi-auto modes setting this bit enables detection. " & vbCrLf & "The PSE will periodically detect and report the result. " & vbCrLf & "In Manual mode when this bit is set the port performs one detection then clears the bit. In Shutdown mode this bit has no effect.")
        regString.Add("	det2			1	1		0	2			R/W								0	1			Enable detection on port 2. In AUTO and Semi-auto modes setting this bit enables detection. " & vbCrLf & "The PSE will periodically detect and report the result. " & vbCrLf & "In Manual mode when this bit is set the port performs one detection then clears the bit. In Shutdown mode this bit has no effect.")
        regString.Add("	det1			0	0		0	1			R/W								0	1			Enable detection on port 1. In AUTO and Semi-auto modes setting this bit enables detection. " & vbCrLf & "The PSE will periodically detect and report the result. " & vbCrLf & "In Manual mode when this bit is set the port performs one detection then clears the bit. In Shutdown mode this bit has no effect.")
        ' midspan lists no bit range in elements 4 and 5, although its field rows cover bits 3 to
        ' 0.
        regString.Add("	midspan	midspan					0	4321		15h	R/W	15h	R/W	15h	R/W								Midspan Backoff Enable, R/W. Enables midspan backoff timing. When these bits are set the port will wait the backoff time of 2.5s (typ.) between detects.")
        regString.Add("	midsp4			3	3		0	4			R/W								0	0			Enable midspan backoff on port 4." & vbCrLf & "When this bit is set the port will wait the backoff time of 2.5s (typ.) between detects.")
        regString.Add("	midsp3			2	2		0	3			R/W								0	0			Enable midspan backoff on port 3." & vbCrLf & "When this bit is set the port will wait the backoff time of 2.5s (typ.) between detects.")
        regString.Add("	midsp2			1	1		0	2			R/W								0	0			Enable midspan backoff on port 2." & vbCrLf & "When this bit is set the port will wait the backoff time of 2.5s (typ.) between detects.")
        regString.Add("	midsp1			0	0		0	1			R/W								0	0			Enable midspan backoff on port 1." & vbCrLf & "When this bit is set the port will wait the backoff time of 2.5s (typ.) between detects.")
        ' mconf has "0" in the column where other registers keep a path string. Bit 4 has no field
        ' row.
        regString.Add("	mconf	mconf					0	g		17h	R/W	17h	R/W	17h	R/W	-					0		Miscellaneous Configuration, R/W. Controls the _INT pin and the affect of the _MSD pin on each port.  Also configures fast port readback and detect-on-change reporting.")
        regString.Add("	intena			7	7		0				R/W								1	1			Interrupt pin enable. When this bit is cleared the _INT pin will be high impedance regardless of the state of registers 00h and 01h.")
        regString.Add("	detchg			6	6		0				R/W								0	0			When this bit is set, detect events are generated only when the result is different from the last detect result on that port. " & vbCrLf & "When this bit is cleared, a port's bit the detevn register is set everytime the PSE performs detection on that port.")
        regString.Add("	reserved			5	5		0				R/W								1	1			To emulate the OBDEREN4259 this bit is set by default. It has no effect.")
        regString.Add("	msdmsk4			3	3		0	4			R/W								0	0			_MSD pin mask, port 4. When this bit is set pulling the _MSD Pin low will reset port 4.")
        regString.Add("	msdmsk3			2	2		0	3			R/W								0	0			_MSD pin mask, port 3. When this bit is set pulling the _MSD Pin low will reset port 3.")
        regString.Add("	msdmsk2			1	1		0	2			R/W								0	0			_MSD pin mask, port 2. When this bit is set pulling the _MSD Pin low will reset port 2.")
        regString.Add("	msdmsk1			0	0		0	1			R/W								0	0			_MSD pin mask, port 1. When this bit is set pulling the _MSD Pin low will reset port 1.")
        ' Pushbuttons is the last section whose rows carry 0 in element 7.
        regString.Add("Pushbuttons							0																")
        ' Like intstat, detpb has "1" in element 3 and a 7 to 0 range. Its access code is "SO" in
        ' every address column.
        regString.Add("	detpb	detpb	1	7	0		0	4321		18h	SO	18h	SO	18h	SO	-							Detection and Classification Restart Pushbutton, SO. This register provides a means to set bits in the detena register at 14h without affecting other bits in that register. For example if the detena register is 02h, writing 24h to this register will change the detena register to 26h.")
        regString.Add("	cls4			7	7		0	4			SO								0	0			Set bit 7 in the detena reg. at 14h, which enables classification on port 4.")
        regString.Add("	cls3			6	6		0	3			SO								0	0			Set bit 6 in the detena reg. at 14h, which enables classification on port 3.")
        regString.Add("	cls2			5	5		0	2			SO								0	0			Set bit 5 in the detena reg. at 14h, which enables classification on port 2.")
        regString.Add("	cls1			4	4		0	1			SO								0	0			Set bit 4 in the detena reg. at 14h, which enables classification on port 1.")
        regString.Add("	det4			3	3		0	4			SO								0	0			Set bit 3 in the detena reg. at 14h, which enables detection on port 4.")
        regString.Add("	det3			2	2		0	3			SO								0	0			Set bit 2 in the detena reg. at 14h, which enables detection on port 3.")
        regString.Add("	det2			1	1		0	2			SO								0	0			Set bit 1 in the detena reg. at 14h, which enables detection on port 2.")
        regString.Add("	det1			0	0		0	1			SO								0	0			Set bit 0 in the detena reg. at 14h, which enables detection on port 1.")
        ' pwrpb differs across columns: "SO" after the first address and "RC" after the other two.
        regString.Add("	pwrpb	pwrpb	1	7	0		0	4321		19h	SO	19h	RC	19h	RC	-					0		Power On/Off Pushbutton, RC. Force ports to power on or off regardless of the status of the port.")
        regString.Add("	off4			7	7		0	4			SO								0	0			Reset port 4.")
        regString.Add("	off3			6	6		0	3			SO								0	0			Reset port 3.")
        regString.Add("	off2			5	5		0	2			SO								0	0			Reset port 2.")
        regString.Add("	off1			4	4		0	1			SO								0	0			Reset port 1.")
        regString.Add("	on4			3	3		0	4			SO								0	0			Turn port 4 power on")
        regString.Add("	on3			2	2		0	3			SO								0	0			Turn port 3 power on")
        regString.Add("	on2			1	1		0	2			SO								0	0			Turn port 2 power on")
        regString.Add("	on1			0	0		0	1			SO								0	0			Turn port 1 power on")
        ' rstpb has "1" in element 3 but no bit range. Its field rows skip bit 5.
        regString.Add("	rstpb	rstpb	1				0	g		1Ah	SO	1Ah	SO	1Ah	SO	-							Reset Pushbutton, SO. Clear interrupts, reset the PSE or individual ports. The processor cannot read from this register. When an SMBus transaction sets a rst bit; the corresponding off bit in the pwrpb register is set.")
        ' Field rows under rstpb carry "g" or a port digit in element 8. An empty element 8
        ' therefore is not the only form a global field row takes.
        regString.Add("	intclr			7	7		0	g			SO								0	0			Clear all interrupt registers.")
        regString.Add("	pinclr			6	6		0	g			SO								0	0			Clear interrupt pin.")
        regString.Add("	rstall			4	4		0	g			SO								0	0			Reset the PSE. Setting this bit is identical to pulling the _RESET pin low.")
        regString.Add("	rst4			3	3		0	4			SO								0	0			Reset port 4.")
        regString.Add("	rst3			2	2		0	3			SO								0	0			Reset port 3.")
        regString.Add("	rst2			1	1		0	2			SO								0	0			Reset port 2.")
        regString.Add("	rst1			0	0		0	1			SO								0	0			Reset port 1.")
        ' From this header on, element 7 is 1 in every row until the end of the main table.
        regString.Add("Limit Timing							1																")
        ' tlim's element 8 is "12" rather than "g" or a four-digit port set, so element 8 can take
        ' other values too.
        regString.Add("	tlim	tlim		7	0		1	12		1Eh	R/W	1Eh	R/W	1Eh	R/W	-							tLIM timer duration for all ports. The port's tLIM timer counts up when the port is in current limit and resets when the port is not in current limit. If the timer expires then the port turns off and the tLIM bit in register 08h is set.")
        regString.Add("	tlim4			3	3		0	4			R/W								0000	0000			tLIM timer duration on port 4. If set, timer duration is 12ms (typ.). If clear, the timer is disabled.")
        regString.Add("	tlim3			2	2		0	3			R/W								0000	0000			tLIM timer duration on port 3. If set, timer duration is 12ms (typ.). If clear, the timer is disabled.")
        regString.Add("	tlim2			1	1		0	2			R/W								0000	0000			tLIM timer duration on port 2. If set, timer duration is 12ms (typ.). If clear, the timer is disabled.")
        regString.Add("	tlim1			0	0		0	1			R/W								0000	0000			tLIM timer duration on port 1. If set, timer duration is 12ms (typ.). If clear, the timer is disabled.")
        ' Second header named Configuration. To identify a section, use its position or its
        ' element 7 value, not its name alone.
        regString.Add("Configuration							1																")
        regString.Add("	firmware	firmware		7	0		1	g		41h	RO	41h	R/W	41h	R/W	-							Firmware Revision Code, RO.")
        ' rev spans the whole byte, bits 7 to 0. Its value columns are eight-character bit
        ' strings.
        regString.Add("	rev			7	0		1	g			RO								00000001	00000001			Firmware Revision Code.")
        regString.Add("	wdog	wdog	1	7	0		1	g		42h	RO	42h	R/W	42h	R/W	-							Watchdog Register, R/W. The PSE monitors activity on the SCL pin. If the SCL pin does not transition high or low in 2.5 seconds (typ.) the wdstat bit is set and ports are reset.  Also displays current status of over/under voltage conditions and thermal shutdown.")
        regString.Add("	tsd			7	7		1	g			RO								0	0			TSD monitor.  This bit is set when the chip is in thermal shutdown.")
        ' Four-bit field from bit 4 to bit 1. For a register byte 16h, binary 0001 0110, shifting
        ' right by 1 and masking with 0Fh gives 1011b, the value the description names.
        regString.Add("	wddis			4	1		1	g			R/W								1011	1011			Watchdog disable. When this field is set to 1011b the watchdog is disabled. Otherwise the SMBus watchdog is enabled.")
        regString.Add("	wdstat			0	0		1	g			RO								0	0			Status of the watchdog. When the watchdog times out, this bit is set and all ports are reset.  This bit must be clear for ports to be enabled.")
        regString.Add("	devid	devid					1	g		43h	RO	43h	R/W	43h	R/W	-							Device Identification Register, R/W.")
        ' Five-bit field (7 - 3 + 1), with a multi-line description built from several vbCrLf
        ' joins.
        regString.Add("	features			7	3		1	g			RO		R/W		R/W				00000	00000			Device features, RO." & vbCrLf & " 10001b (11h) = Gen 4 AF-Only;" & vbCrLf & " 01111b (0Fh) = Gen 4 LTPoE++ 90W;" & vbCrLf & " 01101b (0Dh) = Gen 4 LTPoE++ 70W;" & vbCrLf & " 01011b (0Bh) = Gen 4 LTPoE++ 52.7W;" & vbCrLf & " 01001b (09h) = Gen 4 LTPoE++ 38.7W;" & vbCrLf & " 00001b (01h) = Gen 4 AT;" & vbCrLf & " 00000b (00h) = Gen 2 or 3 (OBDEREN4259/4266)")
        ' Three-bit field, bits 2 to 0, in the same register as features.
        regString.Add("	numports			2	0		1	g			RO		R/W		R/W				000	000			Device number of ports RO. 000b=4 ports; 001b=8 ports; 010b=12 ports")
        ' The section name keeps its trailing space, because neither Add nor Split trims text.
        regString.Add("Global High Power Features 							1																")
        ' hpen spans all ports ("4321"). Its eight field rows each carry one port digit in element
        ' 8.
        regString.Add("	hpen	hpen					1	4321		44h	R/W	44h	R/W	44h	R/W	-							High Power Enable Register, R/W. This register enables the features in address 46h through 5Fh on a per port basis.")
        regString.Add("	poeppe4			7	7		1	4			R/W								0	1			Enable LTPOE++ features on port 4. When this bit is set, " & vbCrLf & "LTPoE++ physical classification is enabled and extended class information will be posted to the statp4 register.")
        regString.Add("	poeppe3			6	6		1	3			R/W								0	1			Enable LTPOE++ features on port 3. When this bit is set, " & vbCrLf & "LTPoE++ physical classification is enabled and extended class information will be posted to the statp3 register.")
        regString.Add("	poeppe2			5	5		1	2			R/W								0	1			Enable LTPOE++ features on port 2. When this bit is set, " & vbCrLf & "LTPoE++ physical classification is enabled and extended class information will be posted to the statp2 register.")
        regString.Add("	poeppe1			4	4		1	1			R/W								0	1			Enable LTPOE++ features on port 1. When this bit is set, " & vbCrLf & "LTPoE++ physical classification is enabled and extended class information will be posted to the statp1 register.")
        regString.Add("	hpen4			3	3		1	4			R/W								0	1			Enable high power features on port 4. When this bit is cleared, high power features are disabled and registers 55h through 58h have no effect.")
        regString.Add("	hpen3			2	2		1	3			R/W								0	1			Enable high power features on port 3. When this bit is cleared, high power features are disabled and registers 50h through 53h have no effect.")
        regString.Add("	hpen2			1	1		1	2			R/W								0	1			Enable high power features on port 2. When this bit is cleared, high power features are disabled and registers 4Bh through 4Eh have no effect.")
        regString.Add("	hpen1			0	0		1	1			R/W								0	1			Enable high power features on port 1. When this bit is cleared, high power features are disabled and registers 46h through 49h have no effect.")
        ' Each of the four per-port sections repeats the same register set, hpmd, cut, lim and
        ' hpstat, at different addresses.
        regString.Add("Port 1 High Power Features							1																")
        regString.Add("	hpmd1	hpmd1					1	1		46h	R/W	46h	R/W	46h	R/W	-							High Power Modes Port 1, R/W. Controls high power modes and features on port 1.")
        ' legen and pongen recur under every hpmd register with the same names, and element 8 of
        ' these field rows is empty. A field name is only unique together with the register row
        ' above it.
        regString.Add("	legen			1	1		1				R/W								0	0			Enable detection of legacy PDs by sensing for large capacitance on port. " & vbCrLf & "When this bit is set a PD with a large common mode capacitance will be reported as a valid signature (code 4 in the statp register).")
        regString.Add("	pongen			0	0		1				R/W								0	1			Enable Ping-Pong classification on port 1." & vbCrLf & "This feature is disabled for Type 1 (13W) PSEs.")
        ' cut1 carries "1" in element 3 and no bit range.
        regString.Add("	cut1	cut1	1				1	1		47h	R/W	47h	R/W	47h	R/W	-							Port 1 Overcurrent Cutoff Level, R/W. If the hpen1 bit in the hpen register at 44h is set, " & vbCrLf & "this register controls the overcurrent and DC disconnect thresholds. Otherwise the overcurrent threshold is 375mA.  See datasheet for settings information.")
        regString.Add("	rdis1			7	7		1				R/W								0	1			Adjust DC disconnect threshold on port 1 for sense resistor value: 0=0.5ohm, 1=0.25ohm.")
        regString.Add("	cutrng			6	6		1				R/W								0	1			Adjust overcurrent threshold range on port 1.  See datasheet.")
        ' Six-bit field, bits 5 to 0. Its value columns are six-character strings.
        regString.Add("	cut			5	0		1				R/W								100000	100000			Set threshold of overcurrent comparator on port 1. See datasheet.")
        ' Register and field can share a name, as lim1 does here. Only the empty element 2 marks
        ' the following lim1 row as a field.
        regString.Add("	lim1	lim1					1	1		48h	R/W	48h	R/W	48h	R/W	-							Current limit and foldback profiles for port 1, R/W. If the hpen1 bit in the hpen register at 44h is set, " & vbCrLf & "this register adjusts the current limit on port 1. Otherwise the current limit is 425 mA.")
        regString.Add("	lim1			7	0		1				R/W								00000000	10000000			Current Limit Setting.  See datasheet for information on configuring ILIM.")
        regString.Add("	hpstat1	hpstat1					1	1		49h	RO	49h	R/W	49h	R/W	-							Status of Advanced and High Power Features on Port 1, R/W.")
        regString.Add("	polavgevn			2	2		1				RO								0	0			The policing monitor has detected a 1 second averaged port current measurement above the p1_polcurravg threshold.")
        regString.Add("	fetbad			1	1		1				RO								0	0			The External FET has likely failed.  See the FETBAD section for more information.")
        regString.Add("	pongpd			0	0		1				RO								0	0			This bit is set when class 4 is measured during both events in a ping-pong classification.")
        regString.Add("Port 2 High Power Features							1																")
        ' The third address column of port 2's registers (46h to 49h) repeats port 1's addresses,
        ' while the first two columns hold port 2's own addresses.
        regString.Add("	hpmd2	hpmd2					1	2		4Bh	R/W	4Bh	R/W	46h	R/W	-							High Power Modes Port 2, R/W. Controls high power modes and features on port 2.")
        regString.Add("	legen			1	1		1				R/W								0	0			Enable detection of legacy PDs by sensing for large capacitance on port. " & vbCrLf & "When this bit is set a PD with a large common mode capacitance will be reported as a valid signature (code 4 in the statp register).")
        regString.Add("	pongen			0	0		1				R/W								0	1			Enable Ping-Pong classification on port 2." & vbCrLf & "This feature is disabled for Type 1 (13W) PSEs.")
        regString.Add("	cut2	cut2	1				1	2		4Ch	R/W	4Ch	R/W	47h	R/W	-							Port 2 Overcurrent Cutoff Level, R/W. If the hpen2 bit in the hpen register at 44h is set, " & vbCrLf & "this register controls the overcurrent and DC disconnect thresholds. Otherwise the overcurrent threshold is 375mA.  See datasheet for settings information.")
        regString.Add("	rdis2			7	7		1				R/W								0	1			Adjust DC disconnect threshold on port 2 for sense resistor value: 0=0.5ohm, 1=0.25ohm.")
        regString.Add("	cutrng			6	6		1				R/W								0	1			Adjust overcurrent threshold range on port 2.  See datasheet.")
        regString.Add("	cut			5	0		1				R/W								100000	100000			Set threshold of overcurrent comparator on port 2. See datasheet.")
        regString.Add("	lim2	lim2					1	2		4Dh	R/W	4Dh	R/W	48h	R/W	-							Current limit and foldback profiles for port 2, R/W. If the hpen2 bit in the hpen register at 44h is set, " & vbCrLf & "this register adjusts the current limit on port 2. Otherwise the current limit is 425 mA.")
        regString.Add("	lim2			7	0		1				R/W								00000000	10000000			Current Limit Setting.  See datasheet for information on configuring ILIM.")
        regString.Add("	hpstat2	hpstat2					1	2		4Eh	RO	4Eh	R/W	49h	R/W	-							Status of Advanced and High Power Features on Port 2, R/W.")
        regString.Add("	polavgevn			2	2		1				RO								0	0			The policing monitor has detected a 1 second averaged port current measurement above the p2_polcurravg threshold.")
        regString.Add("	fetbad			1	1		1				RO								0	0			The External FET has likely failed.  See the FETBAD section for more information.")
        regString.Add("	pongpd			0	0		1				RO								0	0			This bit is set when class 4 is measured during both events in a ping-pong classification.")
        regString.Add("Port 3 High Power Features							1																")
        regString.Add("	hpmd3	hpmd3					1	3		50h	R/W	50h	R/W	46h	R/W	-							High Power Modes Port 3, R/W. Controls high power modes and features on port 3.")
        regString.Add("	legen			1	1		1				R/W								0	0			Enable detection of legacy PDs by sensing for large capacitance on port. " & vbCrLf & "When this bit is set a PD with a large common mode capacitance will be reported as a valid signature (code 4 in the statp register).")
        regString.Add("	pongen			0	0		1				R/W								0	1			Enable Ping-Pong classification on port 3." & vbCrLf & "This feature is disabled for Type 1 (13W) PSEs.")
        regString.Add("	cut3	cut3	1				1	3		51h	R/W	51h	R/W	47h	R/W	-							Port 3 Overcurrent Cutoff Level, R/W. If the hpen3 bit in the hpen register at 44h is set, " & vbCrLf & "this register controls the overcurrent and DC disconnect thresholds. Otherwise the overcurrent threshold is 375mA.  See datasheet for settings information.")
        regString.Add("	rdis3			7	7		1				R/W								0	1			Adjust DC disconnect threshold on port 3 for sense resistor value: 0=0.5ohm, 1=0.25ohm.")
        regString.Add("	cutrng			6	6		1				R/W								0	1			Adjust overcurrent threshold range on port 3.  See datasheet.")
        regString.Add("	cut			5	0		1				R/W								100000	100000			Set threshold of overcurrent comparator on port 3. See datasheet.")
        regString.Add("	lim3	lim3					1	3		52h	R/W	52h	R/W	48h	R/W	-							Current limit and foldback profiles for port 3, R/W. If the hpen3 bit in the hpen register at 44h is set, " & vbCrLf & "this register adjusts the current limit on port 3. Otherwise the current limit is 425 mA.")
        regString.Add("	lim3			7	0		1				R/W								00000000	10000000			Current Limit Setting.  See datasheet for information on configuring ILIM.")
        regString.Add("	hpstat3	hpstat3					1	3		53h	RO	53h	R/W	49h	R/W	-							Status of Advanced and High Power Features on Port 3, R/W.")
        regString.Add("	polavgevn			2	2		1				RO								0	0			The policing monitor has detected a 1 second averaged port current measurement above the p3_polcurravg threshold.")
        regString.Add("	fetbad			1	1		1				RO								0	0			The External FET has likely failed.  See the FETBAD section for more information.")
        regString.Add("	pongpd			0	0		1				RO								0	0			This bit is set when class 4 is measured during both events in a ping-pong classification.")
        regString.Add("Port 4 High Power Features							1																")
        regString.Add("	hpmd4	hpmd4					1	4		55h	R/W	55h	R/W	46h	R/W	-							High Power Modes Port 4, R/W. Controls high power modes and features on port 4.")
        regString.Add("	legen			1	1		1				R/W								0	0			Enable detection of legacy PDs by sensing for large capacitance on port. " & vbCrLf & "When this bit is set a PD with a large common mode capacitance will be reported as a valid signature (code 4 in the statp register).")
        regString.Add("	pongen			0	0		1				R/W								0	1			Enable Ping-Pong classification on port 4." & vbCrLf & "This feature is disabled for Type 1 (13W) PSEs.")
        regString.Add("	cut4	cut4	1				1	4		56h	R/W	56h	R/W	47h	R/W	-							Port 4 Overcurrent Cutoff Level, R/W. If the hpen4 bit in the hpen register at 44h is set, " & vbCrLf & "this register controls the overcurrent and DC disconnect thresholds. Otherwise the overcurrent threshold is 375mA.  See datasheet for settings information.")
        regString.Add("	rdis4			7	7		1				R/W								0	1			Adjust DC disconnect threshold on port 4 for sense resistor value: 0=0.5ohm, 1=0.25ohm.")
        regString.Add("	cutrng			6	6		1				R/W								0	1			Adjust overcurrent threshold range on port 4.  See datasheet.")
        regString.Add("	cut			5	0		1				R/W								100000	100000			Set threshold of overcurrent comparator on port 4. See datasheet.")
        regString.Add("	lim4	lim4					1	4		57h	R/W	57h	R/W	48h	R/W	-							Current limit and foldback profiles for port 4, R/W. If the hpen4 bit in the hpen register at 44h is set, " & vbCrLf & "this register adjusts the current limit on port 4. Otherwise the current limit is 425 mA.")
        regString.Add("	lim4			7	0		1				R/W								00000000	10000000			Current Limit Setting.  See datasheet for information on configuring ILIM.")
        regString.Add("	hpstat4	hpstat4					1	4		58h	RO	58h	R/W	49h	R/W	-							Status of Advanced and High Power Features on Port 4, R/W.")
        regString.Add("	polavgevn			2	2		1				RO								0	0			The policing monitor has detected a 1 second averaged port current measurement above the p4_polcurravg threshold.")
        regString.Add("	fetbad			1	1		1				RO								0	0			The External FET has likely failed.  See the FETBAD section for more information.")
        regString.Add("	pongpd			0	0		1				RO								0	0			This bit is set when class 4 is measured during both events in a ping-pong classification.")
        ' Final row, with no tab, so it splits into a one-element array holding "End".
        regString.Add("End")
    End Sub

    ''' <summary>
    ''' Fills regString through initTabString, then splits each entry into regArray and returns that
    ''' array. No return type is declared, so the function returns Object, and callers receive the
    ''' same array object held in the public field. Calling it twice appends the table a second
    ''' time, because neither regString nor regArray is reset.
    ''' </summary>
    Public Function createMainFormStrings()
        ' Declared Object, so the s.Split call below is late-bound and resolved at run time, which
        ' requires Option Strict Off.
        Dim s As Object

        ' This call must come before the loop, because regString is empty until initTabString
        ' runs.
        initTabString()

        ' Walks regString in insertion order, so regArray rows keep the same order as the Add
        ' calls.
        For Each s In regString
            ' Skips any Nothing entry, so it never becomes a row or leaves a gap in regArray.
            If s Is Nothing Then
                Continue For
            End If
            ' Grows the array by exactly one slot, keeping existing rows. The first pass turns
            ' UBound -1 into 0, so row n lands at index n - 1. ReDim Preserve copies the whole
            ' array on each pass, so total copying grows with the square of the row count.
            ReDim Preserve regArray(UBound(regArray) + 1)
            ' Split keeps an empty string between consecutive tabs and after trailing tabs, so
            ' each value's index is fixed by the tabs before it. Header rows, for example, end in
            ' several empty elements.
            regArray(UBound(regArray)) = s.Split(vbTab)           ' Add results in next element of array
        Next
        ' Returns the module's own array, not a copy: a caller that changes an inner row also
        ' changes regArray.
        Return regArray
    End Function

    ''' <summary>
    ''' Appends the second table's rows, using the same tab layout as the main table. Every row here
    ''' carries 0 in element 7, and the table ends with "End".
    ''' </summary>
    Private Sub initAuxTabString()
        ' Section header with the same column shape as the main table's headers.
        auxString.Add("Non-isolated GPIO							0									#REF!							")
        ' Register row with a 2 to 0 range and "0" in element 8. Its field rows below also use "0"
        ' there.
        auxString.Add("	gpiooen	gpiooen		2	0		0	0		20h	R/W	20h	R/W	20h	R/W								General Purpose IO Output Enable, R/W")
        auxString.Add("	gpiooen1			1	1		0	0											0	0			GP1 Output Enable. See bit 0 description.")
        ' The vbCrLf joins make this a three-line description inside a single element.
        auxString.Add("	gpiooen0			0	0		0	0											0	0			GP0 Output Enable. When set this output is enabled and con be controlled via gpioout bit 0. " & vbCrLf & "When cleared this output operates in read-only mode. " & vbCrLf & "Input status can be read from gpioin bit 0.")
        auxString.Add("	gpioout	gpioout		2	0		0	0		21h	R/W	21h	R/W	21h	R/W								General Purpose IO Output Value, R/W")
        auxString.Add("	gpioout1			1	1		0	0											0	0			GP1 Output State")
        auxString.Add("	gpioout0			0	0		0	0											0	0			GP0 Output State")
        auxString.Add("	gpioin	gpioin		2	0		0	0		22h	R/W	22h	R/W	22h	R/W								General Purpose IO Input Value, R/W")
        auxString.Add("	gpioin1			1	1		0	0											0	0			GP1 Input Value")
        auxString.Add("	gpioin0			0	0		0	0											0	0			GP0 Input Value")
        auxString.Add("ADC Configuration							0									#REF!							")
        ' portmonconf has "1" in element 3 and a 7 to 0 range, but only bit 1 has a field row.
        auxString.Add("	portmonconf	portmonconf	1	7	0		0	g		2Dh	R/W	2Dh	R/W	2Dh	R/W	-							Port Monitor Configuration")
        auxString.Add("	filter_type			1	1		0	g											0	0			When this bit is set, the reported port currents represent only the previous 100ms window. " & vbCrLf & "When this bit is clear, the reported port currents are updated every 100ms, but represent the rolling average of the previous 1sec window.")
        auxString.Add("MSD Advanced 							0									#REF!							")
        ' Full-byte range 7 to 0, with a single field row for bit 0.
        auxString.Add("	msdpinmode	msdpinmode		7	0		0	g		5Bh	R/W	5Bh	R/W	5Bh	R/W	-							MSD Pin Mode, R/W. The lowest addressed quad controls the operation of all quads in a multi-quad chip.")
        auxString.Add("	msdpolaritycntrl			0	0		0	g											0	0			MSD Polarity Control. " & vbCrLf & "Defines the active state of the MSDb pin.  " & vbCrLf & "When cleared, MSDb active level is low (compatible with legacy Linear PSE devices.) " & vbCrLf & "When asserted, the MSD pin is active high.")
        auxString.Add("Policing							0									#REF!							")
        ' The policing registers carry their port number in element 3 and "203" in element 9. They
        ' also fill the three columns after the address columns ("ahw", "16", access code), which
        ' other rows leave empty.
        auxString.Add("	p1_polcurravg	p1_polcurravg	1				0	1	203	61h	R/W	61h	R/W	61h	R/W	ahw	16	R/W					Port 1 Police Average Current, R/W")
        ' Field row with the register's name but an empty element 2. It covers bits 7 to 0 and
        ' repeats the port number in element 3.
        auxString.Add("	p1_polcurravg		1	7	0		0	1	203							ahw	16	0	00000000	00000000			Specifies a port current threshold. " & vbCrLf & "If the one second averaged port current window meets or exceeds the specified threshold, " & vbCrLf & "the port will be turned off and a tCUT event will be recorded. " & vbCrLf & "In addition, the hpstatN register will record a polevnavg event. " & vbCrLf & "The LSB size is 15.625mA for 0.25ohm sense resistors and 7.81mA for 0.5ohm. " & vbCrLf & "When this register is zero, average policing is disabled for this port.")
        auxString.Add("	p2_polcurravg	p2_polcurravg	2				0	2	203	65h	R/W	65h	R/W	65h	R/W	ahw	16	R/W					Port 2 Police Average Current, R/W")
        ' For each policing pair, element 3 of both the register row and the field row holds the
        ' same port digit; here it is 2.
        auxString.Add("	p2_polcurravg		2	7	0		0	1	203							ahw	16	0	00000000	00000000			Specifies a port current threshold. " & vbCrLf & "If the one second averaged port current window meets or exceeds the specified threshold, " & vbCrLf & "the port will be turned off and a tCUT event will be recorded. " & vbCrLf & "In addition, the hpstatN register will record a polevnavg event. " & vbCrLf & "The LSB size is 15.625mA for 0.25ohm sense resistors and 7.81mA for 0.5ohm. " & vbCrLf & "When this register is zero, average policing is disabled for this port.")
        auxString.Add("	p3_polcurravg	p3_polcurravg	3				0	3	203	69h	R/W	69h	R/W	69h	R/W	ahw	16	R/W					Port 3 Police Average Current, R/W")
        auxString.Add("	p3_polcurravg		3	7	0		0	1	203							ahw	16	0	00000000	00000000			Specifies a port current threshold. " & vbCrLf & "If the one second averaged port current window meets or exceeds the specified threshold, " & vbCrLf & "the port will be turned off and a tCUT event will be recorded. " & vbCrLf & "In addition, the hpstatN register will record a polevnavg event. " & vbCrLf & "The LSB size is 15.625mA for 0.25ohm sense resistors and 7.81mA for 0.5ohm. " & vbCrLf & "When this register is zero, average policing is disabled for this port.")
        auxString.Add("	p4_polcurravg	p4_polcurravg	4				0	4	203	6Dh	R/W	6Dh	R/W	6Dh	R/W	ahw	16	R/W					Port 4 Police Average Current, R/W")
        auxString.Add("	p4_polcurravg		4	7	0		0	1	203							ahw	16	0	00000000	00000000			Specifies a port current threshold. " & vbCrLf & "If the one second averaged port current window meets or exceeds the specified threshold, " & vbCrLf & "the port will be turned off and a tCUT event will be recorded. " & vbCrLf & "In addition, the hpstatN register will record a polevnavg event. " & vbCrLf & "The LSB size is 15.625mA for 0.25ohm sense resistors and 7.81mA for 0.5ohm. " & vbCrLf & "When this register is zero, average policing is disabled for this port.")
        ' The isolated GPIO section mirrors the non-isolated one: three registers, each with
        ' fields for bits 1 and 0.
        auxString.Add("Isolated GPIO							0									#REF!							")
        auxString.Add("	xiooen	xiooen		2	0		0	0		70h	R/W	70h	R/W	70h	R/W								Isolated General Purpose IO Output Enable, R/W")
        auxString.Add("	xiooen1			1	1		0	0											0	0			XIO1 Output Enable. See bit 0 description.")
        ' A single description element holding three lines.
        auxString.Add("	xiooen0			0	0		0	0											0	0			XIO0 Output Enable. When set this output is enabled and con be controlled via gpioout bit 0. " & vbCrLf & "When cleared this output operates in read-only mode. " & vbCrLf & "Input status can be read from gpioin bit 0.")
        auxString.Add("	xioout	xioout		2	0		0	0		71h	R/W	71h	R/W	71h	R/W								Isolated General Purpose IO Output Value, R/W")
        auxString.Add("	xioout1			1	1		0	0											0	0			Isolated XIO1 Output State")
        auxString.Add("	xioout0			0	0		0	0											0	0			Isolated XIO0 Output State")
        auxString.Add("	xioin	xioin		2	0		0	0		72h	R/W	72h	R/W	72h	R/W								Isolated General Purpose IO Input Value, R/W")
        auxString.Add("	xioin1			1	1		0	0											0	0			XIO1 Input Value")
        auxString.Add("	xioin0			0	0		0	0											0	0			XIO0 Input Value")
        ' Closing row of the second table; it splits into the one-element array {"End"}.
        auxString.Add("End")
    End Sub

    ''' <summary>
    ''' Same process as createMainFormStrings, applied to auxString and auxArray. It returns the
    ''' module's auxArray object itself, and each call appends another copy of the rows.
    ''' </summary>
    Public Function createAuxFormStrings()
        Dim s As Object

        ' Must run before the loop, because auxString is filled only here.
        initAuxTabString()

        ' Enumerates auxString in the order initAuxTabString added the rows.
        For Each s In auxString
            If s Is Nothing Then
                Continue For
            End If
            ' Same one-slot growth as for regArray: the first row goes to index 0, starting from
            ' UBound -1.
            ReDim Preserve auxArray(UBound(auxArray) + 1)
            ' Tab-only split, so descriptions keep their embedded CR LF and empty columns keep
            ' their positions.
            auxArray(UBound(auxArray)) = s.Split(vbTab)           ' Add results in next element of array
        Next
        ' The caller shares this array with the public auxArray field.
        Return auxArray
    End Function

End Module
