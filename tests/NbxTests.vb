Imports SollaRio

''' <summary>
''' Exercises NBX against the local server that NewNBX starts, which answers from CSV files beside
''' it.
''' </summary>
Public Class NbxTests
    <Fact>
    Public Sub ReadsTheDirectoryAccountCodesAndCallRecords()
        Dim nbx As NBX = NewNBX()
        Assert.Equal(NBX.NBXError.OK, nbx.GetUsers())
        ' Users is keyed by the extension converted to an integer, so 102 is an extension, not a
        ' position.
        Assert.Equal("Bob", nbx.Users(102).FirstName)
        Assert.Equal(NBX.NBXError.OK, nbx.GetAccountCodes())
        Assert.Equal("Support", nbx.AccountCodes(1002).Name)
        Dim records As New List(Of NBX.CallDataType)
        Assert.Equal(NBX.NBXError.OK, nbx.GetCallRecords(records))
        Dim first As NBX.CallDataType = records(0)
        Assert.Equal(NBX.CallType.Outgoing, first.theType)
        Assert.Equal(#11/2/2026 8:05:10 AM#, first.startTime)
        Assert.Equal(125, first.secondDuration)
        ' Empty fields arrive as empty strings, because each line is split on commas with the
        ' empty parts kept.
        Assert.Equal({"101", "", "13145550101", "1001"}, {first.OriginatingExtension, first.DestinationExtension, first.PartyCalled, first.authCode})
        Assert.Contains(records, Function(r) r.theType = NBX.CallType.Incoming AndAlso r.DestinationExtension = "101")
    End Sub

    <Fact>
    Public Sub RefusedPasswordsAndNoAnswerAreNotOK()
        Dim nbx As NBX = NewNBX()
        nbx.AdminPassword = "1111"
        Assert.Equal(NBX.NBXError.BadPassword, nbx.GetUsers())
        Assert.Equal(NBX.NBXError.BadPassword, nbx.GetAccountCodes())
        nbx.BillingPassword = "0000"
        ' The list starts with one record, to show that a refused fetch still clears it.
        Dim records As New List(Of NBX.CallDataType) From {New NBX.CallDataType}
        Assert.Equal(NBX.NBXError.BadPassword, nbx.GetCallRecords(records))
        Assert.Empty(records)
        ' Nothing listens on this port. The WebException carries no HTTP response, so the result
        ' is NoAnswer rather than BadPassword.
        nbx.Address = "127.0.0.1:1"
        Assert.Equal(NBX.NBXError.NoAnswer, nbx.GetUsers())
    End Sub

    <Fact>
    Public Sub FindNBXGivesTheAddressOfTheNBXThatAnswers()
        StartStandIn()
        Dim found As String = Nothing
        ' FindNBX queries the NbxDiscoveryAddress that StartStandIn sets, and joins the sender's
        ' IP to the web port it answers with.
        NBX.FindNBX(found)
        Assert.Equal(Address, found)
    End Sub
End Class
