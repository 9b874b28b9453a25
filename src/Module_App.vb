Module Module_App

#Region "설정"
    ''' <summary>
    ''' False when the program was started with -uninstall, as the uninstall entry and shortcut start it.
    ''' </summary>
    Public xInstall As Boolean = True
    Public Title, Folder, Run, LinkGroup, LinkName, UninstallName, Version, Company, WebSite As String
    Public ServiceFile, ServiceName, FirewallFile As String
    ''' <summary>
    ''' Each entry is "resourceKey,targetName", in the order the ini gives them.
    ''' </summary>
    Public File As New List(Of String)

    ''' <summary>
    ''' The ini travels inside the program (Resource_UI.Setup), since the uninstaller is only a copy of the .exe.
    ''' </summary>
    Public Sub ReadIni()
        ReadIni(Resource_UI.Setup)
        xInstall = Not Environment.GetCommandLineArgs().Skip(1).Contains("-uninstall")
    End Sub

    ''' <summary>
    ''' Reads "Key=Value" lines; [sections] and ; comments are skipped. A key that the ini leaves out reads "".
    ''' </summary>
    Public Sub ReadIni(ByVal Ini As String)
        Dim Values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        File.Clear()
        For Each Line As String In Split(Ini.Replace(vbCr, ""), vbLf)
            Dim At As Integer = InStr(Line, "=")
            If At = 0 OrElse Line.StartsWith(";") OrElse Line.StartsWith("[") Then Continue For
            Dim Key As String = Trim(Left(Line, At - 1))
            Dim Value As String = Trim(Mid(Line, At + 1))
            If String.Equals(Key, "File", StringComparison.OrdinalIgnoreCase) Then
                File.Add(Value)
            Else
                Values(Key) = Value
            End If
        Next
        Dim Read = Function(Key As String) If(Values.ContainsKey(Key), Values(Key), "")
        Title = Read("Title")
        Folder = Read("Folder")
        Run = Read("Run")
        LinkGroup = Read("LinkGroup")
        LinkName = Read("LinkName")
        UninstallName = Read("UninstallName")
        Version = Read("Version")
        Company = Read("Company")
        WebSite = Read("WebSite")
        ServiceFile = Read("ServiceFile")
        ServiceName = Read("ServiceName")
        FirewallFile = Read("FirewallFile")
    End Sub
#End Region

#Region "창"
    ''' <summary>
    ''' While the left mouse button is held, the window of that handle follows the mouse.
    ''' </summary>
    Public Sub xDrag(ByVal Handle As IntPtr)
        Dim Window As Control = Control.FromHandle(Handle)
        Dim Grip As New Size(Cursor.Position.X - Window.Left, Cursor.Position.Y - Window.Top)
        Do While Control.MouseButtons = MouseButtons.Left
            Window.Location = Cursor.Position - Grip
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Returns after that many milliseconds while the forms keep painting and answering.
    ''' </summary>
    Public Sub Delay(ByVal Milliseconds As Integer)
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do While Watch.ElapsedMilliseconds < Milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

    ''' <summary>
    ''' A copy of the image drawn at that opacity (0 to 1).
    ''' </summary>
    Public Function SetOpacity(ByVal Source As Image, ByVal Opacity As Single) As Image
        Dim Result As New Bitmap(Source.Width, Source.Height)
        Dim Matrix As New Imaging.ColorMatrix With {.Matrix33 = Opacity}
        Using Attributes As New Imaging.ImageAttributes, Canvas As Graphics = Graphics.FromImage(Result)
            Attributes.SetColorMatrix(Matrix)
            Canvas.DrawImage(Source, New Rectangle(0, 0, Source.Width, Source.Height), 0, 0, Source.Width, Source.Height, GraphicsUnit.Pixel, Attributes)
        End Using
        Return Result
    End Function

    ''' <summary>
    ''' Opens Form_Message over Owner and returns when it closes.
    ''' </summary>
    Public Sub ShowMessage(ByVal Owner As Form, ByVal Caption As String, ByVal Line1 As String, ByVal Line2 As String, ByVal AutoClose As Boolean)
        Dim Message As New Form_Message
        Message.Label_Up.Text = Caption
        Message.Label_01.Text = Line1
        Message.Label_02.Text = Line2
        Message.AutoClose = AutoClose
        Message.ShowDialog(Owner)
    End Sub
#End Region

#Region "시스템"
    ''' <summary>
    ''' Starts that program with those arguments and does not wait for it.
    ''' </summary>
    Public Sub ProcessRun(ByVal Path As String, ByVal Arguments As String)
        Process.Start(Path, Arguments)
    End Sub

    ''' <summary>
    ''' Ends every running process of that name (a file name less its extension).
    ''' </summary>
    Public Sub ProcessEnd(ByVal Name As String)
        For Each Running As Process In Process.GetProcessesByName(Name)
            Running.Kill()
            Running.WaitForExit()
        Next
    End Sub

    ''' <summary>
    ''' Stops the Windows service of that name.
    ''' </summary>
    Public Sub ServiceEnd(ByVal Name As String)
        RunCommand("sc", "stop """ & Name & """")
    End Sub

    ''' <summary>
    ''' Makes a shortcut at LinkPath that starts TargetPath with Arguments and shows the icon of IconPath.
    ''' </summary>
    Public Sub CreateLink(ByVal LinkPath As String, ByVal TargetPath As String, ByVal IconPath As String, ByVal Arguments As String)
        Dim Shell As Object = CreateObject("WScript.Shell")
        Dim Link As Object = Shell.CreateShortcut(LinkPath)
        Link.TargetPath = TargetPath
        Link.Arguments = Arguments
        Link.IconLocation = IconPath
        Link.Save()
    End Sub

    ''' <summary>
    ''' Writes a value of a key under HKEY_LOCAL_MACHINE, making the key when it is missing.
    ''' </summary>
    Public Sub WriteData(ByVal Key As String, ByVal Name As String, ByVal Value As String)
        Using Data As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(Key)
            Data.SetValue(Name, Value)
        End Using
    End Sub

    ''' <summary>
    ''' Deletes a key under HKEY_LOCAL_MACHINE with all it holds.
    ''' </summary>
    Public Sub DeleteData(ByVal Key As String)
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(Key, False)
    End Sub

    ''' <summary>
    ''' Lets the program take incoming connections, under a rule of that name.
    ''' </summary>
    Public Sub OnFirewall(ByVal RuleName As String, ByVal Program As String)
        RunCommand("netsh", "advfirewall firewall add rule name=""" & RuleName & """ dir=in action=allow program=""" & Program & """ enable=yes")
    End Sub

    ''' <summary>
    ''' Deletes every firewall rule of the program.
    ''' </summary>
    Public Sub OffFirewall(ByVal Program As String)
        RunCommand("netsh", "advfirewall firewall delete rule name=all program=""" & Program & """")
    End Sub

    ''' <summary>
    ''' Runs a system command with no window and waits for it to end.
    ''' </summary>
    Private Sub RunCommand(ByVal FileName As String, ByVal Arguments As String)
        Dim Info As New ProcessStartInfo(FileName, Arguments) With {.UseShellExecute = False, .CreateNoWindow = True}
        Process.Start(Info).WaitForExit()
    End Sub
#End Region

End Module
