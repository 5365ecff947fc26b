' Builds a per-transformer load report: a list of transformer units, with a unit shown in red when
' the chosen month's derived kVA exceeds its nominal power, and a twelve-month summary table that
' feeds four charts. The Gerar button runs Processa_Dados, which fills the list through
' Calcula_kVA, and then Processa_Consumos. Processa_Consumos calls Pre_Carga, and through it
' Create_Tabela, to rebuild ger_carga_transformador with one zeroed row per unit, then adds
' grouped consumption into each unit's month slots. Double-clicking a list item passes its text to
' Monta_Grafico, which reads that unit's row back by in_un_transformador. The date picker dtp_Ini
' sets every month range, and the three checkboxes only restyle charts that already exist.
Imports Falcon_Cad.modPrincipal
Imports Falcon_Dic.Clas_Bibliotecas
Imports Falcon_Dic.Clas_Main
Imports Falcon_Sup.Clas_Fonte_Dados
Imports Falcon_Sup.Clas_MySQL
Imports Falcon_Sup.Mod_Head
Imports Falcon_Sup.Clas_Main
Imports Falcon_Sup.Mod_Hand
Imports Falcon_Dic
Imports ADODB


''' <summary>
''' A caller may pass the name of one of its own public methods; when closing, the form calls that
''' method on its owner and passes itself as the argument.
''' </summary>
Public Class frm_Gerencial_Unidade_Transformador

#Region "Variáveis de Classe"
    ''' <summary>
    ''' Holds the name of a method on the owner form, called through CallByName in FormClosing. An
    ''' empty or whitespace-only value means no call is made, because the check trims it first.
    ''' </summary>
    Private istrMetodo_Elimina_Form_Lista As String = ""

#End Region

#Region "Métodos Construtores"
    ''' <summary>
    ''' The optional argument defaults to empty, which turns off the closing callback. The value is
    ''' stored exactly as given.
    ''' </summary>
    Public Sub New(Optional pMetodo_Elimina_Form_Lista As String = "")
        MyBase.New()
        InitializeComponent()
        Me.istrMetodo_Elimina_Form_Lista = pMetodo_Elimina_Form_Lista
    End Sub

#End Region

    Private Sub frm_Gerencial_Unidade_Transformador_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Not Me.Owner Is Nothing Then
            Me.Icon = Me.Owner.Icon
        End If
        ' Removes the designer's series so no chart shows data before Monta_Grafico runs. The
        ' checkbox handlers test Series.Count to tell a built chart from an empty one.
        chtGrafico_Potencia.Series.Clear()
        chtGrafico_Consumo.Series.Clear()
        chtGrafico_Consumidores.Series.Clear()
    End Sub

    Private Sub frm_Gerencial_Unidade_Transformador_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owner forward once this form is gone, then releases the form's resources.
        If Not Me.Owner Is Nothing Then Me.Owner.BringToFront()
        Call Me.Dispose()
    End Sub

    Private Sub frm_Gerencial_Unidade_Transformador_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Me.Owner Is Nothing Then
            If Me.istrMetodo_Elimina_Form_Lista.Trim <> "" Then
                ' This is a late-bound call, so the owner must expose a public method with exactly
                ' this name that takes one argument, or CallByName raises while the form closes.
                ' It runs in FormClosing, before FormClosed disposes the form.
                CallByName(Me.Owner, Me.istrMetodo_Elimina_Form_Lista, CallType.Method, Me)
            End If
        End If
    End Sub

    Private Sub tsb_Gerar_Click(sender As System.Object, e As System.EventArgs) Handles tsb_Gerar.Click

        ' Shows a wait window owned by this form while both passes run synchronously on the UI
        ' thread, then closes and disposes it.
        Dim frm As New Falcon_Sup.Frm_Aguarde
        frm.Show(Me)

        ' The list and its red flags use only the picker's own month. The twelve-month summary
        ' table is rebuilt afterwards, so Monta_Grafico sees this run's data only after both calls
        ' return.
        Call Processa_Dados()
        Call Processa_Consumos()

        frm.Close()
        frm.Dispose()


    End Sub

    ''' <summary>
    ''' Refills lsv_Transformadores with one item per row of vw_un_transformador in ascending id
    ''' order. The installation text becomes the item text, and the transformer type picks the icon.
    ''' Each item is then coloured by comparing Calcula_kVA for that unit with its nominal power.
    ''' The item text is also the key that Monta_Grafico later uses to find the unit's summary row.
    ''' </summary>
    Private Sub Processa_Dados()

        Dim strSql As String = ""
        Dim rs As New ADODB.Recordset
        Dim dblId_Un_Transformador As Double = 0
        Dim strDs_Un_Transformador As String = ""
        Dim dblId_Tp_Transformador As Double = 0
        Dim dblVl_Potencia_Nominal As Double = 0
        Dim intImage As Integer = 0

        Try

            ' Clear removes both the items and the columns. BeginUpdate suspends repainting until
            ' EndUpdate runs after the loop.
            lsv_Transformadores.Clear()
            lsv_Transformadores.BeginUpdate()

            'Conusulta
            strSql = "SELECT `id`,`instalacao`,`id_tipo_transformador`,`vl_potencia_nominal`" _
                    & " FROM " & Falcon_Sup.Clas_Main.Integracao.BD_Falcon & ".`vw_un_transformador`" _
                    & " ORDER BY `id` ASC"

            ' When Query_Consult returns False, nothing is added and the list stays empty. State 1
            ' is the ADO open state, so a closed recordset is skipped.
            If Falcon_Sup.Clas_MySQL.Query_Consult(strSql, rs, True, True) Then
                With rs
                    If .State = 1 Then
                        'Tem dados
                        If .RecordCount > 0 Then

                            'inicializa a barra de progresso
                            Call modPrincipal.BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, .RecordCount)

                            'Laço padrão
                            Do While Not .EOF


                                'Carrega as variáveis
                                dblId_Un_Transformador = IIf(IsDBNull(.Fields("id").Value), "0", .Fields("id").Value)
                                ' Null columns fall back to empty text or the string "0". That
                                ' string becomes the Double 0 when it is assigned to the numeric
                                ' variables.
                                strDs_Un_Transformador = IIf(IsDBNull(.Fields("instalacao").Value), "", .Fields("instalacao").Value)
                                dblId_Tp_Transformador = IIf(IsDBNull(.Fields("id_tipo_transformador").Value), "0", .Fields("id_tipo_transformador").Value)
                                dblVl_Potencia_Nominal = IIf(IsDBNull(.Fields("vl_potencia_nominal").Value), "0", .Fields("vl_potencia_nominal").Value)

                                ' Type ids 2, 3 and 4 pick ImageList1 indexes 0, 1 and 2, the keys
                                ' TransfMo, TransfBi and TransfTri set in the designer; id 5 picks
                                ' index 0. Any unlisted id falls to index 2.
                                Select Case dblId_Tp_Transformador
                                    Case 2
                                        intImage = 0
                                    Case 3
                                        intImage = 1
                                    Case 4
                                        intImage = 2
                                    Case 5
                                        intImage = 0
                                    Case Else
                                        intImage = 2
                                End Select

                                ' Items.Add with text and an image index appends at the end, so
                                ' the new item sits at Count - 1 in the lines that follow.
                                lsv_Transformadores.Items.Add(strDs_Un_Transformador, intImage)

                                ' Calls Calcula_kVA once per unit, which runs one extra query each
                                ' time. Only a strictly greater value turns the item red: with a
                                ' nominal power of 10, a computed 10.00 keeps the window colour
                                ' while 10.01 turns it red. A unit with no consumption in the
                                ' month gets 0.
                                If (Calcula_kVA(dblId_Un_Transformador) > dblVl_Potencia_Nominal) Then
                                    lsv_Transformadores.Items(lsv_Transformadores.Items.Count - 1).BackColor = Color.Red
                                Else
                                    lsv_Transformadores.Items(lsv_Transformadores.Items.Count - 1).BackColor = System.Drawing.SystemColors.Window
                                End If

                                'Próximo registro
                                .MoveNext()

                                'atualiza a barra de progresso
                                Call modPrincipal.BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)

                            Loop

                        End If
                        ' Close sits inside the State check, so only a recordset that was opened
                        ' is closed.
                        .Close()
                    End If
                End With
            End If

            lsv_Transformadores.EndUpdate()

        Catch ex As Exception
            ' Any failure is reported as a message, and the items added before it stay in the
            ' list.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a derived kVA for one unit, for the single month selected in dtp_Ini. It sums
    ''' kwh_total plus uso_total over the unit's consumers, which are linked through
    ''' un_consumidor_dlo, and turns the sum into kWh/30/8/0.92, rounded to two places. Worked
    ''' example: a sum of 2208 gives 2208/30 = 73.6, then /8 = 9.2, then /0.92 = 10, so the result
    ''' is 10.00. Any exception returns 0, so a failed query reads as no load.
    ''' </summary>
    Private Function Calcula_kVA(p_id_un_transformador As Double) As Double

        Dim strSql As String = ""
        Dim rs As New ADODB.Recordset
        Dim dblKwh_Total As Double = 0
        Dim dblKva As Double = 0

        Try

            ' The id is joined into the text as a Double, which prints without a fraction for
            ' whole ids. The month filter is the yyyyMM integer of the picker's value.
            strSql = "SELECT SUM(`b`.`kwh_total` + `b`.`uso_total`) `kwh_total`" _
                    & "   FROM " & Falcon_Sup.Clas_Main.Integracao.BD_Falcon & ".`un_consumidor_dlo` `a`," _
                    & " " & Falcon_Sup.Clas_Main.Integracao.BD_Falcon & ".`un_consumidor_dft` `b`" _
                    & " WHERE `b`.`id_un_consumidor` = `a`.`id`" _
                    & " AND `a`.`id_un_transformador` = " & p_id_un_transformador _
                    & "   AND `b`.`ano_mes_referencia` = " & Format(dtp_Ini.Value, "yyyyMM")

            If Falcon_Sup.Clas_MySQL.Query_Consult(strSql, rs, True, True) Then
                With rs
                    If .State = 1 Then
                        'Tem dados
                        If .RecordCount > 0 Then
                            ' In MySQL, SUM over no matching rows returns NULL, which is mapped to
                            ' 0 here. A total of zero or less skips the formula below and returns
                            ' 0.
                            dblKwh_Total = IIf(IsDBNull(.Fields("kwh_total").Value), "0", .Fields("kwh_total").Value)
                        End If
                        .Close()
                    End If
                End With
            End If

            'cálculo da carga instalada
            If dblKwh_Total > 0 Then
                dblKva = Math.Round((((dblKwh_Total / 30) / 8) / 0.92), 2)
            End If
            Calcula_kVA = dblKva

        Catch ex As Exception
            Calcula_kVA = 0
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the summary table through Pre_Carga, then reads one grouped row per unit, month and
    ''' phase-connection code across the twelve-month window. Each row's consumer count, kWh and
    ''' derived kVA values are added into that unit's columns for the matching month slot. One unit
    ''' and month can arrive in several rows, one per phase code, so the UPDATE accumulates with col
    ''' = col + value instead of overwriting. The updates share one transaction, which commits after
    ''' the loop and rolls back on an exception.
    ''' </summary>
    Private Sub Processa_Consumos()

        Dim dtMes_Ini As Date = Nothing
        Dim dtMes_Fim As Date = Nothing
        Dim strSql As String = ""
        Dim rs As New ADODB.Recordset
        Dim dblId_Un_Transformador As Double = 0
        Dim intAno_Mes_Referencia As Integer = 0
        Dim dblQtd_Uc As Double = 0
        Dim dblKwh_Total As Double = 0
        Dim dblKva As Double = 0
        Dim dblKva_A As Double = 0
        Dim dblKva_B As Double = 0
        Dim dblKva_C As Double = 0
        Dim strFases As String = ""
        ' Holds twelve yyyyMM integers, with slot 0 the oldest month. It must match Pre_Carga's
        ' array, because both map a month to the same mes_NN column.
        Dim intLocal_Array(11) As Integer
        Dim dtMes As Date = Nothing
        Dim intPosicao_Array As Integer = 0

        Try

            ' Pre_Carga catches its own exceptions, so execution continues here whatever its
            ' outcome.
            Call Pre_Carga()

            'Obtem o mês anterior a data de referência (última fatura)
            dtMes_Fim = Falcon_Sup.Mod_Head.Get_Last_Day_Month(dtp_Ini.Value.Month, dtp_Ini.Value.Year) & "/ " & Format(dtp_Ini.Value, "MM/yyyy")
            ' The end date is built as text, the last day of the picker's own month in day-first
            ' order, then converted to Date, so the conversion expects a day-first culture. The
            ' start is the first day of the month eleven months earlier. For a picker anywhere in
            ' March, the window runs from the first of April of the previous year to the last day
            ' of March.
            dtMes_Ini = "01/" & Format(dtMes_Fim.AddMonths(-11), "MM/yyyy")

            'indexador para mudar os meses de posição
            dtMes = dtMes_Ini
            intPosicao_Array = 0
            ' Steps one month at a time from the 1st of the start month. Because the start is a
            ' 1st and the end is the last day of a month, exactly twelve dates pass the test and
            ' fill indexes 0 through 11. In the March example, index 0 holds April of the previous
            ' year and index 11 holds March.
            Do While dtMes <= dtMes_Fim
                intLocal_Array(intPosicao_Array) = Format(dtMes, "yyyyMM")
                dtMes = dtMes.AddMonths(1)
                intPosicao_Array = intPosicao_Array + 1
            Loop


            ' Joins units, consumers, their dlo link and their dft billing rows, keeps billing
            ' months inside the window, and groups by unit, month and phase code. A consumer whose
            ' dlo row points to no unit in the view drops out. qtd_uc counts the joined rows in
            ' each group, and kwh_total adds kwh_total and uso_total as in Calcula_kVA.
            strSql = "SELECT " _
                        & "       `utd`.`id`" _
                        & "     , `ucf`.`ano_mes_referencia`" _
                        & "     , `uc`.`sg_tipo_fase_conexao`" _
                        & "     , COUNT(`uc`.`id`) `qtd_uc`" _
                        & ", SUM(`ucf`.`kwh_total` + `ucf`.`uso_total`) `kwh_total`" _
                        & "  FROM " & Falcon_Sup.Clas_Main.Integracao.BD_Falcon & ".`vw_un_transformador` `utd`," _
                        & "      " & Falcon_Sup.Clas_Main.Integracao.BD_Falcon & ".`un_consumidor` `uc`," _
                        & "      " & Falcon_Sup.Clas_Main.Integracao.BD_Falcon & ".`un_consumidor_dlo` `ucl`," _
                        & "      " & Falcon_Sup.Clas_Main.Integracao.BD_Falcon & ".`un_consumidor_dft` `ucf`" _
                        & " WHERE `ucl`.`id` = `uc`.`id`" _
                        & "   AND `ucf`.`id_un_consumidor` = `uc`.`id`" _
                        & "   AND `ucf`.`id_un_consumidor` = `ucl`.`id`" _
                        & "   AND `ucl`.`id_un_transformador` = `utd`.`id`" _
                        & "   AND (`ucf`.`ano_mes_referencia` >= " & Format(dtMes_Ini, "yyyyMM") & " AND " _
                        & "        `ucf`.`ano_mes_referencia` <= " & Format(dtMes_Fim, "yyyyMM") & ")" _
                        & " GROUP BY `utd`.`id`, `ucf`.`ano_mes_referencia`, `uc`.`sg_tipo_fase_conexao`"

            If Falcon_Sup.Clas_MySQL.Query_Consult(strSql, rs, True, True) Then
                With rs
                    If .State = 1 Then
                        'Tem dados
                        If .RecordCount > 0 Then

                            'inicializa a barra de progresso
                            Call modPrincipal.BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, .RecordCount)
                            ' The transaction opens only when rows exist. The ROLLBACK in the
                            ' handler is sent in every failure case, whether or not a transaction
                            ' was opened.
                            Falcon_Sup.Clas_MySQL.Execute("START TRANSACTION", True, True, 0)

                            'Laço padrão
                            Do While Not .EOF

                                'carrega as variáveis
                                dblId_Un_Transformador = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)
                                ' A null month becomes 0 and a null phase code becomes "0". That
                                ' code contains none of A, B or C, so such a group adds no
                                ' per-phase kVA.
                                intAno_Mes_Referencia = IIf(IsDBNull(.Fields("ano_mes_referencia").Value), "0", .Fields("ano_mes_referencia").Value)
                                strFases = IIf(IsDBNull(.Fields("sg_tipo_fase_conexao").Value), "0", .Fields("sg_tipo_fase_conexao").Value)
                                dblQtd_Uc = IIf(IsDBNull(.Fields("qtd_uc").Value), "0", .Fields("qtd_uc").Value)
                                dblKwh_Total = IIf(IsDBNull(.Fields("kwh_total").Value), "0", .Fields("kwh_total").Value)

                                'Inicializando as variáveis 
                                dblKva = 0
                                dblKva_A = 0
                                dblKva_B = 0
                                dblKva_C = 0


                                ' Zero or null consumption leaves the total and all three phase
                                ' values at 0, so the UPDATE below still adds the count and kWh.
                                ' The total uses the same formula as Calcula_kVA.
                                If dblKwh_Total > 0 Then

                                    'cálculo da carga instalada
                                    dblKva = Math.Round((((dblKwh_Total / 30) / 8) / 0.92), 2)

                                    'carga instalada isolada por fase presente 
                                    If InStr(strFases, "A", CompareMethod.Text) > 0 Then
                                        ' Splits the kWh evenly over the phases present, counting
                                        ' the code's characters after removing N. Worked example:
                                        ' 2208 kWh with code ABN leaves AB, of length 2, so
                                        ' 1104/30/8/0.92 = 5 goes to both A and B while C stays 0.
                                        ' The group's total kVA is 10.
                                        dblKva_A = Math.Round((((dblKwh_Total / Len(strFases.Replace("N", ""))) / 30) / 8) / 0.92, 2)
                                    End If
                                    If InStr(strFases, "B", CompareMethod.Text) > 0 Then
                                        dblKva_B = Math.Round((((dblKwh_Total / Len(strFases.Replace("N", ""))) / 30) / 8) / 0.92, 2)
                                    End If
                                    If InStr(strFases, "C", CompareMethod.Text) > 0 Then
                                        dblKva_C = Math.Round((((dblKwh_Total / Len(strFases.Replace("N", ""))) / 30) / 8) / 0.92, 2)
                                    End If

                                End If

                                'Obtem a posição do mês dentro do array
                                intPosicao_Array = 0
                                ' Searches the twelve slots in order for the row's month. Setting
                                ' x to 11 makes Next end the loop after the current pass. The
                                ' query's month range equals the array's range, so a match is
                                ' expected; a month that is not found falls back to slot 0, the
                                ' _01 columns.
                                For x As Integer = 0 To 11

                                    If intLocal_Array(x) = intAno_Mes_Referencia Then
                                        intPosicao_Array = x
                                        '#forçando a saida da repetição
                                        x = 11
                                    End If
                                Next

                                ' Column names come from the slot: slot 0 maps to the _01 columns
                                ' and slot 11 to the _12 columns. mes_NN is rewritten with the
                                ' same yyyyMM value that Pre_Carga seeded. The other columns add
                                ' this group's values to whatever earlier groups for the same unit
                                ' and month left there.
                                strSql = "UPDATE `ger_carga_transformador` SET"
                                strSql = strSql & "  `mes_" & Format(intPosicao_Array + 1, "00") & "` = " & intAno_Mes_Referencia
                                strSql = strSql & ", `qtd_" & Format(intPosicao_Array + 1, "00") & "` = `qtd_" & Format(intPosicao_Array + 1, "00") & "` + " & dblQtd_Uc
                                ' Doubles pass through Set_Double_MySql before they enter the
                                ' text, while the count and the id are joined directly.
                                strSql = strSql & ", `kwh_" & Format(intPosicao_Array + 1, "00") & "` = `kwh_" & Format(intPosicao_Array + 1, "00") & "` + " & Falcon_Sup.Clas_Main.Set_Double_MySql(dblKwh_Total)
                                strSql = strSql & ", `kva_" & Format(intPosicao_Array + 1, "00") & "` = `kva_" & Format(intPosicao_Array + 1, "00") & "` + " & Falcon_Sup.Clas_Main.Set_Double_MySql(dblKva)
                                strSql = strSql & ", `kva_a_" & Format(intPosicao_Array + 1, "00") & "` = `kva_a_" & Format(intPosicao_Array + 1, "00") & "` + " & Falcon_Sup.Clas_Main.Set_Double_MySql(dblKva_A)
                                strSql = strSql & ", `kva_b_" & Format(intPosicao_Array + 1, "00") & "` = `kva_b_" & Format(intPosicao_Array + 1, "00") & "` + " & Falcon_Sup.Clas_Main.Set_Double_MySql(dblKva_B)
                                strSql = strSql & ", `kva_c_" & Format(intPosicao_Array + 1, "00") & "` = `kva_c_" & Format(intPosicao_Array + 1, "00") & "` + " & Falcon_Sup.Clas_Main.Set_Double_MySql(dblKva_C)
                                ' A unit that Pre_Carga did not seed matches no row, so its groups
                                ' change nothing.
                                strSql = strSql & " WHERE `id_un_transformador` = " & dblId_Un_Transformador

                                ''atualiza a tabela
                                Falcon_Sup.Clas_MySQL.Execute(strSql, True, True, 0)

                                'Próximo registro
                                .MoveNext()

                                'atualiza a barra de progresso
                                Call modPrincipal.BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)

                            Loop
                            ' Commits all the row updates at once, after the last group.
                            Falcon_Sup.Clas_MySQL.Execute("COMMIT", True, True, 0)

                        End If
                        .Close()
                    End If
                End With
            End If

        Catch ex As Exception
            ' Undoes the updates made since START TRANSACTION, then shows the error.
            Falcon_Sup.Clas_MySQL.Execute("ROLLBACK", True, True, 0)
            MessageBox.Show(ex.Message)
        Finally
            rs = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Recreates ger_carga_transformador and seeds one row per unit in vw_un_transformador. Each
    ''' row gets the unit's id, installation text, nominal power and the twelve yyyyMM month labels,
    ''' and its counts and values stay at their zero defaults. This seeding is what lets
    ''' Processa_Consumos add into existing columns, and it gives months with no consumption a label
    ''' in the charts. All the inserts share one transaction.
    ''' </summary>
    Private Sub Pre_Carga()

        Dim strSql As String = ""
        Dim rs As New ADODB.Recordset
        Dim dblId_Un_Transformador As Double = 0
        Dim strDs_Un_Transformador As String = ""
        Dim dblVl_Potencia_Nominal As Double = 0
        Dim dtMes_Ini As Date = Nothing
        Dim dtMes_Fim As Date = Nothing
        Dim intLocal_Array(11) As Integer
        Dim dtMes As Date = Nothing
        Dim intPosicao_Array As Integer = 0

        Try

            'Cria a tabela de totalização de cargas
            Call Create_Tabela()

            'Obtem o mês anterior a data de referência (última fatura)
            dtMes_Fim = Falcon_Sup.Mod_Head.Get_Last_Day_Month(dtp_Ini.Value.Month, dtp_Ini.Value.Year) & "/ " & Format(dtp_Ini.Value, "MM/yyyy")
            ' Computes the same window as Processa_Consumos. The two computations must stay
            ' identical so that the mes_NN labels match the slots the updates target.
            dtMes_Ini = "01/" & Format(dtMes_Fim.AddMonths(-11), "MM/yyyy")

            'indexador para mudar os meses de posição
            dtMes = dtMes_Ini
            intPosicao_Array = 0
            Do While dtMes <= dtMes_Fim
                intLocal_Array(intPosicao_Array) = Format(dtMes, "yyyyMM")
                dtMes = dtMes.AddMonths(1)
                intPosicao_Array = intPosicao_Array + 1
            Loop

            'Consulta
            strSql = "SELECT " _
                        & "       `utd`.`id`" _
                        & "     , `utd`.`instalacao`" _
                        & "     , `utd`.`vl_potencia_nominal`" _
                        & "  FROM " & Falcon_Sup.Clas_Main.Integracao.BD_Falcon & ".`vw_un_transformador` `utd`"

            If Falcon_Sup.Clas_MySQL.Query_Consult(strSql, rs, True, True) Then
                With rs
                    If .State = 1 Then
                        'Tem dados
                        If .RecordCount > 0 Then

                            'inicializa a barra de progresso
                            Call modPrincipal.BarraProgresso(pgb, tsslblPerc, tsslblInfo, 0, .RecordCount)
                            ' The inserts are committed together after the loop, and only when the
                            ' view returned rows.
                            Falcon_Sup.Clas_MySQL.Execute("START TRANSACTION", True, True, 0)

                            'Laço padrão
                            Do While Not .EOF

                                'Carrega as variáveis
                                dblId_Un_Transformador = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)
                                strDs_Un_Transformador = IIf(IsDBNull(.Fields("instalacao").Value), "", .Fields("instalacao").Value)
                                dblVl_Potencia_Nominal = IIf(IsDBNull(.Fields("vl_potencia_nominal").Value), "0", .Fields("vl_potencia_nominal").Value)

                                ' Uses MySQL's INSERT ... SET form. The installation text is
                                ' escaped by doubling backslashes and single quotes so it fits
                                ' inside a single-quoted literal. The id is the table's primary
                                ' key, so each unit can be seeded only once.
                                strSql = "INSERT INTO `ger_carga_transformador` SET"
                                strSql = strSql & "  `id_un_transformador` = " & dblId_Un_Transformador
                                strSql = strSql & ", `in_un_transformador` = '" & Replace(Replace(strDs_Un_Transformador, "\", "\\"), "'", "''") & "'"
                                strSql = strSql & ", `vl_potencia_nominal` = " & Falcon_Sup.Clas_Main.Set_Double_MySql(dblVl_Potencia_Nominal)
                                ' Appends mes_01 through mes_12 from slots 0 to 11, oldest first.
                                For i As Integer = 0 To 11
                                    strSql = strSql & " , `mes_" & Format(i + 1, "00") & "` = " & intLocal_Array(i)
                                Next

                                ''Insere a linha
                                Call Falcon_Sup.Clas_MySQL.Execute(strSql, True, True, 0)

                                'Próximo registro
                                .MoveNext()

                                'atualiza a barra de progresso
                                Call modPrincipal.BarraProgresso(pgb, tsslblPerc, tsslblInfo, 1, 0)

                            Loop
                            Falcon_Sup.Clas_MySQL.Execute("COMMIT", True, True, 0)

                        End If
                        .Close()
                    End If
                End With
            End If

        Catch ex As Exception
            ' Rolls back the seeding inserts and shows the message. The caller, Processa_Consumos,
            ' continues afterwards.
            Falcon_Sup.Clas_MySQL.Execute("ROLLBACK", True, True, 0)
            MessageBox.Show(ex.Message)
        Finally
            rs = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Drops and recreates the summary table in the connection's default schema, so every run
    ''' starts from empty results. The table has three unit columns plus seven columns for each of
    ''' twelve months, 87 in all: the yyyyMM label, consumer count, kWh, total kVA, and kVA for
    ''' phases A, B and C. This method has no handler of its own, so an exception reaches
    ''' Pre_Carga's catch.
    ''' </summary>
    Private Sub Create_Tabela()

        ''Define os campos
        Dim strSql As String = ""

        'Derruba a tabela e a cria novamente
        Call Falcon_Sup.Clas_MySQL.Execute("DROP TABLE IF EXISTS `ger_carga_transformador`", True, True, 0)

        'Instrução para criar a estrutura da tabela
        strSql = "CREATE TABLE `ger_carga_transformador` ("
        strSql = strSql & "  `id_un_transformador` bigint(1) NOT NULL DEFAULT '0'"
        strSql = strSql & ", `in_un_transformador` varchar(10) NOT NULL DEFAULT ''"
        ' numeric(11,2) keeps two decimals and up to nine integer digits.
        strSql = strSql & ", `vl_potencia_nominal` numeric(11,2) NOT NULL DEFAULT '0.00'"
        For i As Integer = 1 To 12
            strSql = strSql & ", `mes_" & Format(i, "00") & "` int(11) NOT NULL DEFAULT '0'"
            strSql = strSql & ", `qtd_" & Format(i, "00") & "` int(11) NOT NULL DEFAULT '0'"
            strSql = strSql & ", `kwh_" & Format(i, "00") & "` numeric(11,2) NOT NULL DEFAULT '0.00'"
            strSql = strSql & ", `kva_" & Format(i, "00") & "` numeric(11,2) NOT NULL DEFAULT '0.00'"
            strSql = strSql & ", `kva_a_" & Format(i, "00") & "` numeric(11,2) NOT NULL DEFAULT '0.00'"
            strSql = strSql & ", `kva_b_" & Format(i, "00") & "` numeric(11,2) NOT NULL DEFAULT '0.00'"
            strSql = strSql & ", `kva_c_" & Format(i, "00") & "` numeric(11,2) NOT NULL DEFAULT '0.00'"
        Next
        ' The primary key allows one row per unit id. The secondary index serves Monta_Grafico's
        ' lookup by installation text.
        strSql = strSql & ", PRIMARY KEY (`id_un_transformador`)"
        strSql = strSql & ", KEY `idx_in_un_transformador` (`in_un_transformador`)"
        strSql = strSql & ") ENGINE=InnoDB DEFAULT CHARSET=latin1 ROW_FORMAT=COMPACT "

        ''cria a tabela
        Call Falcon_Sup.Clas_MySQL.Execute(strSql, True, True, 0)

    End Sub

    ''' <summary>
    ''' Draws four charts for the unit whose installation text is passed in, using its row in
    ''' ger_carga_transformador. They show nominal power against total kVA, per-phase kVA against a
    ''' per-phase share of nominal power, kWh per month, and consumer count per month. The phase
    ''' chart has two, three or four series depending on the unit's type code, and every later index
    ''' into that chart follows the same rule. When no row matches, the option checkboxes are
    ''' disabled and the charts keep what they last showed.
    ''' </summary>
    Private Sub Monta_Grafico(ByVal p_in_un_transformador As String)

        Dim strSql As String = ""
        Dim rs As New ADODB.Recordset
        Dim dblVl_Potencia_Nominal As Double = 0
        Dim Anos_Meses(11) As Integer
        Dim Refs(11) As Double
        Dim Qtds(11) As Double
        Dim Kwhs(11) As Double
        Dim Kvas(11) As Double
        Dim Mess(11) As String
        Dim Refs_Fase(11) As Double
        Dim Kva_A(11) As Double
        Dim Kva_B(11) As Double
        Dim Kva_C(11) As Double
        ' Escaped the same way as in Pre_Carga, so the literal matches the stored text in both the
        ' view lookups and the table query.
        Dim strIn_Un_Transformador_Sql As String = Replace(Replace(p_in_un_transformador, "\", "\\"), "'", "''")


        'Obtem o tipo de transformador
        Dim strDs_Tipo_Transformador As String
        Dim strDs_Tipo_Local As String
        Dim strSg_Tipo_Transformador As String

        ' Makes three separate lookups on the view by installation text, outside the Try. They
        ' return the type description, the location type description and the type code. Only the
        ' type code changes how the charts are drawn.
        strDs_Tipo_Transformador = Falcon_Sup.Mod_Hand.Get_Value_Field_Table("ds_tipo_transformador", "vw_un_transformador", "instalacao = '" & strIn_Un_Transformador_Sql & "'", "", Falcon_Sup.Clas_Main.Integracao.BD_Falcon, True, False)
        strDs_Tipo_Local = Falcon_Sup.Mod_Hand.Get_Value_Field_Table("ds_tipo_unidade_transformador", "vw_un_transformador", "instalacao = '" & strIn_Un_Transformador_Sql & "'", "", Falcon_Sup.Clas_Main.Integracao.BD_Falcon, True, False)
        strSg_Tipo_Transformador = Falcon_Sup.Mod_Hand.Get_Value_Field_Table("sg_tipo_transformador", "vw_un_transformador", "instalacao = '" & strIn_Un_Transformador_Sql & "'", "", Falcon_Sup.Clas_Main.Integracao.BD_Falcon, True, False)

        Try

            ' Selects 85 columns: the nominal power plus the seven columns of each of the twelve
            ' months.
            strSql = "SELECT `vl_potencia_nominal`"
            For i As Integer = 1 To 12
                strSql = strSql & ", `mes_" & Format(i, "00") & "`"
                strSql = strSql & ", `qtd_" & Format(i, "00") & "`"
                strSql = strSql & ", `kwh_" & Format(i, "00") & "`"
                strSql = strSql & ", `kva_" & Format(i, "00") & "`"
                strSql = strSql & ", `kva_a_" & Format(i, "00") & "`"
                strSql = strSql & ", `kva_b_" & Format(i, "00") & "`"
                strSql = strSql & ", `kva_c_" & Format(i, "00") & "`"
            Next

            strSql = strSql & "  FROM `ger_carga_transformador`"
            strSql = strSql & " WHERE `in_un_transformador` = '" & strIn_Un_Transformador_Sql & "'"

            If Falcon_Sup.Clas_MySQL.Query_Consult(strSql, rs, True, True) Then
                With rs
                    If .State = 1 Then
                        'tem dados
                        If .RecordCount > 0 Then

                            '#Gráfico 1 - de carga

                            'Habilita os controles de definição
                            chk_Grafico_Legenda.Enabled = True
                            ' The option checkboxes are enabled only when a row exists; the Else
                            ' branch below disables them.
                            chk_Grafico_Valores.Enabled = True
                            chk_Grafico_Grade.Enabled = True

                            'Montagem do gráfico
                            With chtGrafico_Potencia
                                'Limpa as séries
                                .Series.Clear()

                                'carrega as séries
                                With .Series
                                    ' Series 0 is the nominal-power reference and series 1 is the
                                    ' kVA. Later code and the option handlers address them by
                                    ' these indexes.
                                    .Add("Potência")
                                    .Add("kVA UC")
                                End With

                                'tipo de gráfico
                                .Series.Item(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
                                .Series.Item(1).ChartType = DataVisualization.Charting.SeriesChartType.Line

                                With .ChartAreas(0)
                                    'Backcolor do gráfico
                                    .BackColor = Color.Transparent

                                    'Hachuras no fundo
                                    .Area3DStyle.LightStyle = DataVisualization.Charting.LightStyle.Simplistic

                                    'Eixo Y
                                    .AxisY.Title = ""
                                    .AxisY.TitleFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                    .AxisY.TitleForeColor = Color.Blue
                                    .AxisY.MajorGrid.LineColor = Color.Gray
                                    .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
                                    .AxisY.LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep90
                                    .AxisY.LabelStyle.Interval = 0

                                    'Eixo X
                                    .AxisX.Title = "Unidade Transformadora: " & p_in_un_transformador & " - " & strDs_Tipo_Transformador & " - " & strDs_Tipo_Local & " - " & "Período"
                                    .AxisX.TitleFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                    .AxisX.TitleForeColor = Color.Blue
                                    .AxisX.MajorGrid.LineColor = Color.Gray
                                    .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
                                    .AxisX.LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep90
                                    ' An interval of 1 puts a label and a grid line at every
                                    ' month, so all twelve months show on the axis.
                                    .AxisX.LabelStyle.Interval = 1
                                    .AxisX.MajorGrid.Interval = 1

                                End With

                                'Define um estilo padrão de cores para o gráfico
                                .Palette = DataVisualization.Charting.ChartColorPalette.Fire

                                'Escolhendo as cores das linhas
                                'com legenda
                                For s As Integer = 0 To 1
                                    ' Ties each series to the chart's first legend and area, then
                                    ' colours the reference green and the kVA red.
                                    .Series(s).Legend = Me.chtGrafico_Potencia.Legends(0).Name
                                    .Series(s).ChartArea = Me.chtGrafico_Potencia.ChartAreas(0).Name

                                    Select Case s
                                        Case 0
                                            .Series(s).Color = Color.Green
                                        Case 1
                                            .Series(s).Color = Color.Red
                                    End Select

                                Next

                            End With

                            '#Gráfico 1-A - de carga por fase
                            'Montagem do gráfico
                            With chtGrafico_PorFase
                                'Limpa as séries
                                .Series.Clear()

                                'carrega as séries
                                With .Series
                                    .Add("Potência")
                                    .Add("Fase A")
                                    ' Type code B adds phase B, and code T adds both B and C. Any
                                    ' other code leaves only the reference and phase A, so the
                                    ' chart has four series only for T.
                                    If (strSg_Tipo_Transformador = "B") Or (strSg_Tipo_Transformador = "T") Then
                                        .Add("Fase B")
                                    End If
                                    If (strSg_Tipo_Transformador = "T") Then
                                        .Add("Fase C")
                                    End If
                                End With

                                'tipo de gráfico
                                .Series.Item(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
                                .Series.Item(1).ChartType = DataVisualization.Charting.SeriesChartType.Line

                                'tipo de gráfico
                                If (strSg_Tipo_Transformador = "B") Or (strSg_Tipo_Transformador = "T") Then
                                    .Series.Item(2).ChartType = DataVisualization.Charting.SeriesChartType.Line
                                End If
                                If (strSg_Tipo_Transformador = "T") Then
                                    .Series.Item(3).ChartType = DataVisualization.Charting.SeriesChartType.Line
                                End If

                                With .ChartAreas(0)
                                    'Backcolor do gráfico
                                    .BackColor = Color.Transparent

                                    'Hachuras no fundo
                                    .Area3DStyle.LightStyle = DataVisualization.Charting.LightStyle.Simplistic

                                    'Eixo Y
                                    .AxisY.Title = ""
                                    .AxisY.TitleFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                    .AxisY.TitleForeColor = Color.Blue
                                    .AxisY.MajorGrid.LineColor = Color.Gray
                                    .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
                                    .AxisY.LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep90
                                    .AxisY.LabelStyle.Interval = 0

                                    'Eixo X
                                    .AxisX.Title = "Unidade Transformadora: " & p_in_un_transformador & " - " & strDs_Tipo_Transformador & " - " & strDs_Tipo_Local & " - " & "Período"
                                    .AxisX.TitleFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                    .AxisX.TitleForeColor = Color.Blue
                                    .AxisX.MajorGrid.LineColor = Color.Gray
                                    .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
                                    .AxisX.LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep90
                                    .AxisX.LabelStyle.Interval = 1
                                    .AxisX.MajorGrid.Interval = 1

                                End With

                                'Define um estilo padrão de cores para o gráfico
                                .Palette = DataVisualization.Charting.ChartColorPalette.Fire

                                'Escolhendo as cores das linhas
                                'com legenda
                                For s As Integer = 0 To IIf(strSg_Tipo_Transformador = "B", 2, IIf(strSg_Tipo_Transformador = "T", 3, 1))
                                    ' The loop bound repeats the series-count rule, 2 for B, 3 for
                                    ' T and 1 otherwise, so every index it touches exists.
                                    .Series(s).Legend = Me.chtGrafico_Potencia.Legends(0).Name
                                    .Series(s).ChartArea = Me.chtGrafico_Potencia.ChartAreas(0).Name

                                    Select Case s
                                        Case 0
                                            .Series(s).Color = Color.Green
                                        Case 1
                                            .Series(s).Color = Color.Red
                                        Case 2
                                            .Series(s).Color = Color.Blue
                                        Case 3
                                            .Series(s).Color = Color.Orange
                                    End Select

                                Next

                            End With

                            '#Gráfico 2 - de consumo
                            With chtGrafico_Consumo
                                'Limpa as séries
                                .Series.Clear()

                                'carrega as séries
                                With .Series
                                    ' A single column series of monthly kWh, coloured orange
                                    ' below.
                                    .Add("kWh UC")
                                End With

                                'tipo de gráfico
                                .Series.Item(0).ChartType = DataVisualization.Charting.SeriesChartType.Column

                                With .ChartAreas(0)
                                    'Backcolor do gráfico
                                    .BackColor = Color.Transparent

                                    'Hachuras no fundo
                                    .Area3DStyle.LightStyle = DataVisualization.Charting.LightStyle.Simplistic

                                    'Eixo Y
                                    .AxisY.Title = ""
                                    .AxisY.TitleFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                    .AxisY.TitleForeColor = Color.Blue
                                    .AxisY.MajorGrid.LineColor = Color.Gray
                                    .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot

                                    'Eixo X
                                    .AxisX.Title = "Unidade Transformadora: " & p_in_un_transformador & " - " & strDs_Tipo_Transformador & " - " & strDs_Tipo_Local & " - " & "Período"
                                    .AxisX.TitleFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                    .AxisX.TitleForeColor = Color.Blue
                                    .AxisX.MajorGrid.LineColor = Color.Gray
                                    .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
                                    .AxisX.LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep90
                                    .AxisX.LabelStyle.Interval = 1
                                    .AxisX.MajorGrid.Interval = 1

                                End With

                                'Define um estilo padrão de cores para o gráfico
                                .Palette = DataVisualization.Charting.ChartColorPalette.Fire

                                .Series(0).Legend = Me.chtGrafico_Consumo.Legends(0).Name
                                .Series(0).ChartArea = Me.chtGrafico_Consumo.ChartAreas(0).Name
                                .Series(0).Color = Color.Orange

                            End With

                            '#Gráfico 3 - de consumidores
                            With chtGrafico_Consumidores
                                'Limpa as séries
                                .Series.Clear()

                                'carrega as séries
                                With .Series
                                    ' A single column series of the joined consumer-row count per
                                    ' month, coloured blue below.
                                    .Add("Qtd UC")
                                End With

                                'tipo de gráfico
                                .Series.Item(0).ChartType = DataVisualization.Charting.SeriesChartType.Column

                                With .ChartAreas(0)
                                    'Backcolor do gráfico
                                    .BackColor = Color.Transparent

                                    'Hachuras no fundo
                                    .Area3DStyle.LightStyle = DataVisualization.Charting.LightStyle.Simplistic

                                    'Eixo Y
                                    .AxisY.Title = ""
                                    .AxisY.TitleFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                    .AxisY.TitleForeColor = Color.Blue
                                    .AxisY.MajorGrid.LineColor = Color.Gray
                                    .AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot

                                    'Eixo X
                                    .AxisX.Title = "Unidade Transformadora: " & p_in_un_transformador & " - " & strDs_Tipo_Transformador & " - " & strDs_Tipo_Local & " - " & "Período"
                                    .AxisX.TitleFont = New Font("Segoe UI", 8, FontStyle.Bold)
                                    .AxisX.TitleForeColor = Color.Blue
                                    .AxisX.MajorGrid.LineColor = Color.Gray
                                    .AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
                                    .AxisX.LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep90
                                    .AxisX.LabelStyle.Interval = 1
                                    .AxisX.MajorGrid.Interval = 1

                                End With

                                'Define um estilo padrão de cores para o gráfico
                                .Palette = DataVisualization.Charting.ChartColorPalette.Fire

                                .Series(0).Legend = Me.chtGrafico_Consumidores.Legends(0).Name
                                .Series(0).ChartArea = Me.chtGrafico_Consumidores.ChartAreas(0).Name
                                .Series(0).Color = Color.Blue

                            End With

                            '#Dimensiona as variáveis
                            dblVl_Potencia_Nominal = IIf(IsDBNull(rs.Fields("vl_potencia_nominal").Value), 0, rs.Fields("vl_potencia_nominal").Value)
                            ' All twelve months come from one row. The nominal power is drawn
                            ' as a flat reference line across every month.
                            For x As Integer = 1 To 12
                                ' Reads month x from its _NN columns into index x - 1, keeping the
                                ' oldest month first as Pre_Carga seeded it.
                                Anos_Meses(x - 1) = IIf(IsDBNull(rs.Fields("mes_" & Format(x, "00")).Value), 0, rs.Fields("mes_" & Format(x, "00")).Value)
                                Kvas(x - 1) = IIf(IsDBNull(rs.Fields("kva_" & Format(x, "00")).Value), 0, rs.Fields("kva_" & Format(x, "00")).Value)
                                Kwhs(x - 1) = IIf(IsDBNull(rs.Fields("kwh_" & Format(x, "00")).Value), 0, rs.Fields("kwh_" & Format(x, "00")).Value)
                                Qtds(x - 1) = IIf(IsDBNull(rs.Fields("qtd_" & Format(x, "00")).Value), 0, rs.Fields("qtd_" & Format(x, "00")).Value)
                                Refs(x - 1) = dblVl_Potencia_Nominal
                                ' Turns the yyyyMM integer into MM/yyyy text for the X axis, using
                                ' its last two and first four characters. A zero label becomes
                                ' 0/0.
                                Mess(x - 1) = Strings.Right(Anos_Meses(x - 1), 2) & "/" & Strings.Left(Anos_Meses(x - 1), 4)
                                ' The per-phase reference is nominal power divided by the number
                                ' of phases. A nominal power of 75 gives 25 for every month on a
                                ' type T unit, 37.5 on type B, and 75 otherwise.
                                Refs_Fase(x - 1) = (dblVl_Potencia_Nominal / IIf(strSg_Tipo_Transformador = "B", 2, IIf(strSg_Tipo_Transformador = "T", 3, 1)))
                                Kva_A(x - 1) = IIf(IsDBNull(rs.Fields("kva_a_" & Format(x, "00")).Value), 0, rs.Fields("kva_a_" & Format(x, "00")).Value)
                                Kva_B(x - 1) = IIf(IsDBNull(rs.Fields("kva_b_" & Format(x, "00")).Value), 0, rs.Fields("kva_b_" & Format(x, "00")).Value)
                                Kva_C(x - 1) = IIf(IsDBNull(rs.Fields("kva_c_" & Format(x, "00")).Value), 0, rs.Fields("kva_c_" & Format(x, "00")).Value)
                            Next

                            '#Chama a rotina de desenho
                            With Me.chtGrafico_Potencia

                                ' DataBindXY pairs each label with the value at the same index,
                                ' giving twelve points per series.
                                .Series(0).Points.DataBindXY(Mess, Refs)
                                .Series(1).Points.DataBindXY(Mess, Kvas)

                                For s As Integer = 0 To 1
                                    .Series(s).IsValueShownAsLabel = True
                                    .Series(s).Font = New Font("Segoe UI", 8, System.Drawing.FontStyle.Regular)
                                Next

                                .ChartAreas(0).Area3DStyle.Enable3D = False

                            End With

                            '#Chama a rotina de desenho por fase
                            With Me.chtGrafico_PorFase

                                .Series(0).Points.DataBindXY(Mess, Refs_Fase)
                                .Series(1).Points.DataBindXY(Mess, Kva_A)
                                ' Binds B and C only when those series were added above, so
                                ' indexes 2 and 3 exist whenever they are used.
                                If (strSg_Tipo_Transformador = "B") Or (strSg_Tipo_Transformador = "T") Then
                                    .Series(2).Points.DataBindXY(Mess, Kva_B)
                                End If
                                If (strSg_Tipo_Transformador = "T") Then
                                    .Series(3).Points.DataBindXY(Mess, Kva_C)
                                End If

                                For s As Integer = 0 To IIf(strSg_Tipo_Transformador = "B", 2, IIf(strSg_Tipo_Transformador = "T", 3, 1))
                                    .Series(s).IsValueShownAsLabel = True
                                    .Series(s).Font = New Font("Segoe UI", 8, System.Drawing.FontStyle.Regular)
                                Next

                                .ChartAreas(0).Area3DStyle.Enable3D = False

                            End With

                            '#Chama a rotina de desenho
                            With Me.chtGrafico_Consumo
                                .Series(0).Points.DataBindXY(Mess, Kwhs)
                                .Series(0).IsValueShownAsLabel = True
                                .Series(0).Font = New Font("Segoe UI", 8, System.Drawing.FontStyle.Regular)
                                .ChartAreas(0).Area3DStyle.Enable3D = False
                            End With

                            '#Chama a rotina de desenho
                            With Me.chtGrafico_Consumidores
                                .Series(0).Points.DataBindXY(Mess, Qtds)
                                .Series(0).IsValueShownAsLabel = True
                                .Series(0).Font = New Font("Segoe UI", 8, System.Drawing.FontStyle.Regular)
                                .ChartAreas(0).Area3DStyle.Enable3D = False
                            End With

                            '#Definindo legendas e Labels
                            Me.chtGrafico_Potencia.Legends(0).Enabled = Me.chk_Grafico_Legenda.Checked
                            Me.chtGrafico_Consumo.Legends(0).Enabled = Me.chk_Grafico_Legenda.Checked
                            Me.chtGrafico_Consumidores.Legends(0).Enabled = Me.chk_Grafico_Legenda.Checked

                        Else

                            'desabilita os controles de definição
                            chk_Grafico_Legenda.Enabled = False
                            ' No stored row matches this text, so the checkboxes are disabled and
                            ' the charts are not cleared.
                            chk_Grafico_Valores.Enabled = False
                            chk_Grafico_Grade.Enabled = False

                        End If
                        .Close()
                    End If
                End With
            End If

        Catch ex As Exception
            ' A failure shows as a message box, and the charts keep whatever was applied before
            ' it.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub tsb_Fechar_Click(sender As System.Object, e As System.EventArgs) Handles tsb_Fechar.Click
        ' Closing runs FormClosing, which may call the owner's method, and then FormClosed, which
        ' disposes the form.
        Call Me.Close()
    End Sub

    Private Sub lsv_Transformadores_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lsv_Transformadores.DoubleClick

        With lsv_Transformadores
            'Verifica se tem items selecionados
            If .SelectedItems.Count > 0 Then
                ' Only the first selected item is charted, and its text, the installation value,
                ' is the lookup key. Nothing happens when no item is selected.
                Call Me.Monta_Grafico(.SelectedItems.Item(0).Text)
            End If
        End With

    End Sub

    Private Sub chk_Grafico_Legenda_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Grafico_Legenda.CheckedChanged
        If chk_Grafico_Legenda.Checked Then
            ' Enabling requires more than one series in chtGrafico_Potencia, and Monta_Grafico
            ' gives it two; disabling requires at least one. Both branches apply to all four
            ' charts, including the phase chart.
            If Me.chtGrafico_Potencia.Series.Count > 1 Then
                Me.chtGrafico_Potencia.Legends(0).Enabled = True
                Me.chtGrafico_PorFase.Legends(0).Enabled = True
                Me.chtGrafico_Consumo.Legends(0).Enabled = True
                Me.chtGrafico_Consumidores.Legends(0).Enabled = True
            End If
        Else
            If Me.chtGrafico_Potencia.Series.Count > 0 Then
                Me.chtGrafico_Potencia.Legends(0).Enabled = False
                Me.chtGrafico_PorFase.Legends(0).Enabled = False
                Me.chtGrafico_Consumo.Legends(0).Enabled = False
                Me.chtGrafico_Consumidores.Legends(0).Enabled = False
            End If
        End If
    End Sub

    Private Sub chk_Grafico_Grade_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Grafico_Grade.CheckedChanged
        ' Turns the X and Y major grids on or off together for chtGrafico_Potencia,
        ' chtGrafico_Consumo and chtGrafico_Consumidores. The phase chart's grids are left as they
        ' are.
        Me.chtGrafico_Potencia.ChartAreas(0).AxisX.MajorGrid.Enabled = Me.chk_Grafico_Grade.Checked
        Me.chtGrafico_Consumo.ChartAreas(0).AxisX.MajorGrid.Enabled = Me.chk_Grafico_Grade.Checked
        Me.chtGrafico_Consumidores.ChartAreas(0).AxisX.MajorGrid.Enabled = Me.chk_Grafico_Grade.Checked
        Me.chtGrafico_Potencia.ChartAreas(0).AxisY.MajorGrid.Enabled = Me.chk_Grafico_Grade.Checked
        Me.chtGrafico_Consumo.ChartAreas(0).AxisY.MajorGrid.Enabled = Me.chk_Grafico_Grade.Checked
        Me.chtGrafico_Consumidores.ChartAreas(0).AxisY.MajorGrid.Enabled = Me.chk_Grafico_Grade.Checked
    End Sub

    ''' <summary>
    ''' Checked gives Line and Column series; unchecked switches the lines to FastLine and the
    ''' columns to RangeColumn. sender.Checked is read late bound, so the sender must have a Checked
    ''' property.
    ''' </summary>
    Private Sub chk_Grafico_Valores_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Grafico_Valores.CheckedChanged

        'Gráfico de Carga
        With chtGrafico_Potencia
            If .Series.Count > 1 Then
                .Series(0).ChartType = IIf(sender.Checked, DataVisualization.Charting.SeriesChartType.Line, DataVisualization.Charting.SeriesChartType.FastLine)
                .Series(1).ChartType = IIf(sender.Checked, DataVisualization.Charting.SeriesChartType.Line, DataVisualization.Charting.SeriesChartType.FastLine)
            End If
        End With

        'Gráfico de Carga por fase
        With chtGrafico_PorFase
            ' The phase chart checks the count before each index, because its number of series
            ' varies with the type code.
            If .Series.Count > 1 Then
                .Series(0).ChartType = IIf(sender.Checked, DataVisualization.Charting.SeriesChartType.Line, DataVisualization.Charting.SeriesChartType.FastLine)
                .Series(1).ChartType = IIf(sender.Checked, DataVisualization.Charting.SeriesChartType.Line, DataVisualization.Charting.SeriesChartType.FastLine)
            End If
            If .Series.Count > 2 Then
                .Series(2).ChartType = IIf(sender.Checked, DataVisualization.Charting.SeriesChartType.Line, DataVisualization.Charting.SeriesChartType.FastLine)
            End If
            If .Series.Count > 3 Then
                .Series(3).ChartType = IIf(sender.Checked, DataVisualization.Charting.SeriesChartType.Line, DataVisualization.Charting.SeriesChartType.FastLine)
            End If
        End With

        'Gráfico de consumo
        With chtGrafico_Consumo
            .Series(0).ChartType = IIf(sender.Checked, DataVisualization.Charting.SeriesChartType.Column, DataVisualization.Charting.SeriesChartType.RangeColumn)
        End With

        'Gráfico de consumidores
        With chtGrafico_Consumidores
            .Series(0).ChartType = IIf(sender.Checked, DataVisualization.Charting.SeriesChartType.Column, DataVisualization.Charting.SeriesChartType.RangeColumn)
        End With

    End Sub

End Class
