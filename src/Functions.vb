Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Text
Imports System.Resources
Imports Microsoft.Win32
Imports System.Threading
Imports System.Management

Friend Partial Class Functions
	''' <summary>
	''' Returns An integer representing The ANSI character code corresponding To a character.
	''' Auf Byte, Ein ArrayCase Of Bytes, Or Characters (note that compilers now require the use of ChrB when dealing with byte-based data).
	''' </summary>
	''' <param name="sString"></param>
	''' <returns>ANSI character code Of Char Or Of First Char of String.</returns>
	''' <remarks>ASCII 7 Only, delphi 7 AnsiChar equivalent for String[0]...[0].</remarks>
	Public Shared Function Asc(ByVal sString As String) As Integer
		' Only the first character is used; an empty string throws ArgumentOutOfRangeException
		' from Substring.
		Return Asc(CType(sString.Substring(0, 1), Char))
	End Function
	''' <summary>
	''' Returns An integer representing The ANSI character code corresponding To a character.
	''' Auf Byte, Ein ArrayCase Of Bytes, Or Characters (note that compilers now require the use of ChrB when dealing with byte-based data).
	''' </summary>
	''' <param name="sChar"></param>
	''' <returns>ANSI character code Of Char.</returns>
	''' <remarks>ASCII 7 Only, delphi 7 AnsiChar equivalent for Char[0].</remarks>
	Public Shared Function Asc(ByVal sChar As Char) As Integer
		' Encoding.ASCII replaces any character above 127 with '?', so such characters return 63.
		Return Convert.ToInt32(Encoding.ASCII.GetBytes(CStr(sChar))(0))
	End Function
	''' <summary>
	''' Returns An integer representing The UNICODE character code corresponding To a character.
	''' </summary>
	''' <param name="sString"></param>
	''' <returns>UNICODE character code Of Char Or Of First Char of String.</returns>
	''' <remarks>UNICODE, delphi 7 -> String[0]...[0].</remarks>
	Public Shared Function AscW(ByVal sString As String) As Integer
		Return AscW(CType(sString.Substring(0, 1), Char))
	End Function
	''' <summary>
	''' Returns An integer representing The UNICODE character code corresponding To a character.
	''' UNicode always 2 Bytes, using Endian (Byte order (little endian or big endian).
	''' </summary>
	''' <param name="sChar"></param>
	''' <returns>UNICODE character code Of Char.</returns>
	''' <remarks>UNICODE, delphi 7 -> Char[0].</remarks>
	Public Shared Function AscW(ByVal sChar As Char) As Integer
		' Encoding.Unicode yields two bytes per char, low byte first: 'A' gives 41 00, i.e. 65,
		' and '€' gives AC 20, i.e. 0x20AC = 8364.
		Dim byData() As Byte = Encoding.Unicode.GetBytes(CStr(sChar))
		If BitConverter.IsLittleEndian Then
			Return byData(0) Or (CInt(byData(1)) << 8)
		Else
			Return byData(1) Or (CInt(byData(0)) << 8)
		End If
	End Function
	''' <summary>
	''' Counts The Chars in SString.
	''' </summary>
	''' <param name="sString">String To search count used by RefPointer.</param>
	''' <param name="cCharToCount">Char To search count.</param>
	''' <returns>Count of Chars.</returns>
	''' <remarks></remarks>
	Public Shared Function CountChars(ByRef sString As String, ByVal cCharToCount As Char) As Integer
		Dim nFound As Integer
		' sString is only read here, so ByRef changes nothing for the caller.
		For i As Integer = 0 To sString.Length - 1
			If sString(i) = cCharToCount Then
				nFound += 1
			End If
		Next
		Return nFound
	End Function
	''' <summary>
	''' Returns True if operation system name of RUNNING windows equals Parameter.
	''' </summary>
	''' <param name="nOperationSystem">OS.</param>
	''' <returns>Boolean, True if compare is equal.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function IsOperationSystem(ByVal nOperationSystem As eOperationSystem) As Boolean
		' Each call runs the full detection again, including the registry read and possibly a WMI
		' query. Values grouped in one Case match any name listed there, so asking for Windows_95
		' or Windows_95b is True on any of 95a, 95b and 95c. Enum values without a Case return
		' False.
		Select Case nOperationSystem
			Case eOperationSystem.Windows_32S
				If GetOperationSystem() = "Windows 32s" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_95, eOperationSystem.Windows_95a, eOperationSystem.Windows_95b, eOperationSystem.Windows_95c
				Select Case GetOperationSystem()
					Case "Windows 95a", "Windows 95b", "Windows 95c"
						Return True
					Case Else
						Return False
				End Select
			Case eOperationSystem.Windows_98, eOperationSystem.Windows_98SE
				Select Case GetOperationSystem()
					Case "Windows 98", "Windows 98 SE"
						Return True
					Case Else
						Return False
				End Select
			Case eOperationSystem.Windows_ME
				If GetOperationSystem() = "Windows ME" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_NT4
				If GetOperationSystem() = "Windows NT4" Then
					Return True
				Else
					Return False
				End If

			Case eOperationSystem.Windows_2000
				If GetOperationSystem() = "Windows 2000" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_XP
				If GetOperationSystem() = "Windows XP" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_CE
				If GetOperationSystem() = "Windows CE" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_Vista
				If GetOperationSystem() = "Windows Vista" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_Server_2003
				If GetOperationSystem() = "Windows Server 2003" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_Server_2008
				If GetOperationSystem() = "Windows Server 2008" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_7
				If GetOperationSystem() = "Windows 7" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_8
				If GetOperationSystem() = "Windows 8" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_8_1
				If GetOperationSystem() = "Windows 8.1" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_10
				If GetOperationSystem() = "Windows 10" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_11
				If GetOperationSystem() = "Windows 11" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_12
				If GetOperationSystem() = "Windows 12" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_13
				If GetOperationSystem() = "Windows 13" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_14
				If GetOperationSystem() = "Windows 14" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_15
				If GetOperationSystem() = "Windows 15" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_16
				If GetOperationSystem() = "Windows 16" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_17
				If GetOperationSystem() = "Windows 17" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_18
				If GetOperationSystem() = "Windows 18" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_19
				If GetOperationSystem() = "Windows 19" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Windows_20
				If GetOperationSystem() = "Windows 20" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.XBox
				If GetOperationSystem() = "XBox" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.MacOSX
				If GetOperationSystem() = "MacOSX" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.Unix
				If GetOperationSystem() = "Unix" Then
					Return True
				Else
					Return False
				End If
			Case eOperationSystem.ReactOS
				If GetOperationSystem() = "ReactOS" Then
					Return True
				Else
					Return False
				End If
			Case Else
				Return False
		End Select
	End Function

	''' <summary>
	''' Returns the Operating System name of RUNNING windows version string.
	''' </summary>
	''' <returns>String, Windows name.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function GetOperationSystem() As String
		'Http://Www.Microsoft.Com/Technet/Scriptcenter/Resources/Qanda/Apr05/Hey0406.Mspx
		'http://technet.microsoft.com/en-us/library/cc783035(WS.10).aspx
		'http://www.netstrategi.com/html/windows_version_numbers.html

		Dim nCurrentMajor As Integer = Environment.OSVersion.Version.Major
		Dim nCurrentMinor As Integer = Environment.OSVersion.Version.Minor
		Dim nCurrentBuild As Integer = Environment.OSVersion.Version.Build

		Dim sWinBuildRegistry As String = GetOperationSystemRegistry()
		Dim nRegistryMajor As Integer
		Dim nRegistryMinor As Integer
		Dim nRegistryBuild As Integer
		' The registry string is CurrentVersion and CurrentBuildNumber joined by dots, e.g. "6.3"
		' + ".19045" = "6.3.19045". Only when it splits into at least three numeric parts do all
		' three registry numbers replace the Environment.OSVersion values together, so major,
		' minor and build never come from mixed sources. An empty string or a two-part string such
		' as ".19045" keeps the Environment.OSVersion values.
		If sWinBuildRegistry.Contains(".") Then
			'vergleichen..
			Dim sVersion() As String = sWinBuildRegistry.Split(CType(".", Char))
			If sVersion.Length > 2 AndAlso Int32.TryParse(sVersion(0), nRegistryMajor) AndAlso
				 Int32.TryParse(sVersion(1), nRegistryMinor) AndAlso
				 Int32.TryParse(sVersion(2), nRegistryBuild) Then

				If nCurrentMajor <> nRegistryMajor OrElse
					nCurrentMinor <> nRegistryMinor OrElse
					nCurrentBuild <> nRegistryBuild Then
					'Falen Nur Teils Korrekt 2 = X.X.wert ENTSPRICHT NICHT version
					nCurrentMajor = nRegistryMajor
					nCurrentMinor = nRegistryMinor
					nCurrentBuild = nRegistryBuild
					'on problem funzt RegistryRead.vb(Getoperationsystemversion2)
				End If
			End If
		End If

		If Environment.OSVersion.Platform = PlatformID.Win32NT Then
			' Every Exit Select in this method leaves only the inner Select and ends at the final
			' "Unkown" return. Unlisted majors, and minors above 3 under major 6, return the WMI
			' caption instead of one of the short names below, so that result depends on WMI and
			' may throw if the query fails.
			Select Case nCurrentMajor
				Case 4
					Return "Windows NT4"
				Case 5
					Select Case nCurrentMinor
						Case 0
							Return "Windows 2000"
						Case 1
							Return "Windows XP"
						Case 2
							Return "Windows Server 2003"
						Case Else
							Exit Select
					End Select
				Case 6
					' For minor 0 and 1 the minor is replaced by the second dot-separated field of
					' GetWindowsVersion when that string has a dot. Convert.ToInt32 throws
					' FormatException if that field is not numeric. Minor 2 and 3 are kept as
					' read.
					If nCurrentMinor < 2 Then
						'Vista, 2008, 7 Win82 Mit Minor Nummer irreführend
						Dim sVersion As String = GetWindowsVersion()
						If sVersion.Contains(".") Then
							nCurrentMinor = Convert.ToInt32(sVersion.Split(CType(".", Char))(1))
						End If
					End If
					Select Case nCurrentMinor
							'Realaschscript
							'http://msdn.microsoft.com/en-us/library/aa394239(VS.85).aspx
						Case 0
							' Build 6000 or lower counts as Vista and any later 6.0 build is
							' reported as Server 2008, so the two are told apart here only by
							' build number.
							If nCurrentBuild <= 6000 Then
								Return "Windows Vista"
							Else
								Return "Windows Server 2008"
							End If
						Case 1
							Return "Windows 7"
						Case 2
							Return "Windows 8"
						Case 3
							' Registry values such as "6.3.19045" land here: minor 3 with build
							' 19045 gives "Windows 10", build 22621 gives "Windows 11", build 9600
							' gives "Windows 8.1". Builds 9601 to 10239 end at the final "Unkown"
							' return.
							If nCurrentBuild <= 9600 Then
								Return "Windows 8.1"
							ElseIf nCurrentBuild >= 10240 AndAlso nCurrentBuild < 22000 Then
								Return "Windows 10"
							ElseIf nCurrentBuild >= 22000 Then
								Return "Windows 11"
							Else
								Exit Select
							End If
						Case Else
							'Neue, Entwicklerversion
							Return GetOperationSystemWMI()
					End Select
				Case 7
					Return "Windows 7"
				Case 8
					Select Case nCurrentMinor
						Case 1
							Return "Windows 8.1"
						Case Else
							Return "Windows 8"
					End Select
				Case 10
					If nCurrentBuild >= 10240 AndAlso nCurrentBuild < 22000 Then
						Return "Windows 10"
					ElseIf nCurrentBuild >= 22000 Then
						Return "Windows 11"
					Else
						Exit Select
					End If
				Case Else
					'Neue, Entwicklerversion
					Return GetOperationSystemWMI()
			End Select

		ElseIf Environment.OSVersion.Platform = PlatformID.Win32Windows Then
			' Win9x is told apart by minor and build alone. Minor 0 with builds 951 to 1110 falls
			' through to "Unkown".
			Select Case nCurrentMinor
				Case 0
					If nCurrentBuild <= 950 Then
						Return "Windows 95a"
					ElseIf nCurrentBuild >= 1111 Then
						Return "Windows 95b"
					Else
						Exit Select
					End If
				Case 3
					Return "Windows 95c"

				Case 10
					If nCurrentBuild > 1998 Then
						Return "Windows 98 SE"
					Else
						Return "Windows 98"
					End If
				Case 90
					Return "Windows ME"
				Case Else
					Exit Select
			End Select

		ElseIf Environment.OSVersion.Platform = PlatformID.WinCE Then
			Return "Windows CE"

		ElseIf Environment.OSVersion.Platform = PlatformID.Win32S Then
			Return "Windows 32s"

		ElseIf Environment.OSVersion.Platform = PlatformID.Xbox Then
			Return "XBox"

		ElseIf Environment.OSVersion.Platform = PlatformID.MacOSX Then
			Return "MacOSX"

		ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
			Return "Unix"
		End If

		Return "Unkown"
	End Function
	''' <summary>
	''' Same registry override as GetOperationSystem, but it returns the enum and never queries WMI
	''' or GetWindowsVersion. Unlisted majors and 6.x minors above 3 give Unkown, major 10 below
	''' build 22000 is Windows_10 with no lower bound, all 95 variants map to Windows_95, and 98 is
	''' not split by build.
	''' </summary>
	Public Overloads Shared Function GetOperationSystem2() As eOperationSystem

		Dim nCurrentMajor As Integer = Environment.OSVersion.Version.Major
		Dim nCurrentMinor As Integer = Environment.OSVersion.Version.Minor
		Dim nCurrentBuild As Integer = Environment.OSVersion.Version.Build

		Dim sWinBuildRegistry As String = GetOperationSystemRegistry()
		Dim nRegistryMajor As Integer
		Dim nRegistryMinor As Integer
		Dim nRegistryBuild As Integer
		If sWinBuildRegistry.Contains(".") Then
			'vergleichen..
			Dim sVersion() As String = sWinBuildRegistry.Split(CType(".", Char))
			If sVersion.Length > 2 AndAlso Int32.TryParse(sVersion(0), nRegistryMajor) AndAlso
			   Int32.TryParse(sVersion(1), nRegistryMinor) AndAlso
			   Int32.TryParse(sVersion(2), nRegistryBuild) Then

				If nCurrentMajor <> nRegistryMajor OrElse
				   nCurrentMinor <> nRegistryMinor OrElse
				   nCurrentBuild <> nRegistryBuild Then
					'Falen Nur Teils Korrekt 2 = X.X.wert ENTSPRICHT NICHT version
					nCurrentMajor = nRegistryMajor
					nCurrentMinor = nRegistryMinor
					nCurrentBuild = nRegistryBuild
					'on problem funzt RegistryRead.vb(Getoperationsystemversion2)
				End If
			End If
		End If

		If Environment.OSVersion.Platform = PlatformID.Win32NT Then
			Select Case nCurrentMajor
				Case 4
					Return eOperationSystem.Windows_NT4
				Case 5
					Select Case nCurrentMinor
						Case 0
							Return eOperationSystem.Windows_2000
						Case 1
							Return eOperationSystem.Windows_XP
						Case 2
							Return eOperationSystem.Windows_Server_2003
						Case Else
							Exit Select
					End Select
				Case 6
					Select Case nCurrentMinor
							'Realaschscript
							'http://msdn.microsoft.com/en-us/library/aa394239(VS.85).aspx
						Case 0
							If nCurrentBuild <= 6000 Then
								Return eOperationSystem.Windows_Vista
							Else
								Return eOperationSystem.Windows_Server_2008
							End If
						Case 1
							Return eOperationSystem.Windows_7
						Case 2
							Return eOperationSystem.Windows_8
						Case 3
							If nCurrentBuild <= 9600 Then
								Return eOperationSystem.Windows_8_1
							ElseIf nCurrentBuild >= 10240 AndAlso nCurrentBuild < 22000 Then
								Return eOperationSystem.Windows_10
							ElseIf nCurrentBuild >= 22000 Then
								Return eOperationSystem.Windows_11
							Else
								Exit Select
							End If
						Case Else
							Exit Select
					End Select
				Case 7
					Return eOperationSystem.Windows_7
				Case 8
					Select Case nCurrentMinor
						Case 1
							Return eOperationSystem.Windows_8_1
						Case Else
							Return eOperationSystem.Windows_8
					End Select
				Case 10
					If nCurrentBuild < 22000 Then
						Return eOperationSystem.Windows_10
					Else
						Return eOperationSystem.Windows_11
					End If
				Case Else
					Return eOperationSystem.Unkown
			End Select
		ElseIf Environment.OSVersion.Platform = PlatformID.Win32Windows Then
			Select Case nCurrentMinor
				Case 0
					If nCurrentBuild <= 950 Then
						Return eOperationSystem.Windows_95
					ElseIf nCurrentBuild >= 1111 Then
						Return eOperationSystem.Windows_95
					Else
						Exit Select
					End If
				Case 3
					Return eOperationSystem.Windows_95
				Case 10
					Return eOperationSystem.Windows_98
				Case 90
					Return eOperationSystem.Windows_ME
				Case Else
					Exit Select
			End Select

		ElseIf Environment.OSVersion.Platform = PlatformID.WinCE Then
			Return eOperationSystem.Windows_CE

		ElseIf Environment.OSVersion.Platform = PlatformID.Win32S Then
			Return eOperationSystem.Windows_32S

		ElseIf Environment.OSVersion.Platform = PlatformID.Xbox Then
			Return eOperationSystem.XBox

		ElseIf Environment.OSVersion.Platform = PlatformID.MacOSX Then
			Return eOperationSystem.MacOSX

		ElseIf Environment.OSVersion.Platform = PlatformID.Unix Then
			Return eOperationSystem.Unix
		End If

		Return eOperationSystem.Unkown
	End Function

	''' <summary>
	''' Returns Windows string from registry.
	''' </summary>
	''' <returns>String, WindowsVersion.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function GetOperationSystemRegistry() As String
		' The key is opened read-only. The result is "" when the key is missing, and starts with
		' "." (e.g. ".19045") when only CurrentVersion is missing.
		Dim sWinVersion As String = ""
		Dim rRegKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion", False)
		If rRegKey IsNot Nothing Then
			'Nothing Is string, null string from getvalue is runtime error!!
			If rRegKey.GetValue("CurrentVersion") IsNot Nothing Then
				sWinVersion = rRegKey.GetValue("CurrentVersion").ToString
			End If
			If rRegKey.GetValue("CurrentBuildNumber") IsNot Nothing Then
				sWinVersion += "." & rRegKey.GetValue("CurrentBuildNumber").ToString()
			End If
		End If

		Return sWinVersion
	End Function

	''' <summary>
	''' Returns WindowsString from WMI.
	''' </summary>
	''' <returns>String, WindowsVersion.</returns>
	''' <remarks></remarks>
	Public Overloads Shared Function GetOperationSystemWMI() As String
		'beste Funktion, aber nur mit WMI verwendbar
		'Desweiteren CurrentBuildnumber wo Problem auslöst
		'unter Validation-Modul, ValidIsOperationSystem() eigene Funktion.
		Dim sOperationSystem As String = "Unkown"
		' No exception is caught here; a failing WMI query propagates to the caller,
		' GetOperationSystem included.
		Using oMosc As New ManagementObjectSearcher(New ObjectQuery("SELECT * FROM Win32_OperatingSystem"))
			If oMosc Is Nothing = False Then
				Using oMovc As ManagementObjectCollection = oMosc.Get()
					If oMovc Is Nothing = False Then
						' If several instances come back, the Caption of the last one wins. An
						' empty result returns "Unkown", and a missing Caption makes ToString
						' throw.
						For Each Obj As ManagementObject In oMovc
							sOperationSystem = Obj("Caption").ToString().Trim()
						Next
						Return sOperationSystem
					End If
					Return sOperationSystem
				End Using
			End If

			sOperationSystem = GetOperationSystemRegistry()
		End Using
		Return sOperationSystem
	End Function

	''' <summary>
	''' Returns WindwosString From RUNNING windows version.
	''' </summary>
	''' <returns>String, WindowsVersion.</returns>
	''' <remarks></remarks>
	Public Shared Function GetOperationSystemVersion() As String
		' Example: Environment.OSVersion 6.2.9200 with registry "6.3.19045" returns "6.3.19045".
		' Without a usable registry value the Environment.OSVersion numbers are returned.
		Dim nCurrentMajor As Integer = Environment.OSVersion.Version.Major
		Dim nCurrentMinor As Integer = Environment.OSVersion.Version.Minor
		Dim nCurrentBuild As Integer = Environment.OSVersion.Version.Build

		Dim sWinBuildRegistry As String = GetOperationSystemRegistry()
		Dim nRegistryMajor As Integer
		Dim nRegistryMinor As Integer
		Dim nRegistryBuild As Integer
		If sWinBuildRegistry.Contains(".") Then
			'vergleichen..
			Dim sVersion() As String = sWinBuildRegistry.Split(CType(".", Char))
			If sVersion.Length > 2 AndAlso Int32.TryParse(sVersion(0), nRegistryMajor) AndAlso
			    Int32.TryParse(sVersion(1), nRegistryMinor) AndAlso
			    Int32.TryParse(sVersion(2), nRegistryBuild) Then

				If nCurrentMajor <> nRegistryMajor OrElse
				    nCurrentMinor <> nRegistryMinor OrElse
				    nCurrentBuild <> nRegistryBuild Then
					'Falen Nur Teils Korrekt 2 = X.X.wert ENTSPRICHT NICHT version
					nCurrentMajor = nRegistryMajor
					nCurrentMinor = nRegistryMinor
					nCurrentBuild = nRegistryBuild
					'on problem funzt RegistryRead.vb(Getoperationsystemversion2)
				End If
			End If
		End If

		Return nCurrentMajor.ToString & "." & nCurrentMinor.ToString & "." & nCurrentBuild.ToString
	End Function

	''' <summary>
	''' Returns True if OS is 64-Bit windows.
	''' </summary>
	''' <returns>Boolean, True if 64-Bit OS.</returns>
	''' <remarks></remarks>
	Public Shared Function Is64BitOperationSystem() As Boolean
		Return Environment.Is64BitOperatingSystem
	End Function

	''' <summary>
	''' Returns True if Programm is 64-Bit.
	''' </summary>
	''' <returns>Boolean, True if 64-Bit Programm.</returns>
	''' <remarks>needs ANYCPU targets Win x64.</remarks>
	Public Shared Function Is64BitProgramm() As Boolean
		' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so an AnyCPU build that
		' prefers 32-bit reports False even on 64-bit Windows.
		If IntPtr.Size = 4 Then
			Return False
		Else
			Return True
		End If
	End Function

	''' <summary>
	''' Sleeps from seconds.
	''' </summary>
	''' <param name="nSeconds">Seconds.</param>
	''' <remarks></remarks>
	Public Shared Sub Sleep(ByVal nSeconds As Integer) 'Delphi Byval nMinutes As Double.
		'comparebycode
		If nSeconds >= 2147483 Then
			' 2147483 is the largest second count whose milliseconds fit an Int32: 2147483 * 1000
			' = 2,147,483,000, which is at most 2,147,483,647, while one more second would
			' overflow. The cap is about 24.8 days.
			nSeconds = 2147483
		End If
		' This blocks the calling thread; on the UI thread the form stops responding. A negative
		' count gives a negative millisecond value, e.g. -1000, which Thread.Sleep rejects with
		' ArgumentOutOfRangeException.
		Thread.Sleep(nSeconds * 1000)
	End Sub

	''' <summary>
	''' SleepsWithEvents from seconds milliseconds with events.
	''' </summary>
	''' <param name="nSeconds">Seconds.</param>
	''' <remarks></remarks>
	Public Shared Sub SleepWithEvents(ByVal nSeconds As Integer) 'Delphi Byval nMinutes As Double.
		' comparebycode
		If nSeconds >= 2147483 Then
			' Same cap as Sleep, so nSeconds * 1000 cannot overflow.
			nSeconds = 2147483
		End If
		Dim nEndTime As Integer = nSeconds * 1000
		Dim StartTime As Integer = Environment.TickCount()
		' Application.DoEvents lets queued UI messages, clicks and form closing included, run
		' during the wait, so handlers can re-enter code that is still waiting here. The loop
		' spins without pausing and keeps a CPU core busy. It runs at least once and ends only
		' when elapsed milliseconds exceed nEndTime, so 0 seconds still pumps messages until the
		' tick count moves.
		Do
			Application.DoEvents()
		Loop Until Environment.TickCount - StartTime > nEndTime

	End Sub

	''' <summary>
	''' Returns Text with linebreaks if longer than max length per line.
	''' </summary>
	''' <param name="sText">Text.</param>
	''' <param name="nMaxTextLengthPerLine">Length.</param>
	''' <returns>String, Text with linebreaks.</returns>
	''' <remarks></remarks>
	Public Shared Function LineBreakText(ByVal sText As String, ByVal nMaxTextLengthPerLine As Integer) As String
		'delphi nmaxtextlenghtperline = 59
		If String.IsNullOrWhiteSpace(sText) Then
			Return sText
		End If
		' Only text containing a space is wrapped. A single word, however long, is returned
		' unchanged, with its line breaks.
		If sText.Contains(" ") Then
			' Existing CR and LF are removed before splitting, so earlier line breaks are lost and
			' the words on either side of them join.
			sText = sText.Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "")
			Dim sPart() As String = sText.Split(" "c)
			Dim sCurrentLine As String = ""
			sText = ""
			For Each sAddString As String In sPart
				' A word that does not fit starts a new line, and a word longer than
				' nMaxTextLengthPerLine stays whole on its own line. Example with max 10: "aaa bbb
				' ccc dd" gives "aaa bbb"; adding "ccc" would make 11 characters, so "ccc dd"
				' becomes line two.
				If (sCurrentLine.Length <= nMaxTextLengthPerLine) AndAlso ((sCurrentLine & " " & sAddString).Length <= nMaxTextLengthPerLine) Then
					If sCurrentLine <> "" Then
						sCurrentLine &= " "
					End If
					sCurrentLine &= sAddString
				Else
					If sText.Length > 0 Then
						' NewLine goes only between lines, so the result has no leading or
						' trailing break.
						sText &= Environment.NewLine
					End If
					sText &= sCurrentLine
					sCurrentLine = sAddString
				End If
			Next
			If sCurrentLine.Length > 0 Then
				If sText.Length > 0 Then
					sText &= Environment.NewLine
				End If
				sText &= sCurrentLine
			End If
			Return sText
		End If
		Return sText
	End Function

	''' <summary>
	''' Fills text with 0 1 2 3 4 ...
	''' </summary>
	''' <param name="sText">Text.</param>
	''' <param name="nLength">Length.</param>
	''' <returns>String.</returns>
	''' <remarks></remarks>
	Public Shared Function FillWithNulls(ByVal sText As String, ByVal nLength As Integer) As String
		' PadLeft never truncates: FillWithNulls("42", 5) gives "00042", while "123456" stays
		' unchanged. A negative length throws ArgumentOutOfRangeException.
		Return sText.PadLeft(nLength, "0"c)
	End Function
	''' <summary>
	''' Fills text with spaces.
	''' </summary>
	''' <param name="sText">Text.</param>
	''' <param name="nLength">Length.</param>
	''' <returns>String.</returns>
	''' <remarks></remarks>
	Public Shared Function FillWithSpaces(ByVal sText As String, ByVal nLength As Integer) As String
		Return sText.PadLeft(nLength, " "c)
	End Function
	''' <summary>
	''' Fills text with character.
	''' </summary>
	''' <param name="sText">Text.</param>
	''' <param name="nLength">Length.</param>
	''' <param name="sChar">Char.</param>
	''' <param name="bLeft"></param>
	''' <returns>String.</returns>
	''' <remarks></remarks>
	Public Shared Function FillWith(ByVal sText As String, ByVal nLength As Integer, ByVal sChar As Char, Optional ByVal bLeft As Boolean = True) As String
		If bLeft Then
			Return sText.PadLeft(nLength, sChar)
		Else
			Return sText.PadRight(nLength, sChar)
		End If
	End Function

	''' <summary>
	''' Check if string contains no chars, only number.
	''' </summary>
	''' <param name="sNumber">String of Number, numeric string</param>
	''' <returns>Boolea, true if all chars Is Number.</returns>
	''' <remarks></remarks>
	Public Shared Function IsNumber(ByVal sNumber As String) As Boolean
		If String.IsNullOrEmpty(sNumber) Then
			Return False
		End If
		sNumber = sNumber.Trim()
		For i As Integer = 0 To sNumber.Length - 1
			Dim nCharCode As Integer = AscW(sNumber.Substring(i, 1))
			' Only ASCII digits 48 to 57 ('0' to '9') pass after trimming, so signs, separators
			' and inner spaces fail. There is no length limit, so a 30-digit string passes though
			' it fits no integer type.
			If nCharCode < 48 OrElse nCharCode > 57 Then
				Return False
			End If
		Next
		Return True
	End Function

	''' <summary>
	''' Check if string Is Int32.
	''' </summary>
	''' <param name="sNumber">String of Integer, numeric string</param>
	''' <returns>Boolea, true if Integer</returns>
	''' <remarks></remarks>
	Public Shared Function IsInteger(ByVal sNumber As String) As Boolean
		If String.IsNullOrEmpty(sNumber) Then
			Return False
		End If
		Dim nTemp As Integer
		' TryParse uses the current culture with the default integer style: surrounding whitespace
		' and a leading sign are accepted, thousands separators are not, and values beyond Int32
		' return False. " -12 " is True; "1,000" and "2147483648" are False.
		Return Int32.TryParse(sNumber, nTemp)
	End Function

	''' <summary>
	''' Check if string Is Int64.
	''' </summary>
	''' <param name="sNumber">String of Long, numeric string</param>
	''' <returns>Boolea, true if Long</returns>
	''' <remarks></remarks>
	Public Shared Function IsLong(ByVal sNumber As String) As Boolean
		If String.IsNullOrEmpty(sNumber) Then
			Return False
		End If
		Dim nDummy As Long
		' Same rules as IsInteger, with the Int64 range.
		Return Int64.TryParse(sNumber, nDummy)
	End Function

	''' <summary>
	''' Check If string Is float, decimal.
	''' </summary>
	''' <param name="sDecimal">Decimal string.</param>
	''' <returns>Boolean, True If Decimal/Float.</returns>
	''' <remarks>Use decimalstring() for decimal, Point as part separator.
	''' Prefix + Or - at first char allowed.</remarks>
	Public Shared Function IsDecimal(ByVal sDecimal As String) As Boolean
		'5,421.8009
		'5.421,8009
		'5421.8009
		'5421,8009
		If String.IsNullOrEmpty(sDecimal) Then
			Return False
		End If
		sDecimal = sDecimal.Trim()
		' Whichever of '.' and ',' first appears later (IndexOf gives -1 when absent) is taken as
		' the decimal separator and the other is removed. "5,421.8009", "5.421,8009" and
		' "5421,8009" all become "5421.8009", and "1.234.567,89" becomes "1234567.89".
		If sDecimal.IndexOf(CType(".", Char)) > sDecimal.IndexOf(CType(",", Char)) Then
			sDecimal = sDecimal.Replace(",", "")
		ElseIf sDecimal.IndexOf(CType(",", Char)) > sDecimal.IndexOf(CType(".", Char)) Then
			sDecimal = sDecimal.Replace(".", "")
			sDecimal = sDecimal.Replace(",", ".")
		Else
			sDecimal = sDecimal.Replace(",", "")
		End If

		For i As Integer = 0 To sDecimal.Length - 1
			Select Case sDecimal.Substring(i, 1)
				Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "."
					'Numbers + decimal point Character
				Case Else
					If i <> 0 OrElse sDecimal.Substring(i, 1) <> "-" Then
						Return False
					End If
			End Select
		Next
		'No Decimal String
		If sDecimal.IndexOf(CType(".", Char)) < 0 Then
			' A '.' is required after normalizing, so a plain integer such as "5421" returns
			' False. IsIntegerOrDecimal accepts both.
			Return False
		End If
		Return True
	End Function
	''' <summary>
	''' Check If string Is float, decimal.
	''' </summary>
	''' <param name="sDecimal">Decimal string.</param>
	''' <returns>Boolean, True If Decimal/Float.</returns>
	''' <remarks>Use decimalstring() for decimal, Point as part separator.
	''' Prefix + Or - at first char allowed.</remarks>
	Public Shared Function IsIntegerOrDecimal(ByVal sDecimal As String) As Boolean
		If String.IsNullOrEmpty(sDecimal) Then
			Return False
		End If
		sDecimal = sDecimal.Trim()
		If sDecimal.IndexOf(CType(".", Char)) > sDecimal.IndexOf(CType(",", Char)) Then
			sDecimal = sDecimal.Replace(",", "")
		ElseIf sDecimal.IndexOf(CType(",", Char)) > sDecimal.IndexOf(CType(".", Char)) Then
			sDecimal = sDecimal.Replace(".", "")
			sDecimal = sDecimal.Replace(",", ".")
		Else
			sDecimal = sDecimal.Replace(",", "")
		End If

		For i As Integer = 0 To sDecimal.Length - 1
			Select Case sDecimal.Substring(i, 1)
				Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "."
					'Numbers + decimal point Character
				Case Else
					If i <> 0 OrElse sDecimal.Substring(i, 1) <> "-" Then
						Return False
					End If
			End Select
		Next
		' Unlike IsDecimal, no '.' is required, but more than one fails. "5421" is True.
		' "1.234.567" keeps both dots, since commas are what gets removed, and is False.
		If sDecimal.Contains(".") Then
			If sDecimal.IndexOf(CType(".", Char)) <> sDecimal.LastIndexOf(CType(".", Char)) Then
				Return False
			End If
		End If
		Return True
	End Function
	''' <summary>
	''' Returns Decimal with decimal .('point').
	''' </summary>
	''' <param name="sDecimal">Decimal String.</param>
	''' <returns>String, Decimal.</returns>
	''' <remarks></remarks>
	Public Shared Function DecimalString(ByVal sDecimal As String) As String
		' IsDecimal trims only its own copy; the normalizing below works on the untrimmed input,
		' so surrounding spaces stay in the result. Anything IsDecimal rejects, plain integers
		' included, becomes "0.0".
		If IsDecimal(sDecimal) Then
			If sDecimal.IndexOf(CType(".", Char)) > sDecimal.IndexOf(CType(",", Char)) Then
				sDecimal = sDecimal.Replace(",", "")
			ElseIf sDecimal.IndexOf(CType(",", Char)) > sDecimal.IndexOf(CType(".", Char)) Then
				sDecimal = sDecimal.Replace(".", "")
				sDecimal = sDecimal.Replace(",", ".")
			Else
				sDecimal = sDecimal.Replace(",", "")
			End If
		Else
			sDecimal = "0.0"
		End If
		Return sDecimal
	End Function

	''' <summary>
	''' Returns Decimal-ps of Decimal String.
	''' </summary>
	''' <param name="sDecimal">Decimal String.</param>
	''' <returns>Integer, Decimal-ps number count.</returns>
	''' <remarks></remarks>
	Public Shared Function GetDecimalPlaces(ByVal sDecimal As String) As Integer
		' Invalid input, which DecimalString would turn into "0.0", has no decimal places.
		If Not IsDecimal(sDecimal) Then Return 0
		sDecimal = DecimalString(sDecimal)
		' Counts the characters after the first '.': "5421.8009" gives 9 - 4 - 1 = 4.
		Dim nLength As Integer = sDecimal.Length - sDecimal.IndexOf(CType(".", Char)) - 1 'no count 0
		If nLength > 0 Then 'compatibility <1.5, return full length of wrong '.'.
			Return nLength
		Else
			Return 0
		End If
	End Function

	''' <summary>
	''' Returns True if String is Hex, all values 0-9, a-f allowed.
	''' </summary>
	''' <param name="sHexValue">HexValue String.</param>
	''' <returns>Boolean, True if Hex/None contains 0-9
	''' or '-' first char.</returns>
	''' <remarks></remarks>
	Public Shared Function IsHexNumber(ByVal sHexValue As String) As Boolean
		Dim nValue As Long
		Return System.Int64.TryParse(sHexValue, nValue) OrElse System.Int64.TryParse(sHexValue, System.Globalization.NumberStyles.HexNumber, System.Globalization.CultureInfo.InvariantCulture, nValue)
	End Function

	''' <summary>
	''' Returns if Char Is Hex, allowed 0-9, a-z, A-Z.
	''' </summary>
	''' <param name="sChar">Char.</param>
	''' <returns>Boolean, true if 0-9, a-z, A-Z.</returns>
	''' <remarks></remarks>
	Public Shared Function IsHexNumberChar(ByVal sChar As Char) As Boolean
		' Uri.IsHexDigit accepts only 0-9, a-f and A-F, so 'g' returns False.
		Return Uri.IsHexDigit(sChar)
	End Function

	''' <summary>
	''' Returns Integer from Hex String::  'Ffff 00'\0'\0' '0xffff.
	''' </summary>
	''' <param name="sHexValue">Hex String.</param>
	''' <returns>Integer.</returns>
	''' <remarks>Use hex2long for value > MaxValue interger.</remarks>
	Public Shared Function Hex2Integer(ByVal sHexValue As String) As Integer
		' Convert.ToInt32 with base 16 accepts an optional "0x" prefix and either letter case.
		' Eight digits above 7FFFFFFF come back negative, e.g. "FFFFFFFF" gives -1. More digits
		' throw OverflowException, and invalid characters throw FormatException.
		Return Convert.ToInt32(sHexValue, 16)
	End Function
	Public Shared Function Hex2Long(ByVal sHexValue As String) As Long
		' Same rules for 64 bits: up to 16 digits, and "FFFFFFFFFFFFFFFF" gives -1.
		Return Convert.ToInt64(sHexValue, 16)
	End Function

End Class
