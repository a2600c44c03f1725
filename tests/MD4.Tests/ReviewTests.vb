''' <summary>The review window (View Logs) on a day's log.</summary>
Public Class ReviewTests

    Private Function Detection(hour As Integer, minute As Integer, freq As Long, loKHz As Integer) As String
        Return CStr(New Date(2026, 3, 14, hour, minute, 5)) & "," & freq & ",3,MD4_20260314_0" & hour & minute & "05Z_" & loKHz & "kHz_W.bmp,Meteor"
    End Function

    Private Function OpenReview() As Form2
        Dim main = StartMainWindow()
        Directory.CreateDirectory("logs")
        File.WriteAllLines(Path.Combine("logs", "2026-03-14.LOG"), {Detection(3, 10, 7150000, 7100), Detection(3, 40, 7160000, 7100), Detection(5, 20, 3600000, 3500)})
        File.WriteAllText(Path.Combine("logs", "notes.txt"), "")
        Invoke(main.Button1, "OnClick", EventArgs.Empty)
        Return Global.MD4.My.MyProject.Forms.Form2
    End Function

    <Fact>
    Public Sub ChoosingLogListsDetectionsAndDrawsHours()
        NewWorkFolder()
        Dim review = OpenReview()
        Assert.True(review.Visible)
        Assert.Equal({"2026-03-14.LOG"}, review.ComboBox1.Items.Cast(Of String)())
        review.ComboBox1.SelectedIndex = 0

        Assert.Equal(3, review.ListBox1.Items.Count)
        Assert.Equal({"3500000", "7100000", "All"}, review.ComboBox2.Items.Cast(Of String)())
        Dim hours = review.Chart1.Series(0).Points
        Assert.Equal(24, hours.Count)
        Assert.Equal("03", hours(3).XLabel)
        Assert.Equal({0, 0, 0, 2, 0, 1}, hours.Take(6).Select(Function(p) CInt(p.YValue)))
        Assert.Equal(3, hours.Sum(Function(p) p.YValue))

        review.ComboBox2.SelectedItem = "3500000"
        Assert.Single(review.ListBox1.Items)
        Assert.Equal("3500000", review.LabelLO.Text)
        Assert.Equal("3600000", review.LabelFreq.Text)
        Assert.Equal("Meteor", review.LabelName.Text)
    End Sub

End Class
