Imports System.Collections.ObjectModel
Imports System.Net
Imports System.Net.Sockets

Namespace Global.SollaRio
    ''' <summary>
    ''' The program's link to the NBX: reads its user directory and account codes with the
    ''' administrator password, and its call records with the billing password, over HTTP.
    ''' </summary>
    Public Class NBX
        ''' <summary>The UDP port on which an NBX answers FindNBX's query with its web port.</summary>
        Public Const DiscoveryPort As Integer = 2093

        Public Enum NBXError
            OK
            BadPassword
            NoAnswer
            BadReply
        End Enum

        Public Enum CallType
            Outgoing
            Incoming
        End Enum

        Public Class UserType
            Public Extension As String
            Public FirstName As String
            Public LastName As String
        End Class

        Public Class AccountCodeType
            Public Code As String
            Public Name As String
        End Class

        Public Class CallDataType
            Public theType As CallType
            Public startTime As Date
            Public secondDuration As Integer
            Public OriginatingExtension As String
            Public DestinationExtension As String
            Public PartyCalled As String
            Public authCode As String
        End Class

        ''' <summary>Items indexed by their extension or code number, not by position.</summary>
        Public Class NumberedCollection(Of T)
            Inherits KeyedCollection(Of Integer, T)
            Private ReadOnly m_number As Func(Of T, String)

            Public Sub New(ByVal number As Func(Of T, String))
                m_number = number
            End Sub

            Protected Overrides Function GetKeyForItem(ByVal item As T) As Integer
                Return CInt(m_number(item))
            End Function
        End Class

        Public Address As String = String.Empty
        Public BillingPassword As String = String.Empty
        Public AdminPassword As String = String.Empty
        Public Users As New NumberedCollection(Of UserType)(Function(u) u.Extension)
        Public AccountCodes As New NumberedCollection(Of AccountCodeType)(Function(a) a.Code)

        Public Function GetUsers() As NBXError
            Return Fetch("users", AdminPassword, Users, Function(f) New UserType With {.Extension = f(0), .FirstName = f(1), .LastName = f(2)})
        End Function

        Public Function GetAccountCodes() As NBXError
            Return Fetch("accountcodes", AdminPassword, AccountCodes, Function(f) New AccountCodeType With {.Code = f(0), .Name = f(1)})
        End Function

        ''' <summary>Replaces the contents of records with the NBX's call records.</summary>
        Public Function GetCallRecords(ByVal records As ICollection(Of CallDataType)) As NBXError
            Return Fetch("calls", BillingPassword, records, Function(f) New CallDataType With {
                .theType = CType([Enum].Parse(GetType(CallType), f(0)), CallType),
                .startTime = Date.ParseExact(f(1), "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture),
                .secondDuration = Integer.Parse(f(2)),
                .OriginatingExtension = f(3), .DestinationExtension = f(4), .PartyCalled = f(5), .authCode = f(6)})
        End Function

        ''' <summary>
        ''' Asks the NBX for one page, a comma-separated record a line, and puts what parse makes
        ''' of the lines into items. On any failure items is left empty.
        ''' </summary>
        Private Function Fetch(Of T)(ByVal page As String, ByVal password As String, ByVal items As ICollection(Of T), ByVal parse As Func(Of String(), T)) As NBXError
            Dim reply As String
            items.Clear()
            Try
                Using client As New WebClient
                    reply = client.DownloadString("http://" & Address & "/" & page & "?password=" & Uri.EscapeDataString(password))
                End Using
            Catch ex As WebException
                Dim response As HttpWebResponse = TryCast(ex.Response, HttpWebResponse)
                If response IsNot Nothing AndAlso response.StatusCode = HttpStatusCode.Unauthorized Then Return NBXError.BadPassword
                Return NBXError.NoAnswer
            Catch ex As UriFormatException
                Return NBXError.NoAnswer
            End Try
            Try
                For Each line As String In reply.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    items.Add(parse(line.Split(","c)))
                Next
            Catch ex As Exception
                items.Clear()
                Return NBXError.BadReply
            End Try
            Return NBXError.OK
        End Function

        ''' <summary>
        ''' Sends a query to the discovery address and puts the address of the NBX that answers
        ''' into address, or leaves it empty when none answers within a second.
        ''' </summary>
        Public Shared Sub FindNBX(ByRef address As String)
            address = String.Empty
            Try
                Using udp As New UdpClient
                    udp.EnableBroadcast = True
                    udp.Client.ReceiveTimeout = 1000
                    Dim query() As Byte = Text.Encoding.ASCII.GetBytes("NBX?")
                    udp.Send(query, query.Length, Global.CallCostAuditor.My.Settings.NbxDiscoveryAddress, DiscoveryPort)
                    Dim sender As New IPEndPoint(IPAddress.Any, 0)
                    Dim webPort As String = Text.Encoding.ASCII.GetString(udp.Receive(sender))
                    address = sender.Address.ToString & ":" & webPort
                End Using
            Catch ex As SocketException
            End Try
        End Sub
    End Class
End Namespace
