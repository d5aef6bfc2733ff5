' Drives Form1 as a user would, under Mono's Windows Forms.
Friend Module Ui

    ' Form1 opened on the test namespace's v0, as the program opens it.
    Function OpenOnV0() As Form1
        My.Settings.DefaultIName = "v0"
        Dim f As New Form1
        f.Show()
        Return f
    End Function

End Module
