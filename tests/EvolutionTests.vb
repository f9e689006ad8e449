''' <summary>
''' frmEvo's own jobs on an open ROM: browsing, showing and saving evolutions.
''' </summary>
Public Class EvolutionTests
  Inherits EditorTest
  ''' <summary>
  ''' The ROM file the form has open. A test that drops another file reassigns it, so that
  ''' AssertRefused compares the file that Save writes.
  ''' </summary>
  Private rom As String

  Sub New()
    ' Each test starts with a Gold ROM dropped on the form, so Bulbasaur and its only evolution
    ' are already selected and btnSave is still disabled.
    rom = WriteROM("POKEMON_GLD", GoldRecords())
    Drop(rom)
  End Sub
  ''' <summary>
  ''' Selects the species and its evolution, and gives the type, its parameter and the target as
  ''' the form shows them.
  ''' </summary>
  Private Function Shown(species As String, evolution As Integer) As String
    Find(Of ListBox)("lstPk").SelectedItem = species
    ' Clearing the index first makes reselecting the same evolution raise the change again. The
    ' controls then reload from the record and any edit not saved is dropped, which
    ' SaveRefusesInvalidRecords relies on between its cases.
    Find(Of ListBox)("lstEvo").SelectedIndex = -1
    Find(Of ListBox)("lstEvo").SelectedIndex = evolution
    Dim cboEvoType As ComboBox = Find(Of ComboBox)("cboEvoType"), level As String = Find(Of NumericUpDown)("nudLvl").Value.ToString()
    ' Ordered as cboEvoType's indices, 0 Level-Up to 4 Stats, so the type picks its own parameter.
    ' Stats shows the level before the comparison, as in "20 ATK < DEF".
    Dim parameter As String() = {level, Find(Of ComboBox)("cboStone").Text,
                                 If(Find(Of RadioButton)("rbNoItem").Checked, "No item", "With " & Find(Of ComboBox)("cboItem").Text),
                                 Find(Of ComboBox)("cboHappy").Text, level & " " & Find(Of ComboBox)("cboStats").Text}
    Return String.Join(", ", cboEvoType.Text, parameter(cboEvoType.SelectedIndex), Find(Of ComboBox)("cboPk").Text)
  End Function
  ''' <summary>
  ''' Clicks Save changes and asserts that it shows message alone and leaves the ROM file unchanged.
  ''' </summary>
  Private Sub AssertRefused(message As String)
    Dim before As Byte() = IO.File.ReadAllBytes(rom)
    ' Answer returns one "caption: text" per message box, so a second box or a success message
    ' fails the match.
    Assert.Equal({"Error: " & message}, Answer(AddressOf Find(Of Button)("btnSave").PerformClick))
    Assert.Equal(before, IO.File.ReadAllBytes(rom))
  End Sub

  <Fact>
  Sub BrowseListsEvolutions()
    Dim lstPk As ListBox = Find(Of ListBox)("lstPk"), lstEvo As ListBox = Find(Of ListBox)("lstEvo")
    ' These species have several records, or in Slowpoke's case six bytes, in GoldRecords. The
    ' ampersand in the label's text marks its access key.
    For Each count In New Dictionary(Of String, Integer) From {{"Gloom", 2}, {"Poliwhirl", 2}, {"Slowpoke", 2}, {"Eevee", 5}, {"Tyrogue", 3}}
      lstPk.SelectedItem = count.Key
      Assert.Equal(count.Value, lstEvo.Items.Count)
      Assert.Equal("&Evolution count: " & count.Value, Find(Of Label)("lblEvoCount").Text)
    Next
    lstPk.SelectedItem = "Gloom"
    Assert.Equal({"Vileplume", "Bellossom"}, lstEvo.Items.Cast(Of String)())
    Assert.True(Find(Of GroupBox)("gpbChangeEvo").Enabled)
    ' Venusaur lists no evolution, so the group that edits one is disabled.
    lstPk.SelectedItem = "Venusaur"
    Assert.False(Find(Of GroupBox)("gpbChangeEvo").Enabled)
  End Sub
  <Fact>
  Sub ShowsOneEvolution()
    ' Bulbasaur's level 16 comes from GoldRecords' default record, and the other species from the
    ' records it writes for them.
    Assert.Equal("Level-Up, 16, Ivysaur", Shown("Bulbasaur", 0))
    Assert.Equal("Stone, Water Stone, Poliwrath", Shown("Poliwhirl", 0))
    Assert.Equal("Trade, With King's Rock, Politoed", Shown("Poliwhirl", 1))
    Assert.Equal("Trade, No item, Alakazam", Shown("Kadabra", 0))
    Assert.Equal("Happiness, Any, Crobat", Shown("Golbat", 0))
    Assert.Equal("Happiness, Morning/Day, Espeon", Shown("Eevee", 3))
    Assert.Equal("Happiness, Night, Umbreon", Shown("Eevee", 4))
    Assert.Equal("Stats, 20 ATK < DEF, Hitmonchan", Shown("Tyrogue", 1))
    ' Tyrogue, shown last, evolves only by Stats, and the form locks the type for it.
    Assert.False(Find(Of ComboBox)("cboEvoType").Enabled)
  End Sub
  <Fact>
  Sub TypeEnablesItsGroup()
    Dim cboEvoType As ComboBox = Find(Of ComboBox)("cboEvoType")
    ' Level, Stone, Trade, Happiness and Stats, 1 where enabled.
    Dim enabled = Function() String.Concat({"pnlLevel", "gpbStone", "gpbTrade", "gpbHappy", "gpbStats"}.Select(Function(c) If(Find(Of Control)(c).Enabled, "1", "0")))
    cboEvoType.SelectedIndex = 1
    Assert.Equal("01000", enabled())
    ' Stats is refused for Bulbasaur, so the selection falls back to Level-Up, which enables only
    ' the level panel.
    cboEvoType.SelectedIndex = 4
    Assert.Equal(0, cboEvoType.SelectedIndex)
    Assert.Equal("10000", enabled())
    ' Tyrogue's first record is a Stats one, which needs both the level and the comparison, hence
    ' 10001.
    Find(Of ListBox)("lstPk").SelectedItem = "Tyrogue"
    Assert.Equal("10001", enabled())
  End Sub
  <Fact>
  Sub SaveWritesTheEditedRecord()
    ' btnSave stays disabled until a control is edited. The two edits below then make it the
    ' form's AcceptButton.
    Dim before As Byte() = IO.File.ReadAllBytes(rom), btnSave As Button = Find(Of Button)("btnSave")
    Assert.False(btnSave.Enabled)
    Find(Of NumericUpDown)("nudLvl").Value = 20
    Find(Of ComboBox)("cboPk").SelectedItem = "Venusaur"
    Assert.Same(btnSave, frm.AcceptButton)
    Assert.Equal({"Save successful: Bulbasaur's evolution edited!"}, Answer(AddressOf btnSave.PerformClick))
    ' Only Bulbasaur's level and target bytes change: 20, and 3, the target that GoldRecords'
    ' default record gives Ivysaur, at list index 1, for Venusaur.
    before(&H429B4) = 20
    before(&H429B5) = 3
    Assert.Equal(before, IO.File.ReadAllBytes(rom))
    ' The evolution list is rebuilt from the saved record.
    Assert.Equal({"Venusaur"}, Find(Of ListBox)("lstEvo").Items.Cast(Of String)())
  End Sub
  <Fact>
  Sub SaveHappinessAnyOnBranchedSpecies()
    Dim before As Byte() = IO.File.ReadAllBytes(rom)
    Shown("Gloom", 0)
    Find(Of ComboBox)("cboEvoType").SelectedIndex = 3
    Find(Of ComboBox)("cboHappy").SelectedIndex = 0
    Assert.Equal({"Save successful: Gloom's evolution edited!"}, Answer(AddressOf Find(Of Button)("btnSave").PerformClick))
    ' Stone to Happiness keeps the record three bytes long, so only type 4 and parameter 1 (Any,
    ' as Golbat's record shows) are written. The target byte and the Bellossom record after it
    ' stay in place.
    before(&H42D20) = 4
    before(&H42D21) = 1
    Assert.Equal(before, IO.File.ReadAllBytes(rom))
  End Sub
  <Fact>
  Sub SaveWritesShiftedCrystalRecord()
    ' Crystal's records sit at the Gold offsets less a shift, which is 508 for Tyrogue.
    rom = WriteROM("PM_CRYSTAL", CrystalRecords())
    Drop(rom)
    Shown("Tyrogue", 2)
    Find(Of NumericUpDown)("nudLvl").Value = 25
    Find(Of ComboBox)("cboStats").SelectedItem = "ATK > DEF"
    Answer(AddressOf Find(Of Button)("btnSave").PerformClick)
    ' Tyrogue's Stats records are four bytes each, so +8 reaches the third. Its target byte stays,
    ' and its level and comparison become 25 and 2, the value the first record holds for ATK >
    ' DEF.
    Assert.Equal({5, 25, 2, &HED}, IO.File.ReadAllBytes(rom).Skip(&H43CF7 - 508 + 8).Take(4).Select(Function(b) CInt(b)))
    ' The first record reads back unchanged, with the comparison the third now has at another
    ' level.
    Assert.Equal("Stats, 20 ATK > DEF, Hitmonlee", Shown("Tyrogue", 0))
  End Sub
  <Fact>
  Sub SaveAsWritesOverOtherFileAndGoesOnThere()
    ' Save as writes the open ROM, not the file it replaces.
    Dim before As Byte() = IO.File.ReadAllBytes(rom), copy As String = WriteROM("POKEMON_SLV", GoldRecords())
    ' The level edit enables saving but never reaches the open file.
    Find(Of NumericUpDown)("nudLvl").Value = 20
    Assert.Equal({"Save: """ & copy & """ already exists. Do you want to overwrite it?", "Save successful: Bulbasaur's evolution edited!"},
                 Answer(AddressOf MenuItem("Save as").PerformClick, copy))
    Find(Of NumericUpDown)("nudLvl").Value = 30
    ' Save now writes to copy, the file that Save as chose.
    Answer(AddressOf Find(Of Button)("btnSave").PerformClick)
    Assert.Equal(before, IO.File.ReadAllBytes(rom))
    ' The copy ends up as the Gold file, title included, with only the level byte changed. The
    ' whole open ROM is written, and the later 30 replaces the 20.
    before(&H429B4) = 30
    Assert.Equal(before, IO.File.ReadAllBytes(copy))
  End Sub
  <Fact>
  Sub DoubleClickListsWhatEvolvesIntoSpecies()
    Dim lstPk As ListBox = Find(Of ListBox)("lstPk")
    Dim doubleClick As Action = Sub() Raise(lstPk, "OnDoubleClick", EventArgs.Empty)
    lstPk.SelectedItem = "Ivysaur"
    ' Ivysaur is the target of Bulbasaur's default record, and no record in GoldRecords targets
    ' Bulbasaur.
    Assert.Equal({"Pokémon evolution: Bulbasaur"}, Answer(doubleClick))
    lstPk.SelectedItem = "Bulbasaur"
    Assert.Equal({"Pokémon evolution: No Pokémon evolves into Bulbasaur!"}, Answer(doubleClick))
  End Sub
  <Fact>
  Sub SaveRefusesInvalidRecords()
    Dim cboPk As ComboBox = Find(Of ComboBox)("cboPk"), cboEvoType As ComboBox = Find(Of ComboBox)("cboEvoType")
    ' The level edit first enables Save.
    Find(Of NumericUpDown)("nudLvl").Value = 20
    ' Typing a name that is not in the list leaves no item selected.
    cboPk.SelectedIndex = -1
    cboPk.Text = "Missingno"
    AssertRefused("Please select a valid Pokémon from the list!")
    cboPk.SelectedItem = "Bulbasaur"
    AssertRefused("Cannot select a Pokémon to evolve if it is the same as the selected one on the left!")
    ' Shown reloads the record, so the refused edit above doesn't carry over.
    Shown("Gloom", 0)
    cboPk.SelectedItem = "Bellossom"
    AssertRefused("Bellossom is already one of the evolutions!")
    Shown("Poliwhirl", 1)
    ' Neither entry is accepted as a trade item.
    For Each item In {"N/A", "TM 28b"}
      Find(Of ComboBox)("cboItem").SelectedItem = item
      AssertRefused("Please select a valid item!")
    Next
    Shown("Eevee", 0)
    cboEvoType.SelectedIndex = 3
    AssertRefused("Eevee already evolves into Espeon by happiness daytime meaning no other Pokémon can evolve through happiness daytime!")
    ' Reselected to drop the happiness change before trying a stone that Jolteon already uses.
    Shown("Eevee", 0)
    Find(Of ComboBox)("cboStone").SelectedItem = "Thunder Stone"
    AssertRefused("Eevee already evolves into Jolteon in the same evolution method!")
    Shown("Tyrogue", 0)
    Find(Of ComboBox)("cboStats").SelectedItem = "ATK < DEF"
    AssertRefused("Tyrogue evolves into Hitmonchan in the same evolution method!")
    ' Gloom now evolves into Vileplume by happiness Any and into Bellossom by stone, as before.
    ' Any blocks every other happiness record, here Night for Bellossom.
    rom = WriteROM("POKEMON_SLV", GoldRecords(New Dictionary(Of Integer, Byte()) From {{43, {4, 1, &H2D, 2, &HA9, &HB6}}}))
    Drop(rom)
    Shown("Gloom", 1)
    cboEvoType.SelectedIndex = 3
    Find(Of ComboBox)("cboHappy").SelectedItem = "Night"
    AssertRefused("Gloom already evolves into Vileplume by happiness anytime meaning no other Pokémon can evolve through happiness!")
  End Sub
End Class
