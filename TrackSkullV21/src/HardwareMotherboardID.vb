Imports System.Management

Namespace HardwareMotherboardID.nsMotherBoardID
    Public Class MotherBoardID
        ''' <summary>
        ''' The board's serial number from WMI. Throws where WMI can't answer; the caller falls back.
        ''' </summary>
        Public Shared Function GetMotherBoardID() As String
            Using searcher As New ManagementObjectSearcher("SELECT SerialNumber FROM Win32_BaseBoard")
                For Each board As ManagementObject In searcher.Get()
                    Return board("SerialNumber").ToString()
                Next
            End Using
            Return ""
        End Function
    End Class
End Namespace
