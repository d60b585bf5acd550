Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "18.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ProductsManager.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property _Interface() As String
            Get
                Return ResourceManager.GetString("Interface", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property About() As String
            Get
                Return ResourceManager.GetString("About", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AcceptRandomID() As String
            Get
                Return ResourceManager.GetString("AcceptRandomID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AddTemplateDescriptionQuestion() As String
            Get
                Return ResourceManager.GetString("AddTemplateDescriptionQuestion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AIDClassic() As String
            Get
                Return ResourceManager.GetString("AIDClassic", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Any() As String
            Get
                Return ResourceManager.GetString("Any", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ApplicationID() As String
            Get
                Return ResourceManager.GetString("ApplicationID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ApplicationKey() As String
            Get
                Return ResourceManager.GetString("ApplicationKey", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BackcolorX() As String
            Get
                Return ResourceManager.GetString("BackcolorX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode() As String
            Get
                Return ResourceManager.GetString("Barcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BarcodeHeader() As String
            Get
                Return ResourceManager.GetString("BarcodeHeader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BaudRate() As String
            Get
                Return ResourceManager.GetString("BaudRate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BaudRateHelp() As String
            Get
                Return ResourceManager.GetString("BaudRateHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BCDText() As String
            Get
                Return ResourceManager.GetString("BCDText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BeepOnIDOSDP() As String
            Get
                Return ResourceManager.GetString("BeepOnIDOSDP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Binary() As String
            Get
                Return ResourceManager.GetString("Binary", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BinaryData() As String
            Get
                Return ResourceManager.GetString("BinaryData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEAccessOptions() As String
            Get
                Return ResourceManager.GetString("BLEAccessOptions", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLECard() As String
            Get
                Return ResourceManager.GetString("BLECard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEFirmwareUpdateInfo() As String
            Get
                Return ResourceManager.GetString("BLEFirmwareUpdateInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEHandsFree() As String
            Get
                Return ResourceManager.GetString("BLEHandsFree", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEInit() As String
            Get
                Return ResourceManager.GetString("BLEInit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEMaxDistance() As String
            Get
                Return ResourceManager.GetString("BLEMaxDistance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEModule() As String
            Get
                Return ResourceManager.GetString("BLEModule", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEPairHelp() As String
            Get
                Return ResourceManager.GetString("BLEPairHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEPower() As String
            Get
                Return ResourceManager.GetString("BLEPower", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLERemote() As String
            Get
                Return ResourceManager.GetString("BLERemote", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEReset() As String
            Get
                Return ResourceManager.GetString("BLEReset", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEResetDone() As String
            Get
                Return ResourceManager.GetString("BLEResetDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLESiteID() As String
            Get
                Return ResourceManager.GetString("BLESiteID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLETapTap() As String
            Get
                Return ResourceManager.GetString("BLETapTap", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BLEUpdateHelp() As String
            Get
                Return ResourceManager.GetString("BLEUpdateHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Block() As String
            Get
                Return ResourceManager.GetString("Block", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Blue() As String
            Get
                Return ResourceManager.GetString("Blue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BuzzerActiveLevel() As String
            Get
                Return ResourceManager.GetString("BuzzerActiveLevel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BuzzerEnabled() As String
            Get
                Return ResourceManager.GetString("BuzzerEnabled", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property BuzzerLevel1() As String
            Get
                Return ResourceManager.GetString("BuzzerLevel1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property bytes() As String
            Get
                Return ResourceManager.GetString("bytes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CancelIfNoMAD() As String
            Get
                Return ResourceManager.GetString("CancelIfNoMAD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardCreated() As String
            Get
                Return ResourceManager.GetString("CardCreated", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardDataReport() As String
            Get
                Return ResourceManager.GetString("CardDataReport", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardDataSettings() As String
            Get
                Return ResourceManager.GetString("CardDataSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardErased() As String
            Get
                Return ResourceManager.GetString("CardErased", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardHeader() As String
            Get
                Return ResourceManager.GetString("CardHeader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardIDDec() As String
            Get
                Return ResourceManager.GetString("CardIDDec", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardIDHex() As String
            Get
                Return ResourceManager.GetString("CardIDHex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardTypeWrong() As String
            Get
                Return ResourceManager.GetString("CardTypeWrong", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CardWiegand() As String
            Get
                Return ResourceManager.GetString("CardWiegand", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChangeReaderConfigPassword() As String
            Get
                Return ResourceManager.GetString("ChangeReaderConfigPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChangeReaderPassword() As String
            Get
                Return ResourceManager.GetString("ChangeReaderPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Characters() As String
            Get
                Return ResourceManager.GetString("Characters", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CheckNoPANSendCSN() As String
            Get
                Return ResourceManager.GetString("CheckNoPANSendCSN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChecksoftwareUpdate() As String
            Get
                Return ResourceManager.GetString("ChecksoftwareUpdate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Clock() As String
            Get
                Return ResourceManager.GetString("Clock", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Commands() As String
            Get
                Return ResourceManager.GetString("Commands", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Common() As String
            Get
                Return ResourceManager.GetString("Common", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Company() As String
            Get
                Return ResourceManager.GetString("Company", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CompanyWeb() As String
            Get
                Return ResourceManager.GetString("CompanyWeb", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Concept() As String
            Get
                Return ResourceManager.GetString("Concept", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConfigLoaded() As String
            Get
                Return ResourceManager.GetString("ConfigLoaded", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CONFIGURATION() As String
            Get
                Return ResourceManager.GetString("CONFIGURATION", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConfigurationImported() As String
            Get
                Return ResourceManager.GetString("ConfigurationImported", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConfigureBarcodeModule() As String
            Get
                Return ResourceManager.GetString("ConfigureBarcodeModule", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConfigureDevice() As String
            Get
                Return ResourceManager.GetString("ConfigureDevice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConfigureQRModuleInfo() As String
            Get
                Return ResourceManager.GetString("ConfigureQRModuleInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConfigureQRQuestion() As String
            Get
                Return ResourceManager.GetString("ConfigureQRQuestion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConfirmPasswordNomatch() As String
            Get
                Return ResourceManager.GetString("ConfirmPasswordNomatch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConnectCanceled() As String
            Get
                Return ResourceManager.GetString("ConnectCanceled", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConnectToReader() As String
            Get
                Return ResourceManager.GetString("ConnectToReader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ContinueX() As String
            Get
                Return ResourceManager.GetString("ContinueX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ConvertMifare7to4() As String
            Get
                Return ResourceManager.GetString("ConvertMifare7to4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreateConfigurationCard() As String
            Get
                Return ResourceManager.GetString("CreateConfigurationCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CreateSNFile() As String
            Get
                Return ResourceManager.GetString("CreateSNFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Credentials() As String
            Get
                Return ResourceManager.GetString("Credentials", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Credit() As String
            Get
                Return ResourceManager.GetString("Credit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CSN() As String
            Get
                Return ResourceManager.GetString("CSN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CSNNoEncryption() As String
            Get
                Return ResourceManager.GetString("CSNNoEncryption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CurrentFirmware() As String
            Get
                Return ResourceManager.GetString("CurrentFirmware", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CustomEncryption() As String
            Get
                Return ResourceManager.GetString("CustomEncryption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CustomEncryptionDecoding() As String
            Get
                Return ResourceManager.GetString("CustomEncryptionDecoding", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CustomEncryptionDESFire() As String
            Get
                Return ResourceManager.GetString("CustomEncryptionDESFire", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CustomEncryptionEV3() As String
            Get
                Return ResourceManager.GetString("CustomEncryptionEV3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CustomNoLoad() As String
            Get
                Return ResourceManager.GetString("CustomNoLoad", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CustomRS485() As String
            Get
                Return ResourceManager.GetString("CustomRS485", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property CutExtraBits() As String
            Get
                Return ResourceManager.GetString("CutExtraBits", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DataBlock() As String
            Get
                Return ResourceManager.GetString("DataBlock", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DataEncryption() As String
            Get
                Return ResourceManager.GetString("DataEncryption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DataMode() As String
            Get
                Return ResourceManager.GetString("DataMode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DecimalText() As String
            Get
                Return ResourceManager.GetString("DecimalText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DecimalX() As String
            Get
                Return ResourceManager.GetString("DecimalX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DedicatedClient0() As String
            Get
                Return ResourceManager.GetString("DedicatedClient0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DefaultMessage() As String
            Get
                Return ResourceManager.GetString("DefaultMessage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DefaultsLoaded() As String
            Get
                Return ResourceManager.GetString("DefaultsLoaded", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeleteDesfireApplicationFromCard() As String
            Get
                Return ResourceManager.GetString("DeleteDesfireApplicationFromCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeleteTemplate() As String
            Get
                Return ResourceManager.GetString("DeleteTemplate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Design() As String
            Get
                Return ResourceManager.GetString("Design", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DesktopReaderNotFound() As String
            Get
                Return ResourceManager.GetString("DesktopReaderNotFound", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Device() As String
            Get
                Return ResourceManager.GetString("Device", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeviceAddress() As String
            Get
                Return ResourceManager.GetString("DeviceAddress", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeviceConnected() As String
            Get
                Return ResourceManager.GetString("DeviceConnected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DeviceNotConnected() As String
            Get
                Return ResourceManager.GetString("DeviceNotConnected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Disabled() As String
            Get
                Return ResourceManager.GetString("Disabled", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Disconnect() As String
            Get
                Return ResourceManager.GetString("Disconnect", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Disconnected() As String
            Get
                Return ResourceManager.GetString("Disconnected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DisplayID() As String
            Get
                Return ResourceManager.GetString("DisplayID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DisplayName() As String
            Get
                Return ResourceManager.GetString("DisplayName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DisplayTime() As String
            Get
                Return ResourceManager.GetString("DisplayTime", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DivDataShort() As String
            Get
                Return ResourceManager.GetString("DivDataShort", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DiversificationData() As String
            Get
                Return ResourceManager.GetString("DiversificationData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DoNotChange() As String
            Get
                Return ResourceManager.GetString("DoNotChange", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property DoNotInsertSiteCode() As String
            Get
                Return ResourceManager.GetString("DoNotInsertSiteCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Download() As String
            Get
                Return ResourceManager.GetString("Download", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnableDESFireCustomEncryption() As String
            Get
                Return ResourceManager.GetString("EnableDESFireCustomEncryption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnableKeyboard() As String
            Get
                Return ResourceManager.GetString("EnableKeyboard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnableMifareClassicCustomEncryption() As String
            Get
                Return ResourceManager.GetString("EnableMifareClassicCustomEncryption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnableX() As String
            Get
                Return ResourceManager.GetString("EnableX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Enciphered() As String
            Get
                Return ResourceManager.GetString("Enciphered", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EncryptCustomCard() As String
            Get
                Return ResourceManager.GetString("EncryptCustomCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Encrypted() As String
            Get
                Return ResourceManager.GetString("Encrypted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EncryptedMode() As String
            Get
                Return ResourceManager.GetString("EncryptedMode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EncryptionLoadedReader() As String
            Get
                Return ResourceManager.GetString("EncryptionLoadedReader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EncryptionParametersTitle() As String
            Get
                Return ResourceManager.GetString("EncryptionParametersTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnterFilePassword1() As String
            Get
                Return ResourceManager.GetString("EnterFilePassword1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnterFilePassword2() As String
            Get
                Return ResourceManager.GetString("EnterFilePassword2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EnterTemplateDescription() As String
            Get
                Return ResourceManager.GetString("EnterTemplateDescription", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrorCreatingDesfireFile() As String
            Get
                Return ResourceManager.GetString("ErrorCreatingDesfireFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrorInResponse() As String
            Get
                Return ResourceManager.GetString("ErrorInResponse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ErrorWritingToDesfireFile() As String
            Get
                Return ResourceManager.GetString("ErrorWritingToDesfireFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property EventX() As String
            Get
                Return ResourceManager.GetString("EventX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ExceptionRised() As String
            Get
                Return ResourceManager.GetString("ExceptionRised", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ExportConfig() As String
            Get
                Return ResourceManager.GetString("ExportConfig", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ExportOK() As String
            Get
                Return ResourceManager.GetString("ExportOK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fail() As String
            Get
                Return ResourceManager.GetString("Fail", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FileID() As String
            Get
                Return ResourceManager.GetString("FileID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fingerprint() As String
            Get
                Return ResourceManager.GetString("Fingerprint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Firmware() As String
            Get
                Return ResourceManager.GetString("Firmware", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FirmwareDoneNotResetted() As String
            Get
                Return ResourceManager.GetString("FirmwareDoneNotResetted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FirmwareUpdateCanceled() As String
            Get
                Return ResourceManager.GetString("FirmwareUpdateCanceled", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FirmwareUpdateManual() As String
            Get
                Return ResourceManager.GetString("FirmwareUpdateManual", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FirmwareUpgradeDone() As String
            Get
                Return ResourceManager.GetString("FirmwareUpgradeDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FirmwareUpgradeFailed() As String
            Get
                Return ResourceManager.GetString("FirmwareUpgradeFailed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FirmwareUpgradeWarning() As String
            Get
                Return ResourceManager.GetString("FirmwareUpgradeWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FirstKeystroke() As String
            Get
                Return ResourceManager.GetString("FirstKeystroke", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FistKeystrikeAfter() As String
            Get
                Return ResourceManager.GetString("FistKeystrikeAfter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FontSize() As String
            Get
                Return ResourceManager.GetString("FontSize", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormatCardWarning() As String
            Get
                Return ResourceManager.GetString("FormatCardWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FormatCode() As String
            Get
                Return ResourceManager.GetString("FormatCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Frequency() As String
            Get
                Return ResourceManager.GetString("Frequency", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmCardDetailsUSB_btnClose_Text() As String
            Get
                Return ResourceManager.GetString("frmCardDetailsUSB_btnClose_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmCardDetailsUSB_btnFormat_Text() As String
            Get
                Return ResourceManager.GetString("frmCardDetailsUSB_btnFormat_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmCardDetailsUSB_lblCardType_Text() As String
            Get
                Return ResourceManager.GetString("frmCardDetailsUSB_lblCardType_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmChangeOperatorPassword_Label2_Text() As String
            Get
                Return ResourceManager.GetString("frmChangeOperatorPassword_Label2_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmChangeOperatorPassword_Label3_Text() As String
            Get
                Return ResourceManager.GetString("frmChangeOperatorPassword_Label3_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmLeaves_btnClear_Text() As String
            Get
                Return ResourceManager.GetString("frmLeaves_btnClear_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmLogin_btnCancel_Text() As String
            Get
                Return ResourceManager.GetString("frmLogin_btnCancel_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmLogin_PasswordLabel_Text() As String
            Get
                Return ResourceManager.GetString("frmLogin_PasswordLabel_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmMailSettings_btnSave_Text() As String
            Get
                Return ResourceManager.GetString("frmMailSettings_btnSave_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmMain_mnuLayout_Hardware_Text() As String
            Get
                Return ResourceManager.GetString("frmMain_mnuLayout_Hardware_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmMain_tsmiControllerSetTime_Text() As String
            Get
                Return ResourceManager.GetString("frmMain_tsmiControllerSetTime_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmMain_tsmiReader_Firmware_Update_Text() As String
            Get
                Return ResourceManager.GetString("frmMain_tsmiReader_Firmware_Update_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmMapSetup_lblImage_Text() As String
            Get
                Return ResourceManager.GetString("frmMapSetup_lblImage_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmPortal_Label4_Text() As String
            Get
                Return ResourceManager.GetString("frmPortal_Label4_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmReader_Label8_Text() As String
            Get
                Return ResourceManager.GetString("frmReader_Label8_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmReader_lblBacklight_Text() As String
            Get
                Return ResourceManager.GetString("frmReader_lblBacklight_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property frmTasks_lblLanguage_Text() As String
            Get
                Return ResourceManager.GetString("frmTasks_lblLanguage_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FromCard() As String
            Get
                Return ResourceManager.GetString("FromCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FromQR() As String
            Get
                Return ResourceManager.GetString("FromQR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FullPower() As String
            Get
                Return ResourceManager.GetString("FullPower", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GetBLEConfig() As String
            Get
                Return ResourceManager.GetString("GetBLEConfig", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GetBLEConfigIngo() As String
            Get
                Return ResourceManager.GetString("GetBLEConfigIngo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GetCardID() As String
            Get
                Return ResourceManager.GetString("GetCardID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GetFirmwareVersion() As String
            Get
                Return ResourceManager.GetString("GetFirmwareVersion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property GetInfo() As String
            Get
                Return ResourceManager.GetString("GetInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Green() As String
            Get
                Return ResourceManager.GetString("Green", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Group() As String
            Get
                Return ResourceManager.GetString("Group", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HexadecimalText() As String
            Get
                Return ResourceManager.GetString("HexadecimalText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hexlower() As String
            Get
                Return ResourceManager.GetString("Hexlower", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HEXUPPER() As String
            Get
                Return ResourceManager.GetString("HEXUPPER", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hide() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hide", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IDBitCount() As String
            Get
                Return ResourceManager.GetString("IDBitCount", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IDData() As String
            Get
                Return ResourceManager.GetString("IDData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IDFormat() As String
            Get
                Return ResourceManager.GetString("IDFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IDLengthBytes() As String
            Get
                Return ResourceManager.GetString("IDLengthBytes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IDTextLength() As String
            Get
                Return ResourceManager.GetString("IDTextLength", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property imgAbout() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgAbout", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgde", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgDesktopReader_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgDesktopReader_40() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_40", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgDesktopReader_41() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_41", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgDesktopReader_42() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDesktopReader_42", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgDownloadCloud() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgDownloadCloud", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imges() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imges", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgExit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgExit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgfr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgfr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgHelp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgHelp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgnl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgnl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgpt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgpt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property imgUpdateSoftware() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("imgUpdateSoftware", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ImportConfig() As String
            Get
                Return ResourceManager.GetString("ImportConfig", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ImportThisSettings() As String
            Get
                Return ResourceManager.GetString("ImportThisSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IncorrectPassword() As String
            Get
                Return ResourceManager.GetString("IncorrectPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property IncorrectProductCode() As String
            Get
                Return ResourceManager.GetString("IncorrectProductCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InsertPINSiteCode() As String
            Get
                Return ResourceManager.GetString("InsertPINSiteCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InsertXbits() As String
            Get
                Return ResourceManager.GetString("InsertXbits", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Inside() As String
            Get
                Return ResourceManager.GetString("Inside", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property InterfaceX() As String
            Get
                Return ResourceManager.GetString("InterfaceX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Keyboard() As String
            Get
                Return ResourceManager.GetString("Keyboard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KeyboardWiegand() As String
            Get
                Return ResourceManager.GetString("KeyboardWiegand", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KeyBurst() As String
            Get
                Return ResourceManager.GetString("KeyBurst", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KeyNumber() As String
            Get
                Return ResourceManager.GetString("KeyNumber", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KeypadDataSettings() As String
            Get
                Return ResourceManager.GetString("KeypadDataSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KeyType() As String
            Get
                Return ResourceManager.GetString("KeyType", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LEDActiveLevel() As String
            Get
                Return ResourceManager.GetString("LEDActiveLevel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LEDControl() As String
            Get
                Return ResourceManager.GetString("LEDControl", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Left() As String
            Get
                Return ResourceManager.GetString("Left", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Length() As String
            Get
                Return ResourceManager.GetString("Length", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LoadCinfigFile() As String
            Get
                Return ResourceManager.GetString("LoadCinfigFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LoadConfigReader() As String
            Get
                Return ResourceManager.GetString("LoadConfigReader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LoadDefaults() As String
            Get
                Return ResourceManager.GetString("LoadDefaults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LoadDesign() As String
            Get
                Return ResourceManager.GetString("LoadDesign", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LoadImageFile() As String
            Get
                Return ResourceManager.GetString("LoadImageFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property LowPower() As String
            Get
                Return ResourceManager.GetString("LowPower", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Management() As String
            Get
                Return ResourceManager.GetString("Management", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Manuals() As String
            Get
                Return ResourceManager.GetString("Manuals", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Maximum() As String
            Get
                Return ResourceManager.GetString("Maximum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MediumPower() As String
            Get
                Return ResourceManager.GetString("MediumPower", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Message() As String
            Get
                Return ResourceManager.GetString("Message", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Messages() As String
            Get
                Return ResourceManager.GetString("Messages", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MessageText() As String
            Get
                Return ResourceManager.GetString("MessageText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Method() As String
            Get
                Return ResourceManager.GetString("Method", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mifare7to4() As String
            Get
                Return ResourceManager.GetString("Mifare7to4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mifare7to4Help() As String
            Get
                Return ResourceManager.GetString("Mifare7to4Help", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MifareClassicKey() As String
            Get
                Return ResourceManager.GetString("MifareClassicKey", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MifareMode() As String
            Get
                Return ResourceManager.GetString("MifareMode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MifareSecurity() As String
            Get
                Return ResourceManager.GetString("MifareSecurity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MobileIDProvider() As String
            Get
                Return ResourceManager.GetString("MobileIDProvider", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Model() As String
            Get
                Return ResourceManager.GetString("Model", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NewPassword6char() As String
            Get
                Return ResourceManager.GetString("NewPassword6char", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NewVersionAvailable() As String
            Get
                Return ResourceManager.GetString("NewVersionAvailable", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoLimit() As String
            Get
                Return ResourceManager.GetString("NoLimit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property None() As String
            Get
                Return ResourceManager.GetString("None", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NoResponseDevice() As String
            Get
                Return ResourceManager.GetString("NoResponseDevice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NotDetected() As String
            Get
                Return ResourceManager.GetString("NotDetected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Offset() As String
            Get
                Return ResourceManager.GetString("Offset", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OffsetX() As String
            Get
                Return ResourceManager.GetString("OffsetX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OneWire() As String
            Get
                Return ResourceManager.GetString("OneWire", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Open() As String
            Get
                Return ResourceManager.GetString("Open", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OSDPConfigHelp() As String
            Get
                Return ResourceManager.GetString("OSDPConfigHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OverwriteTemplate() As String
            Get
                Return ResourceManager.GetString("OverwriteTemplate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Padding() As String
            Get
                Return ResourceManager.GetString("Padding", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PANFormat0() As String
            Get
                Return ResourceManager.GetString("PANFormat0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PANFormat1() As String
            Get
                Return ResourceManager.GetString("PANFormat1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PANFormat2() As String
            Get
                Return ResourceManager.GetString("PANFormat2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PANFormat3() As String
            Get
                Return ResourceManager.GetString("PANFormat3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PANOutputFormat() As String
            Get
                Return ResourceManager.GetString("PANOutputFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Password6char() As String
            Get
                Return ResourceManager.GetString("Password6char", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PasswordChanged() As String
            Get
                Return ResourceManager.GetString("PasswordChanged", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PasswordHelp() As String
            Get
                Return ResourceManager.GetString("PasswordHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PasswordIsReseted() As String
            Get
                Return ResourceManager.GetString("PasswordIsReseted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PasswordValid() As String
            Get
                Return ResourceManager.GetString("PasswordValid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PasswordWarning() As String
            Get
                Return ResourceManager.GetString("PasswordWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PaymentCard() As String
            Get
                Return ResourceManager.GetString("PaymentCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PhoneNFCProtocol() As String
            Get
                Return ResourceManager.GetString("PhoneNFCProtocol", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PINHeader() As String
            Get
                Return ResourceManager.GetString("PINHeader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PINLength() As String
            Get
                Return ResourceManager.GetString("PINLength", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PINSiteCode() As String
            Get
                Return ResourceManager.GetString("PINSiteCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PleaseWait() As String
            Get
                Return ResourceManager.GetString("PleaseWait", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ProductCode() As String
            Get
                Return ResourceManager.GetString("ProductCode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Protocol125() As String
            Get
                Return ResourceManager.GetString("Protocol125", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Protocol135() As String
            Get
                Return ResourceManager.GetString("Protocol135", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QRConfigDone() As String
            Get
                Return ResourceManager.GetString("QRConfigDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QRKey() As String
            Get
                Return ResourceManager.GetString("QRKey", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QRLengthToolTip() As String
            Get
                Return ResourceManager.GetString("QRLengthToolTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QRModeInfo() As String
            Get
                Return ResourceManager.GetString("QRModeInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QROffsetToolTip() As String
            Get
                Return ResourceManager.GetString("QROffsetToolTip", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QRWiegandOutput() As String
            Get
                Return ResourceManager.GetString("QRWiegandOutput", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReadConfigFromReader() As String
            Get
                Return ResourceManager.GetString("ReadConfigFromReader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReadDirection() As String
            Get
                Return ResourceManager.GetString("ReadDirection", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReaderBLEName() As String
            Get
                Return ResourceManager.GetString("ReaderBLEName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReaderConfigurationPassword() As String
            Get
                Return ResourceManager.GetString("ReaderConfigurationPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReaderDetected() As String
            Get
                Return ResourceManager.GetString("ReaderDetected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReaderIsConfigured() As String
            Get
                Return ResourceManager.GetString("ReaderIsConfigured", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReaderNotDetected() As String
            Get
                Return ResourceManager.GetString("ReaderNotDetected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReadToTheEnd() As String
            Get
                Return ResourceManager.GetString("ReadToTheEnd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReconnectReader() As String
            Get
                Return ResourceManager.GetString("ReconnectReader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Red() As String
            Get
                Return ResourceManager.GetString("Red", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Reject4ByteCards() As String
            Get
                Return ResourceManager.GetString("Reject4ByteCards", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Reject7ByteCards() As String
            Get
                Return ResourceManager.GetString("Reject7ByteCards", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RejectConfigCard() As String
            Get
                Return ResourceManager.GetString("RejectConfigCard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RemoveFrom() As String
            Get
                Return ResourceManager.GetString("RemoveFrom", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RemoveFromPANDigits() As String
            Get
                Return ResourceManager.GetString("RemoveFromPANDigits", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property repDate() As String
            Get
                Return ResourceManager.GetString("repDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property repReader() As String
            Get
                Return ResourceManager.GetString("repReader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ResetBLEInfo() As String
            Get
                Return ResourceManager.GetString("ResetBLEInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ResetBLEQuestion() As String
            Get
                Return ResourceManager.GetString("ResetBLEQuestion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ResetPassword() As String
            Get
                Return ResourceManager.GetString("ResetPassword", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ResetPower() As String
            Get
                Return ResourceManager.GetString("ResetPower", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RestartApp() As String
            Get
                Return ResourceManager.GetString("RestartApp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReverseAIDBytes() As String
            Get
                Return ResourceManager.GetString("ReverseAIDBytes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReverseIDBytes() As String
            Get
                Return ResourceManager.GetString("ReverseIDBytes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReverseIDBytes32() As String
            Get
                Return ResourceManager.GetString("ReverseIDBytes32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReverseIDBytesNot32() As String
            Get
                Return ResourceManager.GetString("ReverseIDBytesNot32", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReverseMobileIDBytes() As String
            Get
                Return ResourceManager.GetString("ReverseMobileIDBytes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReversePAN() As String
            Get
                Return ResourceManager.GetString("ReversePAN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RevisionHistory() As String
            Get
                Return ResourceManager.GetString("RevisionHistory", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Right() As String
            Get
                Return ResourceManager.GetString("Right", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveDesign() As String
            Get
                Return ResourceManager.GetString("SaveDesign", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCBKAlwaysValid() As String
            Get
                Return ResourceManager.GetString("SCBKAlwaysValid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SCBKHelp() As String
            Get
                Return ResourceManager.GetString("SCBKHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SecondKeystroke() As String
            Get
                Return ResourceManager.GetString("SecondKeystroke", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SecondKeystrokeAfter() As String
            Get
                Return ResourceManager.GetString("SecondKeystrokeAfter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Seconds() As String
            Get
                Return ResourceManager.GetString("Seconds", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SecurityLevel() As String
            Get
                Return ResourceManager.GetString("SecurityLevel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectFirmwareversion() As String
            Get
                Return ResourceManager.GetString("SelectFirmwareversion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectTemplate() As String
            Get
                Return ResourceManager.GetString("SelectTemplate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SendImage() As String
            Get
                Return ResourceManager.GetString("SendImage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SendQRRawData() As String
            Get
                Return ResourceManager.GetString("SendQRRawData", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SendResetKey() As String
            Get
                Return ResourceManager.GetString("SendResetKey", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SendText() As String
            Get
                Return ResourceManager.GetString("SendText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SetCounter() As String
            Get
                Return ResourceManager.GetString("SetCounter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SetOSDPDefaults() As String
            Get
                Return ResourceManager.GetString("SetOSDPDefaults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SetWiegandDefaults() As String
            Get
                Return ResourceManager.GetString("SetWiegandDefaults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SetWS4Defaults() As String
            Get
                Return ResourceManager.GetString("SetWS4Defaults", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Show() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Show", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Signalisation() As String
            Get
                Return ResourceManager.GetString("Signalisation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSCPEnterFullUserKey() As String
            Get
                Return ResourceManager.GetString("SSCPEnterFullUserKey", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSCPResetUserKeyQuestion() As String
            Get
                Return ResourceManager.GetString("SSCPResetUserKeyQuestion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSCPSetDefaultKey() As String
            Get
                Return ResourceManager.GetString("SSCPSetDefaultKey", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSCPSetKeyInfo() As String
            Get
                Return ResourceManager.GetString("SSCPSetKeyInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSCPSetUserKey() As String
            Get
                Return ResourceManager.GetString("SSCPSetUserKey", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSCPSetUserKeyQuestion() As String
            Get
                Return ResourceManager.GetString("SSCPSetUserKeyQuestion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSCPUserKey() As String
            Get
                Return ResourceManager.GetString("SSCPUserKey", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SSCPUserKeyConfigDone() As String
            Get
                Return ResourceManager.GetString("SSCPUserKeyConfigDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StartKeyboard() As String
            Get
                Return ResourceManager.GetString("StartKeyboard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StopKeyboard() As String
            Get
                Return ResourceManager.GetString("StopKeyboard", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StripTrailingBits() As String
            Get
                Return ResourceManager.GetString("StripTrailingBits", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Symbology() As String
            Get
                Return ResourceManager.GetString("Symbology", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TamperCountInfo() As String
            Get
                Return ResourceManager.GetString("TamperCountInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TamperCounts() As String
            Get
                Return ResourceManager.GetString("TamperCounts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TamperInfo() As String
            Get
                Return ResourceManager.GetString("TamperInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TamperSensitivity() As String
            Get
                Return ResourceManager.GetString("TamperSensitivity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TemplateDeleted() As String
            Get
                Return ResourceManager.GetString("TemplateDeleted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TemplateExists() As String
            Get
                Return ResourceManager.GetString("TemplateExists", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TemplateLoaded() As String
            Get
                Return ResourceManager.GetString("TemplateLoaded", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TemplateSaved() As String
            Get
                Return ResourceManager.GetString("TemplateSaved", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TerminationByte() As String
            Get
                Return ResourceManager.GetString("TerminationByte", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Test() As String
            Get
                Return ResourceManager.GetString("Test", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TextColor() As String
            Get
                Return ResourceManager.GetString("TextColor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TextX() As String
            Get
                Return ResourceManager.GetString("TextX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TooManyWrongPasswords() As String
            Get
                Return ResourceManager.GetString("TooManyWrongPasswords", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransparentBackground() As String
            Get
                Return ResourceManager.GetString("TransparentBackground", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TwoWire() As String
            Get
                Return ResourceManager.GetString("TwoWire", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UnplugPlugUSB() As String
            Get
                Return ResourceManager.GetString("UnplugPlugUSB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Update() As String
            Get
                Return ResourceManager.GetString("Update", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UpdateFinished() As String
            Get
                Return ResourceManager.GetString("UpdateFinished", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UpdateFirmare() As String
            Get
                Return ResourceManager.GetString("UpdateFirmare", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UpdateReaderByUSB() As String
            Get
                Return ResourceManager.GetString("UpdateReaderByUSB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UseCSNIfNoEnsryption() As String
            Get
                Return ResourceManager.GetString("UseCSNIfNoEnsryption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UsedCredit() As String
            Get
                Return ResourceManager.GetString("UsedCredit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UseDESFire() As String
            Get
                Return ResourceManager.GetString("UseDESFire", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UseFreeVC() As String
            Get
                Return ResourceManager.GetString("UseFreeVC", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property UseNumericKeypad() As String
            Get
                Return ResourceManager.GetString("UseNumericKeypad", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VariablePIN() As String
            Get
                Return ResourceManager.GetString("VariablePIN", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VendorID() As String
            Get
                Return ResourceManager.GetString("VendorID", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Version() As String
            Get
                Return ResourceManager.GetString("Version", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WaitForBeep() As String
            Get
                Return ResourceManager.GetString("WaitForBeep", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property WriteTACodes() As String
            Get
                Return ResourceManager.GetString("WriteTACodes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property XSecure() As String
            Get
                Return ResourceManager.GetString("XSecure", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
