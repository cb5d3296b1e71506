' Stand-in for SQL Server (development and testing only, not SQL Server).
' Program.vb: listens for TDS on 127.0.0.1 port 1433 and answers SQL Browser requests on 127.0.0.1
' UDP 1434 for its instance name CYROFEN.
'   SqlServerStandIn [--data DIR]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module Program
  Private Const Instance As String = "CYROFEN"
  Private Const Port As Integer = 1433

  Sub Main(args As String())
    Dim data = If(args.Length = 2 AndAlso args(0) = "--data", args(1), "data")
    Store.Init(Path.GetFullPath(data))
    TdsWriter.ServerName = Environment.MachineName.ToUpperInvariant() & "\" & Instance
    Dim listener As New TcpListener(IPAddress.Loopback, Port)
    listener.Start()
    Dim browser As New Thread(AddressOf Browse) With {.IsBackground = True}
    browser.Start()
    Console.WriteLine($"SQL Server stand-in: 127.0.0.1:{Port}, instance {Instance}, databases in {Store.DataDir}")
    Do
      Dim client = listener.AcceptTcpClient()
      client.NoDelay = True
      Dim t As New Thread(AddressOf New TdsClient(client).Run) With {.IsBackground = True}
      t.Start()
    Loop
  End Sub

  ' SQL Browser: CLNT_UCAST_INST (0x04 + instance name) for this instance, and the list-instances
  ' requests CLNT_BCAST_EX (0x02) and CLNT_UCAST_EX (0x03), are answered with SVR_RESP (0x05).
  Private Sub Browse()
    Dim udp As UdpClient
    Try
      udp = New UdpClient(New IPEndPoint(IPAddress.Loopback, 1434))
    Catch ex As SocketException
      Console.WriteLine("SQL Browser stand-in not started (127.0.0.1 UDP 1434): " & ex.Message)
      Return
    End Try
    Do
      Try
        Dim from As New IPEndPoint(IPAddress.Any, 0)
        Dim req = udp.Receive(from)
        If req.Length = 0 Then Continue Do
        Dim ok = req(0) = 2 OrElse req(0) = 3
        If req(0) = 4 Then ok = Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd(ChrW(0)).Equals(Instance, IC)
        If Not ok Then Continue Do
        Dim body = Encoding.ASCII.GetBytes($"ServerName;{Environment.MachineName.ToUpperInvariant()};InstanceName;{Instance};IsClustered;No;Version;15.0.2000.5;tcp;{Port};;")
        Dim resp = New Byte() {5, CByte(body.Length And &HFF), CByte(body.Length >> 8)}.Concat(body).ToArray()
        udp.Send(resp, resp.Length, from)
      Catch ex As SocketException
      End Try
    Loop
  End Sub
End Module
