''' <summary>
''' Holds the program-wide state of a loop filter simulator: standard capacitor and resistor value
''' tables, ten-trace graph buffers with their headings, colours and flags, and text helpers for
''' component values. InitNotations fills the tables and the per-trace settings, so it has to run
''' before anything reads them; until then the string entries are Nothing and ExportGraphArray would
''' write empty headings. val2 parses text such as 4.7k into a Single, and DisplaySingle formats a
''' Single back into the same suffix style, so text shown by one can be read back by the other, less
''' the digits DisplaySingle truncates. ExportGraphArray writes the graph arrays to a CSV file the
''' user picks. All three report failures through UnHandledError.
''' </summary>
Module Initialization

    ''' <summary>
    ''' InitNotations fills this as text with a p or u suffix. Entries 0 to 95 run four decades from
    ''' 1.0p to 9100p at 24 steps per decade. Entries 96 to 132 run from 0.010u to 10000u at six
    ''' steps per decade. Being text, they need a parser such as val2 before arithmetic, which turns
    ''' 4.7u into 4.7E-6.
    ''' </summary>
    Public standardValues_C(0 To 132) As String ' E24 values
    ''' <summary>
    ''' Holds one decade only, 10 to 97.6, in 96 steps. Decimal keeps entries such as 10.2 exact.
    ''' </summary>
    Public standardValues_R(0 To 95) As Decimal ' E96 values
    ''' <summary>
    ''' Holds eight fixed values from 1100000 to 2200000, not a full decade of steps.
    ''' </summary>
    Public biggerValues_R(0 To 7) As Decimal ' bigger than 100k
    ''' <summary>
    ''' Holds the same 96 steps as standardValues_R, one decade lower: 1 to 9.76.
    ''' </summary>
    Public smallerValues_R(0 To 95) As Decimal ' smaller than 100

    Public Const gstrMAIN_TITLE As String = "CalteZa PLL Loop Filter Simulator" 'put the name on the form caption
    Public Const gstrDLG_TITLE As String = "SELRAZO Loop Filter Simulator" 'put the name on the dialog box caption
    Public Const gDISP_PRECISION As Short = 4
    Public Const gTEXT_BACKGROUND As Integer = -2147483643 'I don't like the white background

    ''' <summary>
    ''' Lists the same ten suffixes that val2 and DisplaySingle recognise: the multipliers k to P
    ''' (10^3 to 10^15) first, then the divisors m to f (10^-3 to 10^-15). They are matched
    ''' case-sensitively, so m and M mean different powers.
    ''' </summary>
    Public Const gPower3Symbols As String = "kMGTPmunpf"
    Public Const PI As Double = 3.14159265358979
    ''' <summary>
    ''' Trace index 0, whose Y heading InitNotations sets to Filter Transfer.
    ''' </summary>
    Public Const gGRAPH_FILTER_TRANSFER As Integer = 0
    ''' <summary>
    ''' Highest point index. The graph arrays below are dimensioned 0 To gMAX_GI_INDEX, so
    ''' gGraphArrayMaxIndex must not exceed 2000.
    ''' </summary>
    Public Const gMAX_GI_INDEX As Integer = 1999

    Public gstrFullFileName As String 'the name of the .tps file opened for edit
    Public gFStart As Single, gFStop As Single 'start and stop frequencies
    Public gbModified As Boolean, gbEnableModified As Boolean
    Public gbCalculateSuccess As Boolean

    Public gGraphArrayX_Heading(0 To 9) As String 'array of graph X axis heading
    Public gGraphArrayY_Heading(0 To 9) As String 'array of graph Y axis heading
    ''' <summary>
    ''' The second index is the trace number 0 to 9, shared with the heading, show, colour and flag
    ''' arrays. ExportGraphArray reads rows 0 to gGraphArrayMaxIndex - 1.
    ''' </summary>
    Public gGraphArrayX(0 To gMAX_GI_INDEX, 0 To 9) As Single 'array of graph X values x = 0..gGraphArrayMaxIndex -1; c =  0..gGraphArrayMaxSignalIndex - 1
    Public gGraphArrayY(0 To gMAX_GI_INDEX, 0 To 9) As Single 'array of graph Y values
    ''' <summary>
    ''' These have the same shape as gGraphArrayX and gGraphArrayY, so a point can be copied across
    ''' with identical indices.
    ''' </summary>
    Public gGraphArrayX_Prev(0 To gMAX_GI_INDEX, 0 To 9) As Single 'array of graph X axis Prev
    Public gGraphArrayY_Prev(0 To gMAX_GI_INDEX, 0 To 9) As Single 'array of graph Y axis Prev

    Public thirdGraph_length As Single
    ''' <summary>
    ''' These are created empty at load rather than left as Nothing, so callers can Add to them
    ''' without first creating them.
    ''' </summary>
    Public thirdGraph_X As New List(Of Single)
    Public thirdGraph_Y As New List(Of Single)

    Public gGraphArrayShow(0 To 9) As Boolean 'show or not show the trace
    ''' <summary>
    ''' ExportGraphArray writes Y columns 0 through this value inclusive, so it must stay at or
    ''' below 9, the top of the trace dimension.
    ''' </summary>
    Public gGraphArrayMaxSignalIndex As Long
    ''' <summary>
    ''' ExportGraphArray writes rows 0 to this value minus one; 0 gives a file with only the heading
    ''' row.
    ''' </summary>
    Public gGraphArrayMaxIndex As Long 'the total number of points (= gGraphArrayRefreshIndex + 1)
    'calculation and stimulation variables
    Public gBWactual As Single 'actual bandwidth that can be achived
    Public gPMactual As Single 'actual phase margin that can be achived
    Public gCP_Leakage As Single 'actual Leakage
    'other things
    Public gGraphReverseArray() As Integer 'I use a dynamic array because of redimPreserve function

    ''' <summary>
    ''' Fills every lookup table and per-trace setting in this module. Call it before graphing,
    ''' exporting, or reading the value tables. Each block assigns fixed literals, so calling it
    ''' again restores the same start state, including the chart flags.
    ''' </summary>
    Sub InitNotations()

        ' Index n labels 10^n, so 3 gives 1k and 17 gives 100P.
        GraphNotation(0) = "1"
        GraphNotation(1) = "10"
        GraphNotation(2) = "100"
        GraphNotation(3) = "1k"
        GraphNotation(4) = "10k"
        GraphNotation(5) = "100k"
        GraphNotation(6) = "1M"
        GraphNotation(7) = "10M"
        GraphNotation(8) = "100M"
        GraphNotation(9) = "1G"
        GraphNotation(10) = "10G"
        GraphNotation(11) = "100G"
        GraphNotation(12) = "1T"
        GraphNotation(13) = "10T"
        GraphNotation(14) = "100T"
        GraphNotation(15) = "1P"
        GraphNotation(16) = "10P"
        GraphNotation(17) = "100P"

        ' Index 0 is left untouched here. Index n labels 10^-n, so 3 gives 1m and 15 gives 1f.
        GraphNotation2(1) = "100m"
        GraphNotation2(2) = "10m"
        GraphNotation2(3) = "1m"
        GraphNotation2(4) = "100u"
        GraphNotation2(5) = "10u"
        GraphNotation2(6) = "1u"
        GraphNotation2(7) = "100n"
        GraphNotation2(8) = "10n"
        GraphNotation2(9) = "1n"
        GraphNotation2(10) = "100p"
        GraphNotation2(11) = "10p"
        GraphNotation2(12) = "1p"
        GraphNotation2(13) = "100f"
        GraphNotation2(14) = "10f"
        GraphNotation2(15) = "1f"

        ' C array
        standardValues_C(0) = "1.0p"
        standardValues_C(1) = "1.1p"
        standardValues_C(2) = "1.2p"
        standardValues_C(3) = "1.3p"
        standardValues_C(4) = "1.5p"
        standardValues_C(5) = "1.6p"
        standardValues_C(6) = "1.8p"
        standardValues_C(7) = "2.0p"
        standardValues_C(8) = "2.2p"
        standardValues_C(9) = "2.4p"
        standardValues_C(10) = "2.7p"
        standardValues_C(11) = "3.0p"
        standardValues_C(12) = "3.3p"
        standardValues_C(13) = "3.6p"
        standardValues_C(14) = "3.9p"
        standardValues_C(15) = "4.3p"
        standardValues_C(16) = "4.7p"
        standardValues_C(17) = "5.1p"
        standardValues_C(18) = "5.6p"
        standardValues_C(19) = "6.2p"
        standardValues_C(20) = "6.8p"
        standardValues_C(21) = "7.5p"
        standardValues_C(22) = "8.2p"
        standardValues_C(23) = "9.1p"
        standardValues_C(24) = "10p"
        standardValues_C(25) = "11p"
        standardValues_C(26) = "12p"
        standardValues_C(27) = "13p"
        standardValues_C(28) = "15p"
        standardValues_C(29) = "16p"
        standardValues_C(30) = "18p"
        standardValues_C(31) = "20p"
        standardValues_C(32) = "22p"
        standardValues_C(33) = "24p"
        standardValues_C(34) = "27p"
        standardValues_C(35) = "30p"
        standardValues_C(36) = "33p"
        standardValues_C(37) = "36p"
        standardValues_C(38) = "39p"
        standardValues_C(39) = "43p"
        standardValues_C(40) = "47p"
        standardValues_C(41) = "51p"
        standardValues_C(42) = "56p"
        standardValues_C(43) = "62p"
        standardValues_C(44) = "68p"
        standardValues_C(45) = "75p"
        standardValues_C(46) = "82p"
        standardValues_C(47) = "91p"
        standardValues_C(48) = "100p"
        standardValues_C(49) = "110p"
        standardValues_C(50) = "120p"
        standardValues_C(51) = "130p"
        standardValues_C(52) = "150p"
        standardValues_C(53) = "160p"
        standardValues_C(54) = "180p"
        standardValues_C(55) = "200p"
        standardValues_C(56) = "220p"
        standardValues_C(57) = "240p"
        standardValues_C(58) = "270p"
        standardValues_C(59) = "300p"
        standardValues_C(60) = "330p"
        standardValues_C(61) = "360p"
        standardValues_C(62) = "390p"
        standardValues_C(63) = "430p"
        standardValues_C(64) = "470p"
        standardValues_C(65) = "510p"
        standardValues_C(66) = "560p"
        standardValues_C(67) = "620p"
        standardValues_C(68) = "680p"
        standardValues_C(69) = "750p"
        standardValues_C(70) = "820p"
        standardValues_C(71) = "910p"
        standardValues_C(72) = "1000p"
        standardValues_C(73) = "1100p"
        standardValues_C(74) = "1200p"
        standardValues_C(75) = "1300p"
        standardValues_C(76) = "1500p"
        standardValues_C(77) = "1600p"
        standardValues_C(78) = "1800p"
        standardValues_C(79) = "2000p"
        standardValues_C(80) = "2200p"
        standardValues_C(81) = "2400p"
        standardValues_C(82) = "2700p"
        standardValues_C(83) = "3000p"
        standardValues_C(84) = "3300p"
        standardValues_C(85) = "3600p"
        standardValues_C(86) = "3900p"
        standardValues_C(87) = "4300p"
        standardValues_C(88) = "4700p"
        standardValues_C(89) = "5100p"
        standardValues_C(90) = "5600p"
        standardValues_C(91) = "6200p"
        standardValues_C(92) = "6800p"
        standardValues_C(93) = "7500p"
        standardValues_C(94) = "8200p"
        standardValues_C(95) = "9100p"
        ' From here the step widens to six values per decade and the suffix becomes u. 0.010u
        ' equals 10000p, so the list stays ascending after 9100p.
        standardValues_C(96) = "0.010u"
        standardValues_C(97) = "0.015u"
        standardValues_C(98) = "0.022u"
        standardValues_C(99) = "0.033u"
        standardValues_C(100) = "0.047u"
        standardValues_C(101) = "0.068u"
        standardValues_C(102) = "0.10u"
        standardValues_C(103) = "0.15u"
        standardValues_C(104) = "0.22u"
        standardValues_C(105) = "0.33u"
        standardValues_C(106) = "0.47u"
        standardValues_C(107) = "0.68u"
        standardValues_C(108) = "1.0u"
        standardValues_C(109) = "1.5u"
        standardValues_C(110) = "2.2u"
        standardValues_C(111) = "3.3u"
        standardValues_C(112) = "4.7u"
        standardValues_C(113) = "6.8u"
        standardValues_C(114) = "10u"
        standardValues_C(115) = "15u"
        standardValues_C(116) = "22u"
        standardValues_C(117) = "33u"
        standardValues_C(118) = "47u"
        standardValues_C(119) = "68u"
        standardValues_C(120) = "100u"
        standardValues_C(121) = "150u"
        standardValues_C(122) = "220u"
        standardValues_C(123) = "330u"
        standardValues_C(124) = "470u"
        standardValues_C(125) = "680u"
        standardValues_C(126) = "1000u"
        standardValues_C(127) = "1500u"
        standardValues_C(128) = "2200u"
        standardValues_C(129) = "3300u"
        standardValues_C(130) = "4700u"
        standardValues_C(131) = "6800u"
        standardValues_C(132) = "10000u"

        ' R array
        standardValues_R(0) = 10 : standardValues_R(1) = 10.2 : standardValues_R(2) = 10.5
        standardValues_R(3) = 10.7 : standardValues_R(4) = 11 : standardValues_R(5) = 11.3
        standardValues_R(6) = 11.5 : standardValues_R(7) = 11.8 : standardValues_R(8) = 12.1
        standardValues_R(9) = 12.4 : standardValues_R(10) = 12.7 : standardValues_R(11) = 13
        standardValues_R(12) = 13.3 : standardValues_R(13) = 13.7 : standardValues_R(14) = 14
        standardValues_R(15) = 14.3 : standardValues_R(16) = 14.7 : standardValues_R(17) = 15
        standardValues_R(18) = 15.4 : standardValues_R(19) = 15.8 : standardValues_R(20) = 16.2
        standardValues_R(21) = 16.5 : standardValues_R(22) = 16.9 : standardValues_R(23) = 17.4
        standardValues_R(24) = 17.8 : standardValues_R(25) = 18.2 : standardValues_R(26) = 18.7
        standardValues_R(27) = 19.1 : standardValues_R(28) = 19.6 : standardValues_R(29) = 20
        standardValues_R(30) = 20.5 : standardValues_R(31) = 21 : standardValues_R(32) = 21.5
        standardValues_R(33) = 22.1 : standardValues_R(34) = 22.6 : standardValues_R(35) = 23.2
        standardValues_R(36) = 23.7 : standardValues_R(37) = 24.3 : standardValues_R(38) = 24.9
        standardValues_R(39) = 25.5 : standardValues_R(40) = 26.1 : standardValues_R(41) = 26.7
        standardValues_R(42) = 27.4 : standardValues_R(43) = 28 : standardValues_R(44) = 28.7
        standardValues_R(45) = 29.4 : standardValues_R(46) = 30.1 : standardValues_R(47) = 30.9
        standardValues_R(48) = 31.6 : standardValues_R(49) = 32.4 : standardValues_R(50) = 33.2
        standardValues_R(51) = 34 : standardValues_R(52) = 34.8 : standardValues_R(53) = 35.7
        standardValues_R(54) = 36.5 : standardValues_R(55) = 37.4 : standardValues_R(56) = 38.3
        standardValues_R(57) = 39.2 : standardValues_R(58) = 40.2 : standardValues_R(59) = 41.2
        standardValues_R(60) = 42.2 : standardValues_R(61) = 43.2 : standardValues_R(62) = 44.2
        standardValues_R(63) = 45.3 : standardValues_R(64) = 46.4 : standardValues_R(65) = 47.5
        standardValues_R(66) = 48.7 : standardValues_R(67) = 49.9 : standardValues_R(68) = 51.1
        standardValues_R(69) = 52.3 : standardValues_R(70) = 53.6 : standardValues_R(71) = 54.9
        standardValues_R(72) = 56.2 : standardValues_R(73) = 57.6 : standardValues_R(74) = 59
        standardValues_R(75) = 60.4 : standardValues_R(76) = 61.9 : standardValues_R(77) = 63.4
        standardValues_R(78) = 64.9 : standardValues_R(79) = 66.5 : standardValues_R(80) = 68.1
        standardValues_R(81) = 69.8 : standardValues_R(82) = 71.5 : standardValues_R(83) = 73.2
        standardValues_R(84) = 75 : standardValues_R(85) = 76.8 : standardValues_R(86) = 78.7
        standardValues_R(87) = 80.6 : standardValues_R(88) = 82.5 : standardValues_R(89) = 84.5
        standardValues_R(90) = 86.6 : standardValues_R(91) = 88.7 : standardValues_R(92) = 90.9
        standardValues_R(93) = 93.1 : standardValues_R(94) = 95.3 : standardValues_R(95) = 97.6

        ' bigger than 100k
        biggerValues_R(0) = 1100000 : biggerValues_R(1) = 1200000
        biggerValues_R(2) = 1300000 : biggerValues_R(3) = 1500000
        biggerValues_R(4) = 1600000 : biggerValues_R(5) = 1800000
        biggerValues_R(6) = 2000000 : biggerValues_R(7) = 2200000
        ' smaller than 100
        smallerValues_R(0) = 1 : smallerValues_R(1) = 1.02 : smallerValues_R(2) = 1.05
        smallerValues_R(3) = 1.07 : smallerValues_R(4) = 1.1 : smallerValues_R(5) = 1.13
        smallerValues_R(6) = 1.15 : smallerValues_R(7) = 1.18 : smallerValues_R(8) = 1.21
        smallerValues_R(9) = 1.24 : smallerValues_R(10) = 1.27 : smallerValues_R(11) = 1.3
        smallerValues_R(12) = 1.33 : smallerValues_R(13) = 1.37 : smallerValues_R(14) = 1.4
        smallerValues_R(15) = 1.43 : smallerValues_R(16) = 1.47 : smallerValues_R(17) = 1.5
        smallerValues_R(18) = 1.54 : smallerValues_R(19) = 1.58 : smallerValues_R(20) = 1.62
        smallerValues_R(21) = 1.65 : smallerValues_R(22) = 1.69 : smallerValues_R(23) = 1.74
        smallerValues_R(24) = 1.78 : smallerValues_R(25) = 1.82 : smallerValues_R(26) = 1.87
        smallerValues_R(27) = 1.91 : smallerValues_R(28) = 1.96 : smallerValues_R(29) = 2
        smallerValues_R(30) = 2.05 : smallerValues_R(31) = 2.1 : smallerValues_R(32) = 2.15
        smallerValues_R(33) = 2.21 : smallerValues_R(34) = 2.26 : smallerValues_R(35) = 2.32
        smallerValues_R(36) = 2.37 : smallerValues_R(37) = 2.43 : smallerValues_R(38) = 2.49
        smallerValues_R(39) = 2.55 : smallerValues_R(40) = 2.61 : smallerValues_R(41) = 2.67
        smallerValues_R(42) = 2.74 : smallerValues_R(43) = 2.8 : smallerValues_R(44) = 2.87
        smallerValues_R(45) = 2.94 : smallerValues_R(46) = 3.01 : smallerValues_R(47) = 3.09
        smallerValues_R(48) = 3.16 : smallerValues_R(49) = 3.24 : smallerValues_R(50) = 3.32
        smallerValues_R(51) = 3.4 : smallerValues_R(52) = 3.48 : smallerValues_R(53) = 3.57
        smallerValues_R(54) = 3.65 : smallerValues_R(55) = 3.74 : smallerValues_R(56) = 3.83
        smallerValues_R(57) = 3.92 : smallerValues_R(58) = 4.02 : smallerValues_R(59) = 4.12
        smallerValues_R(60) = 4.22 : smallerValues_R(61) = 4.32 : smallerValues_R(62) = 4.42
        smallerValues_R(63) = 4.53 : smallerValues_R(64) = 4.64 : smallerValues_R(65) = 4.75
        smallerValues_R(66) = 4.87 : smallerValues_R(67) = 4.99 : smallerValues_R(68) = 5.11
        smallerValues_R(69) = 5.23 : smallerValues_R(70) = 5.36 : smallerValues_R(71) = 5.49
        smallerValues_R(72) = 5.62 : smallerValues_R(73) = 5.76 : smallerValues_R(74) = 5.9
        smallerValues_R(75) = 6.04 : smallerValues_R(76) = 6.19 : smallerValues_R(77) = 6.34
        smallerValues_R(78) = 6.49 : smallerValues_R(79) = 6.65 : smallerValues_R(80) = 6.81
        smallerValues_R(81) = 6.98 : smallerValues_R(82) = 7.15 : smallerValues_R(83) = 7.32
        smallerValues_R(84) = 7.5 : smallerValues_R(85) = 7.68 : smallerValues_R(86) = 7.87
        smallerValues_R(87) = 8.06 : smallerValues_R(88) = 8.25 : smallerValues_R(89) = 8.45
        smallerValues_R(90) = 8.66 : smallerValues_R(91) = 8.87 : smallerValues_R(92) = 9.09
        smallerValues_R(93) = 9.31 : smallerValues_R(94) = 9.53 : smallerValues_R(95) = 9.76

        ' Every trace starts flagged as a first chart with no earlier chart stored. The ten
        ' entries match the trace dimension of the graph arrays.
        thisIsTheFirstChart(0) = True : thisIsTheFirstChart(1) = True : thisIsTheFirstChart(2) = True
        thisIsTheFirstChart(3) = True : thisIsTheFirstChart(4) = True : thisIsTheFirstChart(5) = True
        thisIsTheFirstChart(6) = True : thisIsTheFirstChart(7) = True : thisIsTheFirstChart(8) = True
        thisIsTheFirstChart(9) = True

        previousChartStoredInMemory(0) = False : previousChartStoredInMemory(1) = False : previousChartStoredInMemory(2) = False
        previousChartStoredInMemory(3) = False : previousChartStoredInMemory(4) = False : previousChartStoredInMemory(5) = False
        previousChartStoredInMemory(6) = False : previousChartStoredInMemory(7) = False : previousChartStoredInMemory(8) = False
        previousChartStoredInMemory(9) = False
        ' These headings form the CSV header in ExportGraphArray, and their order fixes which
        ' trace index holds which result. Index 0 matches gGRAPH_FILTER_TRANSFER.
        gGraphArrayY_Heading(0) = "Filter Transfer"
        gGraphArrayY_Heading(1) = "PLL Closed Loop Response"
        gGraphArrayY_Heading(2) = "PLL Phase Margin"
        gGraphArrayY_Heading(3) = "20 Log Gvco"
        gGraphArrayY_Heading(4) = "20 Log GRef"
        gGraphArrayY_Heading(5) = "20 Log Gdet"
        gGraphArrayY_Heading(6) = "20 Log Gin"
        gGraphArrayY_Heading(7) = "20 Log Gfdn"
        gGraphArrayY_Heading(8) = "20 Log Gfdp"
        gGraphArrayY_Heading(9) = "PLL Open Loop Response"

        ' All ten traces get the same X heading, and ExportGraphArray reads only index 0.
        gGraphArrayX_Heading(0) = "Frequencey (Hz)"
        gGraphArrayX_Heading(1) = "Frequencey (Hz)"
        gGraphArrayX_Heading(2) = "Frequencey (Hz)"
        gGraphArrayX_Heading(3) = "Frequencey (Hz)"
        gGraphArrayX_Heading(4) = "Frequencey (Hz)"
        gGraphArrayX_Heading(5) = "Frequencey (Hz)"
        gGraphArrayX_Heading(6) = "Frequencey (Hz)"
        gGraphArrayX_Heading(7) = "Frequencey (Hz)"
        gGraphArrayX_Heading(8) = "Frequencey (Hz)"
        gGraphArrayX_Heading(9) = "Frequencey (Hz)"

        ' This sets one colour per trace index, and msChartColors_previous below gives a second
        ' colour for each same index.
        msChartColors(0) = Color.YellowGreen
        msChartColors(1) = Color.SeaGreen
        msChartColors(2) = Color.CadetBlue
        msChartColors(3) = Color.RoyalBlue
        msChartColors(4) = Color.DarkViolet
        msChartColors(5) = Color.Crimson
        msChartColors(6) = Color.Goldenrod
        msChartColors(7) = Color.Maroon
        msChartColors(8) = Color.DarkBlue
        msChartColors(9) = Color.OrangeRed

        msChartColors_previous(0) = Color.GreenYellow
        msChartColors_previous(1) = Color.DarkSeaGreen
        msChartColors_previous(2) = Color.PowderBlue
        msChartColors_previous(3) = Color.LightSteelBlue
        msChartColors_previous(4) = Color.Thistle
        msChartColors_previous(5) = Color.PaleVioletRed
        msChartColors_previous(6) = Color.Khaki
        msChartColors_previous(7) = Color.IndianRed
        msChartColors_previous(8) = Color.SlateBlue
        msChartColors_previous(9) = Color.LightSalmon

    End Sub
#Region "Char Number conversion"

    Function val2(ByRef str As String) As Single 'Custom function because VB6 function VAL does not work with 'k' or 'p' notation 
        On Error GoTo Err_val2
        ' This is checked first because Left(str, Len(str) - 1) further down fails on a negative
        ' length when the text is empty.
        If str = "" Then
            val2 = 0
            Exit Function
        End If

        Dim i As Long
        Dim sLeft As String, sRight As String 'variables used for 'k' or 'p' notation 
        Dim power3Char(0 To 15) As String 'don't change the dimension, r Dim POWER_UP(0 To 15) As String is part of DisplaySingle()
        Dim power3CharSymbol(0 To 15) As String

        'initialize the arrays
        power3Char(3) = "k" : power3Char(6) = "M" : power3Char(9) = "G" : power3Char(12) = "T" : power3Char(15) = "P"
        ' Only indices 3, 6, 9, 12 and 15 are filled, matching the Step 3 loop below. The index
        ' doubles as the exponent, so p at 12 yields E-12.
        power3CharSymbol(3) = "m" : power3CharSymbol(6) = "u" : power3CharSymbol(9) = "n" : power3CharSymbol(12) = "p" : power3CharSymbol(15) = "f"

        ' No suffix letter is E or e, so suffixed text never takes this path. Exponent text such
        ' as 1E-3 never reaches the suffix loop.
        If (InStr(1, str, "E") <> 0) Or (InStr(1, str, "e") <> 0) Then
            val2 = CSng(Val(str))
            Exit Function 'only for performance
        End If

        ' sLeft receives the last character and sRight everything before it. With 4.7k they hold k
        ' and 4.7, and the loop returns Val of 4.7E3, which is 4700.
        sLeft = Right(str, 1) 'get the last character in str
        sRight = Left(str, Len(str) - 1) 'get the rest of the string

        'check if sLeft is in power3CharSymbol()
        'check if sLeft is in power3Char()
        For i = 3 To 15 Step 3
            If sLeft = power3Char(i) Then
                val2 = CSng(Val(sRight & "E" & CStr(i)))
                Exit Function
            ElseIf sLeft = power3CharSymbol(i) Then
                ' For 2.2p the loop reaches i = 12 on this branch and returns Val of 2.2E-12.
                ' Anything unmatched, such as 47x, falls through to Val on the whole text, which
                ' stops at the first character it cannot read and gives 47.
                val2 = CSng(Val(sRight & "E-" & CStr(i)))
                Exit Function
            End If
        Next i

        'Default value if previous processing did not work
        val2 = CSng(Val(str))
        Exit Function

Err_val2:
        ' After the message the function ends, so the caller gets 0 unless val2 had already been
        ' assigned.
        Call UnHandledError("val2")
    End Function

    ''' <summary>
    ''' Formats a Single in engineering style: the mantissa falls between 1 and under 1000, and the
    ''' power of ten, a multiple of 3, becomes a suffix from P down to f. Beyond 15 in either
    ''' direction it becomes E followed by the power. Digits after the dot are truncated, not
    ''' rounded, to MaxPrecision; zero or less keeps them all. Example: 4700 becomes 4700.0E0, so
    ''' the mantissa is 4700 and the power 0. One division by 1000 gives 4.7 at power 3, shown as
    ''' 4.7k.
    ''' </summary>
    Function DisplaySingle(ByVal MaxPrecision As Long, ByVal s As Single) As String 'this function is not applied to a char obect, and will not work with string as input
        On Error GoTo Err_DisplaySingle
        Dim POWER_UP(0 To 15) As String, POWER_DOWN(0 To 15) As String
        Dim THIS_SIGN As Long, idx2 As Long

        POWER_UP(0) = "" : POWER_UP(3) = "k" : POWER_UP(6) = "M" : POWER_UP(9) = "G" : POWER_UP(12) = "T" : POWER_UP(15) = "P"
        POWER_DOWN(3) = "m" : POWER_DOWN(6) = "u" : POWER_DOWN(9) = "n" : POWER_DOWN(12) = "p" : POWER_DOWN(15) = "f"
        Dim numStr As String, idxE As Long, idxP As Long, rest As Long
        Dim numVal As Object, power As Object
        ' The sign is kept apart so that all the text handling below deals only with a positive
        ' number.
        THIS_SIGN = System.Math.Sign(s)
        ' Assigning to a String converts the value to text, so the code below works on its printed
        ' form. That may be plain, as in 4700 or 0.0047, or exponent form, as in 1E-05.
        numStr = System.Math.Abs(s) ' convert s to positive only. s is supposed to be without sign at the beginning

        ' The comparison converts the text back to a number. Zero returns at once because the
        ' scaling loop below would never end on it, since 0 times 1000 stays below 1.
        If numStr = 0 Then
            'default state
            DisplaySingle = numStr
            Exit Function
        End If

        idxP = InStr(1, numStr, ".") ' do we have a dot "." in numStr

        ' Every branch leaves numStr as a mantissa containing a dot, then E, then the exponent, so
        ' the parsing below finds both markers.
        If idxP = 0 Then 'do we have a dot "." in numStr
            'no dot in numStr
            idxE = InStr(CInt(idxP + 1), numStr, "E") 'do we have E - exponent - in numStr

            If idxE = 0 Then 'no exponent in numStr
                ' For example, 4700 becomes 4700.0E0.
                numStr = numStr & ".0E0"
            Else ' numstr such as 1E-3, or 1 etc. At this index It should always have a dot " . "
                ' For example, 1E-05 becomes 1.0E-05: a .0 is inserted in front of the E part.
                numStr = Left(numStr, idxE - 1) & ".0" & Right(numStr, Len(numStr) - idxE + 1)
            End If
        Else ''we have a dot "."  in numStr
            idxE = InStr(1, numStr, "E")
            If idxE = 0 Then
                ' For example, 0.0047 becomes 0.0047E0. Text already holding both markers, such as
                ' 1.5E+10, is left as it is.
                numStr = numStr & "E0"
            End If
        End If

        idxP = InStr(1, numStr, ".")
        ' Searching from after the dot finds the exponent marker and not any character before the
        ' mantissa's dot.
        idxE = InStr(CInt(idxP + 1), numStr, "E")
        rest = Len(numStr) - idxE + 1 'rest is the power of s expressed in E
        ' For 1.0E-05, rest is 4, power receives the text -05 and numVal reads the mantissa 1.0.
        ' power stays text until the Mod below converts it.
        power = Right(numStr, rest - 1)
        numVal = Val(Left(numStr, Len(numStr) - rest))
        ' Mod keeps the sign of the exponent, so -5 Mod 3 is -2. The mantissa is then scaled by
        ' 10^-2 to 0.01 and the power raised to -3, which puts the power on a multiple of 3
        ' without changing the value.
        idx2 = power Mod 3

        numVal = numVal * 10 ^ idx2
        power = power - idx2

        ' These loops bring the mantissa into 1 to under 1000 in steps of 1000, keeping the power
        ' on multiples of 3. For example, 0.01 at -3 becomes 10 at -6, shown as 10u. The text is
        ' then cut to the length of the original mantissa text.
        Do While numVal >= 1000
            numVal = numVal / 1000
            power = power + 3
        Loop
        Do While numVal < 1
            numVal = numVal * 1000
            power = power - 3
        Loop
        'make it shorter ti be displayed in the box
        DisplaySingle = Left(numVal, Len(numStr) - rest)

        'add precision
        If MaxPrecision > 0 Then
            ' A mantissa with no dot keeps all its digits.
            idxP = InStr(1, DisplaySingle, ".")
            ' Digits after the dot are cut without rounding: 3.14159 with a precision of 4 becomes
            ' 3.1415.
            If idxP > 0 Then DisplaySingle = Left(DisplaySingle, idxP + MaxPrecision)
        End If

        ' Powers from -15 to 15 get a letter, with 0 getting none, since POWER_UP(0) is empty.
        ' Beyond that the exponent is appended as a number, so 1E18 shows as 1E18.
        If System.Math.Abs(power) <= 15 Then
            If power >= 0 Then
                DisplaySingle = DisplaySingle & POWER_UP(power)
            Else
                DisplaySingle = DisplaySingle & POWER_DOWN(System.Math.Abs(power))
            End If
        Else
            DisplaySingle = DisplaySingle & "E" & power
        End If

        If THIS_SIGN = -1 Then
            DisplaySingle = "-" & DisplaySingle
        End If

        Exit Function

Err_DisplaySingle:
        ' The function then returns whatever text had been built, or Nothing if none had been.
        Call UnHandledError("DisplaySingle")
    End Function
#End Region

    ''' <summary>
    ''' Shows the failing routine's name with the current Err description and number. It reads Err,
    ''' so it must be called from an error handler while Err still holds the failure. It neither
    ''' clears Err nor resumes.
    ''' </summary>
    Sub UnHandledError(ByRef strSub As String)
        MsgBox(strSub & "() " & vbCrLf & Err.Description & vbCrLf & "Error code " & Err.Number, MsgBoxStyle.Critical, gstrDLG_TITLE)
    End Sub

    ''' <summary>
    ''' Asks for a CSV file name, then writes one heading row and one row per point. Each row has an
    ''' X column and one Y column for each trace 0 to gGraphArrayMaxSignalIndex. Cancelling the
    ''' dialog writes nothing. File number 1 is used directly, so no other file may be open under
    ''' that number while this runs. With a signal index of 2, the header holds the X heading plus Y
    ''' headings 0, 1 and 2.
    ''' </summary>
    Public Sub ExportGraphArray()
        On Error GoTo Err_ExportArray

        mainForm.SaveFileDialog.Filter = " Export File | *.csv"
        mainForm.SaveFileDialog.FileName = "*.csv"
        If mainForm.SaveFileDialog.ShowDialog() = DialogResult.Cancel Then Exit Sub

        ' OpenMode.Output creates the file or overwrites an existing one.
        FileOpen(1, mainForm.SaveFileDialog.FileName, OpenMode.Output)

        Print(1, gGraphArrayX_Heading(0) & ",")

        Dim x As Long
        For x = 0 To gGraphArrayMaxSignalIndex - 1
            Print(1, gGraphArrayY_Heading(x) & ",")
        Next x

        ' After the For loop, x equals gGraphArrayMaxSignalIndex, so this writes the last heading
        ' and ends the row. With a signal index of 0 the loop is skipped and only heading 0 is
        ' written.
        PrintLine(1, gGraphArrayY_Heading(x))

        ' Each row holds the X value of the curve last graphed, then the Y values in the same
        ' order and count as the header, so the columns line up.
        For a As Long = 0 To gGraphArrayMaxIndex - 1
            Print(1, gGraphArrayX(a, functionCurveNo) & ",")
            For x = 0 To gGraphArrayMaxSignalIndex - 1
                Print(1, gGraphArrayY(a, x) & ",")
            Next x
            ' As in the header, x is one past the loop's end here, so this last Y value ends the
            ' row.
            PrintLine(1, gGraphArrayY(a, x))
        Next a

        FileClose(1)
        Exit Sub

Err_ExportArray:
        ' The file is closed before the message so that number 1 is free again for the next
        ' FileOpen.
        FileClose(1)
        Call UnHandledError("ExportGraphArray")

    End Sub

End Module
