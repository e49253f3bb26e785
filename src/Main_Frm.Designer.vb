<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Frm
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Frm))
        Me.Main_Tools = New System.Windows.Forms.ToolStrip()
        Me.Main_Mnu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OpnLog_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpnErrorfile_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerifyUpdt_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Exit_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Steamcmd_Mnu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.InstallServ_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FilesMain_Mnu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.InsgDir_Racine_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsgDir_Logs_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsgDir_Insurgency_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsgDir_Cfg_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsgDir_Maps_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.About_Mnu = New System.Windows.Forms.ToolStripButton()
        Me.GameMod_Cbx = New System.Windows.Forms.ComboBox()
        Me.X64_Chk = New System.Windows.Forms.CheckBox()
        Me.X32_Chk = New System.Windows.Forms.CheckBox()
        Me.MaxPlayer_Cbx = New System.Windows.Forms.ComboBox()
        Me.ServerPort_Txt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Hostname_Txt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RconPWD_Txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ServerPWD_Txt = New System.Windows.Forms.TextBox()
        Me.MapMod_Lst = New System.Windows.Forms.ListBox()
        Me.Label_Lbl = New System.Windows.Forms.Label()
        Me.StartServer_Btn = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Status_Lbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GameMod_Lst = New System.Windows.Forms.ListBox()
        Me.Conf_Lst = New System.Windows.Forms.ListBox()
        Me.SaveConfig_Btn = New System.Windows.Forms.Button()
        Me.FileOpenName_Txt = New System.Windows.Forms.TextBox()
        Me.GameSelect_Lbl = New System.Windows.Forms.TextBox()
        Me.CustServer_CFG_Chk = New System.Windows.Forms.CheckBox()
        Me.MapSelect_Lbl = New System.Windows.Forms.TextBox()
        Me.SortiBatFile_Txt = New System.Windows.Forms.TextBox()
        Me.Workshop_Chk = New System.Windows.Forms.CheckBox()
        Me.CustomStartBat_Chk = New System.Windows.Forms.CheckBox()
        Me.Workshop_Mnu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddMapId_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpnInstServ_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Main_Tools.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_Tools
        '
        Me.Main_Tools.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Main_Tools.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_Tools.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Main_Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Main_Mnu, Me.ToolStripSeparator1, Me.Steamcmd_Mnu, Me.ToolStripSeparator2, Me.FilesMain_Mnu, Me.ToolStripSeparator7, Me.Workshop_Mnu, Me.ToolStripSeparator11, Me.About_Mnu})
        Me.Main_Tools.Location = New System.Drawing.Point(0, 0)
        Me.Main_Tools.Name = "Main_Tools"
        Me.Main_Tools.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Main_Tools.Size = New System.Drawing.Size(672, 25)
        Me.Main_Tools.TabIndex = 0
        Me.Main_Tools.Text = "ToolStrip1"
        '
        'Main_Mnu
        '
        Me.Main_Mnu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Main_Mnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpnLog_Mnu, Me.ToolStripSeparator8, Me.OpnErrorfile_Mnu, Me.ToolStripSeparator9, Me.VerifyUpdt_Mnu, Me.ToolStripSeparator10, Me.Exit_Mnu})
        Me.Main_Mnu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Main_Mnu.Image = CType(resources.GetObject("Main_Mnu.Image"), System.Drawing.Image)
        Me.Main_Mnu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Main_Mnu.Name = "Main_Mnu"
        Me.Main_Mnu.Size = New System.Drawing.Size(51, 22)
        Me.Main_Mnu.Text = "Main"
        '
        'OpnLog_Mnu
        '
        Me.OpnLog_Mnu.Name = "OpnLog_Mnu"
        Me.OpnLog_Mnu.Size = New System.Drawing.Size(165, 22)
        Me.OpnLog_Mnu.Text = "Open Logs"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(162, 6)
        '
        'OpnErrorfile_Mnu
        '
        Me.OpnErrorfile_Mnu.Name = "OpnErrorfile_Mnu"
        Me.OpnErrorfile_Mnu.Size = New System.Drawing.Size(165, 22)
        Me.OpnErrorfile_Mnu.Text = "Error File"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(162, 6)
        '
        'VerifyUpdt_Mnu
        '
        Me.VerifyUpdt_Mnu.Name = "VerifyUpdt_Mnu"
        Me.VerifyUpdt_Mnu.Size = New System.Drawing.Size(165, 22)
        Me.VerifyUpdt_Mnu.Text = "Verify Update"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(162, 6)
        '
        'Exit_Mnu
        '
        Me.Exit_Mnu.Name = "Exit_Mnu"
        Me.Exit_Mnu.Size = New System.Drawing.Size(165, 22)
        Me.Exit_Mnu.Text = "Exit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Steamcmd_Mnu
        '
        Me.Steamcmd_Mnu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Steamcmd_Mnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InstallServ_Mnu, Me.ToolStripSeparator12, Me.OpnInstServ_Mnu})
        Me.Steamcmd_Mnu.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Steamcmd_Mnu.Image = CType(resources.GetObject("Steamcmd_Mnu.Image"), System.Drawing.Image)
        Me.Steamcmd_Mnu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Steamcmd_Mnu.Name = "Steamcmd_Mnu"
        Me.Steamcmd_Mnu.Size = New System.Drawing.Size(88, 22)
        Me.Steamcmd_Mnu.Text = "steamcmd"
        '
        'InstallServ_Mnu
        '
        Me.InstallServ_Mnu.Name = "InstallServ_Mnu"
        Me.InstallServ_Mnu.Size = New System.Drawing.Size(348, 22)
        Me.InstallServ_Mnu.Text = "Start Install Insurgency Server"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'FilesMain_Mnu
        '
        Me.FilesMain_Mnu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FilesMain_Mnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsgDir_Racine_Mnu, Me.ToolStripSeparator3, Me.InsgDir_Logs_Mnu, Me.ToolStripSeparator4, Me.InsgDir_Insurgency_Mnu, Me.ToolStripSeparator5, Me.InsgDir_Cfg_Mnu, Me.ToolStripSeparator6, Me.InsgDir_Maps_Mnu})
        Me.FilesMain_Mnu.Enabled = False
        Me.FilesMain_Mnu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FilesMain_Mnu.Image = CType(resources.GetObject("FilesMain_Mnu.Image"), System.Drawing.Image)
        Me.FilesMain_Mnu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FilesMain_Mnu.Name = "FilesMain_Mnu"
        Me.FilesMain_Mnu.Size = New System.Drawing.Size(50, 22)
        Me.FilesMain_Mnu.Text = "Files"
        '
        'InsgDir_Racine_Mnu
        '
        Me.InsgDir_Racine_Mnu.Name = "InsgDir_Racine_Mnu"
        Me.InsgDir_Racine_Mnu.Size = New System.Drawing.Size(233, 22)
        Me.InsgDir_Racine_Mnu.Text = "ins-ds\"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(230, 6)
        '
        'InsgDir_Logs_Mnu
        '
        Me.InsgDir_Logs_Mnu.Name = "InsgDir_Logs_Mnu"
        Me.InsgDir_Logs_Mnu.Size = New System.Drawing.Size(233, 22)
        Me.InsgDir_Logs_Mnu.Text = "ins-ds\logs"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(230, 6)
        '
        'InsgDir_Insurgency_Mnu
        '
        Me.InsgDir_Insurgency_Mnu.Name = "InsgDir_Insurgency_Mnu"
        Me.InsgDir_Insurgency_Mnu.Size = New System.Drawing.Size(233, 22)
        Me.InsgDir_Insurgency_Mnu.Text = "ins-ds\insurgency"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(230, 6)
        '
        'InsgDir_Cfg_Mnu
        '
        Me.InsgDir_Cfg_Mnu.Name = "InsgDir_Cfg_Mnu"
        Me.InsgDir_Cfg_Mnu.Size = New System.Drawing.Size(233, 22)
        Me.InsgDir_Cfg_Mnu.Text = "ins-ds\insurgency\cfg"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(230, 6)
        '
        'InsgDir_Maps_Mnu
        '
        Me.InsgDir_Maps_Mnu.Name = "InsgDir_Maps_Mnu"
        Me.InsgDir_Maps_Mnu.Size = New System.Drawing.Size(233, 22)
        Me.InsgDir_Maps_Mnu.Text = "ins-ds\insurgency\maps"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'About_Mnu
        '
        Me.About_Mnu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.About_Mnu.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.About_Mnu.Image = CType(resources.GetObject("About_Mnu.Image"), System.Drawing.Image)
        Me.About_Mnu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.About_Mnu.Name = "About_Mnu"
        Me.About_Mnu.Size = New System.Drawing.Size(51, 22)
        Me.About_Mnu.Text = "About"
        '
        'GameMod_Cbx
        '
        Me.GameMod_Cbx.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.GameMod_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GameMod_Cbx.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GameMod_Cbx.ForeColor = System.Drawing.Color.Lime
        Me.GameMod_Cbx.FormattingEnabled = True
        Me.GameMod_Cbx.Items.AddRange(New Object() {"COOP", "PVP"})
        Me.GameMod_Cbx.Location = New System.Drawing.Point(314, 40)
        Me.GameMod_Cbx.Name = "GameMod_Cbx"
        Me.GameMod_Cbx.Size = New System.Drawing.Size(342, 24)
        Me.GameMod_Cbx.TabIndex = 1
        Me.GameMod_Cbx.Text = "Select Game Type"
        '
        'X64_Chk
        '
        Me.X64_Chk.AutoSize = True
        Me.X64_Chk.Checked = True
        Me.X64_Chk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.X64_Chk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.X64_Chk.ForeColor = System.Drawing.Color.Lime
        Me.X64_Chk.Location = New System.Drawing.Point(84, 221)
        Me.X64_Chk.Name = "X64_Chk"
        Me.X64_Chk.Size = New System.Drawing.Size(52, 20)
        Me.X64_Chk.TabIndex = 2
        Me.X64_Chk.Text = "X64"
        Me.X64_Chk.UseVisualStyleBackColor = True
        '
        'X32_Chk
        '
        Me.X32_Chk.AutoSize = True
        Me.X32_Chk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.X32_Chk.ForeColor = System.Drawing.Color.Lime
        Me.X32_Chk.Location = New System.Drawing.Point(15, 221)
        Me.X32_Chk.Name = "X32_Chk"
        Me.X32_Chk.Size = New System.Drawing.Size(52, 20)
        Me.X32_Chk.TabIndex = 3
        Me.X32_Chk.Text = "X32"
        Me.X32_Chk.UseVisualStyleBackColor = True
        '
        'MaxPlayer_Cbx
        '
        Me.MaxPlayer_Cbx.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.MaxPlayer_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MaxPlayer_Cbx.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxPlayer_Cbx.ForeColor = System.Drawing.Color.Lime
        Me.MaxPlayer_Cbx.FormattingEnabled = True
        Me.MaxPlayer_Cbx.Location = New System.Drawing.Point(15, 182)
        Me.MaxPlayer_Cbx.Name = "MaxPlayer_Cbx"
        Me.MaxPlayer_Cbx.Size = New System.Drawing.Size(285, 24)
        Me.MaxPlayer_Cbx.TabIndex = 4
        Me.MaxPlayer_Cbx.Text = "Max Player"
        '
        'ServerPort_Txt
        '
        Me.ServerPort_Txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.ServerPort_Txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ServerPort_Txt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerPort_Txt.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.ServerPort_Txt.Location = New System.Drawing.Point(118, 75)
        Me.ServerPort_Txt.Name = "ServerPort_Txt"
        Me.ServerPort_Txt.Size = New System.Drawing.Size(182, 23)
        Me.ServerPort_Txt.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Lime
        Me.Label1.Location = New System.Drawing.Point(12, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Serv Port :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Lime
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Hostname :"
        '
        'Hostname_Txt
        '
        Me.Hostname_Txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.Hostname_Txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Hostname_Txt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hostname_Txt.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Hostname_Txt.Location = New System.Drawing.Point(118, 39)
        Me.Hostname_Txt.Name = "Hostname_Txt"
        Me.Hostname_Txt.Size = New System.Drawing.Size(182, 23)
        Me.Hostname_Txt.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Lime
        Me.Label3.Location = New System.Drawing.Point(12, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Rcon PWD :"
        '
        'RconPWD_Txt
        '
        Me.RconPWD_Txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.RconPWD_Txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RconPWD_Txt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RconPWD_Txt.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.RconPWD_Txt.Location = New System.Drawing.Point(118, 111)
        Me.RconPWD_Txt.Name = "RconPWD_Txt"
        Me.RconPWD_Txt.Size = New System.Drawing.Size(182, 23)
        Me.RconPWD_Txt.TabIndex = 9
        Me.RconPWD_Txt.UseSystemPasswordChar = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Lime
        Me.Label4.Location = New System.Drawing.Point(12, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Server PWD :"
        '
        'ServerPWD_Txt
        '
        Me.ServerPWD_Txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.ServerPWD_Txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ServerPWD_Txt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServerPWD_Txt.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.ServerPWD_Txt.Location = New System.Drawing.Point(118, 145)
        Me.ServerPWD_Txt.Name = "ServerPWD_Txt"
        Me.ServerPWD_Txt.Size = New System.Drawing.Size(182, 23)
        Me.ServerPWD_Txt.TabIndex = 11
        Me.ServerPWD_Txt.UseSystemPasswordChar = True
        '
        'MapMod_Lst
        '
        Me.MapMod_Lst.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.MapMod_Lst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MapMod_Lst.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MapMod_Lst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MapMod_Lst.FormattingEnabled = True
        Me.MapMod_Lst.ItemHeight = 16
        Me.MapMod_Lst.Location = New System.Drawing.Point(314, 255)
        Me.MapMod_Lst.Name = "MapMod_Lst"
        Me.MapMod_Lst.Size = New System.Drawing.Size(342, 98)
        Me.MapMod_Lst.TabIndex = 13
        '
        'Label_Lbl
        '
        Me.Label_Lbl.AutoSize = True
        Me.Label_Lbl.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Lbl.ForeColor = System.Drawing.Color.Lime
        Me.Label_Lbl.Location = New System.Drawing.Point(313, 78)
        Me.Label_Lbl.Name = "Label_Lbl"
        Me.Label_Lbl.Size = New System.Drawing.Size(84, 16)
        Me.Label_Lbl.TabIndex = 14
        Me.Label_Lbl.Text = "Game Mode"
        '
        'StartServer_Btn
        '
        Me.StartServer_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StartServer_Btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StartServer_Btn.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartServer_Btn.ForeColor = System.Drawing.Color.Yellow
        Me.StartServer_Btn.Location = New System.Drawing.Point(15, 323)
        Me.StartServer_Btn.Name = "StartServer_Btn"
        Me.StartServer_Btn.Size = New System.Drawing.Size(285, 30)
        Me.StartServer_Btn.TabIndex = 15
        Me.StartServer_Btn.Text = "Start Server"
        Me.StartServer_Btn.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Status_Lbl})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 452)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(672, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 16
        '
        'Status_Lbl
        '
        Me.Status_Lbl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Lbl.ForeColor = System.Drawing.Color.Gray
        Me.Status_Lbl.Name = "Status_Lbl"
        Me.Status_Lbl.Size = New System.Drawing.Size(0, 17)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Lime
        Me.Label6.Location = New System.Drawing.Point(313, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 16)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Map Start"
        '
        'GameMod_Lst
        '
        Me.GameMod_Lst.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.GameMod_Lst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GameMod_Lst.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GameMod_Lst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GameMod_Lst.FormattingEnabled = True
        Me.GameMod_Lst.ItemHeight = 16
        Me.GameMod_Lst.Location = New System.Drawing.Point(314, 110)
        Me.GameMod_Lst.Name = "GameMod_Lst"
        Me.GameMod_Lst.Size = New System.Drawing.Size(342, 98)
        Me.GameMod_Lst.TabIndex = 18
        '
        'Conf_Lst
        '
        Me.Conf_Lst.FormattingEnabled = True
        Me.Conf_Lst.Location = New System.Drawing.Point(15, 432)
        Me.Conf_Lst.Name = "Conf_Lst"
        Me.Conf_Lst.Size = New System.Drawing.Size(53, 17)
        Me.Conf_Lst.TabIndex = 21
        Me.Conf_Lst.Visible = False
        '
        'SaveConfig_Btn
        '
        Me.SaveConfig_Btn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaveConfig_Btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveConfig_Btn.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveConfig_Btn.ForeColor = System.Drawing.Color.Lime
        Me.SaveConfig_Btn.Location = New System.Drawing.Point(15, 256)
        Me.SaveConfig_Btn.Name = "SaveConfig_Btn"
        Me.SaveConfig_Btn.Size = New System.Drawing.Size(285, 35)
        Me.SaveConfig_Btn.TabIndex = 22
        Me.SaveConfig_Btn.Text = "Save Config"
        Me.SaveConfig_Btn.UseVisualStyleBackColor = True
        '
        'FileOpenName_Txt
        '
        Me.FileOpenName_Txt.Location = New System.Drawing.Point(74, 429)
        Me.FileOpenName_Txt.Name = "FileOpenName_Txt"
        Me.FileOpenName_Txt.Size = New System.Drawing.Size(10, 20)
        Me.FileOpenName_Txt.TabIndex = 23
        Me.FileOpenName_Txt.Visible = False
        '
        'GameSelect_Lbl
        '
        Me.GameSelect_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.GameSelect_Lbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GameSelect_Lbl.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GameSelect_Lbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GameSelect_Lbl.Location = New System.Drawing.Point(403, 75)
        Me.GameSelect_Lbl.Name = "GameSelect_Lbl"
        Me.GameSelect_Lbl.Size = New System.Drawing.Size(253, 23)
        Me.GameSelect_Lbl.TabIndex = 24
        Me.GameSelect_Lbl.Text = "..."
        '
        'CustServer_CFG_Chk
        '
        Me.CustServer_CFG_Chk.AutoSize = True
        Me.CustServer_CFG_Chk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustServer_CFG_Chk.ForeColor = System.Drawing.Color.Red
        Me.CustServer_CFG_Chk.Location = New System.Drawing.Point(152, 297)
        Me.CustServer_CFG_Chk.Name = "CustServer_CFG_Chk"
        Me.CustServer_CFG_Chk.Size = New System.Drawing.Size(148, 20)
        Me.CustServer_CFG_Chk.TabIndex = 25
        Me.CustServer_CFG_Chk.Text = "Custom Server.cfg"
        Me.CustServer_CFG_Chk.UseVisualStyleBackColor = True
        '
        'MapSelect_Lbl
        '
        Me.MapSelect_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.MapSelect_Lbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MapSelect_Lbl.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MapSelect_Lbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MapSelect_Lbl.Location = New System.Drawing.Point(403, 220)
        Me.MapSelect_Lbl.Name = "MapSelect_Lbl"
        Me.MapSelect_Lbl.Size = New System.Drawing.Size(253, 23)
        Me.MapSelect_Lbl.TabIndex = 26
        Me.MapSelect_Lbl.Text = "..."
        '
        'SortiBatFile_Txt
        '
        Me.SortiBatFile_Txt.BackColor = System.Drawing.Color.Black
        Me.SortiBatFile_Txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SortiBatFile_Txt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SortiBatFile_Txt.ForeColor = System.Drawing.Color.Silver
        Me.SortiBatFile_Txt.Location = New System.Drawing.Point(15, 365)
        Me.SortiBatFile_Txt.Multiline = True
        Me.SortiBatFile_Txt.Name = "SortiBatFile_Txt"
        Me.SortiBatFile_Txt.Size = New System.Drawing.Size(641, 55)
        Me.SortiBatFile_Txt.TabIndex = 27
        '
        'Workshop_Chk
        '
        Me.Workshop_Chk.AutoSize = True
        Me.Workshop_Chk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Workshop_Chk.ForeColor = System.Drawing.Color.Lime
        Me.Workshop_Chk.Location = New System.Drawing.Point(161, 221)
        Me.Workshop_Chk.Name = "Workshop_Chk"
        Me.Workshop_Chk.Size = New System.Drawing.Size(138, 20)
        Me.Workshop_Chk.TabIndex = 28
        Me.Workshop_Chk.Text = "Enable Workshop"
        Me.Workshop_Chk.UseVisualStyleBackColor = True
        '
        'CustomStartBat_Chk
        '
        Me.CustomStartBat_Chk.AutoSize = True
        Me.CustomStartBat_Chk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomStartBat_Chk.ForeColor = System.Drawing.Color.Red
        Me.CustomStartBat_Chk.Location = New System.Drawing.Point(356, 426)
        Me.CustomStartBat_Chk.Name = "CustomStartBat_Chk"
        Me.CustomStartBat_Chk.Size = New System.Drawing.Size(300, 20)
        Me.CustomStartBat_Chk.TabIndex = 29
        Me.CustomStartBat_Chk.Text = "Custom command console Windows Start"
        Me.CustomStartBat_Chk.UseVisualStyleBackColor = True
        '
        'Workshop_Mnu
        '
        Me.Workshop_Mnu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Workshop_Mnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMapId_Mnu})
        Me.Workshop_Mnu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Workshop_Mnu.Image = CType(resources.GetObject("Workshop_Mnu.Image"), System.Drawing.Image)
        Me.Workshop_Mnu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Workshop_Mnu.Name = "Workshop_Mnu"
        Me.Workshop_Mnu.Size = New System.Drawing.Size(86, 22)
        Me.Workshop_Mnu.Text = "WorkShop"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'AddMapId_Mnu
        '
        Me.AddMapId_Mnu.Name = "AddMapId_Mnu"
        Me.AddMapId_Mnu.Size = New System.Drawing.Size(180, 22)
        Me.AddMapId_Mnu.Text = "Add Map Id"
        '
        'OpnInstServ_Mnu
        '
        Me.OpnInstServ_Mnu.Name = "OpnInstServ_Mnu"
        Me.OpnInstServ_Mnu.Size = New System.Drawing.Size(348, 22)
        Me.OpnInstServ_Mnu.Text = "Open command Install Insurgency Server"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(345, 6)
        '
        'Main_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(672, 474)
        Me.Controls.Add(Me.CustomStartBat_Chk)
        Me.Controls.Add(Me.Workshop_Chk)
        Me.Controls.Add(Me.SortiBatFile_Txt)
        Me.Controls.Add(Me.MapSelect_Lbl)
        Me.Controls.Add(Me.CustServer_CFG_Chk)
        Me.Controls.Add(Me.GameSelect_Lbl)
        Me.Controls.Add(Me.FileOpenName_Txt)
        Me.Controls.Add(Me.SaveConfig_Btn)
        Me.Controls.Add(Me.Conf_Lst)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GameMod_Lst)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.StartServer_Btn)
        Me.Controls.Add(Me.Label_Lbl)
        Me.Controls.Add(Me.MapMod_Lst)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ServerPWD_Txt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RconPWD_Txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Hostname_Txt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ServerPort_Txt)
        Me.Controls.Add(Me.MaxPlayer_Cbx)
        Me.Controls.Add(Me.X32_Chk)
        Me.Controls.Add(Me.X64_Chk)
        Me.Controls.Add(Me.GameMod_Cbx)
        Me.Controls.Add(Me.Main_Tools)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(688, 513)
        Me.MinimumSize = New System.Drawing.Size(688, 513)
        Me.Name = "Main_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "InsgAdmin"
        Me.Main_Tools.ResumeLayout(False)
        Me.Main_Tools.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Main_Tools As System.Windows.Forms.ToolStrip
    Friend WithEvents GameMod_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Main_Mnu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Exit_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents X64_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents X32_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents MaxPlayer_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents ServerPort_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Hostname_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RconPWD_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ServerPWD_Txt As System.Windows.Forms.TextBox
    Friend WithEvents MapMod_Lst As System.Windows.Forms.ListBox
    Friend WithEvents Label_Lbl As System.Windows.Forms.Label
    Friend WithEvents StartServer_Btn As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GameMod_Lst As System.Windows.Forms.ListBox
    Friend WithEvents Conf_Lst As System.Windows.Forms.ListBox
    Friend WithEvents SaveConfig_Btn As System.Windows.Forms.Button
    Friend WithEvents Status_Lbl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Steamcmd_Mnu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents InstallServ_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FilesMain_Mnu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents InsgDir_Racine_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsgDir_Logs_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsgDir_Insurgency_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsgDir_Cfg_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsgDir_Maps_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileOpenName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents OpnLog_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpnErrorfile_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerifyUpdt_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents About_Mnu As System.Windows.Forms.ToolStripButton
    Friend WithEvents GameSelect_Lbl As System.Windows.Forms.TextBox
    Friend WithEvents CustServer_CFG_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents MapSelect_Lbl As System.Windows.Forms.TextBox
    Friend WithEvents SortiBatFile_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Workshop_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents CustomStartBat_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents Workshop_Mnu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AddMapId_Mnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpnInstServ_Mnu As System.Windows.Forms.ToolStripMenuItem

End Class
