' Lets the user pick a .NET culture from a combo box and returns its key facts as a CULTURE value.
' The checked radio button decides which property of every culture (LCID, short name, display,
' English or native name) ChangeCulture puts in the list. Picking an entry makes
' coCInstalled_SelectedIndexChanged find that culture again, fill the detail fields, and build a
' comma list of the LCIDs that share its two-letter language code. OK and Cancel set bData and
' close the form; the shadowing ShowDialog then builds the returned CULTURE from the detail fields
' and the private fields, or returns an all-empty one.
Imports System.Globalization

Public Class SearchCulture

    ''' <summary>
    ''' InitializeComponent runs first because the Language object works on controls that must
    ''' already exist. ChangeCulture runs last, so the list is filled and preset to the installed UI
    ''' culture when the form opens.
    ''' </summary>
    Public Sub New(ByVal nStyle As Integer)
        InitializeComponent()

        ' Language aktivieren
        Using lLang As New Language
            ' Style is set before the single FormChangeLanguage call, and the Using block disposes
            ' the Language object right after that call.
            lLang.Style = nStyle
            lLang.FormChangeLanguage(Me, "")
        End Using

        ' Auswahl Kultur
        Call ChangeCulture()
    End Sub

    ''' <summary>
    ''' Value returned by ShowDialog, with public fields the caller reads directly. sId holds one
    ''' LCID as text, while sIdGroup holds a comma-separated list of LCIDs.
    ''' </summary>
    Public Structure CULTURE

        Public sNativeName As String
        Public sDisplayName As String
        Public sId As String
        Public sIdGroup As String
        Public bRightToLeft As Boolean

        'define the three major overloads
        Public Overrides Function Equals(obj As Object) As Boolean
            ' A Nothing argument is treated as a default CULTURE whose fields are all Nothing or
            ' False. Such a comparand fails the non-empty test, so Equals returns False for
            ' Nothing and for any default value, even when this instance is also default. Strings
            ' are compared with the VB = operator, under which Nothing and "" count as equal.
            Dim val As CULTURE
            Dim comparand As CULTURE

            ' Die Typen überprüfen.
            If obj Is Nothing Then
                val = New CULTURE
                comparand = val
            ElseIf Not TypeOf obj Is CULTURE Then
                Return False
            Else
                comparand = CType(obj, CULTURE)
            End If

            ' Das zu vergleichende Objekt muss einen Wert haben.
            If comparand.sNativeName IsNot Nothing OrElse comparand.sDisplayName IsNot Nothing OrElse
                    comparand.sId IsNot Nothing OrElse comparand.sIdGroup IsNot Nothing OrElse
                    comparand.bRightToLeft Then
                ' Ansonsten die einzelnen Felder überprüfen.
                Equals = (sNativeName = comparand.sNativeName) AndAlso
                        (sDisplayName = comparand.sDisplayName) AndAlso
                        (sId = comparand.sId) AndAlso
                        (sId = comparand.sId) AndAlso
                        (sIdGroup = comparand.sIdGroup) AndAlso
                        (bRightToLeft = comparand.bRightToLeft)
            Else
                Equals = False
            End If
        End Function

        Public Overrides Function GetHashCode() As Integer
            ' Nothing fields hash as "", which fits the Equals rule that Nothing and "" compare
            ' equal, so equal values get equal hashes.
            Return If(sNativeName, "").GetHashCode() Xor
                If(sDisplayName, "").GetHashCode() Xor
                If(sId, "").GetHashCode() Xor
                If(sIdGroup, "").GetHashCode() Xor
                bRightToLeft.GetHashCode()
        End Function

        Public Shared Operator =(left As CULTURE, right As CULTURE) As Boolean
            ' right is boxed and passed to Equals, so = follows the same rules, including False
            ' when both sides are default values.
            Return left.Equals(right)
        End Operator

        Public Shared Operator <>(left As CULTURE, right As CULTURE) As Boolean
            Return Not (left = right)
        End Operator
    End Structure

    ''' <summary>
    ''' Right-to-left flag of the last matched culture; only the selection handler sets it, and it
    ''' is copied into the result on OK.
    ''' </summary>
    Private bRightToLeft As Boolean = False
    ''' <summary>
    ''' Two-letter ISO language code of the matched culture; it keeps the previous pick's code when
    ''' new combo text matches no culture.
    ''' </summary>
    Private sCultureGroup As String = ""
    ''' <summary>
    ''' Comma-separated LCIDs of every culture whose two-letter code equals sCultureGroup; it is
    ''' rebuilt on each selection change.
    ''' </summary>
    Private sCultureIDGroup As String = ""

    ''' <summary>
    ''' Each branch lists all cultures from GetCultures(AllCultures) by one property, turns on
    ''' sorting and presets the text to the installed UI culture in the same form. The Exit Sub
    ''' means only the first checked button is used, and with none checked the list stays empty.
    ''' </summary>
    Private Sub ChangeCulture()

        ' Clearing first stops repeated calls from stacking entries. CheckedChanged fires for the
        ' button being unchecked as well as the one being checked, so one switch can call this
        ' twice.
        coCInstalled.Items.Clear()

        If rbCCultureID.Checked Then
            Dim aAllCInfos As CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            For Each liCInfo As CultureInfo In aAllCInfos
                ' LCIDs go in as text, so with Sorted on they order as strings, for example "1033"
                ' before "9".
                coCInstalled.Items.Add(liCInfo.LCID.ToString())
            Next

            coCInstalled.Sorted = True
            coCInstalled.Text = System.Globalization.CultureInfo.InstalledUICulture.LCID.ToString()
            Exit Sub
        End If

        If rbCCultureShortName.Checked Then
            Dim aAllCInfos As CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            For Each liCInfo As CultureInfo In aAllCInfos
                coCInstalled.Items.Add(liCInfo.Name)
            Next

            coCInstalled.Sorted = True
            coCInstalled.Text = System.Globalization.CultureInfo.InstalledUICulture.Name
            Exit Sub
        End If

        If rbCDisplayName.Checked Then
            Dim aAllCInfos As CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            For Each liCInfo As CultureInfo In aAllCInfos
                coCInstalled.Items.Add(liCInfo.DisplayName)
            Next

            coCInstalled.Sorted = True
            coCInstalled.Text = System.Globalization.CultureInfo.InstalledUICulture.DisplayName
            Exit Sub
        End If

        If rbCEnglishName.Checked Then
            Dim aAllCInfos As CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            For Each liCInfo As CultureInfo In aAllCInfos
                coCInstalled.Items.Add(liCInfo.EnglishName)
            Next

            coCInstalled.Sorted = True
            coCInstalled.Text = System.Globalization.CultureInfo.InstalledUICulture.EnglishName
            Exit Sub
        End If

        If rbCName.Checked Then
            Dim aAllCInfos As CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            For Each liCInfo As CultureInfo In aAllCInfos
                coCInstalled.Items.Add(liCInfo.NativeName)
            Next

            coCInstalled.Sorted = True
            coCInstalled.Text = System.Globalization.CultureInfo.InstalledUICulture.NativeName
            Exit Sub
        End If
    End Sub

    Private Sub rbCCultureID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCCultureID.CheckedChanged
        Call ChangeCulture()
    End Sub

    Private Sub rbCCultureShortName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCCultureShortName.CheckedChanged
        Call ChangeCulture()
    End Sub

    Private Sub rbCName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCName.CheckedChanged
        Call ChangeCulture()
    End Sub

    Private Sub rbCDisplayName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCDisplayName.CheckedChanged
        Call ChangeCulture()
    End Sub

    Private Sub rbCEnglishName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCEnglishName.CheckedChanged
        Call ChangeCulture()
    End Sub

    Private Sub coCInstalled_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coCInstalled.SelectedIndexChanged

        ' Compares the combo text exactly against the property matching the checked mode. Each
        ' match overwrites every detail field, so when two cultures share a name, the last one in
        ' the array wins; no match leaves the old values. Any exception silently ends this pass.
        Try
            Dim aAllCInfos As CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            For Each liCInfo As CultureInfo In aAllCInfos
                If rbCCultureID.Checked Then
                    If coCInstalled.Text = liCInfo.LCID.ToString() Then
                        bRightToLeft = liCInfo.TextInfo.IsRightToLeft
                        dfCCultureID.Text = liCInfo.LCID.ToString()
                        dfCCultureShortName.Text = liCInfo.Name
                        dfCName.Text = liCInfo.NativeName
                        dfCDisplayName.Text = liCInfo.DisplayName
                        dfCEnglishName.Text = liCInfo.EnglishName
                        sCultureGroup = liCInfo.TwoLetterISOLanguageName
                    End If

                ElseIf rbCCultureShortName.Checked Then
                    If coCInstalled.Text = liCInfo.Name Then
                        bRightToLeft = liCInfo.TextInfo.IsRightToLeft
                        dfCCultureID.Text = liCInfo.LCID.ToString()
                        dfCCultureShortName.Text = liCInfo.Name
                        dfCName.Text = liCInfo.NativeName
                        dfCDisplayName.Text = liCInfo.DisplayName
                        dfCEnglishName.Text = liCInfo.EnglishName
                        sCultureGroup = liCInfo.TwoLetterISOLanguageName
                    End If

                ElseIf rbCDisplayName.Checked Then
                    If coCInstalled.Text = liCInfo.DisplayName Then
                        bRightToLeft = liCInfo.TextInfo.IsRightToLeft
                        dfCCultureID.Text = liCInfo.LCID.ToString()
                        dfCCultureShortName.Text = liCInfo.Name
                        dfCName.Text = liCInfo.NativeName
                        dfCDisplayName.Text = liCInfo.DisplayName
                        dfCEnglishName.Text = liCInfo.EnglishName
                        sCultureGroup = liCInfo.TwoLetterISOLanguageName
                    End If

                ElseIf rbCEnglishName.Checked Then
                    If coCInstalled.Text = liCInfo.EnglishName Then
                        bRightToLeft = liCInfo.TextInfo.IsRightToLeft
                        dfCCultureID.Text = liCInfo.LCID.ToString()
                        dfCCultureShortName.Text = liCInfo.Name
                        dfCName.Text = liCInfo.NativeName
                        dfCDisplayName.Text = liCInfo.DisplayName
                        dfCEnglishName.Text = liCInfo.EnglishName
                        sCultureGroup = liCInfo.TwoLetterISOLanguageName
                    End If

                ElseIf rbCName.Checked Then
                    If coCInstalled.Text = liCInfo.NativeName Then
                        bRightToLeft = liCInfo.TextInfo.IsRightToLeft
                        dfCCultureID.Text = liCInfo.LCID.ToString()
                        dfCCultureShortName.Text = liCInfo.Name
                        dfCName.Text = liCInfo.NativeName
                        dfCDisplayName.Text = liCInfo.DisplayName
                        dfCEnglishName.Text = liCInfo.EnglishName
                        sCultureGroup = liCInfo.TwoLetterISOLanguageName
                    End If
                End If
            Next

        Catch ex As Exception

        End Try

        Try
            ' Reset first so the list never mixes codes from earlier picks. If cultures with LCIDs
            ' 10, 20 and 30 share the code, the result is "10,20,30"; the whitespace test keeps a
            ' comma from leading the list.
            sCultureIDGroup = ""
            Dim aAllCInfos As CultureInfo() = System.Globalization.CultureInfo.GetCultures(System.Globalization.CultureTypes.AllCultures)
            For Each liCInfo As CultureInfo In aAllCInfos
                If liCInfo.TwoLetterISOLanguageName = sCultureGroup Then
                    If Not String.IsNullOrWhiteSpace(sCultureIDGroup) Then
                        sCultureIDGroup &= ","
                    End If

                    sCultureIDGroup &= liCInfo.LCID.ToString()
                End If
            Next

            ' The group field shows the two-letter code, not the LCID list.
            dfCGroup.Text = sCultureGroup

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts False, and only pbOk_Click sets it True, so closing the window any other way counts
    ''' as cancel.
    ''' </summary>
    Private bData As Boolean = False

    Private Sub pbOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbOk.Click
        bData = True
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        bData = False
        Me.Close()
    End Sub

    Private tCulture As CULTURE
    ''' <summary>
    ''' Shadows hides Form.ShowDialog only for calls through a SearchCulture reference; through a
    ''' Form reference, the base method runs and returns a DialogResult. This call blocks until the
    ''' form closes.
    ''' </summary>
    Public Shadows Function ShowDialog() As CULTURE

        Call MyBase.ShowDialog()

        If bData Then
            ' On OK, the names and the ID are read from the detail text boxes, so they reflect the
            ' last successful match, while sIdGroup and bRightToLeft come from the private fields.
            tCulture.sNativeName = dfCName.Text
            tCulture.sDisplayName = dfCDisplayName.Text
            tCulture.sId = dfCCultureID.Text
            tCulture.sIdGroup = sCultureIDGroup
            tCulture.bRightToLeft = bRightToLeft
        Else
            ' Cancel gives empty strings rather than Nothing, so Equals compares this result field
            ' by field instead of rejecting it at once.
            tCulture.sNativeName = ""
            tCulture.sDisplayName = ""
            tCulture.sId = ""
            tCulture.sIdGroup = ""
            tCulture.bRightToLeft = False
        End If
        ' CULTURE is a structure, so the caller gets a copy, and later calls that reuse tCulture
        ' do not change an earlier result.
        ShowDialog = tCulture
    End Function

End Class
