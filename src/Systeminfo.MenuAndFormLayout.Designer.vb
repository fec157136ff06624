Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart17()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Systeminfo))
        Me.dfMaxGeneration.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMaxGeneration.FixLanguage = False
        Me.dfMaxGeneration.Format = ""
        Me.dfMaxGeneration.HelpKeyword = Nothing
        Me.dfMaxGeneration.HelpNamespace = Nothing
        Me.dfMaxGeneration.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMaxGeneration.HelpString = Nothing
        Me.dfMaxGeneration.Location = New System.Drawing.Point(159, 27)
        Me.dfMaxGeneration.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMaxGeneration.Mark = False
        Me.dfMaxGeneration.Mask = ""
        Me.dfMaxGeneration.MaxValue = 0R
        Me.dfMaxGeneration.MinValue = 0R
        Me.dfMaxGeneration.Name = "dfMaxGeneration"
        Me.dfMaxGeneration.OldName = ""
        Me.dfMaxGeneration.PrimaryKey = False
        Me.dfMaxGeneration.PrimaryKeyIndex = 0
        Me.dfMaxGeneration.ReadOnly = True
        Me.dfMaxGeneration.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMaxGeneration.ReadOnlyField = True
        Me.dfMaxGeneration.ReducedEditable = False
        Me.dfMaxGeneration.ShowHelp = False
        Me.dfMaxGeneration.Size = New System.Drawing.Size(140, 23)
        Me.dfMaxGeneration.SubMask = ""
        Me.dfMaxGeneration.TabIndex = 1
        Me.dfMaxGeneration.TabStop = False
        Me.dfMaxGeneration.TextOnlyEditable = False
        Me.dfMaxGeneration.ToolTipText = ""
        Me.dfMaxGeneration.Valence = 0
        Me.dfMaxGeneration.Value = ""
        '
        'lbMaxGeneration
        '
        Me.lbMaxGeneration.Editable = False
        Me.lbMaxGeneration.FitToGrid = False
        Me.lbMaxGeneration.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMaxGeneration.FixLanguage = False
        Me.lbMaxGeneration.Glass = False
        Me.lbMaxGeneration.Heading = False
        Me.lbMaxGeneration.HelpKeyword = Nothing
        Me.lbMaxGeneration.HelpNamespace = Nothing
        Me.lbMaxGeneration.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMaxGeneration.HelpString = Nothing
        Me.lbMaxGeneration.Location = New System.Drawing.Point(7, 29)
        Me.lbMaxGeneration.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMaxGeneration.Mark = False
        Me.lbMaxGeneration.Name = "lbMaxGeneration"
        Me.lbMaxGeneration.ReducedEditable = False
        Me.lbMaxGeneration.ShowHelp = False
        Me.lbMaxGeneration.Size = New System.Drawing.Size(141, 18)
        Me.lbMaxGeneration.TabIndex = 0
        Me.lbMaxGeneration.Text = "Anzahl Generationen"
        Me.lbMaxGeneration.TextOnlyEditable = False
        '
        'dfTotalMemory
        '
        Me.dfTotalMemory.AutoTime = False
        Me.dfTotalMemory.BackColor = System.Drawing.SystemColors.Control
        Me.dfTotalMemory.Code = Nothing
        Me.dfTotalMemory.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTotalMemory.DataFieldType = Controls1.DataField.eFieldType.Alphabetic
        Me.dfTotalMemory.Editable = False
        Me.dfTotalMemory.ErrorProvider = True
        Me.dfTotalMemory.FieldType = Controls1.DataField.eFieldType2.Datainput
        Me.dfTotalMemory.FitToGrid = False
        Me.dfTotalMemory.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTotalMemory.FixLanguage = False
        Me.dfTotalMemory.Format = ""
        Me.dfTotalMemory.HelpKeyword = Nothing
        Me.dfTotalMemory.HelpNamespace = Nothing
        Me.dfTotalMemory.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTotalMemory.HelpString = Nothing
        Me.dfTotalMemory.Location = New System.Drawing.Point(159, 56)
        Me.dfTotalMemory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfTotalMemory.Mark = False
        Me.dfTotalMemory.Mask = ""
        Me.dfTotalMemory.MaxValue = 0R
        Me.dfTotalMemory.MinValue = 0R
        Me.dfTotalMemory.Name = "dfTotalMemory"
        Me.dfTotalMemory.OldName = ""
        Me.dfTotalMemory.PrimaryKey = False
        Me.dfTotalMemory.PrimaryKeyIndex = 0
        Me.dfTotalMemory.ReadOnly = True
        Me.dfTotalMemory.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfTotalMemory.ReadOnlyField = True
        Me.dfTotalMemory.ReducedEditable = False
        Me.dfTotalMemory.ShowHelp = False
        Me.dfTotalMemory.Size = New System.Drawing.Size(140, 23)
        Me.dfTotalMemory.SubMask = ""
        Me.dfTotalMemory.TabIndex = 3
        Me.dfTotalMemory.TabStop = False
        Me.dfTotalMemory.TextOnlyEditable = False
        Me.dfTotalMemory.ToolTipText = ""
        Me.dfTotalMemory.Valence = 0
        Me.dfTotalMemory.Value = ""
        '
        'lbTotalMemory
        '
        Me.lbTotalMemory.Editable = False
        Me.lbTotalMemory.FitToGrid = False
        Me.lbTotalMemory.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTotalMemory.FixLanguage = False
        Me.lbTotalMemory.Glass = False
        Me.lbTotalMemory.Heading = False
        Me.lbTotalMemory.HelpKeyword = Nothing
        Me.lbTotalMemory.HelpNamespace = Nothing
        Me.lbTotalMemory.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTotalMemory.HelpString = Nothing
        Me.lbTotalMemory.Location = New System.Drawing.Point(7, 58)
        Me.lbTotalMemory.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTotalMemory.Mark = False
        Me.lbTotalMemory.Name = "lbTotalMemory"
        Me.lbTotalMemory.ReducedEditable = False
        Me.lbTotalMemory.ShowHelp = False
        Me.lbTotalMemory.Size = New System.Drawing.Size(141, 18)
        Me.lbTotalMemory.TabIndex = 2
        Me.lbTotalMemory.Text = "Verwalteter Speicher"
        Me.lbTotalMemory.TextOnlyEditable = False
        '
        'dtTimer2
        '
        Me.dtTimer2.Enabled = True
        Me.dtTimer2.Interval = 10000
        '
        'msMain
        '
        Me.msMain.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.msMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuExtras, Me.mnuHelp})
        Me.msMain.Location = New System.Drawing.Point(0, 0)
        Me.msMain.Name = "msMain"
        Me.msMain.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.msMain.Size = New System.Drawing.Size(1003, 24)
        Me.msMain.TabIndex = 0
        Me.msMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 20)
        Me.mnuFile.Text = "&Datei"
        '
        'mnuClose
        '
        Me.mnuClose.Image = CType(resources.GetObject("mnuClose.Image"), System.Drawing.Image)
        Me.mnuClose.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(162, 22)
        Me.mnuClose.Text = "&Beenden"
        '
        'mnuExtras
        '
        Me.mnuExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScreenshot, Me.mnuTextExport})
        Me.mnuExtras.Name = "mnuExtras"
        Me.mnuExtras.Size = New System.Drawing.Size(49, 20)
        Me.mnuExtras.Text = "&Extras"
        '
        'mnuScreenshot
        '
        Me.mnuScreenshot.Name = "mnuScreenshot"
        Me.mnuScreenshot.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuScreenshot.Size = New System.Drawing.Size(204, 22)
        Me.mnuScreenshot.Text = "&Screenshot erstellen"
        '
        'mnuTextExport
        '
        Me.mnuTextExport.Name = "mnuTextExport"
        Me.mnuTextExport.Size = New System.Drawing.Size(204, 22)
        Me.mnuTextExport.Text = "&Textdatei erstellen"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Hilfe"
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = CType(resources.GetObject("mnuAbout.Image"), System.Drawing.Image)
        Me.mnuAbout.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(99, 22)
        Me.mnuAbout.Text = "Über"
        '
        'dtTimer3
        '
        Me.dtTimer3.Enabled = True
        Me.dtTimer3.Interval = 4000
        '
        'dtTimerStart
        '
        Me.dtTimerStart.Enabled = True
        '
        'Systeminfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1003, 689)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.frEnergy)
        Me.Controls.Add(Me.msMain)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.msMain
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Systeminfo"
        Me.Text = "Systeminformation"
        Me.frSysteminfo.ResumeLayout(False)
        Me.frSysteminfo.PerformLayout()
        Me.frNetwork.ResumeLayout(False)
        Me.frNetwork.PerformLayout()
        Me.frEnergy.ResumeLayout(False)
        Me.frEnergy.PerformLayout()
        Me.tbMain.ResumeLayout(False)
        Me.tpGenerally.ResumeLayout(False)
        Me.frMyProgram.ResumeLayout(False)
        Me.frMyProgram.PerformLayout()
        Me.frFrameworks.ResumeLayout(False)
        Me.frFrameworks.PerformLayout()
        Me.frPrograms.ResumeLayout(False)
        Me.frPrograms.PerformLayout()
        Me.tpHardware.ResumeLayout(False)
        Me.frHardware.ResumeLayout(False)
        Me.frHardware.PerformLayout()
        Me.frPorts.ResumeLayout(False)
        Me.frPorts.PerformLayout()
        Me.frCpu.ResumeLayout(False)
        Me.frCpu.PerformLayout()
        Me.tpGraphic.ResumeLayout(False)
        Me.frMonitor.ResumeLayout(False)
        Me.frMonitor.PerformLayout()
        Me.frGpu.ResumeLayout(False)
        Me.frGpu.PerformLayout()
        Me.tpInternet.ResumeLayout(False)
        Me.frNetworkInterface.ResumeLayout(False)
        Me.frNetworkInterface.PerformLayout()
        Me.frNetworkTcp6.ResumeLayout(False)
        Me.frNetworkTcp6.PerformLayout()
        Me.frNetworkTcp4.ResumeLayout(False)
        Me.frNetworkTcp4.PerformLayout()
        Me.frInternet.ResumeLayout(False)
        Me.frInternet.PerformLayout()
        Me.tpPrinter.ResumeLayout(False)
        Me.frPrinterPaperSetting.ResumeLayout(False)
        Me.frPrinterPaperSetting.PerformLayout()
        Me.panPrinterSettingsColor.ResumeLayout(False)
        Me.panPrinterSettingsColor.PerformLayout()
        Me.panPrinterSettingsDublex.ResumeLayout(False)
        Me.panPrinterSettingsDublex.PerformLayout()
        Me.frPrinterSettingsPaper.ResumeLayout(False)
        Me.frPrinterSettingsPaper.PerformLayout()
        Me.frPrinterSettingsMargins.ResumeLayout(False)
        Me.frPrinterSettingsMargins.PerformLayout()
        Me.frPrinterSettingsLandscape.ResumeLayout(False)
        Me.frPrinterSettingsLandscape.PerformLayout()
        Me.frPrintOptions.ResumeLayout(False)
        Me.frPrintOptions.PerformLayout()
        Me.panPrinterColor.ResumeLayout(False)
        Me.panPrinterColor.PerformLayout()
        Me.panPrinterDublex.ResumeLayout(False)
        Me.panPrinterDublex.PerformLayout()
        Me.frPrinterStat.ResumeLayout(False)
        Me.frPrinterStat.PerformLayout()
        Me.frPrinter.ResumeLayout(False)
        Me.frPrinter.PerformLayout()
        Me.tpCulture.ResumeLayout(False)
        Me.frCalendar.ResumeLayout(False)
        Me.frCalendar.PerformLayout()
        Me.frCulture.ResumeLayout(False)
        Me.frCulture.PerformLayout()
        Me.tpDatabase.ResumeLayout(False)
        Me.frDatabaseUser.ResumeLayout(False)
        Me.frDatabaseUser.PerformLayout()
        Me.frDatabase.ResumeLayout(False)
        Me.frActualDatabase.ResumeLayout(False)
        Me.frActualDatabase.PerformLayout()
        Me.tpApplication.ResumeLayout(False)
        Me.frApplication.ResumeLayout(False)
        Me.frApplication.PerformLayout()
        Me.frMemory.ResumeLayout(False)
        Me.frMemory.PerformLayout()
        Me.frGC.ResumeLayout(False)
        Me.frGC.PerformLayout()
        Me.msMain.ResumeLayout(False)
        Me.msMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
