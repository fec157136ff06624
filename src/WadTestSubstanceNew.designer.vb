<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadTestSubstanceNew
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
		Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTestSubstanceNew))
		Me.pbDeleteSearch = New Controls1.PushButton
		Me.pbSearch = New Controls1.PushButton
		Me.dfSearch = New Controls1.DataField
		Me.lbSelect = New Controls1.Label
		Me.cbActual = New Controls1.CheckBox
		Me.paMain = New System.Windows.Forms.Panel
		Me.pbPrint = New Controls1.PushButton
		Me.pbCancel = New Controls1.PushButton
		Me.pbSave = New Controls1.PushButton
		Me.lbInci = New Controls1.Label
		Me.dfInci = New Controls1.DataField
		Me.pbNew = New Controls1.PushButton
		Me.hpHelp = New System.Windows.Forms.HelpProvider
		Me.SuspendLayout()
		'
		'pbDeleteSearch
		'
		Me.pbDeleteSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pbDeleteSearch.AutoEllipsis = True
		Me.pbDeleteSearch.FixLanguage = False
		Me.pbDeleteSearch.HelpKeyword = Nothing
		Me.pbDeleteSearch.HelpNamespace = ""
		Me.pbDeleteSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.pbDeleteSearch.HelpString = ""
		Me.pbDeleteSearch.Location = New System.Drawing.Point(528, 9)
		Me.pbDeleteSearch.Name = "pbDeleteSearch"
		Me.pbDeleteSearch.Picture = Controls1.PushButton.ePicture.Nothing
		Me.pbDeleteSearch.ShowHelp = False
		Me.pbDeleteSearch.Size = New System.Drawing.Size(103, 24)
		Me.pbDeleteSearch.TabIndex = 3
		Me.pbDeleteSearch.Text = "Filter &entfernen"
		Me.pbDeleteSearch.ToolTipText = ""
		Me.pbDeleteSearch.TransparentColor = "#D4D0C8"
		Me.pbDeleteSearch.UseVisualStyleBackColor = True
		'
		'pbSearch
		'
		Me.pbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pbSearch.AutoEllipsis = True
		Me.pbSearch.FixLanguage = False
		Me.pbSearch.HelpKeyword = Nothing
		Me.pbSearch.HelpNamespace = ""
		Me.pbSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.pbSearch.HelpString = ""
		Me.pbSearch.Location = New System.Drawing.Point(419, 9)
		Me.pbSearch.Name = "pbSearch"
		Me.pbSearch.Picture = Controls1.PushButton.ePicture.Nothing
		Me.pbSearch.ShowHelp = False
		Me.pbSearch.Size = New System.Drawing.Size(103, 24)
		Me.pbSearch.TabIndex = 2
		Me.pbSearch.Text = "&Filter"
		Me.pbSearch.ToolTipText = ""
		Me.pbSearch.TransparentColor = "#D4D0C8"
		Me.pbSearch.UseVisualStyleBackColor = True
		'
		'dfSearch
		'
		Me.dfSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.dfSearch.AutoTime = False
		Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
		Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.Text
		Me.dfSearch.ErrorProvider = True
		Me.dfSearch.FixLanguage = False
		Me.dfSearch.Format = ""
		Me.dfSearch.HelpKeyword = Nothing
		Me.dfSearch.HelpNamespace = Nothing
		Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.dfSearch.HelpString = Nothing
		Me.dfSearch.Location = New System.Drawing.Point(130, 11)
		Me.dfSearch.Mask = ""
		Me.dfSearch.MaxLength = 80
		Me.dfSearch.MaxValue = 0
		Me.dfSearch.MinValue = 0
		Me.dfSearch.Name = "dfSearch"
		Me.dfSearch.ReadOnlyField = False
		Me.dfSearch.ShowHelp = False
		Me.dfSearch.Size = New System.Drawing.Size(272, 20)
		Me.dfSearch.SubMask = ""
		Me.dfSearch.TabIndex = 1
		Me.dfSearch.ToolTipText = ""
		Me.dfSearch.Value = ""
		'
		'lbSelect
		'
		Me.lbSelect.AutoEllipsis = True
		Me.lbSelect.AutoSize = True
		Me.lbSelect.FixLanguage = False
		Me.lbSelect.Glass = False
		Me.lbSelect.HelpKeyword = Nothing
		Me.lbSelect.HelpNamespace = Nothing
		Me.lbSelect.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbSelect.HelpString = Nothing
		Me.lbSelect.Location = New System.Drawing.Point(3, 15)
		Me.lbSelect.Name = "lbSelect"
		Me.lbSelect.ShowHelp = False
		Me.lbSelect.Size = New System.Drawing.Size(107, 13)
		Me.lbSelect.TabIndex = 0
		Me.lbSelect.Text = "(Test) &Substanzname"
		'
		'cbActual
		'
		Me.cbActual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cbActual.AutoSize = True
		Me.cbActual.FixLanguage = False
		Me.cbActual.Glass = False
		Me.cbActual.HelpKeyword = Nothing
		Me.cbActual.HelpNamespace = Nothing
		Me.cbActual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.cbActual.HelpString = Nothing
		Me.cbActual.Location = New System.Drawing.Point(319, 535)
		Me.cbActual.Name = "cbActual"
		Me.cbActual.ShowHelp = False
		Me.cbActual.Size = New System.Drawing.Size(119, 17)
		Me.cbActual.TabIndex = 9
		Me.cbActual.Text = "Nur aktuelle &Blöcke"
		Me.cbActual.ToolTipText = ""
		Me.cbActual.UseVisualStyleBackColor = True
		Me.cbActual.Visible = False
		'
		'paMain
		'
		Me.paMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.paMain.Location = New System.Drawing.Point(4, 69)
		Me.paMain.Name = "paMain"
		Me.paMain.Size = New System.Drawing.Size(627, 453)
		Me.paMain.TabIndex = 7
		'
		'pbPrint
		'
		Me.pbPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.pbPrint.AutoEllipsis = True
		Me.pbPrint.FixLanguage = False
		Me.pbPrint.HelpKeyword = Nothing
		Me.pbPrint.HelpNamespace = ""
		Me.pbPrint.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.pbPrint.HelpString = ""
		Me.pbPrint.Location = New System.Drawing.Point(219, 530)
		Me.pbPrint.Name = "pbPrint"
		Me.pbPrint.Picture = Controls1.PushButton.ePicture.Nothing
		Me.pbPrint.ShowHelp = False
		Me.pbPrint.Size = New System.Drawing.Size(83, 24)
		Me.pbPrint.TabIndex = 10
		Me.pbPrint.Text = "&Drucken"
		Me.pbPrint.ToolTipText = ""
		Me.pbPrint.TransparentColor = "#D4D0C8"
		Me.pbPrint.UseVisualStyleBackColor = True
		Me.pbPrint.Visible = False
		'
		'pbCancel
		'
		Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pbCancel.AutoEllipsis = True
		Me.pbCancel.FixLanguage = False
		Me.pbCancel.HelpKeyword = Nothing
		Me.pbCancel.HelpNamespace = ""
		Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.pbCancel.HelpString = ""
		Me.pbCancel.Location = New System.Drawing.Point(547, 530)
		Me.pbCancel.Name = "pbCancel"
		Me.pbCancel.Picture = Controls1.PushButton.ePicture.Nothing
		Me.pbCancel.ShowHelp = False
		Me.pbCancel.Size = New System.Drawing.Size(83, 24)
		Me.pbCancel.TabIndex = 11
		Me.pbCancel.Text = "&Abbrechen"
		Me.pbCancel.ToolTipText = ""
		Me.pbCancel.TransparentColor = "#D4D0C8"
		Me.pbCancel.UseVisualStyleBackColor = True
		'
		'pbSave
		'
		Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.pbSave.AutoEllipsis = True
		Me.pbSave.FixLanguage = False
		Me.pbSave.HelpKeyword = Nothing
		Me.pbSave.HelpNamespace = ""
		Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.pbSave.HelpString = ""
		Me.pbSave.Location = New System.Drawing.Point(6, 530)
		Me.pbSave.Name = "pbSave"
		Me.pbSave.Picture = Controls1.PushButton.ePicture.Nothing
		Me.pbSave.ShowHelp = False
		Me.pbSave.Size = New System.Drawing.Size(83, 24)
		Me.pbSave.TabIndex = 8
		Me.pbSave.Text = "Ok"
		Me.pbSave.ToolTipText = ""
		Me.pbSave.TransparentColor = "#D4D0C8"
		Me.pbSave.UseVisualStyleBackColor = True
		'
		'lbInci
		'
		Me.lbInci.AutoEllipsis = True
		Me.lbInci.AutoSize = True
		Me.lbInci.FixLanguage = False
		Me.lbInci.Glass = False
		Me.lbInci.HelpKeyword = Nothing
		Me.lbInci.HelpNamespace = Nothing
		Me.lbInci.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.lbInci.HelpString = Nothing
		Me.lbInci.Location = New System.Drawing.Point(3, 45)
		Me.lbInci.Name = "lbInci"
		Me.lbInci.ShowHelp = False
		Me.lbInci.Size = New System.Drawing.Size(107, 13)
		Me.lbInci.TabIndex = 4
		Me.lbInci.Text = "&INCI Name (Optional)"
		'
		'dfInci
		'
		Me.dfInci.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.dfInci.AutoTime = False
		Me.dfInci.BackColor = System.Drawing.SystemColors.Window
		Me.dfInci.DataFieldType = Controls1.DataField.eFieldType.Text
		Me.dfInci.ErrorProvider = True
		Me.dfInci.FixLanguage = False
		Me.dfInci.Format = ""
		Me.dfInci.HelpKeyword = Nothing
		Me.dfInci.HelpNamespace = Nothing
		Me.dfInci.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.dfInci.HelpString = Nothing
		Me.dfInci.Location = New System.Drawing.Point(130, 41)
		Me.dfInci.Mask = ""
		Me.dfInci.MaxLength = 50
		Me.dfInci.MaxValue = 0
		Me.dfInci.MinValue = 0
		Me.dfInci.Name = "dfInci"
		Me.dfInci.ReadOnlyField = False
		Me.dfInci.ShowHelp = False
		Me.dfInci.Size = New System.Drawing.Size(272, 20)
		Me.dfInci.SubMask = ""
		Me.dfInci.TabIndex = 5
		Me.dfInci.ToolTipText = ""
		Me.dfInci.Value = ""
		'
		'pbNew
		'
		Me.pbNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pbNew.AutoEllipsis = True
		Me.pbNew.FixLanguage = False
		Me.pbNew.HelpKeyword = Nothing
		Me.pbNew.HelpNamespace = ""
		Me.pbNew.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
		Me.pbNew.HelpString = ""
		Me.pbNew.Location = New System.Drawing.Point(419, 39)
		Me.pbNew.Name = "pbNew"
		Me.pbNew.Picture = Controls1.PushButton.ePicture.Nothing
		Me.pbNew.ShowHelp = False
		Me.pbNew.Size = New System.Drawing.Size(211, 24)
		Me.pbNew.TabIndex = 6
		Me.pbNew.Text = "Substan&z anlegen"
		Me.pbNew.ToolTipText = ""
		Me.pbNew.TransparentColor = "#D4D0C8"
		Me.pbNew.UseVisualStyleBackColor = True
		'
		'hpHelp
		'
		Me.hpHelp.HelpNamespace = "cynedex.chm"
		'
		'WadTestSubstanceNew
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(634, 562)
		Me.Controls.Add(Me.pbNew)
		Me.Controls.Add(Me.dfInci)
		Me.Controls.Add(Me.lbInci)
		Me.Controls.Add(Me.pbDeleteSearch)
		Me.Controls.Add(Me.pbSearch)
		Me.Controls.Add(Me.dfSearch)
		Me.Controls.Add(Me.lbSelect)
		Me.Controls.Add(Me.cbActual)
		Me.Controls.Add(Me.paMain)
		Me.Controls.Add(Me.pbPrint)
		Me.Controls.Add(Me.pbCancel)
		Me.Controls.Add(Me.pbSave)
		Me.DoubleBuffered = True
		Me.Icon = CType(Resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MinimumSize = New System.Drawing.Size(500, 400)
		Me.Name = "WadTestSubstanceNew"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Liste aller Testsubstanzen in den Testblöcken / Neue Substanz anlegen"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents pbDeleteSearch As Controls1.PushButton
    Friend WithEvents pbSearch As Controls1.PushButton
    Friend WithEvents dfSearch As Controls1.DataField
    Friend WithEvents lbSelect As Controls1.Label
    Friend WithEvents cbActual As Controls1.CheckBox
    Friend WithEvents paMain As System.Windows.Forms.Panel
    Friend WithEvents pbPrint As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents lbInci As Controls1.Label
    Friend WithEvents dfInci As Controls1.DataField
    Friend WithEvents pbNew As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
