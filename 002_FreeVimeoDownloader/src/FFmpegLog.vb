''' <summary>
''' Its Load handler is empty, so loading adds no steps of its own.
''' </summary>
Public Class FFmpegLog

    Private Sub FFmpegLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
