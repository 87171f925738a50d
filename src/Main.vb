''' <summary>
''' Samples physical memory and the running processes on a timer, shows them, and while logging is
''' on writes one line per sample to a dated text or CSV file. tmrLog_Tick calls RunLog, which
''' refreshes the memory labels, rebuilds M with one "key&gt;MB&gt;name&gt;path" item per process
''' and refreshes P, whose Paint handler draws those items with a pointer highlight tracked by
''' P_MouseMove. When IS_LOGGING_TO_FILE is set, RunLog builds the line from the checked fields and
''' from TopAppsString. TopAppsString reads back the first TOPAPPS.SelectedIndex items of M,
''' skipping matches of R, and then adds every item matching R2. R and R2 are loaded from chkFile1
''' and chkFile2 at startup and rewritten after each add or delete, while Button2 and StopLog toggle
''' only the file writing, never the sampling.
''' </summary>
Public Class Main

    Public TOTAL_RESULTS As Integer = 0

    ''' <summary>
    ''' Last pointer position over P, set by P_MouseMove; P_Paint compares MOUSEY against each row
    ''' band to pick the highlighted row.
    ''' </summary>
    Dim MOUSEX As Integer = 0
    Dim MOUSEY As Integer = 0

    ''' <summary>
    ''' Path of the row under the pointer at the last paint, read by P_DoubleClick to open that
    ''' folder.
    ''' </summary>
    Dim mouseoverPath As String
    Dim PerformanceCounter As PerformanceCounter

    ''' <summary>
    ''' Both files keep their list as entries each followed by "&lt;&lt;&lt;###&gt;&gt;&gt;":
    ''' chkFile1 feeds R (exclusions), chkFile2 feeds R2 (inclusions).
    ''' </summary>
    Public chkFile1 As String = Application.StartupPath & "\chkfile1.txt"
    Public chkFile2 As String = Application.StartupPath & "\chkfile2.txt"

    ''' <summary>
    ''' Set once in Main_Load, not when logging starts, so the trial limit in RunLog counts from
    ''' program start.
    ''' </summary>
    Public LOGSTARTTIME As Double

    ''' <summary>
    ''' Set by Button2 and cleared by StopLog; the timer samples either way, and RunLog writes to
    ''' the file only while this is True.
    ''' </summary>
    Public IS_LOGGING_TO_FILE As Boolean = False

    ''' <summary>
    ''' End stops the whole process at once rather than just closing this form.
    ''' </summary>
    Private Sub Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A failing step is skipped and loading continues, so one bad value doesn't stop the rest
        ' of the setup below.
        On Error Resume Next
        INIT_OBRILIN()
        Say("Welcome to " & APP_NAME & ".")

        ' Default base directory when none is saved; Button4 saves a new choice under the same
        ' key.
        Me.tBase.Text = RegLoad("basedir", "C:\Program Logs\")

        LOGSTARTTIME = Seconds_Counter()

        ' Interval choices in seconds; UpdateLogFrequency multiplies the chosen text by 1000 for
        ' the timer.
        Me.FREQ.Items.Add("5")
        Me.FREQ.Items.Add("10")
        Me.FREQ.Items.Add("20")
        Me.FREQ.Items.Add("30")
        Me.FREQ.Items.Add("60")
        Me.FREQ.Items.Add("90")
        Me.FREQ.Items.Add("120")
        Me.FREQ.Items.Add("300")
        Me.FREQ.Items.Add("600")
        Me.FREQ.Items.Add("900")
        Me.FREQ.Items.Add("1800")
        Me.FREQ.Items.Add("3600")

        ' Assigning Text selects the saved value, and FREQ_SelectedIndexChanged (FREQ_TextChanged
        ' on Windows) sets the timer interval from it.
        Me.FREQ.Text = RegLoad("freq", "10")

        ' Item k reads "Top k", so TOPAPPS.SelectedIndex is directly the number of items
        ' TopAppsString takes in its first pass; index 0 takes none.
        Me.TOPAPPS.Items.Add("No Application Details")
        Me.TOPAPPS.Items.Add("Top 1 Application")
        Me.TOPAPPS.Items.Add("Top 2 Applications")
        Me.TOPAPPS.Items.Add("Top 3 Applications")
        Me.TOPAPPS.Items.Add("Top 4 Applications")
        Me.TOPAPPS.Items.Add("Top 5 Applications")
        Me.TOPAPPS.Items.Add("Top 6 Applications")
        Me.TOPAPPS.Items.Add("Top 7 Applications")
        Me.TOPAPPS.Items.Add("Top 8 Applications")
        Me.TOPAPPS.Items.Add("Top 9 Applications")
        Me.TOPAPPS.Items.Add("Top 10 Applications")
        Me.TOPAPPS.SelectedIndex = 0

        ' Sampling starts right away so the display fills; nothing is written until Button2 sets
        ' IS_LOGGING_TO_FILE.
        Me.tmrLog.Enabled = True

        ' Restore the exclude and include entries saved by SaveReplacements1 and
        ' SaveReplacements2.
        LoadReplacements1()
        LoadReplacements2()

        UpdateTotalLabel()

        ' Put VS flush against P's right edge at P's full height, so its range set in RunLog lines
        ' up with the rows P_Paint draws.
        Me.VS.Left = Me.P.Right
        Me.VS.Width = 25
        Me.VS.Height = Me.P.ClientRectangle.Height
        Me.VS.Top = Me.P.Top
        Me.VS.BringToFront()

        ' Take one sample now rather than waiting a full timer interval.
        RunLog()

    End Sub


    Sub LoadReplacements1()
        On Error Resume Next

        ' A missing file leaves R empty, which IsAlwaysExcluded treats as excluding nothing.
        If Not System.IO.File.Exists(Me.chkFile1) Then Exit Sub

        Dim s As String = ""
        Dim t As String = GetFileContents(Me.chkFile1, s)
        Dim entry As String = ""
        Dim f() As String
        ' SaveReplacements1 ends every entry with the separator, so the last piece is empty and
        ' skipped below; "chrome<<<###>>>svc<<<###>>>" gives three pieces and two items.
        f = Split(t, "<<<###>>>")

        Dim i As Integer = 0

        For i = 0 To UBound(f)
            entry = f(i)
            If Len(entry) <= 0 Then Continue For
            R.Items.Add(entry)
        Next


    End Sub

    ''' <summary>
    ''' Same as LoadReplacements1, but fills R2, the list IsAlwaysIncluded reads.
    ''' </summary>
    Sub LoadReplacements2()
        On Error Resume Next

        If Not System.IO.File.Exists(Me.chkFile2) Then Exit Sub

        Dim s As String = ""
        Dim t As String = GetFileContents(Me.chkFile2, s)
        Dim entry As String = ""
        Dim f() As String
        f = Split(t, "<<<###>>>")

        Dim i As Integer = 0

        For i = 0 To UBound(f)
            entry = f(i)
            If Len(entry) <= 0 Then Continue For
            R2.Items.Add(entry)
        Next


    End Sub



    Private Sub lblURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblURL.Click
        OPEN_ORDERING_URL()
    End Sub


    Private Sub ORDERBUTTON_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ORDERBUTTON.Click

        OPEN_ORDERING_URL()

    End Sub

    ''' <summary>
    ''' Newest message goes first; once the count passes 1000 the item at index 1000, the oldest, is
    ''' removed, so at most 1000 remain, and DoEvents lets the list repaint mid-work.
    ''' </summary>
    Public Sub Say(ByVal s As String)
        On Error Resume Next

        Me.RESULTS.Items.Insert(0, TimeOfDay.ToLongTimeString & " - " & s)

        Dim limit = 1000
        If Me.RESULTS.Items.Count > limit Then Me.RESULTS.Items.RemoveAt(limit)
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Same capped newest-first logging as Say, but into M; P_Paint and TopAppsString skip M items
    ''' that contain no "&gt;".
    ''' </summary>
    Public Sub SayMonitor(ByVal s As String)
        On Error Resume Next

        Me.M.Items.Insert(0, TimeOfDay.ToLongTimeString & " - " & s)

        Dim limit = 1000
        If Me.M.Items.Count > limit Then Me.M.Items.RemoveAt(limit)
        Application.DoEvents()
    End Sub

    Private Sub RESULTS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RESULTS.DoubleClick
        ' Button1 is "Send to Tray".
        Me.Button1.PerformClick()
    End Sub

    Private Sub RESULTS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RESULTS.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next


        ' In a trial the notice appears on every start, but logging still starts; RunLog enforces
        ' the limit itself.
        If IS_TRIAL_VERSION Then

            If MsgBox("Upgrade to enable logging for more than 1 hour.", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Notice") = MsgBoxResult.Yes Then
                OPEN_ORDERING_URL()
            End If
            Say("Upgrade to enable logging for more than 1 hour.")

        End If
        Dim sDir As String = ""
        sDir = Me.tBase.Text
        ' Appending "\" then collapsing "\\" leaves one trailing backslash either way: "C:\Logs\"
        ' becomes "C:\Logs\\" and then "C:\Logs\".
        sDir &= "\"

        sDir = ReplaceAnyCase(sDir, "\\", "\")

        ' Create the folder first, then check it, so a path that can't be created is reported here
        ' instead of at the first write.
        MakeADir(sDir)

        If Not System.IO.Directory.Exists(sDir) Then
            MsgBox("Base Directory not found!" & vbCrLf & vbCrLf & sDir, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If

        ' FREQ is saved to the registry only when logging starts.
        RegSave("freq", Me.FREQ.Text)

        Me.lStatus.Text = "Logging Enabled"
        Me.lStatus.ForeColor = Color.Green
        ' Start and stop buttons are kept opposite; StopLog swaps them back.
        Me.Button2.Enabled = False
        Me.Button3.Enabled = True

        Say("Logging Started.")
        IS_LOGGING_TO_FILE = True
        Me.tmrLog.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills a band 2 pixels wide around P with P's back color, so P appears framed on the form.
    ''' </summary>
    Private Sub Main_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        On Error Resume Next

        Dim pad As Integer = 2
        Dim bgBrush As Brush
        bgBrush = New SolidBrush(P.BackColor)
        e.Graphics.FillRectangle(bgBrush, P.Left - pad, P.Top - pad, P.ClientRectangle.Width + pad * 2, P.ClientRectangle.Height + pad * 2)

    End Sub


    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize


    End Sub

    ''' <summary>
    ''' The balloon is shown for 1000 ms and the form hidden; NotifyIcon1_DoubleClick reverses both.
    ''' </summary>
    Public Sub SendToTray()
        On Error Resume Next
        Me.NotifyIcon1.Visible = True
        Me.NotifyIcon1.Icon = Me.Icon

        Me.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipTitle = APP_NAME
        Me.NotifyIcon1.BalloonTipText = "Minimized to Tray"
        Me.NotifyIcon1.ShowBalloonTip(1000)
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        SendToTray()
    End Sub



    Private Sub NotifyIcon1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False
    End Sub

    Private Sub chkCores_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tBase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tBase.TextChanged

    End Sub

    ''' <summary>
    ''' Creates the base directory if needed so Process.Start has an existing folder to open in the
    ''' shell.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next
        MakeADir(Me.tBase.Text)
        System.Diagnostics.Process.Start(Me.tBase.Text)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error Resume Next
        If Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' A trailing "\" is added here; LogFileName collapses any "\\" this produces.
            Me.tBase.Text = Me.FolderBrowserDialog1.SelectedPath & "\"
            RegSave("basedir", Me.tBase.Text)
        End If

    End Sub

    ''' <summary>
    ''' Bytes divided by 1024 twice gives MB; 8589934592 bytes shows as "8,192.00 MB " in a locale
    ''' that groups digits with commas.
    ''' </summary>
    Public Sub UpdateTotalLabel()
        On Error Resume Next
        Dim ramsize As Double = My.Computer.Info.TotalPhysicalMemory / 1024 / 1024
        Me.lAvailable.Text = MBAvailable(False)

        Me.lTotal.Text = FormatNumber(ramsize, 2) & " MB "

        Me.lPercentage.Text = PercentageAvailable()
        Me.lUsed.Text = MBUsed(False)
        Me.lUsedPercentage.Text = MBUsedPercentage()

    End Sub

    ''' <summary>
    ''' The fraction available is formatted with "p", so 0.25 gives 25.00%, with any space the
    ''' format puts before the sign removed.
    ''' </summary>
    Function PercentageAvailable() As String

        Dim s As String
        s = ((My.Computer.Info.AvailablePhysicalMemory) / (My.Computer.Info.TotalPhysicalMemory)).ToString("p")
        Return ReplaceAnyCase(s, " ", "")

    End Function

    ''' <summary>
    ''' removeCommas strips digit grouping so "1,024.00 MB " stays one field in a CSV line; the
    ''' trailing space is part of the result either way.
    ''' </summary>
    Function MBAvailable(ByVal removeCommas As Boolean) As String
        Dim PhysicalMemoryAvailable As Double = My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024
        Dim s As String = FormatNumber(PhysicalMemoryAvailable, 2) & " MB "
        If removeCommas = True Then s = ReplaceAnyCase(s, ",", "")
        Return s

    End Function

    ''' <summary>
    ''' Used memory is total minus available, converted to MB the same way as MBAvailable.
    ''' </summary>
    Function MBUsed(ByVal removeCommas As Boolean) As String

        Dim PhysicalMemoryUsed As Double = (My.Computer.Info.TotalPhysicalMemory - My.Computer.Info.AvailablePhysicalMemory) / 1024 / 1024
        Dim s As String = FormatNumber(PhysicalMemoryUsed, 2) & " MB "
        If removeCommas = True Then s = ReplaceAnyCase(s, ",", "")
        Return s

    End Function


    ''' <summary>
    ''' Used fraction times 100 with two decimals: 6 GB used of 8 GB gives 75.00%.
    ''' </summary>
    Function MBUsedPercentage() As String

        Dim s As Double = (My.Computer.Info.TotalPhysicalMemory - My.Computer.Info.AvailablePhysicalMemory) / My.Computer.Info.TotalPhysicalMemory
        s = s * 100
        Return FormatNumber(s, 2) & "%"

    End Function


    Public Sub RunLog()
        On Error Resume Next

        UpdateTotalLabel()

        If IS_TRIAL_VERSION Then

            ' Seconds_Counter minus the load-time LOGSTARTTIME; past 3600 the timer and both
            ' buttons are turned off, and nothing in this form turns them back on.
            Dim duration As Integer = Seconds_Counter() - LOGSTARTTIME
            Dim portion As Integer = 3600
            If duration > portion Then

                If MsgBox("Upgrade to enable logging for more than 1 hour.", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Notice") = MsgBoxResult.Yes Then
                    OPEN_ORDERING_URL()
                End If
                Say("Upgrade to enable logging for more than 1 hour.")
                Me.lStatus.Text = "Stopped"
                Me.lStatus.ForeColor = Color.Maroon
                Me.tmrLog.Enabled = False
                Me.Button3.Enabled = False
                Me.Button2.Enabled = False
                Exit Sub
            End If
        End If

        Dim procs() As Process = Process.GetProcesses()

        Dim pid As Integer
        Dim pname As String

        Dim pvalue As Double
        Dim pMB As Double
        Dim sortKey As Double


        ' The key is this constant minus the working set in bytes, so a larger process gets a
        ' smaller key; 104857600 bytes gives 99999895142399 and the item "99999895142399>100.00
        ' MB>name>path".
        Dim sortKeyBase As Double = 99999999999999

        ' M is rebuilt from scratch on every sample.
        M.Items.Clear()


        For Each pr As Process In procs
            pid = pr.Id
            ' A process that can't be read (or has ended) keeps no earlier process's name or path.
            pname = ""
            pname = pr.ProcessName

            If pid = 0 Then Continue For

            ' Reset each pass so that when MainModule can't be read and the next line is skipped,
            ' the item gets an empty path rather than the previous process's.
            Dim filename As String = ""
            filename = pr.MainModule.FileName

            pvalue = pr.WorkingSet64
            pMB = pvalue / 1024 / 1024
            sortKey = sortKeyBase - pvalue


            M.Items.Add(sortKey & ">" & FormatNumber(pMB, 2) & " MB" & ">" & pname & ">" & filename)
            pr.Dispose()

        Next


        ' The range runs a little past the item count; P_Paint starts drawing at item VS.Value.
        VS.Minimum = 0
        VS.Maximum = M.Items.Count + 5

        P.Refresh()

        If IS_LOGGING_TO_FILE Then

            ' The extension of the file LogFileName picks, txt or csv from rCSV, decides the
            ' separator style below.
            Dim lf As String = LogFileName()
            Dim oname As String = Filename_Only(lf)
            Dim ext As String = GetFileExtension(oname)

            Dim total As String = ""

            ' In txt each field ends with a space, in csv with ", "; Trim and Rem_Last_Char then
            ' remove trailing blanks and one final comma.
            If ext = "txt" Then

                If Me.chkDate.Checked Then total = total & Date_String_Div() & " "
                If Me.chkTime.Checked Then total = total & Time_String_Div() & " "
                If Me.chkLogUsageMB.Checked Then total = total & MBUsed(True) & " "

                If Me.chkLogUsagePercentage.Checked Then total = total & MBUsedPercentage() & " "

                total = total & TopAppsString("txt") & " "

            Else

                If Me.chkDate.Checked Then total = total & Date_String_Div() & ", "
                If Me.chkTime.Checked Then total = total & Time_String_Div() & ", "
                If Me.chkLogUsageMB.Checked Then total = total & MBUsed(True) & ", "

                If Me.chkLogUsagePercentage.Checked Then total = total & MBUsedPercentage() & ", "

                total = total & TopAppsString("csv") & ", "

            End If
            total = Trim(total)

            If Last_Char(total) = "," Then total = Rem_Last_Char(total)

            ' With no field checked and no process text the line is empty, and nothing is reported
            ' or written.
            If Trim(total) = "" Then Exit Sub

            Say("LOGGED: " & total)

            ' Each sample becomes one CRLF-terminated line in lf.
            SaveTextToFile(total & vbCrLf, lf, "", True, False)
        End If

    End Sub

    Function TopAppsString(ByVal sType As String) As String
        On Error Resume Next


        Dim t As String = ""

        Dim idx As Integer = 0

        Dim s As String = ""
        Dim pvalue As String = ""
        Dim pname As String = ""
        Dim filename As String = ""


        ' First pass takes the first TopAppsNumber() items of M in the order RunLog added them; an
        ' excluded item isn't replaced by the next one, so fewer names than chosen can be written.
        If TopAppsNumber() < 1 Then


        Else

            Select Case I(sType)
                Case "txt"
                    For idx = 0 To TopAppsNumber() - 1

                        s = Trim(M.Items(idx).ToString)
                        If InStr(s, ">") = 0 Then Continue For
                        ' Drop the sort key before the first ">", leaving "MB>name>path" as parts
                        ' 1 to 3.
                        s = Trim(Mid(s, InStr(s, ">") + 1, Len(s)))
                        pvalue = Get_Part(s, ">", 1)
                        pname = Get_Part(s, ">", 2)
                        filename = Get_Part(s, ">", 3)

                        If IsAlwaysExcluded(Filename_Only(filename), pname) Then Continue For

                        t = t & pname & " "
                        ' Commas are removed from the MB text so a value like 1,024.00 MB doesn't
                        ' split a CSV field.
                        t = t & ReplaceAnyCase(pvalue, ",", "") & " "

                        If Me.chkLogFullPaths.Checked = True Then
                            t = t & filename & " "
                        End If

                    Next

                Case Else

                    For idx = 0 To TopAppsNumber() - 1

                        s = Trim(M.Items(idx).ToString)
                        If InStr(s, ">") = 0 Then Continue For
                        s = Trim(Mid(s, InStr(s, ">") + 1, Len(s)))
                        pvalue = Get_Part(s, ">", 1)
                        pname = Get_Part(s, ">", 2)
                        filename = Get_Part(s, ">", 3)

                        If IsAlwaysExcluded(Filename_Only(filename), pname) Then Continue For

                        t = t & pname & ", "
                        t = t & ReplaceAnyCase(pvalue, ",", "") & ", "
                        ' In csv the path is quoted so commas inside it stay in one field.
                        If Me.chkLogFullPaths.Checked = True Then t = t & """" & filename & """, "
                    Next

            End Select

        End If

        ' Second pass adds every item of M matching R2, written the same way; an item also taken
        ' in the first pass appears twice.
        If M.Items.Count = 0 Then


        Else

            Select Case I(sType)
                Case "txt"
                    'txt

                    For idx = 0 To M.Items.Count - 1

                        s = Trim(M.Items(idx).ToString)
                        If InStr(s, ">") = 0 Then Continue For
                        s = Trim(Mid(s, InStr(s, ">") + 1, Len(s)))
                        pvalue = Get_Part(s, ">", 1)
                        pname = Get_Part(s, ">", 2)
                        filename = Get_Part(s, ">", 3)

                        If IsAlwaysIncluded(Filename_Only(filename), pname) = False Then Continue For

                        t = t & pname & " "
                        t = t & ReplaceAnyCase(pvalue, ",", "") & " "
                        If Me.chkLogFullPaths.Checked = True Then
                            t = t & filename & " "
                        End If

                    Next

                Case Else
                    'csv

                    For idx = 0 To M.Items.Count - 1

                        s = Trim(M.Items(idx).ToString)
                        If InStr(s, ">") = 0 Then Continue For
                        s = Trim(Mid(s, InStr(s, ">") + 1, Len(s)))
                        pvalue = Get_Part(s, ">", 1)
                        pname = Get_Part(s, ">", 2)
                        filename = Get_Part(s, ">", 3)

                        If IsAlwaysIncluded(Filename_Only(filename), pname) = False Then Continue For

                        t = t & pname & ", "
                        t = t & ReplaceAnyCase(pvalue, ",", "") & ", "
                        If Me.chkLogFullPaths.Checked = True Then t = t & """" & filename & """, "
                    Next

            End Select

        End If


        Return t
    End Function

    Private Sub tmrLog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLog.Tick

        RunLog()

    End Sub
    ''' <summary>
    ''' SelectedIndex is -1 with no selection, which TopAppsString treats like 0.
    ''' </summary>
    Function TopAppsNumber() As Integer
        On Error Resume Next

        Return Me.TOPAPPS.SelectedIndex

    End Function

    ''' <summary>
    ''' Base directory with one trailing backslash, then Date_String() for daily files or
    ''' Date_String() &amp; "_" &amp; Hour_String() otherwise, then .txt or .csv; without chkDaily a
    ''' new file begins whenever Hour_String() changes.
    ''' </summary>
    Function LogFileName() As String
        Dim dname As String = ""

        Dim basdir As String = Me.tBase.Text & "\"

        Dim ext As String = "txt"

        If Me.rCSV.Checked Then ext = "csv"

        basdir = ReplaceAnyCase(basdir, "\\", "\")

        If Me.chkDaily.Checked Then

            dname = Date_String()
        Else
            dname = Date_String() & "_" & Hour_String()

        End If

        Dim wlogfilename As String = ""

        dname = dname & "." & ext

        wlogfilename = basdir & dname

        Return wlogfilename

    End Function
    ''' <summary>
    ''' An empty R excludes nothing; otherwise both names and each entry pass through I, and any
    ''' entry found anywhere inside the file name or process name excludes the item, so a short
    ''' entry can match many processes.
    ''' </summary>
    Function IsAlwaysExcluded(ByVal filenameonly As String, ByVal procname As String) As Boolean
        On Error Resume Next

        If Me.R.Items.Count = 0 Then Return False

        filenameonly = I(filenameonly)
        procname = I(procname)

        Dim idx As Integer = 0
        Dim s As String = ""

        For idx = 0 To Me.R.Items.Count - 1

            s = I(Me.R.Items(idx).ToString)
            If InStr(filenameonly, s) > 0 Or InStr(procname, s) > 0 Then Return True

        Next

        Return False

    End Function

    ''' <summary>
    ''' Same test against R2; an empty R2 includes nothing, so the second pass of TopAppsString adds
    ''' no text.
    ''' </summary>
    Function IsAlwaysIncluded(ByVal filenameonly As String, ByVal procname As String) As Boolean
        On Error Resume Next

        If Me.R2.Items.Count = 0 Then Return False

        filenameonly = I(filenameonly)
        procname = I(procname)

        Dim idx As Integer = 0
        Dim s As String = ""

        For idx = 0 To Me.R2.Items.Count - 1

            s = I(Me.R2.Items(idx).ToString)
            If InStr(filenameonly, s) > 0 Or InStr(procname, s) > 0 Then Return True

        Next

        Return False

    End Function


    ''' <summary>
    ''' Cancel or blank input adds nothing; duplicates aren't checked, and the list is saved right
    ''' away.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        On Error Resume Next
        Dim s As String
        s = InputBox("Exclude names that contain:")
        s = Trim(s)
        If Trim(s) = "" Then Exit Sub
        Me.R.Items.Add(s)
        SaveReplacements1()
    End Sub
    Sub SaveReplacements1()

        On Error Resume Next
        Dim t As String = ""


        ' An empty list writes an empty string, which LoadReplacements1 reads back as no entries.
        If Me.R.Items.Count = 0 Then

        Else
            Dim i As Integer = 0
            For i = 0 To Me.R.Items.Count - 1

                t = t & Me.R.Items(i).ToString & "<<<###>>>"

            Next

        End If

        SaveTextToFile(t, Me.chkFile1, "", False, False)

    End Sub
    Private Sub chkLogUsageMB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLogUsageMB.CheckedChanged

    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        DeleteSelected1()

    End Sub
    ''' <summary>
    ''' Nothing happens unless R.Text has non-blank text before any "&lt;&gt;"; then the item at
    ''' SelectedIndex is removed and the file rewritten.
    ''' </summary>
    Sub DeleteSelected1()
        On Error Resume Next
        Dim s As String = Trim(Get_Part(R.Text, "<>", 1))
        If Trim(s) = "" Then Exit Sub

        Me.R.Items.RemoveAt(R.SelectedIndex)
        SaveReplacements1()
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        StopLog()
    End Sub
    ''' <summary>
    ''' Only file writing stops; tmrLog keeps sampling and refreshing the display.
    ''' </summary>
    Public Sub StopLog()
        On Error Resume Next
        Me.lStatus.Text = "Stopped"
        Me.lStatus.ForeColor = Color.Maroon
        Me.Button2.Enabled = True
        Me.Button3.Enabled = False

        Me.IS_LOGGING_TO_FILE = False
        Say("Logging Paused.")

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        On Error Resume Next
        Dim s As String
        s = InputBox("Always log names that contain:")
        s = Trim(s)
        If Trim(s) = "" Then Exit Sub
        Me.R2.Items.Add(s)
        SaveReplacements2()
    End Sub
    Sub SaveReplacements2()

        On Error Resume Next
        Dim t As String = ""


        If Me.R2.Items.Count = 0 Then

        Else
            Dim i As Integer = 0
            For i = 0 To Me.R2.Items.Count - 1

                t = t & Me.R2.Items(i).ToString & "<<<###>>>"

            Next

        End If

        SaveTextToFile(t, Me.chkFile2, "", False, False)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        DeleteSelected2()

    End Sub
    ''' <summary>
    ''' Same as DeleteSelected1, for R2 and chkFile2.
    ''' </summary>
    Sub DeleteSelected2()
        On Error Resume Next
        Dim s As String = Trim(Get_Part(R2.Text, "<>", 1))
        If Trim(s) = "" Then Exit Sub

        Me.R2.Items.RemoveAt(R2.SelectedIndex)
        SaveReplacements2()

    End Sub

    Private Sub FREQ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FREQ.SelectedIndexChanged
        UpdateLogFrequency()
    End Sub

    Private Sub FREQ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FREQ.TextChanged
        UpdateLogFrequency()
    End Sub

    ''' <summary>
    ''' Seconds to milliseconds, so "10" gives 10000; text Val reads as 0 or less falls back to
    ''' 1000.
    ''' </summary>
    Public Sub UpdateLogFrequency()
        On Error Resume Next

        Dim v As Integer = Val(Me.FREQ.Text) * 1000

        If v <= 0 Then v = 1000

        Me.tmrLog.Interval = v

    End Sub

    Private Sub P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P.Click

    End Sub

    ''' <summary>
    ''' Removes the Filename_Only part from the hovered path to get its folder and opens it only if
    ''' that folder exists; an empty path opens nothing.
    ''' </summary>
    Private Sub P_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P.DoubleClick
        On Error Resume Next

        Dim ps As String = mouseoverPath

        ps = ReplaceAnyCase(ps, Filename_Only(ps), "")


        If System.IO.Directory.Exists(ps) Then
            System.Diagnostics.Process.Start(ps)

        End If

    End Sub

    ''' <summary>
    ''' Each move redraws P so the highlight follows the pointer.
    ''' </summary>
    Private Sub P_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P.MouseMove
        On Error Resume Next
        MOUSEX = e.X
        MOUSEY = e.Y
        P.Refresh()
    End Sub


    Private Sub P_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles P.Paint
        On Error Resume Next

        ' Made once and kept, not on every repaint.
        Static fontx As New Font("Verdana", 8, FontStyle.Regular)
        Static fonta As New Font("Verdana", 8, FontStyle.Bold)

        Static b As Brush = New SolidBrush(Color.FromArgb(220, 220, 220))

        Dim i As Integer = 0

        If M.Items.Count = 0 Then Exit Sub

        Dim codename As String

        Dim y As Integer = 0
        Dim yh As Integer = 13

        Dim s As String = ""
        Dim pvalue As String = ""
        Dim pname As String = ""
        Dim filename As String = ""

        ' Items before VS.Value are skipped, but q still counts them, so row numbers match
        ' positions in M; with VS.Value 5, the item numbered 6 is drawn at y 0.
        Dim n As Integer = Me.VS.Value
        Dim q As Integer = 0

        Dim MOUSE_OVER As Boolean = False

        For i = 0 To M.Items.Count - 1
            q = q + 1

            If i < n Then Continue For

            MOUSE_OVER = False

            s = Trim(M.Items(i).ToString)
            If InStr(s, ">") = 0 Then Continue For
            s = Trim(Mid(s, InStr(s, ">") + 1, Len(s)))
            pvalue = Get_Part(s, ">", 1)
            pname = Get_Part(s, ">", 2)
            filename = Get_Part(s, ">", 3)


            ' The row whose 13-pixel band from y up to y + 13 holds MOUSEY is highlighted, and its
            ' path is stored for P_DoubleClick.
            If Me.MOUSEY >= y Then
                If Me.MOUSEY < y + yh Then
                    e.Graphics.FillRectangle(b, 0, y, Me.P.ClientRectangle.Width, yh)
                    MOUSE_OVER = True
                    mouseoverPath = filename
                End If

            End If

            e.Graphics.DrawString(q.ToString, fontx, Brushes.Navy, 0, y)

            e.Graphics.DrawString(pname, fonta, Brushes.Navy, 20, y)

            ' The area from x 130 is repainted before the MB text, covering any name that ran past
            ' the MB column.
            If MOUSE_OVER Then
                e.Graphics.FillRectangle(b, 130, y, Me.P.ClientRectangle.Width, yh)
            Else
                e.Graphics.FillRectangle(Brushes.White, 130, y, Me.P.ClientRectangle.Width, yh)
            End If
            e.Graphics.DrawString(pvalue, fontx, Brushes.Black, 130, y)

            e.Graphics.DrawString(filename, fontx, Brushes.Black, 220, y)

            y = y + yh

            ' Drawing stops once y passes P's height, since later rows wouldn't be visible.
            If y > Me.P.ClientRectangle.Height Then Exit Sub


        Next
    End Sub

    Private Sub VS_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VS.Scroll


    End Sub

    ''' <summary>
    ''' Scrolling changes the first drawn item, so P is redrawn.
    ''' </summary>
    Private Sub VS_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VS.ValueChanged
        On Error Resume Next
        Me.P.Refresh()

    End Sub

    Private Sub chkLogUsagePercentage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLogUsagePercentage.CheckedChanged

    End Sub
End Class
