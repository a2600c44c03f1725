' Stand-in for the SDR receiver program (HDSDR) and its radio, which are not on this machine. It
' saves waterfall screenshots the way that program does and the way MD4 reads them: 24-bit BMP files
' named HDSDR_yyyyMMdd_HHmmssZ_<LO>kHz_W.bmp, SPAN Hz centred on the LO across the width, a noise
' floor above a white line, and a bright band for each signal, from the top down.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Threading

Public Module Program

    Public Const SPAN As Long = 6000000
    Public Const WIDTH As Integer = 1200
    ''' <summary>The white line's row: 91 rows of waterfall above it, 20 rows below.</summary>
    Public Const WHITE_LINE As Integer = 91
    Const HEIGHT As Integer = WHITE_LINE + 21
    Const BAND_PIXELS As Integer = 5

    ReadOnly noise As New Random()

    ''' <summary>
    ''' Usage: SdrWaterfall folder LO-in-kHz [frequency-in-Hz:rows ...] [count [seconds]]. Writes
    ''' count files (1 by default), seconds apart (5 by default).
    ''' </summary>
    Public Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("Usage: SdrWaterfall folder LO-in-kHz [frequency-in-Hz:rows ...] [count [seconds]]")
            Return 2
        End If
        Dim signals = args.Skip(2).Where(Function(a) a.Contains(":")).ToArray()
        Dim numbers = args.Skip(2).Where(Function(a) Not a.Contains(":")).Select(Function(a) CInt(a)).ToArray()
        Dim count = If(numbers.Length > 0, numbers(0), 1)
        Dim seconds = If(numbers.Length > 1, numbers(1), 5)
        For i = 1 To count
            Console.WriteLine(WriteWaterfall(args(0), CLng(args(1)), signals))
            If i < count Then Thread.Sleep(seconds * 1000)
        Next
        Return 0
    End Function

    ''' <summary>Saves one waterfall and returns its path.</summary>
    Public Function WriteWaterfall(folder As String, loKHz As Long, signals As String()) As String
        Dim fromHz = loKHz * 1000 - SPAN \ 2
        Using picture As New Bitmap(WIDTH, HEIGHT, PixelFormat.Format24bppRgb)
            For y = 0 To HEIGHT - 1
                For x = 0 To WIDTH - 1
                    If y = WHITE_LINE Then
                        picture.SetPixel(x, y, Color.White)
                    Else
                        Dim level = noise.Next(0, 40)
                        picture.SetPixel(x, y, Color.FromArgb(level, level, 60 + level))
                    End If
                Next
            Next
            For Each signal In signals
                Dim parts = signal.Split(":"c)
                Dim centre = CInt((CLng(parts(0)) - fromHz) * WIDTH \ SPAN)
                For y = 0 To Math.Min(CInt(parts(1)), WHITE_LINE) - 1
                    For x = Math.Max(0, centre - BAND_PIXELS \ 2) To Math.Min(WIDTH - 1, centre + BAND_PIXELS \ 2)
                        picture.SetPixel(x, y, Color.FromArgb(255, 230, 0))
                    Next
                Next
            Next
            Directory.CreateDirectory(folder)
            Dim name = "HDSDR_" & DateTime.UtcNow.ToString("yyyyMMdd_HHmmss") & "Z_" & loKHz & "kHz_W.bmp"
            Dim path = System.IO.Path.Combine(folder, name)
            picture.Save(path, ImageFormat.Bmp)
            Return path
        End Using
    End Function

End Module
