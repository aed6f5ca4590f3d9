Partial Public Class frmMain
    Private Function FilterIt(ByVal value As Double, ByVal level As Integer) As Double
        Return value
    End Function
End Class
