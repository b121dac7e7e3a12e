Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.wv = New System.Windows.Forms.NumericUpDown()
        Me.hv = New System.Windows.Forms.NumericUpDown()
        Me.dv = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.wl = New System.Windows.Forms.Label()
        Me.hl = New System.Windows.Forms.Label()
        Me.dl = New System.Windows.Forms.Label()
        Me.AdB = New System.Windows.Forms.Button()
        Me.RemB = New System.Windows.Forms.Button()
        Me.TList = New System.Windows.Forms.ListView()
        Me.NameColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SizeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LitresColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.WaterChangeColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DaysColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FreqColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.NextColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StatusLab = New System.Windows.Forms.Label()
        Me.WCG = New System.Windows.Forms.GroupBox()
        Me.ResetB = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ChDaysV = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.WCDate = New System.Windows.Forms.DateTimePicker()
        Me.WCB = New System.Windows.Forms.Button()
        Me.WCPB = New System.Windows.Forms.ProgressBar()
        Me.Tab1 = New System.Windows.Forms.TabControl()
        Me.MainTab = New System.Windows.Forms.TabPage()
        Me.lvDN = New System.Windows.Forms.Button()
        Me.lvUP = New System.Windows.Forms.Button()
        Me.comG = New System.Windows.Forms.GroupBox()
        Me.tcom = New System.Windows.Forms.TextBox()
        Me.insdate = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.inf = New System.Windows.Forms.Label()
        Me.SetSZ = New System.Windows.Forms.Button()
        Me.SettingsTab = New System.Windows.Forms.TabPage()
        Me.DontCheckCB = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ConfigFileS = New System.Windows.Forms.TextBox()
        Me.ConfigFileB = New System.Windows.Forms.Button()
        Me.AllwaysOpenCB = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ds2 = New System.Windows.Forms.RadioButton()
        Me.ds1 = New System.Windows.Forms.RadioButton()
        Me.PopUpC = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.OpL = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.trans = New System.Windows.Forms.HScrollBar()
        Me.GrdLines = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bgImgS = New System.Windows.Forms.TextBox()
        Me.BgImgB = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.updChk = New System.Windows.Forms.CheckBox()
        Me.UpdStatus = New System.Windows.Forms.Label()
        Me.VERLAB = New System.Windows.Forms.Label()
        Me.updateB = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ExpLst = New System.Windows.Forms.Button()
        Me.ExpSet = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ImpLst = New System.Windows.Forms.Button()
        Me.ImpSet = New System.Windows.Forms.Button()
        Me.startupCB = New System.Windows.Forms.CheckBox()
        Me.WarnDayBefore = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Vlab = New System.Windows.Forms.Label()
        Me.VolBar = New System.Windows.Forms.HScrollBar()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TASt = New System.Windows.Forms.TextBox()
        Me.MAplayB = New System.Windows.Forms.Button()
        Me.MASt = New System.Windows.Forms.TextBox()
        Me.TAplayB = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MA_BrowseB = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TA_browseB = New System.Windows.Forms.Button()
        Me.AboutTab = New System.Windows.Forms.TabPage()
        Me.ImagButton = New System.Windows.Forms.Button()
        Me.AboutVer = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FD1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SF1 = New System.Windows.Forms.SaveFileDialog()
        Me.Help1 = New System.Windows.Forms.HelpProvider()
        CType(Me.wv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WCG.SuspendLayout()
        CType(Me.ChDaysV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.MainTab.SuspendLayout()
        Me.comG.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SettingsTab.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.AboutTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'wv
        '
        Me.wv.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wv.Location = New System.Drawing.Point(78, 33)
        Me.wv.Name = "wv"
        Me.wv.Size = New System.Drawing.Size(44, 34)
        Me.wv.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.wv, "Width in inches")
        Me.wv.Value = New Decimal(New Integer() {48, 0, 0, 0})
        '
        'hv
        '
        Me.hv.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hv.Location = New System.Drawing.Point(78, 59)
        Me.hv.Name = "hv"
        Me.hv.Size = New System.Drawing.Size(44, 34)
        Me.hv.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.hv, "Height in inches")
        Me.hv.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'dv
        '
        Me.dv.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dv.Location = New System.Drawing.Point(78, 85)
        Me.dv.Name = "dv"
        Me.dv.Size = New System.Drawing.Size(44, 34)
        Me.dv.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dv, "Depth in inches")
        Me.dv.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 26)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Width"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 26)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Height"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 26)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Depth"
        '
        'wl
        '
        Me.wl.AutoSize = True
        Me.wl.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wl.Location = New System.Drawing.Point(128, 35)
        Me.wl.Name = "wl"
        Me.wl.Size = New System.Drawing.Size(37, 26)
        Me.wl.TabIndex = 7
        Me.wl.Text = "cm"
        '
        'hl
        '
        Me.hl.AutoSize = True
        Me.hl.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hl.Location = New System.Drawing.Point(128, 61)
        Me.hl.Name = "hl"
        Me.hl.Size = New System.Drawing.Size(37, 26)
        Me.hl.TabIndex = 8
        Me.hl.Text = "cm"
        '
        'dl
        '
        Me.dl.AutoSize = True
        Me.dl.Font = New System.Drawing.Font("Comic Sans MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dl.Location = New System.Drawing.Point(128, 87)
        Me.dl.Name = "dl"
        Me.dl.Size = New System.Drawing.Size(37, 26)
        Me.dl.TabIndex = 9
        Me.dl.Text = "cm"
        '
        'AdB
        '
        Me.AdB.Location = New System.Drawing.Point(258, 235)
        Me.AdB.Name = "AdB"
        Me.AdB.Size = New System.Drawing.Size(65, 24)
        Me.AdB.TabIndex = 11
        Me.AdB.Text = "Add Tank"
        Me.ToolTip1.SetToolTip(Me.AdB, "Add a new tank to the list")
        Me.AdB.UseVisualStyleBackColor = True
        '
        'RemB
        '
        Me.RemB.Location = New System.Drawing.Point(329, 235)
        Me.RemB.Name = "RemB"
        Me.RemB.Size = New System.Drawing.Size(51, 24)
        Me.RemB.TabIndex = 12
        Me.RemB.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.RemB, "Remove selected tank")
        Me.RemB.UseVisualStyleBackColor = True
        Me.RemB.Visible = False
        '
        'TList
        '
        Me.TList.BackColor = System.Drawing.Color.LightSeaGreen
        Me.TList.BackgroundImageTiled = True
        Me.TList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.SizeColumn, Me.LitresColumn, Me.WaterChangeColumn, Me.DaysColumn, Me.FreqColumn, Me.NextColumn})
        Me.TList.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TList.FullRowSelect = True
        Me.TList.GridLines = True
        Me.TList.HideSelection = False
        Me.TList.LabelEdit = True
        Me.TList.Location = New System.Drawing.Point(255, 19)
        Me.TList.MultiSelect = False
        Me.TList.Name = "TList"
        Me.TList.Size = New System.Drawing.Size(555, 207)
        Me.TList.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.TList, "Your Tank List..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select ""Add Tank"" to add each tank to the list" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Adjust Size by using the calculator /" & _
                " converter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and pressing ""Set Size from Converter""" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.TList.UseCompatibleStateImageBehavior = False
        Me.TList.View = System.Windows.Forms.View.Details
        '
        'NameColumn
        '
        Me.NameColumn.Text = "Name"
        Me.NameColumn.Width = 135
        '
        'SizeColumn
        '
        Me.SizeColumn.Text = "Size"
        Me.SizeColumn.Width = 84
        '
        'LitresColumn
        '
        Me.LitresColumn.Text = "Litres"
        Me.LitresColumn.Width = 55
        '
        'WaterChangeColumn
        '
        Me.WaterChangeColumn.Text = "Cleaned"
        Me.WaterChangeColumn.Width = 94
        '
        'DaysColumn
        '
        Me.DaysColumn.Text = "Last"
        Me.DaysColumn.Width = 39
        '
        'FreqColumn
        '
        Me.FreqColumn.Text = "Freq"
        Me.FreqColumn.Width = 40
        '
        'NextColumn
        '
        Me.NextColumn.Text = "Next"
        Me.NextColumn.Width = 102
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(79, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Inches"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(130, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Metric"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(253, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Saved Tank List"
        '
        'StatusLab
        '
        Me.StatusLab.AutoSize = True
        Me.StatusLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLab.ForeColor = System.Drawing.Color.White
        Me.StatusLab.Location = New System.Drawing.Point(7, 255)
        Me.StatusLab.Name = "StatusLab"
        Me.StatusLab.Size = New System.Drawing.Size(175, 20)
        Me.StatusLab.TabIndex = 18
        Me.StatusLab.Text = "Not Editing Saved Tank"
        '
        'WCG
        '
        Me.WCG.Controls.Add(Me.ResetB)
        Me.WCG.Controls.Add(Me.Label17)
        Me.WCG.Controls.Add(Me.Label16)
        Me.WCG.Controls.Add(Me.ChDaysV)
        Me.WCG.Controls.Add(Me.Label13)
        Me.WCG.Controls.Add(Me.WCDate)
        Me.WCG.Controls.Add(Me.WCB)
        Me.WCG.Controls.Add(Me.WCPB)
        Me.WCG.ForeColor = System.Drawing.Color.White
        Me.WCG.Location = New System.Drawing.Point(390, 232)
        Me.WCG.Name = "WCG"
        Me.WCG.Size = New System.Drawing.Size(420, 75)
        Me.WCG.TabIndex = 19
        Me.WCG.TabStop = False
        Me.WCG.Text = "Water State"
        Me.WCG.Visible = False
        '
        'ResetB
        '
        Me.ResetB.ForeColor = System.Drawing.Color.Black
        Me.ResetB.Location = New System.Drawing.Point(135, 9)
        Me.ResetB.Name = "ResetB"
        Me.ResetB.Size = New System.Drawing.Size(45, 39)
        Me.ResetB.TabIndex = 7
        Me.ResetB.Text = "Reset" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All"
        Me.ResetB.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(224, 25)
        Me.Label17.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Days"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(181, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Frequency"
        '
        'ChDaysV
        '
        Me.ChDaysV.Location = New System.Drawing.Point(184, 23)
        Me.ChDaysV.Margin = New System.Windows.Forms.Padding(1)
        Me.ChDaysV.Name = "ChDaysV"
        Me.ChDaysV.Size = New System.Drawing.Size(38, 20)
        Me.ChDaysV.TabIndex = 4
        Me.ChDaysV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.ChDaysV, "Change water this" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "amount of days")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(341, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 13)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Changed"
        '
        'WCDate
        '
        Me.WCDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.WCDate.Location = New System.Drawing.Point(330, 25)
        Me.WCDate.Name = "WCDate"
        Me.WCDate.Size = New System.Drawing.Size(79, 20)
        Me.WCDate.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.WCDate, "Displays date of last change" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or click to set date of change " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "manually")
        Me.WCDate.Value = New Date(2011, 4, 14, 1, 55, 4, 0)
        '
        'WCB
        '
        Me.WCB.ForeColor = System.Drawing.Color.Black
        Me.WCB.Location = New System.Drawing.Point(6, 25)
        Me.WCB.Name = "WCB"
        Me.WCB.Size = New System.Drawing.Size(126, 23)
        Me.WCB.TabIndex = 1
        Me.WCB.Text = "Water Changed Today"
        Me.ToolTip1.SetToolTip(Me.WCB, "Press if you have done" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a water change today")
        Me.WCB.UseVisualStyleBackColor = True
        '
        'WCPB
        '
        Me.WCPB.BackColor = System.Drawing.SystemColors.Control
        Me.WCPB.Location = New System.Drawing.Point(6, 51)
        Me.WCPB.MarqueeAnimationSpeed = 0
        Me.WCPB.Maximum = 14
        Me.WCPB.Name = "WCPB"
        Me.WCPB.Size = New System.Drawing.Size(408, 18)
        Me.WCPB.Step = 1
        Me.WCPB.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.WCPB.TabIndex = 0
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.MainTab)
        Me.Tab1.Controls.Add(Me.SettingsTab)
        Me.Tab1.Controls.Add(Me.AboutTab)
        Me.Tab1.Location = New System.Drawing.Point(2, 2)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.SelectedIndex = 0
        Me.Tab1.Size = New System.Drawing.Size(821, 384)
        Me.Tab1.TabIndex = 21
        '
        'MainTab
        '
        Me.MainTab.BackgroundImage = CType(resources.GetObject("MainTab.BackgroundImage"), System.Drawing.Image)
        Me.MainTab.Controls.Add(Me.lvDN)
        Me.MainTab.Controls.Add(Me.lvUP)
        Me.MainTab.Controls.Add(Me.comG)
        Me.MainTab.Controls.Add(Me.GroupBox2)
        Me.MainTab.Controls.Add(Me.SetSZ)
        Me.MainTab.Controls.Add(Me.StatusLab)
        Me.MainTab.Controls.Add(Me.WCG)
        Me.MainTab.Controls.Add(Me.Label6)
        Me.MainTab.Controls.Add(Me.TList)
        Me.MainTab.Controls.Add(Me.RemB)
        Me.MainTab.Controls.Add(Me.AdB)
        Me.MainTab.Location = New System.Drawing.Point(4, 22)
        Me.MainTab.Name = "MainTab"
        Me.MainTab.Padding = New System.Windows.Forms.Padding(3)
        Me.MainTab.Size = New System.Drawing.Size(813, 358)
        Me.MainTab.TabIndex = 0
        Me.MainTab.Text = "Main Page"
        Me.MainTab.UseVisualStyleBackColor = True
        '
        'lvDN
        '
        Me.lvDN.Font = New System.Drawing.Font("Corbel", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDN.Location = New System.Drawing.Point(351, 282)
        Me.lvDN.Name = "lvDN"
        Me.lvDN.Size = New System.Drawing.Size(29, 22)
        Me.lvDN.TabIndex = 27
        Me.lvDN.Text = "\/"
        Me.ToolTip1.SetToolTip(Me.lvDN, "Move item down")
        Me.lvDN.UseVisualStyleBackColor = True
        Me.lvDN.Visible = False
        '
        'lvUP
        '
        Me.lvUP.Font = New System.Drawing.Font("Corbel", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvUP.Location = New System.Drawing.Point(351, 260)
        Me.lvUP.Name = "lvUP"
        Me.lvUP.Size = New System.Drawing.Size(29, 22)
        Me.lvUP.TabIndex = 26
        Me.lvUP.Text = "/\"
        Me.ToolTip1.SetToolTip(Me.lvUP, "Move Item Up")
        Me.lvUP.UseVisualStyleBackColor = True
        Me.lvUP.Visible = False
        '
        'comG
        '
        Me.comG.Controls.Add(Me.tcom)
        Me.comG.Controls.Add(Me.insdate)
        Me.comG.ForeColor = System.Drawing.Color.White
        Me.comG.Location = New System.Drawing.Point(263, 310)
        Me.comG.Name = "comG"
        Me.comG.Size = New System.Drawing.Size(547, 44)
        Me.comG.TabIndex = 25
        Me.comG.TabStop = False
        Me.comG.Text = "Any Comments / Notes About Tank"
        Me.comG.Visible = False
        '
        'tcom
        '
        Me.tcom.Location = New System.Drawing.Point(6, 18)
        Me.tcom.Name = "tcom"
        Me.tcom.Size = New System.Drawing.Size(512, 20)
        Me.tcom.TabIndex = 22
        '
        'insdate
        '
        Me.insdate.ForeColor = System.Drawing.Color.Black
        Me.insdate.Location = New System.Drawing.Point(524, 16)
        Me.insdate.Name = "insdate"
        Me.insdate.Size = New System.Drawing.Size(17, 23)
        Me.insdate.TabIndex = 24
        Me.insdate.Text = "d"
        Me.ToolTip1.SetToolTip(Me.insdate, "Insert Todays Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "into comment field")
        Me.insdate.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.inf)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.hl)
        Me.GroupBox2.Controls.Add(Me.dl)
        Me.GroupBox2.Controls.Add(Me.wl)
        Me.GroupBox2.Controls.Add(Me.wv)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.hv)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.dv)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(246, 249)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tank Volume Calculator / Converter"
        '
        'inf
        '
        Me.inf.AutoSize = True
        Me.inf.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.inf.Location = New System.Drawing.Point(6, 130)
        Me.inf.Name = "inf"
        Me.inf.Size = New System.Drawing.Size(66, 24)
        Me.inf.TabIndex = 17
        Me.inf.Text = "Label7"
        Me.inf.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SetSZ
        '
        Me.SetSZ.Location = New System.Drawing.Point(258, 265)
        Me.SetSZ.Name = "SetSZ"
        Me.SetSZ.Size = New System.Drawing.Size(91, 39)
        Me.SetSZ.TabIndex = 20
        Me.SetSZ.Text = "Set Tank Size" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "From Converter"
        Me.ToolTip1.SetToolTip(Me.SetSZ, "set tank dimentions of selected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tank to dimentions in converter")
        Me.SetSZ.UseVisualStyleBackColor = True
        Me.SetSZ.Visible = False
        '
        'SettingsTab
        '
        Me.SettingsTab.BackgroundImage = CType(resources.GetObject("SettingsTab.BackgroundImage"), System.Drawing.Image)
        Me.SettingsTab.Controls.Add(Me.DontCheckCB)
        Me.SettingsTab.Controls.Add(Me.GroupBox9)
        Me.SettingsTab.Controls.Add(Me.AllwaysOpenCB)
        Me.SettingsTab.Controls.Add(Me.GroupBox8)
        Me.SettingsTab.Controls.Add(Me.PopUpC)
        Me.SettingsTab.Controls.Add(Me.GroupBox7)
        Me.SettingsTab.Controls.Add(Me.GroupBox6)
        Me.SettingsTab.Controls.Add(Me.GroupBox3)
        Me.SettingsTab.Controls.Add(Me.startupCB)
        Me.SettingsTab.Controls.Add(Me.WarnDayBefore)
        Me.SettingsTab.Controls.Add(Me.GroupBox1)
        Me.SettingsTab.Location = New System.Drawing.Point(4, 22)
        Me.SettingsTab.Name = "SettingsTab"
        Me.SettingsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SettingsTab.Size = New System.Drawing.Size(813, 358)
        Me.SettingsTab.TabIndex = 1
        Me.SettingsTab.Text = "Settings"
        Me.SettingsTab.UseVisualStyleBackColor = True
        '
        'DontCheckCB
        '
        Me.DontCheckCB.AutoSize = True
        Me.DontCheckCB.ForeColor = System.Drawing.Color.White
        Me.DontCheckCB.Location = New System.Drawing.Point(24, 147)
        Me.DontCheckCB.Name = "DontCheckCB"
        Me.DontCheckCB.Size = New System.Drawing.Size(223, 17)
        Me.DontCheckCB.TabIndex = 48
        Me.DontCheckCB.Text = "Disable ALL Water Change Alert Features"
        Me.ToolTip1.SetToolTip(Me.DontCheckCB, "Stops all alerts about changes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.DontCheckCB.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.ConfigFileS)
        Me.GroupBox9.Controls.Add(Me.ConfigFileB)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.White
        Me.GroupBox9.Location = New System.Drawing.Point(17, 194)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(396, 50)
        Me.GroupBox9.TabIndex = 47
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Custom Configuration file Option"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(10, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 16)
        Me.Label15.TabIndex = 45
        Me.Label15.Text = "File Path"
        '
        'ConfigFileS
        '
        Me.ConfigFileS.Location = New System.Drawing.Point(76, 21)
        Me.ConfigFileS.Name = "ConfigFileS"
        Me.ConfigFileS.ReadOnly = True
        Me.ConfigFileS.Size = New System.Drawing.Size(247, 22)
        Me.ConfigFileS.TabIndex = 43
        '
        'ConfigFileB
        '
        Me.ConfigFileB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfigFileB.ForeColor = System.Drawing.Color.Black
        Me.ConfigFileB.Location = New System.Drawing.Point(329, 20)
        Me.ConfigFileB.Name = "ConfigFileB"
        Me.ConfigFileB.Size = New System.Drawing.Size(60, 23)
        Me.ConfigFileB.TabIndex = 44
        Me.ConfigFileB.Text = "Browse"
        Me.ConfigFileB.UseVisualStyleBackColor = True
        '
        'AllwaysOpenCB
        '
        Me.AllwaysOpenCB.AutoSize = True
        Me.AllwaysOpenCB.ForeColor = System.Drawing.Color.White
        Me.AllwaysOpenCB.Location = New System.Drawing.Point(24, 26)
        Me.AllwaysOpenCB.Name = "AllwaysOpenCB"
        Me.AllwaysOpenCB.Size = New System.Drawing.Size(184, 17)
        Me.AllwaysOpenCB.TabIndex = 46
        Me.AllwaysOpenCB.Text = "Allways Open TankMate Window"
        Me.ToolTip1.SetToolTip(Me.AllwaysOpenCB, "Checked: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Allways openmain window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Un-Checked: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Only open window if a" & _
                "  water change is due")
        Me.AllwaysOpenCB.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ds2)
        Me.GroupBox8.Controls.Add(Me.ds1)
        Me.GroupBox8.ForeColor = System.Drawing.Color.White
        Me.GroupBox8.Location = New System.Drawing.Point(22, 86)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(291, 41)
        Me.GroupBox8.TabIndex = 44
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Late Water changes..."
        Me.ToolTip1.SetToolTip(Me.GroupBox8, resources.GetString("GroupBox8.ToolTip"))
        '
        'ds2
        '
        Me.ds2.AutoSize = True
        Me.ds2.Checked = True
        Me.ds2.Location = New System.Drawing.Point(151, 18)
        Me.ds2.Name = "ds2"
        Me.ds2.Size = New System.Drawing.Size(121, 17)
        Me.ds2.TabIndex = 1
        Me.ds2.TabStop = True
        Me.ds2.Text = "Set from proper date"
        Me.ds2.UseVisualStyleBackColor = True
        '
        'ds1
        '
        Me.ds1.AutoSize = True
        Me.ds1.Location = New System.Drawing.Point(6, 18)
        Me.ds1.Name = "ds1"
        Me.ds1.Size = New System.Drawing.Size(139, 17)
        Me.ds1.TabIndex = 0
        Me.ds1.Text = "Set from date of change"
        Me.ds1.UseVisualStyleBackColor = True
        '
        'PopUpC
        '
        Me.PopUpC.AutoSize = True
        Me.PopUpC.ForeColor = System.Drawing.Color.White
        Me.PopUpC.Location = New System.Drawing.Point(24, 63)
        Me.PopUpC.Name = "PopUpC"
        Me.PopUpC.Size = New System.Drawing.Size(137, 17)
        Me.PopUpC.TabIndex = 43
        Me.PopUpC.Text = "Pop Up Alert Messages"
        Me.ToolTip1.SetToolTip(Me.PopUpC, "Pop up a message for each tank if they need changing")
        Me.PopUpC.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.OpL)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.trans)
        Me.GroupBox7.Controls.Add(Me.GrdLines)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.bgImgS)
        Me.GroupBox7.Controls.Add(Me.BgImgB)
        Me.GroupBox7.ForeColor = System.Drawing.Color.White
        Me.GroupBox7.Location = New System.Drawing.Point(6, 257)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(396, 95)
        Me.GroupBox7.TabIndex = 42
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Custom Backgrounds and look settings"
        '
        'OpL
        '
        Me.OpL.AutoSize = True
        Me.OpL.ForeColor = System.Drawing.Color.White
        Me.OpL.Location = New System.Drawing.Point(357, 64)
        Me.OpL.Name = "OpL"
        Me.OpL.Size = New System.Drawing.Size(28, 13)
        Me.OpL.TabIndex = 47
        Me.OpL.Text = "0.99"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(16, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Opacity"
        '
        'trans
        '
        Me.trans.LargeChange = 1
        Me.trans.Location = New System.Drawing.Point(62, 64)
        Me.trans.Minimum = 40
        Me.trans.Name = "trans"
        Me.trans.Size = New System.Drawing.Size(292, 13)
        Me.trans.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.trans, "Transparency of application")
        Me.trans.Value = 100
        '
        'GrdLines
        '
        Me.GrdLines.AutoSize = True
        Me.GrdLines.Checked = True
        Me.GrdLines.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GrdLines.ForeColor = System.Drawing.Color.White
        Me.GrdLines.Location = New System.Drawing.Point(11, 43)
        Me.GrdLines.Name = "GrdLines"
        Me.GrdLines.Size = New System.Drawing.Size(120, 17)
        Me.GrdLines.TabIndex = 44
        Me.GrdLines.Text = "Tank List Grid Lines"
        Me.GrdLines.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(6, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Background Img"
        '
        'bgImgS
        '
        Me.bgImgS.Location = New System.Drawing.Point(95, 17)
        Me.bgImgS.Name = "bgImgS"
        Me.bgImgS.ReadOnly = True
        Me.bgImgS.Size = New System.Drawing.Size(224, 20)
        Me.bgImgS.TabIndex = 38
        '
        'BgImgB
        '
        Me.BgImgB.ForeColor = System.Drawing.Color.Black
        Me.BgImgB.Location = New System.Drawing.Point(325, 16)
        Me.BgImgB.Name = "BgImgB"
        Me.BgImgB.Size = New System.Drawing.Size(60, 23)
        Me.BgImgB.TabIndex = 39
        Me.BgImgB.Text = "Browse"
        Me.BgImgB.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.updChk)
        Me.GroupBox6.Controls.Add(Me.UpdStatus)
        Me.GroupBox6.Controls.Add(Me.VERLAB)
        Me.GroupBox6.Controls.Add(Me.updateB)
        Me.GroupBox6.ForeColor = System.Drawing.Color.White
        Me.GroupBox6.Location = New System.Drawing.Point(405, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(402, 128)
        Me.GroupBox6.TabIndex = 37
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Version"
        '
        'updChk
        '
        Me.updChk.AutoSize = True
        Me.updChk.Enabled = False
        Me.updChk.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.updChk.Location = New System.Drawing.Point(228, 10)
        Me.updChk.Name = "updChk"
        Me.updChk.Size = New System.Drawing.Size(158, 40)
        Me.updChk.TabIndex = 39
        Me.updChk.Text = "Automatically check" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for updates on start"
        Me.updChk.UseVisualStyleBackColor = True
        '
        'UpdStatus
        '
        Me.UpdStatus.AutoSize = True
        Me.UpdStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdStatus.Location = New System.Drawing.Point(18, 48)
        Me.UpdStatus.Name = "UpdStatus"
        Me.UpdStatus.Size = New System.Drawing.Size(209, 48)
        Me.UpdStatus.TabIndex = 38
        Me.UpdStatus.Text = "Click ""Update"" to check" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if a newer version exists"
        '
        'VERLAB
        '
        Me.VERLAB.AutoSize = True
        Me.VERLAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VERLAB.ForeColor = System.Drawing.Color.White
        Me.VERLAB.Location = New System.Drawing.Point(18, 16)
        Me.VERLAB.Name = "VERLAB"
        Me.VERLAB.Size = New System.Drawing.Size(45, 24)
        Me.VERLAB.TabIndex = 37
        Me.VERLAB.Text = "1.01"
        '
        'updateB
        '
        Me.updateB.ForeColor = System.Drawing.Color.Black
        Me.updateB.Location = New System.Drawing.Point(78, 16)
        Me.updateB.Name = "updateB"
        Me.updateB.Size = New System.Drawing.Size(114, 23)
        Me.updateB.TabIndex = 36
        Me.updateB.Text = "Check for Updates"
        Me.ToolTip1.SetToolTip(Me.updateB, "Check Sourceforge project page" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for any updates")
        Me.updateB.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(569, 147)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(230, 104)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Import / Export Settings to Text File"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ExpLst)
        Me.GroupBox5.Controls.Add(Me.ExpSet)
        Me.GroupBox5.ForeColor = System.Drawing.Color.White
        Me.GroupBox5.Location = New System.Drawing.Point(120, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(102, 78)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Export"
        '
        'ExpLst
        '
        Me.ExpLst.ForeColor = System.Drawing.Color.Black
        Me.ExpLst.Location = New System.Drawing.Point(6, 44)
        Me.ExpLst.Name = "ExpLst"
        Me.ExpLst.Size = New System.Drawing.Size(88, 23)
        Me.ExpLst.TabIndex = 3
        Me.ExpLst.Text = "Tank List"
        Me.ToolTip1.SetToolTip(Me.ExpLst, "Export settings to a text file")
        Me.ExpLst.UseVisualStyleBackColor = True
        '
        'ExpSet
        '
        Me.ExpSet.ForeColor = System.Drawing.Color.Black
        Me.ExpSet.Location = New System.Drawing.Point(6, 15)
        Me.ExpSet.Name = "ExpSet"
        Me.ExpSet.Size = New System.Drawing.Size(88, 23)
        Me.ExpSet.TabIndex = 2
        Me.ExpSet.Text = "Settings"
        Me.ToolTip1.SetToolTip(Me.ExpSet, "Export settings to a text file")
        Me.ExpSet.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ImpLst)
        Me.GroupBox4.Controls.Add(Me.ImpSet)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(104, 78)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Import"
        '
        'ImpLst
        '
        Me.ImpLst.ForeColor = System.Drawing.Color.Black
        Me.ImpLst.Location = New System.Drawing.Point(6, 44)
        Me.ImpLst.Name = "ImpLst"
        Me.ImpLst.Size = New System.Drawing.Size(88, 23)
        Me.ImpLst.TabIndex = 1
        Me.ImpLst.Text = "Tank List"
        Me.ToolTip1.SetToolTip(Me.ImpLst, "Import Tank List from exported backup")
        Me.ImpLst.UseVisualStyleBackColor = True
        '
        'ImpSet
        '
        Me.ImpSet.ForeColor = System.Drawing.Color.Black
        Me.ImpSet.Location = New System.Drawing.Point(6, 15)
        Me.ImpSet.Name = "ImpSet"
        Me.ImpSet.Size = New System.Drawing.Size(88, 23)
        Me.ImpSet.TabIndex = 0
        Me.ImpSet.Text = "Settings"
        Me.ToolTip1.SetToolTip(Me.ImpSet, "Import settings from exported backup")
        Me.ImpSet.UseVisualStyleBackColor = True
        '
        'startupCB
        '
        Me.startupCB.AutoSize = True
        Me.startupCB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.startupCB.ForeColor = System.Drawing.Color.White
        Me.startupCB.Location = New System.Drawing.Point(24, 6)
        Me.startupCB.Name = "startupCB"
        Me.startupCB.Size = New System.Drawing.Size(298, 20)
        Me.startupCB.TabIndex = 34
        Me.startupCB.Text = "Launch Tankmate Checker at windows startup"
        Me.ToolTip1.SetToolTip(Me.startupCB, "Run program to check water status" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "at computer boot time and quit if ok")
        Me.startupCB.UseVisualStyleBackColor = True
        '
        'WarnDayBefore
        '
        Me.WarnDayBefore.AutoSize = True
        Me.WarnDayBefore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WarnDayBefore.ForeColor = System.Drawing.Color.White
        Me.WarnDayBefore.Location = New System.Drawing.Point(24, 43)
        Me.WarnDayBefore.Name = "WarnDayBefore"
        Me.WarnDayBefore.Size = New System.Drawing.Size(264, 20)
        Me.WarnDayBefore.TabIndex = 33
        Me.WarnDayBefore.Text = "Open TankMate Window the day before"
        Me.ToolTip1.SetToolTip(Me.WarnDayBefore, "Alert and open TankMate Window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the day before a change is due" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "as a pre-warning")
        Me.WarnDayBefore.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Vlab)
        Me.GroupBox1.Controls.Add(Me.VolBar)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TASt)
        Me.GroupBox1.Controls.Add(Me.MAplayB)
        Me.GroupBox1.Controls.Add(Me.MASt)
        Me.GroupBox1.Controls.Add(Me.TAplayB)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.MA_BrowseB)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TA_browseB)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(405, 257)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 95)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Custom Alert Sounds  (currently disabled)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(329, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 13)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "/ 100"
        '
        'Vlab
        '
        Me.Vlab.AutoSize = True
        Me.Vlab.ForeColor = System.Drawing.Color.White
        Me.Vlab.Location = New System.Drawing.Point(303, 72)
        Me.Vlab.Name = "Vlab"
        Me.Vlab.Size = New System.Drawing.Size(25, 13)
        Me.Vlab.TabIndex = 31
        Me.Vlab.Text = "100"
        Me.Vlab.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VolBar
        '
        Me.VolBar.LargeChange = 1
        Me.VolBar.Location = New System.Drawing.Point(66, 72)
        Me.VolBar.Name = "VolBar"
        Me.VolBar.Size = New System.Drawing.Size(229, 13)
        Me.VolBar.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.VolBar, "Volume of CUSTOM alarm sounds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(does not apply if no sounds are set)")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(10, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Volume"
        '
        'TASt
        '
        Me.TASt.Location = New System.Drawing.Point(66, 19)
        Me.TASt.Name = "TASt"
        Me.TASt.Size = New System.Drawing.Size(229, 20)
        Me.TASt.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.TASt, "Sound played for each tank alert at startup")
        '
        'MAplayB
        '
        Me.MAplayB.ForeColor = System.Drawing.Color.Black
        Me.MAplayB.Location = New System.Drawing.Point(301, 43)
        Me.MAplayB.Name = "MAplayB"
        Me.MAplayB.Size = New System.Drawing.Size(27, 23)
        Me.MAplayB.TabIndex = 28
        Me.MAplayB.Text = "?"
        Me.ToolTip1.SetToolTip(Me.MAplayB, "Play sound")
        Me.MAplayB.UseVisualStyleBackColor = True
        '
        'MASt
        '
        Me.MASt.Location = New System.Drawing.Point(66, 45)
        Me.MASt.Name = "MASt"
        Me.MASt.Size = New System.Drawing.Size(229, 20)
        Me.MASt.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.MASt, "Sound played when main window opens if alerts are active")
        '
        'TAplayB
        '
        Me.TAplayB.ForeColor = System.Drawing.Color.Black
        Me.TAplayB.Location = New System.Drawing.Point(301, 17)
        Me.TAplayB.Name = "TAplayB"
        Me.TAplayB.Size = New System.Drawing.Size(27, 23)
        Me.TAplayB.TabIndex = 27
        Me.TAplayB.Text = "?"
        Me.ToolTip1.SetToolTip(Me.TAplayB, "Play sound")
        Me.TAplayB.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(10, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "MainAlert"
        '
        'MA_BrowseB
        '
        Me.MA_BrowseB.ForeColor = System.Drawing.Color.Black
        Me.MA_BrowseB.Location = New System.Drawing.Point(334, 43)
        Me.MA_BrowseB.Name = "MA_BrowseB"
        Me.MA_BrowseB.Size = New System.Drawing.Size(60, 23)
        Me.MA_BrowseB.TabIndex = 26
        Me.MA_BrowseB.Text = "Browse"
        Me.MA_BrowseB.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(10, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "TankAlert"
        '
        'TA_browseB
        '
        Me.TA_browseB.ForeColor = System.Drawing.Color.Black
        Me.TA_browseB.Location = New System.Drawing.Point(334, 17)
        Me.TA_browseB.Name = "TA_browseB"
        Me.TA_browseB.Size = New System.Drawing.Size(60, 23)
        Me.TA_browseB.TabIndex = 25
        Me.TA_browseB.Text = "Browse"
        Me.TA_browseB.UseVisualStyleBackColor = True
        '
        'AboutTab
        '
        Me.AboutTab.Controls.Add(Me.ImagButton)
        Me.AboutTab.Controls.Add(Me.AboutVer)
        Me.AboutTab.Controls.Add(Me.Label8)
        Me.AboutTab.Controls.Add(Me.LinkLabel1)
        Me.AboutTab.Location = New System.Drawing.Point(4, 22)
        Me.AboutTab.Name = "AboutTab"
        Me.AboutTab.Size = New System.Drawing.Size(813, 358)
        Me.AboutTab.TabIndex = 2
        Me.AboutTab.Text = "About"
        Me.AboutTab.UseVisualStyleBackColor = True
        '
        'ImagButton
        '
        Me.ImagButton.AutoEllipsis = True
        Me.ImagButton.Image = CType(resources.GetObject("ImagButton.Image"), System.Drawing.Image)
        Me.ImagButton.Location = New System.Drawing.Point(560, 118)
        Me.ImagButton.Name = "ImagButton"
        Me.ImagButton.Size = New System.Drawing.Size(219, 217)
        Me.ImagButton.TabIndex = 3
        Me.ImagButton.UseVisualStyleBackColor = True
        '
        'AboutVer
        '
        Me.AboutVer.AutoSize = True
        Me.AboutVer.Font = New System.Drawing.Font("Comic Sans MS", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutVer.Location = New System.Drawing.Point(125, 21)
        Me.AboutVer.Name = "AboutVer"
        Me.AboutVer.Size = New System.Drawing.Size(150, 29)
        Me.AboutVer.TabIndex = 2
        Me.AboutVer.Text = "Version string"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(159, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(163, 20)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "TankMate Homepage"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(159, 147)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(321, 20)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.tankmate.example/"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'SF1
        '
        Me.SF1.DefaultExt = "txt"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 389)
        Me.Controls.Add(Me.Tab1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = appN
        CType(Me.wv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WCG.ResumeLayout(False)
        Me.WCG.PerformLayout()
        CType(Me.ChDaysV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.MainTab.ResumeLayout(False)
        Me.MainTab.PerformLayout()
        Me.comG.ResumeLayout(False)
        Me.comG.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.SettingsTab.ResumeLayout(False)
        Me.SettingsTab.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.AboutTab.ResumeLayout(False)
        Me.AboutTab.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
