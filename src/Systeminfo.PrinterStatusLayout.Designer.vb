Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        '
        'lbPrinterPaperSizes
        '
        Me.lbPrinterPaperSizes.Editable = False
        Me.lbPrinterPaperSizes.FitToGrid = False
        Me.lbPrinterPaperSizes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterPaperSizes.FixLanguage = False
        Me.lbPrinterPaperSizes.Glass = False
        Me.lbPrinterPaperSizes.Heading = False
        Me.lbPrinterPaperSizes.HelpKeyword = Nothing
        Me.lbPrinterPaperSizes.HelpNamespace = Nothing
        Me.lbPrinterPaperSizes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterPaperSizes.HelpString = Nothing
        Me.lbPrinterPaperSizes.Location = New System.Drawing.Point(7, 77)
        Me.lbPrinterPaperSizes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterPaperSizes.Mark = False
        Me.lbPrinterPaperSizes.Name = "lbPrinterPaperSizes"
        Me.lbPrinterPaperSizes.ReducedEditable = False
        Me.lbPrinterPaperSizes.ShowHelp = False
        Me.lbPrinterPaperSizes.Size = New System.Drawing.Size(139, 18)
        Me.lbPrinterPaperSizes.TabIndex = 8
        Me.lbPrinterPaperSizes.Text = "Papierformate"
        Me.lbPrinterPaperSizes.TextOnlyEditable = False
        '
        'dfPrinterMaxCopies
        '
        Me.dfPrinterMaxCopies.AutoTime = False
        Me.dfPrinterMaxCopies.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterMaxCopies.Code = Nothing
        Me.dfPrinterMaxCopies.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterMaxCopies.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfPrinterMaxCopies.Editable = False
        Me.dfPrinterMaxCopies.ErrorProvider = True
        Me.dfPrinterMaxCopies.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfPrinterMaxCopies.FitToGrid = False
        Me.dfPrinterMaxCopies.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterMaxCopies.FixLanguage = False
        Me.dfPrinterMaxCopies.Format = ""
        Me.dfPrinterMaxCopies.HelpKeyword = Nothing
        Me.dfPrinterMaxCopies.HelpNamespace = Nothing
        Me.dfPrinterMaxCopies.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterMaxCopies.HelpString = Nothing
        Me.dfPrinterMaxCopies.Location = New System.Drawing.Point(649, 30)
        Me.dfPrinterMaxCopies.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterMaxCopies.Mark = False
        Me.dfPrinterMaxCopies.Mask = ""
        Me.dfPrinterMaxCopies.MaxValue = 0.0R
        Me.dfPrinterMaxCopies.MinValue = 0.0R
        Me.dfPrinterMaxCopies.Name = "dfPrinterMaxCopies"
        Me.dfPrinterMaxCopies.OldName = ""
        Me.dfPrinterMaxCopies.PrimaryKey = False
        Me.dfPrinterMaxCopies.PrimaryKeyIndex = 0
        Me.dfPrinterMaxCopies.ReadOnly = True
        Me.dfPrinterMaxCopies.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterMaxCopies.ReadOnlyField = True
        Me.dfPrinterMaxCopies.ReducedEditable = False
        Me.dfPrinterMaxCopies.ShowHelp = False
        Me.dfPrinterMaxCopies.Size = New System.Drawing.Size(53, 23)
        Me.dfPrinterMaxCopies.SubMask = ""
        Me.dfPrinterMaxCopies.TabIndex = 5
        Me.dfPrinterMaxCopies.TabStop = False
        Me.dfPrinterMaxCopies.TextOnlyEditable = False
        Me.dfPrinterMaxCopies.ToolTipText = ""
        Me.dfPrinterMaxCopies.Valence = 0
        Me.dfPrinterMaxCopies.Value = ""
        '
        'lbMaxCopies
        '
        Me.lbMaxCopies.Editable = False
        Me.lbMaxCopies.FitToGrid = False
        Me.lbMaxCopies.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMaxCopies.FixLanguage = False
        Me.lbMaxCopies.Glass = False
        Me.lbMaxCopies.Heading = False
        Me.lbMaxCopies.HelpKeyword = Nothing
        Me.lbMaxCopies.HelpNamespace = Nothing
        Me.lbMaxCopies.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMaxCopies.HelpString = Nothing
        Me.lbMaxCopies.Location = New System.Drawing.Point(498, 32)
        Me.lbMaxCopies.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMaxCopies.Mark = False
        Me.lbMaxCopies.Name = "lbMaxCopies"
        Me.lbMaxCopies.ReducedEditable = False
        Me.lbMaxCopies.ShowHelp = False
        Me.lbMaxCopies.Size = New System.Drawing.Size(135, 18)
        Me.lbMaxCopies.TabIndex = 4
        Me.lbMaxCopies.Text = "Maximale Exemplare"
        Me.lbMaxCopies.TextOnlyEditable = False
        '
        'dfPrinterLandscapeAngle
        '
        Me.dfPrinterLandscapeAngle.AutoTime = False
        Me.dfPrinterLandscapeAngle.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterLandscapeAngle.Code = Nothing
        Me.dfPrinterLandscapeAngle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterLandscapeAngle.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfPrinterLandscapeAngle.Editable = False
        Me.dfPrinterLandscapeAngle.ErrorProvider = True
        Me.dfPrinterLandscapeAngle.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfPrinterLandscapeAngle.FitToGrid = False
        Me.dfPrinterLandscapeAngle.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterLandscapeAngle.FixLanguage = False
        Me.dfPrinterLandscapeAngle.Format = ""
        Me.dfPrinterLandscapeAngle.HelpKeyword = Nothing
        Me.dfPrinterLandscapeAngle.HelpNamespace = Nothing
        Me.dfPrinterLandscapeAngle.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterLandscapeAngle.HelpString = Nothing
        Me.dfPrinterLandscapeAngle.Location = New System.Drawing.Point(919, 30)
        Me.dfPrinterLandscapeAngle.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterLandscapeAngle.Mark = False
        Me.dfPrinterLandscapeAngle.Mask = ""
        Me.dfPrinterLandscapeAngle.MaxValue = 0.0R
        Me.dfPrinterLandscapeAngle.MinValue = 0.0R
        Me.dfPrinterLandscapeAngle.Name = "dfPrinterLandscapeAngle"
        Me.dfPrinterLandscapeAngle.OldName = ""
        Me.dfPrinterLandscapeAngle.PrimaryKey = False
        Me.dfPrinterLandscapeAngle.PrimaryKeyIndex = 0
        Me.dfPrinterLandscapeAngle.ReadOnly = True
        Me.dfPrinterLandscapeAngle.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterLandscapeAngle.ReadOnlyField = True
        Me.dfPrinterLandscapeAngle.ReducedEditable = False
        Me.dfPrinterLandscapeAngle.ShowHelp = False
        Me.dfPrinterLandscapeAngle.Size = New System.Drawing.Size(52, 23)
        Me.dfPrinterLandscapeAngle.SubMask = ""
        Me.dfPrinterLandscapeAngle.TabIndex = 7
        Me.dfPrinterLandscapeAngle.TabStop = False
        Me.dfPrinterLandscapeAngle.TextOnlyEditable = False
        Me.dfPrinterLandscapeAngle.ToolTipText = ""
        Me.dfPrinterLandscapeAngle.Valence = 0
        Me.dfPrinterLandscapeAngle.Value = ""
        '
        'lbPrinterLandscapeAngle
        '
        Me.lbPrinterLandscapeAngle.Editable = False
        Me.lbPrinterLandscapeAngle.FitToGrid = False
        Me.lbPrinterLandscapeAngle.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterLandscapeAngle.FixLanguage = False
        Me.lbPrinterLandscapeAngle.Glass = False
        Me.lbPrinterLandscapeAngle.Heading = False
        Me.lbPrinterLandscapeAngle.HelpKeyword = Nothing
        Me.lbPrinterLandscapeAngle.HelpNamespace = Nothing
        Me.lbPrinterLandscapeAngle.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterLandscapeAngle.HelpString = Nothing
        Me.lbPrinterLandscapeAngle.Location = New System.Drawing.Point(758, 32)
        Me.lbPrinterLandscapeAngle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterLandscapeAngle.Mark = False
        Me.lbPrinterLandscapeAngle.Name = "lbPrinterLandscapeAngle"
        Me.lbPrinterLandscapeAngle.ReducedEditable = False
        Me.lbPrinterLandscapeAngle.ShowHelp = False
        Me.lbPrinterLandscapeAngle.Size = New System.Drawing.Size(140, 18)
        Me.lbPrinterLandscapeAngle.TabIndex = 6
        Me.lbPrinterLandscapeAngle.Text = "Drehwinkel Querformat"
        Me.lbPrinterLandscapeAngle.TextOnlyEditable = False
        '
        'lbPrinterColor
        '
        Me.lbPrinterColor.Editable = False
        Me.lbPrinterColor.FitToGrid = False
        Me.lbPrinterColor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterColor.FixLanguage = False
        Me.lbPrinterColor.Glass = False
        Me.lbPrinterColor.Heading = False
        Me.lbPrinterColor.HelpKeyword = Nothing
        Me.lbPrinterColor.HelpNamespace = Nothing
        Me.lbPrinterColor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterColor.HelpString = Nothing
        Me.lbPrinterColor.Location = New System.Drawing.Point(255, 32)
        Me.lbPrinterColor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterColor.Mark = False
        Me.lbPrinterColor.Name = "lbPrinterColor"
        Me.lbPrinterColor.ReducedEditable = False
        Me.lbPrinterColor.ShowHelp = False
        Me.lbPrinterColor.Size = New System.Drawing.Size(79, 18)
        Me.lbPrinterColor.TabIndex = 2
        Me.lbPrinterColor.Text = "Farbdruck"
        Me.lbPrinterColor.TextOnlyEditable = False
        '
        'lbPrinterDublex
        '
        Me.lbPrinterDublex.Editable = False
        Me.lbPrinterDublex.FitToGrid = False
        Me.lbPrinterDublex.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterDublex.FixLanguage = False
        Me.lbPrinterDublex.Glass = False
        Me.lbPrinterDublex.Heading = False
        Me.lbPrinterDublex.HelpKeyword = Nothing
        Me.lbPrinterDublex.HelpNamespace = Nothing
        Me.lbPrinterDublex.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterDublex.HelpString = Nothing
        Me.lbPrinterDublex.Location = New System.Drawing.Point(6, 32)
        Me.lbPrinterDublex.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterDublex.Mark = False
        Me.lbPrinterDublex.Name = "lbPrinterDublex"
        Me.lbPrinterDublex.ReducedEditable = False
        Me.lbPrinterDublex.ShowHelp = False
        Me.lbPrinterDublex.Size = New System.Drawing.Size(119, 18)
        Me.lbPrinterDublex.TabIndex = 0
        Me.lbPrinterDublex.Text = "Beidseitiger Druck"
        Me.lbPrinterDublex.TextOnlyEditable = False
        '
        'frPrinterStat
        '
        Me.frPrinterStat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrinterStat.Controls.Add(Me.dfPrinterConnection)
        Me.frPrinterStat.Controls.Add(Me.lbPrinterConnection)
        Me.frPrinterStat.Controls.Add(Me.dfPrinterToner)
        Me.frPrinterStat.Controls.Add(Me.lbPrinterToner)
        Me.frPrinterStat.Controls.Add(Me.dfPrinterPaper)
        Me.frPrinterStat.Controls.Add(Me.lbPrinterPaper)
        Me.frPrinterStat.Controls.Add(Me.dfExtendedDetectedErrorState)
        Me.frPrinterStat.Controls.Add(Me.lbExtendedDetectedErrorState)
        Me.frPrinterStat.Controls.Add(Me.dfExtendedPrinterStatus)
        Me.frPrinterStat.Controls.Add(Me.lbExtendedPrinterStatus)
        Me.frPrinterStat.Controls.Add(Me.dfPrinterWorkOffline)
        Me.frPrinterStat.Controls.Add(Me.lbPrinterWorkOffline)
        Me.frPrinterStat.Editable = False
        Me.frPrinterStat.FitToGrid = False
        Me.frPrinterStat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterStat.FixLanguage = False
        Me.frPrinterStat.Glass = False
        Me.frPrinterStat.Location = New System.Drawing.Point(6, 84)
        Me.frPrinterStat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterStat.Mark = False
        Me.frPrinterStat.Name = "frPrinterStat"
        Me.frPrinterStat.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterStat.ReducedEditable = False
        Me.frPrinterStat.Root = False
        Me.frPrinterStat.Size = New System.Drawing.Size(980, 122)
        Me.frPrinterStat.TabIndex = 1
        Me.frPrinterStat.TabStop = False
        Me.frPrinterStat.Text = "Druckerstatus"
        Me.frPrinterStat.TextOnlyEditable = False
        Me.frPrinterStat.TranslateDeleteQuestion = ""
        '
        'dfPrinterConnection
        '
        Me.dfPrinterConnection.AutoTime = False
        Me.dfPrinterConnection.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterConnection.Code = Nothing
        Me.dfPrinterConnection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterConnection.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfPrinterConnection.Editable = False
        Me.dfPrinterConnection.ErrorProvider = True
        Me.dfPrinterConnection.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfPrinterConnection.FitToGrid = False
        Me.dfPrinterConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterConnection.FixLanguage = False
        Me.dfPrinterConnection.Format = ""
        Me.dfPrinterConnection.HelpKeyword = Nothing
        Me.dfPrinterConnection.HelpNamespace = Nothing
        Me.dfPrinterConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterConnection.HelpString = Nothing
        Me.dfPrinterConnection.Location = New System.Drawing.Point(650, 27)
        Me.dfPrinterConnection.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterConnection.Mark = False
        Me.dfPrinterConnection.Mask = ""
        Me.dfPrinterConnection.MaxValue = 0.0R
        Me.dfPrinterConnection.MinValue = 0.0R
        Me.dfPrinterConnection.Name = "dfPrinterConnection"
        Me.dfPrinterConnection.OldName = ""
        Me.dfPrinterConnection.PrimaryKey = False
        Me.dfPrinterConnection.PrimaryKeyIndex = 0
        Me.dfPrinterConnection.ReadOnly = True
        Me.dfPrinterConnection.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterConnection.ReadOnlyField = True
        Me.dfPrinterConnection.ReducedEditable = False
        Me.dfPrinterConnection.ShowHelp = False
        Me.dfPrinterConnection.Size = New System.Drawing.Size(322, 23)
        Me.dfPrinterConnection.SubMask = ""
        Me.dfPrinterConnection.TabIndex = 7
        Me.dfPrinterConnection.TabStop = False
        Me.dfPrinterConnection.TextOnlyEditable = False
        Me.dfPrinterConnection.ToolTipText = ""
        Me.dfPrinterConnection.Valence = 0
        Me.dfPrinterConnection.Value = ""
        '
        'lbPrinterConnection
        '
        Me.lbPrinterConnection.Editable = False
        Me.lbPrinterConnection.FitToGrid = False
        Me.lbPrinterConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterConnection.FixLanguage = False
        Me.lbPrinterConnection.Glass = False
        Me.lbPrinterConnection.Heading = False
        Me.lbPrinterConnection.HelpKeyword = Nothing
        Me.lbPrinterConnection.HelpNamespace = Nothing
        Me.lbPrinterConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterConnection.HelpString = Nothing
        Me.lbPrinterConnection.Location = New System.Drawing.Point(499, 29)
        Me.lbPrinterConnection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterConnection.Mark = False
        Me.lbPrinterConnection.Name = "lbPrinterConnection"
        Me.lbPrinterConnection.ReducedEditable = False
        Me.lbPrinterConnection.ShowHelp = False
        Me.lbPrinterConnection.Size = New System.Drawing.Size(144, 18)
        Me.lbPrinterConnection.TabIndex = 6
        Me.lbPrinterConnection.Text = "Anschlussart"
        Me.lbPrinterConnection.TextOnlyEditable = False
        '
        'dfPrinterToner
        '
        Me.dfPrinterToner.AutoTime = False
        Me.dfPrinterToner.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterToner.Code = Nothing
        Me.dfPrinterToner.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterToner.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfPrinterToner.Editable = False
        Me.dfPrinterToner.ErrorProvider = True
        Me.dfPrinterToner.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfPrinterToner.FitToGrid = False
        Me.dfPrinterToner.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterToner.FixLanguage = False
        Me.dfPrinterToner.Format = ""
        Me.dfPrinterToner.HelpKeyword = Nothing
        Me.dfPrinterToner.HelpNamespace = Nothing
        Me.dfPrinterToner.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterToner.HelpString = Nothing
        Me.dfPrinterToner.Location = New System.Drawing.Point(650, 88)
        Me.dfPrinterToner.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterToner.Mark = False
        Me.dfPrinterToner.Mask = ""
        Me.dfPrinterToner.MaxValue = 0.0R
        Me.dfPrinterToner.MinValue = 0.0R
        Me.dfPrinterToner.Name = "dfPrinterToner"
        Me.dfPrinterToner.OldName = ""
        Me.dfPrinterToner.PrimaryKey = False
        Me.dfPrinterToner.PrimaryKeyIndex = 0
        Me.dfPrinterToner.ReadOnly = True
        Me.dfPrinterToner.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterToner.ReadOnlyField = True
        Me.dfPrinterToner.ReducedEditable = False
        Me.dfPrinterToner.ShowHelp = False
        Me.dfPrinterToner.Size = New System.Drawing.Size(322, 23)
        Me.dfPrinterToner.SubMask = ""
        Me.dfPrinterToner.TabIndex = 11
        Me.dfPrinterToner.TabStop = False
        Me.dfPrinterToner.TextOnlyEditable = False
        Me.dfPrinterToner.ToolTipText = ""
        Me.dfPrinterToner.Valence = 0
        Me.dfPrinterToner.Value = ""
        '
        'lbPrinterToner
        '
        Me.lbPrinterToner.Editable = False
        Me.lbPrinterToner.FitToGrid = False
        Me.lbPrinterToner.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterToner.FixLanguage = False
        Me.lbPrinterToner.Glass = False
        Me.lbPrinterToner.Heading = False
        Me.lbPrinterToner.HelpKeyword = Nothing
        Me.lbPrinterToner.HelpNamespace = Nothing
        Me.lbPrinterToner.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterToner.HelpString = Nothing
        Me.lbPrinterToner.Location = New System.Drawing.Point(499, 90)
        Me.lbPrinterToner.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterToner.Mark = False
        Me.lbPrinterToner.Name = "lbPrinterToner"
        Me.lbPrinterToner.ReducedEditable = False
        Me.lbPrinterToner.ShowHelp = False
        Me.lbPrinterToner.Size = New System.Drawing.Size(144, 18)
        Me.lbPrinterToner.TabIndex = 10
        Me.lbPrinterToner.Text = "Toner/Tinte"
        Me.lbPrinterToner.TextOnlyEditable = False
        '
        'dfPrinterPaper
        '
        Me.dfPrinterPaper.AutoTime = False
        Me.dfPrinterPaper.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterPaper.Code = Nothing
        Me.dfPrinterPaper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterPaper.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfPrinterPaper.Editable = False
        Me.dfPrinterPaper.ErrorProvider = True
        Me.dfPrinterPaper.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfPrinterPaper.FitToGrid = False
        Me.dfPrinterPaper.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterPaper.FixLanguage = False
        Me.dfPrinterPaper.Format = ""
        Me.dfPrinterPaper.HelpKeyword = Nothing
        Me.dfPrinterPaper.HelpNamespace = Nothing
        Me.dfPrinterPaper.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterPaper.HelpString = Nothing
        Me.dfPrinterPaper.Location = New System.Drawing.Point(155, 88)
        Me.dfPrinterPaper.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterPaper.Mark = False
        Me.dfPrinterPaper.Mask = ""
        Me.dfPrinterPaper.MaxValue = 0.0R
        Me.dfPrinterPaper.MinValue = 0.0R
        Me.dfPrinterPaper.Name = "dfPrinterPaper"
        Me.dfPrinterPaper.OldName = ""
        Me.dfPrinterPaper.PrimaryKey = False
        Me.dfPrinterPaper.PrimaryKeyIndex = 0
        Me.dfPrinterPaper.ReadOnly = True
        Me.dfPrinterPaper.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterPaper.ReadOnlyField = True
        Me.dfPrinterPaper.ReducedEditable = False
        Me.dfPrinterPaper.ShowHelp = False
        Me.dfPrinterPaper.Size = New System.Drawing.Size(322, 23)
        Me.dfPrinterPaper.SubMask = ""
        Me.dfPrinterPaper.TabIndex = 5
        Me.dfPrinterPaper.TabStop = False
        Me.dfPrinterPaper.TextOnlyEditable = False
        Me.dfPrinterPaper.ToolTipText = ""
        Me.dfPrinterPaper.Valence = 0
        Me.dfPrinterPaper.Value = ""
        '
        'lbPrinterPaper
        '
        Me.lbPrinterPaper.Editable = False
        Me.lbPrinterPaper.FitToGrid = False
        Me.lbPrinterPaper.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterPaper.FixLanguage = False
        Me.lbPrinterPaper.Glass = False
        Me.lbPrinterPaper.Heading = False
        Me.lbPrinterPaper.HelpKeyword = Nothing
        Me.lbPrinterPaper.HelpNamespace = Nothing
        Me.lbPrinterPaper.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterPaper.HelpString = Nothing
        Me.lbPrinterPaper.Location = New System.Drawing.Point(7, 90)
        Me.lbPrinterPaper.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterPaper.Mark = False
        Me.lbPrinterPaper.Name = "lbPrinterPaper"
        Me.lbPrinterPaper.ReducedEditable = False
        Me.lbPrinterPaper.ShowHelp = False
        Me.lbPrinterPaper.Size = New System.Drawing.Size(141, 18)
        Me.lbPrinterPaper.TabIndex = 4
        Me.lbPrinterPaper.Text = "Papier"
        Me.lbPrinterPaper.TextOnlyEditable = False
        '
        'dfExtendedDetectedErrorState
        '
        Me.dfExtendedDetectedErrorState.AutoTime = False
        Me.dfExtendedDetectedErrorState.BackColor = System.Drawing.SystemColors.Control
        Me.dfExtendedDetectedErrorState.Code = Nothing
        Me.dfExtendedDetectedErrorState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfExtendedDetectedErrorState.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfExtendedDetectedErrorState.Editable = False
        Me.dfExtendedDetectedErrorState.ErrorProvider = True
        Me.dfExtendedDetectedErrorState.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfExtendedDetectedErrorState.FitToGrid = False
        Me.dfExtendedDetectedErrorState.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfExtendedDetectedErrorState.FixLanguage = False
        Me.dfExtendedDetectedErrorState.Format = ""
        Me.dfExtendedDetectedErrorState.HelpKeyword = Nothing
        Me.dfExtendedDetectedErrorState.HelpNamespace = Nothing
        Me.dfExtendedDetectedErrorState.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfExtendedDetectedErrorState.HelpString = Nothing
        Me.dfExtendedDetectedErrorState.Location = New System.Drawing.Point(650, 58)
        Me.dfExtendedDetectedErrorState.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfExtendedDetectedErrorState.Mark = False
        Me.dfExtendedDetectedErrorState.Mask = ""
        Me.dfExtendedDetectedErrorState.MaxValue = 0.0R
        Me.dfExtendedDetectedErrorState.MinValue = 0.0R
        Me.dfExtendedDetectedErrorState.Name = "dfExtendedDetectedErrorState"
        Me.dfExtendedDetectedErrorState.OldName = ""
        Me.dfExtendedDetectedErrorState.PrimaryKey = False
        Me.dfExtendedDetectedErrorState.PrimaryKeyIndex = 0
        Me.dfExtendedDetectedErrorState.ReadOnly = True
        Me.dfExtendedDetectedErrorState.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfExtendedDetectedErrorState.ReadOnlyField = True
        Me.dfExtendedDetectedErrorState.ReducedEditable = False
        Me.dfExtendedDetectedErrorState.ShowHelp = False
        Me.dfExtendedDetectedErrorState.Size = New System.Drawing.Size(322, 23)
        Me.dfExtendedDetectedErrorState.SubMask = ""
        Me.dfExtendedDetectedErrorState.TabIndex = 9
        Me.dfExtendedDetectedErrorState.TabStop = False
        Me.dfExtendedDetectedErrorState.TextOnlyEditable = False
        Me.dfExtendedDetectedErrorState.ToolTipText = ""
        Me.dfExtendedDetectedErrorState.Valence = 0
        Me.dfExtendedDetectedErrorState.Value = ""
        '
        'lbExtendedDetectedErrorState
        '
        Me.lbExtendedDetectedErrorState.Editable = False
        Me.lbExtendedDetectedErrorState.FitToGrid = False
        Me.lbExtendedDetectedErrorState.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbExtendedDetectedErrorState.FixLanguage = False
        Me.lbExtendedDetectedErrorState.Glass = False
        Me.lbExtendedDetectedErrorState.Heading = False
        Me.lbExtendedDetectedErrorState.HelpKeyword = Nothing
        Me.lbExtendedDetectedErrorState.HelpNamespace = Nothing
        Me.lbExtendedDetectedErrorState.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbExtendedDetectedErrorState.HelpString = Nothing
        Me.lbExtendedDetectedErrorState.Location = New System.Drawing.Point(499, 60)
        Me.lbExtendedDetectedErrorState.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbExtendedDetectedErrorState.Mark = False
        Me.lbExtendedDetectedErrorState.Name = "lbExtendedDetectedErrorState"
        Me.lbExtendedDetectedErrorState.ReducedEditable = False
        Me.lbExtendedDetectedErrorState.ShowHelp = False
        Me.lbExtendedDetectedErrorState.Size = New System.Drawing.Size(144, 18)
        Me.lbExtendedDetectedErrorState.TabIndex = 8
        Me.lbExtendedDetectedErrorState.Text = "Fehler"
        Me.lbExtendedDetectedErrorState.TextOnlyEditable = False
        '
        'dfExtendedPrinterStatus
        '
        Me.dfExtendedPrinterStatus.AutoTime = False
        Me.dfExtendedPrinterStatus.BackColor = System.Drawing.SystemColors.Control
        Me.dfExtendedPrinterStatus.Code = Nothing
        Me.dfExtendedPrinterStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfExtendedPrinterStatus.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfExtendedPrinterStatus.Editable = False
        Me.dfExtendedPrinterStatus.ErrorProvider = True
        Me.dfExtendedPrinterStatus.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfExtendedPrinterStatus.FitToGrid = False
        Me.dfExtendedPrinterStatus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfExtendedPrinterStatus.FixLanguage = False
        Me.dfExtendedPrinterStatus.Format = ""
        Me.dfExtendedPrinterStatus.HelpKeyword = Nothing
        Me.dfExtendedPrinterStatus.HelpNamespace = Nothing
        Me.dfExtendedPrinterStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfExtendedPrinterStatus.HelpString = Nothing
        Me.dfExtendedPrinterStatus.Location = New System.Drawing.Point(155, 58)
        Me.dfExtendedPrinterStatus.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfExtendedPrinterStatus.Mark = False
        Me.dfExtendedPrinterStatus.Mask = ""
        Me.dfExtendedPrinterStatus.MaxValue = 0.0R
        Me.dfExtendedPrinterStatus.MinValue = 0.0R
        Me.dfExtendedPrinterStatus.Name = "dfExtendedPrinterStatus"
        Me.dfExtendedPrinterStatus.OldName = ""
        Me.dfExtendedPrinterStatus.PrimaryKey = False
        Me.dfExtendedPrinterStatus.PrimaryKeyIndex = 0
        Me.dfExtendedPrinterStatus.ReadOnly = True
        Me.dfExtendedPrinterStatus.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfExtendedPrinterStatus.ReadOnlyField = True
        Me.dfExtendedPrinterStatus.ReducedEditable = False
        Me.dfExtendedPrinterStatus.ShowHelp = False
        Me.dfExtendedPrinterStatus.Size = New System.Drawing.Size(322, 23)
        Me.dfExtendedPrinterStatus.SubMask = ""
        Me.dfExtendedPrinterStatus.TabIndex = 3
        Me.dfExtendedPrinterStatus.TabStop = False
        Me.dfExtendedPrinterStatus.TextOnlyEditable = False
        Me.dfExtendedPrinterStatus.ToolTipText = ""
        Me.dfExtendedPrinterStatus.Valence = 0
        Me.dfExtendedPrinterStatus.Value = ""
        '
        'lbExtendedPrinterStatus
        '
        Me.lbExtendedPrinterStatus.Editable = False
        Me.lbExtendedPrinterStatus.FitToGrid = False
        Me.lbExtendedPrinterStatus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbExtendedPrinterStatus.FixLanguage = False
        Me.lbExtendedPrinterStatus.Glass = False
        Me.lbExtendedPrinterStatus.Heading = False
        Me.lbExtendedPrinterStatus.HelpKeyword = Nothing
        Me.lbExtendedPrinterStatus.HelpNamespace = Nothing
        Me.lbExtendedPrinterStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbExtendedPrinterStatus.HelpString = Nothing
        Me.lbExtendedPrinterStatus.Location = New System.Drawing.Point(7, 60)
        Me.lbExtendedPrinterStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbExtendedPrinterStatus.Mark = False
        Me.lbExtendedPrinterStatus.Name = "lbExtendedPrinterStatus"
        Me.lbExtendedPrinterStatus.ReducedEditable = False
        Me.lbExtendedPrinterStatus.ShowHelp = False
        Me.lbExtendedPrinterStatus.Size = New System.Drawing.Size(141, 18)
        Me.lbExtendedPrinterStatus.TabIndex = 2
        Me.lbExtendedPrinterStatus.Text = "Status"
        Me.lbExtendedPrinterStatus.TextOnlyEditable = False
        '
        'dfPrinterWorkOffline
        '
        Me.dfPrinterWorkOffline.AutoTime = False
        Me.dfPrinterWorkOffline.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterWorkOffline.Code = Nothing
        Me.dfPrinterWorkOffline.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterWorkOffline.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfPrinterWorkOffline.Editable = False
        Me.dfPrinterWorkOffline.ErrorProvider = True
        Me.dfPrinterWorkOffline.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfPrinterWorkOffline.FitToGrid = False
        Me.dfPrinterWorkOffline.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterWorkOffline.FixLanguage = False
        Me.dfPrinterWorkOffline.Format = ""
        Me.dfPrinterWorkOffline.HelpKeyword = Nothing
        Me.dfPrinterWorkOffline.HelpNamespace = Nothing
        Me.dfPrinterWorkOffline.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterWorkOffline.HelpString = Nothing
        Me.dfPrinterWorkOffline.Location = New System.Drawing.Point(155, 27)
        Me.dfPrinterWorkOffline.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterWorkOffline.Mark = False
        Me.dfPrinterWorkOffline.Mask = ""
        Me.dfPrinterWorkOffline.MaxValue = 0.0R
        Me.dfPrinterWorkOffline.MinValue = 0.0R
        Me.dfPrinterWorkOffline.Name = "dfPrinterWorkOffline"
        Me.dfPrinterWorkOffline.OldName = ""
        Me.dfPrinterWorkOffline.PrimaryKey = False
        Me.dfPrinterWorkOffline.PrimaryKeyIndex = 0
        Me.dfPrinterWorkOffline.ReadOnly = True
        Me.dfPrinterWorkOffline.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterWorkOffline.ReadOnlyField = True
        Me.dfPrinterWorkOffline.ReducedEditable = False
        Me.dfPrinterWorkOffline.ShowHelp = False
        Me.dfPrinterWorkOffline.Size = New System.Drawing.Size(56, 23)
        Me.dfPrinterWorkOffline.SubMask = ""
        Me.dfPrinterWorkOffline.TabIndex = 1
        Me.dfPrinterWorkOffline.TabStop = False
        Me.dfPrinterWorkOffline.TextOnlyEditable = False
        Me.dfPrinterWorkOffline.ToolTipText = ""
        Me.dfPrinterWorkOffline.Valence = 0
        Me.dfPrinterWorkOffline.Value = ""
        '
        'lbPrinterWorkOffline
        '
        Me.lbPrinterWorkOffline.Editable = False
        Me.lbPrinterWorkOffline.FitToGrid = False
        Me.lbPrinterWorkOffline.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterWorkOffline.FixLanguage = False
        Me.lbPrinterWorkOffline.Glass = False
        Me.lbPrinterWorkOffline.Heading = False
        Me.lbPrinterWorkOffline.HelpKeyword = Nothing
        Me.lbPrinterWorkOffline.HelpNamespace = Nothing
        Me.lbPrinterWorkOffline.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterWorkOffline.HelpString = Nothing
        Me.lbPrinterWorkOffline.Location = New System.Drawing.Point(7, 29)
        Me.lbPrinterWorkOffline.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterWorkOffline.Mark = False
        Me.lbPrinterWorkOffline.Name = "lbPrinterWorkOffline"
        Me.lbPrinterWorkOffline.ReducedEditable = False
        Me.lbPrinterWorkOffline.ShowHelp = False
        Me.lbPrinterWorkOffline.Size = New System.Drawing.Size(141, 18)
        Me.lbPrinterWorkOffline.TabIndex = 0
        Me.lbPrinterWorkOffline.Text = "Eingeschaltet"
        Me.lbPrinterWorkOffline.TextOnlyEditable = False
        '
        'frPrinter
        '
        Me.frPrinter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrinter.Controls.Add(Me.dfDefaultPrinter)
        Me.frPrinter.Controls.Add(Me.lbDefaultPrinter)
        Me.frPrinter.Controls.Add(Me.coPrinter)
        Me.frPrinter.Controls.Add(Me.lbPrinter)
        Me.frPrinter.Editable = False
        Me.frPrinter.FitToGrid = False
        Me.frPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinter.FixLanguage = False
        Me.frPrinter.Glass = False
        Me.frPrinter.Location = New System.Drawing.Point(6, 7)
        Me.frPrinter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinter.Mark = False
        Me.frPrinter.Name = "frPrinter"
        Me.frPrinter.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinter.ReducedEditable = False
        Me.frPrinter.Root = False
        Me.frPrinter.Size = New System.Drawing.Size(980, 70)
        Me.frPrinter.TabIndex = 0
        Me.frPrinter.TabStop = False
        Me.frPrinter.Text = "Drucker"
        Me.frPrinter.TextOnlyEditable = False
        Me.frPrinter.TranslateDeleteQuestion = ""
        '
        'dfDefaultPrinter
        '
        Me.dfDefaultPrinter.AutoTime = False
        Me.dfDefaultPrinter.BackColor = System.Drawing.SystemColors.Control
        Me.dfDefaultPrinter.Code = Nothing
        Me.dfDefaultPrinter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDefaultPrinter.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfDefaultPrinter.Editable = False
        Me.dfDefaultPrinter.ErrorProvider = True
        Me.dfDefaultPrinter.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfDefaultPrinter.FitToGrid = False
        Me.dfDefaultPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDefaultPrinter.FixLanguage = False
        Me.dfDefaultPrinter.Format = ""
        Me.dfDefaultPrinter.HelpKeyword = Nothing
        Me.dfDefaultPrinter.HelpNamespace = Nothing
        Me.dfDefaultPrinter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDefaultPrinter.HelpString = Nothing
        Me.dfDefaultPrinter.Location = New System.Drawing.Point(650, 22)
        Me.dfDefaultPrinter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDefaultPrinter.Mark = False
        Me.dfDefaultPrinter.Mask = ""
        Me.dfDefaultPrinter.MaxValue = 0.0R
        Me.dfDefaultPrinter.MinValue = 0.0R
        Me.dfDefaultPrinter.Name = "dfDefaultPrinter"
        Me.dfDefaultPrinter.OldName = ""
        Me.dfDefaultPrinter.PrimaryKey = False
        Me.dfDefaultPrinter.PrimaryKeyIndex = 0
        Me.dfDefaultPrinter.ReadOnly = True
        Me.dfDefaultPrinter.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDefaultPrinter.ReadOnlyField = True
        Me.dfDefaultPrinter.ReducedEditable = False
        Me.dfDefaultPrinter.ShowHelp = False
        Me.dfDefaultPrinter.Size = New System.Drawing.Size(322, 23)
        Me.dfDefaultPrinter.SubMask = ""
        Me.dfDefaultPrinter.TabIndex = 3
        Me.dfDefaultPrinter.TabStop = False
        Me.dfDefaultPrinter.TextOnlyEditable = False
        Me.dfDefaultPrinter.ToolTipText = ""
        Me.dfDefaultPrinter.Valence = 0
        Me.dfDefaultPrinter.Value = ""
        '
        'lbDefaultPrinter
        '
        Me.lbDefaultPrinter.Editable = False
        Me.lbDefaultPrinter.FitToGrid = False
        Me.lbDefaultPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDefaultPrinter.FixLanguage = False
        Me.lbDefaultPrinter.Glass = False
        Me.lbDefaultPrinter.Heading = False
        Me.lbDefaultPrinter.HelpKeyword = Nothing
        Me.lbDefaultPrinter.HelpNamespace = Nothing
        Me.lbDefaultPrinter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDefaultPrinter.HelpString = Nothing
        Me.lbDefaultPrinter.Location = New System.Drawing.Point(499, 28)
        Me.lbDefaultPrinter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDefaultPrinter.Mark = False
        Me.lbDefaultPrinter.Name = "lbDefaultPrinter"
        Me.lbDefaultPrinter.ReducedEditable = False
        Me.lbDefaultPrinter.ShowHelp = False
        Me.lbDefaultPrinter.Size = New System.Drawing.Size(144, 18)
        Me.lbDefaultPrinter.TabIndex = 2
        Me.lbDefaultPrinter.Text = "Standarddrucker"
        Me.lbDefaultPrinter.TextOnlyEditable = False
        '
        'coPrinter
        '
        Me.coPrinter.AutoCompleteInList = False
        Me.coPrinter.BackColor = System.Drawing.SystemColors.Window
        Me.coPrinter.Code = Nothing
        Me.coPrinter.DropDownListAlternativeDrawMode = False
        Me.coPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPrinter.Editable = False
        Me.coPrinter.FitToGrid = False
        Me.coPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPrinter.FixLanguage = False
        Me.coPrinter.HelpKeyword = Nothing
        Me.coPrinter.HelpNamespace = Nothing
        Me.coPrinter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPrinter.HelpString = Nothing
        Me.coPrinter.LanguageBox = False
        Me.coPrinter.Location = New System.Drawing.Point(155, 22)
        Me.coPrinter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coPrinter.Mark = False
        Me.coPrinter.MaxDropDownItems = 15
        Me.coPrinter.Name = "coPrinter"
        Me.coPrinter.NoTextSearchPatch = False
        Me.coPrinter.OldName = ""
        Me.coPrinter.PrimaryKey = False
        Me.coPrinter.PrimaryKeyIndex = 0
        Me.coPrinter.PrimayKeyList = False
        Me.coPrinter.PrimayKeyListEmptyEntry = False
        Me.coPrinter.ReadOnly = False
        Me.coPrinter.ReducedEditable = False
        Me.coPrinter.ShowHelp = False
        Me.coPrinter.Size = New System.Drawing.Size(322, 23)
        Me.coPrinter.SqlStatement = Nothing
        Me.coPrinter.TabIndex = 1
        Me.coPrinter.TextOnlyEditable = False
        Me.coPrinter.ToolTipText = ""
        '
        'lbPrinter
        '
        Me.lbPrinter.Editable = False
        Me.lbPrinter.FitToGrid = False
        Me.lbPrinter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinter.FixLanguage = False
        Me.lbPrinter.Glass = False
        Me.lbPrinter.Heading = False
        Me.lbPrinter.HelpKeyword = Nothing
        Me.lbPrinter.HelpNamespace = Nothing
        Me.lbPrinter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinter.HelpString = Nothing
        Me.lbPrinter.Location = New System.Drawing.Point(7, 28)
        Me.lbPrinter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinter.Mark = False
        Me.lbPrinter.Name = "lbPrinter"
        Me.lbPrinter.ReducedEditable = False
        Me.lbPrinter.ShowHelp = False
        Me.lbPrinter.Size = New System.Drawing.Size(141, 18)
        Me.lbPrinter.TabIndex = 0
        Me.lbPrinter.Text = "Verfügbare Drucker"
        Me.lbPrinter.TextOnlyEditable = False
        '
        'tpCulture
        '
        Me.tpCulture.Controls.Add(Me.frCalendar)
        Me.tpCulture.Controls.Add(Me.frCulture)
        Me.tpCulture.Location = New System.Drawing.Point(4, 24)
        Me.tpCulture.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpCulture.Name = "tpCulture"
        Me.tpCulture.Size = New System.Drawing.Size(992, 518)
        Me.tpCulture.TabIndex = 4
        Me.tpCulture.Text = "Kultur"
        Me.tpCulture.UseVisualStyleBackColor = True
        '
        'frCalendar
        '
        Me.frCalendar.Controls.Add(Me.dfCEra)
        Me.frCalendar.Controls.Add(Me.lbCEra)
        Me.frCalendar.Controls.Add(Me.dfCAActualDate)
        Me.frCalendar.Controls.Add(Me.lbCAActualDate)
        Me.frCalendar.Controls.Add(Me.dfCACalendarType)
        Me.frCalendar.Controls.Add(Me.lbCACalendarType)
        Me.frCalendar.Controls.Add(Me.dfCACalendar)
        Me.frCalendar.Controls.Add(Me.lbCACalendar)
        Me.frCalendar.Controls.Add(Me.dfCActualDate)
        Me.frCalendar.Controls.Add(Me.lbCActualDate)
        Me.frCalendar.Controls.Add(Me.dfCFirstWeekday)
        Me.frCalendar.Controls.Add(Me.lbCFirstWeekday)
        Me.frCalendar.Controls.Add(Me.dfCWeek)
        Me.frCalendar.Controls.Add(Me.lbCWeek)
        Me.frCalendar.Controls.Add(Me.dfCMonth)
        Me.frCalendar.Controls.Add(Me.lbCMonth)
        Me.frCalendar.Controls.Add(Me.dfCCalendarType)
        Me.frCalendar.Controls.Add(Me.lbCCalendarType)
        Me.frCalendar.Controls.Add(Me.dfCCalendarName)
        Me.frCalendar.Controls.Add(Me.lbCCalendarName)
        Me.frCalendar.Controls.Add(Me.dfCDate)
        Me.frCalendar.Controls.Add(Me.dfCTime)
        Me.frCalendar.Controls.Add(Me.lbCDate)
        Me.frCalendar.Controls.Add(Me.lbCTime)
        Me.frCalendar.Editable = False
        Me.frCalendar.FitToGrid = False
        Me.frCalendar.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frCalendar.FixLanguage = False
        Me.frCalendar.Glass = False
        Me.frCalendar.Location = New System.Drawing.Point(6, 224)
        Me.frCalendar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCalendar.Mark = False
        Me.frCalendar.Name = "frCalendar"
        Me.frCalendar.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCalendar.ReducedEditable = False
        Me.frCalendar.Root = False
        Me.frCalendar.Size = New System.Drawing.Size(980, 284)
        Me.frCalendar.TabIndex = 1
        Me.frCalendar.TabStop = False
        Me.frCalendar.Text = "Kalender und Zeit"
        Me.frCalendar.TextOnlyEditable = False
        Me.frCalendar.TranslateDeleteQuestion = ""
        '
        'dfCEra
        '
        Me.dfCEra.AutoTime = False
        Me.dfCEra.BackColor = System.Drawing.SystemColors.Control
        Me.dfCEra.Code = Nothing
        Me.dfCEra.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCEra.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfCEra.Editable = False
        Me.dfCEra.ErrorProvider = True
        Me.dfCEra.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfCEra.FitToGrid = False
        Me.dfCEra.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCEra.FixLanguage = False
        Me.dfCEra.Format = ""
        Me.dfCEra.HelpKeyword = Nothing
        Me.dfCEra.HelpNamespace = Nothing
        Me.dfCEra.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCEra.HelpString = Nothing
        Me.dfCEra.Location = New System.Drawing.Point(650, 177)
        Me.dfCEra.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCEra.Mark = False
        Me.dfCEra.Mask = ""
        Me.dfCEra.MaxValue = 0.0R
        Me.dfCEra.MinValue = 0.0R
        Me.dfCEra.Name = "dfCEra"
        Me.dfCEra.OldName = ""
        Me.dfCEra.PrimaryKey = False
        Me.dfCEra.PrimaryKeyIndex = 0
        Me.dfCEra.ReadOnly = True
        Me.dfCEra.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCEra.ReadOnlyField = True
        Me.dfCEra.ReducedEditable = False
        Me.dfCEra.ShowHelp = False
        Me.dfCEra.Size = New System.Drawing.Size(322, 23)
        Me.dfCEra.SubMask = ""
        Me.dfCEra.TabIndex = 21
        Me.dfCEra.TabStop = False
        Me.dfCEra.TextOnlyEditable = False
        Me.dfCEra.ToolTipText = ""
        Me.dfCEra.Valence = 0
        Me.dfCEra.Value = ""
        '
        'lbCEra
        '
        Me.lbCEra.Editable = False
        Me.lbCEra.FitToGrid = False
        Me.lbCEra.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCEra.FixLanguage = False
        Me.lbCEra.Glass = False
        Me.lbCEra.Heading = False
        Me.lbCEra.HelpKeyword = Nothing
        Me.lbCEra.HelpNamespace = Nothing
        Me.lbCEra.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCEra.HelpString = Nothing
        Me.lbCEra.Location = New System.Drawing.Point(499, 180)
        Me.lbCEra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCEra.Mark = False
        Me.lbCEra.Name = "lbCEra"
        Me.lbCEra.ReducedEditable = False
        Me.lbCEra.ShowHelp = False
        Me.lbCEra.Size = New System.Drawing.Size(144, 18)
        Me.lbCEra.TabIndex = 20
        Me.lbCEra.Text = "Ära"
        Me.lbCEra.TextOnlyEditable = False
        '
        'dfCAActualDate
        '
        Me.dfCAActualDate.AutoTime = False
        Me.dfCAActualDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfCAActualDate.Code = Nothing
        Me.dfCAActualDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCAActualDate.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfCAActualDate.Editable = False
        Me.dfCAActualDate.ErrorProvider = True
        Me.dfCAActualDate.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfCAActualDate.FitToGrid = False
        Me.dfCAActualDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCAActualDate.FixLanguage = False
        Me.dfCAActualDate.Format = ""
        Me.dfCAActualDate.HelpKeyword = Nothing
        Me.dfCAActualDate.HelpNamespace = Nothing
        Me.dfCAActualDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCAActualDate.HelpString = Nothing
        Me.dfCAActualDate.Location = New System.Drawing.Point(650, 207)
        Me.dfCAActualDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCAActualDate.Mark = False
        Me.dfCAActualDate.Mask = ""
        Me.dfCAActualDate.MaxValue = 0.0R
        Me.dfCAActualDate.MinValue = 0.0R
        Me.dfCAActualDate.Name = "dfCAActualDate"
        Me.dfCAActualDate.OldName = ""
        Me.dfCAActualDate.PrimaryKey = False
        Me.dfCAActualDate.PrimaryKeyIndex = 0
        Me.dfCAActualDate.ReadOnly = True
        Me.dfCAActualDate.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCAActualDate.ReadOnlyField = True
        Me.dfCAActualDate.ReducedEditable = False
        Me.dfCAActualDate.ShowHelp = False
        Me.dfCAActualDate.Size = New System.Drawing.Size(322, 23)
        Me.dfCAActualDate.SubMask = ""
        Me.dfCAActualDate.TabIndex = 23
        Me.dfCAActualDate.TabStop = False
        Me.dfCAActualDate.TextOnlyEditable = False
        Me.dfCAActualDate.ToolTipText = ""
        Me.dfCAActualDate.Valence = 0
        Me.dfCAActualDate.Value = ""
        '
        'lbCAActualDate
        '
        Me.lbCAActualDate.Editable = False
        Me.lbCAActualDate.FitToGrid = False
        Me.lbCAActualDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCAActualDate.FixLanguage = False
        Me.lbCAActualDate.Glass = False
        Me.lbCAActualDate.Heading = False
        Me.lbCAActualDate.HelpKeyword = Nothing
        Me.lbCAActualDate.HelpNamespace = Nothing
        Me.lbCAActualDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCAActualDate.HelpString = Nothing
        Me.lbCAActualDate.Location = New System.Drawing.Point(499, 210)
        Me.lbCAActualDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCAActualDate.Mark = False
        Me.lbCAActualDate.Name = "lbCAActualDate"
        Me.lbCAActualDate.ReducedEditable = False
        Me.lbCAActualDate.ShowHelp = False
        Me.lbCAActualDate.Size = New System.Drawing.Size(144, 18)
        Me.lbCAActualDate.TabIndex = 22
        Me.lbCAActualDate.Text = "Alternatives Datum"
        Me.lbCAActualDate.TextOnlyEditable = False
        '
        'dfCACalendarType
        '
        Me.dfCACalendarType.AutoTime = False
        Me.dfCACalendarType.BackColor = System.Drawing.SystemColors.Control
        Me.dfCACalendarType.Code = Nothing
        Me.dfCACalendarType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCACalendarType.DataFieldType = Controls1.DataField.eFieldType.t_String
        Me.dfCACalendarType.Editable = False
        Me.dfCACalendarType.ErrorProvider = True
        Me.dfCACalendarType.FieldType = Controls1.DataField.eFieldType2.t_Standard
        Me.dfCACalendarType.FitToGrid = False
        Me.dfCACalendarType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCACalendarType.FixLanguage = False
        Me.dfCACalendarType.Format = ""
        Me.dfCACalendarType.HelpKeyword = Nothing
        Me.dfCACalendarType.HelpNamespace = Nothing
        Me.dfCACalendarType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCACalendarType.HelpString = Nothing
        Me.dfCACalendarType.Location = New System.Drawing.Point(650, 55)
        Me.dfCACalendarType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCACalendarType.Mark = False
        Me.dfCACalendarType.Mask = ""
        Me.dfCACalendarType.MaxValue = 0.0R
        Me.dfCACalendarType.MinValue = 0.0R
        Me.dfCACalendarType.Name = "dfCACalendarType"
        Me.dfCACalendarType.OldName = ""
        Me.dfCACalendarType.PrimaryKey = False
        Me.dfCACalendarType.PrimaryKeyIndex = 0
        Me.dfCACalendarType.ReadOnly = True
        Me.dfCACalendarType.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCACalendarType.ReadOnlyField = True
        Me.dfCACalendarType.ReducedEditable = False
        Me.dfCACalendarType.ShowHelp = False
        Me.dfCACalendarType.Size = New System.Drawing.Size(322, 23)
        Me.dfCACalendarType.SubMask = ""
        Me.dfCACalendarType.TabIndex = 17
        Me.dfCACalendarType.TabStop = False
        Me.dfCACalendarType.TextOnlyEditable = False
        Me.dfCACalendarType.ToolTipText = ""
        Me.dfCACalendarType.Valence = 0
        Me.dfCACalendarType.Value = ""
        '
        'lbCACalendarType
        '
        Me.lbCACalendarType.Editable = False
        Me.lbCACalendarType.FitToGrid = False
        Me.lbCACalendarType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCACalendarType.FixLanguage = False
        Me.lbCACalendarType.Glass = False
        Me.lbCACalendarType.Heading = False
        Me.lbCACalendarType.HelpKeyword = Nothing
        Me.lbCACalendarType.HelpNamespace = Nothing
        Me.lbCACalendarType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCACalendarType.HelpString = Nothing
        Me.lbCACalendarType.Location = New System.Drawing.Point(499, 59)
        Me.lbCACalendarType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCACalendarType.Mark = False
        Me.lbCACalendarType.Name = "lbCACalendarType"
        Me.lbCACalendarType.ReducedEditable = False
        Me.lbCACalendarType.ShowHelp = False
    End Sub

End Class
