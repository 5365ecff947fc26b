<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Gerencial_Un_Transformador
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
        Me.tt_TextoAjuda = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tsp_Barra_Opcoes = New System.Windows.Forms.ToolStrip()
        Me.Tsp_Barra_Opcoes_Tsb_Gerar = New System.Windows.Forms.ToolStripButton()
        Me.Tsp_Barra_Opcoes_Tss_Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tsp_Barra_Opcoes_Tsb_Fechar = New System.Windows.Forms.ToolStripButton()
        Me.Gbx_Filter = New System.Windows.Forms.GroupBox()
        Me.Rbt_Sem_Carga = New System.Windows.Forms.RadioButton()
        Me.Rbt_Com_Carga = New System.Windows.Forms.RadioButton()
        Me.Tsp_Barra_Opcoes.SuspendLayout()
        Me.Gbx_Filter.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tsp_Barra_Opcoes
        '
        Me.Tsp_Barra_Opcoes.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Tsp_Barra_Opcoes.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.Tsp_Barra_Opcoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsp_Barra_Opcoes_Tsb_Gerar, Me.Tsp_Barra_Opcoes_Tss_Separator1, Me.Tsp_Barra_Opcoes_Tsb_Fechar})
        Me.Tsp_Barra_Opcoes.Location = New System.Drawing.Point(0, 0)
        Me.Tsp_Barra_Opcoes.Name = "Tsp_Barra_Opcoes"
        Me.Tsp_Barra_Opcoes.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Tsp_Barra_Opcoes.Size = New System.Drawing.Size(251, 54)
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
        'Tsp_Barra_Opcoes_Tsb_Fechar
        '
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Image = My.Resources.Resources.home
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Name = "Tsp_Barra_Opcoes_Tsb_Fechar"
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Size = New System.Drawing.Size(46, 51)
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.Text = "&Fechar"
        Me.Tsp_Barra_Opcoes_Tsb_Fechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Gbx_Filter
        '
        Me.Gbx_Filter.Controls.Add(Me.Rbt_Sem_Carga)
        Me.Gbx_Filter.Controls.Add(Me.Rbt_Com_Carga)
        Me.Gbx_Filter.Location = New System.Drawing.Point(12, 71)
        Me.Gbx_Filter.Name = "Gbx_Filter"
        Me.Gbx_Filter.Size = New System.Drawing.Size(210, 57)
        Me.Gbx_Filter.TabIndex = 7
        Me.Gbx_Filter.TabStop = False
        Me.Gbx_Filter.Text = "Filtro"
        '
        'Rbt_Sem_Carga
        '
        Me.Rbt_Sem_Carga.AutoSize = True
        Me.Rbt_Sem_Carga.Checked = True
        Me.Rbt_Sem_Carga.Location = New System.Drawing.Point(6, 22)
        Me.Rbt_Sem_Carga.Name = "Rbt_Sem_Carga"
        Me.Rbt_Sem_Carga.Size = New System.Drawing.Size(82, 19)
        Me.Rbt_Sem_Carga.TabIndex = 1
        Me.Rbt_Sem_Carga.TabStop = True
        Me.Rbt_Sem_Carga.Text = "Sem Carga"
        Me.Rbt_Sem_Carga.UseVisualStyleBackColor = True
        '
        'Rbt_Com_Carga
        '
        Me.Rbt_Com_Carga.AutoSize = True
        Me.Rbt_Com_Carga.Location = New System.Drawing.Point(94, 22)
        Me.Rbt_Com_Carga.Name = "Rbt_Com_Carga"
        Me.Rbt_Com_Carga.Size = New System.Drawing.Size(85, 19)
        Me.Rbt_Com_Carga.TabIndex = 0
        Me.Rbt_Com_Carga.Text = "Com Carga"
        Me.Rbt_Com_Carga.UseVisualStyleBackColor = True
        '
        'Frm_Gerencial_Un_Transformador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(251, 137)
        Me.Controls.Add(Me.Gbx_Filter)
        Me.Controls.Add(Me.Tsp_Barra_Opcoes)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Gerencial_Un_Transformador"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerencial Unidade Transformador"
        Me.Tsp_Barra_Opcoes.ResumeLayout(False)
        Me.Tsp_Barra_Opcoes.PerformLayout()
        Me.Gbx_Filter.ResumeLayout(False)
        Me.Gbx_Filter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tt_TextoAjuda As System.Windows.Forms.ToolTip
    Friend WithEvents Tsp_Barra_Opcoes As System.Windows.Forms.ToolStrip
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Gerar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tsp_Barra_Opcoes_Tss_Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tsp_Barra_Opcoes_Tsb_Fechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Gbx_Filter As System.Windows.Forms.GroupBox
    Friend WithEvents Rbt_Sem_Carga As System.Windows.Forms.RadioButton
    Friend WithEvents Rbt_Com_Carga As System.Windows.Forms.RadioButton
End Class
