' Stand-in for the product that a real build of this installer carries, which is not part of this project.
' Started plainly it shows that it runs; with -install it creates and starts its service, and with
' -uninstall it deletes it, through Windows' sc (the stand-in stubs/sc here).
Module Sample
    Const ServiceName As String = "SampleService"

    Sub Main(ByVal Args() As String)
        If Args.Contains("-install") Then
            Sc("create " & ServiceName & " binPath= """ & Reflection.Assembly.GetEntryAssembly().Location & """")
            Sc("start " & ServiceName)
        ElseIf Args.Contains("-uninstall") Then
            Sc("delete " & ServiceName)
        Else
            Windows.Forms.MessageBox.Show("Sample App is running.", "Sample App")
        End If
    End Sub

    Private Sub Sc(ByVal Arguments As String)
        Dim Info As New Diagnostics.ProcessStartInfo("sc", Arguments) With {.UseShellExecute = False}
        Diagnostics.Process.Start(Info).WaitForExit()
    End Sub
End Module
