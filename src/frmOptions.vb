''' <summary>
''' Options dialog for this program's preferences. On Load it copies saved settings into its
''' controls and fills the device list from the networkLayer given to the constructor. OK checks
''' that a device is chosen, saves the settings, then adds or removes the per-user Run registry
''' value that starts the program at logon. Cancel closes without saving.
''' </summary>
Public Class frmOptions
    Private network As networkLayer

    Sub New(ByVal nwLayerObj As networkLayer)

        InitializeComponent()

        network = nwLayerObj

    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdOk.Click
        ' OK is refused until a device is chosen, and the error mark stays beside the list until a
        ' later OK passes this check.
        If cmbNetworkList.SelectedIndex = -1 Then
            ErrorProvider1.SetError(cmbNetworkList, "Please select a network device to check")
            Exit Sub
        End If
        ErrorProvider1.Clear()

        'Save user preferences
        With My.Settings
            .SelectedInterface = cmbNetworkList.Text
            .WarnBeforeReset = chkAskForConfirmation.Checked
            .autoReset = chkAutoReset.Checked
            .autoStart = chkAutoStart.Checked
            .Save()
        End With

        'Save Autostart information
        Try

            Dim key As Microsoft.Win32.RegistryKey
            ' CreateSubKey creates the Run key if it is missing and returns it open for writing.
            key = My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run")
            key.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)?.Close()
            If chkAutoStart.Checked Then
                key.SetValue("networkUptimeCounter", Application.ExecutablePath & " /MIN")
            Else
                ' Passing False means no exception is raised when the value is already absent.
                key.DeleteValue("networkUptimeCounter", False)
            End If
            key.Close()
        Catch ex As Exception
            ' The settings were already saved above, so only the registry change is lost here.
            MsgBox("Error: autostart data could not be activated", MsgBoxStyle.Information, "Not possible to activate autostart")
        End Try

        Me.Close()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Dim networks() As String
        Dim selectedNetwork As String

        'Load user settings
        With My.Settings
            selectedNetwork = .SelectedInterface
            chkAskForConfirmation.Checked = .WarnBeforeReset
            chkAutoReset.Checked = .autoReset
            chkAutoStart.Checked = .autoStart
        End With

        'Load available network devices
        networks = network.getAllNetworkNames()
        ' An empty device array has UBound -1, so the loop body never runs.
        For i As Integer = 0 To UBound(networks)
            Me.cmbNetworkList.Items.Add(networks(i))

            ' If a name appears more than once, the last match is selected.
            If networks(i) = selectedNetwork Then
                cmbNetworkList.SelectedIndex = i
            End If
        Next
        ' The saved interface is not among the current devices, so it is appended and selected
        ' rather than lost.
        If cmbNetworkList.SelectedIndex = -1 Then

            cmbNetworkList.Items.Add(My.Settings.SelectedInterface)
            cmbNetworkList.SelectedIndex = cmbNetworkList.Items.Count - 1

        End If

    End Sub
End Class
