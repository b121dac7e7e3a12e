Imports System.Drawing
Imports System.Reflection

Public Class MainPageTests
    ''' <summary>
    ''' The exact text nochar shows when it strips a '|'. Tests compare it with the dialog texts
    ''' that Answer captures.
    ''' </summary>
    Const Pipe As String = "Cannot use character'|'"

    ''' <summary>
    ''' Column 0 is the item's own text. From the rows these tests build, 1 is the size, 2 the
    ''' litres, 3 the last-change date, 4 the days since then, 5 the frequency and 6 the next due
    ''' date.
    ''' </summary>
    Private Shared Function Cell(f As Form1, row As Integer, col As Integer) As String
        Return f.TList.Items(row).SubItems(col).Text
    End Function

    ''' <summary>Edits a tank's name in place, as a user types it in the list and presses Enter.</summary>
    Private Shared Sub Rename(f As Form1, row As Integer, name As String)
        Const flags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' BeginEdit opens the list's own label editor. Setting its private text box and invoking
        ' OnEditingFinished takes the place of typing and pressing Enter, so the form's edit
        ' handling runs. If those private member names differ, GetField returns Nothing and the
        ' call throws.
        f.TList.Items(row).BeginEdit()
        Dim items = GetType(ListView).GetField("item_control", flags).GetValue(f.TList)
        Dim box As TextBox = items.GetType().GetField("edit_text_box", flags).GetValue(items)
        box.Text = name
        box.GetType().GetMethod("OnEditingFinished", flags).Invoke(box, {EventArgs.Empty})
    End Sub

    <Fact>
    Sub CalculatorShowsCmLitresAndGallons()
        Fresh()
        Using f = Start()
            f.wv.Value = 10 : f.hv.Value = 10 : f.dv.Value = 10
            ' Each assignment fires ValueChanged and so calculate. 10 in × 2.54 gives the 25.4
            ' shown before " cm".
            Assert.Equal("25.4 cm", f.wl.Text)
            Assert.Equal("25.4 cm", f.dl.Text)
            Assert.Equal("Approx 16 Litres" & vbLf & "4 UK Gallons" & vbLf & "4 US Gallons", f.inf.Text)
        End Using
    End Sub

    <Fact>
    Sub TankListAddsSetsSizeMovesAndDeletes()
        Fresh()
        Using f = Start()
            f.AdB.PerformClick()
            ' A new tank gets default values. Its 48x12x12 size is 6912 in³ × 16.387064 = 113267
            ' cm³, which gives 113 litres. Its due date is today plus the 14-day frequency, and
            ' its comment is empty.
            Assert.Equal({"New Tank|48x12x12|113|" & CStr(Today) & "|0|14|" & CStr(Today.AddDays(14)) & "|"}, Rows(f))
            f.wv.Value = 10 : f.hv.Value = 10 : f.dv.Value = 10
            f.SetSZ.PerformClick()
            Assert.Equal("10x10x10", Cell(f, 0, 1))
            ' SetSZ copies the calculator's size into the selected row, and the litres are
            ' recomputed to the same 16 that calculate shows.
            Assert.Equal("16", Cell(f, 0, 2))
            f.AdB.PerformClick()
            f.TList.Items(1).Text = "Second"
            f.TList.Items(1).Tag = "its comment"
            ' Moving a row up must carry its Tag (the comment) and keep the moved row selected.
            f.lvUP.PerformClick()
            Assert.Equal("Second", f.TList.Items(0).Text)
            Assert.Equal("its comment", f.TList.Items(0).Tag)
            Assert.Equal("Second", f.TList.SelectedItems(0).Text)
            f.lvDN.PerformClick()
            Assert.Equal("Second", f.TList.Items(1).Text)
            ' Second is still selected at index 1 after moving down. Once it is removed, the
            ' set-size button is expected to be hidden.
            f.RemB.PerformClick()
            Assert.Equal({"New Tank"}, f.TList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.False(f.SetSZ.Visible)
        End Using
    End Sub

    <Fact>
    Sub RenameInPlaceRefusesAPipe()
        ' Config tank lines are name|size|date|days|frequency|comment. PopUps=False suppresses the
        ' start-up alert dialogs, so only dialogs opened by the action are captured.
        Fresh("[TankList]", "Reef|10x10x10|" & Ago(1) & "|0|14|", "[Settings]", "PopUps=False")
        Using f = Start()
            ' A rename containing '|' loses the character and opens exactly one message. A clean
            ' name opens none.
            Assert.Equal({Pipe}, Answer(Sub() Rename(f, 0, "Big|Reef")))
            Assert.Equal("BigReef", f.TList.Items(0).Text)
            Assert.Empty(Answer(Sub() Rename(f, 0, "Nano")))
            Assert.Equal("Nano", f.TList.Items(0).Text)
        End Using
    End Sub

    <Fact>
    Sub SelectingATankShowsItsSizeStateAndColour()
        ' A tank cleaned 7 days ago on a 14-day frequency shows 7 days, a progress value of 7 and
        ' a due date 7 days ahead.
        Fresh("[TankList]", "Reef|20x10x5|" & Ago(7) & "|0|14|fish", "[Settings]", "PopUps=False")
        Using f = Start()
            f.TList.Items(0).Selected = True
            Assert.Equal({20D, 10D, 5D}, {f.wv.Value, f.hv.Value, f.dv.Value})
            Assert.Equal("Water State: Cleaned 7 Days ago", f.WCG.Text)
            Assert.True(f.WCG.Visible)
            Assert.Equal(7, f.WCPB.Value)
            Assert.Equal(Color.FromArgb(255, 105, 155, 155), f.WCG.BackColor)
            Assert.Equal(CStr(Today.AddDays(7)), Cell(f, 0, 6))
            Assert.Equal("fish", f.tcom.Text)
        End Using
    End Sub

    <Fact>
    Sub WaterChangedTodayRecordsTodayOrTheDueDateWhenLate()
        ' TrueDate=True checks ds2. Late is 20 days into a 14-day interval, so WCB records its due
        ' date, 20 − 14 = 6 days ago. Due is exactly due and gets today.
        Fresh("[TankList]", "Late|10x10x10|" & Ago(20) & "|0|14|", "Later|10x10x10|" & Ago(20) & "|0|14|",
              "Due|10x10x10|" & Ago(14) & "|0|14|", "[Settings]", "PopUps=False", "TrueDate=True")
        Using f = Start()
            For Each row In {0, 2}
                f.TList.Items(row).Selected = True
                f.WCB.PerformClick()
            Next
            Assert.Equal(Ago(6), Cell(f, 0, 3))
            Assert.Equal(CStr(Today), Cell(f, 2, 3))
            ' Checking ds1 turns that mode off, so Later, also 20 days overdue, records today with
            ' 0 days.
            f.ds1.Checked = True
            f.TList.Items(1).Selected = True
            f.WCB.PerformClick()
            Assert.Equal(CStr(Today), Cell(f, 1, 3))
            Assert.Equal("0", Cell(f, 1, 4))
        End Using
    End Sub

    <Fact>
    Sub DateFrequencyAndResetAllChangeTheTanks()
        Fresh("[TankList]", "Reef|10x10x10|" & Ago(20) & "|0|14|", "Nano|10x10x10|" & Ago(3) & "|0|7|",
              "[Settings]", "PopUps=False")
        Using f = Start()
            f.TList.Items(0).Selected = True
            ' A future date is refused: both the cell and the picker fall back to the stored date
            ' 20 days ago.
            f.WCDate.Value = Today.AddDays(2)
            Assert.Equal(Ago(20), Cell(f, 0, 3))
            Assert.Equal(Today.AddDays(-20), f.WCDate.Value)
            f.WCDate.Value = Today.AddDays(-4)
            Assert.Equal({Ago(4), "4"}, {Cell(f, 0, 3), Cell(f, 0, 4)})
            ' A 30-day frequency moves the due date to −4 + 30 = 26 days ahead.
            f.ChDaysV.Value = 30
            Assert.Equal({"30", CStr(Today.AddDays(26))}, {Cell(f, 0, 5), Cell(f, 0, 6)})
            f.ResetB.PerformClick()
            For Each row In {0, 1}
                Assert.Equal({CStr(Today), "0"}, {Cell(f, row, 3), Cell(f, row, 4)})
            Next
        End Using
    End Sub

    <Fact>
    Sub DueTanksFlashUntilChanged()
        Fresh("[TankList]", "Reef|10x10x10|" & Ago(20) & "|0|14|", "Nano|10x10x10|" & Ago(3) & "|0|7|",
              "[Settings]", "PopUps=False")
        Using f = Start()
            ' Nano (3 of 7 days) is not due, and its colour must stay fixed. Reef (20 of 14) is
            ' due and is polled for 4 s with DoEvents so that Timer1 ticks run.
            Dim nano = f.TList.Items(1).BackColor
            Dim seen As New List(Of Color)
            Dim until = Now.AddSeconds(4)
            While Now < until
                Application.DoEvents()
                If Not seen.Contains(f.TList.Items(0).BackColor) Then seen.Add(f.TList.Items(0).BackColor)
            End While
            Assert.Contains(Color.Red, seen)
            Assert.Contains(Color.LightCyan, seen)
            Assert.Equal(nano, f.TList.Items(1).BackColor)
            f.TList.Items(0).Selected = True
            f.WCB.PerformClick()
            until = Now.AddSeconds(4)
            ' Once the only due tank is changed, Timer1 must stop. The loop leaves early as soon
            ' as it is disabled.
            While Now < until And f.Timer1.Enabled
                Application.DoEvents()
            End While
            Assert.False(f.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Sub CommentsRefuseAPipeAndTakeTodaysDate()
        Fresh("[TankList]", "Reef|10x10x10|" & Ago(1) & "|0|14|", "[Settings]", "PopUps=False")
        Using f = Start()
            f.TList.Items(0).Selected = True
            Assert.Equal({Pipe}, Answer(Sub() f.tcom.Text = "two|fish"))
            Assert.Equal("twofish", f.TList.Items(0).Tag)
            ' In "twofish", Select(3, 4) covers "fish". insdate replaces the selection with
            ' today's date.
            f.tcom.Select(3, 4)
            f.insdate.PerformClick()
            Assert.Equal("two" & CStr(Today), f.TList.Items(0).Tag)
        End Using
    End Sub
End Class
