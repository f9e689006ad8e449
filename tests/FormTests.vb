Imports GSC_Evolution_Editor

''' <summary>
''' The window, opening a ROM, the menus and the keyboard helpers, through the real frmEvo.
''' </summary>
Public Class FormTests
  Implements IDisposable
  Private frm As New frmEvo()

  Sub New()
    frm.Show()
    Application.DoEvents()
  End Sub
  Sub Dispose() Implements IDisposable.Dispose
    frm.Dispose()
  End Sub
  Private Sub Drop(fileName As String)
    Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {fileName}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
    GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {e})
  End Sub

  <Fact>
  Sub StartsWithFirstItems()
    For Each c In New String() {"cboEvoType", "cboPk", "cboStone", "cboItem", "cboHappy", "cboStats"}
      Assert.Equal(0, Find(Of ComboBox)(frm, c).SelectedIndex)
    Next
    Assert.Equal("Game Name: None", Find(Of Label)(frm, "lblName").Text)
    Assert.False(Find(Of Panel)(frm, "pnlEdit").Enabled)
  End Sub
  <Fact>
  Sub OpenGoldROMFillsView()
    Dim rom As String = WriteROM("POKEMON_GLD", GoldRecords(frm))
    Assert.Empty(Answer(AddressOf MenuItem(frm, "Open ROM").PerformClick, rom))
    Assert.Equal("Game Name: POKEMON_GLD", Find(Of Label)(frm, "lblName").Text)
    Assert.True(Find(Of Panel)(frm, "pnlEdit").Enabled)
    Assert.True(MenuItem(frm, "Save as").Enabled)
    Assert.False(Find(Of Button)(frm, "btnSave").Enabled)
    Assert.Equal("Bulbasaur", Find(Of ListBox)(frm, "lstPk").SelectedItem)
    Assert.Equal({"Ivysaur"}, Find(Of ListBox)(frm, "lstEvo").Items.Cast(Of String)())
    Assert.Equal(16D, Find(Of NumericUpDown)(frm, "nudLvl").Value)
  End Sub
  <Fact>
  Sub DroppedCrystalROMReadsShiftedRecords()
    Drop(WriteROM("PM_CRYSTAL", New Dictionary(Of Integer, Byte()) From {
      {&H429B3 - 524, {1, 16, 2}}, {&H434C0 - 520, {2, &H18, &H86, 2, &H17, &H87, 2, &H16, &H88, 4, 2, &HC4, 4, 3, &HC5}},
      {&H43CF7 - 508, {5, &H14, 2, &H6A, 5, &H14, 1, &H6B, 5, &H14, 3, &HED}}}))
    Assert.Equal("Game Name: PM_CRYSTAL", Find(Of Label)(frm, "lblName").Text)
    Dim lstPk As ListBox = Find(Of ListBox)(frm, "lstPk"), lstEvo As ListBox = Find(Of ListBox)(frm, "lstEvo")
    Assert.Equal({"Ivysaur"}, lstEvo.Items.Cast(Of String)())
    lstPk.SelectedItem = "Eevee"
    Assert.Equal({"Vaporeon", "Jolteon", "Flareon", "Espeon", "Umbreon"}, lstEvo.Items.Cast(Of String)())
    lstPk.SelectedItem = "Tyrogue"
    Assert.Equal({"Hitmonlee", "Hitmonchan", "Hitmontop"}, lstEvo.Items.Cast(Of String)())
  End Sub
  <Fact>
  Sub OtherTitleIsRefused()
    Drop(WriteROM("POKEMON_GLD", GoldRecords(frm)))
    Dim shown = Answer(Sub() Drop(WriteROM("POKEMON_RED", New Dictionary(Of Integer, Byte()))))
    Assert.Single(shown)
    Assert.EndsWith("is not a Gold, Silver or Crystal ROM!", shown(0))
    Assert.Equal("Game Name: None", Find(Of Label)(frm, "lblName").Text)
    Assert.False(Find(Of Panel)(frm, "pnlEdit").Enabled)
    Assert.False(MenuItem(frm, "Save as").Enabled)
  End Sub
  <Fact>
  Sub ExitCloses()
    MenuItem(frm, "Exit").PerformClick()
    Assert.False(frm.Visible)
  End Sub
  <Fact>
  Sub AboutShowsTitleAndVersion()
    Dim shown = Answer(AddressOf MenuItem(frm, "About").PerformClick)
    Assert.Equal({"About: GSC Evolution Editor" & Environment.NewLine & "Version 1.0.0.0"}, shown)
  End Sub
  <Fact>
  Sub LocationIsRemembered()
    frm.Location = New Drawing.Point(123, 45)
    frm.Close()
    Using again As New frmEvo()
      again.Show()
      Assert.Equal(New Drawing.Point(123, 45), again.Location)
    End Using
  End Sub
  <Fact>
  Sub CopyAndPasteListItems()
    Drop(WriteROM("POKEMON_GLD", GoldRecords(frm)))
    Dim lstPk As ListBox = Find(Of ListBox)(frm, "lstPk"), cboPk As ComboBox = Find(Of ComboBox)(frm, "cboPk")
    lstPk.SelectedItem = "Pikachu"
    Press(lstPk, Keys.Control Or Keys.C)
    Assert.Equal("Pikachu", Clipboard.GetText())
    Press(cboPk, Keys.Control Or Keys.V)
    Assert.Equal("Pikachu", cboPk.SelectedItem)
  End Sub
  <Fact>
  Sub ListTypeSelectsByAllLettersTyped()
    Drop(WriteROM("POKEMON_GLD", GoldRecords(frm)))
    Dim lstPk As ListBox = Find(Of ListBox)(frm, "lstPk")
    Press(lstPk, Keys.C, Keys.H)
    Assert.Equal("Charmander", lstPk.SelectedItem)
  End Sub
  <Fact>
  Sub UpAndDownWrapAround()
    Drop(WriteROM("POKEMON_GLD", GoldRecords(frm)))
    Dim lstPk As ListBox = Find(Of ListBox)(frm, "lstPk")
    Press(lstPk, Keys.Up)
    Assert.Equal("Celebi", lstPk.SelectedItem)
    Press(lstPk, Keys.Down)
    Assert.Equal("Bulbasaur", lstPk.SelectedItem)
  End Sub
End Class
