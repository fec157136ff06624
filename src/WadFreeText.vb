' Shows a dialog for viewing or editing a block of free text in a rich text editor. It is built in
' one of two ways. In the first, it takes a passed string, which may be Base64-encoded and
' compressed and may be plain text or RTF, and the save button is hidden. In the second, it takes
' a connection plus case and context keys: PopulateFreetext loads the text through WadFreeTextS,
' and SaveData writes it back with the record id kept in sActualID. ProcessCmdKey adds F1 help, an
' F12 PNG snapshot, and Home/End/Enter behaviour switched by entries in the options dictionary,
' while the menu handlers and auto-indent act on dfEditor directly.
Option Strict On
Option Explicit On
Option Infer Off
Imports System.Windows.Forms.DialogResult
Imports System.Collections.Generic
Imports Microsoft.VisualBasic
Imports System.Text

Public Class WadFreeText
    Private oLanguage As New Language
    Private tConnection As New DB_Connection
    Private sCase As String
    Private sContext As String
    ''' <summary>
    ''' Options passed in by the caller; the keys read here are "FreeText", "Home", "Ende" and
    ''' "TabReturn".
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Id of the free-text record, empty until PopulateFreetext or SaveData reads it from
    ''' WadFreeTextS; SaveText receives it so the same record is written.
    ''' </summary>
    Private sActualID As String = ""
    ''' <summary>
    ''' Chooses the F1 help keyword in ProcessCmdKey: 1 and 2 pick fixed topics, and any other value
    ''' uses the general free-text topic.
    ''' </summary>
    Private nActiveHelpIndex As Integer = 0

#Region "Properties"

    ''' <summary>
    ''' Hidden from designer serialization, so the value is never written into designer code; it
    ''' only forwards to the editor's MaxLength.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property MaxLength() As Integer
        Get
            Return dfEditor.MaxLength
        End Get
        Set(ByVal value As Integer)
            dfEditor.MaxLength = value
        End Set
    End Property

#End Region

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.FormChangeLanguage(Me)
    End Sub

    ''' <summary>
    ''' Viewer mode for a given string. With bCompress, sText is Base64-decoded and then
    ''' decompressed before use, and bRTF decides whether the result is loaded as RTF or as plain
    ''' text.
    ''' </summary>
    Public Sub New(ByVal nStyle As Int32, ByVal sText As String, ByVal nHelpindex As Integer, Optional ByVal sCaption As String = "", Optional ByVal bReadOnly As Boolean = False, Optional ByVal bCompress As Boolean = False, Optional ByVal bRTF As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.ChangeRtfStyle = True
        oLanguage.FormChangeLanguage(Me)
        ' Hides the save button in this mode, so the dialog can only be closed.
        pbSave.Enabled = False
        pbSave.Visible = False
        pbCancel.Text = pbSave.Text
        If bCompress Then
            If bRTF Then
                dfEditor.Rtf = DecompressString(Base64DecodeBinary(sText))
            Else
                dfEditor.Text = DecompressString(Base64DecodeBinary(sText))
            End If
        Else
            If bRTF Then
                dfEditor.Rtf = sText
            Else
                dfEditor.Text = sText
            End If
        End If
        If bReadOnly Then
            dfEditor.ReadOnly = True
            dfEditor.EnableAutoDragDrop = False
            dfEditor.BackColor = System.Drawing.SystemColors.Control
            cbAutoFeeder.Visible = False
            ' Moves the frame up so its top equals its left margin and grows it by the same
            ' amount, keeping its bottom edge in place. For example, Top 40 and Left 8 give 32
            ' extra pixels of height and a new Top of 8, filling the space of the hidden
            ' auto-feeder checkbox.
            frTextViewer.Height += frTextViewer.Top - frTextViewer.Left
            frTextViewer.Location = New System.Drawing.Point(frTextViewer.Left, frTextViewer.Left)
        Else
            dfEditor.ReadOnly = False
            dfEditor.EnableAutoDragDrop = True
            dfEditor.BackColor = System.Drawing.SystemColors.Window
        End If
        ' A blank caption keeps the form's own title.
        If Not String.IsNullOrWhiteSpace(sCaption) Then Me.Text = sCaption
        Me.nActiveHelpIndex = nHelpindex
    End Sub

    ''' <summary>
    ''' Database mode: the text is loaded from the connection for the given case and context, and it
    ''' can be saved unless bReadOnly is set.
    ''' </summary>
    Public Sub New(ByVal nStyle As Int32, ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal sContext As String, ByVal oOptions As Dictionary(Of String, Object), Optional ByVal bReadOnly As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.ChangeRtfStyle = True
        oLanguage.FormChangeLanguage(Me)


        'Übergaben
        Me.tConnection = tConnection
        ' The keys and options must be stored before PopulateFreetext runs, because it reads all
        ' of them.
        Me.sCase = sCase
        Me.sContext = sContext
        Me.oOptions = oOptions
        ' Selects the first help topic in ProcessCmdKey.
        Me.nActiveHelpIndex = 1
        PopulateFreetext()

        If bReadOnly Then
            dfEditor.ReadOnly = True
            dfEditor.EnableAutoDragDrop = False
            dfEditor.BackColor = System.Drawing.SystemColors.Control
            cbAutoFeeder.Visible = False
            frTextViewer.Height += frTextViewer.Top - frTextViewer.Left
            frTextViewer.Location = New System.Drawing.Point(frTextViewer.Left, frTextViewer.Left)
            pbSave.Enabled = False
            pbSave.Visible = False
            pbCancel.Text = pbSave.Text
        End If
    End Sub


    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        ' SaveData returns True on error, so the form closes only when the save succeeded and
        ' stays open after a failure.
        If Not SaveData() Then
            Me.Close()
        End If
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the stored text into the editor. It returns False only when LoadText fails and no
    ''' fallback description exists; otherwise it copies the record id and text from tFreeText.
    ''' </summary>
    Private Function PopulateFreetext() As Boolean
        Dim tFreeText As WadFreeTextS
        Dim sActionDescription As String = ""

        'Klartexteinträge
        tFreeText = New WadFreeTextS(tConnection, oOptions)

        ' Context "99" may take a default description from the "FreeText" option.
        If oOptions.ContainsKey("FreeText") AndAlso sContext = "99" Then sActionDescription = oOptions("FreeText").ToString

        If Not tFreeText.LoadText(sCase, sContext) AndAlso String.IsNullOrWhiteSpace(sActionDescription) Then Return False
        sActualID = tFreeText.GetKltxId
        dfEditor.Text = tFreeText.GetText

        sActualID = tFreeText.GetKltxId

        'Sonstiges
        If String.IsNullOrWhiteSpace(tFreeText.GetText) AndAlso String.IsNullOrWhiteSpace(sActualID) Then
            ' The fallback description is used only when the load produced neither text nor a
            ' record id, so an existing record is never overwritten on screen.
            If sContext = "99" AndAlso oOptions.ContainsKey("FreeText") Then dfEditor.Text = sActionDescription
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves the editor text with trailing whitespace trimmed and returns True when SaveText
    ''' reported an error, after showing a message.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim tFreeText As New WadFreeTextS(tConnection, oOptions)
        Dim bError As Boolean = tFreeText.SaveText(sCase, sContext, sActualID, dfEditor.Text.TrimEnd())

        If bError Then
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' Refreshes the record id from tFreeText, so a later save from the same form passes the id
        ' that WadFreeTextS now holds.
        sActualID = tFreeText.GetKltxId

        Return bError
    End Function

    Private Sub dfEditor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles dfEditor.LinkClicked
        ' mailto links do nothing. Any other link is opened through the shell only after the user
        ' confirms, and "No" is the default button.
        If Not e.LinkText.ToLower.StartsWith("mailto:") Then
            If MessageBox.Show(oLanguage.CT("Soll der Link im Browser geöffnet werden?"), oLanguage.CT("Sicherheitswarnung!"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Using myProcess As New Process()
                    myProcess.StartInfo.UseShellExecute = True
                    myProcess.StartInfo.FileName = e.LinkText
                    myProcess.Start()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handled keys return True so they are consumed. Any key that is not listed, or any options
    ''' lookup that throws (for example a missing key in the dictionary), is passed to the base
    ''' class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                ' Each F1 press sets the help keyword, help file and navigator on hpHelp for this
                ' form.
                If dfEditor.Enabled Then
                    Select Case Me.nActiveHelpIndex
                        Case 1
                            hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_Klartextblock"))
                        Case 2
                            hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_changelog1"))
                        Case Else
                            hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_WadFreetext"))
                    End Select
                    hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                    hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
                End If

            Case Keys.F12
                Using tDlg As New SaveFileDialog
                    tDlg.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    tDlg.Filter = "PNG (*.png)|*.png"
                    ' The default file name is the window title with invalid characters removed,
                    ' plus today's date with hyphens stripped and a .png extension.
                    tDlg.FileName = FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        tDlg.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        tDlg.InitialDirectory = GetBaseDirectory()
                    End If

                    'Methode 2 (Bilder materialisiert ala Control-Draw-Methode) - Bild WEITERLEITEN!
                    Using bmpTarget As Bitmap = New Bitmap(Me.Width, Me.Height)
                        Dim rec As Rectangle = New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        ' The form is drawn into the bitmap before the save dialog opens, so the
                        ' dialog does not appear in the image.
                        Me.DrawToBitmap(bmpTarget, rec)
                        If tDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            bmpTarget.Save(tDlg.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If


                    End Using
                End Using

            Case Keys.Home
                Try
                    ' When the "Home" option is true, Home saves and then closes the form only if
                    ' the save succeeded.
                    If CBool(oOptions("Home")) Then
                        If Not SaveData() Then
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If CBool(oOptions("Ende")) Then
                        ' When the "Ende" option is true, End asks before closing without saving,
                        ' with "No" as the default button.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.Enter
                Try
                    ' When "TabReturn" is true, Enter moves focus instead of inserting a line
                    ' break. Because the key is consumed here, dfEditor_KeyDown and its
                    ' auto-indent do not see it.
                    If CBool(oOptions("TabReturn")) Then
                        If Me.ActiveControl.Name = "dfEditor" Then
                            Me.GetNextControl(Me.ActiveControl, True).Focus()
                        Else
                            SendKeys.Send("{TAB}")
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

#Region " TextArea "

    Private Sub dfEditor_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dfEditor.SelectionChanged
        ' The line number is the zero-based line of the current line's first character plus one.
        ' The column is the caret's offset from that character plus one: a caret at index 12 on a
        ' line starting at 10 shows "Zeichen: 3".
        lbLine.Text = oLanguage.CT("Zeile") & ": " & (dfEditor.GetLineFromCharIndex(dfEditor.GetFirstCharIndexOfCurrentLine) + 1).ToString
        lbPos.Text = oLanguage.CT("Zeichen") & ": " & ((dfEditor.SelectionStart - dfEditor.GetFirstCharIndexOfCurrentLine) + 1).ToString
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        dfEditor.Copy()
    End Sub

    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        ' Any exception from Paste is ignored.
        Try
            dfEditor.Paste()
        Catch
        End Try
    End Sub

    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        dfEditor.Cut()
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        ' With a selection, the selection is removed. Otherwise the single character after the
        ' caret is cut out by rebuilding the text, and the caret is put back because replacing
        ' Text moves it.
        If Not String.IsNullOrEmpty(dfEditor.SelectedText) Then
            dfEditor.SelectedText = ""
        Else
            Try
                Dim nSelectionStart As Integer = dfEditor.SelectionStart
                dfEditor.Text = dfEditor.Text.Substring(0, nSelectionStart) & dfEditor.Text.Substring(nSelectionStart + 1)
                dfEditor.Select(nSelectionStart, 0)
            Catch
            End Try
        End If
    End Sub

    Private Sub AllesAuswählenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        dfEditor.SelectAll()
    End Sub

    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUndo.Click
        dfEditor.Undo()
    End Sub

    Private Sub WiederholenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRedo.Click
        dfEditor.Redo()
    End Sub

#Region "Auto indent"
    Private Sub dfEditor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dfEditor.KeyDown
        ' With the auto-feeder checked, Enter is taken over: the default line break is suppressed
        ' and DoAutoIndent inserts its own.
        If cbAutoFeeder.Checked AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            DoAutoIndent(dfEditor)
        End If
    End Sub
    <CLSCompliant(False)> _
    Public Shared Sub DoAutoIndent(ByVal oTextBox As Controls1.RichTextBoxPrintCtrl)
        Dim sbLineSpaces As New StringBuilder(10)

        ' A null argument is replaced by a new empty control, so the body runs without a null
        ' reference and the text lands on that new control.
        If oTextBox Is Nothing Then
            oTextBox = New Controls1.RichTextBoxPrintCtrl
        End If

        Try
            With oTextBox
                ' Index of the last line feed before the caret, or -1 on the first line; in that
                ' case no indentation is copied and only a line break is inserted.
                Dim nCount As Integer = .Text.Substring(0, .SelectionStart).LastIndexOf(ControlChars.Lf)

                If .Text.Substring(0, .SelectionStart).LastIndexOf(ControlChars.Lf) > nCount Then nCount = .Text.Substring(0, .SelectionStart).LastIndexOf(ControlChars.Tab)
                If nCount >= 0 Then

                    nCount += 1
                    If nCount < .Text.Length Then

                        ' Stops at the first character that is not a space or tab, or at the end
                        ' of the text, so a line made only of whitespace copies all of it.
                        While nCount < .Text.Length AndAlso (.Text.Substring(nCount, 1) = " " OrElse .Text.Substring(nCount, 1) = ControlChars.Tab)
                            If .Text.Substring(nCount, 1) = ControlChars.Tab Then
                                sbLineSpaces.Append(ControlChars.Tab)
                            Else
                                sbLineSpaces.Append(" "c)

                            End If
                            nCount += 1
                        End While
                    End If
                End If
                .SelectedText = System.Environment.NewLine & sbLineSpaces.ToString
            End With
        Catch
        End Try
    End Sub
#End Region


#End Region

    ''' <summary>
    ''' Disposes the language helper together with the form.
    ''' </summary>
    Private Sub WadFreeText_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If oLanguage IsNot Nothing Then
            oLanguage.Dispose()
        End If
    End Sub

End Class
