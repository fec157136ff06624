' Hands one patient document record to an export plug-in loaded at run time from
' winalldatexport.dll in the base directory, and does nothing when that file is absent. Send fills
' the plug-in's own Data object through late binding. It tries the ExportData2 record first and,
' if that attempt throws, tries again with the ExportData record. Any failure outside that retry,
' including one in the retry itself, is written to the product log file and is not raised to the
' caller.
Option Explicit On

Imports System.IO
Imports System.Reflection
Imports cynedex.Core


Public Class KisExport

    ''' <summary>
    ''' Record used by the fallback attempt in Send; it has the same fields as ExportData2 except
    ''' fallid and kiscaseid.
    ''' </summary>
    Public Structure ExportData
        Dim ipatid As Integer
        Dim adminid As String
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
        Dim documentname As String
        Dim documentpath As String
        Dim documentfullpath As String
        Dim documentformat As String
        Dim documenttype As String
    End Structure

    ''' <summary>
    ''' Record tried first by Send. fallid and kiscaseid are the only fields ExportData lacks, so a
    ''' plug-in whose Data object has no such members makes the first attempt throw.
    ''' </summary>
    Public Structure ExportData2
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
        Dim documentname As String
        Dim documentpath As String
        Dim documentfullpath As String
        Dim documentformat As String
        Dim documenttype As String
    End Structure

    Public Shared Function Send(ByVal tExportData As KisExport.ExportData, ByVal tExportData2 As KisExport.ExportData2) As Boolean
        Try
            Dim sExportDLLPath As String = Path.Combine(Directorys.GetBaseDirectory(), "winalldatexport.dll")
            If Files.ExistFile(sExportDLLPath) = True Then
                Dim oDLLAssembly As System.Reflection.Assembly = Nothing
                ' Reuses the plug-in if this AppDomain already holds it. Paths are compared
                ' lower-cased, so C:\App\WinAllDatExport.dll matches c:\app\winalldatexport.dll.
                For Each _assembly As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies
                    If _assembly.Location.ToLower = sExportDLLPath.ToLower Then
                        oDLLAssembly = _assembly
                        Exit For
                    End If
                Next
                If oDLLAssembly Is Nothing Then
                    oDLLAssembly = System.Reflection.Assembly.LoadFrom(sExportDLLPath)
                End If
                ' The type name has no namespace, so the plug-in must declare WadExport at root
                ' level. If the type is not found, oExport is Nothing and the first member access
                ' throws. Members of oExport are resolved only at run time.
                Dim oExport As Object = oDLLAssembly.CreateInstance("WadExport")
                Try
                    ' Every member access on oExport and oData is late bound, so a missing member
                    ' only shows up as an exception at run time. Such an exception here or below
                    ' sends control to the fallback block.
                    Dim oData = oExport.Data
                    oData.ipatid = tExportData2.ipatid
                    oData.adminid = tExportData2.adminid
                    oData.fallid = tExportData2.fallid
                    oData.kiscaseid = tExportData2.kiscaseid
                    oData.patname = tExportData2.patname
                    oData.patfirstname = tExportData2.patfirstname
                    oData.birthname = tExportData2.birthname
                    oData.birthdate = tExportData2.birthdate
                    oData.sex = tExportData2.sex
                    oData.street = tExportData2.street
                    oData.zipcode = tExportData2.zipcode
                    oData.city = tExportData2.city
                    oData.country = tExportData2.country
                    oData.phone_work = tExportData2.phone_work
                    oData.phone_athome = tExportData2.phone_athome
                    oData.datecurrent = tExportData2.datecurrent
                    oData.dateconsultation = tExportData2.dateconsultation
                    ' documentname is treated as a full path: the plug-in gets its file name, the
                    ' unchanged value and its directory. For example, C:\Docs\a.pdf yields a.pdf,
                    ' C:\Docs\a.pdf and C:\Docs.
                    oData.documentname = Files.GetFileNameWithExtension(tExportData2.documentname)
                    oData.documentfullpath = tExportData2.documentname
                    oData.documentpath = Files.GetFileDirectory(tExportData2.documentname)
                    oData.documentformat = tExportData2.documentformat
                    oData.documenttype = tExportData2.documenttype
                    ' Reached only after every assignment above succeeded; if Send itself throws,
                    ' the whole record is sent again from the fallback block.
                    oExport.Send(oData)
                Catch ex As Exception
                    ' Second attempt without fallid and kiscaseid. It fetches Data afresh and has
                    ' no guard of its own, so an exception here goes to the outer handler and is
                    ' logged.
                    Dim oData = oExport.Data
                    oData.ipatid = tExportData.ipatid
                    oData.adminid = tExportData.adminid
                    oData.patname = tExportData.patname
                    oData.patfirstname = tExportData.patfirstname
                    oData.birthname = tExportData.birthname
                    oData.birthdate = tExportData.birthdate
                    oData.sex = tExportData.sex
                    oData.street = tExportData.street
                    oData.zipcode = tExportData.zipcode
                    oData.city = tExportData.city
                    oData.country = tExportData.country
                    oData.phone_work = tExportData.phone_work
                    oData.phone_athome = tExportData.phone_athome
                    oData.datecurrent = tExportData.datecurrent
                    oData.dateconsultation = tExportData.dateconsultation
                    oData.documentname = Files.GetFileNameWithExtension(tExportData.documentname)
                    oData.documentfullpath = tExportData.documentname
                    oData.documentpath = Files.GetFileDirectory(tExportData.documentname)
                    oData.documentformat = tExportData.documentformat
                    oData.documenttype = tExportData.documenttype
                    oExport.Send(oData)
                End Try
            End If
        Catch ex As Exception
            ' Only the message text is logged, to <ProductName>.log in the base directory. If that
            ' path cannot be built, the bare file name is used, which resolves against the current
            ' directory.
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
        ' Reached on every path, so the result is False both after a completed Send and after a
        ' logged failure.
        Return False
    End Function
End Class
