<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadTestSubstanceSelect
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTestSubstanceSelect))
    Me.pbPrint = New Controls1.PushButton
    Me.pbCancel = New Controls1.PushButton
    Me.pbSave = New Controls1.PushButton
    Me.paMain = New System.Windows.Forms.Panel
    Me.lbSelect = New Controls1.Label
    Me.dfSearch = New Controls1.DataField
    Me.pbDeleteSearch = New Controls1.PushButton
    Me.pbSearch = New Controls1.PushButton
    Me.hpHelp = New System.Windows.Forms.HelpProvider
    Me.SuspendLayout()
    '
    'pbPrint
    '
    Me.pbPrint.Anchor = System.Windows.Forms.AnchorStyles.Bottom _
                Or System.Windows.Forms.AnchorStyles.Left
    Me.pbPrint.AutoEllipsis = True
    Me.pbPrint.FixLanguage = False
    Me.pbPrint.HelpKeyword = Nothing
    Me.pbPrint.HelpNamespace = ""
    Me.pbPrint.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.pbPrint.HelpString = ""
    Me.pbPrint.Location = New System.Drawing.Point(343, 533)
    Me.pbPrint.Name = "pbPrint"
    Me.pbPrint.Picture = Controls1.PushButton.ePicture.None
    Me.pbPrint.ShowHelp = False
    Me.pbPrint.Size = New System.Drawing.Size(83, 24)
    Me.pbPrint.TabIndex = 6
    Me.pbPrint.Text = "&Drucken"
    Me.pbPrint.ToolTipText = ""
    Me.pbPrint.TransparentColor = "#D4D0C8"
    Me.pbPrint.UseVisualStyleBackColor = True
    Me.pbPrint.Visible = False
    '
    'pbCancel
    '
    Me.pbCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom _
                Or System.Windows.Forms.AnchorStyles.Right
    Me.pbCancel.AutoEllipsis = True
    Me.pbCancel.FixLanguage = False
    Me.pbCancel.HelpKeyword = Nothing
    Me.pbCancel.HelpNamespace = ""
    Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.pbCancel.HelpString = ""
    Me.pbCancel.Location = New System.Drawing.Point(547, 533)
    Me.pbCancel.Name = "pbCancel"
    Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
    Me.pbCancel.ShowHelp = False
    Me.pbCancel.Size = New System.Drawing.Size(83, 24)
    Me.pbCancel.TabIndex = 7
    Me.pbCancel.Text = "&Abbrechen"
    Me.pbCancel.ToolTipText = ""
    Me.pbCancel.TransparentColor = "#D4D0C8"
    Me.pbCancel.UseVisualStyleBackColor = True
    '
    'pbSave
    '
    Me.pbSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom _
                Or System.Windows.Forms.AnchorStyles.Left
    Me.pbSave.AutoEllipsis = True
    Me.pbSave.FixLanguage = False
    Me.pbSave.HelpKeyword = Nothing
    Me.pbSave.HelpNamespace = ""
    Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.pbSave.HelpString = ""
    Me.pbSave.Location = New System.Drawing.Point(3, 533)
    Me.pbSave.Name = "pbSave"
    Me.pbSave.Picture = Controls1.PushButton.ePicture.None
    Me.pbSave.ShowHelp = False
    Me.pbSave.Size = New System.Drawing.Size(83, 24)
    Me.pbSave.TabIndex = 5
    Me.pbSave.Text = "&Ok"
    Me.pbSave.ToolTipText = ""
    Me.pbSave.TransparentColor = "#D4D0C8"
    Me.pbSave.UseVisualStyleBackColor = True
    '
    'paMain
    '
    Me.paMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.paMain.Location = New System.Drawing.Point(3, 40)
    Me.paMain.Name = "paMain"
    Me.paMain.Size = New System.Drawing.Size(627, 487)
    Me.paMain.TabIndex = 4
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
    Me.lbSelect.Location = New System.Drawing.Point(3, 12)
    Me.lbSelect.Name = "lbSelect"
    Me.lbSelect.ShowHelp = False
    Me.lbSelect.Size = New System.Drawing.Size(103, 13)
    Me.lbSelect.TabIndex = 0
    Me.lbSelect.Text = "(Test) &Substanzwahl"
    '
    'dfSearch
    '
    Me.dfSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dfSearch.AutoTime = False
    Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
    Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.[String]
    Me.dfSearch.ErrorProvider = True
    Me.dfSearch.FixLanguage = False
    Me.dfSearch.Format = ""
    Me.dfSearch.HelpKeyword = Nothing
    Me.dfSearch.HelpNamespace = Nothing
    Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfSearch.HelpString = Nothing
    Me.dfSearch.Location = New System.Drawing.Point(130, 9)
    Me.dfSearch.Mask = ""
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
    'pbDeleteSearch
    '
    Me.pbDeleteSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pbDeleteSearch.AutoEllipsis = True
    Me.pbDeleteSearch.FixLanguage = False
    Me.pbDeleteSearch.HelpKeyword = Nothing
    Me.pbDeleteSearch.HelpNamespace = ""
    Me.pbDeleteSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.pbDeleteSearch.HelpString = ""
    Me.pbDeleteSearch.Location = New System.Drawing.Point(527, 6)
    Me.pbDeleteSearch.Name = "pbDeleteSearch"
    Me.pbDeleteSearch.Picture = Controls1.PushButton.ePicture.None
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
    Me.pbSearch.Location = New System.Drawing.Point(418, 6)
    Me.pbSearch.Name = "pbSearch"
    Me.pbSearch.Picture = Controls1.PushButton.ePicture.None
    Me.pbSearch.ShowHelp = False
    Me.pbSearch.Size = New System.Drawing.Size(103, 24)
    Me.pbSearch.TabIndex = 2
    Me.pbSearch.Text = "&Filter"
    Me.pbSearch.ToolTipText = ""
    Me.pbSearch.TransparentColor = "#D4D0C8"
    Me.pbSearch.UseVisualStyleBackColor = True
    '
    'hpHelp
    '
    Me.hpHelp.HelpNamespace = "cynedex.chm"
    '
    'WadTestSubstanceSelect
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(634, 562)
    Me.Controls.Add(Me.pbDeleteSearch)
    Me.Controls.Add(Me.pbSearch)
    Me.Controls.Add(Me.dfSearch)
    Me.Controls.Add(Me.lbSelect)
    Me.Controls.Add(Me.paMain)
    Me.Controls.Add(Me.pbPrint)
    Me.Controls.Add(Me.pbCancel)
    Me.Controls.Add(Me.pbSave)
    Me.DoubleBuffered = True
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MinimumSize = New System.Drawing.Size(500, 400)
    Me.Name = "WadTestSubstanceSelect"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Liste aller Testsubstanzen in den aktuellen Testblöcken"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents pbPrint As Controls1.PushButton
  Friend WithEvents pbCancel As Controls1.PushButton
  Friend WithEvents pbSave As Controls1.PushButton
  Friend WithEvents paMain As System.Windows.Forms.Panel
  Friend WithEvents lbSelect As Controls1.Label
  Friend WithEvents dfSearch As Controls1.DataField
  Friend WithEvents pbDeleteSearch As Controls1.PushButton
  Friend WithEvents pbSearch As Controls1.PushButton
  Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
