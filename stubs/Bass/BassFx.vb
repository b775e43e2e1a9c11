' Stand-in for the bass_fx add-on (Bass.Net's Un4seen.Bass.AddOn.Fx namespace). No sound comes out:
' a tempo stream is a channel over its source stream, with the source's length, and it keeps the
' pitch that is set on it. Only the members that the program calls are here.
Namespace Global.Un4seen.Bass.AddOn.Fx

    Public NotInheritable Class BassFx

        ''' <summary>
        ''' Wraps a decoding stream in a playable tempo stream; 0 for a stream that does not exist.
        ''' </summary>
        Public Shared Function BASS_FX_TempoCreate(ByVal channel As Integer, ByVal flags As BASSFlag) As Integer
            Dim chnlSource As Bass.Channel = Bass.GetChannel(channel)
            If chnlSource Is Nothing Then Return Bass.Fail(BASSError.BASS_ERROR_HANDLE)
            Return Bass.AddChannel(New Bass.Channel With {
                .Source = chnlSource,
                .Flags = flags,
                .LengthBytes = chnlSource.LengthBytes,
                .BytesPerSecond = chnlSource.BytesPerSecond})
        End Function

    End Class

End Namespace
