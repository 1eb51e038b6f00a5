<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bunseki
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bunseki))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.メインメニューに戻るToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.売上個数で分析ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.売上金額で分析ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.時間で分析ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.時間毎ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.日毎ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヶ月毎ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グループナンバーで分析ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.売上金額TOP8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.売上個数TOP8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.売上金額円グラフToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.売上個数円グラフToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.時間ごとの売上金額ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.日毎の売上金額ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヶ月毎の売上金額ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.グループ別売上情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Naiyou = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripSeparator4, Me.ToolStripDropDownButton2, Me.ToolStripDropDownButton3, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(957, 58)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.メインメニューに戻るToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.ICO
        Me.ToolStripDropDownButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(63, 55)
        Me.ToolStripDropDownButton1.Text = "メニュー"
        '
        'メインメニューに戻るToolStripMenuItem
        '
        Me.メインメニューに戻るToolStripMenuItem.Name = "メインメニューに戻るToolStripMenuItem"
        Me.メインメニューに戻るToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.メインメニューに戻るToolStripMenuItem.Text = "メインメニューに戻る"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 58)
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripDropDownButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.売上個数で分析ToolStripMenuItem, Me.売上金額で分析ToolStripMenuItem, Me.時間で分析ToolStripMenuItem, Me.グループナンバーで分析ToolStripMenuItem})
        Me.ToolStripDropDownButton2.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripDropDownButton2.ForeColor = System.Drawing.Color.White
        Me.ToolStripDropDownButton2.Image = My.Resources.Resources.kensaku
        Me.ToolStripDropDownButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(63, 55)
        Me.ToolStripDropDownButton2.Text = "分析方法"
        '
        '売上個数で分析ToolStripMenuItem
        '
        Me.売上個数で分析ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("売上個数で分析ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.売上個数で分析ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.売上個数で分析ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.売上個数で分析ToolStripMenuItem.Name = "売上個数で分析ToolStripMenuItem"
        Me.売上個数で分析ToolStripMenuItem.Size = New System.Drawing.Size(293, 32)
        Me.売上個数で分析ToolStripMenuItem.Text = "売上個数で分析"
        '
        '売上金額で分析ToolStripMenuItem
        '
        Me.売上金額で分析ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("売上金額で分析ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.売上金額で分析ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.売上金額で分析ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.売上金額で分析ToolStripMenuItem.Name = "売上金額で分析ToolStripMenuItem"
        Me.売上金額で分析ToolStripMenuItem.Size = New System.Drawing.Size(293, 32)
        Me.売上金額で分析ToolStripMenuItem.Text = "売上金額で分析"
        '
        '時間で分析ToolStripMenuItem
        '
        Me.時間で分析ToolStripMenuItem.BackgroundImage = My.Resources.Resources.b3
        Me.時間で分析ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.時間で分析ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.時間毎ToolStripMenuItem, Me.日毎ToolStripMenuItem, Me.ヶ月毎ToolStripMenuItem})
        Me.時間で分析ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.時間で分析ToolStripMenuItem.Name = "時間で分析ToolStripMenuItem"
        Me.時間で分析ToolStripMenuItem.Size = New System.Drawing.Size(293, 32)
        Me.時間で分析ToolStripMenuItem.Text = "売上時間で分析"
        '
        '時間毎ToolStripMenuItem
        '
        Me.時間毎ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("時間毎ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.時間毎ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.時間毎ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.時間毎ToolStripMenuItem.Name = "時間毎ToolStripMenuItem"
        Me.時間毎ToolStripMenuItem.Size = New System.Drawing.Size(160, 32)
        Me.時間毎ToolStripMenuItem.Text = "１時間毎"
        '
        '日毎ToolStripMenuItem
        '
        Me.日毎ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("日毎ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.日毎ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.日毎ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.日毎ToolStripMenuItem.Name = "日毎ToolStripMenuItem"
        Me.日毎ToolStripMenuItem.Size = New System.Drawing.Size(160, 32)
        Me.日毎ToolStripMenuItem.Text = "１日毎"
        '
        'ヶ月毎ToolStripMenuItem
        '
        Me.ヶ月毎ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("ヶ月毎ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.ヶ月毎ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ヶ月毎ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ヶ月毎ToolStripMenuItem.Name = "ヶ月毎ToolStripMenuItem"
        Me.ヶ月毎ToolStripMenuItem.Size = New System.Drawing.Size(160, 32)
        Me.ヶ月毎ToolStripMenuItem.Text = "１ヶ月毎"
        '
        'グループナンバーで分析ToolStripMenuItem
        '
        Me.グループナンバーで分析ToolStripMenuItem.BackgroundImage = My.Resources.Resources.b3
        Me.グループナンバーで分析ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.グループナンバーで分析ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.グループナンバーで分析ToolStripMenuItem.Name = "グループナンバーで分析ToolStripMenuItem"
        Me.グループナンバーで分析ToolStripMenuItem.Size = New System.Drawing.Size(293, 32)
        Me.グループナンバーで分析ToolStripMenuItem.Text = "グループナンバーで分析"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripDropDownButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.売上金額TOP8ToolStripMenuItem, Me.売上個数TOP8ToolStripMenuItem, Me.ToolStripSeparator2, Me.売上金額円グラフToolStripMenuItem, Me.売上個数円グラフToolStripMenuItem, Me.ToolStripSeparator1, Me.時間ごとの売上金額ToolStripMenuItem, Me.日毎の売上金額ToolStripMenuItem, Me.ヶ月毎の売上金額ToolStripMenuItem, Me.ToolStripSeparator3, Me.グループ別売上情報ToolStripMenuItem})
        Me.ToolStripDropDownButton3.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripDropDownButton3.ForeColor = System.Drawing.Color.White
        Me.ToolStripDropDownButton3.Image = My.Resources.Resources.bunseki1
        Me.ToolStripDropDownButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(64, 55)
        Me.ToolStripDropDownButton3.Text = "グラフ"
        '
        '売上金額TOP8ToolStripMenuItem
        '
        Me.売上金額TOP8ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("売上金額TOP8ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.売上金額TOP8ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.売上金額TOP8ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.売上金額TOP8ToolStripMenuItem.Name = "売上金額TOP8ToolStripMenuItem"
        Me.売上金額TOP8ToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.売上金額TOP8ToolStripMenuItem.Text = "売上金額　TOP8"
        '
        '売上個数TOP8ToolStripMenuItem
        '
        Me.売上個数TOP8ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("売上個数TOP8ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.売上個数TOP8ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.売上個数TOP8ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.売上個数TOP8ToolStripMenuItem.Name = "売上個数TOP8ToolStripMenuItem"
        Me.売上個数TOP8ToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.売上個数TOP8ToolStripMenuItem.Text = "売上個数　TOP8"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(271, 6)
        '
        '売上金額円グラフToolStripMenuItem
        '
        Me.売上金額円グラフToolStripMenuItem.BackgroundImage = CType(resources.GetObject("売上金額円グラフToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.売上金額円グラフToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.売上金額円グラフToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.売上金額円グラフToolStripMenuItem.Name = "売上金額円グラフToolStripMenuItem"
        Me.売上金額円グラフToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.売上金額円グラフToolStripMenuItem.Text = "売上金額　円グラフ"
        '
        '売上個数円グラフToolStripMenuItem
        '
        Me.売上個数円グラフToolStripMenuItem.BackgroundImage = CType(resources.GetObject("売上個数円グラフToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.売上個数円グラフToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.売上個数円グラフToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.売上個数円グラフToolStripMenuItem.Name = "売上個数円グラフToolStripMenuItem"
        Me.売上個数円グラフToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.売上個数円グラフToolStripMenuItem.Text = "売上個数　円グラフ"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(271, 6)
        '
        '時間ごとの売上金額ToolStripMenuItem
        '
        Me.時間ごとの売上金額ToolStripMenuItem.BackgroundImage = My.Resources.Resources.b2
        Me.時間ごとの売上金額ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.時間ごとの売上金額ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.時間ごとの売上金額ToolStripMenuItem.Name = "時間ごとの売上金額ToolStripMenuItem"
        Me.時間ごとの売上金額ToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.時間ごとの売上金額ToolStripMenuItem.Text = "１時間ごとの売上金額"
        '
        '日毎の売上金額ToolStripMenuItem
        '
        Me.日毎の売上金額ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("日毎の売上金額ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.日毎の売上金額ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.日毎の売上金額ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.日毎の売上金額ToolStripMenuItem.Name = "日毎の売上金額ToolStripMenuItem"
        Me.日毎の売上金額ToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.日毎の売上金額ToolStripMenuItem.Text = "１日毎の売上金額"
        '
        'ヶ月毎の売上金額ToolStripMenuItem
        '
        Me.ヶ月毎の売上金額ToolStripMenuItem.BackgroundImage = CType(resources.GetObject("ヶ月毎の売上金額ToolStripMenuItem.BackgroundImage"), System.Drawing.Image)
        Me.ヶ月毎の売上金額ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ヶ月毎の売上金額ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ヶ月毎の売上金額ToolStripMenuItem.Name = "ヶ月毎の売上金額ToolStripMenuItem"
        Me.ヶ月毎の売上金額ToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.ヶ月毎の売上金額ToolStripMenuItem.Text = "１ヶ月毎の売上金額"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(271, 6)
        '
        'グループ別売上情報ToolStripMenuItem
        '
        Me.グループ別売上情報ToolStripMenuItem.BackgroundImage = My.Resources.Resources.b2
        Me.グループ別売上情報ToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.グループ別売上情報ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.グループ別売上情報ToolStripMenuItem.Name = "グループ別売上情報ToolStripMenuItem"
        Me.グループ別売上情報ToolStripMenuItem.Size = New System.Drawing.Size(274, 32)
        Me.グループ別売上情報ToolStripMenuItem.Text = "グループ別売上情報"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(3, 36)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(364, 523)
        Me.DataGridView1.TabIndex = 1
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(3, 36)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Excel
        Series1.ChartArea = "ChartArea1"
        Series1.IsVisibleInLegend = False
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(545, 523)
        Me.Chart1.TabIndex = 2
        Me.Chart1.Text = "Chart1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 685)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(957, 23)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Blue
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(136, 18)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(136, 18)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "データ一覧"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 24)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "グラフ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(268, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "売上データを分析して表示します。"
        '
        'BackgroundWorker1
        '
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Location = New System.Drawing.Point(16, 102)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Chart1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Size = New System.Drawing.Size(929, 565)
        Me.SplitContainer1.SplitterDistance = 372
        Me.SplitContainer1.TabIndex = 7
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(234, 55)
        Me.ToolStripLabel1.Text = "© 2013 Example Works(Taro Sample)"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Naiyou
        '
        Me.Naiyou.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Naiyou.Location = New System.Drawing.Point(596, 67)
        Me.Naiyou.Name = "Naiyou"
        Me.Naiyou.Size = New System.Drawing.Size(349, 32)
        Me.Naiyou.TabIndex = 8
        Me.Naiyou.Text = "分析中"
        Me.Naiyou.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Bunseki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(957, 708)
        Me.Controls.Add(Me.Naiyou)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(973, 746)
        Me.Name = "Bunseki"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "パソレジ5 [売上分析]"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents メインメニューに戻るToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents 売上個数で分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 売上金額で分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents 売上金額TOP8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 売上個数TOP8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 売上金額円グラフToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 売上個数円グラフToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 時間で分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 時間ごとの売上金額ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents 時間毎ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 日毎ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヶ月毎ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 日毎の売上金額ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヶ月毎の売上金額ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents グループナンバーで分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents グループ別売上情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Naiyou As System.Windows.Forms.Label


End Class
