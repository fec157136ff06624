<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportBase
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
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDesign = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddLabel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddField = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddCheckBox = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddRadioButton = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReportInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabaseInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportDbInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExtras = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCsvImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExportData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGroupMembers = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMapping = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsReports = New System.Windows.Forms.ToolStrip()
        Me.lbReports = New System.Windows.Forms.ToolStripLabel()
        Me.coReports = New System.Windows.Forms.ToolStripComboBox()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.frRoot = New Controls1.Frame()
        Me.mnuMain.SuspendLayout()
        Me.tsReports.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuReport, Me.mnuData, Me.mnuExtras})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(784, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Text = "Datenbank öffnen..."
        '
        'mnuNewDatabase
        '
        Me.mnuNewDatabase.Name = "mnuNewDatabase"
        Me.mnuNewDatabase.Text = "Neue Datenbank..."
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Text = "Einstellungen..."
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Text = "Schließen"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuNewDatabase, Me.mnuSettings, Me.mnuSeparator1, Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "Datei"
        '
        'mnuNewReport
        '
        Me.mnuNewReport.Name = "mnuNewReport"
        Me.mnuNewReport.Text = "Neuer Bericht..."
        '
        'mnuDesign
        '
        Me.mnuDesign.Name = "mnuDesign"
        Me.mnuDesign.Text = "Entwurf"
        '
        'mnuAddLabel
        '
        Me.mnuAddLabel.Name = "mnuAddLabel"
        Me.mnuAddLabel.Text = "Bezeichnung einfügen"
        '
        'mnuAddField
        '
        Me.mnuAddField.Name = "mnuAddField"
        Me.mnuAddField.Text = "Datenfeld einfügen"
        '
        'mnuAddCheckBox
        '
        Me.mnuAddCheckBox.Name = "mnuAddCheckBox"
        Me.mnuAddCheckBox.Text = "Kontrollkästchen einfügen"
        '
        'mnuAddRadioButton
        '
        Me.mnuAddRadioButton.Name = "mnuAddRadioButton"
        Me.mnuAddRadioButton.Text = "Optionsfeld einfügen"
        '
        'mnuSaveReport
        '
        Me.mnuSaveReport.Name = "mnuSaveReport"
        Me.mnuSaveReport.Text = "Bericht speichern"
        '
        'mnuReportInfo
        '
        Me.mnuReportInfo.Name = "mnuReportInfo"
        Me.mnuReportInfo.Text = "Info..."
        '
        'mnuDatabaseInfo
        '
        Me.mnuDatabaseInfo.Name = "mnuDatabaseInfo"
        Me.mnuDatabaseInfo.Text = "Datenbankinfo..."
        '
        'mnuExportDbInfo
        '
        Me.mnuExportDbInfo.Name = "mnuExportDbInfo"
        Me.mnuExportDbInfo.Text = "Datenbankübersicht..."
        '
        'mnuReport
        '
        Me.mnuReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewReport, Me.mnuDesign, Me.mnuAddLabel, Me.mnuAddField, Me.mnuAddCheckBox, Me.mnuAddRadioButton, Me.mnuSaveReport, Me.mnuSeparator2, Me.mnuReportInfo, Me.mnuDatabaseInfo, Me.mnuExportDbInfo})
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.Text = "Bericht"
        '
        'mnuNewData
        '
        Me.mnuNewData.Name = "mnuNewData"
        Me.mnuNewData.Text = "Neu"
        '
        'mnuSaveData
        '
        Me.mnuSaveData.Name = "mnuSaveData"
        Me.mnuSaveData.Text = "Speichern"
        '
        'mnuDeleteData
        '
        Me.mnuDeleteData.Name = "mnuDeleteData"
        Me.mnuDeleteData.Text = "Löschen"
        '
        'mnuSearch
        '
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.Text = "Suchen..."
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.Text = "Zurück"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.Text = "Weiter"
        '
        'mnuData
        '
        Me.mnuData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewData, Me.mnuSaveData, Me.mnuDeleteData, Me.mnuSearch, Me.mnuSeparator3, Me.mnuPrevious, Me.mnuNext})
        Me.mnuData.Name = "mnuData"
        Me.mnuData.Text = "Daten"
        '
        'mnuExport
        '
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Text = "Daten exportieren..."
        '
        'mnuCsvImport
        '
        Me.mnuCsvImport.Name = "mnuCsvImport"
        Me.mnuCsvImport.Text = "CSV Import..."
        '
        'mnuExportData
        '
        Me.mnuExportData.Name = "mnuExportData"
        Me.mnuExportData.Text = "Datentransfer..."
        '
        'mnuGroupMembers
        '
        Me.mnuGroupMembers.Name = "mnuGroupMembers"
        Me.mnuGroupMembers.Text = "Gruppen..."
        '
        'mnuMapping
        '
        Me.mnuMapping.Name = "mnuMapping"
        Me.mnuMapping.Text = "Import/Export Zuordnung..."
        '
        'mnuExtras
        '
        Me.mnuExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExport, Me.mnuCsvImport, Me.mnuExportData, Me.mnuGroupMembers, Me.mnuMapping})
        Me.mnuExtras.Name = "mnuExtras"
        Me.mnuExtras.Text = "Extras"
        '
        'tsReports
        '
        Me.tsReports.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbReports, Me.coReports})
        Me.tsReports.Location = New System.Drawing.Point(0, 24)
        Me.tsReports.Name = "tsReports"
        Me.tsReports.Size = New System.Drawing.Size(784, 25)
        Me.tsReports.TabIndex = 1
        '
        'lbReports
        '
        Me.lbReports.Name = "lbReports"
        Me.lbReports.Text = "Bericht:"
        '
        'coReports
        '
        Me.coReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coReports.Name = "coReports"
        Me.coReports.Size = New System.Drawing.Size(250, 25)
        '
        'ssStatus
        '
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbStatus})
        Me.ssStatus.Location = New System.Drawing.Point(0, 539)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(784, 22)
        Me.ssStatus.TabIndex = 3
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Text = ""
        '
        'frRoot
        '
        Me.frRoot.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frRoot.Location = New System.Drawing.Point(0, 49)
        Me.frRoot.Name = "frRoot"
        Me.frRoot.Root = True
        Me.frRoot.Size = New System.Drawing.Size(784, 490)
        Me.frRoot.TabIndex = 2
        Me.frRoot.TabStop = False
        '
        'ReportBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.frRoot)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsReports)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "ReportBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Viewer"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tsReports.ResumeLayout(False)
        Me.tsReports.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDesign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddLabel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddField As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddCheckBox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddRadioButton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuReportInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatabaseInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportDbInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExtras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCsvImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupMembers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMapping As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsReports As System.Windows.Forms.ToolStrip
    Friend WithEvents lbReports As System.Windows.Forms.ToolStripLabel
    Friend WithEvents coReports As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents frRoot As Controls1.Frame
End Class
