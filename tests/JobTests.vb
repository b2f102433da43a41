Imports System.Net.NetworkInformation
Imports System.Reflection
Imports Xunit

' One test a job of ../shared/JOBS.md that runs inside the test process, through the program's own
' forms; events reach the program's handlers as a click or a timer tick would.
Public Class JobTests
    Implements IDisposable
    ''' <summary>
    ''' Every test and each frmMain it opens read and write this one shared default settings object,
    ''' so each test sets the values it depends on before creating a form.
    ''' </summary>
    Private ReadOnly settings As Global.UptimeCounter.My.MySettings = Global.UptimeCounter.My.MySettings.Default
    ''' <summary>
    ''' The current user's Run key, where the Autostart test looks for the program's
    ''' "networkUptimeCounter" value.
    ''' </summary>
    Private Const runKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"

    ' The first interface the OS lists as Up, or as not Up (lo is never Up under Mono).
    Private Shared Function interfaceName(ByVal up As Boolean) As String
        ' For up = True this picks the first interface whose status is Up; for False, the first
        ' whose status is anything else. First throws if no interface matches, and that fails the
        ' test.
        Return NetworkInterface.GetAllNetworkInterfaces().First(Function(n) (n.OperationalStatus = OperationalStatus.Up) = up).Name
    End Function

    ' Calls a method the form or control keeps to itself (an On... event raiser or a handler).
    Private Shared Sub invoke(ByVal target As Object, ByVal method As String, ByVal ParamArray args() As Object)
        ' NonPublic instance lookup reaches protected raisers such as Timer.OnTick and private
        ' handlers on the form; a misspelled name leaves GetMethod returning Nothing, so Invoke
        ' fails.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Sub

    ''' <summary>
    ''' The settings are written before frmMain is constructed, since the start test expects the
    ''' saved count to show as soon as the form appears; each form is recorded in started for
    ''' cleanup.
    ''' </summary>
    Private Function startMain(ByVal name As String, ByVal seconds As Long) As frmMain
        settings.SelectedInterface = name
        settings.usedSeconds = seconds
        settings.WarnBeforeReset = False
        Dim main As New frmMain
        main.Show()
        started.Add(main)
        Return main
    End Function

    ' Mono leaves a form's NotifyIcon out of its components, so each is hidden here; one left in the
    ' tray when the test process ends keeps it from exiting.
    Private ReadOnly started As New List(Of frmMain)
    ''' <summary>
    ''' xUnit disposes the class after each test, so every form that test opened is hidden from the
    ''' tray and released here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each main In started
            main.sysTray.Visible = False
            main.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Ticks or clears the autostart box on a fresh options form and presses OK; Using disposes the
    ''' form afterwards.
    ''' </summary>
    Private Sub optionsOk(ByVal autoStart As Boolean)
        Using options As New frmOptions(New networkLayer)
            options.Show()
            options.chkAutoStart.Checked = autoStart
            options.cmdOk.PerformClick()
        End Using
    End Sub

    <Fact> Sub Start_ShowsSavedCountInterfaceStateAndTrayIcon()
        Dim main = startMain(interfaceName(True), 3725)
        ' 3725 seconds is 1 h 2 min 5 s, shown zero-padded as 01:02:05.
        Assert.Equal("01:02:05", main.lblCounter.Text)
        Assert.Equal(interfaceName(True), main.lblConnection.Text)
        Assert.Equal("CONNECTED", main.lblStatus.Text)
        Assert.Equal(ProgressBarStyle.Marquee, main.progress.Style)
        Assert.NotNull(main.sysTray.Icon)
    End Sub

    <Fact> Sub LinkState_DisconnectedOrNotPresent()
        ' Each pair holds an interface name and the status expected for it: an interface that is
        ' not Up, an empty name, and a name no interface has.
        For Each c In {({interfaceName(False), "disconnected"}), ({"", "Interface not present"}), ({"no-such-if0", "Interface not present"})}
            Dim main = startMain(c(0), 0)
            Assert.Equal(c(1), main.lblStatus.Text)
            Assert.Equal(ProgressBarStyle.Blocks, main.progress.Style)
        Next
    End Sub

    <Fact> Sub Count_AddsASecondATickWhileConnectedAndStoresEveryTenth()
        Dim main = startMain(interfaceName(True), 0)
        ' Writes usedSeconds = 0 to the file, so the Reload below reads what the form stored
        ' rather than a value left there by another test.
        settings.Save()
        For tick = 1 To 9
            invoke(main.tmrCheckUptime, "OnTick", EventArgs.Empty)
        Next
        Assert.Equal("Current Uptime: 00:00:09", main.sysTray.Text)
        ' After nine ticks the form has not yet written its count into the settings.
        Assert.Equal(0L, settings.usedSeconds)
        invoke(main.tmrCheckUptime, "OnTick", EventArgs.Empty)
        Assert.Equal("00:00:10", main.lblCounter.Text)
        settings.Reload() ' reads the file back, as a start after a crash would
        Assert.Equal(10L, settings.usedSeconds)
    End Sub

    <Fact> Sub Count_TickAfterTheInterfaceGoesAddsNothing()
        Dim main = startMain(interfaceName(True), 0)
        invoke(main.tmrCheckUptime, "OnTick", EventArgs.Empty)
        ' Reads the form's private network field and points it at a missing interface, as if the
        ' link vanished between two ticks.
        Dim network = CType(GetType(frmMain).GetField("network", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main), networkLayer)
        network.networkToMonitor = "no-such-if0"
        invoke(main.tmrCheckUptime, "OnTick", EventArgs.Empty)
        Assert.Equal("00:00:01", main.lblCounter.Text)
        Assert.Equal("Interface not present", main.lblStatus.Text)
    End Sub

    <Fact> Sub Format_WidensTheHoursPast99()
        Dim main = startMain("", 0)
        ' 360060 = 100 × 3600 + 60, so the hours field grows to three digits: 100:01:00.
        Assert.Equal("100:01:00", main.secondsToHHnnSS(360060))
    End Sub

    <Fact> Sub Options_ListsEveryInterfaceAndPreselectsTheSavedOne()
        Dim names = New networkLayer().getAllNetworkNames()
        For Each saved In {names(0), "gone-if0"}
            settings.SelectedInterface = saved
            Using options As New frmOptions(New networkLayer)
                options.Show()
                Dim listed = options.cmbNetworkList.Items.Cast(Of String)()
                ' Only the first names.Length entries are compared; anything listed after them is
                ' not checked.
                Assert.Equal(names, listed.Take(names.Length))
                Assert.Equal(saved, options.cmbNetworkList.Text)
            End Using
        Next
    End Sub

    <Fact> Sub Options_OkFromMainWindowSavesAndSwitchesTheInterface()
        Dim name = interfaceName(False)
        Dim main = startMain(interfaceName(True), 0)
        ' The Options click does not return until the options form closes, so this timer, ticking
        ' in that form's message loop, picks a name and presses OK.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    answer.Stop()
                                    Dim options = Application.OpenForms.OfType(Of frmOptions)().Single()
                                    options.cmbNetworkList.SelectedItem = name
                                    options.chkAskForConfirmation.Checked = True
                                    options.cmdOk.PerformClick()
                                End Sub
        answer.Start()
        main.cmdOptions.PerformClick()
        Assert.Equal(name, settings.SelectedInterface)
        Assert.True(settings.WarnBeforeReset)
        ' The main window now watches the interface that is not Up.
        Assert.Equal("disconnected", main.lblStatus.Text)
    End Sub

    <Fact> Sub Options_NoSelectionShowsTheErrorAndCancelSavesNothing()
        settings.WarnBeforeReset = False
        Using options As New frmOptions(New networkLayer)
            options.Show()
            options.cmbNetworkList.SelectedIndex = -1
            options.chkAskForConfirmation.Checked = True
            options.cmdOk.PerformClick()
            Assert.Equal("Please select a network device to check", options.ErrorProvider1.GetError(options.cmbNetworkList))
            options.cmdCancel.PerformClick()
            Assert.False(options.Visible)
        End Using
        ' Cancel dropped the ticked confirmation box, so the setting keeps the False set at the
        ' start.
        Assert.False(settings.WarnBeforeReset)
    End Sub

    <Fact> Sub Autostart_OkWritesTheRunValueAndUncheckedDeletesIt()
        optionsOk(True)
        ' The stored command is the executable path followed by " /MIN".
        Assert.Equal(Application.ExecutablePath & " /MIN", Microsoft.Win32.Registry.CurrentUser.OpenSubKey(runKey).GetValue("networkUptimeCounter"))
        optionsOk(False)
        Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey(runKey).GetValue("networkUptimeCounter"))
    End Sub

    <Fact> Sub Reset_ZeroesAtOnceAndQuitKeepsTheZero()
        Dim main = startMain("", 500)
        ' Raises LinkClicked for the label's first link, as a click on the link would.
        invoke(main.lblReset, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(main.lblReset.Links(0)))
        ' The interface name is empty, so this tick adds nothing and the counter must show the
        ' reset zero.
        invoke(main.tmrCheckUptime, "OnTick", EventArgs.Empty)
        Assert.Equal("00:00:00", main.lblCounter.Text)
        main.cmdQuit.PerformClick()
        Assert.Equal(0L, settings.usedSeconds)
    End Sub

    <Fact> Sub Close_HidesToTrayAndLeftClickOnTheTrayRestores()
        Dim main = startMain("", 0)
        ' Closing hides the window instead of disposing it.
        main.Close()
        Assert.False(main.Visible)
        Assert.False(main.IsDisposed)
        ' Calls the tray's double-click handler directly with a left-button event.
        invoke(main, "sysTray_MouseDoubleClick", main.sysTray, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(main.Visible)
    End Sub
End Class
