Imports System.Reflection
Imports System.Text
Imports eFootball_2021_Mod_Manager

''' <summary>
''' Drives Form1 as the program opens it, with its data\app.ini and data\DLC21.db in the test
''' output folder and the mods in a temp folder. Dialogs can't be answered here, so the tests set
''' the paths the dialogs would set and go on through the buttons and the paths the jobs take.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run again for every test instance, so each test gets fresh paths; DataDir
    ''' is the data folder in the test output directory, where Form1 finds app.ini and DLC21.db.
    ''' </summary>
    Private ReadOnly DataDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
    Private ReadOnly Ini As String = Path.Combine(DataDir, "app.ini")
    Private ReadOnly Db As String = Path.Combine(DataDir, "DLC21.db")
    ''' <summary>
    ''' The DLC list is captured before the test changes it, because Job7 appends rows and Job8
    ''' overwrites the file; Dispose writes this text back so later tests start from the same list
    ''' of five versions.
    ''' </summary>
    Private ReadOnly ShippedDb As String = File.ReadAllText(Db)
    ''' <summary>
    ''' A random folder under the temp path keeps each test's mods and DpFileList.bin apart, and
    ''' Dispose deletes it with everything in it.
    ''' </summary>
    Private ReadOnly ModDir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly Bin As String = Path.Combine(ModDir, "DpFileList.bin")

    Public Sub New()
        ' notes.txt is the one file that is not a .cpk; Job2 expects three names, so it checks
        ' that only .cpk files are listed.
        For Each name In {"mod_a.cpk", "dt80_300E_x64.cpk", "dt80_100E_x64.cpk", "notes.txt"}
            File.WriteAllText(Path.Combine(ModDir, name), "")
        Next
        ' By default the mod folder is set and no DpFileList.bin is given, so a new form lists
        ' three mods with none selected.
        SetIni("cpk.path=" & ModDir, "dpfilelist.path=")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied first because disposing a form removes it from that collection,
        ' which would change it during the loop; this also disposes any FrmAlert whose timer has
        ' not yet closed it.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        File.WriteAllText(Db, ShippedDb)
        Directory.Delete(ModDir, True)
    End Sub

    Private Sub SetIni(ParamArray lines As String())
        ' Every test's ini starts with the [devex] section and dlc.update=0, and the given lines
        ' follow in that same section, which is where ReadINI("devex", ...) looks for them.
        File.WriteAllLines(Ini, {"[devex]", "dlc.update=0"}.Concat(lines))
    End Sub

    Private Shared Function Open() As Form1
        Dim f As New Form1
        ' Showing the form raises its Load event, so settings and lists are already filled when
        ' Open returns; fading in still needs the message loop, which Job1 pumps.
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Runs the message loop so timers and work posted back to the UI thread can run, then gives up
    ''' after about 5 seconds; returning done() once more lets Assert.True report a timeout as a
    ''' failure.
    ''' </summary>
    Private Shared Function Pump(done As Func(Of Boolean)) As Boolean
        Dim clock = Stopwatch.StartNew()
        Do Until done() OrElse clock.ElapsedMilliseconds > 5000
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>
    ''' Alerts close themselves when TmrClose ticks, so tests read these texts right after the
    ''' action that showed them.
    ''' </summary>
    Private Shared Function Alerts() As String()
        Return Application.OpenForms.OfType(Of FrmAlert).Select(Function(a) a.LblMsg.Text).ToArray()
    End Function

    Private Shared Function Items(list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' GetMethod returns Nothing for an unknown name, and the Invoke then throws
    ''' NullReferenceException; the name must also match a single non-public instance method.
    ''' </summary>
    Private Shared Sub CallPrivate(target As Object, name As String, ParamArray args As Object())
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    ''' <summary>Writes DpFileList.bin with all three mods for DLC row 2, or the given row, through Apply Mods.</summary>
    Private Sub ApplyAll(f As Form1, Optional row As Integer = 2)
        ' The bin is created with "old" only when missing, so Job7 can find that text in the .bak
        ' file; a later ApplyAll backs up whatever the previous apply wrote.
        If Not File.Exists(Bin) Then File.WriteAllText(Bin, "old")
        f.TxtDpPath.Text = Bin
        f.ChkAll.Checked = True
        f.CmbDLC.SelectedIndex = row
        f.BtnApply.PerformClick()
    End Sub

    <Fact>
    Public Sub Job1_StartLoadsVersionsSettingsModsAndList()
        ' The first form writes a real DpFileList.bin for row 2; the ini then points at it, so the
        ' second start must read the mod folder, the selection and the version back from both
        ' paths.
        ApplyAll(Open())
        SetIni("cpk.path=" & ModDir, "dpfilelist.path=" & Bin)
        Dim f = Open()
        Assert.Equal({"1.00 (Base)", "DLC 1.0", "DLC 2.0", "DLC 3.0", "DLC 4.0"}, f.CmbDLC.Items.Cast(Of String).ToArray())
        Assert.Equal(ModDir, f.TxtCpkPath.Text)
        Assert.Equal(3, f.CheckedListBox1.Items.Count)
        Assert.Equal(3, f.ListBox1.Items.Count)
        Assert.Equal(2, f.CmbDLC.SelectedIndex)
        Assert.NotNull(f.PictureBox1.Image)
        Assert.True(Pump(Function() f.Opacity = 1))
    End Sub

    <Fact>
    Public Sub Job2_CpkFolderListsCpksDt80First()
        ' Both paths are empty, so the list starts empty; setting the text box and calling MuatCpk
        ' does what the folder dialog would do.
        SetIni("cpk.path=", "dpfilelist.path=")
        Dim f = Open()
        Assert.Empty(f.CheckedListBox1.Items)
        f.TxtCpkPath.Text = ModDir
        CallPrivate(f, "MuatCpk")
        Dim names = Items(f.CheckedListBox1)
        Assert.Equal(3, names.Length)
        Assert.All(names.Take(2), Sub(n) Assert.StartsWith("dt80_", n))
        Assert.Equal("mod_a.cpk", names(2))
    End Sub

    <Fact>
    Public Sub Job3_DpFileListFillsSelectionChecksAndVersion()
        ' Row 0 is chosen before reading the bin, so ending on row 2 shows that the version came
        ' from the file's records.
        ApplyAll(Open())
        Dim f = Open()
        f.CmbDLC.SelectedIndex = 0
        Assert.Empty(f.ListBox1.Items)
        f.TxtDpPath.Text = Bin
        CallPrivate(f, "DP_READ", Bin)
        Assert.Equal(Items(f.CheckedListBox1), Items(f.ListBox1))
        Assert.Equal(3, f.CheckedListBox1.CheckedItems.Count)
        Assert.Equal(2, f.CmbDLC.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Job4_CheckingAModAddsItAndUncheckingRemovesIt()
        Dim f = Open()
        Dim i = f.CheckedListBox1.Items.IndexOf("mod_a.cpk")
        ' The item is selected first, as a click would do, before it is checked.
        f.CheckedListBox1.SelectedIndex = i
        f.CheckedListBox1.SetItemChecked(i, True)
        Assert.Equal({"mod_a.cpk"}, Items(f.ListBox1))
        f.CheckedListBox1.SetItemChecked(i, False)
        Assert.Empty(f.ListBox1.Items)
    End Sub

    <Fact>
    Public Sub Job5_CheckAllUncheckAllAndReload()
        Dim f = Open()
        f.ChkAll.Checked = True
        Assert.Equal(Items(f.CheckedListBox1), Items(f.ListBox1))
        Assert.Equal(3, f.CheckedListBox1.CheckedItems.Count)
        f.ChkAll.Checked = False
        Assert.Empty(f.ListBox1.Items)
        Assert.Empty(f.CheckedListBox1.CheckedItems)

        f.ChkAll.Checked = True
        f.BtnUnchekAll.PerformClick()
        Assert.Empty(f.ListBox1.Items)
        Assert.Empty(f.CheckedListBox1.CheckedItems)
        Assert.Contains("All Mods Unchecked", Alerts())

        ' mod_b is created after the form has listed the folder, so only Reload can bring the
        ' count from 3 to 4.
        File.WriteAllText(Path.Combine(ModDir, "mod_b.cpk"), "")
        f.BtnReload.PerformClick()
        Assert.Equal(4, f.CheckedListBox1.Items.Count)
        Assert.Contains("Reloaded", Alerts())
    End Sub

    <Fact>
    Public Sub Job6_DraggingASelectedModMovesIt()
        Dim f = Open()
        f.ChkAll.Checked = True
        Dim before = Items(f.ListBox1)
        Dim drop = Sub(from As Integer, clientPoint As Drawing.Point)
                       f.ListBox1.SelectedIndex = from
                       Dim screen = f.ListBox1.PointToScreen(clientPoint)
                       ' DragEventArgs carries screen coordinates, so the client point is
                       ' converted; OnDragDrop is protected and is reached through reflection to
                       ' raise the DragDrop event.
                       Dim args As New DragEventArgs(New DataObject(DataFormats.Text, f.ListBox1.Text), 0, screen.X, screen.Y, DragDropEffects.All, DragDropEffects.Move)
                       CallPrivate(f.ListBox1, "OnDragDrop", args)
                   End Sub
        ' Below the last entry: the first one goes to the end.
        drop(0, New Drawing.Point(5, f.ListBox1.ClientSize.Height - 2))
        ' Starting from 0,1,2, dropping entry 0 below the list gives 1,2,0; the second drop moves
        ' index 2, now before(0), back to the top.
        Assert.Equal({before(1), before(2), before(0)}, Items(f.ListBox1))
        ' Onto the first entry: the last one goes to the top.
        drop(2, f.ListBox1.GetItemRectangle(0).Location + New Drawing.Size(5, 5))
        Assert.Equal({before(0), before(1), before(2)}, Items(f.ListBox1))
    End Sub

    <Fact>
    Public Sub Job7_ApplyWritesRecordsAndBackupOrStopsOnMissingInput()
        Dim f = Open()
        ApplyAll(f)
        Dim bytes = File.ReadAllBytes(Bin)
        ' Three records of 48 bytes give 144 bytes, followed by 16 zero bytes; bytes 0 and 8 of
        ' each record hold the DLC row, byte 4 counts down (3, 2, 1 for records 0 to 2), and bytes
        ' 16 to 47 hold the name padded with zeros.
        Assert.Equal(160, bytes.Length)
        Assert.Equal("old", File.ReadAllText(Bin & ".bak"))
        ' Row 2 is chosen: dt80_100E takes row 1, dt80_300E is past it and takes row 2.
        Dim rows As New Dictionary(Of String, Byte) From {{"dt80_100E_x64.cpk", 1}, {"dt80_300E_x64.cpk", 2}, {"mod_a.cpk", 2}}
        For r = 0 To 2
            Dim name = f.ListBox1.Items(r).ToString()
            Assert.Equal(rows(name), bytes(r * 48))
            Assert.Equal(rows(name), bytes(r * 48 + 8))
            Assert.Equal(CByte(3 - r), bytes(r * 48 + 4))
            Assert.Equal(name.PadRight(32, Chr(0)), Encoding.ASCII.GetString(bytes, r * 48 + 16, 32))
        Next
        Assert.All(bytes.Skip(144), Sub(b) Assert.Equal(0, b))
        Assert.Contains("Mods successfully applied", Alerts())

        ' With no version chosen, Apply must leave the file byte for byte as it was.
        f.CmbDLC.SelectedIndex = -1
        f.BtnApply.PerformClick()
        Assert.Equal(bytes, File.ReadAllBytes(Bin))
        Assert.Contains("Please select DLC version", Alerts())

        ' A list of 17 versions: the last row's header is written too.
        File.AppendAllLines(Db, Enumerable.Range(5, 12).Select(Function(r) $"{r};DLC;{r:X2};00;00;00;00;00;00;00;{r:X2};00;00;00;00;00;00;00"))
        ApplyAll(Open(), 16)
        Assert.Equal(16, File.ReadAllBytes(Bin)(2 * 48))
    End Sub

    <Fact>
    Public Sub Job8_UpdateDlcListFromTheCheckedServer()
        Dim longer = Path.Combine(ModDir, "longer.db")
        ' The longer list adds one version, so the dropdown grows from 5 to 6; file URIs let both
        ' servers be read without a network.
        File.WriteAllText(longer, ShippedDb & "5;DLC 5.0;05;00;00;00;00;00;00;00;05;00;00;00;00;00;00;00" & vbLf)
        Dim shipped = Path.Combine(ModDir, "shipped.db")
        File.WriteAllText(shipped, ShippedDb)
        SetIni("cpk.path=", "dlc.server1=" & New Uri(longer).AbsoluteUri, "dlc.server2=" & New Uri(shipped).AbsoluteUri)
        Dim f = Open()
        f.BtnUpdateDlc.PerformClick()
        ' The update finishes after the click has returned, so the test pumps until the dropdown
        ' changes.
        Assert.True(Pump(Function() f.CmbDLC.Items.Count = 6))
        Assert.Equal(File.ReadAllText(longer), File.ReadAllText(Db))
        Assert.Contains("Update DLC list success, please restart this program", Alerts())

        ' The local list now equals server 1's list, so a second check reports no update and
        ' leaves the file unchanged.
        f.BtnUpdateDlc.PerformClick()
        Assert.True(Pump(Function() Alerts().Contains("No update available")))
        Assert.Equal(File.ReadAllText(longer), File.ReadAllText(Db))

        ' Picking server 2 unchecks server 1, and its shorter shipped list still replaces the
        ' local one.
        f.CtxMnuServer2.PerformClick()
        Assert.False(f.CtxMnuServer1.Checked)
        Assert.True(f.CtxMnuServer2.Checked)
        f.BtnUpdateDlc.PerformClick()
        Assert.True(Pump(Function() f.CmbDLC.Items.Count = 5))
        Assert.Equal(ShippedDb, File.ReadAllText(Db))
    End Sub

    <Fact>
    Public Sub Job9_SettingsAreSavedAndReadBackAtTheNextStart()
        File.WriteAllText(Bin, "old")
        Dim same = Path.Combine(ModDir, "same.db")
        File.WriteAllText(same, ShippedDb)
        SetIni("cpk.path=", "dpfilelist.path=", "dlc.server1=" & New Uri(same).AbsoluteUri)
        Dim f = Open()
        f.ChkUpdate.Checked = True
        Assert.Equal("1", ReadINI("devex", "dlc.update", Ini))
        f.TxtCpkPath.Text = ModDir
        f.TxtDpPath.Text = Bin
        ' ✕ starts the fade-out that ends the process, so the form goes before any message is pumped.
        f.BtnExit.PerformClick()
        ' The form is disposed before any message is pumped, so the values read back below must
        ' already be in app.ini when the click returns.
        f.Dispose()

        f = Open()
        Assert.Equal(ModDir, f.TxtCpkPath.Text)
        Assert.Equal(Bin, f.TxtDpPath.Text)
        Assert.True(f.ChkUpdate.Checked)
        ' Closing the form saves again, so the cleared DpFileList path is written as empty while
        ' the mod folder stays.
        f.TxtDpPath.Text = ""
        f.Close()
        Assert.Equal("", ReadINI("devex", "dpfilelist.path", Ini))
        Assert.Equal(ModDir, ReadINI("devex", "cpk.path", Ini))
    End Sub

    <Fact>
    Public Sub Job10_CountersAndNoCpkLabelsFollowTheLists()
        Dim f = Open()
        ' The counters and labels may change only after messages are pumped, so the test waits for
        ' them; with nothing selected, only the second no-cpk label shows.
        Assert.True(Pump(Function() f.Label4.Text = "MODs List: 3" AndAlso f.Label5.Text = "Selected MODs: 0"))
        Assert.False(f.LblNoCpk1.Visible)
        Assert.True(f.LblNoCpk2.Visible)
        f.ChkAll.Checked = True
        Assert.True(Pump(Function() f.Label5.Text = "Selected MODs: 3" AndAlso Not f.LblNoCpk2.Visible))
    End Sub

    <Fact>
    Public Sub Job12_NotificationShowsTheOutcomeAndClosesByItself()
        File.WriteAllText(Bin, "old")
        SetIni("cpk.path=" & ModDir, "dpfilelist.path=" & Bin)
        Dim f = Open()
        ' The default ini selects no mods, so Apply leaves the bin untouched and shows one alert
        ' in the red used for failed.
        f.BtnApply.PerformClick()
        Assert.Equal("old", File.ReadAllText(Bin))
        Dim alert = Application.OpenForms.OfType(Of FrmAlert).Single()
        Assert.Equal("No Mods Selected!", alert.LblMsg.Text)
        Assert.Equal(Drawing.Color.FromArgb(227, 44, 74).ToArgb(), alert.BackColor.ToArgb())
        Assert.True(Pump(Function() Not Application.OpenForms.OfType(Of FrmAlert).Any()))
    End Sub

    <Fact>
    Public Sub IniRules_TrimMissingReplaceAndAdd()
        Dim file = Path.Combine(ModDir, "rules.ini")
        ' Checks that ReadINI trims spaces around keys and values and looks only in the named
        ' section; WriteINI replaces the whole line (so "cpk.path =  /mods  " becomes "cpk.path=
        ' /new"), inserts dlc.update after the section's last non-empty line (before the blank
        ' line), and appends [added] at the end.
        IO.File.WriteAllLines(file, {"; comment", "[other]", "cpk.path=elsewhere", "", "[devex]", "cpk.path =  /mods  ", "", "[last]", "x=1"})
        Assert.Equal("/mods", ReadINI("devex", "cpk.path", file))
        Assert.Equal("", ReadINI("devex", "dlc.update", file))
        Assert.Equal("", ReadINI("none", "cpk.path", file))
        Assert.Equal("", ReadINI("devex", "cpk.path", file & ".missing"))

        WriteINI("devex", "cpk.path", " /new", file)
        WriteINI("devex", "dlc.update", "1", file)
        WriteINI("added", "k", "v", file)
        Assert.Equal("/new", ReadINI("devex", "cpk.path", file))
        Assert.Equal("1", ReadINI("devex", "dlc.update", file))
        Assert.Equal("", ReadINI("last", "dlc.update", file))
        Assert.Equal("v", ReadINI("added", "k", file))
        Assert.Equal("elsewhere", ReadINI("other", "cpk.path", file))
        Assert.Equal({"; comment", "[other]", "cpk.path=elsewhere", "", "[devex]", "cpk.path= /new", "dlc.update=1", "", "[last]", "x=1", "[added]", "k=v"}, IO.File.ReadAllLines(file))
    End Sub
End Class
