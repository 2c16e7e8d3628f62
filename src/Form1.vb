' Lets the user pick .cpk mod files from a folder, put them in order, and write that selection
' into a DpFileList.bin list that carries a DLC header on each entry. Form1_Load calls MuatDLC to
' load header rows from data\DLC21.db into ArrDLC and CmbDLC, restores the saved paths from
' app.ini, then calls RELOAD. RELOAD fills CheckedListBox1 with the folder's cpk names and
' ListBox1 with the names already in the list file. The two lists are kept in step: ticking a file
' appends it to ListBox1 unless loadstatus is False, and LBtoCLB ticks the files named in
' ListBox1. BtnApply_Click writes ListBox1's order back to the file, and CheckUpdate can replace
' DLC21.db with text downloaded from a server.
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class Form1
    ''' <summary>
    ''' loadstatus gates CheckedListBox1_ItemCheck: while it is False, ticking or unticking items
    ''' leaves ListBox1 alone, so code that sets check states in bulk can fill ListBox1 itself
    ''' without duplicates.
    ''' </summary>
    Dim loadstatus As Boolean = False, MyPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' ArrDLC holds one 16-byte header per data line of DLC21.db, in the same order as CmbDLC's
    ''' items. DlcPattern is the row copied out for the record being written. drag, mousex and
    ''' mousey carry the title-bar drag state.
    ''' </summary>
    Dim ArrDLC(15, 15) As Byte, DlcPattern(15) As Byte, AppCfg As String = MyPath & "\data\app.ini", isOpened As Boolean = True, drag As Boolean, mousex As Integer, mousey As Integer

    'function draw items
    Private Sub CheckedListBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CheckedListBox1.DrawItem
        ' Owner-drawn item: selected rows get an aqua fill over the standard background, and the
        ' text is blue whatever the item's state.
        e.DrawBackground()
        If ((e.State And DrawItemState.Selected) = DrawItemState.Selected) Then e.Graphics.FillRectangle(Brushes.Aqua, e.Bounds)
        Using brush As SolidBrush = New SolidBrush(Color.Blue)
            ' A negative e.Index has no item to read, so only the background and focus box are
            ' drawn.
            If e.Index >= 0 Then e.Graphics.DrawString(CheckedListBox1.GetItemText(CheckedListBox1.Items(e.Index)), e.Font, brush, e.Bounds)
        End Using
        e.DrawFocusRectangle()
    End Sub
    Private Sub ListBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox1.DrawItem
        e.DrawBackground()
        If ((e.State And DrawItemState.Selected) = DrawItemState.Selected) Then e.Graphics.FillRectangle(Brushes.Aqua, e.Bounds)
        ' Unlike CheckedListBox1, the text here uses the colour the control supplies for the
        ' item's state.
        Using brush As SolidBrush = New SolidBrush(e.ForeColor)
            If e.Index >= 0 Then e.Graphics.DrawString(ListBox1.GetItemText(ListBox1.Items(e.Index)), e.Font, brush, e.Bounds)
        End Using
        e.DrawFocusRectangle()
    End Sub

    Private Sub ListBox1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop
        ' Only the selected entry is moved; the dragged data is its text, set in
        ' ListBox1_MouseDown.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        Dim dropIndex As Integer = ListBox1.IndexFromPoint(ListBox1.PointToClient(New Point(e.X, e.Y)))
        ' Dropping below the last entry gives -1, which is turned into an append at the end.
        If dropIndex < 0 Then dropIndex = ListBox1.Items.Count
        ' An insert at or above the dragged entry moves it down one place.
        Dim dragIndex As Integer = ListBox1.SelectedIndex
        ' Example with A,B,C: dragging C (index 2) onto A inserts at 0 to give C,A,B,C. dragIndex
        ' becomes 3, and removing it leaves C,A,B. Dragging A onto C inserts at 2 (A,B,A,C), then
        ' removes index 0, leaving B,A,C.
        If dropIndex <= dragIndex Then dragIndex += 1
        ListBox1.Items.Insert(dropIndex, e.Data.GetData(DataFormats.Text))
        ListBox1.Items.RemoveAt(dragIndex)
    End Sub

    Private Sub ListBox1_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragOver
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' DoDragDrop does not return until the drag ends, so one empty-string entry, if present,
        ' is removed only after any drop has reordered the list.
        ListBox1.DoDragDrop(ListBox1.Text, DragDropEffects.All)
        ListBox1.Items.Remove("")
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' MuatDLC must run before RELOAD, because DP_READ matches the file's header against ArrDLC
        ' rows to choose CmbDLC's entry.
        MuatDLC()
        TxtCpkPath.Text = ReadINI("devex", "cpk.path", AppCfg)
        TxtDpPath.Text = ReadINI("devex", "dpfilelist.path", AppCfg)
        ChkUpdate.Checked = CBool(ReadINI("devex", "dlc.update", AppCfg))
        ' A stored list path whose file is gone is cleared, so RELOAD skips DP_READ and
        ' BtnApply_Click asks for a file.
        If Not File.Exists(TxtDpPath.Text) Then TxtDpPath.Text = ""
        RELOAD()
        BtnApply.Select()
        ' The form starts invisible; Timer2_Tick raises Opacity by 0.1 per tick while isOpened is
        ' True.
        Opacity = 0
        PictureBox1.Image = Icon.ToBitmap()
    End Sub
    Private Sub ChkAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAll.CheckedChanged
        If ChkAll.Checked Then
            ' The bulk tick runs with loadstatus False so ItemCheck adds nothing. ListBox1 is
            ' rebuilt here in CheckedListBox1's order instead, which also skips the 32-character
            ' prompt.
            loadstatus = False
            ListBox1.Items.Clear()
            For i = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, CBool(ChkAll.CheckState))
                ListBox1.Items.Add(CheckedListBox1.Items(i))
            Next
        Else
            ' With loadstatus True, each untick runs ItemCheck, which removes that name from
            ' ListBox1; the Clear afterwards drops anything left over.
            loadstatus = True
            For i = 0 To CheckedListBox1.Items.Count - 1
                CheckedListBox1.SetItemChecked(i, CBool(ChkAll.CheckState))
            Next
            ListBox1.Items.Clear()
        End If
    End Sub

    Private Sub BtnBrowse1_Click(sender As Object, e As EventArgs) Handles BtnBrowse1.Click
        Dim FBD As New FolderBrowserDialog
        With FBD
            .ShowNewFolderButton = False
            If .ShowDialog = DialogResult.OK Then
                TxtCpkPath.Text = .SelectedPath
                ' After MuatCpk lists the new folder, a DpFileList.bin inside it is picked up and
                ' read at once, replacing ListBox1 and reticking the matching items.
                MuatCpk()

                If File.Exists(.SelectedPath & "\DpFileList.bin") Then
                    TxtDpPath.Text = .SelectedPath & "\DpFileList.bin"
                    DP_READ(TxtDpPath.Text)
                End If

                loadstatus = True
            End If
        End With
    End Sub

    Private Sub BtnBrowse2_Click(sender As Object, e As EventArgs) Handles BtnBrowse2.Click
        Dim OFD As New OpenFileDialog
        With OFD
            .FileName = "DpFileList.bin" : .Filter = "Bin file|*.bin"
            If .ShowDialog = DialogResult.OK Then
                TxtDpPath.Text = .FileName
                ' DP_READ replaces ListBox1 with the chosen file's names and ticks the matching
                ' folder entries.
                DP_READ(TxtDpPath.Text)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Names starting with dt80 are inserted one after another at the top, in the order the folder
    ''' returns them. Every other .cpk is appended below, so the dt80 group comes first.
    ''' </summary>
    Private Sub MuatCpk()
        Const _dt80 = "dt80"
        Dim _index = 0
        CheckedListBox1.Items.Clear()
        If Directory.Exists(TxtCpkPath.Text) Then
            For Each F In Directory.GetFiles(TxtCpkPath.Text, "*.cpk")
                F = Path.GetFileName(F)
                If F.StartsWith(_dt80) Then
                    CheckedListBox1.Items.Insert(_index, F)
                    _index += 1
                Else
                    CheckedListBox1.Items.Add(F)
                End If
            Next
        End If
    End Sub
    Private Sub MuatDLC()
        ' An error in any step, including inside StrToBytes, resumes at the next statement of this
        ' routine, so a bad line can leave its ArrDLC row partly filled.
        On Error Resume Next
        CmbDLC.Items.Clear()
        Dim a As String() = File.ReadAllLines(MyPath & "\data\DLC21.db") : Dim _idx = 0
        ' Rows are sized to every line, comments and blanks included, while _idx counts only data
        ' lines, so row numbers match CmbDLC indexes.
        ReDim ArrDLC(a.Length - 1, 15)
        For i = 0 To a.Length - 1
            If (a(i).StartsWith(";") Or Mid(a(i), 1, 1) = "#" Or a(i) = "") Then Continue For

            ' The text before the first semicolon is dropped, and the rest is name;byte;byte;...
            ' Example: x;Name;0A;1F gives b = Name;0A;1F and IndexOf = 4. So Mid(b,1,4) = Name and
            ' Mid(b,6) = 0A;1F, because Mid counts from 1 and IndexOf from 0.
            Dim b As String = a(i).Substring(a(i).IndexOf(";") + 1)
            CmbDLC.Items.Add(Mid(b, 1, b.IndexOf(";")))
            StrToBytes(_idx, Mid(b, b.IndexOf(";") + 2))
            _idx += 1
        Next
    End Sub
    ''' <summary>
    ''' MuatDLC sizes ArrDLC to one row per line of the list file; a row holds 16 bytes. A byte past
    ''' that raises an error, which MuatDLC's On Error Resume Next skips.
    ''' </summary>
    Private Sub StrToBytes(_row As Integer, ByVal str As String)
        Dim s As String() = Split(str, ";")
        For i = 0 To s.Length - 1
            ' Each field is read as hex, so 1F becomes 31; a field above FF, or one that is not
            ' hex, raises an error.
            ArrDLC(_row, i) = CByte("&H" & s(i))
        Next
    End Sub
    Private Sub CmbDLC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDLC.SelectedIndexChanged
        For i As Integer = 0 To 15
        Next
    End Sub

    Private Sub CheckedListBox1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        ' ItemCheck fires before the check state changes, and e.NewValue is the state about to be
        ' set.
        Dim _Item As String = CheckedListBox1.Items(e.Index)
        If Not loadstatus Then Exit Sub
        If e.NewValue = CheckState.Checked Then
            ' Names of 32 characters or more need confirmation, because BtnApply_Click keeps only
            ' the first 32 characters of each name.
            If _Item.Length < 32 Then
                ListBox1.Items.Add(_Item)
            Else
                Dim ans = MessageBox.Show("Please rename it! Max. 32 Char" & vbNewLine & vbNewLine &
                    "Are you sure want add this cpk?", "Cpk File Name too long", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If ans = DialogResult.Yes Then
                    ListBox1.Items.Add(_Item)
                Else
                    ' False converts to CheckState.Unchecked, so declining cancels the tick.
                    e.NewValue = False
                End If
            End If
        Else
            ' Unticking removes the first matching entry from ListBox1.
            ListBox1.Items.Remove(_Item)
        End If
    End Sub

    Private Sub LBtoCLB()
        ' loadstatus False keeps ItemCheck from touching ListBox1 while the ticks are reset to
        ' match it. It is set True at the end so the user's ticks work again.
        loadstatus = False
        If loadstatus = True Then Exit Sub
        For k = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemCheckState(k, CheckState.Unchecked)
        Next

        For j As Integer = 0 To ListBox1.Items.Count - 1
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                ' Names match without regard to case. A ListBox1 name that is absent from the
                ' folder ticks nothing but stays in ListBox1.
                If CheckedListBox1.Items.Item(i).ToString.ToLower = ListBox1.Items.Item(j).ToString.ToLower Then
                    CheckedListBox1.SetItemCheckState(i, CheckState.Checked)
                End If
            Next
        Next
        loadstatus = True
    End Sub
    Private Sub RELOAD()
        CheckedListBox1.Items.Clear()
        ListBox1.Items.Clear()
        ' Blocks the UI thread for a tenth of a second between clearing and refilling.
        System.Threading.Thread.Sleep(100)
        MuatCpk()
        ' The list file is read only if it exists; otherwise ListBox1 stays empty after the Clear
        ' above.
        If File.Exists(TxtDpPath.Text) Then DP_READ(TxtDpPath.Text)
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        loadstatus = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Timer1 keeps the placeholder labels and both counts in step with the lists, so list
        ' changes need not update them.
        If CheckedListBox1.Items.Count < 1 Then LblNoCpk1.Visible = True Else LblNoCpk1.Visible = False
        If ListBox1.Items.Count < 1 Then LblNoCpk2.Visible = True Else LblNoCpk2.Visible = False
        Label4.Text = "MODs List: " & CheckedListBox1.Items.Count
        Label5.Text = "Selected MODs: " & ListBox1.Items.Count
    End Sub

    Private Sub DP_READ(ByVal file_path As String)
        On Error Resume Next
        ' A read past the end of a short file is skipped by On Error Resume Next, keeping whatever
        ' was read so far.
        Dim DpFile() As Byte, name As String = String.Empty, offset As Integer = 16, dlc_version As String = String.Empty
        If Not File.Exists(file_path) Then Exit Sub
        DpFile = File.ReadAllBytes(file_path)
        ListBox1.Items.Clear()
        'membaca nama file mod
        Dim z = CInt(DpFile.Length / 48)
        For i = 1 To z Step 1
            For n = offset To offset + 31
                ' Zero bytes are dropped rather than ending the name, and each byte becomes one
                ' character.
                If DpFile(n) <> 0 Then name &= Chr(DpFile(n))
            Next
            If name <> "" Then ListBox1.Items.Add(name)
            name = String.Empty : offset += 48
        Next
        'baca DLC version
        For i = DpFile.Length - 64 To DpFile.Length - 64 + 15
            If i <> DpFile.Length - 64 + 4 Then dlc_version &= Hex$(DpFile(i))
        Next
        CekVersiDLC(dlc_version)
        'conversion baris lbx ke clb
        LBtoCLB()
    End Sub

    Private Sub CekVersiDLC(v As String)
        Dim b As String = String.Empty
        For i = 0 To CmbDLC.Items.Count - 1
            For n = 0 To 15
                ' Builds the same string as DP_READ (header bytes except byte 4, as unpadded hex),
                ' so a row matches whatever the file's count byte is. With no match, CmbDLC's
                ' selection is left as it was.
                If n <> 4 Then b &= Hex$(ArrDLC(i, n))
            Next
            If b = v Then
                CmbDLC.SelectedIndex = i
                Exit For
            Else
                b = String.Empty
            End If
        Next
    End Sub

    ''' <summary>
    ''' Validates, backs up, then rewrites the list. Each selected mod becomes one 48-byte record: a
    ''' 16-byte header taken from an ArrDLC row, then the name in ASCII, cut or zero-padded to 32 bytes.
    ''' After the last record come 16 zero bytes, so three mods give 3 * 48 + 16 = 160 bytes.
    ''' </summary>
    Private Sub BtnApply_Click(sender As Object, e As EventArgs) Handles BtnApply.Click
        ' The checks run in order and stop at the first failure: folder list loaded, at least one
        ' mod chosen, DLC version chosen, list file present.
        If CheckedListBox1.Items.Count = 0 Then ShowNotif("Please select download folder!", FrmAlert.AlertType.failed) : Exit Sub
        If ListBox1.Items.Count <= 0 Then ShowNotif("No Mods Selected!", FrmAlert.AlertType.failed) : Exit Sub
        If CmbDLC.Text = "" Then ShowNotif("Please select DLC version", FrmAlert.AlertType.failed) : Exit Sub
        If Not File.Exists(TxtDpPath.Text) Then ShowNotif("Please select DpFileList.bin file!", FrmAlert.AlertType.failed) : Exit Sub

        ' The old list is copied to .bak, overwriting any earlier backup, before FileMode.Create
        ' empties the file.
        File.Copy(TxtDpPath.Text, TxtDpPath.Text & ".bak", True)
        ' _num starts at the mod count and drops by one per record, so with three mods byte 4 of
        ' the headers holds 3, 2, 1.
        Dim plc As Byte = 0, fs As New FileStream(TxtDpPath.Text, FileMode.Create), bw As New BinaryWriter(fs), _num = ListBox1.Items.Count
        Try
            '<<=== Looping  Write ===>>
            For i As Integer = 0 To ListBox1.Items.Count - 1

                'Get DLC version and Cpk file list count
                Dim file As String = ListBox1.Items(i).ToString
                ' For a dt80_ name, when the first DLC entry is not the one chosen, the number
                ' between dt80_ and 00E_x64.cpk selects the header row, capped at the chosen row.
                ' Example: dt80_300E_x64.cpk gives 3, so with row 5 chosen row 3 is used, and with
                ' row 2 chosen row 2 is used. Val gives 0 when no number leads the rest.
                If file.Contains("dt80_") And Not CmbDLC.SelectedIndex = 0 Then
                    Dim a As Integer = CInt(Val(file.Replace("dt80_", "").Replace("00E_x64.cpk", "")))
                    If a > CmbDLC.SelectedIndex Then
                        GetDlcPattern(CmbDLC.SelectedIndex)
                    Else
                        GetDlcPattern(a)
                    End If
                Else
                    GetDlcPattern(CmbDLC.SelectedIndex)
                End If
                ' CByte holds only 0-255, so more than 255 mods raise an error here.
                DlcPattern(4) = CByte(_num) 'dlc cpk file count
                bw.Write(DlcPattern)

                'Write cpkfile
                bw.Write(System.Text.Encoding.ASCII.GetBytes(Mid(ListBox1.Items(i), 1, 32)))

                'Write filler character (00)
                For n As Integer = 1 To 32 - ListBox1.Items(i).ToString.Length
                    bw.Write(plc)
                Next
                _num -= 1
            Next

            ' DP_READ's Length - 64 offset counts on these 16 trailing zero bytes.
            For m = 1 To 16
                bw.Write(plc) 'filler characters byte 0F00
            Next
        Finally
            fs.Close()
            bw.Close()
        End Try
        ShowNotif("Mods successfully applied", FrmAlert.AlertType.success)
    End Sub
    ''' <summary>
    ''' idx is a CmbDLC index, so this relies on ArrDLC rows staying aligned with the combo entries.
    ''' </summary>
    Private Sub GetDlcPattern(ByVal idx As Integer)
        For d = 0 To 15
            DlcPattern(d) = ArrDLC(idx, d)
        Next
    End Sub

    Private Sub BtnUnchekAll_Click(sender As Object, e As EventArgs) Handles BtnUnchekAll.Click
        For i = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)
        Next
        If ListBox1.Items.Count > 0 Then ShowNotif("All Mods Unchecked", FrmAlert.AlertType.info)
        ListBox1.Items.Clear()
        ' Unchecking ChkAll raises its CheckedChanged only if it was checked; that handler unticks
        ' everything again and clears ListBox1.
        ChkAll.CheckState = False
    End Sub

    Private Sub BtnReload_Click(sender As Object, e As EventArgs) Handles BtnReload.Click
        ShowNotif("Reloaded", FrmAlert.AlertType.info)
        RELOAD()
    End Sub

    Private Sub Form1_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Saves both paths, then starts the fade-out; Timer2_Tick ends the program when Opacity
        ' reaches 0.
        WriteINI("devex", "cpk.path", TxtCpkPath.Text, AppCfg)
        WriteINI("devex", "dpfilelist.path", TxtDpPath.Text, AppCfg)
        isOpened = False : Timer2.Start()
    End Sub

    Private Sub LblLink_Click(sender As Object, e As EventArgs) Handles LblLink.Click
        ' Opens the blog in the default browser when a network is present; otherwise it shows the
        ' address in a message.
        If My.Computer.Network.IsAvailable Then
            Process.Start("https://blog.devex.example")
        Else
            MsgBoxShow("https://blog.devex.example", "Official Blog", MessageBoxButtons.OK, MessageBoxIcon.None)
        End If
    End Sub

    Private Sub LblLink_MouseLeave(sender As Object, e As EventArgs) Handles LblLink.MouseLeave
        ' Hover colours: white at rest, red while the pointer moves over the label, dark red on
        ' press.
        LblLink.ForeColor = Color.White
    End Sub

    Private Sub LblLink_MouseMove(sender As Object, e As MouseEventArgs) Handles LblLink.MouseMove
        LblLink.ForeColor = Color.Red
    End Sub

    Private Sub LblLink_MouseDown(sender As Object, e As MouseEventArgs) Handles LblLink.MouseDown
        LblLink.ForeColor = Color.DarkRed
    End Sub

    ''' <summary>
    ''' isNotSilent is True only for a check started by BtnUpdateDlc, so the no-update and
    ''' no-internet notices show then but not at startup.
    ''' </summary>
    Dim isNotSilent As Boolean = False
    Private Sub BtnUpdateDlc_Click(sender As Object, e As EventArgs) Handles BtnUpdateDlc.Click
        isNotSilent = True
        CheckUpdate()
    End Sub


    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        If isOpened Then
            Me.Opacity += 0.1
            If Me.Opacity = 1 Then Timer2.Stop()
        Else
            Me.Opacity -= 0.1
            ' ShowInTaskbar is turned off halfway through the fade. Rounding is needed because
            ' repeated 0.1 steps need not land exactly on 0.5.
            If Math.Round(Me.Opacity, 1) = 0.5 Then ShowInTaskbar = False
            If Me.Opacity = 0 Then End
        End If
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        ' Same as the Closing handler, except each stored path gets a leading space.
        WriteINI("devex", "cpk.path", " " & TxtCpkPath.Text, AppCfg)
        WriteINI("devex", "dpfilelist.path", " " & TxtDpPath.Text, AppCfg)
        isOpened = False : Timer2.Start()
    End Sub

    Private Sub LblTitle_MouseMove(sender As Object, e As MouseEventArgs) Handles LblTitle.MouseMove
        If drag Then
            ' Moves the form so the cursor keeps the offset from the form's corner that was saved
            ' in LblTitle_MouseDown.
            Me.Top = Cursor.Position.Y - mousey
            Me.Left = Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub LblTitle_MouseUp(sender As Object, e As MouseEventArgs) Handles LblTitle.MouseUp
        drag = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Process.Start("https://www.devex.example/p/donate.html")
    End Sub

    Private Sub LblTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles LblTitle.MouseDown
        drag = True
        mousex = Cursor.Position.X - Me.Left
        mousey = Cursor.Position.Y - Me.Top
    End Sub

    Public WithEvents WC As WebClient
    Private Sub ChkUpdate_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUpdate.CheckedChanged
        ' Stores the check state as a number, 1 for checked and 0 for unchecked.
        WriteINI("devex", "dlc.update", " " & CInt(ChkUpdate.CheckState), AppCfg)
    End Sub

    Private Sub WC_DownloadStringCompleted(sender As Object, e As DownloadStringCompletedEventArgs) Handles WC.DownloadStringCompleted
        ' A failed download is dropped without notice.
        If e.Error IsNot Nothing Then Exit Sub
        Dim Db As String = MyPath & "\data\DLC21.db", dl As String = e.Result
        ' The whole text is compared; only a change rewrites DLC21.db and reloads CmbDLC and
        ' ArrDLC through MuatDLC.
        If File.ReadAllText(Db) <> dl Then
            File.WriteAllText(Db, dl)
            ShowNotif("Update DLC list success, please restart this program", FrmAlert.AlertType.success)
            MuatDLC()
        Else
            If isNotSilent Then ShowNotif("No update available", FrmAlert.AlertType.failed)
        End If
    End Sub
    Private Sub TxtServer_MouseMove(sender As Object, e As MouseEventArgs) Handles TxtServer.MouseMove
        ' Keeps the text box from showing a selection while the pointer moves over it.
        TxtServer.SelectionLength = 0
    End Sub

    Private Sub CtxMnuServer1_Click(sender As Object, e As EventArgs) Handles CtxMnuServer1.Click
        ' Clicking either menu item swaps the pair, leaving one server checked and the other
        ' unchecked.
        If CtxMnuServer1.Checked Then
            CtxMnuServer1.Checked = False
            CtxMnuServer2.Checked = True
        Else
            CtxMnuServer1.Checked = True
            CtxMnuServer2.Checked = False
        End If
    End Sub

    Private Sub CtxMnuServer2_Click(sender As Object, e As EventArgs) Handles CtxMnuServer2.Click
        If CtxMnuServer2.Checked Then
            CtxMnuServer2.Checked = False
            CtxMnuServer1.Checked = True
        Else
            CtxMnuServer2.Checked = True
            CtxMnuServer1.Checked = False
        End If
    End Sub
    Private Async Sub CheckUpdate()
        ' Sets TLS 1.2 for the whole process before the HTTPS download.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        WC = New WebClient
        Dim my_server As String
        If CtxMnuServer1.Checked Then
            my_server = "https://pastebin.com/raw/jD6bqTSx"
        Else
            my_server = "https://devex.example/pes/dlc.txt"
        End If
        ' dlc.server1 / dlc.server2 in app.ini, when set, replace the checked server's address.
        Dim setServer As String = ReadINI("devex", If(CtxMnuServer1.Checked, "dlc.server1", "dlc.server2"), AppCfg)
        If setServer <> "" Then my_server = setServer
        If My.Computer.Network.IsAvailable Then
            Try
                ' The returned text is not used here; WC_DownloadStringCompleted, wired through
                ' WithEvents, handles the downloaded string. A thrown error is shown in a message
                ' box.
                Await WC.DownloadStringTaskAsync(my_server)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            If isNotSilent Then ShowNotif("No Internet!", FrmAlert.AlertType.failed)
        End If
    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Startup checks run silently and show a notice only when DLC21.db changes.
        If ChkUpdate.Checked Then
            isNotSilent = False
            CheckUpdate()
        End If
    End Sub
End Class
