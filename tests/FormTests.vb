''' <summary>
''' The window, opening a ROM, the menus and the keyboard helpers, through the real frmEvo.
''' </summary>
Public Class FormTests
  Inherits EditorTest

  <Fact>
  Sub StartsWithFirstItems()
    ' FirstItem selects the first entry of each filled combo box when the form loads, before any
    ' ROM is open.
    For Each c In New String() {"cboEvoType", "cboPk", "cboStone", "cboItem", "cboHappy", "cboStats"}
      Assert.Equal(0, Find(Of ComboBox)(c).SelectedIndex)
    Next
    Assert.Equal("Game Name: None", Find(Of Label)("lblName").Text)
    Assert.False(Find(Of Panel)("pnlEdit").Enabled)
  End Sub
  <Fact>
  Sub OpenGoldROMFillsView()
    Dim rom As String = WriteROM("POKEMON_GLD", GoldRecords())
    ' Answer types rom into the open dialog. No message box means the title was accepted.
    Assert.Empty(Answer(AddressOf MenuItem("Open ROM").PerformClick, rom))
    Assert.Equal("Game Name: POKEMON_GLD", Find(Of Label)("lblName").Text)
    Assert.True(Find(Of Panel)("pnlEdit").Enabled)
    Assert.True(MenuItem("Save as").Enabled)
    Assert.False(Find(Of Button)("btnSave").Enabled)
    Assert.Equal("Bulbasaur", Find(Of ListBox)("lstPk").SelectedItem)
    Assert.Equal({"Ivysaur"}, Find(Of ListBox)("lstEvo").Items.Cast(Of String)())
    ' 16 is the level of GoldRecords' default record for Bulbasaur.
    Assert.Equal(16D, Find(Of NumericUpDown)("nudLvl").Value)
  End Sub
  <Fact>
  Sub DroppedCrystalROMReadsShiftedRecords()
    Drop(WriteROM("POKEMON_GLD", GoldRecords()))
    ' Dropping a second ROM replaces the first. Crystal's Bulbasaur record holds level 18 rather
    ' than Gold's 16, so the level shows that the shifted offsets were read.
    Drop(WriteROM("PM_CRYSTAL", CrystalRecords()))
    Assert.Equal("Game Name: PM_CRYSTAL", Find(Of Label)("lblName").Text)
    Dim lstPk As ListBox = Find(Of ListBox)("lstPk"), lstEvo As ListBox = Find(Of ListBox)("lstEvo")
    Assert.Equal(18D, Find(Of NumericUpDown)("nudLvl").Value)
    lstPk.SelectedItem = "Eevee"
    Assert.Equal({"Vaporeon", "Jolteon", "Flareon", "Espeon", "Umbreon"}, lstEvo.Items.Cast(Of String)())
    lstPk.SelectedItem = "Tyrogue"
    Assert.Equal({"Hitmonlee", "Hitmonchan", "Hitmontop"}, lstEvo.Items.Cast(Of String)())
  End Sub
  <Fact>
  Sub OtherTitleIsRefused()
    Drop(WriteROM("POKEMON_GLD", GoldRecords()))
    ' The refusal clears the Gold view that was open, because openROM sets the label, the panel
    ' and Save as before it checks the title.
    Dim shown = Answer(Sub() Drop(WriteROM("POKEMON_RED", New Dictionary(Of Integer, Byte()))))
    Assert.Single(shown)
    ' The message begins with the file's name.
    Assert.EndsWith("is not a Gold, Silver or Crystal ROM!", shown(0))
    Assert.Equal("Game Name: None", Find(Of Label)("lblName").Text)
    Assert.False(Find(Of Panel)("pnlEdit").Enabled)
    Assert.False(MenuItem("Save as").Enabled)
  End Sub
  <Fact>
  Sub ExitCloses()
    MenuItem("Exit").PerformClick()
    Assert.False(frm.Visible)
  End Sub
  <Fact>
  Sub AboutShowsTitleAndVersion()
    Dim shown = Answer(AddressOf MenuItem("About").PerformClick)
    ' The form's title followed by the assembly's version.
    Assert.Equal({"About: GSC Evolution Editor" & Environment.NewLine & "Version 1.0.0.0"}, shown)
  End Sub
  <Fact>
  Sub NotesOpenThroughXdgOpen()
    ' A stand-in for the desktop's xdg-open, first on PATH, notes the path it is given.
    Dim path As String = Environment.GetEnvironmentVariable("PATH"), opened As String = IO.Path.Combine(folder, "opened")
    Dim readMe As String = IO.Path.Combine(Application.StartupPath, "Read me.txt")
    ' The script writes to a .part file and renames it, so the wait below never reads a
    ' half-written path.
    IO.File.WriteAllText(IO.Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "printf %s ""$1"" > """ & opened & ".part"" && mv """ & opened & ".part"" """ & opened & """" & vbLf)
    ' chmod must finish before the menu runs the script.
    Diagnostics.Process.Start("chmod", "+x """ & IO.Path.Combine(folder, "xdg-open") & """").WaitForExit()
    ' Prepending folder makes this script the first xdg-open found.
    Environment.SetEnvironmentVariable("PATH", folder & ":" & path)
    IO.File.WriteAllText(readMe, "notes")
    Try
      ' Read me shows no message while the file exists. The script runs apart from the form, hence
      ' the wait.
      Assert.Empty(Answer(AddressOf MenuItem("Read me").PerformClick))
      Dim waited As Integer = 0
      ' Waits at most 100 times 50 ms, or 5 seconds.
      While Not IO.File.Exists(opened) AndAlso waited < 100
        Threading.Thread.Sleep(50)
        waited += 1
      End While
      Assert.Equal(readMe, IO.File.ReadAllText(opened))
      Assert.Equal({"Error: Either you have already deleted the notes or it is moved to another location."},
                   Answer(AddressOf MenuItem("Developer notes").PerformClick))
    Finally
      ' PATH and the notes file are restored even when an assertion fails, because the tests run
      ' one at a time in one process.
      Environment.SetEnvironmentVariable("PATH", path)
      IO.File.Delete(readMe)
    End Try
  End Sub
  <Fact>
  Sub LocationIsRemembered()
    frm.Location = New Drawing.Point(123, 45)
    ' Closing in the normal window state saves Left and Top under the form's title. The new form
    ' reads them and opens there.
    frm.Close()
    Using again As New frmEvo()
      again.Show()
      Assert.Equal(New Drawing.Point(123, 45), again.Location)
    End Using
  End Sub
  <Fact>
  Sub CopyAndPasteListItems()
    Drop(WriteROM("POKEMON_GLD", GoldRecords()))
    Dim lstPk As ListBox = Find(Of ListBox)("lstPk"), cboPk As ComboBox = Find(Of ComboBox)("cboPk")
    lstPk.SelectedItem = "Pikachu"
    ' Press focuses the list and raises the form's KeyDown, as KeyPreview would.
    Press(lstPk, Keys.Control Or Keys.C)
    Assert.Equal("Pikachu", Clipboard.GetText())
    ' Paste selects the combo box item whose text matches exactly.
    Press(cboPk, Keys.Control Or Keys.V)
    Assert.Equal("Pikachu", cboPk.SelectedItem)
  End Sub
  <Fact>
  Sub ListTypeSelectsByAllLettersTyped()
    Drop(WriteROM("POKEMON_GLD", GoldRecords()))
    Dim lstPk As ListBox = Find(Of ListBox)("lstPk")
    ' C and H arrive within a second, so the search is for "ch", and Charmander is the first item
    ' starting with it.
    Press(lstPk, Keys.C, Keys.H)
    Assert.Equal("Charmander", lstPk.SelectedItem)
  End Sub
  <Fact>
  Sub UpAndDownWrapAround()
    Drop(WriteROM("POKEMON_GLD", GoldRecords()))
    Dim lstPk As ListBox = Find(Of ListBox)("lstPk")
    ' After the ROM opens, Bulbasaur is first, so Up wraps to the last item, and Down on the last
    ' wraps back.
    Press(lstPk, Keys.Up)
    Assert.Equal("Celebi", lstPk.SelectedItem)
    Press(lstPk, Keys.Down)
    Assert.Equal("Bulbasaur", lstPk.SelectedItem)
  End Sub
End Class
