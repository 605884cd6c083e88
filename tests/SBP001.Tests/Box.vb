''' <summary>
''' Starts and stops the SBP-001 stand-in (stubs/sbp001-box.sh) on /dev/ttyUSB0.
''' </summary>
Public Module Box
    Public Sub Start(options As String)
        Script("start " & options)
    End Sub

    Public Sub [Stop]()
        Script("stop")
    End Sub

    Private Sub Script(arguments As String)
        Dim folder As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test binaries' folder to the nearest folder holding stubs, so the
        ' script is found wherever the build puts the tests.
        While Not IO.Directory.Exists(IO.Path.Combine(folder.FullName, "stubs"))
            folder = folder.Parent
        End While
        ' Waits for the script to exit before returning.
        Using script = Process.Start(New ProcessStartInfo("bash", IO.Path.Combine(folder.FullName, "stubs", "sbp001-box.sh") & " " & arguments) With {.UseShellExecute = False})
            script.WaitForExit()
        End Using
    End Sub
End Module
