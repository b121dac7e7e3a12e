' Fills the settings controls and the tank list when the form loads its preferences. Registry
' values are read first as defaults. If the config file exists, a three-state parser walks it:
' lines are ignored until [TankList], then each tank row becomes a list item until [Settings],
' then key=value pairs override the registry values. Without the file, tanks are read from the
' numbered Tank_N registry keys under appS. Dependent controls (volume bar, opacity, enabled
' states) are synced at the end from whichever source won.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Const appS As String = "MyTanks"

    Public Sub getPrefs()
        Dim x As Integer = 0
        WarnDayBefore.Checked = False
        Vlab.Text = GetSetting(appN, appConf, "AlertVolume", "50")
        AllwaysOpenCB.Checked = (GetSetting(appN, appConf, "AllwaysOpen", "False") = "True")
        PopUpC.Checked = GetSetting(appN, appConf, "PopUps", True)
        updChk.Checked = GetSetting(appN, appConf, "AutoUpdate", False)
        WarnDayBefore.Checked = CBool(GetSetting(appN, appConf, "WarnDayBefore", "False"))
        TList.GridLines = CBool(GetSetting(appN, appConf, "GridLines", "1"))
        trans.Value = CInt(GetSetting(appN, appConf, "Opacity", "100"))
        ds2.Checked = CBool(GetSetting(appN, appConf, "TrueDate", "True"))
        Dim sArray, vArray, Parts As Array, Nme, st As String
        Dim SLine As ListViewItem
        If My.Computer.FileSystem.FileExists(ConfigFile) = True Then
            'Settings now saved in file, and we can use the loop below and getsetting below that fails.
            st = My.Computer.FileSystem.ReadAllText(ConfigFile)
            ' DontCheck is matched anywhere in the text, not as a [Settings] key, and must be set
            ' before the tank rows are parsed because it blanks the Reds and computed-date
            ' columns.
            DontCheckCB.Checked = st.Contains("DontCheck=True")
            sArray = Split(st, vbLf)
            For Each st In sArray
                ' Stripping CR lets CRLF files still match the section headers exactly.
                st = st.Replace(vbCr, "")
                Select Case x
                    Case 0
                        If st = "[TankList]" Then x = 1
                    Case 1
                        If st = "[Settings]" Then
                            x = 2
                        Else
                            'not the default to avoid settings errors.
                            If st.Contains("|") Then
                                ' A tank row needs at least six fields, Parts(0) to Parts(5);
                                ' fewer throws when they are indexed.
                                Parts = Split(st, "|")
                                Nme = Parts(0)
                                ' Size is split on "x", so "60x30x40" gives the three values
                                ' passed to ltrs.
                                vArray = Split(Parts(1), "x")
                                SLine = TList.Items.Add(Nme)
                                SLine.SubItems.Add(Parts(1))
                                SLine.SubItems.Add(CStr(ltrs(vArray(0), vArray(1), vArray(2))))
                                SLine.SubItems.Add(Parts(2))
                                SLine.SubItems.Add(IIf(DontCheckCB.Checked = True, "", Parts(3)))
                                SLine.SubItems.Add(Parts(4))
                                ' DayOfYear adds whole days, so Parts(4)=14 gives fourteen days
                                ' after the date in Parts(2).
                                SLine.SubItems.Add(IIf(DontCheckCB.Checked = True, "", DateAdd(DateInterval.DayOfYear, Parts(4), CDate(Parts(2)))))
                                SLine.Tag = Parts(5)
                            End If
                        End If
                    Case 2
                        If st.Contains("=") Then
                            ' Only the text between the first and second "=" is used as the value,
                            ' and unknown keys fall through the Select unchanged.
                            Parts = Split(st, "=")
                            Select Case Parts(0)
                                Case Is = "TankAlert"
                                    TASt.Text = Parts(1)
                                Case Is = "MainAlert"
                                    MASt.Text = Parts(1)
                                Case Is = "AlertVolume"
                                    Vlab.Text = Parts(1)
                                Case Is = "TrueDate"
                                    ' The string "True" or "False" is converted implicitly to the
                                    ' Boolean property.
                                    ds2.Checked = Parts(1)
                                Case Is = "WarnDayBefore"
                                    WarnDayBefore.Checked = Parts(1)
                                Case Is = "AllwaysOpen"
                                    AllwaysOpenCB.Checked = Parts(1)
                                Case Is = "GridLines"
                                    GrdLines.Checked = Parts(1)
                                Case Is = "Opacity"
                                    trans.Value = Parts(1)
                                Case Is = "PopUps"
                                    PopUpC.Checked = Parts(1)
                                Case Is = "Background"
                                    bgImgS.Text = Parts(1)
                                Case Is = "AutoUpdate"
                                    updChk.Checked = Parts(1)
                            End Select
                        End If
                End Select
            Next

        Else
            'WTF, looks like we have to upgrade the settings
            x = 1
            ' x is reused here as the tank counter, so keys are read as Tank_1, Tank_2, and so on
            ' until one is empty.
            st = GetSetting(appN, appS, "Tank_1", "")
            If st <> "" Then
                While st <> ""
                    'This data is Name|Size|Greens|Reds|Lasts until
                    Parts = Split(st.Replace(vbLf, ""), "|")
                    Nme = Parts(0)
                    vArray = Split(Parts(1), "x")
                    SLine = TList.Items.Add(Nme)
                    SLine.SubItems.Add(Parts(1))
                    SLine.SubItems.Add(CStr(ltrs(vArray(0), vArray(1), vArray(2))))
                    SLine.SubItems.Add(Parts(2))
                    ' Rows from this format have no Reds value, so that column stays blank and the
                    ' days come from Parts(3) instead of Parts(4).
                    SLine.SubItems.Add("")
                    SLine.SubItems.Add(Parts(3))
                    ' DontCheckCB is never read in this branch, so its current checked state
                    ' decides the blanking.
                    SLine.SubItems.Add(IIf(DontCheckCB.Checked = True, "", DateAdd(DateInterval.DayOfYear, Parts(3), CDate(Parts(2)))))
                    ' Exactly four fields means there is no tag field, so Parts(4) is not indexed.
                    If Parts.Length = 4 Then
                        SLine.Tag = ""
                    Else
                        SLine.Tag = Parts(4)
                    End If
                    x += 1
                    st = GetSetting(appN, appS, "Tank_" & x, "")
                End While
            End If
        End If
        ' Vlab holds the registry volume unless the file's AlertVolume replaced it.
        VolBar.Value = CInt(Vlab.Text)
        ' A value of 75 gives an opacity of 0.75, and 100 sets full opacity.
        If trans.Value = 100 Then Opacity = 1 Else Opacity = trans.Value / 100
        OpL.Text = trans.Value & "%"
        AllwaysOpenCB.Enabled = startupCB.Checked
        ' The day-before warning is enabled only when startup is on and always-open is off.
        WarnDayBefore.Enabled = (startupCB.Checked And (AllwaysOpenCB.Checked = False))
        GrdLines.Checked = TList.GridLines
        ' TrueDate sets only ds2; unchecking it from code leaves its partner unchecked too.
        ds1.Checked = Not ds2.Checked
    End Sub
End Class
