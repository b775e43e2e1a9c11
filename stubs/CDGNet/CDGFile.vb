' Stand-in for CDGNet, a decoder of CD+G karaoke graphics. It really decodes the file: its 24-byte
' packets are applied, 300 to a second, to a 300 x 216 screen of indexes into a 16-colour table,
' following the public CD+G format. Only the members that the program calls are here.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace Global.CDGNet

    Public Class CDGFile
        Implements IDisposable

        Private Const PACKET_SIZE As Integer = 24
        Private Const PACKETS_PER_SECOND As Integer = 300
        Private Const SCREEN_WIDTH As Integer = 300
        Private Const SCREEN_HEIGHT As Integer = 216
        Private Const TILE_WIDTH As Integer = 6
        Private Const TILE_HEIGHT As Integer = 12

        'Instructions of the graphics command (9)
        Private Const CDG_COMMAND As Integer = 9
        Private Const MEMORY_PRESET As Integer = 1
        Private Const BORDER_PRESET As Integer = 2
        Private Const TILE_BLOCK As Integer = 6
        Private Const SCROLL_PRESET As Integer = 20
        Private Const SCROLL_COPY As Integer = 24
        Private Const DEFINE_TRANSPARENT As Integer = 28
        Private Const LOAD_COLORS_LOW As Integer = 30
        Private Const LOAD_COLORS_HIGH As Integer = 31
        Private Const TILE_BLOCK_XOR As Integer = 38

        Private bytPackets() As Byte
        ''' <summary>
        ''' The number of the first packet not yet applied.
        ''' </summary>
        Private intNextPacket As Integer
        Private bytScreen(SCREEN_WIDTH * SCREEN_HEIGHT - 1) As Byte
        Private ReadOnly intColors(15) As Integer
        Private intTransparent As Integer

        Public Sub New(ByVal cdgFileName As String)
            bytPackets = IO.File.ReadAllBytes(cdgFileName)
            Reset()
        End Sub

        ''' <summary>
        ''' Applies every packet before the time ms. An earlier time than the last one starts again
        ''' from the first packet with a cleared screen.
        ''' </summary>
        Public Sub renderAtPosition(ByVal ms As Long)
            SyncLock Me
                Dim lngTarget As Long = ms * PACKETS_PER_SECOND \ 1000
                If lngTarget < intNextPacket Then Reset()
                Do While intNextPacket < lngTarget AndAlso intNextPacket < bytPackets.Length \ PACKET_SIZE
                    ApplyPacket(intNextPacket * PACKET_SIZE)
                    intNextPacket += 1
                Loop
            End SyncLock
        End Sub

        ''' <summary>
        ''' The current screen in its colours. With makeTransparent the transparent colour, once a
        ''' packet has defined one, is left transparent.
        ''' </summary>
        Public Function RGBImage(Optional ByVal makeTransparent As Boolean = True) As Bitmap
            Dim intPixels(bytScreen.Length - 1) As Integer
            SyncLock Me
                For i As Integer = 0 To bytScreen.Length - 1
                    intPixels(i) = intColors(bytScreen(i))
                    If makeTransparent AndAlso bytScreen(i) = intTransparent Then intPixels(i) = intPixels(i) And &HFFFFFF
                Next
            End SyncLock

            Dim bmpScreen As New Bitmap(SCREEN_WIDTH, SCREEN_HEIGHT, PixelFormat.Format32bppArgb)
            Dim bdPixels As BitmapData = bmpScreen.LockBits(New Rectangle(0, 0, SCREEN_WIDTH, SCREEN_HEIGHT), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
            Marshal.Copy(intPixels, 0, bdPixels.Scan0, intPixels.Length)
            bmpScreen.UnlockBits(bdPixels)
            Return bmpScreen
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            SyncLock Me
                bytPackets = New Byte() {}
            End SyncLock
        End Sub

        Private Sub Reset()
            intNextPacket = 0
            Array.Clear(bytScreen, 0, bytScreen.Length)
            For i As Integer = 0 To 15
                intColors(i) = &HFF000000
            Next
            intTransparent = -1
        End Sub

        ''' <summary>
        ''' Applies one packet. Only the low 6 bits of each byte count, and only command 9 draws.
        ''' </summary>
        Private Sub ApplyPacket(ByVal intOffset As Integer)
            If (bytPackets(intOffset) And &H3F) <> CDG_COMMAND Then Exit Sub
            Dim d(15) As Integer
            For i As Integer = 0 To 15
                d(i) = bytPackets(intOffset + 4 + i) And &H3F
            Next

            Select Case bytPackets(intOffset + 1) And &H3F
                Case MEMORY_PRESET
                    For i As Integer = 0 To bytScreen.Length - 1
                        bytScreen(i) = d(0) And 15
                    Next
                Case BORDER_PRESET
                    For y As Integer = 0 To SCREEN_HEIGHT - 1
                        For x As Integer = 0 To SCREEN_WIDTH - 1
                            If x < TILE_WIDTH Or x >= SCREEN_WIDTH - TILE_WIDTH Or y < TILE_HEIGHT Or y >= SCREEN_HEIGHT - TILE_HEIGHT Then
                                bytScreen(y * SCREEN_WIDTH + x) = d(0) And 15
                            End If
                        Next
                    Next
                Case TILE_BLOCK, TILE_BLOCK_XOR
                    DrawTile(d, (bytPackets(intOffset + 1) And &H3F) = TILE_BLOCK_XOR)
                Case SCROLL_PRESET, SCROLL_COPY
                    Scroll(d, (bytPackets(intOffset + 1) And &H3F) = SCROLL_COPY)
                Case DEFINE_TRANSPARENT
                    intTransparent = d(0) And 15
                Case LOAD_COLORS_LOW, LOAD_COLORS_HIGH
                    Dim intFirst As Integer = If((bytPackets(intOffset + 1) And &H3F) = LOAD_COLORS_HIGH, 8, 0)
                    For i As Integer = 0 To 7
                        Dim intHigh As Integer = d(2 * i)
                        Dim intLow As Integer = d(2 * i + 1)
                        Dim intRed As Integer = (intHigh >> 2) And 15
                        Dim intGreen As Integer = ((intHigh And 3) << 2) Or ((intLow >> 4) And 3)
                        Dim intBlue As Integer = intLow And 15
                        intColors(intFirst + i) = &HFF000000 Or ((intRed * 17) << 16) Or ((intGreen * 17) << 8) Or (intBlue * 17)
                    Next
            End Select
        End Sub

        ''' <summary>
        ''' Draws a 6 x 12 tile: a set bit takes colour 1, a clear bit colour 0; with XOR the
        ''' pixel's index is XORed with that colour instead.
        ''' </summary>
        Private Sub DrawTile(ByVal d() As Integer, ByVal bXor As Boolean)
            Dim intRow As Integer = d(2) And 31
            Dim intColumn As Integer = d(3) And 63
            If intRow >= SCREEN_HEIGHT \ TILE_HEIGHT Or intColumn >= SCREEN_WIDTH \ TILE_WIDTH Then Exit Sub

            For y As Integer = 0 To TILE_HEIGHT - 1
                For x As Integer = 0 To TILE_WIDTH - 1
                    Dim intColor As Integer = If(((d(4 + y) >> (5 - x)) And 1) = 1, d(1) And 15, d(0) And 15)
                    Dim intPixel As Integer = (intRow * TILE_HEIGHT + y) * SCREEN_WIDTH + intColumn * TILE_WIDTH + x
                    If bXor Then intColor = bytScreen(intPixel) Xor intColor
                    bytScreen(intPixel) = intColor
                Next
            Next
        End Sub

        ''' <summary>
        ''' Moves the picture a tile's width right (1) or left (2) and a tile's height down (1) or
        ''' up (2). The strip that comes in is the colour d(0), or with copy the strip that went out.
        ''' </summary>
        Private Sub Scroll(ByVal d() As Integer, ByVal bCopy As Boolean)
            Dim intDX As Integer = Choose(((d(1) And &H30) >> 4) + 1, 0, TILE_WIDTH, -TILE_WIDTH, 0)
            Dim intDY As Integer = Choose(((d(2) And &H30) >> 4) + 1, 0, TILE_HEIGHT, -TILE_HEIGHT, 0)
            If intDX = 0 And intDY = 0 Then Exit Sub

            Dim bytScrolled(bytScreen.Length - 1) As Byte
            For y As Integer = 0 To SCREEN_HEIGHT - 1
                For x As Integer = 0 To SCREEN_WIDTH - 1
                    Dim intFromX As Integer = x - intDX
                    Dim intFromY As Integer = y - intDY
                    If intFromX >= 0 And intFromX < SCREEN_WIDTH And intFromY >= 0 And intFromY < SCREEN_HEIGHT Then
                        bytScrolled(y * SCREEN_WIDTH + x) = bytScreen(intFromY * SCREEN_WIDTH + intFromX)
                    ElseIf bCopy Then
                        bytScrolled(y * SCREEN_WIDTH + x) = bytScreen(((intFromY + SCREEN_HEIGHT) Mod SCREEN_HEIGHT) * SCREEN_WIDTH + (intFromX + SCREEN_WIDTH) Mod SCREEN_WIDTH)
                    Else
                        bytScrolled(y * SCREEN_WIDTH + x) = d(0) And 15
                    End If
                Next
            Next
            bytScreen = bytScrolled
        End Sub

    End Class

End Namespace
