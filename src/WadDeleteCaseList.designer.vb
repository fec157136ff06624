<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadDeleteCaseList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadDeleteCaseList))
        Me.pbCancel = New Controls1.PushButton
        Me.frDeleteList = New Controls1.Frame
        Me.dfDeleteList = New Controls1.RichTextBoxPrintCtrl
        Me.pbDelete = New Controls1.PushButton
        Me.pbHold = New Controls1.PushButton
        Me.tssStatus = New System.Windows.Forms.StatusStrip
        Me.prbStat = New System.Windows.Forms.ToolStripProgressBar
        Me.lbStat = New System.Windows.Forms.ToolStripStatusLabel
        Me.bgwDelete = New System.ComponentModel.BackgroundWorker
        Me.frDeleteList.SuspendLayout()
        Me.tssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = ""
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = ""
        Me.pbCancel.Location = New System.Drawing.Point(693, 448)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.NORMAL
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 13
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValence.NORMAL
        '
        'frDeleteList
        '
        Me.frDeleteList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frDeleteList.Controls.Add(Me.dfDeleteList)
        Me.frDeleteList.Editable = False
        Me.frDeleteList.FitToGrid = False
        Me.frDeleteList.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDeleteList.FixLanguage = False
        Me.frDeleteList.Glass = False
        Me.frDeleteList.Location = New System.Drawing.Point(14, 14)
        Me.frDeleteList.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frDeleteList.Mark = False
        Me.frDeleteList.Name = "frDeleteList"
        Me.frDeleteList.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frDeleteList.ReducedEditable = False
        Me.frDeleteList.Root = False
        Me.frDeleteList.Size = New System.Drawing.Size(776, 427)
        Me.frDeleteList.TabIndex = 12
        Me.frDeleteList.TabStop = False
        Me.frDeleteList.TextOnlyEditable = False
        Me.frDeleteList.TranslateDeleteQuestion = ""
        '
        'dfDeleteList
        '
        Me.dfDeleteList.AcceptsTab = True
        Me.dfDeleteList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDeleteList.Code = Nothing
        Me.dfDeleteList.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDeleteList.Editable = False
        Me.dfDeleteList.FitToGrid = False
        Me.dfDeleteList.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDeleteList.HelpKeyword = Nothing
        Me.dfDeleteList.HelpNamespace = Nothing
        Me.dfDeleteList.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDeleteList.HelpString = Nothing
        Me.dfDeleteList.Location = New System.Drawing.Point(7, 17)
        Me.dfDeleteList.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDeleteList.Mark = False
        Me.dfDeleteList.Name = "dfDeleteList"
        Me.dfDeleteList.OldName = ""
        Me.dfDeleteList.ReducedEditable = False
        Me.dfDeleteList.ShowHelp = False
        Me.dfDeleteList.Size = New System.Drawing.Size(761, 402)
        Me.dfDeleteList.TabIndex = 0
        Me.dfDeleteList.Text = ""
        Me.dfDeleteList.WordWrap = False
        '
        'pbDelete
        '
        Me.pbDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbDelete.AutoEllipsis = True
        Me.pbDelete.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbDelete.Code = Nothing
        Me.pbDelete.Editable = False
        Me.pbDelete.File = Nothing
        Me.pbDelete.FileFilter = Nothing
        Me.pbDelete.FitToGrid = False
        Me.pbDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDelete.FixLanguage = False
        Me.pbDelete.HelpKeyword = Nothing
        Me.pbDelete.HelpNamespace = ""
        Me.pbDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDelete.HelpString = ""
        Me.pbDelete.Location = New System.Drawing.Point(14, 448)
        Me.pbDelete.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDelete.Mark = False
        Me.pbDelete.Name = "pbDelete"
        Me.pbDelete.Picture = Controls1.PushButton.ePicture.NORMAL
        Me.pbDelete.ReducedEditable = False
        Me.pbDelete.Report = Nothing
        Me.pbDelete.ShowHelp = False
        Me.pbDelete.Size = New System.Drawing.Size(326, 28)
        Me.pbDelete.TabIndex = 14
        Me.pbDelete.Text = "In der Liste vorhandenen Fälle/Patienten &löschen"
        Me.pbDelete.TextOnlyEditable = False
        Me.pbDelete.ToolTipText = ""
        Me.pbDelete.TransparentColor = "#D4D0C8"
        Me.pbDelete.UserdefindPicture = Nothing
        Me.pbDelete.UseVisualStyleBackColor = True
        Me.pbDelete.Valence = Controls1.PushButton.eValence.NORMAL
        '
        'pbHold
        '
        Me.pbHold.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbHold.AutoEllipsis = True
        Me.pbHold.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbHold.Code = Nothing
        Me.pbHold.Editable = False
        Me.pbHold.File = Nothing
        Me.pbHold.FileFilter = Nothing
        Me.pbHold.FitToGrid = False
        Me.pbHold.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbHold.FixLanguage = False
        Me.pbHold.HelpKeyword = Nothing
        Me.pbHold.HelpNamespace = ""
        Me.pbHold.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbHold.HelpString = ""
        Me.pbHold.Location = New System.Drawing.Point(346, 448)
        Me.pbHold.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbHold.Mark = False
        Me.pbHold.Name = "pbHold"
        Me.pbHold.Picture = Controls1.PushButton.ePicture.NORMAL
        Me.pbHold.ReducedEditable = False
        Me.pbHold.Report = Nothing
        Me.pbHold.ShowHelp = False
        Me.pbHold.Size = New System.Drawing.Size(326, 28)
        Me.pbHold.TabIndex = 15
        Me.pbHold.Text = "&Nicht in der Liste vorhandenen Fälle/Patienten löschen"
        Me.pbHold.TextOnlyEditable = False
        Me.pbHold.ToolTipText = ""
        Me.pbHold.TransparentColor = "#D4D0C8"
        Me.pbHold.UserdefindPicture = Nothing
        Me.pbHold.UseVisualStyleBackColor = True
        Me.pbHold.Valence = Controls1.PushButton.eValence.NORMAL
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prbStat, Me.lbStat})
        Me.tssStatus.Location = New System.Drawing.Point(0, 489)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Size = New System.Drawing.Size(800, 24)
        Me.tssStatus.TabIndex = 16
        Me.tssStatus.Text = "StatusStrip1"
        '
        'prbStat
        '
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(117, 18)
        Me.prbStat.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'lbStat
        '
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(39, 19)
        Me.lbStat.Text = "Status"
        '
        'bgwDelete
        '
        Me.bgwDelete.WorkerReportsProgress = True
        Me.bgwDelete.WorkerSupportsCancellation = True
        '
        'WadDeleteCaseList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 513)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.pbHold)
        Me.Controls.Add(Me.pbDelete)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frDeleteList)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadDeleteCaseList"
        Me.Text = "Fälle/Patienten löschen"
        Me.frDeleteList.ResumeLayout(False)
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents frDeleteList As Controls1.Frame
    Friend WithEvents dfDeleteList As Controls1.RichTextBoxPrintCtrl
    Friend WithEvents pbDelete As Controls1.PushButton
    Friend WithEvents pbHold As Controls1.PushButton
    Friend WithEvents tssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents prbStat As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbStat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents bgwDelete As System.ComponentModel.BackgroundWorker
End Class
