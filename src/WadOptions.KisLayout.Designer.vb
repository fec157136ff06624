Partial Class WadOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadOptions))
        '
        'tpKis
        '
        Me.tpKis.Name = "tpKis"
        Me.tpKis.Size = New System.Drawing.Size(765, 521)
        Me.tpKis.TabIndex = 6
        Me.tpKis.Text = "KIS"
        Me.tpKis.UseVisualStyleBackColor = True
        '
        'frmCsv
        '
        Me.frmCsv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmCsv.Controls.Add(Me.coDelimiter)
        Me.frmCsv.Controls.Add(Me.lbCsvExtension)
        Me.frmCsv.Controls.Add(Me.lbDelimiter)
        Me.frmCsv.Controls.Add(Me.rbCsvExtensionCsv)
        Me.frmCsv.Controls.Add(Me.rbCsvExtensionTxt)
        Me.frmCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmCsv.Editable = False
        Me.frmCsv.FitToGrid = False
        Me.frmCsv.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frmCsv.FixLanguage = False
        Me.frmCsv.Glass = False
        Me.frmCsv.Location = New System.Drawing.Point(9, 199)
        Me.frmCsv.Mark = False
        Me.frmCsv.Name = "frmCsv"
        Me.frmCsv.ReducedEditable = False
        Me.frmCsv.Root = False
        Me.frmCsv.Size = New System.Drawing.Size(753, 52)
        Me.frmCsv.TabIndex = 1
        Me.frmCsv.TabStop = False
        Me.frmCsv.Text = "CSV Einstellungen"
        Me.frmCsv.TextOnlyEditable = False
        Me.frmCsv.TranslateDeleteQuestion = ""
        '
        'coDelimiter
        '
        Me.coDelimiter.AutoCompleteInList = False
        Me.coDelimiter.BackColor = System.Drawing.SystemColors.Window
        Me.coDelimiter.Code = Nothing
        Me.coDelimiter.DropDownListAlternativeDrawMode = False
        Me.coDelimiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDelimiter.Editable = False
        Me.coDelimiter.FitToGrid = False
        Me.coDelimiter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDelimiter.FixLanguage = False
        Me.coDelimiter.FormattingEnabled = True
        Me.coDelimiter.HelpKeyword = Nothing
        Me.coDelimiter.HelpNamespace = Nothing
        Me.coDelimiter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDelimiter.HelpString = Nothing
        Me.coDelimiter.LanguageBox = False
        Me.coDelimiter.Location = New System.Drawing.Point(149, 18)
        Me.coDelimiter.Mark = False
        Me.coDelimiter.Name = "coDelimiter"
        Me.coDelimiter.NoTextSearchPatch = False
        Me.coDelimiter.OldName = ""
        Me.coDelimiter.PrimaryKey = False
        Me.coDelimiter.PrimaryKeyIndex = 0
        Me.coDelimiter.PrimayKeyList = False
        Me.coDelimiter.PrimayKeyListEmptyEntry = False
        Me.coDelimiter.ReadOnly = False
        Me.coDelimiter.ReducedEditable = False
        Me.coDelimiter.ShowHelp = False
        Me.coDelimiter.Size = New System.Drawing.Size(121, 21)
        Me.coDelimiter.SqlStatement = Nothing
        Me.coDelimiter.TabIndex = 1
        Me.coDelimiter.TextOnlyEditable = False
        Me.coDelimiter.ToolTipText = ""
        '
        'lbCsvExtension
        '
        Me.lbCsvExtension.AutoSize = True
        Me.lbCsvExtension.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCsvExtension.Editable = False
        Me.lbCsvExtension.FitToGrid = False
        Me.lbCsvExtension.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCsvExtension.FixLanguage = False
        Me.lbCsvExtension.Glass = False
        Me.lbCsvExtension.Heading = False
        Me.lbCsvExtension.HelpKeyword = Nothing
        Me.lbCsvExtension.HelpNamespace = Nothing
        Me.lbCsvExtension.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCsvExtension.HelpString = Nothing
        Me.lbCsvExtension.Location = New System.Drawing.Point(309, 22)
        Me.lbCsvExtension.Mark = False
        Me.lbCsvExtension.Name = "lbCsvExtension"
        Me.lbCsvExtension.ReducedEditable = False
        Me.lbCsvExtension.ShowHelp = False
        Me.lbCsvExtension.Size = New System.Drawing.Size(92, 13)
        Me.lbCsvExtension.TabIndex = 2
        Me.lbCsvExtension.Text = "CSV Dateiendung"
        Me.lbCsvExtension.TextOnlyEditable = False
        '
        'lbDelimiter
        '
        Me.lbDelimiter.AutoSize = True
        Me.lbDelimiter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDelimiter.Editable = False
        Me.lbDelimiter.FitToGrid = False
        Me.lbDelimiter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDelimiter.FixLanguage = False
        Me.lbDelimiter.Glass = False
        Me.lbDelimiter.Heading = False
        Me.lbDelimiter.HelpKeyword = Nothing
        Me.lbDelimiter.HelpNamespace = Nothing
        Me.lbDelimiter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDelimiter.HelpString = Nothing
        Me.lbDelimiter.Location = New System.Drawing.Point(23, 22)
        Me.lbDelimiter.Mark = False
        Me.lbDelimiter.Name = "lbDelimiter"
        Me.lbDelimiter.ReducedEditable = False
        Me.lbDelimiter.ShowHelp = False
        Me.lbDelimiter.Size = New System.Drawing.Size(96, 13)
        Me.lbDelimiter.TabIndex = 0
        Me.lbDelimiter.Text = "CSV Trennzeichen"
        Me.lbDelimiter.TextOnlyEditable = False
        '
        'rbCsvExtensionCsv
        '
        Me.rbCsvExtensionCsv.AutoSize = True
        Me.rbCsvExtensionCsv.Checked = True
        Me.rbCsvExtensionCsv.Code = Nothing
        Me.rbCsvExtensionCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCsvExtensionCsv.Editable = False
        Me.rbCsvExtensionCsv.FitToGrid = False
        Me.rbCsvExtensionCsv.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbCsvExtensionCsv.FixLanguage = False
        Me.rbCsvExtensionCsv.Glass = False
        Me.rbCsvExtensionCsv.GroupName = Nothing
        Me.rbCsvExtensionCsv.HelpKeyword = Nothing
        Me.rbCsvExtensionCsv.HelpNamespace = Nothing
        Me.rbCsvExtensionCsv.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbCsvExtensionCsv.HelpString = Nothing
        Me.rbCsvExtensionCsv.Location = New System.Drawing.Point(419, 20)
        Me.rbCsvExtensionCsv.Mark = False
        Me.rbCsvExtensionCsv.Name = "rbCsvExtensionCsv"
        Me.rbCsvExtensionCsv.OldName = ""
        Me.rbCsvExtensionCsv.ReducedEditable = False
        Me.rbCsvExtensionCsv.ShowHelp = False
        Me.rbCsvExtensionCsv.Size = New System.Drawing.Size(45, 17)
        Me.rbCsvExtensionCsv.TabIndex = 3
        Me.rbCsvExtensionCsv.TabStop = True
        Me.rbCsvExtensionCsv.Text = ".csv"
        Me.rbCsvExtensionCsv.TextOnlyEditable = False
        Me.rbCsvExtensionCsv.ToolTipText = ""
        Me.rbCsvExtensionCsv.UseVisualStyleBackColor = False
        Me.rbCsvExtensionCsv.Valence = 0
        '
        'rbCsvExtensionTxt
        '
        Me.rbCsvExtensionTxt.AutoSize = True
        Me.rbCsvExtensionTxt.Code = Nothing
        Me.rbCsvExtensionTxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCsvExtensionTxt.Editable = False
        Me.rbCsvExtensionTxt.FitToGrid = False
        Me.rbCsvExtensionTxt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbCsvExtensionTxt.FixLanguage = False
        Me.rbCsvExtensionTxt.Glass = False
        Me.rbCsvExtensionTxt.GroupName = Nothing
        Me.rbCsvExtensionTxt.HelpKeyword = Nothing
        Me.rbCsvExtensionTxt.HelpNamespace = Nothing
        Me.rbCsvExtensionTxt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbCsvExtensionTxt.HelpString = Nothing
        Me.rbCsvExtensionTxt.Location = New System.Drawing.Point(485, 20)
        Me.rbCsvExtensionTxt.Mark = False
        Me.rbCsvExtensionTxt.Name = "rbCsvExtensionTxt"
        Me.rbCsvExtensionTxt.OldName = ""
        Me.rbCsvExtensionTxt.ReducedEditable = False
        Me.rbCsvExtensionTxt.ShowHelp = False
        Me.rbCsvExtensionTxt.Size = New System.Drawing.Size(39, 17)
        Me.rbCsvExtensionTxt.TabIndex = 4
        Me.rbCsvExtensionTxt.Text = ".txt"
        Me.rbCsvExtensionTxt.TextOnlyEditable = False
        Me.rbCsvExtensionTxt.ToolTipText = ""
        Me.rbCsvExtensionTxt.UseVisualStyleBackColor = False
        Me.rbCsvExtensionTxt.Valence = 0
        '
        'frKisImport
        '
        Me.frKisImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frKisImport.Controls.Add(Me.cbKisImportTesting)
        Me.frKisImport.Controls.Add(Me.pbKisImportHelp)
        Me.frKisImport.Controls.Add(Me.pbKisImport)
        Me.frKisImport.Controls.Add(Me.pbKisImportOptions)
        Me.frKisImport.Controls.Add(Me.cbKisImportCase)
        Me.frKisImport.Controls.Add(Me.cbKisImportPatient)
        Me.frKisImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.frKisImport.Editable = False
        Me.frKisImport.FitToGrid = False
        Me.frKisImport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frKisImport.FixLanguage = False
        Me.frKisImport.Glass = False
        Me.frKisImport.Location = New System.Drawing.Point(9, 257)
        Me.frKisImport.Mark = False
        Me.frKisImport.Name = "frKisImport"
        Me.frKisImport.ReducedEditable = False
        Me.frKisImport.Root = False
        Me.frKisImport.Size = New System.Drawing.Size(752, 107)
        Me.frKisImport.TabIndex = 2
        Me.frKisImport.TabStop = False
        Me.frKisImport.Text = "Import von KIS Daten nach WinAlldat"
        Me.frKisImport.TextOnlyEditable = False
        Me.frKisImport.TranslateDeleteQuestion = ""
        '
        'cbKisImportTesting
        '
        Me.cbKisImportTesting.AutoSize = True
        Me.cbKisImportTesting.Checked = True
        Me.cbKisImportTesting.CheckedColor = System.Drawing.Color.Green
        Me.cbKisImportTesting.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbKisImportTesting.Code = Nothing
        Me.cbKisImportTesting.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKisImportTesting.Editable = False
        Me.cbKisImportTesting.Enabled = False
        Me.cbKisImportTesting.FitToGrid = False
        Me.cbKisImportTesting.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbKisImportTesting.FixLanguage = False
        Me.cbKisImportTesting.Glass = False
        Me.cbKisImportTesting.HelpKeyword = Nothing
        Me.cbKisImportTesting.HelpNamespace = Nothing
        Me.cbKisImportTesting.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbKisImportTesting.HelpString = Nothing
        Me.cbKisImportTesting.Location = New System.Drawing.Point(312, 73)
        Me.cbKisImportTesting.Mark = False
        Me.cbKisImportTesting.Name = "cbKisImportTesting"
        Me.cbKisImportTesting.OldName = ""
        Me.cbKisImportTesting.ReducedEditable = False
        Me.cbKisImportTesting.ShowHelp = False
        Me.cbKisImportTesting.Size = New System.Drawing.Size(90, 17)
        Me.cbKisImportTesting.TabIndex = 5
        Me.cbKisImportTesting.Text = "Testplan"
        Me.cbKisImportTesting.TextOnlyEditable = False
        Me.cbKisImportTesting.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.Shadows
        Me.cbKisImportTesting.ToolTipText = ""
        Me.cbKisImportTesting.UncheckedColor = System.Drawing.Color.Red
        Me.cbKisImportTesting.UseVisualStyleBackColor = False
        Me.cbKisImportTesting.Visible = False
        '
        'pbKisImportHelp
        '
        Me.pbKisImportHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisImportHelp.AutoEllipsis = True
        Me.pbKisImportHelp.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisImportHelp.Code = Nothing
        Me.pbKisImportHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisImportHelp.Editable = False
        Me.pbKisImportHelp.File = Nothing
        Me.pbKisImportHelp.FileFilter = Nothing
        Me.pbKisImportHelp.FitToGrid = False
        Me.pbKisImportHelp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisImportHelp.FixLanguage = False
        Me.pbKisImportHelp.HelpKeyword = Nothing
        Me.pbKisImportHelp.HelpNamespace = Nothing
        Me.pbKisImportHelp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisImportHelp.HelpString = Nothing
        Me.pbKisImportHelp.Image = CType(resources.GetObject("pbKisImportHelp.Image"), System.Drawing.Image)
        Me.pbKisImportHelp.Location = New System.Drawing.Point(268, 30)
        Me.pbKisImportHelp.Mark = False
        Me.pbKisImportHelp.Name = "pbKisImportHelp"
        Me.pbKisImportHelp.Picture = Controls1.PushButton.ePicture.Help
        Me.pbKisImportHelp.ReducedEditable = False
        Me.pbKisImportHelp.Report = Nothing
        Me.pbKisImportHelp.ShowHelp = False
        Me.pbKisImportHelp.Size = New System.Drawing.Size(24, 24)
        Me.pbKisImportHelp.TabIndex = 1
        Me.pbKisImportHelp.TextOnlyEditable = False
        Me.pbKisImportHelp.ToolTipText = "Information zur Feldzuordnung"
        Me.pbKisImportHelp.TransparentColor = "#D4D0C8"
        Me.pbKisImportHelp.UserdefindPicture = Nothing
        Me.pbKisImportHelp.UseVisualStyleBackColor = True
        Me.pbKisImportHelp.Valence = 0
        '
        'pbKisImport
        '
        Me.pbKisImport.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisImport.Code = Nothing
        Me.pbKisImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisImport.Editable = False
        Me.pbKisImport.File = Nothing
        Me.pbKisImport.FileFilter = Nothing
        Me.pbKisImport.FitToGrid = False
        Me.pbKisImport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisImport.FixLanguage = False
        Me.pbKisImport.HelpKeyword = Nothing
        Me.pbKisImport.HelpNamespace = Nothing
        Me.pbKisImport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisImport.HelpString = Nothing
        Me.pbKisImport.Location = New System.Drawing.Point(509, 31)
        Me.pbKisImport.Mark = False
        Me.pbKisImport.Name = "pbKisImport"
        Me.pbKisImport.Picture = Controls1.PushButton.ePicture.None
        Me.pbKisImport.ReducedEditable = False
        Me.pbKisImport.Report = Nothing
        Me.pbKisImport.ShowHelp = False
        Me.pbKisImport.Size = New System.Drawing.Size(226, 23)
        Me.pbKisImport.TabIndex = 2
        Me.pbKisImport.Text = "Manueller Import"
        Me.pbKisImport.TextOnlyEditable = False
        Me.pbKisImport.ToolTipText = ""
        Me.pbKisImport.TransparentColor = "#D4D0C8"
        Me.pbKisImport.UserdefindPicture = Nothing
        Me.pbKisImport.UseVisualStyleBackColor = False
        Me.pbKisImport.Valence = 0
        '
        'pbKisImportOptions
        '
        Me.pbKisImportOptions.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisImportOptions.Code = Nothing
        Me.pbKisImportOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisImportOptions.Editable = False
        Me.pbKisImportOptions.File = Nothing
        Me.pbKisImportOptions.FileFilter = Nothing
        Me.pbKisImportOptions.FitToGrid = False
        Me.pbKisImportOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisImportOptions.FixLanguage = False
        Me.pbKisImportOptions.HelpKeyword = Nothing
        Me.pbKisImportOptions.HelpNamespace = Nothing
        Me.pbKisImportOptions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisImportOptions.HelpString = Nothing
        Me.pbKisImportOptions.Location = New System.Drawing.Point(23, 31)
        Me.pbKisImportOptions.Mark = False
        Me.pbKisImportOptions.Name = "pbKisImportOptions"
        Me.pbKisImportOptions.Picture = Controls1.PushButton.ePicture.None
        Me.pbKisImportOptions.ReducedEditable = False
        Me.pbKisImportOptions.Report = Nothing
        Me.pbKisImportOptions.ShowHelp = False
        Me.pbKisImportOptions.Size = New System.Drawing.Size(239, 23)
        Me.pbKisImportOptions.TabIndex = 0
        Me.pbKisImportOptions.Text = "Datenimport Feldzuordnung"
        Me.pbKisImportOptions.TextOnlyEditable = False
        Me.pbKisImportOptions.ToolTipText = ""
        Me.pbKisImportOptions.TransparentColor = "#D4D0C8"
        Me.pbKisImportOptions.UserdefindPicture = Nothing
        Me.pbKisImportOptions.UseVisualStyleBackColor = False
        Me.pbKisImportOptions.Valence = 0
        '
        'cbKisImportCase
        '
        Me.cbKisImportCase.AutoSize = True
        Me.cbKisImportCase.Checked = True
        Me.cbKisImportCase.CheckedColor = System.Drawing.Color.Green
        Me.cbKisImportCase.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbKisImportCase.Code = Nothing
        Me.cbKisImportCase.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKisImportCase.Editable = False
        Me.cbKisImportCase.Enabled = False
        Me.cbKisImportCase.FitToGrid = False
        Me.cbKisImportCase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbKisImportCase.FixLanguage = False
        Me.cbKisImportCase.Glass = False
        Me.cbKisImportCase.HelpKeyword = Nothing
        Me.cbKisImportCase.HelpNamespace = Nothing
        Me.cbKisImportCase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbKisImportCase.HelpString = Nothing
        Me.cbKisImportCase.Location = New System.Drawing.Point(178, 73)
        Me.cbKisImportCase.Mark = False
        Me.cbKisImportCase.Name = "cbKisImportCase"
        Me.cbKisImportCase.OldName = ""
        Me.cbKisImportCase.ReducedEditable = False
        Me.cbKisImportCase.ShowHelp = False
        Me.cbKisImportCase.Size = New System.Drawing.Size(92, 17)
        Me.cbKisImportCase.TabIndex = 4
        Me.cbKisImportCase.Text = "Falldaten"
        Me.cbKisImportCase.TextOnlyEditable = False
        Me.cbKisImportCase.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.Shadows
        Me.cbKisImportCase.ToolTipText = ""
        Me.cbKisImportCase.UncheckedColor = System.Drawing.Color.Red
        Me.cbKisImportCase.UseVisualStyleBackColor = False
        '
        'cbKisImportPatient
        '
        Me.cbKisImportPatient.AutoSize = True
        Me.cbKisImportPatient.Checked = True
        Me.cbKisImportPatient.CheckedColor = System.Drawing.Color.Green
        Me.cbKisImportPatient.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbKisImportPatient.Code = Nothing
        Me.cbKisImportPatient.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKisImportPatient.Editable = False
        Me.cbKisImportPatient.Enabled = False
        Me.cbKisImportPatient.FitToGrid = False
        Me.cbKisImportPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbKisImportPatient.FixLanguage = False
        Me.cbKisImportPatient.Glass = False
        Me.cbKisImportPatient.HelpKeyword = Nothing
        Me.cbKisImportPatient.HelpNamespace = Nothing
        Me.cbKisImportPatient.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbKisImportPatient.HelpString = Nothing
        Me.cbKisImportPatient.Location = New System.Drawing.Point(23, 73)
        Me.cbKisImportPatient.Mark = False
        Me.cbKisImportPatient.Name = "cbKisImportPatient"
        Me.cbKisImportPatient.OldName = ""
        Me.cbKisImportPatient.ReducedEditable = False
        Me.cbKisImportPatient.ShowHelp = False
        Me.cbKisImportPatient.Size = New System.Drawing.Size(121, 17)
        Me.cbKisImportPatient.TabIndex = 3
        Me.cbKisImportPatient.Text = "Patientendaten"
        Me.cbKisImportPatient.TextOnlyEditable = False
        Me.cbKisImportPatient.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.Shadows
        Me.cbKisImportPatient.ToolTipText = ""
        Me.cbKisImportPatient.UncheckedColor = System.Drawing.Color.Red
        Me.cbKisImportPatient.UseVisualStyleBackColor = False
        '
        'frKisExport
        '
        Me.frKisExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frKisExport.Controls.Add(Me.pbKisBaseInfo)
        Me.frKisExport.Controls.Add(Me.pbKisExportHelp)
        Me.frKisExport.Controls.Add(Me.cbKisExportProtocol)
        Me.frKisExport.Controls.Add(Me.cbKisExportFindings)
        Me.frKisExport.Controls.Add(Me.cbKisExportBaseTables)
        Me.frKisExport.Controls.Add(Me.cbKisExportCase)
        Me.frKisExport.Controls.Add(Me.cbKisExportPatient)
        Me.frKisExport.Controls.Add(Me.pbKisBaseExport)
        Me.frKisExport.Controls.Add(Me.pbKisExportOptions)
        Me.frKisExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.frKisExport.Editable = False
        Me.frKisExport.FitToGrid = False
        Me.frKisExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frKisExport.FixLanguage = False
        Me.frKisExport.Glass = False
        Me.frKisExport.Location = New System.Drawing.Point(9, 370)
        Me.frKisExport.Mark = False
        Me.frKisExport.Name = "frKisExport"
        Me.frKisExport.ReducedEditable = False
        Me.frKisExport.Root = False
        Me.frKisExport.Size = New System.Drawing.Size(753, 148)
        Me.frKisExport.TabIndex = 3
        Me.frKisExport.TabStop = False
        Me.frKisExport.Text = "Export von WinAlldat Daten in das KIS"
        Me.frKisExport.TextOnlyEditable = False
        Me.frKisExport.TranslateDeleteQuestion = ""
        '
        'pbKisBaseInfo
        '
        Me.pbKisBaseInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisBaseInfo.AutoEllipsis = True
        Me.pbKisBaseInfo.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisBaseInfo.Code = Nothing
        Me.pbKisBaseInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisBaseInfo.Editable = False
        Me.pbKisBaseInfo.File = Nothing
        Me.pbKisBaseInfo.FileFilter = Nothing
        Me.pbKisBaseInfo.FitToGrid = False
        Me.pbKisBaseInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisBaseInfo.FixLanguage = False
        Me.pbKisBaseInfo.HelpKeyword = Nothing
        Me.pbKisBaseInfo.HelpNamespace = Nothing
        Me.pbKisBaseInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisBaseInfo.HelpString = Nothing
        Me.pbKisBaseInfo.Image = CType(resources.GetObject("pbKisBaseInfo.Image"), System.Drawing.Image)
        Me.pbKisBaseInfo.Location = New System.Drawing.Point(711, 33)
        Me.pbKisBaseInfo.Mark = False
        Me.pbKisBaseInfo.Name = "pbKisBaseInfo"
        Me.pbKisBaseInfo.Picture = Controls1.PushButton.ePicture.Help
        Me.pbKisBaseInfo.ReducedEditable = False
        Me.pbKisBaseInfo.Report = Nothing
        Me.pbKisBaseInfo.ShowHelp = False
        Me.pbKisBaseInfo.Size = New System.Drawing.Size(24, 24)
        Me.pbKisBaseInfo.TabIndex = 3
        Me.pbKisBaseInfo.TextOnlyEditable = False
        Me.pbKisBaseInfo.ToolTipText = "Information zur Schnittstelle"
        Me.pbKisBaseInfo.TransparentColor = "#D4D0C8"
        Me.pbKisBaseInfo.UserdefindPicture = Nothing
        Me.pbKisBaseInfo.UseVisualStyleBackColor = True
        Me.pbKisBaseInfo.Valence = 0
        '
        'pbKisExportHelp
        '
        Me.pbKisExportHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisExportHelp.AutoEllipsis = True
        Me.pbKisExportHelp.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisExportHelp.Code = Nothing
        Me.pbKisExportHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisExportHelp.Editable = False
        Me.pbKisExportHelp.File = Nothing
        Me.pbKisExportHelp.FileFilter = Nothing
        Me.pbKisExportHelp.FitToGrid = False
        Me.pbKisExportHelp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisExportHelp.FixLanguage = False
        Me.pbKisExportHelp.HelpKeyword = Nothing
        Me.pbKisExportHelp.HelpNamespace = Nothing
        Me.pbKisExportHelp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisExportHelp.HelpString = Nothing
        Me.pbKisExportHelp.Image = CType(resources.GetObject("pbKisExportHelp.Image"), System.Drawing.Image)
        Me.pbKisExportHelp.Location = New System.Drawing.Point(268, 32)
        Me.pbKisExportHelp.Mark = False
        Me.pbKisExportHelp.Name = "pbKisExportHelp"
        Me.pbKisExportHelp.Picture = Controls1.PushButton.ePicture.Help
        Me.pbKisExportHelp.ReducedEditable = False
        Me.pbKisExportHelp.Report = Nothing
        Me.pbKisExportHelp.ShowHelp = False
        Me.pbKisExportHelp.Size = New System.Drawing.Size(24, 24)
        Me.pbKisExportHelp.TabIndex = 1
        Me.pbKisExportHelp.TextOnlyEditable = False
        Me.pbKisExportHelp.ToolTipText = "Information zur Feldzuordnung"
        Me.pbKisExportHelp.TransparentColor = "#D4D0C8"
        Me.pbKisExportHelp.UserdefindPicture = Nothing
        Me.pbKisExportHelp.UseVisualStyleBackColor = True
        Me.pbKisExportHelp.Valence = 0
        '
        'cbKisExportProtocol
        '
        Me.cbKisExportProtocol.AutoSize = True
        Me.cbKisExportProtocol.Checked = True
        Me.cbKisExportProtocol.CheckedColor = System.Drawing.Color.Green
        Me.cbKisExportProtocol.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbKisExportProtocol.Code = Nothing
        Me.cbKisExportProtocol.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKisExportProtocol.Editable = False
        Me.cbKisExportProtocol.Enabled = False
        Me.cbKisExportProtocol.FitToGrid = False
        Me.cbKisExportProtocol.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbKisExportProtocol.FixLanguage = False
        Me.cbKisExportProtocol.Glass = False
        Me.cbKisExportProtocol.HelpKeyword = Nothing
        Me.cbKisExportProtocol.HelpNamespace = Nothing
        Me.cbKisExportProtocol.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbKisExportProtocol.HelpString = Nothing
        Me.cbKisExportProtocol.Location = New System.Drawing.Point(312, 75)
        Me.cbKisExportProtocol.Mark = False
        Me.cbKisExportProtocol.Name = "cbKisExportProtocol"
        Me.cbKisExportProtocol.OldName = ""
        Me.cbKisExportProtocol.ReducedEditable = False
        Me.cbKisExportProtocol.ShowHelp = False
        Me.cbKisExportProtocol.Size = New System.Drawing.Size(110, 17)
        Me.cbKisExportProtocol.TabIndex = 6
        Me.cbKisExportProtocol.Text = "Testprotokoll"
        Me.cbKisExportProtocol.TextOnlyEditable = False
        Me.cbKisExportProtocol.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.Shadows
        Me.cbKisExportProtocol.ToolTipText = ""
        Me.cbKisExportProtocol.UncheckedColor = System.Drawing.Color.Red
        Me.cbKisExportProtocol.UseVisualStyleBackColor = False
        Me.cbKisExportProtocol.Visible = False
        '
        'cbKisExportFindings
        '
        Me.cbKisExportFindings.AutoSize = True
        Me.cbKisExportFindings.Checked = True
        Me.cbKisExportFindings.CheckedColor = System.Drawing.Color.Green
        Me.cbKisExportFindings.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbKisExportFindings.Code = Nothing
        Me.cbKisExportFindings.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKisExportFindings.Editable = False
        Me.cbKisExportFindings.Enabled = False
        Me.cbKisExportFindings.FitToGrid = False
        Me.cbKisExportFindings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbKisExportFindings.FixLanguage = False
        Me.cbKisExportFindings.Glass = False
        Me.cbKisExportFindings.HelpKeyword = Nothing
        Me.cbKisExportFindings.HelpNamespace = Nothing
        Me.cbKisExportFindings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbKisExportFindings.HelpString = Nothing
        Me.cbKisExportFindings.Location = New System.Drawing.Point(467, 75)
        Me.cbKisExportFindings.Mark = False
        Me.cbKisExportFindings.Name = "cbKisExportFindings"
        Me.cbKisExportFindings.OldName = ""
        Me.cbKisExportFindings.ReducedEditable = False
        Me.cbKisExportFindings.ShowHelp = False
        Me.cbKisExportFindings.Size = New System.Drawing.Size(123, 17)
        Me.cbKisExportFindings.TabIndex = 7
        Me.cbKisExportFindings.Text = "Befundprotokoll"
        Me.cbKisExportFindings.TextOnlyEditable = False
        Me.cbKisExportFindings.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.Shadows
        Me.cbKisExportFindings.ToolTipText = ""
        Me.cbKisExportFindings.UncheckedColor = System.Drawing.Color.Red
        Me.cbKisExportFindings.UseVisualStyleBackColor = False
        Me.cbKisExportFindings.Visible = False
        '
        'cbKisExportBaseTables
        '
        Me.cbKisExportBaseTables.AutoSize = True
        Me.cbKisExportBaseTables.Checked = True
        Me.cbKisExportBaseTables.CheckedColor = System.Drawing.Color.Green
        Me.cbKisExportBaseTables.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbKisExportBaseTables.Code = Nothing
        Me.cbKisExportBaseTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKisExportBaseTables.Editable = False
        Me.cbKisExportBaseTables.Enabled = False
        Me.cbKisExportBaseTables.FitToGrid = False
        Me.cbKisExportBaseTables.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbKisExportBaseTables.FixLanguage = False
        Me.cbKisExportBaseTables.Glass = False
        Me.cbKisExportBaseTables.HelpKeyword = Nothing
        Me.cbKisExportBaseTables.HelpNamespace = Nothing
        Me.cbKisExportBaseTables.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbKisExportBaseTables.HelpString = Nothing
        Me.cbKisExportBaseTables.Location = New System.Drawing.Point(613, 75)
        Me.cbKisExportBaseTables.Mark = False
        Me.cbKisExportBaseTables.Name = "cbKisExportBaseTables"
        Me.cbKisExportBaseTables.OldName = ""
        Me.cbKisExportBaseTables.ReducedEditable = False
        Me.cbKisExportBaseTables.ShowHelp = False
        Me.cbKisExportBaseTables.Size = New System.Drawing.Size(122, 17)
        Me.cbKisExportBaseTables.TabIndex = 8
        Me.cbKisExportBaseTables.Text = "Katalogtabellen"
        Me.cbKisExportBaseTables.TextOnlyEditable = False
        Me.cbKisExportBaseTables.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.Shadows
        Me.cbKisExportBaseTables.ToolTipText = ""
        Me.cbKisExportBaseTables.UncheckedColor = System.Drawing.Color.Red
        Me.cbKisExportBaseTables.UseVisualStyleBackColor = False
        Me.cbKisExportBaseTables.Visible = False
        '
        'cbKisExportCase
        '
        Me.cbKisExportCase.AutoSize = True
        Me.cbKisExportCase.Checked = True
        Me.cbKisExportCase.CheckedColor = System.Drawing.Color.Green
        Me.cbKisExportCase.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbKisExportCase.Code = Nothing
        Me.cbKisExportCase.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKisExportCase.Editable = False
        Me.cbKisExportCase.Enabled = False
        Me.cbKisExportCase.FitToGrid = False
        Me.cbKisExportCase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbKisExportCase.FixLanguage = False
        Me.cbKisExportCase.Glass = False
        Me.cbKisExportCase.HelpKeyword = Nothing
        Me.cbKisExportCase.HelpNamespace = Nothing
        Me.cbKisExportCase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbKisExportCase.HelpString = Nothing
        Me.cbKisExportCase.Location = New System.Drawing.Point(178, 75)
        Me.cbKisExportCase.Mark = False
        Me.cbKisExportCase.Name = "cbKisExportCase"
        Me.cbKisExportCase.OldName = ""
        Me.cbKisExportCase.ReducedEditable = False
        Me.cbKisExportCase.ShowHelp = False
        Me.cbKisExportCase.Size = New System.Drawing.Size(92, 17)
        Me.cbKisExportCase.TabIndex = 5
        Me.cbKisExportCase.Text = "Falldaten"
        Me.cbKisExportCase.TextOnlyEditable = False
        Me.cbKisExportCase.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.Shadows
        Me.cbKisExportCase.ToolTipText = ""
        Me.cbKisExportCase.UncheckedColor = System.Drawing.Color.Red
        Me.cbKisExportCase.UseVisualStyleBackColor = False
        '
        'cbKisExportPatient
        '
        Me.cbKisExportPatient.AutoSize = True
        Me.cbKisExportPatient.Checked = True
        Me.cbKisExportPatient.CheckedColor = System.Drawing.Color.Green
        Me.cbKisExportPatient.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbKisExportPatient.Code = Nothing
        Me.cbKisExportPatient.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKisExportPatient.Editable = False
        Me.cbKisExportPatient.Enabled = False
        Me.cbKisExportPatient.FitToGrid = False
        Me.cbKisExportPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbKisExportPatient.FixLanguage = False
        Me.cbKisExportPatient.Glass = False
        Me.cbKisExportPatient.HelpKeyword = Nothing
        Me.cbKisExportPatient.HelpNamespace = Nothing
        Me.cbKisExportPatient.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbKisExportPatient.HelpString = Nothing
        Me.cbKisExportPatient.Location = New System.Drawing.Point(23, 75)
        Me.cbKisExportPatient.Mark = False
        Me.cbKisExportPatient.Name = "cbKisExportPatient"
        Me.cbKisExportPatient.OldName = ""
        Me.cbKisExportPatient.ReducedEditable = False
        Me.cbKisExportPatient.ShowHelp = False
        Me.cbKisExportPatient.Size = New System.Drawing.Size(121, 17)
        Me.cbKisExportPatient.TabIndex = 4
        Me.cbKisExportPatient.Text = "Patientendaten"
        Me.cbKisExportPatient.TextOnlyEditable = False
        Me.cbKisExportPatient.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.Shadows
        Me.cbKisExportPatient.ToolTipText = ""
        Me.cbKisExportPatient.UncheckedColor = System.Drawing.Color.Red
        Me.cbKisExportPatient.UseVisualStyleBackColor = False
        '
        'pbKisBaseExport
        '
        Me.pbKisBaseExport.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisBaseExport.Code = Nothing
        Me.pbKisBaseExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisBaseExport.Editable = False
        Me.pbKisBaseExport.File = Nothing
        Me.pbKisBaseExport.FileFilter = Nothing
        Me.pbKisBaseExport.FitToGrid = False
        Me.pbKisBaseExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisBaseExport.FixLanguage = False
        Me.pbKisBaseExport.HelpKeyword = Nothing
        Me.pbKisBaseExport.HelpNamespace = Nothing
        Me.pbKisBaseExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisBaseExport.HelpString = Nothing
        Me.pbKisBaseExport.Location = New System.Drawing.Point(509, 34)
        Me.pbKisBaseExport.Mark = False
        Me.pbKisBaseExport.Name = "pbKisBaseExport"
        Me.pbKisBaseExport.Picture = Controls1.PushButton.ePicture.None
        Me.pbKisBaseExport.ReducedEditable = False
        Me.pbKisBaseExport.Report = Nothing
        Me.pbKisBaseExport.ShowHelp = False
        Me.pbKisBaseExport.Size = New System.Drawing.Size(196, 23)
        Me.pbKisBaseExport.TabIndex = 2
        Me.pbKisBaseExport.Text = "Manueller Export Katalogtabellen"
        Me.pbKisBaseExport.TextOnlyEditable = False
        Me.pbKisBaseExport.ToolTipText = ""
        Me.pbKisBaseExport.TransparentColor = "#D4D0C8"
        Me.pbKisBaseExport.UserdefindPicture = Nothing
        Me.pbKisBaseExport.UseVisualStyleBackColor = False
        Me.pbKisBaseExport.Valence = 0
        '
        'pbKisExportOptions
        '
        Me.pbKisExportOptions.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisExportOptions.Code = Nothing
        Me.pbKisExportOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisExportOptions.Editable = False
        Me.pbKisExportOptions.File = Nothing
        Me.pbKisExportOptions.FileFilter = Nothing
        Me.pbKisExportOptions.FitToGrid = False
        Me.pbKisExportOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisExportOptions.FixLanguage = False
        Me.pbKisExportOptions.HelpKeyword = Nothing
        Me.pbKisExportOptions.HelpNamespace = Nothing
        Me.pbKisExportOptions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisExportOptions.HelpString = Nothing
        Me.pbKisExportOptions.Location = New System.Drawing.Point(23, 33)
        Me.pbKisExportOptions.Mark = False
        Me.pbKisExportOptions.Name = "pbKisExportOptions"
        Me.pbKisExportOptions.Picture = Controls1.PushButton.ePicture.None
        Me.pbKisExportOptions.ReducedEditable = False
        Me.pbKisExportOptions.Report = Nothing
        Me.pbKisExportOptions.ShowHelp = False
        Me.pbKisExportOptions.Size = New System.Drawing.Size(239, 23)
        Me.pbKisExportOptions.TabIndex = 0
        Me.pbKisExportOptions.Text = "Datenexport Feldzuordnung"
        Me.pbKisExportOptions.TextOnlyEditable = False
        Me.pbKisExportOptions.ToolTipText = ""
        Me.pbKisExportOptions.TransparentColor = "#D4D0C8"
        Me.pbKisExportOptions.UserdefindPicture = Nothing
        Me.pbKisExportOptions.UseVisualStyleBackColor = False
        Me.pbKisExportOptions.Valence = 0
        '
        'frKisOutput
        '
        Me.frKisOutput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frKisOutput.Controls.Add(Me.coKisOutputFolder4)
        Me.frKisOutput.Controls.Add(Me.coKisOutputFolder3)
        Me.frKisOutput.Controls.Add(Me.coKisOutputFolder2)
        Me.frKisOutput.Controls.Add(Me.coKisOutputFolder)
        Me.frKisOutput.Controls.Add(Me.pbKisOutputDelete4)
        Me.frKisOutput.Controls.Add(Me.lbKisOutput4)
        Me.frKisOutput.Controls.Add(Me.pbKisOutput4)
        Me.frKisOutput.Controls.Add(Me.dfKisOutputFolder4)
        Me.frKisOutput.Controls.Add(Me.pbKisOutputDelete3)
        Me.frKisOutput.Controls.Add(Me.lbKisOutput3)
        Me.frKisOutput.Controls.Add(Me.pbKisOutput3)
        Me.frKisOutput.Controls.Add(Me.dfKisOutputFolder3)
        Me.frKisOutput.Controls.Add(Me.pbKisOutputDelete2)
        Me.frKisOutput.Controls.Add(Me.lbKisOutput2)
        Me.frKisOutput.Controls.Add(Me.pbKisOutput2)
        Me.frKisOutput.Controls.Add(Me.dfKisOutputFolder2)
        Me.frKisOutput.Controls.Add(Me.rbKisSystemPdfXml)
        Me.frKisOutput.Controls.Add(Me.rbKisSystemHtml)
        Me.frKisOutput.Controls.Add(Me.pbKisOutputFormatDelete)
        Me.frKisOutput.Controls.Add(Me.rbKisSystemNone)
        Me.frKisOutput.Controls.Add(Me.pbKisOutputFormatHelp)
        Me.frKisOutput.Controls.Add(Me.rbKisSystemCsv)
        Me.frKisOutput.Controls.Add(Me.lbKisOutputFormat)
        Me.frKisOutput.Controls.Add(Me.rbKisSystemText)
        Me.frKisOutput.Controls.Add(Me.dfKisOutputFormat)
        Me.frKisOutput.Controls.Add(Me.rbKisSystemXml)
        Me.frKisOutput.Controls.Add(Me.pbKisOutputDelete)
        Me.frKisOutput.Controls.Add(Me.rbKisSystemPdf)
        Me.frKisOutput.Controls.Add(Me.lbKisOutput)
        Me.frKisOutput.Controls.Add(Me.pbKisOutput)
        Me.frKisOutput.Controls.Add(Me.dfKisOutputFolder)
        Me.frKisOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.frKisOutput.Editable = False
        Me.frKisOutput.FitToGrid = False
        Me.frKisOutput.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frKisOutput.FixLanguage = False
        Me.frKisOutput.Glass = False
        Me.frKisOutput.Location = New System.Drawing.Point(9, 6)
        Me.frKisOutput.Mark = False
        Me.frKisOutput.Name = "frKisOutput"
        Me.frKisOutput.ReducedEditable = False
        Me.frKisOutput.Root = False
        Me.frKisOutput.Size = New System.Drawing.Size(753, 187)
        Me.frKisOutput.TabIndex = 0
        Me.frKisOutput.TabStop = False
        Me.frKisOutput.Text = "Export von WinAlldat Protokollen in das KIS"
        Me.frKisOutput.TextOnlyEditable = False
        Me.frKisOutput.TranslateDeleteQuestion = ""
        '
        'pbKisOutputDelete4
        '
        Me.pbKisOutputDelete4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutputDelete4.AutoEllipsis = True
        Me.pbKisOutputDelete4.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisOutputDelete4.Code = Nothing
        Me.pbKisOutputDelete4.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutputDelete4.Editable = False
        Me.pbKisOutputDelete4.File = Nothing
        Me.pbKisOutputDelete4.FileFilter = Nothing
        Me.pbKisOutputDelete4.FitToGrid = False
        Me.pbKisOutputDelete4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutputDelete4.FixLanguage = False
        Me.pbKisOutputDelete4.HelpKeyword = Nothing
        Me.pbKisOutputDelete4.HelpNamespace = Nothing
        Me.pbKisOutputDelete4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutputDelete4.HelpString = Nothing
        Me.pbKisOutputDelete4.Image = CType(resources.GetObject("pbKisOutputDelete4.Image"), System.Drawing.Image)
        Me.pbKisOutputDelete4.Location = New System.Drawing.Point(445, 124)
        Me.pbKisOutputDelete4.Mark = False
        Me.pbKisOutputDelete4.Name = "pbKisOutputDelete4"
        Me.pbKisOutputDelete4.Picture = Controls1.PushButton.ePicture.Delete
        Me.pbKisOutputDelete4.ReducedEditable = False
        Me.pbKisOutputDelete4.Report = Nothing
        Me.pbKisOutputDelete4.ShowHelp = False
        Me.pbKisOutputDelete4.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutputDelete4.TabIndex = 25
        Me.pbKisOutputDelete4.TextOnlyEditable = False
        Me.pbKisOutputDelete4.ToolTipText = "Standardpfad wiederherstellen"
        Me.pbKisOutputDelete4.TransparentColor = "#D4D0C8"
        Me.pbKisOutputDelete4.UserdefindPicture = Nothing
        Me.pbKisOutputDelete4.UseVisualStyleBackColor = True
        Me.pbKisOutputDelete4.Valence = 0
        '
        'lbKisOutput4
        '
        Me.lbKisOutput4.AutoSize = True
        Me.lbKisOutput4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbKisOutput4.Editable = False
        Me.lbKisOutput4.FitToGrid = False
        Me.lbKisOutput4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisOutput4.FixLanguage = False
        Me.lbKisOutput4.Glass = False
        Me.lbKisOutput4.Heading = False
        Me.lbKisOutput4.HelpKeyword = Nothing
        Me.lbKisOutput4.HelpNamespace = Nothing
        Me.lbKisOutput4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisOutput4.HelpString = Nothing
        Me.lbKisOutput4.Location = New System.Drawing.Point(20, 130)
        Me.lbKisOutput4.Mark = False
        Me.lbKisOutput4.Name = "lbKisOutput4"
        Me.lbKisOutput4.ReducedEditable = False
        Me.lbKisOutput4.ShowHelp = False
        Me.lbKisOutput4.Size = New System.Drawing.Size(111, 13)
        Me.lbKisOutput4.TabIndex = 23
        Me.lbKisOutput4.Text = "Ausgabeverzeichnis 4"
        Me.lbKisOutput4.TextOnlyEditable = False
        '
        'pbKisOutput4
        '
        Me.pbKisOutput4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutput4.AutoEllipsis = True
        Me.pbKisOutput4.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisOutput4.Code = Nothing
        Me.pbKisOutput4.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutput4.Editable = False
        Me.pbKisOutput4.File = Nothing
        Me.pbKisOutput4.FileFilter = Nothing
        Me.pbKisOutput4.FitToGrid = False
        Me.pbKisOutput4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutput4.FixLanguage = False
        Me.pbKisOutput4.HelpKeyword = Nothing
        Me.pbKisOutput4.HelpNamespace = Nothing
        Me.pbKisOutput4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutput4.HelpString = Nothing
        Me.pbKisOutput4.Image = CType(resources.GetObject("pbKisOutput4.Image"), System.Drawing.Image)
        Me.pbKisOutput4.Location = New System.Drawing.Point(475, 124)
        Me.pbKisOutput4.Mark = False
        Me.pbKisOutput4.Name = "pbKisOutput4"
        Me.pbKisOutput4.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbKisOutput4.ReducedEditable = False
        Me.pbKisOutput4.Report = Nothing
        Me.pbKisOutput4.ShowHelp = False
        Me.pbKisOutput4.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutput4.TabIndex = 26
        Me.pbKisOutput4.TextOnlyEditable = False
        Me.pbKisOutput4.ToolTipText = "Pfad auswählen"
        Me.pbKisOutput4.TransparentColor = "#D4D0C8"
        Me.pbKisOutput4.UserdefindPicture = Nothing
        Me.pbKisOutput4.UseVisualStyleBackColor = True
        Me.pbKisOutput4.Valence = 0
        '
        'dfKisOutputFolder4
        '
        Me.dfKisOutputFolder4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfKisOutputFolder4.AutoTime = False
        Me.dfKisOutputFolder4.BackColor = System.Drawing.SystemColors.Control
        Me.dfKisOutputFolder4.Code = Nothing
        Me.dfKisOutputFolder4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisOutputFolder4.DataFieldType = Controls1.DataField.eFieldType.Sqlcode
        Me.dfKisOutputFolder4.Editable = False
        Me.dfKisOutputFolder4.ErrorProvider = True
        Me.dfKisOutputFolder4.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfKisOutputFolder4.FitToGrid = False
        Me.dfKisOutputFolder4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisOutputFolder4.FixLanguage = False
        Me.dfKisOutputFolder4.Format = ""
        Me.dfKisOutputFolder4.HelpKeyword = Nothing
        Me.dfKisOutputFolder4.HelpNamespace = Nothing
        Me.dfKisOutputFolder4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisOutputFolder4.HelpString = Nothing
        Me.dfKisOutputFolder4.Location = New System.Drawing.Point(148, 126)
        Me.dfKisOutputFolder4.Mark = False
        Me.dfKisOutputFolder4.Mask = ""
        Me.dfKisOutputFolder4.MaxValue = 0.0R
        Me.dfKisOutputFolder4.MinValue = 0.0R
        Me.dfKisOutputFolder4.Name = "dfKisOutputFolder4"
        Me.dfKisOutputFolder4.OldName = ""
        Me.dfKisOutputFolder4.PrimaryKey = False
        Me.dfKisOutputFolder4.PrimaryKeyIndex = 0
        Me.dfKisOutputFolder4.ReadOnly = True
        Me.dfKisOutputFolder4.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisOutputFolder4.ReadOnlyField = True
        Me.dfKisOutputFolder4.ReducedEditable = False
        Me.dfKisOutputFolder4.ShowHelp = False
        Me.dfKisOutputFolder4.Size = New System.Drawing.Size(291, 20)
        Me.dfKisOutputFolder4.SubMask = ""
        Me.dfKisOutputFolder4.TabIndex = 24
        Me.dfKisOutputFolder4.TextOnlyEditable = False
        Me.dfKisOutputFolder4.ToolTipText = ""
        Me.dfKisOutputFolder4.Valence = 0
        Me.dfKisOutputFolder4.Value = ""
        '
        'pbKisOutputDelete3
        '
        Me.pbKisOutputDelete3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKisOutputDelete3.AutoEllipsis = True
        Me.pbKisOutputDelete3.ButtonType = Controls1.PushButton.eButtonType.NoBorder
        Me.pbKisOutputDelete3.Code = Nothing
        Me.pbKisOutputDelete3.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKisOutputDelete3.Editable = False
        Me.pbKisOutputDelete3.File = Nothing
        Me.pbKisOutputDelete3.FileFilter = Nothing
        Me.pbKisOutputDelete3.FitToGrid = False
        Me.pbKisOutputDelete3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisOutputDelete3.FixLanguage = False
        Me.pbKisOutputDelete3.HelpKeyword = Nothing
        Me.pbKisOutputDelete3.HelpNamespace = Nothing
        Me.pbKisOutputDelete3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisOutputDelete3.HelpString = Nothing
        Me.pbKisOutputDelete3.Image = CType(resources.GetObject("pbKisOutputDelete3.Image"), System.Drawing.Image)
        Me.pbKisOutputDelete3.Location = New System.Drawing.Point(445, 95)
        Me.pbKisOutputDelete3.Mark = False
        Me.pbKisOutputDelete3.Name = "pbKisOutputDelete3"
        Me.pbKisOutputDelete3.Picture = Controls1.PushButton.ePicture.Delete
        Me.pbKisOutputDelete3.ReducedEditable = False
        Me.pbKisOutputDelete3.Report = Nothing
        Me.pbKisOutputDelete3.ShowHelp = False
        Me.pbKisOutputDelete3.Size = New System.Drawing.Size(24, 24)
        Me.pbKisOutputDelete3.TabIndex = 20
        Me.pbKisOutputDelete3.TextOnlyEditable = False
        Me.pbKisOutputDelete3.ToolTipText = "Standardpfad wiederherstellen"
        Me.pbKisOutputDelete3.TransparentColor = "#D4D0C8"
        Me.pbKisOutputDelete3.UserdefindPicture = Nothing
        Me.pbKisOutputDelete3.UseVisualStyleBackColor = True
        Me.pbKisOutputDelete3.Valence = 0
        '
        'lbKisOutput3
        '
        Me.lbKisOutput3.AutoSize = True
        Me.lbKisOutput3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbKisOutput3.Editable = False
        Me.lbKisOutput3.FitToGrid = False
        Me.lbKisOutput3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisOutput3.FixLanguage = False
        Me.lbKisOutput3.Glass = False
        Me.lbKisOutput3.Heading = False
    End Sub

End Class
