<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_Gerencial_Fisico
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Tsp_Barra_Opcoes = New System.Windows.Forms.ToolStrip()
        Me.Tsp_Barra_Opcoes_Tsb_Gerar = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Opcoes_Tss_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Barra_Opcoes_Tsb_Exportar = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Opcoes_Tsb_Fechar = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar = New System.Windows.Forms.ToolStripButton()
        Me.Ttp_TextoAjuda = New System.Windows.Forms.ToolTip(Me.components)
        Me.Cms_Filtros = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Sts_Barra_Progresso = New System.Windows.Forms.StatusStrip()
        Me.Sts_Barra_Progresso_Tssp_Barra = New System.Windows.Forms.ToolStripProgressBar()
        Me.Sts_Barra_Progresso_Tssl_Percentual = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Sts_Barra_Progresso_Tssl_Informacao = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Tcl_Dados = New System.Windows.Forms.TabControl()
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao = New System.Windows.Forms.TabPage()
        Me.Dwg_Segmento_Media_Tensao = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao = New System.Windows.Forms.TabPage()
        Me.Dwg_Segmento_Baixa_Tensao = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Eq_Transformador = New System.Windows.Forms.TabPage()
        Me.Tlp_Eq_Transformador = New System.Windows.Forms.TableLayoutPanel()
        Me.Dwg_Eq_Transformador_Potencia = New System.Windows.Forms.DataGridView()
        Me.Dwg_Eq_Transformador_Quantidade = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Un_Consumidor = New System.Windows.Forms.TabPage()
        Me.Dwg_Un_Consumidor = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Eq_Medidor = New System.Windows.Forms.TabPage()
        Me.Dwg_Eq_Medidor = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Ramal_Ligacao = New System.Windows.Forms.TabPage()
        Me.Dwg_Ramal_Ligacao = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Ponto_Notavel = New System.Windows.Forms.TabPage()
        Me.Dwg_Ponto_Notavel = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Eq_Seccionador = New System.Windows.Forms.TabPage()
        Me.Dwg_Eq_Seccionador = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Eq_Regulador = New System.Windows.Forms.TabPage()
        Me.Dwg_Eq_Regulador = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo = New System.Windows.Forms.TabPage()
        Me.Dwg_Eq_Compensador_Reativo = New System.Windows.Forms.DataGridView()
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao = New System.Windows.Forms.TabPage()
        Me.Dwg_Ponto_Iluminacao = New System.Windows.Forms.DataGridView()
        Me.Gbx_Filtros_Padroes = New System.Windows.Forms.GroupBox()
        Me.Chk_Filtro_Ponto_Iluminacao = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Compensador_Reativo = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Regulador = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Seccionador = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Ponto_Notavel = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Ramal_Ligacao = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Medidor = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Consumidor = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Transformador = New System.Windows.Forms.CheckBox()
        Me.Chk_Filtro_Redes = New System.Windows.Forms.CheckBox()
        Me.Gbx_Filtros_Periodo = New System.Windows.Forms.GroupBox()
        Me.Dtp_Dt_Inicio = New System.Windows.Forms.DateTimePicker()
        Me.Lbl_Dt_Termino = New System.Windows.Forms.Label()
        Me.Lbl_Dt_Inicio = New System.Windows.Forms.Label()
        Me.Dtp_Dt_Termino = New System.Windows.Forms.DateTimePicker()
        Me.Tsp_Barra_Opcoes.SuspendLayout()
        Me.Sts_Barra_Progresso.SuspendLayout()
        Me.Tcl_Dados.SuspendLayout()
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.SuspendLayout()
        CType(Me.Dwg_Segmento_Media_Tensao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.SuspendLayout()
        CType(Me.Dwg_Segmento_Baixa_Tensao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Eq_Transformador.SuspendLayout()
        Me.Tlp_Eq_Transformador.SuspendLayout()
        CType(Me.Dwg_Eq_Transformador_Potencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dwg_Eq_Transformador_Quantidade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Un_Consumidor.SuspendLayout()
        CType(Me.Dwg_Un_Consumidor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Eq_Medidor.SuspendLayout()
        CType(Me.Dwg_Eq_Medidor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.SuspendLayout()
        CType(Me.Dwg_Ramal_Ligacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Ponto_Notavel.SuspendLayout()
        CType(Me.Dwg_Ponto_Notavel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Eq_Seccionador.SuspendLayout()
        CType(Me.Dwg_Eq_Seccionador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Eq_Regulador.SuspendLayout()
        CType(Me.Dwg_Eq_Regulador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.SuspendLayout()
        CType(Me.Dwg_Eq_Compensador_Reativo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.SuspendLayout()
        CType(Me.Dwg_Ponto_Iluminacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gbx_Filtros_Padroes.SuspendLayout()
        Me.Gbx_Filtros_Periodo.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tsp_Barra_Opcoes
        '
        Me.Tsp_Barra_Opcoes.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Barra_Opcoes.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Tsp_Barra_Opcoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsp_Barra_Opcoes_Tsb_Gerar, Me.Tsp_Barra_Opcoes_Tss_Separator1, Me.Tsp_Barra_Opcoes_Tsb_Exportar, Me.Tsp_Barra_Opcoes_Tsb_Imprimir, Me.Tsp_Barra_Opcoes_Tsb_Fechar, Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar})
        Me.Tsp_Barra_Opcoes.Location = New System.Drawing.Point(0, 0)
        Me.Tsp_Barra_Opcoes.Name = "Tsp_Barra_Opcoes"
        Me.Tsp_Barra_Opcoes.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Tsp_Barra_Opcoes.Size = New System.Drawing.Size(970, 54)
        Me.Tsp_Barra_Opcoes.TabIndex = 0
        Me.Tsp_Barra_Opcoes.Text = "ToolStrip1"
        '
        'Tsp_Barra_Opcoes_Tsb_Gerar
        '
        Me.Tsp_Barra_Opcoes_Tsb_Gerar.Image = My.Resources.Resources.folder_process
        Me.Tsp_Barra_Opcoes_Tsb_Gerar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Opcoes_Tsb_Gerar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Opcoes_Tsb_Gerar.Name = "Tsp_Barra_Opcoes_Tsb_Gerar"
        Me.Tsp_Barra_Opcoes_Tsb_Gerar.Size = New System.Drawing.Size(39, 51)
        Me.Tsp_Barra_Opcoes_Tsb_Gerar.Text = "&Gerar"
        Me.Tsp_Barra_Opcoes_Tsb_Gerar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tsp_Barra_Opcoes_Tss_Separator1
        '
        Me.Tsp_Barra_Opcoes_Tss_Separator1.Name = "Tsp_Barra_Opcoes_Tss_Separator1"
        Me.Tsp_Barra_Opcoes_Tss_Separator1.Size = New System.Drawing.Size(6, 54)
        '
        'Tsp_Barra_Opcoes_Tsb_Exportar
        '
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.Image = My.Resources.Resources.Excel32x32
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.Name = "Tsp_Barra_Opcoes_Tsb_Exportar"
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.Size = New System.Drawing.Size(55, 51)
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.Text = "E&xportar"
        Me.Tsp_Barra_Opcoes_Tsb_Exportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tsp_Barra_Opcoes_Tsb_Imprimir
        '
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir.Image = My.Resources.Resources.Impressora32x32
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir.Name = "Tsp_Barra_Opcoes_Tsb_Imprimir"
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir.Size = New System.Drawing.Size(57, 51)
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir.Text = "&Imprimir"
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tsp_Barra_Opcoes_Tsb_Imprimir.Visible = False
        '
        'Tsp_Barra_Opcoes_Tsb_Fechar
        '
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Image = My.Resources.Resources.home
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Name = "Tsp_Barra_Opcoes_Tsb_Fechar"
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Size = New System.Drawing.Size(46, 51)
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Text = "&Fechar"
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tsp_Barra_Opcoes_Tsb_Filtro_Limpar
        '
        Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.Image = My.Resources.Resources.Filter_Remove32x32
        Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.Name = "Tsp_Barra_Opcoes_Tsb_Filtro_Limpar"
        Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.Size = New System.Drawing.Size(48, 51)
        Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.Text = "&Limpar"
        Me.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Cms_Filtros
        '
        Me.Cms_Filtros.Name = "Cms_Filtros"
        Me.Cms_Filtros.ShowImageMargin = False
        Me.Cms_Filtros.Size = New System.Drawing.Size(36, 4)
        Me.Cms_Filtros.Text = "Filtros"
        Me.Ttp_TextoAjuda.SetToolTip(Me.Cms_Filtros, "Filtros")
        '
        'Sts_Barra_Progresso
        '
        Me.Sts_Barra_Progresso.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sts_Barra_Progresso_Tssp_Barra, Me.Sts_Barra_Progresso_Tssl_Percentual, Me.Sts_Barra_Progresso_Tssl_Informacao})
        Me.Sts_Barra_Progresso.Location = New System.Drawing.Point(0, 536)
        Me.Sts_Barra_Progresso.Name = "Sts_Barra_Progresso"
        Me.Sts_Barra_Progresso.Size = New System.Drawing.Size(970, 25)
        Me.Sts_Barra_Progresso.SizingGrip = False
        Me.Sts_Barra_Progresso.TabIndex = 4
        Me.Sts_Barra_Progresso.Text = "StatusStrip1"
        '
        'Sts_Barra_Progresso_Tssp_Barra
        '
        Me.Sts_Barra_Progresso_Tssp_Barra.Name = "Sts_Barra_Progresso_Tssp_Barra"
        Me.Sts_Barra_Progresso_Tssp_Barra.Size = New System.Drawing.Size(450, 19)
        '
        'Sts_Barra_Progresso_Tssl_Percentual
        '
        Me.Sts_Barra_Progresso_Tssl_Percentual.AutoSize = False
        Me.Sts_Barra_Progresso_Tssl_Percentual.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Sts_Barra_Progresso_Tssl_Percentual.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Sts_Barra_Progresso_Tssl_Percentual.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sts_Barra_Progresso_Tssl_Percentual.Margin = New System.Windows.Forms.Padding(2, 3, 0, 2)
        Me.Sts_Barra_Progresso_Tssl_Percentual.Name = "Sts_Barra_Progresso_Tssl_Percentual"
        Me.Sts_Barra_Progresso_Tssl_Percentual.Size = New System.Drawing.Size(50, 20)
        Me.Sts_Barra_Progresso_Tssl_Percentual.Text = "100%"
        '
        'Sts_Barra_Progresso_Tssl_Informacao
        '
        Me.Sts_Barra_Progresso_Tssl_Informacao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Sts_Barra_Progresso_Tssl_Informacao.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Sts_Barra_Progresso_Tssl_Informacao.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Sts_Barra_Progresso_Tssl_Informacao.Name = "Sts_Barra_Progresso_Tssl_Informacao"
        Me.Sts_Barra_Progresso_Tssl_Informacao.Size = New System.Drawing.Size(74, 20)
        Me.Sts_Barra_Progresso_Tssl_Informacao.Text = "Processando"
        Me.Sts_Barra_Progresso_Tssl_Informacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tcl_Dados
        '
        Me.Tcl_Dados.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Segmento_Media_Tensao)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Eq_Transformador)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Un_Consumidor)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Eq_Medidor)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Ramal_Ligacao)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Ponto_Notavel)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Eq_Seccionador)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Eq_Regulador)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo)
        Me.Tcl_Dados.Controls.Add(Me.Tcl_Dados_Tpg_Ponto_Iluminacao)
        Me.Tcl_Dados.Location = New System.Drawing.Point(4, 135)
        Me.Tcl_Dados.Name = "Tcl_Dados"
        Me.Tcl_Dados.SelectedIndex = 0
        Me.Tcl_Dados.Size = New System.Drawing.Size(961, 398)
        Me.Tcl_Dados.TabIndex = 3
        '
        'Tcl_Dados_Tpg_Segmento_Media_Tensao
        '
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.AutoScroll = True
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.Controls.Add(Me.Dwg_Segmento_Media_Tensao)
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.Name = "Tcl_Dados_Tpg_Segmento_Media_Tensao"
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.TabIndex = 0
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.Text = "Seg.Média Tensão"
        '
        'Dwg_Segmento_Media_Tensao
        '
        Me.Dwg_Segmento_Media_Tensao.AllowUserToAddRows = False
        Me.Dwg_Segmento_Media_Tensao.AllowUserToDeleteRows = False
        Me.Dwg_Segmento_Media_Tensao.AllowUserToResizeRows = False
        Me.Dwg_Segmento_Media_Tensao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Segmento_Media_Tensao.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Segmento_Media_Tensao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Segmento_Media_Tensao.EnableHeadersVisualStyles = False
        Me.Dwg_Segmento_Media_Tensao.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Segmento_Media_Tensao.Name = "Dwg_Segmento_Media_Tensao"
        Me.Dwg_Segmento_Media_Tensao.ReadOnly = True
        Me.Dwg_Segmento_Media_Tensao.RowHeadersVisible = False
        Me.Dwg_Segmento_Media_Tensao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Segmento_Media_Tensao.ShowCellErrors = False
        Me.Dwg_Segmento_Media_Tensao.ShowCellToolTips = False
        Me.Dwg_Segmento_Media_Tensao.ShowEditingIcon = False
        Me.Dwg_Segmento_Media_Tensao.ShowRowErrors = False
        Me.Dwg_Segmento_Media_Tensao.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Segmento_Media_Tensao.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Segmento_Baixa_Tensao
        '
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Controls.Add(Me.Dwg_Segmento_Baixa_Tensao)
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Name = "Tcl_Dados_Tpg_Segmento_Baixa_Tensao"
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.TabIndex = 1
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Text = "Seg.Baixa.Tensão"
        '
        'Dwg_Segmento_Baixa_Tensao
        '
        Me.Dwg_Segmento_Baixa_Tensao.AllowUserToAddRows = False
        Me.Dwg_Segmento_Baixa_Tensao.AllowUserToDeleteRows = False
        Me.Dwg_Segmento_Baixa_Tensao.AllowUserToResizeRows = False
        Me.Dwg_Segmento_Baixa_Tensao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Segmento_Baixa_Tensao.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Segmento_Baixa_Tensao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Segmento_Baixa_Tensao.EnableHeadersVisualStyles = False
        Me.Dwg_Segmento_Baixa_Tensao.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Segmento_Baixa_Tensao.Name = "Dwg_Segmento_Baixa_Tensao"
        Me.Dwg_Segmento_Baixa_Tensao.ReadOnly = True
        Me.Dwg_Segmento_Baixa_Tensao.RowHeadersVisible = False
        Me.Dwg_Segmento_Baixa_Tensao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Segmento_Baixa_Tensao.ShowCellErrors = False
        Me.Dwg_Segmento_Baixa_Tensao.ShowCellToolTips = False
        Me.Dwg_Segmento_Baixa_Tensao.ShowEditingIcon = False
        Me.Dwg_Segmento_Baixa_Tensao.ShowRowErrors = False
        Me.Dwg_Segmento_Baixa_Tensao.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Segmento_Baixa_Tensao.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Eq_Transformador
        '
        Me.Tcl_Dados_Tpg_Eq_Transformador.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Eq_Transformador.Controls.Add(Me.Tlp_Eq_Transformador)
        Me.Tcl_Dados_Tpg_Eq_Transformador.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Eq_Transformador.Name = "Tcl_Dados_Tpg_Eq_Transformador"
        Me.Tcl_Dados_Tpg_Eq_Transformador.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Eq_Transformador.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Eq_Transformador.TabIndex = 2
        Me.Tcl_Dados_Tpg_Eq_Transformador.Text = "Transforrmador"
        '
        'Tlp_Eq_Transformador
        '
        Me.Tlp_Eq_Transformador.ColumnCount = 1
        Me.Tlp_Eq_Transformador.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Eq_Transformador.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tlp_Eq_Transformador.Controls.Add(Me.Dwg_Eq_Transformador_Potencia, 0, 0)
        Me.Tlp_Eq_Transformador.Controls.Add(Me.Dwg_Eq_Transformador_Quantidade, 0, 1)
        Me.Tlp_Eq_Transformador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tlp_Eq_Transformador.Location = New System.Drawing.Point(3, 3)
        Me.Tlp_Eq_Transformador.Name = "Tlp_Eq_Transformador"
        Me.Tlp_Eq_Transformador.RowCount = 2
        Me.Tlp_Eq_Transformador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp_Eq_Transformador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Tlp_Eq_Transformador.Size = New System.Drawing.Size(947, 364)
        Me.Tlp_Eq_Transformador.TabIndex = 0
        '
        'Dwg_Eq_Transformador_Potencia
        '
        Me.Dwg_Eq_Transformador_Potencia.AllowUserToAddRows = False
        Me.Dwg_Eq_Transformador_Potencia.AllowUserToDeleteRows = False
        Me.Dwg_Eq_Transformador_Potencia.AllowUserToResizeRows = False
        Me.Dwg_Eq_Transformador_Potencia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Eq_Transformador_Potencia.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Eq_Transformador_Potencia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Eq_Transformador_Potencia.EnableHeadersVisualStyles = False
        Me.Dwg_Eq_Transformador_Potencia.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Eq_Transformador_Potencia.Name = "Dwg_Eq_Transformador_Potencia"
        Me.Dwg_Eq_Transformador_Potencia.ReadOnly = True
        Me.Dwg_Eq_Transformador_Potencia.RowHeadersVisible = False
        Me.Dwg_Eq_Transformador_Potencia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Eq_Transformador_Potencia.ShowCellErrors = False
        Me.Dwg_Eq_Transformador_Potencia.ShowCellToolTips = False
        Me.Dwg_Eq_Transformador_Potencia.ShowEditingIcon = False
        Me.Dwg_Eq_Transformador_Potencia.ShowRowErrors = False
        Me.Dwg_Eq_Transformador_Potencia.Size = New System.Drawing.Size(941, 176)
        Me.Dwg_Eq_Transformador_Potencia.TabIndex = 0
        '
        'Dwg_Eq_Transformador_Quantidade
        '
        Me.Dwg_Eq_Transformador_Quantidade.AllowUserToAddRows = False
        Me.Dwg_Eq_Transformador_Quantidade.AllowUserToDeleteRows = False
        Me.Dwg_Eq_Transformador_Quantidade.AllowUserToResizeRows = False
        Me.Dwg_Eq_Transformador_Quantidade.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Eq_Transformador_Quantidade.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Eq_Transformador_Quantidade.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Eq_Transformador_Quantidade.EnableHeadersVisualStyles = False
        Me.Dwg_Eq_Transformador_Quantidade.Location = New System.Drawing.Point(3, 185)
        Me.Dwg_Eq_Transformador_Quantidade.Name = "Dwg_Eq_Transformador_Quantidade"
        Me.Dwg_Eq_Transformador_Quantidade.ReadOnly = True
        Me.Dwg_Eq_Transformador_Quantidade.RowHeadersVisible = False
        Me.Dwg_Eq_Transformador_Quantidade.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Eq_Transformador_Quantidade.ShowCellErrors = False
        Me.Dwg_Eq_Transformador_Quantidade.ShowCellToolTips = False
        Me.Dwg_Eq_Transformador_Quantidade.ShowEditingIcon = False
        Me.Dwg_Eq_Transformador_Quantidade.ShowRowErrors = False
        Me.Dwg_Eq_Transformador_Quantidade.Size = New System.Drawing.Size(941, 176)
        Me.Dwg_Eq_Transformador_Quantidade.TabIndex = 1
        '
        'Tcl_Dados_Tpg_Un_Consumidor
        '
        Me.Tcl_Dados_Tpg_Un_Consumidor.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Un_Consumidor.Controls.Add(Me.Dwg_Un_Consumidor)
        Me.Tcl_Dados_Tpg_Un_Consumidor.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Un_Consumidor.Name = "Tcl_Dados_Tpg_Un_Consumidor"
        Me.Tcl_Dados_Tpg_Un_Consumidor.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Un_Consumidor.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Un_Consumidor.TabIndex = 3
        Me.Tcl_Dados_Tpg_Un_Consumidor.Text = "Consumidor"
        '
        'Dwg_Un_Consumidor
        '
        Me.Dwg_Un_Consumidor.AllowUserToAddRows = False
        Me.Dwg_Un_Consumidor.AllowUserToDeleteRows = False
        Me.Dwg_Un_Consumidor.AllowUserToResizeRows = False
        Me.Dwg_Un_Consumidor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Un_Consumidor.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Un_Consumidor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Un_Consumidor.EnableHeadersVisualStyles = False
        Me.Dwg_Un_Consumidor.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Un_Consumidor.Name = "Dwg_Un_Consumidor"
        Me.Dwg_Un_Consumidor.ReadOnly = True
        Me.Dwg_Un_Consumidor.RowHeadersVisible = False
        Me.Dwg_Un_Consumidor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Un_Consumidor.ShowCellErrors = False
        Me.Dwg_Un_Consumidor.ShowCellToolTips = False
        Me.Dwg_Un_Consumidor.ShowEditingIcon = False
        Me.Dwg_Un_Consumidor.ShowRowErrors = False
        Me.Dwg_Un_Consumidor.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Un_Consumidor.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Eq_Medidor
        '
        Me.Tcl_Dados_Tpg_Eq_Medidor.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Eq_Medidor.Controls.Add(Me.Dwg_Eq_Medidor)
        Me.Tcl_Dados_Tpg_Eq_Medidor.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Eq_Medidor.Name = "Tcl_Dados_Tpg_Eq_Medidor"
        Me.Tcl_Dados_Tpg_Eq_Medidor.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Eq_Medidor.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Eq_Medidor.TabIndex = 4
        Me.Tcl_Dados_Tpg_Eq_Medidor.Text = "Eq.Medidor"
        '
        'Dwg_Eq_Medidor
        '
        Me.Dwg_Eq_Medidor.AllowUserToAddRows = False
        Me.Dwg_Eq_Medidor.AllowUserToDeleteRows = False
        Me.Dwg_Eq_Medidor.AllowUserToResizeRows = False
        Me.Dwg_Eq_Medidor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Eq_Medidor.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Eq_Medidor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Eq_Medidor.EnableHeadersVisualStyles = False
        Me.Dwg_Eq_Medidor.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Eq_Medidor.Name = "Dwg_Eq_Medidor"
        Me.Dwg_Eq_Medidor.ReadOnly = True
        Me.Dwg_Eq_Medidor.RowHeadersVisible = False
        Me.Dwg_Eq_Medidor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Eq_Medidor.ShowCellErrors = False
        Me.Dwg_Eq_Medidor.ShowCellToolTips = False
        Me.Dwg_Eq_Medidor.ShowEditingIcon = False
        Me.Dwg_Eq_Medidor.ShowRowErrors = False
        Me.Dwg_Eq_Medidor.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Eq_Medidor.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Ramal_Ligacao
        '
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.Controls.Add(Me.Dwg_Ramal_Ligacao)
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.Name = "Tcl_Dados_Tpg_Ramal_Ligacao"
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.TabIndex = 5
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.Text = "Ramal de Ligação"
        '
        'Dwg_Ramal_Ligacao
        '
        Me.Dwg_Ramal_Ligacao.AllowUserToAddRows = False
        Me.Dwg_Ramal_Ligacao.AllowUserToDeleteRows = False
        Me.Dwg_Ramal_Ligacao.AllowUserToResizeRows = False
        Me.Dwg_Ramal_Ligacao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Ramal_Ligacao.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Ramal_Ligacao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Ramal_Ligacao.EnableHeadersVisualStyles = False
        Me.Dwg_Ramal_Ligacao.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Ramal_Ligacao.Name = "Dwg_Ramal_Ligacao"
        Me.Dwg_Ramal_Ligacao.ReadOnly = True
        Me.Dwg_Ramal_Ligacao.RowHeadersVisible = False
        Me.Dwg_Ramal_Ligacao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Ramal_Ligacao.ShowCellErrors = False
        Me.Dwg_Ramal_Ligacao.ShowCellToolTips = False
        Me.Dwg_Ramal_Ligacao.ShowEditingIcon = False
        Me.Dwg_Ramal_Ligacao.ShowRowErrors = False
        Me.Dwg_Ramal_Ligacao.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Ramal_Ligacao.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Ponto_Notavel
        '
        Me.Tcl_Dados_Tpg_Ponto_Notavel.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Ponto_Notavel.Controls.Add(Me.Dwg_Ponto_Notavel)
        Me.Tcl_Dados_Tpg_Ponto_Notavel.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Ponto_Notavel.Name = "Tcl_Dados_Tpg_Ponto_Notavel"
        Me.Tcl_Dados_Tpg_Ponto_Notavel.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Ponto_Notavel.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Ponto_Notavel.TabIndex = 6
        Me.Tcl_Dados_Tpg_Ponto_Notavel.Text = "Ponto Notável"
        '
        'Dwg_Ponto_Notavel
        '
        Me.Dwg_Ponto_Notavel.AllowUserToAddRows = False
        Me.Dwg_Ponto_Notavel.AllowUserToDeleteRows = False
        Me.Dwg_Ponto_Notavel.AllowUserToResizeRows = False
        Me.Dwg_Ponto_Notavel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Ponto_Notavel.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Ponto_Notavel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Ponto_Notavel.EnableHeadersVisualStyles = False
        Me.Dwg_Ponto_Notavel.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Ponto_Notavel.Name = "Dwg_Ponto_Notavel"
        Me.Dwg_Ponto_Notavel.ReadOnly = True
        Me.Dwg_Ponto_Notavel.RowHeadersVisible = False
        Me.Dwg_Ponto_Notavel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Ponto_Notavel.ShowCellErrors = False
        Me.Dwg_Ponto_Notavel.ShowCellToolTips = False
        Me.Dwg_Ponto_Notavel.ShowEditingIcon = False
        Me.Dwg_Ponto_Notavel.ShowRowErrors = False
        Me.Dwg_Ponto_Notavel.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Ponto_Notavel.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Eq_Seccionador
        '
        Me.Tcl_Dados_Tpg_Eq_Seccionador.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Eq_Seccionador.Controls.Add(Me.Dwg_Eq_Seccionador)
        Me.Tcl_Dados_Tpg_Eq_Seccionador.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Eq_Seccionador.Name = "Tcl_Dados_Tpg_Eq_Seccionador"
        Me.Tcl_Dados_Tpg_Eq_Seccionador.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Eq_Seccionador.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Eq_Seccionador.TabIndex = 7
        Me.Tcl_Dados_Tpg_Eq_Seccionador.Text = "Eq.Seccionador"
        '
        'Dwg_Eq_Seccionador
        '
        Me.Dwg_Eq_Seccionador.AllowUserToAddRows = False
        Me.Dwg_Eq_Seccionador.AllowUserToDeleteRows = False
        Me.Dwg_Eq_Seccionador.AllowUserToResizeRows = False
        Me.Dwg_Eq_Seccionador.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Eq_Seccionador.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Eq_Seccionador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Eq_Seccionador.EnableHeadersVisualStyles = False
        Me.Dwg_Eq_Seccionador.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Eq_Seccionador.Name = "Dwg_Eq_Seccionador"
        Me.Dwg_Eq_Seccionador.ReadOnly = True
        Me.Dwg_Eq_Seccionador.RowHeadersVisible = False
        Me.Dwg_Eq_Seccionador.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Eq_Seccionador.ShowCellErrors = False
        Me.Dwg_Eq_Seccionador.ShowCellToolTips = False
        Me.Dwg_Eq_Seccionador.ShowEditingIcon = False
        Me.Dwg_Eq_Seccionador.ShowRowErrors = False
        Me.Dwg_Eq_Seccionador.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Eq_Seccionador.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Eq_Regulador
        '
        Me.Tcl_Dados_Tpg_Eq_Regulador.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Eq_Regulador.Controls.Add(Me.Dwg_Eq_Regulador)
        Me.Tcl_Dados_Tpg_Eq_Regulador.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Eq_Regulador.Name = "Tcl_Dados_Tpg_Eq_Regulador"
        Me.Tcl_Dados_Tpg_Eq_Regulador.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Eq_Regulador.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Eq_Regulador.TabIndex = 8
        Me.Tcl_Dados_Tpg_Eq_Regulador.Text = "Eq.Regulador"
        '
        'Dwg_Eq_Regulador
        '
        Me.Dwg_Eq_Regulador.AllowUserToAddRows = False
        Me.Dwg_Eq_Regulador.AllowUserToDeleteRows = False
        Me.Dwg_Eq_Regulador.AllowUserToResizeRows = False
        Me.Dwg_Eq_Regulador.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Eq_Regulador.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Eq_Regulador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Eq_Regulador.EnableHeadersVisualStyles = False
        Me.Dwg_Eq_Regulador.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Eq_Regulador.Name = "Dwg_Eq_Regulador"
        Me.Dwg_Eq_Regulador.ReadOnly = True
        Me.Dwg_Eq_Regulador.RowHeadersVisible = False
        Me.Dwg_Eq_Regulador.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Eq_Regulador.ShowCellErrors = False
        Me.Dwg_Eq_Regulador.ShowCellToolTips = False
        Me.Dwg_Eq_Regulador.ShowEditingIcon = False
        Me.Dwg_Eq_Regulador.ShowRowErrors = False
        Me.Dwg_Eq_Regulador.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Eq_Regulador.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Eq_Compensador_Reativo
        '
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.Controls.Add(Me.Dwg_Eq_Compensador_Reativo)
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.Name = "Tcl_Dados_Tpg_Eq_Compensador_Reativo"
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.TabIndex = 9
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.Text = "Eq.Comp.Reat."
        '
        'Dwg_Eq_Compensador_Reativo
        '
        Me.Dwg_Eq_Compensador_Reativo.AllowUserToAddRows = False
        Me.Dwg_Eq_Compensador_Reativo.AllowUserToDeleteRows = False
        Me.Dwg_Eq_Compensador_Reativo.AllowUserToResizeRows = False
        Me.Dwg_Eq_Compensador_Reativo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Eq_Compensador_Reativo.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Eq_Compensador_Reativo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Eq_Compensador_Reativo.EnableHeadersVisualStyles = False
        Me.Dwg_Eq_Compensador_Reativo.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Eq_Compensador_Reativo.Name = "Dwg_Eq_Compensador_Reativo"
        Me.Dwg_Eq_Compensador_Reativo.ReadOnly = True
        Me.Dwg_Eq_Compensador_Reativo.RowHeadersVisible = False
        Me.Dwg_Eq_Compensador_Reativo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Eq_Compensador_Reativo.ShowCellErrors = False
        Me.Dwg_Eq_Compensador_Reativo.ShowCellToolTips = False
        Me.Dwg_Eq_Compensador_Reativo.ShowEditingIcon = False
        Me.Dwg_Eq_Compensador_Reativo.ShowRowErrors = False
        Me.Dwg_Eq_Compensador_Reativo.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Eq_Compensador_Reativo.TabIndex = 0
        '
        'Tcl_Dados_Tpg_Ponto_Iluminacao
        '
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.Controls.Add(Me.Dwg_Ponto_Iluminacao)
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.Name = "Tcl_Dados_Tpg_Ponto_Iluminacao"
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.Size = New System.Drawing.Size(953, 370)
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.TabIndex = 10
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.Text = "I.P."
        '
        'Dwg_Ponto_Iluminacao
        '
        Me.Dwg_Ponto_Iluminacao.AllowUserToAddRows = False
        Me.Dwg_Ponto_Iluminacao.AllowUserToDeleteRows = False
        Me.Dwg_Ponto_Iluminacao.AllowUserToResizeRows = False
        Me.Dwg_Ponto_Iluminacao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dwg_Ponto_Iluminacao.ContextMenuStrip = Me.Cms_Filtros
        Me.Dwg_Ponto_Iluminacao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dwg_Ponto_Iluminacao.EnableHeadersVisualStyles = False
        Me.Dwg_Ponto_Iluminacao.Location = New System.Drawing.Point(3, 3)
        Me.Dwg_Ponto_Iluminacao.Name = "Dwg_Ponto_Iluminacao"
        Me.Dwg_Ponto_Iluminacao.ReadOnly = True
        Me.Dwg_Ponto_Iluminacao.RowHeadersVisible = False
        Me.Dwg_Ponto_Iluminacao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Dwg_Ponto_Iluminacao.ShowCellErrors = False
        Me.Dwg_Ponto_Iluminacao.ShowCellToolTips = False
        Me.Dwg_Ponto_Iluminacao.ShowEditingIcon = False
        Me.Dwg_Ponto_Iluminacao.ShowRowErrors = False
        Me.Dwg_Ponto_Iluminacao.Size = New System.Drawing.Size(947, 364)
        Me.Dwg_Ponto_Iluminacao.TabIndex = 0
        '
        'Gbx_Filtros_Padroes
        '
        Me.Gbx_Filtros_Padroes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Ponto_Iluminacao)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Compensador_Reativo)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Regulador)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Seccionador)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Ponto_Notavel)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Ramal_Ligacao)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Medidor)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Consumidor)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Transformador)
        Me.Gbx_Filtros_Padroes.Controls.Add(Me.Chk_Filtro_Redes)
        Me.Gbx_Filtros_Padroes.Location = New System.Drawing.Point(4, 57)
        Me.Gbx_Filtros_Padroes.Name = "Gbx_Filtros_Padroes"
        Me.Gbx_Filtros_Padroes.Size = New System.Drawing.Size(796, 72)
        Me.Gbx_Filtros_Padroes.TabIndex = 1
        Me.Gbx_Filtros_Padroes.TabStop = False
        Me.Gbx_Filtros_Padroes.Text = "Filtros - Somente Instalados / Conectados / Ligados"
        '
        'Chk_Filtro_Ponto_Iluminacao
        '
        Me.Chk_Filtro_Ponto_Iluminacao.AutoSize = True
        Me.Chk_Filtro_Ponto_Iluminacao.Checked = True
        Me.Chk_Filtro_Ponto_Iluminacao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Ponto_Iluminacao.Location = New System.Drawing.Point(332, 18)
        Me.Chk_Filtro_Ponto_Iluminacao.Name = "Chk_Filtro_Ponto_Iluminacao"
        Me.Chk_Filtro_Ponto_Iluminacao.Size = New System.Drawing.Size(95, 19)
        Me.Chk_Filtro_Ponto_Iluminacao.TabIndex = 6
        Me.Chk_Filtro_Ponto_Iluminacao.Text = "P.Iluminação"
        Me.Chk_Filtro_Ponto_Iluminacao.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Compensador_Reativo
        '
        Me.Chk_Filtro_Compensador_Reativo.AutoSize = True
        Me.Chk_Filtro_Compensador_Reativo.Checked = True
        Me.Chk_Filtro_Compensador_Reativo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Compensador_Reativo.Location = New System.Drawing.Point(116, 43)
        Me.Chk_Filtro_Compensador_Reativo.Name = "Chk_Filtro_Compensador_Reativo"
        Me.Chk_Filtro_Compensador_Reativo.Size = New System.Drawing.Size(101, 19)
        Me.Chk_Filtro_Compensador_Reativo.TabIndex = 3
        Me.Chk_Filtro_Compensador_Reativo.Text = "Comp.Reativo"
        Me.Chk_Filtro_Compensador_Reativo.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Regulador
        '
        Me.Chk_Filtro_Regulador.AutoSize = True
        Me.Chk_Filtro_Regulador.Checked = True
        Me.Chk_Filtro_Regulador.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Regulador.Location = New System.Drawing.Point(116, 18)
        Me.Chk_Filtro_Regulador.Name = "Chk_Filtro_Regulador"
        Me.Chk_Filtro_Regulador.Size = New System.Drawing.Size(80, 19)
        Me.Chk_Filtro_Regulador.TabIndex = 2
        Me.Chk_Filtro_Regulador.Text = "Regulador"
        Me.Chk_Filtro_Regulador.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Seccionador
        '
        Me.Chk_Filtro_Seccionador.AutoSize = True
        Me.Chk_Filtro_Seccionador.Checked = True
        Me.Chk_Filtro_Seccionador.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Seccionador.Location = New System.Drawing.Point(223, 18)
        Me.Chk_Filtro_Seccionador.Name = "Chk_Filtro_Seccionador"
        Me.Chk_Filtro_Seccionador.Size = New System.Drawing.Size(91, 19)
        Me.Chk_Filtro_Seccionador.TabIndex = 4
        Me.Chk_Filtro_Seccionador.Text = "Seccionador"
        Me.Chk_Filtro_Seccionador.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Ponto_Notavel
        '
        Me.Chk_Filtro_Ponto_Notavel.AutoSize = True
        Me.Chk_Filtro_Ponto_Notavel.Checked = True
        Me.Chk_Filtro_Ponto_Notavel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Ponto_Notavel.Location = New System.Drawing.Point(8, 18)
        Me.Chk_Filtro_Ponto_Notavel.Name = "Chk_Filtro_Ponto_Notavel"
        Me.Chk_Filtro_Ponto_Notavel.Size = New System.Drawing.Size(102, 19)
        Me.Chk_Filtro_Ponto_Notavel.TabIndex = 0
        Me.Chk_Filtro_Ponto_Notavel.Text = "Ponto Notável"
        Me.Chk_Filtro_Ponto_Notavel.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Ramal_Ligacao
        '
        Me.Chk_Filtro_Ramal_Ligacao.AutoSize = True
        Me.Chk_Filtro_Ramal_Ligacao.Checked = True
        Me.Chk_Filtro_Ramal_Ligacao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Ramal_Ligacao.Location = New System.Drawing.Point(433, 43)
        Me.Chk_Filtro_Ramal_Ligacao.Name = "Chk_Filtro_Ramal_Ligacao"
        Me.Chk_Filtro_Ramal_Ligacao.Size = New System.Drawing.Size(103, 19)
        Me.Chk_Filtro_Ramal_Ligacao.TabIndex = 9
        Me.Chk_Filtro_Ramal_Ligacao.Text = "Ramal Ligação"
        Me.Chk_Filtro_Ramal_Ligacao.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Medidor
        '
        Me.Chk_Filtro_Medidor.AutoSize = True
        Me.Chk_Filtro_Medidor.Checked = True
        Me.Chk_Filtro_Medidor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Medidor.Location = New System.Drawing.Point(433, 18)
        Me.Chk_Filtro_Medidor.Name = "Chk_Filtro_Medidor"
        Me.Chk_Filtro_Medidor.Size = New System.Drawing.Size(71, 19)
        Me.Chk_Filtro_Medidor.TabIndex = 8
        Me.Chk_Filtro_Medidor.Text = "Medidor"
        Me.Chk_Filtro_Medidor.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Consumidor
        '
        Me.Chk_Filtro_Consumidor.AutoSize = True
        Me.Chk_Filtro_Consumidor.Checked = True
        Me.Chk_Filtro_Consumidor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Consumidor.Location = New System.Drawing.Point(332, 43)
        Me.Chk_Filtro_Consumidor.Name = "Chk_Filtro_Consumidor"
        Me.Chk_Filtro_Consumidor.Size = New System.Drawing.Size(92, 19)
        Me.Chk_Filtro_Consumidor.TabIndex = 7
        Me.Chk_Filtro_Consumidor.Text = "Consumidor"
        Me.Chk_Filtro_Consumidor.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Transformador
        '
        Me.Chk_Filtro_Transformador.AutoSize = True
        Me.Chk_Filtro_Transformador.Checked = True
        Me.Chk_Filtro_Transformador.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Transformador.Location = New System.Drawing.Point(223, 43)
        Me.Chk_Filtro_Transformador.Name = "Chk_Filtro_Transformador"
        Me.Chk_Filtro_Transformador.Size = New System.Drawing.Size(103, 19)
        Me.Chk_Filtro_Transformador.TabIndex = 5
        Me.Chk_Filtro_Transformador.Text = "Transformador"
        Me.Chk_Filtro_Transformador.UseVisualStyleBackColor = True
        '
        'Chk_Filtro_Redes
        '
        Me.Chk_Filtro_Redes.AutoSize = True
        Me.Chk_Filtro_Redes.Checked = True
        Me.Chk_Filtro_Redes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Filtro_Redes.Location = New System.Drawing.Point(8, 43)
        Me.Chk_Filtro_Redes.Name = "Chk_Filtro_Redes"
        Me.Chk_Filtro_Redes.Size = New System.Drawing.Size(57, 19)
        Me.Chk_Filtro_Redes.TabIndex = 1
        Me.Chk_Filtro_Redes.Text = "Redes"
        Me.Chk_Filtro_Redes.UseVisualStyleBackColor = True
        '
        'Gbx_Filtros_Periodo
        '
        Me.Gbx_Filtros_Periodo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gbx_Filtros_Periodo.Controls.Add(Me.Dtp_Dt_Inicio)
        Me.Gbx_Filtros_Periodo.Controls.Add(Me.Lbl_Dt_Termino)
        Me.Gbx_Filtros_Periodo.Controls.Add(Me.Lbl_Dt_Inicio)
        Me.Gbx_Filtros_Periodo.Controls.Add(Me.Dtp_Dt_Termino)
        Me.Gbx_Filtros_Periodo.Location = New System.Drawing.Point(806, 57)
        Me.Gbx_Filtros_Periodo.Name = "Gbx_Filtros_Periodo"
        Me.Gbx_Filtros_Periodo.Size = New System.Drawing.Size(159, 72)
        Me.Gbx_Filtros_Periodo.TabIndex = 2
        Me.Gbx_Filtros_Periodo.TabStop = False
        Me.Gbx_Filtros_Periodo.Text = "Período"
        '
        'Dtp_Dt_Inicio
        '
        Me.Dtp_Dt_Inicio.Checked = False
        Me.Dtp_Dt_Inicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtp_Dt_Inicio.Location = New System.Drawing.Point(40, 16)
        Me.Dtp_Dt_Inicio.Name = "Dtp_Dt_Inicio"
        Me.Dtp_Dt_Inicio.ShowCheckBox = True
        Me.Dtp_Dt_Inicio.Size = New System.Drawing.Size(102, 23)
        Me.Dtp_Dt_Inicio.TabIndex = 1
        '
        'Lbl_Dt_Termino
        '
        Me.Lbl_Dt_Termino.AutoSize = True
        Me.Lbl_Dt_Termino.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Dt_Termino.Location = New System.Drawing.Point(6, 47)
        Me.Lbl_Dt_Termino.Name = "Lbl_Dt_Termino"
        Me.Lbl_Dt_Termino.Size = New System.Drawing.Size(28, 15)
        Me.Lbl_Dt_Termino.TabIndex = 2
        Me.Lbl_Dt_Termino.Text = "Até:"
        Me.Lbl_Dt_Termino.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_Dt_Inicio
        '
        Me.Lbl_Dt_Inicio.AutoSize = True
        Me.Lbl_Dt_Inicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Dt_Inicio.Location = New System.Drawing.Point(10, 20)
        Me.Lbl_Dt_Inicio.Name = "Lbl_Dt_Inicio"
        Me.Lbl_Dt_Inicio.Size = New System.Drawing.Size(24, 15)
        Me.Lbl_Dt_Inicio.TabIndex = 0
        Me.Lbl_Dt_Inicio.Text = "De:"
        Me.Lbl_Dt_Inicio.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Dtp_Dt_Termino
        '
        Me.Dtp_Dt_Termino.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtp_Dt_Termino.Location = New System.Drawing.Point(47, 43)
        Me.Dtp_Dt_Termino.Name = "Dtp_Dt_Termino"
        Me.Dtp_Dt_Termino.Size = New System.Drawing.Size(95, 23)
        Me.Dtp_Dt_Termino.TabIndex = 3
        '
        'Frm_Gerencial_Fisico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 561)
        Me.Controls.Add(Me.Gbx_Filtros_Periodo)
        Me.Controls.Add(Me.Gbx_Filtros_Padroes)
        Me.Controls.Add(Me.Tcl_Dados)
        Me.Controls.Add(Me.Sts_Barra_Progresso)
        Me.Controls.Add(Me.Tsp_Barra_Opcoes)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(986, 600)
        Me.Name = "Frm_Gerencial_Fisico"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerencial - Físico da Rede"
        Me.Tsp_Barra_Opcoes.ResumeLayout(False)
        Me.Tsp_Barra_Opcoes.PerformLayout()
        Me.Sts_Barra_Progresso.ResumeLayout(False)
        Me.Sts_Barra_Progresso.PerformLayout()
        Me.Tcl_Dados.ResumeLayout(False)
        Me.Tcl_Dados_Tpg_Segmento_Media_Tensao.ResumeLayout(False)
        CType(Me.Dwg_Segmento_Media_Tensao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Segmento_Baixa_Tensao.ResumeLayout(False)
        CType(Me.Dwg_Segmento_Baixa_Tensao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Eq_Transformador.ResumeLayout(False)
        Me.Tlp_Eq_Transformador.ResumeLayout(False)
        CType(Me.Dwg_Eq_Transformador_Potencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dwg_Eq_Transformador_Quantidade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Un_Consumidor.ResumeLayout(False)
        CType(Me.Dwg_Un_Consumidor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Eq_Medidor.ResumeLayout(False)
        CType(Me.Dwg_Eq_Medidor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Ramal_Ligacao.ResumeLayout(False)
        CType(Me.Dwg_Ramal_Ligacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Ponto_Notavel.ResumeLayout(False)
        CType(Me.Dwg_Ponto_Notavel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Eq_Seccionador.ResumeLayout(False)
        CType(Me.Dwg_Eq_Seccionador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Eq_Regulador.ResumeLayout(False)
        CType(Me.Dwg_Eq_Regulador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Eq_Compensador_Reativo.ResumeLayout(False)
        CType(Me.Dwg_Eq_Compensador_Reativo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tcl_Dados_Tpg_Ponto_Iluminacao.ResumeLayout(False)
        CType(Me.Dwg_Ponto_Iluminacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gbx_Filtros_Padroes.ResumeLayout(False)
        Me.Gbx_Filtros_Padroes.PerformLayout()
        Me.Gbx_Filtros_Periodo.ResumeLayout(False)
        Me.Gbx_Filtros_Periodo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Tsp_Barra_Opcoes As ToolStrip
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Gerar As ToolStripButton
    Friend WithEvents Tsp_Barra_Opcoes_Tss_Separator1 As ToolStripSeparator
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Fechar As ToolStripButton
    Friend WithEvents Ttp_TextoAjuda As ToolTip
    Friend WithEvents Sts_Barra_Progresso As StatusStrip
    Friend WithEvents Sts_Barra_Progresso_Tssp_Barra As ToolStripProgressBar
    Friend WithEvents Sts_Barra_Progresso_Tssl_Percentual As ToolStripStatusLabel
    Friend WithEvents Sts_Barra_Progresso_Tssl_Informacao As ToolStripStatusLabel
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Exportar As ToolStripButton
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Imprimir As ToolStripButton
    Friend WithEvents Tcl_Dados As TabControl
    Friend WithEvents Tcl_Dados_Tpg_Segmento_Media_Tensao As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Eq_Transformador As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Un_Consumidor As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Eq_Medidor As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Ramal_Ligacao As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Ponto_Notavel As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Eq_Seccionador As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Eq_Regulador As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Eq_Compensador_Reativo As TabPage
    Friend WithEvents Tcl_Dados_Tpg_Ponto_Iluminacao As TabPage
    Friend WithEvents Dwg_Segmento_Media_Tensao As DataGridView
    Friend WithEvents Dwg_Eq_Transformador_Potencia As DataGridView
    Friend WithEvents Dwg_Eq_Transformador_Quantidade As DataGridView
    Friend WithEvents Tlp_Eq_Transformador As TableLayoutPanel
    Friend WithEvents Cms_Filtros As ContextMenuStrip
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Filtro_Limpar As ToolStripButton
    Friend WithEvents Dwg_Ramal_Ligacao As DataGridView
    Friend WithEvents Dwg_Eq_Medidor As DataGridView
    Friend WithEvents Dwg_Un_Consumidor As DataGridView
    Friend WithEvents Dwg_Ponto_Notavel As DataGridView
    Friend WithEvents Dwg_Eq_Seccionador As DataGridView
    Friend WithEvents Dwg_Eq_Regulador As DataGridView
    Friend WithEvents Dwg_Eq_Compensador_Reativo As DataGridView
    Friend WithEvents Dwg_Ponto_Iluminacao As DataGridView
    Friend WithEvents Gbx_Filtros_Padroes As GroupBox
    Friend WithEvents Chk_Filtro_Ponto_Iluminacao As CheckBox
    Friend WithEvents Chk_Filtro_Compensador_Reativo As CheckBox
    Friend WithEvents Chk_Filtro_Regulador As CheckBox
    Friend WithEvents Chk_Filtro_Seccionador As CheckBox
    Friend WithEvents Chk_Filtro_Ponto_Notavel As CheckBox
    Friend WithEvents Chk_Filtro_Ramal_Ligacao As CheckBox
    Friend WithEvents Chk_Filtro_Medidor As CheckBox
    Friend WithEvents Chk_Filtro_Consumidor As CheckBox
    Friend WithEvents Chk_Filtro_Transformador As CheckBox
    Friend WithEvents Chk_Filtro_Redes As CheckBox
    Friend WithEvents Gbx_Filtros_Periodo As GroupBox
    Friend WithEvents Dtp_Dt_Inicio As DateTimePicker
    Friend WithEvents Lbl_Dt_Termino As Label
    Friend WithEvents Lbl_Dt_Inicio As Label
    Friend WithEvents Dtp_Dt_Termino As DateTimePicker
    Friend WithEvents Tcl_Dados_Tpg_Segmento_Baixa_Tensao As TabPage
    Friend WithEvents Dwg_Segmento_Baixa_Tensao As DataGridView
End Class
