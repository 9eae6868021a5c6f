<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainfrm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainfrm))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mainfrmMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFileClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenufoodSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuWeightEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenufoodDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenufoodCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAllFoodSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAllFoodDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuNameSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menuprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuPrintGo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuPageSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mainfrmDataGridView = New System.Windows.Forms.DataGridView()
        Me.mainfrmToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolFileOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolFileSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolFoodSelect = New System.Windows.Forms.ToolStripButton()
        Me.ToolWeightEdit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolFoodDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolItemInsert = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolNameSet = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.ToolPrintGo = New System.Windows.Forms.ToolStripButton()
        Me.dGmenu = New System.Windows.Forms.DataGridView()
        Me.dGcolumn0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dGcolumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.maifrmContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuFoodSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuWeightEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContextMenuFoodDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuItemInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDlg = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDlg = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocs = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDlg = New System.Windows.Forms.PageSetupDialog()
        Me.mainfrmMenuStrip.SuspendLayout()
        CType(Me.mainfrmDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mainfrmToolStrip.SuspendLayout()
        CType(Me.dGmenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.maifrmContextMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainfrmMenuStrip
        '
        Me.mainfrmMenuStrip.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mainfrmMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuEdit, Me.Menuprint})
        Me.mainfrmMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.mainfrmMenuStrip.Name = "mainfrmMenuStrip"
        Me.mainfrmMenuStrip.Size = New System.Drawing.Size(752, 24)
        Me.mainfrmMenuStrip.TabIndex = 0
        Me.mainfrmMenuStrip.Text = "mainfrmMenuStrip"
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFileOpen, Me.MenuFileClose, Me.ToolStripSeparator9, Me.MenuFileSave, Me.MenuSaveAs, Me.ToolStripSeparator10, Me.MenuEnd})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Size = New System.Drawing.Size(70, 20)
        Me.MenuFile.Text = "ファイル(&F)"
        '
        'MenuFileOpen
        '
        Me.MenuFileOpen.Image = CType(resources.GetObject("MenuFileOpen.Image"), System.Drawing.Image)
        Me.MenuFileOpen.Name = "MenuFileOpen"
        Me.MenuFileOpen.Size = New System.Drawing.Size(192, 22)
        Me.MenuFileOpen.Text = "開く(&O)..."
        '
        'MenuFileClose
        '
        Me.MenuFileClose.Name = "MenuFileClose"
        Me.MenuFileClose.Size = New System.Drawing.Size(192, 22)
        Me.MenuFileClose.Text = "閉じる(&C)"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(189, 6)
        '
        'MenuFileSave
        '
        Me.MenuFileSave.Image = CType(resources.GetObject("MenuFileSave.Image"), System.Drawing.Image)
        Me.MenuFileSave.Name = "MenuFileSave"
        Me.MenuFileSave.Size = New System.Drawing.Size(192, 22)
        Me.MenuFileSave.Text = "上書き保存(&S)"
        '
        'MenuSaveAs
        '
        Me.MenuSaveAs.Name = "MenuSaveAs"
        Me.MenuSaveAs.Size = New System.Drawing.Size(192, 22)
        Me.MenuSaveAs.Text = "名前を付けて保存(&A)..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(189, 6)
        '
        'MenuEnd
        '
        Me.MenuEnd.Name = "MenuEnd"
        Me.MenuEnd.Size = New System.Drawing.Size(192, 22)
        Me.MenuEnd.Text = "終了(&X)"
        '
        'MenuEdit
        '
        Me.MenuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenufoodSelect, Me.MenuWeightEdit, Me.ToolStripSeparator12, Me.MenufoodDelete, Me.MenuItemInsert, Me.ToolStripSeparator4, Me.MenufoodCopy, Me.MenuAllFoodSelect, Me.MenuAllFoodDelete, Me.ToolStripSeparator7, Me.MenuNameSet})
        Me.MenuEdit.Name = "MenuEdit"
        Me.MenuEdit.Size = New System.Drawing.Size(60, 20)
        Me.MenuEdit.Text = "編集(&E)"
        '
        'MenufoodSelect
        '
        Me.MenufoodSelect.Image = CType(resources.GetObject("MenufoodSelect.Image"), System.Drawing.Image)
        Me.MenufoodSelect.Name = "MenufoodSelect"
        Me.MenufoodSelect.Size = New System.Drawing.Size(200, 22)
        Me.MenufoodSelect.Text = "食材選択(&S)"
        '
        'MenuWeightEdit
        '
        Me.MenuWeightEdit.Image = CType(resources.GetObject("MenuWeightEdit.Image"), System.Drawing.Image)
        Me.MenuWeightEdit.Name = "MenuWeightEdit"
        Me.MenuWeightEdit.Size = New System.Drawing.Size(200, 22)
        Me.MenuWeightEdit.Text = "重量変更(&W)..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(197, 6)
        '
        'MenufoodDelete
        '
        Me.MenufoodDelete.Image = CType(resources.GetObject("MenufoodDelete.Image"), System.Drawing.Image)
        Me.MenufoodDelete.Name = "MenufoodDelete"
        Me.MenufoodDelete.Size = New System.Drawing.Size(200, 22)
        Me.MenufoodDelete.Text = "食材削除(&D)..."
        '
        'MenuItemInsert
        '
        Me.MenuItemInsert.Image = CType(resources.GetObject("MenuItemInsert.Image"), System.Drawing.Image)
        Me.MenuItemInsert.Name = "MenuItemInsert"
        Me.MenuItemInsert.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemInsert.Text = "行挿入(&I)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(197, 6)
        '
        'MenufoodCopy
        '
        Me.MenufoodCopy.Image = CType(resources.GetObject("MenufoodCopy.Image"), System.Drawing.Image)
        Me.MenufoodCopy.Name = "MenufoodCopy"
        Me.MenufoodCopy.Size = New System.Drawing.Size(200, 22)
        Me.MenufoodCopy.Text = "コピー(&C)"
        '
        'MenuAllFoodSelect
        '
        Me.MenuAllFoodSelect.Name = "MenuAllFoodSelect"
        Me.MenuAllFoodSelect.Size = New System.Drawing.Size(200, 22)
        Me.MenuAllFoodSelect.Text = "すべてを選択(&A)"
        '
        'MenuAllFoodDelete
        '
        Me.MenuAllFoodDelete.Name = "MenuAllFoodDelete"
        Me.MenuAllFoodDelete.Size = New System.Drawing.Size(200, 22)
        Me.MenuAllFoodDelete.Text = "選択食材一括削除(&Z)..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(197, 6)
        '
        'MenuNameSet
        '
        Me.MenuNameSet.Image = CType(resources.GetObject("MenuNameSet.Image"), System.Drawing.Image)
        Me.MenuNameSet.Name = "MenuNameSet"
        Me.MenuNameSet.Size = New System.Drawing.Size(200, 22)
        Me.MenuNameSet.Text = "献立名設定(&N)..."
        '
        'Menuprint
        '
        Me.Menuprint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuPreview, Me.MenuPrintGo, Me.ToolStripSeparator3, Me.MenuPageSetup})
        Me.Menuprint.Name = "Menuprint"
        Me.Menuprint.Size = New System.Drawing.Size(61, 20)
        Me.Menuprint.Text = "印刷(&C)"
        '
        'MenuPreview
        '
        Me.MenuPreview.Image = CType(resources.GetObject("MenuPreview.Image"), System.Drawing.Image)
        Me.MenuPreview.Name = "MenuPreview"
        Me.MenuPreview.Size = New System.Drawing.Size(161, 22)
        Me.MenuPreview.Text = "印刷プレヴュー(&V)"
        '
        'MenuPrintGo
        '
        Me.MenuPrintGo.Image = CType(resources.GetObject("MenuPrintGo.Image"), System.Drawing.Image)
        Me.MenuPrintGo.Name = "MenuPrintGo"
        Me.MenuPrintGo.Size = New System.Drawing.Size(161, 22)
        Me.MenuPrintGo.Text = "印刷(&P)..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(158, 6)
        '
        'MenuPageSetup
        '
        Me.MenuPageSetup.Name = "MenuPageSetup"
        Me.MenuPageSetup.Size = New System.Drawing.Size(161, 22)
        Me.MenuPageSetup.Text = "印刷設定(&S)..."
        '
        'mainfrmDataGridView
        '
        Me.mainfrmDataGridView.AllowUserToAddRows = False
        Me.mainfrmDataGridView.AllowUserToDeleteRows = False
        Me.mainfrmDataGridView.AllowUserToResizeColumns = False
        Me.mainfrmDataGridView.AllowUserToResizeRows = False
        Me.mainfrmDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.mainfrmDataGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainfrmDataGridView.Location = New System.Drawing.Point(0, 49)
        Me.mainfrmDataGridView.Name = "mainfrmDataGridView"
        Me.mainfrmDataGridView.RowTemplate.Height = 21
        Me.mainfrmDataGridView.Size = New System.Drawing.Size(752, 452)
        Me.mainfrmDataGridView.TabIndex = 2
        '
        'mainfrmToolStrip
        '
        Me.mainfrmToolStrip.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.mainfrmToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolFileOpen, Me.ToolFileSave, Me.ToolStripSeparator1, Me.ToolFoodSelect, Me.ToolWeightEdit, Me.ToolStripSeparator14, Me.ToolFoodDelete, Me.ToolItemInsert, Me.ToolStripSeparator2, Me.ToolNameSet, Me.ToolStripSeparator8, Me.ToolPrintPreview, Me.ToolPrintGo})
        Me.mainfrmToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.mainfrmToolStrip.Name = "mainfrmToolStrip"
        Me.mainfrmToolStrip.Size = New System.Drawing.Size(752, 25)
        Me.mainfrmToolStrip.TabIndex = 1
        Me.mainfrmToolStrip.Text = "mainfrmToolStrip"
        '
        'ToolFileOpen
        '
        Me.ToolFileOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolFileOpen.Image = CType(resources.GetObject("ToolFileOpen.Image"), System.Drawing.Image)
        Me.ToolFileOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolFileOpen.Name = "ToolFileOpen"
        Me.ToolFileOpen.Size = New System.Drawing.Size(23, 22)
        Me.ToolFileOpen.Text = "献立読み込み"
        '
        'ToolFileSave
        '
        Me.ToolFileSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolFileSave.Image = CType(resources.GetObject("ToolFileSave.Image"), System.Drawing.Image)
        Me.ToolFileSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolFileSave.Name = "ToolFileSave"
        Me.ToolFileSave.Size = New System.Drawing.Size(23, 22)
        Me.ToolFileSave.Text = "献立保存"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolFoodSelect
        '
        Me.ToolFoodSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolFoodSelect.Image = CType(resources.GetObject("ToolFoodSelect.Image"), System.Drawing.Image)
        Me.ToolFoodSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolFoodSelect.Name = "ToolFoodSelect"
        Me.ToolFoodSelect.Size = New System.Drawing.Size(23, 22)
        Me.ToolFoodSelect.Text = "食材選択"
        '
        'ToolWeightEdit
        '
        Me.ToolWeightEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolWeightEdit.Image = CType(resources.GetObject("ToolWeightEdit.Image"), System.Drawing.Image)
        Me.ToolWeightEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolWeightEdit.Name = "ToolWeightEdit"
        Me.ToolWeightEdit.Size = New System.Drawing.Size(23, 22)
        Me.ToolWeightEdit.Text = "重量変更"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'ToolFoodDelete
        '
        Me.ToolFoodDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolFoodDelete.Image = CType(resources.GetObject("ToolFoodDelete.Image"), System.Drawing.Image)
        Me.ToolFoodDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolFoodDelete.Name = "ToolFoodDelete"
        Me.ToolFoodDelete.Size = New System.Drawing.Size(23, 22)
        Me.ToolFoodDelete.Text = "食材削除"
        '
        'ToolItemInsert
        '
        Me.ToolItemInsert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolItemInsert.Image = CType(resources.GetObject("ToolItemInsert.Image"), System.Drawing.Image)
        Me.ToolItemInsert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolItemInsert.Name = "ToolItemInsert"
        Me.ToolItemInsert.Size = New System.Drawing.Size(23, 22)
        Me.ToolItemInsert.Text = "行挿入"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolNameSet
        '
        Me.ToolNameSet.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolNameSet.Image = CType(resources.GetObject("ToolNameSet.Image"), System.Drawing.Image)
        Me.ToolNameSet.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolNameSet.Name = "ToolNameSet"
        Me.ToolNameSet.Size = New System.Drawing.Size(23, 22)
        Me.ToolNameSet.Text = "献立名設定"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolPrintPreview
        '
        Me.ToolPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolPrintPreview.Image = CType(resources.GetObject("ToolPrintPreview.Image"), System.Drawing.Image)
        Me.ToolPrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolPrintPreview.Name = "ToolPrintPreview"
        Me.ToolPrintPreview.Size = New System.Drawing.Size(23, 22)
        Me.ToolPrintPreview.Text = "印刷プレビュー"
        '
        'ToolPrintGo
        '
        Me.ToolPrintGo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolPrintGo.Image = CType(resources.GetObject("ToolPrintGo.Image"), System.Drawing.Image)
        Me.ToolPrintGo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolPrintGo.Name = "ToolPrintGo"
        Me.ToolPrintGo.Size = New System.Drawing.Size(23, 22)
        Me.ToolPrintGo.Text = "印刷"
        '
        'dGmenu
        '
        Me.dGmenu.AllowUserToAddRows = False
        Me.dGmenu.AllowUserToDeleteRows = False
        Me.dGmenu.AllowUserToResizeColumns = False
        Me.dGmenu.AllowUserToResizeRows = False
        Me.dGmenu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dGmenu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dGcolumn0, Me.dGcolumn1, Me.dGcolumn2, Me.dGcolumn3, Me.dGcolumn4, Me.dGcolumn5, Me.dGcolumn6, Me.dGcolumn7, Me.dGcolumn8, Me.dGcolumn9, Me.dGcolumn10, Me.dGcolumn11, Me.dGcolumn12, Me.dGcolumn13, Me.dGcolumn14, Me.dGcolumn15, Me.dGcolumn16, Me.dGcolumn17, Me.dGcolumn18, Me.dGcolumn19})
        Me.dGmenu.ContextMenuStrip = Me.maifrmContextMenuStrip
        Me.dGmenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dGmenu.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dGmenu.Location = New System.Drawing.Point(0, 49)
        Me.dGmenu.Name = "dGmenu"
        Me.dGmenu.ReadOnly = True
        Me.dGmenu.RowHeadersVisible = False
        Me.dGmenu.RowTemplate.ContextMenuStrip = Me.maifrmContextMenuStrip
        Me.dGmenu.RowTemplate.Height = 21
        Me.dGmenu.Size = New System.Drawing.Size(752, 452)
        Me.dGmenu.TabIndex = 3
        '
        'dGcolumn0
        '
        Me.dGcolumn0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        Me.dGcolumn0.DefaultCellStyle = DataGridViewCellStyle11
        Me.dGcolumn0.HeaderText = "食品名"
        Me.dGcolumn0.Name = "dGcolumn0"
        Me.dGcolumn0.ReadOnly = True
        Me.dGcolumn0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn0.Width = 49
        '
        'dGcolumn1
        '
        Me.dGcolumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        Me.dGcolumn1.DefaultCellStyle = DataGridViewCellStyle12
        Me.dGcolumn1.HeaderText = "目安"
        Me.dGcolumn1.Name = "dGcolumn1"
        Me.dGcolumn1.ReadOnly = True
        Me.dGcolumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn1.Width = 37
        '
        'dGcolumn2
        '
        Me.dGcolumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn2.HeaderText = "量"
        Me.dGcolumn2.Name = "dGcolumn2"
        Me.dGcolumn2.ReadOnly = True
        Me.dGcolumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn2.Width = 25
        '
        'dGcolumn3
        '
        Me.dGcolumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn3.HeaderText = "単位"
        Me.dGcolumn3.Name = "dGcolumn3"
        Me.dGcolumn3.ReadOnly = True
        Me.dGcolumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn3.Width = 37
        '
        'dGcolumn4
        '
        Me.dGcolumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn4.HeaderText = "重量(g)"
        Me.dGcolumn4.Name = "dGcolumn4"
        Me.dGcolumn4.ReadOnly = True
        Me.dGcolumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn4.ToolTipText = "g"
        Me.dGcolumn4.Width = 54
        '
        'dGcolumn5
        '
        Me.dGcolumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn5.HeaderText = "エネルギー(kcal)"
        Me.dGcolumn5.Name = "dGcolumn5"
        Me.dGcolumn5.ReadOnly = True
        Me.dGcolumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn5.ToolTipText = "kcal"
        Me.dGcolumn5.Width = 95
        '
        'dGcolumn6
        '
        Me.dGcolumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn6.HeaderText = "たんぱく質(g)"
        Me.dGcolumn6.Name = "dGcolumn6"
        Me.dGcolumn6.ReadOnly = True
        Me.dGcolumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn6.ToolTipText = "g"
        Me.dGcolumn6.Width = 77
        '
        'dGcolumn7
        '
        Me.dGcolumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn7.HeaderText = "脂質(g)"
        Me.dGcolumn7.Name = "dGcolumn7"
        Me.dGcolumn7.ReadOnly = True
        Me.dGcolumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn7.ToolTipText = "g"
        Me.dGcolumn7.Width = 54
        '
        'dGcolumn8
        '
        Me.dGcolumn8.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn8.HeaderText = "コレステロール(mg)"
        Me.dGcolumn8.Name = "dGcolumn8"
        Me.dGcolumn8.ReadOnly = True
        Me.dGcolumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn8.ToolTipText = "mg"
        Me.dGcolumn8.Width = 106
        '
        'dGcolumn9
        '
        Me.dGcolumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn9.HeaderText = "炭水化物(g)"
        Me.dGcolumn9.Name = "dGcolumn9"
        Me.dGcolumn9.ReadOnly = True
        Me.dGcolumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn9.ToolTipText = "g"
        Me.dGcolumn9.Width = 78
        '
        'dGcolumn10
        '
        Me.dGcolumn10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn10.HeaderText = "食物繊維(g)"
        Me.dGcolumn10.Name = "dGcolumn10"
        Me.dGcolumn10.ReadOnly = True
        Me.dGcolumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn10.ToolTipText = "g"
        Me.dGcolumn10.Width = 78
        '
        'dGcolumn11
        '
        Me.dGcolumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn11.HeaderText = "食塩相当量(g)"
        Me.dGcolumn11.Name = "dGcolumn11"
        Me.dGcolumn11.ReadOnly = True
        Me.dGcolumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn11.ToolTipText = "g"
        Me.dGcolumn11.Width = 90
        '
        'dGcolumn12
        '
        Me.dGcolumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn12.HeaderText = "ビタミンA(μg)"
        Me.dGcolumn12.Name = "dGcolumn12"
        Me.dGcolumn12.ReadOnly = True
        Me.dGcolumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn12.ToolTipText = "μg"
        Me.dGcolumn12.Width = 78
        '
        'dGcolumn13
        '
        Me.dGcolumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn13.HeaderText = "ビタミンB1(mg)"
        Me.dGcolumn13.Name = "dGcolumn13"
        Me.dGcolumn13.ReadOnly = True
        Me.dGcolumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn13.ToolTipText = "mg"
        Me.dGcolumn13.Width = 89
        '
        'dGcolumn14
        '
        Me.dGcolumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn14.HeaderText = "ビタミンB2(mg)"
        Me.dGcolumn14.Name = "dGcolumn14"
        Me.dGcolumn14.ReadOnly = True
        Me.dGcolumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn14.ToolTipText = "mg"
        Me.dGcolumn14.Width = 89
        '
        'dGcolumn15
        '
        Me.dGcolumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn15.HeaderText = "葉酸(μg)"
        Me.dGcolumn15.Name = "dGcolumn15"
        Me.dGcolumn15.ReadOnly = True
        Me.dGcolumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn15.ToolTipText = "μg"
        Me.dGcolumn15.Width = 62
        '
        'dGcolumn16
        '
        Me.dGcolumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn16.HeaderText = "ビタミンC(mg)"
        Me.dGcolumn16.Name = "dGcolumn16"
        Me.dGcolumn16.ReadOnly = True
        Me.dGcolumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn16.ToolTipText = "mg"
        Me.dGcolumn16.Width = 82
        '
        'dGcolumn17
        '
        Me.dGcolumn17.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn17.HeaderText = "カリウム(mg)"
        Me.dGcolumn17.Name = "dGcolumn17"
        Me.dGcolumn17.ReadOnly = True
        Me.dGcolumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn17.ToolTipText = "mg"
        Me.dGcolumn17.Width = 77
        '
        'dGcolumn18
        '
        Me.dGcolumn18.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn18.HeaderText = "カルシウム(mg)"
        Me.dGcolumn18.Name = "dGcolumn18"
        Me.dGcolumn18.ReadOnly = True
        Me.dGcolumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn18.ToolTipText = "mg"
        Me.dGcolumn18.Width = 90
        '
        'dGcolumn19
        '
        Me.dGcolumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.dGcolumn19.HeaderText = "鉄(mg)"
        Me.dGcolumn19.Name = "dGcolumn19"
        Me.dGcolumn19.ReadOnly = True
        Me.dGcolumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dGcolumn19.ToolTipText = "mg"
        Me.dGcolumn19.Width = 54
        '
        'maifrmContextMenuStrip
        '
        Me.maifrmContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenuFoodSelect, Me.ContextMenuWeightEdit, Me.ToolStripSeparator5, Me.ContextMenuFoodDelete, Me.ContextMenuItemInsert})
        Me.maifrmContextMenuStrip.Name = "maifrmContextMenuStrip"
        Me.maifrmContextMenuStrip.Size = New System.Drawing.Size(159, 98)
        '
        'ContextMenuFoodSelect
        '
        Me.ContextMenuFoodSelect.Image = CType(resources.GetObject("ContextMenuFoodSelect.Image"), System.Drawing.Image)
        Me.ContextMenuFoodSelect.Name = "ContextMenuFoodSelect"
        Me.ContextMenuFoodSelect.Size = New System.Drawing.Size(158, 22)
        Me.ContextMenuFoodSelect.Text = "食材選択(&S)"
        '
        'ContextMenuWeightEdit
        '
        Me.ContextMenuWeightEdit.Image = CType(resources.GetObject("ContextMenuWeightEdit.Image"), System.Drawing.Image)
        Me.ContextMenuWeightEdit.Name = "ContextMenuWeightEdit"
        Me.ContextMenuWeightEdit.Size = New System.Drawing.Size(158, 22)
        Me.ContextMenuWeightEdit.Text = "重量変更(&W)..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(155, 6)
        '
        'ContextMenuFoodDelete
        '
        Me.ContextMenuFoodDelete.Image = CType(resources.GetObject("ContextMenuFoodDelete.Image"), System.Drawing.Image)
        Me.ContextMenuFoodDelete.Name = "ContextMenuFoodDelete"
        Me.ContextMenuFoodDelete.Size = New System.Drawing.Size(158, 22)
        Me.ContextMenuFoodDelete.Text = "食材削除(&D)..."
        '
        'ContextMenuItemInsert
        '
        Me.ContextMenuItemInsert.Image = CType(resources.GetObject("ContextMenuItemInsert.Image"), System.Drawing.Image)
        Me.ContextMenuItemInsert.Name = "ContextMenuItemInsert"
        Me.ContextMenuItemInsert.Size = New System.Drawing.Size(158, 22)
        Me.ContextMenuItemInsert.Text = "行挿入(&I)"
        '
        'PrintDlg
        '
        Me.PrintDlg.UseEXDialog = True
        '
        'PrintPreviewDlg
        '
        Me.PrintPreviewDlg.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDlg.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDlg.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDlg.Enabled = True
        Me.PrintPreviewDlg.Icon = CType(resources.GetObject("PrintPreviewDlg.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDlg.Name = "PrintPreviewDlg"
        Me.PrintPreviewDlg.Visible = False
        '
        'mainfrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 501)
        Me.Controls.Add(Me.dGmenu)
        Me.Controls.Add(Me.mainfrmDataGridView)
        Me.Controls.Add(Me.mainfrmToolStrip)
        Me.Controls.Add(Me.mainfrmMenuStrip)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "mainfrm"
        Me.Text = "APPRONeasy Ver.1.0"
        Me.mainfrmMenuStrip.ResumeLayout(False)
        Me.mainfrmMenuStrip.PerformLayout()
        CType(Me.mainfrmDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mainfrmToolStrip.ResumeLayout(False)
        Me.mainfrmToolStrip.PerformLayout()
        CType(Me.dGmenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.maifrmContextMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mainfrmMenuStrip As MenuStrip
    Friend WithEvents mainfrmDataGridView As DataGridView
    Friend WithEvents MenuFile As ToolStripMenuItem
    Friend WithEvents MenuEdit As ToolStripMenuItem
    Friend WithEvents MenuFileOpen As ToolStripMenuItem
    Friend WithEvents MenuEnd As ToolStripMenuItem
    Friend WithEvents MenufoodCopy As ToolStripMenuItem
    Friend WithEvents Menuprint As ToolStripMenuItem
    Friend WithEvents MenuPreview As ToolStripMenuItem
    Friend WithEvents MenuPrintGo As ToolStripMenuItem
    Friend WithEvents mainfrmToolStrip As ToolStrip
    Friend WithEvents ToolFileOpen As ToolStripButton
    Friend WithEvents ToolFileSave As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolFoodSelect As ToolStripButton
    Friend WithEvents ToolItemInsert As ToolStripButton
    Friend WithEvents ToolFoodDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolPrintGo As ToolStripButton
    Friend WithEvents ToolPrintPreview As ToolStripButton
    Friend WithEvents MenuFileSave As ToolStripMenuItem
    Friend WithEvents MenuSaveAs As ToolStripMenuItem
    Friend WithEvents MenufoodSelect As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents dGmenu As DataGridView
    Friend WithEvents maifrmContextMenuStrip As ContextMenuStrip
    Friend WithEvents ContextMenuFoodSelect As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents MenuFileClose As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents MenufoodDelete As ToolStripMenuItem
    Friend WithEvents MenuItemInsert As ToolStripMenuItem
    Friend WithEvents MenuAllFoodSelect As ToolStripMenuItem
    Friend WithEvents MenuAllFoodDelete As ToolStripMenuItem
    Friend WithEvents ContextMenuFoodDelete As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents ContextMenuItemInsert As ToolStripMenuItem
    Friend WithEvents MenuWeightEdit As ToolStripMenuItem
    Friend WithEvents ToolWeightEdit As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ContextMenuWeightEdit As ToolStripMenuItem
    Friend WithEvents dGcolumn0 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn1 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn2 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn3 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn4 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn5 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn6 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn7 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn8 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn9 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn10 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn11 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn12 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn13 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn14 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn15 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn16 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn17 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn18 As DataGridViewTextBoxColumn
    Friend WithEvents dGcolumn19 As DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents MenuNameSet As ToolStripMenuItem
    Friend WithEvents ToolNameSet As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents PrintDlg As PrintDialog
    Friend WithEvents PrintPreviewDlg As PrintPreviewDialog
    Friend WithEvents PrintDocs As Printing.PrintDocument
    Friend WithEvents PageSetupDlg As PageSetupDialog
    Friend WithEvents MenuPageSetup As ToolStripMenuItem
End Class
