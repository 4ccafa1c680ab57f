Partial Class frmCharacterGenerator
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents optHuman As System.Windows.Forms.RadioButton
	Friend WithEvents optElf As System.Windows.Forms.RadioButton
	Friend WithEvents optDwarf As System.Windows.Forms.RadioButton
	Friend WithEvents optAracoix As System.Windows.Forms.RadioButton
	Friend WithEvents optOgier As System.Windows.Forms.RadioButton
	Friend WithEvents optMinotaur As System.Windows.Forms.RadioButton
	Friend WithEvents optHalfGiant As System.Windows.Forms.RadioButton
	Friend WithEvents optShade As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents optBarbarian As System.Windows.Forms.RadioButton
	Friend WithEvents optBard As System.Windows.Forms.RadioButton
	Friend WithEvents optChaosCleric As System.Windows.Forms.RadioButton
	Friend WithEvents optArtificer As System.Windows.Forms.RadioButton
	Friend WithEvents optDruid As System.Windows.Forms.RadioButton
	Friend WithEvents optMage As System.Windows.Forms.RadioButton
	Friend WithEvents optMonkAutumn As System.Windows.Forms.RadioButton
	Friend WithEvents optMonkSpring As System.Windows.Forms.RadioButton
	Friend WithEvents optMonkSummer As System.Windows.Forms.RadioButton
	Friend WithEvents optMonkWinter As System.Windows.Forms.RadioButton
	Friend WithEvents optAntiPaladin As System.Windows.Forms.RadioButton
	Friend WithEvents optPaladin As System.Windows.Forms.RadioButton
	Friend WithEvents optOrderCleric As System.Windows.Forms.RadioButton
	Friend WithEvents optThief As System.Windows.Forms.RadioButton
	Friend WithEvents optWarrior As System.Windows.Forms.RadioButton
	Friend WithEvents optRanger As System.Windows.Forms.RadioButton
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtPassword As System.Windows.Forms.TextBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents lblMaxStrength As System.Windows.Forms.Label
	Friend WithEvents lblMaxIntelligence As System.Windows.Forms.Label
	Friend WithEvents lblMaxWisdom As System.Windows.Forms.Label
	Friend WithEvents lblMaxDexterity As System.Windows.Forms.Label
	Friend WithEvents lblMaxConstitution As System.Windows.Forms.Label
	Friend WithEvents lblMaxCharisma As System.Windows.Forms.Label
	Friend WithEvents cmdCreateCharacter As System.Windows.Forms.Button
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents txtLastName As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents optPatron1 As System.Windows.Forms.RadioButton
	Friend WithEvents optPatron2 As System.Windows.Forms.RadioButton
	Friend WithEvents optPatron3 As System.Windows.Forms.RadioButton
	Friend WithEvents optPatron4 As System.Windows.Forms.RadioButton
	Friend WithEvents optPatron5 As System.Windows.Forms.RadioButton
	Friend WithEvents optPatron6 As System.Windows.Forms.RadioButton
	Friend WithEvents optPatron7 As System.Windows.Forms.RadioButton
	Friend WithEvents optPatron8 As System.Windows.Forms.RadioButton
	Friend WithEvents optPatron9 As System.Windows.Forms.RadioButton
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents optMale As System.Windows.Forms.RadioButton
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents lblPointsRemaining As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents txtStrength As System.Windows.Forms.NumericUpDown
	Friend WithEvents txtIntelligence As System.Windows.Forms.NumericUpDown
	Friend WithEvents txtWisdom As System.Windows.Forms.NumericUpDown
	Friend WithEvents txtDexterity As System.Windows.Forms.NumericUpDown
	Friend WithEvents txtConstitution As System.Windows.Forms.NumericUpDown
	Friend WithEvents txtCharisma As System.Windows.Forms.NumericUpDown
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents lblTransMaxCharisma As System.Windows.Forms.Label
	Friend WithEvents lblTransMaxConstitution As System.Windows.Forms.Label
	Friend WithEvents lblTransMaxDexterity As System.Windows.Forms.Label
	Friend WithEvents lblTransMaxWisdom As System.Windows.Forms.Label
	Friend WithEvents lblTransMaxIntelligence As System.Windows.Forms.Label
	Friend WithEvents lblTransMaxStrength As System.Windows.Forms.Label
	Friend WithEvents optFemale As System.Windows.Forms.RadioButton

	'Required method for Designer support - do not modify
	'the contents of this method with the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtName = New System.Windows.Forms.TextBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.optShade = New System.Windows.Forms.RadioButton
		Me.optHalfGiant = New System.Windows.Forms.RadioButton
		Me.optMinotaur = New System.Windows.Forms.RadioButton
		Me.optAracoix = New System.Windows.Forms.RadioButton
		Me.optDwarf = New System.Windows.Forms.RadioButton
		Me.optElf = New System.Windows.Forms.RadioButton
		Me.optHuman = New System.Windows.Forms.RadioButton
		Me.optOgier = New System.Windows.Forms.RadioButton
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.optRanger = New System.Windows.Forms.RadioButton
		Me.optWarrior = New System.Windows.Forms.RadioButton
		Me.optThief = New System.Windows.Forms.RadioButton
		Me.optOrderCleric = New System.Windows.Forms.RadioButton
		Me.optPaladin = New System.Windows.Forms.RadioButton
		Me.optAntiPaladin = New System.Windows.Forms.RadioButton
		Me.optMonkWinter = New System.Windows.Forms.RadioButton
		Me.optMonkSummer = New System.Windows.Forms.RadioButton
		Me.optMonkSpring = New System.Windows.Forms.RadioButton
		Me.optMonkAutumn = New System.Windows.Forms.RadioButton
		Me.optMage = New System.Windows.Forms.RadioButton
		Me.optDruid = New System.Windows.Forms.RadioButton
		Me.optArtificer = New System.Windows.Forms.RadioButton
		Me.optChaosCleric = New System.Windows.Forms.RadioButton
		Me.optBard = New System.Windows.Forms.RadioButton
		Me.optBarbarian = New System.Windows.Forms.RadioButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtPassword = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtConfirmPassword = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.lblMaxStrength = New System.Windows.Forms.Label
		Me.lblMaxIntelligence = New System.Windows.Forms.Label
		Me.lblMaxWisdom = New System.Windows.Forms.Label
		Me.lblMaxDexterity = New System.Windows.Forms.Label
		Me.lblMaxConstitution = New System.Windows.Forms.Label
		Me.lblMaxCharisma = New System.Windows.Forms.Label
		Me.cmdCreateCharacter = New System.Windows.Forms.Button
		Me.Label10 = New System.Windows.Forms.Label
		Me.txtLastName = New System.Windows.Forms.TextBox
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.optPatron9 = New System.Windows.Forms.RadioButton
		Me.optPatron8 = New System.Windows.Forms.RadioButton
		Me.optPatron7 = New System.Windows.Forms.RadioButton
		Me.optPatron6 = New System.Windows.Forms.RadioButton
		Me.optPatron5 = New System.Windows.Forms.RadioButton
		Me.optPatron4 = New System.Windows.Forms.RadioButton
		Me.optPatron3 = New System.Windows.Forms.RadioButton
		Me.optPatron2 = New System.Windows.Forms.RadioButton
		Me.optPatron1 = New System.Windows.Forms.RadioButton
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.optFemale = New System.Windows.Forms.RadioButton
		Me.optMale = New System.Windows.Forms.RadioButton
		Me.Label13 = New System.Windows.Forms.Label
		Me.lblPointsRemaining = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.txtStrength = New System.Windows.Forms.NumericUpDown
		Me.txtIntelligence = New System.Windows.Forms.NumericUpDown
		Me.txtWisdom = New System.Windows.Forms.NumericUpDown
		Me.txtDexterity = New System.Windows.Forms.NumericUpDown
		Me.txtConstitution = New System.Windows.Forms.NumericUpDown
		Me.txtCharisma = New System.Windows.Forms.NumericUpDown
		Me.Label14 = New System.Windows.Forms.Label
		Me.lblTransMaxCharisma = New System.Windows.Forms.Label
		Me.lblTransMaxConstitution = New System.Windows.Forms.Label
		Me.lblTransMaxDexterity = New System.Windows.Forms.Label
		Me.lblTransMaxWisdom = New System.Windows.Forms.Label
		Me.lblTransMaxIntelligence = New System.Windows.Forms.Label
		Me.lblTransMaxStrength = New System.Windows.Forms.Label
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		CType(Me.txtStrength, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtIntelligence, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtWisdom, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDexterity, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtConstitution, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCharisma, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Location = New System.Drawing.Point(0, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(40, 24)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Name:"
		'
		'txtName
		'
		Me.txtName.Location = New System.Drawing.Point(48, 8)
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(88, 20)
		Me.txtName.TabIndex = 1
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.optShade)
		Me.GroupBox1.Controls.Add(Me.optHalfGiant)
		Me.GroupBox1.Controls.Add(Me.optMinotaur)
		Me.GroupBox1.Controls.Add(Me.optAracoix)
		Me.GroupBox1.Controls.Add(Me.optDwarf)
		Me.GroupBox1.Controls.Add(Me.optElf)
		Me.GroupBox1.Controls.Add(Me.optHuman)
		Me.GroupBox1.Controls.Add(Me.optOgier)
		Me.GroupBox1.Location = New System.Drawing.Point(168, 40)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(80, 216)
		Me.GroupBox1.TabIndex = 7
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Race"
		'
		'optShade
		'
		Me.optShade.BackColor = System.Drawing.Color.Transparent
		Me.optShade.Location = New System.Drawing.Point(8, 184)
		Me.optShade.Name = "optShade"
		Me.optShade.Size = New System.Drawing.Size(64, 24)
		Me.optShade.TabIndex = 23
		Me.optShade.Text = "Shade"
		Me.optShade.UseVisualStyleBackColor = False
		'
		'optHalfGiant
		'
		Me.optHalfGiant.BackColor = System.Drawing.Color.Transparent
		Me.optHalfGiant.Location = New System.Drawing.Point(8, 160)
		Me.optHalfGiant.Name = "optHalfGiant"
		Me.optHalfGiant.Size = New System.Drawing.Size(80, 24)
		Me.optHalfGiant.TabIndex = 22
		Me.optHalfGiant.Text = "Half Giant"
		Me.optHalfGiant.UseVisualStyleBackColor = False
		'
		'optMinotaur
		'
		Me.optMinotaur.BackColor = System.Drawing.Color.Transparent
		Me.optMinotaur.Location = New System.Drawing.Point(8, 136)
		Me.optMinotaur.Name = "optMinotaur"
		Me.optMinotaur.Size = New System.Drawing.Size(72, 24)
		Me.optMinotaur.TabIndex = 21
		Me.optMinotaur.Text = "Minotaur"
		Me.optMinotaur.UseVisualStyleBackColor = False
		'
		'optAracoix
		'
		Me.optAracoix.BackColor = System.Drawing.Color.Transparent
		Me.optAracoix.Location = New System.Drawing.Point(8, 88)
		Me.optAracoix.Name = "optAracoix"
		Me.optAracoix.Size = New System.Drawing.Size(64, 24)
		Me.optAracoix.TabIndex = 19
		Me.optAracoix.Text = "Aracoix"
		Me.optAracoix.UseVisualStyleBackColor = False
		'
		'optDwarf
		'
		Me.optDwarf.BackColor = System.Drawing.Color.Transparent
		Me.optDwarf.Location = New System.Drawing.Point(8, 64)
		Me.optDwarf.Name = "optDwarf"
		Me.optDwarf.Size = New System.Drawing.Size(56, 24)
		Me.optDwarf.TabIndex = 18
		Me.optDwarf.Text = "Dwarf"
		Me.optDwarf.UseVisualStyleBackColor = False
		'
		'optElf
		'
		Me.optElf.BackColor = System.Drawing.Color.Transparent
		Me.optElf.Location = New System.Drawing.Point(8, 40)
		Me.optElf.Name = "optElf"
		Me.optElf.Size = New System.Drawing.Size(40, 24)
		Me.optElf.TabIndex = 17
		Me.optElf.Text = "Elf"
		Me.optElf.UseVisualStyleBackColor = False
		'
		'optHuman
		'
		Me.optHuman.BackColor = System.Drawing.Color.Transparent
		Me.optHuman.Checked = True
		Me.optHuman.Location = New System.Drawing.Point(8, 16)
		Me.optHuman.Name = "optHuman"
		Me.optHuman.Size = New System.Drawing.Size(64, 24)
		Me.optHuman.TabIndex = 16
		Me.optHuman.TabStop = True
		Me.optHuman.Text = "Human"
		Me.optHuman.UseVisualStyleBackColor = False
		'
		'optOgier
		'
		Me.optOgier.BackColor = System.Drawing.Color.Transparent
		Me.optOgier.Location = New System.Drawing.Point(8, 112)
		Me.optOgier.Name = "optOgier"
		Me.optOgier.Size = New System.Drawing.Size(56, 24)
		Me.optOgier.TabIndex = 20
		Me.optOgier.Text = "Ogier"
		Me.optOgier.UseVisualStyleBackColor = False
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.optRanger)
		Me.GroupBox2.Controls.Add(Me.optWarrior)
		Me.GroupBox2.Controls.Add(Me.optThief)
		Me.GroupBox2.Controls.Add(Me.optOrderCleric)
		Me.GroupBox2.Controls.Add(Me.optPaladin)
		Me.GroupBox2.Controls.Add(Me.optAntiPaladin)
		Me.GroupBox2.Controls.Add(Me.optMonkWinter)
		Me.GroupBox2.Controls.Add(Me.optMonkSummer)
		Me.GroupBox2.Controls.Add(Me.optMonkSpring)
		Me.GroupBox2.Controls.Add(Me.optMonkAutumn)
		Me.GroupBox2.Controls.Add(Me.optMage)
		Me.GroupBox2.Controls.Add(Me.optDruid)
		Me.GroupBox2.Controls.Add(Me.optArtificer)
		Me.GroupBox2.Controls.Add(Me.optChaosCleric)
		Me.GroupBox2.Controls.Add(Me.optBard)
		Me.GroupBox2.Controls.Add(Me.optBarbarian)
		Me.GroupBox2.Location = New System.Drawing.Point(256, 40)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(200, 216)
		Me.GroupBox2.TabIndex = 8
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Class"
		'
		'optRanger
		'
		Me.optRanger.BackColor = System.Drawing.Color.Transparent
		Me.optRanger.Location = New System.Drawing.Point(104, 136)
		Me.optRanger.Name = "optRanger"
		Me.optRanger.Size = New System.Drawing.Size(64, 16)
		Me.optRanger.TabIndex = 37
		Me.optRanger.Text = "Ranger"
		Me.optRanger.UseVisualStyleBackColor = False
		'
		'optWarrior
		'
		Me.optWarrior.BackColor = System.Drawing.Color.Transparent
		Me.optWarrior.Checked = True
		Me.optWarrior.Location = New System.Drawing.Point(104, 184)
		Me.optWarrior.Name = "optWarrior"
		Me.optWarrior.Size = New System.Drawing.Size(64, 16)
		Me.optWarrior.TabIndex = 39
		Me.optWarrior.TabStop = True
		Me.optWarrior.Text = "Warrior"
		Me.optWarrior.UseVisualStyleBackColor = False
		'
		'optThief
		'
		Me.optThief.BackColor = System.Drawing.Color.Transparent
		Me.optThief.Location = New System.Drawing.Point(104, 160)
		Me.optThief.Name = "optThief"
		Me.optThief.Size = New System.Drawing.Size(48, 16)
		Me.optThief.TabIndex = 38
		Me.optThief.Text = "Thief"
		Me.optThief.UseVisualStyleBackColor = False
		'
		'optOrderCleric
		'
		Me.optOrderCleric.BackColor = System.Drawing.Color.Transparent
		Me.optOrderCleric.Location = New System.Drawing.Point(104, 88)
		Me.optOrderCleric.Name = "optOrderCleric"
		Me.optOrderCleric.Size = New System.Drawing.Size(88, 16)
		Me.optOrderCleric.TabIndex = 35
		Me.optOrderCleric.Text = "Order Cleric"
		Me.optOrderCleric.UseVisualStyleBackColor = False
		'
		'optPaladin
		'
		Me.optPaladin.BackColor = System.Drawing.Color.Transparent
		Me.optPaladin.Location = New System.Drawing.Point(104, 112)
		Me.optPaladin.Name = "optPaladin"
		Me.optPaladin.Size = New System.Drawing.Size(64, 16)
		Me.optPaladin.TabIndex = 36
		Me.optPaladin.Text = "Paladin"
		Me.optPaladin.UseVisualStyleBackColor = False
		'
		'optAntiPaladin
		'
		Me.optAntiPaladin.BackColor = System.Drawing.Color.Transparent
		Me.optAntiPaladin.Location = New System.Drawing.Point(8, 16)
		Me.optAntiPaladin.Name = "optAntiPaladin"
		Me.optAntiPaladin.Size = New System.Drawing.Size(96, 16)
		Me.optAntiPaladin.TabIndex = 24
		Me.optAntiPaladin.Text = "Anti-Paladin"
		Me.optAntiPaladin.UseVisualStyleBackColor = False
		'
		'optMonkWinter
		'
		Me.optMonkWinter.BackColor = System.Drawing.Color.Transparent
		Me.optMonkWinter.Location = New System.Drawing.Point(104, 64)
		Me.optMonkWinter.Name = "optMonkWinter"
		Me.optMonkWinter.Size = New System.Drawing.Size(96, 16)
		Me.optMonkWinter.TabIndex = 34
		Me.optMonkWinter.Text = "Monk (Winter)"
		Me.optMonkWinter.UseVisualStyleBackColor = False
		'
		'optMonkSummer
		'
		Me.optMonkSummer.BackColor = System.Drawing.Color.Transparent
		Me.optMonkSummer.Location = New System.Drawing.Point(104, 40)
		Me.optMonkSummer.Name = "optMonkSummer"
		Me.optMonkSummer.Size = New System.Drawing.Size(104, 16)
		Me.optMonkSummer.TabIndex = 33
		Me.optMonkSummer.Text = "Monk (Summer)"
		Me.optMonkSummer.UseVisualStyleBackColor = False
		'
		'optMonkSpring
		'
		Me.optMonkSpring.BackColor = System.Drawing.Color.Transparent
		Me.optMonkSpring.Location = New System.Drawing.Point(104, 16)
		Me.optMonkSpring.Name = "optMonkSpring"
		Me.optMonkSpring.Size = New System.Drawing.Size(96, 16)
		Me.optMonkSpring.TabIndex = 32
		Me.optMonkSpring.Text = "Monk (Spring)"
		Me.optMonkSpring.UseVisualStyleBackColor = False
		'
		'optMonkAutumn
		'
		Me.optMonkAutumn.BackColor = System.Drawing.Color.Transparent
		Me.optMonkAutumn.Location = New System.Drawing.Point(8, 184)
		Me.optMonkAutumn.Name = "optMonkAutumn"
		Me.optMonkAutumn.Size = New System.Drawing.Size(104, 16)
		Me.optMonkAutumn.TabIndex = 31
		Me.optMonkAutumn.Text = "Monk (Autumn)"
		Me.optMonkAutumn.UseVisualStyleBackColor = False
		'
		'optMage
		'
		Me.optMage.BackColor = System.Drawing.Color.Transparent
		Me.optMage.Location = New System.Drawing.Point(8, 160)
		Me.optMage.Name = "optMage"
		Me.optMage.Size = New System.Drawing.Size(56, 16)
		Me.optMage.TabIndex = 30
		Me.optMage.Text = "Mage"
		Me.optMage.UseVisualStyleBackColor = False
		'
		'optDruid
		'
		Me.optDruid.BackColor = System.Drawing.Color.Transparent
		Me.optDruid.Location = New System.Drawing.Point(8, 136)
		Me.optDruid.Name = "optDruid"
		Me.optDruid.Size = New System.Drawing.Size(56, 16)
		Me.optDruid.TabIndex = 29
		Me.optDruid.Text = "Druid"
		Me.optDruid.UseVisualStyleBackColor = False
		'
		'optArtificer
		'
		Me.optArtificer.BackColor = System.Drawing.Color.Transparent
		Me.optArtificer.Location = New System.Drawing.Point(8, 40)
		Me.optArtificer.Name = "optArtificer"
		Me.optArtificer.Size = New System.Drawing.Size(64, 16)
		Me.optArtificer.TabIndex = 25
		Me.optArtificer.Text = "Artificer"
		Me.optArtificer.UseVisualStyleBackColor = False
		'
		'optChaosCleric
		'
		Me.optChaosCleric.BackColor = System.Drawing.Color.Transparent
		Me.optChaosCleric.Location = New System.Drawing.Point(8, 112)
		Me.optChaosCleric.Name = "optChaosCleric"
		Me.optChaosCleric.Size = New System.Drawing.Size(88, 16)
		Me.optChaosCleric.TabIndex = 28
		Me.optChaosCleric.Text = "Chaos Cleric"
		Me.optChaosCleric.UseVisualStyleBackColor = False
		'
		'optBard
		'
		Me.optBard.BackColor = System.Drawing.Color.Transparent
		Me.optBard.Location = New System.Drawing.Point(8, 88)
		Me.optBard.Name = "optBard"
		Me.optBard.Size = New System.Drawing.Size(48, 16)
		Me.optBard.TabIndex = 27
		Me.optBard.Text = "Bard"
		Me.optBard.UseVisualStyleBackColor = False
		'
		'optBarbarian
		'
		Me.optBarbarian.BackColor = System.Drawing.Color.Transparent
		Me.optBarbarian.Location = New System.Drawing.Point(8, 64)
		Me.optBarbarian.Name = "optBarbarian"
		Me.optBarbarian.Size = New System.Drawing.Size(72, 16)
		Me.optBarbarian.TabIndex = 26
		Me.optBarbarian.Text = "Barbarian"
		Me.optBarbarian.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Location = New System.Drawing.Point(304, 8)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(64, 16)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "Password:"
		'
		'txtPassword
		'
		Me.txtPassword.Location = New System.Drawing.Point(368, 8)
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPassword.Size = New System.Drawing.Size(72, 20)
		Me.txtPassword.TabIndex = 3
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Location = New System.Drawing.Point(448, 8)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(104, 16)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "Confirm Password:"
		'
		'txtConfirmPassword
		'
		Me.txtConfirmPassword.Location = New System.Drawing.Point(552, 8)
		Me.txtConfirmPassword.Name = "txtConfirmPassword"
		Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtConfirmPassword.Size = New System.Drawing.Size(72, 20)
		Me.txtConfirmPassword.TabIndex = 4
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Location = New System.Drawing.Point(464, 48)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(48, 16)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "Strength"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Location = New System.Drawing.Point(464, 72)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(64, 16)
		Me.Label5.TabIndex = 9
		Me.Label5.Text = "Intelligence"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Location = New System.Drawing.Point(464, 96)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(48, 16)
		Me.Label6.TabIndex = 10
		Me.Label6.Text = "Wisdom"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Location = New System.Drawing.Point(464, 120)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(56, 16)
		Me.Label7.TabIndex = 11
		Me.Label7.Text = "Dexterity"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Location = New System.Drawing.Point(464, 144)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(64, 16)
		Me.Label8.TabIndex = 12
		Me.Label8.Text = "Constitution"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Location = New System.Drawing.Point(464, 168)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(56, 16)
		Me.Label9.TabIndex = 13
		Me.Label9.Text = "Charisma"
		'
		'lblMaxStrength
		'
		Me.lblMaxStrength.BackColor = System.Drawing.Color.Transparent
		Me.lblMaxStrength.Location = New System.Drawing.Point(600, 48)
		Me.lblMaxStrength.Name = "lblMaxStrength"
		Me.lblMaxStrength.Size = New System.Drawing.Size(40, 24)
		Me.lblMaxStrength.TabIndex = 20
		Me.lblMaxStrength.Text = "14/18"
		'
		'lblMaxIntelligence
		'
		Me.lblMaxIntelligence.BackColor = System.Drawing.Color.Transparent
		Me.lblMaxIntelligence.Location = New System.Drawing.Point(600, 72)
		Me.lblMaxIntelligence.Name = "lblMaxIntelligence"
		Me.lblMaxIntelligence.Size = New System.Drawing.Size(40, 24)
		Me.lblMaxIntelligence.TabIndex = 21
		Me.lblMaxIntelligence.Text = "15/18"
		'
		'lblMaxWisdom
		'
		Me.lblMaxWisdom.BackColor = System.Drawing.Color.Transparent
		Me.lblMaxWisdom.Location = New System.Drawing.Point(600, 96)
		Me.lblMaxWisdom.Name = "lblMaxWisdom"
		Me.lblMaxWisdom.Size = New System.Drawing.Size(40, 24)
		Me.lblMaxWisdom.TabIndex = 22
		Me.lblMaxWisdom.Text = "14/17"
		'
		'lblMaxDexterity
		'
		Me.lblMaxDexterity.BackColor = System.Drawing.Color.Transparent
		Me.lblMaxDexterity.Location = New System.Drawing.Point(600, 120)
		Me.lblMaxDexterity.Name = "lblMaxDexterity"
		Me.lblMaxDexterity.Size = New System.Drawing.Size(40, 24)
		Me.lblMaxDexterity.TabIndex = 23
		Me.lblMaxDexterity.Text = "14/17"
		'
		'lblMaxConstitution
		'
		Me.lblMaxConstitution.BackColor = System.Drawing.Color.Transparent
		Me.lblMaxConstitution.Location = New System.Drawing.Point(600, 144)
		Me.lblMaxConstitution.Name = "lblMaxConstitution"
		Me.lblMaxConstitution.Size = New System.Drawing.Size(40, 24)
		Me.lblMaxConstitution.TabIndex = 24
		Me.lblMaxConstitution.Text = "14/18"
		'
		'lblMaxCharisma
		'
		Me.lblMaxCharisma.BackColor = System.Drawing.Color.Transparent
		Me.lblMaxCharisma.Location = New System.Drawing.Point(600, 168)
		Me.lblMaxCharisma.Name = "lblMaxCharisma"
		Me.lblMaxCharisma.Size = New System.Drawing.Size(40, 24)
		Me.lblMaxCharisma.TabIndex = 25
		Me.lblMaxCharisma.Text = "15/18"
		'
		'cmdCreateCharacter
		'
		Me.cmdCreateCharacter.Location = New System.Drawing.Point(592, 224)
		Me.cmdCreateCharacter.Name = "cmdCreateCharacter"
		Me.cmdCreateCharacter.Size = New System.Drawing.Size(96, 32)
		Me.cmdCreateCharacter.TabIndex = 46
		Me.cmdCreateCharacter.Text = "Create Character"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Location = New System.Drawing.Point(144, 8)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(64, 24)
		Me.Label10.TabIndex = 29
		Me.Label10.Text = "Last Name:"
		'
		'txtLastName
		'
		Me.txtLastName.Location = New System.Drawing.Point(208, 8)
		Me.txtLastName.Name = "txtLastName"
		Me.txtLastName.Size = New System.Drawing.Size(88, 20)
		Me.txtLastName.TabIndex = 2
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.optPatron9)
		Me.GroupBox3.Controls.Add(Me.optPatron8)
		Me.GroupBox3.Controls.Add(Me.optPatron7)
		Me.GroupBox3.Controls.Add(Me.optPatron6)
		Me.GroupBox3.Controls.Add(Me.optPatron5)
		Me.GroupBox3.Controls.Add(Me.optPatron4)
		Me.GroupBox3.Controls.Add(Me.optPatron3)
		Me.GroupBox3.Controls.Add(Me.optPatron2)
		Me.GroupBox3.Controls.Add(Me.optPatron1)
		Me.GroupBox3.Controls.Add(Me.Label12)
		Me.GroupBox3.Controls.Add(Me.Label11)
		Me.GroupBox3.Location = New System.Drawing.Point(0, 88)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(160, 168)
		Me.GroupBox3.TabIndex = 6
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Alignment And Patron"
		'
		'optPatron9
		'
		Me.optPatron9.Location = New System.Drawing.Point(48, 144)
		Me.optPatron9.Name = "optPatron9"
		Me.optPatron9.Size = New System.Drawing.Size(80, 16)
		Me.optPatron9.TabIndex = 15
		Me.optPatron9.Text = "Renegade"
		'
		'optPatron8
		'
		Me.optPatron8.Location = New System.Drawing.Point(88, 112)
		Me.optPatron8.Name = "optPatron8"
		Me.optPatron8.Size = New System.Drawing.Size(64, 16)
		Me.optPatron8.TabIndex = 14
		Me.optPatron8.Text = "Azakhet"
		'
		'optPatron7
		'
		Me.optPatron7.Location = New System.Drawing.Point(8, 112)
		Me.optPatron7.Name = "optPatron7"
		Me.optPatron7.Size = New System.Drawing.Size(72, 16)
		Me.optPatron7.TabIndex = 13
		Me.optPatron7.Text = "Rinn"
		'
		'optPatron6
		'
		Me.optPatron6.Location = New System.Drawing.Point(88, 88)
		Me.optPatron6.Name = "optPatron6"
		Me.optPatron6.Size = New System.Drawing.Size(64, 16)
		Me.optPatron6.TabIndex = 12
		Me.optPatron6.Text = "Jesuel"
		'
		'optPatron5
		'
		Me.optPatron5.Location = New System.Drawing.Point(8, 88)
		Me.optPatron5.Name = "optPatron5"
		Me.optPatron5.Size = New System.Drawing.Size(72, 16)
		Me.optPatron5.TabIndex = 11
		Me.optPatron5.Text = "Talen"
		'
		'optPatron4
		'
		Me.optPatron4.Location = New System.Drawing.Point(88, 64)
		Me.optPatron4.Name = "optPatron4"
		Me.optPatron4.Size = New System.Drawing.Size(56, 16)
		Me.optPatron4.TabIndex = 10
		Me.optPatron4.Text = "Malus"
		'
		'optPatron3
		'
		Me.optPatron3.Location = New System.Drawing.Point(8, 64)
		Me.optPatron3.Name = "optPatron3"
		Me.optPatron3.Size = New System.Drawing.Size(72, 16)
		Me.optPatron3.TabIndex = 9
		Me.optPatron3.Text = "Behring"
		'
		'optPatron2
		'
		Me.optPatron2.Location = New System.Drawing.Point(88, 40)
		Me.optPatron2.Name = "optPatron2"
		Me.optPatron2.Size = New System.Drawing.Size(64, 16)
		Me.optPatron2.TabIndex = 8
		Me.optPatron2.Text = "Meldron"
		'
		'optPatron1
		'
		Me.optPatron1.Checked = True
		Me.optPatron1.Location = New System.Drawing.Point(8, 40)
		Me.optPatron1.Name = "optPatron1"
		Me.optPatron1.Size = New System.Drawing.Size(72, 16)
		Me.optPatron1.TabIndex = 7
		Me.optPatron1.TabStop = True
		Me.optPatron1.Text = "Vechelle"
		'
		'Label12
		'
		Me.Label12.Location = New System.Drawing.Point(104, 16)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(32, 24)
		Me.Label12.TabIndex = 1
		Me.Label12.Text = "Evil"
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(24, 16)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(48, 24)
		Me.Label11.TabIndex = 0
		Me.Label11.Text = "Good"
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.optFemale)
		Me.GroupBox4.Controls.Add(Me.optMale)
		Me.GroupBox4.Location = New System.Drawing.Point(0, 40)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(160, 40)
		Me.GroupBox4.TabIndex = 5
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Sex"
		'
		'optFemale
		'
		Me.optFemale.Location = New System.Drawing.Point(88, 16)
		Me.optFemale.Name = "optFemale"
		Me.optFemale.Size = New System.Drawing.Size(64, 16)
		Me.optFemale.TabIndex = 6
		Me.optFemale.Text = "Female"
		'
		'optMale
		'
		Me.optMale.Checked = True
		Me.optMale.Location = New System.Drawing.Point(8, 16)
		Me.optMale.Name = "optMale"
		Me.optMale.Size = New System.Drawing.Size(64, 16)
		Me.optMale.TabIndex = 5
		Me.optMale.TabStop = True
		Me.optMale.Text = "Male"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Location = New System.Drawing.Point(464, 192)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(92, 13)
		Me.Label13.TabIndex = 47
		Me.Label13.Text = "Points Remaining:"
		'
		'lblPointsRemaining
		'
		Me.lblPointsRemaining.AutoSize = True
		Me.lblPointsRemaining.Location = New System.Drawing.Point(560, 192)
		Me.lblPointsRemaining.Name = "lblPointsRemaining"
		Me.lblPointsRemaining.Size = New System.Drawing.Size(13, 13)
		Me.lblPointsRemaining.TabIndex = 48
		Me.lblPointsRemaining.Text = "3"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.Location = New System.Drawing.Point(536, 32)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(41, 13)
		Me.Label20.TabIndex = 55
		Me.Label20.Text = "Current"
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.Location = New System.Drawing.Point(592, 32)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(49, 13)
		Me.Label21.TabIndex = 56
		Me.Label21.Text = "Min/Max"
		'
		'txtStrength
		'
		Me.txtStrength.Location = New System.Drawing.Point(536, 48)
		Me.txtStrength.Name = "txtStrength"
		Me.txtStrength.ReadOnly = True
		Me.txtStrength.Size = New System.Drawing.Size(48, 20)
		Me.txtStrength.TabIndex = 57
		Me.txtStrength.Value = New Decimal(New Integer() {16, 0, 0, 0})
		'
		'txtIntelligence
		'
		Me.txtIntelligence.Location = New System.Drawing.Point(536, 72)
		Me.txtIntelligence.Name = "txtIntelligence"
		Me.txtIntelligence.ReadOnly = True
		Me.txtIntelligence.Size = New System.Drawing.Size(48, 20)
		Me.txtIntelligence.TabIndex = 58
		Me.txtIntelligence.Value = New Decimal(New Integer() {17, 0, 0, 0})
		'
		'txtWisdom
		'
		Me.txtWisdom.Location = New System.Drawing.Point(536, 96)
		Me.txtWisdom.Name = "txtWisdom"
		Me.txtWisdom.ReadOnly = True
		Me.txtWisdom.Size = New System.Drawing.Size(48, 20)
		Me.txtWisdom.TabIndex = 59
		Me.txtWisdom.Value = New Decimal(New Integer() {16, 0, 0, 0})
		'
		'txtDexterity
		'
		Me.txtDexterity.Location = New System.Drawing.Point(536, 120)
		Me.txtDexterity.Name = "txtDexterity"
		Me.txtDexterity.ReadOnly = True
		Me.txtDexterity.Size = New System.Drawing.Size(48, 20)
		Me.txtDexterity.TabIndex = 60
		Me.txtDexterity.Value = New Decimal(New Integer() {16, 0, 0, 0})
		'
		'txtConstitution
		'
		Me.txtConstitution.Location = New System.Drawing.Point(536, 144)
		Me.txtConstitution.Name = "txtConstitution"
		Me.txtConstitution.ReadOnly = True
		Me.txtConstitution.Size = New System.Drawing.Size(48, 20)
		Me.txtConstitution.TabIndex = 61
		Me.txtConstitution.Value = New Decimal(New Integer() {16, 0, 0, 0})
		'
		'txtCharisma
		'
		Me.txtCharisma.Location = New System.Drawing.Point(536, 168)
		Me.txtCharisma.Name = "txtCharisma"
		Me.txtCharisma.ReadOnly = True
		Me.txtCharisma.Size = New System.Drawing.Size(48, 20)
		Me.txtCharisma.TabIndex = 62
		Me.txtCharisma.Value = New Decimal(New Integer() {17, 0, 0, 0})
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Location = New System.Drawing.Point(640, 32)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(57, 13)
		Me.Label14.TabIndex = 63
		Me.Label14.Text = "Trans Max"
		'
		'lblTransMaxCharisma
		'
		Me.lblTransMaxCharisma.BackColor = System.Drawing.Color.Transparent
		Me.lblTransMaxCharisma.Location = New System.Drawing.Point(656, 168)
		Me.lblTransMaxCharisma.Name = "lblTransMaxCharisma"
		Me.lblTransMaxCharisma.Size = New System.Drawing.Size(24, 24)
		Me.lblTransMaxCharisma.TabIndex = 69
		Me.lblTransMaxCharisma.Text = "23"
		'
		'lblTransMaxConstitution
		'
		Me.lblTransMaxConstitution.BackColor = System.Drawing.Color.Transparent
		Me.lblTransMaxConstitution.Location = New System.Drawing.Point(656, 144)
		Me.lblTransMaxConstitution.Name = "lblTransMaxConstitution"
		Me.lblTransMaxConstitution.Size = New System.Drawing.Size(24, 24)
		Me.lblTransMaxConstitution.TabIndex = 68
		Me.lblTransMaxConstitution.Text = "20"
		'
		'lblTransMaxDexterity
		'
		Me.lblTransMaxDexterity.BackColor = System.Drawing.Color.Transparent
		Me.lblTransMaxDexterity.Location = New System.Drawing.Point(656, 120)
		Me.lblTransMaxDexterity.Name = "lblTransMaxDexterity"
		Me.lblTransMaxDexterity.Size = New System.Drawing.Size(24, 24)
		Me.lblTransMaxDexterity.TabIndex = 67
		Me.lblTransMaxDexterity.Text = "21"
		'
		'lblTransMaxWisdom
		'
		Me.lblTransMaxWisdom.BackColor = System.Drawing.Color.Transparent
		Me.lblTransMaxWisdom.Location = New System.Drawing.Point(656, 96)
		Me.lblTransMaxWisdom.Name = "lblTransMaxWisdom"
		Me.lblTransMaxWisdom.Size = New System.Drawing.Size(24, 24)
		Me.lblTransMaxWisdom.TabIndex = 66
		Me.lblTransMaxWisdom.Text = "22"
		'
		'lblTransMaxIntelligence
		'
		Me.lblTransMaxIntelligence.BackColor = System.Drawing.Color.Transparent
		Me.lblTransMaxIntelligence.Location = New System.Drawing.Point(656, 72)
		Me.lblTransMaxIntelligence.Name = "lblTransMaxIntelligence"
		Me.lblTransMaxIntelligence.Size = New System.Drawing.Size(24, 24)
		Me.lblTransMaxIntelligence.TabIndex = 65
		Me.lblTransMaxIntelligence.Text = "23"
		'
		'lblTransMaxStrength
		'
		Me.lblTransMaxStrength.BackColor = System.Drawing.Color.Transparent
		Me.lblTransMaxStrength.Location = New System.Drawing.Point(656, 48)
		Me.lblTransMaxStrength.Name = "lblTransMaxStrength"
		Me.lblTransMaxStrength.Size = New System.Drawing.Size(24, 24)
		Me.lblTransMaxStrength.TabIndex = 64
		Me.lblTransMaxStrength.Text = "21"
		'
		'frmCharacterGenerator
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(695, 263)
		Me.Controls.Add(Me.lblTransMaxCharisma)
		Me.Controls.Add(Me.lblTransMaxConstitution)
		Me.Controls.Add(Me.lblTransMaxDexterity)
		Me.Controls.Add(Me.lblTransMaxWisdom)
		Me.Controls.Add(Me.lblTransMaxIntelligence)
		Me.Controls.Add(Me.lblTransMaxStrength)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.txtCharisma)
		Me.Controls.Add(Me.txtConstitution)
		Me.Controls.Add(Me.txtDexterity)
		Me.Controls.Add(Me.txtWisdom)
		Me.Controls.Add(Me.txtIntelligence)
		Me.Controls.Add(Me.txtStrength)
		Me.Controls.Add(Me.Label21)
		Me.Controls.Add(Me.Label20)
		Me.Controls.Add(Me.lblPointsRemaining)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.GroupBox4)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.txtLastName)
		Me.Controls.Add(Me.txtConfirmPassword)
		Me.Controls.Add(Me.txtPassword)
		Me.Controls.Add(Me.txtName)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.cmdCreateCharacter)
		Me.Controls.Add(Me.lblMaxCharisma)
		Me.Controls.Add(Me.lblMaxConstitution)
		Me.Controls.Add(Me.lblMaxDexterity)
		Me.Controls.Add(Me.lblMaxWisdom)
		Me.Controls.Add(Me.lblMaxIntelligence)
		Me.Controls.Add(Me.lblMaxStrength)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Label1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.Name = "frmCharacterGenerator"
		Me.Text = "Character Generator"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		CType(Me.txtStrength, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtIntelligence, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtWisdom, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDexterity, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtConstitution, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCharisma, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
