Imports System.Reflection
Imports System.Text.RegularExpressions

' One test a job of shared/JOBS.md, through the program's default Main form.
<Collection("Main form")>
Public Class JobTests

    ''' <summary>
    ''' The fixture is shared by every test in the "Main form" collection, so all tests work on one
    ''' form; several of them put back the selections, lists and timer state they change before
    ''' returning.
    ''' </summary>
    Private ReadOnly fx As MainFormFixture

    ''' <summary>
    ''' xUnit creates the collection fixture once and passes that same instance to each test class
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal fixture As MainFormFixture)
        fx = fixture
    End Sub

    ''' <summary>
    ''' The form was created on the fixture's own thread, so its controls are reached through
    ''' fx.OnUi, which marshals each call to that thread.
    ''' </summary>
    Private ReadOnly Property F As Main
        Get
            Return fx.Form
        End Get
    End Property

    ' Raises a protected event method such as OnMouseMove, as a user's action on the control would.
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        ' GetMethod finds the instance method by name among non-public members and Invoke passes e
        ' as its only argument; a misspelled name gives Nothing, and Invoke on it throws.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Each call creates a fresh, empty folder named with a 32-hex-digit GUID ("N" format) under
    ''' the temp path, so file counts never include another run's output.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "lmu-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' This test reads tmrLog as the fixture left it, which is why TrialLimit turns the timer back
    ''' on after stopping it.
    ''' </summary>
    <Fact>
    Public Sub Start_ShowsDemoTitleWelcomeAndLoadsChoices()
        fx.OnUi(Sub()
                    Assert.Equal("Log Memory Usage [Demo]", F.Text)
                    Assert.True(F.ORDERBUTTON.Visible)
                    Assert.Contains(F.RESULTS.Items.Cast(Of String)(), Function(s) s.EndsWith(" - Welcome to Log Memory Usage."))
                    Assert.Equal(12, F.FREQ.Items.Count)
                    Assert.Equal(11, F.TOPAPPS.Items.Count)
                    Assert.True(F.tmrLog.Enabled)
                End Sub)
    End Sub

    ''' <summary>
    ''' UpdateTotalLabel refreshes the labels first, and the sum only has to fall within 64 MB of
    ''' the total: a total of 16000 accepts used plus available from 15936 to 16064.
    ''' </summary>
    <Fact>
    Public Sub MemoryFigures_UsedAndAvailableAddUpToTotal()
        fx.OnUi(Sub()
                    F.UpdateTotalLabel()
                    ' The "MB" suffix is stripped and the rest parsed with CDbl, which follows the
                    ' current culture's decimal separator.
                    Dim total = CDbl(F.lTotal.Text.Replace("MB", ""))
                    Dim used = CDbl(F.lUsed.Text.Replace("MB", ""))
                    Dim available = CDbl(F.lAvailable.Text.Replace("MB", ""))
                    Assert.True(total > 0)
                    Assert.InRange(used + available, total - 64, total + 64)
                    Assert.Matches("^\d+\.\d\d%$", F.lUsedPercentage.Text)
                    Assert.Matches("^\d+\.\d\d%$", F.lPercentage.Text)
                End Sub)
    End Sub

    ''' <summary>
    ''' The test makes three checks: the rows are well formed and ordered, a process over 2 GB leads
    ''' the list, and a process that ends mid-refresh leaves no stale row.
    ''' </summary>
    <Fact>
    Public Sub TopApplications_OneRowAProcessLargestFirst()
        fx.OnUi(Sub()
                    F.RunLog()
                    ' Each item is read as four ">"-separated fields; the asserts below use field
                    ' 1 as the size in MB, field 2 as the process name and field 3 as the
                    ' executable path.
                    Dim rows = F.M.Items.Cast(Of String)().Select(Function(r) r.Split(">"c)).ToList()
                    Assert.True(rows.Count > 1)
                    Assert.All(rows, Sub(r) Assert.Equal(4, r.Length))
                    Dim mbs = rows.Select(Function(r) CDbl(r(1).Replace("MB", ""))).ToList()
                    ' Sizes may never rise from one row to the next: 512, 300, 300, 12 passes, but
                    ' 300, 512 fails.
                    For k = 1 To mbs.Count - 1
                        Assert.True(mbs(k - 1) >= mbs(k))
                    Next
                    Dim me_ = Process.GetCurrentProcess()
                    Assert.Contains(rows, Function(r) r(2) = me_.ProcessName And r(3) = me_.MainModule.FileName)
                End Sub)
        ' A process over 2 GB shows its real size, first in the list.
        Dim held = {New Byte(1100 * 1024 * 1024) {}, New Byte(1100 * 1024 * 1024) {}}
        ' Each array has 1100*1024*1024+1 bytes (VB gives the upper bound), so the two hold just
        ' over 2200 MB. Writing one byte every 4096 bytes touches every page.
        For Each block In held
            For k = 0 To block.Length - 1 Step 4096
                block(k) = 1
            Next
        Next
        fx.OnUi(Sub()
                    F.RunLog()
                    ' Item 0 must be this process at 2200 MB or more; the 100000 upper bound
                    ' rejects a value that is far too large.
                    Dim first = F.M.Items(0).ToString().Split(">"c)
                    Assert.Equal(Process.GetCurrentProcess().ProcessName, first(2))
                    Assert.InRange(CDbl(first(1).Replace("MB", "")), 2200, 100000)
                End Sub)
        ' KeepAlive keeps the arrays reachable until after the second RunLog, so the GC cannot
        ' reclaim them before the reading.
        GC.KeepAlive(held)
        ' A process that ends while the list is being refreshed takes no other process's name or path.
        ' It is ended once M is cleared; the 49 sleepers started before it are read first.
        Dim sleepers = Enumerable.Range(0, 50).Select(Function(k) Process.Start("sleep", "30")).ToList()
        ' The path is read now because MainModule can no longer be read once the process has
        ' exited.
        Dim ending = sleepers.Last()
        Dim sleepPath = ending.MainModule.FileName
        Try
            Dim before = F.M.Items.Count
            ' BeginInvoke queues RunLog on the UI thread so this thread can wait, for at most 5000
            ' ms, until the item count drops, and then kill the process during the refresh.
            Dim refresh = F.BeginInvoke(New Action(AddressOf F.RunLog))
            Threading.SpinWait.SpinUntil(Function() F.M.Items.Count < before, 5000)
            ' WaitForExit makes sure the process is gone before EndInvoke waits for the refresh to
            ' finish; EndInvoke also rethrows any exception from RunLog.
            ending.Kill()
            ending.WaitForExit()
            F.EndInvoke(refresh)
            fx.OnUi(Sub()
                        Dim rows = F.M.Items.Cast(Of String)().Select(Function(r) r.Split(">"c))
                        ' The test rejects any row showing 0.00 MB under either the sleep name or
                        ' the sleep executable's path.
                        Assert.DoesNotContain(rows, Function(r) r(1) = "0.00 MB" And (r(2) = "sleep" Or r(3) = sleepPath))
                    End Sub)
        Finally
            ' This runs even when an assert fails, so none of the 50 sleepers is left running.
            sleepers.ForEach(Sub(p) If Not p.HasExited Then p.Kill())
        End Try
    End Sub

    ''' <summary>
    ''' mouseoverPath is private and is read by reflection; it must equal field 3 of item 2, the row
    ''' the hover at Y=20 lands on.
    ''' </summary>
    <Fact>
    Public Sub ProcessView_HoveredRowFromScrollPositionIsTheOneDoubleClickOpens()
        fx.OnUi(Sub()
                    F.RunLog()
                    F.VS.Value = 1
                    ' The second drawn row (13 pixels a row) is M's row VS.Value + 1.
                    Raise(F.P, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 20, 0))
                    Dim hovered = GetType(Main).GetField("mouseoverPath", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(F)
                    Assert.Equal(F.M.Items(2).ToString().Split(">"c)(3), hovered)
                    ' Value is set back to 0 because the form is shared with the other tests.
                    F.VS.Value = 0
                End Sub)
    End Sub

    ''' <summary>
    ''' The dialogs are answered by a timer on the same UI thread, so AnswerDialogs is set up before
    ''' the click; PerformClick returns only after OK has been pressed.
    ''' </summary>
    <Fact>
    Public Sub OutputFolder_SelectShowsAndSavesIt_ExploreCreatesIt()
        Dim dir = NewFolder()
        Dim titles = fx.OnUi(Function()
                                 F.FolderBrowserDialog1.SelectedPath = dir
                                 Dim answered = fx.AnswerDialogs("OK")
                                 F.Button4.PerformClick()
                                 Return answered
                             End Function)
        ' Exactly one dialog must have appeared, and both the text box and the saved "basedir"
        ' setting end with a trailing backslash.
        Assert.Single(titles)
        Assert.Equal(dir & "\", fx.OnUi(Function() F.tBase.Text))
        Assert.Equal(dir & "\", RegLoad("basedir", ""))

        ' The "new" folder does not exist yet, so Explore must create it.
        Dim explored = Path.Combine(dir, "new")
        fx.OnUi(Sub()
                    F.tBase.Text = explored & "\"
                    F.Button5.PerformClick()
                End Sub)
        Assert.True(Directory.Exists(explored))
    End Sub

    ''' <summary>
    ''' The choices are in seconds and the interval is in milliseconds, so "20" gives 20000.
    ''' </summary>
    <Fact>
    Public Sub Frequency_ChoosingSecondsSetsTheTimerInterval()
        fx.OnUi(Sub()
                    F.FREQ.SelectedIndex = F.FREQ.Items.IndexOf("20")
                    Assert.Equal(20000, F.tmrLog.Interval)
                    F.FREQ.SelectedIndex = F.FREQ.Items.IndexOf("10")
                    Assert.Equal(10000, F.tmrLog.Interval)
                End Sub)
    End Sub

    ''' <summary>
    ''' The sequence is: Start, answering the one "Notice" with No; a TXT record; a switch to daily
    ''' CSV and a second record; Pause; then a third RunLog that must write nothing. TXT and hourly
    ''' are set again afterwards because the form is shared.
    ''' </summary>
    <Fact>
    Public Sub StartLogging_WritesHourlyTxtAndDailyCsvRecords_PauseStopsThem()
        Dim dir = NewFolder()
        Dim titles = fx.OnUi(Function()
                                 F.tBase.Text = dir & "\"
                                 F.TOPAPPS.SelectedIndex = 0
                                 F.FREQ.SelectedIndex = F.FREQ.Items.IndexOf("30")
                                 Dim answered = fx.AnswerDialogs("No")
                                 F.Button2.PerformClick()
                                 Assert.Equal("Logging Enabled", F.lStatus.Text)
                                 F.RunLog()
                                 F.rCSV.Checked = True
                                 F.chkDaily.Checked = True
                                 F.RunLog()
                                 F.Button3.PerformClick()
                                 Assert.Equal("Stopped", F.lStatus.Text)
                                 F.RunLog()
                                 F.rTXT.Checked = True
                                 F.chkHourly.Checked = True
                                 Assert.Contains(F.RESULTS.Items.Cast(Of String)(), Function(s) s.Contains(" - LOGGED: "))
                                 Return answered
                             End Function)
        Assert.Equal({"Notice"}, titles)
        Assert.Equal("30", RegLoad("freq", ""))

        ' The assertions rely on the sorted names putting the daily CSV first and the hourly TXT
        ' second.
        Dim names = Directory.GetFiles(dir).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n).ToList()
        Assert.Equal(2, names.Count)
        Assert.Matches("^\d{8}\.csv$", names(0))
        Assert.Matches("^\d{8}_\d\d\.txt$", names(1))
        Dim txt = File.ReadAllLines(Path.Combine(dir, names(1)))
        Dim csv = File.ReadAllLines(Path.Combine(dir, names(0)))
        ' The TXT line holds date, time, MB and percentage separated by spaces; the CSV line holds
        ' the same fields separated by ", ".
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d [\d.]+ MB +[\d.]+%", Assert.Single(txt))
        ' The record logged after Pause would be a second line.
        Assert.Matches("^\d{4}-\d\d-\d\d, \d\d:\d\d:\d\d, [\d.]+ MB ?, [\d.]+%,", Assert.Single(csv))
    End Sub

    ''' <summary>
    ''' GetTempFileName creates a file, and no folder can be made beneath a file, so Start must
    ''' raise an "Error" after the "Notice" and leave the status and IS_LOGGING_TO_FILE unchanged.
    ''' </summary>
    <Fact>
    Public Sub StartLogging_FolderThatCannotBeMade_SaysNotFoundAndDoesNotStart()
        Dim blocker = Path.GetTempFileName()
        Dim titles = fx.OnUi(Function()
                                 F.tBase.Text = blocker & "\sub\"
                                 Dim status = F.lStatus.Text
                                 ' The answers are used in order: No for the notice, then OK for
                                 ' the error.
                                 Dim answered = fx.AnswerDialogs("No", "OK")
                                 F.Button2.PerformClick()
                                 Assert.Equal(status, F.lStatus.Text)
                                 Assert.False(F.IS_LOGGING_TO_FILE)
                                 Return answered
                             End Function)
        Assert.Equal({"Notice", "Error"}, titles)
    End Sub

    ''' <summary>
    ''' A live sleep process is started so that "sleep" can be found by name and its path checked in
    ''' the output.
    ''' </summary>
    <Fact>
    Public Sub TopApplications_LeaveOutExcludedAndAddAlwaysLogged()
        Dim sleeper = Process.Start("sleep", "30")
        Try
            Dim record = fx.OnUi(Function()
                                     F.RunLog()
                                     Dim largest = F.M.Items(0).ToString().Split(">"c)(2)
                                     Dim second = F.M.Items(1).ToString().Split(">"c)(2)
                                     ' The largest name is added to R and "sleep" to R2, the CSV
                                     ' text is built, and then both lists and options are put back
                                     ' for the shared form.
                                     F.TOPAPPS.SelectedIndex = 2
                                     F.chkLogFullPaths.Checked = True
                                     F.R.Items.Add(largest)
                                     F.R2.Items.Add("sleep")
                                     Dim t = F.TopAppsString("csv")
                                     F.R.Items.Remove(largest)
                                     F.R2.Items.Remove("sleep")
                                     F.chkLogFullPaths.Checked = False
                                     F.TOPAPPS.SelectedIndex = 0
                                     Return {largest, second, t}
                                 End Function)
            ' If the two top names are equal (two processes with one name), the check that the
            ' second entry comes first is skipped.
            If record(0) <> record(1) Then Assert.StartsWith(record(1) & ", ", record(2))
            Assert.DoesNotContain(record(0) & ", ", record(2))
            Assert.Contains("sleep, ", record(2))
            ' With full paths on, the CSV text holds the executable path in double quotes,
            ' followed by ", ".
            Assert.Contains("""" & sleeper.MainModule.FileName & """, ", record(2))
        Finally
            sleeper.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' "OK| " types a single space, and the count must stay the same; then "zzexcluded" must be
    ''' written to chkFile1 followed by "&lt;&lt;&lt;###&gt;&gt;&gt;".
    ''' </summary>
    <Fact>
    Public Sub ExcludeList_AddsSavesLoadsAndRemoves()
        fx.OnUi(Sub()
                    Dim count = F.R.Items.Count
                    fx.AnswerDialogs("OK| ")
                    F.Button7.PerformClick()
                    Assert.Equal(count, F.R.Items.Count)
                    fx.AnswerDialogs("OK|zzexcluded")
                    F.Button7.PerformClick()
                    Assert.Contains("zzexcluded<<<###>>>", File.ReadAllText(F.chkFile1))
                    F.R.Items.Clear()
                    ' The list is cleared before reloading, which proves the entry came from the
                    ' file.
                    F.LoadReplacements1()
                    Assert.Contains("zzexcluded", F.R.Items.Cast(Of String)())
                    F.R.SelectedIndex = -1
                    ' With nothing selected, Button6 must remove nothing; only the second press,
                    ' with the entry selected, removes it.
                    F.Button6.PerformClick()
                    Assert.Equal(count + 1, F.R.Items.Count)
                    F.R.SelectedItem = "zzexcluded"
                    F.Button6.PerformClick()
                    Assert.Equal(count, F.R.Items.Count)
                    Assert.DoesNotContain("zzexcluded", File.ReadAllText(F.chkFile1))
                End Sub)
    End Sub

    ''' <summary>
    ''' This is the same round trip for R2 and chkFile2, without the blank-entry and no-selection
    ''' checks.
    ''' </summary>
    <Fact>
    Public Sub AlwaysLogList_AddsSavesLoadsAndRemoves()
        fx.OnUi(Sub()
                    Dim count = F.R2.Items.Count
                    fx.AnswerDialogs("OK|zzalways")
                    F.Button9.PerformClick()
                    Assert.Contains("zzalways<<<###>>>", File.ReadAllText(F.chkFile2))
                    F.R2.Items.Clear()
                    F.LoadReplacements2()
                    F.R2.SelectedItem = "zzalways"
                    F.Button8.PerformClick()
                    Assert.Equal(count, F.R2.Items.Count)
                    Assert.DoesNotContain("zzalways", File.ReadAllText(F.chkFile2))
                End Sub)
    End Sub

    ''' <summary>
    ''' NotifyIcon1_DoubleClick is private and is invoked by reflection, and DoEvents runs queued
    ''' messages before Visible is read.
    ''' </summary>
    <Fact>
    Public Sub SendToTray_HidesWindowAndTrayDoubleClickBringsItBack()
        fx.OnUi(Sub()
                    Dim started = F.LOGSTARTTIME
                    Raise(F.RESULTS, "OnDoubleClick", EventArgs.Empty)
                    Assert.False(F.Visible)
                    Assert.True(F.NotifyIcon1.Visible)
                    GetType(Main).GetMethod("NotifyIcon1_DoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(F, {F.NotifyIcon1, EventArgs.Empty})
                    Application.DoEvents()
                    Assert.True(F.Visible)
                    Assert.False(F.NotifyIcon1.Visible)
                    Assert.Equal(12, F.FREQ.Items.Count)
                    ' The unchanged LOGSTARTTIME and the 12 FREQ choices show that the form is not
                    ' restarted on return.
                    Assert.Equal(started, F.LOGSTARTTIME)
                End Sub)
    End Sub

    ''' <summary>
    ''' LOGSTARTTIME is moved 3601 seconds back on the Seconds_Counter clock, one second past an
    ''' hour, so the next RunLog reaches the limit.
    ''' </summary>
    <Fact>
    Public Sub TrialLimit_AfterAnHourStopsEverything()
        Dim titles = fx.OnUi(Function()
                                 Dim started = F.LOGSTARTTIME
                                 F.LOGSTARTTIME = Seconds_Counter() - 3601
                                 Dim answered = fx.AnswerDialogs("No")
                                 F.RunLog()
                                 Assert.Equal("Stopped", F.lStatus.Text)
                                 Assert.False(F.tmrLog.Enabled)
                                 Assert.False(F.Button2.Enabled)
                                 Assert.False(F.Button3.Enabled)
                                 ' The start time, timer and Start button are restored because
                                 ' other tests expect a running form.
                                 F.LOGSTARTTIME = started
                                 F.tmrLog.Enabled = True
                                 F.Button2.Enabled = True
                                 Return answered
                             End Function)
        Assert.Equal({"Notice"}, titles)
    End Sub

End Class
