<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCpkPath = New System.Windows.Forms.TextBox()
        Me.TxtDpPath = New System.Windows.Forms.TextBox()
        Me.CmbDLC = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnBrowse1 = New System.Windows.Forms.Button()
        Me.BtnBrowse2 = New System.Windows.Forms.Button()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnApply = New System.Windows.Forms.Button()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.BtnUpdateDlc = New System.Windows.Forms.Button()
        Me.CtxMnuServer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxMnuServer1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxMnuServer2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblNoCpk1 = New System.Windows.Forms.Label()
        Me.LblNoCpk2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BtnUnchekAll = New System.Windows.Forms.Button()
        Me.BtnReload = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblLink = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.LblTitle = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ChkUpdate = New System.Windows.Forms.CheckBox()
        Me.TxtServer = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CtxMnuServer.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CPK Folder:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "DpFileList.bin:"
        '
        'TxtCpkPath
        '
        Me.TxtCpkPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.TxtCpkPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCpkPath.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCpkPath.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TxtCpkPath.Location = New System.Drawing.Point(115, 39)
        Me.TxtCpkPath.Margin = New System.Windows.Forms.Padding(3, 4, 3, 3)
        Me.TxtCpkPath.Name = "TxtCpkPath"
        Me.TxtCpkPath.ReadOnly = True
        Me.TxtCpkPath.Size = New System.Drawing.Size(373, 20)
        Me.TxtCpkPath.TabIndex = 2
        '
        'TxtDpPath
        '
        Me.TxtDpPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.TxtDpPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDpPath.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDpPath.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDpPath.Location = New System.Drawing.Point(115, 66)
        Me.TxtDpPath.Name = "TxtDpPath"
        Me.TxtDpPath.ReadOnly = True
        Me.TxtDpPath.Size = New System.Drawing.Size(373, 20)
        Me.TxtDpPath.TabIndex = 3
        '
        'CmbDLC
        '
        Me.CmbDLC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmbDLC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDLC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmbDLC.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDLC.FormattingEnabled = True
        Me.CmbDLC.Location = New System.Drawing.Point(115, 93)
        Me.CmbDLC.Name = "CmbDLC"
        Me.CmbDLC.Size = New System.Drawing.Size(131, 23)
        Me.CmbDLC.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "DLC version:"
        '
        'BtnBrowse1
        '
        Me.BtnBrowse1.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnBrowse1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBrowse1.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.BtnBrowse1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrowse1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrowse1.Location = New System.Drawing.Point(486, 37)
        Me.BtnBrowse1.Name = "BtnBrowse1"
        Me.BtnBrowse1.Size = New System.Drawing.Size(83, 23)
        Me.BtnBrowse1.TabIndex = 6
        Me.BtnBrowse1.Text = "Browse"
        Me.BtnBrowse1.UseVisualStyleBackColor = False
        '
        'BtnBrowse2
        '
        Me.BtnBrowse2.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnBrowse2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBrowse2.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.BtnBrowse2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrowse2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrowse2.Location = New System.Drawing.Point(486, 65)
        Me.BtnBrowse2.Name = "BtnBrowse2"
        Me.BtnBrowse2.Size = New System.Drawing.Size(83, 23)
        Me.BtnBrowse2.TabIndex = 7
        Me.BtnBrowse2.Text = "Browse"
        Me.BtnBrowse2.UseVisualStyleBackColor = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckedListBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.IntegralHeight = False
        Me.CheckedListBox1.Location = New System.Drawing.Point(12, 155)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(272, 382)
        Me.CheckedListBox1.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(12, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(272, 22)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "MODs List"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox1
        '
        Me.ListBox1.AllowDrop = True
        Me.ListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.ItemHeight = 19
        Me.ListBox1.Location = New System.Drawing.Point(297, 155)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(272, 382)
        Me.ListBox1.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(297, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(272, 22)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Selected MODs"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnApply
        '
        Me.BtnApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.BtnApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnApply.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.BtnApply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnApply.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApply.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.BtnApply.Location = New System.Drawing.Point(297, 543)
        Me.BtnApply.Name = "BtnApply"
        Me.BtnApply.Size = New System.Drawing.Size(272, 35)
        Me.BtnApply.TabIndex = 12
        Me.BtnApply.Text = "Apply Mods"
        Me.BtnApply.UseVisualStyleBackColor = False
        '
        'ChkAll
        '
        Me.ChkAll.AutoSize = True
        Me.ChkAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.ChkAll.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAll.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ChkAll.Location = New System.Drawing.Point(15, 137)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(69, 17)
        Me.ChkAll.TabIndex = 13
        Me.ChkAll.Text = "Check All"
        Me.ChkAll.UseVisualStyleBackColor = False
        '
        'BtnUpdateDlc
        '
        Me.BtnUpdateDlc.BackColor = System.Drawing.Color.Silver
        Me.BtnUpdateDlc.ContextMenuStrip = Me.CtxMnuServer
        Me.BtnUpdateDlc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUpdateDlc.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnUpdateDlc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdateDlc.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdateDlc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.BtnUpdateDlc.Location = New System.Drawing.Point(252, 92)
        Me.BtnUpdateDlc.Name = "BtnUpdateDlc"
        Me.BtnUpdateDlc.Size = New System.Drawing.Size(106, 24)
        Me.BtnUpdateDlc.TabIndex = 14
        Me.BtnUpdateDlc.Text = "Update DLC List"
        Me.ToolTip1.SetToolTip(Me.BtnUpdateDlc, "Right click this button to change server")
        Me.BtnUpdateDlc.UseVisualStyleBackColor = False
        '
        'CtxMnuServer
        '
        Me.CtxMnuServer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxMnuServer1, Me.CtxMnuServer2})
        Me.CtxMnuServer.Name = "CtxMnuServer"
        Me.CtxMnuServer.Size = New System.Drawing.Size(116, 48)
        '
        'CtxMnuServer1
        '
        Me.CtxMnuServer1.Checked = True
        Me.CtxMnuServer1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CtxMnuServer1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CtxMnuServer1.Name = "CtxMnuServer1"
        Me.CtxMnuServer1.Size = New System.Drawing.Size(115, 22)
        Me.CtxMnuServer1.Text = "Server 1"
        '
        'CtxMnuServer2
        '
        Me.CtxMnuServer2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CtxMnuServer2.Name = "CtxMnuServer2"
        Me.CtxMnuServer2.Size = New System.Drawing.Size(115, 22)
        Me.CtxMnuServer2.Text = "Server 2"
        '
        'LblNoCpk1
        '
        Me.LblNoCpk1.AutoSize = True
        Me.LblNoCpk1.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LblNoCpk1.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNoCpk1.ForeColor = System.Drawing.Color.DimGray
        Me.LblNoCpk1.Location = New System.Drawing.Point(14, 509)
        Me.LblNoCpk1.Name = "LblNoCpk1"
        Me.LblNoCpk1.Size = New System.Drawing.Size(86, 26)
        Me.LblNoCpk1.TabIndex = 15
        Me.LblNoCpk1.Text = "NO CPKs"
        Me.LblNoCpk1.Visible = False
        '
        'LblNoCpk2
        '
        Me.LblNoCpk2.AutoSize = True
        Me.LblNoCpk2.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LblNoCpk2.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNoCpk2.ForeColor = System.Drawing.Color.DimGray
        Me.LblNoCpk2.Location = New System.Drawing.Point(299, 509)
        Me.LblNoCpk2.Name = "LblNoCpk2"
        Me.LblNoCpk2.Size = New System.Drawing.Size(174, 26)
        Me.LblNoCpk2.TabIndex = 16
        Me.LblNoCpk2.Text = "NO CPKs SELECTED"
        Me.LblNoCpk2.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'BtnUnchekAll
        '
        Me.BtnUnchekAll.BackColor = System.Drawing.Color.Gainsboro
        Me.BtnUnchekAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUnchekAll.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.BtnUnchekAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUnchekAll.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUnchekAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.BtnUnchekAll.Location = New System.Drawing.Point(12, 543)
        Me.BtnUnchekAll.Name = "BtnUnchekAll"
        Me.BtnUnchekAll.Size = New System.Drawing.Size(132, 35)
        Me.BtnUnchekAll.TabIndex = 17
        Me.BtnUnchekAll.Text = "Uncheck All"
        Me.BtnUnchekAll.UseVisualStyleBackColor = False
        '
        'BtnReload
        '
        Me.BtnReload.BackColor = System.Drawing.Color.Gainsboro
        Me.BtnReload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReload.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.BtnReload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReload.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.BtnReload.Location = New System.Drawing.Point(152, 543)
        Me.BtnReload.Name = "BtnReload"
        Me.BtnReload.Size = New System.Drawing.Size(132, 35)
        Me.BtnReload.TabIndex = 18
        Me.BtnReload.Text = "Reload"
        Me.BtnReload.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 589)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(169, 18)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Copyright © 2021 Devex"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Consolas", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(450, 592)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 15)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "v1.3.0 (05/2021)"
        '
        'LblLink
        '
        Me.LblLink.AutoSize = True
        Me.LblLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblLink.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLink.Location = New System.Drawing.Point(122, 589)
        Me.LblLink.Name = "LblLink"
        Me.LblLink.Size = New System.Drawing.Size(59, 18)
        Me.LblLink.TabIndex = 22
        Me.LblLink.Text = "Devex"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 30
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.LblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblTitle.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.LblTitle.Location = New System.Drawing.Point(0, 0)
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(581, 28)
        Me.LblTitle.TabIndex = 23
        Me.LblTitle.Text = "eFootball PES 2021 DpFileList Generator"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(4, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(44, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.BtnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.BtnExit.Location = New System.Drawing.Point(553, 0)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(28, 28)
        Me.BtnExit.TabIndex = 25
        Me.BtnExit.Text = "✕"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Calibri", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(184, 584)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 23)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "DONATE"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ChkUpdate
        '
        Me.ChkUpdate.AutoSize = True
        Me.ChkUpdate.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUpdate.Location = New System.Drawing.Point(364, 96)
        Me.ChkUpdate.Name = "ChkUpdate"
        Me.ChkUpdate.Size = New System.Drawing.Size(205, 18)
        Me.ChkUpdate.TabIndex = 27
        Me.ChkUpdate.Text = "Automatically checks for updates"
        Me.ChkUpdate.UseVisualStyleBackColor = True
        '
        'TxtServer
        '
        Me.TxtServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.TxtServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtServer.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtServer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.TxtServer.Location = New System.Drawing.Point(297, 586)
        Me.TxtServer.Name = "TxtServer"
        Me.TxtServer.ReadOnly = True
        Me.TxtServer.Size = New System.Drawing.Size(147, 20)
        Me.TxtServer.TabIndex = 28
        Me.TxtServer.Text = "server:"
        Me.TxtServer.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(581, 616)
        Me.Controls.Add(Me.TxtServer)
        Me.Controls.Add(Me.ChkUpdate)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LblTitle)
        Me.Controls.Add(Me.LblLink)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.BtnReload)
        Me.Controls.Add(Me.BtnUnchekAll)
        Me.Controls.Add(Me.LblNoCpk2)
        Me.Controls.Add(Me.LblNoCpk1)
        Me.Controls.Add(Me.BtnUpdateDlc)
        Me.Controls.Add(Me.ChkAll)
        Me.Controls.Add(Me.BtnApply)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.BtnBrowse2)
        Me.Controls.Add(Me.BtnBrowse1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbDLC)
        Me.Controls.Add(Me.TxtDpPath)
        Me.Controls.Add(Me.TxtCpkPath)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Opacity = 0R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eFootball PES 2021 Mod Manager (DpFileList Generator)"
        Me.CtxMnuServer.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtCpkPath As TextBox
    Friend WithEvents TxtDpPath As TextBox
    Friend WithEvents CmbDLC As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents BtnBrowse1 As Button
    Friend WithEvents BtnBrowse2 As Button
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label5 As Label
    Friend WithEvents BtnApply As Button
    Friend WithEvents ChkAll As CheckBox
    Friend WithEvents BtnUpdateDlc As Button
    Friend WithEvents LblNoCpk1 As Label
    Friend WithEvents LblNoCpk2 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents BtnUnchekAll As Button
    Friend WithEvents BtnReload As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents LblLink As Label
    Friend WithEvents Timer2 As Timer
    Friend WithEvents LblTitle As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BtnExit As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents ChkUpdate As CheckBox
    Friend WithEvents TxtServer As TextBox
    Friend WithEvents CtxMnuServer As ContextMenuStrip
    Friend WithEvents CtxMnuServer1 As ToolStripMenuItem
    Friend WithEvents CtxMnuServer2 As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
End Class
