''' <summary>Install, run and uninstall, run as a user does: the installer is a process of its own.</summary>
Public Class SetupTests
    ''' <summary>Ux_Ok's centre in Form_Main: Panel_Out at (2, 2), Panel_Down at (0, 266), Ux_Ok at (242, 0), 74 × 30.</summary>
    Private Shared ReadOnly Ok As New Size(281, 283)
    ''' <summary>
    ''' It is matched as text against the firewall state, so its spelling, ".\" included, must match
    ''' what the installer writes.
    ''' </summary>
    Private Shared ReadOnly Program As String = FileIO.SpecialDirectories.ProgramFiles & ".\" & "SampleApp"

    ''' <summary>
    ''' The uninstall entry. Mono keeps HKEY_LOCAL_MACHINE in files, and a process that has opened a key goes on
    ''' reading its own copy of it, so what the installer and uninstaller processes write is read from its file.
    ''' </summary>
    Private Shared Function Entry() As Dictionary(Of String, String)
        ' No file is read as no uninstall entry.
        Dim Stored As String = "/etc/mono/registry/LocalMachine/software/microsoft/windows/currentversion/uninstall/sample app/values.xml"
        If Not IO.File.Exists(Stored) Then Return Nothing
        ' Each value element becomes name → text; a repeated name would make ToDictionary throw.
        Return XDocument.Load(Stored).Root.Elements("value").ToDictionary(Function(Value) Value.Attribute("name").Value, Function(Value) Value.Value)
    End Function

    Private Shared Function Start(ByVal Path As String, ByVal Arguments As String) As Process
        ' Work as the working directory is where the tests look for the shortcuts afterwards.
        Return Process.Start(New ProcessStartInfo(Path, Arguments) With {.UseShellExecute = False, .WorkingDirectory = Work})
    End Function

    ''' <summary>Starts the installer, clicks 설치 and waits for its last step.</summary>
    Private Shared Function Install() As Process
        Dim Installer As Process = Start(GetType(Form_Main).Assembly.Location, "")
        Try
            ClickIn("zenletro 설치 관리자", Ok)
            ' The firewall rule is taken as the install's last step, so waiting for it means the
            ' install has run through.
            Assert.True(Pump(Function() State("firewall").Contains(Program & "\Sample.exe"), 60))
        Catch
            ' A failed wait kills the installer so that no window is left for the next test, then
            ' rethrows.
            Installer.Kill()
            Throw
        End Try
        ' The extra two seconds let the installer settle after writing its last step.
        Pump(Function() False, 2)
        Return Installer
    End Function

    ''' <summary>Starts the uninstaller that the uninstall entry names, clicks 제거 and waits for it to end.</summary>
    Private Shared Function Uninstall() As TimeSpan
        ' UninstallString is the quoted path followed by -uninstall, so splitting "\"C:\x.exe\"
        ' -uninstall" on quotes gives "", "C:\x.exe", " -uninstall"; the path is item 1.
        Dim Uninstaller As Process = Start(Entry()("UninstallString").Split(""""c)(1), "-uninstall")
        Try
            ClickIn("zenletro 제거 관리자", Ok)
            ' The time runs from the click to the exit, and the uninstall test checks it against 5
            ' to 60 seconds.
            Dim Watch As Stopwatch = Stopwatch.StartNew()
            Assert.True(Uninstaller.WaitForExit(60000))
            Return Watch.Elapsed
        Finally
            If Not Uninstaller.HasExited Then Uninstaller.Kill()
        End Try
    End Function

    <Fact>
    Public Sub Install_writes_files_shortcuts_uninstaller_registry_service_and_rule()
        Dim Installer As Process = Install()
        Try
            ' Each file resource comes back as bytes and must match the installed file byte for
            ' byte.
            Assert.Equal(Resource_UI.ResourceManager.GetObject("Sample"), IO.File.ReadAllBytes(Program & "\Sample.exe"))
            Assert.Equal(Resource_UI.ResourceManager.GetObject("ReadMe"), IO.File.ReadAllBytes(Program & "\ReadMe.txt"))
            ' One shortcut sits in the group folder and one stands alone, both under Work.
            For Each Link As String In {"Sample App\Sample App.lnk", "Sample App.lnk"}
                Assert.Contains("TargetPath=" & Program & "\Sample.exe", IO.File.ReadAllText(IO.Path.Combine(Work, Link)))
            Next
            Dim Values As Dictionary(Of String, String) = Entry()
            ' Sorting the names makes the check independent of the order in which the values are
            ' stored.
            Assert.Equal({"DisplayIcon", "DisplayName", "DisplayVersion", "Publisher", "UninstallString", "URLInfoAbout"}, Values.Keys.OrderBy(Function(Name) Name))
            Assert.Equal({"Sample App", "1.0.0", "Sample Company", "http://localhost/"}, {Values("DisplayName"), Values("DisplayVersion"), Values("Publisher"), Values("URLInfoAbout")})
            Dim Uninstaller As String = Values("DisplayIcon")
            ' The uninstaller must be a byte-for-byte copy of the installer's own program.
            Assert.Equal(IO.File.ReadAllBytes(GetType(Form_Main).Assembly.Location), IO.File.ReadAllBytes(Uninstaller))
            Assert.Equal("""" & Uninstaller & """ -uninstall", Values("UninstallString"))
            Dim UninstallLink As String = IO.File.ReadAllText(IO.Path.Combine(Work, "Sample App\Sample App 제거 .lnk"))
            ' CRs are dropped so the line pair matches whether the file was written with CRLF or
            ' LF endings.
            Assert.Contains("TargetPath=" & Uninstaller & vbLf & "Arguments=-uninstall", UninstallLink.Replace(vbCr, ""))
            ' The service may reach RUNNING after the install's last step, so its state is polled.
            Assert.True(Pump(Function() State("services").Contains("SampleService" & vbTab & "RUNNING"), 10))
            Assert.Contains("Sample App 1.0" & vbTab & "in" & vbTab & "allow" & vbTab & Program & "\Sample.exe", State("firewall"))
        Finally
            ' The installer is killed, then uninstalled, so the next test finds nothing installed.
            Installer.Kill()
            Uninstall()
        End Try
    End Sub

    <Fact>
    Public Sub Run_starts_the_installed_program_and_closes_the_installer()
        Dim Installer As Process = Install()
        Try
            ' After a finished install, the same button is expected to start the program and end
            ' the installer.
            ClickIn("zenletro 설치 관리자", Ok)
            Assert.True(Installer.WaitForExit(20000))
            Assert.NotNull(Window("Sample App"))
        Finally
            ' pkill -f matches the whole command line; the '.' in the pattern is a regex wildcard,
            ' so it matches the path separator before Sample.exe.
            Process.Start("pkill", "-f SampleApp.Sample.exe").WaitForExit()
            Uninstall()
        End Try
    End Sub

    <Fact>
    Public Sub Uninstall_removes_rule_service_registry_shortcuts_and_folder_then_closes()
        ' Only the installed state matters here, so the installer is ended at once.
        Install().Kill()
        Dim Took As TimeSpan = Uninstall()
        Assert.InRange(Took.TotalSeconds, 5, 60)
        Assert.DoesNotContain("Sample.exe", State("firewall"))
        Assert.DoesNotContain("SampleService", State("services"))
        Assert.Null(Entry())
        Assert.False(IO.Directory.Exists(IO.Path.Combine(Work, "Sample App")))
        Assert.False(IO.File.Exists(IO.Path.Combine(Work, "Sample App.lnk")))
        Assert.False(IO.Directory.Exists(Program))
    End Sub

    ''' <summary>Clicks Ux_Ok of the shown form, and once its failed run has started Timer_End, stops it and returns the message's lines.</summary>
    Private Shared Function FailedRun(ByVal Main As Form_Main) As String()
        Dim Lines As String() = Nothing
        ' The message opens modally during the run, so the answer is armed before the click.
        WhenOpen(Of Form_Message)(Sub(Message)
                                      Lines = {Message.Label_Up.Text, Message.Label_01.Text, Message.Label_02.Text}
                                      Press(Message, "Return")
                                  End Sub)
        Click(Main.Ux_Ok)
        ' An enabled Timer_End marks the failed run as finished; turning it off keeps its handler
        ' from running while the test inspects the form.
        Assert.True(Pump(Function() Main.Timer_End.Enabled, 60))
        Main.Timer_End.Enabled = False
        Return Lines
    End Function

    <Fact>
    Public Sub Failed_uninstall_step_shows_the_message()
        Dim Main As New Form_Main
        Main.Show()
        ' xInstall is shared module state, so setting it to False makes this form's run take the
        ' uninstall path.
        xInstall = False
        Try
            ' Nothing is installed, so deleting the program folder fails.
            Assert.Equal({"알림", "프로그램 제거중 오류가 발생했습니다.", "제거를 중지합니다."}, FailedRun(Main))
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Failed_install_shows_the_message_then_rolls_back()
        Dim Main As New Form_Main
        Main.Show()
        ' File is shared with the installer code; "Broken" has no comma and so no target name,
        ' which the test expects to fail the install after its earlier steps.
        File.Add("Broken")
        Try
            Assert.Equal({"알림", "프로그램 설치중 오류가 발생했습니다.", "설치를 중지합니다."}, FailedRun(Main))
            ' After the failure, the close button must be usable again, and the entry and the
            ' service must be rolled back.
            Assert.True(Main.Ux_Close.Enabled)
            Assert.Null(Entry())
            Assert.DoesNotContain("SampleService", State("services"))
        Finally
            Main.Dispose()
            ' A folder left by the failed install is removed so that later tests start without it.
            If IO.Directory.Exists(Program) Then IO.Directory.Delete(Program, True)
        End Try
    End Sub
End Class
