Module Common

    ' Prefix of every command sent to the radio.
    Public Const ESC As String = "*"

    ' AlignBandWidth values for the bandwidth letters S, N and A.
    Public Const BandS As Integer = 0
    Public Const BandN As Integer = 1
    Public Const BandW As Integer = 2

    ' Model-number characters as EEModelNum(0) holds them: the band digit.
    Public Enum ModelPos1 As Byte
        VHF1 = 49 ' "1"
        VHF2 = 50 ' "2"
        UHF3 = 51 ' "3"
        UHF4 = 52 ' "4"
    End Enum

    ' Model-number characters as EEModelNum(1) to EEModelNum(5) hold them.
    Public Enum ModelPos2 As Byte
        Subband0 = 48 ' "0"
        SubbandA = 65 ' "A"
        SubbandB = 66 ' "B"
        SubbandG = 71 ' "G"
        SubbandM = 77 ' "M"
        BandwidthS = 83 ' "S"
        BandwidthN = 78 ' "N"
        BandwidthW = 87 ' "W"
        ConnectorB = 66 ' "B"
        ConnectorM = 77 ' "M"
        ConnectorS = 83 ' "S"
        PowerLevel3 = 51 ' "3"
        PowerLevel6 = 54 ' "6"
        powerLevel9 = 57 ' "9"
        RegulatorD = 68 ' "D"
        RegulatorH = 72 ' "H"
        RegulatorI = 73 ' "I"
        RegulatorL = 76 ' "L"
    End Enum

    ' Names of the tcMain pages that frmMain_Load removes; a page the form lacks is not found
    ' and nothing is removed for it.
    Public Class TabPages
        Public Const stComp As String = "tpComp"
        Public Const stDebug As String = "tpDebug"
        Public Const stTerminal As String = "tpTerminal"
    End Class

End Module

' The super-narrow flag, reached as Company.SuperNarrowEnable and as SuperNarrowEnable.
Module Company
    Public SuperNarrowEnable As Boolean = False
End Module
