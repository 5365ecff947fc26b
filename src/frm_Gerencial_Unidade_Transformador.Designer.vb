<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Gerencial_Unidade_Transformador
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Gerencial_Unidade_Transformador))
        Me.ts_Barra_Opcoes = New System.Windows.Forms.ToolStrip()
        Me.tsb_Gerar = New System.Windows.Forms.ToolStripButton()
        Me.tsp_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_Fechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chtGrafico_Potencia = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chtGrafico_Consumo = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chtGrafico_Consumidores = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chtGrafico_PorFase = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk_Grafico_Valores = New System.Windows.Forms.CheckBox()
        Me.chk_Grafico_Grade = New System.Windows.Forms.CheckBox()
        Me.chk_Grafico_Legenda = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtp_Ini = New System.Windows.Forms.DateTimePicker()
        Me.lsv_Transformadores = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.stsBarraSituacao = New System.Windows.Forms.StatusStrip()
        Me.pgb = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsslblPerc = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tt_TextoAjuda = New System.Windows.Forms.ToolTip(Me.components)
        Me.ts_Barra_Opcoes.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.chtGrafico_Potencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.chtGrafico_Consumo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.chtGrafico_Consumidores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.chtGrafico_PorFase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.stsBarraSituacao.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts_Barra_Opcoes
        '
        Me.ts_Barra_Opcoes.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ts_Barra_Opcoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_Gerar, Me.tsp_Separator1, Me.tsb_Fechar})
        Me.ts_Barra_Opcoes.Location = New System.Drawing.Point(0, 0)
        Me.ts_Barra_Opcoes.Name = "ts_Barra_Opcoes"
        Me.ts_Barra_Opcoes.Size = New System.Drawing.Size(943, 54)
        Me.ts_Barra_Opcoes.TabIndex = 0
        Me.ts_Barra_Opcoes.Text = "ToolStrip1"
        '
        'tsb_Gerar
        '
        Me.tsb_Gerar.Image = My.Resources.Resources.folder_process
        Me.tsb_Gerar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsb_Gerar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Gerar.Name = "tsb_Gerar"
        Me.tsb_Gerar.Size = New System.Drawing.Size(39, 51)
        Me.tsb_Gerar.Text = "&Gerar"
        Me.tsb_Gerar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsp_Separator1
        '
        Me.tsp_Separator1.Name = "tsp_Separator1"
        Me.tsp_Separator1.Size = New System.Drawing.Size(6, 54)
        '
        'tsb_Fechar
        '
        Me.tsb_Fechar.Image = My.Resources.Resources.home
        Me.tsb_Fechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsb_Fechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_Fechar.Name = "tsb_Fechar"
        Me.tsb_Fechar.Size = New System.Drawing.Size(46, 51)
        Me.tsb_Fechar.Text = "&Fechar"
        Me.tsb_Fechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 327)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(912, 374)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(906, 352)
        Me.TabControl1.TabIndex = 35
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chtGrafico_Potencia)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(898, 324)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Potência"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chtGrafico_Potencia
        '
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.Name = "ChartArea1"
        Me.chtGrafico_Potencia.ChartAreas.Add(ChartArea1)
        Me.chtGrafico_Potencia.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Legend1.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtGrafico_Potencia.Legends.Add(Legend1)
        Me.chtGrafico_Potencia.Location = New System.Drawing.Point(0, 0)
        Me.chtGrafico_Potencia.Name = "chtGrafico_Potencia"
        Series1.ChartArea = "ChartArea1"
        Series1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.chtGrafico_Potencia.Series.Add(Series1)
        Me.chtGrafico_Potencia.Size = New System.Drawing.Size(898, 324)
        Me.chtGrafico_Potencia.TabIndex = 0
        Me.chtGrafico_Potencia.Text = "Potência"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chtGrafico_Consumo)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(898, 324)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Consumo"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chtGrafico_Consumo
        '
        ChartArea2.AxisX.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisX2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisY.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisY2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.Name = "ChartArea1"
        Me.chtGrafico_Consumo.ChartAreas.Add(ChartArea2)
        Me.chtGrafico_Consumo.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Legend2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtGrafico_Consumo.Legends.Add(Legend2)
        Me.chtGrafico_Consumo.Location = New System.Drawing.Point(0, 0)
        Me.chtGrafico_Consumo.Name = "chtGrafico_Consumo"
        Series2.ChartArea = "ChartArea1"
        Series2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Me.chtGrafico_Consumo.Series.Add(Series2)
        Me.chtGrafico_Consumo.Size = New System.Drawing.Size(898, 324)
        Me.chtGrafico_Consumo.TabIndex = 1
        Me.chtGrafico_Consumo.Text = "Chart1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chtGrafico_Consumidores)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(898, 324)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Consumidores"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chtGrafico_Consumidores
        '
        ChartArea3.AxisX.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea3.AxisX2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea3.AxisY.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea3.AxisY2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea3.Name = "ChartArea1"
        Me.chtGrafico_Consumidores.ChartAreas.Add(ChartArea3)
        Me.chtGrafico_Consumidores.Dock = System.Windows.Forms.DockStyle.Fill
        Legend3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend3.IsTextAutoFit = False
        Legend3.Name = "Legend1"
        Legend3.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtGrafico_Consumidores.Legends.Add(Legend3)
        Me.chtGrafico_Consumidores.Location = New System.Drawing.Point(0, 0)
        Me.chtGrafico_Consumidores.Name = "chtGrafico_Consumidores"
        Series3.ChartArea = "ChartArea1"
        Series3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series3.Legend = "Legend1"
        Series3.Name = "Series1"
        Me.chtGrafico_Consumidores.Series.Add(Series3)
        Me.chtGrafico_Consumidores.Size = New System.Drawing.Size(898, 324)
        Me.chtGrafico_Consumidores.TabIndex = 2
        Me.chtGrafico_Consumidores.Text = "Chart1"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chtGrafico_PorFase)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(898, 324)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Por Fase"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chtGrafico_PorFase
        '
        ChartArea4.AxisX.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea4.AxisX2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea4.AxisY.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea4.AxisY2.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea4.Name = "ChartArea1"
        Me.chtGrafico_PorFase.ChartAreas.Add(ChartArea4)
        Me.chtGrafico_PorFase.Dock = System.Windows.Forms.DockStyle.Fill
        Legend4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Legend4.IsTextAutoFit = False
        Legend4.Name = "Legend1"
        Legend4.TitleFont = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chtGrafico_PorFase.Legends.Add(Legend4)
        Me.chtGrafico_PorFase.Location = New System.Drawing.Point(0, 0)
        Me.chtGrafico_PorFase.Name = "chtGrafico_PorFase"
        Series4.ChartArea = "ChartArea1"
        Series4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series4.Legend = "Legend1"
        Series4.Name = "Series1"
        Me.chtGrafico_PorFase.Series.Add(Series4)
        Me.chtGrafico_PorFase.Size = New System.Drawing.Size(898, 324)
        Me.chtGrafico_PorFase.TabIndex = 1
        Me.chtGrafico_PorFase.Text = "Potência"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk_Grafico_Valores)
        Me.GroupBox2.Controls.Add(Me.chk_Grafico_Grade)
        Me.GroupBox2.Controls.Add(Me.chk_Grafico_Legenda)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.dtp_Ini)
        Me.GroupBox2.Controls.Add(Me.lsv_Transformadores)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(912, 270)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Análise da Carga Estimada das Unidades Transformadoras"
        '
        'chk_Grafico_Valores
        '
        Me.chk_Grafico_Valores.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Grafico_Valores.AutoSize = True
        Me.chk_Grafico_Valores.Checked = True
        Me.chk_Grafico_Valores.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Grafico_Valores.Enabled = False
        Me.chk_Grafico_Valores.Image = My.Resources.Resources._13
        Me.chk_Grafico_Valores.Location = New System.Drawing.Point(839, 18)
        Me.chk_Grafico_Valores.Name = "chk_Grafico_Valores"
        Me.chk_Grafico_Valores.Size = New System.Drawing.Size(22, 22)
        Me.chk_Grafico_Valores.TabIndex = 7
        Me.chk_Grafico_Valores.TabStop = False
        Me.tt_TextoAjuda.SetToolTip(Me.chk_Grafico_Valores, "Valores")
        Me.chk_Grafico_Valores.UseVisualStyleBackColor = True
        '
        'chk_Grafico_Grade
        '
        Me.chk_Grafico_Grade.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Grafico_Grade.AutoSize = True
        Me.chk_Grafico_Grade.Checked = True
        Me.chk_Grafico_Grade.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Grafico_Grade.Enabled = False
        Me.chk_Grafico_Grade.Image = My.Resources.Resources.grade16x16
        Me.chk_Grafico_Grade.Location = New System.Drawing.Point(861, 18)
        Me.chk_Grafico_Grade.Name = "chk_Grafico_Grade"
        Me.chk_Grafico_Grade.Size = New System.Drawing.Size(22, 22)
        Me.chk_Grafico_Grade.TabIndex = 6
        Me.chk_Grafico_Grade.TabStop = False
        Me.tt_TextoAjuda.SetToolTip(Me.chk_Grafico_Grade, "Grade")
        Me.chk_Grafico_Grade.UseVisualStyleBackColor = True
        '
        'chk_Grafico_Legenda
        '
        Me.chk_Grafico_Legenda.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Grafico_Legenda.AutoSize = True
        Me.chk_Grafico_Legenda.Enabled = False
        Me.chk_Grafico_Legenda.Image = My.Resources.Resources.application_view_tile
        Me.chk_Grafico_Legenda.Location = New System.Drawing.Point(883, 18)
        Me.chk_Grafico_Legenda.Name = "chk_Grafico_Legenda"
        Me.chk_Grafico_Legenda.Size = New System.Drawing.Size(22, 22)
        Me.chk_Grafico_Legenda.TabIndex = 4
        Me.chk_Grafico_Legenda.TabStop = False
        Me.chk_Grafico_Legenda.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Referência:"
        '
        'dtp_Ini
        '
        Me.dtp_Ini.CustomFormat = "MM/yyyy"
        Me.dtp_Ini.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Ini.Location = New System.Drawing.Point(77, 19)
        Me.dtp_Ini.Name = "dtp_Ini"
        Me.dtp_Ini.Size = New System.Drawing.Size(65, 23)
        Me.dtp_Ini.TabIndex = 0
        '
        'lsv_Transformadores
        '
        Me.lsv_Transformadores.HideSelection = False
        Me.lsv_Transformadores.LargeImageList = Me.ImageList1
        Me.lsv_Transformadores.Location = New System.Drawing.Point(9, 48)
        Me.lsv_Transformadores.Name = "lsv_Transformadores"
        Me.lsv_Transformadores.Size = New System.Drawing.Size(897, 216)
        Me.lsv_Transformadores.SmallImageList = Me.ImageList1
        Me.lsv_Transformadores.TabIndex = 3
        Me.lsv_Transformadores.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "TransfMo32x32.png")
        Me.ImageList1.Images.SetKeyName(1, "TransfBi32x32.png")
        Me.ImageList1.Images.SetKeyName(2, "TransfTri32x32.png")
        '
        'stsBarraSituacao
        '
        Me.stsBarraSituacao.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pgb, Me.tsslblPerc, Me.tsslblInfo})
        Me.stsBarraSituacao.Location = New System.Drawing.Point(0, 704)
        Me.stsBarraSituacao.Name = "stsBarraSituacao"
        Me.stsBarraSituacao.Size = New System.Drawing.Size(943, 25)
        Me.stsBarraSituacao.SizingGrip = False
        Me.stsBarraSituacao.TabIndex = 34
        Me.stsBarraSituacao.Text = "StatusStrip1"
        '
        'pgb
        '
        Me.pgb.Name = "pgb"
        Me.pgb.Size = New System.Drawing.Size(450, 19)
        '
        'tsslblPerc
        '
        Me.tsslblPerc.AutoSize = False
        Me.tsslblPerc.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsslblPerc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslblPerc.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslblPerc.Margin = New System.Windows.Forms.Padding(2, 3, 0, 2)
        Me.tsslblPerc.Name = "tsslblPerc"
        Me.tsslblPerc.Size = New System.Drawing.Size(50, 20)
        Me.tsslblPerc.Text = "100%"
        '
        'tsslblInfo
        '
        Me.tsslblInfo.AutoSize = False
        Me.tsslblInfo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsslblInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsslblInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsslblInfo.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.tsslblInfo.Name = "tsslblInfo"
        Me.tsslblInfo.Size = New System.Drawing.Size(400, 20)
        Me.tsslblInfo.Text = "Processando"
        Me.tsslblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Gerencial_Unidade_Transformador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(943, 729)
        Me.Controls.Add(Me.stsBarraSituacao)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ts_Barra_Opcoes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Gerencial_Unidade_Transformador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerencial Unidade Transformador"
        Me.ts_Barra_Opcoes.ResumeLayout(False)
        Me.ts_Barra_Opcoes.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.chtGrafico_Potencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.chtGrafico_Consumo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.chtGrafico_Consumidores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.chtGrafico_PorFase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.stsBarraSituacao.ResumeLayout(False)
        Me.stsBarraSituacao.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts_Barra_Opcoes As System.Windows.Forms.ToolStrip
    Friend WithEvents tsb_Gerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsp_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsb_Fechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chtGrafico_Potencia As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtp_Ini As System.Windows.Forms.DateTimePicker
    Friend WithEvents lsv_Transformadores As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents stsBarraSituacao As System.Windows.Forms.StatusStrip
    Friend WithEvents pgb As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tsslblPerc As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslblInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chk_Grafico_Legenda As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents chtGrafico_Consumo As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chtGrafico_Consumidores As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents chk_Grafico_Grade As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Grafico_Valores As System.Windows.Forms.CheckBox
    Friend WithEvents tt_TextoAjuda As System.Windows.Forms.ToolTip
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents chtGrafico_PorFase As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
