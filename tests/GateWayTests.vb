Public Class GateWayTests

    <Fact>
    Public Sub ChangeGateWaySetsTheFieldsThroughNetshAndSaysWhetherThePingAnswers()
        Using f As Form1 = OpenOnV0()
            f.Txt_DefaultGateWay.Text = ""
            f.Txt_PingCheckAddress.Text = "127.0.0.1"
            ' An empty default gateway stops at the unset message, before any netsh call is made.
            Assert.Equal({"Default GateWayが未設定です。"}, Click(f.Button2))
            Assert.Empty(NetshCalls())

            f.Txt_DefaultGateWay.Text = "192.0.2.1"
            Assert.Equal({"接続成功"}, Click(f.Button2))
            Assert.Equal({NetshSetOnV0("192.0.2.1")}, NetshCalls())

            f.Txt_PingCheckAddress.Text = "192.0.2.1"
            Assert.Equal({"接続失敗"}, Click(f.Button2))
            ' A failed ping still leaves the netsh set made; only the message differs.
            Assert.Equal({NetshSetOnV0("192.0.2.1")}, NetshCalls())
            Assert.True(f.Button1.Visible AndAlso f.Button2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub IntervalCheckStartAndStopRunTimer1AndSwapTheButtons()
        Using f As Form1 = OpenOnV0()
            f.Txt_PingCheckAddress.Text = "127.0.0.1"
            f.Txt_IntervalTime.Text = "three"
            f.Button1.PerformClick()
            ' The non-numeric "three" becomes 3, read as minutes: 3 × 60000 ms gives the 180000
            ' checked next.
            Assert.Equal("3", f.Txt_IntervalTime.Text)
            Assert.Equal(180000, f.Timer1.Interval)
            Assert.True(f.Timer1.Enabled)
            Assert.Equal("Interval Check Stop", f.Button1.Text)
            Assert.False(f.Button2.Visible)

            f.Button1.PerformClick()
            Assert.False(f.Timer1.Enabled)
            Assert.Equal("Interval Check Start", f.Button1.Text)
            Assert.True(f.Button2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub IntervalCheckTickKeepsTheFirstGateWayThatAnswers()
        Using f As Form1 = OpenOnV0()
            f.Txt_GateWay.Text = "none" & vbCrLf & "192.0.2.1" & vbCrLf & "192.0.2.254"
            f.Txt_DefaultGateWay.Text = "192.0.2.9"
            f.Txt_PingCheckAddress.Text = "127.0.0.1"
            TickOnce(f)
            Assert.Equal({NetshSetOnV0("192.0.2.1")}, NetshCalls())
            Assert.Equal("192.0.2.1", f.Txt_DefaultGateWay.Text)

            f.Txt_DefaultGateWay.Text = "192.0.2.9"
            f.Txt_PingCheckAddress.Text = "192.0.2.1"
            TickOnce(f)
            Assert.Equal({NetshSetOnV0("192.0.2.1"), NetshSetOnV0("192.0.2.254")}, NetshCalls())
            ' When no gateway answers, each is tried in turn and the field keeps the value it held
            ' before the tick.
            Assert.Equal("192.0.2.9", f.Txt_DefaultGateWay.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SearchGateWayKeepsAndShowsTheGateWayThatAnswers()
        Using f As Form1 = OpenOnV0()
            ' A bare vbLf also separates the list's entries.
            f.Txt_GateWay.Text = "none" & vbLf & "192.0.2.1"
            f.Txt_DefaultGateWay.Text = "192.0.2.9"
            f.Txt_PingCheckAddress.Text = "127.0.0.1"
            Assert.Equal({"192.0.2.1"}, Click(f.Button3))
            Assert.Equal({NetshSetOnV0("192.0.2.1")}, NetshCalls())
            Assert.Equal("192.0.2.1", f.Txt_DefaultGateWay.Text)
        End Using
    End Sub

End Class
