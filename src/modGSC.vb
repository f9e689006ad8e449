Module modGSC
  ''' <summary>
  ''' The open ROM, one two-digit upper-case hex string per byte.
  ''' </summary>
  Public romBytes As String()
  ''' <summary>
  ''' The file that Save changes writes.
  ''' </summary>
  Public selectedFile As String
  ''' <summary>
  ''' True once a ROM is open. The form's handlers do nothing before.
  ''' </summary>
  Public fActive As Boolean
  ''' <summary>
  ''' True for a Crystal ROM, whose evolution offsets are shifted.
  ''' </summary>
  Public crystal As Boolean

  ''' <summary>
  ''' Reads the file named by ofd into romBytes.
  ''' </summary>
  Sub GetROMContents(ofd As OpenFileDialog)
    romBytes = Array.ConvertAll(IO.File.ReadAllBytes(ofd.FileName), Function(b) b.ToString("X2"))
  End Sub
  Sub ShowMessage(text As String, caption As String, icon As MessageBoxIcon, control As Control)
    MessageBox.Show(text, caption, MessageBoxButtons.OK, icon)
    If control IsNot Nothing Then control.Focus()
  End Sub
  ''' <summary>
  ''' Wires the File and Help menus and opening a ROM, from the menu or by dropping a file on the form.
  ''' </summary>
  Sub GSCEvents(form As Form, ofd As OpenFileDialog, lblName As Label, pnlEdit As Panel, mnuSaveAs As ToolStripMenuItem,
                lists As ListBox(), btnSave As Button, mnuOpen As ToolStripMenuItem, mnuExit As ToolStripMenuItem, mnuAbout As ToolStripMenuItem)
    Dim openROM As Action =
      Sub()
        fActive = False
        GetROMContents(ofd)
        ' The cartridge title is the ASCII at 134 to 13E, padded with NULs.
        Dim title As String = String.Empty
        For i As Integer = &H134 To Math.Min(&H13E, romBytes.Length - 1)
          title += ChrW(Integer.Parse(romBytes(i), Globalization.NumberStyles.HexNumber))
        Next
        title = title.TrimEnd(ChrW(0))
        Dim gsc As Boolean = Array.IndexOf({"POKEMON_GLD", "POKEMON_SLV", "PM_CRYSTAL"}, title) >= 0
        lblName.Text = "Game Name: " & If(gsc, title, "None")
        pnlEdit.Enabled = gsc
        mnuSaveAs.Enabled = gsc
        btnSave.Enabled = False
        If Not gsc Then
          ShowMessage(IO.Path.GetFileName(ofd.FileName) & " is not a Gold, Silver or Crystal ROM!", "Error", MessageBoxIcon.Exclamation, Nothing)
          Exit Sub
        End If
        crystal = title.Equals("PM_CRYSTAL")
        selectedFile = ofd.FileName
        ' Cleared while fActive is False, so that selecting the first item again fills the view.
        For Each l As ListBox In lists
          l.SelectedIndex = -1
        Next
        fActive = True
        For Each l As ListBox In lists
          l.SelectedIndex = 0
        Next
      End Sub
    AddHandler mnuOpen.Click, Sub()
                                If ofd.ShowDialog() = DialogResult.OK Then openROM()
                              End Sub
    AddHandler form.DragEnter, Sub(sender As Object, e As DragEventArgs)
                                 If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
                               End Sub
    AddHandler form.DragDrop, Sub(sender As Object, e As DragEventArgs)
                                ofd.FileName = CType(e.Data.GetData(DataFormats.FileDrop), String())(0)
                                openROM()
                              End Sub
    AddHandler mnuExit.Click, Sub() form.Close()
    AddHandler mnuAbout.Click, Sub() ShowMessage(form.Text & Environment.NewLine & "Version " & GetType(modGSC).Assembly.GetName().Version.ToString(),
                                                 "About", MessageBoxIcon.Information, Nothing)
  End Sub
  ''' <summary>
  ''' Ctrl+C copies the selected item of the focused list or combo box, and Ctrl+V selects the item
  ''' that matches the clipboard. The form must have KeyPreview set.
  ''' </summary>
  Sub CopyPasteOnControls(form As Form)
    AddHandler form.KeyDown, Sub(sender As Object, e As KeyEventArgs)
                               Dim c As Object = form.ActiveControl
                               If Not (TypeOf c Is ListBox OrElse TypeOf c Is ComboBox) OrElse Not e.Control Then Exit Sub
                               If e.KeyCode.Equals(Keys.C) AndAlso c.SelectedIndex >= 0 Then
                                 Clipboard.SetText(c.GetItemText(c.SelectedItem))
                                 e.Handled = True
                               ElseIf e.KeyCode.Equals(Keys.V) AndAlso Clipboard.ContainsText() Then
                                 Dim i As Integer = c.FindStringExact(Clipboard.GetText())
                                 If i >= 0 Then c.SelectedIndex = i
                                 e.Handled = True
                               End If
                             End Sub
  End Sub
  Sub FirstItem(form As Form)
    Dim controls As New Stack(Of Control)({form})
    While controls.Count > 0
      Dim c As Control = controls.Pop()
      For Each child As Control In c.Controls
        controls.Push(child)
      Next
      If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).Items.Count > 0 Then CType(c, ComboBox).SelectedIndex = 0
    End While
  End Sub
  ''' <summary>
  ''' Letters typed in a list box within a second of each other select the first item that starts
  ''' with all of them.
  ''' </summary>
  Sub ListType(form As Form)
    Dim typed As String = String.Empty, lastKey As Date = Date.MinValue
    AddHandler form.KeyPress, Sub(sender As Object, e As KeyPressEventArgs)
                                Dim l As ListBox = TryCast(form.ActiveControl, ListBox)
                                If l Is Nothing OrElse Char.IsControl(e.KeyChar) Then Exit Sub
                                If (Date.Now - lastKey).TotalMilliseconds > 1000 Then typed = String.Empty
                                lastKey = Date.Now
                                typed += e.KeyChar
                                Dim i As Integer = l.FindString(typed)
                                If i >= 0 Then l.SelectedIndex = i
                                e.Handled = True
                              End Sub
  End Sub
  ''' <summary>
  ''' Down on the last item of a list or combo box goes to the first, and Up on the first to the last.
  ''' </summary>
  Sub WrapLC(form As Form)
    AddHandler form.KeyDown, Sub(sender As Object, e As KeyEventArgs)
                               Dim c As Object = form.ActiveControl
                               If Not (TypeOf c Is ListBox OrElse TypeOf c Is ComboBox) OrElse c.Items.Count.Equals(0) Then Exit Sub
                               If e.KeyCode.Equals(Keys.Down) AndAlso c.SelectedIndex.Equals(c.Items.Count - 1) Then
                                 c.SelectedIndex = 0
                                 e.Handled = True
                               ElseIf e.KeyCode.Equals(Keys.Up) AndAlso c.SelectedIndex.Equals(0) Then
                                 c.SelectedIndex = c.Items.Count - 1
                                 e.Handled = True
                               End If
                             End Sub
  End Sub
  ''' <summary>
  ''' Opens the form where it was when last closed, and saves its place when it closes.
  ''' </summary>
  Sub LoadLocation(form As Form)
    Dim x As String = GetSetting(form.Text, "Location", "Left"), y As String = GetSetting(form.Text, "Location", "Top")
    If Not (x.Equals(String.Empty) OrElse y.Equals(String.Empty)) Then
      form.StartPosition = FormStartPosition.Manual
      form.Location = New Drawing.Point(Integer.Parse(x), Integer.Parse(y))
    End If
    AddHandler form.FormClosing, Sub()
                                   If form.WindowState.Equals(FormWindowState.Normal) Then
                                     SaveSetting(form.Text, "Location", "Left", form.Left.ToString())
                                     SaveSetting(form.Text, "Location", "Top", form.Top.ToString())
                                   End If
                                 End Sub
  End Sub
End Module
