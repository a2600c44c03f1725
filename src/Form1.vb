' Watches a folder of waterfall bitmaps and, on a one-second timer, reloads the newest one, checks
' each monitored frequency band for signal, and marks, logs and alarms on what it finds.
' OneSecondTimer_Tick drives the cycle. getHDSDRWaterfall picks the file.
' loadWaterFallIntoMainWindow copies it into the shared SPECTRUM bitmap and derives the
' frequency-to-pixel scale through initValues. loadFreqList reloads the monitors stored for the
' current LO, and detectSignals averages pixel levels inside each band. Monitors live in the fixed
' monitors array below lastMonitor and are saved per LO in a "<LO>.mon" file, while settings come
' from md4.ini at load and can be replaced through updateSettings.
Imports System.Drawing.Bitmap
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' One monitored band: centre freq and filterWidth in Hz, the average red level (activePower)
    ''' and the seconds (activeLength) that must both be exceeded, plus the last measured rxLength
    ''' and rxStatus shown in the list.
    ''' </summary>
    Public Structure monitorType

        Dim freq As Long
        Dim filterWidth As Long
        Dim activePower As Integer
        Dim activeLength As Integer
        Dim name As String
        Dim rxLength As Integer
        Dim rxStatus As String

    End Structure

    ''' <summary>
    ''' Untyped countdown of ticks until the next waterfall grab. It starts unset, which counts as
    ''' zero, so the first enabled tick grabs at once; after that it is reset to
    ''' iniWaterfallDuration.
    ''' </summary>
    Dim countDownToGrabWaterfall
    Dim statusText As String
    Dim driveStatus As String
    Dim driveLastSize As Long
    Dim driveSizeStr As String
    ''' <summary>
    ''' Working 32-bit copy of the current waterfall: detection reads its pixels and draws markers
    ''' on it, and the picture box displays it.
    ''' </summary>
    Dim SPECTRUM As System.Drawing.Bitmap
    Dim spectrumBandwith As Long
    Dim spectrumLO As Long
    Dim spectrumHalfBandwith As Long
    Dim spectrumFreqFrom As Long
    Dim spectrumFreqTo As Long
    Dim spectrumFilterWidth As Long
    Dim spectrumFileName As String
    ''' <summary>
    ''' Row index of the first all-white row found by findWhiteLine; rows above it are scanned for
    ''' signal, and the detection bar is drawn from it downward.
    ''' </summary>
    Dim spectrumWhiteLine As Long
    ''' <summary>
    ''' Bandwidth divided by image width, used to convert both ways between frequency and pixel
    ''' column.
    ''' </summary>
    Dim spectrumHzPerPixelX As Double
    Dim spectrumNumberOfPixelsForFilterWidth As Long
    Dim mouseAtFrequency As Long
    ''' <summary>
    ''' addMonitor fills at most indices 0 to 99; only indices below lastMonitor are in use.
    ''' </summary>
    Dim monitors(100) As monitorType
    Dim lastMonitor As Integer
    Dim iniPathToHDSDR As String
    Dim iniBandwidth As String
    Dim iniGrace As String
    Dim iniWaterfallDuration As String
    Dim iniAutoDeleteHDSDRWaterfall As Boolean
    Dim iniResetGrace As Boolean
    ''' <summary>
    ''' Seconds left during which new detections are not logged; set to iniGrace after an alarm and
    ''' counted down once per tick.
    ''' </summary>
    Dim gracePeriod As Long
    ''' <summary>
    ''' Number of upcoming waterfalls to skip after the LO changes; initValues sets it to 2 and the
    ''' tick decrements it.
    ''' </summary>
    Dim LO_JUST_CHANGED As Integer
    Dim autoDeleteWaterfallBmpCounter As Integer
    Dim updateTodayFileCounter As Integer

    ' Loads ini
    Private Sub loadSettings()

        Dim line As String

        ' Defaults used when md4.ini is absent or omits a key. iniPathToHDSDR must end with a
        ' backslash because file names are appended to it directly.
        iniPathToHDSDR = "C:\Users\YOU\Documents\HDSDR\"
        iniBandwidth = "6000000"
        iniGrace = "300"
        iniWaterfallDuration = "9"
        iniAutoDeleteHDSDRWaterfall = False
        autoDeleteWaterfallBmpCounter = 300
        iniResetGrace = False

        ' if no ini file then return
        If Dir("md4.ini") = "" Then
            Exit Sub
        End If

        Dim objReader As New System.IO.StreamReader("md4.ini")

        ' Each key is matched anywhere in the line, and its value is the text between the first
        ' and second "=", so a value containing "=" is cut there. Later lines override earlier
        ' ones, and the duration key is matched without its "=".
        Do While objReader.Peek() <> -1

            line = objReader.ReadLine()

            If InStr(line, "WATERFALL_DIR=") > 0 Then
                iniPathToHDSDR = Split(line, "=")(1)
            End If

            If InStr(line, "WATERFALL_DURATION") > 0 Then
                iniWaterfallDuration = Split(line, "=")(1)
            End If

            If InStr(line, "SPECTRUM_BANDWIDTH=") > 0 Then
                iniBandwidth = Split(line, "=")(1)
            End If

            If InStr(line, "ALERT_GRACE_PERIOD=") > 0 Then
                iniGrace = Split(line, "=")(1)
            End If

            If InStr(line, "DELETE_ALL_HDSDR_BMP=") > 0 Then
                ' CBool accepts "True", "False" or a number; any other text throws and stops
                ' loading.
                iniAutoDeleteHDSDRWaterfall = CBool(Split(line, "=")(1))
            End If

            If InStr(line, "RESET_GRACE_ON_LO_CHANGE=") > 0 Then
                iniResetGrace = CBool(Split(line, "=")(1))
            End If

        Loop

        objReader.Close()

    End Sub

    ' Add freq to list
    Private Sub addMonitor(ByVal freq As Long, ByVal filterWidth As Long, ByVal activePower As Integer, ByVal activeLength As Integer, ByVal name As String)

        ' Entries past index 99 are dropped without notice, so at most 100 monitors are held.
        If lastMonitor > 99 Then
            Exit Sub
        End If

        monitors(lastMonitor).freq = freq
        monitors(lastMonitor).filterWidth = filterWidth
        monitors(lastMonitor).activePower = activePower
        monitors(lastMonitor).activeLength = activeLength
        monitors(lastMonitor).name = name
        ' Measured values start empty; detectSignals fills them on its next pass.
        monitors(lastMonitor).rxLength = 0
        monitors(lastMonitor).rxStatus = ""
        lastMonitor = lastMonitor + 1

    End Sub

    '  add freq 
    Private Sub addMonitorViaUI(ByVal freq As Long, ByVal filterWidth As Long, ByVal activePower As Integer, ByVal activeLength As Integer, ByVal name As String)

        ' This order keeps the list box and the "<LO>.mon" file in step with the array before the
        ' confirmation box appears.
        addMonitor(freq, filterWidth, activePower, activeLength, name)

        populateMonitorList()

        saveFreqList()

        MsgBox("Added: IF Average Power > " & activePower & " FOR > " & activeLength & " Secs THEN Signal Detected on " & freq & " " & name)

    End Sub

    ' Fill the UI monitor list box
    Private Sub populateMonitorList()

        MonitorListBox.Items.Clear()
        ' Clearing the items drops the selection, so Delete stays disabled until
        ' MonitorListBox_SelectedIndexChanged enables it again.
        Me.DeleteButton.Enabled = False

        ' Each row is tab-separated: freq, filter width, power threshold, seconds threshold,
        ' measured seconds, status, name. Rows keep the array's indices, so entries marked -1
        ' still appear until the list is reloaded.
        For counter = 0 To lastMonitor - 1
            MonitorListBox.Items.Add(monitors(counter).freq & vbTab & _
                               monitors(counter).filterWidth & vbTab & _
                               monitors(counter).activePower & vbTab & _
                               monitors(counter).activeLength & vbTab & _
                               monitors(counter).rxLength & vbTab & _
                               monitors(counter).rxStatus & vbTab & _
                               monitors(counter).name)
        Next counter

    End Sub

    '  Save freq List
    Private Sub saveFreqList()

        Dim stringName As String
        Dim fileName As String

        ' The list belongs to the current LO, so changing LO switches to another file; before any
        ' waterfall has loaded, spectrumLO is 0 and the file is "0.mon".
        fileName = spectrumLO & ".mon"

        Dim objWriter As New System.IO.StreamWriter(fileName, False)

        For counter = 0 To lastMonitor - 1
            ' Entries with a freq of zero or below, such as those marked -1 by DeleteButton_Click,
            ' are left out, which makes a deletion permanent at the next load.
            If monitors(counter).freq > 0 Then
                ' Remove comma if user used them as it messes the csv
                stringName = monitors(counter).name
                stringName = Replace(stringName, ",", " ")
                stringName = Replace(stringName, ".", " ")
                ' Written as freq,filterWidth,activePower,activeLength,name, the layout
                ' loadFreqList splits on.
                objWriter.WriteLine(monitors(counter).freq & "," & _
                monitors(counter).filterWidth & "," & _
                monitors(counter).activePower & "," & _
                monitors(counter).activeLength & "," & _
                stringName)
            End If
        Next

        objWriter.Close()

    End Sub

    '  Load List from  file
    Private Sub loadFreqList()

        Dim res() As String
        Dim fileName As String

        fileName = spectrumLO & ".mon"
        ' Resetting lastMonitor first means a missing file leaves an empty list for this LO. This
        ' runs on every grab, so rxLength and rxStatus start blank on each pass.
        lastMonitor = 0


        ' if no file then return
        If Dir(fileName) = "" Then
            Exit Sub
        End If

        Dim objReader As New System.IO.StreamReader(fileName)
        Dim line As String

        Do While objReader.Peek() <> -1
            line = objReader.ReadLine()

            res = Split(line, ",")

            ' A line without exactly five fields keeps its first four numbers and gets an empty
            ' name.
            If res.Length = 5 Then
                addMonitor(CLng(res(0)), CLng(res(1)), CInt(res(2)), CInt(res(3)), res(4))
            Else
                addMonitor(CLng(res(0)), CLng(res(1)), CInt(res(2)), CInt(res(3)), "")
            End If

        Loop

        populateMonitorList()

        objReader.Close()

    End Sub

    ' Convert image into bitmap
    Private Function decodeImage(ByVal src As Image) As Bitmap

        ' Create a new Bitmap.
        Dim result As New Bitmap(src.Width, src.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

        ' Ensure the gif frame is drawn without any transparency or other weirdness.
        Using g As Graphics = Graphics.FromImage(result)
            g.DrawImage(src, 0, 0)
        End Using

        Return result


    End Function

    ' Extract LO from filename
    Public Function getLOFromFileName(fileName As String)

        Dim tmp As String

        ' Example: "a_b_c_7100kHz_d.bmp" splits to token 3 "7100kHz", which becomes "7100000". A
        ' name with fewer than four "_"-separated parts throws here. The result is returned as
        ' Object and converted by the caller.
        Dim tokens() As String = Split(fileName, "_")
        ' LO is in Token 3
        tmp = tokens(3)
        ' Remove KHz as we will want to deal with numbers later
        tmp = Replace(tmp, "kHz", "000")
        Return tmp

    End Function

    ' Check Disk
    Private Sub checkDrive()

        Dim driveLetter As String
        Dim freeSpace As Long
        Dim dRoot As DriveInfo

        ' Only the first character of the path is used; a path not starting with a letter leaves
        ' driveSizeStr unchanged.
        driveLetter = UCase(Mid(iniPathToHDSDR, 1, 1))

        ' Deal with bad path in ini 
        If driveLetter Like "[A-Z]" Then
            Try
                dRoot = New DriveInfo(driveLetter & ":")
            Catch ex As ArgumentException
                ' Mono refuses a drive that is not there, where Windows gives one that is not ready.
                dRoot = Nothing
            End Try
            If dRoot IsNot Nothing AndAlso dRoot.IsReady Then
                freeSpace = dRoot.AvailableFreeSpace
                If freeSpace = 0 Then
                    driveSizeStr = "0"
                Else
                    ' Example: 53687091200 free bytes divided by 1024 three times gives 50, shown
                    ' as "50GB".
                    driveSizeStr = Math.Round(freeSpace / 1024 / 1024 / 1024, 3) & "GB"
                End If
            Else
                driveStatus = "-1"
                ' Appears as -1 in today.log when the drive is missing or not ready.
                driveSizeStr = -1
            End If
        End If

    End Sub

    ' Init variables from HDSDR waterfall file name
    Private Sub initValues()

        Dim tmpLO As Long

        ' Disect File name to get LO and Spectrum width
        tmpLO = spectrumLO
        ' The text from the file name is converted to Long here. On the first load spectrumLO is
        ' 0, so any real LO counts as a change and the first two waterfalls are skipped.
        spectrumLO = getLOFromFileName(spectrumFileName)
        If spectrumLO <> tmpLO Then
            LO_JUST_CHANGED = 2
        End If

        ' The string setting converts implicitly; a non-numeric value throws, which
        ' loadWaterFallIntoMainWindow catches.
        spectrumBandwith = iniBandwidth
        spectrumHalfBandwith = spectrumBandwith / 2

        ' TextFilterWidth must hold a number, for the same reason.
        spectrumFilterWidth = CLng(TextFilterWidth.Text)

        spectrumFreqFrom = spectrumLO - spectrumHalfBandwith
        spectrumFreqTo = spectrumLO + spectrumHalfBandwith

        ' Work out spectrum variables
        spectrumHzPerPixelX = (spectrumBandwith) / SPECTRUM.Width

        spectrumNumberOfPixelsForFilterWidth = spectrumFilterWidth / spectrumHzPerPixelX

    End Sub

    ' Load HDSDR waterfall into window
    Private Sub loadWaterFallIntoMainWindow(ByVal fileNameAndPath As String)

        Dim imageFromFile As System.Drawing.Image = Nothing

        'Remove previous bitmap (if any) and show new one, set some preset that are not in the .ini but needed
        ' First if image is already loaded
        If Not IsNothing(SPECTRUM) Then
            ' Need to remove image from picture box first, if not Image Lock error occurs
            WaterFallMain.Image = Nothing
            ' Detaching first and then disposing frees the old bitmap before the next one is
            ' built.
            SPECTRUM.Dispose()
            SPECTRUM = Nothing
        End If

        ' Any failure from loading through findWhiteLine is only reported in statusText. If the
        ' load itself failed, SPECTRUM stays Nothing, and the tick then skips detection.
        Try

            ' Load Image file
            imageFromFile = System.Drawing.Image.FromFile(System.IO.Path.GetFullPath(fileNameAndPath))

            ' Convert gif into bitmap
            SPECTRUM = decodeImage(imageFromFile)

            ' Show Waterfall in UI
            WaterFallMain.Image = SPECTRUM
            ' Sizing the picture box to the image makes mouse coordinates equal bitmap pixels,
            ' which MouseMove and MouseDown rely on.
            WaterFallMain.Width = SPECTRUM.Width
            WaterFallMain.Height = SPECTRUM.Height

            ' Clean memory and set to nothing
            imageFromFile.Dispose()
            imageFromFile = Nothing

            ' initValues needs SPECTRUM.Width, moveWindowControls needs the resized picture box,
            ' and findWhiteLine needs the new pixels, so they run after the load in this order.
            initValues()

            moveWindowControls()

            findWhiteLine()

        Catch ex As Exception

            ' Clean memory and set to nothing
            If Not IsNothing(imageFromFile) Then
                imageFromFile.Dispose()
                imageFromFile = Nothing
            End If

            statusText = "Error in loadWaterFallIntoMainWindow"

        End Try

    End Sub

    ' Find whiteline
    Private Sub findWhiteLine()

        Dim notWhite As Boolean

        ' Scans rows from the top and stops at the first row whose first 81 columns all have
        ' brightness times 10 rounding to 10, that is about 0.95 or more. Setting vy to the height
        ' ends the loop; if no row qualifies, the previous value stays.
        For vy = 0 To SPECTRUM.Height - 1
            notWhite = True
            For vx = 0 To 80
                If Math.Round(SPECTRUM.GetPixel(vx, vy).GetBrightness * 10, 0) < 10 Then
                    notWhite = False
                End If
            Next vx
            If notWhite Then
                spectrumWhiteLine = vy
                vy = SPECTRUM.Height
            End If
        Next vy

    End Sub

    ' Move UI elements so that waterfall is not overlapping
    Private Sub moveWindowControls()

        ' Each control moves to 10 pixels below the resized waterfall and keeps its horizontal
        ' position.
        TextRealtimeFreq.Location = New Point(TextRealtimeFreq.Location.X, WaterFallMain.Location.Y + WaterFallMain.Height + 10)
        TextRealtimePower.Location = New Point(TextRealtimePower.Location.X, WaterFallMain.Location.Y + WaterFallMain.Height + 10)
        Label4.Location = New Point(Label4.Location.X, WaterFallMain.Location.Y + WaterFallMain.Height + 10)
        Label6.Location = New Point(Label6.Location.X, WaterFallMain.Location.Y + WaterFallMain.Height + 10)
        filenameLabel.Location = New Point(filenameLabel.Location.X, WaterFallMain.Location.Y + WaterFallMain.Height + 10)
        Me.RefButton.Location = New Point(Me.RefButton.Location.X, WaterFallMain.Location.Y + WaterFallMain.Height + 10)

    End Sub

    '  Clip for spec X
    Private Function spectrumXPixelClip(ByVal pixel As Long)

        ' Keeps a column within 0 to Width-1 so GetPixel and SetPixel stay in range.
        If pixel < 0 Then
            spectrumXPixelClip = 0
        Else
            If pixel > SPECTRUM.Width - 1 Then
                spectrumXPixelClip = SPECTRUM.Width - 1
            Else
                spectrumXPixelClip = pixel
            End If
        End If

    End Function

    '  freq to pixel 
    Private Function convertFreqToPixel(ByVal freq As Long)

        Dim pixelX As Long

        ' Example with the initValues figures: 7100000 minus 4100000 is 3000000, and dividing by
        ' 5000 gives column 600. The result is not clipped, and assigning it to Long rounds it to
        ' an integer.
        pixelX = (freq - spectrumFreqFrom) / spectrumHzPerPixelX

        convertFreqToPixel = pixelX

    End Function

    ' Detect Algo here
    Private Sub detectSignals()

        Dim scanLineX As Long
        Dim scanLineY As Long
        Dim pixelStartX As Long
        Dim pixelStopX As Long
        Dim activeLength As Long
        Dim sampledValue As Long
        Dim averageValue As Long
        Dim ActiveFlag As Boolean
        Dim recmon4FileName As String

        ActiveFlag = False

        ' Used as the name of the saved annotated waterfall and in the log's file column.
        recmon4FileName = Replace(spectrumFileName, "HDSDR_", "MD4_")

        For counter = 0 To lastMonitor - 1
            ' Check Start and Stop Pixel are low
            Try
                ' pixelStopX is the lower-frequency edge and pixelStartX the upper one, both
                ' clipped to the image. A band wholly left of the image clips both to 0, one wholly
                ' right clips both to the last column.
                pixelStartX = convertFreqToPixel(monitors(counter).freq)
                pixelStopX = spectrumXPixelClip(convertFreqToPixel(monitors(counter).freq - monitors(counter).filterWidth / 2))
                pixelStartX = spectrumXPixelClip(convertFreqToPixel(monitors(counter).freq + monitors(counter).filterWidth / 2))
            Catch ex As Exception
                pixelStopX = 0
                pixelStartX = 0
            End Try

            ' Both edges at 0 or both at the last column mean the band is off the image or the
            ' conversion threw. Nothing is scanned or marked then.
            If pixelStopX = pixelStartX And (pixelStartX = 0 Or pixelStartX = SPECTRUM.Width - 1) Then
                monitors(counter).rxStatus = "Out of Range"
            Else


                activeLength = 0

                ' Only rows above the white line hold waterfall data; each row counts as one time
                ' slice.
                For scanLineY = 0 To spectrumWhiteLine - 1

                    sampledValue = 0

                    ' Red values from the lower edge through the upper edge are summed, and the
                    ' average is taken at the last column. Example: columns 598 to 602 are 5
                    ' pixels, so a sum of 600 averages 120 and is active when activePower is below
                    ' 120.
                    For scanLineX = pixelStopX To pixelStartX

                        ' Work Out Low Pixel Level Average for this scanline 
                        sampledValue = sampledValue + SPECTRUM.GetPixel(scanLineX, scanLineY).R

                        If scanLineX = pixelStartX Then

                            ' A single-column band uses its sum directly.
                            If (pixelStartX - pixelStopX) = 0 Then
                                averageValue = sampledValue
                            Else
                                averageValue = sampledValue / (pixelStartX - pixelStopX + 1)
                            End If

                            ' Red marks an active row and green a quiet one. Both are drawn on the
                            ' two edge columns and on the column just inside each.
                            If averageValue > monitors(counter).activePower Then
                                SPECTRUM.SetPixel(pixelStopX, scanLineY, Color.Red)
                                SPECTRUM.SetPixel(pixelStopX + 1, scanLineY, Color.Red)
                                SPECTRUM.SetPixel(pixelStartX, scanLineY, Color.Red)
                                SPECTRUM.SetPixel(pixelStartX - 1, scanLineY, Color.Red)
                                activeLength = activeLength + 1
                            Else
                                SPECTRUM.SetPixel(pixelStopX, scanLineY, Color.Green)
                                SPECTRUM.SetPixel(pixelStopX + 1, scanLineY, Color.Green)
                                SPECTRUM.SetPixel(pixelStartX, scanLineY, Color.Green)
                                SPECTRUM.SetPixel(pixelStartX - 1, scanLineY, Color.Green)
                            End If
                        End If

                    Next scanLineX


                Next scanLineY

                activeLength = Math.Round(CDbl(iniWaterfallDuration) / (spectrumWhiteLine - 1) * activeLength, 0)
                monitors(counter).rxLength = activeLength
                monitors(counter).rxStatus = ""

                If activeLength > monitors(counter).activeLength Then

                    ' Draws an 11-row yellow bar across the band, starting at the white line.
                    For scanLineY = spectrumWhiteLine To spectrumWhiteLine + 10

                        For scanLineX = pixelStopX To pixelStartX
                            SPECTRUM.SetPixel(scanLineX, scanLineY, Color.Yellow)
                            monitors(counter).rxStatus = monitors(counter).name & " Signal Detected"
                        Next scanLineX

                    Next scanLineY

                    ' gracePeriod is only raised after the loop, so every monitor detected in the
                    ' same pass is logged. Each entry is appended to logs\<date>.LOG as time,
                    ' freq, seconds, file name and monitor name.
                    If gracePeriod = 0 Then
                        Dim objWriter As New System.IO.StreamWriter(".\logs\" & Format(Now(), "yyyy-MM-dd") & ".LOG", True)
                        objWriter.WriteLine(Now & "," & monitors(counter).freq & "," & activeLength & "," & recmon4FileName & "," & monitors(counter).name)
                        objWriter.Close()
                        RecentBox1.Items.Add(Now() & vbTab & monitors(counter).name & " " & monitors(counter).freq)
                        RecentBox1.SelectedIndex = RecentBox1.Items.Count - 1
                    End If

                    ActiveFlag = True
                End If

            End If
        Next counter

        ' One grace period, image save and alarm per pass, however many monitors fired.
        If ActiveFlag And gracePeriod = 0 Then

            ' The string converts to Long, and the tick then counts it down once per second.
            gracePeriod = iniGrace
            Me.graceLabel.Text = iniGrace

            Try
                ' Saves the marked-up image; failures are ignored so the alarm still sounds.
                Me.WaterFallMain.Image.Save(System.IO.Path.GetFullPath(".\logs\" & recmon4FileName))
                ' Always save just latest alarm regardless of grace
                Me.WaterFallMain.Image.Save("alarmlatest.bmp")
            Catch ex As Exception

            End Try

            If Me.alarmChk.Checked Then
                If Dir("alarm.wav") <> "" Then
                    My.Computer.Audio.Play("alarm.wav")
                End If
            End If

        End If

        ' Reassigning the image makes the picture box show the markers drawn with SetPixel.
        Me.WaterFallMain.Image = SPECTRUM

        populateMonitorList()

    End Sub

    '  Mouse click on Bitmap 
    Private Sub WaterFallMain_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles WaterFallMain.MouseDown

        ' Marks both band edges for the current filter width around the clicked column over all
        ' scanned rows. Example: with a 2-pixel filter width, a click at x=600 marks columns 599
        ' and 601.
        For vy = 0 To spectrumWhiteLine - 1
            SPECTRUM.SetPixel(spectrumXPixelClip(e.X - spectrumNumberOfPixelsForFilterWidth / 2), vy, Color.Yellow)
            SPECTRUM.SetPixel(spectrumXPixelClip(e.X + spectrumNumberOfPixelsForFilterWidth / 2), vy, Color.Yellow)
        Next vy

        Me.WaterFallMain.Image = SPECTRUM

        ' The frequency comes from the text MouseMove last wrote, not from e.X. All the text boxes
        ' are converted implicitly and must hold numbers.
        addMonitorViaUI(TextRealtimeFreq.Text, TextFilterWidth.Text, TextPower.Text, TextActive.Text, TextBoxName.Text)

    End Sub

    '  Mouse Move on Bitmap 
    Private Sub WaterFallMain_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles WaterFallMain.MouseMove

        ' Ignores moves before any waterfall has loaded or outside the bitmap, so GetPixel stays
        ' in range.
        If IsNothing(SPECTRUM) OrElse Not New Rectangle(0, 0, SPECTRUM.Width, SPECTRUM.Height).Contains(e.Location) Then
            Exit Sub
        End If

        ' Example: x=600 gives 4100000 + 5000 * 600 = 7100000 Hz.
        mouseAtFrequency = Math.Round(spectrumFreqFrom + spectrumHzPerPixelX * e.X, 0)

        ' The red channel is the value detectSignals compares with activePower.
        Me.TextRealtimePower.Text = SPECTRUM.GetPixel(e.X, e.Y).R
        Me.TextRealtimeFreq.Text = mouseAtFrequency

    End Sub

    ' Get HDSDR Waterfall 
    Private Sub getHDSDRWaterfall()

        ' Check waterfall path exists
        If Dir(iniPathToHDSDR) = "" Then
            ' Reached when Dir finds nothing at the folder path, whether the folder is missing or
            ' holds no files.
            Exit Sub
        Else
            waitPicture.Visible = False
        End If

        Dim specificFolder As New System.IO.DirectoryInfo(iniPathToHDSDR)

        ' CreationTime
        Dim files_SortedDate = _
                specificFolder.GetFiles().OrderBy(Function(f) f.LastWriteTime)

        ' Goes newest first by last write time, loads the first waterfall bitmap created less than
        ' a minute ago, and stops. If none qualifies, the not-found state below is shown.
        For Each file As System.IO.FileInfo In files_SortedDate.Reverse
            If InStr(file.Name, "HDSDR_") > 0 And InStr(file.Name, ".bmp") > 0 Then

                ' Exit after findind 1st file
                ' file must have a minimum 1 minute
                If file.CreationTime.AddMinutes(1) > Now() Then

                    ' Update File Name
                    Me.filenameLabel.Text = file.Name
                    spectrumFileName = file.Name

                    ' Show the bitmap
                    Me.WaterFallMain.Visible = True

                    ' Load Waterfall
                    loadWaterFallIntoMainWindow(iniPathToHDSDR & file.Name)

                    Me.RefButton.Enabled = True
                    Exit Sub

                End If
            End If
        Next

        ' set filename label to NOT FOUND
        Me.filenameLabel.Text = "No HDSDR Waterfall: Check setup and/or do CTRL+SHIFT+W in HDSDR "
        ' An empty name tells the tick not to run detection.
        spectrumFileName = ""
        waitPicture.Visible = True

        ' Do not show the bitmap
        Me.WaterFallMain.Visible = False

    End Sub

    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        lastMonitor = 0
        statusText = "Init"
        ' loadSettings, called next, sets this counter to 300, so that is the value the tick
        ' starts from.
        autoDeleteWaterfallBmpCounter = 5
        LO_JUST_CHANGED = 0

        loadSettings()
        createLogsDirectoryIfRequired()

    End Sub

    '  Delete Freq in Monitor 
    Private Sub DeleteButton_Click(sender As System.Object, e As System.EventArgs) Handles DeleteButton.Click

        ' Only marks the entry; saveFreqList then leaves it out of the file. Delete is enabled
        ' only after a selection, and list rows keep array indices, so SelectedIndex addresses the
        ' right entry.
        monitors(MonitorListBox.SelectedIndex).freq = -1

        saveFreqList()
        populateMonitorList()

    End Sub

    '  Select in Monitor 
    Private Sub MonitorListBox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles MonitorListBox.SelectedIndexChanged

        Me.DeleteButton.Enabled = True

    End Sub

    '  Delete ALL Freqs in Monitor 
    Private Sub DeleteALLButton_Click(sender As System.Object, e As System.EventArgs) Handles DeleteALLButton.Click

        ' Saving an empty list overwrites the current LO's file.
        lastMonitor = 0

        saveFreqList()
        populateMonitorList()

        MsgBox("Deleted")

    End Sub

    ' One Second Timer Tick 
    Private Sub OneSecondTimer_Tick(sender As System.Object, e As System.EventArgs) Handles OneSecondTimer.Tick

        If Not Me.DetectorON.Checked Then
            Exit Sub
        End If

        ' The timer stays off while the tick works so ticks cannot overlap. If something throws,
        ' it remains off with "OFF" shown until onOffLabel_Click restarts it.
        OneSecondTimer.Enabled = False
        onOffLabel.Text = "OFF"

        ' Grace Period
        If gracePeriod > 0 Then
            gracePeriod = gracePeriod - 1
        End If

        Me.graceLabel.Text = gracePeriod

        countDownToGrabWaterfall = countDownToGrabWaterfall - 1

        ' With a duration of 9, a grab happens every 9 ticks.
        If countDownToGrabWaterfall < 1 Then

            countDownToGrabWaterfall = iniWaterfallDuration
            spectrumFileName = ""

            ' Reset Filename so if error occurs we know
            Me.RefButton.Enabled = False

            ' First Grab Water fall from HDSDR
            getHDSDRWaterfall()

            ' Handle Detect Algo here
            If spectrumFileName <> "" And Not IsNothing(SPECTRUM) Then

                ' Runs only when a waterfall was found and loaded. The list is reloaded each time
                ' so it matches a possibly new LO.
                loadFreqList()

                ' ignore next waterfall if LO just changed
                If LO_JUST_CHANGED = 0 Then
                    statusText = ""
                    detectSignals()
                Else
                    statusText = "Waterfall ignored LO just changed"
                    LO_JUST_CHANGED = LO_JUST_CHANGED - 1
                    If LO_JUST_CHANGED < 0 Then
                        LO_JUST_CHANGED = 0
                    End If
                    ' Also update grace period if asked for ini
                    If iniResetGrace Then
                        ' While waterfalls are being skipped, this optionally ends the grace
                        ' period so detections on the new LO are logged at once.
                        gracePeriod = 0
                        Me.graceLabel.Text = gracePeriod
                    End If
                End If
            End If

        End If

        ' today.log is rewritten on the first tick and then every 181 ticks while the detector is
        ' on.
        If updateTodayFileCounter < 1 Then
            updateTodayFileCounter = 180
            updateTodayFile()
        Else
            updateTodayFileCounter = updateTodayFileCounter - 1
        End If

        ' Deletion comes due every 301 ticks and runs only when the setting is on.
        If autoDeleteWaterfallBmpCounter < 1 Then
            autoDeleteWaterfallBmpCounter = 300
            ' Delete all HDSDR BMP but only is enabled in ini
            If iniAutoDeleteHDSDRWaterfall Then
                deleteHDSDRWaterfalls()
            End If
        Else
            autoDeleteWaterfallBmpCounter = autoDeleteWaterfallBmpCounter - 1
        End If

        ' The title shows the current frequency span and the last status.
        Me.Text = "MD4 HDSDR From: " & spectrumFreqFrom & " LO: " & spectrumLO & " To: " & spectrumFreqTo & " | " & statusText

        OneSecondTimer.Enabled = True
        onOffLabel.Text = "ON"


    End Sub

    ' Create a file today.log
    Private Sub updateTodayFile()

        Dim line As String
        Dim fileName As String

        checkDrive()

        ' Replaced each time with one line of time, free space and the current file label,
        ' followed by a copy of today's detection log if it exists.
        Dim objWriterToday As New System.IO.StreamWriter("today.log", False)

        fileName = Format(Now(), "yyyy-MM-dd") & ".LOG"

        objWriterToday.WriteLine(Now & " " & driveSizeStr & " " & filenameLabel.Text)

        If Dir(".\logs\" & fileName) <> "" Then

            Dim objReader As New System.IO.StreamReader(".\logs\" & fileName)

            Do While objReader.Peek() <> -1
                line = objReader.ReadLine()
                objWriterToday.WriteLine(line)
            Loop

            objReader.Close()
        End If

        objWriterToday.Close()

    End Sub

    '  Delete all HDSDR Waterfall bmp
    Private Sub deleteHDSDRWaterfalls()

        ' Only delete if ini setting says so
        If Not iniAutoDeleteHDSDRWaterfall Then
            Exit Sub
        End If

        ' Check waterfall path exists
        If Dir(iniPathToHDSDR) = "" Then
            Exit Sub
        End If

        Dim specificFolder As New System.IO.DirectoryInfo(iniPathToHDSDR)

        ' CreationTime
        Dim files_SortedDate = _
                specificFolder.GetFiles().OrderBy(Function(f) f.LastWriteTime)

        For Each file As System.IO.FileInfo In files_SortedDate
            If InStr(file.Name, "HDSDR_") > 0 And InStr(file.Name, ".bmp") > 0 Then

                ' Delete file if creation is older than 1 minute
                If file.CreationTime.AddMinutes(1) < Now() Then
                    Try
                        Kill(iniPathToHDSDR & file.Name)
                    Catch ex As Exception
                    End Try
                End If
            End If
        Next

    End Sub

    Private Sub onOffLabel_Click(sender As System.Object, e As System.EventArgs) Handles onOffLabel.Click

        ' Restarts a timer left off by a tick that stopped before re-enabling it.
        If Me.onOffLabel.Text = "OFF" Then
            OneSecondTimer.Enabled = True
            onOffLabel.Text = "ON"
        End If

    End Sub

    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Form2.Show()

        Try
            ' Brings Form2 to the front by its title; a failure is ignored.
            AppActivate(Form2.Text)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label13_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        Setup.Show()
        ' Fills the setup form with the current in-memory settings.
        Setup.TextGrace.Text = iniGrace
        Setup.pathToHDSDR.Text = iniPathToHDSDR
        Setup.TextBandwidth.Text = iniBandwidth
        Setup.TextWaterfallDuration.Text = iniWaterfallDuration

        If iniAutoDeleteHDSDRWaterfall Then
            Setup.CheckBox1.Checked = True
        Else
            Setup.CheckBox1.Checked = False
        End If

        If iniResetGrace Then
            Setup.resetGraceCheck.Checked = True
        Else
            Setup.resetGraceCheck.Checked = False
        End If

        Exit Sub

    End Sub

    '  Create logs directory
    Public Sub createLogsDirectoryIfRequired()

        ' If Not exist then create 
        Dim path As String
        path = ".\logs"
        ' The path is relative to the working directory; detectSignals and updateTodayFile write
        ' and read under it.
        If Not System.IO.Directory.Exists(path) Then
            System.IO.Directory.CreateDirectory(path)
        End If

    End Sub

    ' update settings
    Public Sub updateSettings(ByVal grace As String, ByVal bandwidth As String, ByVal duration As String, ByVal pathTo As String, ByVal autoDelete As Boolean, ByVal resetGrace As Boolean)

        ' New values apply when next used: bandwidth at the next initValues, duration at the next
        ' countdown reset, and grace at the next alarm. Nothing is written to md4.ini here.
        iniBandwidth = bandwidth
        iniGrace = grace
        iniPathToHDSDR = pathTo
        iniWaterfallDuration = duration
        iniAutoDeleteHDSDRWaterfall = autoDelete
        iniResetGrace = resetGrace

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)

        checkDrive()

    End Sub

    Private Sub Label13_Click_1(sender As System.Object, e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub Button3_Click_1(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        Me.RecentBox1.Items.Clear()

    End Sub

    ' Save reference bmp
    Private Sub RefButton_Click(sender As System.Object, e As System.EventArgs) Handles RefButton.Click

        Dim filename As String

        ' Keeps one reference image per LO, including any markers drawn on it.
        filename = spectrumLO & "_ref.bmp"

        Try
            Me.WaterFallMain.Image.Save(filename)
            MsgBox("Saved reference waterfall to " & filename)
        Catch ex As Exception
            MsgBox("Error saving waterfall to " & filename)
        End Try

    End Sub

End Class
