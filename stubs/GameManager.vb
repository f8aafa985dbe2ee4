' Stand-in for the motion simulator's game manager, a host program that can't be had here.
' It plays the game manager's side of the remote profiler's protocol from Profiles.txt beside it,
' keeping its state in memory: commands on UDP 65529, answers to the sender on UDP 65528, banners
' over TCP 65528. Type quit (or end the input) to stop it; it then tells the program "closing".
Module GameManager

    Class Game
        Public Name As String
        Public Used As String()
        Public ExtraNames As String()
        Public Banner As String
    End Class

    Class Profile
        Public Game As Game
        Public Name As String
        Public Values As String()
    End Class

    ReadOnly Profiles As New List(Of Profile)
    Dim Current As Integer
    Dim IsOn As Boolean
    Dim Program As IPEndPoint
    ReadOnly Commands As New UdpClient(65529)
    ReadOnly Answers As New UdpClient

    Sub Main()
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Dim games As New Dictionary(Of String, Game)
        For Each line As String In File.ReadAllLines(Path.Combine(folder, "Profiles.txt"))
            Dim words() As String = line.Split(","c)
            If words(0) = "game" Then
                games(words(1)) = New Game With {.Name = words(1), .Used = words.Skip(2).Take(9).ToArray(),
                    .ExtraNames = words.Skip(11).Take(3).ToArray(), .Banner = Path.Combine(folder, words(14))}
            ElseIf words(0) = "profile" Then
                Profiles.Add(New Profile With {.Game = games(words(1)), .Name = words(2), .Values = words.Skip(3).ToArray()})
            End If
        Next

        Dim listener As New Threading.Thread(AddressOf Listen) With {.IsBackground = True}
        listener.Start()
        Console.WriteLine("Game manager stand-in listening on UDP 65529; type quit to stop.")
        Dim typed As String = Console.ReadLine()
        While typed IsNot Nothing AndAlso typed.Trim().ToLower() <> "quit"
            typed = Console.ReadLine()
        End While
        If Program IsNot Nothing Then Answer("closing")
    End Sub

    Sub Listen()
        Dim sender As New IPEndPoint(IPAddress.Any, 0)
        Do
            Dim command As String = Encoding.ASCII.GetString(Commands.Receive(sender))
            Console.WriteLine("< " + command)
            Program = New IPEndPoint(sender.Address, 65528)
            Try
                Handle(command.Split(","c))
            Catch ex As Exception
                Console.WriteLine("! " + ex.Message)
            End Try
        Loop
    End Sub

    Sub Handle(words As String())
        Dim profile As Profile = Profiles(Current)
        Dim command As String = words(0).ToLower()
        Select Case command
            Case "getonoffstatus", "setonoffstatus"
                If command = "setonoffstatus" Then IsOn = words(1).ToLower() = "on"
                Answer("onoffstatus," + If(IsOn, "on", "off") + ",true")
            Case "getcurrentprofile", "getnextprofile", "getlastprofile"
                If command = "getnextprofile" Then Current = (Current + 1) Mod Profiles.Count
                If command = "getlastprofile" Then Current = (Current - 1 + Profiles.Count) Mod Profiles.Count
                profile = Profiles(Current)
                Answer("profile," + profile.Game.Name + "," + profile.Name + "," + String.Join(",", profile.Values))
            Case "setprofile"
                For Each stored As Profile In Profiles
                    If stored.Game.Name.ToLower() = words(1) AndAlso stored.Name.ToLower() = words(2) Then
                        stored.Values = words.Skip(3).Take(10).ToArray()
                    End If
                Next
            Case "getdofsused"
                Answer("dofsused," + String.Join(",", profile.Game.Used))
            Case "getextranames"
                Answer("extranames," + String.Join(",", profile.Game.ExtraNames))
            Case "getbanner"
                ' The program reads the banner as UTF-8 text and turns it back into bytes with Encoding.Default.
                Using banner As New TcpClient(Program.Address.ToString(), 65528),
                      writer As New StreamWriter(banner.GetStream(), New UTF8Encoding(False))
                    writer.Write(Encoding.Default.GetString(File.ReadAllBytes(profile.Game.Banner)))
                End Using
                Answer("banner")
        End Select
    End Sub

    Sub Answer(message As String)
        Console.WriteLine("> " + message)
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(message)
        Answers.Send(bytes, bytes.Length, Program)
    End Sub

End Module
