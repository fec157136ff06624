' Reads patient and case records from an import plug-in loaded at run time from
' winalldatimport.dll in the base directory, and copies them into ImportedData. Import clears the
' list and asks the plug-in's root-level WadImport type for its items through reflection. It then
' copies each item's public fields into an ImportData value. The returned collection must expose
' Count and a default indexer, and each item must carry the listed names as fields, not
' properties. Errors are logged to the product log file and reported as False.
Option Explicit On

Imports System.IO
Imports System.Reflection
Imports cynedex.Core

Public Class WadKisImport

    ''' <summary>
    ''' Local copy of one plug-in item; it holds patient and case data only, with no document
    ''' fields.
    ''' </summary>
    Structure ImportData
        Dim ipatid As Integer
        Dim adminid As String
        Dim fallid As Integer
        Dim kiscaseid As String
        Dim patname As String
        Dim patfirstname As String
        Dim birthname As String
        Dim birthdate As String
        Dim sex As String
        Dim street As String
        Dim zipcode As String
        Dim city As String
        Dim country As String
        Dim phone_work As String
        Dim phone_athome As String
        Dim datecurrent As String
        Dim dateconsultation As String
    End Structure

    ''' <summary>The patient and case records read by the last Import.</summary>
    Public ReadOnly Property ImportedData As New List(Of ImportData)

    Dim tConnection As DB_Connection
    Dim oOptions As Dictionary(Of String, Object)

    Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        Me.tConnection = tConnection
        Me.oOptions = oOptions
    End Sub

    ''' <summary>
    ''' Reads the case list from winalldatimport.dll in the base directory and does nothing when the
    ''' file is absent. True when records were read (ImportedData); False otherwise.
    ''' </summary>
    Public Function Import() As Boolean
        ' Cleared first, so records from an earlier call never survive. A failure midway still
        ' leaves the items copied before it.
        ImportedData.Clear()
        Try
            Dim sExportDLLPath As String = Path.Combine(Directorys.GetBaseDirectory(), "winalldatimport.dll")
            If Files.ExistFile(sExportDLLPath) = True Then
                Dim oDLLAssembly As System.Reflection.Assembly = Nothing
                For Each _assembly As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies
                    ' Same case-insensitive location match as the export: a copy already loaded is
                    ' reused before anything is loaded from disk.
                    If _assembly.Location.ToLower = sExportDLLPath.ToLower Then
                        oDLLAssembly = _assembly
                        Exit For
                    End If
                Next
                If oDLLAssembly Is Nothing Then
                    oDLLAssembly = System.Reflection.Assembly.LoadFrom(sExportDLLPath)
                End If
                ' Without a root-level WadImport type, CreateInstance yields Nothing and the
                ' GetType call on the next line throws, which ends in the log handler.
                Dim oImporter As Object = oDLLAssembly.CreateInstance("WadImport")
                Dim oImportItems As Object = oImporter.GetType().InvokeMember("Import", BindingFlags.InvokeMethod, Nothing, oImporter, Nothing)
                ' Count is read once. With zero items the loop body never runs, and the method
                ' returns False below.
                For i As Integer = 0 To CInt(oImportItems.GetType().InvokeMember("Count", BindingFlags.GetProperty, Nothing, oImportItems, Nothing)) - 1
                    ' An empty member name with GetProperty invokes the type's default member, the
                    ' indexer, with i as its argument.
                    Dim oDataItem As Object = oImportItems.GetType().InvokeMember("", BindingFlags.GetProperty, Nothing, oImportItems, New Object() {i})
                    ' Declared without New inside the loop, so the variable keeps the previous
                    ' pass's values until reassigned. Every field is overwritten below, so nothing
                    ' carries over.
                    Dim ovData As ImportData
                    ' Read with GetField, so the item type must declare these as public fields.
                    ' CInt turns a value such as "12" into 12 and throws on non-numeric text.
                    ovData.ipatid = CInt(oDataItem.GetType().InvokeMember("ipatid", BindingFlags.GetField, Nothing, oDataItem, Nothing))
                    ovData.fallid = CInt(oDataItem.GetType().InvokeMember("fallid", BindingFlags.GetField, Nothing, oDataItem, Nothing))
                    ' ToString on a field holding Nothing throws and aborts the loop. The items
                    ' added before it stay in ImportedData, but the method returns False.
                    ovData.adminid = oDataItem.GetType().InvokeMember("adminid", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.kiscaseid = oDataItem.GetType().InvokeMember("kiscaseid", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.patname = oDataItem.GetType().InvokeMember("patname", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.patfirstname = oDataItem.GetType().InvokeMember("patfirstname", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.birthname = oDataItem.GetType().InvokeMember("birthname", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.birthdate = oDataItem.GetType().InvokeMember("birthdate", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.sex = oDataItem.GetType().InvokeMember("sex", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.street = oDataItem.GetType().InvokeMember("street", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.zipcode = oDataItem.GetType().InvokeMember("zipcode", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.city = oDataItem.GetType().InvokeMember("city", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.country = oDataItem.GetType().InvokeMember("country", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.phone_work = oDataItem.GetType().InvokeMember("phone_work", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.phone_athome = oDataItem.GetType().InvokeMember("phone_athome", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.datecurrent = oDataItem.GetType().InvokeMember("datecurrent", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ovData.dateconsultation = oDataItem.GetType().InvokeMember("dateconsultation", BindingFlags.GetField, Nothing, oDataItem, Nothing).ToString()
                    ' Adds a copy of the structure, so later changes to ovData do not reach the
                    ' list.
                    ImportedData.Add(ovData)
                Next
                ' True only when at least one record was read; a missing dll skips this and falls
                ' through to False.
                Return ImportedData.Count > 0
            End If
        Catch ex As Exception
            Dim sLogFile As String
            Try
                sLogFile = Path.Combine(Directorys.GetBaseDirectory(), Application.ProductName & ".log")
            Catch exa As Exception
                sLogFile = Application.ProductName & ".log"
            End Try
            Using oLog As New Log(sLogFile, 1, True)
                oLog.WriteLog(ex.Message, 1)
            End Using
        End Try
        Return False
    End Function
End Class
