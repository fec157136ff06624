Imports System.IO

''' <summary>
''' Handles INI text made of "[group]" header lines followed by "name=value" lines; lines before the
''' first header belong to no group.
''' </summary>
Public Class IniFile

    Private sFileNameStore As String

    Public Sub New()

        ' Default Ini-file
        Me.sFileNameStore = Path.Combine(Directorys.GetBaseDirectory(), Application.ProductName & ".ini")
    End Sub

    'Kontruktor sFileName
    Public Sub New(ByVal sFileName As String)
        Me.sFileNameStore = sFileName
    End Sub

    'Write a Line
    ''' <summary>
    ''' Writing values into an initialisation file
    ''' </summary>
    ''' <param name="sName">Name of the value to write</param>
    ''' <param name="sText">Text of the value to write</param>
    ''' <param name="sGroup">In which key group shall the value written? Default = no key, at the start of the file</param>
    ''' <returns>Boolean value</returns>
    ''' <remarks>If the file did not exists the routine will create it</remarks>
    Public Function WriteIniFile(ByVal sName As String, ByVal sText As String, Optional ByVal sGroup As String = "") As Boolean
        Dim saAufgespalten() As String
        Dim sNeuerString As String = ""
        Dim sEinzeiler As String = ""
        Dim sFileData As String

        ' Group-Behandlung
        If Not String.IsNullOrWhiteSpace(sGroup) Then
            ' Brackets are added so the group is matched as header text.
            sGroup = "[" & sGroup & "]"
        End If

        Using freadwrite As New ReadWrite()
            ' Read the whole file
            sFileData = freadwrite.ReadFileToString(Me.sFileNameStore)

            ' Split the file into its sections / groups
            saAufgespalten = sFileData.Split(New Char() {"["c})

            ' Add the [ again to each section that contains a ]
            For I As Integer = 0 To saAufgespalten.Length - 1
                If saAufgespalten(I).Contains("]") Then
                    saAufgespalten(I) = "[" & saAufgespalten(I)
                End If
            Next

            ' Write without any group
            If String.IsNullOrWhiteSpace(sGroup) = True Then
                ' True only when the text before the first "[" contains a "]", because only then
                ' was a "[" put back on piece 0.
                If saAufgespalten(0).Contains("[") Then
                    sNeuerString = sName & "=" & sText & Environment.NewLine
                End If
            Else
                ' The group not exists
                For I As Integer = 0 To saAufgespalten.Length - 1
                    ' Matches the group anywhere inside a piece, not only at its start.
                    If saAufgespalten(I).Contains(sGroup) Then
                        ' Abort, we don't need to add a value (nor the group set by earlier pieces)
                        sEinzeiler = ""
                        Exit For
                    Else
                        ' The header starts with a line break only when the file already has
                        ' content, so it begins on its own line.
                        If String.IsNullOrWhiteSpace(sFileData) = True Then
                            sEinzeiler = sGroup & Environment.NewLine & sName & "=" & sText
                        Else
                            sEinzeiler = Environment.NewLine & sGroup & Environment.NewLine & sName & "=" & sText
                        End If
                    End If
                Next
            End If

            ' Create a new "file" from splited "file" (sections)
            sFileData = ""

            For I As Integer = 0 To saAufgespalten.Length - 1
                sFileData &= saAufgespalten(I)
            Next

            ' Add the value to write at the front or back of the file
            sFileData = sNeuerString & sFileData & sEinzeiler

            ' Write all new to the file
            freadwrite.WriteStringToFile(Me.sFileNameStore, sFileData)

            If String.IsNullOrWhiteSpace(sGroup) = False Then

                ' Key used: Öffnen und Überprüfen, ob schon eintrag besteht.

                'Überprüfen, Schlüssel(Gruppe) existiert schon
                If sFileData.IndexOf(sGroup) > -1 Then

                    'Prüfen, ob Wert existiert
                    If sFileData.IndexOf(sName) < 0 Then
                        'Es war nur der Schlüssel in der Datei, und der zufüjgende Wert noch nicht!
                        Dim nStartPos As Integer = sFileData.IndexOf(sGroup)
                        Dim sNewFile As String
                        ' Puts the value right after the header. For example, "[g]" & NewLine &
                        ' "b=2" with name a becomes "[g]" & NewLine & "a=1" & NewLine & "b=2".
                        sNewFile = sFileData.Substring(0, nStartPos + sGroup.Length) & Environment.NewLine & sName & "=" & sText
                        Try
                            sNewFile = sNewFile & sFileData.Substring(nStartPos + sGroup.Length, sFileData.Length - (nStartPos + sGroup.Length))
                        Catch exNullReferenceException As NullReferenceException

                        Catch exArgumentOutOfRangeException As ArgumentOutOfRangeException

                        End Try
                        freadwrite.WriteStringToFile(Me.sFileNameStore, sNewFile)


                    Else
                        'Key und Wert existieren schon.
                        Dim nStartPos As Integer = sFileData.IndexOf(sGroup)
                        Dim sNewFile As String
                        sNewFile = sFileData.Substring(0, nStartPos + sGroup.Length) & Environment.NewLine & sName & "=" & sText
                        ' The name may stand in another line or group. The value goes right after
                        ' the header, before any old line, unless the group was just appended with it.
                        If sEinzeiler = "" Then freadwrite.WriteStringToFile(Me.sFileNameStore, sNewFile & sFileData.Substring(nStartPos + sGroup.Length))

                    End If
                Else
                    'Key nicht vorhanden...

                    If Not String.IsNullOrWhiteSpace(sFileData) Then
                        ' A line break is added before the header only when the file is not empty,
                        ' so the header starts a new line.
                        freadwrite.AppendStringToFile(Me.sFileNameStore, Environment.NewLine & sGroup & Environment.NewLine & sName & "=" & sText)
                    Else
                        freadwrite.WriteStringToFile(Me.sFileNameStore, sGroup & Environment.NewLine & sName & "=" & sText)
                    End If

                End If
            Else

                If Not sFileData.Contains(sName) Then
                    ' überprüfen, ob schon wert existiert, Wenn ja einfügen, sonst nur anhängen...
                    ' Kein Key vorhanden
                    If Not String.IsNullOrWhiteSpace(sFileData) Then
                        ' Values without a group must come before the first header, because
                        ' ReadIniFile stops an ungrouped search at a header line.
                        freadwrite.WriteStringToFile(Me.sFileNameStore, sName & "=" & sText & Environment.NewLine & sFileData)
                    Else
                        freadwrite.WriteStringToFile(Me.sFileNameStore, sName & "=" & sText)
                    End If
                Else
                    Dim nStartPos As Integer = sFileData.IndexOf(sName)
                    Dim sNewFile As String
                    sNewFile = sFileData.Substring(0, nStartPos + sName.Length) & Environment.NewLine & sName & "=" & sText
                    ' The name may stand in another line or group. The value goes first, before any
                    ' old line, unless it was just put there above.
                    If sNeuerString = "" Then freadwrite.WriteStringToFile(Me.sFileNameStore, sName & "=" & sText & Environment.NewLine & sFileData)
                End If


            End If
        End Using
        ' The results of the file writes are not checked; the function returns True whenever no
        ' exception escapes.
        Return True
    End Function

    'Read one line in IniFile
    ''' <summary>
    ''' Reading one value in IniFile
    ''' </summary>
    ''' <param name="sName">Name of the value to read</param>
    ''' <param name="sGroup">Group in which the value is saved</param>
    ''' <returns>Value, null if error</returns>
    ''' <remarks>If the file or value is not exists, a null value will be returned, an empty string is possible if no value is set.
    ''' Return "" if NOT (value exists with no [un]equals sign AND value exists with equals sign)</remarks>
    Public Function ReadIniFile(ByVal sName As String, Optional ByVal sGroup As String = "") As String
        Dim sLine As String
        Dim saAufgesplit As String()
        ' 0 means outside the requested group, 1 means inside it.
        Dim nGroupFound As Integer

        If Not String.IsNullOrWhiteSpace(sGroup) Then
            sGroup = "[" & sGroup & "]"
        End If

        Using freadwrite As New ReadWriteLine()
            If Files.ExistFile(Me.sFileNameStore) = True Then
                freadwrite.OpenFile(Me.sFileNameStore, ReadWriteLine.eFileType.Read)
                nGroupFound = 0
                Do
                    sLine = freadwrite.ReadLine()
                    If Not sLine Is Nothing Then
                        saAufgesplit = sLine.Split(New Char() {"="c})
                        ' Once inside the group, the next header ends the search. A name missing
                        ' from its group therefore gives "" rather than Nothing.
                        If nGroupFound = 1 AndAlso saAufgesplit(0).Trim.StartsWith("[", StringComparison.Ordinal) Then
                            ' Abort second key
                            nGroupFound = 0
                            freadwrite.CloseFile()
                            Return ""
                        End If
                        ' Group-Behandlung
                        If Not String.IsNullOrWhiteSpace(sGroup) Then
                            ' key exists
                            If saAufgesplit(0).Trim().ToLower = sGroup.ToLower Then
                                ' found group
                                nGroupFound = 1
                            End If
                        Else
                            ' Without a group every line is in scope from the second line on, so
                            ' the first header after line one ends the search.
                            nGroupFound = 1
                        End If
                        'Wert gefunden
                        If saAufgesplit(0).Trim().ToLower = sName.ToLower And nGroupFound = 1 Then
                            ' name found
                            If saAufgesplit.Length - 1 = 1 Then
                                ' value is set, return it
                                freadwrite.CloseFile()
                                ' The value is returned as it stands in the file, without
                                ' trimming. "key = v" matches the name "key" and returns " v".
                                Return saAufgesplit(1)
                            ElseIf (saAufgesplit.Length - 1 = 2) AndAlso saAufgesplit(2).Length = 0 Then
                                freadwrite.CloseFile()
                                ' name is only use, return with equals
                                Return saAufgesplit(1) & "="
                            Else
                                freadwrite.CloseFile()
                                ' A line with no "=", or with more "=" such as "k=a=b", returns
                                ' "".
                                Return ""
                            End If
                        End If
                    End If
                Loop Until sLine Is Nothing
                ' Reaching the end of the file without a match returns "". Only a missing file
                ' gives Nothing.
                Return ""
            Else
                freadwrite.CloseFile()
                Return Nothing
            End If
        End Using
    End Function

End Class
