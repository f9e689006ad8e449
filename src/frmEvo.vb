' Views and edits each Pokémon's evolution records in a ROM image that romBytes holds as
' two-character hex strings, one per file byte. GetStartOffset turns a list index into a file
' offset through gsOffsets, shifted when crystal is set, and GetEvoBytes copies that Pokémon's
' record bytes. GetEvolutions and GetByteIndices then read target names and byte positions out of
' that copy. Selecting a Pokémon fills lstEvo, selecting an evolution fills the editing controls,
' and any edit enables Save. SaveGame rebuilds the chosen record in the copy, checks it for
' clashes, writes it into romBytes, saves the whole image and reloads it.
Imports System.IO
Public Class frmEvo
  ''' <summary>
  ''' List indices whose evolution data holds several records rather than one; plusBytes runs
  ''' parallel to it.
  ''' </summary>
  Private branched As Integer() = {43, 60, 78, 132, 235}
  ''' <summary>
  ''' GetEvoBytes reads plusBytes + 1 bytes for these, e.g. 6 bytes (two 3-byte records) for index
  ''' 43 and 12 bytes (three 4-byte records) for index 235.
  ''' </summary>
  Private plusBytes As Integer() = {5, 5, 5, 14, 11} 'bytes added to current value
  ''' <summary>
  ''' Start offset of each Pokémon's evolution data, indexed by position in lstPk; 0 marks a Pokémon
  ''' with no evolution, for which GetEvoBytes returns {"00"}.
  ''' </summary>
  Private gsOffsets As Integer() = {&H429B3, &H429CE, 0, &H42A0B, &H42A24, 0, &H42A5B, &H42A76, 0, &H42AB3,
                                    &H42ABC, 0, &H42ADB, &H42AE4, 0, &H42AFF, &H42B14, 0, &H42B45, 0,
                                    &H42B6A, 0, &H42B95, 0, &H42BC0, 0, &H42BE5, 0, &H42C10, &H42C25,
                                    0, &H42C46, &H42C5B, 0, &H42C7C, 0, &H42C9F, 0, &H42CC0, 0,
                                    &H42CE1, &H42CF4, &H42D0B, &H42D20, 0, &H42D46, 0, &H42D71, 0, &H42DA8,
                                    0, &H42DD3, 0, &H42DFC, 0, &H42E29, 0, &H42E5E, 0, &H42E7F,
                                    &H42E94, 0, &H42EBE, &H42EC5, 0, &H42EF4, &H42F0D, 0, &H42F40, &H42F59,
                                    0, &H42F80, 0, &H42FAF, &H42FC6, 0, &H42FFB, 0, &H4302E, 0,
                                    &H43062, 0, 0, &H430A5, 0, &H430D0, 0, &H430F7, 0, &H43124,
                                    0, &H43145, &H4315C, 0, &H4318B, &H431A0, 0, &H431D3, 0, &H431FE,
                                    0, &H4322F, 0, &H43252, 0, 0, 0, 0, &H432CB, 0,
                                    &H432FA, 0, &H43325, 0, 0, &H4336A, &H4337D, &H43396, 0, &H433C3,
                                    0, 0, &H43400, 0, 0, 0, 0, 0, &H43487, 0,
                                    0, 0, &H434C0, 0, 0, 0, &H43523, &H4353C, 0, &H43567,
                                    0, 0, 0, 0, 0, 0, &H435F0, &H43609, 0, 0,
                                    0, &H43668, &H43681, 0, &H436B8, &H436CD, 0, &H436FA, &H43711, 0,
                                    &H43742, 0, &H43769, 0, &H43798, 0, &H437C9, 0, 0, &H43810,
                                    0, &H4383D, &H4384C, &H4385B, &H4386A, 0, &H4388D, 0, &H438B2, &H438C5,
                                    0, 0, &H438FC, 0, 0, 0, &H43947, &H43960, 0, 0,
                                    &H439A9, 0, 0, &H439DE, 0, 0, 0, 0, 0, 0,
                                    0, 0, 0, &H43A89, 0, 0, 0, 0, &H43AEC, 0,
                                    0, 0, 0, 0, 0, &H43B77, 0, &H43BA6, 0, &H43BD1,
                                    0, 0, &H43C08, 0, 0, 0, 0, &H43C57, 0, 0,
                                    &H43C94, 0, 0, 0, 0, &H43CF7, 0, &H43D1B, &H43D34, &H43D49,
                                    0, 0, 0, 0, 0, &H43DC8, &H43DE1, 0, 0, 0,
                                    0}

  Private Sub frmEvo_Load(sender As Object, e As EventArgs) Handles Me.Load
    CopyPasteOnControls(Me)
    FirstItem(Me)
    ListType(Me)
    LoadLocation(Me)
    WrapLC(Me)
    GSCEvents(Me, ofd1, lblName, pnlEdit, mnuSaveAs, New ListBox() {lstPk}, btnSave, mnuOpen, mnuExit, mnuAbout)
  End Sub
  Private Sub mnuSaveAs_Click(sender As Object, e As EventArgs) Handles mnuSaveAs.Click
    If sfd1.ShowDialog() = DialogResult.OK Then
      ' Storing the new path makes later clicks on Save write to this file as well.
      selectedFile = sfd1.FileName
      SaveGame(selectedFile)
    End If
  End Sub
  Private Sub mnuNotes_Click(sender As Object, e As EventArgs) Handles mnuNotes.Click
    ShowNote("Developer notes")
  End Sub
  Private Sub mnuReadMe_Click(sender As Object, e As EventArgs) Handles mnuReadMe.Click
    ShowNote("Read me")
  End Sub
  ''' <summary>
  ''' Builds a reverse lookup by checking every Pokémon's targets for the selected name. A Pokémon
  ''' without evolution yields {"00"}, which GetEvolutions turns into an empty array, so it never
  ''' matches.
  ''' </summary>
  Private Sub lstPk_DoubleClick(sender As Object, e As EventArgs) Handles lstPk.DoubleClick
    Dim sE As String = String.Empty
    For i = 0 To lstPk.Items.Count - 1
      Dim b As String() = GetEvoBytes(i)
      If b.Length > 0 Then
        Dim evolutions = GetEvolutions(b)
        If Array.IndexOf(evolutions, lstPk.SelectedItem.ToString()) >= 0 Then
          sE += lstPk.Items(i).ToString() & Environment.NewLine
        End If
      End If
    Next
    If sE.Equals(String.Empty) Then
      sE = "No Pokémon evolves into " & lstPk.SelectedItem.ToString() & "!"
    Else
      ' Removes the trailing Environment.NewLine, which is 2 characters on Windows and 1 elsewhere.
      sE = sE.Substring(0, sE.Length - Environment.NewLine.Length)
    End If
    ShowMessage(sE, "Pokémon evolution", MessageBoxIcon.Information, lstPk)
  End Sub
  Private Sub lstPk_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPk.SelectedIndexChanged
    If fActive Then
      lstEvo.Items.Clear()
      lblEvoCount.Text = "&Evolution count: 0"
      ' Index 235 is the only Pokémon using the 4-byte layout with a stat parameter (type 4), so
      ' it is locked to that type and every other Pokémon is moved off it.
      If lstPk.SelectedIndex.Equals(235) Then
        cboEvoType.SelectedIndex = 4
        cboEvoType.Enabled = False
      Else
        cboEvoType.Enabled = True
        If cboEvoType.SelectedIndex.Equals(4) Then
          cboEvoType.SelectedIndex = 0
        End If
      End If
      Dim s As String() = GetEvoBytes(lstPk.SelectedIndex)
      ' A lone "00" is what GetEvoBytes returns for a zero offset, so there is nothing to edit and
      ' the list stays empty.
      If s.Length.Equals(1) AndAlso s(0).Equals("00") Then
        gpbChangeEvo.Enabled = False
        Exit Sub
      Else
        gpbChangeEvo.Enabled = True
      End If
      Dim evolutions = GetEvolutions(s)
      For i = 0 To evolutions.Length - 1
        lstEvo.Items.Add(evolutions(i))
      Next
      lblEvoCount.Text = "&Evolution count: " & lstEvo.Items.Count.ToString()
      If lstEvo.Items.Count > 0 Then lstEvo.SelectedIndex = 0
      ' Setting cboEvoType above fires EnableSaveButton, so Save is turned back off because
      ' nothing has been edited yet.
      If btnSave.Enabled Then btnSave.Enabled = False
    End If
  End Sub
  Private Sub lstEvo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstEvo.SelectedIndexChanged
    If fActive Then
      If lstEvo.SelectedIndex >= 0 Then
        Dim s As String() = Nothing
        Dim pkIndex, evoIndex As Integer
        pkIndex = -1
        evoIndex = -1
        ' Both indices start at -1, as GetByteIndices requires.
        GetByteIndices(s, pkIndex, evoIndex)
        ' The method byte holds 01 to 05 and maps onto cboEvoType indices 0 to 4; e.g. "03"
        ' selects index 2, trade.
        cboEvoType.SelectedIndex = Integer.Parse(s(evoIndex)) - 1
        Select Case cboEvoType.SelectedIndex
          Case 0, 4
            ' The level sits right before the target in 3-byte records (method, level, target) but
            ' two before it in the 4-byte layout (method, level, stat, target); e.g. in "01 24 19"
            ' the target is at 2 and "24" at 1 reads as level 36.
            nudLvl.Value = Integer.Parse(s(pkIndex - If(s.Length.Equals(12), 2, 1)), Globalization.NumberStyles.HexNumber)
        End Select
        Select Case cboEvoType.SelectedIndex
          Case 1
            ' The stone byte is an item number, so the name at that 1-based position in cboItem is
            ' selected in cboStone.
            cboStone.SelectedItem = cboItem.Items(Integer.Parse(s(pkIndex - 1), Globalization.NumberStyles.HexNumber) - 1)
          Case 2
            ' FF in the parameter byte means a trade with no held item.
            If s(pkIndex - 1).Equals("FF") Then
              rbNoItem.Checked = True
            Else
              rbWith.Checked = True
              cboItem.SelectedIndex = Integer.Parse(s(pkIndex - 1), Globalization.NumberStyles.HexNumber) - 1
            End If
          Case 3
            ' Happiness and stat parameters are single-digit values parsed as decimal and mapped
            ' to 0-based combo indices.
            cboHappy.SelectedIndex = Integer.Parse(s(pkIndex - 1)) - 1
          Case 4
            cboStats.SelectedIndex = Integer.Parse(s(pkIndex - 1)) - 1
        End Select
        cboPk.SelectedItem = lstEvo.SelectedItem
      End If
      ' Filling the controls fires EnableSaveButton, so Save is disabled again until the user
      ' changes something.
      If btnSave.Enabled Then btnSave.Enabled = False
    End If
  End Sub
  Private Sub cboEvoType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEvoType.SelectedIndexChanged
    If fActive Then
      ' Type 4 is only valid for index 235, so any other Pokémon falls back to level.
      If Not lstPk.SelectedIndex.Equals(235) AndAlso cboEvoType.SelectedIndex.Equals(4) Then
        cboEvoType.SelectedIndex = 0
      End If
      Dim c As Control() = {pnlLevel, gpbStone, gpbTrade, gpbHappy, gpbStats}
      Dim i As Integer
      For i = 0 To c.Length - 1
        ' A control is enabled only when its position matches the type index, but type 4 also
        ' keeps the level panel on because those records carry a level as well as a stat; index 4
        ' thus enables pnlLevel and gpbStats.
        If cboEvoType.SelectedIndex.Equals(4) AndAlso i.Equals(0) Then
          pnlLevel.Enabled = True
        Else
          c(i).Enabled = i.Equals(cboEvoType.SelectedIndex)
        End If
      Next
    End If
  End Sub
  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
    SaveGame(selectedFile)
  End Sub
  ''' <summary>
  ''' Every editing control is routed here, and setting AcceptButton makes Enter trigger Save.
  ''' </summary>
  Private Sub EnableSaveButton(sender As Object, e As EventArgs) Handles cboPk.SelectedIndexChanged, cboStone.SelectedIndexChanged, nudLvl.ValueChanged,
      cboStats.SelectedIndexChanged, cboHappy.SelectedIndexChanged, cboItem.SelectedIndexChanged, cboEvoType.SelectedIndexChanged, rbNoItem.CheckedChanged
    If fActive Then
      btnSave.Enabled = True
      AcceptButton = btnSave
    End If
    ' This runs even while fActive is off, so cboItem's state always follows the no-item choice.
    If sender Is rbNoItem Then
      cboItem.Enabled = Not rbNoItem.Checked
    End If
  End Sub
  ''' <summary>
  ''' Finds the position of the selected evolution's target byte (or that of lstEvo item index) and
  ''' of its method byte. The target byte is the evolution's 1-based lstPk position as two hex
  ''' digits, e.g. the 25th entry gives "19". Each search resumes after the previous match and
  ''' repeats while the derived method position is negative, so matches in the first bytes are
  ''' passed over.
  ''' </summary>
  Sub GetByteIndices(ByRef s As String(), ByRef pkIndex As Integer, ByRef evoIndex As Integer, Optional index As Integer = -1)
    s = GetEvoBytes(lstPk.SelectedIndex)
    Dim b As Integer = lstPk.FindStringExact(If(index.Equals(-1), lstEvo.SelectedItem.ToString(),
                                                              lstEvo.Items(index).ToString())) + 1
    'loop through bytes to find index of byte
    While (evoIndex < 0)
      pkIndex = Array.IndexOf(s, b.ToString("X2"), pkIndex + 1)
      ' The method byte sits two bytes before the target, or three in the 12-byte layout.
      evoIndex = pkIndex - If(s.Length.Equals(12), 3, 2)
    End While
  End Sub
  Private Function GetEvoBytes(dexLess1 As Integer) As String()
    Dim arrayFinal As String() = Nothing
    Dim startOffset As Integer = GetStartOffset(dexLess1)
    If gsOffsets(dexLess1).Equals(0) Then
      arrayFinal = {"00"}
      Return arrayFinal
    End If
    Dim index As Integer = Array.IndexOf(branched, dexLess1)
    ' New String(n) {} allocates n + 1 elements, so a single evolution reads 3 bytes and a
    ' branched entry plusBytes + 1.
    arrayFinal = New String(If(index < 0, 2, plusBytes(index))) {}
    For i As Integer = 0 To arrayFinal.Length - 1
      arrayFinal(i) = romBytes(startOffset + i)
    Next
    Return arrayFinal
  End Function
  ''' <summary>
  ''' A 3-byte record has its target at s(2); longer data is walked record by record from the first
  ''' target, stepping 3 (or 4 for the 12-byte layout), e.g. 6 bytes give targets at 2 and 5. Each
  ''' target byte is a 1-based lstPk position, and {"00"} gives an empty array because its loop
  ''' starts past the end.
  ''' </summary>
  Private Function GetEvolutions(s As String()) As String()
    Dim a As String() = New String() {}, index As Integer
    Select Case s.Length
      Case 3
        ReDim a(0)
        a(0) = lstPk.Items(Integer.Parse(s(2), Globalization.NumberStyles.HexNumber) - 1).ToString()
      Case Else
        For b As Integer = If(s.Length.Equals(12), 3, 2) To s.Length - 1 Step If(s.Length.Equals(12), 4, 3)
          ReDim Preserve a(a.Length)
          index = Integer.Parse(s(b), Globalization.NumberStyles.HexNumber) - 1
          a(a.Length - 1) = lstPk.Items(index).ToString()
        Next
    End Select
    Return a
  End Function
  ''' <summary>
  ''' Thresholds are checked in descending order and the first one the index exceeds picks the
  ''' shift, e.g. index 100 passes 90 and loses 520, index 221 passes 214 and loses 512; -1 catches
  ''' every remaining index.
  ''' </summary>
  Private Function GetStartOffset(dexLess1 As Integer) As Integer
    Dim startOffset As Integer = gsOffsets(dexLess1)
    If crystal Then
      Dim thresholds As Integer() = New Integer() {221, 214, 189, 90, 50, -1}
      Dim shifts As Integer() = New Integer() {508, 512, 516, 520, 522, 524}
      For i As Integer = 0 To thresholds.Length - 1 'loop for the indices to find the correct location
        If dexLess1 > thresholds(i) Then
          startOffset -= shifts(i) 'as offsets vary with number value for crystal
          Exit For
        End If
      Next
    End If
    Return startOffset
  End Function
  ''' <summary>
  ''' Locates the selected record in a fresh copy of the bytes, validates the choice, stores the new
  ''' bytes in that copy, checks it against the Pokémon's other records, then writes the one record
  ''' into romBytes and the whole image to fileName.
  ''' </summary>
  Private Sub SaveGame(fileName As String)
    Dim btA As Byte()
    GetROMContents(ofd1)
    Dim s As String() = Nothing, pkIndex As Integer = -1,
        evoIndex As Integer = -1, index As Integer = lstEvo.Items.IndexOf(cboPk.Text)
    GetByteIndices(s, pkIndex, evoIndex)
    If cboPk.SelectedIndex < 0 Then
      ShowMessage("Please select a valid Pokémon from the list!", "Error", MessageBoxIcon.Exclamation, cboPk) : Exit Sub
    ElseIf lstPk.SelectedItem.ToString().Equals(cboPk.SelectedItem.ToString()) Then
      ShowMessage("Cannot select a Pokémon to evolve if it is the same as the selected one on the left!", "Error", MessageBoxIcon.Exclamation, cboPk) : Exit Sub
    ElseIf lstEvo.Items.Count > 1 AndAlso index >= 0 AndAlso Not index.Equals(lstEvo.SelectedIndex) Then
      ShowMessage(cboPk.SelectedItem.ToString() & " is already one of the evolutions!", "Error", MessageBoxIcon.Exclamation, cboPk) : Exit Sub
    End If
    Select Case cboEvoType.SelectedIndex
      Case 0
        ' Parameters are stored as two hex digits, e.g. level 36 becomes "24".
        s(pkIndex - 1) = Integer.Parse(CStr(nudLvl.Value)).ToString("X2")
      Case 1
        s(pkIndex - 1) = (cboItem.FindStringExact(cboStone.SelectedItem.ToString()) + 1).ToString("X2")
      Case 2
        ' Rejects no selection, "N/A", and any item whose text holds both "TM" and a lowercase b.
        If cboItem.SelectedIndex < 0 OrElse cboItem.SelectedItem.ToString.Equals("N/A") Then
          ShowMessage("Please select a valid item!", "Error", MessageBoxIcon.Exclamation, cboItem) : Exit Sub
        ElseIf cboItem.Text.IndexOf("TM") >= 0 AndAlso cboItem.Text.IndexOf("b") >= 0 Then
          ShowMessage("Please select a valid item!", "Error", MessageBoxIcon.Exclamation, cboItem) : Exit Sub
        Else
          s(pkIndex - 1) = If(rbNoItem.Checked, "FF", (cboItem.SelectedIndex + 1).ToString("X2"))
        End If
      Case 3
        ' The byte is built as "0" plus one digit, e.g. cboHappy index 1 gives "02".
        s(pkIndex - 1) = "0" & (cboHappy.SelectedIndex + 1).ToString()
      Case 4
        ' The 4-byte layout puts the level right after the method and the stat right before the
        ' target.
        s(evoIndex + 1) = Integer.Parse(CStr(nudLvl.Value)).ToString("X2")
        s(pkIndex - 1) = "0" & (cboStats.SelectedIndex + 1).ToString()
    End Select
    ' The method byte is the type index plus one, e.g. trade gives "03".
    s(evoIndex) = "0" & (cboEvoType.SelectedIndex + 1)
    s(pkIndex) = (lstPk.FindStringExact(cboPk.SelectedItem.ToString()) + 1).ToString("X2")
    If lstEvo.Items.Count > 1 Then 'if the Pokemon already has an evo
      If cboEvoType.SelectedIndex.Equals(4) Then
        ' Level bytes of the 4-byte records sit at 1, 5 and 9; another record with the same level
        ' and stat as the edited one is rejected.
        For i As Integer = 1 To s.Length - 1 Step 4
          If Not i.Equals(evoIndex + 1) AndAlso s(i).Equals(s(evoIndex + 1)) AndAlso s(i + 1).Equals(s(pkIndex - 1)) Then
            Dim p As String = lstPk.Items(Integer.Parse(s(i + 2), Globalization.NumberStyles.HexNumber) - 1).ToString()
            ShowMessage(String.Join(" ", {"Tyrogue evolves into", p, "in the same evolution method!"}),
                        "Error", MessageBoxIcon.Exclamation, cboStats) : Exit Sub
          End If
        Next
      Else
        ' Joining with spaces puts byte k at character k * 3, so "04 02" finds a happiness record
        ' with parameter 2, and its target starts six characters after the match.
        Dim str As String = String.Join(" ", s) 'getting the string combined
        Dim dayIndex As Integer = str.IndexOf("04 02")
        Dim nightIndex As Integer = str.IndexOf("04 03")
        Dim anyIndex As Integer = str.IndexOf("04 01")
        ' The edited record starts at evoIndex * 3 in str and is skipped.
        If anyIndex.Equals(evoIndex * 3) Then anyIndex = str.IndexOf("04 01", anyIndex + 1)
        If dayIndex >= 0 OrElse nightIndex >= 0 Then
          ' A daytime or nighttime happiness record blocks the edited one from using happiness
          ' anytime (cboHappy index 0); the message swaps in the matching time.
          If cboEvoType.SelectedIndex.Equals(3) AndAlso cboHappy.SelectedIndex.Equals(0) Then
            Dim s2 As String = lstPk.Items(Integer.Parse(str.Substring(If(dayIndex >= 0, dayIndex, nightIndex) + 6, 2), Globalization.NumberStyles.HexNumber) - 1).ToString()
            Dim msg As String = "by happiness anytime meaning no other Pokémon can evolve through happiness anytime!"
            msg = msg.Replace("anytime", If(dayIndex >= 0, "daytime", "nighttime"))
            ShowMessage(String.Join(" ", {lstPk.SelectedItem.ToString(), "already evolves into", s2, msg}), "Error",
                        MessageBoxIcon.Exclamation, cboEvoType) : Exit Sub
          End If
        End If
        ' Another happiness-anytime record blocks any happiness method on the edited record.
        If anyIndex >= 0 Then
          Select Case cboEvoType.SelectedIndex
            Case 3
              Dim s2 As String = lstPk.Items(Integer.Parse(str.Substring(anyIndex + 6, 2), Globalization.NumberStyles.HexNumber) - 1).ToString()
              ShowMessage(String.Join(" ", {lstPk.SelectedItem.ToString(), "already evolves into", s2,
                          "by happiness anytime meaning no other Pokémon can evolve through happiness!"}), "Error",
                          MessageBoxIcon.Exclamation, cboEvoType) : Exit Sub
          End Select
        End If
        ' Parameter bytes of 3-byte records sit at 1, 4, 7 and so on; another record with the same
        ' parameter as the edited one is rejected, and focus goes to the control for the current
        ' type.
        For i As Integer = 1 To s.Length - 1 Step 3 'checking if the Pokemon already evolves into the evolution in the same way
          If Not i.Equals(evoIndex + 1) AndAlso s(i).Equals(s(evoIndex + 1)) Then
            Dim p As String = lstPk.Items(Integer.Parse(s(i + 1), Globalization.NumberStyles.HexNumber) - 1).ToString()
            Dim c As Control() = {nudLvl, cboStone, If(rbNoItem.Checked, CType(rbNoItem, Control), cboItem), cboHappy}
            ShowMessage(String.Join(" ", {lstPk.SelectedItem.ToString(), "already evolves into", p,
                        "in the same evolution method!"}), "Error", MessageBoxIcon.Exclamation, c(cboEvoType.SelectedIndex)) : Exit Sub
          End If
        Next
      End If
    End If
    ' The record starts at the Pokémon's offset plus its lstEvo position times the record size,
    ' e.g. the second evolution in a 3-byte list starts 3 bytes in.
    Dim startOffset As Integer = GetStartOffset(lstPk.SelectedIndex), evoStart As Integer =
                        startOffset + (lstEvo.SelectedIndex * If(lstPk.SelectedIndex.Equals(235), 4, 3))
    romBytes(evoStart) = s(evoIndex) 'set the method
    If lstPk.SelectedIndex.Equals(235) Then romBytes(evoStart + 1) = s(evoIndex + 1) 'if Tyrogue
    romBytes(evoStart + If(lstPk.SelectedIndex.Equals(235), 2, 1)) = s(pkIndex - 1) 'set param
    romBytes(evoStart + If(lstPk.SelectedIndex.Equals(235), 3, 2)) = s(pkIndex) 'set evolution
    ' Every hex string in romBytes becomes one byte, so the full image is written, not only the
    ' changed record.
    ReDim btA(romBytes.Length - 1)
    For i As Integer = 0 To romBytes.Length - 1
      btA(i) = Byte.Parse(romBytes(i), Globalization.NumberStyles.HexNumber)
    Next
    Try
      Dim fInfo As New IO.FileInfo(fileName)
      ' A read-only flag is cleared first so the write is not refused because of it.
      If fInfo.Exists AndAlso fInfo.IsReadOnly = True Then IO.File.SetAttributes(fileName, IO.FileAttributes.Normal)
      IO.File.WriteAllBytes(fileName, btA)
      ShowMessage(lstPk.SelectedItem.ToString() & "'s evolution edited!", "Save successful", MessageBoxIcon.Information, Nothing)
    Catch ex As Exception
      ' Returning here skips disabling Save, so the user can retry or use Save as.
      ShowMessage(ex.Message & Environment.NewLine & "Try restarting the program or use the 'Save as' menu.",
                  "Error saving", MessageBoxIcon.Exclamation, Nothing) : Exit Sub
    End Try
    btnSave.Enabled = False
    ' Reloads and refreshes the lists so they show the bytes that were actually saved. After Save as,
    ' the saved file is the open ROM from here on.
    ofd1.FileName = fileName
    GetROMContents(ofd1) 'get contents of the new saved file
    lstPk_SelectedIndexChanged(lstPk, New EventArgs())
  End Sub
  Private Sub ShowNote(fileName As String)
    Try
      Dim note As String = System.IO.Path.Combine(Application.StartupPath, fileName & ".txt")
      ' Mono finds xdg-open for a document but does not run it, so Unix starts xdg-open itself. A
      ' missing note goes to Process.Start, which throws for it.
      If Environment.OSVersion.Platform.Equals(PlatformID.Unix) AndAlso IO.File.Exists(note) Then
        Diagnostics.Process.Start("xdg-open", """" & note & """")
      Else
        Diagnostics.Process.Start(note)
      End If
    Catch ex As Exception
      ' Any failure to open the note ends in this same message.
      ShowMessage("Either you have already deleted the notes or it is moved to another location.",
                  "Error", MessageBoxIcon.Exclamation, Nothing)
    End Try
  End Sub
End Class
