Partial Class WadBaseLanguage
  Inherits System.Windows.Forms.Form

  'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
  'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
  'Das Bearbeiten mit dem Code-Editor ist nicht zulässig.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.PushButton1 = New Controls1.PushButton
    Me.PushButton2 = New Controls1.PushButton
    Me.PushButton3 = New Controls1.PushButton
    Me.PushButton4 = New Controls1.PushButton
    Me.PushButton5 = New Controls1.PushButton
    Me.PushButton6 = New Controls1.PushButton
    Me.PushButton7 = New Controls1.PushButton
    Me.PushButton8 = New Controls1.PushButton
    Me.PushButton9 = New Controls1.PushButton
    Me.PushButton10 = New Controls1.PushButton
    Me.PushButton11 = New Controls1.PushButton
    Me.PushButton12 = New Controls1.PushButton
    Me.PushButton13 = New Controls1.PushButton
    Me.PushButton14 = New Controls1.PushButton
    Me.PushButton15 = New Controls1.PushButton
    Me.PushButton16 = New Controls1.PushButton
    Me.PushButton17 = New Controls1.PushButton
    Me.PushButton18 = New Controls1.PushButton
    Me.PushButton19 = New Controls1.PushButton
    Me.PushButton20 = New Controls1.PushButton
    Me.PushButton21 = New Controls1.PushButton
    Me.PushButton22 = New Controls1.PushButton
    Me.PushButton23 = New Controls1.PushButton
    Me.PushButton24 = New Controls1.PushButton
    Me.PushButton25 = New Controls1.PushButton
    Me.PushButton26 = New Controls1.PushButton
    Me.PushButton27 = New Controls1.PushButton
    Me.PushButton28 = New Controls1.PushButton
    Me.PushButton29 = New Controls1.PushButton
    Me.PushButton30 = New Controls1.PushButton
    Me.PushButton31 = New Controls1.PushButton
    Me.PushButton32 = New Controls1.PushButton
    Me.PushButton33 = New Controls1.PushButton
    Me.PushButton34 = New Controls1.PushButton
    Me.PushButton35 = New Controls1.PushButton
    Me.PushButton36 = New Controls1.PushButton
    Me.PushButton37 = New Controls1.PushButton
    Me.PushButton38 = New Controls1.PushButton
    Me.PushButton39 = New Controls1.PushButton
    Me.PushButton40 = New Controls1.PushButton
    Me.PushButton41 = New Controls1.PushButton
    Me.PushButton42 = New Controls1.PushButton
    Me.PushButton43 = New Controls1.PushButton
    Me.PushButton44 = New Controls1.PushButton
    Me.PushButton45 = New Controls1.PushButton
    Me.PushButton46 = New Controls1.PushButton
    Me.PushButton47 = New Controls1.PushButton
    Me.PushButton48 = New Controls1.PushButton
    Me.PushButton49 = New Controls1.PushButton
    Me.PushButton50 = New Controls1.PushButton
    Me.PushButton51 = New Controls1.PushButton
    Me.PushButton52 = New Controls1.PushButton
    Me.PushButton53 = New Controls1.PushButton
    Me.PushButton54 = New Controls1.PushButton
    Me.PushButton55 = New Controls1.PushButton
    Me.PushButton56 = New Controls1.PushButton
    Me.PushButton57 = New Controls1.PushButton
    Me.pbAll = New Controls1.PushButton
    Me.PushButton59 = New Controls1.PushButton
    Me.PushButton60 = New Controls1.PushButton
    Me.frLanguage = New Controls1.Frame
    Me.rbTextPosition = New Controls1.RadioButton
    Me.rbText = New Controls1.RadioButton
    Me.rbDefault = New Controls1.RadioButton
    Me.PushButton58 = New Controls1.PushButton
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
    Me.lbLanguage = New System.Windows.Forms.ToolStripStatusLabel
    Me.lbZoom = New System.Windows.Forms.ToolStripStatusLabel
    Me.lbWindowsZoom = New System.Windows.Forms.ToolStripStatusLabel
    Me.PushButton61 = New Controls1.PushButton
    Me.PushButton62 = New Controls1.PushButton
    Me.PushButton63 = New Controls1.PushButton
    Me.PushButton64 = New Controls1.PushButton
    Me.frLanguage.SuspendLayout()
    Me.StatusStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'PushButton1
    '
    Me.PushButton1.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton1.Code = Nothing
    Me.PushButton1.Editable = False
    Me.PushButton1.File = Nothing
    Me.PushButton1.FileFilter = Nothing
    Me.PushButton1.FitToGrid = False
    Me.PushButton1.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton1.FixLanguage = False
    Me.PushButton1.HelpKeyword = Nothing
    Me.PushButton1.HelpNamespace = ""
    Me.PushButton1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton1.HelpString = Nothing
    Me.PushButton1.Location = New System.Drawing.Point(7, 14)
    Me.PushButton1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton1.Mark = False
    Me.PushButton1.Name = "PushButton1"
    Me.PushButton1.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton1.ReducedEditable = False
    Me.PushButton1.Report = Nothing
    Me.PushButton1.ShowHelp = False
    Me.PushButton1.Size = New System.Drawing.Size(218, 27)
    Me.PushButton1.TabIndex = 0
    Me.PushButton1.Text = "About"
    Me.PushButton1.TextOnlyEditable = False
    Me.PushButton1.ToolTipText = ""
    Me.PushButton1.TransparentColor = "#D4D0C8"
    Me.PushButton1.UserdefindPicture = Nothing
    Me.PushButton1.UseVisualStyleBackColor = True
    Me.PushButton1.Valence = 0
    '
    'PushButton2
    '
    Me.PushButton2.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton2.Code = Nothing
    Me.PushButton2.Editable = False
    Me.PushButton2.File = Nothing
    Me.PushButton2.FileFilter = Nothing
    Me.PushButton2.FitToGrid = False
    Me.PushButton2.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton2.FixLanguage = False
    Me.PushButton2.HelpKeyword = Nothing
    Me.PushButton2.HelpNamespace = ""
    Me.PushButton2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton2.HelpString = Nothing
    Me.PushButton2.Location = New System.Drawing.Point(7, 81)
    Me.PushButton2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton2.Mark = False
    Me.PushButton2.Name = "PushButton2"
    Me.PushButton2.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton2.ReducedEditable = False
    Me.PushButton2.Report = Nothing
    Me.PushButton2.ShowHelp = False
    Me.PushButton2.Size = New System.Drawing.Size(218, 27)
    Me.PushButton2.TabIndex = 2
    Me.PushButton2.Text = "EditLanguage"
    Me.PushButton2.TextOnlyEditable = False
    Me.PushButton2.ToolTipText = ""
    Me.PushButton2.TransparentColor = "#D4D0C8"
    Me.PushButton2.UserdefindPicture = Nothing
    Me.PushButton2.UseVisualStyleBackColor = True
    Me.PushButton2.Valence = 0
    '
    'PushButton3
    '
    Me.PushButton3.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton3.Code = Nothing
    Me.PushButton3.Editable = False
    Me.PushButton3.File = Nothing
    Me.PushButton3.FileFilter = Nothing
    Me.PushButton3.FitToGrid = False
    Me.PushButton3.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton3.FixLanguage = False
    Me.PushButton3.HelpKeyword = Nothing
    Me.PushButton3.HelpNamespace = ""
    Me.PushButton3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton3.HelpString = Nothing
    Me.PushButton3.Location = New System.Drawing.Point(7, 114)
    Me.PushButton3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton3.Mark = False
    Me.PushButton3.Name = "PushButton3"
    Me.PushButton3.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton3.ReducedEditable = False
    Me.PushButton3.Report = Nothing
    Me.PushButton3.ShowHelp = False
    Me.PushButton3.Size = New System.Drawing.Size(218, 27)
    Me.PushButton3.TabIndex = 3
    Me.PushButton3.Text = "EditLanguageAlign"
    Me.PushButton3.TextOnlyEditable = False
    Me.PushButton3.ToolTipText = ""
    Me.PushButton3.TransparentColor = "#D4D0C8"
    Me.PushButton3.UserdefindPicture = Nothing
    Me.PushButton3.UseVisualStyleBackColor = True
    Me.PushButton3.Valence = 0
    '
    'PushButton4
    '
    Me.PushButton4.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton4.Code = Nothing
    Me.PushButton4.Editable = False
    Me.PushButton4.File = Nothing
    Me.PushButton4.FileFilter = Nothing
    Me.PushButton4.FitToGrid = False
    Me.PushButton4.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton4.FixLanguage = False
    Me.PushButton4.HelpKeyword = Nothing
    Me.PushButton4.HelpNamespace = ""
    Me.PushButton4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton4.HelpString = Nothing
    Me.PushButton4.Location = New System.Drawing.Point(7, 148)
    Me.PushButton4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton4.Mark = False
    Me.PushButton4.Name = "PushButton4"
    Me.PushButton4.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton4.ReducedEditable = False
    Me.PushButton4.Report = Nothing
    Me.PushButton4.ShowHelp = False
    Me.PushButton4.Size = New System.Drawing.Size(218, 27)
    Me.PushButton4.TabIndex = 4
    Me.PushButton4.Text = "EditLanguagePos"
    Me.PushButton4.TextOnlyEditable = False
    Me.PushButton4.ToolTipText = ""
    Me.PushButton4.TransparentColor = "#D4D0C8"
    Me.PushButton4.UserdefindPicture = Nothing
    Me.PushButton4.UseVisualStyleBackColor = True
    Me.PushButton4.Valence = 0
    '
    'PushButton5
    '
    Me.PushButton5.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton5.Code = Nothing
    Me.PushButton5.Editable = False
    Me.PushButton5.File = Nothing
    Me.PushButton5.FileFilter = Nothing
    Me.PushButton5.FitToGrid = False
    Me.PushButton5.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton5.FixLanguage = False
    Me.PushButton5.HelpKeyword = Nothing
    Me.PushButton5.HelpNamespace = ""
    Me.PushButton5.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton5.HelpString = Nothing
    Me.PushButton5.Location = New System.Drawing.Point(7, 181)
    Me.PushButton5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton5.Mark = False
    Me.PushButton5.Name = "PushButton5"
    Me.PushButton5.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton5.ReducedEditable = False
    Me.PushButton5.Report = Nothing
    Me.PushButton5.ShowHelp = False
    Me.PushButton5.Size = New System.Drawing.Size(218, 27)
    Me.PushButton5.TabIndex = 5
    Me.PushButton5.Text = "ErrorLog"
    Me.PushButton5.TextOnlyEditable = False
    Me.PushButton5.ToolTipText = ""
    Me.PushButton5.TransparentColor = "#D4D0C8"
    Me.PushButton5.UserdefindPicture = Nothing
    Me.PushButton5.UseVisualStyleBackColor = True
    Me.PushButton5.Valence = 0
    '
    'PushButton6
    '
    Me.PushButton6.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton6.Code = Nothing
    Me.PushButton6.Editable = False
    Me.PushButton6.File = Nothing
    Me.PushButton6.FileFilter = Nothing
    Me.PushButton6.FitToGrid = False
    Me.PushButton6.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton6.FixLanguage = False
    Me.PushButton6.HelpKeyword = Nothing
    Me.PushButton6.HelpNamespace = ""
    Me.PushButton6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton6.HelpString = Nothing
    Me.PushButton6.Location = New System.Drawing.Point(7, 215)
    Me.PushButton6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton6.Mark = False
    Me.PushButton6.Name = "PushButton6"
    Me.PushButton6.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton6.ReducedEditable = False
    Me.PushButton6.Report = Nothing
    Me.PushButton6.ShowHelp = False
    Me.PushButton6.Size = New System.Drawing.Size(218, 27)
    Me.PushButton6.TabIndex = 6
    Me.PushButton6.Text = "Login"
    Me.PushButton6.TextOnlyEditable = False
    Me.PushButton6.ToolTipText = ""
    Me.PushButton6.TransparentColor = "#D4D0C8"
    Me.PushButton6.UserdefindPicture = Nothing
    Me.PushButton6.UseVisualStyleBackColor = True
    Me.PushButton6.Valence = 0
    '
    'PushButton7
    '
    Me.PushButton7.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton7.Code = Nothing
    Me.PushButton7.Editable = False
    Me.PushButton7.File = Nothing
    Me.PushButton7.FileFilter = Nothing
    Me.PushButton7.FitToGrid = False
    Me.PushButton7.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton7.FixLanguage = False
    Me.PushButton7.HelpKeyword = Nothing
    Me.PushButton7.HelpNamespace = ""
    Me.PushButton7.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton7.HelpString = Nothing
    Me.PushButton7.Location = New System.Drawing.Point(7, 248)
    Me.PushButton7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton7.Mark = False
    Me.PushButton7.Name = "PushButton7"
    Me.PushButton7.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton7.ReducedEditable = False
    Me.PushButton7.Report = Nothing
    Me.PushButton7.ShowHelp = False
    Me.PushButton7.Size = New System.Drawing.Size(218, 27)
    Me.PushButton7.TabIndex = 7
    Me.PushButton7.Text = "Login2"
    Me.PushButton7.TextOnlyEditable = False
    Me.PushButton7.ToolTipText = ""
    Me.PushButton7.TransparentColor = "#D4D0C8"
    Me.PushButton7.UserdefindPicture = Nothing
    Me.PushButton7.UseVisualStyleBackColor = True
    Me.PushButton7.Valence = 0
    '
    'PushButton8
    '
    Me.PushButton8.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton8.Code = Nothing
    Me.PushButton8.Editable = False
    Me.PushButton8.File = Nothing
    Me.PushButton8.FileFilter = Nothing
    Me.PushButton8.FitToGrid = False
    Me.PushButton8.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton8.FixLanguage = False
    Me.PushButton8.HelpKeyword = Nothing
    Me.PushButton8.HelpNamespace = ""
    Me.PushButton8.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton8.HelpString = Nothing
    Me.PushButton8.Location = New System.Drawing.Point(7, 282)
    Me.PushButton8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton8.Mark = False
    Me.PushButton8.Name = "PushButton8"
    Me.PushButton8.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton8.ReducedEditable = False
    Me.PushButton8.Report = Nothing
    Me.PushButton8.ShowHelp = False
    Me.PushButton8.Size = New System.Drawing.Size(218, 27)
    Me.PushButton8.TabIndex = 8
    Me.PushButton8.Text = "Params"
    Me.PushButton8.TextOnlyEditable = False
    Me.PushButton8.ToolTipText = ""
    Me.PushButton8.TransparentColor = "#D4D0C8"
    Me.PushButton8.UserdefindPicture = Nothing
    Me.PushButton8.UseVisualStyleBackColor = True
    Me.PushButton8.Valence = 0
    '
    'PushButton9
    '
    Me.PushButton9.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton9.Code = Nothing
    Me.PushButton9.Editable = False
    Me.PushButton9.File = Nothing
    Me.PushButton9.FileFilter = Nothing
    Me.PushButton9.FitToGrid = False
    Me.PushButton9.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton9.FixLanguage = False
    Me.PushButton9.HelpKeyword = Nothing
    Me.PushButton9.HelpNamespace = ""
    Me.PushButton9.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton9.HelpString = Nothing
    Me.PushButton9.Location = New System.Drawing.Point(7, 315)
    Me.PushButton9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton9.Mark = False
    Me.PushButton9.Name = "PushButton9"
    Me.PushButton9.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton9.ReducedEditable = False
    Me.PushButton9.Report = Nothing
    Me.PushButton9.ShowHelp = False
    Me.PushButton9.Size = New System.Drawing.Size(218, 27)
    Me.PushButton9.TabIndex = 9
    Me.PushButton9.Text = "PreviewPrint"
    Me.PushButton9.TextOnlyEditable = False
    Me.PushButton9.ToolTipText = ""
    Me.PushButton9.TransparentColor = "#D4D0C8"
    Me.PushButton9.UserdefindPicture = Nothing
    Me.PushButton9.UseVisualStyleBackColor = True
    Me.PushButton9.Valence = 0
    '
    'PushButton10
    '
    Me.PushButton10.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton10.Code = Nothing
    Me.PushButton10.Editable = False
    Me.PushButton10.File = Nothing
    Me.PushButton10.FileFilter = Nothing
    Me.PushButton10.FitToGrid = False
    Me.PushButton10.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton10.FixLanguage = False
    Me.PushButton10.HelpKeyword = Nothing
    Me.PushButton10.HelpNamespace = ""
    Me.PushButton10.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton10.HelpString = Nothing
    Me.PushButton10.Location = New System.Drawing.Point(7, 348)
    Me.PushButton10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton10.Mark = False
    Me.PushButton10.Name = "PushButton10"
    Me.PushButton10.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton10.ReducedEditable = False
    Me.PushButton10.Report = Nothing
    Me.PushButton10.ShowHelp = False
    Me.PushButton10.Size = New System.Drawing.Size(218, 27)
    Me.PushButton10.TabIndex = 10
    Me.PushButton10.Text = "SearchCulture"
    Me.PushButton10.TextOnlyEditable = False
    Me.PushButton10.ToolTipText = ""
    Me.PushButton10.TransparentColor = "#D4D0C8"
    Me.PushButton10.UserdefindPicture = Nothing
    Me.PushButton10.UseVisualStyleBackColor = True
    Me.PushButton10.Valence = 0
    '
    'PushButton11
    '
    Me.PushButton11.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton11.Code = Nothing
    Me.PushButton11.Editable = False
    Me.PushButton11.File = Nothing
    Me.PushButton11.FileFilter = Nothing
    Me.PushButton11.FitToGrid = False
    Me.PushButton11.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton11.FixLanguage = False
    Me.PushButton11.HelpKeyword = Nothing
    Me.PushButton11.HelpNamespace = ""
    Me.PushButton11.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton11.HelpString = Nothing
    Me.PushButton11.Location = New System.Drawing.Point(232, 382)
    Me.PushButton11.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton11.Mark = False
    Me.PushButton11.Name = "PushButton11"
    Me.PushButton11.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton11.ReducedEditable = False
    Me.PushButton11.Report = Nothing
    Me.PushButton11.ShowHelp = False
    Me.PushButton11.Size = New System.Drawing.Size(218, 27)
    Me.PushButton11.TabIndex = 27
    Me.PushButton11.Text = "WadDoubleTesting"
    Me.PushButton11.TextOnlyEditable = False
    Me.PushButton11.ToolTipText = ""
    Me.PushButton11.TransparentColor = "#D4D0C8"
    Me.PushButton11.UserdefindPicture = Nothing
    Me.PushButton11.UseVisualStyleBackColor = True
    Me.PushButton11.Valence = 0
    '
    'PushButton12
    '
    Me.PushButton12.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton12.Code = Nothing
    Me.PushButton12.Editable = False
    Me.PushButton12.File = Nothing
    Me.PushButton12.FileFilter = Nothing
    Me.PushButton12.FitToGrid = False
    Me.PushButton12.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton12.FixLanguage = False
    Me.PushButton12.HelpKeyword = Nothing
    Me.PushButton12.HelpNamespace = ""
    Me.PushButton12.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton12.HelpString = Nothing
    Me.PushButton12.Location = New System.Drawing.Point(232, 315)
    Me.PushButton12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton12.Mark = False
    Me.PushButton12.Name = "PushButton12"
    Me.PushButton12.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton12.ReducedEditable = False
    Me.PushButton12.Report = Nothing
    Me.PushButton12.ShowHelp = False
    Me.PushButton12.Size = New System.Drawing.Size(218, 27)
    Me.PushButton12.TabIndex = 25
    Me.PushButton12.Text = "WadDkgUpdate"
    Me.PushButton12.TextOnlyEditable = False
    Me.PushButton12.ToolTipText = ""
    Me.PushButton12.TransparentColor = "#D4D0C8"
    Me.PushButton12.UserdefindPicture = Nothing
    Me.PushButton12.UseVisualStyleBackColor = True
    Me.PushButton12.Valence = 0
    '
    'PushButton13
    '
    Me.PushButton13.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton13.Code = Nothing
    Me.PushButton13.Editable = False
    Me.PushButton13.File = Nothing
    Me.PushButton13.FileFilter = Nothing
    Me.PushButton13.FitToGrid = False
    Me.PushButton13.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton13.FixLanguage = False
    Me.PushButton13.HelpKeyword = Nothing
    Me.PushButton13.HelpNamespace = ""
    Me.PushButton13.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton13.HelpString = Nothing
    Me.PushButton13.Location = New System.Drawing.Point(232, 248)
    Me.PushButton13.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton13.Mark = False
    Me.PushButton13.Name = "PushButton13"
    Me.PushButton13.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton13.ReducedEditable = False
    Me.PushButton13.Report = Nothing
    Me.PushButton13.ShowHelp = False
    Me.PushButton13.Size = New System.Drawing.Size(218, 27)
    Me.PushButton13.TabIndex = 23
    Me.PushButton13.Text = "WadChangePWDAdmin"
    Me.PushButton13.TextOnlyEditable = False
    Me.PushButton13.ToolTipText = ""
    Me.PushButton13.TransparentColor = "#D4D0C8"
    Me.PushButton13.UserdefindPicture = Nothing
    Me.PushButton13.UseVisualStyleBackColor = True
    Me.PushButton13.Valence = 0
    '
    'PushButton14
    '
    Me.PushButton14.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton14.Code = Nothing
    Me.PushButton14.Editable = False
    Me.PushButton14.File = Nothing
    Me.PushButton14.FileFilter = Nothing
    Me.PushButton14.FitToGrid = False
    Me.PushButton14.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton14.FixLanguage = False
    Me.PushButton14.HelpKeyword = Nothing
    Me.PushButton14.HelpNamespace = ""
    Me.PushButton14.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton14.HelpString = Nothing
    Me.PushButton14.Location = New System.Drawing.Point(232, 215)
    Me.PushButton14.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton14.Mark = False
    Me.PushButton14.Name = "PushButton14"
    Me.PushButton14.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton14.ReducedEditable = False
    Me.PushButton14.Report = Nothing
    Me.PushButton14.ShowHelp = False
    Me.PushButton14.Size = New System.Drawing.Size(218, 27)
    Me.PushButton14.TabIndex = 22
    Me.PushButton14.Text = "WadChangePWD"
    Me.PushButton14.TextOnlyEditable = False
    Me.PushButton14.ToolTipText = ""
    Me.PushButton14.TransparentColor = "#D4D0C8"
    Me.PushButton14.UserdefindPicture = Nothing
    Me.PushButton14.UseVisualStyleBackColor = True
    Me.PushButton14.Valence = 0
    '
    'PushButton15
    '
    Me.PushButton15.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton15.Code = Nothing
    Me.PushButton15.Editable = False
    Me.PushButton15.File = Nothing
    Me.PushButton15.FileFilter = Nothing
    Me.PushButton15.FitToGrid = False
    Me.PushButton15.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton15.FixLanguage = False
    Me.PushButton15.HelpKeyword = Nothing
    Me.PushButton15.HelpNamespace = ""
    Me.PushButton15.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton15.HelpString = Nothing
    Me.PushButton15.Location = New System.Drawing.Point(232, 181)
    Me.PushButton15.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton15.Mark = False
    Me.PushButton15.Name = "PushButton15"
    Me.PushButton15.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton15.ReducedEditable = False
    Me.PushButton15.Report = Nothing
    Me.PushButton15.ShowHelp = False
    Me.PushButton15.Size = New System.Drawing.Size(218, 27)
    Me.PushButton15.TabIndex = 21
    Me.PushButton15.Text = "WadCaseDataNorvivex"
    Me.PushButton15.TextOnlyEditable = False
    Me.PushButton15.ToolTipText = ""
    Me.PushButton15.TransparentColor = "#D4D0C8"
    Me.PushButton15.UserdefindPicture = Nothing
    Me.PushButton15.UseVisualStyleBackColor = True
    Me.PushButton15.Valence = 0
    '
    'PushButton16
    '
    Me.PushButton16.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton16.Code = Nothing
    Me.PushButton16.Editable = False
    Me.PushButton16.File = Nothing
    Me.PushButton16.FileFilter = Nothing
    Me.PushButton16.FitToGrid = False
    Me.PushButton16.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton16.FixLanguage = False
    Me.PushButton16.HelpKeyword = Nothing
    Me.PushButton16.HelpNamespace = ""
    Me.PushButton16.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton16.HelpString = Nothing
    Me.PushButton16.Location = New System.Drawing.Point(232, 148)
    Me.PushButton16.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton16.Mark = False
    Me.PushButton16.Name = "PushButton16"
    Me.PushButton16.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton16.ReducedEditable = False
    Me.PushButton16.Report = Nothing
    Me.PushButton16.ShowHelp = False
    Me.PushButton16.Size = New System.Drawing.Size(218, 27)
    Me.PushButton16.TabIndex = 20
    Me.PushButton16.Text = "WadCaseData"
    Me.PushButton16.TextOnlyEditable = False
    Me.PushButton16.ToolTipText = ""
    Me.PushButton16.TransparentColor = "#D4D0C8"
    Me.PushButton16.UserdefindPicture = Nothing
    Me.PushButton16.UseVisualStyleBackColor = True
    Me.PushButton16.Valence = 0
    '
    'PushButton17
    '
    Me.PushButton17.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton17.Code = Nothing
    Me.PushButton17.Editable = False
    Me.PushButton17.File = Nothing
    Me.PushButton17.FileFilter = Nothing
    Me.PushButton17.FitToGrid = False
    Me.PushButton17.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton17.FixLanguage = False
    Me.PushButton17.HelpKeyword = Nothing
    Me.PushButton17.HelpNamespace = ""
    Me.PushButton17.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton17.HelpString = Nothing
    Me.PushButton17.Location = New System.Drawing.Point(232, 114)
    Me.PushButton17.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton17.Mark = False
    Me.PushButton17.Name = "PushButton17"
    Me.PushButton17.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton17.ReducedEditable = False
    Me.PushButton17.Report = Nothing
    Me.PushButton17.ShowHelp = False
    Me.PushButton17.Size = New System.Drawing.Size(218, 27)
    Me.PushButton17.TabIndex = 19
    Me.PushButton17.Text = "WadBlockSelect"
    Me.PushButton17.TextOnlyEditable = False
    Me.PushButton17.ToolTipText = ""
    Me.PushButton17.TransparentColor = "#D4D0C8"
    Me.PushButton17.UserdefindPicture = Nothing
    Me.PushButton17.UseVisualStyleBackColor = True
    Me.PushButton17.Valence = 0
    '
    'PushButton18
    '
    Me.PushButton18.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton18.Code = Nothing
    Me.PushButton18.Editable = False
    Me.PushButton18.File = Nothing
    Me.PushButton18.FileFilter = Nothing
    Me.PushButton18.FitToGrid = False
    Me.PushButton18.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton18.FixLanguage = False
    Me.PushButton18.HelpKeyword = Nothing
    Me.PushButton18.HelpNamespace = ""
    Me.PushButton18.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton18.HelpString = Nothing
    Me.PushButton18.Location = New System.Drawing.Point(232, 81)
    Me.PushButton18.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton18.Mark = False
    Me.PushButton18.Name = "PushButton18"
    Me.PushButton18.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton18.ReducedEditable = False
    Me.PushButton18.Report = Nothing
    Me.PushButton18.ShowHelp = False
    Me.PushButton18.Size = New System.Drawing.Size(218, 27)
    Me.PushButton18.TabIndex = 18
    Me.PushButton18.Text = "WadBlockList"
    Me.PushButton18.TextOnlyEditable = False
    Me.PushButton18.ToolTipText = ""
    Me.PushButton18.TransparentColor = "#D4D0C8"
    Me.PushButton18.UserdefindPicture = Nothing
    Me.PushButton18.UseVisualStyleBackColor = True
    Me.PushButton18.Valence = 0
    '
    'PushButton19
    '
    Me.PushButton19.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton19.Code = Nothing
    Me.PushButton19.Editable = False
    Me.PushButton19.File = Nothing
    Me.PushButton19.FileFilter = Nothing
    Me.PushButton19.FitToGrid = False
    Me.PushButton19.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton19.FixLanguage = False
    Me.PushButton19.HelpKeyword = Nothing
    Me.PushButton19.HelpNamespace = ""
    Me.PushButton19.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton19.HelpString = Nothing
    Me.PushButton19.Location = New System.Drawing.Point(232, 47)
    Me.PushButton19.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton19.Mark = False
    Me.PushButton19.Name = "PushButton19"
    Me.PushButton19.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton19.ReducedEditable = False
    Me.PushButton19.Report = Nothing
    Me.PushButton19.ShowHelp = False
    Me.PushButton19.Size = New System.Drawing.Size(218, 27)
    Me.PushButton19.TabIndex = 17
    Me.PushButton19.Text = "WadBlock"
    Me.PushButton19.TextOnlyEditable = False
    Me.PushButton19.ToolTipText = ""
    Me.PushButton19.TransparentColor = "#D4D0C8"
    Me.PushButton19.UserdefindPicture = Nothing
    Me.PushButton19.UseVisualStyleBackColor = True
    Me.PushButton19.Valence = 0
    '
    'PushButton20
    '
    Me.PushButton20.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton20.Code = Nothing
    Me.PushButton20.Editable = False
    Me.PushButton20.File = Nothing
    Me.PushButton20.FileFilter = Nothing
    Me.PushButton20.FitToGrid = False
    Me.PushButton20.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton20.FixLanguage = False
    Me.PushButton20.HelpKeyword = Nothing
    Me.PushButton20.HelpNamespace = ""
    Me.PushButton20.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton20.HelpString = Nothing
    Me.PushButton20.Location = New System.Drawing.Point(7, 515)
    Me.PushButton20.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton20.Mark = False
    Me.PushButton20.Name = "PushButton20"
    Me.PushButton20.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton20.ReducedEditable = False
    Me.PushButton20.Report = Nothing
    Me.PushButton20.ShowHelp = False
    Me.PushButton20.Size = New System.Drawing.Size(218, 27)
    Me.PushButton20.TabIndex = 15
    Me.PushButton20.Text = "WadAdditionalQuestionsEdit"
    Me.PushButton20.TextOnlyEditable = False
    Me.PushButton20.ToolTipText = ""
    Me.PushButton20.TransparentColor = "#D4D0C8"
    Me.PushButton20.UserdefindPicture = Nothing
    Me.PushButton20.UseVisualStyleBackColor = True
    Me.PushButton20.Valence = 0
    '
    'PushButton21
    '
    Me.PushButton21.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton21.Code = Nothing
    Me.PushButton21.Editable = False
    Me.PushButton21.File = Nothing
    Me.PushButton21.FileFilter = Nothing
    Me.PushButton21.FitToGrid = False
    Me.PushButton21.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton21.FixLanguage = False
    Me.PushButton21.HelpKeyword = Nothing
    Me.PushButton21.HelpNamespace = ""
    Me.PushButton21.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton21.HelpString = Nothing
    Me.PushButton21.Location = New System.Drawing.Point(457, 515)
    Me.PushButton21.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton21.Mark = False
    Me.PushButton21.Name = "PushButton21"
    Me.PushButton21.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton21.ReducedEditable = False
    Me.PushButton21.Report = Nothing
    Me.PushButton21.ShowHelp = False
    Me.PushButton21.Size = New System.Drawing.Size(218, 27)
    Me.PushButton21.TabIndex = 46
    Me.PushButton21.Text = "WadSubstanceNew"
    Me.PushButton21.TextOnlyEditable = False
    Me.PushButton21.ToolTipText = ""
    Me.PushButton21.TransparentColor = "#D4D0C8"
    Me.PushButton21.UserdefindPicture = Nothing
    Me.PushButton21.UseVisualStyleBackColor = True
    Me.PushButton21.Valence = 0
    '
    'PushButton22
    '
    Me.PushButton22.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton22.Code = Nothing
    Me.PushButton22.Editable = False
    Me.PushButton22.File = Nothing
    Me.PushButton22.FileFilter = Nothing
    Me.PushButton22.FitToGrid = False
    Me.PushButton22.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton22.FixLanguage = False
    Me.PushButton22.HelpKeyword = Nothing
    Me.PushButton22.HelpNamespace = ""
    Me.PushButton22.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton22.HelpString = Nothing
    Me.PushButton22.Location = New System.Drawing.Point(457, 449)
    Me.PushButton22.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton22.Mark = False
    Me.PushButton22.Name = "PushButton22"
    Me.PushButton22.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton22.ReducedEditable = False
    Me.PushButton22.Report = Nothing
    Me.PushButton22.ShowHelp = False
    Me.PushButton22.Size = New System.Drawing.Size(218, 27)
    Me.PushButton22.TabIndex = 44
    Me.PushButton22.Text = "WadSelection"
    Me.PushButton22.TextOnlyEditable = False
    Me.PushButton22.ToolTipText = ""
    Me.PushButton22.TransparentColor = "#D4D0C8"
    Me.PushButton22.UserdefindPicture = Nothing
    Me.PushButton22.UseVisualStyleBackColor = True
    Me.PushButton22.Valence = 0
    '
    'PushButton23
    '
    Me.PushButton23.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton23.Code = Nothing
    Me.PushButton23.Editable = False
    Me.PushButton23.File = Nothing
    Me.PushButton23.FileFilter = Nothing
    Me.PushButton23.FitToGrid = False
    Me.PushButton23.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton23.FixLanguage = False
    Me.PushButton23.HelpKeyword = Nothing
    Me.PushButton23.HelpNamespace = ""
    Me.PushButton23.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton23.HelpString = Nothing
    Me.PushButton23.Location = New System.Drawing.Point(457, 382)
    Me.PushButton23.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton23.Mark = False
    Me.PushButton23.Name = "PushButton23"
    Me.PushButton23.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton23.ReducedEditable = False
    Me.PushButton23.Report = Nothing
    Me.PushButton23.ShowHelp = False
    Me.PushButton23.Size = New System.Drawing.Size(218, 27)
    Me.PushButton23.TabIndex = 42
    Me.PushButton23.Text = "WadReportsLists"
    Me.PushButton23.TextOnlyEditable = False
    Me.PushButton23.ToolTipText = ""
    Me.PushButton23.TransparentColor = "#D4D0C8"
    Me.PushButton23.UserdefindPicture = Nothing
    Me.PushButton23.UseVisualStyleBackColor = True
    Me.PushButton23.Valence = 0
    '
    'PushButton24
    '
    Me.PushButton24.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton24.Code = Nothing
    Me.PushButton24.Editable = False
    Me.PushButton24.File = Nothing
    Me.PushButton24.FileFilter = Nothing
    Me.PushButton24.FitToGrid = False
    Me.PushButton24.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton24.FixLanguage = False
    Me.PushButton24.HelpKeyword = Nothing
    Me.PushButton24.HelpNamespace = ""
    Me.PushButton24.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton24.HelpString = Nothing
    Me.PushButton24.Location = New System.Drawing.Point(457, 348)
    Me.PushButton24.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton24.Mark = False
    Me.PushButton24.Name = "PushButton24"
    Me.PushButton24.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton24.ReducedEditable = False
    Me.PushButton24.Report = Nothing
    Me.PushButton24.ShowHelp = False
    Me.PushButton24.Size = New System.Drawing.Size(218, 27)
    Me.PushButton24.TabIndex = 41
    Me.PushButton24.Text = "WadReports"
    Me.PushButton24.TextOnlyEditable = False
    Me.PushButton24.ToolTipText = ""
    Me.PushButton24.TransparentColor = "#D4D0C8"
    Me.PushButton24.UserdefindPicture = Nothing
    Me.PushButton24.UseVisualStyleBackColor = True
    Me.PushButton24.Valence = 0
    '
    'PushButton25
    '
    Me.PushButton25.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton25.Code = Nothing
    Me.PushButton25.Editable = False
    Me.PushButton25.File = Nothing
    Me.PushButton25.FileFilter = Nothing
    Me.PushButton25.FitToGrid = False
    Me.PushButton25.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton25.FixLanguage = False
    Me.PushButton25.HelpKeyword = Nothing
    Me.PushButton25.HelpNamespace = ""
    Me.PushButton25.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton25.HelpString = Nothing
    Me.PushButton25.Location = New System.Drawing.Point(457, 315)
    Me.PushButton25.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton25.Mark = False
    Me.PushButton25.Name = "PushButton25"
    Me.PushButton25.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton25.ReducedEditable = False
    Me.PushButton25.Report = Nothing
    Me.PushButton25.ShowHelp = False
    Me.PushButton25.Size = New System.Drawing.Size(218, 27)
    Me.PushButton25.TabIndex = 40
    Me.PushButton25.Text = "WadReactionComment"
    Me.PushButton25.TextOnlyEditable = False
    Me.PushButton25.ToolTipText = ""
    Me.PushButton25.TransparentColor = "#D4D0C8"
    Me.PushButton25.UserdefindPicture = Nothing
    Me.PushButton25.UseVisualStyleBackColor = True
    Me.PushButton25.Valence = 0
    '
    'PushButton26
    '
    Me.PushButton26.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton26.Code = Nothing
    Me.PushButton26.Editable = False
    Me.PushButton26.File = Nothing
    Me.PushButton26.FileFilter = Nothing
    Me.PushButton26.FitToGrid = False
    Me.PushButton26.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton26.FixLanguage = False
    Me.PushButton26.HelpKeyword = Nothing
    Me.PushButton26.HelpNamespace = ""
    Me.PushButton26.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton26.HelpString = Nothing
    Me.PushButton26.Location = New System.Drawing.Point(457, 282)
    Me.PushButton26.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton26.Mark = False
    Me.PushButton26.Name = "PushButton26"
    Me.PushButton26.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton26.ReducedEditable = False
    Me.PushButton26.Report = Nothing
    Me.PushButton26.ShowHelp = False
    Me.PushButton26.Size = New System.Drawing.Size(218, 27)
    Me.PushButton26.TabIndex = 39
    Me.PushButton26.Text = "WadReaction"
    Me.PushButton26.TextOnlyEditable = False
    Me.PushButton26.ToolTipText = ""
    Me.PushButton26.TransparentColor = "#D4D0C8"
    Me.PushButton26.UserdefindPicture = Nothing
    Me.PushButton26.UseVisualStyleBackColor = True
    Me.PushButton26.Valence = 0
    '
    'PushButton27
    '
    Me.PushButton27.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton27.Code = Nothing
    Me.PushButton27.Editable = False
    Me.PushButton27.File = Nothing
    Me.PushButton27.FileFilter = Nothing
    Me.PushButton27.FitToGrid = False
    Me.PushButton27.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton27.FixLanguage = False
    Me.PushButton27.HelpKeyword = Nothing
    Me.PushButton27.HelpNamespace = ""
    Me.PushButton27.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton27.HelpString = Nothing
    Me.PushButton27.Location = New System.Drawing.Point(457, 215)
    Me.PushButton27.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton27.Mark = False
    Me.PushButton27.Name = "PushButton27"
    Me.PushButton27.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton27.ReducedEditable = False
    Me.PushButton27.Report = Nothing
    Me.PushButton27.ShowHelp = False
    Me.PushButton27.Size = New System.Drawing.Size(218, 27)
    Me.PushButton27.TabIndex = 38
    Me.PushButton27.Text = "WadQm"
    Me.PushButton27.TextOnlyEditable = False
    Me.PushButton27.ToolTipText = ""
    Me.PushButton27.TransparentColor = "#D4D0C8"
    Me.PushButton27.UserdefindPicture = Nothing
    Me.PushButton27.UseVisualStyleBackColor = True
    Me.PushButton27.Valence = 0
    '
    'PushButton28
    '
    Me.PushButton28.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton28.Code = Nothing
    Me.PushButton28.Editable = False
    Me.PushButton28.File = Nothing
    Me.PushButton28.FileFilter = Nothing
    Me.PushButton28.FitToGrid = False
    Me.PushButton28.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton28.FixLanguage = False
    Me.PushButton28.HelpKeyword = Nothing
    Me.PushButton28.HelpNamespace = ""
    Me.PushButton28.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton28.HelpString = Nothing
    Me.PushButton28.Location = New System.Drawing.Point(457, 148)
    Me.PushButton28.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton28.Mark = False
    Me.PushButton28.Name = "PushButton28"
    Me.PushButton28.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton28.ReducedEditable = False
    Me.PushButton28.Report = Nothing
    Me.PushButton28.ShowHelp = False
    Me.PushButton28.Size = New System.Drawing.Size(218, 27)
    Me.PushButton28.TabIndex = 36
    Me.PushButton28.Text = "WadPatientBlock"
    Me.PushButton28.TextOnlyEditable = False
    Me.PushButton28.ToolTipText = ""
    Me.PushButton28.TransparentColor = "#D4D0C8"
    Me.PushButton28.UserdefindPicture = Nothing
    Me.PushButton28.UseVisualStyleBackColor = True
    Me.PushButton28.Valence = 0
    '
    'PushButton29
    '
    Me.PushButton29.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton29.Code = Nothing
    Me.PushButton29.Editable = False
    Me.PushButton29.File = Nothing
    Me.PushButton29.FileFilter = Nothing
    Me.PushButton29.FitToGrid = False
    Me.PushButton29.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton29.FixLanguage = False
    Me.PushButton29.HelpKeyword = Nothing
    Me.PushButton29.HelpNamespace = ""
    Me.PushButton29.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton29.HelpString = Nothing
    Me.PushButton29.Location = New System.Drawing.Point(457, 114)
    Me.PushButton29.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton29.Mark = False
    Me.PushButton29.Name = "PushButton29"
    Me.PushButton29.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton29.ReducedEditable = False
    Me.PushButton29.Report = Nothing
    Me.PushButton29.ShowHelp = False
    Me.PushButton29.Size = New System.Drawing.Size(218, 27)
    Me.PushButton29.TabIndex = 35
    Me.PushButton29.Text = "WadPatient"
    Me.PushButton29.TextOnlyEditable = False
    Me.PushButton29.ToolTipText = ""
    Me.PushButton29.TransparentColor = "#D4D0C8"
    Me.PushButton29.UserdefindPicture = Nothing
    Me.PushButton29.UseVisualStyleBackColor = True
    Me.PushButton29.Valence = 0
    '
    'PushButton30
    '
    Me.PushButton30.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton30.Code = Nothing
    Me.PushButton30.Editable = False
    Me.PushButton30.File = Nothing
    Me.PushButton30.FileFilter = Nothing
    Me.PushButton30.FitToGrid = False
    Me.PushButton30.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton30.FixLanguage = False
    Me.PushButton30.HelpKeyword = Nothing
    Me.PushButton30.HelpNamespace = ""
    Me.PushButton30.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton30.HelpString = Nothing
    Me.PushButton30.Location = New System.Drawing.Point(457, 81)
    Me.PushButton30.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton30.Mark = False
    Me.PushButton30.Name = "PushButton30"
    Me.PushButton30.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton30.ReducedEditable = False
    Me.PushButton30.Report = Nothing
    Me.PushButton30.ShowHelp = False
    Me.PushButton30.Size = New System.Drawing.Size(218, 27)
    Me.PushButton30.TabIndex = 34
    Me.PushButton30.Text = "WadOptions"
    Me.PushButton30.TextOnlyEditable = False
    Me.PushButton30.ToolTipText = ""
    Me.PushButton30.TransparentColor = "#D4D0C8"
    Me.PushButton30.UserdefindPicture = Nothing
    Me.PushButton30.UseVisualStyleBackColor = True
    Me.PushButton30.Valence = 0
    '
    'PushButton31
    '
    Me.PushButton31.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton31.Code = Nothing
    Me.PushButton31.Editable = False
    Me.PushButton31.File = Nothing
    Me.PushButton31.FileFilter = Nothing
    Me.PushButton31.FitToGrid = False
    Me.PushButton31.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton31.FixLanguage = False
    Me.PushButton31.HelpKeyword = Nothing
    Me.PushButton31.HelpNamespace = ""
    Me.PushButton31.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton31.HelpString = Nothing
    Me.PushButton31.Location = New System.Drawing.Point(682, 181)
    Me.PushButton31.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton31.Mark = False
    Me.PushButton31.Name = "PushButton31"
    Me.PushButton31.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton31.ReducedEditable = False
    Me.PushButton31.Report = Nothing
    Me.PushButton31.ShowHelp = False
    Me.PushButton31.Size = New System.Drawing.Size(218, 27)
    Me.PushButton31.TabIndex = 52
    Me.PushButton31.Text = "WadTestSubstance"
    Me.PushButton31.TextOnlyEditable = False
    Me.PushButton31.ToolTipText = ""
    Me.PushButton31.TransparentColor = "#D4D0C8"
    Me.PushButton31.UserdefindPicture = Nothing
    Me.PushButton31.UseVisualStyleBackColor = True
    Me.PushButton31.Valence = 0
    '
    'PushButton32
    '
    Me.PushButton32.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton32.Code = Nothing
    Me.PushButton32.Editable = False
    Me.PushButton32.File = Nothing
    Me.PushButton32.FileFilter = Nothing
    Me.PushButton32.FitToGrid = False
    Me.PushButton32.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton32.FixLanguage = False
    Me.PushButton32.HelpKeyword = Nothing
    Me.PushButton32.HelpNamespace = ""
    Me.PushButton32.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton32.HelpString = Nothing
    Me.PushButton32.Location = New System.Drawing.Point(682, 114)
    Me.PushButton32.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton32.Mark = False
    Me.PushButton32.Name = "PushButton32"
    Me.PushButton32.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton32.ReducedEditable = False
    Me.PushButton32.Report = Nothing
    Me.PushButton32.ShowHelp = False
    Me.PushButton32.Size = New System.Drawing.Size(218, 27)
    Me.PushButton32.TabIndex = 50
    Me.PushButton32.Text = "WadTestblockDeactivate"
    Me.PushButton32.TextOnlyEditable = False
    Me.PushButton32.ToolTipText = ""
    Me.PushButton32.TransparentColor = "#D4D0C8"
    Me.PushButton32.UserdefindPicture = Nothing
    Me.PushButton32.UseVisualStyleBackColor = True
    Me.PushButton32.Valence = 0
    '
    'PushButton33
    '
    Me.PushButton33.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton33.Code = Nothing
    Me.PushButton33.Editable = False
    Me.PushButton33.File = Nothing
    Me.PushButton33.FileFilter = Nothing
    Me.PushButton33.FitToGrid = False
    Me.PushButton33.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton33.FixLanguage = False
    Me.PushButton33.HelpKeyword = Nothing
    Me.PushButton33.HelpNamespace = ""
    Me.PushButton33.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton33.HelpString = Nothing
    Me.PushButton33.Location = New System.Drawing.Point(682, 81)
    Me.PushButton33.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton33.Mark = False
    Me.PushButton33.Name = "PushButton33"
    Me.PushButton33.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton33.ReducedEditable = False
    Me.PushButton33.Report = Nothing
    Me.PushButton33.ShowHelp = False
    Me.PushButton33.Size = New System.Drawing.Size(218, 27)
    Me.PushButton33.TabIndex = 49
    Me.PushButton33.Text = "WadTestblock"
    Me.PushButton33.TextOnlyEditable = False
    Me.PushButton33.ToolTipText = ""
    Me.PushButton33.TransparentColor = "#D4D0C8"
    Me.PushButton33.UserdefindPicture = Nothing
    Me.PushButton33.UseVisualStyleBackColor = True
    Me.PushButton33.Valence = 0
    '
    'PushButton34
    '
    Me.PushButton34.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton34.Code = Nothing
    Me.PushButton34.Editable = False
    Me.PushButton34.File = Nothing
    Me.PushButton34.FileFilter = Nothing
    Me.PushButton34.FitToGrid = False
    Me.PushButton34.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton34.FixLanguage = False
    Me.PushButton34.HelpKeyword = Nothing
    Me.PushButton34.HelpNamespace = ""
    Me.PushButton34.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton34.HelpString = Nothing
    Me.PushButton34.Location = New System.Drawing.Point(682, 14)
    Me.PushButton34.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton34.Mark = False
    Me.PushButton34.Name = "PushButton34"
    Me.PushButton34.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton34.ReducedEditable = False
    Me.PushButton34.Report = Nothing
    Me.PushButton34.ShowHelp = False
    Me.PushButton34.Size = New System.Drawing.Size(218, 27)
    Me.PushButton34.TabIndex = 47
    Me.PushButton34.Text = "WadSubstanceRelevance"
    Me.PushButton34.TextOnlyEditable = False
    Me.PushButton34.ToolTipText = ""
    Me.PushButton34.TransparentColor = "#D4D0C8"
    Me.PushButton34.UserdefindPicture = Nothing
    Me.PushButton34.UseVisualStyleBackColor = True
    Me.PushButton34.Valence = 0
    '
    'PushButton35
    '
    Me.PushButton35.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton35.Code = Nothing
    Me.PushButton35.Editable = False
    Me.PushButton35.File = Nothing
    Me.PushButton35.FileFilter = Nothing
    Me.PushButton35.FitToGrid = False
    Me.PushButton35.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton35.FixLanguage = False
    Me.PushButton35.HelpKeyword = Nothing
    Me.PushButton35.HelpNamespace = ""
    Me.PushButton35.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton35.HelpString = Nothing
    Me.PushButton35.Location = New System.Drawing.Point(232, 515)
    Me.PushButton35.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton35.Mark = False
    Me.PushButton35.Name = "PushButton35"
    Me.PushButton35.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton35.ReducedEditable = False
    Me.PushButton35.Report = Nothing
    Me.PushButton35.ShowHelp = False
    Me.PushButton35.Size = New System.Drawing.Size(218, 27)
    Me.PushButton35.TabIndex = 31
    Me.PushButton35.Text = "WadJob"
    Me.PushButton35.TextOnlyEditable = False
    Me.PushButton35.ToolTipText = ""
    Me.PushButton35.TransparentColor = "#D4D0C8"
    Me.PushButton35.UserdefindPicture = Nothing
    Me.PushButton35.UseVisualStyleBackColor = True
    Me.PushButton35.Valence = 0
    '
    'PushButton36
    '
    Me.PushButton36.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton36.Code = Nothing
    Me.PushButton36.Editable = False
    Me.PushButton36.File = Nothing
    Me.PushButton36.FileFilter = Nothing
    Me.PushButton36.FitToGrid = False
    Me.PushButton36.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton36.FixLanguage = False
    Me.PushButton36.HelpKeyword = Nothing
    Me.PushButton36.HelpNamespace = ""
    Me.PushButton36.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton36.HelpString = Nothing
    Me.PushButton36.Location = New System.Drawing.Point(232, 482)
    Me.PushButton36.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton36.Mark = False
    Me.PushButton36.Name = "PushButton36"
    Me.PushButton36.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton36.ReducedEditable = False
    Me.PushButton36.Report = Nothing
    Me.PushButton36.ShowHelp = False
    Me.PushButton36.Size = New System.Drawing.Size(218, 27)
    Me.PushButton36.TabIndex = 30
    Me.PushButton36.Text = "WadFreeText"
    Me.PushButton36.TextOnlyEditable = False
    Me.PushButton36.ToolTipText = ""
    Me.PushButton36.TransparentColor = "#D4D0C8"
    Me.PushButton36.UserdefindPicture = Nothing
    Me.PushButton36.UseVisualStyleBackColor = True
    Me.PushButton36.Valence = 0
    '
    'PushButton37
    '
    Me.PushButton37.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton37.Code = Nothing
    Me.PushButton37.Editable = False
    Me.PushButton37.File = Nothing
    Me.PushButton37.FileFilter = Nothing
    Me.PushButton37.FitToGrid = False
    Me.PushButton37.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton37.FixLanguage = False
    Me.PushButton37.HelpKeyword = Nothing
    Me.PushButton37.HelpNamespace = ""
    Me.PushButton37.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton37.HelpString = Nothing
    Me.PushButton37.Location = New System.Drawing.Point(232, 449)
    Me.PushButton37.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton37.Mark = False
    Me.PushButton37.Name = "PushButton37"
    Me.PushButton37.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton37.ReducedEditable = False
    Me.PushButton37.Report = Nothing
    Me.PushButton37.ShowHelp = False
    Me.PushButton37.Size = New System.Drawing.Size(218, 27)
    Me.PushButton37.TabIndex = 29
    Me.PushButton37.Text = "WadExport"
    Me.PushButton37.TextOnlyEditable = False
    Me.PushButton37.ToolTipText = ""
    Me.PushButton37.TransparentColor = "#D4D0C8"
    Me.PushButton37.UserdefindPicture = Nothing
    Me.PushButton37.UseVisualStyleBackColor = True
    Me.PushButton37.Valence = 0
    '
    'PushButton38
    '
    Me.PushButton38.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton38.Code = Nothing
    Me.PushButton38.Editable = False
    Me.PushButton38.File = Nothing
    Me.PushButton38.FileFilter = Nothing
    Me.PushButton38.FitToGrid = False
    Me.PushButton38.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton38.FixLanguage = False
    Me.PushButton38.HelpKeyword = Nothing
    Me.PushButton38.HelpNamespace = ""
    Me.PushButton38.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton38.HelpString = Nothing
    Me.PushButton38.Location = New System.Drawing.Point(232, 415)
    Me.PushButton38.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton38.Mark = False
    Me.PushButton38.Name = "PushButton38"
    Me.PushButton38.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton38.ReducedEditable = False
    Me.PushButton38.Report = Nothing
    Me.PushButton38.ShowHelp = False
    Me.PushButton38.Size = New System.Drawing.Size(218, 27)
    Me.PushButton38.TabIndex = 28
    Me.PushButton38.Text = "WadErrorLog"
    Me.PushButton38.TextOnlyEditable = False
    Me.PushButton38.ToolTipText = ""
    Me.PushButton38.TransparentColor = "#D4D0C8"
    Me.PushButton38.UserdefindPicture = Nothing
    Me.PushButton38.UseVisualStyleBackColor = True
    Me.PushButton38.Valence = 0
    '
    'PushButton39
    '
    Me.PushButton39.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton39.Code = Nothing
    Me.PushButton39.Editable = False
    Me.PushButton39.File = Nothing
    Me.PushButton39.FileFilter = Nothing
    Me.PushButton39.FitToGrid = False
    Me.PushButton39.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton39.FixLanguage = False
    Me.PushButton39.HelpKeyword = Nothing
    Me.PushButton39.HelpNamespace = ""
    Me.PushButton39.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton39.HelpString = Nothing
    Me.PushButton39.Location = New System.Drawing.Point(7, 47)
    Me.PushButton39.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton39.Mark = False
    Me.PushButton39.Name = "PushButton39"
    Me.PushButton39.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton39.ReducedEditable = False
    Me.PushButton39.Report = Nothing
    Me.PushButton39.ShowHelp = False
    Me.PushButton39.Size = New System.Drawing.Size(218, 27)
    Me.PushButton39.TabIndex = 1
    Me.PushButton39.Text = "CopyDatabase"
    Me.PushButton39.TextOnlyEditable = False
    Me.PushButton39.ToolTipText = ""
    Me.PushButton39.TransparentColor = "#D4D0C8"
    Me.PushButton39.UserdefindPicture = Nothing
    Me.PushButton39.UseVisualStyleBackColor = True
    Me.PushButton39.Valence = 0
    '
    'PushButton40
    '
    Me.PushButton40.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton40.Code = Nothing
    Me.PushButton40.Editable = False
    Me.PushButton40.File = Nothing
    Me.PushButton40.FileFilter = Nothing
    Me.PushButton40.FitToGrid = False
    Me.PushButton40.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton40.FixLanguage = False
    Me.PushButton40.HelpKeyword = Nothing
    Me.PushButton40.HelpNamespace = ""
    Me.PushButton40.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton40.HelpString = Nothing
    Me.PushButton40.Location = New System.Drawing.Point(7, 382)
    Me.PushButton40.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton40.Mark = False
    Me.PushButton40.Name = "PushButton40"
    Me.PushButton40.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton40.ReducedEditable = False
    Me.PushButton40.Report = Nothing
    Me.PushButton40.ShowHelp = False
    Me.PushButton40.Size = New System.Drawing.Size(218, 27)
    Me.PushButton40.TabIndex = 11
    Me.PushButton40.Text = "ServerLogin"
    Me.PushButton40.TextOnlyEditable = False
    Me.PushButton40.ToolTipText = ""
    Me.PushButton40.TransparentColor = "#D4D0C8"
    Me.PushButton40.UserdefindPicture = Nothing
    Me.PushButton40.UseVisualStyleBackColor = True
    Me.PushButton40.Valence = 0
    '
    'PushButton41
    '
    Me.PushButton41.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton41.Code = Nothing
    Me.PushButton41.Editable = False
    Me.PushButton41.File = Nothing
    Me.PushButton41.FileFilter = Nothing
    Me.PushButton41.FitToGrid = False
    Me.PushButton41.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton41.FixLanguage = False
    Me.PushButton41.HelpKeyword = Nothing
    Me.PushButton41.HelpNamespace = ""
    Me.PushButton41.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton41.HelpString = Nothing
    Me.PushButton41.Location = New System.Drawing.Point(7, 481)
    Me.PushButton41.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton41.Mark = False
    Me.PushButton41.Name = "PushButton41"
    Me.PushButton41.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton41.ReducedEditable = False
    Me.PushButton41.Report = Nothing
    Me.PushButton41.ShowHelp = False
    Me.PushButton41.Size = New System.Drawing.Size(218, 27)
    Me.PushButton41.TabIndex = 14
    Me.PushButton41.Text = "Wait"
    Me.PushButton41.TextOnlyEditable = False
    Me.PushButton41.ToolTipText = ""
    Me.PushButton41.TransparentColor = "#D4D0C8"
    Me.PushButton41.UserdefindPicture = Nothing
    Me.PushButton41.UseVisualStyleBackColor = True
    Me.PushButton41.Valence = 0
    '
    'PushButton42
    '
    Me.PushButton42.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton42.Code = Nothing
    Me.PushButton42.Editable = False
    Me.PushButton42.File = Nothing
    Me.PushButton42.FileFilter = Nothing
    Me.PushButton42.FitToGrid = False
    Me.PushButton42.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton42.FixLanguage = False
    Me.PushButton42.HelpKeyword = Nothing
    Me.PushButton42.HelpNamespace = ""
    Me.PushButton42.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton42.HelpString = Nothing
    Me.PushButton42.Location = New System.Drawing.Point(7, 448)
    Me.PushButton42.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton42.Mark = False
    Me.PushButton42.Name = "PushButton42"
    Me.PushButton42.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton42.ReducedEditable = False
    Me.PushButton42.Report = Nothing
    Me.PushButton42.ShowHelp = False
    Me.PushButton42.Size = New System.Drawing.Size(218, 27)
    Me.PushButton42.TabIndex = 13
    Me.PushButton42.Text = "Systeminfo"
    Me.PushButton42.TextOnlyEditable = False
    Me.PushButton42.ToolTipText = ""
    Me.PushButton42.TransparentColor = "#D4D0C8"
    Me.PushButton42.UserdefindPicture = Nothing
    Me.PushButton42.UseVisualStyleBackColor = True
    Me.PushButton42.Valence = 0
    '
    'PushButton43
    '
    Me.PushButton43.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton43.Code = Nothing
    Me.PushButton43.Editable = False
    Me.PushButton43.File = Nothing
    Me.PushButton43.FileFilter = Nothing
    Me.PushButton43.FitToGrid = False
    Me.PushButton43.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton43.FixLanguage = False
    Me.PushButton43.HelpKeyword = Nothing
    Me.PushButton43.HelpNamespace = ""
    Me.PushButton43.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton43.HelpString = Nothing
    Me.PushButton43.Location = New System.Drawing.Point(682, 215)
    Me.PushButton43.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton43.Mark = False
    Me.PushButton43.Name = "PushButton43"
    Me.PushButton43.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton43.ReducedEditable = False
    Me.PushButton43.Report = Nothing
    Me.PushButton43.ShowHelp = False
    Me.PushButton43.Size = New System.Drawing.Size(218, 27)
    Me.PushButton43.TabIndex = 53
    Me.PushButton43.Text = "WadTestSubstanceBlock"
    Me.PushButton43.TextOnlyEditable = False
    Me.PushButton43.ToolTipText = ""
    Me.PushButton43.TransparentColor = "#D4D0C8"
    Me.PushButton43.UserdefindPicture = Nothing
    Me.PushButton43.UseVisualStyleBackColor = True
    Me.PushButton43.Valence = 0
    '
    'PushButton44
    '
    Me.PushButton44.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton44.Code = Nothing
    Me.PushButton44.Editable = False
    Me.PushButton44.File = Nothing
    Me.PushButton44.FileFilter = Nothing
    Me.PushButton44.FitToGrid = False
    Me.PushButton44.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton44.FixLanguage = False
    Me.PushButton44.HelpKeyword = Nothing
    Me.PushButton44.HelpNamespace = ""
    Me.PushButton44.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton44.HelpString = Nothing
    Me.PushButton44.Location = New System.Drawing.Point(457, 14)
    Me.PushButton44.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton44.Mark = False
    Me.PushButton44.Name = "PushButton44"
    Me.PushButton44.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton44.ReducedEditable = False
    Me.PushButton44.Report = Nothing
    Me.PushButton44.ShowHelp = False
    Me.PushButton44.Size = New System.Drawing.Size(218, 27)
    Me.PushButton44.TabIndex = 32
    Me.PushButton44.Text = "WadJobNorvivex"
    Me.PushButton44.TextOnlyEditable = False
    Me.PushButton44.ToolTipText = ""
    Me.PushButton44.TransparentColor = "#D4D0C8"
    Me.PushButton44.UserdefindPicture = Nothing
    Me.PushButton44.UseVisualStyleBackColor = True
    Me.PushButton44.Valence = 0
    '
    'PushButton45
    '
    Me.PushButton45.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton45.Code = Nothing
    Me.PushButton45.Editable = False
    Me.PushButton45.File = Nothing
    Me.PushButton45.FileFilter = Nothing
    Me.PushButton45.FitToGrid = False
    Me.PushButton45.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton45.FixLanguage = False
    Me.PushButton45.HelpKeyword = Nothing
    Me.PushButton45.HelpNamespace = ""
    Me.PushButton45.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton45.HelpString = Nothing
    Me.PushButton45.Location = New System.Drawing.Point(7, 415)
    Me.PushButton45.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton45.Mark = False
    Me.PushButton45.Name = "PushButton45"
    Me.PushButton45.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton45.ReducedEditable = False
    Me.PushButton45.Report = Nothing
    Me.PushButton45.ShowHelp = False
    Me.PushButton45.Size = New System.Drawing.Size(218, 27)
    Me.PushButton45.TabIndex = 12
    Me.PushButton45.Text = "SmallSqlEditor"
    Me.PushButton45.TextOnlyEditable = False
    Me.PushButton45.ToolTipText = ""
    Me.PushButton45.TransparentColor = "#D4D0C8"
    Me.PushButton45.UserdefindPicture = Nothing
    Me.PushButton45.UseVisualStyleBackColor = True
    Me.PushButton45.Valence = 0
    '
    'PushButton46
    '
    Me.PushButton46.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton46.Code = Nothing
    Me.PushButton46.Editable = False
    Me.PushButton46.File = Nothing
    Me.PushButton46.FileFilter = Nothing
    Me.PushButton46.FitToGrid = False
    Me.PushButton46.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton46.FixLanguage = False
    Me.PushButton46.HelpKeyword = Nothing
    Me.PushButton46.HelpNamespace = ""
    Me.PushButton46.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton46.HelpString = Nothing
    Me.PushButton46.Location = New System.Drawing.Point(682, 315)
    Me.PushButton46.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton46.Mark = False
    Me.PushButton46.Name = "PushButton46"
    Me.PushButton46.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton46.ReducedEditable = False
    Me.PushButton46.Report = Nothing
    Me.PushButton46.ShowHelp = False
    Me.PushButton46.Size = New System.Drawing.Size(218, 27)
    Me.PushButton46.TabIndex = 56
    Me.PushButton46.Text = "WadTextViewer"
    Me.PushButton46.TextOnlyEditable = False
    Me.PushButton46.ToolTipText = ""
    Me.PushButton46.TransparentColor = "#D4D0C8"
    Me.PushButton46.UserdefindPicture = Nothing
    Me.PushButton46.UseVisualStyleBackColor = True
    Me.PushButton46.Valence = 0
    '
    'PushButton47
    '
    Me.PushButton47.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton47.Code = Nothing
    Me.PushButton47.Editable = False
    Me.PushButton47.File = Nothing
    Me.PushButton47.FileFilter = Nothing
    Me.PushButton47.FitToGrid = False
    Me.PushButton47.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton47.FixLanguage = False
    Me.PushButton47.HelpKeyword = Nothing
    Me.PushButton47.HelpNamespace = ""
    Me.PushButton47.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton47.HelpString = Nothing
    Me.PushButton47.Location = New System.Drawing.Point(457, 415)
    Me.PushButton47.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton47.Mark = False
    Me.PushButton47.Name = "PushButton47"
    Me.PushButton47.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton47.ReducedEditable = False
    Me.PushButton47.Report = Nothing
    Me.PushButton47.ShowHelp = False
    Me.PushButton47.Size = New System.Drawing.Size(218, 27)
    Me.PushButton47.TabIndex = 43
    Me.PushButton47.Text = "WadReportsName"
    Me.PushButton47.TextOnlyEditable = False
    Me.PushButton47.ToolTipText = ""
    Me.PushButton47.TransparentColor = "#D4D0C8"
    Me.PushButton47.UserdefindPicture = Nothing
    Me.PushButton47.UseVisualStyleBackColor = True
    Me.PushButton47.Valence = 0
    '
    'PushButton48
    '
    Me.PushButton48.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton48.Code = Nothing
    Me.PushButton48.Editable = False
    Me.PushButton48.File = Nothing
    Me.PushButton48.FileFilter = Nothing
    Me.PushButton48.FitToGrid = False
    Me.PushButton48.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton48.FixLanguage = False
    Me.PushButton48.HelpKeyword = Nothing
    Me.PushButton48.HelpNamespace = ""
    Me.PushButton48.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton48.HelpString = Nothing
    Me.PushButton48.Location = New System.Drawing.Point(682, 415)
    Me.PushButton48.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton48.Mark = False
    Me.PushButton48.Name = "PushButton48"
    Me.PushButton48.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton48.ReducedEditable = False
    Me.PushButton48.Report = Nothing
    Me.PushButton48.ShowHelp = False
    Me.PushButton48.Size = New System.Drawing.Size(218, 27)
    Me.PushButton48.TabIndex = 58
    Me.PushButton48.Text = "WebDownload"
    Me.PushButton48.TextOnlyEditable = False
    Me.PushButton48.ToolTipText = ""
    Me.PushButton48.TransparentColor = "#D4D0C8"
    Me.PushButton48.UserdefindPicture = Nothing
    Me.PushButton48.UseVisualStyleBackColor = True
    Me.PushButton48.Valence = 0
    '
    'PushButton49
    '
    Me.PushButton49.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton49.Code = Nothing
    Me.PushButton49.Editable = False
    Me.PushButton49.File = Nothing
    Me.PushButton49.FileFilter = Nothing
    Me.PushButton49.FitToGrid = False
    Me.PushButton49.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton49.FixLanguage = False
    Me.PushButton49.HelpKeyword = Nothing
    Me.PushButton49.HelpNamespace = ""
    Me.PushButton49.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton49.HelpString = Nothing
    Me.PushButton49.Location = New System.Drawing.Point(682, 348)
    Me.PushButton49.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton49.Mark = False
    Me.PushButton49.Name = "PushButton49"
    Me.PushButton49.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton49.ReducedEditable = False
    Me.PushButton49.Report = Nothing
    Me.PushButton49.ShowHelp = False
    Me.PushButton49.Size = New System.Drawing.Size(218, 27)
    Me.PushButton49.TabIndex = 57
    Me.PushButton49.Text = "WadTreeSelection"
    Me.PushButton49.TextOnlyEditable = False
    Me.PushButton49.ToolTipText = ""
    Me.PushButton49.TransparentColor = "#D4D0C8"
    Me.PushButton49.UserdefindPicture = Nothing
    Me.PushButton49.UseVisualStyleBackColor = True
    Me.PushButton49.Valence = 0
    '
    'PushButton50
    '
    Me.PushButton50.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton50.Code = Nothing
    Me.PushButton50.Editable = False
    Me.PushButton50.File = Nothing
    Me.PushButton50.FileFilter = Nothing
    Me.PushButton50.FitToGrid = False
    Me.PushButton50.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton50.FixLanguage = False
    Me.PushButton50.HelpKeyword = Nothing
    Me.PushButton50.HelpNamespace = ""
    Me.PushButton50.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton50.HelpString = Nothing
    Me.PushButton50.Location = New System.Drawing.Point(682, 282)
    Me.PushButton50.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton50.Mark = False
    Me.PushButton50.Name = "PushButton50"
    Me.PushButton50.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton50.ReducedEditable = False
    Me.PushButton50.Report = Nothing
    Me.PushButton50.ShowHelp = False
    Me.PushButton50.Size = New System.Drawing.Size(218, 27)
    Me.PushButton50.TabIndex = 55
    Me.PushButton50.Text = "WadTestSubstanceSelect"
    Me.PushButton50.TextOnlyEditable = False
    Me.PushButton50.ToolTipText = ""
    Me.PushButton50.TransparentColor = "#D4D0C8"
    Me.PushButton50.UserdefindPicture = Nothing
    Me.PushButton50.UseVisualStyleBackColor = True
    Me.PushButton50.Valence = 0
    '
    'PushButton51
    '
    Me.PushButton51.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton51.Code = Nothing
    Me.PushButton51.Editable = False
    Me.PushButton51.File = Nothing
    Me.PushButton51.FileFilter = Nothing
    Me.PushButton51.FitToGrid = False
    Me.PushButton51.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton51.FixLanguage = False
    Me.PushButton51.HelpKeyword = Nothing
    Me.PushButton51.HelpNamespace = ""
    Me.PushButton51.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton51.HelpString = Nothing
    Me.PushButton51.Location = New System.Drawing.Point(682, 248)
    Me.PushButton51.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton51.Mark = False
    Me.PushButton51.Name = "PushButton51"
    Me.PushButton51.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton51.ReducedEditable = False
    Me.PushButton51.Report = Nothing
    Me.PushButton51.ShowHelp = False
    Me.PushButton51.Size = New System.Drawing.Size(218, 27)
    Me.PushButton51.TabIndex = 54
    Me.PushButton51.Text = "WadTestSubstanceNew"
    Me.PushButton51.TextOnlyEditable = False
    Me.PushButton51.ToolTipText = ""
    Me.PushButton51.TransparentColor = "#D4D0C8"
    Me.PushButton51.UserdefindPicture = Nothing
    Me.PushButton51.UseVisualStyleBackColor = True
    Me.PushButton51.Valence = 0
    '
    'PushButton52
    '
    Me.PushButton52.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton52.Code = Nothing
    Me.PushButton52.Editable = False
    Me.PushButton52.File = Nothing
    Me.PushButton52.FileFilter = Nothing
    Me.PushButton52.FitToGrid = False
    Me.PushButton52.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton52.FixLanguage = False
    Me.PushButton52.HelpKeyword = Nothing
    Me.PushButton52.HelpNamespace = ""
    Me.PushButton52.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton52.HelpString = Nothing
    Me.PushButton52.Location = New System.Drawing.Point(682, 148)
    Me.PushButton52.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton52.Mark = False
    Me.PushButton52.Name = "PushButton52"
    Me.PushButton52.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton52.ReducedEditable = False
    Me.PushButton52.Report = Nothing
    Me.PushButton52.ShowHelp = False
    Me.PushButton52.Size = New System.Drawing.Size(218, 27)
    Me.PushButton52.TabIndex = 51
    Me.PushButton52.Text = "WadWadTestProtocol"
    Me.PushButton52.TextOnlyEditable = False
    Me.PushButton52.ToolTipText = ""
    Me.PushButton52.TransparentColor = "#D4D0C8"
    Me.PushButton52.UserdefindPicture = Nothing
    Me.PushButton52.UseVisualStyleBackColor = True
    Me.PushButton52.Valence = 0
    '
    'PushButton53
    '
    Me.PushButton53.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton53.Code = Nothing
    Me.PushButton53.Editable = False
    Me.PushButton53.File = Nothing
    Me.PushButton53.FileFilter = Nothing
    Me.PushButton53.FitToGrid = False
    Me.PushButton53.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton53.FixLanguage = False
    Me.PushButton53.HelpKeyword = Nothing
    Me.PushButton53.HelpNamespace = ""
    Me.PushButton53.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton53.HelpString = Nothing
    Me.PushButton53.Location = New System.Drawing.Point(232, 348)
    Me.PushButton53.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton53.Mark = False
    Me.PushButton53.Name = "PushButton53"
    Me.PushButton53.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton53.ReducedEditable = False
    Me.PushButton53.Report = Nothing
    Me.PushButton53.ShowHelp = False
    Me.PushButton53.Size = New System.Drawing.Size(218, 27)
    Me.PushButton53.TabIndex = 26
    Me.PushButton53.Text = "WadDublicatePatients"
    Me.PushButton53.TextOnlyEditable = False
    Me.PushButton53.ToolTipText = ""
    Me.PushButton53.TransparentColor = "#D4D0C8"
    Me.PushButton53.UserdefindPicture = Nothing
    Me.PushButton53.UseVisualStyleBackColor = True
    Me.PushButton53.Valence = 0
    '
    'PushButton54
    '
    Me.PushButton54.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton54.Code = Nothing
    Me.PushButton54.Editable = False
    Me.PushButton54.File = Nothing
    Me.PushButton54.FileFilter = Nothing
    Me.PushButton54.FitToGrid = False
    Me.PushButton54.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton54.FixLanguage = False
    Me.PushButton54.HelpKeyword = Nothing
    Me.PushButton54.HelpNamespace = ""
    Me.PushButton54.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton54.HelpString = Nothing
    Me.PushButton54.Location = New System.Drawing.Point(682, 516)
    Me.PushButton54.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton54.Mark = False
    Me.PushButton54.Name = "PushButton54"
    Me.PushButton54.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton54.ReducedEditable = False
    Me.PushButton54.Report = Nothing
    Me.PushButton54.ShowHelp = False
    Me.PushButton54.Size = New System.Drawing.Size(218, 27)
    Me.PushButton54.TabIndex = 61
    Me.PushButton54.Text = "WinAlldat"
    Me.PushButton54.TextOnlyEditable = False
    Me.PushButton54.ToolTipText = ""
    Me.PushButton54.TransparentColor = "#D4D0C8"
    Me.PushButton54.UserdefindPicture = Nothing
    Me.PushButton54.UseVisualStyleBackColor = True
    Me.PushButton54.Valence = 0
    '
    'PushButton55
    '
    Me.PushButton55.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton55.Code = Nothing
    Me.PushButton55.Editable = False
    Me.PushButton55.File = Nothing
    Me.PushButton55.FileFilter = Nothing
    Me.PushButton55.FitToGrid = False
    Me.PushButton55.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton55.FixLanguage = False
    Me.PushButton55.HelpKeyword = Nothing
    Me.PushButton55.HelpNamespace = ""
    Me.PushButton55.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton55.HelpString = Nothing
    Me.PushButton55.Location = New System.Drawing.Point(232, 14)
    Me.PushButton55.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton55.Mark = False
    Me.PushButton55.Name = "PushButton55"
    Me.PushButton55.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton55.ReducedEditable = False
    Me.PushButton55.Report = Nothing
    Me.PushButton55.ShowHelp = False
    Me.PushButton55.Size = New System.Drawing.Size(218, 27)
    Me.PushButton55.TabIndex = 16
    Me.PushButton55.Text = "WadAdditionalQuestionsImput"
    Me.PushButton55.TextOnlyEditable = False
    Me.PushButton55.ToolTipText = ""
    Me.PushButton55.TransparentColor = "#D4D0C8"
    Me.PushButton55.UserdefindPicture = Nothing
    Me.PushButton55.UseVisualStyleBackColor = True
    Me.PushButton55.Valence = 0
    '
    'PushButton56
    '
    Me.PushButton56.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton56.Code = Nothing
    Me.PushButton56.Editable = False
    Me.PushButton56.File = Nothing
    Me.PushButton56.FileFilter = Nothing
    Me.PushButton56.FitToGrid = False
    Me.PushButton56.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton56.FixLanguage = False
    Me.PushButton56.HelpKeyword = Nothing
    Me.PushButton56.HelpNamespace = ""
    Me.PushButton56.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton56.HelpString = Nothing
    Me.PushButton56.Location = New System.Drawing.Point(232, 282)
    Me.PushButton56.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton56.Mark = False
    Me.PushButton56.Name = "PushButton56"
    Me.PushButton56.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton56.ReducedEditable = False
    Me.PushButton56.Report = Nothing
    Me.PushButton56.ShowHelp = False
    Me.PushButton56.Size = New System.Drawing.Size(218, 27)
    Me.PushButton56.TabIndex = 24
    Me.PushButton56.Text = "WadDBTest"
    Me.PushButton56.TextOnlyEditable = False
    Me.PushButton56.ToolTipText = ""
    Me.PushButton56.TransparentColor = "#D4D0C8"
    Me.PushButton56.UserdefindPicture = Nothing
    Me.PushButton56.UseVisualStyleBackColor = True
    Me.PushButton56.Valence = 0
    '
    'PushButton57
    '
    Me.PushButton57.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton57.Code = Nothing
    Me.PushButton57.Editable = False
    Me.PushButton57.File = Nothing
    Me.PushButton57.FileFilter = Nothing
    Me.PushButton57.FitToGrid = False
    Me.PushButton57.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton57.FixLanguage = False
    Me.PushButton57.HelpKeyword = Nothing
    Me.PushButton57.HelpNamespace = ""
    Me.PushButton57.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton57.HelpString = Nothing
    Me.PushButton57.Location = New System.Drawing.Point(682, 47)
    Me.PushButton57.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton57.Mark = False
    Me.PushButton57.Name = "PushButton57"
    Me.PushButton57.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton57.ReducedEditable = False
    Me.PushButton57.Report = Nothing
    Me.PushButton57.ShowHelp = False
    Me.PushButton57.Size = New System.Drawing.Size(218, 27)
    Me.PushButton57.TabIndex = 48
    Me.PushButton57.Text = "WadTelemetry"
    Me.PushButton57.TextOnlyEditable = False
    Me.PushButton57.ToolTipText = ""
    Me.PushButton57.TransparentColor = "#D4D0C8"
    Me.PushButton57.UserdefindPicture = Nothing
    Me.PushButton57.UseVisualStyleBackColor = True
    Me.PushButton57.Valence = 0
    '
    'pbAll
    '
    Me.pbAll.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.pbAll.Code = Nothing
    Me.pbAll.Editable = False
    Me.pbAll.File = Nothing
    Me.pbAll.FileFilter = Nothing
    Me.pbAll.FitToGrid = False
    Me.pbAll.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.pbAll.FixLanguage = False
    Me.pbAll.HelpKeyword = Nothing
    Me.pbAll.HelpNamespace = ""
    Me.pbAll.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.pbAll.HelpString = Nothing
    Me.pbAll.Location = New System.Drawing.Point(676, 18)
    Me.pbAll.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.pbAll.Mark = False
    Me.pbAll.Name = "pbAll"
    Me.pbAll.Picture = Controls1.PushButton.ePicture.None
    Me.pbAll.ReducedEditable = False
    Me.pbAll.Report = Nothing
    Me.pbAll.ShowHelp = False
    Me.pbAll.Size = New System.Drawing.Size(218, 27)
    Me.pbAll.TabIndex = 3
    Me.pbAll.Text = "Alle"
    Me.pbAll.TextOnlyEditable = False
    Me.pbAll.ToolTipText = ""
    Me.pbAll.TransparentColor = "#D4D0C8"
    Me.pbAll.UserdefindPicture = Nothing
    Me.pbAll.UseVisualStyleBackColor = False
    Me.pbAll.Valence = 0
    '
    'PushButton59
    '
    Me.PushButton59.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton59.Code = Nothing
    Me.PushButton59.Editable = False
    Me.PushButton59.File = Nothing
    Me.PushButton59.FileFilter = Nothing
    Me.PushButton59.FitToGrid = False
    Me.PushButton59.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton59.FixLanguage = False
    Me.PushButton59.HelpKeyword = Nothing
    Me.PushButton59.HelpNamespace = ""
    Me.PushButton59.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton59.HelpString = Nothing
    Me.PushButton59.Location = New System.Drawing.Point(682, 482)
    Me.PushButton59.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton59.Mark = False
    Me.PushButton59.Name = "PushButton59"
    Me.PushButton59.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton59.ReducedEditable = False
    Me.PushButton59.Report = Nothing
    Me.PushButton59.ShowHelp = False
    Me.PushButton59.Size = New System.Drawing.Size(218, 27)
    Me.PushButton59.TabIndex = 60
    Me.PushButton59.Text = "TextSelection"
    Me.PushButton59.TextOnlyEditable = False
    Me.PushButton59.ToolTipText = ""
    Me.PushButton59.TransparentColor = "#D4D0C8"
    Me.PushButton59.UserdefindPicture = Nothing
    Me.PushButton59.UseVisualStyleBackColor = True
    Me.PushButton59.Valence = 0
    '
    'PushButton60
    '
    Me.PushButton60.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton60.Code = Nothing
    Me.PushButton60.Editable = False
    Me.PushButton60.File = Nothing
    Me.PushButton60.FileFilter = Nothing
    Me.PushButton60.FitToGrid = False
    Me.PushButton60.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton60.FixLanguage = False
    Me.PushButton60.HelpKeyword = Nothing
    Me.PushButton60.HelpNamespace = ""
    Me.PushButton60.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton60.HelpString = Nothing
    Me.PushButton60.Location = New System.Drawing.Point(682, 449)
    Me.PushButton60.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton60.Mark = False
    Me.PushButton60.Name = "PushButton60"
    Me.PushButton60.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton60.ReducedEditable = False
    Me.PushButton60.Report = Nothing
    Me.PushButton60.ShowHelp = False
    Me.PushButton60.Size = New System.Drawing.Size(218, 27)
    Me.PushButton60.TabIndex = 59
    Me.PushButton60.Text = "ImportExportMapping"
    Me.PushButton60.TextOnlyEditable = False
    Me.PushButton60.ToolTipText = ""
    Me.PushButton60.TransparentColor = "#D4D0C8"
    Me.PushButton60.UserdefindPicture = Nothing
    Me.PushButton60.UseVisualStyleBackColor = True
    Me.PushButton60.Valence = 0
    '
    'frLanguage
    '
    Me.frLanguage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.frLanguage.Controls.Add(Me.rbTextPosition)
    Me.frLanguage.Controls.Add(Me.rbText)
    Me.frLanguage.Controls.Add(Me.rbDefault)
    Me.frLanguage.Controls.Add(Me.pbAll)
    Me.frLanguage.Editable = False
    Me.frLanguage.FitToGrid = False
    Me.frLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frLanguage.FixLanguage = False
    Me.frLanguage.Glass = False
    Me.frLanguage.Location = New System.Drawing.Point(7, 548)
    Me.frLanguage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.frLanguage.Mark = False
    Me.frLanguage.Name = "frLanguage"
    Me.frLanguage.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.frLanguage.ReducedEditable = False
    Me.frLanguage.Root = False
    Me.frLanguage.Size = New System.Drawing.Size(904, 55)
    Me.frLanguage.TabIndex = 62
    Me.frLanguage.TabStop = False
    Me.frLanguage.TextOnlyEditable = False
    Me.frLanguage.TranslateDeleteQuestion = ""
    '
    'rbTextPosition
    '
    Me.rbTextPosition.AutoSize = True
    Me.rbTextPosition.Code = Nothing
    Me.rbTextPosition.Editable = False
    Me.rbTextPosition.FitToGrid = False
    Me.rbTextPosition.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.rbTextPosition.FixLanguage = False
    Me.rbTextPosition.Glass = False
    Me.rbTextPosition.GroupName = Nothing
    Me.rbTextPosition.HelpKeyword = Nothing
    Me.rbTextPosition.HelpNamespace = Nothing
    Me.rbTextPosition.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.rbTextPosition.HelpString = Nothing
    Me.rbTextPosition.Location = New System.Drawing.Point(210, 22)
    Me.rbTextPosition.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.rbTextPosition.Mark = False
    Me.rbTextPosition.Name = "rbTextPosition"
    Me.rbTextPosition.OldName = ""
    Me.rbTextPosition.ReducedEditable = False
    Me.rbTextPosition.ShowHelp = False
    Me.rbTextPosition.Size = New System.Drawing.Size(116, 19)
    Me.rbTextPosition.TabIndex = 2
    Me.rbTextPosition.Text = "Text und Position"
    Me.rbTextPosition.TextOnlyEditable = False
    Me.rbTextPosition.ToolTipText = ""
    Me.rbTextPosition.UseVisualStyleBackColor = True
    Me.rbTextPosition.Valence = 0
    '
    'rbText
    '
    Me.rbText.AutoSize = True
    Me.rbText.Code = Nothing
    Me.rbText.Editable = False
    Me.rbText.FitToGrid = False
    Me.rbText.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.rbText.FixLanguage = False
    Me.rbText.Glass = False
    Me.rbText.GroupName = Nothing
    Me.rbText.HelpKeyword = Nothing
    Me.rbText.HelpNamespace = Nothing
    Me.rbText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.rbText.HelpString = Nothing
    Me.rbText.Location = New System.Drawing.Point(120, 22)
    Me.rbText.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.rbText.Mark = False
    Me.rbText.Name = "rbText"
    Me.rbText.OldName = ""
    Me.rbText.ReducedEditable = False
    Me.rbText.ShowHelp = False
    Me.rbText.Size = New System.Drawing.Size(46, 19)
    Me.rbText.TabIndex = 1
    Me.rbText.Text = "Text"
    Me.rbText.TextOnlyEditable = False
    Me.rbText.ToolTipText = ""
    Me.rbText.UseVisualStyleBackColor = True
    Me.rbText.Valence = 0
    '
    'rbDefault
    '
    Me.rbDefault.AutoSize = True
    Me.rbDefault.Checked = True
    Me.rbDefault.Code = Nothing
    Me.rbDefault.Editable = False
    Me.rbDefault.FitToGrid = False
    Me.rbDefault.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.rbDefault.FixLanguage = False
    Me.rbDefault.Glass = False
    Me.rbDefault.GroupName = Nothing
    Me.rbDefault.HelpKeyword = Nothing
    Me.rbDefault.HelpNamespace = Nothing
    Me.rbDefault.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.rbDefault.HelpString = Nothing
    Me.rbDefault.Location = New System.Drawing.Point(9, 22)
    Me.rbDefault.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.rbDefault.Mark = False
    Me.rbDefault.Name = "rbDefault"
    Me.rbDefault.OldName = ""
    Me.rbDefault.ReducedEditable = False
    Me.rbDefault.ShowHelp = False
    Me.rbDefault.Size = New System.Drawing.Size(63, 19)
    Me.rbDefault.TabIndex = 0
    Me.rbDefault.TabStop = True
    Me.rbDefault.Text = "Default"
    Me.rbDefault.TextOnlyEditable = False
    Me.rbDefault.ToolTipText = ""
    Me.rbDefault.UseVisualStyleBackColor = True
    Me.rbDefault.Valence = 0
    '
    'PushButton58
    '
    Me.PushButton58.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton58.Code = Nothing
    Me.PushButton58.Editable = False
    Me.PushButton58.File = Nothing
    Me.PushButton58.FileFilter = Nothing
    Me.PushButton58.FitToGrid = False
    Me.PushButton58.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton58.FixLanguage = False
    Me.PushButton58.HelpKeyword = Nothing
    Me.PushButton58.HelpNamespace = ""
    Me.PushButton58.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton58.HelpString = Nothing
    Me.PushButton58.Location = New System.Drawing.Point(457, 47)
    Me.PushButton58.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton58.Mark = False
    Me.PushButton58.Name = "PushButton58"
    Me.PushButton58.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton58.ReducedEditable = False
    Me.PushButton58.Report = Nothing
    Me.PushButton58.ShowHelp = False
    Me.PushButton58.Size = New System.Drawing.Size(218, 27)
    Me.PushButton58.TabIndex = 33
    Me.PushButton58.Text = "WadKisCaseId"
    Me.PushButton58.TextOnlyEditable = False
    Me.PushButton58.ToolTipText = ""
    Me.PushButton58.TransparentColor = "#D4D0C8"
    Me.PushButton58.UserdefindPicture = Nothing
    Me.PushButton58.UseVisualStyleBackColor = True
    Me.PushButton58.Valence = 0
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbLanguage, Me.lbZoom, Me.lbWindowsZoom})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 611)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
    Me.StatusStrip1.Size = New System.Drawing.Size(916, 22)
    Me.StatusStrip1.TabIndex = 63
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'lbLanguage
    '
    Me.lbLanguage.Name = "lbLanguage"
    Me.lbLanguage.Size = New System.Drawing.Size(98, 17)
    Me.lbLanguage.Text = "Aktuelle Sprache:"
    '
    'lbZoom
    '
    Me.lbZoom.Name = "lbZoom"
    Me.lbZoom.Size = New System.Drawing.Size(92, 17)
    Me.lbZoom.Text = "Aktueller Zoom:"
    '
    'lbWindowsZoom
    '
    Me.lbWindowsZoom.Name = "lbWindowsZoom"
    Me.lbWindowsZoom.Size = New System.Drawing.Size(94, 17)
    Me.lbWindowsZoom.Text = "Windows Zoom:"
    '
    'PushButton61
    '
    Me.PushButton61.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton61.Code = Nothing
    Me.PushButton61.Editable = False
    Me.PushButton61.File = Nothing
    Me.PushButton61.FileFilter = Nothing
    Me.PushButton61.FitToGrid = False
    Me.PushButton61.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton61.FixLanguage = False
    Me.PushButton61.HelpKeyword = Nothing
    Me.PushButton61.HelpNamespace = ""
    Me.PushButton61.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton61.HelpString = Nothing
    Me.PushButton61.Location = New System.Drawing.Point(457, 181)
    Me.PushButton61.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton61.Mark = False
    Me.PushButton61.Name = "PushButton61"
    Me.PushButton61.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton61.ReducedEditable = False
    Me.PushButton61.Report = Nothing
    Me.PushButton61.ShowHelp = False
    Me.PushButton61.Size = New System.Drawing.Size(218, 27)
    Me.PushButton61.TabIndex = 37
    Me.PushButton61.Text = "WadPseudonymization"
    Me.PushButton61.TextOnlyEditable = False
    Me.PushButton61.ToolTipText = ""
    Me.PushButton61.TransparentColor = "#D4D0C8"
    Me.PushButton61.UserdefindPicture = Nothing
    Me.PushButton61.UseVisualStyleBackColor = True
    Me.PushButton61.Valence = 0
    '
    'PushButton62
    '
    Me.PushButton62.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton62.Code = Nothing
    Me.PushButton62.Editable = False
    Me.PushButton62.File = Nothing
    Me.PushButton62.FileFilter = Nothing
    Me.PushButton62.FitToGrid = False
    Me.PushButton62.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton62.FixLanguage = False
    Me.PushButton62.HelpKeyword = Nothing
    Me.PushButton62.HelpNamespace = ""
    Me.PushButton62.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton62.HelpString = Nothing
    Me.PushButton62.Location = New System.Drawing.Point(457, 482)
    Me.PushButton62.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton62.Mark = False
    Me.PushButton62.Name = "PushButton62"
    Me.PushButton62.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton62.ReducedEditable = False
    Me.PushButton62.Report = Nothing
    Me.PushButton62.ShowHelp = False
    Me.PushButton62.Size = New System.Drawing.Size(218, 27)
    Me.PushButton62.TabIndex = 45
    Me.PushButton62.Text = "WadStatistic"
    Me.PushButton62.TextOnlyEditable = False
    Me.PushButton62.ToolTipText = ""
    Me.PushButton62.TransparentColor = "#D4D0C8"
    Me.PushButton62.UserdefindPicture = Nothing
    Me.PushButton62.UseVisualStyleBackColor = True
    Me.PushButton62.Valence = 0
    '
    'PushButton63
    '
    Me.PushButton63.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton63.Code = Nothing
    Me.PushButton63.Editable = False
    Me.PushButton63.File = Nothing
    Me.PushButton63.FileFilter = Nothing
    Me.PushButton63.FitToGrid = False
    Me.PushButton63.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton63.FixLanguage = False
    Me.PushButton63.HelpKeyword = Nothing
    Me.PushButton63.HelpNamespace = ""
    Me.PushButton63.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton63.HelpString = Nothing
    Me.PushButton63.Location = New System.Drawing.Point(682, 382)
    Me.PushButton63.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton63.Mark = False
    Me.PushButton63.Name = "PushButton63"
    Me.PushButton63.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton63.ReducedEditable = False
    Me.PushButton63.Report = Nothing
    Me.PushButton63.ShowHelp = False
    Me.PushButton63.Size = New System.Drawing.Size(218, 27)
    Me.PushButton63.TabIndex = 63
    Me.PushButton63.Text = "WadUserPermission"
    Me.PushButton63.TextOnlyEditable = False
    Me.PushButton63.ToolTipText = ""
    Me.PushButton63.TransparentColor = "#D4D0C8"
    Me.PushButton63.UserdefindPicture = Nothing
    Me.PushButton63.UseVisualStyleBackColor = True
    Me.PushButton63.Valence = 0
    '
    'PushButton64
    '
    Me.PushButton64.ButtonType = Controls1.PushButton.eButtonType.Form
    Me.PushButton64.Code = Nothing
    Me.PushButton64.Editable = False
    Me.PushButton64.File = Nothing
    Me.PushButton64.FileFilter = Nothing
    Me.PushButton64.FitToGrid = False
    Me.PushButton64.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.PushButton64.FixLanguage = False
    Me.PushButton64.HelpKeyword = Nothing
    Me.PushButton64.HelpNamespace = ""
    Me.PushButton64.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.PushButton64.HelpString = Nothing
    Me.PushButton64.Location = New System.Drawing.Point(457, 248)
    Me.PushButton64.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.PushButton64.Mark = False
    Me.PushButton64.Name = "PushButton64"
    Me.PushButton64.Picture = Controls1.PushButton.ePicture.None
    Me.PushButton64.ReducedEditable = False
    Me.PushButton64.Report = Nothing
    Me.PushButton64.ShowHelp = False
    Me.PushButton64.Size = New System.Drawing.Size(218, 27)
    Me.PushButton64.TabIndex = 64
    Me.PushButton64.Text = "WadQmCase"
    Me.PushButton64.TextOnlyEditable = False
    Me.PushButton64.ToolTipText = ""
    Me.PushButton64.TransparentColor = "#D4D0C8"
    Me.PushButton64.UserdefindPicture = Nothing
    Me.PushButton64.UseVisualStyleBackColor = True
    Me.PushButton64.Valence = 0
    '
    'WadBaseLanguage
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(916, 633)
    Me.Controls.Add(Me.PushButton64)
    Me.Controls.Add(Me.PushButton63)
    Me.Controls.Add(Me.PushButton62)
    Me.Controls.Add(Me.PushButton61)
    Me.Controls.Add(Me.StatusStrip1)
    Me.Controls.Add(Me.PushButton58)
    Me.Controls.Add(Me.frLanguage)
    Me.Controls.Add(Me.PushButton59)
    Me.Controls.Add(Me.PushButton60)
    Me.Controls.Add(Me.PushButton52)
    Me.Controls.Add(Me.PushButton53)
    Me.Controls.Add(Me.PushButton54)
    Me.Controls.Add(Me.PushButton55)
    Me.Controls.Add(Me.PushButton56)
    Me.Controls.Add(Me.PushButton57)
    Me.Controls.Add(Me.PushButton46)
    Me.Controls.Add(Me.PushButton47)
    Me.Controls.Add(Me.PushButton48)
    Me.Controls.Add(Me.PushButton49)
    Me.Controls.Add(Me.PushButton50)
    Me.Controls.Add(Me.PushButton51)
    Me.Controls.Add(Me.PushButton43)
    Me.Controls.Add(Me.PushButton44)
    Me.Controls.Add(Me.PushButton45)
    Me.Controls.Add(Me.PushButton31)
    Me.Controls.Add(Me.PushButton32)
    Me.Controls.Add(Me.PushButton33)
    Me.Controls.Add(Me.PushButton34)
    Me.Controls.Add(Me.PushButton35)
    Me.Controls.Add(Me.PushButton36)
    Me.Controls.Add(Me.PushButton37)
    Me.Controls.Add(Me.PushButton38)
    Me.Controls.Add(Me.PushButton39)
    Me.Controls.Add(Me.PushButton40)
    Me.Controls.Add(Me.PushButton41)
    Me.Controls.Add(Me.PushButton42)
    Me.Controls.Add(Me.PushButton21)
    Me.Controls.Add(Me.PushButton22)
    Me.Controls.Add(Me.PushButton23)
    Me.Controls.Add(Me.PushButton24)
    Me.Controls.Add(Me.PushButton25)
    Me.Controls.Add(Me.PushButton26)
    Me.Controls.Add(Me.PushButton27)
    Me.Controls.Add(Me.PushButton28)
    Me.Controls.Add(Me.PushButton29)
    Me.Controls.Add(Me.PushButton30)
    Me.Controls.Add(Me.PushButton11)
    Me.Controls.Add(Me.PushButton12)
    Me.Controls.Add(Me.PushButton13)
    Me.Controls.Add(Me.PushButton14)
    Me.Controls.Add(Me.PushButton15)
    Me.Controls.Add(Me.PushButton16)
    Me.Controls.Add(Me.PushButton17)
    Me.Controls.Add(Me.PushButton18)
    Me.Controls.Add(Me.PushButton19)
    Me.Controls.Add(Me.PushButton20)
    Me.Controls.Add(Me.PushButton10)
    Me.Controls.Add(Me.PushButton9)
    Me.Controls.Add(Me.PushButton8)
    Me.Controls.Add(Me.PushButton7)
    Me.Controls.Add(Me.PushButton6)
    Me.Controls.Add(Me.PushButton5)
    Me.Controls.Add(Me.PushButton4)
    Me.Controls.Add(Me.PushButton3)
    Me.Controls.Add(Me.PushButton2)
    Me.Controls.Add(Me.PushButton1)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.Name = "WadBaseLanguage"
    Me.Text = "Sprachdatenbank füllen"
    Me.frLanguage.ResumeLayout(False)
    Me.frLanguage.PerformLayout()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
