' Stand-in for the LZMA SDK's SevenZip.Compression.LZMA Encoder and Decoder (not served): hands
' on to the managed LZMA coder in SharpSevenZip (SharpSevenZip.Sdk.Compression.Lzma).

Namespace Compression.LZMA

    Public NotInheritable Class Encoder
        Private ReadOnly oEncoder As New SharpSevenZip.Sdk.Compression.Lzma.Encoder()

        Public Sub WriteCoderProperties(ByVal oOutStream As Stream)
            oEncoder.WriteCoderProperties(oOutStream)
        End Sub

        Public Sub Code(ByVal oInStream As Stream, ByVal oOutStream As Stream, ByVal nInSize As Long, ByVal nOutSize As Long, ByVal oProgress As Object)
            oEncoder.Code(oInStream, oOutStream, nInSize, nOutSize, Nothing)
        End Sub
    End Class

    Public NotInheritable Class Decoder
        Private ReadOnly oDecoder As New SharpSevenZip.Sdk.Compression.Lzma.Decoder()

        Public Sub SetDecoderProperties(ByVal anProperties As Byte())
            oDecoder.SetDecoderProperties(anProperties)
        End Sub

        Public Sub Code(ByVal oInStream As Stream, ByVal oOutStream As Stream, ByVal nInSize As Long, ByVal nOutSize As Long, ByVal oProgress As Object)
            oDecoder.Code(oInStream, oOutStream, nInSize, nOutSize, Nothing)
        End Sub
    End Class

End Namespace
