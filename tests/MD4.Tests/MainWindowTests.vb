Imports SdrWaterfall

''' <summary>The main window's start, timer, buttons and files.</summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartReadsIniAndMakesLogs()
        ' Each line is written into md4.ini in a fresh working folder. The asserts below show that
        ' the window keeps these settings as the raw strings, such as "4" and "60".
        NewWorkFolder("WATERFALL_DIR=/nowhere/", "WATERFALL_DURATION=4", "ALERT_GRACE_PERIOD=60")
        Dim main = StartMainWindow()
        Assert.True(Directory.Exists("logs"))
        Assert.Equal("/nowhere/", Field(main, "iniPathToHDSDR"))
        Assert.Equal("4", Field(main, "iniWaterfallDuration"))
        Assert.Equal("60", Field(main, "iniGrace"))
        ' The first tick already grabs. With nothing to find in /nowhere/, the title keeps zero
        ' frequencies and the Init state.
        Tick(main)
        Assert.Equal("ON", main.onOffLabel.Text)
        Assert.Equal("MD4 HDSDR From: 0 LO: 0 To: 0 | Init", main.Text)
        Assert.Equal("Waiting Waterfall", main.filenameLabel.Text)
    End Sub

    <Fact>
    Public Sub TodayLogHasStatusLineAndTodaysLog()
        ' Without md4.ini the waterfall folder is on C:, a drive that is not there.
        NewWorkFolder()
        Dim main = StartMainWindow()
        ' The day's log is named after today's date as yyyy-MM-dd. It is written before the first
        ' tick, so that tick copies its lines into today.log below a status line.
        File.WriteAllLines(Path.Combine("logs", Format(Now, "yyyy-MM-dd") & ".LOG"), {"first detection", "second detection"})
        Tick(main)
        Dim lines = File.ReadAllLines("today.log")
        Assert.Matches("^.+ -1 Waiting Waterfall$", lines(0))
        Assert.Equal({"first detection", "second detection"}, lines.Skip(1))
        Assert.Equal("ON", main.onOffLabel.Text)
    End Sub

    <Fact>
    Public Sub DeleteMonitorAndDeleteAll()
        Dim waterfalls = NewWorkFolder()
        ' Writes a noise-only waterfall for a 7100 kHz LO. Its monitors live in 7100000.mon, named
        ' by the LO in Hz.
        Program.WriteWaterfall(waterfalls, 7100, {})
        Dim main = StartOn(waterfalls)
        File.WriteAllLines("7100000.mon", {"7150000,50000,70,1,One", "7250000,50000,70,1,Two"})
        Tick(main)
        main.MonitorListBox.SelectedIndex = 0
        Click(main.DeleteButton)
        Assert.Equal({"7250000,50000,70,1,Two"}, File.ReadAllLines("7100000.mon"))
        ' Nine more ticks bring the next grab, which rebuilds the list from the shortened .mon
        ' file.
        Tick(main, 9)
        Assert.Single(main.MonitorListBox.Items)
        Assert.EndsWith("Two", main.MonitorListBox.Items(0))

        ' Delete All shows one message box and leaves 7100000.mon in place, only emptied.
        Assert.Equal({"Deleted"}, Answering(Sub() Click(main.DeleteALLButton)))
        Assert.Empty(File.ReadAllLines("7100000.mon"))
        Assert.Empty(main.MonitorListBox.Items)
    End Sub

    <Fact>
    Public Sub EnableAndRestartOfStoppedTimer()
        Dim waterfalls = NewWorkFolder()
        Program.WriteWaterfall(waterfalls, 7100, {})
        Dim main = StartOn(waterfalls)
        main.DetectorON.Checked = False
        Tick(main)
        Assert.Equal("Meteor Detector for HDSDR", main.Text)
        Assert.Equal("Waiting Waterfall", main.filenameLabel.Text)

        ' A .mon line without its fields stops the tick part-way.
        File.WriteAllLines("7100000.mon", {"7150000"})
        main.DetectorON.Checked = True
        ' The exception comes out of the reflection call wrapped in a TargetInvocationException,
        ' hence ThrowsAny. Tick also stops before it disables the timer, so the next assert shows
        ' that the window itself stopped it.
        Assert.ThrowsAny(Of Exception)(Sub() Tick(main))
        Assert.Equal("OFF", main.onOffLabel.Text)
        Assert.False(main.OneSecondTimer.Enabled)
        ' A click on the label turns the detector back on and restarts the timer. The timer is
        ' stopped again so that it cannot tick during the tests that follow, which share these
        ' forms.
        Click(main.onOffLabel)
        Assert.Equal("ON", main.onOffLabel.Text)
        Assert.True(main.OneSecondTimer.Enabled)
        main.OneSecondTimer.Enabled = False
    End Sub

    <Fact>
    Public Sub AutoDeleteRemovesWaterfallsOlderThanAMinute()
        Dim waterfalls = NewWorkFolder()
        Dim old = Program.WriteWaterfall(waterfalls, 3500, {})
        ' Both old files are backdated two minutes. other.bmp does not have the HDSDR_..._W.bmp
        ' name and is expected to survive.
        File.SetLastWriteTime(old, Now.AddMinutes(-2))
        File.Copy(old, Path.Combine(waterfalls, "other.bmp"))
        File.SetLastWriteTime(Path.Combine(waterfalls, "other.bmp"), Now.AddMinutes(-2))
        Dim fresh = Program.WriteWaterfall(waterfalls, 7100, {})
        Dim main = StartOn(waterfalls, "DELETE_ALL_HDSDR_BMP=TRUE")
        ' After 300 ticks the old waterfall is still there, and only the 301st tick removes it.
        ' The fresh waterfall is kept because it is new.
        Tick(main, 300)
        Assert.True(File.Exists(old))
        Tick(main)
        Assert.False(File.Exists(old))
        Assert.True(File.Exists(fresh))
        Assert.True(File.Exists(Path.Combine(waterfalls, "other.bmp")))
    End Sub

    <Fact>
    Public Sub ClearEventsEmptiesRecentEvents()
        NewWorkFolder()
        Dim main = StartMainWindow()
        main.RecentBox1.Items.Add("12:00:00" & vbTab & "Meteor 7150000")
        ' Button3 clears the Recent Events list.
        Click(main.Button3)
        Assert.Empty(main.RecentBox1.Items)
    End Sub

End Class
