Partial Class Form1
    Inherits MetroSuite.MetroForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgrammToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Page1 = New System.Windows.Forms.TabPage()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Battery10 = New Batterie.Battery()
        Me.Battery9 = New Batterie.Battery()
        Me.Battery8 = New Batterie.Battery()
        Me.Battery7 = New Batterie.Battery()
        Me.Battery6 = New Batterie.Battery()
        Me.Battery5 = New Batterie.Battery()
        Me.Battery4 = New Batterie.Battery()
        Me.Battery3 = New Batterie.Battery()
        Me.Battery2 = New Batterie.Battery()
        Me.Battery1 = New Batterie.Battery()
        Me.lblAbruf1 = New System.Windows.Forms.Label()
        Me.Page2 = New System.Windows.Forms.TabPage()
        Me.Battery20 = New Batterie.Battery()
        Me.Battery19 = New Batterie.Battery()
        Me.Battery18 = New Batterie.Battery()
        Me.Battery17 = New Batterie.Battery()
        Me.Battery16 = New Batterie.Battery()
        Me.Battery15 = New Batterie.Battery()
        Me.Battery14 = New Batterie.Battery()
        Me.Battery13 = New Batterie.Battery()
        Me.Battery12 = New Batterie.Battery()
        Me.Battery11 = New Batterie.Battery()
        Me.lblAbruf2 = New System.Windows.Forms.Label()
        Me.Page3 = New System.Windows.Forms.TabPage()
        Me.btnDrucken = New System.Windows.Forms.Button()
        Me.comZeit = New System.Windows.Forms.ComboBox()
        Me.ChartVerlauf = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.comAuswahl = New System.Windows.Forms.ComboBox()
        Me.btnAktual = New System.Windows.Forms.Button()
        Me.TimerDatenabruf = New System.Windows.Forms.Timer(Me.components)
        Me.UpdateController1 = New updateSystemDotNet.updateController()
        Me.tim_lic = New System.Windows.Forms.Timer(Me.components)
        Me.lblTestlizenz = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MetroControlBox1 = New MetroSuite.MetroControlBox()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Page1.SuspendLayout()
        Me.Page2.SuspendLayout()
        Me.Page3.SuspendLayout()
        CType(Me.ChartVerlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(898, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem1, Me.LizenzToolStripMenuItem1, Me.UpdateToolStripMenuItem1, Me.BeendeToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(46, 20)
        Me.ToolStripMenuItem1.Text = "Datei"
        '
        'InfoToolStripMenuItem1
        '
        Me.InfoToolStripMenuItem1.Name = "InfoToolStripMenuItem1"
        Me.InfoToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.InfoToolStripMenuItem1.Text = "Info"
        '
        'LizenzToolStripMenuItem1
        '
        Me.LizenzToolStripMenuItem1.Name = "LizenzToolStripMenuItem1"
        Me.LizenzToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.LizenzToolStripMenuItem1.Text = "Lizenz"
        '
        'UpdateToolStripMenuItem1
        '
        Me.UpdateToolStripMenuItem1.Name = "UpdateToolStripMenuItem1"
        Me.UpdateToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.UpdateToolStripMenuItem1.Text = "Update"
        '
        'BeendeToolStripMenuItem
        '
        Me.BeendeToolStripMenuItem.Name = "BeendeToolStripMenuItem"
        Me.BeendeToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.BeendeToolStripMenuItem.Text = "Beenden"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungenToolStripMenuItem1})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(76, 20)
        Me.ToolStripMenuItem2.Text = "Programm"
        '
        'EinstellungenToolStripMenuItem1
        '
        Me.EinstellungenToolStripMenuItem1.Name = "EinstellungenToolStripMenuItem1"
        Me.EinstellungenToolStripMenuItem1.Size = New System.Drawing.Size(145, 22)
        Me.EinstellungenToolStripMenuItem1.Text = "Einstellungen"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoToolStripMenuItem, Me.UpdateToolStripMenuItem, Me.LizenzToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.UpdateToolStripMenuItem.Text = "Update"
        '
        'LizenzToolStripMenuItem
        '
        Me.LizenzToolStripMenuItem.Name = "LizenzToolStripMenuItem"
        Me.LizenzToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.LizenzToolStripMenuItem.Text = "Lizenz"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'ProgrammToolStripMenuItem
        '
        Me.ProgrammToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungenToolStripMenuItem})
        Me.ProgrammToolStripMenuItem.Name = "ProgrammToolStripMenuItem"
        Me.ProgrammToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.ProgrammToolStripMenuItem.Text = "Programm"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.Page1)
        Me.TabControl1.Controls.Add(Me.Page2)
        Me.TabControl1.Controls.Add(Me.Page3)
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(898, 630)
        Me.TabControl1.TabIndex = 2
        '
        'Page1
        '
        Me.Page1.Controls.Add(Me.ComboBox1)
        Me.Page1.Controls.Add(Me.Battery10)
        Me.Page1.Controls.Add(Me.Battery9)
        Me.Page1.Controls.Add(Me.Battery8)
        Me.Page1.Controls.Add(Me.Battery7)
        Me.Page1.Controls.Add(Me.Battery6)
        Me.Page1.Controls.Add(Me.Battery5)
        Me.Page1.Controls.Add(Me.Battery4)
        Me.Page1.Controls.Add(Me.Battery3)
        Me.Page1.Controls.Add(Me.Battery2)
        Me.Page1.Controls.Add(Me.Battery1)
        Me.Page1.Controls.Add(Me.lblAbruf1)
        Me.Page1.Location = New System.Drawing.Point(4, 24)
        Me.Page1.Name = "Page1"
        Me.Page1.Padding = New System.Windows.Forms.Padding(3)
        Me.Page1.Size = New System.Drawing.Size(890, 602)
        Me.Page1.TabIndex = 0
        Me.Page1.Text = "1-10"
        Me.Page1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(501, 547)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 23)
        Me.ComboBox1.TabIndex = 31
        Me.ComboBox1.Visible = False
        '
        'Battery10
        '
        Me.Battery10.BackgroundImage = CType(resources.GetObject("Battery10.BackgroundImage"), System.Drawing.Image)
        Me.Battery10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery10.Bezeichnung = "CH10"
        Me.Battery10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery10.DatumZeit = "07.01.19  17:29"
        Me.Battery10.Location = New System.Drawing.Point(602, 319)
        Me.Battery10.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery10.Name = "Battery10"
        Me.Battery10.Size = New System.Drawing.Size(123, 197)
        Me.Battery10.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery10.TabIndex = 30
        '
        'Battery9
        '
        Me.Battery9.BackgroundImage = CType(resources.GetObject("Battery9.BackgroundImage"), System.Drawing.Image)
        Me.Battery9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery9.Bezeichnung = "CH9"
        Me.Battery9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery9.DatumZeit = "07.01.19  17:29"
        Me.Battery9.Location = New System.Drawing.Point(473, 319)
        Me.Battery9.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery9.Name = "Battery9"
        Me.Battery9.Size = New System.Drawing.Size(123, 197)
        Me.Battery9.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery9.TabIndex = 29
        '
        'Battery8
        '
        Me.Battery8.BackgroundImage = CType(resources.GetObject("Battery8.BackgroundImage"), System.Drawing.Image)
        Me.Battery8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery8.Bezeichnung = "CH8"
        Me.Battery8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery8.DatumZeit = "07.01.19  17:29"
        Me.Battery8.Location = New System.Drawing.Point(344, 319)
        Me.Battery8.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery8.Name = "Battery8"
        Me.Battery8.Size = New System.Drawing.Size(123, 197)
        Me.Battery8.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery8.TabIndex = 28
        '
        'Battery7
        '
        Me.Battery7.BackgroundImage = CType(resources.GetObject("Battery7.BackgroundImage"), System.Drawing.Image)
        Me.Battery7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery7.Bezeichnung = "CH7"
        Me.Battery7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery7.DatumZeit = "07.01.19  17:29"
        Me.Battery7.Location = New System.Drawing.Point(215, 319)
        Me.Battery7.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery7.Name = "Battery7"
        Me.Battery7.Size = New System.Drawing.Size(123, 197)
        Me.Battery7.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery7.TabIndex = 27
        '
        'Battery6
        '
        Me.Battery6.BackgroundImage = CType(resources.GetObject("Battery6.BackgroundImage"), System.Drawing.Image)
        Me.Battery6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery6.Bezeichnung = "CH6"
        Me.Battery6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery6.DatumZeit = "07.01.19  17:29"
        Me.Battery6.Location = New System.Drawing.Point(86, 319)
        Me.Battery6.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery6.Name = "Battery6"
        Me.Battery6.Size = New System.Drawing.Size(123, 197)
        Me.Battery6.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery6.TabIndex = 26
        '
        'Battery5
        '
        Me.Battery5.BackgroundImage = CType(resources.GetObject("Battery5.BackgroundImage"), System.Drawing.Image)
        Me.Battery5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery5.Bezeichnung = "CH5"
        Me.Battery5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery5.DatumZeit = "07.01.19  17:29"
        Me.Battery5.Location = New System.Drawing.Point(602, 67)
        Me.Battery5.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery5.Name = "Battery5"
        Me.Battery5.Size = New System.Drawing.Size(123, 197)
        Me.Battery5.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery5.TabIndex = 25
        '
        'Battery4
        '
        Me.Battery4.BackgroundImage = CType(resources.GetObject("Battery4.BackgroundImage"), System.Drawing.Image)
        Me.Battery4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery4.Bezeichnung = "CH4"
        Me.Battery4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery4.DatumZeit = "07.01.19  17:29"
        Me.Battery4.Location = New System.Drawing.Point(473, 67)
        Me.Battery4.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery4.Name = "Battery4"
        Me.Battery4.Size = New System.Drawing.Size(123, 197)
        Me.Battery4.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery4.TabIndex = 24
        '
        'Battery3
        '
        Me.Battery3.BackgroundImage = CType(resources.GetObject("Battery3.BackgroundImage"), System.Drawing.Image)
        Me.Battery3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery3.Bezeichnung = "CH3"
        Me.Battery3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery3.DatumZeit = "07.01.19  17:29"
        Me.Battery3.Location = New System.Drawing.Point(344, 67)
        Me.Battery3.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery3.Name = "Battery3"
        Me.Battery3.Size = New System.Drawing.Size(123, 197)
        Me.Battery3.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery3.TabIndex = 23
        '
        'Battery2
        '
        Me.Battery2.BackgroundImage = CType(resources.GetObject("Battery2.BackgroundImage"), System.Drawing.Image)
        Me.Battery2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery2.Bezeichnung = "CH2"
        Me.Battery2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery2.DatumZeit = "07.01.19  17:29"
        Me.Battery2.Location = New System.Drawing.Point(215, 67)
        Me.Battery2.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery2.Name = "Battery2"
        Me.Battery2.Size = New System.Drawing.Size(123, 197)
        Me.Battery2.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery2.TabIndex = 22
        '
        'Battery1
        '
        Me.Battery1.BackgroundImage = CType(resources.GetObject("Battery1.BackgroundImage"), System.Drawing.Image)
        Me.Battery1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery1.Bezeichnung = "CH1"
        Me.Battery1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery1.DatumZeit = "07.01.19  17:29"
        Me.Battery1.Location = New System.Drawing.Point(86, 67)
        Me.Battery1.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery1.Name = "Battery1"
        Me.Battery1.Size = New System.Drawing.Size(123, 197)
        Me.Battery1.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery1.TabIndex = 21
        '
        'lblAbruf1
        '
        Me.lblAbruf1.AutoSize = True
        Me.lblAbruf1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAbruf1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbruf1.Location = New System.Drawing.Point(3, 583)
        Me.lblAbruf1.Name = "lblAbruf1"
        Me.lblAbruf1.Size = New System.Drawing.Size(87, 16)
        Me.lblAbruf1.TabIndex = 10
        Me.lblAbruf1.Text = "Letzter Abruf: "
        '
        'Page2
        '
        Me.Page2.Controls.Add(Me.Battery20)
        Me.Page2.Controls.Add(Me.Battery19)
        Me.Page2.Controls.Add(Me.Battery18)
        Me.Page2.Controls.Add(Me.Battery17)
        Me.Page2.Controls.Add(Me.Battery16)
        Me.Page2.Controls.Add(Me.Battery15)
        Me.Page2.Controls.Add(Me.Battery14)
        Me.Page2.Controls.Add(Me.Battery13)
        Me.Page2.Controls.Add(Me.Battery12)
        Me.Page2.Controls.Add(Me.Battery11)
        Me.Page2.Controls.Add(Me.lblAbruf2)
        Me.Page2.Location = New System.Drawing.Point(4, 24)
        Me.Page2.Name = "Page2"
        Me.Page2.Padding = New System.Windows.Forms.Padding(3)
        Me.Page2.Size = New System.Drawing.Size(890, 602)
        Me.Page2.TabIndex = 1
        Me.Page2.Text = "11-20"
        Me.Page2.UseVisualStyleBackColor = True
        '
        'Battery20
        '
        Me.Battery20.BackgroundImage = CType(resources.GetObject("Battery20.BackgroundImage"), System.Drawing.Image)
        Me.Battery20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery20.Bezeichnung = "CH20"
        Me.Battery20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery20.DatumZeit = "07.01.19  17:29"
        Me.Battery20.Location = New System.Drawing.Point(602, 319)
        Me.Battery20.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery20.Name = "Battery20"
        Me.Battery20.Size = New System.Drawing.Size(123, 197)
        Me.Battery20.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery20.TabIndex = 41
        '
        'Battery19
        '
        Me.Battery19.BackgroundImage = CType(resources.GetObject("Battery19.BackgroundImage"), System.Drawing.Image)
        Me.Battery19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery19.Bezeichnung = "CH19"
        Me.Battery19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery19.DatumZeit = "07.01.19  17:29"
        Me.Battery19.Location = New System.Drawing.Point(473, 319)
        Me.Battery19.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery19.Name = "Battery19"
        Me.Battery19.Size = New System.Drawing.Size(123, 197)
        Me.Battery19.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery19.TabIndex = 40
        '
        'Battery18
        '
        Me.Battery18.BackgroundImage = CType(resources.GetObject("Battery18.BackgroundImage"), System.Drawing.Image)
        Me.Battery18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery18.Bezeichnung = "CH18"
        Me.Battery18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery18.DatumZeit = "07.01.19  17:29"
        Me.Battery18.Location = New System.Drawing.Point(344, 319)
        Me.Battery18.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery18.Name = "Battery18"
        Me.Battery18.Size = New System.Drawing.Size(123, 197)
        Me.Battery18.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery18.TabIndex = 39
        '
        'Battery17
        '
        Me.Battery17.BackgroundImage = CType(resources.GetObject("Battery17.BackgroundImage"), System.Drawing.Image)
        Me.Battery17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery17.Bezeichnung = "CH17"
        Me.Battery17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery17.DatumZeit = "07.01.19  17:29"
        Me.Battery17.Location = New System.Drawing.Point(215, 319)
        Me.Battery17.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery17.Name = "Battery17"
        Me.Battery17.Size = New System.Drawing.Size(123, 197)
        Me.Battery17.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery17.TabIndex = 38
        '
        'Battery16
        '
        Me.Battery16.BackgroundImage = CType(resources.GetObject("Battery16.BackgroundImage"), System.Drawing.Image)
        Me.Battery16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery16.Bezeichnung = "CH16"
        Me.Battery16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery16.DatumZeit = "07.01.19  17:29"
        Me.Battery16.Location = New System.Drawing.Point(86, 319)
        Me.Battery16.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery16.Name = "Battery16"
        Me.Battery16.Size = New System.Drawing.Size(123, 197)
        Me.Battery16.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery16.TabIndex = 37
        '
        'Battery15
        '
        Me.Battery15.BackgroundImage = CType(resources.GetObject("Battery15.BackgroundImage"), System.Drawing.Image)
        Me.Battery15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery15.Bezeichnung = "CH15"
        Me.Battery15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery15.DatumZeit = "07.01.19  17:29"
        Me.Battery15.Location = New System.Drawing.Point(602, 67)
        Me.Battery15.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery15.Name = "Battery15"
        Me.Battery15.Size = New System.Drawing.Size(123, 197)
        Me.Battery15.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery15.TabIndex = 36
        '
        'Battery14
        '
        Me.Battery14.BackgroundImage = CType(resources.GetObject("Battery14.BackgroundImage"), System.Drawing.Image)
        Me.Battery14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery14.Bezeichnung = "CH14"
        Me.Battery14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery14.DatumZeit = "07.01.19  17:29"
        Me.Battery14.Location = New System.Drawing.Point(473, 67)
        Me.Battery14.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery14.Name = "Battery14"
        Me.Battery14.Size = New System.Drawing.Size(123, 197)
        Me.Battery14.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery14.TabIndex = 35
        '
        'Battery13
        '
        Me.Battery13.BackgroundImage = CType(resources.GetObject("Battery13.BackgroundImage"), System.Drawing.Image)
        Me.Battery13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery13.Bezeichnung = "CH13"
        Me.Battery13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery13.DatumZeit = "07.01.19  17:29"
        Me.Battery13.Location = New System.Drawing.Point(344, 67)
        Me.Battery13.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery13.Name = "Battery13"
        Me.Battery13.Size = New System.Drawing.Size(123, 197)
        Me.Battery13.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery13.TabIndex = 34
        '
        'Battery12
        '
        Me.Battery12.BackgroundImage = CType(resources.GetObject("Battery12.BackgroundImage"), System.Drawing.Image)
        Me.Battery12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery12.Bezeichnung = "CH12"
        Me.Battery12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery12.DatumZeit = "07.01.19  17:29"
        Me.Battery12.Location = New System.Drawing.Point(215, 67)
        Me.Battery12.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery12.Name = "Battery12"
        Me.Battery12.Size = New System.Drawing.Size(123, 197)
        Me.Battery12.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery12.TabIndex = 33
        '
        'Battery11
        '
        Me.Battery11.BackgroundImage = CType(resources.GetObject("Battery11.BackgroundImage"), System.Drawing.Image)
        Me.Battery11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Battery11.Bezeichnung = "CH11"
        Me.Battery11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Battery11.DatumZeit = "07.01.19  17:29"
        Me.Battery11.Location = New System.Drawing.Point(86, 67)
        Me.Battery11.Margin = New System.Windows.Forms.Padding(4)
        Me.Battery11.Name = "Battery11"
        Me.Battery11.Size = New System.Drawing.Size(123, 197)
        Me.Battery11.Spannung = New Decimal(New Integer() {2455, 0, 0, 131072})
        Me.Battery11.TabIndex = 32
        '
        'lblAbruf2
        '
        Me.lblAbruf2.AutoSize = True
        Me.lblAbruf2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAbruf2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbruf2.Location = New System.Drawing.Point(3, 583)
        Me.lblAbruf2.Name = "lblAbruf2"
        Me.lblAbruf2.Size = New System.Drawing.Size(87, 16)
        Me.lblAbruf2.TabIndex = 21
        Me.lblAbruf2.Text = "Letzter Abruf: "
        '
        'Page3
        '
        Me.Page3.Controls.Add(Me.btnDrucken)
        Me.Page3.Controls.Add(Me.comZeit)
        Me.Page3.Controls.Add(Me.ChartVerlauf)
        Me.Page3.Controls.Add(Me.comAuswahl)
        Me.Page3.Controls.Add(Me.btnAktual)
        Me.Page3.Location = New System.Drawing.Point(4, 24)
        Me.Page3.Name = "Page3"
        Me.Page3.Size = New System.Drawing.Size(890, 602)
        Me.Page3.TabIndex = 2
        Me.Page3.Text = "Diagramm"
        Me.Page3.UseVisualStyleBackColor = True
        '
        'btnDrucken
        '
        Me.btnDrucken.Location = New System.Drawing.Point(692, 14)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(121, 27)
        Me.btnDrucken.TabIndex = 4
        Me.btnDrucken.Text = "Drucken"
        Me.btnDrucken.UseVisualStyleBackColor = True
        Me.btnDrucken.Visible = False
        '
        'comZeit
        '
        Me.comZeit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comZeit.FormattingEnabled = True
        Me.comZeit.Items.AddRange(New Object() {"30 Minuten", "1 Stunde", "2 Stunden", "6 Stunden", "12 Stunden"})
        Me.comZeit.Location = New System.Drawing.Point(404, 16)
        Me.comZeit.MaxDropDownItems = 20
        Me.comZeit.Name = "comZeit"
        Me.comZeit.Size = New System.Drawing.Size(152, 23)
        Me.comZeit.TabIndex = 3
        '
        'ChartVerlauf
        '
        Me.ChartVerlauf.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea3.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.None
        ChartArea3.Area3DStyle.IsClustered = True
        ChartArea3.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea3.AxisX.IsReversed = True
        ChartArea3.AxisX.ScaleBreakStyle.BreakLineStyle = System.Windows.Forms.DataVisualization.Charting.BreakLineStyle.None
        ChartArea3.AxisY.IsStartedFromZero = False
        ChartArea3.AxisY.LogarithmBase = 20R
        ChartArea3.Name = "ChartArea1"
        Me.ChartVerlauf.ChartAreas.Add(ChartArea3)
        Legend3.Enabled = False
        Legend3.Name = "Legend1"
        Me.ChartVerlauf.Legends.Add(Legend3)
        Me.ChartVerlauf.Location = New System.Drawing.Point(9, 47)
        Me.ChartVerlauf.Name = "ChartVerlauf"
        Me.ChartVerlauf.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Bright
        Me.ChartVerlauf.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.Red}
        Series3.BorderWidth = 3
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Spline
        Series3.Color = System.Drawing.Color.Red
        Series3.IsValueShownAsLabel = True
        Series3.LabelFormat = "##.##"
        Series3.Legend = "Legend1"
        Series3.Name = "Volt"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Time
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Me.ChartVerlauf.Series.Add(Series3)
        Me.ChartVerlauf.Size = New System.Drawing.Size(870, 543)
        Me.ChartVerlauf.TabIndex = 2
        Me.ChartVerlauf.Text = "Chart1"
        '
        'comAuswahl
        '
        Me.comAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comAuswahl.FormattingEnabled = True
        Me.comAuswahl.Location = New System.Drawing.Point(244, 16)
        Me.comAuswahl.MaxDropDownItems = 20
        Me.comAuswahl.Name = "comAuswahl"
        Me.comAuswahl.Size = New System.Drawing.Size(152, 23)
        Me.comAuswahl.TabIndex = 1
        '
        'btnAktual
        '
        Me.btnAktual.Location = New System.Drawing.Point(563, 14)
        Me.btnAktual.Name = "btnAktual"
        Me.btnAktual.Size = New System.Drawing.Size(121, 27)
        Me.btnAktual.TabIndex = 0
        Me.btnAktual.Text = "Aktualisieren"
        Me.btnAktual.UseVisualStyleBackColor = True
        '
        'TimerDatenabruf
        '
        Me.TimerDatenabruf.Enabled = True
        Me.TimerDatenabruf.Interval = 120000
        '
        'UpdateController1
        '
        Me.UpdateController1.applicationLocation = ""
        Me.UpdateController1.customUpdateCheckInterval = 7
        Me.UpdateController1.projectId = "00000000-0000-0000-0000-000000000000"
        Me.UpdateController1.proxyPassword = Nothing
        Me.UpdateController1.proxyUrl = Nothing
        Me.UpdateController1.proxyUsername = Nothing
        Me.UpdateController1.publicKey = CType(resources.GetObject("UpdateController1.publicKey"), String)
        Me.UpdateController1.releaseFilter.checkForAlpha = False
        Me.UpdateController1.releaseFilter.checkForBeta = False
        Me.UpdateController1.releaseFilter.checkForFinal = True
        Me.UpdateController1.releaseInfo.Version = "3.0.0.0"
        Me.UpdateController1.requestElevation = True
        Me.UpdateController1.restartApplication = True
        Me.UpdateController1.updateUrl = "http://www.batterywatch.example/BatterieMonitor/Updates/"
        '
        'tim_lic
        '
        Me.tim_lic.Enabled = True
        Me.tim_lic.Interval = 180000
        '
        'lblTestlizenz
        '
        Me.lblTestlizenz.AutoSize = True
        Me.lblTestlizenz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestlizenz.ForeColor = System.Drawing.Color.Red
        Me.lblTestlizenz.Location = New System.Drawing.Point(598, 10)
        Me.lblTestlizenz.Name = "lblTestlizenz"
        Me.lblTestlizenz.Size = New System.Drawing.Size(78, 16)
        Me.lblTestlizenz.TabIndex = 23
        Me.lblTestlizenz.Text = "Testlizenz"
        Me.lblTestlizenz.Visible = False
        '
        'MetroControlBox1
        '
        Me.MetroControlBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MetroControlBox1.Location = New System.Drawing.Point(798, 0)
        Me.MetroControlBox1.Name = "MetroControlBox1"
        Me.MetroControlBox1.Size = New System.Drawing.Size(96, 32)
        Me.MetroControlBox1.TabIndex = 24
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(898, 658)
        Me.Controls.Add(Me.MetroControlBox1)
        Me.Controls.Add(Me.lblTestlizenz)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.State = MetroSuite.MetroForm.FormState.Normal
        Me.Style = MetroSuite.Design.Style.Light
        Me.Text = "Batterie Überwachung"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Page1.ResumeLayout(False)
        Me.Page1.PerformLayout()
        Me.Page2.ResumeLayout(False)
        Me.Page2.PerformLayout()
        Me.Page3.ResumeLayout(False)
        CType(Me.ChartVerlauf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
