Imports System.Reflection

' Drives Form1 as a user would, under Mono's Windows Forms.
Friend Module Ui

    ' Form1 opened on the test namespace's v0, as the program opens it.
    Function OpenOnV0() As Form1
        My.Settings.DefaultIName = "v0"
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ' Clicks the button and returns what each message box it opened said, closing them in turn.
    Function Click(button As Button) As List(Of String)
        Dim said As New List(Of String)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType().Name = "MessageBoxForm").ToList()
                        said.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            closer.Start()
            button.PerformClick()
        End Using
        Return said
    End Function

    ' Lets Timer1 tick once, as it does while the interval check runs.
    Sub TickOnce(f As Form1)
        Dim ticked As Boolean
        Dim done As EventHandler = Sub()
                                       f.Timer1.Stop()
                                       ticked = True
                                   End Sub
        AddHandler f.Timer1.Tick, done
        f.Timer1.Interval = 1
        f.Timer1.Start()
        Do Until ticked
            Application.DoEvents()
        Loop
        RemoveHandler f.Timer1.Tick, done
    End Sub

    ' What the netsh stand-in was given since the last look, a line a call.
    Function NetshCalls() As String()
        Dim log As String = Environment.GetEnvironmentVariable("NETSH_LOG")
        If Not IO.File.Exists(log) Then Return {}
        Dim lines As String() = IO.File.ReadAllLines(log)
        IO.File.Delete(log)
        Return lines
    End Function

    Function NetshSetOnV0(gateWay As String) As String
        Return String.Join(vbTab, "v0", "192.0.2.10", "255.255.255.0", gateWay, "1")
    End Function

End Module
