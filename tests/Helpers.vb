Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' The steps the tests share: TankMate.cfg beside the exe, the program's start, and the answers to
''' its dialogs.
''' </summary>
Module Helpers
    Public ReadOnly Cfg As String = IO.Path.Combine(Application.StartupPath, "TankMate.cfg")
    Public Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>A date n days before today, in the form the program writes.</summary>
    Function Ago(n As Integer) As String
        Return CStr(Today.AddDays(-n))
    End Function

    ''' <summary>The tanks in the list, one line each: every column, then the comment, joined by '|'.</summary>
    Function Rows(f As Form1) As String()
        Return f.TList.Items.Cast(Of ListViewItem).Select(
            Function(i) Join(i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray(), "|") & "|" & CStr(i.Tag)).ToArray()
    End Function

    ''' <summary>
    ''' Empties the settings and the Run value, and writes TankMate.cfg from the lines given (none: no
    ''' file).
    ''' </summary>
    Sub Fresh(ParamArray lines As String())
        Try : DeleteSetting("TankMate") : Catch : End Try
        Using run = Registry.CurrentUser.OpenSubKey(RunKey, True)
            run.DeleteValue("TankMate Checker", False)
        End Using
        IO.File.Delete(Cfg)
        If lines.Length > 0 Then IO.File.WriteAllText(Cfg, Join(lines, vbCrLf))
    End Sub

    ''' <summary>Creates and shows the main form as My.Application does, so Form1_Load runs.</summary>
    Function Start(Optional shown As List(Of String) = Nothing) As Form1
        Dim app As New Global.TankMate.My.MyApplication
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Global.TankMate.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim f As Form1 = GetType(Global.TankMate.My.MyApplication).GetProperty("MainForm", flags).GetValue(app)
        Dim texts = Answer(Sub() f.Show())
        If shown IsNot Nothing Then shown.AddRange(texts)
        Return f
    End Function

    ''' <summary>
    ''' Runs act and answers every dialog that it opens with the dialog's accept button, after typing
    ''' typed into a file dialog's name box; returns the dialogs' texts in order.
    ''' </summary>
    Function Answer(act As Action, Optional typed As String = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 250}
        AddHandler t.Tick,
            Sub()
                For Each d As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If TypeOf d Is Form1 Then Continue For
                    Dim msg = d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    seen.Add(If(msg Is Nothing, d.Text, msg.GetValue(d)))
                    If typed IsNot Nothing Then
                        For Each box In Descendants(d).OfType(Of ComboBox).Where(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                            box.Text = typed
                        Next
                    End If
                    If d.AcceptButton Is Nothing Then d.Close() Else d.AcceptButton.PerformClick()
                Next
            End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return seen
    End Function

    Private Function Descendants(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(child) Descendants(child).Concat({child}))
    End Function
End Module
