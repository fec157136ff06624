' A form that, once shown, downloads one URL to a local file while updating a status label and a
' progress bar, then closes itself. The constructors store the source URL, the target path and
' optionally a proxy host and port or a style, and translate the form's text through Language. All
' of the work happens in the Shown handler on the UI thread. Its outcome is kept in nDownloadStat,
' and the shadowed ShowDialog returns it after the dialog closes.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Net
Imports System.IO

Public Class WebDownload
    Private sWebFile As String
    Private sSaveFile As String
    ''' <summary>
    ''' Outcome code: 0 means the request, read or write failed, 1 means the stream reached its end.
    ''' It starts at 0.
    ''' </summary>
    Private nDownloadStat As Int32 = 0
    ''' <summary>
    ''' The word placed between the read size and the total size in the status text. Constructors
    ''' that take a URL replace it with Language.CT's result.
    ''' </summary>
    Private sFrom As String = "von"
    ''' <summary>
    ''' When empty or whitespace, no proxy is assigned and the request keeps its default.
    ''' </summary>
    Private sProxy As String = ""
    Private nPort As Int32 = 80

#Region "Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Using Language As New Language
            Language.FormChangeLanguage(Me, "")
        End Using
    End Sub

    Public Sub New(ByVal sWebFile As String, ByVal sSaveFile As String)
        MyBase.New()
        InitializeComponent()
        Using Language As New Language
            Language.FormChangeLanguage(Me, "")
            sFrom = Language.CT("von")
        End Using
        Me.sWebFile = sWebFile
        Me.sSaveFile = sSaveFile
    End Sub

    Public Sub New(ByVal sWebFile As String, ByVal sSaveFile As String, ByVal nStyle As Int32)
        MyBase.New()
        InitializeComponent()
        Using Language As New Language
            Language.Style = nStyle
            Language.FormChangeLanguage(Me, "")
            sFrom = Language.CT("von")
        End Using
        Me.sWebFile = sWebFile
        Me.sSaveFile = sSaveFile
    End Sub

    Public Sub New(ByVal sWebFile As String, ByVal sSaveFile As String, ByVal sProxy As String, ByVal nPort As Int32)
        MyBase.New()
        InitializeComponent()
        Using Language As New Language
            Language.FormChangeLanguage(Me, "")
            sFrom = Language.CT("von")
        End Using
        Me.sWebFile = sWebFile
        Me.sSaveFile = sSaveFile
        Me.sProxy = sProxy
        Me.nPort = nPort
    End Sub
#End Region
    ''' <summary>
    ''' Draws a raised border, with light lines along the top and left edges and darker lines along
    ''' the bottom and right edges.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        '3D Rahmen
        Dim g As Graphics = e.Graphics
        Using Pen As New Pen(SystemColors.ControlLightLight)
            g.DrawLine(Pen, 1, 1, Me.Width, 1)
            g.DrawLine(Pen, 1, 1, 1, Me.Height - 2)
        End Using
        Using Pen As New Pen(SystemColors.ControlDark)
            g.DrawLine(Pen, 1, Me.Height - 2, Me.Width - 1, Me.Height - 2)
            g.DrawLine(Pen, Me.Width - 2, 1, Me.Width - 2, Me.Height - 2)
        End Using
        Using Pen As New Pen(SystemColors.ControlDarkDark)
            g.DrawLine(Pen, 0, Me.Height - 1, Me.Width, Me.Height - 1)
            g.DrawLine(Pen, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1)
        End Using
    End Sub

    ''' <summary>
    ''' Builds the status text as read size, sFrom, total size, then the percentage in brackets.
    ''' Both sizes are formatted by Functions.DiskSizeI.
    ''' </summary>
    Private Function StatText(ByVal nRead As ULong, ByVal nLength As Long, ByVal nPercent As Int32) As String
        Return Functions.DiskSizeI(nRead) & " " & sFrom & " " & Functions.DiskSizeI(nLength) & " KB (" & CStr(nPercent) & "%)"
    End Function

    Private Sub WebDownload_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Response As System.Net.WebResponse
        Dim wr As WebRequest
        Dim nLength As Long
        Dim nBytesWritten As UInt32
        Dim oStopwatch As Stopwatch
        Dim nDownloadCount As Int32
        Dim nPercent As Int32
        Dim buf As Byte()
        Dim bufCount As UInt32

        Try
            ' If creating the request or getting the response fails, the form closes with status 0
            ' before any file is created.
            wr = WebRequest.Create(sWebFile)
            If Not String.IsNullOrWhiteSpace(sProxy) Then
                Dim proxyObj As New WebProxy(sProxy, nPort)
                proxyObj.BypassProxyOnLocal = False
                wr.Proxy = proxyObj
            End If
            Response = wr.GetResponse
        Catch
            nDownloadStat = 0
            Me.Close()
            Return
        End Try

        ' This is -1 when the server sends no length. For example, 4096 / -1 * 100 gives -409600,
        ' which the clamp below turns into 0.
        nLength = Response.ContentLength

        Try
            lbStat.Text = StatText(0, nLength, 0)
        Catch
        End Try
        lbStat.Refresh()
        oStopwatch = New Stopwatch

        nDownloadCount = 0

        Try
        Using fs As New FileStream(sSaveFile, FileMode.Create)
            wr.Timeout = -1
            Me.Refresh()
            While True
                oStopwatch.Start()
                ' Each pass reads up to 4096 bytes. The label and the bar are updated before the
                ' end check, so the final state is shown before the form closes.
                ReDim buf(4095)
                bufCount = Response.GetResponseStream.Read(buf, 0, 4096)
                nBytesWritten += bufCount

                Try
                    ' Example: 8192 of 16384 bytes gives 50. With a length of 0 the division
                    ' yields Infinity or NaN, the conversion throws, and the previous percent is
                    ' kept.
                    nPercent = Convert.ToInt32(nBytesWritten / nLength * 100)
                Catch
                End Try
                Try
                    lbStat.Text = StatText(nBytesWritten, nLength, nPercent)
                Catch
                End Try


                ' The clamp keeps Value inside the bar's 0–100 range, so that setting it does not
                ' throw.
                If nPercent < 0 Then
                    nPercent = 0
                End If

                If nPercent > 100 Then
                    nPercent = 100
                End If

                ' Explicit Refresh calls are needed because this loop blocks the UI thread, so no
                ' normal repaint messages are processed.
                prbStat.Value = nPercent
                prbStat.Refresh()
                lbStat.Refresh()
                lbStat.Refresh()

                If bufCount = 0 Then
                    nDownloadStat = 1
                    Exit While
                Else
                    fs.Write(buf, 0, bufCount)
                End If

                oStopwatch.Stop()


                nDownloadCount += 1

                If nDownloadCount Mod 5 = 0 Then
                    Try
                        Dim DownloadRate = 4096 * 5 / (oStopwatch.ElapsedMilliseconds / 1000)
                    Catch ex As Exception
                    End Try
                    oStopwatch.Reset()
                End If
            End While
            Response.GetResponseStream.Close()
        End Using
        Catch
            ' Any read or write error ends with status 0. A partly written file stays at
            ' sSaveFile.
            nDownloadStat = 0
        Finally
            ' Runs on both paths, so the response is closed whether the loop ended normally or
            ' threw.
            Response.Close()
        End Try

        Me.Close()
    End Sub

    ''' <summary>
    ''' This hides Form.ShowDialog, so callers receive the 0/1 outcome instead of a DialogResult.
    ''' </summary>
    Public Shadows Function ShowDialog() As Int32

        MyBase.ShowDialog()
        Return nDownloadStat
    End Function

End Class
