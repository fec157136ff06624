<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorLog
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
        Me.dfText = New Controls1.DataField
        Me.pbExit = New Controls1.PushButton
        Me.pbWriteLog = New Controls1.PushButton
        Me.pbClose = New Controls1.PushButton
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog
        Me.pbRestart = New Controls1.PushButton
        Me.SuspendLayout()
        '
        'dfText
        '
        Me.dfText.AutoTime = False
        Me.dfText.BackColor = System.Drawing.SystemColors.Control
        Me.dfText.Code = Nothing
        Me.dfText.DataFieldType = Controls1.DataField.eFieldType.Data
        Me.dfText.Editable = False
        Me.dfText.ErrorProvider = True
        Me.dfText.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfText.FitToGrid = False
        Me.dfText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfText.FixLanguage = False
        Me.dfText.Format = ""
        Me.dfText.HelpKeyword = Nothing
        Me.dfText.HelpNamespace = Nothing
        Me.dfText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfText.HelpString = Nothing
        Me.dfText.Location = New System.Drawing.Point(14, 14)
        Me.dfText.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfText.Mark = False
        Me.dfText.Mask = ""
        Me.dfText.MaxValue = 0
        Me.dfText.MinValue = 0
        Me.dfText.Multiline = True
        Me.dfText.Name = "dfText"
        Me.dfText.OldName = ""
        Me.dfText.PrimaryKey = False
        Me.dfText.PrimaryKeyIndex = 0
        Me.dfText.ReadOnly = True
        Me.dfText.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfText.ReadOnlyField = True
        Me.dfText.ReducedEditable = False
        Me.dfText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.dfText.ShowHelp = False
        Me.dfText.Size = New System.Drawing.Size(706, 461)
        Me.dfText.SubMask = ""
        Me.dfText.TabIndex = 4
        Me.dfText.TextOnlyEditable = False
        Me.dfText.ToolTipText = ""
        Me.dfText.Valence = 0
        Me.dfText.Value = ""
        Me.dfText.WordWrap = False
        '
        'pbExit
        '
        Me.pbExit.ButtonType = Controls1.PushButton.eButtonType.NoEffect
        Me.pbExit.Code = Nothing
        Me.pbExit.Editable = False
        Me.pbExit.File = Nothing
        Me.pbExit.FileFilter = Nothing
        Me.pbExit.FitToGrid = False
        Me.pbExit.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbExit.FixLanguage = False
        Me.pbExit.HelpKeyword = Nothing
        Me.pbExit.HelpNamespace = Nothing
        Me.pbExit.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbExit.HelpString = Nothing
        Me.pbExit.Location = New System.Drawing.Point(252, 482)
        Me.pbExit.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbExit.Mark = False
        Me.pbExit.Name = "pbExit"
        Me.pbExit.Picture = Controls1.PushButton.ePicture.NoPicture
        Me.pbExit.ReducedEditable = False
        Me.pbExit.Report = Nothing
        Me.pbExit.ShowHelp = False
        Me.pbExit.Size = New System.Drawing.Size(152, 27)
        Me.pbExit.TabIndex = 2
        Me.pbExit.Text = "&Beenden"
        Me.pbExit.TextOnlyEditable = False
        Me.pbExit.ToolTipText = ""
        Me.pbExit.TransparentColor = "#D4D0C8"
        Me.pbExit.UserdefindPicture = Nothing
        Me.pbExit.UseVisualStyleBackColor = True
        Me.pbExit.Valence = 0
        '
        'pbWriteLog
        '
        Me.pbWriteLog.ButtonType = Controls1.PushButton.eButtonType.NoEffect
        Me.pbWriteLog.Code = Nothing
        Me.pbWriteLog.Editable = False
        Me.pbWriteLog.File = Nothing
        Me.pbWriteLog.FileFilter = Nothing
        Me.pbWriteLog.FitToGrid = False
        Me.pbWriteLog.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbWriteLog.FixLanguage = False
        Me.pbWriteLog.HelpKeyword = Nothing
        Me.pbWriteLog.HelpNamespace = Nothing
        Me.pbWriteLog.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbWriteLog.HelpString = Nothing
        Me.pbWriteLog.Location = New System.Drawing.Point(93, 482)
        Me.pbWriteLog.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbWriteLog.Mark = False
        Me.pbWriteLog.Name = "pbWriteLog"
        Me.pbWriteLog.Picture = Controls1.PushButton.ePicture.NoPicture
        Me.pbWriteLog.ReducedEditable = False
        Me.pbWriteLog.Report = Nothing
        Me.pbWriteLog.ShowHelp = False
        Me.pbWriteLog.Size = New System.Drawing.Size(152, 27)
        Me.pbWriteLog.TabIndex = 3
        Me.pbWriteLog.Text = "&Fehlerbericht erstellen"
        Me.pbWriteLog.TextOnlyEditable = False
        Me.pbWriteLog.ToolTipText = ""
        Me.pbWriteLog.TransparentColor = "#D4D0C8"
        Me.pbWriteLog.UserdefindPicture = Nothing
        Me.pbWriteLog.UseVisualStyleBackColor = True
        Me.pbWriteLog.Valence = 0
        '
        'pbClose
        '
        Me.pbClose.ButtonType = Controls1.PushButton.eButtonType.NoEffect
        Me.pbClose.Code = Nothing
        Me.pbClose.Editable = False
        Me.pbClose.File = Nothing
        Me.pbClose.FileFilter = Nothing
        Me.pbClose.FitToGrid = False
        Me.pbClose.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbClose.FixLanguage = False
        Me.pbClose.HelpKeyword = Nothing
        Me.pbClose.HelpNamespace = Nothing
        Me.pbClose.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbClose.HelpString = Nothing
        Me.pbClose.Location = New System.Drawing.Point(569, 482)
        Me.pbClose.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbClose.Mark = False
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Picture = Controls1.PushButton.ePicture.NoPicture
        Me.pbClose.ReducedEditable = False
        Me.pbClose.Report = Nothing
        Me.pbClose.ShowHelp = False
        Me.pbClose.Size = New System.Drawing.Size(152, 27)
        Me.pbClose.TabIndex = 0
        Me.pbClose.Text = "&Weiter"
        Me.pbClose.TextOnlyEditable = False
        Me.pbClose.ToolTipText = ""
        Me.pbClose.TransparentColor = "#D4D0C8"
        Me.pbClose.UserdefindPicture = Nothing
        Me.pbClose.UseVisualStyleBackColor = True
        Me.pbClose.Valence = 0
        '
        'ofdSave
        '
        '
        'pbRestart
        '
        Me.pbRestart.ButtonType = Controls1.PushButton.eButtonType.NoEffect
        Me.pbRestart.Code = Nothing
        Me.pbRestart.Editable = False
        Me.pbRestart.File = Nothing
        Me.pbRestart.FileFilter = Nothing
        Me.pbRestart.FitToGrid = False
        Me.pbRestart.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRestart.FixLanguage = False
        Me.pbRestart.HelpKeyword = Nothing
        Me.pbRestart.HelpNamespace = Nothing
        Me.pbRestart.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRestart.HelpString = Nothing
        Me.pbRestart.Location = New System.Drawing.Point(411, 482)
        Me.pbRestart.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbRestart.Mark = False
        Me.pbRestart.Name = "pbRestart"
        Me.pbRestart.Picture = Controls1.PushButton.ePicture.NoPicture
        Me.pbRestart.ReducedEditable = False
        Me.pbRestart.Report = Nothing
        Me.pbRestart.ShowHelp = False
        Me.pbRestart.Size = New System.Drawing.Size(152, 27)
        Me.pbRestart.TabIndex = 1
        Me.pbRestart.Text = "&Neu starten"
        Me.pbRestart.TextOnlyEditable = False
        Me.pbRestart.ToolTipText = ""
        Me.pbRestart.TransparentColor = "#D4D0C8"
        Me.pbRestart.UserdefindPicture = Nothing
        Me.pbRestart.UseVisualStyleBackColor = True
        Me.pbRestart.Valence = 0
        '
        'ErrorLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 523)
        Me.Controls.Add(Me.pbRestart)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.pbWriteLog)
        Me.Controls.Add(Me.pbExit)
        Me.Controls.Add(Me.dfText)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "ErrorLog"
        Me.Text = "Unerwarteter Ausnahmefehler"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dfText As Controls1.DataField
    Friend WithEvents pbExit As Controls1.PushButton
    Friend WithEvents pbWriteLog As Controls1.PushButton
    Friend WithEvents pbClose As Controls1.PushButton
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pbRestart As Controls1.PushButton
End Class
