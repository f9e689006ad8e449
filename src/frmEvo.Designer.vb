<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvo
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEvo))
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
    Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuNotes = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuReadMe = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
    Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
    Me.lblName = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.lstPk = New System.Windows.Forms.ListBox()
    Me.pnlEdit = New System.Windows.Forms.Panel()
    Me.gpbChangeEvo = New System.Windows.Forms.GroupBox()
    Me.pnlLevel = New System.Windows.Forms.Panel()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.nudLvl = New System.Windows.Forms.NumericUpDown()
    Me.btnSave = New System.Windows.Forms.Button()
    Me.gpbStats = New System.Windows.Forms.GroupBox()
    Me.cboStats = New System.Windows.Forms.ComboBox()
    Me.lstEvo = New System.Windows.Forms.ListBox()
    Me.gpbStone = New System.Windows.Forms.GroupBox()
    Me.cboStone = New System.Windows.Forms.ComboBox()
    Me.gpbTrade = New System.Windows.Forms.GroupBox()
    Me.cboItem = New System.Windows.Forms.ComboBox()
    Me.rbWith = New System.Windows.Forms.RadioButton()
    Me.rbNoItem = New System.Windows.Forms.RadioButton()
    Me.gpbHappy = New System.Windows.Forms.GroupBox()
    Me.cboHappy = New System.Windows.Forms.ComboBox()
    Me.lblEvoCount = New System.Windows.Forms.Label()
    Me.cboPk = New System.Windows.Forms.ComboBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.cboEvoType = New System.Windows.Forms.ComboBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.sfd1 = New System.Windows.Forms.SaveFileDialog()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.PictureBox3 = New System.Windows.Forms.PictureBox()
    Me.PictureBox4 = New System.Windows.Forms.PictureBox()
    Me.PictureBox5 = New System.Windows.Forms.PictureBox()
    Me.PictureBox6 = New System.Windows.Forms.PictureBox()
    Me.PictureBox7 = New System.Windows.Forms.PictureBox()
    Me.PictureBox8 = New System.Windows.Forms.PictureBox()
    Me.MenuStrip1.SuspendLayout()
    Me.pnlEdit.SuspendLayout()
    Me.gpbChangeEvo.SuspendLayout()
    Me.pnlLevel.SuspendLayout()
    CType(Me.nudLvl, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gpbStats.SuspendLayout()
    Me.gpbStone.SuspendLayout()
    Me.gpbTrade.SuspendLayout()
    Me.gpbHappy.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
    Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
    Me.MenuStrip1.Size = New System.Drawing.Size(481, 24)
    Me.MenuStrip1.TabIndex = 0
    Me.MenuStrip1.Text = "MenuStrip1"
    '
    'FileToolStripMenuItem
    '
    Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSaveAs, Me.ToolStripMenuItem1, Me.mnuExit})
    Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
    Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
    Me.FileToolStripMenuItem.Text = "&File"
    '
    'mnuOpen
    '
    Me.mnuOpen.Name = "mnuOpen"
    Me.mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
    Me.mnuOpen.Size = New System.Drawing.Size(176, 22)
    Me.mnuOpen.Text = "&Open ROM"
    '
    'mnuSaveAs
    '
    Me.mnuSaveAs.Enabled = False
    Me.mnuSaveAs.Name = "mnuSaveAs"
    Me.mnuSaveAs.ShortcutKeys = System.Windows.Forms.Keys.F12
    Me.mnuSaveAs.Size = New System.Drawing.Size(176, 22)
    Me.mnuSaveAs.Text = "Sa&ve as..."
    '
    'ToolStripMenuItem1
    '
    Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
    Me.ToolStripMenuItem1.Size = New System.Drawing.Size(173, 6)
    '
    'mnuExit
    '
    Me.mnuExit.Name = "mnuExit"
    Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
    Me.mnuExit.Size = New System.Drawing.Size(176, 22)
    Me.mnuExit.Text = "E&xit"
    '
    'HelpToolStripMenuItem
    '
    Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNotes, Me.mnuReadMe, Me.ToolStripMenuItem2, Me.mnuAbout})
    Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
    Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
    Me.HelpToolStripMenuItem.Text = "&Help"
    '
    'mnuNotes
    '
    Me.mnuNotes.Name = "mnuNotes"
    Me.mnuNotes.ShortcutKeys = System.Windows.Forms.Keys.F2
    Me.mnuNotes.Size = New System.Drawing.Size(178, 22)
    Me.mnuNotes.Text = "&Developer notes"
    '
    'mnuReadMe
    '
    Me.mnuReadMe.Name = "mnuReadMe"
    Me.mnuReadMe.ShortcutKeys = System.Windows.Forms.Keys.F3
    Me.mnuReadMe.Size = New System.Drawing.Size(178, 22)
    Me.mnuReadMe.Text = "&Read me"
    '
    'ToolStripMenuItem2
    '
    Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
    Me.ToolStripMenuItem2.Size = New System.Drawing.Size(175, 6)
    '
    'mnuAbout
    '
    Me.mnuAbout.Name = "mnuAbout"
    Me.mnuAbout.ShortcutKeys = System.Windows.Forms.Keys.F4
    Me.mnuAbout.Size = New System.Drawing.Size(178, 22)
    Me.mnuAbout.Text = "&About"
    '
    'ofd1
    '
    Me.ofd1.Filter = "GBC files|*.gbc"
    '
    'lblName
    '
    Me.lblName.AutoSize = True
    Me.lblName.Location = New System.Drawing.Point(11, 24)
    Me.lblName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblName.Name = "lblName"
    Me.lblName.Size = New System.Drawing.Size(99, 16)
    Me.lblName.TabIndex = 0
    Me.lblName.Text = "Game Name: None"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(12, 3)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(55, 16)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "&Pokémon:"
    '
    'lstPk
    '
    Me.lstPk.FormattingEnabled = True
    Me.lstPk.ItemHeight = 16
    Me.lstPk.Items.AddRange(New Object() {"Bulbasaur", "Ivysaur", "Venusaur", "Charmander", "Charmeleon", "Charizard", "Squirtle", "Wartortle", "Blastoise", "Caterpie", "Metapod", "Butterfree", "Weedle", "Kakuna", "Beedrill", "Pidgey", "Pidgeotto", "Pidgeot", "Rattata", "Raticate", "Spearow", "Fearow", "Ekans", "Arbok", "Pikachu", "Raichu", "Sandshrew", "Sandslash", "Nidoran F", "Nidorina", "Nidoqueen", "Nidoran M", "Nidorino", "Nidoking", "Clefairy", "Clefable", "Vulpix", "Ninetales", "Jigglypuff", "Wigglytuff", "Zubat", "Golbat", "Oddish", "Gloom", "Vileplume", "Paras", "Parasect", "Venonat", "Venomoth", "Diglett", "Dugtrio", "Meowth", "Persian", "Psyduck", "Golduck", "Mankey", "Primeape", "Growlithe", "Arcanine", "Poliwag", "Poliwhirl", "Poliwrath", "Abra", "Kadabra", "Alakazam", "Machop", "Machoke", "Machamp", "Bellsprout", "Weepinbell", "Victreebel", "Tentacool", "Tentacruel", "Geodude", "Graveler", "Golem", "Ponyta", "Rapidash", "Slowpoke", "Slowbro", "Magnemite", "Magneton", "Farfetch'd", "Doduo", "Dodrio", "Seel", "Dewgong", "Grimer", "Muk", "Shellder", "Cloyster", "Gastly", "Haunter", "Gengar", "Onix", "Drowzee", "Hypno", "Krabby", "Kingler", "Voltorb", "Electrode", "Exeggcute", "Exeggutor", "Cubone", "Marowak", "Hitmonlee", "Hitmonchan", "Lickitung", "Koffing", "Weezing", "Rhyhorn", "Rhydon", "Chansey", "Tangela", "Kangaskhan", "Horsea", "Seadra", "Goldeen", "Seaking", "Staryu", "Starmie", "Mr. Mime", "Scyther", "Jynx", "Electabuzz", "Magmar", "Pinsir", "Tauros", "Magikarp", "Gyarados", "Lapras", "Ditto", "Eevee", "Vaporeon", "Jolteon", "Flareon", "Porygon", "Omanyte", "Omastar", "Kabuto", "Kabutops", "Aerodactyl", "Snorlax", "Articuno", "Zapdos", "Moltres", "Dratini", "Dragonair", "Dragonite", "Mewtwo", "Mew", "Chikorita", "Bayleef", "Meganium", "Cyndaquil", "Quilava", "Typhlosion", "Totodile", "Croconaw", "Feraligatr", "Sentret", "Furret", "Hoothoot", "Noctowl", "Ledyba", "Ledian", "Spinarak", "Ariados", "Crobat", "Chinchou", "Lanturn", "Pichu", "Cleffa", "Igglybuff", "Togepi", "Togetic", "Natu", "Xatu", "Mareep", "Flaaffy", "Ampharos", "Bellossom", "Marill", "Azumarill", "Sudowoodo", "Politoed", "Hoppip", "Skiploom", "Jumpluff", "Aipom", "Sunkern", "Sunflora", "Yanma", "Wooper", "Quagsire", "Espeon", "Umbreon", "Murkrow", "Slowking", "Misdreavus", "Unown", "Wobbuffet", "Girafarig", "Pineco", "Forretress", "Dunsparce", "Gligar", "Steelix", "Snubbull", "Granbull", "Qwilfish", "Scizor", "Shuckle", "Heracross", "Sneasel", "Teddiursa", "Ursaring", "Slugma", "Magcargo", "Swinub", "Piloswine", "Corsola", "Remoraid", "Octillery", "Delibird", "Mantine", "Skarmory", "Houndour", "Houndoom", "Kingdra", "Phanpy", "Donphan", "Porygon2", "Stantler", "Smeargle", "Tyrogue", "Hitmontop", "Smoochum", "Elekid", "Magby", "Miltank", "Blissey", "Raikou", "Entei", "Suicune", "Larvitar", "Pupitar", "Tyranitar", "Lugia", "Ho-oh", "Celebi"})
    Me.lstPk.Location = New System.Drawing.Point(3, 22)
    Me.lstPk.Name = "lstPk"
    Me.lstPk.Size = New System.Drawing.Size(146, 292)
    Me.lstPk.TabIndex = 3
    '
    'pnlEdit
    '
    Me.pnlEdit.Controls.Add(Me.gpbChangeEvo)
    Me.pnlEdit.Controls.Add(Me.lstPk)
    Me.pnlEdit.Controls.Add(Me.Label1)
    Me.pnlEdit.Enabled = False
    Me.pnlEdit.Location = New System.Drawing.Point(0, 46)
    Me.pnlEdit.Name = "pnlEdit"
    Me.pnlEdit.Size = New System.Drawing.Size(481, 326)
    Me.pnlEdit.TabIndex = 1
    '
    'gpbChangeEvo
    '
    Me.gpbChangeEvo.Controls.Add(Me.pnlLevel)
    Me.gpbChangeEvo.Controls.Add(Me.btnSave)
    Me.gpbChangeEvo.Controls.Add(Me.gpbStats)
    Me.gpbChangeEvo.Controls.Add(Me.lstEvo)
    Me.gpbChangeEvo.Controls.Add(Me.gpbStone)
    Me.gpbChangeEvo.Controls.Add(Me.gpbTrade)
    Me.gpbChangeEvo.Controls.Add(Me.gpbHappy)
    Me.gpbChangeEvo.Controls.Add(Me.lblEvoCount)
    Me.gpbChangeEvo.Controls.Add(Me.cboPk)
    Me.gpbChangeEvo.Controls.Add(Me.Label3)
    Me.gpbChangeEvo.Controls.Add(Me.cboEvoType)
    Me.gpbChangeEvo.Controls.Add(Me.Label2)
    Me.gpbChangeEvo.Location = New System.Drawing.Point(155, 3)
    Me.gpbChangeEvo.Name = "gpbChangeEvo"
    Me.gpbChangeEvo.Size = New System.Drawing.Size(323, 311)
    Me.gpbChangeEvo.TabIndex = 4
    Me.gpbChangeEvo.TabStop = False
    Me.gpbChangeEvo.Text = "Change Evolution"
    '
    'pnlLevel
    '
    Me.pnlLevel.Controls.Add(Me.Label4)
    Me.pnlLevel.Controls.Add(Me.nudLvl)
    Me.pnlLevel.Location = New System.Drawing.Point(6, 126)
    Me.pnlLevel.Name = "pnlLevel"
    Me.pnlLevel.Size = New System.Drawing.Size(137, 31)
    Me.pnlLevel.TabIndex = 11
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(-3, 11)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(37, 16)
    Me.Label4.TabIndex = 12
    Me.Label4.Text = "&Level:"
    '
    'nudLvl
    '
    Me.nudLvl.Location = New System.Drawing.Point(40, 9)
    Me.nudLvl.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
    Me.nudLvl.Name = "nudLvl"
    Me.nudLvl.Size = New System.Drawing.Size(37, 22)
    Me.nudLvl.TabIndex = 13
    Me.nudLvl.Value = New Decimal(New Integer() {2, 0, 0, 0})
    '
    'btnSave
    '
    Me.btnSave.AutoSize = True
    Me.btnSave.Enabled = False
    Me.btnSave.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnSave.Location = New System.Drawing.Point(86, 279)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(126, 26)
    Me.btnSave.TabIndex = 24
    Me.btnSave.Text = "Sa&ve changes to game"
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'gpbStats
    '
    Me.gpbStats.Controls.Add(Me.cboStats)
    Me.gpbStats.Enabled = False
    Me.gpbStats.Location = New System.Drawing.Point(152, 221)
    Me.gpbStats.Name = "gpbStats"
    Me.gpbStats.Size = New System.Drawing.Size(162, 52)
    Me.gpbStats.TabIndex = 22
    Me.gpbStats.TabStop = False
    Me.gpbStats.Text = "&Stats"
    '
    'cboStats
    '
    Me.cboStats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboStats.FormattingEnabled = True
    Me.cboStats.Items.AddRange(New Object() {"ATK < DEF", "ATK > DEF", "ATK = DEF"})
    Me.cboStats.Location = New System.Drawing.Point(6, 21)
    Me.cboStats.Name = "cboStats"
    Me.cboStats.Size = New System.Drawing.Size(150, 24)
    Me.cboStats.TabIndex = 23
    '
    'lstEvo
    '
    Me.lstEvo.FormattingEnabled = True
    Me.lstEvo.ItemHeight = 16
    Me.lstEvo.Location = New System.Drawing.Point(6, 38)
    Me.lstEvo.Name = "lstEvo"
    Me.lstEvo.Size = New System.Drawing.Size(137, 84)
    Me.lstEvo.TabIndex = 6
    '
    'gpbStone
    '
    Me.gpbStone.Controls.Add(Me.cboStone)
    Me.gpbStone.Enabled = False
    Me.gpbStone.Location = New System.Drawing.Point(6, 221)
    Me.gpbStone.Name = "gpbStone"
    Me.gpbStone.Size = New System.Drawing.Size(137, 52)
    Me.gpbStone.TabIndex = 20
    Me.gpbStone.TabStop = False
    Me.gpbStone.Text = "S&tone"
    '
    'cboStone
    '
    Me.cboStone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboStone.FormattingEnabled = True
    Me.cboStone.Items.AddRange(New Object() {"Calcium", "Carbos", "Fire Stone", "HP Up", "Iron", "Leaf Stone", "Moon Stone", "PP Up", "Protein", "Rare Candy", "Sun Stone", "Thunder Stone", "Water Stone"})
    Me.cboStone.Location = New System.Drawing.Point(6, 21)
    Me.cboStone.Name = "cboStone"
    Me.cboStone.Size = New System.Drawing.Size(125, 24)
    Me.cboStone.Sorted = True
    Me.cboStone.TabIndex = 21
    '
    'gpbTrade
    '
    Me.gpbTrade.Controls.Add(Me.cboItem)
    Me.gpbTrade.Controls.Add(Me.rbWith)
    Me.gpbTrade.Controls.Add(Me.rbNoItem)
    Me.gpbTrade.Enabled = False
    Me.gpbTrade.Location = New System.Drawing.Point(152, 135)
    Me.gpbTrade.Name = "gpbTrade"
    Me.gpbTrade.Size = New System.Drawing.Size(162, 80)
    Me.gpbTrade.TabIndex = 16
    Me.gpbTrade.TabStop = False
    Me.gpbTrade.Text = "T&rade"
    '
    'cboItem
    '
    Me.cboItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
    Me.cboItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cboItem.Enabled = False
    Me.cboItem.FormattingEnabled = True
    Me.cboItem.Items.AddRange(New Object() {"Master Ball", "Ultra Ball", "Bright Powder", "Great Ball", "poke Ball", "N/A", "Bicycle", "Moon Stone", "Antidote", "Burn heal", "Ice heal", "Awakening", "Paralyze heal", "Full Restore", "Max Potion", "Hyper Potion", "Super Potion", "Potion", "Escape Rope", "Repel", "Max Ether", "Fire Stone", "Thunder Stone", "Water Stone", "N/A", "HP Up", "Protein", "Iron", "Carbos", "Lucky Punch", "Calcium", "Rare Candy", "X Accuracy", "Leaf Stone", "Metal Powder", "Nugget", "pokeDoll", "Full Heal", "Revive", "Max Revive", "Guard Spec.", "Super Repel", "Max Repel", "Dire Hit", "N/A", "Fresh Water", "Soda Pop", "Lemonade", "X - Attack", "N/A", "X - Defend", "X - Speed", "X - Special", "Coin Case", "Item Finder", "N/A", "Exp. Share", "Old Rod", "Good Rod", "Silver Leaf", "Super Rod", "PP UP", "Ether", "Max Ether", "Elixer", "Red Scale", "Secret Potion", "S.S.Aqua Ticket", "Mystery Egg", "N/A", "Silver Wing", "MooMoo Milk", "Quick Claw", "Poison Cure Berry", "Gold Leaf", "Soft Sand", "Sharp Beak", "Paralyze Cure Berry", "Burnt Berry", "Ice Berry", "Poison Barb", "King's Rock", "Bitter Berry", "Mint Berry", "Red Apricorn", "Tiny Mushroom", "Big Mushroom", "Silver Powder", "Blue Apricorn", "N/A", "Amulet Coin", "Yellow Apricorn", "Green Apricorn", "Cleanse Tag", "Mystic Water", "Twisted Spoon", "White Apricorn", "Black Belt", "Black Apricorn", "N/A", "Pink Apricorn", "Black Glasses", "Slowpoke Tail", "Pink Bow", "Stick", "Smoke Ball", "Never - Melt Ice", "Magnet", "Miracle Berry", "Pearl", "Big Pearl", "EverStone", "Spell Tag", "Rage Candy Bar", "N/A", "N/A", "Miracle seed", "Thick Club", "Focus Band", "N/A", "Energy Powder", "Energy Root", "Heal Powder", "Revival Herb", "Hard Stone", "Lucky Egg", "Card Key", "Machine Part", "N/A", "Lost Item", "Star Dust", "Star Piece", "Basement key", "Pass", "N/A", "N/A", "N/A", "Charcoal", "Berry Juice", "Scope Lens", "N/A", "N/A", "Metal Coat", "Dragon Fang", "N/A", "LeftOvers", "N/A", "N/A", "N/A", "Mystery Berry", "Dragon scale", "Berserk Gene", "N/A", "N/A", "N/A", "Sacred Ash", "Heavy Ball", "Flower Mail", "Level Ball", "Lure Ball", "Fast Ball", "N/A", "Light Ball", "Friend Ball", "Moon Ball", "Love Ball", "Normal Box", "Gorgeous Box", "Sun Stone", "Polkadot Bow", "N/A", "Up - Grade", "Berry", "Gold Berry", "Squirt Bottle", "N/A", "Park Ball", "Rainbow Wing", "N/A", "Brick Piece", "Surf Mail", "Lite Blue Mail", "Portrait Mail", "Lovely Mail", "Eon Mail", "Morph Mail", "Blue Sky Mail", "Music Mail", "Mirage Mail", "N/A", "TM 1", "TM 2", "TM 3", "TM 4", "TM 4b", "TM 5", "TM 6", "TM 7", "TM 8", "TM 9", "TM 10", "TM 11", "TM 12", "TM 13", "TM 14", "TM 15", "TM 16", "TM 17", "TM 18", "TM 19", "TM 20", "TM 21", "TM 22", "TM 23", "TM 24", "TM 25", "TM 26", "TM 27", "TM 28", "TM 28b", "TM 29", "TM 30", "TM 31", "TM 32", "TM 33", "TM 34", "TM 35", "TM 36", "TM 37", "TM 38", "TM 39", "TM 40", "TM 41", "TM 42", "TM 43", "TM 44", "TM 45", "TM 46", "TM 47", "TM 48", "TM 49", "TM 50", "HM 1", "HM 2", "HM 3", "HM 4", "HM 5", "HM 6", "HM 7"})
    Me.cboItem.Location = New System.Drawing.Point(57, 50)
    Me.cboItem.Name = "cboItem"
    Me.cboItem.Size = New System.Drawing.Size(99, 24)
    Me.cboItem.TabIndex = 19
    '
    'rbWith
    '
    Me.rbWith.AutoSize = True
    Me.rbWith.Location = New System.Drawing.Point(6, 51)
    Me.rbWith.Name = "rbWith"
    Me.rbWith.Size = New System.Drawing.Size(47, 17)
    Me.rbWith.TabIndex = 18
    Me.rbWith.Text = "&With"
    Me.rbWith.UseVisualStyleBackColor = True
    '
    'rbNoItem
    '
    Me.rbNoItem.AutoSize = True
    Me.rbNoItem.Checked = True
    Me.rbNoItem.Location = New System.Drawing.Point(6, 21)
    Me.rbNoItem.Name = "rbNoItem"
    Me.rbNoItem.Size = New System.Drawing.Size(61, 17)
    Me.rbNoItem.TabIndex = 17
    Me.rbNoItem.TabStop = True
    Me.rbNoItem.Text = "&No item"
    Me.rbNoItem.UseVisualStyleBackColor = True
    '
    'gpbHappy
    '
    Me.gpbHappy.Controls.Add(Me.cboHappy)
    Me.gpbHappy.Enabled = False
    Me.gpbHappy.Location = New System.Drawing.Point(6, 163)
    Me.gpbHappy.Name = "gpbHappy"
    Me.gpbHappy.Size = New System.Drawing.Size(137, 52)
    Me.gpbHappy.TabIndex = 14
    Me.gpbHappy.TabStop = False
    Me.gpbHappy.Text = "Happ&iness"
    '
    'cboHappy
    '
    Me.cboHappy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboHappy.FormattingEnabled = True
    Me.cboHappy.Items.AddRange(New Object() {"Any", "Morning/Day", "Night"})
    Me.cboHappy.Location = New System.Drawing.Point(6, 21)
    Me.cboHappy.Name = "cboHappy"
    Me.cboHappy.Size = New System.Drawing.Size(125, 24)
    Me.cboHappy.TabIndex = 15
    '
    'lblEvoCount
    '
    Me.lblEvoCount.AutoSize = True
    Me.lblEvoCount.Location = New System.Drawing.Point(6, 18)
    Me.lblEvoCount.Name = "lblEvoCount"
    Me.lblEvoCount.Size = New System.Drawing.Size(91, 16)
    Me.lblEvoCount.TabIndex = 5
    Me.lblEvoCount.Text = "&Evolution count: 0"
    '
    'cboPk
    '
    Me.cboPk.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
    Me.cboPk.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cboPk.FormattingEnabled = True
    Me.cboPk.Items.AddRange(New Object() {"Bulbasaur", "Ivysaur", "Venusaur", "Charmander", "Charmeleon", "Charizard", "Squirtle", "Wartortle", "Blastoise", "Caterpie", "Metapod", "Butterfree", "Weedle", "Kakuna", "Beedrill", "Pidgey", "Pidgeotto", "Pidgeot", "Rattata", "Raticate", "Spearow", "Fearow", "Ekans", "Arbok", "Pikachu", "Raichu", "Sandshrew", "Sandslash", "Nidoran F", "Nidorina", "Nidoqueen", "Nidoran M", "Nidorino", "Nidoking", "Clefairy", "Clefable", "Vulpix", "Ninetales", "Jigglypuff", "Wigglytuff", "Zubat", "Golbat", "Oddish", "Gloom", "Vileplume", "Paras", "Parasect", "Venonat", "Venomoth", "Diglett", "Dugtrio", "Meowth", "Persian", "Psyduck", "Golduck", "Mankey", "Primeape", "Growlithe", "Arcanine", "Poliwag", "Poliwhirl", "Poliwrath", "Abra", "Kadabra", "Alakazam", "Machop", "Machoke", "Machamp", "Bellsprout", "Weepinbell", "Victreebel", "Tentacool", "Tentacruel", "Geodude", "Graveler", "Golem", "Ponyta", "Rapidash", "Slowpoke", "Slowbro", "Magnemite", "Magneton", "Farfetch'd", "Doduo", "Dodrio", "Seel", "Dewgong", "Grimer", "Muk", "Shellder", "Cloyster", "Gastly", "Haunter", "Gengar", "Onix", "Drowzee", "Hypno", "Krabby", "Kingler", "Voltorb", "Electrode", "Exeggcute", "Exeggutor", "Cubone", "Marowak", "Hitmonlee", "Hitmonchan", "Lickitung", "Koffing", "Weezing", "Rhyhorn", "Rhydon", "Chansey", "Tangela", "Kangaskhan", "Horsea", "Seadra", "Goldeen", "Seaking", "Staryu", "Starmie", "Mr. Mime", "Scyther", "Jynx", "Electabuzz", "Magmar", "Pinsir", "Tauros", "Magikarp", "Gyarados", "Lapras", "Ditto", "Eevee", "Vaporeon", "Jolteon", "Flareon", "Porygon", "Omanyte", "Omastar", "Kabuto", "Kabutops", "Aerodactyl", "Snorlax", "Articuno", "Zapdos", "Moltres", "Dratini", "Dragonair", "Dragonite", "Mewtwo", "Mew", "Chikorita", "Bayleef", "Meganium", "Cyndaquil", "Quilava", "Typhlosion", "Totodile", "Croconaw", "Feraligatr", "Sentret", "Furret", "Hoothoot", "Noctowl", "Ledyba", "Ledian", "Spinarak", "Ariados", "Crobat", "Chinchou", "Lanturn", "Pichu", "Cleffa", "Igglybuff", "Togepi", "Togetic", "Natu", "Xatu", "Mareep", "Flaaffy", "Ampharos", "Bellossom", "Marill", "Azumarill", "Sudowoodo", "Politoed", "Hoppip", "Skiploom", "Jumpluff", "Aipom", "Sunkern", "Sunflora", "Yanma", "Wooper", "Quagsire", "Espeon", "Umbreon", "Murkrow", "Slowking", "Misdreavus", "Unown", "Wobbuffet", "Girafarig", "Pineco", "Forretress", "Dunsparce", "Gligar", "Steelix", "Snubbull", "Granbull", "Qwilfish", "Scizor", "Shuckle", "Heracross", "Sneasel", "Teddiursa", "Ursaring", "Slugma", "Magcargo", "Swinub", "Piloswine", "Corsola", "Remoraid", "Octillery", "Delibird", "Mantine", "Skarmory", "Houndour", "Houndoom", "Kingdra", "Phanpy", "Donphan", "Porygon2", "Stantler", "Smeargle", "Tyrogue", "Hitmontop", "Smoochum", "Elekid", "Magby", "Miltank", "Blissey", "Raikou", "Entei", "Suicune", "Larvitar", "Pupitar", "Tyranitar", "Lugia", "Ho-oh", "Celebi"})
    Me.cboPk.Location = New System.Drawing.Point(152, 98)
    Me.cboPk.Name = "cboPk"
    Me.cboPk.Size = New System.Drawing.Size(162, 24)
    Me.cboPk.TabIndex = 10
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(149, 79)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(63, 16)
    Me.Label3.TabIndex = 9
    Me.Label3.Text = "Ev&olve into:"
    '
    'cboEvoType
    '
    Me.cboEvoType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboEvoType.FormattingEnabled = True
    Me.cboEvoType.Items.AddRange(New Object() {"Level-Up", "Stone", "Trade", "Happiness", "Stats"})
    Me.cboEvoType.Location = New System.Drawing.Point(152, 38)
    Me.cboEvoType.Name = "cboEvoType"
    Me.cboEvoType.Size = New System.Drawing.Size(162, 24)
    Me.cboEvoType.TabIndex = 8
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(149, 18)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(92, 16)
    Me.Label2.TabIndex = 7
    Me.Label2.Text = "T&ype of evolution:"
    '
    'sfd1
    '
    Me.sfd1.Filter = "GBC files|*.gbc"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(174, 381)
    Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(138, 16)
    Me.Label5.TabIndex = 25
    Me.Label5.Text = "Copyright © 2012 alvenex"
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(1, 376)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(30, 30)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox1.TabIndex = 26
    Me.PictureBox1.TabStop = False
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(37, 367)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
    Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox2.TabIndex = 26
    Me.PictureBox2.TabStop = False
    '
    'PictureBox3
    '
    Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
    Me.PictureBox3.Location = New System.Drawing.Point(73, 376)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(30, 30)
    Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox3.TabIndex = 26
    Me.PictureBox3.TabStop = False
    '
    'PictureBox4
    '
    Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
    Me.PictureBox4.Location = New System.Drawing.Point(109, 367)
    Me.PictureBox4.Name = "PictureBox4"
    Me.PictureBox4.Size = New System.Drawing.Size(30, 30)
    Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox4.TabIndex = 26
    Me.PictureBox4.TabStop = False
    '
    'PictureBox5
    '
    Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
    Me.PictureBox5.Location = New System.Drawing.Point(331, 376)
    Me.PictureBox5.Name = "PictureBox5"
    Me.PictureBox5.Size = New System.Drawing.Size(30, 30)
    Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox5.TabIndex = 26
    Me.PictureBox5.TabStop = False
    '
    'PictureBox6
    '
    Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
    Me.PictureBox6.Location = New System.Drawing.Point(367, 367)
    Me.PictureBox6.Name = "PictureBox6"
    Me.PictureBox6.Size = New System.Drawing.Size(30, 30)
    Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox6.TabIndex = 26
    Me.PictureBox6.TabStop = False
    '
    'PictureBox7
    '
    Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
    Me.PictureBox7.Location = New System.Drawing.Point(403, 376)
    Me.PictureBox7.Name = "PictureBox7"
    Me.PictureBox7.Size = New System.Drawing.Size(30, 30)
    Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox7.TabIndex = 26
    Me.PictureBox7.TabStop = False
    '
    'PictureBox8
    '
    Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
    Me.PictureBox8.Location = New System.Drawing.Point(439, 367)
    Me.PictureBox8.Name = "PictureBox8"
    Me.PictureBox8.Size = New System.Drawing.Size(30, 30)
    Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox8.TabIndex = 26
    Me.PictureBox8.TabStop = False
    '
    'frmEvo
    '
    Me.AcceptButton = Me.btnSave
    Me.AllowDrop = True
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.LightSteelBlue
    Me.ClientSize = New System.Drawing.Size(481, 406)
    Me.Controls.Add(Me.PictureBox8)
    Me.Controls.Add(Me.PictureBox4)
    Me.Controls.Add(Me.PictureBox7)
    Me.Controls.Add(Me.PictureBox3)
    Me.Controls.Add(Me.PictureBox6)
    Me.Controls.Add(Me.PictureBox2)
    Me.Controls.Add(Me.PictureBox5)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.lblName)
    Me.Controls.Add(Me.pnlEdit)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MainMenuStrip = Me.MenuStrip1
    Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.MaximizeBox = False
    Me.Name = "frmEvo"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "GSC Evolution Editor"
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.pnlEdit.ResumeLayout(False)
    Me.pnlEdit.PerformLayout()
    Me.gpbChangeEvo.ResumeLayout(False)
    Me.gpbChangeEvo.PerformLayout()
    Me.pnlLevel.ResumeLayout(False)
    Me.pnlLevel.PerformLayout()
    CType(Me.nudLvl, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gpbStats.ResumeLayout(False)
    Me.gpbStone.ResumeLayout(False)
    Me.gpbTrade.ResumeLayout(False)
    Me.gpbTrade.PerformLayout()
    Me.gpbHappy.ResumeLayout(False)
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
  Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
  Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents lblName As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents lstPk As System.Windows.Forms.ListBox
  Friend WithEvents pnlEdit As System.Windows.Forms.Panel
  Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuNotes As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents lblEvoCount As System.Windows.Forms.Label
  Friend WithEvents lstEvo As System.Windows.Forms.ListBox
  Friend WithEvents gpbChangeEvo As System.Windows.Forms.GroupBox
  Friend WithEvents cboEvoType As System.Windows.Forms.ComboBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents cboPk As System.Windows.Forms.ComboBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents nudLvl As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents gpbHappy As System.Windows.Forms.GroupBox
  Friend WithEvents cboHappy As System.Windows.Forms.ComboBox
  Friend WithEvents gpbTrade As System.Windows.Forms.GroupBox
  Friend WithEvents rbNoItem As System.Windows.Forms.RadioButton
  Friend WithEvents cboItem As System.Windows.Forms.ComboBox
  Friend WithEvents rbWith As System.Windows.Forms.RadioButton
  Friend WithEvents gpbStone As System.Windows.Forms.GroupBox
  Friend WithEvents cboStone As System.Windows.Forms.ComboBox
  Friend WithEvents gpbStats As System.Windows.Forms.GroupBox
  Friend WithEvents cboStats As System.Windows.Forms.ComboBox
  Friend WithEvents btnSave As System.Windows.Forms.Button
  Friend WithEvents pnlLevel As System.Windows.Forms.Panel
  Friend WithEvents mnuReadMe As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox

End Class
