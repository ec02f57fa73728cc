Option Strict Off
Option Explicit On 

Imports System.IO
Imports System.Net.Sockets
Imports System.IO.Ports

Partial Module Module1

    Public LastLoad As String = "Last Load:"
    Public LastLoadRX As Integer = 0

    Public NeedToSend As Boolean = False
    Public MixerLoading As Boolean = True
    Public Switching As Boolean = False
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so every (n) declaration in this module holds n + 1
    ''' elements. Here that gives nGraphChMax + 1 plot rows of 1001 points each.
    ''' </summary>
    Public ViewPlot(nGraphChMax, 1000) As Double

    Public nPlotMagViewCalc(8) As Boolean

    Public ChanColor(nGraphChMax) As Color

    Public FormBackcolor As Color = Color.DimGray

    '********************************************************************
    ' Upsync
    '********************************************************************
    Public UpsyncDone(nDevMax) As Boolean
    ''' <summary>
    ''' Holds one flag per device, indexed 0 through nDevMax, like every other (nDevMax) array in
    ''' this module.
    ''' </summary>
    Public DoOnce(nDevMax) As Boolean

    '********************************************************************
    ' TITLE info storage
    '********************************************************************
    Public m_strDatChName(nDevMax, 16) As String

    ''' <summary>
    ''' Per-device, per-channel parameter tables are indexed (device, channel 0..16). Integer slots
    ''' start at 0 until something stores into them.
    ''' </summary>
    Public m_nDatPeak(nDevMax, 16) As Integer
    Public m_nDatMute(nDevMax, 16) As Integer
    Public m_nDatLevel(nDevMax, 16) As Integer
    Public m_nDatPolarity(nDevMax, 16) As Integer

    Public m_nDatDelay(nDevMax, 16) As Integer

    ''' <summary>
    ''' The EQ tables add a third index for the band (0..8), so one filter is addressed as (device,
    ''' channel, band).
    ''' </summary>
    Public m_nDatEQType(nDevMax, 16, 8) As Integer
    Public m_nDatEQLevel(nDevMax, 16, 8) As Integer
    Public m_nDatEQFreq(nDevMax, 16, 8) As Integer
    Public m_nDatEQBW(nDevMax, 16, 8) As Integer

    Public m_nDatCompThresh(nDevMax, 16) As Integer
    Public m_nDatCompAttack(nDevMax, 16) As Integer
    Public m_nDatCompRelease(nDevMax, 16) As Integer
    Public m_nDatCompRatio(nDevMax, 16) As Integer

    ''' <summary>
    ''' The source table is indexed (device, 0..8, 0..8). The crossover tables below are (device,
    ''' 0..8, 0..2), and the limiter tables have no band index.
    ''' </summary>
    Public m_nDatSource(nDevMax, 8, 8) As Integer

    Public m_nDatXType(nDevMax, 8, 2) As Integer
    Public m_nDatXFreq(nDevMax, 8, 2) As Integer
    Public m_nDatXSlope(nDevMax, 8, 2) As Integer

    Public m_nDatLimitThresh(nDevMax, 8) As Integer
    Public m_nDatLimitAttack(nDevMax, 8) As Integer
    Public m_nDatLimitRelease(nDevMax, 8) As Integer

    Public m_nDatBypDelay(nDevMax, 16) As Integer
    Public m_nDatBypEQ(nDevMax, 16, 8) As Integer
    Public m_nDatBypComp(nDevMax, 16) As Integer
    Public m_nDatBypXOver(nDevMax, 8, 2) As Integer

    ''' <summary>
    ''' Each Sent table has the same shape as its working table above, so the same index tuple
    ''' addresses matching entries in both.
    ''' </summary>
    Public m_strDatChNameSent(nDevMax, 16) As String

    Public m_nDatMuteSent(nDevMax, 16) As Integer
    Public m_nDatLevelSent(nDevMax, 16) As Integer
    Public m_nDatPolaritySent(nDevMax, 16) As Integer

    Public m_nDatDelaySent(nDevMax, 16) As Integer

    Public m_nDatEQTypeSent(nDevMax, 16, 8) As Integer
    Public m_nDatEQLevelSent(nDevMax, 16, 8) As Integer
    Public m_nDatEQFreqSent(nDevMax, 16, 8) As Integer
    Public m_nDatEQBWSent(nDevMax, 16, 8) As Integer

    Public m_nDatCompThreshSent(nDevMax, 16) As Integer
    Public m_nDatCompAttackSent(nDevMax, 16) As Integer
    Public m_nDatCompReleaseSent(nDevMax, 16) As Integer
    Public m_nDatCompRatioSent(nDevMax, 16) As Integer

    Public m_nDatSourceSent(nDevMax, 8, 8) As Integer

    Public m_nDatXFreqSent(nDevMax, 8, 2) As Integer
    Public m_nDatXTypeSent(nDevMax, 8, 2) As Integer
    Public m_nDatXSlopeSent(nDevMax, 8, 2) As Integer

    Public m_nDatBypDelaySent(nDevMax, 16) As Integer
    Public m_nDatBypEQSent(nDevMax, 16, 8) As Integer
    Public m_nDatBypCompSent(nDevMax, 16) As Integer
    Public m_nDatBypXOverSent(nDevMax, 8, 2) As Integer
 
    '********************************************************************
    ' Include Filter Blocks Storage
    '********************************************************************
    Public m_nDatFBXType(nDevMax, 8, 8) As Integer
    ''' <summary>
    ''' The filter-block tables are indexed (device, block 0..8, band 0..8). Only the type has a
    ''' Sent twin at this depth, while the bypass flag is per block.
    ''' </summary>
    Public m_nDatFBXLevel(nDevMax, 8, 8) As Integer
    Public m_nDatFBXFreq(nDevMax, 8, 8) As Integer
    Public m_nDatFBXBW(nDevMax, 8, 8) As Integer
    Public m_nDatFBXTypeSent(nDevMax, 8, 8) As Integer
    Public m_nDatBypFBX(nDevMax, 8) As Integer

    '********************************************************************
    ' Bark Filter Blocks Storage
    '********************************************************************
    Public nTimerStatus As Integer = 0

    ''' <summary>
    ''' These per-device, per-block settings carry no band index. Each one is paired with a Sent
    ''' table of identical shape below.
    ''' </summary>
    Public m_nDatFBXWidth(nDevMax, 8) As Integer
    Public m_nDatFBXDepth(nDevMax, 8) As Integer
    Public m_nDatFBXThresh(nDevMax, 8) As Integer
    Public m_nDatFBXSense(nDevMax, 8) As Integer
    Public m_nDatFBXPersist(nDevMax, 8) As Integer
    Public m_nDatFBXLock(nDevMax, 8) As Integer

    Public m_nDatFBXWidthSent(nDevMax, 8) As Integer
    Public m_nDatFBXDepthSent(nDevMax, 8) As Integer
    Public m_nDatFBXThreshSent(nDevMax, 8) As Integer
    Public m_nDatFBXSenseSent(nDevMax, 8) As Integer
    Public m_nDatFBXPersistSent(nDevMax, 8) As Integer
    Public m_nDatFBXLockSent(nDevMax, 8) As Integer

    Public m_nDatBypFBXSent(nDevMax, 8) As Integer
    ''' <summary>
    ''' The setup flags and their Sent twins are Booleans indexed (device, block), so they default
    ''' to False.
    ''' </summary>
    Public m_bFBXSetup(nDevMax, 8) As Boolean
    Public m_bFBXSetupSent(nDevMax, 8) As Boolean

    '********************************************************************
    ' Digital Filter Reset Storage
    '********************************************************************
    Public m_bFBXRstDynSent(nDevMax, 8) As Boolean
    Public m_bFBXRstDyn(nDevMax, 8) As Boolean

    '********************************************************************
    ' Graphics Plot Storage
    '********************************************************************
    Public Filter_G(nGraphChMax, 12, 200) As Single
    ''' <summary>
    ''' The plot curves hold 201 points per graph channel. Filter_G also keeps 13 separate filter
    ''' curves (0..12) per channel.
    ''' </summary>
    Public FBX_H(nGraphChMax, 200) As Single
    Public SFR_GH_Old(nGraphChMax, 200) As Single
    Public Total_GH(nGraphChMax, 200) As Single
    Public Filter_H(nGraphChMax, 200) As Single

    ''' <summary>
    ''' The filter descriptor tables hold 12 entries (0..11) per graph channel. Unlike the other
    ''' descriptors, the type is stored as text.
    ''' </summary>
    Public Filt_Freq(nGraphChMax, 11) As Integer
    Public Filt_Width(nGraphChMax, 11) As Integer
    Public Filt_Depth(nGraphChMax, 11) As Integer
    Public Filt_Type(nGraphChMax, 11) As String

    Public Curve_Bypass_FBX(nGraphChMax) As Integer

    '********************************************************************
    ' IO Control Storage
    '********************************************************************
    Public Comp_Thresh(nDevMax) As Integer
    ''' <summary>
    ''' Unlike the m_nDatComp tables, these compressor values hold one number per device with no
    ''' channel index.
    ''' </summary>
    Public Comp_Attack(nDevMax) As Integer
    Public Comp_Ratio(nDevMax) As Integer
    Public Comp_Release(nDevMax) As Integer

    ''' <summary>
    ''' IO_Graph keeps a 201-point curve per device, matching the point count of the filter plot
    ''' arrays.
    ''' </summary>
    Public IO_Graph(nDevMax, 200) As Integer
    '********************************************************************
    ' Mixer Storage
    '********************************************************************
    Public MixMutes(8, 8) As Boolean
    '********************************************************************
    ' Expansion Ports Ratio Array
    '********************************************************************
    Public EP_Ratio_Value(30) As Single

    '********************************************************************
    ' General Storage
    '********************************************************************
    Public m_nTransfer(nDevMax) As Integer
    ''' <summary>
    ''' ModeSet writes m_nMode and m_nTime together. m_nTime holds milliseconds, not the seconds
    ''' passed in.
    ''' </summary>
    Public m_nBlock(nDevMax) As Integer
    Public m_nMode(nDevMax) As Integer
    Public m_nTime(nDevMax) As Integer


    Public m_strRxDev(nDevMax) As String
    ''' <summary>
    ''' m_nFile gives each device its own 200001-character buffer. FileReadByte reads it two
    ''' characters at a time through the single shared m_nFilePtr.
    ''' </summary>
    Public m_nFile(nDevMax, 200000) As Char
    Public m_nSendTime(nDevMax) As Integer
    ''' <summary>
    ''' m_nTx holds 4097 bytes. TxClr zeroes indexes 0 through nPortBufferNum, so that constant must
    ''' stay at or below 4096, or the loop fails into its error handler.
    ''' </summary>
    Public m_nTx(4096) As Byte

    '********************************************************************
    ' Incoming Data Buffer
    '********************************************************************
    Public Send_Message_Buffer(30) As String
    Public Receive_Message_Buffer(30) As String

    Public m_bDevConnect(nDevMax) As Boolean
    '********************************************************************
    ' Incoming Data Reply 
    '********************************************************************
    Public ClientList(nDevMax) As Socket

    '********************************************************************
    ' TIMER !
    '********************************************************************
    Public WithEvents DlyTimer As New Timer()

    ''' <summary>
    ''' Crossover type names are indexed 0..4, so a stored crossover type value selects its label by
    ''' position.
    ''' </summary>
    Public strXType() As String = {"None", "Butterworth", "LR", "Bessel", "FIR"}
    Public strXSlopeFIR() As String = {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}

    Public strSetupMenu() As String = {"", "", "", "", "", "", "", "", "", "", "", "", "", ""}

    Public m_strProductName(nDevMax) As String
    Public MicPrePresent(nDevMax) As Boolean
    Public DIOPresent(nDevMax) As Boolean
    Public m_strProductVer(nDevMax) As String

    ''' <summary>
    ''' Holds 33 security flags per device (0..32).
    ''' </summary>
    Public m_bSecurity(nDevMax, 32) As Boolean

    Public m_strDevProgName(nDevMax, 30) As String
    Public m_nDevProgNum(nDevMax) As String

    Public m_nChInNum(nDevMax) As Integer
    Public m_nChOutNum(nDevMax) As Integer

    Public FirmwareVersion(nDevMax) As String
    Public m_strDevPassword(nDevMax) As String
    Public m_strFileName(nDevMax) As String
    Public m_strDevName(nDevMax) As String
    '********************************************************************
    ' Link Storage
    '********************************************************************
    Public m_strLinkName(nLinkMax) As String

    Public m_bLinkMute(nLinkMax) As Boolean
    Public m_bLinkGain(nLinkMax) As Boolean
    Public m_bLinkPolarity(nLinkMax) As Boolean
    Public m_bLinkEQ(nLinkMax) As Boolean
    Public m_bLinkDelay(nLinkMax) As Boolean
    Public m_bLinkMix(nLinkMax) As Boolean
    Public m_bLinkXOver(nLinkMax) As Boolean
    Public m_bLinkComp(nLinkMax) As Boolean

    ''' <summary>
    ''' Membership is indexed (link, device, channel 0..16). The per-link Boolean tables above hold
    ''' one flag per link, not per channel.
    ''' </summary>
    Public m_bLink(nLinkMax, nDevMax, 16) As Boolean

    '********************************************************************
    ' Program Name
    '********************************************************************
    Public m_strListProgram(30) As String
    Public m_strListProgramFullName(30) As String

    '********************************************************************
    ' Communication
    '********************************************************************
    Public m_strDevPasswordTemp(nDevMax) As String
    Public m_nComPort(nDevMax) As Integer
    ''' <summary>
    ''' Keeps five integer slots (0..4) per device for the network address parts.
    ''' </summary>
    Public m_nComIP(nDevMax, 4) As Integer
    Public m_bComOnline(nDevMax) As Integer

    '********************************************************************
    ' Control Storage
    '********************************************************************
    Public InChCount(nDevMax) As Integer
    Public OutChCount(nDevMax) As Integer

    Public nEQCtlNum As Integer = 0
    Public nXCtlNum As Integer = 0

    ''' <summary>
    ''' These per-device update counters are Long, while the Upsync loaded flags below are Booleans,
    ''' except the ducker entry, which is also Long.
    ''' </summary>
    Public UpdateScreen(nDevMax) As Long
    Public UpdatePlot(nDevMax) As Long
    Public UpdateComp(nDevMax) As Long
    Public UpsyncLoadedDucker(nDevMax) As Long

    Public UpsyncLoadedGain(nDevMax) As Boolean
    Public UpsyncLoadedGainMatrix(nDevMax) As Boolean
    Public UpsyncLoadedMixer(nDevMax) As Boolean

    Public UpsyncLoadedCompressor(nDevMax) As Boolean
    Public UpsyncLoadedPlot(nDevMax) As Boolean
    Public UpsyncLoadedDelay(nDevMax) As Boolean
    Public UpsyncLoadedGlobal(nDevMax) As Boolean
    Public UpsyncLoadedMatrix(nDevMax) As Boolean

    Public EnetTry(nDevMax) As Integer

    Public TCPadd(nDevMax) As String

    Public m_b(nLinkMax, nDevMax, nDevMax) As Integer

    Public CFOpen As Boolean = False

    ''' <summary>
    ''' All four serial ports are created when the module initialises and are declared WithEvents so
    ''' handlers can bind to them. Nothing here opens them.
    ''' </summary>
    Public WithEvents Comm1 As New SerialPort()
    Public WithEvents Comm2 As New SerialPort()
    Public WithEvents Comm3 As New SerialPort()
    Public WithEvents Comm4 As New SerialPort()

    Public m_strUserPassword(4) As String

    Public m_bOpAccessInGain(3) As Boolean
    ''' <summary>
    ''' The operator access tables are indexed by level 0..3. The EQ variants add a band index 0..8.
    ''' </summary>
    Public m_bOpAccessInEQ(3, 8) As Boolean
    Public m_bOpAccessInDelay(3) As Boolean
    Public m_bOpAccessInComp(3) As Boolean
    Public m_bOpAccessOutMix(3) As Boolean
    Public m_bOpAccessOutEQ(3, 8) As Boolean
    Public m_bOpAccessOutXOver(3) As Boolean
    Public m_bOpAccessOutDelay(3) As Boolean
    Public m_bOpAccessOutGain(3) As Boolean
    Public m_bOpAccessOutComp(3) As Boolean
    Public m_bOpAccessLinkCopy(3) As Boolean


    Public m_bAccessInEQ(8) As Boolean
    ''' <summary>
    ''' Starts True, as do bCommActive, DumpDone and bPortSerial below.
    ''' </summary>
    Public bCommError As Boolean = True

    Public m_bAccessOutEQ(8) As Boolean

    Public GroupName(8) As String
    Public InGroupName(8) As String

    Public MixerOpen(nDevMax) As Boolean
    Public MatrixOpen(nDevMax) As Boolean
    Public CompPresetRevert(nDevMax, 16, 4) As Integer

    Public bPortSerial As Boolean = True

    Public MicPreVal(nDevMax, 19) As Integer
    Public DigitalIOVal(nDevMax, 8) As Integer
    Public EnetSetupVal(nDevMax, 18) As Integer
    Public WPSetupVal(nDevMax, 2) As Integer

    Public DuckerGlobals(nDevMax, 6) As Integer

    '********************************************************************
    ' Incoming Data Reply 
    '********************************************************************
    Public portSerial As New SerialPort()
    ''' <summary>
    ''' Creates an IPv4 TCP stream socket at module initialisation, but does not connect it here.
    ''' </summary>
    Public portSocket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

    ''' <summary>
    ''' nTx and nTxPtr are separate from m_nTx and m_nTxPtr, which TxClr resets. Clearing one pair
    ''' does not touch the other.
    ''' </summary>
    Public nTx(16384) As Byte
    Public nRx(800000) As Byte
    Public DumpDone As Boolean = True
    Public nTxPtr As Integer = 0
    ''' <summary>
    ''' The receive pointer is a Long, while nRx holds 800001 bytes.
    ''' </summary>
    Public nRxPtr As Long = 0
    Public bCommActive As Boolean = True
    Public nTimerCtr As Integer = 0
    Public bConnect As Boolean = False
    Public nMeterCtr As Integer = 0

    '********************************************************************
    ' FILE
    '********************************************************************
    Public strProgNameReg As New String(CType("            ", Char())) ' NOTE need lenght of array
    Public strDevNameReg As New String(CType("                ", Char()))
    Public strPWReg As New String(CType("    ", Char()))


    '********************************************************************
    'Storage of MODU
    '********************************************************************
    Public nCtlCount As Integer = 0
    Public nWndCount As Integer = 0
    Public nModCount As Integer = 0

    Public modLabel(64) As String

    ''' <summary>
    ''' DatGetUsr takes a parameter with this same name, which hides this list inside those
    ''' functions.
    ''' </summary>
    Public nTarget As New ArrayList

    '********************************************************************
    ' PORT
    '********************************************************************
    Public strPortCmd As New ArrayList
    Public nPortDev As New ArrayList
    Public nPortIO As New ArrayList
    Public nPortCh As New ArrayList
    Public nPortAux As New ArrayList
    Public nPortCol As New ArrayList
    Public nPortDat As New ArrayList


    Public sys As New cSys()
    Public strStatus(nDevMax) As String

    Public DatInfo As New cDatInfo()
    ''' <summary>
    ''' Arrays of class type start with every element set to Nothing. WndNew, CtlNew and ModNew call
    ''' Init on existing slots, so each Wnd, Ctl and Modu element must already hold an object before
    ''' those functions reach it.
    ''' </summary>
    Public DatSys(4) As cDatSys

    Public CtlBase As New cCtlBase()
    Public Ctl(1000) As cCtl

    Public Config As New cConfig()

    Public Modu(100) As Moduc

    Public CtlInfo As New cCtlInfo()

    ''' <summary>
    ''' Dat is indexed (device 0..4, IO 0..2, channel 0..8). DatGetUsr only accepts device 0..3, IO
    ''' 0..1 and channel 0..7, so it never reads the top index of any dimension.
    ''' </summary>
    Public Dat(4, 2, 8) As cDat
    Public Wnd(20) As cWnd


    Public bGraphPlotMag As Boolean = True
    Public bGraphPlotPhase As Boolean = False
    Public bGraphPlotCh(8) As Boolean

    '********************************************************************
    ' SETUP 
    '********************************************************************
    Public bSetup As Boolean = False

    ''' <summary>
    ''' Starts at 0. The operator access tables above have four rows, indexed 0..3.
    ''' </summary>
    Public nSecurityLevel As Integer = 0

    '********************************************************************
    ' GETUSR
    '********************************************************************
    Public Function DatGetUsr(ByVal strTitle As String, ByVal nTarget As ArrayList) As Double


        ' Converts a stored parameter step index into a user-facing value. The target is first
        ' resolved through links, then device, IO, channel and aux are read from target positions
        ' 1 to 4. The module that owns the title supplies up to three linear sections, each with a
        ' minimum, a maximum and a step count, and the index is mapped onto whichever section
        ' contains it.
        Dim nCh, nIO, nDev, nAux, nPort As Integer
        Dim dMin1, dMax1, dMin2, dMax2, dMin3, dMax3, nRet As Double
        Dim nMax1, nMax2, nMax3 As Integer
        Dim strMod As String
        Dim nArrayIdx As Integer

        ' The ArrayList parameter is passed ByVal, so this reassignment replaces only the local
        ' reference and leaves the caller's variable as it was.
        nTarget = TargetGetLinked(strTitle, nTarget)

        nDev = sys.GetArrayInt(nTarget, 1)
        nIO = sys.GetArrayInt(nTarget, 2)
        nCh = sys.GetArrayInt(nTarget, 3)
        nAux = sys.GetArrayInt(nTarget, 4)

        ' A target outside device 0..3, IO 0..1 or channel 0..7, or with a negative aux, returns 0
        ' here. That is distinct from the -10000 result used below.
        If nDev < 0 Or nDev >= 4 Or nIO < 0 Or nIO >= 2 Or nCh < 0 Or nCh >= 8 Or nAux < 0 Then
            Return 0.0#
        End If

        strMod = Dat(nDev, nIO, nCh).GetParamName(strTitle)
        ' This value is returned unchanged when the module is not found or the index is at or
        ' beyond ModDatMax. Callers can therefore tell a failed lookup from a real value.
        nRet = -10000.0#

        nArrayIdx = Dat(nDev, nIO, nCh).GetParamInt(strTitle, nAux)
        nPort = ModIdx(strMod)
        
        ' ModDatMax gives the total number of valid indexes across all sections. A negative
        ' nArrayIdx still passes this test and falls into the first section.
        If nPort >= 0 And nArrayIdx < ModDatMax(strMod) Then
            ' The 96 keys are used only when the module's Int_Sampling equals 1 and the configured
            ' rate is 1. ModDatMax and ModDatMin instead test Int_Sampling for greater than 0.
            If Modu(nPort).GetParamInt("Int_Sampling") = 1 And Config.GetParamInt("Int_SamplingRate") = 1 Then
                dMin1 = Modu(nPort).GetParamDbl("Dbl_DataMin1_96")
                dMax1 = Modu(nPort).GetParamDbl("Dbl_DataMax1_96")
                ' Each nMax is the step count minus one, which is the last index inside that
                ' section.
                nMax1 = Modu(nPort).GetParamInt("Int_DataSteps1_96") - 1
                dMin2 = Modu(nPort).GetParamDbl("Dbl_DataMin2_96")
                dMax2 = Modu(nPort).GetParamDbl("Dbl_DataMax2_96")
                nMax2 = Modu(nPort).GetParamInt("Int_DataSteps2_96") - 1
                dMin3 = Modu(nPort).GetParamDbl("Dbl_DataMin3_96")
                dMax3 = Modu(nPort).GetParamDbl("Dbl_DataMax3_96")
                nMax3 = Modu(nPort).GetParamInt("Int_DataSteps3_96") - 1
            Else
                dMin1 = Modu(nPort).GetParamDbl("Dbl_DataMin1")
                dMax1 = Modu(nPort).GetParamDbl("Dbl_DataMax1")
                nMax1 = Modu(nPort).GetParamInt("Int_DataSteps1") - 1
                dMin2 = Modu(nPort).GetParamDbl("Dbl_DataMin2")
                dMax2 = Modu(nPort).GetParamDbl("Dbl_DataMax2")
                nMax2 = Modu(nPort).GetParamInt("Int_DataSteps2") - 1
                dMin3 = Modu(nPort).GetParamDbl("Dbl_DataMin3")
                dMax3 = Modu(nPort).GetParamDbl("Dbl_DataMax3")
                nMax3 = Modu(nPort).GetParamInt("Int_DataSteps3") - 1
            End If

            ' Section one covers indexes 0..nMax1. For example, with a minimum of -20, a maximum
            ' of 20 and 81 steps, nMax1 is 80, so index 40 gives 40 * 40 / 80 - 20 = 0, and index
            ' 80 gives exactly 20.
            If nArrayIdx <= nMax1 Then
                If nMax1 > 0 Then
                    nRet = (dMax1 - dMin1) * nArrayIdx / nMax1 + dMin1
                Else
                    ' A section with a single step has nMax 0. It returns its minimum instead of
                    ' dividing by zero.
                    nRet = dMin1
                End If

            ElseIf nArrayIdx <= (nMax1 + nMax2 + 1) Then
                If nMax2 > 0 Then
                    ' Section two starts right after section one and covers nMax2 + 1 indexes.
                    ' Continuing the example with nMax1 = 80 and 10 steps (nMax2 = 9), index 81
                    ' maps to offset 0 and gives dMin2, while index 90 maps to offset 9 and gives
                    ' dMax2.
                    nRet = (dMax2 - dMin2) * (nArrayIdx - nMax1 - 1) / nMax2 + dMin2
                Else
                    nRet = dMin2
                End If
            Else
                If nMax3 > 0 Then
                    ' Subtracting nMax1 + nMax2 + 2 removes every index used by the first two
                    ' sections. In the example, index 91 becomes offset 0 of section three.
                    nRet = (dMax3 - dMin3) * (nArrayIdx - nMax1 - nMax2 - 2) / nMax3 + dMin3
                Else
                    nRet = dMin3
                End If
            End If
        End If

        Return nRet
    End Function

    ''' <summary>
    ''' Reports whether the Dat object at (device, IO, channel) knows the title, meaning its
    ''' parameter index is 0 or more. The indexes are not range-checked, so values past Dat's bounds
    ''' raise an index error.
    ''' </summary>
    Public Function IsDatExist(ByVal strTitle As String, ByVal nDev As Integer, ByVal nIO As Integer, ByVal nCh As Integer) As Boolean
        If Dat(nDev, nIO, nCh).GetParamIdx(strTitle) >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' This overload works from a control. It reads the control's module name, converts it to a
    ''' title through DatInfo, builds the target from the control with TargetGetCtl, and then
    ''' delegates to the title overload.
    ''' </summary>
    Public Function DatGetUsr(ByVal nCtlID As Integer, ByVal nTarget As ArrayList) As Double
        Dim strMod As String
        strMod = Ctl(nCtlID).GetParamStr("Str_Module")

        Return DatGetUsr(DatInfo.GetTitleFromMod(strMod), TargetGetCtl(nCtlID, nTarget))

    End Function

    Public Function WndNew() As Boolean

        ' The next free slot is always nWndCount, and slots are never reused. Once the count
        ' reaches nWndMax, every later call returns False.
        If nWndCount < nWndMax Then
            Wnd(nWndCount).Init(nWndCount)
            nWndCount += 1
            Return True
        End If

        Return False
    End Function


    Public Function CtlNew(ByVal nWndID As Integer, ByVal strCtlType As String) As Boolean

        If nCtlCount < nCtlMax Then
            ' Besides initialising the control, this records the new control ID in the given
            ' window's child list. nWndID is not checked against nWndCount.
            Ctl(nCtlCount).Init(nCtlCount, strCtlType)
            Wnd(nWndID).nChildCtlID.Add(nCtlCount)
            nCtlCount += 1
            Return True
        End If

        Return False
    End Function

    '********************************************************************
    ' MODNEW
    '********************************************************************
    Public Function ModNew() As Boolean
        If nModCount < nModMax Then
            ' Slots are filled in order, and ModIdx searches only the first nModCount of them, so
            ' a module becomes findable once this increment runs.
            Modu(nModCount).Init(nModCount)
            nModCount += 1
            Return True
        End If

        Return False
    End Function

    '********************************************************************
    ' DATMAX
    '********************************************************************
    Public Function ModDatMax(ByVal strMod As String) As Integer
        ' Returns the number of valid step indexes for a module, which is the bound DatGetUsr
        ' checks against. It starts at 1 for an unknown module. Otherwise it first takes the count
        ' of the module's selection list, then replaces that with the sum of section step counts
        ' when the module has data sections. For example, sections of 81 and 10 steps give 91,
        ' which matches indexes 0..90 in DatGetUsr.
        Dim nIdx, nMax, nArrayMax As Integer

        nMax = 1
        nIdx = ModIdx(strMod)

        If nIdx >= 0 Then
            nArrayMax = Modu(nIdx).GetParamInt("Int_DataSections")
            nMax = Modu(nIdx).GetParamStrArray("Str_Selection").Count
            ' Int_DataSections decides how many sections are added. A third section contributes
            ' only when the value is exactly 3.
            If Modu(nIdx).GetParamInt("Int_Sampling") > 0 And Config.GetParamInt("Int_SamplingRate") = 1 Then
                If nArrayMax >= 1 Then nMax = Modu(nIdx).GetParamInt("Int_DataSteps1_96")
                If nArrayMax >= 2 Then nMax += Modu(nIdx).GetParamInt("Int_DataSteps2_96")
                If nArrayMax = 3 Then nMax += Modu(nIdx).GetParamInt("Int_DataSteps3_96")
            Else
                If nArrayMax >= 1 Then
                    If nIdx = nDatFIRXSlopeMax Then
                        ' For the FIR slope index, the first section's count is replaced by
                        ' MAXDELAY02 when the current device's product name is one of the four
                        ' names listed. That device is m_nDev, not anything taken from strMod.
                        If m_strProductName(m_nDev) = "NAV4802" Or m_strProductName(m_nDev) = "NAV8802" Or m_strProductName(m_nDev) = "NAV4802S" Or m_strProductName(m_nDev) = "NAV8802S" Then
                            nMax = MAXDELAY02
                        Else
                            nMax = Modu(nIdx).GetParamInt("Int_DataSteps1")
                        End If
                    Else
                        nMax = Modu(nIdx).GetParamInt("Int_DataSteps1")
                    End If

                    ' The 96 branch above sums its sections without either of the special cases in
                    ' this branch.
                    If nArrayMax >= 2 Then nMax += Modu(nIdx).GetParamInt("Int_DataSteps2")
                    If nArrayMax = 3 Then nMax += Modu(nIdx).GetParamInt("Int_DataSteps3")
                    ' This assignment comes after the section sums, so for EQBWid it discards them
                    ' entirely. It runs only when at least one data section exists.
                    If nIdx = EQBWid Then nMax = 255 'Widened for User Decision
                End If
            End If
        End If

        Return nMax
    End Function

    '********************************************************************
    ' DATMIN
    '********************************************************************
    Public Function ModDatMin(ByVal strMod As String) As Integer
        ' Returns the first section's minimum, read through the integer getter, from the 96 key or
        ' the ordinary key by the same sampling test ModDatMax uses. An unknown module gives 0.
        Dim nIdx, nMin As Integer

        nMin = 0
        nIdx = ModIdx(strMod)

        If nIdx >= 0 Then
            If Modu(nIdx).GetParamInt("Int_Sampling") > 0 And Config.GetParamInt("Int_SamplingRate") = 1 Then
                nMin = Modu(nIdx).GetParamInt("Dbl_DataMin1_96")
            Else
                nMin = Modu(nIdx).GetParamInt("Dbl_DataMin1")
            End If
        End If

        Return nMin
    End Function

    '********************************************************************
    ' DATMAX
    '********************************************************************
    Public Function DatMax(ByVal strTitle As String) As Integer
        ' Maps the title to its module name through DatInfo and returns that module's index count.
        ' DatMin below does the same for the minimum.
        Return ModDatMax(DatInfo.GetModFromTitle(strTitle))
    End Function

    '********************************************************************
    ' MODIDX
    '********************************************************************
    Public Function ModIdx(ByVal strMod As String) As Integer
        ' This is a linear search over the modules created so far. If two modules share a name,
        ' the first one wins, and -1 means no match.
        Dim nIdx As Integer

        For nIdx = 0 To nModCount - 1
            If Modu(nIdx).GetParamStr("Str_Module") = strMod Then
                Return nIdx
            End If
        Next

        Return -1
    End Function

    '********************************************************************
    ' DATMIN
    '********************************************************************
    Public Function DatMin(ByVal strTitle As String) As Integer
        Return ModDatMin(DatInfo.GetModFromTitle(strTitle))
    End Function


    '*********************************************************************************
    ' NUMTOHEX
    '*********************************************************************************
    Public Function NumToHex(ByVal Input As Integer, ByVal nDigit As Integer) As Object

        ' Returns one hexadecimal character of Input, with nDigit 0 as the lowest digit. For Input
        ' 687, digit 0 is 687 Mod 16 = 15, giving "F", and digit 1 is (687 Mod 256) \ 16 = 10,
        ' giving "A". Digits 2 and 3 split Input on nPortBufferNum, so they match ordinary hex
        ' positions only when that constant is 4096.
        On Error GoTo ErrorHandler

        Dim tempInput As Integer

        If nDigit = 0 Then
            tempInput = Input Mod 16
        ElseIf nDigit = 1 Then
            If Input > 256 Then
                tempInput = (Input Mod 256) \ 16
            Else
                tempInput = Input \ 16
            End If
        ElseIf nDigit = 2 Then
            If Input > nPortBufferNum Then
                tempInput = (Input Mod nPortBufferNum) \ 256
            Else
                tempInput = Input \ 256
            End If
        Else
            tempInput = Input \ nPortBufferNum
        End If

        ' Values 0..9 become codes 48..57 ("0".."9"), and values 10..15 become codes 65..70
        ' ("A".."F").
        If tempInput < 10 Then
            tempInput += 48
        Else
            tempInput += 65 - 10
        End If

        Return Chr(tempInput)

        Exit Function

ErrorHandler:
        ' After the message box the function ends without a Return, so the caller receives
        ' Nothing.
        MsgBox("Error in NumToHex, " & Err.Description & "," & Err.Number)

    End Function

    '*********************************************************************************
    ' TXCLR
    '*********************************************************************************
    Public Sub TxClr()
        Dim nIdx As Integer

        On Error GoTo ErrorHandler

        ' The bound is inclusive, so index nPortBufferNum is cleared too. m_nTxPtr is reset to 0
        ' so the next message is written from the start of m_nTx.
        For nIdx = 0 To nPortBufferNum
            m_nTx(nIdx) = 0
        Next

        m_nTxPtr = 0

        Exit Sub

ErrorHandler:
        MsgBox("Error in TxClr, " & Err.Description & "," & Err.Number)

    End Sub

    '*********************************************************************************
    ' MODESET
    '*********************************************************************************
    Public Sub ModeSet(ByVal nDev As Integer, ByVal nMode As Integer, ByVal nSec As Integer)
        On Error GoTo ErrorHandler

        ' nDev is not range-checked. A bad index jumps to the handler and leaves both tables
        ' untouched. For example, nSec 5 is stored as 5000.
        m_nMode(nDev) = nMode
        m_nTime(nDev) = nSec * 1000

        Exit Sub

ErrorHandler:
        MsgBox("Error in ModeSet, " & Err.Description & "," & Err.Number)

    End Sub

    '*********************************************************************************
    ' SENDUSRMESSAGE
    '*********************************************************************************
    Public Sub SendUsrMessage(ByVal msg As String)

        On Error GoTo ErrorHandler

        ' Only the shared StatusStr is assigned here. Nothing else happens in this method.
        StatusStr = msg

        Exit Sub

ErrorHandler:
        MsgBox("Error in SendUsrMessage, " & Err.Description & "," & Err.Number)

    End Sub

    '*********************************************************************************
    ' SHOWPROGRESS
    '*********************************************************************************
    Public Sub ShowProgress(ByVal msg As String)
        On Error GoTo ErrorHandler

        ' While LoadingPreset is above 0, progress text is dropped rather than sent to StatusStr.
        If LoadingPreset > 0 Then Exit Sub

        SendUsrMessage(msg)

        Exit Sub

ErrorHandler:
        MsgBox("Error in ShowProgress, " & Err.Description & "," & Err.Number)

    End Sub

    '*********************************************************************************
    ' FILEREADBYTE
    '*********************************************************************************
    Public Function FileReadByte(ByVal nDev As Integer) As String
        Dim strTemp As String

        On Error GoTo ErrorHandler

        ' Decodes the two characters at m_nFilePtr and m_nFilePtr + 1 with HexToNum, then advances
        ' by 2. The pointer is shared by all devices, so it must be positioned before reading from
        ' another device's buffer. If decoding fails, the pointer is not advanced and Nothing is
        ' returned.
        strTemp = HexToNum(m_nFile(nDev, m_nFilePtr), m_nFile(nDev, m_nFilePtr + 1))
        m_nFilePtr += 2

        Return strTemp

        Exit Function
ErrorHandler:
        MsgBox("Error in FileReadByte, " & Err.Description & "," & Err.Number)

    End Function


End Module
