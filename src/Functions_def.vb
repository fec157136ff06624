' Declares, inside the partial Functions class, an enumeration naming operating systems: Windows
' releases in rough release order, a few non-Windows platforms, and an Unkown fallback.
Imports System.Security.AccessControl
Imports System.Web

Partial Class Functions
    ''' <summary>
    ''' Windows Operation System
    ''' </summary>
    ''' <remarks>
    ''' https://en.wikipedia.org/wiki/Microsoft_Windows#cite_note-1
    ''' </remarks>
    Public Enum eOperationSystem
        ''' <summary>
        ''' Values are implicit Integers from 0, so Unkown is 33, and inserting a member renumbers
        ''' every later one.
        ''' </summary>
        Windows_32S
        Windows_95
        Windows_95a
        Windows_95b
        Windows_95c
        Windows_98
        Windows_98SE
        Windows_ME
        Windows_NT4
        Windows_2000
        Windows_XP
        Windows_CE
        Windows_Vista
        Windows_Server_2003
        Windows_Server_2008
        Windows_7
        Windows_8
        Windows_8_1
        Windows_10
        Windows_11
        Windows_12
        Windows_13
        Windows_14
        Windows_15
        Windows_16
        Windows_17
        Windows_18
        Windows_19
        Windows_20
        ''' <summary>
        ''' These last four members are not Windows releases.
        ''' </summary>
        ReactOS
        XBox
        MacOSX
        Unix
        Unkown
    End Enum
End Class
