' Stand-in for Windows' netsh, so that Gateway Changer can be tried and tested where there is none.
' It takes only "interface ip set address "NAME" static ADDRESS MASK GATEWAY METRIC", changes no
' adapter or route, and appends what it was given as one line to the file that NETSH_LOG names
' (netsh.log in the working directory when unset).
Module Netsh

    Function Main(args As String()) As Integer
        If args.Length <> 10 OrElse String.Join(" ", args, 0, 4).ToLowerInvariant() <> "interface ip set address" _
            OrElse args(5).ToLowerInvariant() <> "static" Then
            Console.Error.WriteLine("netsh stand-in: only ""interface ip set address NAME static ADDRESS MASK GATEWAY METRIC"" is taken.")
            Return 1
        End If
        Dim line As String = String.Join(vbTab, args(4), args(6), args(7), args(8), args(9))
        Dim log As String = Environment.GetEnvironmentVariable("NETSH_LOG")
        System.IO.File.AppendAllText(If(String.IsNullOrEmpty(log), "netsh.log", log), line & Environment.NewLine)
        Console.WriteLine("Set """ & args(4) & """: address " & args(6) & " mask " & args(7) & " gateway " & args(8) & " metric " & args(9))
        Return 0
    End Function

End Module
