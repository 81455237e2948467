''' <summary>
''' Names the addresses of a register map that runs from 0 to 255 with gaps, and names the bit
''' fields inside each register; every mask fits in one byte. Each field has an ord constant, the
''' position of its lowest bit, and a msk constant, its bits in place. A field therefore reads as
''' (value And msk) &gt;&gt; ord and is replaced with (value And Not msk) Or ((field &lt;&lt; ord)
''' And msk). Many registers repeat one layout for suffixes 1 to 4 at regular address and bit
''' strides, so a suffix number can compute positions that match the named constants. The module
''' holds only Integer constants, with no state and no methods.
''' </summary>
Module digitalHw

    'addr #regName 
    '0  #intstat
    Public Const intstat As Integer = 0
    ''' <summary>
    ''' Every single-bit field in the module follows the rule seen here: msk equals 1 shifted left
    ''' by ord, so &amp;H80 = 1 &lt;&lt; 7. A bit tests as set with (value And msk) &lt;&gt; 0, or
    ''' reads as 0 or 1 with (value And msk) &gt;&gt; ord; for &amp;HC1 the test on &amp;H80 is
    ''' nonzero and the shift gives 1. The eight fields here cover bits 7 through 0 with no gap, so
    ''' their masks OR together to &amp;HFF.
    ''' </summary>
    Public Const ord_intstat_supply As Integer = 7 '#bit7
    Public Const msk_intstat_supply As Integer = &H80
    Public Const ord_intstat_tstart As Integer = 6 '#bit6
    Public Const msk_intstat_tstart As Integer = &H40
    Public Const ord_intstat_tcut As Integer = 5 '#bit5
    Public Const msk_intstat_tcut As Integer = &H20
    Public Const ord_intstat_class As Integer = 4 '#bit4
    Public Const msk_intstat_class As Integer = &H10
    Public Const ord_intstat_det As Integer = 3 '#bit3
    Public Const msk_intstat_det As Integer = &H8
    Public Const ord_intstat_dis As Integer = 2 '#bit2
    Public Const msk_intstat_dis As Integer = &H4
    Public Const ord_intstat_pwrgd As Integer = 1 '#bit1
    Public Const msk_intstat_pwrgd As Integer = &H2
    Public Const ord_intstat_pwrena As Integer = 0 '#bit0
    Public Const msk_intstat_pwrena As Integer = &H1

    '1  #intmask
    Public Const intmask As Integer = 1
    ''' <summary>
    ''' Each intmask field has the same suffix, ord and msk as its intstat namesake at address 0, so
    ''' either set of constants tests either register bit for bit; editing one layout without the
    ''' other breaks that match.
    ''' </summary>
    Public Const ord_intmask_supply As Integer = 7 '#bit7
    Public Const msk_intmask_supply As Integer = &H80
    Public Const ord_intmask_tstart As Integer = 6 '#bit6
    Public Const msk_intmask_tstart As Integer = &H40
    Public Const ord_intmask_tcut As Integer = 5 '#bit5
    Public Const msk_intmask_tcut As Integer = &H20
    Public Const ord_intmask_class As Integer = 4 '#bit4
    Public Const msk_intmask_class As Integer = &H10
    Public Const ord_intmask_det As Integer = 3 '#bit3
    Public Const msk_intmask_det As Integer = &H8
    Public Const ord_intmask_dis As Integer = 2 '#bit2
    Public Const msk_intmask_dis As Integer = &H4
    Public Const ord_intmask_pwrgd As Integer = 1 '#bit1
    Public Const msk_intmask_pwrgd As Integer = &H2
    Public Const ord_intmask_pwrena As Integer = 0 '#bit0
    Public Const msk_intmask_pwrena As Integer = &H1

    '2  #pwrevn
    Public Const pwrevn As Integer = 2
    ''' <summary>
    ''' Suffixed fields here are packed so that suffix N of the upper group sits at bit N + 3 and
    ''' suffix N of the lower group at bit N - 1: pwrgd3 is at 3 + 3 = 6, mask &amp;H40, and pwrena3
    ''' at 3 - 1 = 2, mask &amp;H4. A suffix number N therefore selects a field as 1 &lt;&lt; (N +
    ''' 3) or 1 &lt;&lt; (N - 1), and this matches the named masks for N from 1 to 4 only.
    ''' </summary>
    Public Const ord_pwrevn_pwrgd4 As Integer = 7 '#bit7
    Public Const msk_pwrevn_pwrgd4 As Integer = &H80
    Public Const ord_pwrevn_pwrgd3 As Integer = 6 '#bit6
    Public Const msk_pwrevn_pwrgd3 As Integer = &H40
    Public Const ord_pwrevn_pwrgd2 As Integer = 5 '#bit5
    Public Const msk_pwrevn_pwrgd2 As Integer = &H20
    Public Const ord_pwrevn_pwrgd1 As Integer = 4 '#bit4
    Public Const msk_pwrevn_pwrgd1 As Integer = &H10
    Public Const ord_pwrevn_pwrena4 As Integer = 3 '#bit3
    Public Const msk_pwrevn_pwrena4 As Integer = &H8
    Public Const ord_pwrevn_pwrena3 As Integer = 2 '#bit2
    Public Const msk_pwrevn_pwrena3 As Integer = &H4
    Public Const ord_pwrevn_pwrena2 As Integer = 1 '#bit1
    Public Const msk_pwrevn_pwrena2 As Integer = &H2
    Public Const ord_pwrevn_pwrena1 As Integer = 0 '#bit0
    Public Const msk_pwrevn_pwrena1 As Integer = &H1

    '3  #pwrevn_cor
    Public Const pwrevn_cor As Integer = 3
    ''' <summary>
    ''' Address 3 repeats the address 2 layout name for name, so msk_pwrevn_pwrgd1 and
    ''' msk_pwrevn_cor_pwrgd1 are both &amp;H10. The same holds for the detevn, fltevn, tsevn and
    ''' supevn pairs below: each _cor register sits one address above its partner and carries
    ''' identical masks.
    ''' </summary>
    Public Const ord_pwrevn_cor_pwrgd4 As Integer = 7 '#bit7
    Public Const msk_pwrevn_cor_pwrgd4 As Integer = &H80
    Public Const ord_pwrevn_cor_pwrgd3 As Integer = 6 '#bit6
    Public Const msk_pwrevn_cor_pwrgd3 As Integer = &H40
    Public Const ord_pwrevn_cor_pwrgd2 As Integer = 5 '#bit5
    Public Const msk_pwrevn_cor_pwrgd2 As Integer = &H20
    Public Const ord_pwrevn_cor_pwrgd1 As Integer = 4 '#bit4
    Public Const msk_pwrevn_cor_pwrgd1 As Integer = &H10
    Public Const ord_pwrevn_cor_pwrena4 As Integer = 3 '#bit3
    Public Const msk_pwrevn_cor_pwrena4 As Integer = &H8
    Public Const ord_pwrevn_cor_pwrena3 As Integer = 2 '#bit2
    Public Const msk_pwrevn_cor_pwrena3 As Integer = &H4
    Public Const ord_pwrevn_cor_pwrena2 As Integer = 1 '#bit1
    Public Const msk_pwrevn_cor_pwrena2 As Integer = &H2
    Public Const ord_pwrevn_cor_pwrena1 As Integer = 0 '#bit0
    Public Const msk_pwrevn_cor_pwrena1 As Integer = &H1

    '4  #detevn
    Public Const detevn As Integer = 4
    ''' <summary>
    ''' Class fields take bits 7:4 and det fields bits 3:0. Masking with &amp;HF0 and shifting right
    ''' by 4 yields the class bits as one four-bit number with class1 lowest: for &amp;H52 that is
    ''' 5, meaning class3 and class1 are set, and &amp;H52 And &amp;HF = 2 means det2 is set.
    ''' </summary>
    Public Const ord_detevn_class4 As Integer = 7 '#bit7
    Public Const msk_detevn_class4 As Integer = &H80
    Public Const ord_detevn_class3 As Integer = 6 '#bit6
    Public Const msk_detevn_class3 As Integer = &H40
    Public Const ord_detevn_class2 As Integer = 5 '#bit5
    Public Const msk_detevn_class2 As Integer = &H20
    Public Const ord_detevn_class1 As Integer = 4 '#bit4
    Public Const msk_detevn_class1 As Integer = &H10
    Public Const ord_detevn_det4 As Integer = 3 '#bit3
    Public Const msk_detevn_det4 As Integer = &H8
    Public Const ord_detevn_det3 As Integer = 2 '#bit2
    Public Const msk_detevn_det3 As Integer = &H4
    Public Const ord_detevn_det2 As Integer = 1 '#bit1
    Public Const msk_detevn_det2 As Integer = &H2
    Public Const ord_detevn_det1 As Integer = 0 '#bit0
    Public Const msk_detevn_det1 As Integer = &H1

    '5  #detevn_cor
    Public Const detevn_cor As Integer = 5
    ''' <summary>
    ''' Layout identical to detevn at address 4, mask for mask, for example &amp;H80 for class4 and
    ''' &amp;H1 for det1.
    ''' </summary>
    Public Const ord_detevn_cor_class4 As Integer = 7 '#bit7
    Public Const msk_detevn_cor_class4 As Integer = &H80
    Public Const ord_detevn_cor_class3 As Integer = 6 '#bit6
    Public Const msk_detevn_cor_class3 As Integer = &H40
    Public Const ord_detevn_cor_class2 As Integer = 5 '#bit5
    Public Const msk_detevn_cor_class2 As Integer = &H20
    Public Const ord_detevn_cor_class1 As Integer = 4 '#bit4
    Public Const msk_detevn_cor_class1 As Integer = &H10
    Public Const ord_detevn_cor_det4 As Integer = 3 '#bit3
    Public Const msk_detevn_cor_det4 As Integer = &H8
    Public Const ord_detevn_cor_det3 As Integer = 2 '#bit2
    Public Const msk_detevn_cor_det3 As Integer = &H4
    Public Const ord_detevn_cor_det2 As Integer = 1 '#bit1
    Public Const msk_detevn_cor_det2 As Integer = &H2
    Public Const ord_detevn_cor_det1 As Integer = 0 '#bit0
    Public Const msk_detevn_cor_det1 As Integer = &H1

    '6  #fltevn
    Public Const fltevn As Integer = 6
    ''' <summary>
    ''' dis fields hold the upper nibble and tcut fields the lower, by the N + 3 and N - 1 rule. The
    ''' two fields for one suffix N OR to &amp;H11 &lt;&lt; (N - 1), so dis1 and tcut1 together are
    ''' &amp;H11 and one And tests both.
    ''' </summary>
    Public Const ord_fltevn_dis4 As Integer = 7 '#bit7
    Public Const msk_fltevn_dis4 As Integer = &H80
    Public Const ord_fltevn_dis3 As Integer = 6 '#bit6
    Public Const msk_fltevn_dis3 As Integer = &H40
    Public Const ord_fltevn_dis2 As Integer = 5 '#bit5
    Public Const msk_fltevn_dis2 As Integer = &H20
    Public Const ord_fltevn_dis1 As Integer = 4 '#bit4
    Public Const msk_fltevn_dis1 As Integer = &H10
    Public Const ord_fltevn_tcut4 As Integer = 3 '#bit3
    Public Const msk_fltevn_tcut4 As Integer = &H8
    Public Const ord_fltevn_tcut3 As Integer = 2 '#bit2
    Public Const msk_fltevn_tcut3 As Integer = &H4
    Public Const ord_fltevn_tcut2 As Integer = 1 '#bit1
    Public Const msk_fltevn_tcut2 As Integer = &H2
    Public Const ord_fltevn_tcut1 As Integer = 0 '#bit0
    Public Const msk_fltevn_tcut1 As Integer = &H1

    '7  #fltevn_cor
    Public Const fltevn_cor As Integer = 7
    ''' <summary>
    ''' Mirrors fltevn at address 6 mask for mask; the per-suffix pair mask &amp;H11 &lt;&lt; (N -
    ''' 1) works here too, giving &amp;H88 for suffix 4.
    ''' </summary>
    Public Const ord_fltevn_cor_dis4 As Integer = 7 '#bit7
    Public Const msk_fltevn_cor_dis4 As Integer = &H80
    Public Const ord_fltevn_cor_dis3 As Integer = 6 '#bit6
    Public Const msk_fltevn_cor_dis3 As Integer = &H40
    Public Const ord_fltevn_cor_dis2 As Integer = 5 '#bit5
    Public Const msk_fltevn_cor_dis2 As Integer = &H20
    Public Const ord_fltevn_cor_dis1 As Integer = 4 '#bit4
    Public Const msk_fltevn_cor_dis1 As Integer = &H10
    Public Const ord_fltevn_cor_tcut4 As Integer = 3 '#bit3
    Public Const msk_fltevn_cor_tcut4 As Integer = &H8
    Public Const ord_fltevn_cor_tcut3 As Integer = 2 '#bit2
    Public Const msk_fltevn_cor_tcut3 As Integer = &H4
    Public Const ord_fltevn_cor_tcut2 As Integer = 1 '#bit1
    Public Const msk_fltevn_cor_tcut2 As Integer = &H2
    Public Const ord_fltevn_cor_tcut1 As Integer = 0 '#bit0
    Public Const msk_fltevn_cor_tcut1 As Integer = &H1

    '8  #tsevn
    Public Const tsevn As Integer = 8
    ''' <summary>
    ''' tlim fields occupy bits 7:4 and tstart fields bits 3:0. A single bit is set with value Or
    ''' msk and cleared with value And Not msk: with &amp;HFF, clearing tlim2 gives &amp;HDF. The
    ''' constants are Integer, so Not &amp;H20 is the Integer -33, and only its low byte &amp;HDF
    ''' matters once the result is stored back as a byte.
    ''' </summary>
    Public Const ord_tsevn_tlim4 As Integer = 7 '#bit7
    Public Const msk_tsevn_tlim4 As Integer = &H80
    Public Const ord_tsevn_tlim3 As Integer = 6 '#bit6
    Public Const msk_tsevn_tlim3 As Integer = &H40
    Public Const ord_tsevn_tlim2 As Integer = 5 '#bit5
    Public Const msk_tsevn_tlim2 As Integer = &H20
    Public Const ord_tsevn_tlim1 As Integer = 4 '#bit4
    Public Const msk_tsevn_tlim1 As Integer = &H10
    Public Const ord_tsevn_tstart4 As Integer = 3 '#bit3
    Public Const msk_tsevn_tstart4 As Integer = &H8
    Public Const ord_tsevn_tstart3 As Integer = 2 '#bit2
    Public Const msk_tsevn_tstart3 As Integer = &H4
    Public Const ord_tsevn_tstart2 As Integer = 1 '#bit1
    Public Const msk_tsevn_tstart2 As Integer = &H2
    Public Const ord_tsevn_tstart1 As Integer = 0 '#bit0
    Public Const msk_tsevn_tstart1 As Integer = &H1

    '9  #tsevn_cor
    Public Const tsevn_cor As Integer = 9
    ''' <summary>
    ''' Same tlim and tstart layout as tsevn at address 8, with equal masks for equal names.
    ''' </summary>
    Public Const ord_tsevn_cor_tlim4 As Integer = 7 '#bit7
    Public Const msk_tsevn_cor_tlim4 As Integer = &H80
    Public Const ord_tsevn_cor_tlim3 As Integer = 6 '#bit6
    Public Const msk_tsevn_cor_tlim3 As Integer = &H40
    Public Const ord_tsevn_cor_tlim2 As Integer = 5 '#bit5
    Public Const msk_tsevn_cor_tlim2 As Integer = &H20
    Public Const ord_tsevn_cor_tlim1 As Integer = 4 '#bit4
    Public Const msk_tsevn_cor_tlim1 As Integer = &H10
    Public Const ord_tsevn_cor_tstart4 As Integer = 3 '#bit3
    Public Const msk_tsevn_cor_tstart4 As Integer = &H8
    Public Const ord_tsevn_cor_tstart3 As Integer = 2 '#bit2
    Public Const msk_tsevn_cor_tstart3 As Integer = &H4
    Public Const ord_tsevn_cor_tstart2 As Integer = 1 '#bit1
    Public Const msk_tsevn_cor_tstart2 As Integer = &H2
    Public Const ord_tsevn_cor_tstart1 As Integer = 0 '#bit0
    Public Const msk_tsevn_cor_tstart1 As Integer = &H1

    '10  #supevn
    Public Const supevn As Integer = 10
    ''' <summary>
    ''' Only six of the eight bits have constants: bits 7 to 4, bit 1 and bit 0. Their masks OR to
    ''' &amp;HF3, so a test built from these constants alone never reports bits 3 or 2.
    ''' </summary>
    Public Const ord_supevn_overtemp As Integer = 7 '#bit7
    Public Const msk_supevn_overtemp As Integer = &H80
    Public Const ord_supevn_fetbad As Integer = 6 '#bit6
    Public Const msk_supevn_fetbad As Integer = &H40
    Public Const ord_supevn_uvlo3 As Integer = 5 '#bit5
    Public Const msk_supevn_uvlo3 As Integer = &H20
    Public Const ord_supevn_uvlo48 As Integer = 4 '#bit4
    Public Const msk_supevn_uvlo48 As Integer = &H10
    ''' <summary>
    ''' A bit named reserved still gets an ord and a msk, 1 and &amp;H2, so it is tested and shifted
    ''' like any other field.
    ''' </summary>
    Public Const ord_supevn_reserved As Integer = 1 '#bit1
    Public Const msk_supevn_reserved As Integer = &H2
    Public Const ord_supevn_swfail As Integer = 0 '#bit0
    Public Const msk_supevn_swfail As Integer = &H1

    '11  #supevn_cor
    Public Const supevn_cor As Integer = 11
    ''' <summary>
    ''' Repeats the supevn layout, including the reserved bit and the unnamed bits 3:2; its masks
    ''' likewise OR to &amp;HF3.
    ''' </summary>
    Public Const ord_supevn_cor_overtemp As Integer = 7 '#bit7
    Public Const msk_supevn_cor_overtemp As Integer = &H80
    Public Const ord_supevn_cor_fetbad As Integer = 6 '#bit6
    Public Const msk_supevn_cor_fetbad As Integer = &H40
    Public Const ord_supevn_cor_uvlo3 As Integer = 5 '#bit5
    Public Const msk_supevn_cor_uvlo3 As Integer = &H20
    Public Const ord_supevn_cor_uvlo48 As Integer = 4 '#bit4
    Public Const msk_supevn_cor_uvlo48 As Integer = &H10
    Public Const ord_supevn_cor_reserved As Integer = 1 '#bit1
    Public Const msk_supevn_cor_reserved As Integer = &H2
    Public Const ord_supevn_cor_swfail As Integer = 0 '#bit0
    Public Const msk_supevn_cor_swfail As Integer = &H1

    '12  #statp1
    Public Const statp1 As Integer = 12
    ''' <summary>
    ''' These are the first multi-bit fields: class spans bits 7:4 and detect bits 3:0, and ord is
    ''' the field's lowest bit. A field reads as (value And msk) &gt;&gt; ord, so &amp;H43 gives
    ''' class (&amp;H43 And &amp;HF0) &gt;&gt; 4 = 4 and detect &amp;H43 And &amp;HF = 3. Each
    ''' four-bit field ranges 0 to 15, and the two masks together cover the whole byte.
    ''' </summary>
    Public Const ord_statp1_class As Integer = 4 '#bit7:4
    Public Const msk_statp1_class As Integer = &HF0
    Public Const ord_statp1_detect As Integer = 0 '#bit3:0
    Public Const msk_statp1_detect As Integer = &HF

    '13  #statp2
    Public Const statp2 As Integer = 13
    ''' <summary>
    ''' statp1 to statp4 sit at consecutive addresses 12 to 15, so the one for suffix N is at statp1
    ''' + N - 1; statp3 is 12 + 2 = 14. All four share the class and detect masks &amp;HF0 and
    ''' &amp;HF.
    ''' </summary>
    Public Const ord_statp2_class As Integer = 4 '#bit7:4
    Public Const msk_statp2_class As Integer = &HF0
    Public Const ord_statp2_detect As Integer = 0 '#bit3:0
    Public Const msk_statp2_detect As Integer = &HF

    '14  #statp3
    Public Const statp3 As Integer = 14
    ''' <summary>
    ''' Writing a class back uses (value And Not &amp;HF0) Or ((cls &lt;&lt; 4) And &amp;HF0);
    ''' putting cls 9 into &amp;H43 gives &amp;H03 Or &amp;H90 = &amp;H93, and detect stays 3.
    ''' </summary>
    Public Const ord_statp3_class As Integer = 4 '#bit7:4
    Public Const msk_statp3_class As Integer = &HF0
    Public Const ord_statp3_detect As Integer = 0 '#bit3:0
    Public Const msk_statp3_detect As Integer = &HF

    '15  #statp4
    Public Const statp4 As Integer = 15
    ''' <summary>
    ''' The final And with the mask in a write keeps an oversized value from spilling: 17 &lt;&lt; 4
    ''' = &amp;H110, which &amp;HF0 trims to &amp;H10, field value 1, instead of setting bit 8
    ''' outside the byte.
    ''' </summary>
    Public Const ord_statp4_class As Integer = 4 '#bit7:4
    Public Const msk_statp4_class As Integer = &HF0
    Public Const ord_statp4_detect As Integer = 0 '#bit3:0
    Public Const msk_statp4_detect As Integer = &HF

    '16  #statpwr
    Public Const statpwr As Integer = 16
    ''' <summary>
    ''' pg fields fill bits 7:4 and pe fields bits 3:0 by the N + 3 and N - 1 rule. For &amp;H35 the
    ''' upper nibble 3 shows pg1 and pg2 set, and &amp;H35 And &amp;HF = 5 shows pe1 and pe3 set.
    ''' </summary>
    Public Const ord_statpwr_pg4 As Integer = 7 '#bit7
    Public Const msk_statpwr_pg4 As Integer = &H80
    Public Const ord_statpwr_pg3 As Integer = 6 '#bit6
    Public Const msk_statpwr_pg3 As Integer = &H40
    Public Const ord_statpwr_pg2 As Integer = 5 '#bit5
    Public Const msk_statpwr_pg2 As Integer = &H20
    Public Const ord_statpwr_pg1 As Integer = 4 '#bit4
    Public Const msk_statpwr_pg1 As Integer = &H10
    Public Const ord_statpwr_pe4 As Integer = 3 '#bit3
    Public Const msk_statpwr_pe4 As Integer = &H8
    Public Const ord_statpwr_pe3 As Integer = 2 '#bit2
    Public Const msk_statpwr_pe3 As Integer = &H4
    Public Const ord_statpwr_pe2 As Integer = 1 '#bit1
    Public Const msk_statpwr_pe2 As Integer = &H2
    Public Const ord_statpwr_pe1 As Integer = 0 '#bit0
    Public Const msk_statpwr_pe1 As Integer = &H1

    '17  #statpin
    Public Const statpin As Integer = 17
    ''' <summary>
    ''' Bit 7 has no constant, and mode is bit 6. The four ad fields run down from bit 5 to bit 2,
    ''' so their masks OR to &amp;H3C and (value And &amp;H3C) &gt;&gt; 2 returns them as one number
    ''' with ad0 lowest. For &amp;H6A that is &amp;H28 &gt;&gt; 2 = 10, meaning ad3 and ad1 are set,
    ''' with mode and 4pvalid also set.
    ''' </summary>
    Public Const ord_statpin_mode As Integer = 6 '#bit6
    Public Const msk_statpin_mode As Integer = &H40
    Public Const ord_statpin_ad3 As Integer = 5 '#bit5
    Public Const msk_statpin_ad3 As Integer = &H20
    Public Const ord_statpin_ad2 As Integer = 4 '#bit4
    Public Const msk_statpin_ad2 As Integer = &H10
    Public Const ord_statpin_ad1 As Integer = 3 '#bit3
    Public Const msk_statpin_ad1 As Integer = &H8
    Public Const ord_statpin_ad0 As Integer = 2 '#bit2
    Public Const msk_statpin_ad0 As Integer = &H4
    Public Const ord_statpin_4pvalid As Integer = 1 '#bit1
    Public Const msk_statpin_4pvalid As Integer = &H2
    Public Const ord_statpin_auto As Integer = 0 '#bit0
    Public Const msk_statpin_auto As Integer = &H1

    '18  #opmd
    Public Const opmd As Integer = 18
    ''' <summary>
    ''' These are two-bit fields: suffix N has ord 2 * (N - 1) and mask 3 &lt;&lt; ord, so opmd3
    ''' gets ord 4 and &amp;H30. The byte &amp;HB4 reads opmd4 = 2, opmd3 = 3, opmd2 = 1 and opmd1 =
    ''' 0. Setting opmd2 to 3 gives (&amp;HB4 And Not &amp;HC) Or (3 &lt;&lt; 2) = &amp;HB0 Or
    ''' &amp;HC = &amp;HBC, leaving the other three fields unchanged.
    ''' </summary>
    Public Const ord_opmd_opmd4 As Integer = 6 '#bit7:6
    Public Const msk_opmd_opmd4 As Integer = &HC0
    Public Const ord_opmd_opmd3 As Integer = 4 '#bit5:4
    Public Const msk_opmd_opmd3 As Integer = &H30
    Public Const ord_opmd_opmd2 As Integer = 2 '#bit3:2
    Public Const msk_opmd_opmd2 As Integer = &HC
    Public Const ord_opmd_opmd1 As Integer = 0 '#bit1:0
    Public Const msk_opmd_opmd1 As Integer = &H3

    '19  #disena
    Public Const disena As Integer = 19
    ''' <summary>
    ''' eml_ac fields take the upper nibble and dc fields the lower, in the N + 3 and N - 1
    ''' arrangement. ORing the four masks of one half acts on every suffix at once: &amp;HF0 for all
    ''' eml_ac bits, &amp;HF for all dc bits.
    ''' </summary>
    Public Const ord_disena_eml_ac4 As Integer = 7 '#bit7
    Public Const msk_disena_eml_ac4 As Integer = &H80
    Public Const ord_disena_eml_ac3 As Integer = 6 '#bit6
    Public Const msk_disena_eml_ac3 As Integer = &H40
    Public Const ord_disena_eml_ac2 As Integer = 5 '#bit5
    Public Const msk_disena_eml_ac2 As Integer = &H20
    Public Const ord_disena_eml_ac1 As Integer = 4 '#bit4
    Public Const msk_disena_eml_ac1 As Integer = &H10
    Public Const ord_disena_dc4 As Integer = 3 '#bit3
    Public Const msk_disena_dc4 As Integer = &H8
    Public Const ord_disena_dc3 As Integer = 2 '#bit2
    Public Const msk_disena_dc3 As Integer = &H4
    Public Const ord_disena_dc2 As Integer = 1 '#bit1
    Public Const msk_disena_dc2 As Integer = &H2
    Public Const ord_disena_dc1 As Integer = 0 '#bit0
    Public Const msk_disena_dc1 As Integer = &H1

    '20  #detena
    Public Const detena As Integer = 20
    ''' <summary>
    ''' cls fields are bits 7:4 and det fields bits 3:0. detena, detpb and detevn, at addresses 20,
    ''' 24 and 4, place suffix N's fields at the same two bits, so 1 &lt;&lt; (N + 3) and 1 &lt;&lt;
    ''' (N - 1) select the matching pair in each; detevn calls the upper ones class instead of cls.
    ''' </summary>
    Public Const ord_detena_cls4 As Integer = 7 '#bit7
    Public Const msk_detena_cls4 As Integer = &H80
    Public Const ord_detena_cls3 As Integer = 6 '#bit6
    Public Const msk_detena_cls3 As Integer = &H40
    Public Const ord_detena_cls2 As Integer = 5 '#bit5
    Public Const msk_detena_cls2 As Integer = &H20
    Public Const ord_detena_cls1 As Integer = 4 '#bit4
    Public Const msk_detena_cls1 As Integer = &H10
    Public Const ord_detena_det4 As Integer = 3 '#bit3
    Public Const msk_detena_det4 As Integer = &H8
    Public Const ord_detena_det3 As Integer = 2 '#bit2
    Public Const msk_detena_det3 As Integer = &H4
    Public Const ord_detena_det2 As Integer = 1 '#bit1
    Public Const msk_detena_det2 As Integer = &H2
    Public Const ord_detena_det1 As Integer = 0 '#bit0
    Public Const msk_detena_det1 As Integer = &H1

    '21  #dconf
    Public Const dconf As Integer = 21
    ''' <summary>
    ''' 4pvalid fields occupy bits 7:4 and midsp fields bits 3:0. A field name that begins with a
    ''' digit works only because it follows the ord_ or msk_ prefix; a Visual Basic identifier
    ''' cannot start with a digit.
    ''' </summary>
    Public Const ord_dconf_4pvalid4 As Integer = 7 '#bit7
    Public Const msk_dconf_4pvalid4 As Integer = &H80
    Public Const ord_dconf_4pvalid3 As Integer = 6 '#bit6
    Public Const msk_dconf_4pvalid3 As Integer = &H40
    Public Const ord_dconf_4pvalid2 As Integer = 5 '#bit5
    Public Const msk_dconf_4pvalid2 As Integer = &H20
    Public Const ord_dconf_4pvalid1 As Integer = 4 '#bit4
    Public Const msk_dconf_4pvalid1 As Integer = &H10
    Public Const ord_dconf_midsp4 As Integer = 3 '#bit3
    Public Const msk_dconf_midsp4 As Integer = &H8
    Public Const ord_dconf_midsp3 As Integer = 2 '#bit2
    Public Const msk_dconf_midsp3 As Integer = &H4
    Public Const ord_dconf_midsp2 As Integer = 1 '#bit1
    Public Const msk_dconf_midsp2 As Integer = &H2
    Public Const ord_dconf_midsp1 As Integer = 0 '#bit0
    Public Const msk_dconf_midsp1 As Integer = &H1

    '22  #pconf
    Public Const pconf As Integer = 22
    ''' <summary>
    ''' forcepwr fields are bits 7:4 and cxn_chk fields bits 3:0; the two fields for suffix 2 alone
    ''' are &amp;H20 Or &amp;H2 = &amp;H22.
    ''' </summary>
    Public Const ord_pconf_forcepwr4 As Integer = 7 '#bit7
    Public Const msk_pconf_forcepwr4 As Integer = &H80
    Public Const ord_pconf_forcepwr3 As Integer = 6 '#bit6
    Public Const msk_pconf_forcepwr3 As Integer = &H40
    Public Const ord_pconf_forcepwr2 As Integer = 5 '#bit5
    Public Const msk_pconf_forcepwr2 As Integer = &H20
    Public Const ord_pconf_forcepwr1 As Integer = 4 '#bit4
    Public Const msk_pconf_forcepwr1 As Integer = &H10
    Public Const ord_pconf_cxn_chk4 As Integer = 3 '#bit3
    Public Const msk_pconf_cxn_chk4 As Integer = &H8
    Public Const ord_pconf_cxn_chk3 As Integer = 2 '#bit2
    Public Const msk_pconf_cxn_chk3 As Integer = &H4
    Public Const ord_pconf_cxn_chk2 As Integer = 1 '#bit1
    Public Const msk_pconf_cxn_chk2 As Integer = &H2
    Public Const ord_pconf_cxn_chk1 As Integer = 0 '#bit0
    Public Const msk_pconf_cxn_chk1 As Integer = &H1

    '23  #mconf
    Public Const mconf As Integer = 23
    ''' <summary>
    ''' Bit 4 has no constant: intena, detchg and filter_type fill bits 7 to 5, and the msdmsk
    ''' fields bits 3:0. All the masks OR to &amp;HEF, so a value built only from these constants
    ''' leaves bit 4 clear.
    ''' </summary>
    Public Const ord_mconf_intena As Integer = 7 '#bit7
    Public Const msk_mconf_intena As Integer = &H80
    Public Const ord_mconf_detchg As Integer = 6 '#bit6
    Public Const msk_mconf_detchg As Integer = &H40
    Public Const ord_mconf_filter_type As Integer = 5 '#bit5
    Public Const msk_mconf_filter_type As Integer = &H20
    Public Const ord_mconf_msdmsk4 As Integer = 3 '#bit3
    Public Const msk_mconf_msdmsk4 As Integer = &H8
    Public Const ord_mconf_msdmsk3 As Integer = 2 '#bit2
    Public Const msk_mconf_msdmsk3 As Integer = &H4
    Public Const ord_mconf_msdmsk2 As Integer = 1 '#bit1
    Public Const msk_mconf_msdmsk2 As Integer = &H2
    Public Const ord_mconf_msdmsk1 As Integer = 0 '#bit0
    Public Const msk_mconf_msdmsk1 As Integer = &H1

    '24  #detpb
    Public Const detpb As Integer = 24
    ''' <summary>
    ''' Same cls and det split as detena at address 20, with equal masks for equal names.
    ''' </summary>
    Public Const ord_detpb_cls4 As Integer = 7 '#bit7
    Public Const msk_detpb_cls4 As Integer = &H80
    Public Const ord_detpb_cls3 As Integer = 6 '#bit6
    Public Const msk_detpb_cls3 As Integer = &H40
    Public Const ord_detpb_cls2 As Integer = 5 '#bit5
    Public Const msk_detpb_cls2 As Integer = &H20
    Public Const ord_detpb_cls1 As Integer = 4 '#bit4
    Public Const msk_detpb_cls1 As Integer = &H10
    Public Const ord_detpb_det4 As Integer = 3 '#bit3
    Public Const msk_detpb_det4 As Integer = &H8
    Public Const ord_detpb_det3 As Integer = 2 '#bit2
    Public Const msk_detpb_det3 As Integer = &H4
    Public Const ord_detpb_det2 As Integer = 1 '#bit1
    Public Const msk_detpb_det2 As Integer = &H2
    Public Const ord_detpb_det1 As Integer = 0 '#bit0
    Public Const msk_detpb_det1 As Integer = &H1

    '25  #pwrpb
    Public Const pwrpb As Integer = 25
    ''' <summary>
    ''' off fields are bits 7:4 and on fields bits 3:0. For one suffix the off mask is the on mask
    ''' shifted left by 4, so on3 is &amp;H4 and off3 is &amp;H40.
    ''' </summary>
    Public Const ord_pwrpb_off4 As Integer = 7 '#bit7
    Public Const msk_pwrpb_off4 As Integer = &H80
    Public Const ord_pwrpb_off3 As Integer = 6 '#bit6
    Public Const msk_pwrpb_off3 As Integer = &H40
    Public Const ord_pwrpb_off2 As Integer = 5 '#bit5
    Public Const msk_pwrpb_off2 As Integer = &H20
    Public Const ord_pwrpb_off1 As Integer = 4 '#bit4
    Public Const msk_pwrpb_off1 As Integer = &H10
    Public Const ord_pwrpb_on4 As Integer = 3 '#bit3
    Public Const msk_pwrpb_on4 As Integer = &H8
    Public Const ord_pwrpb_on3 As Integer = 2 '#bit2
    Public Const msk_pwrpb_on3 As Integer = &H4
    Public Const ord_pwrpb_on2 As Integer = 1 '#bit1
    Public Const msk_pwrpb_on2 As Integer = &H2
    Public Const ord_pwrpb_on1 As Integer = 0 '#bit0
    Public Const msk_pwrpb_on1 As Integer = &H1

    '26  #rstpb
    Public Const rstpb As Integer = 26
    ''' <summary>
    ''' Bits 7, 6 and 4 to 0 have constants; bit 5 has none. rstall at bit 4 sits just above the
    ''' four rst fields, whose masks OR to &amp;HF, and every mask in this register ORs to &amp;HDF.
    ''' </summary>
    Public Const ord_rstpb_intclr As Integer = 7 '#bit7
    Public Const msk_rstpb_intclr As Integer = &H80
    Public Const ord_rstpb_pinclr As Integer = 6 '#bit6
    Public Const msk_rstpb_pinclr As Integer = &H40
    Public Const ord_rstpb_rstall As Integer = 4 '#bit4
    Public Const msk_rstpb_rstall As Integer = &H10
    Public Const ord_rstpb_rst4 As Integer = 3 '#bit3
    Public Const msk_rstpb_rst4 As Integer = &H8
    Public Const ord_rstpb_rst3 As Integer = 2 '#bit2
    Public Const msk_rstpb_rst3 As Integer = &H4
    Public Const ord_rstpb_rst2 As Integer = 1 '#bit1
    Public Const msk_rstpb_rst2 As Integer = &H2
    Public Const ord_rstpb_rst1 As Integer = 0 '#bit0
    Public Const msk_rstpb_rst1 As Integer = &H1

    '27  #id
    Public Const id As Integer = 27
    ''' <summary>
    ''' dev spans the five bits 7:3 and rev the three bits 2:0, so dev ranges 0 to 31 and rev 0 to
    ''' 7. For &amp;H4B, dev is (&amp;H4B And &amp;HF8) &gt;&gt; 3 = &amp;H48 &gt;&gt; 3 = 9 and rev
    ''' is &amp;H4B And &amp;H7 = 3. Module members can be used without qualification, so a local
    ''' named id hides the address constant; digitalHw.id still reaches it.
    ''' </summary>
    Public Const ord_id_dev As Integer = 3 '#bit7:3
    Public Const msk_id_dev As Integer = &HF8
    Public Const ord_id_rev As Integer = 0 '#bit2:0
    Public Const msk_id_rev As Integer = &H7

    '28  #smbctrl
    Public Const smbctrl As Integer = 28
    ''' <summary>
    ''' quad is a three-bit field at bits 6:4, ranging 0 to 7 and read as (value And &amp;H70)
    ''' &gt;&gt; 4; bits 7 and 3 have no constants. For &amp;H52, quad is 5, and of the single-bit
    ''' fields only smbact at bit 1 is set.
    ''' </summary>
    Public Const ord_smbctrl_quad As Integer = 4 '#bit6:4
    Public Const msk_smbctrl_quad As Integer = &H70
    Public Const ord_smbctrl_adwerr As Integer = 2 '#bit2
    Public Const msk_smbctrl_adwerr As Integer = &H4
    Public Const ord_smbctrl_smbact As Integer = 1 '#bit1
    Public Const msk_smbctrl_smbact As Integer = &H2
    Public Const ord_smbctrl_smbdis As Integer = 0 '#bit0
    Public Const msk_smbctrl_smbdis As Integer = &H1

    '29  #testmd
    Public Const testmd As Integer = 29
    ''' <summary>
    ''' All eight bits are separate single-bit fields, from dbgBranch at bit 7 down to bypup at bit
    ''' 0, so the masks OR to &amp;HFF and every bit of a written byte lands in some named field.
    ''' </summary>
    Public Const ord_testmd_dbgBranch As Integer = 7 '#bit7
    Public Const msk_testmd_dbgBranch As Integer = &H80
    Public Const ord_testmd_osctrimram As Integer = 6 '#bit6
    Public Const msk_testmd_osctrimram As Integer = &H40
    Public Const ord_testmd_bypfuse As Integer = 5 '#bit5
    Public Const msk_testmd_bypfuse As Integer = &H20
    Public Const ord_testmd_dis_anl_wdog As Integer = 4 '#bit4
    Public Const msk_testmd_dis_anl_wdog As Integer = &H10
    Public Const ord_testmd_i2c_access As Integer = 3 '#bit3
    Public Const msk_testmd_i2c_access As Integer = &H8
    Public Const ord_testmd_debug_mode As Integer = 2 '#bit2
    Public Const msk_testmd_debug_mode As Integer = &H4
    Public Const ord_testmd_byprw As Integer = 1 '#bit1
    Public Const msk_testmd_byprw As Integer = &H2
    Public Const ord_testmd_bypup As Integer = 0 '#bit0
    Public Const msk_testmd_bypup As Integer = &H1

    '30  #tlim12
    Public Const tlim12 As Integer = 30
    ''' <summary>
    ''' Two four-bit fields share one byte, with the higher suffix in the upper nibble. Across
    ''' tlim12 at 30 and tlim34 at 31, suffix N lives at address 30 + (N - 1) \ 2 with ord 4 * ((N -
    ''' 1) Mod 2); N = 3 gives address 31 and ord 0, matching ord_tlim34_tlim3.
    ''' </summary>
    Public Const ord_tlim12_tlim2 As Integer = 4 '#bit7:4
    Public Const msk_tlim12_tlim2 As Integer = &HF0
    Public Const ord_tlim12_tlim1 As Integer = 0 '#bit3:0
    Public Const msk_tlim12_tlim1 As Integer = &HF

    '31  #tlim34
    Public Const tlim34 As Integer = 31
    ''' <summary>
    ''' Same split as tlim12: tlim4 at bits 7:4 and tlim3 at bits 3:0, each 0 to 15; &amp;H7C reads
    ''' tlim4 7 and tlim3 12.
    ''' </summary>
    Public Const ord_tlim34_tlim4 As Integer = 4 '#bit7:4
    Public Const msk_tlim34_tlim4 As Integer = &HF0
    Public Const ord_tlim34_tlim3 As Integer = 0 '#bit3:0
    Public Const msk_tlim34_tlim3 As Integer = &HF

    '32  #gpiooen
    Public Const gpiooen As Integer = 32
    ''' <summary>
    ''' In gpiooen, gpioout and gpioin, at 32, 33 and 34, the digit in a field name equals its ord,
    ''' so field n has mask 1 &lt;&lt; n; gpiooen5 is 1 &lt;&lt; 5 = &amp;H20.
    ''' </summary>
    Public Const ord_gpiooen_gpiooen7 As Integer = 7 '#bit7
    Public Const msk_gpiooen_gpiooen7 As Integer = &H80
    Public Const ord_gpiooen_gpiooen6 As Integer = 6 '#bit6
    Public Const msk_gpiooen_gpiooen6 As Integer = &H40
    Public Const ord_gpiooen_gpiooen5 As Integer = 5 '#bit5
    Public Const msk_gpiooen_gpiooen5 As Integer = &H20
    Public Const ord_gpiooen_gpiooen4 As Integer = 4 '#bit4
    Public Const msk_gpiooen_gpiooen4 As Integer = &H10
    Public Const ord_gpiooen_gpiooen3 As Integer = 3 '#bit3
    Public Const msk_gpiooen_gpiooen3 As Integer = &H8
    Public Const ord_gpiooen_gpiooen2 As Integer = 2 '#bit2
    Public Const msk_gpiooen_gpiooen2 As Integer = &H4
    Public Const ord_gpiooen_gpiooen1 As Integer = 1 '#bit1
    Public Const msk_gpiooen_gpiooen1 As Integer = &H2
    Public Const ord_gpiooen_gpiooen0 As Integer = 0 '#bit0
    Public Const msk_gpiooen_gpiooen0 As Integer = &H1

    '33  #gpioout
    Public Const gpioout As Integer = 33
    ''' <summary>
    ''' Masks repeat those of gpiooen. Setting bit 6 alone is value Or &amp;H40; clearing it is
    ''' value And Not &amp;H40, whose low byte is &amp;HBF.
    ''' </summary>
    Public Const ord_gpioout_gpioout7 As Integer = 7 '#bit7
    Public Const msk_gpioout_gpioout7 As Integer = &H80
    Public Const ord_gpioout_gpioout6 As Integer = 6 '#bit6
    Public Const msk_gpioout_gpioout6 As Integer = &H40
    Public Const ord_gpioout_gpioout5 As Integer = 5 '#bit5
    Public Const msk_gpioout_gpioout5 As Integer = &H20
    Public Const ord_gpioout_gpioout4 As Integer = 4 '#bit4
    Public Const msk_gpioout_gpioout4 As Integer = &H10
    Public Const ord_gpioout_gpioout3 As Integer = 3 '#bit3
    Public Const msk_gpioout_gpioout3 As Integer = &H8
    Public Const ord_gpioout_gpioout2 As Integer = 2 '#bit2
    Public Const msk_gpioout_gpioout2 As Integer = &H4
    Public Const ord_gpioout_gpioout1 As Integer = 1 '#bit1
    Public Const msk_gpioout_gpioout1 As Integer = &H2
    Public Const ord_gpioout_gpioout0 As Integer = 0 '#bit0
    Public Const msk_gpioout_gpioout0 As Integer = &H1

    '34  #gpioin
    Public Const gpioin As Integer = 34
    ''' <summary>
    ''' Same one-bit-per-number layout; bit 3 reads as (value And &amp;H8) &gt;&gt; 3, which gives 1
    ''' for &amp;H0A.
    ''' </summary>
    Public Const ord_gpioin_gpioin7 As Integer = 7 '#bit7
    Public Const msk_gpioin_gpioin7 As Integer = &H80
    Public Const ord_gpioin_gpioin6 As Integer = 6 '#bit6
    Public Const msk_gpioin_gpioin6 As Integer = &H40
    Public Const ord_gpioin_gpioin5 As Integer = 5 '#bit5
    Public Const msk_gpioin_gpioin5 As Integer = &H20
    Public Const ord_gpioin_gpioin4 As Integer = 4 '#bit4
    Public Const msk_gpioin_gpioin4 As Integer = &H10
    Public Const ord_gpioin_gpioin3 As Integer = 3 '#bit3
    Public Const msk_gpioin_gpioin3 As Integer = &H8
    Public Const ord_gpioin_gpioin2 As Integer = 2 '#bit2
    Public Const msk_gpioin_gpioin2 As Integer = &H4
    Public Const ord_gpioin_gpioin1 As Integer = 1 '#bit1
    Public Const msk_gpioin_gpioin1 As Integer = &H2
    Public Const ord_gpioin_gpioin0 As Integer = 0 '#bit0
    Public Const msk_gpioin_gpioin0 As Integer = &H1

    '44  #temperature
    Public Const temperature As Integer = 44
    ''' <summary>
    ''' A field spanning bits 7:0 has ord 0 and mask &amp;HFF, so (value And &amp;HFF) &gt;&gt; 0
    ''' returns any 0 to 255 value unchanged. Full-byte registers can therefore go through the same
    ''' extraction expression as split ones. No address between 34 and 44 is defined here.
    ''' </summary>
    Public Const ord_temperature_temperature As Integer = 0 '#bit7:0
    Public Const msk_temperature_temperature As Integer = &HFF

    '45  #portmonconf
    Public Const portmonconf As Integer = 45
    ''' <summary>
    ''' Only bit 0 has a constant; a test against &amp;H1 ignores bits 7 to 1 whatever they hold.
    ''' </summary>
    Public Const ord_portmonconf_en_stale_bit As Integer = 0 '#bit0
    Public Const msk_portmonconf_en_stale_bit As Integer = &H1

    '46  #veelsb
    Public Const veelsb As Integer = 46
    ''' <summary>
    ''' A full-byte field at 46, next to veemsb at 47.
    ''' </summary>
    Public Const ord_veelsb_veelsb As Integer = 0 '#bit7:0
    Public Const msk_veelsb_veelsb As Integer = &HFF

    '47  #veemsb
    Public Const veemsb As Integer = 47
    ''' <summary>
    ''' veestale is bit 7 and the veemsb field is bits 5:0, range 0 to 63; bit 6 has no constant.
    ''' For &amp;HA5, veestale reads 1 and the field reads &amp;HA5 And &amp;H3F = &amp;H25 = 37.
    ''' </summary>
    Public Const ord_veemsb_veestale As Integer = 7 '#bit7
    Public Const msk_veemsb_veestale As Integer = &H80
    Public Const ord_veemsb_veemsb As Integer = 0 '#bit5:0
    Public Const msk_veemsb_veemsb As Integer = &H3F

    '48  #ip1lsb
    Public Const ip1lsb As Integer = 48
    ''' <summary>
    ''' The ip and xp registers form four groups of lsb and msb addresses. For suffix N, ipNlsb is
    ''' at 44 + 4 * N, ipNmsb one above, xpNlsb two above and xpNmsb three above; N = 3 gives 56,
    ''' 57, 58 and 59.
    ''' </summary>
    Public Const ord_ip1lsb_ip1lsb As Integer = 0 '#bit7:0
    Public Const msk_ip1lsb_ip1lsb As Integer = &HFF

    '49  #ip1msb
    Public Const ip1msb As Integer = 49
    ''' <summary>
    ''' Unlike veemsb, all eight bits are named: stale at bit 7, acs at bit 6 and the six-bit field
    ''' at 5:0. For &amp;HC3, stale and acs both read 1 and the field is &amp;HC3 And &amp;H3F = 3.
    ''' </summary>
    Public Const ord_ip1msb_ip1stale As Integer = 7 '#bit7
    Public Const msk_ip1msb_ip1stale As Integer = &H80
    Public Const ord_ip1msb_ip1acs As Integer = 6 '#bit6
    Public Const msk_ip1msb_ip1acs As Integer = &H40
    Public Const ord_ip1msb_ip1msb As Integer = 0 '#bit5:0
    Public Const msk_ip1msb_ip1msb As Integer = &H3F

    '50  #xp1lsb
    Public Const xp1lsb As Integer = 50
    ''' <summary>
    ''' A full-byte field at 50, next to xp1msb at 51.
    ''' </summary>
    Public Const ord_xp1lsb_xp1lsb As Integer = 0 '#bit7:0
    Public Const msk_xp1lsb_xp1lsb As Integer = &HFF

    '51  #xp1msb
    Public Const xp1msb As Integer = 51
    ''' <summary>
    ''' Same three-part layout as ip1msb. Masking with &amp;H3F strips stale and acs, so &amp;H40 on
    ''' its own reads field 0.
    ''' </summary>
    Public Const ord_xp1msb_xp1stale As Integer = 7 '#bit7
    Public Const msk_xp1msb_xp1stale As Integer = &H80
    Public Const ord_xp1msb_xp1acs As Integer = 6 '#bit6
    Public Const msk_xp1msb_xp1acs As Integer = &H40
    Public Const ord_xp1msb_xp1msb As Integer = 0 '#bit5:0
    Public Const msk_xp1msb_xp1msb As Integer = &H3F

    '52  #ip2lsb
    Public Const ip2lsb As Integer = 52
    ''' <summary>
    ''' A full-byte field at 52 = 44 + 4 * 2, the first of suffix 2's group.
    ''' </summary>
    Public Const ord_ip2lsb_ip2lsb As Integer = 0 '#bit7:0
    Public Const msk_ip2lsb_ip2lsb As Integer = &HFF

    '53  #ip2msb
    Public Const ip2msb As Integer = 53
    ''' <summary>
    ''' Layout matches ip1msb; only the address, 53, differs.
    ''' </summary>
    Public Const ord_ip2msb_ip2stale As Integer = 7 '#bit7
    Public Const msk_ip2msb_ip2stale As Integer = &H80
    Public Const ord_ip2msb_ip2acs As Integer = 6 '#bit6
    Public Const msk_ip2msb_ip2acs As Integer = &H40
    Public Const ord_ip2msb_ip2msb As Integer = 0 '#bit5:0
    Public Const msk_ip2msb_ip2msb As Integer = &H3F

    '54  #xp2lsb
    Public Const xp2lsb As Integer = 54
    Public Const ord_xp2lsb_xp2lsb As Integer = 0 '#bit7:0
    Public Const msk_xp2lsb_xp2lsb As Integer = &HFF

    '55  #xp2msb
    Public Const xp2msb As Integer = 55
    ''' <summary>
    ''' Same stale, acs and six-bit split as every ipN and xpN msb register, at 55.
    ''' </summary>
    Public Const ord_xp2msb_xp2stale As Integer = 7 '#bit7
    Public Const msk_xp2msb_xp2stale As Integer = &H80
    Public Const ord_xp2msb_xp2acs As Integer = 6 '#bit6
    Public Const msk_xp2msb_xp2acs As Integer = &H40
    Public Const ord_xp2msb_xp2msb As Integer = 0 '#bit5:0
    Public Const msk_xp2msb_xp2msb As Integer = &H3F

    '56  #ip3lsb
    Public Const ip3lsb As Integer = 56
    Public Const ord_ip3lsb_ip3lsb As Integer = 0 '#bit7:0
    Public Const msk_ip3lsb_ip3lsb As Integer = &HFF

    '57  #ip3msb
    Public Const ip3msb As Integer = 57
    ''' <summary>
    ''' Suffix 3 copy of the msb layout at 57 = 45 + 4 * 3.
    ''' </summary>
    Public Const ord_ip3msb_ip3stale As Integer = 7 '#bit7
    Public Const msk_ip3msb_ip3stale As Integer = &H80
    Public Const ord_ip3msb_ip3acs As Integer = 6 '#bit6
    Public Const msk_ip3msb_ip3acs As Integer = &H40
    Public Const ord_ip3msb_ip3msb As Integer = 0 '#bit5:0
    Public Const msk_ip3msb_ip3msb As Integer = &H3F

    '58  #xp3lsb
    Public Const xp3lsb As Integer = 58
    Public Const ord_xp3lsb_xp3lsb As Integer = 0 '#bit7:0
    Public Const msk_xp3lsb_xp3lsb As Integer = &HFF

    '59  #xp3msb
    Public Const xp3msb As Integer = 59
    Public Const ord_xp3msb_xp3stale As Integer = 7 '#bit7
    Public Const msk_xp3msb_xp3stale As Integer = &H80
    Public Const ord_xp3msb_xp3acs As Integer = 6 '#bit6
    Public Const msk_xp3msb_xp3acs As Integer = &H40
    Public Const ord_xp3msb_xp3msb As Integer = 0 '#bit5:0
    Public Const msk_xp3msb_xp3msb As Integer = &H3F

    '60  #ip4lsb
    Public Const ip4lsb As Integer = 60
    Public Const ord_ip4lsb_ip4lsb As Integer = 0 '#bit7:0
    Public Const msk_ip4lsb_ip4lsb As Integer = &HFF

    '61  #ip4msb
    Public Const ip4msb As Integer = 61
    ''' <summary>
    ''' Suffix 4 copy at 61. The group ends with xp4msb at 63, and no address 64 is defined.
    ''' </summary>
    Public Const ord_ip4msb_ip4stale As Integer = 7 '#bit7
    Public Const msk_ip4msb_ip4stale As Integer = &H80
    Public Const ord_ip4msb_ip4acs As Integer = 6 '#bit6
    Public Const msk_ip4msb_ip4acs As Integer = &H40
    Public Const ord_ip4msb_ip4msb As Integer = 0 '#bit5:0
    Public Const msk_ip4msb_ip4msb As Integer = &H3F

    '62  #xp4lsb
    Public Const xp4lsb As Integer = 62
    Public Const ord_xp4lsb_xp4lsb As Integer = 0 '#bit7:0
    Public Const msk_xp4lsb_xp4lsb As Integer = &HFF

    '63  #xp4msb
    Public Const xp4msb As Integer = 63
    Public Const ord_xp4msb_xp4stale As Integer = 7 '#bit7
    Public Const msk_xp4msb_xp4stale As Integer = &H80
    Public Const ord_xp4msb_xp4acs As Integer = 6 '#bit6
    Public Const msk_xp4msb_xp4acs As Integer = &H40
    Public Const ord_xp4msb_xp4msb As Integer = 0 '#bit5:0
    Public Const msk_xp4msb_xp4msb As Integer = &H3F

    '65  #firmware
    Public Const firmware As Integer = 65
    ''' <summary>
    ''' major and minor are the upper and lower nibble, each 0 to 15; &amp;H23 reads 2 and 3.
    ''' </summary>
    Public Const ord_firmware_major As Integer = 4 '#bit7:4
    Public Const msk_firmware_major As Integer = &HF0
    Public Const ord_firmware_minor As Integer = 0 '#bit3:0
    Public Const msk_firmware_minor As Integer = &HF

    '66  #wdog
    Public Const wdog As Integer = 66
    ''' <summary>
    ''' tsd is bit 7, wddis the four bits 4:1 and wdstat bit 0; bits 6 and 5 are unnamed. Because
    ''' wddis starts at bit 1, it must be shifted by ord 1: &amp;H1A And &amp;H1E = &amp;H1A,
    ''' shifted right once gives 13, while skipping the shift would read 26. Writing 15 back places
    ''' &amp;H1E.
    ''' </summary>
    Public Const ord_wdog_tsd As Integer = 7 '#bit7
    Public Const msk_wdog_tsd As Integer = &H80
    Public Const ord_wdog_wddis As Integer = 1 '#bit4:1
    Public Const msk_wdog_wddis As Integer = &H1E
    Public Const ord_wdog_wdstat As Integer = 0 '#bit0
    Public Const msk_wdog_wdstat As Integer = &H1

    '67  #devid
    Public Const devid As Integer = 67
    ''' <summary>
    ''' features spans bits 7:3 and numports bits 2:0; &amp;H0C reads features 1 and numports 4. No
    ''' address 68 follows.
    ''' </summary>
    Public Const ord_devid_features As Integer = 3 '#bit7:3
    Public Const msk_devid_features As Integer = &HF8
    Public Const ord_devid_numports As Integer = 0 '#bit2:0
    Public Const msk_devid_numports As Integer = &H7

    '69  #hpfeat1
    Public Const hpfeat1 As Integer = 69
    ''' <summary>
    ''' Five fields sit at bits 4 to 0; bits 7 to 5 are unnamed. hpfeat1 starts a block of five
    ''' registers (hpfeat, hpmd, cut, lim and hpstat) that repeats every five addresses for suffixes
    ''' 1 to 4. A block register for suffix N is therefore at its suffix-1 address plus 5 * (N - 1);
    ''' cut3 is 71 + 10 = 81.
    ''' </summary>
    Public Const ord_hpfeat1_at_mode As Integer = 4 '#bit4
    Public Const msk_hpfeat1_at_mode As Integer = &H10
    Public Const ord_hpfeat1_cls_over_en As Integer = 3 '#bit3
    Public Const msk_hpfeat1_cls_over_en As Integer = &H8
    Public Const ord_hpfeat1_acs_req_l As Integer = 2 '#bit2
    Public Const msk_hpfeat1_acs_req_l As Integer = &H4
    Public Const ord_hpfeat1_acs_req_p As Integer = 1 '#bit1
    Public Const msk_hpfeat1_acs_req_p As Integer = &H2
    Public Const ord_hpfeat1_status_lock As Integer = 0 '#bit0
    Public Const msk_hpfeat1_status_lock As Integer = &H1

    '70  #hpmd1
    Public Const hpmd1 As Integer = 70
    ''' <summary>
    ''' pse_avail_pwr_ds is two bits at 7:6 (0 to 3), and pse_avail_pwr_ss three bits at 5:3 (0 to
    ''' 7). legen is bit 1, and bits 2 and 0 have no constants. For &amp;H9A, ds = &amp;H80 &gt;&gt;
    ''' 6 = 2, ss = &amp;H18 &gt;&gt; 3 = 3 and legen = 1.
    ''' </summary>
    Public Const ord_hpmd1_pse_avail_pwr_ds As Integer = 6 '#bit7:6
    Public Const msk_hpmd1_pse_avail_pwr_ds As Integer = &HC0
    Public Const ord_hpmd1_pse_avail_pwr_ss As Integer = 3 '#bit5:3
    Public Const msk_hpmd1_pse_avail_pwr_ss As Integer = &H38
    Public Const ord_hpmd1_legen As Integer = 1 '#bit1
    Public Const msk_hpmd1_legen As Integer = &H2

    '71  #cut1
    Public Const cut1 As Integer = 71
    ''' <summary>
    ''' dis is bit 7, cutrng bit 6, and cut the six bits 5:0 (0 to 63). Setting cut to 40 in
    ''' &amp;HC5 keeps both flags: (&amp;HC5 And Not &amp;H3F) Or 40 = &amp;HC0 Or &amp;H28 =
    ''' &amp;HE8.
    ''' </summary>
    Public Const ord_cut1_dis As Integer = 7 '#bit7
    Public Const msk_cut1_dis As Integer = &H80
    Public Const ord_cut1_cutrng As Integer = 6 '#bit6
    Public Const msk_cut1_cutrng As Integer = &H40
    Public Const ord_cut1_cut As Integer = 0 '#bit5:0
    Public Const msk_cut1_cut As Integer = &H3F

    '72  #lim1
    Public Const lim1 As Integer = 72
    ''' <summary>
    ''' A full-byte field at 72; lim1 to lim4 sit five addresses apart, at 72, 77, 82 and 87.
    ''' </summary>
    Public Const ord_lim1_lim As Integer = 0 '#bit7:0
    Public Const msk_lim1_lim As Integer = &HFF

    '73  #hpstat1
    Public Const hpstat1 As Integer = 73
    ''' <summary>
    ''' pse_allocated_pwr_b is three bits at 7:5 and pse_allocated_pwr_a three bits at 4:2, each 0
    ''' to 7; fetbad is bit 1 and pd_acs_req bit 0. For &amp;HB6, b = &amp;HA0 &gt;&gt; 5 = 5, a =
    ''' &amp;H14 &gt;&gt; 2 = 5, fetbad reads 1 and pd_acs_req 0.
    ''' </summary>
    Public Const ord_hpstat1_pse_allocated_pwr_b As Integer = 5 '#bit7:5
    Public Const msk_hpstat1_pse_allocated_pwr_b As Integer = &HE0
    Public Const ord_hpstat1_pse_allocated_pwr_a As Integer = 2 '#bit4:2
    Public Const msk_hpstat1_pse_allocated_pwr_a As Integer = &H1C
    Public Const ord_hpstat1_fetbad As Integer = 1 '#bit1
    Public Const msk_hpstat1_fetbad As Integer = &H2
    Public Const ord_hpstat1_pd_acs_req As Integer = 0 '#bit0
    Public Const msk_hpstat1_pd_acs_req As Integer = &H1

    '74  #hpfeat2
    Public Const hpfeat2 As Integer = 74
    ''' <summary>
    ''' Same five fields at the same bits as hpfeat1; only the address, 74, differs, as with every
    ''' suffix-2 register of the block.
    ''' </summary>
    Public Const ord_hpfeat2_at_mode As Integer = 4 '#bit4
    Public Const msk_hpfeat2_at_mode As Integer = &H10
    Public Const ord_hpfeat2_cls_over_en As Integer = 3 '#bit3
    Public Const msk_hpfeat2_cls_over_en As Integer = &H8
    Public Const ord_hpfeat2_acs_req_l As Integer = 2 '#bit2
    Public Const msk_hpfeat2_acs_req_l As Integer = &H4
    Public Const ord_hpfeat2_acs_req_p As Integer = 1 '#bit1
    Public Const msk_hpfeat2_acs_req_p As Integer = &H2
    Public Const ord_hpfeat2_status_lock As Integer = 0 '#bit0
    Public Const msk_hpfeat2_status_lock As Integer = &H1

    '75  #hpmd2
    Public Const hpmd2 As Integer = 75
    ''' <summary>
    ''' Same ds, ss and legen layout as hpmd1, at 75 = 70 + 5.
    ''' </summary>
    Public Const ord_hpmd2_pse_avail_pwr_ds As Integer = 6 '#bit7:6
    Public Const msk_hpmd2_pse_avail_pwr_ds As Integer = &HC0
    Public Const ord_hpmd2_pse_avail_pwr_ss As Integer = 3 '#bit5:3
    Public Const msk_hpmd2_pse_avail_pwr_ss As Integer = &H38
    Public Const ord_hpmd2_legen As Integer = 1 '#bit1
    Public Const msk_hpmd2_legen As Integer = &H2

    '76  #cut2
    Public Const cut2 As Integer = 76
    ''' <summary>
    ''' Same dis, cutrng and six-bit cut layout as cut1, at 76.
    ''' </summary>
    Public Const ord_cut2_dis As Integer = 7 '#bit7
    Public Const msk_cut2_dis As Integer = &H80
    Public Const ord_cut2_cutrng As Integer = 6 '#bit6
    Public Const msk_cut2_cutrng As Integer = &H40
    Public Const ord_cut2_cut As Integer = 0 '#bit5:0
    Public Const msk_cut2_cut As Integer = &H3F

    '77  #lim2
    Public Const lim2 As Integer = 77
    Public Const ord_lim2_lim As Integer = 0 '#bit7:0
    Public Const msk_lim2_lim As Integer = &HFF

    '78  #hpstat2
    Public Const hpstat2 As Integer = 78
    ''' <summary>
    ''' Same split as hpstat1, at 78.
    ''' </summary>
    Public Const ord_hpstat2_pse_allocated_pwr_b As Integer = 5 '#bit7:5
    Public Const msk_hpstat2_pse_allocated_pwr_b As Integer = &HE0
    Public Const ord_hpstat2_pse_allocated_pwr_a As Integer = 2 '#bit4:2
    Public Const msk_hpstat2_pse_allocated_pwr_a As Integer = &H1C
    Public Const ord_hpstat2_fetbad As Integer = 1 '#bit1
    Public Const msk_hpstat2_fetbad As Integer = &H2
    Public Const ord_hpstat2_pd_acs_req As Integer = 0 '#bit0
    Public Const msk_hpstat2_pd_acs_req As Integer = &H1

    '79  #hpfeat3
    Public Const hpfeat3 As Integer = 79
    ''' <summary>
    ''' Suffix 3 copy of the hpfeat layout, at 79 = 69 + 5 * 2.
    ''' </summary>
    Public Const ord_hpfeat3_at_mode As Integer = 4 '#bit4
    Public Const msk_hpfeat3_at_mode As Integer = &H10
    Public Const ord_hpfeat3_cls_over_en As Integer = 3 '#bit3
    Public Const msk_hpfeat3_cls_over_en As Integer = &H8
    Public Const ord_hpfeat3_acs_req_l As Integer = 2 '#bit2
    Public Const msk_hpfeat3_acs_req_l As Integer = &H4
    Public Const ord_hpfeat3_acs_req_p As Integer = 1 '#bit1
    Public Const msk_hpfeat3_acs_req_p As Integer = &H2
    Public Const ord_hpfeat3_status_lock As Integer = 0 '#bit0
    Public Const msk_hpfeat3_status_lock As Integer = &H1

    '80  #hpmd3
    Public Const hpmd3 As Integer = 80
    Public Const ord_hpmd3_pse_avail_pwr_ds As Integer = 6 '#bit7:6
    Public Const msk_hpmd3_pse_avail_pwr_ds As Integer = &HC0
    Public Const ord_hpmd3_pse_avail_pwr_ss As Integer = 3 '#bit5:3
    Public Const msk_hpmd3_pse_avail_pwr_ss As Integer = &H38
    Public Const ord_hpmd3_legen As Integer = 1 '#bit1
    Public Const msk_hpmd3_legen As Integer = &H2

    '81  #cut3
    Public Const cut3 As Integer = 81
    Public Const ord_cut3_dis As Integer = 7 '#bit7
    Public Const msk_cut3_dis As Integer = &H80
    Public Const ord_cut3_cutrng As Integer = 6 '#bit6
    Public Const msk_cut3_cutrng As Integer = &H40
    Public Const ord_cut3_cut As Integer = 0 '#bit5:0
    Public Const msk_cut3_cut As Integer = &H3F

    '82  #lim3
    Public Const lim3 As Integer = 82
    Public Const ord_lim3_lim As Integer = 0 '#bit7:0
    Public Const msk_lim3_lim As Integer = &HFF

    '83  #hpstat3
    Public Const hpstat3 As Integer = 83
    Public Const ord_hpstat3_pse_allocated_pwr_b As Integer = 5 '#bit7:5
    Public Const msk_hpstat3_pse_allocated_pwr_b As Integer = &HE0
    Public Const ord_hpstat3_pse_allocated_pwr_a As Integer = 2 '#bit4:2
    Public Const msk_hpstat3_pse_allocated_pwr_a As Integer = &H1C
    Public Const ord_hpstat3_fetbad As Integer = 1 '#bit1
    Public Const msk_hpstat3_fetbad As Integer = &H2
    Public Const ord_hpstat3_pd_acs_req As Integer = 0 '#bit0
    Public Const msk_hpstat3_pd_acs_req As Integer = &H1

    '84  #hpfeat4
    Public Const hpfeat4 As Integer = 84
    ''' <summary>
    ''' Suffix 4 copy, at 84 = 69 + 5 * 3, in the last repeat of the block.
    ''' </summary>
    Public Const ord_hpfeat4_at_mode As Integer = 4 '#bit4
    Public Const msk_hpfeat4_at_mode As Integer = &H10
    Public Const ord_hpfeat4_cls_over_en As Integer = 3 '#bit3
    Public Const msk_hpfeat4_cls_over_en As Integer = &H8
    Public Const ord_hpfeat4_acs_req_l As Integer = 2 '#bit2
    Public Const msk_hpfeat4_acs_req_l As Integer = &H4
    Public Const ord_hpfeat4_acs_req_p As Integer = 1 '#bit1
    Public Const msk_hpfeat4_acs_req_p As Integer = &H2
    Public Const ord_hpfeat4_status_lock As Integer = 0 '#bit0
    Public Const msk_hpfeat4_status_lock As Integer = &H1

    '85  #hpmd4
    Public Const hpmd4 As Integer = 85
    Public Const ord_hpmd4_pse_avail_pwr_ds As Integer = 6 '#bit7:6
    Public Const msk_hpmd4_pse_avail_pwr_ds As Integer = &HC0
    Public Const ord_hpmd4_pse_avail_pwr_ss As Integer = 3 '#bit5:3
    Public Const msk_hpmd4_pse_avail_pwr_ss As Integer = &H38
    Public Const ord_hpmd4_legen As Integer = 1 '#bit1
    Public Const msk_hpmd4_legen As Integer = &H2

    '86  #cut4
    Public Const cut4 As Integer = 86
    Public Const ord_cut4_dis As Integer = 7 '#bit7
    Public Const msk_cut4_dis As Integer = &H80
    Public Const ord_cut4_cutrng As Integer = 6 '#bit6
    Public Const msk_cut4_cutrng As Integer = &H40
    Public Const ord_cut4_cut As Integer = 0 '#bit5:0
    Public Const msk_cut4_cut As Integer = &H3F

    '87  #lim4
    Public Const lim4 As Integer = 87
    Public Const ord_lim4_lim As Integer = 0 '#bit7:0
    Public Const msk_lim4_lim As Integer = &HFF

    '88  #hpstat4
    Public Const hpstat4 As Integer = 88
    ''' <summary>
    ''' hpstat4 at 88 ends the block. Masks &amp;HE0 and &amp;H1C do not overlap, so both fields go
    ''' in one write as (b &lt;&lt; 5) Or (a &lt;&lt; 2); b = 2 and a = 6 give &amp;H40 Or &amp;H18
    ''' = &amp;H58.
    ''' </summary>
    Public Const ord_hpstat4_pse_allocated_pwr_b As Integer = 5 '#bit7:5
    Public Const msk_hpstat4_pse_allocated_pwr_b As Integer = &HE0
    Public Const ord_hpstat4_pse_allocated_pwr_a As Integer = 2 '#bit4:2
    Public Const msk_hpstat4_pse_allocated_pwr_a As Integer = &H1C
    Public Const ord_hpstat4_fetbad As Integer = 1 '#bit1
    Public Const msk_hpstat4_fetbad As Integer = &H2
    Public Const ord_hpstat4_pd_acs_req As Integer = 0 '#bit0
    Public Const msk_hpstat4_pd_acs_req As Integer = &H1

    '89  #spare5
    Public Const spare5 As Integer = 89
    ''' <summary>
    ''' A full-byte field at 89, directly after the last block register at 88.
    ''' </summary>
    Public Const ord_spare5_spare5 As Integer = 0 '#bit7:0
    Public Const msk_spare5_spare5 As Integer = &HFF

    '90  #dma_port
    Public Const dma_port As Integer = 90
    ''' <summary>
    ''' dma_regram_sel is bit 4 and dma_port_cntrl the two bits 1:0 (0 to 3). Bits 7 to 5, 3 and 2
    ''' have no constants, so the masks OR to only &amp;H13.
    ''' </summary>
    Public Const ord_dma_port_dma_regram_sel As Integer = 4 '#bit4
    Public Const msk_dma_port_dma_regram_sel As Integer = &H10
    Public Const ord_dma_port_dma_port_cntrl As Integer = 0 '#bit1:0
    Public Const msk_dma_port_dma_port_cntrl As Integer = &H3

    '91  #msdpinmode
    Public Const msdpinmode As Integer = 91
    ''' <summary>
    ''' Three single-bit fields at bits 2 to 0; bits 7 to 3 have no constants.
    ''' </summary>
    Public Const ord_msdpinmode_msdreseten As Integer = 2 '#bit2
    Public Const msk_msdpinmode_msdreseten As Integer = &H4
    Public Const ord_msdpinmode_msdpriorityen As Integer = 1 '#bit1
    Public Const msk_msdpinmode_msdpriorityen As Integer = &H2
    Public Const ord_msdpinmode_msdpolaritycntrl As Integer = 0 '#bit0
    Public Const msk_msdpinmode_msdpolaritycntrl As Integer = &H1

    '92  #msdpriority21
    Public Const msdpriority21 As Integer = 92
    ''' <summary>
    ''' Two three-bit fields, each 0 to 7, with the higher suffix at 6:4 and bits 7 and 3 unnamed.
    ''' For &amp;H53, msdpriority2 = &amp;H50 &gt;&gt; 4 = 5 and msdpriority1 = 3. msdpriority43 at
    ''' the next address splits the same way for suffixes 4 and 3.
    ''' </summary>
    Public Const ord_msdpriority21_msdpriority2 As Integer = 4 '#bit6:4
    Public Const msk_msdpriority21_msdpriority2 As Integer = &H70
    Public Const ord_msdpriority21_msdpriority1 As Integer = 0 '#bit2:0
    Public Const msk_msdpriority21_msdpriority1 As Integer = &H7

    '93  #msdpriority43
    Public Const msdpriority43 As Integer = 93
    Public Const ord_msdpriority43_msdpriority4 As Integer = 4 '#bit6:4
    Public Const msk_msdpriority43_msdpriority4 As Integer = &H70
    Public Const ord_msdpriority43_msdpriority3 As Integer = 0 '#bit2:0
    Public Const msk_msdpriority43_msdpriority3 As Integer = &H7

    '94  #port_pwr_int
    Public Const port_pwr_int As Integer = 94
    ''' <summary>
    ''' Only the low nibble is named, with pN_pwr_int at bit N - 1; bits 7 to 4 lie outside every
    ''' mask here.
    ''' </summary>
    Public Const ord_port_pwr_int_p4_pwr_int As Integer = 3 '#bit3
    Public Const msk_port_pwr_int_p4_pwr_int As Integer = &H8
    Public Const ord_port_pwr_int_p3_pwr_int As Integer = 2 '#bit2
    Public Const msk_port_pwr_int_p3_pwr_int As Integer = &H4
    Public Const ord_port_pwr_int_p2_pwr_int As Integer = 1 '#bit1
    Public Const msk_port_pwr_int_p2_pwr_int As Integer = &H2
    Public Const ord_port_pwr_int_p1_pwr_int As Integer = 0 '#bit0
    Public Const msk_port_pwr_int_p1_pwr_int As Integer = &H1

    '95  #port_deaf
    Public Const port_deaf As Integer = 95
    ''' <summary>
    ''' clr_pN_deaf is bit N + 3 and pN_deaf bit N - 1, so each clr mask is the matching pN mask
    ''' shifted left by 4: &amp;H2 &lt;&lt; 4 = &amp;H20 for suffix 2.
    ''' </summary>
    Public Const ord_port_deaf_clr_p4_deaf As Integer = 7 '#bit7
    Public Const msk_port_deaf_clr_p4_deaf As Integer = &H80
    Public Const ord_port_deaf_clr_p3_deaf As Integer = 6 '#bit6
    Public Const msk_port_deaf_clr_p3_deaf As Integer = &H40
    Public Const ord_port_deaf_clr_p2_deaf As Integer = 5 '#bit5
    Public Const msk_port_deaf_clr_p2_deaf As Integer = &H20
    Public Const ord_port_deaf_clr_p1_deaf As Integer = 4 '#bit4
    Public Const msk_port_deaf_clr_p1_deaf As Integer = &H10
    Public Const ord_port_deaf_p4_deaf As Integer = 3 '#bit3
    Public Const msk_port_deaf_p4_deaf As Integer = &H8
    Public Const ord_port_deaf_p3_deaf As Integer = 2 '#bit2
    Public Const msk_port_deaf_p3_deaf As Integer = &H4
    Public Const ord_port_deaf_p2_deaf As Integer = 1 '#bit1
    Public Const msk_port_deaf_p2_deaf As Integer = &H2
    Public Const ord_port_deaf_p1_deaf As Integer = 0 '#bit0
    Public Const msk_port_deaf_p1_deaf As Integer = &H1

    '96  #lmapconf
    Public Const lmapconf As Integer = 96
    ''' <summary>
    ''' Two single-bit fields, lmap_ok at bit 1 and lmap_req at bit 0; bits 7 to 2 have no
    ''' constants.
    ''' </summary>
    Public Const ord_lmapconf_lmap_ok As Integer = 1 '#bit1
    Public Const msk_lmapconf_lmap_ok As Integer = &H2
    Public Const ord_lmapconf_lmap_req As Integer = 0 '#bit0
    Public Const msk_lmapconf_lmap_req As Integer = &H1

    '97  #lmaplsb1
    Public Const lmaplsb1 As Integer = 97
    ''' <summary>
    ''' Holds a two-bit field for each suffix's a half, lpNa_lsb at ord 2 * (N - 1); lmaplsb2 at 98
    ''' holds the b halves the same way. For &amp;H1B, lp1a_lsb = 3, lp2a_lsb = 2, lp3a_lsb = 1 and
    ''' lp4a_lsb = 0.
    ''' </summary>
    Public Const ord_lmaplsb1_lp4a_lsb As Integer = 6 '#bit7:6
    Public Const msk_lmaplsb1_lp4a_lsb As Integer = &HC0
    Public Const ord_lmaplsb1_lp3a_lsb As Integer = 4 '#bit5:4
    Public Const msk_lmaplsb1_lp3a_lsb As Integer = &H30
    Public Const ord_lmaplsb1_lp2a_lsb As Integer = 2 '#bit3:2
    Public Const msk_lmaplsb1_lp2a_lsb As Integer = &HC
    Public Const ord_lmaplsb1_lp1a_lsb As Integer = 0 '#bit1:0
    Public Const msk_lmaplsb1_lp1a_lsb As Integer = &H3

    '98  #lmaplsb2
    Public Const lmaplsb2 As Integer = 98
    ''' <summary>
    ''' Same two-bit spacing as lmaplsb1, but for the b fields.
    ''' </summary>
    Public Const ord_lmaplsb2_lp4b_lsb As Integer = 6 '#bit7:6
    Public Const msk_lmaplsb2_lp4b_lsb As Integer = &HC0
    Public Const ord_lmaplsb2_lp3b_lsb As Integer = 4 '#bit5:4
    Public Const msk_lmaplsb2_lp3b_lsb As Integer = &H30
    Public Const ord_lmaplsb2_lp2b_lsb As Integer = 2 '#bit3:2
    Public Const msk_lmaplsb2_lp2b_lsb As Integer = &HC
    Public Const ord_lmaplsb2_lp1b_lsb As Integer = 0 '#bit1:0
    Public Const msk_lmaplsb2_lp1b_lsb As Integer = &H3

    '99  #lmapmsb
    Public Const lmapmsb As Integer = 99
    ''' <summary>
    ''' Here the b fields take bits 7:4 and the a fields bits 3:0, suffix N at N + 3 and N - 1. Each
    ''' is one bit, so lp3b_msb reads as (value And &amp;H40) &gt;&gt; 6, which gives 0 or 1.
    ''' </summary>
    Public Const ord_lmapmsb_lp4b_msb As Integer = 7 '#bit7
    Public Const msk_lmapmsb_lp4b_msb As Integer = &H80
    Public Const ord_lmapmsb_lp3b_msb As Integer = 6 '#bit6
    Public Const msk_lmapmsb_lp3b_msb As Integer = &H40
    Public Const ord_lmapmsb_lp2b_msb As Integer = 5 '#bit5
    Public Const msk_lmapmsb_lp2b_msb As Integer = &H20
    Public Const ord_lmapmsb_lp1b_msb As Integer = 4 '#bit4
    Public Const msk_lmapmsb_lp1b_msb As Integer = &H10
    Public Const ord_lmapmsb_lp4a_msb As Integer = 3 '#bit3
    Public Const msk_lmapmsb_lp4a_msb As Integer = &H8
    Public Const ord_lmapmsb_lp3a_msb As Integer = 2 '#bit2
    Public Const msk_lmapmsb_lp3a_msb As Integer = &H4
    Public Const ord_lmapmsb_lp2a_msb As Integer = 1 '#bit1
    Public Const msk_lmapmsb_lp2a_msb As Integer = &H2
    Public Const ord_lmapmsb_lp1a_msb As Integer = 0 '#bit0
    Public Const msk_lmapmsb_lp1a_msb As Integer = &H1

    '100  #lstatp1a
    Public Const lstatp1a As Integer = 100
    ''' <summary>
    ''' Same class and detect nibbles as statp1. The eight lstat registers alternate a and b halves
    ''' from 100 to 107, so lstatpNa is at 98 + 2 * N and lstatpNb one above; N = 3 gives 104 and
    ''' 105.
    ''' </summary>
    Public Const ord_lstatp1a_class As Integer = 4 '#bit7:4
    Public Const msk_lstatp1a_class As Integer = &HF0
    Public Const ord_lstatp1a_detect As Integer = 0 '#bit3:0
    Public Const msk_lstatp1a_detect As Integer = &HF

    '101  #lstatp1b
    Public Const lstatp1b As Integer = 101
    ''' <summary>
    ''' The b half for suffix 1, at 101, with the same &amp;HF0 and &amp;HF masks as every statp and
    ''' lstatp register.
    ''' </summary>
    Public Const ord_lstatp1b_class As Integer = 4 '#bit7:4
    Public Const msk_lstatp1b_class As Integer = &HF0
    Public Const ord_lstatp1b_detect As Integer = 0 '#bit3:0
    Public Const msk_lstatp1b_detect As Integer = &HF

    '102  #lstatp2a
    Public Const lstatp2a As Integer = 102
    Public Const ord_lstatp2a_class As Integer = 4 '#bit7:4
    Public Const msk_lstatp2a_class As Integer = &HF0
    Public Const ord_lstatp2a_detect As Integer = 0 '#bit3:0
    Public Const msk_lstatp2a_detect As Integer = &HF

    '103  #lstatp2b
    Public Const lstatp2b As Integer = 103
    Public Const ord_lstatp2b_class As Integer = 4 '#bit7:4
    Public Const msk_lstatp2b_class As Integer = &HF0
    Public Const ord_lstatp2b_detect As Integer = 0 '#bit3:0
    Public Const msk_lstatp2b_detect As Integer = &HF

    '104  #lstatp3a
    Public Const lstatp3a As Integer = 104
    Public Const ord_lstatp3a_class As Integer = 4 '#bit7:4
    Public Const msk_lstatp3a_class As Integer = &HF0
    Public Const ord_lstatp3a_detect As Integer = 0 '#bit3:0
    Public Const msk_lstatp3a_detect As Integer = &HF

    '105  #lstatp3b
    Public Const lstatp3b As Integer = 105
    Public Const ord_lstatp3b_class As Integer = 4 '#bit7:4
    Public Const msk_lstatp3b_class As Integer = &HF0
    Public Const ord_lstatp3b_detect As Integer = 0 '#bit3:0
    Public Const msk_lstatp3b_detect As Integer = &HF

    '106  #lstatp4a
    Public Const lstatp4a As Integer = 106
    Public Const ord_lstatp4a_class As Integer = 4 '#bit7:4
    Public Const msk_lstatp4a_class As Integer = &HF0
    Public Const ord_lstatp4a_detect As Integer = 0 '#bit3:0
    Public Const msk_lstatp4a_detect As Integer = &HF

    '107  #lstatp4b
    Public Const lstatp4b As Integer = 107
    Public Const ord_lstatp4b_class As Integer = 4 '#bit7:4
    Public Const msk_lstatp4b_class As Integer = &HF0
    Public Const ord_lstatp4b_detect As Integer = 0 '#bit3:0
    Public Const msk_lstatp4b_detect As Integer = &HF

    '108  #lstatpwr12
    Public Const lstatpwr12 As Integer = 108
    ''' <summary>
    ''' Within each nibble the order runs 1a, 1b, 2a, 2b from low to high. So pe for suffix N sits
    ''' at bit 2 * (N - 1), plus 0 for a or 1 for b, and the pg field four bits higher: pe2a is bit
    ''' 2, pg2a bit 6. For &amp;H65 the set fields are pe1a, pe2a, pg1b and pg2a.
    ''' </summary>
    Public Const ord_lstatpwr12_pg2b As Integer = 7 '#bit7
    Public Const msk_lstatpwr12_pg2b As Integer = &H80
    Public Const ord_lstatpwr12_pg2a As Integer = 6 '#bit6
    Public Const msk_lstatpwr12_pg2a As Integer = &H40
    Public Const ord_lstatpwr12_pg1b As Integer = 5 '#bit5
    Public Const msk_lstatpwr12_pg1b As Integer = &H20
    Public Const ord_lstatpwr12_pg1a As Integer = 4 '#bit4
    Public Const msk_lstatpwr12_pg1a As Integer = &H10
    Public Const ord_lstatpwr12_pe2b As Integer = 3 '#bit3
    Public Const msk_lstatpwr12_pe2b As Integer = &H8
    Public Const ord_lstatpwr12_pe2a As Integer = 2 '#bit2
    Public Const msk_lstatpwr12_pe2a As Integer = &H4
    Public Const ord_lstatpwr12_pe1b As Integer = 1 '#bit1
    Public Const msk_lstatpwr12_pe1b As Integer = &H2
    Public Const ord_lstatpwr12_pe1a As Integer = 0 '#bit0
    Public Const msk_lstatpwr12_pe1a As Integer = &H1

    '109  #lstatpwr34
    Public Const lstatpwr34 As Integer = 109
    ''' <summary>
    ''' Same arrangement for suffixes 3 and 4, with N - 3 in place of N - 1: pe4b is 2 * (4 - 3) + 1
    ''' = 3.
    ''' </summary>
    Public Const ord_lstatpwr34_pg4b As Integer = 7 '#bit7
    Public Const msk_lstatpwr34_pg4b As Integer = &H80
    Public Const ord_lstatpwr34_pg4a As Integer = 6 '#bit6
    Public Const msk_lstatpwr34_pg4a As Integer = &H40
    Public Const ord_lstatpwr34_pg3b As Integer = 5 '#bit5
    Public Const msk_lstatpwr34_pg3b As Integer = &H20
    Public Const ord_lstatpwr34_pg3a As Integer = 4 '#bit4
    Public Const msk_lstatpwr34_pg3a As Integer = &H10
    Public Const ord_lstatpwr34_pe4b As Integer = 3 '#bit3
    Public Const msk_lstatpwr34_pe4b As Integer = &H8
    Public Const ord_lstatpwr34_pe4a As Integer = 2 '#bit2
    Public Const msk_lstatpwr34_pe4a As Integer = &H4
    Public Const ord_lstatpwr34_pe3b As Integer = 1 '#bit1
    Public Const msk_lstatpwr34_pe3b As Integer = &H2
    Public Const ord_lstatpwr34_pe3a As Integer = 0 '#bit0
    Public Const msk_lstatpwr34_pe3a As Integer = &H1

    '110  #lpwrpb
    Public Const lpwrpb As Integer = 110
    ''' <summary>
    ''' Here the halves split by nibble instead of interleaving: onNa is bit N - 1 and onNb bit N +
    ''' 3. So on2a is &amp;H2 and on2b &amp;H20, while in lstatpwr12 the 2a and 2b fields are
    ''' adjacent bits.
    ''' </summary>
    Public Const ord_lpwrpb_on4b As Integer = 7 '#bit7
    Public Const msk_lpwrpb_on4b As Integer = &H80
    Public Const ord_lpwrpb_on3b As Integer = 6 '#bit6
    Public Const msk_lpwrpb_on3b As Integer = &H40
    Public Const ord_lpwrpb_on2b As Integer = 5 '#bit5
    Public Const msk_lpwrpb_on2b As Integer = &H20
    Public Const ord_lpwrpb_on1b As Integer = 4 '#bit4
    Public Const msk_lpwrpb_on1b As Integer = &H10
    Public Const ord_lpwrpb_on4a As Integer = 3 '#bit3
    Public Const msk_lpwrpb_on4a As Integer = &H8
    Public Const ord_lpwrpb_on3a As Integer = 2 '#bit2
    Public Const msk_lpwrpb_on3a As Integer = &H4
    Public Const ord_lpwrpb_on2a As Integer = 1 '#bit1
    Public Const msk_lpwrpb_on2a As Integer = &H2
    Public Const ord_lpwrpb_on1a As Integer = 0 '#bit0
    Public Const msk_lpwrpb_on1a As Integer = &H1

    '111  #psecap
    Public Const psecap As Integer = 111
    ''' <summary>
    ''' numquads spans bits 7:4 (0 to 15), and three flags fill bits 2 to 0; bit 3 has no constant.
    ''' For &amp;H35, numquads is 3, autoclass 1, numchan 0 and 4ppwr 1.
    ''' </summary>
    Public Const ord_psecap_numquads As Integer = 4 '#bit7:4
    Public Const msk_psecap_numquads As Integer = &HF0
    Public Const ord_psecap_autoclass As Integer = 2 '#bit2
    Public Const msk_psecap_autoclass As Integer = &H4
    Public Const ord_psecap_numchan As Integer = 1 '#bit1
    Public Const msk_psecap_numchan As Integer = &H2
    Public Const ord_psecap_4ppwr As Integer = 0 '#bit0
    Public Const msk_psecap_4ppwr As Integer = &H1

    '112  #lfaultp1
    Public Const lfaultp1 As Integer = 112
    ''' <summary>
    ''' fault_type_b holds the upper nibble and fault_type_a the lower, each 0 to 15. lfaultp1 to
    ''' lfaultp4 sit at 112 to 115, so suffix N is at 111 + N.
    ''' </summary>
    Public Const ord_lfaultp1_fault_type_b As Integer = 4 '#bit7:4
    Public Const msk_lfaultp1_fault_type_b As Integer = &HF0
    Public Const ord_lfaultp1_fault_type_a As Integer = 0 '#bit3:0
    Public Const msk_lfaultp1_fault_type_a As Integer = &HF

    '113  #lfaultp2
    Public Const lfaultp2 As Integer = 113
    Public Const ord_lfaultp2_fault_type_b As Integer = 4 '#bit7:4
    Public Const msk_lfaultp2_fault_type_b As Integer = &HF0
    Public Const ord_lfaultp2_fault_type_a As Integer = 0 '#bit3:0
    Public Const msk_lfaultp2_fault_type_a As Integer = &HF

    '114  #lfaultp3
    Public Const lfaultp3 As Integer = 114
    Public Const ord_lfaultp3_fault_type_b As Integer = 4 '#bit7:4
    Public Const msk_lfaultp3_fault_type_b As Integer = &HF0
    Public Const ord_lfaultp3_fault_type_a As Integer = 0 '#bit3:0
    Public Const msk_lfaultp3_fault_type_a As Integer = &HF

    '115  #lfaultp4
    Public Const lfaultp4 As Integer = 115
    Public Const ord_lfaultp4_fault_type_b As Integer = 4 '#bit7:4
    Public Const msk_lfaultp4_fault_type_b As Integer = &HF0
    Public Const ord_lfaultp4_fault_type_a As Integer = 0 '#bit3:0
    Public Const msk_lfaultp4_fault_type_a As Integer = &HF

    '116  #fconf
    Public Const fconf As Integer = 116
    ''' <summary>
    ''' pg_fetbadN is bit N + 3 and fault2pN bit N - 1, the same suffix arrangement as statpwr and
    ''' pwrpb.
    ''' </summary>
    Public Const ord_fconf_pg_fetbad4 As Integer = 7 '#bit7
    Public Const msk_fconf_pg_fetbad4 As Integer = &H80
    Public Const ord_fconf_pg_fetbad3 As Integer = 6 '#bit6
    Public Const msk_fconf_pg_fetbad3 As Integer = &H40
    Public Const ord_fconf_pg_fetbad2 As Integer = 5 '#bit5
    Public Const msk_fconf_pg_fetbad2 As Integer = &H20
    Public Const ord_fconf_pg_fetbad1 As Integer = 4 '#bit4
    Public Const msk_fconf_pg_fetbad1 As Integer = &H10
    Public Const ord_fconf_fault2p4 As Integer = 3 '#bit3
    Public Const msk_fconf_fault2p4 As Integer = &H8
    Public Const ord_fconf_fault2p3 As Integer = 2 '#bit2
    Public Const msk_fconf_fault2p3 As Integer = &H4
    Public Const ord_fconf_fault2p2 As Integer = 1 '#bit1
    Public Const msk_fconf_fault2p2 As Integer = &H2
    Public Const ord_fconf_fault2p1 As Integer = 0 '#bit0
    Public Const msk_fconf_fault2p1 As Integer = &H1

    '117  #pcut4p1
    Public Const pcut4p1 As Integer = 117
    ''' <summary>
    ''' Full-byte fields at consecutive addresses 117 to 120, so suffix N is at 116 + N; ord 0 and
    ''' mask &amp;HFF leave the value as read. Addresses 121 and 122 have no constants.
    ''' </summary>
    Public Const ord_pcut4p1_pcut As Integer = 0 '#bit7:0
    Public Const msk_pcut4p1_pcut As Integer = &HFF

    '118  #pcut4p2
    Public Const pcut4p2 As Integer = 118
    Public Const ord_pcut4p2_pcut As Integer = 0 '#bit7:0
    Public Const msk_pcut4p2_pcut As Integer = &HFF

    '119  #pcut4p3
    Public Const pcut4p3 As Integer = 119
    Public Const ord_pcut4p3_pcut As Integer = 0 '#bit7:0
    Public Const msk_pcut4p3_pcut As Integer = &HFF

    '120  #pcut4p4
    Public Const pcut4p4 As Integer = 120
    Public Const ord_pcut4p4_pcut As Integer = 0 '#bit7:0
    Public Const msk_pcut4p4_pcut As Integer = &HFF

    '123  #adevrev
    Public Const adevrev As Integer = 123
    ''' <summary>
    ''' dev and rev split into nibbles here, unlike id at 27, where dev has five bits and rev three.
    ''' The same byte &amp;H4B reads dev 4 and rev 11 under these masks, but dev 9 and rev 3 under
    ''' the id masks.
    ''' </summary>
    Public Const ord_adevrev_dev As Integer = 4 '#bit7:4
    Public Const msk_adevrev_dev As Integer = &HF0
    Public Const ord_adevrev_rev As Integer = 0 '#bit3:0
    Public Const msk_adevrev_rev As Integer = &HF

    '124  #alogXorLatch
    Public Const alogXorLatch As Integer = 124
    ''' <summary>
    ''' Each register from alogXorLatch to alogErrCounter, at 124 to 127, is one full-byte field
    ''' whose name repeats the register's; after 127 the next defined address is 234.
    ''' </summary>
    Public Const ord_alogXorLatch_alogXorLatch As Integer = 0 '#bit7:0
    Public Const msk_alogXorLatch_alogXorLatch As Integer = &HFF

    '125  #alogAddrLatch
    Public Const alogAddrLatch As Integer = 125
    Public Const ord_alogAddrLatch_alogAddrLatch As Integer = 0 '#bit7:0
    Public Const msk_alogAddrLatch_alogAddrLatch As Integer = &HFF

    '126  #alogNackCounter
    Public Const alogNackCounter As Integer = 126
    Public Const ord_alogNackCounter_alogNackCounter As Integer = 0 '#bit7:0
    Public Const msk_alogNackCounter_alogNackCounter As Integer = &HFF

    '127  #alogErrCounter
    Public Const alogErrCounter As Integer = 127
    Public Const ord_alogErrCounter_alogErrCounter As Integer = 0 '#bit7:0
    Public Const msk_alogErrCounter_alogErrCounter As Integer = &HFF

    '234  #upprogctl
    Public Const upprogctl As Integer = 234
    ''' <summary>
    ''' progstat spans bits 7:5 (0 to 7), four flags fill bits 4 to 1, and bit 0 has no constant.
    ''' For &amp;HB4, progstat is &amp;HA0 &gt;&gt; 5 = 5, ramcrcok 1, progwr 0, progrdy 1 and
    ''' progreq 0.
    ''' </summary>
    Public Const ord_upprogctl_progstat As Integer = 5 '#bit7:5
    Public Const msk_upprogctl_progstat As Integer = &HE0
    Public Const ord_upprogctl_ramcrcok As Integer = 4 '#bit4
    Public Const msk_upprogctl_ramcrcok As Integer = &H10
    Public Const ord_upprogctl_progwr As Integer = 3 '#bit3
    Public Const msk_upprogctl_progwr As Integer = &H8
    Public Const ord_upprogctl_progrdy As Integer = 2 '#bit2
    Public Const msk_upprogctl_progrdy As Integer = &H4
    Public Const ord_upprogctl_progreq As Integer = 1 '#bit1
    Public Const msk_upprogctl_progreq As Integer = &H2

    '235  #upprogaddlsb
    Public Const upprogaddlsb As Integer = 235
    ''' <summary>
    ''' A full-byte field at 235; upprogaddmsb at 236 and upprogdata at 237 follow it.
    ''' </summary>
    Public Const ord_upprogaddlsb_upprogaddlsb As Integer = 0 '#bit7:0
    Public Const msk_upprogaddlsb_upprogaddlsb As Integer = &HFF

    '236  #upprogaddmsb
    Public Const upprogaddmsb As Integer = 236
    Public Const ord_upprogaddmsb_upprogaddmsb As Integer = 0 '#bit7:0
    Public Const msk_upprogaddmsb_upprogaddmsb As Integer = &HFF

    '237  #upprogdata
    Public Const upprogdata As Integer = 237
    Public Const ord_upprogdata_upprogdata As Integer = 0 '#bit7:0
    Public Const msk_upprogdata_upprogdata As Integer = &HFF

    '238  #oscTrim
    Public Const oscTrim As Integer = 238
    ''' <summary>
    ''' A full-byte field at 238; no constant is defined for address 239.
    ''' </summary>
    Public Const ord_oscTrim_oscTrim As Integer = 0 '#bit7:0
    Public Const msk_oscTrim_oscTrim As Integer = &HFF

    '240  #otpVal1
    Public Const otpVal1 As Integer = 240
    ''' <summary>
    ''' Four fields cover all eight bits: spare7_6 at 7:6, phyTrim at 5:4, spare3 at bit 3 and
    ''' bgTrim at 2:0. For &amp;H9D, spare7_6 = 2, phyTrim = 1, spare3 = 1 and bgTrim = 5.
    ''' </summary>
    Public Const ord_otpVal1_spare7_6 As Integer = 6 '#bit7:6
    Public Const msk_otpVal1_spare7_6 As Integer = &HC0
    Public Const ord_otpVal1_phyTrim As Integer = 4 '#bit5:4
    Public Const msk_otpVal1_phyTrim As Integer = &H30
    Public Const ord_otpVal1_spare3 As Integer = 3 '#bit3
    Public Const msk_otpVal1_spare3 As Integer = &H8
    Public Const ord_otpVal1_bgTrim As Integer = 0 '#bit2:0
    Public Const msk_otpVal1_bgTrim As Integer = &H7

    '241  #otpVal2
    Public Const otpVal2 As Integer = 241
    ''' <summary>
    ''' spare7_1 is the seven bits 7:1, read as (value And &amp;HFE) &gt;&gt; 1 with a range of 0 to
    ''' 127, and dly_en is bit 0; &amp;HFF reads 127 and 1.
    ''' </summary>
    Public Const ord_otpVal2_spare7_1 As Integer = 1 '#bit7:1
    Public Const msk_otpVal2_spare7_1 As Integer = &HFE
    Public Const ord_otpVal2_dly_en As Integer = 0 '#bit0
    Public Const msk_otpVal2_dly_en As Integer = &H1

    '242  #pinOverride
    Public Const pinOverride As Integer = 242
    ''' <summary>
    ''' Eight single-bit fields, from overauto at 7 down to overad0 at 0. The four overad bits form
    ''' the low nibble with overad0 lowest, so value And &amp;HF returns them as one number from 0
    ''' to 15.
    ''' </summary>
    Public Const ord_pinOverride_overauto As Integer = 7 '#bit7
    Public Const msk_pinOverride_overauto As Integer = &H80
    Public Const ord_pinOverride_overmid As Integer = 6 '#bit6
    Public Const msk_pinOverride_overmid As Integer = &H40
    Public Const ord_pinOverride_overmsd_n As Integer = 5 '#bit5
    Public Const msk_pinOverride_overmsd_n As Integer = &H20
    Public Const ord_pinOverride_overmode_n As Integer = 4 '#bit4
    Public Const msk_pinOverride_overmode_n As Integer = &H10
    Public Const ord_pinOverride_overad3 As Integer = 3 '#bit3
    Public Const msk_pinOverride_overad3 As Integer = &H8
    Public Const ord_pinOverride_overad2 As Integer = 2 '#bit2
    Public Const msk_pinOverride_overad2 As Integer = &H4
    Public Const ord_pinOverride_overad1 As Integer = 1 '#bit1
    Public Const msk_pinOverride_overad1 As Integer = &H2
    Public Const ord_pinOverride_overad0 As Integer = 0 '#bit0
    Public Const msk_pinOverride_overad0 As Integer = &H1

    '243  #extndDbg
    Public Const extndDbg As Integer = 243
    ''' <summary>
    ''' The field extndDbg at bits 2:0 shares its name with the register's address constant; the
    ''' ord_ and msk_ prefixes keep the three identifiers apart. extndDataSel spans 6:4 (0 to 7) and
    ''' reads as (value And &amp;H70) &gt;&gt; 4.
    ''' </summary>
    Public Const ord_extndDbg_extndEdgeSel As Integer = 7 '#bit7
    Public Const msk_extndDbg_extndEdgeSel As Integer = &H80
    Public Const ord_extndDbg_extndDataSel As Integer = 4 '#bit6:4
    Public Const msk_extndDbg_extndDataSel As Integer = &H70
    Public Const ord_extndDbg_extndAlogEn As Integer = 3 '#bit3
    Public Const msk_extndDbg_extndAlogEn As Integer = &H8
    Public Const ord_extndDbg_extndDbg As Integer = 0 '#bit2:0
    Public Const msk_extndDbg_extndDbg As Integer = &H7

    '244  #testMem
    Public Const testMem As Integer = 244
    ''' <summary>
    ''' The romCheck flags fill bits 7 to 4 and the ramBist flags bits 1 and 0. Bits 3 and 2 have no
    ''' constants, so the masks OR to &amp;HF3.
    ''' </summary>
    Public Const ord_testMem_romCheckOk As Integer = 7 '#bit7
    Public Const msk_testMem_romCheckOk As Integer = &H80
    Public Const ord_testMem_romCheckType As Integer = 6 '#bit6
    Public Const msk_testMem_romCheckType As Integer = &H40
    Public Const ord_testMem_romCheckDone As Integer = 5 '#bit5
    Public Const msk_testMem_romCheckDone As Integer = &H20
    Public Const ord_testMem_romCheckReq As Integer = 4 '#bit4
    Public Const msk_testMem_romCheckReq As Integer = &H10
    Public Const ord_testMem_ramBistType As Integer = 1 '#bit1
    Public Const msk_testMem_ramBistType As Integer = &H2
    Public Const ord_testMem_ramBistReq As Integer = 0 '#bit0
    Public Const msk_testMem_ramBistReq As Integer = &H1

    '245  #dbgBreakState
    Public Const dbgBreakState As Integer = 245
    ''' <summary>
    ''' fvDet is bit 7 and procState the six bits 5:0 (0 to 63); bit 6 has no constant. For
    ''' &amp;HC9, fvDet reads 1 and procState &amp;H09 = 9, and bit 6 is ignored by both masks.
    ''' </summary>
    Public Const ord_dbgBreakState_fvDet As Integer = 7 '#bit7
    Public Const msk_dbgBreakState_fvDet As Integer = &H80
    Public Const ord_dbgBreakState_procState As Integer = 0 '#bit5:0
    Public Const msk_dbgBreakState_procState As Integer = &H3F

    '246  #dbgBreakCtl
    Public Const dbgBreakCtl As Integer = 246
    ''' <summary>
    ''' Two single-bit fields, dbgBreakAck at bit 1 and dbgBreakEn at bit 0; bits 7 to 2 are
    ''' unnamed.
    ''' </summary>
    Public Const ord_dbgBreakCtl_dbgBreakAck As Integer = 1 '#bit1
    Public Const msk_dbgBreakCtl_dbgBreakAck As Integer = &H2
    Public Const ord_dbgBreakCtl_dbgBreakEn As Integer = 0 '#bit0
    Public Const msk_dbgBreakCtl_dbgBreakEn As Integer = &H1

    '247  #dbgBreakAddrLSB
    Public Const dbgBreakAddrLSB As Integer = 247
    ''' <summary>
    ''' A full-byte field at 247, next to dbgBreakAddrMSB at 248.
    ''' </summary>
    Public Const ord_dbgBreakAddrLSB_dbgBreakAddrLSB As Integer = 0 '#bit7:0
    Public Const msk_dbgBreakAddrLSB_dbgBreakAddrLSB As Integer = &HFF

    '248  #dbgBreakAddrMSB
    Public Const dbgBreakAddrMSB As Integer = 248
    ''' <summary>
    ''' dbgBreakAny takes bit 7, leaving the seven bits 6:0 for the dbgBreakAddrMSB field (0 to
    ''' 127); &amp;H85 reads dbgBreakAny 1 and field 5.
    ''' </summary>
    Public Const ord_dbgBreakAddrMSB_dbgBreakAny As Integer = 7 '#bit7
    Public Const msk_dbgBreakAddrMSB_dbgBreakAny As Integer = &H80
    Public Const ord_dbgBreakAddrMSB_dbgBreakAddrMSB As Integer = 0 '#bit6:0
    Public Const msk_dbgBreakAddrMSB_dbgBreakAddrMSB As Integer = &H7F

    '249  #dbgBreakSel
    Public Const dbgBreakSel As Integer = 249
    ''' <summary>
    ''' dbgChipN is bit N + 3 and dbgPortN bit N - 1; the four chip masks OR to &amp;HF0 and the
    ''' four port masks to &amp;HF.
    ''' </summary>
    Public Const ord_dbgBreakSel_dbgChip4 As Integer = 7 '#bit7
    Public Const msk_dbgBreakSel_dbgChip4 As Integer = &H80
    Public Const ord_dbgBreakSel_dbgChip3 As Integer = 6 '#bit6
    Public Const msk_dbgBreakSel_dbgChip3 As Integer = &H40
    Public Const ord_dbgBreakSel_dbgChip2 As Integer = 5 '#bit5
    Public Const msk_dbgBreakSel_dbgChip2 As Integer = &H20
    Public Const ord_dbgBreakSel_dbgChip1 As Integer = 4 '#bit4
    Public Const msk_dbgBreakSel_dbgChip1 As Integer = &H10
    Public Const ord_dbgBreakSel_dbgPort4 As Integer = 3 '#bit3
    Public Const msk_dbgBreakSel_dbgPort4 As Integer = &H8
    Public Const ord_dbgBreakSel_dbgPort3 As Integer = 2 '#bit2
    Public Const msk_dbgBreakSel_dbgPort3 As Integer = &H4
    Public Const ord_dbgBreakSel_dbgPort2 As Integer = 1 '#bit1
    Public Const msk_dbgBreakSel_dbgPort2 As Integer = &H2
    Public Const ord_dbgBreakSel_dbgPort1 As Integer = 0 '#bit0
    Public Const msk_dbgBreakSel_dbgPort1 As Integer = &H1

    '250  #dbgLastWrAdLSB
    Public Const dbgLastWrAdLSB As Integer = 250
    ''' <summary>
    ''' The registers from dbgLastWrAdLSB to dbgLastRdData fill addresses 250 to 255, the highest
    ''' values a byte address can hold. Each is one full-byte field with ord 0 and mask &amp;HFF.
    ''' </summary>
    Public Const ord_dbgLastWrAdLSB_dbgLastWrAdLSB As Integer = 0 '#bit7:0
    Public Const msk_dbgLastWrAdLSB_dbgLastWrAdLSB As Integer = &HFF

    '251  #dbgLastWrAdMSB
    Public Const dbgLastWrAdMSB As Integer = 251
    Public Const ord_dbgLastWrAdMSB_dbgLastWrAdMSB As Integer = 0 '#bit7:0
    Public Const msk_dbgLastWrAdMSB_dbgLastWrAdMSB As Integer = &HFF

    '252  #dbgLastWrData
    Public Const dbgLastWrData As Integer = 252
    Public Const ord_dbgLastWrData_dbgLastWrData As Integer = 0 '#bit7:0
    Public Const msk_dbgLastWrData_dbgLastWrData As Integer = &HFF

    '253  #dbgLastRdAdLSB
    Public Const dbgLastRdAdLSB As Integer = 253
    Public Const ord_dbgLastRdAdLSB_dbgLastRdAdLSB As Integer = 0 '#bit7:0
    Public Const msk_dbgLastRdAdLSB_dbgLastRdAdLSB As Integer = &HFF

    '254  #dbgLastRdAdMSB
    Public Const dbgLastRdAdMSB As Integer = 254
    Public Const ord_dbgLastRdAdMSB_dbgLastRdAdMSB As Integer = 0 '#bit7:0
    Public Const msk_dbgLastRdAdMSB_dbgLastRdAdMSB As Integer = &HFF

    '255  #dbgLastRdData
    Public Const dbgLastRdData As Integer = 255
    Public Const ord_dbgLastRdData_dbgLastRdData As Integer = 0 '#bit7:0
    Public Const msk_dbgLastRdData_dbgLastRdData As Integer = &HFF

End Module
