' Runs a Windows form for setting up and launching an Insurgency dedicated server that sits in the
' ins-ds folder next to the program. The form's fields are saved to three files: insg_cnf.txt,
' which holds the form state; server.cfg, which the game reads; and ServerStart.bat, which the
' Start button runs. On load, the form checks a remote version number, builds the Files menus from
' the server folders, and refills the controls from insg_cnf.txt. Every handler reports failures
' through AlertERROR, which appends to errorFile.log and lets the program continue. Activity is
' appended to insg_Log.log through Log_Log.
Imports System.IO
Imports System.Net
Imports System.Text

Public Class Main_Frm

    ''Declaration des variables
    ''------------------------------------------------------------------------------------
    Dim AppDir As String = Application.StartupPath & "\"
    ''' <summary>
    ''' Each path is built on the one above it, so moving the ins-ds folder means changing only
    ''' RepGame. Every folder field keeps its trailing backslash, so file names are appended to it
    ''' directly.
    ''' </summary>
    Dim AppDirFiles As String = AppDir & "insg_files\"
    Dim RepGame As String = AppDir & "ins-ds\"
    Dim MapCycle As String = RepGame & "insurgency\"
    Dim ServerCFG As String = MapCycle & "cfg\"
    ''' <summary>
    ''' Holds the outcome of the last VerifyConfig call: 0 means every check passed and 1 means one
    ''' failed. Callers read it right after calling VerifyConfig, so the two must stay in that
    ''' order.
    ''' </summary>
    Dim VerifyConfigResult As Integer = 0
    ''' <summary>
    ''' Holds the server executable name, filled from the X64 checkbox just before a command line is
    ''' built.
    ''' </summary>
    Dim X3264 As String = ""
    ''' <summary>
    ''' Holds " -usercon" when an RCON password is entered and is empty otherwise; the leading space
    ''' lets it be concatenated straight into the command line.
    ''' </summary>
    Dim RconUse As String = ""
    Dim WorkshopUse As String = ""
    ''' <summary>
    ''' These five folders feed the matching Files submenus in ConfigLoadDirectory; the Logs and
    ''' Maps folders carry no trailing backslash because they are passed only to Directory.Exists
    ''' and GetFiles.
    ''' </summary>
    Dim InsgDir_Racine As String = RepGame
    Dim InsgDir_Logs As String = RepGame & "logs"
    Dim InsgDir_Insurgency As String = MapCycle
    Dim InsgDir_Cfg As String = ServerCFG
    Dim InsgDir_Maps As String = MapCycle & "maps"
    ''' <summary>
    ''' The update check downloads its version file into the user's temp folder.
    ''' </summary>
    Dim FolderTemp As String = System.Environment.GetEnvironmentVariable("temp")
    ''' <summary>
    ''' Local version number; the update checks compare it with the integer read from the downloaded
    ''' file.
    ''' </summary>
    Dim VersionUpdt As String = "4"
    Dim NameSoft As String = "InsgAdmin"
    ''' <summary>
    ''' Receives the downloaded version after CInt conversion; text that is not a number throws in
    ''' the conversion and ends in AlertERROR.
    ''' </summary>
    Dim VerifUpdateWeb As Integer
    Dim NameFihUpdtSave As String = "updatInsgAdmin.ini"
    Dim AdressFihUpdt As String = "http://toolsite.example/2016/updt/" & NameFihUpdtSave
    Dim SiteUpdt As String = "http://toolsite.example/?page_id=281"
    ''' <summary>
    ''' Message and caption strings for the update dialogs, shared by UpdateVerif, UpdateVerifClik
    ''' and AnnonceUpdate.
    ''' </summary>
    Dim messageUPDT As String = "No update"
    Dim messageUPDTerror As String = "You are not connected to internet. Verify update is not possible."
    Dim message As String = "Update For " & NameSoft & " available, download now ?"
    Dim caption As String = "Update For " & NameSoft
    Dim messageVerifUpdt As String = "Verify update"

    ''MAIN LOAD APPLICATION
    ''-----------------------------------------------------------------------------------
    Private Sub Main_Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The update check runs before anything else. If the user accepts an update, AnnonceUpdate
        ' ends the process, and nothing below is logged or loaded.
        UpdateVerif()

        Log_Log("START InsgAdmin")
        ' ConfigLoadDirectory runs before OpnConf. It creates any missing files in insg_files and
        ' wires the menu items, and then OpnConf fills the controls from the saved configuration.
        ConfigLoadDirectory()
        OpnConf()

    End Sub


    ''Hide Password when Pass PWD_Txt.UseSystemPasswordChar = True
    ''------------------------------------------------------------------------------------
    Private Sub Main_Frm_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' Moving the pointer over the form re-masks both password boxes. This pairs with the
        ' MouseMove handlers on each box, which unmask it, so a password shows only while the
        ' pointer is over its own field.
        RconPWD_Txt.UseSystemPasswordChar = True
        ServerPWD_Txt.UseSystemPasswordChar = True
    End Sub

    ''Clic on List in ListBox for Game Mode
    ''------------------------------------------------------------------------------------
    Private Sub GameMod_Cbx_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GameMod_Cbx.SelectedIndexChanged
        Try
            ' The list is cleared first so that switching between COOP and PVP replaces the modes
            ' instead of appending to them.
            GameMod_Lst.Items.Clear()
            ' Only the exact text "COOP" selects the coop list; any other combo text, including an
            ' empty one, loads the PVP list.
            If GameMod_Cbx.Text = "COOP" Then
                GameMod_Lst.Items.AddRange(File.ReadAllLines(AppDirFiles & "insg_game_mode_coop.txt"))
            Else
                GameMod_Lst.Items.AddRange(File.ReadAllLines(AppDirFiles & "insg_game_mode_pvp.txt"))
            End If
        Catch ex As Exception
            AlertERROR("GameMod_Cbx_SelectedIndexChanged", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''START SERVER
    ''-----------------------------------------------------------------------------------

    Private Sub StartServer_Btn_Click(sender As Object, e As EventArgs) Handles StartServer_Btn.Click

        Try
            ' Fills VerifyConfigResult, which is tested below. A failed check has already shown
            ' its own message box.
            VerifyConfig()

            ' X3264 and RconUse are recomputed here only to build the status text; the workshop
            ' flag is not included in it.
            If X64_Chk.Checked = True Then
                X3264 = "srcds_x64.exe"
            Else
                X3264 = "srcds.exe"
            End If

            If Not RconPWD_Txt.Text = "" Then
                RconUse = " -usercon"
            Else
                RconUse = ""
            End If

            If VerifyConfigResult = 0 Then
                ' The command actually started is the saved ServerStart.bat. Control changes made
                ' since the last Save appear in the label but do not run until the config is saved
                ' again.
                If File.Exists(AppDir & "ServerStart.bat") Then
                    Log_Log("START GAME SERVER")
                    Status_Lbl.Text = "start ins-ds\" & X3264 & RconUse & " +maxplayers " & MaxPlayer_Cbx.Text & " -console -port " & ServerPort_Txt.Text & " +map " & MapSelect_Lbl.Text & " mp_coop_lobbysize 8"
                    Process.Start(AppDir & "ServerStart.bat")
                End If
            End If

        Catch ex As Exception
            AlertERROR("StartServer_Btn_Click", ex.Message & "--" & ex.GetType.ToString)
        End Try

    End Sub

    ''Save config
    ''-----------------------------------------------------------------------------------
    Private Sub SaveConfig_Btn_Click(sender As Object, e As EventArgs) Handles SaveConfig_Btn.Click

        ' Nothing is written unless every check passes. The three files are then written in order:
        ' form state, game config, and the batch file.
        VerifyConfig()

        If VerifyConfigResult = 0 Then
            Create_Insg_Cnf()
            Create_Server_Cfg()
            ' In custom mode, Create_Bat_Server writes whatever is currently in SortiBatFile_Txt,
            ' so it must run before that text box is reloaded below.
            Create_Bat_Server()

            ' The batch file is read back into the text box so the box shows exactly what Start
            ' will run, and so later custom edits start from that file.
            If File.Exists(AppDir & "ServerStart.bat") Then
                SortiBatFile_Txt.Text = ""
                Dim reader As New StreamReader(AppDir & "ServerStart.bat")
                SortiBatFile_Txt.Text = reader.ReadToEnd()
                reader.Close()
            End If

            MessageBox.Show("Config Files save", "InsgAdmin", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''create insg_cnf.txt
    ''-----------------------------------------------------------------------------------
    Private Sub Create_Insg_Cnf()
        Try

            ' The file is deleted and then reopened with AppendText so it is rewritten from
            ' scratch instead of growing on each save.
            If File.Exists(AppDirFiles & "\insg_cnf.txt") Then
                File.Delete(AppDirFiles & "\insg_cnf.txt")
            End If

            Dim Build_Insg_Cnf As StreamWriter
            Build_Insg_Cnf = File.AppendText(AppDirFiles & "\insg_cnf.txt")

            ' The line order is a fixed contract with OpnConf, which reads the lines by index: 0
            ' hostname, 1 port, 2 RCON password, 3 server password, 4 X64/X32, 5 max players, 6
            ' mapcycle file, 7 map, 8 Workshop_ON/OFF. Reordering these writes requires the same
            ' change there.
            Build_Insg_Cnf.Write(Hostname_Txt.Text & vbCrLf)
            Build_Insg_Cnf.Write(ServerPort_Txt.Text & vbCrLf)
            Build_Insg_Cnf.Write(RconPWD_Txt.Text & vbCrLf)
            Build_Insg_Cnf.Write(ServerPWD_Txt.Text & vbCrLf)
            If X64_Chk.Checked = True Then
                Build_Insg_Cnf.Write("X64" & vbCrLf)
            Else
                Build_Insg_Cnf.Write("X32" & vbCrLf)
            End If
            Build_Insg_Cnf.Write(MaxPlayer_Cbx.Text & vbCrLf)
            Build_Insg_Cnf.Write(GameSelect_Lbl.Text & vbCrLf)
            Build_Insg_Cnf.Write(MapSelect_Lbl.Text & vbCrLf)
            If Workshop_Chk.Checked = True Then
                Build_Insg_Cnf.Write("Workshop_ON" & vbCrLf)
            Else
                Build_Insg_Cnf.Write("Workshop_OFF" & vbCrLf)
            End If
            Build_Insg_Cnf.WriteLine()
            Build_Insg_Cnf.Close()

            Log_Log("CREATE insg_cnf.txt")

        Catch ex As Exception
            AlertERROR("Create_Insg_Cnf", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''create server.cfg
    ''-----------------------------------------------------------------------------------
    Private Sub Create_Server_Cfg()
        Try

            ' In custom mode, server.cfg is left untouched; hostname, passwords and map cycle are
            ' then only stored in insg_cnf.txt, while port, players, map and architecture still
            ' reach the game through the batch file.
            If CustServer_CFG_Chk.Checked = True Then
                Message_Msg("You are clicked ""Custom Server.cfg"" checkbox, server.cfg file do not change, include [Hostname], [Rcon password], [Server password], [Map cycle] and your personal custom. Only [Max player], [Server port], [Map start], [x32 or x64] and [Rcon] enable/disable are change.")
            Else

                ' As with insg_cnf.txt, the old file is removed so the rewrite starts from an
                ' empty file.
                If File.Exists(ServerCFG & "\server.cfg") Then
                    File.Delete(ServerCFG & "\server.cfg")
                End If

                Dim Build_Server_Cfg As StreamWriter
                Build_Server_Cfg = File.AppendText(ServerCFG & "\server.cfg")

                ' The first three values come from the form and are wrapped in quotes for the
                ' game's config parser. Text typed with a double quote in it is written as is.
                Build_Server_Cfg.Write("hostname                               """ & Hostname_Txt.Text & """            // server name" & vbCrLf)
                Build_Server_Cfg.Write("rcon_password                          """ & RconPWD_Txt.Text & """		    // remote console access password" & vbCrLf)
                Build_Server_Cfg.Write("sv_password                            """ & ServerPWD_Txt.Text & """		   // server password" & vbCrLf)
                ' GameSelect_Lbl holds a mapcycle file name chosen in GameMod_Lst_Click, for
                ' example mapcycle_push.txt.
                Build_Server_Cfg.Write("""mapcyclefile""" & " 						""" & GameSelect_Lbl.Text & """" & vbCrLf)
                ' Everything from here down is a fixed set of game settings written the same way
                ' on every save.
                Build_Server_Cfg.Write("""sv_minrate""                         ""30000""   // recommended minimum rate" & vbCrLf)
                Build_Server_Cfg.Write("""mp_friendlyfire""					""1""		// friendly fire" & vbCrLf)
                Build_Server_Cfg.Write("""mp_tkpunish""						""1""		// How to punish team killing ( 0 = none, 1 = warning, 2 = kill )" & vbCrLf)
                Build_Server_Cfg.Write("""sv_hud_deathmessages""				""0""		// death messages" & vbCrLf)
                Build_Server_Cfg.Write("""sv_hud_scoreboard_show_kd""			""1""		// show k:d on scoreboard" & vbCrLf)
                Build_Server_Cfg.Write("""sv_hud_targetindicator""				""1""		// show friendly player names when looking at them" & vbCrLf)
                Build_Server_Cfg.Write("""mp_timer_pregame""					""10""	    // timer for the pre-game(before the game starts, usually after map" & vbCrLf)
                Build_Server_Cfg.Write("""mp_timer_preround""					""15""	    // timer for the pre-round mp_restartround 1)" & vbCrLf)
                Build_Server_Cfg.Write("""mp_timer_postround""					""15""	    // timer for the post-round (after the round starts)" & vbCrLf)
                Build_Server_Cfg.Write("""mp_timer_postgame""					""21""	    // timer for the post-game (at the end of a game / map rotation)" & vbCrLf)
                Build_Server_Cfg.Write("""ins_bot_quota""						""12""	    // if set higher than 0, the server will add this many bots to each team" & vbCrLf)
                Build_Server_Cfg.Write("""sv_deadvoice""						""0""		// enabling this will allow the dead and living to VOIP each other" & vbCrLf)
                Build_Server_Cfg.Write("""sv_deadchat""							""0""		// enabling this will allow the dead and living to chat text each other" & vbCrLf)
                Build_Server_Cfg.Write("""sv_deadchat_team""					""1""		// is deadchat limited to just your team?" & vbCrLf)

                Build_Server_Cfg.WriteLine()
                Build_Server_Cfg.Close()

                Log_Log("CREATE server.cfg")

            End If
        Catch ex As Exception
            AlertERROR("Create_Server_Cfg", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''create ServerStart.bat
    ''-----------------------------------------------------------------------------------
    Private Sub Create_Bat_Server()
        Try

            ' The old batch file is deleted before either branch runs; the custom branch does not
            ' read the file back, because it takes its content from the text box.
            If File.Exists(AppDir & "\ServerStart.bat") Then
                File.Delete(AppDir & "\ServerStart.bat")
            End If

            ' In custom mode, the text box content becomes the whole batch file, plus a trailing
            ' blank line, with no check of what it contains.
            If CustomStartBat_Chk.Checked = True Then

                Dim Build_Bat_Server_Custom As StreamWriter
                Build_Bat_Server_Custom = File.AppendText(AppDir & "\ServerStart.bat")

                Build_Bat_Server_Custom.Write(SortiBatFile_Txt.Text & vbCrLf)
                Build_Bat_Server_Custom.WriteLine()
                Build_Bat_Server_Custom.Close()

                Log_Log("CREATE Custom ServerStart.bat")

            Else
                ' The three flags are recomputed from the current controls, so the batch file
                ' never depends on values left in the fields by an earlier Start click.
                If X64_Chk.Checked = True Then
                    X3264 = "srcds_x64.exe"
                Else
                    X3264 = "srcds.exe"
                End If

                If Not RconPWD_Txt.Text = "" Then
                    RconUse = " -usercon"
                Else
                    RconUse = ""
                End If

                If Workshop_Chk.Checked = True Then
                    WorkshopUse = " -workshop"
                Else
                    WorkshopUse = ""
                End If

                Dim Build_Bat_Server As StreamWriter
                Build_Bat_Server = File.AppendText(AppDir & "\ServerStart.bat")

                Build_Bat_Server.Write("@echo off" & vbCrLf)
                ' For example, with X64 checked, an RCON password set, 16 players, port 27015,
                ' workshop on and map ministry, this writes: start ins-ds\srcds_x64.exe -usercon
                ' +maxplayers 16 -console -port 27015 -workshop +map ministry mp_coop_lobbysize 8.
                Build_Bat_Server.Write("start ins-ds\" & X3264 & RconUse & " +maxplayers " & MaxPlayer_Cbx.Text & " -console -port " & ServerPort_Txt.Text & WorkshopUse & " +map " & MapSelect_Lbl.Text & " mp_coop_lobbysize 8" & vbCrLf)

                Build_Bat_Server.WriteLine()
                Build_Bat_Server.Close()

                Log_Log("CREATE ServerStart.bat")
            End If
        Catch ex As Exception
            AlertERROR("Create_Bat_Server", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub


    ''VerifyConfig
    ''-----------------------------------------------------------------------------------
    Private Sub VerifyConfig()
        Try

            ' The result is reset on every call so that a failure from an earlier attempt does not
            ' block a now-valid form.
            VerifyConfigResult = 0
            ' The checks stop at the first failure, so the user sees one message per attempt, in
            ' the order hostname, port, players, mode and map.
            If Hostname_Txt.Text = "" Then
                Message_Msg("Select Hostname")
                VerifyConfigResult = 1
                Exit Sub
            End If
            If ServerPort_Txt.Text = "" Then
                Message_Msg("Select Server Port")
                VerifyConfigResult = 1
                Exit Sub
            End If
            ' "Max Player" and "..." are the placeholder texts the controls show before a choice
            ' is made; the map label is also emptied when a new game mode is picked.
            If MaxPlayer_Cbx.Text = "Max Player" Then
                Message_Msg("Choice Max Player")
                VerifyConfigResult = 1
                Exit Sub
            End If
            If GameSelect_Lbl.Text = "..." Then
                Message_Msg("Select Game Mode")
                VerifyConfigResult = 1
                Exit Sub
            End If
            ' The map check is last, so it needs no Exit Sub to skip later checks.
            If MapSelect_Lbl.Text = "..." Or MapSelect_Lbl.Text = "" Then
                Message_Msg("Clic on List Map for Select a Map to Start")
                VerifyConfigResult = 1
            End If

        Catch ex As Exception
            AlertERROR("VerifyConfig", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''X64_Chk
    ''-----------------------------------------------------------------------------------
    Private Sub X64_Chk_Click(sender As Object, e As EventArgs) Handles X64_Chk.Click
        ' The two architecture checkboxes behave like a radio pair: clicking either one checks it
        ' and clears the other, even if it was already checked.
        X64_Chk.Checked = True
        X32_Chk.Checked = False
    End Sub

    ''X32_Chk
    ''-----------------------------------------------------------------------------------
    Private Sub X32_Chk_Click(sender As Object, e As EventArgs) Handles X32_Chk.Click
        ' This mirrors X64_Chk_Click so that exactly one architecture stays selected after any
        ' click.
        X32_Chk.Checked = True
        X64_Chk.Checked = False
    End Sub

    ''Install_Serv_Mnu
    ''-----------------------------------------------------------------------------------
    Private Sub InstallServ_Mnu_Click(sender As Object, e As EventArgs) Handles InstallServ_Mnu.Click
        Try

            Dim InstallServMess As String = "Install Insurgency Server?"
            Dim InstallServCaption As String = "Install Server"

            ' The install script runs only after a Yes answer, and it is started without waiting
            ' for it to finish.
            If MessageBox.Show(InstallServMess, InstallServCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Log_Log("START steamcmd INSTALL SERVER")
                Process.Start(AppDir & "insg_install_server.bat")
            End If
        Catch ex As Exception
            AlertERROR("InstallServ_Mnu_Click", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''Submenu FilesMAIN
    ''-----------------------------------------------------------------------------------
    Private Sub MnuMnu_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim NomFihOpen As String

        Try
            ' Every Files menu item carries the full path of its file in Tag, set in
            ' ConfigLoadDirectory; this one handler serves all of them.
            NomFihOpen = CType(sender, ToolStripItem).Tag

            FileOpenName_Txt.Text = NomFihOpen

            If FileOpenName_Txt.Text <> "" Then

                ' Items whose file was deleted after the menu was built are ignored without a
                ' message.
                If IO.File.Exists(FileOpenName_Txt.Text) Then

                    Dim ProcessEditor As New Process()

                    With ProcessEditor.StartInfo
                        .FileName = AppDir & "Editor.exe"
                        ' The path is wrapped in quotes so that folder names with spaces reach the
                        ' editor as a single argument.
                        .Arguments = "/input=""" & FileOpenName_Txt.Text & """"
                        .WindowStyle = ProcessWindowStyle.Normal
                    End With

                    ProcessEditor.Start()
                    ' Close frees this form's handle to the process; it does not end the editor.
                    ProcessEditor.Close()

                End If

            End If


        Catch ex As Exception
            AlertERROR("MnuMnu_Click", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''Admin tools -- Verify Update
    ''-----------------------------------------------------------------------------------
    Private Sub VerifyUpdt_Mnu_Click(sender As Object, e As EventArgs) Handles VerifyUpdt_Mnu.Click
        ' Unlike the startup check, the menu check also confirms when no update is found.
        UpdateVerifClik()
    End Sub

    ''MAIN_MENU
    ''-----------------------------------------------------------------------------------
    Private Sub Exit_Mnu_Click(sender As Object, e As EventArgs) Handles Exit_Mnu.Click
        End
    End Sub

    ''' <summary>
    ''' Opens the tool's site in the default browser; a failure to launch goes to AlertERROR.
    ''' </summary>
    Private Sub About_Mnu_Click(sender As Object, e As EventArgs) Handles About_Mnu.Click
        Try

            ' Process.Start with a web address hands it to the system's default handler.
            Process.Start("https://toolsite.example")

        Catch ex As Exception
            AlertERROR("About_Mnu_Click", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''ConfigLoadDirectory
    ''-----------------------------------------------------------------------------------
    Private Sub ConfigLoadDirectory()
        Try

            'Add Subscribed workshop File and open subscribed_file_ids.txt
            'Add Id Map Workshop
            If Not File.Exists(MapCycle & "subscribed_file_ids.txt") Then
                ' A missing file is created empty and closed at once, so the editor can open it.
                ' Both branches attach the same Tag and handler, which means the item works
                ' whether or not the file existed.
                File.Create(MapCycle & "subscribed_file_ids.txt").Close()
                With AddMapId_Mnu
                    .Tag = MapCycle & "subscribed_file_ids.txt"
                    AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                End With
            Else
                With AddMapId_Mnu
                    .Tag = MapCycle & "subscribed_file_ids.txt"
                    AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                End With
            End If

            ' This menu item is wired only when the install script exists; otherwise clicking it
            ' does nothing.
            If File.Exists(AppDir & "insg_install_server.bat") Then
                With OpnInstServ_Mnu
                    .Tag = AppDir & "insg_install_server.bat"
                    AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                End With
            End If

            'Creer insg_files\insg_log.log
            If Not File.Exists(AppDirFiles & "insg_Log.log") Then
                ' The activity log is created here if missing, and Log_Log appends to it from then
                ' on.
                File.Create(AppDirFiles & "insg_Log.log").Close()
                With OpnLog_Mnu
                    .Tag = AppDirFiles & "insg_Log.log"
                    AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                End With
            Else
                With OpnLog_Mnu
                    .Tag = AppDirFiles & "insg_Log.log"
                    AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                End With
            End If

            'Creer insg_files\errorFile.log 
            If Not File.Exists(AppDirFiles & "\errorFile.log") Then
                ' The error log is created up front so that the Files menu item and AlertERROR's
                ' open prompt always find a file.
                File.Create(AppDirFiles & "\errorFile.log").Close()
                With OpnErrorfile_Mnu
                    .Tag = AppDirFiles & "\errorFile.log"
                    AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                End With
            Else
                With OpnErrorfile_Mnu
                    .Tag = AppDirFiles & "\errorFile.log"
                    AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                End With
            End If

            'Verification Existance des repertoires
            If Directory.Exists(InsgDir_Racine) Then

                Log_Log("ConfigLoadDirectory")
                ' The Files menu is enabled only when the ins-ds folder exists; otherwise its
                ' submenus stay empty.
                FilesMain_Mnu.Enabled = True

                ' Only files directly in each folder are listed, not files in subfolders. Each
                ' becomes a submenu item labelled with its name and tagged with its full path for
                ' MnuMnu_Click.
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(InsgDir_Racine, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                    Dim NomFihListDirInsgRacine As String = Path.GetFileName(foundFile)
                    With InsgDir_Racine_Mnu.DropDownItems.Add(NomFihListDirInsgRacine)
                        .Tag = foundFile
                        AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                    End With
                Next
            End If

            ' The remaining folders are scanned the same way and independently, so one missing
            ' folder does not stop the others from being listed.
            If Directory.Exists(InsgDir_Logs) Then
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(InsgDir_Logs, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                    Dim NomFihListDirInsgLogs As String = Path.GetFileName(foundFile)
                    With InsgDir_Logs_Mnu.DropDownItems.Add(NomFihListDirInsgLogs)
                        .Tag = foundFile
                        AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                    End With
                Next
            End If

            If Directory.Exists(InsgDir_Insurgency) Then
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(InsgDir_Insurgency, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                    Dim NomFihListDirInsgInsurgency As String = Path.GetFileName(foundFile)
                    With InsgDir_Insurgency_Mnu.DropDownItems.Add(NomFihListDirInsgInsurgency)
                        .Tag = foundFile
                        AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                    End With
                Next
            End If

            If Directory.Exists(InsgDir_Cfg) Then
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(InsgDir_Cfg, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                    Dim NomFihListDirInsgCfg As String = Path.GetFileName(foundFile)
                    With InsgDir_Cfg_Mnu.DropDownItems.Add(NomFihListDirInsgCfg)
                        .Tag = foundFile
                        AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                    End With
                Next
            End If

            If Directory.Exists(InsgDir_Maps) Then
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(InsgDir_Maps, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                    Dim NomFihListDirInsgMaps As String = Path.GetFileName(foundFile)
                    With InsgDir_Maps_Mnu.DropDownItems.Add(NomFihListDirInsgMaps)
                        .Tag = foundFile
                        AddHandler .Click, New EventHandler(AddressOf MnuMnu_Click)
                    End With
                Next
            End If

        Catch ex As Exception
            AlertERROR("ConfigLoadDirectory", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''OpnConf
    ''-----------------------------------------------------------------------------------
    Private Sub OpnConf()
        Try

            'Fill Max Player Combobox
            Dim i As Integer
            ' Player counts 1 to 32 are added as integers; their text is what gets saved and later
            ' restored into the combo.
            For i = 1 To 32
                MaxPlayer_Cbx.Items.Add(i)
            Next

            ' Without a saved config, the controls keep their designer defaults. The placeholder
            ' texts then make VerifyConfig reject a save until the user fills them.
            If File.Exists(AppDirFiles & "\insg_cnf.txt") Then
                ' Reading relies on the nine-line layout written by Create_Insg_Cnf. A file with
                ' fewer lines throws on the first missing index, and the fields read before that
                ' keep their values.
                Conf_Lst.Items.AddRange(File.ReadAllLines(AppDirFiles & "\insg_cnf.txt"))

                Hostname_Txt.Text = Conf_Lst.Items(0).ToString
                ServerPort_Txt.Text = Conf_Lst.Items(1).ToString
                RconPWD_Txt.Text = Conf_Lst.Items(2).ToString
                ServerPWD_Txt.Text = Conf_Lst.Items(3).ToString
                ' Any value other than "X64" selects the 32-bit executable.
                If Conf_Lst.Items(4).ToString = "X64" Then
                    X64_Chk.Checked = True
                Else
                    X32_Chk.Checked = True
                    X64_Chk.Checked = False
                End If
                MaxPlayer_Cbx.Text = Conf_Lst.Items(5).ToString
                GameSelect_Lbl.Text = Conf_Lst.Items(6).ToString
                MapSelect_Lbl.Text = Conf_Lst.Items(7).ToString
                If Conf_Lst.Items(8).ToString = "Workshop_ON" Then
                    Workshop_Chk.Checked = True
                Else
                    Workshop_Chk.Checked = False
                End If
            End If

            If File.Exists(AppDir & "ServerStart.bat") Then
                Dim reader As New StreamReader(AppDir & "ServerStart.bat")
                ' The box shows the current batch file so that, in custom mode, the user edits the
                ' file that actually runs.
                SortiBatFile_Txt.Text = reader.ReadToEnd()
                reader.Close()
            End If

        Catch ex As Exception
            AlertERROR("OpnConf", ex.Message & "--" & ex.GetType.ToString)
        End Try

    End Sub

    ''CLIC_GameMod_Lst , 
    ''-----------------------------------------------------------------------------------
    Private Sub GameMod_Lst_Click(sender As Object, e As EventArgs) Handles GameMod_Lst.Click
        Try

            ' The map list and the chosen map are reset together, so the map check in VerifyConfig
            ' forces a new pick for the new mode.
            MapMod_Lst.Items.Clear()
            MapSelect_Lbl.Text = ""
            ' Each known mode name loads its mapcycle file from the insurgency folder and stores
            ' the file name for server.cfg and insg_cnf.txt. An unlisted name leaves the map list
            ' empty and GameSelect_Lbl unchanged. A missing mapcycle file throws and ends in
            ' AlertERROR.
            Select Case GameMod_Lst.Text
                Case "Ambush"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_ambush.txt"))
                    GameSelect_Lbl.Text = "mapcycle_ambush.txt"
                Case "Firefight"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_comp_firefight.txt"))
                    GameSelect_Lbl.Text = "mapcycle_comp_firefight.txt"
                Case "Flashpoint"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_flashpoint.txt"))
                    GameSelect_Lbl.Text = "mapcycle_flashpoint.txt"
                Case "Infiltrate"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_infiltrate.txt"))
                    GameSelect_Lbl.Text = "mapcycle_infiltrate.txt"
                Case "Occupy"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_occupy.txt"))
                    GameSelect_Lbl.Text = "mapcycle_occupy.txt"
                Case "Push"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_push.txt"))
                    GameSelect_Lbl.Text = "mapcycle_push.txt"
                Case "Skirmish"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_comp_skirmish.txt"))
                    GameSelect_Lbl.Text = "mapcycle_comp_skirmish.txt"
                Case "Strike"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_strike.txt"))
                    GameSelect_Lbl.Text = "mapcycle_strike.txt"
                Case "Checkpoint"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_checkpoint.txt"))
                    GameSelect_Lbl.Text = "mapcycle_checkpoint.txt"
                Case "Conquer"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_conquer.txt"))
                    GameSelect_Lbl.Text = "mapcycle_conquer.txt"
                Case "Hunt"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_hunt.txt"))
                    GameSelect_Lbl.Text = "mapcycle_hunt.txt"
                Case "Survival"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_survival.txt"))
                    GameSelect_Lbl.Text = "mapcycle_survival.txt"
                Case "Outpost"
                    MapMod_Lst.Items.AddRange(File.ReadAllLines(MapCycle & "mapcycle_outpost.txt"))
                    GameSelect_Lbl.Text = "mapcycle_outpost.txt"
            End Select

        Catch ex As Exception
            AlertERROR("GameMod_Lst_Click", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''CLIC_MapMod_Lst List_Map_Server
    ''-----------------------------------------------------------------------------------
    Private Sub MapMod_Lst_Click(sender As Object, e As EventArgs) Handles MapMod_Lst.Click
        ' The clicked list line becomes the +map argument of the batch file, unchanged.
        MapSelect_Lbl.Text = MapMod_Lst.Text
    End Sub

    ''Log_Log
    ''-----------------------------------------------------------------------------------
    Private Sub Log_Log(ByVal Log_Str As String)
        Try

            Dim Log_File As StreamWriter
            ' AppendText creates the file if it is missing, so logging works even before
            ' ConfigLoadDirectory has run.
            Log_File = File.AppendText(AppDirFiles & "insg_Log.log")
            ' Each entry is one line: the current date and time in the machine's format, " -- ",
            ' then the message.
            Log_File.Write(Date.Now & " -- " & Log_Str & vbCrLf)
            Log_File.Close()

        Catch ex As Exception
            AlertERROR("Log_Log", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''Fonction message Msg_
    ''-----------------------------------------------------------------------------------
    Private Sub Message_Msg(ByVal Msg_Msg As String)
        ' Shared information box used by VerifyConfig and Create_Server_Cfg.
        MessageBox.Show(Msg_Msg, "InsgAdmin", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''OP PWD_Txt.UseSystemPasswordChar False to display Password 
    ''-----------------------------------------------------------------------------------
    Private Sub RconPWD_Txt_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RconPWD_Txt.MouseMove
        ' Unmasks the RCON password while the pointer is over its box; the form's MouseMove masks
        ' it again.
        RconPWD_Txt.UseSystemPasswordChar = False
    End Sub

    Private Sub ServerPWD_Txt_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ServerPWD_Txt.MouseMove
        ServerPWD_Txt.UseSystemPasswordChar = False
    End Sub

    ''************************************************************************************
    'Verification et comparaison de la version 
    'Verify update
    ''-----------------------------------------------------------------------------------
    Private Sub UpdateVerif()

        ' The earlier download is removed before the Try block, so a failure here is not caught
        ' inside this method.
        If (File.Exists(FolderTemp & "\" & NameFihUpdtSave)) Then
            Kill(FolderTemp & "\" & NameFihUpdtSave)
        End If

        Try

            My.Computer.Network.DownloadFile(AdressFihUpdt, FolderTemp & "\" & NameFihUpdtSave)

            Using reader As New StreamReader(FolderTemp & "\" & NameFihUpdtSave, Encoding.Default)
                ' The whole file is read as one integer, for example "5". Surrounding whitespace
                ' is tolerated by CInt, but any other text throws and goes to the general catch.
                VerifUpdateWeb = CInt(reader.ReadToEnd())
            End Using

            ' Any difference triggers the announcement, whether the remote number is higher or
            ' lower than VersionUpdt.
            If VerifUpdateWeb <> VersionUpdt Then
                AnnonceUpdate()
            End If

        Catch ex As WebException
            ' The empty file left in the temp folder is deleted by the next check before it
            ' downloads.
            File.Create(FolderTemp & "\" & NameFihUpdtSave).Close()
            ' Only network failures get this message; other failures go to AlertERROR.
            MessageBox.Show(messageUPDTerror, messageVerifUpdt, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            AlertERROR("UpdateVerif", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    'Verify update
    ''-----------------------------------------------------------------------------------
    Private Sub UpdateVerifClik()

        If (File.Exists(FolderTemp & "\" & NameFihUpdtSave)) Then
            ' Same flow as UpdateVerif, but it uses File.Delete and reports the up-to-date case to
            ' the user.
            File.Delete(FolderTemp & "\" & NameFihUpdtSave)
        End If

        Try

            My.Computer.Network.DownloadFile(AdressFihUpdt, FolderTemp & "\" & NameFihUpdtSave)

            Using reader As New StreamReader(FolderTemp & "\" & NameFihUpdtSave, Encoding.Default)
                VerifUpdateWeb = CInt(reader.ReadToEnd())
            End Using

            If VerifUpdateWeb <> VersionUpdt Then
                AnnonceUpdate()
            Else
                MessageBox.Show(messageUPDT, messageVerifUpdt, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As WebException
            ' An empty placeholder file is left behind, as in UpdateVerif, and the next check
            ' deletes it before downloading.
            File.Create(FolderTemp & "\" & NameFihUpdtSave).Close()
            MessageBox.Show(messageUPDTerror, messageVerifUpdt, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            AlertERROR("UpdateVerifClik", ex.Message & "--" & ex.GetType.ToString)
        End Try
    End Sub

    ''Affiche annonce et download update
    ''-----------------------------------------------------------------------------------
    Private Sub AnnonceUpdate()
        Dim reponseEXIT As DialogResult

        ' The question is asked outside the Try block, so only launching the page and ending the
        ' program are guarded.
        reponseEXIT = MessageBox.Show(message, caption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        Try

            If reponseEXIT = DialogResult.Yes Then
                ' After the download page opens, End stops the program at once, without running
                ' the form's closing events.
                Process.Start(SiteUpdt)
                End
            End If

        Catch ex As Exception
            ' This is the only AlertERROR call that leaves out the exception type.
            AlertERROR("AnnonceUpdate", ex.Message)
        End Try

    End Sub

    '------------------------------------------------------------------------------------
    '' Fonction d'alerte error.
    '------------------------------------------------------------------------------------
    '' numERROR = emplacement de l'erreur.
    '' NotifERROR = Message de l'erreur.
    '------------------------------------------------------------------------------------
    Public Function AlertERROR(ByVal numERROR As String, ByVal NotifERROR As String) As String

        ' Appends the section name and message to errorFile.log, then offers to open that file. It
        ' returns the section name unchanged; its callers discard it.
        Dim messageERROR As String
        ' Every handler in the form funnels its exceptions here, passing its own name as the
        ' section and the message plus the exception type as the text.
        Dim captionERROR As String = "InsgAdmin - Error -"

        messageERROR = "Error! The program will continue." & vbCrLf & "Open, error log file?" & vbCrLf & "[" & AppDirFiles & "\errorFile.log]"

        ' Write error
        '-------------------------------------------------------------------------------------
        Dim errorFile As StreamWriter
        ' Each error is appended as a block framed by dashed lines, with the timestamp, section
        ' and message, so the file keeps the full history.
        errorFile = File.AppendText(AppDirFiles & "\errorFile.log")
        errorFile.Write("----------------------------------------------------------------------------------")
        errorFile.WriteLine()
        errorFile.Write("Date: [ " & DateTime.Now & " ] | InsgAdmin - Main_Frm")
        errorFile.WriteLine()
        errorFile.Write("Error section [ " & numERROR & " ]")
        errorFile.WriteLine()
        errorFile.Write("Error message:" & vbCrLf & NotifERROR)
        errorFile.WriteLine()
        errorFile.Write("----------------------------------------------------------------------------------")
        errorFile.WriteLine()
        errorFile.Close()

        ' The user can open the log in the default program for .log files; either answer returns
        ' to the failed handler, which then ends normally.
        Dim reponseERROR As DialogResult = MessageBox.Show(messageERROR, captionERROR, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If reponseERROR = DialogResult.Yes Then
            System.Diagnostics.Process.Start(AppDirFiles & "\errorFile.log")
        End If

        ' Return the name of the section
        '------------------------------------------------------------------------------------
        Return numERROR

    End Function

End Class
