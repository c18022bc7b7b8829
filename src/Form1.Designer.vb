<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txt_gtapath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbox_key_main = New System.Windows.Forms.ComboBox
        Me.DataSet1 = New ELMConfigTool.DataSet1
        Me.cbox_key_menu = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbox_ind_enabled = New System.Windows.Forms.ComboBox
        Me.cbox_defmode = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button6 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cbox_key_off = New System.Windows.Forms.ComboBox
        Me.cbox_key_left = New System.Windows.Forms.ComboBox
        Me.cbox_key_right = New System.Windows.Forms.ComboBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label11 = New System.Windows.Forms.Label
        Me.cbox_autooff = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbox_aircraft_alarm = New System.Windows.Forms.ComboBox
        Me.cbox_siren = New System.Windows.Forms.ComboBox
        Me.cbox_siren_dual = New System.Windows.Forms.ComboBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.cbox_sflash_left = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cbox_sflash_right = New System.Windows.Forms.ComboBox
        Me.ColorDialog2 = New System.Windows.Forms.ColorDialog
        Me.Label16 = New System.Windows.Forms.Label
        Me.cbox_sflash_type = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.cbox_siren_activate = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.hs_volume = New System.Windows.Forms.HScrollBar
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cbox_key_activate = New System.Windows.Forms.ComboBox
        Me.cbox_key_tone = New System.Windows.Forms.ComboBox
        Me.cbox_action_hot3 = New System.Windows.Forms.ComboBox
        Me.cbox_action_hot2 = New System.Windows.Forms.ComboBox
        Me.cbox_action_hot1 = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cbox_key_hot3 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cbox_key_hot2 = New System.Windows.Forms.ComboBox
        Me.cbox_key_hot1 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cbox_key_menuselect = New System.Windows.Forms.ComboBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 58)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'txt_gtapath
        '
        Me.txt_gtapath.Location = New System.Drawing.Point(282, 21)
        Me.txt_gtapath.Name = "txt_gtapath"
        Me.txt_gtapath.ReadOnly = True
        Me.txt_gtapath.Size = New System.Drawing.Size(401, 20)
        Me.txt_gtapath.TabIndex = 1
        Me.txt_gtapath.Text = "C:\Program Files\Rockstar Games\GTA San Andreas"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(219, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "GTA Path:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(689, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(70, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Custom Keys (default)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 306)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Main On/Off (F12)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 332)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Menu (F11)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 383)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Lights Off (F10)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 409)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Indicator Left (-)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 437)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Indicator Right (+)"
        '
        'cbox_key_main
        '
        Me.cbox_key_main.DisplayMember = "keyid"
        Me.cbox_key_main.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_main.FormattingEnabled = True
        Me.cbox_key_main.Location = New System.Drawing.Point(110, 303)
        Me.cbox_key_main.Name = "cbox_key_main"
        Me.cbox_key_main.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_main.TabIndex = 10
        Me.cbox_key_main.ValueMember = "keyid"
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cbox_key_menu
        '
        Me.cbox_key_menu.DisplayMember = "keyid"
        Me.cbox_key_menu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_menu.FormattingEnabled = True
        Me.cbox_key_menu.Location = New System.Drawing.Point(110, 329)
        Me.cbox_key_menu.Name = "cbox_key_menu"
        Me.cbox_key_menu.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_menu.TabIndex = 11
        Me.cbox_key_menu.ValueMember = "keyid"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(75, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "General Settings"
        '
        'cbox_ind_enabled
        '
        Me.cbox_ind_enabled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_ind_enabled.FormattingEnabled = True
        Me.cbox_ind_enabled.Items.AddRange(New Object() {"Enabled", "Disabled"})
        Me.cbox_ind_enabled.Location = New System.Drawing.Point(102, 29)
        Me.cbox_ind_enabled.Name = "cbox_ind_enabled"
        Me.cbox_ind_enabled.Size = New System.Drawing.Size(141, 21)
        Me.cbox_ind_enabled.TabIndex = 13
        '
        'cbox_defmode
        '
        Me.cbox_defmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_defmode.FormattingEnabled = True
        Me.cbox_defmode.Items.AddRange(New Object() {"Fast Stobe - Normal", "Fast Strobe - Fast", "Full Flash", "Rear Only - Normal", "Rear Only - Strobe", "Full Hazard", "Traffic Direct Left", "Traffic Direct Right", "Tripple Stobe - Normal", "Tripple Strobe - Fast", "Super Strobe - Normal", "Super Strobe - Fast", "Custom 1", "Custom 2", "Custom 3", "Random"})
        Me.cbox_defmode.Location = New System.Drawing.Point(102, 56)
        Me.cbox_defmode.Name = "cbox_defmode"
        Me.cbox_defmode.Size = New System.Drawing.Size(141, 21)
        Me.cbox_defmode.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Indicators"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Default Pattern"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(97, 540)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Save"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(279, 2)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(114, 13)
        Me.LinkLabel1.TabIndex = 18
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "ELM Support/Updates"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click to see answers to comon issues and check for updates")
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(78, 566)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(119, 23)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "Reset to Defautls"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(282, 47)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(122, 23)
        Me.Button5.TabIndex = 21
        Me.Button5.Text = "Install/Update Mod"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 685)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(748, 21)
        Me.Panel1.TabIndex = 22
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(567, 47)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(116, 23)
        Me.Button6.TabIndex = 23
        Me.Button6.Text = "Optional Settings >>"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(270, 32)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(433, 390)
        Me.TextBox1.TabIndex = 24
        '
        'cbox_key_off
        '
        Me.cbox_key_off.DisplayMember = "keyid"
        Me.cbox_key_off.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_off.FormattingEnabled = True
        Me.cbox_key_off.Location = New System.Drawing.Point(110, 383)
        Me.cbox_key_off.Name = "cbox_key_off"
        Me.cbox_key_off.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_off.TabIndex = 25
        Me.cbox_key_off.ValueMember = "keyid"
        '
        'cbox_key_left
        '
        Me.cbox_key_left.DisplayMember = "keyid"
        Me.cbox_key_left.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_left.FormattingEnabled = True
        Me.cbox_key_left.Location = New System.Drawing.Point(110, 409)
        Me.cbox_key_left.Name = "cbox_key_left"
        Me.cbox_key_left.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_left.TabIndex = 26
        Me.cbox_key_left.ValueMember = "keyid"
        '
        'cbox_key_right
        '
        Me.cbox_key_right.DisplayMember = "keyid"
        Me.cbox_key_right.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_right.FormattingEnabled = True
        Me.cbox_key_right.Location = New System.Drawing.Point(110, 434)
        Me.cbox_key_right.Name = "cbox_key_right"
        Me.cbox_key_right.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_right.TabIndex = 27
        Me.cbox_key_right.ValueMember = "keyid"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Auto-Off Mode"
        '
        'cbox_autooff
        '
        Me.cbox_autooff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_autooff.FormattingEnabled = True
        Me.cbox_autooff.Items.AddRange(New Object() {"Enabled", "Disabled"})
        Me.cbox_autooff.Location = New System.Drawing.Point(102, 110)
        Me.cbox_autooff.Name = "cbox_autooff"
        Me.cbox_autooff.Size = New System.Drawing.Size(141, 21)
        Me.cbox_autooff.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(267, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Read Me:"
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'cbox_aircraft_alarm
        '
        Me.cbox_aircraft_alarm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_aircraft_alarm.FormattingEnabled = True
        Me.cbox_aircraft_alarm.Items.AddRange(New Object() {"Enabled", "Disabled"})
        Me.cbox_aircraft_alarm.Location = New System.Drawing.Point(102, 218)
        Me.cbox_aircraft_alarm.Name = "cbox_aircraft_alarm"
        Me.cbox_aircraft_alarm.Size = New System.Drawing.Size(141, 21)
        Me.cbox_aircraft_alarm.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.cbox_aircraft_alarm, "Activates an warning alarm if the plane/heli is low health (Y to clear)")
        '
        'cbox_siren
        '
        Me.cbox_siren.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_siren.FormattingEnabled = True
        Me.cbox_siren.Items.AddRange(New Object() {"Enabled", "Disabled"})
        Me.cbox_siren.Location = New System.Drawing.Point(79, 25)
        Me.cbox_siren.Name = "cbox_siren"
        Me.cbox_siren.Size = New System.Drawing.Size(141, 21)
        Me.cbox_siren.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.cbox_siren, "Allows custom sirens on any car/bike")
        '
        'cbox_siren_dual
        '
        Me.cbox_siren_dual.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_siren_dual.FormattingEnabled = True
        Me.cbox_siren_dual.Items.AddRange(New Object() {"Enabled", "Disabled"})
        Me.cbox_siren_dual.Location = New System.Drawing.Point(79, 80)
        Me.cbox_siren_dual.Name = "cbox_siren_dual"
        Me.cbox_siren_dual.Size = New System.Drawing.Size(141, 21)
        Me.cbox_siren_dual.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.cbox_siren_dual, "When enabled the standard GTA sirens will be allowed to run at the same time")
        '
        'cbox_sflash_left
        '
        Me.cbox_sflash_left.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_sflash_left.FormattingEnabled = True
        Me.cbox_sflash_left.Items.AddRange(New Object() {"Disabled", "Blue", "Red", "Yellow", "Custom..."})
        Me.cbox_sflash_left.Location = New System.Drawing.Point(102, 137)
        Me.cbox_sflash_left.Name = "cbox_sflash_left"
        Me.cbox_sflash_left.Size = New System.Drawing.Size(141, 21)
        Me.cbox_sflash_left.TabIndex = 33
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "Area Flash Left"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 168)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Area Flash Right"
        '
        'cbox_sflash_right
        '
        Me.cbox_sflash_right.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_sflash_right.FormattingEnabled = True
        Me.cbox_sflash_right.Items.AddRange(New Object() {"Disabled", "Blue", "Red", "Yellow", "Custom..."})
        Me.cbox_sflash_right.Location = New System.Drawing.Point(102, 165)
        Me.cbox_sflash_right.Name = "cbox_sflash_right"
        Me.cbox_sflash_right.Size = New System.Drawing.Size(141, 21)
        Me.cbox_sflash_right.TabIndex = 35
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 195)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Area Flash Type"
        '
        'cbox_sflash_type
        '
        Me.cbox_sflash_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_sflash_type.Enabled = False
        Me.cbox_sflash_type.FormattingEnabled = True
        Me.cbox_sflash_type.Items.AddRange(New Object() {"Just Area Flash", "With Front Pattern", "With Side Pattern", "With Both"})
        Me.cbox_sflash_type.Location = New System.Drawing.Point(102, 192)
        Me.cbox_sflash_type.Name = "cbox_sflash_type"
        Me.cbox_sflash_type.Size = New System.Drawing.Size(141, 21)
        Me.cbox_sflash_type.TabIndex = 37
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(78, 249)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(116, 23)
        Me.Button3.TabIndex = 39
        Me.Button3.Text = "Custom Light Pattern"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.cbox_siren_activate)
        Me.Panel2.Controls.Add(Me.cbox_aircraft_alarm)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.cbox_action_hot3)
        Me.Panel2.Controls.Add(Me.cbox_action_hot2)
        Me.Panel2.Controls.Add(Me.cbox_action_hot1)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.cbox_key_hot3)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.cbox_key_hot2)
        Me.Panel2.Controls.Add(Me.cbox_key_hot1)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.cbox_key_menuselect)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.cbox_sflash_type)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.cbox_sflash_right)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.cbox_sflash_left)
        Me.Panel2.Controls.Add(Me.cbox_key_main)
        Me.Panel2.Controls.Add(Me.cbox_key_menu)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.cbox_ind_enabled)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.cbox_defmode)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.cbox_autooff)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.cbox_key_right)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.cbox_key_left)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.cbox_key_off)
        Me.Panel2.Location = New System.Drawing.Point(1, 75)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(747, 656)
        Me.Panel2.TabIndex = 40
        Me.Panel2.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 86)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 13)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "Activate on Siren"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(3, 221)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 13)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "Aircraft Alarm"
        '
        'cbox_siren_activate
        '
        Me.cbox_siren_activate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_siren_activate.FormattingEnabled = True
        Me.cbox_siren_activate.Items.AddRange(New Object() {"Enabled", "Disabled"})
        Me.cbox_siren_activate.Location = New System.Drawing.Point(102, 83)
        Me.cbox_siren_activate.Name = "cbox_siren_activate"
        Me.cbox_siren_activate.Size = New System.Drawing.Size(141, 21)
        Me.cbox_siren_activate.TabIndex = 55
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbox_siren_dual)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.hs_volume)
        Me.GroupBox1.Controls.Add(Me.cbox_siren)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.cbox_key_activate)
        Me.GroupBox1.Controls.Add(Me.cbox_key_tone)
        Me.GroupBox1.Location = New System.Drawing.Point(446, 428)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 161)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Custom Siren"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 83)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 13)
        Me.Label26.TabIndex = 60
        Me.Label26.Text = "Dual Mode"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 13)
        Me.Label24.TabIndex = 58
        Me.Label24.Text = "Volume"
        '
        'hs_volume
        '
        Me.hs_volume.Location = New System.Drawing.Point(79, 51)
        Me.hs_volume.Maximum = 109
        Me.hs_volume.Minimum = 1
        Me.hs_volume.Name = "hs_volume"
        Me.hs_volume.Size = New System.Drawing.Size(175, 17)
        Me.hs_volume.TabIndex = 57
        Me.hs_volume.Value = 100
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 13)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "Status"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 137)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 13)
        Me.Label22.TabIndex = 52
        Me.Label22.Text = "S/W Tone(])"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 13)
        Me.Label21.TabIndex = 51
        Me.Label21.Text = "Activate ([)"
        '
        'cbox_key_activate
        '
        Me.cbox_key_activate.DisplayMember = "keyid"
        Me.cbox_key_activate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_activate.FormattingEnabled = True
        Me.cbox_key_activate.Location = New System.Drawing.Point(79, 109)
        Me.cbox_key_activate.Name = "cbox_key_activate"
        Me.cbox_key_activate.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_activate.TabIndex = 53
        Me.cbox_key_activate.ValueMember = "keyid"
        '
        'cbox_key_tone
        '
        Me.cbox_key_tone.DisplayMember = "keyid"
        Me.cbox_key_tone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_tone.FormattingEnabled = True
        Me.cbox_key_tone.Location = New System.Drawing.Point(79, 134)
        Me.cbox_key_tone.Name = "cbox_key_tone"
        Me.cbox_key_tone.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_tone.TabIndex = 54
        Me.cbox_key_tone.ValueMember = "keyid"
        '
        'cbox_action_hot3
        '
        Me.cbox_action_hot3.DisplayMember = "keyid"
        Me.cbox_action_hot3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_action_hot3.Enabled = False
        Me.cbox_action_hot3.FormattingEnabled = True
        Me.cbox_action_hot3.Items.AddRange(New Object() {"Fast Stobe - Normal", "Fast Strobe - Fast", "Full Flash", "Rear Only - Normal", "Rear Only - Strobe", "Full Hazard", "Traffic Direct Left", "Traffic Direct Right", "Tripple Stobe - Normal", "Tripple Strobe - Fast", "Super Strobe - Normal", "Super Strobe - Fast", "Custom 1", "Custom 2", "Custom 3", "Random"})
        Me.cbox_action_hot3.Location = New System.Drawing.Point(257, 513)
        Me.cbox_action_hot3.Name = "cbox_action_hot3"
        Me.cbox_action_hot3.Size = New System.Drawing.Size(141, 21)
        Me.cbox_action_hot3.TabIndex = 50
        Me.cbox_action_hot3.ValueMember = "keyid"
        '
        'cbox_action_hot2
        '
        Me.cbox_action_hot2.DisplayMember = "keyid"
        Me.cbox_action_hot2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_action_hot2.Enabled = False
        Me.cbox_action_hot2.FormattingEnabled = True
        Me.cbox_action_hot2.Items.AddRange(New Object() {"Fast Stobe - Normal", "Fast Strobe - Fast", "Full Flash", "Rear Only - Normal", "Rear Only - Strobe", "Full Hazard", "Traffic Direct Left", "Traffic Direct Right", "Tripple Stobe - Normal", "Tripple Strobe - Fast", "Super Strobe - Normal", "Super Strobe - Fast", "Custom 1", "Custom 2", "Custom 3", "Random"})
        Me.cbox_action_hot2.Location = New System.Drawing.Point(257, 486)
        Me.cbox_action_hot2.Name = "cbox_action_hot2"
        Me.cbox_action_hot2.Size = New System.Drawing.Size(141, 21)
        Me.cbox_action_hot2.TabIndex = 49
        Me.cbox_action_hot2.ValueMember = "keyid"
        '
        'cbox_action_hot1
        '
        Me.cbox_action_hot1.DisplayMember = "keyid"
        Me.cbox_action_hot1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_action_hot1.Enabled = False
        Me.cbox_action_hot1.FormattingEnabled = True
        Me.cbox_action_hot1.Items.AddRange(New Object() {"Fast Stobe - Normal", "Fast Strobe - Fast", "Full Flash", "Rear Only - Normal", "Rear Only - Strobe", "Full Hazard", "Traffic Direct Left", "Traffic Direct Right", "Tripple Stobe - Normal", "Tripple Strobe - Fast", "Super Strobe - Normal", "Super Strobe - Fast", "Custom 1", "Custom 2", "Custom 3", "Random"})
        Me.cbox_action_hot1.Location = New System.Drawing.Point(257, 461)
        Me.cbox_action_hot1.Name = "cbox_action_hot1"
        Me.cbox_action_hot1.Size = New System.Drawing.Size(141, 21)
        Me.cbox_action_hot1.TabIndex = 48
        Me.cbox_action_hot1.ValueMember = "keyid"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 516)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Hot Key 3"
        '
        'cbox_key_hot3
        '
        Me.cbox_key_hot3.DisplayMember = "keyid"
        Me.cbox_key_hot3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_hot3.FormattingEnabled = True
        Me.cbox_key_hot3.Location = New System.Drawing.Point(110, 513)
        Me.cbox_key_hot3.Name = "cbox_key_hot3"
        Me.cbox_key_hot3.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_hot3.TabIndex = 47
        Me.cbox_key_hot3.ValueMember = "keyid"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 464)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "Hot Key 1"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 489)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Hot Key 2"
        '
        'cbox_key_hot2
        '
        Me.cbox_key_hot2.DisplayMember = "keyid"
        Me.cbox_key_hot2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_hot2.FormattingEnabled = True
        Me.cbox_key_hot2.Location = New System.Drawing.Point(110, 486)
        Me.cbox_key_hot2.Name = "cbox_key_hot2"
        Me.cbox_key_hot2.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_hot2.TabIndex = 45
        Me.cbox_key_hot2.ValueMember = "keyid"
        '
        'cbox_key_hot1
        '
        Me.cbox_key_hot1.DisplayMember = "keyid"
        Me.cbox_key_hot1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_hot1.FormattingEnabled = True
        Me.cbox_key_hot1.Location = New System.Drawing.Point(110, 461)
        Me.cbox_key_hot1.Name = "cbox_key_hot1"
        Me.cbox_key_hot1.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_hot1.TabIndex = 44
        Me.cbox_key_hot1.ValueMember = "keyid"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 359)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Menu Select (H)"
        '
        'cbox_key_menuselect
        '
        Me.cbox_key_menuselect.DisplayMember = "keyid"
        Me.cbox_key_menuselect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbox_key_menuselect.FormattingEnabled = True
        Me.cbox_key_menuselect.Location = New System.Drawing.Point(110, 356)
        Me.cbox_key_menuselect.Name = "cbox_key_menuselect"
        Me.cbox_key_menuselect.Size = New System.Drawing.Size(141, 21)
        Me.cbox_key_menuselect.TabIndex = 41
        Me.cbox_key_menuselect.ValueMember = "keyid"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 706)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_gtapath)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "GTA SA ELM Config Tool v1.4"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txt_gtapath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbox_key_main As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_key_menu As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbox_ind_enabled As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_defmode As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataSet1 As ELMConfigTool.DataSet1
    Friend WithEvents cbox_key_off As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_key_left As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_key_right As System.Windows.Forms.ComboBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cbox_autooff As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cbox_sflash_left As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbox_sflash_right As System.Windows.Forms.ComboBox
    Friend WithEvents ColorDialog2 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbox_sflash_type As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbox_key_menuselect As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cbox_key_hot2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_key_hot1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cbox_key_hot3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_action_hot3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_action_hot2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_action_hot1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cbox_key_tone As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_key_activate As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cbox_aircraft_alarm As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbox_siren_activate As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents hs_volume As System.Windows.Forms.HScrollBar
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cbox_siren As System.Windows.Forms.ComboBox
    Friend WithEvents cbox_siren_dual As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
End Class
