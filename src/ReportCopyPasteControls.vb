''' <summary>
''' Puts the layout of the controls under a report root on the clipboard as text, one control a
''' line (type, name, parent, x, y, width, height, text, tab separated), so that another report
''' designer started with -cp can rebuild it.
''' </summary>
Public Class CopyPasteControls

    Public Shared Sub CopyControl2ClipBoard(ByVal oRoot As Control, ByVal bMarkedOnly As Boolean)
        Dim sb As New System.Text.StringBuilder
        AddControls(sb, oRoot, oRoot, bMarkedOnly)
        If sb.Length > 0 Then Clipboard.SetText(sb.ToString)
    End Sub

    Private Shared Sub AddControls(ByVal sb As System.Text.StringBuilder, ByVal oRoot As Control, ByVal oParent As Control, ByVal bMarkedOnly As Boolean)
        For Each oControl As Control In oParent.Controls
            Dim oMark As System.Reflection.PropertyInfo = oControl.GetType.GetProperty("Mark")
            If Not bMarkedOnly OrElse (oMark IsNot Nothing AndAlso CBool(oMark.GetValue(oControl, Nothing))) Then
                sb.AppendLine(String.Join(vbTab, oControl.GetType.ToString, oControl.Name, If(oParent Is oRoot, "", oParent.Name), oControl.Left, oControl.Top, oControl.Width, oControl.Height, oControl.Text.Replace(vbTab, " ").Replace(vbCrLf, " ")))
            End If
            If oControl.HasChildren Then AddControls(sb, oRoot, oControl, bMarkedOnly)
        Next
    End Sub

End Class
