' Tests of the HTML conversion that the HTML exports (Database.WriteHTMLData, lists) rest on.
Public Class HtmlTests

    <Fact>
    Public Sub EncodeThenDecodeGivesTheTextBack()
        Dim sText As String = "<b>Müller & Söhne</b> ""Epikutantest"""
        ' The input holds tags, an ampersand, double quotes and umlauts, so every kind of escape
        ' is exercised.
        Dim sHtml As String = HTMLConverter.HTMLEncode(sText)
        Assert.DoesNotContain("<b>", sHtml)
        Assert.Contains("&amp;", sHtml)
        ' "&amp;lt;" would mean "<" had been escaped twice. The encoder must escape each character
        ' once.
        Assert.DoesNotContain("&amp;lt;", sHtml)
        Assert.Equal(sText, HTMLConverter.HTMLDecode(sHtml))
    End Sub

    <Fact>
    Public Sub TableBecomesOneRowPerLine()
        Dim asTable()() As String = {New String() {"Nickel", "++"}, New String() {"Kobalt", "-"}}
        Dim sHtml As String = HTMLConverter.Table2Html(asTable, True)
        ' Two inner arrays give exactly two "<tr" matches, found case-insensitively.
        Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(sHtml, "<tr", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Count)
        Assert.Contains("Kobalt", sHtml)
    End Sub

    <Fact>
    Public Sub SanitizerDisarmsEventHandlersAndScriptSchemes()
        ' Handlers appear in lower and mixed case and with both quote styles, next to vbscript:
        ' and data: links.
        Dim sHtml As String = "<p onclick=""markieren()"">Nickel</p><img src=""a.png"" OnError='ersetzen()'>" &
            "<a href=""vbscript:Befund"">x</a><a href=""data:text/html,Befund"">y</a>"
        ' Both variants must pass the same checks, including the removal of script schemes from
        ' links.
        For Each sClean As String In {Functions.KillBadHTMLScripts(sHtml), Functions.KillBadHTMLScriptsWithoutLinks(sHtml)}
            Assert.Contains("Nickel</p>", sClean)
            Assert.DoesNotContain("onclick", sClean, StringComparison.OrdinalIgnoreCase)
            Assert.DoesNotContain("onerror", sClean, StringComparison.OrdinalIgnoreCase)
            Assert.DoesNotContain("vbscript:", sClean, StringComparison.OrdinalIgnoreCase)
            Assert.DoesNotContain("data:", sClean, StringComparison.OrdinalIgnoreCase)
        Next
    End Sub

    <Fact>
    Public Sub SanitizerEndsOnATagStartWithoutClosingBracket()
        ' Text cut off inside a tag; the unmended loop never ended, so it runs on a task.
        Dim oTask As Task(Of String()) = Task.Run(Function() New String() {
            Functions.KillBadHTMLScripts("Befund <link rel=stylesheet"),
            Functions.KillBadHTMLScriptsWithoutLinks("Befund <embed src=a.swf"),
            Functions.KillBadHTMLScripts("Befund <style")})
        ' Wait returns False after 10 seconds if the calls do not return, so the test fails
        ' instead of hanging.
        Assert.True(oTask.Wait(10000))
        ' The unclosed tag and all text after it are dropped, keeping the trailing space of
        ' "Befund ".
        Assert.Equal({"Befund ", "Befund ", "Befund "}, oTask.Result)
    End Sub

End Class
