' Stand-in for the follow-up tool AVReporting (another program) that PDFEngine4 starts at the end of
' its run: it appends the time of its start to AVReporting.log beside itself, and ends.
Imports System.IO

Module AVReporting

    Sub Main()
        ' Started by PDFEngine4 under Mono, it is named by the Windows path C:\VelraNo\Runtimes\...
        ' (after the working folder), which stands for /VelraNo/Runtimes here.
        Dim Program As String = Environment.GetCommandLineArgs()(0).Replace("\"c, "/"c)
        Program = Program.Substring(Program.IndexOf(":/") + 1)
        File.AppendAllText(Path.ChangeExtension(Program, ".log"), "Started " & Now.ToString("yyyy-MM-dd HH:mm:ss") & Environment.NewLine)
    End Sub

End Module
