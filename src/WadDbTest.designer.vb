Partial Class WadDbTest
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> 
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadDbTest))
        Me.frOdbc = New Controls1.Frame()
        Me.dfRepOdbcTime = New Controls1.DataField()
        Me.pbRepOdbc = New Controls1.PushButton()
        Me.dfRepOdbcTest = New Controls1.DataField()
        Me.dfRepOdbc = New Controls1.DataField()
        Me.lbRepOdbc = New Controls1.Label()
        Me.pbCancel = New Controls1.PushButton()
        Me.frSqlite = New Controls1.Frame()
        Me.dfSqliteLanguageTime = New Controls1.DataField()
        Me.dfSqliteRepTime = New Controls1.DataField()
        Me.dfSqlitePathTime = New Controls1.DataField()
        Me.dfSqliteNetTime = New Controls1.DataField()
        Me.pbSqliteLanguage = New Controls1.PushButton()
        Me.pbSqliteRep = New Controls1.PushButton()
        Me.pbSqlitePath = New Controls1.PushButton()
        Me.pbSqliteNet = New Controls1.PushButton()
        Me.dfSqlitePathTest = New Controls1.DataField()
        Me.dfSqlitePath = New Controls1.DataField()
        Me.lbSqlitePath = New Controls1.Label()
        Me.dfSqliteLanguageTest = New Controls1.DataField()
        Me.dfSqliteLanguage = New Controls1.DataField()
        Me.lbSqliteLanguage = New Controls1.Label()
        Me.dfSqliteRepTest = New Controls1.DataField()
        Me.dfSqliteRep = New Controls1.DataField()
        Me.dfSqliteNetTest = New Controls1.DataField()
        Me.dfSqliteNet = New Controls1.DataField()
        Me.lbSqliteRep = New Controls1.Label()
        Me.lbSqliteNet = New Controls1.Label()
        Me.frSqlserver = New Controls1.Frame()
        Me.dfSqlServerTime = New Controls1.DataField()
        Me.pbSqlServer = New Controls1.PushButton()
        Me.dfSqlServerTest = New Controls1.DataField()
        Me.lbSqlServer = New Controls1.Label()
        Me.dfSqlServer = New Controls1.DataField()
        Me.frAdo = New Controls1.Frame()
        Me.dfAdoPathTime = New Controls1.DataField()
        Me.dfAdoOdbcTime = New Controls1.DataField()
        Me.pbAdoPath = New Controls1.PushButton()
        Me.pbAdoOdbc = New Controls1.PushButton()
        Me.dfAdoPathTest = New Controls1.DataField()
        Me.dfAdoPath = New Controls1.DataField()
        Me.dfAdoOdbcTest = New Controls1.DataField()
        Me.dfAdoOdbc = New Controls1.DataField()
        Me.lbAdoPath = New Controls1.Label()
        Me.lbAdoOdbc = New Controls1.Label()
        Me.frActual = New Controls1.Frame()
        Me.dfActualTime = New Controls1.DataField()
        Me.pbActual = New Controls1.PushButton()
        Me.dfActualTest = New Controls1.DataField()
        Me.lbActual = New Controls1.Label()
        Me.dfActual = New Controls1.DataField()
        Me.dtTimer = New System.Windows.Forms.Timer(Me.components)
        Me.bgwSqlServer = New System.ComponentModel.BackgroundWorker()
        Me.pbSysteminfo = New Controls1.PushButton()
        Me.timerTimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.frOdbc.SuspendLayout()
        Me.frSqlite.SuspendLayout()
        Me.frSqlserver.SuspendLayout()
        Me.frAdo.SuspendLayout()
        Me.frActual.SuspendLayout()
        Me.SuspendLayout()
        '
        'frOdbc
        '
        Me.frOdbc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frOdbc.Controls.Add(Me.dfRepOdbcTime)
        Me.frOdbc.Controls.Add(Me.pbRepOdbc)
        Me.frOdbc.Controls.Add(Me.dfRepOdbcTest)
        Me.frOdbc.Controls.Add(Me.dfRepOdbc)
        Me.frOdbc.Controls.Add(Me.lbRepOdbc)
        Me.frOdbc.Editable = False
        Me.frOdbc.FitToGrid = False
        Me.frOdbc.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frOdbc.FixLanguage = False
        Me.frOdbc.Glass = False
        Me.frOdbc.Location = New System.Drawing.Point(18, 235)
        Me.frOdbc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frOdbc.Mark = False
        Me.frOdbc.Name = "frOdbc"
        Me.frOdbc.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frOdbc.ReducedEditable = False
        Me.frOdbc.Root = False
        Me.frOdbc.Size = New System.Drawing.Size(770, 57)
        Me.frOdbc.TabIndex = 3
        Me.frOdbc.TabStop = False
        Me.frOdbc.Text = "SQL Server (-sqlserver /sqlserver)"
        Me.frOdbc.TextOnlyEditable = False
        Me.frOdbc.TranslateDeleteQuestion = ""
        '
        'dfRepOdbcTime
        '
        Me.dfRepOdbcTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfRepOdbcTime.AutoTime = False
        Me.dfRepOdbcTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfRepOdbcTime.Code = Nothing
        Me.dfRepOdbcTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfRepOdbcTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfRepOdbcTime.Editable = False
        Me.dfRepOdbcTime.ErrorProvider = True
        Me.dfRepOdbcTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfRepOdbcTime.FitToGrid = False
        Me.dfRepOdbcTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfRepOdbcTime.FixLanguage = False
        Me.dfRepOdbcTime.Format = ""
        Me.dfRepOdbcTime.HelpKeyword = Nothing
        Me.dfRepOdbcTime.HelpNamespace = Nothing
        Me.dfRepOdbcTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfRepOdbcTime.HelpString = Nothing
        Me.dfRepOdbcTime.Location = New System.Drawing.Point(601, 22)
        Me.dfRepOdbcTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfRepOdbcTime.Mark = False
        Me.dfRepOdbcTime.Mask = ""
        Me.dfRepOdbcTime.MaxValue = 0.0R
        Me.dfRepOdbcTime.MinValue = 0.0R
        Me.dfRepOdbcTime.Name = "dfRepOdbcTime"
        Me.dfRepOdbcTime.OldName = ""
        Me.dfRepOdbcTime.PrimaryKey = False
        Me.dfRepOdbcTime.PrimaryKeyIndex = 0
        Me.dfRepOdbcTime.ReadOnly = True
        Me.dfRepOdbcTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfRepOdbcTime.ReadOnlyField = True
        Me.dfRepOdbcTime.ReducedEditable = False
        Me.dfRepOdbcTime.ShowHelp = False
        Me.dfRepOdbcTime.Size = New System.Drawing.Size(59, 23)
        Me.dfRepOdbcTime.SubMask = ""
        Me.dfRepOdbcTime.TabIndex = 2
        Me.dfRepOdbcTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfRepOdbcTime.TextOnlyEditable = False
        Me.dfRepOdbcTime.ToolTipText = ""
        Me.dfRepOdbcTime.Valence = 0
        Me.dfRepOdbcTime.Value = ""
        '
        'pbRepOdbc
        '
        Me.pbRepOdbc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRepOdbc.AutoEllipsis = True
        Me.pbRepOdbc.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbRepOdbc.Code = Nothing
        Me.pbRepOdbc.Editable = False
        Me.pbRepOdbc.File = Nothing
        Me.pbRepOdbc.FileFilter = Nothing
        Me.pbRepOdbc.FitToGrid = False
        Me.pbRepOdbc.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRepOdbc.FixLanguage = False
        Me.pbRepOdbc.HelpKeyword = Nothing
        Me.pbRepOdbc.HelpNamespace = Nothing
        Me.pbRepOdbc.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRepOdbc.HelpString = Nothing
        Me.pbRepOdbc.Image = CType(resources.GetObject("pbRepOdbc.Image"), System.Drawing.Image)
        Me.pbRepOdbc.Location = New System.Drawing.Point(735, 20)
        Me.pbRepOdbc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbRepOdbc.Mark = False
        Me.pbRepOdbc.Name = "pbRepOdbc"
        Me.pbRepOdbc.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbRepOdbc.ReducedEditable = False
        Me.pbRepOdbc.Report = Nothing
        Me.pbRepOdbc.ShowHelp = False
        Me.pbRepOdbc.Size = New System.Drawing.Size(28, 28)
        Me.pbRepOdbc.TabIndex = 4
        Me.pbRepOdbc.TextOnlyEditable = False
        Me.pbRepOdbc.ToolTipText = ""
        Me.pbRepOdbc.TransparentColor = "#D4D0C8"
        Me.pbRepOdbc.UserdefindPicture = Nothing
        Me.pbRepOdbc.UseVisualStyleBackColor = True
        Me.pbRepOdbc.Valence = 0
        '
        'dfRepOdbcTest
        '
        Me.dfRepOdbcTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfRepOdbcTest.AutoTime = False
        Me.dfRepOdbcTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfRepOdbcTest.Code = Nothing
        Me.dfRepOdbcTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfRepOdbcTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfRepOdbcTest.Editable = False
        Me.dfRepOdbcTest.ErrorProvider = True
        Me.dfRepOdbcTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfRepOdbcTest.FitToGrid = False
        Me.dfRepOdbcTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfRepOdbcTest.FixLanguage = False
        Me.dfRepOdbcTest.Format = ""
        Me.dfRepOdbcTest.HelpKeyword = Nothing
        Me.dfRepOdbcTest.HelpNamespace = Nothing
        Me.dfRepOdbcTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfRepOdbcTest.HelpString = Nothing
        Me.dfRepOdbcTest.Location = New System.Drawing.Point(667, 22)
        Me.dfRepOdbcTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfRepOdbcTest.Mark = False
        Me.dfRepOdbcTest.Mask = ""
        Me.dfRepOdbcTest.MaxValue = 0.0R
        Me.dfRepOdbcTest.MinValue = 0.0R
        Me.dfRepOdbcTest.Name = "dfRepOdbcTest"
        Me.dfRepOdbcTest.OldName = ""
        Me.dfRepOdbcTest.PrimaryKey = False
        Me.dfRepOdbcTest.PrimaryKeyIndex = 0
        Me.dfRepOdbcTest.ReadOnly = True
        Me.dfRepOdbcTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfRepOdbcTest.ReadOnlyField = True
        Me.dfRepOdbcTest.ReducedEditable = False
        Me.dfRepOdbcTest.ShowHelp = False
        Me.dfRepOdbcTest.Size = New System.Drawing.Size(59, 23)
        Me.dfRepOdbcTest.SubMask = ""
        Me.dfRepOdbcTest.TabIndex = 3
        Me.dfRepOdbcTest.TextOnlyEditable = False
        Me.dfRepOdbcTest.ToolTipText = ""
        Me.dfRepOdbcTest.Valence = 0
        Me.dfRepOdbcTest.Value = ""
        '
        'dfRepOdbc
        '
        Me.dfRepOdbc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfRepOdbc.AutoTime = False
        Me.dfRepOdbc.BackColor = System.Drawing.SystemColors.Control
        Me.dfRepOdbc.Code = Nothing
        Me.dfRepOdbc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfRepOdbc.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfRepOdbc.Editable = False
        Me.dfRepOdbc.ErrorProvider = True
        Me.dfRepOdbc.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfRepOdbc.FitToGrid = False
        Me.dfRepOdbc.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfRepOdbc.FixLanguage = False
        Me.dfRepOdbc.Format = ""
        Me.dfRepOdbc.HelpKeyword = Nothing
        Me.dfRepOdbc.HelpNamespace = Nothing
        Me.dfRepOdbc.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfRepOdbc.HelpString = Nothing
        Me.dfRepOdbc.Location = New System.Drawing.Point(188, 22)
        Me.dfRepOdbc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfRepOdbc.Mark = False
        Me.dfRepOdbc.Mask = ""
        Me.dfRepOdbc.MaxValue = 0.0R
        Me.dfRepOdbc.MinValue = 0.0R
        Me.dfRepOdbc.Name = "dfRepOdbc"
        Me.dfRepOdbc.OldName = ""
        Me.dfRepOdbc.PrimaryKey = False
        Me.dfRepOdbc.PrimaryKeyIndex = 0
        Me.dfRepOdbc.ReadOnly = True
        Me.dfRepOdbc.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfRepOdbc.ReadOnlyField = True
        Me.dfRepOdbc.ReducedEditable = False
        Me.dfRepOdbc.ShowHelp = False
        Me.dfRepOdbc.Size = New System.Drawing.Size(405, 23)
        Me.dfRepOdbc.SubMask = ""
        Me.dfRepOdbc.TabIndex = 1
        Me.dfRepOdbc.TextOnlyEditable = False
        Me.dfRepOdbc.ToolTipText = ""
        Me.dfRepOdbc.Valence = 0
        Me.dfRepOdbc.Value = ""
        '
        'lbRepOdbc
        '
        Me.lbRepOdbc.AutoEllipsis = True
        Me.lbRepOdbc.AutoSize = True
        Me.lbRepOdbc.Editable = False
        Me.lbRepOdbc.FitToGrid = False
        Me.lbRepOdbc.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRepOdbc.FixLanguage = False
        Me.lbRepOdbc.Glass = False
        Me.lbRepOdbc.Heading = False
        Me.lbRepOdbc.HelpKeyword = Nothing
        Me.lbRepOdbc.HelpNamespace = Nothing
        Me.lbRepOdbc.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRepOdbc.HelpString = Nothing
        Me.lbRepOdbc.Location = New System.Drawing.Point(7, 27)
        Me.lbRepOdbc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbRepOdbc.Mark = False
        Me.lbRepOdbc.Name = "lbRepOdbc"
        Me.lbRepOdbc.ReducedEditable = False
        Me.lbRepOdbc.ShowHelp = False
        Me.lbRepOdbc.Size = New System.Drawing.Size(98, 15)
        Me.lbRepOdbc.TabIndex = 0
        Me.lbRepOdbc.Text = "CyneDexRep"
        Me.lbRepOdbc.TextOnlyEditable = False
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = CType(0, Controls1.PushButton.eButtonType)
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
        Me.pbCancel.Location = New System.Drawing.Point(687, 449)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = CType(0, Controls1.PushButton.ePicture)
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
        'frSqlite
        '
        Me.frSqlite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frSqlite.Controls.Add(Me.dfSqliteLanguageTime)
        Me.frSqlite.Controls.Add(Me.dfSqliteRepTime)
        Me.frSqlite.Controls.Add(Me.dfSqlitePathTime)
        Me.frSqlite.Controls.Add(Me.dfSqliteNetTime)
        Me.frSqlite.Controls.Add(Me.pbSqliteLanguage)
        Me.frSqlite.Controls.Add(Me.pbSqliteRep)
        Me.frSqlite.Controls.Add(Me.pbSqlitePath)
        Me.frSqlite.Controls.Add(Me.pbSqliteNet)
        Me.frSqlite.Controls.Add(Me.dfSqlitePathTest)
        Me.frSqlite.Controls.Add(Me.dfSqlitePath)
        Me.frSqlite.Controls.Add(Me.lbSqlitePath)
        Me.frSqlite.Controls.Add(Me.dfSqliteLanguageTest)
        Me.frSqlite.Controls.Add(Me.dfSqliteLanguage)
        Me.frSqlite.Controls.Add(Me.lbSqliteLanguage)
        Me.frSqlite.Controls.Add(Me.dfSqliteRepTest)
        Me.frSqlite.Controls.Add(Me.dfSqliteRep)
        Me.frSqlite.Controls.Add(Me.dfSqliteNetTest)
        Me.frSqlite.Controls.Add(Me.dfSqliteNet)
        Me.frSqlite.Controls.Add(Me.lbSqliteRep)
        Me.frSqlite.Controls.Add(Me.lbSqliteNet)
        Me.frSqlite.Editable = False
        Me.frSqlite.FitToGrid = False
        Me.frSqlite.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSqlite.FixLanguage = False
        Me.frSqlite.Glass = False
        Me.frSqlite.Location = New System.Drawing.Point(18, 299)
        Me.frSqlite.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSqlite.Mark = False
        Me.frSqlite.Name = "frSqlite"
        Me.frSqlite.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSqlite.ReducedEditable = False
        Me.frSqlite.Root = False
        Me.frSqlite.Size = New System.Drawing.Size(770, 144)
        Me.frSqlite.TabIndex = 4
        Me.frSqlite.TabStop = False
        Me.frSqlite.Text = "SQLite (-sqlite /sqlite)"
        Me.frSqlite.TextOnlyEditable = False
        Me.frSqlite.TranslateDeleteQuestion = ""
        '
        'dfSqliteLanguageTime
        '
        Me.dfSqliteLanguageTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteLanguageTime.AutoTime = False
        Me.dfSqliteLanguageTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteLanguageTime.Code = Nothing
        Me.dfSqliteLanguageTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteLanguageTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteLanguageTime.Editable = False
        Me.dfSqliteLanguageTime.ErrorProvider = True
        Me.dfSqliteLanguageTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteLanguageTime.FitToGrid = False
        Me.dfSqliteLanguageTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteLanguageTime.FixLanguage = False
        Me.dfSqliteLanguageTime.Format = ""
        Me.dfSqliteLanguageTime.HelpKeyword = Nothing
        Me.dfSqliteLanguageTime.HelpNamespace = Nothing
        Me.dfSqliteLanguageTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteLanguageTime.HelpString = Nothing
        Me.dfSqliteLanguageTime.Location = New System.Drawing.Point(601, 108)
        Me.dfSqliteLanguageTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteLanguageTime.Mark = False
        Me.dfSqliteLanguageTime.Mask = ""
        Me.dfSqliteLanguageTime.MaxValue = 0.0R
        Me.dfSqliteLanguageTime.MinValue = 0.0R
        Me.dfSqliteLanguageTime.Name = "dfSqliteLanguageTime"
        Me.dfSqliteLanguageTime.OldName = ""
        Me.dfSqliteLanguageTime.PrimaryKey = False
        Me.dfSqliteLanguageTime.PrimaryKeyIndex = 0
        Me.dfSqliteLanguageTime.ReadOnly = True
        Me.dfSqliteLanguageTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteLanguageTime.ReadOnlyField = True
        Me.dfSqliteLanguageTime.ReducedEditable = False
        Me.dfSqliteLanguageTime.ShowHelp = False
        Me.dfSqliteLanguageTime.Size = New System.Drawing.Size(59, 23)
        Me.dfSqliteLanguageTime.SubMask = ""
        Me.dfSqliteLanguageTime.TabIndex = 17
        Me.dfSqliteLanguageTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfSqliteLanguageTime.TextOnlyEditable = False
        Me.dfSqliteLanguageTime.ToolTipText = ""
        Me.dfSqliteLanguageTime.Valence = 0
        Me.dfSqliteLanguageTime.Value = ""
        '
        'dfSqliteRepTime
        '
        Me.dfSqliteRepTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteRepTime.AutoTime = False
        Me.dfSqliteRepTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteRepTime.Code = Nothing
        Me.dfSqliteRepTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteRepTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteRepTime.Editable = False
        Me.dfSqliteRepTime.ErrorProvider = True
        Me.dfSqliteRepTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteRepTime.FitToGrid = False
        Me.dfSqliteRepTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteRepTime.FixLanguage = False
        Me.dfSqliteRepTime.Format = ""
        Me.dfSqliteRepTime.HelpKeyword = Nothing
        Me.dfSqliteRepTime.HelpNamespace = Nothing
        Me.dfSqliteRepTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteRepTime.HelpString = Nothing
        Me.dfSqliteRepTime.Location = New System.Drawing.Point(601, 78)
        Me.dfSqliteRepTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteRepTime.Mark = False
        Me.dfSqliteRepTime.Mask = ""
        Me.dfSqliteRepTime.MaxValue = 0.0R
        Me.dfSqliteRepTime.MinValue = 0.0R
        Me.dfSqliteRepTime.Name = "dfSqliteRepTime"
        Me.dfSqliteRepTime.OldName = ""
        Me.dfSqliteRepTime.PrimaryKey = False
        Me.dfSqliteRepTime.PrimaryKeyIndex = 0
        Me.dfSqliteRepTime.ReadOnly = True
        Me.dfSqliteRepTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteRepTime.ReadOnlyField = True
        Me.dfSqliteRepTime.ReducedEditable = False
        Me.dfSqliteRepTime.ShowHelp = False
        Me.dfSqliteRepTime.Size = New System.Drawing.Size(59, 23)
        Me.dfSqliteRepTime.SubMask = ""
        Me.dfSqliteRepTime.TabIndex = 12
        Me.dfSqliteRepTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfSqliteRepTime.TextOnlyEditable = False
        Me.dfSqliteRepTime.ToolTipText = ""
        Me.dfSqliteRepTime.Valence = 0
        Me.dfSqliteRepTime.Value = ""
        '
        'dfSqlitePathTime
        '
        Me.dfSqlitePathTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqlitePathTime.AutoTime = False
        Me.dfSqlitePathTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqlitePathTime.Code = Nothing
        Me.dfSqlitePathTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqlitePathTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqlitePathTime.Editable = False
        Me.dfSqlitePathTime.ErrorProvider = True
        Me.dfSqlitePathTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqlitePathTime.FitToGrid = False
        Me.dfSqlitePathTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqlitePathTime.FixLanguage = False
        Me.dfSqlitePathTime.Format = ""
        Me.dfSqlitePathTime.HelpKeyword = Nothing
        Me.dfSqlitePathTime.HelpNamespace = Nothing
        Me.dfSqlitePathTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqlitePathTime.HelpString = Nothing
        Me.dfSqlitePathTime.Location = New System.Drawing.Point(601, 48)
        Me.dfSqlitePathTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqlitePathTime.Mark = False
        Me.dfSqlitePathTime.Mask = ""
        Me.dfSqlitePathTime.MaxValue = 0.0R
        Me.dfSqlitePathTime.MinValue = 0.0R
        Me.dfSqlitePathTime.Name = "dfSqlitePathTime"
        Me.dfSqlitePathTime.OldName = ""
        Me.dfSqlitePathTime.PrimaryKey = False
        Me.dfSqlitePathTime.PrimaryKeyIndex = 0
        Me.dfSqlitePathTime.ReadOnly = True
        Me.dfSqlitePathTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqlitePathTime.ReadOnlyField = True
        Me.dfSqlitePathTime.ReducedEditable = False
        Me.dfSqlitePathTime.ShowHelp = False
        Me.dfSqlitePathTime.Size = New System.Drawing.Size(59, 23)
        Me.dfSqlitePathTime.SubMask = ""
        Me.dfSqlitePathTime.TabIndex = 7
        Me.dfSqlitePathTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfSqlitePathTime.TextOnlyEditable = False
        Me.dfSqlitePathTime.ToolTipText = ""
        Me.dfSqlitePathTime.Valence = 0
        Me.dfSqlitePathTime.Value = ""
        '
        'dfSqliteNetTime
        '
        Me.dfSqliteNetTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteNetTime.AutoTime = False
        Me.dfSqliteNetTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteNetTime.Code = Nothing
        Me.dfSqliteNetTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteNetTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteNetTime.Editable = False
        Me.dfSqliteNetTime.ErrorProvider = True
        Me.dfSqliteNetTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteNetTime.FitToGrid = False
        Me.dfSqliteNetTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteNetTime.FixLanguage = False
        Me.dfSqliteNetTime.Format = ""
        Me.dfSqliteNetTime.HelpKeyword = Nothing
        Me.dfSqliteNetTime.HelpNamespace = Nothing
        Me.dfSqliteNetTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteNetTime.HelpString = Nothing
        Me.dfSqliteNetTime.Location = New System.Drawing.Point(601, 18)
        Me.dfSqliteNetTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteNetTime.Mark = False
        Me.dfSqliteNetTime.Mask = ""
        Me.dfSqliteNetTime.MaxValue = 0.0R
        Me.dfSqliteNetTime.MinValue = 0.0R
        Me.dfSqliteNetTime.Name = "dfSqliteNetTime"
        Me.dfSqliteNetTime.OldName = ""
        Me.dfSqliteNetTime.PrimaryKey = False
        Me.dfSqliteNetTime.PrimaryKeyIndex = 0
        Me.dfSqliteNetTime.ReadOnly = True
        Me.dfSqliteNetTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteNetTime.ReadOnlyField = True
        Me.dfSqliteNetTime.ReducedEditable = False
        Me.dfSqliteNetTime.ShowHelp = False
        Me.dfSqliteNetTime.Size = New System.Drawing.Size(59, 23)
        Me.dfSqliteNetTime.SubMask = ""
        Me.dfSqliteNetTime.TabIndex = 2
        Me.dfSqliteNetTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfSqliteNetTime.TextOnlyEditable = False
        Me.dfSqliteNetTime.ToolTipText = ""
        Me.dfSqliteNetTime.Valence = 0
        Me.dfSqliteNetTime.Value = ""
        '
        'pbSqliteLanguage
        '
        Me.pbSqliteLanguage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSqliteLanguage.AutoEllipsis = True
        Me.pbSqliteLanguage.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbSqliteLanguage.Code = Nothing
        Me.pbSqliteLanguage.Editable = False
        Me.pbSqliteLanguage.File = Nothing
        Me.pbSqliteLanguage.FileFilter = Nothing
        Me.pbSqliteLanguage.FitToGrid = False
        Me.pbSqliteLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSqliteLanguage.FixLanguage = False
        Me.pbSqliteLanguage.HelpKeyword = Nothing
        Me.pbSqliteLanguage.HelpNamespace = Nothing
        Me.pbSqliteLanguage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSqliteLanguage.HelpString = Nothing
        Me.pbSqliteLanguage.Image = CType(resources.GetObject("pbSqliteLanguage.Image"), System.Drawing.Image)
        Me.pbSqliteLanguage.Location = New System.Drawing.Point(735, 106)
        Me.pbSqliteLanguage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSqliteLanguage.Mark = False
        Me.pbSqliteLanguage.Name = "pbSqliteLanguage"
        Me.pbSqliteLanguage.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbSqliteLanguage.ReducedEditable = False
        Me.pbSqliteLanguage.Report = Nothing
        Me.pbSqliteLanguage.ShowHelp = False
        Me.pbSqliteLanguage.Size = New System.Drawing.Size(28, 28)
        Me.pbSqliteLanguage.TabIndex = 19
        Me.pbSqliteLanguage.TextOnlyEditable = False
        Me.pbSqliteLanguage.ToolTipText = ""
        Me.pbSqliteLanguage.TransparentColor = "#D4D0C8"
        Me.pbSqliteLanguage.UserdefindPicture = Nothing
        Me.pbSqliteLanguage.UseVisualStyleBackColor = True
        Me.pbSqliteLanguage.Valence = 0
        '
        'pbSqliteRep
        '
        Me.pbSqliteRep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSqliteRep.AutoEllipsis = True
        Me.pbSqliteRep.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbSqliteRep.Code = Nothing
        Me.pbSqliteRep.Editable = False
        Me.pbSqliteRep.File = Nothing
        Me.pbSqliteRep.FileFilter = Nothing
        Me.pbSqliteRep.FitToGrid = False
        Me.pbSqliteRep.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSqliteRep.FixLanguage = False
        Me.pbSqliteRep.HelpKeyword = Nothing
        Me.pbSqliteRep.HelpNamespace = Nothing
        Me.pbSqliteRep.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSqliteRep.HelpString = Nothing
        Me.pbSqliteRep.Image = CType(resources.GetObject("pbSqliteRep.Image"), System.Drawing.Image)
        Me.pbSqliteRep.Location = New System.Drawing.Point(735, 76)
        Me.pbSqliteRep.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSqliteRep.Mark = False
        Me.pbSqliteRep.Name = "pbSqliteRep"
        Me.pbSqliteRep.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbSqliteRep.ReducedEditable = False
        Me.pbSqliteRep.Report = Nothing
        Me.pbSqliteRep.ShowHelp = False
        Me.pbSqliteRep.Size = New System.Drawing.Size(28, 28)
        Me.pbSqliteRep.TabIndex = 14
        Me.pbSqliteRep.TextOnlyEditable = False
        Me.pbSqliteRep.ToolTipText = ""
        Me.pbSqliteRep.TransparentColor = "#D4D0C8"
        Me.pbSqliteRep.UserdefindPicture = Nothing
        Me.pbSqliteRep.UseVisualStyleBackColor = True
        Me.pbSqliteRep.Valence = 0
        '
        'pbSqlitePath
        '
        Me.pbSqlitePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSqlitePath.AutoEllipsis = True
        Me.pbSqlitePath.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbSqlitePath.Code = Nothing
        Me.pbSqlitePath.Editable = False
        Me.pbSqlitePath.File = Nothing
        Me.pbSqlitePath.FileFilter = Nothing
        Me.pbSqlitePath.FitToGrid = False
        Me.pbSqlitePath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSqlitePath.FixLanguage = False
        Me.pbSqlitePath.HelpKeyword = Nothing
        Me.pbSqlitePath.HelpNamespace = Nothing
        Me.pbSqlitePath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSqlitePath.HelpString = Nothing
        Me.pbSqlitePath.Image = CType(resources.GetObject("pbSqlitePath.Image"), System.Drawing.Image)
        Me.pbSqlitePath.Location = New System.Drawing.Point(735, 46)
        Me.pbSqlitePath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSqlitePath.Mark = False
        Me.pbSqlitePath.Name = "pbSqlitePath"
        Me.pbSqlitePath.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbSqlitePath.ReducedEditable = False
        Me.pbSqlitePath.Report = Nothing
        Me.pbSqlitePath.ShowHelp = False
        Me.pbSqlitePath.Size = New System.Drawing.Size(28, 28)
        Me.pbSqlitePath.TabIndex = 9
        Me.pbSqlitePath.TextOnlyEditable = False
        Me.pbSqlitePath.ToolTipText = ""
        Me.pbSqlitePath.TransparentColor = "#D4D0C8"
        Me.pbSqlitePath.UserdefindPicture = Nothing
        Me.pbSqlitePath.UseVisualStyleBackColor = True
        Me.pbSqlitePath.Valence = 0
        '
        'pbSqliteNet
        '
        Me.pbSqliteNet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSqliteNet.AutoEllipsis = True
        Me.pbSqliteNet.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbSqliteNet.Code = Nothing
        Me.pbSqliteNet.Editable = False
        Me.pbSqliteNet.File = Nothing
        Me.pbSqliteNet.FileFilter = Nothing
        Me.pbSqliteNet.FitToGrid = False
        Me.pbSqliteNet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSqliteNet.FixLanguage = False
        Me.pbSqliteNet.HelpKeyword = Nothing
        Me.pbSqliteNet.HelpNamespace = Nothing
        Me.pbSqliteNet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSqliteNet.HelpString = Nothing
        Me.pbSqliteNet.Image = CType(resources.GetObject("pbSqliteNet.Image"), System.Drawing.Image)
        Me.pbSqliteNet.Location = New System.Drawing.Point(735, 16)
        Me.pbSqliteNet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSqliteNet.Mark = False
        Me.pbSqliteNet.Name = "pbSqliteNet"
        Me.pbSqliteNet.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbSqliteNet.ReducedEditable = False
        Me.pbSqliteNet.Report = Nothing
        Me.pbSqliteNet.ShowHelp = False
        Me.pbSqliteNet.Size = New System.Drawing.Size(28, 28)
        Me.pbSqliteNet.TabIndex = 4
        Me.pbSqliteNet.TextOnlyEditable = False
        Me.pbSqliteNet.ToolTipText = ""
        Me.pbSqliteNet.TransparentColor = "#D4D0C8"
        Me.pbSqliteNet.UserdefindPicture = Nothing
        Me.pbSqliteNet.UseVisualStyleBackColor = True
        Me.pbSqliteNet.Valence = 0
        '
        'dfSqlitePathTest
        '
        Me.dfSqlitePathTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqlitePathTest.AutoTime = False
        Me.dfSqlitePathTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqlitePathTest.Code = Nothing
        Me.dfSqlitePathTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqlitePathTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqlitePathTest.Editable = False
        Me.dfSqlitePathTest.ErrorProvider = True
        Me.dfSqlitePathTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqlitePathTest.FitToGrid = False
        Me.dfSqlitePathTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqlitePathTest.FixLanguage = False
        Me.dfSqlitePathTest.Format = ""
        Me.dfSqlitePathTest.HelpKeyword = Nothing
        Me.dfSqlitePathTest.HelpNamespace = Nothing
        Me.dfSqlitePathTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqlitePathTest.HelpString = Nothing
        Me.dfSqlitePathTest.Location = New System.Drawing.Point(667, 48)
        Me.dfSqlitePathTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqlitePathTest.Mark = False
        Me.dfSqlitePathTest.Mask = ""
        Me.dfSqlitePathTest.MaxValue = 0.0R
        Me.dfSqlitePathTest.MinValue = 0.0R
        Me.dfSqlitePathTest.Name = "dfSqlitePathTest"
        Me.dfSqlitePathTest.OldName = ""
        Me.dfSqlitePathTest.PrimaryKey = False
        Me.dfSqlitePathTest.PrimaryKeyIndex = 0
        Me.dfSqlitePathTest.ReadOnly = True
        Me.dfSqlitePathTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqlitePathTest.ReadOnlyField = True
        Me.dfSqlitePathTest.ReducedEditable = False
        Me.dfSqlitePathTest.ShowHelp = False
        Me.dfSqlitePathTest.Size = New System.Drawing.Size(59, 23)
        Me.dfSqlitePathTest.SubMask = ""
        Me.dfSqlitePathTest.TabIndex = 8
        Me.dfSqlitePathTest.TextOnlyEditable = False
        Me.dfSqlitePathTest.ToolTipText = ""
        Me.dfSqlitePathTest.Valence = 0
        Me.dfSqlitePathTest.Value = ""
        '
        'dfSqlitePath
        '
        Me.dfSqlitePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqlitePath.AutoTime = False
        Me.dfSqlitePath.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqlitePath.Code = Nothing
        Me.dfSqlitePath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqlitePath.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqlitePath.Editable = False
        Me.dfSqlitePath.ErrorProvider = True
        Me.dfSqlitePath.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqlitePath.FitToGrid = False
        Me.dfSqlitePath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqlitePath.FixLanguage = False
        Me.dfSqlitePath.Format = ""
        Me.dfSqlitePath.HelpKeyword = Nothing
        Me.dfSqlitePath.HelpNamespace = Nothing
        Me.dfSqlitePath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqlitePath.HelpString = Nothing
        Me.dfSqlitePath.Location = New System.Drawing.Point(188, 48)
        Me.dfSqlitePath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqlitePath.Mark = False
        Me.dfSqlitePath.Mask = ""
        Me.dfSqlitePath.MaxValue = 0.0R
        Me.dfSqlitePath.MinValue = 0.0R
        Me.dfSqlitePath.Name = "dfSqlitePath"
        Me.dfSqlitePath.OldName = ""
        Me.dfSqlitePath.PrimaryKey = False
        Me.dfSqlitePath.PrimaryKeyIndex = 0
        Me.dfSqlitePath.ReadOnly = True
        Me.dfSqlitePath.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqlitePath.ReadOnlyField = True
        Me.dfSqlitePath.ReducedEditable = False
        Me.dfSqlitePath.ShowHelp = False
        Me.dfSqlitePath.Size = New System.Drawing.Size(405, 23)
        Me.dfSqlitePath.SubMask = ""
        Me.dfSqlitePath.TabIndex = 6
        Me.dfSqlitePath.TextOnlyEditable = False
        Me.dfSqlitePath.ToolTipText = ""
        Me.dfSqlitePath.Valence = 0
        Me.dfSqlitePath.Value = ""
        '
        'lbSqlitePath
        '
        Me.lbSqlitePath.AutoEllipsis = True
        Me.lbSqlitePath.AutoSize = True
        Me.lbSqlitePath.Editable = False
        Me.lbSqlitePath.FitToGrid = False
        Me.lbSqlitePath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSqlitePath.FixLanguage = False
        Me.lbSqlitePath.Glass = False
        Me.lbSqlitePath.Heading = False
        Me.lbSqlitePath.HelpKeyword = Nothing
        Me.lbSqlitePath.HelpNamespace = Nothing
        Me.lbSqlitePath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSqlitePath.HelpString = Nothing
        Me.lbSqlitePath.Location = New System.Drawing.Point(7, 53)
        Me.lbSqlitePath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSqlitePath.Mark = False
        Me.lbSqlitePath.Name = "lbSqlitePath"
        Me.lbSqlitePath.ReducedEditable = False
        Me.lbSqlitePath.ShowHelp = False
        Me.lbSqlitePath.Size = New System.Drawing.Size(133, 15)
        Me.lbSqlitePath.TabIndex = 5
        Me.lbSqlitePath.Text = "CyneDex (-DbPath)"
        Me.lbSqlitePath.TextOnlyEditable = False
        '
        'dfSqliteLanguageTest
        '
        Me.dfSqliteLanguageTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteLanguageTest.AutoTime = False
        Me.dfSqliteLanguageTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteLanguageTest.Code = Nothing
        Me.dfSqliteLanguageTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteLanguageTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteLanguageTest.Editable = False
        Me.dfSqliteLanguageTest.ErrorProvider = True
        Me.dfSqliteLanguageTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteLanguageTest.FitToGrid = False
        Me.dfSqliteLanguageTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteLanguageTest.FixLanguage = False
        Me.dfSqliteLanguageTest.Format = ""
        Me.dfSqliteLanguageTest.HelpKeyword = Nothing
        Me.dfSqliteLanguageTest.HelpNamespace = Nothing
        Me.dfSqliteLanguageTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteLanguageTest.HelpString = Nothing
        Me.dfSqliteLanguageTest.Location = New System.Drawing.Point(667, 108)
        Me.dfSqliteLanguageTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteLanguageTest.Mark = False
        Me.dfSqliteLanguageTest.Mask = ""
        Me.dfSqliteLanguageTest.MaxValue = 0.0R
        Me.dfSqliteLanguageTest.MinValue = 0.0R
        Me.dfSqliteLanguageTest.Name = "dfSqliteLanguageTest"
        Me.dfSqliteLanguageTest.OldName = ""
        Me.dfSqliteLanguageTest.PrimaryKey = False
        Me.dfSqliteLanguageTest.PrimaryKeyIndex = 0
        Me.dfSqliteLanguageTest.ReadOnly = True
        Me.dfSqliteLanguageTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteLanguageTest.ReadOnlyField = True
        Me.dfSqliteLanguageTest.ReducedEditable = False
        Me.dfSqliteLanguageTest.ShowHelp = False
        Me.dfSqliteLanguageTest.Size = New System.Drawing.Size(59, 23)
        Me.dfSqliteLanguageTest.SubMask = ""
        Me.dfSqliteLanguageTest.TabIndex = 18
        Me.dfSqliteLanguageTest.TextOnlyEditable = False
        Me.dfSqliteLanguageTest.ToolTipText = ""
        Me.dfSqliteLanguageTest.Valence = 0
        Me.dfSqliteLanguageTest.Value = ""
        '
        'dfSqliteLanguage
        '
        Me.dfSqliteLanguage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteLanguage.AutoTime = False
        Me.dfSqliteLanguage.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteLanguage.Code = Nothing
        Me.dfSqliteLanguage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteLanguage.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteLanguage.Editable = False
        Me.dfSqliteLanguage.ErrorProvider = True
        Me.dfSqliteLanguage.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteLanguage.FitToGrid = False
        Me.dfSqliteLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteLanguage.FixLanguage = False
        Me.dfSqliteLanguage.Format = ""
        Me.dfSqliteLanguage.HelpKeyword = Nothing
        Me.dfSqliteLanguage.HelpNamespace = Nothing
        Me.dfSqliteLanguage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteLanguage.HelpString = Nothing
        Me.dfSqliteLanguage.Location = New System.Drawing.Point(188, 108)
        Me.dfSqliteLanguage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteLanguage.Mark = False
        Me.dfSqliteLanguage.Mask = ""
        Me.dfSqliteLanguage.MaxValue = 0.0R
        Me.dfSqliteLanguage.MinValue = 0.0R
        Me.dfSqliteLanguage.Name = "dfSqliteLanguage"
        Me.dfSqliteLanguage.OldName = ""
        Me.dfSqliteLanguage.PrimaryKey = False
        Me.dfSqliteLanguage.PrimaryKeyIndex = 0
        Me.dfSqliteLanguage.ReadOnly = True
        Me.dfSqliteLanguage.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteLanguage.ReadOnlyField = True
        Me.dfSqliteLanguage.ReducedEditable = False
        Me.dfSqliteLanguage.ShowHelp = False
        Me.dfSqliteLanguage.Size = New System.Drawing.Size(405, 23)
        Me.dfSqliteLanguage.SubMask = ""
        Me.dfSqliteLanguage.TabIndex = 16
        Me.dfSqliteLanguage.TextOnlyEditable = False
        Me.dfSqliteLanguage.ToolTipText = ""
        Me.dfSqliteLanguage.Valence = 0
        Me.dfSqliteLanguage.Value = ""
        '
        'lbSqliteLanguage
        '
        Me.lbSqliteLanguage.AutoEllipsis = True
        Me.lbSqliteLanguage.AutoSize = True
        Me.lbSqliteLanguage.Editable = False
        Me.lbSqliteLanguage.FitToGrid = False
        Me.lbSqliteLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSqliteLanguage.FixLanguage = False
        Me.lbSqliteLanguage.Glass = False
        Me.lbSqliteLanguage.Heading = False
        Me.lbSqliteLanguage.HelpKeyword = Nothing
        Me.lbSqliteLanguage.HelpNamespace = Nothing
        Me.lbSqliteLanguage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSqliteLanguage.HelpString = Nothing
        Me.lbSqliteLanguage.Location = New System.Drawing.Point(7, 113)
        Me.lbSqliteLanguage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSqliteLanguage.Mark = False
        Me.lbSqliteLanguage.Name = "lbSqliteLanguage"
        Me.lbSqliteLanguage.ReducedEditable = False
        Me.lbSqliteLanguage.ShowHelp = False
        Me.lbSqliteLanguage.Size = New System.Drawing.Size(95, 15)
        Me.lbSqliteLanguage.TabIndex = 15
        Me.lbSqliteLanguage.Text = "Language (local)"
        Me.lbSqliteLanguage.TextOnlyEditable = False
        '
        'dfSqliteRepTest
        '
        Me.dfSqliteRepTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteRepTest.AutoTime = False
        Me.dfSqliteRepTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteRepTest.Code = Nothing
        Me.dfSqliteRepTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteRepTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteRepTest.Editable = False
        Me.dfSqliteRepTest.ErrorProvider = True
        Me.dfSqliteRepTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteRepTest.FitToGrid = False
        Me.dfSqliteRepTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteRepTest.FixLanguage = False
        Me.dfSqliteRepTest.Format = ""
        Me.dfSqliteRepTest.HelpKeyword = Nothing
        Me.dfSqliteRepTest.HelpNamespace = Nothing
        Me.dfSqliteRepTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteRepTest.HelpString = Nothing
        Me.dfSqliteRepTest.Location = New System.Drawing.Point(667, 78)
        Me.dfSqliteRepTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteRepTest.Mark = False
        Me.dfSqliteRepTest.Mask = ""
        Me.dfSqliteRepTest.MaxValue = 0.0R
        Me.dfSqliteRepTest.MinValue = 0.0R
        Me.dfSqliteRepTest.Name = "dfSqliteRepTest"
        Me.dfSqliteRepTest.OldName = ""
        Me.dfSqliteRepTest.PrimaryKey = False
        Me.dfSqliteRepTest.PrimaryKeyIndex = 0
        Me.dfSqliteRepTest.ReadOnly = True
        Me.dfSqliteRepTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteRepTest.ReadOnlyField = True
        Me.dfSqliteRepTest.ReducedEditable = False
        Me.dfSqliteRepTest.ShowHelp = False
        Me.dfSqliteRepTest.Size = New System.Drawing.Size(59, 23)
        Me.dfSqliteRepTest.SubMask = ""
        Me.dfSqliteRepTest.TabIndex = 13
        Me.dfSqliteRepTest.TextOnlyEditable = False
        Me.dfSqliteRepTest.ToolTipText = ""
        Me.dfSqliteRepTest.Valence = 0
        Me.dfSqliteRepTest.Value = ""
        '
        'dfSqliteRep
        '
        Me.dfSqliteRep.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteRep.AutoTime = False
        Me.dfSqliteRep.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteRep.Code = Nothing
        Me.dfSqliteRep.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteRep.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteRep.Editable = False
        Me.dfSqliteRep.ErrorProvider = True
        Me.dfSqliteRep.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteRep.FitToGrid = False
        Me.dfSqliteRep.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteRep.FixLanguage = False
        Me.dfSqliteRep.Format = ""
        Me.dfSqliteRep.HelpKeyword = Nothing
        Me.dfSqliteRep.HelpNamespace = Nothing
        Me.dfSqliteRep.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteRep.HelpString = Nothing
        Me.dfSqliteRep.Location = New System.Drawing.Point(188, 78)
        Me.dfSqliteRep.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteRep.Mark = False
        Me.dfSqliteRep.Mask = ""
        Me.dfSqliteRep.MaxValue = 0.0R
        Me.dfSqliteRep.MinValue = 0.0R
        Me.dfSqliteRep.Name = "dfSqliteRep"
        Me.dfSqliteRep.OldName = ""
        Me.dfSqliteRep.PrimaryKey = False
        Me.dfSqliteRep.PrimaryKeyIndex = 0
        Me.dfSqliteRep.ReadOnly = True
        Me.dfSqliteRep.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteRep.ReadOnlyField = True
        Me.dfSqliteRep.ReducedEditable = False
        Me.dfSqliteRep.ShowHelp = False
        Me.dfSqliteRep.Size = New System.Drawing.Size(405, 23)
        Me.dfSqliteRep.SubMask = ""
        Me.dfSqliteRep.TabIndex = 11
        Me.dfSqliteRep.TextOnlyEditable = False
        Me.dfSqliteRep.ToolTipText = ""
        Me.dfSqliteRep.Valence = 0
        Me.dfSqliteRep.Value = ""
        '
        'dfSqliteNetTest
        '
        Me.dfSqliteNetTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteNetTest.AutoTime = False
        Me.dfSqliteNetTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteNetTest.Code = Nothing
        Me.dfSqliteNetTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteNetTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteNetTest.Editable = False
        Me.dfSqliteNetTest.ErrorProvider = True
        Me.dfSqliteNetTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteNetTest.FitToGrid = False
        Me.dfSqliteNetTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteNetTest.FixLanguage = False
        Me.dfSqliteNetTest.Format = ""
        Me.dfSqliteNetTest.HelpKeyword = Nothing
        Me.dfSqliteNetTest.HelpNamespace = Nothing
        Me.dfSqliteNetTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteNetTest.HelpString = Nothing
        Me.dfSqliteNetTest.Location = New System.Drawing.Point(667, 18)
        Me.dfSqliteNetTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteNetTest.Mark = False
        Me.dfSqliteNetTest.Mask = ""
        Me.dfSqliteNetTest.MaxValue = 0.0R
        Me.dfSqliteNetTest.MinValue = 0.0R
        Me.dfSqliteNetTest.Name = "dfSqliteNetTest"
        Me.dfSqliteNetTest.OldName = ""
        Me.dfSqliteNetTest.PrimaryKey = False
        Me.dfSqliteNetTest.PrimaryKeyIndex = 0
        Me.dfSqliteNetTest.ReadOnly = True
        Me.dfSqliteNetTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteNetTest.ReadOnlyField = True
        Me.dfSqliteNetTest.ReducedEditable = False
        Me.dfSqliteNetTest.ShowHelp = False
        Me.dfSqliteNetTest.Size = New System.Drawing.Size(59, 23)
        Me.dfSqliteNetTest.SubMask = ""
        Me.dfSqliteNetTest.TabIndex = 3
        Me.dfSqliteNetTest.TextOnlyEditable = False
        Me.dfSqliteNetTest.ToolTipText = ""
        Me.dfSqliteNetTest.Valence = 0
        Me.dfSqliteNetTest.Value = ""
        '
        'dfSqliteNet
        '
        Me.dfSqliteNet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqliteNet.AutoTime = False
        Me.dfSqliteNet.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqliteNet.Code = Nothing
        Me.dfSqliteNet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqliteNet.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqliteNet.Editable = False
        Me.dfSqliteNet.ErrorProvider = True
        Me.dfSqliteNet.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqliteNet.FitToGrid = False
        Me.dfSqliteNet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqliteNet.FixLanguage = False
        Me.dfSqliteNet.Format = ""
        Me.dfSqliteNet.HelpKeyword = Nothing
        Me.dfSqliteNet.HelpNamespace = Nothing
        Me.dfSqliteNet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqliteNet.HelpString = Nothing
        Me.dfSqliteNet.Location = New System.Drawing.Point(188, 18)
        Me.dfSqliteNet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqliteNet.Mark = False
        Me.dfSqliteNet.Mask = ""
        Me.dfSqliteNet.MaxValue = 0.0R
        Me.dfSqliteNet.MinValue = 0.0R
        Me.dfSqliteNet.Name = "dfSqliteNet"
        Me.dfSqliteNet.OldName = ""
        Me.dfSqliteNet.PrimaryKey = False
        Me.dfSqliteNet.PrimaryKeyIndex = 0
        Me.dfSqliteNet.ReadOnly = True
        Me.dfSqliteNet.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqliteNet.ReadOnlyField = True
        Me.dfSqliteNet.ReducedEditable = False
        Me.dfSqliteNet.ShowHelp = False
        Me.dfSqliteNet.Size = New System.Drawing.Size(405, 23)
        Me.dfSqliteNet.SubMask = ""
        Me.dfSqliteNet.TabIndex = 1
        Me.dfSqliteNet.TextOnlyEditable = False
        Me.dfSqliteNet.ToolTipText = ""
        Me.dfSqliteNet.Valence = 0
        Me.dfSqliteNet.Value = ""
        '
        'lbSqliteRep
        '
        Me.lbSqliteRep.AutoEllipsis = True
        Me.lbSqliteRep.AutoSize = True
        Me.lbSqliteRep.Editable = False
        Me.lbSqliteRep.FitToGrid = False
        Me.lbSqliteRep.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSqliteRep.FixLanguage = False
        Me.lbSqliteRep.Glass = False
        Me.lbSqliteRep.Heading = False
        Me.lbSqliteRep.HelpKeyword = Nothing
        Me.lbSqliteRep.HelpNamespace = Nothing
        Me.lbSqliteRep.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSqliteRep.HelpString = Nothing
        Me.lbSqliteRep.Location = New System.Drawing.Point(7, 83)
        Me.lbSqliteRep.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSqliteRep.Mark = False
        Me.lbSqliteRep.Name = "lbSqliteRep"
        Me.lbSqliteRep.ReducedEditable = False
        Me.lbSqliteRep.ShowHelp = False
        Me.lbSqliteRep.Size = New System.Drawing.Size(134, 15)
        Me.lbSqliteRep.TabIndex = 10
        Me.lbSqliteRep.Text = "CyneDexRep (local)"
        Me.lbSqliteRep.TextOnlyEditable = False
        '
        'lbSqliteNet
        '
        Me.lbSqliteNet.AutoEllipsis = True
        Me.lbSqliteNet.AutoSize = True
        Me.lbSqliteNet.Editable = False
        Me.lbSqliteNet.FitToGrid = False
        Me.lbSqliteNet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSqliteNet.FixLanguage = False
        Me.lbSqliteNet.Glass = False
        Me.lbSqliteNet.Heading = False
        Me.lbSqliteNet.HelpKeyword = Nothing
        Me.lbSqliteNet.HelpNamespace = Nothing
        Me.lbSqliteNet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSqliteNet.HelpString = Nothing
        Me.lbSqliteNet.Location = New System.Drawing.Point(7, 23)
        Me.lbSqliteNet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSqliteNet.Mark = False
        Me.lbSqliteNet.Name = "lbSqliteNet"
        Me.lbSqliteNet.ReducedEditable = False
        Me.lbSqliteNet.ShowHelp = False
        Me.lbSqliteNet.Size = New System.Drawing.Size(114, 15)
        Me.lbSqliteNet.TabIndex = 0
        Me.lbSqliteNet.Text = "CyneDex (local)"
        Me.lbSqliteNet.TextOnlyEditable = False
        '
        'frSqlserver
        '
        Me.frSqlserver.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frSqlserver.Controls.Add(Me.dfSqlServerTime)
        Me.frSqlserver.Controls.Add(Me.pbSqlServer)
        Me.frSqlserver.Controls.Add(Me.dfSqlServerTest)
        Me.frSqlserver.Controls.Add(Me.lbSqlServer)
        Me.frSqlserver.Controls.Add(Me.dfSqlServer)
        Me.frSqlserver.Editable = False
        Me.frSqlserver.FitToGrid = False
        Me.frSqlserver.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSqlserver.FixLanguage = False
        Me.frSqlserver.Glass = False
        Me.frSqlserver.Location = New System.Drawing.Point(18, 168)
        Me.frSqlserver.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSqlserver.Mark = False
        Me.frSqlserver.Name = "frSqlserver"
        Me.frSqlserver.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSqlserver.ReducedEditable = False
        Me.frSqlserver.Root = False
        Me.frSqlserver.Size = New System.Drawing.Size(770, 60)
        Me.frSqlserver.TabIndex = 2
        Me.frSqlserver.TabStop = False
        Me.frSqlserver.Text = "SQL Server (-sqlserver /sqlserver)"
        Me.frSqlserver.TextOnlyEditable = False
        Me.frSqlserver.TranslateDeleteQuestion = ""
        '
        'dfSqlServerTime
        '
        Me.dfSqlServerTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqlServerTime.AutoTime = False
        Me.dfSqlServerTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqlServerTime.Code = Nothing
        Me.dfSqlServerTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqlServerTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqlServerTime.Editable = False
        Me.dfSqlServerTime.ErrorProvider = True
        Me.dfSqlServerTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqlServerTime.FitToGrid = False
        Me.dfSqlServerTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqlServerTime.FixLanguage = False
        Me.dfSqlServerTime.Format = ""
        Me.dfSqlServerTime.HelpKeyword = Nothing
        Me.dfSqlServerTime.HelpNamespace = Nothing
        Me.dfSqlServerTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqlServerTime.HelpString = Nothing
        Me.dfSqlServerTime.Location = New System.Drawing.Point(601, 18)
        Me.dfSqlServerTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqlServerTime.Mark = False
        Me.dfSqlServerTime.Mask = ""
        Me.dfSqlServerTime.MaxValue = 0.0R
        Me.dfSqlServerTime.MinValue = 0.0R
        Me.dfSqlServerTime.Name = "dfSqlServerTime"
        Me.dfSqlServerTime.OldName = ""
        Me.dfSqlServerTime.PrimaryKey = False
        Me.dfSqlServerTime.PrimaryKeyIndex = 0
        Me.dfSqlServerTime.ReadOnly = True
        Me.dfSqlServerTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqlServerTime.ReadOnlyField = True
        Me.dfSqlServerTime.ReducedEditable = False
        Me.dfSqlServerTime.ShowHelp = False
        Me.dfSqlServerTime.Size = New System.Drawing.Size(59, 23)
        Me.dfSqlServerTime.SubMask = ""
        Me.dfSqlServerTime.TabIndex = 2
        Me.dfSqlServerTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfSqlServerTime.TextOnlyEditable = False
        Me.dfSqlServerTime.ToolTipText = ""
        Me.dfSqlServerTime.Valence = 0
        Me.dfSqlServerTime.Value = ""
        '
        'pbSqlServer
        '
        Me.pbSqlServer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSqlServer.AutoEllipsis = True
        Me.pbSqlServer.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbSqlServer.Code = Nothing
        Me.pbSqlServer.Editable = False
        Me.pbSqlServer.File = Nothing
        Me.pbSqlServer.FileFilter = Nothing
        Me.pbSqlServer.FitToGrid = False
        Me.pbSqlServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSqlServer.FixLanguage = False
        Me.pbSqlServer.HelpKeyword = Nothing
        Me.pbSqlServer.HelpNamespace = Nothing
        Me.pbSqlServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSqlServer.HelpString = Nothing
        Me.pbSqlServer.Image = CType(resources.GetObject("pbSqlServer.Image"), System.Drawing.Image)
        Me.pbSqlServer.Location = New System.Drawing.Point(735, 16)
        Me.pbSqlServer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSqlServer.Mark = False
        Me.pbSqlServer.Name = "pbSqlServer"
        Me.pbSqlServer.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbSqlServer.ReducedEditable = False
        Me.pbSqlServer.Report = Nothing
        Me.pbSqlServer.ShowHelp = False
        Me.pbSqlServer.Size = New System.Drawing.Size(28, 28)
        Me.pbSqlServer.TabIndex = 4
        Me.pbSqlServer.TextOnlyEditable = False
        Me.pbSqlServer.ToolTipText = ""
        Me.pbSqlServer.TransparentColor = "#D4D0C8"
        Me.pbSqlServer.UserdefindPicture = Nothing
        Me.pbSqlServer.UseVisualStyleBackColor = True
        Me.pbSqlServer.Valence = 0
        '
        'dfSqlServerTest
        '
        Me.dfSqlServerTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqlServerTest.AutoTime = False
        Me.dfSqlServerTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqlServerTest.Code = Nothing
        Me.dfSqlServerTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqlServerTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqlServerTest.Editable = False
        Me.dfSqlServerTest.ErrorProvider = True
        Me.dfSqlServerTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqlServerTest.FitToGrid = False
        Me.dfSqlServerTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqlServerTest.FixLanguage = False
        Me.dfSqlServerTest.Format = ""
        Me.dfSqlServerTest.HelpKeyword = Nothing
        Me.dfSqlServerTest.HelpNamespace = Nothing
        Me.dfSqlServerTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqlServerTest.HelpString = Nothing
        Me.dfSqlServerTest.Location = New System.Drawing.Point(667, 18)
        Me.dfSqlServerTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqlServerTest.Mark = False
        Me.dfSqlServerTest.Mask = ""
        Me.dfSqlServerTest.MaxValue = 0.0R
        Me.dfSqlServerTest.MinValue = 0.0R
        Me.dfSqlServerTest.Name = "dfSqlServerTest"
        Me.dfSqlServerTest.OldName = ""
        Me.dfSqlServerTest.PrimaryKey = False
        Me.dfSqlServerTest.PrimaryKeyIndex = 0
        Me.dfSqlServerTest.ReadOnly = True
        Me.dfSqlServerTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqlServerTest.ReadOnlyField = True
        Me.dfSqlServerTest.ReducedEditable = False
        Me.dfSqlServerTest.ShowHelp = False
        Me.dfSqlServerTest.Size = New System.Drawing.Size(59, 23)
        Me.dfSqlServerTest.SubMask = ""
        Me.dfSqlServerTest.TabIndex = 3
        Me.dfSqlServerTest.TextOnlyEditable = False
        Me.dfSqlServerTest.ToolTipText = ""
        Me.dfSqlServerTest.Valence = 0
        Me.dfSqlServerTest.Value = ""
        '
        'lbSqlServer
        '
        Me.lbSqlServer.AutoEllipsis = True
        Me.lbSqlServer.AutoSize = True
        Me.lbSqlServer.Editable = False
        Me.lbSqlServer.FitToGrid = False
        Me.lbSqlServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSqlServer.FixLanguage = False
        Me.lbSqlServer.Glass = False
        Me.lbSqlServer.Heading = False
        Me.lbSqlServer.HelpKeyword = Nothing
        Me.lbSqlServer.HelpNamespace = Nothing
        Me.lbSqlServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSqlServer.HelpString = Nothing
        Me.lbSqlServer.Location = New System.Drawing.Point(7, 23)
        Me.lbSqlServer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSqlServer.Mark = False
        Me.lbSqlServer.Name = "lbSqlServer"
        Me.lbSqlServer.ReducedEditable = False
        Me.lbSqlServer.ShowHelp = False
        Me.lbSqlServer.Size = New System.Drawing.Size(39, 15)
        Me.lbSqlServer.TabIndex = 0
        Me.lbSqlServer.Text = "Server"
        Me.lbSqlServer.TextOnlyEditable = False
        '
        'dfSqlServer
        '
        Me.dfSqlServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSqlServer.AutoTime = False
        Me.dfSqlServer.BackColor = System.Drawing.SystemColors.Control
        Me.dfSqlServer.Code = Nothing
        Me.dfSqlServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSqlServer.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSqlServer.Editable = False
        Me.dfSqlServer.ErrorProvider = True
        Me.dfSqlServer.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSqlServer.FitToGrid = False
        Me.dfSqlServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSqlServer.FixLanguage = False
        Me.dfSqlServer.Format = ""
        Me.dfSqlServer.HelpKeyword = Nothing
        Me.dfSqlServer.HelpNamespace = Nothing
        Me.dfSqlServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSqlServer.HelpString = Nothing
        Me.dfSqlServer.Location = New System.Drawing.Point(188, 18)
        Me.dfSqlServer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSqlServer.Mark = False
        Me.dfSqlServer.Mask = ""
        Me.dfSqlServer.MaxValue = 0.0R
        Me.dfSqlServer.MinValue = 0.0R
        Me.dfSqlServer.Name = "dfSqlServer"
        Me.dfSqlServer.OldName = ""
        Me.dfSqlServer.PrimaryKey = False
        Me.dfSqlServer.PrimaryKeyIndex = 0
        Me.dfSqlServer.ReadOnly = True
        Me.dfSqlServer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSqlServer.ReadOnlyField = True
        Me.dfSqlServer.ReducedEditable = False
        Me.dfSqlServer.ShowHelp = False
        Me.dfSqlServer.Size = New System.Drawing.Size(405, 23)
        Me.dfSqlServer.SubMask = ""
        Me.dfSqlServer.TabIndex = 1
        Me.dfSqlServer.TextOnlyEditable = False
        Me.dfSqlServer.ToolTipText = ""
        Me.dfSqlServer.Valence = 0
        Me.dfSqlServer.Value = ""
        '
        'frAdo
        '
        Me.frAdo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frAdo.Controls.Add(Me.dfAdoPathTime)
        Me.frAdo.Controls.Add(Me.dfAdoOdbcTime)
        Me.frAdo.Controls.Add(Me.pbAdoPath)
        Me.frAdo.Controls.Add(Me.pbAdoOdbc)
        Me.frAdo.Controls.Add(Me.dfAdoPathTest)
        Me.frAdo.Controls.Add(Me.dfAdoPath)
        Me.frAdo.Controls.Add(Me.dfAdoOdbcTest)
        Me.frAdo.Controls.Add(Me.dfAdoOdbc)
        Me.frAdo.Controls.Add(Me.lbAdoPath)
        Me.frAdo.Controls.Add(Me.lbAdoOdbc)
        Me.frAdo.Editable = False
        Me.frAdo.FitToGrid = False
        Me.frAdo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAdo.FixLanguage = False
        Me.frAdo.Glass = False
        Me.frAdo.Location = New System.Drawing.Point(18, 81)
        Me.frAdo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAdo.Mark = False
        Me.frAdo.Name = "frAdo"
        Me.frAdo.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAdo.ReducedEditable = False
        Me.frAdo.Root = False
        Me.frAdo.Size = New System.Drawing.Size(770, 81)
        Me.frAdo.TabIndex = 1
        Me.frAdo.TabStop = False
        Me.frAdo.Text = "ADO .Net"
        Me.frAdo.TextOnlyEditable = False
        Me.frAdo.TranslateDeleteQuestion = ""
        '
        'dfAdoPathTime
        '
        Me.dfAdoPathTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfAdoPathTime.AutoTime = False
        Me.dfAdoPathTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdoPathTime.Code = Nothing
        Me.dfAdoPathTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdoPathTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfAdoPathTime.Editable = False
        Me.dfAdoPathTime.ErrorProvider = True
        Me.dfAdoPathTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfAdoPathTime.FitToGrid = False
        Me.dfAdoPathTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdoPathTime.FixLanguage = False
        Me.dfAdoPathTime.Format = ""
        Me.dfAdoPathTime.HelpKeyword = Nothing
        Me.dfAdoPathTime.HelpNamespace = Nothing
        Me.dfAdoPathTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdoPathTime.HelpString = Nothing
        Me.dfAdoPathTime.Location = New System.Drawing.Point(601, 45)
        Me.dfAdoPathTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdoPathTime.Mark = False
        Me.dfAdoPathTime.Mask = ""
        Me.dfAdoPathTime.MaxValue = 0.0R
        Me.dfAdoPathTime.MinValue = 0.0R
        Me.dfAdoPathTime.Name = "dfAdoPathTime"
        Me.dfAdoPathTime.OldName = ""
        Me.dfAdoPathTime.PrimaryKey = False
        Me.dfAdoPathTime.PrimaryKeyIndex = 0
        Me.dfAdoPathTime.ReadOnly = True
        Me.dfAdoPathTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdoPathTime.ReadOnlyField = True
        Me.dfAdoPathTime.ReducedEditable = False
        Me.dfAdoPathTime.ShowHelp = False
        Me.dfAdoPathTime.Size = New System.Drawing.Size(59, 23)
        Me.dfAdoPathTime.SubMask = ""
        Me.dfAdoPathTime.TabIndex = 7
        Me.dfAdoPathTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfAdoPathTime.TextOnlyEditable = False
        Me.dfAdoPathTime.ToolTipText = ""
        Me.dfAdoPathTime.Valence = 0
        Me.dfAdoPathTime.Value = ""
        '
        'dfAdoOdbcTime
        '
        Me.dfAdoOdbcTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfAdoOdbcTime.AutoTime = False
        Me.dfAdoOdbcTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdoOdbcTime.Code = Nothing
        Me.dfAdoOdbcTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdoOdbcTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfAdoOdbcTime.Editable = False
        Me.dfAdoOdbcTime.ErrorProvider = True
        Me.dfAdoOdbcTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfAdoOdbcTime.FitToGrid = False
        Me.dfAdoOdbcTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdoOdbcTime.FixLanguage = False
        Me.dfAdoOdbcTime.Format = ""
        Me.dfAdoOdbcTime.HelpKeyword = Nothing
        Me.dfAdoOdbcTime.HelpNamespace = Nothing
        Me.dfAdoOdbcTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdoOdbcTime.HelpString = Nothing
        Me.dfAdoOdbcTime.Location = New System.Drawing.Point(601, 15)
        Me.dfAdoOdbcTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdoOdbcTime.Mark = False
        Me.dfAdoOdbcTime.Mask = ""
        Me.dfAdoOdbcTime.MaxValue = 0.0R
        Me.dfAdoOdbcTime.MinValue = 0.0R
        Me.dfAdoOdbcTime.Name = "dfAdoOdbcTime"
        Me.dfAdoOdbcTime.OldName = ""
        Me.dfAdoOdbcTime.PrimaryKey = False
        Me.dfAdoOdbcTime.PrimaryKeyIndex = 0
        Me.dfAdoOdbcTime.ReadOnly = True
        Me.dfAdoOdbcTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdoOdbcTime.ReadOnlyField = True
        Me.dfAdoOdbcTime.ReducedEditable = False
        Me.dfAdoOdbcTime.ShowHelp = False
        Me.dfAdoOdbcTime.Size = New System.Drawing.Size(59, 23)
        Me.dfAdoOdbcTime.SubMask = ""
        Me.dfAdoOdbcTime.TabIndex = 2
        Me.dfAdoOdbcTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfAdoOdbcTime.TextOnlyEditable = False
        Me.dfAdoOdbcTime.ToolTipText = ""
        Me.dfAdoOdbcTime.Valence = 0
        Me.dfAdoOdbcTime.Value = ""
        '
        'pbAdoPath
        '
        Me.pbAdoPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAdoPath.AutoEllipsis = True
        Me.pbAdoPath.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbAdoPath.Code = Nothing
        Me.pbAdoPath.Editable = False
        Me.pbAdoPath.File = Nothing
        Me.pbAdoPath.FileFilter = Nothing
        Me.pbAdoPath.FitToGrid = False
        Me.pbAdoPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAdoPath.FixLanguage = False
        Me.pbAdoPath.HelpKeyword = Nothing
        Me.pbAdoPath.HelpNamespace = Nothing
        Me.pbAdoPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAdoPath.HelpString = Nothing
        Me.pbAdoPath.Image = CType(resources.GetObject("pbAdoPath.Image"), System.Drawing.Image)
        Me.pbAdoPath.Location = New System.Drawing.Point(735, 43)
        Me.pbAdoPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbAdoPath.Mark = False
        Me.pbAdoPath.Name = "pbAdoPath"
        Me.pbAdoPath.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbAdoPath.ReducedEditable = False
        Me.pbAdoPath.Report = Nothing
        Me.pbAdoPath.ShowHelp = False
        Me.pbAdoPath.Size = New System.Drawing.Size(28, 28)
        Me.pbAdoPath.TabIndex = 9
        Me.pbAdoPath.TextOnlyEditable = False
        Me.pbAdoPath.ToolTipText = ""
        Me.pbAdoPath.TransparentColor = "#D4D0C8"
        Me.pbAdoPath.UserdefindPicture = Nothing
        Me.pbAdoPath.UseVisualStyleBackColor = True
        Me.pbAdoPath.Valence = 0
        '
        'pbAdoOdbc
        '
        Me.pbAdoOdbc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbAdoOdbc.AutoEllipsis = True
        Me.pbAdoOdbc.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbAdoOdbc.Code = Nothing
        Me.pbAdoOdbc.Editable = False
        Me.pbAdoOdbc.File = Nothing
        Me.pbAdoOdbc.FileFilter = Nothing
        Me.pbAdoOdbc.FitToGrid = False
        Me.pbAdoOdbc.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAdoOdbc.FixLanguage = False
        Me.pbAdoOdbc.HelpKeyword = Nothing
        Me.pbAdoOdbc.HelpNamespace = Nothing
        Me.pbAdoOdbc.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAdoOdbc.HelpString = Nothing
        Me.pbAdoOdbc.Image = CType(resources.GetObject("pbAdoOdbc.Image"), System.Drawing.Image)
        Me.pbAdoOdbc.Location = New System.Drawing.Point(735, 13)
        Me.pbAdoOdbc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbAdoOdbc.Mark = False
        Me.pbAdoOdbc.Name = "pbAdoOdbc"
        Me.pbAdoOdbc.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbAdoOdbc.ReducedEditable = False
        Me.pbAdoOdbc.Report = Nothing
        Me.pbAdoOdbc.ShowHelp = False
        Me.pbAdoOdbc.Size = New System.Drawing.Size(28, 28)
        Me.pbAdoOdbc.TabIndex = 4
        Me.pbAdoOdbc.TextOnlyEditable = False
        Me.pbAdoOdbc.ToolTipText = ""
        Me.pbAdoOdbc.TransparentColor = "#D4D0C8"
        Me.pbAdoOdbc.UserdefindPicture = Nothing
        Me.pbAdoOdbc.UseVisualStyleBackColor = True
        Me.pbAdoOdbc.Valence = 0
        '
        'dfAdoPathTest
        '
        Me.dfAdoPathTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfAdoPathTest.AutoTime = False
        Me.dfAdoPathTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdoPathTest.Code = Nothing
        Me.dfAdoPathTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdoPathTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfAdoPathTest.Editable = False
        Me.dfAdoPathTest.ErrorProvider = True
        Me.dfAdoPathTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfAdoPathTest.FitToGrid = False
        Me.dfAdoPathTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdoPathTest.FixLanguage = False
        Me.dfAdoPathTest.Format = ""
        Me.dfAdoPathTest.HelpKeyword = Nothing
        Me.dfAdoPathTest.HelpNamespace = Nothing
        Me.dfAdoPathTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdoPathTest.HelpString = Nothing
        Me.dfAdoPathTest.Location = New System.Drawing.Point(667, 45)
        Me.dfAdoPathTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdoPathTest.Mark = False
        Me.dfAdoPathTest.Mask = ""
        Me.dfAdoPathTest.MaxValue = 0.0R
        Me.dfAdoPathTest.MinValue = 0.0R
        Me.dfAdoPathTest.Name = "dfAdoPathTest"
        Me.dfAdoPathTest.OldName = ""
        Me.dfAdoPathTest.PrimaryKey = False
        Me.dfAdoPathTest.PrimaryKeyIndex = 0
        Me.dfAdoPathTest.ReadOnly = True
        Me.dfAdoPathTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdoPathTest.ReadOnlyField = True
        Me.dfAdoPathTest.ReducedEditable = False
        Me.dfAdoPathTest.ShowHelp = False
        Me.dfAdoPathTest.Size = New System.Drawing.Size(59, 23)
        Me.dfAdoPathTest.SubMask = ""
        Me.dfAdoPathTest.TabIndex = 8
        Me.dfAdoPathTest.TextOnlyEditable = False
        Me.dfAdoPathTest.ToolTipText = ""
        Me.dfAdoPathTest.Valence = 0
        Me.dfAdoPathTest.Value = ""
        '
        'dfAdoPath
        '
        Me.dfAdoPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfAdoPath.AutoTime = False
        Me.dfAdoPath.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdoPath.Code = Nothing
        Me.dfAdoPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdoPath.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfAdoPath.Editable = False
        Me.dfAdoPath.ErrorProvider = True
        Me.dfAdoPath.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfAdoPath.FitToGrid = False
        Me.dfAdoPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdoPath.FixLanguage = False
        Me.dfAdoPath.Format = ""
        Me.dfAdoPath.HelpKeyword = Nothing
        Me.dfAdoPath.HelpNamespace = Nothing
        Me.dfAdoPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdoPath.HelpString = Nothing
        Me.dfAdoPath.Location = New System.Drawing.Point(188, 45)
        Me.dfAdoPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdoPath.Mark = False
        Me.dfAdoPath.Mask = ""
        Me.dfAdoPath.MaxValue = 0.0R
        Me.dfAdoPath.MinValue = 0.0R
        Me.dfAdoPath.Name = "dfAdoPath"
        Me.dfAdoPath.OldName = ""
        Me.dfAdoPath.PrimaryKey = False
        Me.dfAdoPath.PrimaryKeyIndex = 0
        Me.dfAdoPath.ReadOnly = True
        Me.dfAdoPath.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdoPath.ReadOnlyField = True
        Me.dfAdoPath.ReducedEditable = False
        Me.dfAdoPath.ShowHelp = False
        Me.dfAdoPath.Size = New System.Drawing.Size(405, 23)
        Me.dfAdoPath.SubMask = ""
        Me.dfAdoPath.TabIndex = 6
        Me.dfAdoPath.TextOnlyEditable = False
        Me.dfAdoPath.ToolTipText = ""
        Me.dfAdoPath.Valence = 0
        Me.dfAdoPath.Value = ""
        '
        'dfAdoOdbcTest
        '
        Me.dfAdoOdbcTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfAdoOdbcTest.AutoTime = False
        Me.dfAdoOdbcTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdoOdbcTest.Code = Nothing
        Me.dfAdoOdbcTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdoOdbcTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfAdoOdbcTest.Editable = False
        Me.dfAdoOdbcTest.ErrorProvider = True
        Me.dfAdoOdbcTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfAdoOdbcTest.FitToGrid = False
        Me.dfAdoOdbcTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdoOdbcTest.FixLanguage = False
        Me.dfAdoOdbcTest.Format = ""
        Me.dfAdoOdbcTest.HelpKeyword = Nothing
        Me.dfAdoOdbcTest.HelpNamespace = Nothing
        Me.dfAdoOdbcTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdoOdbcTest.HelpString = Nothing
        Me.dfAdoOdbcTest.Location = New System.Drawing.Point(667, 15)
        Me.dfAdoOdbcTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdoOdbcTest.Mark = False
        Me.dfAdoOdbcTest.Mask = ""
        Me.dfAdoOdbcTest.MaxValue = 0.0R
        Me.dfAdoOdbcTest.MinValue = 0.0R
        Me.dfAdoOdbcTest.Name = "dfAdoOdbcTest"
        Me.dfAdoOdbcTest.OldName = ""
        Me.dfAdoOdbcTest.PrimaryKey = False
        Me.dfAdoOdbcTest.PrimaryKeyIndex = 0
        Me.dfAdoOdbcTest.ReadOnly = True
        Me.dfAdoOdbcTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdoOdbcTest.ReadOnlyField = True
        Me.dfAdoOdbcTest.ReducedEditable = False
        Me.dfAdoOdbcTest.ShowHelp = False
        Me.dfAdoOdbcTest.Size = New System.Drawing.Size(59, 23)
        Me.dfAdoOdbcTest.SubMask = ""
        Me.dfAdoOdbcTest.TabIndex = 3
        Me.dfAdoOdbcTest.TextOnlyEditable = False
        Me.dfAdoOdbcTest.ToolTipText = ""
        Me.dfAdoOdbcTest.Valence = 0
        Me.dfAdoOdbcTest.Value = ""
        '
        'dfAdoOdbc
        '
        Me.dfAdoOdbc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfAdoOdbc.AutoTime = False
        Me.dfAdoOdbc.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdoOdbc.Code = Nothing
        Me.dfAdoOdbc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdoOdbc.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfAdoOdbc.Editable = False
        Me.dfAdoOdbc.ErrorProvider = True
        Me.dfAdoOdbc.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfAdoOdbc.FitToGrid = False
        Me.dfAdoOdbc.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdoOdbc.FixLanguage = False
        Me.dfAdoOdbc.Format = ""
        Me.dfAdoOdbc.HelpKeyword = Nothing
        Me.dfAdoOdbc.HelpNamespace = Nothing
        Me.dfAdoOdbc.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdoOdbc.HelpString = Nothing
        Me.dfAdoOdbc.Location = New System.Drawing.Point(188, 15)
        Me.dfAdoOdbc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdoOdbc.Mark = False
        Me.dfAdoOdbc.Mask = ""
        Me.dfAdoOdbc.MaxValue = 0.0R
        Me.dfAdoOdbc.MinValue = 0.0R
        Me.dfAdoOdbc.Name = "dfAdoOdbc"
        Me.dfAdoOdbc.OldName = ""
        Me.dfAdoOdbc.PrimaryKey = False
        Me.dfAdoOdbc.PrimaryKeyIndex = 0
        Me.dfAdoOdbc.ReadOnly = True
        Me.dfAdoOdbc.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdoOdbc.ReadOnlyField = True
        Me.dfAdoOdbc.ReducedEditable = False
        Me.dfAdoOdbc.ShowHelp = False
        Me.dfAdoOdbc.Size = New System.Drawing.Size(405, 23)
        Me.dfAdoOdbc.SubMask = ""
        Me.dfAdoOdbc.TabIndex = 1
        Me.dfAdoOdbc.TextOnlyEditable = False
        Me.dfAdoOdbc.ToolTipText = ""
        Me.dfAdoOdbc.Valence = 0
        Me.dfAdoOdbc.Value = ""
        '
        'lbAdoPath
        '
        Me.lbAdoPath.AutoEllipsis = True
        Me.lbAdoPath.AutoSize = True
        Me.lbAdoPath.Editable = False
        Me.lbAdoPath.FitToGrid = False
        Me.lbAdoPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdoPath.FixLanguage = False
        Me.lbAdoPath.Glass = False
        Me.lbAdoPath.Heading = False
        Me.lbAdoPath.HelpKeyword = Nothing
        Me.lbAdoPath.HelpNamespace = Nothing
        Me.lbAdoPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdoPath.HelpString = Nothing
        Me.lbAdoPath.Location = New System.Drawing.Point(7, 50)
        Me.lbAdoPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAdoPath.Mark = False
        Me.lbAdoPath.Name = "lbAdoPath"
        Me.lbAdoPath.ReducedEditable = False
        Me.lbAdoPath.ShowHelp = False
        Me.lbAdoPath.Size = New System.Drawing.Size(139, 15)
        Me.lbAdoPath.TabIndex = 5
        Me.lbAdoPath.Text = "WinAlldatALDATRA (-DbPath)"
        Me.lbAdoPath.TextOnlyEditable = False
        '
        'lbAdoOdbc
        '
        Me.lbAdoOdbc.AutoEllipsis = True
        Me.lbAdoOdbc.AutoSize = True
        Me.lbAdoOdbc.Editable = False
        Me.lbAdoOdbc.FitToGrid = False
        Me.lbAdoOdbc.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdoOdbc.FixLanguage = False
        Me.lbAdoOdbc.Glass = False
        Me.lbAdoOdbc.Heading = False
        Me.lbAdoOdbc.HelpKeyword = Nothing
        Me.lbAdoOdbc.HelpNamespace = Nothing
        Me.lbAdoOdbc.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdoOdbc.HelpString = Nothing
        Me.lbAdoOdbc.Location = New System.Drawing.Point(7, 20)
        Me.lbAdoOdbc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAdoOdbc.Mark = False
        Me.lbAdoOdbc.Name = "lbAdoOdbc"
        Me.lbAdoOdbc.ReducedEditable = False
        Me.lbAdoOdbc.ShowHelp = False
        Me.lbAdoOdbc.Size = New System.Drawing.Size(154, 15)
        Me.lbAdoOdbc.TabIndex = 0
        Me.lbAdoOdbc.Text = "WinAlldatALDATRA (ODBC Path)"
        Me.lbAdoOdbc.TextOnlyEditable = False
        '
        'frActual
        '
        Me.frActual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frActual.Controls.Add(Me.dfActualTime)
        Me.frActual.Controls.Add(Me.pbActual)
        Me.frActual.Controls.Add(Me.dfActualTest)
        Me.frActual.Controls.Add(Me.lbActual)
        Me.frActual.Controls.Add(Me.dfActual)
        Me.frActual.Editable = False
        Me.frActual.FitToGrid = False
        Me.frActual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frActual.FixLanguage = False
        Me.frActual.Glass = False
        Me.frActual.Location = New System.Drawing.Point(18, 14)
        Me.frActual.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frActual.Mark = False
        Me.frActual.Name = "frActual"
        Me.frActual.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frActual.ReducedEditable = False
        Me.frActual.Root = False
        Me.frActual.Size = New System.Drawing.Size(770, 60)
        Me.frActual.TabIndex = 0
        Me.frActual.TabStop = False
        Me.frActual.Text = "Actual"
        Me.frActual.TextOnlyEditable = False
        Me.frActual.TranslateDeleteQuestion = ""
        '
        'dfActualTime
        '
        Me.dfActualTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfActualTime.AutoTime = False
        Me.dfActualTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfActualTime.Code = Nothing
        Me.dfActualTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfActualTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfActualTime.Editable = False
        Me.dfActualTime.ErrorProvider = True
        Me.dfActualTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfActualTime.FitToGrid = False
        Me.dfActualTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfActualTime.FixLanguage = False
        Me.dfActualTime.Format = ""
        Me.dfActualTime.HelpKeyword = Nothing
        Me.dfActualTime.HelpNamespace = Nothing
        Me.dfActualTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfActualTime.HelpString = Nothing
        Me.dfActualTime.Location = New System.Drawing.Point(601, 18)
        Me.dfActualTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfActualTime.Mark = False
        Me.dfActualTime.Mask = ""
        Me.dfActualTime.MaxValue = 0.0R
        Me.dfActualTime.MinValue = 0.0R
        Me.dfActualTime.Name = "dfActualTime"
        Me.dfActualTime.OldName = ""
        Me.dfActualTime.PrimaryKey = False
        Me.dfActualTime.PrimaryKeyIndex = 0
        Me.dfActualTime.ReadOnly = True
        Me.dfActualTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfActualTime.ReadOnlyField = True
        Me.dfActualTime.ReducedEditable = False
        Me.dfActualTime.ShowHelp = False
        Me.dfActualTime.Size = New System.Drawing.Size(59, 23)
        Me.dfActualTime.SubMask = ""
        Me.dfActualTime.TabIndex = 2
        Me.dfActualTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfActualTime.TextOnlyEditable = False
        Me.dfActualTime.ToolTipText = ""
        Me.dfActualTime.Valence = 0
        Me.dfActualTime.Value = ""
        '
        'pbActual
        '
        Me.pbActual.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbActual.AutoEllipsis = True
        Me.pbActual.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbActual.Code = Nothing
        Me.pbActual.Editable = False
        Me.pbActual.File = Nothing
        Me.pbActual.FileFilter = Nothing
        Me.pbActual.FitToGrid = False
        Me.pbActual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbActual.FixLanguage = False
        Me.pbActual.HelpKeyword = Nothing
        Me.pbActual.HelpNamespace = Nothing
        Me.pbActual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbActual.HelpString = Nothing
        Me.pbActual.Image = CType(resources.GetObject("pbActual.Image"), System.Drawing.Image)
        Me.pbActual.Location = New System.Drawing.Point(735, 16)
        Me.pbActual.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbActual.Mark = False
        Me.pbActual.Name = "pbActual"
        Me.pbActual.Picture = CType(32, Controls1.PushButton.ePicture)
        Me.pbActual.ReducedEditable = False
        Me.pbActual.Report = Nothing
        Me.pbActual.ShowHelp = False
        Me.pbActual.Size = New System.Drawing.Size(28, 28)
        Me.pbActual.TabIndex = 4
        Me.pbActual.TextOnlyEditable = False
        Me.pbActual.ToolTipText = ""
        Me.pbActual.TransparentColor = "#D4D0C8"
        Me.pbActual.UserdefindPicture = Nothing
        Me.pbActual.UseVisualStyleBackColor = True
        Me.pbActual.Valence = 0
        '
        'dfActualTest
        '
        Me.dfActualTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfActualTest.AutoTime = False
        Me.dfActualTest.BackColor = System.Drawing.SystemColors.Control
        Me.dfActualTest.Code = Nothing
        Me.dfActualTest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfActualTest.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfActualTest.Editable = False
        Me.dfActualTest.ErrorProvider = True
        Me.dfActualTest.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfActualTest.FitToGrid = False
        Me.dfActualTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfActualTest.FixLanguage = False
        Me.dfActualTest.Format = ""
        Me.dfActualTest.HelpKeyword = Nothing
        Me.dfActualTest.HelpNamespace = Nothing
        Me.dfActualTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfActualTest.HelpString = Nothing
        Me.dfActualTest.Location = New System.Drawing.Point(667, 18)
        Me.dfActualTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfActualTest.Mark = False
        Me.dfActualTest.Mask = ""
        Me.dfActualTest.MaxValue = 0.0R
        Me.dfActualTest.MinValue = 0.0R
        Me.dfActualTest.Name = "dfActualTest"
        Me.dfActualTest.OldName = ""
        Me.dfActualTest.PrimaryKey = False
        Me.dfActualTest.PrimaryKeyIndex = 0
        Me.dfActualTest.ReadOnly = True
        Me.dfActualTest.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfActualTest.ReadOnlyField = True
        Me.dfActualTest.ReducedEditable = False
        Me.dfActualTest.ShowHelp = False
        Me.dfActualTest.Size = New System.Drawing.Size(59, 23)
        Me.dfActualTest.SubMask = ""
        Me.dfActualTest.TabIndex = 3
        Me.dfActualTest.TextOnlyEditable = False
        Me.dfActualTest.ToolTipText = ""
        Me.dfActualTest.Valence = 0
        Me.dfActualTest.Value = ""
        '
        'lbActual
        '
        Me.lbActual.AutoEllipsis = True
        Me.lbActual.AutoSize = True
        Me.lbActual.Editable = False
        Me.lbActual.FitToGrid = False
        Me.lbActual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbActual.FixLanguage = False
        Me.lbActual.Glass = False
        Me.lbActual.Heading = False
        Me.lbActual.HelpKeyword = Nothing
        Me.lbActual.HelpNamespace = Nothing
        Me.lbActual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbActual.HelpString = Nothing
        Me.lbActual.Location = New System.Drawing.Point(7, 23)
        Me.lbActual.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbActual.Mark = False
        Me.lbActual.Name = "lbActual"
        Me.lbActual.ReducedEditable = False
        Me.lbActual.ShowHelp = False
        Me.lbActual.Size = New System.Drawing.Size(50, 15)
        Me.lbActual.TabIndex = 0
        Me.lbActual.Text = "DB Type"
        Me.lbActual.TextOnlyEditable = False
        '
        'dfActual
        '
        Me.dfActual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfActual.AutoTime = False
        Me.dfActual.BackColor = System.Drawing.SystemColors.Control
        Me.dfActual.Code = Nothing
        Me.dfActual.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfActual.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfActual.Editable = False
        Me.dfActual.ErrorProvider = True
        Me.dfActual.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfActual.FitToGrid = False
        Me.dfActual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfActual.FixLanguage = False
        Me.dfActual.Format = ""
        Me.dfActual.HelpKeyword = Nothing
        Me.dfActual.HelpNamespace = Nothing
        Me.dfActual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfActual.HelpString = Nothing
        Me.dfActual.Location = New System.Drawing.Point(188, 18)
        Me.dfActual.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfActual.Mark = False
        Me.dfActual.Mask = ""
        Me.dfActual.MaxValue = 0.0R
        Me.dfActual.MinValue = 0.0R
        Me.dfActual.Name = "dfActual"
        Me.dfActual.OldName = ""
        Me.dfActual.PrimaryKey = False
        Me.dfActual.PrimaryKeyIndex = 0
        Me.dfActual.ReadOnly = True
        Me.dfActual.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfActual.ReadOnlyField = True
        Me.dfActual.ReducedEditable = False
        Me.dfActual.ShowHelp = False
        Me.dfActual.Size = New System.Drawing.Size(405, 23)
        Me.dfActual.SubMask = ""
        Me.dfActual.TabIndex = 1
        Me.dfActual.TextOnlyEditable = False
        Me.dfActual.ToolTipText = ""
        Me.dfActual.Valence = 0
        Me.dfActual.Value = ""
        '
        'dtTimer
        '
        Me.dtTimer.Interval = 1000
        '
        'pbSysteminfo
        '
        Me.pbSysteminfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSysteminfo.AutoEllipsis = True
        Me.pbSysteminfo.ButtonType = CType(0, Controls1.PushButton.eButtonType)
        Me.pbSysteminfo.Code = Nothing
        Me.pbSysteminfo.Editable = False
        Me.pbSysteminfo.File = Nothing
        Me.pbSysteminfo.FileFilter = Nothing
        Me.pbSysteminfo.FitToGrid = False
        Me.pbSysteminfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSysteminfo.FixLanguage = False
        Me.pbSysteminfo.HelpKeyword = Nothing
        Me.pbSysteminfo.HelpNamespace = ""
        Me.pbSysteminfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSysteminfo.HelpString = ""
        Me.pbSysteminfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pbSysteminfo.Location = New System.Drawing.Point(18, 449)
        Me.pbSysteminfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSysteminfo.Mark = False
        Me.pbSysteminfo.Name = "pbSysteminfo"
        Me.pbSysteminfo.Picture = CType(0, Controls1.PushButton.ePicture)
        Me.pbSysteminfo.ReducedEditable = False
        Me.pbSysteminfo.Report = Nothing
        Me.pbSysteminfo.ShowHelp = False
        Me.pbSysteminfo.Size = New System.Drawing.Size(164, 28)
        Me.pbSysteminfo.TabIndex = 5
        Me.pbSysteminfo.Text = "&Systeminformation"
        Me.pbSysteminfo.TextOnlyEditable = False
        Me.pbSysteminfo.ToolTipText = ""
        Me.pbSysteminfo.TransparentColor = "#D4D0C8"
        Me.pbSysteminfo.UserdefindPicture = Nothing
        Me.pbSysteminfo.UseVisualStyleBackColor = True
        Me.pbSysteminfo.Valence = 0
        '
        'timerTimerStart
        '
        Me.timerTimerStart.Interval = 1
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadDbTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 489)
        Me.Controls.Add(Me.pbSysteminfo)
        Me.Controls.Add(Me.frActual)
        Me.Controls.Add(Me.frAdo)
        Me.Controls.Add(Me.frSqlserver)
        Me.Controls.Add(Me.frSqlite)
        Me.Controls.Add(Me.frOdbc)
        Me.Controls.Add(Me.pbCancel)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(814, 528)
        Me.Name = "WadDbTest"
        Me.Text = "DB Test"
        Me.frOdbc.ResumeLayout(False)
        Me.frOdbc.PerformLayout()
        Me.frSqlite.ResumeLayout(False)
        Me.frSqlite.PerformLayout()
        Me.frSqlserver.ResumeLayout(False)
        Me.frSqlserver.PerformLayout()
        Me.frAdo.ResumeLayout(False)
        Me.frAdo.PerformLayout()
        Me.frActual.ResumeLayout(False)
        Me.frActual.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
