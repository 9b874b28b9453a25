''' <summary>Resources and settings.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub Installer_starts_with_the_ini_title_and_설치()
        ' The test process has no -uninstall argument, so the form is expected to open in install
        ' mode with the ini's title and version.
        Dim Main As New Form_Main
        Main.Show()
        Assert.Equal("zenletro 설치 관리자", Main.Label_Up.Text)
        Assert.Equal("Sample App 1.0", Main.Label_Desc.Text)
        Assert.Equal("설치", Main.Ux_Ok.UxText)
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub Uninstall_start_shows_제거_관리자_and_its_close_button_ends_it()
        ' The mode comes from the process' own command line, so the uninstaller must be started as
        ' a process of its own.
        Dim Uninstaller As Process = Process.Start(New ProcessStartInfo(GetType(Form_Main).Assembly.Location, "-uninstall") With {.UseShellExecute = False})
        Try
            ' The click lands at 304, 15 in the uninstaller's window, where the test expects the
            ' close button.
            ClickIn("zenletro 제거 관리자", New Size(304, 15))
            Assert.True(Uninstaller.WaitForExit(10000))
        Finally
            If Not Uninstaller.HasExited Then Uninstaller.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ReadIni_keeps_every_File_in_order_and_reads_a_missing_key_as_empty()
        ReadIni()
        Assert.True(xInstall)
        Assert.Equal({"Sample,Sample.exe", "ReadMe,ReadMe.txt"}, File)
        Assert.Equal("SampleService", ServiceName)
        ' This covers CRLF endings, a section, a comment holding '=', repeated File keys kept in
        ' order, a value split only at its first '=' and trimmed, and missing keys read as "".
        ReadIni("[Setup]" & vbCrLf & "; comment=1" & vbCrLf & "File=c,3" & vbCrLf & "Title=T = 1" & vbCrLf & "File=a,1" & vbCrLf & "File=b,2")
        Assert.Equal({"c,3", "a,1", "b,2"}, File)
        Assert.Equal("T = 1", Title)
        Assert.Equal("", ServiceFile)
        Assert.Equal("", FirewallFile)
    End Sub
End Class
