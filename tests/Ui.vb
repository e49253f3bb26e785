''' <summary>
''' Opens Main_Frm as the program does, raises its controls' events as a person would and answers
''' the message boxes it shows. The update site is the stand-in, served from a folder on loopback.
''' </summary>
Module Ui

    Public ReadOnly AppDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"
    Public ReadOnly Site As String = Path.Combine(Path.GetTempPath(), "insgadmin-tests", "site")
    Public ReadOnly SiteProxy As WebProxy

    Sub New()
        Directory.CreateDirectory(Path.Combine(Site, "2016", "updt"))
        Environment.SetEnvironmentVariable("temp", Path.GetDirectoryName(Site))
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        Call New Threading.Thread(Sub() UpdateSite.UpdateSite.Serve(Listener, Site)) With {.IsBackground = True}.Start()
        SiteProxy = New WebProxy("http://127.0.0.1:" & CType(Listener.LocalEndpoint, IPEndPoint).Port)
    End Sub

    ''' <summary>Sets the version number that the update site serves.</summary>
    Sub Serve(ByVal Version As String)
        File.WriteAllText(Path.Combine(Site, "2016", "updt", "updatInsgAdmin.ini"), Version)
        WebRequest.DefaultWebProxy = SiteProxy
    End Sub

    ''' <summary>
    ''' The test host, not InsgAdmin.exe, is the process here, so Application.StartupPath names the
    ''' host's folder. Each path that the form built on it is moved to the tests' folder, where the
    ''' build laid insg_files, ins-ds and Editor.exe as beside the program.
    ''' </summary>
    Function Open(Optional ByRef Shown As List(Of String) = Nothing) As Main_Frm
        Dim Frm As New Main_Frm
        Dim Host As String = Application.StartupPath & "\"
        For Each Field As FieldInfo In GetType(Main_Frm).GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim Value As String = TryCast(Field.GetValue(Frm), String)
            If Value IsNot Nothing AndAlso Value.StartsWith(Host) Then Field.SetValue(Frm, AppDir & Value.Substring(Host.Length))
        Next
        Shown = Dialogs(Sub() Frm.Show())
        Return Frm
    End Function

    ''' <summary>
    ''' Runs Act, answering each message box it shows Yes when its caption is YesTo and No
    ''' otherwise. Returns "caption|text" of each box in order.
    ''' </summary>
    Function Dialogs(ByVal Act As Action, Optional ByVal YesTo As String = "") As List(Of String)
        Dim Shown As New List(Of String)
        Dim Tick As New Timer With {.Interval = 50}
        AddHandler Tick.Tick, Sub()
                                  For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name = "MessageBoxForm").ToList()
                                      Shown.Add(Box.Text & "|" & Box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                                      Box.DialogResult = If(Box.Text = YesTo, DialogResult.Yes, DialogResult.No)
                                  Next
                              End Sub
        Tick.Start()
        Try
            Act()
        Finally
            Tick.Dispose()
        End Try
        Return Shown
    End Function

    ''' <summary>Raises a control's event (Click, MouseMove...) through its protected On method.</summary>
    Sub Raise(ByVal Ctl As Control, ByVal EventName As String, Optional ByVal Args As EventArgs = Nothing)
        GetType(Control).GetMethod("On" & EventName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl, {If(Args, EventArgs.Empty)})
    End Sub

    Function Lines(ByVal RelativePath As String) As String()
        Return File.ReadAllLines(AppDir & RelativePath)
    End Function

End Module
