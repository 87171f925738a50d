<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.ICO = New System.Windows.Forms.PictureBox()
        Me.ORDERBUTTON = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RESULTS = New System.Windows.Forms.ListBox()
        Me.lblShortDesc = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblNewLogFiles = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tBase = New System.Windows.Forms.TextBox()
        Me.chkDaily = New System.Windows.Forms.RadioButton()
        Me.chkHourly = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rCSV = New System.Windows.Forms.RadioButton()
        Me.rTXT = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lStatus = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.chkLogUsageMB = New System.Windows.Forms.CheckBox()
        Me.tmrLog = New System.Windows.Forms.Timer(Me.components)
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.R = New System.Windows.Forms.ListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkTime = New System.Windows.Forms.CheckBox()
        Me.chkDate = New System.Windows.Forms.CheckBox()
        Me.chkLogFullPaths = New System.Windows.Forms.CheckBox()
        Me.TOPAPPS = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FREQ = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lTotal = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.R2 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lAvailable = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lPercentage = New System.Windows.Forms.Label()
        Me.P = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.M = New System.Windows.Forms.ListBox()
        Me.VS = New System.Windows.Forms.VScrollBar()
        Me.chkLogUsagePercentage = New System.Windows.Forms.CheckBox()
        Me.lUsedPercentage = New System.Windows.Forms.Label()
        Me.lUsed = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.ICO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblURL)
        Me.Panel1.Controls.Add(Me.lblCopyright)
        Me.Panel1.Location = New System.Drawing.Point(16, 510)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(799, 34)
        Me.Panel1.TabIndex = 0
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblURL.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblURL.Location = New System.Drawing.Point(533, 11)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(213, 13)
        Me.lblURL.TabIndex = 1
        Me.lblURL.Text = "https://vendor.example"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(10, 11)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(224, 13)
        Me.lblCopyright.TabIndex = 0
        Me.lblCopyright.Text = "Copyright © Example Vendor"
        '
        'lblTITLE
        '
        Me.lblTITLE.AutoSize = True
        Me.lblTITLE.BackColor = System.Drawing.Color.White
        Me.lblTITLE.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTITLE.Location = New System.Drawing.Point(65, 8)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(171, 24)
        Me.lblTITLE.TabIndex = 1
        Me.lblTITLE.Text = "Application Title"
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.White
        Me.lblLine.Location = New System.Drawing.Point(-39, -1)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(1020, 53)
        Me.lblLine.TabIndex = 2
        '
        'ICO
        '
        Me.ICO.Image = CType(resources.GetObject("ICO.Image"), System.Drawing.Image)
        Me.ICO.Location = New System.Drawing.Point(5, 2)
        Me.ICO.Name = "ICO"
        Me.ICO.Size = New System.Drawing.Size(45, 45)
        Me.ICO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ICO.TabIndex = 3
        Me.ICO.TabStop = False
        '
        'ORDERBUTTON
        '
        Me.ORDERBUTTON.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.ORDERBUTTON.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ORDERBUTTON.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ORDERBUTTON.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ORDERBUTTON.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ORDERBUTTON.Location = New System.Drawing.Point(661, 10)
        Me.ORDERBUTTON.Name = "ORDERBUTTON"
        Me.ORDERBUTTON.Size = New System.Drawing.Size(110, 30)
        Me.ORDERBUTTON.TabIndex = 4
        Me.ORDERBUTTON.Text = "Buy it Now"
        Me.ORDERBUTTON.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-14, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1020, 1)
        Me.Label1.TabIndex = 5
        '
        'RESULTS
        '
        Me.RESULTS.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RESULTS.FormattingEnabled = True
        Me.RESULTS.ItemHeight = 12
        Me.RESULTS.Location = New System.Drawing.Point(12, 452)
        Me.RESULTS.Name = "RESULTS"
        Me.RESULTS.Size = New System.Drawing.Size(802, 52)
        Me.RESULTS.TabIndex = 6
        '
        'lblShortDesc
        '
        Me.lblShortDesc.AutoSize = True
        Me.lblShortDesc.BackColor = System.Drawing.Color.White
        Me.lblShortDesc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShortDesc.Location = New System.Drawing.Point(66, 33)
        Me.lblShortDesc.Name = "lblShortDesc"
        Me.lblShortDesc.Size = New System.Drawing.Size(82, 14)
        Me.lblShortDesc.TabIndex = 13
        Me.lblShortDesc.Text = "Application Title"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(643, 399)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(170, 47)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Start Logging"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lblNewLogFiles
        '
        Me.lblNewLogFiles.AutoSize = True
        Me.lblNewLogFiles.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewLogFiles.Location = New System.Drawing.Point(148, 19)
        Me.lblNewLogFiles.Name = "lblNewLogFiles"
        Me.lblNewLogFiles.Size = New System.Drawing.Size(107, 16)
        Me.lblNewLogFiles.TabIndex = 15
        Me.lblNewLogFiles.Text = "New Log Files"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(364, 399)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(146, 47)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Send to Tray"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(516, 399)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(121, 47)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "Pause"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(136, 342)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 12)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Output Directory"
        '
        'tBase
        '
        Me.tBase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tBase.Location = New System.Drawing.Point(133, 357)
        Me.tBase.Multiline = True
        Me.tBase.Name = "tBase"
        Me.tBase.ReadOnly = True
        Me.tBase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tBase.Size = New System.Drawing.Size(680, 36)
        Me.tBase.TabIndex = 37
        '
        'chkDaily
        '
        Me.chkDaily.AutoSize = True
        Me.chkDaily.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDaily.Location = New System.Drawing.Point(8, 23)
        Me.chkDaily.Name = "chkDaily"
        Me.chkDaily.Size = New System.Drawing.Size(57, 20)
        Me.chkDaily.TabIndex = 38
        Me.chkDaily.Text = "Daily"
        Me.chkDaily.UseVisualStyleBackColor = True
        '
        'chkHourly
        '
        Me.chkHourly.AutoSize = True
        Me.chkHourly.Checked = True
        Me.chkHourly.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHourly.Location = New System.Drawing.Point(8, 2)
        Me.chkHourly.Name = "chkHourly"
        Me.chkHourly.Size = New System.Drawing.Size(67, 20)
        Me.chkHourly.TabIndex = 39
        Me.chkHourly.TabStop = True
        Me.chkHourly.Text = "Hourly"
        Me.chkHourly.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Controls.Add(Me.rCSV)
        Me.Panel4.Controls.Add(Me.rTXT)
        Me.Panel4.Controls.Add(Me.lblNewLogFiles)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Location = New System.Drawing.Point(533, 230)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(280, 124)
        Me.Panel4.TabIndex = 52
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkHourly)
        Me.Panel2.Controls.Add(Me.chkDaily)
        Me.Panel2.Location = New System.Drawing.Point(143, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(111, 53)
        Me.Panel2.TabIndex = 40
        '
        'rCSV
        '
        Me.rCSV.AutoSize = True
        Me.rCSV.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rCSV.Location = New System.Drawing.Point(15, 70)
        Me.rCSV.Name = "rCSV"
        Me.rCSV.Size = New System.Drawing.Size(95, 18)
        Me.rCSV.TabIndex = 35
        Me.rCSV.Text = "Excel (.csv)"
        Me.rCSV.UseVisualStyleBackColor = True
        '
        'rTXT
        '
        Me.rTXT.AutoSize = True
        Me.rTXT.Checked = True
        Me.rTXT.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rTXT.Location = New System.Drawing.Point(15, 49)
        Me.rTXT.Name = "rTXT"
        Me.rTXT.Size = New System.Drawing.Size(113, 18)
        Me.rTXT.TabIndex = 34
        Me.rTXT.TabStop = True
        Me.rTXT.Text = "Text List (.txt)"
        Me.rTXT.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 16)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Format"
        '
        'lStatus
        '
        Me.lStatus.BackColor = System.Drawing.Color.White
        Me.lStatus.Font = New System.Drawing.Font("Verdana", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStatus.ForeColor = System.Drawing.Color.Maroon
        Me.lStatus.Location = New System.Drawing.Point(135, 400)
        Me.lStatus.Name = "lStatus"
        Me.lStatus.Size = New System.Drawing.Size(223, 45)
        Me.lStatus.TabIndex = 53
        Me.lStatus.Text = "Idle"
        Me.lStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(13, 357)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(117, 36)
        Me.Button4.TabIndex = 45
        Me.Button4.Text = "Select"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(13, 399)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(117, 47)
        Me.Button5.TabIndex = 54
        Me.Button5.Text = "Explore"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'chkLogUsageMB
        '
        Me.chkLogUsageMB.AutoSize = True
        Me.chkLogUsageMB.Checked = True
        Me.chkLogUsageMB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLogUsageMB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogUsageMB.Location = New System.Drawing.Point(213, 222)
        Me.chkLogUsageMB.Name = "chkLogUsageMB"
        Me.chkLogUsageMB.Size = New System.Drawing.Size(138, 17)
        Me.chkLogUsageMB.TabIndex = 56
        Me.chkLogUsageMB.Text = "Log Total Usage MB"
        Me.chkLogUsageMB.UseVisualStyleBackColor = True
        '
        'tmrLog
        '
        Me.tmrLog.Interval = 1000
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button6.Location = New System.Drawing.Point(12, 315)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(37, 18)
        Me.Button6.TabIndex = 61
        Me.Button6.Text = "X"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(12, 292)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(37, 24)
        Me.Button7.TabIndex = 62
        Me.Button7.Text = "Add"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'R
        '
        Me.R.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R.FormattingEnabled = True
        Me.R.IntegralHeight = False
        Me.R.Location = New System.Drawing.Point(55, 292)
        Me.R.Name = "R"
        Me.R.Size = New System.Drawing.Size(132, 39)
        Me.R.TabIndex = 60
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 277)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 12)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "Exclude names that contain:"
        '
        'chkTime
        '
        Me.chkTime.AutoSize = True
        Me.chkTime.Checked = True
        Me.chkTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTime.Location = New System.Drawing.Point(401, 291)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.Size = New System.Drawing.Size(78, 17)
        Me.chkTime.TabIndex = 64
        Me.chkTime.Text = "Log Time"
        Me.chkTime.UseVisualStyleBackColor = True
        '
        'chkDate
        '
        Me.chkDate.AutoSize = True
        Me.chkDate.Checked = True
        Me.chkDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDate.Location = New System.Drawing.Point(401, 274)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Size = New System.Drawing.Size(77, 17)
        Me.chkDate.TabIndex = 63
        Me.chkDate.Text = "Log Date"
        Me.chkDate.UseVisualStyleBackColor = True
        '
        'chkLogFullPaths
        '
        Me.chkLogFullPaths.AutoSize = True
        Me.chkLogFullPaths.Location = New System.Drawing.Point(401, 307)
        Me.chkLogFullPaths.Name = "chkLogFullPaths"
        Me.chkLogFullPaths.Size = New System.Drawing.Size(104, 17)
        Me.chkLogFullPaths.TabIndex = 66
        Me.chkLogFullPaths.Text = "Log Full Paths"
        Me.chkLogFullPaths.UseVisualStyleBackColor = True
        '
        'TOPAPPS
        '
        Me.TOPAPPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TOPAPPS.FormattingEnabled = True
        Me.TOPAPPS.Location = New System.Drawing.Point(213, 289)
        Me.TOPAPPS.Name = "TOPAPPS"
        Me.TOPAPPS.Size = New System.Drawing.Size(159, 21)
        Me.TOPAPPS.TabIndex = 67
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 273)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Log Top Applications"
        '
        'FREQ
        '
        Me.FREQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FREQ.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FREQ.FormattingEnabled = True
        Me.FREQ.Location = New System.Drawing.Point(392, 241)
        Me.FREQ.Name = "FREQ"
        Me.FREQ.Size = New System.Drawing.Size(54, 21)
        Me.FREQ.TabIndex = 71
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(452, 244)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "second(s)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(389, 222)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(131, 13)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "Logging Frequency"
        '
        'lTotal
        '
        Me.lTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lTotal.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTotal.Location = New System.Drawing.Point(627, 99)
        Me.lTotal.Name = "lTotal"
        Me.lTotal.Size = New System.Drawing.Size(115, 16)
        Me.lTotal.TabIndex = 72
        Me.lTotal.Text = "Total Usage"
        Me.lTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button8.Location = New System.Drawing.Point(12, 249)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(37, 18)
        Me.Button8.TabIndex = 75
        Me.Button8.Text = "X"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(12, 226)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(37, 24)
        Me.Button9.TabIndex = 76
        Me.Button9.Text = "Add"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'R2
        '
        Me.R2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R2.FormattingEnabled = True
        Me.R2.IntegralHeight = False
        Me.R2.Location = New System.Drawing.Point(55, 226)
        Me.R2.Name = "R2"
        Me.R2.Size = New System.Drawing.Size(132, 39)
        Me.R2.TabIndex = 74
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 211)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 12)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Always log names that contain:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(626, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "Available"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lAvailable
        '
        Me.lAvailable.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lAvailable.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAvailable.Location = New System.Drawing.Point(626, 178)
        Me.lAvailable.Name = "lAvailable"
        Me.lAvailable.Size = New System.Drawing.Size(104, 18)
        Me.lAvailable.TabIndex = 78
        Me.lAvailable.Text = "Total Usage"
        Me.lAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(626, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 16)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = "Total"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPercentage
        '
        Me.lPercentage.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lPercentage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPercentage.Location = New System.Drawing.Point(745, 178)
        Me.lPercentage.Name = "lPercentage"
        Me.lPercentage.Size = New System.Drawing.Size(87, 18)
        Me.lPercentage.TabIndex = 80
        Me.lPercentage.Text = "50%"
        Me.lPercentage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P
        '
        Me.P.BackColor = System.Drawing.Color.White
        Me.P.Location = New System.Drawing.Point(15, 88)
        Me.P.Name = "P"
        Me.P.Size = New System.Drawing.Size(571, 108)
        Me.P.TabIndex = 83
        Me.P.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 13)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Top Applications"
        '
        'M
        '
        Me.M.FormattingEnabled = True
        Me.M.Location = New System.Drawing.Point(819, 249)
        Me.M.Name = "M"
        Me.M.Size = New System.Drawing.Size(105, 56)
        Me.M.Sorted = True
        Me.M.TabIndex = 85
        Me.M.Visible = False
        '
        'VS
        '
        Me.VS.Location = New System.Drawing.Point(552, 97)
        Me.VS.Name = "VS"
        Me.VS.Size = New System.Drawing.Size(34, 89)
        Me.VS.TabIndex = 86
        '
        'chkLogUsagePercentage
        '
        Me.chkLogUsagePercentage.AutoSize = True
        Me.chkLogUsagePercentage.Checked = True
        Me.chkLogUsagePercentage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLogUsagePercentage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogUsagePercentage.Location = New System.Drawing.Point(213, 240)
        Me.chkLogUsagePercentage.Name = "chkLogUsagePercentage"
        Me.chkLogUsagePercentage.Size = New System.Drawing.Size(133, 17)
        Me.chkLogUsagePercentage.TabIndex = 87
        Me.chkLogUsagePercentage.Text = "Log Total Usage %"
        Me.chkLogUsagePercentage.UseVisualStyleBackColor = True
        '
        'lUsedPercentage
        '
        Me.lUsedPercentage.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lUsedPercentage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lUsedPercentage.Location = New System.Drawing.Point(744, 138)
        Me.lUsedPercentage.Name = "lUsedPercentage"
        Me.lUsedPercentage.Size = New System.Drawing.Size(87, 18)
        Me.lUsedPercentage.TabIndex = 90
        Me.lUsedPercentage.Text = "50%"
        Me.lUsedPercentage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lUsed
        '
        Me.lUsed.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.lUsed.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lUsed.Location = New System.Drawing.Point(626, 138)
        Me.lUsed.Name = "lUsed"
        Me.lUsed.Size = New System.Drawing.Size(104, 18)
        Me.lUsed.TabIndex = 89
        Me.lUsed.Text = "Total Usage"
        Me.lUsed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(626, 125)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 88
        Me.Label14.Text = "Used"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Verdana", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(617, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(214, 142)
        Me.Label9.TabIndex = 91
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(826, 556)
        Me.Controls.Add(Me.lUsedPercentage)
        Me.Controls.Add(Me.lUsed)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkLogUsagePercentage)
        Me.Controls.Add(Me.VS)
        Me.Controls.Add(Me.M)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.P)
        Me.Controls.Add(Me.lPercentage)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lAvailable)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.R2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lTotal)
        Me.Controls.Add(Me.FREQ)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TOPAPPS)
        Me.Controls.Add(Me.chkLogFullPaths)
        Me.Controls.Add(Me.chkTime)
        Me.Controls.Add(Me.chkDate)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.R)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkLogUsageMB)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.lStatus)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.tBase)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblTITLE)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lblShortDesc)
        Me.Controls.Add(Me.RESULTS)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ORDERBUTTON)
        Me.Controls.Add(Me.ICO)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.Label9)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Word List"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ICO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents ICO As System.Windows.Forms.PictureBox
    Friend WithEvents ORDERBUTTON As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RESULTS As System.Windows.Forms.ListBox
    Friend WithEvents lblShortDesc As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblNewLogFiles As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tBase As System.Windows.Forms.TextBox
    Friend WithEvents chkDaily As System.Windows.Forms.RadioButton
    Friend WithEvents chkHourly As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lStatus As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rTXT As System.Windows.Forms.RadioButton
    Friend WithEvents rCSV As System.Windows.Forms.RadioButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents chkLogUsageMB As System.Windows.Forms.CheckBox
    Friend WithEvents tmrLog As System.Windows.Forms.Timer
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents R As System.Windows.Forms.ListBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogFullPaths As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TOPAPPS As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FREQ As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lTotal As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents R2 As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lAvailable As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lPercentage As System.Windows.Forms.Label
    Friend WithEvents P As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents M As System.Windows.Forms.ListBox
    Friend WithEvents VS As System.Windows.Forms.VScrollBar
    Friend WithEvents chkLogUsagePercentage As System.Windows.Forms.CheckBox
    Friend WithEvents lUsedPercentage As System.Windows.Forms.Label
    Friend WithEvents lUsed As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
