<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadQmCase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadQmCase))
        Me.dfPatchTest = New Controls1.DataField
        Me.lbPatchTest = New Controls1.Label
        Me.frQmAnam = New Controls1.Frame
        Me.lbCaption1 = New Controls1.Label
        Me.lbCaption3 = New Controls1.Label
        Me.lbCaption = New Controls1.Label
        Me.lbCaption2 = New Controls1.Label
        Me.tblTimeId = New System.Windows.Forms.DataGridView
        Me.pbTimeId = New Controls1.PushButton
        Me.lbTimeId = New Controls1.Label
        Me.dfTimeId = New Controls1.DataField
        Me.lbPatchTest2 = New Controls1.Label
        Me.pbPatchTest = New Controls1.PushButton
        Me.frPatient = New Controls1.Frame
        Me.dfAgeMessage = New Controls1.DataField
        Me.dfAge2 = New Controls1.DataField
        Me.lbAge2 = New Controls1.Label
        Me.pbAge = New Controls1.PushButton
        Me.lbAge = New Controls1.Label
        Me.dfAge = New Controls1.DataField
        Me.frAnamnese = New Controls1.Frame
        Me.dfOccupCaused = New Controls1.DataField
        Me.dfLoc1 = New Controls1.DataField
        Me.dfDiag1 = New Controls1.DataField
        Me.dfContactid = New Controls1.DataField
        Me.dfEczema = New Controls1.DataField
        Me.dfOccupid = New Controls1.DataField
        Me.pbOccupCaused = New Controls1.PushButton
        Me.lbOccupCaused = New Controls1.Label
        Me.pbLoc1 = New Controls1.PushButton
        Me.lbLoc1 = New Controls1.Label
        Me.pbDiag1 = New Controls1.PushButton
        Me.lbDiag1 = New Controls1.Label
        Me.pbContactid = New Controls1.PushButton
        Me.lbContactid = New Controls1.Label
        Me.pbEczema = New Controls1.PushButton
        Me.lbEczema = New Controls1.Label
        Me.pbOccupid = New Controls1.PushButton
        Me.lbOccupid = New Controls1.Label
        Me.frRelevance = New Controls1.Frame
        Me.Label4 = New Controls1.Label
        Me.tblRelevance = New System.Windows.Forms.DataGridView
        Me.lbRelevance = New Controls1.Label
        Me.pbRelevance = New Controls1.PushButton
        Me.lbCaption4 = New Controls1.Label
        Me.pbCancel = New Controls1.PushButton
        Me.pbQM = New Controls1.PushButton
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.frQmAnam.SuspendLayout()
        CType(Me.tblTimeId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frPatient.SuspendLayout()
        Me.frAnamnese.SuspendLayout()
        Me.frRelevance.SuspendLayout()
        CType(Me.tblRelevance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dfPatchTest
        '
        Me.dfPatchTest.AutoTime = False
        Me.dfPatchTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfPatchTest.Code = Nothing
        Me.dfPatchTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPatchTest.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfPatchTest.Editable = False
        Me.dfPatchTest.ErrorProvider = True
        Me.dfPatchTest.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfPatchTest.FitToGrid = False
        Me.dfPatchTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPatchTest.FixLanguage = False
        Me.dfPatchTest.Format = ""
        Me.dfPatchTest.HelpKeyword = Nothing
        Me.dfPatchTest.HelpNamespace = Nothing
        Me.dfPatchTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPatchTest.HelpString = Nothing
        Me.dfPatchTest.Location = New System.Drawing.Point(134, 25)
        Me.dfPatchTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPatchTest.Mark = False
        Me.dfPatchTest.Mask = ""
        Me.dfPatchTest.MaxValue = 0
        Me.dfPatchTest.MinValue = 0
        Me.dfPatchTest.Name = "dfPatchTest"
        Me.dfPatchTest.OldName = ""
        Me.dfPatchTest.PrimaryKey = False
        Me.dfPatchTest.PrimaryKeyIndex = 0
        Me.dfPatchTest.ReadOnly = True
        Me.dfPatchTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPatchTest.ReadOnlyField = True
        Me.dfPatchTest.ReducedEditable = False
        Me.dfPatchTest.ShowHelp = False
        Me.dfPatchTest.Size = New System.Drawing.Size(48, 23)
        Me.dfPatchTest.SubMask = ""
        Me.dfPatchTest.TabIndex = 2
        Me.dfPatchTest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfPatchTest.TextOnlyEditable = False
        Me.dfPatchTest.ToolTipText = ""
        Me.dfPatchTest.Valence = 0
        Me.dfPatchTest.Value = ""
        '
        'lbPatchTest
        '
        Me.lbPatchTest.AutoEllipsis = True
        Me.lbPatchTest.AutoSize = True
        Me.lbPatchTest.Editable = False
        Me.lbPatchTest.FitToGrid = False
        Me.lbPatchTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatchTest.FixLanguage = False
        Me.lbPatchTest.Glass = False
        Me.lbPatchTest.Heading = False
        Me.lbPatchTest.HelpKeyword = Nothing
        Me.lbPatchTest.HelpNamespace = Nothing
        Me.lbPatchTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatchTest.HelpString = Nothing
        Me.lbPatchTest.Location = New System.Drawing.Point(42, 29)
        Me.lbPatchTest.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatchTest.Mark = False
        Me.lbPatchTest.Name = "lbPatchTest"
        Me.lbPatchTest.ReducedEditable = False
        Me.lbPatchTest.ShowHelp = False
        Me.lbPatchTest.Size = New System.Drawing.Size(51, 15)
        Me.lbPatchTest.TabIndex = 1
        Me.lbPatchTest.Text = "Testplan"
        Me.lbPatchTest.TextOnlyEditable = False
        '
        'frQmAnam
        '
        Me.frQmAnam.Controls.Add(Me.lbCaption1)
        Me.frQmAnam.Controls.Add(Me.lbCaption3)
        Me.frQmAnam.Controls.Add(Me.lbCaption)
        Me.frQmAnam.Controls.Add(Me.lbCaption2)
        Me.frQmAnam.Controls.Add(Me.tblTimeId)
        Me.frQmAnam.Controls.Add(Me.pbTimeId)
        Me.frQmAnam.Controls.Add(Me.lbTimeId)
        Me.frQmAnam.Controls.Add(Me.dfTimeId)
        Me.frQmAnam.Controls.Add(Me.lbPatchTest2)
        Me.frQmAnam.Controls.Add(Me.pbPatchTest)
        Me.frQmAnam.Controls.Add(Me.lbPatchTest)
        Me.frQmAnam.Controls.Add(Me.dfPatchTest)
        Me.frQmAnam.Editable = False
        Me.frQmAnam.FitToGrid = False
        Me.frQmAnam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frQmAnam.FixLanguage = False
        Me.frQmAnam.Glass = False
        Me.frQmAnam.Location = New System.Drawing.Point(14, 114)
        Me.frQmAnam.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frQmAnam.Mark = False
        Me.frQmAnam.Name = "frQmAnam"
        Me.frQmAnam.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frQmAnam.ReducedEditable = False
        Me.frQmAnam.Root = False
        Me.frQmAnam.Size = New System.Drawing.Size(318, 354)
        Me.frQmAnam.TabIndex = 1
        Me.frQmAnam.TabStop = False
        Me.frQmAnam.Text = "Testplan und Ablesungen"
        Me.frQmAnam.TextOnlyEditable = False
        Me.frQmAnam.TranslateDeleteQuestion = ""
        '
        'lbCaption1
        '
        Me.lbCaption1.AutoEllipsis = True
        Me.lbCaption1.AutoSize = True
        Me.lbCaption1.Editable = False
        Me.lbCaption1.FitToGrid = False
        Me.lbCaption1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCaption1.FixLanguage = False
        Me.lbCaption1.Glass = False
        Me.lbCaption1.Heading = False
        Me.lbCaption1.HelpKeyword = Nothing
        Me.lbCaption1.HelpNamespace = Nothing
        Me.lbCaption1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCaption1.HelpString = Nothing
        Me.lbCaption1.Location = New System.Drawing.Point(42, 292)
        Me.lbCaption1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCaption1.Mark = False
        Me.lbCaption1.Name = "lbCaption1"
        Me.lbCaption1.ReducedEditable = False
        Me.lbCaption1.ShowHelp = False
        Me.lbCaption1.Size = New System.Drawing.Size(176, 15)
        Me.lbCaption1.TabIndex = 9
        Me.lbCaption1.Text = "Epikutan ohne Ablesezeitpunkte"
        Me.lbCaption1.TextOnlyEditable = False
        '
        'lbCaption3
        '
        Me.lbCaption3.AutoEllipsis = True
        Me.lbCaption3.AutoSize = True
        Me.lbCaption3.Editable = False
        Me.lbCaption3.FitToGrid = False
        Me.lbCaption3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCaption3.FixLanguage = False
        Me.lbCaption3.ForeColor = System.Drawing.Color.White
        Me.lbCaption3.Glass = False
        Me.lbCaption3.Heading = False
        Me.lbCaption3.HelpKeyword = Nothing
        Me.lbCaption3.HelpNamespace = Nothing
        Me.lbCaption3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCaption3.HelpString = Nothing
        Me.lbCaption3.Location = New System.Drawing.Point(41, 331)
        Me.lbCaption3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCaption3.Mark = False
        Me.lbCaption3.Name = "lbCaption3"
        Me.lbCaption3.ReducedEditable = False
        Me.lbCaption3.ShowHelp = False
        Me.lbCaption3.Size = New System.Drawing.Size(237, 15)
        Me.lbCaption3.TabIndex = 11
        Me.lbCaption3.Text = "Epikutan mit einer Ablesung >= 24 Stunden"
        Me.lbCaption3.TextOnlyEditable = False
        '
        'lbCaption
        '
        Me.lbCaption.AutoEllipsis = True
        Me.lbCaption.AutoSize = True
        Me.lbCaption.Editable = False
        Me.lbCaption.FitToGrid = False
        Me.lbCaption.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCaption.FixLanguage = False
        Me.lbCaption.Glass = False
        Me.lbCaption.Heading = False
        Me.lbCaption.HelpKeyword = Nothing
        Me.lbCaption.HelpNamespace = Nothing
        Me.lbCaption.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCaption.HelpString = Nothing
        Me.lbCaption.Location = New System.Drawing.Point(7, 270)
        Me.lbCaption.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCaption.Mark = False
        Me.lbCaption.Name = "lbCaption"
        Me.lbCaption.ReducedEditable = False
        Me.lbCaption.ShowHelp = False
        Me.lbCaption.Size = New System.Drawing.Size(55, 15)
        Me.lbCaption.TabIndex = 8
        Me.lbCaption.Text = "Legende:"
        Me.lbCaption.TextOnlyEditable = False
        '
        'lbCaption2
        '
        Me.lbCaption2.AutoEllipsis = True
        Me.lbCaption2.AutoSize = True
        Me.lbCaption2.Editable = False
        Me.lbCaption2.FitToGrid = False
        Me.lbCaption2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCaption2.FixLanguage = False
        Me.lbCaption2.ForeColor = System.Drawing.Color.White
        Me.lbCaption2.Glass = False
        Me.lbCaption2.Heading = False
        Me.lbCaption2.HelpKeyword = Nothing
        Me.lbCaption2.HelpNamespace = Nothing
        Me.lbCaption2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCaption2.HelpString = Nothing
        Me.lbCaption2.Location = New System.Drawing.Point(41, 313)
        Me.lbCaption2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCaption2.Mark = False
        Me.lbCaption2.Name = "lbCaption2"
        Me.lbCaption2.ReducedEditable = False
        Me.lbCaption2.ShowHelp = False
        Me.lbCaption2.Size = New System.Drawing.Size(217, 15)
        Me.lbCaption2.TabIndex = 10
        Me.lbCaption2.Text = "Epikutan ohne Ablesung >= 72 Stunden"
        Me.lbCaption2.TextOnlyEditable = False
        '
        'tblTimeId
        '
        Me.tblTimeId.AllowUserToAddRows = False
        Me.tblTimeId.AllowUserToDeleteRows = False
        Me.tblTimeId.AllowUserToResizeColumns = False
        Me.tblTimeId.AllowUserToResizeRows = False
        Me.tblTimeId.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblTimeId.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblTimeId.Location = New System.Drawing.Point(44, 85)
        Me.tblTimeId.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblTimeId.MultiSelect = False
        Me.tblTimeId.Name = "tblTimeId"
        Me.tblTimeId.ReadOnly = True
        Me.tblTimeId.RowHeadersVisible = False
        Me.tblTimeId.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblTimeId.Size = New System.Drawing.Size(257, 181)
        Me.tblTimeId.TabIndex = 7
        Me.tblTimeId.TabStop = False
        '
        'pbTimeId
        '
        Me.pbTimeId.AutoEllipsis = True
        Me.pbTimeId.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbTimeId.Code = Nothing
        Me.pbTimeId.Editable = False
        Me.pbTimeId.File = Nothing
        Me.pbTimeId.FileFilter = Nothing
        Me.pbTimeId.FitToGrid = False
        Me.pbTimeId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTimeId.FixLanguage = False
        Me.pbTimeId.HelpKeyword = Nothing
        Me.pbTimeId.HelpNamespace = ""
        Me.pbTimeId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTimeId.HelpString = ""
        Me.pbTimeId.Image = CType(resources.GetObject("pbTimeId.Image"), System.Drawing.Image)
        Me.pbTimeId.Location = New System.Drawing.Point(7, 53)
        Me.pbTimeId.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTimeId.Mark = False
        Me.pbTimeId.Name = "pbTimeId"
        Me.pbTimeId.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbTimeId.ReducedEditable = False
        Me.pbTimeId.Report = Nothing
        Me.pbTimeId.ShowHelp = False
        Me.pbTimeId.Size = New System.Drawing.Size(28, 28)
        Me.pbTimeId.TabIndex = 4
        Me.pbTimeId.TextOnlyEditable = False
        Me.pbTimeId.ToolTipText = ""
        Me.pbTimeId.TransparentColor = "#D4D0C8"
        Me.pbTimeId.UserdefindPicture = Nothing
        Me.pbTimeId.UseVisualStyleBackColor = True
        Me.pbTimeId.Valence = 0
        '
        'lbTimeId
        '
        Me.lbTimeId.AutoEllipsis = True
        Me.lbTimeId.AutoSize = True
        Me.lbTimeId.Editable = False
        Me.lbTimeId.FitToGrid = False
        Me.lbTimeId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTimeId.FixLanguage = False
        Me.lbTimeId.Glass = False
        Me.lbTimeId.Heading = False
        Me.lbTimeId.HelpKeyword = Nothing
        Me.lbTimeId.HelpNamespace = Nothing
        Me.lbTimeId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTimeId.HelpString = Nothing
        Me.lbTimeId.Location = New System.Drawing.Point(42, 60)
        Me.lbTimeId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTimeId.Mark = False
        Me.lbTimeId.Name = "lbTimeId"
        Me.lbTimeId.ReducedEditable = False
        Me.lbTimeId.ShowHelp = False
        Me.lbTimeId.Size = New System.Drawing.Size(184, 15)
        Me.lbTimeId.TabIndex = 5
        Me.lbTimeId.Text = "Testreihen ohne Ablesezeitpunkte"
        Me.lbTimeId.TextOnlyEditable = False
        '
        'dfTimeId
        '
        Me.dfTimeId.AutoTime = False
        Me.dfTimeId.BackColor = System.Drawing.SystemColors.Control
        Me.dfTimeId.Code = Nothing
        Me.dfTimeId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTimeId.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfTimeId.Editable = False
        Me.dfTimeId.ErrorProvider = True
        Me.dfTimeId.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfTimeId.FitToGrid = False
        Me.dfTimeId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTimeId.FixLanguage = False
        Me.dfTimeId.Format = ""
        Me.dfTimeId.HelpKeyword = Nothing
        Me.dfTimeId.HelpNamespace = Nothing
        Me.dfTimeId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTimeId.HelpString = Nothing
        Me.dfTimeId.Location = New System.Drawing.Point(252, 55)
        Me.dfTimeId.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfTimeId.Mark = False
        Me.dfTimeId.Mask = ""
        Me.dfTimeId.MaxValue = 0
        Me.dfTimeId.MinValue = 0
        Me.dfTimeId.Name = "dfTimeId"
        Me.dfTimeId.OldName = ""
        Me.dfTimeId.PrimaryKey = False
        Me.dfTimeId.PrimaryKeyIndex = 0
        Me.dfTimeId.ReadOnly = True
        Me.dfTimeId.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfTimeId.ReadOnlyField = True
        Me.dfTimeId.ReducedEditable = False
        Me.dfTimeId.ShowHelp = False
        Me.dfTimeId.Size = New System.Drawing.Size(48, 23)
        Me.dfTimeId.SubMask = ""
        Me.dfTimeId.TabIndex = 6
        Me.dfTimeId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfTimeId.TextOnlyEditable = False
        Me.dfTimeId.ToolTipText = ""
        Me.dfTimeId.Valence = 0
        Me.dfTimeId.Value = ""
        '
        'lbPatchTest2
        '
        Me.lbPatchTest2.AutoEllipsis = True
        Me.lbPatchTest2.AutoSize = True
        Me.lbPatchTest2.Editable = False
        Me.lbPatchTest2.FitToGrid = False
        Me.lbPatchTest2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPatchTest2.FixLanguage = False
        Me.lbPatchTest2.Glass = False
        Me.lbPatchTest2.Heading = False
        Me.lbPatchTest2.HelpKeyword = Nothing
        Me.lbPatchTest2.HelpNamespace = Nothing
        Me.lbPatchTest2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPatchTest2.HelpString = Nothing
        Me.lbPatchTest2.Location = New System.Drawing.Point(222, 29)
        Me.lbPatchTest2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPatchTest2.Mark = False
        Me.lbPatchTest2.Name = "lbPatchTest2"
        Me.lbPatchTest2.ReducedEditable = False
        Me.lbPatchTest2.ShowHelp = False
        Me.lbPatchTest2.Size = New System.Drawing.Size(69, 15)
        Me.lbPatchTest2.TabIndex = 3
        Me.lbPatchTest2.Text = "Testreihe(n)"
        Me.lbPatchTest2.TextOnlyEditable = False
        '
        'pbPatchTest
        '
        Me.pbPatchTest.AutoEllipsis = True
        Me.pbPatchTest.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbPatchTest.Code = Nothing
        Me.pbPatchTest.Editable = False
        Me.pbPatchTest.File = Nothing
        Me.pbPatchTest.FileFilter = Nothing
        Me.pbPatchTest.FitToGrid = False
        Me.pbPatchTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPatchTest.FixLanguage = False
        Me.pbPatchTest.HelpKeyword = Nothing
        Me.pbPatchTest.HelpNamespace = ""
        Me.pbPatchTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPatchTest.HelpString = ""
        Me.pbPatchTest.Image = CType(resources.GetObject("pbPatchTest.Image"), System.Drawing.Image)
        Me.pbPatchTest.Location = New System.Drawing.Point(7, 22)
        Me.pbPatchTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbPatchTest.Mark = False
        Me.pbPatchTest.Name = "pbPatchTest"
        Me.pbPatchTest.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbPatchTest.ReducedEditable = False
        Me.pbPatchTest.Report = Nothing
        Me.pbPatchTest.ShowHelp = False
        Me.pbPatchTest.Size = New System.Drawing.Size(28, 28)
        Me.pbPatchTest.TabIndex = 0
        Me.pbPatchTest.TextOnlyEditable = False
        Me.pbPatchTest.ToolTipText = ""
        Me.pbPatchTest.TransparentColor = "#D4D0C8"
        Me.pbPatchTest.UserdefindPicture = Nothing
        Me.pbPatchTest.UseVisualStyleBackColor = True
        Me.pbPatchTest.Valence = 0
        '
        'frPatient
        '
        Me.frPatient.Controls.Add(Me.dfAgeMessage)
        Me.frPatient.Controls.Add(Me.dfAge2)
        Me.frPatient.Controls.Add(Me.lbAge2)
        Me.frPatient.Controls.Add(Me.pbAge)
        Me.frPatient.Controls.Add(Me.lbAge)
        Me.frPatient.Controls.Add(Me.dfAge)
        Me.frPatient.Editable = False
        Me.frPatient.FitToGrid = False
        Me.frPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPatient.FixLanguage = False
        Me.frPatient.Glass = False
        Me.frPatient.Location = New System.Drawing.Point(14, 14)
        Me.frPatient.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPatient.Mark = False
        Me.frPatient.Name = "frPatient"
        Me.frPatient.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPatient.ReducedEditable = False
        Me.frPatient.Root = False
        Me.frPatient.Size = New System.Drawing.Size(318, 93)
        Me.frPatient.TabIndex = 0
        Me.frPatient.TabStop = False
        Me.frPatient.Text = "Patient"
        Me.frPatient.TextOnlyEditable = False
        Me.frPatient.TranslateDeleteQuestion = ""
        '
        'dfAgeMessage
        '
        Me.dfAgeMessage.AutoTime = False
        Me.dfAgeMessage.BackColor = System.Drawing.SystemColors.Control
        Me.dfAgeMessage.Code = Nothing
        Me.dfAgeMessage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAgeMessage.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfAgeMessage.Editable = False
        Me.dfAgeMessage.ErrorProvider = True
        Me.dfAgeMessage.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfAgeMessage.FitToGrid = False
        Me.dfAgeMessage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAgeMessage.FixLanguage = False
        Me.dfAgeMessage.Format = ""
        Me.dfAgeMessage.HelpKeyword = Nothing
        Me.dfAgeMessage.HelpNamespace = Nothing
        Me.dfAgeMessage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAgeMessage.HelpString = Nothing
        Me.dfAgeMessage.Location = New System.Drawing.Point(6, 57)
        Me.dfAgeMessage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAgeMessage.Mark = False
        Me.dfAgeMessage.Mask = ""
        Me.dfAgeMessage.MaxValue = 0
        Me.dfAgeMessage.MinValue = 0
        Me.dfAgeMessage.Name = "dfAgeMessage"
        Me.dfAgeMessage.OldName = ""
        Me.dfAgeMessage.PrimaryKey = False
        Me.dfAgeMessage.PrimaryKeyIndex = 0
        Me.dfAgeMessage.ReadOnly = True
        Me.dfAgeMessage.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAgeMessage.ReadOnlyField = True
        Me.dfAgeMessage.ReducedEditable = False
        Me.dfAgeMessage.ShowHelp = False
        Me.dfAgeMessage.Size = New System.Drawing.Size(302, 23)
        Me.dfAgeMessage.SubMask = ""
        Me.dfAgeMessage.TabIndex = 5
        Me.dfAgeMessage.TextOnlyEditable = False
        Me.dfAgeMessage.ToolTipText = ""
        Me.dfAgeMessage.Valence = 0
        Me.dfAgeMessage.Value = ""
        '
        'dfAge2
        '
        Me.dfAge2.AutoTime = False
        Me.dfAge2.BackColor = System.Drawing.SystemColors.Control
        Me.dfAge2.Code = Nothing
        Me.dfAge2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAge2.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfAge2.Editable = False
        Me.dfAge2.ErrorProvider = True
        Me.dfAge2.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfAge2.FitToGrid = False
        Me.dfAge2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAge2.FixLanguage = False
        Me.dfAge2.Format = ""
        Me.dfAge2.HelpKeyword = Nothing
        Me.dfAge2.HelpNamespace = Nothing
        Me.dfAge2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAge2.HelpString = Nothing
        Me.dfAge2.Location = New System.Drawing.Point(261, 24)
        Me.dfAge2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAge2.Mark = False
        Me.dfAge2.Mask = ""
        Me.dfAge2.MaxValue = 0
        Me.dfAge2.MinValue = 0
        Me.dfAge2.Name = "dfAge2"
        Me.dfAge2.OldName = ""
        Me.dfAge2.PrimaryKey = False
        Me.dfAge2.PrimaryKeyIndex = 0
        Me.dfAge2.ReadOnly = True
        Me.dfAge2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAge2.ReadOnlyField = True
        Me.dfAge2.ReducedEditable = False
        Me.dfAge2.ShowHelp = False
        Me.dfAge2.Size = New System.Drawing.Size(46, 23)
        Me.dfAge2.SubMask = ""
        Me.dfAge2.TabIndex = 4
        Me.dfAge2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfAge2.TextOnlyEditable = False
        Me.dfAge2.ToolTipText = ""
        Me.dfAge2.Valence = 0
        Me.dfAge2.Value = ""
        '
        'lbAge2
        '
        Me.lbAge2.AutoEllipsis = True
        Me.lbAge2.AutoSize = True
        Me.lbAge2.Editable = False
        Me.lbAge2.FitToGrid = False
        Me.lbAge2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAge2.FixLanguage = False
        Me.lbAge2.Glass = False
        Me.lbAge2.Heading = False
        Me.lbAge2.HelpKeyword = Nothing
        Me.lbAge2.HelpNamespace = Nothing
        Me.lbAge2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAge2.HelpString = Nothing
        Me.lbAge2.Location = New System.Drawing.Point(222, 29)
        Me.lbAge2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAge2.Mark = False
        Me.lbAge2.Name = "lbAge2"
        Me.lbAge2.ReducedEditable = False
        Me.lbAge2.ShowHelp = False
        Me.lbAge2.Size = New System.Drawing.Size(32, 15)
        Me.lbAge2.TabIndex = 3
        Me.lbAge2.Text = "Alter"
        Me.lbAge2.TextOnlyEditable = False
        '
        'pbAge
        '
        Me.pbAge.AutoEllipsis = True
        Me.pbAge.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbAge.Code = Nothing
        Me.pbAge.Editable = False
        Me.pbAge.File = Nothing
        Me.pbAge.FileFilter = Nothing
        Me.pbAge.FitToGrid = False
        Me.pbAge.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAge.FixLanguage = False
        Me.pbAge.HelpKeyword = Nothing
        Me.pbAge.HelpNamespace = ""
        Me.pbAge.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAge.HelpString = ""
        Me.pbAge.Image = CType(resources.GetObject("pbAge.Image"), System.Drawing.Image)
        Me.pbAge.Location = New System.Drawing.Point(7, 22)
        Me.pbAge.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbAge.Mark = False
        Me.pbAge.Name = "pbAge"
        Me.pbAge.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbAge.ReducedEditable = False
        Me.pbAge.Report = Nothing
        Me.pbAge.ShowHelp = False
        Me.pbAge.Size = New System.Drawing.Size(28, 28)
        Me.pbAge.TabIndex = 0
        Me.pbAge.TextOnlyEditable = False
        Me.pbAge.ToolTipText = ""
        Me.pbAge.TransparentColor = "#D4D0C8"
        Me.pbAge.UserdefindPicture = Nothing
        Me.pbAge.UseVisualStyleBackColor = True
        Me.pbAge.Valence = 0
        '
        'lbAge
        '
        Me.lbAge.AutoEllipsis = True
        Me.lbAge.AutoSize = True
        Me.lbAge.Editable = False
        Me.lbAge.FitToGrid = False
        Me.lbAge.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAge.FixLanguage = False
        Me.lbAge.Glass = False
        Me.lbAge.Heading = False
        Me.lbAge.HelpKeyword = Nothing
        Me.lbAge.HelpNamespace = Nothing
        Me.lbAge.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAge.HelpString = Nothing
        Me.lbAge.Location = New System.Drawing.Point(42, 29)
        Me.lbAge.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAge.Mark = False
        Me.lbAge.Name = "lbAge"
        Me.lbAge.ReducedEditable = False
        Me.lbAge.ShowHelp = False
        Me.lbAge.Size = New System.Drawing.Size(83, 15)
        Me.lbAge.TabIndex = 1
        Me.lbAge.Text = "Geburtsdatum"
        Me.lbAge.TextOnlyEditable = False
        '
        'dfAge
        '
        Me.dfAge.AutoTime = False
        Me.dfAge.BackColor = System.Drawing.SystemColors.Control
        Me.dfAge.Code = Nothing
        Me.dfAge.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAge.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfAge.Editable = False
        Me.dfAge.ErrorProvider = True
        Me.dfAge.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfAge.FitToGrid = False
        Me.dfAge.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAge.FixLanguage = False
        Me.dfAge.Format = ""
        Me.dfAge.HelpKeyword = Nothing
        Me.dfAge.HelpNamespace = Nothing
        Me.dfAge.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAge.HelpString = Nothing
        Me.dfAge.Location = New System.Drawing.Point(134, 24)
        Me.dfAge.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAge.Mark = False
        Me.dfAge.Mask = ""
        Me.dfAge.MaxValue = 0
        Me.dfAge.MinValue = 0
        Me.dfAge.Name = "dfAge"
        Me.dfAge.OldName = ""
        Me.dfAge.PrimaryKey = False
        Me.dfAge.PrimaryKeyIndex = 0
        Me.dfAge.ReadOnly = True
        Me.dfAge.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAge.ReadOnlyField = True
        Me.dfAge.ReducedEditable = False
        Me.dfAge.ShowHelp = False
        Me.dfAge.Size = New System.Drawing.Size(80, 23)
        Me.dfAge.SubMask = ""
        Me.dfAge.TabIndex = 2
        Me.dfAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfAge.TextOnlyEditable = False
        Me.dfAge.ToolTipText = ""
        Me.dfAge.Valence = 0
        Me.dfAge.Value = ""
        '
        'frAnamnese
        '
        Me.frAnamnese.Controls.Add(Me.dfOccupCaused)
        Me.frAnamnese.Controls.Add(Me.dfLoc1)
        Me.frAnamnese.Controls.Add(Me.dfDiag1)
        Me.frAnamnese.Controls.Add(Me.dfContactid)
        Me.frAnamnese.Controls.Add(Me.dfEczema)
        Me.frAnamnese.Controls.Add(Me.dfOccupid)
        Me.frAnamnese.Controls.Add(Me.pbOccupCaused)
        Me.frAnamnese.Controls.Add(Me.lbOccupCaused)
        Me.frAnamnese.Controls.Add(Me.pbLoc1)
        Me.frAnamnese.Controls.Add(Me.lbLoc1)
        Me.frAnamnese.Controls.Add(Me.pbDiag1)
        Me.frAnamnese.Controls.Add(Me.lbDiag1)
        Me.frAnamnese.Controls.Add(Me.pbContactid)
        Me.frAnamnese.Controls.Add(Me.lbContactid)
        Me.frAnamnese.Controls.Add(Me.pbEczema)
        Me.frAnamnese.Controls.Add(Me.lbEczema)
        Me.frAnamnese.Controls.Add(Me.pbOccupid)
        Me.frAnamnese.Controls.Add(Me.lbOccupid)
        Me.frAnamnese.Editable = False
        Me.frAnamnese.FitToGrid = False
        Me.frAnamnese.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAnamnese.FixLanguage = False
        Me.frAnamnese.Glass = False
        Me.frAnamnese.Location = New System.Drawing.Point(340, 14)
        Me.frAnamnese.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAnamnese.Mark = False
        Me.frAnamnese.Name = "frAnamnese"
        Me.frAnamnese.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAnamnese.ReducedEditable = False
        Me.frAnamnese.Root = False
        Me.frAnamnese.Size = New System.Drawing.Size(402, 231)
        Me.frAnamnese.TabIndex = 2
        Me.frAnamnese.TabStop = False
        Me.frAnamnese.Text = "Anamnese"
        Me.frAnamnese.TextOnlyEditable = False
        Me.frAnamnese.TranslateDeleteQuestion = ""
        '
        'dfOccupCaused
        '
        Me.dfOccupCaused.AutoTime = False
        Me.dfOccupCaused.BackColor = System.Drawing.SystemColors.Control
        Me.dfOccupCaused.Code = Nothing
        Me.dfOccupCaused.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfOccupCaused.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfOccupCaused.Editable = False
        Me.dfOccupCaused.ErrorProvider = True
        Me.dfOccupCaused.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfOccupCaused.FitToGrid = False
        Me.dfOccupCaused.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfOccupCaused.FixLanguage = False
        Me.dfOccupCaused.Format = ""
        Me.dfOccupCaused.HelpKeyword = Nothing
        Me.dfOccupCaused.HelpNamespace = Nothing
        Me.dfOccupCaused.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfOccupCaused.HelpString = Nothing
        Me.dfOccupCaused.Location = New System.Drawing.Point(44, 195)
        Me.dfOccupCaused.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfOccupCaused.Mark = False
        Me.dfOccupCaused.Mask = ""
        Me.dfOccupCaused.MaxValue = 0
        Me.dfOccupCaused.MinValue = 0
        Me.dfOccupCaused.Name = "dfOccupCaused"
        Me.dfOccupCaused.OldName = ""
        Me.dfOccupCaused.PrimaryKey = False
        Me.dfOccupCaused.PrimaryKeyIndex = 0
        Me.dfOccupCaused.ReadOnly = True
        Me.dfOccupCaused.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfOccupCaused.ReadOnlyField = True
        Me.dfOccupCaused.ReducedEditable = False
        Me.dfOccupCaused.ShowHelp = False
        Me.dfOccupCaused.Size = New System.Drawing.Size(62, 23)
        Me.dfOccupCaused.SubMask = ""
        Me.dfOccupCaused.TabIndex = 16
        Me.dfOccupCaused.TextOnlyEditable = False
        Me.dfOccupCaused.ToolTipText = ""
        Me.dfOccupCaused.Valence = 0
        Me.dfOccupCaused.Value = ""
        '
        'dfLoc1
        '
        Me.dfLoc1.AutoTime = False
        Me.dfLoc1.BackColor = System.Drawing.SystemColors.Control
        Me.dfLoc1.Code = Nothing
        Me.dfLoc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLoc1.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfLoc1.Editable = False
        Me.dfLoc1.ErrorProvider = True
        Me.dfLoc1.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfLoc1.FitToGrid = False
        Me.dfLoc1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLoc1.FixLanguage = False
        Me.dfLoc1.Format = ""
        Me.dfLoc1.HelpKeyword = Nothing
        Me.dfLoc1.HelpNamespace = Nothing
        Me.dfLoc1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLoc1.HelpString = Nothing
        Me.dfLoc1.Location = New System.Drawing.Point(44, 162)
        Me.dfLoc1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfLoc1.Mark = False
        Me.dfLoc1.Mask = ""
        Me.dfLoc1.MaxValue = 0
        Me.dfLoc1.MinValue = 0
        Me.dfLoc1.Name = "dfLoc1"
        Me.dfLoc1.OldName = ""
        Me.dfLoc1.PrimaryKey = False
        Me.dfLoc1.PrimaryKeyIndex = 0
        Me.dfLoc1.ReadOnly = True
        Me.dfLoc1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfLoc1.ReadOnlyField = True
        Me.dfLoc1.ReducedEditable = False
        Me.dfLoc1.ShowHelp = False
        Me.dfLoc1.Size = New System.Drawing.Size(62, 23)
        Me.dfLoc1.SubMask = ""
        Me.dfLoc1.TabIndex = 13
        Me.dfLoc1.TextOnlyEditable = False
        Me.dfLoc1.ToolTipText = ""
        Me.dfLoc1.Valence = 0
        Me.dfLoc1.Value = ""
        '
        'dfDiag1
        '
        Me.dfDiag1.AutoTime = False
        Me.dfDiag1.BackColor = System.Drawing.SystemColors.Control
        Me.dfDiag1.Code = Nothing
        Me.dfDiag1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDiag1.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfDiag1.Editable = False
        Me.dfDiag1.ErrorProvider = True
        Me.dfDiag1.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfDiag1.FitToGrid = False
        Me.dfDiag1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDiag1.FixLanguage = False
        Me.dfDiag1.Format = ""
        Me.dfDiag1.HelpKeyword = Nothing
        Me.dfDiag1.HelpNamespace = Nothing
        Me.dfDiag1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDiag1.HelpString = Nothing
        Me.dfDiag1.Location = New System.Drawing.Point(44, 127)
        Me.dfDiag1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDiag1.Mark = False
        Me.dfDiag1.Mask = ""
        Me.dfDiag1.MaxValue = 0
        Me.dfDiag1.MinValue = 0
        Me.dfDiag1.Name = "dfDiag1"
        Me.dfDiag1.OldName = ""
        Me.dfDiag1.PrimaryKey = False
        Me.dfDiag1.PrimaryKeyIndex = 0
        Me.dfDiag1.ReadOnly = True
        Me.dfDiag1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDiag1.ReadOnlyField = True
        Me.dfDiag1.ReducedEditable = False
        Me.dfDiag1.ShowHelp = False
        Me.dfDiag1.Size = New System.Drawing.Size(62, 23)
        Me.dfDiag1.SubMask = ""
        Me.dfDiag1.TabIndex = 10
        Me.dfDiag1.TextOnlyEditable = False
        Me.dfDiag1.ToolTipText = ""
        Me.dfDiag1.Valence = 0
        Me.dfDiag1.Value = ""
        '
        'dfContactid
        '
        Me.dfContactid.AutoTime = False
        Me.dfContactid.BackColor = System.Drawing.SystemColors.Control
        Me.dfContactid.Code = Nothing
        Me.dfContactid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfContactid.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfContactid.Editable = False
        Me.dfContactid.ErrorProvider = True
        Me.dfContactid.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfContactid.FitToGrid = False
        Me.dfContactid.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfContactid.FixLanguage = False
        Me.dfContactid.Format = ""
        Me.dfContactid.HelpKeyword = Nothing
        Me.dfContactid.HelpNamespace = Nothing
        Me.dfContactid.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfContactid.HelpString = Nothing
        Me.dfContactid.Location = New System.Drawing.Point(44, 93)
        Me.dfContactid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfContactid.Mark = False
        Me.dfContactid.Mask = ""
        Me.dfContactid.MaxValue = 0
        Me.dfContactid.MinValue = 0
        Me.dfContactid.Name = "dfContactid"
        Me.dfContactid.OldName = ""
        Me.dfContactid.PrimaryKey = False
        Me.dfContactid.PrimaryKeyIndex = 0
        Me.dfContactid.ReadOnly = True
        Me.dfContactid.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfContactid.ReadOnlyField = True
        Me.dfContactid.ReducedEditable = False
        Me.dfContactid.ShowHelp = False
        Me.dfContactid.Size = New System.Drawing.Size(62, 23)
        Me.dfContactid.SubMask = ""
        Me.dfContactid.TabIndex = 7
        Me.dfContactid.TextOnlyEditable = False
        Me.dfContactid.ToolTipText = ""
        Me.dfContactid.Valence = 0
        Me.dfContactid.Value = ""
        '
        'dfEczema
        '
        Me.dfEczema.AutoTime = False
        Me.dfEczema.BackColor = System.Drawing.SystemColors.Control
        Me.dfEczema.Code = Nothing
        Me.dfEczema.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEczema.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfEczema.Editable = False
        Me.dfEczema.ErrorProvider = True
        Me.dfEczema.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfEczema.FitToGrid = False
        Me.dfEczema.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEczema.FixLanguage = False
        Me.dfEczema.Format = ""
        Me.dfEczema.HelpKeyword = Nothing
        Me.dfEczema.HelpNamespace = Nothing
        Me.dfEczema.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEczema.HelpString = Nothing
        Me.dfEczema.Location = New System.Drawing.Point(44, 59)
        Me.dfEczema.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfEczema.Mark = False
        Me.dfEczema.Mask = ""
        Me.dfEczema.MaxValue = 0
        Me.dfEczema.MinValue = 0
        Me.dfEczema.Name = "dfEczema"
        Me.dfEczema.OldName = ""
        Me.dfEczema.PrimaryKey = False
        Me.dfEczema.PrimaryKeyIndex = 0
        Me.dfEczema.ReadOnly = True
        Me.dfEczema.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfEczema.ReadOnlyField = True
        Me.dfEczema.ReducedEditable = False
        Me.dfEczema.ShowHelp = False
        Me.dfEczema.Size = New System.Drawing.Size(62, 23)
        Me.dfEczema.SubMask = ""
        Me.dfEczema.TabIndex = 4
        Me.dfEczema.TextOnlyEditable = False
        Me.dfEczema.ToolTipText = ""
        Me.dfEczema.Valence = 0
        Me.dfEczema.Value = ""
        '
        'dfOccupid
        '
        Me.dfOccupid.AutoTime = False
        Me.dfOccupid.BackColor = System.Drawing.SystemColors.Control
        Me.dfOccupid.Code = Nothing
        Me.dfOccupid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfOccupid.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfOccupid.Editable = False
        Me.dfOccupid.ErrorProvider = True
        Me.dfOccupid.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfOccupid.FitToGrid = False
        Me.dfOccupid.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfOccupid.FixLanguage = False
        Me.dfOccupid.Format = ""
        Me.dfOccupid.HelpKeyword = Nothing
        Me.dfOccupid.HelpNamespace = Nothing
        Me.dfOccupid.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfOccupid.HelpString = Nothing
        Me.dfOccupid.Location = New System.Drawing.Point(44, 25)
        Me.dfOccupid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfOccupid.Mark = False
        Me.dfOccupid.Mask = ""
        Me.dfOccupid.MaxValue = 0
        Me.dfOccupid.MinValue = 0
        Me.dfOccupid.Name = "dfOccupid"
        Me.dfOccupid.OldName = ""
        Me.dfOccupid.PrimaryKey = False
        Me.dfOccupid.PrimaryKeyIndex = 0
        Me.dfOccupid.ReadOnly = True
        Me.dfOccupid.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfOccupid.ReadOnlyField = True
        Me.dfOccupid.ReducedEditable = False
        Me.dfOccupid.ShowHelp = False
        Me.dfOccupid.Size = New System.Drawing.Size(62, 23)
        Me.dfOccupid.SubMask = ""
        Me.dfOccupid.TabIndex = 1
        Me.dfOccupid.TextOnlyEditable = False
        Me.dfOccupid.ToolTipText = ""
        Me.dfOccupid.Valence = 0
        Me.dfOccupid.Value = ""
        '
        'pbOccupCaused
        '
        Me.pbOccupCaused.AutoEllipsis = True
        Me.pbOccupCaused.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbOccupCaused.Code = Nothing
        Me.pbOccupCaused.Editable = False
        Me.pbOccupCaused.File = Nothing
        Me.pbOccupCaused.FileFilter = Nothing
        Me.pbOccupCaused.FitToGrid = False
        Me.pbOccupCaused.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbOccupCaused.FixLanguage = False
        Me.pbOccupCaused.HelpKeyword = Nothing
        Me.pbOccupCaused.HelpNamespace = ""
        Me.pbOccupCaused.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOccupCaused.HelpString = ""
        Me.pbOccupCaused.Image = CType(resources.GetObject("pbOccupCaused.Image"), System.Drawing.Image)
        Me.pbOccupCaused.Location = New System.Drawing.Point(8, 192)
        Me.pbOccupCaused.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOccupCaused.Mark = False
        Me.pbOccupCaused.Name = "pbOccupCaused"
        Me.pbOccupCaused.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbOccupCaused.ReducedEditable = False
        Me.pbOccupCaused.Report = Nothing
        Me.pbOccupCaused.ShowHelp = False
        Me.pbOccupCaused.Size = New System.Drawing.Size(28, 28)
        Me.pbOccupCaused.TabIndex = 15
        Me.pbOccupCaused.TextOnlyEditable = False
        Me.pbOccupCaused.ToolTipText = ""
        Me.pbOccupCaused.TransparentColor = "#D4D0C8"
        Me.pbOccupCaused.UserdefindPicture = Nothing
        Me.pbOccupCaused.UseVisualStyleBackColor = True
        Me.pbOccupCaused.Valence = 0
        '
        'lbOccupCaused
        '
        Me.lbOccupCaused.AutoEllipsis = True
        Me.lbOccupCaused.AutoSize = True
        Me.lbOccupCaused.Editable = False
        Me.lbOccupCaused.FitToGrid = False
        Me.lbOccupCaused.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOccupCaused.FixLanguage = False
        Me.lbOccupCaused.Glass = False
        Me.lbOccupCaused.Heading = False
        Me.lbOccupCaused.HelpKeyword = Nothing
        Me.lbOccupCaused.HelpNamespace = Nothing
        Me.lbOccupCaused.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOccupCaused.HelpString = Nothing
        Me.lbOccupCaused.Location = New System.Drawing.Point(114, 198)
        Me.lbOccupCaused.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbOccupCaused.Mark = False
        Me.lbOccupCaused.Name = "lbOccupCaused"
        Me.lbOccupCaused.ReducedEditable = False
        Me.lbOccupCaused.ShowHelp = False
        Me.lbOccupCaused.Size = New System.Drawing.Size(266, 15)
        Me.lbOccupCaused.TabIndex = 17
        Me.lbOccupCaused.Text = "Ist die Dermatose möglicherweise berufsbedingt?"
        Me.lbOccupCaused.TextOnlyEditable = False
        '
        'pbLoc1
        '
        Me.pbLoc1.AutoEllipsis = True
        Me.pbLoc1.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbLoc1.Code = Nothing
        Me.pbLoc1.Editable = False
        Me.pbLoc1.File = Nothing
        Me.pbLoc1.FileFilter = Nothing
        Me.pbLoc1.FitToGrid = False
        Me.pbLoc1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbLoc1.FixLanguage = False
        Me.pbLoc1.HelpKeyword = Nothing
        Me.pbLoc1.HelpNamespace = ""
        Me.pbLoc1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLoc1.HelpString = ""
        Me.pbLoc1.Image = CType(resources.GetObject("pbLoc1.Image"), System.Drawing.Image)
        Me.pbLoc1.Location = New System.Drawing.Point(8, 158)
        Me.pbLoc1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbLoc1.Mark = False
        Me.pbLoc1.Name = "pbLoc1"
        Me.pbLoc1.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbLoc1.ReducedEditable = False
        Me.pbLoc1.Report = Nothing
        Me.pbLoc1.ShowHelp = False
        Me.pbLoc1.Size = New System.Drawing.Size(28, 28)
        Me.pbLoc1.TabIndex = 12
        Me.pbLoc1.TextOnlyEditable = False
        Me.pbLoc1.ToolTipText = ""
        Me.pbLoc1.TransparentColor = "#D4D0C8"
        Me.pbLoc1.UserdefindPicture = Nothing
        Me.pbLoc1.UseVisualStyleBackColor = True
        Me.pbLoc1.Valence = 0
        '
        'lbLoc1
        '
        Me.lbLoc1.AutoEllipsis = True
        Me.lbLoc1.AutoSize = True
        Me.lbLoc1.Editable = False
        Me.lbLoc1.FitToGrid = False
        Me.lbLoc1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc1.FixLanguage = False
        Me.lbLoc1.Glass = False
        Me.lbLoc1.Heading = False
        Me.lbLoc1.HelpKeyword = Nothing
        Me.lbLoc1.HelpNamespace = Nothing
        Me.lbLoc1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc1.HelpString = Nothing
        Me.lbLoc1.Location = New System.Drawing.Point(114, 165)
        Me.lbLoc1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbLoc1.Mark = False
        Me.lbLoc1.Name = "lbLoc1"
        Me.lbLoc1.ReducedEditable = False
        Me.lbLoc1.ShowHelp = False
        Me.lbLoc1.Size = New System.Drawing.Size(79, 15)
        Me.lbLoc1.TabIndex = 14
        Me.lbLoc1.Text = "Lokalisation 1"
        Me.lbLoc1.TextOnlyEditable = False
        '
        'pbDiag1
        '
        Me.pbDiag1.AutoEllipsis = True
        Me.pbDiag1.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbDiag1.Code = Nothing
        Me.pbDiag1.Editable = False
        Me.pbDiag1.File = Nothing
        Me.pbDiag1.FileFilter = Nothing
        Me.pbDiag1.FitToGrid = False
        Me.pbDiag1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDiag1.FixLanguage = False
        Me.pbDiag1.HelpKeyword = Nothing
        Me.pbDiag1.HelpNamespace = ""
        Me.pbDiag1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDiag1.HelpString = ""
        Me.pbDiag1.Image = CType(resources.GetObject("pbDiag1.Image"), System.Drawing.Image)
        Me.pbDiag1.Location = New System.Drawing.Point(8, 123)
        Me.pbDiag1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDiag1.Mark = False
        Me.pbDiag1.Name = "pbDiag1"
        Me.pbDiag1.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbDiag1.ReducedEditable = False
        Me.pbDiag1.Report = Nothing
        Me.pbDiag1.ShowHelp = False
        Me.pbDiag1.Size = New System.Drawing.Size(28, 28)
        Me.pbDiag1.TabIndex = 9
        Me.pbDiag1.TextOnlyEditable = False
        Me.pbDiag1.ToolTipText = ""
        Me.pbDiag1.TransparentColor = "#D4D0C8"
        Me.pbDiag1.UserdefindPicture = Nothing
        Me.pbDiag1.UseVisualStyleBackColor = True
        Me.pbDiag1.Valence = 0
        '
        'lbDiag1
        '
        Me.lbDiag1.AutoEllipsis = True
        Me.lbDiag1.AutoSize = True
        Me.lbDiag1.Editable = False
        Me.lbDiag1.FitToGrid = False
        Me.lbDiag1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDiag1.FixLanguage = False
        Me.lbDiag1.Glass = False
        Me.lbDiag1.Heading = False
        Me.lbDiag1.HelpKeyword = Nothing
        Me.lbDiag1.HelpNamespace = Nothing
        Me.lbDiag1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDiag1.HelpString = Nothing
        Me.lbDiag1.Location = New System.Drawing.Point(114, 132)
        Me.lbDiag1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDiag1.Mark = False
        Me.lbDiag1.Name = "lbDiag1"
        Me.lbDiag1.ReducedEditable = False
        Me.lbDiag1.ShowHelp = False
        Me.lbDiag1.Size = New System.Drawing.Size(65, 15)
        Me.lbDiag1.TabIndex = 11
        Me.lbDiag1.Text = "Diagnose 1"
        Me.lbDiag1.TextOnlyEditable = False
        '
        'pbContactid
        '
        Me.pbContactid.AutoEllipsis = True
        Me.pbContactid.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbContactid.Code = Nothing
        Me.pbContactid.Editable = False
        Me.pbContactid.File = Nothing
        Me.pbContactid.FileFilter = Nothing
        Me.pbContactid.FitToGrid = False
        Me.pbContactid.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbContactid.FixLanguage = False
        Me.pbContactid.HelpKeyword = Nothing
        Me.pbContactid.HelpNamespace = ""
        Me.pbContactid.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbContactid.HelpString = ""
        Me.pbContactid.Image = CType(resources.GetObject("pbContactid.Image"), System.Drawing.Image)
        Me.pbContactid.Location = New System.Drawing.Point(8, 90)
        Me.pbContactid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbContactid.Mark = False
        Me.pbContactid.Name = "pbContactid"
        Me.pbContactid.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbContactid.ReducedEditable = False
        Me.pbContactid.Report = Nothing
        Me.pbContactid.ShowHelp = False
        Me.pbContactid.Size = New System.Drawing.Size(28, 28)
        Me.pbContactid.TabIndex = 6
        Me.pbContactid.TextOnlyEditable = False
        Me.pbContactid.ToolTipText = ""
        Me.pbContactid.TransparentColor = "#D4D0C8"
        Me.pbContactid.UserdefindPicture = Nothing
        Me.pbContactid.UseVisualStyleBackColor = True
        Me.pbContactid.Valence = 0
        '
        'lbContactid
        '
        Me.lbContactid.AutoEllipsis = True
        Me.lbContactid.AutoSize = True
        Me.lbContactid.Editable = False
        Me.lbContactid.FitToGrid = False
        Me.lbContactid.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbContactid.FixLanguage = False
        Me.lbContactid.Glass = False
        Me.lbContactid.Heading = False
        Me.lbContactid.HelpKeyword = Nothing
        Me.lbContactid.HelpNamespace = Nothing
        Me.lbContactid.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbContactid.HelpString = Nothing
        Me.lbContactid.Location = New System.Drawing.Point(114, 97)
        Me.lbContactid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbContactid.Mark = False
        Me.lbContactid.Name = "lbContactid"
        Me.lbContactid.ReducedEditable = False
        Me.lbContactid.ShowHelp = False
        Me.lbContactid.Size = New System.Drawing.Size(134, 15)
        Me.lbContactid.TabIndex = 8
        Me.lbContactid.Text = "Kontaktstoff-Kategorien"
        Me.lbContactid.TextOnlyEditable = False
        '
        'pbEczema
        '
        Me.pbEczema.AutoEllipsis = True
        Me.pbEczema.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbEczema.Code = Nothing
        Me.pbEczema.Editable = False
        Me.pbEczema.File = Nothing
        Me.pbEczema.FileFilter = Nothing
        Me.pbEczema.FitToGrid = False
        Me.pbEczema.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbEczema.FixLanguage = False
        Me.pbEczema.HelpKeyword = Nothing
        Me.pbEczema.HelpNamespace = ""
        Me.pbEczema.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbEczema.HelpString = ""
        Me.pbEczema.Image = CType(resources.GetObject("pbEczema.Image"), System.Drawing.Image)
        Me.pbEczema.Location = New System.Drawing.Point(8, 57)
        Me.pbEczema.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbEczema.Mark = False
        Me.pbEczema.Name = "pbEczema"
        Me.pbEczema.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbEczema.ReducedEditable = False
        Me.pbEczema.Report = Nothing
        Me.pbEczema.ShowHelp = False
        Me.pbEczema.Size = New System.Drawing.Size(28, 28)
        Me.pbEczema.TabIndex = 3
        Me.pbEczema.TextOnlyEditable = False
        Me.pbEczema.ToolTipText = ""
        Me.pbEczema.TransparentColor = "#D4D0C8"
        Me.pbEczema.UserdefindPicture = Nothing
        Me.pbEczema.UseVisualStyleBackColor = True
        Me.pbEczema.Valence = 0
        '
        'lbEczema
        '
        Me.lbEczema.AutoEllipsis = True
        Me.lbEczema.AutoSize = True
        Me.lbEczema.Editable = False
        Me.lbEczema.FitToGrid = False
        Me.lbEczema.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbEczema.FixLanguage = False
        Me.lbEczema.Glass = False
        Me.lbEczema.Heading = False
        Me.lbEczema.HelpKeyword = Nothing
        Me.lbEczema.HelpNamespace = Nothing
        Me.lbEczema.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEczema.HelpString = Nothing
        Me.lbEczema.Location = New System.Drawing.Point(114, 63)
        Me.lbEczema.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbEczema.Mark = False
        Me.lbEczema.Name = "lbEczema"
        Me.lbEczema.ReducedEditable = False
        Me.lbEczema.ShowHelp = False
        Me.lbEczema.Size = New System.Drawing.Size(117, 15)
        Me.lbEczema.TabIndex = 5
        Me.lbEczema.Text = "Atopische Dermatitis"
        Me.lbEczema.TextOnlyEditable = False
        '
        'pbOccupid
        '
        Me.pbOccupid.AutoEllipsis = True
        Me.pbOccupid.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbOccupid.Code = Nothing
        Me.pbOccupid.Editable = False
        Me.pbOccupid.File = Nothing
        Me.pbOccupid.FileFilter = Nothing
        Me.pbOccupid.FitToGrid = False
        Me.pbOccupid.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbOccupid.FixLanguage = False
        Me.pbOccupid.HelpKeyword = Nothing
        Me.pbOccupid.HelpNamespace = ""
        Me.pbOccupid.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOccupid.HelpString = ""
        Me.pbOccupid.Image = CType(resources.GetObject("pbOccupid.Image"), System.Drawing.Image)
        Me.pbOccupid.Location = New System.Drawing.Point(8, 22)
        Me.pbOccupid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOccupid.Mark = False
        Me.pbOccupid.Name = "pbOccupid"
        Me.pbOccupid.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbOccupid.ReducedEditable = False
        Me.pbOccupid.Report = Nothing
        Me.pbOccupid.ShowHelp = False
        Me.pbOccupid.Size = New System.Drawing.Size(28, 28)
        Me.pbOccupid.TabIndex = 0
        Me.pbOccupid.TextOnlyEditable = False
        Me.pbOccupid.ToolTipText = ""
        Me.pbOccupid.TransparentColor = "#D4D0C8"
        Me.pbOccupid.UserdefindPicture = Nothing
        Me.pbOccupid.UseVisualStyleBackColor = True
        Me.pbOccupid.Valence = 0
        '
        'lbOccupid
        '
        Me.lbOccupid.AutoEllipsis = True
        Me.lbOccupid.AutoSize = True
        Me.lbOccupid.Editable = False
        Me.lbOccupid.FitToGrid = False
        Me.lbOccupid.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOccupid.FixLanguage = False
        Me.lbOccupid.Glass = False
        Me.lbOccupid.Heading = False
        Me.lbOccupid.HelpKeyword = Nothing
        Me.lbOccupid.HelpNamespace = Nothing
        Me.lbOccupid.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOccupid.HelpString = Nothing
        Me.lbOccupid.Location = New System.Drawing.Point(114, 29)
        Me.lbOccupid.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbOccupid.Mark = False
        Me.lbOccupid.Name = "lbOccupid"
        Me.lbOccupid.ReducedEditable = False
        Me.lbOccupid.ShowHelp = False
        Me.lbOccupid.Size = New System.Drawing.Size(86, 15)
        Me.lbOccupid.TabIndex = 2
        Me.lbOccupid.Text = "Berufsangaben"
        Me.lbOccupid.TextOnlyEditable = False
        '
        'frRelevance
        '
        Me.frRelevance.Controls.Add(Me.Label4)
        Me.frRelevance.Controls.Add(Me.tblRelevance)
        Me.frRelevance.Controls.Add(Me.lbRelevance)
        Me.frRelevance.Controls.Add(Me.pbRelevance)
        Me.frRelevance.Editable = False
        Me.frRelevance.FitToGrid = False
        Me.frRelevance.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frRelevance.FixLanguage = False
        Me.frRelevance.Glass = False
        Me.frRelevance.Location = New System.Drawing.Point(340, 252)
        Me.frRelevance.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frRelevance.Mark = False
        Me.frRelevance.Name = "frRelevance"
        Me.frRelevance.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frRelevance.ReducedEditable = False
        Me.frRelevance.Root = False
        Me.frRelevance.Size = New System.Drawing.Size(402, 217)
        Me.frRelevance.TabIndex = 3
        Me.frRelevance.TabStop = False
        Me.frRelevance.Text = "Relevanz"
        Me.frRelevance.TextOnlyEditable = False
        Me.frRelevance.TranslateDeleteQuestion = ""
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.AutoSize = True
        Me.Label4.Editable = False
        Me.Label4.FitToGrid = False
        Me.Label4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Label4.FixLanguage = False
        Me.Label4.Glass = False
        Me.Label4.Heading = False
        Me.Label4.HelpKeyword = Nothing
        Me.Label4.HelpNamespace = Nothing
        Me.Label4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.Label4.HelpString = Nothing
        Me.Label4.Location = New System.Drawing.Point(44, 186)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Mark = False
        Me.Label4.Name = "Label4"
        Me.Label4.ReducedEditable = False
        Me.Label4.ShowHelp = False
        Me.Label4.Size = New System.Drawing.Size(235, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Ohne f, ? und Patienteneigene Substanzen !"
        Me.Label4.TextOnlyEditable = False
        '
        'tblRelevance
        '
        Me.tblRelevance.AllowUserToAddRows = False
        Me.tblRelevance.AllowUserToDeleteRows = False
        Me.tblRelevance.AllowUserToResizeColumns = False
        Me.tblRelevance.AllowUserToResizeRows = False
        Me.tblRelevance.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblRelevance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblRelevance.Location = New System.Drawing.Point(46, 55)
        Me.tblRelevance.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblRelevance.MultiSelect = False
        Me.tblRelevance.Name = "tblRelevance"
        Me.tblRelevance.ReadOnly = True
        Me.tblRelevance.RowHeadersVisible = False
        Me.tblRelevance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblRelevance.Size = New System.Drawing.Size(345, 120)
        Me.tblRelevance.TabIndex = 2
        Me.tblRelevance.TabStop = False
        '
        'lbRelevance
        '
        Me.lbRelevance.AutoEllipsis = True
        Me.lbRelevance.AutoSize = True
        Me.lbRelevance.Editable = False
        Me.lbRelevance.FitToGrid = False
        Me.lbRelevance.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRelevance.FixLanguage = False
        Me.lbRelevance.Glass = False
        Me.lbRelevance.Heading = False
        Me.lbRelevance.HelpKeyword = Nothing
        Me.lbRelevance.HelpNamespace = Nothing
        Me.lbRelevance.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRelevance.HelpString = Nothing
        Me.lbRelevance.Location = New System.Drawing.Point(44, 29)
        Me.lbRelevance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbRelevance.Mark = False
        Me.lbRelevance.Name = "lbRelevance"
        Me.lbRelevance.ReducedEditable = False
        Me.lbRelevance.ShowHelp = False
        Me.lbRelevance.Size = New System.Drawing.Size(192, 15)
        Me.lbRelevance.TabIndex = 1
        Me.lbRelevance.Text = "Fehlende Typ 4 Relevanzangabe für"
        Me.lbRelevance.TextOnlyEditable = False
        '
        'pbRelevance
        '
        Me.pbRelevance.AutoEllipsis = True
        Me.pbRelevance.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbRelevance.Code = Nothing
        Me.pbRelevance.Editable = False
        Me.pbRelevance.File = Nothing
        Me.pbRelevance.FileFilter = Nothing
        Me.pbRelevance.FitToGrid = False
        Me.pbRelevance.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRelevance.FixLanguage = False
        Me.pbRelevance.HelpKeyword = Nothing
        Me.pbRelevance.HelpNamespace = ""
        Me.pbRelevance.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRelevance.HelpString = ""
        Me.pbRelevance.Image = CType(resources.GetObject("pbRelevance.Image"), System.Drawing.Image)
        Me.pbRelevance.Location = New System.Drawing.Point(7, 22)
        Me.pbRelevance.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbRelevance.Mark = False
        Me.pbRelevance.Name = "pbRelevance"
        Me.pbRelevance.Picture = Controls1.PushButton.ePicture.Erroricon
        Me.pbRelevance.ReducedEditable = False
        Me.pbRelevance.Report = Nothing
        Me.pbRelevance.ShowHelp = False
        Me.pbRelevance.Size = New System.Drawing.Size(28, 28)
        Me.pbRelevance.TabIndex = 0
        Me.pbRelevance.TextOnlyEditable = False
        Me.pbRelevance.ToolTipText = ""
        Me.pbRelevance.TransparentColor = "#D4D0C8"
        Me.pbRelevance.UserdefindPicture = Nothing
        Me.pbRelevance.UseVisualStyleBackColor = True
        Me.pbRelevance.Valence = 0
        '
        'lbCaption4
        '
        Me.lbCaption4.AutoEllipsis = True
        Me.lbCaption4.Editable = False
        Me.lbCaption4.FitToGrid = False
        Me.lbCaption4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCaption4.FixLanguage = False
        Me.lbCaption4.Glass = False
        Me.lbCaption4.Heading = False
        Me.lbCaption4.HelpKeyword = Nothing
        Me.lbCaption4.HelpNamespace = Nothing
        Me.lbCaption4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCaption4.HelpString = Nothing
        Me.lbCaption4.Location = New System.Drawing.Point(14, 481)
        Me.lbCaption4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCaption4.Mark = False
        Me.lbCaption4.Name = "lbCaption4"
        Me.lbCaption4.ReducedEditable = False
        Me.lbCaption4.ShowHelp = False
        Me.lbCaption4.Size = New System.Drawing.Size(728, 15)
        Me.lbCaption4.TabIndex = 4
        Me.lbCaption4.Text = "Betätigung der entsprechenden Schaltfläche öffnet das betroffene Eingabefenster !"
        Me.lbCaption4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbCaption4.TextOnlyEditable = False
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Normal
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
        Me.pbCancel.Location = New System.Drawing.Point(645, 511)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Undefined
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 6
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'pbQM
        '
        Me.pbQM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbQM.AutoEllipsis = True
        Me.pbQM.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbQM.Code = Nothing
        Me.pbQM.Editable = False
        Me.pbQM.File = Nothing
        Me.pbQM.FileFilter = Nothing
        Me.pbQM.FitToGrid = False
        Me.pbQM.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbQM.FixLanguage = False
        Me.pbQM.HelpKeyword = Nothing
        Me.pbQM.HelpNamespace = ""
        Me.pbQM.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbQM.HelpString = ""
        Me.pbQM.Location = New System.Drawing.Point(14, 511)
        Me.pbQM.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbQM.Mark = False
        Me.pbQM.Name = "pbQM"
        Me.pbQM.Picture = Controls1.PushButton.ePicture.Undefined
        Me.pbQM.ReducedEditable = False
        Me.pbQM.Report = Nothing
        Me.pbQM.ShowHelp = False
        Me.pbQM.Size = New System.Drawing.Size(318, 28)
        Me.pbQM.TabIndex = 5
        Me.pbQM.Text = "&Qualitätskontrolle Datenübertragung"
        Me.pbQM.TextOnlyEditable = False
        Me.pbQM.ToolTipText = ""
        Me.pbQM.TransparentColor = "#D4D0C8"
        Me.pbQM.UserdefindPicture = Nothing
        Me.pbQM.UseVisualStyleBackColor = True
        Me.pbQM.Valence = 0
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadQmCase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 552)
        Me.Controls.Add(Me.pbQM)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.lbCaption4)
        Me.Controls.Add(Me.frRelevance)
        Me.Controls.Add(Me.frAnamnese)
        Me.Controls.Add(Me.frPatient)
        Me.Controls.Add(Me.frQmAnam)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadQmCase"
        Me.Text = "Qualitätskontrolle Fall"
        Me.frQmAnam.ResumeLayout(False)
        Me.frQmAnam.PerformLayout()
        CType(Me.tblTimeId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frPatient.ResumeLayout(False)
        Me.frPatient.PerformLayout()
        Me.frAnamnese.ResumeLayout(False)
        Me.frAnamnese.PerformLayout()
        Me.frRelevance.ResumeLayout(False)
        Me.frRelevance.PerformLayout()
        CType(Me.tblRelevance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dfPatchTest As Controls1.DataField
    Friend WithEvents lbPatchTest As Controls1.Label
    Friend WithEvents frQmAnam As Controls1.Frame
    Friend WithEvents pbPatchTest As Controls1.PushButton
    Friend WithEvents lbPatchTest2 As Controls1.Label
    Friend WithEvents frPatient As Controls1.Frame
    Friend WithEvents dfAge2 As Controls1.DataField
    Friend WithEvents lbAge2 As Controls1.Label
    Friend WithEvents pbAge As Controls1.PushButton
    Friend WithEvents lbAge As Controls1.Label
    Friend WithEvents dfAge As Controls1.DataField
    Friend WithEvents pbTimeId As Controls1.PushButton
    Friend WithEvents lbTimeId As Controls1.Label
    Friend WithEvents dfTimeId As Controls1.DataField
    Friend WithEvents tblTimeId As System.Windows.Forms.DataGridView
    Friend WithEvents frAnamnese As Controls1.Frame
    Friend WithEvents pbOccupid As Controls1.PushButton
    Friend WithEvents lbOccupid As Controls1.Label
    Friend WithEvents pbDiag1 As Controls1.PushButton
    Friend WithEvents lbDiag1 As Controls1.Label
    Friend WithEvents pbContactid As Controls1.PushButton
    Friend WithEvents lbContactid As Controls1.Label
    Friend WithEvents pbEczema As Controls1.PushButton
    Friend WithEvents lbEczema As Controls1.Label
    Friend WithEvents pbOccupCaused As Controls1.PushButton
    Friend WithEvents lbOccupCaused As Controls1.Label
    Friend WithEvents pbLoc1 As Controls1.PushButton
    Friend WithEvents lbLoc1 As Controls1.Label
    Friend WithEvents frRelevance As Controls1.Frame
    Friend WithEvents tblRelevance As System.Windows.Forms.DataGridView
    Friend WithEvents lbRelevance As Controls1.Label
    Friend WithEvents pbRelevance As Controls1.PushButton
    Friend WithEvents lbCaption4 As Controls1.Label
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents dfAgeMessage As Controls1.DataField
    Friend WithEvents dfOccupCaused As Controls1.DataField
    Friend WithEvents dfLoc1 As Controls1.DataField
    Friend WithEvents dfDiag1 As Controls1.DataField
    Friend WithEvents dfContactid As Controls1.DataField
    Friend WithEvents dfEczema As Controls1.DataField
    Friend WithEvents dfOccupid As Controls1.DataField
    Friend WithEvents pbQM As Controls1.PushButton
    Friend WithEvents lbCaption As Controls1.Label
    Friend WithEvents lbCaption2 As Controls1.Label
    Friend WithEvents lbCaption3 As Controls1.Label
    Friend WithEvents Label4 As Controls1.Label
    Friend WithEvents lbCaption1 As Controls1.Label
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
