' Converts tank dimensions entered in inches into an approximate volume in litres, UK gallons and
' US gallons, and recomputes it whenever any of the three dimension controls changes. On closing,
' the form writes its tank list and settings to a text file with a [TankList] section and a
' [Settings] section, and records that file's path with SaveSetting.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Const cmPerInch As Double = 2.54
    Private Const appN As String = "TankMate"
    Private Const appConf As String = "Config"

    ''' <summary>
    ''' Each inch value becomes centimetres, so the product is in cubic centimetres and dividing by
    ''' 1000 gives litres; assigning to Integer rounds, e.g. 10×10×10 inches gives 16387.064 cm³,
    ''' stored as 16.
    ''' </summary>
    Public Function ltrs(ByVal c1 As Integer, ByVal c2 As Integer, ByVal c3 As Integer) As Integer
        Dim d1 As Double = c1 * cmPerInch
        Dim d2 As Double = c2 * cmPerInch
        Dim d3 As Double = c3 * cmPerInch
        Dim vol As Integer = ((d1 * d2) * d3) / 1000
        Return vol
    End Function

    Public Sub calculate()
        ' Skips the update while hold is set or any dimension is zero, which leaves the labels
        ' unchanged.
        If hold = True Or wv.Value = 0 Or hv.Value = 0 Or dv.Value = 0 Then
            Exit Sub
        End If
        Dim ltr As Integer = ltrs(wv.Value, hv.Value, dv.Value)
        ' Gallons come from the already rounded litre count, so 16 litres shows 4 UK and 4 US
        ' gallons.
        Dim uk As Integer = ltr * 0.219969157
        Dim us As Integer = ltr * 0.264172052
        wl.Text = (wv.Value * cmPerInch) & " cm"
        hl.Text = (hv.Value * cmPerInch) & " cm"
        dl.Text = (dv.Value * cmPerInch) & " cm"
        inf.Text = "Approx " & ltr & " Litres" & vbLf & uk & " UK Gallons" & vbLf & us & " US Gallons"
    End Sub


    Private Sub wv_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wv.ValueChanged
        calculate()
    End Sub

    Private Sub hv_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hv.ValueChanged
        calculate()
    End Sub

    Private Sub dv_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dv.ValueChanged
        calculate()
    End Sub

    ''' <summary>
    ''' str is ByRef, so the caller's string loses every occurrence of chr; the message appears only
    ''' when something was removed.
    ''' </summary>
    Public Sub nochar(ByRef str As String, ByVal chr As String)
        If str.Contains(chr) Then
            str = str.Replace(chr, "")
            MsgBox("Cannot use character'" & chr & "'")
        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim StrL As String = ""
        ' Returning here skips writing the file entirely.
        If com = "startup" Then Return
        If TList.Items.Count > 0 Then
            StrL = "[TankList]" & vbNewLine
            Dim itm As ListViewItem
            For Each itm In TList.Items
                ' Subitem 2 is not saved, and line breaks are stripped from the tag so each tank
                ' stays on exactly one line.
                StrL &= itm.Text & "|" & itm.SubItems(1).Text & "|" & itm.SubItems(3).Text & "|" & itm.SubItems(4).Text & "|" & itm.SubItems(5).Text & "|" & Replace(itm.Tag, vbNewLine, "") & vbNewLine
            Next
        End If
        StrL &= "[Settings]" & vbNewLine
        StrL &= "DontCheck=" & DontCheckCB.Checked & vbNewLine
        StrL &= "TankAlert=" & TASt.Text & vbNewLine
        StrL &= "MainAlert=" & MASt.Text & vbNewLine
        StrL &= "AlertVolume=" & Vlab.Text & vbNewLine
        StrL &= "TrueDate=" & ds2.Checked & vbNewLine
        StrL &= "WarnDayBefore=" & WarnDayBefore.Checked & vbNewLine
        StrL &= "AllwaysOpen=" & AllwaysOpenCB.Checked & vbNewLine
        StrL &= "GridLines=" & GrdLines.Checked & vbNewLine
        StrL &= "Opacity=" & trans.Value & vbNewLine
        StrL &= "PopUps=" & PopUpC.Checked & vbNewLine
        StrL &= "Background=" & bgImgS.Text & vbNewLine
        ' Checkbox states are written as True or False.
        StrL &= "AutoUpdate=" & updChk.Checked
        SaveSetting(appN, appConf, "ConfigFile", ConfigFileS.Text)
        ' False overwrites the whole file instead of appending.
        My.Computer.FileSystem.WriteAllText(ConfigFile, StrL, False)
    End Sub

End Class
