Imports System.IO

' The options form opens although the clinic list resource (FtpList) is not shipped: its list then
' holds only the empty entry.
Public Class MenusTests

    <Fact>
    Public Sub OptionsOpenWithoutClinicListResource()
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex-menus-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sFolder)
        Dim tConnection As New DB_Connection
        tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tConnection.sDataSource = Path.Combine(sFolder, "test.db3")
        tConnection.bCreateDatabaseFile = True
        tConnection.sErrorLogPath = sFolder
        Using frm As New WadOptions(tConnection, New Dictionary(Of String, Object), sFolder, 0, 0, 0, True)
            frm.Show()
            Assert.Equal(1, frm.coSubject.Items.Count)
            Assert.Equal("", frm.coSubject.Items(0).ToString)
        End Using
    End Sub
End Class
