Imports System.Drawing
Imports System.Reflection

Public Class SettingsTabTests
    ''' <summary>
    ''' A shared scratch folder under the temp path. CreateDirectory leaves an existing folder as it
    ''' is.
    ''' </summary>
    Private Shared ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "TankMateTests")).FullName

    Private Shared Function Settings(ParamArray lines As String()) As Form1
        Fresh(lines)
        Dim f = Start()
        f.Tab1.SelectTab(f.SettingsTab)
        Return f
    End Function

    ''' <summary>
    ''' Writes a blank PNG of the given size, so the tests control the dimensions the image check
    ''' sees.
    ''' </summary>
    Private Shared Function Picture(name As String, width As Integer, height As Integer) As String
        Dim path = IO.Path.Combine(Folder, name)
        Using img As New Bitmap(width, height)
            img.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    <Fact>
    Sub GridLinesAndOpacityFollowTheirControls()
        Using f = Settings()
            f.GrdLines.Checked = False
            Assert.False(f.TList.GridLines)
            f.trans.Value = 75
            ' The test raises OnScroll with EndScroll so the scroll handling applies 75, seen as
            ' Opacity 0.75 and the label "75%".
            GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.trans, {New ScrollEventArgs(ScrollEventType.EndScroll, 75)})
            Assert.Equal(0.75, f.Opacity, 2)
            Assert.Equal("75%", f.OpL.Text)
        End Using
    End Sub

    <Fact>
    Sub BackgroundImageIsSetOnTheFormAndTabsAndKept()
        Dim small = Picture("small.png", 40, 30)
        Using f = Settings()
            ' The first captured text is the file dialog itself, and Skip(1) requires that no
            ' error dialog follows it.
            Assert.Empty(Answer(Sub() f.BgImgB.PerformClick(), small).Skip(1))
            Assert.Equal(small, f.bgImgS.Text)
            Assert.NotNull(f.BackgroundImage)
            ' The form and both tabs share one image instance.
            Assert.Same(f.BackgroundImage, f.MainTab.BackgroundImage)
            Assert.Same(f.BackgroundImage, f.SettingsTab.BackgroundImage)
            f.Close()
        End Using
        ' Closing writes the chosen path under the Background key.
        Assert.Contains("Background=" & small, IO.File.ReadAllLines(Cfg))
    End Sub

    <Fact>
    Sub BackgroundImageMissingOrTooLargeIsRefused()
        Dim missing = IO.Path.Combine(Folder, "missing.png")
        Dim shown As New List(Of String)
        Fresh("[TankList]", "Reef|10x10x10|" & Ago(1) & "|0|14|", "[Settings]", "Background=" & missing)
        Using f = Start(shown)
            ' A missing background file yields exactly one message at start, naming the path.
            Assert.Equal({"File Not Found!!!" & vbCrLf & missing}, shown)
            f.Tab1.SelectTab(f.SettingsTab)
            Dim before = f.BackgroundImage
            ' A 900x100 picture is refused. The message is the last dialog after the file dialog,
            ' and the previous image stays.
            shown = Answer(Sub() f.BgImgB.PerformClick(), Picture("large.png", 900, 100))
            Assert.Equal("Image is too large" & vbCrLf & "Choose a smaller one", shown.Last())
            Assert.Same(before, f.BackgroundImage)
        End Using
    End Sub

    <Fact>
    Sub TankListExportedAndImportedGivesTheSameTanks()
        Dim file = IO.Path.Combine(Folder, "TankList.txt")
        IO.File.Delete(file)
        Using f = Settings("[TankList]", "Reef|48x12x12|" & Ago(20) & "|0|14|old fish", "Nano|10x10x10|" & Ago(3) & "|0|7|",
                           "[Settings]", "PopUps=False")
            Dim exported = Rows(f)
            Answer(Sub() f.ExpLst.PerformClick(), file)
            f.TList.Items.Clear()
            Answer(Sub() f.ImpLst.PerformClick(), file)
            ' The export and import round trip must reproduce every column, including litres,
            ' days, due date and comment.
            Assert.Equal(exported, Rows(f))
        End Using
    End Sub

    <Fact>
    Sub SettingsExportedAndImportedGiveTheSameSoundsAndVolume()
        Dim file = IO.Path.Combine(Folder, "TankMate_Settings.txt")
        IO.File.Delete(file)
        Using f = Settings()
            f.TASt.Text = "/sounds/tank.wav" : f.MASt.Text = "/sounds/main.wav" : f.Vlab.Text = "30"
            Answer(Sub() f.ExpSet.PerformClick(), file)
            f.TASt.Text = "" : f.MASt.Text = "" : f.Vlab.Text = "50"
            Answer(Sub() f.ImpSet.PerformClick(), file)
            ' The sound paths and volume, blanked after export, must come back from the imported
            ' file.
            Assert.Equal({"/sounds/tank.wav", "/sounds/main.wav", "30"}, {f.TASt.Text, f.MASt.Text, f.Vlab.Text})
        End Using
    End Sub
End Class
