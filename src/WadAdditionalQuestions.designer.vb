<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadAdditionalQuestions
    Inherits System.Windows.Forms.UserControl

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
        Me.frAdditionalQuestions = New Controls1.Frame()
        Me.tblData = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.frAdditionalQuestions.SuspendLayout
        CType(Me.tblData,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'frAdditionalQuestions
        '
        Me.frAdditionalQuestions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.frAdditionalQuestions.Controls.Add(Me.tblData)
        Me.frAdditionalQuestions.Editable = false
        Me.frAdditionalQuestions.FitToGrid = false
        Me.frAdditionalQuestions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAdditionalQuestions.FixLanguage = false
        Me.frAdditionalQuestions.Glass = false
        Me.frAdditionalQuestions.Location = New System.Drawing.Point(4, 3)
        Me.frAdditionalQuestions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAdditionalQuestions.Mark = false
        Me.frAdditionalQuestions.Name = "frAdditionalQuestions"
        Me.frAdditionalQuestions.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAdditionalQuestions.ReducedEditable = false
        Me.frAdditionalQuestions.Root = false
        Me.frAdditionalQuestions.Size = New System.Drawing.Size(868, 455)
        Me.frAdditionalQuestions.TabIndex = 16
        Me.frAdditionalQuestions.TabStop = false
        Me.frAdditionalQuestions.Text = "Zusatzfragen mit Auswahllisten"
        Me.frAdditionalQuestions.TextOnlyEditable = false
        Me.frAdditionalQuestions.TranslateDeleteQuestion = ""
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = false
        Me.tblData.AllowUserToDeleteRows = false
        Me.tblData.AllowUserToResizeColumns = false
        Me.tblData.AllowUserToResizeRows = false
        Me.tblData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tblData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.ColumnHeadersVisible = false
        Me.tblData.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblData.Location = New System.Drawing.Point(7, 22)
        Me.tblData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblData.MultiSelect = false
        Me.tblData.Name = "tblData"
        Me.tblData.RowHeadersVisible = false
        Me.tblData.Size = New System.Drawing.Size(854, 423)
        Me.tblData.TabIndex = 5
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Column1"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = true
        Me.DataGridViewTextBoxColumn1.Width = 365
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Column2"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = true
        Me.DataGridViewTextBoxColumn2.Width = 364
        '
        'WadAdditionalQuestions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.frAdditionalQuestions)
        Me.DoubleBuffered = true
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadAdditionalQuestions"
        Me.Size = New System.Drawing.Size(875, 462)
        Me.frAdditionalQuestions.ResumeLayout(false)
        CType(Me.tblData,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents frAdditionalQuestions As Controls1.Frame
    Friend WithEvents tblData As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
