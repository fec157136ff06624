<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadAdditionalQuestionsEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadAdditionalQuestionsEdit))
        Me.pbCancel = New Controls1.PushButton()
        Me.tssStatus = New System.Windows.Forms.StatusStrip()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpAdditionalQuestions = New System.Windows.Forms.TabPage()
        Me.tlpMain1 = New System.Windows.Forms.TableLayoutPanel()
        Me.paMain = New System.Windows.Forms.Panel()
        Me.frAna = New Controls1.Frame()
        Me.tblAnaText = New System.Windows.Forms.DataGridView()
        Me.pbDeleteRow = New Controls1.PushButton()
        Me.pbAddRow = New Controls1.PushButton()
        Me.paSub = New System.Windows.Forms.Panel()
        Me.frAnaAuspr = New Controls1.Frame()
        Me.pbRename = New Controls1.PushButton()
        Me.pbAddRow2 = New Controls1.PushButton()
        Me.pbDeleteRow2 = New Controls1.PushButton()
        Me.tblData = New System.Windows.Forms.DataGridView()
        Me.tpAdditionalQuestionsIvdk = New System.Windows.Forms.TabPage()
        Me.tlpMain2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.frAna2 = New Controls1.Frame()
        Me.pbDelete2Row = New Controls1.PushButton()
        Me.pbAdd2Row = New Controls1.PushButton()
        Me.tblAnaText2 = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.frAnaAuspr2 = New Controls1.Frame()
        Me.pbRename2 = New Controls1.PushButton()
        Me.pbAdd2Row2 = New Controls1.PushButton()
        Me.pbDelete2Row2 = New Controls1.PushButton()
        Me.tblData2 = New System.Windows.Forms.DataGridView()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.tssStatus.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tpAdditionalQuestions.SuspendLayout()
        Me.tlpMain1.SuspendLayout()
        Me.paMain.SuspendLayout()
        Me.frAna.SuspendLayout()
        CType(Me.tblAnaText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.paSub.SuspendLayout()
        Me.frAnaAuspr.SuspendLayout()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAdditionalQuestionsIvdk.SuspendLayout()
        Me.tlpMain2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.frAna2.SuspendLayout()
        CType(Me.tblAnaText2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.frAnaAuspr2.SuspendLayout()
        CType(Me.tblData2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.BtDefault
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
        Me.pbCancel.Location = New System.Drawing.Point(813, 592)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 3
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbStatus})
        Me.tssStatus.Location = New System.Drawing.Point(0, 626)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatus.Size = New System.Drawing.Size(915, 22)
        Me.tssStatus.TabIndex = 4
        Me.tssStatus.Text = "StatusStrip1"
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(39, 17)
        Me.lbStatus.Text = "Status"
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcMain.Controls.Add(Me.tpAdditionalQuestions)
        Me.tcMain.Controls.Add(Me.tpAdditionalQuestionsIvdk)
        Me.tcMain.Location = New System.Drawing.Point(0, 3)
        Me.tcMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(915, 582)
        Me.tcMain.TabIndex = 5
        '
        'tpAdditionalQuestions
        '
        Me.tpAdditionalQuestions.Controls.Add(Me.tlpMain1)
        Me.tpAdditionalQuestions.Location = New System.Drawing.Point(4, 24)
        Me.tpAdditionalQuestions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpAdditionalQuestions.Name = "tpAdditionalQuestions"
        Me.tpAdditionalQuestions.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpAdditionalQuestions.Size = New System.Drawing.Size(907, 554)
        Me.tpAdditionalQuestions.TabIndex = 0
        Me.tpAdditionalQuestions.Text = "Klinik-Zusatzfragen"
        Me.tpAdditionalQuestions.UseVisualStyleBackColor = True
        '
        'tlpMain1
        '
        Me.tlpMain1.ColumnCount = 2
        Me.tlpMain1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpMain1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpMain1.Controls.Add(Me.paMain, 0, 0)
        Me.tlpMain1.Controls.Add(Me.paSub, 1, 0)
        Me.tlpMain1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain1.Location = New System.Drawing.Point(4, 3)
        Me.tlpMain1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tlpMain1.Name = "tlpMain1"
        Me.tlpMain1.RowCount = 1
        Me.tlpMain1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain1.Size = New System.Drawing.Size(899, 548)
        Me.tlpMain1.TabIndex = 1
        '
        'paMain
        '
        Me.paMain.Controls.Add(Me.frAna)
        Me.paMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paMain.Location = New System.Drawing.Point(4, 3)
        Me.paMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.paMain.Name = "paMain"
        Me.paMain.Size = New System.Drawing.Size(531, 542)
        Me.paMain.TabIndex = 0
        '
        'frAna
        '
        Me.frAna.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frAna.Controls.Add(Me.tblAnaText)
        Me.frAna.Controls.Add(Me.pbDeleteRow)
        Me.frAna.Controls.Add(Me.pbAddRow)
        Me.frAna.Editable = False
        Me.frAna.FitToGrid = False
        Me.frAna.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAna.FixLanguage = False
        Me.frAna.Glass = False
        Me.frAna.Location = New System.Drawing.Point(4, 7)
        Me.frAna.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAna.Mark = False
        Me.frAna.Name = "frAna"
        Me.frAna.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAna.ReducedEditable = False
        Me.frAna.Root = False
        Me.frAna.Size = New System.Drawing.Size(525, 531)
        Me.frAna.TabIndex = 0
        Me.frAna.TabStop = False
        Me.frAna.Text = "Aktuelle Zusatzfragen"
        Me.frAna.TextOnlyEditable = False
        Me.frAna.TranslateContextMenuOptions = CType(resources.GetObject("frAna.TranslateContextMenuOptions"), System.Collections.Generic.Dictionary(Of Integer, String))
        Me.frAna.TranslateDeleteQuestion = ""
        '
        'tblAnaText
        '
        Me.tblAnaText.AllowUserToAddRows = False
        Me.tblAnaText.AllowUserToResizeColumns = False
        Me.tblAnaText.AllowUserToResizeRows = False
        Me.tblAnaText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblAnaText.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblAnaText.CausesValidation = False
        Me.tblAnaText.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblAnaText.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblAnaText.Location = New System.Drawing.Point(7, 22)
        Me.tblAnaText.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblAnaText.MultiSelect = False
        Me.tblAnaText.Name = "tblAnaText"
        Me.tblAnaText.RowHeadersVisible = False
        Me.tblAnaText.RowHeadersWidth = 30
        Me.tblAnaText.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblAnaText.ShowCellToolTips = False
        Me.tblAnaText.Size = New System.Drawing.Size(511, 432)
        Me.tblAnaText.TabIndex = 3
        '
        'pbDeleteRow
        '
        Me.pbDeleteRow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDeleteRow.AutoEllipsis = True
        Me.pbDeleteRow.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbDeleteRow.Code = Nothing
        Me.pbDeleteRow.Editable = False
        Me.pbDeleteRow.File = Nothing
        Me.pbDeleteRow.FileFilter = Nothing
        Me.pbDeleteRow.FitToGrid = False
        Me.pbDeleteRow.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteRow.FixLanguage = False
        Me.pbDeleteRow.HelpKeyword = Nothing
        Me.pbDeleteRow.HelpNamespace = ""
        Me.pbDeleteRow.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteRow.HelpString = ""
        Me.pbDeleteRow.Location = New System.Drawing.Point(7, 496)
        Me.pbDeleteRow.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDeleteRow.Mark = False
        Me.pbDeleteRow.Name = "pbDeleteRow"
        Me.pbDeleteRow.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbDeleteRow.ReducedEditable = False
        Me.pbDeleteRow.Report = Nothing
        Me.pbDeleteRow.ShowHelp = False
        Me.pbDeleteRow.Size = New System.Drawing.Size(511, 28)
        Me.pbDeleteRow.TabIndex = 2
        Me.pbDeleteRow.Text = "&Frage aktivieren / deaktivieren F7"
        Me.pbDeleteRow.TextOnlyEditable = False
        Me.pbDeleteRow.ToolTipText = ""
        Me.pbDeleteRow.TransparentColor = "#D4D0C8"
        Me.pbDeleteRow.UserdefindPicture = Nothing
        Me.pbDeleteRow.UseVisualStyleBackColor = True
        Me.pbDeleteRow.Valence = 0
        '
        'pbAddRow
        '
        Me.pbAddRow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAddRow.AutoEllipsis = True
        Me.pbAddRow.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbAddRow.Code = Nothing
        Me.pbAddRow.Editable = False
        Me.pbAddRow.File = Nothing
        Me.pbAddRow.FileFilter = Nothing
        Me.pbAddRow.FitToGrid = False
        Me.pbAddRow.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAddRow.FixLanguage = False
        Me.pbAddRow.HelpKeyword = Nothing
        Me.pbAddRow.HelpNamespace = ""
        Me.pbAddRow.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAddRow.HelpString = ""
        Me.pbAddRow.Location = New System.Drawing.Point(7, 461)
        Me.pbAddRow.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbAddRow.Mark = False
        Me.pbAddRow.Name = "pbAddRow"
        Me.pbAddRow.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbAddRow.ReducedEditable = False
        Me.pbAddRow.Report = Nothing
        Me.pbAddRow.ShowHelp = False
        Me.pbAddRow.Size = New System.Drawing.Size(511, 28)
        Me.pbAddRow.TabIndex = 1
        Me.pbAddRow.Text = "Frage &hinzufügen F5"
        Me.pbAddRow.TextOnlyEditable = False
        Me.pbAddRow.ToolTipText = ""
        Me.pbAddRow.TransparentColor = "#D4D0C8"
        Me.pbAddRow.UserdefindPicture = Nothing
        Me.pbAddRow.UseVisualStyleBackColor = True
        Me.pbAddRow.Valence = 0
        '
        'paSub
        '
        Me.paSub.Controls.Add(Me.frAnaAuspr)
        Me.paSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paSub.Location = New System.Drawing.Point(543, 3)
        Me.paSub.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.paSub.Name = "paSub"
        Me.paSub.Size = New System.Drawing.Size(352, 542)
        Me.paSub.TabIndex = 0
        '
        'frAnaAuspr
        '
        Me.frAnaAuspr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frAnaAuspr.Controls.Add(Me.pbRename)
        Me.frAnaAuspr.Controls.Add(Me.pbAddRow2)
        Me.frAnaAuspr.Controls.Add(Me.pbDeleteRow2)
        Me.frAnaAuspr.Controls.Add(Me.tblData)
        Me.frAnaAuspr.Editable = False
        Me.frAnaAuspr.FitToGrid = False
        Me.frAnaAuspr.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAnaAuspr.FixLanguage = False
        Me.frAnaAuspr.Glass = False
        Me.frAnaAuspr.Location = New System.Drawing.Point(4, 7)
        Me.frAnaAuspr.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAnaAuspr.Mark = False
        Me.frAnaAuspr.Name = "frAnaAuspr"
        Me.frAnaAuspr.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAnaAuspr.ReducedEditable = False
        Me.frAnaAuspr.Root = False
        Me.frAnaAuspr.Size = New System.Drawing.Size(345, 531)
        Me.frAnaAuspr.TabIndex = 0
        Me.frAnaAuspr.TabStop = False
        Me.frAnaAuspr.Text = "Zusatzfragenausprägung"
        Me.frAnaAuspr.TextOnlyEditable = False
        Me.frAnaAuspr.TranslateContextMenuOptions = CType(resources.GetObject("frAnaAuspr.TranslateContextMenuOptions"), System.Collections.Generic.Dictionary(Of Integer, String))
        Me.frAnaAuspr.TranslateDeleteQuestion = ""
        '
        'pbRename
        '
        Me.pbRename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRename.AutoEllipsis = True
        Me.pbRename.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbRename.Code = Nothing
        Me.pbRename.Editable = False
        Me.pbRename.Enabled = False
        Me.pbRename.File = Nothing
        Me.pbRename.FileFilter = Nothing
        Me.pbRename.FitToGrid = False
        Me.pbRename.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRename.FixLanguage = False
        Me.pbRename.HelpKeyword = Nothing
        Me.pbRename.HelpNamespace = ""
        Me.pbRename.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRename.HelpString = ""
        Me.pbRename.Location = New System.Drawing.Point(7, 461)
        Me.pbRename.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbRename.Mark = False
        Me.pbRename.Name = "pbRename"
        Me.pbRename.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbRename.ReducedEditable = False
        Me.pbRename.Report = Nothing
        Me.pbRename.ShowHelp = False
        Me.pbRename.Size = New System.Drawing.Size(331, 28)
        Me.pbRename.TabIndex = 2
        Me.pbRename.Text = "Ausprägung &umbenennen"
        Me.pbRename.TextOnlyEditable = False
        Me.pbRename.ToolTipText = ""
        Me.pbRename.TransparentColor = "#D4D0C8"
        Me.pbRename.UserdefindPicture = Nothing
        Me.pbRename.UseVisualStyleBackColor = True
        Me.pbRename.Valence = 0
        '
        'pbAddRow2
        '
        Me.pbAddRow2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAddRow2.AutoEllipsis = True
        Me.pbAddRow2.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbAddRow2.Code = Nothing
        Me.pbAddRow2.Editable = False
        Me.pbAddRow2.File = Nothing
        Me.pbAddRow2.FileFilter = Nothing
        Me.pbAddRow2.FitToGrid = False
        Me.pbAddRow2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAddRow2.FixLanguage = False
        Me.pbAddRow2.HelpKeyword = Nothing
        Me.pbAddRow2.HelpNamespace = ""
        Me.pbAddRow2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAddRow2.HelpString = ""
        Me.pbAddRow2.Location = New System.Drawing.Point(7, 426)
        Me.pbAddRow2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbAddRow2.Mark = False
        Me.pbAddRow2.Name = "pbAddRow2"
        Me.pbAddRow2.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbAddRow2.ReducedEditable = False
        Me.pbAddRow2.Report = Nothing
        Me.pbAddRow2.ShowHelp = False
        Me.pbAddRow2.Size = New System.Drawing.Size(331, 28)
        Me.pbAddRow2.TabIndex = 1
        Me.pbAddRow2.Text = "Aus&prägung hinzufügen F6"
        Me.pbAddRow2.TextOnlyEditable = False
        Me.pbAddRow2.ToolTipText = ""
        Me.pbAddRow2.TransparentColor = "#D4D0C8"
        Me.pbAddRow2.UserdefindPicture = Nothing
        Me.pbAddRow2.UseVisualStyleBackColor = True
        Me.pbAddRow2.Valence = 0
        '
        'pbDeleteRow2
        '
        Me.pbDeleteRow2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDeleteRow2.AutoEllipsis = True
        Me.pbDeleteRow2.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbDeleteRow2.Code = Nothing
        Me.pbDeleteRow2.Editable = False
        Me.pbDeleteRow2.Enabled = False
        Me.pbDeleteRow2.File = Nothing
        Me.pbDeleteRow2.FileFilter = Nothing
        Me.pbDeleteRow2.FitToGrid = False
        Me.pbDeleteRow2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteRow2.FixLanguage = False
        Me.pbDeleteRow2.HelpKeyword = Nothing
        Me.pbDeleteRow2.HelpNamespace = ""
        Me.pbDeleteRow2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteRow2.HelpString = ""
        Me.pbDeleteRow2.Location = New System.Drawing.Point(7, 496)
        Me.pbDeleteRow2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDeleteRow2.Mark = False
        Me.pbDeleteRow2.Name = "pbDeleteRow2"
        Me.pbDeleteRow2.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbDeleteRow2.ReducedEditable = False
        Me.pbDeleteRow2.Report = Nothing
        Me.pbDeleteRow2.ShowHelp = False
        Me.pbDeleteRow2.Size = New System.Drawing.Size(331, 28)
        Me.pbDeleteRow2.TabIndex = 3
        Me.pbDeleteRow2.Text = "Ausprägung &löschen"
        Me.pbDeleteRow2.TextOnlyEditable = False
        Me.pbDeleteRow2.ToolTipText = ""
        Me.pbDeleteRow2.TransparentColor = "#D4D0C8"
        Me.pbDeleteRow2.UserdefindPicture = Nothing
        Me.pbDeleteRow2.UseVisualStyleBackColor = True
        Me.pbDeleteRow2.Valence = 0
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToResizeColumns = False
        Me.tblData.AllowUserToResizeRows = False
        Me.tblData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblData.CausesValidation = False
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblData.Location = New System.Drawing.Point(7, 22)
        Me.tblData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblData.MultiSelect = False
        Me.tblData.Name = "tblData"
        Me.tblData.RowHeadersVisible = False
        Me.tblData.RowHeadersWidth = 30
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.tblData.ShowCellToolTips = False
        Me.tblData.Size = New System.Drawing.Size(331, 397)
        Me.tblData.TabIndex = 0
        '
        'tpAdditionalQuestionsIvdk
        '
        Me.tpAdditionalQuestionsIvdk.Controls.Add(Me.tlpMain2)
        Me.tpAdditionalQuestionsIvdk.Location = New System.Drawing.Point(4, 24)
        Me.tpAdditionalQuestionsIvdk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpAdditionalQuestionsIvdk.Name = "tpAdditionalQuestionsIvdk"
        Me.tpAdditionalQuestionsIvdk.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpAdditionalQuestionsIvdk.Size = New System.Drawing.Size(907, 554)
        Me.tpAdditionalQuestionsIvdk.TabIndex = 1
        Me.tpAdditionalQuestionsIvdk.Text = "IVDK/NORVIVEX-Zusatzfragen"
        Me.tpAdditionalQuestionsIvdk.UseVisualStyleBackColor = True
        '
        'tlpMain2
        '
        Me.tlpMain2.ColumnCount = 2
        Me.tlpMain2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpMain2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpMain2.Controls.Add(Me.Panel1, 0, 0)
        Me.tlpMain2.Controls.Add(Me.Panel2, 1, 0)
        Me.tlpMain2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain2.Location = New System.Drawing.Point(4, 3)
        Me.tlpMain2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tlpMain2.Name = "tlpMain2"
        Me.tlpMain2.RowCount = 1
        Me.tlpMain2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain2.Size = New System.Drawing.Size(899, 548)
        Me.tlpMain2.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.frAna2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 3)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(531, 542)
        Me.Panel1.TabIndex = 0
        '
        'frAna2
        '
        Me.frAna2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frAna2.Controls.Add(Me.pbDelete2Row)
        Me.frAna2.Controls.Add(Me.pbAdd2Row)
        Me.frAna2.Controls.Add(Me.tblAnaText2)
        Me.frAna2.Editable = False
        Me.frAna2.FitToGrid = False
        Me.frAna2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAna2.FixLanguage = False
        Me.frAna2.Glass = False
        Me.frAna2.Location = New System.Drawing.Point(4, 7)
        Me.frAna2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAna2.Mark = False
        Me.frAna2.Name = "frAna2"
        Me.frAna2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAna2.ReducedEditable = False
        Me.frAna2.Root = False
        Me.frAna2.Size = New System.Drawing.Size(525, 531)
        Me.frAna2.TabIndex = 0
        Me.frAna2.TabStop = False
        Me.frAna2.Text = "Aktuelle Zusatzfragen"
        Me.frAna2.TextOnlyEditable = False
        Me.frAna2.TranslateContextMenuOptions = CType(resources.GetObject("frAna2.TranslateContextMenuOptions"), System.Collections.Generic.Dictionary(Of Integer, String))
        Me.frAna2.TranslateDeleteQuestion = ""
        '
        'pbDelete2Row
        '
        Me.pbDelete2Row.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDelete2Row.AutoEllipsis = True
        Me.pbDelete2Row.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbDelete2Row.Code = Nothing
        Me.pbDelete2Row.Editable = False
        Me.pbDelete2Row.File = Nothing
        Me.pbDelete2Row.FileFilter = Nothing
        Me.pbDelete2Row.FitToGrid = False
        Me.pbDelete2Row.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDelete2Row.FixLanguage = False
        Me.pbDelete2Row.HelpKeyword = Nothing
        Me.pbDelete2Row.HelpNamespace = ""
        Me.pbDelete2Row.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDelete2Row.HelpString = ""
        Me.pbDelete2Row.Location = New System.Drawing.Point(7, 496)
        Me.pbDelete2Row.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDelete2Row.Mark = False
        Me.pbDelete2Row.Name = "pbDelete2Row"
        Me.pbDelete2Row.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbDelete2Row.ReducedEditable = False
        Me.pbDelete2Row.Report = Nothing
        Me.pbDelete2Row.ShowHelp = False
        Me.pbDelete2Row.Size = New System.Drawing.Size(511, 28)
        Me.pbDelete2Row.TabIndex = 2
        Me.pbDelete2Row.Text = "&Frage aktivieren / deaktivieren F7"
        Me.pbDelete2Row.TextOnlyEditable = False
        Me.pbDelete2Row.ToolTipText = ""
        Me.pbDelete2Row.TransparentColor = "#D4D0C8"
        Me.pbDelete2Row.UserdefindPicture = Nothing
        Me.pbDelete2Row.UseVisualStyleBackColor = True
        Me.pbDelete2Row.Valence = 0
        '
        'pbAdd2Row
        '
        Me.pbAdd2Row.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAdd2Row.AutoEllipsis = True
        Me.pbAdd2Row.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbAdd2Row.Code = Nothing
        Me.pbAdd2Row.Editable = False
        Me.pbAdd2Row.File = Nothing
        Me.pbAdd2Row.FileFilter = Nothing
        Me.pbAdd2Row.FitToGrid = False
        Me.pbAdd2Row.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAdd2Row.FixLanguage = False
        Me.pbAdd2Row.HelpKeyword = Nothing
        Me.pbAdd2Row.HelpNamespace = ""
        Me.pbAdd2Row.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAdd2Row.HelpString = ""
        Me.pbAdd2Row.Location = New System.Drawing.Point(7, 461)
        Me.pbAdd2Row.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbAdd2Row.Mark = False
        Me.pbAdd2Row.Name = "pbAdd2Row"
        Me.pbAdd2Row.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbAdd2Row.ReducedEditable = False
        Me.pbAdd2Row.Report = Nothing
        Me.pbAdd2Row.ShowHelp = False
        Me.pbAdd2Row.Size = New System.Drawing.Size(511, 28)
        Me.pbAdd2Row.TabIndex = 1
        Me.pbAdd2Row.Text = "Frage &hinzufügen F5"
        Me.pbAdd2Row.TextOnlyEditable = False
        Me.pbAdd2Row.ToolTipText = ""
        Me.pbAdd2Row.TransparentColor = "#D4D0C8"
        Me.pbAdd2Row.UserdefindPicture = Nothing
        Me.pbAdd2Row.UseVisualStyleBackColor = True
        Me.pbAdd2Row.Valence = 0
        '
        'tblAnaText2
        '
        Me.tblAnaText2.AllowUserToAddRows = False
        Me.tblAnaText2.AllowUserToResizeColumns = False
        Me.tblAnaText2.AllowUserToResizeRows = False
        Me.tblAnaText2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblAnaText2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblAnaText2.CausesValidation = False
        Me.tblAnaText2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblAnaText2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblAnaText2.Location = New System.Drawing.Point(7, 22)
        Me.tblAnaText2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblAnaText2.MultiSelect = False
        Me.tblAnaText2.Name = "tblAnaText2"
        Me.tblAnaText2.RowHeadersVisible = False
        Me.tblAnaText2.RowHeadersWidth = 30
        Me.tblAnaText2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblAnaText2.ShowCellToolTips = False
        Me.tblAnaText2.Size = New System.Drawing.Size(511, 432)
        Me.tblAnaText2.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.frAnaAuspr2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(543, 3)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(352, 542)
        Me.Panel2.TabIndex = 0
        '
        'frAnaAuspr2
        '
        Me.frAnaAuspr2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frAnaAuspr2.Controls.Add(Me.pbRename2)
        Me.frAnaAuspr2.Controls.Add(Me.pbAdd2Row2)
        Me.frAnaAuspr2.Controls.Add(Me.pbDelete2Row2)
        Me.frAnaAuspr2.Controls.Add(Me.tblData2)
        Me.frAnaAuspr2.Editable = False
        Me.frAnaAuspr2.FitToGrid = False
        Me.frAnaAuspr2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAnaAuspr2.FixLanguage = False
        Me.frAnaAuspr2.Glass = False
        Me.frAnaAuspr2.Location = New System.Drawing.Point(4, 7)
        Me.frAnaAuspr2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAnaAuspr2.Mark = False
        Me.frAnaAuspr2.Name = "frAnaAuspr2"
        Me.frAnaAuspr2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAnaAuspr2.ReducedEditable = False
        Me.frAnaAuspr2.Root = False
        Me.frAnaAuspr2.Size = New System.Drawing.Size(345, 531)
        Me.frAnaAuspr2.TabIndex = 0
        Me.frAnaAuspr2.TabStop = False
        Me.frAnaAuspr2.Text = "Zusatzfragenausprägung"
        Me.frAnaAuspr2.TextOnlyEditable = False
        Me.frAnaAuspr2.TranslateContextMenuOptions = CType(resources.GetObject("frAnaAuspr2.TranslateContextMenuOptions"), System.Collections.Generic.Dictionary(Of Integer, String))
        Me.frAnaAuspr2.TranslateDeleteQuestion = ""
        '
        'pbRename2
        '
        Me.pbRename2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRename2.AutoEllipsis = True
        Me.pbRename2.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbRename2.Code = Nothing
        Me.pbRename2.Editable = False
        Me.pbRename2.Enabled = False
        Me.pbRename2.File = Nothing
        Me.pbRename2.FileFilter = Nothing
        Me.pbRename2.FitToGrid = False
        Me.pbRename2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRename2.FixLanguage = False
        Me.pbRename2.HelpKeyword = Nothing
        Me.pbRename2.HelpNamespace = ""
        Me.pbRename2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRename2.HelpString = ""
        Me.pbRename2.Location = New System.Drawing.Point(7, 461)
        Me.pbRename2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbRename2.Mark = False
        Me.pbRename2.Name = "pbRename2"
        Me.pbRename2.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbRename2.ReducedEditable = False
        Me.pbRename2.Report = Nothing
        Me.pbRename2.ShowHelp = False
        Me.pbRename2.Size = New System.Drawing.Size(331, 28)
        Me.pbRename2.TabIndex = 2
        Me.pbRename2.Text = "Ausprägung &umbenennen"
        Me.pbRename2.TextOnlyEditable = False
        Me.pbRename2.ToolTipText = ""
        Me.pbRename2.TransparentColor = "#D4D0C8"
        Me.pbRename2.UserdefindPicture = Nothing
        Me.pbRename2.UseVisualStyleBackColor = True
        Me.pbRename2.Valence = 0
        '
        'pbAdd2Row2
        '
        Me.pbAdd2Row2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAdd2Row2.AutoEllipsis = True
        Me.pbAdd2Row2.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbAdd2Row2.Code = Nothing
        Me.pbAdd2Row2.Editable = False
        Me.pbAdd2Row2.File = Nothing
        Me.pbAdd2Row2.FileFilter = Nothing
        Me.pbAdd2Row2.FitToGrid = False
        Me.pbAdd2Row2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAdd2Row2.FixLanguage = False
        Me.pbAdd2Row2.HelpKeyword = Nothing
        Me.pbAdd2Row2.HelpNamespace = ""
        Me.pbAdd2Row2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAdd2Row2.HelpString = ""
        Me.pbAdd2Row2.Location = New System.Drawing.Point(7, 426)
        Me.pbAdd2Row2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbAdd2Row2.Mark = False
        Me.pbAdd2Row2.Name = "pbAdd2Row2"
        Me.pbAdd2Row2.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbAdd2Row2.ReducedEditable = False
        Me.pbAdd2Row2.Report = Nothing
        Me.pbAdd2Row2.ShowHelp = False
        Me.pbAdd2Row2.Size = New System.Drawing.Size(331, 28)
        Me.pbAdd2Row2.TabIndex = 1
        Me.pbAdd2Row2.Text = "Aus&prägung hinzufügen F6"
        Me.pbAdd2Row2.TextOnlyEditable = False
        Me.pbAdd2Row2.ToolTipText = ""
        Me.pbAdd2Row2.TransparentColor = "#D4D0C8"
        Me.pbAdd2Row2.UserdefindPicture = Nothing
        Me.pbAdd2Row2.UseVisualStyleBackColor = True
        Me.pbAdd2Row2.Valence = 0
        '
        'pbDelete2Row2
        '
        Me.pbDelete2Row2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDelete2Row2.AutoEllipsis = True
        Me.pbDelete2Row2.ButtonType = Controls1.PushButton.eButtonType.BtDefault
        Me.pbDelete2Row2.Code = Nothing
        Me.pbDelete2Row2.Editable = False
        Me.pbDelete2Row2.Enabled = False
        Me.pbDelete2Row2.File = Nothing
        Me.pbDelete2Row2.FileFilter = Nothing
        Me.pbDelete2Row2.FitToGrid = False
        Me.pbDelete2Row2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDelete2Row2.FixLanguage = False
        Me.pbDelete2Row2.HelpKeyword = Nothing
        Me.pbDelete2Row2.HelpNamespace = ""
        Me.pbDelete2Row2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDelete2Row2.HelpString = ""
        Me.pbDelete2Row2.Location = New System.Drawing.Point(7, 496)
        Me.pbDelete2Row2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDelete2Row2.Mark = False
        Me.pbDelete2Row2.Name = "pbDelete2Row2"
        Me.pbDelete2Row2.Picture = Controls1.PushButton.ePicture.PbDefault
        Me.pbDelete2Row2.ReducedEditable = False
        Me.pbDelete2Row2.Report = Nothing
        Me.pbDelete2Row2.ShowHelp = False
        Me.pbDelete2Row2.Size = New System.Drawing.Size(331, 28)
        Me.pbDelete2Row2.TabIndex = 3
        Me.pbDelete2Row2.Text = "Ausprägung &löschen"
        Me.pbDelete2Row2.TextOnlyEditable = False
        Me.pbDelete2Row2.ToolTipText = ""
        Me.pbDelete2Row2.TransparentColor = "#D4D0C8"
        Me.pbDelete2Row2.UserdefindPicture = Nothing
        Me.pbDelete2Row2.UseVisualStyleBackColor = True
        Me.pbDelete2Row2.Valence = 0
        '
        'tblData2
        '
        Me.tblData2.AllowUserToAddRows = False
        Me.tblData2.AllowUserToResizeColumns = False
        Me.tblData2.AllowUserToResizeRows = False
        Me.tblData2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblData2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblData2.CausesValidation = False
        Me.tblData2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblData2.Location = New System.Drawing.Point(7, 22)
        Me.tblData2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblData2.MultiSelect = False
        Me.tblData2.Name = "tblData2"
        Me.tblData2.RowHeadersVisible = False
        Me.tblData2.RowHeadersWidth = 30
        Me.tblData2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.tblData2.ShowCellToolTips = False
        Me.tblData2.Size = New System.Drawing.Size(331, 397)
        Me.tblData2.TabIndex = 0
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadAdditionalQuestionsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 648)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.pbCancel)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(931, 686)
        Me.Name = "WadAdditionalQuestionsEdit"
        Me.Text = "Zusatzfragenverwaltung"
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.tcMain.ResumeLayout(False)
        Me.tpAdditionalQuestions.ResumeLayout(False)
        Me.tlpMain1.ResumeLayout(False)
        Me.paMain.ResumeLayout(False)
        Me.frAna.ResumeLayout(False)
        CType(Me.tblAnaText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.paSub.ResumeLayout(False)
        Me.frAnaAuspr.ResumeLayout(False)
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAdditionalQuestionsIvdk.ResumeLayout(False)
        Me.tlpMain2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.frAna2.ResumeLayout(False)
        CType(Me.tblAnaText2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.frAnaAuspr2.ResumeLayout(False)
        CType(Me.tblData2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents tssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpAdditionalQuestions As System.Windows.Forms.TabPage
    Friend WithEvents tpAdditionalQuestionsIvdk As System.Windows.Forms.TabPage
    Friend WithEvents tlpMain1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents paMain As System.Windows.Forms.Panel
    Friend WithEvents frAna As Controls1.Frame
    Friend WithEvents pbDeleteRow As Controls1.PushButton
    Friend WithEvents pbAddRow As Controls1.PushButton
    Friend WithEvents paSub As System.Windows.Forms.Panel
    Friend WithEvents frAnaAuspr As Controls1.Frame
    Friend WithEvents pbAddRow2 As Controls1.PushButton
    Friend WithEvents pbDeleteRow2 As Controls1.PushButton
    Friend WithEvents tblData As System.Windows.Forms.DataGridView
    Friend WithEvents tlpMain2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents frAna2 As Controls1.Frame
    Friend WithEvents pbDelete2Row As Controls1.PushButton
    Friend WithEvents pbAdd2Row As Controls1.PushButton
    Friend WithEvents tblAnaText2 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents frAnaAuspr2 As Controls1.Frame
    Friend WithEvents pbAdd2Row2 As Controls1.PushButton
    Friend WithEvents pbDelete2Row2 As Controls1.PushButton
    Friend WithEvents tblData2 As System.Windows.Forms.DataGridView
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents tblAnaText As System.Windows.Forms.DataGridView
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pbRename As Controls1.PushButton
    Friend WithEvents pbRename2 As Controls1.PushButton

End Class
