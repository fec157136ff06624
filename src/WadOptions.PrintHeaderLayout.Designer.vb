Partial Class WadOptions
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
      Private Sub InitializeComponentPart3()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadOptions))
        Me.frPrintFooter.FixLanguage = False
        Me.frPrintFooter.Glass = False
        Me.frPrintFooter.Location = New System.Drawing.Point(14, 359)
        Me.frPrintFooter.Mark = False
        Me.frPrintFooter.Name = "frPrintFooter"
        Me.frPrintFooter.ReducedEditable = False
        Me.frPrintFooter.Root = False
        Me.frPrintFooter.Size = New System.Drawing.Size(740, 100)
        Me.frPrintFooter.TabIndex = 2
        Me.frPrintFooter.TabStop = False
        Me.frPrintFooter.Text = "Fußzeile für Ausdrucke"
        Me.frPrintFooter.TextOnlyEditable = False
        Me.frPrintFooter.TranslateDeleteQuestion = ""
        '
        'cbPrintFooterBold
        '
        Me.cbPrintFooterBold.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPrintFooterBold.AutoSize = True
        Me.cbPrintFooterBold.Code = Nothing
        Me.cbPrintFooterBold.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPrintFooterBold.Editable = False
        Me.cbPrintFooterBold.FitToGrid = False
        Me.cbPrintFooterBold.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPrintFooterBold.FixLanguage = False
        Me.cbPrintFooterBold.Glass = False
        Me.cbPrintFooterBold.HelpKeyword = Nothing
        Me.cbPrintFooterBold.HelpNamespace = Nothing
        Me.cbPrintFooterBold.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPrintFooterBold.HelpString = Nothing
        Me.cbPrintFooterBold.Location = New System.Drawing.Point(579, 71)
        Me.cbPrintFooterBold.Mark = False
        Me.cbPrintFooterBold.Name = "cbPrintFooterBold"
        Me.cbPrintFooterBold.OldName = ""
        Me.cbPrintFooterBold.ReducedEditable = False
        Me.cbPrintFooterBold.ShowHelp = False
        Me.cbPrintFooterBold.Size = New System.Drawing.Size(71, 17)
        Me.cbPrintFooterBold.TabIndex = 7
        Me.cbPrintFooterBold.Text = "Fettdruck"
        Me.cbPrintFooterBold.TextOnlyEditable = False
        Me.cbPrintFooterBold.ToolTipText = ""
        Me.cbPrintFooterBold.UseVisualStyleBackColor = True
        '
        'rbPrintFooterR
        '
        Me.rbPrintFooterR.AutoSize = True
        Me.rbPrintFooterR.Code = Nothing
        Me.rbPrintFooterR.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintFooterR.Editable = False
        Me.rbPrintFooterR.FitToGrid = False
        Me.rbPrintFooterR.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintFooterR.FixLanguage = False
        Me.rbPrintFooterR.Glass = False
        Me.rbPrintFooterR.GroupName = Nothing
        Me.rbPrintFooterR.HelpKeyword = Nothing
        Me.rbPrintFooterR.HelpNamespace = Nothing
        Me.rbPrintFooterR.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintFooterR.HelpString = Nothing
        Me.rbPrintFooterR.Location = New System.Drawing.Point(298, 71)
        Me.rbPrintFooterR.Mark = False
        Me.rbPrintFooterR.Name = "rbPrintFooterR"
        Me.rbPrintFooterR.OldName = ""
        Me.rbPrintFooterR.ReducedEditable = False
        Me.rbPrintFooterR.ShowHelp = False
        Me.rbPrintFooterR.Size = New System.Drawing.Size(91, 17)
        Me.rbPrintFooterR.TabIndex = 6
        Me.rbPrintFooterR.Text = "Rechtsbündig"
        Me.rbPrintFooterR.TextOnlyEditable = False
        Me.rbPrintFooterR.ToolTipText = ""
        Me.rbPrintFooterR.UseVisualStyleBackColor = True
        Me.rbPrintFooterR.Valence = 0
        '
        'rbPrintFooterM
        '
        Me.rbPrintFooterM.AutoSize = True
        Me.rbPrintFooterM.Code = Nothing
        Me.rbPrintFooterM.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintFooterM.Editable = False
        Me.rbPrintFooterM.FitToGrid = False
        Me.rbPrintFooterM.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintFooterM.FixLanguage = False
        Me.rbPrintFooterM.Glass = False
        Me.rbPrintFooterM.GroupName = Nothing
        Me.rbPrintFooterM.HelpKeyword = Nothing
        Me.rbPrintFooterM.HelpNamespace = Nothing
        Me.rbPrintFooterM.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintFooterM.HelpString = Nothing
        Me.rbPrintFooterM.Location = New System.Drawing.Point(202, 71)
        Me.rbPrintFooterM.Mark = False
        Me.rbPrintFooterM.Name = "rbPrintFooterM"
        Me.rbPrintFooterM.OldName = ""
        Me.rbPrintFooterM.ReducedEditable = False
        Me.rbPrintFooterM.ShowHelp = False
        Me.rbPrintFooterM.Size = New System.Drawing.Size(50, 17)
        Me.rbPrintFooterM.TabIndex = 5
        Me.rbPrintFooterM.Text = "Mittig"
        Me.rbPrintFooterM.TextOnlyEditable = False
        Me.rbPrintFooterM.ToolTipText = ""
        Me.rbPrintFooterM.UseVisualStyleBackColor = True
        Me.rbPrintFooterM.Valence = 0
        '
        'rbPrintFooterL
        '
        Me.rbPrintFooterL.AutoSize = True
        Me.rbPrintFooterL.Checked = True
        Me.rbPrintFooterL.Code = Nothing
        Me.rbPrintFooterL.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintFooterL.Editable = False
        Me.rbPrintFooterL.FitToGrid = False
        Me.rbPrintFooterL.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintFooterL.FixLanguage = False
        Me.rbPrintFooterL.Glass = False
        Me.rbPrintFooterL.GroupName = Nothing
        Me.rbPrintFooterL.HelpKeyword = Nothing
        Me.rbPrintFooterL.HelpNamespace = Nothing
        Me.rbPrintFooterL.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintFooterL.HelpString = Nothing
        Me.rbPrintFooterL.Location = New System.Drawing.Point(77, 71)
        Me.rbPrintFooterL.Mark = False
        Me.rbPrintFooterL.Name = "rbPrintFooterL"
        Me.rbPrintFooterL.OldName = ""
        Me.rbPrintFooterL.ReducedEditable = False
        Me.rbPrintFooterL.ShowHelp = False
        Me.rbPrintFooterL.Size = New System.Drawing.Size(82, 17)
        Me.rbPrintFooterL.TabIndex = 4
        Me.rbPrintFooterL.TabStop = True
        Me.rbPrintFooterL.Text = "Linksbündig"
        Me.rbPrintFooterL.TextOnlyEditable = False
        Me.rbPrintFooterL.ToolTipText = ""
        Me.rbPrintFooterL.UseVisualStyleBackColor = True
        Me.rbPrintFooterL.Valence = 0
        '
        'dfPrintFooter1
        '
        Me.dfPrintFooter1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPrintFooter1.AutoTime = False
        Me.dfPrintFooter1.BackColor = System.Drawing.SystemColors.Window
        Me.dfPrintFooter1.Code = Nothing
        Me.dfPrintFooter1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrintFooter1.DataFieldType = Controls1.DataField.eFieldType.sString
        Me.dfPrintFooter1.Editable = False
        Me.dfPrintFooter1.ErrorProvider = True
        Me.dfPrintFooter1.FieldType = Controls1.DataField.eFieldType2.String
        Me.dfPrintFooter1.FitToGrid = False
        Me.dfPrintFooter1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrintFooter1.FixLanguage = False
        Me.dfPrintFooter1.Format = ""
        Me.dfPrintFooter1.HelpKeyword = Nothing
        Me.dfPrintFooter1.HelpNamespace = Nothing
        Me.dfPrintFooter1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrintFooter1.HelpString = Nothing
        Me.dfPrintFooter1.Location = New System.Drawing.Point(77, 19)
        Me.dfPrintFooter1.Mark = False
        Me.dfPrintFooter1.Mask = ""
        Me.dfPrintFooter1.MaxValue = 0.0R
        Me.dfPrintFooter1.MinValue = 0.0R
        Me.dfPrintFooter1.Name = "dfPrintFooter1"
        Me.dfPrintFooter1.OldName = ""
        Me.dfPrintFooter1.PrimaryKey = False
        Me.dfPrintFooter1.PrimaryKeyIndex = 0
        Me.dfPrintFooter1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrintFooter1.ReadOnlyField = False
        Me.dfPrintFooter1.ReducedEditable = False
        Me.dfPrintFooter1.ShowHelp = False
        Me.dfPrintFooter1.Size = New System.Drawing.Size(641, 20)
        Me.dfPrintFooter1.SubMask = ""
        Me.dfPrintFooter1.TabIndex = 1
        Me.dfPrintFooter1.TextOnlyEditable = False
        Me.dfPrintFooter1.ToolTipText = ""
        Me.dfPrintFooter1.Valence = 0
        Me.dfPrintFooter1.Value = ""
        '
        'dfPrintFooter2
        '
        Me.dfPrintFooter2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPrintFooter2.AutoTime = False
        Me.dfPrintFooter2.BackColor = System.Drawing.SystemColors.Window
        Me.dfPrintFooter2.Code = Nothing
        Me.dfPrintFooter2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrintFooter2.DataFieldType = Controls1.DataField.eFieldType.sString
        Me.dfPrintFooter2.Editable = False
        Me.dfPrintFooter2.ErrorProvider = True
        Me.dfPrintFooter2.FieldType = Controls1.DataField.eFieldType2.String
        Me.dfPrintFooter2.FitToGrid = False
        Me.dfPrintFooter2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrintFooter2.FixLanguage = False
        Me.dfPrintFooter2.Format = ""
        Me.dfPrintFooter2.HelpKeyword = Nothing
        Me.dfPrintFooter2.HelpNamespace = Nothing
        Me.dfPrintFooter2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrintFooter2.HelpString = Nothing
        Me.dfPrintFooter2.Location = New System.Drawing.Point(77, 45)
        Me.dfPrintFooter2.Mark = False
        Me.dfPrintFooter2.Mask = ""
        Me.dfPrintFooter2.MaxValue = 0.0R
        Me.dfPrintFooter2.MinValue = 0.0R
        Me.dfPrintFooter2.Name = "dfPrintFooter2"
        Me.dfPrintFooter2.OldName = ""
        Me.dfPrintFooter2.PrimaryKey = False
        Me.dfPrintFooter2.PrimaryKeyIndex = 0
        Me.dfPrintFooter2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrintFooter2.ReadOnlyField = False
        Me.dfPrintFooter2.ReducedEditable = False
        Me.dfPrintFooter2.ShowHelp = False
        Me.dfPrintFooter2.Size = New System.Drawing.Size(641, 20)
        Me.dfPrintFooter2.SubMask = ""
        Me.dfPrintFooter2.TabIndex = 3
        Me.dfPrintFooter2.TextOnlyEditable = False
        Me.dfPrintFooter2.ToolTipText = ""
        Me.dfPrintFooter2.Valence = 0
        Me.dfPrintFooter2.Value = ""
        '
        'lbPrintFooter1
        '
        Me.lbPrintFooter1.AutoEllipsis = True
        Me.lbPrintFooter1.AutoSize = True
        Me.lbPrintFooter1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrintFooter1.Editable = False
        Me.lbPrintFooter1.FitToGrid = False
        Me.lbPrintFooter1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrintFooter1.FixLanguage = False
        Me.lbPrintFooter1.Glass = False
        Me.lbPrintFooter1.Heading = False
        Me.lbPrintFooter1.HelpKeyword = Nothing
        Me.lbPrintFooter1.HelpNamespace = Nothing
        Me.lbPrintFooter1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrintFooter1.HelpString = Nothing
        Me.lbPrintFooter1.Location = New System.Drawing.Point(17, 22)
        Me.lbPrintFooter1.Mark = False
        Me.lbPrintFooter1.Name = "lbPrintFooter1"
        Me.lbPrintFooter1.ReducedEditable = False
        Me.lbPrintFooter1.ShowHelp = False
        Me.lbPrintFooter1.Size = New System.Drawing.Size(39, 13)
        Me.lbPrintFooter1.TabIndex = 0
        Me.lbPrintFooter1.Text = "Zeile 1"
        Me.lbPrintFooter1.TextOnlyEditable = False
        '
        'lbPrintFooter2
        '
        Me.lbPrintFooter2.AutoEllipsis = True
        Me.lbPrintFooter2.AutoSize = True
        Me.lbPrintFooter2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrintFooter2.Editable = False
        Me.lbPrintFooter2.FitToGrid = False
        Me.lbPrintFooter2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrintFooter2.FixLanguage = False
        Me.lbPrintFooter2.Glass = False
        Me.lbPrintFooter2.Heading = False
        Me.lbPrintFooter2.HelpKeyword = Nothing
        Me.lbPrintFooter2.HelpNamespace = Nothing
        Me.lbPrintFooter2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrintFooter2.HelpString = Nothing
        Me.lbPrintFooter2.Location = New System.Drawing.Point(17, 48)
        Me.lbPrintFooter2.Mark = False
        Me.lbPrintFooter2.Name = "lbPrintFooter2"
        Me.lbPrintFooter2.ReducedEditable = False
        Me.lbPrintFooter2.ShowHelp = False
        Me.lbPrintFooter2.Size = New System.Drawing.Size(39, 13)
        Me.lbPrintFooter2.TabIndex = 2
        Me.lbPrintFooter2.Text = "Zeile 2"
        Me.lbPrintFooter2.TextOnlyEditable = False
        '
        'frPrintHeader
        '
        Me.frPrintHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrintHeader.Controls.Add(Me.cbPrintHeaderBold)
        Me.frPrintHeader.Controls.Add(Me.rbPrintHeaderR)
        Me.frPrintHeader.Controls.Add(Me.rbPrintHeaderM)
        Me.frPrintHeader.Controls.Add(Me.rbPrintHeaderL)
        Me.frPrintHeader.Controls.Add(Me.dfPrintHeader1)
        Me.frPrintHeader.Controls.Add(Me.dfPrintHeader2)
        Me.frPrintHeader.Controls.Add(Me.dfPrintHeader3)
        Me.frPrintHeader.Controls.Add(Me.lbPrintHeader1)
        Me.frPrintHeader.Controls.Add(Me.lbPrintHeader3)
        Me.frPrintHeader.Controls.Add(Me.lbPrintHeader2)
        Me.frPrintHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrintHeader.Editable = False
        Me.frPrintHeader.FitToGrid = False
        Me.frPrintHeader.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrintHeader.FixLanguage = False
        Me.frPrintHeader.Glass = False
        Me.frPrintHeader.Location = New System.Drawing.Point(14, 218)
        Me.frPrintHeader.Mark = False
        Me.frPrintHeader.Name = "frPrintHeader"
        Me.frPrintHeader.ReducedEditable = False
        Me.frPrintHeader.Root = False
        Me.frPrintHeader.Size = New System.Drawing.Size(740, 135)
        Me.frPrintHeader.TabIndex = 1
        Me.frPrintHeader.TabStop = False
        Me.frPrintHeader.Text = "Kopfzeile für Ausdrucke"
        Me.frPrintHeader.TextOnlyEditable = False
        Me.frPrintHeader.TranslateDeleteQuestion = ""
        '
        'cbPrintHeaderBold
        '
        Me.cbPrintHeaderBold.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPrintHeaderBold.AutoSize = True
        Me.cbPrintHeaderBold.Code = Nothing
        Me.cbPrintHeaderBold.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPrintHeaderBold.Editable = False
        Me.cbPrintHeaderBold.FitToGrid = False
        Me.cbPrintHeaderBold.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPrintHeaderBold.FixLanguage = False
        Me.cbPrintHeaderBold.Glass = False
        Me.cbPrintHeaderBold.HelpKeyword = Nothing
        Me.cbPrintHeaderBold.HelpNamespace = Nothing
        Me.cbPrintHeaderBold.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPrintHeaderBold.HelpString = Nothing
        Me.cbPrintHeaderBold.Location = New System.Drawing.Point(579, 110)
        Me.cbPrintHeaderBold.Mark = False
        Me.cbPrintHeaderBold.Name = "cbPrintHeaderBold"
        Me.cbPrintHeaderBold.OldName = ""
        Me.cbPrintHeaderBold.ReducedEditable = False
        Me.cbPrintHeaderBold.ShowHelp = False
        Me.cbPrintHeaderBold.Size = New System.Drawing.Size(71, 17)
        Me.cbPrintHeaderBold.TabIndex = 9
        Me.cbPrintHeaderBold.Text = "Fettdruck"
        Me.cbPrintHeaderBold.TextOnlyEditable = False
        Me.cbPrintHeaderBold.ToolTipText = ""
        Me.cbPrintHeaderBold.UseVisualStyleBackColor = True
        '
        'rbPrintHeaderR
        '
        Me.rbPrintHeaderR.AutoSize = True
        Me.rbPrintHeaderR.Code = Nothing
        Me.rbPrintHeaderR.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintHeaderR.Editable = False
        Me.rbPrintHeaderR.FitToGrid = False
        Me.rbPrintHeaderR.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintHeaderR.FixLanguage = False
        Me.rbPrintHeaderR.Glass = False
        Me.rbPrintHeaderR.GroupName = Nothing
        Me.rbPrintHeaderR.HelpKeyword = Nothing
        Me.rbPrintHeaderR.HelpNamespace = Nothing
        Me.rbPrintHeaderR.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintHeaderR.HelpString = Nothing
        Me.rbPrintHeaderR.Location = New System.Drawing.Point(298, 110)
        Me.rbPrintHeaderR.Mark = False
        Me.rbPrintHeaderR.Name = "rbPrintHeaderR"
        Me.rbPrintHeaderR.OldName = ""
        Me.rbPrintHeaderR.ReducedEditable = False
        Me.rbPrintHeaderR.ShowHelp = False
        Me.rbPrintHeaderR.Size = New System.Drawing.Size(91, 17)
        Me.rbPrintHeaderR.TabIndex = 8
        Me.rbPrintHeaderR.Text = "Rechtsbündig"
        Me.rbPrintHeaderR.TextOnlyEditable = False
        Me.rbPrintHeaderR.ToolTipText = ""
        Me.rbPrintHeaderR.UseVisualStyleBackColor = True
        Me.rbPrintHeaderR.Valence = 0
        '
        'rbPrintHeaderM
        '
        Me.rbPrintHeaderM.AutoSize = True
        Me.rbPrintHeaderM.Code = Nothing
        Me.rbPrintHeaderM.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintHeaderM.Editable = False
        Me.rbPrintHeaderM.FitToGrid = False
        Me.rbPrintHeaderM.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintHeaderM.FixLanguage = False
        Me.rbPrintHeaderM.Glass = False
        Me.rbPrintHeaderM.GroupName = Nothing
        Me.rbPrintHeaderM.HelpKeyword = Nothing
        Me.rbPrintHeaderM.HelpNamespace = Nothing
        Me.rbPrintHeaderM.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintHeaderM.HelpString = Nothing
        Me.rbPrintHeaderM.Location = New System.Drawing.Point(202, 110)
        Me.rbPrintHeaderM.Mark = False
        Me.rbPrintHeaderM.Name = "rbPrintHeaderM"
        Me.rbPrintHeaderM.OldName = ""
        Me.rbPrintHeaderM.ReducedEditable = False
        Me.rbPrintHeaderM.ShowHelp = False
        Me.rbPrintHeaderM.Size = New System.Drawing.Size(50, 17)
        Me.rbPrintHeaderM.TabIndex = 7
        Me.rbPrintHeaderM.Text = "Mittig"
        Me.rbPrintHeaderM.TextOnlyEditable = False
        Me.rbPrintHeaderM.ToolTipText = ""
        Me.rbPrintHeaderM.UseVisualStyleBackColor = True
        Me.rbPrintHeaderM.Valence = 0
        '
        'rbPrintHeaderL
        '
        Me.rbPrintHeaderL.AutoSize = True
        Me.rbPrintHeaderL.Checked = True
        Me.rbPrintHeaderL.Code = Nothing
        Me.rbPrintHeaderL.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintHeaderL.Editable = False
        Me.rbPrintHeaderL.FitToGrid = False
        Me.rbPrintHeaderL.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintHeaderL.FixLanguage = False
        Me.rbPrintHeaderL.Glass = False
        Me.rbPrintHeaderL.GroupName = Nothing
        Me.rbPrintHeaderL.HelpKeyword = Nothing
        Me.rbPrintHeaderL.HelpNamespace = Nothing
        Me.rbPrintHeaderL.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintHeaderL.HelpString = Nothing
        Me.rbPrintHeaderL.Location = New System.Drawing.Point(77, 110)
        Me.rbPrintHeaderL.Mark = False
        Me.rbPrintHeaderL.Name = "rbPrintHeaderL"
        Me.rbPrintHeaderL.OldName = ""
        Me.rbPrintHeaderL.ReducedEditable = False
        Me.rbPrintHeaderL.ShowHelp = False
        Me.rbPrintHeaderL.Size = New System.Drawing.Size(82, 17)
        Me.rbPrintHeaderL.TabIndex = 6
        Me.rbPrintHeaderL.TabStop = True
        Me.rbPrintHeaderL.Text = "Linksbündig"
        Me.rbPrintHeaderL.TextOnlyEditable = False
        Me.rbPrintHeaderL.ToolTipText = ""
        Me.rbPrintHeaderL.UseVisualStyleBackColor = True
        Me.rbPrintHeaderL.Valence = 0
        '
        'dfPrintHeader1
        '
        Me.dfPrintHeader1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPrintHeader1.AutoTime = False
        Me.dfPrintHeader1.BackColor = System.Drawing.SystemColors.Window
        Me.dfPrintHeader1.Code = Nothing
        Me.dfPrintHeader1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrintHeader1.DataFieldType = Controls1.DataField.eFieldType.sString
        Me.dfPrintHeader1.Editable = False
        Me.dfPrintHeader1.ErrorProvider = True
        Me.dfPrintHeader1.FieldType = Controls1.DataField.eFieldType2.String
        Me.dfPrintHeader1.FitToGrid = False
        Me.dfPrintHeader1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrintHeader1.FixLanguage = False
        Me.dfPrintHeader1.Format = ""
        Me.dfPrintHeader1.HelpKeyword = Nothing
        Me.dfPrintHeader1.HelpNamespace = Nothing
        Me.dfPrintHeader1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrintHeader1.HelpString = Nothing
        Me.dfPrintHeader1.Location = New System.Drawing.Point(77, 32)
        Me.dfPrintHeader1.Mark = False
        Me.dfPrintHeader1.Mask = ""
        Me.dfPrintHeader1.MaxValue = 0.0R
        Me.dfPrintHeader1.MinValue = 0.0R
        Me.dfPrintHeader1.Name = "dfPrintHeader1"
        Me.dfPrintHeader1.OldName = ""
        Me.dfPrintHeader1.PrimaryKey = False
        Me.dfPrintHeader1.PrimaryKeyIndex = 0
        Me.dfPrintHeader1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrintHeader1.ReadOnlyField = False
        Me.dfPrintHeader1.ReducedEditable = False
        Me.dfPrintHeader1.ShowHelp = False
        Me.dfPrintHeader1.Size = New System.Drawing.Size(641, 20)
        Me.dfPrintHeader1.SubMask = ""
        Me.dfPrintHeader1.TabIndex = 1
        Me.dfPrintHeader1.TextOnlyEditable = False
        Me.dfPrintHeader1.ToolTipText = ""
        Me.dfPrintHeader1.Valence = 0
        Me.dfPrintHeader1.Value = ""
        '
        'dfPrintHeader2
        '
        Me.dfPrintHeader2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPrintHeader2.AutoTime = False
        Me.dfPrintHeader2.BackColor = System.Drawing.SystemColors.Window
        Me.dfPrintHeader2.Code = Nothing
        Me.dfPrintHeader2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrintHeader2.DataFieldType = Controls1.DataField.eFieldType.sString
        Me.dfPrintHeader2.Editable = False
        Me.dfPrintHeader2.ErrorProvider = True
        Me.dfPrintHeader2.FieldType = Controls1.DataField.eFieldType2.String
        Me.dfPrintHeader2.FitToGrid = False
        Me.dfPrintHeader2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrintHeader2.FixLanguage = False
        Me.dfPrintHeader2.Format = ""
        Me.dfPrintHeader2.HelpKeyword = Nothing
        Me.dfPrintHeader2.HelpNamespace = Nothing
        Me.dfPrintHeader2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrintHeader2.HelpString = Nothing
        Me.dfPrintHeader2.Location = New System.Drawing.Point(77, 58)
        Me.dfPrintHeader2.Mark = False
        Me.dfPrintHeader2.Mask = ""
        Me.dfPrintHeader2.MaxValue = 0.0R
        Me.dfPrintHeader2.MinValue = 0.0R
        Me.dfPrintHeader2.Name = "dfPrintHeader2"
        Me.dfPrintHeader2.OldName = ""
        Me.dfPrintHeader2.PrimaryKey = False
        Me.dfPrintHeader2.PrimaryKeyIndex = 0
        Me.dfPrintHeader2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrintHeader2.ReadOnlyField = False
        Me.dfPrintHeader2.ReducedEditable = False
        Me.dfPrintHeader2.ShowHelp = False
        Me.dfPrintHeader2.Size = New System.Drawing.Size(641, 20)
        Me.dfPrintHeader2.SubMask = ""
        Me.dfPrintHeader2.TabIndex = 3
        Me.dfPrintHeader2.TextOnlyEditable = False
        Me.dfPrintHeader2.ToolTipText = ""
        Me.dfPrintHeader2.Valence = 0
        Me.dfPrintHeader2.Value = ""
        '
        'dfPrintHeader3
        '
        Me.dfPrintHeader3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPrintHeader3.AutoTime = False
        Me.dfPrintHeader3.BackColor = System.Drawing.SystemColors.Window
        Me.dfPrintHeader3.Code = Nothing
        Me.dfPrintHeader3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrintHeader3.DataFieldType = Controls1.DataField.eFieldType.sString
        Me.dfPrintHeader3.Editable = False
        Me.dfPrintHeader3.ErrorProvider = True
        Me.dfPrintHeader3.FieldType = Controls1.DataField.eFieldType2.String
        Me.dfPrintHeader3.FitToGrid = False
        Me.dfPrintHeader3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrintHeader3.FixLanguage = False
        Me.dfPrintHeader3.Format = ""
        Me.dfPrintHeader3.HelpKeyword = Nothing
        Me.dfPrintHeader3.HelpNamespace = Nothing
        Me.dfPrintHeader3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrintHeader3.HelpString = Nothing
        Me.dfPrintHeader3.Location = New System.Drawing.Point(77, 84)
        Me.dfPrintHeader3.Mark = False
        Me.dfPrintHeader3.Mask = ""
        Me.dfPrintHeader3.MaxValue = 0.0R
        Me.dfPrintHeader3.MinValue = 0.0R
        Me.dfPrintHeader3.Name = "dfPrintHeader3"
        Me.dfPrintHeader3.OldName = ""
        Me.dfPrintHeader3.PrimaryKey = False
        Me.dfPrintHeader3.PrimaryKeyIndex = 0
        Me.dfPrintHeader3.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrintHeader3.ReadOnlyField = False
        Me.dfPrintHeader3.ReducedEditable = False
        Me.dfPrintHeader3.ShowHelp = False
        Me.dfPrintHeader3.Size = New System.Drawing.Size(641, 20)
        Me.dfPrintHeader3.SubMask = ""
        Me.dfPrintHeader3.TabIndex = 5
        Me.dfPrintHeader3.TextOnlyEditable = False
        Me.dfPrintHeader3.ToolTipText = ""
        Me.dfPrintHeader3.Valence = 0
        Me.dfPrintHeader3.Value = ""
        '
        'lbPrintHeader1
        '
        Me.lbPrintHeader1.AutoEllipsis = True
        Me.lbPrintHeader1.AutoSize = True
        Me.lbPrintHeader1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrintHeader1.Editable = False
        Me.lbPrintHeader1.FitToGrid = False
        Me.lbPrintHeader1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrintHeader1.FixLanguage = False
        Me.lbPrintHeader1.Glass = False
        Me.lbPrintHeader1.Heading = False
        Me.lbPrintHeader1.HelpKeyword = Nothing
        Me.lbPrintHeader1.HelpNamespace = Nothing
        Me.lbPrintHeader1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrintHeader1.HelpString = Nothing
        Me.lbPrintHeader1.Location = New System.Drawing.Point(17, 35)
        Me.lbPrintHeader1.Mark = False
        Me.lbPrintHeader1.Name = "lbPrintHeader1"
        Me.lbPrintHeader1.ReducedEditable = False
        Me.lbPrintHeader1.ShowHelp = False
        Me.lbPrintHeader1.Size = New System.Drawing.Size(39, 13)
        Me.lbPrintHeader1.TabIndex = 0
        Me.lbPrintHeader1.Text = "Zeile 1"
        Me.lbPrintHeader1.TextOnlyEditable = False
        '
        'lbPrintHeader3
        '
        Me.lbPrintHeader3.AutoEllipsis = True
        Me.lbPrintHeader3.AutoSize = True
        Me.lbPrintHeader3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrintHeader3.Editable = False
        Me.lbPrintHeader3.FitToGrid = False
        Me.lbPrintHeader3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrintHeader3.FixLanguage = False
        Me.lbPrintHeader3.Glass = False
        Me.lbPrintHeader3.Heading = False
        Me.lbPrintHeader3.HelpKeyword = Nothing
        Me.lbPrintHeader3.HelpNamespace = Nothing
        Me.lbPrintHeader3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrintHeader3.HelpString = Nothing
        Me.lbPrintHeader3.Location = New System.Drawing.Point(18, 87)
        Me.lbPrintHeader3.Mark = False
        Me.lbPrintHeader3.Name = "lbPrintHeader3"
        Me.lbPrintHeader3.ReducedEditable = False
        Me.lbPrintHeader3.ShowHelp = False
        Me.lbPrintHeader3.Size = New System.Drawing.Size(39, 13)
        Me.lbPrintHeader3.TabIndex = 4
        Me.lbPrintHeader3.Text = "Zeile 3"
        Me.lbPrintHeader3.TextOnlyEditable = False
        '
        'lbPrintHeader2
        '
        Me.lbPrintHeader2.AutoEllipsis = True
        Me.lbPrintHeader2.AutoSize = True
        Me.lbPrintHeader2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrintHeader2.Editable = False
        Me.lbPrintHeader2.FitToGrid = False
        Me.lbPrintHeader2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrintHeader2.FixLanguage = False
        Me.lbPrintHeader2.Glass = False
        Me.lbPrintHeader2.Heading = False
        Me.lbPrintHeader2.HelpKeyword = Nothing
        Me.lbPrintHeader2.HelpNamespace = Nothing
        Me.lbPrintHeader2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrintHeader2.HelpString = Nothing
        Me.lbPrintHeader2.Location = New System.Drawing.Point(18, 61)
        Me.lbPrintHeader2.Mark = False
        Me.lbPrintHeader2.Name = "lbPrintHeader2"
        Me.lbPrintHeader2.ReducedEditable = False
        Me.lbPrintHeader2.ShowHelp = False
        Me.lbPrintHeader2.Size = New System.Drawing.Size(39, 13)
        Me.lbPrintHeader2.TabIndex = 2
        Me.lbPrintHeader2.Text = "Zeile 2"
        Me.lbPrintHeader2.TextOnlyEditable = False
        '
        'frPrintLogo
        '
        Me.frPrintLogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrintLogo.Controls.Add(Me.picPrintLogo)
        Me.frPrintLogo.Controls.Add(Me.pbPrintLogoDelete)
        Me.frPrintLogo.Controls.Add(Me.lbPrintLogo)
        Me.frPrintLogo.Controls.Add(Me.rbPrintLogoR)
        Me.frPrintLogo.Controls.Add(Me.rbPrintLogoM)
        Me.frPrintLogo.Controls.Add(Me.rbPrintLogoL)
        Me.frPrintLogo.Controls.Add(Me.cbPrintLogoBackground)
        Me.frPrintLogo.Controls.Add(Me.dfPrintLogo)
        Me.frPrintLogo.Controls.Add(Me.pbPrintLogo)
        Me.frPrintLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPrintLogo.Editable = False
        Me.frPrintLogo.FitToGrid = False
        Me.frPrintLogo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrintLogo.FixLanguage = False
        Me.frPrintLogo.Glass = False
        Me.frPrintLogo.Location = New System.Drawing.Point(14, 6)
        Me.frPrintLogo.Mark = False
        Me.frPrintLogo.Name = "frPrintLogo"
        Me.frPrintLogo.ReducedEditable = False
        Me.frPrintLogo.Root = False
        Me.frPrintLogo.Size = New System.Drawing.Size(740, 206)
        Me.frPrintLogo.TabIndex = 0
        Me.frPrintLogo.TabStop = False
        Me.frPrintLogo.Text = "Logo für Ausdrucke"
        Me.frPrintLogo.TextOnlyEditable = False
        Me.frPrintLogo.TranslateDeleteQuestion = ""
        '
        'picPrintLogo
        '
        Me.picPrintLogo.AllowCopyPaste = False
        Me.picPrintLogo.AllowDragDrop = False
        Me.picPrintLogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPrintLogo.BackColor = System.Drawing.SystemColors.Control
        Me.picPrintLogo.Bitmap = Nothing
        Me.picPrintLogo.CopyPasteImageChange = False
        Me.picPrintLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPrintLogo.CursorVisible = True
        Me.picPrintLogo.DisplayBitmap = Nothing
        Me.picPrintLogo.DragDropImageChange = False
        Me.picPrintLogo.Editable = False
        Me.picPrintLogo.File = ""
        Me.picPrintLogo.FitToGrid = False
        Me.picPrintLogo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.picPrintLogo.Greyscale = False
        Me.picPrintLogo.HelpKeyword = Nothing
        Me.picPrintLogo.HelpNamespace = Nothing
        Me.picPrintLogo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.picPrintLogo.HelpString = Nothing
        Me.picPrintLogo.ImageText = Nothing
        Me.picPrintLogo.InverseRectangle = False
        Me.picPrintLogo.Invert = False
        Me.picPrintLogo.Location = New System.Drawing.Point(20, 16)
        Me.picPrintLogo.Mark = False
        Me.picPrintLogo.Name = "picPrintLogo"
        Me.picPrintLogo.Original = Nothing
        Me.picPrintLogo.ReducedEditable = False
        Me.picPrintLogo.SelectRectangle = False
        Me.picPrintLogo.ShowHelp = False
        Me.picPrintLogo.Size = New System.Drawing.Size(698, 129)
        Me.picPrintLogo.SizeMode = Controls1.ImageBox.ImageSizeType.sitFree
        Me.picPrintLogo.TabIndex = 0
        '
        'pbPrintLogoDelete
        '
        Me.pbPrintLogoDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPrintLogoDelete.AutoEllipsis = True
        Me.pbPrintLogoDelete.ButtonType = Controls1.PushButton.eButtonType.btImage
        Me.pbPrintLogoDelete.Code = Nothing
        Me.pbPrintLogoDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrintLogoDelete.Editable = False
        Me.pbPrintLogoDelete.File = Nothing
        Me.pbPrintLogoDelete.FileFilter = Nothing
        Me.pbPrintLogoDelete.FitToGrid = False
        Me.pbPrintLogoDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintLogoDelete.FixLanguage = False
        Me.pbPrintLogoDelete.HelpKeyword = Nothing
        Me.pbPrintLogoDelete.HelpNamespace = Nothing
        Me.pbPrintLogoDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintLogoDelete.HelpString = Nothing
        Me.pbPrintLogoDelete.Image = CType(resources.GetObject("pbPrintLogoDelete.Image"), System.Drawing.Image)
        Me.pbPrintLogoDelete.Location = New System.Drawing.Point(518, 151)
        Me.pbPrintLogoDelete.Mark = False
        Me.pbPrintLogoDelete.Name = "pbPrintLogoDelete"
        Me.pbPrintLogoDelete.Picture = Controls1.PushButton.ePicture.erase
        Me.pbPrintLogoDelete.ReducedEditable = False
        Me.pbPrintLogoDelete.Report = Nothing
        Me.pbPrintLogoDelete.ShowHelp = False
        Me.pbPrintLogoDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbPrintLogoDelete.TabIndex = 3
        Me.pbPrintLogoDelete.TextOnlyEditable = False
        Me.pbPrintLogoDelete.ToolTipText = "Logo entfernen"
        Me.pbPrintLogoDelete.TransparentColor = "#D4D0C8"
        Me.pbPrintLogoDelete.UserdefindPicture = Nothing
        Me.pbPrintLogoDelete.UseVisualStyleBackColor = True
        Me.pbPrintLogoDelete.Valence = 0
        '
        'lbPrintLogo
        '
        Me.lbPrintLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPrintLogo.AutoEllipsis = True
        Me.lbPrintLogo.AutoSize = True
        Me.lbPrintLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrintLogo.Editable = False
        Me.lbPrintLogo.FitToGrid = False
        Me.lbPrintLogo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrintLogo.FixLanguage = False
        Me.lbPrintLogo.Glass = False
        Me.lbPrintLogo.Heading = False
        Me.lbPrintLogo.HelpKeyword = Nothing
        Me.lbPrintLogo.HelpNamespace = Nothing
        Me.lbPrintLogo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrintLogo.HelpString = Nothing
        Me.lbPrintLogo.Location = New System.Drawing.Point(17, 157)
        Me.lbPrintLogo.Mark = False
        Me.lbPrintLogo.Name = "lbPrintLogo"
        Me.lbPrintLogo.ReducedEditable = False
        Me.lbPrintLogo.ShowHelp = False
        Me.lbPrintLogo.Size = New System.Drawing.Size(32, 13)
        Me.lbPrintLogo.TabIndex = 1
        Me.lbPrintLogo.Text = "Datei"
        Me.lbPrintLogo.TextOnlyEditable = False
        '
        'rbPrintLogoR
        '
        Me.rbPrintLogoR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbPrintLogoR.AutoSize = True
        Me.rbPrintLogoR.Code = Nothing
        Me.rbPrintLogoR.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintLogoR.Editable = False
        Me.rbPrintLogoR.FitToGrid = False
        Me.rbPrintLogoR.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintLogoR.FixLanguage = False
        Me.rbPrintLogoR.Glass = False
        Me.rbPrintLogoR.GroupName = Nothing
        Me.rbPrintLogoR.HelpKeyword = Nothing
        Me.rbPrintLogoR.HelpNamespace = Nothing
        Me.rbPrintLogoR.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintLogoR.HelpString = Nothing
        Me.rbPrintLogoR.Location = New System.Drawing.Point(298, 179)
        Me.rbPrintLogoR.Mark = False
        Me.rbPrintLogoR.Name = "rbPrintLogoR"
        Me.rbPrintLogoR.OldName = ""
        Me.rbPrintLogoR.ReducedEditable = False
        Me.rbPrintLogoR.ShowHelp = False
        Me.rbPrintLogoR.Size = New System.Drawing.Size(91, 17)
        Me.rbPrintLogoR.TabIndex = 7
        Me.rbPrintLogoR.Text = "Rechtsbündig"
        Me.rbPrintLogoR.TextOnlyEditable = False
        Me.rbPrintLogoR.ToolTipText = ""
        Me.rbPrintLogoR.UseVisualStyleBackColor = True
        Me.rbPrintLogoR.Valence = 0
        '
        'rbPrintLogoM
        '
        Me.rbPrintLogoM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbPrintLogoM.AutoSize = True
        Me.rbPrintLogoM.Code = Nothing
        Me.rbPrintLogoM.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintLogoM.Editable = False
        Me.rbPrintLogoM.FitToGrid = False
        Me.rbPrintLogoM.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintLogoM.FixLanguage = False
        Me.rbPrintLogoM.Glass = False
        Me.rbPrintLogoM.GroupName = Nothing
        Me.rbPrintLogoM.HelpKeyword = Nothing
        Me.rbPrintLogoM.HelpNamespace = Nothing
        Me.rbPrintLogoM.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintLogoM.HelpString = Nothing
        Me.rbPrintLogoM.Location = New System.Drawing.Point(428, 179)
        Me.rbPrintLogoM.Mark = False
        Me.rbPrintLogoM.Name = "rbPrintLogoM"
        Me.rbPrintLogoM.OldName = ""
        Me.rbPrintLogoM.ReducedEditable = False
        Me.rbPrintLogoM.ShowHelp = False
        Me.rbPrintLogoM.Size = New System.Drawing.Size(207, 17)
        Me.rbPrintLogoM.TabIndex = 8
        Me.rbPrintLogoM.Text = "Proportional auf Seitenbreite anpassen"
        Me.rbPrintLogoM.TextOnlyEditable = False
        Me.rbPrintLogoM.ToolTipText = ""
        Me.rbPrintLogoM.UseVisualStyleBackColor = True
        Me.rbPrintLogoM.Valence = 0
        '
        'rbPrintLogoL
        '
        Me.rbPrintLogoL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbPrintLogoL.AutoSize = True
        Me.rbPrintLogoL.Checked = True
        Me.rbPrintLogoL.Code = Nothing
        Me.rbPrintLogoL.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintLogoL.Editable = False
        Me.rbPrintLogoL.FitToGrid = False
        Me.rbPrintLogoL.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintLogoL.FixLanguage = False
        Me.rbPrintLogoL.Glass = False
        Me.rbPrintLogoL.GroupName = Nothing
        Me.rbPrintLogoL.HelpKeyword = Nothing
        Me.rbPrintLogoL.HelpNamespace = Nothing
        Me.rbPrintLogoL.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintLogoL.HelpString = Nothing
        Me.rbPrintLogoL.Location = New System.Drawing.Point(77, 179)
        Me.rbPrintLogoL.Mark = False
        Me.rbPrintLogoL.Name = "rbPrintLogoL"
        Me.rbPrintLogoL.OldName = ""
        Me.rbPrintLogoL.ReducedEditable = False
        Me.rbPrintLogoL.ShowHelp = False
        Me.rbPrintLogoL.Size = New System.Drawing.Size(82, 17)
        Me.rbPrintLogoL.TabIndex = 6
        Me.rbPrintLogoL.TabStop = True
        Me.rbPrintLogoL.Text = "Linksbündig"
        Me.rbPrintLogoL.TextOnlyEditable = False
        Me.rbPrintLogoL.ToolTipText = ""
        Me.rbPrintLogoL.UseVisualStyleBackColor = True
        Me.rbPrintLogoL.Valence = 0
        '
        'cbPrintLogoBackground
        '
        Me.cbPrintLogoBackground.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPrintLogoBackground.AutoEllipsis = True
        Me.cbPrintLogoBackground.Code = Nothing
        Me.cbPrintLogoBackground.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPrintLogoBackground.Editable = False
        Me.cbPrintLogoBackground.FitToGrid = False
        Me.cbPrintLogoBackground.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPrintLogoBackground.FixLanguage = False
        Me.cbPrintLogoBackground.Glass = False
        Me.cbPrintLogoBackground.HelpKeyword = Nothing
        Me.cbPrintLogoBackground.HelpNamespace = Nothing
        Me.cbPrintLogoBackground.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPrintLogoBackground.HelpString = Nothing
        Me.cbPrintLogoBackground.Location = New System.Drawing.Point(579, 155)
        Me.cbPrintLogoBackground.Mark = False
        Me.cbPrintLogoBackground.Name = "cbPrintLogoBackground"
        Me.cbPrintLogoBackground.OldName = ""
        Me.cbPrintLogoBackground.ReducedEditable = False
        Me.cbPrintLogoBackground.ShowHelp = False
        Me.cbPrintLogoBackground.Size = New System.Drawing.Size(155, 17)
        Me.cbPrintLogoBackground.TabIndex = 5
        Me.cbPrintLogoBackground.Text = "Logo als Hintergrundbild"
        Me.cbPrintLogoBackground.TextOnlyEditable = False
        Me.cbPrintLogoBackground.ToolTipText = ""
        Me.cbPrintLogoBackground.UseVisualStyleBackColor = True
        '
        'dfPrintLogo
        '
        Me.dfPrintLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPrintLogo.AutoTime = False
        Me.dfPrintLogo.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrintLogo.Code = Nothing
        Me.dfPrintLogo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrintLogo.DataFieldType = Controls1.DataField.eFieldType.sString
        Me.dfPrintLogo.Editable = False
        Me.dfPrintLogo.ErrorProvider = True
        Me.dfPrintLogo.FieldType = Controls1.DataField.eFieldType2.String
        Me.dfPrintLogo.FitToGrid = False
        Me.dfPrintLogo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrintLogo.FixLanguage = False
        Me.dfPrintLogo.Format = ""
        Me.dfPrintLogo.HelpKeyword = Nothing
        Me.dfPrintLogo.HelpNamespace = Nothing
        Me.dfPrintLogo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrintLogo.HelpString = Nothing
        Me.dfPrintLogo.Location = New System.Drawing.Point(77, 153)
        Me.dfPrintLogo.Mark = False
        Me.dfPrintLogo.Mask = ""
        Me.dfPrintLogo.MaxValue = 0.0R
        Me.dfPrintLogo.MinValue = 0.0R
        Me.dfPrintLogo.Name = "dfPrintLogo"
        Me.dfPrintLogo.OldName = ""
        Me.dfPrintLogo.PrimaryKey = False
        Me.dfPrintLogo.PrimaryKeyIndex = 0
        Me.dfPrintLogo.ReadOnly = True
        Me.dfPrintLogo.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrintLogo.ReadOnlyField = True
        Me.dfPrintLogo.ReducedEditable = False
        Me.dfPrintLogo.ShowHelp = False
        Me.dfPrintLogo.Size = New System.Drawing.Size(432, 20)
        Me.dfPrintLogo.SubMask = ""
        Me.dfPrintLogo.TabIndex = 2
        Me.dfPrintLogo.TextOnlyEditable = False
        Me.dfPrintLogo.ToolTipText = ""
        Me.dfPrintLogo.Valence = 0
        Me.dfPrintLogo.Value = ""
        '
        'pbPrintLogo
        '
        Me.pbPrintLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPrintLogo.AutoEllipsis = True
        Me.pbPrintLogo.ButtonType = Controls1.PushButton.eButtonType.btImage
        Me.pbPrintLogo.Code = Nothing
        Me.pbPrintLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrintLogo.Editable = False
        Me.pbPrintLogo.File = Nothing
        Me.pbPrintLogo.FileFilter = Nothing
        Me.pbPrintLogo.FitToGrid = False
        Me.pbPrintLogo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintLogo.FixLanguage = False
        Me.pbPrintLogo.HelpKeyword = Nothing
        Me.pbPrintLogo.HelpNamespace = Nothing
        Me.pbPrintLogo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintLogo.HelpString = Nothing
        Me.pbPrintLogo.Image = CType(resources.GetObject("pbPrintLogo.Image"), System.Drawing.Image)
        Me.pbPrintLogo.Location = New System.Drawing.Point(548, 151)
        Me.pbPrintLogo.Mark = False
        Me.pbPrintLogo.Name = "pbPrintLogo"
        Me.pbPrintLogo.Picture = Controls1.PushButton.ePicture.OpenFile
        Me.pbPrintLogo.ReducedEditable = False
        Me.pbPrintLogo.Report = Nothing
        Me.pbPrintLogo.ShowHelp = False
        Me.pbPrintLogo.Size = New System.Drawing.Size(24, 24)
        Me.pbPrintLogo.TabIndex = 4
        Me.pbPrintLogo.TextOnlyEditable = False
        Me.pbPrintLogo.ToolTipText = "Pfad auswählen"
        Me.pbPrintLogo.TransparentColor = "#D4D0C8"
        Me.pbPrintLogo.UserdefindPicture = Nothing
        Me.pbPrintLogo.UseVisualStyleBackColor = True
        Me.pbPrintLogo.Valence = 0
        '
        'tpKeyboard
        '
        Me.tpKeyboard.Controls.Add(Me.frFreeText)
        Me.tpKeyboard.Controls.Add(Me.frLetterTo)
        Me.tpKeyboard.Controls.Add(Me.frDefaultTime)
        Me.tpKeyboard.Controls.Add(Me.frAnamnese)
        Me.tpKeyboard.Controls.Add(Me.frKeyboard)
        Me.tpKeyboard.Location = New System.Drawing.Point(4, 22)
        Me.tpKeyboard.Name = "tpKeyboard"
        Me.tpKeyboard.Padding = New System.Windows.Forms.Padding(3)
        Me.tpKeyboard.Size = New System.Drawing.Size(765, 521)
        Me.tpKeyboard.TabIndex = 1
        Me.tpKeyboard.Text = "Tastatur, Anamnese und Textbausteine"
        Me.tpKeyboard.UseVisualStyleBackColor = True
        '
        'frFreeText
        '
        Me.frFreeText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frFreeText.Controls.Add(Me.dfFreeText)
        Me.frFreeText.Cursor = System.Windows.Forms.Cursors.Default
        Me.frFreeText.Editable = False
        Me.frFreeText.FitToGrid = False
        Me.frFreeText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frFreeText.FixLanguage = False
        Me.frFreeText.Glass = False
        Me.frFreeText.Location = New System.Drawing.Point(14, 397)
        Me.frFreeText.Mark = False
        Me.frFreeText.Name = "frFreeText"
        Me.frFreeText.ReducedEditable = False
        Me.frFreeText.Root = False
        Me.frFreeText.Size = New System.Drawing.Size(740, 118)
        Me.frFreeText.TabIndex = 4
        Me.frFreeText.TabStop = False
        Me.frFreeText.Text = "Klartextblock:"
        Me.frFreeText.TextOnlyEditable = False
        Me.frFreeText.TranslateDeleteQuestion = ""
        '
        'dfFreeText
        '
        Me.dfFreeText.AcceptsTab = True
        Me.dfFreeText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfFreeText.Code = Nothing
        Me.dfFreeText.ContextMenuStrip = Me.mnuContext
        Me.dfFreeText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFreeText.Editable = False
        Me.dfFreeText.FitToGrid = False
        Me.dfFreeText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFreeText.HelpKeyword = Nothing
        Me.dfFreeText.HelpNamespace = Nothing
        Me.dfFreeText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFreeText.HelpString = Nothing
        Me.dfFreeText.Location = New System.Drawing.Point(8, 18)
        Me.dfFreeText.Mark = False
        Me.dfFreeText.Name = "dfFreeText"
        Me.dfFreeText.OldName = ""
        Me.dfFreeText.ReducedEditable = False
        Me.dfFreeText.ShowHelp = False
        Me.dfFreeText.Size = New System.Drawing.Size(726, 88)
        Me.dfFreeText.TabIndex = 0
        Me.dfFreeText.Text = ""
        Me.dfFreeText.WordWrap = False
        '
        'mnuContext
        '
        Me.mnuContext.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo, Me.mnuRedo, Me.mnuSeparator3, Me.mnuCut, Me.mnuCopy, Me.mnuInsert, Me.mnuDelete, Me.mnuSeparator9, Me.mnuSelectAll})
        Me.mnuContext.Name = "ContextMenuStrip1"
        Me.mnuContext.Size = New System.Drawing.Size(163, 198)
        '
        'mnuUndo
        '
        Me.mnuUndo.Image = CType(resources.GetObject("mnuUndo.Image"), System.Drawing.Image)
        Me.mnuUndo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.Size = New System.Drawing.Size(162, 26)
        Me.mnuUndo.Text = "Rückgängig"
        '
        'mnuRedo
        '
        Me.mnuRedo.Image = CType(resources.GetObject("mnuRedo.Image"), System.Drawing.Image)
        Me.mnuRedo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.Size = New System.Drawing.Size(162, 26)
        Me.mnuRedo.Text = "Wiederholen"
        '
        'mnuSeparator3
        '
        Me.mnuSeparator3.Name = "mnuSeparator3"
        Me.mnuSeparator3.Size = New System.Drawing.Size(159, 6)
        '
        'mnuCut
        '
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"), System.Drawing.Image)
        Me.mnuCut.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Size = New System.Drawing.Size(162, 26)
        Me.mnuCut.Text = "Ausschneiden"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(162, 26)
        Me.mnuCopy.Text = "Kopieren"
        '
        'mnuInsert
        '
        Me.mnuInsert.Image = CType(resources.GetObject("mnuInsert.Image"), System.Drawing.Image)
        Me.mnuInsert.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.Size = New System.Drawing.Size(162, 26)
        Me.mnuInsert.Text = "Einfügen"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(162, 26)
        Me.mnuDelete.Text = "Löschen"
        '
        'mnuSeparator9
        '
        Me.mnuSeparator9.Name = "mnuSeparator9"
        Me.mnuSeparator9.Size = New System.Drawing.Size(159, 6)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Image = CType(resources.GetObject("mnuSelectAll.Image"), System.Drawing.Image)
        Me.mnuSelectAll.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.Size = New System.Drawing.Size(162, 26)
        Me.mnuSelectAll.Text = "Alles markieren "
    End Sub

End Class
