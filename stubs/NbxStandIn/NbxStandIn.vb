' Stand-in for the NBX phone system, which is a device and is not rebuilt here. It answers the
' program's three HTTP requests (users and accountcodes with the administrator password, calls
' with the billing password) from users.csv, accountcodes.csv and calls.csv beside it, refuses a
' wrong password with 401, and answers FindNBX's UDP query with its web port.
' Usage: NbxStandIn.exe adminPassword billingPassword [webPort, default 8080]
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading

Public Module NbxStandIn
    Public Const DiscoveryPort As Integer = 2093

    Public Sub Main(ByVal args() As String)
        Dim webPort As Integer = If(args.Length > 2, CInt(args(2)), 8080)
        Start(args(0), args(1), webPort)
        Console.WriteLine("NBX stand-in: web on port " & webPort & ", discovery on UDP port " & DiscoveryPort)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts answering on webPort and the discovery port, on background threads.</summary>
    Public Sub Start(ByVal adminPassword As String, ByVal billingPassword As String, ByVal webPort As Integer)
        Dim dataFolder As String = AppDomain.CurrentDomain.BaseDirectory
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & webPort & "/")
        listener.Start()
        Dim udp As New UdpClient(DiscoveryPort)
        RunInBackground(Sub() Serve(listener, dataFolder, adminPassword, billingPassword))
        RunInBackground(Sub() AnswerQueries(udp, webPort))
    End Sub

    Private Sub RunInBackground(ByVal work As ThreadStart)
        Dim worker As New Thread(work)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub Serve(ByVal listener As HttpListener, ByVal dataFolder As String, ByVal adminPassword As String, ByVal billingPassword As String)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim page As String = context.Request.Url.AbsolutePath.Trim("/"c)
            Dim password As String = context.Request.QueryString("password")
            Dim reply As String = String.Empty
            Select Case page
                Case "users", "accountcodes"
                    context.Response.StatusCode = If(password = adminPassword, 200, 401)
                Case "calls"
                    context.Response.StatusCode = If(password = billingPassword, 200, 401)
                Case Else
                    context.Response.StatusCode = 404
            End Select
            If context.Response.StatusCode = 200 Then reply = File.ReadAllText(Path.Combine(dataFolder, page & ".csv"))
            Dim body() As Byte = Text.Encoding.UTF8.GetBytes(reply)
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Sub AnswerQueries(ByVal udp As UdpClient, ByVal webPort As Integer)
        Dim answer() As Byte = Text.Encoding.ASCII.GetBytes(CStr(webPort))
        Do
            Dim sender As New IPEndPoint(IPAddress.Any, 0)
            udp.Receive(sender)
            udp.Send(answer, answer.Length, sender)
        Loop
    End Sub
End Module
