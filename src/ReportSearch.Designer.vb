<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportSearch))
        Me.frOptions = New Controls1.Frame
        Me.pbSearch = New Controls1.PushButton
        Me.dfSearch = New Controls1.DataField
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.Frame1 = New Controls1.Frame
        Me.nuActual = New Controls1.NumericUpDown
        Me.pbMin = New Controls1.PushButton
        Me.pbRight = New Controls1.PushButton
        Me.pbLeft = New Controls1.PushButton
        Me.pbMax = New Controls1.PushButton
        Me.Frame2 = New Controls1.Frame
        Me.rbFulltext = New Controls1.RadioButton
        Me.rbAnd = New Controls1.RadioButton
        Me.rbOr = New Controls1.RadioButton
        Me.frFieldname = New Controls1.Frame
        Me.coFieldname = New Controls1.ComboBox
        Me.frRelationalOperator = New Controls1.Frame
        Me.rbOperatorNotEqual = New Controls1.RadioButton
        Me.rbOperatorSmaler = New Controls1.RadioButton
        Me.rbOperatorGreater = New Controls1.RadioButton
        Me.rbOperatorNon = New Controls1.RadioButton
        Me.mnuStatus = New System.Windows.Forms.MenuStrip
        Me.mnuMain1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTopMost = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLongValueSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.frFromTo = New Controls1.Frame
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.lbFromTo = New Controls1.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.frOptions.SuspendLayout()
        Me.tssStatusStrip.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.nuActual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.frFieldname.SuspendLayout()
        Me.frRelationalOperator.SuspendLayout()
        Me.mnuStatus.SuspendLayout()
        Me.frFromTo.SuspendLayout()
        Me.SuspendLayout()
        '
        'frOptions
        '
        Me.frOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frOptions.Controls.Add(Me.pbSearch)
        Me.frOptions.Controls.Add(Me.dfSearch)
        Me.frOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.frOptions.Editable = False
        Me.frOptions.FitToGrid = False
        Me.frOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frOptions.FixLanguage = False
        Me.frOptions.Glass = False
        Me.frOptions.Location = New System.Drawing.Point(12, 27)
        Me.frOptions.Mark = False
        Me.frOptions.Name = "frOptions"
        Me.frOptions.ReducedEditable = False
        Me.frOptions.Root = False
        Me.frOptions.Size = New System.Drawing.Size(226, 53)
        Me.frOptions.TabIndex = 0
        Me.frOptions.TabStop = False
        Me.frOptions.Text = "Suchbegriff"
        Me.frOptions.TextOnlyEditable = False
        Me.frOptions.TranslateDeleteQuestion = ""
        '
        'pbSearch
        '
        Me.pbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSearch.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbSearch.Code = Nothing
        Me.pbSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSearch.Editable = False
        Me.pbSearch.File = Nothing
        Me.pbSearch.FileFilter = Nothing
        Me.pbSearch.FitToGrid = False
        Me.pbSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSearch.FixLanguage = False
        Me.pbSearch.HelpKeyword = Nothing
        Me.pbSearch.HelpNamespace = Nothing
        Me.pbSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSearch.HelpString = Nothing
        Me.pbSearch.Image = CType(resources.GetObject("pbSearch.Image"), System.Drawing.Image)
        Me.pbSearch.Location = New System.Drawing.Point(174, 16)
        Me.pbSearch.Mark = False
        Me.pbSearch.Name = "pbSearch"
        Me.pbSearch.Picture = Controls1.PushButton.ePicture.Ueberpruefen
        Me.pbSearch.ReducedEditable = False
        Me.pbSearch.Report = Nothing
        Me.pbSearch.ShowHelp = False
        Me.pbSearch.Size = New System.Drawing.Size(24, 24)
        Me.pbSearch.TabIndex = 1
        Me.pbSearch.TextOnlyEditable = False
        Me.pbSearch.ToolTipText = "Datensatz Suchen"
        Me.pbSearch.TransparentColor = "#D4D0C8"
        Me.pbSearch.UserdefindPicture = Nothing
        Me.pbSearch.UseVisualStyleBackColor = False
        Me.pbSearch.Valence = Controls1.PushButton.eValence.Standard
        '
        'dfSearch
        '
        Me.dfSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSearch.AutoTime = False
        Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
        Me.dfSearch.Code = Nothing
        Me.dfSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfSearch.Editable = False
        Me.dfSearch.ErrorProvider = True
        Me.dfSearch.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfSearch.FitToGrid = False
        Me.dfSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSearch.FixLanguage = False
        Me.dfSearch.Format = ""
        Me.dfSearch.HelpKeyword = Nothing
        Me.dfSearch.HelpNamespace = Nothing
        Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSearch.HelpString = Nothing
        Me.dfSearch.Location = New System.Drawing.Point(24, 19)
        Me.dfSearch.Mark = False
        Me.dfSearch.Mask = ""
        Me.dfSearch.MaxValue = 0
        Me.dfSearch.MinValue = 0
        Me.dfSearch.Name = "dfSearch"
        Me.dfSearch.OldName = ""
        Me.dfSearch.PrimaryKey = False
        Me.dfSearch.PrimaryKeyIndex = 0
        Me.dfSearch.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSearch.ReadOnlyField = False
        Me.dfSearch.ReducedEditable = False
        Me.dfSearch.ShowHelp = False
        Me.dfSearch.Size = New System.Drawing.Size(144, 20)
        Me.dfSearch.SubMask = ""
        Me.dfSearch.TabIndex = 0
        Me.dfSearch.TextOnlyEditable = False
        Me.dfSearch.ToolTipText = ""
        Me.dfSearch.Valence = Controls1.DataField.eValence.Standard
        Me.dfSearch.Value = ""
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbStatus})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 379)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Size = New System.Drawing.Size(250, 22)
        Me.tssStatusStrip.TabIndex = 6
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(140, 17)
        Me.lbStatus.Text = "Gefundene Datensätze : 0"
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.Controls.Add(Me.nuActual)
        Me.Frame1.Controls.Add(Me.pbMin)
        Me.Frame1.Controls.Add(Me.pbRight)
        Me.Frame1.Controls.Add(Me.pbLeft)
        Me.Frame1.Controls.Add(Me.pbMax)
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.Editable = False
        Me.Frame1.FitToGrid = False
        Me.Frame1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Frame1.FixLanguage = False
        Me.Frame1.Glass = False
        Me.Frame1.Location = New System.Drawing.Point(12, 322)
        Me.Frame1.Mark = False
        Me.Frame1.Name = "Frame1"
        Me.Frame1.ReducedEditable = False
        Me.Frame1.Root = False
        Me.Frame1.Size = New System.Drawing.Size(226, 53)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Auswahl Datensätze"
        Me.Frame1.TextOnlyEditable = False
        Me.Frame1.TranslateDeleteQuestion = ""
        '
        'nuActual
        '
        Me.nuActual.Code = Nothing
        Me.nuActual.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuActual.Editable = False
        Me.nuActual.FitToGrid = False
        Me.nuActual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuActual.FixLanguage = False
        Me.nuActual.HelpKeyword = Nothing
        Me.nuActual.HelpNamespace = Nothing
        Me.nuActual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuActual.HelpString = Nothing
        Me.nuActual.LanguageBox = False
        Me.nuActual.Location = New System.Drawing.Point(85, 19)
        Me.nuActual.Mark = False
        Me.nuActual.Name = "nuActual"
        Me.nuActual.OldName = ""
        Me.nuActual.ReducedEditable = False
        Me.nuActual.SelectedText = ""
        Me.nuActual.SelectionLength = 0
        Me.nuActual.SelectionStart = 0
        Me.nuActual.ShowHelp = False
        Me.nuActual.Size = New System.Drawing.Size(56, 20)
        Me.nuActual.TabIndex = 2
        Me.nuActual.TextOnlyEditable = False
        Me.nuActual.ToolTipText = ""
        '
        'pbMin
        '
        Me.pbMin.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbMin.Code = Nothing
        Me.pbMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbMin.Editable = False
        Me.pbMin.File = Nothing
        Me.pbMin.FileFilter = Nothing
        Me.pbMin.FitToGrid = False
        Me.pbMin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMin.FixLanguage = False
        Me.pbMin.HelpKeyword = Nothing
        Me.pbMin.HelpNamespace = Nothing
        Me.pbMin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMin.HelpString = Nothing
        Me.pbMin.Image = CType(resources.GetObject("pbMin.Image"), System.Drawing.Image)
        Me.pbMin.Location = New System.Drawing.Point(24, 17)
        Me.pbMin.Mark = False
        Me.pbMin.Name = "pbMin"
        Me.pbMin.Picture = Controls1.PushButton.ePicture.Reset
        Me.pbMin.ReducedEditable = False
        Me.pbMin.Report = Nothing
        Me.pbMin.ShowHelp = False
        Me.pbMin.Size = New System.Drawing.Size(24, 24)
        Me.pbMin.TabIndex = 0
        Me.pbMin.TextOnlyEditable = False
        Me.pbMin.ToolTipText = "Erster Datensatz"
        Me.pbMin.TransparentColor = "#D4D0C8"
        Me.pbMin.UserdefindPicture = Nothing
        Me.pbMin.UseVisualStyleBackColor = False
        Me.pbMin.Valence = Controls1.PushButton.eValence.Standard
        '
        'pbRight
        '
        Me.pbRight.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbRight.Code = Nothing
        Me.pbRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbRight.Editable = False
        Me.pbRight.File = Nothing
        Me.pbRight.FileFilter = Nothing
        Me.pbRight.FitToGrid = False
        Me.pbRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRight.FixLanguage = False
        Me.pbRight.HelpKeyword = Nothing
        Me.pbRight.HelpNamespace = Nothing
        Me.pbRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRight.HelpString = Nothing
        Me.pbRight.Image = CType(resources.GetObject("pbRight.Image"), System.Drawing.Image)
        Me.pbRight.Location = New System.Drawing.Point(147, 17)
        Me.pbRight.Mark = False
        Me.pbRight.Name = "pbRight"
        Me.pbRight.Picture = Controls1.PushButton.ePicture.Forward
        Me.pbRight.ReducedEditable = False
        Me.pbRight.Report = Nothing
        Me.pbRight.ShowHelp = False
        Me.pbRight.Size = New System.Drawing.Size(24, 24)
        Me.pbRight.TabIndex = 3
        Me.pbRight.TextOnlyEditable = False
        Me.pbRight.ToolTipText = "Nächster Datensatz"
        Me.pbRight.TransparentColor = "#D4D0C8"
        Me.pbRight.UserdefindPicture = Nothing
        Me.pbRight.UseVisualStyleBackColor = False
        Me.pbRight.Valence = Controls1.PushButton.eValence.Standard
        '
        'pbLeft
        '
        Me.pbLeft.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbLeft.Code = Nothing
        Me.pbLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbLeft.Editable = False
        Me.pbLeft.File = Nothing
        Me.pbLeft.FileFilter = Nothing
        Me.pbLeft.FitToGrid = False
        Me.pbLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbLeft.FixLanguage = False
        Me.pbLeft.HelpKeyword = Nothing
        Me.pbLeft.HelpNamespace = Nothing
        Me.pbLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLeft.HelpString = Nothing
        Me.pbLeft.Image = CType(resources.GetObject("pbLeft.Image"), System.Drawing.Image)
        Me.pbLeft.Location = New System.Drawing.Point(54, 17)
        Me.pbLeft.Mark = False
        Me.pbLeft.Name = "pbLeft"
        Me.pbLeft.Picture = Controls1.PushButton.ePicture.Back
        Me.pbLeft.ReducedEditable = False
        Me.pbLeft.Report = Nothing
        Me.pbLeft.ShowHelp = False
        Me.pbLeft.Size = New System.Drawing.Size(24, 24)
        Me.pbLeft.TabIndex = 1
        Me.pbLeft.TextOnlyEditable = False
        Me.pbLeft.ToolTipText = "Vorhergehender Datensatz"
        Me.pbLeft.TransparentColor = "#D4D0C8"
        Me.pbLeft.UserdefindPicture = Nothing
        Me.pbLeft.UseVisualStyleBackColor = False
        Me.pbLeft.Valence = Controls1.PushButton.eValence.Standard
        '
        'pbMax
        '
        Me.pbMax.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbMax.Code = Nothing
        Me.pbMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbMax.Editable = False
        Me.pbMax.File = Nothing
        Me.pbMax.FileFilter = Nothing
        Me.pbMax.FitToGrid = False
        Me.pbMax.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMax.FixLanguage = False
        Me.pbMax.HelpKeyword = Nothing
        Me.pbMax.HelpNamespace = Nothing
        Me.pbMax.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMax.HelpString = Nothing
        Me.pbMax.Image = CType(resources.GetObject("pbMax.Image"), System.Drawing.Image)
        Me.pbMax.Location = New System.Drawing.Point(177, 17)
        Me.pbMax.Mark = False
        Me.pbMax.Name = "pbMax"
        Me.pbMax.Picture = Controls1.PushButton.ePicture.Ende
        Me.pbMax.ReducedEditable = False
        Me.pbMax.Report = Nothing
        Me.pbMax.ShowHelp = False
        Me.pbMax.Size = New System.Drawing.Size(24, 24)
        Me.pbMax.TabIndex = 4
        Me.pbMax.TextOnlyEditable = False
        Me.pbMax.ToolTipText = "Letzter Datensatz"
        Me.pbMax.TransparentColor = "#D4D0C8"
        Me.pbMax.UserdefindPicture = Nothing
        Me.pbMax.UseVisualStyleBackColor = False
        Me.pbMax.Valence = Controls1.PushButton.eValence.Standard
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.Controls.Add(Me.rbFulltext)
        Me.Frame2.Controls.Add(Me.rbAnd)
        Me.Frame2.Controls.Add(Me.rbOr)
        Me.Frame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame2.Editable = False
        Me.Frame2.FitToGrid = False
        Me.Frame2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Frame2.FixLanguage = False
        Me.Frame2.Glass = False
        Me.Frame2.Location = New System.Drawing.Point(12, 86)
        Me.Frame2.Mark = False
        Me.Frame2.Name = "Frame2"
        Me.Frame2.ReducedEditable = False
        Me.Frame2.Root = False
        Me.Frame2.Size = New System.Drawing.Size(226, 53)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Wortverknüpfung"
        Me.Frame2.TextOnlyEditable = False
        Me.Frame2.TranslateDeleteQuestion = ""
        '
        'rbFulltext
        '
        Me.rbFulltext.AutoSize = True
        Me.rbFulltext.Code = Nothing
        Me.rbFulltext.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbFulltext.Editable = False
        Me.rbFulltext.FitToGrid = False
        Me.rbFulltext.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbFulltext.FixLanguage = False
        Me.rbFulltext.Glass = False
        Me.rbFulltext.GroupName = Nothing
        Me.rbFulltext.HelpKeyword = Nothing
        Me.rbFulltext.HelpNamespace = Nothing
        Me.rbFulltext.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbFulltext.HelpString = Nothing
        Me.rbFulltext.Location = New System.Drawing.Point(126, 19)
        Me.rbFulltext.Mark = False
        Me.rbFulltext.Name = "rbFulltext"
        Me.rbFulltext.OldName = ""
        Me.rbFulltext.ReducedEditable = False
        Me.rbFulltext.ShowHelp = False
        Me.rbFulltext.Size = New System.Drawing.Size(94, 17)
        Me.rbFulltext.TabIndex = 2
        Me.rbFulltext.Text = "keine (Volltext)"
        Me.rbFulltext.TextOnlyEditable = False
        Me.rbFulltext.ToolTipText = ""
        Me.rbFulltext.UseVisualStyleBackColor = False
        Me.rbFulltext.Valence = Controls1.RadioButton.eValence.Standard
        '
        'rbAnd
        '
        Me.rbAnd.AutoSize = True
        Me.rbAnd.Code = Nothing
        Me.rbAnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbAnd.Editable = False
        Me.rbAnd.FitToGrid = False
        Me.rbAnd.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbAnd.FixLanguage = False
        Me.rbAnd.Glass = False
        Me.rbAnd.GroupName = Nothing
        Me.rbAnd.HelpKeyword = Nothing
        Me.rbAnd.HelpNamespace = Nothing
        Me.rbAnd.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbAnd.HelpString = Nothing
        Me.rbAnd.Location = New System.Drawing.Point(76, 19)
        Me.rbAnd.Mark = False
        Me.rbAnd.Name = "rbAnd"
        Me.rbAnd.OldName = ""
        Me.rbAnd.ReducedEditable = False
        Me.rbAnd.ShowHelp = False
        Me.rbAnd.Size = New System.Drawing.Size(43, 17)
        Me.rbAnd.TabIndex = 1
        Me.rbAnd.Text = "und"
        Me.rbAnd.TextOnlyEditable = False
        Me.rbAnd.ToolTipText = ""
        Me.rbAnd.UseVisualStyleBackColor = False
        Me.rbAnd.Valence = Controls1.RadioButton.eValence.Standard
        '
        'rbOr
        '
        Me.rbOr.AutoSize = True
        Me.rbOr.Checked = True
        Me.rbOr.Code = Nothing
        Me.rbOr.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbOr.Editable = False
        Me.rbOr.FitToGrid = False
        Me.rbOr.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbOr.FixLanguage = False
        Me.rbOr.Glass = False
        Me.rbOr.GroupName = Nothing
        Me.rbOr.HelpKeyword = Nothing
        Me.rbOr.HelpNamespace = Nothing
        Me.rbOr.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbOr.HelpString = Nothing
        Me.rbOr.Location = New System.Drawing.Point(24, 19)
        Me.rbOr.Mark = False
        Me.rbOr.Name = "rbOr"
        Me.rbOr.OldName = ""
        Me.rbOr.ReducedEditable = False
        Me.rbOr.ShowHelp = False
        Me.rbOr.Size = New System.Drawing.Size(46, 17)
        Me.rbOr.TabIndex = 0
        Me.rbOr.TabStop = True
        Me.rbOr.Text = "oder"
        Me.rbOr.TextOnlyEditable = False
        Me.rbOr.ToolTipText = ""
        Me.rbOr.UseVisualStyleBackColor = False
        Me.rbOr.Valence = Controls1.RadioButton.eValence.Standard
        '
        'frFieldname
        '
        Me.frFieldname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frFieldname.Controls.Add(Me.coFieldname)
        Me.frFieldname.Cursor = System.Windows.Forms.Cursors.Default
        Me.frFieldname.Editable = False
        Me.frFieldname.FitToGrid = False
        Me.frFieldname.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frFieldname.FixLanguage = False
        Me.frFieldname.Glass = False
        Me.frFieldname.Location = New System.Drawing.Point(12, 145)
        Me.frFieldname.Mark = False
        Me.frFieldname.Name = "frFieldname"
        Me.frFieldname.ReducedEditable = False
        Me.frFieldname.Root = False
        Me.frFieldname.Size = New System.Drawing.Size(226, 53)
        Me.frFieldname.TabIndex = 2
        Me.frFieldname.TabStop = False
        Me.frFieldname.Text = "Suche über Feldname (Optional)"
        Me.frFieldname.TextOnlyEditable = False
        Me.frFieldname.TranslateDeleteQuestion = ""
        '
        'coFieldname
        '
        Me.coFieldname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coFieldname.AutoCompleteInList = False
        Me.coFieldname.BackColor = System.Drawing.SystemColors.Window
        Me.coFieldname.Code = Nothing
        Me.coFieldname.DropDownListAlternativeDrawMode = False
        Me.coFieldname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coFieldname.Editable = False
        Me.coFieldname.FitToGrid = False
        Me.coFieldname.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFieldname.FixLanguage = False
        Me.coFieldname.FormattingEnabled = True
        Me.coFieldname.HelpKeyword = Nothing
        Me.coFieldname.HelpNamespace = Nothing
        Me.coFieldname.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFieldname.HelpString = Nothing
        Me.coFieldname.LanguageBox = False
        Me.coFieldname.Location = New System.Drawing.Point(24, 19)
        Me.coFieldname.Mark = False
        Me.coFieldname.Name = "coFieldname"
        Me.coFieldname.NoTextSearchPatch = False
        Me.coFieldname.OldName = ""
        Me.coFieldname.PrimaryKey = False
        Me.coFieldname.PrimaryKeyIndex = 0
        Me.coFieldname.PrimayKeyList = False
        Me.coFieldname.PrimayKeyListEmptyEntry = False
        Me.coFieldname.ReadOnly = False
        Me.coFieldname.ReducedEditable = False
        Me.coFieldname.ShowHelp = False
        Me.coFieldname.Size = New System.Drawing.Size(177, 21)
        Me.coFieldname.SqlStatement = Nothing
        Me.coFieldname.TabIndex = 0
        Me.coFieldname.TextOnlyEditable = False
        Me.coFieldname.ToolTipText = ""
        '
        'frRelationalOperator
        '
        Me.frRelationalOperator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frRelationalOperator.Controls.Add(Me.rbOperatorNotEqual)
        Me.frRelationalOperator.Controls.Add(Me.rbOperatorSmaler)
        Me.frRelationalOperator.Controls.Add(Me.rbOperatorGreater)
        Me.frRelationalOperator.Controls.Add(Me.rbOperatorNon)
        Me.frRelationalOperator.Cursor = System.Windows.Forms.Cursors.Default
        Me.frRelationalOperator.Editable = False
        Me.frRelationalOperator.FitToGrid = False
        Me.frRelationalOperator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frRelationalOperator.FixLanguage = False
        Me.frRelationalOperator.Glass = False
        Me.frRelationalOperator.Location = New System.Drawing.Point(12, 204)
        Me.frRelationalOperator.Mark = False
        Me.frRelationalOperator.Name = "frRelationalOperator"
        Me.frRelationalOperator.ReducedEditable = False
        Me.frRelationalOperator.Root = False
        Me.frRelationalOperator.Size = New System.Drawing.Size(226, 53)
        Me.frRelationalOperator.TabIndex = 3
        Me.frRelationalOperator.TabStop = False
        Me.frRelationalOperator.Text = "Vergleichsoperator für Zahlenfelder"
        Me.frRelationalOperator.TextOnlyEditable = False
        Me.frRelationalOperator.TranslateDeleteQuestion = ""
        '
        'rbOperatorNotEqual
        '
        Me.rbOperatorNotEqual.AutoSize = True
        Me.rbOperatorNotEqual.Code = Nothing
        Me.rbOperatorNotEqual.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbOperatorNotEqual.Editable = False
        Me.rbOperatorNotEqual.FitToGrid = False
        Me.rbOperatorNotEqual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbOperatorNotEqual.FixLanguage = False
        Me.rbOperatorNotEqual.Glass = False
        Me.rbOperatorNotEqual.GroupName = Nothing
        Me.rbOperatorNotEqual.HelpKeyword = Nothing
        Me.rbOperatorNotEqual.HelpNamespace = Nothing
        Me.rbOperatorNotEqual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbOperatorNotEqual.HelpString = Nothing
        Me.rbOperatorNotEqual.Location = New System.Drawing.Point(174, 19)
        Me.rbOperatorNotEqual.Mark = False
        Me.rbOperatorNotEqual.Name = "rbOperatorNotEqual"
        Me.rbOperatorNotEqual.OldName = ""
        Me.rbOperatorNotEqual.ReducedEditable = False
        Me.rbOperatorNotEqual.ShowHelp = False
        Me.rbOperatorNotEqual.Size = New System.Drawing.Size(37, 17)
        Me.rbOperatorNotEqual.TabIndex = 3
        Me.rbOperatorNotEqual.Text = "<>"
        Me.rbOperatorNotEqual.TextOnlyEditable = False
        Me.rbOperatorNotEqual.ToolTipText = ""
        Me.rbOperatorNotEqual.UseVisualStyleBackColor = False
        Me.rbOperatorNotEqual.Valence = Controls1.RadioButton.eValence.Standard
        '
        'rbOperatorSmaler
        '
        Me.rbOperatorSmaler.AutoSize = True
        Me.rbOperatorSmaler.Code = Nothing
        Me.rbOperatorSmaler.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbOperatorSmaler.Editable = False
        Me.rbOperatorSmaler.FitToGrid = False
        Me.rbOperatorSmaler.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbOperatorSmaler.FixLanguage = False
        Me.rbOperatorSmaler.Glass = False
        Me.rbOperatorSmaler.GroupName = Nothing
        Me.rbOperatorSmaler.HelpKeyword = Nothing
        Me.rbOperatorSmaler.HelpNamespace = Nothing
        Me.rbOperatorSmaler.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbOperatorSmaler.HelpString = Nothing
        Me.rbOperatorSmaler.Location = New System.Drawing.Point(126, 19)
        Me.rbOperatorSmaler.Mark = False
        Me.rbOperatorSmaler.Name = "rbOperatorSmaler"
        Me.rbOperatorSmaler.OldName = ""
        Me.rbOperatorSmaler.ReducedEditable = False
        Me.rbOperatorSmaler.ShowHelp = False
        Me.rbOperatorSmaler.Size = New System.Drawing.Size(37, 17)
        Me.rbOperatorSmaler.TabIndex = 2
        Me.rbOperatorSmaler.Text = "<="
        Me.rbOperatorSmaler.TextOnlyEditable = False
        Me.rbOperatorSmaler.ToolTipText = ""
        Me.rbOperatorSmaler.UseVisualStyleBackColor = False
        Me.rbOperatorSmaler.Valence = Controls1.RadioButton.eValence.Standard
        '
        'rbOperatorGreater
        '
        Me.rbOperatorGreater.AutoSize = True
        Me.rbOperatorGreater.Code = Nothing
        Me.rbOperatorGreater.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbOperatorGreater.Editable = False
        Me.rbOperatorGreater.FitToGrid = False
        Me.rbOperatorGreater.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbOperatorGreater.FixLanguage = False
        Me.rbOperatorGreater.Glass = False
        Me.rbOperatorGreater.GroupName = Nothing
        Me.rbOperatorGreater.HelpKeyword = Nothing
        Me.rbOperatorGreater.HelpNamespace = Nothing
        Me.rbOperatorGreater.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbOperatorGreater.HelpString = Nothing
        Me.rbOperatorGreater.Location = New System.Drawing.Point(76, 19)
        Me.rbOperatorGreater.Mark = False
        Me.rbOperatorGreater.Name = "rbOperatorGreater"
        Me.rbOperatorGreater.OldName = ""
        Me.rbOperatorGreater.ReducedEditable = False
        Me.rbOperatorGreater.ShowHelp = False
        Me.rbOperatorGreater.Size = New System.Drawing.Size(37, 17)
        Me.rbOperatorGreater.TabIndex = 1
        Me.rbOperatorGreater.Text = ">="
        Me.rbOperatorGreater.TextOnlyEditable = False
        Me.rbOperatorGreater.ToolTipText = ""
        Me.rbOperatorGreater.UseVisualStyleBackColor = False
        Me.rbOperatorGreater.Valence = Controls1.RadioButton.eValence.Standard
        '
        'rbOperatorNon
        '
        Me.rbOperatorNon.AutoSize = True
        Me.rbOperatorNon.Checked = True
        Me.rbOperatorNon.Code = Nothing
        Me.rbOperatorNon.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbOperatorNon.Editable = False
        Me.rbOperatorNon.FitToGrid = False
        Me.rbOperatorNon.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbOperatorNon.FixLanguage = False
        Me.rbOperatorNon.Glass = False
        Me.rbOperatorNon.GroupName = Nothing
        Me.rbOperatorNon.HelpKeyword = Nothing
        Me.rbOperatorNon.HelpNamespace = Nothing
        Me.rbOperatorNon.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbOperatorNon.HelpString = Nothing
        Me.rbOperatorNon.Location = New System.Drawing.Point(24, 19)
        Me.rbOperatorNon.Mark = False
        Me.rbOperatorNon.Name = "rbOperatorNon"
        Me.rbOperatorNon.OldName = ""
        Me.rbOperatorNon.ReducedEditable = False
        Me.rbOperatorNon.ShowHelp = False
        Me.rbOperatorNon.Size = New System.Drawing.Size(54, 17)
        Me.rbOperatorNon.TabIndex = 0
        Me.rbOperatorNon.TabStop = True
        Me.rbOperatorNon.Text = "keiner"
        Me.rbOperatorNon.TextOnlyEditable = False
        Me.rbOperatorNon.ToolTipText = ""
        Me.rbOperatorNon.UseVisualStyleBackColor = False
        Me.rbOperatorNon.Valence = Controls1.RadioButton.eValence.Standard
        '
        'mnuStatus
        '
        Me.mnuStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMain1, Me.mnuOptions})
        Me.mnuStatus.Location = New System.Drawing.Point(0, 0)
        Me.mnuStatus.Name = "mnuStatus"
        Me.mnuStatus.Size = New System.Drawing.Size(250, 24)
        Me.mnuStatus.TabIndex = 7
        Me.mnuStatus.Text = "MenuStrip1"
        '
        'mnuMain1
        '
        Me.mnuMain1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClose})
        Me.mnuMain1.Name = "mnuMain1"
        Me.mnuMain1.Size = New System.Drawing.Size(46, 20)
        Me.mnuMain1.Text = "&Datei"
        '
        'mnuClose
        '
        Me.mnuClose.Image = CType(resources.GetObject("mnuClose.Image"), System.Drawing.Image)
        Me.mnuClose.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(162, 22)
        Me.mnuClose.Text = "&Beenden"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTopMost, Me.mnuLongValueSearch})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(90, 20)
        Me.mnuOptions.Text = "&Einstellungen"
        '
        'mnuTopMost
        '
        Me.mnuTopMost.Checked = True
        Me.mnuTopMost.CheckOnClick = True
        Me.mnuTopMost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuTopMost.Name = "mnuTopMost"
        Me.mnuTopMost.Size = New System.Drawing.Size(258, 22)
        Me.mnuTopMost.Text = "Suchfenster immer oben"
        '
        'mnuLongValueSearch
        '
        Me.mnuLongValueSearch.CheckOnClick = True
        Me.mnuLongValueSearch.Name = "mnuLongValueSearch"
        Me.mnuLongValueSearch.Size = New System.Drawing.Size(258, 22)
        Me.mnuLongValueSearch.Text = "Gepackte Datenfelder ausschließen"
        '
        'frFromTo
        '
        Me.frFromTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frFromTo.Controls.Add(Me.dtpTo)
        Me.frFromTo.Controls.Add(Me.lbFromTo)
        Me.frFromTo.Controls.Add(Me.dtpFrom)
        Me.frFromTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.frFromTo.Editable = False
        Me.frFromTo.FitToGrid = False
        Me.frFromTo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frFromTo.FixLanguage = False
        Me.frFromTo.Glass = False
        Me.frFromTo.Location = New System.Drawing.Point(12, 263)
        Me.frFromTo.Mark = False
        Me.frFromTo.Name = "frFromTo"
        Me.frFromTo.ReducedEditable = False
        Me.frFromTo.Root = False
        Me.frFromTo.Size = New System.Drawing.Size(226, 53)
        Me.frFromTo.TabIndex = 4
        Me.frFromTo.TabStop = False
        Me.frFromTo.Text = "Datumsbereich Datensätze"
        Me.frFromTo.TextOnlyEditable = False
        Me.frFromTo.TranslateDeleteQuestion = ""
        '
        'dtpTo
        '
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(123, 19)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(75, 20)
        Me.dtpTo.TabIndex = 7
        '
        'lbFromTo
        '
        Me.lbFromTo.AutoSize = True
        Me.lbFromTo.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.lbFromTo.Location = New System.Drawing.Point(105, 23)
        Me.lbFromTo.Mark = False
        Me.lbFromTo.Name = "lbFromTo"
        Me.lbFromTo.ReducedEditable = False
        Me.lbFromTo.ShowHelp = False
        Me.lbFromTo.Size = New System.Drawing.Size(10, 13)
        Me.lbFromTo.TabIndex = 4
        Me.lbFromTo.Text = "-"
        Me.lbFromTo.TextOnlyEditable = False
        '
        'dtpFrom
        '
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(24, 19)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(75, 20)
        Me.dtpFrom.TabIndex = 5
        '
        'ReportSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 401)
        Me.Controls.Add(Me.frFromTo)
        Me.Controls.Add(Me.frRelationalOperator)
        Me.Controls.Add(Me.frFieldname)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.Controls.Add(Me.mnuStatus)
        Me.Controls.Add(Me.frOptions)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuStatus
        Me.Name = "ReportSearch"
        Me.Text = "Suche"
        Me.TopMost = True
        Me.frOptions.ResumeLayout(False)
        Me.frOptions.PerformLayout()
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.nuActual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.frFieldname.ResumeLayout(False)
        Me.frRelationalOperator.ResumeLayout(False)
        Me.frRelationalOperator.PerformLayout()
        Me.mnuStatus.ResumeLayout(False)
        Me.mnuStatus.PerformLayout()
        Me.frFromTo.ResumeLayout(False)
        Me.frFromTo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frOptions As Controls1.Frame
    Friend WithEvents pbSearch As Controls1.PushButton
    Friend WithEvents dfSearch As Controls1.DataField
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Frame1 As Controls1.Frame
    Friend WithEvents nuActual As Controls1.NumericUpDown
    Friend WithEvents pbMin As Controls1.PushButton
    Friend WithEvents pbRight As Controls1.PushButton
    Friend WithEvents pbLeft As Controls1.PushButton
    Friend WithEvents pbMax As Controls1.PushButton
    Friend WithEvents Frame2 As Controls1.Frame
    Friend WithEvents rbAnd As Controls1.RadioButton
    Friend WithEvents rbOr As Controls1.RadioButton
    Friend WithEvents rbFulltext As Controls1.RadioButton
    Friend WithEvents frFieldname As Controls1.Frame
    Friend WithEvents coFieldname As Controls1.ComboBox
    Friend WithEvents frRelationalOperator As Controls1.Frame
    Friend WithEvents rbOperatorSmaler As Controls1.RadioButton
    Friend WithEvents rbOperatorGreater As Controls1.RadioButton
    Friend WithEvents rbOperatorNon As Controls1.RadioButton
    Friend WithEvents rbOperatorNotEqual As Controls1.RadioButton
    Friend WithEvents mnuStatus As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuMain1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTopMost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents frFromTo As Controls1.Frame
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbFromTo As Controls1.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents mnuLongValueSearch As System.Windows.Forms.ToolStripMenuItem

End Class
