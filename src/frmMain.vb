Imports System.Net.Sockets
Imports System.Net
Imports System.Threading
Imports System.Text
Imports System.IO


Public Class frmMain

    Dim GameManagerUDPSender As UdpClient
    Dim GameManagerUDPSender_Port As Integer = 65529
    Dim GameManagerUDPListener As UdpClient
    Dim GameManagerUDPListener_Port As Integer = 65528
    Dim GameManagerUDPListener_ThreadReceive As Thread
    Dim GameManagerUDPListener_RemoteIpEndPoint As IPEndPoint = New IPEndPoint(IPAddress.Any, GameManagerUDPListener_Port)
    Dim SavePath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\" + "SimTools_RemoteProfiler"
    Dim GameManagersIpAddress As String = "127.0.0.1"
    ''' <summary>
    ''' Respond gates every outgoing update. It is False until frmMain_Load finishes wiring the
    ''' sockets, and GameManager_UDPClient_SetText clears it while it fills the controls from a
    ''' received profile. This stops the ValueChanged and TextChanged handlers from echoing received
    ''' values back or zeroing the Extra bars.
    ''' </summary>
    Dim Respond As Boolean = False


    ''' <summary>
    ''' Drag state for the borderless window: frm_drag is set in pic_GUI_MouseDown and cleared in
    ''' pic_GUI_MouseUp; the other three fields hold the cursor offsets used by pic_GUI_MouseMove.
    ''' </summary>
    Dim frm_drag As Boolean
    Dim frm_mousex As Integer
    Dim frm_mousey As Integer
    Dim frm_point As Point

    ''' <summary>
    ''' Lets the receive thread hand each decoded message to GameManager_UDPClient_SetText on the UI
    ''' thread through Invoke.
    ''' </summary>
    Delegate Sub GameManager_UDPClient_Callback(ByVal [text] As String)
    ''' <summary>
    ''' Uses the same port number as the UDP listener. TCP and UDP ports are separate, so both can
    ''' bind. Check4Banner only accepts connections that are already queued on it.
    ''' </summary>
    Dim BannerListener As TcpListener = New TcpListener(GameManagerUDPListener_Port)
    Dim BannerClient As TcpClient = New TcpClient

    ''' <summary>
    ''' Replacing the address closes the old sender and connects a new one. Connect only fixes the
    ''' default remote endpoint, so the later Send calls need no address.
    ''' </summary>
    Public WriteOnly Property SetGameManagersIP() As String
        Set(ByVal Value As String)
            Me.GameManagersIpAddress = Value
            If GameManagerUDPSender IsNot Nothing Then GameManagerUDPSender.Close()
            GameManagerUDPSender = New UdpClient
            GameManagerUDPSender.Connect(Me.GameManagersIpAddress, Me.GameManagerUDPSender_Port)
        End Set
    End Property


    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Switches this UI thread to en-US culture before anything is formatted or parsed, so
        ' culture-sensitive conversions behave the same on every machine.
        If Not Thread.CurrentThread.CurrentCulture.Name = "en-US" Then
            Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
            Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")
        End If

        ' The running instance is itself in the process list, so a count of 2 means another copy
        ' is already running. The check sits inside the loop, so the app ends as soon as the
        ' second match is seen.
        Dim processes As Process() = Process.GetProcesses
        Dim process_count As Integer = 0
        For Each p As Process In processes
            If p.ProcessName = "SimTools - Remote Profiler" Then
                process_count += 1
            End If
            If process_count = 2 Then
                MsgBox("SimTools Remote Profiler is already Running!" + ControlChars.NewLine, MsgBoxStyle.Exclamation, "Already Running")
                End
            End If
        Next

        ' CreateDirectory also creates SavePath if needed. BannerPath and the Save in Check4Banner
        ' both expect this folder to exist.
        If Not System.IO.Directory.Exists(SavePath + "\" + "Banners") Then
            System.IO.Directory.CreateDirectory(SavePath + "\" + "Banners")
        End If
        frmIPSettings.LoadManagersIP()

        ' Setup UDP Listener
        Me.GameManagerUDPListener = New UdpClient(Me.GameManagerUDPListener_Port)
        ' The UDP socket is bound on the line above before any request goes out, so replies queue
        ' in the socket even if this thread has not reached Receive yet.
        Me.GameManagerUDPListener_ThreadReceive = _
            New Thread(AddressOf Me.GameManager_UDPClient_ReceiveMessages)
        'With Background property set to True, the thread won't prevent the app from closing.
        Me.GameManagerUDPListener_ThreadReceive.IsBackground = True
        'Start Thread
        Me.GameManagerUDPListener_ThreadReceive.Start()

        ' Setup UDP Sender
        If GameManagerUDPSender IsNot Nothing Then GameManagerUDPSender.Close()
        Me.GameManagerUDPSender = New UdpClient
        Me.GameManagerUDPSender.Connect(Me.GameManagersIpAddress, Me.GameManagerUDPSender_Port)

        ' Setup Banner Listener
        BannerListener.Start()

        ' Set only after both sockets and the banner listener are ready; control changes before
        ' this point never start tmr_SendData.
        Respond = True

        ' Ask the GameManager for the OnOffStatus
        GameManager_UDPClient_SendData("GetOnOffStatus")
        ' The 25 ms pause spaces the two requests; the same spacing is used in Reconect and when a
        ' new game name arrives.
        Threading.Thread.Sleep(25)
        ' Ask the GameManager the current Profile
        GameManager_UDPClient_SendData("GetCurrentProfile")

    End Sub

    ''' <summary>
    ''' Blocks for one datagram, then hands it to the UI thread. Invoke waits until SetText returns,
    ''' and only then is a fresh thread started for the next datagram. So there is one receiving
    ''' thread at a time and messages are handled strictly in arrival order.
    ''' </summary>
    Private Sub GameManager_UDPClient_ReceiveMessages()
        ' Receive a message
        Dim bytes() As Byte = GameManagerUDPListener.Receive(GameManagerUDPListener_RemoteIpEndPoint)
        ' Lower-casing makes every keyword test in SetText case-insensitive. It also means game
        ' and profile names are shown, and sent back in setprofile, in lower case.
        Dim text As String = Encoding.ASCII.GetString(bytes).ToLower

        ' Process data received
        Dim MyCallback As New GameManager_UDPClient_Callback(AddressOf GameManager_UDPClient_SetText)
        Invoke(MyCallback, text)

        ' Start a new thread of receiver
        Me.GameManagerUDPListener_ThreadReceive = _
            New Thread(AddressOf Me.GameManager_UDPClient_ReceiveMessages)
        'With Background property set to True, the thread won't prevent the app from closing.
        Me.GameManagerUDPListener_ThreadReceive.IsBackground = True
        'Start Thread
        Me.GameManagerUDPListener_ThreadReceive.Start()
    End Sub

    ''' <summary>
    ''' ASCII encoding turns any non-ASCII character into '?'. Any exception, including a Nothing
    ''' sender, is swallowed, so a failed send leaves no trace.
    ''' </summary>
    Private Sub GameManager_UDPClient_SendData(ByVal OUTPUT As String)
        Try
            'Sends data to remote host
            Dim letsSend() As Byte = System.Text.Encoding.ASCII.GetBytes(OUTPUT)
            GameManagerUDPSender.Send(letsSend, letsSend.Length)
        Catch ex As Exception
        End Try
    End Sub

    ' Performs UDP client action on received message
    Private Sub GameManager_UDPClient_SetText(ByVal [text] As String)
        Try
            ' Messages are comma-separated with the keyword first, e.g.
            ' "profile,game,default,100,0,0,0,0,0,0,0,0,0" has 13 fields. A name that itself
            ' contains a comma shifts every later field.
            Dim words() As String = text.Split(",")
            If words(0) = "profile" Then
                ' process any profile data coming from the game manager
                Dim GameNameHasChanged As Boolean = False
                ' Compared before the label is overwritten, so the game-change requests below run
                ' only when the game name really differs.
                If words(1) <> Me.lbl_GameName.Text Then
                    GameNameHasChanged = True
                End If
                ' With Respond False, the scrollbar writes below do not start tmr_SendData. They
                ' also do not force unused Extra bars to 0 before the DOF flags arrive.
                Me.Respond = False
                lbl_GameName.Text = words(1)
                lbl_ProfileName.Text = words(2)
                ' Each field is converted implicitly to an Integer. A non-numeric or out-of-range
                ' value throws into the Catch, which restores Respond.
                sb_Main.Value = words(3)
                sb_Roll.Value = words(4)
                sb_Pitch.Value = words(5)
                sb_Heave.Value = words(6)
                sb_Yaw.Value = words(7)
                sb_Sway.Value = words(8)
                sb_Surge.Value = words(9)
                sb_Extra1.Value = words(10)
                sb_Extra2.Value = words(11)
                sb_Extra3.Value = words(12)
                Me.Respond = True

                ' On a game change the client asks for the DOF flags and extra names. It loads a
                ' cached banner if one exists and otherwise asks the peer to send it over TCP.
                If GameNameHasChanged = True Then
                    GameManager_UDPClient_SendData("GetDOFsUsed")
                    Threading.Thread.Sleep(25)
                    GameManager_UDPClient_SendData("GetExtraNames")
                    Threading.Thread.Sleep(25)
                    Dim BannerFile As String = BannerPath(lbl_GameName.Text)
                    If BannerFile IsNot Nothing AndAlso File.Exists(BannerFile) Then
                        ' The old image is disposed before it is replaced, so the file or GDI
                        ' handle it holds is released.
                        If pic_Banner.Image IsNot Nothing Then pic_Banner.Image.Dispose()
                        pic_Banner.Image = System.Drawing.Bitmap.FromFile(BannerFile)
                    Else
                        GameManager_UDPClient_SendData("GetBanner")
                    End If
                End If
            ElseIf words(0) = "banner" Then
                ' process any banner data coming through TCP from the game manager
                Check4Banner()
            ElseIf words(0) = "extranames" Then
                ' process any Extra names data coming from the game manager
                lbl_Extra1.Text = words(1)
                lbl_Extra2.Text = words(2)
                lbl_Extra3.Text = words(3)
            ElseIf words(0) = "onoffstatus" Then
                ' process any onoffstatus data coming from the game manager
                If words(1) = "on" Then
                    btn_GoStop.Text = "On"
                    btn_GoStop.BackColor = Color.FromArgb(192, 255, 192)
                ElseIf words(1) = "off" Then
                    btn_GoStop.Text = "Off"
                    btn_GoStop.BackColor = Color.FromArgb(255, 192, 192)
                End If
                If words(2) = "true" Then
                    btn_GoStop.Enabled = True
                Else
                    btn_GoStop.Enabled = False
                End If
            ElseIf words(0) = "dofsused" Then
                ' process any DOFsUsed data coming from the game manager
                If words(1) = "true" Then
                    btn__Roll.BackColor = Color.Red
                Else
                    btn__Roll.BackColor = Color.White
                End If
                If words(2) = "true" Then
                    btn__Pitch.BackColor = Color.Red
                Else
                    btn__Pitch.BackColor = Color.White
                End If
                If words(3) = "true" Then
                    btn__Yaw.BackColor = Color.Red
                Else
                    btn__Yaw.BackColor = Color.White
                End If
                If words(4) = "true" Then
                    btn__Heave.BackColor = Color.Red
                Else
                    btn__Heave.BackColor = Color.White
                End If
                If words(5) = "true" Then
                    btn__Sway.BackColor = Color.Red
                Else
                    btn__Sway.BackColor = Color.White
                End If
                If words(6) = "true" Then
                    btn__Surge.BackColor = Color.Red
                Else
                    btn__Surge.BackColor = Color.White
                End If
                If words(7) = "true" Then
                    btn__Extra1.BackColor = Color.Red
                Else
                    btn__Extra1.BackColor = Color.White
                End If
                If words(8) = "true" Then
                    btn__Extra2.BackColor = Color.Red
                Else
                    btn__Extra2.BackColor = Color.White
                End If
                If words(9) = "true" Then
                    btn__Extra3.BackColor = Color.Red
                Else
                    btn__Extra3.BackColor = Color.White
                End If
            ElseIf words(0) = "closing" Then
                ' The Gamemanager is no longer running, Reset the form.
                ResetForm()
            End If
        Catch ex As Exception
            ' Restores Respond in case the exception struck between the two assignments in the
            ' profile branch. Too few fields throw here too, and any of them also produces the
            ' message box.
            Me.Respond = True
            MessageBox.Show("Garbled Command")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the controls back to the disconnected state. Respond stays True, so the scrollbar
    ''' changes here start tmr_SendData. Clearing lbl_GameName makes the next profile message count
    ''' as a game change and re-request DOFs, names and banner.
    ''' </summary>
    Private Sub ResetForm()
        btn_GoStop.Text = "Off"
        btn_GoStop.BackColor = Color.FromArgb(255, 192, 192)
        btn_GoStop.Enabled = False
        pic_Banner.Image = Nothing
        sb_Main.Value = 100
        sb_Roll.Value = 0
        sb_Pitch.Value = 0
        sb_Heave.Value = 0
        sb_Yaw.Value = 0
        sb_Surge.Value = 0
        sb_Sway.Value = 0
        sb_Extra1.Value = 0
        sb_Extra2.Value = 0
        sb_Extra3.Value = 0
        btn__Roll.BackColor = Color.White
        btn__Pitch.BackColor = Color.White
        btn__Heave.BackColor = Color.White
        btn__Yaw.BackColor = Color.White
        btn__Sway.BackColor = Color.White
        btn__Surge.BackColor = Color.White
        btn__Extra1.BackColor = Color.White
        btn__Extra2.BackColor = Color.White
        btn__Extra3.BackColor = Color.White
        lbl_GameName.Text = ""
        lbl_ProfileName.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the form and then asks for status and profile in the same order and spacing as
    ''' frmMain_Load.
    ''' </summary>
    Public Sub Reconect()
        ResetForm()
        ' Ask the GameManager for the OnOffStatus
        GameManager_UDPClient_SendData("GetOnOffStatus")
        Threading.Thread.Sleep(25)
        ' Ask the GameManager the current Profile
        GameManager_UDPClient_SendData("GetCurrentProfile")
    End Sub

    Private Function String2Image(ByVal ImageText As String) As Image
        ' The text is turned back into bytes with the system ANSI code page, and those bytes are
        ' decoded as an image.
        Dim ImageBytes() As Byte = System.Text.Encoding.Default.GetBytes(ImageText)
        Try
            ' GetUpperBound(0) > 0 needs at least two bytes; an empty or one-byte string gives
            ' Nothing, as does any decode failure.
            If ImageBytes.GetUpperBound(0) > 0 Then
                ' The MemoryStream is left open because GDI+ needs the source stream for as long
                ' as the Image lives.
                Dim MS As New System.IO.MemoryStream(ImageBytes)
                Return Image.FromStream(MS)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps a game name to &lt;SavePath&gt;\Banners\&lt;name&gt;.jpg and returns Nothing if the
    ''' resolved path falls outside the Banners folder or cannot be resolved.
    ''' </summary>
    Private Function BannerPath(ByVal GameName As String) As String
        Try
            Dim BannerFolder As String = Path.GetFullPath(SavePath + "\" + "Banners\")
            Dim FullPath As String = Path.GetFullPath(BannerFolder + GameName + ".jpg")
            ' For example "..\x" resolves to <SavePath>\x.jpg, which does not start with the
            ' Banners folder, so Nothing is returned and nothing is read or saved.
            If Not FullPath.StartsWith(BannerFolder, StringComparison.OrdinalIgnoreCase) Then
                Return Nothing
            End If
            Return FullPath
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Pending does not block, so if the TCP connection has not arrived by the time the banner
    ''' message is handled, the message is ignored. Otherwise the UI thread reads until the peer
    ''' closes the connection.
    ''' </summary>
    Private Sub Check4Banner()
        If BannerListener.Pending Then
            Dim Data As String = ""
            BannerClient = BannerListener.AcceptTcpClient
            Dim reader As System.IO.StreamReader
            reader = New System.IO.StreamReader(BannerClient.GetStream)

            While Not reader.EndOfStream
                ' Each character from the StreamReader is appended one at a time. String2Image
                ' then re-encodes the whole string to bytes.
                Data = Data & Convert.ToChar(reader.Read()).ToString
            End While
            reader.Close()
            BannerClient.Close()

            Try
                Dim BannerImage As Image
                BannerImage = String2Image(Data)
                Dim BannerFile As String = BannerPath(lbl_GameName.Text)
                If BannerFile IsNot Nothing Then
                    ' If String2Image returned Nothing, Save throws, the Catch swallows it and the
                    ' old picture stays. If only BannerPath returned Nothing, the image is shown
                    ' but not cached.
                    BannerImage.Save(BannerFile)
                End If
                pic_Banner.Image = BannerImage
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub btn_Next_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Next_Profile.Click
        ' Moves focus to btn_Focus so the clicked button does not keep it; the other button
        ' handlers do the same.
        btn_Focus.Focus()
        GameManager_UDPClient_SendData("GetNextProfile")
    End Sub

    Private Sub btn_Last_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Last_Profile.Click
        btn_Focus.Focus()
        GameManager_UDPClient_SendData("GetLastProfile")
    End Sub

    Private Sub btn_GoStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GoStop.Click
        btn_Focus.Focus()
        ' The button stays disabled after the click. Only an onoffstatus reply whose third field
        ' is "true" enables it again.
        btn_GoStop.Enabled = False
        ' The new state is shown at once, before any reply; a later onoffstatus message overwrites
        ' it.
        If btn_GoStop.Text = "On" Then
            btn_GoStop.Text = "Off"
            btn_GoStop.BackColor = Color.FromArgb(255, 192, 192)
            GameManager_UDPClient_SendData("SetOnOffStatus,off")
        Else
            btn_GoStop.Text = "On"
            btn_GoStop.BackColor = Color.FromArgb(192, 255, 192)
            GameManager_UDPClient_SendData("SetOnOffStatus,on")
        End If
    End Sub

    Private Sub btn_IpSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_IpSettings.Click
        btn_Focus.Focus()
        Me.Enabled = False
        frmIPSettings.Show()
    End Sub

    Private Sub btn_MainReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MainReset.Click
        ' Main resets to 100 and every axis to 0. The change flows through ValueChanged into the
        ' text box and from there to tmr_SendData, so a reset is sent like any other edit.
        sb_Main.Value = 100
    End Sub

    Private Sub btn_RollReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RollReset.Click
        sb_Roll.Value = 0
    End Sub

    Private Sub btn_PitchReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PitchReset.Click
        sb_Pitch.Value = 0
    End Sub

    Private Sub btn_HeaveReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_HeaveReset.Click
        sb_Heave.Value = 0
    End Sub

    Private Sub btn_YawReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_YawReset.Click
        sb_Yaw.Value = 0
    End Sub

    Private Sub btn_SwayReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SwayReset.Click
        sb_Sway.Value = 0
    End Sub

    Private Sub btn_SurgeReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SurgeReset.Click
        sb_Surge.Value = 0
    End Sub

    Private Sub btn_Extra1Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Extra1Reset.Click
        sb_Extra1.Value = 0
    End Sub

    Private Sub btn_Extra2Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Extra2Reset.Click
        sb_Extra2.Value = 0
    End Sub

    Private Sub btn_Extra3Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Extra3Reset.Click
        sb_Extra3.Value = 0
    End Sub

    Private Sub sb_Main_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Main.ValueChanged
        ' Each scrollbar mirrors its value into a text box. Sending is keyed off the text box
        ' TextChanged handlers, which read Respond.
        txt_Main.Text = CStr(sb_Main.Value)
    End Sub

    Private Sub sb_Roll_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Roll.ValueChanged
        txt_Roll.Text = CStr(sb_Roll.Value)
    End Sub

    Private Sub sb_Pitch_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Pitch.ValueChanged
        txt_Pitch.Text = CStr(sb_Pitch.Value)
    End Sub

    Private Sub sb_Heave_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Heave.ValueChanged
        txt_Heave.Text = CStr(sb_Heave.Value)
    End Sub

    Private Sub sb_Yaw_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Yaw.ValueChanged
        txt_Yaw.Text = CStr(sb_Yaw.Value)
    End Sub

    Private Sub sb_Sway_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Sway.ValueChanged
        txt_Sway.Text = CStr(sb_Sway.Value)
    End Sub
    Private Sub sb_Surge_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Surge.ValueChanged
        txt_Surge.Text = CStr(sb_Surge.Value)
    End Sub
    Private Sub sb_Extra1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Extra1.ValueChanged
        ' When this extra axis is not marked Red and Respond is True, the bar is held at 0.
        ' Setting 0 on a bar already at 0 raises no new event, so this does not loop. While a
        ' profile is loading, Respond is False and the received value is kept.
        If btn__Extra1.BackColor <> Color.Red AndAlso Me.Respond Then
            sb_Extra1.Value = 0
        Else
            txt_Extra1.Text = CStr(sb_Extra1.Value)
        End If
    End Sub
    Private Sub sb_Extra2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Extra2.ValueChanged
        If btn__Extra2.BackColor <> Color.Red AndAlso Me.Respond Then
            sb_Extra2.Value = 0
        Else
            txt_Extra2.Text = CStr(sb_Extra2.Value)
        End If
    End Sub
    Private Sub sb_Extra3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Extra3.ValueChanged
        If btn__Extra3.BackColor <> Color.Red AndAlso Me.Respond Then
            sb_Extra3.Value = 0
        Else
            txt_Extra3.Text = CStr(sb_Extra3.Value)
        End If
    End Sub

    Private Sub txt_Main_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Main.TextChanged
        ' Only starts the send timer rather than sending here, so a burst of changes while a bar
        ' is dragged results in one setprofile when the timer ticks.
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub

    Private Sub txt_Roll_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Roll.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub
    Private Sub txt_Pitch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Pitch.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub
    Private Sub txt_Heave_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Heave.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub
    Private Sub txt_Yaw_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Yaw.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub
    Private Sub txt_Sway_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Sway.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub
    Private Sub txt_Surge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Surge.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub
    Private Sub txt_Extra1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Extra1.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub
    Private Sub txt_Extra2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Extra2.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub
    Private Sub txt_Extra3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Extra3.TextChanged
        If Me.Respond Then
        tmr_SendData.Enabled = True
        End If
    End Sub

    Private Sub pic_GUI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_GUI.MouseDown
        ' The form's shape comes from this background bitmap; pixels with alpha 0 are treated as
        ' outside the window.
        Dim bm As Bitmap = CType(Me.pic_GUI.BackgroundImage, Bitmap)

        Dim locationColor As Color = bm.GetPixel(e.X, e.Y)
        Dim transColor As Color = Color.FromArgb(0, 191, 191, 191)
        ' transColor.A is 0, so only opaque pixels start a drag; clicks on transparent pixels do
        ' nothing.
        If locationColor.A <> transColor.A Then  'only allow form drag within boundaries
            ' The top-right area above y 45 and right of x 452 acts as the close button and ends
            ' the application at once.
            If e.Y < 45 And e.X > 452 Then   'quit end button
                End
            End If
            frm_drag = True         'set form draggable
            ' Stores the vertical distance from the cursor to the form top, so the form keeps that
            ' offset while it moves.
            frm_mousey = Windows.Forms.Cursor.Position.Y - Me.Top
        End If

    End Sub

    ''' <summary>
    ''' While dragging, Left is the cursor X minus frm_mousex and the client X captured on the last
    ''' move before the drag. For example, with the cursor at screen X 800 and a captured point X
    ''' 120, Left is 680, so the grab point stays under the cursor.
    ''' </summary>
    Private Sub pic_GUI_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_GUI.MouseMove
        If frm_drag Then                                    'if form can be dragged, allow dragging
            Me.Top = Windows.Forms.Cursor.Position.Y - frm_mousey
            Me.Left = Windows.Forms.Cursor.Position.X - frm_mousex - frm_point.X
        Else
            frm_point = Me.PointToClient(Control.MousePosition)
        End If
    End Sub

    Private Sub pic_GUI_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_GUI.MouseUp
        frm_drag = False
    End Sub

    Private Sub tmr_SendData_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr_SendData.Tick
        ' The timer disables itself so each burst of edits is sent once.
        tmr_SendData.Enabled = False
        ' Fields follow the same order as a received profile message: game, profile, main, roll,
        ' pitch, heave, yaw, sway, surge, extra1–3. The values come from the text boxes, not
        ' straight from the scrollbars.
        GameManager_UDPClient_SendData("setprofile," + lbl_GameName.Text + "," + lbl_ProfileName.Text + "," + txt_Main.Text + "," + txt_Roll.Text + "," + txt_Pitch.Text + "," + txt_Heave.Text + "," + txt_Yaw.Text + "," + txt_Sway.Text + "," + txt_Surge.Text + "," + txt_Extra1.Text + "," + txt_Extra2.Text + "," + txt_Extra3.Text)
    End Sub

    Private Sub tmr_Show_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr_Show.Tick
        ' One-shot timer that switches the form to full opacity on its first tick and then stops.
        tmr_Show.Enabled = False
        Opacity = 1.0
    End Sub
End Class
