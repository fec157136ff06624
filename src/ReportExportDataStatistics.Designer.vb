<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportExportDataStatistics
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportExportDataStatistics))
        Me.frValueCounter = New Controls1.Frame
        Me.dfEmpty = New Controls1.DataField
        Me.lbEmpty = New Controls1.Label
        Me.dfSeparateValues = New Controls1.DataField
        Me.lbSeparateValues = New Controls1.Label
        Me.dfCount = New Controls1.DataField
        Me.lbCount = New Controls1.Label
        Me.dfNegative = New Controls1.DataField
        Me.lbNegative = New Controls1.Label
        Me.dfNotEvaluableValues = New Controls1.DataField
        Me.lbNotEvaluableValues = New Controls1.Label
        Me.dfZero = New Controls1.DataField
        Me.lbZero = New Controls1.Label
        Me.dfCountAll = New Controls1.DataField
        Me.lbCountAll = New Controls1.Label
        Me.frOptions = New Controls1.Frame
        Me.cbEmpty = New Controls1.CheckBox
        Me.cbNotEvaluableValues = New Controls1.CheckBox
        Me.cbNoNegativeValue = New Controls1.CheckBox
        Me.cbNoZeroValues = New Controls1.CheckBox
        Me.frStatistics = New Controls1.Frame
        Me.dfMax = New Controls1.DataField
        Me.lbMax = New Controls1.Label
        Me.dfMin = New Controls1.DataField
        Me.lbMin = New Controls1.Label
        Me.dfVariance = New Controls1.DataField
        Me.lbVariance = New Controls1.Label
        Me.dfStandardDeviation = New Controls1.DataField
        Me.lbStandardDeviation = New Controls1.Label
        Me.dfMedian = New Controls1.DataField
        Me.lbMedian = New Controls1.Label
        Me.dfMean = New Controls1.DataField
        Me.lbMean = New Controls1.Label
        Me.dfSum = New Controls1.DataField
        Me.lbSum = New Controls1.Label
        Me.frPercentageFrequency = New Controls1.Frame
        Me.tblPercentageFrequency = New System.Windows.Forms.DataGridView
        Me.pbExport = New Controls1.PushButton
        Me.pbClose = New Controls1.PushButton
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog
        Me.pbExport2 = New Controls1.PushButton
        Me.frValueCounter.SuspendLayout()
        Me.frOptions.SuspendLayout()
        Me.frStatistics.SuspendLayout()
        Me.frPercentageFrequency.SuspendLayout()
        CType(Me.tblPercentageFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frValueCounter
        '
        Me.frValueCounter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frValueCounter.Controls.Add(Me.dfEmpty)
        Me.frValueCounter.Controls.Add(Me.lbEmpty)
        Me.frValueCounter.Controls.Add(Me.dfSeparateValues)
        Me.frValueCounter.Controls.Add(Me.lbSeparateValues)
        Me.frValueCounter.Controls.Add(Me.dfCount)
        Me.frValueCounter.Controls.Add(Me.lbCount)
        Me.frValueCounter.Controls.Add(Me.dfNegative)
        Me.frValueCounter.Controls.Add(Me.lbNegative)
        Me.frValueCounter.Controls.Add(Me.dfNotEvaluableValues)
        Me.frValueCounter.Controls.Add(Me.lbNotEvaluableValues)
        Me.frValueCounter.Controls.Add(Me.dfZero)
        Me.frValueCounter.Controls.Add(Me.lbZero)
        Me.frValueCounter.Controls.Add(Me.dfCountAll)
        Me.frValueCounter.Controls.Add(Me.lbCountAll)
        Me.frValueCounter.Cursor = System.Windows.Forms.Cursors.Default
        Me.frValueCounter.Editable = False
        Me.frValueCounter.FitToGrid = False
        Me.frValueCounter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frValueCounter.FixLanguage = False
        Me.frValueCounter.Glass = False
        Me.frValueCounter.Location = New System.Drawing.Point(12, 66)
        Me.frValueCounter.Mark = False
        Me.frValueCounter.Name = "frValueCounter"
        Me.frValueCounter.ReducedEditable = False
        Me.frValueCounter.Root = False
        Me.frValueCounter.Size = New System.Drawing.Size(735, 73)
        Me.frValueCounter.TabIndex = 1
        Me.frValueCounter.TabStop = False
        Me.frValueCounter.TextOnlyEditable = False
        Me.frValueCounter.TranslateDeleteQuestion = ""
        '
        'dfEmpty
        '
        Me.dfEmpty.AutoTime = False
        Me.dfEmpty.BackColor = System.Drawing.SystemColors.Control
        Me.dfEmpty.Code = Nothing
        Me.dfEmpty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEmpty.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfEmpty.Editable = False
        Me.dfEmpty.ErrorProvider = True
        Me.dfEmpty.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfEmpty.FitToGrid = False
        Me.dfEmpty.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEmpty.FixLanguage = False
        Me.dfEmpty.Format = ""
        Me.dfEmpty.HelpKeyword = Nothing
        Me.dfEmpty.HelpNamespace = Nothing
        Me.dfEmpty.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEmpty.HelpString = Nothing
        Me.dfEmpty.Location = New System.Drawing.Point(503, 18)
        Me.dfEmpty.Mark = False
        Me.dfEmpty.Mask = ""
        Me.dfEmpty.MaxValue = 0.0R
        Me.dfEmpty.MinValue = 0.0R
        Me.dfEmpty.Name = "dfEmpty"
        Me.dfEmpty.OldName = ""
        Me.dfEmpty.PrimaryKey = False
        Me.dfEmpty.PrimaryKeyIndex = 0
        Me.dfEmpty.ReadOnly = True
        Me.dfEmpty.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfEmpty.ReadOnlyField = True
        Me.dfEmpty.ReducedEditable = False
        Me.dfEmpty.ShowHelp = False
        Me.dfEmpty.Size = New System.Drawing.Size(57, 20)
        Me.dfEmpty.SubMask = ""
        Me.dfEmpty.TabIndex = 7
        Me.dfEmpty.TextOnlyEditable = False
        Me.dfEmpty.ToolTipText = ""
        Me.dfEmpty.Valence = 0
        Me.dfEmpty.Value = ""
        '
        'lbEmpty
        '
        Me.lbEmpty.AutoSize = True
        Me.lbEmpty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbEmpty.Editable = False
        Me.lbEmpty.FitToGrid = False
        Me.lbEmpty.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbEmpty.FixLanguage = False
        Me.lbEmpty.Glass = False
        Me.lbEmpty.Heading = False
        Me.lbEmpty.HelpKeyword = Nothing
        Me.lbEmpty.HelpNamespace = Nothing
        Me.lbEmpty.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEmpty.HelpString = Nothing
        Me.lbEmpty.Location = New System.Drawing.Point(469, 21)
        Me.lbEmpty.Mark = False
        Me.lbEmpty.Name = "lbEmpty"
        Me.lbEmpty.ReducedEditable = False
        Me.lbEmpty.ShowHelp = False
        Me.lbEmpty.Size = New System.Drawing.Size(28, 13)
        Me.lbEmpty.TabIndex = 6
        Me.lbEmpty.Text = "Leer"
        Me.lbEmpty.TextOnlyEditable = False
        '
        'dfSeparateValues
        '
        Me.dfSeparateValues.AutoTime = False
        Me.dfSeparateValues.BackColor = System.Drawing.SystemColors.Control
        Me.dfSeparateValues.Code = Nothing
        Me.dfSeparateValues.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSeparateValues.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfSeparateValues.Editable = False
        Me.dfSeparateValues.ErrorProvider = True
        Me.dfSeparateValues.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfSeparateValues.FitToGrid = False
        Me.dfSeparateValues.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSeparateValues.FixLanguage = False
        Me.dfSeparateValues.Format = ""
        Me.dfSeparateValues.HelpKeyword = Nothing
        Me.dfSeparateValues.HelpNamespace = Nothing
        Me.dfSeparateValues.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSeparateValues.HelpString = Nothing
        Me.dfSeparateValues.Location = New System.Drawing.Point(658, 41)
        Me.dfSeparateValues.Mark = False
        Me.dfSeparateValues.Mask = ""
        Me.dfSeparateValues.MaxValue = 0.0R
        Me.dfSeparateValues.MinValue = 0.0R
        Me.dfSeparateValues.Name = "dfSeparateValues"
        Me.dfSeparateValues.OldName = ""
        Me.dfSeparateValues.PrimaryKey = False
        Me.dfSeparateValues.PrimaryKeyIndex = 0
        Me.dfSeparateValues.ReadOnly = True
        Me.dfSeparateValues.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSeparateValues.ReadOnlyField = True
        Me.dfSeparateValues.ReducedEditable = False
        Me.dfSeparateValues.ShowHelp = False
        Me.dfSeparateValues.Size = New System.Drawing.Size(57, 20)
        Me.dfSeparateValues.SubMask = ""
        Me.dfSeparateValues.TabIndex = 13
        Me.dfSeparateValues.TextOnlyEditable = False
        Me.dfSeparateValues.ToolTipText = ""
        Me.dfSeparateValues.Valence = 0
        Me.dfSeparateValues.Value = ""
        '
        'lbSeparateValues
        '
        Me.lbSeparateValues.AutoSize = True
        Me.lbSeparateValues.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSeparateValues.Editable = False
        Me.lbSeparateValues.FitToGrid = False
        Me.lbSeparateValues.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSeparateValues.FixLanguage = False
        Me.lbSeparateValues.Glass = False
        Me.lbSeparateValues.Heading = False
        Me.lbSeparateValues.HelpKeyword = Nothing
        Me.lbSeparateValues.HelpNamespace = Nothing
        Me.lbSeparateValues.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSeparateValues.HelpString = Nothing
        Me.lbSeparateValues.Location = New System.Drawing.Point(478, 45)
        Me.lbSeparateValues.Mark = False
        Me.lbSeparateValues.Name = "lbSeparateValues"
        Me.lbSeparateValues.ReducedEditable = False
        Me.lbSeparateValues.ShowHelp = False
        Me.lbSeparateValues.Size = New System.Drawing.Size(154, 13)
        Me.lbSeparateValues.TabIndex = 12
        Me.lbSeparateValues.Text = "Anzahl unterschiedlicher Werte"
        Me.lbSeparateValues.TextOnlyEditable = False
        '
        'dfCount
        '
        Me.dfCount.AutoTime = False
        Me.dfCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfCount.Code = Nothing
        Me.dfCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCount.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfCount.Editable = False
        Me.dfCount.ErrorProvider = True
        Me.dfCount.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfCount.FitToGrid = False
        Me.dfCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCount.FixLanguage = False
        Me.dfCount.Format = ""
        Me.dfCount.HelpKeyword = Nothing
        Me.dfCount.HelpNamespace = Nothing
        Me.dfCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCount.HelpString = Nothing
        Me.dfCount.Location = New System.Drawing.Point(229, 44)
        Me.dfCount.Mark = False
        Me.dfCount.Mask = ""
        Me.dfCount.MaxValue = 0.0R
        Me.dfCount.MinValue = 0.0R
        Me.dfCount.Name = "dfCount"
        Me.dfCount.OldName = ""
        Me.dfCount.PrimaryKey = False
        Me.dfCount.PrimaryKeyIndex = 0
        Me.dfCount.ReadOnly = True
        Me.dfCount.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCount.ReadOnlyField = True
        Me.dfCount.ReducedEditable = False
        Me.dfCount.ShowHelp = False
        Me.dfCount.Size = New System.Drawing.Size(57, 20)
        Me.dfCount.SubMask = ""
        Me.dfCount.TabIndex = 11
        Me.dfCount.TextOnlyEditable = False
        Me.dfCount.ToolTipText = ""
        Me.dfCount.Valence = 0
        Me.dfCount.Value = ""
        '
        'lbCount
        '
        Me.lbCount.AutoSize = True
        Me.lbCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCount.Editable = False
        Me.lbCount.FitToGrid = False
        Me.lbCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCount.FixLanguage = False
        Me.lbCount.Glass = False
        Me.lbCount.Heading = False
        Me.lbCount.HelpKeyword = Nothing
        Me.lbCount.HelpNamespace = Nothing
        Me.lbCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCount.HelpString = Nothing
        Me.lbCount.Location = New System.Drawing.Point(20, 48)
        Me.lbCount.Mark = False
        Me.lbCount.Name = "lbCount"
        Me.lbCount.ReducedEditable = False
        Me.lbCount.ShowHelp = False
        Me.lbCount.Size = New System.Drawing.Size(193, 13)
        Me.lbCount.TabIndex = 10
        Me.lbCount.Text = "Anzahl Werte für die Statistikfunktionen"
        Me.lbCount.TextOnlyEditable = False
        '
        'dfNegative
        '
        Me.dfNegative.AutoTime = False
        Me.dfNegative.BackColor = System.Drawing.SystemColors.Control
        Me.dfNegative.Code = Nothing
        Me.dfNegative.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNegative.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfNegative.Editable = False
        Me.dfNegative.ErrorProvider = True
        Me.dfNegative.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfNegative.FitToGrid = False
        Me.dfNegative.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNegative.FixLanguage = False
        Me.dfNegative.Format = ""
        Me.dfNegative.HelpKeyword = Nothing
        Me.dfNegative.HelpNamespace = Nothing
        Me.dfNegative.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNegative.HelpString = Nothing
        Me.dfNegative.Location = New System.Drawing.Point(394, 18)
        Me.dfNegative.Mark = False
        Me.dfNegative.Mask = ""
        Me.dfNegative.MaxValue = 0.0R
        Me.dfNegative.MinValue = 0.0R
        Me.dfNegative.Name = "dfNegative"
        Me.dfNegative.OldName = ""
        Me.dfNegative.PrimaryKey = False
        Me.dfNegative.PrimaryKeyIndex = 0
        Me.dfNegative.ReadOnly = True
        Me.dfNegative.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNegative.ReadOnlyField = True
        Me.dfNegative.ReducedEditable = False
        Me.dfNegative.ShowHelp = False
        Me.dfNegative.Size = New System.Drawing.Size(57, 20)
        Me.dfNegative.SubMask = ""
        Me.dfNegative.TabIndex = 5
        Me.dfNegative.TextOnlyEditable = False
        Me.dfNegative.ToolTipText = ""
        Me.dfNegative.Valence = 0
        Me.dfNegative.Value = ""
        '
        'lbNegative
        '
        Me.lbNegative.AutoSize = True
        Me.lbNegative.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNegative.Editable = False
        Me.lbNegative.FitToGrid = False
        Me.lbNegative.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNegative.FixLanguage = False
        Me.lbNegative.Glass = False
        Me.lbNegative.Heading = False
        Me.lbNegative.HelpKeyword = Nothing
        Me.lbNegative.HelpNamespace = Nothing
        Me.lbNegative.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNegative.HelpString = Nothing
        Me.lbNegative.Location = New System.Drawing.Point(306, 22)
        Me.lbNegative.Mark = False
        Me.lbNegative.Name = "lbNegative"
        Me.lbNegative.ReducedEditable = False
        Me.lbNegative.ShowHelp = False
        Me.lbNegative.Size = New System.Drawing.Size(82, 13)
        Me.lbNegative.TabIndex = 4
        Me.lbNegative.Text = "Negative Werte"
        Me.lbNegative.TextOnlyEditable = False
        '
        'dfNotEvaluableValues
        '
        Me.dfNotEvaluableValues.AutoTime = False
        Me.dfNotEvaluableValues.BackColor = System.Drawing.SystemColors.Control
        Me.dfNotEvaluableValues.Code = Nothing
        Me.dfNotEvaluableValues.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNotEvaluableValues.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfNotEvaluableValues.Editable = False
        Me.dfNotEvaluableValues.ErrorProvider = True
        Me.dfNotEvaluableValues.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfNotEvaluableValues.FitToGrid = False
        Me.dfNotEvaluableValues.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNotEvaluableValues.FixLanguage = False
        Me.dfNotEvaluableValues.Format = ""
        Me.dfNotEvaluableValues.HelpKeyword = Nothing
        Me.dfNotEvaluableValues.HelpNamespace = Nothing
        Me.dfNotEvaluableValues.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNotEvaluableValues.HelpString = Nothing
        Me.dfNotEvaluableValues.Location = New System.Drawing.Point(658, 18)
        Me.dfNotEvaluableValues.Mark = False
        Me.dfNotEvaluableValues.Mask = ""
        Me.dfNotEvaluableValues.MaxValue = 0.0R
        Me.dfNotEvaluableValues.MinValue = 0.0R
        Me.dfNotEvaluableValues.Name = "dfNotEvaluableValues"
        Me.dfNotEvaluableValues.OldName = ""
        Me.dfNotEvaluableValues.PrimaryKey = False
        Me.dfNotEvaluableValues.PrimaryKeyIndex = 0
        Me.dfNotEvaluableValues.ReadOnly = True
        Me.dfNotEvaluableValues.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNotEvaluableValues.ReadOnlyField = True
        Me.dfNotEvaluableValues.ReducedEditable = False
        Me.dfNotEvaluableValues.ShowHelp = False
        Me.dfNotEvaluableValues.Size = New System.Drawing.Size(57, 20)
        Me.dfNotEvaluableValues.SubMask = ""
        Me.dfNotEvaluableValues.TabIndex = 9
        Me.dfNotEvaluableValues.TextOnlyEditable = False
        Me.dfNotEvaluableValues.ToolTipText = ""
        Me.dfNotEvaluableValues.Valence = 0
        Me.dfNotEvaluableValues.Value = ""
        '
        'lbNotEvaluableValues
        '
        Me.lbNotEvaluableValues.AutoSize = True
        Me.lbNotEvaluableValues.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNotEvaluableValues.Editable = False
        Me.lbNotEvaluableValues.FitToGrid = False
        Me.lbNotEvaluableValues.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNotEvaluableValues.FixLanguage = False
        Me.lbNotEvaluableValues.Glass = False
        Me.lbNotEvaluableValues.Heading = False
        Me.lbNotEvaluableValues.HelpKeyword = Nothing
        Me.lbNotEvaluableValues.HelpNamespace = Nothing
        Me.lbNotEvaluableValues.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNotEvaluableValues.HelpString = Nothing
        Me.lbNotEvaluableValues.Location = New System.Drawing.Point(565, 21)
        Me.lbNotEvaluableValues.Mark = False
        Me.lbNotEvaluableValues.Name = "lbNotEvaluableValues"
        Me.lbNotEvaluableValues.ReducedEditable = False
        Me.lbNotEvaluableValues.ShowHelp = False
        Me.lbNotEvaluableValues.Size = New System.Drawing.Size(87, 13)
        Me.lbNotEvaluableValues.TabIndex = 8
        Me.lbNotEvaluableValues.Text = "Nicht auswertbar"
        Me.lbNotEvaluableValues.TextOnlyEditable = False
        '
        'dfZero
        '
        Me.dfZero.AutoTime = False
        Me.dfZero.BackColor = System.Drawing.SystemColors.Control
        Me.dfZero.Code = Nothing
        Me.dfZero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfZero.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfZero.Editable = False
        Me.dfZero.ErrorProvider = True
        Me.dfZero.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfZero.FitToGrid = False
        Me.dfZero.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfZero.FixLanguage = False
        Me.dfZero.Format = ""
        Me.dfZero.HelpKeyword = Nothing
        Me.dfZero.HelpNamespace = Nothing
        Me.dfZero.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfZero.HelpString = Nothing
        Me.dfZero.Location = New System.Drawing.Point(229, 18)
        Me.dfZero.Mark = False
        Me.dfZero.Mask = ""
        Me.dfZero.MaxValue = 0.0R
        Me.dfZero.MinValue = 0.0R
        Me.dfZero.Name = "dfZero"
        Me.dfZero.OldName = ""
        Me.dfZero.PrimaryKey = False
        Me.dfZero.PrimaryKeyIndex = 0
        Me.dfZero.ReadOnly = True
        Me.dfZero.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfZero.ReadOnlyField = True
        Me.dfZero.ReducedEditable = False
        Me.dfZero.ShowHelp = False
        Me.dfZero.Size = New System.Drawing.Size(57, 20)
        Me.dfZero.SubMask = ""
        Me.dfZero.TabIndex = 3
        Me.dfZero.TextOnlyEditable = False
        Me.dfZero.ToolTipText = ""
        Me.dfZero.Valence = 0
        Me.dfZero.Value = ""
        '
        'lbZero
        '
        Me.lbZero.AutoSize = True
        Me.lbZero.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbZero.Editable = False
        Me.lbZero.FitToGrid = False
        Me.lbZero.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbZero.FixLanguage = False
        Me.lbZero.Glass = False
        Me.lbZero.Heading = False
        Me.lbZero.HelpKeyword = Nothing
        Me.lbZero.HelpNamespace = Nothing
        Me.lbZero.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbZero.HelpString = Nothing
        Me.lbZero.Location = New System.Drawing.Point(171, 22)
        Me.lbZero.Mark = False
        Me.lbZero.Name = "lbZero"
        Me.lbZero.ReducedEditable = False
        Me.lbZero.ShowHelp = False
        Me.lbZero.Size = New System.Drawing.Size(45, 13)
        Me.lbZero.TabIndex = 2
        Me.lbZero.Text = "0-Werte"
        Me.lbZero.TextOnlyEditable = False
        '
        'dfCountAll
        '
        Me.dfCountAll.AutoTime = False
        Me.dfCountAll.BackColor = System.Drawing.SystemColors.Control
        Me.dfCountAll.Code = Nothing
        Me.dfCountAll.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCountAll.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfCountAll.Editable = False
        Me.dfCountAll.ErrorProvider = True
        Me.dfCountAll.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfCountAll.FitToGrid = False
        Me.dfCountAll.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCountAll.FixLanguage = False
        Me.dfCountAll.Format = ""
        Me.dfCountAll.HelpKeyword = Nothing
        Me.dfCountAll.HelpNamespace = Nothing
        Me.dfCountAll.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCountAll.HelpString = Nothing
        Me.dfCountAll.Location = New System.Drawing.Point(97, 18)
        Me.dfCountAll.Mark = False
        Me.dfCountAll.Mask = ""
        Me.dfCountAll.MaxValue = 0.0R
        Me.dfCountAll.MinValue = 0.0R
        Me.dfCountAll.Name = "dfCountAll"
        Me.dfCountAll.OldName = ""
        Me.dfCountAll.PrimaryKey = False
        Me.dfCountAll.PrimaryKeyIndex = 0
        Me.dfCountAll.ReadOnly = True
        Me.dfCountAll.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCountAll.ReadOnlyField = True
        Me.dfCountAll.ReducedEditable = False
        Me.dfCountAll.ShowHelp = False
        Me.dfCountAll.Size = New System.Drawing.Size(57, 20)
        Me.dfCountAll.SubMask = ""
        Me.dfCountAll.TabIndex = 1
        Me.dfCountAll.TextOnlyEditable = False
        Me.dfCountAll.ToolTipText = ""
        Me.dfCountAll.Valence = 0
        Me.dfCountAll.Value = ""
        '
        'lbCountAll
        '
        Me.lbCountAll.AutoSize = True
        Me.lbCountAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCountAll.Editable = False
        Me.lbCountAll.FitToGrid = False
        Me.lbCountAll.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCountAll.FixLanguage = False
        Me.lbCountAll.Glass = False
        Me.lbCountAll.Heading = False
        Me.lbCountAll.HelpKeyword = Nothing
        Me.lbCountAll.HelpNamespace = Nothing
        Me.lbCountAll.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCountAll.HelpString = Nothing
        Me.lbCountAll.Location = New System.Drawing.Point(20, 22)
        Me.lbCountAll.Mark = False
        Me.lbCountAll.Name = "lbCountAll"
        Me.lbCountAll.ReducedEditable = False
        Me.lbCountAll.ShowHelp = False
        Me.lbCountAll.Size = New System.Drawing.Size(71, 13)
        Me.lbCountAll.TabIndex = 0
        Me.lbCountAll.Text = "Anzahl Werte"
        Me.lbCountAll.TextOnlyEditable = False
        '
        'frOptions
        '
        Me.frOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frOptions.Controls.Add(Me.cbEmpty)
        Me.frOptions.Controls.Add(Me.cbNotEvaluableValues)
        Me.frOptions.Controls.Add(Me.cbNoNegativeValue)
        Me.frOptions.Controls.Add(Me.cbNoZeroValues)
        Me.frOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.frOptions.Editable = False
        Me.frOptions.FitToGrid = False
        Me.frOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frOptions.FixLanguage = False
        Me.frOptions.Glass = False
        Me.frOptions.Location = New System.Drawing.Point(12, 12)
        Me.frOptions.Mark = False
        Me.frOptions.Name = "frOptions"
        Me.frOptions.ReducedEditable = False
        Me.frOptions.Root = False
        Me.frOptions.Size = New System.Drawing.Size(735, 48)
        Me.frOptions.TabIndex = 0
        Me.frOptions.TabStop = False
        Me.frOptions.Text = "Einstellungen"
        Me.frOptions.TextOnlyEditable = False
        Me.frOptions.TranslateDeleteQuestion = ""
        '
        'cbEmpty
        '
        Me.cbEmpty.AutoSize = True
        Me.cbEmpty.Code = Nothing
        Me.cbEmpty.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEmpty.Editable = False
        Me.cbEmpty.FitToGrid = False
        Me.cbEmpty.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbEmpty.FixLanguage = False
        Me.cbEmpty.Glass = False
        Me.cbEmpty.HelpKeyword = Nothing
        Me.cbEmpty.HelpNamespace = Nothing
        Me.cbEmpty.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbEmpty.HelpString = Nothing
        Me.cbEmpty.Location = New System.Drawing.Point(408, 19)
        Me.cbEmpty.Mark = False
        Me.cbEmpty.Name = "cbEmpty"
        Me.cbEmpty.OldName = ""
        Me.cbEmpty.ReducedEditable = False
        Me.cbEmpty.ShowHelp = False
        Me.cbEmpty.Size = New System.Drawing.Size(125, 17)
        Me.cbEmpty.TabIndex = 2
        Me.cbEmpty.Text = "Leer als 0 behandeln"
        Me.cbEmpty.TextOnlyEditable = False
        Me.cbEmpty.ToolTipText = ""
        Me.cbEmpty.UseVisualStyleBackColor = False
        '
        'cbNotEvaluableValues
        '
        Me.cbNotEvaluableValues.AutoSize = True
        Me.cbNotEvaluableValues.Code = Nothing
        Me.cbNotEvaluableValues.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNotEvaluableValues.Editable = False
        Me.cbNotEvaluableValues.FitToGrid = False
        Me.cbNotEvaluableValues.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbNotEvaluableValues.FixLanguage = False
        Me.cbNotEvaluableValues.Glass = False
        Me.cbNotEvaluableValues.HelpKeyword = Nothing
        Me.cbNotEvaluableValues.HelpNamespace = Nothing
        Me.cbNotEvaluableValues.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNotEvaluableValues.HelpString = Nothing
        Me.cbNotEvaluableValues.Location = New System.Drawing.Point(545, 19)
        Me.cbNotEvaluableValues.Mark = False
        Me.cbNotEvaluableValues.Name = "cbNotEvaluableValues"
        Me.cbNotEvaluableValues.OldName = ""
        Me.cbNotEvaluableValues.ReducedEditable = False
        Me.cbNotEvaluableValues.ShowHelp = False
        Me.cbNotEvaluableValues.Size = New System.Drawing.Size(184, 17)
        Me.cbNotEvaluableValues.TabIndex = 3
        Me.cbNotEvaluableValues.Text = "Nicht auswertbar als 0 behandeln"
        Me.cbNotEvaluableValues.TextOnlyEditable = False
        Me.cbNotEvaluableValues.ToolTipText = ""
        Me.cbNotEvaluableValues.UseVisualStyleBackColor = False
        '
        'cbNoNegativeValue
        '
        Me.cbNoNegativeValue.AutoSize = True
        Me.cbNoNegativeValue.Code = Nothing
        Me.cbNoNegativeValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNoNegativeValue.Editable = False
        Me.cbNoNegativeValue.FitToGrid = False
        Me.cbNoNegativeValue.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbNoNegativeValue.FixLanguage = False
        Me.cbNoNegativeValue.Glass = False
        Me.cbNoNegativeValue.HelpKeyword = Nothing
        Me.cbNoNegativeValue.HelpNamespace = Nothing
        Me.cbNoNegativeValue.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNoNegativeValue.HelpString = Nothing
        Me.cbNoNegativeValue.Location = New System.Drawing.Point(197, 19)
        Me.cbNoNegativeValue.Mark = False
        Me.cbNoNegativeValue.Name = "cbNoNegativeValue"
        Me.cbNoNegativeValue.OldName = ""
        Me.cbNoNegativeValue.ReducedEditable = False
        Me.cbNoNegativeValue.ShowHelp = False
        Me.cbNoNegativeValue.Size = New System.Drawing.Size(205, 17)
        Me.cbNoNegativeValue.TabIndex = 1
        Me.cbNoNegativeValue.Text = "Negative Werte nicht berücksichtigen"
        Me.cbNoNegativeValue.TextOnlyEditable = False
        Me.cbNoNegativeValue.ToolTipText = ""
        Me.cbNoNegativeValue.UseVisualStyleBackColor = False
        '
        'cbNoZeroValues
        '
        Me.cbNoZeroValues.AutoSize = True
        Me.cbNoZeroValues.Code = Nothing
        Me.cbNoZeroValues.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNoZeroValues.Editable = False
        Me.cbNoZeroValues.FitToGrid = False
        Me.cbNoZeroValues.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbNoZeroValues.FixLanguage = False
        Me.cbNoZeroValues.Glass = False
        Me.cbNoZeroValues.HelpKeyword = Nothing
        Me.cbNoZeroValues.HelpNamespace = Nothing
        Me.cbNoZeroValues.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNoZeroValues.HelpString = Nothing
        Me.cbNoZeroValues.Location = New System.Drawing.Point(23, 19)
        Me.cbNoZeroValues.Mark = False
        Me.cbNoZeroValues.Name = "cbNoZeroValues"
        Me.cbNoZeroValues.OldName = ""
        Me.cbNoZeroValues.ReducedEditable = False
        Me.cbNoZeroValues.ShowHelp = False
        Me.cbNoZeroValues.Size = New System.Drawing.Size(168, 17)
        Me.cbNoZeroValues.TabIndex = 0
        Me.cbNoZeroValues.Text = "0-Werte nicht berücksichtigen"
        Me.cbNoZeroValues.TextOnlyEditable = False
        Me.cbNoZeroValues.ToolTipText = ""
        Me.cbNoZeroValues.UseVisualStyleBackColor = False
        '
        'frStatistics
        '
        Me.frStatistics.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frStatistics.Controls.Add(Me.dfMax)
        Me.frStatistics.Controls.Add(Me.lbMax)
        Me.frStatistics.Controls.Add(Me.dfMin)
        Me.frStatistics.Controls.Add(Me.lbMin)
        Me.frStatistics.Controls.Add(Me.dfVariance)
        Me.frStatistics.Controls.Add(Me.lbVariance)
        Me.frStatistics.Controls.Add(Me.dfStandardDeviation)
        Me.frStatistics.Controls.Add(Me.lbStandardDeviation)
        Me.frStatistics.Controls.Add(Me.dfMedian)
        Me.frStatistics.Controls.Add(Me.lbMedian)
        Me.frStatistics.Controls.Add(Me.dfMean)
        Me.frStatistics.Controls.Add(Me.lbMean)
        Me.frStatistics.Controls.Add(Me.dfSum)
        Me.frStatistics.Controls.Add(Me.lbSum)
        Me.frStatistics.Cursor = System.Windows.Forms.Cursors.Default
        Me.frStatistics.Editable = False
        Me.frStatistics.FitToGrid = False
        Me.frStatistics.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frStatistics.FixLanguage = False
        Me.frStatistics.Glass = False
        Me.frStatistics.Location = New System.Drawing.Point(12, 146)
        Me.frStatistics.Mark = False
        Me.frStatistics.Name = "frStatistics"
        Me.frStatistics.ReducedEditable = False
        Me.frStatistics.Root = False
        Me.frStatistics.Size = New System.Drawing.Size(735, 80)
        Me.frStatistics.TabIndex = 2
        Me.frStatistics.TabStop = False
        Me.frStatistics.TextOnlyEditable = False
        Me.frStatistics.TranslateDeleteQuestion = ""
        '
        'dfMax
        '
        Me.dfMax.AutoTime = False
        Me.dfMax.BackColor = System.Drawing.SystemColors.Control
        Me.dfMax.Code = Nothing
        Me.dfMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMax.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfMax.Editable = False
        Me.dfMax.ErrorProvider = True
        Me.dfMax.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfMax.FitToGrid = False
        Me.dfMax.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMax.FixLanguage = False
        Me.dfMax.Format = ""
        Me.dfMax.HelpKeyword = Nothing
        Me.dfMax.HelpNamespace = Nothing
        Me.dfMax.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMax.HelpString = Nothing
        Me.dfMax.Location = New System.Drawing.Point(394, 18)
        Me.dfMax.Mark = False
        Me.dfMax.Mask = ""
        Me.dfMax.MaxValue = 0.0R
        Me.dfMax.MinValue = 0.0R
        Me.dfMax.Name = "dfMax"
        Me.dfMax.OldName = ""
        Me.dfMax.PrimaryKey = False
        Me.dfMax.PrimaryKeyIndex = 0
        Me.dfMax.ReadOnly = True
        Me.dfMax.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMax.ReadOnlyField = True
        Me.dfMax.ReducedEditable = False
        Me.dfMax.ShowHelp = False
        Me.dfMax.Size = New System.Drawing.Size(57, 20)
        Me.dfMax.SubMask = ""
        Me.dfMax.TabIndex = 5
        Me.dfMax.TextOnlyEditable = False
        Me.dfMax.ToolTipText = ""
        Me.dfMax.Valence = 0
        Me.dfMax.Value = ""
        '
        'lbMax
        '
        Me.lbMax.AutoSize = True
        Me.lbMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMax.Editable = False
        Me.lbMax.FitToGrid = False
        Me.lbMax.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMax.FixLanguage = False
        Me.lbMax.Glass = False
        Me.lbMax.Heading = False
        Me.lbMax.HelpKeyword = Nothing
        Me.lbMax.HelpNamespace = Nothing
        Me.lbMax.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMax.HelpString = Nothing
        Me.lbMax.Location = New System.Drawing.Point(306, 22)
        Me.lbMax.Mark = False
        Me.lbMax.Name = "lbMax"
        Me.lbMax.ReducedEditable = False
        Me.lbMax.ShowHelp = False
        Me.lbMax.Size = New System.Drawing.Size(51, 13)
        Me.lbMax.TabIndex = 4
        Me.lbMax.Text = "Maximum"
        Me.lbMax.TextOnlyEditable = False
        '
        'dfMin
        '
        Me.dfMin.AutoTime = False
        Me.dfMin.BackColor = System.Drawing.SystemColors.Control
        Me.dfMin.Code = Nothing
        Me.dfMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMin.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfMin.Editable = False
        Me.dfMin.ErrorProvider = True
        Me.dfMin.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfMin.FitToGrid = False
        Me.dfMin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMin.FixLanguage = False
        Me.dfMin.Format = ""
        Me.dfMin.HelpKeyword = Nothing
        Me.dfMin.HelpNamespace = Nothing
        Me.dfMin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMin.HelpString = Nothing
        Me.dfMin.Location = New System.Drawing.Point(229, 18)
        Me.dfMin.Mark = False
        Me.dfMin.Mask = ""
        Me.dfMin.MaxValue = 0.0R
        Me.dfMin.MinValue = 0.0R
        Me.dfMin.Name = "dfMin"
        Me.dfMin.OldName = ""
        Me.dfMin.PrimaryKey = False
        Me.dfMin.PrimaryKeyIndex = 0
        Me.dfMin.ReadOnly = True
        Me.dfMin.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMin.ReadOnlyField = True
        Me.dfMin.ReducedEditable = False
        Me.dfMin.ShowHelp = False
        Me.dfMin.Size = New System.Drawing.Size(57, 20)
        Me.dfMin.SubMask = ""
        Me.dfMin.TabIndex = 3
        Me.dfMin.TextOnlyEditable = False
        Me.dfMin.ToolTipText = ""
        Me.dfMin.Valence = 0
        Me.dfMin.Value = ""
        '
        'lbMin
        '
        Me.lbMin.AutoSize = True
        Me.lbMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMin.Editable = False
        Me.lbMin.FitToGrid = False
        Me.lbMin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMin.FixLanguage = False
        Me.lbMin.Glass = False
        Me.lbMin.Heading = False
        Me.lbMin.HelpKeyword = Nothing
        Me.lbMin.HelpNamespace = Nothing
        Me.lbMin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMin.HelpString = Nothing
        Me.lbMin.Location = New System.Drawing.Point(171, 22)
        Me.lbMin.Mark = False
        Me.lbMin.Name = "lbMin"
        Me.lbMin.ReducedEditable = False
        Me.lbMin.ShowHelp = False
        Me.lbMin.Size = New System.Drawing.Size(48, 13)
        Me.lbMin.TabIndex = 2
        Me.lbMin.Text = "Minimum"
        Me.lbMin.TextOnlyEditable = False
        '
        'dfVariance
        '
        Me.dfVariance.AutoTime = False
        Me.dfVariance.BackColor = System.Drawing.SystemColors.Control
        Me.dfVariance.Code = Nothing
        Me.dfVariance.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVariance.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfVariance.Editable = False
        Me.dfVariance.ErrorProvider = True
        Me.dfVariance.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfVariance.FitToGrid = False
        Me.dfVariance.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVariance.FixLanguage = False
        Me.dfVariance.Format = ""
        Me.dfVariance.HelpKeyword = Nothing
        Me.dfVariance.HelpNamespace = Nothing
        Me.dfVariance.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVariance.HelpString = Nothing
        Me.dfVariance.Location = New System.Drawing.Point(319, 44)
        Me.dfVariance.Mark = False
        Me.dfVariance.Mask = ""
        Me.dfVariance.MaxValue = 0.0R
        Me.dfVariance.MinValue = 0.0R
        Me.dfVariance.Name = "dfVariance"
        Me.dfVariance.OldName = ""
        Me.dfVariance.PrimaryKey = False
        Me.dfVariance.PrimaryKeyIndex = 0
        Me.dfVariance.ReadOnly = True
        Me.dfVariance.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVariance.ReadOnlyField = True
        Me.dfVariance.ReducedEditable = False
        Me.dfVariance.ShowHelp = False
        Me.dfVariance.Size = New System.Drawing.Size(132, 20)
        Me.dfVariance.SubMask = ""
        Me.dfVariance.TabIndex = 11
        Me.dfVariance.TextOnlyEditable = False
        Me.dfVariance.ToolTipText = ""
        Me.dfVariance.Valence = 0
        Me.dfVariance.Value = ""
        '
        'lbVariance
        '
        Me.lbVariance.AutoSize = True
        Me.lbVariance.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbVariance.Editable = False
        Me.lbVariance.FitToGrid = False
        Me.lbVariance.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVariance.FixLanguage = False
        Me.lbVariance.Glass = False
        Me.lbVariance.Heading = False
        Me.lbVariance.HelpKeyword = Nothing
        Me.lbVariance.HelpNamespace = Nothing
        Me.lbVariance.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVariance.HelpString = Nothing
        Me.lbVariance.Location = New System.Drawing.Point(260, 48)
        Me.lbVariance.Mark = False
        Me.lbVariance.Name = "lbVariance"
        Me.lbVariance.ReducedEditable = False
        Me.lbVariance.ShowHelp = False
        Me.lbVariance.Size = New System.Drawing.Size(42, 13)
        Me.lbVariance.TabIndex = 10
        Me.lbVariance.Text = "Varianz"
        Me.lbVariance.TextOnlyEditable = False
        '
        'dfStandardDeviation
        '
        Me.dfStandardDeviation.AutoTime = False
        Me.dfStandardDeviation.BackColor = System.Drawing.SystemColors.Control
        Me.dfStandardDeviation.Code = Nothing
        Me.dfStandardDeviation.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfStandardDeviation.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfStandardDeviation.Editable = False
        Me.dfStandardDeviation.ErrorProvider = True
        Me.dfStandardDeviation.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfStandardDeviation.FitToGrid = False
        Me.dfStandardDeviation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfStandardDeviation.FixLanguage = False
        Me.dfStandardDeviation.Format = ""
        Me.dfStandardDeviation.HelpKeyword = Nothing
        Me.dfStandardDeviation.HelpNamespace = Nothing
        Me.dfStandardDeviation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfStandardDeviation.HelpString = Nothing
        Me.dfStandardDeviation.Location = New System.Drawing.Point(583, 44)
        Me.dfStandardDeviation.Mark = False
        Me.dfStandardDeviation.Mask = ""
        Me.dfStandardDeviation.MaxValue = 0.0R
        Me.dfStandardDeviation.MinValue = 0.0R
        Me.dfStandardDeviation.Name = "dfStandardDeviation"
        Me.dfStandardDeviation.OldName = ""
        Me.dfStandardDeviation.PrimaryKey = False
        Me.dfStandardDeviation.PrimaryKeyIndex = 0
        Me.dfStandardDeviation.ReadOnly = True
        Me.dfStandardDeviation.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfStandardDeviation.ReadOnlyField = True
        Me.dfStandardDeviation.ReducedEditable = False
        Me.dfStandardDeviation.ShowHelp = False
        Me.dfStandardDeviation.Size = New System.Drawing.Size(132, 20)
        Me.dfStandardDeviation.SubMask = ""
        Me.dfStandardDeviation.TabIndex = 13
        Me.dfStandardDeviation.TextOnlyEditable = False
        Me.dfStandardDeviation.ToolTipText = ""
        Me.dfStandardDeviation.Valence = 0
        Me.dfStandardDeviation.Value = ""
        '
        'lbStandardDeviation
        '
        Me.lbStandardDeviation.AutoSize = True
        Me.lbStandardDeviation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbStandardDeviation.Editable = False
        Me.lbStandardDeviation.FitToGrid = False
        Me.lbStandardDeviation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbStandardDeviation.FixLanguage = False
        Me.lbStandardDeviation.Glass = False
        Me.lbStandardDeviation.Heading = False
        Me.lbStandardDeviation.HelpKeyword = Nothing
        Me.lbStandardDeviation.HelpNamespace = Nothing
        Me.lbStandardDeviation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbStandardDeviation.HelpString = Nothing
        Me.lbStandardDeviation.Location = New System.Drawing.Point(469, 48)
        Me.lbStandardDeviation.Mark = False
        Me.lbStandardDeviation.Name = "lbStandardDeviation"
        Me.lbStandardDeviation.ReducedEditable = False
        Me.lbStandardDeviation.ShowHelp = False
        Me.lbStandardDeviation.Size = New System.Drawing.Size(108, 13)
        Me.lbStandardDeviation.TabIndex = 12
        Me.lbStandardDeviation.Text = "Standardabweichung"
        Me.lbStandardDeviation.TextOnlyEditable = False
        '
        'dfMedian
        '
        Me.dfMedian.AutoTime = False
        Me.dfMedian.BackColor = System.Drawing.SystemColors.Control
        Me.dfMedian.Code = Nothing
        Me.dfMedian.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMedian.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfMedian.Editable = False
        Me.dfMedian.ErrorProvider = True
        Me.dfMedian.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfMedian.FitToGrid = False
        Me.dfMedian.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMedian.FixLanguage = False
        Me.dfMedian.Format = ""
        Me.dfMedian.HelpKeyword = Nothing
        Me.dfMedian.HelpNamespace = Nothing
        Me.dfMedian.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMedian.HelpString = Nothing
        Me.dfMedian.Location = New System.Drawing.Point(583, 18)
        Me.dfMedian.Mark = False
        Me.dfMedian.Mask = ""
        Me.dfMedian.MaxValue = 0.0R
        Me.dfMedian.MinValue = 0.0R
        Me.dfMedian.Name = "dfMedian"
        Me.dfMedian.OldName = ""
        Me.dfMedian.PrimaryKey = False
        Me.dfMedian.PrimaryKeyIndex = 0
        Me.dfMedian.ReadOnly = True
        Me.dfMedian.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMedian.ReadOnlyField = True
        Me.dfMedian.ReducedEditable = False
        Me.dfMedian.ShowHelp = False
        Me.dfMedian.Size = New System.Drawing.Size(132, 20)
        Me.dfMedian.SubMask = ""
        Me.dfMedian.TabIndex = 7
        Me.dfMedian.TextOnlyEditable = False
        Me.dfMedian.ToolTipText = ""
        Me.dfMedian.Valence = 0
        Me.dfMedian.Value = ""
        '
        'lbMedian
        '
        Me.lbMedian.AutoSize = True
        Me.lbMedian.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMedian.Editable = False
        Me.lbMedian.FitToGrid = False
        Me.lbMedian.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMedian.FixLanguage = False
        Me.lbMedian.Glass = False
        Me.lbMedian.Heading = False
        Me.lbMedian.HelpKeyword = Nothing
        Me.lbMedian.HelpNamespace = Nothing
        Me.lbMedian.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMedian.HelpString = Nothing
        Me.lbMedian.Location = New System.Drawing.Point(469, 22)
        Me.lbMedian.Mark = False
        Me.lbMedian.Name = "lbMedian"
        Me.lbMedian.ReducedEditable = False
        Me.lbMedian.ShowHelp = False
        Me.lbMedian.Size = New System.Drawing.Size(42, 13)
        Me.lbMedian.TabIndex = 6
        Me.lbMedian.Text = "Median"
        Me.lbMedian.TextOnlyEditable = False
        '
        'dfMean
        '
        Me.dfMean.AutoTime = False
        Me.dfMean.BackColor = System.Drawing.SystemColors.Control
        Me.dfMean.Code = Nothing
        Me.dfMean.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMean.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfMean.Editable = False
        Me.dfMean.ErrorProvider = True
        Me.dfMean.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfMean.FitToGrid = False
        Me.dfMean.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMean.FixLanguage = False
        Me.dfMean.Format = ""
        Me.dfMean.HelpKeyword = Nothing
        Me.dfMean.HelpNamespace = Nothing
        Me.dfMean.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMean.HelpString = Nothing
        Me.dfMean.Location = New System.Drawing.Point(97, 44)
        Me.dfMean.Mark = False
        Me.dfMean.Mask = ""
        Me.dfMean.MaxValue = 0.0R
        Me.dfMean.MinValue = 0.0R
        Me.dfMean.Name = "dfMean"
        Me.dfMean.OldName = ""
        Me.dfMean.PrimaryKey = False
        Me.dfMean.PrimaryKeyIndex = 0
        Me.dfMean.ReadOnly = True
        Me.dfMean.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMean.ReadOnlyField = True
        Me.dfMean.ReducedEditable = False
        Me.dfMean.ShowHelp = False
        Me.dfMean.Size = New System.Drawing.Size(132, 20)
        Me.dfMean.SubMask = ""
        Me.dfMean.TabIndex = 9
        Me.dfMean.TextOnlyEditable = False
        Me.dfMean.ToolTipText = ""
        Me.dfMean.Valence = 0
        Me.dfMean.Value = ""
        '
        'lbMean
        '
        Me.lbMean.AutoSize = True
        Me.lbMean.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMean.Editable = False
        Me.lbMean.FitToGrid = False
        Me.lbMean.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMean.FixLanguage = False
        Me.lbMean.Glass = False
        Me.lbMean.Heading = False
        Me.lbMean.HelpKeyword = Nothing
        Me.lbMean.HelpNamespace = Nothing
        Me.lbMean.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMean.HelpString = Nothing
        Me.lbMean.Location = New System.Drawing.Point(20, 48)
        Me.lbMean.Mark = False
        Me.lbMean.Name = "lbMean"
        Me.lbMean.ReducedEditable = False
        Me.lbMean.ShowHelp = False
        Me.lbMean.Size = New System.Drawing.Size(52, 13)
        Me.lbMean.TabIndex = 8
        Me.lbMean.Text = "Mittelwert"
        Me.lbMean.TextOnlyEditable = False
        '
        'dfSum
        '
        Me.dfSum.AutoTime = False
        Me.dfSum.BackColor = System.Drawing.SystemColors.Control
        Me.dfSum.Code = Nothing
        Me.dfSum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSum.DataFieldType = Controls1.DataField.eFieldType.DateDayMonthFourYear
        Me.dfSum.Editable = False
        Me.dfSum.ErrorProvider = True
        Me.dfSum.FieldType = Controls1.DataField.eFieldType2.Continuous
        Me.dfSum.FitToGrid = False
        Me.dfSum.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSum.FixLanguage = False
        Me.dfSum.Format = ""
        Me.dfSum.HelpKeyword = Nothing
        Me.dfSum.HelpNamespace = Nothing
        Me.dfSum.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSum.HelpString = Nothing
        Me.dfSum.Location = New System.Drawing.Point(97, 18)
        Me.dfSum.Mark = False
        Me.dfSum.Mask = ""
        Me.dfSum.MaxValue = 0.0R
        Me.dfSum.MinValue = 0.0R
        Me.dfSum.Name = "dfSum"
        Me.dfSum.OldName = ""
        Me.dfSum.PrimaryKey = False
        Me.dfSum.PrimaryKeyIndex = 0
        Me.dfSum.ReadOnly = True
        Me.dfSum.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSum.ReadOnlyField = True
        Me.dfSum.ReducedEditable = False
        Me.dfSum.ShowHelp = False
        Me.dfSum.Size = New System.Drawing.Size(57, 20)
        Me.dfSum.SubMask = ""
        Me.dfSum.TabIndex = 1
        Me.dfSum.TextOnlyEditable = False
        Me.dfSum.ToolTipText = ""
        Me.dfSum.Valence = 0
        Me.dfSum.Value = ""
        '
        'lbSum
        '
        Me.lbSum.AutoSize = True
        Me.lbSum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSum.Editable = False
        Me.lbSum.FitToGrid = False
        Me.lbSum.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSum.FixLanguage = False
        Me.lbSum.Glass = False
        Me.lbSum.Heading = False
        Me.lbSum.HelpKeyword = Nothing
        Me.lbSum.HelpNamespace = Nothing
        Me.lbSum.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSum.HelpString = Nothing
        Me.lbSum.Location = New System.Drawing.Point(20, 22)
        Me.lbSum.Mark = False
        Me.lbSum.Name = "lbSum"
        Me.lbSum.ReducedEditable = False
        Me.lbSum.ShowHelp = False
        Me.lbSum.Size = New System.Drawing.Size(42, 13)
        Me.lbSum.TabIndex = 0
        Me.lbSum.Text = "Summe"
        Me.lbSum.TextOnlyEditable = False
        '
        'frPercentageFrequency
        '
        Me.frPercentageFrequency.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPercentageFrequency.Controls.Add(Me.tblPercentageFrequency)
        Me.frPercentageFrequency.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPercentageFrequency.Editable = False
        Me.frPercentageFrequency.FitToGrid = False
        Me.frPercentageFrequency.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPercentageFrequency.FixLanguage = False
        Me.frPercentageFrequency.Glass = False
        Me.frPercentageFrequency.Location = New System.Drawing.Point(13, 233)
        Me.frPercentageFrequency.Mark = False
        Me.frPercentageFrequency.Name = "frPercentageFrequency"
        Me.frPercentageFrequency.ReducedEditable = False
        Me.frPercentageFrequency.Root = False
        Me.frPercentageFrequency.Size = New System.Drawing.Size(734, 205)
        Me.frPercentageFrequency.TabIndex = 3
        Me.frPercentageFrequency.TabStop = False
        Me.frPercentageFrequency.Text = "Häufigkeit"
        Me.frPercentageFrequency.TextOnlyEditable = False
        Me.frPercentageFrequency.TranslateDeleteQuestion = ""
        '
        'tblPercentageFrequency
        '
        Me.tblPercentageFrequency.AllowUserToAddRows = False
        Me.tblPercentageFrequency.AllowUserToDeleteRows = False
        Me.tblPercentageFrequency.AllowUserToOrderColumns = True
        Me.tblPercentageFrequency.AllowUserToResizeColumns = False
        Me.tblPercentageFrequency.AllowUserToResizeRows = False
        Me.tblPercentageFrequency.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblPercentageFrequency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblPercentageFrequency.Location = New System.Drawing.Point(3, 16)
        Me.tblPercentageFrequency.Name = "tblPercentageFrequency"
        Me.tblPercentageFrequency.ReadOnly = True
        Me.tblPercentageFrequency.RowHeadersVisible = False
        Me.tblPercentageFrequency.Size = New System.Drawing.Size(728, 186)
        Me.tblPercentageFrequency.TabIndex = 0
        '
        'pbExport
        '
        Me.pbExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbExport.ButtonType = Controls1.PushButton.eButtonType.None
        Me.pbExport.Code = Nothing
        Me.pbExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExport.Editable = False
        Me.pbExport.File = Nothing
        Me.pbExport.FileFilter = Nothing
        Me.pbExport.FitToGrid = False
        Me.pbExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbExport.FixLanguage = False
        Me.pbExport.HelpKeyword = Nothing
        Me.pbExport.HelpNamespace = Nothing
        Me.pbExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbExport.HelpString = Nothing
        Me.pbExport.Location = New System.Drawing.Point(13, 444)
        Me.pbExport.Mark = False
        Me.pbExport.Name = "pbExport"
        Me.pbExport.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbExport.ReducedEditable = False
        Me.pbExport.Report = Nothing
        Me.pbExport.ShowHelp = False
        Me.pbExport.Size = New System.Drawing.Size(75, 23)
        Me.pbExport.TabIndex = 4
        Me.pbExport.Text = "Datenexport"
        Me.pbExport.TextOnlyEditable = False
        Me.pbExport.ToolTipText = ""
        Me.pbExport.TransparentColor = "#D4D0C8"
        Me.pbExport.UserdefindPicture = Nothing
        Me.pbExport.UseVisualStyleBackColor = False
        Me.pbExport.Valence = 0
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbClose.ButtonType = Controls1.PushButton.eButtonType.None
        Me.pbClose.Code = Nothing
        Me.pbClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbClose.Editable = False
        Me.pbClose.File = Nothing
        Me.pbClose.FileFilter = Nothing
        Me.pbClose.FitToGrid = False
        Me.pbClose.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbClose.FixLanguage = False
        Me.pbClose.HelpKeyword = Nothing
        Me.pbClose.HelpNamespace = Nothing
        Me.pbClose.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbClose.HelpString = Nothing
        Me.pbClose.Location = New System.Drawing.Point(669, 444)
        Me.pbClose.Mark = False
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbClose.ReducedEditable = False
        Me.pbClose.Report = Nothing
        Me.pbClose.ShowHelp = False
        Me.pbClose.Size = New System.Drawing.Size(75, 23)
        Me.pbClose.TabIndex = 6
        Me.pbClose.Text = "Schließen"
        Me.pbClose.TextOnlyEditable = False
        Me.pbClose.ToolTipText = ""
        Me.pbClose.TransparentColor = "#D4D0C8"
        Me.pbClose.UserdefindPicture = Nothing
        Me.pbClose.UseVisualStyleBackColor = False
        Me.pbClose.Valence = 0
        '
        'ofdSave
        '
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'pbExport2
        '
        Me.pbExport2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbExport2.ButtonType = Controls1.PushButton.eButtonType.None
        Me.pbExport2.Code = Nothing
        Me.pbExport2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExport2.Editable = False
        Me.pbExport2.File = Nothing
        Me.pbExport2.FileFilter = Nothing
        Me.pbExport2.FitToGrid = False
        Me.pbExport2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbExport2.FixLanguage = False
        Me.pbExport2.HelpKeyword = Nothing
        Me.pbExport2.HelpNamespace = Nothing
        Me.pbExport2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbExport2.HelpString = Nothing
        Me.pbExport2.Location = New System.Drawing.Point(109, 444)
        Me.pbExport2.Mark = False
        Me.pbExport2.Name = "pbExport2"
        Me.pbExport2.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbExport2.ReducedEditable = False
        Me.pbExport2.Report = Nothing
        Me.pbExport2.ShowHelp = False
        Me.pbExport2.Size = New System.Drawing.Size(152, 23)
        Me.pbExport2.TabIndex = 5
        Me.pbExport2.Text = "Datenexport Häufigkeit"
        Me.pbExport2.TextOnlyEditable = False
        Me.pbExport2.ToolTipText = ""
        Me.pbExport2.TransparentColor = "#D4D0C8"
        Me.pbExport2.UserdefindPicture = Nothing
        Me.pbExport2.UseVisualStyleBackColor = False
        Me.pbExport2.Valence = 0
        '
        'ReportExportDataStatistics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 473)
        Me.Controls.Add(Me.pbExport2)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.pbExport)
        Me.Controls.Add(Me.frPercentageFrequency)
        Me.Controls.Add(Me.frStatistics)
        Me.Controls.Add(Me.frOptions)
        Me.Controls.Add(Me.frValueCounter)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(773, 400)
        Me.Name = "ReportExportDataStatistics"
        Me.Text = "Statistik"
        Me.frValueCounter.ResumeLayout(False)
        Me.frValueCounter.PerformLayout()
        Me.frOptions.ResumeLayout(False)
        Me.frOptions.PerformLayout()
        Me.frStatistics.ResumeLayout(False)
        Me.frStatistics.PerformLayout()
        Me.frPercentageFrequency.ResumeLayout(False)
        CType(Me.tblPercentageFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frValueCounter As Controls1.Frame
    Friend WithEvents lbCountAll As Controls1.Label
    Friend WithEvents dfCount As Controls1.DataField
    Friend WithEvents lbCount As Controls1.Label
    Friend WithEvents dfNegative As Controls1.DataField
    Friend WithEvents lbNegative As Controls1.Label
    Friend WithEvents dfNotEvaluableValues As Controls1.DataField
    Friend WithEvents lbNotEvaluableValues As Controls1.Label
    Friend WithEvents dfZero As Controls1.DataField
    Friend WithEvents lbZero As Controls1.Label
    Friend WithEvents dfCountAll As Controls1.DataField
    Friend WithEvents frOptions As Controls1.Frame
    Friend WithEvents cbNotEvaluableValues As Controls1.CheckBox
    Friend WithEvents cbNoNegativeValue As Controls1.CheckBox
    Friend WithEvents cbNoZeroValues As Controls1.CheckBox
    Friend WithEvents frStatistics As Controls1.Frame
    Friend WithEvents dfStandardDeviation As Controls1.DataField
    Friend WithEvents lbStandardDeviation As Controls1.Label
    Friend WithEvents dfMedian As Controls1.DataField
    Friend WithEvents lbMedian As Controls1.Label
    Friend WithEvents dfMean As Controls1.DataField
    Friend WithEvents lbMean As Controls1.Label
    Friend WithEvents dfSum As Controls1.DataField
    Friend WithEvents lbSum As Controls1.Label
    Friend WithEvents frPercentageFrequency As Controls1.Frame
    Friend WithEvents tblPercentageFrequency As System.Windows.Forms.DataGridView
    Friend WithEvents dfVariance As Controls1.DataField
    Friend WithEvents lbVariance As Controls1.Label
    Friend WithEvents pbExport As Controls1.PushButton
    Friend WithEvents pbClose As Controls1.PushButton
    Friend WithEvents dfMax As Controls1.DataField
    Friend WithEvents lbMax As Controls1.Label
    Friend WithEvents dfMin As Controls1.DataField
    Friend WithEvents lbMin As Controls1.Label
    Friend WithEvents dfSeparateValues As Controls1.DataField
    Friend WithEvents lbSeparateValues As Controls1.Label
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cbEmpty As Controls1.CheckBox
    Friend WithEvents dfEmpty As Controls1.DataField
    Friend WithEvents lbEmpty As Controls1.Label
    Friend WithEvents pbExport2 As Controls1.PushButton
End Class
