Imports System.IO
Imports System.Reflection

''' <summary>
''' Runs the program's own form in the test's output folder, which holds the program, config.ini,
''' and the stand-ins for contig.exe and AutoUpdate.exe.
''' </summary>
Public Class FormSpeedUpApplicationTests

    Private ReadOnly config As String = Path.Combine(Application.StartupPath, "config.ini")
    Private ReadOnly log As String = Path.Combine(Application.StartupPath, "contig.log")

    ''' <summary>
    ''' Throws if contig.log is missing, so a test that reaches this without contig having run fails
    ''' here.
    ''' </summary>
    Private Function LastLogLine() As String
        Dim lines() As String = File.ReadAllLines(log)
        Return lines(lines.Length - 1)
    End Function

    ''' <summary>
    ''' Reaches private members by name; GetMethod returns Nothing for a wrong or overloaded name,
    ''' which then fails on the call.
    ''' </summary>
    Private Sub Invoke(ByVal form As FormSpeedUpApplication, ByVal name As String, ByVal ParamArray args() As Object)
        GetType(FormSpeedUpApplication).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).Invoke(form, args)
    End Sub

    <Fact>
    Public Sub StartRunsContigOnceAndSetsTheShowFlag()
        ' Starting from flag=0 means the later "1" can only come from the form writing it.
        File.WriteAllLines(config, {"[showflag]", "flag=0"})
        ' File.Delete does not throw on a missing file; removing the old log makes the last line
        ' belong to this run.
        File.Delete(log)
        Using form As New FormSpeedUpApplication()
            form.Show()
        End Using
        Assert.Equal("1", ReadIni(config, "showflag", "flag"))
        Assert.Equal("contig: 0 files, 0 bytes", LastLogLine())
    End Sub

    <Fact>
    Public Sub FilesDefragRunsContigOnTheWholeFolder()
        ' The space in the name means the expected line appears only if contig receives the path
        ' as one argument.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "speed up " & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        File.WriteAllText(Path.Combine(folder, "app.exe"), "12345")
        File.WriteAllText(Path.Combine(folder, "sub", "data.txt"), "abc")
        Using form As New FormSpeedUpApplication()
            GetType(FormSpeedUpApplication).GetField("sFilePath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(form, folder)
            Invoke(form, "Files_Defrag")
        End Using
        Assert.Equal("contig -q -s " & folder & ": 2 files, 8 bytes", LastLogLine())
    End Sub

    <Fact>
    Public Sub CancelledFolderDialogRunsNothingOnTheEarlierFolder()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "earlier " & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.Delete(log)
        Dim timer As New Timer With {.Interval = 100}
        Using form As New FormSpeedUpApplication()
            ' Every 100 ms this closes any other visible open form, so a modal window opened by
            ' the click cannot block the test.
            AddHandler timer.Tick, Sub()
                                       For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                           If open IsNot form And open.Visible Then open.Close()
                                       Next
                                   End Sub
            ' A preset existing folder would let contig log if the code fell back to it.
            form.FolderBrowserDialogSelectFolder.SelectedPath = folder
            timer.Start()
            Invoke(form, "ButtonSpeedupFolder_Click", Nothing, EventArgs.Empty)
            timer.Stop()
        End Using
        Assert.False(File.Exists(log))
    End Sub

    <Fact>
    Public Sub FinishedClosesTheProgressWindowWhichOpensWorkingAgain()
        Dim progress As FrmProgress = Global.SpeedUpApplication.My.MyProject.Forms.FrmProgress
        Dim opened As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        ' The timer stops itself, firing once per ShowDialog; a Nothing target works only because
        ' the method is found as Shared.
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   opened.Add(progress.Text & " " & progress.PBProgress.Style.ToString())
                                   Invoke(Nothing, "Files_Defrag_Finished")
                               End Sub
        ' The second run shows that each opening starts in the working state again after the
        ' previous finish.
        For run As Integer = 1 To 2
            timer.Start()
            progress.ShowDialog()
        Next
        Assert.False(progress.Visible)
        Assert.Equal("完成", progress.Text)
        Assert.Equal(100, progress.PBProgress.Value)
        Assert.Equal({"正在优化，请稍候…… Marquee", "正在优化，请稍候…… Marquee"}, opened)
    End Sub
End Class
