Imports System.IO
Imports System
Imports System.Net
Public Class frmIPSettings
    ''' <summary>
    ''' Only the part before the last backslash is used as the folder that btn_SaveIP_Click creates
    ''' before touching the file.
    ''' </summary>
    Dim Saved_IP_Address_File As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PrileMex_RemoteProfiler\" & "GameManager_SavedIp.cfg"
    Private Sub frmIPSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.Enabled = True
    End Sub
    ''' <summary>
    ''' Only the success flag of TryParse is kept; the parsed address is discarded.
    ''' </summary>
    Private Function IsAddressValid(addrString As String) As Boolean
        Dim address As IPAddress = Nothing
        Return IPAddress.TryParse(addrString, address)
    End Function
    Private Sub btn_SaveIP_Click(sender As System.Object, e As System.EventArgs) Handles btn_SaveIP.Click
        Dim IP_Text As String = txt_IP_1.Text & "." & txt_IP_2.Text & "." & txt_IP_3.Text & "." & txt_IP_4.Text
        Dim IPcheck As Boolean = IsAddressValid(IP_Text)
        ' The folder must exist before the branches below delete or write the file, because
        ' File.Delete throws when the directory is missing but not when only the file is.
        System.IO.Directory.CreateDirectory(Saved_IP_Address_File.Substring(0, Saved_IP_Address_File.LastIndexOf("\")))
        ' Loopback is the value that needs no saved file, so the file is removed instead of
        ' written, and the next LoadManagersIP leaves frmMain untouched.
        If txt_IP_1.Text = "127" And txt_IP_2.Text = "0" And txt_IP_3.Text = "0" And txt_IP_4.Text = "1" Then
            System.IO.File.Delete(Saved_IP_Address_File)
            frmMain.SetGameManagersIP = "127.0.0.1"
        Else
            ' An address that fails TryParse is neither saved nor sent to frmMain, but the
            ' reconnect and close below still run.
            If IPcheck = True Then
                If System.IO.File.Exists(Saved_IP_Address_File) Then
                    System.IO.File.Delete(Saved_IP_Address_File)
                End If
                ' Opened with append set to False, so the file ends up holding exactly one line,
                ' the address.
                Dim writer As New StreamWriter(Saved_IP_Address_File, False)
                writer.WriteLine(IP_Text)
                writer.Close()
                frmMain.SetGameManagersIP = IP_Text
            End If
        End If
        ' Runs on every path, so frmMain reconnects even when the address was rejected.
        frmMain.Reconect()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Public so it can be called outside the form's own Load; text boxes are only filled while the
    ''' form is visible, and frmMain is updated either way.
    ''' </summary>
    Public Sub LoadManagersIP()
        If System.IO.File.Exists(Saved_IP_Address_File) Then
            Dim reader As New StreamReader(Saved_IP_Address_File)
            Dim saved_Ip As String = reader.ReadLine
            Dim IptoUse() As String = Split(saved_Ip, ".")
            reader.Close()
            Dim IPcheck As Boolean = IsAddressValid(IptoUse(0) & "." & IptoUse(1) & "." & IptoUse(2) & "." & IptoUse(3))
            If IPcheck = True Then
                If Me.Visible = True Then
                    txt_IP_1.Text = IptoUse(0)
                    txt_IP_2.Text = IptoUse(1)
                    txt_IP_3.Text = IptoUse(2)
                    txt_IP_4.Text = IptoUse(3)
                End If
                frmMain.SetGameManagersIP = saved_Ip
            Else
                ' Removing content that does not parse stops it from being read again on the next
                ' load.
                System.IO.File.Delete(Saved_IP_Address_File)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Digits and control characters such as Backspace (code 8) reach the box; a space and any
    ''' printable non-digit, including ".", are swallowed by setting Handled.
    ''' </summary>
    Private Sub txt_IP_1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_IP_1.KeyPress
        Select Case e.KeyChar
            Case "0" To "9"
            Case " "
                e.Handled = True
            Case Else
                If AscW(e.KeyChar) > 32 Then
                    e.Handled = True
                End If
        End Select
    End Sub
    Private Sub txt_IP_2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_IP_2.KeyPress
        Select Case e.KeyChar
            Case "0" To "9"
            Case " "
                e.Handled = True
            Case Else
                If AscW(e.KeyChar) > 32 Then
                    e.Handled = True
                End If
        End Select
    End Sub
    Private Sub txt_IP_3_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_IP_3.KeyPress
        Select Case e.KeyChar
            Case "0" To "9"
            Case " "
                e.Handled = True
            Case Else
                If AscW(e.KeyChar) > 32 Then
                    e.Handled = True
                End If
        End Select
    End Sub
    Private Sub txt_IP_4_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_IP_4.KeyPress
        Select Case e.KeyChar
            Case "0" To "9"
            Case " "
                e.Handled = True
            Case Else
                If AscW(e.KeyChar) > 32 Then
                    e.Handled = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' An empty or non-numeric box makes CInt throw, and the catch clears it. A value over 255
    ''' loses its last character, so typing 256 leaves 25, and the caret is moved back to the end.
    ''' Changing Text fires this handler again, and that pass sees a value that is in range.
    ''' </summary>
    Private Sub txt_IP_1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_IP_1.TextChanged
        Try
            If CInt(txt_IP_1.Text) > 255 Then
                txt_IP_1.Text = Mid(txt_IP_1.Text, 1, txt_IP_1.Text.Length - 1)
                txt_IP_1.SelectionStart = txt_IP_1.Text.Length
            End If
        Catch ex As Exception
            txt_IP_1.Text = ""
        End Try
        ' Re-evaluated on every edit so the save button tracks whether all four octets are
        ' present.
        If txt_IP_1.Text <> "" And txt_IP_2.Text <> "" And txt_IP_3.Text <> "" And txt_IP_4.Text <> "" Then
            btn_SaveIP.Enabled = True
        Else
            btn_SaveIP.Enabled = False
        End If
    End Sub
    Private Sub txt_IP_2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_IP_2.TextChanged
        Try
            If CInt(txt_IP_2.Text) > 255 Then
                txt_IP_2.Text = Mid(txt_IP_2.Text, 1, txt_IP_2.Text.Length - 1)
                txt_IP_2.SelectionStart = txt_IP_2.Text.Length
            End If
        Catch ex As Exception
            txt_IP_2.Text = ""
        End Try
        If txt_IP_1.Text <> "" And txt_IP_2.Text <> "" And txt_IP_3.Text <> "" And txt_IP_4.Text <> "" Then
            btn_SaveIP.Enabled = True
        Else
            btn_SaveIP.Enabled = False
        End If
    End Sub
    Private Sub txt_IP_3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_IP_3.TextChanged
        Try
            If CInt(txt_IP_3.Text) > 255 Then
                txt_IP_3.Text = Mid(txt_IP_3.Text, 1, txt_IP_3.Text.Length - 1)
                txt_IP_3.SelectionStart = txt_IP_3.Text.Length
            End If
        Catch ex As Exception
            txt_IP_3.Text = ""
        End Try
        If txt_IP_1.Text <> "" And txt_IP_2.Text <> "" And txt_IP_3.Text <> "" And txt_IP_4.Text <> "" Then
            btn_SaveIP.Enabled = True
        Else
            btn_SaveIP.Enabled = False
        End If
    End Sub
    Private Sub txt_IP_4_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_IP_4.TextChanged
        Try
            If CInt(txt_IP_4.Text) > 255 Then
                txt_IP_4.Text = Mid(txt_IP_4.Text, 1, txt_IP_4.Text.Length - 1)
                txt_IP_4.SelectionStart = txt_IP_4.Text.Length
            End If
        Catch ex As Exception
            txt_IP_4.Text = ""
        End Try
        If txt_IP_1.Text <> "" And txt_IP_2.Text <> "" And txt_IP_3.Text <> "" And txt_IP_4.Text <> "" Then
            btn_SaveIP.Enabled = True
        Else
            btn_SaveIP.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Drag state shared by the three mouse handlers: the flag is set by MouseDown and cleared by
    ''' MouseUp.
    ''' </summary>
    Dim frm_drag As Boolean
    Dim frm_mousex As Integer
    Dim frm_mousey As Integer
    Dim frm_point As Point
    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
    Private Sub frmIPSettings_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        'Allows to click on the form and drag it around.
        frm_drag = True
        ' Stores the cursor's distance below the form's top edge so MouseMove can keep that
        ' distance while dragging.
        frm_mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub frmIPSettings_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If frm_drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - frm_mousey
            ' The horizontal offset comes from frm_point, which holds the cursor's client position
            ' sampled before the drag began.
            Me.Left = Windows.Forms.Cursor.Position.X - frm_mousex - frm_point.X
        Else
            ' While not dragging, the cursor's client position is sampled on each move so the grab
            ' point is known when a drag starts.
            frm_point = Me.PointToClient(Control.MousePosition)
        End If
    End Sub
    Private Sub frmIPSettings_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        frm_drag = False
    End Sub
    Private Sub frmIPSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Restores any saved address as soon as the form loads.
        LoadManagersIP()
    End Sub
End Class
