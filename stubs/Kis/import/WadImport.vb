' Stand-in for the hospital-side KIS plug-in winalldatimport.dll: class WadImport with Import, as
' WadKisImport.Import calls it. Import reads the patient and case records (*.xml) that the KIS left
' in the folder KIS\Import beside the plug-in and moves each read file to KIS\Import\done.
Imports System.IO

Public Class WadImport
    Public Function Import() As List(Of KisRecord)
        Dim lstRecords As New List(Of KisRecord)
        Dim sFolder As String = KisRecord.Folder("Import")
        Dim sDone As String = Path.Combine(sFolder, "done")
        For Each sFile As String In Directory.GetFiles(sFolder, "*.xml").OrderBy(Function(s) s)
            lstRecords.Add(KisRecord.Load(sFile))
            Directory.CreateDirectory(sDone)
            File.Copy(sFile, Path.Combine(sDone, Path.GetFileName(sFile)), True)
            File.Delete(sFile)
        Next
        Return lstRecords
    End Function
End Class
