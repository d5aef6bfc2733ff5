''' <summary>
''' Runs the real entry point while a 100 ms timer acts as the user, typing a ping address into the
''' opened Form1 and closing it, which lets Main return.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainOpensForm1AndSavesWhatWasTypedOnceItCloses()
        Dim opened As Form = Nothing
        Using user As New Timer With {.Interval = 100}
            AddHandler user.Tick,
                Sub()
                    user.Stop()
                    opened = Application.OpenForms(0)
                    DirectCast(opened, Form1).Txt_PingCheckAddress.Text = "127.0.0.2"
                    opened.Close()
                End Sub
            user.Start()
            My.MyApplication.Main({})
        End Using
        Assert.IsType(Of Form1)(opened)
        ' Reload reads back what closing the form saved.
        My.Settings.Reload()
        Assert.Equal("127.0.0.2", My.Settings.PingCheckAddress)
    End Sub

End Class
