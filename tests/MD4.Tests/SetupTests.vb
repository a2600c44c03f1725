Imports SdrWaterfall

''' <summary>The Setup dialog, opened from the main window.</summary>
Public Class SetupTests

    <Fact>
    Public Sub SaveResetsOutOfRangeValuesWritesIniAndAppliesThem()
        ' The first folder stays empty and later serves as the waterfall folder. The second
        ' becomes the working folder that holds md4.ini.
        Dim waterfalls = NewWorkFolder()
        NewWorkFolder("WATERFALL_DIR=/nowhere/", "ALERT_GRACE_PERIOD=60")
        Dim main = StartMainWindow()
        ' Button2 opens the default Setup instance, filled from the window's settings. CheckBox1
        ' is off because md4.ini has no DELETE_ALL_HDSDR_BMP line.
        Click(main.Button2)
        Dim setup = Global.MD4.My.MyProject.Forms.Setup
        Assert.Equal("/nowhere/", setup.pathToHDSDR.Text)
        Assert.Equal("60", setup.TextGrace.Text)
        Assert.False(setup.CheckBox1.Checked)

        ' An empty path and a value that is no number are saved as "\" and the default.
        setup.pathToHDSDR.Text = ""
        setup.TextWaterfallDuration.Text = "nine"
        Assert.Equal({"Saved to md4.ini"}, Answering(Sub() Click(setup.Button1)))
        Assert.Equal({"WATERFALL_DIR=\", "WATERFALL_DURATION=9"}, File.ReadAllLines("md4.ini").Take(2))

        ' The path is saved ending with "\", which the next grab must still open.
        setup.pathToHDSDR.Text = waterfalls
        setup.TextWaterfallDuration.Text = "0"
        setup.TextBandwidth.Text = "10"
        setup.TextGrace.Text = "2"
        ' Checking CheckBox1 shows its warning at once, before anything is saved.
        Dim warning = Answering(Sub() setup.CheckBox1.Checked = True)
        Assert.StartsWith("WARNING: Enabling this checkbox", warning.Single())
        setup.resetGraceCheck.Checked = True
        Assert.Equal({"Saved to md4.ini"}, Answering(Sub() Click(setup.Button1)))
        ' A duration of 0, a bandwidth of 10 and a grace of 2 are saved as 9, 6000000 and 300.
        Dim saved = {"WATERFALL_DIR=" & waterfalls & "\", "WATERFALL_DURATION=9", "SPECTRUM_BANDWIDTH=6000000", "ALERT_GRACE_PERIOD=300", "DELETE_ALL_HDSDR_BMP=TRUE", "RESET_GRACE_ON_LO_CHANGE=TRUE"}
        Assert.Equal(saved, File.ReadAllLines("md4.ini"))

        Dim fresh = Program.WriteWaterfall(waterfalls, 7100, {})
        Tick(main)
        Assert.Equal(Path.GetFileName(fresh), main.filenameLabel.Text)
        ' From and To lie half the 6000000 Hz bandwidth either side of the LO, for example 7100000
        ' - 3000000 = 4100000.
        Assert.StartsWith("MD4 HDSDR From: 4100000 LO: 7100000 To: 10100000", main.Text)
        Dim settings = {"iniPathToHDSDR", "iniWaterfallDuration", "iniBandwidth", "iniGrace", "iniAutoDeleteHDSDRWaterfall", "iniResetGrace"}
        Dim applied = settings.Select(Function(name) Field(main, name)).ToArray()
        Assert.Equal(New Object() {waterfalls & "\", "9", "6000000", "300", True, True}, applied)

        Click(setup.closeButton)
        Assert.False(setup.Visible)
        ' A new main window reads the same values back from md4.ini.
        Dim restarted = StartMainWindow()
        Assert.Equal(applied, settings.Select(Function(name) Field(restarted, name)))
    End Sub

End Class
