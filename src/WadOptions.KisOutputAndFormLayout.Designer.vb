Partial Class WadOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadOptions))
        Me.lbKisOutput3.HelpKeyword = Nothing
        Me.lbKisOutput3.HelpNamespace = Nothing
        Me.lbKisOutput3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisOutput3.HelpString = Nothing
        Me.lbKisOutput3.Location = New System.Drawing.Point(20, 101)
        Me.lbKisOutput3.Mark = False
        Me.lbKisOutput3.Name = "lbKisOutput3"
        Me.lbKisOutput3.ReducedEditable = False
        Me.lbKisOutput3.ShowHelp = False
        Me.lbKisOutput3.Size = New System.Drawing.Size(111, 13)
        Me.lbKisOutput3.TabIndex = 18
        Me.lbKisOutput3.Text = "Ausgabeverzeichnis 3"
        Me.lbKisOutput3.TextOnlyEditable = False
        '
        'pbKisOutput3
        '
        Me.pbKisOutput3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutput3.AutoEllipsis = True
        Me.pbKisOutput3.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbKisOutput3.Code = Nothing
        Me.pbKisOutput3.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutput3.Editable = False
        Me.pbKisOutput3.File = Nothing
        Me.pbKisOutput3.FileFilter = Nothing
        Me.pbKisOutput3.FitToGrid = False
        Me.pbKisOutput3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutput3.FixLanguage = False
        Me.pbKisOutput3.HelpKeyword = Nothing
        Me.pbKisOutput3.HelpNamespace = Nothing
        Me.pbKisOutput3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutput3.HelpString = Nothing
        Me.pbKisOutput3.Image = CType(resources.GetObject("pbKisOutput3.Image"), System.Drawing.Image)
        Me.pbKisOutput3.Location = New System.Drawing.Point(475, 95)
        Me.pbKisOutput3.Mark = False
        Me.pbKisOutput3.Name = "pbKisOutput3"
        Me.pbKisOutput3.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbKisOutput3.ReducedEditable = False
        Me.pbKisOutput3.Report = Nothing
        Me.pbKisOutput3.ShowHelp = False
        Me.pbKisOutput3.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutput3.TabIndex = 21
        Me.pbKisOutput3.TextOnlyEditable = False
        Me.pbKisOutput3.ToolTipText = "Pfad auswählen"
        Me.pbKisOutput3.TransparentColor = "#D4D0C8"
        Me.pbKisOutput3.UserdefindPicture = Nothing
        Me.pbKisOutput3.UseVisualStyleBackColor = True
        Me.pbKisOutput3.Valence = 0
        '
        'dfKisOutputFolder3
        '
        Me.dfKisOutputFolder3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfKisOutputFolder3.AutoTime = False
        Me.dfKisOutputFolder3.BackColor = System.Drawing.SystemColors.Control
        Me.dfKisOutputFolder3.Code = Nothing
        Me.dfKisOutputFolder3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisOutputFolder3.DataFieldType = Controls1.DataField.eFieldType.CharField
        Me.dfKisOutputFolder3.Editable = False
        Me.dfKisOutputFolder3.ErrorProvider = True
        Me.dfKisOutputFolder3.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfKisOutputFolder3.FitToGrid = False
        Me.dfKisOutputFolder3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisOutputFolder3.FixLanguage = False
        Me.dfKisOutputFolder3.Format = ""
        Me.dfKisOutputFolder3.HelpKeyword = Nothing
        Me.dfKisOutputFolder3.HelpNamespace = Nothing
        Me.dfKisOutputFolder3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisOutputFolder3.HelpString = Nothing
        Me.dfKisOutputFolder3.Location = New System.Drawing.Point(148, 97)
        Me.dfKisOutputFolder3.Mark = False
        Me.dfKisOutputFolder3.Mask = ""
        Me.dfKisOutputFolder3.MaxValue = 0.0R
        Me.dfKisOutputFolder3.MinValue = 0.0R
        Me.dfKisOutputFolder3.Name = "dfKisOutputFolder3"
        Me.dfKisOutputFolder3.OldName = ""
        Me.dfKisOutputFolder3.PrimaryKey = False
        Me.dfKisOutputFolder3.PrimaryKeyIndex = 0
        Me.dfKisOutputFolder3.ReadOnly = True
        Me.dfKisOutputFolder3.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisOutputFolder3.ReadOnlyField = True
        Me.dfKisOutputFolder3.ReducedEditable = False
        Me.dfKisOutputFolder3.ShowHelp = False
        Me.dfKisOutputFolder3.Size = New System.Drawing.Size(291, 20)
        Me.dfKisOutputFolder3.SubMask = ""
        Me.dfKisOutputFolder3.TabIndex = 19
        Me.dfKisOutputFolder3.TextOnlyEditable = False
        Me.dfKisOutputFolder3.ToolTipText = ""
        Me.dfKisOutputFolder3.Valence = 0
        Me.dfKisOutputFolder3.Value = ""
        '
        'pbKisOutputDelete2
        '
        Me.pbKisOutputDelete2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutputDelete2.AutoEllipsis = True
        Me.pbKisOutputDelete2.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbKisOutputDelete2.Code = Nothing
        Me.pbKisOutputDelete2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutputDelete2.Editable = False
        Me.pbKisOutputDelete2.File = Nothing
        Me.pbKisOutputDelete2.FileFilter = Nothing
        Me.pbKisOutputDelete2.FitToGrid = False
        Me.pbKisOutputDelete2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutputDelete2.FixLanguage = False
        Me.pbKisOutputDelete2.HelpKeyword = Nothing
        Me.pbKisOutputDelete2.HelpNamespace = Nothing
        Me.pbKisOutputDelete2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutputDelete2.HelpString = Nothing
        Me.pbKisOutputDelete2.Image = CType(resources.GetObject("pbKisOutputDelete2.Image"), System.Drawing.Image)
        Me.pbKisOutputDelete2.Location = New System.Drawing.Point(445, 69)
        Me.pbKisOutputDelete2.Mark = False
        Me.pbKisOutputDelete2.Name = "pbKisOutputDelete2"
        Me.pbKisOutputDelete2.Picture = Controls1.PushButton.ePicture.Delete
        Me.pbKisOutputDelete2.ReducedEditable = False
        Me.pbKisOutputDelete2.Report = Nothing
        Me.pbKisOutputDelete2.ShowHelp = False
        Me.pbKisOutputDelete2.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutputDelete2.TabIndex = 15
        Me.pbKisOutputDelete2.TextOnlyEditable = False
        Me.pbKisOutputDelete2.ToolTipText = "Standardpfad wiederherstellen"
        Me.pbKisOutputDelete2.TransparentColor = "#D4D0C8"
        Me.pbKisOutputDelete2.UserdefindPicture = Nothing
        Me.pbKisOutputDelete2.UseVisualStyleBackColor = True
        Me.pbKisOutputDelete2.Valence = 0
        '
        'lbKisOutput2
        '
        Me.lbKisOutput2.AutoSize = True
        Me.lbKisOutput2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbKisOutput2.Editable = False
        Me.lbKisOutput2.FitToGrid = False
        Me.lbKisOutput2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisOutput2.FixLanguage = False
        Me.lbKisOutput2.Glass = False
        Me.lbKisOutput2.Heading = False
        Me.lbKisOutput2.HelpKeyword = Nothing
        Me.lbKisOutput2.HelpNamespace = Nothing
        Me.lbKisOutput2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisOutput2.HelpString = Nothing
        Me.lbKisOutput2.Location = New System.Drawing.Point(20, 75)
        Me.lbKisOutput2.Mark = False
        Me.lbKisOutput2.Name = "lbKisOutput2"
        Me.lbKisOutput2.ReducedEditable = False
        Me.lbKisOutput2.ShowHelp = False
        Me.lbKisOutput2.Size = New System.Drawing.Size(111, 13)
        Me.lbKisOutput2.TabIndex = 13
        Me.lbKisOutput2.Text = "Ausgabeverzeichnis 2"
        Me.lbKisOutput2.TextOnlyEditable = False
        '
        'pbKisOutput2
        '
        Me.pbKisOutput2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutput2.AutoEllipsis = True
        Me.pbKisOutput2.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbKisOutput2.Code = Nothing
        Me.pbKisOutput2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutput2.Editable = False
        Me.pbKisOutput2.File = Nothing
        Me.pbKisOutput2.FileFilter = Nothing
        Me.pbKisOutput2.FitToGrid = False
        Me.pbKisOutput2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutput2.FixLanguage = False
        Me.pbKisOutput2.HelpKeyword = Nothing
        Me.pbKisOutput2.HelpNamespace = Nothing
        Me.pbKisOutput2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutput2.HelpString = Nothing
        Me.pbKisOutput2.Image = CType(resources.GetObject("pbKisOutput2.Image"), System.Drawing.Image)
        Me.pbKisOutput2.Location = New System.Drawing.Point(475, 69)
        Me.pbKisOutput2.Mark = False
        Me.pbKisOutput2.Name = "pbKisOutput2"
        Me.pbKisOutput2.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbKisOutput2.ReducedEditable = False
        Me.pbKisOutput2.Report = Nothing
        Me.pbKisOutput2.ShowHelp = False
        Me.pbKisOutput2.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutput2.TabIndex = 16
        Me.pbKisOutput2.TextOnlyEditable = False
        Me.pbKisOutput2.ToolTipText = "Pfad auswählen"
        Me.pbKisOutput2.TransparentColor = "#D4D0C8"
        Me.pbKisOutput2.UserdefindPicture = Nothing
        Me.pbKisOutput2.UseVisualStyleBackColor = True
        Me.pbKisOutput2.Valence = 0
        '
        'dfKisOutputFolder2
        '
        Me.dfKisOutputFolder2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfKisOutputFolder2.AutoTime = False
        Me.dfKisOutputFolder2.BackColor = System.Drawing.SystemColors.Control
        Me.dfKisOutputFolder2.Code = Nothing
        Me.dfKisOutputFolder2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisOutputFolder2.DataFieldType = Controls1.DataField.eFieldType.CharField
        Me.dfKisOutputFolder2.Editable = False
        Me.dfKisOutputFolder2.ErrorProvider = True
        Me.dfKisOutputFolder2.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfKisOutputFolder2.FitToGrid = False
        Me.dfKisOutputFolder2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisOutputFolder2.FixLanguage = False
        Me.dfKisOutputFolder2.Format = ""
        Me.dfKisOutputFolder2.HelpKeyword = Nothing
        Me.dfKisOutputFolder2.HelpNamespace = Nothing
        Me.dfKisOutputFolder2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisOutputFolder2.HelpString = Nothing
        Me.dfKisOutputFolder2.Location = New System.Drawing.Point(148, 71)
        Me.dfKisOutputFolder2.Mark = False
        Me.dfKisOutputFolder2.Mask = ""
        Me.dfKisOutputFolder2.MaxValue = 0.0R
        Me.dfKisOutputFolder2.MinValue = 0.0R
        Me.dfKisOutputFolder2.Name = "dfKisOutputFolder2"
        Me.dfKisOutputFolder2.OldName = ""
        Me.dfKisOutputFolder2.PrimaryKey = False
        Me.dfKisOutputFolder2.PrimaryKeyIndex = 0
        Me.dfKisOutputFolder2.ReadOnly = True
        Me.dfKisOutputFolder2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisOutputFolder2.ReadOnlyField = True
        Me.dfKisOutputFolder2.ReducedEditable = False
        Me.dfKisOutputFolder2.ShowHelp = False
        Me.dfKisOutputFolder2.Size = New System.Drawing.Size(291, 20)
        Me.dfKisOutputFolder2.SubMask = ""
        Me.dfKisOutputFolder2.TabIndex = 14
        Me.dfKisOutputFolder2.TextOnlyEditable = False
        Me.dfKisOutputFolder2.ToolTipText = ""
        Me.dfKisOutputFolder2.Valence = 0
        Me.dfKisOutputFolder2.Value = ""
        '
        'rbKisSystemPdfXml
        '
        Me.rbKisSystemPdfXml.AutoSize = True
        Me.rbKisSystemPdfXml.Code = Nothing
        Me.rbKisSystemPdfXml.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKisSystemPdfXml.Editable = False
        Me.rbKisSystemPdfXml.FitToGrid = False
        Me.rbKisSystemPdfXml.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbKisSystemPdfXml.FixLanguage = False
        Me.rbKisSystemPdfXml.Glass = False
        Me.rbKisSystemPdfXml.GroupName = Nothing
        Me.rbKisSystemPdfXml.HelpKeyword = Nothing
        Me.rbKisSystemPdfXml.HelpNamespace = Nothing
        Me.rbKisSystemPdfXml.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbKisSystemPdfXml.HelpString = Nothing
        Me.rbKisSystemPdfXml.Location = New System.Drawing.Point(454, 22)
        Me.rbKisSystemPdfXml.Mark = False
        Me.rbKisSystemPdfXml.Name = "rbKisSystemPdfXml"
        Me.rbKisSystemPdfXml.OldName = ""
        Me.rbKisSystemPdfXml.ReducedEditable = False
        Me.rbKisSystemPdfXml.ShowHelp = False
        Me.rbKisSystemPdfXml.Size = New System.Drawing.Size(92, 17)
        Me.rbKisSystemPdfXml.TabIndex = 6
        Me.rbKisSystemPdfXml.Text = "PDF und XML"
        Me.rbKisSystemPdfXml.TextOnlyEditable = False
        Me.rbKisSystemPdfXml.ToolTipText = ""
        Me.rbKisSystemPdfXml.UseVisualStyleBackColor = True
        Me.rbKisSystemPdfXml.Valence = 0
        '
        'rbKisSystemHtml
        '
        Me.rbKisSystemHtml.AutoSize = True
        Me.rbKisSystemHtml.Code = Nothing
        Me.rbKisSystemHtml.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKisSystemHtml.Editable = False
        Me.rbKisSystemHtml.FitToGrid = False
        Me.rbKisSystemHtml.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbKisSystemHtml.FixLanguage = False
        Me.rbKisSystemHtml.Glass = False
        Me.rbKisSystemHtml.GroupName = Nothing
        Me.rbKisSystemHtml.HelpKeyword = Nothing
        Me.rbKisSystemHtml.HelpNamespace = Nothing
        Me.rbKisSystemHtml.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbKisSystemHtml.HelpString = Nothing
        Me.rbKisSystemHtml.Location = New System.Drawing.Point(239, 22)
        Me.rbKisSystemHtml.Mark = False
        Me.rbKisSystemHtml.Name = "rbKisSystemHtml"
        Me.rbKisSystemHtml.OldName = ""
        Me.rbKisSystemHtml.ReducedEditable = False
        Me.rbKisSystemHtml.ShowHelp = False
        Me.rbKisSystemHtml.Size = New System.Drawing.Size(46, 17)
        Me.rbKisSystemHtml.TabIndex = 3
        Me.rbKisSystemHtml.Text = "Html"
        Me.rbKisSystemHtml.TextOnlyEditable = False
        Me.rbKisSystemHtml.ToolTipText = ""
        Me.rbKisSystemHtml.UseVisualStyleBackColor = True
        Me.rbKisSystemHtml.Valence = 0
        '
        'pbKisOutputFormatDelete
        '
        Me.pbKisOutputFormatDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutputFormatDelete.AutoEllipsis = True
        Me.pbKisOutputFormatDelete.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbKisOutputFormatDelete.Code = Nothing
        Me.pbKisOutputFormatDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutputFormatDelete.Editable = False
        Me.pbKisOutputFormatDelete.File = Nothing
        Me.pbKisOutputFormatDelete.FileFilter = Nothing
        Me.pbKisOutputFormatDelete.FitToGrid = False
        Me.pbKisOutputFormatDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutputFormatDelete.FixLanguage = False
        Me.pbKisOutputFormatDelete.HelpKeyword = Nothing
        Me.pbKisOutputFormatDelete.HelpNamespace = Nothing
        Me.pbKisOutputFormatDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutputFormatDelete.HelpString = Nothing
        Me.pbKisOutputFormatDelete.Image = CType(resources.GetObject("pbKisOutputFormatDelete.Image"), System.Drawing.Image)
        Me.pbKisOutputFormatDelete.Location = New System.Drawing.Point(445, 150)
        Me.pbKisOutputFormatDelete.Mark = False
        Me.pbKisOutputFormatDelete.Name = "pbKisOutputFormatDelete"
        Me.pbKisOutputFormatDelete.Picture = Controls1.PushButton.ePicture.Delete
        Me.pbKisOutputFormatDelete.ReducedEditable = False
        Me.pbKisOutputFormatDelete.Report = Nothing
        Me.pbKisOutputFormatDelete.ShowHelp = False
        Me.pbKisOutputFormatDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutputFormatDelete.TabIndex = 30
        Me.pbKisOutputFormatDelete.TextOnlyEditable = False
        Me.pbKisOutputFormatDelete.ToolTipText = "Standardformat wiederherstellen"
        Me.pbKisOutputFormatDelete.TransparentColor = "#D4D0C8"
        Me.pbKisOutputFormatDelete.UserdefindPicture = Nothing
        Me.pbKisOutputFormatDelete.UseVisualStyleBackColor = True
        Me.pbKisOutputFormatDelete.Valence = 0
        '
        'rbKisSystemNone
        '
        Me.rbKisSystemNone.AutoSize = True
        Me.rbKisSystemNone.Checked = True
        Me.rbKisSystemNone.Code = Nothing
        Me.rbKisSystemNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKisSystemNone.Editable = False
        Me.rbKisSystemNone.FitToGrid = False
        Me.rbKisSystemNone.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbKisSystemNone.FixLanguage = False
        Me.rbKisSystemNone.Glass = False
        Me.rbKisSystemNone.GroupName = Nothing
        Me.rbKisSystemNone.HelpKeyword = Nothing
        Me.rbKisSystemNone.HelpNamespace = Nothing
        Me.rbKisSystemNone.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbKisSystemNone.HelpString = Nothing
        Me.rbKisSystemNone.Location = New System.Drawing.Point(23, 22)
        Me.rbKisSystemNone.Mark = False
        Me.rbKisSystemNone.Name = "rbKisSystemNone"
        Me.rbKisSystemNone.OldName = ""
        Me.rbKisSystemNone.ReducedEditable = False
        Me.rbKisSystemNone.ShowHelp = False
        Me.rbKisSystemNone.Size = New System.Drawing.Size(52, 17)
        Me.rbKisSystemNone.TabIndex = 0
        Me.rbKisSystemNone.TabStop = True
        Me.rbKisSystemNone.Text = "Keine"
        Me.rbKisSystemNone.TextOnlyEditable = False
        Me.rbKisSystemNone.ToolTipText = ""
        Me.rbKisSystemNone.UseVisualStyleBackColor = True
        Me.rbKisSystemNone.Valence = 0
        '
        'pbKisOutputFormatHelp
        '
        Me.pbKisOutputFormatHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutputFormatHelp.AutoEllipsis = True
        Me.pbKisOutputFormatHelp.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbKisOutputFormatHelp.Code = Nothing
        Me.pbKisOutputFormatHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutputFormatHelp.Editable = False
        Me.pbKisOutputFormatHelp.File = Nothing
        Me.pbKisOutputFormatHelp.FileFilter = Nothing
        Me.pbKisOutputFormatHelp.FitToGrid = False
        Me.pbKisOutputFormatHelp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutputFormatHelp.FixLanguage = False
        Me.pbKisOutputFormatHelp.HelpKeyword = Nothing
        Me.pbKisOutputFormatHelp.HelpNamespace = Nothing
        Me.pbKisOutputFormatHelp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutputFormatHelp.HelpString = Nothing
        Me.pbKisOutputFormatHelp.Image = CType(resources.GetObject("pbKisOutputFormatHelp.Image"), System.Drawing.Image)
        Me.pbKisOutputFormatHelp.Location = New System.Drawing.Point(475, 150)
        Me.pbKisOutputFormatHelp.Mark = False
        Me.pbKisOutputFormatHelp.Name = "pbKisOutputFormatHelp"
        Me.pbKisOutputFormatHelp.Picture = Controls1.PushButton.ePicture.Twain
        Me.pbKisOutputFormatHelp.ReducedEditable = False
        Me.pbKisOutputFormatHelp.Report = Nothing
        Me.pbKisOutputFormatHelp.ShowHelp = False
        Me.pbKisOutputFormatHelp.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutputFormatHelp.TabIndex = 31
        Me.pbKisOutputFormatHelp.TextOnlyEditable = False
        Me.pbKisOutputFormatHelp.ToolTipText = "Formatierungshilfe"
        Me.pbKisOutputFormatHelp.TransparentColor = "#D4D0C8"
        Me.pbKisOutputFormatHelp.UserdefindPicture = Nothing
        Me.pbKisOutputFormatHelp.UseVisualStyleBackColor = True
        Me.pbKisOutputFormatHelp.Valence = 0
        '
        'rbKisSystemCsv
        '
        Me.rbKisSystemCsv.AutoSize = True
        Me.rbKisSystemCsv.Code = Nothing
        Me.rbKisSystemCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKisSystemCsv.Editable = False
        Me.rbKisSystemCsv.FitToGrid = False
        Me.rbKisSystemCsv.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbKisSystemCsv.FixLanguage = False
        Me.rbKisSystemCsv.Glass = False
        Me.rbKisSystemCsv.GroupName = Nothing
        Me.rbKisSystemCsv.HelpKeyword = Nothing
        Me.rbKisSystemCsv.HelpNamespace = Nothing
        Me.rbKisSystemCsv.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbKisSystemCsv.HelpString = Nothing
        Me.rbKisSystemCsv.Location = New System.Drawing.Point(386, 22)
        Me.rbKisSystemCsv.Mark = False
        Me.rbKisSystemCsv.Name = "rbKisSystemCsv"
        Me.rbKisSystemCsv.OldName = ""
        Me.rbKisSystemCsv.ReducedEditable = False
        Me.rbKisSystemCsv.ShowHelp = False
        Me.rbKisSystemCsv.Size = New System.Drawing.Size(46, 17)
        Me.rbKisSystemCsv.TabIndex = 5
        Me.rbKisSystemCsv.Text = "CSV"
        Me.rbKisSystemCsv.TextOnlyEditable = False
        Me.rbKisSystemCsv.ToolTipText = ""
        Me.rbKisSystemCsv.UseVisualStyleBackColor = True
        Me.rbKisSystemCsv.Valence = 0
        '
        'lbKisOutputFormat
        '
        Me.lbKisOutputFormat.AutoSize = True
        Me.lbKisOutputFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbKisOutputFormat.Editable = False
        Me.lbKisOutputFormat.FitToGrid = False
        Me.lbKisOutputFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisOutputFormat.FixLanguage = False
        Me.lbKisOutputFormat.Glass = False
        Me.lbKisOutputFormat.Heading = False
        Me.lbKisOutputFormat.HelpKeyword = Nothing
        Me.lbKisOutputFormat.HelpNamespace = Nothing
        Me.lbKisOutputFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisOutputFormat.HelpString = Nothing
        Me.lbKisOutputFormat.Location = New System.Drawing.Point(20, 156)
        Me.lbKisOutputFormat.Mark = False
        Me.lbKisOutputFormat.Name = "lbKisOutputFormat"
        Me.lbKisOutputFormat.ReducedEditable = False
        Me.lbKisOutputFormat.ShowHelp = False
        Me.lbKisOutputFormat.Size = New System.Drawing.Size(64, 13)
        Me.lbKisOutputFormat.TabIndex = 28
        Me.lbKisOutputFormat.Text = "Formatstring"
        Me.lbKisOutputFormat.TextOnlyEditable = False
        '
        'rbKisSystemText
        '
        Me.rbKisSystemText.AutoSize = True
        Me.rbKisSystemText.Code = Nothing
        Me.rbKisSystemText.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKisSystemText.Editable = False
        Me.rbKisSystemText.FitToGrid = False
        Me.rbKisSystemText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbKisSystemText.FixLanguage = False
        Me.rbKisSystemText.Glass = False
        Me.rbKisSystemText.GroupName = Nothing
        Me.rbKisSystemText.HelpKeyword = Nothing
        Me.rbKisSystemText.HelpNamespace = Nothing
        Me.rbKisSystemText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbKisSystemText.HelpString = Nothing
        Me.rbKisSystemText.Location = New System.Drawing.Point(312, 22)
        Me.rbKisSystemText.Mark = False
        Me.rbKisSystemText.Name = "rbKisSystemText"
        Me.rbKisSystemText.OldName = ""
        Me.rbKisSystemText.ReducedEditable = False
        Me.rbKisSystemText.ShowHelp = False
        Me.rbKisSystemText.Size = New System.Drawing.Size(46, 17)
        Me.rbKisSystemText.TabIndex = 4
        Me.rbKisSystemText.Text = "Text"
        Me.rbKisSystemText.TextOnlyEditable = False
        Me.rbKisSystemText.ToolTipText = ""
        Me.rbKisSystemText.UseVisualStyleBackColor = True
        Me.rbKisSystemText.Valence = 0
        '
        'dfKisOutputFormat
        '
        Me.dfKisOutputFormat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfKisOutputFormat.AutoTime = False
        Me.dfKisOutputFormat.BackColor = System.Drawing.SystemColors.Window
        Me.dfKisOutputFormat.Code = Nothing
        Me.dfKisOutputFormat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisOutputFormat.DataFieldType = Controls1.DataField.eFieldType.CharField
        Me.dfKisOutputFormat.Editable = False
        Me.dfKisOutputFormat.ErrorProvider = True
        Me.dfKisOutputFormat.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfKisOutputFormat.FitToGrid = False
        Me.dfKisOutputFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisOutputFormat.FixLanguage = False
        Me.dfKisOutputFormat.Format = ""
        Me.dfKisOutputFormat.HelpKeyword = Nothing
        Me.dfKisOutputFormat.HelpNamespace = Nothing
        Me.dfKisOutputFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisOutputFormat.HelpString = Nothing
        Me.dfKisOutputFormat.Location = New System.Drawing.Point(148, 153)
        Me.dfKisOutputFormat.Mark = False
        Me.dfKisOutputFormat.Mask = ""
        Me.dfKisOutputFormat.MaxValue = 0.0R
        Me.dfKisOutputFormat.MinValue = 0.0R
        Me.dfKisOutputFormat.Name = "dfKisOutputFormat"
        Me.dfKisOutputFormat.OldName = ""
        Me.dfKisOutputFormat.PrimaryKey = False
        Me.dfKisOutputFormat.PrimaryKeyIndex = 0
        Me.dfKisOutputFormat.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisOutputFormat.ReadOnlyField = False
        Me.dfKisOutputFormat.ReducedEditable = False
        Me.dfKisOutputFormat.ShowHelp = False
        Me.dfKisOutputFormat.Size = New System.Drawing.Size(291, 20)
        Me.dfKisOutputFormat.SubMask = ""
        Me.dfKisOutputFormat.TabIndex = 29
        Me.dfKisOutputFormat.TextOnlyEditable = False
        Me.dfKisOutputFormat.ToolTipText = "%F = Fallid; %K = Klinikeigene Fallnummer; %N = Patientenname; %V = Vorname; %D =>" & _
    " Geburtsdatum; %S = Stamm-Nummer; %P = Interne Patienten-ID; %C = Untersuchungsdat" & _
    "um"
        Me.dfKisOutputFormat.Valence = 0
        Me.dfKisOutputFormat.Value = ""
        '
        'rbKisSystemXml
        '
        Me.rbKisSystemXml.AutoSize = True
        Me.rbKisSystemXml.Code = Nothing
        Me.rbKisSystemXml.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKisSystemXml.Editable = False
        Me.rbKisSystemXml.FitToGrid = False
        Me.rbKisSystemXml.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbKisSystemXml.FixLanguage = False
        Me.rbKisSystemXml.Glass = False
        Me.rbKisSystemXml.GroupName = Nothing
        Me.rbKisSystemXml.HelpKeyword = Nothing
        Me.rbKisSystemXml.HelpNamespace = Nothing
        Me.rbKisSystemXml.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbKisSystemXml.HelpString = Nothing
        Me.rbKisSystemXml.Location = New System.Drawing.Point(166, 22)
        Me.rbKisSystemXml.Mark = False
        Me.rbKisSystemXml.Name = "rbKisSystemXml"
        Me.rbKisSystemXml.OldName = ""
        Me.rbKisSystemXml.ReducedEditable = False
        Me.rbKisSystemXml.ShowHelp = False
        Me.rbKisSystemXml.Size = New System.Drawing.Size(47, 17)
        Me.rbKisSystemXml.TabIndex = 2
        Me.rbKisSystemXml.Text = "XML"
        Me.rbKisSystemXml.TextOnlyEditable = False
        Me.rbKisSystemXml.ToolTipText = ""
        Me.rbKisSystemXml.UseVisualStyleBackColor = True
        Me.rbKisSystemXml.Valence = 0
        '
        'pbKisOutputDelete
        '
        Me.pbKisOutputDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutputDelete.AutoEllipsis = True
        Me.pbKisOutputDelete.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbKisOutputDelete.Code = Nothing
        Me.pbKisOutputDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutputDelete.Editable = False
        Me.pbKisOutputDelete.File = Nothing
        Me.pbKisOutputDelete.FileFilter = Nothing
        Me.pbKisOutputDelete.FitToGrid = False
        Me.pbKisOutputDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutputDelete.FixLanguage = False
        Me.pbKisOutputDelete.HelpKeyword = Nothing
        Me.pbKisOutputDelete.HelpNamespace = Nothing
        Me.pbKisOutputDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutputDelete.HelpString = Nothing
        Me.pbKisOutputDelete.Image = CType(resources.GetObject("pbKisOutputDelete.Image"), System.Drawing.Image)
        Me.pbKisOutputDelete.Location = New System.Drawing.Point(445, 43)
        Me.pbKisOutputDelete.Mark = False
        Me.pbKisOutputDelete.Name = "pbKisOutputDelete"
        Me.pbKisOutputDelete.Picture = Controls1.PushButton.ePicture.Delete
        Me.pbKisOutputDelete.ReducedEditable = False
        Me.pbKisOutputDelete.Report = Nothing
        Me.pbKisOutputDelete.ShowHelp = False
        Me.pbKisOutputDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutputDelete.TabIndex = 10
        Me.pbKisOutputDelete.TextOnlyEditable = False
        Me.pbKisOutputDelete.ToolTipText = "Standardpfad wiederherstellen"
        Me.pbKisOutputDelete.TransparentColor = "#D4D0C8"
        Me.pbKisOutputDelete.UserdefindPicture = Nothing
        Me.pbKisOutputDelete.UseVisualStyleBackColor = True
        Me.pbKisOutputDelete.Valence = 0
        '
        'rbKisSystemPdf
        '
        Me.rbKisSystemPdf.AutoSize = True
        Me.rbKisSystemPdf.Code = Nothing
        Me.rbKisSystemPdf.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKisSystemPdf.Editable = False
        Me.rbKisSystemPdf.FitToGrid = False
        Me.rbKisSystemPdf.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbKisSystemPdf.FixLanguage = False
        Me.rbKisSystemPdf.Glass = False
        Me.rbKisSystemPdf.GroupName = Nothing
        Me.rbKisSystemPdf.HelpKeyword = Nothing
        Me.rbKisSystemPdf.HelpNamespace = Nothing
        Me.rbKisSystemPdf.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbKisSystemPdf.HelpString = Nothing
        Me.rbKisSystemPdf.Location = New System.Drawing.Point(92, 22)
        Me.rbKisSystemPdf.Mark = False
        Me.rbKisSystemPdf.Name = "rbKisSystemPdf"
        Me.rbKisSystemPdf.OldName = ""
        Me.rbKisSystemPdf.ReducedEditable = False
        Me.rbKisSystemPdf.ShowHelp = False
        Me.rbKisSystemPdf.Size = New System.Drawing.Size(46, 17)
        Me.rbKisSystemPdf.TabIndex = 1
        Me.rbKisSystemPdf.Text = "PDF"
        Me.rbKisSystemPdf.TextOnlyEditable = False
        Me.rbKisSystemPdf.ToolTipText = ""
        Me.rbKisSystemPdf.UseVisualStyleBackColor = True
        Me.rbKisSystemPdf.Valence = 0
        '
        'lbKisOutput
        '
        Me.lbKisOutput.AutoSize = True
        Me.lbKisOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbKisOutput.Editable = False
        Me.lbKisOutput.FitToGrid = False
        Me.lbKisOutput.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisOutput.FixLanguage = False
        Me.lbKisOutput.Glass = False
        Me.lbKisOutput.Heading = False
        Me.lbKisOutput.HelpKeyword = Nothing
        Me.lbKisOutput.HelpNamespace = Nothing
        Me.lbKisOutput.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisOutput.HelpString = Nothing
        Me.lbKisOutput.Location = New System.Drawing.Point(20, 49)
        Me.lbKisOutput.Mark = False
        Me.lbKisOutput.Name = "lbKisOutput"
        Me.lbKisOutput.ReducedEditable = False
        Me.lbKisOutput.ShowHelp = False
        Me.lbKisOutput.Size = New System.Drawing.Size(102, 13)
        Me.lbKisOutput.TabIndex = 8
        Me.lbKisOutput.Text = "Ausgabeverzeichnis"
        Me.lbKisOutput.TextOnlyEditable = False
        '
        'pbKisOutput
        '
        Me.pbKisOutput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutput.AutoEllipsis = True
        Me.pbKisOutput.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbKisOutput.Code = Nothing
        Me.pbKisOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutput.Editable = False
        Me.pbKisOutput.File = Nothing
        Me.pbKisOutput.FileFilter = Nothing
        Me.pbKisOutput.FitToGrid = False
        Me.pbKisOutput.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutput.FixLanguage = False
        Me.pbKisOutput.HelpKeyword = Nothing
        Me.pbKisOutput.HelpNamespace = Nothing
        Me.pbKisOutput.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutput.HelpString = Nothing
        Me.pbKisOutput.Image = CType(resources.GetObject("pbKisOutput.Image"), System.Drawing.Image)
        Me.pbKisOutput.Location = New System.Drawing.Point(475, 43)
        Me.pbKisOutput.Mark = False
        Me.pbKisOutput.Name = "pbKisOutput"
        Me.pbKisOutput.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbKisOutput.ReducedEditable = False
        Me.pbKisOutput.Report = Nothing
        Me.pbKisOutput.ShowHelp = False
        Me.pbKisOutput.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutput.TabIndex = 11
        Me.pbKisOutput.TextOnlyEditable = False
        Me.pbKisOutput.ToolTipText = "Pfad auswählen"
        Me.pbKisOutput.TransparentColor = "#D4D0C8"
        Me.pbKisOutput.UserdefindPicture = Nothing
        Me.pbKisOutput.UseVisualStyleBackColor = True
        Me.pbKisOutput.Valence = 0
        '
        'dfKisOutputFolder
        '
        Me.dfKisOutputFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfKisOutputFolder.AutoTime = False
        Me.dfKisOutputFolder.BackColor = System.Drawing.SystemColors.Control
        Me.dfKisOutputFolder.Code = Nothing
        Me.dfKisOutputFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisOutputFolder.DataFieldType = Controls1.DataField.eFieldType.CharField
        Me.dfKisOutputFolder.Editable = False
        Me.dfKisOutputFolder.ErrorProvider = True
        Me.dfKisOutputFolder.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfKisOutputFolder.FitToGrid = False
        Me.dfKisOutputFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisOutputFolder.FixLanguage = False
        Me.dfKisOutputFolder.Format = ""
        Me.dfKisOutputFolder.HelpKeyword = Nothing
        Me.dfKisOutputFolder.HelpNamespace = Nothing
        Me.dfKisOutputFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisOutputFolder.HelpString = Nothing
        Me.dfKisOutputFolder.Location = New System.Drawing.Point(148, 45)
        Me.dfKisOutputFolder.Mark = False
        Me.dfKisOutputFolder.Mask = ""
        Me.dfKisOutputFolder.MaxValue = 0.0R
        Me.dfKisOutputFolder.MinValue = 0.0R
        Me.dfKisOutputFolder.Name = "dfKisOutputFolder"
        Me.dfKisOutputFolder.OldName = ""
        Me.dfKisOutputFolder.PrimaryKey = False
        Me.dfKisOutputFolder.PrimaryKeyIndex = 0
        Me.dfKisOutputFolder.ReadOnly = True
        Me.dfKisOutputFolder.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisOutputFolder.ReadOnlyField = True
        Me.dfKisOutputFolder.ReducedEditable = False
        Me.dfKisOutputFolder.ShowHelp = False
        Me.dfKisOutputFolder.Size = New System.Drawing.Size(291, 20)
        Me.dfKisOutputFolder.SubMask = ""
        Me.dfKisOutputFolder.TabIndex = 9
        Me.dfKisOutputFolder.TextOnlyEditable = False
        Me.dfKisOutputFolder.ToolTipText = ""
        Me.dfKisOutputFolder.Valence = 0
        Me.dfKisOutputFolder.Value = ""
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.pbCancel.Location = New System.Drawing.Point(697, 555)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 2
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Clickbutton
        Me.pbSave.Code = Nothing
        Me.pbSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSave.Editable = False
        Me.pbSave.File = Nothing
        Me.pbSave.FileFilter = Nothing
        Me.pbSave.FitToGrid = False
        Me.pbSave.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSave.FixLanguage = False
        Me.pbSave.HelpKeyword = Nothing
        Me.pbSave.HelpNamespace = ""
        Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSave.HelpString = ""
        Me.pbSave.Location = New System.Drawing.Point(7, 555)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.None
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 1
        Me.pbSave.Text = "&Speichern"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = 0
        '
        'ofdLoad
        '
        Me.ofdLoad.Title = "Auswahl Datendatei"
        '
        'fbdDirectory
        '
        Me.fbdDirectory.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'ofdSave
        '
        Me.ofdSave.AddExtension = False
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'bgwSMTPInfo
        '
        Me.bgwSMTPInfo.WorkerReportsProgress = True
        Me.bgwSMTPInfo.WorkerSupportsCancellation = True
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'coKisOutputFolder
        '
        Me.coKisOutputFolder.AutoCompleteInList = False
        Me.coKisOutputFolder.BackColor = System.Drawing.SystemColors.Window
        Me.coKisOutputFolder.Code = Nothing
        Me.coKisOutputFolder.DropDownListAlternativeDrawMode = False
        Me.coKisOutputFolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coKisOutputFolder.Editable = False
        Me.coKisOutputFolder.FitToGrid = False
        Me.coKisOutputFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coKisOutputFolder.FixLanguage = False
        Me.coKisOutputFolder.FormattingEnabled = True
        Me.coKisOutputFolder.HelpKeyword = Nothing
        Me.coKisOutputFolder.HelpNamespace = Nothing
        Me.coKisOutputFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coKisOutputFolder.HelpString = Nothing
        Me.coKisOutputFolder.LanguageBox = False
        Me.coKisOutputFolder.Location = New System.Drawing.Point(509, 45)
        Me.coKisOutputFolder.Mark = False
        Me.coKisOutputFolder.Name = "coKisOutputFolder"
        Me.coKisOutputFolder.NoTextSearchPatch = False
        Me.coKisOutputFolder.OldName = ""
        Me.coKisOutputFolder.PrimaryKey = False
        Me.coKisOutputFolder.PrimaryKeyIndex = 0
        Me.coKisOutputFolder.PrimayKeyList = False
        Me.coKisOutputFolder.PrimayKeyListEmptyEntry = False
        Me.coKisOutputFolder.ReadOnly = False
        Me.coKisOutputFolder.ReducedEditable = False
        Me.coKisOutputFolder.ShowHelp = False
        Me.coKisOutputFolder.Size = New System.Drawing.Size(226, 21)
        Me.coKisOutputFolder.SqlStatement = Nothing
        Me.coKisOutputFolder.TabIndex = 12
        Me.coKisOutputFolder.TextOnlyEditable = False
        Me.coKisOutputFolder.ToolTipText = ""
        '
        'coKisOutputFolder2
        '
        Me.coKisOutputFolder2.AutoCompleteInList = False
        Me.coKisOutputFolder2.BackColor = System.Drawing.SystemColors.Window
        Me.coKisOutputFolder2.Code = Nothing
        Me.coKisOutputFolder2.DropDownListAlternativeDrawMode = False
        Me.coKisOutputFolder2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coKisOutputFolder2.Editable = False
        Me.coKisOutputFolder2.FitToGrid = False
        Me.coKisOutputFolder2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coKisOutputFolder2.FixLanguage = False
        Me.coKisOutputFolder2.FormattingEnabled = True
        Me.coKisOutputFolder2.HelpKeyword = Nothing
        Me.coKisOutputFolder2.HelpNamespace = Nothing
        Me.coKisOutputFolder2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coKisOutputFolder2.HelpString = Nothing
        Me.coKisOutputFolder2.LanguageBox = False
        Me.coKisOutputFolder2.Location = New System.Drawing.Point(509, 71)
        Me.coKisOutputFolder2.Mark = False
        Me.coKisOutputFolder2.Name = "coKisOutputFolder2"
        Me.coKisOutputFolder2.NoTextSearchPatch = False
        Me.coKisOutputFolder2.OldName = ""
        Me.coKisOutputFolder2.PrimaryKey = False
        Me.coKisOutputFolder2.PrimaryKeyIndex = 0
        Me.coKisOutputFolder2.PrimayKeyList = False
        Me.coKisOutputFolder2.PrimayKeyListEmptyEntry = False
        Me.coKisOutputFolder2.ReadOnly = False
        Me.coKisOutputFolder2.ReducedEditable = False
        Me.coKisOutputFolder2.ShowHelp = False
        Me.coKisOutputFolder2.Size = New System.Drawing.Size(226, 21)
        Me.coKisOutputFolder2.SqlStatement = Nothing
        Me.coKisOutputFolder2.TabIndex = 17
        Me.coKisOutputFolder2.TextOnlyEditable = False
        Me.coKisOutputFolder2.ToolTipText = ""
        '
        'coKisOutputFolder3
        '
        Me.coKisOutputFolder3.AutoCompleteInList = False
        Me.coKisOutputFolder3.BackColor = System.Drawing.SystemColors.Window
        Me.coKisOutputFolder3.Code = Nothing
        Me.coKisOutputFolder3.DropDownListAlternativeDrawMode = False
        Me.coKisOutputFolder3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coKisOutputFolder3.Editable = False
        Me.coKisOutputFolder3.FitToGrid = False
        Me.coKisOutputFolder3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coKisOutputFolder3.FixLanguage = False
        Me.coKisOutputFolder3.FormattingEnabled = True
        Me.coKisOutputFolder3.HelpKeyword = Nothing
        Me.coKisOutputFolder3.HelpNamespace = Nothing
        Me.coKisOutputFolder3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coKisOutputFolder3.HelpString = Nothing
        Me.coKisOutputFolder3.LanguageBox = False
        Me.coKisOutputFolder3.Location = New System.Drawing.Point(509, 97)
        Me.coKisOutputFolder3.Mark = False
        Me.coKisOutputFolder3.Name = "coKisOutputFolder3"
        Me.coKisOutputFolder3.NoTextSearchPatch = False
        Me.coKisOutputFolder3.OldName = ""
        Me.coKisOutputFolder3.PrimaryKey = False
        Me.coKisOutputFolder3.PrimaryKeyIndex = 0
        Me.coKisOutputFolder3.PrimayKeyList = False
        Me.coKisOutputFolder3.PrimayKeyListEmptyEntry = False
        Me.coKisOutputFolder3.ReadOnly = False
        Me.coKisOutputFolder3.ReducedEditable = False
        Me.coKisOutputFolder3.ShowHelp = False
        Me.coKisOutputFolder3.Size = New System.Drawing.Size(226, 21)
        Me.coKisOutputFolder3.SqlStatement = Nothing
        Me.coKisOutputFolder3.TabIndex = 22
        Me.coKisOutputFolder3.TextOnlyEditable = False
        Me.coKisOutputFolder3.ToolTipText = ""
        '
        'coKisOutputFolder4
        '
        Me.coKisOutputFolder4.AutoCompleteInList = False
        Me.coKisOutputFolder4.BackColor = System.Drawing.SystemColors.Window
        Me.coKisOutputFolder4.Code = Nothing
        Me.coKisOutputFolder4.DropDownListAlternativeDrawMode = False
        Me.coKisOutputFolder4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coKisOutputFolder4.Editable = False
        Me.coKisOutputFolder4.FitToGrid = False
        Me.coKisOutputFolder4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coKisOutputFolder4.FixLanguage = False
        Me.coKisOutputFolder4.FormattingEnabled = True
        Me.coKisOutputFolder4.HelpKeyword = Nothing
        Me.coKisOutputFolder4.HelpNamespace = Nothing
        Me.coKisOutputFolder4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coKisOutputFolder4.HelpString = Nothing
        Me.coKisOutputFolder4.LanguageBox = False
        Me.coKisOutputFolder4.Location = New System.Drawing.Point(509, 126)
        Me.coKisOutputFolder4.Mark = False
        Me.coKisOutputFolder4.Name = "coKisOutputFolder4"
        Me.coKisOutputFolder4.NoTextSearchPatch = False
        Me.coKisOutputFolder4.OldName = ""
        Me.coKisOutputFolder4.PrimaryKey = False
        Me.coKisOutputFolder4.PrimaryKeyIndex = 0
        Me.coKisOutputFolder4.PrimayKeyList = False
        Me.coKisOutputFolder4.PrimayKeyListEmptyEntry = False
        Me.coKisOutputFolder4.ReadOnly = False
        Me.coKisOutputFolder4.ReducedEditable = False
        Me.coKisOutputFolder4.ShowHelp = False
        Me.coKisOutputFolder4.Size = New System.Drawing.Size(226, 21)
        Me.coKisOutputFolder4.SqlStatement = Nothing
        Me.coKisOutputFolder4.TabIndex = 27
        Me.coKisOutputFolder4.TextOnlyEditable = False
        Me.coKisOutputFolder4.ToolTipText = ""
        '
        'WadOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 586)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.tcMain)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(699, 599)
        Me.Name = "WadOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Optionen"
        Me.tcMain.ResumeLayout(False)
        Me.tpOptions.ResumeLayout(False)
        Me.tpOptions.PerformLayout()
        Me.frOptions.ResumeLayout(False)
        Me.frOptions.PerformLayout()
        Me.frOptionsProtocol.ResumeLayout(False)
        Me.frOptionsProtocol.PerformLayout()
        Me.frOptionsSpecial.ResumeLayout(False)
        Me.frOptionsSpecial.PerformLayout()
        CType(Me.nudErrorDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frOptionsExport.ResumeLayout(False)
        Me.frOptionsExport.PerformLayout()
        CType(Me.nudDisableYears, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDesign.ResumeLayout(False)
        Me.tpDesign.PerformLayout()
        CType(Me.picAlternatingRowsColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpPrintHeader.ResumeLayout(False)
        Me.frPrintPages.ResumeLayout(False)
        Me.frPrintPages.PerformLayout()
        Me.frPrintFooter.ResumeLayout(False)
        Me.frPrintFooter.PerformLayout()
        Me.frPrintHeader.ResumeLayout(False)
        Me.frPrintHeader.PerformLayout()
        Me.frPrintLogo.ResumeLayout(False)
        Me.frPrintLogo.PerformLayout()
        Me.tpKeyboard.ResumeLayout(False)
        Me.frFreeText.ResumeLayout(False)
        Me.mnuContext.ResumeLayout(False)
        Me.frLetterTo.ResumeLayout(False)
        Me.frDefaultTime.ResumeLayout(False)
        Me.frDefaultTime.PerformLayout()
        Me.frAnamnese.ResumeLayout(False)
        Me.frAnamnese.PerformLayout()
        Me.frKeyboard.ResumeLayout(False)
        Me.frKeyboard.PerformLayout()
        Me.tpDataTransmission.ResumeLayout(False)
        Me.frProxy.ResumeLayout(False)
        Me.frProxy.PerformLayout()
        CType(Me.udProxyPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frIntranetUpdate.ResumeLayout(False)
        Me.frIntranetUpdate.PerformLayout()
        Me.frTransfer.ResumeLayout(False)
        Me.frTransfer.PerformLayout()
        CType(Me.nudTransferNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frSmtp.ResumeLayout(False)
        Me.frSmtp.PerformLayout()
        CType(Me.udSMTPTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udSMTPPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpUser.ResumeLayout(False)
        Me.frUser.ResumeLayout(False)
        Me.frUser.PerformLayout()
        Me.tpKis.ResumeLayout(False)
        Me.frmCsv.ResumeLayout(False)
        Me.frmCsv.PerformLayout()
        Me.frKisImport.ResumeLayout(False)
        Me.frKisImport.PerformLayout()
        Me.frKisExport.ResumeLayout(False)
        Me.frKisExport.PerformLayout()
        Me.frKisOutput.ResumeLayout(False)
        Me.frKisOutput.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
