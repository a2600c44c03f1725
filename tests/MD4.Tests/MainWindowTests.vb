
Public Class StartTests

    <Fact>
    Public Sub StartReadsIniAndMakesLogs()
        NewWorkFolder("WATERFALL_DIR=/nowhere/", "WATERFALL_DURATION=4", "ALERT_GRACE_PERIOD=60")
        Dim main = StartMainWindow()
        Assert.True(Directory.Exists("logs"))
        Assert.Equal("/nowhere/", Field(main, "iniPathToHDSDR"))
        Assert.Equal("4", Field(main, "iniWaterfallDuration"))
        Assert.Equal("60", Field(main, "iniGrace"))
        Tick(main)
        Assert.Equal("ON", main.onOffLabel.Text)
        Assert.Equal("MD4 HDSDR From: 0 LO: 0 To: 0 | Init", main.Text)
        Assert.Equal("Waiting Waterfall", main.filenameLabel.Text)
    End Sub

End Class
