' Tests of the Controls1 control library: DataField ranges, the read-only ComboBox and
' RichTextBoxPrintCtrl.Print over more than one page; and of the text check box grid cell.
Imports System.ComponentModel
Imports System.Drawing.Printing

Public Class ControlsTests

    ''' <summary>
    ''' Exposes the protected OnValidating so a test can run the field's check as leaving it would,
    ''' without moving focus.
    ''' </summary>
    Private Class CheckedField
        Inherits Controls1.DataField
        Public Sub Leave()
            OnValidating(New CancelEventArgs)
        End Sub
    End Class

    ''' <summary>
    ''' TypeKey feeds one key through OnKeyPress and reports Handled, which is true when the combo
    ''' swallowed the key.
    ''' </summary>
    Private Class KeyedCombo
        Inherits Controls1.ComboBox
        Public Function TypeKey(cKey As Char) As Boolean
            Dim e As New KeyPressEventArgs(cKey)
            OnKeyPress(e)
            Return e.Handled
        End Function
    End Class

    <Fact>
    Public Sub DataFieldPutsANumberOutsideItsRangeOnTheBound()
        ' Trace with range 400 to 999: 1200 is put on 999, and 12 is put on 400. Both Value and
        ' Text show the bound.
        Using df As New CheckedField
            df.MinValue = 400
            df.MaxValue = 999
            df.Value = "1200"
            df.Leave()
            Assert.Equal("999", df.Value)
            df.Value = "12"
            df.Leave()
            Assert.Equal("400", df.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DataFieldWithoutRangeKeepsAnyNumber()
        ' No MinValue or MaxValue is set, so the defaults clamp nothing.
        Using df As New CheckedField
            df.Value = "1200"
            df.Leave()
            Assert.Equal("1200", df.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ReadOnlyDataFieldShowsReadOnlyColorAndGetsItsColourBack()
        ' ReadOnlyField switches ReadOnly together with the colour. Turning it off brings back
        ' White, the BackColor set before, not some default.
        Using df As New Controls1.DataField
            df.BackColor = Color.White
            df.ReadOnlyColor = Color.Gold
            df.ReadOnlyField = True
            Assert.True(df.ReadOnly)
            Assert.Equal(Color.Gold, df.BackColor)
            df.ReadOnlyField = False
            Assert.False(df.ReadOnly)
            Assert.Equal(Color.White, df.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub ReadOnlyComboBoxTakesNoTyping()
        Using co As New KeyedCombo
            co.Items.AddRange(New Object() {"Nickel", "Kobalt"})
            co.ReadOnly = True
            Assert.True(co.TypeKey("K"c))
            co.ReadOnly = False
            Assert.False(co.TypeKey("K"c))
        End Using
    End Sub

    <Fact>
    Public Sub ComboBoxChoiceMadeInTheOpenListIsHeardOnceTheListCloses()
        ' The form is shown so the combo gets a window handle, which DroppedDown needs. DoEvents
        ' lets queued messages run before the check.
        Using oForm As New Form, co As New Controls1.ComboBox
            co.Items.AddRange(New Object() {"Fall 1", "Fall 2"})
            oForm.Controls.Add(co)
            oForm.Show()
            Dim lstClosedChoices As New List(Of Integer)
            ' The handler records an index only while the list is closed. The test expects exactly
            ' one such record, index 1, after the list closes.
            AddHandler co.SelectedIndexChanged, Sub()
                                                    If Not co.DroppedDown Then lstClosedChoices.Add(co.SelectedIndex)
                                                End Sub
            co.DroppedDown = True
            co.SelectedIndex = 1
            co.DroppedDown = False
            Application.DoEvents()
            Assert.Equal({1}, lstClosedChoices.ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub PrintGoesOnOnTheNextPageWhereThePageEnded()
        ' Thirty short lines joined by LF are printed into a 380 by 280 margin box of a 400 by 300
        ' bitmap.
        Using rt As New Controls1.RichTextBoxPrintCtrl, oPage As New Bitmap(400, 300)
            Dim asLines As New List(Of String)
            For n As Integer = 1 To 30
                asLines.Add("Zeile " & n.ToString)
            Next
            rt.Text = String.Join(vbLf, asLines)
            Dim nEnd As Integer = rt.TextLength
            Using g As Graphics = Graphics.FromImage(oPage)
                g.Clear(Color.White)
                Dim e As New PrintPageEventArgs(g, New Rectangle(10, 10, 380, 280), New Rectangle(0, 0, 400, 300), Nothing)
                ' Print returns the index of the first character it did not print. The asserts
                ' demand a break inside the text, right after a line feed.
                Dim nNext As Integer = rt.Print(0, nEnd, e)
                Assert.InRange(nNext, 1, nEnd - 1)
                Assert.Equal(vbLf, rt.Text.Substring(nNext - 1, 1))
                Assert.NotEqual(Color.White.ToArgb, FirstInkPixel(oPage))
                ' A second call starting at that index prints the rest and returns the end.
                Assert.Equal(nEnd, rt.Print(nNext, nEnd, e))
            End Using
        End Using
    End Sub

    ' A text check box cell paints its Text, in its colour, beside the box.
    <Fact>
    Public Sub TextCheckBoxCellPaintsItsText()
        ' AllowUserToAddRows is off, so the one added row is the only row and Rows(0) is it.
        Using oForm As New Form, tbl As New DataGridView With {.Size = New Size(300, 60), .AllowUserToAddRows = False}
            tbl.Columns.Add(New DataGridViewCheckBoxColumn With {.CellTemplate = New DataGridViewTextCheckBoxCell, .Width = 200})
            tbl.Rows.Add()
            With CType(tbl.Rows(0).Cells(0), DataGridViewTextCheckBoxCell)
                .Text = "Nickel"
                .Color = Color.Red
            End With
            oForm.Controls.Add(tbl)
            oForm.Show()
            Using oGrid As New Bitmap(tbl.Width, tbl.Height)
                tbl.DrawToBitmap(oGrid, New Rectangle(Point.Empty, tbl.Size))
                ' This passes only if some pixel is exactly Color.Red.
                Assert.Contains(Color.Red.ToArgb, From x In Enumerable.Range(0, oGrid.Width), y In Enumerable.Range(0, oGrid.Height) Select oGrid.GetPixel(x, y).ToArgb)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Scans row by row from the top for the first non-white pixel and returns its ARGB. It returns
    ''' white when the page is blank, so the caller's NotEqual fails if nothing was drawn.
    ''' </summary>
    Private Shared Function FirstInkPixel(oPage As Bitmap) As Integer
        For y As Integer = 0 To oPage.Height - 1
            For x As Integer = 0 To oPage.Width - 1
                If oPage.GetPixel(x, y).ToArgb <> Color.White.ToArgb Then Return oPage.GetPixel(x, y).ToArgb
            Next
        Next
        Return Color.White.ToArgb
    End Function

End Class
