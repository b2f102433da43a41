''' <summary>
''' Counts the seconds during which a chosen network interface is up, shows the total as hh:mm:ss,
''' and keeps it across runs in My.Settings. Load reads the interface name and the stored count,
''' then starts a one-second timer. Each tick calls showNetworkState, which sets isConnected, and
''' adds a second only while that flag is true. The options dialog and the reset link change the
''' interface or the count between ticks. A user close hides the form to the tray, while Quit stores
''' the count and exits.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Seconds counted while connected; seeded from settings at load, stored on every tenth tick
    ''' and on Quit.
    ''' </summary>
    Dim secondsCounter As Long
    ''' <summary>
    ''' Written only by showNetworkState; the tick handler reads it right after calling that method.
    ''' </summary>
    Dim isConnected As Boolean
    Dim network As networkLayer

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        network = New networkLayer

        ' Set before showNetworkState runs, because that method reads the name to choose the
        ' status shown.
        network.networkToMonitor = My.Settings.SelectedInterface

        With tmrCheckUptime
            .Enabled = True
            .Interval = 1000
        End With

        secondsCounter = My.Settings.usedSeconds
        lblCounter.Text = secondsToHHnnSS(secondsCounter)
        showNetworkState()

    End Sub

    Private Sub showNetworkState()
        lblConnection.Text = network.networkToMonitor

        ' An empty name means no interface was chosen; it is shown as not present without asking
        ' network.exists.
        If lblConnection.Text <> "" Then
            If network.exists Then
                If network.isUp Then
                    progress.Style = ProgressBarStyle.Marquee
                    lblStatus.Text = "CONNECTED"
                    isConnected = True
                Else
                    progress.Style = ProgressBarStyle.Blocks
                    lblStatus.Text = "disconnected"
                    isConnected = False
                End If
            Else
                progress.Style = ProgressBarStyle.Blocks
                lblStatus.Text = "Interface not present"
                isConnected = False
            End If
        Else
            progress.Style = ProgressBarStyle.Blocks
            lblStatus.Text = "Interface not present"
            isConnected = False
        End If
    End Sub

    Private Sub cmdOptions_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                 Handles cmdOptions.Click, mnuOptions.Click
        ' The dialog gets the same network object; afterwards the name is re-read from settings,
        ' so a choice saved there takes effect at once.
        Dim options As New frmOptions(network)
        options.ShowDialog()
        options.Dispose()

        network.networkToMonitor = My.Settings.SelectedInterface
        showNetworkState()

    End Sub

    Private Sub tmrCheckUptime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCheckUptime.Tick
        Static i As Integer = 0

        ' Ticks come once a second (Interval 1000), so i returns to 0 on every tenth tick; that is
        ' when the count is stored and written to disk.
        i = (i + 1) Mod 10

        ' The link state is re-read on every tick, so each second counts on the state it was in.
        showNetworkState()
        If isConnected Then
            secondsCounter += 1
        End If

        lblCounter.Text = secondsToHHnnSS(secondsCounter)
        sysTray.Text = "Current Uptime: " & lblCounter.Text

        If i = 0 Then 'save  every 10 seconds
            My.Settings.usedSeconds = secondsCounter
            My.Settings.Save()
        End If

    End Sub

    ''' <summary>
    ''' Strips whole hours, then whole minutes, by repeated subtraction; for example, 3725 leaves
    ''' 125 after one hour and 5 after two minutes, giving "01:02:05". Format "00" sets a minimum
    ''' width, so 100 hours or more show three digits.
    ''' </summary>
    Function secondsToHHnnSS(ByVal seconds As Long) As String
        Dim hours As Integer = 0
        Dim minutes As Integer = 0

        While seconds >= 3600
            seconds -= 3600
            hours += 1
        End While

        While seconds >= 60
            seconds -= 60
            minutes += 1
        End While

        secondsToHHnnSS = Format(hours, "00") & ":" & Format(minutes, "00") & ":" & Format(seconds, "00")
    End Function

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only user closes are cancelled; other close reasons, such as the call in cmdQuit_Click,
        ' still end the form.
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            WindowState = FormWindowState.Minimized
            Me.Visible = False
            e.Cancel = True
        End If
    End Sub

    Private Sub lblReset_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblReset.LinkClicked
        If My.Settings.WarnBeforeReset Then
            Dim result As MsgBoxResult = MsgBox("Do you want to reset the counter? ", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton3, "Reset Counter?")
            ' No and Cancel leave the counter unchanged.
            If result = MsgBoxResult.Yes Then 'user confirmed 
                secondsCounter = 0
            End If
        Else
            ' The label shows the zero on the next tick; the zero is stored on the tenth tick or
            ' on Quit.
            secondsCounter = 0
        End If

    End Sub

    ''' <summary>
    ''' Handles both single and double clicks, but only the left button restores the window.
    ''' </summary>
    Private Sub sysTray_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sysTray.MouseClick, sysTray.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Visible = True
            WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Static flag so the command line is checked only on the first Resize.
        Static firstPass As Boolean = False

        If Not firstPass Then 'did not the following once at load time (because the form was not visible yet)
            firstPass = True

            Dim i As Integer
            For i = 0 To My.Application.CommandLineArgs.Count - 1
                ' The argument is trimmed and upper-cased, so " /min " also starts the form
                ' minimized.
                If My.Application.CommandLineArgs.Item(i).Trim.ToUpper = "/MIN" Then
                    WindowState = FormWindowState.Minimized
                End If
            Next i
        End If

        ' A minimized form is hidden, so it drops off the taskbar and the tray icon becomes the
        ' way back.
        If WindowState = FormWindowState.Minimized Then
            Me.Visible = False
        End If
    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        ' The count as it stands is stored, and the tray icon hidden before the display link goes.
        My.Settings.usedSeconds = secondsCounter
        sysTray.Visible = False
        Application.Exit()
    End Sub

    Private Sub sysTray_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sysTray.MouseDown
        ' The right button opens the popup menu; the left button is handled by the click handler
        ' above.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mnuPopUp.Show(Me, New Point(e.X, e.Y))
        End If
    End Sub

End Class
