Imports SdrWaterfall

''' <summary>The review window (View Logs), opened from the main window.</summary>
Public Class ReviewTests

    Private Function Detection(hour As Integer, minute As Integer, freq As Long, loKHz As Integer) As String
        ' For hour 3, minute 10 and 7100 kHz this gives the file name
        ' MD4_20260314_031005Z_7100kHz_W.bmp. The date part comes from CStr, so it follows the
        ' current culture.
        Return CStr(New Date(2026, 3, 14, hour, minute, 5)) & "," & freq & ",3,MD4_20260314_0" & hour & minute & "05Z_" & loKHz & "kHz_W.bmp,Meteor"
    End Function

    Private Function OpenReview(main As Form1) As Form2
        ' Button1 on the main window opens the default Form2 instance.
        Click(main.Button1)
        Dim review = Global.MD4.My.MyProject.Forms.Form2
        Assert.True(review.Visible)
        Return review
    End Function

    Private Function OpenDayWithThreeDetections() As Form2
        NewWorkFolder()
        Dim main = StartMainWindow()
        File.WriteAllLines(Path.Combine("logs", "2026-03-14.LOG"), {Detection(3, 10, 7150000, 7100), Detection(3, 40, 7160000, 7100), Detection(5, 20, 3600000, 3500)})
        ' notes.txt is not a .LOG file and stays out of the list. The empty log of the 13th is
        ' listed after that of the 14th.
        File.WriteAllText(Path.Combine("logs", "notes.txt"), "")
        File.WriteAllText(Path.Combine("logs", "2026-03-13.LOG"), "")
        File.SetLastWriteTime(Path.Combine("logs", "2026-03-13.LOG"), New Date(2026, 3, 13))
        Dim review = OpenReview(main)
        Assert.Equal({"2026-03-14.LOG", "2026-03-13.LOG"}, review.ComboBox1.Items.Cast(Of String)())
        review.ComboBox1.SelectedIndex = 0
        Return review
    End Function

    <Fact>
    Public Sub ChoosingLogListsDetectionsAndDrawsHours()
        Dim review = OpenDayWithThreeDetections()
        Assert.Equal(3, review.ListBox1.Items.Count)
        ' The LOs come from the kHz in the file names, given in Hz, plus All.
        Assert.Equal({"3500000", "7100000", "All"}, review.ComboBox2.Items.Cast(Of String)())
        Dim hours = review.Chart1.Series(0).Points
        ' There is one point per hour, labelled with two digits. Hour 03 counts the detections at
        ' 03:10 and 03:40, and hour 05 counts the one at 05:20.
        Assert.Equal(24, hours.Count)
        Assert.Equal("03", hours(3).XLabel)
        Assert.Equal({0, 0, 0, 2, 0, 1}, hours.Take(6).Select(Function(p) CInt(p.YValue)))
        Assert.Equal(3, hours.Sum(Function(p) p.YValue))

        ' Choosing an LO keeps only its detections, and the labels show the first of them.
        review.ComboBox2.SelectedItem = "3500000"
        Assert.Single(review.ListBox1.Items)
        Assert.Equal("3500000", review.LabelLO.Text)
        Assert.Equal("3600000", review.LabelFreq.Text)
        Assert.Equal("Meteor", review.LabelName.Text)

        ' A day without detections lists none, and Top and Previous stay at its start.
        review.ComboBox1.SelectedIndex = 1
        Assert.Empty(review.ListBox1.Items)
        ' Button3 goes to the top and Button1 to the previous entry. On an empty list Previous
        ' still reports that it is at the start.
        Click(review.Button3)
        Assert.Equal({"At start"}, Answering(Sub() Click(review.Button1)))
    End Sub

    <Fact>
    Public Sub TopPreviousNextBottomMoveAndStopAtTheEnds()
        Dim review = OpenDayWithThreeDetections()
        Assert.Equal(0, review.ListBox1.SelectedIndex)
        Assert.Equal({"At start"}, Answering(Sub() Click(review.Button1)))
        Click(review.NextButton)
        Assert.Equal(1, review.ListBox1.SelectedIndex)
        Assert.Equal("7160000", review.LabelFreq.Text)
        ' Button2 jumps to the last detection. Next, from the last one, only shows a message box.
        Click(review.Button2)
        Assert.Equal(2, review.ListBox1.SelectedIndex)
        Assert.Equal({"At end"}, Answering(Sub() Click(review.NextButton)))
        Click(review.Button1)
        Assert.Equal(1, review.ListBox1.SelectedIndex)
        Click(review.Button3)
        Assert.Equal(0, review.ListBox1.SelectedIndex)
        Click(review.closeButton)
        Assert.False(review.Visible)
    End Sub

    <Fact>
    Public Sub DetectionShowsWithItsWaterfallAndReference()
        Dim waterfalls = NewWorkFolder()
        ' The band at 7150000 Hz fills the top 40 rows.
        Program.WriteWaterfall(waterfalls, 7100, {"7150000:40"})
        Dim main = StartOn(waterfalls)
        File.WriteAllLines("7100000.mon", {"7150000,50000,70,1,Meteor"})
        ' Nineteen ticks give three grabs, at ticks 1, 10 and 19, and the detection's message
        ' boxes are answered.
        Answering(Sub() Tick(main, 19))
        Assert.Equal({"Saved reference waterfall to 7100000_ref.bmp"}, Answering(Sub() Click(main.RefButton)))
        Assert.True(File.Exists("7100000_ref.bmp"))

        Dim review = OpenReview(main)
        review.ComboBox1.SelectedIndex = 0
        Assert.Equal(New Size(1200, 112), review.ReviewWaterFall.Image.Size)
        Assert.Equal(New Size(1200, 112), review.RefWaterFall.Image.Size)
        Assert.Equal("7100000", review.LabelLO.Text)
        Assert.Equal("7150000", review.LabelFreq.Text)
        Assert.Equal("Meteor", review.LabelName.Text)
    End Sub

End Class
