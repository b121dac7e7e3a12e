''' <summary>
''' Drives Form1's update check from start to end. Each test writes a fresh config and starts the
''' form. CheckForUpdates can launch UpdateServer.exe under mono to serve a temporary folder, then
''' clicks the update button on the settings tab and returns the messages shown. The tests check the
''' reply text, the status label and the files written beside the executable, and delete those files
''' afterwards.
''' </summary>
Public Class UpdateTests
    ''' <summary>
    ''' Update downloads land in the application's startup folder, so the tests read and delete them
    ''' there.
    ''' </summary>
    Private Shared ReadOnly Beside As String = Application.StartupPath

    ''' <summary>
    ''' Clicks Check for Updates while the update site's stand-in, on the port that http_proxy names,
    ''' serves a new folder of the files given as name, content pairs (none: no site at all).
    ''' </summary>
    Private Shared Function CheckForUpdates(f As Form1, ParamArray files As String()) As List(Of String)
        Dim site As Process = Nothing
        If files.Length > 0 Then
            Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
            ' The files array alternates names and contents, so the loop steps by 2 and needs an
            ' even count.
            For i = 0 To files.Length - 1 Step 2
                Dim path = IO.Path.Combine(folder, files(i))
                ' Names can hold subfolders, such as Latest Executable/TankMate.exe, so the parent
                ' folder is created first.
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
                IO.File.WriteAllText(path, files(i + 1))
            Next
            ' The server is given the port taken from the http_proxy URL.
            Dim port = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port
            site = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(Beside, "UpdateServer.exe") & """ """ & folder & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Reading one line of output blocks until the server has written something, so the
            ' click does not run ahead of its start-up.
            site.StandardOutput.ReadLine()
        End If
        Try
            f.Tab1.SelectTab(f.SettingsTab)
            ' Record.Exception catches any exception from the click, so the messages shown so far
            ' are still returned.
            Return Answer(Sub() Record.Exception(AddressOf f.updateB.PerformClick))
        Finally
            ' With no files, site stays Nothing and nothing is killed; otherwise the server stops
            ' even if the click or Answer throws.
            site?.Kill()
        End Try
    End Function

    <Fact>
    Sub UpToDateIsSaidAndTheButtonDisabled()
        Fresh()
        Using f = Start()
            ' A served 1.01 is reported as 1.1 on both sides, so it counts as equal to the running
            ' version.
            Assert.Equal({"Your Version is up to date" & vbCrLf & "  Your Ver: 1.1" & vbCrLf & "Latest Ver: 1.1"},
                         CheckForUpdates(f, "Current_Version.txt", "1.01"))
            Assert.Equal("Your Version is" & vbCrLf & "up to date", f.UpdStatus.Text)
            Assert.False(f.updateB.Enabled)
        End Using
    End Sub

    <Fact>
    Sub ANewerVersionIsShownAndDownloadedBesideTheExe()
        Dim readme = "TankMate" & vbCrLf & "Version History:" & vbCrLf & "1.02 faster" & vbCrLf & vbCrLf & vbCrLf & "Thanks"
        Fresh()
        Using f = Start()
            Dim shown = CheckForUpdates(f, "Current_Version.txt", "1.02", "Readme.txt", readme, "Latest Executable/TankMate.exe", "new exe")
            Assert.Contains("Latest Ver: 1.2" & vbCrLf & vbCrLf & "Latest Version History:" & vbCrLf & "1.02 faster" & vbCrLf & vbCrLf, shown.Single())
            Assert.Equal("new exe", IO.File.ReadAllText(IO.Path.Combine(Beside, "TankMate_Latest.exe")))
            Assert.Equal(readme, IO.File.ReadAllText(IO.Path.Combine(Beside, "Readme.txt")))
            Assert.Contains("rename TankMate_Latest.exe TankMate.exe", IO.File.ReadAllText(IO.Path.Combine(Beside, "TankMate_upd.bat")))
        End Using
        ' These files sit beside the executable rather than in a temporary folder, so the test
        ' removes them itself.
        For Each written In {"TankMate_Latest.exe", "Readme.txt", "TankMate_upd.bat"}
            IO.File.Delete(IO.Path.Combine(Beside, written))
        Next
    End Sub

    <Fact>
    Sub ASiteThatDoesNotAnswerGivesAnErrorAlsoOnTheSavedCheckAtStart()
        Fresh()
        Using f = Start()
            ' With no files no server starts, so the check fails and shows exactly one error
            ' message.
            Assert.StartsWith("Internet update ERROR!!", CheckForUpdates(f).Single())
        End Using
        ' AutoUpdate=True in the saved settings ticks updChk and runs the check at start, so the
        ' same error appears without a click.
        Fresh("[TankList]", "Reef|10x10x10|" & Ago(1) & "|0|14|", "[Settings]", "AutoUpdate=True")
        Dim shown As New List(Of String)
        Using f = Start(shown)
            Assert.True(f.updChk.Checked)
            Assert.StartsWith("Internet update ERROR!!", shown.Single())
        End Using
    End Sub
End Class
