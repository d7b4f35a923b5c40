' Stand-in for the main program iStrategy.exe, which can't be had here. It only shows that it
' was started: it adds a line to iStrategy.log beside itself. (Mono, when asked to start
' "folder\iStrategy.exe", keeps the backslash in the program's path; it is read as a separator.)
Imports System.IO
Imports System.Reflection

Module iStrategy
    Sub Main()
        Dim program As String = Assembly.GetEntryAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar)
        Dim log As String = Path.Combine(Path.GetDirectoryName(program), "iStrategy.log")
        File.AppendAllText(log, "iStrategy started " & DateTime.Now.ToString("s") & Environment.NewLine)
    End Sub
End Module
