''' <summary>
''' Holds the register map of a device as named constants, with nothing executable. Each register
''' has an address constant, followed by an ord_/msk_ pair for every field in it. The ord_ value is
''' the bit position of the field's lowest bit. The msk_ value is the field's bits already shifted
''' into place, so a field reads as (byte And msk) &gt;&gt; ord. Sixteen-bit quantities are split
''' across two adjacent byte registers named with lsb and msb suffixes.
''' </summary>
Module superPdHw
    ''' <summary>
    ''' A field with ord 0 and mask &amp;HFF spans the whole byte, so the register value is the
    ''' field value with no shifting. For one-bit fields the mask always equals 1 &lt;&lt; ord, for
    ''' example &amp;H80 with ord 7.
    ''' </summary>
    Public Const pddevid = &H0
    Public Const ord_pddevid_hwid = &H0
    Public Const msk_pddevid_hwid = &HFF

    Public Const pdrevid = &H1
    Public Const ord_pdrevid_rev = &H0
    Public Const msk_pdrevid_rev = &HFF

    Public Const pdstate = &H10
    Public Const ord_pdstate_currstate = &H0
    Public Const msk_pdstate_currstate = &HFF

    ''' <summary>
    ''' This status byte packs three flags in bits 7 to 5, a three-bit field in bits 4 to 2 and two
    ''' flags in bits 1 and 0, so all eight bits belong to some field.
    ''' </summary>
    Public Const pdstatus = &H11
    Public Const ord_pdstatus_tponerror = &H7
    Public Const msk_pdstatus_tponerror = &H80
    Public Const ord_pdstatus_pg = &H6
    Public Const msk_pdstatus_pg = &H40
    Public Const ord_pdstatus_inrush = &H5
    Public Const msk_pdstatus_inrush = &H20
    ''' <summary>
    ''' Worked example: a status byte of &amp;H2C gives (&amp;H2C And &amp;H1C) = &amp;H0C, shifted
    ''' right by 2 gives class type 3; bit 5 is also set, so the inrush flag reads 1.
    ''' </summary>
    Public Const ord_pdstatus_classtype = &H2
    Public Const msk_pdstatus_classtype = &H1C
    Public Const ord_pdstatus_classing = &H1
    Public Const msk_pdstatus_classing = &H2
    Public Const ord_pdstatus_detecting = &H0
    Public Const msk_pdstatus_detecting = &H1

    Public Const pdstatus2 = &H12
    ''' <summary>
    ''' The pulse count occupies the upper nibble, giving 0 to 15; a byte of &amp;H53 gives
    ''' (&amp;H53 And &amp;HF0) &gt;&gt; 4 = 5, with bits 1 and 0 both set as well.
    ''' </summary>
    Public Const ord_pdstatus2_pulsecount = &H4
    Public Const msk_pdstatus2_pulsecount = &HF0
    ''' <summary>
    ''' The mask covers bits 3 and 2; no meaning for their values is defined here.
    ''' </summary>
    Public Const ord_pdstatus2_reserved = &H2
    Public Const msk_pdstatus2_reserved = &HC
    Public Const ord_pdstatus2_lowmpsen = &H1
    Public Const msk_pdstatus2_lowmpsen = &H2
    Public Const ord_pdstatus2_autoclassen = &H0
    Public Const msk_pdstatus2_autoclassen = &H1

    Public Const pdresult = &H13
    ''' <summary>
    ''' Only the low nibble is mapped, so the granted value ranges from 0 to 15 and bits 7 to 4
    ''' belong to no field in this module.
    ''' </summary>
    Public Const ord_pdresult_clsgranted = &H0
    Public Const msk_pdresult_clsgranted = &HF

    ''' <summary>
    ''' The back-off value is sixteen bits, with the low byte at the lower address; the value is msb
    ''' * 256 + lsb, so bytes &amp;H2C at &amp;H14 and &amp;H01 at &amp;H15 give &amp;H12C = 300.
    ''' </summary>
    Public Const backofflsb = &H14
    Public Const ord_backofflsb_backofflsb = &H0
    Public Const msk_backofflsb_backofflsb = &HFF

    Public Const backoffmsb = &H15
    Public Const ord_backoffmsb_backoffmsb = &H0
    Public Const msk_backoffmsb_backoffmsb = &HFF

    ''' <summary>
    ''' Every bit of this control byte is a separate one-bit field, from bit 7 down to bit 0.
    ''' </summary>
    Public Const pdcontrol = &H20
    Public Const ord_pdcontrol_resetpd = &H7
    Public Const msk_pdcontrol_resetpd = &H80
    Public Const ord_pdcontrol_clspoeppen = &H6
    Public Const msk_pdcontrol_clspoeppen = &H40
    Public Const ord_pdcontrol_cls2en = &H5
    Public Const msk_pdcontrol_cls2en = &H20
    Public Const ord_pdcontrol_clsen = &H4
    Public Const msk_pdcontrol_clsen = &H10
    Public Const ord_pdcontrol_cls4en = &H3
    Public Const msk_pdcontrol_cls4en = &H8
    Public Const ord_pdcontrol_cls5en = &H2
    Public Const msk_pdcontrol_cls5en = &H4
    Public Const ord_pdcontrol_autoclsen = &H1
    Public Const msk_pdcontrol_autoclsen = &H2
    Public Const ord_pdcontrol_pden = &H0
    Public Const msk_pdcontrol_pden = &H1

    Public Const detctrl = &H21
    ''' <summary>
    ''' Bit 4 is a flag, and the low nibble holds a selector from 0 to 15; bits 7 to 5 have no
    ''' constants.
    ''' </summary>
    Public Const ord_detctrl_shortdiodes = &H4
    Public Const msk_detctrl_shortdiodes = &H10
    Public Const ord_detctrl_detsel = &H0
    Public Const msk_detctrl_detsel = &HF

    Public Const clsctrl = &H22
    ''' <summary>
    ''' The selector spans bits 4 to 1, range 0 to 15. Writing 5 means (5 &lt;&lt; 1) And &amp;H1E =
    ''' &amp;H0A, merged into the byte with bit 0, which is the bound flag, left unchanged.
    ''' </summary>
    Public Const ord_clsctrl_clssel = &H1
    Public Const msk_clsctrl_clssel = &H1E
    Public Const ord_clsctrl_clsbound = &H0
    Public Const msk_clsctrl_clsbound = &H1

    ''' <summary>
    ''' Six one-bit fields fill bits 5 to 0; bits 7 and 6 are outside every mask.
    ''' </summary>
    Public Const overen = &H23
    Public Const ord_overen_stayon = &H5
    Public Const msk_overen_stayon = &H20
    Public Const ord_overen_currpulse = &H4
    Public Const msk_overen_currpulse = &H10
    Public Const ord_overen_currover = &H3
    Public Const msk_overen_currover = &H8
    Public Const ord_overen_markover = &H2
    Public Const msk_overen_markover = &H4
    Public Const ord_overen_inrushover = &H1
    Public Const msk_overen_inrushover = &H2
    Public Const ord_overen_clsover = &H0
    Public Const msk_overen_clsover = &H1

    Public Const pdslave = &H24
    Public Const ord_pdslave_currslavemode = &H0
    Public Const msk_pdslave_currslavemode = &H1

    Public Const pdtypecntrl = &H25
    Public Const ord_pdtypecntrl_dualsigen = &H4
    Public Const msk_pdtypecntrl_dualsigen = &H10
    Public Const ord_pdtypecntrl_superpdtype = &H0
    Public Const msk_pdtypecntrl_superpdtype = &HF

    ''' <summary>
    ''' Bits 5 to 0 sit at the same positions as the matching fields of the register at &amp;H23,
    ''' and bits 7 and 6 add two more flags, so a mask from one lines up with the other.
    ''' </summary>
    Public Const setcontrols = &H26
    Public Const ord_setcontrols_setpden = &H7
    Public Const msk_setcontrols_setpden = &H80
    Public Const ord_setcontrols_setcurrloaden = &H6
    Public Const msk_setcontrols_setcurrloaden = &H40
    Public Const ord_setcontrols_setstayon = &H5
    Public Const msk_setcontrols_setstayon = &H20
    Public Const ord_setcontrols_setcurrpulse = &H4
    Public Const msk_setcontrols_setcurrpulse = &H10
    Public Const ord_setcontrols_setcurrover = &H3
    Public Const msk_setcontrols_setcurrover = &H8
    Public Const ord_setcontrols_setmarkover = &H2
    Public Const msk_setcontrols_setmarkover = &H4
    Public Const ord_setcontrols_setinrushover = &H1
    Public Const msk_setcontrols_setinrushover = &H2
    Public Const ord_setcontrols_setclsover = &H0
    Public Const msk_setcontrols_setclsover = &H1

    ''' <summary>
    ''' The layout matches the register at &amp;H26 bit for bit, except that bit 6 has no constant
    ''' here.
    ''' </summary>
    Public Const clrcontrols = &H27
    Public Const ord_clrcontrols_clrpden = &H7
    Public Const msk_clrcontrols_clrpden = &H80
    Public Const ord_clrcontrols_clrstayon = &H5
    Public Const msk_clrcontrols_clrstayon = &H20
    Public Const ord_clrcontrols_clrcurrpulse = &H4
    Public Const msk_clrcontrols_clrcurrpulse = &H10
    Public Const ord_clrcontrols_clrcurrover = &H3
    Public Const msk_clrcontrols_clrcurrover = &H8
    Public Const ord_clrcontrols_clrmarkover = &H2
    Public Const msk_clrcontrols_clrmarkover = &H4
    Public Const ord_clrcontrols_clrinrushover = &H1
    Public Const msk_clrcontrols_clrinrushover = &H2
    Public Const ord_clrcontrols_clrclsover = &H0
    Public Const msk_clrcontrols_clrclsover = &H1

    ''' <summary>
    ''' Another lsb/msb pair with the low byte first, combined the same way as the back-off pair.
    ''' </summary>
    Public Const conndlylsb = &H2A
    Public Const ord_conndlylsb_conndlylsb = &H0
    Public Const msk_conndlylsb_conndlylsb = &HFF

    Public Const conndlymsb = &H2B
    Public Const ord_conndlymsb_conndlymsb = &H0
    Public Const msk_conndlymsb_conndlymsb = &HFF

    Public Const dlycntrl = &H2C
    ''' <summary>
    ''' Two flags in bits 1 and 0; the rest of the byte is unmapped.
    ''' </summary>
    Public Const ord_dlycntrl_openSigRelay = &H1
    Public Const msk_dlycntrl_openSigRelay = &H2
    Public Const ord_dlycntrl_dlycntrlen = &H0
    Public Const msk_dlycntrl_dlycntrlen = &H1

    ''' <summary>
    ''' Six sixteen-bit values follow in lsb/msb pairs, with each lsb at an even address and its msb
    ''' at the next odd address, running from &amp;H30 to &amp;H3B.
    ''' </summary>
    Public Const clsi1lsb = &H30
    Public Const ord_clsi1lsb_clsi1lsb = &H0
    Public Const msk_clsi1lsb_clsi1lsb = &HFF

    Public Const clsi1msb = &H31
    Public Const ord_clsi1msb_clsi1msb = &H0
    Public Const msk_clsi1msb_clsi1msb = &HFF

    Public Const clsi2lsb = &H32
    Public Const ord_clsi2lsb_clsi2lsb = &H0
    Public Const msk_clsi2lsb_clsi2lsb = &HFF

    Public Const clsi2msb = &H33
    Public Const ord_clsi2msb_clsi2msb = &H0
    Public Const msk_clsi2msb_clsi2msb = &HFF

    Public Const clsi3lsb = &H34
    Public Const ord_clsi3lsb_clsi3lsb = &H0
    Public Const msk_clsi3lsb_clsi3lsb = &HFF

    Public Const clsi3msb = &H35
    Public Const ord_clsi3msb_clsi3msb = &H0
    Public Const msk_clsi3msb_clsi3msb = &HFF

    Public Const markilsb = &H36
    Public Const ord_markilsb_markilsb = &H0
    Public Const msk_markilsb_markilsb = &HFF

    Public Const markimsb = &H37
    Public Const ord_markimsb_markimsb = &H0
    Public Const msk_markimsb_markimsb = &HFF

    Public Const clsi4lsb = &H38
    Public Const ord_clsi4lsb_clsi4lsb = &H0
    Public Const msk_clsi4lsb_clsi4lsb = &HFF

    Public Const clsi4msb = &H39
    Public Const ord_clsi4msb_clsi4msb = &H0
    Public Const msk_clsi4msb_clsi4msb = &HFF

    Public Const clsi5lsb = &H3A
    Public Const ord_clsi5lsb_clsi5lsb = &H0
    Public Const msk_clsi5lsb_clsi5lsb = &HFF

    Public Const clsi5msb = &H3B
    Public Const ord_clsi5msb_clsi5msb = &H0
    Public Const msk_clsi5msb_clsi5msb = &HFF

    ''' <summary>
    ''' Four lsb-first pairs occupy &amp;H40 to &amp;H47.
    ''' </summary>
    Public Const inrushlsb = &H40
    Public Const ord_inrushlsb_inrushlsb = &H0
    Public Const msk_inrushlsb_inrushlsb = &HFF

    Public Const inrushmsb = &H41
    Public Const ord_inrushmsb_inrushmsb = &H0
    Public Const msk_inrushmsb_inrushmsb = &HFF

    Public Const curr1lsb = &H42
    Public Const ord_curr1lsb_curr1lsb = &H0
    Public Const msk_curr1lsb_curr1lsb = &HFF

    Public Const curr1msb = &H43
    Public Const ord_curr1msb_curr1msb = &H0
    Public Const msk_curr1msb_curr1msb = &HFF

    Public Const curr2lsb = &H44
    Public Const ord_curr2lsb_curr2lsb = &H0
    Public Const msk_curr2lsb_curr2lsb = &HFF

    Public Const curr2msb = &H45
    Public Const ord_curr2msb_curr2msb = &H0
    Public Const msk_curr2msb_curr2msb = &HFF

    Public Const curr3lsb = &H46
    Public Const ord_curr3lsb_curr3lsb = &H0
    Public Const msk_curr3lsb_curr3lsb = &HFF

    Public Const curr3msb = &H47
    Public Const ord_curr3msb_curr3msb = &H0
    Public Const msk_curr3msb_curr3msb = &HFF

    ''' <summary>
    ''' This block repeats the layout of the block at &amp;H40 at an offset of &amp;H10, so each
    ''' t-prefixed register sits exactly &amp;H10 above its counterpart, for example &amp;H44 and
    ''' &amp;H54.
    ''' </summary>
    Public Const tinrushlsb = &H50
    Public Const ord_tinrushlsb_tinrushlsb = &H0
    Public Const msk_tinrushlsb_tinrushlsb = &HFF

    Public Const tinrushmsb = &H51
    Public Const ord_tinrushmsb_tinrushmsb = &H0
    Public Const msk_tinrushmsb_tinrushmsb = &HFF

    Public Const tcurr1lsb = &H52
    Public Const ord_tcurr1lsb_tcurr1lsb = &H0
    Public Const msk_tcurr1lsb_tcurr1lsb = &HFF

    Public Const tcurr1msb = &H53
    Public Const ord_tcurr1msb_tcurr1msb = &H0
    Public Const msk_tcurr1msb_tcurr1msb = &HFF

    Public Const tcurr2lsb = &H54
    Public Const ord_tcurr2lsb_tcurr2lsb = &H0
    Public Const msk_tcurr2lsb_tcurr2lsb = &HFF

    Public Const tcurr2msb = &H55
    Public Const ord_tcurr2msb_tcurr2msb = &H0
    Public Const msk_tcurr2msb_tcurr2msb = &HFF

    Public Const tcurr3lsb = &H56
    Public Const ord_tcurr3lsb_tcurr3lsb = &H0
    Public Const msk_tcurr3lsb_tcurr3lsb = &HFF

    Public Const tcurr3msb = &H57
    Public Const ord_tcurr3msb_tcurr3msb = &H0
    Public Const msk_tcurr3msb_tcurr3msb = &HFF

    Public Const currentctl = &H58
    ''' <summary>
    ''' Two flags in bits 1 and 0.
    ''' </summary>
    Public Const ord_currentctl_evilpd = &H1
    Public Const msk_currentctl_evilpd = &H2
    Public Const ord_currentctl_currloaden = &H0
    Public Const msk_currentctl_currloaden = &H1

    Public Const exttrig = &H60
    Public Const ord_exttrig_sel = &H0
    Public Const msk_exttrig_sel = &HFF

    Public Const adccompctl = &H62
    ''' <summary>
    ''' Two one-bit selectors in bits 1 and 0.
    ''' </summary>
    Public Const ord_adccompctl_comp2sel = &H1
    Public Const msk_adccompctl_comp2sel = &H2
    Public Const ord_adccompctl_comp1sel = &H0
    Public Const msk_adccompctl_comp1sel = &H1

    ''' <summary>
    ''' Unlike the earlier pairs, these put the msb at the lower address, so the bytes must not be
    ''' combined as lsb-first. Bytes &amp;H03 at &amp;H68 and &amp;HE8 at &amp;H69 give &amp;H3E8 =
    ''' 1000.
    ''' </summary>
    Public Const adc1msb = &H68
    Public Const ord_adc1msb_adc1msb = &H0
    Public Const msk_adc1msb_adc1msb = &HFF

    Public Const adc1lsb = &H69
    Public Const ord_adc1lsb_adc1lsb = &H0
    Public Const msk_adc1lsb_adc1lsb = &HFF

    Public Const adc2msb = &H6A
    Public Const ord_adc2msb_adc2msb = &H0
    Public Const msk_adc2msb_adc2msb = &HFF

    Public Const adc2lsb = &H6B
    Public Const ord_adc2lsb_adc2lsb = &H0
    Public Const msk_adc2lsb_adc2lsb = &HFF

    ''' <summary>
    ''' The same msb-first order holds for both comparator pairs at &amp;H6C to &amp;H6F.
    ''' </summary>
    Public Const adccomp1msb = &H6C
    Public Const ord_adccomp1msb_adccomp1msb = &H0
    Public Const msk_adccomp1msb_adccomp1msb = &HFF

    Public Const adccomp1lsb = &H6D
    Public Const ord_adccomp1lsb_adccomp1lsb = &H0
    Public Const msk_adccomp1lsb_adccomp1lsb = &HFF

    Public Const adccomp2msb = &H6E
    Public Const ord_adccomp2msb_adccomp2msb = &H0
    Public Const msk_adccomp2msb_adccomp2msb = &HFF

    Public Const adccomp2lsb = &H6F
    Public Const ord_adccomp2lsb_adccomp2lsb = &H0
    Public Const msk_adccomp2lsb_adccomp2lsb = &HFF

    Public Const scopectl = &H70
    ''' <summary>
    ''' Flags sit in bits 5, 4, 2, 1 and 0; bit 3 and bits 7 and 6 have no constants.
    ''' </summary>
    Public Const ord_scopectl_chan2en = &H5
    Public Const msk_scopectl_chan2en = &H20
    Public Const ord_scopectl_chan1en = &H4
    Public Const msk_scopectl_chan1en = &H10
    Public Const ord_scopectl_edgeRise = &H2
    Public Const msk_scopectl_edgeRise = &H4
    Public Const ord_scopectl_newdata = &H1
    Public Const msk_scopectl_newdata = &H2
    Public Const ord_scopectl_run = &H0
    Public Const msk_scopectl_run = &H1

    ''' <summary>
    ''' A full-byte value with no sub-fields.
    ''' </summary>
    Public Const scopetrig = &H71
    Public Const ord_scopetrig_scopetrig = &H0
    Public Const msk_scopetrig_scopetrig = &HFF

    Public Const scopedepth = &H73
    ''' <summary>
    ''' Two fields share this byte: level in bits 5 and 4 (0 to 3) and depth in bits 2 to 0 (0 to
    ''' 7). A byte of &amp;H25 gives level (&amp;H20 &gt;&gt; 4) = 2 and depth 5.
    ''' </summary>
    Public Const ord_scopedepth_level = &H4
    Public Const msk_scopedepth_level = &H30
    Public Const ord_scopedepth_depth = &H0
    Public Const msk_scopedepth_depth = &H7

    Public Const scoperate = &H74
    ''' <summary>
    ''' A three-bit field in bits 2 to 0, range 0 to 7; the upper five bits are unmapped.
    ''' </summary>
    Public Const ord_scoperate_rate = &H0
    Public Const msk_scoperate_rate = &H7

    ''' <summary>
    ''' The data register is read as a whole byte, with ord 0 and mask &amp;HFF.
    ''' </summary>
    Public Const scopedata = &H75
    Public Const ord_scopedata_data = &H0
    Public Const msk_scopedata_data = &HFF

End Module
