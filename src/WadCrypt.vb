' Keeps user names and password hashes in an XML table with the columns Name, Value and CName.
' Name holds GetHash of the trimmed lower-case user name, Value holds GetHash of the password
' followed by that name, and CName holds the plain lower-case name. Each method that touches the
' file first builds the same three-column "Option" schema on a new Database, then calls
' ReadXMLData and copies the columns into parallel arrays with GetDataColumn. Changes are written
' back as a rebuilt table through a second Database. A blank path falls back to the default file
' in the base directory, and a write to any other path is repeated to that default file so both
' copies match.
Imports windat.Control1
Imports System.Text

''' <summary>
''' Klasse zum verschlüsseln und entschlüsseln.
''' </summary>
Friend NotInheritable Class WadCrypt

  ''' <summary>
  ''' The private constructor prevents instances, so every member is called through the class.
  ''' </summary>
  Private Sub New()
  End Sub

  ''' <summary>
  ''' Prüfen ob der Bediener ein Admin ist. Die User ALDATRA und Norvivex werden als Admin akzeptiert.
  ''' </summary>
  Public Shared Function IsUserAdmin(ByVal sUser As String) As Integer
    ' Trimming and lower-casing make the check case-insensitive, so " Chef " gives 1. A Nothing
    ' user name fails here before any case is tested.
    Select Case sUser.Trim().ToLower()
      Case "aldatra", "norvivex"
        ' Super User 
        Return 0
      Case "chef" ' Chef
        Return 1
      Case Else
        Return 2
    End Select
  End Function
  ''' <summary>
  ''' Erzeugt ein Feld mit allen Benutzern.
  ''' </summary>
  Public Shared Function GetUserList(ByVal sPasswordFile As String, ByVal bNorvivex As Boolean) As String()
    ' Slots 0 and 1 always hold the two built-in names, so the result has at least two entries
    ' even when no password file exists.
    Dim sCol As String() = New String(1) {}
    If bNorvivex Then
      ' bNorvivex chooses which default user name takes slot 0.
      sCol(0) = "ALLERGY"
    Else
      sCol(0) = "ALLERGIE"
    End If
    sCol(1) = "CHEF"
    ' Unlike the other methods, this one also falls back to the default file when a non-blank path
    ' names a file that does not exist.
    If (String.IsNullOrWhiteSpace(sPasswordFile) OrElse (Not Files.ExistFile(sPasswordFile))) Then
      sPasswordFile = IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")
    End If
    If (Files.ExistFile(sPasswordFile)) Then
      Using db As New Database
        Dim sColumn() As String = Nothing
        'Tabellenschema erstellen
        Using dt As DataTable = db.GetDataSet().Tables.Add("Option")
          db.DataTableName = "Option"
          dt.Columns.Add("Name", GetType(String))
          dt.Columns.Add("Value", GetType(String))
          dt.Columns.Add("CName", GetType(String))

        End Using
        If (db.ReadXMLData(sPasswordFile)) Then
          ' Column 2 is CName. AddUser stores that column in lower case, and the skip list below
          ' matches only those exact lower-case spellings.
          db.GetDataColumn(sColumn, 2)
          Dim z As Integer = 2
          For x As Integer = 0 To sColumn.Length - 1
            Select Case sColumn(x)
              ' Built-in names are skipped so they are not listed twice next to the two defaults.
              Case "allergie", "aldatra", "allergy", "chef"
              Case Else
                ' The array grows by one slot for each extra user, and z tracks the next free
                ' index after the defaults. For example, a single row "user1" gives a length of 3
                ' and puts "USER1" at index 2.
                ReDim Preserve sCol(sCol.Length)
                sCol(z) = sColumn(x).ToUpper()
                z = z + 1
            End Select

          Next
        End If
      End Using
    End If
    Return sCol
  End Function

  Private Shared Function GetHash(ByVal sText As String) As String
    Dim aEncoder As New UTF8Encoding
    Dim byteSourceText As Byte() = aEncoder.GetBytes(sText)

    ' Runs Crypt.GetSHA512Hash 1001 times, because the loop runs from 0 to 1000 inclusive. The
    ' last bytes then go through Crypt.GetSHA512HashHex, and that result is the string stored in
    ' and compared against the file.
    For i As Integer = 0 To 1000
      byteSourceText = Crypt.GetSHA512Hash(byteSourceText)
    Next
    Return Crypt.GetSHA512HashHex(byteSourceText)
  End Function
  ''' <summary>
  ''' Prüft den Login
  ''' </summary>
  ''' <returns> 1 Alles ist OK   
  ''' -2 User ist nicht in der Datenbank
  ''' -3 Passwort ist falsch
  ''' -99 allg Fehler
  ''' </returns>
  Public Shared Function Login(ByVal sPasswordFile As String, ByVal sUser As String, ByVal sPassword As String, ByRef sError As String) As Integer
    Dim iBack As Int32 = -99
    If sUser.ToLower.Trim() = "aldatra" Then
      Dim mgr As New System.Resources.ResourceManager("cynedex.Text", System.Reflection.Assembly.GetExecutingAssembly)
      ' The password is hashed together with the trimmed lower-case user name, so the same
      ' password gives different hashes for different users.
      Dim sHash As String = GetHash(sPassword & sUser.ToLower.Trim())
      ' The aldatra hash comes from a resource and not from the file. On a mismatch, or
      ' without that resource, the file is still searched, so -3 survives only when the file
      ' has no rows.
      Dim sUserP As String = CStr(mgr.GetObject("SUserP"))
      If sUserP IsNot Nothing AndAlso sHash = Crypt.DecompressString(Crypt.Base64DecodeBinary(sUserP), False) Then
        Return 1
      Else
        iBack = -3
      End If
    End If

    ' A non-blank path to a missing file is not replaced here, so that case returns -99.
    If (String.IsNullOrWhiteSpace(sPasswordFile)) Then
      sPasswordFile = IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")
    End If
    If (Files.ExistFile(sPasswordFile)) Then
      Using db As New Database
        Dim sUserC As String() = Nothing
        Dim sPasswordC As String() = Nothing
        Dim sColumnX As String() = Nothing
        'Tabellenschema erstellen
        Using dt As DataTable = db.GetDataSet().Tables.Add("Option")
          db.DataTableName = "Option"
          dt.Columns.Add("Name", GetType(String))
          dt.Columns.Add("Value", GetType(String))
          dt.Columns.Add("CName", GetType(String))
          If (db.ReadXMLData(sPasswordFile, sError)) Then
            db.GetDataColumn(sUserC, 0)
            db.GetDataColumn(sPasswordC, 1)
            db.GetDataColumn(sColumnX, 2)
            ' Rows are scanned in file order and the first Name match decides the result. Any
            ' non-matching row sets -2, so a file with rows and no match returns -2, even after a
            ' failed check above.
            For z As Integer = 0 To sUserC.Length - 1
              ' Matching on the hash of the trimmed lower-case name makes user names
              ' case-insensitive, while the password is compared exactly.
              If (sUserC(z) = GetHash(sUser.ToLower.Trim())) Then
                If (sPasswordC(z) = GetHash(sPassword & sUser.ToLower.Trim())) Then
                  Return 1
                Else
                  Return -3
                End If
              Else
                iBack = -2
              End If
            Next
            Return iBack
          End If
        End Using

      End Using
    End If
    ' This is reached when the file is missing or ReadXMLData fails, and sError then carries
    ' whatever ReadXMLData reported.
    Return -99
  End Function
  ''' <summary>
  ''' Ändert das Passwort.
  ''' </summary>
  Public Shared Function ChangePassword(ByVal sPasswordFile As String, ByVal sUser As String, ByVal sPassword As String) As Integer
    If (String.IsNullOrWhiteSpace(sPasswordFile)) Then
      sPasswordFile = IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")
    End If
    If (Files.ExistFile(sPasswordFile)) Then
      Dim sUserC As String() = Nothing
      Dim sPasswordC As String() = Nothing
      Dim sColumnX As String() = Nothing
      Using db As New Database
        'Tabellenschema erstellen
        Using dt As DataTable = db.GetDataSet().Tables.Add("Option")
          db.DataTableName = "Option"
          dt.Columns.Add("Name", GetType(String))
          dt.Columns.Add("Value", GetType(String))
          dt.Columns.Add("CName", GetType(String))
          If (db.ReadXMLData(sPasswordFile)) Then
            db.GetDataColumn(sUserC, 0)
            db.GetDataColumn(sPasswordC, 1)
            db.GetDataColumn(sColumnX, 2)
            ' Only the first row whose Name hash matches gets the new password, and every other
            ' row is copied back unchanged.
            For z As Integer = 0 To sUserC.Length - 1
              If (sUserC(z) = GetHash(sUser.ToLower.Trim())) Then
                sPasswordC(z) = GetHash(sPassword & sUser.ToLower.Trim())
                ' The whole table is rewritten from the three arrays rather than edited in place,
                ' so row order and the CName values stay as they were read.
                Using dbX As New Database()
                  dbX.DataTableName = "Option"
                  Using dty As DataTable = dbX.GetDataSet().Tables.Add("Option")
                    Dim o As Integer
                    dty.Columns.Add("Name", GetType(String))
                    dty.Columns.Add("Value", GetType(String))
                    dty.Columns.Add("CName", GetType(String))

                    For o = 0 To sUserC.Length - 1
                      dty.Rows.Add(New String() {sUserC(o), sPasswordC(o), sColumnX(o)})
                    Next
                  End Using
                  dbX.DataRowCount()
                  dbX.WriteXMLData(sPasswordFile)
                  If (sPasswordFile <> IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")) Then
                    dbX.WriteXMLData(IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini"))
                  End If
                End Using
                Return 1
              End If
            Next
            Return -2
          Else
            Return -99
          End If
        End Using
      End Using
    Else
      ' The return codes are 1 for changed, -2 for a user not found, -99 for an unreadable file
      ' and -1 for a missing file.
      Return -1
    End If
  End Function
  ''' <summary>
  ''' Neuen Benutzer hinzufügen.
  ''' </summary>
  Public Shared Function AddUser(ByVal sPasswordFile As String, ByVal sUser As String, ByVal sPassword As String) As Integer
    If (String.IsNullOrWhiteSpace(sPasswordFile)) Then
      sPasswordFile = IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")
    End If
    If (Files.ExistFile(sPasswordFile)) Then
      Dim sUserC As String() = Nothing
      Dim sPasswordC As String() = Nothing
      Dim sColumnX As String() = Nothing
      Using db As New Database
        'Tabellenschema erstellen
        Using dt As DataTable = db.GetDataSet().Tables.Add("Option")
          dt.Columns.Add("Name", GetType(String))
          dt.Columns.Add("Value", GetType(String))
          dt.Columns.Add("CName", GetType(String))
        End Using
        db.DataTableName = "Option"
        If (db.ReadXMLData(sPasswordFile)) Then
          db.GetDataColumn(sUserC, 0)
          db.GetDataColumn(sPasswordC, 1)
          db.GetDataColumn(sColumnX, 2)
          ' All three arrays grow by one slot. Index sUserC.Length - 1 addresses the new last slot
          ' in each, which relies on GetDataColumn returning columns of equal length.
          ReDim Preserve sUserC(sUserC.Length)
          ReDim Preserve sPasswordC(sPasswordC.Length)
          ReDim Preserve sColumnX(sColumnX.Length)
          ' No existing row is checked first, so adding a name that is already present creates a
          ' second row. Login then only ever reaches the first of those rows.
          sUserC(sUserC.Length - 1) = GetHash(sUser.ToLower.Trim())
          sPasswordC(sUserC.Length - 1) = GetHash(sPassword & sUser.ToLower.Trim())
          ' CName is stored trimmed and lower-case. GetUserList and DeleteUser both read it in
          ' that form.
          sColumnX(sUserC.Length - 1) = sUser.ToLower.Trim().ToLower
          Using dbX As New Database()
            dbX.DataTableName = "Option"
            Using dty As DataTable = dbX.GetDataSet().Tables.Add("Option")
              Dim o As Integer
              dty.Columns.Add("Name", GetType(String))
              dty.Columns.Add("Value", GetType(String))
              dty.Columns.Add("CName", GetType(String))

              For o = 0 To sUserC.Length - 1
                dty.Rows.Add(New String() {sUserC(o), sPasswordC(o), sColumnX(o)})
              Next
              dbX.DataRowCount()
              dbX.WriteXMLData(sPasswordFile)
              If (sPasswordFile <> IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")) Then
                dbX.WriteXMLData(IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini"))
              End If
            End Using
          End Using
          Return 1
        Else
          Return -99
        End If
      End Using
    Else
      ' Same return codes as ChangePassword, except that -2 does not occur here.
      Return -1
    End If
  End Function
  ''' <summary>
  ''' Benutzer löschen
  ''' </summary>
  Public Shared Function DeleteUser(ByVal sPasswordFile As String, ByVal sUser As String) As Integer
    If (String.IsNullOrWhiteSpace(sPasswordFile)) Then
      sPasswordFile = IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")
    End If
    If (Files.ExistFile(sPasswordFile)) Then
      Using db As New Database
        'Tabellenschema erstellen
        Dim sUserC As String() = Nothing
        Dim sPasswordC As String() = Nothing
        Dim sColumnX As String() = Nothing
        Using dt As DataTable = db.GetDataSet().Tables.Add("Option")
          db.DataTableName = "Option"
          dt.Columns.Add("Name", GetType(String))
          dt.Columns.Add("Value", GetType(String))
          dt.Columns.Add("CName", GetType(String))
        End Using
        If (db.ReadXMLData(sPasswordFile)) Then
          db.GetDataColumn(sUserC, 0)
          db.GetDataColumn(sPasswordC, 1)
          db.GetDataColumn(sColumnX, 2)
          Using dbX As New Database()
            dbX.DataTableName = "Option"
            Using dty As DataTable = dbX.GetDataSet().Tables.Add("Option")
              Dim z As Integer
              dty.Columns.Add("Name", GetType(String))
              dty.Columns.Add("Value", GetType(String))
              dty.Columns.Add("CName", GetType(String))
              For z = 0 To sUserC.Length - 1
                ' Every row whose CName equals the given name ignoring case is dropped, so
                ' duplicate rows all go at once. The name is not trimmed here, so " chef " does
                ' not match a stored "chef".
                If Not (sColumnX(z).ToLower = sUser.ToLower) Then
                  dty.Rows.Add(New String() {sUserC(z), sPasswordC(z), sColumnX(z)})
                End If
              Next
            End Using
            dbX.DataRowCount()
            dbX.WriteXMLData(sPasswordFile)
            If (sPasswordFile <> IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")) Then
              dbX.WriteXMLData(IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini"))
            End If
          End Using
          ' Returns 1 even when no row matched, and the file is still rewritten in that case.
          Return 1
        End If
      End Using
      ' Reached only when ReadXMLData fails.
      Return -99
    Else
      Return -1
    End If
  End Function
  ''' <summary>
  ''' Die Datei cynedexpwd.ini erzeugen.
  ''' </summary>
  ''' <param name="bNorvivex">Ist true wenn das Norvivex Programm aufgerufen wurde. Das NORVIVEX Pawwort wird gesetzt.</param>
  Public Shared Function CreatePwFile(ByVal sPasswordFile As String, ByVal bNorvivex As Boolean) As Boolean
    Dim sCryp As String
    Dim sPw As String
    Dim m_assembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
    Dim sManRes As String() = m_assembly.GetManifestResourceNames()
    Dim ressourceManager As New System.Resources.ResourceManager("cynedex.Text", System.Reflection.Assembly.GetExecutingAssembly())
    Dim bBack As Boolean = False
    If bNorvivex Then
      sCryp = CStr(ressourceManager.GetObject("UserPNorvivex"))
    Else
      sCryp = CStr(ressourceManager.GetObject("UserP"))
    End If
    ' The file content is taken from a resource and written unchanged. bNorvivex chooses which
    ' resource is used.
    sPw = Crypt.DecompressString(Crypt.Base64DecodeBinary(sCryp), False)
    Using rw As New ReadWrite
      ' The target file is overwritten with the decoded resource text, which discards any users
      ' added earlier.
      bBack = rw.WriteStringToFile(sPasswordFile, sPw)
      ' When the path differs from the default file, the copy to the default file is attempted
      ' even if the first write failed. The result is true only when both writes succeed.
      If (Not sPasswordFile = IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")) Then
        If (bBack) Then
          Return rw.WriteStringToFile(IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini"), sPw)
        Else
          rw.WriteStringToFile(IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini"), sPw)
          Return bBack
        End If
      End If
    End Using
    Return bBack
  End Function
End Class
