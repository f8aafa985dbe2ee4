<Collection("Program")>
Public Class ProgramTests
    Private ReadOnly GM As GameManagerPeer

    Public Sub New(peer As GameManagerPeer)
        GM = peer
        GM.Drain()
    End Sub

    <Fact>
    Public Sub Start_AsksForOnOffStatusAndCurrentProfile()
        Assert.Equal({"GetOnOffStatus", "GetCurrentProfile"}, GM.StartMessages)
    End Sub
End Class
