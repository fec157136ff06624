' Walks a report layout's control tree for four jobs: finding a caption from a preceding Frame or
' an enclosing TabPage, giving data-entry controls fresh GUID names while keeping their first name
' in OldName, collecting primary key text into dicActualPrimaryKeyParts, and resetting state
' before rebuilding the layout. Each tree walk is a pair of mutually recursive methods, one over a
' ControlCollection and one over a single control, that descend depth first into every control
' with children. Key collection reads dicActualPrimaryKey, which maps a control Name to a key
' index, so that map must be filled before GeneratePrimaryKeysControls runs. LoadControls clears
' the key state and the root's children before ControlLoadControl builds the new layout.
Imports Controls1
Imports Tools1
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports cynedex.winallcls


Partial Public Class Report
    Implements IDisposable


#Region " Public Functions "
#Region " Sub Function "
    ''' <summary>
    ''' A Frame passed in gives its own Text. Otherwise only the direct children are searched, in
    ''' two passes: the first finds the highest TabIndex among Frames whose TabIndex is below
    ''' nTabIndex, and the second returns the Text of the first Frame with that TabIndex. Example:
    ''' Frames at TabIndex 2, 5 and 9 with nTabIndex 7 give the text of the Frame at 5.
    ''' </summary>
    Private Function GetPreviousFrameText(ByVal oControl As Control, ByVal nTabIndex As Integer) As String
        Dim oFrame As Frame = TryCast(oControl, Frame)
        ' -1 means no qualifying Frame was found. WinForms TabIndex cannot be negative, so in that
        ' case the second pass matches nothing and the function returns "".
        Dim nMaxTabIndex As Integer = -1
        If oFrame IsNot Nothing Then
            Return oFrame.Text
        Else
            For Each oCtrl As Control In oControl.Controls
                oFrame = TryCast(oCtrl, Frame)
                ' The comparison is strict, so a Frame whose TabIndex equals nTabIndex is not
                ' counted.
                If (oFrame IsNot Nothing) AndAlso (oFrame.TabIndex < nTabIndex) Then
                    If nMaxTabIndex = -1 Then
                        nMaxTabIndex = oFrame.TabIndex
                    ElseIf nMaxTabIndex < oFrame.TabIndex Then
                        nMaxTabIndex = oFrame.TabIndex
                    End If
                End If
            Next
            ' If two Frames share the winning TabIndex, the one earlier in the collection wins.
            For Each oCtrl As Control In oControl.Controls
                oFrame = TryCast(oCtrl, Frame)
                If (oFrame IsNot Nothing) AndAlso (nMaxTabIndex = oFrame.TabIndex) Then
                    Return oFrame.Text
                End If
            Next
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The search starts at the control's parent, not at the control itself. TryCast turns any
    ''' result that is not a TabPage into Nothing, and that case returns "".
    ''' </summary>
    Private Function GetPreviousTabPageText(ByVal oControl As Control) As String
        Dim oTabPage As TabPage = TryCast(GetNetTabPageControl(oControl.Parent), TabPage)
        If oTabPage IsNot Nothing Then
            Return oTabPage.Text
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Löscht den Namen für alle Controls.
    ''' </summary>
    ''' <param name="oRoot">System.Windows.Forms.Control (ByRef) enthält nach Aufruf der Function das Resultat.</param>
    ''' <returns>System.String (leere Zeichenkette bei erfolgreicher Verarbeitung).</returns>
    ''' <remarks>
    ''' Die Function löscht sämtliche Namen aller Controls. Dies ist dann wichtig, wenn Controls kopiert und
    ''' neueingefügt werden soll. Ohne dass die Namen der Controls gelöscht würden, kommt es im Winform zur Fehlermeldung,
    ''' dass bestimmte Namen bereits verwendet worden sind.
    ''' </remarks>
    Private Function ControlsResetName(ByRef oRoot As Control, ByVal bResetRadioButtonGroupName As Boolean) As String
        ' DirectCast throws InvalidCastException if the root is not a Frame. Only the root's
        ' descendants are renamed, never the root itself. sInternError is returned as it stands,
        ' since nothing here sets it.
        Me.ControlsResetNames(DirectCast(oRoot, Frame).Controls, bResetRadioButtonGroupName)
        Return sInternError
    End Function

    Private Function ControlsResetNames(ByVal oControls As Control.ControlCollection, ByVal bResetRadioButtonGroupName As Boolean) As String
        For Each oControl As Control In oControls
            ControlsResetNames(oControl, bResetRadioButtonGroupName)
        Next
        Return sInternError
    End Function

    ''' <summary>
    ''' The match is on the exact runtime type name, so a subclass or a type from another namespace
    ''' keeps its name. In VB an empty Case does not fall through, so Frame, Panel, Label,
    ''' PushButton, TabControl, TabPage and ImageBox are left unchanged.
    ''' </summary>
    Private Sub ControlsResetNames(ByVal oControl As Control, ByVal bResetRadioButtonGroupName As Boolean)
        Select Case oControl.GetType().ToString
            Case "Controls1.Frame"
            Case "Controls1.Panel"
            Case "Controls1.Label"
            Case "Controls1.DataField"
                With DirectCast(oControl, Controls1.DataField)
                    ' Each call makes a new GUID, so every renamed control gets a distinct
                    ' 36-character name in the default hyphenated format.
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    ' OldName is set only while it is still empty, so the first name is kept
                    ' across later renames.
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.RichTextBoxPrintCtrl"
                With DirectCast(oControl, Controls1.RichTextBoxPrintCtrl)
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    ' Same rename as the DataField branch.
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.MaskedTextBox"
                With DirectCast(oControl, Controls1.MaskedTextBox)
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.ComboBox"
                With DirectCast(oControl, Controls1.ComboBox)
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.CheckBox"
                With DirectCast(oControl, Controls1.CheckBox)
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.ToggleSwitch"
                With DirectCast(oControl, Controls1.ToggleSwitch)
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.RadioButton"
                With DirectCast(oControl, Controls1.RadioButton)
                    ' With the flag False the button keeps its GroupName value and is only
                    ' renamed.
                    If bResetRadioButtonGroupName Then
                        .GroupName = ""
                    End If
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.PushButton"
            Case "Controls1.NumericUpDown"
                With DirectCast(oControl, Controls1.NumericUpDown)
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.DateTimePicker"
                With DirectCast(oControl, Controls1.DateTimePicker)
                    Dim oNewGuid As Guid = Guid.NewGuid()
                    Dim sNewControlNamenen As String = oNewGuid.ToString()
                    If String.IsNullOrEmpty(.OldName) Then .OldName = .Name
                    .Name = sNewControlNamenen
                End With
            Case "Controls1.TabControl"
            Case "System.Windows.Forms.TabPage"
            Case "Controls1.ImageBox"
        End Select
        ' This runs for every type, including the empty Cases. That is how fields nested inside
        ' Frames, Panels and TabPages are reached.
        If oControl.HasChildren Then
            Me.ControlsResetNames(oControl.Controls, bResetRadioButtonGroupName)
        End If
    End Sub
    ''' <summary>
    ''' Sammelt die Werte sämtlicher Primary Key Controls des angegebenen Layouts.
    ''' </summary>
    ''' <remarks>Die Werte werden in dicActualPrimaryKeyParts abgelegt.
    ''' </remarks>
    Private Sub GeneratePrimaryKeysControls(ByRef oRoot As Control)
        ' The error text is cleared before the walk starts.
        sInternError = ""
        ' As in ControlsResetName, a root that is not a Frame throws, and only its descendants are
        ' examined.
        PrimaryKeysControls(DirectCast(oRoot, Frame).Controls)
    End Sub

    ''' <summary>
    ''' Sammelt die Werte der primären Schlüssel Felder einer Control Auflistung.
    ''' </summary>
    ''' <remarks> 
    ''' Jedes Control der Auflistung wird mit PrimaryKeysControl geprüft.
    ''' </remarks>
    Private Sub PrimaryKeysControls(ByVal oControls As Control.ControlCollection)
        For Each oControl As Control In oControls
            Me.PrimaryKeysControl(oControl)
        Next
    End Sub

    ''' <summary>
    ''' Überprüft ob das Control ein primäres Schlüssel Feld ist und übernimmt seinen Text.
    ''' </summary>
    ''' <param name="oControl">System.Windows.Forms.Control (ByVal) das Control welches 'gecheckt' werden soll</param>
    ''' <remarks>Bei Controls welche primäre Schlüssel beinhalten wird der Text unter dem Key Index in dicActualPrimaryKeyParts abgelegt.</remarks>
    Private Sub PrimaryKeysControl(ByVal oControl As Control)
        ' This runs for every control in the tree before the type check, so dbData is retargeted
        ' and cleared once per visited control. Example: schema "APP" gives "APP.REPORT", and a
        ' blank or whitespace-only schema gives "REPORT".
        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
            dbData.DataTableName = Me.ReportDatabaseSchema & ".REPORT"
        Else
            dbData.DataTableName = "REPORT"
        End If
        dbData.ClearDataSet()
        dbData.ClearValues()
        ' Only DataField, MaskedTextBox, ComboBox and DateTimePicker add key text. The empty Cases
        ' do nothing, but their children are still visited.
        Select Case oControl.GetType().ToString
            Case "Controls1.Frame"
            Case "Controls1.Panel"
            Case "Controls1.Label"
            Case "Controls1.DataField"
                With DirectCast(oControl, Controls1.DataField)
                    ' A control whose Name is not a key in dicActualPrimaryKey is skipped. The
                    ' lookup uses the control's current Name.
                    If dicActualPrimaryKey.ContainsKey(.Name) Then
                        Dim nKeyIndex As Int32 = dicActualPrimaryKey(.Name)
                        ' An index that already has text is removed and re-added with this
                        ' control's text appended. A leading space is added when other entries
                        ' remain after the removal. Example: {1:"10"} then {2:" X"}; a later
                        ' index-1 control with "5" gives {1:" 105"}.
                        If dicActualPrimaryKeyParts.ContainsKey(nKeyIndex) Then
                            Dim oPart As String = dicActualPrimaryKeyParts(nKeyIndex)
                            dicActualPrimaryKeyParts.Remove(nKeyIndex)
                            If dicActualPrimaryKeyParts.Count > 0 Then
                                dicActualPrimaryKeyParts.Add(nKeyIndex, " " & oPart & .Text)
                            Else
                                dicActualPrimaryKeyParts.Add(nKeyIndex, oPart & .Text)
                            End If
                        Else
                            ' For a first-seen index, only the very first entry added to an empty
                            ' dictionary has no leading space.
                            If dicActualPrimaryKeyParts.Count > 0 Then
                                dicActualPrimaryKeyParts.Add(nKeyIndex, " " & .Text)
                            Else
                                dicActualPrimaryKeyParts.Add(nKeyIndex, .Text)
                            End If
                        End If
                    End If
                End With
            Case "Controls1.RichTextBoxPrintCtrl"
            Case "Controls1.MaskedTextBox"
                ' Same accumulation as the DataField branch.
                With DirectCast(oControl, Controls1.MaskedTextBox)
                    If dicActualPrimaryKey.ContainsKey(.Name) Then
                        Dim nKeyIndex As Int32 = dicActualPrimaryKey(.Name)
                        If dicActualPrimaryKeyParts.ContainsKey(nKeyIndex) Then
                            Dim oPart As String = dicActualPrimaryKeyParts(nKeyIndex)
                            dicActualPrimaryKeyParts.Remove(nKeyIndex)
                            If dicActualPrimaryKeyParts.Count > 0 Then
                                dicActualPrimaryKeyParts.Add(nKeyIndex, " " & oPart & .Text)
                            Else
                                dicActualPrimaryKeyParts.Add(nKeyIndex, oPart & .Text)
                            End If
                        Else
                            If dicActualPrimaryKeyParts.Count > 0 Then
                                dicActualPrimaryKeyParts.Add(nKeyIndex, " " & .Text)
                            Else
                                dicActualPrimaryKeyParts.Add(nKeyIndex, .Text)
                            End If
                        End If
                    End If
                End With
            Case "Controls1.ComboBox"
                ' Same accumulation as the DataField branch.
                With DirectCast(oControl, Controls1.ComboBox)
                    If dicActualPrimaryKey.ContainsKey(.Name) Then
                        Dim nKeyIndex As Int32 = dicActualPrimaryKey(.Name)
                        If dicActualPrimaryKeyParts.ContainsKey(nKeyIndex) Then
                            Dim oPart As String = dicActualPrimaryKeyParts(nKeyIndex)
                            dicActualPrimaryKeyParts.Remove(nKeyIndex)
                            If dicActualPrimaryKeyParts.Count > 0 Then
                                dicActualPrimaryKeyParts.Add(nKeyIndex, " " & oPart & .Text)
                            Else
                                dicActualPrimaryKeyParts.Add(nKeyIndex, oPart & .Text)
                            End If
                        Else
                            If dicActualPrimaryKeyParts.Count > 0 Then
                                dicActualPrimaryKeyParts.Add(nKeyIndex, " " & .Text)
                            Else
                                dicActualPrimaryKeyParts.Add(nKeyIndex, .Text)
                            End If
                        End If
                    End If
                End With
            Case "Controls1.CheckBox"
            Case "Controls1.ToggleSwitch"
            Case "Controls1.RadioButton"
            Case "Controls1.PushButton"
            Case "Controls1.NumericUpDown"
            Case "Controls1.DateTimePicker"
                ' Same accumulation as the DataField branch, using the picker's Text.
                With DirectCast(oControl, Controls1.DateTimePicker)
                    If dicActualPrimaryKey.ContainsKey(.Name) Then
                        Dim nKeyIndex As Int32 = dicActualPrimaryKey(.Name)
                        If dicActualPrimaryKeyParts.ContainsKey(nKeyIndex) Then
                            Dim oPart As String = dicActualPrimaryKeyParts(nKeyIndex)
                            dicActualPrimaryKeyParts.Remove(nKeyIndex)
                            If dicActualPrimaryKeyParts.Count > 0 Then
                                dicActualPrimaryKeyParts.Add(nKeyIndex, " " & oPart & .Text)
                            Else
                                dicActualPrimaryKeyParts.Add(nKeyIndex, oPart & .Text)
                            End If
                        Else
                            If dicActualPrimaryKeyParts.Count > 0 Then
                                dicActualPrimaryKeyParts.Add(nKeyIndex, " " & .Text)
                            Else
                                dicActualPrimaryKeyParts.Add(nKeyIndex, .Text)
                            End If
                        End If
                    End If
                End With
            Case "Controls1.TabControl"
            Case "System.Windows.Forms.TabPage"
            Case "Controls1.ImageBox"
        End Select
        ' Each child goes back through PrimaryKeysControls, so each child also retargets and
        ' clears dbData.
        If oControl.HasChildren Then
            Me.PrimaryKeysControls(oControl.Controls)
        End If
    End Sub

    ''' <summary>
    ''' Setzt den Zustand zurück und lädt die Controls neu.
    ''' </summary>
    ''' <remarks> 
    ''' Sämtliche Primary Key Einträge werden gelöscht, die bestehenden Controls entfernt und das Layout neu geladen.
    ''' </remarks>
    Private Sub LoadControls(ByRef oRoot As Control)
        ' Key state, the dataset, event wiring and the key-control references are reset before the
        ' old children are removed. This order means nothing from the previous layout survives
        ' into ControlLoadControl.
        ClearPrimaryKeys()
        dbData.ClearDataSet()
        Me.RemoveEvents()
        oPrimayKeyListControl = Nothing
        nMaxKeyIndex = 0
        Me.oFirstKeyControl = Nothing
        Me.oLastKeyControl = Nothing
        ' If oRoot is Nothing, the clearing is skipped, but ControlLoadControl is still called
        ' with Nothing.
        If oRoot IsNot Nothing Then
            oRoot.Controls.Clear()
            oRoot.Refresh()
        End If
        sInternError = ""
        ' This is reset so that a control from the previous layout is never focused. It is
        ' non-Nothing at the end only if it is set during the ActualRow event or
        ' ControlLoadControl.
        oFirstImputControl = Nothing
        Dim oActualRowEventArgs As New IntegerEventArgs
        oActualRowEventArgs.nInteger = -1
        ' ActualRow is raised with -1 before any new control exists.
        RaiseEvent ActualRow(Me, oActualRowEventArgs)
        ' Zoom 1 skips the resize and keeps Root's current font rather than restoring
        ' nBaseFontSize. The resize applies to the Root member, not to the oRoot argument.
        If Me.nZoomFactor <> 1 Then
            Try
                ' The size is base × (zoom − zoom/9), which is base × zoom × 8/9. Example: base 9
                ' and zoom 1.5 give 9 × 1.3333 = 12. Zoom 0 gives size 0, which the Font
                ' constructor rejects; the empty Catch then keeps the old font.
                Root.Font = New Font(Root.Font.FontFamily, Me.nBaseFontSize * (nZoomFactor - (nZoomFactor / 9)), Root.Font.Style)
            Catch
            End Try
        End If
        ' The new layout is built into oRoot only after all the resets above.
        ControlLoadControl(oRoot)
        If oFirstImputControl IsNot Nothing Then
            oFirstImputControl.Focus()
        End If
    End Sub


#End Region


#End Region

End Class
