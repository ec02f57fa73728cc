' Holds the program's shared state and fixed definitions in one module, so every member is global,
' reachable from any code and alive for the whole run. Constants set channel and device counts,
' data ranges for parameters, message header positions, parameter ID numbers, security button
' indexes and the texts shown to users. Public fields hold flags for open windows, communication
' progress, access rights and plot selections, and any code can change them without locking.
' Nothing here executes: each field starts at its type default (False, 0 or Nothing) until other
' code sets it, and Option Strict Off lets mismatched assignments such as a Boolean into an
' Integer field convert silently.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Partial Module Module1
    Public ComCheck As Boolean ' Flag to indicate COM port checking is in progress
    Public ComFound As Boolean ' Flag to indicate correct COM port found
    ''' <summary>
    ''' Like every String field in this module, it starts as Nothing rather than an empty string;
    ''' VB's &amp; operator and Len treat Nothing as empty, but calling a String method on it
    ''' throws.
    ''' </summary>
    Public LastFile As String
    ''' <summary>
    ''' VB.NET applies the type after As to every name in a comma list, so Gotsecurity and GotMeter
    ''' are both Boolean and both start False.
    ''' </summary>
    Public Gotsecurity, GotMeter As Boolean
    ''' <summary>
    ''' Both names are String by the same comma-list rule and start as Nothing.
    ''' </summary>
    Public MatrixName, MixerName As String
    ''' <summary>
    ''' These child-form references stay Nothing until a form instance is assigned, so callers have
    ''' to test for Nothing before using one.
    ''' </summary>
    Public NewMDIChildPlot As Plot
    Public NewMDIChildDelay As Delay
    Public NewMDIChildComp As Compressor
    Public NewMDIChildGainfrm As Gainfrm
    Public NewMDIChildGainMatrix As GainMatrix
    Public MixLink As Integer
    ''' <summary>
    ''' Like the child-form references above, Mixerfrm and Matrixfrm are Nothing until assigned.
    ''' </summary>
    Public Mixerfrm As NewMixer
    Public Matrixfrm As NewMatrix
    Public UpdateMatMtrs As Boolean
    Public UpdateMixMtrs As Boolean
    Public CommBaudRate As Integer
    'To retain the software version for displaying...
    Public Const strVersion As String = "5.03"
    Public ratec As Integer

    'COM Driver Variables and Subroutines
    '-----------------------------------
    Public Const nChInMax As Integer = 8
    Public Const nChOutMax As Integer = 8
    ''' <summary>
    ''' Worked out at compile time from the two counts, 8 + 8 = 16, so changing nChInMax or
    ''' nChOutMax updates this value as well.
    ''' </summary>
    Public Const nChInOutMax As Integer = nChInMax + nChOutMax
    Public Const nDevMax As Integer = 16
    Public Const nEQNum As Integer = 8
    Public Const nLinkMax As Integer = 100
    Public Const nMixLinkMax As Integer = 16
    Public Const nPlotPixelMax As Integer = 3000
    Public Const nProgramNum As Integer = 30
    Public Const nSecurityMax As Integer = 32
    Public Const nSecurityNum As Integer = 20
    Public Const nPasswordLen As Integer = 4
    Public Const nProductNameLen As Integer = 12
    Public Const nProductVerLen As Integer = 4
    Public Const nDevNameLen As Integer = 16
    Public Const nLcdNameLen As Integer = 52 'Added v4.09
    Public Const nProgramNameLen As Integer = 12
    Public Const nChNameLen As Integer = 6
    Public Const nUserNum As Integer = 4
    Public Const nAccessFuncNum As Integer = 25

    Public Const nSamplingRate As Integer = 48000

    ' Graph channels 0 to 7.
    Public Const nGraphChMax As Integer = 7

    ' Slots of the target list built by SetTarget: link, device, IO (card), channel, aux (cluster).
    Public Const idxDEVICE As Integer = 1
    Public Const idxCARD As Integer = 2
    Public Const idxCHANNEL As Integer = 3
    ''' <summary>
    ''' idxCLUSTER is the highest slot, and the link comes first in the list, so the target list
    ''' spans indexes 0 to 4, five entries in all.
    ''' </summary>
    Public Const idxCLUSTER As Integer = 4

    ' Setup Item Number
    Public Const nSetupItemMax As Integer = 300

    Public Const ndBInterval As Integer = 4

    Public Const nFreqMin As Integer = 20

    ''' <summary>
    ''' The data limits come in Max/Null pairs, and each Null lies below its Max, e.g. level 160 of
    ''' 220 and EQ level 120 of 180; the threshold and release Nulls are exactly half their Max (40
    ''' of 80, 2 of 4).
    ''' </summary>
    Public Const nDatMuteMax As Integer = 1
    Public Const nDatLevelMax As Integer = 220
    Public Const nDatLevelNull As Integer = 160
    Public Const nDatPolarityMax As Integer = 1
    Public Const nDatDelayMax As Integer = 21600
    Public Const nDatShortDelayMax As Integer = 2400
    Public Const nDatEQTypeMax As Integer = 2
    Public Const nDatEQLevelMax As Integer = 180
    Public Const nDatEQLevelNull As Integer = 120
    ''' <summary>
    ''' These values line up with nFreqMin: 20 + 19980 gives 20000, the same as nDatFBXFreqMax, and
    ''' 20 + nDatFreqNull (980) gives 1000.
    ''' </summary>
    Public Const nDatFreqMax As Integer = 19980
    Public Const nDatFreqNull As Integer = 980
    Public Const nDatEQBWMax As Integer = 248
    Public Const nDatEQBWNull As Integer = 31
    Public Const nDatThreshMax As Integer = 80
    Public Const nDatThreshNull As Integer = 40
    Public Const nDatAttackMax As Integer = 106
    Public Const nDatAttackNull As Integer = 16
    Public Const nDatReleaseMax As Integer = 4
    Public Const nDatReleaseNull As Integer = 2
    Public Const nDatRatioMax As Integer = 39
    Public Const nDatSourceMax As Integer = 161
    Public Const nDatDLPSourceMax As Integer = 1
    Public Const nDatXTypeMax As Integer = 3

    ''' <summary>
    ''' One higher than nDatXTypeMax, so this range takes in index 4, which the XTYPE enum names
    ''' XTYPE_FIR.
    ''' </summary>
    Public Const nDatDHPXTypeMax As Integer = 4
    Public Const nDatXSlopeMax As Integer = 7
    Public Const nDatFIRXSlopeMax As Integer = 23
    ''' <summary>
    ''' The null slope of 3 fits inside both slope limits, 7 and the larger FIR limit of 23.
    ''' </summary>
    Public Const nDatXSlopeNull As Integer = 3
    ' Crossover types, indexes of strXType.
    Public Enum XTYPE
        XTYPE_LR = 2
        ''' <summary>
        ''' Only indexes 2 and 4 have names in this enum; since XTYPE_FIR is 4 and nDatXTypeMax is
        ''' 3, a value checked only against nDatXTypeMax can never be XTYPE_FIR.
        ''' </summary>
        XTYPE_FIR = 4
    End Enum

    Public Const nDatFBXTypeMax As Integer = 1 'Added v4.09
    ''' <summary>
    ''' The feedback-suppressor limits use the same Max/Null pairing, e.g. depth 20 of 80, threshold
    ''' 3 of 5, sense and persist 2 of 4.
    ''' </summary>
    Public Const nDatFBXLevelMax As Integer = 84
    Public Const nDatFBXFreqMax As Integer = 20000
    Public Const nDatFBXBWMax As Integer = 250
    Public Const nDatFBXBWNull As Integer = 9
    Public Const nDatFBXThreshMax As Integer = 5
    Public Const nDatFBXThreshNull As Integer = 3
    Public Const nDatFBXSenseMax As Integer = 4
    Public Const nDatFBXSenseNull As Integer = 2
    Public Const nDatFBXPersistMax As Integer = 4
    Public Const nDatFBXPersistNull As Integer = 2
    Public Const nDatFBXDepthMax As Integer = 80
    Public Const nDatFBXDepthNull As Integer = 20
    Public Const nDatFBXWidthMax As Integer = 99
    Public Const nDatFBXWidthNull As Integer = 9

    ' Setup Data

    Public LogOnOpen As Boolean

    ' Setup Data to be Sent

    ' Bypass DataSent

    Private Const nFBXNum As Integer = 8 'For Feedback Suppressor.
    'NOT available in V4.06:
    Public m_nPlotFBXBand As Integer

    ''' <summary>
    ''' By the comma-list rule all four names are Boolean and start False.
    ''' </summary>
    Public EQopen, CompOpen, GainOpen, DelayOpen As Boolean
    Public Lines As Boolean
    Public DuckerReceived As Boolean
    Public GainMatrixOpen As Boolean

    Public Const MAXDELAY As Integer = 3840
    Public Const MAXDELAY02 As Integer = 62401
    ''' <summary>
    ''' INCHANCOUNT and OUTCHANCOUNT are separate literals that equal nChInMax and nChOutMax today;
    ''' changing one pair leaves the other unchanged.
    ''' </summary>
    Public Const INCHANCOUNT As Integer = 8
    Public Const OUTCHANCOUNT As Integer = 8

    Public Chan As Integer
    Public UpdateChanSel As Boolean
    ''' <summary>
    ''' All three names are Boolean under the comma-list rule.
    ''' </summary>
    Public InputEQ, InputComp, InputGain As Boolean

    Public RX_String_RECEIVED As String ' variable that stores the received message
    Public RX_String_RECEIVED_T As String
    Public RX_String_INCOMING As String
    Public RX_String_INCOMING_T As String
    ''' <summary>
    ''' START_CHAR and END_CHAR are both below 32, so as character codes neither can match any
    ''' character in strCharCode, whose lowest character is the space (32).
    ''' </summary>
    Public Const START_CHAR As Integer = 17
    Public Const END_CHAR As Integer = 18
    Public nTime As Integer

    ' Upsync
    Public m_nDev As Integer

    ' Dnsync
    Public m_strRx As String
    Public m_nChksum As Integer

    ' Export Program
    Public m_nFilePtr As Long

    ' Send Message
    Public m_strMsg As String

    ' Detect Disconnection
    Public m_nWDogTime As Integer

    ' Peak Meter Update
    Public m_nPeakTime As Integer

    ' General

    'Buffer Text Messages
    Public Const nPortBufferNum As Integer = 4096
    Public m_nTxPtr As Integer
    ' Send multi-layer filter bypass
    Public m_nSendFBX As Integer

    Public Send_Message_Pointer As Integer
    Public Receive_Message_Pointer As Integer
    ' COMMUNICATION

    Public Send_Pointer As Integer
    Public Receive_Pointer As Integer

    'This will be when we are checking links for connections and need to have separate checks for each link
    Public LinkChecking As Boolean

    Public DlyOver As Boolean

    'User Informations
    Public Const strUsrGAIN As String = "GAIN"
    ''' <summary>
    ''' Because user-facing texts are constants, one edit here changes the text at every place the
    ''' constant is used.
    ''' </summary>
    Public Const strUsrEQ As String = "EQ"
    Public Const strUsrDELAY As String = "DELAY"
    Public Const strUsrCOMP As String = "COMP"

    Public Const strUsrMIX As String = "MIX"
    Public Const strUsrXOVER As String = "XOVER"
    Public Const strUsrLIMIT As String = "LIMIT"

    Public Const strUsrIn As String = "In"
    Public Const strUsrOut As String = "Out"
    Public Const strUsrdBu As String = "dBu"
    Public Const strUsrHz As String = "Hz"
    Public Const strUsrdB As String = "dB"
    Public Const strUsrLevel As String = "Level"
    Public Const strUsrFreq As String = "Freq"
    Public Const strUsrBW As String = "BW"
    Public Const strUsrPolarity As String = "Polarity"
    Public Const strUsrSrc As String = "Src"
    Public Const strUsrType As String = "Type"
    Public Const strUsrSlope As String = "Slope"
    Public Const strUsrXType As String = "XType"
    Public Const strUsrXFreq As String = "XFreq"
    Public Const strUsrXSlope As String = "XSlope"
    Public Const strUsrThreshold As String = "Threshold"
    Public Const strUsrAttack As String = "Attack"
    Public Const strUsrRelease As String = "Release"
    Public Const strUsrRatio As String = "Ratio"
    Public Const strUsrOff As String = "Off"
    Public Const strUsrNone As String = "None"
    Public Const strUsrBypass As String = "Bypass"
    Public Const strUsrBypassAll As String = "Byp All"
    Public Const strUsrDesignMode As String = "Design Mode"
    Public Const strUsrLiveMode As String = "Live Mode"
    Public Const strUsrLock As String = "Lock"
    Public Const strUsrPlot As String = "Plot"
    Public Const strUsrSingle As String = "Single"
    Public Const strUsrSelect As String = "Select"
    Public Const strUsrDevice As String = "Device"
    Public Const strUsrINPUTS As String = "INPUTS"
    Public Const strUsrOUTPUTS As String = "OUTPUTS"
    Public Const strUsrMute As String = "Mute"
    Public Const strUsrPosPol As String = "+ Pol"
    Public Const strUsrNegPol As String = "- Pol"
    Public Const strUsrSignal As String = "Signal"
    Public Const strUsrName As String = "Name"
    Public Const strUsrOver As String = "Over"
    Public Const strUsrCompLimit As String = "Comp/Limit"

    ''' <summary>
    ''' Each unit has a short label here and a full word further down (ms/Milliseconds, M/Metres,
    ''' Ft/Feet, C/Celcius, F/Fahrenheit), so both forms need changing together.
    ''' </summary>
    Public Const strUsrMs As String = "ms"
    Public Const strUsrM As String = "M"
    Public Const strUsrFt As String = "Ft"
    Public Const strUsrMilliseconds As String = "Milliseconds"
    Public Const strUsrMetres As String = "Metres"
    Public Const strUsrFeet As String = "Feet"
    Public Const strUsrTemp As String = "Temp"
    Public Const strUsrC As String = "C"
    Public Const strUsrF As String = "F"
    Public Const strUsrCelcius As String = "Celcius"
    Public Const strUsrFahrenheit As String = "Fahrenheit"
    Public Const strUsrQ As String = "Q"
    Public Const strUsrOctave As String = "Oct"
    Public Const strUsrPEQ As String = "Parametric"
    Public Const strUsrLoShelf As String = "Lo-Shelf"
    Public Const strUsrHiShelf As String = "Hi-Shelf"
    Public Const strUsrFixed As String = "Fixed"
    Public Const strUsrDynamic As String = "Dynamic"
    Public Const strUsrOn As String = "On"
    Public Const strUsrLo As String = "Lo"
    Public Const strUsrHi As String = "Hi"
    Public Const strUsrHP As String = "HP"
    Public Const strUsrLP As String = "LP"
    Public Const strUsrBP As String = "BP"
    Public Const strUsrCompressor As String = "Compressor"
    Public Const strUsrLimiter As String = "Limiter"
    Public Const strUsrSetup As String = "Setup"
    Public Const strUsrOK As String = "OK"
    Public Const strUsrCancel As String = "Cancel"
    Public Const strUsrYes As String = "Yes"
    Public Const strUsrNo As String = "No"
    Public Const strUsrInfo As String = "Info"
    Public Const strUsrUserID As String = "User ID"
    Public Const strUsrPassword As String = "Password"
    Public Const strUsrOnline As String = "Online"
    Public Const strUsrOffline As String = "Offline"
    Public Const strUsrNetwork As String = "Network"
    Public Const strUsrRS232 As String = "RS232"
    Public Const strUsrCOM As String = "COM"
    ''' <summary>
    ''' VB string literals have no escape sequences, so "\n" here and in the other messages stays a
    ''' backslash followed by n unless code replaces it with a line break before display.
    ''' </summary>
    Public Const strUsrNewSetupConfirm As String = "This action will reset all Setup Parameters.\nAre you sure to continue?"
    Public Const strUsrLink As String = "Link"
    Public Const strUsrFunctions As String = "Functions"
    Public Const strUsrSet As String = "Set"
    Public Const strUsrSaveLink As String = "Do you want to save the current link before proceeding?"
    Public Const strUsrLinkNote As String = "Note: Inputs and Outputs will not be linked together. They will be separately linked."
    Public Const strUsrLinkNameRequired As String = "(Note: Link name is required to activate the link)"
    Public Const strUsrLinkFuncRequired As String = "Please select at least one function to activate the link!"
    Public Const strUsrSource As String = "Source"
    Public Const strUsrTarget As String = "Target"
    Public Const strUsrCopy As String = "Copy"
    Public Const strUsrCopySuccess As String = "Copy Success!"
    Public Const strUsrCopyFail As String = "Copy failed!\nPlease check parameter settings"
    Public Const strUsrDelayUnit As String = "Delay Unit"
    Public Const strUsrEQBWUnit As String = "EQ Bandwidth Unit"
    Public Const strUsrTemperature As String = "Temperature"
    Public Const strUsrTempOutOfRange As String = "Temperature out of range"
    Public Const strUsrDegrees As String = "Degrees"
    Public Const strUsrAdministrator As String = "Administrator"
    Public Const strUsrOperator As String = "Operator"
    Public Const strUsrAccess As String = "Access"
    Public Const strUsrLinkCopy As String = "Link/Copy"
    Public Const strUsrMixer As String = "Mixer"
    Public Const strUsrSystem As String = "System"
    ''' <summary>
    ''' The texts define direction: download reads "To Device" and upload (strUsrUpload) reads "To
    ''' PC", which matches the two confirmation messages below.
    ''' </summary>
    Public Const strUsrDownload As String = "To Device"
    Public Const strUsrLoadList As String = "Load List"
    Public Const strUsrSaveList As String = "Save List"
    Public Const strUsrClearList As String = "Clear List"
    Public Const strUsrDownloadMsgConfirm As String = "This action will overwrite all programs in the Device.\nMake sure to backup the programs first.\nAre you sure you want to continue?"
    Public Const strUsrUploadMsgConfirm As String = "This action will overwrite programs with default names in the PC.\nAre you sure you want to continue?"
    Public Const strUsrUpload As String = "To PC"
    Public Const strUsrPage As String = "Page"
    Public Const strUsrPrint As String = "Print"
    Public Const strUsrClose As String = "Close"
    Public Const strUsrLogOnRequired As String = "Logging on to this device is required"
    Public Const strUsrIncorrectPassword As String = "Incorrect password.\nControl capability disabled."
    Public Const strUsrLiveModeOnly As String = "This command works in Live Mode only"
    Public Const strUsrUploadOK As String = "Upload: Finished"
    Public Const strUsrUploadFailed As String = "Upload: Failed"
    Public Const strUsrDownSyncFinished As String = "DownSync: Finished"
    Public Const strUsrDownSyncFailed As String = "DownSync: Failed"
    Public Const strUsrDownloadFinished As String = "Download: Finished"
    Public Const strUsrDownloadFailed As String = "Download: Failed"
    Public Const strUsrDeviceProgram As String = "Device Program"
    Public Const strUsrProgram As String = "Program"
    Public Const strUsrLinkConnecting As String = "Link: Connecting"
    Public Const strUsrLinkOffline As String = "Link: Offline"
    Public Const strUsrLinkError As String = "Link: Error"
    Public Const strUsrLinkOK As String = "Link: Connected"
    Public Const strUsrUploadInitializing As String = "Upload: Initializing"
    Public Const strUsrUploadStatus As String = "Upload Status: "
    Public Const strUsrDownSyncInProgress As String = "DownSync in Progress"
    Public Const strUsrDownloadStatus As String = "Download: "
    Public Const strUsrDownloadInitializing As String = "Download: Initializing"
    Public Const strUsrVersion As String = "Version"
    Public Const strUsrProgramLocked As String = "Program is store locked!"
    Public Const strUsrErrorFileVersion As String = "Error: File Version is different"
    Public Const strUsrErrorProductName As String = "Error: Product Name is different"
    Public Const strUsrErrorChannelNumbers As String = "Error: Channel numbers are different"
    Public Const strUsrFileListError As String = "File List Error"
    Public Const strUsrConfirmPassword As String = "Password has been changed\nAre you sure to continue?"
    Public Const strUsrReturningHomePage As String = "Returning to home page in offline mode will discard changes.\nMake sure to save program first. Do you want to continue?"
    Public Const strUsrConfirm As String = "Confirm"
    Public Const strUsrError As String = "Error"
    Public Const strUsrFactoryProgram As String = "Factory Program"
    Public Const strUsrFactoryEQ As String = "Factory EQ"
    Public Const strUsrSelectProgram As String = "Please select a program!"
    Public Const strUsrDownloadConfirm As String = "Download Confirm"
    Public Const strUsrUploadConfirm As String = "Upload Confirm"
    Public Const strUsrResetData As String = "This action will reset all current data in memory.\nAre you sure you want to continue?"
    Public Const strUsrOverwriteFiles As String = "This action will overwrite previous files in the PC with same filenames.\nAre you sure you want to continue?"
    Public Const strUsrOverwritePrograms As String = "This action will overwrite previous programs in the Device with same program names.\nAre you sure you want to continue?"
    Public Const strUsrClickList As String = "Please click <Load List> or <Save List> button to prepare a List File first."
    Public Const strUsrListReplaced As String = "The program list in the file will be replaced by the uploaded programs."
    Public Const strUsrCOMUnavailable As String = "Selected COM port unavailable"
    Public Const strUsrNew As String = "New"
    Public Const strUsrSetupFileError As String = "Setup File Error"

    ''' <summary>
    ''' Declared without New, so the list is Nothing until some code assigns one; calling Add on it
    ''' before that throws.
    ''' </summary>
    Public nChildCtlID As ArrayList

    ''' <summary>
    ''' Both start at 0, so ConnectStatus reads 0 until some code sets it.
    ''' </summary>
    Public ConnectTimeout As Integer
    Public ConnectStatus As Integer


    '-----
    ' Setup Menu:New : Open File : Save File : Preferences : Security
    '-----
    Public Const strUsrLogOn As String = "Log On"
    Public Const strUsrConnection As String = "Connection"
    Public Const strUsrNewSetup As String = "New Setup"
    Public Const strUsrOpenSetup As String = "Open Setup"
    Public Const strUsrSaveSetup As String = "Save Setup"
    Public Const strUsrPreferences As String = "Preferences"
    Public Const strUsrUsers As String = "Users"
    Public Const strUsrResetAll As String = "Reset All"
    Public Const strUsrOpenFile As String = "Open File"
    Public Const strUsrSaveFile As String = "Save File"
    Public Const strUsrRecallProg As String = "Recall Prog" 'V6.03.0412.X Change from "Recall" to "Recall Prog"
    Public Const strUsrStoreProg As String = "Store Prog"   'V6.03.0412.X Change from "Store" to "Store Prog"
    ''' <summary>
    ''' Holds the same text as strUsrDevice, but the two are separate constants, so either can
    ''' change without affecting the other.
    ''' </summary>
    Public Const strUsrConfig As String = "Device"
    Public Const strUsrSecurity As String = "Security"
    Public Const strUsrViewData As String = "View Data"

    Public StatusStr As String

    Public DuckerOpen As Boolean

    ''' <summary>
    ''' Holds 85 characters in a fixed order: space, A to Z, 0 to 9, a to z, then 22 punctuation
    ''' marks; with zero-based counting 'A' is at index 1, '0' at 27 and 'a' at 37, so reordering it
    ''' moves every position after the change.
    ''' </summary>
    Public Const strCharCode As String = " ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789abcdefghijklmnopqrstuvwxyz-<>?,./~!@#$%^&*()=+':"

    'Modified for V05.11
    Public Const UPSYNC_BLOCKNUM_V4 As Integer = 7 'Block numbers for UPSYNC
    Public Const UPSYNC_BLOCKNUM_V5 As Integer = 11 'Block numbers for UPSYNC
    Public Const DNSYNC_BLOCKNUM As Integer = 8 'Block numbers for DNSYNC
    ''' <summary>
    ''' 240 equals nProgramNum (30) times 8.
    ''' </summary>
    Public Const LOAD_BLOCKNUM As Integer = 240 'Block numbers for Recall and Store
    Public Const WDOG_TIME As Integer = 100 ' Disconnection Detection Time
    Public Const COMMAND_TX_BLOCK As Integer = 26
    Public m_strTitle As String
    Public m_strList As String
    '----FILE PATH
    Public m_strLCD As String
    ' Com
    Public m_nComType As Integer ' 0=RS232,1=Network
    ''' <summary>
    ''' The enum values match the numbers in the m_nComType comment, 0 for RS232 and 1 for Network;
    ''' because m_nComType is an Integer, comparing it with eComType relies on the implicit
    ''' conversion that Option Strict Off permits, and left unset it reads as COMPORT.
    ''' </summary>
    Public Enum eComType
        COMPORT = 0
        ETHERNET = 1
    End Enum

    ''' <summary>
    ''' Each text begins with a prefix naming its kind of value (Rect, Str, Color, Int), and the
    ''' four Target names match the order of the nPortTarget header constants for device, IO,
    ''' channel and aux.
    ''' </summary>
    Public Const strWnd As String = "Rect_Window"
    Public Const strID As String = "Str_ID"
    Public Const strName As String = "Str_Name"
    Public Const strColorTop As String = "Color_Top"
    Public Const strColorBottom As String = "Color_Bottom"
    Public Const strTargetDev As String = "Int_TargetDev"
    Public Const strTargetIO As String = "Int_TargetIO"
    Public Const strTargetCh As String = "Int_TargetCh"
    Public Const strTargetAux As String = "Int_TargetAux"
    Public Const strSecurity As String = "Int_Security"

    'BUTTON COUNT

    Public nBtnCount As Integer

    Public GotDuckerGlobals As Boolean
    Public MixerView As Boolean
    Public GlobalOpen As Boolean ' Flag indicates the Global window is open
    Public EnetTrying As Boolean

    ''' <summary>
    ''' Declared Integer, so an assigned Boolean becomes -1 for True and 0 for False; tests should
    ''' compare with 0, not with 1.
    ''' </summary>
    Public m_bLiveMode As Integer
    Public m_nUnitDelay As Integer
    Public m_nUnitTemp As Integer
    Public m_nUnitBW As Integer
    ''' <summary>
    ''' The only Single field among these settings, so it can hold a fractional temperature.
    ''' </summary>
    Public m_nTemp As Single
    Public SetupOpen As Boolean
    Public DemoNavOpen As Boolean
    Public WelcomeOpen As Boolean
    Public PortInitDone As Boolean

    Public MDITop As Integer
    Public DeviceChanged As Boolean
    Public LoadMenus As Boolean

    '  SERIAL COMUNICATIONS

    Public Bcast As Integer
    Public RecallOpen As Boolean
    Public SaveOpen As Boolean
    Public DumpOpen As Boolean

    Public SecurityOpen As Boolean
    Public PreferencesOpen As Boolean
    Public DataOpen As Boolean

    ''' <summary>
    ''' Indexes 0 through 19 fill exactly nSecurityNum (20) slots: input buttons 0 to 9, output
    ''' buttons 10 to 16, then recall, system and mute at 17 to 19; a new button needs both a free
    ''' index and a larger count.
    ''' </summary>
    Public Const SECURITY_BTN_INGAIN As Integer = 0
    Public Const SECURITY_BTN_INSIG As Integer = 1
    Public Const SECURITY_BTN_INEQ As Integer = 2
    Public Const SECURITY_BTN_INFBX As Integer = 3 'Added V4.09
    Public Const SECURITY_BTN_INFBXGLOB As Integer = 4 'Added V4.09
    Public Const SECURITY_BTN_INFBXSET As Integer = 5 'Added V4.09
    Public Const SECURITY_BTN_INDUCK As Integer = 6
    Public Const SECURITY_BTN_INCOMP As Integer = 7
    Public Const SECURITY_BTN_INNAME As Integer = 8
    Public Const SECURITY_BTN_INBYP As Integer = 9

    Public Const SECURITY_BTN_OUTSIG As Integer = 10
    Public Const SECURITY_BTN_OUTEQ As Integer = 11
    Public Const SECURITY_BTN_OUTXOVER As Integer = 12
    Public Const SECURITY_BTN_OUTCOMP As Integer = 13
    Public Const SECURITY_BTN_OUTMIX As Integer = 14
    Public Const SECURITY_BTN_OUTNAME As Integer = 15
    Public Const SECURITY_BTN_OUTBYP As Integer = 16

    Public Const SECURITY_BTN_RECALL As Integer = 17
    Public Const SECURITY_BTN_SYSTEM As Integer = 18
    Public Const SECURITY_BTN_MUTE As Integer = 19

    ''' <summary>
    ''' Its value 0 is the same as SECURITY_BTN_INGAIN, so only the constant name shows which index
    ''' set a number belongs to.
    ''' </summary>
    Public Const SECURITY_TEXT_PASSWORD As Integer = 0

    ''' <summary>
    ''' Left unset it holds 0, the value its comment gives for Administrator.
    ''' </summary>
    Public m_nAccessLevel As Integer ' 0=Administrator,1=Operator

    ''' <summary>
    ''' All the access flags start False, so every right reads as not granted until code sets it.
    ''' </summary>
    Public m_bAccessUsers As Boolean
    Public m_bAccessInGain As Boolean
    Public m_bAccessInDelay As Boolean
    Public m_bAccessInComp As Boolean
    Public m_bAccessOutMix As Boolean
    Public m_bAccessOutXOver As Boolean
    Public m_bAccessOutDelay As Boolean
    Public m_bAccessOutGain As Boolean
    Public m_bAccessOutComp As Boolean
    Public m_bAccessLinkCopy As Boolean
    ''' <summary>
    ''' The plot selections start at 0, the first channel and band, until changed.
    ''' </summary>
    Public m_nPlotCh As Integer
    Public m_nPlotEQBand As Integer
    Public m_nPlotXOverBand As Integer

    Public m_bEQCtl As Boolean
    Public m_bEQCtlFreq As Boolean
    Public m_bEQCtlBW As Boolean

    Public m_bXOverCtl As Boolean
    Public m_bXOverCtlFreq As Boolean
    Public m_bXOverCtlSlope As Boolean

    '--OUTPUT GRAPH CH GROUPS


    Public AboutOpen As Boolean
    Public DoConnect As Boolean
    Public LoadingPreset As Integer
    Public ListPath As String
    Public RouteLines As Boolean
    Public timer As Timer

    Public ProgramDump As Boolean
    Public ProgramUpload As Boolean
    Public DumpString As String
    Public FullName As String
    ''' <summary>
    ''' The four Ack flags and UploadTimeout start False; code that waits on one of them needs it
    ''' cleared first, or an earlier True will satisfy the wait at once.
    ''' </summary>
    Public ProgStoreAck As Boolean
    Public DownsyncAck As Boolean
    Public UpsyncAck As Boolean
    Public ProgRecallAck As Boolean
    Public UploadTimeout As Boolean
    ''' <summary>
    ''' Declared with no instance, so it is Nothing until assigned.
    ''' </summary>
    Public components As System.Windows.Forms.IContainerControl

    'Buffer Text Messages

    Public nRXCount As Integer
    Public ResetAllDone As Boolean
    Public bSocketTrying As Boolean
    Public nTimerSocketRetry As Integer
    Public nWndID As Integer

    Public Const nLinkGrpMax As Integer = 8
    Public UpdateCompMeter As Boolean
    Public GRChannel As Integer

    Public Const nModMax As Integer = 100
    Public Const nWndMax As Integer = 20
    Public Const nCtlMax As Integer = 1000
    Public Const nCtlMaxPerWnd As Integer = 100

    ' Communicator Specifications
    Public Const nCommPortMax As Integer = 16
    Public Const nPortBufferCount As Integer = 20000
    ''' <summary>
    ''' The header positions rise in a fixed order: start 1, end 2, command 3, target fields 8 to 12
    ''' in a row, data 16 and proc 31.
    ''' </summary>
    Public Const nPortStartHeader As Integer = 1
    Public Const nPortEndHeader As Integer = 2
    Public Const nPortCmdHeader As Integer = 3
    Public Const nPortTargetDevHeader As Integer = 8
    Public Const nPortTargetIOHeader As Integer = 9
    Public Const nPortTargetChHeader As Integer = 10
    Public Const nPortTargetAuxHeader As Integer = 11
    Public Const nPortTargetColHeader As Integer = 12
    Public Const nPortDatHeader As Integer = 16
    Public Const nPortProcHeader As Integer = 31

    ''' <summary>
    ''' These short texts repeat some strUsr values (strMute and strUsrMute are both "Mute") but are
    ''' separate constants, so changing one set leaves the other as it is.
    ''' </summary>
    Public Const strNone As String = "None"
    Public Const strMeter As String = "Meter"

    Public Const strMute As String = "Mute"
    Public Const strLevel As String = "Level"
    Public Const strDelay As String = "Delay"
    Public Const strPolarity As String = "Polarity"
    Public Const strEQ As String = "EQ"
    Public Const strType As String = "Type"

    Public Const strFreq As String = "Freq"
    Public Const strBand As String = "Band"

    Public Const strMix As String = "Mix"
    Public Const strXOver As String = "XOver"
    Public Const strSlope As String = "Slope"

    Public Const strCompressor As String = "Compressor"
    Public Const strThreshold As String = "Threshold"
    Public Const strAttack As String = "Attack"
    Public Const strRelease As String = "Release"

    ''' <summary>
    ''' The spacing between IDs is irregular: MUTid to POLid and POLid to MIXid are each 16, the
    ''' same as nChInOutMax; MIXid to THRid is 8; EQ IDs from EQBWid to EBYPid are 9 apart; DLYid
    ''' and XFRQid sit 17 apart; and the last two steps are 2, so a new ID needs a number that no
    ''' existing gap uses.
    ''' </summary>
    Public Const MUTid As Integer = 0
    Public Const POLid As Integer = 16
    Public Const MIXid As Integer = 32
    Public Const THRid As Integer = 40
    Public Const ATKid As Integer = 41
    Public Const RELid As Integer = 42
    Public Const RATid As Integer = 43
    Public Const FDEPid As Integer = 44
    Public Const FWIDid As Integer = 45
    Public Const FSENid As Integer = 46
    Public Const FPERid As Integer = 47
    Public Const FTHRid As Integer = 48
    Public Const EQBWid As Integer = 49
    Public Const ELVLid As Integer = 58
    Public Const EFRQid As Integer = 67
    Public Const FTYPid As Integer = 76
    Public Const EBYPid As Integer = 85
    Public Const DBYPid As Integer = 86
    Public Const CBYPid As Integer = 87
    Public Const XBYPid As Integer = 88
    Public Const FLCKid As Integer = 89
    Public Const FBYPid As Integer = 90
    Public Const FSETid As Integer = 91
    Public Const FRSTid As Integer = 92
    Public Const CHGNid As Integer = 93
    Public Const DLYid As Integer = 110
    Public Const XFRQid As Integer = 127
    Public Const XSLPid As Integer = 129
    Public Const XTYPid As Integer = 131

    ''' <summary>
    ''' An Integer index that starts at 0 and is shared by every caller, so a value one piece of
    ''' code sets can be overwritten by another before it is read.
    ''' </summary>
    Public CtlIndex As Integer ' control index

    '--------------------------------
    '--------Data Pointers
    '--------------------------------

    ' -------------------------------
    ' --------SYSTEM INFORMATION-----
    ' -------------------------------

    ' ------------------------------------------
    ' -----CONTROL TARGETS
    ' ------------------------------------------

End Module
