' A stand-in for SQL-DMO, the COM library for managing SQL Server, holding only the members the
' program calls. The server list is what the SQL Server Browser on this machine (UDP 1434) answers;
' the database list is read from the server through SqlClient. Collections count from 1, as
' SQL-DMO's COM collections do.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Namespace SQLDMO

    Public Class Application
        ''' <summary>The "server\instance" names the SQL Server Browser on this machine reports; an
        ''' empty list when none answers.</summary>
        Public Function ListAvailableSQLServers() As NameList
            Dim names As New List(Of String)
            Using udp As New UdpClient()
                udp.Client.ReceiveTimeout = 2000
                Try
                    udp.Send(New Byte() {3}, 1, New IPEndPoint(IPAddress.Loopback, 1434)) ' CLNT_UCAST_EX
                    Dim from As IPEndPoint = Nothing
                    Dim reply As Byte() = udp.Receive(from)
                    ' SVR_RESP: 0x05, the data length (2 bytes, little-endian), then per instance
                    ' "ServerName;S;InstanceName;I;IsClustered;No;Version;V;tcp;1433;;".
                    If reply.Length > 3 AndAlso reply(0) = 5 Then
                        Dim size As Integer = Math.Min(reply.Length - 3, reply(1) Or (CInt(reply(2)) << 8))
                        For Each entry As String In Encoding.ASCII.GetString(reply, 3, size).Split(New String() {";;"}, StringSplitOptions.RemoveEmptyEntries)
                            Dim parts As String() = entry.Split(";"c)
                            Dim server As String = "", instance As String = ""
                            For i As Integer = 0 To parts.Length - 2 Step 2
                                If parts(i).Equals("ServerName", StringComparison.OrdinalIgnoreCase) Then server = parts(i + 1)
                                If parts(i).Equals("InstanceName", StringComparison.OrdinalIgnoreCase) Then instance = parts(i + 1)
                            Next
                            If server = "" Then Continue For
                            If instance = "" OrElse instance.Equals("MSSQLSERVER", StringComparison.OrdinalIgnoreCase) Then
                                names.Add(server)
                            Else
                                names.Add(server & "\" & instance)
                            End If
                        Next
                    End If
                Catch ex As SocketException
                    ' No browser answered in time: no servers.
                End Try
            End Using
            Return New NameList(names)
        End Function
    End Class

    Public Class NameList
        Private ReadOnly items As List(Of String)

        Friend Sub New(ByVal names As List(Of String))
            items = names
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        ''' <summary>The name at index 1 to Count.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As String
            Get
                Return items(index - 1)
            End Get
        End Property
    End Class

    Public Class SQLServer
        ''' <summary>Seconds to wait for the login; -1 leaves SqlClient's default.</summary>
        Public Property LoginTimeout As Integer = -1
        ''' <summary>True: Windows authentication; False: the login and password given to Connect.</summary>
        Public Property LoginSecure As Boolean
        Public ReadOnly Property Databases As New Databases()

        Public Sub Connect(ByVal ServerName As String, Optional ByVal Login As String = "", Optional ByVal Password As String = "")
            Dim csb As New SqlConnectionStringBuilder()
            csb.DataSource = ServerName
            csb.InitialCatalog = "master"
            If LoginSecure AndAlso Environment.OSVersion.Platform = PlatformID.Win32NT Then
                csb.IntegratedSecurity = True
            ElseIf LoginSecure Then
                ' Windows authentication cannot be had off Windows (SqlClient would need Kerberos):
                ' the current user's name is the login instead, with no password.
                csb.UserID = Environment.UserName
            Else
                csb.UserID = Login
                csb.Password = Password
            End If
            If LoginTimeout > 0 Then csb.ConnectTimeout = LoginTimeout
            Dim list As New List(Of Database)
            Using cn As New SqlConnection(csb.ConnectionString)
                cn.Open()
                ' database_id 1 to 4 are master, tempdb, model and msdb.
                Using cmd As New SqlCommand("SELECT name, database_id FROM sys.databases ORDER BY name", cn)
                    Using rd As SqlDataReader = cmd.ExecuteReader()
                        While rd.Read()
                            list.Add(New Database(rd.GetString(0), Convert.ToInt32(rd.GetValue(1)) <= 4))
                        End While
                    End Using
                End Using
            End Using
            Databases.Load(list)
        End Sub
    End Class

    Public Class Databases
        Implements IEnumerable
        Private items As New List(Of Database)

        Friend Sub Load(ByVal list As List(Of Database))
            items = list
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class Database
        Public ReadOnly Property Name As String
        Public ReadOnly Property SystemObject As Boolean

        Friend Sub New(ByVal name As String, ByVal systemObject As Boolean)
            Me.Name = name
            Me.SystemObject = systemObject
        End Sub
    End Class

End Namespace
