' Stand-in for part of the SevenZipSharp library (not served): runs Debian's 7z program
' (p7zip-full) for the archive work of SevenZipExtractor and SevenZipCompressor.
Imports System.Diagnostics
Imports System.Text

Friend NotInheritable Class SevenZipProgram

    Private Sub New()
    End Sub

    Private Shared Function Quote(ByVal sArgument As String) As String
        Return """" & sArgument.Replace("\", "\\").Replace("""", "\""") & """"
    End Function

    ''' <summary>
    ''' Runs 7z with the arguments. The password switch is given unless sPassword is Nothing
    ''' (an empty one lets 7z read archives without asking on the console; for writing it is left
    ''' out, as there it would make 7z ask). Standard output goes into oOutput when given, else it is returned as text.
    ''' Throws SevenZipException when 7z ends with an error.
    ''' </summary>
    Friend Shared Function Run(ByVal asArguments As IEnumerable(Of String), ByVal sPassword As String, Optional ByVal oOutput As Stream = Nothing, Optional ByVal sWorkingDirectory As String = Nothing) As String
        Dim oStart As New ProcessStartInfo("7z")
        Dim sbArguments As New StringBuilder
        For Each sArgument As String In asArguments
            sbArguments.Append(Quote(sArgument)).Append(" ")
        Next
        If sPassword IsNot Nothing Then sbArguments.Append(Quote("-p" & sPassword))
        oStart.Arguments = sbArguments.ToString
        oStart.UseShellExecute = False
        oStart.CreateNoWindow = True
        oStart.RedirectStandardInput = True
        oStart.RedirectStandardOutput = True
        oStart.RedirectStandardError = True
        If Not String.IsNullOrEmpty(sWorkingDirectory) Then oStart.WorkingDirectory = sWorkingDirectory
        If oOutput Is Nothing Then oStart.StandardOutputEncoding = Encoding.UTF8

        Using oProcess As Process = Process.Start(oStart)
            oProcess.StandardInput.Close()
            Dim oError As Threading.Tasks.Task(Of String) = oProcess.StandardError.ReadToEndAsync()
            Dim sOutput As String = ""
            If oOutput Is Nothing Then
                sOutput = oProcess.StandardOutput.ReadToEnd()
            Else
                oProcess.StandardOutput.BaseStream.CopyTo(oOutput)
            End If
            oProcess.WaitForExit()
            If oProcess.ExitCode <> 0 Then
                Throw New SevenZipException("7z: " & oError.Result.Trim)
            End If
            Return sOutput
        End Using
    End Function

End Class

''' <summary>
''' Error of the 7z program (exit code other than 0).
''' </summary>
Public Class SevenZipException
    Inherits Exception

    Public Sub New(ByVal sMessage As String)
        MyBase.New(sMessage)
    End Sub
End Class
