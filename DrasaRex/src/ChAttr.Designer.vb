<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChAttr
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChAttr))
        Me.ssMain = New System.Windows.Forms.StatusStrip
        Me.ssiMessage = New System.Windows.Forms.ToolStripStatusLabel
        Me.ssiProgress = New System.Windows.Forms.ToolStripProgressBar
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tapBase = New System.Windows.Forms.TabPage
        Me.tsBase = New System.Windows.Forms.ToolStrip
        Me.tsiOpenBase = New System.Windows.Forms.ToolStripButton
        Me.tsiSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiAllCreate = New System.Windows.Forms.ToolStripButton
        Me.tsiDeleteBase = New System.Windows.Forms.ToolStripButton
        Me.tsiHelpBase = New System.Windows.Forms.ToolStripButton
        Me.dgBase = New System.Windows.Forms.DataGridView
        Me.dgiLevel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiColor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiLineStyle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiWeight = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiCreating = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.tapChangeFile = New System.Windows.Forms.TabPage
        Me.tsChange = New System.Windows.Forms.ToolStrip
        Me.tsOpenChange = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiClearChange = New System.Windows.Forms.ToolStripButton
        Me.tsiHelpChangeFile = New System.Windows.Forms.ToolStripButton
        Me.dgChangeFile = New System.Windows.Forms.DataGridView
        Me.dgiFileName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiFilePath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiResult = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tapChange = New System.Windows.Forms.TabPage
        Me.tsChangeFile = New System.Windows.Forms.ToolStrip
        Me.tsiReLoad = New System.Windows.Forms.ToolStripButton
        Me.tsiHelpChange = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiByLevelColor = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiByLevelLineStyle = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsiByLevelWeight = New System.Windows.Forms.ToolStripButton
        Me.cboAfter = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgChange = New System.Windows.Forms.DataGridView
        Me.dgiBefore = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiAfter = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.dgiAfterColor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiAfterLineStyle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiAfterWeight = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgiByLevelColor = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dgiByLevelLineStyle = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dgiByLevelWeight = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dgiDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.dgiInUse = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.tapOption = New System.Windows.Forms.TabPage
        Me.btnVersion = New System.Windows.Forms.Button
        Me.gbOptionLayer = New System.Windows.Forms.GroupBox
        Me.chkHideNotUse = New System.Windows.Forms.CheckBox
        Me.chkDeleteObject = New System.Windows.Forms.CheckBox
        Me.chkNoUseLevelDelete = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkSettingColor = New System.Windows.Forms.CheckBox
        Me.chkSettingLineStyle = New System.Windows.Forms.CheckBox
        Me.chkSettingWeight = New System.Windows.Forms.CheckBox
        Me.btnExecute = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OFDDGN = New System.Windows.Forms.OpenFileDialog
        Me.chkTopMost = New System.Windows.Forms.CheckBox
        Me.ssMain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tapBase.SuspendLayout()
        Me.tsBase.SuspendLayout()
        CType(Me.dgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapChangeFile.SuspendLayout()
        Me.tsChange.SuspendLayout()
        CType(Me.dgChangeFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapChange.SuspendLayout()
        Me.tsChangeFile.SuspendLayout()
        CType(Me.dgChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tapOption.SuspendLayout()
        Me.gbOptionLayer.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssiMessage, Me.ssiProgress})
        Me.ssMain.Location = New System.Drawing.Point(0, 433)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(670, 22)
        Me.ssMain.TabIndex = 0
        Me.ssMain.Text = "StatusStrip1"
        '
        'ssiMessage
        '
        Me.ssiMessage.Name = "ssiMessage"
        Me.ssiMessage.Size = New System.Drawing.Size(655, 17)
        Me.ssiMessage.Spring = True
        Me.ssiMessage.Text = "レディ"
        Me.ssiMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ssiProgress
        '
        Me.ssiProgress.Name = "ssiProgress"
        Me.ssiProgress.Size = New System.Drawing.Size(100, 16)
        Me.ssiProgress.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tapBase)
        Me.TabControl1.Controls.Add(Me.tapChangeFile)
        Me.TabControl1.Controls.Add(Me.tapChange)
        Me.TabControl1.Controls.Add(Me.tapOption)
        Me.TabControl1.Location = New System.Drawing.Point(0, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(670, 392)
        Me.TabControl1.TabIndex = 1
        '
        'tapBase
        '
        Me.tapBase.Controls.Add(Me.tsBase)
        Me.tapBase.Controls.Add(Me.dgBase)
        Me.tapBase.Location = New System.Drawing.Point(4, 21)
        Me.tapBase.Name = "tapBase"
        Me.tapBase.Padding = New System.Windows.Forms.Padding(3)
        Me.tapBase.Size = New System.Drawing.Size(662, 367)
        Me.tapBase.TabIndex = 0
        Me.tapBase.Text = "基本レイヤ"
        Me.tapBase.UseVisualStyleBackColor = True
        '
        'tsBase
        '
        Me.tsBase.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiOpenBase, Me.tsiSep1, Me.tsiAllCreate, Me.tsiDeleteBase, Me.tsiHelpBase})
        Me.tsBase.Location = New System.Drawing.Point(3, 3)
        Me.tsBase.Name = "tsBase"
        Me.tsBase.Size = New System.Drawing.Size(656, 25)
        Me.tsBase.TabIndex = 2
        Me.tsBase.Text = "ToolStrip1"
        '
        'tsiOpenBase
        '
        Me.tsiOpenBase.Image = CType(resources.GetObject("tsiOpenBase.Image"), System.Drawing.Image)
        Me.tsiOpenBase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiOpenBase.Name = "tsiOpenBase"
        Me.tsiOpenBase.Size = New System.Drawing.Size(139, 22)
        Me.tsiOpenBase.Text = "基本ファイルの読み込み"
        '
        'tsiSep1
        '
        Me.tsiSep1.Name = "tsiSep1"
        Me.tsiSep1.Size = New System.Drawing.Size(6, 25)
        '
        'tsiAllCreate
        '
        Me.tsiAllCreate.CheckOnClick = True
        Me.tsiAllCreate.Image = CType(resources.GetObject("tsiAllCreate.Image"), System.Drawing.Image)
        Me.tsiAllCreate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiAllCreate.Name = "tsiAllCreate"
        Me.tsiAllCreate.Size = New System.Drawing.Size(85, 22)
        Me.tsiAllCreate.Text = "すべてチェック"
        '
        'tsiDeleteBase
        '
        Me.tsiDeleteBase.Image = CType(resources.GetObject("tsiDeleteBase.Image"), System.Drawing.Image)
        Me.tsiDeleteBase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiDeleteBase.Name = "tsiDeleteBase"
        Me.tsiDeleteBase.Size = New System.Drawing.Size(77, 22)
        Me.tsiDeleteBase.Text = "レイヤ削除"
        Me.tsiDeleteBase.Visible = False
        '
        'tsiHelpBase
        '
        Me.tsiHelpBase.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsiHelpBase.Image = CType(resources.GetObject("tsiHelpBase.Image"), System.Drawing.Image)
        Me.tsiHelpBase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiHelpBase.Name = "tsiHelpBase"
        Me.tsiHelpBase.Size = New System.Drawing.Size(54, 22)
        Me.tsiHelpBase.Text = "ヘルプ"
        '
        'dgBase
        '
        Me.dgBase.AllowDrop = True
        Me.dgBase.AllowUserToAddRows = False
        Me.dgBase.AllowUserToDeleteRows = False
        Me.dgBase.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        Me.dgBase.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgBase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgBase.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBase.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgBase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBase.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgiLevel, Me.dgiColor, Me.dgiLineStyle, Me.dgiWeight, Me.dgiCreating})
        Me.dgBase.GridColor = System.Drawing.Color.Gainsboro
        Me.dgBase.Location = New System.Drawing.Point(0, 30)
        Me.dgBase.Name = "dgBase"
        Me.dgBase.RowHeadersVisible = False
        Me.dgBase.RowTemplate.Height = 21
        Me.dgBase.Size = New System.Drawing.Size(660, 335)
        Me.dgBase.TabIndex = 1
        '
        'dgiLevel
        '
        Me.dgiLevel.HeaderText = "レイヤ"
        Me.dgiLevel.Name = "dgiLevel"
        Me.dgiLevel.ReadOnly = True
        Me.dgiLevel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgiLevel.Width = 150
        '
        'dgiColor
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgiColor.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgiColor.HeaderText = "色"
        Me.dgiColor.Name = "dgiColor"
        Me.dgiColor.ReadOnly = True
        Me.dgiColor.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgiColor.Width = 35
        '
        'dgiLineStyle
        '
        Me.dgiLineStyle.HeaderText = "線種"
        Me.dgiLineStyle.Name = "dgiLineStyle"
        Me.dgiLineStyle.ReadOnly = True
        Me.dgiLineStyle.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgiLineStyle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgiWeight
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgiWeight.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgiWeight.HeaderText = "線幅"
        Me.dgiWeight.Name = "dgiWeight"
        Me.dgiWeight.ReadOnly = True
        Me.dgiWeight.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgiWeight.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgiWeight.Width = 35
        '
        'dgiCreating
        '
        Me.dgiCreating.HeaderText = "作成"
        Me.dgiCreating.Name = "dgiCreating"
        Me.dgiCreating.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgiCreating.Width = 35
        '
        'tapChangeFile
        '
        Me.tapChangeFile.Controls.Add(Me.tsChange)
        Me.tapChangeFile.Controls.Add(Me.dgChangeFile)
        Me.tapChangeFile.Location = New System.Drawing.Point(4, 21)
        Me.tapChangeFile.Name = "tapChangeFile"
        Me.tapChangeFile.Padding = New System.Windows.Forms.Padding(3)
        Me.tapChangeFile.Size = New System.Drawing.Size(662, 367)
        Me.tapChangeFile.TabIndex = 3
        Me.tapChangeFile.Text = "変更ファイル"
        Me.tapChangeFile.UseVisualStyleBackColor = True
        '
        'tsChange
        '
        Me.tsChange.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsOpenChange, Me.ToolStripSeparator1, Me.tsiClearChange, Me.tsiHelpChangeFile})
        Me.tsChange.Location = New System.Drawing.Point(3, 3)
        Me.tsChange.Name = "tsChange"
        Me.tsChange.Size = New System.Drawing.Size(656, 25)
        Me.tsChange.TabIndex = 4
        Me.tsChange.Text = "ToolStrip1"
        '
        'tsOpenChange
        '
        Me.tsOpenChange.Image = CType(resources.GetObject("tsOpenChange.Image"), System.Drawing.Image)
        Me.tsOpenChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsOpenChange.Name = "tsOpenChange"
        Me.tsOpenChange.Size = New System.Drawing.Size(117, 22)
        Me.tsOpenChange.Text = "変更ファイルの追加"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsiClearChange
        '
        Me.tsiClearChange.Image = CType(resources.GetObject("tsiClearChange.Image"), System.Drawing.Image)
        Me.tsiClearChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiClearChange.Name = "tsiClearChange"
        Me.tsiClearChange.Size = New System.Drawing.Size(49, 22)
        Me.tsiClearChange.Text = "クリア"
        '
        'tsiHelpChangeFile
        '
        Me.tsiHelpChangeFile.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsiHelpChangeFile.Image = CType(resources.GetObject("tsiHelpChangeFile.Image"), System.Drawing.Image)
        Me.tsiHelpChangeFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiHelpChangeFile.Name = "tsiHelpChangeFile"
        Me.tsiHelpChangeFile.Size = New System.Drawing.Size(54, 22)
        Me.tsiHelpChangeFile.Text = "ヘルプ"
        '
        'dgChangeFile
        '
        Me.dgChangeFile.AllowDrop = True
        Me.dgChangeFile.AllowUserToAddRows = False
        Me.dgChangeFile.AllowUserToDeleteRows = False
        Me.dgChangeFile.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Lavender
        Me.dgChangeFile.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgChangeFile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgChangeFile.BackgroundColor = System.Drawing.Color.White
        Me.dgChangeFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgChangeFile.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgChangeFile.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgChangeFile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgChangeFile.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgiFileName, Me.dgiFilePath, Me.dgiResult})
        Me.dgChangeFile.GridColor = System.Drawing.Color.Gainsboro
        Me.dgChangeFile.Location = New System.Drawing.Point(0, 30)
        Me.dgChangeFile.Name = "dgChangeFile"
        Me.dgChangeFile.RowHeadersVisible = False
        Me.dgChangeFile.RowTemplate.Height = 21
        Me.dgChangeFile.Size = New System.Drawing.Size(660, 335)
        Me.dgChangeFile.TabIndex = 3
        '
        'dgiFileName
        '
        Me.dgiFileName.HeaderText = "ファイル名"
        Me.dgiFileName.Name = "dgiFileName"
        Me.dgiFileName.ReadOnly = True
        Me.dgiFileName.Width = 150
        '
        'dgiFilePath
        '
        Me.dgiFilePath.HeaderText = "ファイルパス"
        Me.dgiFilePath.Name = "dgiFilePath"
        Me.dgiFilePath.ReadOnly = True
        Me.dgiFilePath.Width = 300
        '
        'dgiResult
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgiResult.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgiResult.HeaderText = "結果"
        Me.dgiResult.Name = "dgiResult"
        Me.dgiResult.ReadOnly = True
        Me.dgiResult.Width = 70
        '
        'tapChange
        '
        Me.tapChange.Controls.Add(Me.tsChangeFile)
        Me.tapChange.Controls.Add(Me.cboAfter)
        Me.tapChange.Controls.Add(Me.Label1)
        Me.tapChange.Controls.Add(Me.dgChange)
        Me.tapChange.Location = New System.Drawing.Point(4, 21)
        Me.tapChange.Name = "tapChange"
        Me.tapChange.Padding = New System.Windows.Forms.Padding(3)
        Me.tapChange.Size = New System.Drawing.Size(662, 367)
        Me.tapChange.TabIndex = 1
        Me.tapChange.Text = "変更内容"
        Me.tapChange.UseVisualStyleBackColor = True
        '
        'tsChangeFile
        '
        Me.tsChangeFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiReLoad, Me.tsiHelpChange, Me.ToolStripSeparator2, Me.tsiByLevelColor, Me.ToolStripSeparator3, Me.tsiByLevelLineStyle, Me.ToolStripSeparator4, Me.tsiByLevelWeight})
        Me.tsChangeFile.Location = New System.Drawing.Point(3, 3)
        Me.tsChangeFile.Name = "tsChangeFile"
        Me.tsChangeFile.Size = New System.Drawing.Size(656, 25)
        Me.tsChangeFile.TabIndex = 3
        Me.tsChangeFile.Text = "ToolStrip1"
        '
        'tsiReLoad
        '
        Me.tsiReLoad.Image = CType(resources.GetObject("tsiReLoad.Image"), System.Drawing.Image)
        Me.tsiReLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiReLoad.Name = "tsiReLoad"
        Me.tsiReLoad.Size = New System.Drawing.Size(72, 22)
        Me.tsiReLoad.Text = "再読込み"
        '
        'tsiHelpChange
        '
        Me.tsiHelpChange.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsiHelpChange.Image = CType(resources.GetObject("tsiHelpChange.Image"), System.Drawing.Image)
        Me.tsiHelpChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiHelpChange.Name = "tsiHelpChange"
        Me.tsiHelpChange.Size = New System.Drawing.Size(54, 22)
        Me.tsiHelpChange.Text = "ヘルプ"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsiByLevelColor
        '
        Me.tsiByLevelColor.CheckOnClick = True
        Me.tsiByLevelColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiByLevelColor.Image = CType(resources.GetObject("tsiByLevelColor.Image"), System.Drawing.Image)
        Me.tsiByLevelColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiByLevelColor.Name = "tsiByLevelColor"
        Me.tsiByLevelColor.Size = New System.Drawing.Size(35, 22)
        Me.tsiByLevelColor.Text = "By色"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsiByLevelLineStyle
        '
        Me.tsiByLevelLineStyle.CheckOnClick = True
        Me.tsiByLevelLineStyle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiByLevelLineStyle.Image = CType(resources.GetObject("tsiByLevelLineStyle.Image"), System.Drawing.Image)
        Me.tsiByLevelLineStyle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiByLevelLineStyle.Name = "tsiByLevelLineStyle"
        Me.tsiByLevelLineStyle.Size = New System.Drawing.Size(47, 22)
        Me.tsiByLevelLineStyle.Text = "By線種"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsiByLevelWeight
        '
        Me.tsiByLevelWeight.CheckOnClick = True
        Me.tsiByLevelWeight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiByLevelWeight.Image = CType(resources.GetObject("tsiByLevelWeight.Image"), System.Drawing.Image)
        Me.tsiByLevelWeight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiByLevelWeight.Name = "tsiByLevelWeight"
        Me.tsiByLevelWeight.Size = New System.Drawing.Size(47, 22)
        Me.tsiByLevelWeight.Text = "By線幅"
        '
        'cboAfter
        '
        Me.cboAfter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboAfter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAfter.FormattingEnabled = True
        Me.cboAfter.Location = New System.Drawing.Point(112, 341)
        Me.cboAfter.MaxDropDownItems = 30
        Me.cboAfter.Name = "cboAfter"
        Me.cboAfter.Size = New System.Drawing.Size(150, 20)
        Me.cboAfter.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 345)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "選択行をこれに変更:"
        '
        'dgChange
        '
        Me.dgChange.AllowDrop = True
        Me.dgChange.AllowUserToAddRows = False
        Me.dgChange.AllowUserToDeleteRows = False
        Me.dgChange.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Lavender
        Me.dgChange.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgChange.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgChange.BackgroundColor = System.Drawing.Color.White
        Me.dgChange.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgChange.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgChange.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgChange.ColumnHeadersHeight = 19
        Me.dgChange.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgChange.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgiBefore, Me.dgiAfter, Me.dgiAfterColor, Me.dgiAfterLineStyle, Me.dgiAfterWeight, Me.dgiByLevelColor, Me.dgiByLevelLineStyle, Me.dgiByLevelWeight, Me.dgiDelete, Me.dgiInUse})
        Me.dgChange.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgChange.GridColor = System.Drawing.Color.Gainsboro
        Me.dgChange.Location = New System.Drawing.Point(0, 30)
        Me.dgChange.Name = "dgChange"
        Me.dgChange.RowHeadersVisible = False
        Me.dgChange.RowTemplate.Height = 21
        Me.dgChange.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgChange.Size = New System.Drawing.Size(660, 306)
        Me.dgChange.TabIndex = 0
        '
        'dgiBefore
        '
        Me.dgiBefore.HeaderText = "前レイヤ"
        Me.dgiBefore.Name = "dgiBefore"
        Me.dgiBefore.ReadOnly = True
        Me.dgiBefore.Width = 145
        '
        'dgiAfter
        '
        Me.dgiAfter.HeaderText = "後レイヤ"
        Me.dgiAfter.MaxDropDownItems = 30
        Me.dgiAfter.Name = "dgiAfter"
        Me.dgiAfter.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgiAfter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgiAfter.Width = 145
        '
        'dgiAfterColor
        '
        Me.dgiAfterColor.HeaderText = "色"
        Me.dgiAfterColor.Name = "dgiAfterColor"
        Me.dgiAfterColor.ReadOnly = True
        Me.dgiAfterColor.Width = 35
        '
        'dgiAfterLineStyle
        '
        Me.dgiAfterLineStyle.HeaderText = "線種"
        Me.dgiAfterLineStyle.Name = "dgiAfterLineStyle"
        Me.dgiAfterLineStyle.ReadOnly = True
        '
        'dgiAfterWeight
        '
        Me.dgiAfterWeight.HeaderText = "線幅"
        Me.dgiAfterWeight.Name = "dgiAfterWeight"
        Me.dgiAfterWeight.ReadOnly = True
        Me.dgiAfterWeight.Width = 40
        '
        'dgiByLevelColor
        '
        Me.dgiByLevelColor.HeaderText = "by色"
        Me.dgiByLevelColor.Name = "dgiByLevelColor"
        Me.dgiByLevelColor.Width = 40
        '
        'dgiByLevelLineStyle
        '
        Me.dgiByLevelLineStyle.HeaderText = "by種"
        Me.dgiByLevelLineStyle.Name = "dgiByLevelLineStyle"
        Me.dgiByLevelLineStyle.Width = 40
        '
        'dgiByLevelWeight
        '
        Me.dgiByLevelWeight.HeaderText = "by幅"
        Me.dgiByLevelWeight.Name = "dgiByLevelWeight"
        Me.dgiByLevelWeight.Width = 40
        '
        'dgiDelete
        '
        Me.dgiDelete.HeaderText = "削除"
        Me.dgiDelete.Name = "dgiDelete"
        Me.dgiDelete.Width = 40
        '
        'dgiInUse
        '
        Me.dgiInUse.HeaderText = "使用中"
        Me.dgiInUse.Name = "dgiInUse"
        Me.dgiInUse.ReadOnly = True
        Me.dgiInUse.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgiInUse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgiInUse.Visible = False
        Me.dgiInUse.Width = 60
        '
        'tapOption
        '
        Me.tapOption.Controls.Add(Me.btnVersion)
        Me.tapOption.Controls.Add(Me.gbOptionLayer)
        Me.tapOption.Controls.Add(Me.GroupBox1)
        Me.tapOption.Location = New System.Drawing.Point(4, 21)
        Me.tapOption.Name = "tapOption"
        Me.tapOption.Padding = New System.Windows.Forms.Padding(3)
        Me.tapOption.Size = New System.Drawing.Size(662, 367)
        Me.tapOption.TabIndex = 2
        Me.tapOption.Text = "オプション"
        Me.tapOption.UseVisualStyleBackColor = True
        '
        'btnVersion
        '
        Me.btnVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVersion.Location = New System.Drawing.Point(8, 337)
        Me.btnVersion.Name = "btnVersion"
        Me.btnVersion.Size = New System.Drawing.Size(120, 24)
        Me.btnVersion.TabIndex = 10
        Me.btnVersion.Text = "バージョン情報"
        Me.btnVersion.UseVisualStyleBackColor = True
        '
        'gbOptionLayer
        '
        Me.gbOptionLayer.Controls.Add(Me.chkHideNotUse)
        Me.gbOptionLayer.Controls.Add(Me.chkDeleteObject)
        Me.gbOptionLayer.Controls.Add(Me.chkNoUseLevelDelete)
        Me.gbOptionLayer.Location = New System.Drawing.Point(8, 117)
        Me.gbOptionLayer.Name = "gbOptionLayer"
        Me.gbOptionLayer.Size = New System.Drawing.Size(279, 105)
        Me.gbOptionLayer.TabIndex = 9
        Me.gbOptionLayer.TabStop = False
        Me.gbOptionLayer.Text = "レイヤ整理"
        '
        'chkHideNotUse
        '
        Me.chkHideNotUse.AutoSize = True
        Me.chkHideNotUse.Location = New System.Drawing.Point(17, 50)
        Me.chkHideNotUse.Name = "chkHideNotUse"
        Me.chkHideNotUse.Size = New System.Drawing.Size(172, 16)
        Me.chkHideNotUse.TabIndex = 2
        Me.chkHideNotUse.Text = "未使用のレイヤは非表示にする"
        Me.chkHideNotUse.UseVisualStyleBackColor = True
        '
        'chkDeleteObject
        '
        Me.chkDeleteObject.AutoSize = True
        Me.chkDeleteObject.Location = New System.Drawing.Point(17, 72)
        Me.chkDeleteObject.Name = "chkDeleteObject"
        Me.chkDeleteObject.Size = New System.Drawing.Size(248, 16)
        Me.chkDeleteObject.TabIndex = 1
        Me.chkDeleteObject.Text = "使用中レイヤを削除する場合、図形も削除する"
        Me.chkDeleteObject.UseVisualStyleBackColor = True
        '
        'chkNoUseLevelDelete
        '
        Me.chkNoUseLevelDelete.AutoSize = True
        Me.chkNoUseLevelDelete.Location = New System.Drawing.Point(17, 28)
        Me.chkNoUseLevelDelete.Name = "chkNoUseLevelDelete"
        Me.chkNoUseLevelDelete.Size = New System.Drawing.Size(151, 16)
        Me.chkNoUseLevelDelete.TabIndex = 0
        Me.chkNoUseLevelDelete.Text = "未使用のレイヤは削除する"
        Me.chkNoUseLevelDelete.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkSettingColor)
        Me.GroupBox1.Controls.Add(Me.chkSettingLineStyle)
        Me.GroupBox1.Controls.Add(Me.chkSettingWeight)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(279, 105)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "画層が持つByLevel設定"
        '
        'chkSettingColor
        '
        Me.chkSettingColor.AutoSize = True
        Me.chkSettingColor.Location = New System.Drawing.Point(17, 28)
        Me.chkSettingColor.Name = "chkSettingColor"
        Me.chkSettingColor.Size = New System.Drawing.Size(139, 16)
        Me.chkSettingColor.TabIndex = 4
        Me.chkSettingColor.Text = "色のByLevel設定を行う"
        Me.chkSettingColor.UseVisualStyleBackColor = True
        '
        'chkSettingLineStyle
        '
        Me.chkSettingLineStyle.AutoSize = True
        Me.chkSettingLineStyle.Location = New System.Drawing.Point(17, 50)
        Me.chkSettingLineStyle.Name = "chkSettingLineStyle"
        Me.chkSettingLineStyle.Size = New System.Drawing.Size(151, 16)
        Me.chkSettingLineStyle.TabIndex = 5
        Me.chkSettingLineStyle.Text = "線種のByLevel設定を行う"
        Me.chkSettingLineStyle.UseVisualStyleBackColor = True
        '
        'chkSettingWeight
        '
        Me.chkSettingWeight.AutoSize = True
        Me.chkSettingWeight.Location = New System.Drawing.Point(17, 72)
        Me.chkSettingWeight.Name = "chkSettingWeight"
        Me.chkSettingWeight.Size = New System.Drawing.Size(151, 16)
        Me.chkSettingWeight.TabIndex = 6
        Me.chkSettingWeight.Text = "線幅のByLevel設定を行う"
        Me.chkSettingWeight.UseVisualStyleBackColor = True
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(578, 401)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(88, 24)
        Me.btnExecute.TabIndex = 3
        Me.btnExecute.Text = "実行"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'OFDDGN
        '
        Me.OFDDGN.Filter = "図面ファイル(*.dgn;*.dwg;*.dxf)|*.dgn;*.dwg;*.dxf"
        '
        'chkTopMost
        '
        Me.chkTopMost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkTopMost.AutoSize = True
        Me.chkTopMost.Location = New System.Drawing.Point(4, 406)
        Me.chkTopMost.Name = "chkTopMost"
        Me.chkTopMost.Size = New System.Drawing.Size(121, 16)
        Me.chkTopMost.TabIndex = 4
        Me.chkTopMost.Text = "常に手前に表示する"
        Me.chkTopMost.UseVisualStyleBackColor = True
        '
        'ChAttr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 455)
        Me.Controls.Add(Me.chkTopMost)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ssMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChAttr"
        Me.Text = "属性変更"
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tapBase.ResumeLayout(False)
        Me.tapBase.PerformLayout()
        Me.tsBase.ResumeLayout(False)
        Me.tsBase.PerformLayout()
        CType(Me.dgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapChangeFile.ResumeLayout(False)
        Me.tapChangeFile.PerformLayout()
        Me.tsChange.ResumeLayout(False)
        Me.tsChange.PerformLayout()
        CType(Me.dgChangeFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapChange.ResumeLayout(False)
        Me.tapChange.PerformLayout()
        Me.tsChangeFile.ResumeLayout(False)
        Me.tsChangeFile.PerformLayout()
        CType(Me.dgChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tapOption.ResumeLayout(False)
        Me.gbOptionLayer.ResumeLayout(False)
        Me.gbOptionLayer.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ssMain As System.Windows.Forms.StatusStrip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tapBase As System.Windows.Forms.TabPage
    Friend WithEvents tapChange As System.Windows.Forms.TabPage
    Friend WithEvents ssiMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents ssiProgress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents dgBase As System.Windows.Forms.DataGridView
    Friend WithEvents dgChange As System.Windows.Forms.DataGridView
    Friend WithEvents tsBase As System.Windows.Forms.ToolStrip
    Friend WithEvents tsiOpenBase As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsiSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsiDeleteBase As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkSettingColor As System.Windows.Forms.CheckBox
    Friend WithEvents chkSettingLineStyle As System.Windows.Forms.CheckBox
    Friend WithEvents chkSettingWeight As System.Windows.Forms.CheckBox
    Friend WithEvents tapOption As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OFDDGN As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tapChangeFile As System.Windows.Forms.TabPage
    Friend WithEvents dgChangeFile As System.Windows.Forms.DataGridView
    Friend WithEvents tsChange As System.Windows.Forms.ToolStrip
    Friend WithEvents tsOpenChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAfter As System.Windows.Forms.ComboBox
    Friend WithEvents tsiAllCreate As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsChangeFile As System.Windows.Forms.ToolStrip
    Friend WithEvents tsiReLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsiClearChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkTopMost As System.Windows.Forms.CheckBox
    Friend WithEvents dgiLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiColor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiLineStyle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiCreating As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tsiHelpBase As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsiHelpChangeFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsiHelpChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbOptionLayer As System.Windows.Forms.GroupBox
    Friend WithEvents chkNoUseLevelDelete As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsiByLevelColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsiByLevelLineStyle As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsiByLevelWeight As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkDeleteObject As System.Windows.Forms.CheckBox
    Friend WithEvents btnVersion As System.Windows.Forms.Button
    Friend WithEvents chkHideNotUse As System.Windows.Forms.CheckBox
    Friend WithEvents dgiBefore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiAfter As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgiAfterColor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiAfterLineStyle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiAfterWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiByLevelColor As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgiByLevelLineStyle As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgiByLevelWeight As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgiDelete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgiInUse As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgiFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiFilePath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgiResult As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
