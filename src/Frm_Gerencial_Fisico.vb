Imports Falcon_Sup
Imports Falcon_Dic
Imports Falcon_Dic.Clas_Objetos

''' <summary>
''' Summarises the physical network, one tab per table. The per-tab arrays below are indexed by each
''' page's TabIndex, which the designer sets from 0 to 10 in the same order the pages are added.
''' Apply_Filter indexes the same arrays by SelectedIndex, so a page's TabIndex must keep matching
''' its position in TabPages.
''' </summary>
Public Class Frm_Gerencial_Fisico

    '================================================================================
    '   DECLARAÇÃO DE PROPRIEDADES
    '================================================================================
    '''<summary>
    ''' Declara o nome do Método caso a janela seja aberta por um formulário "pai"
    '''</summary> 
    Private istr_Method_Exclude_Form_List As String = String.Empty

    '''<summary>
    ''' Retorna dados de alimentadores da Base
    '''</summary>
    Private istr_Feed(,) As String = Nothing

    '''<summary>
    ''' Armazenamento do critério dos filtros
    '''</summary>
    Private istr_criterions() As String = Nothing

    '''<summary>
    ''' Armazenamento do critério padrão para os filtros
    '''</summary>
    Private istr_criterions_default() As String = Nothing

    '''<summary>
    ''' Armazena o período de referência de Início / Instalação
    '''</summary>
    Private istr_period_install() As String = Nothing

    '''<summary>
    ''' Armazena o período de referência de Fim / Retirada
    '''</summary>
    Private istr_period_disabled() As String = Nothing

    '''<summary>
    ''' Construtor da janela
    '''</summary>
    ''' <param name="Method_Exclude_Form_List">Nome do método de recarga da lista na janela pai</param>
    Public Sub New(Optional Method_Exclude_Form_List As String = "")

        ' Esta chamada é exigida pelo designer.
        InitializeComponent()

        ' Add qualquer inicialização após a chamada InitializeComponent().
        Me.istr_Method_Exclude_Form_List = Method_Exclude_Form_List

    End Sub

    '================================================================================
    '   DECLARAÇÃO DE MÉTODOS DE PROCEDIMENTOS
    '        - Inicialização dos DataGridView
    '================================================================================
    '''<summary>
    ''' Inicializa a grid de segmentos de média tensão
    '''</summary>
    Private Sub Initialize_Dwg_Segmento_Media_Tensao()

        ' Fields, headers and the letter codes are parallel arrays: one entry per column, same
        ' length, same order. istr_Feed must already be loaded, which Load does before the first
        ' call.
        Mod_Datagridview.Initialize_DataGridView(Dwg_Segmento_Media_Tensao,
                                                 New String() _
                                                 {"ds_proprietario",
                                                  "ds_condutor_formacao",
                                                  "ds_regiao",
                                                  "id_dynamic", "vl_total"},
                                                 New String() {"Posse",
                                                               "Rede",
                                                               "Perím.",
                                                               "Dynamic",
                                                               "Total (Km)"},
                                                 New String() {"E",
                                                               "E",
                                                               "E",
                                                               "C",
                                                               "D"},
                                                 istr_Feed)

    End Sub

    '''<summary>
    ''' Inicializa a grid de segmentos de baixa tensão
    '''</summary>
    Private Sub Initialize_Dwg_Segmento_Baixa_Tensao()

        ' Same column set as the medium voltage grid; only the target grid differs.
        Mod_Datagridview.Initialize_DataGridView(Dwg_Segmento_Baixa_Tensao,
                                                 New String() _
                                                 {"ds_proprietario",
                                                  "ds_condutor_formacao",
                                                  "ds_regiao",
                                                  "id_dynamic", "vl_total"},
                                                 New String() {"Posse",
                                                               "Rede",
                                                               "Perím.",
                                                               "Dynamic",
                                                               "Total (Km)"},
                                                 New String() {"E",
                                                               "E",
                                                               "E",
                                                               "C",
                                                               "D"},
                                                 istr_Feed)

    End Sub

    '''<summary>
    ''' Inicializa as grids de transformadores
    '''</summary>
    Private Sub Initialize_Dwg_Eq_Transformador()

        '-> Inicializa a grid de potência de transformadores
        Mod_Datagridview.Initialize_DataGridView(Dwg_Eq_Transformador_Potencia,
                                                 New String() _
                                                 {"ds_proprietario",
                                                  "ds_tipo_transformador",
                                                  "ds_regiao",
                                                  "id_dynamic", "vl_total"},
                                                 New String() {"Posse",
                                                               "Tipo",
                                                               "Perím.",
                                                               "Dynamic",
                                                               "Total (kVA)"},
                                                 New String() {"E",
                                                               "E",
                                                               "E",
                                                               "C",
                                                               "D"},
                                                 istr_Feed)

        '-> Inicializa a grid de quantidade de transformadores
        Mod_Datagridview.Initialize_DataGridView(Dwg_Eq_Transformador_Quantidade,
                                                 New String() _
                                                 {"ds_proprietario",
                                                  "ds_tipo_transformador",
                                                  "ds_regiao",
                                                  "id_dynamic",
                                                  "qt_total"},
                                                 New String() {"Posse",
                                                               "Tipo",
                                                               "Perím.",
                                                               "Dynamic",
                                                               "Total (Qtd)"},
                                                 New String() {"E",
                                                               "E",
                                                               "E",
                                                               "C",
                                                               "D"},
                                                 istr_Feed)

    End Sub

    '''<summary>
    ''' Inicializa a grid de consumidores
    '''</summary>
    Private Sub Initialize_Dwg_Un_Consumidor()

        ' Unlike the other grids, the second letter code here is "C" rather than "E".
        Mod_Datagridview.Initialize_DataGridView(Dwg_Un_Consumidor,
                                                 New String() _
                                                 {"sg_tipo_classe",
                                                  "sg_tipo_grupo_tensao",
                                                  "ds_regiao",
                                                  "id_dynamic",
                                                  "qt_total"},
                                                 New String() {"Tipo",
                                                               "Grupo",
                                                               "Perím.",
                                                               "Dynamic",
                                                               "Total (Qtd)"},
                                                 New String() {"E",
                                                               "C",
                                                               "E",
                                                               "C",
                                                               "D"},
                                                 istr_Feed)

    End Sub

    '''<summary>
    ''' Inicializa a grid de medidores
    '''</summary>
    Private Sub Initialize_Dwg_Eq_Medidor()

        ' Field, header and code arrays must stay the same length, five entries each.
        Mod_Datagridview.Initialize_DataGridView(Dwg_Eq_Medidor,
                                                 New String() _
                                                 {"ds_tipo_eq_medidor",
                                                  "sg_tipo_fases_polos",
                                                  "ds_regiao",
                                                  "id_dynamic",
                                                  "qt_total"},
                                                 New String() {"Tipo",
                                                               "Polos",
                                                               "Perím.",
                                                               "Dynamic",
                                                               "Total (Qtd)"},
                                                 New String() {"E",
                                                               "E",
                                                               "E",
                                                               "C",
                                                               "D"},
                                                 istr_Feed)

    End Sub

    '''<summary>
    ''' Inicializa a grid de ramal de ligação
    '''</summary>
    Private Sub Initialize_Dwg_Ramal_Ligacao()

        ' Shares the field list of the network segment grids.
        Mod_Datagridview.Initialize_DataGridView(Dwg_Ramal_Ligacao,
                                                 New String() _
                                                 {"ds_proprietario",
                                                  "ds_condutor_formacao",
                                                  "ds_regiao",
                                                  "id_dynamic", "vl_total"},
                                                 New String() {"Posse",
                                                               "Tipo",
                                                               "Perím.",
                                                               "Dynamic",
                                                               "Total (Km)"},
                                                 New String() {"E",
                                                               "E",
                                                               "E",
                                                               "C",
                                                               "D"},
                                                 istr_Feed)

    End Sub

    '''<summary>
    ''' Inicializa a grid de ponto notável
    '''</summary>
    Private Sub Initialize_Dwg_Ponto_Notavel()

        Initialize_Dwg_Owner_Type(Dwg_Ponto_Notavel, "ds_tipo_ponto_notavel")

    End Sub

    '''<summary>
    ''' Inicializa a grid de seccionador
    '''</summary>
    Private Sub Initialize_Dwg_Eq_Seccionador()

        Initialize_Dwg_Owner_Type(Dwg_Eq_Seccionador, "ds_tipo_eq_seccionador")

    End Sub

    '''<summary>
    ''' Inicializa a grid de regulador de tensão
    '''</summary>
    Private Sub Initialize_Dwg_Eq_Regulador()

        Initialize_Dwg_Owner_Type(Dwg_Eq_Regulador, "ds_tipo_eq_regulador")

    End Sub

    '''<summary>
    ''' Inicializa a grid de compensador reativo
    '''</summary>
    Private Sub Initialize_Dwg_Eq_Compensador_Reativo()

        Initialize_Dwg_Owner_Type(Dwg_Eq_Compensador_Reativo, "ds_tipo_eq_compensador_reativo")

    End Sub

    '''<summary>
    ''' Inicializa a grid de ponto de iluminação
    '''</summary>
    Private Sub Initialize_Dwg_Ponto_Iluminacao()

        Initialize_Dwg_Owner_Type(Dwg_Ponto_Iluminacao, "ds_tipo_lampada")

    End Sub

    '''<summary>
    ''' Inicializa uma grid de quantidades por posse, tipo, perímetro e alimentador
    '''</summary>
    Private Sub Initialize_Dwg_Owner_Type(ByVal DataGridView_Owner As DataGridView, ByVal Type_Column As String)

        Mod_Datagridview.Initialize_DataGridView(DataGridView_Owner,
                                                 New String() _
                                                 {"ds_proprietario",
                                                  Type_Column,
                                                  "ds_regiao",
                                                  "id_dynamic",
                                                  "qt_total"},
                                                 New String() {"Posse",
                                                               "Tipo",
                                                               "Perím.",
                                                               "Dynamic",
                                                               "Total (Qtd)"},
                                                 New String() {"E",
                                                               "E",
                                                               "E",
                                                               "C",
                                                               "D"},
                                                 istr_Feed)

    End Sub

    '================================================================================
    '   DECLARAÇÃO DE MÉTODOS DE CONTROLES GERAIS
    '
    '   ACTIVATED: Gerencial_Fisico_Load
    '              Gerencial_Fisico_FormClosed
    '              Gerencial_Fisico_FormClosing
    '              Gerencial_Fisico_KeyDown
    '================================================================================
    '''<summary>
    ''' ACTIVATED: Load
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    ''' <remarks>
    ''' Acionado: Ao carregar o formulário
    ''' </remarks>
    Private Sub Frm_Gerencial_Fisico_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only when the form was opened with an owner; a form shown without one keeps its own
        ' icon.
        If Owner IsNot Nothing Then Me.Icon = Owner.Icon

        ' The start date comes from Clas_MySQL.Get_Date_Hour_MySQL, not the local clock. Setting
        ' Value also raises ValueChanged, which sends a {Right} keystroke to whatever has focus.
        Dtp_Dt_Inicio.Value = Clas_MySQL.Get_Date_Hour_MySQL()

        ' Derives the end picker from the start picker.
        Mod_Head.Get_Period_Between_DateTimePicker(Dtp_Dt_Inicio, Dtp_Dt_Termino, 0)

        '-> Carrega os alimentadores da base que será usada como filtro
        istr_Feed = Mod_Query.Load_Feeder()

        '-> Redimensiona as variáveis de critério e período, uma posição por aba
        ReDim istr_criterions(Tcl_Dados.TabCount - 1)
        ' Each array gets one slot per tab (TabCount - 1 is the upper bound), so adding or
        ' removing a tab page resizes them automatically.
        ReDim istr_criterions_default(Tcl_Dados.TabCount - 1)
        ReDim istr_period_install(Tcl_Dados.TabCount - 1)
        ReDim istr_period_disabled(Tcl_Dados.TabCount - 1)

        '-> Inicializa as variáveis de filtro e período de cada aba
        For Cont_Tab = istr_criterions.GetLowerBound(0) To istr_criterions.GetUpperBound(0)

            ' Every slot starts as an empty string, not Nothing, because Get_Criterion calls Trim
            ' and Contains on these values.
            istr_criterions(Cont_Tab) = ""
            istr_criterions_default(Cont_Tab) = ""
            istr_period_install(Cont_Tab) = ""
            istr_period_disabled(Cont_Tab) = ""

        Next

        '   Inicializa as grids
        Initialize_Dwg_Segmento_Media_Tensao()
        ' Each initializer reads istr_Feed, so these calls must stay after Load_Feeder.
        Initialize_Dwg_Segmento_Baixa_Tensao()
        Initialize_Dwg_Eq_Transformador()
        Initialize_Dwg_Un_Consumidor()
        Initialize_Dwg_Eq_Medidor()
        Initialize_Dwg_Ramal_Ligacao()
        Initialize_Dwg_Ponto_Notavel()
        Initialize_Dwg_Eq_Seccionador()
        Initialize_Dwg_Eq_Regulador()
        Initialize_Dwg_Eq_Compensador_Reativo()
        Initialize_Dwg_Ponto_Iluminacao()

        ' Needs the criterion arrays sized above and reads the designer's checkbox states, all
        ' checked at start.
        Filters_Default()

        ' Runs after both pickers are set because it reads their values. Gerar and Apply_Filter
        ' call it again, so the dates picked later are the ones applied.
        Set_Period()

    End Sub

    '''<summary>
    ''' ACTIVATED: FormClosed
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    ''' <remarks>
    ''' Acionado: Ao ocorrer o evento de fechamento
    ''' </remarks>
    Private Sub Frm_Gerencial_Fisico_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        '-> Traz o form pai para o foco novamente se estiver aberto
        If Owner IsNot Nothing Then Owner.BringToFront()

        '-> Destroy o formulário filho liberando os recursos
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' When the form closes with an owner and a method name was given, that method is called by
    ''' name on the owner, with this form as its only argument. CallByName resolves it at run time,
    ''' so a misspelled name or a wrong signature raises MissingMemberException here.
    ''' </summary>
    Private Sub Frm_Gerencial_Fisico_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        '-> Verifica se a janela pai está aberta
        If Owner IsNot Nothing AndAlso istr_Method_Exclude_Form_List.Trim.Length > 0 Then

            '-> Executa o método de recarga da lista
            CallByName(Owner, istr_Method_Exclude_Form_List, CallType.Method, Me)

        End If

    End Sub

    '''<summary>
    ''' ACTIVATED: KeyDown
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    ''' <remarks>
    ''' Acionado: Ao ocorrer o evento do uso de tecla digitada
    ''' </remarks>
    Private Sub Frm_Gerencial_Fisico_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        '-> Verifica se a tecla digitada é a tecla de controle
        If e.Control = True Then

            '-> Define que ação será tomada para a tecla especificada
            Select Case e.KeyCode

                '-> "G": GERAR -> Ctrl + G
                Case Keys.G
                    ' KeyPreview is on, so the form sees the key first; suppressing it keeps the
                    ' focused control from also handling Ctrl+G.
                    e.SuppressKeyPress = True

                    Tsp_Barra_Opcoes_Tsb_Gerar.PerformClick()

                '-> "X": EXPORTAR -> Ctrl + X
                Case Keys.X
                    ' Suppressed so Ctrl+X reaches only the export button, not the focused
                    ' control.
                    e.SuppressKeyPress = True

                    Tsp_Barra_Opcoes_Tsb_Exportar.PerformClick()

                '-> "I": IMPRIMIR -> Ctrl + I
                Case Keys.I
                    e.SuppressKeyPress = True

                    ' The print button is hidden in the designer.
                    Tsp_Barra_Opcoes_Tsb_Imprimir.PerformClick()

                '-> "L": LIMPAR FILTROS -> Ctrl + L
                Case Keys.L
                    e.SuppressKeyPress = True

                    ' Resets the checkboxes and user criteria through the Limpar click handler.
                    Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.PerformClick()

                '-> "F": FECHAR FORMULÁRIO -> Ctrl + F
                Case Keys.F
                    e.SuppressKeyPress = True

                    Tsp_Barra_Opcoes_Tsb_Fechar.PerformClick()

                '-> Outras ações:
                Case Keys.H
                ' H, J and K match but run nothing, and their key press is not suppressed.
                Case Keys.J
                Case Keys.K

            End Select

        Else

            '-> Verifica se a tecla não é de controle
            '-> Define que ação será tomada para a tecla especificada
            Select Case e.KeyCode

                '-> "ESC": Cancela a digitação do texto da célula e fecha o formulário
                Case Keys.Escape
                    ' Suppressed before closing so the focused control does not also act on
                    ' Escape.
                    e.SuppressKeyPress = True

                    '-> Fecha o formulário
                    Tsp_Barra_Opcoes_Tsb_Fechar.PerformClick()

                '-> "ENTER": Pula para o próximo controle
                Case Keys.Enter
                    e.SuppressKeyPress = True

                    ' With wrap set to False, Enter stops at the last tab stop instead of cycling
                    ' back to the first control.
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, False)

            End Select

        End If

    End Sub

    '================================================================================
    '   DECLARAÇÃO DE MÉTODOS DE CONTROLES ESPECÍFICOS
    '
    '   ACTIVATED: Gerencial_Fisico_TSBTN_Click
    '              Gerencial_Fisico_Filters_Click
    '================================================================================
    '''<summary>
    ''' ACTIVATED: TSBTN_Click
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    ''' <remarks>
    ''' Acionado: Ao ocorrer o evento
    ''' </remarks>
    Private Sub Tsp_Barra_Opcoes_Tsb_Gerar_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Opcoes_Tsb_Gerar.Click

        '-> Declara o formulário de aguarde...
        Dim Frm_Aguarde_local As Falcon_Sup.Frm_Aguarde = New Falcon_Sup.Frm_Aguarde

        '-> Exibe o formulário de aguarde...
        Frm_Aguarde_local.Show(Me)

        '-> Monta o período de cada aba com as datas escolhidas
        Set_Period()

        '
        '   Segmentos de Média Tensão
        If Chk_Filtro_Redes.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Seg.Média Tensão", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Segmento_Media_Tensao()

            ' The page is found by Name and its TabIndex used as the array slot. With no extra
            ' criterion, Get_Criterion returns the accumulated user filters joined with the
            ' default for that tab.
            Process_Managerial(New DataGridView() {Dwg_Segmento_Media_Tensao},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Segmento_Media_Tensao.Name).TabIndex))

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Seg.Baixa Tensão", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Segmento_Baixa_Tensao()

            ' The Redes checkbox controls both the medium and the low voltage tabs.
            Process_Managerial(New DataGridView() {Dwg_Segmento_Baixa_Tensao},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Name).TabIndex))

        End If

        '
        '   Equipamento de Transformadores
        If Chk_Filtro_Transformador.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Transformadores", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Eq_Transformador()

            ' Both transformer grids, power and quantity, are filled with the same criterion from
            ' the one transformer tab.
            Process_Managerial(New DataGridView() {Dwg_Eq_Transformador_Potencia, Dwg_Eq_Transformador_Quantidade},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Eq_Transformador.Name).TabIndex))

        End If

        '
        '   Unidade de Equipamentos de Consumo
        If Chk_Filtro_Consumidor.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Consumidores", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Un_Consumidor()

            ' The grid is re-initialized before every fill, as in each block above.
            Process_Managerial(New DataGridView() {Dwg_Un_Consumidor},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Un_Consumidor.Name).TabIndex))

        End If

        'Medidor
        If Chk_Filtro_Medidor.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Eq.Medidores", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Eq_Medidor()

            Process_Managerial(New DataGridView() {Dwg_Eq_Medidor},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Eq_Medidor.Name).TabIndex))

        End If

        'Ramal de Ligacao
        If Chk_Filtro_Ramal_Ligacao.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Ramal de Ligação", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Ramal_Ligacao()

            Process_Managerial(New DataGridView() {Dwg_Ramal_Ligacao},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Ramal_Ligacao.Name).TabIndex))

        End If

        'Ponto Notavel
        If Chk_Filtro_Ponto_Notavel.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Ponto Notável", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Ponto_Notavel()

            Process_Managerial(New DataGridView() {Dwg_Ponto_Notavel},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Ponto_Notavel.Name).TabIndex))

        End If

        'Seccionador
        If Chk_Filtro_Seccionador.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Eq.Seccionador", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Eq_Seccionador()

            Process_Managerial(New DataGridView() {Dwg_Eq_Seccionador},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Eq_Seccionador.Name).TabIndex))

        End If

        'Regulador de Tensao
        If Chk_Filtro_Regulador.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Eq.Regulador", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Eq_Regulador()

            Process_Managerial(New DataGridView() {Dwg_Eq_Regulador},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Eq_Regulador.Name).TabIndex))

        End If

        'Compensador Reativo
        If Chk_Filtro_Compensador_Reativo.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Eq.Comp.Reativo", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Eq_Compensador_Reativo()

            Process_Managerial(New DataGridView() {Dwg_Eq_Compensador_Reativo},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Eq_Compensador_Reativo.Name).TabIndex))

        End If

        'Ponto de Iluminacao
        If Chk_Filtro_Ponto_Iluminacao.Checked Then

            '-> Escreve a tarefa a ser realizada
            Frm_Aguarde_local.Upd_Message("Ponto Iluminação", True)

            '-> Inicializa o DataGridview
            Initialize_Dwg_Ponto_Iluminacao()

            Process_Managerial(New DataGridView() {Dwg_Ponto_Iluminacao},
                               Get_Criterion(Tcl_Dados.TabPages(Tcl_Dados_Tpg_Ponto_Iluminacao.Name).TabIndex))

        End If

        '-> Fecha o formulário de aguarde...
        Frm_Aguarde_local.Close()

    End Sub

    '''<summary>
    ''' ACTIVATED: TSBTN_Click
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    ''' <remarks>
    ''' Acionado: Ao ocorrer o evento
    ''' </remarks>
    Private Sub Tsp_Barra_Opcoes_Tsb_Exportar_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Opcoes_Tsb_Exportar.Click
        ' Seven grids from the first six tabs are exported. The Integer(,) needs one {0, 1} row
        ' per grid, in the same order, so it must grow with the grid array.
        Falcon_Dic.Mod_DataGrid.Export_DataGridView_Managerial_Physical_Custom(New DataGridView() {Dwg_Segmento_Media_Tensao,
                                                Dwg_Segmento_Baixa_Tensao,
                                                Dwg_Eq_Transformador_Potencia,
                                                Dwg_Eq_Transformador_Quantidade,
                                                Dwg_Un_Consumidor,
                                                Dwg_Eq_Medidor, Dwg_Ramal_Ligacao},
                                                New Integer(,) {{0, 1}, {0, 1}, {0, 1}, {0, 1}, {0, 1}, {0, 1}, {0, 1}})

    End Sub

    '''<summary>
    ''' ACTIVATED: TSBTN_Click
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    ''' <remarks>
    ''' Acionado: Ao ocorrer o evento
    ''' </remarks>
    Private Sub Tsp_Barra_Opcoes_Tsb_Filtro_Limpar_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.Click

        ' Clears only the user criteria. The default criteria are rebuilt below, and the period
        ' arrays are left as they were.
        For Cont_Tab = istr_criterions.GetLowerBound(0) To istr_criterions.GetUpperBound(0)

            istr_criterions(Cont_Tab) = String.Empty

            Chk_Filtro_Redes.Checked = True
            Chk_Filtro_Ponto_Notavel.Checked = True
            Chk_Filtro_Regulador.Checked = True
            Chk_Filtro_Compensador_Reativo.Checked = True
            Chk_Filtro_Transformador.Checked = True
            Chk_Filtro_Seccionador.Checked = True
            Chk_Filtro_Ponto_Iluminacao.Checked = True
            Chk_Filtro_Consumidor.Checked = True
            Chk_Filtro_Medidor.Checked = True
            Chk_Filtro_Ramal_Ligacao.Checked = True

        Next

        ' Must run after the checkboxes are set back to checked, since every default is built from
        ' a checkbox state.
        Filters_Default()

    End Sub

    '''<summary>
    ''' ACTIVATED: Filter_Click
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    ''' <remarks>
    ''' Acionado: Ao ocorrer o evento
    ''' </remarks>
    Private Sub Chk_Filtro_Default_Click(sender As Object, e As EventArgs) Handles Chk_Filtro_Medidor.Click,
                                                                                   Chk_Filtro_Ramal_Ligacao.Click,
                                                                                   Chk_Filtro_Redes.Click,
                                                                                   Chk_Filtro_Ponto_Notavel.Click,
                                                                                   Chk_Filtro_Regulador.Click,
                                                                                   Chk_Filtro_Compensador_Reativo.Click,
                                                                                   Chk_Filtro_Transformador.Click,
                                                                                   Chk_Filtro_Seccionador.Click,
                                                                                   Chk_Filtro_Ponto_Iluminacao.Click,
                                                                                   Chk_Filtro_Consumidor.Click

        ' The boxes' states are read by Filters_Default, so the default criteria follow each click.
        Filters_Default()

    End Sub

    '''<summary>
    ''' ACTIVATED: TSBTN_Click
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    ''' <remarks>
    ''' Acionado: Ao ocorrer o evento (também por Esc e Ctrl + F)
    ''' </remarks>
    Private Sub Tsp_Barra_Opcoes_Tsb_Fechar_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Opcoes_Tsb_Fechar.Click

        Me.Close()

    End Sub

    '''<summary>
    ''' Aplica o filtro por demanda sob os DataGridView
    '''</summary>
    Public Sub Apply_Filter(ByVal Criterion As String)

        '-> Monta o período de cada aba com as datas escolhidas
        Set_Period()

        ' Rebuilds only the selected tab. The new criterion is appended to that tab's stored
        ' filters and stays there until Limpar is pressed.
        With Tcl_Dados
            ' Compares page names, so this works whichever tab order the designer uses.
            Select Case .SelectedTab.Name

                Case Tcl_Dados_Tpg_Segmento_Media_Tensao.Name

                    Initialize_Dwg_Segmento_Media_Tensao()

                    ' Here the array slot comes from SelectedIndex, while the Gerar handler uses
                    ' the page's TabIndex.
                    Process_Managerial(New DataGridView() {Dwg_Segmento_Media_Tensao},
                                       Get_Criterion(.SelectedIndex, Criterion))

                Case Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Name

                    Initialize_Dwg_Segmento_Baixa_Tensao()

                    Process_Managerial(New DataGridView() {Dwg_Segmento_Baixa_Tensao},
                                       Get_Criterion(.SelectedIndex, Criterion))

                Case Tcl_Dados_Tpg_Eq_Transformador.Name

                    Initialize_Dwg_Eq_Transformador()

                    ' One criterion feeds both transformer grids, as in the Gerar handler.
                    Process_Managerial(New DataGridView() {Dwg_Eq_Transformador_Potencia,
                                                           Dwg_Eq_Transformador_Quantidade},
                                       Get_Criterion(.SelectedIndex, Criterion))

                Case Tcl_Dados_Tpg_Un_Consumidor.Name

                    Initialize_Dwg_Un_Consumidor()

                    Process_Managerial(New DataGridView() {Dwg_Un_Consumidor},
                                       Get_Criterion(.SelectedIndex, Criterion))

                Case Tcl_Dados_Tpg_Eq_Medidor.Name

                    Initialize_Dwg_Eq_Medidor()

                    Process_Managerial(New DataGridView() {Dwg_Eq_Medidor},
                                       Get_Criterion(.SelectedIndex, Criterion))

                Case Tcl_Dados_Tpg_Ramal_Ligacao.Name

                    Initialize_Dwg_Ramal_Ligacao()

                    Process_Managerial(New DataGridView() {Dwg_Ramal_Ligacao},
                                       Get_Criterion(.SelectedIndex, Criterion))
                Case Tcl_Dados_Tpg_Ponto_Notavel.Name

                    Initialize_Dwg_Ponto_Notavel()

                    Process_Managerial(New DataGridView() {Dwg_Ponto_Notavel},
                                       Get_Criterion(.SelectedIndex, Criterion))
                Case Tcl_Dados_Tpg_Eq_Seccionador.Name

                    Initialize_Dwg_Eq_Seccionador()

                    Process_Managerial(New DataGridView() {Dwg_Eq_Seccionador},
                                       Get_Criterion(.SelectedIndex, Criterion))

                Case Tcl_Dados_Tpg_Eq_Regulador.Name

                    Initialize_Dwg_Eq_Regulador()

                    Process_Managerial(New DataGridView() {Dwg_Eq_Regulador},
                                       Get_Criterion(.SelectedIndex, Criterion))

                Case Tcl_Dados_Tpg_Eq_Compensador_Reativo.Name

                    Initialize_Dwg_Eq_Compensador_Reativo()

                    Process_Managerial(New DataGridView() {Dwg_Eq_Compensador_Reativo},
                                       Get_Criterion(.SelectedIndex, Criterion))

                Case Tcl_Dados_Tpg_Ponto_Iluminacao.Name

                    Initialize_Dwg_Ponto_Iluminacao()

                    Process_Managerial(New DataGridView() {Dwg_Ponto_Iluminacao},
                                       Get_Criterion(.SelectedIndex, Criterion))

            End Select
        End With

    End Sub

    '================================================================================
    '   DECLARAÇÃO DE MÉTODOS DE PROCEDIMENTO
    '        - Filters_Default: Define o critério padrão de cada aba
    '        - Set_Period: Define o período de pesquisa de cada aba
    '        - Get_Criterion: Retorna o critério de pesquisa definido para o item
    '================================================================================
    '''<summary>
    ''' Define o critério padrão de cada aba
    '''</summary>
    Private Sub Filters_Default()

        ' An unchecked box leaves that tab's default empty, so no status condition is applied.
        ' Equipment tables also require a non-null unit column, and the status value compared
        ' differs per table (1, 2 or 3). Each fragment ends with a space so it can be concatenated
        ' directly.
        With Tcl_Dados.TabPages

            '
            '   Segmento de Média Tensão
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Segmento_Media_Tensao.Name).TabIndex) =
                If(Chk_Filtro_Redes.Checked, CO_Column_Id_Situacao_Segmento_Media_Tensao &
                                                 " = 1 ", "")

            '
            '   Segmento de Baixa Tensão
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Segmento_Baixa_Tensao.Name).TabIndex) =
                If(Chk_Filtro_Redes.Checked, CO_Column_Id_Situacao_Segmento_Baixa_Tensao &
                                                 " = 1 ", "")
            '
            '   Ponto Notável
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Ponto_Notavel.Name).TabIndex) =
                If(Chk_Filtro_Ponto_Notavel.Checked, CO_Column_Id_Situacao_Ponto_Notavel &
                                                     " = 1 ", "")

            '
            '   Regulador de Tensão
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Eq_Regulador.Name).TabIndex) =
                If(Chk_Filtro_Regulador.Checked, CO_Column_Id_Situacao_Eq_Regulador &
                                                 " = 2 AND " & CO_Column_Id_Un_Regulador & " IS NOT NULL ", "")

            '
            '   Compensador Reativo
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Eq_Compensador_Reativo.Name).TabIndex) =
                              If(Chk_Filtro_Compensador_Reativo.Checked, CO_Column_Id_Situacao_Eq_Compensador_Reativo &
                                                               " = 2 AND " & CO_Column_Id_Un_Compensador_Reativo & " IS NOT NULL ", "")

            '
            '   Eq. de Transformação
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Eq_Transformador.Name).TabIndex) =
                              If(Chk_Filtro_Transformador.Checked, CO_Column_Id_Situacao_Eq_Transformador &
                                                           " = 2 AND " & CO_Column_Id_Un_Transformador & " IS NOT NULL ", "")

            '
            '   Seccionador
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Eq_Seccionador.Name).TabIndex) =
                If(Chk_Filtro_Seccionador.Checked, CO_Column_Id_Situacao_Eq_Seccionador &
                                                                          " = 2 AND " &
                                                   CO_Column_Id_Un_Seccionador & " IS NOT NULL ", "")

            '
            '   Ponto de Iluminação
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Ponto_Iluminacao.Name).TabIndex) =
                If(Chk_Filtro_Ponto_Iluminacao.Checked, CO_Column_Id_Situacao_Ponto_Iluminacao &
                                                        " = 1 ", "")

            '
            '   Un. Consumidora
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Un_Consumidor.Name).TabIndex) =
                If(Chk_Filtro_Consumidor.Checked, CO_Column_Id_Situacao_Un_Consumidor & " = 1 ", "")

            '
            '   Medidor
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Eq_Medidor.Name).TabIndex) =
                If(Chk_Filtro_Medidor.Checked, CO_Column_Id_Situacao_Eq_Medidor & " = 3 ", "")

            '
            '   Ramal de Ligação
            istr_criterions_default(.Item(Tcl_Dados_Tpg_Ramal_Ligacao.Name).TabIndex) =
                If(Chk_Filtro_Ramal_Ligacao.Checked, CO_Column_Id_Situacao_Ramal_Ligacao & " = 1 ", "")

        End With

    End Sub

    '''<summary>
    ''' Determina qual o período será aplicado para as tabelas gerenciais Físicos
    '''</summary>
    Private Sub Set_Period()

        '-> Campos de data que a tabela de cada aba pode possuir
        '-   Instalação: dt_conexao / dt_instalacao
        '-   Retirada: dt_retirado / dt_desligamento
        Dim Bol_Dt_Conexao As Boolean = False
        ' All four flags are reassigned for every tab, so values from the previous tab do not
        ' carry over.
        Dim Bol_Dt_Instalacao As Boolean = False
        Dim Bol_Dt_Retirado As Boolean = False
        Dim Bol_Dt_Desligamento As Boolean = False
        Dim Str_Data_Type As String = String.Empty

        '-> Varre a coleção de abas do TabControl
        For Each tab As TabPage In Tcl_Dados.TabPages

            '-> Verifica se a tabela possui o campo de data de conexão
            Bol_Dt_Conexao = Mod_Structure_Table.Valid_Column_Exists(tab.Name.ToLower.Replace("tcl_dados_tpg_", ""),
                                                   "dt_conexao",
                                                   Clas_Main.Integracao.BD_Falcon)

            '-> Verifica se a tabela possui o campo de data de instalação
            Bol_Dt_Instalacao = Mod_Structure_Table.Valid_Column_Exists(tab.Name.ToLower.Replace("tcl_dados_tpg_", ""),
                                                   "dt_instalacao",
                                                   Clas_Main.Integracao.BD_Falcon)

            '-> Verifica se a tabela possui o campo de data de retirada
            Bol_Dt_Retirado = Mod_Structure_Table.Valid_Column_Exists(tab.Name.ToLower.Replace("tcl_dados_tpg_", ""),
                                                   "dt_retirado",
                                                   Clas_Main.Integracao.BD_Falcon)

            '-> Verifica se a tabela possui o campo de data de desligamento
            Bol_Dt_Desligamento = Mod_Structure_Table.Valid_Column_Exists(tab.Name.ToLower.Replace("tcl_dados_tpg_", ""),
                                                   "dt_desligamento",
                                                   Clas_Main.Integracao.BD_Falcon)

            '-> Verifica se existe os campos de instalação para aplicar o período de exibição
            If Bol_Dt_Conexao OrElse Bol_Dt_Instalacao Then

                ' Connection date takes precedence over installation date when a table has both.
                ' The column is passed here with backticks, but the existence checks above used
                ' the bare name.
                Str_Data_Type = Mod_Structure_Table.Get_Data_Type(tab.Name.ToLower.Replace("tcl_dados_tpg_", ""),
                                              IIf(Bol_Dt_Conexao, "`dt_conexao`", "`dt_instalacao`"),
                                              Clas_Main.Integracao.BD_Falcon)

                '-> Verifica se existe período a ser aplicado e formata o período
                If Dtp_Dt_Inicio.Checked Then

                    ' Builds "(`col` BETWEEN 'start 00:00:00' AND 'end 23:59:59') ", covering both
                    ' whole days. Date & " 00:00:00" turns the date into text and CDate parses it
                    ' back, so this relies on the current culture reading its own short date
                    ' format. The second argument to Set_Date_MySql is True only when the column
                    ' type is exactly "datetime".
                    istr_period_install(tab.TabIndex) = "(" &
                                                        IIf(Bol_Dt_Conexao, "`dt_conexao`", "`dt_instalacao`") & " " &
                                                        "BETWEEN '" &
                                                        Clas_Main.Set_Date_MySql(CDate(Dtp_Dt_Inicio.Value.Date &
                                                                                       " 00:00:00"),
                                                                                 Str_Data_Type = "datetime") &
                                                        "' " &
                                                        "AND '" &
                                                        Clas_Main.Set_Date_MySql(CDate(Dtp_Dt_Termino.Value.Date &
                                                                                       " 23:59:59"),
                                                                                 Str_Data_Type = "datetime") &
                                                        "') "
                Else

                    '-> Se o Dtp_Dt_Inicio não estiver marcado, apenas deverá ser considerado
                    '   o término como referência
                    istr_period_install(tab.TabIndex) = IIf(Bol_Dt_Conexao, "`dt_conexao`", "`dt_instalacao`") & " <= '" &
                                                        Clas_Main.Set_Date_MySql(CDate(Dtp_Dt_Termino.Value.Date &
                                                                                       " 23:59:59"), True) &
                                                        "' "

                End If

            End If

            '-> Verifica se existe os campos de retirada para aplicar o período de exibição
            If Bol_Dt_Retirado OrElse Bol_Dt_Desligamento Then

                ' Removal date takes precedence over disconnection date. Str_Data_Type is
                ' reassigned here, so the installation column's type is not reused.
                Str_Data_Type = Mod_Structure_Table.Get_Data_Type(tab.Name.ToLower.Replace("tcl_dados_tpg_", ""),
                                              IIf(Bol_Dt_Retirado, "`dt_retirado`", "`dt_desligamento`"),
                                              Clas_Main.Integracao.BD_Falcon)

                '-> Verifica se existe período a ser aplicado e formata o período
                If Dtp_Dt_Inicio.Checked Then

                    ' Same shape as the installation range, applied to the removal column. For
                    ' example, day A to day B gives "(`dt_retirado` BETWEEN 'A 00:00:00' AND 'B
                    ' 23:59:59') ".
                    istr_period_disabled(tab.TabIndex) = "(" &
                                                         IIf(Bol_Dt_Retirado, "`dt_retirado`", "`dt_desligamento`") & " " &
                                                        "BETWEEN '" &
                                                        Clas_Main.Set_Date_MySql(CDate(Dtp_Dt_Inicio.Value.Date &
                                                                                       " 00:00:00"),
                                                                                 Str_Data_Type = "datetime") &
                                                        "' " &
                                                        "AND '" &
                                                        Clas_Main.Set_Date_MySql(CDate(Dtp_Dt_Termino.Value.Date &
                                                                                       " 23:59:59"),
                                                                                 Str_Data_Type = "datetime") &
                                                        "') "
                Else

                    '-> Se o Dtp_Dt_Inicio não estiver marcado, apenas deverá ser considerado
                    '   o término como referência
                    istr_period_disabled(tab.TabIndex) = IIf(Bol_Dt_Retirado, "`dt_retirado`", "`dt_desligamento`") & " <= '" &
                                                        Clas_Main.Set_Date_MySql(CDate(Dtp_Dt_Termino.Value.Date &
                                                                                       " 23:59:59"), True) &
                                                        "' "

                End If

            End If

        Next

    End Sub

    '''<summary>
    ''' Retorna o critério formatado
    '''</summary>
    Private Function Get_Criterion(ByVal Tab_Index As Integer,
                                   Optional Criterion As String = "") As String

        ' A blank or whitespace-only criterion adds nothing.
        If Criterion.Trim.Length > 0 Then
            ' The duplicate check is a substring test. Right-clicking the same filter twice does
            ' not append it again, and any criterion already contained inside a longer stored one
            ' is skipped too.
            If Not istr_criterions(Tab_Index).Contains(Criterion.Trim) Then
                ' Conditions accumulate with " AND ". For example, stored "" plus "a = 5" gives "a
                ' = 5"; then adding "b = 7" gives "a = 5 AND b = 7".
                istr_criterions(Tab_Index) &= IIf(istr_criterions(Tab_Index).Trim.Length > 0, " AND ", "") & Criterion
            End If
        End If

        ' The tab's installation and removal periods: a record counts when either of its dates
        ' falls in the period.
        Dim Str_Period As String = istr_period_install(Tab_Index) &
                                   IIf(istr_period_install(Tab_Index).Trim.Length > 0 AndAlso
                                       istr_period_disabled(Tab_Index).Trim.Length > 0, "OR ", "") &
                                   istr_period_disabled(Tab_Index)

        ' Joins user and default criteria and the period, adding " AND " only between non-blank
        ' parts. For example, "a = 5" with default "x = 1 " gives "a = 5 AND x = 1 ", and an empty
        ' user part returns just the default; a period then follows as " AND (period) ".
        Return istr_criterions(Tab_Index) &
               IIf(istr_criterions(Tab_Index).Trim.Length > 0 AndAlso
                   istr_criterions_default(Tab_Index).Trim.Length > 0, " AND ", "") &
                    istr_criterions_default(Tab_Index) &
               IIf((istr_criterions(Tab_Index) & istr_criterions_default(Tab_Index)).Trim.Length > 0 AndAlso
                   Str_Period.Trim.Length > 0, " AND ", "") &
               IIf(Str_Period.Trim.Length > 0, "(" & Str_Period & ") ", "")

    End Function

    ''' <summary>
    ''' Re-derives the end date whenever the start picker loses focus, as Load does.
    ''' </summary>
    Private Sub Dtp_Dt_Inicio_LostFocus(sender As Object, e As EventArgs) Handles Dtp_Dt_Inicio.LostFocus

        Mod_Head.Get_Period_Between_DateTimePicker(Dtp_Dt_Inicio, Dtp_Dt_Termino, 0)

    End Sub

    ''' <summary>
    ''' Fires on any value change, including changes made in code. SendKeys goes to the control that
    ''' has focus at that moment, not necessarily the picker.
    ''' </summary>
    Private Sub DateTimePicker_MudaFoco_Automatico_ValueChanged(sender As Object, e As EventArgs) Handles Dtp_Dt_Inicio.ValueChanged,
                                                                                                          Dtp_Dt_Termino.ValueChanged

        '-> Muda o foco para o próximo campo
        SendKeys.Send("{Right}")

    End Sub

    '''<summary>
    ''' ContextMenu. MouseClick. Limpa os itens do menu de filtros
    ''' </summary>
    ''' <param name="sender">Quem disparou o evento</param>
    ''' <param name="e">Argumento do Evento</param>
    Private Sub Tcl_Dados_Clear_Cms_Filtros_MouseClick(sender As Object, e As MouseEventArgs) Handles Tcl_Dados.MouseClick

        ' Clicking the tab strip empties the filter menu, so items built for one grid do not show
        ' while another tab is active.
        Cms_Filtros.Items.Clear()

    End Sub

    '''<summary>
    ''' Faz a chamada para a exibição do menu de filtros para as entidades relacionadas
    ''' </summary>
    Private Sub DataGridView_Cms_Filtros_MouseClick(sender As Object, e As MouseEventArgs) Handles Dwg_Ramal_Ligacao.MouseClick,
                                                                                                  Dwg_Eq_Compensador_Reativo.Click,
                                                                                                  Dwg_Eq_Regulador.Click,
                                                                                                  Dwg_Eq_Medidor.MouseClick,
                                                                                                  Dwg_Eq_Seccionador.Click,
                                                                                                  Dwg_Ponto_Iluminacao.Click,
                                                                                                  Dwg_Segmento_Media_Tensao.MouseClick,
                                                                                                  Dwg_Segmento_Baixa_Tensao.MouseClick,
                                                                                                  Dwg_Eq_Transformador_Potencia.MouseClick,
                                                                                                  Dwg_Eq_Transformador_Quantidade.MouseClick,
                                                                                                  Dwg_Un_Consumidor.MouseClick,
                                                                                                  Dwg_Ponto_Notavel.Click

        ' Only a right click rebuilds the menu; other buttons leave it as it is.
        If e.Button = MouseButtons.Right Then

            ' Every handled sender is one of this form's grids, so the cast holds.
            Add_Tsmi(CType(sender, DataGridView))

        End If

    End Sub

    ''' <summary>
    ''' Constroi o menu em tempo de execução para os filtros
    ''' </summary>
    Private Sub Add_Tsmi(ByVal DataGridView_Owner As DataGridView)

        '-> Determina as tabelas que serão inseridas como item do menu
        Dim Tsmi_New As New ToolStripMenuItem()
        ' Str_Text and Tsmi_New are reassigned for every table in the loop below.
        Dim Str_Text As String = String.Empty
        ' Holds Nothing until Define_Tables_Cms_Tsmi_DataGridView returns.
        Dim Arr_Tables() As String = Nothing

        With Cms_Filtros

            ' The items are copied to an array first, because removing from Items while
            ' enumerating it directly would invalidate the enumerator.
            .SuspendLayout()
            '-> Limpa o menu sempre que iniciado
            For Each Tsmi As ToolStripItem In .Items.Cast(Of ToolStripItem).ToArray()
                '-> Remove o item do menu
                .Items.Remove(Tsmi)
            Next Tsmi
            ' Layout resumes before new items are added, so each Add below lays out on its own.
            .ResumeLayout()

            '-> Determina que tabelas serão inseridas no menu------------------------------------------------
            Arr_Tables = Define_Tables_Cms_Tsmi_DataGridView(DataGridView_Owner)

            '-> Cria os menus------------------------------------------------------------------------------
            For Each Tab_Insert In Arr_Tables

                '-> Determina o nome da tabela para escrever no menu
                Str_Text = Mod_Structure_Table.Get_Table_Comment(Tab_Insert, Clas_Main.Integracao.BD_Falcon) _
                                                    .Replace("Cadastro de ", "") _
                                                    .Replace("Cadastro da ", "")

                '-> Cria os menus
                Tsmi_New = New ToolStripMenuItem() With {.Name = "iCms_Filtros_Tsmi_Id_" & Tab_Insert,
                                                         .Size = New Size(169, 22),
                                                         .Text = Str_Text,
                                                         .DisplayStyle = ToolStripItemDisplayStyle.Text,
                                                         .ShowShortcutKeys = False
                    }

                '-> Adiciona o manipulador de eventos no objeto Tsmi instanciado
                AddHandler Tsmi_New.Click, AddressOf Cms_Filtros_Tsmi_Items_Click

                '-> Adiciona o menu ao ContextMenu-------------------------------------------------------------
                .Items.Add(Tsmi_New)

            Next Tab_Insert

            '-> Exibe o contextMenu
            .Show(DataGridView_Owner, DataGridView_Owner.PointToClient(Control.MousePosition))

        End With

    End Sub

    '''<summary>
    ''' Determina as tabelas que serão inseridas como item do menu
    '''</summary>
    Private Function Define_Tables_Cms_Tsmi_DataGridView(ByVal DataGridView_Owner As DataGridView) As String()

        ' Stays Nothing when the grid name matches none of the tables below.
        Define_Tables_Cms_Tsmi_DataGridView = Nothing

        ' The grid name is reduced to its table name. For example, "Dwg_Eq_Transformador_Potencia"
        ' becomes "eq_transformador_potencia" and then "eq_transformador". Each grid must
        ' therefore be named "Dwg_" plus its table name, optionally with one of these two
        ' suffixes.
        Select Case DataGridView_Owner.Name.ToLower.Replace("dwg_", "").Replace("_potencia", "").Replace("_quantidade", "")

            '-> Tab_Index: 0
            Case CO_Table_Segmento_Media_Tensao.Replace("`", "").ToLower

                ' New String(3) sets an upper bound of 3, so it holds four items; each size below
                ' is one less than its item count.
                Define_Tables_Cms_Tsmi_DataGridView = New String(3) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Situacao_Segmento_Media_Tensao}
                '-> Tab_Index: 1
            Case CO_Table_Segmento_Baixa_Tensao.Replace("`", "").ToLower

                ' Same lookup tables as medium voltage, except for the status table.
                Define_Tables_Cms_Tsmi_DataGridView = New String(3) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Situacao_Segmento_Baixa_Tensao}

                '-> Tab_Index: 2
            Case CO_Table_Eq_Transformador.Replace("`", "").ToLower

                ' Transformer grids add the type and position tables to the common owner, region
                ' and feeder list.
                Define_Tables_Cms_Tsmi_DataGridView = New String(5) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Tipo_Transformador,
                                                                          CO_Table_Situacao_Eq_Transformador,
                                                                          CO_Table_Posicao_Eq_Transformador}
                '-> Tab_Index: 3
            Case CO_Table_Un_Consumidor.Replace("`", "").ToLower

                ' Consumers have no owner table; class and voltage group come first.
                Define_Tables_Cms_Tsmi_DataGridView = New String(5) {CO_Table_Tipo_Classe,
                                                                          CO_Table_Tipo_Grupo_Tensao,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Situacao_Un_Consumidor,
                                                                          CO_Table_Posicao_Un_Consumidor}

                '-> Tab_Index: 4
            Case CO_Table_Eq_Medidor.Replace("`", "").ToLower

                ' Meters list type and poles, but no owner or position table.
                Define_Tables_Cms_Tsmi_DataGridView = New String(4) {CO_Table_Tipo_Eq_Medidor,
                                                                          CO_Table_Tipo_Fases_Polos,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Situacao_Eq_Medidor}
                '-> Tab_Index: 5
            Case CO_Table_Ramal_Ligacao.Replace("`", "").ToLower

                ' Service connections add the conductor formation table.
                Define_Tables_Cms_Tsmi_DataGridView = New String(4) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Condutor_Formacao,
                                                                          CO_Table_Situacao_Ramal_Ligacao}

                '-> Tab_Index: 6
            Case CO_Table_Ponto_Notavel.Replace("`", "").ToLower

                ' Notable points have no feeder table; structure type and point type take its
                ' place.
                Define_Tables_Cms_Tsmi_DataGridView = New String(4) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Estrutura_Tipo,
                                                                          CO_Table_Tipo_Ponto_Notavel,
                                                                          CO_Table_Situacao_Ponto_Notavel}

                '-> Tab_Index: 7
            Case CO_Table_Eq_Seccionador.Replace("`", "").ToLower

                ' Same pattern as transformers: owner, region, feeder, type, status, position.
                Define_Tables_Cms_Tsmi_DataGridView = New String(5) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Tipo_Eq_Seccionador,
                                                                          CO_Table_Situacao_Eq_Seccionador,
                                                                          CO_Table_Posicao_Eq_Seccionador}
                '-> Tab_Index: 8
            Case CO_Table_Eq_Regulador.Replace("`", "").ToLower

                ' Same pattern as transformers, with the regulator tables.
                Define_Tables_Cms_Tsmi_DataGridView = New String(5) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Tipo_Eq_Regulador,
                                                                          CO_Table_Situacao_Eq_Regulador,
                                                                          CO_Table_Posicao_Eq_Regulador}
                '-> Tab_Index: 9
            Case CO_Table_Eq_Compensador_Reativo.Replace("`", "").ToLower

                ' Same pattern as transformers, with the reactive compensator tables.
                Define_Tables_Cms_Tsmi_DataGridView = New String(5) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Tipo_Eq_Compensador_Reativo,
                                                                          CO_Table_Situacao_Eq_Compensador_Reativo,
                                                                          CO_Table_Posicao_Eq_Compensador_Reativo}
                '-> Tab_Index: 10
            Case CO_Table_Ponto_Iluminacao.Replace("`", "").ToLower

                ' Public lighting uses the lamp type table in place of an equipment type.
                Define_Tables_Cms_Tsmi_DataGridView = New String(5) {CO_Table_Proprietario,
                                                                          CO_Table_Regiao,
                                                                          CO_Table_Alimentador,
                                                                          CO_Table_Tipo_Lampada,
                                                                          CO_Table_Situacao_Ponto_Iluminacao,
                                                                          CO_Table_Posicao_Ponto_Iluminacao}

        End Select

    End Function

    ''' <summary>
    ''' Exibe os registros relacionados ao item de filtro selecionado
    ''' </summary>
    Private Sub Cms_Filtros_Tsmi_Items_Click(sender As Object, e As EventArgs)

        '-> Declara a janela que exibe os itens relacionados
        Dim Frm_Filters_Result_local As Falcon_Sys.Frm_Filters_Result = New Falcon_Sys.Frm_Filters_Result(sender.Name.ToString.ToLower.Replace("icms_filtros_tsmi_id_", ""))

        '-> Exibe o formulário
        Frm_Filters_Result_local.Show(Me)

    End Sub

End Class
