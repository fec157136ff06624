Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Result of bgwGenerally: the general data of the computer and the program, filled on the worker
    ''' thread and shown by bgwGenerally_RunWorkerCompleted.
    ''' </summary>
    Private Structure tGenerally
        Public sAdmin As String
        Public sApplicationName As String
        Public sApplicationPath As String
        Public sBrowser As String
        Public sEMail As String
        Public sFramework As String
        Public sInstaller As String
        Public sLanguage As String
        Public sModus As String
        Public sOO As String
        Public sOperationSystem As String
        Public sOperationSystemInstallationDate As String
        Public sPCName As String
        Public sPCUser As String
        Public sPdf As String
        Public sProgramm As String
        Public sProgrammDate As String
        Public sWord As String
        Public sWordNew As String
        Public sZip As String
        Public lstJava As List(Of String)
        Public lstMono As List(Of String)
        Public lstNet As List(Of String)
    End Structure

End Class
