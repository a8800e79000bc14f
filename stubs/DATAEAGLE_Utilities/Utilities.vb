' Stand-in for the DATAEAGLE_Utilities library, which can't be had: the passkey dialog modes and
' the flash block start addresses that the firmware update reads.
Namespace DATAEAGLE_Utilities

    ''' <summary>Modes of the passkey dialog; the values are those of View_Passkey_Mode_t.</summary>
    Public Enum Modes
        changeMode = 0
        showPassword = 1
        resetMode = 2
    End Enum

    ''' <summary>
    ''' Start address of each flash block, per controller family, by the parts' flash maps and the
    ''' erase commands of FormFirmwareUpdate. The M32C ones carry the F000000 hex that ReadFile adds
    ''' to an M32C address before it compares. BlockA (00F000 hex) is given as ReadFile's Val reads
    ''' an address of at most four significant hex digits: sign-extended from 16 bits, FFFFF000 hex.
    ''' </summary>
    Public Module FlashMap
        Public Const M16C_Block0_adress As Integer = &HFF000
        Public Const M16C_Block1_adress As Integer = &HFE000
        Public Const M16C_Block2_adress As Integer = &HFC000
        Public Const M16C_Block3_adress As Integer = &HFA000
        Public Const M16C_Block4_adress As Integer = &HF8000
        Public Const M16C_Block5_adress As Integer = &HF0000
        Public Const M16C_Block6_adress As Integer = &HE0000
        Public Const M16C_Block7_adress As Integer = &HD0000
        Public Const M16C_Block8_adress As Integer = &HC0000
        Public Const M16C_Block9_adress As Integer = &HB0000
        Public Const M16C_Block10_adress As Integer = &HA0000
        Public Const M16C_Block11_adress As Integer = &H90000
        Public Const M16C_Block12_adress As Integer = &H80000
        Public Const M16C_BlockA_Adress As Integer = &HFFFFF000
        Public Const M32C_Block0_adress As Integer = &HFFFF000
        Public Const M32C_Block1_adress As Integer = &HFFFE000
        Public Const M32C_Block2_adress As Integer = &HFFFC000
        Public Const M32C_Block3_adress As Integer = &HFFFA000
        Public Const M32C_Block4_adress As Integer = &HFFF8000
        Public Const M32C_Block5_adress As Integer = &HFFF0000
        Public Const M32C_Block6_adress As Integer = &HFFE0000
        Public Const M32C_Block7_adress As Integer = &HFFD0000
        Public Const M32C_Block8_adress As Integer = &HFFC0000
        Public Const M32C_Block9_adress As Integer = &HFFB0000
        Public Const M32C_Block10_adress As Integer = &HFFA0000
        Public Const M32C_Block11_adress As Integer = &HFF90000
        Public Const M32C_Block12_adress As Integer = &HFF80000
        Public Const M32C_BlockA_Adress As Integer = &HEFFF000
        Public Const R32C_Block0_adress As Integer = &HFFFF8000
        Public Const R32C_Block1_adress As Integer = &HFFFF0000
        Public Const R32C_Block2_adress As Integer = &HFFFE8000
        Public Const R32C_Block3_adress As Integer = &HFFFE0000
        Public Const R32C_Block4_adress As Integer = &HFFFD0000
        Public Const R32C_Block5_adress As Integer = &HFFFC0000
        Public Const R32C_Block6_adress As Integer = &HFFFB0000
        Public Const R32C_Block7_adress As Integer = &HFFFA0000
        Public Const R32C_Block8_adress As Integer = &HFFF90000
        Public Const R32C_Block9_adress As Integer = &HFFF80000
        Public Const R32C_Block10_adress As Integer = &H61000
        Public Const R32C_Block11_adress As Integer = &H60000
        Public Const RX63N_Block0_adress As Integer = &HFFFF8000
        Public Const RX63N_Block1_adress As Integer = &HFFFF0000
        Public Const RX63N_Block2_adress As Integer = &HFFFE8000
        Public Const RX63N_Block3_adress As Integer = &HFFFE0000
        Public Const RX63N_Block4_adress As Integer = &HFFFD0000
        Public Const RX63N_Block5_adress As Integer = &HFFFC0000
        Public Const RX63N_Block6_adress As Integer = &HFFFB0000
        Public Const RX63N_Block7_adress As Integer = &HFFFA0000
        Public Const RX63N_Block8_adress As Integer = &HFFF90000
        Public Const RX63N_Block9_adress As Integer = &HFFF80000
        Public Const RX63N_Block10_adress As Integer = &H61000
        Public Const RX63N_Block11_adress As Integer = &H60000
        Public Const RX65N_Block0_adress As Integer = &HFFFF0000
        Public Const RX65N_Block1_adress As Integer = &HFFFE0000
        Public Const RX65N_Block2_adress As Integer = &HFFFD0000
        Public Const RX65N_Block3_adress As Integer = &HFFFC0000
        Public Const RX65N_Block4_adress As Integer = &HFFFB0000
        Public Const RX65N_Block5_adress As Integer = &HFFFA0000
        Public Const RX65N_Block6_adress As Integer = &HFFF90000
        Public Const RX65N_Block7_adress As Integer = &HFFF80000
        Public Const RX65N_Block8_adress As Integer = &HFFF70000
        Public Const RX65N_Block9_adress As Integer = &HFFF60000
        Public Const RX65N_Block10_adress As Integer = &HFFF50000
        Public Const RX65N_Block11_adress As Integer = &HFFF40000
        Public Const RX65N_Block12_adress As Integer = &HFFF30000
        Public Const RX65N_Block13_adress As Integer = &HFFF20000
        Public Const RX65N_Block14_adress As Integer = &HFFF10000
        Public Const RX65N_Block15_adress As Integer = &HFFF00000
        Public Const RX65N_Block16_adress As Integer = &HFFEF0000
    End Module

End Namespace
