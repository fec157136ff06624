Imports System.IO
Imports System.Drawing.Printing
Imports cynedex.FirebirdDatabase
Imports System.Resources
Imports System.Reflection
Imports cynedex.Files

Partial Public Class WadOptions
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    Private oLanguage As New Language

    Private bChangeAlternatingRowsColor As Boolean = False
    Private bChangeDisableYears As Boolean = False

    Private oOptions As New Dictionary(Of String, Object)
    Private dicFtpList As New Dictionary(Of String, String)
    Private nStyle As Integer = 0

    Private bNorvivex As Boolean = False
    Private sRtOld As String = "s"

    'VERSION - 0 ILTS | 1 PHYSIOTEST | 2 ERGOTEST | 4 ALLERGOTEST | 5 ACROSS  |
    Private nVersion As Integer = 0
    'GLOBAL PATH
    Private sGlobalPath As String = ""

    Private WithEvents oMailGlob As New EMail
    Private dicDefaultTimeTimeId As New Dictionary(Of String, String)
    Private dicDefaultTimeTimeText As New Dictionary(Of String, String)

    Public Event ChangeDisableYears As ChangeDisableYearsEventHandler

#End Region

#Region "Main Form functions"

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sGlobalPath As String, ByVal nAdmin As Integer, ByVal nTabPage As Integer, ByVal nVersion As Integer, ByVal bNoMessages As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Not oOptions Is Nothing Then
            ' The stored style feeds both the language helper and nStyle. nStyle 0 decides the tab
            ' page colours below.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        ' The export frame must start below the error-date field, with a 10 pixel gap. For
        ' example, Top 40 and Height 20 move the frame to 70 if it sat above 60.
        If Me.frOptionsExport.Top < Me.nudErrorDate.Top + Me.nudErrorDate.Height Then
            Me.frOptionsExport.Top = Me.nudErrorDate.Top + Me.nudErrorDate.Height + 10
        End If

        Me.tConnection = tConnection
        Me.nVersion = nVersion
        Me.sGlobalPath = sGlobalPath
        Me.bNoMessages = bNoMessages

        coStyle.Items.Add(oLanguage.CT("Standard"))
        coStyle.Items.Add(oLanguage.CT("Dunkel"))
        coStyle.Items.Add(oLanguage.CT("Hell"))

        ' All four output combos hold the same nine entries in the same order, with an empty entry
        ' last at index 9 for no output. Keep the four lists in step.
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

        ' Without Language.db3 the zoom controls are hidden, and SaveData then skips zoom
        ' entirely.
        If ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")) Then
            If ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Zoom.ini")) Then
                ' Zoom.ini is applied once and then deleted. A bad number or a value outside
                ' nudZoom's range throws before DeleteFile, so the file stays and the error is
                ' ignored.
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

            ' This overrides any value read from Zoom.ini. The factor becomes percent, for example
            ' 1.25 gives 125, which matches the division by 100 in SaveData.
            Me.nudZoom.Value = Convert.ToInt32(oLanguage.GetZoomSetting() * 100)
            ' Any non-zero font correction checks the box, and SaveData writes back only 1 or 0.
            If oLanguage.GetFontCorrection(oLanguage.LanguageName) <> 0 Then
                Me.cbZoom.Checked = True
            Else
                Me.cbZoom.Checked = False
            End If
        Else
            Me.lbZoom.Visible = False
            Me.lbZoom.Enabled = False
            Me.nudZoom.Visible = False
            Me.nudZoom.Enabled = False
            Me.cbZoom.Visible = False
            Me.cbZoom.Enabled = False
        End If
        If nStyle = 0 Then
            ' A missing ClassicTabPage key is treated like True. Both cases give the tab pages the
            ' plain control colour, and only in the standard style.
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
        If Me.oOptions.ContainsKey("NORVIVEX") Then
            bNorvivex = CBool(Me.oOptions("NORVIVEX"))
        End If
        If bNorvivex = False Then
            Me.tcMain.TabPages.Remove(Me.tpUser)
        End If

        ' Nur verändern wenn keine Einstellungen vorgenommen werden
        If ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")) Then
            ' Style and zoom are locked while Language.db3 is in use.
            If IsFileInUse(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")) Then
                Me.coStyle.Enabled = False
                Me.nudZoom.Enabled = False
                Me.cbZoom.Enabled = False
            End If
        End If
        ' The index counts only the pages left after the removals above, so the same number can
        ' select a different page for limited users.
        Me.tcMain.SelectedIndex = nTabPage
    End Sub

#End Region

#Region "Main Form Load"

    'WadOptions Form Load
    Private Sub WadOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.oOptions.ContainsKey("language") Then
            sLanguageId = Me.oOptions("language").ToString()
        Else
            ' Language "2001" is assumed when the options carry none.
            sLanguageId = "2001"
        End If

        Me.coDelimiter.Items.Add(",")
        Me.coDelimiter.Items.Add(";")
        Me.coDelimiter.Items.Add("|")
        ' These indexes follow the order of the three items above: "2001" gets ";" and every other
        ' language gets "|". They are set before PopulateSettings runs.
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
            Me.cbNorvivexExtendedTestSeriesManagement.Top = Me.cbReadingTimeStandard.Top
            Me.cbNorvivexExtendedTestSeriesManagement.Left = Me.cbReadingTimeStandard.Left
            Me.cbNorvivexExtendedTestSeriesManagement.Visible = True
        Else
            LoadReadingTimeFlags()
        End If

        PopulatelDefaultTime()

        PopulateSettings()

        If bNorvivex = True Then
            Me.coSubject.Enabled = False
        Else
            Dim ftpList As String = CStr(New ResourceManager("cynedex.Text", Me.GetType().Assembly).GetObject("FtpList"))
            ' The resource text is Base64 decoded and decompressed, then line feeds become "|" and
            ' tabs are dropped, so each "|" part is one entry. An entry without a ";" throws here.
            Dim ftpDict() As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(ftpList), False).Replace(CStr(Convert.ToChar(10)), "|").Replace(CStr(Convert.ToChar(9)), "").Split(CChar("|"))
            ' The empty pair lets the combo offer "no subject" and still find a dictionary match.
            Me.dicFtpList.Add("", "")
            Me.coSubject.Items.Add("")
            For Each ftpValue As String In ftpDict
                ' The dictionary is keyed by the text after the ";", which is also what coSubject
                ' shows, so a selection maps back to the part before it. Two entries with the same
                ' display text make Add throw.
                Me.dicFtpList.Add(ftpValue.Split(CChar(";"))(1).Trim, ftpValue.Split(CChar(";"))(0).Trim)
                Me.coSubject.Items.Add(ftpValue.Split(CChar(";"))(1).Trim)
                Me.coSubject.Sorted = True
            Next
        End If
        ComboBoxBug(Me.Controls)
        If bNorvivex = True Then
            Me.frAnamnese.Enabled = False
            Me.frAnamnese.Visible = False
            ' The height is widened before Top moves, because it needs the old Top. For example,
            ' anamnese Top 10 and this frame at Top 100 with Height 50 gives Height 140 at Top 10.
            Me.frDefaultTime.Height = Me.frDefaultTime.Top - Me.frAnamnese.Top + Me.frDefaultTime.Height
            Me.frDefaultTime.Top = Me.frAnamnese.Top
            ' Only the text "IVDK" inside the translated labels is swapped, so a translation
            ' without it stays unchanged.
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

    Private Sub SaveData()
        ' The reading-time boxes exist only outside NORVIVEX mode, so nothing is changed there
        ' otherwise.
        If bNorvivex = False Then
            ChangeReadingTime()
        End If
        SaveSettingsXml()


        ' Zoom is written back only when Language.db3 existed at start. The controls stay visible
        ' while that file is in use, so the unchanged value is still saved then.
        If Me.nudZoom.Visible Then
            oLanguage.SetZoom(Convert.ToInt32(Me.nudZoom.Value))
            ' The percent becomes a factor again, for example 125 gives 1.25.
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

    Private Sub pbTextFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTextFile.Click
        If fbdDirectory.ShowDialog() = DialogResult.OK Then
            Me.dfTextFile.Text = fbdDirectory.SelectedPath
            ' The chosen folder is kept even when the write test fails. The user is only warned,
            ' and only when messages are allowed.
            If bNoMessages = False AndAlso (Not Files.ReadWriteTest(fbdDirectory.SelectedPath)) Then
                Dim sText As String = fbdDirectory.SelectedPath & Environment.NewLine & oLanguage.CT("Wählen Sie einen anderen Ordner aus!")
                MessageBox.Show(sText, oLanguage.CT("Fehlende Schreibberechtigung!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub pbEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEditor.Click
        Me.ofdLoad.Filter = oLanguage.CT("Ausführbare Datei") & "|*.exe|" & oLanguage.CT("Alle Dateien") & "|*.*"
        'Nur das Zulassen, was wirklich gebraucht wird
        'Files, die nicht zulässig sind, werden weggelassen
        Me.ofdLoad.Multiselect = False
        ' ofdLoad is shared with the logo picker, so the filter, title and name are reset on each
        ' use.
        Me.ofdLoad.FileName = ""
        Me.ofdLoad.Title = oLanguage.CT("Texteditor")

        If Not String.IsNullOrWhiteSpace(Me.dfEditor.Text) Then
            Me.ofdLoad.InitialDirectory = GetFileDirectory(Me.dfEditor.Text)
        Else
            ' Without an editor path the dialog opens in the parent of the system folder, for
            ' example C:\Windows for C:\Windows\System32.
            Me.ofdLoad.InitialDirectory = Environment.SystemDirectory.Substring(0, Environment.SystemDirectory.LastIndexOf(System.IO.Path.DirectorySeparatorChar))
        End If

        If Me.ofdLoad.ShowDialog() = DialogResult.OK Then
            Me.dfEditor.Text = Me.ofdLoad.FileName
        End If

    End Sub
    Private Sub pbLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrintLogo.Click
        Me.ofdLoad.Filter = oLanguage.CT("Bilder") & "|*.jpg;*.jpeg;*.png;*.bmp;*.gif;*.tif;*.tiff;*.wmf;*.emf;*.exif;*.ico|" & _
            oLanguage.CT("Alle Dateien") & "|*.*"
        'Nur das Zulassen, was wirklich gebraucht wird
        'Files, die nicht zulässig sind, werden weggelassen
        Me.ofdLoad.Multiselect = False
        Me.ofdLoad.FileName = ""
        Me.ofdLoad.Title = oLanguage.CT("Logo für Ausdrucke")

        If Me.ofdLoad.ShowDialog() = DialogResult.OK Then
            Me.dfPrintLogo.Text = Me.ofdLoad.FileName
            Me.picPrintLogo.SizeMode = Controls1.ImageBox.ImageSizeType.PictureBox
            ' An image that fails to load is ignored, and its path still stays in dfPrintLogo.
            Try
                Me.picPrintLogo.File = Me.ofdLoad.FileName
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub pbAlternatingRowColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAlternatingRowColor.Click
        ' The dialog opens with the current colour preset.
        Me.codAlternatingRowsColor.Color = Me.oAlternatingRowsColor
        Me.codAlternatingRowsColor.ShowDialog()
        Me.oAlternatingRowsColor = Me.codAlternatingRowsColor.Color
        ' This draws into the existing image, so picAlternatingRowsColor must already hold one.
        Using g As Graphics = Graphics.FromImage(Me.picAlternatingRowsColor.Image)
            Using b As New SolidBrush(Me.oAlternatingRowsColor)
                g.FillRectangle(b, 0, 0, Me.picAlternatingRowsColor.Width, Me.picAlternatingRowsColor.Height)
            End Using
        End Using
        ' Drawing into the bitmap does not repaint the box, so it is refreshed by hand.
        Me.picAlternatingRowsColor.Refresh()
        bChangeAlternatingRowsColor = True ' Raise Event "ChangeAlternatingRowsColor" the other way  
    End Sub
End Class
