' Stand-in for WMI's System.Management off Windows, where Mono implements none of it. It stands for
' this computer's Win32_ComputerSystem, joined to the one stand-in domain that DomainController.ini
' names (domain, user name, password, a line each). It changes nothing: each call writes one line
' to the console with what reached it. Called members only.
Imports System.IO

Namespace Global.System.Management

    ''' <summary>
    ''' A WMI class by name, e.g. Win32_ComputerSystem.
    ''' </summary>
    Public Class ManagementClass
        Private ReadOnly className As String

        Public Sub New(ByVal path As String)
            className = path
        End Sub

        ''' <summary>
        ''' Gives the class's one instance: this computer.
        ''' </summary>
        Public Function GetInstances() As ManagementObjectCollection
            Dim instancePath As ManagementPath = New ManagementPath()
            instancePath.RelativePath = className & ".Name='" & Environment.MachineName & "'"
            Dim instances As ManagementObjectCollection = New ManagementObjectCollection()
            instances.Add(New ManagementObject(instancePath))
            Return instances
        End Function
    End Class

    ''' <summary>
    ''' The instances that GetInstances found.
    ''' </summary>
    Public Class ManagementObjectCollection
        Inherits System.Collections.ObjectModel.Collection(Of ManagementObject)
    End Class

    ''' <summary>
    ''' Where a WMI object is: server, namespace and Class.Key='value'.
    ''' </summary>
    Public Class ManagementPath
        Public Property Server As String
        Public Property NamespacePath As String
        Public Property RelativePath As String
    End Class

    ''' <summary>
    ''' One Win32_ComputerSystem instance, named by its path's key.
    ''' </summary>
    Public Class ManagementObject
        Private ReadOnly objectPath As ManagementPath

        Public Sub New(ByVal path As ManagementPath)
            objectPath = path
        End Sub

        ''' <summary>
        ''' Runs JoinDomainOrWorkgroup or Rename and returns its Win32 error code, 0 for success.
        ''' </summary>
        Public Function InvokeMethod(ByVal methodName As String, ByVal args As Object()) As Object
            Dim ReturnStatus As UInt32
            If methodName = "Rename" Then
                ' An empty name is an invalid parameter (87).
                If args(0) = "" Then ReturnStatus = 87
                Console.WriteLine("Rename(Name=" & args(0) & ") of '" & objectPath.RelativePath.Split("'"c)(1) & "' returned " & ReturnStatus)
            Else
                ' Arguments: domain, password, user name, OU, options.
                Dim controller() As String = {}
                If File.Exists("DomainController.ini") Then controller = File.ReadAllLines("DomainController.ini")
                If controller.Length < 3 OrElse Not String.Equals(args(0), controller(0), StringComparison.OrdinalIgnoreCase) Then
                    ReturnStatus = 1355
                ElseIf Not String.Equals(args(2), controller(1), StringComparison.OrdinalIgnoreCase) OrElse args(1) <> controller(2) Then
                    ReturnStatus = 1326
                End If
                Console.WriteLine(methodName & "(Name=" & args(0) & ", UserName=" & args(2) & ", AccountOU=" & args(3) & ", FJoinOptions=" & args(4) & ") returned " & ReturnStatus)
            End If
            Return ReturnStatus
        End Function
    End Class

End Namespace
