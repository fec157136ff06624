<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreviewPrint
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreviewPrint))
        Me.ppcPreview = New System.Windows.Forms.PrintPreviewControl
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.pbPrint = New System.Windows.Forms.ToolStripButton
        Me.pbPageSettings = New System.Windows.Forms.ToolStripButton
        Me.pbZoomOut = New System.Windows.Forms.ToolStripButton
        Me.coZoom = New System.Windows.Forms.ToolStripComboBox
        Me.pbZoomIn = New System.Windows.Forms.ToolStripButton
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.pbOnePage = New System.Windows.Forms.ToolStripButton
        Me.pbTwoPages = New System.Windows.Forms.ToolStripButton
        Me.pbThreePages = New System.Windows.Forms.ToolStripButton
        Me.pbFourPages = New System.Windows.Forms.ToolStripButton
        Me.pbSixPages = New System.Windows.Forms.ToolStripButton
        Me.pbEightPages = New System.Windows.Forms.ToolStripButton
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.pbFastLeft = New System.Windows.Forms.ToolStripButton
        Me.pbLeft = New System.Windows.Forms.ToolStripButton
        Me.coPage = New System.Windows.Forms.ToolStripComboBox
        Me.pbRight = New System.Windows.Forms.ToolStripButton
        Me.pbFastRight = New System.Windows.Forms.ToolStripButton
        Me.dtTimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.oPageSetupDialog = New System.Windows.Forms.PageSetupDialog
        Me.oPrintDialog = New System.Windows.Forms.PrintDialog
        Me.tsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ppcPreview
        '
        Me.ppcPreview.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ppcPreview.Location = New System.Drawing.Point(4, 30)
        Me.ppcPreview.Name = "ppcPreview"
        Me.ppcPreview.Size = New System.Drawing.Size(616, 407)
        Me.ppcPreview.TabIndex = 1
        Me.ppcPreview.UseAntiAlias = True
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pbPrint, Me.pbPageSettings, Me.pbZoomOut, Me.coZoom, Me.pbZoomIn, Me.mnuSeparator1, Me.pbOnePage, Me.pbTwoPages, Me.pbThreePages, Me.pbFourPages, Me.pbSixPages, Me.pbEightPages, Me.mnuSeparator2, Me.pbFastLeft, Me.pbLeft, Me.coPage, Me.pbRight, Me.pbFastRight})
        Me.tsMain.Location = New System.Drawing.Point(0, 0)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(624, 27)
        Me.tsMain.TabIndex = 0
        Me.tsMain.Text = "ToolStrip1"
        '
        'pbPrint
        '
        Me.pbPrint.AutoSize = False
        Me.pbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbPrint.Image = CType(resources.GetObject("pbPrint.Image"), System.Drawing.Image)
        Me.pbPrint.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbPrint.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbPrint.Name = "pbPrint"
        Me.pbPrint.Size = New System.Drawing.Size(24, 24)
        Me.pbPrint.ToolTipText = "Drucken"
        '
        'pbPageSettings
        '
        Me.pbPageSettings.AutoSize = False
        Me.pbPageSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbPageSettings.Image = CType(resources.GetObject("pbPageSettings.Image"), System.Drawing.Image)
        Me.pbPageSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbPageSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pbPageSettings.Name = "pbPageSettings"
        Me.pbPageSettings.Size = New System.Drawing.Size(24, 24)
        Me.pbPageSettings.Text = "Seite einrichten"
        '
        'pbZoomOut
        '
        Me.pbZoomOut.AutoSize = False
        Me.pbZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbZoomOut.Image = CType(resources.GetObject("pbZoomOut.Image"), System.Drawing.Image)
        Me.pbZoomOut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbZoomOut.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbZoomOut.Name = "pbZoomOut"
        Me.pbZoomOut.Size = New System.Drawing.Size(24, 24)
        Me.pbZoomOut.Text = "ToolStripButton2"
        Me.pbZoomOut.ToolTipText = "Verkleinern"
        '
        'coZoom
        '
        Me.coZoom.AutoSize = False
        Me.coZoom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coZoom.DropDownWidth = 100
        Me.coZoom.Name = "coZoom"
        Me.coZoom.Size = New System.Drawing.Size(100, 23)
        Me.coZoom.ToolTipText = "Zoom"
        '
        'pbZoomIn
        '
        Me.pbZoomIn.AutoSize = False
        Me.pbZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbZoomIn.Image = CType(resources.GetObject("pbZoomIn.Image"), System.Drawing.Image)
        Me.pbZoomIn.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbZoomIn.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbZoomIn.Name = "pbZoomIn"
        Me.pbZoomIn.Size = New System.Drawing.Size(24, 24)
        Me.pbZoomIn.Text = "ToolStripButton1"
        Me.pbZoomIn.ToolTipText = "Vergrößern"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Name = "mnuSeparator1"
        Me.mnuSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'pbOnePage
        '
        Me.pbOnePage.AutoSize = False
        Me.pbOnePage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbOnePage.Image = CType(resources.GetObject("pbOnePage.Image"), System.Drawing.Image)
        Me.pbOnePage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbOnePage.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbOnePage.Name = "pbOnePage"
        Me.pbOnePage.Size = New System.Drawing.Size(24, 24)
        Me.pbOnePage.Text = "ToolStripButton1"
        Me.pbOnePage.ToolTipText = "Ansicht eine Seite"
        '
        'pbTwoPages
        '
        Me.pbTwoPages.AutoSize = False
        Me.pbTwoPages.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbTwoPages.Image = CType(resources.GetObject("pbTwoPages.Image"), System.Drawing.Image)
        Me.pbTwoPages.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbTwoPages.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbTwoPages.Name = "pbTwoPages"
        Me.pbTwoPages.Size = New System.Drawing.Size(24, 24)
        Me.pbTwoPages.Text = "ToolStripButton2"
        Me.pbTwoPages.ToolTipText = "Ansicht zwei Seiten"
        '
        'pbThreePages
        '
        Me.pbThreePages.AutoSize = False
        Me.pbThreePages.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbThreePages.Image = CType(resources.GetObject("pbThreePages.Image"), System.Drawing.Image)
        Me.pbThreePages.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbThreePages.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbThreePages.Name = "pbThreePages"
        Me.pbThreePages.Size = New System.Drawing.Size(24, 24)
        Me.pbThreePages.Text = "ToolStripButton4"
        Me.pbThreePages.ToolTipText = "Ansicht drei Seiten"
        '
        'pbFourPages
        '
        Me.pbFourPages.AutoSize = False
        Me.pbFourPages.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbFourPages.Image = CType(resources.GetObject("pbFourPages.Image"), System.Drawing.Image)
        Me.pbFourPages.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbFourPages.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbFourPages.Name = "pbFourPages"
        Me.pbFourPages.Size = New System.Drawing.Size(24, 24)
        Me.pbFourPages.Text = "ToolStripButton3"
        Me.pbFourPages.ToolTipText = "Ansicht vier Seiten"
        '
        'pbSixPages
        '
        Me.pbSixPages.AutoSize = False
        Me.pbSixPages.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbSixPages.Image = CType(resources.GetObject("pbSixPages.Image"), System.Drawing.Image)
        Me.pbSixPages.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbSixPages.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbSixPages.Name = "pbSixPages"
        Me.pbSixPages.Size = New System.Drawing.Size(24, 24)
        Me.pbSixPages.Text = "ToolStripButton5"
        Me.pbSixPages.ToolTipText = "Ansicht sechs Seiten"
        '
        'pbEightPages
        '
        Me.pbEightPages.AutoSize = False
        Me.pbEightPages.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbEightPages.Image = CType(resources.GetObject("pbEightPages.Image"), System.Drawing.Image)
        Me.pbEightPages.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbEightPages.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbEightPages.Name = "pbEightPages"
        Me.pbEightPages.Size = New System.Drawing.Size(24, 24)
        Me.pbEightPages.Text = "ToolStripButton5"
        Me.pbEightPages.ToolTipText = "Ansicht acht Seiten"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        Me.mnuSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'pbFastLeft
        '
        Me.pbFastLeft.AutoSize = False
        Me.pbFastLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbFastLeft.Image = CType(resources.GetObject("pbFastLeft.Image"), System.Drawing.Image)
        Me.pbFastLeft.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbFastLeft.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbFastLeft.Name = "pbFastLeft"
        Me.pbFastLeft.Size = New System.Drawing.Size(24, 24)
        Me.pbFastLeft.Text = "ToolStripButton3"
        Me.pbFastLeft.ToolTipText = "Erste Seite"
        '
        'pbLeft
        '
        Me.pbLeft.AutoSize = False
        Me.pbLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbLeft.Image = CType(resources.GetObject("pbLeft.Image"), System.Drawing.Image)
        Me.pbLeft.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbLeft.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbLeft.Name = "pbLeft"
        Me.pbLeft.Size = New System.Drawing.Size(24, 24)
        Me.pbLeft.Text = "ToolStripButton4"
        Me.pbLeft.ToolTipText = "Vorhergehende Seite"
        '
        'coPage
        '
        Me.coPage.AutoSize = False
        Me.coPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPage.Name = "coPage"
        Me.coPage.Size = New System.Drawing.Size(60, 23)
        Me.coPage.ToolTipText = "Seite"
        '
        'pbRight
        '
        Me.pbRight.AutoSize = False
        Me.pbRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbRight.Image = CType(resources.GetObject("pbRight.Image"), System.Drawing.Image)
        Me.pbRight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbRight.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbRight.Name = "pbRight"
        Me.pbRight.Size = New System.Drawing.Size(24, 24)
        Me.pbRight.Text = "ToolStripButton5"
        Me.pbRight.ToolTipText = "Nächste Seite"
        '
        'pbFastRight
        '
        Me.pbFastRight.AutoSize = False
        Me.pbFastRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pbFastRight.Image = CType(resources.GetObject("pbFastRight.Image"), System.Drawing.Image)
        Me.pbFastRight.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.pbFastRight.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.pbFastRight.Name = "pbFastRight"
        Me.pbFastRight.Size = New System.Drawing.Size(24, 24)
        Me.pbFastRight.Text = "ToolStripButton6"
        Me.pbFastRight.ToolTipText = "Letzte Seite"
        '
        'oPrintDialog
        '
        Me.oPrintDialog.AllowCurrentPage = True
        Me.oPrintDialog.AllowSelection = True
        Me.oPrintDialog.PrintToFile = True
        Me.oPrintDialog.UseEXDialog = True
        '
        'PreviewPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.ppcPreview)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(550, 480)
        Me.Name = "PreviewPrint"
        Me.Text = "Seitenansicht"
        Me.tsMain.ResumeLayout(False)
        Me.tsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ppcPreview As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents pbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pbOnePage As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbTwoPages As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbFourPages As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbThreePages As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pbSixPages As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents coZoom As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents pbZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbFastLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbFastRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtTimerStart As System.Windows.Forms.Timer
    Friend WithEvents coPage As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents pbPageSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents oPageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents oPrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents pbEightPages As System.Windows.Forms.ToolStripButton
End Class
