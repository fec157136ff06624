<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadGenerate
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadGenerate))
        Me.frMain = New Controls1.Frame()
        Me.lbFromTo = New Controls1.Label()
        Me.lbListsTo = New Controls1.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lbTypPercent2 = New Controls1.Label()
        Me.nudTypPercent = New Controls1.NumericUpDown()
        Me.lbTypPercent = New Controls1.Label()
        Me.lbNumberOfPatients = New Controls1.Label()
        Me.nudNumberOfPatients = New Controls1.NumericUpDown()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbGenerate = New Controls1.PushButton()
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.pbStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.frOptional = New Controls1.Frame()
        Me.cbDeleteCasesAndPatients = New Controls1.CheckBox()
        Me.Frame1 = New Controls1.Frame()
        Me.pbDeleteTyp1 = New Controls1.PushButton()
        Me.pbChangePatid = New Controls1.PushButton()
        Me.pbChangeFallid = New Controls1.PushButton()
        Me.pbChangeDate = New Controls1.PushButton()
        Me.frMain.SuspendLayout()
        CType(Me.nudTypPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNumberOfPatients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tssStatusStrip.SuspendLayout()
        Me.frOptional.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'frMain
        '
        Me.frMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frMain.Controls.Add(Me.lbFromTo)
        Me.frMain.Controls.Add(Me.lbListsTo)
        Me.frMain.Controls.Add(Me.dtpTo)
        Me.frMain.Controls.Add(Me.dtpFrom)
        Me.frMain.Controls.Add(Me.lbTypPercent2)
        Me.frMain.Controls.Add(Me.nudTypPercent)
        Me.frMain.Controls.Add(Me.lbTypPercent)
        Me.frMain.Controls.Add(Me.lbNumberOfPatients)
        Me.frMain.Controls.Add(Me.nudNumberOfPatients)
        Me.frMain.Editable = False
        Me.frMain.FitToGrid = False
        Me.frMain.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMain.FixLanguage = False
        Me.frMain.Glass = False
        Me.frMain.Location = New System.Drawing.Point(14, 14)
        Me.frMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMain.Mark = False
        Me.frMain.Name = "frMain"
        Me.frMain.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMain.ReducedEditable = False
        Me.frMain.Root = False
        Me.frMain.Size = New System.Drawing.Size(397, 92)
        Me.frMain.TabIndex = 3
        Me.frMain.TabStop = False
        Me.frMain.Text = "Allgemein"
        Me.frMain.TextOnlyEditable = False
        Me.frMain.TranslateDeleteQuestion = ""
        '
        'lbFromTo
        '
        Me.lbFromTo.AutoEllipsis = True
        Me.lbFromTo.AutoSize = True
        Me.lbFromTo.Editable = False
        Me.lbFromTo.FitToGrid = False
        Me.lbFromTo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFromTo.FixLanguage = False
        Me.lbFromTo.Glass = False
        Me.lbFromTo.Heading = False
        Me.lbFromTo.HelpKeyword = Nothing
        Me.lbFromTo.HelpNamespace = Nothing
        Me.lbFromTo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFromTo.HelpString = Nothing
        Me.lbFromTo.Location = New System.Drawing.Point(7, 59)
        Me.lbFromTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFromTo.Mark = False
        Me.lbFromTo.Name = "lbFromTo"
        Me.lbFromTo.ReducedEditable = False
        Me.lbFromTo.ShowHelp = False
        Me.lbFromTo.Size = New System.Drawing.Size(54, 15)
        Me.lbFromTo.TabIndex = 10
        Me.lbFromTo.Text = "Fälle von"
        Me.lbFromTo.TextOnlyEditable = False
        '
        'lbListsTo
        '
        Me.lbListsTo.AutoEllipsis = True
        Me.lbListsTo.Editable = False
        Me.lbListsTo.FitToGrid = False
        Me.lbListsTo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbListsTo.FixLanguage = False
        Me.lbListsTo.Glass = False
        Me.lbListsTo.Heading = False
        Me.lbListsTo.HelpKeyword = Nothing
        Me.lbListsTo.HelpNamespace = Nothing
        Me.lbListsTo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbListsTo.HelpString = Nothing
        Me.lbListsTo.Location = New System.Drawing.Point(244, 57)
        Me.lbListsTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbListsTo.Mark = False
        Me.lbListsTo.Name = "lbListsTo"
        Me.lbListsTo.ReducedEditable = False
        Me.lbListsTo.ShowHelp = False
        Me.lbListsTo.Size = New System.Drawing.Size(30, 18)
        Me.lbListsTo.TabIndex = 12
        Me.lbListsTo.Text = "bis"
        Me.lbListsTo.TextOnlyEditable = False
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = ""
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(281, 54)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtpTo.MinDate = New Date(1989, 7, 1, 0, 0, 0, 0)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(106, 23)
        Me.dtpTo.TabIndex = 13
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(130, 54)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtpFrom.MinDate = New Date(1989, 7, 1, 0, 0, 0, 0)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(106, 23)
        Me.dtpFrom.TabIndex = 11
        '
        'lbTypPercent2
        '
        Me.lbTypPercent2.AutoSize = True
        Me.lbTypPercent2.Editable = False
        Me.lbTypPercent2.FitToGrid = False
        Me.lbTypPercent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTypPercent2.FixLanguage = False
        Me.lbTypPercent2.Glass = False
        Me.lbTypPercent2.Heading = False
        Me.lbTypPercent2.HelpKeyword = Nothing
        Me.lbTypPercent2.HelpNamespace = Nothing
        Me.lbTypPercent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTypPercent2.HelpString = Nothing
        Me.lbTypPercent2.Location = New System.Drawing.Point(360, 24)
        Me.lbTypPercent2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTypPercent2.Mark = False
        Me.lbTypPercent2.Name = "lbTypPercent2"
        Me.lbTypPercent2.ReducedEditable = False
        Me.lbTypPercent2.ShowHelp = False
        Me.lbTypPercent2.Size = New System.Drawing.Size(17, 15)
        Me.lbTypPercent2.TabIndex = 9
        Me.lbTypPercent2.Text = "%"
        Me.lbTypPercent2.TextOnlyEditable = False
        '
        'nudTypPercent
        '
        Me.nudTypPercent.Code = Nothing
        Me.nudTypPercent.Editable = False
        Me.nudTypPercent.FitToGrid = False
        Me.nudTypPercent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nudTypPercent.FixLanguage = False
        Me.nudTypPercent.HelpKeyword = Nothing
        Me.nudTypPercent.HelpNamespace = Nothing
        Me.nudTypPercent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nudTypPercent.HelpString = Nothing
        Me.nudTypPercent.LanguageBox = False
        Me.nudTypPercent.Location = New System.Drawing.Point(281, 22)
        Me.nudTypPercent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudTypPercent.Mark = False
        Me.nudTypPercent.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTypPercent.Name = "nudTypPercent"
        Me.nudTypPercent.OldName = ""
        Me.nudTypPercent.ReducedEditable = False
        Me.nudTypPercent.SelectedText = ""
        Me.nudTypPercent.SelectionLength = 0
        Me.nudTypPercent.SelectionStart = 0
        Me.nudTypPercent.ShowHelp = False
        Me.nudTypPercent.Size = New System.Drawing.Size(77, 23)
        Me.nudTypPercent.TabIndex = 8
        Me.nudTypPercent.TextOnlyEditable = False
        Me.nudTypPercent.ToolTipText = ""
        Me.nudTypPercent.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lbTypPercent
        '
        Me.lbTypPercent.AutoSize = True
        Me.lbTypPercent.Editable = False
        Me.lbTypPercent.FitToGrid = False
        Me.lbTypPercent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTypPercent.FixLanguage = False
        Me.lbTypPercent.Glass = False
        Me.lbTypPercent.Heading = False
        Me.lbTypPercent.HelpKeyword = Nothing
        Me.lbTypPercent.HelpNamespace = Nothing
        Me.lbTypPercent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTypPercent.HelpString = Nothing
        Me.lbTypPercent.Location = New System.Drawing.Point(227, 24)
        Me.lbTypPercent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTypPercent.Mark = False
        Me.lbTypPercent.Name = "lbTypPercent"
        Me.lbTypPercent.ReducedEditable = False
        Me.lbTypPercent.ShowHelp = False
        Me.lbTypPercent.Size = New System.Drawing.Size(35, 15)
        Me.lbTypPercent.TabIndex = 7
        Me.lbTypPercent.Text = "Typ 4"
        Me.lbTypPercent.TextOnlyEditable = False
        '
        'lbNumberOfPatients
        '
        Me.lbNumberOfPatients.AutoSize = True
        Me.lbNumberOfPatients.Editable = False
        Me.lbNumberOfPatients.FitToGrid = False
        Me.lbNumberOfPatients.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNumberOfPatients.FixLanguage = False
        Me.lbNumberOfPatients.Glass = False
        Me.lbNumberOfPatients.Heading = False
        Me.lbNumberOfPatients.HelpKeyword = Nothing
        Me.lbNumberOfPatients.HelpNamespace = Nothing
        Me.lbNumberOfPatients.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNumberOfPatients.HelpString = Nothing
        Me.lbNumberOfPatients.Location = New System.Drawing.Point(7, 24)
        Me.lbNumberOfPatients.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNumberOfPatients.Mark = False
        Me.lbNumberOfPatients.Name = "lbNumberOfPatients"
        Me.lbNumberOfPatients.ReducedEditable = False
        Me.lbNumberOfPatients.ShowHelp = False
        Me.lbNumberOfPatients.Size = New System.Drawing.Size(99, 15)
        Me.lbNumberOfPatients.TabIndex = 6
        Me.lbNumberOfPatients.Text = "Anzahl  Patienten"
        Me.lbNumberOfPatients.TextOnlyEditable = False
        '
        'nudNumberOfPatients
        '
        Me.nudNumberOfPatients.Code = Nothing
        Me.nudNumberOfPatients.Editable = False
        Me.nudNumberOfPatients.FitToGrid = False
        Me.nudNumberOfPatients.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nudNumberOfPatients.FixLanguage = False
        Me.nudNumberOfPatients.HelpKeyword = Nothing
        Me.nudNumberOfPatients.HelpNamespace = Nothing
        Me.nudNumberOfPatients.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nudNumberOfPatients.HelpString = Nothing
        Me.nudNumberOfPatients.LanguageBox = False
        Me.nudNumberOfPatients.Location = New System.Drawing.Point(130, 22)
        Me.nudNumberOfPatients.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nudNumberOfPatients.Mark = False
        Me.nudNumberOfPatients.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudNumberOfPatients.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNumberOfPatients.Name = "nudNumberOfPatients"
        Me.nudNumberOfPatients.OldName = ""
        Me.nudNumberOfPatients.ReducedEditable = False
        Me.nudNumberOfPatients.SelectedText = ""
        Me.nudNumberOfPatients.SelectionLength = 0
        Me.nudNumberOfPatients.SelectionStart = 0
        Me.nudNumberOfPatients.ShowHelp = False
        Me.nudNumberOfPatients.Size = New System.Drawing.Size(77, 23)
        Me.nudNumberOfPatients.TabIndex = 5
        Me.nudNumberOfPatients.TextOnlyEditable = False
        Me.nudNumberOfPatients.ToolTipText = ""
        Me.nudNumberOfPatients.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Generell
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
        Me.pbCancel.Location = New System.Drawing.Point(314, 360)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 4
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'pbGenerate
        '
        Me.pbGenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbGenerate.AutoEllipsis = True
        Me.pbGenerate.ButtonType = Controls1.PushButton.eButtonType.Generell
        Me.pbGenerate.Code = Nothing
        Me.pbGenerate.Editable = False
        Me.pbGenerate.File = Nothing
        Me.pbGenerate.FileFilter = Nothing
        Me.pbGenerate.FitToGrid = False
        Me.pbGenerate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbGenerate.FixLanguage = False
        Me.pbGenerate.HelpKeyword = Nothing
        Me.pbGenerate.HelpNamespace = ""
        Me.pbGenerate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbGenerate.HelpString = ""
        Me.pbGenerate.Location = New System.Drawing.Point(14, 360)
        Me.pbGenerate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbGenerate.Mark = False
        Me.pbGenerate.Name = "pbGenerate"
        Me.pbGenerate.Picture = Controls1.PushButton.ePicture.None
        Me.pbGenerate.ReducedEditable = False
        Me.pbGenerate.Report = Nothing
        Me.pbGenerate.ShowHelp = False
        Me.pbGenerate.Size = New System.Drawing.Size(134, 28)
        Me.pbGenerate.TabIndex = 5
        Me.pbGenerate.Text = "&Daten generieren"
        Me.pbGenerate.TextOnlyEditable = False
        Me.pbGenerate.ToolTipText = ""
        Me.pbGenerate.TransparentColor = "#D4D0C8"
        Me.pbGenerate.UserdefindPicture = Nothing
        Me.pbGenerate.UseVisualStyleBackColor = True
        Me.pbGenerate.Valence = 0
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pbStatus})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 397)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatusStrip.Size = New System.Drawing.Size(425, 24)
        Me.tssStatusStrip.TabIndex = 6
        '
        'pbStatus
        '
        Me.pbStatus.Maximum = 18
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(117, 18)
        Me.pbStatus.Step = 1
        Me.pbStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'frOptional
        '
        Me.frOptional.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frOptional.Controls.Add(Me.cbDeleteCasesAndPatients)
        Me.frOptional.Editable = False
        Me.frOptional.FitToGrid = False
        Me.frOptional.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frOptional.FixLanguage = False
        Me.frOptional.Glass = False
        Me.frOptional.Location = New System.Drawing.Point(14, 113)
        Me.frOptional.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frOptional.Mark = False
        Me.frOptional.Name = "frOptional"
        Me.frOptional.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frOptional.ReducedEditable = False
        Me.frOptional.Root = False
        Me.frOptional.Size = New System.Drawing.Size(397, 60)
        Me.frOptional.TabIndex = 14
        Me.frOptional.TabStop = False
        Me.frOptional.Text = "Optional"
        Me.frOptional.TextOnlyEditable = False
        Me.frOptional.TranslateDeleteQuestion = ""
        '
        'cbDeleteCasesAndPatients
        '
        Me.cbDeleteCasesAndPatients.AutoSize = True
        Me.cbDeleteCasesAndPatients.Code = Nothing
        Me.cbDeleteCasesAndPatients.Editable = False
        Me.cbDeleteCasesAndPatients.FitToGrid = False
        Me.cbDeleteCasesAndPatients.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDeleteCasesAndPatients.FixLanguage = False
        Me.cbDeleteCasesAndPatients.Glass = False
        Me.cbDeleteCasesAndPatients.HelpKeyword = Nothing
        Me.cbDeleteCasesAndPatients.HelpNamespace = Nothing
        Me.cbDeleteCasesAndPatients.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDeleteCasesAndPatients.HelpString = Nothing
        Me.cbDeleteCasesAndPatients.Location = New System.Drawing.Point(10, 22)
        Me.cbDeleteCasesAndPatients.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDeleteCasesAndPatients.Mark = False
        Me.cbDeleteCasesAndPatients.Name = "cbDeleteCasesAndPatients"
        Me.cbDeleteCasesAndPatients.OldName = ""
        Me.cbDeleteCasesAndPatients.ReducedEditable = False
        Me.cbDeleteCasesAndPatients.ShowHelp = False
        Me.cbDeleteCasesAndPatients.Size = New System.Drawing.Size(213, 19)
        Me.cbDeleteCasesAndPatients.TabIndex = 1
        Me.cbDeleteCasesAndPatients.Text = "Bestehende Fälle/Patienten löschen"
        Me.cbDeleteCasesAndPatients.TextOnlyEditable = False
        Me.cbDeleteCasesAndPatients.ToolTipText = ""
        Me.cbDeleteCasesAndPatients.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.Controls.Add(Me.pbDeleteTyp1)
        Me.Frame1.Controls.Add(Me.pbChangePatid)
        Me.Frame1.Controls.Add(Me.pbChangeFallid)
        Me.Frame1.Controls.Add(Me.pbChangeDate)
        Me.Frame1.Editable = False
        Me.Frame1.FitToGrid = False
        Me.Frame1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Frame1.FixLanguage = False
        Me.Frame1.Glass = False
        Me.Frame1.Location = New System.Drawing.Point(14, 180)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame1.Mark = False
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame1.ReducedEditable = False
        Me.Frame1.Root = False
        Me.Frame1.Size = New System.Drawing.Size(397, 171)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Optional"
        Me.Frame1.TextOnlyEditable = False
        Me.Frame1.TranslateDeleteQuestion = ""
        '
        'pbDeleteTyp1
        '
        Me.pbDeleteTyp1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDeleteTyp1.AutoEllipsis = True
        Me.pbDeleteTyp1.ButtonType = Controls1.PushButton.eButtonType.Generell
        Me.pbDeleteTyp1.Code = Nothing
        Me.pbDeleteTyp1.Editable = False
        Me.pbDeleteTyp1.File = Nothing
        Me.pbDeleteTyp1.FileFilter = Nothing
        Me.pbDeleteTyp1.FitToGrid = False
        Me.pbDeleteTyp1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteTyp1.FixLanguage = False
        Me.pbDeleteTyp1.HelpKeyword = Nothing
        Me.pbDeleteTyp1.HelpNamespace = ""
        Me.pbDeleteTyp1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteTyp1.HelpString = ""
        Me.pbDeleteTyp1.Location = New System.Drawing.Point(7, 128)
        Me.pbDeleteTyp1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDeleteTyp1.Mark = False
        Me.pbDeleteTyp1.Name = "pbDeleteTyp1"
        Me.pbDeleteTyp1.Picture = Controls1.PushButton.ePicture.None
        Me.pbDeleteTyp1.ReducedEditable = False
        Me.pbDeleteTyp1.Report = Nothing
        Me.pbDeleteTyp1.ShowHelp = False
        Me.pbDeleteTyp1.Size = New System.Drawing.Size(371, 28)
        Me.pbDeleteTyp1.TabIndex = 9
        Me.pbDeleteTyp1.Text = "Typ 1 Fälle löschen"
        Me.pbDeleteTyp1.TextOnlyEditable = False
        Me.pbDeleteTyp1.ToolTipText = ""
        Me.pbDeleteTyp1.TransparentColor = "#D4D0C8"
        Me.pbDeleteTyp1.UserdefindPicture = Nothing
        Me.pbDeleteTyp1.UseVisualStyleBackColor = True
        Me.pbDeleteTyp1.Valence = 0
        '
        'pbChangePatid
        '
        Me.pbChangePatid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbChangePatid.AutoEllipsis = True
        Me.pbChangePatid.ButtonType = Controls1.PushButton.eButtonType.Generell
        Me.pbChangePatid.Code = Nothing
        Me.pbChangePatid.Editable = False
        Me.pbChangePatid.File = Nothing
        Me.pbChangePatid.FileFilter = Nothing
        Me.pbChangePatid.FitToGrid = False
        Me.pbChangePatid.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbChangePatid.FixLanguage = False
        Me.pbChangePatid.HelpKeyword = Nothing
        Me.pbChangePatid.HelpNamespace = ""
        Me.pbChangePatid.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbChangePatid.HelpString = ""
        Me.pbChangePatid.Location = New System.Drawing.Point(7, 93)
        Me.pbChangePatid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbChangePatid.Mark = False
        Me.pbChangePatid.Name = "pbChangePatid"
        Me.pbChangePatid.Picture = Controls1.PushButton.ePicture.None
        Me.pbChangePatid.ReducedEditable = False
        Me.pbChangePatid.Report = Nothing
        Me.pbChangePatid.ShowHelp = False
        Me.pbChangePatid.Size = New System.Drawing.Size(371, 28)
        Me.pbChangePatid.TabIndex = 8
        Me.pbChangePatid.Text = "&Patienten-ID umnummerieren"
        Me.pbChangePatid.TextOnlyEditable = False
        Me.pbChangePatid.ToolTipText = ""
        Me.pbChangePatid.TransparentColor = "#D4D0C8"
        Me.pbChangePatid.UserdefindPicture = Nothing
        Me.pbChangePatid.UseVisualStyleBackColor = True
        Me.pbChangePatid.Valence = 0
        '
        'pbChangeFallid
        '
        Me.pbChangeFallid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbChangeFallid.AutoEllipsis = True
        Me.pbChangeFallid.ButtonType = Controls1.PushButton.eButtonType.Generell
        Me.pbChangeFallid.Code = Nothing
        Me.pbChangeFallid.Editable = False
        Me.pbChangeFallid.File = Nothing
        Me.pbChangeFallid.FileFilter = Nothing
        Me.pbChangeFallid.FitToGrid = False
        Me.pbChangeFallid.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbChangeFallid.FixLanguage = False
        Me.pbChangeFallid.HelpKeyword = Nothing
        Me.pbChangeFallid.HelpNamespace = ""
        Me.pbChangeFallid.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbChangeFallid.HelpString = ""
        Me.pbChangeFallid.Location = New System.Drawing.Point(7, 59)
        Me.pbChangeFallid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbChangeFallid.Mark = False
        Me.pbChangeFallid.Name = "pbChangeFallid"
        Me.pbChangeFallid.Picture = Controls1.PushButton.ePicture.None
        Me.pbChangeFallid.ReducedEditable = False
        Me.pbChangeFallid.Report = Nothing
        Me.pbChangeFallid.ShowHelp = False
        Me.pbChangeFallid.Size = New System.Drawing.Size(371, 28)
        Me.pbChangeFallid.TabIndex = 7
        Me.pbChangeFallid.Text = "&Fall-ID umnummerieren"
        Me.pbChangeFallid.TextOnlyEditable = False
        Me.pbChangeFallid.ToolTipText = ""
        Me.pbChangeFallid.TransparentColor = "#D4D0C8"
        Me.pbChangeFallid.UserdefindPicture = Nothing
        Me.pbChangeFallid.UseVisualStyleBackColor = True
        Me.pbChangeFallid.Valence = 0
        '
        'pbChangeDate
        '
        Me.pbChangeDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbChangeDate.AutoEllipsis = True
        Me.pbChangeDate.ButtonType = Controls1.PushButton.eButtonType.Generell
        Me.pbChangeDate.Code = Nothing
        Me.pbChangeDate.Editable = False
        Me.pbChangeDate.File = Nothing
        Me.pbChangeDate.FileFilter = Nothing
        Me.pbChangeDate.FitToGrid = False
        Me.pbChangeDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbChangeDate.FixLanguage = False
        Me.pbChangeDate.HelpKeyword = Nothing
        Me.pbChangeDate.HelpNamespace = ""
        Me.pbChangeDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbChangeDate.HelpString = ""
        Me.pbChangeDate.Location = New System.Drawing.Point(7, 24)
        Me.pbChangeDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbChangeDate.Mark = False
        Me.pbChangeDate.Name = "pbChangeDate"
        Me.pbChangeDate.Picture = Controls1.PushButton.ePicture.None
        Me.pbChangeDate.ReducedEditable = False
        Me.pbChangeDate.Report = Nothing
        Me.pbChangeDate.ShowHelp = False
        Me.pbChangeDate.Size = New System.Drawing.Size(371, 28)
        Me.pbChangeDate.TabIndex = 6
        Me.pbChangeDate.Text = "&Datumsberereich verschieben"
        Me.pbChangeDate.TextOnlyEditable = False
        Me.pbChangeDate.ToolTipText = ""
        Me.pbChangeDate.TransparentColor = "#D4D0C8"
        Me.pbChangeDate.UserdefindPicture = Nothing
        Me.pbChangeDate.UseVisualStyleBackColor = True
        Me.pbChangeDate.Valence = 0
        '
        'WadGenerate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 421)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.frOptional)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.Controls.Add(Me.pbGenerate)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frMain)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadGenerate"
        Me.Text = "Datensätze generieren"
        Me.frMain.ResumeLayout(False)
        Me.frMain.PerformLayout()
        CType(Me.nudTypPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNumberOfPatients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.frOptional.ResumeLayout(False)
        Me.frOptional.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frMain As Controls1.Frame
    Friend WithEvents lbNumberOfPatients As Controls1.Label
    Friend WithEvents nudNumberOfPatients As Controls1.NumericUpDown
    Friend WithEvents lbTypPercent2 As Controls1.Label
    Friend WithEvents nudTypPercent As Controls1.NumericUpDown
    Friend WithEvents lbTypPercent As Controls1.Label
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbGenerate As Controls1.PushButton
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents pbStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbFromTo As Controls1.Label
    Friend WithEvents lbListsTo As Controls1.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents frOptional As Controls1.Frame
    Friend WithEvents cbDeleteCasesAndPatients As Controls1.CheckBox
    Friend WithEvents Frame1 As Controls1.Frame
    Friend WithEvents pbChangeDate As Controls1.PushButton
    Friend WithEvents pbChangeFallid As Controls1.PushButton
    Friend WithEvents pbChangePatid As Controls1.PushButton
    Friend WithEvents pbDeleteTyp1 As Controls1.PushButton
End Class
