' Checks the password of an encrypted report before it is used, and saves the data of a frame's
' child controls. The hash checks reread shared fields such as sCryptPass after each login dialog.
Imports System.Text
Imports Controls1


Partial Public Class Report
    Implements IDisposable

#Region "DECLARATIONS"
#End Region

#Region "Problem_PASS"
    Private Sub PasswordVerification()
        If bEncripted = True Then
            Dim sKeyFileData As String = ""
            ' Key file content is mixed in only when the path is set and the file exists;
            ' otherwise the hash covers the password and sHash2 alone.
            If String.IsNullOrWhiteSpace(sKeyfile) = False AndAlso Files.ExistFile(sKeyfile) = True Then
                Using oFile As New ReadWrite(sKeyfile)
                    oFile.CodePage = Encoding.UTF8
                    sKeyFileData = oFile.ReadFileToString()
                End Using
            End If
            ' All three checks must build the same input and round count, or a correct password
            ' would fail.
            If Crypt.GetSHA512HashHex(sCryptPass & sHash2 & sKeyFileData, nRounds + 799985) <> sCryptHash Then
                Using oLogin As New Login2(Style)
                    DataPass = oLogin.ShowDialog()
                    ' An empty password after the first dialog closes the report.
                    If String.IsNullOrEmpty(sCryptPass) = True Then
                        Me.CloseReport()
                        Exit Sub
                    End If
                    ' Allows one retry; a second mismatch closes the report.
                    If Crypt.GetSHA512HashHex(sCryptPass & sHash2 & sKeyFileData, nRounds + 799985) <> sCryptHash Then
                        DataPass = oLogin.ShowDialog()
                        If Crypt.GetSHA512HashHex(sCryptPass & sHash2 & sKeyFileData, nRounds + 799985) <> sCryptHash Then
                            Me.CloseReport()
                            Exit Sub
                        End If
                    End If
                End Using
            End If
        End If
    End Sub
#End Region

#Region "Save_control"
    Private Sub SaveDataControls(ByRef oRoot As Control, Optional bInsertOnly As Boolean = False)
        sInternError = ""
        ' CType throws InvalidCastException unless oRoot is a Frame.
        Dim oGroupBox As Frame = CType(oRoot, Frame)
        With oGroupBox
            ControlsDataSaveControls(oGroupBox.Controls, bInsertOnly)
        End With
    End Sub
    Private Sub ControlsDataSaveControls(ByVal oControls As Control.ControlCollection, Optional ByVal bInsertOnly As Boolean = False)
        ' Only direct children are visited here, each with the same bInsertOnly flag.
        For Each oControl As Control In oControls
            ControlDataSaveControls(oControl, bInsertOnly)
        Next
    End Sub
#End Region

End Class
