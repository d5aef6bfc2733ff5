' Lets a user pick a network interface that is up and is neither loopback nor tunnel, and fills in
' its current IPv4 address, mask and first gateway. It can then re-apply a static address with a
' chosen gateway by running netsh, and judges the result by pinging a check address. Form load and
' the interface combo fill the text boxes, and the buttons and the timer read them. A list of
' candidate gateways can be tried in order, once by hand or on a repeating timer, stopping at the
' first one after which the ping succeeds. All work runs on the UI thread, and each netsh run is
' followed by a 10-second sleep, so the form stops responding while it runs.
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions

Public Class Form1

    ''' <summary>
    ''' Copies the current selection in the gateway list into the gateway box, and any error is
    ''' ignored.
    ''' </summary>
    Private Sub Txt_GateWay_DoubleClick(sender As Object, e As EventArgs) Handles Txt_GateWay.DoubleClick
        Try
            Txt_DefaultGateWay.Text = Txt_GateWay.SelectedText
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the static address once with the gateway in the gateway box, then reports whether
    ''' the check address answers a ping. All five fields must be filled; the first empty one is
    ''' reported and nothing runs.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Txt_DefaultGateWay.Text = "" Then
            MessageBox.Show("Default GateWayが未設定です。")
            Exit Sub
        End If
        If Txt_PingCheckAddress.Text = "" Then
            MessageBox.Show("Ping Check Addressが未設定です。")
            Exit Sub
        End If
        If Txt_IPAddress.Text = "" Then
            MessageBox.Show("IP Addressが未設定です。")
            Exit Sub
        End If
        If Txt_Subnet.Text = "" Then
            MessageBox.Show("Subnet Maskが未設定です。")
            Exit Sub
        End If
        If Cmb_Interfacename.Text = "" Then
            MessageBox.Show("Interface Nameが未設定です。")
            Exit Sub
        End If
        ' The buttons are hidden during the run so neither can be started again, and DoEvents lets
        ' the hidden buttons, the label and the wait cursor show before the thread blocks.
        Button2.Visible = False
        Button1.Visible = False
        Lb_msg.Visible = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        My.Application.DoEvents()

        Dim Ps As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
        Ps.FileName = System.IO.Path.Combine(System.Environment.SystemDirectory, "netsh.exe")
        '出力を読み取れるようにする
        Ps.RedirectStandardInput = False
        Ps.RedirectStandardOutput = True
        Ps.UseShellExecute = False
        Ps.CreateNoWindow = True
        Ps.Arguments = "interface ip set address """ & Cmb_Interfacename.Text.Replace("""", "") & """ static " & Txt_IPAddress.Text & " " & _
            Txt_Subnet.Text & " " & Txt_DefaultGateWay.Text & " 1"

        Dim proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(Ps)
        ' Output is read to the end before waiting, so a full pipe cannot stall the child process.
        ' The output is discarded and the exit code is not read, so success is judged only by the
        ' ping below.
        proc.StandardOutput.ReadToEnd()
        proc.WaitForExit()
        proc.Dispose()

        ' Waits 10 seconds for the new address to take effect before pinging. A ping that throws
        ' counts as failure, the same as no reply within 1000 ms.
        System.Threading.Thread.Sleep(10000)
        Try
            If My.Computer.Network.Ping(Txt_PingCheckAddress.Text, 1000) Then
                MessageBox.Show("接続成功")
            Else
                MessageBox.Show("接続失敗")
            End If
        Catch ex As Exception
            MessageBox.Show("接続失敗")
        End Try
        Lb_msg.Visible = False
        Button2.Visible = True
        Button1.Visible = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists the names of interfaces that are up and are neither loopback nor tunnel. For the one
    ''' named by the DefaultIName setting, the address boxes are filled: if several addresses match
    ''' the dotted pattern, the last one wins, and only the first gateway is taken.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cmb_Interfacename.Items.Clear()
        Dim networkInterfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        Dim compIp As IPInterfaceProperties
        For Each networkInterface As NetworkInterface In networkInterfaces
            If networkInterface.OperationalStatus = OperationalStatus.Up And
           networkInterface.NetworkInterfaceType <> NetworkInterfaceType.Loopback And
           networkInterface.NetworkInterfaceType <> NetworkInterfaceType.Tunnel Then
                Cmb_Interfacename.Items.Add(networkInterface.Name)
                If networkInterface.Name = My.Settings.DefaultIName Then
                    compIp = networkInterface.GetIPProperties
                    For Each Ip As UnicastIPAddressInformation In compIp.UnicastAddresses
                        ' Picks addresses that contain four dot-separated digit groups, which
                        ' leaves out IPv6 addresses written with colons only.
                        If Regex.IsMatch(Ip.Address.ToString, "[0-9]{1,3}?\.[0-9]{1,3}?\.[0-9]{1,3}?\.[0-9]{1,3}?") Then
                            Txt_IPAddress.Text = Ip.Address.ToString
                            Txt_Subnet.Text = Ip.IPv4Mask.ToString
                        End If
                    Next
                    If compIp.GatewayAddresses.Count > 0 Then
                        Txt_DefaultGateWay.Text = compIp.GatewayAddresses(0).Address.ToString
                    End If
                End If
            End If
        Next
        ' If no interface qualified, the user is told the machine is not connected, and the boxes
        ' keep their designer values.
        If Cmb_Interfacename.Items.Count = 0 Then
            MsgBox("ネットワークに接続されていません。")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Refills the address boxes on each change of selection. It matches interfaces against the
    ''' DefaultIName setting, not the selected text, so the boxes come from that interface whichever
    ''' item is chosen.
    ''' </summary>
    Private Sub Cmb_Interfacename_SelectedValueChanged(sender As Object, e As EventArgs) Handles Cmb_Interfacename.SelectedValueChanged
        Dim networkInterfaces As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        Dim compIp As IPInterfaceProperties
        For Each networkInterface As NetworkInterface In networkInterfaces
            If networkInterface.OperationalStatus = OperationalStatus.Up And
           networkInterface.NetworkInterfaceType <> NetworkInterfaceType.Loopback And
           networkInterface.NetworkInterfaceType <> NetworkInterfaceType.Tunnel Then
                If networkInterface.Name = My.Settings.DefaultIName Then
                    compIp = networkInterface.GetIPProperties
                    For Each Ip As UnicastIPAddressInformation In compIp.UnicastAddresses
                        If Regex.IsMatch(Ip.Address.ToString, "[0-9]{1,3}?\.[0-9]{1,3}?\.[0-9]{1,3}?\.[0-9]{1,3}?") Then
                            Txt_IPAddress.Text = Ip.Address.ToString
                            Txt_Subnet.Text = Ip.IPv4Mask.ToString
                        End If
                    Next
                    If compIp.GatewayAddresses.Count > 0 Then
                        Txt_DefaultGateWay.Text = compIp.GatewayAddresses(0).Address.ToString
                    End If
                End If
            End If
        Next
        If Cmb_Interfacename.Items.Count = 0 Then
            MsgBox("ネットワークに接続されていません。")
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Toggles the repeating gateway check. The button's own text is the only record of whether the
    ''' timer is running, so both branches depend on the exact strings. The one-shot apply button is
    ''' hidden while checking.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Txt_DefaultGateWay.Text = "" Then
            MessageBox.Show("Default GateWayが未設定です。")
            Exit Sub
        End If
        If Txt_PingCheckAddress.Text = "" Then
            MessageBox.Show("Ping Check Addressが未設定です。")
            Exit Sub
        End If
        If Txt_IPAddress.Text = "" Then
            MessageBox.Show("IP Addressが未設定です。")
            Exit Sub
        End If
        If Txt_Subnet.Text = "" Then
            MessageBox.Show("Subnet Maskが未設定です。")
            Exit Sub
        End If
        If Cmb_Interfacename.Text = "" Then
            MessageBox.Show("Interface Nameが未設定です。")
            Exit Sub
        End If

        If Button1.Text = "Interval Check Start" Then
            Button1.Text = "Interval Check Stop"
            Button2.Visible = False
            ' Empty or non-numeric input, or one that rounds below one minute, falls back to 3 minutes,
            ' and that value is written back to the box.
            If Txt_IntervalTime.Text = "" Or Not IsNumeric(Txt_IntervalTime.Text) OrElse CType(Txt_IntervalTime.Text, Long) < 1 Then
                Txt_IntervalTime.Text = "3"
            End If
            ' Minutes become milliseconds, so 5 gives 5 × 60 × 1000 = 300000.
            Timer1.Interval = CType(Txt_IntervalTime.Text, Long) * 60 * 1000
            Timer1.Start()
        Else
            Button1.Text = "Interval Check Start"
            Button2.Visible = True
            Timer1.Stop()
        End If
    End Sub

    ''' <summary>
    ''' On each tick, tries each listed gateway in order: it sets the gateway with netsh, waits 10
    ''' seconds and pings the check address, stopping at the first that answers and recording it in
    ''' the gateway box. A failed or throwing ping moves on to the next candidate, and if none
    ''' answers, the last one tried stays applied. The sleeps block the UI thread, so a tick with n
    ''' candidates takes more than 10·n seconds.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The list is split at CR and at LF, so lines typed where a line ends in LF alone are split
        ' too. Each piece is trimmed and tested against the pattern, so blank pieces are skipped.
        Dim GateWayList As String() = Txt_GateWay.Text.Split(vbCrLf.ToCharArray())

        For Each Gw As String In GateWayList
            Gw = Gw.Trim
            ' The pattern is unanchored, so it accepts any line containing four dot-separated
            ' digit groups, and the whole trimmed line is passed to netsh.
            If Regex.IsMatch(Gw, "[0-9]{1,3}?\.[0-9]{1,3}?\.[0-9]{1,3}?\.[0-9]{1,3}?") Then
                Dim Ps As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
                Ps.FileName = System.IO.Path.Combine(System.Environment.SystemDirectory, "netsh.exe")
                '出力を読み取れるようにする
                Ps.RedirectStandardInput = False
                Ps.RedirectStandardOutput = True
                Ps.UseShellExecute = False
                Ps.CreateNoWindow = True
                Ps.Arguments = "interface ip set address """ & Cmb_Interfacename.Text.Replace("""", "") & """ static " & Txt_IPAddress.Text & " " & _
                    Txt_Subnet.Text & " " & Gw & " 1"
                Dim proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(Ps)
                proc.StandardOutput.ReadToEnd()
                proc.WaitForExit()
                proc.Dispose()

                System.Threading.Thread.Sleep(10000)
                Try
                    If My.Computer.Network.Ping(Txt_PingCheckAddress.Text, 1000) Then
                        Txt_DefaultGateWay.Text = Gw
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs the same gateway search as the timer tick once, on demand, and also shows the gateway
    ''' that answered; nothing is shown if none does.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim GateWayList As String() = Txt_GateWay.Text.Split(vbCrLf.ToCharArray())

        For Each Gw As String In GateWayList
            Gw = Gw.Trim
            If Regex.IsMatch(Gw, "[0-9]{1,3}?\.[0-9]{1,3}?\.[0-9]{1,3}?\.[0-9]{1,3}?") Then
                Dim Ps As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo()
                Ps.FileName = System.IO.Path.Combine(System.Environment.SystemDirectory, "netsh.exe")
                '出力を読み取れるようにする
                Ps.RedirectStandardInput = False
                Ps.RedirectStandardOutput = True
                Ps.UseShellExecute = False
                Ps.CreateNoWindow = True
                Ps.Arguments = "interface ip set address """ & Cmb_Interfacename.Text.Replace("""", "") & """ static " & Txt_IPAddress.Text & " " & _
                    Txt_Subnet.Text & " " & Gw & " 1"
                Dim proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(Ps)
                proc.StandardOutput.ReadToEnd()
                proc.WaitForExit()
                proc.Dispose()

                System.Threading.Thread.Sleep(10000)
                Try
                    If My.Computer.Network.Ping(Txt_PingCheckAddress.Text, 1000) Then
                        Txt_DefaultGateWay.Text = Gw
                        MsgBox(Gw)
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

    End Sub
End Class
