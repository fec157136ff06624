Partial Class WadOptions
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadOptions))
        Me.coSubject.HelpNamespace = Nothing
        Me.coSubject.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coSubject.HelpString = Nothing
        Me.coSubject.LanguageBox = False
        Me.coSubject.Location = New System.Drawing.Point(203, 39)
        Me.coSubject.Mark = False
        Me.coSubject.Name = "coSubject"
        Me.coSubject.NoTextSearchPatch = False
        Me.coSubject.OldName = ""
        Me.coSubject.PrimaryKey = False
        Me.coSubject.PrimaryKeyIndex = 0
        Me.coSubject.PrimayKeyList = False
        Me.coSubject.PrimayKeyListEmptyEntry = False
        Me.coSubject.ReadOnly = False
        Me.coSubject.ReducedEditable = False
        Me.coSubject.ShowHelp = False
        Me.coSubject.Size = New System.Drawing.Size(372, 21)
        Me.coSubject.SqlStatement = Nothing
        Me.coSubject.TabIndex = 8
        Me.coSubject.TextOnlyEditable = False
        Me.coSubject.ToolTipText = ""
        '
        'pbTransferDelete
        '
        Me.pbTransferDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbTransferDelete.AutoEllipsis = True
        Me.pbTransferDelete.ButtonType = Controls1.PushButton.eButtonType.WindowsButton
        Me.pbTransferDelete.Code = Nothing
        Me.pbTransferDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbTransferDelete.Editable = False
        Me.pbTransferDelete.File = Nothing
        Me.pbTransferDelete.FileFilter = Nothing
        Me.pbTransferDelete.FitToGrid = False
        Me.pbTransferDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTransferDelete.FixLanguage = False
        Me.pbTransferDelete.HelpKeyword = Nothing
        Me.pbTransferDelete.HelpNamespace = Nothing
        Me.pbTransferDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTransferDelete.HelpString = Nothing
        Me.pbTransferDelete.Image = CType(resources.GetObject("pbTransferDelete.Image"), System.Drawing.Image)
        Me.pbTransferDelete.Location = New System.Drawing.Point(521, 66)
        Me.pbTransferDelete.Mark = False
        Me.pbTransferDelete.Name = "pbTransferDelete"
        Me.pbTransferDelete.Picture = Controls1.PushButton.ePicture.Delete
        Me.pbTransferDelete.ReducedEditable = False
        Me.pbTransferDelete.Report = Nothing
        Me.pbTransferDelete.ShowHelp = False
        Me.pbTransferDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbTransferDelete.TabIndex = 7
        Me.pbTransferDelete.TextOnlyEditable = False
        Me.pbTransferDelete.ToolTipText = "Standardpfad wiederherstellen"
        Me.pbTransferDelete.TransparentColor = "#D4D0C8"
        Me.pbTransferDelete.UserdefindPicture = Nothing
        Me.pbTransferDelete.UseVisualStyleBackColor = True
        Me.pbTransferDelete.Valence = 0
        '
        'lbTransfer
        '
        Me.lbTransfer.AutoSize = True
        Me.lbTransfer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTransfer.Editable = False
        Me.lbTransfer.FitToGrid = False
        Me.lbTransfer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTransfer.FixLanguage = False
        Me.lbTransfer.Glass = False
        Me.lbTransfer.Heading = False
        Me.lbTransfer.HelpKeyword = Nothing
        Me.lbTransfer.HelpNamespace = Nothing
        Me.lbTransfer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTransfer.HelpString = Nothing
        Me.lbTransfer.Location = New System.Drawing.Point(20, 72)
        Me.lbTransfer.Mark = False
        Me.lbTransfer.Name = "lbTransfer"
        Me.lbTransfer.ReducedEditable = False
        Me.lbTransfer.ShowHelp = False
        Me.lbTransfer.Size = New System.Drawing.Size(76, 13)
        Me.lbTransfer.TabIndex = 5
        Me.lbTransfer.Text = "Transferordner"
        Me.lbTransfer.TextOnlyEditable = False
        '
        'pbTransfer
        '
        Me.pbTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbTransfer.AutoEllipsis = True
        Me.pbTransfer.ButtonType = Controls1.PushButton.eButtonType.WindowsButton
        Me.pbTransfer.Code = Nothing
        Me.pbTransfer.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbTransfer.Editable = False
        Me.pbTransfer.File = Nothing
        Me.pbTransfer.FileFilter = Nothing
        Me.pbTransfer.FitToGrid = False
        Me.pbTransfer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTransfer.FixLanguage = False
        Me.pbTransfer.HelpKeyword = Nothing
        Me.pbTransfer.HelpNamespace = Nothing
        Me.pbTransfer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTransfer.HelpString = Nothing
        Me.pbTransfer.Image = CType(resources.GetObject("pbTransfer.Image"), System.Drawing.Image)
        Me.pbTransfer.Location = New System.Drawing.Point(551, 66)
        Me.pbTransfer.Mark = False
        Me.pbTransfer.Name = "pbTransfer"
        Me.pbTransfer.Picture = Controls1.PushButton.ePicture.Search
        Me.pbTransfer.ReducedEditable = False
        Me.pbTransfer.Report = Nothing
        Me.pbTransfer.ShowHelp = False
        Me.pbTransfer.Size = New System.Drawing.Size(24, 24)
        Me.pbTransfer.TabIndex = 8
        Me.pbTransfer.TextOnlyEditable = False
        Me.pbTransfer.ToolTipText = "Pfad auswählen"
        Me.pbTransfer.TransparentColor = "#D4D0C8"
        Me.pbTransfer.UserdefindPicture = Nothing
        Me.pbTransfer.UseVisualStyleBackColor = True
        Me.pbTransfer.Valence = 0
        '
        'dfTransfer
        '
        Me.dfTransfer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfTransfer.AutoTime = False
        Me.dfTransfer.BackColor = System.Drawing.SystemColors.Control
        Me.dfTransfer.Code = Nothing
        Me.dfTransfer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTransfer.DataFieldType = Controls1.DataField.eFieldType.NotSet
        Me.dfTransfer.Editable = False
        Me.dfTransfer.ErrorProvider = True
        Me.dfTransfer.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfTransfer.FitToGrid = False
        Me.dfTransfer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTransfer.FixLanguage = False
        Me.dfTransfer.Format = ""
        Me.dfTransfer.HelpKeyword = Nothing
        Me.dfTransfer.HelpNamespace = Nothing
        Me.dfTransfer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTransfer.HelpString = Nothing
        Me.dfTransfer.Location = New System.Drawing.Point(203, 69)
        Me.dfTransfer.Mark = False
        Me.dfTransfer.Mask = ""
        Me.dfTransfer.MaxValue = 0R
        Me.dfTransfer.MinValue = 0R
        Me.dfTransfer.Name = "dfTransfer"
        Me.dfTransfer.OldName = ""
        Me.dfTransfer.PrimaryKey = False
        Me.dfTransfer.PrimaryKeyIndex = 0
        Me.dfTransfer.ReadOnly = True
        Me.dfTransfer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfTransfer.ReadOnlyField = True
        Me.dfTransfer.ReducedEditable = False
        Me.dfTransfer.ShowHelp = False
        Me.dfTransfer.Size = New System.Drawing.Size(312, 20)
        Me.dfTransfer.SubMask = ""
        Me.dfTransfer.TabIndex = 6
        Me.dfTransfer.TextOnlyEditable = False
        Me.dfTransfer.ToolTipText = ""
        Me.dfTransfer.Valence = 0
        Me.dfTransfer.Value = ""
        '
        'lbSubject
        '
        Me.lbSubject.AutoSize = True
        Me.lbSubject.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSubject.Editable = False
        Me.lbSubject.FitToGrid = False
        Me.lbSubject.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSubject.FixLanguage = False
        Me.lbSubject.Glass = False
        Me.lbSubject.Heading = False
        Me.lbSubject.HelpKeyword = Nothing
        Me.lbSubject.HelpNamespace = Nothing
        Me.lbSubject.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSubject.HelpString = Nothing
        Me.lbSubject.Location = New System.Drawing.Point(20, 46)
        Me.lbSubject.Mark = False
        Me.lbSubject.Name = "lbSubject"
        Me.lbSubject.ReducedEditable = False
        Me.lbSubject.ShowHelp = False
        Me.lbSubject.Size = New System.Drawing.Size(58, 13)
        Me.lbSubject.TabIndex = 3
        Me.lbSubject.Text = "Klinikname"
        Me.lbSubject.TextOnlyEditable = False
        '
        'rbOther
        '
        Me.rbOther.AutoSize = True
        Me.rbOther.Checked = True
        Me.rbOther.Code = Nothing
        Me.rbOther.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbOther.Editable = False
        Me.rbOther.FitToGrid = False
        Me.rbOther.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbOther.FixLanguage = False
        Me.rbOther.Glass = False
        Me.rbOther.GroupName = Nothing
        Me.rbOther.HelpKeyword = Nothing
        Me.rbOther.HelpNamespace = Nothing
        Me.rbOther.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbOther.HelpString = Nothing
        Me.rbOther.Location = New System.Drawing.Point(203, 19)
        Me.rbOther.Mark = False
        Me.rbOther.Name = "rbOther"
        Me.rbOther.OldName = ""
        Me.rbOther.ReducedEditable = False
        Me.rbOther.ShowHelp = False
        Me.rbOther.Size = New System.Drawing.Size(138, 17)
        Me.rbOther.TabIndex = 2
        Me.rbOther.TabStop = True
        Me.rbOther.Text = "Andere Übertragungsart"
        Me.rbOther.TextOnlyEditable = False
        Me.rbOther.ToolTipText = ""
        Me.rbOther.UseVisualStyleBackColor = True
        Me.rbOther.Valence = 0
        '
        'rbSmtp
        '
        Me.rbSmtp.AutoSize = True
        Me.rbSmtp.Code = Nothing
        Me.rbSmtp.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSmtp.Editable = False
        Me.rbSmtp.FitToGrid = False
        Me.rbSmtp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbSmtp.FixLanguage = False
        Me.rbSmtp.Glass = False
        Me.rbSmtp.GroupName = Nothing
        Me.rbSmtp.HelpKeyword = Nothing
        Me.rbSmtp.HelpNamespace = Nothing
        Me.rbSmtp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbSmtp.HelpString = Nothing
        Me.rbSmtp.Location = New System.Drawing.Point(23, 19)
        Me.rbSmtp.Mark = False
        Me.rbSmtp.Name = "rbSmtp"
        Me.rbSmtp.OldName = ""
        Me.rbSmtp.ReducedEditable = False
        Me.rbSmtp.ShowHelp = False
        Me.rbSmtp.Size = New System.Drawing.Size(93, 17)
        Me.rbSmtp.TabIndex = 0
        Me.rbSmtp.Text = "SMTP (E-Mail)"
        Me.rbSmtp.TextOnlyEditable = False
        Me.rbSmtp.ToolTipText = ""
        Me.rbSmtp.UseVisualStyleBackColor = True
        Me.rbSmtp.Valence = 0
        '
        'frSmtp
        '
        Me.frSmtp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frSmtp.Controls.Add(Me.pbSMTPSearchDirectoryDelete)
        Me.frSmtp.Controls.Add(Me.pbSMTPSearchDirectory)
        Me.frSmtp.Controls.Add(Me.dfSMTPFolder)
        Me.frSmtp.Controls.Add(Me.cbSMTPSendToFolder)
        Me.frSmtp.Controls.Add(Me.pbSMTPInfo)
        Me.frSmtp.Controls.Add(Me.cbSMTPSsl)
        Me.frSmtp.Controls.Add(Me.rbSMTPNoSecurity)
        Me.frSmtp.Controls.Add(Me.dfSMTPUser)
        Me.frSmtp.Controls.Add(Me.lbSMTPUser)
        Me.frSmtp.Controls.Add(Me.lbSMTPMailAdress)
        Me.frSmtp.Controls.Add(Me.lbSMTPTimeout)
        Me.frSmtp.Controls.Add(Me.dfSMTPMailAdress)
        Me.frSmtp.Controls.Add(Me.udSMTPTimeout)
        Me.frSmtp.Controls.Add(Me.lbSMTPPort)
        Me.frSmtp.Controls.Add(Me.udSMTPPort)
        Me.frSmtp.Controls.Add(Me.cbSMTPSelfCopy)
        Me.frSmtp.Controls.Add(Me.rbSMTPWithLogin)
        Me.frSmtp.Controls.Add(Me.dfSMTPLogin)
        Me.frSmtp.Controls.Add(Me.lbSMTPLogin)
        Me.frSmtp.Controls.Add(Me.dfSMTPServer)
        Me.frSmtp.Controls.Add(Me.lbSMTPServer)
        Me.frSmtp.Cursor = System.Windows.Forms.Cursors.Default
        Me.frSmtp.Editable = False
        Me.frSmtp.FitToGrid = False
        Me.frSmtp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSmtp.FixLanguage = False
        Me.frSmtp.Glass = False
        Me.frSmtp.Location = New System.Drawing.Point(9, 137)
        Me.frSmtp.Mark = False
        Me.frSmtp.Name = "frSmtp"
        Me.frSmtp.ReducedEditable = False
        Me.frSmtp.Root = False
        Me.frSmtp.Size = New System.Drawing.Size(753, 225)
        Me.frSmtp.TabIndex = 1
        Me.frSmtp.TabStop = False
        Me.frSmtp.Text = "SMTP"
        Me.frSmtp.TextOnlyEditable = False
        Me.frSmtp.TranslateDeleteQuestion = ""
        '
        'pbSMTPSearchDirectoryDelete
        '
        Me.pbSMTPSearchDirectoryDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSMTPSearchDirectoryDelete.AutoEllipsis = True
        Me.pbSMTPSearchDirectoryDelete.ButtonType = Controls1.PushButton.eButtonType.WindowsButton
        Me.pbSMTPSearchDirectoryDelete.Code = Nothing
        Me.pbSMTPSearchDirectoryDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSMTPSearchDirectoryDelete.Editable = False
        Me.pbSMTPSearchDirectoryDelete.File = Nothing
        Me.pbSMTPSearchDirectoryDelete.FileFilter = Nothing
        Me.pbSMTPSearchDirectoryDelete.FitToGrid = False
        Me.pbSMTPSearchDirectoryDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSMTPSearchDirectoryDelete.FixLanguage = False
        Me.pbSMTPSearchDirectoryDelete.HelpKeyword = Nothing
        Me.pbSMTPSearchDirectoryDelete.HelpNamespace = Nothing
        Me.pbSMTPSearchDirectoryDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSMTPSearchDirectoryDelete.HelpString = Nothing
        Me.pbSMTPSearchDirectoryDelete.Image = CType(resources.GetObject("pbSMTPSearchDirectoryDelete.Image"), System.Drawing.Image)
        Me.pbSMTPSearchDirectoryDelete.Location = New System.Drawing.Point(521, 171)
        Me.pbSMTPSearchDirectoryDelete.Mark = False
        Me.pbSMTPSearchDirectoryDelete.Name = "pbSMTPSearchDirectoryDelete"
        Me.pbSMTPSearchDirectoryDelete.Picture = Controls1.PushButton.ePicture.Delete
        Me.pbSMTPSearchDirectoryDelete.ReducedEditable = False
        Me.pbSMTPSearchDirectoryDelete.Report = Nothing
        Me.pbSMTPSearchDirectoryDelete.ShowHelp = False
        Me.pbSMTPSearchDirectoryDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbSMTPSearchDirectoryDelete.TabIndex = 0
        Me.pbSMTPSearchDirectoryDelete.TextOnlyEditable = False
        Me.pbSMTPSearchDirectoryDelete.ToolTipText = "Pfad löschen"
        Me.pbSMTPSearchDirectoryDelete.TransparentColor = "#D4D0C8"
        Me.pbSMTPSearchDirectoryDelete.UserdefindPicture = Nothing
        Me.pbSMTPSearchDirectoryDelete.UseVisualStyleBackColor = True
        Me.pbSMTPSearchDirectoryDelete.Valence = 0
        '
        'pbSMTPSearchDirectory
        '
        Me.pbSMTPSearchDirectory.AutoEllipsis = True
        Me.pbSMTPSearchDirectory.ButtonType = Controls1.PushButton.eButtonType.WindowsButton
        Me.pbSMTPSearchDirectory.Code = Nothing
        Me.pbSMTPSearchDirectory.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSMTPSearchDirectory.Editable = False
        Me.pbSMTPSearchDirectory.File = Nothing
        Me.pbSMTPSearchDirectory.FileFilter = Nothing
        Me.pbSMTPSearchDirectory.FitToGrid = False
        Me.pbSMTPSearchDirectory.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSMTPSearchDirectory.FixLanguage = False
        Me.pbSMTPSearchDirectory.HelpKeyword = Nothing
        Me.pbSMTPSearchDirectory.HelpNamespace = Nothing
        Me.pbSMTPSearchDirectory.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSMTPSearchDirectory.HelpString = Nothing
        Me.pbSMTPSearchDirectory.Image = CType(resources.GetObject("pbSMTPSearchDirectory.Image"), System.Drawing.Image)
        Me.pbSMTPSearchDirectory.Location = New System.Drawing.Point(549, 171)
        Me.pbSMTPSearchDirectory.Mark = False
        Me.pbSMTPSearchDirectory.Name = "pbSMTPSearchDirectory"
        Me.pbSMTPSearchDirectory.Picture = Controls1.PushButton.ePicture.Search
        Me.pbSMTPSearchDirectory.ReducedEditable = False
        Me.pbSMTPSearchDirectory.Report = Nothing
        Me.pbSMTPSearchDirectory.ShowHelp = False
        Me.pbSMTPSearchDirectory.Size = New System.Drawing.Size(24, 24)
        Me.pbSMTPSearchDirectory.TabIndex = 1
        Me.pbSMTPSearchDirectory.TextOnlyEditable = False
        Me.pbSMTPSearchDirectory.ToolTipText = ""
        Me.pbSMTPSearchDirectory.TransparentColor = "#D4D0C8"
        Me.pbSMTPSearchDirectory.UserdefindPicture = Nothing
        Me.pbSMTPSearchDirectory.UseVisualStyleBackColor = True
        Me.pbSMTPSearchDirectory.Valence = 0
        '
        'dfSMTPFolder
        '
        Me.dfSMTPFolder.AutoTime = False
        Me.dfSMTPFolder.BackColor = System.Drawing.SystemColors.Control
        Me.dfSMTPFolder.Code = Nothing
        Me.dfSMTPFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSMTPFolder.DataFieldType = Controls1.DataField.eFieldType.NotSet
        Me.dfSMTPFolder.Editable = False
        Me.dfSMTPFolder.ErrorProvider = True
        Me.dfSMTPFolder.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfSMTPFolder.FitToGrid = False
        Me.dfSMTPFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSMTPFolder.FixLanguage = False
        Me.dfSMTPFolder.Format = ""
        Me.dfSMTPFolder.HelpKeyword = Nothing
        Me.dfSMTPFolder.HelpNamespace = Nothing
        Me.dfSMTPFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSMTPFolder.HelpString = Nothing
        Me.dfSMTPFolder.Location = New System.Drawing.Point(203, 174)
        Me.dfSMTPFolder.Mark = False
        Me.dfSMTPFolder.Mask = ""
        Me.dfSMTPFolder.MaxValue = 0R
        Me.dfSMTPFolder.MinValue = 0R
        Me.dfSMTPFolder.Name = "dfSMTPFolder"
        Me.dfSMTPFolder.OldName = ""
        Me.dfSMTPFolder.PrimaryKey = False
        Me.dfSMTPFolder.PrimaryKeyIndex = 0
        Me.dfSMTPFolder.ReadOnly = True
        Me.dfSMTPFolder.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSMTPFolder.ReadOnlyField = True
        Me.dfSMTPFolder.ReducedEditable = False
        Me.dfSMTPFolder.ShowHelp = False
        Me.dfSMTPFolder.Size = New System.Drawing.Size(309, 20)
        Me.dfSMTPFolder.SubMask = ""
        Me.dfSMTPFolder.TabIndex = 18
        Me.dfSMTPFolder.TextOnlyEditable = False
        Me.dfSMTPFolder.ToolTipText = ""
        Me.dfSMTPFolder.Valence = 0
        Me.dfSMTPFolder.Value = ""
        '
        'cbSMTPSendToFolder
        '
        Me.cbSMTPSendToFolder.AutoSize = True
        Me.cbSMTPSendToFolder.Code = Nothing
        Me.cbSMTPSendToFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSMTPSendToFolder.Editable = False
        Me.cbSMTPSendToFolder.FitToGrid = False
        Me.cbSMTPSendToFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbSMTPSendToFolder.FixLanguage = False
        Me.cbSMTPSendToFolder.Glass = False
        Me.cbSMTPSendToFolder.HelpKeyword = Nothing
        Me.cbSMTPSendToFolder.HelpNamespace = Nothing
        Me.cbSMTPSendToFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbSMTPSendToFolder.HelpString = Nothing
        Me.cbSMTPSendToFolder.Location = New System.Drawing.Point(23, 175)
        Me.cbSMTPSendToFolder.Mark = False
        Me.cbSMTPSendToFolder.Name = "cbSMTPSendToFolder"
        Me.cbSMTPSendToFolder.OldName = ""
        Me.cbSMTPSendToFolder.ReducedEditable = False
        Me.cbSMTPSendToFolder.ShowHelp = False
        Me.cbSMTPSendToFolder.Size = New System.Drawing.Size(148, 17)
        Me.cbSMTPSendToFolder.TabIndex = 17
        Me.cbSMTPSendToFolder.Text = "E-Mails senden an Ordner" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbSMTPSendToFolder.TextOnlyEditable = False
        Me.cbSMTPSendToFolder.ToolTipText = ""
        Me.cbSMTPSendToFolder.UseVisualStyleBackColor = True
        '
        'pbSMTPInfo
        '
        Me.pbSMTPInfo.AutoEllipsis = True
        Me.pbSMTPInfo.ButtonType = Controls1.PushButton.eButtonType.WindowsButton
        Me.pbSMTPInfo.Code = Nothing
        Me.pbSMTPInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSMTPInfo.Editable = False
        Me.pbSMTPInfo.File = Nothing
        Me.pbSMTPInfo.FileFilter = Nothing
        Me.pbSMTPInfo.FitToGrid = False
        Me.pbSMTPInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSMTPInfo.FixLanguage = False
        Me.pbSMTPInfo.HelpKeyword = Nothing
        Me.pbSMTPInfo.HelpNamespace = Nothing
        Me.pbSMTPInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSMTPInfo.HelpString = Nothing
        Me.pbSMTPInfo.Image = CType(resources.GetObject("pbSMTPInfo.Image"), System.Drawing.Image)
        Me.pbSMTPInfo.Location = New System.Drawing.Point(549, 15)
        Me.pbSMTPInfo.Mark = False
        Me.pbSMTPInfo.Name = "pbSMTPInfo"
        Me.pbSMTPInfo.Picture = Controls1.PushButton.ePicture.Information
        Me.pbSMTPInfo.ReducedEditable = False
        Me.pbSMTPInfo.Report = Nothing
        Me.pbSMTPInfo.ShowHelp = False
        Me.pbSMTPInfo.Size = New System.Drawing.Size(24, 24)
        Me.pbSMTPInfo.TabIndex = 2
        Me.pbSMTPInfo.TextOnlyEditable = False
        Me.pbSMTPInfo.ToolTipText = "SMTP-Server Information"
        Me.pbSMTPInfo.TransparentColor = "#D4D0C8"
        Me.pbSMTPInfo.UserdefindPicture = Nothing
        Me.pbSMTPInfo.UseVisualStyleBackColor = True
        Me.pbSMTPInfo.Valence = 0
        '
        'cbSMTPSsl
        '
        Me.cbSMTPSsl.AutoSize = True
        Me.cbSMTPSsl.Code = Nothing
        Me.cbSMTPSsl.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSMTPSsl.Editable = False
        Me.cbSMTPSsl.FitToGrid = False
        Me.cbSMTPSsl.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbSMTPSsl.FixLanguage = False
        Me.cbSMTPSsl.Glass = False
        Me.cbSMTPSsl.HelpKeyword = Nothing
        Me.cbSMTPSsl.HelpNamespace = Nothing
        Me.cbSMTPSsl.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbSMTPSsl.HelpString = Nothing
        Me.cbSMTPSsl.Location = New System.Drawing.Point(23, 151)
        Me.cbSMTPSsl.Mark = False
        Me.cbSMTPSsl.Name = "cbSMTPSsl"
        Me.cbSMTPSsl.OldName = ""
        Me.cbSMTPSsl.ReducedEditable = False
        Me.cbSMTPSsl.ShowHelp = False
        Me.cbSMTPSsl.Size = New System.Drawing.Size(151, 17)
        Me.cbSMTPSsl.TabIndex = 13
        Me.cbSMTPSsl.Text = "SSL/TLS Verschlüsselung"
        Me.cbSMTPSsl.TextOnlyEditable = False
        Me.cbSMTPSsl.ToolTipText = ""
        Me.cbSMTPSsl.UseVisualStyleBackColor = True
        '
        'rbSMTPNoSecurity
        '
        Me.rbSMTPNoSecurity.AutoSize = True
        Me.rbSMTPNoSecurity.Code = Nothing
        Me.rbSMTPNoSecurity.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSMTPNoSecurity.Editable = False
        Me.rbSMTPNoSecurity.FitToGrid = False
        Me.rbSMTPNoSecurity.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbSMTPNoSecurity.FixLanguage = False
        Me.rbSMTPNoSecurity.Glass = False
        Me.rbSMTPNoSecurity.GroupName = Nothing
        Me.rbSMTPNoSecurity.HelpKeyword = Nothing
        Me.rbSMTPNoSecurity.HelpNamespace = Nothing
        Me.rbSMTPNoSecurity.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbSMTPNoSecurity.HelpString = Nothing
        Me.rbSMTPNoSecurity.Location = New System.Drawing.Point(336, 150)
        Me.rbSMTPNoSecurity.Mark = False
        Me.rbSMTPNoSecurity.Name = "rbSMTPNoSecurity"
        Me.rbSMTPNoSecurity.OldName = ""
        Me.rbSMTPNoSecurity.ReducedEditable = False
        Me.rbSMTPNoSecurity.ShowHelp = False
        Me.rbSMTPNoSecurity.Size = New System.Drawing.Size(165, 17)
        Me.rbSMTPNoSecurity.TabIndex = 14
        Me.rbSMTPNoSecurity.Text = "Keine Sicherheitsmaßnahmen"
        Me.rbSMTPNoSecurity.TextOnlyEditable = False
        Me.rbSMTPNoSecurity.ToolTipText = ""
        Me.rbSMTPNoSecurity.UseVisualStyleBackColor = True
        Me.rbSMTPNoSecurity.Valence = 0
        Me.rbSMTPNoSecurity.Visible = False
        '
        'dfSMTPUser
        '
        Me.dfSMTPUser.AutoTime = False
        Me.dfSMTPUser.BackColor = System.Drawing.SystemColors.Window
        Me.dfSMTPUser.Code = Nothing
        Me.dfSMTPUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSMTPUser.DataFieldType = Controls1.DataField.eFieldType.NotSet
        Me.dfSMTPUser.Editable = False
        Me.dfSMTPUser.ErrorProvider = True
        Me.dfSMTPUser.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfSMTPUser.FitToGrid = False
        Me.dfSMTPUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSMTPUser.FixLanguage = False
        Me.dfSMTPUser.Format = ""
        Me.dfSMTPUser.HelpKeyword = Nothing
        Me.dfSMTPUser.HelpNamespace = Nothing
        Me.dfSMTPUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSMTPUser.HelpString = Nothing
        Me.dfSMTPUser.Location = New System.Drawing.Point(203, 71)
        Me.dfSMTPUser.Mark = False
        Me.dfSMTPUser.Mask = ""
        Me.dfSMTPUser.MaxValue = 0R
        Me.dfSMTPUser.MinValue = 0R
        Me.dfSMTPUser.Name = "dfSMTPUser"
        Me.dfSMTPUser.OldName = ""
        Me.dfSMTPUser.PrimaryKey = False
        Me.dfSMTPUser.PrimaryKeyIndex = 0
        Me.dfSMTPUser.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSMTPUser.ReadOnlyField = False
        Me.dfSMTPUser.ReducedEditable = False
        Me.dfSMTPUser.ShowHelp = False
        Me.dfSMTPUser.Size = New System.Drawing.Size(370, 20)
        Me.dfSMTPUser.SubMask = ""
        Me.dfSMTPUser.TabIndex = 6
        Me.dfSMTPUser.TextOnlyEditable = False
        Me.dfSMTPUser.ToolTipText = ""
        Me.dfSMTPUser.Valence = 0
        Me.dfSMTPUser.Value = ""
        '
        'lbSMTPUser
        '
        Me.lbSMTPUser.AutoSize = True
        Me.lbSMTPUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSMTPUser.Editable = False
        Me.lbSMTPUser.FitToGrid = False
        Me.lbSMTPUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSMTPUser.FixLanguage = False
        Me.lbSMTPUser.Glass = False
        Me.lbSMTPUser.Heading = False
        Me.lbSMTPUser.HelpKeyword = Nothing
        Me.lbSMTPUser.HelpNamespace = Nothing
        Me.lbSMTPUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSMTPUser.HelpString = Nothing
        Me.lbSMTPUser.Location = New System.Drawing.Point(20, 75)
        Me.lbSMTPUser.Mark = False
        Me.lbSMTPUser.Name = "lbSMTPUser"
        Me.lbSMTPUser.ReducedEditable = False
        Me.lbSMTPUser.ShowHelp = False
        Me.lbSMTPUser.Size = New System.Drawing.Size(108, 13)
        Me.lbSMTPUser.TabIndex = 5
        Me.lbSMTPUser.Text = "Name des Absenders"
        Me.lbSMTPUser.TextOnlyEditable = False
        '
        'lbSMTPMailAdress
        '
        Me.lbSMTPMailAdress.AutoSize = True
        Me.lbSMTPMailAdress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSMTPMailAdress.Editable = False
        Me.lbSMTPMailAdress.FitToGrid = False
        Me.lbSMTPMailAdress.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSMTPMailAdress.FixLanguage = False
        Me.lbSMTPMailAdress.Glass = False
        Me.lbSMTPMailAdress.Heading = False
        Me.lbSMTPMailAdress.HelpKeyword = Nothing
        Me.lbSMTPMailAdress.HelpNamespace = Nothing
        Me.lbSMTPMailAdress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSMTPMailAdress.HelpString = Nothing
        Me.lbSMTPMailAdress.Location = New System.Drawing.Point(20, 49)
        Me.lbSMTPMailAdress.Mark = False
        Me.lbSMTPMailAdress.Name = "lbSMTPMailAdress"
        Me.lbSMTPMailAdress.ReducedEditable = False
        Me.lbSMTPMailAdress.ShowHelp = False
        Me.lbSMTPMailAdress.Size = New System.Drawing.Size(125, 13)
        Me.lbSMTPMailAdress.TabIndex = 3
        Me.lbSMTPMailAdress.Text = "E-Mail Adresse Absender"
        Me.lbSMTPMailAdress.TextOnlyEditable = False
        '
        'lbSMTPTimeout
        '
        Me.lbSMTPTimeout.AutoSize = True
        Me.lbSMTPTimeout.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSMTPTimeout.Editable = False
        Me.lbSMTPTimeout.FitToGrid = False
        Me.lbSMTPTimeout.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSMTPTimeout.FixLanguage = False
        Me.lbSMTPTimeout.Glass = False
        Me.lbSMTPTimeout.Heading = False
        Me.lbSMTPTimeout.HelpKeyword = Nothing
        Me.lbSMTPTimeout.HelpNamespace = Nothing
        Me.lbSMTPTimeout.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSMTPTimeout.HelpString = Nothing
        Me.lbSMTPTimeout.Location = New System.Drawing.Point(351, 101)
        Me.lbSMTPTimeout.Mark = False
        Me.lbSMTPTimeout.Name = "lbSMTPTimeout"
        Me.lbSMTPTimeout.ReducedEditable = False
        Me.lbSMTPTimeout.ShowHelp = False
        Me.lbSMTPTimeout.Size = New System.Drawing.Size(55, 13)
        Me.lbSMTPTimeout.TabIndex = 9
        Me.lbSMTPTimeout.Text = "Timeout/s"
        Me.lbSMTPTimeout.TextOnlyEditable = False
        '
        'dfSMTPMailAdress
        '
        Me.dfSMTPMailAdress.AutoTime = False
        Me.dfSMTPMailAdress.BackColor = System.Drawing.SystemColors.Window
        Me.dfSMTPMailAdress.Code = Nothing
        Me.dfSMTPMailAdress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSMTPMailAdress.DataFieldType = Controls1.DataField.eFieldType.NotSet
        Me.dfSMTPMailAdress.Editable = False
        Me.dfSMTPMailAdress.ErrorProvider = True
        Me.dfSMTPMailAdress.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfSMTPMailAdress.FitToGrid = False
        Me.dfSMTPMailAdress.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSMTPMailAdress.FixLanguage = False
        Me.dfSMTPMailAdress.Format = ""
        Me.dfSMTPMailAdress.HelpKeyword = Nothing
        Me.dfSMTPMailAdress.HelpNamespace = Nothing
        Me.dfSMTPMailAdress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSMTPMailAdress.HelpString = Nothing
        Me.dfSMTPMailAdress.Location = New System.Drawing.Point(203, 45)
        Me.dfSMTPMailAdress.Mark = False
        Me.dfSMTPMailAdress.Mask = ""
        Me.dfSMTPMailAdress.MaxValue = 0R
        Me.dfSMTPMailAdress.MinValue = 0R
        Me.dfSMTPMailAdress.Name = "dfSMTPMailAdress"
        Me.dfSMTPMailAdress.OldName = ""
        Me.dfSMTPMailAdress.PrimaryKey = False
        Me.dfSMTPMailAdress.PrimaryKeyIndex = 0
        Me.dfSMTPMailAdress.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSMTPMailAdress.ReadOnlyField = False
        Me.dfSMTPMailAdress.ReducedEditable = False
        Me.dfSMTPMailAdress.ShowHelp = False
        Me.dfSMTPMailAdress.Size = New System.Drawing.Size(370, 20)
        Me.dfSMTPMailAdress.SubMask = ""
        Me.dfSMTPMailAdress.TabIndex = 4
        Me.dfSMTPMailAdress.TextOnlyEditable = False
        Me.dfSMTPMailAdress.ToolTipText = ""
        Me.dfSMTPMailAdress.Valence = 0
        Me.dfSMTPMailAdress.Value = ""
        '
        'udSMTPTimeout
        '
        Me.udSMTPTimeout.Location = New System.Drawing.Point(441, 97)
        Me.udSMTPTimeout.Maximum = New Decimal(New Integer() {85000, 0, 0, 0})
        Me.udSMTPTimeout.Name = "udSMTPTimeout"
        Me.udSMTPTimeout.Size = New System.Drawing.Size(132, 20)
        Me.udSMTPTimeout.TabIndex = 10
        Me.udSMTPTimeout.Value = New Decimal(New Integer() {1200, 0, 0, 0})
        '
        'lbSMTPPort
        '
        Me.lbSMTPPort.AutoSize = True
        Me.lbSMTPPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSMTPPort.Editable = False
        Me.lbSMTPPort.FitToGrid = False
        Me.lbSMTPPort.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSMTPPort.FixLanguage = False
        Me.lbSMTPPort.Glass = False
        Me.lbSMTPPort.Heading = False
        Me.lbSMTPPort.HelpKeyword = Nothing
        Me.lbSMTPPort.HelpNamespace = Nothing
        Me.lbSMTPPort.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSMTPPort.HelpString = Nothing
        Me.lbSMTPPort.Location = New System.Drawing.Point(20, 101)
        Me.lbSMTPPort.Mark = False
        Me.lbSMTPPort.Name = "lbSMTPPort"
        Me.lbSMTPPort.ReducedEditable = False
        Me.lbSMTPPort.ShowHelp = False
        Me.lbSMTPPort.Size = New System.Drawing.Size(95, 13)
        Me.lbSMTPPort.TabIndex = 7
        Me.lbSMTPPort.Text = "Port (25, 465, 587)"
        Me.lbSMTPPort.TextOnlyEditable = False
        '
        'udSMTPPort
        '
        Me.udSMTPPort.Location = New System.Drawing.Point(203, 97)
        Me.udSMTPPort.Maximum = New Decimal(New Integer() {64000, 0, 0, 0})
        Me.udSMTPPort.Name = "udSMTPPort"
        Me.udSMTPPort.Size = New System.Drawing.Size(132, 20)
        Me.udSMTPPort.TabIndex = 8
        Me.udSMTPPort.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'cbSMTPSelfCopy
        '
        Me.cbSMTPSelfCopy.AutoSize = True
        Me.cbSMTPSelfCopy.Code = Nothing
        Me.cbSMTPSelfCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSMTPSelfCopy.Editable = False
        Me.cbSMTPSelfCopy.FitToGrid = False
        Me.cbSMTPSelfCopy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbSMTPSelfCopy.FixLanguage = False
        Me.cbSMTPSelfCopy.Glass = False
        Me.cbSMTPSelfCopy.HelpKeyword = Nothing
        Me.cbSMTPSelfCopy.HelpNamespace = Nothing
        Me.cbSMTPSelfCopy.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbSMTPSelfCopy.HelpString = Nothing
        Me.cbSMTPSelfCopy.Location = New System.Drawing.Point(203, 151)
        Me.cbSMTPSelfCopy.Mark = False
        Me.cbSMTPSelfCopy.Name = "cbSMTPSelfCopy"
        Me.cbSMTPSelfCopy.OldName = ""
        Me.cbSMTPSelfCopy.ReducedEditable = False
        Me.cbSMTPSelfCopy.ShowHelp = False
        Me.cbSMTPSelfCopy.Size = New System.Drawing.Size(116, 17)
        Me.cbSMTPSelfCopy.TabIndex = 15
        Me.cbSMTPSelfCopy.Text = "Kopie an Absender"
        Me.cbSMTPSelfCopy.TextOnlyEditable = False
        Me.cbSMTPSelfCopy.ToolTipText = ""
        Me.cbSMTPSelfCopy.UseVisualStyleBackColor = True
        '
        'rbSMTPWithLogin
        '
        Me.rbSMTPWithLogin.AutoSize = True
        Me.rbSMTPWithLogin.Checked = True
        Me.rbSMTPWithLogin.Code = Nothing
        Me.rbSMTPWithLogin.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSMTPWithLogin.Editable = False
        Me.rbSMTPWithLogin.FitToGrid = False
        Me.rbSMTPWithLogin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbSMTPWithLogin.FixLanguage = False
        Me.rbSMTPWithLogin.Glass = False
        Me.rbSMTPWithLogin.GroupName = Nothing
        Me.rbSMTPWithLogin.HelpKeyword = Nothing
        Me.rbSMTPWithLogin.HelpNamespace = Nothing
        Me.rbSMTPWithLogin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbSMTPWithLogin.HelpString = Nothing
        Me.rbSMTPWithLogin.Location = New System.Drawing.Point(521, 150)
        Me.rbSMTPWithLogin.Mark = False
        Me.rbSMTPWithLogin.Name = "rbSMTPWithLogin"
        Me.rbSMTPWithLogin.OldName = ""
        Me.rbSMTPWithLogin.ReducedEditable = False
        Me.rbSMTPWithLogin.ShowHelp = False
        Me.rbSMTPWithLogin.Size = New System.Drawing.Size(127, 17)
        Me.rbSMTPWithLogin.TabIndex = 16
        Me.rbSMTPWithLogin.TabStop = True
        Me.rbSMTPWithLogin.Text = "SMTP mit Anmeldung"
        Me.rbSMTPWithLogin.TextOnlyEditable = False
        Me.rbSMTPWithLogin.ToolTipText = ""
        Me.rbSMTPWithLogin.UseVisualStyleBackColor = True
        Me.rbSMTPWithLogin.Valence = 0
        Me.rbSMTPWithLogin.Visible = False
        '
        'dfSMTPLogin
        '
        Me.dfSMTPLogin.AutoTime = False
        Me.dfSMTPLogin.BackColor = System.Drawing.SystemColors.Window
        Me.dfSMTPLogin.Code = Nothing
        Me.dfSMTPLogin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSMTPLogin.DataFieldType = Controls1.DataField.eFieldType.NotSet
        Me.dfSMTPLogin.Editable = False
        Me.dfSMTPLogin.ErrorProvider = True
        Me.dfSMTPLogin.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfSMTPLogin.FitToGrid = False
        Me.dfSMTPLogin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSMTPLogin.FixLanguage = False
        Me.dfSMTPLogin.Format = ""
        Me.dfSMTPLogin.HelpKeyword = Nothing
        Me.dfSMTPLogin.HelpNamespace = Nothing
        Me.dfSMTPLogin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSMTPLogin.HelpString = Nothing
        Me.dfSMTPLogin.Location = New System.Drawing.Point(203, 123)
        Me.dfSMTPLogin.Mark = False
        Me.dfSMTPLogin.Mask = ""
        Me.dfSMTPLogin.MaxValue = 0R
        Me.dfSMTPLogin.MinValue = 0R
        Me.dfSMTPLogin.Name = "dfSMTPLogin"
        Me.dfSMTPLogin.OldName = ""
        Me.dfSMTPLogin.PrimaryKey = False
        Me.dfSMTPLogin.PrimaryKeyIndex = 0
        Me.dfSMTPLogin.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSMTPLogin.ReadOnlyField = False
        Me.dfSMTPLogin.ReducedEditable = False
        Me.dfSMTPLogin.ShowHelp = False
        Me.dfSMTPLogin.Size = New System.Drawing.Size(370, 20)
        Me.dfSMTPLogin.SubMask = ""
        Me.dfSMTPLogin.TabIndex = 12
        Me.dfSMTPLogin.TextOnlyEditable = False
        Me.dfSMTPLogin.ToolTipText = ""
        Me.dfSMTPLogin.Valence = 0
        Me.dfSMTPLogin.Value = ""
        '
        'lbSMTPLogin
        '
        Me.lbSMTPLogin.AutoSize = True
        Me.lbSMTPLogin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSMTPLogin.Editable = False
        Me.lbSMTPLogin.FitToGrid = False
        Me.lbSMTPLogin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSMTPLogin.FixLanguage = False
        Me.lbSMTPLogin.Glass = False
        Me.lbSMTPLogin.Heading = False
        Me.lbSMTPLogin.HelpKeyword = Nothing
        Me.lbSMTPLogin.HelpNamespace = Nothing
        Me.lbSMTPLogin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSMTPLogin.HelpString = Nothing
        Me.lbSMTPLogin.Location = New System.Drawing.Point(20, 127)
        Me.lbSMTPLogin.Mark = False
        Me.lbSMTPLogin.Name = "lbSMTPLogin"
        Me.lbSMTPLogin.ReducedEditable = False
        Me.lbSMTPLogin.ShowHelp = False
        Me.lbSMTPLogin.Size = New System.Drawing.Size(141, 13)
        Me.lbSMTPLogin.TabIndex = 11
        Me.lbSMTPLogin.Text = "Loginname für SMTP Server"
        Me.lbSMTPLogin.TextOnlyEditable = False
        '
        'dfSMTPServer
        '
        Me.dfSMTPServer.AutoTime = False
        Me.dfSMTPServer.BackColor = System.Drawing.SystemColors.Window
        Me.dfSMTPServer.Code = Nothing
        Me.dfSMTPServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSMTPServer.DataFieldType = Controls1.DataField.eFieldType.NotSet
        Me.dfSMTPServer.Editable = False
        Me.dfSMTPServer.ErrorProvider = True
        Me.dfSMTPServer.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfSMTPServer.FitToGrid = False
        Me.dfSMTPServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSMTPServer.FixLanguage = False
        Me.dfSMTPServer.Format = ""
        Me.dfSMTPServer.HelpKeyword = Nothing
        Me.dfSMTPServer.HelpNamespace = Nothing
        Me.dfSMTPServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSMTPServer.HelpString = Nothing
        Me.dfSMTPServer.Location = New System.Drawing.Point(203, 17)
        Me.dfSMTPServer.Mark = False
        Me.dfSMTPServer.Mask = ""
        Me.dfSMTPServer.MaxValue = 0R
        Me.dfSMTPServer.MinValue = 0R
        Me.dfSMTPServer.Name = "dfSMTPServer"
        Me.dfSMTPServer.OldName = ""
        Me.dfSMTPServer.PrimaryKey = False
        Me.dfSMTPServer.PrimaryKeyIndex = 0
        Me.dfSMTPServer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSMTPServer.ReadOnlyField = False
        Me.dfSMTPServer.ReducedEditable = False
        Me.dfSMTPServer.ShowHelp = False
        Me.dfSMTPServer.Size = New System.Drawing.Size(342, 20)
        Me.dfSMTPServer.SubMask = ""
        Me.dfSMTPServer.TabIndex = 1
        Me.dfSMTPServer.TextOnlyEditable = False
        Me.dfSMTPServer.ToolTipText = ""
        Me.dfSMTPServer.Valence = 0
        Me.dfSMTPServer.Value = ""
        '
        'lbSMTPServer
        '
        Me.lbSMTPServer.AutoSize = True
        Me.lbSMTPServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSMTPServer.Editable = False
        Me.lbSMTPServer.FitToGrid = False
        Me.lbSMTPServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSMTPServer.FixLanguage = False
        Me.lbSMTPServer.Glass = False
        Me.lbSMTPServer.Heading = False
        Me.lbSMTPServer.HelpKeyword = Nothing
        Me.lbSMTPServer.HelpNamespace = Nothing
        Me.lbSMTPServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSMTPServer.HelpString = Nothing
        Me.lbSMTPServer.Location = New System.Drawing.Point(20, 21)
        Me.lbSMTPServer.Mark = False
        Me.lbSMTPServer.Name = "lbSMTPServer"
        Me.lbSMTPServer.ReducedEditable = False
        Me.lbSMTPServer.ShowHelp = False
        Me.lbSMTPServer.Size = New System.Drawing.Size(127, 13)
        Me.lbSMTPServer.TabIndex = 0
        Me.lbSMTPServer.Text = "Name des SMTP-Servers"
        Me.lbSMTPServer.TextOnlyEditable = False
        '
        'tpUser
        '
        Me.tpUser.Controls.Add(Me.frUser)
        Me.tpUser.Location = New System.Drawing.Point(4, 22)
        Me.tpUser.Name = "tpUser"
        Me.tpUser.Padding = New System.Windows.Forms.Padding(3)
        Me.tpUser.Size = New System.Drawing.Size(765, 521)
        Me.tpUser.TabIndex = 8
        Me.tpUser.Text = "Benutzerberechtigungen"
        Me.tpUser.UseVisualStyleBackColor = True
        '
        'frUser
        '
        Me.frUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frUser.Controls.Add(Me.cbTestblock2)
        Me.frUser.Controls.Add(Me.cbAdditionalQuestions)
        Me.frUser.Controls.Add(Me.cbViewBasic)
        Me.frUser.Controls.Add(Me.cbQM)
        Me.frUser.Controls.Add(Me.cbTransfer)
        Me.frUser.Controls.Add(Me.cbDeleteCase)
        Me.frUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.frUser.Editable = False
        Me.frUser.FitToGrid = False
        Me.frUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frUser.FixLanguage = False
        Me.frUser.Glass = False
        Me.frUser.Location = New System.Drawing.Point(14, 3)
        Me.frUser.Mark = False
        Me.frUser.Name = "frUser"
        Me.frUser.ReducedEditable = False
        Me.frUser.Root = False
        Me.frUser.Size = New System.Drawing.Size(740, 161)
        Me.frUser.TabIndex = 1
        Me.frUser.TabStop = False
        Me.frUser.Text = "Berechtigungen für Standardbenutzer"
        Me.frUser.TextOnlyEditable = False
        Me.frUser.TranslateDeleteQuestion = ""
        '
        'cbTestblock2
        '
        Me.cbTestblock2.AutoSize = True
        Me.cbTestblock2.Code = Nothing
        Me.cbTestblock2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTestblock2.Editable = False
        Me.cbTestblock2.FitToGrid = False
        Me.cbTestblock2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbTestblock2.FixLanguage = False
        Me.cbTestblock2.Glass = False
        Me.cbTestblock2.HelpKeyword = Nothing
        Me.cbTestblock2.HelpNamespace = Nothing
        Me.cbTestblock2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbTestblock2.HelpString = Nothing
        Me.cbTestblock2.Location = New System.Drawing.Point(13, 19)
        Me.cbTestblock2.Mark = False
        Me.cbTestblock2.Name = "cbTestblock2"
        Me.cbTestblock2.OldName = ""
        Me.cbTestblock2.ReducedEditable = False
        Me.cbTestblock2.ShowHelp = False
        Me.cbTestblock2.Size = New System.Drawing.Size(128, 17)
        Me.cbTestblock2.TabIndex = 6
        Me.cbTestblock2.Text = "Testreihenverwaltung"
        Me.cbTestblock2.TextOnlyEditable = False
        Me.cbTestblock2.ToolTipText = ""
        Me.cbTestblock2.UseVisualStyleBackColor = True
        '
        'cbAdditionalQuestions
        '
        Me.cbAdditionalQuestions.AutoSize = True
        Me.cbAdditionalQuestions.Code = Nothing
        Me.cbAdditionalQuestions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAdditionalQuestions.Editable = False
        Me.cbAdditionalQuestions.FitToGrid = False
        Me.cbAdditionalQuestions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbAdditionalQuestions.FixLanguage = False
        Me.cbAdditionalQuestions.Glass = False
        Me.cbAdditionalQuestions.HelpKeyword = Nothing
        Me.cbAdditionalQuestions.HelpNamespace = Nothing
        Me.cbAdditionalQuestions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbAdditionalQuestions.HelpString = Nothing
        Me.cbAdditionalQuestions.Location = New System.Drawing.Point(13, 65)
        Me.cbAdditionalQuestions.Mark = False
        Me.cbAdditionalQuestions.Name = "cbAdditionalQuestions"
        Me.cbAdditionalQuestions.OldName = ""
        Me.cbAdditionalQuestions.ReducedEditable = False
        Me.cbAdditionalQuestions.ShowHelp = False
        Me.cbAdditionalQuestions.Size = New System.Drawing.Size(140, 17)
        Me.cbAdditionalQuestions.TabIndex = 5
        Me.cbAdditionalQuestions.Text = "Zusatzfragenverwaltung"
        Me.cbAdditionalQuestions.TextOnlyEditable = False
        Me.cbAdditionalQuestions.ToolTipText = ""
        Me.cbAdditionalQuestions.UseVisualStyleBackColor = True
        '
        'cbViewBasic
        '
        Me.cbViewBasic.AutoSize = True
        Me.cbViewBasic.Code = Nothing
        Me.cbViewBasic.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbViewBasic.Editable = False
        Me.cbViewBasic.FitToGrid = False
        Me.cbViewBasic.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbViewBasic.FixLanguage = False
        Me.cbViewBasic.Glass = False
        Me.cbViewBasic.HelpKeyword = Nothing
        Me.cbViewBasic.HelpNamespace = Nothing
        Me.cbViewBasic.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbViewBasic.HelpString = Nothing
        Me.cbViewBasic.Location = New System.Drawing.Point(13, 134)
        Me.cbViewBasic.Mark = False
        Me.cbViewBasic.Name = "cbViewBasic"
        Me.cbViewBasic.OldName = ""
        Me.cbViewBasic.ReducedEditable = False
        Me.cbViewBasic.ShowHelp = False
        Me.cbViewBasic.Size = New System.Drawing.Size(117, 17)
        Me.cbViewBasic.TabIndex = 4
        Me.cbViewBasic.Text = "Berichte und Listen"
        Me.cbViewBasic.TextOnlyEditable = False
        Me.cbViewBasic.ToolTipText = ""
        Me.cbViewBasic.UseVisualStyleBackColor = True
        '
        'cbQM
        '
        Me.cbQM.AutoSize = True
        Me.cbQM.Code = Nothing
        Me.cbQM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbQM.Editable = False
        Me.cbQM.FitToGrid = False
        Me.cbQM.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbQM.FixLanguage = False
        Me.cbQM.Glass = False
        Me.cbQM.HelpKeyword = Nothing
        Me.cbQM.HelpNamespace = Nothing
        Me.cbQM.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbQM.HelpString = Nothing
        Me.cbQM.Location = New System.Drawing.Point(13, 111)
        Me.cbQM.Mark = False
        Me.cbQM.Name = "cbQM"
        Me.cbQM.OldName = ""
        Me.cbQM.ReducedEditable = False
        Me.cbQM.ShowHelp = False
        Me.cbQM.Size = New System.Drawing.Size(107, 17)
        Me.cbQM.TabIndex = 3
        Me.cbQM.Text = "Qualitätskontrolle"
        Me.cbQM.TextOnlyEditable = False
        Me.cbQM.ToolTipText = ""
        Me.cbQM.UseVisualStyleBackColor = True
        '
        'cbTransfer
        '
        Me.cbTransfer.AutoSize = True
        Me.cbTransfer.Code = Nothing
        Me.cbTransfer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTransfer.Editable = False
        Me.cbTransfer.FitToGrid = False
        Me.cbTransfer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbTransfer.FixLanguage = False
        Me.cbTransfer.Glass = False
        Me.cbTransfer.HelpKeyword = Nothing
        Me.cbTransfer.HelpNamespace = Nothing
        Me.cbTransfer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbTransfer.HelpString = Nothing
        Me.cbTransfer.Location = New System.Drawing.Point(13, 88)
        Me.cbTransfer.Mark = False
        Me.cbTransfer.Name = "cbTransfer"
        Me.cbTransfer.OldName = ""
        Me.cbTransfer.ReducedEditable = False
        Me.cbTransfer.ShowHelp = False
        Me.cbTransfer.Size = New System.Drawing.Size(112, 17)
        Me.cbTransfer.TabIndex = 2
        Me.cbTransfer.Text = "Datenübertragung"
        Me.cbTransfer.TextOnlyEditable = False
        Me.cbTransfer.ToolTipText = ""
        Me.cbTransfer.UseVisualStyleBackColor = True
        '
        'cbDeleteCase
        '
        Me.cbDeleteCase.AutoSize = True
        Me.cbDeleteCase.Code = Nothing
        Me.cbDeleteCase.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDeleteCase.Editable = False
        Me.cbDeleteCase.FitToGrid = False
        Me.cbDeleteCase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDeleteCase.FixLanguage = False
        Me.cbDeleteCase.Glass = False
        Me.cbDeleteCase.HelpKeyword = Nothing
        Me.cbDeleteCase.HelpNamespace = Nothing
        Me.cbDeleteCase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDeleteCase.HelpString = Nothing
        Me.cbDeleteCase.Location = New System.Drawing.Point(13, 42)
        Me.cbDeleteCase.Mark = False
        Me.cbDeleteCase.Name = "cbDeleteCase"
        Me.cbDeleteCase.OldName = ""
        Me.cbDeleteCase.ReducedEditable = False
        Me.cbDeleteCase.ShowHelp = False
        Me.cbDeleteCase.Size = New System.Drawing.Size(164, 17)
        Me.cbDeleteCase.TabIndex = 0
        Me.cbDeleteCase.Text = "Lösche aktuellen Fall/Patient"
        Me.cbDeleteCase.TextOnlyEditable = False
        Me.cbDeleteCase.ToolTipText = ""
        Me.cbDeleteCase.UseVisualStyleBackColor = True
        '
        'tpKis
        '
        Me.tpKis.Controls.Add(Me.frmCsv)
        Me.tpKis.Controls.Add(Me.frKisImport)
        Me.tpKis.Controls.Add(Me.frKisExport)
        Me.tpKis.Controls.Add(Me.frKisOutput)
        Me.tpKis.Location = New System.Drawing.Point(4, 22)
    End Sub
End Class
