' Stand-in for the main application (Micropay2012.exe) that the updater restarts: it writes the
' command line it was started with to started.txt beside itself, and ends.
Imports System
Imports System.IO
Imports Microsoft.VisualBasic

Module Program
    Sub Main()
        File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "started.txt"), Command())
    End Sub
End Module
