' Saves twelve default time choices taken from the coTime1 to coTime12 combo boxes and handles the
' form's remaining buttons, grids and check boxes. SaveSettings is the single entry point: under
' Mono it hands off to SaveSettingsXml, which refreshes the shared Options collection and writes
' it as an XML file, while on other platforms it writes the same twelve values to a registry key
' only when Options enables that. The button handlers clear or preset groups of combo boxes. The
' grid, check box and dispose handlers pass work on to AddBlock, RemoveBlock, PrintTest and
' oLanguage.
Imports System.IO
Imports cynedex.Database

Partial Public Class WadTestProtocol
    Inherits System.Windows.Forms.Form

#Region "Designer Definitions"
#End Region

    ''' <summary>
    ''' Updates Options and then writes every Options entry, not only the twelve time keys, to an
    ''' XML file. It always returns True; errors from the Database writer are not caught here.
    ''' </summary>
    Private Function SaveSettingsXml() As Boolean
        ' Remove followed by Add replaces any earlier value under the key. Each key has its own
        ' empty Catch, so a failure in GetTimeId or Add for one combo box leaves that key missing
        ' or stale and the other eleven still update.
        Try
            Options.Remove("default_time_1")
            Options.Add("default_time_1", GetTimeId(coTime1.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_2")
            Options.Add("default_time_2", GetTimeId(coTime2.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_3")
            Options.Add("default_time_3", GetTimeId(coTime3.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_4")
            Options.Add("default_time_4", GetTimeId(coTime4.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_5")
            Options.Add("default_time_5", GetTimeId(coTime5.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_6")
            Options.Add("default_time_6", GetTimeId(coTime6.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_7")
            Options.Add("default_time_7", GetTimeId(coTime7.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_8")
            Options.Add("default_time_8", GetTimeId(coTime8.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_9")
            Options.Add("default_time_9", GetTimeId(coTime9.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_10")
            Options.Add("default_time_10", GetTimeId(coTime10.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_11")
            Options.Add("default_time_11", GetTimeId(coTime11.Text))
        Catch
        End Try
        Try
            Options.Remove("default_time_12")
            Options.Add("default_time_12", GetTimeId(coTime12.Text))
        Catch
        End Try

        ' The Using block ensures the Database object is released after the XML file is written.
        Using oDB As New Database
            Dim ds As System.Data.DataTable = Nothing
            Try
                ds = New System.Data.DataTable
                oDB.DataTableName = "Options"
                ' The table is created inside the Database object's own data set, so the rows
                ' added below are part of what WriteXMLData writes out.
                ds = oDB.GetDataSet.Tables.Add("Option")
                ds.Columns.Add("Name", GetType(String))
                ds.Columns.Add("Value", GetType(String))
                For Each pair As KeyValuePair(Of String, Object) In Options
                    ' Each value is stored as its ToString text, so every option round-trips as a
                    ' string whatever its original type. A Nothing value would throw here.
                    ds.Rows.Add(New String() {pair.Key, pair.Value.ToString})
                Next
            Finally
                If Not ds Is Nothing Then
                    ds.Dispose()
                End If
            End Try
            ' The file goes into the connection's error log folder when one is configured.
            ' Otherwise it goes into the base directory. The file name is the same in both cases.
            If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                oDB.WriteXMLData(IO.Path.Combine(tConnection.sErrorLogPath, "WinAlldatOptions.ini"))
            Else
                oDB.WriteXMLData(IO.Path.Combine(Directorys.GetBaseDirectory, "WinAlldatOptions.ini"))
            End If
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Returns False only when the registry key cannot be opened or created. A missing or False
    ''' "IniAndRegistry" option saves nothing and still returns True.
    ''' </summary>
    Private Function SaveSettings() As Boolean
        If IsMono() Then
            Return SaveSettingsXml()
        Else
            ' ContainsKey is checked first so that the Options lookup cannot fail on a missing
            ' key. CBool throws if the stored value cannot be converted.
            If Options.ContainsKey("IniAndRegistry") AndAlso CBool(Options("IniAndRegistry")) Then
                Try
                    ' CreateSubKey opens the key under HKEY_CURRENT_USER if it exists and creates
                    ' it otherwise. Unlike the Mono branch, this branch never updates the Options
                    ' collection.
                    Dim RegKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\ALDATRA-Software\WinAllDat\Optionen")
                    Try
                        ' Each SetValue has its own empty Catch, so one bad combo box value skips
                        ' only its own registry entry.
                        RegKey.SetValue("default_time_1", GetTimeId(coTime1.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_2", GetTimeId(coTime2.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_3", GetTimeId(coTime3.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_4", GetTimeId(coTime4.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_5", GetTimeId(coTime5.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_6", GetTimeId(coTime6.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_7", GetTimeId(coTime7.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_8", GetTimeId(coTime8.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_9", GetTimeId(coTime9.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_10", GetTimeId(coTime10.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_11", GetTimeId(coTime11.Text))
                    Catch
                    End Try
                    Try
                        RegKey.SetValue("default_time_12", GetTimeId(coTime12.Text))
                    Catch
                    End Try
                    ' Close is reached only if no exception escaped the block above.
                    RegKey.Close()
                Catch
                    Return False
                End Try
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' Clears the second group of six time combo boxes, 7 through 12.
    ''' </summary>
    Private Sub pbEmptyType4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEmptyType4.Click
        coTime7.Text = ""
        coTime8.Text = ""
        coTime9.Text = ""
        coTime10.Text = ""
        coTime11.Text = ""
        coTime12.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the first group of six time combo boxes, 1 through 6.
    ''' </summary>
    Private Sub pbEmptyType1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEmptyType1.Click
        coTime1.Text = ""
        coTime2.Text = ""
        coTime3.Text = ""
        coTime4.Text = ""
        coTime5.Text = ""
        coTime6.Text = ""
    End Sub

    ''' <summary>
    ''' The event arguments are not inspected, so a double-click on any cell of this grid, header
    ''' cells included, calls AddBlock.
    ''' </summary>
    Private Sub tblBlock_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellDoubleClick
        AddBlock()
    End Sub

    ''' <summary>
    ''' As with tblBlock, any double-clicked cell calls RemoveBlock without checking which row was
    ''' hit.
    ''' </summary>
    Private Sub tblPrintBlock_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblPrintBlock.CellDoubleClick
        RemoveBlock()
    End Sub

    Private Sub WadTestProtocol_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' oLanguage may never have been created, so it is disposed only when it is set.
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub

    Private Sub cbPatientHeader_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPatientHeader.CheckedChanged
        ' The form is repainted before PrintTest runs, and the value PrintTest returns is shown in
        ' dfPrintPages.
        Me.Refresh()
        dfPrintPages.Text = PrintTest(False).ToString
    End Sub

    Private Sub cbExtendedHight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbExtendedHight.CheckedChanged
        Me.Refresh()
        dfPrintPages.Text = PrintTest(False).ToString
    End Sub

    ''' <summary>
    ''' Fills coTime7 to coTime10 from sTimeLine, then always clears coTime11 and coTime12. When no
    ''' item in a combo box matches the wanted text, that combo box keeps its current selection.
    ''' </summary>
    Private Sub pbDefaultTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDefaultTime.Click
        Dim _sTime() As String = New String() {}
        Try
            ' If sTimeLine is Nothing, Split throws and the empty Catch leaves _sTime as an empty
            ' array.
            _sTime = sTimeLine.Split("|"c)
        Catch
        End Try
        Select Case sTimeLine
            ' The fixed case "0" selects the items "24h", "48h" and "72h" in combo boxes 7 to 9
            ' and clears coTime10.
            Case "0"
                For i As Integer = 0 To coTime7.Items.Count - 1
                    If coTime7.Items(i).ToString = "24h" Then
                        coTime7.SelectedIndex = i
                        Me.Refresh()
                        Exit For
                    End If
                Next
                For i As Integer = 0 To coTime8.Items.Count - 1
                    If coTime8.Items(i).ToString = "48h" Then
                        coTime8.SelectedIndex = i
                        Me.Refresh()
                        Exit For
                    End If
                Next
                For i As Integer = 0 To coTime9.Items.Count - 1
                    If coTime9.Items(i).ToString = "72h" Then
                        coTime9.SelectedIndex = i
                        Me.Refresh()
                        Exit For
                    End If
                Next
                coTime10.Text = ""
            ' The fixed case "1" moves each value one step later, selecting "48h", "72h" and
            ' "96h", and again clears coTime10.
            Case "1"
                For i As Integer = 0 To coTime7.Items.Count - 1
                    If coTime7.Items(i).ToString = "48h" Then
                        coTime7.SelectedIndex = i
                        Me.Refresh()
                        Exit For
                    End If
                Next
                For i As Integer = 0 To coTime8.Items.Count - 1
                    If coTime8.Items(i).ToString = "72h" Then
                        coTime8.SelectedIndex = i
                        Me.Refresh()
                        Exit For
                    End If
                Next
                For i As Integer = 0 To coTime9.Items.Count - 1
                    If coTime9.Items(i).ToString = "96h" Then
                        coTime9.SelectedIndex = i
                        Me.Refresh()
                        Exit For
                    End If
                Next
                coTime10.Text = ""
            ' Any other value is read as a list of ids separated by "|". Each id is looked up in
            ' dicTimeId, and the resulting text is trimmed and matched against the combo box
            ' items.
            Case Else
                ' Each combo box has its own Try. An index past the end of _sTime, or a lookup
                ' that throws, clears only that combo box. For example, "a|b" reaches only coTime7
                ' and coTime8, and coTime9 and coTime10 are cleared. A Nothing sTimeLine clears
                ' all four.
                Try
                    For i As Integer = 0 To coTime7.Items.Count - 1
                        If coTime7.Items(i).ToString = dicTimeId(_sTime(0)).Trim Then
                            coTime7.SelectedIndex = i
                            Me.Refresh()
                            Exit For
                        End If
                    Next
                Catch
                    coTime7.Text = ""
                End Try
                Try
                    For i As Integer = 0 To coTime8.Items.Count - 1
                        If coTime8.Items(i).ToString = dicTimeId(_sTime(1)).Trim Then
                            coTime8.SelectedIndex = i
                            Me.Refresh()
                            Exit For
                        End If
                    Next
                Catch
                    coTime8.Text = ""
                End Try
                Try
                    For i As Integer = 0 To coTime9.Items.Count - 1
                        If coTime9.Items(i).ToString = dicTimeId(_sTime(2)).Trim Then
                            coTime9.SelectedIndex = i
                            Me.Refresh()
                            Exit For
                        End If
                    Next
                Catch
                    coTime9.Text = ""
                End Try
                Try
                    For i As Integer = 0 To coTime10.Items.Count - 1
                        If coTime10.Items(i).ToString = dicTimeId(_sTime(3)).Trim Then
                            coTime10.SelectedIndex = i
                            Me.Refresh()
                            Exit For
                        End If
                    Next
                Catch
                    coTime10.Text = ""
                End Try
        End Select
        coTime11.Text = ""
        coTime12.Text = ""
    End Sub

    Private Sub tblBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.GotFocus
        ' Cell tooltips are shown only while the grid has focus. The LostFocus handler below turns
        ' them off again.
        tblBlock.ShowCellToolTips = True
    End Sub

    Private Sub tblBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.LostFocus
        tblBlock.ShowCellToolTips = False
    End Sub

    Private Sub tblPrintBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblPrintBlock.GotFocus
        ' Same focus-bound tooltip toggle as tblBlock, applied to the print grid.
        tblPrintBlock.ShowCellToolTips = True
    End Sub

    Private Sub tblPrintBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblPrintBlock.LostFocus
        tblPrintBlock.ShowCellToolTips = False
    End Sub

End Class
