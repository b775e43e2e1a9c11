' Stand-in for BASS (Bass.Net's Un4seen.Bass namespace). There is no sound device here and no sound
' comes out: a stream is an MP3 file whose real length is learnt by decoding it with NLayer, and a
' playing channel's position follows a clock. Lengths and positions are bytes of 32-bit float
' samples, as BASS gives them for a BASS_SAMPLE_FLOAT stream. Only the members that the program
' calls are here.
Imports System.Collections.Generic
Imports System.Diagnostics

Namespace Global.Un4seen.Bass

    <Flags()>
    Public Enum BASSFlag
        BASS_DEFAULT = 0
        BASS_SAMPLE_LOOP = 4
        BASS_MUSIC_LOOP = 4
        BASS_SAMPLE_FLOAT = 256
        BASS_FX_FREESOURCE = &H10000
        BASS_MUSIC_PRESCAN = &H20000
        BASS_STREAM_DECODE = &H200000
    End Enum

    Public Enum BASSActive
        BASS_ACTIVE_STOPPED = 0
        BASS_ACTIVE_PLAYING = 1
        BASS_ACTIVE_PAUSED = 3
    End Enum

    Public Enum BASSAttribute
        BASS_ATTRIB_VOL = 2
        BASS_ATTRIB_TEMPO_PITCH = &H10001
    End Enum

    <Flags()>
    Public Enum BASSInit
        BASS_DEVICE_DEFAULT = 0
    End Enum

    Public Enum BASSError
        BASS_OK = 0
        BASS_ERROR_FILEOPEN = 2
        BASS_ERROR_HANDLE = 5
        BASS_ERROR_INIT = 8
        BASS_ERROR_FILEFORM = 41
    End Enum

    Public NotInheritable Class BassNet

        Public Shared Property OmitCheckVersion As Boolean

        Public Shared Sub Registration(ByVal eMail As String, ByVal registrationKey As String)
        End Sub

    End Class

    Public NotInheritable Class Bass

        ''' <summary>
        ''' One stream: its decoded length, the clock that moves its position while it plays, and
        ''' the attributes and flags that were set on it.
        ''' </summary>
        Friend Class Channel
            Public LengthBytes As Long
            Public BytesPerSecond As Double
            Public Flags As BASSFlag
            Public Source As Channel
            Public ReadOnly Attributes As New Dictionary(Of BASSAttribute, Single)
            Public ReadOnly Clock As New Stopwatch
            Public StartSeconds As Double

            Public Function Seconds() As Double
                Dim dblSeconds As Double = StartSeconds + Clock.Elapsed.TotalSeconds
                Dim dblLength As Double = LengthBytes / BytesPerSecond
                If dblSeconds < dblLength Then Return dblSeconds
                If (Flags And BASSFlag.BASS_SAMPLE_LOOP) = BASSFlag.BASS_SAMPLE_LOOP Then Return dblSeconds Mod dblLength
                Return dblLength
            End Function
        End Class

        Private Shared ReadOnly Channels As New Dictionary(Of Integer, Channel)
        Private Shared intNextHandle As Integer = 1
        Private Shared bInitialized As Boolean
        Private Shared errLast As BASSError = BASSError.BASS_OK

        Public Shared Function BASS_Init(ByVal device As Integer, ByVal freq As Integer, ByVal flags As BASSInit, ByVal win As IntPtr) As Boolean
            bInitialized = True
            errLast = BASSError.BASS_OK
            Return True
        End Function

        Public Shared Function BASS_Free() As Boolean
            SyncLock Channels
                Channels.Clear()
            End SyncLock
            bInitialized = False
            Return True
        End Function

        ''' <summary>
        ''' Stops the output: every playing channel is paused where it is.
        ''' </summary>
        Public Shared Function BASS_Stop() As Boolean
            SyncLock Channels
                For Each chnl As Channel In Channels.Values
                    chnl.Clock.Stop()
                Next
            End SyncLock
            Return True
        End Function

        Public Shared Function BASS_ErrorGetCode() As BASSError
            Return errLast
        End Function

        ''' <summary>
        ''' Opens an MP3 file and decodes it whole to learn its length. Returns 0 for a file that
        ''' cannot be opened or decoded.
        ''' </summary>
        Public Shared Function BASS_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            If Not bInitialized Then Return Fail(BASSError.BASS_ERROR_INIT)
            If Not IO.File.Exists(file) Then Return Fail(BASSError.BASS_ERROR_FILEOPEN)

            Dim chnl As New Channel With {.Flags = flags}
            Try
                Using mpgFile As New NLayer.MpegFile(file)
                    Dim sngBuffer(8191) As Single
                    Dim lngSamples As Long = 0
                    Dim intRead As Integer = mpgFile.ReadSamples(sngBuffer, 0, sngBuffer.Length)
                    Do While intRead > 0
                        lngSamples += intRead
                        intRead = mpgFile.ReadSamples(sngBuffer, 0, sngBuffer.Length)
                    Loop
                    chnl.LengthBytes = lngSamples * 4
                    chnl.BytesPerSecond = mpgFile.SampleRate * mpgFile.Channels * 4
                End Using
            Catch ex As Exception
                Return Fail(BASSError.BASS_ERROR_FILEFORM)
            End Try
            If chnl.LengthBytes = 0 Then Return Fail(BASSError.BASS_ERROR_FILEFORM)

            Return AddChannel(chnl)
        End Function

        Friend Shared Function AddChannel(ByVal chnl As Channel) As Integer
            SyncLock Channels
                Dim intHandle As Integer = intNextHandle
                intNextHandle += 1
                Channels(intHandle) = chnl
                errLast = BASSError.BASS_OK
                Return intHandle
            End SyncLock
        End Function

        Friend Shared Function Fail(ByVal errCode As BASSError) As Integer
            errLast = errCode
            Return 0
        End Function

        Friend Shared Function GetChannel(ByVal handle As Integer) As Channel
            SyncLock Channels
                Dim chnl As Channel = Nothing
                If Channels.TryGetValue(handle, chnl) Then
                    errLast = BASSError.BASS_OK
                Else
                    errLast = BASSError.BASS_ERROR_HANDLE
                End If
                Return chnl
            End SyncLock
        End Function

        ''' <summary>
        ''' Frees the stream and, when it was made with BASS_FX_FREESOURCE, the stream under it.
        ''' </summary>
        Public Shared Function BASS_StreamFree(ByVal handle As Integer) As Boolean
            SyncLock Channels
                Dim chnl As Channel = GetChannel(handle)
                If chnl Is Nothing Then Return False
                Channels.Remove(handle)
                If chnl.Source IsNot Nothing AndAlso (chnl.Flags And BASSFlag.BASS_FX_FREESOURCE) = BASSFlag.BASS_FX_FREESOURCE Then
                    For Each intSource As Integer In New List(Of Integer)(Channels.Keys)
                        If Channels(intSource) Is chnl.Source Then Channels.Remove(intSource)
                    Next
                End If
                Return True
            End SyncLock
        End Function

        ''' <summary>
        ''' Starts the clock; with restart the position goes back to the start first.
        ''' </summary>
        Public Shared Function BASS_ChannelPlay(ByVal handle As Integer, ByVal restart As Boolean) As Boolean
            SyncLock Channels
                Dim chnl As Channel = GetChannel(handle)
                If chnl Is Nothing Then Return False
                If restart OrElse BASS_ChannelIsActive(handle) = BASSActive.BASS_ACTIVE_STOPPED Then
                    chnl.StartSeconds = 0
                    chnl.Clock.Reset()
                End If
                chnl.Clock.Start()
                Return True
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelPause(ByVal handle As Integer) As Boolean
            SyncLock Channels
                Dim chnl As Channel = GetChannel(handle)
                If chnl Is Nothing OrElse Not chnl.Clock.IsRunning Then Return False
                chnl.Clock.Stop()
                Return True
            End SyncLock
        End Function

        ''' <summary>
        ''' A channel at its end reports stopped unless its loop flag is set.
        ''' </summary>
        Public Shared Function BASS_ChannelIsActive(ByVal handle As Integer) As BASSActive
            SyncLock Channels
                Dim chnl As Channel = GetChannel(handle)
                If chnl Is Nothing Then Return BASSActive.BASS_ACTIVE_STOPPED
                If chnl.Seconds() >= chnl.LengthBytes / chnl.BytesPerSecond Then Return BASSActive.BASS_ACTIVE_STOPPED
                If chnl.Clock.IsRunning Then Return BASSActive.BASS_ACTIVE_PLAYING
                If chnl.Clock.Elapsed > TimeSpan.Zero OrElse chnl.StartSeconds > 0 Then Return BASSActive.BASS_ACTIVE_PAUSED
                Return BASSActive.BASS_ACTIVE_STOPPED
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelGetLength(ByVal handle As Integer) As Long
            Dim chnl As Channel = GetChannel(handle)
            If chnl Is Nothing Then Return -1
            Return chnl.LengthBytes
        End Function

        Public Shared Function BASS_ChannelGetPosition(ByVal handle As Integer) As Long
            SyncLock Channels
                Dim chnl As Channel = GetChannel(handle)
                If chnl Is Nothing Then Return -1
                Return CLng(chnl.Seconds() * chnl.BytesPerSecond)
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelSetPosition(ByVal handle As Integer, ByVal seconds As Double) As Boolean
            SyncLock Channels
                Dim chnl As Channel = GetChannel(handle)
                If chnl Is Nothing OrElse seconds < 0 OrElse seconds > chnl.LengthBytes / chnl.BytesPerSecond Then Return False
                chnl.StartSeconds = seconds
                If chnl.Clock.IsRunning Then chnl.Clock.Restart() Else chnl.Clock.Reset()
                Return True
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelBytes2Seconds(ByVal handle As Integer, ByVal pos As Long) As Double
            Dim chnl As Channel = GetChannel(handle)
            If chnl Is Nothing OrElse pos < 0 Then Return -1
            Return pos / chnl.BytesPerSecond
        End Function

        ''' <summary>
        ''' Keeps the attribute: the volume from 0 to 1, the tempo pitch in semitones.
        ''' </summary>
        Public Shared Function BASS_ChannelSetAttribute(ByVal handle As Integer, ByVal attrib As BASSAttribute, ByVal value As Single) As Boolean
            SyncLock Channels
                Dim chnl As Channel = GetChannel(handle)
                If chnl Is Nothing Then Return False
                chnl.Attributes(attrib) = value
                Return True
            End SyncLock
        End Function

        ''' <summary>
        ''' Sets the flags in mask to those in flags and returns the channel's flags afterwards;
        ''' a mask of 0 only reads them.
        ''' </summary>
        Public Shared Function BASS_ChannelFlags(ByVal handle As Integer, ByVal flags As BASSFlag, ByVal mask As BASSFlag) As BASSFlag
            SyncLock Channels
                Dim chnl As Channel = GetChannel(handle)
                If chnl Is Nothing Then Return CType(-1, BASSFlag)
                chnl.Flags = (chnl.Flags And Not mask) Or (flags And mask)
                Return chnl.Flags
            End SyncLock
        End Function

    End Class

End Namespace
