<Collection("Program")>
Public Class IPSettingsTests
    Implements IDisposable
    Private ReadOnly GM As GameManagerPeer
    Private ReadOnly SavedFile As String
    Private ReadOnly SavedFolder As String

    Public Sub New(peer As GameManagerPeer)
        GM = peer
        ' Drops messages left by an earlier test, so each Receive here sees only what this test
        ' caused.
        GM.Drain()
        ' The dialog is never shown; it is created only so that the path kept in its private field
        ' can be read, and Using disposes it.
        Using dialog As New frmIPSettings()
            SavedFile = GameManagerPeer.PathIn(dialog, "Saved_IP_Address_File")
        End Using
        ' Keeps everything before the last backslash, so "a\b\c.txt" gives "a\b"; a path with no
        ' backslash would make LastIndexOf give -1 and Substring throw.
        SavedFolder = SavedFile.Substring(0, SavedFile.LastIndexOf("\"))
    End Sub

    ' Leaves the program as it started, whatever a test did: no dialog, no saved address, 127.0.0.1.
    Public Sub Dispose() Implements IDisposable.Dispose
        GM.UI(Sub()
                  ' ToList copies the open forms first, since closing a form while enumerating
                  ' Application.OpenForms would change the collection under the loop.
                  Application.OpenForms.OfType(Of frmIPSettings)().ToList().ForEach(Sub(dialog) dialog.Close())
                  ' Later tests then receive on the fixture's own socket at 127.0.0.1.
                  GM.Form.SetGameManagersIP = "127.0.0.1"
              End Sub)
        ' The Exists check is needed because a test may already have removed the folder, as the
        ' save test does.
        If IO.Directory.Exists(SavedFolder) Then IO.Directory.Delete(SavedFolder, True)
    End Sub

    ' Opens the dialog as the IP button does.
    Private Function OpenDialog() As frmIPSettings
        ' Reading the default instance in the same Invoke as the click gives the dialog that this
        ' click brought up.
        Return GM.UI(Function()
                         GM.Form.btn_IpSettings.PerformClick()
                         Return Global.RemoteProfilingApp.My.MyProject.Forms.frmIPSettings
                     End Function)
    End Function

    Private Sub SaveAddress(dialog As frmIPSettings, lastField As String)
        GM.UI(Sub()
                  ' Only the last field changes; the others keep the 127.0.0 the dialog shows, so
                  ' "2" saves 127.0.0.2.
                  dialog.txt_IP_4.Text = lastField
                  dialog.btn_SaveIP.PerformClick()
              End Sub)
    End Sub

    ' True when the field's KeyPress handler keeps the key out.
    Private Shared Function Blocked(box As TextBox, key As Char) As Boolean
        Dim args As New KeyPressEventArgs(key)
        ' Raising OnKeyPress runs the box's KeyPress handlers with these args, and a handler keeps
        ' a key out by setting Handled.
        GameManagerPeer.Raise(box, "OnKeyPress", args)
        Return args.Handled
    End Function

    <Fact>
    Public Sub Save_WritesTheAddressAndReconnects_AndSavingTheDefaultDeletesIt()
        Using other = GameManagerPeer.Listen("127.0.0.2")
            Dim dialog = OpenDialog()
            SaveAddress(dialog, "2")
            ' Saving makes the program send the same two start requests again, now to the new
            ' address.
            Assert.Equal({"GetOnOffStatus", "GetCurrentProfile"}, {GM.Receive(other), GM.Receive(other)})
            Assert.Equal("127.0.0.2", IO.File.ReadAllText(SavedFile).Trim())
            Assert.True(GM.UI(Function() dialog.IsDisposed AndAlso GM.Form.Enabled))
        End Using
        IO.Directory.Delete(SavedFolder, True)
        SaveAddress(OpenDialog(), "1")
        Assert.Equal({"GetOnOffStatus", "GetCurrentProfile"}, {GM.Receive(), GM.Receive()})
        Assert.False(IO.File.Exists(SavedFile))
    End Sub

    <Fact>
    Public Sub SavedAddress_IsUsedAtStart_AndShownInTheDialog()
        IO.Directory.CreateDirectory(SavedFolder)
        ' Written with a trailing newline, which the program's own file is expected to tolerate
        ' (it is trimmed at 250).
        IO.File.WriteAllText(SavedFile, "127.0.0.3" + Environment.NewLine)
        Using other = GameManagerPeer.Listen("127.0.0.3")
            ' frmMain_Load reads the saved address this way before it connects.
            GM.UI(Sub() Global.RemoteProfilingApp.My.MyProject.Forms.frmIPSettings.LoadManagersIP())
            GM.UI(Sub() GM.Form.btn_Next_Profile.PerformClick())
            Assert.Equal("GetNextProfile", GM.Receive(other))
            Dim dialog = OpenDialog()
            Assert.Equal("127.0.0.3", GM.UI(Function() String.Join(".", dialog.txt_IP_1.Text, dialog.txt_IP_2.Text, dialog.txt_IP_3.Text, dialog.txt_IP_4.Text)))
        End Using
    End Sub

    <Fact>
    Public Sub Fields_TakeOnlyDigitsUpTo255_SaveNeedsEveryField_AndXCloses()
        Dim dialog = OpenDialog()
        GM.UI(Sub()
                  ' Digits and Backspace (ChrW(8)) pass, while letters and spaces are blocked;
                  ' Assert.Equal enumerates the lazy Select here, inside the UI call.
                  Assert.Equal({False, True, True, False}, {"7"c, "a"c, " "c, ChrW(8)}.Select(Function(key) Blocked(dialog.txt_IP_1, key)))
                  dialog.txt_IP_2.Text = "256"
                  ' Given 256, the box is expected to keep only 25, so a value past 255 never
                  ' stands.
                  Assert.Equal("25", dialog.txt_IP_2.Text)
                  dialog.txt_IP_3.Text = ""
                  ' An empty field disables Save, and a 0 in it enables Save again.
                  Assert.False(dialog.btn_SaveIP.Enabled)
                  dialog.txt_IP_3.Text = "0"
                  Assert.True(dialog.btn_SaveIP.Enabled)
                  ' While the dialog is open, the main window stays disabled.
                  Assert.False(GM.Form.Enabled)
                  dialog.btn_Close.PerformClick()
                  Assert.True(dialog.IsDisposed AndAlso GM.Form.Enabled)
              End Sub)
    End Sub
End Class
