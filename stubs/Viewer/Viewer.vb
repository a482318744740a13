' Stand-in for the photometric viewer program (a host program) that FileBuilder starts after a
' save: it prints the view asked for (source or report) and the file it was given.
Module Viewer

    Function Main(ByVal args() As String) As Integer
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: Viewer file [/source | /report]")
            Return 1
        End If
        Dim view As String = If(args.Length > 1, args(1).TrimStart("/"c), "source")
        Console.WriteLine("Viewer, " & view & " view of " & args(0) & ":")
        Console.Write(IO.File.ReadAllText(args(0)))
        Return 0
    End Function

End Module
