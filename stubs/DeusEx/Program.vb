' A plain stand-in for the game that the launcher starts (System\DeusEx.exe): the game itself is
' not to be had here. It prints the command line that it was started with and records it in
' DeusEx.log beside itself, and does nothing more.
Module Program

    Sub Main()
        Console.WriteLine(Environment.CommandLine)
        ' Started through the launcher under Mono, its own path arrives with backslashes.
        Dim folder As String = IO.Path.GetDirectoryName(Environment.GetCommandLineArgs()(0).Replace("\"c, IO.Path.DirectorySeparatorChar))
        IO.File.WriteAllText(IO.Path.Combine(folder, "DeusEx.log"), Environment.CommandLine)
    End Sub
End Module
