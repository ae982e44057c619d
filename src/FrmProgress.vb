Public Class FrmProgress

    ''' <summary>
    ''' The one default instance is shown again on every run, after Files_Defrag_Finished has left
    ''' it finished, so each opening puts it back in its working state.
    ''' </summary>
    Private Sub FrmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "正在优化，请稍候……"
        Me.ControlBox = True
        Me.PicProgress.Image = Nothing
        Me.PBProgress.Style = ProgressBarStyle.Marquee
        Me.PBProgress.Value = 0
    End Sub
End Class
