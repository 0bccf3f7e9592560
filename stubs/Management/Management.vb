' Stand-in for System.Management (Mono's throws NotImplementedException): the Windows service
' manager as UMSSetEnv calls it. A service's state is the file $SERVICES_DIR/<name>.state
' (Running or Stopped); the script <name>.start or <name>.stop there, where present, runs when
' the state changes.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Class ManagementPath
        Public Server As String
        Public NamespacePath As String
        Public RelativePath As String
    End Class

    Public Class ManagementBaseObject
        Implements IDisposable

        Protected ReadOnly ServiceName As String

        Protected Sub New(ByVal name As String)
            ServiceName = name
        End Sub

        ''' <summary>A file of the service's in SERVICES_DIR: its .state, .start or .stop.</summary>
        Friend Shared Function ServiceFile(ByVal name As String, ByVal ending As String) As String
            Return Path.Combine(Environment.GetEnvironmentVariable("SERVICES_DIR"), name & ending)
        End Function

        Protected ReadOnly Property StateFile() As String
            Get
                Return ServiceFile(ServiceName, ".state")
            End Get
        End Property

        ''' <summary>Win32_Service's properties; only State is kept.</summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If propertyName <> "State" Then Throw New ArgumentException("Not found: " & propertyName)
                If Not File.Exists(StateFile) Then Return "Stopped"
                Return File.ReadAllText(StateFile).Trim()
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Friend Sub New(ByVal name As String)
            MyBase.New(name)
        End Sub

        Public Sub New(ByVal objectPath As ManagementPath)
            MyBase.New(Regex.Match(objectPath.RelativePath, "Name='([^']*)'", RegexOptions.IgnoreCase).Groups(1).Value)
        End Sub

        ''' <summary>StartService or StopService; returns the out parameters (none kept).</summary>
        Public Function InvokeMethod(ByVal methodName As String, ByVal inParameters As ManagementBaseObject, ByVal options As Object) As ManagementBaseObject
            Dim newState As String, script As String
            Select Case methodName
                Case "StartService" : newState = "Running" : script = ".start"
                Case "StopService" : newState = "Stopped" : script = ".stop"
                Case Else : Throw New ArgumentException("Not supported: " & methodName)
            End Select
            If CStr(Item("State")) = newState Then Return Nothing
            File.WriteAllText(StateFile, newState)
            script = ServiceFile(ServiceName, script)
            If File.Exists(script) Then Diagnostics.Process.Start("/bin/sh", """" & script & """")
            Return Nothing
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        ''' <summary>The services of Win32_Service whose Name the query's Where clause gives.</summary>
        Public Function [Get]() As Collections.Generic.List(Of ManagementObject)
            Dim found As New Collections.Generic.List(Of ManagementObject)
            Dim m As Match = Regex.Match(query, "FROM\s+Win32_Service\s+Where\s+Name\s*=\s*'([^']*)'", RegexOptions.IgnoreCase)
            If m.Success AndAlso File.Exists(ManagementBaseObject.ServiceFile(m.Groups(1).Value, ".state")) Then
                found.Add(New ManagementObject(m.Groups(1).Value))
            End If
            Return found
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
