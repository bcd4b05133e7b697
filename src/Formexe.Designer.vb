<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formexe
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents DataBaseLoading As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Formexe))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.DataBaseLoading = New System.Windows.Forms.GroupBox()
        Me.StatusLed = New System.Windows.Forms.PictureBox()
        Me.Setup = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cooling = New System.Windows.Forms.NumericUpDown()
        Me.Heating = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.WL = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Altitude = New System.Windows.Forms.TextBox()
        Me.GroupVWS = New System.Windows.Forms.GroupBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.LastDBTstamp = New System.Windows.Forms.TextBox()
        Me.LastDBRecTZ = New System.Windows.Forms.TextBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.DateFich = New System.Windows.Forms.TextBox()
        Me.NomFich = New System.Windows.Forms.TextBox()
        Me.SelFich = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.NotifyIcon2 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AboutData2SQLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.QuitteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChargementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DémarrerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrêterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AutomatiqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CacherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaseDeDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AProposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.gropencours = New System.Windows.Forms.GroupBox()
        Me.ADir = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ARad = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Auv = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.APluJ = New System.Windows.Forms.TextBox()
        Me.label20 = New System.Windows.Forms.Label()
        Me.APlu = New System.Windows.Forms.TextBox()
        Me.label21 = New System.Windows.Forms.Label()
        Me.ABaro = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.AGust = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AWind = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AHum = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ATemp = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataBaseLoading.SuspendLayout()
        CType(Me.StatusLed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Setup.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Cooling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Heating, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupVWS.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.gropencours.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(0, 27)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(785, 40)
        Me.TextBox1.TabIndex = 20
        Me.TextBox1.Text = "Cumulus to SQL"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox1, "test")
        '
        'DataBaseLoading
        '
        Me.DataBaseLoading.BackColor = System.Drawing.Color.Bisque
        Me.DataBaseLoading.Controls.Add(Me.StatusLed)
        Me.DataBaseLoading.Controls.Add(Me.Setup)
        Me.DataBaseLoading.Controls.Add(Me.GroupVWS)
        Me.DataBaseLoading.Controls.Add(Me.Label12)
        Me.DataBaseLoading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataBaseLoading.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DataBaseLoading.Location = New System.Drawing.Point(12, 73)
        Me.DataBaseLoading.Name = "DataBaseLoading"
        Me.DataBaseLoading.Padding = New System.Windows.Forms.Padding(10)
        Me.DataBaseLoading.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DataBaseLoading.Size = New System.Drawing.Size(552, 311)
        Me.DataBaseLoading.TabIndex = 0
        Me.DataBaseLoading.TabStop = False
        Me.DataBaseLoading.Text = "Chargement de la base de données"
        '
        'StatusLed
        '
        Me.StatusLed.Image = My.Resources.led_noire
        Me.StatusLed.Location = New System.Drawing.Point(316, 266)
        Me.StatusLed.Name = "StatusLed"
        Me.StatusLed.Size = New System.Drawing.Size(26, 32)
        Me.StatusLed.TabIndex = 41
        Me.StatusLed.TabStop = False
        '
        'Setup
        '
        Me.Setup.BackColor = System.Drawing.Color.NavajoWhite
        Me.Setup.Controls.Add(Me.GroupBox6)
        Me.Setup.Controls.Add(Me.Label10)
        Me.Setup.Controls.Add(Me.Label11)
        Me.Setup.Controls.Add(Me.Altitude)
        Me.Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Setup.ForeColor = System.Drawing.Color.Sienna
        Me.Setup.Location = New System.Drawing.Point(414, 29)
        Me.Setup.Name = "Setup"
        Me.Setup.Size = New System.Drawing.Size(127, 269)
        Me.Setup.TabIndex = 40
        Me.Setup.TabStop = False
        Me.Setup.Text = "Réglages"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox3)
        Me.GroupBox6.Controls.Add(Me.WL)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(10, 74)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(111, 177)
        Me.GroupBox6.TabIndex = 38
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Degrés jour"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Bisque
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Cooling)
        Me.GroupBox3.Controls.Add(Me.Heating)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(85, 119)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.PeachPuff
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Green
        Me.Label9.Location = New System.Drawing.Point(12, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(73, 17)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Chauffer  si  <"
        '
        'Cooling
        '
        Me.Cooling.Location = New System.Drawing.Point(18, 88)
        Me.Cooling.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.Cooling.Minimum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.Cooling.Name = "Cooling"
        Me.Cooling.Size = New System.Drawing.Size(52, 20)
        Me.Cooling.TabIndex = 38
        Me.Cooling.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Heating
        '
        Me.Heating.Location = New System.Drawing.Point(18, 36)
        Me.Heating.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.Heating.Minimum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Heating.Name = "Heating"
        Me.Heating.Size = New System.Drawing.Size(52, 20)
        Me.Heating.TabIndex = 36
        Me.Heating.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.PeachPuff
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Green
        Me.Label13.Location = New System.Drawing.Point(14, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(73, 17)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Refroidir si  >"
        '
        'WL
        '
        Me.WL.AutoSize = True
        Me.WL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WL.Location = New System.Drawing.Point(6, 141)
        Me.WL.Name = "WL"
        Me.WL.Size = New System.Drawing.Size(103, 30)
        Me.WL.TabIndex = 42
        Me.WL.Text = "Utiliser Standard" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "65°F"
        Me.WL.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.PeachPuff
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Green
        Me.Label10.Location = New System.Drawing.Point(15, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Altitude"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SandyBrown
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Green
        Me.Label11.Location = New System.Drawing.Point(65, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(21, 20)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "m"
        '
        'Altitude
        '
        Me.Altitude.AcceptsReturn = True
        Me.Altitude.BackColor = System.Drawing.SystemColors.Window
        Me.Altitude.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Altitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altitude.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Altitude.Location = New System.Drawing.Point(14, 47)
        Me.Altitude.MaxLength = 0
        Me.Altitude.Name = "Altitude"
        Me.Altitude.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Altitude.Size = New System.Drawing.Size(52, 20)
        Me.Altitude.TabIndex = 33
        Me.Altitude.Text = "22"
        Me.Altitude.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupVWS
        '
        Me.GroupVWS.BackColor = System.Drawing.Color.NavajoWhite
        Me.GroupVWS.Controls.Add(Me.GroupBox19)
        Me.GroupVWS.Controls.Add(Me.GroupBox14)
        Me.GroupVWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupVWS.ForeColor = System.Drawing.Color.SaddleBrown
        Me.GroupVWS.Location = New System.Drawing.Point(13, 25)
        Me.GroupVWS.Name = "GroupVWS"
        Me.GroupVWS.Size = New System.Drawing.Size(395, 234)
        Me.GroupVWS.TabIndex = 22
        Me.GroupVWS.TabStop = False
        Me.GroupVWS.Text = "Cumulus"
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.PeachPuff
        Me.GroupBox19.Controls.Add(Me.LastDBTstamp)
        Me.GroupBox19.Controls.Add(Me.LastDBRecTZ)
        Me.GroupBox19.Controls.Add(Me.GroupBox21)
        Me.GroupBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox19.Location = New System.Drawing.Point(16, 105)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox19.Size = New System.Drawing.Size(354, 113)
        Me.GroupBox19.TabIndex = 23
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Enregistrements en cours"
        '
        'LastDBTstamp
        '
        Me.LastDBTstamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastDBTstamp.Location = New System.Drawing.Point(146, 67)
        Me.LastDBTstamp.Name = "LastDBTstamp"
        Me.LastDBTstamp.Size = New System.Drawing.Size(165, 20)
        Me.LastDBTstamp.TabIndex = 33
        '
        'LastDBRecTZ
        '
        Me.LastDBRecTZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastDBRecTZ.Location = New System.Drawing.Point(146, 30)
        Me.LastDBRecTZ.Name = "LastDBRecTZ"
        Me.LastDBRecTZ.Size = New System.Drawing.Size(165, 20)
        Me.LastDBRecTZ.TabIndex = 32
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label24)
        Me.GroupBox21.Location = New System.Drawing.Point(10, 19)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(130, 81)
        Me.GroupBox21.TabIndex = 36
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Base de données"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.PeachPuff
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Green
        Me.Label24.Location = New System.Drawing.Point(4, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(120, 59)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "Dernier Recdate (TZ)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TS Unix"
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.PeachPuff
        Me.GroupBox14.Controls.Add(Me.DateFich)
        Me.GroupBox14.Controls.Add(Me.NomFich)
        Me.GroupBox14.Controls.Add(Me.SelFich)
        Me.GroupBox14.Controls.Add(Me.Label22)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox14.Location = New System.Drawing.Point(16, 21)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox14.Size = New System.Drawing.Size(354, 78)
        Me.GroupBox14.TabIndex = 22
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Source des Données"
        '
        'DateFich
        '
        Me.DateFich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateFich.Location = New System.Drawing.Point(99, 50)
        Me.DateFich.Name = "DateFich"
        Me.DateFich.Size = New System.Drawing.Size(165, 20)
        Me.DateFich.TabIndex = 39
        '
        'NomFich
        '
        Me.NomFich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomFich.Location = New System.Drawing.Point(10, 22)
        Me.NomFich.Name = "NomFich"
        Me.NomFich.Size = New System.Drawing.Size(254, 20)
        Me.NomFich.TabIndex = 38
        '
        'SelFich
        '
        Me.SelFich.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SelFich.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelFich.ForeColor = System.Drawing.Color.DarkGreen
        Me.SelFich.Location = New System.Drawing.Point(287, 18)
        Me.SelFich.Name = "SelFich"
        Me.SelFich.Size = New System.Drawing.Size(38, 28)
        Me.SelFich.TabIndex = 37
        Me.SelFich.Text = ". . ."
        Me.SelFich.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SelFich.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.PeachPuff
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Green
        Me.Label22.Location = New System.Drawing.Point(11, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(82, 17)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "Date du fichier"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 266)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(173, 12)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Copyright ©  J. Velvevo 2018"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'NotifyIcon2
        '
        Me.NotifyIcon2.Icon = CType(resources.GetObject("NotifyIcon2.Icon"), System.Drawing.Icon)
        Me.NotifyIcon2.Text = "NotifyIcon2"
        Me.NotifyIcon2.Visible = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 60000
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutData2SQLToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(162, 26)
        '
        'AboutData2SQLToolStripMenuItem
        '
        Me.AboutData2SQLToolStripMenuItem.Name = "AboutData2SQLToolStripMenuItem"
        Me.AboutData2SQLToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AboutData2SQLToolStripMenuItem.Text = "About Data2SQL"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitteToolStripMenuItem, Me.ChargementToolStripMenuItem, Me.CacherToolStripMenuItem, Me.DonnéesToolStripMenuItem, Me.ToolStripMenuItem1})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(789, 24)
        Me.MenuStrip2.TabIndex = 22
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'QuitteToolStripMenuItem
        '
        Me.QuitteToolStripMenuItem.Name = "QuitteToolStripMenuItem"
        Me.QuitteToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.QuitteToolStripMenuItem.Text = "Quitte"
        '
        'ChargementToolStripMenuItem
        '
        Me.ChargementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DémarrerToolStripMenuItem, Me.ArrêterToolStripMenuItem, Me.ToolStripSeparator1, Me.AutomatiqueToolStripMenuItem})
        Me.ChargementToolStripMenuItem.Name = "ChargementToolStripMenuItem"
        Me.ChargementToolStripMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.ChargementToolStripMenuItem.Text = "Chargement"
        '
        'DémarrerToolStripMenuItem
        '
        Me.DémarrerToolStripMenuItem.Name = "DémarrerToolStripMenuItem"
        Me.DémarrerToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.DémarrerToolStripMenuItem.Text = "Démarrer"
        '
        'ArrêterToolStripMenuItem
        '
        Me.ArrêterToolStripMenuItem.Name = "ArrêterToolStripMenuItem"
        Me.ArrêterToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ArrêterToolStripMenuItem.Text = "Arrêter"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(141, 6)
        '
        'AutomatiqueToolStripMenuItem
        '
        Me.AutomatiqueToolStripMenuItem.CheckOnClick = True
        Me.AutomatiqueToolStripMenuItem.Name = "AutomatiqueToolStripMenuItem"
        Me.AutomatiqueToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.AutomatiqueToolStripMenuItem.Text = "Automatique"
        '
        'CacherToolStripMenuItem
        '
        Me.CacherToolStripMenuItem.Name = "CacherToolStripMenuItem"
        Me.CacherToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.CacherToolStripMenuItem.Text = "Cacher"
        '
        'DonnéesToolStripMenuItem
        '
        Me.DonnéesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BaseDeDonnéesToolStripMenuItem})
        Me.DonnéesToolStripMenuItem.Name = "DonnéesToolStripMenuItem"
        Me.DonnéesToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.DonnéesToolStripMenuItem.Text = "Données"
        '
        'BaseDeDonnéesToolStripMenuItem
        '
        Me.BaseDeDonnéesToolStripMenuItem.Name = "BaseDeDonnéesToolStripMenuItem"
        Me.BaseDeDonnéesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.BaseDeDonnéesToolStripMenuItem.Text = "Base de données"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AProposToolStripMenuItem, Me.LogsToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'AProposToolStripMenuItem
        '
        Me.AProposToolStripMenuItem.Name = "AProposToolStripMenuItem"
        Me.AProposToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AProposToolStripMenuItem.Text = "A Propos"
        '
        'LogsToolStripMenuItem
        '
        Me.LogsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualiseToolStripMenuItem, Me.EffaceToolStripMenuItem})
        Me.LogsToolStripMenuItem.Name = "LogsToolStripMenuItem"
        Me.LogsToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.LogsToolStripMenuItem.Text = "Logs"
        '
        'VisualiseToolStripMenuItem
        '
        Me.VisualiseToolStripMenuItem.Name = "VisualiseToolStripMenuItem"
        Me.VisualiseToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.VisualiseToolStripMenuItem.Text = "Visualise"
        '
        'EffaceToolStripMenuItem
        '
        Me.EffaceToolStripMenuItem.Name = "EffaceToolStripMenuItem"
        Me.EffaceToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.EffaceToolStripMenuItem.Text = "Efface"
        '
        'gropencours
        '
        Me.gropencours.Controls.Add(Me.ADir)
        Me.gropencours.Controls.Add(Me.Label8)
        Me.gropencours.Controls.Add(Me.Label1)
        Me.gropencours.Controls.Add(Me.ARad)
        Me.gropencours.Controls.Add(Me.Label16)
        Me.gropencours.Controls.Add(Me.Auv)
        Me.gropencours.Controls.Add(Me.Label15)
        Me.gropencours.Controls.Add(Me.APluJ)
        Me.gropencours.Controls.Add(Me.label20)
        Me.gropencours.Controls.Add(Me.APlu)
        Me.gropencours.Controls.Add(Me.label21)
        Me.gropencours.Controls.Add(Me.ABaro)
        Me.gropencours.Controls.Add(Me.Label7)
        Me.gropencours.Controls.Add(Me.AGust)
        Me.gropencours.Controls.Add(Me.Label5)
        Me.gropencours.Controls.Add(Me.AWind)
        Me.gropencours.Controls.Add(Me.Label2)
        Me.gropencours.Controls.Add(Me.AHum)
        Me.gropencours.Controls.Add(Me.Label3)
        Me.gropencours.Controls.Add(Me.ATemp)
        Me.gropencours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gropencours.Location = New System.Drawing.Point(570, 73)
        Me.gropencours.Name = "gropencours"
        Me.gropencours.Size = New System.Drawing.Size(200, 311)
        Me.gropencours.TabIndex = 24
        Me.gropencours.TabStop = False
        Me.gropencours.Text = "Enregistrement en cours"
        '
        'ADir
        '
        Me.ADir.Enabled = False
        Me.ADir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADir.Location = New System.Drawing.Point(152, 83)
        Me.ADir.Name = "ADir"
        Me.ADir.Size = New System.Drawing.Size(42, 20)
        Me.ADir.TabIndex = 19
        Me.ADir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Direction du vent"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Pluie du jour"
        '
        'ARad
        '
        Me.ARad.Enabled = False
        Me.ARad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ARad.Location = New System.Drawing.Point(152, 279)
        Me.ARad.Name = "ARad"
        Me.ARad.Size = New System.Drawing.Size(42, 20)
        Me.ARad.TabIndex = 16
        Me.ARad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(17, 282)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Radiatuions solaires W/m²" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Auv
        '
        Me.Auv.Enabled = False
        Me.Auv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Auv.Location = New System.Drawing.Point(152, 251)
        Me.Auv.Name = "Auv"
        Me.Auv.Size = New System.Drawing.Size(42, 20)
        Me.Auv.TabIndex = 14
        Me.Auv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(17, 254)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "UV"
        '
        'APluJ
        '
        Me.APluJ.Enabled = False
        Me.APluJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.APluJ.Location = New System.Drawing.Point(152, 223)
        Me.APluJ.Name = "APluJ"
        Me.APluJ.Size = New System.Drawing.Size(42, 20)
        Me.APluJ.TabIndex = 12
        Me.APluJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label20.Location = New System.Drawing.Point(17, 198)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(88, 13)
        Me.label20.TabIndex = 11
        Me.label20.Text = "Pluie instantanée"
        '
        'APlu
        '
        Me.APlu.Enabled = False
        Me.APlu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.APlu.Location = New System.Drawing.Point(152, 195)
        Me.APlu.Name = "APlu"
        Me.APlu.Size = New System.Drawing.Size(42, 20)
        Me.APlu.TabIndex = 10
        Me.APlu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label21.Location = New System.Drawing.Point(17, 170)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(84, 13)
        Me.label21.TabIndex = 9
        Me.label21.Text = "Pression relative"
        '
        'ABaro
        '
        Me.ABaro.Enabled = False
        Me.ABaro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ABaro.Location = New System.Drawing.Point(152, 167)
        Me.ABaro.Name = "ABaro"
        Me.ABaro.Size = New System.Drawing.Size(42, 20)
        Me.ABaro.TabIndex = 8
        Me.ABaro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Rafales"
        '
        'AGust
        '
        Me.AGust.Enabled = False
        Me.AGust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AGust.Location = New System.Drawing.Point(152, 139)
        Me.AGust.Name = "AGust"
        Me.AGust.Size = New System.Drawing.Size(42, 20)
        Me.AGust.TabIndex = 6
        Me.AGust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Vitesse du vent"
        '
        'AWind
        '
        Me.AWind.Enabled = False
        Me.AWind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AWind.Location = New System.Drawing.Point(152, 111)
        Me.AWind.Name = "AWind"
        Me.AWind.Size = New System.Drawing.Size(42, 20)
        Me.AWind.TabIndex = 4
        Me.AWind.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Humidité extérieure"
        '
        'AHum
        '
        Me.AHum.Enabled = False
        Me.AHum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AHum.Location = New System.Drawing.Point(152, 55)
        Me.AHum.Name = "AHum"
        Me.AHum.Size = New System.Drawing.Size(42, 20)
        Me.AHum.TabIndex = 2
        Me.AHum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Température extérieure"
        '
        'ATemp
        '
        Me.ATemp.Enabled = False
        Me.ATemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ATemp.Location = New System.Drawing.Point(152, 27)
        Me.ATemp.Name = "ATemp"
        Me.ATemp.Size = New System.Drawing.Size(42, 20)
        Me.ATemp.TabIndex = 0
        Me.ATemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Timer1
        '
        '
        'Formexe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(789, 410)
        Me.Controls.Add(Me.gropencours)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.DataBaseLoading)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Green
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Formexe"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Cumulus2SQL"
        Me.DataBaseLoading.ResumeLayout(False)
        Me.DataBaseLoading.PerformLayout()
        CType(Me.StatusLed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Setup.ResumeLayout(False)
        Me.Setup.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Cooling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Heating, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupVWS.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.gropencours.ResumeLayout(False)
        Me.gropencours.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents NotifyIcon2 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupVWS As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents LastDBTstamp As System.Windows.Forms.TextBox
    Friend WithEvents LastDBRecTZ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents DateFich As System.Windows.Forms.TextBox
    Friend WithEvents NomFich As System.Windows.Forms.TextBox
    Friend WithEvents SelFich As System.Windows.Forms.Button
    Public WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AboutData2SQLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents ChargementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DémarrerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrêterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CacherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AutomatiqueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonnéesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaseDeDonnéesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AProposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Setup As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cooling As System.Windows.Forms.NumericUpDown
    Friend WithEvents Heating As System.Windows.Forms.NumericUpDown
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents WL As System.Windows.Forms.CheckBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Altitude As System.Windows.Forms.TextBox
    Friend WithEvents gropencours As System.Windows.Forms.GroupBox
    Friend WithEvents ADir As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ARad As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Auv As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents APluJ As System.Windows.Forms.TextBox
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents APlu As System.Windows.Forms.TextBox
    Friend WithEvents label21 As System.Windows.Forms.Label
    Friend WithEvents ABaro As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AGust As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AWind As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AHum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ATemp As System.Windows.Forms.TextBox
    Friend WithEvents LogsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisualiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusLed As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
