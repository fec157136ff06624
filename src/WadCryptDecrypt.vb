''' <summary>
''' Handlers that rewrite the editor's text in place: one pair runs it through Crypt's compress and
''' Base64 calls and back, the other switches between showing raw RTF markup and rendering it.
''' </summary>
Public Class WadCryptDecrypt

    'Verschlüsselt die im Editor angegebenen Daten
    Private Sub pbCrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCrypt.Click
        Try
            ' Compression runs before encoding, so decrypting must decode first; if either call
            ' throws, the text stays unchanged.
            dfEditor.Text = Crypt.Base64EncodeBinary(Crypt.CompressString(dfEditor.Text, False))
        Catch : End Try
    End Sub

    'Entschlüsselt die im Editor angegebenen Daten
    Private Sub pbDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDecrypt.Click
        Try
            ' Reverses the crypt steps in opposite order, passing the same False argument.
            dfEditor.Text = Crypt.DecompressString(Crypt.Base64DecodeBinary(dfEditor.Text), False)
        Catch : End Try
    End Sub

    Private Sub pbTextToRtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTextToRtf.Click
        Try
            ' Shows the editor's markup itself as plain text.
            dfEditor.Text = dfEditor.Rtf
        Catch : End Try
    End Sub

    Private Sub pbRtfToText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRtfToText.Click
        Try
            ' Reads the current text as markup; if that throws, the editor keeps its content.
            dfEditor.Rtf = dfEditor.Text
        Catch : End Try
    End Sub
End Class
