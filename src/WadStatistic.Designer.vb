<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadStatistic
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadStatistic))
        Me.pbCancel = New Controls1.PushButton
        Me.frStatistic = New Controls1.Frame
        Me.tblTyp1 = New System.Windows.Forms.DataGridView
        Me.dfCasesWithoutReadings = New Controls1.DataField
        Me.lbCasesWithoutReadings = New Controls1.Label
        Me.dfCasesReadings = New Controls1.DataField
        Me.lbCasesReadings = New Controls1.Label
        Me.dfPatientMostCases = New Controls1.DataField
        Me.lbPatientMostCases = New Controls1.Label
        Me.dfPatientMoreCases = New Controls1.DataField
        Me.lbPatientMoreCases = New Controls1.Label
        Me.dfCases1 = New Controls1.DataField
        Me.lbCases1 = New Controls1.Label
        Me.dfCases4 = New Controls1.DataField
        Me.lcCases4 = New Controls1.Label
        Me.dfCases = New Controls1.DataField
        Me.lbCases = New Controls1.Label
        Me.dfPatientWithoutCases = New Controls1.DataField
        Me.lbPatientWithoutCases = New Controls1.Label
        Me.dfPatientWithCases = New Controls1.DataField
        Me.lbPatientWithCases = New Controls1.Label
        Me.dfPatient = New Controls1.DataField
        Me.lbPatient = New Controls1.Label
        Me.tssStatus = New System.Windows.Forms.StatusStrip
        Me.prbStat = New System.Windows.Forms.ToolStripProgressBar
        Me.bgwStart = New System.ComponentModel.BackgroundWorker
        Me.frStatistic.SuspendLayout()
        CType(Me.tblTyp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Standard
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
        Me.pbCancel.Location = New System.Drawing.Point(344, 486)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.NoPicture
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 2
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValence.Standard
        '
        'frStatistic
        '
        Me.frStatistic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frStatistic.Controls.Add(Me.tblTyp1)
        Me.frStatistic.Controls.Add(Me.dfCasesWithoutReadings)
        Me.frStatistic.Controls.Add(Me.lbCasesWithoutReadings)
        Me.frStatistic.Controls.Add(Me.dfCasesReadings)
        Me.frStatistic.Controls.Add(Me.lbCasesReadings)
        Me.frStatistic.Controls.Add(Me.dfPatientMostCases)
        Me.frStatistic.Controls.Add(Me.lbPatientMostCases)
        Me.frStatistic.Controls.Add(Me.dfPatientMoreCases)
        Me.frStatistic.Controls.Add(Me.lbPatientMoreCases)
        Me.frStatistic.Controls.Add(Me.dfCases1)
        Me.frStatistic.Controls.Add(Me.lbCases1)
        Me.frStatistic.Controls.Add(Me.dfCases4)
        Me.frStatistic.Controls.Add(Me.lcCases4)
        Me.frStatistic.Controls.Add(Me.dfCases)
        Me.frStatistic.Controls.Add(Me.lbCases)
        Me.frStatistic.Controls.Add(Me.dfPatientWithoutCases)
        Me.frStatistic.Controls.Add(Me.lbPatientWithoutCases)
        Me.frStatistic.Controls.Add(Me.dfPatientWithCases)
        Me.frStatistic.Controls.Add(Me.lbPatientWithCases)
        Me.frStatistic.Controls.Add(Me.dfPatient)
        Me.frStatistic.Controls.Add(Me.lbPatient)
        Me.frStatistic.Editable = False
        Me.frStatistic.FitToGrid = False
        Me.frStatistic.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frStatistic.FixLanguage = False
        Me.frStatistic.Glass = False
        Me.frStatistic.Location = New System.Drawing.Point(14, 14)
        Me.frStatistic.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frStatistic.Mark = False
        Me.frStatistic.Name = "frStatistic"
        Me.frStatistic.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frStatistic.ReducedEditable = False
        Me.frStatistic.Root = False
        Me.frStatistic.Size = New System.Drawing.Size(427, 465)
        Me.frStatistic.TabIndex = 1
        Me.frStatistic.TabStop = False
        Me.frStatistic.TextOnlyEditable = False
        Me.frStatistic.TranslateDeleteQuestion = ""
        '
        'tblTyp1
        '
        Me.tblTyp1.AllowDrop = True
        Me.tblTyp1.AllowUserToAddRows = False
        Me.tblTyp1.AllowUserToDeleteRows = False
        Me.tblTyp1.AllowUserToResizeColumns = False
        Me.tblTyp1.AllowUserToResizeRows = False
        Me.tblTyp1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblTyp1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblTyp1.ColumnHeadersVisible = False
        Me.tblTyp1.Location = New System.Drawing.Point(30, 322)
        Me.tblTyp1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblTyp1.Name = "tblTyp1"
        Me.tblTyp1.ReadOnly = True
        Me.tblTyp1.RowHeadersVisible = False
        Me.tblTyp1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblTyp1.ShowCellToolTips = False
        Me.tblTyp1.Size = New System.Drawing.Size(355, 132)
        Me.tblTyp1.TabIndex = 20
        '
        'dfCasesWithoutReadings
        '
        Me.dfCasesWithoutReadings.AutoTime = False
        Me.dfCasesWithoutReadings.BackColor = System.Drawing.SystemColors.Control
        Me.dfCasesWithoutReadings.Code = Nothing
        Me.dfCasesWithoutReadings.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCasesWithoutReadings.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfCasesWithoutReadings.Editable = False
        Me.dfCasesWithoutReadings.ErrorProvider = True
        Me.dfCasesWithoutReadings.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfCasesWithoutReadings.FitToGrid = False
        Me.dfCasesWithoutReadings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCasesWithoutReadings.FixLanguage = False
        Me.dfCasesWithoutReadings.Format = ""
        Me.dfCasesWithoutReadings.HelpKeyword = Nothing
        Me.dfCasesWithoutReadings.HelpNamespace = Nothing
        Me.dfCasesWithoutReadings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCasesWithoutReadings.HelpString = Nothing
        Me.dfCasesWithoutReadings.Location = New System.Drawing.Point(279, 232)
        Me.dfCasesWithoutReadings.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCasesWithoutReadings.Mark = False
        Me.dfCasesWithoutReadings.Mask = ""
        Me.dfCasesWithoutReadings.MaxValue = 0
        Me.dfCasesWithoutReadings.MinValue = 0
        Me.dfCasesWithoutReadings.Name = "dfCasesWithoutReadings"
        Me.dfCasesWithoutReadings.OldName = ""
        Me.dfCasesWithoutReadings.PrimaryKey = False
        Me.dfCasesWithoutReadings.PrimaryKeyIndex = 0
        Me.dfCasesWithoutReadings.ReadOnly = True
        Me.dfCasesWithoutReadings.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCasesWithoutReadings.ReadOnlyField = True
        Me.dfCasesWithoutReadings.ReducedEditable = False
        Me.dfCasesWithoutReadings.ShowHelp = False
        Me.dfCasesWithoutReadings.Size = New System.Drawing.Size(106, 23)
        Me.dfCasesWithoutReadings.SubMask = ""
        Me.dfCasesWithoutReadings.TabIndex = 15
        Me.dfCasesWithoutReadings.TabStop = False
        Me.dfCasesWithoutReadings.TextOnlyEditable = False
        Me.dfCasesWithoutReadings.ToolTipText = ""
        Me.dfCasesWithoutReadings.Valence = Controls1.DataField.eValence.Standard
        Me.dfCasesWithoutReadings.Value = ""
        '
        'lbCasesWithoutReadings
        '
        Me.lbCasesWithoutReadings.AutoEllipsis = True
        Me.lbCasesWithoutReadings.AutoSize = True
        Me.lbCasesWithoutReadings.Editable = False
        Me.lbCasesWithoutReadings.FitToGrid = False
        Me.lbCasesWithoutReadings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCasesWithoutReadings.FixLanguage = False
        Me.lbCasesWithoutReadings.Glass = False
        Me.lbCasesWithoutReadings.Heading = False
        Me.lbCasesWithoutReadings.HelpKeyword = Nothing
        Me.lbCasesWithoutReadings.HelpNamespace = Nothing
        Me.lbCasesWithoutReadings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCasesWithoutReadings.HelpString = Nothing
        Me.lbCasesWithoutReadings.Location = New System.Drawing.Point(27, 235)
        Me.lbCasesWithoutReadings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCasesWithoutReadings.Mark = False
        Me.lbCasesWithoutReadings.Name = "lbCasesWithoutReadings"
        Me.lbCasesWithoutReadings.ReducedEditable = False
        Me.lbCasesWithoutReadings.ShowHelp = False
        Me.lbCasesWithoutReadings.Size = New System.Drawing.Size(201, 15)
        Me.lbCasesWithoutReadings.TabIndex = 14
        Me.lbCasesWithoutReadings.Text = "Anzahl Fälle ohne erfasste Testungen"
        Me.lbCasesWithoutReadings.TextOnlyEditable = False
        '
        'dfCasesReadings
        '
        Me.dfCasesReadings.AutoTime = False
        Me.dfCasesReadings.BackColor = System.Drawing.SystemColors.Control
        Me.dfCasesReadings.Code = Nothing
        Me.dfCasesReadings.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCasesReadings.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfCasesReadings.Editable = False
        Me.dfCasesReadings.ErrorProvider = True
        Me.dfCasesReadings.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfCasesReadings.FitToGrid = False
        Me.dfCasesReadings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCasesReadings.FixLanguage = False
        Me.dfCasesReadings.Format = ""
        Me.dfCasesReadings.HelpKeyword = Nothing
        Me.dfCasesReadings.HelpNamespace = Nothing
        Me.dfCasesReadings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCasesReadings.HelpString = Nothing
        Me.dfCasesReadings.Location = New System.Drawing.Point(279, 202)
        Me.dfCasesReadings.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCasesReadings.Mark = False
        Me.dfCasesReadings.Mask = ""
        Me.dfCasesReadings.MaxValue = 0
        Me.dfCasesReadings.MinValue = 0
        Me.dfCasesReadings.Name = "dfCasesReadings"
        Me.dfCasesReadings.OldName = ""
        Me.dfCasesReadings.PrimaryKey = False
        Me.dfCasesReadings.PrimaryKeyIndex = 0
        Me.dfCasesReadings.ReadOnly = True
        Me.dfCasesReadings.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCasesReadings.ReadOnlyField = True
        Me.dfCasesReadings.ReducedEditable = False
        Me.dfCasesReadings.ShowHelp = False
        Me.dfCasesReadings.Size = New System.Drawing.Size(106, 23)
        Me.dfCasesReadings.SubMask = ""
        Me.dfCasesReadings.TabIndex = 13
        Me.dfCasesReadings.TabStop = False
        Me.dfCasesReadings.TextOnlyEditable = False
        Me.dfCasesReadings.ToolTipText = ""
        Me.dfCasesReadings.Valence = Controls1.DataField.eValence.Standard
        Me.dfCasesReadings.Value = ""
        '
        'lbCasesReadings
        '
        Me.lbCasesReadings.AutoEllipsis = True
        Me.lbCasesReadings.AutoSize = True
        Me.lbCasesReadings.Editable = False
        Me.lbCasesReadings.FitToGrid = False
        Me.lbCasesReadings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCasesReadings.FixLanguage = False
        Me.lbCasesReadings.Glass = False
        Me.lbCasesReadings.Heading = False
        Me.lbCasesReadings.HelpKeyword = Nothing
        Me.lbCasesReadings.HelpNamespace = Nothing
        Me.lbCasesReadings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCasesReadings.HelpString = Nothing
        Me.lbCasesReadings.Location = New System.Drawing.Point(27, 205)
        Me.lbCasesReadings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCasesReadings.Mark = False
        Me.lbCasesReadings.Name = "lbCasesReadings"
        Me.lbCasesReadings.ReducedEditable = False
        Me.lbCasesReadings.ShowHelp = False
        Me.lbCasesReadings.Size = New System.Drawing.Size(235, 15)
        Me.lbCasesReadings.TabIndex = 12
        Me.lbCasesReadings.Text = "Anzahl Fälle mit durchgeführten Testungen"
        Me.lbCasesReadings.TextOnlyEditable = False
        '
        'dfPatientMostCases
        '
        Me.dfPatientMostCases.AutoTime = False
        Me.dfPatientMostCases.BackColor = System.Drawing.SystemColors.Control
        Me.dfPatientMostCases.Code = Nothing
        Me.dfPatientMostCases.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPatientMostCases.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfPatientMostCases.Editable = False
        Me.dfPatientMostCases.ErrorProvider = True
        Me.dfPatientMostCases.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfPatientMostCases.FitToGrid = False
        Me.dfPatientMostCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPatientMostCases.FixLanguage = False
        Me.dfPatientMostCases.Format = ""
        Me.dfPatientMostCases.HelpKeyword = Nothing
        Me.dfPatientMostCases.HelpNamespace = Nothing
        Me.dfPatientMostCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPatientMostCases.HelpString = Nothing
        Me.dfPatientMostCases.Location = New System.Drawing.Point(279, 142)
        Me.dfPatientMostCases.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPatientMostCases.Mark = False
        Me.dfPatientMostCases.Mask = ""
        Me.dfPatientMostCases.MaxValue = 0
        Me.dfPatientMostCases.MinValue = 0
        Me.dfPatientMostCases.Name = "dfPatientMostCases"
        Me.dfPatientMostCases.OldName = ""
        Me.dfPatientMostCases.PrimaryKey = False
        Me.dfPatientMostCases.PrimaryKeyIndex = 0
        Me.dfPatientMostCases.ReadOnly = True
        Me.dfPatientMostCases.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPatientMostCases.ReadOnlyField = True
        Me.dfPatientMostCases.ReducedEditable = False
        Me.dfPatientMostCases.ShowHelp = False
        Me.dfPatientMostCases.Size = New System.Drawing.Size(106, 23)
        Me.dfPatientMostCases.SubMask = ""
        Me.dfPatientMostCases.TabIndex = 9
        Me.dfPatientMostCases.TabStop = False
        Me.dfPatientMostCases.TextOnlyEditable = False
        Me.dfPatientMostCases.ToolTipText = ""
        Me.dfPatientMostCases.Valence = Controls1.DataField.eValence.Standard
        Me.dfPatientMostCases.Value = ""
        '
        'lbPatientMostCases
        '
        Me.lbPatientMostCases.AutoEllipsis = True
        Me.lbPatientMostCases.AutoSize = True
        Me.lbPatientMostCases.Editable = False
        Me.lbPatientMostCases.FitToGrid = False
        Me.lbPatientMostCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatientMostCases.FixLanguage = False
        Me.lbPatientMostCases.Glass = False
        Me.lbPatientMostCases.Heading = False
        Me.lbPatientMostCases.HelpKeyword = Nothing
        Me.lbPatientMostCases.HelpNamespace = Nothing
        Me.lbPatientMostCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatientMostCases.HelpString = Nothing
        Me.lbPatientMostCases.Location = New System.Drawing.Point(27, 145)
        Me.lbPatientMostCases.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatientMostCases.Mark = False
        Me.lbPatientMostCases.Name = "lbPatientMostCases"
        Me.lbPatientMostCases.ReducedEditable = False
        Me.lbPatientMostCases.ShowHelp = False
        Me.lbPatientMostCases.Size = New System.Drawing.Size(230, 15)
        Me.lbPatientMostCases.TabIndex = 8
        Me.lbPatientMostCases.Text = "Maximale Anzahl an Fällen eines Patienten"
        Me.lbPatientMostCases.TextOnlyEditable = False
        '
        'dfPatientMoreCases
        '
        Me.dfPatientMoreCases.AutoTime = False
        Me.dfPatientMoreCases.BackColor = System.Drawing.SystemColors.Control
        Me.dfPatientMoreCases.Code = Nothing
        Me.dfPatientMoreCases.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPatientMoreCases.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfPatientMoreCases.Editable = False
        Me.dfPatientMoreCases.ErrorProvider = True
        Me.dfPatientMoreCases.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfPatientMoreCases.FitToGrid = False
        Me.dfPatientMoreCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPatientMoreCases.FixLanguage = False
        Me.dfPatientMoreCases.Format = ""
        Me.dfPatientMoreCases.HelpKeyword = Nothing
        Me.dfPatientMoreCases.HelpNamespace = Nothing
        Me.dfPatientMoreCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPatientMoreCases.HelpString = Nothing
        Me.dfPatientMoreCases.Location = New System.Drawing.Point(279, 112)
        Me.dfPatientMoreCases.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPatientMoreCases.Mark = False
        Me.dfPatientMoreCases.Mask = ""
        Me.dfPatientMoreCases.MaxValue = 0
        Me.dfPatientMoreCases.MinValue = 0
        Me.dfPatientMoreCases.Name = "dfPatientMoreCases"
        Me.dfPatientMoreCases.OldName = ""
        Me.dfPatientMoreCases.PrimaryKey = False
        Me.dfPatientMoreCases.PrimaryKeyIndex = 0
        Me.dfPatientMoreCases.ReadOnly = True
        Me.dfPatientMoreCases.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPatientMoreCases.ReadOnlyField = True
        Me.dfPatientMoreCases.ReducedEditable = False
        Me.dfPatientMoreCases.ShowHelp = False
        Me.dfPatientMoreCases.Size = New System.Drawing.Size(106, 23)
        Me.dfPatientMoreCases.SubMask = ""
        Me.dfPatientMoreCases.TabIndex = 7
        Me.dfPatientMoreCases.TabStop = False
        Me.dfPatientMoreCases.TextOnlyEditable = False
        Me.dfPatientMoreCases.ToolTipText = ""
        Me.dfPatientMoreCases.Valence = Controls1.DataField.eValence.Standard
        Me.dfPatientMoreCases.Value = ""
        '
        'lbPatientMoreCases
        '
        Me.lbPatientMoreCases.AutoEllipsis = True
        Me.lbPatientMoreCases.AutoSize = True
        Me.lbPatientMoreCases.Editable = False
        Me.lbPatientMoreCases.FitToGrid = False
        Me.lbPatientMoreCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatientMoreCases.FixLanguage = False
        Me.lbPatientMoreCases.Glass = False
        Me.lbPatientMoreCases.Heading = False
        Me.lbPatientMoreCases.HelpKeyword = Nothing
        Me.lbPatientMoreCases.HelpNamespace = Nothing
        Me.lbPatientMoreCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatientMoreCases.HelpString = Nothing
        Me.lbPatientMoreCases.Location = New System.Drawing.Point(27, 115)
        Me.lbPatientMoreCases.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatientMoreCases.Mark = False
        Me.lbPatientMoreCases.Name = "lbPatientMoreCases"
        Me.lbPatientMoreCases.ReducedEditable = False
        Me.lbPatientMoreCases.ShowHelp = False
        Me.lbPatientMoreCases.Size = New System.Drawing.Size(205, 15)
        Me.lbPatientMoreCases.TabIndex = 6
        Me.lbPatientMoreCases.Text = "Anzahl Patienten mit mehreren Fällen"
        Me.lbPatientMoreCases.TextOnlyEditable = False
        '
        'dfCases1
        '
        Me.dfCases1.AutoTime = False
        Me.dfCases1.BackColor = System.Drawing.SystemColors.Control
        Me.dfCases1.Code = Nothing
        Me.dfCases1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCases1.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfCases1.Editable = False
        Me.dfCases1.ErrorProvider = True
        Me.dfCases1.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfCases1.FitToGrid = False
        Me.dfCases1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCases1.FixLanguage = False
        Me.dfCases1.Format = ""
        Me.dfCases1.HelpKeyword = Nothing
        Me.dfCases1.HelpNamespace = Nothing
        Me.dfCases1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCases1.HelpString = Nothing
        Me.dfCases1.Location = New System.Drawing.Point(279, 292)
        Me.dfCases1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCases1.Mark = False
        Me.dfCases1.Mask = ""
        Me.dfCases1.MaxValue = 0
        Me.dfCases1.MinValue = 0
        Me.dfCases1.Name = "dfCases1"
        Me.dfCases1.OldName = ""
        Me.dfCases1.PrimaryKey = False
        Me.dfCases1.PrimaryKeyIndex = 0
        Me.dfCases1.ReadOnly = True
        Me.dfCases1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCases1.ReadOnlyField = True
        Me.dfCases1.ReducedEditable = False
        Me.dfCases1.ShowHelp = False
        Me.dfCases1.Size = New System.Drawing.Size(106, 23)
        Me.dfCases1.SubMask = ""
        Me.dfCases1.TabIndex = 19
        Me.dfCases1.TabStop = False
        Me.dfCases1.TextOnlyEditable = False
        Me.dfCases1.ToolTipText = ""
        Me.dfCases1.Valence = Controls1.DataField.eValence.Standard
        Me.dfCases1.Value = ""
        '
        'lbCases1
        '
        Me.lbCases1.AutoEllipsis = True
        Me.lbCases1.AutoSize = True
        Me.lbCases1.Editable = False
        Me.lbCases1.FitToGrid = False
        Me.lbCases1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCases1.FixLanguage = False
        Me.lbCases1.Glass = False
        Me.lbCases1.Heading = False
        Me.lbCases1.HelpKeyword = Nothing
        Me.lbCases1.HelpNamespace = Nothing
        Me.lbCases1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCases1.HelpString = Nothing
        Me.lbCases1.Location = New System.Drawing.Point(27, 295)
        Me.lbCases1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCases1.Mark = False
        Me.lbCases1.Name = "lbCases1"
        Me.lbCases1.ReducedEditable = False
        Me.lbCases1.ShowHelp = False
        Me.lbCases1.Size = New System.Drawing.Size(101, 15)
        Me.lbCases1.TabIndex = 18
        Me.lbCases1.Text = "Anzahl Fälle Typ 1"
        Me.lbCases1.TextOnlyEditable = False
        '
        'dfCases4
        '
        Me.dfCases4.AutoTime = False
        Me.dfCases4.BackColor = System.Drawing.SystemColors.Control
        Me.dfCases4.Code = Nothing
        Me.dfCases4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCases4.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfCases4.Editable = False
        Me.dfCases4.ErrorProvider = True
        Me.dfCases4.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfCases4.FitToGrid = False
        Me.dfCases4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCases4.FixLanguage = False
        Me.dfCases4.Format = ""
        Me.dfCases4.HelpKeyword = Nothing
        Me.dfCases4.HelpNamespace = Nothing
        Me.dfCases4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCases4.HelpString = Nothing
        Me.dfCases4.Location = New System.Drawing.Point(279, 262)
        Me.dfCases4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCases4.Mark = False
        Me.dfCases4.Mask = ""
        Me.dfCases4.MaxValue = 0
        Me.dfCases4.MinValue = 0
        Me.dfCases4.Name = "dfCases4"
        Me.dfCases4.OldName = ""
        Me.dfCases4.PrimaryKey = False
        Me.dfCases4.PrimaryKeyIndex = 0
        Me.dfCases4.ReadOnly = True
        Me.dfCases4.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCases4.ReadOnlyField = True
        Me.dfCases4.ReducedEditable = False
        Me.dfCases4.ShowHelp = False
        Me.dfCases4.Size = New System.Drawing.Size(106, 23)
        Me.dfCases4.SubMask = ""
        Me.dfCases4.TabIndex = 17
        Me.dfCases4.TabStop = False
        Me.dfCases4.TextOnlyEditable = False
        Me.dfCases4.ToolTipText = ""
        Me.dfCases4.Valence = Controls1.DataField.eValence.Standard
        Me.dfCases4.Value = ""
        '
        'lcCases4
        '
        Me.lcCases4.AutoEllipsis = True
        Me.lcCases4.AutoSize = True
        Me.lcCases4.Editable = False
        Me.lcCases4.FitToGrid = False
        Me.lcCases4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lcCases4.FixLanguage = False
        Me.lcCases4.Glass = False
        Me.lcCases4.Heading = False
        Me.lcCases4.HelpKeyword = Nothing
        Me.lcCases4.HelpNamespace = Nothing
        Me.lcCases4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lcCases4.HelpString = Nothing
        Me.lcCases4.Location = New System.Drawing.Point(27, 265)
        Me.lcCases4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lcCases4.Mark = False
        Me.lcCases4.Name = "lcCases4"
        Me.lcCases4.ReducedEditable = False
        Me.lcCases4.ShowHelp = False
        Me.lcCases4.Size = New System.Drawing.Size(101, 15)
        Me.lcCases4.TabIndex = 16
        Me.lcCases4.Text = "Anzahl Fälle Typ 4"
        Me.lcCases4.TextOnlyEditable = False
        '
        'dfCases
        '
        Me.dfCases.AutoTime = False
        Me.dfCases.BackColor = System.Drawing.SystemColors.Control
        Me.dfCases.Code = Nothing
        Me.dfCases.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCases.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfCases.Editable = False
        Me.dfCases.ErrorProvider = True
        Me.dfCases.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfCases.FitToGrid = False
        Me.dfCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCases.FixLanguage = False
        Me.dfCases.Format = ""
        Me.dfCases.HelpKeyword = Nothing
        Me.dfCases.HelpNamespace = Nothing
        Me.dfCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCases.HelpString = Nothing
        Me.dfCases.Location = New System.Drawing.Point(279, 172)
        Me.dfCases.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCases.Mark = False
        Me.dfCases.Mask = ""
        Me.dfCases.MaxValue = 0
        Me.dfCases.MinValue = 0
        Me.dfCases.Name = "dfCases"
        Me.dfCases.OldName = ""
        Me.dfCases.PrimaryKey = False
        Me.dfCases.PrimaryKeyIndex = 0
        Me.dfCases.ReadOnly = True
        Me.dfCases.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCases.ReadOnlyField = True
        Me.dfCases.ReducedEditable = False
        Me.dfCases.ShowHelp = False
        Me.dfCases.Size = New System.Drawing.Size(106, 23)
        Me.dfCases.SubMask = ""
        Me.dfCases.TabIndex = 11
        Me.dfCases.TabStop = False
        Me.dfCases.TextOnlyEditable = False
        Me.dfCases.ToolTipText = ""
        Me.dfCases.Valence = Controls1.DataField.eValence.Standard
        Me.dfCases.Value = ""
        '
        'lbCases
        '
        Me.lbCases.AutoEllipsis = True
        Me.lbCases.AutoSize = True
        Me.lbCases.Editable = False
        Me.lbCases.FitToGrid = False
        Me.lbCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCases.FixLanguage = False
        Me.lbCases.Glass = False
        Me.lbCases.Heading = False
        Me.lbCases.HelpKeyword = Nothing
        Me.lbCases.HelpNamespace = Nothing
        Me.lbCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCases.HelpString = Nothing
        Me.lbCases.Location = New System.Drawing.Point(27, 175)
        Me.lbCases.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCases.Mark = False
        Me.lbCases.Name = "lbCases"
        Me.lbCases.ReducedEditable = False
        Me.lbCases.ShowHelp = False
        Me.lbCases.Size = New System.Drawing.Size(70, 15)
        Me.lbCases.TabIndex = 10
        Me.lbCases.Text = "Anzahl Fälle"
        Me.lbCases.TextOnlyEditable = False
        '
        'dfPatientWithoutCases
        '
        Me.dfPatientWithoutCases.AutoTime = False
        Me.dfPatientWithoutCases.BackColor = System.Drawing.SystemColors.Control
        Me.dfPatientWithoutCases.Code = Nothing
        Me.dfPatientWithoutCases.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPatientWithoutCases.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfPatientWithoutCases.Editable = False
        Me.dfPatientWithoutCases.ErrorProvider = True
        Me.dfPatientWithoutCases.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfPatientWithoutCases.FitToGrid = False
        Me.dfPatientWithoutCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPatientWithoutCases.FixLanguage = False
        Me.dfPatientWithoutCases.Format = ""
        Me.dfPatientWithoutCases.HelpKeyword = Nothing
        Me.dfPatientWithoutCases.HelpNamespace = Nothing
        Me.dfPatientWithoutCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPatientWithoutCases.HelpString = Nothing
        Me.dfPatientWithoutCases.Location = New System.Drawing.Point(279, 82)
        Me.dfPatientWithoutCases.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPatientWithoutCases.Mark = False
        Me.dfPatientWithoutCases.Mask = ""
        Me.dfPatientWithoutCases.MaxValue = 0
        Me.dfPatientWithoutCases.MinValue = 0
        Me.dfPatientWithoutCases.Name = "dfPatientWithoutCases"
        Me.dfPatientWithoutCases.OldName = ""
        Me.dfPatientWithoutCases.PrimaryKey = False
        Me.dfPatientWithoutCases.PrimaryKeyIndex = 0
        Me.dfPatientWithoutCases.ReadOnly = True
        Me.dfPatientWithoutCases.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPatientWithoutCases.ReadOnlyField = True
        Me.dfPatientWithoutCases.ReducedEditable = False
        Me.dfPatientWithoutCases.ShowHelp = False
        Me.dfPatientWithoutCases.Size = New System.Drawing.Size(106, 23)
        Me.dfPatientWithoutCases.SubMask = ""
        Me.dfPatientWithoutCases.TabIndex = 5
        Me.dfPatientWithoutCases.TabStop = False
        Me.dfPatientWithoutCases.TextOnlyEditable = False
        Me.dfPatientWithoutCases.ToolTipText = ""
        Me.dfPatientWithoutCases.Valence = Controls1.DataField.eValence.Standard
        Me.dfPatientWithoutCases.Value = ""
        '
        'lbPatientWithoutCases
        '
        Me.lbPatientWithoutCases.AutoEllipsis = True
        Me.lbPatientWithoutCases.AutoSize = True
        Me.lbPatientWithoutCases.Editable = False
        Me.lbPatientWithoutCases.FitToGrid = False
        Me.lbPatientWithoutCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatientWithoutCases.FixLanguage = False
        Me.lbPatientWithoutCases.Glass = False
        Me.lbPatientWithoutCases.Heading = False
        Me.lbPatientWithoutCases.HelpKeyword = Nothing
        Me.lbPatientWithoutCases.HelpNamespace = Nothing
        Me.lbPatientWithoutCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatientWithoutCases.HelpString = Nothing
        Me.lbPatientWithoutCases.Location = New System.Drawing.Point(27, 85)
        Me.lbPatientWithoutCases.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatientWithoutCases.Mark = False
        Me.lbPatientWithoutCases.Name = "lbPatientWithoutCases"
        Me.lbPatientWithoutCases.ReducedEditable = False
        Me.lbPatientWithoutCases.ShowHelp = False
        Me.lbPatientWithoutCases.Size = New System.Drawing.Size(153, 15)
        Me.lbPatientWithoutCases.TabIndex = 4
        Me.lbPatientWithoutCases.Text = "Anzahl Patienten ohne Fälle"
        Me.lbPatientWithoutCases.TextOnlyEditable = False
        '
        'dfPatientWithCases
        '
        Me.dfPatientWithCases.AutoTime = False
        Me.dfPatientWithCases.BackColor = System.Drawing.SystemColors.Control
        Me.dfPatientWithCases.Code = Nothing
        Me.dfPatientWithCases.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPatientWithCases.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfPatientWithCases.Editable = False
        Me.dfPatientWithCases.ErrorProvider = True
        Me.dfPatientWithCases.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfPatientWithCases.FitToGrid = False
        Me.dfPatientWithCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPatientWithCases.FixLanguage = False
        Me.dfPatientWithCases.Format = ""
        Me.dfPatientWithCases.HelpKeyword = Nothing
        Me.dfPatientWithCases.HelpNamespace = Nothing
        Me.dfPatientWithCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPatientWithCases.HelpString = Nothing
        Me.dfPatientWithCases.Location = New System.Drawing.Point(279, 52)
        Me.dfPatientWithCases.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPatientWithCases.Mark = False
        Me.dfPatientWithCases.Mask = ""
        Me.dfPatientWithCases.MaxValue = 0
        Me.dfPatientWithCases.MinValue = 0
        Me.dfPatientWithCases.Name = "dfPatientWithCases"
        Me.dfPatientWithCases.OldName = ""
        Me.dfPatientWithCases.PrimaryKey = False
        Me.dfPatientWithCases.PrimaryKeyIndex = 0
        Me.dfPatientWithCases.ReadOnly = True
        Me.dfPatientWithCases.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPatientWithCases.ReadOnlyField = True
        Me.dfPatientWithCases.ReducedEditable = False
        Me.dfPatientWithCases.ShowHelp = False
        Me.dfPatientWithCases.Size = New System.Drawing.Size(106, 23)
        Me.dfPatientWithCases.SubMask = ""
        Me.dfPatientWithCases.TabIndex = 3
        Me.dfPatientWithCases.TabStop = False
        Me.dfPatientWithCases.TextOnlyEditable = False
        Me.dfPatientWithCases.ToolTipText = ""
        Me.dfPatientWithCases.Valence = Controls1.DataField.eValence.Standard
        Me.dfPatientWithCases.Value = ""
        '
        'lbPatientWithCases
        '
        Me.lbPatientWithCases.AutoEllipsis = True
        Me.lbPatientWithCases.AutoSize = True
        Me.lbPatientWithCases.Editable = False
        Me.lbPatientWithCases.FitToGrid = False
        Me.lbPatientWithCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatientWithCases.FixLanguage = False
        Me.lbPatientWithCases.Glass = False
        Me.lbPatientWithCases.Heading = False
        Me.lbPatientWithCases.HelpKeyword = Nothing
        Me.lbPatientWithCases.HelpNamespace = Nothing
        Me.lbPatientWithCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatientWithCases.HelpString = Nothing
        Me.lbPatientWithCases.Location = New System.Drawing.Point(27, 55)
        Me.lbPatientWithCases.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatientWithCases.Mark = False
        Me.lbPatientWithCases.Name = "lbPatientWithCases"
        Me.lbPatientWithCases.ReducedEditable = False
        Me.lbPatientWithCases.ShowHelp = False
        Me.lbPatientWithCases.Size = New System.Drawing.Size(151, 15)
        Me.lbPatientWithCases.TabIndex = 2
        Me.lbPatientWithCases.Text = "Anzahl Patienten mit Fällen"
        Me.lbPatientWithCases.TextOnlyEditable = False
        '
        'dfPatient
        '
        Me.dfPatient.AutoTime = False
        Me.dfPatient.BackColor = System.Drawing.SystemColors.Control
        Me.dfPatient.Code = Nothing
        Me.dfPatient.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPatient.DataFieldType = Controls1.DataField.eFieldType.IsNullable
        Me.dfPatient.Editable = False
        Me.dfPatient.ErrorProvider = True
        Me.dfPatient.FieldType = Controls1.DataField.eFieldType2.StandardField
        Me.dfPatient.FitToGrid = False
        Me.dfPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPatient.FixLanguage = False
        Me.dfPatient.Format = ""
        Me.dfPatient.HelpKeyword = Nothing
        Me.dfPatient.HelpNamespace = Nothing
        Me.dfPatient.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPatient.HelpString = Nothing
        Me.dfPatient.Location = New System.Drawing.Point(279, 22)
        Me.dfPatient.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPatient.Mark = False
        Me.dfPatient.Mask = ""
        Me.dfPatient.MaxValue = 0
        Me.dfPatient.MinValue = 0
        Me.dfPatient.Name = "dfPatient"
        Me.dfPatient.OldName = ""
        Me.dfPatient.PrimaryKey = False
        Me.dfPatient.PrimaryKeyIndex = 0
        Me.dfPatient.ReadOnly = True
        Me.dfPatient.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPatient.ReadOnlyField = True
        Me.dfPatient.ReducedEditable = False
        Me.dfPatient.ShowHelp = False
        Me.dfPatient.Size = New System.Drawing.Size(106, 23)
        Me.dfPatient.SubMask = ""
        Me.dfPatient.TabIndex = 1
        Me.dfPatient.TabStop = False
        Me.dfPatient.TextOnlyEditable = False
        Me.dfPatient.ToolTipText = ""
        Me.dfPatient.Valence = Controls1.DataField.eValence.Standard
        Me.dfPatient.Value = ""
        '
        'lbPatient
        '
        Me.lbPatient.AutoEllipsis = True
        Me.lbPatient.AutoSize = True
        Me.lbPatient.Editable = False
        Me.lbPatient.FitToGrid = False
        Me.lbPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatient.FixLanguage = False
        Me.lbPatient.Glass = False
        Me.lbPatient.Heading = False
        Me.lbPatient.HelpKeyword = Nothing
        Me.lbPatient.HelpNamespace = Nothing
        Me.lbPatient.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatient.HelpString = Nothing
        Me.lbPatient.Location = New System.Drawing.Point(27, 25)
        Me.lbPatient.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatient.Mark = False
        Me.lbPatient.Name = "lbPatient"
        Me.lbPatient.ReducedEditable = False
        Me.lbPatient.ShowHelp = False
        Me.lbPatient.Size = New System.Drawing.Size(96, 15)
        Me.lbPatient.TabIndex = 0
        Me.lbPatient.Text = "Anzahl Patienten"
        Me.lbPatient.TextOnlyEditable = False
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prbStat})
        Me.tssStatus.Location = New System.Drawing.Point(0, 524)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatus.Size = New System.Drawing.Size(455, 24)
        Me.tssStatus.TabIndex = 0
        Me.tssStatus.Text = "StatusStrip1"
        '
        'prbStat
        '
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(117, 18)
        Me.prbStat.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'bgwStart
        '
        Me.bgwStart.WorkerReportsProgress = True
        '
        'WadStatistic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 548)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frStatistic)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadStatistic"
        Me.Text = "Statistiken"
        Me.frStatistic.ResumeLayout(False)
        Me.frStatistic.PerformLayout()
        CType(Me.tblTyp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents frStatistic As Controls1.Frame
    Friend WithEvents dfPatientMostCases As Controls1.DataField
    Friend WithEvents lbPatientMostCases As Controls1.Label
    Friend WithEvents dfPatientMoreCases As Controls1.DataField
    Friend WithEvents lbPatientMoreCases As Controls1.Label
    Friend WithEvents dfCases1 As Controls1.DataField
    Friend WithEvents lbCases1 As Controls1.Label
    Friend WithEvents dfCases4 As Controls1.DataField
    Friend WithEvents lcCases4 As Controls1.Label
    Friend WithEvents dfCases As Controls1.DataField
    Friend WithEvents lbCases As Controls1.Label
    Friend WithEvents dfPatientWithoutCases As Controls1.DataField
    Friend WithEvents lbPatientWithoutCases As Controls1.Label
    Friend WithEvents dfPatientWithCases As Controls1.DataField
    Friend WithEvents lbPatientWithCases As Controls1.Label
    Friend WithEvents dfPatient As Controls1.DataField
    Friend WithEvents lbPatient As Controls1.Label
    Friend WithEvents dfCasesWithoutReadings As Controls1.DataField
    Friend WithEvents lbCasesWithoutReadings As Controls1.Label
    Friend WithEvents dfCasesReadings As Controls1.DataField
    Friend WithEvents lbCasesReadings As Controls1.Label
    Friend WithEvents tssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents prbStat As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents bgwStart As System.ComponentModel.BackgroundWorker
    Friend WithEvents tblTyp1 As System.Windows.Forms.DataGridView
End Class
