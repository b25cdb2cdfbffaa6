<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.lblMenuefile = New System.Windows.Forms.Label()
        Me.tbMenuefile = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.DataGridView = New System.Windows.Forms.DataGridView()
        Me.DGIconview = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DGMenueText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGKontext = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGIcon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGFilename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgHint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblMenutitle = New System.Windows.Forms.Label()
        Me.tbMenueTitle = New System.Windows.Forms.TextBox()
        Me.lblMacropath = New System.Windows.Forms.Label()
        Me.lblExepath = New System.Windows.Forms.Label()
        Me.tbMacropath = New System.Windows.Forms.TextBox()
        Me.tbExepath = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_EXIT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OPEN = New System.Windows.Forms.ToolStripButton()
        Me.TSB_SAVE = New System.Windows.Forms.ToolStripButton()
        Me.TSB_RELOAD = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Up1 = New System.Windows.Forms.ToolStripButton()
        Me.TSB_UpAll = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Dn1 = New System.Windows.Forms.ToolStripButton()
        Me.TSB_DnAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ADD = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EDIT = New System.Windows.Forms.ToolStripButton()
        Me.TSB_REMOVE = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pbImageListSmall = New System.Windows.Forms.PictureBox()
        Me.pbImageListLarge = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRowCount = New System.Windows.Forms.Label()
        Me.tbToolbarIcon = New System.Windows.Forms.TextBox()
        Me.BtnToolbarIcon = New System.Windows.Forms.Button()
        Me.pbToolbarIcon = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.pbImageListSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImageListLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbToolbarIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMenuefile
        '
        Me.lblMenuefile.AutoSize = True
        Me.lblMenuefile.Location = New System.Drawing.Point(31, 9)
        Me.lblMenuefile.Name = "lblMenuefile"
        Me.lblMenuefile.Size = New System.Drawing.Size(65, 13)
        Me.lblMenuefile.TabIndex = 1
        Me.lblMenuefile.Text = "Menü-Datei:"
        '
        'tbMenuefile
        '
        Me.tbMenuefile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbMenuefile.Location = New System.Drawing.Point(133, 5)
        Me.tbMenuefile.Name = "tbMenuefile"
        Me.tbMenuefile.Size = New System.Drawing.Size(784, 20)
        Me.tbMenuefile.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DataGridView
        '
        Me.DataGridView.AllowUserToAddRows = False
        Me.DataGridView.AllowUserToDeleteRows = False
        Me.DataGridView.AllowUserToResizeRows = False
        Me.DataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGIconview, Me.DGMenueText, Me.DGKontext, Me.DGIcon, Me.DGFilename, Me.DgHint})
        Me.DataGridView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView.Location = New System.Drawing.Point(20, 6)
        Me.DataGridView.Name = "DataGridView"
        Me.DataGridView.ReadOnly = True
        Me.DataGridView.RowHeadersWidth = 25
        Me.DataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView.ShowEditingIcon = False
        Me.DataGridView.Size = New System.Drawing.Size(894, 331)
        Me.DataGridView.TabIndex = 6
        '
        'DGIconview
        '
        Me.DGIconview.HeaderText = "Icon"
        Me.DGIconview.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.DGIconview.Name = "DGIconview"
        Me.DGIconview.ReadOnly = True
        Me.DGIconview.Width = 30
        '
        'DGMenueText
        '
        Me.DGMenueText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGMenueText.FillWeight = 150.0!
        Me.DGMenueText.HeaderText = "Menü-Text"
        Me.DGMenueText.MaxInputLength = 256
        Me.DGMenueText.Name = "DGMenueText"
        Me.DGMenueText.ReadOnly = True
        Me.DGMenueText.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGMenueText.ToolTipText = "Text für Menüzeile"
        '
        'DGKontext
        '
        Me.DGKontext.HeaderText = "Kontext"
        Me.DGKontext.MaxInputLength = 4
        Me.DGKontext.Name = "DGKontext"
        Me.DGKontext.ReadOnly = True
        Me.DGKontext.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGKontext.ToolTipText = "Z=Zeichnung, B=Baugruppe, T=Teil, N=nichts geöffnet"
        Me.DGKontext.Width = 45
        '
        'DGIcon
        '
        Me.DGIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGIcon.FillWeight = 200.0!
        Me.DGIcon.HeaderText = "Icon-Datei (*.bmp)"
        Me.DGIcon.Name = "DGIcon"
        Me.DGIcon.ReadOnly = True
        Me.DGIcon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGIcon.ToolTipText = "BMP-Bild für Menü, 16x16 Pixel"
        '
        'DGFilename
        '
        Me.DGFilename.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGFilename.FillWeight = 200.0!
        Me.DGFilename.HeaderText = "Pfad+Dateiname bzw. kpl. Macrobezeichnung"
        Me.DGFilename.Name = "DGFilename"
        Me.DGFilename.ReadOnly = True
        Me.DGFilename.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGFilename.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DGFilename.ToolTipText = "Dateiname der Anwendung mit kpl. Pfad oder SYLERIX-Macro in der Form:  VBA:<Dateiname mit Pfad>@<modulname>@<Prozedurname>"
        '
        'DgHint
        '
        Me.DgHint.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DgHint.FillWeight = 150.0!
        Me.DgHint.HeaderText = "Tooltipp"
        Me.DgHint.MaxInputLength = 256
        Me.DgHint.Name = "DgHint"
        Me.DgHint.ReadOnly = True
        Me.DgHint.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgHint.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'lblMenutitle
        '
        Me.lblMenutitle.AutoSize = True
        Me.lblMenutitle.Location = New System.Drawing.Point(31, 41)
        Me.lblMenutitle.Name = "lblMenutitle"
        Me.lblMenutitle.Size = New System.Drawing.Size(60, 13)
        Me.lblMenutitle.TabIndex = 8
        Me.lblMenutitle.Text = "Menü-Titel:"
        '
        'tbMenueTitle
        '
        Me.tbMenueTitle.Location = New System.Drawing.Point(133, 37)
        Me.tbMenueTitle.Name = "tbMenueTitle"
        Me.tbMenueTitle.Size = New System.Drawing.Size(204, 20)
        Me.tbMenueTitle.TabIndex = 9
        '
        'lblMacropath
        '
        Me.lblMacropath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMacropath.AutoSize = True
        Me.lblMacropath.ForeColor = System.Drawing.Color.Black
        Me.lblMacropath.Location = New System.Drawing.Point(20, 500)
        Me.lblMacropath.Name = "lblMacropath"
        Me.lblMacropath.Size = New System.Drawing.Size(142, 13)
        Me.lblMacropath.TabIndex = 18
        Me.lblMacropath.Text = "Makropfad ""MACROPATH"":"
        '
        'lblExepath
        '
        Me.lblExepath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExepath.AutoSize = True
        Me.lblExepath.ForeColor = System.Drawing.Color.Black
        Me.lblExepath.Location = New System.Drawing.Point(20, 526)
        Me.lblExepath.Name = "lblExepath"
        Me.lblExepath.Size = New System.Drawing.Size(116, 13)
        Me.lblExepath.TabIndex = 19
        Me.lblExepath.Text = "Exe-Pfad ""EXEPATH"":"
        '
        'tbMacropath
        '
        Me.tbMacropath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbMacropath.ForeColor = System.Drawing.Color.Black
        Me.tbMacropath.Location = New System.Drawing.Point(169, 497)
        Me.tbMacropath.Name = "tbMacropath"
        Me.tbMacropath.Size = New System.Drawing.Size(745, 20)
        Me.tbMacropath.TabIndex = 20
        '
        'tbExepath
        '
        Me.tbExepath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbExepath.ForeColor = System.Drawing.Color.Black
        Me.tbExepath.Location = New System.Drawing.Point(169, 523)
        Me.tbExepath.Name = "tbExepath"
        Me.tbExepath.Size = New System.Drawing.Size(745, 20)
        Me.tbExepath.TabIndex = 21
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.DarkGray
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_EXIT, Me.ToolStripSeparator1, Me.TSB_OPEN, Me.TSB_SAVE, Me.TSB_RELOAD, Me.ToolStripSeparator3, Me.TSB_Up1, Me.TSB_UpAll, Me.TSB_Dn1, Me.TSB_DnAll, Me.ToolStripSeparator4, Me.TSB_ADD, Me.TSB_EDIT, Me.TSB_REMOVE})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 550)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(934, 90)
        Me.ToolStrip1.TabIndex = 27
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_EXIT
        '
        Me.TSB_EXIT.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_Cancel_48
        Me.TSB_EXIT.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_EXIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EXIT.Name = "TSB_EXIT"
        Me.TSB_EXIT.Size = New System.Drawing.Size(52, 87)
        Me.TSB_EXIT.Text = "EXIT/n"
        Me.TSB_EXIT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 90)
        '
        'TSB_OPEN
        '
        Me.TSB_OPEN.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_OpenFile_48
        Me.TSB_OPEN.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_OPEN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OPEN.Name = "TSB_OPEN"
        Me.TSB_OPEN.Size = New System.Drawing.Size(63, 87)
        Me.TSB_OPEN.Text = "Öffnen/n"
        Me.TSB_OPEN.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_SAVE
        '
        Me.TSB_SAVE.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_SaveFile_48
        Me.TSB_SAVE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_SAVE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SAVE.Name = "TSB_SAVE"
        Me.TSB_SAVE.Size = New System.Drawing.Size(81, 87)
        Me.TSB_SAVE.Text = "Speichern/n"
        Me.TSB_SAVE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_RELOAD
        '
        Me.TSB_RELOAD.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_ReloadFile_48
        Me.TSB_RELOAD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_RELOAD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RELOAD.Name = "TSB_RELOAD"
        Me.TSB_RELOAD.Size = New System.Drawing.Size(84, 87)
        Me.TSB_RELOAD.Text = "Neu laden/n"
        Me.TSB_RELOAD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 90)
        '
        'TSB_Up1
        '
        Me.TSB_Up1.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_Up_48
        Me.TSB_Up1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_Up1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Up1.Name = "TSB_Up1"
        Me.TSB_Up1.Size = New System.Drawing.Size(63, 87)
        Me.TSB_Up1.Text = "1 hoch/n"
        Me.TSB_Up1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_UpAll
        '
        Me.TSB_UpAll.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_TopUp_48
        Me.TSB_UpAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_UpAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_UpAll.Name = "TSB_UpAll"
        Me.TSB_UpAll.Size = New System.Drawing.Size(88, 87)
        Me.TSB_UpAll.Text = "Nach oben/n"
        Me.TSB_UpAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_Dn1
        '
        Me.TSB_Dn1.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_Down_48
        Me.TSB_Dn1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_Dn1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Dn1.Name = "TSB_Dn1"
        Me.TSB_Dn1.Size = New System.Drawing.Size(70, 87)
        Me.TSB_Dn1.Text = "1 runter/n"
        Me.TSB_Dn1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_DnAll
        '
        Me.TSB_DnAll.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_BottomDown_48
        Me.TSB_DnAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_DnAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DnAll.Name = "TSB_DnAll"
        Me.TSB_DnAll.Size = New System.Drawing.Size(90, 87)
        Me.TSB_DnAll.Text = "Nach unten/n"
        Me.TSB_DnAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 90)
        '
        'TSB_ADD
        '
        Me.TSB_ADD.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_AddLine_48
        Me.TSB_ADD.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ADD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ADD.Name = "TSB_ADD"
        Me.TSB_ADD.Size = New System.Drawing.Size(81, 87)
        Me.TSB_ADD.Text = "Zeile/nhinzu"
        Me.TSB_ADD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_EDIT
        '
        Me.TSB_EDIT.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_EditDocument_48
        Me.TSB_EDIT.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_EDIT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EDIT.Name = "TSB_EDIT"
        Me.TSB_EDIT.Size = New System.Drawing.Size(114, 87)
        Me.TSB_EDIT.Text = "Zeile/nbearbeiten"
        Me.TSB_EDIT.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TSB_REMOVE
        '
        Me.TSB_REMOVE.Image = Global.ObvaNia.My.Resources.Resources.SYLERIX_RemoveLine_48
        Me.TSB_REMOVE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_REMOVE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_REMOVE.Name = "TSB_REMOVE"
        Me.TSB_REMOVE.Size = New System.Drawing.Size(95, 87)
        Me.TSB_REMOVE.Text = "Zeile/nlöschen"
        Me.TSB_REMOVE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Red
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 640)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(934, 22)
        Me.StatusStrip1.TabIndex = 28
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSStatusLabel
        '
        Me.TSStatusLabel.Name = "TSStatusLabel"
        Me.TSStatusLabel.Size = New System.Drawing.Size(121, 17)
        Me.TSStatusLabel.Text = "ToolStripStatusLabel1"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 448)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "SmallIcons (16x16):"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 474)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "LargeIcons (24x24):"
        '
        'pbImageListSmall
        '
        Me.pbImageListSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbImageListSmall.Image = Global.ObvaNia.My.Resources.Resources.BtnRemovePressed_16x16
        Me.pbImageListSmall.Location = New System.Drawing.Point(169, 446)
        Me.pbImageListSmall.Name = "pbImageListSmall"
        Me.pbImageListSmall.Size = New System.Drawing.Size(16, 16)
        Me.pbImageListSmall.TabIndex = 31
        Me.pbImageListSmall.TabStop = False
        '
        'pbImageListLarge
        '
        Me.pbImageListLarge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbImageListLarge.Image = Global.ObvaNia.My.Resources.Resources.BtnRemovePressed_24x24
        Me.pbImageListLarge.Location = New System.Drawing.Point(169, 468)
        Me.pbImageListLarge.Name = "pbImageListLarge"
        Me.pbImageListLarge.Size = New System.Drawing.Size(24, 24)
        Me.pbImageListLarge.TabIndex = 32
        Me.pbImageListLarge.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(359, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Anzahl Menüpunkte:"
        '
        'lblRowCount
        '
        Me.lblRowCount.AutoSize = True
        Me.lblRowCount.Location = New System.Drawing.Point(467, 41)
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(13, 13)
        Me.lblRowCount.TabIndex = 34
        Me.lblRowCount.Text = "0"
        '
        'tbToolbarIcon
        '
        Me.tbToolbarIcon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbToolbarIcon.Location = New System.Drawing.Point(187, 69)
        Me.tbToolbarIcon.Name = "tbToolbarIcon"
        Me.tbToolbarIcon.Size = New System.Drawing.Size(730, 20)
        Me.tbToolbarIcon.TabIndex = 36
        '
        'BtnToolbarIcon
        '
        Me.BtnToolbarIcon.Location = New System.Drawing.Point(23, 68)
        Me.BtnToolbarIcon.Name = "BtnToolbarIcon"
        Me.BtnToolbarIcon.Size = New System.Drawing.Size(113, 24)
        Me.BtnToolbarIcon.TabIndex = 37
        Me.BtnToolbarIcon.Text = "Toolbar-Icon (Bmp):"
        Me.BtnToolbarIcon.UseVisualStyleBackColor = True
        '
        'pbToolbarIcon
        '
        Me.pbToolbarIcon.Image = Global.ObvaNia.My.Resources.Resources.BtnRemovePressed_24x24
        Me.pbToolbarIcon.Location = New System.Drawing.Point(147, 68)
        Me.pbToolbarIcon.Name = "pbToolbarIcon"
        Me.pbToolbarIcon.Size = New System.Drawing.Size(24, 24)
        Me.pbToolbarIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbToolbarIcon.TabIndex = 38
        Me.pbToolbarIcon.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tbMenueTitle)
        Me.Panel1.Controls.Add(Me.pbToolbarIcon)
        Me.Panel1.Controls.Add(Me.tbMenuefile)
        Me.Panel1.Controls.Add(Me.BtnToolbarIcon)
        Me.Panel1.Controls.Add(Me.lblMenuefile)
        Me.Panel1.Controls.Add(Me.tbToolbarIcon)
        Me.Panel1.Controls.Add(Me.lblMenutitle)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(934, 100)
        Me.Panel1.TabIndex = 39
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel2.Controls.Add(Me.DataGridView)
        Me.Panel2.Location = New System.Drawing.Point(0, 100)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(934, 340)
        Me.Panel2.TabIndex = 40
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(934, 662)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblRowCount)
        Me.Controls.Add(Me.pbImageListLarge)
        Me.Controls.Add(Me.pbImageListSmall)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tbExepath)
        Me.Controls.Add(Me.tbMacropath)
        Me.Controls.Add(Me.lblExepath)
        Me.Controls.Add(Me.lblMacropath)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(940, 700)
        Me.Name = "MainForm"
        Me.Text = "SYLERIX-Menue-Editor"
        CType(Me.DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.pbImageListSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImageListLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbToolbarIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMenuefile As System.Windows.Forms.Label
    Friend WithEvents tbMenuefile As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents lblMenutitle As System.Windows.Forms.Label
    Friend WithEvents tbMenueTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblMacropath As System.Windows.Forms.Label
    Friend WithEvents lblExepath As System.Windows.Forms.Label
    Friend WithEvents tbMacropath As System.Windows.Forms.TextBox
    Friend WithEvents tbExepath As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DGIconview As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DGMenueText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGKontext As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGIcon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGFilename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgHint As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_EXIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OPEN As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_SAVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_RELOAD As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Up1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_UpAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Dn1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_DnAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ADD As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_EDIT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_REMOVE As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pbImageListSmall As System.Windows.Forms.PictureBox
    Friend WithEvents pbImageListLarge As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRowCount As System.Windows.Forms.Label
    Friend WithEvents tbToolbarIcon As System.Windows.Forms.TextBox
    Friend WithEvents BtnToolbarIcon As System.Windows.Forms.Button
    Friend WithEvents pbToolbarIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

End Class
