' Stand-in for the DATAEAGLE_Utilities library, which can't be had: the passkey dialog modes and
' the flash block start addresses that the firmware update reads.
Namespace DATAEAGLE_Utilities

    ''' <summary>Modes of the passkey dialog; the values are those of View_Passkey_Mode_t.</summary>
    Public Enum Modes
        changeMode = 0
        showPassword = 1
        resetMode = 2
    End Enum

    ''' <summary>Start address of each flash block, per controller family.</summary>
    Public Module FlashMap
        Public Const M16C_Block0_adress As Integer = 0
        Public Const M16C_Block1_adress As Integer = 0
        Public Const M16C_Block2_adress As Integer = 0
        Public Const M16C_Block3_adress As Integer = 0
        Public Const M16C_Block4_adress As Integer = 0
        Public Const M16C_Block5_adress As Integer = 0
        Public Const M16C_Block6_adress As Integer = 0
        Public Const M16C_Block7_adress As Integer = 0
        Public Const M16C_Block8_adress As Integer = 0
        Public Const M16C_Block9_adress As Integer = 0
        Public Const M16C_Block10_adress As Integer = 0
        Public Const M16C_Block11_adress As Integer = 0
        Public Const M16C_Block12_adress As Integer = 0
        Public Const M16C_BlockA_Adress As Integer = 0
        Public Const M32C_Block0_adress As Integer = 0
        Public Const M32C_Block1_adress As Integer = 0
        Public Const M32C_Block2_adress As Integer = 0
        Public Const M32C_Block3_adress As Integer = 0
        Public Const M32C_Block4_adress As Integer = 0
        Public Const M32C_Block5_adress As Integer = 0
        Public Const M32C_Block6_adress As Integer = 0
        Public Const M32C_Block7_adress As Integer = 0
        Public Const M32C_Block8_adress As Integer = 0
        Public Const M32C_Block9_adress As Integer = 0
        Public Const M32C_Block10_adress As Integer = 0
        Public Const M32C_Block11_adress As Integer = 0
        Public Const M32C_Block12_adress As Integer = 0
        Public Const M32C_BlockA_Adress As Integer = 0
        Public Const R32C_Block0_adress As Integer = 0
        Public Const R32C_Block1_adress As Integer = 0
        Public Const R32C_Block2_adress As Integer = 0
        Public Const R32C_Block3_adress As Integer = 0
        Public Const R32C_Block4_adress As Integer = 0
        Public Const R32C_Block5_adress As Integer = 0
        Public Const R32C_Block6_adress As Integer = 0
        Public Const R32C_Block7_adress As Integer = 0
        Public Const R32C_Block8_adress As Integer = 0
        Public Const R32C_Block9_adress As Integer = 0
        Public Const R32C_Block10_adress As Integer = 0
        Public Const R32C_Block11_adress As Integer = 0
        Public Const RX63N_Block0_adress As Integer = 0
        Public Const RX63N_Block1_adress As Integer = 0
        Public Const RX63N_Block2_adress As Integer = 0
        Public Const RX63N_Block3_adress As Integer = 0
        Public Const RX63N_Block4_adress As Integer = 0
        Public Const RX63N_Block5_adress As Integer = 0
        Public Const RX63N_Block6_adress As Integer = 0
        Public Const RX63N_Block7_adress As Integer = 0
        Public Const RX63N_Block8_adress As Integer = 0
        Public Const RX63N_Block9_adress As Integer = 0
        Public Const RX63N_Block10_adress As Integer = 0
        Public Const RX63N_Block11_adress As Integer = 0
        Public Const RX65N_Block0_adress As Integer = 0
        Public Const RX65N_Block1_adress As Integer = 0
        Public Const RX65N_Block2_adress As Integer = 0
        Public Const RX65N_Block3_adress As Integer = 0
        Public Const RX65N_Block4_adress As Integer = 0
        Public Const RX65N_Block5_adress As Integer = 0
        Public Const RX65N_Block6_adress As Integer = 0
        Public Const RX65N_Block7_adress As Integer = 0
        Public Const RX65N_Block8_adress As Integer = 0
        Public Const RX65N_Block9_adress As Integer = 0
        Public Const RX65N_Block10_adress As Integer = 0
        Public Const RX65N_Block11_adress As Integer = 0
        Public Const RX65N_Block12_adress As Integer = 0
        Public Const RX65N_Block13_adress As Integer = 0
        Public Const RX65N_Block14_adress As Integer = 0
        Public Const RX65N_Block15_adress As Integer = 0
        Public Const RX65N_Block16_adress As Integer = 0
    End Module

End Namespace
