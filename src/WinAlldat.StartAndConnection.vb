' Handles the main form's menu commands (license text, system info, help video, data transfer,
' update, case-list cleanup), switches the UI language, prints a scaled background picture, and
' fills the shared tConnection settings before the program connects. Several handlers read the
' same shared flags (bNorvivex, bForceSqlServer, bForceSQLite) to choose a status value for the
' dialogs they open. Language switching and the system info window are both deferred to timers, so
' the work runs after the triggering event has returned. InitConnection tries sources in a fixed
' order: forced Jet, DB2, SQL Server, a file next to the executable, an ODBC entry, then an
' explicit sDbPath. It returns True only when it has settled on a usable source.
Imports System.Reflection
Imports cynedex.Functions
Imports System.IO
Imports cynedex.Crypt
Imports System.Threading

Partial Public Class WinAlldat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The license text is stored in the resource as Base64 of compressed data, so it must be
    ''' decoded first and then decompressed; reversing the two calls would fail.
    ''' </summary>
    Private Sub mnuLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicense.Click
        Dim frmResourceManager As New System.Resources.ResourceManager("cynedex.Text", Me.GetType().Assembly)
        Dim sRessource As String

        ' Priority is bNorvivex, then bForceSqlServer, then bForceSQLite. The Access status is the
        ' fallback when none of these flags is set. The same order picks the Systeminfo
        ' constructor further down.
        Dim nstat As Int32
        If bNorvivex Then
            nstat = nNorvivexStat
        ElseIf bForceSqlServer Then
            nstat = nSqlServerStat
        ElseIf bForceSQLite Then
            nstat = nSQLiteStat
        Else
            nstat = nAccessStat
        End If

        sRessource = CStr(frmResourceManager.GetObject("Fremdlizenz"))
        sRessource = Crypt.DecompressString(Crypt.Base64DecodeBinary(sRessource), False)

        ' String.Replace is an exact, case-sensitive match, so only the listed phrases are swapped
        ' to English. Any other wording in the decoded text stays as stored.
        If bNorvivex Then

            sRessource = sRessource.Replace("Lizenzen und Fremdlizenzen", "Licenses and third-party licenses")
            sRessource = sRessource.Replace("Projektlizenz", "Project license")
            sRessource = sRessource.Replace("Codeplex ist ab den 15.12.2017 nicht mehr aktiv", "Codeplex is no longer active as of 15.12.2017")
            sRessource = sRessource.Replace("Fork von Codeplex.com", "Fork from Codeplex.com")
            sRessource = sRessource.Replace("und andere", "and others")

        End If

        ' The viewer is modal and is disposed by Using as soon as it closes. Its title goes
        ' through oLanguage.CT, so it follows the current UI language.
        Using frmWadTextViewer As New WadTextViewer(tConnection, oLanguage.CT("Fremdlizenzen"), sRessource, Me.Font.Size, "", nstat, oOptions, True, False, False)
            frmWadTextViewer.StartPosition = FormStartPosition.CenterParent
            frmWadTextViewer.ShowDialog()
        End Using

    End Sub

    Private Sub mnuSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSystem.Click
        ' Only arms the timer. The window is built in timerTimerStart_Tick, after this click event
        ' has finished.
        timerTimerStart.Enabled = True
    End Sub

    Private Sub mnuHelpVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpVideo.Click
        ' UseShellExecute must be True so the shell hands the web address to the default browser
        ' instead of trying to run it as an executable. Disposing the Process object afterwards
        ' does not close the browser.
        Using newP As New Process()
            newP.StartInfo.UseShellExecute = True
            If bNorvivex Then
                newP.StartInfo.FileName = "https://help-eu.example/video/"
            Else
                newP.StartInfo.FileName = "https://help.example/video/"
            End If
            newP.Start()
        End Using
    End Sub

    Private Sub mnuTestblock3_Click(sender As Object, e As EventArgs) Handles mnuTestblock3.Click
        Using frmDeactivate As New WadTestblockDeactivate(tConnection, oOptions)
            frmDeactivate.ShowDialog()
        End Using
    End Sub

    Private Sub mnuTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTransfer.Click
        ' Checks whether the temporary export table already exists. If it does not, the transfer
        ' will have to create it, so the user's create-table permission is tested first.
        Using wDat2Access As New Database(tConnection, "")
            Dim bExists As Boolean
            Dim sTables() As String = Nothing
            bExists = False
            If wDat2Access.GetTables(sTables, False) Then
                For Each sTable As String In sTables
                    ' Names are compared lower-cased with single quotes removed, so a listed name
                    ' such as 'TblExportDataTmp' counts as a match.
                    If sTable.ToLower().Replace("'", "") = "tblexportdatatmp" Then
                        bExists = True
                    End If
                Next
            ElseIf Me.bNoDB Then
                bExists = True
            End If
            If bExists = False Then
                If Not WadFunctions.TestCreateTablePermission(Me.tConnection) Then
                    MessageBox.Show(oLanguage.CT("Sie haben nicht die Berechtigung Tabellen auf der Datenbank anzulegen! Wenden Sie sich zur Ausführung dieser Programmfunktion an die für Sie zuständige IT Abteilung!"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    ' Leaving early from inside the Using block still disposes wDat2Access.
                    Exit Sub
                End If
            End If
        End Using
        ' Transfer runs only after the Using block has closed, so this checking connection object
        ' is already disposed by then.
        Transfer()
    End Sub

    Private Sub mnuDkgUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDkgUpdate.Click
        DkgUpdate()
    End Sub

    Private Sub mnuQM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQM.Click
        QM()
    End Sub

    Private Sub mnuCrashProgram_Click(sender As Object, e As EventArgs) Handles mnuCrashProgram.Click
        CrashProgram()
    End Sub

    Private Sub mnuUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpdate.Click
        ' The update needs write access to both the base directory and its Update subfolder.
        ' OrElse short-circuits, so a read-only install never performs the file tests. The message
        ' box caption strips the menu's & accelerator marker.
        If bReadOnlyInstall OrElse Not Files.ReadWriteTest(Directorys.GetBaseDirectory()) OrElse Not Files.ReadWriteTest(Path.Combine(Directorys.GetBaseDirectory(), "Update")) Then
            MessageBox.Show(oLanguage.CT("Sie haben nicht genügend Berechtigungen um diese Programmfunktion auszuführen! Wenden Sie sich zur Ausführung dieser Programmfunktion an die für Sie zuständige IT Abteilung!"), Me.mnuUpdate.Text.Replace("&", ""), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        Internetupdate(False, False)
    End Sub

    Private Sub mnuResources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResources.Click
        Using frmCrypt As New WadCryptDecrypt
            frmCrypt.ShowDialog()
        End Using
    End Sub

    Private Sub mnuDeleteCaseList_Click(sender As Object, e As EventArgs) Handles mnuDeleteCaseList.Click
        Using frmDeleteCaseList As New WadDeleteCaseList(tConnection, oOptions)
            frmDeleteCaseList.ShowDialog()
            ' The case form is refreshed after the dialog closes so that deleted entries no longer
            ' appear.
            frmWadCase.RefreshForm()
        End Using
    End Sub

    ''' <summary>
    ''' Fills the language combo with every non-blank name, then selects the stored default. If
    ''' setting the default throws, the first list entry is used instead; if the list is empty, that
    ''' fallback throws too, and the combo text is left as it was.
    ''' </summary>
    Private Sub PopulateLanguage()
        coActualLanguage.Items.Clear()
        For Each tEachLanguage As String In oLanguage.GetLanguages
            If Not String.IsNullOrWhiteSpace(tEachLanguage) Then
                coActualLanguage.Items.Add(tEachLanguage)
            End If
        Next

        Try
            coActualLanguage.Text = oLanguage.GetDefaultLanguage
        Catch
            Try
                coActualLanguage.Text = coActualLanguage.Items(0).ToString
            Catch

            End Try

        End Try

    End Sub

    Private Sub coActualLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coActualLanguage.SelectedIndexChanged
        ' bLoad blocks selection changes made while loading or during a restart prompt. The timer
        ' defers the switch until this event has returned, because rebuilding the form inside its
        ' own control's event is avoided that way.
        If Not bLoad Then
            dtTimerChangeLanguage.Enabled = True
            dtTimerChangeLanguage.Start()
            Me.Refresh()
        End If
    End Sub

    Private Sub dtTimerChangeLanguage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTimerChangeLanguage.Tick
        ' Stopping and disabling the timer first makes each selection produce exactly one tick.
        dtTimerChangeLanguage.Stop()
        dtTimerChangeLanguage.Enabled = False
        RemoveDocumentation()
        Application.DoEvents()
        Dim sName As String = Me.Name
        ' Compares the reading direction of the current and the chosen language. When they differ,
        ' the form is not relaid in place; instead the program offers a restart.
        Dim bR2L As Boolean = oLanguage.Right2Left
        Using oLanguageNew As New Language

            oLanguageNew.LanguageName = coActualLanguage.Text
            If bR2L <> oLanguageNew.Right2Left Then

                If Not bLoad Then
                    bLoad = True
                    ' The default is saved before the prompt, so the chosen language is stored
                    ' even when the user cancels and the running UI stays unchanged.
                    oLanguage.SetDefaultLanguage(coActualLanguage.Text)
                    If MessageBox.Show(oLanguage.CT("Der Sprachwechsel erfordert einen Neustart des Programms!"), oLanguage.CT("Neustart erforderlich!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                        Dim info = New ProcessStartInfo(Path.Combine(Directorys.GetBaseDirectory, "cynedex.exe"), "")
                        Try
                            Dim sComand As String = ""
                            Dim bFirst As Boolean = True
                            ' Rebuilds the command line for the new process, skipping the first
                            ' element (the executable path). With bRemoveRepairDatabase, any
                            ' "-repair" argument, matched case-insensitively after trimming, is
                            ' left out. Arguments containing spaces are quoted, and pieces are
                            ' joined with " ,". Example: exe, -repair, C:\My Data\a.db3 gives
                            ' "C:\My Data\a.db3".
                            For Each tEach As String In Environment.GetCommandLineArgs
                                If bFirst Then
                                    bFirst = False
                                Else
                                    If bRemoveRepairDatabase Then
                                        If Not tEach.ToLower.Trim = "-repair" Then
                                            If Not String.IsNullOrWhiteSpace(sComand) Then sComand &= " ,"
                                            sComand &= If(tEach.Contains(" "), """" & tEach & """", tEach)
                                        End If
                                    Else
                                        If Not String.IsNullOrWhiteSpace(sComand) Then sComand &= " ,"
                                        sComand &= If(tEach.Contains(" "), """" & tEach & """", tEach)
                                    End If
                                End If

                            Next
                            info.Arguments = sComand
                            info.UseShellExecute = True
                            Process.Start(info)
                            ' The current instance exits only after Process.Start succeeded. Any
                            ' exception while starting is swallowed, and this instance keeps
                            ' running.
                            Application.Exit()
                        Catch
                        End Try

                    End If
                    bLoad = False
                End If
                ' In the direction-change case the function ends here, and Using disposes the
                ' probe language object. The in-place switch below does not run.
                Exit Sub
            End If

        End Using

        oLanguage.SetDefaultLanguage(coActualLanguage.Text)
        oLanguage = New Language
        oLanguage.NoZoom = True
        oLanguage.FormChangeLanguage(Me, "")
        oLanguage.NoZoom = False
        Me.Name = sName
        ' Status labels are cleared because their old text was in the previous language.
        lbStat.Text = ""
        lbStat2.Text = ""
        ' The case form receives the new Language instance so both forms translate the same way.
        ' AddDocumentation pairs with RemoveDocumentation at the start of the tick.
        frmWadCase.ActualLanguage = oLanguage
        AddDocumentation()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Picks a background picture: a .bmp, .png or .jpg named winalldatback in the base directory,
    ''' checked in that order, with the first found winning. Without one, an embedded bitmap is
    ''' chosen by bNorvivex. The picture is then scaled into the page margins.
    ''' </summary>
    Private Sub oPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles oPrintDocument.PrintPage
        Dim g As Graphics = e.Graphics
        Try

            Dim point As Point = New Point(e.MarginBounds.Left, e.MarginBounds.Top)
            Dim img As Image
            If Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, "winalldatback.bmp")) Then
                img = Image.FromFile(Path.Combine(Directorys.GetBaseDirectory, "winalldatback.bmp"))
            ElseIf Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, "winalldatback.png")) Then
                img = Image.FromFile(Path.Combine(Directorys.GetBaseDirectory, "winalldatback.png"))
            ElseIf Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, "winalldatback.jpg")) Then
                img = Image.FromFile(Path.Combine(Directorys.GetBaseDirectory, "winalldatback.jpg"))
            Else
                Dim rm As New System.Resources.ResourceManager("cynedex.WadBitmaps", Me.GetType().Assembly)
                If bNorvivex Then
                    img = DirectCast(rm.GetObject("winalldatbackessca"), System.Drawing.Image)
                Else
                    img = DirectCast(rm.GetObject("winalldatback"), System.Drawing.Image)
                End If

            End If
            ' The original image is disposed once the resized copy exists. The copy is drawn at
            ' the top-left of the margins and disposed after drawing.
            Dim imgSource As Image = img
            img = ResizeImage(img, e.MarginBounds.Size)
            imgSource.Dispose()
            Dim rect As Rectangle = New Rectangle(point.X, point.Y, img.Width, img.Height)
            g.DrawImage(img, rect)
            img.Dispose()
        Finally
            If g IsNot Nothing Then g.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Scales by the smaller of the width and height ratios, so the result fits the box and keeps
    ''' its aspect ratio; small images are enlarged as well. Example: 2000x1000 into 800x600 gives
    ''' ratios 0.4 and 0.6, so it uses 0.4 and returns 800x400. The caller owns the returned bitmap,
    ''' and picImage is not disposed here.
    ''' </summary>
    Private Function ResizeImage(ByVal picImage As System.Drawing.Image, _
                                    ByVal oMaxSize As Size) As Image

        Dim nWidth As Int32
        Dim nHeight As Int32
        Dim nPictureWidth As Int32 = picImage.Width
        Dim nPictureHeight As Int32 = picImage.Height

        Dim nPercentW As Single = CSng(oMaxSize.Width) / CSng(nPictureWidth)
        Dim nPercentH As Single = CSng(oMaxSize.Height) / CSng(nPictureHeight)

        Dim nPercent As Single
        If nPercentH < nPercentW Then
            nPercent = nPercentH
        Else
            nPercent = nPercentW
        End If

        ' Convert.ToInt32 rounds to the nearest integer, using banker's rounding at .5, so the
        ' result can differ by one pixel from plain truncation.
        nWidth = Convert.ToInt32(nPictureWidth * nPercent)
        nHeight = Convert.ToInt32(nPictureHeight * nPercent)

        Dim bmp As New Drawing.Bitmap(nWidth, nHeight)
        Using g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(picImage, 0, 0, nWidth, nHeight)
        End Using

        Return bmp
    End Function

    Private Sub timerTimerStart_Tick(sender As Object, e As EventArgs) Handles timerTimerStart.Tick
        ' Disabling the timer first makes it one-shot for each menu click.
        timerTimerStart.Enabled = False

        Dim bShow As Boolean = True
        ' If a window whose name starts with "Systeminfo" is already open, it is brought to the
        ' front instead of opening a second one.
        For Each tEachForm As Form In Application.OpenForms
            If tEachForm.Name.StartsWith("Systeminfo") Then
                bShow = False
                tEachForm.Activate()
            End If
        Next
        If bShow Then
            Dim tlocCon As DB_Connection = tConnection
            ' With bForceODBC and a non-blank sReserve1, the connection given to the window shows
            ' sReserve1 as its data source.
            If bForceODBC Then
                If Not String.IsNullOrWhiteSpace(tlocCon.sReserve1) Then
                    tlocCon.sDataSource = tlocCon.sReserve1
                End If
            End If
            ' A stored "Style" option overrides the current nStyle before the tab colours are
            ' decided.
            If oOptions.ContainsKey("Style") Then
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            Try
                Dim frmSystem As Systeminfo
                If bNorvivex Then
                    Dim frDummy As AboutNorvivex = Nothing
                    Dim tSt As String = ""
                    ' The bNorvivex case needs an AboutNorvivex instance as the first constructor
                    ' argument; the other cases pass only the connection and the status.
                    frDummy = New AboutNorvivex(tSt, False, nNorvivexStat)
                    frmSystem = New Systeminfo(frDummy, tlocCon, nNorvivexStat, "", nStyle)
                Else
                    If bForceSqlServer Then
                        frmSystem = New Systeminfo(tlocCon, nSqlServerStat, "", nStyle)
                    ElseIf bForceSQLite Then
                        frmSystem = New Systeminfo(tlocCon, nSQLiteStat, "", nStyle)
                    Else
                        frmSystem = New Systeminfo(tlocCon, nAccessStat, "", nStyle)
                    End If
                End If
                frmSystem.StartPosition = FormStartPosition.CenterParent
                ' Tab pages get the plain Control colour when the style is non-zero and
                ' ClassicTabPage is either absent or set to true. If ClassicTabPage is present and
                ' false, the colours are left alone. Style 0 never changes them.
                If oOptions.ContainsKey("ClassicTabPage") AndAlso nStyle <> 0 Then
                    If CBool(oOptions("ClassicTabPage")) = True Then
                        frmSystem.tpCulture.BackColor = SystemColors.Control
                        frmSystem.tpGenerally.BackColor = SystemColors.Control
                        frmSystem.tpGraphic.BackColor = SystemColors.Control
                        frmSystem.tpHardware.BackColor = SystemColors.Control
                        frmSystem.tpInternet.BackColor = SystemColors.Control
                    End If
                ElseIf nStyle <> 0 Then
                    frmSystem.tpCulture.BackColor = SystemColors.Control
                    frmSystem.tpGenerally.BackColor = SystemColors.Control
                    frmSystem.tpGraphic.BackColor = SystemColors.Control
                    frmSystem.tpHardware.BackColor = SystemColors.Control
                    frmSystem.tpInternet.BackColor = SystemColors.Control
                End If
                frmSystem.ExtendedCommandLine = sExtendedCommandLine
                ' The window is shown modeless. Any exception while building it is swallowed, so a
                ' failure simply shows nothing.
                frmSystem.Show()
            Catch

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Fills the shared tConnection and sets sDatabasePath and sBaseName. Returns True when a
    ''' source was chosen and False otherwise; with bNoDB it returns True without touching anything.
    ''' No connection is opened here.
    ''' </summary>
    Private Function InitConnection(ByRef sUserId As String, ByRef sPass As String) As Boolean
        If bNoDB Then Return True
        Dim sExt As String = ""
        ' Login credentials are copied into the connection only when the login also serves as the
        ' database password.
        If bUserLoginIsDbPass Then
            tConnection.sUserId = sUserId
            tConnection.sPassword = sPass
        End If
        If bReadOnlyInstall AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then
            tConnection.sErrorLogPath = sGlobalPath
        Else
            tConnection.sErrorLogPath = ""
        End If

        sDatabasePath = Directorys.GetBaseDirectory()
        ' Adjusts sBaseName. With bNorvivex and a "language" option, the name is lower-cased,
        ' "aldatra" is removed and "norvivex" appended, so "WinAllDataldatra" becomes
        ' "winalldatnorvivex". Otherwise "aldatra" is appended when missing, and the original case
        ' is kept.
        If oOptions.ContainsKey("language") Then
            If bNorvivex Then
                sBaseName = sBaseName.ToLower.Replace("aldatra", "")
                If Not sBaseName.ToLower.Contains("norvivex") Then sBaseName &= "norvivex"
            Else
                If Not sBaseName.ToLower.Contains("aldatra") Then sBaseName &= "aldatra"
            End If

        Else
            If Not sBaseName.ToLower.Contains("aldatra") Then sBaseName &= "aldatra"
        End If

        If bLog Then
            tConnection.bErrorLog = True
        Else
            tConnection.bErrorLog = False
        End If
        tConnection.sReserve1 = ""

        Try
            ' An existing sDbPath ending in .db3 sets bForceSQLite. Because this is a shared
            ' field, later branches and callers see SQLite as forced.
            If Not String.IsNullOrWhiteSpace(sDbPath) Then
                If Files.ExistFile(sDbPath) Then
                    If sDbPath.Trim.ToLower.EndsWith(".db3") Then
                        bForceSQLite = True
                    End If
                End If
            End If
        Catch
        End Try

        Try
            ' Forced Jet path: the default is sBaseName.mdb in the base directory. An ODBC entry
            ' with the same name replaces it if its file exists; if not, the path is recorded in
            ' sErrorAccessPath and the default is kept. An sDbPath with a .mdb extension overrides
            ' both.
            If bForceJet40 Then
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.sProvider = "Microsoft.Jet.OLEDB.4.0"
                tConnection.sDataSource = Path.Combine(Directorys.GetBaseDirectory, sBaseName & ".mdb")

                Dim sODBCArray As New List(Of String)
                Dim sOdbcFilepath As String

                Try
                    sODBCArray = Functions.GetODBCSimple()
                    For Each tEachODBC As String In sODBCArray
                        If tEachODBC.ToLower = sBaseName Then
                            sOdbcFilepath = Functions.GetOdbcFilepathSimple(sBaseName)
                            sDatabasePath = Files.GetFileDirectory(sOdbcFilepath)
                            If Files.ExistFile(sOdbcFilepath) Then
                                sExt = Files.GetFileExtension(sOdbcFilepath)
                                tConnection.sDataSource = sOdbcFilepath
                                tConnection.sDSN = ""
                                Exit For
                            Else
                                Try
                                    sErrorAccessPath = sOdbcFilepath
                                Catch

                                End Try
                                Exit For
                            End If
                        End If
                    Next

                Catch

                End Try

                Try
                    If Not String.IsNullOrWhiteSpace(sDbPath) Then
                        If Files.GetFileExtension(sDbPath).ToLower = ".mdb" Then
                            tConnection.sDataSource = sDbPath
                            sDatabasePath = Files.GetFileDirectory(sDbPath)
                        End If
                    End If
                Catch
                End Try

                ' The result depends only on whether the final file exists. A read-only warning
                ' does not prevent True. Any exception in this block falls through to the later
                ' branches.
                If Files.ExistFile(tConnection.sDataSource) Then
                    Dim sReadOnlyFileDate As String = ""
                    If Files.IsFileReadOnly(tConnection.sDataSource, sReadOnlyFileDate, False) Then
                        MessageBox.Show(oLanguage.CT("Datenbankdatei schreibgeschützt! Sie haben nicht die Berechtigung Daten in der Datenbank zu speichen! Wenden Sie sich an die für Sie zuständige IT Abteilung!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    ' IsFileReadOnly may return an explanation in sReadOnlyFileDate, which is
                    ' shown as a separate error.
                    If Not String.IsNullOrEmpty(sReadOnlyFileDate) Then
                        MessageBox.Show(sReadOnlyFileDate, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Return True
                Else
                    Return False
                End If
            End If
        Catch

        End Try


        Try
            ' DB2 always uses SQL credentials (never a trusted connection), the fixed database
            ' name, and "localhost" when no server is given.
            If bForceDB2 Then
                tConnection.sDataSource = ""
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_DB2
                tConnection.bTrustedConnection = False
                If String.IsNullOrWhiteSpace(sServer) Then
                    sServer = "localhost"
                End If
                tConnection.sServer = sServer
                tConnection.sDatabase = "WAAldatra"
                tConnection.sUserId = sUserId
                tConnection.sPassword = sPass
                Return True
            End If
        Catch

        End Try

        Try
            ' SQL Server uses a trusted connection unless the login doubles as the database
            ' password. The database name comes from sDbName, or else from a default chosen by
            ' bNorvivex. A non-blank sGlobalPath replaces sDatabasePath. True is returned without
            ' trying to connect.
            If bForceSqlServer Then
                tConnection.sDataSource = ""
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
                If Me.bUserLoginIsDbPass Then
                    tConnection.bTrustedConnection = False
                    tConnection.sUserId = sUserId
                    tConnection.sPassword = sPass
                Else
                    tConnection.bTrustedConnection = True
                End If
                tConnection.bEncrypt = Me.bEncryptValue
                tConnection.bTrustServerCertificate = Me.bTrustServerCertificateValue
                tConnection.sServer = sServer
                If Not String.IsNullOrWhiteSpace(sDbName) Then
                    tConnection.sDatabase = sDbName
                Else
                    If bNorvivex Then
                        tConnection.sDatabase = "winalldatessca"
                    Else
                        tConnection.sDatabase = "winalldataldatra"
                    End If
                End If

                If Not String.IsNullOrWhiteSpace(sGlobalPath) Then
                    sDatabasePath = sGlobalPath.Trim
                End If

                Return True
            End If
        Catch

        End Try

        Try
            If Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, sBaseName & ".mdb")) AndAlso Not bForceSQLite AndAlso Not bForceSqlServer Then
                tConnection.sDataSource = Path.Combine(Directorys.GetBaseDirectory, sBaseName & ".mdb")
                sExt = ".mdb"
            ElseIf Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, sBaseName & ".accdb")) AndAlso Not bForceSQLite AndAlso Not bForceSqlServer Then
                tConnection.sDataSource = Path.Combine(Directorys.GetBaseDirectory, sBaseName & ".accdb")
                sExt = ".accdb"
            ElseIf Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, sBaseName & ".db3")) OrElse bForceSQLite Then
                ' With SQLite forced but no .db3 file present, sDbPath may still supply the file.
                ' If the resulting path does not exist, the function returns False at once.
                If bForceSqlServer = False Then
                    tConnection.sDataSource = Path.Combine(Directorys.GetBaseDirectory, sBaseName & ".db3")
                    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                    tConnection.bTrustedConnection = False
                    Try
                        If Not String.IsNullOrWhiteSpace(sDbPath) Then
                            tConnection.sDataSource = sDbPath
                            sDatabasePath = Files.GetFileDirectory(sDbPath)
                        End If
                    Catch
                    End Try

                    If Files.ExistFile(tConnection.sDataSource) Then
                        Dim sReadOnlyFileDate As String = ""
                        If Files.IsFileReadOnly(tConnection.sDataSource, sReadOnlyFileDate, False) Then
                            MessageBox.Show(oLanguage.CT("Datenbankdatei schreibgeschützt! Sie haben nicht die Berechtigung Daten in der Datenbank zu speichen! Wenden Sie sich an die für Sie zuständige IT Abteilung!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        If Not String.IsNullOrEmpty(sReadOnlyFileDate) Then
                            MessageBox.Show(sReadOnlyFileDate, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        Return True
                    Else
                        Return False
                    End If

                End If
            End If
        Catch

        End Try

        ' The ODBC entry is searched only when no Access file was found or ODBC is forced. A match
        ' with an existing file clears bForceODBC; a missing file is recorded in sErrorAccessPath.
        If sExt = "" OrElse bForceODBC Then
            Dim sOdbcFilepath As String
            Try
                For Each tEachODBC As String In Functions.GetODBCSimple
                    If tEachODBC.ToLower = sBaseName Then
                        sOdbcFilepath = Functions.GetOdbcFilepathSimple(sBaseName)
                        sDatabasePath = Files.GetFileDirectory(sOdbcFilepath)
                        If Files.ExistFile(sOdbcFilepath) Then
                            sExt = Files.GetFileExtension(sOdbcFilepath)
                            tConnection.sDataSource = sOdbcFilepath
                            tConnection.sDSN = ""
                            bForceODBC = False
                            Exit For
                        Else
                            Try
                                sErrorAccessPath = sOdbcFilepath
                            Catch

                            End Try
                            Exit For
                        End If
                    End If
                Next
            Catch

            End Try
        End If

        Try
            ' An existing sDbPath overrides any choice made above, and its extension decides the
            ' provider below.
            If Not String.IsNullOrWhiteSpace(sDbPath) Then
                If Files.ExistFile(sDbPath) Then
                    tConnection.sDataSource = sDbPath
                    sExt = Files.GetFileExtension(sDbPath)
                    sDatabasePath = Files.GetFileDirectory(sDbPath)
                End If
            End If
        Catch

        End Try

        ' The second argument requests a provider for .mdb (False) or .accdb (True). A blank
        ' provider string, or any other extension, leads to the final False.
        If sExt = ".mdb" Then
            Dim sProvider = Functions.GetOLEDBProviderString(bForceJet40, False)

            If Not String.IsNullOrWhiteSpace(sProvider) Then
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.sProvider = sProvider
                Dim sReadOnlyFileDate As String = ""
                If Files.IsFileReadOnly(tConnection.sDataSource, sReadOnlyFileDate, False) Then
                    MessageBox.Show(oLanguage.CT("Datenbankdatei schreibgeschützt! Sie haben nicht die Berechtigung Daten in der Datenbank zu speichen! Wenden Sie sich an die für Sie zuständige IT Abteilung!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                If Not String.IsNullOrEmpty(sReadOnlyFileDate) Then
                    MessageBox.Show(sReadOnlyFileDate, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Return True
            End If

        ElseIf sExt = ".accdb" Then
            Dim sProvider = Functions.GetOLEDBProviderString(bForceJet40, True)

            If Not String.IsNullOrWhiteSpace(sProvider) Then
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.sProvider = sProvider
                Dim sReadOnlyFileDate As String = ""
                If Files.IsFileReadOnly(tConnection.sDataSource, sReadOnlyFileDate, False) Then
                    MessageBox.Show(oLanguage.CT("Datenbankdatei schreibgeschützt! Sie haben nicht die Berechtigung Daten in der Datenbank zu speichen! Wenden Sie sich an die für Sie zuständige IT Abteilung!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                If Not String.IsNullOrEmpty(sReadOnlyFileDate) Then
                    MessageBox.Show(sReadOnlyFileDate, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Return True
            End If
        End If

        ' Reached when no branch settled on a source with an available provider.
        Return False
    End Function


End Class
