' Stand-in for contig.exe, the Windows disk defragmenter that the program runs from its folder.
' Moving a file's clusters is the file system's work and is not rebuilt here: this reads each file
' of the folder through, then prints a summary line and appends it to contig.log beside itself.
Imports System.IO

Module Contig

    Sub Main(ByVal args() As String)
        Dim quiet As Boolean = Array.IndexOf(args, "-q") >= 0
        Dim search As SearchOption = If(Array.IndexOf(args, "-s") >= 0, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)
        Dim folders() As String = Array.FindAll(args, Function(a) Not a.StartsWith("-"))
        Dim files As Integer = 0
        Dim bytes As Long = 0
        If folders.Length = 0 Then Console.WriteLine("usage: contig [-q] [-s] folder")

        For Each folder As String In folders
            For Each file As String In Directory.GetFiles(folder, "*", search)
                If Not quiet Then Console.WriteLine(file)
                Using stream As FileStream = IO.File.OpenRead(file)
                    Dim buffer(65535) As Byte
                    Dim count As Integer = stream.Read(buffer, 0, buffer.Length)
                    While count > 0
                        bytes += count
                        count = stream.Read(buffer, 0, buffer.Length)
                    End While
                End Using
                files += 1
            Next
        Next

        ' Started as "...\contig.exe", the path reaches Mono with a backslash before the file name.
        Dim own As String = Reflection.Assembly.GetExecutingAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar)
        Dim summary As String = ("contig " & String.Join(" ", args)).Trim() & ": " & files & " files, " & bytes & " bytes"
        Console.WriteLine(summary)
        IO.File.AppendAllText(Path.Combine(Path.GetDirectoryName(own), "contig.log"), summary & Environment.NewLine)
    End Sub
End Module
