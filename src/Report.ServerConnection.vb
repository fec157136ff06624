Option Explicit On
Option Strict On

Imports System.IO
Imports Controls1
Imports System.Data.SqlClient
Imports System.Reflection

Partial Public Class Report
    Implements IDisposable

    ''' <summary>
    ''' Fills tConnection for the named database type, builds dbData on it and returns True. The
    ''' type is matched case-insensitively, so "SQLServer" and "sqlserver" take the same branch. Any
    ''' other type returns False and leaves tConnection and dbData untouched, so a caller must check
    ''' the result before using dbData.
    ''' </summary>
    Private Function InitConnection(ByVal sDatabaseType As String, ByVal sServer As String, ByVal sUser As String, ByVal sPassword As String, ByVal bTrustedConnection As Boolean, ByVal bEncrypt As Boolean, ByVal bTrustServerCertificate As Boolean) As Boolean
        'Verbindung aufbauen
        Select Case sDatabaseType.ToLower
            Case "sqlserver"
                ' A trusted connection uses the Windows login, so this branch sets neither sUserId
                ' nor sPassword. On a versioned save, SaveData then writes Environment.UserName as
                ' USER_UPDATED unless sUserId already holds a value.
                If bTrustedConnection Then
                    tConnection.sDataSource = ""
                    tConnection.sServer = sServer
                    tConnection.sDatabase = Me.ReportDatabase
                    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
                    tConnection.bTrustedConnection = True

                    ' Reduced logging applies only without HFG: logging is turned off and only
                    ' timestamps are kept. With HFG set, full logging stays on whatever ReducedLog
                    ' says, and SaveData sets bTimestampLogOnly to False again before a versioned
                    ' save.
                    If Me.ReducedLog AndAlso Me.HFG = False Then
                        tConnection.bLog = False
                        tConnection.bTimestampLogOnly = True
                    Else
                        tConnection.bLog = True
                        tConnection.bTimestampLogOnly = False
                    End If

                    tConnection.bTransaction = True
                    tConnection.bCreateDatabaseFile = True
                    ' Only the two SQL Server branches pass bEncrypt and bTrustServerCertificate
                    ' on; the PostgreSQL and MySQL branches ignore both arguments.
                    tConnection.bEncrypt = bEncrypt
                    tConnection.bTrustServerCertificate = bTrustServerCertificate

                    ' dbData is constructed last, after every tConnection setting for this branch
                    ' is in place.
                    dbData = New Database(Me.tConnection, "")
                Else
                    tConnection.sDataSource = ""
                    tConnection.sServer = sServer
                    tConnection.sDatabase = Me.ReportDatabase
                    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
                    ' With SQL authentication the given user and password are stored, and sUserId
                    ' is what SaveData writes as USER_UPDATED when it flags old rows.
                    tConnection.bTrustedConnection = False
                    If Me.ReducedLog AndAlso Me.HFG = False Then
                        tConnection.bLog = False
                        tConnection.bTimestampLogOnly = True
                    Else
                        tConnection.bLog = True
                        tConnection.bTimestampLogOnly = False
                    End If
                    tConnection.bTransaction = True
                    tConnection.bCreateDatabaseFile = True
                    tConnection.sUserId = sUser
                    tConnection.sPassword = sPassword
                    tConnection.bEncrypt = bEncrypt
                    tConnection.bTrustServerCertificate = bTrustServerCertificate

                    dbData = New Database(Me.tConnection, "")
                End If
                Return True
            ' Same settings as the SQL Server login branch, apart from the type index and the
            ' encryption options, which are not set.
            Case "postgresql"
                tConnection.sDataSource = ""
                tConnection.sServer = sServer
                tConnection.sDatabase = Me.ReportDatabase
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_POSTGRESQL
                tConnection.bTrustedConnection = False
                If Me.ReducedLog AndAlso Me.HFG = False Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sUserId = sUser
                tConnection.sPassword = sPassword

                dbData = New Database(Me.tConnection, "")
                Return True
            ' Identical to the PostgreSQL branch except for the type index.
            Case "mysql"
                tConnection.sDataSource = ""
                tConnection.sServer = sServer
                tConnection.sDatabase = Me.ReportDatabase
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_MYSQL
                tConnection.bTrustedConnection = False
                If Me.ReducedLog AndAlso Me.HFG = False Then
                    tConnection.bLog = False
                    tConnection.bTimestampLogOnly = True
                Else
                    tConnection.bLog = True
                    tConnection.bTimestampLogOnly = False
                End If
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sUserId = sUser
                tConnection.sPassword = sPassword

                dbData = New Database(Me.tConnection, "")
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Tells whether any REPORT row with DELETED = 0 exists for this group id and the report's
    ''' Style. A group whose rows were all flagged DELETED = 1 by a versioned save in SaveData
    ''' counts as absent.
    ''' </summary>
    Private Function ExistsDataRows(ByVal sGuid As String) As Boolean
        Dim oGroupGuid As Guid
        ' Text that does not parse as a GUID, including an empty string or Nothing, returns False
        ' without querying. As a result, only GUID-shaped text is ever placed into the query.
        If Not Guid.TryParse(sGuid, oGroupGuid) Then Return False

        ' A separate Database object runs the query, so the data set held by dbData is left as it
        ' is. Using disposes it on both return paths.
        Using pf As New Database(Me.tConnection, "")
            If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                pf.SqlDataSet("SELECT DISTINCT GROUP_ID FROM " + Me.ReportDatabaseSchema + ".REPORT WHERE DELETED <> 1 AND GROUP_ID = '" & sGuid & "' AND REPORT.DELETED = 0 AND REPORT.REPORT = '" & Me.Style.ToString & "'")
            Else
                pf.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT WHERE DELETED <> 1 AND GROUP_ID = '" & sGuid & "' AND REPORT.DELETED = 0 AND REPORT.REPORT = '" & Me.Style.ToString & "'")
            End If
            ' DISTINCT reduces the group's rows to at most one, so any count above zero means the
            ' group has live rows.
            If pf.DataRowCount > 0 Then
                Return True
            End If
        End Using

        Return False
    End Function

    ''' <summary>
    ''' Scales an image to fit inside oMaxSize while keeping its aspect ratio. Example: 800x600 into
    ''' 400x400 gives factors 0.5 and about 0.667, so 0.5 is used and the result is 400x300. Images
    ''' smaller than the box are enlarged the same way.
    ''' </summary>
    Private Shared Function ResizeImage(ByVal picImage As Image, ByVal oMaxSize As Size) As Image

        Try
            Dim sourceWidth As Integer = picImage.Width
            Dim sourceHeight As Integer = picImage.Height

            Dim nPercentW As Single = CSng(oMaxSize.Width) / CSng(sourceWidth)
            Dim nPercentH As Single = CSng(oMaxSize.Height) / CSng(sourceHeight)

            ' The smaller factor is the one that keeps both width and height inside the box.
            Dim nPercent As Single = If((nPercentH < nPercentW), nPercentH, nPercentW)

            Dim destWidth As Integer = Convert.ToInt32(sourceWidth * nPercent)
            Dim destHeight As Integer = Convert.ToInt32(sourceHeight * nPercent)

            ' On success the source image is disposed and the new bitmap returned, so the caller
            ' must not use picImage afterwards.
            Dim bmPhoto As Image = New Bitmap(destWidth, destHeight)
            Using graphics As Graphics = Graphics.FromImage(bmPhoto)
                graphics.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                graphics.DrawImage(picImage, 0, 0, destWidth, destHeight)
            End Using

            'Grafik freigeben
            picImage.Dispose()

            Return bmPhoto

        Catch

        End Try

        ' Reached only after an exception, for example from a zero width or height, and then the
        ' original image is returned without being disposed.
        Return picImage
    End Function

    Private Sub New_WebPImage(sender As Object, sHtml As String)

    End Sub

    ''' <summary>
    ''' Handles clicks of every PushButton by its ButtonType. While bEditable is True, a click does
    ''' nothing at all.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        If bEditable = True Then Exit Sub
        With CType(sender, PushButton)
            Select Case .ButtonType
                Case PushButton.eButtonType.PushButton
                    Dim oArgs As New ControlEventArgs
                    oArgs.oControl = CType(sender, Control)
                    ' Validated is raised before the script runs, so listeners are told of the
                    ' click even when the button's Code fails to compile.
                    RaiseEvent Validated(Me, oArgs)

                    ' The script is built from the resource text DynamicHead, then the button's
                    ' Code, then DynamicFoot. Both resources are stored Base64-encoded and
                    ' compressed and are unpacked through Crypt. The resource set is found by the
                    ' product name with spaces removed plus ".ReportDynamic" in this assembly.
                    If Not String.IsNullOrWhiteSpace(.Code) Then
                        'Zuerst Prozedurkopf
                        Dim rm As Resources.ResourceManager = New Resources.ResourceManager("" + Application.ProductName.Replace(" ", "") & ".ReportDynamic", Me.GetType.Assembly)
                        Dim sProcede As String
                        Dim sHead As String

                        sHead = CType(rm.GetObject("DynamicHead"), String)
                        sProcede = Crypt.DecompressString(Crypt.Base64DecodeBinary(sHead), False)

                        'Code hinzufügen
                        sProcede += .Code
                        'Prozedur abschliessen
                        Dim sFoot As String = CType(rm.GetObject("DynamicFoot"), String)
                        sProcede = sProcede + Crypt.DecompressString(Crypt.Base64DecodeBinary(sFoot), False)

                        ' The compiled entry point ReportPart.DynamicCode receives two arguments:
                        ' the root control and the clicked button.
                        Dim Args(1) As Object
                        Dim CodeArgs() As String = Nothing

                        Args(0) = Root
                        Args(1) = sender

                        Try
                            ' CodeGeneration returns Nothing when compilation fails, and the code
                            ' is then not run. The compiler output from CodeGenerationTestCode is
                            ' shown in a TextViewer dialog, or in a message box when
                            ' CodeGenerationTextViewerErrorMessage is False.
                            Dim oAssembly As Assembly = Functions.CodeGeneration(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs)

                            If oAssembly Is Nothing Then
                                If CodeGenerationTextViewerErrorMessage = True Then
                                    Using oViewer As New TextViewer(oLanguage.Style, Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs), oLanguage.CT("Compilerfehler"), True)
                                        oViewer.ShowDialog()
                                    End Using
                                Else
                                    MessageBox.Show(Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs))
                                End If
                            Else
                                Functions.CodeGenerationCallFunction("ReportPart", "DynamicCode", Args, oAssembly, Nothing)
                            End If

                        Catch ex As Exception
                            ' Exceptions from compiling or running the script are only stored in
                            ' sInternError and are not shown to the user.
                            sInternError = ex.ToString
                        End Try

                    End If

                ' Closes the report without saving.
                Case PushButton.eButtonType.Exit
                    CloseReport()

                Case PushButton.eButtonType.Delete
                    ' The delete question is asked only when the current group id has live rows in
                    ' the database. For an unsaved new record or an already flagged one, there is
                    ' no prompt and nothing is deleted.
                    If Not String.IsNullOrEmpty(Me.ActualGuid) AndAlso ExistsDataRows(Me.ActualGuid) Then
                        If MessageBox.Show(oLanguage.CT("Wollen Sie den aktuellen Datensatz löschen?"), "", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                            DeleteData()
                        End If
                    End If

                Case PushButton.eButtonType.NewData
                    ' bNoPrimaryKeyListReset is True only for the duration of this NewData call.
                    bNoPrimaryKeyListReset = True
                    NewData()
                    bNoPrimaryKeyListReset = False

                ' .File may carry program arguments after the path. If the extension returned by
                ' GetFileExtension contains a space, the text from that space on becomes sParams.
                ' With no space, IndexOf gives -1, Substring throws, and sParams stays empty.
                Case PushButton.eButtonType.OpenFile
                    Dim sParams As String = ""

                    Try
                        sParams = Files.GetFileExtension(.File).Substring(Files.GetFileExtension(.File).IndexOf(" "c))
                    Catch

                    End Try

                    ' The arguments are cut out of the path and then trimmed. Replace removes
                    ' every occurrence of sParams in the path, not only the trailing one.
                    Dim sAppName As String = .File
                    If Not String.IsNullOrWhiteSpace(sParams) Then
                        sAppName = sAppName.Replace(sParams, "")
                        sParams = sParams.Trim
                    End If

                    'Prüfen ob ein Anzeigeprogramm vorhanden ist
                    If String.IsNullOrWhiteSpace(Functions.CreateOpenString(sAppName, -1)) Then
                        ' This check comes before the existence check. If no program is registered
                        ' to open this extension, the user is told and nothing starts.
                        MessageBox.Show(oLanguage.CT("Kein Anzeigeprogramm für") & " " & Files.GetFileExtension(sAppName) & oLanguage.CT("-Dateien installiert!"), Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    'Ist die Datei vorhanden
                    If Not Files.ExistFile(sAppName) Then
                        ' A missing file also stops here with a message, and no process is
                        ' started.
                        MessageBox.Show(oLanguage.CT("Datei nicht gefunden!"), Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Try
                        'Sonderfall für ReportDesigner Demo
                        If Files.GetFileNameWithExtension(sAppName).ToLower = "reportdesignerdemo.exe" Then
                            ' For the special-cased executable with a -cp argument, the report
                            ' size is appended before launch and the root's controls are copied to
                            ' the clipboard. Example: an 800x600 report turns "-cp" into "-cp
                            ' -size 800,600". Errors in this step are ignored, so the launch still
                            ' goes ahead.
                            If sParams.ToLower.IndexOf("-cp") > -1 Then
                                sParams = sParams & " -size " & Me.ReportSize.Width.ToString & "," & Me.ReportSize.Height.ToString

                                CopyPasteControls.CopyControl2ClipBoard(Me.Root, False)
                            End If
                        End If
                    Catch

                    End Try
                    ' UseShellExecute lets the shell open documents by file association, not only
                    ' executables. Using disposes the Process object after Start, while the
                    ' started program keeps running. Any start failure is shown as the full
                    ' exception text.
                    Try
                        Using oProc As New Process
                            With oProc
                                .StartInfo.UseShellExecute = True
                                .StartInfo.FileName = sAppName
                                .StartInfo.Arguments = sParams
                                .Start()
                            End With
                        End Using

                    Catch ex As Exception
                        MessageBox.Show(ex.ToString)
                    End Try

                Case PushButton.eButtonType.OpenReport
                    ' OpenReport, LoadSubreport and CloseSubreport each pass the button's Report
                    ' property to the matching report method.
                    LoadReport(.Report)

                Case PushButton.eButtonType.LoadSubreport
                    LoadSubReport(.Report)

                Case PushButton.eButtonType.CloseSubreport
                    CloseSubReport(.Report)

                Case PushButton.eButtonType.WriteData
                    ' Builds and runs the button's Code exactly as for plain buttons, before the
                    ' save.
                    If Not String.IsNullOrWhiteSpace(.Code) Then
                        Dim rm As Resources.ResourceManager = New Resources.ResourceManager("" + Application.ProductName.Replace(" ", "") & ".ReportDynamic", Me.GetType.Assembly)
                        Dim sProcede As String
                        Dim sHead As String

                        sHead = CType(rm.GetObject("DynamicHead"), String)
                        sProcede = Crypt.DecompressString(Crypt.Base64DecodeBinary(sHead), False)

                        'Code hinzufügen
                        sProcede += .Code
                        'Prozedur abschliessen
                        Dim sFoot As String = CType(rm.GetObject("DynamicFoot"), String)
                        sProcede = sProcede + Crypt.DecompressString(Crypt.Base64DecodeBinary(sFoot), False)

                        Dim Args(1) As Object
                        Dim CodeArgs() As String = Nothing

                        Args(0) = Root
                        Args(1) = sender

                        Try
                            Dim oAssembly As Assembly = Functions.CodeGeneration(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs)

                            If oAssembly Is Nothing Then
                                If CodeGenerationTextViewerErrorMessage = True Then
                                    Using oViewer As New TextViewer(oLanguage.Style, Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs), oLanguage.CT("Compilerfehler"), True)
                                        oViewer.ShowDialog()
                                    End Using
                                Else
                                    MessageBox.Show(Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs))
                                End If
                            Else
                                Functions.CodeGenerationCallFunction("ReportPart", "DynamicCode", Args, oAssembly, Nothing)
                            End If

                        Catch ex As Exception
                            sInternError = ex.ToString
                        End Try

                    End If

                    ' SaveData clears sInternError on entry, so a script error stored above does
                    ' not stop the save. A non-empty result such as "Primarykey violation" ends
                    ' the handler before ButtonSave is raised.
                    If Not String.IsNullOrWhiteSpace(SaveData(False)) Then Exit Sub

                    Dim oArgs As New IntegerEventArgs
                    oArgs.nInteger = Me.NumberOfRows
                    RaiseEvent ButtonSave(Me, oArgs)

                Case PushButton.eButtonType.WriteDataAndNew
                    If Not String.IsNullOrWhiteSpace(.Code) Then
                        Dim rm As Resources.ResourceManager = New Resources.ResourceManager("" + Application.ProductName.Replace(" ", "") & ".ReportDynamic", Me.GetType.Assembly)
                        Dim sProcede As String
                        Dim sHead As String

                        sHead = CType(rm.GetObject("DynamicHead"), String)
                        sProcede = Crypt.DecompressString(Crypt.Base64DecodeBinary(sHead), False)

                        'Code hinzufügen
                        sProcede += .Code
                        'Prozedur abschliessen
                        Dim sFoot As String = CType(rm.GetObject("DynamicFoot"), String)
                        sProcede = sProcede + Crypt.DecompressString(Crypt.Base64DecodeBinary(sFoot), False)

                        Dim Args(1) As Object
                        Dim CodeArgs() As String = Nothing

                        Args(0) = Root
                        Args(1) = sender

                        Try
                            Dim oAssembly As Assembly = Functions.CodeGeneration(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs)

                            If oAssembly Is Nothing Then
                                If CodeGenerationTextViewerErrorMessage = True Then
                                    Using oViewer As New TextViewer(oLanguage.Style, Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs), oLanguage.CT("Compilerfehler"), True)
                                        oViewer.ShowDialog()
                                    End Using
                                Else
                                    MessageBox.Show(Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs))
                                End If
                            Else
                                Functions.CodeGenerationCallFunction("ReportPart", "DynamicCode", Args, oAssembly, Nothing)
                            End If

                        Catch ex As Exception
                            sInternError = ex.ToString
                        End Try

                    End If

                    ' A failed save leaves the form as it is and raises nothing. Otherwise NewData
                    ' starts an empty record and ButtonSaveNew reports the row count.
                    If Not String.IsNullOrWhiteSpace(SaveData(False)) Then Exit Sub

                    'Neuen Datensatz einfüghen
                    NewData()

                    Dim oArgs As New IntegerEventArgs
                    oArgs.nInteger = Me.NumberOfRows
                    RaiseEvent ButtonSaveNew(Me, oArgs)

                ' Gives the form a new group id and calls NewData(False) without saving and
                ' without running the button's Code.
                Case PushButton.eButtonType.WriteDataAndNewHoldData
                    'Neue Gruppen ID erzeugen
                    Dim oGuid As Guid = Guid.NewGuid()
                    Me.ActualGuid = oGuid.ToString
                    NewData(False)

                    Dim oArgs As New IntegerEventArgs
                    oArgs.nInteger = Me.NumberOfRows
                    RaiseEvent ButtonNewHoldData(Me, oArgs)

                Case PushButton.eButtonType.WriteDataAndNewHoldDataAndSave
                    If Not String.IsNullOrWhiteSpace(.Code) Then
                        Dim rm As Resources.ResourceManager = New Resources.ResourceManager("" + Application.ProductName.Replace(" ", "") & ".ReportDynamic", Me.GetType.Assembly)
                        Dim sProcede As String
                        Dim sHead As String

                        sHead = CType(rm.GetObject("DynamicHead"), String)
                        sProcede = Crypt.DecompressString(Crypt.Base64DecodeBinary(sHead), False)

                        'Code hinzufügen
                        sProcede += .Code
                        'Prozedur abschliessen
                        Dim sFoot As String = CType(rm.GetObject("DynamicFoot"), String)
                        sProcede = sProcede + Crypt.DecompressString(Crypt.Base64DecodeBinary(sFoot), False)

                        Dim Args(1) As Object
                        Dim CodeArgs() As String = Nothing

                        Args(0) = Root
                        Args(1) = sender

                        Try
                            Dim oAssembly As Assembly = Functions.CodeGeneration(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs)

                            If oAssembly Is Nothing Then
                                If CodeGenerationTextViewerErrorMessage = True Then
                                    Using oViewer As New TextViewer(oLanguage.Style, Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs), oLanguage.CT("Compilerfehler"), True)
                                        oViewer.ShowDialog()
                                    End Using
                                Else
                                    MessageBox.Show(Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs))
                                End If
                            Else
                                Functions.CodeGenerationCallFunction("ReportPart", "DynamicCode", Args, oAssembly, Nothing)
                            End If

                        Catch ex As Exception
                            sInternError = ex.ToString
                        End Try

                    End If

                    'Neue Gruppen ID erzeugen
                    Dim oGuid As Guid = Guid.NewGuid()
                    Me.ActualGuid = oGuid.ToString

                    If Not String.IsNullOrWhiteSpace(SaveData(False)) Then Exit Sub

                    'Neuen Datensatz einfüghen
                    NewData(False)

                    Dim oArgs As New IntegerEventArgs
                    oArgs.nInteger = Me.NumberOfRows
                    RaiseEvent ButtonSaveNewHoldData(Me, oArgs)

                Case PushButton.eButtonType.WriteAllDataAndCloseReport
                    If Not String.IsNullOrWhiteSpace(.Code) Then
                        Dim rm As Resources.ResourceManager = New Resources.ResourceManager("" + Application.ProductName.Replace(" ", "") & ".ReportDynamic", Me.GetType.Assembly)
                        Dim sProcede As String
                        Dim sHead As String

                        sHead = CType(rm.GetObject("DynamicHead"), String)
                        sProcede = Crypt.DecompressString(Crypt.Base64DecodeBinary(sHead), False)

                        'Code hinzufügen
                        sProcede += .Code
                        'Prozedur abschliessen
                        Dim sFoot As String = CType(rm.GetObject("DynamicFoot"), String)
                        sProcede = sProcede + Crypt.DecompressString(Crypt.Base64DecodeBinary(sFoot), False)

                        Dim Args(1) As Object
                        Dim CodeArgs() As String = Nothing

                        Args(0) = Root
                        Args(1) = sender

                        Try
                            Dim oAssembly As Assembly = Functions.CodeGeneration(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs)

                            If oAssembly Is Nothing Then
                                If CodeGenerationTextViewerErrorMessage = True Then
                                    Using oViewer As New TextViewer(oLanguage.Style, Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs), oLanguage.CT("Compilerfehler"), True)
                                        oViewer.ShowDialog()
                                    End Using
                                Else
                                    MessageBox.Show(Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs))
                                End If
                            Else
                                Functions.CodeGenerationCallFunction("ReportPart", "DynamicCode", Args, oAssembly, Nothing)
                            End If

                        Catch ex As Exception
                            sInternError = ex.ToString
                        End Try

                    End If

                    ' The report is closed only after a save that returned no error text.
                    If Not String.IsNullOrWhiteSpace(SaveData(False)) Then Exit Sub

                    CloseReport()

                Case PushButton.eButtonType.WriteAllDataAndCloseApplication
                    If Not String.IsNullOrWhiteSpace(.Code) Then
                        Dim rm As Resources.ResourceManager = New Resources.ResourceManager("" + Application.ProductName.Replace(" ", "") & ".ReportDynamic", Me.GetType.Assembly)
                        Dim sProcede As String
                        Dim sHead As String

                        sHead = CType(rm.GetObject("DynamicHead"), String)
                        sProcede = Crypt.DecompressString(Crypt.Base64DecodeBinary(sHead), False)

                        'Code hinzufügen
                        sProcede += .Code
                        'Prozedur abschliessen
                        Dim sFoot As String = CType(rm.GetObject("DynamicFoot"), String)
                        sProcede = sProcede + Crypt.DecompressString(Crypt.Base64DecodeBinary(sFoot), False)

                        Dim Args(1) As Object
                        Dim CodeArgs() As String = Nothing

                        Args(0) = Root
                        Args(1) = sender

                        Try
                            Dim oAssembly As Assembly = Functions.CodeGeneration(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs)

                            If oAssembly Is Nothing Then
                                If CodeGenerationTextViewerErrorMessage = True Then
                                    Using oViewer As New TextViewer(oLanguage.Style, Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs), oLanguage.CT("Compilerfehler"), True)
                                        oViewer.ShowDialog()
                                    End Using
                                Else
                                    MessageBox.Show(Functions.CodeGenerationTestCode(sProcede, Functions.eCompilerType.VisualBasic, CodeArgs))
                                End If
                            Else
                                Functions.CodeGenerationCallFunction("ReportPart", "DynamicCode", Args, oAssembly, Nothing)
                            End If

                        Catch ex As Exception
                            sInternError = ex.ToString
                        End Try

                    End If

                    ' The application exits only when SaveData returns no error. ApplicationExit
                    ' further down exits without saving.
                    If Not String.IsNullOrWhiteSpace(SaveData(False)) Then Exit Sub

                    Application.Exit()

                ' Copies the button's Text and Valence into the DataField just before the button
                ' in tab order among its siblings. The first loop finds the highest TabIndex below
                ' the button's: with fields at 2, 5 and 7 and the button at 6, the result is 5.
                Case PushButton.eButtonType.SearchDataForSameContent
                    Dim nCopyContentFromTabIndex As Integer = -1

                    For Each oItem As Object In CType(sender, Windows.Forms.Control).Parent.Controls
                        Dim oField As DataField = TryCast(oItem, DataField)
                        If Not oField Is Nothing AndAlso oField.TabIndex < CType(sender, Control).TabIndex Then
                            If nCopyContentFromTabIndex = -1 Then
                                nCopyContentFromTabIndex = oField.TabIndex
                            Else
                                If nCopyContentFromTabIndex < oField.TabIndex Then
                                    nCopyContentFromTabIndex = oField.TabIndex
                                End If
                            End If
                        End If
                    Next

                    ' Every sibling DataField with that TabIndex is filled. With no earlier
                    ' DataField the index stays -1; since TabIndex cannot be negative, no field
                    ' matches and nothing changes.
                    For Each oItem As Object In CType(sender, Windows.Forms.Control).Parent.Controls
                        Dim oField As DataField = TryCast(oItem, DataField)
                        If Not oField Is Nothing AndAlso nCopyContentFromTabIndex = oField.TabIndex Then
                            oField.Text = CType(sender, PushButton).Text
                            oField.Valence = CType(sender, PushButton).Valence
                        End If
                    Next

                Case PushButton.eButtonType.NextTabItem_Report
                    ' The search starts from the button's parent. If GetNetTabControl yields no
                    ' TabControl, the click does nothing.
                    Dim oTabControl As TabControl = TryCast(GetNetTabControl(CType(sender, Control).Parent), TabControl)
                    If oTabControl Is Nothing Then Exit Sub

                    Dim nActualSelectedIndex As Integer = oTabControl.TabPages.IndexOf(oTabControl.SelectedTab)

                    ' Moves one tab forward and wraps from the last tab to the first: with three
                    ' tabs, index 2 goes to 0. With no selected tab, IndexOf gives -1, so the
                    ' first tab is chosen.
                    If nActualSelectedIndex < oTabControl.TabCount - 1 Then
                        oTabControl.SelectedIndex = nActualSelectedIndex + 1
                    Else
                        oTabControl.SelectedIndex = 0
                    End If

                Case PushButton.eButtonType.PreviousTabItem_Report
                    Dim oTabControl As TabControl = TryCast(GetNetTabControl(CType(sender, Control).Parent), TabControl)
                    If oTabControl Is Nothing Then Exit Sub

                    Dim nActualSelectedIndex As Integer = oTabControl.TabPages.IndexOf(oTabControl.SelectedTab)

                    ' Moves one tab back and wraps from the first tab to the last: with three
                    ' tabs, index 0 goes to 2. With no selected tab, IndexOf gives -1 and the last
                    ' tab is chosen.
                    If nActualSelectedIndex > 0 Then
                        oTabControl.SelectedIndex = nActualSelectedIndex - 1
                    Else
                        oTabControl.SelectedIndex = oTabControl.TabCount - 1
                    End If

                ' Exits at once, without saving.
                Case PushButton.eButtonType.ApplicationExit
                    Application.Exit()

                Case PushButton.eButtonType.PrintReport
                    ' With a FileFilter the user first picks an output file; without one,
                    ' PrintActualData runs with no file name.
                    If Not String.IsNullOrWhiteSpace(.FileFilter) Then
                        Try
                            Dim sFilter As String = ""
                            ' FileFilter is a "|"-separated list of extensions, with or without a
                            ' leading dot. Each is trimmed, lowercased, turned into a pattern such
                            ' as "*.pdf" and paired with a description from oLanguage.CT. Example:
                            ' "PDF|.xlsx" gives a two-entry filter for *.pdf and *.xlsx.
                            Dim aFilter() As String = .FileFilter.Split("|"c)

                            Using oSfd As New SaveFileDialog

                            For Each sItem As String In aFilter
                                Dim sExt As String = ""

                                sItem = sItem.Trim.ToLower

                                If Not String.IsNullOrWhiteSpace(sFilter) Then sFilter += "|"

                                If sItem.StartsWith(".") Then
                                    sExt += "*" & sItem
                                Else
                                    sExt += "*." & sItem
                                End If

                                ' IndexOf must be above 0 because every pattern starts with "*".
                                ' "xlsx" is tested before "xls" because "*.xlsx" also contains
                                ' "xls". An extension matching none of the names, "*.htm"
                                ' included, gets the generic export description.
                                If sExt.IndexOf("pdf") > 0 Then
                                    sFilter += oLanguage.CT("PDF-Dokument") & " (" & sExt & ")|" & sExt
                                ElseIf sExt.IndexOf("xlsx") > 0 Then
                                    sFilter += oLanguage.CT("Office Excel neues Format") & " (" & sExt & ")|" & sExt
                                ElseIf sExt.IndexOf("xls") > 0 Then
                                    sFilter += oLanguage.CT("Office Excel") & " (" & sExt & ")|" & sExt
                                ElseIf sExt.IndexOf("ods") > 0 Then
                                    sFilter += oLanguage.CT("Open/LibreOffice Calc") & " (" & sExt & ")|" & sExt
                                ElseIf sExt.IndexOf("html") > 0 Then
                                    sFilter += oLanguage.CT("HTML-Tabelle") & " (" & sExt & ")|" & sExt
                                ElseIf sExt.IndexOf("txt") > 0 Then
                                    sFilter += oLanguage.CT("Text-Dokument") & " (" & sExt & ")|" & sExt
                                ElseIf sExt.IndexOf("xml") > 0 Then
                                    sFilter += oLanguage.CT("XML-Dokument") & " (" & sExt & ")|" & sExt
                                Else
                                    sFilter += oLanguage.CT("Export-Datei") & " (" & sExt & ")|" & sExt
                                End If

                            Next

                            oSfd.Filter = sFilter
                            ' .File is offered as the default file name.
                            oSfd.FileName = .File

                            ' Cancelling the dialog prints nothing, but ButtonPrintReport is still
                            ' raised below; only an exception skips the event.
                            If oSfd.ShowDialog() = DialogResult.OK Then
                                PrintActualData(oSfd.FileName)
                            End If
                            End Using
                        Catch ex As Exception
                            MessageBox.Show(ex.ToString)
                            Exit Sub
                        End Try
                    Else
                        PrintActualData()
                    End If

                    ' Raised after printing, or after a cancelled save dialog, with the current
                    ' row count.
                    Dim oArgs As New IntegerEventArgs
                    oArgs.nInteger = Me.NumberOfRows
                    RaiseEvent ButtonPrintReport(Me, oArgs)
            End Select
        End With
    End Sub

End Class
