Partial Class frmSettings
    Inherits MetroSuite.MetroForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich oder von Hand mit dem Code-Editor möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TabSettings = New System.Windows.Forms.TabControl()
        Me.Page1 = New System.Windows.Forms.TabPage()
        Me.ComSerCh20 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh19 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh18 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh17 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh16 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh15 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh14 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh13 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh12 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh11 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh10 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh9 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh8 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh7 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh6 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh5 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh4 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh3 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh2 = New System.Windows.Forms.ComboBox()
        Me.ComSerCh1 = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.tbGwCh20 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh20 = New System.Windows.Forms.MaskedTextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tbGwCh19 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh19 = New System.Windows.Forms.MaskedTextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbGwCh18 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh18 = New System.Windows.Forms.MaskedTextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.tbGwCh17 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh17 = New System.Windows.Forms.MaskedTextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.tbGwCh16 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh16 = New System.Windows.Forms.MaskedTextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.tbGwCh15 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh15 = New System.Windows.Forms.MaskedTextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.tbGwCh14 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh14 = New System.Windows.Forms.MaskedTextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.tbGwCh13 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh13 = New System.Windows.Forms.MaskedTextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbGwCh12 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh12 = New System.Windows.Forms.MaskedTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tbGwCh11 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh11 = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tbGwCh10 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh10 = New System.Windows.Forms.MaskedTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.tbGwCh9 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh9 = New System.Windows.Forms.MaskedTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tbGwCh8 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh8 = New System.Windows.Forms.MaskedTextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbGwCh7 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh7 = New System.Windows.Forms.MaskedTextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbGwCh6 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh6 = New System.Windows.Forms.MaskedTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbGwCh5 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh5 = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbGwCh4 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh4 = New System.Windows.Forms.MaskedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbGwCh3 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh3 = New System.Windows.Forms.MaskedTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbGwCh2 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbGwCh1 = New System.Windows.Forms.MaskedTextBox()
        Me.tbAliCh1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Page2 = New System.Windows.Forms.TabPage()
        Me.tbPort = New System.Windows.Forms.TextBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.tbIp = New System.Windows.Forms.TextBox()
        Me.lblIp = New System.Windows.Forms.Label()
        Me.cbProxy = New MetroSuite.MetroChecker()
        Me.cbAlarme = New MetroSuite.MetroChecker()
        Me.cbAutoStart = New MetroSuite.MetroChecker()
        Me.cbAutoUpdate = New MetroSuite.MetroChecker()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.tbKdNr = New System.Windows.Forms.MaskedTextBox()
        Me.Page3 = New System.Windows.Forms.TabPage()
        Me.btnTesten = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.tbMailBetreff = New System.Windows.Forms.MaskedTextBox()
        Me.tbMailText = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.tbMailEmpf = New System.Windows.Forms.MaskedTextBox()
        Me.cbSSL = New System.Windows.Forms.CheckBox()
        Me.cbHTML = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.tbMailPort = New System.Windows.Forms.MaskedTextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.tbMailHost = New System.Windows.Forms.MaskedTextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.tbMailPass = New System.Windows.Forms.MaskedTextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tbMailUser = New System.Windows.Forms.MaskedTextBox()
        Me.Page4 = New System.Windows.Forms.TabPage()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.tbPushOverApplication = New System.Windows.Forms.MaskedTextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.tbPushOverUser = New System.Windows.Forms.MaskedTextBox()
        Me.BTN_PushOverTest = New System.Windows.Forms.Button()
        Me.cbPushOver = New MetroSuite.MetroChecker()
        Me.TabSettings.SuspendLayout()
        Me.Page1.SuspendLayout()
        Me.Page2.SuspendLayout()
        Me.Page3.SuspendLayout()
        Me.Page4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(542, 377)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(87, 27)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TabSettings
        '
        Me.TabSettings.Controls.Add(Me.Page1)
        Me.TabSettings.Controls.Add(Me.Page2)
        Me.TabSettings.Controls.Add(Me.Page3)
        Me.TabSettings.Controls.Add(Me.Page4)
        Me.TabSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabSettings.Location = New System.Drawing.Point(0, 0)
        Me.TabSettings.Name = "TabSettings"
        Me.TabSettings.SelectedIndex = 0
        Me.TabSettings.Size = New System.Drawing.Size(668, 370)
        Me.TabSettings.TabIndex = 1
        '
        'Page1
        '
        Me.Page1.AutoScroll = True
        Me.Page1.Controls.Add(Me.ComSerCh20)
        Me.Page1.Controls.Add(Me.ComSerCh19)
        Me.Page1.Controls.Add(Me.ComSerCh18)
        Me.Page1.Controls.Add(Me.ComSerCh17)
        Me.Page1.Controls.Add(Me.ComSerCh16)
        Me.Page1.Controls.Add(Me.ComSerCh15)
        Me.Page1.Controls.Add(Me.ComSerCh14)
        Me.Page1.Controls.Add(Me.ComSerCh13)
        Me.Page1.Controls.Add(Me.ComSerCh12)
        Me.Page1.Controls.Add(Me.ComSerCh11)
        Me.Page1.Controls.Add(Me.ComSerCh10)
        Me.Page1.Controls.Add(Me.ComSerCh9)
        Me.Page1.Controls.Add(Me.ComSerCh8)
        Me.Page1.Controls.Add(Me.ComSerCh7)
        Me.Page1.Controls.Add(Me.ComSerCh6)
        Me.Page1.Controls.Add(Me.ComSerCh5)
        Me.Page1.Controls.Add(Me.ComSerCh4)
        Me.Page1.Controls.Add(Me.ComSerCh3)
        Me.Page1.Controls.Add(Me.ComSerCh2)
        Me.Page1.Controls.Add(Me.ComSerCh1)
        Me.Page1.Controls.Add(Me.Label56)
        Me.Page1.Controls.Add(Me.tbGwCh20)
        Me.Page1.Controls.Add(Me.tbAliCh20)
        Me.Page1.Controls.Add(Me.Label57)
        Me.Page1.Controls.Add(Me.Label58)
        Me.Page1.Controls.Add(Me.Label59)
        Me.Page1.Controls.Add(Me.tbGwCh19)
        Me.Page1.Controls.Add(Me.tbAliCh19)
        Me.Page1.Controls.Add(Me.Label60)
        Me.Page1.Controls.Add(Me.Label61)
        Me.Page1.Controls.Add(Me.Label38)
        Me.Page1.Controls.Add(Me.tbGwCh18)
        Me.Page1.Controls.Add(Me.tbAliCh18)
        Me.Page1.Controls.Add(Me.Label39)
        Me.Page1.Controls.Add(Me.Label40)
        Me.Page1.Controls.Add(Me.Label41)
        Me.Page1.Controls.Add(Me.tbGwCh17)
        Me.Page1.Controls.Add(Me.tbAliCh17)
        Me.Page1.Controls.Add(Me.Label42)
        Me.Page1.Controls.Add(Me.Label43)
        Me.Page1.Controls.Add(Me.Label44)
        Me.Page1.Controls.Add(Me.tbGwCh16)
        Me.Page1.Controls.Add(Me.tbAliCh16)
        Me.Page1.Controls.Add(Me.Label45)
        Me.Page1.Controls.Add(Me.Label46)
        Me.Page1.Controls.Add(Me.Label47)
        Me.Page1.Controls.Add(Me.tbGwCh15)
        Me.Page1.Controls.Add(Me.tbAliCh15)
        Me.Page1.Controls.Add(Me.Label48)
        Me.Page1.Controls.Add(Me.Label49)
        Me.Page1.Controls.Add(Me.Label50)
        Me.Page1.Controls.Add(Me.tbGwCh14)
        Me.Page1.Controls.Add(Me.tbAliCh14)
        Me.Page1.Controls.Add(Me.Label51)
        Me.Page1.Controls.Add(Me.Label52)
        Me.Page1.Controls.Add(Me.Label53)
        Me.Page1.Controls.Add(Me.tbGwCh13)
        Me.Page1.Controls.Add(Me.tbAliCh13)
        Me.Page1.Controls.Add(Me.Label54)
        Me.Page1.Controls.Add(Me.Label55)
        Me.Page1.Controls.Add(Me.Label20)
        Me.Page1.Controls.Add(Me.tbGwCh12)
        Me.Page1.Controls.Add(Me.tbAliCh12)
        Me.Page1.Controls.Add(Me.Label21)
        Me.Page1.Controls.Add(Me.Label22)
        Me.Page1.Controls.Add(Me.Label23)
        Me.Page1.Controls.Add(Me.tbGwCh11)
        Me.Page1.Controls.Add(Me.tbAliCh11)
        Me.Page1.Controls.Add(Me.Label24)
        Me.Page1.Controls.Add(Me.Label25)
        Me.Page1.Controls.Add(Me.Label26)
        Me.Page1.Controls.Add(Me.tbGwCh10)
        Me.Page1.Controls.Add(Me.tbAliCh10)
        Me.Page1.Controls.Add(Me.Label27)
        Me.Page1.Controls.Add(Me.Label28)
        Me.Page1.Controls.Add(Me.Label29)
        Me.Page1.Controls.Add(Me.tbGwCh9)
        Me.Page1.Controls.Add(Me.tbAliCh9)
        Me.Page1.Controls.Add(Me.Label30)
        Me.Page1.Controls.Add(Me.Label31)
        Me.Page1.Controls.Add(Me.Label32)
        Me.Page1.Controls.Add(Me.tbGwCh8)
        Me.Page1.Controls.Add(Me.tbAliCh8)
        Me.Page1.Controls.Add(Me.Label33)
        Me.Page1.Controls.Add(Me.Label34)
        Me.Page1.Controls.Add(Me.Label35)
        Me.Page1.Controls.Add(Me.tbGwCh7)
        Me.Page1.Controls.Add(Me.tbAliCh7)
        Me.Page1.Controls.Add(Me.Label36)
        Me.Page1.Controls.Add(Me.Label37)
        Me.Page1.Controls.Add(Me.Label17)
        Me.Page1.Controls.Add(Me.tbGwCh6)
        Me.Page1.Controls.Add(Me.tbAliCh6)
        Me.Page1.Controls.Add(Me.Label18)
        Me.Page1.Controls.Add(Me.Label19)
        Me.Page1.Controls.Add(Me.Label14)
        Me.Page1.Controls.Add(Me.tbGwCh5)
        Me.Page1.Controls.Add(Me.tbAliCh5)
        Me.Page1.Controls.Add(Me.Label15)
        Me.Page1.Controls.Add(Me.Label16)
        Me.Page1.Controls.Add(Me.Label11)
        Me.Page1.Controls.Add(Me.tbGwCh4)
        Me.Page1.Controls.Add(Me.tbAliCh4)
        Me.Page1.Controls.Add(Me.Label12)
        Me.Page1.Controls.Add(Me.Label13)
        Me.Page1.Controls.Add(Me.Label8)
        Me.Page1.Controls.Add(Me.tbGwCh3)
        Me.Page1.Controls.Add(Me.tbAliCh3)
        Me.Page1.Controls.Add(Me.Label9)
        Me.Page1.Controls.Add(Me.Label10)
        Me.Page1.Controls.Add(Me.Label5)
        Me.Page1.Controls.Add(Me.tbGwCh2)
        Me.Page1.Controls.Add(Me.tbAliCh2)
        Me.Page1.Controls.Add(Me.Label6)
        Me.Page1.Controls.Add(Me.Label7)
        Me.Page1.Controls.Add(Me.Label4)
        Me.Page1.Controls.Add(Me.tbGwCh1)
        Me.Page1.Controls.Add(Me.tbAliCh1)
        Me.Page1.Controls.Add(Me.Label3)
        Me.Page1.Controls.Add(Me.Label2)
        Me.Page1.Controls.Add(Me.Label1)
        Me.Page1.Location = New System.Drawing.Point(4, 24)
        Me.Page1.Name = "Page1"
        Me.Page1.Padding = New System.Windows.Forms.Padding(3)
        Me.Page1.Size = New System.Drawing.Size(660, 342)
        Me.Page1.TabIndex = 0
        Me.Page1.Text = "Kanal "
        Me.Page1.UseVisualStyleBackColor = True
        '
        'ComSerCh20
        '
        Me.ComSerCh20.FormattingEnabled = True
        Me.ComSerCh20.Location = New System.Drawing.Point(111, 591)
        Me.ComSerCh20.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh20.Name = "ComSerCh20"
        Me.ComSerCh20.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh20.TabIndex = 142
        '
        'ComSerCh19
        '
        Me.ComSerCh19.FormattingEnabled = True
        Me.ComSerCh19.Location = New System.Drawing.Point(111, 561)
        Me.ComSerCh19.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh19.Name = "ComSerCh19"
        Me.ComSerCh19.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh19.TabIndex = 141
        '
        'ComSerCh18
        '
        Me.ComSerCh18.FormattingEnabled = True
        Me.ComSerCh18.Location = New System.Drawing.Point(111, 531)
        Me.ComSerCh18.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh18.Name = "ComSerCh18"
        Me.ComSerCh18.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh18.TabIndex = 140
        '
        'ComSerCh17
        '
        Me.ComSerCh17.FormattingEnabled = True
        Me.ComSerCh17.Location = New System.Drawing.Point(111, 502)
        Me.ComSerCh17.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh17.Name = "ComSerCh17"
        Me.ComSerCh17.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh17.TabIndex = 139
        '
        'ComSerCh16
        '
        Me.ComSerCh16.FormattingEnabled = True
        Me.ComSerCh16.Location = New System.Drawing.Point(111, 471)
        Me.ComSerCh16.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh16.Name = "ComSerCh16"
        Me.ComSerCh16.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh16.TabIndex = 138
        '
        'ComSerCh15
        '
        Me.ComSerCh15.FormattingEnabled = True
        Me.ComSerCh15.Location = New System.Drawing.Point(111, 441)
        Me.ComSerCh15.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh15.Name = "ComSerCh15"
        Me.ComSerCh15.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh15.TabIndex = 137
        '
        'ComSerCh14
        '
        Me.ComSerCh14.FormattingEnabled = True
        Me.ComSerCh14.Location = New System.Drawing.Point(111, 412)
        Me.ComSerCh14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh14.Name = "ComSerCh14"
        Me.ComSerCh14.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh14.TabIndex = 136
        '
        'ComSerCh13
        '
        Me.ComSerCh13.FormattingEnabled = True
        Me.ComSerCh13.Location = New System.Drawing.Point(111, 381)
        Me.ComSerCh13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh13.Name = "ComSerCh13"
        Me.ComSerCh13.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh13.TabIndex = 135
        '
        'ComSerCh12
        '
        Me.ComSerCh12.FormattingEnabled = True
        Me.ComSerCh12.Location = New System.Drawing.Point(111, 352)
        Me.ComSerCh12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh12.Name = "ComSerCh12"
        Me.ComSerCh12.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh12.TabIndex = 134
        '
        'ComSerCh11
        '
        Me.ComSerCh11.FormattingEnabled = True
        Me.ComSerCh11.Location = New System.Drawing.Point(111, 322)
        Me.ComSerCh11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh11.Name = "ComSerCh11"
        Me.ComSerCh11.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh11.TabIndex = 133
        '
        'ComSerCh10
        '
        Me.ComSerCh10.FormattingEnabled = True
        Me.ComSerCh10.Location = New System.Drawing.Point(111, 292)
        Me.ComSerCh10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh10.Name = "ComSerCh10"
        Me.ComSerCh10.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh10.TabIndex = 132
        '
        'ComSerCh9
        '
        Me.ComSerCh9.FormattingEnabled = True
        Me.ComSerCh9.Location = New System.Drawing.Point(111, 262)
        Me.ComSerCh9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh9.Name = "ComSerCh9"
        Me.ComSerCh9.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh9.TabIndex = 131
        '
        'ComSerCh8
        '
        Me.ComSerCh8.FormattingEnabled = True
        Me.ComSerCh8.Location = New System.Drawing.Point(111, 231)
        Me.ComSerCh8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh8.Name = "ComSerCh8"
        Me.ComSerCh8.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh8.TabIndex = 130
        '
        'ComSerCh7
        '
        Me.ComSerCh7.FormattingEnabled = True
        Me.ComSerCh7.Location = New System.Drawing.Point(111, 202)
        Me.ComSerCh7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh7.Name = "ComSerCh7"
        Me.ComSerCh7.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh7.TabIndex = 129
        '
        'ComSerCh6
        '
        Me.ComSerCh6.FormattingEnabled = True
        Me.ComSerCh6.Location = New System.Drawing.Point(111, 172)
        Me.ComSerCh6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh6.Name = "ComSerCh6"
        Me.ComSerCh6.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh6.TabIndex = 128
        '
        'ComSerCh5
        '
        Me.ComSerCh5.FormattingEnabled = True
        Me.ComSerCh5.Location = New System.Drawing.Point(111, 142)
        Me.ComSerCh5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh5.Name = "ComSerCh5"
        Me.ComSerCh5.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh5.TabIndex = 127
        '
        'ComSerCh4
        '
        Me.ComSerCh4.FormattingEnabled = True
        Me.ComSerCh4.Location = New System.Drawing.Point(111, 112)
        Me.ComSerCh4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh4.Name = "ComSerCh4"
        Me.ComSerCh4.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh4.TabIndex = 126
        '
        'ComSerCh3
        '
        Me.ComSerCh3.FormattingEnabled = True
        Me.ComSerCh3.Location = New System.Drawing.Point(111, 82)
        Me.ComSerCh3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh3.Name = "ComSerCh3"
        Me.ComSerCh3.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh3.TabIndex = 125
        '
        'ComSerCh2
        '
        Me.ComSerCh2.FormattingEnabled = True
        Me.ComSerCh2.Location = New System.Drawing.Point(111, 52)
        Me.ComSerCh2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh2.Name = "ComSerCh2"
        Me.ComSerCh2.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh2.TabIndex = 124
        '
        'ComSerCh1
        '
        Me.ComSerCh1.FormattingEnabled = True
        Me.ComSerCh1.Location = New System.Drawing.Point(111, 22)
        Me.ComSerCh1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComSerCh1.Name = "ComSerCh1"
        Me.ComSerCh1.Size = New System.Drawing.Size(129, 23)
        Me.ComSerCh1.TabIndex = 123
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(23, 595)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(66, 15)
        Me.Label56.TabIndex = 122
        Me.Label56.Text = "Channel 20"
        '
        'tbGwCh20
        '
        Me.tbGwCh20.AsciiOnly = True
        Me.tbGwCh20.BeepOnError = True
        Me.tbGwCh20.Location = New System.Drawing.Point(513, 592)
        Me.tbGwCh20.Mask = "00,00"
        Me.tbGwCh20.Name = "tbGwCh20"
        Me.tbGwCh20.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh20.TabIndex = 121
        Me.tbGwCh20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh20
        '
        Me.tbAliCh20.AsciiOnly = True
        Me.tbAliCh20.BeepOnError = True
        Me.tbAliCh20.Location = New System.Drawing.Point(323, 592)
        Me.tbAliCh20.Name = "tbAliCh20"
        Me.tbAliCh20.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh20.TabIndex = 120
        Me.tbAliCh20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(454, 595)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(60, 15)
        Me.Label57.TabIndex = 118
        Me.Label57.Text = "Grenzwert"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(245, 595)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(79, 15)
        Me.Label58.TabIndex = 117
        Me.Label58.Text = "Anzeigename"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(23, 565)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(66, 15)
        Me.Label59.TabIndex = 116
        Me.Label59.Text = "Channel 19"
        '
        'tbGwCh19
        '
        Me.tbGwCh19.AsciiOnly = True
        Me.tbGwCh19.BeepOnError = True
        Me.tbGwCh19.Location = New System.Drawing.Point(513, 562)
        Me.tbGwCh19.Mask = "00,00"
        Me.tbGwCh19.Name = "tbGwCh19"
        Me.tbGwCh19.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh19.TabIndex = 115
        Me.tbGwCh19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh19
        '
        Me.tbAliCh19.AsciiOnly = True
        Me.tbAliCh19.BeepOnError = True
        Me.tbAliCh19.Location = New System.Drawing.Point(323, 562)
        Me.tbAliCh19.Name = "tbAliCh19"
        Me.tbAliCh19.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh19.TabIndex = 114
        Me.tbAliCh19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(454, 565)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(60, 15)
        Me.Label60.TabIndex = 112
        Me.Label60.Text = "Grenzwert"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(245, 565)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(79, 15)
        Me.Label61.TabIndex = 111
        Me.Label61.Text = "Anzeigename"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(23, 535)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(66, 15)
        Me.Label38.TabIndex = 110
        Me.Label38.Text = "Channel 18"
        '
        'tbGwCh18
        '
        Me.tbGwCh18.AsciiOnly = True
        Me.tbGwCh18.BeepOnError = True
        Me.tbGwCh18.Location = New System.Drawing.Point(513, 532)
        Me.tbGwCh18.Mask = "00,00"
        Me.tbGwCh18.Name = "tbGwCh18"
        Me.tbGwCh18.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh18.TabIndex = 109
        Me.tbGwCh18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh18
        '
        Me.tbAliCh18.AsciiOnly = True
        Me.tbAliCh18.BeepOnError = True
        Me.tbAliCh18.Location = New System.Drawing.Point(323, 532)
        Me.tbAliCh18.Name = "tbAliCh18"
        Me.tbAliCh18.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh18.TabIndex = 108
        Me.tbAliCh18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(454, 535)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(60, 15)
        Me.Label39.TabIndex = 106
        Me.Label39.Text = "Grenzwert"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(245, 535)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(79, 15)
        Me.Label40.TabIndex = 105
        Me.Label40.Text = "Anzeigename"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(23, 505)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(66, 15)
        Me.Label41.TabIndex = 104
        Me.Label41.Text = "Channel 17"
        '
        'tbGwCh17
        '
        Me.tbGwCh17.AsciiOnly = True
        Me.tbGwCh17.BeepOnError = True
        Me.tbGwCh17.Location = New System.Drawing.Point(513, 502)
        Me.tbGwCh17.Mask = "00,00"
        Me.tbGwCh17.Name = "tbGwCh17"
        Me.tbGwCh17.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh17.TabIndex = 103
        Me.tbGwCh17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh17
        '
        Me.tbAliCh17.AsciiOnly = True
        Me.tbAliCh17.BeepOnError = True
        Me.tbAliCh17.Location = New System.Drawing.Point(323, 502)
        Me.tbAliCh17.Name = "tbAliCh17"
        Me.tbAliCh17.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh17.TabIndex = 102
        Me.tbAliCh17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(454, 505)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 15)
        Me.Label42.TabIndex = 100
        Me.Label42.Text = "Grenzwert"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(245, 505)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(79, 15)
        Me.Label43.TabIndex = 99
        Me.Label43.Text = "Anzeigename"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(23, 475)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(66, 15)
        Me.Label44.TabIndex = 98
        Me.Label44.Text = "Channel 16"
        '
        'tbGwCh16
        '
        Me.tbGwCh16.AsciiOnly = True
        Me.tbGwCh16.BeepOnError = True
        Me.tbGwCh16.Location = New System.Drawing.Point(513, 472)
        Me.tbGwCh16.Mask = "00,00"
        Me.tbGwCh16.Name = "tbGwCh16"
        Me.tbGwCh16.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh16.TabIndex = 97
        Me.tbGwCh16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh16
        '
        Me.tbAliCh16.AsciiOnly = True
        Me.tbAliCh16.BeepOnError = True
        Me.tbAliCh16.Location = New System.Drawing.Point(323, 472)
        Me.tbAliCh16.Name = "tbAliCh16"
        Me.tbAliCh16.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh16.TabIndex = 96
        Me.tbAliCh16.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(454, 475)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 15)
        Me.Label45.TabIndex = 94
        Me.Label45.Text = "Grenzwert"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(245, 475)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(79, 15)
        Me.Label46.TabIndex = 93
        Me.Label46.Text = "Anzeigename"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(23, 445)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(66, 15)
        Me.Label47.TabIndex = 92
        Me.Label47.Text = "Channel 15"
        '
        'tbGwCh15
        '
        Me.tbGwCh15.AsciiOnly = True
        Me.tbGwCh15.BeepOnError = True
        Me.tbGwCh15.Location = New System.Drawing.Point(513, 442)
        Me.tbGwCh15.Mask = "00,00"
        Me.tbGwCh15.Name = "tbGwCh15"
        Me.tbGwCh15.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh15.TabIndex = 91
        Me.tbGwCh15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh15
        '
        Me.tbAliCh15.AsciiOnly = True
        Me.tbAliCh15.BeepOnError = True
        Me.tbAliCh15.Location = New System.Drawing.Point(323, 442)
        Me.tbAliCh15.Name = "tbAliCh15"
        Me.tbAliCh15.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh15.TabIndex = 90
        Me.tbAliCh15.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(454, 445)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 15)
        Me.Label48.TabIndex = 88
        Me.Label48.Text = "Grenzwert"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(245, 445)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(79, 15)
        Me.Label49.TabIndex = 87
        Me.Label49.Text = "Anzeigename"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(23, 415)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(66, 15)
        Me.Label50.TabIndex = 86
        Me.Label50.Text = "Channel 14"
        '
        'tbGwCh14
        '
        Me.tbGwCh14.AsciiOnly = True
        Me.tbGwCh14.BeepOnError = True
        Me.tbGwCh14.Location = New System.Drawing.Point(513, 412)
        Me.tbGwCh14.Mask = "00,00"
        Me.tbGwCh14.Name = "tbGwCh14"
        Me.tbGwCh14.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh14.TabIndex = 85
        Me.tbGwCh14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh14
        '
        Me.tbAliCh14.AsciiOnly = True
        Me.tbAliCh14.BeepOnError = True
        Me.tbAliCh14.Location = New System.Drawing.Point(323, 412)
        Me.tbAliCh14.Name = "tbAliCh14"
        Me.tbAliCh14.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh14.TabIndex = 84
        Me.tbAliCh14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(454, 415)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(60, 15)
        Me.Label51.TabIndex = 82
        Me.Label51.Text = "Grenzwert"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(245, 415)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(79, 15)
        Me.Label52.TabIndex = 81
        Me.Label52.Text = "Anzeigename"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(23, 385)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(66, 15)
        Me.Label53.TabIndex = 80
        Me.Label53.Text = "Channel 13"
        '
        'tbGwCh13
        '
        Me.tbGwCh13.AsciiOnly = True
        Me.tbGwCh13.BeepOnError = True
        Me.tbGwCh13.Location = New System.Drawing.Point(513, 382)
        Me.tbGwCh13.Mask = "00,00"
        Me.tbGwCh13.Name = "tbGwCh13"
        Me.tbGwCh13.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh13.TabIndex = 79
        Me.tbGwCh13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh13
        '
        Me.tbAliCh13.AsciiOnly = True
        Me.tbAliCh13.BeepOnError = True
        Me.tbAliCh13.Location = New System.Drawing.Point(323, 382)
        Me.tbAliCh13.Name = "tbAliCh13"
        Me.tbAliCh13.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh13.TabIndex = 78
        Me.tbAliCh13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(454, 385)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(60, 15)
        Me.Label54.TabIndex = 76
        Me.Label54.Text = "Grenzwert"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(245, 385)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(79, 15)
        Me.Label55.TabIndex = 75
        Me.Label55.Text = "Anzeigename"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(23, 355)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 15)
        Me.Label20.TabIndex = 74
        Me.Label20.Text = "Channel 12"
        '
        'tbGwCh12
        '
        Me.tbGwCh12.AsciiOnly = True
        Me.tbGwCh12.BeepOnError = True
        Me.tbGwCh12.Location = New System.Drawing.Point(513, 352)
        Me.tbGwCh12.Mask = "00,00"
        Me.tbGwCh12.Name = "tbGwCh12"
        Me.tbGwCh12.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh12.TabIndex = 73
        Me.tbGwCh12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh12
        '
        Me.tbAliCh12.AsciiOnly = True
        Me.tbAliCh12.BeepOnError = True
        Me.tbAliCh12.Location = New System.Drawing.Point(323, 352)
        Me.tbAliCh12.Name = "tbAliCh12"
        Me.tbAliCh12.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh12.TabIndex = 72
        Me.tbAliCh12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(454, 355)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 15)
        Me.Label21.TabIndex = 70
        Me.Label21.Text = "Grenzwert"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(245, 355)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 15)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "Anzeigename"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(23, 325)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 15)
        Me.Label23.TabIndex = 68
        Me.Label23.Text = "Channel 11"
        '
        'tbGwCh11
        '
        Me.tbGwCh11.AsciiOnly = True
        Me.tbGwCh11.BeepOnError = True
        Me.tbGwCh11.Location = New System.Drawing.Point(513, 322)
        Me.tbGwCh11.Mask = "00,00"
        Me.tbGwCh11.Name = "tbGwCh11"
        Me.tbGwCh11.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh11.TabIndex = 67
        Me.tbGwCh11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh11
        '
        Me.tbAliCh11.AsciiOnly = True
        Me.tbAliCh11.BeepOnError = True
        Me.tbAliCh11.Location = New System.Drawing.Point(323, 322)
        Me.tbAliCh11.Name = "tbAliCh11"
        Me.tbAliCh11.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh11.TabIndex = 66
        Me.tbAliCh11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(454, 325)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 15)
        Me.Label24.TabIndex = 64
        Me.Label24.Text = "Grenzwert"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(245, 325)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(79, 15)
        Me.Label25.TabIndex = 63
        Me.Label25.Text = "Anzeigename"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(23, 295)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 15)
        Me.Label26.TabIndex = 62
        Me.Label26.Text = "Channel 10"
        '
        'tbGwCh10
        '
        Me.tbGwCh10.AsciiOnly = True
        Me.tbGwCh10.BeepOnError = True
        Me.tbGwCh10.Location = New System.Drawing.Point(513, 292)
        Me.tbGwCh10.Mask = "00,00"
        Me.tbGwCh10.Name = "tbGwCh10"
        Me.tbGwCh10.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh10.TabIndex = 61
        Me.tbGwCh10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh10
        '
        Me.tbAliCh10.AsciiOnly = True
        Me.tbAliCh10.BeepOnError = True
        Me.tbAliCh10.Location = New System.Drawing.Point(323, 292)
        Me.tbAliCh10.Name = "tbAliCh10"
        Me.tbAliCh10.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh10.TabIndex = 60
        Me.tbAliCh10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(454, 295)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 15)
        Me.Label27.TabIndex = 58
        Me.Label27.Text = "Grenzwert"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(245, 295)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(79, 15)
        Me.Label28.TabIndex = 57
        Me.Label28.Text = "Anzeigename"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(23, 265)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 15)
        Me.Label29.TabIndex = 56
        Me.Label29.Text = "Channel 9"
        '
        'tbGwCh9
        '
        Me.tbGwCh9.AsciiOnly = True
        Me.tbGwCh9.BeepOnError = True
        Me.tbGwCh9.Location = New System.Drawing.Point(513, 262)
        Me.tbGwCh9.Mask = "00,00"
        Me.tbGwCh9.Name = "tbGwCh9"
        Me.tbGwCh9.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh9.TabIndex = 55
        Me.tbGwCh9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh9
        '
        Me.tbAliCh9.AsciiOnly = True
        Me.tbAliCh9.BeepOnError = True
        Me.tbAliCh9.Location = New System.Drawing.Point(323, 262)
        Me.tbAliCh9.Name = "tbAliCh9"
        Me.tbAliCh9.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh9.TabIndex = 54
        Me.tbAliCh9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(454, 265)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(60, 15)
        Me.Label30.TabIndex = 52
        Me.Label30.Text = "Grenzwert"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(245, 265)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(79, 15)
        Me.Label31.TabIndex = 51
        Me.Label31.Text = "Anzeigename"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(23, 235)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(60, 15)
        Me.Label32.TabIndex = 50
        Me.Label32.Text = "Channel 8"
        '
        'tbGwCh8
        '
        Me.tbGwCh8.AsciiOnly = True
        Me.tbGwCh8.BeepOnError = True
        Me.tbGwCh8.Location = New System.Drawing.Point(513, 232)
        Me.tbGwCh8.Mask = "00,00"
        Me.tbGwCh8.Name = "tbGwCh8"
        Me.tbGwCh8.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh8.TabIndex = 49
        Me.tbGwCh8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh8
        '
        Me.tbAliCh8.AsciiOnly = True
        Me.tbAliCh8.BeepOnError = True
        Me.tbAliCh8.Location = New System.Drawing.Point(323, 232)
        Me.tbAliCh8.Name = "tbAliCh8"
        Me.tbAliCh8.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh8.TabIndex = 48
        Me.tbAliCh8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(454, 235)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(60, 15)
        Me.Label33.TabIndex = 46
        Me.Label33.Text = "Grenzwert"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(245, 235)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(79, 15)
        Me.Label34.TabIndex = 45
        Me.Label34.Text = "Anzeigename"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(23, 205)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 15)
        Me.Label35.TabIndex = 44
        Me.Label35.Text = "Channel 7"
        '
        'tbGwCh7
        '
        Me.tbGwCh7.AsciiOnly = True
        Me.tbGwCh7.BeepOnError = True
        Me.tbGwCh7.Location = New System.Drawing.Point(513, 202)
        Me.tbGwCh7.Mask = "00,00"
        Me.tbGwCh7.Name = "tbGwCh7"
        Me.tbGwCh7.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh7.TabIndex = 43
        Me.tbGwCh7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh7
        '
        Me.tbAliCh7.AsciiOnly = True
        Me.tbAliCh7.BeepOnError = True
        Me.tbAliCh7.Location = New System.Drawing.Point(323, 202)
        Me.tbAliCh7.Name = "tbAliCh7"
        Me.tbAliCh7.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh7.TabIndex = 42
        Me.tbAliCh7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(454, 205)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 15)
        Me.Label36.TabIndex = 40
        Me.Label36.Text = "Grenzwert"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(245, 205)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(79, 15)
        Me.Label37.TabIndex = 39
        Me.Label37.Text = "Anzeigename"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(23, 175)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(60, 15)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Channel 6"
        '
        'tbGwCh6
        '
        Me.tbGwCh6.AsciiOnly = True
        Me.tbGwCh6.BeepOnError = True
        Me.tbGwCh6.Location = New System.Drawing.Point(513, 172)
        Me.tbGwCh6.Mask = "00,00"
        Me.tbGwCh6.Name = "tbGwCh6"
        Me.tbGwCh6.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh6.TabIndex = 37
        Me.tbGwCh6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh6
        '
        Me.tbAliCh6.AsciiOnly = True
        Me.tbAliCh6.BeepOnError = True
        Me.tbAliCh6.Location = New System.Drawing.Point(323, 172)
        Me.tbAliCh6.Name = "tbAliCh6"
        Me.tbAliCh6.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh6.TabIndex = 36
        Me.tbAliCh6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(454, 175)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 15)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Grenzwert"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(245, 175)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 15)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Anzeigename"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(23, 145)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 15)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Channel 5"
        '
        'tbGwCh5
        '
        Me.tbGwCh5.AsciiOnly = True
        Me.tbGwCh5.BeepOnError = True
        Me.tbGwCh5.Location = New System.Drawing.Point(513, 142)
        Me.tbGwCh5.Mask = "00,00"
        Me.tbGwCh5.Name = "tbGwCh5"
        Me.tbGwCh5.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh5.TabIndex = 31
        Me.tbGwCh5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh5
        '
        Me.tbAliCh5.AsciiOnly = True
        Me.tbAliCh5.BeepOnError = True
        Me.tbAliCh5.Location = New System.Drawing.Point(323, 142)
        Me.tbAliCh5.Name = "tbAliCh5"
        Me.tbAliCh5.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh5.TabIndex = 30
        Me.tbAliCh5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(454, 145)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 15)
        Me.Label15.TabIndex = 28
        Me.Label15.Text = "Grenzwert"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(245, 145)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 15)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Anzeigename"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(23, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 15)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Channel 4"
        '
        'tbGwCh4
        '
        Me.tbGwCh4.AsciiOnly = True
        Me.tbGwCh4.BeepOnError = True
        Me.tbGwCh4.Location = New System.Drawing.Point(513, 112)
        Me.tbGwCh4.Mask = "00,00"
        Me.tbGwCh4.Name = "tbGwCh4"
        Me.tbGwCh4.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh4.TabIndex = 25
        Me.tbGwCh4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh4
        '
        Me.tbAliCh4.AsciiOnly = True
        Me.tbAliCh4.BeepOnError = True
        Me.tbAliCh4.Location = New System.Drawing.Point(323, 112)
        Me.tbAliCh4.Name = "tbAliCh4"
        Me.tbAliCh4.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh4.TabIndex = 24
        Me.tbAliCh4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(454, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 15)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Grenzwert"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(245, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(79, 15)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Anzeigename"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 15)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Channel 3"
        '
        'tbGwCh3
        '
        Me.tbGwCh3.AsciiOnly = True
        Me.tbGwCh3.BeepOnError = True
        Me.tbGwCh3.Location = New System.Drawing.Point(513, 82)
        Me.tbGwCh3.Mask = "00,00"
        Me.tbGwCh3.Name = "tbGwCh3"
        Me.tbGwCh3.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh3.TabIndex = 19
        Me.tbGwCh3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh3
        '
        Me.tbAliCh3.AsciiOnly = True
        Me.tbAliCh3.BeepOnError = True
        Me.tbAliCh3.Location = New System.Drawing.Point(323, 82)
        Me.tbAliCh3.Name = "tbAliCh3"
        Me.tbAliCh3.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh3.TabIndex = 18
        Me.tbAliCh3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(454, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 15)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Grenzwert"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(245, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 15)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Anzeigename"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Channel 2"
        '
        'tbGwCh2
        '
        Me.tbGwCh2.AsciiOnly = True
        Me.tbGwCh2.BeepOnError = True
        Me.tbGwCh2.Location = New System.Drawing.Point(513, 52)
        Me.tbGwCh2.Mask = "00,00"
        Me.tbGwCh2.Name = "tbGwCh2"
        Me.tbGwCh2.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh2.TabIndex = 13
        Me.tbGwCh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh2
        '
        Me.tbAliCh2.AsciiOnly = True
        Me.tbAliCh2.BeepOnError = True
        Me.tbAliCh2.Location = New System.Drawing.Point(323, 52)
        Me.tbAliCh2.Name = "tbAliCh2"
        Me.tbAliCh2.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh2.TabIndex = 12
        Me.tbAliCh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(454, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Grenzwert"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(245, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 15)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Anzeigename"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Channel 1"
        '
        'tbGwCh1
        '
        Me.tbGwCh1.AsciiOnly = True
        Me.tbGwCh1.BeepOnError = True
        Me.tbGwCh1.Location = New System.Drawing.Point(513, 22)
        Me.tbGwCh1.Mask = "00,00"
        Me.tbGwCh1.Name = "tbGwCh1"
        Me.tbGwCh1.Size = New System.Drawing.Size(111, 23)
        Me.tbGwCh1.TabIndex = 7
        Me.tbGwCh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbAliCh1
        '
        Me.tbAliCh1.AsciiOnly = True
        Me.tbAliCh1.BeepOnError = True
        Me.tbAliCh1.Location = New System.Drawing.Point(323, 22)
        Me.tbAliCh1.Name = "tbAliCh1"
        Me.tbAliCh1.Size = New System.Drawing.Size(111, 23)
        Me.tbAliCh1.TabIndex = 6
        Me.tbAliCh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(454, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Grenzwert"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(132, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Seriennummer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(245, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Anzeigename"
        '
        'Page2
        '
        Me.Page2.Controls.Add(Me.cbPushOver)
        Me.Page2.Controls.Add(Me.tbPort)
        Me.Page2.Controls.Add(Me.lblPort)
        Me.Page2.Controls.Add(Me.tbIp)
        Me.Page2.Controls.Add(Me.lblIp)
        Me.Page2.Controls.Add(Me.cbProxy)
        Me.Page2.Controls.Add(Me.cbAlarme)
        Me.Page2.Controls.Add(Me.cbAutoStart)
        Me.Page2.Controls.Add(Me.cbAutoUpdate)
        Me.Page2.Controls.Add(Me.Label69)
        Me.Page2.Controls.Add(Me.tbKdNr)
        Me.Page2.Location = New System.Drawing.Point(4, 24)
        Me.Page2.Name = "Page2"
        Me.Page2.Padding = New System.Windows.Forms.Padding(3)
        Me.Page2.Size = New System.Drawing.Size(660, 342)
        Me.Page2.TabIndex = 1
        Me.Page2.Text = "Programm"
        Me.Page2.UseVisualStyleBackColor = True
        '
        'tbPort
        '
        Me.tbPort.Location = New System.Drawing.Point(267, 178)
        Me.tbPort.Name = "tbPort"
        Me.tbPort.Size = New System.Drawing.Size(127, 23)
        Me.tbPort.TabIndex = 139
        Me.tbPort.Visible = False
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Location = New System.Drawing.Point(229, 181)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(32, 15)
        Me.lblPort.TabIndex = 138
        Me.lblPort.Text = "Port:"
        Me.lblPort.Visible = False
        '
        'tbIp
        '
        Me.tbIp.Location = New System.Drawing.Point(74, 178)
        Me.tbIp.Name = "tbIp"
        Me.tbIp.Size = New System.Drawing.Size(149, 23)
        Me.tbIp.TabIndex = 137
        Me.tbIp.Visible = False
        '
        'lblIp
        '
        Me.lblIp.AutoSize = True
        Me.lblIp.Location = New System.Drawing.Point(48, 181)
        Me.lblIp.Name = "lblIp"
        Me.lblIp.Size = New System.Drawing.Size(20, 15)
        Me.lblIp.TabIndex = 136
        Me.lblIp.Text = "IP:"
        Me.lblIp.Visible = False
        '
        'cbProxy
        '
        Me.cbProxy.BackColor = System.Drawing.Color.Transparent
        Me.cbProxy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cbProxy.CheckColor = System.Drawing.Color.Red
        Me.cbProxy.Checked = True
        Me.cbProxy.CheckedBorderColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.cbProxy.CheckerSymbol = MetroSuite.MetroChecker.MetroCheckerSymbol.Tick
        Me.cbProxy.DefaultColor = System.Drawing.Color.Gray
        Me.cbProxy.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cbProxy.HoverColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cbProxy.Location = New System.Drawing.Point(9, 153)
        Me.cbProxy.Name = "cbProxy"
        Me.cbProxy.PressedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.cbProxy.Size = New System.Drawing.Size(113, 14)
        Me.cbProxy.TabIndex = 133
        Me.cbProxy.Text = "Proxy verwenden"
        Me.cbProxy.Visible = False
        '
        'cbAlarme
        '
        Me.cbAlarme.BackColor = System.Drawing.Color.Transparent
        Me.cbAlarme.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cbAlarme.CheckColor = System.Drawing.Color.Red
        Me.cbAlarme.Checked = True
        Me.cbAlarme.CheckedBorderColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.cbAlarme.CheckerSymbol = MetroSuite.MetroChecker.MetroCheckerSymbol.Tick
        Me.cbAlarme.DefaultColor = System.Drawing.Color.Gray
        Me.cbAlarme.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cbAlarme.HoverColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cbAlarme.Location = New System.Drawing.Point(9, 111)
        Me.cbAlarme.Name = "cbAlarme"
        Me.cbAlarme.PressedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.cbAlarme.Size = New System.Drawing.Size(90, 14)
        Me.cbAlarme.TabIndex = 132
        Me.cbAlarme.Text = "E-Mail Alarm"
        '
        'cbAutoStart
        '
        Me.cbAutoStart.BackColor = System.Drawing.Color.Transparent
        Me.cbAutoStart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cbAutoStart.CheckColor = System.Drawing.Color.Red
        Me.cbAutoStart.Checked = True
        Me.cbAutoStart.CheckedBorderColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.cbAutoStart.CheckerSymbol = MetroSuite.MetroChecker.MetroCheckerSymbol.Tick
        Me.cbAutoStart.DefaultColor = System.Drawing.Color.Gray
        Me.cbAutoStart.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cbAutoStart.HoverColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cbAutoStart.Location = New System.Drawing.Point(9, 67)
        Me.cbAutoStart.Name = "cbAutoStart"
        Me.cbAutoStart.PressedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.cbAutoStart.Size = New System.Drawing.Size(75, 14)
        Me.cbAutoStart.TabIndex = 131
        Me.cbAutoStart.Text = "Auto Start"
        '
        'cbAutoUpdate
        '
        Me.cbAutoUpdate.BackColor = System.Drawing.Color.Transparent
        Me.cbAutoUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cbAutoUpdate.CheckColor = System.Drawing.Color.Red
        Me.cbAutoUpdate.Checked = True
        Me.cbAutoUpdate.CheckedBorderColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.cbAutoUpdate.CheckerSymbol = MetroSuite.MetroChecker.MetroCheckerSymbol.Tick
        Me.cbAutoUpdate.DefaultColor = System.Drawing.Color.Gray
        Me.cbAutoUpdate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cbAutoUpdate.HoverColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cbAutoUpdate.Location = New System.Drawing.Point(9, 23)
        Me.cbAutoUpdate.Name = "cbAutoUpdate"
        Me.cbAutoUpdate.PressedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.cbAutoUpdate.Size = New System.Drawing.Size(109, 14)
        Me.cbAutoUpdate.TabIndex = 130
        Me.cbAutoUpdate.Text = "Update bei Start"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(181, 22)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(102, 15)
        Me.Label69.TabIndex = 128
        Me.Label69.Text = "Zugangsnummer:"
        '
        'tbKdNr
        '
        Me.tbKdNr.AsciiOnly = True
        Me.tbKdNr.BeepOnError = True
        Me.tbKdNr.Location = New System.Drawing.Point(292, 22)
        Me.tbKdNr.Name = "tbKdNr"
        Me.tbKdNr.Size = New System.Drawing.Size(231, 23)
        Me.tbKdNr.TabIndex = 127
        Me.tbKdNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Page3
        '
        Me.Page3.Controls.Add(Me.btnTesten)
        Me.Page3.Controls.Add(Me.Label68)
        Me.Page3.Controls.Add(Me.tbMailBetreff)
        Me.Page3.Controls.Add(Me.tbMailText)
        Me.Page3.Controls.Add(Me.Label67)
        Me.Page3.Controls.Add(Me.Label66)
        Me.Page3.Controls.Add(Me.tbMailEmpf)
        Me.Page3.Controls.Add(Me.cbSSL)
        Me.Page3.Controls.Add(Me.cbHTML)
        Me.Page3.Controls.Add(Me.Label64)
        Me.Page3.Controls.Add(Me.tbMailPort)
        Me.Page3.Controls.Add(Me.Label63)
        Me.Page3.Controls.Add(Me.tbMailHost)
        Me.Page3.Controls.Add(Me.Label62)
        Me.Page3.Controls.Add(Me.tbMailPass)
        Me.Page3.Controls.Add(Me.Label65)
        Me.Page3.Controls.Add(Me.tbMailUser)
        Me.Page3.Location = New System.Drawing.Point(4, 24)
        Me.Page3.Name = "Page3"
        Me.Page3.Size = New System.Drawing.Size(660, 342)
        Me.Page3.TabIndex = 2
        Me.Page3.Text = "E-Mail"
        Me.Page3.UseVisualStyleBackColor = True
        '
        'btnTesten
        '
        Me.btnTesten.Location = New System.Drawing.Point(339, 239)
        Me.btnTesten.Name = "btnTesten"
        Me.btnTesten.Size = New System.Drawing.Size(87, 27)
        Me.btnTesten.TabIndex = 132
        Me.btnTesten.Text = "Testen"
        Me.btnTesten.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(13, 182)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(45, 15)
        Me.Label68.TabIndex = 131
        Me.Label68.Text = "Betreff:"
        '
        'tbMailBetreff
        '
        Me.tbMailBetreff.AsciiOnly = True
        Me.tbMailBetreff.BeepOnError = True
        Me.tbMailBetreff.Location = New System.Drawing.Point(100, 179)
        Me.tbMailBetreff.Name = "tbMailBetreff"
        Me.tbMailBetreff.Size = New System.Drawing.Size(231, 23)
        Me.tbMailBetreff.TabIndex = 130
        Me.tbMailBetreff.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbMailText
        '
        Me.tbMailText.Location = New System.Drawing.Point(100, 241)
        Me.tbMailText.Multiline = True
        Me.tbMailText.Name = "tbMailText"
        Me.tbMailText.Size = New System.Drawing.Size(231, 95)
        Me.tbMailText.TabIndex = 129
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(13, 245)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(31, 15)
        Me.Label67.TabIndex = 128
        Me.Label67.Text = "Text:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(13, 215)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(68, 15)
        Me.Label66.TabIndex = 126
        Me.Label66.Text = "Empfänger:"
        '
        'tbMailEmpf
        '
        Me.tbMailEmpf.AsciiOnly = True
        Me.tbMailEmpf.BeepOnError = True
        Me.tbMailEmpf.Location = New System.Drawing.Point(100, 211)
        Me.tbMailEmpf.Name = "tbMailEmpf"
        Me.tbMailEmpf.Size = New System.Drawing.Size(231, 23)
        Me.tbMailEmpf.TabIndex = 125
        Me.tbMailEmpf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbSSL
        '
        Me.cbSSL.AutoSize = True
        Me.cbSSL.Checked = True
        Me.cbSSL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSSL.Location = New System.Drawing.Point(100, 145)
        Me.cbSSL.Name = "cbSSL"
        Me.cbSSL.Size = New System.Drawing.Size(44, 19)
        Me.cbSSL.TabIndex = 124
        Me.cbSSL.Text = "SSL"
        Me.cbSSL.UseVisualStyleBackColor = True
        '
        'cbHTML
        '
        Me.cbHTML.AutoSize = True
        Me.cbHTML.Location = New System.Drawing.Point(16, 145)
        Me.cbHTML.Name = "cbHTML"
        Me.cbHTML.Size = New System.Drawing.Size(58, 19)
        Me.cbHTML.TabIndex = 123
        Me.cbHTML.Text = "HTML"
        Me.cbHTML.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(13, 107)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(32, 15)
        Me.Label64.TabIndex = 122
        Me.Label64.Text = "Port:"
        '
        'tbMailPort
        '
        Me.tbMailPort.AsciiOnly = True
        Me.tbMailPort.BeepOnError = True
        Me.tbMailPort.Location = New System.Drawing.Point(100, 104)
        Me.tbMailPort.Name = "tbMailPort"
        Me.tbMailPort.Size = New System.Drawing.Size(104, 23)
        Me.tbMailPort.TabIndex = 121
        Me.tbMailPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(13, 77)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(35, 15)
        Me.Label63.TabIndex = 120
        Me.Label63.Text = "Host:"
        '
        'tbMailHost
        '
        Me.tbMailHost.AsciiOnly = True
        Me.tbMailHost.BeepOnError = True
        Me.tbMailHost.Location = New System.Drawing.Point(100, 74)
        Me.tbMailHost.Name = "tbMailHost"
        Me.tbMailHost.Size = New System.Drawing.Size(231, 23)
        Me.tbMailHost.TabIndex = 119
        Me.tbMailHost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(13, 47)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(57, 15)
        Me.Label62.TabIndex = 118
        Me.Label62.Text = "Passwort:"
        '
        'tbMailPass
        '
        Me.tbMailPass.AsciiOnly = True
        Me.tbMailPass.BeepOnError = True
        Me.tbMailPass.Location = New System.Drawing.Point(100, 44)
        Me.tbMailPass.Name = "tbMailPass"
        Me.tbMailPass.Size = New System.Drawing.Size(231, 23)
        Me.tbMailPass.TabIndex = 117
        Me.tbMailPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbMailPass.UseSystemPasswordChar = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(13, 17)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(56, 15)
        Me.Label65.TabIndex = 116
        Me.Label65.Text = "Benutzer:"
        '
        'tbMailUser
        '
        Me.tbMailUser.AsciiOnly = True
        Me.tbMailUser.BeepOnError = True
        Me.tbMailUser.Location = New System.Drawing.Point(100, 14)
        Me.tbMailUser.Name = "tbMailUser"
        Me.tbMailUser.Size = New System.Drawing.Size(231, 23)
        Me.tbMailUser.TabIndex = 113
        Me.tbMailUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Page4
        '
        Me.Page4.Controls.Add(Me.Label72)
        Me.Page4.Controls.Add(Me.tbPushOverApplication)
        Me.Page4.Controls.Add(Me.Label73)
        Me.Page4.Controls.Add(Me.tbPushOverUser)
        Me.Page4.Controls.Add(Me.BTN_PushOverTest)
        Me.Page4.Location = New System.Drawing.Point(4, 24)
        Me.Page4.Name = "Page4"
        Me.Page4.Size = New System.Drawing.Size(660, 342)
        Me.Page4.TabIndex = 3
        Me.Page4.Text = "Pushover"
        Me.Page4.UseVisualStyleBackColor = True
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(13, 47)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(105, 15)
        Me.Label72.TabIndex = 137
        Me.Label72.Text = "Application Token:"
        '
        'tbPushOverApplication
        '
        Me.tbPushOverApplication.AsciiOnly = True
        Me.tbPushOverApplication.BeepOnError = True
        Me.tbPushOverApplication.Location = New System.Drawing.Point(124, 43)
        Me.tbPushOverApplication.Name = "tbPushOverApplication"
        Me.tbPushOverApplication.Size = New System.Drawing.Size(231, 23)
        Me.tbPushOverApplication.TabIndex = 136
        Me.tbPushOverApplication.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(13, 17)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(67, 15)
        Me.Label73.TabIndex = 135
        Me.Label73.Text = "User Token:"
        '
        'tbPushOverUser
        '
        Me.tbPushOverUser.AsciiOnly = True
        Me.tbPushOverUser.BeepOnError = True
        Me.tbPushOverUser.Location = New System.Drawing.Point(124, 14)
        Me.tbPushOverUser.Name = "tbPushOverUser"
        Me.tbPushOverUser.Size = New System.Drawing.Size(231, 23)
        Me.tbPushOverUser.TabIndex = 134
        Me.tbPushOverUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BTN_PushOverTest
        '
        Me.BTN_PushOverTest.Location = New System.Drawing.Point(124, 99)
        Me.BTN_PushOverTest.Name = "BTN_PushOverTest"
        Me.BTN_PushOverTest.Size = New System.Drawing.Size(87, 27)
        Me.BTN_PushOverTest.TabIndex = 133
        Me.BTN_PushOverTest.Text = "Testen"
        Me.BTN_PushOverTest.UseVisualStyleBackColor = True
        '
        'cbPushOver
        '
        Me.cbPushOver.BackColor = System.Drawing.Color.Transparent
        Me.cbPushOver.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cbPushOver.CheckColor = System.Drawing.Color.Red
        Me.cbPushOver.Checked = True
        Me.cbPushOver.CheckedBorderColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.cbPushOver.CheckerSymbol = MetroSuite.MetroChecker.MetroCheckerSymbol.Tick
        Me.cbPushOver.DefaultColor = System.Drawing.Color.Gray
        Me.cbPushOver.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cbPushOver.HoverColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.cbPushOver.Location = New System.Drawing.Point(133, 111)
        Me.cbPushOver.Name = "cbPushOver"
        Me.cbPushOver.PressedColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.cbPushOver.Size = New System.Drawing.Size(108, 14)
        Me.cbPushOver.TabIndex = 140
        Me.cbPushOver.Text = "PushOver Alarm"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 414)
        Me.Controls.Add(Me.TabSettings)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettings"
        Me.State = MetroSuite.MetroForm.FormState.Silver
        Me.Style = MetroSuite.Design.Style.Office
        Me.Text = "Einstellungen"
        Me.TabSettings.ResumeLayout(False)
        Me.Page1.ResumeLayout(False)
        Me.Page1.PerformLayout()
        Me.Page2.ResumeLayout(False)
        Me.Page2.PerformLayout()
        Me.Page3.ResumeLayout(False)
        Me.Page3.PerformLayout()
        Me.Page4.ResumeLayout(False)
        Me.Page4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
