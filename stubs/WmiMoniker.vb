' Stand-in for the VB run-time's GetObject("Winmgmts:...") off Windows, where there is no COM and it
' ends in error 429. Its operating system never restarts this machine: Win32Shutdown only writes a
' console line with the flags it got. Called members only.

''' <summary>
''' Found before Microsoft.VisualBasic's GetObject, so Form1's call reaches it unchanged.
''' </summary>
Public Module WmiMoniker

    ''' <summary>
    ''' Connects to the stand-in WMI service that the moniker names.
    ''' </summary>
    Public Function GetObject(ByVal PathName As String) As Object
        Return New WmiService()
    End Function

End Module

''' <summary>
''' The WMI service that the moniker connects to.
''' </summary>
Public Class WmiService

    ''' <summary>
    ''' Gives the instances of a class: the one Win32_OperatingSystem.
    ''' </summary>
    Public Function InstancesOf(ByVal className As String) As Object()
        Return New Object() {New Win32OperatingSystem()}
    End Function

End Class

''' <summary>
''' This machine's Win32_OperatingSystem.
''' </summary>
Public Class Win32OperatingSystem

    ''' <summary>
    ''' Reports the shutdown or restart it is asked for and returns 0, without doing it.
    ''' </summary>
    Public Function Win32Shutdown(ByVal flags As Integer, ByVal reserved As Integer) As Integer
        Console.WriteLine("Win32Shutdown(Flags=" & flags & ", Reserved=" & reserved & ") returned 0; this stand-in does not restart")
        Return 0
    End Function

End Class
