Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.dfOO.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfOO.Editable = False
        Me.dfOO.ErrorProvider = True
        Me.dfOO.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfOO.FitToGrid = False
        Me.dfOO.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfOO.FixLanguage = False
        Me.dfOO.Format = ""
        Me.dfOO.HelpKeyword = Nothing
        Me.dfOO.HelpNamespace = Nothing
        Me.dfOO.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfOO.HelpString = Nothing
        Me.dfOO.Location = New System.Drawing.Point(155, 114)
        Me.dfOO.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfOO.Mark = False
        Me.dfOO.Mask = ""
        Me.dfOO.MaxValue = 0R
        Me.dfOO.MinValue = 0R
        Me.dfOO.Name = "dfOO"
        Me.dfOO.OldName = ""
        Me.dfOO.PrimaryKey = False
        Me.dfOO.PrimaryKeyIndex = 0
        Me.dfOO.ReadOnly = True
        Me.dfOO.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfOO.ReadOnlyField = True
        Me.dfOO.ReducedEditable = False
        Me.dfOO.ShowHelp = False
        Me.dfOO.Size = New System.Drawing.Size(322, 23)
        Me.dfOO.SubMask = ""
        Me.dfOO.TabIndex = 7
        Me.dfOO.TabStop = False
        Me.dfOO.TextOnlyEditable = False
        Me.dfOO.ToolTipText = ""
        Me.dfOO.Valence = 0
        Me.dfOO.Value = ""
        '
        'lbOO
        '
        Me.lbOO.Editable = False
        Me.lbOO.FitToGrid = False
        Me.lbOO.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOO.FixLanguage = False
        Me.lbOO.Glass = False
        Me.lbOO.Heading = False
        Me.lbOO.HelpKeyword = Nothing
        Me.lbOO.HelpNamespace = Nothing
        Me.lbOO.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOO.HelpString = Nothing
        Me.lbOO.Location = New System.Drawing.Point(7, 117)
        Me.lbOO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbOO.Mark = False
        Me.lbOO.Name = "lbOO"
        Me.lbOO.ReducedEditable = False
        Me.lbOO.ShowHelp = False
        Me.lbOO.Size = New System.Drawing.Size(141, 18)
        Me.lbOO.TabIndex = 6
        Me.lbOO.Text = "OpenOffice/LibreOffice"
        Me.lbOO.TextOnlyEditable = False
        '
        'dfWord
        '
        Me.dfWord.AutoTime = False
        Me.dfWord.BackColor = System.Drawing.SystemColors.Control
        Me.dfWord.Code = Nothing
        Me.dfWord.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfWord.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfWord.Editable = False
        Me.dfWord.ErrorProvider = True
        Me.dfWord.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfWord.FitToGrid = False
        Me.dfWord.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfWord.FixLanguage = False
        Me.dfWord.Format = ""
        Me.dfWord.HelpKeyword = Nothing
        Me.dfWord.HelpNamespace = Nothing
        Me.dfWord.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfWord.HelpString = Nothing
        Me.dfWord.Location = New System.Drawing.Point(155, 55)
        Me.dfWord.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfWord.Mark = False
        Me.dfWord.Mask = ""
        Me.dfWord.MaxValue = 0R
        Me.dfWord.MinValue = 0R
        Me.dfWord.Name = "dfWord"
        Me.dfWord.OldName = ""
        Me.dfWord.PrimaryKey = False
        Me.dfWord.PrimaryKeyIndex = 0
        Me.dfWord.ReadOnly = True
        Me.dfWord.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfWord.ReadOnlyField = True
        Me.dfWord.ReducedEditable = False
        Me.dfWord.ShowHelp = False
        Me.dfWord.Size = New System.Drawing.Size(322, 23)
        Me.dfWord.SubMask = ""
        Me.dfWord.TabIndex = 3
        Me.dfWord.TabStop = False
        Me.dfWord.TextOnlyEditable = False
        Me.dfWord.ToolTipText = ""
        Me.dfWord.Valence = 0
        Me.dfWord.Value = ""
        '
        'lbWord
        '
        Me.lbWord.Editable = False
        Me.lbWord.FitToGrid = False
        Me.lbWord.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbWord.FixLanguage = False
        Me.lbWord.Glass = False
        Me.lbWord.Heading = False
        Me.lbWord.HelpKeyword = Nothing
        Me.lbWord.HelpNamespace = Nothing
        Me.lbWord.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbWord.HelpString = Nothing
        Me.lbWord.Location = New System.Drawing.Point(7, 58)
        Me.lbWord.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbWord.Mark = False
        Me.lbWord.Name = "lbWord"
        Me.lbWord.ReducedEditable = False
        Me.lbWord.ShowHelp = False
        Me.lbWord.Size = New System.Drawing.Size(141, 18)
        Me.lbWord.TabIndex = 2
        Me.lbWord.Text = "Word"
        Me.lbWord.TextOnlyEditable = False
        '
        'dfPdf
        '
        Me.dfPdf.AutoTime = False
        Me.dfPdf.BackColor = System.Drawing.SystemColors.Control
        Me.dfPdf.Code = Nothing
        Me.dfPdf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPdf.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfPdf.Editable = False
        Me.dfPdf.ErrorProvider = True
        Me.dfPdf.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfPdf.FitToGrid = False
        Me.dfPdf.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPdf.FixLanguage = False
        Me.dfPdf.Format = ""
        Me.dfPdf.HelpKeyword = Nothing
        Me.dfPdf.HelpNamespace = Nothing
        Me.dfPdf.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPdf.HelpString = Nothing
        Me.dfPdf.Location = New System.Drawing.Point(155, 25)
        Me.dfPdf.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPdf.Mark = False
        Me.dfPdf.Mask = ""
        Me.dfPdf.MaxValue = 0R
        Me.dfPdf.MinValue = 0R
        Me.dfPdf.Name = "dfPdf"
        Me.dfPdf.OldName = ""
        Me.dfPdf.PrimaryKey = False
        Me.dfPdf.PrimaryKeyIndex = 0
        Me.dfPdf.ReadOnly = True
        Me.dfPdf.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPdf.ReadOnlyField = True
        Me.dfPdf.ReducedEditable = False
        Me.dfPdf.ShowHelp = False
        Me.dfPdf.Size = New System.Drawing.Size(322, 23)
        Me.dfPdf.SubMask = ""
        Me.dfPdf.TabIndex = 1
        Me.dfPdf.TabStop = False
        Me.dfPdf.TextOnlyEditable = False
        Me.dfPdf.ToolTipText = ""
        Me.dfPdf.Valence = 0
        Me.dfPdf.Value = ""
        '
        'lbPdf
        '
        Me.lbPdf.Editable = False
        Me.lbPdf.FitToGrid = False
        Me.lbPdf.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPdf.FixLanguage = False
        Me.lbPdf.Glass = False
        Me.lbPdf.Heading = False
        Me.lbPdf.HelpKeyword = Nothing
        Me.lbPdf.HelpNamespace = Nothing
        Me.lbPdf.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPdf.HelpString = Nothing
        Me.lbPdf.Location = New System.Drawing.Point(7, 28)
        Me.lbPdf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPdf.Mark = False
        Me.lbPdf.Name = "lbPdf"
        Me.lbPdf.ReducedEditable = False
        Me.lbPdf.ShowHelp = False
        Me.lbPdf.Size = New System.Drawing.Size(141, 18)
        Me.lbPdf.TabIndex = 0
        Me.lbPdf.Text = "PDF-Betrachter"
        Me.lbPdf.TextOnlyEditable = False
        '
        'tpHardware
        '
        Me.tpHardware.Controls.Add(Me.frHardware)
        Me.tpHardware.Controls.Add(Me.frPorts)
        Me.tpHardware.Controls.Add(Me.frCpu)
        Me.tpHardware.Location = New System.Drawing.Point(4, 24)
        Me.tpHardware.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpHardware.Name = "tpHardware"
        Me.tpHardware.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpHardware.Size = New System.Drawing.Size(992, 518)
        Me.tpHardware.TabIndex = 1
        Me.tpHardware.Text = "Hardware"
        Me.tpHardware.UseVisualStyleBackColor = True
        '
        'frHardware
        '
        Me.frHardware.Controls.Add(Me.dfFreePageFile)
        Me.frHardware.Controls.Add(Me.lbFreePageFile)
        Me.frHardware.Controls.Add(Me.lbPageFile)
        Me.frHardware.Controls.Add(Me.dfPageFile)
        Me.frHardware.Controls.Add(Me.dfFreeVirtualRam)
        Me.frHardware.Controls.Add(Me.lbFreeVirtualRam)
        Me.frHardware.Controls.Add(Me.lbVirtualRam)
        Me.frHardware.Controls.Add(Me.dfVirtualRam)
        Me.frHardware.Controls.Add(Me.dfFreeRam)
        Me.frHardware.Controls.Add(Me.lbFreeRam)
        Me.frHardware.Controls.Add(Me.lbRam)
        Me.frHardware.Controls.Add(Me.dfRam)
        Me.frHardware.Controls.Add(Me.lbBiosID)
        Me.frHardware.Controls.Add(Me.dfBiosID)
        Me.frHardware.Controls.Add(Me.lbBiosReleaseDate)
        Me.frHardware.Controls.Add(Me.lbPCManufacturer)
        Me.frHardware.Controls.Add(Me.dfBiosReleaseDate)
        Me.frHardware.Controls.Add(Me.dfPCManufacturer)
        Me.frHardware.Controls.Add(Me.lbBiosVersion)
        Me.frHardware.Controls.Add(Me.dfPCModel)
        Me.frHardware.Controls.Add(Me.dfBiosVersion)
        Me.frHardware.Controls.Add(Me.lbPCModel)
        Me.frHardware.Controls.Add(Me.lbBiosManufacturer)
        Me.frHardware.Controls.Add(Me.dfManufacturer)
        Me.frHardware.Controls.Add(Me.dfBiosManufacturer)
        Me.frHardware.Controls.Add(Me.lbManufacturer)
        Me.frHardware.Controls.Add(Me.lbBiosName)
        Me.frHardware.Controls.Add(Me.dfBiosName)
        Me.frHardware.Editable = False
        Me.frHardware.FitToGrid = False
        Me.frHardware.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frHardware.FixLanguage = False
        Me.frHardware.Glass = False
        Me.frHardware.Location = New System.Drawing.Point(6, 7)
        Me.frHardware.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frHardware.Mark = False
        Me.frHardware.Name = "frHardware"
        Me.frHardware.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frHardware.ReducedEditable = False
        Me.frHardware.Root = False
        Me.frHardware.Size = New System.Drawing.Size(980, 238)
        Me.frHardware.TabIndex = 0
        Me.frHardware.TabStop = False
        Me.frHardware.Text = "PC Daten"
        Me.frHardware.TextOnlyEditable = False
        Me.frHardware.TranslateDeleteQuestion = ""
        '
        'dfFreePageFile
        '
        Me.dfFreePageFile.AutoTime = False
        Me.dfFreePageFile.BackColor = System.Drawing.SystemColors.Control
        Me.dfFreePageFile.Code = Nothing
        Me.dfFreePageFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFreePageFile.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfFreePageFile.Editable = False
        Me.dfFreePageFile.ErrorProvider = True
        Me.dfFreePageFile.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfFreePageFile.FitToGrid = False
        Me.dfFreePageFile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFreePageFile.FixLanguage = False
        Me.dfFreePageFile.Format = ""
        Me.dfFreePageFile.HelpKeyword = Nothing
        Me.dfFreePageFile.HelpNamespace = Nothing
        Me.dfFreePageFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFreePageFile.HelpString = Nothing
        Me.dfFreePageFile.Location = New System.Drawing.Point(650, 178)
        Me.dfFreePageFile.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfFreePageFile.Mark = False
        Me.dfFreePageFile.Mask = ""
        Me.dfFreePageFile.MaxValue = 0R
        Me.dfFreePageFile.MinValue = 0R
        Me.dfFreePageFile.Name = "dfFreePageFile"
        Me.dfFreePageFile.OldName = ""
        Me.dfFreePageFile.PrimaryKey = False
        Me.dfFreePageFile.PrimaryKeyIndex = 0
        Me.dfFreePageFile.ReadOnly = True
        Me.dfFreePageFile.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfFreePageFile.ReadOnlyField = True
        Me.dfFreePageFile.ReducedEditable = False
        Me.dfFreePageFile.ShowHelp = False
        Me.dfFreePageFile.Size = New System.Drawing.Size(322, 23)
        Me.dfFreePageFile.SubMask = ""
        Me.dfFreePageFile.TabIndex = 25
        Me.dfFreePageFile.TabStop = False
        Me.dfFreePageFile.TextOnlyEditable = False
        Me.dfFreePageFile.ToolTipText = ""
        Me.dfFreePageFile.Valence = 0
        Me.dfFreePageFile.Value = ""
        '
        'lbFreePageFile
        '
        Me.lbFreePageFile.Editable = False
        Me.lbFreePageFile.FitToGrid = False
        Me.lbFreePageFile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFreePageFile.FixLanguage = False
        Me.lbFreePageFile.Glass = False
        Me.lbFreePageFile.Heading = False
        Me.lbFreePageFile.HelpKeyword = Nothing
        Me.lbFreePageFile.HelpNamespace = Nothing
        Me.lbFreePageFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFreePageFile.HelpString = Nothing
        Me.lbFreePageFile.Location = New System.Drawing.Point(499, 181)
        Me.lbFreePageFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFreePageFile.Mark = False
        Me.lbFreePageFile.Name = "lbFreePageFile"
        Me.lbFreePageFile.ReducedEditable = False
        Me.lbFreePageFile.ShowHelp = False
        Me.lbFreePageFile.Size = New System.Drawing.Size(141, 18)
        Me.lbFreePageFile.TabIndex = 24
        Me.lbFreePageFile.Text = "Verfügbares virtl. RAM"
        Me.lbFreePageFile.TextOnlyEditable = False
        '
        'lbPageFile
        '
        Me.lbPageFile.Editable = False
        Me.lbPageFile.FitToGrid = False
        Me.lbPageFile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPageFile.FixLanguage = False
        Me.lbPageFile.Glass = False
        Me.lbPageFile.Heading = False
        Me.lbPageFile.HelpKeyword = Nothing
        Me.lbPageFile.HelpNamespace = Nothing
        Me.lbPageFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPageFile.HelpString = Nothing
        Me.lbPageFile.Location = New System.Drawing.Point(8, 181)
        Me.lbPageFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPageFile.Mark = False
        Me.lbPageFile.Name = "lbPageFile"
        Me.lbPageFile.ReducedEditable = False
        Me.lbPageFile.ShowHelp = False
        Me.lbPageFile.Size = New System.Drawing.Size(141, 18)
        Me.lbPageFile.TabIndex = 10
        Me.lbPageFile.Text = "Virtuelles RAM"
        Me.lbPageFile.TextOnlyEditable = False
        '
        'dfPageFile
        '
        Me.dfPageFile.AutoTime = False
        Me.dfPageFile.BackColor = System.Drawing.SystemColors.Control
        Me.dfPageFile.Code = Nothing
        Me.dfPageFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPageFile.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfPageFile.Editable = False
        Me.dfPageFile.ErrorProvider = True
        Me.dfPageFile.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfPageFile.FitToGrid = False
        Me.dfPageFile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPageFile.FixLanguage = False
        Me.dfPageFile.Format = ""
        Me.dfPageFile.HelpKeyword = Nothing
        Me.dfPageFile.HelpNamespace = Nothing
        Me.dfPageFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPageFile.HelpString = Nothing
        Me.dfPageFile.Location = New System.Drawing.Point(155, 177)
        Me.dfPageFile.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPageFile.Mark = False
        Me.dfPageFile.Mask = ""
        Me.dfPageFile.MaxValue = 0R
        Me.dfPageFile.MinValue = 0R
        Me.dfPageFile.Name = "dfPageFile"
        Me.dfPageFile.OldName = ""
        Me.dfPageFile.PrimaryKey = False
        Me.dfPageFile.PrimaryKeyIndex = 0
        Me.dfPageFile.ReadOnly = True
        Me.dfPageFile.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPageFile.ReadOnlyField = True
        Me.dfPageFile.ReducedEditable = False
        Me.dfPageFile.ShowHelp = False
        Me.dfPageFile.Size = New System.Drawing.Size(322, 23)
        Me.dfPageFile.SubMask = ""
        Me.dfPageFile.TabIndex = 11
        Me.dfPageFile.TabStop = False
        Me.dfPageFile.TextOnlyEditable = False
        Me.dfPageFile.ToolTipText = ""
        Me.dfPageFile.Valence = 0
        Me.dfPageFile.Value = ""
        '
        'dfFreeVirtualRam
        '
        Me.dfFreeVirtualRam.AutoTime = False
        Me.dfFreeVirtualRam.BackColor = System.Drawing.SystemColors.Control
        Me.dfFreeVirtualRam.Code = Nothing
        Me.dfFreeVirtualRam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFreeVirtualRam.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfFreeVirtualRam.Editable = False
        Me.dfFreeVirtualRam.ErrorProvider = True
        Me.dfFreeVirtualRam.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfFreeVirtualRam.FitToGrid = False
        Me.dfFreeVirtualRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFreeVirtualRam.FixLanguage = False
        Me.dfFreeVirtualRam.Format = ""
        Me.dfFreeVirtualRam.HelpKeyword = Nothing
        Me.dfFreeVirtualRam.HelpNamespace = Nothing
        Me.dfFreeVirtualRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFreeVirtualRam.HelpString = Nothing
        Me.dfFreeVirtualRam.Location = New System.Drawing.Point(650, 207)
        Me.dfFreeVirtualRam.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfFreeVirtualRam.Mark = False
        Me.dfFreeVirtualRam.Mask = ""
        Me.dfFreeVirtualRam.MaxValue = 0R
        Me.dfFreeVirtualRam.MinValue = 0R
        Me.dfFreeVirtualRam.Name = "dfFreeVirtualRam"
        Me.dfFreeVirtualRam.OldName = ""
        Me.dfFreeVirtualRam.PrimaryKey = False
        Me.dfFreeVirtualRam.PrimaryKeyIndex = 0
        Me.dfFreeVirtualRam.ReadOnly = True
        Me.dfFreeVirtualRam.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfFreeVirtualRam.ReadOnlyField = True
        Me.dfFreeVirtualRam.ReducedEditable = False
        Me.dfFreeVirtualRam.ShowHelp = False
        Me.dfFreeVirtualRam.Size = New System.Drawing.Size(322, 23)
        Me.dfFreeVirtualRam.SubMask = ""
        Me.dfFreeVirtualRam.TabIndex = 27
        Me.dfFreeVirtualRam.TabStop = False
        Me.dfFreeVirtualRam.TextOnlyEditable = False
        Me.dfFreeVirtualRam.ToolTipText = ""
        Me.dfFreeVirtualRam.Valence = 0
        Me.dfFreeVirtualRam.Value = ""
        '
        'lbFreeVirtualRam
        '
        Me.lbFreeVirtualRam.Editable = False
        Me.lbFreeVirtualRam.FitToGrid = False
        Me.lbFreeVirtualRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFreeVirtualRam.FixLanguage = False
        Me.lbFreeVirtualRam.Glass = False
        Me.lbFreeVirtualRam.Heading = False
        Me.lbFreeVirtualRam.HelpKeyword = Nothing
        Me.lbFreeVirtualRam.HelpNamespace = Nothing
        Me.lbFreeVirtualRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFreeVirtualRam.HelpString = Nothing
        Me.lbFreeVirtualRam.Location = New System.Drawing.Point(499, 211)
        Me.lbFreeVirtualRam.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFreeVirtualRam.Mark = False
        Me.lbFreeVirtualRam.Name = "lbFreeVirtualRam"
        Me.lbFreeVirtualRam.ReducedEditable = False
        Me.lbFreeVirtualRam.ShowHelp = False
        Me.lbFreeVirtualRam.Size = New System.Drawing.Size(144, 18)
        Me.lbFreeVirtualRam.TabIndex = 26
        Me.lbFreeVirtualRam.Text = "Verfügbarer Adressraum"
        Me.lbFreeVirtualRam.TextOnlyEditable = False
        '
        'lbVirtualRam
        '
        Me.lbVirtualRam.Editable = False
        Me.lbVirtualRam.FitToGrid = False
        Me.lbVirtualRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVirtualRam.FixLanguage = False
        Me.lbVirtualRam.Glass = False
        Me.lbVirtualRam.Heading = False
        Me.lbVirtualRam.HelpKeyword = Nothing
        Me.lbVirtualRam.HelpNamespace = Nothing
        Me.lbVirtualRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVirtualRam.HelpString = Nothing
        Me.lbVirtualRam.Location = New System.Drawing.Point(8, 210)
        Me.lbVirtualRam.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbVirtualRam.Mark = False
        Me.lbVirtualRam.Name = "lbVirtualRam"
        Me.lbVirtualRam.ReducedEditable = False
        Me.lbVirtualRam.ShowHelp = False
        Me.lbVirtualRam.Size = New System.Drawing.Size(141, 18)
        Me.lbVirtualRam.TabIndex = 12
        Me.lbVirtualRam.Text = "Adressraum"
        Me.lbVirtualRam.TextOnlyEditable = False
        '
        'dfVirtualRam
        '
        Me.dfVirtualRam.AutoTime = False
        Me.dfVirtualRam.BackColor = System.Drawing.SystemColors.Control
        Me.dfVirtualRam.Code = Nothing
        Me.dfVirtualRam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVirtualRam.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfVirtualRam.Editable = False
        Me.dfVirtualRam.ErrorProvider = True
        Me.dfVirtualRam.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfVirtualRam.FitToGrid = False
        Me.dfVirtualRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVirtualRam.FixLanguage = False
        Me.dfVirtualRam.Format = ""
        Me.dfVirtualRam.HelpKeyword = Nothing
        Me.dfVirtualRam.HelpNamespace = Nothing
        Me.dfVirtualRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVirtualRam.HelpString = Nothing
        Me.dfVirtualRam.Location = New System.Drawing.Point(155, 207)
        Me.dfVirtualRam.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfVirtualRam.Mark = False
        Me.dfVirtualRam.Mask = ""
        Me.dfVirtualRam.MaxValue = 0R
        Me.dfVirtualRam.MinValue = 0R
        Me.dfVirtualRam.Name = "dfVirtualRam"
        Me.dfVirtualRam.OldName = ""
        Me.dfVirtualRam.PrimaryKey = False
        Me.dfVirtualRam.PrimaryKeyIndex = 0
        Me.dfVirtualRam.ReadOnly = True
        Me.dfVirtualRam.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVirtualRam.ReadOnlyField = True
        Me.dfVirtualRam.ReducedEditable = False
        Me.dfVirtualRam.ShowHelp = False
        Me.dfVirtualRam.Size = New System.Drawing.Size(322, 23)
        Me.dfVirtualRam.SubMask = ""
        Me.dfVirtualRam.TabIndex = 13
        Me.dfVirtualRam.TabStop = False
        Me.dfVirtualRam.TextOnlyEditable = False
        Me.dfVirtualRam.ToolTipText = ""
        Me.dfVirtualRam.Valence = 0
        Me.dfVirtualRam.Value = ""
        '
        'dfFreeRam
        '
        Me.dfFreeRam.AutoTime = False
        Me.dfFreeRam.BackColor = System.Drawing.SystemColors.Control
        Me.dfFreeRam.Code = Nothing
        Me.dfFreeRam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFreeRam.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfFreeRam.Editable = False
        Me.dfFreeRam.ErrorProvider = True
        Me.dfFreeRam.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfFreeRam.FitToGrid = False
        Me.dfFreeRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFreeRam.FixLanguage = False
        Me.dfFreeRam.Format = ""
        Me.dfFreeRam.HelpKeyword = Nothing
        Me.dfFreeRam.HelpNamespace = Nothing
        Me.dfFreeRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFreeRam.HelpString = Nothing
        Me.dfFreeRam.Location = New System.Drawing.Point(650, 148)
        Me.dfFreeRam.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfFreeRam.Mark = False
        Me.dfFreeRam.Mask = ""
        Me.dfFreeRam.MaxValue = 0R
        Me.dfFreeRam.MinValue = 0R
        Me.dfFreeRam.Name = "dfFreeRam"
        Me.dfFreeRam.OldName = ""
        Me.dfFreeRam.PrimaryKey = False
        Me.dfFreeRam.PrimaryKeyIndex = 0
        Me.dfFreeRam.ReadOnly = True
        Me.dfFreeRam.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfFreeRam.ReadOnlyField = True
        Me.dfFreeRam.ReducedEditable = False
        Me.dfFreeRam.ShowHelp = False
        Me.dfFreeRam.Size = New System.Drawing.Size(322, 23)
        Me.dfFreeRam.SubMask = ""
        Me.dfFreeRam.TabIndex = 23
        Me.dfFreeRam.TabStop = False
        Me.dfFreeRam.TextOnlyEditable = False
        Me.dfFreeRam.ToolTipText = ""
        Me.dfFreeRam.Valence = 0
        Me.dfFreeRam.Value = ""
        '
        'lbFreeRam
        '
        Me.lbFreeRam.Editable = False
        Me.lbFreeRam.FitToGrid = False
        Me.lbFreeRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFreeRam.FixLanguage = False
        Me.lbFreeRam.Glass = False
        Me.lbFreeRam.Heading = False
        Me.lbFreeRam.HelpKeyword = Nothing
        Me.lbFreeRam.HelpNamespace = Nothing
        Me.lbFreeRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFreeRam.HelpString = Nothing
        Me.lbFreeRam.Location = New System.Drawing.Point(499, 151)
        Me.lbFreeRam.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFreeRam.Mark = False
        Me.lbFreeRam.Name = "lbFreeRam"
        Me.lbFreeRam.ReducedEditable = False
        Me.lbFreeRam.ShowHelp = False
        Me.lbFreeRam.Size = New System.Drawing.Size(141, 18)
        Me.lbFreeRam.TabIndex = 22
        Me.lbFreeRam.Text = "Verfügbares RAM"
        Me.lbFreeRam.TextOnlyEditable = False
        '
        'lbRam
        '
        Me.lbRam.Editable = False
        Me.lbRam.FitToGrid = False
        Me.lbRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRam.FixLanguage = False
        Me.lbRam.Glass = False
        Me.lbRam.Heading = False
        Me.lbRam.HelpKeyword = Nothing
        Me.lbRam.HelpNamespace = Nothing
        Me.lbRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRam.HelpString = Nothing
        Me.lbRam.Location = New System.Drawing.Point(8, 151)
        Me.lbRam.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbRam.Mark = False
        Me.lbRam.Name = "lbRam"
        Me.lbRam.ReducedEditable = False
        Me.lbRam.ShowHelp = False
        Me.lbRam.Size = New System.Drawing.Size(141, 18)
        Me.lbRam.TabIndex = 8
        Me.lbRam.Text = "RAM"
        Me.lbRam.TextOnlyEditable = False
        '
        'dfRam
        '
        Me.dfRam.AutoTime = False
        Me.dfRam.BackColor = System.Drawing.SystemColors.Control
        Me.dfRam.Code = Nothing
        Me.dfRam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfRam.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfRam.Editable = False
        Me.dfRam.ErrorProvider = True
        Me.dfRam.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfRam.FitToGrid = False
        Me.dfRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfRam.FixLanguage = False
        Me.dfRam.Format = ""
        Me.dfRam.HelpKeyword = Nothing
        Me.dfRam.HelpNamespace = Nothing
        Me.dfRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfRam.HelpString = Nothing
        Me.dfRam.Location = New System.Drawing.Point(155, 148)
        Me.dfRam.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfRam.Mark = False
        Me.dfRam.Mask = ""
        Me.dfRam.MaxValue = 0R
        Me.dfRam.MinValue = 0R
        Me.dfRam.Name = "dfRam"
        Me.dfRam.OldName = ""
        Me.dfRam.PrimaryKey = False
        Me.dfRam.PrimaryKeyIndex = 0
        Me.dfRam.ReadOnly = True
        Me.dfRam.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfRam.ReadOnlyField = True
        Me.dfRam.ReducedEditable = False
        Me.dfRam.ShowHelp = False
        Me.dfRam.Size = New System.Drawing.Size(322, 23)
        Me.dfRam.SubMask = ""
        Me.dfRam.TabIndex = 9
        Me.dfRam.TabStop = False
        Me.dfRam.TextOnlyEditable = False
        Me.dfRam.ToolTipText = ""
        Me.dfRam.Valence = 0
        Me.dfRam.Value = ""
        '
        'lbBiosID
        '
        Me.lbBiosID.Editable = False
        Me.lbBiosID.FitToGrid = False
        Me.lbBiosID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBiosID.FixLanguage = False
        Me.lbBiosID.Glass = False
        Me.lbBiosID.Heading = False
        Me.lbBiosID.HelpKeyword = Nothing
        Me.lbBiosID.HelpNamespace = Nothing
        Me.lbBiosID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBiosID.HelpString = Nothing
        Me.lbBiosID.Location = New System.Drawing.Point(499, 90)
        Me.lbBiosID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBiosID.Mark = False
        Me.lbBiosID.Name = "lbBiosID"
        Me.lbBiosID.ReducedEditable = False
        Me.lbBiosID.ShowHelp = False
        Me.lbBiosID.Size = New System.Drawing.Size(141, 18)
        Me.lbBiosID.TabIndex = 18
        Me.lbBiosID.Text = "Seriennummer"
        Me.lbBiosID.TextOnlyEditable = False
        '
        'dfBiosID
        '
        Me.dfBiosID.AutoTime = False
        Me.dfBiosID.BackColor = System.Drawing.SystemColors.Control
        Me.dfBiosID.Code = Nothing
        Me.dfBiosID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBiosID.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfBiosID.Editable = False
        Me.dfBiosID.ErrorProvider = True
        Me.dfBiosID.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfBiosID.FitToGrid = False
        Me.dfBiosID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBiosID.FixLanguage = False
        Me.dfBiosID.Format = ""
        Me.dfBiosID.HelpKeyword = Nothing
        Me.dfBiosID.HelpNamespace = Nothing
        Me.dfBiosID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBiosID.HelpString = Nothing
        Me.dfBiosID.Location = New System.Drawing.Point(650, 87)
        Me.dfBiosID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBiosID.Mark = False
        Me.dfBiosID.Mask = ""
        Me.dfBiosID.MaxValue = 0R
        Me.dfBiosID.MinValue = 0R
        Me.dfBiosID.Name = "dfBiosID"
        Me.dfBiosID.OldName = ""
        Me.dfBiosID.PrimaryKey = False
        Me.dfBiosID.PrimaryKeyIndex = 0
        Me.dfBiosID.ReadOnly = True
        Me.dfBiosID.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBiosID.ReadOnlyField = True
        Me.dfBiosID.ReducedEditable = False
        Me.dfBiosID.ShowHelp = False
        Me.dfBiosID.Size = New System.Drawing.Size(322, 23)
        Me.dfBiosID.SubMask = ""
        Me.dfBiosID.TabIndex = 19
        Me.dfBiosID.TabStop = False
        Me.dfBiosID.TextOnlyEditable = False
        Me.dfBiosID.ToolTipText = ""
        Me.dfBiosID.Valence = 0
        Me.dfBiosID.Value = ""
        '
        'lbBiosReleaseDate
        '
        Me.lbBiosReleaseDate.Editable = False
        Me.lbBiosReleaseDate.FitToGrid = False
        Me.lbBiosReleaseDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBiosReleaseDate.FixLanguage = False
        Me.lbBiosReleaseDate.Glass = False
        Me.lbBiosReleaseDate.Heading = False
        Me.lbBiosReleaseDate.HelpKeyword = Nothing
        Me.lbBiosReleaseDate.HelpNamespace = Nothing
        Me.lbBiosReleaseDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBiosReleaseDate.HelpString = Nothing
        Me.lbBiosReleaseDate.Location = New System.Drawing.Point(499, 120)
        Me.lbBiosReleaseDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBiosReleaseDate.Mark = False
        Me.lbBiosReleaseDate.Name = "lbBiosReleaseDate"
        Me.lbBiosReleaseDate.ReducedEditable = False
        Me.lbBiosReleaseDate.ShowHelp = False
        Me.lbBiosReleaseDate.Size = New System.Drawing.Size(141, 18)
        Me.lbBiosReleaseDate.TabIndex = 20
        Me.lbBiosReleaseDate.Text = "Datum"
        Me.lbBiosReleaseDate.TextOnlyEditable = False
        '
        'lbPCManufacturer
        '
        Me.lbPCManufacturer.Editable = False
        Me.lbPCManufacturer.FitToGrid = False
        Me.lbPCManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPCManufacturer.FixLanguage = False
        Me.lbPCManufacturer.Glass = False
        Me.lbPCManufacturer.Heading = False
        Me.lbPCManufacturer.HelpKeyword = Nothing
        Me.lbPCManufacturer.HelpNamespace = Nothing
        Me.lbPCManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPCManufacturer.HelpString = Nothing
        Me.lbPCManufacturer.Location = New System.Drawing.Point(7, 31)
        Me.lbPCManufacturer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPCManufacturer.Mark = False
        Me.lbPCManufacturer.Name = "lbPCManufacturer"
        Me.lbPCManufacturer.ReducedEditable = False
        Me.lbPCManufacturer.ShowHelp = False
        Me.lbPCManufacturer.Size = New System.Drawing.Size(141, 18)
        Me.lbPCManufacturer.TabIndex = 0
        Me.lbPCManufacturer.Text = "PC-Hersteller"
        Me.lbPCManufacturer.TextOnlyEditable = False
        '
        'dfBiosReleaseDate
        '
        Me.dfBiosReleaseDate.AutoTime = False
        Me.dfBiosReleaseDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfBiosReleaseDate.Code = Nothing
        Me.dfBiosReleaseDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBiosReleaseDate.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfBiosReleaseDate.Editable = False
        Me.dfBiosReleaseDate.ErrorProvider = True
        Me.dfBiosReleaseDate.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfBiosReleaseDate.FitToGrid = False
        Me.dfBiosReleaseDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBiosReleaseDate.FixLanguage = False
        Me.dfBiosReleaseDate.Format = ""
        Me.dfBiosReleaseDate.HelpKeyword = Nothing
        Me.dfBiosReleaseDate.HelpNamespace = Nothing
        Me.dfBiosReleaseDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBiosReleaseDate.HelpString = Nothing
        Me.dfBiosReleaseDate.Location = New System.Drawing.Point(650, 117)
        Me.dfBiosReleaseDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBiosReleaseDate.Mark = False
        Me.dfBiosReleaseDate.Mask = ""
        Me.dfBiosReleaseDate.MaxValue = 0R
        Me.dfBiosReleaseDate.MinValue = 0R
        Me.dfBiosReleaseDate.Name = "dfBiosReleaseDate"
        Me.dfBiosReleaseDate.OldName = ""
        Me.dfBiosReleaseDate.PrimaryKey = False
        Me.dfBiosReleaseDate.PrimaryKeyIndex = 0
        Me.dfBiosReleaseDate.ReadOnly = True
        Me.dfBiosReleaseDate.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBiosReleaseDate.ReadOnlyField = True
        Me.dfBiosReleaseDate.ReducedEditable = False
        Me.dfBiosReleaseDate.ShowHelp = False
        Me.dfBiosReleaseDate.Size = New System.Drawing.Size(322, 23)
        Me.dfBiosReleaseDate.SubMask = ""
        Me.dfBiosReleaseDate.TabIndex = 21
        Me.dfBiosReleaseDate.TabStop = False
        Me.dfBiosReleaseDate.TextOnlyEditable = False
        Me.dfBiosReleaseDate.ToolTipText = ""
        Me.dfBiosReleaseDate.Valence = 0
        Me.dfBiosReleaseDate.Value = ""
        '
        'dfPCManufacturer
        '
        Me.dfPCManufacturer.AutoTime = False
        Me.dfPCManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.dfPCManufacturer.Code = Nothing
        Me.dfPCManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPCManufacturer.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfPCManufacturer.Editable = False
        Me.dfPCManufacturer.ErrorProvider = True
        Me.dfPCManufacturer.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfPCManufacturer.FitToGrid = False
        Me.dfPCManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPCManufacturer.FixLanguage = False
        Me.dfPCManufacturer.Format = ""
        Me.dfPCManufacturer.HelpKeyword = Nothing
        Me.dfPCManufacturer.HelpNamespace = Nothing
        Me.dfPCManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPCManufacturer.HelpString = Nothing
        Me.dfPCManufacturer.Location = New System.Drawing.Point(155, 28)
        Me.dfPCManufacturer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPCManufacturer.Mark = False
        Me.dfPCManufacturer.Mask = ""
        Me.dfPCManufacturer.MaxValue = 0R
        Me.dfPCManufacturer.MinValue = 0R
        Me.dfPCManufacturer.Name = "dfPCManufacturer"
        Me.dfPCManufacturer.OldName = ""
        Me.dfPCManufacturer.PrimaryKey = False
        Me.dfPCManufacturer.PrimaryKeyIndex = 0
        Me.dfPCManufacturer.ReadOnly = True
        Me.dfPCManufacturer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPCManufacturer.ReadOnlyField = True
        Me.dfPCManufacturer.ReducedEditable = False
        Me.dfPCManufacturer.ShowHelp = False
        Me.dfPCManufacturer.Size = New System.Drawing.Size(322, 23)
        Me.dfPCManufacturer.SubMask = ""
        Me.dfPCManufacturer.TabIndex = 1
        Me.dfPCManufacturer.TabStop = False
        Me.dfPCManufacturer.TextOnlyEditable = False
        Me.dfPCManufacturer.ToolTipText = ""
        Me.dfPCManufacturer.Valence = 0
        Me.dfPCManufacturer.Value = ""
        '
        'lbBiosVersion
        '
        Me.lbBiosVersion.Editable = False
        Me.lbBiosVersion.FitToGrid = False
        Me.lbBiosVersion.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBiosVersion.FixLanguage = False
        Me.lbBiosVersion.Glass = False
        Me.lbBiosVersion.Heading = False
        Me.lbBiosVersion.HelpKeyword = Nothing
        Me.lbBiosVersion.HelpNamespace = Nothing
        Me.lbBiosVersion.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBiosVersion.HelpString = Nothing
        Me.lbBiosVersion.Location = New System.Drawing.Point(7, 120)
        Me.lbBiosVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBiosVersion.Mark = False
        Me.lbBiosVersion.Name = "lbBiosVersion"
        Me.lbBiosVersion.ReducedEditable = False
        Me.lbBiosVersion.ShowHelp = False
        Me.lbBiosVersion.Size = New System.Drawing.Size(141, 18)
        Me.lbBiosVersion.TabIndex = 6
        Me.lbBiosVersion.Text = "Version"
        Me.lbBiosVersion.TextOnlyEditable = False
        '
        'dfPCModel
        '
        Me.dfPCModel.AutoTime = False
        Me.dfPCModel.BackColor = System.Drawing.SystemColors.Control
        Me.dfPCModel.Code = Nothing
        Me.dfPCModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPCModel.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfPCModel.Editable = False
        Me.dfPCModel.ErrorProvider = True
        Me.dfPCModel.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfPCModel.FitToGrid = False
        Me.dfPCModel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPCModel.FixLanguage = False
        Me.dfPCModel.Format = ""
        Me.dfPCModel.HelpKeyword = Nothing
        Me.dfPCModel.HelpNamespace = Nothing
        Me.dfPCModel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPCModel.HelpString = Nothing
        Me.dfPCModel.Location = New System.Drawing.Point(650, 28)
        Me.dfPCModel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPCModel.Mark = False
        Me.dfPCModel.Mask = ""
        Me.dfPCModel.MaxValue = 0R
        Me.dfPCModel.MinValue = 0R
        Me.dfPCModel.Name = "dfPCModel"
        Me.dfPCModel.OldName = ""
        Me.dfPCModel.PrimaryKey = False
        Me.dfPCModel.PrimaryKeyIndex = 0
        Me.dfPCModel.ReadOnly = True
        Me.dfPCModel.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPCModel.ReadOnlyField = True
        Me.dfPCModel.ReducedEditable = False
        Me.dfPCModel.ShowHelp = False
        Me.dfPCModel.Size = New System.Drawing.Size(322, 23)
        Me.dfPCModel.SubMask = ""
        Me.dfPCModel.TabIndex = 15
        Me.dfPCModel.TabStop = False
        Me.dfPCModel.TextOnlyEditable = False
        Me.dfPCModel.ToolTipText = ""
        Me.dfPCModel.Valence = 0
        Me.dfPCModel.Value = ""
        '
        'dfBiosVersion
        '
        Me.dfBiosVersion.AutoTime = False
        Me.dfBiosVersion.BackColor = System.Drawing.SystemColors.Control
        Me.dfBiosVersion.Code = Nothing
        Me.dfBiosVersion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBiosVersion.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfBiosVersion.Editable = False
        Me.dfBiosVersion.ErrorProvider = True
        Me.dfBiosVersion.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfBiosVersion.FitToGrid = False
        Me.dfBiosVersion.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBiosVersion.FixLanguage = False
        Me.dfBiosVersion.Format = ""
        Me.dfBiosVersion.HelpKeyword = Nothing
        Me.dfBiosVersion.HelpNamespace = Nothing
        Me.dfBiosVersion.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBiosVersion.HelpString = Nothing
        Me.dfBiosVersion.Location = New System.Drawing.Point(155, 118)
        Me.dfBiosVersion.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBiosVersion.Mark = False
        Me.dfBiosVersion.Mask = ""
        Me.dfBiosVersion.MaxValue = 0R
        Me.dfBiosVersion.MinValue = 0R
        Me.dfBiosVersion.Name = "dfBiosVersion"
        Me.dfBiosVersion.OldName = ""
        Me.dfBiosVersion.PrimaryKey = False
        Me.dfBiosVersion.PrimaryKeyIndex = 0
        Me.dfBiosVersion.ReadOnly = True
        Me.dfBiosVersion.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBiosVersion.ReadOnlyField = True
        Me.dfBiosVersion.ReducedEditable = False
        Me.dfBiosVersion.ShowHelp = False
        Me.dfBiosVersion.Size = New System.Drawing.Size(322, 23)
        Me.dfBiosVersion.SubMask = ""
        Me.dfBiosVersion.TabIndex = 7
        Me.dfBiosVersion.TabStop = False
        Me.dfBiosVersion.TextOnlyEditable = False
        Me.dfBiosVersion.ToolTipText = ""
        Me.dfBiosVersion.Valence = 0
        Me.dfBiosVersion.Value = ""
        '
        'lbPCModel
        '
        Me.lbPCModel.Editable = False
        Me.lbPCModel.FitToGrid = False
        Me.lbPCModel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPCModel.FixLanguage = False
        Me.lbPCModel.Glass = False
        Me.lbPCModel.Heading = False
        Me.lbPCModel.HelpKeyword = Nothing
        Me.lbPCModel.HelpNamespace = Nothing
        Me.lbPCModel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPCModel.HelpString = Nothing
        Me.lbPCModel.Location = New System.Drawing.Point(499, 31)
        Me.lbPCModel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPCModel.Mark = False
        Me.lbPCModel.Name = "lbPCModel"
        Me.lbPCModel.ReducedEditable = False
        Me.lbPCModel.ShowHelp = False
        Me.lbPCModel.Size = New System.Drawing.Size(141, 18)
        Me.lbPCModel.TabIndex = 14
        Me.lbPCModel.Text = "PC-Modell"
        Me.lbPCModel.TextOnlyEditable = False
        '
        'lbBiosManufacturer
        '
        Me.lbBiosManufacturer.Editable = False
        Me.lbBiosManufacturer.FitToGrid = False
        Me.lbBiosManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBiosManufacturer.FixLanguage = False
        Me.lbBiosManufacturer.Glass = False
        Me.lbBiosManufacturer.Heading = False
        Me.lbBiosManufacturer.HelpKeyword = Nothing
        Me.lbBiosManufacturer.HelpNamespace = Nothing
        Me.lbBiosManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBiosManufacturer.HelpString = Nothing
        Me.lbBiosManufacturer.Location = New System.Drawing.Point(499, 61)
        Me.lbBiosManufacturer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBiosManufacturer.Mark = False
        Me.lbBiosManufacturer.Name = "lbBiosManufacturer"
        Me.lbBiosManufacturer.ReducedEditable = False
        Me.lbBiosManufacturer.ShowHelp = False
        Me.lbBiosManufacturer.Size = New System.Drawing.Size(141, 18)
        Me.lbBiosManufacturer.TabIndex = 16
        Me.lbBiosManufacturer.Text = "Bios-Hersteller"
        Me.lbBiosManufacturer.TextOnlyEditable = False
        '
        'dfManufacturer
        '
        Me.dfManufacturer.AcceptsTab = True
        Me.dfManufacturer.AutoTime = False
        Me.dfManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.dfManufacturer.Code = Nothing
        Me.dfManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfManufacturer.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfManufacturer.Editable = False
        Me.dfManufacturer.ErrorProvider = True
        Me.dfManufacturer.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfManufacturer.FitToGrid = False
        Me.dfManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfManufacturer.FixLanguage = False
        Me.dfManufacturer.Format = ""
        Me.dfManufacturer.HelpKeyword = Nothing
        Me.dfManufacturer.HelpNamespace = Nothing
        Me.dfManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfManufacturer.HelpString = Nothing
        Me.dfManufacturer.Location = New System.Drawing.Point(155, 58)
        Me.dfManufacturer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfManufacturer.Mark = False
        Me.dfManufacturer.Mask = ""
        Me.dfManufacturer.MaxValue = 0R
        Me.dfManufacturer.MinValue = 0R
        Me.dfManufacturer.Name = "dfManufacturer"
        Me.dfManufacturer.OldName = ""
        Me.dfManufacturer.PrimaryKey = False
        Me.dfManufacturer.PrimaryKeyIndex = 0
        Me.dfManufacturer.ReadOnly = True
        Me.dfManufacturer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfManufacturer.ReadOnlyField = True
        Me.dfManufacturer.ReducedEditable = False
        Me.dfManufacturer.ShowHelp = False
        Me.dfManufacturer.Size = New System.Drawing.Size(322, 23)
        Me.dfManufacturer.SubMask = ""
        Me.dfManufacturer.TabIndex = 3
        Me.dfManufacturer.TabStop = False
        Me.dfManufacturer.TextOnlyEditable = False
        Me.dfManufacturer.ToolTipText = ""
        Me.dfManufacturer.Valence = 0
        Me.dfManufacturer.Value = ""
        '
        'dfBiosManufacturer
        '
        Me.dfBiosManufacturer.AutoTime = False
        Me.dfBiosManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.dfBiosManufacturer.Code = Nothing
        Me.dfBiosManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBiosManufacturer.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfBiosManufacturer.Editable = False
        Me.dfBiosManufacturer.ErrorProvider = True
        Me.dfBiosManufacturer.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfBiosManufacturer.FitToGrid = False
        Me.dfBiosManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBiosManufacturer.FixLanguage = False
        Me.dfBiosManufacturer.Format = ""
        Me.dfBiosManufacturer.HelpKeyword = Nothing
        Me.dfBiosManufacturer.HelpNamespace = Nothing
        Me.dfBiosManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBiosManufacturer.HelpString = Nothing
        Me.dfBiosManufacturer.Location = New System.Drawing.Point(650, 58)
        Me.dfBiosManufacturer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBiosManufacturer.Mark = False
        Me.dfBiosManufacturer.Mask = ""
        Me.dfBiosManufacturer.MaxValue = 0R
        Me.dfBiosManufacturer.MinValue = 0R
        Me.dfBiosManufacturer.Name = "dfBiosManufacturer"
        Me.dfBiosManufacturer.OldName = ""
        Me.dfBiosManufacturer.PrimaryKey = False
        Me.dfBiosManufacturer.PrimaryKeyIndex = 0
        Me.dfBiosManufacturer.ReadOnly = True
        Me.dfBiosManufacturer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBiosManufacturer.ReadOnlyField = True
        Me.dfBiosManufacturer.ReducedEditable = False
        Me.dfBiosManufacturer.ShowHelp = False
        Me.dfBiosManufacturer.Size = New System.Drawing.Size(322, 23)
        Me.dfBiosManufacturer.SubMask = ""
        Me.dfBiosManufacturer.TabIndex = 17
        Me.dfBiosManufacturer.TabStop = False
        Me.dfBiosManufacturer.TextOnlyEditable = False
        Me.dfBiosManufacturer.ToolTipText = ""
        Me.dfBiosManufacturer.Valence = 0
        Me.dfBiosManufacturer.Value = ""
        '
        'lbManufacturer
        '
        Me.lbManufacturer.Editable = False
        Me.lbManufacturer.FitToGrid = False
        Me.lbManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbManufacturer.FixLanguage = False
        Me.lbManufacturer.Glass = False
        Me.lbManufacturer.Heading = False
        Me.lbManufacturer.HelpKeyword = Nothing
        Me.lbManufacturer.HelpNamespace = Nothing
        Me.lbManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbManufacturer.HelpString = Nothing
        Me.lbManufacturer.Location = New System.Drawing.Point(7, 61)
        Me.lbManufacturer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbManufacturer.Mark = False
        Me.lbManufacturer.Name = "lbManufacturer"
        Me.lbManufacturer.ReducedEditable = False
        Me.lbManufacturer.ShowHelp = False
        Me.lbManufacturer.Size = New System.Drawing.Size(141, 18)
        Me.lbManufacturer.TabIndex = 2
        Me.lbManufacturer.Text = "Mainbord-Hersteller"
        Me.lbManufacturer.TextOnlyEditable = False
        '
        'lbBiosName
        '
        Me.lbBiosName.Editable = False
        Me.lbBiosName.FitToGrid = False
        Me.lbBiosName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBiosName.FixLanguage = False
        Me.lbBiosName.Glass = False
        Me.lbBiosName.Heading = False
        Me.lbBiosName.HelpKeyword = Nothing
        Me.lbBiosName.HelpNamespace = Nothing
        Me.lbBiosName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBiosName.HelpString = Nothing
        Me.lbBiosName.Location = New System.Drawing.Point(7, 90)
        Me.lbBiosName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBiosName.Mark = False
        Me.lbBiosName.Name = "lbBiosName"
        Me.lbBiosName.ReducedEditable = False
        Me.lbBiosName.ShowHelp = False
        Me.lbBiosName.Size = New System.Drawing.Size(141, 18)
        Me.lbBiosName.TabIndex = 4
        Me.lbBiosName.Text = "Bios"
        Me.lbBiosName.TextOnlyEditable = False
        '
        'dfBiosName
        '
        Me.dfBiosName.AutoTime = False
        Me.dfBiosName.BackColor = System.Drawing.SystemColors.Control
        Me.dfBiosName.Code = Nothing
        Me.dfBiosName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBiosName.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfBiosName.Editable = False
        Me.dfBiosName.ErrorProvider = True
        Me.dfBiosName.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfBiosName.FitToGrid = False
    End Sub

End Class
