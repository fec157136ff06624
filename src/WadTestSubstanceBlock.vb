' Lets the user pick a test substance from a block. A combo box lists blocks read from tblBlock,
' and an embedded WadTestSubstanceMain control docked in paMain shows the substances of the chosen
' block. Three radio buttons narrow the block list by block number, and cbActual switches between
' a list of current blocks and a historic list that also includes ended blocks with their date
' ranges. Changing a radio button or cbActual rebuilds the combo, and changing the combo calls one
' of the embedded control's BlockSubstance methods with either the block number or, in historic
' mode, the block id looked up in dicHistoric. A selection comes either from SaveData reading the
' grid's selected row or from the embedded control's SelectedSubstance event; both store it behind
' the read-only properties and close the form, so callers read those properties after the dialog
' closes.
Partial Public Class WadTestSubstanceBlock
    Private WithEvents frmWadTestSubstanceMain As WadTestSubstanceMain
    ''' <summary>
    ''' Supplies the translated texts through CT, the style and the zoom factor passed to the
    ''' embedded control, and is disposed together with the form.
    ''' </summary>
    Private oLanguage As Language = New Language
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Starts as an empty dictionary and is replaced only by a constructor argument that is not
    ''' Nothing, so the lookups in ProcessCmdKey never meet Nothing; the keys read in this class are
    ''' Style, NORVIVEX, Home, Ende and TabReturn.
    ''' </summary>
    Private oOptions As Dictionary(Of String, Object) = New Dictionary(Of String, Object)

    ''' <summary>
    ''' The six selection fields stay empty unless SaveData or the SelectedSubstance handler fills
    ''' them, so a caller sees empty strings after Cancel or after a close with no row selected.
    ''' </summary>
    Private sSelectedSubstance As String = ""
    Private sSelectedSubstanceId As String = ""
    Private sSelectedConcentrationId As String = ""
    Private sSelectedConcentration As String = ""
    Private sSelectedVehicle As String = ""
    Private sSelectedVehicleId As String = ""
    Private bPatientBlock As Boolean = False
    ''' <summary>
    ''' True while a radio handler rebuilds the block list, so that coBlock_SelectedIndexChanged
    ''' makes no filter call in non-historic mode; the radio handler then makes a single unfiltered
    ''' call itself.
    ''' </summary>
    Private bBlock As Boolean = False
    ''' <summary>
    ''' Every handler uses this flag to choose between the current-block list (PopulateBlockMain)
    ''' and the historic list (PopulateBlockMainHistoric); it is set by the second constructor and
    ''' by cbActual.
    ''' </summary>
    Private bHistoric As Boolean = False
    ''' <summary>
    ''' Maps each historic combo label to its blockid, because BlockSubstanceHistoric needs the id
    ''' and not the label; it is cleared and refilled on each historic populate.
    ''' </summary>
    Private dicHistoric As Dictionary(Of String, String) = New Dictionary(Of String, String)
    ''' <summary>
    ''' Holds the window title after translation, so that the SelectedBlockid handler can append the
    ''' id suffix and later remove it.
    ''' </summary>
    Private sHeaderText As String = ""
    Public ReadOnly Property SelectedSubstance() As String
        Get
            Return sSelectedSubstance
        End Get
    End Property

    Public ReadOnly Property SelectedSubstanceId() As String
        Get
            Return sSelectedSubstanceId
        End Get
    End Property

    Public ReadOnly Property SelectedConcentrationId() As String
        Get
            Return sSelectedConcentrationId
        End Get
    End Property

    Public ReadOnly Property SelectedConcentration() As String
        Get
            Return sSelectedConcentration
        End Get
    End Property

    Public ReadOnly Property SelectedVehicle() As String
        Get
            Return sSelectedVehicle
        End Get
    End Property

    Public ReadOnly Property SelectedVehicleId() As String
        Get
            Return sSelectedVehicleId
        End Get
    End Property

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' If the options dictionary is Nothing, the default style, the normal radio buttons and
        ' the empty field dictionary stay in place.
        If Not IsNothing(oOptions) Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions("Style")
            End If

            ' NORVIVEX mode fixes the choice to all series and hides the series buttons.
            If oOptions.ContainsKey("NORVIVEX") AndAlso CBool(oOptions("NORVIVEX")) = True Then
                ' If setting Checked raises rbAll_CheckedChanged here, the embedded control does
                ' not exist yet; that handler's Nothing test then skips the filter call.
                rbAll.Checked = True
                rbAll.Enabled = False
                rbAll.Visible = False
                rbClinic.Enabled = False
                rbClinic.Visible = False
                rbDkg.Enabled = False
                rbDkg.Visible = False
            End If

            Me.oOptions = oOptions
        End If

        ' Translation runs before the title is captured, so sHeaderText holds the translated
        ' title.
        oLanguage.FormChangeLanguage(Me, "")
        sHeaderText = Me.Text
        Me.tConnection = tConnection

        ' The embedded control is created before the block list is filled, so combo events raised
        ' during population can reach it; it is sized to paMain and docked to fill it.
        frmWadTestSubstanceMain = New WadTestSubstanceMain(oLanguage.ZoomFactor, tConnection, oOptions, False, False, True)

        frmWadTestSubstanceMain.Dock = DockStyle.Fill
        frmWadTestSubstanceMain.Location = New Point(3, 3)
        frmWadTestSubstanceMain.Name = "WadTestSubstanceMain"
        frmWadTestSubstanceMain.Size = paMain.Size
        frmWadTestSubstanceMain.TabIndex = 0
        PopulateBlockMain()

        paMain.Controls().Add(frmWadTestSubstanceMain)

    End Sub

    ''' <summary>
    ''' Does the same setup as the first constructor, but without the NORVIVEX handling and with the
    ''' list mode taken from bHistoric.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bHistoric As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        If Not IsNothing(oOptions) Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions("Style")
            End If

            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "")
        sHeaderText = Me.Text

        Me.tConnection = tConnection
        ' Set before populating, so that any combo event raised during PopulateBlockMainHistoric
        ' takes the historic branch.
        Me.bHistoric = bHistoric

        frmWadTestSubstanceMain = New WadTestSubstanceMain(oLanguage.ZoomFactor, tConnection, oOptions, False, False, True)

        frmWadTestSubstanceMain.Dock = DockStyle.Fill
        frmWadTestSubstanceMain.Location = New Point(3, 3)
        frmWadTestSubstanceMain.Name = "WadTestSubstanceMain"
        frmWadTestSubstanceMain.Size = paMain.Size
        frmWadTestSubstanceMain.TabIndex = 0
        PopulateBlockMainHistoric()

        paMain.Controls().Add(frmWadTestSubstanceMain)
    End Sub

    ''' <summary>
    ''' In historic mode, applies the filter for the block the combo shows once the form loads; a
    ''' label missing from dicHistoric, such as an empty combo text, throws KeyNotFoundException,
    ''' which the empty Catch swallows.
    ''' </summary>
    Private Sub WadTestSubstanceBlock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If bHistoric Then
            Try
                frmWadTestSubstanceMain.BlockSubstanceHistoric(dicHistoric(coBlock.Text))
            Catch
            End Try
        End If
    End Sub

    Private Sub pbSave_Click(sender As Object, e As EventArgs) Handles pbSave.Click
        SaveData()
    End Sub

    Private Sub pbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub pbPrint_Click(sender As Object, e As EventArgs) Handles pbPrint.Click
        frmWadTestSubstanceMain.Print()
    End Sub

    ''' <summary>
    ''' All three radio handlers follow one pattern: raise bBlock, rebuild the list for the current
    ''' mode, and in non-historic mode show the unfiltered substances of the chosen series by
    ''' passing an empty block number. CheckedChanged fires both for the button being checked and
    ''' for the one being cleared, so a switch runs the rebuild twice.
    ''' </summary>
    Private Sub rbAll_CheckedChanged(sender As Object, e As EventArgs) Handles rbAll.CheckedChanged
        bBlock = True

        If bHistoric Then
            PopulateBlockMainHistoric()
        Else
            Try
                PopulateBlockMain()

                If Not IsNothing(frmWadTestSubstanceMain) Then
                    frmWadTestSubstanceMain.BlockSubstanceAll("")
                End If
            Catch
            End Try
        End If

        bBlock = False
    End Sub

    Private Sub rbDkg_CheckedChanged(sender As Object, e As EventArgs) Handles rbDkg.CheckedChanged
        bBlock = True

        If bHistoric Then
            PopulateBlockMainHistoric()
        Else
            Try
                PopulateBlockMain()
                frmWadTestSubstanceMain.BlockSubstanceDkg("")
            Catch
            End Try
        End If

        bBlock = False

    End Sub

    Private Sub rbClinic_CheckedChanged(sender As Object, e As EventArgs) Handles rbClinic.CheckedChanged
        bBlock = True

        If bHistoric Then
            PopulateBlockMainHistoric()
        Else
            Try
                PopulateBlockMain()
                frmWadTestSubstanceMain.BlockSubstanceClinic("")
            Catch
            End Try
        End If

        bBlock = False
    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled, so the form's controls do not receive it; any case
    ''' that does not fully handle the key hands it to the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Select Case keyData
            ' F1 points hpHelp at this dialog's topic id in the help file.
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, GetHelpIndex("HELP_testsubstanzlisteBlock"))
                hpHelp.HelpNamespace = GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.F12
                'Bildschirmfoto als PNG speichern
                Using dlgSaveFileDialog As New SaveFileDialog
                    dlgSaveFileDialog.Title = Me.Text + " " + oLanguage.CT("als Bild speichern")
                    dlgSaveFileDialog.Filter = "PNG (*.png)|*.png"
                    ' The file name joins the title without disallowed characters, an underscore,
                    ' the ISO date with its dashes removed, and .png; the default folder is the
                    ' connection's error log path if it is set, and the base directory otherwise.
                    dlgSaveFileDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") + "_" + Date2ISODate(Date.Now).Replace("-", "") + ".png"
                    If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                        dlgSaveFileDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        dlgSaveFileDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If

                    ' Create Bitmap.
                    Using bitmap As New Bitmap(Me.Width, Me.Height)
                        ' Create Rectangle area.
                        Dim area As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))

                        ' Draw this form.
                        Me.DrawToBitmap(bitmap, area)

                        ' The bitmap is drawn before this dialog opens, so the saved image never
                        ' shows the save dialog; cancelling discards the image.
                        If dlgSaveFileDialog.ShowDialog = DialogResult.OK Then
                            bitmap.Save(dlgSaveFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using

                End Using

            Case Keys.Home
                Try
                    ' If the Home key is missing, the lookup throws KeyNotFoundException, and the
                    ' Catch treats that like a false option and passes the key on; with the option
                    ' set, Home accepts the selected row just as pbSave does.
                    If oOptions("Home") Then
                        SaveData()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    ' With Ende set, End closes the form without a selection, as Cancel does,
                    ' using the same fallback as Home.
                    If oOptions("Ende") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.Enter
                Try
                    ' With TabReturn set, Enter moves focus to the next control instead of
                    ' reaching the form's default handling.
                    If oOptions("TabReturn") Then
                        'Tab senden
                        SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        ' Reached only after F1, F12 or an option-driven Home, End or Enter action, all of which
        ' consume the key.
        Return True
    End Function

    Private Sub SaveData()
        ' Reads the selected grid row: column 3 is the substance, 4 the concentration, 5 the
        ' concentration id and 6 the vehicle. With no row selected the dialog closes with no
        ' selection, as Cancel does.
        If frmWadTestSubstanceMain.tblBlock.SelectedRows.Count = 0 Then
            Me.Close()
            Exit Sub
        End If
        sSelectedSubstance = frmWadTestSubstanceMain.tblBlock.Item(3, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString()
        sSelectedConcentration = frmWadTestSubstanceMain.tblBlock.Item(4, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString()
        sSelectedConcentrationId = frmWadTestSubstanceMain.tblBlock.Item(5, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString()
        sSelectedVehicle = frmWadTestSubstanceMain.tblBlock.Item(6, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString()

        ' The vehicle id sits in column 7 for patient blocks and in column 8 otherwise; the
        ' substance id, which patient blocks lack, in column 9.
        If bPatientBlock Then
            sSelectedVehicleId = frmWadTestSubstanceMain.tblBlock.Item(7, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString()
        Else
            sSelectedVehicleId = frmWadTestSubstanceMain.tblBlock.Item(8, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString()
            sSelectedSubstanceId = frmWadTestSubstanceMain.tblBlock.Item(9, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString()
        End If

        ' Closing hands control back to the caller, which reads the Selected properties.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The embedded control can report a full selection itself, including the substance id, so this
    ''' path does not use the grid columns that SaveData reads.
    ''' </summary>
    Private Sub frmWadTestSubstanceMain_SelectedSubstance(sender As Object, e As SubstanceEventArgs) Handles frmWadTestSubstanceMain.SelectedSubstance
        sSelectedSubstance = e.sSubstance
        sSelectedConcentrationId = e.sConcentrationId
        sSelectedConcentration = e.sConcentration
        sSelectedVehicle = e.sVehicle
        sSelectedVehicleId = e.sVehicleId
        sSelectedSubstanceId = e.sSubstanceId
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the current-block list. It returns True only when SqlDataSet returns an empty error
    ''' string and rows were found; on False the combo stays empty. Only blocks whose BLOCK_TO is
    ''' NULL are listed: rbDkg limits the list to block numbers below 400, rbClinic to 400 and
    ''' above, and rbAll adds no limit.
    ''' </summary>
    Private Function PopulateBlockMain() As Boolean

        coBlock.Text = ""
        coBlock.Items.Clear()

        Dim sSql As String = "SELECT DISTINCT blocknr, blockname FROM tblBlock "

        ' Each branch ends with WHERE or AND, so the BLOCK_TO condition appended next completes
        ' the clause.
        If rbAll.Checked Then
            sSql &= " WHERE "
        ElseIf rbDkg.Checked Then
            sSql &= " WHERE blocknr < 400 AND "
        ElseIf rbClinic.Checked Then
            sSql &= " WHERE  blocknr > 399 AND "
        End If

        sSql &= " BLOCK_TO IS NULL "
        sSql &= "ORDER BY blocknr "

        Using tData As New Database(tConnection, "tblPatBlock")
            If String.IsNullOrEmpty(tData.SqlDataSet(sSql)) AndAlso tData.DataRowCount > 0 Then
                Dim sBlocks As String()
                Dim sBlockNumbers As String()

                sBlocks = Nothing
                sBlockNumbers = Nothing

                coBlock.Items.Clear()
                tData.GetDataColumn(sBlocks, 1)
                tData.GetDataColumn(sBlockNumbers, 0)

                ' Grows the array by one slot, since ReDim takes the upper bound, and shifts the
                ' entries up while prefixing each name with its number, which frees index 0 for
                ' the Alle entry. For example, names {A, B} and numbers {1, 2} become {Alle, 1 A,
                ' 2 B}. The loop runs backwards because slot i reads slot i-1, which must not be
                ' overwritten yet.
                ReDim Preserve sBlocks(sBlocks.Length)
                For iLoop = sBlocks.Length - 1 To 1 Step -1
                    sBlocks(iLoop) = sBlockNumbers(iLoop - 1) + " " + sBlocks(iLoop - 1)
                Next

                sBlocks(0) = oLanguage.CT("Alle")

                coBlock.Items.AddRange(sBlocks)
                ' Showing the Alle entry makes the initial view unfiltered.
                coBlock.Text = coBlock.Items.Item(0).ToString

                Return True
            End If
        End Using

        Return False
    End Function

    ''' <summary>
    ''' Builds the historic list from every block row, ended or not, ordered by blockid and then
    ''' block_from. Each row is labelled with its number, name and date range, and each label
    ''' becomes a dicHistoric key with the blockid as its value; it returns True under the same
    ''' success test as PopulateBlockMain.
    ''' </summary>
    Private Function PopulateBlockMainHistoric() As Boolean

        coBlock.Text = ""
        coBlock.Items.Clear()
        dicHistoric.Clear()

        Dim sSql As String = "SELECT DISTINCT blocknr, blockid, blockname, block_from, block_to FROM tblBlock "

        ' With rbAll checked, no WHERE clause is added at all.
        If Not rbAll.Checked Then
            If rbDkg.Checked Then
                sSql &= " WHERE blocknr < 400 "
            ElseIf rbClinic.Checked Then
                sSql &= " WHERE  blocknr > 399 "
            End If
        End If

        sSql &= " ORDER BY blockid, block_from  "

        Using tData As New Database(tConnection, "tblPatBlock")
            If String.IsNullOrEmpty(tData.SqlDataSet(sSql)) AndAlso tData.DataRowCount > 0 Then
                Dim sValue As String()

                sValue = Nothing

                coBlock.Items.Clear()
                For intLoop = 0 To tData.DataRowCount - 1
                    tData.GetDataRow(sValue, intLoop)

                    ' An empty block_to (column 4) becomes the translated Aktuell, giving labels
                    ' such as 12 X (from - Aktuell).
                    If sValue(4).Length = 0 Then
                        sValue(4) = oLanguage.CT("Aktuell")
                    End If

                    Try
                        ' If block_from and block_to both contain 1980, the label uses the
                        ' translated unbenutzter DKG-Block text in place of the date range; if
                        ' that label is taken, the first free numbered variant from 2 up to
                        ' DataRowCount is used, with the number inside the parentheses.
                        If sValue(3).IndexOf("1980") > -1 AndAlso sValue(4).IndexOf("1980") > -1 Then
                            If dicHistoric.ContainsKey(sValue(0) & " " & sValue(2) & " (" & oLanguage.CT("unbenutzter DKG-Block") & ")") Then
                                For intLoop2 = 2 To tData.DataRowCount
                                    If Not dicHistoric.ContainsKey(sValue(0) & " " & sValue(2) & " (" & oLanguage.CT("unbenutzter DKG-Block") & " " & intLoop2.ToString & ")") Then
                                        sValue(0) = sValue(0) & " " & sValue(2) & " (" & oLanguage.CT("unbenutzter DKG-Block") & " " & intLoop2.ToString & ")"
                                        Exit For
                                    End If
                                Next
                            Else
                                sValue(0) = sValue(0) & " " & sValue(2) & " (" & oLanguage.CT("unbenutzter DKG-Block") & ")"
                            End If
                        Else
                            ' A colliding dated label gets its number after the parentheses
                            ' instead: a second 12 X (a - b) becomes 12 X (a - b) 2, and a third
                            ' becomes 12 X (a - b) 3.
                            If dicHistoric.ContainsKey(sValue(0) & " " & sValue(2) & " (" & sValue(3) & " - " & sValue(4) & ")") Then
                                For intLoop2 = 2 To tData.DataRowCount
                                    If Not dicHistoric.ContainsKey(sValue(0) & " " & sValue(2) & " (" & sValue(3) & " - " & sValue(4) & ")" & " " & intLoop2.ToString) Then
                                        sValue(0) = sValue(0) & " " & sValue(2) & " (" & sValue(3) & " - " & sValue(4) & ")" & " " & intLoop2.ToString
                                        Exit For
                                    End If
                                Next
                            Else
                                sValue(0) = sValue(0) & " " & sValue(2) & " (" & sValue(3) & " - " & sValue(4) & ")"
                            End If
                        End If
                    Catch
                        ' Reached if any step of the Try throws; it builds the dated label with
                        ' the same duplicate numbering as the branch without 1980.
                        If dicHistoric.ContainsKey(sValue(0) & " " & sValue(2) & " (" & sValue(3) & " - " & sValue(4) & ")") Then
                            For intLoop2 = 2 To tData.DataRowCount
                                If Not dicHistoric.ContainsKey(sValue(0) & " " & sValue(2) & " (" & sValue(3) & " - " & sValue(4) & ")" & " " & intLoop2.ToString) Then
                                    sValue(0) = sValue(0) & " " & sValue(2) & " (" & sValue(3) & " - " & sValue(4) & ")" & " " & intLoop2.ToString
                                    Exit For
                                End If
                            Next
                        Else
                            sValue(0) = sValue(0) & " " & sValue(2) & " (" & sValue(3) & " - " & sValue(4) & ")"
                        End If
                    End Try

                    ' A label that still collides after numbering is dropped, so each combo entry
                    ' maps to exactly one blockid.
                    If Not dicHistoric.ContainsKey(sValue(0)) Then
                        dicHistoric.Add(sValue(0), sValue(1))
                        coBlock.Items.Add(sValue(0))
                    End If
                Next

                ' Selects the first label, which, given the ordering by blockid and then
                ' block_from, is the earliest range of the lowest blockid.
                coBlock.Text = coBlock.Items.Item(0).ToString
                Return True
            End If
        End Using

        Return False
    End Function

    ''' <summary>
    ''' In historic mode, passes the blockid looked up from the label. Otherwise passes the block
    ''' number, which is the text before the first space of a label such as 401 Name, to the method
    ''' for the checked series, or an empty string for the Alle entry; that branch does nothing
    ''' while bBlock is set.
    ''' </summary>
    Private Sub coBlock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coBlock.SelectedIndexChanged
        If bHistoric Then
            Try
                frmWadTestSubstanceMain.BlockSubstanceHistoric(dicHistoric(coBlock.Text))
            Catch
            End Try
        Else
            If Not bBlock Then
                If coBlock.Text <> oLanguage.CT("Alle") Then
                    If rbAll.Checked Then
                        frmWadTestSubstanceMain.BlockSubstanceAll(coBlock.Text().Split(" "c)(0))
                    ElseIf rbDkg.Checked Then
                        frmWadTestSubstanceMain.BlockSubstanceDkg(coBlock.Text().Split(" "c)(0))
                    ElseIf rbClinic.Checked Then
                        frmWadTestSubstanceMain.BlockSubstanceClinic(coBlock.Text().Split(" "c)(0))
                    End If
                Else
                    If rbAll.Checked Then
                        frmWadTestSubstanceMain.BlockSubstanceAll("")
                    ElseIf rbDkg.Checked Then
                        frmWadTestSubstanceMain.BlockSubstanceDkg("")
                    ElseIf rbClinic.Checked Then
                        frmWadTestSubstanceMain.BlockSubstanceClinic("")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checked means current blocks only; Refresh repaints the box so its new state shows before
    ''' the query runs.
    ''' </summary>
    Private Sub cbActual_CheckedChanged(sender As Object, e As EventArgs) Handles cbActual.CheckedChanged
        If cbActual.Checked Then
            bHistoric = False
            cbActual.Refresh()
            PopulateBlockMain()
        Else
            bHistoric = True
            cbActual.Refresh()
            PopulateBlockMainHistoric()
        End If
    End Sub

    ''' <summary>
    ''' The new title is always built from sHeaderText, so ID suffixes never pile up, and an empty
    ''' id restores the plain title.
    ''' </summary>
    Private Sub frmWadTestSubstanceMain_SelectedBlockid(sender As Object, e As TextEventArgs) Handles frmWadTestSubstanceMain.SelectedBlockid
        If Not String.IsNullOrEmpty(e.sText) Then
            Me.Text = sHeaderText & " - ID: " & e.sText
        Else
            Me.Text = sHeaderText
        End If
    End Sub

    ''' <summary>
    ''' oLanguage belongs to this form and is released with it.
    ''' </summary>
    Private Sub WadTestSubstanceBlock_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Not IsNothing(oLanguage) Then
            oLanguage.Dispose()
        End If
    End Sub
End Class
