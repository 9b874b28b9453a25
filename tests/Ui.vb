<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as a user does, under the X display: xdotool moves the pointer, clicks and
''' presses keys, and xwininfo finds the windows of the installer when it runs as a process of its own.
''' </summary>
Module Ui
    ''' <summary>The working folder of the installer and uninstaller processes (shortcuts land here).</summary>
    Public ReadOnly Work As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "setup-tests")).FullName

    ''' <summary>Starts xdotool and does not wait: Mono's ShowDialog hangs when its form closes inside a nested DoEvents.</summary>
    Public Function Xdo(ByVal Arguments As String) As Process
        Return Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False})
    End Function

    Public Function Pump(ByVal Done As Func(Of Boolean), ByVal Seconds As Double) As Boolean
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        Do Until Done() OrElse Watch.Elapsed.TotalSeconds > Seconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return Done()
    End Function

    Public Function Center(ByVal Target As Control) As Point
        Return Target.PointToScreen(New Point(Target.Width \ 2, Target.Height \ 2))
    End Function

    ''' <summary>Moves the pointer there once the window has had time to map, coming from beside it.</summary>
    Public Function MoveTo(ByVal At As Point) As String
        Return $"sleep 0.3 mousemove {At.X + 1} {At.Y} sleep 0.1 mousemove {At.X} {At.Y}"
    End Function

    Public Function ClickAt(ByVal At As Point) As Process
        Return Xdo(MoveTo(At) & " click 1")
    End Function

    Public Sub Click(ByVal Target As Control)
        ClickAt(Center(Target))
    End Sub

    Public Sub Press(ByVal Target As Form, ByVal Key As String)
        Xdo(MoveTo(Center(Target)) & " key " & Key)
    End Sub

    ''' <summary>Once a form of that type shows (a dialog's own loop keeps running), does the action on it.</summary>
    Public Sub WhenOpen(Of T As Form)(ByVal Action As Action(Of T))
        Dim Poll As New Timer With {.Interval = 200}
        AddHandler Poll.Tick, Sub()
                                  Dim Found As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(Open) Open.Visible)
                                  If Found Is Nothing Then Return
                                  Poll.Stop()
                                  Action(Found)
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>The top left corner of another process' top-level window of that title, once it shows.</summary>
    Public Function Window(ByVal Title As String, Optional ByVal Seconds As Double = 20) As Point?
        Dim Found As Text.RegularExpressions.Match = Nothing
        Pump(Function()
                 Dim Info As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
                 Dim Tree As String = Process.Start(Info).StandardOutput.ReadToEnd()
                 Found = Text.RegularExpressions.Regex.Match(Tree, "(?m)^     0x[0-9a-f]+ """ & Title & """: \(.*\)\s+\S+\s+\+(-?\d+)\+(-?\d+)")
                 Return Found.Success
             End Function, Seconds)
        If Not Found.Success Then Return Nothing
        Return New Point(CInt(Found.Groups(1).Value), CInt(Found.Groups(2).Value))
    End Function

    ''' <summary>Clicks at that offset in another process' window of that title, once it shows and has settled.</summary>
    Public Sub ClickIn(ByVal Title As String, ByVal Offset As Size)
        Dim Corner As Point? = Window(Title)
        Assert.True(Corner.HasValue, Title)
        Pump(Function() False, 1)
        ClickAt(Corner.Value + Offset).WaitForExit()
    End Sub

    ''' <summary>The state file of a stand-in in stubs/ (sc keeps "services", netsh keeps "firewall").</summary>
    Public Function State(ByVal Name As String) As String
        Dim Folder As String = If(Environment.GetEnvironmentVariable("STUBS_STATE"), IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".stubs"))
        Dim Path As String = IO.Path.Combine(Folder, Name)
        Return If(IO.File.Exists(Path), IO.File.ReadAllText(Path), "")
    End Function
End Module
