<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadBlock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadBlock))
        Me.scMain = New System.Windows.Forms.SplitContainer()
        Me.frAdditionalQuestions = New Controls1.Frame()
        Me.dtpDateOfTest = New System.Windows.Forms.DateTimePicker()
        Me.lbSex = New Controls1.Label()
        Me.pbAddBlock = New Controls1.PushButton()
        Me.tblBlock = New System.Windows.Forms.DataGridView()
        Me.frBlock = New Controls1.Frame()
        Me.pbSetDateOfTest = New Controls1.PushButton()
        Me.pbAddBlockNumber = New Controls1.PushButton()
        Me.dfBlock = New Controls1.DataField()
        Me.lbBlock = New Controls1.Label()
        Me.pbDeleteBlock = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.tblBlockPatient = New System.Windows.Forms.DataGridView()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        Me.frAdditionalQuestions.SuspendLayout()
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frBlock.SuspendLayout()
        CType(Me.tblBlockPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'scMain
        '
        Me.scMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMain.Location = New System.Drawing.Point(0, 0)
        Me.scMain.Name = "scMain"
        Me.scMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.frAdditionalQuestions)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.frBlock)
        Me.scMain.Size = New System.Drawing.Size(784, 562)
        Me.scMain.SplitterDistance = 310
        Me.scMain.TabIndex = 0
        '
        'frAdditionalQuestions
        '
        Me.frAdditionalQuestions.Controls.Add(Me.dtpDateOfTest)
        Me.frAdditionalQuestions.Controls.Add(Me.lbSex)
        Me.frAdditionalQuestions.Controls.Add(Me.pbAddBlock)
        Me.frAdditionalQuestions.Controls.Add(Me.tblBlock)
        Me.frAdditionalQuestions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frAdditionalQuestions.Editable = False
        Me.frAdditionalQuestions.FitToGrid = False
        Me.frAdditionalQuestions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAdditionalQuestions.FixLanguage = False
        Me.frAdditionalQuestions.Glass = False
        Me.frAdditionalQuestions.Location = New System.Drawing.Point(0, 0)
        Me.frAdditionalQuestions.Mark = False
        Me.frAdditionalQuestions.Name = "frAdditionalQuestions"
        Me.frAdditionalQuestions.ReducedEditable = False
        Me.frAdditionalQuestions.Root = False
        Me.frAdditionalQuestions.Size = New System.Drawing.Size(784, 310)
        Me.frAdditionalQuestions.TabIndex = 0
        Me.frAdditionalQuestions.TabStop = False
        Me.frAdditionalQuestions.Text = "Aktuelle DKG und Klinik Testreihen"
        Me.frAdditionalQuestions.TextOnlyEditable = False
        Me.frAdditionalQuestions.TranslateDeleteQuestion = ""
        '
        'dtpDateOfTest
        '
        Me.dtpDateOfTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpDateOfTest.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDateOfTest.Location = New System.Drawing.Point(696, 280)
        Me.dtpDateOfTest.Name = "dtpDateOfTest"
        Me.dtpDateOfTest.Size = New System.Drawing.Size(76, 20)
        Me.dtpDateOfTest.TabIndex = 3
        '
        'lbSex
        '
        Me.lbSex.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbSex.Editable = False
        Me.lbSex.FitToGrid = False
        Me.lbSex.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSex.FixLanguage = False
        Me.lbSex.Glass = False
        Me.lbSex.Heading = False
        Me.lbSex.HelpKeyword = Nothing
        Me.lbSex.HelpNamespace = Nothing
        Me.lbSex.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSex.HelpString = Nothing
        Me.lbSex.Location = New System.Drawing.Point(588, 284)
        Me.lbSex.Mark = False
        Me.lbSex.Name = "lbSex"
        Me.lbSex.ReducedEditable = False
        Me.lbSex.ShowHelp = False
        Me.lbSex.Size = New System.Drawing.Size(102, 16)
        Me.lbSex.TabIndex = 2
        Me.lbSex.Text = "&Testdatum"
        Me.lbSex.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbSex.TextOnlyEditable = False
        '
        'pbAddBlock
        '
        Me.pbAddBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAddBlock.AutoEllipsis = True
        Me.pbAddBlock.ButtonType = Controls1.PushButton.eButtonType.Question
        Me.pbAddBlock.Code = Nothing
        Me.pbAddBlock.Editable = False
        Me.pbAddBlock.File = Nothing
        Me.pbAddBlock.FileFilter = Nothing
        Me.pbAddBlock.FitToGrid = False
        Me.pbAddBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAddBlock.FixLanguage = False
        Me.pbAddBlock.HelpKeyword = Nothing
        Me.pbAddBlock.HelpNamespace = ""
        Me.pbAddBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAddBlock.HelpString = ""
        Me.pbAddBlock.Location = New System.Drawing.Point(318, 280)
        Me.pbAddBlock.Mark = False
        Me.pbAddBlock.Name = "pbAddBlock"
        Me.pbAddBlock.Picture = Controls1.PushButton.ePicture.User
        Me.pbAddBlock.ReducedEditable = False
        Me.pbAddBlock.Report = Nothing
        Me.pbAddBlock.ShowHelp = False
        Me.pbAddBlock.Size = New System.Drawing.Size(184, 24)
        Me.pbAddBlock.TabIndex = 1
        Me.pbAddBlock.Text = "Ausgewählten &Block hinzufügen"
        Me.pbAddBlock.TextOnlyEditable = False
        Me.pbAddBlock.ToolTipText = ""
        Me.pbAddBlock.TransparentColor = "#D4D0C8"
        Me.pbAddBlock.UserdefindPicture = Nothing
        Me.pbAddBlock.UseVisualStyleBackColor = True
        Me.pbAddBlock.Valence = Controls1.PushButton.eValence.Normal
        '
        'tblBlock
        '
        Me.tblBlock.AllowUserToAddRows = False
        Me.tblBlock.AllowUserToDeleteRows = False
        Me.tblBlock.AllowUserToResizeColumns = False
        Me.tblBlock.AllowUserToResizeRows = False
        Me.tblBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tblBlock.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblBlock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblBlock.Location = New System.Drawing.Point(12, 19)
        Me.tblBlock.MultiSelect = False
        Me.tblBlock.Name = "tblBlock"
        Me.tblBlock.ReadOnly = True
        Me.tblBlock.RowHeadersVisible = False
        Me.tblBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblBlock.ShowCellToolTips = False
        Me.tblBlock.Size = New System.Drawing.Size(760, 252)
        Me.tblBlock.TabIndex = 0
        '
        'frBlock
        '
        Me.frBlock.Controls.Add(Me.pbSetDateOfTest)
        Me.frBlock.Controls.Add(Me.pbAddBlockNumber)
        Me.frBlock.Controls.Add(Me.dfBlock)
        Me.frBlock.Controls.Add(Me.lbBlock)
        Me.frBlock.Controls.Add(Me.pbDeleteBlock)
        Me.frBlock.Controls.Add(Me.pbSave)
        Me.frBlock.Controls.Add(Me.pbCancel)
        Me.frBlock.Controls.Add(Me.tblBlockPatient)
        Me.frBlock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frBlock.Editable = False
        Me.frBlock.FitToGrid = False
        Me.frBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frBlock.FixLanguage = False
        Me.frBlock.Glass = False
        Me.frBlock.Location = New System.Drawing.Point(0, 0)
        Me.frBlock.Mark = False
        Me.frBlock.Name = "frBlock"
        Me.frBlock.ReducedEditable = False
        Me.frBlock.Root = False
        Me.frBlock.Size = New System.Drawing.Size(784, 248)
        Me.frBlock.TabIndex = 0
        Me.frBlock.TabStop = False
        Me.frBlock.Text = "Testplan"
        Me.frBlock.TextOnlyEditable = False
        Me.frBlock.TranslateDeleteQuestion = ""
        '
        'pbSetDateOfTest
        '
        Me.pbSetDateOfTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSetDateOfTest.AutoEllipsis = True
        Me.pbSetDateOfTest.ButtonType = Controls1.PushButton.eButtonType.Question
        Me.pbSetDateOfTest.Code = Nothing
        Me.pbSetDateOfTest.Editable = False
        Me.pbSetDateOfTest.File = Nothing
        Me.pbSetDateOfTest.FileFilter = Nothing
        Me.pbSetDateOfTest.FitToGrid = False
        Me.pbSetDateOfTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSetDateOfTest.FixLanguage = False
        Me.pbSetDateOfTest.HelpKeyword = Nothing
        Me.pbSetDateOfTest.HelpNamespace = ""
        Me.pbSetDateOfTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSetDateOfTest.HelpString = ""
        Me.pbSetDateOfTest.Location = New System.Drawing.Point(563, 19)
        Me.pbSetDateOfTest.Mark = False
        Me.pbSetDateOfTest.Name = "pbSetDateOfTest"
        Me.pbSetDateOfTest.Picture = Controls1.PushButton.ePicture.User
        Me.pbSetDateOfTest.ReducedEditable = False
        Me.pbSetDateOfTest.Report = Nothing
        Me.pbSetDateOfTest.ShowHelp = False
        Me.pbSetDateOfTest.Size = New System.Drawing.Size(209, 24)
        Me.pbSetDateOfTest.TabIndex = 3
        Me.pbSetDateOfTest.Text = "Gemeinsames &Testdatum setzen"
        Me.pbSetDateOfTest.TextOnlyEditable = False
        Me.pbSetDateOfTest.ToolTipText = ""
        Me.pbSetDateOfTest.TransparentColor = "#D4D0C8"
        Me.pbSetDateOfTest.UserdefindPicture = Nothing
        Me.pbSetDateOfTest.UseVisualStyleBackColor = True
        Me.pbSetDateOfTest.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbAddBlockNumber
        '
        Me.pbAddBlockNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAddBlockNumber.AutoEllipsis = True
        Me.pbAddBlockNumber.ButtonType = Controls1.PushButton.eButtonType.Question
        Me.pbAddBlockNumber.Code = Nothing
        Me.pbAddBlockNumber.Editable = False
        Me.pbAddBlockNumber.File = Nothing
        Me.pbAddBlockNumber.FileFilter = Nothing
        Me.pbAddBlockNumber.FitToGrid = False
        Me.pbAddBlockNumber.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAddBlockNumber.FixLanguage = False
        Me.pbAddBlockNumber.HelpKeyword = Nothing
        Me.pbAddBlockNumber.HelpNamespace = ""
        Me.pbAddBlockNumber.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAddBlockNumber.HelpString = ""
        Me.pbAddBlockNumber.Location = New System.Drawing.Point(279, 19)
        Me.pbAddBlockNumber.Mark = False
        Me.pbAddBlockNumber.Name = "pbAddBlockNumber"
        Me.pbAddBlockNumber.Picture = Controls1.PushButton.ePicture.User
        Me.pbAddBlockNumber.ReducedEditable = False
        Me.pbAddBlockNumber.Report = Nothing
        Me.pbAddBlockNumber.ShowHelp = False
        Me.pbAddBlockNumber.Size = New System.Drawing.Size(263, 24)
        Me.pbAddBlockNumber.TabIndex = 2
        Me.pbAddBlockNumber.Text = "Block-Nummern dem Testplan &hinzufügen"
        Me.pbAddBlockNumber.TextOnlyEditable = False
        Me.pbAddBlockNumber.ToolTipText = ""
        Me.pbAddBlockNumber.TransparentColor = "#D4D0C8"
        Me.pbAddBlockNumber.UserdefindPicture = Nothing
        Me.pbAddBlockNumber.UseVisualStyleBackColor = True
        Me.pbAddBlockNumber.Valence = Controls1.PushButton.eValence.Normal
        '
        'dfBlock
        '
        Me.dfBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfBlock.AutoTime = False
        Me.dfBlock.BackColor = System.Drawing.SystemColors.Window
        Me.dfBlock.Code = Nothing
        Me.dfBlock.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfBlock.Editable = False
        Me.dfBlock.ErrorProvider = True
        Me.dfBlock.FieldType = Controls1.DataField.eFieldType2.Unknown
        Me.dfBlock.FitToGrid = False
        Me.dfBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBlock.FixLanguage = False
        Me.dfBlock.Format = ""
        Me.dfBlock.HelpKeyword = Nothing
        Me.dfBlock.HelpNamespace = Nothing
        Me.dfBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBlock.HelpString = Nothing
        Me.dfBlock.Location = New System.Drawing.Point(111, 22)
        Me.dfBlock.Mark = False
        Me.dfBlock.Mask = ""
        Me.dfBlock.MaxValue = 0R
        Me.dfBlock.MinValue = 0R
        Me.dfBlock.Name = "dfBlock"
        Me.dfBlock.OldName = ""
        Me.dfBlock.PrimaryKey = False
        Me.dfBlock.PrimaryKeyIndex = 0
        Me.dfBlock.ReadOnlyField = False
        Me.dfBlock.ReducedEditable = False
        Me.dfBlock.ShowHelp = False
        Me.dfBlock.Size = New System.Drawing.Size(162, 20)
        Me.dfBlock.SubMask = ""
        Me.dfBlock.TabIndex = 1
        Me.dfBlock.TextOnlyEditable = False
        Me.dfBlock.ToolTipText = ""
        Me.dfBlock.Valence = Controls1.DataField.eValence.Normal
        Me.dfBlock.Value = ""
        '
        'lbBlock
        '
        Me.lbBlock.AutoEllipsis = True
        Me.lbBlock.Editable = False
        Me.lbBlock.FitToGrid = False
        Me.lbBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBlock.FixLanguage = False
        Me.lbBlock.Glass = False
        Me.lbBlock.Heading = False
        Me.lbBlock.HelpKeyword = Nothing
        Me.lbBlock.HelpNamespace = Nothing
        Me.lbBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBlock.HelpString = Nothing
        Me.lbBlock.Location = New System.Drawing.Point(12, 25)
        Me.lbBlock.Mark = False
        Me.lbBlock.Name = "lbBlock"
        Me.lbBlock.ReducedEditable = False
        Me.lbBlock.ShowHelp = False
        Me.lbBlock.Size = New System.Drawing.Size(93, 16)
        Me.lbBlock.TabIndex = 0
        Me.lbBlock.Text = "Block-Nummern"
        Me.lbBlock.TextOnlyEditable = False
        '
        'pbDeleteBlock
        '
        Me.pbDeleteBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDeleteBlock.AutoEllipsis = True
        Me.pbDeleteBlock.ButtonType = Controls1.PushButton.eButtonType.Question
        Me.pbDeleteBlock.Code = Nothing
        Me.pbDeleteBlock.Editable = False
        Me.pbDeleteBlock.File = Nothing
        Me.pbDeleteBlock.FileFilter = Nothing
        Me.pbDeleteBlock.FitToGrid = False
        Me.pbDeleteBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteBlock.FixLanguage = False
        Me.pbDeleteBlock.HelpKeyword = Nothing
        Me.pbDeleteBlock.HelpNamespace = ""
        Me.pbDeleteBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteBlock.HelpString = ""
        Me.pbDeleteBlock.Location = New System.Drawing.Point(318, 218)
        Me.pbDeleteBlock.Mark = False
        Me.pbDeleteBlock.Name = "pbDeleteBlock"
        Me.pbDeleteBlock.Picture = Controls1.PushButton.ePicture.User
        Me.pbDeleteBlock.ReducedEditable = False
        Me.pbDeleteBlock.Report = Nothing
        Me.pbDeleteBlock.ShowHelp = False
        Me.pbDeleteBlock.Size = New System.Drawing.Size(184, 24)
        Me.pbDeleteBlock.TabIndex = 6
        Me.pbDeleteBlock.Text = "Block aus Testplan &entfernen"
        Me.pbDeleteBlock.TextOnlyEditable = False
        Me.pbDeleteBlock.ToolTipText = ""
        Me.pbDeleteBlock.TransparentColor = "#D4D0C8"
        Me.pbDeleteBlock.UserdefindPicture = Nothing
        Me.pbDeleteBlock.UseVisualStyleBackColor = True
        Me.pbDeleteBlock.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Question
        Me.pbSave.Code = Nothing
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
        Me.pbSave.Location = New System.Drawing.Point(12, 218)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.User
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 5
        Me.pbSave.Text = "&Ok"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Question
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
        Me.pbCancel.Location = New System.Drawing.Point(689, 218)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.User
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 7
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValence.Normal
        '
        'tblBlockPatient
        '
        Me.tblBlockPatient.AllowUserToAddRows = False
        Me.tblBlockPatient.AllowUserToResizeColumns = False
        Me.tblBlockPatient.AllowUserToResizeRows = False
        Me.tblBlockPatient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tblBlockPatient.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblBlockPatient.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblBlockPatient.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblBlockPatient.Location = New System.Drawing.Point(12, 55)
        Me.tblBlockPatient.MultiSelect = False
        Me.tblBlockPatient.Name = "tblBlockPatient"
        Me.tblBlockPatient.RowHeadersVisible = False
        Me.tblBlockPatient.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblBlockPatient.ShowCellToolTips = False
        Me.tblBlockPatient.Size = New System.Drawing.Size(760, 157)
        Me.tblBlockPatient.TabIndex = 4
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.scMain)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "WadBlock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Blockauswahl"
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel2.ResumeLayout(False)
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMain.ResumeLayout(False)
        Me.frAdditionalQuestions.ResumeLayout(False)
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frBlock.ResumeLayout(False)
        Me.frBlock.PerformLayout()
        CType(Me.tblBlockPatient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents frAdditionalQuestions As Controls1.Frame
    Friend WithEvents tblBlock As System.Windows.Forms.DataGridView
    Friend WithEvents frBlock As Controls1.Frame
    Friend WithEvents tblBlockPatient As System.Windows.Forms.DataGridView
    Friend WithEvents pbAddBlock As Controls1.PushButton
    Friend WithEvents pbDeleteBlock As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents lbSex As Controls1.Label
    Friend WithEvents lbBlock As Controls1.Label
    Friend WithEvents pbAddBlockNumber As Controls1.PushButton
    Friend WithEvents dfBlock As Controls1.DataField
    Friend WithEvents dtpDateOfTest As System.Windows.Forms.DateTimePicker
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents pbSetDateOfTest As Controls1.PushButton
End Class
