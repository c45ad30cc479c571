Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module RunTimeStrings
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SeaToolsforWindows.RunTimeStrings", GetType(RunTimeStrings).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property SEATOOLS_BANNER() As String
            Get
                Return ResourceManager.GetString("SEATOOLS_BANNER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ABORTED() As String
            Get
                Return ResourceManager.GetString("ABORTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ABORTING_TESTS() As String
            Get
                Return ResourceManager.GetString("ABORTING_TESTS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ADV_POWER_MANAGEMENT() As String
            Get
                Return ResourceManager.GetString("ADV_POWER_MANAGEMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLOCK_SIZE() As String
            Get
                Return ResourceManager.GetString("BLOCK_SIZE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CACHE_SIZE() As String
            Get
                Return ResourceManager.GetString("CACHE_SIZE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CANNOT_EXIT_CRITICAL_TEST() As String
            Get
                Return ResourceManager.GetString("CANNOT_EXIT_CRITICAL_TEST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CAPACITY() As String
            Get
                Return ResourceManager.GetString("CAPACITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COMPLETED_TESTING() As String
            Get
                Return ResourceManager.GetString("COMPLETED_TESTING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property COPYRIGHT() As String
            Get
                Return ResourceManager.GetString("COPYRIGHT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DEVICE_PREFERENCES() As String
            Get
                Return ResourceManager.GetString("DEVICE_PREFERENCES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DOWNLOAD_FIRMWARE() As String
            Get
                Return ResourceManager.GetString("DOWNLOAD_FIRMWARE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DOWNLOAD_MICROCODE() As String
            Get
                Return ResourceManager.GetString("DOWNLOAD_MICROCODE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SEGMENTED() As String
            Get
                Return ResourceManager.GetString("SEGMENTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DEFERRED() As String
            Get
                Return ResourceManager.GetString("DEFERRED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DRIVE() As String
            Get
                Return ResourceManager.GetString("DRIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DRIVE_STATUS() As String
            Get
                Return ResourceManager.GetString("DRIVE_STATUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DRIVE_TEMPERATURE() As String
            Get
                Return ResourceManager.GetString("DRIVE_TEMPERATURE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DRV_INFO_USER_MSG() As String
            Get
                Return ResourceManager.GetString("DRV_INFO_USER_MSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ODOMETER_LINK() As String
            Get
                Return ResourceManager.GetString("ODOMETER_LINK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ODOMETER_TEXT() As String
            Get
                Return ResourceManager.GetString("ODOMETER_TEXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ENABLED() As String
            Get
                Return ResourceManager.GetString("ENABLED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FAIL() As String
            Get
                Return ResourceManager.GetString("FAIL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FALSE_NO() As String
            Get
                Return ResourceManager.GetString("FALSE_NO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FIRMWARE() As String
            Get
                Return ResourceManager.GetString("FIRMWARE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FIRMWARE_REVISION() As String
            Get
                Return ResourceManager.GetString("FIRMWARE_REVISION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Format() As String
            Get
                Return ResourceManager.GetString("Format", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FORTY_EIGHT__BIT_ADDRESS_FEATURE_SET() As String
            Get
                Return ResourceManager.GetString("FORTY_EIGHT__BIT_ADDRESS_FEATURE_SET", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GENERAL_PURPOSE_LOGGING() As String
            Get
                Return ResourceManager.GetString("GENERAL_PURPOSE_LOGGING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FORM_FACTOR() As String
            Get
                Return ResourceManager.GetString("FORM_FACTOR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ROTATION_RATE() As String
            Get
                Return ResourceManager.GetString("ROTATION_RATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SOLID_STATE_DRIVE() As String
            Get
                Return ResourceManager.GetString("SOLID_STATE_DRIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SECTOR_SIZE() As String
            Get
                Return ResourceManager.GetString("SECTOR_SIZE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SECTOR_SIZE_SCSI() As String
            Get
                Return ResourceManager.GetString("SECTOR_SIZE_SCSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DRIVE_CAPACITY() As String
            Get
                Return ResourceManager.GetString("DRIVE_CAPACITY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HYBRID_NAND_SIZE() As String
            Get
                Return ResourceManager.GetString("HYBRID_NAND_SIZE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WORLD_WIDE_NAME() As String
            Get
                Return ResourceManager.GetString("WORLD_WIDE_NAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HOST_PROTECTED_AREA_FEATURES() As String
            Get
                Return ResourceManager.GetString("HOST_PROTECTED_AREA_FEATURES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HOURS_SINCE_LAST_DST() As String
            Get
                Return ResourceManager.GetString("HOURS_SINCE_LAST_DST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IDENTIFY() As String
            Get
                Return ResourceManager.GetString("IDENTIFY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INNER_SCAN() As String
            Get
                Return ResourceManager.GetString("INNER_SCAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INOCULATE() As String
            Get
                Return ResourceManager.GetString("INOCULATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property INQUIRY() As String
            Get
                Return ResourceManager.GetString("INQUIRY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LICENSE() As String
            Get
                Return ResourceManager.GetString("LICENSE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LONG_DST() As String
            Get
                Return ResourceManager.GetString("LONG_DST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LONG_GENERIC() As String
            Get
                Return ResourceManager.GetString("LONG_GENERIC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MANDATORY_POWER_MANAGEMENT() As String
            Get
                Return ResourceManager.GetString("MANDATORY_POWER_MANAGEMENT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MAX_LBA() As String
            Get
                Return ResourceManager.GetString("MAX_LBA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MAX_USER_LBA_FORTY_EIGHT_BIT() As String
            Get
                Return ResourceManager.GetString("MAX_USER_LBA_FORTY_EIGHT_BIT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MISSING_PRINTER() As String
            Get
                Return ResourceManager.GetString("MISSING_PRINTER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MODEL() As String
            Get
                Return ResourceManager.GetString("MODEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MODEL_NUMBER() As String
            Get
                Return ResourceManager.GetString("MODEL_NUMBER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CALCULATED_USAGE() As String
            Get
                Return ResourceManager.GetString("CALCULATED_USAGE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TOTAL_BYTES_READ() As String
            Get
                Return ResourceManager.GetString("TOTAL_BYTES_READ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TOTAL_BYTES_WRITTEN() As String
            Get
                Return ResourceManager.GetString("TOTAL_BYTES_WRITTEN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SIGNAL_SPEED() As String
            Get
                Return ResourceManager.GetString("SIGNAL_SPEED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SIGNAL_SPEED_PORT0() As String
            Get
                Return ResourceManager.GetString("SIGNAL_SPEED_PORT0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SIGNAL_SPEED_PORT1() As String
            Get
                Return ResourceManager.GetString("SIGNAL_SPEED_PORT1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PARALLEL_SPEED() As String
            Get
                Return ResourceManager.GetString("PARALLEL_SPEED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SPEC_SUPPORTED() As String
            Get
                Return ResourceManager.GetString("SPEC_SUPPORTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ADDITIONAL_SPEC_SUPPORTED() As String
            Get
                Return ResourceManager.GetString("ADDITIONAL_SPEC_SUPPORTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRANSPORT_SUPPORTED() As String
            Get
                Return ResourceManager.GetString("TRANSPORT_SUPPORTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NO_PASSTHROUGH() As String
            Get
                Return ResourceManager.GetString("NO_PASSTHROUGH", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NOT_SUPPORTED() As String
            Get
                Return ResourceManager.GetString("NOT_SUPPORTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NUMBER() As String
            Get
                Return ResourceManager.GetString("NUMBER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OUTER_SCAN() As String
            Get
                Return ResourceManager.GetString("OUTER_SCAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PART_NUMBER() As String
            Get
                Return ResourceManager.GetString("PART_NUMBER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PASS() As String
            Get
                Return ResourceManager.GetString("PASS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PERIPHERAL_DEVICE_TYPE() As String
            Get
                Return ResourceManager.GetString("PERIPHERAL_DEVICE_TYPE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property POWER_ON_HOURS() As String
            Get
                Return ResourceManager.GetString("POWER_ON_HOURS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PRODUCT_ID() As String
            Get
                Return ResourceManager.GetString("PRODUCT_ID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PRODUCT_REV_LEVEL() As String
            Get
                Return ResourceManager.GetString("PRODUCT_REV_LEVEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RANDOM_READ() As String
            Get
                Return ResourceManager.GetString("RANDOM_READ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property READY_TO_TEST() As String
            Get
                Return ResourceManager.GetString("READY_TO_TEST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property REVISION() As String
            Get
                Return ResourceManager.GetString("REVISION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCSI_FORMAT() As String
            Get
                Return ResourceManager.GetString("SCSI_FORMAT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCSI_FW_RELEASE_NUMBER() As String
            Get
                Return ResourceManager.GetString("SCSI_FW_RELEASE_NUMBER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SECURITY_LOCKED() As String
            Get
                Return ResourceManager.GetString("SECURITY_LOCKED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SECURITY_MODE() As String
            Get
                Return ResourceManager.GetString("SECURITY_MODE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SECURITY_STATUS() As String
            Get
                Return ResourceManager.GetString("SECURITY_STATUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SELECT_DRIVE() As String
            Get
                Return ResourceManager.GetString("SELECT_DRIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SERIAL() As String
            Get
                Return ResourceManager.GetString("SERIAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SERIAL_NUMBER() As String
            Get
                Return ResourceManager.GetString("SERIAL_NUMBER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SERVO_RAM_RELEASE_DATE() As String
            Get
                Return ResourceManager.GetString("SERVO_RAM_RELEASE_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SERVO_RAM_RELEASE_NUMBER() As String
            Get
                Return ResourceManager.GetString("SERVO_RAM_RELEASE_NUMBER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SERVO_ROM_RELEASE_DATE() As String
            Get
                Return ResourceManager.GetString("SERVO_ROM_RELEASE_DATE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SERVO_ROM_RELEASE_NUMBER() As String
            Get
                Return ResourceManager.GetString("SERVO_ROM_RELEASE_NUMBER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SET_MAX_SECUTIRY() As String
            Get
                Return ResourceManager.GetString("SET_MAX_SECUTIRY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SHORT_DST() As String
            Get
                Return ResourceManager.GetString("SHORT_DST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SHORT_GENERIC() As String
            Get
                Return ResourceManager.GetString("SHORT_GENERIC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SMART() As String
            Get
                Return ResourceManager.GetString("SMART", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SMART_ERROR_LOGGING() As String
            Get
                Return ResourceManager.GetString("SMART_ERROR_LOGGING", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SMART_SELF_TEST() As String
            Get
                Return ResourceManager.GetString("SMART_SELF_TEST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property STARTED() As String
            Get
                Return ResourceManager.GetString("STARTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property STATUS() As String
            Get
                Return ResourceManager.GetString("STATUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SUPPORTED() As String
            Get
                Return ResourceManager.GetString("SUPPORTED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LOCKED() As String
            Get
                Return ResourceManager.GetString("LOCKED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UNLOCKED() As String
            Get
                Return ResourceManager.GetString("UNLOCKED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FROZEN() As String
            Get
                Return ResourceManager.GetString("FROZEN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SRS_DRIVE_PASS() As String
            Get
                Return ResourceManager.GetString("SRS_DRIVE_PASS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SRS_DRIVE_FAIL() As String
            Get
                Return ResourceManager.GetString("SRS_DRIVE_FAIL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SRS_RECOVERY_PASS() As String
            Get
                Return ResourceManager.GetString("SRS_RECOVERY_PASS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SRS_RECOVERY_FAIL() As String
            Get
                Return ResourceManager.GetString("SRS_RECOVERY_FAIL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SRS_RECOVERY_PASS_LINK() As String
            Get
                Return ResourceManager.GetString("SRS_RECOVERY_PASS_LINK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SRS_RECOVERY_FAIL_LINK() As String
            Get
                Return ResourceManager.GetString("SRS_RECOVERY_FAIL_LINK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SURVEY() As String
            Get
                Return ResourceManager.GetString("SURVEY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TEST_STATUS() As String
            Get
                Return ResourceManager.GetString("TEST_STATUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TEST_UNAVAILABLE() As String
            Get
                Return ResourceManager.GetString("TEST_UNAVAILABLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TESTING_DRIVE() As String
            Get
                Return ResourceManager.GetString("TESTING_DRIVE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TRUE_YES() As String
            Get
                Return ResourceManager.GetString("TRUE_YES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UNIT_MODEL() As String
            Get
                Return ResourceManager.GetString("UNIT_MODEL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UNIT_SERIAL() As String
            Get
                Return ResourceManager.GetString("UNIT_SERIAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UNKNOWN() As String
            Get
                Return ResourceManager.GetString("UNKNOWN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VENDOR_ID() As String
            Get
                Return ResourceManager.GetString("VENDOR_ID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCAN_ATA() As String
            Get
                Return ResourceManager.GetString("SCAN_ATA", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCAN_USB() As String
            Get
                Return ResourceManager.GetString("SCAN_USB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCAN_SCSI() As String
            Get
                Return ResourceManager.GetString("SCAN_SCSI", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCAN_GENERAL() As String
            Get
                Return ResourceManager.GetString("SCAN_GENERAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARRANTY_CHECK() As String
            Get
                Return ResourceManager.GetString("WARRANTY_CHECK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARRANTY_FAIL_SCSI_ATA_BOTTOM() As String
            Get
                Return ResourceManager.GetString("WARRANTY_FAIL_SCSI_ATA_BOTTOM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARRANTY_FAIL_SCSI_ATA_TOP() As String
            Get
                Return ResourceManager.GetString("WARRANTY_FAIL_SCSI_ATA_TOP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BACKUP_SUGGESTION() As String
            Get
                Return ResourceManager.GetString("BACKUP_SUGGESTION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARRANTY_FAIL_USB_BOTTOM() As String
            Get
                Return ResourceManager.GetString("WARRANTY_FAIL_USB_BOTTOM", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARRANTY_FAIL_USB_TOP() As String
            Get
                Return ResourceManager.GetString("WARRANTY_FAIL_USB_TOP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARRANTY_PASS() As String
            Get
                Return ResourceManager.GetString("WARRANTY_PASS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARRANTY_PASS_CHECKER_EXTERNAL() As String
            Get
                Return ResourceManager.GetString("WARRANTY_PASS_CHECKER_EXTERNAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WARRANTY_PASS_CHECKER_INTERNAL() As String
            Get
                Return ResourceManager.GetString("WARRANTY_PASS_CHECKER_INTERNAL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ERASE_BOOT() As String
            Get
                Return ResourceManager.GetString("ERASE_BOOT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property USB_FULL_DISC_ERASE() As String
            Get
                Return ResourceManager.GetString("USB_FULL_DISC_ERASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PASS_INFO() As String
            Get
                Return ResourceManager.GetString("PASS_INFO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DALVETIA_RECOVERY_SERVICES() As String
            Get
                Return ResourceManager.GetString("DALVETIA_RECOVERY_SERVICES", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DALVETIA_FILE_RECOVERY() As String
            Get
                Return ResourceManager.GetString("DALVETIA_FILE_RECOVERY", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DALVETIA_SECURITY_SOLUTIONS() As String
            Get
                Return ResourceManager.GetString("DALVETIA_SECURITY_SOLUTIONS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FIX_ALL_FAST() As String
            Get
                Return ResourceManager.GetString("FIX_ALL_FAST", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FIX_ALL_LONG() As String
            Get
                Return ResourceManager.GetString("FIX_ALL_LONG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OVERWRITE_ERASE() As String
            Get
                Return ResourceManager.GetString("OVERWRITE_ERASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSD_ENDURANCE() As String
            Get
                Return ResourceManager.GetString("SSD_ENDURANCE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WOLF_SSD_ENDURANCE_36() As String
            Get
                Return ResourceManager.GetString("WOLF_SSD_ENDURANCE_36", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WOLF_SSD_ENDURANCE_73() As String
            Get
                Return ResourceManager.GetString("WOLF_SSD_ENDURANCE_73", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TBW() As String
            Get
                Return ResourceManager.GetString("TBW", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SED_CRYPTO_ERASE() As String
            Get
                Return ResourceManager.GetString("SED_CRYPTO_ERASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DISABLE_SID() As String
            Get
                Return ResourceManager.GetString("DISABLE_SID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IEEE1667ENABLE() As String
            Get
                Return ResourceManager.GetString("IEEE1667ENABLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IEEE1667DISABLE() As String
            Get
                Return ResourceManager.GetString("IEEE1667DISABLE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SANITIZE_ERASE() As String
            Get
                Return ResourceManager.GetString("SANITIZE_ERASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SANITIZE_OVERWRITE() As String
            Get
                Return ResourceManager.GetString("SANITIZE_OVERWRITE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ATA_ENHANCED_SECURITY_ERASE() As String
            Get
                Return ResourceManager.GetString("ATA_ENHANCED_SECURITY_ERASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ATA_SECURITY_ERASE() As String
            Get
                Return ResourceManager.GetString("ATA_SECURITY_ERASE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCTWRITESAME() As String
            Get
                Return ResourceManager.GetString("SCTWRITESAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WRITESAME() As String
            Get
                Return ResourceManager.GetString("WRITESAME", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ISE() As String
            Get
                Return ResourceManager.GetString("ISE", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SED() As String
            Get
                Return ResourceManager.GetString("SED", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ENCRYPTION_SUPPORT() As String
            Get
                Return ResourceManager.GetString("ENCRYPTION_SUPPORT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NVC_CLEAR_NAND() As String
            Get
                Return ResourceManager.GetString("NVC_CLEAR_NAND", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property REPAIR_TOOL_WEB_LINK() As String
            Get
                Return ResourceManager.GetString("REPAIR_TOOL_WEB_LINK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SEATOOLS_ENHANCED_WEB_LINK() As String
            Get
                Return ResourceManager.GetString("SEATOOLS_ENHANCED_WEB_LINK", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
