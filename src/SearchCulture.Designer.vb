<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchCulture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchCulture))
        Me.frCulture = New Controls1.Frame()
        Me.dfCGroup = New Controls1.DataField()
        Me.lbCGroup = New Controls1.Label()
        Me.dfCDisplayName = New Controls1.DataField()
        Me.lbCDisplayName = New Controls1.Label()
        Me.rbCDisplayName = New Controls1.RadioButton()
        Me.rbCCultureShortName = New Controls1.RadioButton()
        Me.rbCCultureID = New Controls1.RadioButton()
        Me.rbCEnglishName = New Controls1.RadioButton()
        Me.rbCName = New Controls1.RadioButton()
        Me.coCInstalled = New Controls1.ComboBox()
        Me.lbCInstalled = New Controls1.Label()
        Me.dfCCultureShortName = New Controls1.DataField()
        Me.lbCCultureShortName = New Controls1.Label()
        Me.dfCCultureID = New Controls1.DataField()
        Me.lbCCultureID = New Controls1.Label()
        Me.dfCName = New Controls1.DataField()
        Me.dfCEnglishName = New Controls1.DataField()
        Me.lbCName = New Controls1.Label()
        Me.lbCEnglishName = New Controls1.Label()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbOk = New Controls1.PushButton()
        Me.frCulture.SuspendLayout()
        Me.SuspendLayout()
        '
        'frCulture
        '
        Me.frCulture.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frCulture.Controls.Add(Me.dfCGroup)
        Me.frCulture.Controls.Add(Me.lbCGroup)
        Me.frCulture.Controls.Add(Me.dfCDisplayName)
        Me.frCulture.Controls.Add(Me.lbCDisplayName)
        Me.frCulture.Controls.Add(Me.rbCDisplayName)
        Me.frCulture.Controls.Add(Me.rbCCultureShortName)
        Me.frCulture.Controls.Add(Me.rbCCultureID)
        Me.frCulture.Controls.Add(Me.rbCEnglishName)
        Me.frCulture.Controls.Add(Me.rbCName)
        Me.frCulture.Controls.Add(Me.coCInstalled)
        Me.frCulture.Controls.Add(Me.lbCInstalled)
        Me.frCulture.Controls.Add(Me.dfCCultureShortName)
        Me.frCulture.Controls.Add(Me.lbCCultureShortName)
        Me.frCulture.Controls.Add(Me.dfCCultureID)
        Me.frCulture.Controls.Add(Me.lbCCultureID)
        Me.frCulture.Controls.Add(Me.dfCName)
        Me.frCulture.Controls.Add(Me.dfCEnglishName)
        Me.frCulture.Controls.Add(Me.lbCName)
        Me.frCulture.Controls.Add(Me.lbCEnglishName)
        Me.frCulture.Editable = False
        Me.frCulture.FitToGrid = False
        Me.frCulture.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frCulture.FixLanguage = False
        Me.frCulture.Glass = False
        Me.frCulture.Location = New System.Drawing.Point(4, 3)
        Me.frCulture.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCulture.Mark = False
        Me.frCulture.Name = "frCulture"
        Me.frCulture.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCulture.ReducedEditable = False
        Me.frCulture.Root = False
        Me.frCulture.Size = New System.Drawing.Size(542, 275)
        Me.frCulture.TabIndex = 3
        Me.frCulture.TabStop = False
        Me.frCulture.TextOnlyEditable = False
        Me.frCulture.TranslateDeleteQuestion = ""
        '
        'dfCGroup
        '
        Me.dfCGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCGroup.AutoTime = False
        Me.dfCGroup.BackColor = System.Drawing.SystemColors.Control
        Me.dfCGroup.Code = Nothing
        Me.dfCGroup.DataFieldType = Controls1.DataField.eFieldType.Rechts
        Me.dfCGroup.Editable = False
        Me.dfCGroup.ErrorProvider = True
        Me.dfCGroup.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCGroup.FitToGrid = False
        Me.dfCGroup.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCGroup.FixLanguage = False
        Me.dfCGroup.Format = ""
        Me.dfCGroup.HelpKeyword = Nothing
        Me.dfCGroup.HelpNamespace = Nothing
        Me.dfCGroup.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCGroup.HelpString = Nothing
        Me.dfCGroup.Location = New System.Drawing.Point(156, 118)
        Me.dfCGroup.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCGroup.Mark = False
        Me.dfCGroup.Mask = ""
        Me.dfCGroup.MaxValue = 0R
        Me.dfCGroup.MinValue = 0R
        Me.dfCGroup.Name = "dfCGroup"
        Me.dfCGroup.OldName = ""
        Me.dfCGroup.PrimaryKey = False
        Me.dfCGroup.PrimaryKeyIndex = 0
        Me.dfCGroup.ReadOnly = True
        Me.dfCGroup.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCGroup.ReadOnlyField = True
        Me.dfCGroup.ReducedEditable = False
        Me.dfCGroup.ShowHelp = False
        Me.dfCGroup.Size = New System.Drawing.Size(372, 23)
        Me.dfCGroup.SubMask = ""
        Me.dfCGroup.TabIndex = 139
        Me.dfCGroup.TabStop = False
        Me.dfCGroup.TextOnlyEditable = False
        Me.dfCGroup.ToolTipText = ""
        Me.dfCGroup.Valence = 0
        Me.dfCGroup.Value = ""
        '
        'lbCGroup
        '
        Me.lbCGroup.Editable = False
        Me.lbCGroup.FitToGrid = False
        Me.lbCGroup.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCGroup.FixLanguage = False
        Me.lbCGroup.Glass = False
        Me.lbCGroup.Heading = False
        Me.lbCGroup.HelpKeyword = Nothing
        Me.lbCGroup.HelpNamespace = Nothing
        Me.lbCGroup.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCGroup.HelpString = Nothing
        Me.lbCGroup.Location = New System.Drawing.Point(8, 121)
        Me.lbCGroup.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCGroup.Mark = False
        Me.lbCGroup.Name = "lbCGroup"
        Me.lbCGroup.ReducedEditable = False
        Me.lbCGroup.ShowHelp = False
        Me.lbCGroup.Size = New System.Drawing.Size(141, 18)
        Me.lbCGroup.TabIndex = 138
        Me.lbCGroup.Text = "Kultur-Gruppe"
        Me.lbCGroup.TextOnlyEditable = False
        '
        'dfCDisplayName
        '
        Me.dfCDisplayName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCDisplayName.AutoTime = False
        Me.dfCDisplayName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCDisplayName.Code = Nothing
        Me.dfCDisplayName.DataFieldType = Controls1.DataField.eFieldType.Rechts
        Me.dfCDisplayName.Editable = False
        Me.dfCDisplayName.ErrorProvider = True
        Me.dfCDisplayName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCDisplayName.FitToGrid = False
        Me.dfCDisplayName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCDisplayName.FixLanguage = False
        Me.dfCDisplayName.Format = ""
        Me.dfCDisplayName.HelpKeyword = Nothing
        Me.dfCDisplayName.HelpNamespace = Nothing
        Me.dfCDisplayName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCDisplayName.HelpString = Nothing
        Me.dfCDisplayName.Location = New System.Drawing.Point(156, 208)
        Me.dfCDisplayName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCDisplayName.Mark = False
        Me.dfCDisplayName.Mask = ""
        Me.dfCDisplayName.MaxValue = 0R
        Me.dfCDisplayName.MinValue = 0R
        Me.dfCDisplayName.Name = "dfCDisplayName"
        Me.dfCDisplayName.OldName = ""
        Me.dfCDisplayName.PrimaryKey = False
        Me.dfCDisplayName.PrimaryKeyIndex = 0
        Me.dfCDisplayName.ReadOnly = True
        Me.dfCDisplayName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCDisplayName.ReadOnlyField = True
        Me.dfCDisplayName.ReducedEditable = False
        Me.dfCDisplayName.ShowHelp = False
        Me.dfCDisplayName.Size = New System.Drawing.Size(372, 23)
        Me.dfCDisplayName.SubMask = ""
        Me.dfCDisplayName.TabIndex = 137
        Me.dfCDisplayName.TabStop = False
        Me.dfCDisplayName.TextOnlyEditable = False
        Me.dfCDisplayName.ToolTipText = ""
        Me.dfCDisplayName.Valence = 0
        Me.dfCDisplayName.Value = ""
        '
        'lbCDisplayName
        '
        Me.lbCDisplayName.Editable = False
        Me.lbCDisplayName.FitToGrid = False
        Me.lbCDisplayName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCDisplayName.FixLanguage = False
        Me.lbCDisplayName.Glass = False
        Me.lbCDisplayName.Heading = False
        Me.lbCDisplayName.HelpKeyword = Nothing
        Me.lbCDisplayName.HelpNamespace = Nothing
        Me.lbCDisplayName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCDisplayName.HelpString = Nothing
        Me.lbCDisplayName.Location = New System.Drawing.Point(8, 211)
        Me.lbCDisplayName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCDisplayName.Mark = False
        Me.lbCDisplayName.Name = "lbCDisplayName"
        Me.lbCDisplayName.ReducedEditable = False
        Me.lbCDisplayName.ShowHelp = False
        Me.lbCDisplayName.Size = New System.Drawing.Size(144, 18)
        Me.lbCDisplayName.TabIndex = 136
        Me.lbCDisplayName.Text = "Anzeige-Name"
        Me.lbCDisplayName.TextOnlyEditable = False
        '
        'rbCDisplayName
        '
        Me.rbCDisplayName.AutoSize = True
        Me.rbCDisplayName.Checked = True
        Me.rbCDisplayName.Code = Nothing
        Me.rbCDisplayName.Editable = False
        Me.rbCDisplayName.FitToGrid = False
        Me.rbCDisplayName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbCDisplayName.FixLanguage = False
        Me.rbCDisplayName.Glass = False
        Me.rbCDisplayName.GroupName = Nothing
        Me.rbCDisplayName.HelpKeyword = Nothing
        Me.rbCDisplayName.HelpNamespace = Nothing
        Me.rbCDisplayName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbCDisplayName.HelpString = Nothing
        Me.rbCDisplayName.Location = New System.Drawing.Point(268, 22)
        Me.rbCDisplayName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbCDisplayName.Mark = False
        Me.rbCDisplayName.Name = "rbCDisplayName"
        Me.rbCDisplayName.OldName = ""
        Me.rbCDisplayName.ReducedEditable = False
        Me.rbCDisplayName.ShowHelp = False
        Me.rbCDisplayName.Size = New System.Drawing.Size(104, 19)
        Me.rbCDisplayName.TabIndex = 135
        Me.rbCDisplayName.TabStop = True
        Me.rbCDisplayName.Text = "Anzeige-Name"
        Me.rbCDisplayName.TextOnlyEditable = False
        Me.rbCDisplayName.ToolTipText = ""
        Me.rbCDisplayName.UseVisualStyleBackColor = True
        Me.rbCDisplayName.Valence = 0
        '
        'rbCCultureShortName
        '
        Me.rbCCultureShortName.AutoSize = True
        Me.rbCCultureShortName.Code = Nothing
        Me.rbCCultureShortName.Editable = False
        Me.rbCCultureShortName.FitToGrid = False
        Me.rbCCultureShortName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbCCultureShortName.FixLanguage = False
        Me.rbCCultureShortName.Glass = False
        Me.rbCCultureShortName.GroupName = Nothing
        Me.rbCCultureShortName.HelpKeyword = Nothing
        Me.rbCCultureShortName.HelpNamespace = Nothing
        Me.rbCCultureShortName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbCCultureShortName.HelpString = Nothing
        Me.rbCCultureShortName.Location = New System.Drawing.Point(96, 22)
        Me.rbCCultureShortName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbCCultureShortName.Mark = False
        Me.rbCCultureShortName.Name = "rbCCultureShortName"
        Me.rbCCultureShortName.OldName = ""
        Me.rbCCultureShortName.ReducedEditable = False
        Me.rbCCultureShortName.ShowHelp = False
        Me.rbCCultureShortName.Size = New System.Drawing.Size(88, 19)
        Me.rbCCultureShortName.TabIndex = 134
        Me.rbCCultureShortName.Text = "Kurzzeichen"
        Me.rbCCultureShortName.TextOnlyEditable = False
        Me.rbCCultureShortName.ToolTipText = ""
        Me.rbCCultureShortName.UseVisualStyleBackColor = True
        Me.rbCCultureShortName.Valence = 0
        '
        'rbCCultureID
        '
        Me.rbCCultureID.AutoSize = True
        Me.rbCCultureID.Code = Nothing
        Me.rbCCultureID.Editable = False
        Me.rbCCultureID.FitToGrid = False
        Me.rbCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbCCultureID.FixLanguage = False
        Me.rbCCultureID.Glass = False
        Me.rbCCultureID.GroupName = Nothing
        Me.rbCCultureID.HelpKeyword = Nothing
        Me.rbCCultureID.HelpNamespace = Nothing
        Me.rbCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbCCultureID.HelpString = Nothing
        Me.rbCCultureID.Location = New System.Drawing.Point(12, 22)
        Me.rbCCultureID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbCCultureID.Mark = False
        Me.rbCCultureID.Name = "rbCCultureID"
        Me.rbCCultureID.OldName = ""
        Me.rbCCultureID.ReducedEditable = False
        Me.rbCCultureID.ShowHelp = False
        Me.rbCCultureID.Size = New System.Drawing.Size(73, 19)
        Me.rbCCultureID.TabIndex = 133
        Me.rbCCultureID.Text = "Kultur-ID"
        Me.rbCCultureID.TextOnlyEditable = False
        Me.rbCCultureID.ToolTipText = ""
        Me.rbCCultureID.UseVisualStyleBackColor = True
        Me.rbCCultureID.Valence = 0
        '
        'rbCEnglishName
        '
        Me.rbCEnglishName.AutoSize = True
        Me.rbCEnglishName.Code = Nothing
        Me.rbCEnglishName.Editable = False
        Me.rbCEnglishName.FitToGrid = False
        Me.rbCEnglishName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbCEnglishName.FixLanguage = False
        Me.rbCEnglishName.Glass = False
        Me.rbCEnglishName.GroupName = Nothing
        Me.rbCEnglishName.HelpKeyword = Nothing
        Me.rbCEnglishName.HelpNamespace = Nothing
        Me.rbCEnglishName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbCEnglishName.HelpString = Nothing
        Me.rbCEnglishName.Location = New System.Drawing.Point(385, 22)
        Me.rbCEnglishName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbCEnglishName.Mark = False
        Me.rbCEnglishName.Name = "rbCEnglishName"
        Me.rbCEnglishName.OldName = ""
        Me.rbCEnglishName.ReducedEditable = False
        Me.rbCEnglishName.ShowHelp = False
        Me.rbCEnglishName.Size = New System.Drawing.Size(137, 19)
        Me.rbCEnglishName.TabIndex = 132
        Me.rbCEnglishName.Text = "Internationaler Name"
        Me.rbCEnglishName.TextOnlyEditable = False
        Me.rbCEnglishName.ToolTipText = ""
        Me.rbCEnglishName.UseVisualStyleBackColor = True
        Me.rbCEnglishName.Valence = 0
        '
        'rbCName
        '
        Me.rbCName.AutoSize = True
        Me.rbCName.Code = Nothing
        Me.rbCName.Editable = False
        Me.rbCName.FitToGrid = False
        Me.rbCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbCName.FixLanguage = False
        Me.rbCName.Glass = False
        Me.rbCName.GroupName = Nothing
        Me.rbCName.HelpKeyword = Nothing
        Me.rbCName.HelpNamespace = Nothing
        Me.rbCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbCName.HelpString = Nothing
        Me.rbCName.Location = New System.Drawing.Point(200, 22)
        Me.rbCName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbCName.Mark = False
        Me.rbCName.Name = "rbCName"
        Me.rbCName.OldName = ""
        Me.rbCName.ReducedEditable = False
        Me.rbCName.ShowHelp = False
        Me.rbCName.Size = New System.Drawing.Size(57, 19)
        Me.rbCName.TabIndex = 131
        Me.rbCName.Text = "Name"
        Me.rbCName.TextOnlyEditable = False
        Me.rbCName.ToolTipText = ""
        Me.rbCName.UseVisualStyleBackColor = True
        Me.rbCName.Valence = 0
        '
        'coCInstalled
        '
        Me.coCInstalled.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coCInstalled.AutoCompleteInList = False
        Me.coCInstalled.BackColor = System.Drawing.SystemColors.Control
        Me.coCInstalled.Code = Nothing
        Me.coCInstalled.DropDownListAlternativeDrawMode = False
        Me.coCInstalled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coCInstalled.Editable = False
        Me.coCInstalled.FitToGrid = False
        Me.coCInstalled.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coCInstalled.FixLanguage = False
        Me.coCInstalled.HelpKeyword = Nothing
        Me.coCInstalled.HelpNamespace = Nothing
        Me.coCInstalled.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coCInstalled.HelpString = Nothing
        Me.coCInstalled.LanguageBox = False
        Me.coCInstalled.Location = New System.Drawing.Point(156, 57)
        Me.coCInstalled.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coCInstalled.Mark = False
        Me.coCInstalled.MaxDropDownItems = 15
        Me.coCInstalled.Name = "coCInstalled"
        Me.coCInstalled.NoTextSearchPatch = False
        Me.coCInstalled.OldName = ""
        Me.coCInstalled.PrimaryKey = False
        Me.coCInstalled.PrimaryKeyIndex = 0
        Me.coCInstalled.PrimayKeyList = False
        Me.coCInstalled.PrimayKeyListEmptyEntry = False
        Me.coCInstalled.ReadOnly = False
        Me.coCInstalled.ReducedEditable = False
        Me.coCInstalled.ShowHelp = False
        Me.coCInstalled.Size = New System.Drawing.Size(372, 23)
        Me.coCInstalled.SqlStatement = Nothing
        Me.coCInstalled.TabIndex = 130
        Me.coCInstalled.TextOnlyEditable = False
        Me.coCInstalled.ToolTipText = ""
        '
        'lbCInstalled
        '
        Me.lbCInstalled.Editable = False
        Me.lbCInstalled.FitToGrid = False
        Me.lbCInstalled.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCInstalled.FixLanguage = False
        Me.lbCInstalled.Glass = False
        Me.lbCInstalled.Heading = False
        Me.lbCInstalled.HelpKeyword = Nothing
        Me.lbCInstalled.HelpNamespace = Nothing
        Me.lbCInstalled.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCInstalled.HelpString = Nothing
        Me.lbCInstalled.Location = New System.Drawing.Point(8, 62)
        Me.lbCInstalled.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCInstalled.Mark = False
        Me.lbCInstalled.Name = "lbCInstalled"
        Me.lbCInstalled.ReducedEditable = False
        Me.lbCInstalled.ShowHelp = False
        Me.lbCInstalled.Size = New System.Drawing.Size(141, 18)
        Me.lbCInstalled.TabIndex = 129
        Me.lbCInstalled.Text = "Verfügbare Kulturen"
        Me.lbCInstalled.TextOnlyEditable = False
        '
        'dfCCultureShortName
        '
        Me.dfCCultureShortName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCCultureShortName.AutoTime = False
        Me.dfCCultureShortName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCultureShortName.Code = Nothing
        Me.dfCCultureShortName.DataFieldType = Controls1.DataField.eFieldType.Rechts
        Me.dfCCultureShortName.Editable = False
        Me.dfCCultureShortName.ErrorProvider = True
        Me.dfCCultureShortName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCultureShortName.FitToGrid = False
        Me.dfCCultureShortName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCultureShortName.FixLanguage = False
        Me.dfCCultureShortName.Format = ""
        Me.dfCCultureShortName.HelpKeyword = Nothing
        Me.dfCCultureShortName.HelpNamespace = Nothing
        Me.dfCCultureShortName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCultureShortName.HelpString = Nothing
        Me.dfCCultureShortName.Location = New System.Drawing.Point(156, 148)
        Me.dfCCultureShortName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCultureShortName.Mark = False
        Me.dfCCultureShortName.Mask = ""
        Me.dfCCultureShortName.MaxValue = 0R
        Me.dfCCultureShortName.MinValue = 0R
        Me.dfCCultureShortName.Name = "dfCCultureShortName"
        Me.dfCCultureShortName.OldName = ""
        Me.dfCCultureShortName.PrimaryKey = False
        Me.dfCCultureShortName.PrimaryKeyIndex = 0
        Me.dfCCultureShortName.ReadOnly = True
        Me.dfCCultureShortName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCultureShortName.ReadOnlyField = True
        Me.dfCCultureShortName.ReducedEditable = False
        Me.dfCCultureShortName.ShowHelp = False
        Me.dfCCultureShortName.Size = New System.Drawing.Size(372, 23)
        Me.dfCCultureShortName.SubMask = ""
        Me.dfCCultureShortName.TabIndex = 56
        Me.dfCCultureShortName.TabStop = False
        Me.dfCCultureShortName.TextOnlyEditable = False
        Me.dfCCultureShortName.ToolTipText = ""
        Me.dfCCultureShortName.Valence = 0
        Me.dfCCultureShortName.Value = ""
        '
        'lbCCultureShortName
        '
        Me.lbCCultureShortName.Editable = False
        Me.lbCCultureShortName.FitToGrid = False
        Me.lbCCultureShortName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCultureShortName.FixLanguage = False
        Me.lbCCultureShortName.Glass = False
        Me.lbCCultureShortName.Heading = False
        Me.lbCCultureShortName.HelpKeyword = Nothing
        Me.lbCCultureShortName.HelpNamespace = Nothing
        Me.lbCCultureShortName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCultureShortName.HelpString = Nothing
        Me.lbCCultureShortName.Location = New System.Drawing.Point(8, 151)
        Me.lbCCultureShortName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCultureShortName.Mark = False
        Me.lbCCultureShortName.Name = "lbCCultureShortName"
        Me.lbCCultureShortName.ReducedEditable = False
        Me.lbCCultureShortName.ShowHelp = False
        Me.lbCCultureShortName.Size = New System.Drawing.Size(144, 18)
        Me.lbCCultureShortName.TabIndex = 55
        Me.lbCCultureShortName.Text = "Kurzzeichen"
        Me.lbCCultureShortName.TextOnlyEditable = False
        '
        'dfCCultureID
        '
        Me.dfCCultureID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCCultureID.AutoTime = False
        Me.dfCCultureID.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCultureID.Code = Nothing
        Me.dfCCultureID.DataFieldType = Controls1.DataField.eFieldType.Rechts
        Me.dfCCultureID.Editable = False
        Me.dfCCultureID.ErrorProvider = True
        Me.dfCCultureID.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCultureID.FitToGrid = False
        Me.dfCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCultureID.FixLanguage = False
        Me.dfCCultureID.Format = ""
        Me.dfCCultureID.HelpKeyword = Nothing
        Me.dfCCultureID.HelpNamespace = Nothing
        Me.dfCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCultureID.HelpString = Nothing
        Me.dfCCultureID.Location = New System.Drawing.Point(156, 88)
        Me.dfCCultureID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCultureID.Mark = False
        Me.dfCCultureID.Mask = ""
        Me.dfCCultureID.MaxValue = 0R
        Me.dfCCultureID.MinValue = 0R
        Me.dfCCultureID.Name = "dfCCultureID"
        Me.dfCCultureID.OldName = ""
        Me.dfCCultureID.PrimaryKey = False
        Me.dfCCultureID.PrimaryKeyIndex = 0
        Me.dfCCultureID.ReadOnly = True
        Me.dfCCultureID.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCultureID.ReadOnlyField = True
        Me.dfCCultureID.ReducedEditable = False
        Me.dfCCultureID.ShowHelp = False
        Me.dfCCultureID.Size = New System.Drawing.Size(372, 23)
        Me.dfCCultureID.SubMask = ""
        Me.dfCCultureID.TabIndex = 46
        Me.dfCCultureID.TabStop = False
        Me.dfCCultureID.TextOnlyEditable = False
        Me.dfCCultureID.ToolTipText = ""
        Me.dfCCultureID.Valence = 0
        Me.dfCCultureID.Value = ""
        '
        'lbCCultureID
        '
        Me.lbCCultureID.Editable = False
        Me.lbCCultureID.FitToGrid = False
        Me.lbCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCultureID.FixLanguage = False
        Me.lbCCultureID.Glass = False
        Me.lbCCultureID.Heading = False
        Me.lbCCultureID.HelpKeyword = Nothing
        Me.lbCCultureID.HelpNamespace = Nothing
        Me.lbCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCultureID.HelpString = Nothing
        Me.lbCCultureID.Location = New System.Drawing.Point(8, 91)
        Me.lbCCultureID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCultureID.Mark = False
        Me.lbCCultureID.Name = "lbCCultureID"
        Me.lbCCultureID.ReducedEditable = False
        Me.lbCCultureID.ShowHelp = False
        Me.lbCCultureID.Size = New System.Drawing.Size(141, 18)
        Me.lbCCultureID.TabIndex = 45
        Me.lbCCultureID.Text = "Kultur-ID"
        Me.lbCCultureID.TextOnlyEditable = False
        '
        'dfCName
        '
        Me.dfCName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCName.AutoTime = False
        Me.dfCName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCName.Code = Nothing
        Me.dfCName.DataFieldType = Controls1.DataField.eFieldType.Rechts
        Me.dfCName.Editable = False
        Me.dfCName.ErrorProvider = True
        Me.dfCName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCName.FitToGrid = False
        Me.dfCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCName.FixLanguage = False
        Me.dfCName.Format = ""
        Me.dfCName.HelpKeyword = Nothing
        Me.dfCName.HelpNamespace = Nothing
        Me.dfCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCName.HelpString = Nothing
        Me.dfCName.Location = New System.Drawing.Point(156, 178)
        Me.dfCName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCName.Mark = False
        Me.dfCName.Mask = ""
        Me.dfCName.MaxValue = 0R
        Me.dfCName.MinValue = 0R
        Me.dfCName.Name = "dfCName"
        Me.dfCName.OldName = ""
        Me.dfCName.PrimaryKey = False
        Me.dfCName.PrimaryKeyIndex = 0
        Me.dfCName.ReadOnly = True
        Me.dfCName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCName.ReadOnlyField = True
        Me.dfCName.ReducedEditable = False
        Me.dfCName.ShowHelp = False
        Me.dfCName.Size = New System.Drawing.Size(372, 23)
        Me.dfCName.SubMask = ""
        Me.dfCName.TabIndex = 36
        Me.dfCName.TabStop = False
        Me.dfCName.TextOnlyEditable = False
        Me.dfCName.ToolTipText = ""
        Me.dfCName.Valence = 0
        Me.dfCName.Value = ""
        '
        'dfCEnglishName
        '
        Me.dfCEnglishName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCEnglishName.AutoTime = False
        Me.dfCEnglishName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCEnglishName.Code = Nothing
        Me.dfCEnglishName.DataFieldType = Controls1.DataField.eFieldType.Rechts
        Me.dfCEnglishName.Editable = False
        Me.dfCEnglishName.ErrorProvider = True
        Me.dfCEnglishName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCEnglishName.FitToGrid = False
        Me.dfCEnglishName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCEnglishName.FixLanguage = False
        Me.dfCEnglishName.Format = ""
        Me.dfCEnglishName.HelpKeyword = Nothing
        Me.dfCEnglishName.HelpNamespace = Nothing
        Me.dfCEnglishName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCEnglishName.HelpString = Nothing
        Me.dfCEnglishName.Location = New System.Drawing.Point(156, 238)
        Me.dfCEnglishName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCEnglishName.Mark = False
        Me.dfCEnglishName.Mask = ""
        Me.dfCEnglishName.MaxValue = 0R
        Me.dfCEnglishName.MinValue = 0R
        Me.dfCEnglishName.Name = "dfCEnglishName"
        Me.dfCEnglishName.OldName = ""
        Me.dfCEnglishName.PrimaryKey = False
        Me.dfCEnglishName.PrimaryKeyIndex = 0
        Me.dfCEnglishName.ReadOnly = True
        Me.dfCEnglishName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCEnglishName.ReadOnlyField = True
        Me.dfCEnglishName.ReducedEditable = False
        Me.dfCEnglishName.ShowHelp = False
        Me.dfCEnglishName.Size = New System.Drawing.Size(372, 23)
        Me.dfCEnglishName.SubMask = ""
        Me.dfCEnglishName.TabIndex = 35
        Me.dfCEnglishName.TabStop = False
        Me.dfCEnglishName.TextOnlyEditable = False
        Me.dfCEnglishName.ToolTipText = ""
        Me.dfCEnglishName.Valence = 0
        Me.dfCEnglishName.Value = ""
        '
        'lbCName
        '
        Me.lbCName.Editable = False
        Me.lbCName.FitToGrid = False
        Me.lbCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCName.FixLanguage = False
        Me.lbCName.Glass = False
        Me.lbCName.Heading = False
        Me.lbCName.HelpKeyword = Nothing
        Me.lbCName.HelpNamespace = Nothing
        Me.lbCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCName.HelpString = Nothing
        Me.lbCName.Location = New System.Drawing.Point(8, 181)
        Me.lbCName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCName.Mark = False
        Me.lbCName.Name = "lbCName"
        Me.lbCName.ReducedEditable = False
        Me.lbCName.ShowHelp = False
        Me.lbCName.Size = New System.Drawing.Size(141, 18)
        Me.lbCName.TabIndex = 34
        Me.lbCName.Text = "Name"
        Me.lbCName.TextOnlyEditable = False
        '
        'lbCEnglishName
        '
        Me.lbCEnglishName.Editable = False
        Me.lbCEnglishName.FitToGrid = False
        Me.lbCEnglishName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCEnglishName.FixLanguage = False
        Me.lbCEnglishName.Glass = False
        Me.lbCEnglishName.Heading = False
        Me.lbCEnglishName.HelpKeyword = Nothing
        Me.lbCEnglishName.HelpNamespace = Nothing
        Me.lbCEnglishName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCEnglishName.HelpString = Nothing
        Me.lbCEnglishName.Location = New System.Drawing.Point(8, 241)
        Me.lbCEnglishName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCEnglishName.Mark = False
        Me.lbCEnglishName.Name = "lbCEnglishName"
        Me.lbCEnglishName.ReducedEditable = False
        Me.lbCEnglishName.ShowHelp = False
        Me.lbCEnglishName.Size = New System.Drawing.Size(144, 18)
        Me.lbCEnglishName.TabIndex = 33
        Me.lbCEnglishName.Text = "Internationaler Name"
        Me.lbCEnglishName.TextOnlyEditable = False
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Dialogkopf_Standart
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = Nothing
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = Nothing
        Me.pbCancel.Location = New System.Drawing.Point(292, 285)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(124, 27)
        Me.pbCancel.TabIndex = 9
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.Dialogkopf_Standart
        Me.pbOk.Code = Nothing
        Me.pbOk.Editable = False
        Me.pbOk.File = Nothing
        Me.pbOk.FileFilter = Nothing
        Me.pbOk.FitToGrid = False
        Me.pbOk.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbOk.FixLanguage = False
        Me.pbOk.HelpKeyword = Nothing
        Me.pbOk.HelpNamespace = Nothing
        Me.pbOk.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOk.HelpString = Nothing
        Me.pbOk.Location = New System.Drawing.Point(422, 285)
        Me.pbOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.None
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(124, 27)
        Me.pbOk.TabIndex = 10
        Me.pbOk.Text = "&Übernehmen"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = True
        Me.pbOk.Valence = 0
        '
        'SearchCulture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 322)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.frCulture)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "SearchCulture"
        Me.Text = "Auswahl Kultur"
        Me.frCulture.ResumeLayout(False)
        Me.frCulture.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frCulture As Controls1.Frame
    Friend WithEvents coCInstalled As Controls1.ComboBox
    Friend WithEvents lbCInstalled As Controls1.Label
    Friend WithEvents dfCCultureShortName As Controls1.DataField
    Friend WithEvents lbCCultureShortName As Controls1.Label
    Friend WithEvents dfCCultureID As Controls1.DataField
    Friend WithEvents lbCCultureID As Controls1.Label
    Friend WithEvents dfCName As Controls1.DataField
    Friend WithEvents dfCEnglishName As Controls1.DataField
    Friend WithEvents lbCName As Controls1.Label
    Friend WithEvents lbCEnglishName As Controls1.Label
    Friend WithEvents rbCCultureShortName As Controls1.RadioButton
    Friend WithEvents rbCCultureID As Controls1.RadioButton
    Friend WithEvents rbCEnglishName As Controls1.RadioButton
    Friend WithEvents rbCName As Controls1.RadioButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents dfCDisplayName As Controls1.DataField
    Friend WithEvents lbCDisplayName As Controls1.Label
    Friend WithEvents rbCDisplayName As Controls1.RadioButton
    Friend WithEvents dfCGroup As Controls1.DataField
    Friend WithEvents lbCGroup As Controls1.Label

End Class
