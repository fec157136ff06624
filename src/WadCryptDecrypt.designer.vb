<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadCryptDecrypt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadCryptDecrypt))
        Me.pbDecrypt = New Controls1.PushButton()
        Me.pbCrypt = New Controls1.PushButton()
        Me.frTextViewer = New Controls1.Frame()
        Me.dfEditor = New Controls1.RichTextBoxPrintCtrl()
        Me.pbRtfToText = New Controls1.PushButton()
        Me.pbTextToRtf = New Controls1.PushButton()
        Me.frTextViewer.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbDecrypt
        '
        Me.pbDecrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDecrypt.AutoEllipsis = True
        Me.pbDecrypt.ButtonType = Controls1.PushButton.eButtonType.CancelButton
        Me.pbDecrypt.Editable = False
        Me.pbDecrypt.File = Nothing
        Me.pbDecrypt.FitToGrid = False
        Me.pbDecrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDecrypt.FixLanguage = False
        Me.pbDecrypt.HelpKeyword = Nothing
        Me.pbDecrypt.HelpNamespace = ""
        Me.pbDecrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDecrypt.HelpString = ""
        Me.pbDecrypt.Location = New System.Drawing.Point(354, 331)
        Me.pbDecrypt.Name = "pbDecrypt"
        Me.pbDecrypt.Picture = Controls1.PushButton.ePicture.none
        Me.pbDecrypt.Report = Nothing
        Me.pbDecrypt.ShowHelp = False
        Me.pbDecrypt.Size = New System.Drawing.Size(323, 24)
        Me.pbDecrypt.TabIndex = 6
        Me.pbDecrypt.Text = "&Entschlüsseln"
        Me.pbDecrypt.ToolTipText = ""
        Me.pbDecrypt.TransparentColor = "#D4D0C8"
        Me.pbDecrypt.UseVisualStyleBackColor = True
        '
        'pbCrypt
        '
        Me.pbCrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbCrypt.AutoEllipsis = True
        Me.pbCrypt.ButtonType = Controls1.PushButton.eButtonType.CancelButton
        Me.pbCrypt.Editable = False
        Me.pbCrypt.File = Nothing
        Me.pbCrypt.FitToGrid = False
        Me.pbCrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCrypt.FixLanguage = False
        Me.pbCrypt.HelpKeyword = Nothing
        Me.pbCrypt.HelpNamespace = ""
        Me.pbCrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCrypt.HelpString = ""
        Me.pbCrypt.Location = New System.Drawing.Point(8, 331)
        Me.pbCrypt.Name = "pbCrypt"
        Me.pbCrypt.Picture = Controls1.PushButton.ePicture.none
        Me.pbCrypt.Report = Nothing
        Me.pbCrypt.ShowHelp = False
        Me.pbCrypt.Size = New System.Drawing.Size(340, 24)
        Me.pbCrypt.TabIndex = 5
        Me.pbCrypt.Text = "&Verschlüsseln"
        Me.pbCrypt.ToolTipText = ""
        Me.pbCrypt.TransparentColor = "#D4D0C8"
        Me.pbCrypt.UseVisualStyleBackColor = True
        '
        'frTextViewer
        '
        Me.frTextViewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frTextViewer.Controls.Add(Me.dfEditor)
        Me.frTextViewer.Editable = False
        Me.frTextViewer.FitToGrid = False
        Me.frTextViewer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTextViewer.FixLanguage = False
        Me.frTextViewer.Glass = False
        Me.frTextViewer.Location = New System.Drawing.Point(8, 43)
        Me.frTextViewer.Name = "frTextViewer"
        Me.frTextViewer.Root = False
        Me.frTextViewer.Size = New System.Drawing.Size(669, 282)
        Me.frTextViewer.TabIndex = 4
        Me.frTextViewer.TabStop = False
        '
        'dfEditor
        '
        Me.dfEditor.AcceptsTab = True
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.BackColor = System.Drawing.SystemColors.Window
        Me.dfEditor.Editable = False
        Me.dfEditor.FitToGrid = False
        Me.dfEditor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEditor.HelpKeyword = Nothing
        Me.dfEditor.HelpNamespace = Nothing
        Me.dfEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor.HelpString = Nothing
        Me.dfEditor.Location = New System.Drawing.Point(6, 19)
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.ShowHelp = False
        Me.dfEditor.Size = New System.Drawing.Size(657, 253)
        Me.dfEditor.TabIndex = 0
        Me.dfEditor.Text = ""
        '
        'pbRtfToText
        '
        Me.pbRtfToText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRtfToText.AutoEllipsis = True
        Me.pbRtfToText.ButtonType = Controls1.PushButton.eButtonType.CancelButton
        Me.pbRtfToText.Editable = False
        Me.pbRtfToText.File = Nothing
        Me.pbRtfToText.FitToGrid = False
        Me.pbRtfToText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRtfToText.FixLanguage = False
        Me.pbRtfToText.HelpKeyword = Nothing
        Me.pbRtfToText.HelpNamespace = ""
        Me.pbRtfToText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRtfToText.HelpString = ""
        Me.pbRtfToText.Location = New System.Drawing.Point(354, 12)
        Me.pbRtfToText.Name = "pbRtfToText"
        Me.pbRtfToText.Picture = Controls1.PushButton.ePicture.none
        Me.pbRtfToText.Report = Nothing
        Me.pbRtfToText.ShowHelp = False
        Me.pbRtfToText.Size = New System.Drawing.Size(323, 24)
        Me.pbRtfToText.TabIndex = 8
        Me.pbRtfToText.Text = "&RTF -> Text"
        Me.pbRtfToText.ToolTipText = ""
        Me.pbRtfToText.TransparentColor = "#D4D0C8"
        Me.pbRtfToText.UseVisualStyleBackColor = True
        '
        'pbTextToRtf
        '
        Me.pbTextToRtf.AutoEllipsis = True
        Me.pbTextToRtf.ButtonType = Controls1.PushButton.eButtonType.CancelButton
        Me.pbTextToRtf.Editable = False
        Me.pbTextToRtf.File = Nothing
        Me.pbTextToRtf.FitToGrid = False
        Me.pbTextToRtf.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTextToRtf.FixLanguage = False
        Me.pbTextToRtf.HelpKeyword = Nothing
        Me.pbTextToRtf.HelpNamespace = ""
        Me.pbTextToRtf.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTextToRtf.HelpString = ""
        Me.pbTextToRtf.Location = New System.Drawing.Point(8, 12)
        Me.pbTextToRtf.Name = "pbTextToRtf"
        Me.pbTextToRtf.Picture = Controls1.PushButton.ePicture.none
        Me.pbTextToRtf.Report = Nothing
        Me.pbTextToRtf.ShowHelp = False
        Me.pbTextToRtf.Size = New System.Drawing.Size(340, 24)
        Me.pbTextToRtf.TabIndex = 7
        Me.pbTextToRtf.Text = "&Text -> RTF"
        Me.pbTextToRtf.ToolTipText = ""
        Me.pbTextToRtf.TransparentColor = "#D4D0C8"
        Me.pbTextToRtf.UseVisualStyleBackColor = True
        '
        'WadCryptDecrypt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 362)
        Me.Controls.Add(Me.pbRtfToText)
        Me.Controls.Add(Me.pbTextToRtf)
        Me.Controls.Add(Me.pbDecrypt)
        Me.Controls.Add(Me.pbCrypt)
        Me.Controls.Add(Me.frTextViewer)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 400)
        Me.Name = "WadCryptDecrypt"
        Me.Text = "Text Ver-/Entschlüsselung"
        Me.frTextViewer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbDecrypt As Controls1.PushButton
    Friend WithEvents pbCrypt As Controls1.PushButton
    Friend WithEvents frTextViewer As Controls1.Frame
    Friend WithEvents dfEditor As Controls1.RichTextBoxPrintCtrl
    Friend WithEvents pbRtfToText As Controls1.PushButton
    Friend WithEvents pbTextToRtf As Controls1.PushButton
End Class
