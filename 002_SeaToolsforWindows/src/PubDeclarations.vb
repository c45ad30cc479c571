' Holds the program's global state as public module members, which any code in the project can
' reach without passing them around. Each drive gets a deviceStruct slot in myDevices. That slot
' embeds separate ATA, SCSI and USB detail records, while scalar flags, loader lists and constants
' hold run-wide options and counters. Because the records are structures, fields are changed in
' place through the array element, for example myDevices(i).ATAdeviceInfo.temperature. UserAlert
' is the module's only routine and shows a modal message box.
Imports System.IO

Module PubDeclarations

    ''' <summary>
    ''' Both directory fields start as the executable's folder when the module initializes; they are
    ''' separate variables, so reassigning one leaves the other unchanged.
    ''' </summary>
    Public mainDirectory As String = My.Application.Info.DirectoryPath
    Public caldeviaEngDirectory As String = My.Application.Info.DirectoryPath

    'Variables for Dev/Non-Developer
    Public logging As Boolean = True ' flag for verbose logging

    Public myCulture As String = "en-EN"
    ''' <summary>
    ''' Captures the culture object that is current at module initialization; it is not built from
    ''' myCulture, and later changes to the thread's culture are not reflected here.
    ''' </summary>
    Public ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

    Public showPowerCycle As Boolean = True

    Public over_write_Erase As Boolean = False

    ' system variables
    Public deviceCount As Integer ' number of drives connected
    ''' <summary>
    ''' A value type: copying myDevices(i) into a local makes an independent copy, so changes to the
    ''' copy don't reach the array, yet reference fields such as devProcess, StreamReader and the UI
    ''' controls still point to the same objects in both copies.
    ''' </summary>
    Public Structure deviceStruct ' structure of device properties
        Dim Device As Integer ' number of device
        Dim DisplayRow As Integer ' datagrid row
        Dim deviceProgress As ColorProgressBar.ColorProgressBar ' device color bar
        Dim deviceStatus As System.Windows.Forms.Label
        Dim CALDEVIAInterface As String
        Dim RealInterface As String
        Dim SubInterface As String
        Dim Model As String
        Dim Serial As String
        Dim MaxLba As ULong
        Dim DSTTimeout As Integer
        Dim IsBootOrSystem As Boolean
        Dim LongGenericTimeout As Integer
        Dim LongGenericEstimateTime As Integer
        Dim LongGenericTimeRemaining As Integer
        Dim WarnedAboutLongTest As Boolean
        Dim ModifiedMaxLba As String
        Dim FWRev As String
        Dim devProcess As System.Diagnostics.Process
        Dim IsSamsung As Boolean
        Dim IsMaxtor As Boolean
        Dim IsDalvetia As Boolean
        Dim IsSanDisk As Boolean
        Dim ReturnString As String
        Dim StreamReader As StreamReader
        Dim CurrentTest As String
        Dim TestStartTime As DateTime
        Dim TestElapsedTime As TimeSpan
        Dim SubTest As String
        Dim Idle As Boolean
        Dim LoggedProcess As Boolean
        Dim LinkNumber As Integer
        Dim LinkText As String
        Dim LinkStep As Integer ' current selection on the datagrid
        Dim LinkOverAll As String
        Dim Selected As Boolean
        Dim LastResult As String
        Dim BootDrive As Boolean
        Dim DriveType As String
        ''' <summary>
        ''' Embedded by value, so each slot carries its own ATA, SCSI and USB records, whose fields
        ''' start as Nothing, False or zero until set.
        ''' </summary>
        Dim SCSIdeviceInfo As deviceSCSIInformation
        Dim ATAdeviceInfo As deviceATAInformation
        Dim USBdeviceInfo As deviceUSBInformation

        Dim firmwareFileName As String
        'write detect and read detect
        Dim awre, arre As Boolean
        'checks for exceptions
        Dim dexcpt As Boolean
        'add status variable
        Dim status As String
        'For aborted tests
        Dim testAborted As Boolean

        'cryptoFDE
        Dim fdeSupported As Boolean
        Dim sedSupported As Boolean
        Dim sedLocked As Boolean
        Dim sanitizeFrozen As Boolean
        Dim blockEraseSupported As Boolean
        Dim overwriteSupported As Boolean
        Dim cryptoScrambleSupported As Boolean
        Dim isHybrid As Boolean
        Dim isSSD As Boolean
        Dim preBoot As Boolean
        Dim driveTrustSupported As Boolean
        Dim driveTrustEnabled As Boolean

        Dim errorCnt As Integer
        'new platform crypto evaluation
        Dim isPlatform As Boolean
        Dim PSID As String
        Dim SidDisabled As Boolean
        Dim IEEE1667 As Boolean ' Added flag to see if the drive is IEEE1667 compliant.
        Dim IEEE1667Supported As Boolean 'Added flag to see if the drive supports 1667.
        Dim TCGOpal As Boolean  ' Flag for TCG OPAL
        Dim TCGEnterprise As Boolean ' Flag for TCG Enterprise
        Dim TCGISE As Boolean ' Flag for TCG ISE
        Dim SOMState As UInt16  'State of Max for Platform
        ''' <summary>
        ''' UInt16 allows 0 to 65,535 passes.
        ''' </summary>
        Dim SanitizeOverwritePasses As UInt16
        Dim SanitizeOverwriteInvert As Boolean
        Dim fullOverwriteAfterCrypto As Boolean

    End Structure

    'options and settings
    Public techOverRide As Boolean = False
    ''' <summary>
    ''' One link manager instance is created at module initialization, and every read of myLinks
    ''' returns that same object unless the field is reassigned.
    ''' </summary>
    Public myLinks As New CaldeviaLinkManager

    Public WVC As Boolean = True
    Public FORCEFAIL_X As Boolean = False
    Public NO_ATA As Boolean = False
    Public NO_USB As Boolean = False
    Public NO_SCSI As Boolean = False
    Public DEVELOPER_WVC As Boolean = False
    Public WVCIsValid As Boolean = False

    'CRYPTO_DEV
    Public CRYPT_VALIDATION As Boolean = False

    ' drive variables

    Public myDevices(512) As deviceStruct ' device specific storage
    Public Structure DriveProperties 'drive property collection
        Dim serialNumber As String
        Dim driveLetter As String
        Dim freeSpace As Double
        Dim capacity As Double
        Dim type As String
        Dim fileSystem As String
        Dim volumeName As String

    End Structure

    ' Declaration for the structure of AV software
    Public Structure AVSoftware
        Dim companyName As String
        Dim displayName As String
        Dim versionNumber As String
        Dim onAccessScanningEnabled As Boolean
        Dim upToDate As Boolean
    End Structure

    Public Structure ScanCodes
        Dim ScanCode As Byte
        Dim KeysByte0 As Char
        Dim KeysByte1 As Char
    End Structure

    ''' <summary>
    ''' Upper bound 45 gives 46 entries, indexes 0 to 45; with no initializer, each starts with
    ''' ScanCode 0 and null characters until filled.
    ''' </summary>
    Public KeyScanCodes(45) As ScanCodes

    Public Structure deviceATAInformation
        Dim hostProtectedArea As UInt16
        Dim powerManagement As UInt16
        Dim smart As UInt16
        Dim fortyeightbit As Boolean
        Dim setmax As UInt16
        Dim advancedPowerManagement As UInt16
        Dim downloadMicrocode As Boolean
        Dim smartSelfTest As Boolean
        Dim smartErrorLogging As Boolean
        ''' <summary>
        ''' UInt32 tops out at 4,294,967,295, whereas deviceStruct.MaxLba is a ULong.
        ''' </summary>
        Dim maxlba As UInt32
        Dim gpl As Boolean
        Dim temperature As UInt16
        Dim powerOnHours As UInt64
        Dim cachesize As UInt16
        Dim EnhancedSecurityErase As Boolean
        Dim SecurityCountExpired As Boolean
        Dim SecurityFrozen As Boolean
        Dim SecurityLocked As Boolean
        Dim SecurityEnabled As Boolean
        Dim SecuritySupported As Boolean
        Dim fullFWVersion As String
        Dim servoFW As String
        Dim segmentedDLSupported As Boolean
        Dim downloadDeferred As Boolean
        ''' <summary>
        ''' Signed 16-bit, range -32,768 to 32,767, unlike the unsigned counters nearby.
        ''' </summary>
        Dim criticalEventCnt As Int16

        Dim safe As Boolean

        Dim SSDEndurance As Int16
        Dim totalBytesWritten As UInt64
        Dim totalBytesRead As UInt64
        Dim fourKDrive As Boolean
        Dim isWolfDrive As Boolean
        Dim physicalSectorSize As UInt32
        Dim logicalSectorSize As UInt32
        Dim sectorAllignment As UInt32

        Dim worldWideName As String
        Dim rotationRate As UInt16
        Dim formFactor As String
        Dim TCGFeatureSupported As Boolean

        'SAT - SMR Data
        Dim SAT As UInt16

        'Hybrid Drive Fields
        Dim HybridNANDSize As UInt16
        Dim HybridEvictSupported As Boolean

        Dim SCTWriteSameSupported As Boolean

        Dim SecurityPassword As String

        'Cable stuff for Axe Tool Master
        Dim master As Boolean

        Dim SpecSupported As String
        Dim TransportSupported As String
        Dim MaxSignalSpeed As String
        Dim NegotiatedSignalSpeed As String
        Dim CalculatedUsage As Double
        Dim FoundUsage As Boolean


        'PATA info
        Dim PATAMaxSpeed As String
        Dim PATANegotiatedSpeed As String

    End Structure

    ''' <summary>
    ''' Block size, firmware, date and link speed fields are kept as text, while hours, temperature
    ''' and block counts are unsigned integers.
    ''' </summary>
    Public Structure deviceSCSIInformation
        Dim peripheralDeviceType As String
        Dim vendorId As String
        Dim copyright As String
        Dim ha As String
        Dim blockSize As String
        Dim scsifw As String
        Dim ramrelease As String
        Dim romrelease As String
        Dim ramdate As String
        Dim romdate As String
        Dim powerOnHours As UInt64
        Dim wce As Boolean
        Dim rcd As Boolean
        Dim pm As Boolean
        Dim hoursSinceDST As String
        Dim temperature As UInt64

        Dim worldWideName As String
        Dim unitFW As String
        Dim SSDEndurance As Int16
        Dim rotationRate As UInt16
        Dim formFactor As String

        Dim physicalSectorSize As UInt32
        Dim logicalSectorSize As UInt32

        Dim CalculatedUsage As Double
        Dim FoundUsage As Boolean

        Dim totalBlocksWritten As UInt64
        Dim totalBlocksRead As UInt64

        ''' <summary>
        ''' versionSupported is followed by eight numbered descriptor slots, 0 through 7, each held
        ''' as text.
        ''' </summary>
        Dim versionSupported As String
        Dim versionDescriptor0 As String
        Dim versionDescriptor1 As String
        Dim versionDescriptor2 As String
        Dim versionDescriptor3 As String
        Dim versionDescriptor4 As String
        Dim versionDescriptor5 As String
        Dim versionDescriptor6 As String
        Dim versionDescriptor7 As String

        Dim port0negotiatedSpeed As String
        Dim port0maxSpeed As String
        Dim port1negotiatedSpeed As String
        Dim port1maxSpeed As String
        Dim pscsiNegotiatedSpeed As String
        Dim pscsiMaxSpeed As String


        Dim IsSAS As Boolean
        Dim IsSCSI As Boolean
        Dim SMARTSupported As Boolean
        Dim IsUSB As Boolean

        'Platform DST
        Dim dstSupported As Boolean
    End Structure

    Public Structure deviceUSBInformation
        Dim UnitModel As String
        Dim UnitSerial As String
        Dim UnitRev As String
        Dim SuccessfulRead As Boolean
        Dim USBBridgeType As String
        Dim VendorID As String
    End Structure

    ''' <summary>
    ''' Starts with its string fields Nothing and its flags False until assigned.
    ''' </summary>
    Public avdetection As AVSoftware
    ''' <summary>
    ''' Each list is created with New at module initialization, so it starts empty rather than
    ''' Nothing; ArrayList is untyped, so items come back as Object.
    ''' </summary>
    Public runTimeFile As New ArrayList
    Public loaderFileGeneral As New ArrayList
    Public loaderFileATA As New ArrayList
    Public loaderFileSCSI As New ArrayList
    Public loaderFileUSB As New ArrayList
    Public loaderFileIScanATA As New ArrayList
    ''' <summary>
    ''' Both counters start at 0.
    ''' </summary>
    Public drivesRun As Integer = 0
    Public pwAttemptCounter As Integer = 0


    Public fdepassword As String


    ' scsi logging variables
    Public fso
    Public f
    Public ts
    Public fc
    Public fld
    Public AdvancedMenuOpen
    Public os_fullName As String
    Public os_version As String

    'Program Integirty variables for Forms
    Public Const PASS As Integer = 0
    Public Const FAIL As Integer = 1


    Public Const ForReading As Integer = 1
    Public Const ForWriting As Integer = 2

    ''' <summary>
    ''' Shows a modal message box with only an OK button, using captionStr as the title and
    ''' messageStr as the text, and returns once the user closes it.
    ''' </summary>
    Public Sub UserAlert(ByVal ErrorCode As Integer, ByVal testFunction As Integer)
        Dim captionStr As String = ""
        Dim messageStr As String = ""

        MsgBox(messageStr, , captionStr)
    End Sub

End Module
