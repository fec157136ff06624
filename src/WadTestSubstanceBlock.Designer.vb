<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadTestSubstanceBlock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTestSubstanceBlock))
        Me.paMain = New System.Windows.Forms.Panel
        Me.pbPrint = New Controls1.PushButton
        Me.pbCancel = New Controls1.PushButton
        Me.pbSave = New Controls1.PushButton
        Me.rbClinic = New Controls1.RadioButton
        Me.rbDkg = New Controls1.RadioButton
        Me.rbAll = New Controls1.RadioButton
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.lbBlock = New Controls1.Label
        Me.coBlock = New Controls1.ComboBox
        Me.cbActual = New Controls1.CheckBox
        Me.SuspendLayout()
        '
        'paMain
        '
        Me.paMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.paMain.Location = New System.Drawing.Point(4, 40)
        Me.paMain.Name = "paMain"
        Me.paMain.Size = New System.Drawing.Size(777, 487)
        Me.paMain.TabIndex = 5
        '
        'pbPrint
        '
        Me.pbPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrint.AutoEllipsis = True
        Me.pbPrint.ButtonType = Controls1.PushButton.eButtonType.BUTTON_PUSH
        Me.pbPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrint.Editable = False
        Me.pbPrint.File = Nothing
        Me.pbPrint.FitToGrid = False
        Me.pbPrint.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrint.FixLanguage = False
        Me.pbPrint.HelpKeyword = Nothing
        Me.pbPrint.HelpNamespace = ""
        Me.pbPrint.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrint.HelpString = ""
        Me.pbPrint.Location = New System.Drawing.Point(4, 533)
        Me.pbPrint.Name = "pbPrint"
        Me.pbPrint.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbPrint.Report = Nothing
        Me.pbPrint.ShowHelp = False
        Me.pbPrint.Size = New System.Drawing.Size(83, 24)
        Me.pbPrint.TabIndex = 6
        Me.pbPrint.Text = "&Drucken"
        Me.pbPrint.ToolTipText = ""
        Me.pbPrint.TransparentColor = "#D4D0C8"
        Me.pbPrint.UseVisualStyleBackColor = True
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.BUTTON_PUSH
        Me.pbCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = ""
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = ""
        Me.pbCancel.Location = New System.Drawing.Point(698, 533)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 8
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UseVisualStyleBackColor = True
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.BUTTON_PUSH
        Me.pbSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSave.Editable = False
        Me.pbSave.File = Nothing
        Me.pbSave.FitToGrid = False
        Me.pbSave.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSave.FixLanguage = False
        Me.pbSave.HelpKeyword = Nothing
        Me.pbSave.HelpNamespace = ""
        Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSave.HelpString = ""
        Me.pbSave.Location = New System.Drawing.Point(609, 533)
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 7
        Me.pbSave.Text = "&Ok"
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Visible = False
        '
        'rbClinic
        '
        Me.rbClinic.AutoSize = True
        Me.rbClinic.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbClinic.Editable = False
        Me.rbClinic.FitToGrid = False
        Me.rbClinic.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbClinic.FixLanguage = False
        Me.rbClinic.Glass = False
        Me.rbClinic.GroupName = Nothing
        Me.rbClinic.HelpKeyword = Nothing
        Me.rbClinic.HelpNamespace = Nothing
        Me.rbClinic.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbClinic.HelpString = Nothing
        Me.rbClinic.Location = New System.Drawing.Point(238, 10)
        Me.rbClinic.Name = "rbClinic"
        Me.rbClinic.ShowHelp = False
        Me.rbClinic.Size = New System.Drawing.Size(103, 17)
        Me.rbClinic.TabIndex = 2
        Me.rbClinic.Text = "&Klinik Testreihen"
        Me.rbClinic.ToolTipText = ""
        Me.rbClinic.UseVisualStyleBackColor = True
        Me.rbClinic.Valence = 0
        '
        'rbDkg
        '
        Me.rbDkg.AutoSize = True
        Me.rbDkg.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDkg.Editable = False
        Me.rbDkg.FitToGrid = False
        Me.rbDkg.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbDkg.FixLanguage = False
        Me.rbDkg.Glass = False
        Me.rbDkg.GroupName = Nothing
        Me.rbDkg.HelpKeyword = Nothing
        Me.rbDkg.HelpNamespace = Nothing
        Me.rbDkg.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbDkg.HelpString = Nothing
        Me.rbDkg.Location = New System.Drawing.Point(118, 10)
        Me.rbDkg.Name = "rbDkg"
        Me.rbDkg.ShowHelp = False
        Me.rbDkg.Size = New System.Drawing.Size(101, 17)
        Me.rbDkg.TabIndex = 1
        Me.rbDkg.Text = "D&KG Testreihen"
        Me.rbDkg.ToolTipText = ""
        Me.rbDkg.UseVisualStyleBackColor = True
        Me.rbDkg.Valence = 0
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Checked = True
        Me.rbAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbAll.Editable = False
        Me.rbAll.FitToGrid = False
        Me.rbAll.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbAll.FixLanguage = False
        Me.rbAll.Glass = False
        Me.rbAll.GroupName = Nothing
        Me.rbAll.HelpKeyword = Nothing
        Me.rbAll.HelpNamespace = Nothing
        Me.rbAll.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbAll.HelpString = Nothing
        Me.rbAll.Location = New System.Drawing.Point(4, 10)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.ShowHelp = False
        Me.rbAll.Size = New System.Drawing.Size(95, 17)
        Me.rbAll.TabIndex = 0
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "Alle &Testreihen"
        Me.rbAll.ToolTipText = ""
        Me.rbAll.UseVisualStyleBackColor = True
        Me.rbAll.Valence = 0
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'lbBlock
        '
        Me.lbBlock.AutoEllipsis = True
        Me.lbBlock.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.lbBlock.Location = New System.Drawing.Point(378, 12)
        Me.lbBlock.Name = "lbBlock"
        Me.lbBlock.ShowHelp = False
        Me.lbBlock.Size = New System.Drawing.Size(67, 16)
        Me.lbBlock.TabIndex = 3
        Me.lbBlock.Text = "Block-Nr.:"
        Me.lbBlock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'coBlock
        '
        Me.coBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coBlock.AutoCompleteInList = True
        Me.coBlock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coBlock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coBlock.Editable = False
        Me.coBlock.FitToGrid = False
        Me.coBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coBlock.FixLanguage = False
        Me.coBlock.FormattingEnabled = True
        Me.coBlock.HelpKeyword = Nothing
        Me.coBlock.HelpNamespace = Nothing
        Me.coBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coBlock.HelpString = Nothing
        Me.coBlock.LanguageBox = False
        Me.coBlock.Location = New System.Drawing.Point(451, 9)
        Me.coBlock.Name = "coBlock"
        Me.coBlock.PrimaryKey = False
        Me.coBlock.PrimaryKeyIndex = 0
        Me.coBlock.ReadOnly = False
        Me.coBlock.ShowHelp = False
        Me.coBlock.Size = New System.Drawing.Size(329, 21)
        Me.coBlock.SqlStatement = Nothing
        Me.coBlock.TabIndex = 4
        Me.coBlock.ToolTipText = ""
        '
        'cbActual
        '
        Me.cbActual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbActual.AutoSize = True
        Me.cbActual.Checked = True
        Me.cbActual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbActual.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbActual.Editable = False
        Me.cbActual.FitToGrid = False
        Me.cbActual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbActual.FixLanguage = False
        Me.cbActual.Glass = False
        Me.cbActual.HelpKeyword = Nothing
        Me.cbActual.HelpNamespace = Nothing
        Me.cbActual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbActual.HelpString = Nothing
        Me.cbActual.Location = New System.Drawing.Point(97, 538)
        Me.cbActual.Name = "cbActual"
        Me.cbActual.ShowHelp = False
        Me.cbActual.Size = New System.Drawing.Size(119, 17)
        Me.cbActual.TabIndex = 9
        Me.cbActual.Text = "Nur aktuelle Blöcke"
        Me.cbActual.ToolTipText = ""
        Me.cbActual.UseVisualStyleBackColor = True
        '
        'WadTestSubstanceBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.cbActual)
        Me.Controls.Add(Me.coBlock)
        Me.Controls.Add(Me.lbBlock)
        Me.Controls.Add(Me.rbClinic)
        Me.Controls.Add(Me.rbDkg)
        Me.Controls.Add(Me.rbAll)
        Me.Controls.Add(Me.paMain)
        Me.Controls.Add(Me.pbPrint)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "WadTestSubstanceBlock"
        Me.Text = "Testsubstanzliste Testreihen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents paMain As System.Windows.Forms.Panel
    Friend WithEvents pbPrint As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents rbClinic As Controls1.RadioButton
    Friend WithEvents rbDkg As Controls1.RadioButton
    Friend WithEvents rbAll As Controls1.RadioButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents lbBlock As Controls1.Label
    Friend WithEvents coBlock As Controls1.ComboBox
    Friend WithEvents cbActual As Controls1.CheckBox
End Class
