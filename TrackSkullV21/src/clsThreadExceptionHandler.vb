Imports System.Threading

''' <summary>
''' Tells the user what failed when an exception reaches the top of a thread.
''' </summary>
Public Class clsThreadExceptionHandler
    Public Sub ThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        ShowError(e.Exception)
    End Sub

    Public Sub UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        ShowError(CType(e.ExceptionObject, Exception))
    End Sub

    Private Sub ShowError(ByVal ex As Exception)
        MessageBox.Show("An unexpected error occurred:" & vbCrLf & vbCrLf & ex.Message, "TrackSkull Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
End Class
