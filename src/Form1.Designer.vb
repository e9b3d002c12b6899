<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Me.ｱﾙﾊﾞﾑ用BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet1 = New かんたん工事アルバムメーカー.DataSet1
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.新規作成NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.上書き保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.名前を付けて保存AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.印刷PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.印刷プレビューVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.印刷プレビューを閉じるToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.編集EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.元に戻すUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.やり直しRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.切り取りTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.コピーCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.貼り付けPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.すべて選択AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ツールTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.オプションOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.表紙設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.内容CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TB1 = New System.Windows.Forms.TextBox
        Me.TB2 = New System.Windows.Forms.TextBox
        Me.TB3 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.page = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TB13 = New System.Windows.Forms.TextBox
        Me.TB23 = New System.Windows.Forms.TextBox
        Me.PB3 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TB33 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TB12 = New System.Windows.Forms.TextBox
        Me.TB22 = New System.Windows.Forms.TextBox
        Me.PB2 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TB32 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PB1 = New System.Windows.Forms.PictureBox
        Me.mae2 = New System.Windows.Forms.Button
        Me.tugi2 = New System.Windows.Forms.Button
        Me.tugi = New System.Windows.Forms.Button
        Me.mae = New System.Windows.Forms.Button
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.タイトルDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.文章DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.写真DataGridViewImageColumn = New System.Windows.Forms.DataGridViewImageColumn
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ｱﾙﾊﾞﾑ用TableAdapter = New かんたん工事アルバムメーカー.DataSet1TableAdapters.ｱﾙﾊﾞﾑ用TableAdapter
        Me.CMS1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSM1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM3 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSM4 = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.ｱﾙﾊﾞﾑ用BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.CMS1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ｱﾙﾊﾞﾑ用BindingSource
        '
        Me.ｱﾙﾊﾞﾑ用BindingSource.DataMember = "ｱﾙﾊﾞﾑ用"
        Me.ｱﾙﾊﾞﾑ用BindingSource.DataSource = Me.DataSet1
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        Me.DataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.ExcludeSchema
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.編集EToolStripMenuItem, Me.ツールTToolStripMenuItem, Me.設定ToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規作成NToolStripMenuItem, Me.開くOToolStripMenuItem, Me.toolStripSeparator, Me.上書き保存SToolStripMenuItem, Me.名前を付けて保存AToolStripMenuItem, Me.toolStripSeparator1, Me.印刷PToolStripMenuItem, Me.印刷プレビューVToolStripMenuItem, Me.印刷プレビューを閉じるToolStripMenuItem1, Me.toolStripSeparator2, Me.終了XToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '新規作成NToolStripMenuItem
        '
        Me.新規作成NToolStripMenuItem.Image = CType(resources.GetObject("新規作成NToolStripMenuItem.Image"), System.Drawing.Image)
        Me.新規作成NToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.新規作成NToolStripMenuItem.Name = "新規作成NToolStripMenuItem"
        Me.新規作成NToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.新規作成NToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.新規作成NToolStripMenuItem.Text = "新規作成(&N)"
        '
        '開くOToolStripMenuItem
        '
        Me.開くOToolStripMenuItem.Image = CType(resources.GetObject("開くOToolStripMenuItem.Image"), System.Drawing.Image)
        Me.開くOToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.開くOToolStripMenuItem.Name = "開くOToolStripMenuItem"
        Me.開くOToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.開くOToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.開くOToolStripMenuItem.Text = "開く(&O)"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(176, 6)
        '
        '上書き保存SToolStripMenuItem
        '
        Me.上書き保存SToolStripMenuItem.Enabled = False
        Me.上書き保存SToolStripMenuItem.Image = CType(resources.GetObject("上書き保存SToolStripMenuItem.Image"), System.Drawing.Image)
        Me.上書き保存SToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.上書き保存SToolStripMenuItem.Name = "上書き保存SToolStripMenuItem"
        Me.上書き保存SToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.上書き保存SToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.上書き保存SToolStripMenuItem.Text = "上書き保存(&S)"
        '
        '名前を付けて保存AToolStripMenuItem
        '
        Me.名前を付けて保存AToolStripMenuItem.Name = "名前を付けて保存AToolStripMenuItem"
        Me.名前を付けて保存AToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.名前を付けて保存AToolStripMenuItem.Text = "名前を付けて保存(&A)"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(176, 6)
        '
        '印刷PToolStripMenuItem
        '
        Me.印刷PToolStripMenuItem.Image = CType(resources.GetObject("印刷PToolStripMenuItem.Image"), System.Drawing.Image)
        Me.印刷PToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.印刷PToolStripMenuItem.Name = "印刷PToolStripMenuItem"
        Me.印刷PToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.印刷PToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.印刷PToolStripMenuItem.Text = "印刷(&P)"
        Me.印刷PToolStripMenuItem.Visible = False
        '
        '印刷プレビューVToolStripMenuItem
        '
        Me.印刷プレビューVToolStripMenuItem.Image = CType(resources.GetObject("印刷プレビューVToolStripMenuItem.Image"), System.Drawing.Image)
        Me.印刷プレビューVToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.印刷プレビューVToolStripMenuItem.Name = "印刷プレビューVToolStripMenuItem"
        Me.印刷プレビューVToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.印刷プレビューVToolStripMenuItem.Text = "印刷プレビュー(&V)"
        '
        '印刷プレビューを閉じるToolStripMenuItem1
        '
        Me.印刷プレビューを閉じるToolStripMenuItem1.Enabled = False
        Me.印刷プレビューを閉じるToolStripMenuItem1.Name = "印刷プレビューを閉じるToolStripMenuItem1"
        Me.印刷プレビューを閉じるToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.印刷プレビューを閉じるToolStripMenuItem1.Text = "印刷プレビューを閉じる"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(176, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        '編集EToolStripMenuItem
        '
        Me.編集EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.元に戻すUToolStripMenuItem, Me.やり直しRToolStripMenuItem, Me.toolStripSeparator3, Me.切り取りTToolStripMenuItem, Me.コピーCToolStripMenuItem, Me.貼り付けPToolStripMenuItem, Me.toolStripSeparator4, Me.すべて選択AToolStripMenuItem})
        Me.編集EToolStripMenuItem.Name = "編集EToolStripMenuItem"
        Me.編集EToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.編集EToolStripMenuItem.Text = "編集(&E)"
        Me.編集EToolStripMenuItem.Visible = False
        '
        '元に戻すUToolStripMenuItem
        '
        Me.元に戻すUToolStripMenuItem.Name = "元に戻すUToolStripMenuItem"
        Me.元に戻すUToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.元に戻すUToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.元に戻すUToolStripMenuItem.Text = "元に戻す(&U)"
        '
        'やり直しRToolStripMenuItem
        '
        Me.やり直しRToolStripMenuItem.Name = "やり直しRToolStripMenuItem"
        Me.やり直しRToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.やり直しRToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.やり直しRToolStripMenuItem.Text = "やり直し(&R)"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(163, 6)
        '
        '切り取りTToolStripMenuItem
        '
        Me.切り取りTToolStripMenuItem.Image = CType(resources.GetObject("切り取りTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.切り取りTToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.切り取りTToolStripMenuItem.Name = "切り取りTToolStripMenuItem"
        Me.切り取りTToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.切り取りTToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.切り取りTToolStripMenuItem.Text = "切り取り(&T)"
        '
        'コピーCToolStripMenuItem
        '
        Me.コピーCToolStripMenuItem.Image = CType(resources.GetObject("コピーCToolStripMenuItem.Image"), System.Drawing.Image)
        Me.コピーCToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.コピーCToolStripMenuItem.Name = "コピーCToolStripMenuItem"
        Me.コピーCToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.コピーCToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.コピーCToolStripMenuItem.Text = "コピー(&C)"
        '
        '貼り付けPToolStripMenuItem
        '
        Me.貼り付けPToolStripMenuItem.Image = CType(resources.GetObject("貼り付けPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.貼り付けPToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.貼り付けPToolStripMenuItem.Name = "貼り付けPToolStripMenuItem"
        Me.貼り付けPToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.貼り付けPToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.貼り付けPToolStripMenuItem.Text = "貼り付け(&P)"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(163, 6)
        '
        'すべて選択AToolStripMenuItem
        '
        Me.すべて選択AToolStripMenuItem.Name = "すべて選択AToolStripMenuItem"
        Me.すべて選択AToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.すべて選択AToolStripMenuItem.Text = "すべて選択(&A)"
        '
        'ツールTToolStripMenuItem
        '
        Me.ツールTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オプションOToolStripMenuItem})
        Me.ツールTToolStripMenuItem.Name = "ツールTToolStripMenuItem"
        Me.ツールTToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ツールTToolStripMenuItem.Text = "ツール(&T)"
        '
        'オプションOToolStripMenuItem
        '
        Me.オプションOToolStripMenuItem.Enabled = False
        Me.オプションOToolStripMenuItem.Name = "オプションOToolStripMenuItem"
        Me.オプションOToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.オプションOToolStripMenuItem.Text = "オプション(&O)"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.表紙設定ToolStripMenuItem})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.設定ToolStripMenuItem.Text = "設定"
        '
        '表紙設定ToolStripMenuItem
        '
        Me.表紙設定ToolStripMenuItem.Name = "表紙設定ToolStripMenuItem"
        Me.表紙設定ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.表紙設定ToolStripMenuItem.Text = "表紙設定"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.内容CToolStripMenuItem, Me.toolStripSeparator5, Me.バージョン情報AToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        '内容CToolStripMenuItem
        '
        Me.内容CToolStripMenuItem.Name = "内容CToolStripMenuItem"
        Me.内容CToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.内容CToolStripMenuItem.Text = "目次(&C)"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(158, 6)
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)..."
        '
        'TB1
        '
        Me.TB1.Location = New System.Drawing.Point(52, 3)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(50, 19)
        Me.TB1.TabIndex = 3
        '
        'TB2
        '
        Me.TB2.Location = New System.Drawing.Point(52, 28)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(135, 19)
        Me.TB2.TabIndex = 4
        '
        'TB3
        '
        Me.TB3.Location = New System.Drawing.Point(52, 53)
        Me.TB3.Multiline = True
        Me.TB3.Name = "TB3"
        Me.TB3.Size = New System.Drawing.Size(135, 154)
        Me.TB3.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(267, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 20)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "ページを追加"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "No."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "タイトル"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "文章"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(192, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "写真"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(126, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "/1ページ"
        '
        'page
        '
        Me.page.Location = New System.Drawing.Point(90, 4)
        Me.page.Name = "page"
        Me.page.Size = New System.Drawing.Size(30, 19)
        Me.page.TabIndex = 15
        Me.page.Text = "1"
        Me.page.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(510, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 648)
        Me.Panel1.TabIndex = 24
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel4.Controls.Add(Me.TB13)
        Me.Panel4.Controls.Add(Me.TB23)
        Me.Panel4.Controls.Add(Me.PB3)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.TB33)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Location = New System.Drawing.Point(1, 429)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(498, 213)
        Me.Panel4.TabIndex = 17
        '
        'TB13
        '
        Me.TB13.Location = New System.Drawing.Point(52, 3)
        Me.TB13.Name = "TB13"
        Me.TB13.Size = New System.Drawing.Size(50, 19)
        Me.TB13.TabIndex = 3
        '
        'TB23
        '
        Me.TB23.Location = New System.Drawing.Point(52, 28)
        Me.TB23.Name = "TB23"
        Me.TB23.Size = New System.Drawing.Size(135, 19)
        Me.TB23.TabIndex = 4
        '
        'PB3
        '
        Me.PB3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB3.Location = New System.Drawing.Point(227, 6)
        Me.PB3.Name = "PB3"
        Me.PB3.Size = New System.Drawing.Size(268, 204)
        Me.PB3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB3.TabIndex = 14
        Me.PB3.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(192, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "写真"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "文章"
        '
        'TB33
        '
        Me.TB33.Location = New System.Drawing.Point(52, 53)
        Me.TB33.Multiline = True
        Me.TB33.Name = "TB33"
        Me.TB33.Size = New System.Drawing.Size(135, 157)
        Me.TB33.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 12)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "タイトル"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 12)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "No."
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel3.Controls.Add(Me.TB12)
        Me.Panel3.Controls.Add(Me.TB22)
        Me.Panel3.Controls.Add(Me.PB2)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.TB32)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Location = New System.Drawing.Point(1, 214)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(498, 213)
        Me.Panel3.TabIndex = 16
        '
        'TB12
        '
        Me.TB12.Location = New System.Drawing.Point(52, 3)
        Me.TB12.Name = "TB12"
        Me.TB12.Size = New System.Drawing.Size(50, 19)
        Me.TB12.TabIndex = 3
        '
        'TB22
        '
        Me.TB22.Location = New System.Drawing.Point(52, 28)
        Me.TB22.Name = "TB22"
        Me.TB22.Size = New System.Drawing.Size(135, 19)
        Me.TB22.TabIndex = 4
        '
        'PB2
        '
        Me.PB2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB2.Location = New System.Drawing.Point(227, 6)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(268, 203)
        Me.PB2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB2.TabIndex = 14
        Me.PB2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(192, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "写真"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "文章"
        '
        'TB32
        '
        Me.TB32.Location = New System.Drawing.Point(52, 53)
        Me.TB32.Multiline = True
        Me.TB32.Name = "TB32"
        Me.TB32.Size = New System.Drawing.Size(135, 156)
        Me.TB32.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "タイトル"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 12)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "No."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel2.Controls.Add(Me.TB1)
        Me.Panel2.Controls.Add(Me.TB2)
        Me.Panel2.Controls.Add(Me.PB1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TB3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(498, 213)
        Me.Panel2.TabIndex = 15
        '
        'PB1
        '
        Me.PB1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB1.Location = New System.Drawing.Point(227, 6)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(268, 201)
        Me.PB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB1.TabIndex = 14
        Me.PB1.TabStop = False
        '
        'mae2
        '
        Me.mae2.Location = New System.Drawing.Point(5, 3)
        Me.mae2.Name = "mae2"
        Me.mae2.Size = New System.Drawing.Size(38, 20)
        Me.mae2.TabIndex = 21
        Me.mae2.Text = "<<"
        Me.mae2.UseVisualStyleBackColor = True
        '
        'tugi2
        '
        Me.tugi2.Location = New System.Drawing.Point(223, 3)
        Me.tugi2.Name = "tugi2"
        Me.tugi2.Size = New System.Drawing.Size(38, 20)
        Me.tugi2.TabIndex = 20
        Me.tugi2.Text = ">>"
        Me.tugi2.UseVisualStyleBackColor = True
        '
        'tugi
        '
        Me.tugi.Location = New System.Drawing.Point(179, 3)
        Me.tugi.Name = "tugi"
        Me.tugi.Size = New System.Drawing.Size(38, 20)
        Me.tugi.TabIndex = 19
        Me.tugi.Text = ">"
        Me.tugi.UseVisualStyleBackColor = True
        '
        'mae
        '
        Me.mae.Location = New System.Drawing.Point(46, 3)
        Me.mae.Name = "mae"
        Me.mae.Size = New System.Drawing.Size(38, 20)
        Me.mae.TabIndex = 18
        Me.mae.Text = "<"
        Me.mae.UseVisualStyleBackColor = True
        '
        'SFD
        '
        Me.SFD.Filter = "アルバムファイル|*.kmf|すべてのファイル|*.*"
        '
        'OFD
        '
        Me.OFD.Filter = "アルバムファイル|*.kmf|すべてのファイル|*.*"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.mae2)
        Me.Panel5.Controls.Add(Me.tugi2)
        Me.Panel5.Controls.Add(Me.mae)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.tugi)
        Me.Panel5.Controls.Add(Me.page)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(510, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(500, 26)
        Me.Panel5.TabIndex = 22
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AutoGenerateColumns = False
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IDDataGridViewTextBoxColumn, Me.NoDataGridViewTextBoxColumn, Me.タイトルDataGridViewTextBoxColumn, Me.文章DataGridViewTextBoxColumn, Me.写真DataGridViewImageColumn})
        Me.DGV1.DataSource = Me.ｱﾙﾊﾞﾑ用BindingSource
        Me.DGV1.Location = New System.Drawing.Point(12, 462)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowTemplate.Height = 21
        Me.DGV1.Size = New System.Drawing.Size(416, 195)
        Me.DGV1.TabIndex = 9
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        '
        'NoDataGridViewTextBoxColumn
        '
        Me.NoDataGridViewTextBoxColumn.DataPropertyName = "No"
        Me.NoDataGridViewTextBoxColumn.HeaderText = "No"
        Me.NoDataGridViewTextBoxColumn.Name = "NoDataGridViewTextBoxColumn"
        '
        'タイトルDataGridViewTextBoxColumn
        '
        Me.タイトルDataGridViewTextBoxColumn.DataPropertyName = "タイトル"
        Me.タイトルDataGridViewTextBoxColumn.HeaderText = "タイトル"
        Me.タイトルDataGridViewTextBoxColumn.Name = "タイトルDataGridViewTextBoxColumn"
        '
        '文章DataGridViewTextBoxColumn
        '
        Me.文章DataGridViewTextBoxColumn.DataPropertyName = "文章"
        Me.文章DataGridViewTextBoxColumn.HeaderText = "文章"
        Me.文章DataGridViewTextBoxColumn.Name = "文章DataGridViewTextBoxColumn"
        '
        '写真DataGridViewImageColumn
        '
        Me.写真DataGridViewImageColumn.DataPropertyName = "写真"
        Me.写真DataGridViewImageColumn.HeaderText = "写真"
        Me.写真DataGridViewImageColumn.Name = "写真DataGridViewImageColumn"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(94, 271)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 19)
        Me.TextBox1.TabIndex = 11
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(102, 279)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 19)
        Me.TextBox2.TabIndex = 12
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(110, 287)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 19)
        Me.TextBox3.TabIndex = 13
        Me.TextBox3.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(118, 295)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 19)
        Me.TextBox4.TabIndex = 14
        Me.TextBox4.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(126, 303)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 19)
        Me.TextBox5.TabIndex = 15
        Me.TextBox5.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(134, 311)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 19)
        Me.TextBox6.TabIndex = 16
        Me.TextBox6.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.ReportViewer1)
        Me.Panel6.Controls.Add(Me.TextBox1)
        Me.Panel6.Controls.Add(Me.TextBox8)
        Me.Panel6.Controls.Add(Me.TextBox7)
        Me.Panel6.Controls.Add(Me.DGV1)
        Me.Panel6.Controls.Add(Me.TreeView1)
        Me.Panel6.Controls.Add(Me.ListView1)
        Me.Panel6.Controls.Add(Me.Panel5)
        Me.Panel6.Controls.Add(Me.TextBox6)
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Controls.Add(Me.TextBox4)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.TextBox2)
        Me.Panel6.Controls.Add(Me.Panel1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 24)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1016, 679)
        Me.Panel6.TabIndex = 25
        '
        'ReportViewer1
        '
        ReportDataSource1.Name = "DataSet1_ｱﾙﾊﾞﾑ用"
        ReportDataSource1.Value = Me.ｱﾙﾊﾞﾑ用BindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "かんたん工事アルバムメーカー.Report.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(331, 49)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(145, 142)
        Me.ReportViewer1.TabIndex = 29
        Me.ReportViewer1.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TextBox8.Location = New System.Drawing.Point(3, 222)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(500, 19)
        Me.TextBox8.TabIndex = 28
        Me.TextBox8.Text = "イメージファイル"
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TextBox7.Location = New System.Drawing.Point(3, 5)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(500, 19)
        Me.TextBox7.TabIndex = 27
        Me.TextBox7.Text = "フォルダエクスプローラ"
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(3, 23)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(500, 200)
        Me.TreeView1.TabIndex = 26
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.HoverSelection = True
        Me.ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2})
        Me.ListView1.LabelEdit = True
        Me.ListView1.Location = New System.Drawing.Point(3, 240)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(500, 435)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.StateImageList = Me.ImageList1
        Me.ListView1.TabIndex = 25
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ｱﾙﾊﾞﾑ用TableAdapter
        '
        Me.ｱﾙﾊﾞﾑ用TableAdapter.ClearBeforeFill = True
        '
        'CMS1
        '
        Me.CMS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM1, Me.TSM2, Me.TSM3, Me.TSM4})
        Me.CMS1.Name = "ContextMenuStrip1"
        Me.CMS1.Size = New System.Drawing.Size(149, 92)
        '
        'TSM1
        '
        Me.TSM1.Name = "TSM1"
        Me.TSM1.Size = New System.Drawing.Size(148, 22)
        Me.TSM1.Text = "画像１消去"
        '
        'TSM2
        '
        Me.TSM2.Name = "TSM2"
        Me.TSM2.Size = New System.Drawing.Size(148, 22)
        Me.TSM2.Text = "画像２消去"
        '
        'TSM3
        '
        Me.TSM3.Name = "TSM3"
        Me.TSM3.Size = New System.Drawing.Size(148, 22)
        Me.TSM3.Text = "画像３消去"
        '
        'TSM4
        '
        Me.TSM4.Name = "TSM4"
        Me.TSM4.Size = New System.Drawing.Size(148, 22)
        Me.TSM4.Text = "画像ページ消去"
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 703)
        Me.ContextMenuStrip = Me.CMS1
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "かんたん工事アルバムメーカーβ版"
        CType(Me.ｱﾙﾊﾞﾑ用BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.CMS1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規作成NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 上書き保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 名前を付けて保存AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 印刷PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 印刷プレビューVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 元に戻すUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents やり直しRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 切り取りTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コピーCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼り付けPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents すべて選択AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ツールTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 内容CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TB1 As System.Windows.Forms.TextBox
    Friend WithEvents TB2 As System.Windows.Forms.TextBox
    Friend WithEvents TB3 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents page As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TB13 As System.Windows.Forms.TextBox
    Friend WithEvents TB23 As System.Windows.Forms.TextBox
    Friend WithEvents PB3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TB33 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TB12 As System.Windows.Forms.TextBox
    Friend WithEvents TB22 As System.Windows.Forms.TextBox
    Friend WithEvents PB2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TB32 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tugi As System.Windows.Forms.Button
    Friend WithEvents mae As System.Windows.Forms.Button
    Friend WithEvents mae2 As System.Windows.Forms.Button
    Friend WithEvents tugi2 As System.Windows.Forms.Button
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataSet1 As DataSet1
    Friend WithEvents ｱﾙﾊﾞﾑ用BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ｱﾙﾊﾞﾑ用TableAdapter As かんたん工事アルバムメーカー.DataSet1TableAdapters.ｱﾙﾊﾞﾑ用TableAdapter
    Friend WithEvents 印刷プレビューを閉じるToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 表紙設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents タイトルDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 文章DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 写真DataGridViewImageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents CMS1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSM1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer

End Class
