Partial Class izpisMP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(izpisMP))
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lot = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Teza = New System.Windows.Forms.TextBox()
        Me.Vrsta = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Naziv = New System.Windows.Forms.TextBox()
        Me.Naslov = New System.Windows.Forms.TextBox()
        Me.Posta = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Telefon = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Levo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Zgoraj = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Visina = New System.Windows.Forms.TextBox()
        Me.Sirina = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TelefonP = New System.Windows.Forms.CheckBox()
        Me.TelefonV = New System.Windows.Forms.TextBox()
        Me.TelefonL = New System.Windows.Forms.TextBox()
        Me.PostaP = New System.Windows.Forms.CheckBox()
        Me.PostaV = New System.Windows.Forms.TextBox()
        Me.PostaL = New System.Windows.Forms.TextBox()
        Me.NaslovP = New System.Windows.Forms.CheckBox()
        Me.NaslovV = New System.Windows.Forms.TextBox()
        Me.NaslovL = New System.Windows.Forms.TextBox()
        Me.NazivP = New System.Windows.Forms.CheckBox()
        Me.NazivV = New System.Windows.Forms.TextBox()
        Me.NazivL = New System.Windows.Forms.TextBox()
        Me.VrstaP = New System.Windows.Forms.CheckBox()
        Me.VrstaV = New System.Windows.Forms.TextBox()
        Me.VrstaL = New System.Windows.Forms.TextBox()
        Me.TezaP = New System.Windows.Forms.CheckBox()
        Me.TezaV = New System.Windows.Forms.TextBox()
        Me.TezaL = New System.Windows.Forms.TextBox()
        Me.LotP = New System.Windows.Forms.CheckBox()
        Me.LotV = New System.Windows.Forms.TextBox()
        Me.LotL = New System.Windows.Forms.TextBox()
        Me.DatumP = New System.Windows.Forms.CheckBox()
        Me.DatumV = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.DatumL = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.StNalN = New System.Windows.Forms.TextBox()
        Me.StNalV = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Zapri = New System.Windows.Forms.Button()
        Me.Izpis = New System.Windows.Forms.Button()
        Me.Shrani = New System.Windows.Forms.Button()
        Me.DatumPis = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DatumVel = New System.Windows.Forms.ComboBox()
        Me.LotVel = New System.Windows.Forms.ComboBox()
        Me.LotPis = New System.Windows.Forms.ComboBox()
        Me.VrstaVel = New System.Windows.Forms.ComboBox()
        Me.VrstaPis = New System.Windows.Forms.ComboBox()
        Me.TezaVel = New System.Windows.Forms.ComboBox()
        Me.TezaPis = New System.Windows.Forms.ComboBox()
        Me.NaslovVel = New System.Windows.Forms.ComboBox()
        Me.NaslovPis = New System.Windows.Forms.ComboBox()
        Me.NazivVel = New System.Windows.Forms.ComboBox()
        Me.NazivPis = New System.Windows.Forms.ComboBox()
        Me.TelefonVel = New System.Windows.Forms.ComboBox()
        Me.TelefonPis = New System.Windows.Forms.ComboBox()
        Me.PostaVel = New System.Windows.Forms.ComboBox()
        Me.PostaPis = New System.Windows.Forms.ComboBox()
        Me.Alk = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.AlkVel = New System.Windows.Forms.ComboBox()
        Me.AlkPis = New System.Windows.Forms.ComboBox()
        Me.AlkP = New System.Windows.Forms.CheckBox()
        Me.AlkV = New System.Windows.Forms.TextBox()
        Me.AlkL = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Datum = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Vrsta1 = New System.Windows.Forms.ComboBox()
        Me.Vrsta1Vel = New System.Windows.Forms.ComboBox()
        Me.Vrsta1Pis = New System.Windows.Forms.ComboBox()
        Me.Vrsta1P = New System.Windows.Forms.CheckBox()
        Me.Vrsta1V = New System.Windows.Forms.TextBox()
        Me.Vrsta1L = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(15, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(171, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Podatki o medeni pijači"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Vrsta"
        '
        'Lot
        '
        Me.Lot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Lot.Location = New System.Drawing.Point(98, 59)
        Me.Lot.Name = "Lot"
        Me.Lot.Size = New System.Drawing.Size(172, 22)
        Me.Lot.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Lot"
        '
        'Teza
        '
        Me.Teza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Teza.Location = New System.Drawing.Point(98, 83)
        Me.Teza.Name = "Teza"
        Me.Teza.Size = New System.Drawing.Size(115, 22)
        Me.Teza.TabIndex = 6
        '
        'Vrsta
        '
        Me.Vrsta.DropDownHeight = 220
        Me.Vrsta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Vrsta.FormattingEnabled = True
        Me.Vrsta.IntegralHeight = False
        Me.Vrsta.Items.AddRange(New Object() {"ml", "l"})
        Me.Vrsta.Location = New System.Drawing.Point(215, 83)
        Me.Vrsta.Name = "Vrsta"
        Me.Vrsta.Size = New System.Drawing.Size(55, 24)
        Me.Vrsta.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "masa/kol."
        '
        'Naziv
        '
        Me.Naziv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Naziv.Location = New System.Drawing.Point(387, 37)
        Me.Naziv.Name = "Naziv"
        Me.Naziv.Size = New System.Drawing.Size(271, 22)
        Me.Naziv.TabIndex = 11
        '
        'Naslov
        '
        Me.Naslov.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Naslov.Location = New System.Drawing.Point(387, 61)
        Me.Naslov.Name = "Naslov"
        Me.Naslov.Size = New System.Drawing.Size(271, 22)
        Me.Naslov.TabIndex = 13
        '
        'Posta
        '
        Me.Posta.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Posta.Location = New System.Drawing.Point(387, 85)
        Me.Posta.Name = "Posta"
        Me.Posta.Size = New System.Drawing.Size(271, 22)
        Me.Posta.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(282, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 16)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Podatki o čebelarju"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(281, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Poštna št., kraj"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(281, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Naslov"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(281, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Naziv"
        '
        'Telefon
        '
        Me.Telefon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Telefon.Location = New System.Drawing.Point(387, 108)
        Me.Telefon.Name = "Telefon"
        Me.Telefon.Size = New System.Drawing.Size(271, 22)
        Me.Telefon.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(281, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 16)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Telefon"
        '
        'Levo
        '
        Me.Levo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllSystemSources
        Me.Levo.Location = New System.Drawing.Point(52, 192)
        Me.Levo.MaxLength = 10
        Me.Levo.Name = "Levo"
        Me.Levo.Size = New System.Drawing.Size(43, 20)
        Me.Levo.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(15, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Nastavitev odmika robu"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(105, 199)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Zgoraj"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(15, 199)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Levo"
        '
        'Zgoraj
        '
        Me.Zgoraj.Location = New System.Drawing.Point(151, 192)
        Me.Zgoraj.MaxLength = 10
        Me.Zgoraj.Name = "Zgoraj"
        Me.Zgoraj.Size = New System.Drawing.Size(43, 20)
        Me.Zgoraj.TabIndex = 22
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(227, 176)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 13)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Dimenzije nalepke"
        '
        'Visina
        '
        Me.Visina.Location = New System.Drawing.Point(363, 192)
        Me.Visina.Name = "Visina"
        Me.Visina.Size = New System.Drawing.Size(41, 20)
        Me.Visina.TabIndex = 27
        '
        'Sirina
        '
        Me.Sirina.Location = New System.Drawing.Point(267, 192)
        Me.Sirina.Name = "Sirina"
        Me.Sirina.Size = New System.Drawing.Size(41, 20)
        Me.Sirina.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(322, 199)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Višina"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(228, 199)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Širina"
        '
        'TelefonP
        '
        Me.TelefonP.AutoSize = True
        Me.TelefonP.Location = New System.Drawing.Point(600, 453)
        Me.TelefonP.Name = "TelefonP"
        Me.TelefonP.Size = New System.Drawing.Size(15, 14)
        Me.TelefonP.TabIndex = 84
        Me.TelefonP.UseVisualStyleBackColor = True
        Me.TelefonP.Visible = False
        '
        'TelefonV
        '
        Me.TelefonV.Location = New System.Drawing.Point(553, 450)
        Me.TelefonV.Name = "TelefonV"
        Me.TelefonV.Size = New System.Drawing.Size(36, 20)
        Me.TelefonV.TabIndex = 83
        '
        'TelefonL
        '
        Me.TelefonL.Location = New System.Drawing.Point(506, 450)
        Me.TelefonL.Name = "TelefonL"
        Me.TelefonL.Size = New System.Drawing.Size(36, 20)
        Me.TelefonL.TabIndex = 82
        '
        'PostaP
        '
        Me.PostaP.AutoSize = True
        Me.PostaP.Location = New System.Drawing.Point(600, 427)
        Me.PostaP.Name = "PostaP"
        Me.PostaP.Size = New System.Drawing.Size(15, 14)
        Me.PostaP.TabIndex = 78
        Me.PostaP.UseVisualStyleBackColor = True
        Me.PostaP.Visible = False
        '
        'PostaV
        '
        Me.PostaV.Location = New System.Drawing.Point(553, 424)
        Me.PostaV.Name = "PostaV"
        Me.PostaV.Size = New System.Drawing.Size(36, 20)
        Me.PostaV.TabIndex = 77
        '
        'PostaL
        '
        Me.PostaL.Location = New System.Drawing.Point(506, 424)
        Me.PostaL.Name = "PostaL"
        Me.PostaL.Size = New System.Drawing.Size(36, 20)
        Me.PostaL.TabIndex = 76
        '
        'NaslovP
        '
        Me.NaslovP.AutoSize = True
        Me.NaslovP.Location = New System.Drawing.Point(600, 401)
        Me.NaslovP.Name = "NaslovP"
        Me.NaslovP.Size = New System.Drawing.Size(15, 14)
        Me.NaslovP.TabIndex = 72
        Me.NaslovP.UseVisualStyleBackColor = True
        Me.NaslovP.Visible = False
        '
        'NaslovV
        '
        Me.NaslovV.Location = New System.Drawing.Point(553, 398)
        Me.NaslovV.Name = "NaslovV"
        Me.NaslovV.Size = New System.Drawing.Size(36, 20)
        Me.NaslovV.TabIndex = 71
        '
        'NaslovL
        '
        Me.NaslovL.Location = New System.Drawing.Point(506, 398)
        Me.NaslovL.Name = "NaslovL"
        Me.NaslovL.Size = New System.Drawing.Size(36, 20)
        Me.NaslovL.TabIndex = 70
        '
        'NazivP
        '
        Me.NazivP.AutoSize = True
        Me.NazivP.Location = New System.Drawing.Point(600, 375)
        Me.NazivP.Name = "NazivP"
        Me.NazivP.Size = New System.Drawing.Size(15, 14)
        Me.NazivP.TabIndex = 66
        Me.NazivP.UseVisualStyleBackColor = True
        Me.NazivP.Visible = False
        '
        'NazivV
        '
        Me.NazivV.Location = New System.Drawing.Point(553, 372)
        Me.NazivV.Name = "NazivV"
        Me.NazivV.Size = New System.Drawing.Size(36, 20)
        Me.NazivV.TabIndex = 65
        '
        'NazivL
        '
        Me.NazivL.Location = New System.Drawing.Point(506, 372)
        Me.NazivL.Name = "NazivL"
        Me.NazivL.Size = New System.Drawing.Size(36, 20)
        Me.NazivL.TabIndex = 64
        '
        'VrstaP
        '
        Me.VrstaP.AutoSize = True
        Me.VrstaP.Location = New System.Drawing.Point(600, 469)
        Me.VrstaP.Name = "VrstaP"
        Me.VrstaP.Size = New System.Drawing.Size(15, 14)
        Me.VrstaP.TabIndex = 60
        Me.VrstaP.UseVisualStyleBackColor = True
        Me.VrstaP.Visible = False
        '
        'VrstaV
        '
        Me.VrstaV.Location = New System.Drawing.Point(553, 466)
        Me.VrstaV.Name = "VrstaV"
        Me.VrstaV.Size = New System.Drawing.Size(36, 20)
        Me.VrstaV.TabIndex = 59
        Me.VrstaV.Visible = False
        '
        'VrstaL
        '
        Me.VrstaL.Location = New System.Drawing.Point(506, 466)
        Me.VrstaL.Name = "VrstaL"
        Me.VrstaL.Size = New System.Drawing.Size(36, 20)
        Me.VrstaL.TabIndex = 58
        Me.VrstaL.Visible = False
        '
        'TezaP
        '
        Me.TezaP.AutoSize = True
        Me.TezaP.Location = New System.Drawing.Point(600, 323)
        Me.TezaP.Name = "TezaP"
        Me.TezaP.Size = New System.Drawing.Size(15, 14)
        Me.TezaP.TabIndex = 54
        Me.TezaP.UseVisualStyleBackColor = True
        Me.TezaP.Visible = False
        '
        'TezaV
        '
        Me.TezaV.Location = New System.Drawing.Point(553, 320)
        Me.TezaV.Name = "TezaV"
        Me.TezaV.Size = New System.Drawing.Size(36, 20)
        Me.TezaV.TabIndex = 53
        '
        'TezaL
        '
        Me.TezaL.Location = New System.Drawing.Point(506, 320)
        Me.TezaL.Name = "TezaL"
        Me.TezaL.Size = New System.Drawing.Size(36, 20)
        Me.TezaL.TabIndex = 52
        '
        'LotP
        '
        Me.LotP.AutoSize = True
        Me.LotP.Location = New System.Drawing.Point(600, 297)
        Me.LotP.Name = "LotP"
        Me.LotP.Size = New System.Drawing.Size(15, 14)
        Me.LotP.TabIndex = 48
        Me.LotP.UseVisualStyleBackColor = True
        '
        'LotV
        '
        Me.LotV.Location = New System.Drawing.Point(553, 294)
        Me.LotV.Name = "LotV"
        Me.LotV.Size = New System.Drawing.Size(36, 20)
        Me.LotV.TabIndex = 47
        '
        'LotL
        '
        Me.LotL.Location = New System.Drawing.Point(506, 294)
        Me.LotL.Name = "LotL"
        Me.LotL.Size = New System.Drawing.Size(36, 20)
        Me.LotL.TabIndex = 46
        '
        'DatumP
        '
        Me.DatumP.AutoSize = True
        Me.DatumP.Location = New System.Drawing.Point(600, 271)
        Me.DatumP.Name = "DatumP"
        Me.DatumP.Size = New System.Drawing.Size(15, 14)
        Me.DatumP.TabIndex = 42
        Me.DatumP.UseVisualStyleBackColor = True
        '
        'DatumV
        '
        Me.DatumV.Location = New System.Drawing.Point(553, 268)
        Me.DatumV.Name = "DatumV"
        Me.DatumV.Size = New System.Drawing.Size(36, 20)
        Me.DatumV.TabIndex = 41
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(453, 450)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(43, 13)
        Me.Label28.TabIndex = 81
        Me.Label28.Text = "Telefon"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(453, 427)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(25, 13)
        Me.Label29.TabIndex = 75
        Me.Label29.Text = "Kraj"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(453, 405)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 13)
        Me.Label30.TabIndex = 69
        Me.Label30.Text = "Naslov"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(453, 379)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(34, 13)
        Me.Label31.TabIndex = 63
        Me.Label31.Text = "Naziv"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(453, 469)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(43, 13)
        Me.Label25.TabIndex = 57
        Me.Label25.Text = "Poreklo"
        Me.Label25.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(453, 320)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "masa/kol."
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(453, 297)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 13)
        Me.Label27.TabIndex = 45
        Me.Label27.Text = "Lot"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(585, 252)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 13)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Izpišem"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(545, 252)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Zgoraj"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(501, 251)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 13)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "Levo"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(446, 232)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(179, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Pozicija polj - odmik od robu nalepke"
        '
        'DatumL
        '
        Me.DatumL.Location = New System.Drawing.Point(506, 268)
        Me.DatumL.Name = "DatumL"
        Me.DatumL.Size = New System.Drawing.Size(36, 20)
        Me.DatumL.TabIndex = 40
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(453, 275)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(31, 13)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Vrsta"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(446, 176)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Število  nalepk"
        '
        'StNalN
        '
        Me.StNalN.Location = New System.Drawing.Point(598, 192)
        Me.StNalN.Name = "StNalN"
        Me.StNalN.Size = New System.Drawing.Size(34, 20)
        Me.StNalN.TabIndex = 32
        '
        'StNalV
        '
        Me.StNalV.Location = New System.Drawing.Point(506, 192)
        Me.StNalV.Name = "StNalV"
        Me.StNalV.Size = New System.Drawing.Size(33, 20)
        Me.StNalV.TabIndex = 30
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(545, 199)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Navpično"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(446, 199)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "Vodoravno"
        '
        'Zapri
        '
        Me.Zapri.Location = New System.Drawing.Point(671, 103)
        Me.Zapri.Name = "Zapri"
        Me.Zapri.Size = New System.Drawing.Size(108, 26)
        Me.Zapri.TabIndex = 89
        Me.Zapri.Text = "Zapri"
        Me.Zapri.UseVisualStyleBackColor = True
        '
        'Izpis
        '
        Me.Izpis.Location = New System.Drawing.Point(672, 37)
        Me.Izpis.Name = "Izpis"
        Me.Izpis.Size = New System.Drawing.Size(107, 27)
        Me.Izpis.TabIndex = 87
        Me.Izpis.Text = "Izpis"
        Me.Izpis.UseVisualStyleBackColor = True
        '
        'Shrani
        '
        Me.Shrani.Location = New System.Drawing.Point(672, 70)
        Me.Shrani.Name = "Shrani"
        Me.Shrani.Size = New System.Drawing.Size(107, 27)
        Me.Shrani.TabIndex = 88
        Me.Shrani.Text = "Shrani"
        Me.Shrani.UseVisualStyleBackColor = True
        '
        'DatumPis
        '
        Me.DatumPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DatumPis.FormattingEnabled = True
        Me.DatumPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.DatumPis.Location = New System.Drawing.Point(635, 267)
        Me.DatumPis.Name = "DatumPis"
        Me.DatumPis.Size = New System.Drawing.Size(99, 21)
        Me.DatumPis.TabIndex = 43
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(661, 251)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(39, 13)
        Me.Label32.TabIndex = 37
        Me.Label32.Text = "Pisava"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(730, 251)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 13)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "Velikost"
        '
        'DatumVel
        '
        Me.DatumVel.AllowDrop = True
        Me.DatumVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DatumVel.FormattingEnabled = True
        Me.DatumVel.Items.AddRange(New Object() {"9", "10", "12", "14", "16", "18"})
        Me.DatumVel.Location = New System.Drawing.Point(740, 267)
        Me.DatumVel.Name = "DatumVel"
        Me.DatumVel.Size = New System.Drawing.Size(39, 21)
        Me.DatumVel.TabIndex = 44
        '
        'LotVel
        '
        Me.LotVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LotVel.FormattingEnabled = True
        Me.LotVel.Items.AddRange(New Object() {"9", "10", "12"})
        Me.LotVel.Location = New System.Drawing.Point(740, 294)
        Me.LotVel.Name = "LotVel"
        Me.LotVel.Size = New System.Drawing.Size(39, 21)
        Me.LotVel.TabIndex = 50
        '
        'LotPis
        '
        Me.LotPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LotPis.FormattingEnabled = True
        Me.LotPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.LotPis.Location = New System.Drawing.Point(635, 294)
        Me.LotPis.Name = "LotPis"
        Me.LotPis.Size = New System.Drawing.Size(99, 21)
        Me.LotPis.TabIndex = 49
        '
        'VrstaVel
        '
        Me.VrstaVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VrstaVel.FormattingEnabled = True
        Me.VrstaVel.Items.AddRange(New Object() {"9", "10", "12", "14", "16", "18"})
        Me.VrstaVel.Location = New System.Drawing.Point(740, 467)
        Me.VrstaVel.Name = "VrstaVel"
        Me.VrstaVel.Size = New System.Drawing.Size(39, 21)
        Me.VrstaVel.TabIndex = 62
        Me.VrstaVel.Visible = False
        '
        'VrstaPis
        '
        Me.VrstaPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VrstaPis.FormattingEnabled = True
        Me.VrstaPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.VrstaPis.Location = New System.Drawing.Point(635, 467)
        Me.VrstaPis.Name = "VrstaPis"
        Me.VrstaPis.Size = New System.Drawing.Size(99, 21)
        Me.VrstaPis.TabIndex = 61
        Me.VrstaPis.Visible = False
        '
        'TezaVel
        '
        Me.TezaVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TezaVel.FormattingEnabled = True
        Me.TezaVel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TezaVel.Items.AddRange(New Object() {"18"})
        Me.TezaVel.Location = New System.Drawing.Point(740, 321)
        Me.TezaVel.Name = "TezaVel"
        Me.TezaVel.Size = New System.Drawing.Size(39, 21)
        Me.TezaVel.TabIndex = 56
        Me.TezaVel.Visible = False
        '
        'TezaPis
        '
        Me.TezaPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TezaPis.FormattingEnabled = True
        Me.TezaPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.TezaPis.Location = New System.Drawing.Point(635, 321)
        Me.TezaPis.Name = "TezaPis"
        Me.TezaPis.Size = New System.Drawing.Size(99, 21)
        Me.TezaPis.TabIndex = 55
        '
        'NaslovVel
        '
        Me.NaslovVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NaslovVel.FormattingEnabled = True
        Me.NaslovVel.Items.AddRange(New Object() {"9", "10"})
        Me.NaslovVel.Location = New System.Drawing.Point(740, 398)
        Me.NaslovVel.Name = "NaslovVel"
        Me.NaslovVel.Size = New System.Drawing.Size(39, 21)
        Me.NaslovVel.TabIndex = 74
        '
        'NaslovPis
        '
        Me.NaslovPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NaslovPis.FormattingEnabled = True
        Me.NaslovPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.NaslovPis.Location = New System.Drawing.Point(635, 398)
        Me.NaslovPis.Name = "NaslovPis"
        Me.NaslovPis.Size = New System.Drawing.Size(99, 21)
        Me.NaslovPis.TabIndex = 73
        '
        'NazivVel
        '
        Me.NazivVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NazivVel.FormattingEnabled = True
        Me.NazivVel.Items.AddRange(New Object() {"9", "10"})
        Me.NazivVel.Location = New System.Drawing.Point(740, 372)
        Me.NazivVel.Name = "NazivVel"
        Me.NazivVel.Size = New System.Drawing.Size(39, 21)
        Me.NazivVel.TabIndex = 68
        '
        'NazivPis
        '
        Me.NazivPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NazivPis.FormattingEnabled = True
        Me.NazivPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.NazivPis.Location = New System.Drawing.Point(635, 372)
        Me.NazivPis.Name = "NazivPis"
        Me.NazivPis.Size = New System.Drawing.Size(99, 21)
        Me.NazivPis.TabIndex = 67
        '
        'TelefonVel
        '
        Me.TelefonVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TelefonVel.FormattingEnabled = True
        Me.TelefonVel.Items.AddRange(New Object() {"9", "10"})
        Me.TelefonVel.Location = New System.Drawing.Point(740, 450)
        Me.TelefonVel.Name = "TelefonVel"
        Me.TelefonVel.Size = New System.Drawing.Size(39, 21)
        Me.TelefonVel.TabIndex = 86
        '
        'TelefonPis
        '
        Me.TelefonPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TelefonPis.FormattingEnabled = True
        Me.TelefonPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.TelefonPis.Location = New System.Drawing.Point(635, 450)
        Me.TelefonPis.Name = "TelefonPis"
        Me.TelefonPis.Size = New System.Drawing.Size(99, 21)
        Me.TelefonPis.TabIndex = 85
        '
        'PostaVel
        '
        Me.PostaVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PostaVel.FormattingEnabled = True
        Me.PostaVel.Items.AddRange(New Object() {"9", "10"})
        Me.PostaVel.Location = New System.Drawing.Point(740, 424)
        Me.PostaVel.Name = "PostaVel"
        Me.PostaVel.Size = New System.Drawing.Size(39, 21)
        Me.PostaVel.TabIndex = 80
        '
        'PostaPis
        '
        Me.PostaPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PostaPis.FormattingEnabled = True
        Me.PostaPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.PostaPis.Location = New System.Drawing.Point(635, 424)
        Me.PostaPis.Name = "PostaPis"
        Me.PostaPis.Size = New System.Drawing.Size(99, 21)
        Me.PostaPis.TabIndex = 79
        '
        'Alk
        '
        Me.Alk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Alk.Location = New System.Drawing.Point(98, 108)
        Me.Alk.Name = "Alk"
        Me.Alk.Size = New System.Drawing.Size(115, 22)
        Me.Alk.TabIndex = 8
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label34.Location = New System.Drawing.Point(15, 111)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(85, 16)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "% alkohola"
        '
        'AlkVel
        '
        Me.AlkVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.AlkVel.FormattingEnabled = True
        Me.AlkVel.Items.AddRange(New Object() {"9", "10"})
        Me.AlkVel.Location = New System.Drawing.Point(740, 346)
        Me.AlkVel.Name = "AlkVel"
        Me.AlkVel.Size = New System.Drawing.Size(39, 21)
        Me.AlkVel.TabIndex = 62
        '
        'AlkPis
        '
        Me.AlkPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.AlkPis.FormattingEnabled = True
        Me.AlkPis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.AlkPis.Location = New System.Drawing.Point(635, 346)
        Me.AlkPis.Name = "AlkPis"
        Me.AlkPis.Size = New System.Drawing.Size(99, 21)
        Me.AlkPis.TabIndex = 61
        '
        'AlkP
        '
        Me.AlkP.AutoSize = True
        Me.AlkP.Location = New System.Drawing.Point(600, 349)
        Me.AlkP.Name = "AlkP"
        Me.AlkP.Size = New System.Drawing.Size(15, 14)
        Me.AlkP.TabIndex = 60
        Me.AlkP.UseVisualStyleBackColor = True
        '
        'AlkV
        '
        Me.AlkV.Location = New System.Drawing.Point(553, 346)
        Me.AlkV.Name = "AlkV"
        Me.AlkV.Size = New System.Drawing.Size(36, 20)
        Me.AlkV.TabIndex = 59
        '
        'AlkL
        '
        Me.AlkL.Location = New System.Drawing.Point(506, 346)
        Me.AlkL.Name = "AlkL"
        Me.AlkL.Size = New System.Drawing.Size(36, 20)
        Me.AlkL.TabIndex = 58
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(453, 346)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(35, 13)
        Me.Label35.TabIndex = 57
        Me.Label35.Text = "% alk."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(220, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 16)
        Me.Label10.TabIndex = 91
        Me.Label10.Text = "vol. %"
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(18, 232)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(417, 250)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 90
        Me.PictureBox1.TabStop = False
        '
        'Datum
        '
        Me.Datum.DropDownHeight = 220
        Me.Datum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Datum.FormattingEnabled = True
        Me.Datum.IntegralHeight = False
        Me.Datum.Items.AddRange(New Object() {"suhi", "polsladki", "sladki", "suha", "polsladka", "sladka", "suho", "polsladko", "sladko"})
        Me.Datum.Location = New System.Drawing.Point(98, 33)
        Me.Datum.Name = "Datum"
        Me.Datum.Size = New System.Drawing.Size(172, 24)
        Me.Datum.TabIndex = 2
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label36.Location = New System.Drawing.Point(25, 139)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(44, 16)
        Me.Label36.TabIndex = 101
        Me.Label36.Text = "Vrsta"
        Me.Label36.Visible = False
        '
        'Vrsta1
        '
        Me.Vrsta1.DropDownHeight = 220
        Me.Vrsta1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Vrsta1.FormattingEnabled = True
        Me.Vrsta1.IntegralHeight = False
        Me.Vrsta1.Items.AddRange(New Object() {"cvetlični", "gozdni", "akacijev", "kostanjev", "hojev", "smrekov", "lipov", "ajdov"})
        Me.Vrsta1.Location = New System.Drawing.Point(95, 136)
        Me.Vrsta1.Name = "Vrsta1"
        Me.Vrsta1.Size = New System.Drawing.Size(166, 24)
        Me.Vrsta1.TabIndex = 100
        Me.Vrsta1.Visible = False
        '
        'Vrsta1Vel
        '
        Me.Vrsta1Vel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Vrsta1Vel.FormattingEnabled = True
        Me.Vrsta1Vel.Items.AddRange(New Object() {"9", "10", "12", "14", "16", "18"})
        Me.Vrsta1Vel.Location = New System.Drawing.Point(740, 477)
        Me.Vrsta1Vel.Name = "Vrsta1Vel"
        Me.Vrsta1Vel.Size = New System.Drawing.Size(39, 21)
        Me.Vrsta1Vel.TabIndex = 106
        Me.Vrsta1Vel.Visible = False
        '
        'Vrsta1Pis
        '
        Me.Vrsta1Pis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Vrsta1Pis.FormattingEnabled = True
        Me.Vrsta1Pis.Items.AddRange(New Object() {"Times New Roman", "Arial", "Tahoma"})
        Me.Vrsta1Pis.Location = New System.Drawing.Point(635, 477)
        Me.Vrsta1Pis.Name = "Vrsta1Pis"
        Me.Vrsta1Pis.Size = New System.Drawing.Size(99, 21)
        Me.Vrsta1Pis.TabIndex = 105
        Me.Vrsta1Pis.Visible = False
        '
        'Vrsta1P
        '
        Me.Vrsta1P.AutoSize = True
        Me.Vrsta1P.Location = New System.Drawing.Point(600, 481)
        Me.Vrsta1P.Name = "Vrsta1P"
        Me.Vrsta1P.Size = New System.Drawing.Size(15, 14)
        Me.Vrsta1P.TabIndex = 104
        Me.Vrsta1P.UseVisualStyleBackColor = True
        Me.Vrsta1P.Visible = False
        '
        'Vrsta1V
        '
        Me.Vrsta1V.Location = New System.Drawing.Point(553, 478)
        Me.Vrsta1V.Name = "Vrsta1V"
        Me.Vrsta1V.Size = New System.Drawing.Size(36, 20)
        Me.Vrsta1V.TabIndex = 103
        Me.Vrsta1V.Visible = False
        '
        'Vrsta1L
        '
        Me.Vrsta1L.Location = New System.Drawing.Point(506, 478)
        Me.Vrsta1L.Name = "Vrsta1L"
        Me.Vrsta1L.Size = New System.Drawing.Size(36, 20)
        Me.Vrsta1L.TabIndex = 102
        Me.Vrsta1L.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(453, 485)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 13)
        Me.Label37.TabIndex = 107
        Me.Label37.Text = "Vrsta"
        Me.Label37.Visible = False
        '
        'izpisMP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 503)
        Me.ControlBox = False
        Me.Controls.Add(Me.Vrsta1Vel)
        Me.Controls.Add(Me.Vrsta1Pis)
        Me.Controls.Add(Me.Vrsta1P)
        Me.Controls.Add(Me.Vrsta1V)
        Me.Controls.Add(Me.Vrsta1L)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Vrsta1)
        Me.Controls.Add(Me.Datum)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.AlkVel)
        Me.Controls.Add(Me.AlkPis)
        Me.Controls.Add(Me.AlkP)
        Me.Controls.Add(Me.AlkV)
        Me.Controls.Add(Me.AlkL)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Alk)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TelefonVel)
        Me.Controls.Add(Me.TelefonPis)
        Me.Controls.Add(Me.PostaVel)
        Me.Controls.Add(Me.PostaPis)
        Me.Controls.Add(Me.NaslovVel)
        Me.Controls.Add(Me.NaslovPis)
        Me.Controls.Add(Me.NazivVel)
        Me.Controls.Add(Me.NazivPis)
        Me.Controls.Add(Me.VrstaVel)
        Me.Controls.Add(Me.VrstaPis)
        Me.Controls.Add(Me.TezaVel)
        Me.Controls.Add(Me.TezaPis)
        Me.Controls.Add(Me.LotVel)
        Me.Controls.Add(Me.LotPis)
        Me.Controls.Add(Me.DatumVel)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.DatumPis)
        Me.Controls.Add(Me.TelefonP)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TelefonV)
        Me.Controls.Add(Me.StNalN)
        Me.Controls.Add(Me.TelefonL)
        Me.Controls.Add(Me.Zgoraj)
        Me.Controls.Add(Me.PostaP)
        Me.Controls.Add(Me.StNalV)
        Me.Controls.Add(Me.PostaV)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.PostaL)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.NaslovP)
        Me.Controls.Add(Me.Levo)
        Me.Controls.Add(Me.NaslovV)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.NaslovL)
        Me.Controls.Add(Me.Shrani)
        Me.Controls.Add(Me.NazivP)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.NazivV)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.NazivL)
        Me.Controls.Add(Me.Visina)
        Me.Controls.Add(Me.VrstaP)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.VrstaV)
        Me.Controls.Add(Me.Sirina)
        Me.Controls.Add(Me.VrstaL)
        Me.Controls.Add(Me.Izpis)
        Me.Controls.Add(Me.TezaP)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TezaV)
        Me.Controls.Add(Me.Zapri)
        Me.Controls.Add(Me.TezaL)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.LotP)
        Me.Controls.Add(Me.LotV)
        Me.Controls.Add(Me.LotL)
        Me.Controls.Add(Me.Telefon)
        Me.Controls.Add(Me.DatumP)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DatumV)
        Me.Controls.Add(Me.Posta)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Naslov)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Naziv)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Vrsta)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Teza)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Lot)
        Me.Controls.Add(Me.DatumL)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "izpisMP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Izpis nalepke"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
