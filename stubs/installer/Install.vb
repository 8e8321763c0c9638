' Stand-in for the program's installer, served by the download server stand-in: it says that it ran.
Module Install
    Sub Main()
        System.Console.WriteLine("MyRobocopy_Install stand-in ran from " & System.Reflection.Assembly.GetEntryAssembly().Location)
    End Sub
End Module
