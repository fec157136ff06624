<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadDocumentationNorvivex
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadDocumentationNorvivex))
        Me.tlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.paTopLeft = New System.Windows.Forms.Panel()
        Me.nudSymptoms = New Controls1.NumericUpDown()
        Me.coDiag2 = New Controls1.ComboBox()
        Me.coDiag1 = New Controls1.ComboBox()
        Me.lbLoc22 = New Controls1.Label()
        Me.lbDiag2 = New Controls1.Label()
        Me.lbLoc21 = New Controls1.Label()
        Me.lbDiag1 = New Controls1.Label()
        Me.lbSite = New Controls1.Label()
        Me.lbSymptoms = New Controls1.Label()
        Me.pbLoc22 = New Controls1.PushButton()
        Me.pbLoc21 = New Controls1.PushButton()
        Me.pbSite = New Controls1.PushButton()
        Me.coLoc22Text = New Controls1.ComboBox()
        Me.coDiag2Text = New Controls1.ComboBox()
        Me.coLoc21Text = New Controls1.ComboBox()
        Me.coDiag1Text = New Controls1.ComboBox()
        Me.coSite = New Controls1.ComboBox()
        Me.paTopRight = New System.Windows.Forms.Panel()
        Me.lbLoc32 = New Controls1.Label()
        Me.lbLoc12 = New Controls1.Label()
        Me.lbLoc31 = New Controls1.Label()
        Me.lbLoc11 = New Controls1.Label()
        Me.lbSpread = New Controls1.Label()
        Me.lbPattern = New Controls1.Label()
        Me.pbLoc32 = New Controls1.PushButton()
        Me.pbLoc12 = New Controls1.PushButton()
        Me.pbLoc31 = New Controls1.PushButton()
        Me.pbLoc11 = New Controls1.PushButton()
        Me.coLoc32Text = New Controls1.ComboBox()
        Me.coLoc12Text = New Controls1.ComboBox()
        Me.coLoc31Text = New Controls1.ComboBox()
        Me.coLoc11Text = New Controls1.ComboBox()
        Me.coSpread = New Controls1.ComboBox()
        Me.coPattern = New Controls1.ComboBox()
        Me.lbDiagOther = New Controls1.Label()
        Me.dfDiagOther = New Controls1.RichTextBoxPrintCtrl()
        Me.tlpBottom = New System.Windows.Forms.TableLayoutPanel()
        Me.paBottomLeft = New System.Windows.Forms.Panel()
        Me.coLeisure1 = New Controls1.ComboBox()
        Me.lbLeisure3 = New Controls1.Label()
        Me.lbLeisure2 = New Controls1.Label()
        Me.lbLeisure1 = New Controls1.Label()
        Me.coLeisure3 = New Controls1.ComboBox()
        Me.coLeisure2 = New Controls1.ComboBox()
        Me.paBottomRight = New System.Windows.Forms.Panel()
        Me.lbContactId3 = New Controls1.Label()
        Me.lbContactId2 = New Controls1.Label()
        Me.lbContactId1 = New Controls1.Label()
        Me.coContactId3 = New Controls1.ComboBox()
        Me.coContactId2 = New Controls1.ComboBox()
        Me.coContactId1 = New Controls1.ComboBox()
        Me.tlpMiddle = New System.Windows.Forms.TableLayoutPanel()
        Me.paLeft = New System.Windows.Forms.Panel()
        Me.coOccFactors = New Controls1.ComboBox()
        Me.lbOccFactors = New Controls1.Label()
        Me.paCenter = New System.Windows.Forms.Panel()
        Me.coEndoFactors = New Controls1.ComboBox()
        Me.lbEndoFactors = New Controls1.Label()
        Me.paRight = New System.Windows.Forms.Panel()
        Me.coExoFactors = New Controls1.ComboBox()
        Me.lbExoFactors = New Controls1.Label()
        Me.tlpTop.SuspendLayout()
        Me.paTopLeft.SuspendLayout()
        CType(Me.nudSymptoms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.paTopRight.SuspendLayout()
        Me.tlpBottom.SuspendLayout()
        Me.paBottomLeft.SuspendLayout()
        Me.paBottomRight.SuspendLayout()
        Me.tlpMiddle.SuspendLayout()
        Me.paLeft.SuspendLayout()
        Me.paCenter.SuspendLayout()
        Me.paRight.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpTop
        '
        Me.tlpTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpTop.ColumnCount = 2
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTop.Controls.Add(Me.paTopLeft, 0, 0)
        Me.tlpTop.Controls.Add(Me.paTopRight, 1, 0)
        Me.tlpTop.Location = New System.Drawing.Point(8, 8)
        Me.tlpTop.Name = "tlpTop"
        Me.tlpTop.RowCount = 1
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTop.Size = New System.Drawing.Size(738, 179)
        Me.tlpTop.TabIndex = 1
        '
        'paTopLeft
        '
        Me.paTopLeft.Controls.Add(Me.nudSymptoms)
        Me.paTopLeft.Controls.Add(Me.coDiag2)
        Me.paTopLeft.Controls.Add(Me.coDiag1)
        Me.paTopLeft.Controls.Add(Me.lbLoc22)
        Me.paTopLeft.Controls.Add(Me.lbDiag2)
        Me.paTopLeft.Controls.Add(Me.lbLoc21)
        Me.paTopLeft.Controls.Add(Me.lbDiag1)
        Me.paTopLeft.Controls.Add(Me.lbSite)
        Me.paTopLeft.Controls.Add(Me.lbSymptoms)
        Me.paTopLeft.Controls.Add(Me.pbLoc22)
        Me.paTopLeft.Controls.Add(Me.pbLoc21)
        Me.paTopLeft.Controls.Add(Me.pbSite)
        Me.paTopLeft.Controls.Add(Me.coLoc22Text)
        Me.paTopLeft.Controls.Add(Me.coDiag2Text)
        Me.paTopLeft.Controls.Add(Me.coLoc21Text)
        Me.paTopLeft.Controls.Add(Me.coDiag1Text)
        Me.paTopLeft.Controls.Add(Me.coSite)
        Me.paTopLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paTopLeft.Location = New System.Drawing.Point(3, 3)
        Me.paTopLeft.Name = "paTopLeft"
        Me.paTopLeft.Size = New System.Drawing.Size(363, 173)
        Me.paTopLeft.TabIndex = 0
        '
        'nudSymptoms
        '
        Me.nudSymptoms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSymptoms.FixLanguage = False
        Me.nudSymptoms.HelpKeyword = Nothing
        Me.nudSymptoms.HelpNamespace = Nothing
        Me.nudSymptoms.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nudSymptoms.HelpString = Nothing
        Me.nudSymptoms.LanguageBox = False
        Me.nudSymptoms.Location = New System.Drawing.Point(164, 7)
        Me.nudSymptoms.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nudSymptoms.Name = "nudSymptoms"
        Me.nudSymptoms.ShowHelp = False
        Me.nudSymptoms.Size = New System.Drawing.Size(162, 20)
        Me.nudSymptoms.TabIndex = 1
        Me.nudSymptoms.ToolTipText = ""
        '
        'coDiag2
        '
        Me.coDiag2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coDiag2.AutoCompleteInList = True
        Me.coDiag2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDiag2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDiag2.FixLanguage = False
        Me.coDiag2.FormattingEnabled = True
        Me.coDiag2.HelpKeyword = Nothing
        Me.coDiag2.HelpNamespace = Nothing
        Me.coDiag2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDiag2.HelpString = Nothing
        Me.coDiag2.LanguageBox = False
        Me.coDiag2.Location = New System.Drawing.Point(293, 116)
        Me.coDiag2.Name = "coDiag2"
        Me.coDiag2.ShowHelp = False
        Me.coDiag2.Size = New System.Drawing.Size(63, 21)
        Me.coDiag2.TabIndex = 13
        Me.coDiag2.ToolTipText = ""
        '
        'coDiag1
        '
        Me.coDiag1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coDiag1.AutoCompleteInList = True
        Me.coDiag1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDiag1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDiag1.FixLanguage = False
        Me.coDiag1.FormattingEnabled = True
        Me.coDiag1.HelpKeyword = Nothing
        Me.coDiag1.HelpNamespace = Nothing
        Me.coDiag1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDiag1.HelpString = Nothing
        Me.coDiag1.LanguageBox = False
        Me.coDiag1.Location = New System.Drawing.Point(293, 61)
        Me.coDiag1.Name = "coDiag1"
        Me.coDiag1.ShowHelp = False
        Me.coDiag1.Size = New System.Drawing.Size(63, 21)
        Me.coDiag1.TabIndex = 7
        Me.coDiag1.ToolTipText = ""
        '
        'lbLoc22
        '
        Me.lbLoc22.AutoEllipsis = True
        Me.lbLoc22.FixLanguage = False
        Me.lbLoc22.Glass = False
        Me.lbLoc22.HelpKeyword = Nothing
        Me.lbLoc22.HelpNamespace = Nothing
        Me.lbLoc22.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc22.HelpString = Nothing
        Me.lbLoc22.Location = New System.Drawing.Point(11, 146)
        Me.lbLoc22.Name = "lbLoc22"
        Me.lbLoc22.ShowHelp = False
        Me.lbLoc22.Size = New System.Drawing.Size(147, 16)
        Me.lbLoc22.TabIndex = 14
        Me.lbLoc22.Text = "Lokalisation 2 Diagnose 2"
        '
        'lbDiag2
        '
        Me.lbDiag2.AutoEllipsis = True
        Me.lbDiag2.FixLanguage = False
        Me.lbDiag2.Glass = False
        Me.lbDiag2.HelpKeyword = Nothing
        Me.lbDiag2.HelpNamespace = Nothing
        Me.lbDiag2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDiag2.HelpString = Nothing
        Me.lbDiag2.Location = New System.Drawing.Point(11, 119)
        Me.lbDiag2.Name = "lbDiag2"
        Me.lbDiag2.ShowHelp = False
        Me.lbDiag2.Size = New System.Drawing.Size(147, 16)
        Me.lbDiag2.TabIndex = 11
        Me.lbDiag2.Text = "Diagnose 2"
        '
        'lbLoc21
        '
        Me.lbLoc21.AutoEllipsis = True
        Me.lbLoc21.FixLanguage = False
        Me.lbLoc21.Glass = False
        Me.lbLoc21.HelpKeyword = Nothing
        Me.lbLoc21.HelpNamespace = Nothing
        Me.lbLoc21.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc21.HelpString = Nothing
        Me.lbLoc21.Location = New System.Drawing.Point(11, 91)
        Me.lbLoc21.Name = "lbLoc21"
        Me.lbLoc21.ShowHelp = False
        Me.lbLoc21.Size = New System.Drawing.Size(147, 16)
        Me.lbLoc21.TabIndex = 8
        Me.lbLoc21.Text = "Lokalisation 2 Diagnose 1"
        '
        'lbDiag1
        '
        Me.lbDiag1.AutoEllipsis = True
        Me.lbDiag1.FixLanguage = False
        Me.lbDiag1.Glass = False
        Me.lbDiag1.HelpKeyword = Nothing
        Me.lbDiag1.HelpNamespace = Nothing
        Me.lbDiag1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDiag1.HelpString = Nothing
        Me.lbDiag1.Location = New System.Drawing.Point(11, 64)
        Me.lbDiag1.Name = "lbDiag1"
        Me.lbDiag1.ShowHelp = False
        Me.lbDiag1.Size = New System.Drawing.Size(147, 16)
        Me.lbDiag1.TabIndex = 5
        Me.lbDiag1.Text = "Diagnose 1"
        '
        'lbSite
        '
        Me.lbSite.AutoEllipsis = True
        Me.lbSite.FixLanguage = False
        Me.lbSite.Glass = False
        Me.lbSite.HelpKeyword = Nothing
        Me.lbSite.HelpNamespace = Nothing
        Me.lbSite.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSite.HelpString = Nothing
        Me.lbSite.Location = New System.Drawing.Point(11, 37)
        Me.lbSite.Name = "lbSite"
        Me.lbSite.ShowHelp = False
        Me.lbSite.Size = New System.Drawing.Size(147, 16)
        Me.lbSite.TabIndex = 2
        Me.lbSite.Text = "Primäre Lokalisation"
        '
        'lbSymptoms
        '
        Me.lbSymptoms.AutoEllipsis = True
        Me.lbSymptoms.FixLanguage = False
        Me.lbSymptoms.Glass = False
        Me.lbSymptoms.HelpKeyword = Nothing
        Me.lbSymptoms.HelpNamespace = Nothing
        Me.lbSymptoms.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSymptoms.HelpString = Nothing
        Me.lbSymptoms.Location = New System.Drawing.Point(11, 9)
        Me.lbSymptoms.Name = "lbSymptoms"
        Me.lbSymptoms.ShowHelp = False
        Me.lbSymptoms.Size = New System.Drawing.Size(159, 16)
        Me.lbSymptoms.TabIndex = 0
        Me.lbSymptoms.Text = "Dauer der Symptome (Monate)"
        '
        'pbLoc22
        '
        Me.pbLoc22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLoc22.AutoEllipsis = True
        Me.pbLoc22.FixLanguage = False
        Me.pbLoc22.HelpKeyword = Nothing
        Me.pbLoc22.HelpNamespace = Nothing
        Me.pbLoc22.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLoc22.HelpString = Nothing
        Me.pbLoc22.Image = CType(resources.GetObject("pbLoc22.Image"), System.Drawing.Image)
        Me.pbLoc22.Location = New System.Drawing.Point(332, 140)
        Me.pbLoc22.Name = "pbLoc22"
        Me.pbLoc22.Picture = Controls1.PushButton.ePicture.Browse
        Me.pbLoc22.ShowHelp = False
        Me.pbLoc22.Size = New System.Drawing.Size(24, 24)
        Me.pbLoc22.TabIndex = 16
        Me.pbLoc22.ToolTipText = ""
        Me.pbLoc22.TransparentColor = "#D4D0C8"
        Me.pbLoc22.UseVisualStyleBackColor = True
        '
        'pbLoc21
        '
        Me.pbLoc21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLoc21.AutoEllipsis = True
        Me.pbLoc21.FixLanguage = False
        Me.pbLoc21.HelpKeyword = Nothing
        Me.pbLoc21.HelpNamespace = Nothing
        Me.pbLoc21.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLoc21.HelpString = Nothing
        Me.pbLoc21.Image = CType(resources.GetObject("pbLoc21.Image"), System.Drawing.Image)
        Me.pbLoc21.Location = New System.Drawing.Point(332, 85)
        Me.pbLoc21.Name = "pbLoc21"
        Me.pbLoc21.Picture = Controls1.PushButton.ePicture.Browse
        Me.pbLoc21.ShowHelp = False
        Me.pbLoc21.Size = New System.Drawing.Size(24, 24)
        Me.pbLoc21.TabIndex = 10
        Me.pbLoc21.ToolTipText = ""
        Me.pbLoc21.TransparentColor = "#D4D0C8"
        Me.pbLoc21.UseVisualStyleBackColor = True
        '
        'pbSite
        '
        Me.pbSite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSite.AutoEllipsis = True
        Me.pbSite.FixLanguage = False
        Me.pbSite.HelpKeyword = Nothing
        Me.pbSite.HelpNamespace = Nothing
        Me.pbSite.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSite.HelpString = Nothing
        Me.pbSite.Image = CType(resources.GetObject("pbSite.Image"), System.Drawing.Image)
        Me.pbSite.Location = New System.Drawing.Point(332, 31)
        Me.pbSite.Name = "pbSite"
        Me.pbSite.Picture = Controls1.PushButton.ePicture.Browse
        Me.pbSite.ShowHelp = False
        Me.pbSite.Size = New System.Drawing.Size(24, 24)
        Me.pbSite.TabIndex = 4
        Me.pbSite.ToolTipText = ""
        Me.pbSite.TransparentColor = "#D4D0C8"
        Me.pbSite.UseVisualStyleBackColor = True
        '
        'coLoc22Text
        '
        Me.coLoc22Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc22Text.AutoCompleteInList = True
        Me.coLoc22Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc22Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc22Text.FixLanguage = False
        Me.coLoc22Text.FormattingEnabled = True
        Me.coLoc22Text.HelpKeyword = Nothing
        Me.coLoc22Text.HelpNamespace = Nothing
        Me.coLoc22Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc22Text.HelpString = Nothing
        Me.coLoc22Text.LanguageBox = False
        Me.coLoc22Text.Location = New System.Drawing.Point(164, 143)
        Me.coLoc22Text.Name = "coLoc22Text"
        Me.coLoc22Text.ShowHelp = False
        Me.coLoc22Text.Size = New System.Drawing.Size(162, 21)
        Me.coLoc22Text.TabIndex = 15
        Me.coLoc22Text.ToolTipText = ""
        '
        'coDiag2Text
        '
        Me.coDiag2Text.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coDiag2Text.AutoCompleteInList = True
        Me.coDiag2Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDiag2Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDiag2Text.FixLanguage = False
        Me.coDiag2Text.FormattingEnabled = True
        Me.coDiag2Text.HelpKeyword = Nothing
        Me.coDiag2Text.HelpNamespace = Nothing
        Me.coDiag2Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDiag2Text.HelpString = Nothing
        Me.coDiag2Text.LanguageBox = False
        Me.coDiag2Text.Location = New System.Drawing.Point(164, 116)
        Me.coDiag2Text.Name = "coDiag2Text"
        Me.coDiag2Text.ShowHelp = False
        Me.coDiag2Text.Size = New System.Drawing.Size(123, 21)
        Me.coDiag2Text.TabIndex = 12
        Me.coDiag2Text.ToolTipText = ""
        '
        'coLoc21Text
        '
        Me.coLoc21Text.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc21Text.AutoCompleteInList = True
        Me.coLoc21Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc21Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc21Text.FixLanguage = False
        Me.coLoc21Text.FormattingEnabled = True
        Me.coLoc21Text.HelpKeyword = Nothing
        Me.coLoc21Text.HelpNamespace = Nothing
        Me.coLoc21Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc21Text.HelpString = Nothing
        Me.coLoc21Text.LanguageBox = False
        Me.coLoc21Text.Location = New System.Drawing.Point(164, 88)
        Me.coLoc21Text.Name = "coLoc21Text"
        Me.coLoc21Text.ShowHelp = False
        Me.coLoc21Text.Size = New System.Drawing.Size(162, 21)
        Me.coLoc21Text.TabIndex = 9
        Me.coLoc21Text.ToolTipText = ""
        '
        'coDiag1Text
        '
        Me.coDiag1Text.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coDiag1Text.AutoCompleteInList = True
        Me.coDiag1Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDiag1Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDiag1Text.FixLanguage = False
        Me.coDiag1Text.FormattingEnabled = True
        Me.coDiag1Text.HelpKeyword = Nothing
        Me.coDiag1Text.HelpNamespace = Nothing
        Me.coDiag1Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDiag1Text.HelpString = Nothing
        Me.coDiag1Text.LanguageBox = False
        Me.coDiag1Text.Location = New System.Drawing.Point(164, 61)
        Me.coDiag1Text.Name = "coDiag1Text"
        Me.coDiag1Text.ShowHelp = False
        Me.coDiag1Text.Size = New System.Drawing.Size(123, 21)
        Me.coDiag1Text.TabIndex = 6
        Me.coDiag1Text.ToolTipText = ""
        '
        'coSite
        '
        Me.coSite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coSite.AutoCompleteInList = True
        Me.coSite.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coSite.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coSite.FixLanguage = False
        Me.coSite.FormattingEnabled = True
        Me.coSite.HelpKeyword = Nothing
        Me.coSite.HelpNamespace = Nothing
        Me.coSite.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coSite.HelpString = Nothing
        Me.coSite.LanguageBox = False
        Me.coSite.Location = New System.Drawing.Point(164, 34)
        Me.coSite.Name = "coSite"
        Me.coSite.ShowHelp = False
        Me.coSite.Size = New System.Drawing.Size(162, 21)
        Me.coSite.TabIndex = 3
        Me.coSite.ToolTipText = ""
        '
        'paTopRight
        '
        Me.paTopRight.Controls.Add(Me.lbLoc32)
        Me.paTopRight.Controls.Add(Me.lbLoc12)
        Me.paTopRight.Controls.Add(Me.lbLoc31)
        Me.paTopRight.Controls.Add(Me.lbLoc11)
        Me.paTopRight.Controls.Add(Me.lbSpread)
        Me.paTopRight.Controls.Add(Me.lbPattern)
        Me.paTopRight.Controls.Add(Me.pbLoc32)
        Me.paTopRight.Controls.Add(Me.pbLoc12)
        Me.paTopRight.Controls.Add(Me.pbLoc31)
        Me.paTopRight.Controls.Add(Me.pbLoc11)
        Me.paTopRight.Controls.Add(Me.coLoc32Text)
        Me.paTopRight.Controls.Add(Me.coLoc12Text)
        Me.paTopRight.Controls.Add(Me.coLoc31Text)
        Me.paTopRight.Controls.Add(Me.coLoc11Text)
        Me.paTopRight.Controls.Add(Me.coSpread)
        Me.paTopRight.Controls.Add(Me.coPattern)
        Me.paTopRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paTopRight.Location = New System.Drawing.Point(372, 3)
        Me.paTopRight.Name = "paTopRight"
        Me.paTopRight.Size = New System.Drawing.Size(363, 173)
        Me.paTopRight.TabIndex = 1
        '
        'lbLoc32
        '
        Me.lbLoc32.AutoEllipsis = True
        Me.lbLoc32.FixLanguage = False
        Me.lbLoc32.Glass = False
        Me.lbLoc32.HelpKeyword = Nothing
        Me.lbLoc32.HelpNamespace = Nothing
        Me.lbLoc32.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc32.HelpString = Nothing
        Me.lbLoc32.Location = New System.Drawing.Point(12, 146)
        Me.lbLoc32.Name = "lbLoc32"
        Me.lbLoc32.ShowHelp = False
        Me.lbLoc32.Size = New System.Drawing.Size(147, 16)
        Me.lbLoc32.TabIndex = 13
        Me.lbLoc32.Text = "Lokalisation 3 Diagnose 2"
        '
        'lbLoc12
        '
        Me.lbLoc12.AutoEllipsis = True
        Me.lbLoc12.FixLanguage = False
        Me.lbLoc12.Glass = False
        Me.lbLoc12.HelpKeyword = Nothing
        Me.lbLoc12.HelpNamespace = Nothing
        Me.lbLoc12.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc12.HelpString = Nothing
        Me.lbLoc12.Location = New System.Drawing.Point(12, 119)
        Me.lbLoc12.Name = "lbLoc12"
        Me.lbLoc12.ShowHelp = False
        Me.lbLoc12.Size = New System.Drawing.Size(147, 16)
        Me.lbLoc12.TabIndex = 10
        Me.lbLoc12.Text = "Lokalisation 1 Diagnose 2"
        '
        'lbLoc31
        '
        Me.lbLoc31.AutoEllipsis = True
        Me.lbLoc31.FixLanguage = False
        Me.lbLoc31.Glass = False
        Me.lbLoc31.HelpKeyword = Nothing
        Me.lbLoc31.HelpNamespace = Nothing
        Me.lbLoc31.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc31.HelpString = Nothing
        Me.lbLoc31.Location = New System.Drawing.Point(12, 91)
        Me.lbLoc31.Name = "lbLoc31"
        Me.lbLoc31.ShowHelp = False
        Me.lbLoc31.Size = New System.Drawing.Size(147, 16)
        Me.lbLoc31.TabIndex = 7
        Me.lbLoc31.Text = "Lokalisation 3 Diagnose 1"
        '
        'lbLoc11
        '
        Me.lbLoc11.AutoEllipsis = True
        Me.lbLoc11.FixLanguage = False
        Me.lbLoc11.Glass = False
        Me.lbLoc11.HelpKeyword = Nothing
        Me.lbLoc11.HelpNamespace = Nothing
        Me.lbLoc11.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc11.HelpString = Nothing
        Me.lbLoc11.Location = New System.Drawing.Point(12, 64)
        Me.lbLoc11.Name = "lbLoc11"
        Me.lbLoc11.ShowHelp = False
        Me.lbLoc11.Size = New System.Drawing.Size(147, 16)
        Me.lbLoc11.TabIndex = 4
        Me.lbLoc11.Text = "Lokalisation 1 Diagnose 1"
        '
        'lbSpread
        '
        Me.lbSpread.AutoEllipsis = True
        Me.lbSpread.FixLanguage = False
        Me.lbSpread.Glass = False
        Me.lbSpread.HelpKeyword = Nothing
        Me.lbSpread.HelpNamespace = Nothing
        Me.lbSpread.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSpread.HelpString = Nothing
        Me.lbSpread.Location = New System.Drawing.Point(12, 37)
        Me.lbSpread.Name = "lbSpread"
        Me.lbSpread.ShowHelp = False
        Me.lbSpread.Size = New System.Drawing.Size(147, 16)
        Me.lbSpread.TabIndex = 2
        Me.lbSpread.Text = "Verbreitung der Symptome"
        '
        'lbPattern
        '
        Me.lbPattern.AutoEllipsis = True
        Me.lbPattern.FixLanguage = False
        Me.lbPattern.Glass = False
        Me.lbPattern.HelpKeyword = Nothing
        Me.lbPattern.HelpNamespace = Nothing
        Me.lbPattern.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPattern.HelpString = Nothing
        Me.lbPattern.Location = New System.Drawing.Point(12, 9)
        Me.lbPattern.Name = "lbPattern"
        Me.lbPattern.ShowHelp = False
        Me.lbPattern.Size = New System.Drawing.Size(147, 16)
        Me.lbPattern.TabIndex = 0
        Me.lbPattern.Text = "Klinisches Muster"
        '
        'pbLoc32
        '
        Me.pbLoc32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLoc32.AutoEllipsis = True
        Me.pbLoc32.FixLanguage = False
        Me.pbLoc32.HelpKeyword = Nothing
        Me.pbLoc32.HelpNamespace = Nothing
        Me.pbLoc32.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLoc32.HelpString = Nothing
        Me.pbLoc32.Image = CType(resources.GetObject("pbLoc32.Image"), System.Drawing.Image)
        Me.pbLoc32.Location = New System.Drawing.Point(333, 140)
        Me.pbLoc32.Name = "pbLoc32"
        Me.pbLoc32.Picture = Controls1.PushButton.ePicture.Browse
        Me.pbLoc32.ShowHelp = False
        Me.pbLoc32.Size = New System.Drawing.Size(24, 24)
        Me.pbLoc32.TabIndex = 15
        Me.pbLoc32.ToolTipText = ""
        Me.pbLoc32.TransparentColor = "#D4D0C8"
        Me.pbLoc32.UseVisualStyleBackColor = True
        '
        'pbLoc12
        '
        Me.pbLoc12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLoc12.AutoEllipsis = True
        Me.pbLoc12.FixLanguage = False
        Me.pbLoc12.HelpKeyword = Nothing
        Me.pbLoc12.HelpNamespace = Nothing
        Me.pbLoc12.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLoc12.HelpString = Nothing
        Me.pbLoc12.Image = CType(resources.GetObject("pbLoc12.Image"), System.Drawing.Image)
        Me.pbLoc12.Location = New System.Drawing.Point(333, 113)
        Me.pbLoc12.Name = "pbLoc12"
        Me.pbLoc12.Picture = Controls1.PushButton.ePicture.Browse
        Me.pbLoc12.ShowHelp = False
        Me.pbLoc12.Size = New System.Drawing.Size(24, 24)
        Me.pbLoc12.TabIndex = 12
        Me.pbLoc12.ToolTipText = ""
        Me.pbLoc12.TransparentColor = "#D4D0C8"
        Me.pbLoc12.UseVisualStyleBackColor = True
        '
        'pbLoc31
        '
        Me.pbLoc31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLoc31.AutoEllipsis = True
        Me.pbLoc31.FixLanguage = False
        Me.pbLoc31.HelpKeyword = Nothing
        Me.pbLoc31.HelpNamespace = Nothing
        Me.pbLoc31.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLoc31.HelpString = Nothing
        Me.pbLoc31.Image = CType(resources.GetObject("pbLoc31.Image"), System.Drawing.Image)
        Me.pbLoc31.Location = New System.Drawing.Point(333, 85)
        Me.pbLoc31.Name = "pbLoc31"
        Me.pbLoc31.Picture = Controls1.PushButton.ePicture.Browse
        Me.pbLoc31.ShowHelp = False
        Me.pbLoc31.Size = New System.Drawing.Size(24, 24)
        Me.pbLoc31.TabIndex = 9
        Me.pbLoc31.ToolTipText = ""
        Me.pbLoc31.TransparentColor = "#D4D0C8"
        Me.pbLoc31.UseVisualStyleBackColor = True
        '
        'pbLoc11
        '
        Me.pbLoc11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbLoc11.AutoEllipsis = True
        Me.pbLoc11.FixLanguage = False
        Me.pbLoc11.HelpKeyword = Nothing
        Me.pbLoc11.HelpNamespace = Nothing
        Me.pbLoc11.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLoc11.HelpString = Nothing
        Me.pbLoc11.Image = CType(resources.GetObject("pbLoc11.Image"), System.Drawing.Image)
        Me.pbLoc11.Location = New System.Drawing.Point(333, 58)
        Me.pbLoc11.Name = "pbLoc11"
        Me.pbLoc11.Picture = Controls1.PushButton.ePicture.Browse
        Me.pbLoc11.ShowHelp = False
        Me.pbLoc11.Size = New System.Drawing.Size(24, 24)
        Me.pbLoc11.TabIndex = 6
        Me.pbLoc11.ToolTipText = ""
        Me.pbLoc11.TransparentColor = "#D4D0C8"
        Me.pbLoc11.UseVisualStyleBackColor = True
        '
        'coLoc32Text
        '
        Me.coLoc32Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc32Text.AutoCompleteInList = True
        Me.coLoc32Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc32Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc32Text.FixLanguage = False
        Me.coLoc32Text.FormattingEnabled = True
        Me.coLoc32Text.HelpKeyword = Nothing
        Me.coLoc32Text.HelpNamespace = Nothing
        Me.coLoc32Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc32Text.HelpString = Nothing
        Me.coLoc32Text.LanguageBox = False
        Me.coLoc32Text.Location = New System.Drawing.Point(165, 143)
        Me.coLoc32Text.Name = "coLoc32Text"
        Me.coLoc32Text.ShowHelp = False
        Me.coLoc32Text.Size = New System.Drawing.Size(162, 21)
        Me.coLoc32Text.TabIndex = 14
        Me.coLoc32Text.ToolTipText = ""
        '
        'coLoc12Text
        '
        Me.coLoc12Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc12Text.AutoCompleteInList = True
        Me.coLoc12Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc12Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc12Text.FixLanguage = False
        Me.coLoc12Text.FormattingEnabled = True
        Me.coLoc12Text.HelpKeyword = Nothing
        Me.coLoc12Text.HelpNamespace = Nothing
        Me.coLoc12Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc12Text.HelpString = Nothing
        Me.coLoc12Text.LanguageBox = False
        Me.coLoc12Text.Location = New System.Drawing.Point(165, 116)
        Me.coLoc12Text.Name = "coLoc12Text"
        Me.coLoc12Text.ShowHelp = False
        Me.coLoc12Text.Size = New System.Drawing.Size(162, 21)
        Me.coLoc12Text.TabIndex = 11
        Me.coLoc12Text.ToolTipText = ""
        '
        'coLoc31Text
        '
        Me.coLoc31Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc31Text.AutoCompleteInList = True
        Me.coLoc31Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc31Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc31Text.FixLanguage = False
        Me.coLoc31Text.FormattingEnabled = True
        Me.coLoc31Text.HelpKeyword = Nothing
        Me.coLoc31Text.HelpNamespace = Nothing
        Me.coLoc31Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc31Text.HelpString = Nothing
        Me.coLoc31Text.LanguageBox = False
        Me.coLoc31Text.Location = New System.Drawing.Point(165, 88)
        Me.coLoc31Text.Name = "coLoc31Text"
        Me.coLoc31Text.ShowHelp = False
        Me.coLoc31Text.Size = New System.Drawing.Size(162, 21)
        Me.coLoc31Text.TabIndex = 8
        Me.coLoc31Text.ToolTipText = ""
        '
        'coLoc11Text
        '
        Me.coLoc11Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc11Text.AutoCompleteInList = True
        Me.coLoc11Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc11Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc11Text.FixLanguage = False
        Me.coLoc11Text.FormattingEnabled = True
        Me.coLoc11Text.HelpKeyword = Nothing
        Me.coLoc11Text.HelpNamespace = Nothing
        Me.coLoc11Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc11Text.HelpString = Nothing
        Me.coLoc11Text.LanguageBox = False
        Me.coLoc11Text.Location = New System.Drawing.Point(165, 61)
        Me.coLoc11Text.Name = "coLoc11Text"
        Me.coLoc11Text.ShowHelp = False
        Me.coLoc11Text.Size = New System.Drawing.Size(162, 21)
        Me.coLoc11Text.TabIndex = 5
        Me.coLoc11Text.ToolTipText = ""
        '
        'coSpread
        '
        Me.coSpread.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coSpread.AutoCompleteInList = True
        Me.coSpread.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coSpread.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coSpread.FixLanguage = False
        Me.coSpread.FormattingEnabled = True
        Me.coSpread.HelpKeyword = Nothing
        Me.coSpread.HelpNamespace = Nothing
        Me.coSpread.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coSpread.HelpString = Nothing
        Me.coSpread.LanguageBox = False
        Me.coSpread.Location = New System.Drawing.Point(165, 34)
        Me.coSpread.Name = "coSpread"
        Me.coSpread.ShowHelp = False
        Me.coSpread.Size = New System.Drawing.Size(162, 21)
        Me.coSpread.TabIndex = 3
        Me.coSpread.ToolTipText = ""
        '
        'coPattern
        '
        Me.coPattern.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coPattern.AutoCompleteInList = True
        Me.coPattern.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coPattern.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coPattern.FixLanguage = False
        Me.coPattern.FormattingEnabled = True
        Me.coPattern.HelpKeyword = Nothing
        Me.coPattern.HelpNamespace = Nothing
        Me.coPattern.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPattern.HelpString = Nothing
        Me.coPattern.LanguageBox = False
        Me.coPattern.Location = New System.Drawing.Point(165, 6)
        Me.coPattern.Name = "coPattern"
        Me.coPattern.ShowHelp = False
        Me.coPattern.Size = New System.Drawing.Size(162, 21)
        Me.coPattern.TabIndex = 1
        Me.coPattern.ToolTipText = ""
        '
        'lbDiagOther
        '
        Me.lbDiagOther.FixLanguage = False
        Me.lbDiagOther.Glass = False
        Me.lbDiagOther.HelpKeyword = Nothing
        Me.lbDiagOther.HelpNamespace = Nothing
        Me.lbDiagOther.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDiagOther.HelpString = Nothing
        Me.lbDiagOther.Location = New System.Drawing.Point(22, 190)
        Me.lbDiagOther.Name = "lbDiagOther"
        Me.lbDiagOther.ShowHelp = False
        Me.lbDiagOther.Size = New System.Drawing.Size(147, 16)
        Me.lbDiagOther.TabIndex = 2
        Me.lbDiagOther.Text = "Sonstige Diagnosen"
        '
        'dfDiagOther
        '
        Me.dfDiagOther.AcceptsTab = True
        Me.dfDiagOther.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDiagOther.BackColor = System.Drawing.SystemColors.Window
        Me.dfDiagOther.HelpKeyword = Nothing
        Me.dfDiagOther.HelpNamespace = Nothing
        Me.dfDiagOther.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDiagOther.HelpString = Nothing
        Me.dfDiagOther.Location = New System.Drawing.Point(175, 193)
        Me.dfDiagOther.MaxLength = 100
        Me.dfDiagOther.Name = "dfDiagOther"
        Me.dfDiagOther.ShowHelp = False
        Me.dfDiagOther.Size = New System.Drawing.Size(532, 64)
        Me.dfDiagOther.TabIndex = 3
        Me.dfDiagOther.Text = ""
        Me.dfDiagOther.WordWrap = False
        '
        'tlpBottom
        '
        Me.tlpBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpBottom.ColumnCount = 2
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBottom.Controls.Add(Me.paBottomLeft, 0, 0)
        Me.tlpBottom.Controls.Add(Me.paBottomRight, 1, 0)
        Me.tlpBottom.Location = New System.Drawing.Point(8, 301)
        Me.tlpBottom.Name = "tlpBottom"
        Me.tlpBottom.RowCount = 1
        Me.tlpBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBottom.Size = New System.Drawing.Size(738, 96)
        Me.tlpBottom.TabIndex = 4
        '
        'paBottomLeft
        '
        Me.paBottomLeft.Controls.Add(Me.coLeisure1)
        Me.paBottomLeft.Controls.Add(Me.lbLeisure3)
        Me.paBottomLeft.Controls.Add(Me.lbLeisure2)
        Me.paBottomLeft.Controls.Add(Me.lbLeisure1)
        Me.paBottomLeft.Controls.Add(Me.coLeisure3)
        Me.paBottomLeft.Controls.Add(Me.coLeisure2)
        Me.paBottomLeft.Location = New System.Drawing.Point(3, 3)
        Me.paBottomLeft.Name = "paBottomLeft"
        Me.paBottomLeft.Size = New System.Drawing.Size(363, 90)
        Me.paBottomLeft.TabIndex = 0
        '
        'coLeisure1
        '
        Me.coLeisure1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLeisure1.AutoCompleteInList = True
        Me.coLeisure1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLeisure1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLeisure1.FixLanguage = False
        Me.coLeisure1.FormattingEnabled = True
        Me.coLeisure1.HelpKeyword = Nothing
        Me.coLeisure1.HelpNamespace = Nothing
        Me.coLeisure1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLeisure1.HelpString = Nothing
        Me.coLeisure1.LanguageBox = False
        Me.coLeisure1.Location = New System.Drawing.Point(164, 9)
        Me.coLeisure1.Name = "coLeisure1"
        Me.coLeisure1.ShowHelp = False
        Me.coLeisure1.Size = New System.Drawing.Size(192, 21)
        Me.coLeisure1.TabIndex = 1
        Me.coLeisure1.ToolTipText = ""
        '
        'lbLeisure3
        '
        Me.lbLeisure3.AutoEllipsis = True
        Me.lbLeisure3.FixLanguage = False
        Me.lbLeisure3.Glass = False
        Me.lbLeisure3.HelpKeyword = Nothing
        Me.lbLeisure3.HelpNamespace = Nothing
        Me.lbLeisure3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLeisure3.HelpString = Nothing
        Me.lbLeisure3.Location = New System.Drawing.Point(11, 64)
        Me.lbLeisure3.Name = "lbLeisure3"
        Me.lbLeisure3.ShowHelp = False
        Me.lbLeisure3.Size = New System.Drawing.Size(108, 16)
        Me.lbLeisure3.TabIndex = 4
        Me.lbLeisure3.Text = "Freizeittätigkeit 3"
        '
        'lbLeisure2
        '
        Me.lbLeisure2.AutoEllipsis = True
        Me.lbLeisure2.FixLanguage = False
        Me.lbLeisure2.Glass = False
        Me.lbLeisure2.HelpKeyword = Nothing
        Me.lbLeisure2.HelpNamespace = Nothing
        Me.lbLeisure2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLeisure2.HelpString = Nothing
        Me.lbLeisure2.Location = New System.Drawing.Point(11, 37)
        Me.lbLeisure2.Name = "lbLeisure2"
        Me.lbLeisure2.ShowHelp = False
        Me.lbLeisure2.Size = New System.Drawing.Size(108, 16)
        Me.lbLeisure2.TabIndex = 2
        Me.lbLeisure2.Text = "Freizeittätigkeit 2"
        '
        'lbLeisure1
        '
        Me.lbLeisure1.AutoEllipsis = True
        Me.lbLeisure1.FixLanguage = False
        Me.lbLeisure1.Glass = False
        Me.lbLeisure1.HelpKeyword = Nothing
        Me.lbLeisure1.HelpNamespace = Nothing
        Me.lbLeisure1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLeisure1.HelpString = Nothing
        Me.lbLeisure1.Location = New System.Drawing.Point(11, 9)
        Me.lbLeisure1.Name = "lbLeisure1"
        Me.lbLeisure1.ShowHelp = False
        Me.lbLeisure1.Size = New System.Drawing.Size(108, 16)
        Me.lbLeisure1.TabIndex = 0
        Me.lbLeisure1.Text = "Freizeittätigkeit 1"
        '
        'coLeisure3
        '
        Me.coLeisure3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLeisure3.AutoCompleteInList = True
        Me.coLeisure3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLeisure3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLeisure3.FixLanguage = False
        Me.coLeisure3.FormattingEnabled = True
        Me.coLeisure3.HelpKeyword = Nothing
        Me.coLeisure3.HelpNamespace = Nothing
        Me.coLeisure3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLeisure3.HelpString = Nothing
        Me.coLeisure3.LanguageBox = False
        Me.coLeisure3.Location = New System.Drawing.Point(164, 61)
        Me.coLeisure3.Name = "coLeisure3"
        Me.coLeisure3.ShowHelp = False
        Me.coLeisure3.Size = New System.Drawing.Size(192, 21)
        Me.coLeisure3.TabIndex = 5
        Me.coLeisure3.ToolTipText = ""
        '
        'coLeisure2
        '
        Me.coLeisure2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLeisure2.AutoCompleteInList = True
        Me.coLeisure2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLeisure2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLeisure2.FixLanguage = False
        Me.coLeisure2.FormattingEnabled = True
        Me.coLeisure2.HelpKeyword = Nothing
        Me.coLeisure2.HelpNamespace = Nothing
        Me.coLeisure2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLeisure2.HelpString = Nothing
        Me.coLeisure2.LanguageBox = False
        Me.coLeisure2.Location = New System.Drawing.Point(164, 34)
        Me.coLeisure2.Name = "coLeisure2"
        Me.coLeisure2.ShowHelp = False
        Me.coLeisure2.Size = New System.Drawing.Size(192, 21)
        Me.coLeisure2.TabIndex = 3
        Me.coLeisure2.ToolTipText = ""
        '
        'paBottomRight
        '
        Me.paBottomRight.Controls.Add(Me.lbContactId3)
        Me.paBottomRight.Controls.Add(Me.lbContactId2)
        Me.paBottomRight.Controls.Add(Me.lbContactId1)
        Me.paBottomRight.Controls.Add(Me.coContactId3)
        Me.paBottomRight.Controls.Add(Me.coContactId2)
        Me.paBottomRight.Controls.Add(Me.coContactId1)
        Me.paBottomRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paBottomRight.Location = New System.Drawing.Point(372, 3)
        Me.paBottomRight.Name = "paBottomRight"
        Me.paBottomRight.Size = New System.Drawing.Size(363, 90)
        Me.paBottomRight.TabIndex = 1
        '
        'lbContactId3
        '
        Me.lbContactId3.AutoEllipsis = True
        Me.lbContactId3.FixLanguage = False
        Me.lbContactId3.Glass = False
        Me.lbContactId3.HelpKeyword = Nothing
        Me.lbContactId3.HelpNamespace = Nothing
        Me.lbContactId3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbContactId3.HelpString = Nothing
        Me.lbContactId3.Location = New System.Drawing.Point(12, 64)
        Me.lbContactId3.Name = "lbContactId3"
        Me.lbContactId3.ShowHelp = False
        Me.lbContactId3.Size = New System.Drawing.Size(103, 16)
        Me.lbContactId3.TabIndex = 4
        Me.lbContactId3.Text = "Kontaktstoff 3"
        '
        'lbContactId2
        '
        Me.lbContactId2.AutoEllipsis = True
        Me.lbContactId2.FixLanguage = False
        Me.lbContactId2.Glass = False
        Me.lbContactId2.HelpKeyword = Nothing
        Me.lbContactId2.HelpNamespace = Nothing
        Me.lbContactId2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbContactId2.HelpString = Nothing
        Me.lbContactId2.Location = New System.Drawing.Point(12, 37)
        Me.lbContactId2.Name = "lbContactId2"
        Me.lbContactId2.ShowHelp = False
        Me.lbContactId2.Size = New System.Drawing.Size(103, 16)
        Me.lbContactId2.TabIndex = 2
        Me.lbContactId2.Text = "Kontaktstoff 2"
        '
        'lbContactId1
        '
        Me.lbContactId1.AutoEllipsis = True
        Me.lbContactId1.FixLanguage = False
        Me.lbContactId1.Glass = False
        Me.lbContactId1.HelpKeyword = Nothing
        Me.lbContactId1.HelpNamespace = Nothing
        Me.lbContactId1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbContactId1.HelpString = Nothing
        Me.lbContactId1.Location = New System.Drawing.Point(12, 9)
        Me.lbContactId1.Name = "lbContactId1"
        Me.lbContactId1.ShowHelp = False
        Me.lbContactId1.Size = New System.Drawing.Size(103, 16)
        Me.lbContactId1.TabIndex = 0
        Me.lbContactId1.Text = "Kontaktstoff 1"
        '
        'coContactId3
        '
        Me.coContactId3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coContactId3.AutoCompleteInList = True
        Me.coContactId3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContactId3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContactId3.FixLanguage = False
        Me.coContactId3.FormattingEnabled = True
        Me.coContactId3.HelpKeyword = Nothing
        Me.coContactId3.HelpNamespace = Nothing
        Me.coContactId3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContactId3.HelpString = Nothing
        Me.coContactId3.LanguageBox = False
        Me.coContactId3.Location = New System.Drawing.Point(165, 61)
        Me.coContactId3.Name = "coContactId3"
        Me.coContactId3.ShowHelp = False
        Me.coContactId3.Size = New System.Drawing.Size(192, 21)
        Me.coContactId3.TabIndex = 5
        Me.coContactId3.ToolTipText = ""
        '
        'coContactId2
        '
        Me.coContactId2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coContactId2.AutoCompleteInList = True
        Me.coContactId2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContactId2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContactId2.FixLanguage = False
        Me.coContactId2.FormattingEnabled = True
        Me.coContactId2.HelpKeyword = Nothing
        Me.coContactId2.HelpNamespace = Nothing
        Me.coContactId2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContactId2.HelpString = Nothing
        Me.coContactId2.LanguageBox = False
        Me.coContactId2.Location = New System.Drawing.Point(165, 34)
        Me.coContactId2.Name = "coContactId2"
        Me.coContactId2.ShowHelp = False
        Me.coContactId2.Size = New System.Drawing.Size(192, 21)
        Me.coContactId2.TabIndex = 3
        Me.coContactId2.ToolTipText = ""
        '
        'coContactId1
        '
        Me.coContactId1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coContactId1.AutoCompleteInList = True
        Me.coContactId1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContactId1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContactId1.FixLanguage = False
        Me.coContactId1.FormattingEnabled = True
        Me.coContactId1.HelpKeyword = Nothing
        Me.coContactId1.HelpNamespace = Nothing
        Me.coContactId1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContactId1.HelpString = Nothing
        Me.coContactId1.LanguageBox = False
        Me.coContactId1.Location = New System.Drawing.Point(165, 6)
        Me.coContactId1.Name = "coContactId1"
        Me.coContactId1.ShowHelp = False
        Me.coContactId1.Size = New System.Drawing.Size(192, 21)
        Me.coContactId1.TabIndex = 1
        Me.coContactId1.ToolTipText = ""
        '
        'tlpMiddle
        '
        Me.tlpMiddle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpMiddle.ColumnCount = 3
        Me.tlpMiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMiddle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpMiddle.Controls.Add(Me.paLeft, 0, 0)
        Me.tlpMiddle.Controls.Add(Me.paCenter, 1, 0)
        Me.tlpMiddle.Controls.Add(Me.paRight, 2, 0)
        Me.tlpMiddle.Location = New System.Drawing.Point(8, 263)
        Me.tlpMiddle.Name = "tlpMiddle"
        Me.tlpMiddle.RowCount = 1
        Me.tlpMiddle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMiddle.Size = New System.Drawing.Size(738, 32)
        Me.tlpMiddle.TabIndex = 4
        '
        'paLeft
        '
        Me.paLeft.Controls.Add(Me.coOccFactors)
        Me.paLeft.Controls.Add(Me.lbOccFactors)
        Me.paLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paLeft.Location = New System.Drawing.Point(3, 3)
        Me.paLeft.Name = "paLeft"
        Me.paLeft.Size = New System.Drawing.Size(240, 26)
        Me.paLeft.TabIndex = 0
        '
        'coOccFactors
        '
        Me.coOccFactors.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coOccFactors.AutoCompleteInList = True
        Me.coOccFactors.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coOccFactors.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coOccFactors.FixLanguage = False
        Me.coOccFactors.FormattingEnabled = True
        Me.coOccFactors.HelpKeyword = Nothing
        Me.coOccFactors.HelpNamespace = Nothing
        Me.coOccFactors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coOccFactors.HelpString = Nothing
        Me.coOccFactors.LanguageBox = False
        Me.coOccFactors.Location = New System.Drawing.Point(113, 3)
        Me.coOccFactors.Name = "coOccFactors"
        Me.coOccFactors.ShowHelp = False
        Me.coOccFactors.Size = New System.Drawing.Size(124, 21)
        Me.coOccFactors.TabIndex = 1
        Me.coOccFactors.ToolTipText = ""
        '
        'lbOccFactors
        '
        Me.lbOccFactors.AutoEllipsis = True
        Me.lbOccFactors.FixLanguage = False
        Me.lbOccFactors.Glass = False
        Me.lbOccFactors.HelpKeyword = Nothing
        Me.lbOccFactors.HelpNamespace = Nothing
        Me.lbOccFactors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOccFactors.HelpString = Nothing
        Me.lbOccFactors.Location = New System.Drawing.Point(3, 5)
        Me.lbOccFactors.Name = "lbOccFactors"
        Me.lbOccFactors.ShowHelp = False
        Me.lbOccFactors.Size = New System.Drawing.Size(106, 16)
        Me.lbOccFactors.TabIndex = 0
        Me.lbOccFactors.Text = "Berufliche Faktoren"
        '
        'paCenter
        '
        Me.paCenter.Controls.Add(Me.coEndoFactors)
        Me.paCenter.Controls.Add(Me.lbEndoFactors)
        Me.paCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paCenter.Location = New System.Drawing.Point(249, 3)
        Me.paCenter.Name = "paCenter"
        Me.paCenter.Size = New System.Drawing.Size(240, 26)
        Me.paCenter.TabIndex = 1
        '
        'coEndoFactors
        '
        Me.coEndoFactors.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coEndoFactors.AutoCompleteInList = True
        Me.coEndoFactors.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coEndoFactors.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coEndoFactors.FixLanguage = False
        Me.coEndoFactors.FormattingEnabled = True
        Me.coEndoFactors.HelpKeyword = Nothing
        Me.coEndoFactors.HelpNamespace = Nothing
        Me.coEndoFactors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coEndoFactors.HelpString = Nothing
        Me.coEndoFactors.LanguageBox = False
        Me.coEndoFactors.Location = New System.Drawing.Point(112, 2)
        Me.coEndoFactors.Name = "coEndoFactors"
        Me.coEndoFactors.ShowHelp = False
        Me.coEndoFactors.Size = New System.Drawing.Size(124, 21)
        Me.coEndoFactors.TabIndex = 1
        Me.coEndoFactors.ToolTipText = ""
        '
        'lbEndoFactors
        '
        Me.lbEndoFactors.AutoEllipsis = True
        Me.lbEndoFactors.FixLanguage = False
        Me.lbEndoFactors.Glass = False
        Me.lbEndoFactors.HelpKeyword = Nothing
        Me.lbEndoFactors.HelpNamespace = Nothing
        Me.lbEndoFactors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEndoFactors.HelpString = Nothing
        Me.lbEndoFactors.Location = New System.Drawing.Point(4, 5)
        Me.lbEndoFactors.Name = "lbEndoFactors"
        Me.lbEndoFactors.ShowHelp = False
        Me.lbEndoFactors.Size = New System.Drawing.Size(106, 16)
        Me.lbEndoFactors.TabIndex = 0
        Me.lbEndoFactors.Text = "Endogene Faktoren"
        '
        'paRight
        '
        Me.paRight.Controls.Add(Me.coExoFactors)
        Me.paRight.Controls.Add(Me.lbExoFactors)
        Me.paRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paRight.Location = New System.Drawing.Point(495, 3)
        Me.paRight.Name = "paRight"
        Me.paRight.Size = New System.Drawing.Size(240, 26)
        Me.paRight.TabIndex = 2
        '
        'coExoFactors
        '
        Me.coExoFactors.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coExoFactors.AutoCompleteInList = True
        Me.coExoFactors.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coExoFactors.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coExoFactors.FixLanguage = False
        Me.coExoFactors.FormattingEnabled = True
        Me.coExoFactors.HelpKeyword = Nothing
        Me.coExoFactors.HelpNamespace = Nothing
        Me.coExoFactors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coExoFactors.HelpString = Nothing
        Me.coExoFactors.LanguageBox = False
        Me.coExoFactors.Location = New System.Drawing.Point(113, 2)
        Me.coExoFactors.Name = "coExoFactors"
        Me.coExoFactors.ShowHelp = False
        Me.coExoFactors.Size = New System.Drawing.Size(121, 21)
        Me.coExoFactors.TabIndex = 1
        Me.coExoFactors.ToolTipText = ""
        '
        'lbExoFactors
        '
        Me.lbExoFactors.AutoEllipsis = True
        Me.lbExoFactors.FixLanguage = False
        Me.lbExoFactors.Glass = False
        Me.lbExoFactors.HelpKeyword = Nothing
        Me.lbExoFactors.HelpNamespace = Nothing
        Me.lbExoFactors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbExoFactors.HelpString = Nothing
        Me.lbExoFactors.Location = New System.Drawing.Point(3, 5)
        Me.lbExoFactors.Name = "lbExoFactors"
        Me.lbExoFactors.ShowHelp = False
        Me.lbExoFactors.Size = New System.Drawing.Size(106, 16)
        Me.lbExoFactors.TabIndex = 0
        Me.lbExoFactors.Text = "Exogene Faktoren"
        '
        'WadDocumentationNorvivex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpMiddle)
        Me.Controls.Add(Me.tlpBottom)
        Me.Controls.Add(Me.dfDiagOther)
        Me.Controls.Add(Me.lbDiagOther)
        Me.Controls.Add(Me.tlpTop)
        Me.DoubleBuffered = True
        Me.Name = "WadDocumentationNorvivex"
        Me.Size = New System.Drawing.Size(750, 400)
        Me.tlpTop.ResumeLayout(False)
        Me.paTopLeft.ResumeLayout(False)
        CType(Me.nudSymptoms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.paTopRight.ResumeLayout(False)
        Me.tlpBottom.ResumeLayout(False)
        Me.paBottomLeft.ResumeLayout(False)
        Me.paBottomRight.ResumeLayout(False)
        Me.tlpMiddle.ResumeLayout(False)
        Me.paLeft.ResumeLayout(False)
        Me.paCenter.ResumeLayout(False)
        Me.paRight.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlpTop As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents paTopLeft As System.Windows.Forms.Panel
    Friend WithEvents paTopRight As System.Windows.Forms.Panel
    Friend WithEvents coLoc32Text As Controls1.ComboBox
    Friend WithEvents coLoc12Text As Controls1.ComboBox
    Friend WithEvents coLoc31Text As Controls1.ComboBox
    Friend WithEvents coLoc11Text As Controls1.ComboBox
    Friend WithEvents coSpread As Controls1.ComboBox
    Friend WithEvents coPattern As Controls1.ComboBox
    Friend WithEvents lbLoc22 As Controls1.Label
    Friend WithEvents lbDiag2 As Controls1.Label
    Friend WithEvents lbLoc21 As Controls1.Label
    Friend WithEvents lbDiag1 As Controls1.Label
    Friend WithEvents lbSite As Controls1.Label
    Friend WithEvents lbSymptoms As Controls1.Label
    Friend WithEvents pbLoc22 As Controls1.PushButton
    Friend WithEvents pbLoc21 As Controls1.PushButton
    Friend WithEvents pbSite As Controls1.PushButton
    Friend WithEvents coLoc22Text As Controls1.ComboBox
    Friend WithEvents coLoc21Text As Controls1.ComboBox
    Friend WithEvents coDiag1Text As Controls1.ComboBox
    Friend WithEvents coSite As Controls1.ComboBox
    Friend WithEvents lbLoc32 As Controls1.Label
    Friend WithEvents lbLoc12 As Controls1.Label
    Friend WithEvents lbLoc31 As Controls1.Label
    Friend WithEvents lbLoc11 As Controls1.Label
    Friend WithEvents lbSpread As Controls1.Label
    Friend WithEvents lbPattern As Controls1.Label
    Friend WithEvents pbLoc32 As Controls1.PushButton
    Friend WithEvents pbLoc12 As Controls1.PushButton
    Friend WithEvents pbLoc31 As Controls1.PushButton
    Friend WithEvents pbLoc11 As Controls1.PushButton
    Friend WithEvents coDiag2 As Controls1.ComboBox
    Friend WithEvents coDiag1 As Controls1.ComboBox
    Friend WithEvents lbDiagOther As Controls1.Label
    Friend WithEvents dfDiagOther As Controls1.RichTextBoxPrintCtrl
    Friend WithEvents coDiag2Text As Controls1.ComboBox
    Friend WithEvents tlpBottom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents paBottomLeft As System.Windows.Forms.Panel
    Friend WithEvents coLeisure1 As Controls1.ComboBox
    Friend WithEvents lbLeisure3 As Controls1.Label
    Friend WithEvents lbLeisure2 As Controls1.Label
    Friend WithEvents lbLeisure1 As Controls1.Label
    Friend WithEvents coLeisure3 As Controls1.ComboBox
    Friend WithEvents coLeisure2 As Controls1.ComboBox
    Friend WithEvents paBottomRight As System.Windows.Forms.Panel
    Friend WithEvents lbContactId3 As Controls1.Label
    Friend WithEvents lbContactId2 As Controls1.Label
    Friend WithEvents lbContactId1 As Controls1.Label
    Friend WithEvents coContactId3 As Controls1.ComboBox
    Friend WithEvents coContactId2 As Controls1.ComboBox
    Friend WithEvents coContactId1 As Controls1.ComboBox
    Friend WithEvents tlpMiddle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents paLeft As System.Windows.Forms.Panel
    Friend WithEvents coOccFactors As Controls1.ComboBox
    Friend WithEvents lbOccFactors As Controls1.Label
    Friend WithEvents paCenter As System.Windows.Forms.Panel
    Friend WithEvents coEndoFactors As Controls1.ComboBox
    Friend WithEvents lbEndoFactors As Controls1.Label
    Friend WithEvents paRight As System.Windows.Forms.Panel
    Friend WithEvents coExoFactors As Controls1.ComboBox
    Friend WithEvents lbExoFactors As Controls1.Label
    Friend WithEvents nudSymptoms As Controls1.NumericUpDown

End Class
