Imports Microsoft.Win32

Public Class SaveLoadTests
    ''' <summary>
    ''' The built program, launched as a separate mono process so that it receives command-line
    ''' arguments.
    ''' </summary>
    Private Shared ReadOnly Exe As String = IO.Path.Combine(Application.StartupPath, "TankMate.exe")

    <Fact>
    Sub CloseSavesTanksAndSettingsThatTheNextStartLoads()
        Fresh("[TankList]", "Reef|48x12x12|" & Ago(20) & "|0|14|old fish", "Nano|10x10x10|" & Ago(3) & "|0|7|")
        Dim saved As String()
        Using f = Start()
            saved = Rows(f)
            ' Form1_FormClosing writes each control changed here as one [Settings] key, and the
            ' second start must read all of them back.
            f.TASt.Text = "tank.wav" : f.MASt.Text = "main.wav" : f.Vlab.Text = "30"
            f.ds1.Checked = True : f.WarnDayBefore.Checked = True : f.AllwaysOpenCB.Checked = True
            f.GrdLines.Checked = False : f.trans.Value = 80 : f.PopUpC.Checked = False : f.DontCheckCB.Checked = True
            f.Close()
        End Using
        ' Closing stores ConfigFileS.Text with SaveSetting. An empty result, rather than the
        ' "none" default, shows the key was written with empty text.
        Assert.Equal("", GetSetting("TankMate", "Config", "ConfigFile", "none"))
        Using f = Start()
            ' Only name, size, date, days, frequency and comment are saved; litres are recomputed
            ' from the size. With DontCheck saved as True, the days and due columns are expected
            ' to stay blank.
            Assert.Equal(saved.Select(Function(r) Split(r, "|")).Select(Function(p) Join({p(0), p(1), p(2), p(3), "", p(5), "", p(7)}, "|")), Rows(f))
            Assert.Equal({"tank.wav", "main.wav", "30"}, {f.TASt.Text, f.MASt.Text, f.Vlab.Text})
            Assert.Equal({True, True, True, False, False, True}, {f.ds1.Checked, f.WarnDayBefore.Checked, f.AllwaysOpenCB.Checked, f.GrdLines.Checked, f.PopUpC.Checked, f.DontCheckCB.Checked})
            ' A scroll value of 80 reloads as Opacity 0.8, compared to 2 decimal places.
            Assert.Equal(0.8, f.Opacity, 2)
            f.TList.Items(0).Selected = True
            Assert.False(f.WCG.Visible)
        End Using
    End Sub

    <Fact>
    Sub LegacyRegistryTanksLoadAndAreSavedToTheConfigFile()
        Fresh()
        ' Tanks under the MyTanks registry section use a layout with no days field:
        ' name|size|date|frequency|comment.
        SaveSetting("TankMate", "MyTanks", "Tank_1", "Reef|48x12x12|" & Ago(3) & "|14|old fish")
        SaveSetting("TankMate", "MyTanks", "Tank_2", "Nano|10x10x10|" & Ago(9) & "|7")
        Using f = Start()
            ' Reef, cleaned 3 days ago on a 14-day frequency, is due in 11 days. Nano, cleaned 9
            ' days ago on a 7-day frequency, was due 2 days ago.
            Assert.Equal({"Reef|48x12x12|113|" & Ago(3) & "|3|14|" & CStr(Today.AddDays(11)) & "|old fish",
                          "Nano|10x10x10|16|" & Ago(9) & "|9|7|" & Ago(2) & "|"}, Rows(f))
            f.Close()
        End Using
        ' Closing moves these tanks into TankMate.cfg in the saved layout, with the days count and
        ' the comment kept.
        Assert.Equal({"[TankList]", "Reef|48x12x12|" & Ago(3) & "|3|14|old fish", "Nano|10x10x10|" & Ago(9) & "|9|7|", "[Settings]"},
                     IO.File.ReadAllLines(Cfg).Take(4))
    End Sub

    <Fact>
    Sub AChosenConfigFileIsUsedFromTheNextStart()
        Dim other = IO.Path.Combine(IO.Path.GetTempPath(), "Other.cfg")
        IO.File.WriteAllText(other, "[TankList]" & vbCrLf & "Pond|10x10x10|" & Ago(1) & "|0|14|" & vbCrLf)
        Fresh("[TankList]", "Reef|10x10x10|" & Ago(1) & "|0|14|")
        Using f = Start()
            f.Tab1.SelectTab(f.SettingsTab)
            ' The path is typed into the file dialog and accepted. Closing still writes the tanks
            ' to the file in use, while SaveSetting stores the new path, so the next start reads
            ' Pond from Other.cfg.
            Answer(Sub() f.ConfigFileB.PerformClick(), other)
            Assert.Equal(other, f.ConfigFileS.Text)
            f.Close()
        End Using
        Using f = Start()
            Assert.Equal("Pond", f.TList.Items(0).Text)
            Assert.Equal(other, f.ConfigFileS.Text)
        End Using
    End Sub

    <Fact>
    Sub AlertsAtStartFollowPopUpsDontCheckAndTheDayBefore()
        ' Reef (20 of 14 days) and Nano (8 of 7) are both due.
        Dim due = {"[TankList]", "Reef|10x10x10|" & Ago(20) & "|0|14|", "Nano|10x10x10|" & Ago(8) & "|0|7|", "[Settings]"}
        For Each popUps In {True, False}
            Fresh(due.Concat({"PopUps=" & popUps}).ToArray())
            Dim shown As New List(Of String)
            Using f = Start(shown)
                ' With PopUps on there is one dialog per due tank, and the second one names Nano
                ' with its 8 days. With PopUps off there are none.
                Assert.Equal(If(popUps, 2, 0), shown.Count)
            End Using
            If popUps Then Assert.Contains("Tank Name: " & vbCrLf & "Nano" & vbCrLf & "Last Cleaned 8 days ago", shown(1))
        Next
        ' DontCheck=True skips the check entirely: no dialogs, a blank days column and Timer1 off.
        Fresh(due.Concat({"DontCheck=True"}).ToArray())
        Dim quiet As New List(Of String)
        Using f = Start(quiet)
            Assert.Empty(quiet)
            Assert.Equal("", f.TList.Items(0).SubItems(4).Text)
            Assert.False(f.Timer1.Enabled)
        End Using
        ' Nano, 6 days into a 7-day frequency, is due tomorrow. The tomorrow warning is expected
        ' on the next start once startupCB has been checked.
        Fresh("[TankList]", "Nano|10x10x10|" & Ago(6) & "|0|7|", "[Settings]", "WarnDayBefore=True")
        Using f = Start()
            f.startupCB.Checked = True
        End Using
        Dim tomorrow As New List(Of String)
        Start(tomorrow).Dispose()
        Assert.Equal({"Water Change Tomorrow.."}, tomorrow)
    End Sub

    <Fact>
    Sub LaunchAtStartupWritesAndRemovesTheRunValue()
        Fresh()
        Using f = Start(), run = Registry.CurrentUser.OpenSubKey(RunKey)
            f.Tab1.SelectTab(f.SettingsTab)
            f.startupCB.Checked = True
            ' Checking startupCB writes the quoted exe path with the startup argument, and it also
            ' enables AllwaysOpenCB. Unchecking removes the value.
            Assert.Equal("""" & Application.ExecutablePath & """ startup", run.GetValue("TankMate Checker"))
            Assert.True(f.AllwaysOpenCB.Enabled)
            f.startupCB.Checked = False
            Assert.Null(run.GetValue("TankMate Checker"))
        End Using
    End Sub

    ''' <summary>Launches TankMate.exe with the argument startup, as the Run value does.</summary>
    Private Shared Function LaunchAtStartup(ParamArray lines As String()) As Process
        ' Fresh deletes the Run value, so it is set again afterwards, as after an earlier
        ' autostart setup.
        Fresh(lines)
        Using run = Registry.CurrentUser.OpenSubKey(RunKey, True)
            run.SetValue("TankMate Checker", """" & Exe & """ startup")
        End Using
        Return Process.Start(New ProcessStartInfo("mono", """" & Exe & """ startup") With {.UseShellExecute = False})
    End Function

    <Fact>
    Sub StartupLaunchClosesWithNothingDueAndStaysOpenOtherwise()
        Dim tank = "Nano|10x10x10|" & Ago(3) & "|0|7|"
        Using p = LaunchAtStartup("[TankList]", tank, "[Settings]", "PopUps=False")
            ' With nothing due and PopUps off, the startup launch is expected to exit by itself
            ' within 15 s.
            Assert.True(p.WaitForExit(15000))
        End Using
        ' FormClosing returns before saving in startup mode, so the config file is unchanged and
        ' no ConfigFile value is written.
        Assert.Equal(tank, IO.File.ReadAllLines(Cfg)(1))
        Assert.Equal("none", GetSetting("TankMate", "Config", "ConfigFile", "none"))
        Dim tomorrow = "Nano|10x10x10|" & Ago(6) & "|0|7|"
        Using p = LaunchAtStartup("[TankList]", tomorrow, "[Settings]", "WarnDayBefore=False")
            Assert.True(p.WaitForExit(15000))
        End Using
        Dim shown As New List(Of String)
        Start(shown).Dispose()
        Assert.DoesNotContain("Water Change Tomorrow..", shown)
        ' An overdue tank, AllwaysOpen, or a tomorrow warning must each keep the process running
        ' past 6 s. The process is then killed.
        For Each cfgLines In {({"[TankList]", "Nano|10x10x10|" & Ago(9) & "|0|7|", "[Settings]", "PopUps=False"}),
                              ({"[TankList]", tank, "[Settings]", "AllwaysOpen=True"}),
                              ({"[TankList]", tomorrow, "[Settings]", "WarnDayBefore=True"})}
            Using p = LaunchAtStartup(cfgLines)
                Assert.False(p.WaitForExit(6000))
                p.Kill()
            End Using
        Next
    End Sub
End Class
