Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Takes an MP3+G song out of its .zip archive.
''' </summary>
Public Class Unzip

    ''' <summary>
    ''' Extracts the archive's .cdg file and its .mp3 into strFolder and returns the path of the .cdg
    ''' file, or "" when the archive holds none. Both files get the .cdg file's base name and lower
    ''' case extensions, so the .mp3 is found beside the .cdg.
    ''' </summary>
    Public Shared Function UnzipMP3GFiles(ByVal strZipFile As String, ByVal strFolder As String) As String
        Dim cdgEntry As ZipEntry = Nothing
        Dim mp3Entry As ZipEntry = Nothing

        Using zfSong As New ZipFile(strZipFile)
            For Each zeEntry As ZipEntry In zfSong
                If zeEntry.IsFile Then
                    Select Case Path.GetExtension(zeEntry.Name).ToLower
                        Case ".cdg"
                            If cdgEntry Is Nothing Then cdgEntry = zeEntry
                        Case ".mp3"
                            If mp3Entry Is Nothing Then mp3Entry = zeEntry
                    End Select
                End If
            Next

            If cdgEntry Is Nothing Then Return ""

            Dim strBaseName As String = Path.Combine(strFolder, Path.GetFileNameWithoutExtension(cdgEntry.Name))
            ExtractEntry(zfSong, cdgEntry, strBaseName & ".cdg")
            If mp3Entry IsNot Nothing Then ExtractEntry(zfSong, mp3Entry, strBaseName & ".mp3")
            Return strBaseName & ".cdg"
        End Using
    End Function

    Private Shared Sub ExtractEntry(ByVal zfSong As ZipFile, ByVal zeEntry As ZipEntry, ByVal strFileName As String)
        Using sIn As Stream = zfSong.GetInputStream(zeEntry), sOut As New FileStream(strFileName, FileMode.Create)
            sIn.CopyTo(sOut)
        End Using
    End Sub

End Class
