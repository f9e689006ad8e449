<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shows a new frmEvo for each test, writes its ROM files into a folder of its own, and plays the
''' user's part in the form's dialogs, message boxes and keys.
''' </summary>
Public MustInherit Class EditorTest
  Implements IDisposable
  Protected frm As New frmEvo()
  Protected folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName

  Sub New()
    frm.Show()
    Application.DoEvents()
  End Sub
  Sub Dispose() Implements IDisposable.Dispose
    frm.Dispose()
    IO.Directory.Delete(folder, True)
  End Sub
  ''' <summary>
  ''' Writes a 2 MiB .gbc file with title at 134 and each record at its offset, and returns its path.
  ''' </summary>
  Protected Function WriteROM(title As String, records As Dictionary(Of Integer, Byte())) As String
    Dim rom(&H1FFFFF) As Byte
    Text.Encoding.ASCII.GetBytes(title).CopyTo(rom, &H134)
    For Each r In records
      r.Value.CopyTo(rom, r.Key)
    Next
    Dim path As String = IO.Path.Combine(folder, title & ".gbc")
    IO.File.WriteAllBytes(path, rom)
    Return path
  End Function
  ''' <summary>
  ''' Records at frmEvo's Gold and Silver offsets: Golbat, Gloom, Poliwhirl, Kadabra, Slowpoke, Eevee
  ''' and Tyrogue as in the games, and a level 16 evolution into the next species for the rest.
  ''' changes replaces the records of the species at those list indices.
  ''' </summary>
  Protected Function GoldRecords(Optional changes As Dictionary(Of Integer, Byte()) = Nothing) As Dictionary(Of Integer, Byte())
    Dim gsOffsets As Integer() = frm.GetType().GetField("gsOffsets", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    Dim species As New Dictionary(Of Integer, Byte()) From {
      {41, {4, 1, &HA9}}, {43, {2, &H22, &H2D, 2, &HA9, &HB6}}, {60, {2, &H18, &H3E, 3, &H52, &HBA}},
      {63, {3, &HFF, &H41}}, {78, {1, &H25, &H50, 3, &H52, &HC7}},
      {132, {2, &H18, &H86, 2, &H17, &H87, 2, &H16, &H88, 4, 2, &HC4, 4, 3, &HC5}},
      {235, {5, &H14, 2, &H6A, 5, &H14, 1, &H6B, 5, &H14, 3, &HED}}}
    If changes IsNot Nothing Then
      For Each c In changes
        species(c.Key) = c.Value
      Next
    End If
    Dim records As New Dictionary(Of Integer, Byte())
    For i As Integer = 0 To gsOffsets.Length - 1
      If gsOffsets(i) > 0 Then records(gsOffsets(i)) = If(species.ContainsKey(i), species(i), New Byte() {1, 16, CByte(i + 2)})
    Next
    Return records
  End Function
  ''' <summary>
  ''' Records at Crystal's shifted offsets for Bulbasaur (at level 18), Eevee and Tyrogue.
  ''' </summary>
  Protected Function CrystalRecords() As Dictionary(Of Integer, Byte())
    Return New Dictionary(Of Integer, Byte()) From {
      {&H429B3 - 524, {1, 18, 2}}, {&H434C0 - 520, {2, &H18, &H86, 2, &H17, &H87, 2, &H16, &H88, 4, 2, &HC4, 4, 3, &HC5}},
      {&H43CF7 - 508, {5, &H14, 2, &H6A, 5, &H14, 1, &H6B, 5, &H14, 3, &HED}}}
  End Function
  ''' <summary>
  ''' Drops fileName on the window, as from a file manager.
  ''' </summary>
  Protected Sub Drop(fileName As String)
    Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {fileName}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
    Raise(frm, "OnDragDrop", e)
  End Sub
  ''' <summary>
  ''' Raises the control's event through its protected On method, as the control does for the user.
  ''' </summary>
  Protected Sub Raise(control As Control, onMethod As String, e As EventArgs)
    GetType(Control).GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
  End Sub
  ''' <summary>
  ''' Runs action and answers what it shows, the topmost window at a time: a file dialog gets
  ''' fileName and its Open or Save button, and each message box is noted as "caption: text" and
  ''' accepted.
  ''' </summary>
  Protected Function Answer(action As Action, Optional fileName As String = Nothing) As List(Of String)
    Dim shown As New List(Of String)
    Dim tmr As New Timer With {.Interval = 50}
    AddHandler tmr.Tick, Sub()
                           Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(o) o.Modal)
                           If f Is Nothing Then Exit Sub
                           Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                           If text IsNot Nothing Then
                             shown.Add(f.Text & ": " & text.GetValue(f))
                             f.DialogResult = DialogResult.Yes
                           Else
                             f.Controls.OfType(Of ComboBox)().First(Function(c) Not c.Items.Contains("GBC files")).Text = fileName
                             Dim button As Button = f.Controls.OfType(Of Button)().First(Function(b) b.Text.Equals("Open") OrElse b.Text.Equals("Save"))
                             ' Clicked from the message loop, so that a message box it shows is answered too.
                             button.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
                           End If
                         End Sub
    tmr.Start()
    Try
      action()
      Application.DoEvents()
    Finally
      tmr.Dispose()
    End Try
    Return shown
  End Function
  ''' <summary>
  ''' Gives control the focus and raises the form's key events for keys, as its KeyPreview does.
  ''' </summary>
  Protected Sub Press(control As Control, ParamArray keyData As Keys())
    control.Focus()
    For Each k In keyData
      Raise(frm, "OnKeyDown", New KeyEventArgs(k))
      If k >= Keys.A AndAlso k <= Keys.Z Then Raise(frm, "OnKeyPress", New KeyPressEventArgs(Char.ToLower(ChrW(k))))
    Next
  End Sub
  Protected Function Find(Of T As Control)(name As String) As T
    Return frm.Controls.Find(name, True)(0)
  End Function
  Protected Function MenuItem(text As String) As ToolStripMenuItem
    Return frm.MainMenuStrip.Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)()).
      First(Function(m) m.Text.Replace("&", "").StartsWith(text))
  End Function
End Class
