Imports System.Drawing

Public Class StartTests
    <Fact>
    Sub StartShowsTheConfigTanksWithDaysSinceAndFlashesTheDueOne()
        ' Reef is dated 20 days back and Guppies 3 days back, and with PopUps=False no message may
        ' appear at start.
        Fresh("[TankList]", "Reef|48x12x12|" & Ago(20) & "|0|14|old", "Guppies|24x12x12|" & Ago(3) & "|0|7|",
              "[Settings]", "PopUps=False")
        Dim shown As New List(Of String)
        Using f = Start(shown)
            Assert.Empty(shown)
            Assert.Equal({"Reef", "Guppies"}, f.TList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            ' Column 4 of each row holds the days since, matching the Ago offsets passed to Fresh.
            Assert.Equal("20", f.TList.Items(0).SubItems(4).Text)
            Assert.Equal("3", f.TList.Items(1).SubItems(4).Text)
            Assert.Equal(Color.FromArgb(255, 84, 169, 169), f.TList.Items(1).BackColor)
            Assert.True(f.Timer1.Enabled)
            ' The title, the About label and the version label each spell the version in their own
            ' way.
            Assert.Equal({"TankMate 1.0.0.1", "TankMate version  1.0.0.1", "1.01"}, {f.Text, f.AboutVer.Text, f.VERLAB.Text})
        End Using
    End Sub
End Class
