' Stand-in for the H1Z1 game client (H1Z1.exe) that the launcher's LaunchGame starts. It writes the
' arguments it was given to launch-args.txt in its own folder, one a line, says that it is running,
' and then waits until it is killed.
Imports System.IO
Imports System.Threading

Module Program

    Sub Main(args As String())
        File.WriteAllLines(Path.Combine(AppContext.BaseDirectory, "launch-args.txt"), args)
        Console.WriteLine("H1Z1 stand-in running (pid " & Environment.ProcessId.ToString() & ")")
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Module
