''' <summary>
''' Drives the main window from the game manager's side. Tests send UDP answers through the fixture
''' and poll with WaitFor until the window shows them, or they act on controls on the UI thread and
''' read the requests the program sends back. All tests share one window, so the constructor drains
''' leftover messages, and many tests first send a dofsused or profile message to put the window in
''' a known state. Sliders follows the ten numbers of a profile message, while Markers follows the
''' nine fields of dofsused in a different order.
''' </summary>
<Collection("Program")>
Public Class ProgramTests
    Private ReadOnly GM As GameManagerPeer

    Public Sub New(peer As GameManagerPeer)
        GM = peer
        GM.Drain()
    End Sub

    Private ReadOnly Property Form As frmMain
        Get
            Return GM.Form
        End Get
    End Property

    ''' <summary>
    ''' Order of a profile message: main, roll, pitch, heave, yaw, sway, surge, then the three
    ''' extras; Values reads them in this order, so the joined text can be compared with what was
    ''' sent.
    ''' </summary>
    Private Function Sliders() As ScrollBar()
        Return {Form.sb_Main, Form.sb_Roll, Form.sb_Pitch, Form.sb_Heave, Form.sb_Yaw, Form.sb_Sway, Form.sb_Surge, Form.sb_Extra1, Form.sb_Extra2, Form.sb_Extra3}
    End Function

    ''' <summary>
    ''' Order of the dofsused fields, which differs from Sliders: yaw comes before heave here.
    ''' </summary>
    Private Function Markers() As Button()
        Return {Form.btn__Roll, Form.btn__Pitch, Form.btn__Yaw, Form.btn__Heave, Form.btn__Sway, Form.btn__Surge, Form.btn__Extra1, Form.btn__Extra2, Form.btn__Extra3}
    End Function

    Private Function Values() As Integer()
        ' All ten values are read in one Invoke, so they come from the same moment.
        Return GM.UI(Function() Sliders().Select(Function(s) s.Value).ToArray())
    End Function

    ' Sends a profile and waits until the window shows it.
    Private Sub SendProfile(game As String, profileValues As String)
        ' The profile name is always "p", which is why the setprofile messages checked below carry
        ' ",p,".
        GM.Send("profile," + game + ",p," + profileValues)
        ' The window shows game names lower-cased ("Game Two" becomes "game two"), so callers pass
        ' lower-case names or the wait fails after two seconds.
        Assert.True(GM.WaitFor(Function() Form.lbl_GameName.Text = game AndAlso String.Join(",", Values()) = profileValues))
    End Sub

    Private Sub SendDOFsUsed(used As String)
        GM.Send("dofsused," + used)
        ' A marker counts as used when its BackColor is Red, and the joined list must match the
        ' sent text exactly.
        Assert.True(GM.WaitFor(Function() String.Join(",", Markers().Select(Function(m) If(m.BackColor = Color.Red, "true", "false"))) = used))
    End Sub

    <Fact>
    Public Sub Start_AsksForOnOffStatusAndCurrentProfile()
        Assert.Equal({"GetOnOffStatus", "GetCurrentProfile"}, GM.StartMessages)
    End Sub

    <Fact>
    Public Sub Profile_FillsNameAndValues_AndANewGameAsksForItsDetails()
        ' The extras are still unmarked from the last game: the new profile's values stand all the same.
        SendDOFsUsed("true,true,true,true,true,true,false,false,false")
        GM.Send("profile,Game Two,Sport,90,1,-2,3,-4,5,-6,7,-8,9")
        ' The profile name is shown lower-cased.
        Assert.True(GM.WaitFor(Function() Form.lbl_ProfileName.Text = "sport"))
        Assert.Equal({90, 1, -2, 3, -4, 5, -6, 7, -8, 9}, Values())
        ' The extra values also appear as text in the three extra boxes.
        Assert.Equal("7,-8,9", GM.UI(Function() Form.txt_Extra1.Text + "," + Form.txt_Extra2.Text + "," + Form.txt_Extra3.Text))
        Assert.Equal("game two", GM.UI(Function() Form.lbl_GameName.Text))
        ' A game that differs from the last one makes the program ask for its DOFs, extra names
        ' and banner, in that order.
        Assert.Equal({"GetDOFsUsed", "GetExtraNames", "GetBanner"}, {GM.Receive(), GM.Receive(), GM.Receive()})

        SendProfile("game two", "80,0,0,0,0,0,0,0,0,0")
        ' The same game again brings no requests, so Receive times out and gives Nothing.
        Assert.Null(GM.Receive())
    End Sub

    <Fact>
    Public Sub Banner_IsShownCached_AndLoadedFromTheCacheNextTime()
        SendProfile("banner game", "100,0,0,0,0,0,0,0,0,0")
        ' Discards the detail requests this new game caused, so the banner below arrives unasked.
        GM.Drain()
        Dim png As New IO.MemoryStream()
        Using picture As New Bitmap(20, 10)
            ' A single fill colour means any pixel can be checked after decoding.
            Graphics.FromImage(picture).Clear(Color.FromArgb(200, 100, 50))
            picture.Save(png, Imaging.ImageFormat.Png)
        End Using
        ' The banner comes in two chunks, and the program is told of it between them.
        Dim banner As String = Text.Encoding.Default.GetString(png.ToArray())
        ' StreamWriter writes UTF-8 by default, which matches how the program reads the banner
        ' text.
        Using client As New TcpClient("127.0.0.1", 65528), writer As New IO.StreamWriter(client.GetStream())
            writer.Write(banner.Substring(0, 40))
            writer.Flush()
            GM.Send("banner")
            ' The pause lets the program start reading after only 40 characters; disposing the
            ' writer then flushes the rest and closes the stream.
            Thread.Sleep(300)
            writer.Write(banner.Substring(40))
        End Using
        Assert.True(GM.WaitFor(Function() Form.pic_Banner.Image IsNot Nothing))
        ' Pixel (5,5) keeps the fill colour only if the whole stream was decoded, not just the
        ' first chunk.
        Assert.Equal(Color.FromArgb(200, 100, 50), GM.UI(Function() CType(Form.pic_Banner.Image, Bitmap).GetPixel(5, 5)))
        Assert.True(IO.File.Exists(GameManagerPeer.PathIn(Form, "SavePath") + "\Banners\banner game.jpg"))

        SendProfile("other game", "100,0,0,0,0,0,0,0,0,0")
        ' Another game and a cleared picture mean an image shown later can only come from the
        ' cache.
        GM.UI(Sub() Form.pic_Banner.Image = Nothing)
        GM.Drain()
        SendProfile("banner game", "100,0,0,0,0,0,0,0,0,0")
        ' On coming back, the banner is not requested, so the third Receive times out to Nothing.
        Assert.Equal({"GetDOFsUsed", "GetExtraNames", Nothing}, {GM.Receive(), GM.Receive(), GM.Receive()})
        Assert.True(GM.UI(Function() Form.pic_Banner.Image IsNot Nothing))
    End Sub

    <Fact>
    Public Sub ExtraNames_FillTheExtraLabels()
        GM.Send("extranames,Wind,Shaker,Belt")
        ' Extra names are shown lower-cased.
        Assert.True(GM.WaitFor(Function() Form.lbl_Extra1.Text = "wind" AndAlso Form.lbl_Extra2.Text = "shaker" AndAlso Form.lbl_Extra3.Text = "belt"))
    End Sub

    <Fact>
    Public Sub OnOffStatus_SetsTheButtonsText_ColourAndEnabled()
        GM.Send("onoffstatus,on,true")
        Assert.True(GM.WaitFor(Function() Form.btn_GoStop.Text = "On" AndAlso Form.btn_GoStop.Enabled))
        ' ToArgb is compared because Color equality also compares names, so a named colour and a
        ' FromArgb colour with the same channels are not Equal.
        Assert.Equal(Color.FromArgb(192, 255, 192).ToArgb(), GM.UI(Function() Form.btn_GoStop.BackColor.ToArgb()))
        GM.Send("onoffstatus,off,false")
        ' A second field of false disables the button.
        Assert.True(GM.WaitFor(Function() Form.btn_GoStop.Text = "Off" AndAlso Not Form.btn_GoStop.Enabled))
        Assert.Equal(Color.FromArgb(255, 192, 192).ToArgb(), GM.UI(Function() Form.btn_GoStop.BackColor.ToArgb()))
    End Sub

    <Fact>
    Public Sub DOFsUsed_MarksTheAxes_AndAnUnusedExtraStaysAtZero()
        SendDOFsUsed("true,false,true,false,true,false,true,false,true")
        ' Opposite patterns in turn, each one waited for, so every marker is seen both set and
        ' cleared.
        SendDOFsUsed("false,true,false,true,false,true,false,true,false")
        GM.UI(Sub()
                  Form.sb_Extra1.Value = 5
                  Form.sb_Extra2.Value = 5
              End Sub)
        ' Extra1 is unused in the last pattern (seventh field false) and stays 0, while Extra2
        ' (eighth field true) takes 5.
        Assert.Equal({0, 5}, GM.UI(Function() {Form.sb_Extra1.Value, Form.sb_Extra2.Value}))
    End Sub

    <Fact>
    Public Sub Closing_ResetsTheWindow()
        ' Moves every part of the window away from its reset state first.
        SendDOFsUsed("true,true,true,true,true,true,true,true,true")
        SendProfile("closing game", "50,1,2,3,4,5,6,7,8,9")
        GM.Send("onoffstatus,on,true")
        GM.Send("closing")
        Assert.True(GM.WaitFor(Function() Form.lbl_GameName.Text = ""))
        ' Same defaults the reset buttons give: main 100, all others 0.
        Assert.Equal({100, 0, 0, 0, 0, 0, 0, 0, 0, 0}, Values())
        Assert.Equal("|Off|False", GM.UI(Function() Form.lbl_ProfileName.Text + "|" + Form.btn_GoStop.Text + "|" + Form.btn_GoStop.Enabled.ToString()))
        Assert.True(GM.UI(Function() Form.pic_Banner.Image Is Nothing AndAlso Markers().All(Function(m) m.BackColor = Color.White)))
    End Sub

    <Fact>
    Public Sub GarbledCommand_ShowsAMessage()
        ' onoffstatus without its two fields counts as garbled.
        GM.Send("onoffstatus")
        Dim box As Form = Nothing
        Assert.True(GM.WaitFor(Function()
                                   box = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   Return box IsNot Nothing
                               End Function))
        ' The message text is found by scanning the box's private fields for one equal to "Garbled
        ' Command".
        Dim shown = GM.UI(Function() box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Any(Function(f) "Garbled Command".Equals(f.GetValue(box))))
        ' The box is closed before the assert, so a failure does not leave a modal window blocking
        ' later tests.
        GM.UI(Sub() box.Close())
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub NextAndLast_AskForTheNextAndLastProfile()
        GM.UI(Sub() Form.btn_Next_Profile.PerformClick())
        Assert.Equal("GetNextProfile", GM.Receive())
        GM.UI(Sub() Form.btn_Last_Profile.PerformClick())
        Assert.Equal("GetLastProfile", GM.Receive())
    End Sub

    <Fact>
    Public Sub OnOff_SendsTheSwitch_AndStaysDisabledUntilTheAnswer()
        GM.Send("onoffstatus,off,true")
        ' The button must be enabled first, since PerformClick does nothing on a disabled button.
        Assert.True(GM.WaitFor(Function() Form.btn_GoStop.Enabled))
        GM.UI(Sub() Form.btn_GoStop.PerformClick())
        Assert.Equal("SetOnOffStatus,on", GM.Receive())
        ' The new state shows at once, but the button stays disabled until an onoffstatus answer
        ' arrives.
        Assert.Equal("On|False", GM.UI(Function() Form.btn_GoStop.Text + "|" + Form.btn_GoStop.Enabled.ToString()))
        GM.Send("onoffstatus,on,true")
        Assert.True(GM.WaitFor(Function() Form.btn_GoStop.Enabled))
        GM.UI(Sub() Form.btn_GoStop.PerformClick())
        Assert.Equal("SetOnOffStatus,off", GM.Receive())
    End Sub

    <Fact>
    Public Sub MovedSlider_SendsOneProfileWithAllValues()
        SendDOFsUsed("true,true,true,true,true,true,true,true,true")
        ' Roll must be marked used, or it would stay at zero as the unused extra does above.
        SendProfile("moving", "90,1,2,3,4,5,6,7,8,9")
        GM.Drain()
        GM.UI(Sub() Form.sb_Roll.Value = 11)
        ' One lower-case setprofile carrying the game, the profile name and all ten values, with
        ' only roll changed.
        Assert.Equal("setprofile,moving,p,90,11,2,3,4,5,6,7,8,9", GM.Receive())
        Assert.Null(GM.Receive())
    End Sub

    <Fact>
    Public Sub ResetButtons_SetTheirAxisToItsDefault_AndSendIt()
        SendDOFsUsed("true,true,true,true,true,true,true,true,true")
        ' All axes start at 7 or 50, so each reset shows as a change.
        SendProfile("resetting", "50,7,7,7,7,7,7,7,7,7")
        GM.Drain()
        ' Same order as Sliders, so buttons(i) resets Values()(i).
        Dim buttons = {Form.btn_MainReset, Form.btn_RollReset, Form.btn_PitchReset, Form.btn_HeaveReset, Form.btn_YawReset, Form.btn_SwayReset, Form.btn_SurgeReset, Form.btn_Extra1Reset, Form.btn_Extra2Reset, Form.btn_Extra3Reset}
        Dim expected = {50, 7, 7, 7, 7, 7, 7, 7, 7, 7}
        For i = 0 To 9
            GM.UI(AddressOf buttons(i).PerformClick)
            ' Earlier resets are kept, so after the third click the expected values are
            ' 100,0,0,7,7,7,7,7,7,7.
            expected(i) = If(i = 0, 100, 0)
            Assert.Equal(expected, Values())
            ' Each reset sends the whole profile, not just its own axis.
            Assert.Equal("setprofile,resetting,p," + String.Join(",", expected), GM.Receive())
        Next
    End Sub

    <Fact>
    Public Sub DraggingTheSkin_MovesTheWindow()
        GM.UI(Sub()
                  Dim start = Form.Location
                  ' The real cursor is placed at the same point the events carry, 100,300 inside
                  ' the skin.
                  Cursor.Position = New Point(start.X + 100, start.Y + 300)
                  GameManagerPeer.Raise(Form.pic_GUI, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 100, 300, 0))
                  GameManagerPeer.Raise(Form.pic_GUI, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 300, 0))
                  Cursor.Position = New Point(start.X + 130, start.Y + 320)
                  GameManagerPeer.Raise(Form.pic_GUI, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 130, 320, 0))
                  GameManagerPeer.Raise(Form.pic_GUI, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 130, 320, 0))
                  ' A drag of 30,20 between press and release moves the window by the same 30,20.
                  Assert.Equal(New Point(start.X + 30, start.Y + 20), Form.Location)
              End Sub)
    End Sub
End Class
