' Tracks water changes for a list of tanks kept in the ListView TList. Each row has seven columns:
' name, "WxHxD" size, litres, last-cleaned date, days since cleaning, interval in days and next
' due date, with the comments in Tag. Form1_Load works out each row's days and colour and raises
' alerts, and Timer1 then flashes the overdue rows. Selecting a row copies it into the editor
' controls, and the edit handlers write changes back. The shared hold flag is set while code fills
' controls, so that handlers that test it skip their own write-backs.
Imports Microsoft.Win32
Imports System.IO
Imports System.Media
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ver As Array
        Dim t As Date, df As Integer
        Dim li As ListViewItem, DW As Integer
        Dim allOK As Boolean = False
        Dim cnt As Integer

        Me.Text = "TankMate " & Application.ProductVersion
        AboutVer.Text = "TankMate version  " & Application.ProductVersion
        ver = Application.ProductVersion.Split(".")
        VERLAB.Text = ver(0) & "." & ver(2) & ver(3)
        ' com holds the command-line text only during load and is cleared at the end.
        com = Trim(Command())
        hold = True
        Tab1.SelectTab(0)
        startupCB.Checked = CurrentKeyExists(appN & " Checker")
        ConfigFile = GetSetting(appN, appConf, "ConfigFile", "")
        ConfigFileS.Text = ConfigFile
        ' A missing or unset config path falls back to TankMate.cfg beside the executable, and the
        ' settings box is left blank to show that the default is in use.
        If (ConfigFile = "") Or Not My.Computer.FileSystem.FileExists(ConfigFile) Then
            ConfigFile = My.Computer.FileSystem.CombinePath(Application.StartupPath, "TankMate.cfg")
            ConfigFileS.Text = ""
        End If
        getPrefs()
        If bgImgS.Text <> "" Then setbackground(bgImgS.Text)
        ' Each row's days count and colour are recomputed from its stored date, so the saved
        ' column 4 value is only a cache.
        If TList.Items.Count > 0 And Not DontCheckCB.Checked Then
            cnt = 0
            For Each li In TList.Items
                t = CDate(li.SubItems(3).Text)
                DW = DateDiff(DateInterval.Day, t, Today)
                li.SubItems(4).Text = CStr(DW)
                df = CInt(li.SubItems(5).Text)
                ' Capping the days at the interval keeps the percentage passed to colorpercent at
                ' 100 or below.
                li.BackColor = colorpercent(df, Math.Min(DW, df))
                ' allOK marks a tank that is due tomorrow, for example 13 days since cleaning on a
                ' 14-day interval.
                If DW = df - 1 Then
                    allOK = True
                End If
                If DW >= df Then
                    cnt += 1
                    If NoDBUG Then
                        Dim fle1 As String
                        If TASt.Text = "" Then
                            fle1 = JoinPath("", "TankAlarm.mp3")
                        Else
                            fle1 = TASt.Text
                        End If
                        If VolBar.Value > 0 And PopUpC.Checked Then My.Computer.Audio.PlaySystemSound(SystemSounds.Exclamation)
                        If PopUpC.Checked Then MsgBox("ALERT!!!" & vbCrLf & _
                                                  "FISH TANK NEEDS CLEANING" & vbCrLf & _
                                                  "Tank Name: " & vbCrLf & _
                                                  li.Text & vbCrLf & _
                                                  "Last Cleaned " & CStr(DW) & " days ago")
                    End If
                End If
            Next
            If cnt > 0 Then Timer1.Enabled = True
        End If
        ' In startup mode with no overdue tanks, the form stays open only if AllwaysOpenCB is
        ' checked or the day-before warning applies.
        If com.ToLower = "startup" And Not DontCheckCB.Checked Then
            If cnt > 0 Then
                Dim fle1 As String
                If MASt.Text = "" Then
                    fle1 = JoinPath("", "MainAlarm.mp3")
                Else
                    fle1 = MASt.Text
                End If
                If NoDBUG Then
                    If VolBar.Value > 0 Then My.Computer.Audio.PlaySystemSound(SystemSounds.Asterisk)
                End If
            ElseIf Not AllwaysOpenCB.Checked And Not (allOK And WarnDayBefore.Enabled And WarnDayBefore.Checked) Then
                Me.Close()
            End If
        End If
        If cnt > 0 Then Timer1.Enabled = True
        If allOK And WarnDayBefore.Enabled And WarnDayBefore.Checked And cnt = 0 Then MsgBox("Water Change Tomorrow..")
        ' hold is released before updateB_Click and calculate so they run their normal paths.
        hold = False
        If updChk.Checked Then updateB_Click(0, Nothing)
        calculate()
        com = ""

    End Sub

    Private Sub AdB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdB.Click
        Dim li As ListViewItem
        ' New rows default to a 14-day interval counted from today, with empty comments in Tag.
        li = TList.Items.Add("New Tank")
        li.SubItems.Add(wv.Value & "x" & hv.Value & "x" & dv.Value)
        li.SubItems.Add(ltrs(CInt(wv.Value), CInt(hv.Value), CInt(dv.Value)))
        li.SubItems.Add(Today)
        li.SubItems.Add("0")
        li.SubItems.Add("14")
        li.SubItems.Add(DateAdd(DateInterval.Day, 14, Today))
        li.Tag = ""
        li.Selected = True
    End Sub

    Private Sub TList_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles TList.AfterLabelEdit
        Dim nm As String = e.Label & ""
        ' "|" separates fields in the ExpLst export, so names must not contain it.
        nochar(nm, "|")
        ' The list writes e.Label into the item after this event, so a stripped name replaces it.
        If nm <> e.Label Then e.CancelEdit = True : TList.Items(e.Item).Text = nm
    End Sub

    ''' <summary>
    ''' Maps cv out of mv to a colour that goes from cyan toward red. With mv=14 and cv=7, ptc is
    ''' 50, red is 150-45=105 and green and blue are 255-100=155. At 0% the colour is (0,255,255),
    ''' and at 100% it is (255,55,55).
    ''' </summary>
    Function colorpercent(ByVal mv As Integer, ByVal cv As Integer) As Color
        Dim red, Green, Blue, Alpha As Byte
        Dim ptc As Integer = cv / mv * 100
        Dim rflt As Integer
        rflt = Math.Max(0, ptc * 3 - 45)
        red = rflt
        Green = 255 - (ptc * 2)
        Blue = 255 - (ptc * 2)
        Alpha = 255
        colorpercent = Color.FromArgb(Alpha, red, Green, Blue)
    End Function
    ''' <summary>
    ''' Shows or hides the editor controls to match the selection and loads the selected row into
    ''' them. It is also called directly after edits so that the row and the editor are refreshed.
    ''' </summary>
    Private Sub TList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TList.SelectedIndexChanged
        Dim DW As Integer, dt As Date
        Dim lvi As ListViewItem
        If TList.SelectedItems.Count = 0 Then
            SetSZ.Visible = False
            lvUP.Visible = False
            lvDN.Visible = False
            WCG.Visible = False
            RemB.Visible = False
            StatusLab.Text = "Not Editing Saved Tank"
            comG.Visible = False
        Else
            lvi = TList.SelectedItems.Item(0)
            ' The move buttons are hidden at the list ends, and lvUP_Click and lvDN_Click depend
            ' on that to stay within the item range.
            lvUP.Visible = IIf(lvi.Index = 0, False, True)
            lvDN.Visible = IIf(lvi.Index = TList.Items.Count - 1, False, True)
            StatusLab.Text = "Editing Saved Tank" & vbCrLf & "'" & lvi.Text & "'"
            If Not SetSZ.Visible Then SetSZ.Visible = True
            If Not RemB.Visible Then RemB.Visible = True
            If Not WCG.Visible Then WCG.Visible = IIf(DontCheckCB.Checked, False, True)
            If Not comG.Visible Then comG.Visible = True
            ' hold is set while controls are filled, so that WCDate_ValueChanged does not write
            ' the row back. It is cleared only around calculate().
            hold = True
            comG.Text = "Any Comments / Notes About '" & lvi.Text & "' Tank"
            Dim dims As Array = Split(lvi.SubItems(1).Text, "x")
            wv.Value = dims(0)
            hv.Value = dims(1)
            dv.Value = dims(2)
            hold = False
            calculate()
            hold = True
            If DontCheckCB.Checked Then
                ChDaysV.Value = lvi.SubItems(5).Text
            Else
                ' The stored date drives the days count, the due date and the progress bar. For a
                ' 14-day interval, 20 days gives a full bar and starts the flashing, while a
                ' future date gives 0.
                dt = CDate(lvi.SubItems(3).Text)
                WCDate.Value = dt
                ChDaysV.Value = lvi.SubItems(5).Text
                DW = DDif(dt)
                lvi.SubItems(4).Text = CStr(DW)
                lvi.SubItems(6).Text = DateAdd(DateInterval.DayOfYear, ChDaysV.Value, dt)
                WCPB.Maximum = ChDaysV.Value
                If DW >= ChDaysV.Value Then
                    Timer1.Enabled = True
                    WCPB.Value = WCPB.Maximum
                Else
                    WCPB.Value = 0
                    If DW > 0 Then WCPB.Value = DW
                End If
                WCG.BackColor = colorpercent(WCPB.Maximum, WCPB.Value)
                lvi.SubItems(0).BackColor = colorpercent(WCPB.Maximum, WCPB.Value)
                WCG.Text = "Water State: Cleaned " & DW & " Days ago"
            End If
            tcom.Text = lvi.Tag
            hold = False
        End If
    End Sub

    Function DDif(ByVal d As Date) As Integer
        DDif = DateDiff(DateInterval.Day, d, Today)
    End Function
    Function JoinPath(ByVal pth As String, ByVal fle As String) As String
        Dim p As String
        If pth = "" Then
            p = Application.StartupPath
        Else
            p = pth
        End If
        JoinPath = My.Computer.FileSystem.CombinePath(p, fle)
    End Function
    ''' <summary>
    ''' Calling the selection handler afterward hides the editor, because nothing is selected once
    ''' the row is removed.
    ''' </summary>
    Private Sub RemB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemB.Click
        TList.SelectedItems.Item(0).Remove()
        TList_SelectedIndexChanged(0, Nothing)
    End Sub

    Private Sub WCB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WCB.Click
        Dim d As Date
        Dim DW As Integer
        d = CDate(TList.SelectedItems.Item(0).SubItems(3).Text)
        DW = DateDiff(DateInterval.Day, d, Today)
        ' A change logged more than one interval late either restarts from today (ds1) or keeps
        ' the schedule by adding one interval to the old date. With an old date of day 0, an
        ' interval of 14 and today at day 17, the result is day 17 or day 14. At exactly 14 days
        ' or fewer it is today.
        If DW > ChDaysV.Value Then
            If ds1.Checked Then
                TList.SelectedItems.Item(0).SubItems(3).Text = Today
            Else
                TList.SelectedItems.Item(0).SubItems(3).Text = DateAdd(DateInterval.Day, ChDaysV.Value, d)
            End If
        Else
            TList.SelectedItems.Item(0).SubItems(3).Text = Today
        End If
        TList_SelectedIndexChanged(0, Nothing)
    End Sub
    Private Sub VolBar_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VolBar.Scroll
        If hold Then Exit Sub
        Vlab.Text = VolBar.Value.ToString
    End Sub

    Private Sub WCDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WCDate.ValueChanged
        ' The hold check stops the write-back while TList_SelectedIndexChanged is setting WCDate.
        If hold Or TList.SelectedItems.Count < 1 Then Exit Sub
        Dim dt As Date = WCDate.Value
        Dim DW As Integer = DDif(dt.Date)
        ' Future dates are refused by putting back the stored date. The event that follows then
        ' sees a non-negative days count and writes the same date again.
        If DW < 0 Then
            WCDate.Value = TList.SelectedItems.Item(0).SubItems(3).Text
        Else
            TList.SelectedItems.Item(0).SubItems(3).Text = dt.Date
            TList.SelectedItems.Item(0).SubItems(4).Text = DW
        End If
    End Sub

    Private Sub TAplayB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TAplayB.Click
        Dim fle As String
        fle = TASt.Text
        If Not My.Computer.FileSystem.FileExists(fle) Then
            Beep()
            MsgBox("File Not Found")
        End If
    End Sub

    Private Sub TA_browseB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TA_browseB.Click
        Dim fle As String
        FD1.Filter = "common sounds (*.mp3;*.wav)|*.mp3;*.wav|mp3 sounds (*.mp3)|*.mp3|wav sounds (*.wav)|*.wav|Any Media(*.*)|*.*"
        FD1.Title = "Select Tank Alert sound file..."
        ' The dialog opens on the current file, and a cancel leaves TASt unchanged.
        FD1.FileName = TASt.Text
        If FD1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        fle = FD1.FileName
        TASt.Text = fle
    End Sub

    Private Sub MAplayB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAplayB.Click
        Dim fle As String
        fle = MASt.Text
        If Not My.Computer.FileSystem.FileExists(fle) Then
            Beep()
            MsgBox("File Not Found")
        End If
    End Sub

    Private Sub mA_browseB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MA_BrowseB.Click
        Dim fle As String
        FD1.Filter = "common sounds (*.mp3;*.wav)|*.mp3;*.wav|mp3 sounds (*.mp3)|*.mp3|wav sounds (*.wav)|*.wav|Any Media(*.*)|*.*"
        FD1.Title = "Select Main Alert sound file..."
        ' The dialog opens on the current file, and a cancel leaves MASt unchanged.
        FD1.FileName = MASt.Text
        If FD1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        fle = FD1.FileName
        MASt.Text = fle
    End Sub

    ''' <summary>
    ''' Writes the editor's dimensions and the litres computed from them into the selected row.
    ''' </summary>
    Private Sub SetSZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetSZ.Click
        If TList.SelectedItems.Count > 0 Then
            TList.SelectedItems.Item(0).SubItems(1).Text = wv.Value & "x" & hv.Value & "x" & dv.Value
            TList.SelectedItems.Item(0).SubItems(2).Text = CStr(ltrs(CInt(wv.Value), CInt(hv.Value), CInt(dv.Value)))
        End If
    End Sub

    ''' <summary>
    ''' Flashes overdue rows by switching between black on light cyan and yellow on red on each
    ''' tick. The timer stops only when no rows are overdue and the next tick would use the
    ''' light-cyan colours, and any other case re-enables it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim DW As Integer, df As Integer
        Dim li As ListViewItem, cnt As Integer = 0
        Dim fc As Color, bc As Color
        ' Ticks do nothing while hold is set or the form is hidden, and tick does not flip then,
        ' so the flashing picks up where it stopped.
        If TList.Items.Count = 0 Or hold Or Me.Visible = False Then Exit Sub
        If tick Then
            fc = Color.Black
            bc = Color.LightCyan
        Else
            fc = Color.Yellow
            bc = Color.Red
        End If
        For Each li In TList.Items
            df = CInt(li.SubItems(5).Text)
            DW = CInt(li.SubItems(4).Text)
            If DW >= df Then
                cnt += 1
                li.ForeColor = fc
                li.BackColor = bc
            End If
        Next
        If cnt = 0 And tick Then
            Timer1.Enabled = False
        Else
            Timer1.Enabled = True
        End If
        tick = Not tick
    End Sub

    Private Sub ChDaysV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChDaysV.ValueChanged
        ' This handler expects a selected row and then refreshes that row through the selection
        ' handler.
        TList.SelectedItems.Item(0).SubItems(5).Text = CStr(ChDaysV.Value)
        TList_SelectedIndexChanged(0, Nothing)
    End Sub

    Private Sub tcom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcom.TextChanged
        nochar(tcom.Text, "|")
        ' Tag holds the comments, which ExpLst_Click writes as the last field.
        TList.SelectedItems.Item(0).Tag = tcom.Text
    End Sub

    Private Sub insdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insdate.Click
        Dim sp As Integer
        ' Selected text is removed first so that the date replaces it, and the caret is put back
        ' where the selection began.
        If tcom.SelectionLength > 0 Then
            sp = tcom.SelectionStart
            tcom.Text = tcom.Text.Remove(tcom.SelectionStart, tcom.SelectionLength)
            tcom.SelectionStart = sp
        End If
        tcom.Text = tcom.Text.Insert(tcom.SelectionStart, Today)
    End Sub

    Private Sub lvUP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvUP.Click
        TList.SuspendLayout()
        Dim ci As Integer = TList.SelectedItems(0).Index
        ' The two rows are swapped as clones, because the list collection is given new items
        ' rather than items it already holds.
        Dim li1 As ListViewItem = CType(TList.Items(ci).Clone, ListViewItem)
        Dim li2 As ListViewItem = CType(TList.Items(ci - 1).Clone, ListViewItem)
        TList.Items(ci) = CType(li2.Clone, ListViewItem)
        TList.Items(ci - 1) = CType(li1.Clone(), ListViewItem)
        SetLVSel(TList, ci - 1)
        TList.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Clearing the selection and then selecting row v raises SelectedIndexChanged, so the editor
    ''' and the move buttons follow the moved row.
    ''' </summary>
    Sub SetLVSel(ByRef l As ListView, ByVal v As Integer)
        l.SelectedItems.Clear()
        l.Items(v).Selected = True
        l.Focus()
    End Sub
    Private Sub lvDN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDN.Click
        TList.SuspendLayout()
        Dim ci As Integer = TList.SelectedItems(0).Index
        Dim li1 As ListViewItem = CType(TList.Items(ci).Clone, ListViewItem)
        Dim li2 As ListViewItem = CType(TList.Items(ci + 1).Clone, ListViewItem)
        TList.Items(ci) = CType(li2.Clone, ListViewItem)
        TList.Items(ci + 1) = CType(li1.Clone(), ListViewItem)
        SetLVSel(TList, ci + 1)
        TList.ResumeLayout()
    End Sub

    Private Sub AllwaysOpenCB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllwaysOpenCB.CheckedChanged
        ' The day-before warning only matters when the form may close at startup, so it is
        ' disabled while the form always stays open.
        WarnDayBefore.Enabled = Not AllwaysOpenCB.Checked
    End Sub

    Private Sub startupCB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles startupCB.CheckedChanged
        If startupCB.Checked Then
            ' The value is the quoted executable path plus " startup", which Form1_Load reads
            ' through Command() to run the startup check.
            AddCurrentKey(appN & " Checker", """" & Application.ExecutablePath & """" & " startup")
        ElseIf CurrentKeyExists(appN & " Checker") Then
            RemoveCurrentKey(appN & " Checker")
        End If
        AllwaysOpenCB.Enabled = startupCB.Checked
        WarnDayBefore.Enabled = Not AllwaysOpenCB.Checked
    End Sub

    Private Function CurrentKeyExists(ByVal name As String) As Boolean
        Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        ' GetValue returns Nothing for a name that does not exist.
        If rk.GetValue(name) <> Nothing Then
            CurrentKeyExists = True
        Else
            CurrentKeyExists = False
        End If
        rk.Close()
    End Function
    Private Sub AddCurrentKey(ByVal name As String, ByVal path As String)
        Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        rk.SetValue(name, path)
        rk.Close()
    End Sub
    Private Sub RemoveCurrentKey(ByVal name As String)
        Dim rk As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        ' Passing False means a missing value is ignored rather than raising an error.
        rk.DeleteValue(name, False)
        rk.Close()
    End Sub

    Private Sub ExpSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpSet.Click
        Dim tst As String
        SF1.Filter = "Text files (*.txt)|*.txt|Any Files(*.*)|*.*"
        SF1.FileName = appN & "_Settings.txt"
        SF1.Title = "Select settings file to export to..."
        If SF1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' The format has three CR-LF lines: the tank alert sound, the main alert sound and the
        ' volume label text. ImpSet_Click reads them back in the same order.
        tst = TASt.Text & vbCrLf & MASt.Text & vbCrLf & Vlab.Text
        My.Computer.FileSystem.WriteAllText(SF1.FileName, tst, False)

    End Sub

    Private Sub ImpSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpSet.Click
        FD1.Filter = "Text files (*.txt)|*.txt|Any Files(*.*)|*.*"
        FD1.Title = "Select TankList to import"
        FD1.FileName = appN & "_Settings.txt"
        If FD1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim tst As String = My.Computer.FileSystem.ReadAllText(FD1.FileName)
        ' The LFs are dropped before splitting on CR; Trim removes only spaces. The file needs at
        ' least three lines: alert sound, main sound, volume.
        Dim tstA As Array = tst.Replace(vbLf, "").Split(vbCr)
        TASt.Text = Trim(tstA(0))
        MASt.Text = Trim(tstA(1))
        Vlab.Text = Trim(tstA(2))
    End Sub

    Private Sub ExpLst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpLst.Click
        Dim tst As String = "", lvi As ListViewItem
        SF1.Filter = "Text files (*.txt)|*.txt|Any Files(*.*)|*.*"
        SF1.FileName = "TankList.txt"
        SF1.Title = "Select TankList to export to..."
        If SF1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

        For Each lvi In TList.Items
            ' Each tank becomes one line of five "|"-separated fields: name, size, last-cleaned
            ' date, interval and comments. The litres, days-since and due-date columns are not
            ' written.
            tst &= lvi.Text & "|" & lvi.SubItems(1).Text & "|" & lvi.SubItems(3).Text & "|" & lvi.SubItems(5).Text & "|" & lvi.Tag & vbCrLf
        Next
        My.Computer.FileSystem.WriteAllText(SF1.FileName, tst, False)
    End Sub


End Class
