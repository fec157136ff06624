' A partial WinForms options dialog that moves settings between one shared option dictionary and
' its controls, and writes them out when the user saves. The constructor takes the caller's
' dictionary, connection, path and flags, then sets up the style, the zoom controls and the
' visible tab pages. Load fills the delimiter, reading-time, default-time and subject lists from
' the options, from tblTimeCat and from an embedded resource. SaveData first rewrites tblTimeCat
' symbols if the reading-time flags changed, then copies every control into the dictionary and
' writes it as an XML file. It then applies the zoom and raises events the owner reacts to. The
' remaining handlers pick folders and files, run the KIS import and export dialogs, probe an SMTP
' server on a BackgroundWorker and drive a text context menu.
Imports System.IO
Imports System.Drawing.Printing
Imports cynedex.FirebirdDatabase
Imports System.Resources
Imports System.Reflection
Imports cynedex.Files

Partial Public Class WadOptions
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>
    ''' Translates every visible text through CT, applies the style and zoom, and is disposed
    ''' together with the form in WadOptions_Disposed.
    ''' </summary>
    Private oLanguage As New Language

    ''' <summary>
    ''' Set only by the colour picker; SaveData raises ChangeAlternatingRowsColor from it, so the
    ''' owner repaints once on save and not on every pick.
    ''' </summary>
    Private bChangeAlternatingRowsColor As Boolean = False
    ''' <summary>
    ''' Set in SaveSettingsXml when the saved YearsOld text differs from the stored one; SaveData
    ''' then raises ChangeDisableYears after the file is written.
    ''' </summary>
    Private bChangeDisableYears As Boolean = False

    ''' <summary>
    ''' Replaced in the constructor by the caller's dictionary when one is passed, so SetOption
    ''' changes the caller's object too; otherwise this empty dictionary collects the values.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Display name (second ';' part of a resource entry) to first part; starts with the pair "" to
    ''' "" so a blank choice has an entry.
    ''' </summary>
    Private dicFtpList As New Dictionary(Of String, String)
    ''' <summary>
    ''' Numeric value of the option "Style"; only 0 lets the constructor change the tab page
    ''' background colours.
    ''' </summary>
    Private nStyle As Integer = 0
    ''' <summary>
    ''' False when Language.db3 is missing; then the zoom controls are hidden, and SaveData and
    ''' SaveSettingsXml leave Zoom and FontCorrection untouched.
    ''' </summary>
    Private bZoomAvailable As Boolean = True

    ''' <summary>
    ''' Taken from the option "NORVIVEX"; it removes tpUser, swaps the reading-time boxes for
    ''' another check box, disables the subject list and rearranges the anamnesis frames.
    ''' </summary>
    Private bNorvivex As Boolean = False
    ''' <summary>
    ''' ChangeReadingTime compares the chosen flags with this value and updates it after writing, so
    ''' a second save with the same flags runs no UPDATE.
    ''' </summary>
    Private sRtOld As String = "s"

    'VERSION - 0 ILTS | 1 PHYSIOTEST | 2 ERGOTEST | 4 ALLERGOTEST | 5 ACROSS  |
    Private nVersion As Integer = 0
    'GLOBAL PATH
    Private sGlobalPath As String = ""

    Private WithEvents oMailGlob As New EMail
    ''' <summary>
    ''' Time id to time text, filled by PopulatelDefaultTime; pbDefaultTimeDau looks ids up here to
    ''' find the text to show.
    ''' </summary>
    Private dicDefaultTimeTimeId As New Dictionary(Of String, String)
    ''' <summary>
    ''' The inverse map, time text to time id, used by SaveSettingsXml to turn each list's text back
    ''' into the id stored in DefaultTime; both maps hold "" for a blank list.
    ''' </summary>
    Private dicDefaultTimeTimeText As New Dictionary(Of String, String)

    ''' <summary>
    ''' Raised by SaveData when the YearsOld value changed; the delegate type is declared below.
    ''' </summary>
    Public Event ChangeDisableYears As ChangeDisableYearsEventHandler
    ''' <summary>The manual KIS import: the main window imports through its case panel and returns the number of cases made.</summary>
    Public Event KisImport(ByRef nCases As Integer)

#End Region

#Region "Main Form functions"

    ''' <summary>
    ''' Builds the dialog in a fixed order: style, translation, layout correction, list items, zoom,
    ''' tab colours, page removal, and last the selected page. Because SelectedIndex is set at the
    ''' end, nTabPage counts only the pages left after nAdmin and bNorvivex have removed theirs.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sGlobalPath As String, ByVal nAdmin As Integer, ByVal nTabPage As Integer, ByVal nVersion As Integer, ByVal bNoMessages As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Not oOptions Is Nothing Then
            ' The style is read before FormChangeLanguage runs, so the first translation pass
            ' already uses it; nStyle keeps the same value as a number for the tab colour check
            ' below.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            ' The same dictionary object is kept, not a copy, so SaveSettingsXml's SetOption calls
            ' are visible to the caller. With Nothing, the empty field dictionary stays.
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        ' Pushes the export frame below the error-date box when translation made them overlap;
        ' with nudErrorDate at Top 100 and Height 20, a frame at Top 110 moves to 130.
        If Me.frOptionsExport.Top < Me.nudErrorDate.Top + Me.nudErrorDate.Height Then
            Me.frOptionsExport.Top = Me.nudErrorDate.Top + Me.nudErrorDate.Height + 10
        End If

        Me.tConnection = tConnection
        Me.nVersion = nVersion
        Me.sGlobalPath = sGlobalPath
        Me.bNoMessages = bNoMessages

        ' Item order gives the index that SaveSettingsXml stores as "Style": 0, 1 or 2.
        coStyle.Items.Add(oLanguage.CT("Standard"))
        coStyle.Items.Add(oLanguage.CT("Dunkel"))
        coStyle.Items.Add(oLanguage.CT("Hell"))

        ' Each of the four KIS format lists gets nine texts plus a blank tenth entry at index 9.
        ' SaveSettingsXml stores the index, and lists 2 to 4 save an unset choice (-1) as 9, the
        ' blank entry.
        coKisOutputFolder.Items.Add(oLanguage.CT("Testprotokoll"))
        coKisOutputFolder.Items.Add(oLanguage.CT("Befundprotokoll"))
        coKisOutputFolder.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll"))
        coKisOutputFolder.Items.Add(oLanguage.CT("Testprotokoll Typ 4"))
        coKisOutputFolder.Items.Add(oLanguage.CT("Befundprotokoll Typ 4"))
        coKisOutputFolder.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll Typ 4"))
        coKisOutputFolder.Items.Add(oLanguage.CT("Testprotokoll Typ 1"))
        coKisOutputFolder.Items.Add(oLanguage.CT("Befundprotokoll Typ 1"))
        coKisOutputFolder.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll Typ 1"))
        coKisOutputFolder.Items.Add("")

        coKisOutputFolder2.Items.Add(oLanguage.CT("Testprotokoll"))
        coKisOutputFolder2.Items.Add(oLanguage.CT("Befundprotokoll"))
        coKisOutputFolder2.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll"))
        coKisOutputFolder2.Items.Add(oLanguage.CT("Testprotokoll Typ 4"))
        coKisOutputFolder2.Items.Add(oLanguage.CT("Befundprotokoll Typ 4"))
        coKisOutputFolder2.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll Typ 4"))
        coKisOutputFolder2.Items.Add(oLanguage.CT("Testprotokoll Typ 1"))
        coKisOutputFolder2.Items.Add(oLanguage.CT("Befundprotokoll Typ 1"))
        coKisOutputFolder2.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll Typ 1"))
        coKisOutputFolder2.Items.Add("")

        coKisOutputFolder3.Items.Add(oLanguage.CT("Testprotokoll"))
        coKisOutputFolder3.Items.Add(oLanguage.CT("Befundprotokoll"))
        coKisOutputFolder3.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll"))
        coKisOutputFolder3.Items.Add(oLanguage.CT("Testprotokoll Typ 4"))
        coKisOutputFolder3.Items.Add(oLanguage.CT("Befundprotokoll Typ 4"))
        coKisOutputFolder3.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll Typ 4"))
        coKisOutputFolder3.Items.Add(oLanguage.CT("Testprotokoll Typ 1"))
        coKisOutputFolder3.Items.Add(oLanguage.CT("Befundprotokoll Typ 1"))
        coKisOutputFolder3.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll Typ 1"))
        coKisOutputFolder3.Items.Add("")

        coKisOutputFolder4.Items.Add(oLanguage.CT("Testprotokoll"))
        coKisOutputFolder4.Items.Add(oLanguage.CT("Befundprotokoll"))
        coKisOutputFolder4.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll"))
        coKisOutputFolder4.Items.Add(oLanguage.CT("Testprotokoll Typ 4"))
        coKisOutputFolder4.Items.Add(oLanguage.CT("Befundprotokoll Typ 4"))
        coKisOutputFolder4.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll Typ 4"))
        coKisOutputFolder4.Items.Add(oLanguage.CT("Testprotokoll Typ 1"))
        coKisOutputFolder4.Items.Add(oLanguage.CT("Befundprotokoll Typ 1"))
        coKisOutputFolder4.Items.Add(oLanguage.CT("Testprotokoll und Befundprotokoll Typ 1"))
        coKisOutputFolder4.Items.Add("")

        ' Zoom is only offered when Language.db3 exists in the program folder; otherwise every
        ' zoom control is hidden and disabled and bZoomAvailable is cleared.
        If ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")) Then
            ' Zoom.ini is a one-shot request: its number is applied as zoom and the file is
            ' deleted. If reading or converting throws, the Catch skips DeleteFile, so the file
            ' stays.
            If ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Zoom.ini")) Then
                Using oReadWrite As New ReadWrite(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Zoom.ini"))
                    Try
                        Me.nudZoom.Value = Convert.ToInt32(oReadWrite.ReadFileToString())
                        oLanguage.SetZoom(Convert.ToInt32(Me.nudZoom.Value))
                        Application.DoEvents()
                        DeleteFile(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Zoom.ini"))
                        Application.DoEvents()
                    Catch
                    End Try
                End Using
            End If

            ' The stored zoom factor then decides the shown value in percent, for example 1.25
            ' becomes 125; Convert.ToInt32 rounds halves to the even neighbour.
            Me.nudZoom.Value = Convert.ToInt32(oLanguage.GetZoomSetting() * 100)
            ' The font-correction box is ticked for any nonzero stored correction of the current
            ' language.
            If oLanguage.GetFontCorrection(oLanguage.LanguageName) <> 0 Then
                Me.cbZoom.Checked = True
            Else
                Me.cbZoom.Checked = False
            End If
        Else
            bZoomAvailable = False
            Me.lbZoom.Visible = False
            Me.lbZoom.Enabled = False
            Me.nudZoom.Visible = False
            Me.nudZoom.Enabled = False
            Me.cbZoom.Visible = False
            Me.cbZoom.Enabled = False
        End If
        ' With the standard style, the six pages get the system control colour when ClassicTabPage
        ' is missing or true; only an explicit false keeps the designer colour.
        If nStyle = 0 Then
            If Me.oOptions.ContainsKey("ClassicTabPage") Then
                If CBool(Me.oOptions("ClassicTabPage")) = True Then
                    Me.tpDataTransmission.BackColor = System.Drawing.SystemColors.Control
                    Me.tpKeyboard.BackColor = System.Drawing.SystemColors.Control
                    Me.tpOptions.BackColor = System.Drawing.SystemColors.Control
                    Me.tpPrintHeader.BackColor = System.Drawing.SystemColors.Control
                    Me.tpDesign.BackColor = System.Drawing.SystemColors.Control
                    Me.tpKis.BackColor = System.Drawing.SystemColors.Control
                End If
            Else
                Me.tpDataTransmission.BackColor = System.Drawing.SystemColors.Control
                Me.tpKeyboard.BackColor = System.Drawing.SystemColors.Control
                Me.tpOptions.BackColor = System.Drawing.SystemColors.Control
                Me.tpPrintHeader.BackColor = System.Drawing.SystemColors.Control
                Me.tpDesign.BackColor = System.Drawing.SystemColors.Control
                Me.tpKis.BackColor = System.Drawing.SystemColors.Control
            End If
        End If

        ' Users with nAdmin above 1 lose these four pages. tpUser is also removed below when NORVIVEX
        ' is off.
        If nAdmin > 1 Then
            Me.tcMain.TabPages.Remove(Me.tpDataTransmission)
            Me.tcMain.TabPages.Remove(Me.tpKis)
            Me.tcMain.TabPages.Remove(Me.tpOptions)
            Me.tcMain.TabPages.Remove(Me.tpUser)
        End If
        ' Read after the admin removals; tpUser is removed here for every user without bNorvivex,
        ' whatever nAdmin is.
        If Me.oOptions.ContainsKey("NORVIVEX") Then
            bNorvivex = CBool(Me.oOptions("NORVIVEX"))
        End If
        If bNorvivex = False Then
            Me.tcMain.TabPages.Remove(Me.tpUser)
        End If

        ' Nur verändern wenn keine Einstellungen vorgenommen werden
        If ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")) Then
            ' Runs after the zoom block, so a Language.db3 held open elsewhere disables style and
            ' zoom even when zoom was made available above.
            If IsFileInUse(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")) Then
                Me.coStyle.Enabled = False
                Me.nudZoom.Enabled = False
                Me.cbZoom.Enabled = False
            End If
        End If
        Me.tcMain.SelectedIndex = nTabPage
    End Sub

#End Region

#Region "Main Form Load"

    'WadOptions Form Load
    Private Sub WadOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets sLanguageId before any tblTimeCat query; SqlLanguageId reads it, and "2001" is used
        ' when the option is missing.
        If Me.oOptions.ContainsKey("language") Then
            sLanguageId = Me.oOptions("language").ToString()
        Else
            sLanguageId = "2001"
        End If

        Me.coDelimiter.Items.Add(",")
        Me.coDelimiter.Items.Add(";")
        Me.coDelimiter.Items.Add("|")
        ' Language "2001" gets ";" (index 1), every other language "|" (index 2); "," is only
        ' chosen by hand. This runs before PopulateSettings.
        If sLanguageId = "2001" Then
            Me.coDelimiter.SelectedIndex = 1
        Else
            Me.coDelimiter.SelectedIndex = 2
        End If

        ' In NORVIVEX mode the reading-time boxes are hidden, and the extended test series box takes
        ' their place. SaveData then skips ChangeReadingTime.
        If bNorvivex = True Then
            Me.cbReadingTimeStandard.Enabled = False
            Me.cbReadingTimeMin.Enabled = False
            Me.cbReadingTimeDays.Enabled = False
            Me.cbReadingTimeStandard.Visible = False
            Me.cbReadingTimeMin.Visible = False
            Me.cbReadingTimeDays.Visible = False
            ' The extended test series box takes the place of the hidden standard reading-time
            ' box.
            Me.cbNorvivexExtendedTestSeriesManagement.Top = Me.cbReadingTimeStandard.Top
            Me.cbNorvivexExtendedTestSeriesManagement.Left = Me.cbReadingTimeStandard.Left
            Me.cbNorvivexExtendedTestSeriesManagement.Visible = True
        Else
            ' Only outside bNorvivex are the current tblTimeCat symbols read, matching SaveData,
            ' which only calls ChangeReadingTime then.
            LoadReadingTimeFlags()
        End If

        ' Fills the four default-time lists and both id/text maps before PopulateSettings runs.
        PopulatelDefaultTime()

        PopulateSettings()

        If bNorvivex = True Then
            Me.coSubject.Enabled = False
        Else
            Dim ftpList As String = CStr(New ResourceManager("cynedex.Text", Me.GetType().Assembly).GetObject("FtpList"))
            ' The resource text is Base64 decoded and decompressed, then line feeds become "|" and
            ' tabs are dropped, so each "|" part is one entry. An entry without a ";" throws here.
            ' Without the resource the list stays empty.
            Dim asFtpEntries() As String = If(String.IsNullOrEmpty(ftpList), New String() {}, Crypt.DecompressString(Crypt.Base64DecodeBinary(ftpList), False).Replace(CStr(ControlChars.Lf), "|").Replace(CStr(ControlChars.Tab), "").Split(CChar("|")))
            ' The blank entry goes in first in both the map and the list. A display name that
            ' appears twice makes Dictionary.Add throw.
            Me.dicFtpList.Add("", "")
            Me.coSubject.Items.Add("")
            For Each ftpValue As String In asFtpEntries
                ' For an entry "x ; y" the trimmed second part "y" becomes the key and the shown
                ' item, and "x" the value. Sorted is set inside the loop, so the list is sorted by
                ' the end, with the blank item first.
                Me.dicFtpList.Add(ftpValue.Split(CChar(";"))(1).Trim, ftpValue.Split(CChar(";"))(0).Trim)
                Me.coSubject.Items.Add(ftpValue.Split(CChar(";"))(1).Trim)
                Me.coSubject.Sorted = True
            Next
        End If
        ' Runs after every list is filled, so no combo box shows a leftover text selection when
        ' the form opens.
        ComboBoxBug(Me.Controls)
        If bNorvivex = True Then
            Me.frAnamnese.Enabled = False
            Me.frAnamnese.Visible = False
            ' The default-time frame grows upward into the hidden anamnesis frame's place while
            ' keeping its bottom edge. With frAnamnese at Top 20 and frDefaultTime at Top 120,
            ' Height 80, it becomes Top 20, Height 180, still ending at 200.
            Me.frDefaultTime.Height = Me.frDefaultTime.Top - Me.frAnamnese.Top + Me.frDefaultTime.Height
            Me.frDefaultTime.Top = Me.frAnamnese.Top
            ' Both labels swap one fixed name in their translated text for another.
            Me.lbErrorDate.Text = Me.lbErrorDate.Text.Replace("IVDK", "NORVIVEX")
            Me.lbTransferNext.Text = Me.lbTransferNext.Text.Replace("IVDK", "NORVIVEX")
            Me.frLetterTo.Text = oLanguage.CT("Anamnesefeld:") & " """ & oLanguage.CT("Anmerkungen und Kommentare") & """"
        End If
    End Sub

#End Region

#Region "SaveData"

    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Order matters: the database symbols change first, then SaveSettingsXml fills the shared
    ''' dictionary and writes the file, then zoom is applied. The events come last, so their
    ''' handlers already see the updated options. The Boolean from SaveSettingsXml is not looked at
    ''' here, and the form stays open.
    ''' </summary>
    Private Sub SaveData()
        ' The reading-time boxes exist only outside NORVIVEX mode, so nothing is changed there
        ' otherwise.
        If bNorvivex = False Then
            ChangeReadingTime()
        End If
        SaveSettingsXml()


        If bZoomAvailable Then
            ' SetZoom takes the percent, ZoomFactor the fraction: 125 gives 1.25.
            oLanguage.SetZoom(Convert.ToInt32(Me.nudZoom.Value))
            oLanguage.ZoomFactor = Convert.ToSingle(Me.nudZoom.Value / 100)
            If Me.cbZoom.Checked = True Then
                oLanguage.SetFontCorrection(oLanguage.LanguageName, 1)
            Else
                oLanguage.SetFontCorrection(oLanguage.LanguageName, 0)
            End If
        End If

        'Alternating Rows Color has been changed
        If bChangeAlternatingRowsColor Then
            RaiseEvent ChangeAlternatingRowsColor(Me, New System.EventArgs())
        End If
        If bChangeDisableYears Then
            RaiseEvent ChangeDisableYears(Me, New System.EventArgs())
        End If
    End Sub

#End Region

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The folder is taken even when it fails the write test; the test and its error message only
    ''' run when bNoMessages is False, because AndAlso skips the call otherwise.
    ''' </summary>
    Private Sub pbTextFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTextFile.Click
        If fbdDirectory.ShowDialog() = DialogResult.OK Then
            Me.dfTextFile.Text = fbdDirectory.SelectedPath
            If bNoMessages = False AndAlso (Not Files.ReadWriteTest(fbdDirectory.SelectedPath)) Then
                Dim sText As String = fbdDirectory.SelectedPath & Environment.NewLine & oLanguage.CT("Wählen Sie einen anderen Ordner aus!")
                MessageBox.Show(sText, oLanguage.CT("Fehlende Schreibberechtigung!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub pbEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEditor.Click
        ' The shared open dialog is reset on each use (filter, single file, empty name, title),
        ' since the logo picker changes the same settings.
        Me.ofdLoad.Filter = oLanguage.CT("Ausführbare Datei") & "|*.exe|" & oLanguage.CT("Alle Dateien") & "|*.*"
        'Nur das Zulassen, was wirklich gebraucht wird
        'Files, die nicht zulässig sind, werden weggelassen
        Me.ofdLoad.Multiselect = False
        Me.ofdLoad.FileName = ""
        Me.ofdLoad.Title = oLanguage.CT("Texteditor")

        If Not String.IsNullOrWhiteSpace(Me.dfEditor.Text) Then
            ' With an editor path set, the dialog starts in that file's folder.
            Me.ofdLoad.InitialDirectory = GetFileDirectory(Me.dfEditor.Text)
        Else
            ' Without an editor path the dialog opens in the Windows folder, the parent of the
            ' system folder, for example C:\Windows for C:\Windows\System32 (empty where there is none).
            Me.ofdLoad.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
        End If

        If Me.ofdLoad.ShowDialog() = DialogResult.OK Then
            Me.dfEditor.Text = Me.ofdLoad.FileName
        End If

    End Sub
    Private Sub pbPrintLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrintLogo.Click
        Me.ofdLoad.Filter = oLanguage.CT("Bilder") & "|*.jpg;*.jpeg;*.png;*.bmp;*.gif;*.tif;*.tiff;*.wmf;*.emf;*.exif;*.ico|" & _
            oLanguage.CT("Alle Dateien") & "|*.*"
        'Nur das Zulassen, was wirklich gebraucht wird
        'Files, die nicht zulässig sind, werden weggelassen
        Me.ofdLoad.Multiselect = False
        Me.ofdLoad.FileName = ""
        Me.ofdLoad.Title = oLanguage.CT("Logo für Ausdrucke")

        If Me.ofdLoad.ShowDialog() = DialogResult.OK Then
            ' Setting the text already fires dfPrintLogo_TextChanged, which loads the preview. The
            ' lines after it set the size mode and load the file once more, and any load error is
            ' swallowed.
            Me.dfPrintLogo.Text = Me.ofdLoad.FileName
            Me.picPrintLogo.SizeMode = Controls1.ImageBox.ImageSizeType.PictureBox
            Try
                Me.picPrintLogo.File = Me.ofdLoad.FileName
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub pbAlternatingRowColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAlternatingRowColor.Click
        ' The dialog opens on the current colour; a cancel leaves the colour, the preview and the
        ' change flag as they were.
        Me.codAlternatingRowsColor.Color = Me.oAlternatingRowsColor
        If Me.codAlternatingRowsColor.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        Me.oAlternatingRowsColor = Me.codAlternatingRowsColor.Color
        ' Paints the whole preview image in the new colour. Graphics.FromImage needs an image
        ' already on the picture box and throws on Nothing.
        Using g As Graphics = Graphics.FromImage(Me.picAlternatingRowsColor.Image)
            Using b As New SolidBrush(Me.oAlternatingRowsColor)
                g.FillRectangle(b, 0, 0, Me.picAlternatingRowsColor.Width, Me.picAlternatingRowsColor.Height)
            End Using
        End Using
        Me.picAlternatingRowsColor.Refresh()
        bChangeAlternatingRowsColor = True ' Raise Event "ChangeAlternatingRowsColor" the other way  
    End Sub
#Region "Hilfsroutinen"

    ''' <summary>
    ''' Signatures of the two events the owner handles after a save: ChangeAlternatingRowsColor and
    ''' ChangeDisableYears.
    ''' </summary>
    Public Delegate Sub ChangeAlternatingRowsColorEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub ChangeDisableYearsEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Clears the text selection that combo boxes keep after loading, except in the focused one.
    ''' </summary>
    Private Sub ComboBoxBug(ByVal oControls As Control.ControlCollection)
        ' Walks the control tree recursively through every container. DropDownList boxes are
        ' skipped because they have no editable text to select.
        For Each oControl As Control In oControls
            If TypeOf oControl Is System.Windows.Forms.ComboBox Then
                Dim oComboBox As System.Windows.Forms.ComboBox = CType(oControl, System.Windows.Forms.ComboBox)
                If Not oComboBox.Focused AndAlso oComboBox.DropDownStyle <> ComboBoxStyle.DropDownList Then oComboBox.SelectionLength = 0
            End If
            If oControl.HasChildren Then ComboBoxBug(oControl.Controls)
        Next
    End Sub

    ''' <summary>
    ''' Reading-time symbols of tblTimeCat: "Standard", or "min" instead of "m" and/or days instead of
    ''' hours beyond 4 days. The boxes show what the table holds now (sRtOld: "s", "m", "d" or "md").
    ''' </summary>
    Private Sub LoadReadingTimeFlags()
        Dim bMin As Boolean = False
        Dim bDays As Boolean = False
        ' An empty return from SqlDataSet is taken as success. Any other text skips the rows, so
        ' both flags stay false and sRtOld becomes "s".
        Using oDb As New Database(tConnection, "tblTimeCat")
            If String.IsNullOrEmpty(oDb.SqlDataSet("SELECT [time], days FROM tblTimeCat WHERE LangID = " & SqlLanguageId())) Then
                Dim asRow() As String = Nothing
                For i As Integer = 0 To oDb.DataRowCount - 1
                    oDb.GetDataRow(asRow, i)
                    Dim sTime As String = asRow(0).Trim
                    ' The patterns are exact and case-sensitive: "20min" sets bMin and "D5" sets
                    ' bDays, while "20m", "120h" or "d5" set neither.
                    If System.Text.RegularExpressions.Regex.IsMatch(sTime, "^\d+min$") Then bMin = True
                    If System.Text.RegularExpressions.Regex.IsMatch(sTime, "^D\d+$") Then bDays = True
                Next
            End If
        End Using
        ' Both flags give "md", only minutes "m", only days "d", and neither "s", the same
        ' encoding ChangeReadingTime builds from the check boxes.
        sRtOld = If(bMin, "m", "") & If(bDays, "d", "")
        If sRtOld = "" Then sRtOld = "s"
        Me.cbReadingTimeMin.Checked = bMin
        Me.cbReadingTimeDays.Checked = bDays
        Me.cbReadingTimeStandard.Checked = Not bMin AndAlso Not bDays
    End Sub

    ''' <summary>
    ''' Rewrites the reading-time symbols of tblTimeCat when the chosen flags differ from the loaded
    ''' ones: "20m" and "20min", "120h" (more than 4 days) and "D5".
    ''' </summary>
    Private Sub ChangeReadingTime()
        ' Encodes the boxes like LoadReadingTimeFlags, so an unchanged choice exits here without
        ' touching the table.
        Dim sRtNew As String = If(Me.cbReadingTimeMin.Checked, "m", "") & If(Me.cbReadingTimeDays.Checked, "d", "")
        If sRtNew = "" Then sRtNew = "s"
        If sRtNew = sRtOld Then Exit Sub
        Using oDb As New Database(tConnection, "tblTimeCat")
            If String.IsNullOrEmpty(oDb.SqlDataSet("SELECT timeid, [time], days FROM tblTimeCat WHERE LangID = " & SqlLanguageId())) Then
                Dim asRow() As String = Nothing
                ' UPDATEs are gathered while the rows are read and run after the loop, so the
                ' whole row set is read before the first write. Only rows whose symbol really
                ' changes get a statement.
                Dim lstSql As New List(Of String)
                For i As Integer = 0 To oDb.DataRowCount - 1
                    oDb.GetDataRow(asRow, i)
                    Dim sTime As String = asRow(1).Trim
                    Dim sNew As String = GetReadingTimeSymbol(sTime, asRow(2), Me.cbReadingTimeMin.Checked, Me.cbReadingTimeDays.Checked)
                    If sNew <> sTime Then
                        ' Quotes in the new symbol and the id are doubled for the SQL literal; the
                        ' language id comes from SqlLanguageId and is only integer text.
                        lstSql.Add("UPDATE tblTimeCat SET [time] = '" & sNew.Replace("'", "''") & "' WHERE timeid = '" & asRow(0).Replace("'", "''") & "' AND LangID = " & SqlLanguageId())
                    End If
                Next
                For Each sSql As String In lstSql
                    oDb.ExecuteSql(sSql)
                Next
            End If
        End Using
        ' Records the flags just applied, so the next comparison starts from them.
        sRtOld = sRtNew
    End Sub

    ''' <summary>
    ''' Symbol of one reading time for the flags: minutes "20m"/"20min", more than 4 days "120h"/"D5".
    ''' </summary>
    Public Shared Function GetReadingTimeSymbol(ByVal sTime As String, ByVal sDays As String, ByVal bMin As Boolean, ByVal bDays As Boolean) As String
        ' Minutes are checked first, so a minute entry is never changed by the days rule. ("20m",
        ' True) gives "20min", and ("20min", False) gives "20m".
        Dim oMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(sTime, "^(\d+)(m|min)$")
        If oMatch.Success Then Return oMatch.Groups(1).Value & If(bMin, "min", "m")
        Dim nDays As Integer
        ' Only more than 4 days count: days "5" turns "120h" into "D5" with bDays, and "D5" into
        ' "120h" (5 × 24) without it. Days "4", non-numeric days or any other text return sTime
        ' unchanged.
        If Integer.TryParse(sDays, nDays) AndAlso nDays > 4 Then
            If bDays AndAlso System.Text.RegularExpressions.Regex.IsMatch(sTime, "^\d+h$") Then Return "D" & nDays.ToString
            If Not bDays AndAlso System.Text.RegularExpressions.Regex.IsMatch(sTime, "^D\d+$") Then Return (nDays * 24).ToString & "h"
        End If
        Return sTime
    End Function

    ''' <summary>
    ''' Gives integer text for SQL from sLanguageId: "2001" stays "2001", and Nothing or "abc"
    ''' become "0", so no raw option text reaches a query.
    ''' </summary>
    Private Function SqlLanguageId() As String
        Dim nLanguageId As Integer
        Integer.TryParse(sLanguageId, nLanguageId)
        Return nLanguageId.ToString
    End Function

    ''' <summary>
    ''' Fills the four type-4 default reading-time lists from tblTimeCat. The option DefaultTime keeps
    ''' the time ids (one character each, "m" for 48h), so the keys here are those ids.
    ''' </summary>
    Private Sub PopulatelDefaultTime()
        ' Both maps are cleared first, so a repeated call does not make Add throw on existing
        ' keys.
        dicDefaultTimeTimeId.Clear()
        dicDefaultTimeTimeText.Clear()
        dicDefaultTimeTimeId.Add("", "")
        dicDefaultTimeTimeText.Add("", "")
        Dim lstTime As New List(Of String) From {""}
        Using oDb As New Database(tConnection, "tblTimeCat")
            If String.IsNullOrEmpty(oDb.SqlDataSet("SELECT timeid, [time] FROM tblTimeCat WHERE LangID = " & SqlLanguageId() & " ORDER BY timeid")) Then
                Dim asRow() As String = Nothing
                For i As Integer = 0 To oDb.DataRowCount - 1
                    oDb.GetDataRow(asRow, i)
                    ' Rows come sorted by timeid. A row with an empty id, an id already taken or a
                    ' time text already taken is skipped, so for (a,"20m") and (b,"20m") only a is
                    ' kept.
                    If asRow(0).Length > 0 AndAlso Not dicDefaultTimeTimeText.ContainsKey(asRow(1)) Then
                        Dim sKey As String = asRow(0)
                        If Not dicDefaultTimeTimeId.ContainsKey(sKey) Then
                            dicDefaultTimeTimeId.Add(sKey, asRow(1))
                            dicDefaultTimeTimeText.Add(asRow(1), sKey)
                            lstTime.Add(asRow(1))
                        End If
                    End If
                Next
            End If
        End Using
        ' Every list gets the same items, the blank entry first, then the time texts in timeid
        ' order.
        asDefaultTime = lstTime.ToArray
        For Each oCombo As Controls1.ComboBox In {coDefaultTime1, coDefaultTime2, coDefaultTime3, coDefaultTime4}
            oCombo.Items.Clear()
            oCombo.Items.AddRange(asDefaultTime)
        Next
    End Sub

    ''' <summary>
    ''' Adds the key or replaces its value; the value object is stored as it is, and SaveSettingsXml
    ''' turns it into text only when writing.
    ''' </summary>
    Private Sub SetOption(ByVal sKey As String, ByVal oValue As Object)
        If oOptions.ContainsKey(sKey) Then oOptions.Remove(sKey)
        oOptions.Add(sKey, oValue)
    End Sub

    Private Shared Function Flag(ByVal bValue As Boolean) As String
        Return If(bValue, "1", "0")
    End Function

    ''' <summary>
    ''' Index of the first checked button as text, and "0" when none is checked; with the middle one
    ''' of (L, M, R) checked it gives "1".
    ''' </summary>
    Private Shared Function CheckedIndex(ByVal ParamArray aoRadio() As Controls1.RadioButton) As String
        For i As Integer = 0 To aoRadio.Length - 1
            If aoRadio(i).Checked Then Return i.ToString
        Next
        Return "0"
    End Function

    ''' <summary>
    ''' Takes every setting of the form into the options (the reverse of PopulateSettings) and writes
    ''' them all to WinAlldatOptions.ini (beside the error log, else in the program folder).
    ''' </summary>
    Private Function SaveSettingsXml() As Boolean
        ' The colour is stored as its signed ARGB integer, so opaque white is written as "-1".
        SetOption("AlternatingRowsColor", oAlternatingRowsColor.ToArgb.ToString)
        SetOption("SMTPMailAdress", dfSMTPMailAdress.Text)
        SetOption("SMTPSubject", coSubject.Text)
        SetOption("UpdateFolder", dfIntranetUpdate.Text)
        SetOption("TransferFolder", dfTransfer.Text)
        SetOption("SMTPLogin", dfSMTPLogin.Text)
        SetOption("SMTPUser", dfSMTPUser.Text)
        SetOption("SMTPServer", dfSMTPServer.Text)
        ' NumericUpDown values are decimals; Convert.ToInt32 rounds them to whole numbers before
        ' they are stored as text.
        SetOption("SMTPPort", Convert.ToInt32(udSMTPPort.Value).ToString)
        SetOption("SMTPTimeout", Convert.ToInt32(udSMTPTimeout.Value).ToString)
        SetOption("SMTPSelfCopy", Flag(cbSMTPSelfCopy.Checked))
        SetOption("SMTPSsl", Flag(cbSMTPSsl.Checked))
        SetOption("SMTPSendToFolder", Flag(cbSMTPSendToFolder.Checked))
        SetOption("SMTPFolder", dfSMTPFolder.Text)
        SetOption("HFG", Flag(cbHfg.Checked))
        SetOption("Zip", Flag(cbZip.Checked))
        SetOption("PrintSimplePageNumber", Flag(cbPrintSimplePageNumber.Checked))
        SetOption("NoTyp1Printing", Flag(cbNoTyp1Printing.Checked))
        SetOption("SortPrinting", Flag(cbSortPrinting.Checked))
        SetOption("FullReactionOnly", Flag(cbFullReactionOnly.Checked))
        SetOption("Transfer", If(rbSmtp.Checked, "1", "0"))
        ' Compares text: a missing key or stored "05" against 5 counts as a change, while stored
        ' "5" against 5 does not.
        If Not oOptions.ContainsKey("YearsOld") OrElse oOptions("YearsOld").ToString <> Convert.ToInt32(nudDisableYears.Value).ToString Then bChangeDisableYears = True
        SetOption("YearsOld", Convert.ToInt32(nudDisableYears.Value).ToString)
        SetOption("ErrorDate", Convert.ToInt32(nudErrorDate.Value).ToString)
        SetOption("TransferNext", Convert.ToInt32(nudTransferNext.Value).ToString)
        SetOption("TextFileName", dfTextFile.Text)
        SetOption("KisOutput", dfKisOutputFolder.Text)
        SetOption("KisOutput2", dfKisOutputFolder2.Text)
        SetOption("KisOutput3", dfKisOutputFolder3.Text)
        SetOption("KisOutput4", dfKisOutputFolder4.Text)
        SetOption("EditorPath", dfEditor.Text)
        SetOption("KisFormatstring", dfKisOutputFormat.Text)
        SetOption("CsvExtension", If(rbCsvExtensionTxt.Checked, "txt", "csv"))
        ' Without a selected delimiter the earlier CsvDelimiter value, if any, is kept.
        If coDelimiter.SelectedIndex >= 0 Then SetOption("CsvDelimiter", coDelimiter.Text)
        SetOption("LogoFile", dfPrintLogo.Text)
        SetOption("LogoPosition", CheckedIndex(rbPrintLogoL, rbPrintLogoM, rbPrintLogoR))
        ' The first KIS list saves an unset choice as "0", its first entry; lists 2 to 4 save it
        ' as "9", their blank entry.
        SetOption("KisOutputFormat", Math.Max(coKisOutputFolder.SelectedIndex, 0).ToString)
        SetOption("KisOutputFormat2", If(coKisOutputFolder2.SelectedIndex < 0, 9, coKisOutputFolder2.SelectedIndex).ToString)
        SetOption("KisOutputFormat3", If(coKisOutputFolder3.SelectedIndex < 0, 9, coKisOutputFolder3.SelectedIndex).ToString)
        SetOption("KisOutputFormat4", If(coKisOutputFolder4.SelectedIndex < 0, 9, coKisOutputFolder4.SelectedIndex).ToString)
        ' Each of the six buttons writes its own code (1, 2, 3, 4, 6 or 8). The checks run in
        ' order, so a later checked button wins, and "0" stays when none is checked.
        Dim sKisSystem As String = "0"
        If rbKisSystemPdf.Checked Then sKisSystem = "1"
        If rbKisSystemXml.Checked Then sKisSystem = "2"
        If rbKisSystemText.Checked Then sKisSystem = "3"
        If rbKisSystemCsv.Checked Then sKisSystem = "4"
        If rbKisSystemHtml.Checked Then sKisSystem = "6"
        If rbKisSystemPdfXml.Checked Then sKisSystem = "8"
        SetOption("KisSystem", sKisSystem)
        SetOption("HeaderPosition", CheckedIndex(rbPrintHeaderL, rbPrintHeaderM, rbPrintHeaderR))
        SetOption("FooterPosition", CheckedIndex(rbPrintFooterL, rbPrintFooterM, rbPrintFooterR))
        SetOption("LogoBackground", Flag(cbPrintLogoBackground.Checked))
        SetOption("PrintHeaderBold", Flag(cbPrintHeaderBold.Checked))
        SetOption("PrintFooterBold", Flag(cbPrintFooterBold.Checked))
        SetOption("FreeText", dfFreeText.Text)
        SetOption("TextFileAppend", Flag(rbTextFileAppend.Checked))
        ' Each list's text is turned back into its time id, and unknown or blank text gives an
        ' empty part. The result always has four parts: ids m, o, q and a blank fourth list give
        ' "m|o|q|", and four blank lists give "|||".
        Dim sDefaultTime As String = ""
        For Each oCombo As Controls1.ComboBox In {coDefaultTime1, coDefaultTime2, coDefaultTime3, coDefaultTime4}
            If dicDefaultTimeTimeText.ContainsKey(oCombo.Text) Then sDefaultTime &= dicDefaultTimeTimeText(oCombo.Text)
            sDefaultTime &= "|"
        Next
        SetOption("DefaultTime", sDefaultTime.Substring(0, sDefaultTime.Length - 1))
        SetOption("SortLikeGarvovia", Flag(cbSort.Checked))
        SetOption("StationInput", Flag(cbStation.Checked))
        SetOption("DataExportVersion3", Flag(cbDataExportVersion2.Checked))
        SetOption("ChooseSubstance", Flag(cbSubstance.Checked))
        SetOption("ResultProtocollWithReactions", Flag(cbWastePaper.Checked))
        SetOption("NorvivexExtendedTestSeriesManagement", Flag(cbNorvivexExtendedTestSeriesManagement.Checked))
        SetOption("GlobalProtocolReadingTimes", Flag(cbGlobalProtocolReadingTimes.Checked))
        SetOption("MessageIfDoubleSubstance", Flag(cbDoubleTesting.Checked))
        SetOption("DropdownIfPatientWithManyCases", Flag(cbManyCases.Checked))
        SetOption("ClassicTabPage", Flag(cbClassicTabPage.Checked))
        SetOption("Maximize", Flag(cbMaximize.Checked))
        SetOption("ExamdateAsTestdate", Flag(cbExamdateAsTestdate.Checked))
        SetOption("MaximizeAnamnese", Flag(cbMaximizeAnamnese.Checked))
        SetOption("MaximizeReaction", Flag(cbMaximizeReaction.Checked))
        SetOption("Ende", Flag(cbEnd.Checked))
        SetOption("Home", Flag(cbHome.Checked))
        SetOption("TabReturn", Flag(cbTab.Checked))
        SetOption("WithNorvivexAnamnese", Flag(cbEccsa.Checked))
        SetOption("RelevanceTree", Flag(cbRelevanceTree.Checked))
        SetOption("PasswordFromServer", Flag(cbPasswordFromServer.Checked))
        SetOption("PreviewPages", Flag(cbPrintPreview.Checked))
        SetOption("DefaultKltxLetterID", dfLetterTo.Text)
        ' Without Language.db3, Zoom and FontCorrection keep whatever values the dictionary
        ' already held.
        If bZoomAvailable Then
            SetOption("Zoom", Convert.ToInt32(nudZoom.Value).ToString)
            SetOption("FontCorrection", Flag(cbZoom.Checked))
        End If
        ' Header lines are joined with a bare carriage return, three for the header and two for
        ' the footer.
        SetOption("Header", dfPrintHeader1.Text & vbCr & dfPrintHeader2.Text & vbCr & dfPrintHeader3.Text)
        SetOption("Footer", dfPrintFooter1.Text & vbCr & dfPrintFooter2.Text)
        SetOption("FORMATSTRING_CHECKED", Flag(cbPrintFormat.Checked))
        SetOption("FORMATSTRING", dfPrintFormat.Text)
        SetOption("ExtendedPrinting", Flag(cbExtendedPrinting.Checked))
        SetOption("ExtendedRelevanceDescription", Flag(cbExtendedRelevanceDescription.Checked))
        SetOption("ExtendedHight", Flag(cbExtendedHight.Checked))
        SetOption("Proxy", dfProxy.Text)
        SetOption("ProxyPort", Convert.ToInt32(udProxyPort.Value).ToString)
        ' Style is only written when a style is selected; otherwise the old value stays.
        If coStyle.SelectedIndex >= 0 Then SetOption("Style", coStyle.SelectedIndex.ToString)
        SetOption("UoTestblock2", Flag(cbTestblock2.Checked))
        SetOption("UoDeleteCase", Flag(cbDeleteCase.Checked))
        SetOption("UoAdditionalQuestions", Flag(cbAdditionalQuestions.Checked))
        SetOption("UoTransfer", Flag(cbTransfer.Checked))
        SetOption("UoQM", Flag(cbQM.Checked))
        SetOption("UoViewBasic", Flag(cbViewBasic.Checked))

        ' A Database object made without a connection serves as an in-memory table. Each option
        ' becomes one Name/Value row, Nothing becomes "", and the table is written as XML, even
        ' though the file name ends in .ini.
        Using oDB As New Database
            oDB.DataTableName = "Options"
            Dim dt As System.Data.DataTable = oDB.GetDataSet.Tables.Add("Option")
            dt.Columns.Add("Name", GetType(String))
            dt.Columns.Add("Value", GetType(String))
            For Each pair As KeyValuePair(Of String, Object) In oOptions
                dt.Rows.Add(New String() {pair.Key, If(pair.Value Is Nothing, "", pair.Value.ToString)})
            Next
            ' With no error-log path, the file goes to the program folder; the function returns
            ' WriteXMLData's result.
            If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                Return oDB.WriteXMLData(IO.Path.Combine(tConnection.sErrorLogPath, "WinAlldatOptions.ini"))
            Else
                Return oDB.WriteXMLData(IO.Path.Combine(Directorys.GetBaseDirectory, "WinAlldatOptions.ini"))
            End If
        End Using
    End Function

#End Region

#Region "Ablesezeiten"

    ''' <summary>
    ''' "Standard" excludes the other two; with none of them checked, "Standard" is checked again.
    ''' </summary>
    Private Sub cbReadingTimeStandard_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbReadingTimeStandard.CheckedChanged
        ' The three boxes call each other through CheckedChanged. Unticking Min while Days is off
        ' sets Standard in the other handler, which then clears Min and Days again; ticking
        ' Standard clears both others, and their handler then changes nothing.
        If cbReadingTimeStandard.Checked Then
            cbReadingTimeMin.Checked = False
            cbReadingTimeDays.Checked = False
        ElseIf Not cbReadingTimeMin.Checked AndAlso Not cbReadingTimeDays.Checked Then
            cbReadingTimeStandard.Checked = True
        End If
    End Sub

    Private Sub cbReadingTimeMinDays_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbReadingTimeMin.CheckedChanged, cbReadingTimeDays.CheckedChanged
        ' Ticking Min or Days clears Standard; unticking the last of them sets Standard again, so
        ' exactly one state, Standard or at least one of the two, remains.
        If cbReadingTimeMin.Checked OrElse cbReadingTimeDays.Checked Then
            cbReadingTimeStandard.Checked = False
        ElseIf Not cbReadingTimeStandard.Checked Then
            cbReadingTimeStandard.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' A reading time can be chosen in one of the four lists only: choosing it clears it in the others.
    ''' </summary>
    Private Sub coDefaultTime_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coDefaultTime1.SelectedIndexChanged, coDefaultTime2.SelectedIndexChanged, coDefaultTime3.SelectedIndexChanged, coDefaultTime4.SelectedIndexChanged
        Dim oSource As Controls1.ComboBox = CType(sender, Controls1.ComboBox)
        ' A blank choice clears nothing. Setting another list to "" fires this handler again for
        ' that list, and it exits here.
        If String.IsNullOrEmpty(oSource.Text) Then Exit Sub
        For Each oCombo As Controls1.ComboBox In {coDefaultTime1, coDefaultTime2, coDefaultTime3, coDefaultTime4}
            ' Choosing a text in list 2 that list 1 already shows blanks list 1, so no time id
            ' appears twice in DefaultTime.
            If oCombo IsNot oSource AndAlso oCombo.Text = oSource.Text Then oCombo.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Resets the default reading times to the standard m, o, q (fourth list empty).
    ''' </summary>
    Private Sub pbDefaultTimeDau_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbDefaultTimeDau.Click
        ' A time id missing from tblTimeCat leaves its list blank instead of throwing.
        coDefaultTime4.Text = ""
        coDefaultTime1.Text = If(dicDefaultTimeTimeId.ContainsKey("m"), dicDefaultTimeTimeId("m"), "")
        coDefaultTime2.Text = If(dicDefaultTimeTimeId.ContainsKey("o"), dicDefaultTimeTimeId("o"), "")
        coDefaultTime3.Text = If(dicDefaultTimeTimeId.ContainsKey("q"), dicDefaultTimeTimeId("q"), "")
    End Sub

#End Region

#Region "Ordner und Dateien wählen / löschen"

    Private Sub ChooseFolder(ByVal dfTarget As Controls1.DataField)
        ' The dialog starts in the field's folder only if that folder still exists. The path is
        ' taken even if the write test fails, and it is checked and reported only when bNoMessages
        ' is False.
        If Not String.IsNullOrWhiteSpace(dfTarget.Text) AndAlso IO.Directory.Exists(dfTarget.Text) Then fbdDirectory.SelectedPath = dfTarget.Text
        If fbdDirectory.ShowDialog() = DialogResult.OK Then
            dfTarget.Text = fbdDirectory.SelectedPath
            If bNoMessages = False AndAlso Not Files.ReadWriteTest(fbdDirectory.SelectedPath) Then
                MessageBox.Show(fbdDirectory.SelectedPath & Environment.NewLine & oLanguage.CT("Wählen Sie einen anderen Ordner aus!"), oLanguage.CT("Fehlende Schreibberechtigung!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub pbIntranetUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbIntranetUpdate.Click
        ChooseFolder(dfIntranetUpdate)
    End Sub

    Private Sub pbTransfer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbTransfer.Click
        ChooseFolder(dfTransfer)
    End Sub

    Private Sub pbSMTPSearchDirectory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSMTPSearchDirectory.Click
        ChooseFolder(dfSMTPFolder)
    End Sub

    Private Sub pbKisOutput_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbKisOutput.Click, pbKisOutput2.Click, pbKisOutput3.Click, pbKisOutput4.Click
        ' One handler serves four buttons; any sender other than buttons 2 to 4 fills the first
        ' KIS folder.
        If sender Is pbKisOutput2 Then
            ChooseFolder(dfKisOutputFolder2)
        ElseIf sender Is pbKisOutput3 Then
            ChooseFolder(dfKisOutputFolder3)
        ElseIf sender Is pbKisOutput4 Then
            ChooseFolder(dfKisOutputFolder4)
        Else
            ChooseFolder(dfKisOutputFolder)
        End If
    End Sub

    Private Sub pbDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbIntranetUpdateDelete.Click, pbTransferDelete.Click, pbSMTPSearchDirectoryDelete.Click,
            pbKisOutputDelete.Click, pbKisOutputDelete2.Click, pbKisOutputDelete3.Click, pbKisOutputDelete4.Click,
            pbKisOutputFormatDelete.Click, pbPrintFormatDelete.Click, pbTextFileDelete.Click, pbEditorDelete.Click
        ' Maps each delete button to the field it empties; the table is built on each click, and
        ' an unknown sender clears nothing.
        Dim dicTarget As New Dictionary(Of Object, Controls1.DataField) From {
            {pbIntranetUpdateDelete, dfIntranetUpdate}, {pbTransferDelete, dfTransfer}, {pbSMTPSearchDirectoryDelete, dfSMTPFolder},
            {pbKisOutputDelete, dfKisOutputFolder}, {pbKisOutputDelete2, dfKisOutputFolder2}, {pbKisOutputDelete3, dfKisOutputFolder3}, {pbKisOutputDelete4, dfKisOutputFolder4},
            {pbKisOutputFormatDelete, dfKisOutputFormat}, {pbPrintFormatDelete, dfPrintFormat}, {pbTextFileDelete, dfTextFile}, {pbEditorDelete, dfEditor}}
        If dicTarget.ContainsKey(sender) Then dicTarget(sender).Text = ""
    End Sub

    Private Sub pbPrintLogoDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbPrintLogoDelete.Click
        ' Clearing the text fires dfPrintLogo_TextChanged, which removes the preview image as
        ' well.
        dfPrintLogo.Text = ""
    End Sub

    ''' <summary>
    ''' The logo preview follows the file name; an empty or unreadable file shows no logo.
    ''' </summary>
    Private Sub dfPrintLogo_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dfPrintLogo.TextChanged
        Try
            If String.IsNullOrWhiteSpace(dfPrintLogo.Text) OrElse Not Files.ExistFile(dfPrintLogo.Text) Then
                picPrintLogo.Image = Nothing
            Else
                picPrintLogo.File = dfPrintLogo.Text
            End If
        Catch
            picPrintLogo.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Placeholders of the file name format: %N name, %V first name, %D date, %F case number, %S the
    ''' fifth part of the patient entry.
    ''' </summary>
    Private Sub pbFormatHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbPrintFormatHelp.Click, pbKisOutputFormatHelp.Click
        MessageBox.Show("%N = " & oLanguage.CT("Name") & Environment.NewLine & "%V = " & oLanguage.CT("Vorname") & Environment.NewLine &
                        "%D = " & oLanguage.CT("Datum") & Environment.NewLine & "%F = " & oLanguage.CT("Fallnummer") & Environment.NewLine &
                        "%S = " & oLanguage.CT("Geschlecht") & Environment.NewLine & Environment.NewLine & "%N_%V_%D_%F_%S",
                        oLanguage.CT("Dateiname"), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "KIS"

    Private Sub pbKisHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbKisImportHelp.Click, pbKisExportHelp.Click, pbKisBaseInfo.Click
        Try
            ' Any failure to find or open the help file is swallowed, so the button then does
            ' nothing.
            Help.ShowHelp(Me, WadFunctions.GetHelpFile(), HelpNavigator.TopicId, WadFunctions.GetHelpIndex("HELP_datatransfer"))
        Catch
        End Try
    End Sub

    Private Sub pbKisImportOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbKisImportOptions.Click, pbKisExportOptions.Click
        ' One handler opens the mapping dialog in export mode for the export button and in import
        ' mode otherwise. A blank global path falls back to the program folder, and the dialog is
        ' disposed after it closes modally.
        Using frmMapping As New ImportExportDataMapping(tConnection, oOptions, If(String.IsNullOrWhiteSpace(sGlobalPath), Directorys.GetBaseDirectory(), sGlobalPath), sender Is pbKisExportOptions)
            frmMapping.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Manual import through the KIS plug-in, made into patients and cases as the case panel's
    ''' Refresh does; the number of imported records is shown.
    ''' </summary>
    Private Sub pbKisImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbKisImport.Click
        ' The count is passed ByRef to the event handlers; with no handler attached it stays 0,
        ' and the warning is shown.
        Dim nCases As Integer = 0
        RaiseEvent KisImport(nCases)
        If nCases > 0 Then
            MessageBox.Show(nCases.ToString & " " & oLanguage.CT("Datensätze importiert"), oLanguage.CT("Manueller Import"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(oLanguage.CT("Keine Daten importiert!"), oLanguage.CT("Manueller Import"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Manual export of the catalogue tables (test series) into the KIS output folder.
    ''' </summary>
    Private Sub pbKisBaseExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbKisBaseExport.Click
        Dim oExport As New WadImportExport()
        ' An empty return means success; any other text is shown as the error message.
        Dim sError As String = oExport.BaseExport(tConnection, oOptions, WadImportExport.eFileTyp.AUTO, "", bNorvivex)
        If String.IsNullOrEmpty(sError) Then
            MessageBox.Show(oLanguage.CT("Export beendet!"), oLanguage.CT("Manueller Export Katalogtabellen"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(sError, oLanguage.CT("Manueller Export Katalogtabellen"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

#Region "SMTP Info"

    Private Sub pbSMTPInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSMTPInfo.Click
        ' IsBusy stops a second start while a probe is running, where RunWorkerAsync would throw;
        ' a blank server does nothing.
        If bgwSMTPInfo.IsBusy OrElse String.IsNullOrWhiteSpace(dfSMTPServer.Text) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        pbSMTPInfo.Enabled = False
        ' Server, port and timeout are copied into an array here, so the worker thread never reads
        ' the controls. The timeout is used as milliseconds, so 5000 waits 5 seconds.
        bgwSMTPInfo.RunWorkerAsync(New Object() {dfSMTPServer.Text.Trim, Convert.ToInt32(udSMTPPort.Value), Convert.ToInt32(udSMTPTimeout.Value)})
    End Sub

    ''' <summary>
    ''' Asks the SMTP server for its greeting and its EHLO capabilities.
    ''' </summary>
    Private Sub bgwSMTPInfo_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwSMTPInfo.DoWork
        Dim aoArgs() As Object = CType(e.Argument, Object())
        Dim sb As New System.Text.StringBuilder
        Try
            Using oClient As New System.Net.Sockets.TcpClient()
                ' The connect waits at most the timeout; if it runs out, a TimeoutException naming
                ' "server:port" is thrown and caught below.
                Dim oConnect As IAsyncResult = oClient.BeginConnect(CStr(aoArgs(0)), CInt(aoArgs(1)), Nothing, Nothing)
                If Not oConnect.AsyncWaitHandle.WaitOne(CInt(aoArgs(2))) Then Throw New TimeoutException(CStr(aoArgs(0)) & ":" & CStr(aoArgs(1)))
                oClient.EndConnect(oConnect)
                ' The same timeout bounds every read, so a server that stays silent ends the probe
                ' with an IO error message instead of hanging.
                oClient.ReceiveTimeout = CInt(aoArgs(2))
                Using oStream As System.Net.Sockets.NetworkStream = oClient.GetStream(), oReader As New IO.StreamReader(oStream), oWriter As New IO.StreamWriter(oStream)
                    oWriter.NewLine = vbCrLf
                    oWriter.AutoFlush = True
                    ' Reads the greeting, sends EHLO with this machine's name, reads the
                    ' capability lines, then sends QUIT without waiting for its reply.
                    sb.AppendLine(SmtpReply(oReader))
                    oWriter.WriteLine("EHLO " & Environment.MachineName)
                    sb.AppendLine(SmtpReply(oReader))
                    oWriter.WriteLine("QUIT")
                End Using
            End Using
        Catch ex As Exception
            ' Every error ends up as text in the result, so the completed handler mostly shows
            ' e.Result.
            sb.AppendLine(ex.Message)
        End Try
        e.Result = sb.ToString
    End Sub

    ''' <summary>
    ''' One SMTP reply: lines up to the one whose code is followed by a blank.
    ''' </summary>
    Private Shared Function SmtpReply(ByVal oReader As IO.StreamReader) As String
        Dim sb As New System.Text.StringBuilder
        Do
            ' Multi-line replies mark continuation with '-' after the three-digit code.
            ' "250-host", "250-SIZE", "250 OK" end at the third line; a line shorter than four
            ' characters or a closed stream also ends the reply.
            Dim sLine As String = oReader.ReadLine()
            If sLine Is Nothing Then Exit Do
            sb.AppendLine(sLine)
            If sLine.Length < 4 OrElse sLine(3) <> "-"c Then Exit Do
        Loop
        Return sb.ToString.TrimEnd
    End Function

    Private Sub bgwSMTPInfo_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSMTPInfo.RunWorkerCompleted
        ' Runs back on the UI thread; it restores the cursor and the button before showing either
        ' the result or an error.
        Me.Cursor = Cursors.Default
        pbSMTPInfo.Enabled = True
        MessageBox.Show(If(e.Error Is Nothing, CStr(e.Result), e.Error.Message), "SMTP " & dfSMTPServer.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "Kontextmenü Text"

    Private Function ContextTextBox() As TextBoxBase
        ' SourceControl is the control that opened the menu. If it is a container, its first
        ' direct text-box child is used, and Nothing when there is none.
        Dim oControl As Control = mnuContext.SourceControl
        If TypeOf oControl Is TextBoxBase Then Return CType(oControl, TextBoxBase)
        If oControl IsNot Nothing Then
            For Each oChild As Control In oControl.Controls
                If TypeOf oChild Is TextBoxBase Then Return CType(oChild, TextBoxBase)
            Next
        End If
        Return Nothing
    End Function

    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUndo.Click, mnuRedo.Click, mnuCut.Click, mnuCopy.Click, mnuInsert.Click, mnuDelete.Click, mnuSelectAll.Click
        Dim oText As TextBoxBase = ContextTextBox()
        If oText Is Nothing Then Exit Sub
        ' Clipboard or edit errors are swallowed, so a failed menu command simply does nothing.
        Try
            If sender Is mnuUndo Then
                oText.Undo()
            ElseIf sender Is mnuRedo Then
                If TypeOf oText Is RichTextBox Then CType(oText, RichTextBox).Redo() Else oText.Undo()
            ElseIf sender Is mnuCut Then
                oText.Cut()
            ElseIf sender Is mnuCopy Then
                oText.Copy()
            ElseIf sender Is mnuInsert Then
                oText.Paste()
            ElseIf sender Is mnuDelete Then
                oText.SelectedText = ""
            ElseIf sender Is mnuSelectAll Then
                oText.SelectAll()
            End If
        Catch
        End Try
    End Sub

    Private Sub WadOptions_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Disposes the language helper with the form; it was created with the form's fields.
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub

#End Region

End Class
