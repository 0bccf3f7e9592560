' Stand-in for SQL Server Management Objects (the real package needs a SQL Server): the backup
' as UMSSetEnv calls it, over MariaDB. SqlBackup has mariadb-dump write the database into each
' device file, at the device's full path as written: Mono's File.Move, which the program uses
' next, looks a relative name such as C:\temp\x.bkp up that way, without MONO_IOMAP's mapping.
Imports System.Diagnostics
Imports System.IO

Namespace Microsoft.SqlServer.Management.Common

    Public Class ServerConnection
        Public LoginSecure As Boolean
        Public ServerInstance As String
        Public DatabaseName As String
        Public Login As String
        Public Password As String

        Public Sub Connect()
        End Sub

        Public Sub Disconnect()
        End Sub
    End Class

End Namespace

Namespace Microsoft.SqlServer.Management.Smo

    Public Enum DeviceType
        LogicalDevice = 0
        Tape = 1
        File = 2
        Pipe = 3
        VirtualDevice = 4
    End Enum

    Public Enum BackupActionType
        Database = 0
        Files = 1
        Log = 2
    End Enum

    Public Class Server
        Public ReadOnly ConnectionContext As Common.ServerConnection

        Public Sub New(ByVal serverConnection As Common.ServerConnection)
            ConnectionContext = serverConnection
        End Sub
    End Class

    Public Class BackupDeviceList
        Inherits Collections.Generic.List(Of String)

        Public Sub AddDevice(ByVal name As String, ByVal deviceType As DeviceType)
            Add(name)
        End Sub
    End Class

    Public Class BackupRestoreBase
        Public ReadOnly Devices As New BackupDeviceList
        Public Database As String
        Public Action As BackupActionType
    End Class

    Public Class Backup
        Inherits BackupRestoreBase
        Public BackupSetName As String
        Public BackupSetDescription As String

        Public Sub SqlBackup(ByVal srv As Server)
            For Each device As String In Devices
                Dim info As New ProcessStartInfo("mariadb-dump", "-h " & If(Environment.GetEnvironmentVariable("MYSQL_HOST"), "localhost") & _
                    " -u " & srv.ConnectionContext.Login & _
                    " ""--result-file=" & Path.GetFullPath(device) & """ " & Database)
                info.UseShellExecute = False
                info.EnvironmentVariables("MYSQL_PWD") = srv.ConnectionContext.Password
                Using p As Process = Process.Start(info)
                    p.WaitForExit()
                    If p.ExitCode <> 0 Then Throw New IOException("mariadb-dump failed: " & p.ExitCode)
                End Using
            Next
        End Sub
    End Class

End Namespace
