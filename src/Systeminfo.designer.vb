Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.frSysteminfo = New Controls1.Frame()
        Me.dfLanguage = New Controls1.DataField()
        Me.lbLanguage = New Controls1.Label()
        Me.dfAdmin = New Controls1.DataField()
        Me.lbAdmin = New Controls1.Label()
        Me.dfOperationSystemInstallationDate = New Controls1.DataField()
        Me.lbOperationSystemInstallationDate = New Controls1.Label()
        Me.dfOperationSystem = New Controls1.DataField()
        Me.lbOperationSystem = New Controls1.Label()
        Me.dfPCName = New Controls1.DataField()
        Me.dfPCUser = New Controls1.DataField()
        Me.lbPcName = New Controls1.Label()
        Me.lbPCUser = New Controls1.Label()
        Me.frNetwork = New Controls1.Frame()
        Me.lbWorkgroup = New Controls1.Label()
        Me.dfFirewall = New Controls1.DataField()
        Me.lbFirewall = New Controls1.Label()
        Me.cbActiveNetwork = New Controls1.CheckBox()
        Me.coNAIPAddress = New Controls1.ComboBox()
        Me.lbNAIPAddress = New Controls1.Label()
        Me.lbActiveNetwork = New Controls1.Label()
        Me.coNAMACAddress = New Controls1.ComboBox()
        Me.lbNAMACAddress = New Controls1.Label()
        Me.coNAAdapterType = New Controls1.ComboBox()
        Me.lbNAAdapterType = New Controls1.Label()
        Me.coNAManufacturer = New Controls1.ComboBox()
        Me.lbNAManufacturer = New Controls1.Label()
        Me.coNAProductName = New Controls1.ComboBox()
        Me.lbNAProductName = New Controls1.Label()
        Me.dfDomain = New Controls1.DataField()
        Me.lbDomain = New Controls1.Label()
        Me.dfNetworkSend6 = New Controls1.DataField()
        Me.dfNetworkReceived6 = New Controls1.DataField()
        Me.dfNetworkSent = New Controls1.DataField()
        Me.lbNetworkSentTcp4 = New Controls1.Label()
        Me.dfNetworkReceived = New Controls1.DataField()
        Me.lbNetworkReceivedTcp4 = New Controls1.Label()
        Me.frEnergy = New Controls1.Frame()
        Me.lbBatteryChargeStatus = New Controls1.Label()
        Me.dfBatteryChargeStatus = New Controls1.DataField()
        Me.dfBatteryLifeRemaining = New Controls1.DataField()
        Me.lbBatteryLifeRemaining = New Controls1.Label()
        Me.dfBatteryFullLifetime = New Controls1.DataField()
        Me.lbBatteryFullLifetime = New Controls1.Label()
        Me.lbStat = New Controls1.Label()
        Me.prbStat = New System.Windows.Forms.ProgressBar()
        Me.dfPowerLineStatus = New Controls1.DataField()
        Me.lbPowerLineStatus = New Controls1.Label()
        Me.dtTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lbDrives = New Controls1.Label()
        Me.coDrives = New Controls1.ComboBox()
        Me.lbOpticalDrives = New Controls1.Label()
        Me.coOpticalDrives = New Controls1.ComboBox()
        Me.lbSerialPorts = New Controls1.Label()
        Me.lbParallelPorts = New Controls1.Label()
        Me.coSerialPorts = New Controls1.ComboBox()
        Me.coParallelPorts = New Controls1.ComboBox()
        Me.tbMain = New System.Windows.Forms.TabControl()
        Me.tpGenerally = New System.Windows.Forms.TabPage()
        Me.frMyProgram = New Controls1.Frame()
        Me.lbProgrammDate = New Controls1.Label()
        Me.dfModus = New Controls1.DataField()
        Me.lbModus = New Controls1.Label()
        Me.dfApplicationPath = New Controls1.DataField()
        Me.lbApplicationPath = New Controls1.Label()
        Me.lbProgramm = New Controls1.Label()
        Me.dfApplicationName = New Controls1.DataField()
        Me.lbApplicationName = New Controls1.Label()
        Me.dfProgrammDate = New Controls1.DataField()
        Me.dfProgramm = New Controls1.DataField()
        Me.frFrameworks = New Controls1.Frame()
        Me.dfFramework = New Controls1.DataField()
        Me.lbFramework = New Controls1.Label()
        Me.coJava = New Controls1.ComboBox()
        Me.lbJava = New Controls1.Label()
        Me.coNet = New Controls1.ComboBox()
        Me.lbNet = New Controls1.Label()
        Me.frPrograms = New Controls1.Frame()
        Me.lbEMail = New Controls1.Label()
        Me.dfEMail = New Controls1.DataField()
        Me.dfZip = New Controls1.DataField()
        Me.lbZip = New Controls1.Label()
        Me.lbBrowser = New Controls1.Label()
        Me.dfBrowser = New Controls1.DataField()
        Me.dfInstaller = New Controls1.DataField()
        Me.lbInstaller = New Controls1.Label()
        Me.dfWordNew = New Controls1.DataField()
        Me.lbWordNew = New Controls1.Label()
        Me.dfOO = New Controls1.DataField()
        Me.lbOO = New Controls1.Label()
        Me.dfWord = New Controls1.DataField()
        Me.lbWord = New Controls1.Label()
        Me.dfPdf = New Controls1.DataField()
        Me.lbPdf = New Controls1.Label()
        Me.tpHardware = New System.Windows.Forms.TabPage()
        Me.frHardware = New Controls1.Frame()
        Me.dfFreePageFile = New Controls1.DataField()
        Me.lbFreePageFile = New Controls1.Label()
        Me.lbPageFile = New Controls1.Label()
        Me.dfPageFile = New Controls1.DataField()
        Me.dfFreeVirtualRam = New Controls1.DataField()
        Me.lbFreeVirtualRam = New Controls1.Label()
        Me.lbVirtualRam = New Controls1.Label()
        Me.dfVirtualRam = New Controls1.DataField()
        Me.dfFreeRam = New Controls1.DataField()
        Me.lbFreeRam = New Controls1.Label()
        Me.lbRam = New Controls1.Label()
        Me.dfRam = New Controls1.DataField()
        Me.lbBiosID = New Controls1.Label()
        Me.dfBiosID = New Controls1.DataField()
        Me.lbBiosReleaseDate = New Controls1.Label()
        Me.lbPCManufacturer = New Controls1.Label()
        Me.dfBiosReleaseDate = New Controls1.DataField()
        Me.dfPCManufacturer = New Controls1.DataField()
        Me.lbBiosVersion = New Controls1.Label()
        Me.dfPCModel = New Controls1.DataField()
        Me.dfBiosVersion = New Controls1.DataField()
        Me.lbPCModel = New Controls1.Label()
        Me.lbBiosManufacturer = New Controls1.Label()
        Me.dfManufacturer = New Controls1.DataField()
        Me.dfBiosManufacturer = New Controls1.DataField()
        Me.lbManufacturer = New Controls1.Label()
        Me.lbBiosName = New Controls1.Label()
        Me.dfBiosName = New Controls1.DataField()
        Me.frPorts = New Controls1.Frame()
        Me.cbIsMouseWeel = New Controls1.CheckBox()
        Me.lbIsMouseWeel = New Controls1.Label()
        Me.frCpu = New Controls1.Frame()
        Me.dfHTCpu = New Controls1.DataField()
        Me.lbHTCpu = New Controls1.Label()
        Me.dfRealCPU = New Controls1.DataField()
        Me.lbRealCPU = New Controls1.Label()
        Me.lbCPUCoreCount = New Controls1.Label()
        Me.dfCPUCoreCount = New Controls1.DataField()
        Me.lbCPUCount = New Controls1.Label()
        Me.coSocketDesignation = New Controls1.ComboBox()
        Me.dfCPUCount = New Controls1.DataField()
        Me.lbSocketDesignation = New Controls1.Label()
        Me.coCurrentClockSpeed = New Controls1.ComboBox()
        Me.lbCurrentClockSpeed = New Controls1.Label()
        Me.coMaxClockSpeed = New Controls1.ComboBox()
        Me.lbMaxClockSpeed = New Controls1.Label()
        Me.coProcessorId = New Controls1.ComboBox()
        Me.lbProcessorId = New Controls1.Label()
        Me.coProcessorManufacturer = New Controls1.ComboBox()
        Me.lbProcessorManufacturer = New Controls1.Label()
        Me.coProcessorDescription = New Controls1.ComboBox()
        Me.lbProcessorDescription = New Controls1.Label()
        Me.coProcessorName = New Controls1.ComboBox()
        Me.lbProcessorName = New Controls1.Label()
        Me.tpGraphic = New System.Windows.Forms.TabPage()
        Me.frMonitor = New Controls1.Frame()
        Me.lbZoom = New Controls1.Label()
        Me.dfZoom = New Controls1.DataField()
        Me.dfMode = New Controls1.DataField()
        Me.lbMode = New Controls1.Label()
        Me.lbDesktop = New Controls1.Label()
        Me.coDesktop = New Controls1.ComboBox()
        Me.lbFontCount = New Controls1.Label()
        Me.dfFontCount = New Controls1.DataField()
        Me.lbFonts = New Controls1.Label()
        Me.coFonts = New Controls1.ComboBox()
        Me.cbGlass = New Controls1.CheckBox()
        Me.lbGlass = New Controls1.Label()
        Me.dfPixelPerYLogicalInch = New Controls1.DataField()
        Me.lbPixelPerYLogicalInch = New Controls1.Label()
        Me.dfPixelPerXLogicalInch = New Controls1.DataField()
        Me.lbPixelPerXLogicalInch = New Controls1.Label()
        Me.dfMonitorManufacturer = New Controls1.DataField()
        Me.lbMonitorManufacturer = New Controls1.Label()
        Me.dfMonitorType = New Controls1.DataField()
        Me.lbMonitorType = New Controls1.Label()
        Me.dfMonitorDescription = New Controls1.DataField()
        Me.lbMonitorDescription = New Controls1.Label()
        Me.dfDisplayFormat = New Controls1.DataField()
        Me.lbDisplayFormat = New Controls1.Label()
        Me.lbVideoMode = New Controls1.Label()
        Me.dfVideoMode = New Controls1.DataField()
        Me.cbWidthscreen = New Controls1.CheckBox()
        Me.lbWidthscreen = New Controls1.Label()
        Me.cbEffects = New Controls1.CheckBox()
        Me.lbEffects = New Controls1.Label()
        Me.cbFont = New Controls1.CheckBox()
        Me.lbFont = New Controls1.Label()
        Me.cbHighContrast = New Controls1.CheckBox()
        Me.lbHighContrast = New Controls1.Label()
        Me.dfVirtual = New Controls1.DataField()
        Me.lbVirtual = New Controls1.Label()
        Me.dfMonitorCount = New Controls1.DataField()
        Me.lbMonitorCount = New Controls1.Label()
        Me.frGpu = New Controls1.Frame()
        Me.coSettings = New Controls1.ComboBox()
        Me.lbSettings = New Controls1.Label()
        Me.dfMaxRefresh = New Controls1.DataField()
        Me.lbMaxRefresh = New Controls1.Label()
        Me.dfMinRefresh = New Controls1.DataField()
        Me.lbMinRefresh = New Controls1.Label()
        Me.dfCurrentRefresh = New Controls1.DataField()
        Me.lbCurrentRefresh = New Controls1.Label()
        Me.coName = New Controls1.ComboBox()
        Me.dfAdapterDACType1 = New Controls1.DataField()
        Me.lbAdapterDACType1 = New Controls1.Label()
        Me.dfVideoProcessor1 = New Controls1.DataField()
        Me.lbVideoProcessor1 = New Controls1.Label()
        Me.dfVideoArchitecture1 = New Controls1.DataField()
        Me.lbVideoArchitecture1 = New Controls1.Label()
        Me.dfVideoModeDescription1 = New Controls1.DataField()
        Me.lbVideoModeDescription1 = New Controls1.Label()
        Me.dfVideoMemoryType1 = New Controls1.DataField()
        Me.lbVideoMemoryType1 = New Controls1.Label()
        Me.dfAdapterRAM1 = New Controls1.DataField()
        Me.lbAdapterRAM1 = New Controls1.Label()
        Me.dfDriverDate1 = New Controls1.DataField()
        Me.lbDriverDate1 = New Controls1.Label()
        Me.dfDriverVersion1 = New Controls1.DataField()
        Me.lbDriverVersion1 = New Controls1.Label()
        Me.dfAdapterCompatibility1 = New Controls1.DataField()
        Me.lbAdapterCompatibility1 = New Controls1.Label()
        Me.lbName1 = New Controls1.Label()
        Me.tpInternet = New System.Windows.Forms.TabPage()
        Me.frNetworkInterface = New Controls1.Frame()
        Me.dfNetworkAdapterMaxReceived2 = New Controls1.DataField()
        Me.lbNetworkAdapterReceived2 = New Controls1.Label()
        Me.dfNetworkAdapterMaxSent2 = New Controls1.DataField()
        Me.lbNetworkAdapterMaxReceived2 = New Controls1.Label()
        Me.lbNetworkAdapterSent2 = New Controls1.Label()
        Me.lbNetworkAdapterMaxSent2 = New Controls1.Label()
        Me.dfNetworkAdapterReceived2 = New Controls1.DataField()
        Me.dfNetworkAdapterSent2 = New Controls1.DataField()
        Me.dfNetworkAdapterSentErrors = New Controls1.DataField()
        Me.lbNetworkAdapterReceivedErrors = New Controls1.Label()
        Me.dfNetworkAdapterReceivedErrors = New Controls1.DataField()
        Me.lbNetworkAdapterSentErrors = New Controls1.Label()
        Me.dfNetworkAdapterCurrentBandwidthPercent = New Controls1.DataField()
        Me.lbNetworkAdapterCurrentBandwidthPercent = New Controls1.Label()
        Me.dfNetworkAdapterCurrentBandwidth = New Controls1.DataField()
        Me.lbNetworkAdapterCurrentBandwidth = New Controls1.Label()
        Me.dfNetworkAdapterReceived = New Controls1.DataField()
        Me.dfNetworkAdapterSent = New Controls1.DataField()
        Me.lbNetworkAdapterReceived = New Controls1.Label()
        Me.lbNetworkAdapterSent = New Controls1.Label()
        Me.coNetworkAdapter = New Controls1.ComboBox()
        Me.dfNetworkAdapter = New Controls1.Label()
        Me.dfNetworkAdapterMaxReceived = New Controls1.DataField()
        Me.dfNetworkAdapterMaxSent = New Controls1.DataField()
        Me.lbNetworkAdapterMaxReceived = New Controls1.Label()
        Me.lbNetworkAdapterMaxSent = New Controls1.Label()
        Me.frNetworkTcp6 = New Controls1.Frame()
        Me.dfNetworkMaxRetransmittedTcp6 = New Controls1.DataField()
        Me.lbNetworkRetransmittedTcp6 = New Controls1.Label()
        Me.lbNetworkMaxRetransmittedTcp6 = New Controls1.Label()
        Me.dfNetworkRetransmittedTcp6 = New Controls1.DataField()
        Me.dfNetworkMaxReceived6 = New Controls1.DataField()
        Me.lbNetworkReceivedTcp6 = New Controls1.Label()
        Me.dfNetworkMaxSend6 = New Controls1.DataField()
        Me.lbNetworkMaxReceived6 = New Controls1.Label()
        Me.lbNetworkSentTcp6 = New Controls1.Label()
        Me.lbNetworkMaxSentTcp6 = New Controls1.Label()
        Me.frNetworkTcp4 = New Controls1.Frame()
        Me.dfNetworkMaxRetransmittedTcp4 = New Controls1.DataField()
        Me.lbNetworkMaxRetransmittedTcp4 = New Controls1.Label()
        Me.dfNetworkRetransmittedTcp4 = New Controls1.DataField()
        Me.lbNetworkRetransmittedTcp4 = New Controls1.Label()
        Me.dfNetworkMaxReceived = New Controls1.DataField()
        Me.dfNetworkMaxSent = New Controls1.DataField()
        Me.lbNetworkMaxReceivedTcp4 = New Controls1.Label()
        Me.lbNetworkMaxSentTcp4 = New Controls1.Label()
        Me.frInternet = New Controls1.Frame()
        Me.lbIp6 = New Controls1.Label()
        Me.dfIp6 = New Controls1.DataField()
        Me.dfIp4 = New Controls1.DataField()
        Me.lbIP = New Controls1.Label()
        Me.cbInternet = New Controls1.CheckBox()
        Me.dfInternetConnectionType = New Controls1.DataField()
        Me.lbInternetConnetionTyp = New Controls1.Label()
        Me.lbInternet = New Controls1.Label()
        Me.tpPrinter = New System.Windows.Forms.TabPage()
        Me.frPrinterPaperSetting = New Controls1.Frame()
        Me.panPrinterSettingsColor = New System.Windows.Forms.Panel()
        Me.rbPrinterSettingsColorNo = New Controls1.RadioButton()
        Me.rbPrinterSettingsColorYes = New Controls1.RadioButton()
        Me.panPrinterSettingsDublex = New System.Windows.Forms.Panel()
        Me.rbPrinterSettingsDublexNo = New Controls1.RadioButton()
        Me.rbPrinterSettingsDublexYes = New Controls1.RadioButton()
        Me.frPrinterSettingsPaper = New Controls1.Frame()
        Me.dfPrinterSettingsPaperSizes = New Controls1.DataField()
        Me.lbPrinterSettingsPaperSizes = New Controls1.Label()
        Me.lbPrinterSettingsPaperSource = New Controls1.Label()
        Me.dfPrinterSettingsPaperSource = New Controls1.DataField()
        Me.frPrinterSettingsMargins = New Controls1.Frame()
        Me.dfPrinterSettingsMarginsRight = New Controls1.DataField()
        Me.lbPrinterSettingsMarginsLeft = New Controls1.Label()
        Me.dfPrinterSettingsMarginsBottom = New Controls1.DataField()
        Me.lbPrinterSettingsMarginsRight = New Controls1.Label()
        Me.lbPrinterSettingsMarginsTop = New Controls1.Label()
        Me.lbPrinterSettingsMarginsBottom = New Controls1.Label()
        Me.dfPrinterSettingsMarginsLeft = New Controls1.DataField()
        Me.dfPrinterSettingsMarginsTop = New Controls1.DataField()
        Me.frPrinterSettingsLandscape = New Controls1.Frame()
        Me.rbPrinterSettingsLandscape1 = New Controls1.RadioButton()
        Me.rbPrinterSettingsLandscape2 = New Controls1.RadioButton()
        Me.dfPrinterSettingsResolution = New Controls1.DataField()
        Me.lbPrinterSettingsResolution = New Controls1.Label()
        Me.lbPrinterSettingsColor = New Controls1.Label()
        Me.lbPrinterSettingsDublex = New Controls1.Label()
        Me.frPrintOptions = New Controls1.Frame()
        Me.panPrinterColor = New System.Windows.Forms.Panel()
        Me.rbPrinterColorNo = New Controls1.RadioButton()
        Me.rbPrinterColorYes = New Controls1.RadioButton()
        Me.panPrinterDublex = New System.Windows.Forms.Panel()
        Me.rbPrinterDublexNo = New Controls1.RadioButton()
        Me.rbPrinterDublexYes = New Controls1.RadioButton()
        Me.coPrinterPaperSource = New Controls1.ComboBox()
        Me.lbPrinterPaperSource = New Controls1.Label()
        Me.coPrinterResolutions = New Controls1.ComboBox()
        Me.lbPrinterResolutions = New Controls1.Label()
        Me.coPrinterPaperSizes = New Controls1.ComboBox()
        Me.lbPrinterPaperSizes = New Controls1.Label()
        Me.dfPrinterMaxCopies = New Controls1.DataField()
        Me.lbMaxCopies = New Controls1.Label()
        Me.dfPrinterLandscapeAngle = New Controls1.DataField()
        Me.lbPrinterLandscapeAngle = New Controls1.Label()
        Me.lbPrinterColor = New Controls1.Label()
        Me.lbPrinterDublex = New Controls1.Label()
        Me.frPrinterStat = New Controls1.Frame()
        Me.dfPrinterConnection = New Controls1.DataField()
        Me.lbPrinterConnection = New Controls1.Label()
        Me.dfPrinterToner = New Controls1.DataField()
        Me.lbPrinterToner = New Controls1.Label()
        Me.dfPrinterPaper = New Controls1.DataField()
        Me.lbPrinterPaper = New Controls1.Label()
        Me.dfExtendedDetectedErrorState = New Controls1.DataField()
        Me.lbExtendedDetectedErrorState = New Controls1.Label()
        Me.dfExtendedPrinterStatus = New Controls1.DataField()
        Me.lbExtendedPrinterStatus = New Controls1.Label()
        Me.dfPrinterWorkOffline = New Controls1.DataField()
        Me.lbPrinterWorkOffline = New Controls1.Label()
        Me.frPrinter = New Controls1.Frame()
        Me.dfDefaultPrinter = New Controls1.DataField()
        Me.lbDefaultPrinter = New Controls1.Label()
        Me.coPrinter = New Controls1.ComboBox()
        Me.lbPrinter = New Controls1.Label()
        Me.tpCulture = New System.Windows.Forms.TabPage()
        Me.frCalendar = New Controls1.Frame()
        Me.dfCEra = New Controls1.DataField()
        Me.lbCEra = New Controls1.Label()
        Me.dfCAActualDate = New Controls1.DataField()
        Me.lbCAActualDate = New Controls1.Label()
        Me.dfCACalendarType = New Controls1.DataField()
        Me.lbCACalendarType = New Controls1.Label()
        Me.dfCACalendar = New Controls1.DataField()
        Me.lbCACalendar = New Controls1.Label()
        Me.dfCActualDate = New Controls1.DataField()
        Me.lbCActualDate = New Controls1.Label()
        Me.dfCFirstWeekday = New Controls1.DataField()
        Me.lbCFirstWeekday = New Controls1.Label()
        Me.dfCWeek = New Controls1.DataField()
        Me.lbCWeek = New Controls1.Label()
        Me.dfCMonth = New Controls1.DataField()
        Me.lbCMonth = New Controls1.Label()
        Me.dfCCalendarType = New Controls1.DataField()
        Me.lbCCalendarType = New Controls1.Label()
        Me.dfCCalendarName = New Controls1.DataField()
        Me.lbCCalendarName = New Controls1.Label()
        Me.dfCDate = New Controls1.DataField()
        Me.dfCTime = New Controls1.DataField()
        Me.lbCDate = New Controls1.Label()
        Me.lbCTime = New Controls1.Label()
        Me.frCulture = New Controls1.Frame()
        Me.dfTimeZone = New Controls1.DataField()
        Me.lbTimezone = New Controls1.Label()
        Me.cbRightToLeft = New Controls1.CheckBox()
        Me.lbRightToLeft = New Controls1.Label()
        Me.coCInstalled = New Controls1.ComboBox()
        Me.lbCInstalled = New Controls1.Label()
        Me.dfCodePage = New Controls1.DataField()
        Me.lbCodePage = New Controls1.Label()
        Me.cbMetric = New Controls1.CheckBox()
        Me.lbMetric = New Controls1.Label()
        Me.dfCSeparator = New Controls1.DataField()
        Me.dfCDecimalSeparator = New Controls1.DataField()
        Me.lbCSeparator = New Controls1.Label()
        Me.lbCDecimalSeparator = New Controls1.Label()
        Me.dfCCurrencyName = New Controls1.DataField()
        Me.dfCCurrency = New Controls1.DataField()
        Me.lbCCurrencyName = New Controls1.Label()
        Me.lbCCurrency = New Controls1.Label()
        Me.dfCCultureShortName = New Controls1.DataField()
        Me.lbCCultureShortName = New Controls1.Label()
        Me.dfCCultureID = New Controls1.DataField()
        Me.lbCCultureID = New Controls1.Label()
        Me.dfCName = New Controls1.DataField()
        Me.dfCEnglishName = New Controls1.DataField()
        Me.lbCName = New Controls1.Label()
        Me.lbCEnglishName = New Controls1.Label()
        Me.tpDatabase = New System.Windows.Forms.TabPage()
        Me.frDatabaseUser = New Controls1.Frame()
        Me.dfDatabaseConnection = New Controls1.DataField()
        Me.dfDatabaseUser = New Controls1.DataField()
        Me.lbDatabaseConnection = New Controls1.Label()
        Me.lbDatabaseUser = New Controls1.Label()
        Me.frDatabase = New Controls1.Frame()
        Me.coDatabase = New Controls1.ComboBox()
        Me.lbDatabaseDriver = New Controls1.Label()
        Me.coDSN = New Controls1.ComboBox()
        Me.lbDSN = New Controls1.Label()
        Me.frActualDatabase = New Controls1.Frame()
        Me.lbDatabaseServer = New Controls1.Label()
        Me.dfDatabaseServer = New Controls1.DataField()
        Me.cbDatabaseRam = New Controls1.CheckBox()
        Me.lbDatabaseRam = New Controls1.Label()
        Me.cbDatabaseLocal = New Controls1.CheckBox()
        Me.lbDatabaseLocal = New Controls1.Label()
        Me.cbDatabaseUsb = New Controls1.CheckBox()
        Me.lbDatabaseUsb = New Controls1.Label()
        Me.cbDatabaseNetworkDrive = New Controls1.CheckBox()
        Me.lbDatabaseNetworkDrive = New Controls1.Label()
        Me.coDatabaseViews = New Controls1.ComboBox()
        Me.lbDatabaseViews = New Controls1.Label()
        Me.coDatabaseTables = New Controls1.ComboBox()
        Me.lbDatabaseTables = New Controls1.Label()
        Me.dfDatabaseViewsCount = New Controls1.DataField()
        Me.lbDatabaseTableCount = New Controls1.Label()
        Me.lbDatabaseViewsCount = New Controls1.Label()
        Me.dfDatabaseTableCount = New Controls1.DataField()
        Me.dfDatabaseLogCreateDate = New Controls1.DataField()
        Me.lbDatabaseLogSize = New Controls1.Label()
        Me.lbDatabaseLogCreateDate = New Controls1.Label()
        Me.dfDatabaseLogSize = New Controls1.DataField()
        Me.dfDatabaseCreateDate = New Controls1.DataField()
        Me.lbDatabaseSize = New Controls1.Label()
        Me.lbDatabaseCreateDate = New Controls1.Label()
        Me.dfDatabaseSize = New Controls1.DataField()
        Me.dfDatabaseLogFile = New Controls1.DataField()
        Me.lbDatabaseLog = New Controls1.Label()
        Me.cbODBC = New Controls1.CheckBox()
        Me.lbODBC = New Controls1.Label()
        Me.cbNetProvider = New Controls1.CheckBox()
        Me.lbNetProvider = New Controls1.Label()
        Me.dfDataSource = New Controls1.DataField()
        Me.lbDataSource = New Controls1.Label()
        Me.lbDatabaseName = New Controls1.Label()
        Me.dfDatabaseName = New Controls1.DataField()
        Me.dfDatabaseType = New Controls1.DataField()
        Me.lbDatabase = New Controls1.Label()
        Me.dfDatabase = New Controls1.DataField()
        Me.lbDatabaseType = New Controls1.Label()
        Me.tpApplication = New System.Windows.Forms.TabPage()
        Me.frApplication = New Controls1.Frame()
        Me.pbHandle = New Controls1.PushButton()
        Me.pbThreads = New Controls1.PushButton()
        Me.pbModules = New Controls1.PushButton()
        Me.coHandle = New Controls1.ComboBox()
        Me.coThreads = New Controls1.ComboBox()
        Me.coModules = New Controls1.ComboBox()
        Me.dfUserProcessorTime = New Controls1.DataField()
        Me.lbUserProcessorTime = New Controls1.Label()
        Me.cbPriorityBoostEnabled = New Controls1.CheckBox()
        Me.lbPriorityBoostEnabled = New Controls1.Label()
        Me.dfPriorityClass = New Controls1.DataField()
        Me.lbPriorityClass = New Controls1.Label()
        Me.dfSessionId = New Controls1.DataField()
        Me.lbSessionId = New Controls1.Label()
        Me.lbId = New Controls1.Label()
        Me.dfId = New Controls1.DataField()
        Me.dfHandleCount = New Controls1.DataField()
        Me.lbHandleCount = New Controls1.Label()
        Me.dfThreads = New Controls1.DataField()
        Me.dfTotalProcessorTime = New Controls1.DataField()
        Me.lbThreads = New Controls1.Label()
        Me.lbTotalProcessorTime = New Controls1.Label()
        Me.dfProcessName = New Controls1.DataField()
        Me.lbStartTime = New Controls1.Label()
        Me.lbProcessName = New Controls1.Label()
        Me.dfStartTime = New Controls1.DataField()
        Me.dfModules = New Controls1.DataField()
        Me.lbModules = New Controls1.Label()
        Me.frMemory = New Controls1.Frame()
        Me.dfMaxWorkingSet = New Controls1.DataField()
        Me.lbMaxWorkingSet = New Controls1.Label()
        Me.dfPrivateMemorySize = New Controls1.DataField()
        Me.lbPrivateMemorySize = New Controls1.Label()
        Me.dfPagedMemorySizeMax = New Controls1.DataField()
        Me.lbPagedMemorySizeMax = New Controls1.Label()
        Me.dfVirtualMemorySizeMax = New Controls1.DataField()
        Me.lbVirtualMemorySizeMax = New Controls1.Label()
        Me.dfWorkingSetMax = New Controls1.DataField()
        Me.lbWorkingSetMax = New Controls1.Label()
        Me.dfWorkingSetMin = New Controls1.DataField()
        Me.lbWorkingSetMin = New Controls1.Label()
        Me.dfPagedSystemMemorySize = New Controls1.DataField()
        Me.lbPagedSystemMemorySize = New Controls1.Label()
        Me.dfPagedMemorySize = New Controls1.DataField()
        Me.lbPagedMemorySize = New Controls1.Label()
        Me.dfNonpagedSystemMemorySize = New Controls1.DataField()
        Me.lbNonpagedSystemMemorySize = New Controls1.Label()
        Me.dfWorkingSet = New Controls1.DataField()
        Me.lbWorkingSet = New Controls1.Label()
        Me.dfVirtualMemorySize = New Controls1.DataField()
        Me.lbVirtualMemorySize = New Controls1.Label()
        Me.frGC = New Controls1.Frame()
        Me.dfFinalizationPendingCount = New Controls1.DataField()
        Me.lbFinalizationPendingCount = New Controls1.Label()
        Me.dfPromotedBytes = New Controls1.DataField()
        Me.lbPromotedBytes = New Controls1.Label()
        Me.dfFragmentedBytes = New Controls1.DataField()
        Me.lbFragmentedBytes = New Controls1.Label()
        Me.dfHeapSizeBytes = New Controls1.DataField()
        Me.lbHeapSizeBytes = New Controls1.Label()
        Me.dfCountGen2 = New Controls1.DataField()
        Me.lbCountGen2 = New Controls1.Label()
        Me.dfCountGen1 = New Controls1.DataField()
        Me.lbCountGen1 = New Controls1.Label()
        Me.dfCountGen0 = New Controls1.DataField()
        Me.lbCountGen0 = New Controls1.Label()
        Me.dfMaxGeneration = New Controls1.DataField()
        Me.lbMaxGeneration = New Controls1.Label()
        Me.dfTotalMemory = New Controls1.DataField()
        Me.lbTotalMemory = New Controls1.Label()
        Me.dtTimer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ttStat = New System.Windows.Forms.ToolTip(Me.components)
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog()
        Me.msMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExtras = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScreenshot = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.bgwIp = New System.ComponentModel.BackgroundWorker()
        Me.bgwGenerally = New System.ComponentModel.BackgroundWorker()
        Me.bgwHardware = New System.ComponentModel.BackgroundWorker()
        Me.bgwGrapic = New System.ComponentModel.BackgroundWorker()
        Me.bgwNetwork = New System.ComponentModel.BackgroundWorker()
        Me.bgwCulture = New System.ComponentModel.BackgroundWorker()
        Me.bgwUpdate = New System.ComponentModel.BackgroundWorker()
        Me.bgwPrinter = New System.ComponentModel.BackgroundWorker()
        Me.dtTimer3 = New System.Windows.Forms.Timer(Me.components)
        Me.bgwDatabase = New System.ComponentModel.BackgroundWorker()
        Me.dtTimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.frSysteminfo.SuspendLayout()
        Me.frNetwork.SuspendLayout()
        Me.frEnergy.SuspendLayout()
        Me.tbMain.SuspendLayout()
        Me.tpGenerally.SuspendLayout()
        Me.frMyProgram.SuspendLayout()
        Me.frFrameworks.SuspendLayout()
        Me.frPrograms.SuspendLayout()
        Me.tpHardware.SuspendLayout()
        Me.frHardware.SuspendLayout()
        Me.frPorts.SuspendLayout()
        Me.frCpu.SuspendLayout()
        Me.tpGraphic.SuspendLayout()
        Me.frMonitor.SuspendLayout()
        Me.frGpu.SuspendLayout()
        Me.tpInternet.SuspendLayout()
        Me.frNetworkInterface.SuspendLayout()
        Me.frNetworkTcp6.SuspendLayout()
        Me.frNetworkTcp4.SuspendLayout()
        Me.frInternet.SuspendLayout()
        Me.tpPrinter.SuspendLayout()
        Me.frPrinterPaperSetting.SuspendLayout()
        Me.panPrinterSettingsColor.SuspendLayout()
        Me.panPrinterSettingsDublex.SuspendLayout()
        Me.frPrinterSettingsPaper.SuspendLayout()
        Me.frPrinterSettingsMargins.SuspendLayout()
        Me.frPrinterSettingsLandscape.SuspendLayout()
        Me.frPrintOptions.SuspendLayout()
        Me.panPrinterColor.SuspendLayout()
        Me.panPrinterDublex.SuspendLayout()
        Me.frPrinterStat.SuspendLayout()
        Me.frPrinter.SuspendLayout()
        Me.tpCulture.SuspendLayout()
        Me.frCalendar.SuspendLayout()
        Me.frCulture.SuspendLayout()
        Me.tpDatabase.SuspendLayout()
        Me.frDatabaseUser.SuspendLayout()
        Me.frDatabase.SuspendLayout()
        Me.frActualDatabase.SuspendLayout()
        Me.tpApplication.SuspendLayout()
        Me.frApplication.SuspendLayout()
        Me.frMemory.SuspendLayout()
        Me.frGC.SuspendLayout()
        Me.msMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'frSysteminfo
        '
        Me.frSysteminfo.Controls.Add(Me.dfLanguage)
        Me.frSysteminfo.Controls.Add(Me.lbLanguage)
        Me.frSysteminfo.Controls.Add(Me.dfAdmin)
        Me.frSysteminfo.Controls.Add(Me.lbAdmin)
        Me.frSysteminfo.Controls.Add(Me.dfOperationSystemInstallationDate)
        Me.frSysteminfo.Controls.Add(Me.lbOperationSystemInstallationDate)
        Me.frSysteminfo.Controls.Add(Me.dfOperationSystem)
        Me.frSysteminfo.Controls.Add(Me.lbOperationSystem)
        Me.frSysteminfo.Controls.Add(Me.dfPCName)
        Me.frSysteminfo.Controls.Add(Me.dfPCUser)
        Me.frSysteminfo.Controls.Add(Me.lbPcName)
        Me.frSysteminfo.Controls.Add(Me.lbPCUser)
        Me.frSysteminfo.Editable = False
        Me.frSysteminfo.FitToGrid = False
        Me.frSysteminfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSysteminfo.FixLanguage = False
        Me.frSysteminfo.Glass = False
        Me.frSysteminfo.Location = New System.Drawing.Point(6, 7)
        Me.frSysteminfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSysteminfo.Mark = False
        Me.frSysteminfo.Name = "frSysteminfo"
        Me.frSysteminfo.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSysteminfo.ReducedEditable = False
        Me.frSysteminfo.Root = False
        Me.frSysteminfo.Size = New System.Drawing.Size(980, 128)
        Me.frSysteminfo.TabIndex = 0
        Me.frSysteminfo.TabStop = False
        Me.frSysteminfo.Text = "Betriebssystem"
        Me.frSysteminfo.TextOnlyEditable = False
        Me.frSysteminfo.TranslateDeleteQuestion = ""
        '
        'dfLanguage
        '
        Me.dfLanguage.AutoTime = False
        Me.dfLanguage.BackColor = System.Drawing.SystemColors.Control
        Me.dfLanguage.Code = Nothing
        Me.dfLanguage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLanguage.DataFieldType = Controls1.DataField.eFieldType.cString
        Me.dfLanguage.Editable = False
        Me.dfLanguage.ErrorProvider = True
        Me.dfLanguage.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfLanguage.FitToGrid = False
        Me.dfLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLanguage.FixLanguage = False
        Me.dfLanguage.Format = ""
        Me.dfLanguage.HelpKeyword = Nothing
        Me.dfLanguage.HelpNamespace = Nothing
        Me.dfLanguage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLanguage.HelpString = Nothing
        Me.dfLanguage.Location = New System.Drawing.Point(155, 87)
        Me.dfLanguage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfLanguage.Mark = False
        Me.dfLanguage.Mask = ""
        Me.dfLanguage.MaxValue = 0.0R
        Me.dfLanguage.MinValue = 0.0R
        Me.dfLanguage.Name = "dfLanguage"
        Me.dfLanguage.OldName = ""
        Me.dfLanguage.PrimaryKey = False
        Me.dfLanguage.PrimaryKeyIndex = 0
        Me.dfLanguage.ReadOnly = True
        Me.dfLanguage.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfLanguage.ReadOnlyField = True
        Me.dfLanguage.ReducedEditable = False
        Me.dfLanguage.ShowHelp = False
        Me.dfLanguage.Size = New System.Drawing.Size(322, 23)
        Me.dfLanguage.SubMask = ""
        Me.dfLanguage.TabIndex = 5
        Me.dfLanguage.TabStop = False
        Me.dfLanguage.TextOnlyEditable = False
        Me.dfLanguage.ToolTipText = ""
        Me.dfLanguage.Valence = 0
        Me.dfLanguage.Value = ""
        '
        'lbLanguage
        '
        Me.lbLanguage.Editable = False
        Me.lbLanguage.FitToGrid = False
        Me.lbLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLanguage.FixLanguage = False
        Me.lbLanguage.Glass = False
        Me.lbLanguage.Heading = False
        Me.lbLanguage.HelpKeyword = Nothing
        Me.lbLanguage.HelpNamespace = Nothing
        Me.lbLanguage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLanguage.HelpString = Nothing
        Me.lbLanguage.Location = New System.Drawing.Point(7, 90)
        Me.lbLanguage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbLanguage.Mark = False
        Me.lbLanguage.Name = "lbLanguage"
        Me.lbLanguage.ReducedEditable = False
        Me.lbLanguage.ShowHelp = False
        Me.lbLanguage.Size = New System.Drawing.Size(115, 18)
        Me.lbLanguage.TabIndex = 4
        Me.lbLanguage.Text = "Sprache"
        Me.lbLanguage.TextOnlyEditable = False
        '
        'dfAdmin
        '
        Me.dfAdmin.AutoTime = False
        Me.dfAdmin.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdmin.Code = Nothing
        Me.dfAdmin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdmin.DataFieldType = Controls1.DataField.eFieldType.cString
        Me.dfAdmin.Editable = False
        Me.dfAdmin.ErrorProvider = True
        Me.dfAdmin.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfAdmin.FitToGrid = False
        Me.dfAdmin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdmin.FixLanguage = False
        Me.dfAdmin.Format = ""
        Me.dfAdmin.HelpKeyword = Nothing
        Me.dfAdmin.HelpNamespace = Nothing
        Me.dfAdmin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdmin.HelpString = Nothing
        Me.dfAdmin.Location = New System.Drawing.Point(650, 87)
        Me.dfAdmin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdmin.Mark = False
        Me.dfAdmin.Mask = ""
        Me.dfAdmin.MaxValue = 0.0R
        Me.dfAdmin.MinValue = 0.0R
        Me.dfAdmin.Name = "dfAdmin"
        Me.dfAdmin.OldName = ""
        Me.dfAdmin.PrimaryKey = False
        Me.dfAdmin.PrimaryKeyIndex = 0
        Me.dfAdmin.ReadOnly = True
        Me.dfAdmin.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdmin.ReadOnlyField = True
        Me.dfAdmin.ReducedEditable = False
        Me.dfAdmin.ShowHelp = False
        Me.dfAdmin.Size = New System.Drawing.Size(322, 23)
        Me.dfAdmin.SubMask = ""
        Me.dfAdmin.TabIndex = 11
        Me.dfAdmin.TabStop = False
        Me.dfAdmin.TextOnlyEditable = False
        Me.dfAdmin.ToolTipText = ""
        Me.dfAdmin.Valence = 0
        Me.dfAdmin.Value = ""
        '
        'lbAdmin
        '
        Me.lbAdmin.Editable = False
        Me.lbAdmin.FitToGrid = False
        Me.lbAdmin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdmin.FixLanguage = False
        Me.lbAdmin.Glass = False
        Me.lbAdmin.Heading = False
        Me.lbAdmin.HelpKeyword = Nothing
        Me.lbAdmin.HelpNamespace = Nothing
        Me.lbAdmin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdmin.HelpString = Nothing
        Me.lbAdmin.Location = New System.Drawing.Point(499, 90)
        Me.lbAdmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAdmin.Mark = False
        Me.lbAdmin.Name = "lbAdmin"
        Me.lbAdmin.ReducedEditable = False
        Me.lbAdmin.ShowHelp = False
        Me.lbAdmin.Size = New System.Drawing.Size(144, 18)
        Me.lbAdmin.TabIndex = 10
        Me.lbAdmin.Text = "Benutzerkontotyp"
        Me.lbAdmin.TextOnlyEditable = False
        '
        'dfOperationSystemInstallationDate
        '
        Me.dfOperationSystemInstallationDate.AutoTime = False
        Me.dfOperationSystemInstallationDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfOperationSystemInstallationDate.Code = Nothing
        Me.dfOperationSystemInstallationDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfOperationSystemInstallationDate.DataFieldType = Controls1.DataField.eFieldType.cString
        Me.dfOperationSystemInstallationDate.Editable = False
        Me.dfOperationSystemInstallationDate.ErrorProvider = True
        Me.dfOperationSystemInstallationDate.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfOperationSystemInstallationDate.FitToGrid = False
        Me.dfOperationSystemInstallationDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfOperationSystemInstallationDate.FixLanguage = False
        Me.dfOperationSystemInstallationDate.Format = ""
        Me.dfOperationSystemInstallationDate.HelpKeyword = Nothing
        Me.dfOperationSystemInstallationDate.HelpNamespace = Nothing
        Me.dfOperationSystemInstallationDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfOperationSystemInstallationDate.HelpString = Nothing
        Me.dfOperationSystemInstallationDate.Location = New System.Drawing.Point(650, 27)
        Me.dfOperationSystemInstallationDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfOperationSystemInstallationDate.Mark = False
        Me.dfOperationSystemInstallationDate.Mask = ""
        Me.dfOperationSystemInstallationDate.MaxValue = 0.0R
        Me.dfOperationSystemInstallationDate.MinValue = 0.0R
        Me.dfOperationSystemInstallationDate.Name = "dfOperationSystemInstallationDate"
        Me.dfOperationSystemInstallationDate.OldName = ""
        Me.dfOperationSystemInstallationDate.PrimaryKey = False
        Me.dfOperationSystemInstallationDate.PrimaryKeyIndex = 0
        Me.dfOperationSystemInstallationDate.ReadOnly = True
        Me.dfOperationSystemInstallationDate.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfOperationSystemInstallationDate.ReadOnlyField = True
        Me.dfOperationSystemInstallationDate.ReducedEditable = False
        Me.dfOperationSystemInstallationDate.ShowHelp = False
        Me.dfOperationSystemInstallationDate.Size = New System.Drawing.Size(322, 23)
        Me.dfOperationSystemInstallationDate.SubMask = ""
        Me.dfOperationSystemInstallationDate.TabIndex = 7
        Me.dfOperationSystemInstallationDate.TabStop = False
        Me.dfOperationSystemInstallationDate.TextOnlyEditable = False
        Me.dfOperationSystemInstallationDate.ToolTipText = ""
        Me.dfOperationSystemInstallationDate.Valence = 0
        Me.dfOperationSystemInstallationDate.Value = ""
        '
        'lbOperationSystemInstallationDate
        '
        Me.lbOperationSystemInstallationDate.Editable = False
        Me.lbOperationSystemInstallationDate.FitToGrid = False
        Me.lbOperationSystemInstallationDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOperationSystemInstallationDate.FixLanguage = False
        Me.lbOperationSystemInstallationDate.Glass = False
        Me.lbOperationSystemInstallationDate.Heading = False
        Me.lbOperationSystemInstallationDate.HelpKeyword = Nothing
        Me.lbOperationSystemInstallationDate.HelpNamespace = Nothing
        Me.lbOperationSystemInstallationDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOperationSystemInstallationDate.HelpString = Nothing
        Me.lbOperationSystemInstallationDate.Location = New System.Drawing.Point(499, 30)
        Me.lbOperationSystemInstallationDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbOperationSystemInstallationDate.Mark = False
        Me.lbOperationSystemInstallationDate.Name = "lbOperationSystemInstallationDate"
        Me.lbOperationSystemInstallationDate.ReducedEditable = False
        Me.lbOperationSystemInstallationDate.ShowHelp = False
        Me.lbOperationSystemInstallationDate.Size = New System.Drawing.Size(144, 18)
        Me.lbOperationSystemInstallationDate.TabIndex = 6
        Me.lbOperationSystemInstallationDate.Text = "Installationsdatum"
        Me.lbOperationSystemInstallationDate.TextOnlyEditable = False
        '
        'dfOperationSystem
        '
        Me.dfOperationSystem.AutoTime = False
        Me.dfOperationSystem.BackColor = System.Drawing.SystemColors.Control
        Me.dfOperationSystem.Code = Nothing
        Me.dfOperationSystem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfOperationSystem.DataFieldType = Controls1.DataField.eFieldType.cString
        Me.dfOperationSystem.Editable = False
        Me.dfOperationSystem.ErrorProvider = True
        Me.dfOperationSystem.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfOperationSystem.FitToGrid = False
        Me.dfOperationSystem.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfOperationSystem.FixLanguage = False
        Me.dfOperationSystem.Format = ""
        Me.dfOperationSystem.HelpKeyword = Nothing
        Me.dfOperationSystem.HelpNamespace = Nothing
        Me.dfOperationSystem.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfOperationSystem.HelpString = Nothing
        Me.dfOperationSystem.Location = New System.Drawing.Point(155, 27)
        Me.dfOperationSystem.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfOperationSystem.Mark = False
        Me.dfOperationSystem.Mask = ""
        Me.dfOperationSystem.MaxValue = 0.0R
        Me.dfOperationSystem.MinValue = 0.0R
        Me.dfOperationSystem.Name = "dfOperationSystem"
        Me.dfOperationSystem.OldName = ""
        Me.dfOperationSystem.PrimaryKey = False
        Me.dfOperationSystem.PrimaryKeyIndex = 0
        Me.dfOperationSystem.ReadOnly = True
        Me.dfOperationSystem.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfOperationSystem.ReadOnlyField = True
        Me.dfOperationSystem.ReducedEditable = False
        Me.dfOperationSystem.ShowHelp = False
        Me.dfOperationSystem.Size = New System.Drawing.Size(322, 23)
        Me.dfOperationSystem.SubMask = ""
        Me.dfOperationSystem.TabIndex = 1
        Me.dfOperationSystem.TabStop = False
        Me.dfOperationSystem.TextOnlyEditable = False
        Me.dfOperationSystem.ToolTipText = ""
        Me.dfOperationSystem.Valence = 0
        Me.dfOperationSystem.Value = ""
        '
        'lbOperationSystem
        '
        Me.lbOperationSystem.Editable = False
        Me.lbOperationSystem.FitToGrid = False
        Me.lbOperationSystem.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOperationSystem.FixLanguage = False
        Me.lbOperationSystem.Glass = False
        Me.lbOperationSystem.Heading = False
        Me.lbOperationSystem.HelpKeyword = Nothing
        Me.lbOperationSystem.HelpNamespace = Nothing
        Me.lbOperationSystem.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOperationSystem.HelpString = Nothing
        Me.lbOperationSystem.Location = New System.Drawing.Point(7, 30)
        Me.lbOperationSystem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbOperationSystem.Mark = False
        Me.lbOperationSystem.Name = "lbOperationSystem"
        Me.lbOperationSystem.ReducedEditable = False
        Me.lbOperationSystem.ShowHelp = False
        Me.lbOperationSystem.Size = New System.Drawing.Size(141, 18)
        Me.lbOperationSystem.TabIndex = 0
        Me.lbOperationSystem.Text = "Betriebssystem"
        Me.lbOperationSystem.TextOnlyEditable = False
        '
        'dfPCName
        '
        Me.dfPCName.AutoTime = False
        Me.dfPCName.BackColor = System.Drawing.SystemColors.Control
        Me.dfPCName.Code = Nothing
        Me.dfPCName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPCName.DataFieldType = Controls1.DataField.eFieldType.cString
        Me.dfPCName.Editable = False
        Me.dfPCName.ErrorProvider = True
        Me.dfPCName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPCName.FitToGrid = False
        Me.dfPCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPCName.FixLanguage = False
        Me.dfPCName.Format = ""
        Me.dfPCName.HelpKeyword = Nothing
        Me.dfPCName.HelpNamespace = Nothing
        Me.dfPCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPCName.HelpString = Nothing
        Me.dfPCName.Location = New System.Drawing.Point(155, 57)
        Me.dfPCName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPCName.Mark = False
        Me.dfPCName.Mask = ""
        Me.dfPCName.MaxValue = 0.0R
        Me.dfPCName.MinValue = 0.0R
        Me.dfPCName.Name = "dfPCName"
        Me.dfPCName.OldName = ""
        Me.dfPCName.PrimaryKey = False
        Me.dfPCName.PrimaryKeyIndex = 0
        Me.dfPCName.ReadOnly = True
        Me.dfPCName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPCName.ReadOnlyField = True
        Me.dfPCName.ReducedEditable = False
        Me.dfPCName.ShowHelp = False
        Me.dfPCName.Size = New System.Drawing.Size(322, 23)
        Me.dfPCName.SubMask = ""
        Me.dfPCName.TabIndex = 3
        Me.dfPCName.TabStop = False
        Me.dfPCName.TextOnlyEditable = False
        Me.dfPCName.ToolTipText = ""
        Me.dfPCName.Valence = 0
        Me.dfPCName.Value = ""
        '
        'dfPCUser
        '
        Me.dfPCUser.AutoTime = False
        Me.dfPCUser.BackColor = System.Drawing.SystemColors.Control
        Me.dfPCUser.Code = Nothing
        Me.dfPCUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPCUser.DataFieldType = Controls1.DataField.eFieldType.cString
        Me.dfPCUser.Editable = False
        Me.dfPCUser.ErrorProvider = True
        Me.dfPCUser.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfPCUser.FitToGrid = False
        Me.dfPCUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPCUser.FixLanguage = False
        Me.dfPCUser.Format = ""
        Me.dfPCUser.HelpKeyword = Nothing
        Me.dfPCUser.HelpNamespace = Nothing
        Me.dfPCUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPCUser.HelpString = Nothing
        Me.dfPCUser.Location = New System.Drawing.Point(650, 57)
        Me.dfPCUser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPCUser.Mark = False
        Me.dfPCUser.Mask = ""
        Me.dfPCUser.MaxValue = 0.0R
        Me.dfPCUser.MinValue = 0.0R
        Me.dfPCUser.Name = "dfPCUser"
        Me.dfPCUser.OldName = ""
        Me.dfPCUser.PrimaryKey = False
        Me.dfPCUser.PrimaryKeyIndex = 0
        Me.dfPCUser.ReadOnly = True
        Me.dfPCUser.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPCUser.ReadOnlyField = True
        Me.dfPCUser.ReducedEditable = False
        Me.dfPCUser.ShowHelp = False
        Me.dfPCUser.Size = New System.Drawing.Size(322, 23)
        Me.dfPCUser.SubMask = ""
        Me.dfPCUser.TabIndex = 9
        Me.dfPCUser.TabStop = False
        Me.dfPCUser.TextOnlyEditable = False
        Me.dfPCUser.ToolTipText = ""
        Me.dfPCUser.Valence = 0
        Me.dfPCUser.Value = ""
        '
        'lbPcName
        '
        Me.lbPcName.Editable = False
        Me.lbPcName.FitToGrid = False
        Me.lbPcName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPcName.FixLanguage = False
        Me.lbPcName.Glass = False
        Me.lbPcName.Heading = False
        Me.lbPcName.HelpKeyword = Nothing
        Me.lbPcName.HelpNamespace = Nothing
        Me.lbPcName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPcName.HelpString = Nothing
        Me.lbPcName.Location = New System.Drawing.Point(7, 60)
        Me.lbPcName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPcName.Mark = False
        Me.lbPcName.Name = "lbPcName"
        Me.lbPcName.ReducedEditable = False
        Me.lbPcName.ShowHelp = False
        Me.lbPcName.Size = New System.Drawing.Size(141, 18)
        Me.lbPcName.TabIndex = 2
        Me.lbPcName.Text = "Computername"
        Me.lbPcName.TextOnlyEditable = False
        '
        'lbPCUser
        '
        Me.lbPCUser.Editable = False
        Me.lbPCUser.FitToGrid = False
        Me.lbPCUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPCUser.FixLanguage = False
        Me.lbPCUser.Glass = False
        Me.lbPCUser.Heading = False
        Me.lbPCUser.HelpKeyword = Nothing
        Me.lbPCUser.HelpNamespace = Nothing
        Me.lbPCUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPCUser.HelpString = Nothing
        Me.lbPCUser.Location = New System.Drawing.Point(499, 60)
        Me.lbPCUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPCUser.Mark = False
        Me.lbPCUser.Name = "lbPCUser"
        Me.lbPCUser.ReducedEditable = False
        Me.lbPCUser.ShowHelp = False
        Me.lbPCUser.Size = New System.Drawing.Size(144, 18)
        Me.lbPCUser.TabIndex = 8
        Me.lbPCUser.Text = "Computerbenutzer"
        Me.lbPCUser.TextOnlyEditable = False
        '
        'frNetwork
        '
        Me.frNetwork.Controls.Add(Me.lbWorkgroup)
        Me.frNetwork.Controls.Add(Me.dfFirewall)
        Me.frNetwork.Controls.Add(Me.lbFirewall)
        Me.frNetwork.Controls.Add(Me.cbActiveNetwork)
        Me.frNetwork.Controls.Add(Me.coNAIPAddress)
        Me.frNetwork.Controls.Add(Me.lbNAIPAddress)
        Me.frNetwork.Controls.Add(Me.lbActiveNetwork)
        Me.frNetwork.Controls.Add(Me.coNAMACAddress)
        Me.frNetwork.Controls.Add(Me.lbNAMACAddress)
        Me.frNetwork.Controls.Add(Me.coNAAdapterType)
        Me.frNetwork.Controls.Add(Me.lbNAAdapterType)
        Me.frNetwork.Controls.Add(Me.coNAManufacturer)
        Me.frNetwork.Controls.Add(Me.lbNAManufacturer)
        Me.frNetwork.Controls.Add(Me.coNAProductName)
        Me.frNetwork.Controls.Add(Me.lbNAProductName)
        Me.frNetwork.Controls.Add(Me.dfDomain)
        Me.frNetwork.Controls.Add(Me.lbDomain)
        Me.frNetwork.Editable = False
        Me.frNetwork.FitToGrid = False
        Me.frNetwork.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frNetwork.FixLanguage = False
        Me.frNetwork.Glass = False
        Me.frNetwork.Location = New System.Drawing.Point(6, 7)
        Me.frNetwork.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frNetwork.Mark = False
        Me.frNetwork.Name = "frNetwork"
        Me.frNetwork.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frNetwork.ReducedEditable = False
        Me.frNetwork.Root = False
        Me.frNetwork.Size = New System.Drawing.Size(980, 156)
        Me.frNetwork.TabIndex = 0
        Me.frNetwork.TabStop = False
        Me.frNetwork.Text = "Netzwerkkarten und virtuelle Netzwerkkarten"
        Me.frNetwork.TextOnlyEditable = False
        Me.frNetwork.TranslateDeleteQuestion = ""
        '
        'lbWorkgroup
        '
        Me.lbWorkgroup.Editable = False
        Me.lbWorkgroup.FitToGrid = False
        Me.lbWorkgroup.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbWorkgroup.FixLanguage = False
        Me.lbWorkgroup.Glass = False
        Me.lbWorkgroup.Heading = False
        Me.lbWorkgroup.HelpKeyword = Nothing
        Me.lbWorkgroup.HelpNamespace = Nothing
        Me.lbWorkgroup.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbWorkgroup.HelpString = Nothing
        Me.lbWorkgroup.Location = New System.Drawing.Point(7, 122)
        Me.lbWorkgroup.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbWorkgroup.Mark = False
        Me.lbWorkgroup.Name = "lbWorkgroup"
        Me.lbWorkgroup.ReducedEditable = False
        Me.lbWorkgroup.ShowHelp = False
        Me.lbWorkgroup.Size = New System.Drawing.Size(144, 18)
        Me.lbWorkgroup.TabIndex = 6
        Me.lbWorkgroup.Text = "Arbeitsgruppe"
        Me.lbWorkgroup.TextOnlyEditable = False
        '
        'dfFirewall
        '
        Me.dfFirewall.AutoTime = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
        InitializeComponentPart14()
        InitializeComponentPart15()
        InitializeComponentPart16()
        InitializeComponentPart17()

    End Sub
End Class
