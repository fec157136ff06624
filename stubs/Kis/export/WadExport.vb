' Stand-in for the hospital-side KIS plug-in winalldatexport.dll: class WadExport with Data and Send,
' as KisExport.Send calls them. Send copies the document into the folder KIS\Export beside the
' plug-in and writes the patient and case data next to it as <document>.xml.
Imports System.IO

Public Class WadExport
    Public ReadOnly Property Data As KisRecord
        Get
            Return New KisRecord()
        End Get
    End Property

    Public Sub Send(ByVal oData As KisRecord)
        Dim sFolder As String = KisRecord.Folder("Export")
        Dim sName As String = If(String.IsNullOrEmpty(oData.documentname), "document", oData.documentname)
        If Not String.IsNullOrEmpty(oData.documentfullpath) AndAlso File.Exists(oData.documentfullpath) Then
            File.Copy(oData.documentfullpath, Path.Combine(sFolder, sName), True)
        End If
        oData.Save(Path.Combine(sFolder, sName & ".xml"))
    End Sub
End Class
