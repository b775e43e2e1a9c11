Imports System.Collections.Generic
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Writes the tiny song files that the tests play: silent MP3s, CD+G graphics and .zip songs.
''' </summary>
Public Module Media

    ''' <summary>
    ''' A silent MPEG-1 Layer III file, mono at 44100 Hz and 32 kbit/s: each 104-byte frame holds
    ''' 1152 samples with no sound data.
    ''' </summary>
    Public Sub WriteMp3(ByVal fileName As String, ByVal seconds As Double)
        Dim bytFrame(103) As Byte
        bytFrame(0) = &HFF : bytFrame(1) = &HFB : bytFrame(2) = &H10 : bytFrame(3) = &HC0
        Using fsMp3 As New FileStream(fileName, FileMode.Create)
            For i As Integer = 1 To CInt(Math.Ceiling(seconds * 44100 / 1152))
                fsMp3.Write(bytFrame, 0, bytFrame.Length)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' One CD+G packet: command 9, the instruction and up to 16 data bytes.
    ''' </summary>
    Public Function Packet(ByVal instruction As Integer, ParamArray data() As Integer) As Byte()
        Dim bytPacket(23) As Byte
        bytPacket(0) = 9
        bytPacket(1) = CByte(instruction)
        For i As Integer = 0 To data.Length - 1
            bytPacket(4 + i) = CByte(data(i))
        Next
        Return bytPacket
    End Function

    ''' <summary>
    ''' Colour entry data for a Load Colour Table packet: red, green and blue from 0 to 15.
    ''' </summary>
    Public Function Colour(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As Integer()
        Return {(red << 2) Or (green >> 2), ((green And 3) << 4) Or blue}
    End Function

    ''' <summary>
    ''' Writes packets as a .cdg file; a Nothing packet is an empty one (no graphics).
    ''' </summary>
    Public Sub WriteCdg(ByVal fileName As String, ByVal packets As IEnumerable(Of Byte()))
        Using fsCdg As New FileStream(fileName, FileMode.Create)
            For Each bytPacket As Byte() In packets
                fsCdg.Write(If(bytPacket, New Byte(23) {}), 0, 24)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' A song: "name.cdg" beside "name.mp3" in folder, the screen filled with colour 1 (red) at once.
    ''' Returns the .cdg file's path.
    ''' </summary>
    Public Function WriteSong(ByVal folder As String, ByVal name As String, ByVal seconds As Double) As String
        Directory.CreateDirectory(folder)
        Dim strCdg As String = Path.Combine(folder, name & ".cdg")
        WriteCdg(strCdg, {Packet(30, Colour(0, 0, 0).Concat(Colour(15, 0, 0)).ToArray), Packet(1, 1)})
        WriteMp3(Path.ChangeExtension(strCdg, ".mp3"), seconds)
        Return strCdg
    End Function

    ''' <summary>
    ''' Two background images, bg1.png and bg2.png, and the music Interlude.mp3 in folder for the
    ''' intermission screen. Returns the images' paths.
    ''' </summary>
    Public Function WriteIntermissionFiles(ByVal folder As String) As String()
        Dim strImages() As String = {Path.Combine(folder, "bg1.png"), Path.Combine(folder, "bg2.png")}
        For Each strImage As String In strImages
            Using bmpImage As New Bitmap(8, 8)
                bmpImage.Save(strImage, Imaging.ImageFormat.Png)
            End Using
        Next
        WriteMp3(Path.Combine(folder, "Interlude.mp3"), 1)
        Return strImages
    End Function

    ''' <summary>
    ''' The files put in a .zip archive under their own names.
    ''' </summary>
    Public Sub WriteZip(ByVal zipName As String, ParamArray files() As String)
        Using zfSong As ZipFile = ZipFile.Create(zipName)
            zfSong.BeginUpdate()
            For Each strFile As String In files
                zfSong.Add(strFile, Path.GetFileName(strFile))
            Next
            zfSong.CommitUpdate()
        End Using
    End Sub

End Module
