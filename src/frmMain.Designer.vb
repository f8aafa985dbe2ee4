<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txt_Surge = New System.Windows.Forms.TextBox()
        Me.txt_Sway = New System.Windows.Forms.TextBox()
        Me.sb_Roll = New System.Windows.Forms.HScrollBar()
        Me.txt_Yaw = New System.Windows.Forms.TextBox()
        Me.btn_SwayReset = New System.Windows.Forms.Button()
        Me.txt_Heave = New System.Windows.Forms.TextBox()
        Me.sb_Pitch = New System.Windows.Forms.HScrollBar()
        Me.txt_Pitch = New System.Windows.Forms.TextBox()
        Me.btn_YawReset = New System.Windows.Forms.Button()
        Me.txt_Roll = New System.Windows.Forms.TextBox()
        Me.btn_HeaveReset = New System.Windows.Forms.Button()
        Me.btn_Next_Profile = New System.Windows.Forms.Button()
        Me.sb_Heave = New System.Windows.Forms.HScrollBar()
        Me.sb_Surge = New System.Windows.Forms.HScrollBar()
        Me.btn_PitchReset = New System.Windows.Forms.Button()
        Me.btn_RollReset = New System.Windows.Forms.Button()
        Me.btn_Last_Profile = New System.Windows.Forms.Button()
        Me.sb_Yaw = New System.Windows.Forms.HScrollBar()
        Me.sb_Sway = New System.Windows.Forms.HScrollBar()
        Me.btn_SurgeReset = New System.Windows.Forms.Button()
        Me.btn_MainReset = New System.Windows.Forms.Button()
        Me.sb_Main = New System.Windows.Forms.HScrollBar()
        Me.btn_Extra1Reset = New System.Windows.Forms.Button()
        Me.sb_Extra1 = New System.Windows.Forms.HScrollBar()
        Me.txt_Extra3 = New System.Windows.Forms.TextBox()
        Me.txt_Extra1 = New System.Windows.Forms.TextBox()
        Me.txt_Extra2 = New System.Windows.Forms.TextBox()
        Me.btn_Extra3Reset = New System.Windows.Forms.Button()
        Me.sb_Extra3 = New System.Windows.Forms.HScrollBar()
        Me.btn_Extra2Reset = New System.Windows.Forms.Button()
        Me.sb_Extra2 = New System.Windows.Forms.HScrollBar()
        Me.btn__Surge = New System.Windows.Forms.Button()
        Me.btn__Sway = New System.Windows.Forms.Button()
        Me.btn__Roll = New System.Windows.Forms.Button()
        Me.btn__Yaw = New System.Windows.Forms.Button()
        Me.btn__Extra1 = New System.Windows.Forms.Button()
        Me.btn__Heave = New System.Windows.Forms.Button()
        Me.btn__Extra2 = New System.Windows.Forms.Button()
        Me.btn__Pitch = New System.Windows.Forms.Button()
        Me.btn__Extra3 = New System.Windows.Forms.Button()
        Me.lbl_ProfileName = New System.Windows.Forms.Label()
        Me.lbl_Extra2 = New System.Windows.Forms.Label()
        Me.lbl_Extra1 = New System.Windows.Forms.Label()
        Me.lbl_Extra3 = New System.Windows.Forms.Label()
        Me.lbl_GameName = New System.Windows.Forms.Label()
        Me.txt_Main = New System.Windows.Forms.TextBox()
        Me.tmr_SendData = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Surge = New System.Windows.Forms.Label()
        Me.lbl_Yaw = New System.Windows.Forms.Label()
        Me.lbl_Sway = New System.Windows.Forms.Label()
        Me.lbl_Heave = New System.Windows.Forms.Label()
        Me.lbl_Roll = New System.Windows.Forms.Label()
        Me.lbl_Pitch = New System.Windows.Forms.Label()
        Me.lbl_Main = New System.Windows.Forms.Label()
        Me.btn_IpSettings = New System.Windows.Forms.Button()
        Me.pic_Banner = New System.Windows.Forms.PictureBox()
        Me.pic_GUI = New System.Windows.Forms.PictureBox()
        Me.btn_GoStop = New System.Windows.Forms.Button()
        Me.btn_Focus = New System.Windows.Forms.Button()
        Me.tmr_Show = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pic_Banner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_GUI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Surge
        '
        Me.txt_Surge.Enabled = False
        Me.txt_Surge.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Surge.Location = New System.Drawing.Point(130, 416)
        Me.txt_Surge.Name = "txt_Surge"
        Me.txt_Surge.ReadOnly = True
        Me.txt_Surge.Size = New System.Drawing.Size(40, 26)
        Me.txt_Surge.TabIndex = 154
        Me.txt_Surge.Text = "0"
        Me.txt_Surge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Sway
        '
        Me.txt_Sway.Enabled = False
        Me.txt_Sway.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Sway.Location = New System.Drawing.Point(130, 385)
        Me.txt_Sway.Name = "txt_Sway"
        Me.txt_Sway.ReadOnly = True
        Me.txt_Sway.Size = New System.Drawing.Size(40, 26)
        Me.txt_Sway.TabIndex = 153
        Me.txt_Sway.Text = "0"
        Me.txt_Sway.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sb_Roll
        '
        Me.sb_Roll.LargeChange = 1
        Me.sb_Roll.Location = New System.Drawing.Point(173, 261)
        Me.sb_Roll.Maximum = 50
        Me.sb_Roll.Minimum = -50
        Me.sb_Roll.Name = "sb_Roll"
        Me.sb_Roll.Size = New System.Drawing.Size(223, 25)
        Me.sb_Roll.TabIndex = 137
        Me.sb_Roll.TabStop = True
        '
        'txt_Yaw
        '
        Me.txt_Yaw.Enabled = False
        Me.txt_Yaw.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Yaw.Location = New System.Drawing.Point(130, 354)
        Me.txt_Yaw.Name = "txt_Yaw"
        Me.txt_Yaw.ReadOnly = True
        Me.txt_Yaw.Size = New System.Drawing.Size(40, 26)
        Me.txt_Yaw.TabIndex = 152
        Me.txt_Yaw.Text = "0"
        Me.txt_Yaw.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_SwayReset
        '
        Me.btn_SwayReset.BackgroundImage = CType(resources.GetObject("btn_SwayReset.BackgroundImage"), System.Drawing.Image)
        Me.btn_SwayReset.Location = New System.Drawing.Point(400, 386)
        Me.btn_SwayReset.Name = "btn_SwayReset"
        Me.btn_SwayReset.Size = New System.Drawing.Size(25, 25)
        Me.btn_SwayReset.TabIndex = 146
        Me.btn_SwayReset.UseVisualStyleBackColor = True
        '
        'txt_Heave
        '
        Me.txt_Heave.Enabled = False
        Me.txt_Heave.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Heave.Location = New System.Drawing.Point(130, 323)
        Me.txt_Heave.Name = "txt_Heave"
        Me.txt_Heave.ReadOnly = True
        Me.txt_Heave.Size = New System.Drawing.Size(40, 26)
        Me.txt_Heave.TabIndex = 151
        Me.txt_Heave.Text = "0"
        Me.txt_Heave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'sb_Pitch
        '
        Me.sb_Pitch.LargeChange = 1
        Me.sb_Pitch.Location = New System.Drawing.Point(173, 292)
        Me.sb_Pitch.Maximum = 50
        Me.sb_Pitch.Minimum = -50
        Me.sb_Pitch.Name = "sb_Pitch"
        Me.sb_Pitch.Size = New System.Drawing.Size(223, 25)
        Me.sb_Pitch.TabIndex = 139
        Me.sb_Pitch.TabStop = True
        '
        'txt_Pitch
        '
        Me.txt_Pitch.Enabled = False
        Me.txt_Pitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Pitch.Location = New System.Drawing.Point(130, 292)
        Me.txt_Pitch.Name = "txt_Pitch"
        Me.txt_Pitch.ReadOnly = True
        Me.txt_Pitch.Size = New System.Drawing.Size(40, 26)
        Me.txt_Pitch.TabIndex = 150
        Me.txt_Pitch.Text = "0"
        Me.txt_Pitch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_YawReset
        '
        Me.btn_YawReset.BackgroundImage = CType(resources.GetObject("btn_YawReset.BackgroundImage"), System.Drawing.Image)
        Me.btn_YawReset.Location = New System.Drawing.Point(400, 355)
        Me.btn_YawReset.Name = "btn_YawReset"
        Me.btn_YawReset.Size = New System.Drawing.Size(25, 25)
        Me.btn_YawReset.TabIndex = 144
        Me.btn_YawReset.UseVisualStyleBackColor = True
        '
        'txt_Roll
        '
        Me.txt_Roll.Enabled = False
        Me.txt_Roll.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Roll.Location = New System.Drawing.Point(130, 261)
        Me.txt_Roll.Name = "txt_Roll"
        Me.txt_Roll.ReadOnly = True
        Me.txt_Roll.Size = New System.Drawing.Size(40, 26)
        Me.txt_Roll.TabIndex = 149
        Me.txt_Roll.Text = "0"
        Me.txt_Roll.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_HeaveReset
        '
        Me.btn_HeaveReset.BackgroundImage = CType(resources.GetObject("btn_HeaveReset.BackgroundImage"), System.Drawing.Image)
        Me.btn_HeaveReset.Location = New System.Drawing.Point(400, 324)
        Me.btn_HeaveReset.Name = "btn_HeaveReset"
        Me.btn_HeaveReset.Size = New System.Drawing.Size(25, 25)
        Me.btn_HeaveReset.TabIndex = 142
        Me.btn_HeaveReset.UseVisualStyleBackColor = True
        '
        'btn_Next_Profile
        '
        Me.btn_Next_Profile.BackColor = System.Drawing.Color.Silver
        Me.btn_Next_Profile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Next_Profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btn_Next_Profile.Location = New System.Drawing.Point(402, 19)
        Me.btn_Next_Profile.Name = "btn_Next_Profile"
        Me.btn_Next_Profile.Size = New System.Drawing.Size(41, 23)
        Me.btn_Next_Profile.TabIndex = 136
        Me.btn_Next_Profile.Text = "Next"
        Me.btn_Next_Profile.UseVisualStyleBackColor = False
        '
        'sb_Heave
        '
        Me.sb_Heave.LargeChange = 1
        Me.sb_Heave.Location = New System.Drawing.Point(173, 323)
        Me.sb_Heave.Maximum = 50
        Me.sb_Heave.Minimum = -50
        Me.sb_Heave.Name = "sb_Heave"
        Me.sb_Heave.Size = New System.Drawing.Size(223, 25)
        Me.sb_Heave.TabIndex = 141
        Me.sb_Heave.TabStop = True
        '
        'sb_Surge
        '
        Me.sb_Surge.LargeChange = 1
        Me.sb_Surge.Location = New System.Drawing.Point(173, 416)
        Me.sb_Surge.Maximum = 50
        Me.sb_Surge.Minimum = -50
        Me.sb_Surge.Name = "sb_Surge"
        Me.sb_Surge.Size = New System.Drawing.Size(223, 25)
        Me.sb_Surge.TabIndex = 147
        Me.sb_Surge.TabStop = True
        '
        'btn_PitchReset
        '
        Me.btn_PitchReset.BackgroundImage = CType(resources.GetObject("btn_PitchReset.BackgroundImage"), System.Drawing.Image)
        Me.btn_PitchReset.Location = New System.Drawing.Point(400, 293)
        Me.btn_PitchReset.Name = "btn_PitchReset"
        Me.btn_PitchReset.Size = New System.Drawing.Size(25, 25)
        Me.btn_PitchReset.TabIndex = 140
        Me.btn_PitchReset.UseVisualStyleBackColor = True
        '
        'btn_RollReset
        '
        Me.btn_RollReset.BackgroundImage = CType(resources.GetObject("btn_RollReset.BackgroundImage"), System.Drawing.Image)
        Me.btn_RollReset.Location = New System.Drawing.Point(400, 262)
        Me.btn_RollReset.Name = "btn_RollReset"
        Me.btn_RollReset.Size = New System.Drawing.Size(25, 25)
        Me.btn_RollReset.TabIndex = 138
        Me.btn_RollReset.UseVisualStyleBackColor = True
        '
        'btn_Last_Profile
        '
        Me.btn_Last_Profile.BackColor = System.Drawing.Color.Silver
        Me.btn_Last_Profile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Last_Profile.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btn_Last_Profile.Location = New System.Drawing.Point(359, 19)
        Me.btn_Last_Profile.Name = "btn_Last_Profile"
        Me.btn_Last_Profile.Size = New System.Drawing.Size(41, 23)
        Me.btn_Last_Profile.TabIndex = 134
        Me.btn_Last_Profile.Text = "Last"
        Me.btn_Last_Profile.UseVisualStyleBackColor = False
        '
        'sb_Yaw
        '
        Me.sb_Yaw.LargeChange = 1
        Me.sb_Yaw.Location = New System.Drawing.Point(173, 354)
        Me.sb_Yaw.Maximum = 50
        Me.sb_Yaw.Minimum = -50
        Me.sb_Yaw.Name = "sb_Yaw"
        Me.sb_Yaw.Size = New System.Drawing.Size(223, 25)
        Me.sb_Yaw.TabIndex = 143
        Me.sb_Yaw.TabStop = True
        '
        'sb_Sway
        '
        Me.sb_Sway.LargeChange = 1
        Me.sb_Sway.Location = New System.Drawing.Point(173, 385)
        Me.sb_Sway.Maximum = 50
        Me.sb_Sway.Minimum = -50
        Me.sb_Sway.Name = "sb_Sway"
        Me.sb_Sway.Size = New System.Drawing.Size(223, 25)
        Me.sb_Sway.TabIndex = 145
        Me.sb_Sway.TabStop = True
        '
        'btn_SurgeReset
        '
        Me.btn_SurgeReset.BackgroundImage = CType(resources.GetObject("btn_SurgeReset.BackgroundImage"), System.Drawing.Image)
        Me.btn_SurgeReset.Location = New System.Drawing.Point(400, 417)
        Me.btn_SurgeReset.Name = "btn_SurgeReset"
        Me.btn_SurgeReset.Size = New System.Drawing.Size(25, 25)
        Me.btn_SurgeReset.TabIndex = 148
        Me.btn_SurgeReset.UseVisualStyleBackColor = True
        '
        'btn_MainReset
        '
        Me.btn_MainReset.BackgroundImage = CType(resources.GetObject("btn_MainReset.BackgroundImage"), System.Drawing.Image)
        Me.btn_MainReset.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_MainReset.FlatAppearance.BorderSize = 2
        Me.btn_MainReset.Location = New System.Drawing.Point(400, 231)
        Me.btn_MainReset.Name = "btn_MainReset"
        Me.btn_MainReset.Size = New System.Drawing.Size(25, 25)
        Me.btn_MainReset.TabIndex = 158
        Me.btn_MainReset.TabStop = False
        Me.btn_MainReset.UseVisualStyleBackColor = True
        '
        'sb_Main
        '
        Me.sb_Main.LargeChange = 1
        Me.sb_Main.Location = New System.Drawing.Point(173, 230)
        Me.sb_Main.Name = "sb_Main"
        Me.sb_Main.Size = New System.Drawing.Size(223, 25)
        Me.sb_Main.TabIndex = 157
        Me.sb_Main.Value = 100
        '
        'btn_Extra1Reset
        '
        Me.btn_Extra1Reset.BackgroundImage = CType(resources.GetObject("btn_Extra1Reset.BackgroundImage"), System.Drawing.Image)
        Me.btn_Extra1Reset.Location = New System.Drawing.Point(400, 448)
        Me.btn_Extra1Reset.Name = "btn_Extra1Reset"
        Me.btn_Extra1Reset.Size = New System.Drawing.Size(25, 25)
        Me.btn_Extra1Reset.TabIndex = 171
        Me.btn_Extra1Reset.UseVisualStyleBackColor = True
        '
        'sb_Extra1
        '
        Me.sb_Extra1.LargeChange = 1
        Me.sb_Extra1.Location = New System.Drawing.Point(173, 447)
        Me.sb_Extra1.Maximum = 50
        Me.sb_Extra1.Minimum = -50
        Me.sb_Extra1.Name = "sb_Extra1"
        Me.sb_Extra1.Size = New System.Drawing.Size(223, 25)
        Me.sb_Extra1.TabIndex = 170
        Me.sb_Extra1.TabStop = True
        '
        'txt_Extra3
        '
        Me.txt_Extra3.Enabled = False
        Me.txt_Extra3.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Extra3.Location = New System.Drawing.Point(130, 509)
        Me.txt_Extra3.Name = "txt_Extra3"
        Me.txt_Extra3.ReadOnly = True
        Me.txt_Extra3.Size = New System.Drawing.Size(40, 26)
        Me.txt_Extra3.TabIndex = 178
        Me.txt_Extra3.Text = "0"
        Me.txt_Extra3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Extra1
        '
        Me.txt_Extra1.Enabled = False
        Me.txt_Extra1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Extra1.Location = New System.Drawing.Point(130, 447)
        Me.txt_Extra1.Name = "txt_Extra1"
        Me.txt_Extra1.ReadOnly = True
        Me.txt_Extra1.Size = New System.Drawing.Size(40, 26)
        Me.txt_Extra1.TabIndex = 172
        Me.txt_Extra1.Text = "0"
        Me.txt_Extra1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Extra2
        '
        Me.txt_Extra2.Enabled = False
        Me.txt_Extra2.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Extra2.Location = New System.Drawing.Point(130, 478)
        Me.txt_Extra2.Name = "txt_Extra2"
        Me.txt_Extra2.ReadOnly = True
        Me.txt_Extra2.Size = New System.Drawing.Size(40, 26)
        Me.txt_Extra2.TabIndex = 177
        Me.txt_Extra2.Text = "0"
        Me.txt_Extra2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_Extra3Reset
        '
        Me.btn_Extra3Reset.BackgroundImage = CType(resources.GetObject("btn_Extra3Reset.BackgroundImage"), System.Drawing.Image)
        Me.btn_Extra3Reset.Location = New System.Drawing.Point(400, 510)
        Me.btn_Extra3Reset.Name = "btn_Extra3Reset"
        Me.btn_Extra3Reset.Size = New System.Drawing.Size(25, 25)
        Me.btn_Extra3Reset.TabIndex = 176
        Me.btn_Extra3Reset.UseVisualStyleBackColor = True
        '
        'sb_Extra3
        '
        Me.sb_Extra3.LargeChange = 1
        Me.sb_Extra3.Location = New System.Drawing.Point(173, 509)
        Me.sb_Extra3.Maximum = 50
        Me.sb_Extra3.Minimum = -50
        Me.sb_Extra3.Name = "sb_Extra3"
        Me.sb_Extra3.Size = New System.Drawing.Size(223, 25)
        Me.sb_Extra3.TabIndex = 175
        Me.sb_Extra3.TabStop = True
        '
        'btn_Extra2Reset
        '
        Me.btn_Extra2Reset.BackgroundImage = CType(resources.GetObject("btn_Extra2Reset.BackgroundImage"), System.Drawing.Image)
        Me.btn_Extra2Reset.Location = New System.Drawing.Point(400, 479)
        Me.btn_Extra2Reset.Name = "btn_Extra2Reset"
        Me.btn_Extra2Reset.Size = New System.Drawing.Size(25, 25)
        Me.btn_Extra2Reset.TabIndex = 174
        Me.btn_Extra2Reset.UseVisualStyleBackColor = True
        '
        'sb_Extra2
        '
        Me.sb_Extra2.LargeChange = 1
        Me.sb_Extra2.Location = New System.Drawing.Point(173, 478)
        Me.sb_Extra2.Maximum = 50
        Me.sb_Extra2.Minimum = -50
        Me.sb_Extra2.Name = "sb_Extra2"
        Me.sb_Extra2.Size = New System.Drawing.Size(223, 25)
        Me.sb_Extra2.TabIndex = 173
        Me.sb_Extra2.TabStop = True
        '
        'btn__Surge
        '
        Me.btn__Surge.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Surge.Enabled = False
        Me.btn__Surge.FlatAppearance.BorderSize = 2
        Me.btn__Surge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Surge.Location = New System.Drawing.Point(431, 422)
        Me.btn__Surge.Name = "btn__Surge"
        Me.btn__Surge.Size = New System.Drawing.Size(14, 14)
        Me.btn__Surge.TabIndex = 165
        Me.btn__Surge.UseVisualStyleBackColor = False
        '
        'btn__Sway
        '
        Me.btn__Sway.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Sway.Enabled = False
        Me.btn__Sway.FlatAppearance.BorderSize = 2
        Me.btn__Sway.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Sway.Location = New System.Drawing.Point(431, 391)
        Me.btn__Sway.Name = "btn__Sway"
        Me.btn__Sway.Size = New System.Drawing.Size(14, 14)
        Me.btn__Sway.TabIndex = 164
        Me.btn__Sway.UseVisualStyleBackColor = False
        '
        'btn__Roll
        '
        Me.btn__Roll.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Roll.Enabled = False
        Me.btn__Roll.FlatAppearance.BorderSize = 2
        Me.btn__Roll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Roll.Location = New System.Drawing.Point(431, 267)
        Me.btn__Roll.Name = "btn__Roll"
        Me.btn__Roll.Size = New System.Drawing.Size(14, 14)
        Me.btn__Roll.TabIndex = 166
        Me.btn__Roll.UseVisualStyleBackColor = False
        '
        'btn__Yaw
        '
        Me.btn__Yaw.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Yaw.Enabled = False
        Me.btn__Yaw.FlatAppearance.BorderSize = 2
        Me.btn__Yaw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Yaw.Location = New System.Drawing.Point(431, 360)
        Me.btn__Yaw.Name = "btn__Yaw"
        Me.btn__Yaw.Size = New System.Drawing.Size(14, 14)
        Me.btn__Yaw.TabIndex = 163
        Me.btn__Yaw.UseVisualStyleBackColor = False
        '
        'btn__Extra1
        '
        Me.btn__Extra1.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Extra1.Enabled = False
        Me.btn__Extra1.FlatAppearance.BorderSize = 2
        Me.btn__Extra1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Extra1.Location = New System.Drawing.Point(431, 453)
        Me.btn__Extra1.Name = "btn__Extra1"
        Me.btn__Extra1.Size = New System.Drawing.Size(14, 14)
        Me.btn__Extra1.TabIndex = 167
        Me.btn__Extra1.UseVisualStyleBackColor = False
        '
        'btn__Heave
        '
        Me.btn__Heave.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Heave.Enabled = False
        Me.btn__Heave.FlatAppearance.BorderSize = 2
        Me.btn__Heave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Heave.Location = New System.Drawing.Point(431, 329)
        Me.btn__Heave.Name = "btn__Heave"
        Me.btn__Heave.Size = New System.Drawing.Size(14, 14)
        Me.btn__Heave.TabIndex = 162
        Me.btn__Heave.UseVisualStyleBackColor = False
        '
        'btn__Extra2
        '
        Me.btn__Extra2.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Extra2.Enabled = False
        Me.btn__Extra2.FlatAppearance.BorderSize = 2
        Me.btn__Extra2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Extra2.Location = New System.Drawing.Point(431, 484)
        Me.btn__Extra2.Name = "btn__Extra2"
        Me.btn__Extra2.Size = New System.Drawing.Size(14, 14)
        Me.btn__Extra2.TabIndex = 168
        Me.btn__Extra2.UseVisualStyleBackColor = False
        '
        'btn__Pitch
        '
        Me.btn__Pitch.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Pitch.Enabled = False
        Me.btn__Pitch.FlatAppearance.BorderSize = 2
        Me.btn__Pitch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Pitch.Location = New System.Drawing.Point(431, 298)
        Me.btn__Pitch.Name = "btn__Pitch"
        Me.btn__Pitch.Size = New System.Drawing.Size(14, 14)
        Me.btn__Pitch.TabIndex = 161
        Me.btn__Pitch.UseVisualStyleBackColor = False
        '
        'btn__Extra3
        '
        Me.btn__Extra3.BackColor = System.Drawing.SystemColors.Control
        Me.btn__Extra3.Enabled = False
        Me.btn__Extra3.FlatAppearance.BorderSize = 2
        Me.btn__Extra3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn__Extra3.Location = New System.Drawing.Point(431, 515)
        Me.btn__Extra3.Name = "btn__Extra3"
        Me.btn__Extra3.Size = New System.Drawing.Size(14, 14)
        Me.btn__Extra3.TabIndex = 169
        Me.btn__Extra3.UseVisualStyleBackColor = False
        '
        'lbl_ProfileName
        '
        Me.lbl_ProfileName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ProfileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_ProfileName.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_ProfileName.Location = New System.Drawing.Point(200, 48)
        Me.lbl_ProfileName.Name = "lbl_ProfileName"
        Me.lbl_ProfileName.Size = New System.Drawing.Size(243, 22)
        Me.lbl_ProfileName.TabIndex = 181
        Me.lbl_ProfileName.Text = "Testing"
        Me.lbl_ProfileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Extra2
        '
        Me.lbl_Extra2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Extra2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Extra2.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Extra2.Location = New System.Drawing.Point(61, 483)
        Me.lbl_Extra2.Name = "lbl_Extra2"
        Me.lbl_Extra2.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Extra2.TabIndex = 182
        Me.lbl_Extra2.Text = "Extra2"
        Me.lbl_Extra2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Extra1
        '
        Me.lbl_Extra1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Extra1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Extra1.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Extra1.Location = New System.Drawing.Point(61, 452)
        Me.lbl_Extra1.Name = "lbl_Extra1"
        Me.lbl_Extra1.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Extra1.TabIndex = 183
        Me.lbl_Extra1.Text = "Extra1"
        Me.lbl_Extra1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Extra3
        '
        Me.lbl_Extra3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Extra3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Extra3.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Extra3.Location = New System.Drawing.Point(61, 514)
        Me.lbl_Extra3.Name = "lbl_Extra3"
        Me.lbl_Extra3.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Extra3.TabIndex = 184
        Me.lbl_Extra3.Text = "Extra3"
        Me.lbl_Extra3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_GameName
        '
        Me.lbl_GameName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GameName.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_GameName.Location = New System.Drawing.Point(317, 54)
        Me.lbl_GameName.Name = "lbl_GameName"
        Me.lbl_GameName.Size = New System.Drawing.Size(128, 13)
        Me.lbl_GameName.TabIndex = 180
        Me.lbl_GameName.Text = "GameName"
        Me.lbl_GameName.Visible = False
        '
        'txt_Main
        '
        Me.txt_Main.Enabled = False
        Me.txt_Main.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.txt_Main.Location = New System.Drawing.Point(130, 230)
        Me.txt_Main.Name = "txt_Main"
        Me.txt_Main.ReadOnly = True
        Me.txt_Main.Size = New System.Drawing.Size(40, 26)
        Me.txt_Main.TabIndex = 190
        Me.txt_Main.Text = "100"
        Me.txt_Main.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tmr_SendData
        '
        Me.tmr_SendData.Interval = 25
        '
        'lbl_Surge
        '
        Me.lbl_Surge.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Surge.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Surge.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Surge.Location = New System.Drawing.Point(61, 421)
        Me.lbl_Surge.Name = "lbl_Surge"
        Me.lbl_Surge.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Surge.TabIndex = 193
        Me.lbl_Surge.Text = "Surge"
        Me.lbl_Surge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Yaw
        '
        Me.lbl_Yaw.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Yaw.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Yaw.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Yaw.Location = New System.Drawing.Point(61, 359)
        Me.lbl_Yaw.Name = "lbl_Yaw"
        Me.lbl_Yaw.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Yaw.TabIndex = 192
        Me.lbl_Yaw.Text = "Yaw"
        Me.lbl_Yaw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Sway
        '
        Me.lbl_Sway.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Sway.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Sway.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Sway.Location = New System.Drawing.Point(61, 390)
        Me.lbl_Sway.Name = "lbl_Sway"
        Me.lbl_Sway.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Sway.TabIndex = 191
        Me.lbl_Sway.Text = "Sway"
        Me.lbl_Sway.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Heave
        '
        Me.lbl_Heave.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Heave.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Heave.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Heave.Location = New System.Drawing.Point(61, 328)
        Me.lbl_Heave.Name = "lbl_Heave"
        Me.lbl_Heave.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Heave.TabIndex = 196
        Me.lbl_Heave.Text = "Heave"
        Me.lbl_Heave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Roll
        '
        Me.lbl_Roll.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Roll.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Roll.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Roll.Location = New System.Drawing.Point(61, 266)
        Me.lbl_Roll.Name = "lbl_Roll"
        Me.lbl_Roll.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Roll.TabIndex = 195
        Me.lbl_Roll.Text = "Roll"
        Me.lbl_Roll.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Pitch
        '
        Me.lbl_Pitch.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Pitch.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Pitch.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Pitch.Location = New System.Drawing.Point(61, 297)
        Me.lbl_Pitch.Name = "lbl_Pitch"
        Me.lbl_Pitch.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Pitch.TabIndex = 194
        Me.lbl_Pitch.Text = "Pitch"
        Me.lbl_Pitch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Main
        '
        Me.lbl_Main.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Main.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Main.ForeColor = System.Drawing.SystemColors.Control
        Me.lbl_Main.Location = New System.Drawing.Point(61, 235)
        Me.lbl_Main.Name = "lbl_Main"
        Me.lbl_Main.Size = New System.Drawing.Size(63, 17)
        Me.lbl_Main.TabIndex = 197
        Me.lbl_Main.Text = "Main"
        Me.lbl_Main.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_IpSettings
        '
        Me.btn_IpSettings.BackColor = System.Drawing.Color.Silver
        Me.btn_IpSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_IpSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btn_IpSettings.Location = New System.Drawing.Point(330, 19)
        Me.btn_IpSettings.Name = "btn_IpSettings"
        Me.btn_IpSettings.Size = New System.Drawing.Size(27, 23)
        Me.btn_IpSettings.TabIndex = 199
        Me.btn_IpSettings.Text = "IP"
        Me.btn_IpSettings.UseVisualStyleBackColor = False
        '
        'pic_Banner
        '
        Me.pic_Banner.BackColor = System.Drawing.Color.Transparent
        Me.pic_Banner.Location = New System.Drawing.Point(59, 84)
        Me.pic_Banner.Name = "pic_Banner"
        Me.pic_Banner.Size = New System.Drawing.Size(390, 128)
        Me.pic_Banner.TabIndex = 179
        Me.pic_Banner.TabStop = False
        '
        'pic_GUI
        '
        Me.pic_GUI.BackgroundImage = CType(resources.GetObject("pic_GUI.BackgroundImage"), System.Drawing.Image)
        Me.pic_GUI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pic_GUI.Location = New System.Drawing.Point(0, 0)
        Me.pic_GUI.Name = "pic_GUI"
        Me.pic_GUI.Size = New System.Drawing.Size(481, 550)
        Me.pic_GUI.TabIndex = 200
        Me.pic_GUI.TabStop = False
        '
        'btn_GoStop
        '
        Me.btn_GoStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn_GoStop.Enabled = False
        Me.btn_GoStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_GoStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btn_GoStop.Location = New System.Drawing.Point(12, 12)
        Me.btn_GoStop.Name = "btn_GoStop"
        Me.btn_GoStop.Size = New System.Drawing.Size(63, 38)
        Me.btn_GoStop.TabIndex = 201
        Me.btn_GoStop.Text = "Off"
        Me.btn_GoStop.UseVisualStyleBackColor = False
        '
        'btn_Focus
        '
        Me.btn_Focus.Location = New System.Drawing.Point(497, 19)
        Me.btn_Focus.Name = "btn_Focus"
        Me.btn_Focus.Size = New System.Drawing.Size(56, 23)
        Me.btn_Focus.TabIndex = 0
        Me.btn_Focus.Text = "Focus"
        Me.btn_Focus.UseVisualStyleBackColor = True
        '
        'tmr_Show
        '
        Me.tmr_Show.Enabled = True
        Me.tmr_Show.Interval = 1
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Pink
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(481, 550)
        Me.Controls.Add(Me.btn_Focus)
        Me.Controls.Add(Me.btn_GoStop)
        Me.Controls.Add(Me.txt_Main)
        Me.Controls.Add(Me.txt_Extra3)
        Me.Controls.Add(Me.txt_Extra1)
        Me.Controls.Add(Me.txt_Extra2)
        Me.Controls.Add(Me.txt_Surge)
        Me.Controls.Add(Me.txt_Sway)
        Me.Controls.Add(Me.txt_Yaw)
        Me.Controls.Add(Me.txt_Heave)
        Me.Controls.Add(Me.txt_Pitch)
        Me.Controls.Add(Me.txt_Roll)
        Me.Controls.Add(Me.btn_IpSettings)
        Me.Controls.Add(Me.lbl_Main)
        Me.Controls.Add(Me.lbl_Heave)
        Me.Controls.Add(Me.lbl_Roll)
        Me.Controls.Add(Me.lbl_Pitch)
        Me.Controls.Add(Me.lbl_Surge)
        Me.Controls.Add(Me.lbl_Yaw)
        Me.Controls.Add(Me.lbl_Sway)
        Me.Controls.Add(Me.lbl_GameName)
        Me.Controls.Add(Me.lbl_Extra3)
        Me.Controls.Add(Me.lbl_Extra1)
        Me.Controls.Add(Me.lbl_Extra2)
        Me.Controls.Add(Me.lbl_ProfileName)
        Me.Controls.Add(Me.btn_Extra1Reset)
        Me.Controls.Add(Me.sb_Extra1)
        Me.Controls.Add(Me.btn_Extra3Reset)
        Me.Controls.Add(Me.sb_Extra3)
        Me.Controls.Add(Me.btn_Extra2Reset)
        Me.Controls.Add(Me.sb_Extra2)
        Me.Controls.Add(Me.btn__Extra3)
        Me.Controls.Add(Me.btn__Pitch)
        Me.Controls.Add(Me.btn_MainReset)
        Me.Controls.Add(Me.btn__Extra2)
        Me.Controls.Add(Me.btn__Heave)
        Me.Controls.Add(Me.btn__Extra1)
        Me.Controls.Add(Me.btn__Yaw)
        Me.Controls.Add(Me.btn__Roll)
        Me.Controls.Add(Me.btn__Sway)
        Me.Controls.Add(Me.sb_Main)
        Me.Controls.Add(Me.btn__Surge)
        Me.Controls.Add(Me.sb_Roll)
        Me.Controls.Add(Me.btn_SwayReset)
        Me.Controls.Add(Me.sb_Pitch)
        Me.Controls.Add(Me.btn_YawReset)
        Me.Controls.Add(Me.btn_HeaveReset)
        Me.Controls.Add(Me.sb_Heave)
        Me.Controls.Add(Me.sb_Surge)
        Me.Controls.Add(Me.btn_PitchReset)
        Me.Controls.Add(Me.btn_RollReset)
        Me.Controls.Add(Me.sb_Yaw)
        Me.Controls.Add(Me.sb_Sway)
        Me.Controls.Add(Me.btn_SurgeReset)
        Me.Controls.Add(Me.btn_Next_Profile)
        Me.Controls.Add(Me.btn_Last_Profile)
        Me.Controls.Add(Me.pic_Banner)
        Me.Controls.Add(Me.pic_GUI)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(481, 550)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(481, 550)
        Me.Name = "frmMain"
        Me.Opacity = 0.01R
        Me.Text = "SimTools - Remote Profiler"
        Me.TransparencyKey = System.Drawing.Color.Pink
        CType(Me.pic_Banner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_GUI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Surge As System.Windows.Forms.TextBox
    Friend WithEvents txt_Sway As System.Windows.Forms.TextBox
    Friend WithEvents sb_Roll As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Yaw As System.Windows.Forms.TextBox
    Friend WithEvents btn_SwayReset As System.Windows.Forms.Button
    Friend WithEvents txt_Heave As System.Windows.Forms.TextBox
    Friend WithEvents sb_Pitch As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Pitch As System.Windows.Forms.TextBox
    Friend WithEvents btn_YawReset As System.Windows.Forms.Button
    Friend WithEvents txt_Roll As System.Windows.Forms.TextBox
    Friend WithEvents btn_HeaveReset As System.Windows.Forms.Button
    Friend WithEvents btn_Next_Profile As System.Windows.Forms.Button
    Friend WithEvents sb_Heave As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Surge As System.Windows.Forms.HScrollBar
    Friend WithEvents btn_PitchReset As System.Windows.Forms.Button
    Friend WithEvents btn_RollReset As System.Windows.Forms.Button
    Friend WithEvents btn_Last_Profile As System.Windows.Forms.Button
    Friend WithEvents sb_Yaw As System.Windows.Forms.HScrollBar
    Friend WithEvents sb_Sway As System.Windows.Forms.HScrollBar
    Friend WithEvents btn_SurgeReset As System.Windows.Forms.Button
    Friend WithEvents btn_MainReset As System.Windows.Forms.Button
    Friend WithEvents sb_Main As System.Windows.Forms.HScrollBar
    Friend WithEvents btn_Extra1Reset As System.Windows.Forms.Button
    Friend WithEvents sb_Extra1 As System.Windows.Forms.HScrollBar
    Friend WithEvents txt_Extra3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Extra1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Extra2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_Extra3Reset As System.Windows.Forms.Button
    Friend WithEvents sb_Extra3 As System.Windows.Forms.HScrollBar
    Friend WithEvents btn_Extra2Reset As System.Windows.Forms.Button
    Friend WithEvents sb_Extra2 As System.Windows.Forms.HScrollBar
    Friend WithEvents btn__Surge As System.Windows.Forms.Button
    Friend WithEvents btn__Sway As System.Windows.Forms.Button
    Friend WithEvents btn__Roll As System.Windows.Forms.Button
    Friend WithEvents btn__Yaw As System.Windows.Forms.Button
    Friend WithEvents btn__Extra1 As System.Windows.Forms.Button
    Friend WithEvents btn__Heave As System.Windows.Forms.Button
    Friend WithEvents btn__Extra2 As System.Windows.Forms.Button
    Friend WithEvents btn__Pitch As System.Windows.Forms.Button
    Friend WithEvents btn__Extra3 As System.Windows.Forms.Button
    Friend WithEvents lbl_ProfileName As System.Windows.Forms.Label
    Friend WithEvents lbl_Extra2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Extra1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Extra3 As System.Windows.Forms.Label
    Friend WithEvents lbl_GameName As System.Windows.Forms.Label
    Friend WithEvents txt_Main As System.Windows.Forms.TextBox
    Friend WithEvents tmr_SendData As System.Windows.Forms.Timer
    Friend WithEvents lbl_Surge As System.Windows.Forms.Label
    Friend WithEvents lbl_Yaw As System.Windows.Forms.Label
    Friend WithEvents lbl_Sway As System.Windows.Forms.Label
    Friend WithEvents lbl_Heave As System.Windows.Forms.Label
    Friend WithEvents lbl_Roll As System.Windows.Forms.Label
    Friend WithEvents lbl_Pitch As System.Windows.Forms.Label
    Friend WithEvents lbl_Main As System.Windows.Forms.Label
    Friend WithEvents btn_IpSettings As System.Windows.Forms.Button
    Friend WithEvents pic_Banner As System.Windows.Forms.PictureBox
    Friend WithEvents pic_GUI As System.Windows.Forms.PictureBox
    Friend WithEvents btn_GoStop As System.Windows.Forms.Button
    Friend WithEvents btn_Focus As System.Windows.Forms.Button
    Friend WithEvents tmr_Show As System.Windows.Forms.Timer

End Class
