Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the whole tank list with rows read from a file laid out like ExpLst_Click's output:
    ''' name|WxHxD|last change date|interval days|comment. It rebuilds volume, days-since and due
    ''' date rather than reading them.
    ''' </summary>
    Private Sub ImpLst_Click(sender As Object, e As System.EventArgs) Handles ImpLst.Click
        FD1.Filter = "Text files (*.txt)|*.txt|Any Files(*.*)|*.*"
        FD1.Title = "Select TankList to import"
        FD1.FileName = "TankList.txt"
        If (FD1.ShowDialog = Windows.Forms.DialogResult.OK) = False Then Exit Sub
        If My.Computer.FileSystem.FileExists(FD1.FileName) = False Then MsgBox("file not found..." & vbCrLf & FD1.FileName) : Exit Sub
        Dim file As String = My.Computer.FileSystem.ReadAllText(FD1.FileName)
        ' Splitting on both CR and LF as separate characters leaves an empty entry between each
        ' CRLF pair, and the length check below discards those entries.
        Dim part As Array = file.Split(vbCrLf.ToCharArray())
        Dim Line As Array
        Dim Dimens As Array
        Dim Nme As String
        Dim itm As ListViewItem
        ' The list is cleared before parsing, so an import replaces the existing tanks instead of
        ' adding to them.
        TList.Items.Clear()
        For Each Entry As String In part
            ' Only entries longer than two characters are parsed. This skips the blanks from the
            ' split, along with any stray one- or two-character line.
            If Entry.Length > 2 Then
                Line = Split(Entry, "|")
                Nme = Line(0)
                Dimens = Split(Line(1), "x")
                itm = TList.Items.Add(Nme)
                itm.SubItems.Add(Line(1))
                itm.SubItems.Add(ltrs(Dimens(0), Dimens(1), Dimens(2)))
                itm.SubItems.Add(Line(2))
                ' Column 4 is days since the last change, counted up to today by DDif.
                itm.SubItems.Add(DDif(CDate(Line(2))))
                itm.SubItems.Add(Line(3))
                ' The due date is the last change date plus the interval. A change on day 0 with
                ' interval 14 gives day 14.
                itm.SubItems.Add(DateAdd(DateInterval.DayOfYear, CDbl(Line(3)), CDate(Line(2))))
                ' Four fields means the row has no comment, so the tag is left empty.
                If Line.Length = 4 Then
                    itm.Tag = ""
                Else
                    itm.Tag = Line(4)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Form1_Load calls this with a non-Button sender when auto-update is on, and the Update button
    ''' calls it directly. Several branches below depend on which of the two happened.
    ''' </summary>
    Private Sub updateB_Click(sender As System.Object, e As System.EventArgs) Handles updateB.Click
        Dim a As Array : Dim Wver As Integer : Dim Whist As Integer : Dim Lver As Integer : Dim Lhist As Integer
        Dim w2c As New System.Net.WebClient : Dim fnd As Boolean = False : UpdStatus.Text = ""
        ' VERLAB holds "major.rest". For example, "1.23" gives Wver 1 and Whist 23.
        a = VERLAB.Text.Split(".") : Wver = a(0) : Whist = a(1)
        ' An automatic check switches to the second tab so the progress messages are visible.
        If (TypeOf (sender) Is Button) = False Then Me.Tab1.SelectedIndex = 1
        UpdStats("Downloading version info...")
        Dim d As String, w As String
        Try
            d = w2c.DownloadString("http://updates.example/files/Current_Version.txt/download")
        Catch ex As Exception
            MsgBox("Internet update ERROR!!" & vbCrLf & ex.Message)
            Exit Sub
        End Try
        UpdStats("Recieved , Checking...")
        a = d.Split(".") : Lver = a(0) : Lhist = a(1)
        ' Majors are compared first, and history only when the majors match. So 1.23 against 1.30
        ' finds an update, but 2.0 against 1.99 does not.
        If Wver < Lver Then
            fnd = True
        ElseIf Wver = Lver And Whist < Lhist Then
            fnd = True
        End If
        If fnd = True Then
            UpdStats("New Version Found")
            UpdStats("Downloading Readme.txt...")
            Try
                d = w2c.DownloadString("http://updates.example/files/Readme.txt/download")
                ' InStr is 1-based, hence the -1 to start the substring exactly at "Version
                ' History:".
                w = "Latest " & d.Substring(InStr(d, "Version History:") - 1)
                ' Cuts the text just after the first line break of the first triple line break, so
                ' only the newest history block is shown.
                w = w.Remove(InStr(w, vbCrLf & vbCrLf & vbCrLf) + 1)
            Catch ex As Exception
                MsgBox("Internet update ERROR!!" & vbCrLf & ex.Message)
                Exit Sub
            End Try
            If MsgBox("NEW Version Exists" & vbCrLf & _
                      "  Your Ver: " & Wver & "." & Whist & vbCrLf & _
                      "Latest Ver: " & Lver & "." & Lhist & vbCrLf & vbCrLf & w & vbCrLf & vbCrLf & _
                      "Download New Version?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                UpdStats("Downloading New Version...")
                Try
                    ' The download goes under a different name because the running executable
                    ' cannot be overwritten while it is in use.
                    w2c.DownloadFile("http://updates.example/files/Latest%20Executable/TankMate.exe/download", My.Computer.FileSystem.CombinePath(Application.StartupPath, "TankMate_Latest.exe"))
                Catch ex As Exception
                    MsgBox("Internet update ERROR!!" & vbCrLf & ex.Message)
                    Exit Sub
                End Try
                UpdStats("Downloaded, configure for change...")
                ' The batch file keeps retrying the delete until this process has exited and
                ' released TankMate.exe. Only then does it rename the download into place and
                ' start it.
                My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.CombinePath(Application.StartupPath, "TankMate_upd.bat"), "@echo off" & vbCrLf & "cd /d ""%~dp0""" & vbCrLf & ":wait" & vbCrLf & "del TankMate.exe" & vbCrLf & "if exist TankMate.exe goto wait" & vbCrLf & "rename TankMate_Latest.exe TankMate.exe" & vbCrLf & "TankMate.exe" & vbCrLf & "exit", False)
                UpdStats("Write Readme.txt")
                ' d still holds the Readme text downloaded above, not the version string.
                My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.CombinePath(Application.StartupPath, "Readme.txt"), d, False)
                UpdStats("ok...")
                UpdStats("Restart program...")
                ' The batch file runs hidden. Closing the form right after is what lets its delete
                ' loop finish.
                Shell(My.Computer.FileSystem.CombinePath(Application.StartupPath, "TankMate_upd.bat"), AppWinStyle.Hide)
                Me.Close()
                Exit Sub
            End If
        Else
            UpdStats("No new version found")
            If (TypeOf (sender) Is Button) Then
                MsgBox("Your Version is up to date" & vbCrLf & _
                       "  Your Ver: " & Wver & "." & Whist & vbCrLf & _
                       "Latest Ver: " & Lver & "." & Lhist)
                ' A manual check that finds nothing new also disables the button.
                Me.UpdStatus.Text = "Your Version is" & vbCrLf & "up to date" : Me.updateB.Enabled = False
                Exit Sub
            Else
                ' An automatic check that finds nothing returns to the main tab.
                Me.Tab1.SelectedIndex = 0
            End If
        End If
        ' Reached after the user declines the download or after an automatic check.
        Me.UpdStatus.Text = "Click ""Update"" to check" & vbCrLf & "if a newer version exists"
    End Sub
    ''' <summary>
    ''' Keeps a rolling window of the last three messages in UpdA, with the newest at the bottom.
    ''' </summary>
    Sub UpdStats(ByVal s As String)
        Dim txt As String = ""
        UpdA(0) = UpdA(1) : UpdA(1) = UpdA(2) : UpdA(2) = s
        txt = Join(UpdA, vbCrLf)
        ' Any slot that is exactly "~" drops out together with its line break, so it takes no line
        ' in the display.
        txt = txt.Replace("~" & vbCrLf, "")
        Me.UpdStatus.Text = txt
        ' DoEvents repaints the label, because the downloads block the UI thread between messages.
        Application.DoEvents()
    End Sub

    Private Sub GrdLines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrdLines.CheckedChanged
        TList.GridLines = GrdLines.Checked
    End Sub

    Private Sub trans_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles trans.Scroll
        ' hold is set while preferences load, so scroll events then do not change opacity.
        If hold = True Then Exit Sub
        Dim v As String
        ' The value passes through a String before CDbl. For example, 75 becomes 0.75.
        If trans.Value = 100 Then v = "1" Else v = trans.Value / 100
        Me.Opacity = CDbl(v)
        Me.OpL.Text = trans.Value & "%"
    End Sub

    Private Sub BgImgB_Click(sender As System.Object, e As System.EventArgs) Handles BgImgB.Click
        FD1.Title = "Select Background Image"
        FD1.Filter = "Images (.gif;.jpg;.jpeg;.png;.bmp)|*.gif;*.jpg;*.jpeg;*.png;*.bmp|All Files(*.*)|*.*"
        FD1.FileName = bgImgS.Text
        If FD1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        bgImgS.Text = FD1.FileName
        setbackground(FD1.FileName)
    End Sub
    ''' <summary>
    ''' Rejects an image unless it leaves at least 100 pixels of width and 50 of height inside the
    ''' form. An 800-wide form refuses any image wider than 700.
    ''' </summary>
    Sub setbackground(fname As String)
        If My.Computer.FileSystem.FileExists(fname) = False Then MsgBox("File Not Found!!!" & vbCrLf & fname) : Exit Sub
        Dim img As Image, old As Image = Me.BackgroundImage
        Try
            img = Image.FromFile(fname)
            If (img.Size.Width + 100) > Me.Size.Width Or (img.Size.Height + 50) > Me.Size.Height Then
                MsgBox("Image is too large" & vbCrLf & _
                       "Choose a smaller one") : img.Dispose() : Exit Sub
            End If
            ' The form and both tabs share one Image instance.
            Me.BackgroundImage = img
            MainTab.BackgroundImage = img
            SettingsTab.BackgroundImage = img
            ' The previous image is disposed only after all three controls have been switched away
            ' from it.
            If old IsNot Nothing Then old.Dispose()
        Catch ex As Exception
            MsgBox("Background Image ERROR!!" & vbCrLf & ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://updates.example/")
    End Sub


    Private Sub ConfigFileB_Click(sender As System.Object, e As System.EventArgs) Handles ConfigFileB.Click
        FD1.Title = "Select TankMate.cfg file to use"
        FD1.Filter = "TankMate Configuration (.cfg)|TankMate.cfg|cfg Files(*.cfg*)|*.cfg*|All Files(*.*)|*.*"
        FD1.FileName = ConfigFileS.Text
        If FD1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Only the text box changes here; the ConfigFile value used for loading is left as it is.
        ConfigFileS.Text = FD1.FileName
    End Sub

    Private Sub ImagButton_Click(sender As System.Object, e As System.EventArgs) Handles ImagButton.Click
        Process.Start("http://updates.example/")
    End Sub

    Private Sub DontCheckCB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DontCheckCB.CheckedChanged
    End Sub

    ''' <summary>
    ''' Stamps today as the last change date of every tank and refreshes each one through the
    ''' selection handler.
    ''' </summary>
    Private Sub ResetB_Click(sender As System.Object, e As System.EventArgs) Handles ResetB.Click
        ' Clearing the selection first ensures that SelectedItems(0) inside the handler is the
        ' item from the loop.
        If TList.SelectedItems.Count > 0 Then TList.SelectedItems(0).Selected = False
        For Each itm As ListViewItem In TList.Items
            itm.Selected = True
            itm.SubItems(3).Text = Today
            ' The handler recomputes days-since, due date and colour for the currently selected
            ' item.
            TList_SelectedIndexChanged(0, Nothing)
            ' Deselecting keeps only one item selected at a time for the next pass.
            itm.Selected = False
        Next itm
    End Sub

End Class
