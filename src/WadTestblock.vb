''' <summary>
''' Hosts a WadTestblockMain2 control that fills the panel paMain, and closes the window when that
''' control raises Cancel or Save. The constructor sets the style and language before building the
''' child, and passes it the zoom factor, connection, options and flags. F1 opens a help topic, and
''' F12 saves a PNG picture of the window. On load and on every resize, the selection text of each
''' unfocused combo box in the control tree is cleared.
''' </summary>
Public Class WadTestblock

    Private WithEvents frmWadInfo As WadInfo

    Private WithEvents frmWadTestblockMain As WadTestblockMain2
    Private oLanguage As New Language
    Private tConnection As New DB_Connection

    Public Sub New(ByRef tConnection As DB_Connection, oOptions As Dictionary(Of String, Object), bDkg As Boolean, bDkgCopy As Boolean, bNorvivex As Boolean)

        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If (oOptions IsNot Nothing) AndAlso (oOptions.ContainsKey("Style")) Then
            ' The style is set before FormChangeLanguage runs and before the child reads
            ' oLanguage.ZoomFactor.
            oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection

        frmWadTestblockMain = New WadTestblockMain2(oLanguage.ZoomFactor, tConnection, oOptions, bDkg, bDkgCopy, bNorvivex)
        ' With Dock set to Fill, the panel's layout decides the final bounds, so the Location and
        ' Size set here only apply until layout runs.
        frmWadTestblockMain.Dock = System.Windows.Forms.DockStyle.Fill
        frmWadTestblockMain.Location = New System.Drawing.Point(3, 3)
        frmWadTestblockMain.Name = "WadTestblockMain2"
        frmWadTestblockMain.Size = paMain.Size
        frmWadTestblockMain.TabIndex = 0
        Me.paMain.Controls.Add(frmWadTestblockMain)

    End Sub

    ''' <summary>
    ''' F1 and F12 return True so the key is treated as handled; every other key goes to the base
    ''' class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_Testblockverwaltung"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)

            Case Keys.F12
                Using Dialog As New SaveFileDialog()
                    Dialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    Dialog.Filter = "PNG (*.png)|*.png"
                    ' The name is the window title with invalid characters removed, then an
                    ' underscore, then today's ISO date without hyphens.
                    Dialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(DateTime.Now).Replace("-", "") & ".png"
                    ' Falls back to the base directory when no error log path is set.
                    If (Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath)) Then
                        Dialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        Dialog.InitialDirectory = Directorys.GetBaseDirectory()
                    End If
                    Using oBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim oRectangle As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        ' The form is drawn into the bitmap before the dialog opens, so the dialog
                        ' is not in the picture.
                        Me.DrawToBitmap(oBitmap, oRectangle)

                        If Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            oBitmap.Save(Dialog.FileName, Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        Return True

    End Function

    Private Sub frmWadTestblockMain_Cancel(sender As Object, e As EventArgs) Handles frmWadTestblockMain.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and Cancel both only close this window.
    ''' </summary>
    Private Sub frmWadTestblockMain_Save(sender As Object, e As EventArgs) Handles frmWadTestblockMain.Save
        Me.Close()
    End Sub

    Private Sub WadTestblock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBoxBug(Me.Controls)
    End Sub

    Private Sub WadTestblock_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ComboBoxBug(Me.Controls)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, together with the per-control overload.
    ''' </summary>
    Public Sub ComboBoxBug(oControls As Control.ControlCollection)
        For Each oControl As Control In oControls
            ComboBoxBug(oControl)
        Next
    End Sub

    Private Sub ComboBoxBug(oControl As Control)
        ' Matches exact full type names, so subclasses of either combo box are not cleared, though
        ' their children are still visited.
        Select Case oControl.GetType.ToString
            Case "Controls1.ComboBox"
                Dim oComboBox As Controls1.ComboBox = CType(oControl, Controls1.ComboBox)
                ' A focused combo box is skipped, so the user's current selection is left as it
                ' is.
                If Not oComboBox.Focused Then
                    oComboBox.SelectionLength = 0
                End If
            Case "System.Windows.Forms.ComboBox"
                Dim oComboBox As System.Windows.Forms.ComboBox = CType(oControl, System.Windows.Forms.ComboBox)
                If Not oComboBox.Focused Then
                    oComboBox.SelectionLength = 0
                End If
            Case Else
        End Select
        If oControl.HasChildren Then
            ComboBoxBug(oControl.Controls)
        End If
    End Sub

    ''' <summary>
    ''' Disposes the language object owned by this form.
    ''' </summary>
    Private Sub WadTestblock_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If (oLanguage IsNot Nothing) Then
            oLanguage.Dispose()
        End If
    End Sub

End Class
