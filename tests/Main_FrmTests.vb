''' <summary>The jobs of Main_Frm, one test each, then the rules they rest on.</summary>
Public Class Main_FrmTests
    Implements IDisposable

    ''' <summary>
    ''' Paths relative to AppDir, where the tests' folder holds insg_files and ins-ds; Saved is the
    ''' "caption|text" entry that Dialogs records for the box a successful save shows.
    ''' </summary>
    Const Cnf As String = "insg_files/insg_cnf.txt"
    Const Bat As String = "ServerStart.bat"
    Const LogFile As String = "insg_files/insg_Log.log"
    Const ServerCfg As String = "ins-ds/insurgency/cfg/server.cfg"
    Const Saved As String = "InsgAdmin|Config Files save"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test: it removes the
    ''' saved config, script, logs and subscribed ids so no test sees another's files. Serve("4")
    ''' resets the served version and the proxy that UpdateCheck changes.
    ''' </summary>
    Public Sub New()
        For Each Name As String In {Cnf, Bat, LogFile, "insg_files/errorFile.log", "ins-ds/insurgency/subscribed_file_ids.txt"}
            File.Delete(AppDir & Name)
        Next
        Serve("4")
    End Sub

    ''' <summary>
    ''' Closes every form the test opened; the open forms are copied to a list first, because
    ''' disposing a form changes Application.OpenForms while it is being enumerated.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            Frm.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Sets every field that VerifyConfig_StopsSave checks, plus both passwords, so Save passes
    ''' validation; the mapcycle and map labels are written directly rather than chosen by clicks.
    ''' </summary>
    Private Sub Fill(ByVal F As Main_Frm)
        F.Hostname_Txt.Text = "Test server"
        F.ServerPort_Txt.Text = "27015"
        F.RconPWD_Txt.Text = "secret"
        F.ServerPWD_Txt.Text = "join"
        F.MaxPlayer_Cbx.Text = "16"
        F.GameSelect_Lbl.Text = "mapcycle_push.txt"
        F.MapSelect_Lbl.Text = "market"
    End Sub

    ''' <summary>
    ''' YesTo is left empty, so every box shown during the save is answered No.
    ''' </summary>
    Private Function Save(ByVal F As Main_Frm) As List(Of String)
        Return Dialogs(Sub() F.SaveConfig_Btn.PerformClick())
    End Function

    ''' <summary>
    ''' A log line is a date, " -- ", then the action; a missing log counts as not logged instead of
    ''' throwing.
    ''' </summary>
    Private Function Logged(ByVal Action As String) As Boolean
        Return File.Exists(AppDir & LogFile) AndAlso Lines(LogFile).Any(Function(L) L.EndsWith(" -- " & Action))
    End Function

    <Fact>
    Public Sub Start_LogsListsTheServerFilesAndReloadsTheSavedConfig()
        ' The saved config's line order is hostname, port, rcon and server passwords,
        ' architecture, max players, mapcycle, map, workshop flag; "X32" and "Workshop_ON" are
        ' expected to tick boxes rather than fill text.
        File.WriteAllLines(AppDir & Cnf, {"Saved server", "27016", "rc", "sp", "X32", "12", "mapcycle_hunt.txt", "heights", "Workshop_ON"})
        File.WriteAllText(AppDir & Bat, "@echo off")
        Dim Shown As List(Of String) = Nothing
        ' Shown is empty because the site serves "4", so no update box appears at start.
        Dim F As Main_Frm = Open(Shown)

        Assert.Empty(Shown)
        Assert.True(Logged("START InsgAdmin"))
        Assert.True(F.FilesMain_Mnu.Enabled)
        For Each Listed In {(F.InsgDir_Racine_Mnu, "README.txt"), (F.InsgDir_Logs_Mnu, "L1201000.log"), (F.InsgDir_Insurgency_Mnu, "mapcycle_push.txt"),
                            (F.InsgDir_Cfg_Mnu, "server.cfg"), (F.InsgDir_Maps_Mnu, "ministry.bsp")}
            Assert.Contains(Listed.Item2, Listed.Item1.DropDownItems.Cast(Of ToolStripItem).Select(Function(I) I.Text))
        Next
        Assert.Equal({"Saved server", "27016", "rc", "sp", "12", "mapcycle_hunt.txt", "heights"},
                     {F.Hostname_Txt.Text, F.ServerPort_Txt.Text, F.RconPWD_Txt.Text, F.ServerPWD_Txt.Text, F.MaxPlayer_Cbx.Text, F.GameSelect_Lbl.Text, F.MapSelect_Lbl.Text})
        Assert.True(F.X32_Chk.Checked)
        Assert.False(F.X64_Chk.Checked)
        Assert.True(F.Workshop_Chk.Checked)
        Assert.Equal("@echo off", F.SortiBatFile_Txt.Text)
        Assert.Equal(Enumerable.Range(1, 32), F.MaxPlayer_Cbx.Items.Cast(Of Integer))
    End Sub

    <Fact>
    Public Sub UpdateCheck_ComparesTheServedNumberWithVersion4()
        Dim F As Main_Frm = Open()
        Dim Offer As String = "Update For InsgAdmin|Update For InsgAdmin available, download now ?"
        ' The constructor served "4", the current version, so the check answers that there is no
        ' update.
        Assert.Equal({"Verify update|No update"}, Dialogs(Sub() F.VerifyUpdt_Mnu.PerformClick()))

        ' Serving "5" brings the offer both from the menu and when a new form opens.
        Serve("5")
        Assert.Equal({Offer}, Dialogs(Sub() F.VerifyUpdt_Mnu.PerformClick()))
        Dim AtStart As List(Of String) = Nothing
        Open(AtStart)
        Assert.Equal({Offer}, AtStart)
        ' A served text that is not a plain number is expected to end in the error box.
        Serve("Version 4")
        Open(AtStart)
        Assert.StartsWith("InsgAdmin - Error -|", AtStart.Single())

        ' This proxy on port 1 of loopback is meant to leave the site unreachable; the next test's
        ' constructor restores SiteProxy.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1")
        Assert.Equal({"Verify update|You are not connected to internet. Verify update is not possible."}, Dialogs(Sub() F.VerifyUpdt_Mnu.PerformClick()))
    End Sub

    <Fact>
    Public Sub GameType_FillsTheModeListFromItsFile()
        Dim F As Main_Frm = Open()
        F.GameMod_Cbx.SelectedItem = "COOP"
        ' Both mode lists are expected in alphabetical order.
        Assert.Equal({"Checkpoint", "Conquer", "Hunt", "Outpost", "Survival"}, F.GameMod_Lst.Items.Cast(Of String))
        F.GameMod_Cbx.SelectedItem = "PVP"
        Assert.Equal({"Ambush", "Firefight", "Flashpoint", "Infiltrate", "Occupy", "Push", "Skirmish", "Strike"}, F.GameMod_Lst.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub GameMode_FillsTheMapListFromItsMapcycle()
        Dim F As Main_Frm = Open()
        ' Fill chose "market", yet the save at the end asks for a map, so clicking a mode is
        ' expected to leave no map chosen.
        Fill(F)
        F.GameMod_Cbx.SelectedItem = "PVP"
        F.GameMod_Lst.SelectedItem = "Push"
        ' Setting SelectedItem does not raise Click, so the handler is run through Raise.
        Raise(F.GameMod_Lst, "Click")
        Assert.Equal(Lines("ins-ds/insurgency/mapcycle_push.txt"), F.MapMod_Lst.Items.Cast(Of String))
        Assert.Equal("mapcycle_push.txt", F.GameSelect_Lbl.Text)
        Assert.Equal({"InsgAdmin|Clic on List Map for Select a Map to Start"}, Save(F))
    End Sub

    <Fact>
    Public Sub MapClick_PutsTheMapInMapStart()
        Dim F As Main_Frm = Open()
        ' The map list is filled by hand, so no mapcycle file is read here.
        F.MapMod_Lst.Items.AddRange({"market", "panj"})
        F.MapMod_Lst.SelectedItem = "panj"
        Raise(F.MapMod_Lst, "Click")
        Assert.Equal("panj", F.MapSelect_Lbl.Text)
    End Sub

    <Fact>
    Public Sub X32AndX64_ExactlyOneIsTicked()
        Dim F As Main_Frm = Open()
        ' X32 is clicked twice to show that clicking a ticked box keeps it ticked; X64 then takes
        ' the tick over.
        For Each Clicked In {F.X32_Chk, F.X32_Chk, F.X64_Chk}
            Raise(Clicked, "Click")
            Assert.Equal({True, False}, {Clicked, If(Clicked Is F.X32_Chk, F.X64_Chk, F.X32_Chk)}.Select(Function(C) C.Checked))
        Next
    End Sub

    <Fact>
    Public Sub SaveConfig_WritesTheThreeFilesShowsTheScriptAndLogsEach()
        Dim F As Main_Frm = Open()
        Fill(F)
        Assert.Equal({Saved}, Save(F))

        ' X64 is the default when X32 is never clicked; ReadAllLines yields the final "" only when
        ' an empty line follows Workshop_OFF.
        Assert.Equal({"Test server", "27015", "secret", "join", "X64", "16", "mapcycle_push.txt", "market", "Workshop_OFF", ""}, Lines(Cnf))
        Dim Cfg As String() = Lines(ServerCfg)
        ' StartsWith allows whatever follows the quoted value; each key is padded to the same
        ' column.
        Assert.StartsWith("hostname                               ""Test server""", Cfg(0))
        Assert.StartsWith("rcon_password                          ""secret""", Cfg(1))
        Assert.Equal("""mapcyclefile"" 						""mapcycle_push.txt""", Cfg(3))
        ' -usercon appears because an rcon password is set, and -workshop is absent because the
        ' box is unticked; compare the X32 script in the last test.
        Assert.Equal({"@echo off", "start ins-ds\srcds_x64.exe -usercon +maxplayers 16 -console -port 27015 +map market mp_coop_lobbysize 8", ""}, Lines(Bat))
        ' The text box is expected to hold exactly the script that was written.
        Assert.Equal(File.ReadAllText(AppDir & Bat), F.SortiBatFile_Txt.Text)
        For Each Action As String In {"CREATE insg_cnf.txt", "CREATE server.cfg", "CREATE ServerStart.bat"}
            ' Single requires each file's CREATE entry to be logged exactly once.
            Dim Line As String = Lines(LogFile).Single(Function(L) L.EndsWith(" -- " & Action))
            Assert.True(Date.TryParse(Line.Substring(0, Line.IndexOf(" -- ")), New Date))
        Next
    End Sub

    <Fact>
    Public Sub StartServer_WritesTheStatusLineOnlyWithASavedScript()
        Dim F As Main_Frm = Open()
        Fill(F)
        ' With no script on disk, starting shows no box and leaves Status_Lbl empty.
        Assert.Empty(Dialogs(Sub() F.StartServer_Btn.PerformClick()))
        Assert.Equal("", F.Status_Lbl.Text)

        ' Only the script's presence matters: the status line shows the command built from the
        ' fields, not this file's text.
        File.WriteAllText(AppDir & Bat, "@echo off")
        Dialogs(Sub() F.StartServer_Btn.PerformClick())
        Assert.Equal("start ins-ds\srcds_x64.exe -usercon +maxplayers 16 -console -port 27015 +map market mp_coop_lobbysize 8", F.Status_Lbl.Text)
        Assert.True(Logged("START GAME SERVER"))
    End Sub

    <Fact>
    Public Sub InstallServer_AsksThenLogs()
        Dim F As Main_Frm = Open()
        ' The first box is answered No, so nothing may be logged yet.
        Assert.Equal({"Install Server|Install Insurgency Server?"}, Dialogs(Sub() F.InstallServ_Mnu.PerformClick()))
        Assert.False(Logged("START steamcmd INSTALL SERVER"))
        ' The "Install Server" caption is answered Yes, which starts the logged install.
        Dialogs(Sub() F.InstallServ_Mnu.PerformClick(), "Install Server")
        Assert.True(Logged("START steamcmd INSTALL SERVER"))
    End Sub

    <Fact>
    Public Sub MenuEntries_OpenTheirFileInTheEditor()
        Dim F As Main_Frm = Open()
        Dim ReadMe As ToolStripItem = F.InsgDir_Racine_Mnu.DropDownItems.Cast(Of ToolStripItem).Single(Function(I) I.Text = "README.txt")
        For Each Entry In {(ReadMe, "README.txt"), (F.AddMapId_Mnu, "subscribed_file_ids.txt"), (F.OpnInstServ_Mnu, "insg_install_server.bat")}
            Entry.Item1.PerformClick()
            ' Editor.exe takes its file from /input=, which WaitForEditor matches.
            Dim Editor As Process = WaitForEditor(Entry.Item2)
            Assert.NotNull(Editor)
            ' Killing the process skips the editor's FormClosing handler, so the opened file is
            ' not rewritten.
            Editor.Kill()
        Next
    End Sub

    ''' <summary>The editor started for FileName, found by its command line.</summary>
    Private Function WaitForEditor(ByVal FileName As String) As Process
        ' Polls up to 100 times at 100 ms, about ten seconds, because the editor starts
        ' asynchronously.
        For Attempt As Integer = 1 To 100
            ' On Linux each numeric folder under /proc is a running process id.
            For Each Proc As String In Directory.GetDirectories("/proc").Select(AddressOf Path.GetFileName).Where(Function(P) P.All(AddressOf Char.IsDigit))
                Dim Args As String() = {}
                Try
                    ' cmdline holds the arguments separated by NUL; a process that exits before it
                    ' is read throws IOException and is skipped.
                    Args = File.ReadAllText("/proc/" & Proc & "/cmdline").Split(ChrW(0))
                Catch ex As IOException
                End Try
                If Args.Any(Function(A) A.EndsWith("Editor.exe")) AndAlso Args.Any(Function(A) A.StartsWith("/input=") AndAlso A.EndsWith(FileName)) Then
                    Return Process.GetProcessById(CInt(Proc))
                End If
            Next
            Threading.Thread.Sleep(100)
        Next
        ' Nothing makes the caller's Assert.NotNull fail.
        Return Nothing
    End Function

    <Fact>
    Public Sub PasswordBoxes_ShowTheirTextOnlyUnderThePointer()
        Dim F As Main_Frm = Open()
        ' A move with no button pressed at point (1,1).
        Dim Moved As New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)
        Raise(F.RconPWD_Txt, "MouseMove", Moved)
        Raise(F.ServerPWD_Txt, "MouseMove", Moved)
        ' Hovering over each box shows its text; moving over the form itself is expected to hide
        ' both again.
        Assert.False(F.RconPWD_Txt.UseSystemPasswordChar Or F.ServerPWD_Txt.UseSystemPasswordChar)
        Raise(F, "MouseMove", Moved)
        Assert.True(F.RconPWD_Txt.UseSystemPasswordChar And F.ServerPWD_Txt.UseSystemPasswordChar)
    End Sub

    <Fact>
    Public Sub HandledError_IsAppendedToErrorFileAndOffered()
        Dim F As Main_Frm = Open()
        F.GameMod_Cbx.SelectedItem = "PVP"
        F.GameMod_Lst.SelectedItem = "Push"
        Dim Mapcycle As String = AppDir & "ins-ds/insurgency/mapcycle_push.txt"
        ' Moving the mapcycle away makes the click's read fail; Finally puts it back even when the
        ' assertion fails, since other tests read it.
        File.Move(Mapcycle, Mapcycle & ".away")
        Try
            Dim Shown As List(Of String) = Dialogs(Sub() Raise(F.GameMod_Lst, "Click"))
            ' The box is answered No, so the error log is not opened.
            Assert.StartsWith("InsgAdmin - Error -|Error! The program will continue." & vbCrLf & "Open, error log file?", Shown.Single())
        Finally
            File.Move(Mapcycle & ".away", Mapcycle)
        End Try
        Dim Report As String = File.ReadAllText(AppDir & "insg_files/errorFile.log")
        ' The report names the failing handler and the exception type.
        Assert.Contains("Error section [ GameMod_Lst_Click ]", Report)
        Assert.Contains("System.IO.FileNotFoundException", Report)
    End Sub

    <Fact>
    Public Sub VerifyConfig_StopsSaveAtTheFirstMissingFieldAndWritesNothing()
        Dim F As Main_Frm = Open()
        ' Steps follow the order in which the save checks the fields; each Mend fills the field
        ' just reported, so the next save reaches the following check.
        Dim Steps As (Message As String, Mend As Action)() = {
            ("Select Hostname", Sub() F.Hostname_Txt.Text = "Test server"),
            ("Select Server Port", Sub() F.ServerPort_Txt.Text = "27015"),
            ("Choice Max Player", Sub() F.MaxPlayer_Cbx.Text = "16"),
            ("Select Game Mode", Sub() F.GameSelect_Lbl.Text = "mapcycle_push.txt"),
            ("Clic on List Map for Select a Map to Start", Sub() F.MapSelect_Lbl.Text = "market")}
        For Each Check In Steps
            Assert.Equal({"InsgAdmin|" & Check.Message}, Save(F))
            ' A save stopped by a check writes neither the config nor the script.
            Assert.False(File.Exists(AppDir & Cnf) Or File.Exists(AppDir & Bat))
            Check.Mend()
        Next
        Assert.Equal({Saved}, Save(F))
    End Sub

    <Fact>
    Public Sub CustomServerCfg_KeepsTheFile()
        ' Content that a normal save would replace.
        File.WriteAllText(AppDir & ServerCfg, "// kept")
        Dim F As Main_Frm = Open()
        Fill(F)
        F.CustServer_CFG_Chk.Checked = True
        Dim Shown As List(Of String) = Save(F)
        ' The warning comes first, then the usual saved box; server.cfg keeps its content while
        ' the config is still written.
        Assert.StartsWith("InsgAdmin|You are clicked ""Custom Server.cfg"" checkbox, server.cfg file do not change", Shown(0))
        Assert.Equal(Saved, Shown(1))
        Assert.Equal("// kept", File.ReadAllText(AppDir & ServerCfg))
        Assert.True(File.Exists(AppDir & Cnf))
    End Sub

    <Fact>
    Public Sub CustomCommand_WritesTheScriptAsTyped()
        Dim F As Main_Frm = Open()
        Fill(F)
        F.CustomStartBat_Chk.Checked = True
        ' With CustomStartBat_Chk ticked, the text box content is written as the script instead of
        ' a generated command.
        F.SortiBatFile_Txt.Text = "@echo off" & vbCrLf & "start ins-ds\srcds.exe -custom"
        Assert.Equal({Saved}, Save(F))
        Assert.Equal({"@echo off", "start ins-ds\srcds.exe -custom", ""}, Lines(Bat))
    End Sub

    <Fact>
    Public Sub Script_HasUserconOnlyWithRconPasswordAndWorkshopOnlyWhenTicked()
        Dim F As Main_Frm = Open()
        Fill(F)
        F.RconPWD_Txt.Text = ""
        F.Workshop_Chk.Checked = True
        ' Clicking X32 selects srcds.exe; with no rcon password -usercon is dropped, and -workshop
        ' sits just before +map.
        Raise(F.X32_Chk, "Click")
        Assert.Equal({Saved}, Save(F))
        Assert.Equal("start ins-ds\srcds.exe +maxplayers 16 -console -port 27015 -workshop +map market mp_coop_lobbysize 8", Lines(Bat)(1))
    End Sub

End Class
