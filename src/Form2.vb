' Lets the user review logged events. On load it lists the log files in .\logs whose names start
' with "2" and contain ".LOG", newest first. Choosing a file reads its comma-separated lines into
' the list box, filtered by the LO chosen in the second combo. It also counts entries per hour of
' day for the chart and gathers the distinct LOs to refill that filter. Selecting a list entry
' shows the waterfall image named in its fourth field, a matching reference image and its labels,
' and the navigation buttons work by moving that selection.
Imports System.Windows.Forms.DataVisualization.Charting.SeriesChartType
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Form2
    ''' <summary>
    ''' Indexed by hour of day, 0 to 23, and zeroed at the start of each file load.
    ''' </summary>
    Dim hourTotals(23) As Integer
    ''' <summary>
    ''' Paired by position with hourTotals when bound to the chart as X labels.
    ''' </summary>
    Dim hoursYAxis() As String = {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"}
    ''' <summary>
    ''' Distinct LOs in first-seen order, in slots 0 to 1000; LO_empty_ptr is both the count of used
    ''' slots and the next free index.
    ''' </summary>
    Dim LOs(1000) As String
    Dim LO_empty_ptr As Integer
    Private Sub addLO(ByVal LO As String)
        Dim existing As Boolean
        existing = False
        ' Linear scan; setting i to LO_empty_ptr makes the loop end after the first match.
        For i = 0 To LO_empty_ptr - 1
            If LOs(i) = LO Then
                existing = True
                i = LO_empty_ptr

            End If
        Next
        If existing = False Then
            LOs(LO_empty_ptr) = LO
            LO_empty_ptr = LO_empty_ptr + 1
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the filter list with "All" first, then every stored LO in first-seen order.
    ''' </summary>
    Private Sub populateLOFilterCombo(ByVal comboCurrentText As String)
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("All")
        For i = 0 To LO_empty_ptr - 1
            ComboBox2.Items.Add(LOs(i))

        Next
    End Sub
    Private Sub loadLogs()
        Dim DirS As IO.DirectoryInfo = New IO.DirectoryInfo(".\logs\")
        Dim i As IO.FileInfo
        ' Sorted oldest first by last write time, then reversed below, so the newest file is
        ' listed first.
        Dim FilesSortedOldestFirst = From File In DirS.GetFiles Order By File.LastWriteTime
        For Each i In FilesSortedOldestFirst.Reverse
            If Mid(i.Name, 1, 1) = "2" And InStr(i.Name, ".LOG") > 0 Then
                ComboBox1.Items.Add(i.Name)
            End If
        Next
    End Sub

    Private Sub moveWindowControls()


        ' Each label sits 10 pixels below the resized waterfall; for example, Y 50 and height 300
        ' give Y 360.
        LabelDT.Location = New System.Drawing.Point(LabelDT.Location.X, ReviewWaterFall.Location.Y + ReviewWaterFall.Height + 10)
        LabelLO.Location = New System.Drawing.Point(LabelLO.Location.X, ReviewWaterFall.Location.Y + ReviewWaterFall.Height + 10)
        LabelFreq.Location = New System.Drawing.Point(LabelFreq.Location.X, ReviewWaterFall.Location.Y + ReviewWaterFall.Height + 10)
        LabelName.Location = New System.Drawing.Point(LabelName.Location.X, ReviewWaterFall.Location.Y + ReviewWaterFall.Height + 10)
    End Sub

    Private Sub loadLog(ByVal fileName As String)

        Dim line As String
        Dim line_array() As String
        Dim line_LO As String
        Dim line_date As Date
        ' Resets the LO count so the filter list is rebuilt from this file alone.
        LO_empty_ptr = 0

        ' Dir returns "" for a missing file, and the list, totals and chart then keep their
        ' previous contents.
        If (Dir(".\logs\" & fileName)) = "" Then
            Exit Sub
        Else
            ListBox1.Items.Clear()
            For i = 0 To 23
                hourTotals(i) = 0
            Next
            Dim time_label As String = ""
            Using readFile As New System.IO.StreamReader(".\logs\" & fileName)
                While readFile.Peek <> -1
                    line = readFile.ReadLine
                    line_array = Split(line, ",")

                    ' The fourth field is a file name from which the LO is derived, so every line
                    ' needs at least four fields.
                    line_LO = Form1.getLOFromFileName(line_array(3))

                    ' An empty filter or "All" shows every line.
                    If ComboBox2.Text = "" Or ComboBox2.Text = "All" Or ComboBox2.Text = line_LO Then
                        ' A fifth field is carried into the list entry and later shown as the
                        ' name.
                        If line_array.Length = 5 Then
                            ListBox1.Items.Add(line_array(0) & vbTab & line_array(1) & vbTab & line_array(2) & vbTab & line_array(3) & vbTab & line_array(4))
                        Else
                            ListBox1.Items.Add(line_array(0) & vbTab & line_array(1) & vbTab & line_array(2) & vbTab & line_array(3))

                        End If

                        ' Adjacent lines with the same timestamp text count once; three such lines
                        ' add 1 to their hour, but a later repeat after a different timestamp
                        ' counts again.
                        If time_label <> line_array(0) Then
                            line_date = CDate(line_array(0))

                            hourTotals(Hour(line_date)) += 1
                            time_label = line_array(0)
                        End If
                    End If
                    ' Runs for every line, filtered or not, so the filter keeps offering all LOs
                    ' in the file.
                    addLO(line_LO)

                End While

            End Using
            populateLOFilterCombo(ComboBox2.Text)
            enableButtons()

            ' The jagged array's single inner array supplies the 24 hour totals as Y values.
            Chart1.Series(0).Points.DataBindXY(Me.hoursYAxis, New Integer()() {Me.hourTotals})

        End If
    End Sub

    Private Sub loadWaterFallIntoReviewWindow(ByVal fileName As String)

        Dim image_Ref As Image
        Dim waterfallImage As Image

        Dim ref_filename As String
        waterfallImage = Nothing

        If (Dir(".\logs\" & fileName)) = "" Then
            Exit Sub
        Else
            waterfallImage = Image.FromFile(System.IO.Path.GetFullPath(".\logs\" & fileName))
            ' The old image is disposed before replacement, because Image.FromFile keeps its
            ' source file open until disposal.
            ReviewWaterFall.Image?.Dispose()
            ReviewWaterFall.Image = waterfallImage
            ReviewWaterFall.Width = waterfallImage.Width
            ReviewWaterFall.Height = waterfallImage.Height
            moveWindowControls()


            'move contorls up or down


            ref_filename = (Form1.getLOFromFileName(fileName) + "_ref.bmp")
            ' The reference name is looked up relative to the current directory, not in .\logs,
            ' and only its width is matched to the waterfall.
            If (Dir(ref_filename)) <> "" Then
                image_Ref = Image.FromFile(ref_filename)
                RefWaterFall.Image?.Dispose()
                RefWaterFall.Image = image_Ref
                RefWaterFall.Width = waterfallImage.Width


            Else
                RefWaterFall.Image?.Dispose()
                RefWaterFall.Image = Nothing


            End If

        End If

    End Sub
    Private Sub Form2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.loadLogs()
        ' An interval of 1 puts a label on every hour.
        Chart1.ChartAreas(0).AxisX.Interval = 1
        Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = False
    End Sub

    Private Sub ComboBox1_Click(sender As System.Object, e As System.EventArgs) Handles ComboBox1.Click
    End Sub

    Private Sub ComboBox1_Enter(sender As Object, e As System.EventArgs) Handles ComboBox1.Enter
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' The current LO filter still applies, and selecting the first entry triggers
        ' ListBox1_SelectedIndexChanged to show its image.
        Me.loadLog(ComboBox1.Text)
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Re-reads the whole selected file under the new filter.
        Me.loadLog(ComboBox1.Text)
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub

    Private Sub closeButton_Click(sender As System.Object, e As System.EventArgs) Handles closeButton.Click
        Me.Close()

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim split_line() As String
        ' Recovers the fields that loadLog joined with tabs; field 3 is the image file name.
        split_line = Split(ListBox1.Text, vbTab)
        Me.loadWaterFallIntoReviewWindow(split_line(3))

        LabelDT.Text = split_line(0)

        LabelLO.Text = Form1.getLOFromFileName(split_line(3))
        LabelFreq.Text = split_line(1)

        If split_line.Length = 5 Then

            LabelName.Text = split_line(4)
        Else
            LabelName.Text = ""
        End If

    End Sub

    Private Sub NextButton_Click(sender As System.Object, e As System.EventArgs) Handles NextButton.Click
        ' With an empty list, SelectedIndex -1 equals Count - 1, so this also reports "At end".
        If ListBox1.SelectedIndex = (ListBox1.Items.Count - 1) Then
            MsgBox("At end")
            Exit Sub

        Else
            ListBox1.SelectedIndex = (ListBox1.SelectedIndex + 1)
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Also covers the case of no selection (-1).
        If ListBox1.SelectedIndex <= 0 Then
            MsgBox("At start")
            Exit Sub
        Else
            ListBox1.SelectedIndex = (ListBox1.SelectedIndex - 1)
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' On an empty list this sets -1, which clears the selection.
        ListBox1.SelectedIndex = (ListBox1.Items.Count - 1)
    End Sub
    Private Sub Button3_Click_1(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
    End Sub
    Private Sub enableButtons()
        ' Enabled only once a log file has been loaded.
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        NextButton.Enabled = True

    End Sub
End Class
