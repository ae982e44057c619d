' Runs a bundled command-line tool with the -q -s switches over the folder of a chosen executable,
' or over a chosen folder, while a modal progress form is shown. Each button stores the target
' folder in sFilePath, starts a BackgroundWorker that runs Files_Defrag and then
' Files_Defrag_Finished, and blocks on FrmProgress.ShowDialog. Files_Defrag_Finished closes that
' form, so the click handler resumes and reports success only if sFilePath is still non-empty. On
' load the form checks for config.ini, runs the tool once with no arguments, and launches an
' updater.
Imports System.IO
Imports System.ComponentModel
Public Class FormSpeedUpApplication

    ''' <summary>
    ''' Set on the UI thread before the worker starts, then read by Files_Defrag on the worker
    ''' thread, which clears it when the tool cannot be started.
    ''' </summary>
    Dim sFilePath As String

    Private Sub ButtonSpeedUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeedUp.Click
        With OpenFileDialogSelectFile
            .FileName = ""
            .Filter = "*.exe|*.exe"
            .ShowDialog()
        End With

        If OpenFileDialogSelectFile.CheckFileExists = True And Path.GetFileName(OpenFileDialogSelectFile.FileName) <> "" Then
            ' For a chosen file D:\Apps\Tool\run.exe the tool is given D:\Apps\Tool, so the whole
            ' folder is processed rather than the single file.
            sFilePath = Path.GetDirectoryName(OpenFileDialogSelectFile.FileName)
            Dim worker As BackgroundWorker = New BackgroundWorker()
            ' The worker is created and started on the UI thread, so its completion handler runs
            ' on the UI thread and may change FrmProgress directly.
            AddHandler worker.DoWork, AddressOf Files_Defrag
            AddHandler worker.RunWorkerCompleted, AddressOf Files_Defrag_Finished
            worker.RunWorkerAsync()

            ' The worker starts first, but its completion is posted to the UI thread, so it is
            ' handled once this dialog's message loop is running and Close reaches the open form.
            FrmProgress.ShowDialog(Me)

            ' Files_Defrag clears sFilePath when the tool cannot start, and that suppresses this
            ' message.
            If sFilePath <> "" Then MsgBox("目标软件已进行优化，下次启动及运行时速度将加快。", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub Files_Defrag()
        Try
            Dim p As New Process
            p.StartInfo.FileName = Application.StartupPath & "\contig.exe"
            ' The path is quoted so that folders with spaces reach the tool as one argument; a
            ' trailing backslash, as in a drive root, is doubled so that it does not escape the quote.
            p.StartInfo.Arguments = " -q -s " & """" & sFilePath & If(sFilePath.EndsWith("\"), "\", "") & """"

            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            p.Start()
            p.WaitForExit()
            p.Close()

        Catch ex As System.ComponentModel.Win32Exception
            ' Only a failure to start the tool is caught here; clearing the path stops the caller
            ' reporting an optimisation.
            sFilePath = ""
            MessageBox.Show("文件已被破坏或丢失，请重新安装软件。", "软件提速精灵", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Nothing)

        End Try
        ' Keeps the progress form on screen for at least 1.5 seconds, even when the tool exits at
        ' once or fails to start.
        Threading.Thread.Sleep(1500)
    End Sub
    ''' <summary>
    ''' Shared, so it works on the default FrmProgress instance, the same form the click handlers
    ''' show; closing it returns control to whichever ShowDialog call is waiting.
    ''' </summary>
    Private Shared Sub Files_Defrag_Finished()
        FrmProgress.ControlBox = False
        FrmProgress.Text = "完成"

        Try
            ' A missing or unreadable image makes the Bitmap constructor throw ArgumentException,
            ' which is ignored, so the picture stays as it was.
            FrmProgress.PicProgress.Image = New Bitmap(Application.StartupPath & "\Data\ok.png")
        Catch ex As ArgumentException

        End Try
        FrmProgress.PBProgress.Style = ProgressBarStyle.Blocks
        FrmProgress.PBProgress.Value = 100

        FrmProgress.Close()
    End Sub

    Private Sub FormSpeedUpApplication_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    Private Sub FormSpeedUpApplication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Dir returns an empty string when no file matches; End then stops the whole application
        ' before any later Load step runs.
        If Dir(Application.StartupPath & "\config.ini") = "" Then
            MsgBox("配置文件丢失,请重新安装本软件。", MsgBoxStyle.Information)
            End
        End If

        Try

            '文件碎片整理
            Dim p As New Process
            p.StartInfo.FileName = Application.StartupPath & "\contig.exe"
            Dim showFlag As Long = ReadIni(Application.StartupPath & "\config.ini", "showflag", "flag")
            ' A zero flag marks the first launch: the tool's window is shown once and the flag is
            ' set to 1, so later launches run it hidden.
            If showFlag = 0 Then
                p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                WriteIni(Application.StartupPath & "\config.ini", "showflag", "flag", 1)
            Else
                p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            End If

            p.Start()
            p.WaitForExit()
            p.Close()

        Catch ex As System.ComponentModel.Win32Exception
            MessageBox.Show("文件已被破坏或丢失，请重新安装软件。", "软件提速精灵", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Nothing)


        End Try


        Try
            ' Any failure to start the updater is ignored, so loading still completes.
            Process.Start(Application.StartupPath & "\AutoUpdate.exe")
        Catch ex As Exception

        End Try


    End Sub

    Private Sub ButtonSpeedupFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeedupFolder.Click
        With FolderBrowserDialogSelectFolder
            ' A cancelled dialog still holds the earlier folder, so nothing is run.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
        End With

        If FolderBrowserDialogSelectFolder.SelectedPath <> "" Then
            sFilePath = FolderBrowserDialogSelectFolder.SelectedPath
            Dim worker As BackgroundWorker = New BackgroundWorker()
            AddHandler worker.DoWork, AddressOf Files_Defrag
            AddHandler worker.RunWorkerCompleted, AddressOf Files_Defrag_Finished
            worker.RunWorkerAsync()

            FrmProgress.ShowDialog(Me)
            ' The message depends on the flag in the same way as the single-file button.
            If sFilePath <> "" Then MsgBox("目录已进行优化。", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ButtonSpeedUpAndRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeedUpAndRun.Click
        With OpenFileDialogSelectFile
            .FileName = ""
            .Filter = "*.exe|*.exe"
            .ShowDialog()
        End With

        If OpenFileDialogSelectFile.CheckFileExists = True And Path.GetFileName(OpenFileDialogSelectFile.FileName) <> "" Then
            sFilePath = Path.GetDirectoryName(OpenFileDialogSelectFile.FileName)
            Dim worker As BackgroundWorker = New BackgroundWorker()
            AddHandler worker.DoWork, AddressOf Files_Defrag
            AddHandler worker.RunWorkerCompleted, AddressOf Files_Defrag_Finished
            worker.RunWorkerAsync()

            FrmProgress.ShowDialog(Me)
            ' The program is started once the progress form closes, whether or not the tool could
            ' be run.
            Process.Start(OpenFileDialogSelectFile.FileName)
        End If

    End Sub

    Private Sub LabelHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHome.Click
        ' Hands the address to the shell, which opens it with the default handler.
        Process.Start("http://www.renteza.com")
    End Sub

    Private Sub LabelHome_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelHome.MouseHover
        Me.LabelHome.ForeColor = System.Drawing.Color.Red
    End Sub

    Private Sub FormSpeedUpApplication_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover
        ' Hovering over the label turns it red; hovering over the form sets it to green.
        Me.LabelHome.ForeColor = System.Drawing.Color.Green
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
    End Sub
End Class
