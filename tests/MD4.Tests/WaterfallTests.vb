Imports SdrWaterfall

''' <summary>Grab, monitors and detection, on waterfalls from the SDR stand-in.</summary>
Public Class WaterfallTests

    ''' <summary>The pixel of 7150000 Hz on a 7100 kHz waterfall: 6 MHz over 1200 pixels from 4100000.</summary>
    Const SIGNAL_X As Integer = 610

    Private Function TodaysLog() As String()
        ' The log is named by today's date, so it holds only detections from this run.
        Return File.ReadAllLines(Path.Combine("logs", Format(Now, "yyyy-MM-dd") & ".LOG"))
    End Function

    <Fact>
    Public Sub GrabShowsNewestWaterfallAndReadsItsLO()
        Dim waterfalls = NewWorkFolder()
        Dim old = Program.WriteWaterfall(waterfalls, 3500, {})
        File.SetLastWriteTime(old, Now.AddMinutes(-2))
        Dim main = StartOn(waterfalls)
        ' The only waterfall is two minutes old and is not shown, so the wait picture stays up.
        Tick(main)
        Assert.StartsWith("No HDSDR Waterfall", main.filenameLabel.Text)
        Assert.True(main.waitPicture.Visible)

        Dim fresh = Program.WriteWaterfall(waterfalls, 7100, {})
        Tick(main, 9)
        Assert.Equal(Path.GetFileName(fresh), main.filenameLabel.Text)
        Assert.False(main.waitPicture.Visible)
        Assert.Equal(New Size(1200, 112), main.WaterFallMain.Image.Size)
        Assert.Equal(91L, Field(main, "spectrumWhiteLine"))
        ' The first waterfall after the LO changes from 0 is not used for detection.
        Assert.Equal("MD4 HDSDR From: 4100000 LO: 7100000 To: 10100000 | Waterfall ignored LO just changed", main.Text)
    End Sub

    <Fact>
    Public Sub ClickAddsMonitorThatReloadsFromMonFile()
        Dim waterfalls = NewWorkFolder()
        Program.WriteWaterfall(waterfalls, 7100, {"7150000:40"})
        Dim main = StartOn(waterfalls)
        Tick(main)
        ' x 610, y 5 falls inside the band, which fills rows 0 to 39 in a column of five pixels
        ' around 610.
        Invoke(main.WaterFallMain, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, SIGNAL_X, 5, 0))
        Assert.Equal("7150000", main.TextRealtimeFreq.Text)
        Assert.Equal("255", main.TextRealtimePower.Text)
        ' A move below the bitmap, as Mono sends when the box shrinks to a new waterfall, is ignored.
        Invoke(main.WaterFallMain, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, SIGNAL_X, 300, 0))
        Assert.Equal("7150000", main.TextRealtimeFreq.Text)

        main.TextBoxName.Text = "Meteor, west. scatter"
        ' A left click adds a monitor at the pointed frequency, with 50000, 70 and 1. In the file
        ' each comma and full stop of the name becomes a space, while the message keeps the name
        ' as typed.
        Dim messages = Answering(Sub() Invoke(main.WaterFallMain, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, SIGNAL_X, 5, 0)))
        Assert.Equal({"Added: IF Average Power > 70 FOR > 1 Secs THEN Signal Detected on 7150000 Meteor, west. scatter"}, messages)
        Assert.Equal({"7150000,50000,70,1,Meteor  west  scatter"}, File.ReadAllLines("7100000.mon"))

        main.MonitorListBox.Items.Clear()
        Tick(main, 9)
        Assert.Equal("7150000" & vbTab & "50000" & vbTab & "70" & vbTab & "1" & vbTab & "0" & vbTab & vbTab & "Meteor  west  scatter", main.MonitorListBox.Items(0))
    End Sub

    <Fact>
    Public Sub DetectionLogsLongSignalsOnceAGracePeriod()
        Dim waterfalls = NewWorkFolder()
        Program.WriteWaterfall(waterfalls, 7100, {"7150000:40", "9000000:5"})
        Dim main = StartOn(waterfalls)
        ' Below (1 MHz) and Above (25 MHz) lie outside 4100000 to 10100000. Short's band at
        ' 9000000 Hz is only 5 rows tall, against 40 rows for Long.
        File.WriteAllLines("7100000.mon", {"7150000,50000,70,1,Long", "9000000,50000,70,1,Short", "1000000,50000,70,1,Below", "25000000,50000,70,1,Above", "7150000,30000,200,1,Under"})
        ' Grabs at ticks 1 and 10 detect nothing, since the first follows the LO change. The third
        ' grab, nine ticks later, finds Long.
        Tick(main, 10)
        Assert.Empty(main.RecentBox1.Items)
        Answering(Sub() Tick(main, 9))

        Dim log = TodaysLog()
        Assert.Single(log)
        Assert.Matches("^[^,]+,7150000,4,MD4_\d{8}_\d{6}Z_7100kHz_W\.bmp,Long$", log(0))
        ' The fourth field names a copy of the waterfall saved under logs.
        Assert.True(File.Exists(Path.Combine("logs", log(0).Split(","c)(3))))
        Assert.True(File.Exists("alarmlatest.bmp"))
        Assert.Single(main.RecentBox1.Items)
        Assert.EndsWith("Long 7150000", main.RecentBox1.Items(0))
        Dim rows = main.MonitorListBox.Items.Cast(Of String)().ToArray()
        Assert.EndsWith("4" & vbTab & "Long Signal Detected" & vbTab & "Long", rows(0))
        Assert.EndsWith("0" & vbTab & vbTab & "Short", rows(1))
        Assert.EndsWith("Out of Range" & vbTab & "Below", rows(2))
        Assert.EndsWith("Out of Range" & vbTab & "Above", rows(3))
        ' Five band columns at 255 and two of noise average under 200, over all seven columns.
        Assert.EndsWith("0" & vbTab & vbTab & "Under", rows(4))
        ' Yellow (255,255,0) is not the band's colour (255,230,0), so the window itself marked the
        ' signal's column below the white line.
        Assert.Equal(Color.Yellow.ToArgb(), CType(main.WaterFallMain.Image, Bitmap).GetPixel(SIGNAL_X, 95).ToArgb())
        Assert.Equal("300", main.graceLabel.Text)

        ' Within the grace period the next detection is marked but not logged.
        Tick(main, 9)
        Assert.Single(TodaysLog())
        Assert.Single(main.RecentBox1.Items)
        Assert.Contains("Long Signal Detected", main.MonitorListBox.Items(0))
    End Sub

    <Fact>
    Public Sub NewLOLoadsItsMonitorsSkipsTwoWaterfallsAndResetsGrace()
        Dim waterfalls = NewWorkFolder()
        Dim first = Program.WriteWaterfall(waterfalls, 7100, {"7150000:40"})
        Dim main = StartOn(waterfalls, "RESET_GRACE_ON_LO_CHANGE=TRUE")
        File.WriteAllLines("7100000.mon", {"7150000,50000,70,1,Seven"})
        File.WriteAllLines("3500000.mon", {"3550000,50000,70,1,Three"})
        ' The third grab detects Seven and starts a grace period of 300.
        Answering(Sub() Tick(main, 19))
        Assert.Single(main.RecentBox1.Items)
        Assert.Equal("300", main.graceLabel.Text)

        ' With the 7100 kHz file gone, the only waterfall left is the new 3500 kHz one.
        File.Delete(first)
        Program.WriteWaterfall(waterfalls, 3500, {"3550000:40"})
        ' The new LO loads 3500000.mon, skips this waterfall and resets the grace period to 0
        ' because of RESET_GRACE_ON_LO_CHANGE.
        Tick(main, 9)
        Assert.Single(main.MonitorListBox.Items)
        Assert.EndsWith("Three", main.MonitorListBox.Items(0))
        Assert.EndsWith("| Waterfall ignored LO just changed", main.Text)
        Assert.Equal("0", main.graceLabel.Text)
        ' The second waterfall at the new LO is skipped as well. Only the third one detects Three
        ' and adds it as the second recent event.
        Tick(main, 9)
        Assert.Single(main.RecentBox1.Items)
        Answering(Sub() Tick(main, 9))
        Assert.EndsWith("Three 3550000", main.RecentBox1.Items(1))
    End Sub

End Class
