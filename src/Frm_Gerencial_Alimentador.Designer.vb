<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Gerencial_Alimentador
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Ttp_Text_Help = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tsp_Tools_Bars = New System.Windows.Forms.ToolStrip()
        Me.Tsp_Tools_Bars_Tsb_Process = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Tools_Bars_Tsb_Closed = New System.Windows.Forms.ToolStripButton()
        Me.Sts_Status_Bars = New System.Windows.Forms.StatusStrip()
        Me.Sts_Status_Bars_Tssp_Progress_Bars = New System.Windows.Forms.ToolStripProgressBar()
        Me.Sts_Status_Bars_Tssl_Percentage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Sts_Status_Bars_Tssl_Information = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Pnl_Manager = New System.Windows.Forms.Panel()
        Me.Tlp_Manager = New System.Windows.Forms.TableLayoutPanel()
        Me.Tcl_Manager = New System.Windows.Forms.TabControl()
        Me.Tcl_Manager_Tpl_Energy = New System.Windows.Forms.TabPage()
        Me.Tcl_Manager_Tpl_Generation = New System.Windows.Forms.TabPage()
        Me.Tlp_Filters = New System.Windows.Forms.TableLayoutPanel()
        Me.Tsp_Tools_Bars_Tsb_Export = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Tools_Bars_Tsb_Print = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Tools_Bars.SuspendLayout()
        Me.Sts_Status_Bars.SuspendLayout()
        Me.Pnl_Manager.SuspendLayout()
        Me.Tlp_Manager.SuspendLayout()
        Me.Tcl_Manager.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ttp_Text_Help
        '
        Me.Ttp_Text_Help.AutoPopDelay = 5000
        Me.Ttp_Text_Help.InitialDelay = 1000
        Me.Ttp_Text_Help.ReshowDelay = 500
        Me.Ttp_Text_Help.ShowAlways = True
        '
        'Tsp_Tools_Bars
        '
        Me.Tsp_Tools_Bars.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Tools_Bars.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Tsp_Tools_Bars.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsp_Tools_Bars_Tsb_Process, Me.Tsp_Tools_Bars_Tsb_Closed, Me.Tsp_Tools_Bars_Tsb_Export, Me.Tsp_Tools_Bars_Tsb_Print})
        Me.Tsp_Tools_Bars.Location = New System.Drawing.Point(0, 0)
        Me.Tsp_Tools_Bars.Name = "Tsp_Tools_Bars"
        Me.Tsp_Tools_Bars.Size = New System.Drawing.Size(933, 54)
        Me.Tsp_Tools_Bars.TabIndex = 0
        Me.Tsp_Tools_Bars.Text = "ToolStrip1"
        '
        'Tsp_Tools_Bars_Tsb_Process
        '
        Me.Tsp_Tools_Bars_Tsb_Process.Image = Global.Falcon_Ger.My.Resources.Resources.process32x32
        Me.Tsp_Tools_Bars_Tsb_Process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Tools_Bars_Tsb_Process.Name = "Tsp_Tools_Bars_Tsb_Process"
        Me.Tsp_Tools_Bars_Tsb_Process.Size = New System.Drawing.Size(61, 51)
        Me.Tsp_Tools_Bars_Tsb_Process.Text = "&Processar"
        Me.Tsp_Tools_Bars_Tsb_Process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tsp_Tools_Bars_Tsb_Process.ToolTipText = "Salvar Comando"
        '
        'Tsp_Tools_Bars_Tsb_Closed
        '
        Me.Tsp_Tools_Bars_Tsb_Closed.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Tsp_Tools_Bars_Tsb_Closed.Image = Global.Falcon_Ger.My.Resources.Resources.home
        Me.Tsp_Tools_Bars_Tsb_Closed.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Tools_Bars_Tsb_Closed.Name = "Tsp_Tools_Bars_Tsb_Closed"
        Me.Tsp_Tools_Bars_Tsb_Closed.Size = New System.Drawing.Size(46, 51)
        Me.Tsp_Tools_Bars_Tsb_Closed.Text = "&Fechar"
        Me.Tsp_Tools_Bars_Tsb_Closed.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Sts_Status_Bars
        '
        Me.Sts_Status_Bars.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sts_Status_Bars_Tssp_Progress_Bars, Me.Sts_Status_Bars_Tssl_Percentage, Me.Sts_Status_Bars_Tssl_Information})
        Me.Sts_Status_Bars.Location = New System.Drawing.Point(0, 494)
        Me.Sts_Status_Bars.Name = "Sts_Status_Bars"
        Me.Sts_Status_Bars.Size = New System.Drawing.Size(933, 25)
        Me.Sts_Status_Bars.TabIndex = 2
        Me.Sts_Status_Bars.Text = "StatusStrip1"
        '
        'Sts_Status_Bars_Tssp_Progress_Bars
        '
        Me.Sts_Status_Bars_Tssp_Progress_Bars.Name = "Sts_Status_Bars_Tssp_Progress_Bars"
        Me.Sts_Status_Bars_Tssp_Progress_Bars.Size = New System.Drawing.Size(450, 19)
        '
        'Sts_Status_Bars_Tssl_Percentage
        '
        Me.Sts_Status_Bars_Tssl_Percentage.AutoSize = False
        Me.Sts_Status_Bars_Tssl_Percentage.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Sts_Status_Bars_Tssl_Percentage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Sts_Status_Bars_Tssl_Percentage.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sts_Status_Bars_Tssl_Percentage.Margin = New System.Windows.Forms.Padding(2, 3, 0, 2)
        Me.Sts_Status_Bars_Tssl_Percentage.Name = "Sts_Status_Bars_Tssl_Percentage"
        Me.Sts_Status_Bars_Tssl_Percentage.Size = New System.Drawing.Size(50, 20)
        Me.Sts_Status_Bars_Tssl_Percentage.Text = "100%"
        '
        'Sts_Status_Bars_Tssl_Information
        '
        Me.Sts_Status_Bars_Tssl_Information.AutoSize = False
        Me.Sts_Status_Bars_Tssl_Information.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.Sts_Status_Bars_Tssl_Information.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Sts_Status_Bars_Tssl_Information.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Sts_Status_Bars_Tssl_Information.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.Sts_Status_Bars_Tssl_Information.Name = "Sts_Status_Bars_Tssl_Information"
        Me.Sts_Status_Bars_Tssl_Information.Size = New System.Drawing.Size(404, 20)
        Me.Sts_Status_Bars_Tssl_Information.Spring = True
        Me.Sts_Status_Bars_Tssl_Information.Text = "Processando"
        Me.Sts_Status_Bars_Tssl_Information.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pnl_Manager
        '
        Me.Pnl_Manager.Controls.Add(Me.Tlp_Manager)
        Me.Pnl_Manager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_Manager.Location = New System.Drawing.Point(0, 54)
        Me.Pnl_Manager.Name = "Pnl_Manager"
        Me.Pnl_Manager.Padding = New System.Windows.Forms.Padding(10)
        Me.Pnl_Manager.Size = New System.Drawing.Size(933, 440)
        Me.Pnl_Manager.TabIndex = 1
        '
        'Tlp_Manager
        '
        Me.Tlp_Manager.ColumnCount = 2
        Me.Tlp_Manager.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 179.0!))
        Me.Tlp_Manager.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Manager.Controls.Add(Me.Tcl_Manager, 1, 0)
        Me.Tlp_Manager.Controls.Add(Me.Tlp_Filters, 0, 0)
        Me.Tlp_Manager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tlp_Manager.Location = New System.Drawing.Point(10, 10)
        Me.Tlp_Manager.Name = "Tlp_Manager"
        Me.Tlp_Manager.Padding = New System.Windows.Forms.Padding(6)
        Me.Tlp_Manager.RowCount = 1
        Me.Tlp_Manager.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Manager.Size = New System.Drawing.Size(913, 420)
        Me.Tlp_Manager.TabIndex = 0
        '
        'Tcl_Manager
        '
        Me.Tcl_Manager.Controls.Add(Me.Tcl_Manager_Tpl_Energy)
        Me.Tcl_Manager.Controls.Add(Me.Tcl_Manager_Tpl_Generation)
        Me.Tcl_Manager.Location = New System.Drawing.Point(188, 9)
        Me.Tcl_Manager.Name = "Tcl_Manager"
        Me.Tcl_Manager.SelectedIndex = 0
        Me.Tcl_Manager.Size = New System.Drawing.Size(154, 131)
        Me.Tcl_Manager.TabIndex = 1
        '
        'Tcl_Manager_Tpl_Energy
        '
        Me.Tcl_Manager_Tpl_Energy.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Manager_Tpl_Energy.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Manager_Tpl_Energy.Name = "Tcl_Manager_Tpl_Energy"
        Me.Tcl_Manager_Tpl_Energy.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Manager_Tpl_Energy.Size = New System.Drawing.Size(146, 103)
        Me.Tcl_Manager_Tpl_Energy.TabIndex = 0
        Me.Tcl_Manager_Tpl_Energy.Text = "Energias"
        '
        'Tcl_Manager_Tpl_Generation
        '
        Me.Tcl_Manager_Tpl_Generation.BackColor = System.Drawing.SystemColors.Control
        Me.Tcl_Manager_Tpl_Generation.Location = New System.Drawing.Point(4, 24)
        Me.Tcl_Manager_Tpl_Generation.Name = "Tcl_Manager_Tpl_Generation"
        Me.Tcl_Manager_Tpl_Generation.Padding = New System.Windows.Forms.Padding(3)
        Me.Tcl_Manager_Tpl_Generation.Size = New System.Drawing.Size(146, 103)
        Me.Tcl_Manager_Tpl_Generation.TabIndex = 1
        Me.Tcl_Manager_Tpl_Generation.Text = "GD"
        '
        'Tlp_Filters
        '
        Me.Tlp_Filters.ColumnCount = 1
        Me.Tlp_Filters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Filters.Location = New System.Drawing.Point(9, 9)
        Me.Tlp_Filters.Name = "Tlp_Filters"
        Me.Tlp_Filters.RowCount = 2
        Me.Tlp_Filters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.Tlp_Filters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Tlp_Filters.Size = New System.Drawing.Size(157, 384)
        Me.Tlp_Filters.TabIndex = 0
        '
        'Tsp_Tools_Bars_Tsb_Export
        '
        Me.Tsp_Tools_Bars_Tsb_Export.Image = Global.Falcon_Ger.My.Resources.Resources.Excel32x32
        Me.Tsp_Tools_Bars_Tsb_Export.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Tools_Bars_Tsb_Export.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Tools_Bars_Tsb_Export.Name = "Tsp_Tools_Bars_Tsb_Export"
        Me.Tsp_Tools_Bars_Tsb_Export.Size = New System.Drawing.Size(55, 51)
        Me.Tsp_Tools_Bars_Tsb_Export.Text = "E&xportar"
        Me.Tsp_Tools_Bars_Tsb_Export.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tsp_Tools_Bars_Tsb_Print
        '
        Me.Tsp_Tools_Bars_Tsb_Print.Image = Global.Falcon_Ger.My.Resources.Resources.Impressora32x32
        Me.Tsp_Tools_Bars_Tsb_Print.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Tools_Bars_Tsb_Print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Tools_Bars_Tsb_Print.Name = "Tsp_Tools_Bars_Tsb_Print"
        Me.Tsp_Tools_Bars_Tsb_Print.Size = New System.Drawing.Size(57, 51)
        Me.Tsp_Tools_Bars_Tsb_Print.Text = "&Imprimir"
        Me.Tsp_Tools_Bars_Tsb_Print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Frm_Gerencial_Alimentador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(933, 519)
        Me.Controls.Add(Me.Pnl_Manager)
        Me.Controls.Add(Me.Sts_Status_Bars)
        Me.Controls.Add(Me.Tsp_Tools_Bars)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Gerencial_Alimentador"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerencial Alimentador"
        Me.Tsp_Tools_Bars.ResumeLayout(False)
        Me.Tsp_Tools_Bars.PerformLayout()
        Me.Sts_Status_Bars.ResumeLayout(False)
        Me.Sts_Status_Bars.PerformLayout()
        Me.Pnl_Manager.ResumeLayout(False)
        Me.Tlp_Manager.ResumeLayout(False)
        Me.Tcl_Manager.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Ttp_Text_Help As System.Windows.Forms.ToolTip
    Friend WithEvents Tsp_Tools_Bars As System.Windows.Forms.ToolStrip
    Friend WithEvents Tsp_Tools_Bars_Tsb_Process As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsp_Tools_Bars_Tsb_Closed As System.Windows.Forms.ToolStripButton
    Friend WithEvents Sts_Status_Bars As System.Windows.Forms.StatusStrip
    Friend WithEvents Sts_Status_Bars_Tssp_Progress_Bars As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Sts_Status_Bars_Tssl_Percentage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Sts_Status_Bars_Tssl_Information As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Pnl_Manager As System.Windows.Forms.Panel
    Friend WithEvents Tcl_Manager As System.Windows.Forms.TabControl
    Friend WithEvents Tcl_Manager_Tpl_Energy As System.Windows.Forms.TabPage
    Friend WithEvents Tcl_Manager_Tpl_Generation As System.Windows.Forms.TabPage
    Friend WithEvents Tlp_Manager As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tlp_Filters As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Tsp_Tools_Bars_Tsb_Export As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsp_Tools_Bars_Tsb_Print As System.Windows.Forms.ToolStripButton
End Class
