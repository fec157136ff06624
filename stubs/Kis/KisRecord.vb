' Stand-in for the KIS (hospital information system) plug-ins winalldatexport.dll / winalldatimport.dll:
' the record of patient and case data that the program hands over or takes in, and its XML file form.
Imports System.IO
Imports System.Xml.Linq

Public Class KisRecord
    Public ipatid As Integer
    Public adminid As String = ""
    Public fallid As Integer
    Public kiscaseid As String = ""
    Public patname As String = ""
    Public patfirstname As String = ""
    Public birthname As String = ""
    Public birthdate As String = ""
    Public sex As String = ""
    Public street As String = ""
    Public zipcode As String = ""
    Public city As String = ""
    Public country As String = ""
    Public phone_work As String = ""
    Public phone_athome As String = ""
    Public datecurrent As String = ""
    Public dateconsultation As String = ""
    Public documentname As String = ""
    Public documentpath As String = ""
    Public documentfullpath As String = ""
    Public documentformat As String = ""
    Public documenttype As String = ""

    ''' <summary>The exchange folder beside the plug-in: KIS\Export or KIS\Import.</summary>
    Public Shared Function Folder(ByVal sName As String) As String
        Dim sFolder As String = Path.Combine(Path.GetDirectoryName(GetType(KisRecord).Assembly.Location), "KIS", sName)
        Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

    Public Sub Save(ByVal sFile As String)
        Dim oRecord As New XElement("KisRecord")
        For Each oField In GetType(KisRecord).GetFields()
            oRecord.Add(New XElement(oField.Name, Convert.ToString(oField.GetValue(Me))))
        Next
        oRecord.Save(sFile)
    End Sub

    Public Shared Function Load(ByVal sFile As String) As KisRecord
        Dim oRecord As New KisRecord
        Dim oXml As XElement = XElement.Load(sFile)
        For Each oField In GetType(KisRecord).GetFields()
            Dim oValue As XElement = oXml.Element(oField.Name)
            If oValue Is Nothing Then Continue For
            If oField.FieldType Is GetType(Integer) Then
                Dim nValue As Integer
                Integer.TryParse(oValue.Value, nValue)
                oField.SetValue(oRecord, nValue)
            Else
                oField.SetValue(oRecord, oValue.Value)
            End If
        Next
        Return oRecord
    End Function
End Class
