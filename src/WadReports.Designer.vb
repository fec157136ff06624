<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadReports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadReports))
        Me.frPatListsParams = New Controls1.Frame
        Me.pbMonth = New Controls1.PushButton
        Me.pbActualMonth = New Controls1.PushButton
        Me.pb10Years = New Controls1.PushButton
        Me.pb5Years = New Controls1.PushButton
        Me.pbYear = New Controls1.PushButton
        Me.pbActualYear = New Controls1.PushButton
        Me.lbPatListsFrom = New Controls1.Label
        Me.lbPatListsTo = New Controls1.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.pbCancel = New Controls1.PushButton
        Me.tssStatus = New System.Windows.Forms.StatusStrip
        Me.prbStat = New System.Windows.Forms.ToolStripProgressBar
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.pbRefresh = New Controls1.PushButton
        Me.frRefresh = New Controls1.Frame
        Me.lbHelp = New Controls1.Label
        Me.dfRefreshTime = New Controls1.DataField
        Me.lbRefreshTime = New Controls1.Label
        Me.dfRefresh = New Controls1.DataField
        Me.lbRefresh = New Controls1.Label
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.Frame1 = New Controls1.Frame
        Me.pbStatistic = New Controls1.PushButton
        Me.pbLists = New Controls1.PushButton
        Me.bgwRefresh = New System.ComponentModel.BackgroundWorker
        Me.frPatListsParams.SuspendLayout()
        Me.tssStatus.SuspendLayout()
        Me.frRefresh.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'frPatListsParams
        '
        Me.frPatListsParams.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPatListsParams.Controls.Add(Me.pbMonth)
        Me.frPatListsParams.Controls.Add(Me.pbActualMonth)
        Me.frPatListsParams.Controls.Add(Me.pb10Years)
        Me.frPatListsParams.Controls.Add(Me.pb5Years)
        Me.frPatListsParams.Controls.Add(Me.pbYear)
        Me.frPatListsParams.Controls.Add(Me.pbActualYear)
        Me.frPatListsParams.Controls.Add(Me.lbPatListsFrom)
        Me.frPatListsParams.Controls.Add(Me.lbPatListsTo)
        Me.frPatListsParams.Controls.Add(Me.dtpTo)
        Me.frPatListsParams.Controls.Add(Me.dtpFrom)
        Me.frPatListsParams.Editable = False
        Me.frPatListsParams.FitToGrid = False
        Me.frPatListsParams.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPatListsParams.FixLanguage = False
        Me.frPatListsParams.Glass = False
        Me.frPatListsParams.Location = New System.Drawing.Point(5, 115)
        Me.frPatListsParams.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPatListsParams.Mark = False
        Me.frPatListsParams.Name = "frPatListsParams"
        Me.frPatListsParams.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPatListsParams.ReducedEditable = False
        Me.frPatListsParams.Root = False
        Me.frPatListsParams.Size = New System.Drawing.Size(733, 138)
        Me.frPatListsParams.TabIndex = 1
        Me.frPatListsParams.TabStop = False
        Me.frPatListsParams.Text = "Parametereingabe"
        Me.frPatListsParams.TextOnlyEditable = False
        Me.frPatListsParams.TranslateDeleteQuestion = ""
        '
        'pbMonth
        '
        Me.pbMonth.AutoEllipsis = True
        Me.pbMonth.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pbMonth.Code = Nothing
        Me.pbMonth.Editable = False
        Me.pbMonth.File = Nothing
        Me.pbMonth.FileFilter = Nothing
        Me.pbMonth.FitToGrid = False
        Me.pbMonth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMonth.FixLanguage = False
        Me.pbMonth.HelpKeyword = Nothing
        Me.pbMonth.HelpNamespace = ""
        Me.pbMonth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMonth.HelpString = ""
        Me.pbMonth.Location = New System.Drawing.Point(26, 95)
        Me.pbMonth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMonth.Mark = False
        Me.pbMonth.Name = "pbMonth"
        Me.pbMonth.Picture = Controls1.PushButton.ePicture.OK
        Me.pbMonth.ReducedEditable = False
        Me.pbMonth.Report = Nothing
        Me.pbMonth.ShowHelp = False
        Me.pbMonth.Size = New System.Drawing.Size(210, 28)
        Me.pbMonth.TabIndex = 5
        Me.pbMonth.Text = "Vormonat"
        Me.pbMonth.TextOnlyEditable = False
        Me.pbMonth.ToolTipText = ""
        Me.pbMonth.TransparentColor = "#D4D0C8"
        Me.pbMonth.UserdefindPicture = Nothing
        Me.pbMonth.UseVisualStyleBackColor = True
        Me.pbMonth.Valence = Controls1.PushButton.eValenceType.None
        '
        'pbActualMonth
        '
        Me.pbActualMonth.AutoEllipsis = True
        Me.pbActualMonth.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pbActualMonth.Code = Nothing
        Me.pbActualMonth.Editable = False
        Me.pbActualMonth.File = Nothing
        Me.pbActualMonth.FileFilter = Nothing
        Me.pbActualMonth.FitToGrid = False
        Me.pbActualMonth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbActualMonth.FixLanguage = False
        Me.pbActualMonth.HelpKeyword = Nothing
        Me.pbActualMonth.HelpNamespace = ""
        Me.pbActualMonth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbActualMonth.HelpString = ""
        Me.pbActualMonth.Location = New System.Drawing.Point(26, 60)
        Me.pbActualMonth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbActualMonth.Mark = False
        Me.pbActualMonth.Name = "pbActualMonth"
        Me.pbActualMonth.Picture = Controls1.PushButton.ePicture.OK
        Me.pbActualMonth.ReducedEditable = False
        Me.pbActualMonth.Report = Nothing
        Me.pbActualMonth.ShowHelp = False
        Me.pbActualMonth.Size = New System.Drawing.Size(210, 28)
        Me.pbActualMonth.TabIndex = 4
        Me.pbActualMonth.Text = "Aktueller Monat"
        Me.pbActualMonth.TextOnlyEditable = False
        Me.pbActualMonth.ToolTipText = ""
        Me.pbActualMonth.TransparentColor = "#D4D0C8"
        Me.pbActualMonth.UserdefindPicture = Nothing
        Me.pbActualMonth.UseVisualStyleBackColor = True
        Me.pbActualMonth.Valence = Controls1.PushButton.eValenceType.None
        '
        'pb10Years
        '
        Me.pb10Years.AutoEllipsis = True
        Me.pb10Years.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pb10Years.Code = Nothing
        Me.pb10Years.Editable = False
        Me.pb10Years.File = Nothing
        Me.pb10Years.FileFilter = Nothing
        Me.pb10Years.FitToGrid = False
        Me.pb10Years.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pb10Years.FixLanguage = False
        Me.pb10Years.HelpKeyword = Nothing
        Me.pb10Years.HelpNamespace = ""
        Me.pb10Years.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pb10Years.HelpString = ""
        Me.pb10Years.Location = New System.Drawing.Point(507, 95)
        Me.pb10Years.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pb10Years.Mark = False
        Me.pb10Years.Name = "pb10Years"
        Me.pb10Years.Picture = Controls1.PushButton.ePicture.OK
        Me.pb10Years.ReducedEditable = False
        Me.pb10Years.Report = Nothing
        Me.pb10Years.ShowHelp = False
        Me.pb10Years.Size = New System.Drawing.Size(210, 28)
        Me.pb10Years.TabIndex = 9
        Me.pb10Years.Text = "10 Jahreszeitraum"
        Me.pb10Years.TextOnlyEditable = False
        Me.pb10Years.ToolTipText = ""
        Me.pb10Years.TransparentColor = "#D4D0C8"
        Me.pb10Years.UserdefindPicture = Nothing
        Me.pb10Years.UseVisualStyleBackColor = True
        Me.pb10Years.Valence = Controls1.PushButton.eValenceType.None
        '
        'pb5Years
        '
        Me.pb5Years.AutoEllipsis = True
        Me.pb5Years.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pb5Years.Code = Nothing
        Me.pb5Years.Editable = False
        Me.pb5Years.File = Nothing
        Me.pb5Years.FileFilter = Nothing
        Me.pb5Years.FitToGrid = False
        Me.pb5Years.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pb5Years.FixLanguage = False
        Me.pb5Years.HelpKeyword = Nothing
        Me.pb5Years.HelpNamespace = ""
        Me.pb5Years.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pb5Years.HelpString = ""
        Me.pb5Years.Location = New System.Drawing.Point(507, 60)
        Me.pb5Years.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pb5Years.Mark = False
        Me.pb5Years.Name = "pb5Years"
        Me.pb5Years.Picture = Controls1.PushButton.ePicture.OK
        Me.pb5Years.ReducedEditable = False
        Me.pb5Years.Report = Nothing
        Me.pb5Years.ShowHelp = False
        Me.pb5Years.Size = New System.Drawing.Size(210, 28)
        Me.pb5Years.TabIndex = 8
        Me.pb5Years.Text = "5 Jahreszeitraum"
        Me.pb5Years.TextOnlyEditable = False
        Me.pb5Years.ToolTipText = ""
        Me.pb5Years.TransparentColor = "#D4D0C8"
        Me.pb5Years.UserdefindPicture = Nothing
        Me.pb5Years.UseVisualStyleBackColor = True
        Me.pb5Years.Valence = Controls1.PushButton.eValenceType.None
        '
        'pbYear
        '
        Me.pbYear.AutoEllipsis = True
        Me.pbYear.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pbYear.Code = Nothing
        Me.pbYear.Editable = False
        Me.pbYear.File = Nothing
        Me.pbYear.FileFilter = Nothing
        Me.pbYear.FitToGrid = False
        Me.pbYear.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbYear.FixLanguage = False
        Me.pbYear.HelpKeyword = Nothing
        Me.pbYear.HelpNamespace = ""
        Me.pbYear.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbYear.HelpString = ""
        Me.pbYear.Location = New System.Drawing.Point(266, 95)
        Me.pbYear.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbYear.Mark = False
        Me.pbYear.Name = "pbYear"
        Me.pbYear.Picture = Controls1.PushButton.ePicture.OK
        Me.pbYear.ReducedEditable = False
        Me.pbYear.Report = Nothing
        Me.pbYear.ShowHelp = False
        Me.pbYear.Size = New System.Drawing.Size(210, 28)
        Me.pbYear.TabIndex = 7
        Me.pbYear.Text = "Vorjahr"
        Me.pbYear.TextOnlyEditable = False
        Me.pbYear.ToolTipText = ""
        Me.pbYear.TransparentColor = "#D4D0C8"
        Me.pbYear.UserdefindPicture = Nothing
        Me.pbYear.UseVisualStyleBackColor = True
        Me.pbYear.Valence = Controls1.PushButton.eValenceType.None
        '
        'pbActualYear
        '
        Me.pbActualYear.AutoEllipsis = True
        Me.pbActualYear.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pbActualYear.Code = Nothing
        Me.pbActualYear.Editable = False
        Me.pbActualYear.File = Nothing
        Me.pbActualYear.FileFilter = Nothing
        Me.pbActualYear.FitToGrid = False
        Me.pbActualYear.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbActualYear.FixLanguage = False
        Me.pbActualYear.HelpKeyword = Nothing
        Me.pbActualYear.HelpNamespace = ""
        Me.pbActualYear.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbActualYear.HelpString = ""
        Me.pbActualYear.Location = New System.Drawing.Point(266, 60)
        Me.pbActualYear.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbActualYear.Mark = False
        Me.pbActualYear.Name = "pbActualYear"
        Me.pbActualYear.Picture = Controls1.PushButton.ePicture.OK
        Me.pbActualYear.ReducedEditable = False
        Me.pbActualYear.Report = Nothing
        Me.pbActualYear.ShowHelp = False
        Me.pbActualYear.Size = New System.Drawing.Size(210, 28)
        Me.pbActualYear.TabIndex = 6
        Me.pbActualYear.Text = "Aktuelles Jahr"
        Me.pbActualYear.TextOnlyEditable = False
        Me.pbActualYear.ToolTipText = ""
        Me.pbActualYear.TransparentColor = "#D4D0C8"
        Me.pbActualYear.UserdefindPicture = Nothing
        Me.pbActualYear.UseVisualStyleBackColor = True
        Me.pbActualYear.Valence = Controls1.PushButton.eValenceType.None
        '
        'lbPatListsFrom
        '
        Me.lbPatListsFrom.AutoEllipsis = True
        Me.lbPatListsFrom.AutoSize = True
        Me.lbPatListsFrom.Editable = False
        Me.lbPatListsFrom.FitToGrid = False
        Me.lbPatListsFrom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatListsFrom.FixLanguage = False
        Me.lbPatListsFrom.Glass = False
        Me.lbPatListsFrom.Heading = False
        Me.lbPatListsFrom.HelpKeyword = Nothing
        Me.lbPatListsFrom.HelpNamespace = Nothing
        Me.lbPatListsFrom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatListsFrom.HelpString = Nothing
        Me.lbPatListsFrom.Location = New System.Drawing.Point(22, 24)
        Me.lbPatListsFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatListsFrom.Mark = False
        Me.lbPatListsFrom.Name = "lbPatListsFrom"
        Me.lbPatListsFrom.ReducedEditable = False
        Me.lbPatListsFrom.ShowHelp = False
        Me.lbPatListsFrom.Size = New System.Drawing.Size(78, 15)
        Me.lbPatListsFrom.TabIndex = 0
        Me.lbPatListsFrom.Text = "Zeitraum von"
        Me.lbPatListsFrom.TextOnlyEditable = False
        '
        'lbPatListsTo
        '
        Me.lbPatListsTo.AutoEllipsis = True
        Me.lbPatListsTo.Editable = False
        Me.lbPatListsTo.FitToGrid = False
        Me.lbPatListsTo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatListsTo.FixLanguage = False
        Me.lbPatListsTo.Glass = False
        Me.lbPatListsTo.Heading = False
        Me.lbPatListsTo.HelpKeyword = Nothing
        Me.lbPatListsTo.HelpNamespace = Nothing
        Me.lbPatListsTo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatListsTo.HelpString = Nothing
        Me.lbPatListsTo.Location = New System.Drawing.Point(338, 21)
        Me.lbPatListsTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatListsTo.Mark = False
        Me.lbPatListsTo.Name = "lbPatListsTo"
        Me.lbPatListsTo.ReducedEditable = False
        Me.lbPatListsTo.ShowHelp = False
        Me.lbPatListsTo.Size = New System.Drawing.Size(55, 18)
        Me.lbPatListsTo.TabIndex = 2
        Me.lbPatListsTo.Text = "bis"
        Me.lbPatListsTo.TextOnlyEditable = False
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = ""
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(441, 20)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtpTo.MinDate = New Date(1989, 7, 1, 0, 0, 0, 0)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(106, 23)
        Me.dtpTo.TabIndex = 3
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(169, 20)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtpFrom.MinDate = New Date(1989, 7, 1, 0, 0, 0, 0)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(106, 23)
        Me.dtpFrom.TabIndex = 1
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = ""
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = ""
        Me.pbCancel.Location = New System.Drawing.Point(625, 351)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.OK
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 3
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValenceType.None
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prbStat, Me.lbStatus})
        Me.tssStatus.Location = New System.Drawing.Point(0, 391)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatus.Size = New System.Drawing.Size(742, 24)
        Me.tssStatus.TabIndex = 4
        Me.tssStatus.Text = "StatusStrip1"
        '
        'prbStat
        '
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(117, 18)
        Me.prbStat.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(39, 19)
        Me.lbStatus.Text = "Status"
        '
        'pbRefresh
        '
        Me.pbRefresh.AutoEllipsis = True
        Me.pbRefresh.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pbRefresh.Code = Nothing
        Me.pbRefresh.Editable = False
        Me.pbRefresh.File = Nothing
        Me.pbRefresh.FileFilter = Nothing
        Me.pbRefresh.FitToGrid = False
        Me.pbRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRefresh.FixLanguage = False
        Me.pbRefresh.HelpKeyword = Nothing
        Me.pbRefresh.HelpNamespace = ""
        Me.pbRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRefresh.HelpString = ""
        Me.pbRefresh.Location = New System.Drawing.Point(570, 16)
        Me.pbRefresh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbRefresh.Mark = False
        Me.pbRefresh.Name = "pbRefresh"
        Me.pbRefresh.Picture = Controls1.PushButton.ePicture.OK
        Me.pbRefresh.ReducedEditable = False
        Me.pbRefresh.Report = Nothing
        Me.pbRefresh.ShowHelp = False
        Me.pbRefresh.Size = New System.Drawing.Size(147, 28)
        Me.pbRefresh.TabIndex = 4
        Me.pbRefresh.Text = "Aktualisieren"
        Me.pbRefresh.TextOnlyEditable = False
        Me.pbRefresh.ToolTipText = ""
        Me.pbRefresh.TransparentColor = "#D4D0C8"
        Me.pbRefresh.UserdefindPicture = Nothing
        Me.pbRefresh.UseVisualStyleBackColor = True
        Me.pbRefresh.Valence = Controls1.PushButton.eValenceType.None
        '
        'frRefresh
        '
        Me.frRefresh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frRefresh.Controls.Add(Me.lbHelp)
        Me.frRefresh.Controls.Add(Me.dfRefreshTime)
        Me.frRefresh.Controls.Add(Me.lbRefreshTime)
        Me.frRefresh.Controls.Add(Me.dfRefresh)
        Me.frRefresh.Controls.Add(Me.lbRefresh)
        Me.frRefresh.Controls.Add(Me.pbRefresh)
        Me.frRefresh.Editable = False
        Me.frRefresh.FitToGrid = False
        Me.frRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frRefresh.FixLanguage = False
        Me.frRefresh.Glass = False
        Me.frRefresh.Location = New System.Drawing.Point(5, 7)
        Me.frRefresh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frRefresh.Mark = False
        Me.frRefresh.Name = "frRefresh"
        Me.frRefresh.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frRefresh.ReducedEditable = False
        Me.frRefresh.Root = False
        Me.frRefresh.Size = New System.Drawing.Size(733, 102)
        Me.frRefresh.TabIndex = 0
        Me.frRefresh.TabStop = False
        Me.frRefresh.TextOnlyEditable = False
        Me.frRefresh.TranslateDeleteQuestion = ""
        '
        'lbHelp
        '
        Me.lbHelp.Editable = False
        Me.lbHelp.FitToGrid = False
        Me.lbHelp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHelp.FixLanguage = False
        Me.lbHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbHelp.Glass = False
        Me.lbHelp.Heading = True
        Me.lbHelp.HelpKeyword = Nothing
        Me.lbHelp.HelpNamespace = Nothing
        Me.lbHelp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHelp.HelpString = Nothing
        Me.lbHelp.Location = New System.Drawing.Point(15, 46)
        Me.lbHelp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbHelp.Mark = False
        Me.lbHelp.Name = "lbHelp"
        Me.lbHelp.ReducedEditable = False
        Me.lbHelp.ShowHelp = False
        Me.lbHelp.Size = New System.Drawing.Size(702, 52)
        Me.lbHelp.TabIndex = 5
        Me.lbHelp.Text = "Die Daten für Berichte und Listen werden in einer Report-Datenbank gespeichert un" & _
            "d aufbereitet. Betätigen Sie die Aktualisieren-Schaltfläche, wenn die Report-Dat" & _
            "enbank veraltet ist."
        Me.lbHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbHelp.TextOnlyEditable = False
        '
        'dfRefreshTime
        '
        Me.dfRefreshTime.AutoTime = False
        Me.dfRefreshTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfRefreshTime.Code = Nothing
        Me.dfRefreshTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfRefreshTime.DataFieldType = Controls1.DataField.eFieldType.DefaultDataField
        Me.dfRefreshTime.Editable = False
        Me.dfRefreshTime.ErrorProvider = True
        Me.dfRefreshTime.FieldType = Controls1.DataField.eFieldType2.DefaultFieldType
        Me.dfRefreshTime.FitToGrid = False
        Me.dfRefreshTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfRefreshTime.FixLanguage = False
        Me.dfRefreshTime.Format = ""
        Me.dfRefreshTime.HelpKeyword = Nothing
        Me.dfRefreshTime.HelpNamespace = Nothing
        Me.dfRefreshTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfRefreshTime.HelpString = Nothing
        Me.dfRefreshTime.Location = New System.Drawing.Point(441, 20)
        Me.dfRefreshTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfRefreshTime.Mark = False
        Me.dfRefreshTime.Mask = ""
        Me.dfRefreshTime.MaxValue = 0
        Me.dfRefreshTime.MinValue = 0
        Me.dfRefreshTime.Name = "dfRefreshTime"
        Me.dfRefreshTime.OldName = ""
        Me.dfRefreshTime.PrimaryKey = False
        Me.dfRefreshTime.PrimaryKeyIndex = 0
        Me.dfRefreshTime.ReadOnly = True
        Me.dfRefreshTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfRefreshTime.ReadOnlyField = True
        Me.dfRefreshTime.ReducedEditable = False
        Me.dfRefreshTime.ShowHelp = False
        Me.dfRefreshTime.Size = New System.Drawing.Size(106, 23)
        Me.dfRefreshTime.SubMask = ""
        Me.dfRefreshTime.TabIndex = 3
        Me.dfRefreshTime.TabStop = False
        Me.dfRefreshTime.TextOnlyEditable = False
        Me.dfRefreshTime.ToolTipText = ""
        Me.dfRefreshTime.Valence = Controls1.eValenceType.None
        Me.dfRefreshTime.Value = ""
        '
        'lbRefreshTime
        '
        Me.lbRefreshTime.AutoEllipsis = True
        Me.lbRefreshTime.AutoSize = True
        Me.lbRefreshTime.Editable = False
        Me.lbRefreshTime.FitToGrid = False
        Me.lbRefreshTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRefreshTime.FixLanguage = False
        Me.lbRefreshTime.Glass = False
        Me.lbRefreshTime.Heading = False
        Me.lbRefreshTime.HelpKeyword = Nothing
        Me.lbRefreshTime.HelpNamespace = Nothing
        Me.lbRefreshTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRefreshTime.HelpString = Nothing
        Me.lbRefreshTime.Location = New System.Drawing.Point(313, 23)
        Me.lbRefreshTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbRefreshTime.Mark = False
        Me.lbRefreshTime.Name = "lbRefreshTime"
        Me.lbRefreshTime.ReducedEditable = False
        Me.lbRefreshTime.ShowHelp = False
        Me.lbRefreshTime.Size = New System.Drawing.Size(77, 15)
        Me.lbRefreshTime.TabIndex = 2
        Me.lbRefreshTime.Text = "Durchlaufzeit"
        Me.lbRefreshTime.TextOnlyEditable = False
        '
        'dfRefresh
        '
        Me.dfRefresh.AutoTime = False
        Me.dfRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.dfRefresh.Code = Nothing
        Me.dfRefresh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfRefresh.DataFieldType = Controls1.DataField.eFieldType.DefaultDataField
        Me.dfRefresh.Editable = False
        Me.dfRefresh.ErrorProvider = True
        Me.dfRefresh.FieldType = Controls1.DataField.eFieldType2.DefaultFieldType
        Me.dfRefresh.FitToGrid = False
        Me.dfRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfRefresh.FixLanguage = False
        Me.dfRefresh.Format = ""
        Me.dfRefresh.HelpKeyword = Nothing
        Me.dfRefresh.HelpNamespace = Nothing
        Me.dfRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfRefresh.HelpString = Nothing
        Me.dfRefresh.Location = New System.Drawing.Point(169, 20)
        Me.dfRefresh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfRefresh.Mark = False
        Me.dfRefresh.Mask = ""
        Me.dfRefresh.MaxValue = 0
        Me.dfRefresh.MinValue = 0
        Me.dfRefresh.Name = "dfRefresh"
        Me.dfRefresh.OldName = ""
        Me.dfRefresh.PrimaryKey = False
        Me.dfRefresh.PrimaryKeyIndex = 0
        Me.dfRefresh.ReadOnly = True
        Me.dfRefresh.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfRefresh.ReadOnlyField = True
        Me.dfRefresh.ReducedEditable = False
        Me.dfRefresh.ShowHelp = False
        Me.dfRefresh.Size = New System.Drawing.Size(106, 23)
        Me.dfRefresh.SubMask = ""
        Me.dfRefresh.TabIndex = 1
        Me.dfRefresh.TabStop = False
        Me.dfRefresh.TextOnlyEditable = False
        Me.dfRefresh.ToolTipText = ""
        Me.dfRefresh.Valence = Controls1.eValenceType.None
        Me.dfRefresh.Value = ""
        '
        'lbRefresh
        '
        Me.lbRefresh.AutoEllipsis = True
        Me.lbRefresh.AutoSize = True
        Me.lbRefresh.Editable = False
        Me.lbRefresh.FitToGrid = False
        Me.lbRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRefresh.FixLanguage = False
        Me.lbRefresh.Glass = False
        Me.lbRefresh.Heading = False
        Me.lbRefresh.HelpKeyword = Nothing
        Me.lbRefresh.HelpNamespace = Nothing
        Me.lbRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRefresh.HelpString = Nothing
        Me.lbRefresh.Location = New System.Drawing.Point(12, 23)
        Me.lbRefresh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbRefresh.Mark = False
        Me.lbRefresh.Name = "lbRefresh"
        Me.lbRefresh.ReducedEditable = False
        Me.lbRefresh.ShowHelp = False
        Me.lbRefresh.Size = New System.Drawing.Size(117, 15)
        Me.lbRefresh.TabIndex = 0
        Me.lbRefresh.Text = "Letzte Aktualisierung"
        Me.lbRefresh.TextOnlyEditable = False
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.Controls.Add(Me.pbStatistic)
        Me.Frame1.Controls.Add(Me.pbLists)
        Me.Frame1.Editable = False
        Me.Frame1.FitToGrid = False
        Me.Frame1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Frame1.FixLanguage = False
        Me.Frame1.Glass = False
        Me.Frame1.Location = New System.Drawing.Point(5, 261)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame1.Mark = False
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame1.ReducedEditable = False
        Me.Frame1.Root = False
        Me.Frame1.Size = New System.Drawing.Size(733, 83)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Anzeige"
        Me.Frame1.TextOnlyEditable = False
        Me.Frame1.TranslateDeleteQuestion = ""
        '
        'pbStatistic
        '
        Me.pbStatistic.AutoEllipsis = True
        Me.pbStatistic.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pbStatistic.Code = Nothing
        Me.pbStatistic.Editable = False
        Me.pbStatistic.File = Nothing
        Me.pbStatistic.FileFilter = Nothing
        Me.pbStatistic.FitToGrid = False
        Me.pbStatistic.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbStatistic.FixLanguage = False
        Me.pbStatistic.HelpKeyword = Nothing
        Me.pbStatistic.HelpNamespace = ""
        Me.pbStatistic.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbStatistic.HelpString = ""
        Me.pbStatistic.Location = New System.Drawing.Point(380, 37)
        Me.pbStatistic.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbStatistic.Mark = False
        Me.pbStatistic.Name = "pbStatistic"
        Me.pbStatistic.Picture = Controls1.PushButton.ePicture.OK
        Me.pbStatistic.ReducedEditable = False
        Me.pbStatistic.Report = Nothing
        Me.pbStatistic.ShowHelp = False
        Me.pbStatistic.Size = New System.Drawing.Size(337, 28)
        Me.pbStatistic.TabIndex = 3
        Me.pbStatistic.Text = "&Statistiken"
        Me.pbStatistic.TextOnlyEditable = False
        Me.pbStatistic.ToolTipText = ""
        Me.pbStatistic.TransparentColor = "#D4D0C8"
        Me.pbStatistic.UserdefindPicture = Nothing
        Me.pbStatistic.UseVisualStyleBackColor = True
        Me.pbStatistic.Valence = Controls1.PushButton.eValenceType.None
        '
        'pbLists
        '
        Me.pbLists.AutoEllipsis = True
        Me.pbLists.ButtonType = Controls1.PushButton.eButtonType.CustomPushButton
        Me.pbLists.Code = Nothing
        Me.pbLists.Editable = False
        Me.pbLists.File = Nothing
        Me.pbLists.FileFilter = Nothing
        Me.pbLists.FitToGrid = False
        Me.pbLists.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbLists.FixLanguage = False
        Me.pbLists.HelpKeyword = Nothing
        Me.pbLists.HelpNamespace = ""
        Me.pbLists.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLists.HelpString = ""
        Me.pbLists.Location = New System.Drawing.Point(26, 37)
        Me.pbLists.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbLists.Mark = False
        Me.pbLists.Name = "pbLists"
        Me.pbLists.Picture = Controls1.PushButton.ePicture.OK
        Me.pbLists.ReducedEditable = False
        Me.pbLists.Report = Nothing
        Me.pbLists.ShowHelp = False
        Me.pbLists.Size = New System.Drawing.Size(337, 28)
        Me.pbLists.TabIndex = 0
        Me.pbLists.Text = "&Berichte und Listen"
        Me.pbLists.TextOnlyEditable = False
        Me.pbLists.ToolTipText = ""
        Me.pbLists.TransparentColor = "#D4D0C8"
        Me.pbLists.UserdefindPicture = Nothing
        Me.pbLists.UseVisualStyleBackColor = True
        Me.pbLists.Valence = Controls1.PushButton.eValenceType.None
        '
        'bgwRefresh
        '
        '
        'WadReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 415)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.frRefresh)
        Me.Controls.Add(Me.frPatListsParams)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.pbCancel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(758, 453)
        Me.Name = "WadReports"
        Me.Text = "Berichte und Listen"
        Me.frPatListsParams.ResumeLayout(False)
        Me.frPatListsParams.PerformLayout()
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.frRefresh.ResumeLayout(False)
        Me.frRefresh.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents tssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents frPatListsParams As Controls1.Frame
    Friend WithEvents lbPatListsFrom As Controls1.Label
    Friend WithEvents lbPatListsTo As Controls1.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents pbRefresh As Controls1.PushButton
    Friend WithEvents frRefresh As Controls1.Frame
    Friend WithEvents lbRefresh As Controls1.Label
    Friend WithEvents dfRefresh As Controls1.DataField
    Friend WithEvents dfRefreshTime As Controls1.DataField
    Friend WithEvents lbRefreshTime As Controls1.Label
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents pb10Years As Controls1.PushButton
    Friend WithEvents pb5Years As Controls1.PushButton
    Friend WithEvents pbYear As Controls1.PushButton
    Friend WithEvents pbActualYear As Controls1.PushButton
    Friend WithEvents Frame1 As Controls1.Frame
    Friend WithEvents pbStatistic As Controls1.PushButton
    Friend WithEvents pbLists As Controls1.PushButton
    Friend WithEvents pbMonth As Controls1.PushButton
    Friend WithEvents pbActualMonth As Controls1.PushButton
    Friend WithEvents bgwRefresh As System.ComponentModel.BackgroundWorker
    Friend WithEvents prbStat As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbHelp As Controls1.Label
End Class
