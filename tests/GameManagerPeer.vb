' The test's side of the game manager: the program's default frmMain runs on its own UI thread,
' and this fixture talks to it over UDP on 127.0.0.1 as the game manager would.
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of GameManagerPeer)
End Class

Public Class GameManagerPeer
    Implements IDisposable
    Public Form As frmMain
    Public ReadOnly StartMessages As New List(Of String)
    Private ReadOnly Peer As UdpClient = Listen("127.0.0.1")

    Public Sub New()
        ' A fresh local application data folder, so that no saved address or banner of a user counts.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString()))
        Dim started As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Form = Global.RemoteProfilingApp.My.MyProject.Forms.frmMain
                                 AddHandler Form.Shown, Sub() started.Set()
                                 Application.Run(Form)
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        started.WaitOne(20000)
        StartMessages.Add(Receive())
        StartMessages.Add(Receive())
    End Sub

    ' Closes the window on its own thread, so that no finalizer has to dispose it later.
    Public Sub Dispose() Implements IDisposable.Dispose
        UI(AddressOf Form.Close)
    End Sub

    ' A game manager's socket on the given address, whose Receive gives up after two seconds.
    Public Shared Function Listen(address As String) As UdpClient
        Dim client As New UdpClient(New IPEndPoint(IPAddress.Parse(address), 65529))
        client.Client.ReceiveTimeout = 2000
        Return client
    End Function

    Public Function UI(Of T)(f As Func(Of T)) As T
        Return CType(Form.Invoke(f), T)
    End Function

    Public Sub UI(a As Action)
        Form.Invoke(a)
    End Sub

    Public Sub Send(message As String)
        Dim bytes = Text.Encoding.ASCII.GetBytes(message)
        Peer.Send(bytes, bytes.Length, New IPEndPoint(IPAddress.Loopback, 65528))
    End Sub

    ' The next message the program sent, or Nothing after the timeout.
    Public Function Receive(Optional from As UdpClient = Nothing) As String
        Dim sender As New IPEndPoint(IPAddress.Any, 0)
        Try
            Return Text.Encoding.ASCII.GetString(If(from, Peer).Receive(sender))
        Catch ex As SocketException
            Return Nothing
        End Try
    End Function

    ' Raises a protected event method of a control, as Windows does on a key press or mouse event.
    Public Shared Sub Raise(control As Control, method As String, args As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ' A path that the program keeps in a private field, as it wrote it.
    Public Shared Function PathIn(owner As Object, field As String) As String
        Return owner.GetType().GetField(field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner).ToString()
    End Function

    Public Sub Drain()
        Peer.Client.ReceiveTimeout = 300
        While Receive() IsNot Nothing
        End While
        Peer.Client.ReceiveTimeout = 2000
    End Sub

    ' Waits until the UI thread sees the condition hold, up to two seconds.
    Public Function WaitFor(condition As Func(Of Boolean)) As Boolean
        For i = 1 To 40
            If UI(condition) Then Return True
            Thread.Sleep(50)
        Next
        Return False
    End Function
End Class
