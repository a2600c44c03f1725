<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.WaterFallMain = New System.Windows.Forms.PictureBox()
        Me.MonitorListBox = New System.Windows.Forms.ListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextFilterWidth = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextActive = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextPower = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextRealtimePower = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextRealtimeFreq = New System.Windows.Forms.TextBox()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.DeleteALLButton = New System.Windows.Forms.Button()
        Me.DetectorON = New System.Windows.Forms.CheckBox()
        Me.OneSecondTimer = New System.Windows.Forms.Timer(Me.components)
        Me.filenameLabel = New System.Windows.Forms.Label()
        Me.onOffLabel = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.graceLabel = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.waitPicture = New System.Windows.Forms.PictureBox()
        Me.alarmChk = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.RecentBox1 = New System.Windows.Forms.ListBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.RefButton = New System.Windows.Forms.Button()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        CType(Me.WaterFallMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.waitPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WaterFallMain
        '
        Me.WaterFallMain.Location = New System.Drawing.Point(0, 196)
        Me.WaterFallMain.Name = "WaterFallMain"
        Me.WaterFallMain.Size = New System.Drawing.Size(813, 200)
        Me.WaterFallMain.TabIndex = 0
        Me.WaterFallMain.TabStop = False
        Me.WaterFallMain.Visible = False
        '
        'MonitorListBox
        '
        Me.MonitorListBox.BackColor = System.Drawing.Color.Black
        Me.MonitorListBox.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonitorListBox.ForeColor = System.Drawing.Color.White
        Me.MonitorListBox.FormattingEnabled = True
        Me.MonitorListBox.ItemHeight = 21
        Me.MonitorListBox.Location = New System.Drawing.Point(7, 58)
        Me.MonitorListBox.Name = "MonitorListBox"
        Me.MonitorListBox.Size = New System.Drawing.Size(780, 88)
        Me.MonitorListBox.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(750, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 23)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Hz"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(598, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 23)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Filter"
        '
        'TextFilterWidth
        '
        Me.TextFilterWidth.BackColor = System.Drawing.Color.Yellow
        Me.TextFilterWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextFilterWidth.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextFilterWidth.Location = New System.Drawing.Point(681, 8)
        Me.TextFilterWidth.Name = "TextFilterWidth"
        Me.TextFilterWidth.Size = New System.Drawing.Size(65, 22)
        Me.TextFilterWidth.TabIndex = 16
        Me.TextFilterWidth.Text = "50000"
        Me.TextFilterWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(272, 155)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 23)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "FOR >"
        '
        'TextActive
        '
        Me.TextActive.BackColor = System.Drawing.Color.Yellow
        Me.TextActive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextActive.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextActive.Location = New System.Drawing.Point(345, 155)
        Me.TextActive.Name = "TextActive"
        Me.TextActive.Size = New System.Drawing.Size(43, 22)
        Me.TextActive.TabIndex = 19
        Me.TextActive.Text = "1"
        Me.TextActive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 155)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(210, 23)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "IF Average Power >"
        '
        'TextPower
        '
        Me.TextPower.BackColor = System.Drawing.Color.Yellow
        Me.TextPower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextPower.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextPower.Location = New System.Drawing.Point(223, 155)
        Me.TextPower.Name = "TextPower"
        Me.TextPower.Size = New System.Drawing.Size(43, 22)
        Me.TextPower.TabIndex = 22
        Me.TextPower.Text = "70"
        Me.TextPower.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(452, 416)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 23)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Power"
        '
        'TextRealtimePower
        '
        Me.TextRealtimePower.BackColor = System.Drawing.Color.Cyan
        Me.TextRealtimePower.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextRealtimePower.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextRealtimePower.Location = New System.Drawing.Point(525, 416)
        Me.TextRealtimePower.Name = "TextRealtimePower"
        Me.TextRealtimePower.Size = New System.Drawing.Size(43, 22)
        Me.TextRealtimePower.TabIndex = 28
        Me.TextRealtimePower.Text = "0"
        Me.TextRealtimePower.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(213, 416)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 23)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Frequency"
        '
        'TextRealtimeFreq
        '
        Me.TextRealtimeFreq.BackColor = System.Drawing.Color.Cyan
        Me.TextRealtimeFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextRealtimeFreq.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextRealtimeFreq.Location = New System.Drawing.Point(330, 416)
        Me.TextRealtimeFreq.Name = "TextRealtimeFreq"
        Me.TextRealtimeFreq.Size = New System.Drawing.Size(116, 22)
        Me.TextRealtimeFreq.TabIndex = 25
        Me.TextRealtimeFreq.Text = "0"
        Me.TextRealtimeFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DeleteButton
        '
        Me.DeleteButton.Enabled = False
        Me.DeleteButton.Location = New System.Drawing.Point(554, 155)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(105, 23)
        Me.DeleteButton.TabIndex = 30
        Me.DeleteButton.Text = "Delete Monitor"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'DeleteALLButton
        '
        Me.DeleteALLButton.Location = New System.Drawing.Point(665, 155)
        Me.DeleteALLButton.Name = "DeleteALLButton"
        Me.DeleteALLButton.Size = New System.Drawing.Size(122, 23)
        Me.DeleteALLButton.TabIndex = 40
        Me.DeleteALLButton.Text = "Delete ALL Monitors"
        Me.DeleteALLButton.UseVisualStyleBackColor = True
        '
        'DetectorON
        '
        Me.DetectorON.AutoSize = True
        Me.DetectorON.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DetectorON.Checked = True
        Me.DetectorON.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DetectorON.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetectorON.Location = New System.Drawing.Point(7, 7)
        Me.DetectorON.Name = "DetectorON"
        Me.DetectorON.Size = New System.Drawing.Size(95, 25)
        Me.DetectorON.TabIndex = 43
        Me.DetectorON.Text = "Enable"
        Me.DetectorON.UseVisualStyleBackColor = False
        '
        'OneSecondTimer
        '
        Me.OneSecondTimer.Enabled = True
        Me.OneSecondTimer.Interval = 1000
        '
        'filenameLabel
        '
        Me.filenameLabel.AutoSize = True
        Me.filenameLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.filenameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.filenameLabel.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filenameLabel.Location = New System.Drawing.Point(574, 416)
        Me.filenameLabel.Name = "filenameLabel"
        Me.filenameLabel.Size = New System.Drawing.Size(199, 23)
        Me.filenameLabel.TabIndex = 44
        Me.filenameLabel.Text = "Waiting Waterfall"
        '
        'onOffLabel
        '
        Me.onOffLabel.AutoSize = True
        Me.onOffLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.onOffLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.onOffLabel.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.onOffLabel.Location = New System.Drawing.Point(111, 7)
        Me.onOffLabel.Name = "onOffLabel"
        Me.onOffLabel.Size = New System.Drawing.Size(45, 23)
        Me.onOffLabel.TabIndex = 45
        Me.onOffLabel.Text = "OFF"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1004, 156)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 22)
        Me.Button1.TabIndex = 47
        Me.Button1.Text = "View Logs"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'graceLabel
        '
        Me.graceLabel.AutoSize = True
        Me.graceLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.graceLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.graceLabel.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.graceLabel.Location = New System.Drawing.Point(1110, 7)
        Me.graceLabel.Name = "graceLabel"
        Me.graceLabel.Size = New System.Drawing.Size(45, 23)
        Me.graceLabel.TabIndex = 60
        Me.graceLabel.Text = "300"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(959, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 23)
        Me.Label10.TabIndex = 61
        Me.Label10.Text = "Grace Period"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(394, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 23)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Secs"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Frequency"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(185, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Filter"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(267, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 16)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Power >"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(354, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 16)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Active >"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(444, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 16)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Actual"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(163, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 23)
        Me.Button2.TabIndex = 68
        Me.Button2.Text = "Setup"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(536, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Name / Status"
        '
        'waitPicture
        '
        Me.waitPicture.Image = CType(resources.GetObject("waitPicture.Image"), System.Drawing.Image)
        Me.waitPicture.Location = New System.Drawing.Point(9, 194)
        Me.waitPicture.Name = "waitPicture"
        Me.waitPicture.Size = New System.Drawing.Size(199, 200)
        Me.waitPicture.TabIndex = 70
        Me.waitPicture.TabStop = False
        '
        'alarmChk
        '
        Me.alarmChk.AutoSize = True
        Me.alarmChk.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.alarmChk.Checked = True
        Me.alarmChk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.alarmChk.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alarmChk.Location = New System.Drawing.Point(1161, 6)
        Me.alarmChk.Name = "alarmChk"
        Me.alarmChk.Size = New System.Drawing.Size(84, 25)
        Me.alarmChk.TabIndex = 71
        Me.alarmChk.Text = "Alarm"
        Me.alarmChk.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(802, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 16)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Recent Events"
        '
        'RecentBox1
        '
        Me.RecentBox1.BackColor = System.Drawing.Color.Black
        Me.RecentBox1.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecentBox1.ForeColor = System.Drawing.Color.White
        Me.RecentBox1.FormattingEnabled = True
        Me.RecentBox1.ItemHeight = 21
        Me.RecentBox1.Location = New System.Drawing.Point(802, 58)
        Me.RecentBox1.Name = "RecentBox1"
        Me.RecentBox1.Size = New System.Drawing.Size(443, 88)
        Me.RecentBox1.TabIndex = 72
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1140, 156)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 23)
        Me.Button3.TabIndex = 74
        Me.Button3.Text = "Clear Events"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(1065, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 16)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Name / Frequency"
        '
        'RefButton
        '
        Me.RefButton.Enabled = False
        Me.RefButton.Location = New System.Drawing.Point(13, 416)
        Me.RefButton.Name = "RefButton"
        Me.RefButton.Size = New System.Drawing.Size(185, 22)
        Me.RefButton.TabIndex = 76
        Me.RefButton.Text = "Take Reference Screenshot"
        Me.RefButton.UseVisualStyleBackColor = True
        '
        'TextBoxName
        '
        Me.TextBoxName.BackColor = System.Drawing.Color.Yellow
        Me.TextBoxName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxName.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxName.Location = New System.Drawing.Point(456, 155)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(92, 22)
        Me.TextBoxName.TabIndex = 77
        Me.TextBoxName.Text = "NAME"
        Me.TextBoxName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1306, 620)
        Me.Controls.Add(Me.TextBoxName)
        Me.Controls.Add(Me.RefButton)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.RecentBox1)
        Me.Controls.Add(Me.alarmChk)
        Me.Controls.Add(Me.waitPicture)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.graceLabel)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.onOffLabel)
        Me.Controls.Add(Me.filenameLabel)
        Me.Controls.Add(Me.DetectorON)
        Me.Controls.Add(Me.DeleteALLButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextRealtimePower)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextRealtimeFreq)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextPower)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextActive)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextFilterWidth)
        Me.Controls.Add(Me.MonitorListBox)
        Me.Controls.Add(Me.WaterFallMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Meteor Detector for HDSDR"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.WaterFallMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.waitPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WaterFallMain As System.Windows.Forms.PictureBox
    Friend WithEvents MonitorListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextFilterWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextActive As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextPower As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextRealtimePower As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextRealtimeFreq As System.Windows.Forms.TextBox
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents DeleteALLButton As System.Windows.Forms.Button
    Friend WithEvents DetectorON As System.Windows.Forms.CheckBox
    Friend WithEvents OneSecondTimer As System.Windows.Forms.Timer
    Friend WithEvents filenameLabel As System.Windows.Forms.Label
    Friend WithEvents onOffLabel As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents graceLabel As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents waitPicture As System.Windows.Forms.PictureBox
    Friend WithEvents alarmChk As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RecentBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RefButton As System.Windows.Forms.Button
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox

End Class
