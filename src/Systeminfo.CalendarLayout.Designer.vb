Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart12()
        Me.lbCACalendarType.Size = New System.Drawing.Size(144, 18)
        Me.lbCACalendarType.TabIndex = 16
        Me.lbCACalendarType.Text = "Kalenderart"
        Me.lbCACalendarType.TextOnlyEditable = False
        '
        'dfCACalendar
        '
        Me.dfCACalendar.AutoTime = False
        Me.dfCACalendar.BackColor = System.Drawing.SystemColors.Control
        Me.dfCACalendar.Code = Nothing
        Me.dfCACalendar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCACalendar.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCACalendar.Editable = False
        Me.dfCACalendar.ErrorProvider = True
        Me.dfCACalendar.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCACalendar.FitToGrid = False
        Me.dfCACalendar.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCACalendar.FixLanguage = False
        Me.dfCACalendar.Format = ""
        Me.dfCACalendar.HelpKeyword = Nothing
        Me.dfCACalendar.HelpNamespace = Nothing
        Me.dfCACalendar.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCACalendar.HelpString = Nothing
        Me.dfCACalendar.Location = New System.Drawing.Point(155, 57)
        Me.dfCACalendar.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCACalendar.Mark = False
        Me.dfCACalendar.Mask = ""
        Me.dfCACalendar.MaxValue = 0R
        Me.dfCACalendar.MinValue = 0R
        Me.dfCACalendar.Name = "dfCACalendar"
        Me.dfCACalendar.OldName = ""
        Me.dfCACalendar.PrimaryKey = False
        Me.dfCACalendar.PrimaryKeyIndex = 0
        Me.dfCACalendar.ReadOnly = True
        Me.dfCACalendar.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCACalendar.ReadOnlyField = True
        Me.dfCACalendar.ReducedEditable = False
        Me.dfCACalendar.ShowHelp = False
        Me.dfCACalendar.Size = New System.Drawing.Size(322, 23)
        Me.dfCACalendar.SubMask = ""
        Me.dfCACalendar.TabIndex = 3
        Me.dfCACalendar.TabStop = False
        Me.dfCACalendar.TextOnlyEditable = False
        Me.dfCACalendar.ToolTipText = ""
        Me.dfCACalendar.Valence = 0
        Me.dfCACalendar.Value = ""
        '
        'lbCACalendar
        '
        Me.lbCACalendar.Editable = False
        Me.lbCACalendar.FitToGrid = False
        Me.lbCACalendar.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCACalendar.FixLanguage = False
        Me.lbCACalendar.Glass = False
        Me.lbCACalendar.Heading = False
        Me.lbCACalendar.HelpKeyword = Nothing
        Me.lbCACalendar.HelpNamespace = Nothing
        Me.lbCACalendar.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCACalendar.HelpString = Nothing
        Me.lbCACalendar.Location = New System.Drawing.Point(7, 60)
        Me.lbCACalendar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCACalendar.Mark = False
        Me.lbCACalendar.Name = "lbCACalendar"
        Me.lbCACalendar.ReducedEditable = False
        Me.lbCACalendar.ShowHelp = False
        Me.lbCACalendar.Size = New System.Drawing.Size(141, 18)
        Me.lbCACalendar.TabIndex = 2
        Me.lbCACalendar.Text = "Alternativer Kalender"
        Me.lbCACalendar.TextOnlyEditable = False
        '
        'dfCActualDate
        '
        Me.dfCActualDate.AutoTime = False
        Me.dfCActualDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfCActualDate.Code = Nothing
        Me.dfCActualDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCActualDate.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCActualDate.Editable = False
        Me.dfCActualDate.ErrorProvider = True
        Me.dfCActualDate.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCActualDate.FitToGrid = False
        Me.dfCActualDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCActualDate.FixLanguage = False
        Me.dfCActualDate.Format = ""
        Me.dfCActualDate.HelpKeyword = Nothing
        Me.dfCActualDate.HelpNamespace = Nothing
        Me.dfCActualDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCActualDate.HelpString = Nothing
        Me.dfCActualDate.Location = New System.Drawing.Point(155, 207)
        Me.dfCActualDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCActualDate.Mark = False
        Me.dfCActualDate.Mask = ""
        Me.dfCActualDate.MaxValue = 0R
        Me.dfCActualDate.MinValue = 0R
        Me.dfCActualDate.Name = "dfCActualDate"
        Me.dfCActualDate.OldName = ""
        Me.dfCActualDate.PrimaryKey = False
        Me.dfCActualDate.PrimaryKeyIndex = 0
        Me.dfCActualDate.ReadOnly = True
        Me.dfCActualDate.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCActualDate.ReadOnlyField = True
        Me.dfCActualDate.ReducedEditable = False
        Me.dfCActualDate.ShowHelp = False
        Me.dfCActualDate.Size = New System.Drawing.Size(322, 23)
        Me.dfCActualDate.SubMask = ""
        Me.dfCActualDate.TabIndex = 13
        Me.dfCActualDate.TabStop = False
        Me.dfCActualDate.TextOnlyEditable = False
        Me.dfCActualDate.ToolTipText = ""
        Me.dfCActualDate.Valence = 0
        Me.dfCActualDate.Value = ""
        '
        'lbCActualDate
        '
        Me.lbCActualDate.Editable = False
        Me.lbCActualDate.FitToGrid = False
        Me.lbCActualDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCActualDate.FixLanguage = False
        Me.lbCActualDate.Glass = False
        Me.lbCActualDate.Heading = False
        Me.lbCActualDate.HelpKeyword = Nothing
        Me.lbCActualDate.HelpNamespace = Nothing
        Me.lbCActualDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCActualDate.HelpString = Nothing
        Me.lbCActualDate.Location = New System.Drawing.Point(7, 210)
        Me.lbCActualDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCActualDate.Mark = False
        Me.lbCActualDate.Name = "lbCActualDate"
        Me.lbCActualDate.ReducedEditable = False
        Me.lbCActualDate.ShowHelp = False
        Me.lbCActualDate.Size = New System.Drawing.Size(144, 18)
        Me.lbCActualDate.TabIndex = 12
        Me.lbCActualDate.Text = "Datum"
        Me.lbCActualDate.TextOnlyEditable = False
        '
        'dfCFirstWeekday
        '
        Me.dfCFirstWeekday.AutoTime = False
        Me.dfCFirstWeekday.BackColor = System.Drawing.SystemColors.Control
        Me.dfCFirstWeekday.Code = Nothing
        Me.dfCFirstWeekday.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCFirstWeekday.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCFirstWeekday.Editable = False
        Me.dfCFirstWeekday.ErrorProvider = True
        Me.dfCFirstWeekday.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCFirstWeekday.FitToGrid = False
        Me.dfCFirstWeekday.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCFirstWeekday.FixLanguage = False
        Me.dfCFirstWeekday.Format = ""
        Me.dfCFirstWeekday.HelpKeyword = Nothing
        Me.dfCFirstWeekday.HelpNamespace = Nothing
        Me.dfCFirstWeekday.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCFirstWeekday.HelpString = Nothing
        Me.dfCFirstWeekday.Location = New System.Drawing.Point(155, 177)
        Me.dfCFirstWeekday.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCFirstWeekday.Mark = False
        Me.dfCFirstWeekday.Mask = ""
        Me.dfCFirstWeekday.MaxValue = 0R
        Me.dfCFirstWeekday.MinValue = 0R
        Me.dfCFirstWeekday.Name = "dfCFirstWeekday"
        Me.dfCFirstWeekday.OldName = ""
        Me.dfCFirstWeekday.PrimaryKey = False
        Me.dfCFirstWeekday.PrimaryKeyIndex = 0
        Me.dfCFirstWeekday.ReadOnly = True
        Me.dfCFirstWeekday.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCFirstWeekday.ReadOnlyField = True
        Me.dfCFirstWeekday.ReducedEditable = False
        Me.dfCFirstWeekday.ShowHelp = False
        Me.dfCFirstWeekday.Size = New System.Drawing.Size(322, 23)
        Me.dfCFirstWeekday.SubMask = ""
        Me.dfCFirstWeekday.TabIndex = 11
        Me.dfCFirstWeekday.TabStop = False
        Me.dfCFirstWeekday.TextOnlyEditable = False
        Me.dfCFirstWeekday.ToolTipText = ""
        Me.dfCFirstWeekday.Valence = 0
        Me.dfCFirstWeekday.Value = ""
        '
        'lbCFirstWeekday
        '
        Me.lbCFirstWeekday.Editable = False
        Me.lbCFirstWeekday.FitToGrid = False
        Me.lbCFirstWeekday.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCFirstWeekday.FixLanguage = False
        Me.lbCFirstWeekday.Glass = False
        Me.lbCFirstWeekday.Heading = False
        Me.lbCFirstWeekday.HelpKeyword = Nothing
        Me.lbCFirstWeekday.HelpNamespace = Nothing
        Me.lbCFirstWeekday.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCFirstWeekday.HelpString = Nothing
        Me.lbCFirstWeekday.Location = New System.Drawing.Point(7, 180)
        Me.lbCFirstWeekday.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCFirstWeekday.Mark = False
        Me.lbCFirstWeekday.Name = "lbCFirstWeekday"
        Me.lbCFirstWeekday.ReducedEditable = False
        Me.lbCFirstWeekday.ShowHelp = False
        Me.lbCFirstWeekday.Size = New System.Drawing.Size(141, 18)
        Me.lbCFirstWeekday.TabIndex = 10
        Me.lbCFirstWeekday.Text = "Erster Wochentag"
        Me.lbCFirstWeekday.TextOnlyEditable = False
        '
        'dfCWeek
        '
        Me.dfCWeek.AutoTime = False
        Me.dfCWeek.BackColor = System.Drawing.SystemColors.Control
        Me.dfCWeek.Code = Nothing
        Me.dfCWeek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCWeek.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCWeek.Editable = False
        Me.dfCWeek.ErrorProvider = True
        Me.dfCWeek.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCWeek.FitToGrid = False
        Me.dfCWeek.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCWeek.FixLanguage = False
        Me.dfCWeek.Format = ""
        Me.dfCWeek.HelpKeyword = Nothing
        Me.dfCWeek.HelpNamespace = Nothing
        Me.dfCWeek.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCWeek.HelpString = Nothing
        Me.dfCWeek.Location = New System.Drawing.Point(155, 147)
        Me.dfCWeek.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCWeek.Mark = False
        Me.dfCWeek.Mask = ""
        Me.dfCWeek.MaxValue = 0R
        Me.dfCWeek.MinValue = 0R
        Me.dfCWeek.Name = "dfCWeek"
        Me.dfCWeek.OldName = ""
        Me.dfCWeek.PrimaryKey = False
        Me.dfCWeek.PrimaryKeyIndex = 0
        Me.dfCWeek.ReadOnly = True
        Me.dfCWeek.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCWeek.ReadOnlyField = True
        Me.dfCWeek.ReducedEditable = False
        Me.dfCWeek.ShowHelp = False
        Me.dfCWeek.Size = New System.Drawing.Size(817, 23)
        Me.dfCWeek.SubMask = ""
        Me.dfCWeek.TabIndex = 9
        Me.dfCWeek.TabStop = False
        Me.dfCWeek.TextOnlyEditable = False
        Me.dfCWeek.ToolTipText = ""
        Me.dfCWeek.Valence = 0
        Me.dfCWeek.Value = ""
        '
        'lbCWeek
        '
        Me.lbCWeek.Editable = False
        Me.lbCWeek.FitToGrid = False
        Me.lbCWeek.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCWeek.FixLanguage = False
        Me.lbCWeek.Glass = False
        Me.lbCWeek.Heading = False
        Me.lbCWeek.HelpKeyword = Nothing
        Me.lbCWeek.HelpNamespace = Nothing
        Me.lbCWeek.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCWeek.HelpString = Nothing
        Me.lbCWeek.Location = New System.Drawing.Point(7, 150)
        Me.lbCWeek.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCWeek.Mark = False
        Me.lbCWeek.Name = "lbCWeek"
        Me.lbCWeek.ReducedEditable = False
        Me.lbCWeek.ShowHelp = False
        Me.lbCWeek.Size = New System.Drawing.Size(141, 18)
        Me.lbCWeek.TabIndex = 8
        Me.lbCWeek.Text = "Wochentage"
        Me.lbCWeek.TextOnlyEditable = False
        '
        'dfCMonth
        '
        Me.dfCMonth.AutoTime = False
        Me.dfCMonth.BackColor = System.Drawing.SystemColors.Control
        Me.dfCMonth.Code = Nothing
        Me.dfCMonth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCMonth.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCMonth.Editable = False
        Me.dfCMonth.ErrorProvider = True
        Me.dfCMonth.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCMonth.FitToGrid = False
        Me.dfCMonth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCMonth.FixLanguage = False
        Me.dfCMonth.Format = ""
        Me.dfCMonth.HelpKeyword = Nothing
        Me.dfCMonth.HelpNamespace = Nothing
        Me.dfCMonth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCMonth.HelpString = Nothing
        Me.dfCMonth.Location = New System.Drawing.Point(155, 117)
        Me.dfCMonth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCMonth.Mark = False
        Me.dfCMonth.Mask = ""
        Me.dfCMonth.MaxValue = 0R
        Me.dfCMonth.MinValue = 0R
        Me.dfCMonth.Name = "dfCMonth"
        Me.dfCMonth.OldName = ""
        Me.dfCMonth.PrimaryKey = False
        Me.dfCMonth.PrimaryKeyIndex = 0
        Me.dfCMonth.ReadOnly = True
        Me.dfCMonth.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCMonth.ReadOnlyField = True
        Me.dfCMonth.ReducedEditable = False
        Me.dfCMonth.ShowHelp = False
        Me.dfCMonth.Size = New System.Drawing.Size(817, 23)
        Me.dfCMonth.SubMask = ""
        Me.dfCMonth.TabIndex = 7
        Me.dfCMonth.TabStop = False
        Me.dfCMonth.TextOnlyEditable = False
        Me.dfCMonth.ToolTipText = ""
        Me.dfCMonth.Valence = 0
        Me.dfCMonth.Value = ""
        '
        'lbCMonth
        '
        Me.lbCMonth.Editable = False
        Me.lbCMonth.FitToGrid = False
        Me.lbCMonth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCMonth.FixLanguage = False
        Me.lbCMonth.Glass = False
        Me.lbCMonth.Heading = False
        Me.lbCMonth.HelpKeyword = Nothing
        Me.lbCMonth.HelpNamespace = Nothing
        Me.lbCMonth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCMonth.HelpString = Nothing
        Me.lbCMonth.Location = New System.Drawing.Point(7, 120)
        Me.lbCMonth.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCMonth.Mark = False
        Me.lbCMonth.Name = "lbCMonth"
        Me.lbCMonth.ReducedEditable = False
        Me.lbCMonth.ShowHelp = False
        Me.lbCMonth.Size = New System.Drawing.Size(141, 18)
        Me.lbCMonth.TabIndex = 6
        Me.lbCMonth.Text = "Monate"
        Me.lbCMonth.TextOnlyEditable = False
        '
        'dfCCalendarType
        '
        Me.dfCCalendarType.AutoTime = False
        Me.dfCCalendarType.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCalendarType.Code = Nothing
        Me.dfCCalendarType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCalendarType.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCCalendarType.Editable = False
        Me.dfCCalendarType.ErrorProvider = True
        Me.dfCCalendarType.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCCalendarType.FitToGrid = False
        Me.dfCCalendarType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCalendarType.FixLanguage = False
        Me.dfCCalendarType.Format = ""
        Me.dfCCalendarType.HelpKeyword = Nothing
        Me.dfCCalendarType.HelpNamespace = Nothing
        Me.dfCCalendarType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCalendarType.HelpString = Nothing
        Me.dfCCalendarType.Location = New System.Drawing.Point(650, 27)
        Me.dfCCalendarType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCalendarType.Mark = False
        Me.dfCCalendarType.Mask = ""
        Me.dfCCalendarType.MaxValue = 0R
        Me.dfCCalendarType.MinValue = 0R
        Me.dfCCalendarType.Name = "dfCCalendarType"
        Me.dfCCalendarType.OldName = ""
        Me.dfCCalendarType.PrimaryKey = False
        Me.dfCCalendarType.PrimaryKeyIndex = 0
        Me.dfCCalendarType.ReadOnly = True
        Me.dfCCalendarType.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCalendarType.ReadOnlyField = True
        Me.dfCCalendarType.ReducedEditable = False
        Me.dfCCalendarType.ShowHelp = False
        Me.dfCCalendarType.Size = New System.Drawing.Size(322, 23)
        Me.dfCCalendarType.SubMask = ""
        Me.dfCCalendarType.TabIndex = 15
        Me.dfCCalendarType.TabStop = False
        Me.dfCCalendarType.TextOnlyEditable = False
        Me.dfCCalendarType.ToolTipText = ""
        Me.dfCCalendarType.Valence = 0
        Me.dfCCalendarType.Value = ""
        '
        'lbCCalendarType
        '
        Me.lbCCalendarType.Editable = False
        Me.lbCCalendarType.FitToGrid = False
        Me.lbCCalendarType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCalendarType.FixLanguage = False
        Me.lbCCalendarType.Glass = False
        Me.lbCCalendarType.Heading = False
        Me.lbCCalendarType.HelpKeyword = Nothing
        Me.lbCCalendarType.HelpNamespace = Nothing
        Me.lbCCalendarType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCalendarType.HelpString = Nothing
        Me.lbCCalendarType.Location = New System.Drawing.Point(499, 30)
        Me.lbCCalendarType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCalendarType.Mark = False
        Me.lbCCalendarType.Name = "lbCCalendarType"
        Me.lbCCalendarType.ReducedEditable = False
        Me.lbCCalendarType.ShowHelp = False
        Me.lbCCalendarType.Size = New System.Drawing.Size(144, 18)
        Me.lbCCalendarType.TabIndex = 14
        Me.lbCCalendarType.Text = "Kalenderart"
        Me.lbCCalendarType.TextOnlyEditable = False
        '
        'dfCCalendarName
        '
        Me.dfCCalendarName.AutoTime = False
        Me.dfCCalendarName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCalendarName.Code = Nothing
        Me.dfCCalendarName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCalendarName.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCCalendarName.Editable = False
        Me.dfCCalendarName.ErrorProvider = True
        Me.dfCCalendarName.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCCalendarName.FitToGrid = False
        Me.dfCCalendarName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCalendarName.FixLanguage = False
        Me.dfCCalendarName.Format = ""
        Me.dfCCalendarName.HelpKeyword = Nothing
        Me.dfCCalendarName.HelpNamespace = Nothing
        Me.dfCCalendarName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCalendarName.HelpString = Nothing
        Me.dfCCalendarName.Location = New System.Drawing.Point(155, 27)
        Me.dfCCalendarName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCalendarName.Mark = False
        Me.dfCCalendarName.Mask = ""
        Me.dfCCalendarName.MaxValue = 0R
        Me.dfCCalendarName.MinValue = 0R
        Me.dfCCalendarName.Name = "dfCCalendarName"
        Me.dfCCalendarName.OldName = ""
        Me.dfCCalendarName.PrimaryKey = False
        Me.dfCCalendarName.PrimaryKeyIndex = 0
        Me.dfCCalendarName.ReadOnly = True
        Me.dfCCalendarName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCalendarName.ReadOnlyField = True
        Me.dfCCalendarName.ReducedEditable = False
        Me.dfCCalendarName.ShowHelp = False
        Me.dfCCalendarName.Size = New System.Drawing.Size(322, 23)
        Me.dfCCalendarName.SubMask = ""
        Me.dfCCalendarName.TabIndex = 1
        Me.dfCCalendarName.TabStop = False
        Me.dfCCalendarName.TextOnlyEditable = False
        Me.dfCCalendarName.ToolTipText = ""
        Me.dfCCalendarName.Valence = 0
        Me.dfCCalendarName.Value = ""
        '
        'lbCCalendarName
        '
        Me.lbCCalendarName.Editable = False
        Me.lbCCalendarName.FitToGrid = False
        Me.lbCCalendarName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCalendarName.FixLanguage = False
        Me.lbCCalendarName.Glass = False
        Me.lbCCalendarName.Heading = False
        Me.lbCCalendarName.HelpKeyword = Nothing
        Me.lbCCalendarName.HelpNamespace = Nothing
        Me.lbCCalendarName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCalendarName.HelpString = Nothing
        Me.lbCCalendarName.Location = New System.Drawing.Point(7, 30)
        Me.lbCCalendarName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCalendarName.Mark = False
        Me.lbCCalendarName.Name = "lbCCalendarName"
        Me.lbCCalendarName.ReducedEditable = False
        Me.lbCCalendarName.ShowHelp = False
        Me.lbCCalendarName.Size = New System.Drawing.Size(141, 18)
        Me.lbCCalendarName.TabIndex = 0
        Me.lbCCalendarName.Text = "Kalender"
        Me.lbCCalendarName.TextOnlyEditable = False
        '
        'dfCDate
        '
        Me.dfCDate.AutoTime = False
        Me.dfCDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfCDate.Code = Nothing
        Me.dfCDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCDate.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCDate.Editable = False
        Me.dfCDate.ErrorProvider = True
        Me.dfCDate.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCDate.FitToGrid = False
        Me.dfCDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCDate.FixLanguage = False
        Me.dfCDate.Format = ""
        Me.dfCDate.HelpKeyword = Nothing
        Me.dfCDate.HelpNamespace = Nothing
        Me.dfCDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCDate.HelpString = Nothing
        Me.dfCDate.Location = New System.Drawing.Point(155, 87)
        Me.dfCDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCDate.Mark = False
        Me.dfCDate.Mask = ""
        Me.dfCDate.MaxValue = 0R
        Me.dfCDate.MinValue = 0R
        Me.dfCDate.Name = "dfCDate"
        Me.dfCDate.OldName = ""
        Me.dfCDate.PrimaryKey = False
        Me.dfCDate.PrimaryKeyIndex = 0
        Me.dfCDate.ReadOnly = True
        Me.dfCDate.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCDate.ReadOnlyField = True
        Me.dfCDate.ReducedEditable = False
        Me.dfCDate.ShowHelp = False
        Me.dfCDate.Size = New System.Drawing.Size(322, 23)
        Me.dfCDate.SubMask = ""
        Me.dfCDate.TabIndex = 5
        Me.dfCDate.TabStop = False
        Me.dfCDate.TextOnlyEditable = False
        Me.dfCDate.ToolTipText = ""
        Me.dfCDate.Valence = 0
        Me.dfCDate.Value = ""
        '
        'dfCTime
        '
        Me.dfCTime.AutoTime = False
        Me.dfCTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfCTime.Code = Nothing
        Me.dfCTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCTime.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCTime.Editable = False
        Me.dfCTime.ErrorProvider = True
        Me.dfCTime.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCTime.FitToGrid = False
        Me.dfCTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCTime.FixLanguage = False
        Me.dfCTime.Format = ""
        Me.dfCTime.HelpKeyword = Nothing
        Me.dfCTime.HelpNamespace = Nothing
        Me.dfCTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCTime.HelpString = Nothing
        Me.dfCTime.Location = New System.Drawing.Point(650, 87)
        Me.dfCTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCTime.Mark = False
        Me.dfCTime.Mask = ""
        Me.dfCTime.MaxValue = 0R
        Me.dfCTime.MinValue = 0R
        Me.dfCTime.Name = "dfCTime"
        Me.dfCTime.OldName = ""
        Me.dfCTime.PrimaryKey = False
        Me.dfCTime.PrimaryKeyIndex = 0
        Me.dfCTime.ReadOnly = True
        Me.dfCTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCTime.ReadOnlyField = True
        Me.dfCTime.ReducedEditable = False
        Me.dfCTime.ShowHelp = False
        Me.dfCTime.Size = New System.Drawing.Size(322, 23)
        Me.dfCTime.SubMask = ""
        Me.dfCTime.TabIndex = 19
        Me.dfCTime.TabStop = False
        Me.dfCTime.TextOnlyEditable = False
        Me.dfCTime.ToolTipText = ""
        Me.dfCTime.Valence = 0
        Me.dfCTime.Value = ""
        '
        'lbCDate
        '
        Me.lbCDate.Editable = False
        Me.lbCDate.FitToGrid = False
        Me.lbCDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCDate.FixLanguage = False
        Me.lbCDate.Glass = False
        Me.lbCDate.Heading = False
        Me.lbCDate.HelpKeyword = Nothing
        Me.lbCDate.HelpNamespace = Nothing
        Me.lbCDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCDate.HelpString = Nothing
        Me.lbCDate.Location = New System.Drawing.Point(7, 90)
        Me.lbCDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCDate.Mark = False
        Me.lbCDate.Name = "lbCDate"
        Me.lbCDate.ReducedEditable = False
        Me.lbCDate.ShowHelp = False
        Me.lbCDate.Size = New System.Drawing.Size(141, 18)
        Me.lbCDate.TabIndex = 4
        Me.lbCDate.Text = "Datumsformat"
        Me.lbCDate.TextOnlyEditable = False
        '
        'lbCTime
        '
        Me.lbCTime.Editable = False
        Me.lbCTime.FitToGrid = False
        Me.lbCTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCTime.FixLanguage = False
        Me.lbCTime.Glass = False
        Me.lbCTime.Heading = False
        Me.lbCTime.HelpKeyword = Nothing
        Me.lbCTime.HelpNamespace = Nothing
        Me.lbCTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCTime.HelpString = Nothing
        Me.lbCTime.Location = New System.Drawing.Point(499, 90)
        Me.lbCTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCTime.Mark = False
        Me.lbCTime.Name = "lbCTime"
        Me.lbCTime.ReducedEditable = False
        Me.lbCTime.ShowHelp = False
        Me.lbCTime.Size = New System.Drawing.Size(144, 18)
        Me.lbCTime.TabIndex = 18
        Me.lbCTime.Text = "Zeitformat"
        Me.lbCTime.TextOnlyEditable = False
        '
        'frCulture
        '
        Me.frCulture.Controls.Add(Me.dfTimeZone)
        Me.frCulture.Controls.Add(Me.lbTimezone)
        Me.frCulture.Controls.Add(Me.cbRightToLeft)
        Me.frCulture.Controls.Add(Me.lbRightToLeft)
        Me.frCulture.Controls.Add(Me.coCInstalled)
        Me.frCulture.Controls.Add(Me.lbCInstalled)
        Me.frCulture.Controls.Add(Me.dfCodePage)
        Me.frCulture.Controls.Add(Me.lbCodePage)
        Me.frCulture.Controls.Add(Me.cbMetric)
        Me.frCulture.Controls.Add(Me.lbMetric)
        Me.frCulture.Controls.Add(Me.dfCSeparator)
        Me.frCulture.Controls.Add(Me.dfCDecimalSeparator)
        Me.frCulture.Controls.Add(Me.lbCSeparator)
        Me.frCulture.Controls.Add(Me.lbCDecimalSeparator)
        Me.frCulture.Controls.Add(Me.dfCCurrencyName)
        Me.frCulture.Controls.Add(Me.dfCCurrency)
        Me.frCulture.Controls.Add(Me.lbCCurrencyName)
        Me.frCulture.Controls.Add(Me.lbCCurrency)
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
        Me.frCulture.Location = New System.Drawing.Point(6, 7)
        Me.frCulture.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCulture.Mark = False
        Me.frCulture.Name = "frCulture"
        Me.frCulture.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCulture.ReducedEditable = False
        Me.frCulture.Root = False
        Me.frCulture.Size = New System.Drawing.Size(980, 210)
        Me.frCulture.TabIndex = 0
        Me.frCulture.TabStop = False
        Me.frCulture.Text = "Kultur"
        Me.frCulture.TextOnlyEditable = False
        Me.frCulture.TranslateDeleteQuestion = ""
        '
        'dfTimeZone
        '
        Me.dfTimeZone.AutoTime = False
        Me.dfTimeZone.BackColor = System.Drawing.SystemColors.Control
        Me.dfTimeZone.Code = Nothing
        Me.dfTimeZone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTimeZone.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfTimeZone.Editable = False
        Me.dfTimeZone.ErrorProvider = True
        Me.dfTimeZone.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfTimeZone.FitToGrid = False
        Me.dfTimeZone.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTimeZone.FixLanguage = False
        Me.dfTimeZone.Format = ""
        Me.dfTimeZone.HelpKeyword = Nothing
        Me.dfTimeZone.HelpNamespace = Nothing
        Me.dfTimeZone.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTimeZone.HelpString = Nothing
        Me.dfTimeZone.Location = New System.Drawing.Point(650, 22)
        Me.dfTimeZone.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfTimeZone.Mark = False
        Me.dfTimeZone.Mask = ""
        Me.dfTimeZone.MaxValue = 0R
        Me.dfTimeZone.MinValue = 0R
        Me.dfTimeZone.Name = "dfTimeZone"
        Me.dfTimeZone.OldName = ""
        Me.dfTimeZone.PrimaryKey = False
        Me.dfTimeZone.PrimaryKeyIndex = 0
        Me.dfTimeZone.ReadOnly = True
        Me.dfTimeZone.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfTimeZone.ReadOnlyField = True
        Me.dfTimeZone.ReducedEditable = False
        Me.dfTimeZone.ShowHelp = False
        Me.dfTimeZone.Size = New System.Drawing.Size(322, 23)
        Me.dfTimeZone.SubMask = ""
        Me.dfTimeZone.TabIndex = 15
        Me.dfTimeZone.TabStop = False
        Me.dfTimeZone.TextOnlyEditable = False
        Me.dfTimeZone.ToolTipText = ""
        Me.dfTimeZone.Valence = 0
        Me.dfTimeZone.Value = ""
        '
        'lbTimezone
        '
        Me.lbTimezone.Editable = False
        Me.lbTimezone.FitToGrid = False
        Me.lbTimezone.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTimezone.FixLanguage = False
        Me.lbTimezone.Glass = False
        Me.lbTimezone.Heading = False
        Me.lbTimezone.HelpKeyword = Nothing
        Me.lbTimezone.HelpNamespace = Nothing
        Me.lbTimezone.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTimezone.HelpString = Nothing
        Me.lbTimezone.Location = New System.Drawing.Point(499, 28)
        Me.lbTimezone.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTimezone.Mark = False
        Me.lbTimezone.Name = "lbTimezone"
        Me.lbTimezone.ReducedEditable = False
        Me.lbTimezone.ShowHelp = False
        Me.lbTimezone.Size = New System.Drawing.Size(144, 18)
        Me.lbTimezone.TabIndex = 14
        Me.lbTimezone.Text = "Aktuelle Zeitzone"
        Me.lbTimezone.TextOnlyEditable = False
        '
        'cbRightToLeft
        '
        Me.cbRightToLeft.AutoCheck = False
        Me.cbRightToLeft.AutoSize = True
        Me.cbRightToLeft.Code = Nothing
        Me.cbRightToLeft.Editable = False
        Me.cbRightToLeft.FitToGrid = False
        Me.cbRightToLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbRightToLeft.FixLanguage = False
        Me.cbRightToLeft.Glass = False
        Me.cbRightToLeft.HelpKeyword = Nothing
        Me.cbRightToLeft.HelpNamespace = Nothing
        Me.cbRightToLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbRightToLeft.HelpString = Nothing
        Me.cbRightToLeft.Location = New System.Drawing.Point(461, 177)
        Me.cbRightToLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbRightToLeft.Mark = False
        Me.cbRightToLeft.Name = "cbRightToLeft"
        Me.cbRightToLeft.OldName = ""
        Me.cbRightToLeft.ReducedEditable = False
        Me.cbRightToLeft.ShowHelp = False
        Me.cbRightToLeft.Size = New System.Drawing.Size(15, 14)
        Me.cbRightToLeft.TabIndex = 13
        Me.cbRightToLeft.TextOnlyEditable = False
        Me.cbRightToLeft.ToolTipText = ""
        Me.cbRightToLeft.UseVisualStyleBackColor = True
        '
        'lbRightToLeft
        '
        Me.lbRightToLeft.Editable = False
        Me.lbRightToLeft.FitToGrid = False
        Me.lbRightToLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRightToLeft.FixLanguage = False
        Me.lbRightToLeft.Glass = False
        Me.lbRightToLeft.Heading = False
        Me.lbRightToLeft.HelpKeyword = Nothing
        Me.lbRightToLeft.HelpNamespace = Nothing
        Me.lbRightToLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRightToLeft.HelpString = Nothing
        Me.lbRightToLeft.Location = New System.Drawing.Point(313, 177)
        Me.lbRightToLeft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbRightToLeft.Mark = False
        Me.lbRightToLeft.Name = "lbRightToLeft"
        Me.lbRightToLeft.ReducedEditable = False
        Me.lbRightToLeft.ShowHelp = False
        Me.lbRightToLeft.Size = New System.Drawing.Size(141, 18)
        Me.lbRightToLeft.TabIndex = 12
        Me.lbRightToLeft.Text = "Rechts nach links"
        Me.lbRightToLeft.TextOnlyEditable = False
        '
        'coCInstalled
        '
        Me.coCInstalled.AutoCompleteInList = False
        Me.coCInstalled.BackColor = System.Drawing.SystemColors.Window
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
        Me.coCInstalled.Location = New System.Drawing.Point(155, 22)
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
        Me.coCInstalled.Size = New System.Drawing.Size(322, 23)
        Me.coCInstalled.SqlStatement = Nothing
        Me.coCInstalled.TabIndex = 1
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
        Me.lbCInstalled.Location = New System.Drawing.Point(7, 28)
        Me.lbCInstalled.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCInstalled.Mark = False
        Me.lbCInstalled.Name = "lbCInstalled"
        Me.lbCInstalled.ReducedEditable = False
        Me.lbCInstalled.ShowHelp = False
        Me.lbCInstalled.Size = New System.Drawing.Size(141, 18)
        Me.lbCInstalled.TabIndex = 0
        Me.lbCInstalled.Text = "Verfügbare Kulturen"
        Me.lbCInstalled.TextOnlyEditable = False
        '
        'dfCodePage
        '
        Me.dfCodePage.AutoTime = False
        Me.dfCodePage.BackColor = System.Drawing.SystemColors.Control
        Me.dfCodePage.Code = Nothing
        Me.dfCodePage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCodePage.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCodePage.Editable = False
        Me.dfCodePage.ErrorProvider = True
        Me.dfCodePage.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCodePage.FitToGrid = False
        Me.dfCodePage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCodePage.FixLanguage = False
        Me.dfCodePage.Format = ""
        Me.dfCodePage.HelpKeyword = Nothing
        Me.dfCodePage.HelpNamespace = Nothing
        Me.dfCodePage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCodePage.HelpString = Nothing
        Me.dfCodePage.Location = New System.Drawing.Point(650, 172)
        Me.dfCodePage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCodePage.Mark = False
        Me.dfCodePage.Mask = ""
        Me.dfCodePage.MaxValue = 0R
        Me.dfCodePage.MinValue = 0R
        Me.dfCodePage.Name = "dfCodePage"
        Me.dfCodePage.OldName = ""
        Me.dfCodePage.PrimaryKey = False
        Me.dfCodePage.PrimaryKeyIndex = 0
        Me.dfCodePage.ReadOnly = True
        Me.dfCodePage.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCodePage.ReadOnlyField = True
        Me.dfCodePage.ReducedEditable = False
        Me.dfCodePage.ShowHelp = False
        Me.dfCodePage.Size = New System.Drawing.Size(322, 23)
        Me.dfCodePage.SubMask = ""
        Me.dfCodePage.TabIndex = 25
        Me.dfCodePage.TabStop = False
        Me.dfCodePage.TextOnlyEditable = False
        Me.dfCodePage.ToolTipText = ""
        Me.dfCodePage.Valence = 0
        Me.dfCodePage.Value = ""
        '
        'lbCodePage
        '
        Me.lbCodePage.Editable = False
        Me.lbCodePage.FitToGrid = False
        Me.lbCodePage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCodePage.FixLanguage = False
        Me.lbCodePage.Glass = False
        Me.lbCodePage.Heading = False
        Me.lbCodePage.HelpKeyword = Nothing
        Me.lbCodePage.HelpNamespace = Nothing
        Me.lbCodePage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCodePage.HelpString = Nothing
        Me.lbCodePage.Location = New System.Drawing.Point(499, 175)
        Me.lbCodePage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCodePage.Mark = False
        Me.lbCodePage.Name = "lbCodePage"
        Me.lbCodePage.ReducedEditable = False
        Me.lbCodePage.ShowHelp = False
        Me.lbCodePage.Size = New System.Drawing.Size(144, 18)
        Me.lbCodePage.TabIndex = 24
        Me.lbCodePage.Text = "Aktuelle Kodierung"
        Me.lbCodePage.TextOnlyEditable = False
        '
        'cbMetric
        '
        Me.cbMetric.AutoCheck = False
        Me.cbMetric.AutoSize = True
        Me.cbMetric.Code = Nothing
        Me.cbMetric.Editable = False
        Me.cbMetric.FitToGrid = False
        Me.cbMetric.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbMetric.FixLanguage = False
        Me.cbMetric.Glass = False
        Me.cbMetric.HelpKeyword = Nothing
        Me.cbMetric.HelpNamespace = Nothing
        Me.cbMetric.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbMetric.HelpString = Nothing
        Me.cbMetric.Location = New System.Drawing.Point(155, 177)
        Me.cbMetric.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbMetric.Mark = False
        Me.cbMetric.Name = "cbMetric"
        Me.cbMetric.OldName = ""
        Me.cbMetric.ReducedEditable = False
        Me.cbMetric.ShowHelp = False
        Me.cbMetric.Size = New System.Drawing.Size(15, 14)
        Me.cbMetric.TabIndex = 11
        Me.cbMetric.TextOnlyEditable = False
        Me.cbMetric.ToolTipText = ""
        Me.cbMetric.UseVisualStyleBackColor = True
        '
        'lbMetric
        '
        Me.lbMetric.Editable = False
        Me.lbMetric.FitToGrid = False
        Me.lbMetric.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMetric.FixLanguage = False
        Me.lbMetric.Glass = False
        Me.lbMetric.Heading = False
        Me.lbMetric.HelpKeyword = Nothing
        Me.lbMetric.HelpNamespace = Nothing
        Me.lbMetric.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMetric.HelpString = Nothing
        Me.lbMetric.Location = New System.Drawing.Point(7, 177)
        Me.lbMetric.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMetric.Mark = False
        Me.lbMetric.Name = "lbMetric"
        Me.lbMetric.ReducedEditable = False
        Me.lbMetric.ShowHelp = False
        Me.lbMetric.Size = New System.Drawing.Size(141, 18)
        Me.lbMetric.TabIndex = 10
        Me.lbMetric.Text = "Metrisch"
        Me.lbMetric.TextOnlyEditable = False
        '
        'dfCSeparator
        '
        Me.dfCSeparator.AutoTime = False
        Me.dfCSeparator.BackColor = System.Drawing.SystemColors.Control
        Me.dfCSeparator.Code = Nothing
        Me.dfCSeparator.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCSeparator.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCSeparator.Editable = False
        Me.dfCSeparator.ErrorProvider = True
        Me.dfCSeparator.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCSeparator.FitToGrid = False
        Me.dfCSeparator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCSeparator.FixLanguage = False
        Me.dfCSeparator.Format = ""
        Me.dfCSeparator.HelpKeyword = Nothing
        Me.dfCSeparator.HelpNamespace = Nothing
        Me.dfCSeparator.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCSeparator.HelpString = Nothing
        Me.dfCSeparator.Location = New System.Drawing.Point(155, 143)
        Me.dfCSeparator.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCSeparator.Mark = False
        Me.dfCSeparator.Mask = ""
        Me.dfCSeparator.MaxValue = 0R
        Me.dfCSeparator.MinValue = 0R
        Me.dfCSeparator.Name = "dfCSeparator"
        Me.dfCSeparator.OldName = ""
        Me.dfCSeparator.PrimaryKey = False
        Me.dfCSeparator.PrimaryKeyIndex = 0
        Me.dfCSeparator.ReadOnly = True
        Me.dfCSeparator.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCSeparator.ReadOnlyField = True
        Me.dfCSeparator.ReducedEditable = False
        Me.dfCSeparator.ShowHelp = False
        Me.dfCSeparator.Size = New System.Drawing.Size(322, 23)
        Me.dfCSeparator.SubMask = ""
        Me.dfCSeparator.TabIndex = 9
        Me.dfCSeparator.TabStop = False
        Me.dfCSeparator.TextOnlyEditable = False
        Me.dfCSeparator.ToolTipText = ""
        Me.dfCSeparator.Valence = 0
        Me.dfCSeparator.Value = ""
        '
        'dfCDecimalSeparator
        '
        Me.dfCDecimalSeparator.AutoTime = False
        Me.dfCDecimalSeparator.BackColor = System.Drawing.SystemColors.Control
        Me.dfCDecimalSeparator.Code = Nothing
        Me.dfCDecimalSeparator.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCDecimalSeparator.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCDecimalSeparator.Editable = False
        Me.dfCDecimalSeparator.ErrorProvider = True
        Me.dfCDecimalSeparator.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCDecimalSeparator.FitToGrid = False
        Me.dfCDecimalSeparator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCDecimalSeparator.FixLanguage = False
        Me.dfCDecimalSeparator.Format = ""
        Me.dfCDecimalSeparator.HelpKeyword = Nothing
        Me.dfCDecimalSeparator.HelpNamespace = Nothing
        Me.dfCDecimalSeparator.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCDecimalSeparator.HelpString = Nothing
        Me.dfCDecimalSeparator.Location = New System.Drawing.Point(650, 143)
        Me.dfCDecimalSeparator.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCDecimalSeparator.Mark = False
        Me.dfCDecimalSeparator.Mask = ""
        Me.dfCDecimalSeparator.MaxValue = 0R
        Me.dfCDecimalSeparator.MinValue = 0R
        Me.dfCDecimalSeparator.Name = "dfCDecimalSeparator"
        Me.dfCDecimalSeparator.OldName = ""
        Me.dfCDecimalSeparator.PrimaryKey = False
        Me.dfCDecimalSeparator.PrimaryKeyIndex = 0
        Me.dfCDecimalSeparator.ReadOnly = True
        Me.dfCDecimalSeparator.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCDecimalSeparator.ReadOnlyField = True
        Me.dfCDecimalSeparator.ReducedEditable = False
        Me.dfCDecimalSeparator.ShowHelp = False
        Me.dfCDecimalSeparator.Size = New System.Drawing.Size(322, 23)
        Me.dfCDecimalSeparator.SubMask = ""
        Me.dfCDecimalSeparator.TabIndex = 23
        Me.dfCDecimalSeparator.TabStop = False
        Me.dfCDecimalSeparator.TextOnlyEditable = False
        Me.dfCDecimalSeparator.ToolTipText = ""
        Me.dfCDecimalSeparator.Valence = 0
        Me.dfCDecimalSeparator.Value = ""
        '
        'lbCSeparator
        '
        Me.lbCSeparator.Editable = False
        Me.lbCSeparator.FitToGrid = False
        Me.lbCSeparator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCSeparator.FixLanguage = False
        Me.lbCSeparator.Glass = False
        Me.lbCSeparator.Heading = False
        Me.lbCSeparator.HelpKeyword = Nothing
        Me.lbCSeparator.HelpNamespace = Nothing
        Me.lbCSeparator.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCSeparator.HelpString = Nothing
        Me.lbCSeparator.Location = New System.Drawing.Point(7, 147)
        Me.lbCSeparator.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCSeparator.Mark = False
        Me.lbCSeparator.Name = "lbCSeparator"
        Me.lbCSeparator.ReducedEditable = False
        Me.lbCSeparator.ShowHelp = False
        Me.lbCSeparator.Size = New System.Drawing.Size(141, 18)
        Me.lbCSeparator.TabIndex = 8
        Me.lbCSeparator.Text = "Trennzeichen"
        Me.lbCSeparator.TextOnlyEditable = False
        '
        'lbCDecimalSeparator
        '
        Me.lbCDecimalSeparator.Editable = False
        Me.lbCDecimalSeparator.FitToGrid = False
        Me.lbCDecimalSeparator.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCDecimalSeparator.FixLanguage = False
        Me.lbCDecimalSeparator.Glass = False
        Me.lbCDecimalSeparator.Heading = False
        Me.lbCDecimalSeparator.HelpKeyword = Nothing
        Me.lbCDecimalSeparator.HelpNamespace = Nothing
        Me.lbCDecimalSeparator.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCDecimalSeparator.HelpString = Nothing
        Me.lbCDecimalSeparator.Location = New System.Drawing.Point(499, 147)
        Me.lbCDecimalSeparator.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCDecimalSeparator.Mark = False
        Me.lbCDecimalSeparator.Name = "lbCDecimalSeparator"
        Me.lbCDecimalSeparator.ReducedEditable = False
        Me.lbCDecimalSeparator.ShowHelp = False
        Me.lbCDecimalSeparator.Size = New System.Drawing.Size(144, 18)
        Me.lbCDecimalSeparator.TabIndex = 22
        Me.lbCDecimalSeparator.Text = "Dezimalzeichen"
        Me.lbCDecimalSeparator.TextOnlyEditable = False
        '
        'dfCCurrencyName
        '
        Me.dfCCurrencyName.AutoTime = False
        Me.dfCCurrencyName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCurrencyName.Code = Nothing
        Me.dfCCurrencyName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCurrencyName.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCCurrencyName.Editable = False
        Me.dfCCurrencyName.ErrorProvider = True
        Me.dfCCurrencyName.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCCurrencyName.FitToGrid = False
        Me.dfCCurrencyName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCurrencyName.FixLanguage = False
        Me.dfCCurrencyName.Format = ""
        Me.dfCCurrencyName.HelpKeyword = Nothing
        Me.dfCCurrencyName.HelpNamespace = Nothing
        Me.dfCCurrencyName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCurrencyName.HelpString = Nothing
        Me.dfCCurrencyName.Location = New System.Drawing.Point(155, 113)
        Me.dfCCurrencyName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCurrencyName.Mark = False
        Me.dfCCurrencyName.Mask = ""
        Me.dfCCurrencyName.MaxValue = 0R
        Me.dfCCurrencyName.MinValue = 0R
        Me.dfCCurrencyName.Name = "dfCCurrencyName"
        Me.dfCCurrencyName.OldName = ""
        Me.dfCCurrencyName.PrimaryKey = False
        Me.dfCCurrencyName.PrimaryKeyIndex = 0
        Me.dfCCurrencyName.ReadOnly = True
        Me.dfCCurrencyName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCurrencyName.ReadOnlyField = True
        Me.dfCCurrencyName.ReducedEditable = False
        Me.dfCCurrencyName.ShowHelp = False
        Me.dfCCurrencyName.Size = New System.Drawing.Size(322, 23)
        Me.dfCCurrencyName.SubMask = ""
        Me.dfCCurrencyName.TabIndex = 7
        Me.dfCCurrencyName.TabStop = False
        Me.dfCCurrencyName.TextOnlyEditable = False
        Me.dfCCurrencyName.ToolTipText = ""
        Me.dfCCurrencyName.Valence = 0
        Me.dfCCurrencyName.Value = ""
        '
        'dfCCurrency
        '
        Me.dfCCurrency.AutoTime = False
        Me.dfCCurrency.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCurrency.Code = Nothing
        Me.dfCCurrency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCurrency.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCCurrency.Editable = False
        Me.dfCCurrency.ErrorProvider = True
        Me.dfCCurrency.FieldType = Controls1.DataField.eFieldType2.Standart
        Me.dfCCurrency.FitToGrid = False
        Me.dfCCurrency.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCurrency.FixLanguage = False
        Me.dfCCurrency.Format = ""
        Me.dfCCurrency.HelpKeyword = Nothing
        Me.dfCCurrency.HelpNamespace = Nothing
        Me.dfCCurrency.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCurrency.HelpString = Nothing
        Me.dfCCurrency.Location = New System.Drawing.Point(650, 113)
        Me.dfCCurrency.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCurrency.Mark = False
        Me.dfCCurrency.Mask = ""
    End Sub
End Class
