''' <summary>
''' Installs or removes one program from a single window: Load calls ReadIni, then xInstall picks
''' the mode and the button caption. The OK button starts Timer_01, which fades the logo out tick by
''' tick and then calls Install or UnInstall within that same tick. Both methods report progress
''' through Display, which grows a bar panel and keeps the last percent in its Tag. A failed install
''' falls through to UnInstall as a rollback, and UnInstall always ends by arming Timer_End. Every
''' close goes through FormClosing, which ends the whole process.
''' </summary>
Public Class Form_Main
    Inherits System.Windows.Forms.Form
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim Result As CreateParams = MyBase.CreateParams
            ' OR-ing the extra bits onto the base values keeps every style the base Form already
            ' set; assigning them directly would drop those.
            Result.Style = Result.Style Or &H20000
            Result.ClassStyle = Result.ClassStyle Or &H8
            Return Result
        End Get
    End Property
    Private Sub Timer_End_Tick(sender As Object, e As EventArgs) Handles Timer_End.Tick
        Me.Close()
    End Sub
    ''' <summary>
    ''' End stops the process at once, so every close path (the close button, the run action,
    ''' Timer_End) exits the application, not just this window.
    ''' </summary>
    Private Sub Form_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub
    ''' <summary>
    ''' Only a drag with the left button held on the title label or panel passes the form's handle
    ''' to xDrag; plain mouse moves do nothing.
    ''' </summary>
    Private Sub Label_Up_MouseMove(sender As Object, e As MouseEventArgs) Handles Label_Up.MouseMove
        If e.Button = MouseButtons.Left Then
            xDrag(Me.Handle)
        End If
    End Sub
    Private Sub Panel_Up_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel_Up.MouseMove
        If e.Button = MouseButtons.Left Then
            xDrag(Me.Handle)
        End If
    End Sub
    Private Sub Ux_Ok_UxClick(sender As Object) Handles Ux_Ok.UxClick
        ' The caption doubles as the state: Load sets it to install or remove, and a finished
        ' Install switches it to run. The long actions disable both buttons first, so a second
        ' click cannot restart Timer_01 while the fade or the work is running.
        Select Case Ux_Ok.UxText
            Case "설치"
                Ux_Ok.Enabled = False
                Ux_Close.Enabled = False
                Timer_01.Start()
            Case "실행"
                ' Starts the program from the same path Install wrote it to, then closes, which
                ' ends the process through FormClosing.
                ProcessRun(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & Run, "")
                Me.Close()
            Case "제거"
                Ux_Ok.Enabled = False
                Ux_Close.Enabled = False
                Timer_01.Start()
        End Select
    End Sub
    Private Sub Ux_Close_UxClick(sender As Object) Handles Ux_Close.UxClick
        Me.Close()
    End Sub
    Private Sub Form_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ReadIni has to run first, because xInstall and Title are read right after it, and
        ' Install and UnInstall use the same shared values later.
        ReadIni()
        If xInstall = True Then
            Me.Text = "zenletro 설치 관리자"
            Ux_Ok.UxText = "설치"
        Else
            Me.Text = "zenletro 제거 관리자"
            Ux_Ok.UxText = "제거"
        End If
        Label_Up.Text = Me.Text
        Label_Desc.Text = Title
    End Sub
    ''' <summary>
    ''' Each step shows a higher percent before doing its work, so the bar shows the step in
    ''' progress. An exception from any step jumps to the Catch, which reports it and runs UnInstall
    ''' from its first step.
    ''' </summary>
    Private Sub Install()
        Try
            Delay(500)
            Call Display(0, "설치를 준비중 입니다.")
            Call Display(10, "프로그램 폴더를 생성합니다.")
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder)
            Call Display(20, "파일을 생성합니다.")
            ' Each entry is "resource key,file name": for "Core,app.exe" the resource named Core
            ' is written to app.exe inside Folder, replacing any existing file. An entry without a
            ' comma has no Row(1), so it throws and starts the rollback.
            For Each Entry As String In File
                Dim Row() As String = Split(Entry, ",")
                My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & Row(1), Resource_UI.ResourceManager.GetObject(Row(0)), False)
            Next
            Call Display(30, "프로그램 그룹을 생성합니다.")
            My.Computer.FileSystem.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms) & ".\" & LinkGroup)
            Call Display(40, "바로가기를 생성합니다.")
            CreateLink(Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms) & ".\" & LinkGroup & "\" & LinkName & ".lnk", My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & Run, My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & Run, "")
            CreateLink(Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory) & ".\" & LinkName & ".lnk", My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & Run, My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & Run, "")
            Call Display(50, "레지스트리 정보를 구성합니다.")
            ' Keeps only the text after the last backslash: C:\Setup\setup.exe gives setup.exe.
            Dim UninstallFile As String = Mid(Application.ExecutablePath, InStrRev(Application.ExecutablePath, "\") + 1)
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & ".\" & Folder)
            ' The running setup copies itself into the user's application data, and the registry
            ' entry and shortcut written next point at this copy, started with -uninstall.
            My.Computer.FileSystem.CopyFile(Application.ExecutablePath, My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & ".\" & Folder & "\" & UninstallFile, True)
            WriteData("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & LinkGroup, "DisplayIcon", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & ".\" & Folder & "\" & UninstallFile)
            WriteData("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & LinkGroup, "DisplayName", LinkGroup)
            WriteData("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & LinkGroup, "DisplayVersion", Version)
            WriteData("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & LinkGroup, "Publisher", Company)
            WriteData("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & LinkGroup, "UninstallString", """" & My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & ".\" & Folder & "\" & UninstallFile & """ -uninstall")
            WriteData("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & LinkGroup, "URLInfoAbout", WebSite)
            Call Display(60, "제거 관리자를 생성합니다.")
            CreateLink(Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms) & ".\" & LinkGroup & "\" & UninstallName & " .lnk", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & ".\" & Folder & "\" & UninstallFile, My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & ".\" & Folder & "\" & UninstallFile, "-uninstall")
            ' The service and firewall steps run only when their file name is set. An empty name
            ' skips them, so the 70 and 80 percent marks may never appear.
            If ServiceFile.Length > 0 Then
                Call Display(70, "서비스를 등록합니다.")
                ProcessRun(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & ServiceFile, "-install")
            End If
            If FirewallFile.Length > 0 Then
                Call Display(80, "방화벽에 등록합니다.")
                OnFirewall(Title, My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & FirewallFile)
            End If
            Call Display(100, "설치를 완료 했습니다.")
            ' With the caption set to the run text, the next OK click launches the program instead
            ' of installing again.
            Ux_Ok.UxText = "실행"
            Ux_Ok.Enabled = True
            Ux_Close.Enabled = True
        Catch
            ShowMessage(Me, "알림", "프로그램 설치중 오류가 발생했습니다.", "설치를 중지합니다.", False)
            Call UnInstall()
        End Try
    End Sub
    Private Sub UnInstall()
        Try
            ' The first failing step skips every step after it and shows a message. A rollback
            ' skips what the failed install never made.
            Try
                Delay(500)
                Call Display(0, "제거를 준비중 입니다.")
                If FirewallFile.Length > 0 Then
                    Call Display(10, "방화벽을 해제합니다.")
                    OffFirewall(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & FirewallFile)
                End If
                If ServiceName.Length > 0 Then
                    Call Display(25, "서비스를 정지합니다.")
                    ServiceEnd(ServiceName)
                End If
                ' Unlike the earlier steps, this one also checks that the file exists. A rollback
                ' after a failed copy therefore does not try to run a missing service program.
                If ServiceFile.Length > 0 AndAlso My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & ServiceFile) Then
                    Call Display(40, "서비스를 해제합니다.")
                    ProcessRun(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder & "\" & ServiceFile, "-uninstall")
                End If
                Call Display(55, "프로세스를 종료합니다.")
                ' Mid keeps the text before the last dot, so app.exe gives app. A name with no dot
                ' gives length -1, which Mid rejects with an exception that lands in the Catch.
                If ServiceFile.Length > 0 Then ProcessEnd(Mid(ServiceFile, 1, InStrRev(ServiceFile, ".") - 1))
                ProcessEnd(Mid(Run, 1, InStrRev(Run, ".") - 1))
                Call Display(70, "레지스트리 정보를 삭제합니다.")
                DeleteData("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\" & LinkGroup)
                Call Display(85, "바로가기를 삭제합니다.")
                ' Removing the whole group folder also removes the uninstall shortcut that Install
                ' put there. Both deletes check first that their target exists.
                If My.Computer.FileSystem.DirectoryExists(Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms) & ".\" & LinkGroup) Then My.Computer.FileSystem.DeleteDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonPrograms) & ".\" & LinkGroup, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
                If My.Computer.FileSystem.FileExists(Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory) & ".\" & LinkName & ".lnk") Then My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory) & ".\" & LinkName & ".lnk")
                Call Display(90, "프로그램 폴더를 삭제합니다.")
                My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.ProgramFiles & ".\" & Folder, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Call Display(100, "제거를 완료 했습니다.")
            Catch
                ShowMessage(Me, "알림", "프로그램 제거중 오류가 발생했습니다.", "제거를 중지합니다.", False)
            End Try
        Finally
            ' This always runs, so the window closes itself after the message of a failed removal.
            Ux_Close.Enabled = True
            Timer_End.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Animates from the last shown percent, kept in Panel_01.Tag, up to Percent, one pixel of
    ''' width per percent at 50 ms each. From Tag 20, Display(30) steps the width through 20 to 30,
    ''' about 550 ms. If Percent is below Tag, the loop is skipped and only the message changes, as
    ''' when a rollback restarts at 0 after an install stopped at 40. The panel appears only when
    ''' the loop passes 0 and hides when it reaches 100.
    ''' </summary>
    Private Sub Display(ByVal Percent As Integer, ByVal Message As String)
        For i As Integer = Panel_01.Tag To Percent
            If i = 0 Then Panel_01.Visible = True
            If i = 100 Then Panel_01.Visible = False
            Panel_01.Width = i
            Delay(50)
        Next i
        Panel_01.Tag = Percent
        Label_01.Text = Message
    End Sub
    ''' <summary>
    ''' Logo opacity, lowered by 0.02 on each Timer_01 tick. Starting from 1.0, it reaches zero
    ''' after about 50 ticks. It is never reset, so the fade runs once per process.
    ''' </summary>
    Dim Opa As Single = 1.0F
    Private Sub Timer_01_Tick(sender As Object, e As EventArgs) Handles Timer_01.Tick
        Opa -= 0.02
        If Opa <= 0 Then
            Timer_01.Stop()
            Picture_01.Visible = False
            If xInstall = True Then
                ' The work runs inside this tick, after the timer has been stopped, so a later
                ' tick cannot start it a second time.
                Call Install()
            Else
                Call UnInstall()
            End If
        Else
            ' Each tick fades a fresh copy of the logo from full opacity rather than fading the
            ' already faded image again. The old image is disposed only after the new one is
            ' assigned, so the picture box never holds a disposed image.
            Dim Faded As Image = Picture_01.Image
            Using Logo As Image = Resource_UI.zenletro
                Picture_01.Image = SetOpacity(Logo, Opa)
            End Using
            Faded.Dispose()
        End If
    End Sub
End Class
