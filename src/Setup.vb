''' <summary>
''' Settings form that checks and writes the program's options to md4.ini and hands them to Form1.
''' On Save, the path is given a trailing backslash and out-of-range numbers are replaced by
''' defaults in the text boxes themselves, so the file and Form1 get the corrected values. The two
''' checkboxes are written as TRUE/FALSE and passed on as Booleans.
''' </summary>
Public Class Setup


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim deleteFlag As Boolean
        Dim resetFlag As Boolean

        ' The saved path always ends with a backslash. An empty box is saved as "\".
        If Strings.Right(pathToHDSDR.Text, 1) <> "\" Then
            pathToHDSDR.Text = pathToHDSDR.Text & "\"

        End If



        ' Empty or non-numeric text counts as 0, so it is reset below like any out-of-range value.
        Dim waterfallDuration As Integer = If(IsNumeric(TextWaterfallDuration.Text), TextWaterfallDuration.Text, "0")
        Dim spectrumBandwidth As Integer = If(IsNumeric(TextBandwidth.Text), TextBandwidth.Text, "0")
        Dim alertGrace As Integer = If(IsNumeric(TextGrace.Text), TextGrace.Text, "0")

        ' For example, a grace of "3" fails the check below, becomes 300 and is written back to
        ' TextGrace, so 300 is what gets saved.
        If waterfallDuration < 1 Then
            waterfallDuration = 9
            TextWaterfallDuration.Text = waterfallDuration
        End If

        If spectrumBandwidth < 1000 Then
            spectrumBandwidth = 6000000
            TextBandwidth.Text = spectrumBandwidth
        End If

        If alertGrace < 5 Then
            alertGrace = 300
            TextGrace.Text = alertGrace
        End If


        ' False overwrites any existing file, and the relative name resolves against the current
        ' working directory.
        Dim inidata = New System.IO.StreamWriter("md4.ini", False)

        ' Values are written from the text boxes, not the local variables, which works only
        ' because the defaults were copied back above.
        inidata.WriteLine("WATERFALL_DIR=" & pathToHDSDR.Text)
        inidata.WriteLine("WATERFALL_DURATION=" & TextWaterfallDuration.Text)
        inidata.WriteLine("SPECTRUM_BANDWIDTH=" & TextBandwidth.Text)

        inidata.WriteLine("ALERT_GRACE_PERIOD=" & TextGrace.Text)

        If CheckBox1.Checked Then
            inidata.WriteLine("DELETE_ALL_HDSDR_BMP=TRUE")
            deleteFlag = True
        Else
            inidata.WriteLine("DELETE_ALL_HDSDR_BMP=FALSE")
            deleteFlag = False
        End If


        If resetGraceCheck.Checked Then
            inidata.WriteLine("RESET_GRACE_ON_LO_CHANGE=TRUE")
            resetFlag = True
        Else
            inidata.WriteLine("RESET_GRACE_ON_LO_CHANGE=FALSE")
            resetFlag = False
        End If

        inidata.Close()


        MsgBox("Saved to md4.ini")
        ' Form1 receives the numbers as text, after the file is closed.
        Form1.updateSettings(TextGrace.Text, TextBandwidth.Text, TextWaterfallDuration.Text, pathToHDSDR.Text, deleteFlag, resetFlag)
    End Sub

    Private Sub closeButton_Click(sender As Object, e As EventArgs) Handles closeButton.Click
        ' Closes without writing anything.
        Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' The warning appears only when the box is ticked, and nothing is deleted or saved until
        ' Save is pressed.
        If CheckBox1.Checked Then
            MsgBox("WARNING: Enabling this checkbox then saving means this programme will delete all HDSDR_*.bmp files in the directory specified as the HDSDR Record DIR above")

        End If
    End Sub
End Class
