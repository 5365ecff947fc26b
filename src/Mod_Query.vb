''' <summary>
''' Builds summary tables for a set of DataGridView controls from MySQL data read through ADODB.
''' Process_Managerial is the single entry point: it matches the first grid's normalized name
''' against known table names and hands the grids and a SQL filter to one processing routine per
''' table. Each routine runs a grouped query, walks the recordset in its ORDER BY sequence, and
''' passes one row at a time to Add_Rows_DataGridView_Custom. It also passes a reset flag that is
''' computed by comparing the current row's group ids with the previous row's. Load_Feeder
''' separately turns the feeder table into an id/sigla array.
''' </summary>
Public Module Mod_Query

#Region "Processos para carregamento de tabelas"

    ''' <summary>
    ''' Returns one row per feeder, with the id in column 0 and the sigla in column 1, both as
    ''' strings and in ascending id order. There is no Try block, so any exception raised while
    ''' reading or splitting reaches the caller.
    ''' </summary>
    Public Function Load_Feeder() As String(,)

        ' The function result stays Nothing until the complete array has been built on the last
        ' line.
        Load_Feeder = Nothing
        ' Asks the support layer for one "id^sigla" string per feeder, joined with commas and
        ' ordered by id, then splits it back into entries. For example, "3^A1,7^B2" becomes
        ' {"3^A1", "7^B2"}.
        Dim Lista_Arr() As String = Split(Falcon_Sup.Mod_Hand.Get_Values_Field_Table("CONCAT(`id`, '^',`sigla`)", Falcon_Dic.Clas_Objetos.CO_Table_Alimentador, "", "0^''", Falcon_Sup.Clas_Main.Integracao.BD_Falcon, False, ",", "`id` ASC", False), ",")
        Dim Temp_Arr() As String
        ' VB array bounds are inclusive, so an upper bound of n - 1 gives n rows, and the second
        ' bound of 1 gives exactly two columns.
        Dim Result_Arr(Lista_Arr.GetUpperBound(0), 1) As String
        For i As Int32 = Lista_Arr.GetLowerBound(0) To Lista_Arr.GetUpperBound(0)
            ' Splits one entry on the caret, so "7^B2" gives {"7", "B2"}. Only parts 0 and 1 are
            ' copied, so any text after a second caret in an entry is dropped.
            Temp_Arr = Split(Lista_Arr(i), "^")
            Result_Arr(i, 0) = Temp_Arr(0)
            Result_Arr(i, 1) = Temp_Arr(1)
        Next
        ' The result keeps the order of Lista_Arr, so row i of the result always corresponds to
        ' entry i of the split list.
        Load_Feeder = Result_Arr

    End Function

#End Region

#Region "Séção para processamento dos conjuntos de dados"

    ''' <summary>
    ''' Chooses the processing routine from the name of the first grid only. The Criterion string is
    ''' passed through unchanged and becomes the WHERE clause of the chosen query. When no case
    ''' matches, nothing runs and the grids are left as they were.
    ''' </summary>
    Public Sub Process_Managerial(ByRef DataGridView_Owner() As DataGridView, ByVal Criterion As String)

        ' Each Case lowercases the table constant and strips its backticks, so a constant written
        ' in quoted form still equals the bare lowercased name taken from the grid.
        Select Case Falcon_Sup.Mod_Head.Normalize_Table_Name(DataGridView_Owner(0).Name).ToLower()
            Case Falcon_Dic.Clas_Objetos.CO_Table_Segmento_Media_Tensao.ToLower().Replace("`", "")
                Process_Managerial_Segment_Medium_Voltage(DataGridView_Owner(0), Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Segmento_Baixa_Tensao.ToLower().Replace("`", "")
                Process_Managerial_Segment_Low_Voltage(DataGridView_Owner(0), Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Eq_Transformador.ToLower().Replace("`", "")
                ' The transformer routine receives the whole array because it fills two grids:
                ' element 0 for power and element 1 for quantity.
                Process_Managerial_Eq_Transformer(DataGridView_Owner, Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Un_Consumidor.ToLower().Replace("`", "")
                Process_Managerial_Un_Consumer(DataGridView_Owner(0), Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Ramal_Ligacao.ToLower().Replace("`", "")
                Process_Managerial_Service_Connection(DataGridView_Owner(0), Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Eq_Medidor.ToLower().Replace("`", "")
                Process_Managerial_Eq_Meter(DataGridView_Owner(0), Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Eq_Compensador_Reativo.ToLower().Replace("`", "")
                ' The compensator, regulator and disconnector routines also take the array, but
                ' each forwards only element 0 to the shared owner/type counter.
                Process_Managerial_Eq_Reactive_Compensator(DataGridView_Owner, Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Eq_Regulador.ToLower().Replace("`", "")
                Process_Managerial_Eq_Regulator(DataGridView_Owner, Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Eq_Seccionador.ToLower().Replace("`", "")
                Process_Managerial_Eq_Disconnector(DataGridView_Owner, Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Ponto_Iluminacao.ToLower().Replace("`", "")
                ' Lighting and notable points go directly to the shared owner/type counter through
                ' their own small wrappers.
                Process_Managerial_Lighting_Point(DataGridView_Owner(0), Criterion)
            Case Falcon_Dic.Clas_Objetos.CO_Table_Ponto_Notavel.ToLower().Replace("`", "")
                Process_Managerial_Notable_Point(DataGridView_Owner(0), Criterion)
        End Select

    End Sub

    ''' <summary>
    ''' Sums conductor length per owner, conductor formation, region and feeder for the
    ''' medium-voltage segment view. Each result row is sent to the grid together with a flag that
    ''' says whether it starts a new grid row.
    ''' </summary>
    Private Sub Process_Managerial_Segment_Medium_Voltage(ByRef DataGridView_Owner As DataGridView, ByVal Criterion As String)

        ' The p-variables hold the current record's values. The Prior_ variables hold the ids of
        ' the group that last caused a reset and start at 0.
        Dim pId_Owner As Double = 0
        Dim pDsc_Owner As String = String.Empty
        Dim pID_Conductors As Double = 0
        Dim pDsc_Conductors As String = String.Empty
        Dim pID_Region As Double = 0
        Dim pDsc_Region As String = String.Empty
        Dim pId_Feeder As Double = 0
        Dim pQt_Length As Double = 0
        ' Starts as True, but it is recomputed for every record before it is used.
        Dim pResetContagem As Boolean = True
        Dim Prior_pId_Owner As Double = 0
        Dim Prior_pId_Conductors As Double = 0
        Dim Prior_pID_Region As Double = 0
        Dim SQL As String = String.Empty
        ' Created empty here and filled by Query_Consult, which receives it as an argument.
        Dim Recordset As New ADODB.Recordset

        ' Any failure inside this block, including a Nothing Criterion (Criterion.Trim is called
        ' on it), ends processing for this grid and is reported in a message box.
        Try
            ' Joins the view to segmento_condutor to obtain the conductor formation. Every `id_ in
            ' Criterion is rewritten to `t1`.`id_ so that filter columns refer to the view rather
            ' than the joined table. A missing region becomes id 1 with 'Não informado', and a
            ' missing feeder becomes id 1. Because the ORDER BY follows the GROUP BY columns, rows
            ' that share owner, conductor and region arrive one after another, which the reset
            ' comparison below depends on.
            SQL = "SELECT `t1`.`id_proprietario`, `t1`.`ds_proprietario`, `t2`.`id_condutor_formacao`, `t2`.`ds_condutor_formacao`, " & _
                        " IFNULL(`t1`.`id_regiao`,1) `id_regiao`, IFNULL(`t1`.`ds_regiao`,'Não informado') `ds_regiao`, IFNULL(`t1`.`id_alimentador`,1) `id_alimentador`, SUM(`t1`.`vl_total_comprimento`) `vl_total_comprimento` " & vbNewLine &
                        "FROM " & "`" & Falcon_Sup.Clas_Main.Integracao.BD_Falcon.Replace("`", "") & "`" & "." & "`" & Falcon_Dic.Clas_Objetos.CO_View_Segmento_Media_Tensao.Replace("`", "") & "`" & " `t1` " & vbNewLine &
                        "INNER JOIN `segmento_condutor` `t2` ON(`t2`.`id` = `t1`.`id_segmento_condutor`)" &
                        IIf(Criterion.Trim.Length > 0, "WHERE " & Criterion.Replace("`id_", "`t1`.`id_"), "") & vbNewLine &
                        "GROUP BY `t1`.`id_proprietario`, `t2`.`id_condutor_formacao`, `t1`.`id_regiao`, `t1`.`id_alimentador` " & vbNewLine &
                        "ORDER BY `t1`.`id_proprietario` ASC, `t2`.`id_condutor_formacao` ASC, `t1`.`id_regiao` ASC, `t1`.`id_alimentador`  ASC"

            ' When Query_Consult returns False, the routine adds no rows and shows no message of
            ' its own.
            If (Falcon_Sup.Clas_MySQL.Query_Consult(SQL, Recordset, True, True)) Then
                With Recordset
                    ' State 1 is ADO's open state. The recordset is read and closed only when it
                    ' is open.
                    If (.State = 1) Then
                        If (.RecordCount > 0) Then
                            Do Until .EOF
                                ' IIf evaluates both of its branches, but on a DBNull the value
                                ' branch is simply discarded. Null ids become 0 and null
                                ' descriptions become empty strings.
                                pId_Owner = IIf(IsDBNull(.Fields("id_proprietario").Value), 0, .Fields("id_proprietario").Value)
                                pDsc_Owner = IIf(IsDBNull(.Fields("ds_proprietario").Value), "", .Fields("ds_proprietario").Value)
                                pID_Conductors = IIf(IsDBNull(.Fields("id_condutor_formacao").Value), 0, .Fields("id_condutor_formacao").Value)
                                pDsc_Conductors = IIf(IsDBNull(.Fields("ds_condutor_formacao").Value), "", .Fields("ds_condutor_formacao").Value)
                                pID_Region = IIf(IsDBNull(.Fields("id_regiao").Value), 0, .Fields("id_regiao").Value)
                                pDsc_Region = IIf(IsDBNull(.Fields("ds_regiao").Value), "", .Fields("ds_regiao").Value)
                                pId_Feeder = IIf(IsDBNull(.Fields("id_alimentador").Value), 0, .Fields("id_alimentador").Value)
                                pQt_Length = IIf(IsDBNull(.Fields("vl_total_comprimento").Value), 0, .Fields("vl_total_comprimento").Value)
                                'Processo especial para utilizar outra coluna para impressão dos totais alternados
                                If ((Prior_pId_Owner = pId_Owner) AndAlso (Prior_pId_Conductors = pID_Conductors)) Then
                                    ' Owner and conductor equal the previous record's. A different
                                    ' region starts a new grid row and records the new group; the
                                    ' same region means only the feeder differs.
                                    If (Not (Prior_pID_Region = pID_Region)) Then
                                        pResetContagem = True
                                        Prior_pId_Owner = pId_Owner
                                        Prior_pId_Conductors = pID_Conductors
                                        Prior_pID_Region = pID_Region
                                    Else
                                        ' Same owner, conductor and region as the previous record,
                                        ' so this feeder's value continues the current grid row.
                                        ' The Prior_ ids are already equal and are left unchanged.
                                        pResetContagem = False
                                    End If
                                Else
                                    ' Owner or conductor changed. For example, the ids (owner,
                                    ' conductor, region) of (1,2,3), (1,2,3), (1,2,4), (1,5,4)
                                    ' give True, False, True, True. Because the Prior_ ids start
                                    ' at 0, the first record is True unless all three of its ids
                                    ' are 0.
                                    pResetContagem = True
                                    Prior_pId_Owner = pId_Owner
                                    Prior_pId_Conductors = pID_Conductors
                                    Prior_pID_Region = pID_Region
                                End If

                                ' The value array is ordered owner, conductor, region, feeder id,
                                ' length. The numeric values are converted to String implicitly
                                ' when the array is built. The three names label the descriptive
                                ' columns, and "vl_total" names the total column. The format, the
                                ' number 1000 and the reset flag are passed through unchanged.
                                Call Add_Rows_DataGridView_Custom(DataGridView_Owner,
                                                                  New String() {pDsc_Owner, pDsc_Conductors, pDsc_Region, pId_Feeder, pQt_Length},
                                                                  New String() {"ds_proprietario", "ds_condutor_formacao", "ds_regiao"},
                                                                  "vl_total",
                                                                 "#,#####0.00000",
                                                                 1000,
                                                                 pResetContagem)

                                ' MoveNext must remain the last step of the loop body. Without it,
                                ' .EOF never becomes True and the loop repeats the same record.
                                .MoveNext()
                            Loop
                        End If
                        ' Closing happens only inside the open-state branch, after all records
                        ' have been read.
                        .Close()
                    End If
                End With
            End If
        Catch Any_Exception As Exception
            ' The connection's ADO error collection is checked first, because a provider error
            ' there usually says more than the .NET exception message.
            With Falcon_Sup.Clas_MySQL.Adodb_Connection
                If (.Errors.Count > 0) Then
                    ' Shows the most recently added ADO error, which is the last item in the
                    ' collection.
                    MessageBox.Show(String.Concat("Erro: ", .Errors.Item(.Errors.Count - 1).Description.ToString), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(String.Concat("Erro: ", Any_Exception.Message), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With
        Finally
            ' Runs on both success and failure. It drops this routine's reference to the
            ' recordset.
            Recordset = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Same procedure as the medium-voltage routine, but it reads the low-voltage segment view. The
    ''' SQL, the null defaults, the reset rules and the grid call should be kept identical between
    ''' the two.
    ''' </summary>
    Private Sub Process_Managerial_Segment_Low_Voltage(ByRef DataGridView_Owner As DataGridView, ByVal Criterion As String)

        Dim pId_Owner As Double = 0
        Dim pDsc_Owner As String = String.Empty
        Dim pID_Conductors As Double = 0
        Dim pDsc_Conductors As String = String.Empty
        Dim pID_Region As Double = 0
        Dim pDsc_Region As String = String.Empty
        Dim pId_Feeder As Double = 0
        Dim pQt_Length As Double = 0
        Dim pResetContagem As Boolean = True
        Dim Prior_pId_Owner As Double = 0
        Dim Prior_pId_Conductors As Double = 0
        Dim Prior_pID_Region As Double = 0
        Dim SQL As String = String.Empty
        Dim Recordset As New ADODB.Recordset

        Try
            ' Only the view constant differs from the medium-voltage query. The `id_ to `t1`.`id_
            ' rewrite of Criterion is needed for the same reason: the joined conductor table is
            ' present here too.
            SQL = "SELECT `t1`.`id_proprietario`, `t1`.`ds_proprietario`, `t2`.`id_condutor_formacao`, `t2`.`ds_condutor_formacao`, " & _
                        " IFNULL(`t1`.`id_regiao`,1) `id_regiao`, IFNULL(`t1`.`ds_regiao`,'Não informado') `ds_regiao`, IFNULL(`t1`.`id_alimentador`,1) `id_alimentador`, SUM(`t1`.`vl_total_comprimento`) `vl_total_comprimento` " & vbNewLine &
                        "FROM " & "`" & Falcon_Sup.Clas_Main.Integracao.BD_Falcon.Replace("`", "") & "`" & "." & "`" & Falcon_Dic.Clas_Objetos.CO_View_Segmento_Baixa_Tensao.Replace("`", "") & "`" & " `t1` " & vbNewLine &
                        "INNER JOIN `segmento_condutor` `t2` ON(`t2`.`id` = `t1`.`id_segmento_condutor`)" &
                        IIf(Criterion.Trim.Length > 0, "WHERE " & Criterion.Replace("`id_", "`t1`.`id_"), "") & vbNewLine &
                        "GROUP BY `t1`.`id_proprietario`, `t2`.`id_condutor_formacao`, `t1`.`id_regiao`, `t1`.`id_alimentador` " & vbNewLine &
                        "ORDER BY `t1`.`id_proprietario` ASC, `t2`.`id_condutor_formacao` ASC, `t1`.`id_regiao` ASC, `t1`.`id_alimentador`  ASC"

            If (Falcon_Sup.Clas_MySQL.Query_Consult(SQL, Recordset, True, True)) Then
                With Recordset
                    If (.State = 1) Then
                        If (.RecordCount > 0) Then
                            Do Until .EOF
                                pId_Owner = IIf(IsDBNull(.Fields("id_proprietario").Value), 0, .Fields("id_proprietario").Value)
                                pDsc_Owner = IIf(IsDBNull(.Fields("ds_proprietario").Value), "", .Fields("ds_proprietario").Value)
                                pID_Conductors = IIf(IsDBNull(.Fields("id_condutor_formacao").Value), 0, .Fields("id_condutor_formacao").Value)
                                pDsc_Conductors = IIf(IsDBNull(.Fields("ds_condutor_formacao").Value), "", .Fields("ds_condutor_formacao").Value)
                                pID_Region = IIf(IsDBNull(.Fields("id_regiao").Value), 0, .Fields("id_regiao").Value)
                                pDsc_Region = IIf(IsDBNull(.Fields("ds_regiao").Value), "", .Fields("ds_regiao").Value)
                                pId_Feeder = IIf(IsDBNull(.Fields("id_alimentador").Value), 0, .Fields("id_alimentador").Value)
                                pQt_Length = IIf(IsDBNull(.Fields("vl_total_comprimento").Value), 0, .Fields("vl_total_comprimento").Value)
                                'Processo especial para utilizar outra coluna para impressão dos totais alternados
                                If ((Prior_pId_Owner = pId_Owner) AndAlso (Prior_pId_Conductors = pID_Conductors)) Then
                                    ' A new region under the same owner and conductor starts a new
                                    ' grid row. The same region only adds another feeder to the
                                    ' current row.
                                    If (Not (Prior_pID_Region = pID_Region)) Then
                                        pResetContagem = True
                                        Prior_pId_Owner = pId_Owner
                                        Prior_pId_Conductors = pID_Conductors
                                        Prior_pID_Region = pID_Region
                                    Else
                                        pResetContagem = False
                                    End If
                                Else
                                    ' This branch also covers the first record and every change of
                                    ' owner or conductor.
                                    pResetContagem = True
                                    Prior_pId_Owner = pId_Owner
                                    Prior_pId_Conductors = pID_Conductors
                                    Prior_pID_Region = pID_Region
                                End If

                                ' The grid receives five values in the order owner, conductor,
                                ' region, feeder id, length, formatted with five decimals.
                                Call Add_Rows_DataGridView_Custom(DataGridView_Owner,
                                                                  New String() {pDsc_Owner, pDsc_Conductors, pDsc_Region, pId_Feeder, pQt_Length},
                                                                  New String() {"ds_proprietario", "ds_condutor_formacao", "ds_regiao"},
                                                                  "vl_total",
                                                                 "#,#####0.00000",
                                                                 1000,
                                                                 pResetContagem)

                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
        Catch Any_Exception As Exception
            With Falcon_Sup.Clas_MySQL.Adodb_Connection
                If (.Errors.Count > 0) Then
                    MessageBox.Show(String.Concat("Erro: ", .Errors.Item(.Errors.Count - 1).Description.ToString), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(String.Concat("Erro: ", Any_Exception.Message), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With
        Finally
            Recordset = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Reads vw_eq_transformador grouped by owner, transformer type, region and feeder. One pass
    ''' fills two grids: summed apparent power goes to element 0 and the record count goes to
    ''' element 1. Both grids receive the same reset flag, so their row breaks stay aligned.
    ''' </summary>
    Private Sub Process_Managerial_Eq_Transformer(ByRef DataGridView_Owner() As DataGridView, ByVal Criterion As String)

        Dim pId_Owner As Double = 0
        Dim pDsc_Owner As String = String.Empty
        Dim pID_Transformer_Type As Double = 0
        Dim pDsc_Transformer_Type As String = String.Empty
        Dim pID_Region As Double = 0
        Dim pDsc_Region As String = String.Empty
        Dim pId_Feeder As Double = 0
        Dim pVl_Nominal As Double = 0
        Dim pCt_Total As Long = 0
        Dim pResetContagem As Boolean = True
        Dim Prior_pId_Owner As Double = 0
        Dim Prior_pID_Transformer_Type As Double = 0
        Dim Prior_pID_Region As Double = 0
        Dim SQL As String = String.Empty
        Dim Recordset As New ADODB.Recordset

        Try
            ' There is no join, so Criterion is used verbatim. COUNT(*) gives the number of
            ' transformers per group, and SUM gives their total apparent power. Region and feeder
            ' nulls default to 1, as in the segment queries.
            SQL = "SELECT `id_proprietario`, `ds_proprietario`, `id_tipo_transformador`, `ds_tipo_transformador`, " & _
                        " IFNULL(`id_regiao`,1) `id_regiao`, IFNULL(`ds_regiao`,'Não informado') `ds_regiao`, IFNULL(`id_alimentador`,1) `id_alimentador`, COUNT(*) `qtde`, SUM(`vl_tipo_potencia_aparente`) `vl_tipo_potencia_aparente` " & vbNewLine &
                        "FROM vw_eq_transformador" & vbNewLine &
                        IIf(Criterion.Trim.Length > 0, "WHERE " & Criterion, "") & vbNewLine &
                        "GROUP BY `id_proprietario`, `id_tipo_transformador`, `id_regiao`, `id_alimentador`" & vbNewLine &
                        "ORDER BY `id_proprietario` ASC, `id_tipo_transformador` ASC, `id_regiao` ASC, `id_alimentador` ASC"

            If (Falcon_Sup.Clas_MySQL.Query_Consult(SQL, Recordset, True, True)) Then
                With Recordset
                    ' State 1 means open. A closed recordset is neither read nor closed.
                    If (.State = 1) Then
                        If (.RecordCount > 0) Then
                            Do Until .EOF
                                pId_Owner = IIf(IsDBNull(.Fields("id_proprietario").Value), 0, .Fields("id_proprietario").Value)
                                pDsc_Owner = IIf(IsDBNull(.Fields("ds_proprietario").Value), "", .Fields("ds_proprietario").Value)
                                pID_Transformer_Type = IIf(IsDBNull(.Fields("id_tipo_transformador").Value), 0, .Fields("id_tipo_transformador").Value)
                                pDsc_Transformer_Type = IIf(IsDBNull(.Fields("ds_tipo_transformador").Value), "", .Fields("ds_tipo_transformador").Value)
                                pID_Region = IIf(IsDBNull(.Fields("id_regiao").Value), 0, .Fields("id_regiao").Value)
                                pDsc_Region = IIf(IsDBNull(.Fields("ds_regiao").Value), "", .Fields("ds_regiao").Value)
                                pId_Feeder = IIf(IsDBNull(.Fields("id_alimentador").Value), 0, .Fields("id_alimentador").Value)
                                ' A group whose power values are all null sums to NULL and is
                                ' stored here as 0.
                                pVl_Nominal = IIf(IsDBNull(.Fields("vl_tipo_potencia_aparente").Value), 0, .Fields("vl_tipo_potencia_aparente").Value)
                                ' qtde comes from COUNT(*), so it is never null for a returned
                                ' group. The IIf is kept for consistency with the other reads.
                                pCt_Total = IIf(IsDBNull(.Fields("qtde").Value), 0, .Fields("qtde").Value)
                                'Processo especial para utilizar outra coluna para impressão dos totais alternados
                                If ((Prior_pId_Owner = pId_Owner) AndAlso (Prior_pID_Transformer_Type = pID_Transformer_Type)) Then
                                    ' The same owner and type in a different region starts a new
                                    ' row in both grids.
                                    If (Not (Prior_pID_Region = pID_Region)) Then
                                        pResetContagem = True
                                        Prior_pId_Owner = pId_Owner
                                        Prior_pID_Transformer_Type = pID_Transformer_Type
                                        Prior_pID_Region = pID_Region
                                    Else
                                        ' Same owner, type and region means this record only adds
                                        ' another feeder column to the current row.
                                        pResetContagem = False
                                    End If
                                Else
                                    pResetContagem = True
                                    Prior_pId_Owner = pId_Owner
                                    Prior_pID_Transformer_Type = pID_Transformer_Type
                                    Prior_pID_Region = pID_Region
                                End If
                                ' Power is written only if the first grid's name contains
                                ' "_potencia", using two decimals and the number 1.
                                If (DataGridView_Owner(0).Name.ToLower().Contains("_potencia")) Then
                                    Call Mod_Datagridview.Add_Rows_DataGridView_Custom(DataGridView_Owner(0),
                                                                                       New String() {pDsc_Owner, pDsc_Transformer_Type, pDsc_Region, pId_Feeder, pVl_Nominal},
                                                                                       New String() {"ds_proprietario", "ds_tipo_transformador", "ds_regiao"},
                                                                                      "vl_total",
                                                                                     "#,##0.00",
                                                                                     1, pResetContagem)
                                End If

                                ' Index 1 is read unconditionally. With a one-element array the
                                ' resulting exception is caught below and shown in a message box.
                                ' The count is written only if that grid's name contains
                                ' "_quantidade".
                                If (DataGridView_Owner(1).Name.ToLower().Contains("_quantidade")) Then
                                    Call Mod_Datagridview.Add_Rows_DataGridView_Custom(DataGridView_Owner(1),
                                                                                      New String() {pDsc_Owner, pDsc_Transformer_Type, pDsc_Region, pId_Feeder, pCt_Total},
                                                                                      New String() {"ds_proprietario", "ds_tipo_transformador", "ds_regiao"},
                                                                                      "qt_total",
                                                                                      "#0",
                                                                                      1, pResetContagem)
                                End If

                                ' Advances once per record, after both grids have received their
                                ' value.
                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
        Catch Any_Exception As Exception
            With Falcon_Sup.Clas_MySQL.Adodb_Connection
                If (.Errors.Count > 0) Then
                    MessageBox.Show(String.Concat("Erro: ", .Errors.Item(.Errors.Count - 1).Description.ToString), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(String.Concat("Erro: ", Any_Exception.Message), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With
        Finally
            Recordset = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Counts consumer units per class, voltage group, region and feeder from vw_un_consumidor. It
    ''' uses the class and group siglas as labels.
    ''' </summary>
    Private Sub Process_Managerial_Un_Consumer(ByRef DataGridView_Owner As DataGridView, ByVal Criterion As String)

        Dim pID_Class As Double = 0
        Dim pSg_Class As String = String.Empty
        Dim pID_Voltage_Group As Double = 0
        Dim pSg_Voltage_Group As String = String.Empty
        Dim pID_Region As Double = 0
        Dim pDsc_Region As String = String.Empty
        Dim pId_Feeder As Double = 0
        Dim pCt_Total As Long = 0
        Dim pResetContagem As Boolean = True
        Dim Prior_pID_Class As Double = 0
        Dim Prior_pID_Voltage_Group As Double = 0
        Dim Prior_pID_Region As Double = 0
        Dim SQL As String = String.Empty
        Dim Recordset As New ADODB.Recordset

        Try
            ' Groups by the class and voltage-group ids, but orders by class id and then by the
            ' voltage-group sigla, so records reach the loop in sigla order within each class.
            SQL = "SELECT `id_tipo_classe`, `sg_tipo_classe`, `id_tipo_grupo_tensao`, `sg_tipo_grupo_tensao`, " & _
                       " IFNULL(`id_regiao`,1) `id_regiao`, IFNULL(`ds_regiao`,'Não informado') `ds_regiao`, IFNULL(`id_alimentador`,1) `id_alimentador`, COUNT(*) `qtde` " & vbNewLine &
                       "FROM `vw_un_consumidor` " & vbNewLine &
                       IIf(Criterion.Trim.Length > 0, "WHERE " & Criterion, "") & vbNewLine &
                       "GROUP BY `id_tipo_classe`, `id_tipo_grupo_tensao`, `id_regiao`, `id_alimentador` " & vbNewLine &
                       "ORDER BY `id_tipo_classe` ASC, `sg_tipo_grupo_tensao` ASC, `id_regiao` ASC, `id_alimentador` ASC"

            If (Falcon_Sup.Clas_MySQL.Query_Consult(SQL, Recordset, True, True)) Then
                With Recordset
                    If (.State = 1) Then
                        If (.RecordCount > 0) Then
                            Do Until .EOF
                                pID_Class = IIf(IsDBNull(.Fields("id_tipo_classe").Value), 0, .Fields("id_tipo_classe").Value)
                                pSg_Class = IIf(IsDBNull(.Fields("sg_tipo_classe").Value), "", .Fields("sg_tipo_classe").Value)
                                pID_Voltage_Group = IIf(IsDBNull(.Fields("id_tipo_grupo_tensao").Value), 0, .Fields("id_tipo_grupo_tensao").Value)
                                pSg_Voltage_Group = IIf(IsDBNull(.Fields("sg_tipo_grupo_tensao").Value), "", .Fields("sg_tipo_grupo_tensao").Value)
                                pID_Region = IIf(IsDBNull(.Fields("id_regiao").Value), 0, .Fields("id_regiao").Value)
                                pDsc_Region = IIf(IsDBNull(.Fields("ds_regiao").Value), "", .Fields("ds_regiao").Value)
                                pId_Feeder = IIf(IsDBNull(.Fields("id_alimentador").Value), 0, .Fields("id_alimentador").Value)
                                ' COUNT(*) for the group, converted to Long through IIf and
                                ' implicit conversion.
                                pCt_Total = IIf(IsDBNull(.Fields("qtde").Value), 0, .Fields("qtde").Value)
                                'Processo especial para utilizar outra coluna para impressão dos totais alternados
                                If (Prior_pID_Class = pID_Class AndAlso (Prior_pID_Voltage_Group = pID_Voltage_Group)) Then
                                    ' Compares ids, not siglas. A region change under the same
                                    ' class and voltage group starts a new grid row.
                                    If (Not (Prior_pID_Region = pID_Region)) Then
                                        pResetContagem = True
                                        Prior_pID_Class = pID_Class
                                        Prior_pID_Voltage_Group = pID_Voltage_Group
                                        Prior_pID_Region = pID_Region
                                    Else
                                        ' The same class, group and region continue the current
                                        ' row with another feeder's count.
                                        pResetContagem = False
                                    End If
                                Else
                                    ' This branch also covers the first record and every change of
                                    ' class or voltage group.
                                    pResetContagem = True
                                    Prior_pID_Class = pID_Class
                                    Prior_pID_Voltage_Group = pID_Voltage_Group
                                    Prior_pID_Region = pID_Region
                                End If

                                ' Labels are the class sigla, the voltage-group sigla and the
                                ' region description. The count is formatted as an integer with
                                ' "#0".
                                Call Mod_Datagridview.Add_Rows_DataGridView_Custom(DataGridView_Owner,
                                                                                   New String() {pSg_Class, pSg_Voltage_Group, pDsc_Region, pId_Feeder, pCt_Total},
                                                                                   New String() {"sg_tipo_classe", "sg_tipo_grupo_tensao", "ds_regiao"},
                                                                                  "qt_total",
                                                                                  "#0",
                                                                                  1, pResetContagem)

                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
        Catch Any_Exception As Exception
            With Falcon_Sup.Clas_MySQL.Adodb_Connection
                If (.Errors.Count > 0) Then
                    MessageBox.Show(String.Concat("Erro: ", .Errors.Item(.Errors.Count - 1).Description.ToString), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(String.Concat("Erro: ", Any_Exception.Message), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With
        Finally
            Recordset = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Same procedure as the segment routines, applied to the service-connection view. It sums
    ''' conductor length per owner, conductor formation, region and feeder.
    ''' </summary>
    Private Sub Process_Managerial_Service_Connection(ByRef DataGridView_Owner As DataGridView, ByVal Criterion As String)

        Dim pId_Owner As Double = 0
        Dim pDsc_Owner As String = String.Empty
        Dim pID_Conductors As Double = 0
        Dim pDsc_Conductors As String = String.Empty
        Dim pID_Region As Double = 0
        Dim pDsc_Region As String = String.Empty
        Dim pId_Feeder As Double = 0
        Dim pQt_Length As Double = 0
        Dim pResetContagem As Boolean = True
        Dim Prior_pId_Owner As Double = 0
        ' These Prior_ variables play the same role as the Prior_pId_ variables in the segment
        ' routines and also start at 0.
        Dim Prior_ID_Conductors As Double = 0
        Dim Prior_ID_Region As Double = 0
        Dim SQL As String = String.Empty
        Dim Recordset As New ADODB.Recordset

        Try
            ' Joins segmento_condutor for the conductor formation. For that reason every `id_ in
            ' Criterion is qualified with the `t1` alias, exactly as in the segment queries.
            SQL = "SELECT `t1`.`id_proprietario`, `t1`.`ds_proprietario`, `t2`.`id_condutor_formacao`, `t2`.`ds_condutor_formacao`, " & _
                        " IFNULL(`t1`.`id_regiao`,1) `id_regiao`, IFNULL(`t1`.`ds_regiao`,'Não informado') `ds_regiao`, IFNULL(`t1`.`id_alimentador`,1) `id_alimentador`, SUM(`t1`.`vl_total_comprimento`) `vl_total_comprimento` " & vbNewLine &
                        "FROM " & "`" & Falcon_Sup.Clas_Main.Integracao.BD_Falcon.Replace("`", "") & "`" & "." & "`" & Falcon_Dic.Clas_Objetos.CO_View_Ramal_Ligacao.Replace("`", "") & "`" & " `t1` " & vbNewLine &
                        "INNER JOIN `segmento_condutor` `t2` ON(`t2`.`id` = `t1`.`id_segmento_condutor`)" &
                        IIf(Criterion.Trim.Length > 0, "WHERE " & Criterion.Replace("`id_", "`t1`.`id_"), "") & vbNewLine &
                        "GROUP BY `t1`.`id_proprietario`, `t2`.`id_condutor_formacao`, `t1`.`id_regiao`, `t1`.`id_alimentador` " & vbNewLine &
                        "ORDER BY `t1`.`id_proprietario` ASC, `t2`.`id_condutor_formacao` ASC, `t1`.`id_regiao` ASC, `t1`.`id_alimentador`  ASC"

            If (Falcon_Sup.Clas_MySQL.Query_Consult(SQL, Recordset, True, True)) Then
                With Recordset
                    If (.State = 1) Then
                        If (.RecordCount > 0) Then
                            Do Until .EOF
                                pId_Owner = IIf(IsDBNull(.Fields("id_proprietario").Value), 0, .Fields("id_proprietario").Value)
                                pDsc_Owner = IIf(IsDBNull(.Fields("ds_proprietario").Value), "", .Fields("ds_proprietario").Value)
                                pID_Conductors = IIf(IsDBNull(.Fields("id_condutor_formacao").Value), 0, .Fields("id_condutor_formacao").Value)
                                pDsc_Conductors = IIf(IsDBNull(.Fields("ds_condutor_formacao").Value), "", .Fields("ds_condutor_formacao").Value)
                                pID_Region = IIf(IsDBNull(.Fields("id_regiao").Value), 0, .Fields("id_regiao").Value)
                                pDsc_Region = IIf(IsDBNull(.Fields("ds_regiao").Value), "", .Fields("ds_regiao").Value)
                                pId_Feeder = IIf(IsDBNull(.Fields("id_alimentador").Value), 0, .Fields("id_alimentador").Value)
                                pQt_Length = IIf(IsDBNull(.Fields("vl_total_comprimento").Value), 0, .Fields("vl_total_comprimento").Value)
                                'Processo especial para utilizar outra coluna para impressão dos totais alternados
                                If ((Prior_pId_Owner = pId_Owner) AndAlso (Prior_ID_Conductors = pID_Conductors)) Then
                                    ' A new region under an unchanged owner and conductor starts a
                                    ' new grid row.
                                    If (Not (Prior_ID_Region = pID_Region)) Then
                                        pResetContagem = True
                                        Prior_pId_Owner = pId_Owner
                                        Prior_ID_Conductors = pID_Conductors
                                        Prior_ID_Region = pID_Region
                                    Else
                                        pResetContagem = False
                                    End If
                                Else
                                    ' This branch also covers the first record and every change of
                                    ' owner or conductor.
                                    pResetContagem = True
                                    Prior_pId_Owner = pId_Owner
                                    Prior_ID_Conductors = pID_Conductors
                                    Prior_ID_Region = pID_Region
                                End If

                                ' Uses the same column names, five-decimal format and number 1000
                                ' as the segment routines.
                                Call Add_Rows_DataGridView_Custom(DataGridView_Owner,
                                                                  New String() {pDsc_Owner, pDsc_Conductors, pDsc_Region, pId_Feeder, pQt_Length},
                                                                  New String() {"ds_proprietario", "ds_condutor_formacao", "ds_regiao"},
                                                                  "vl_total",
                                                                 "#,#####0.00000",
                                                                 1000,
                                                                 pResetContagem)

                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
        Catch Any_Exception As Exception
            With Falcon_Sup.Clas_MySQL.Adodb_Connection
                If (.Errors.Count > 0) Then
                    MessageBox.Show(String.Concat("Erro: ", .Errors.Item(.Errors.Count - 1).Description.ToString), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(String.Concat("Erro: ", Any_Exception.Message), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With
        Finally
            Recordset = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Counts meters per meter type, phases/poles combination, region and feeder from
    ''' vw_eq_medidor. Meter grids have no owner column.
    ''' </summary>
    Private Sub Process_Managerial_Eq_Meter(ByRef DataGridView_Owner As DataGridView, ByVal Criterion As String)

        Dim pID_Type As Double = 0
        Dim pDsc_Type As String = String.Empty
        Dim pID_Phases_Poles As Double = 0
        Dim pSg_Phases_Poles As String = String.Empty
        Dim pID_Region As Double = 0
        Dim pDsc_Region As String = String.Empty
        Dim pId_Feeder As Double = 0
        Dim pCt_Total As Long = 0
        Dim pResetContagem As Boolean = True
        Dim Prior_pID_Type As Double = 0
        Dim Prior_pID_Phases_Poles As Double = 0
        Dim Prior_pID_Region As Double = 0
        Dim SQL As String = String.Empty
        Dim Recordset As New ADODB.Recordset

        Try
            ' Criterion is used verbatim because there is no join. The ORDER BY follows the GROUP
            ' BY ids, so each type/phases/region group arrives as a contiguous run of feeders.
            SQL = "SELECT `id_tipo_eq_medidor`, `ds_tipo_eq_medidor`, `id_tipo_fases_polos`, `sg_tipo_fases_polos`, " & _
                       " IFNULL(`id_regiao`,1) `id_regiao`, IFNULL(`ds_regiao`,'Não informado') `ds_regiao`, IFNULL(`id_alimentador`,1) `id_alimentador`, COUNT(*) `qtde` " & vbNewLine &
                       "FROM `vw_eq_medidor` " & vbNewLine &
                       IIf(Criterion.Trim.Length > 0, "WHERE " & Criterion, "") & vbNewLine &
                       "GROUP BY `id_tipo_eq_medidor`, `id_tipo_fases_polos`, `id_regiao`, `id_alimentador` " & vbNewLine &
                       "ORDER BY `id_tipo_eq_medidor` ASC,`id_tipo_fases_polos` ASC, `id_regiao` ASC, `id_alimentador` ASC"

            If (Falcon_Sup.Clas_MySQL.Query_Consult(SQL, Recordset, True, True)) Then
                With Recordset
                    If (.State = 1) Then
                        If (.RecordCount > 0) Then
                            Do Until .EOF
                                pID_Type = IIf(IsDBNull(.Fields("id_tipo_eq_medidor").Value), 0, .Fields("id_tipo_eq_medidor").Value)
                                pDsc_Type = IIf(IsDBNull(.Fields("ds_tipo_eq_medidor").Value), "", .Fields("ds_tipo_eq_medidor").Value)
                                pID_Phases_Poles = IIf(IsDBNull(.Fields("id_tipo_fases_polos").Value), 0, .Fields("id_tipo_fases_polos").Value)
                                pSg_Phases_Poles = IIf(IsDBNull(.Fields("sg_tipo_fases_polos").Value), "", .Fields("sg_tipo_fases_polos").Value)
                                pID_Region = IIf(IsDBNull(.Fields("id_regiao").Value), 0, .Fields("id_regiao").Value)
                                pDsc_Region = IIf(IsDBNull(.Fields("ds_regiao").Value), "", .Fields("ds_regiao").Value)
                                pId_Feeder = IIf(IsDBNull(.Fields("id_alimentador").Value), 0, .Fields("id_alimentador").Value)
                                pCt_Total = IIf(IsDBNull(.Fields("qtde").Value), 0, .Fields("qtde").Value)
                                'Processo especial para utilizar outra coluna para impressão dos totais alternados
                                If (Prior_pID_Type = pID_Type AndAlso (Prior_pID_Phases_Poles = pID_Phases_Poles)) Then
                                    If (Not (Prior_pID_Region = pID_Region)) Then
                                        pResetContagem = True
                                        Prior_pID_Type = pID_Type
                                        Prior_pID_Phases_Poles = pID_Phases_Poles
                                        Prior_pID_Region = pID_Region
                                    Else
                                        pResetContagem = False
                                    End If
                                Else
                                    ' This branch also covers the first record and every change of
                                    ' meter type or phases/poles.
                                    pResetContagem = True
                                    Prior_pID_Type = pID_Type
                                    Prior_pID_Phases_Poles = pID_Phases_Poles
                                    Prior_pID_Region = pID_Region
                                End If

                                ' Labels are the meter type description, the phases/poles sigla
                                ' and the region. The count is formatted with "#0".
                                Call Mod_Datagridview.Add_Rows_DataGridView_Custom(DataGridView_Owner,
                                                                                   New String() {pDsc_Type, pSg_Phases_Poles, pDsc_Region, pId_Feeder, pCt_Total},
                                                                                   New String() {"ds_tipo_eq_medidor", "sg_tipo_fases_polos", "ds_regiao"},
                                                                                  "qt_total",
                                                                                  "#0",
                                                                                  1, pResetContagem)

                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If
        Catch Any_Exception As Exception
            With Falcon_Sup.Clas_MySQL.Adodb_Connection
                If (.Errors.Count > 0) Then
                    MessageBox.Show(String.Concat("Erro: ", .Errors.Item(.Errors.Count - 1).Description.ToString), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(String.Concat("Erro: ", Any_Exception.Message), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With
        Finally
            Recordset = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Passes the view name and type-table name into the shared counter. Only the first grid of the
    ''' array is used.
    ''' </summary>
    Private Sub Process_Managerial_Eq_Reactive_Compensator(ByRef DataGridView_Owner() As DataGridView, ByVal Criterion As String)

        Process_Managerial_Owner_Type(DataGridView_Owner(0), "vw_eq_compensador_reativo", "tipo_eq_compensador_reativo", Criterion)

    End Sub

    ''' <summary>
    ''' Regulators use the same shared counter with their own view and type table.
    ''' </summary>
    Private Sub Process_Managerial_Eq_Regulator(ByRef DataGridView_Owner() As DataGridView, ByVal Criterion As String)

        Process_Managerial_Owner_Type(DataGridView_Owner(0), "vw_eq_regulador", "tipo_eq_regulador", Criterion)

    End Sub

    ''' <summary>
    ''' Disconnectors use the same shared counter with their own view and type table.
    ''' </summary>
    Private Sub Process_Managerial_Eq_Disconnector(ByRef DataGridView_Owner() As DataGridView, ByVal Criterion As String)

        Process_Managerial_Owner_Type(DataGridView_Owner(0), "vw_eq_seccionador", "tipo_eq_seccionador", Criterion)

    End Sub

    ''' <summary>
    ''' The lamp type serves as the type level for lighting points.
    ''' </summary>
    Private Sub Process_Managerial_Lighting_Point(ByRef DataGridView_Owner As DataGridView, ByVal Criterion As String)

        Process_Managerial_Owner_Type(DataGridView_Owner, "vw_ponto_iluminacao", "tipo_lampada", Criterion)

    End Sub

    ''' <summary>
    ''' The notable-point type serves as the type level for notable points.
    ''' </summary>
    Private Sub Process_Managerial_Notable_Point(ByRef DataGridView_Owner As DataGridView, ByVal Criterion As String)

        Process_Managerial_Owner_Type(DataGridView_Owner, "vw_ponto_notavel", "tipo_ponto_notavel", Criterion)

    End Sub

    ''' <summary>
    ''' Conta os registros da visão por proprietário, tipo, região e alimentador (uma coluna por
    ''' alimentador), como os demais processos: mesmo proprietário e tipo em outra região inicia nova linha
    ''' </summary>
    ''' <param name="View">Visão dos registros</param>
    ''' <param name="Type_Table">Tabela do tipo, cujas colunas `id_` e `ds_` a visão traz</param>
    Private Sub Process_Managerial_Owner_Type(ByRef DataGridView_Owner As DataGridView, ByVal View As String, ByVal Type_Table As String, ByVal Criterion As String)

        ' As in the other routines, the current record's values sit next to the Prior_ ids, which
        ' start at 0.
        Dim pId_Owner As Double = 0
        Dim pDsc_Owner As String = String.Empty
        Dim pID_Type As Double = 0
        Dim pDsc_Type As String = String.Empty
        Dim pID_Region As Double = 0
        Dim pDsc_Region As String = String.Empty
        Dim pId_Feeder As Double = 0
        Dim pCt_Total As Long = 0
        Dim pResetContagem As Boolean = True
        Dim Prior_pId_Owner As Double = 0
        Dim Prior_pID_Type As Double = 0
        Dim Prior_pID_Region As Double = 0
        Dim SQL As String = String.Empty
        Dim Recordset As New ADODB.Recordset

        Try
            ' Type_Table is spliced into the column names. For example, "tipo_lampada" selects
            ' `id_tipo_lampada` AS `id_tipo` and `ds_tipo_lampada` AS `ds_tipo`. The aliases let
            ' the read loop and the grid column names stay the same for every view.
            SQL = "SELECT `id_proprietario`, `ds_proprietario`, `id_" & Type_Table & "` `id_tipo`, `ds_" & Type_Table & "` `ds_tipo`, " &
                       " IFNULL(`id_regiao`,1) `id_regiao`, IFNULL(`ds_regiao`,'Não informado') `ds_regiao`, IFNULL(`id_alimentador`,1) `id_alimentador`, COUNT(*) `qtde` " & vbNewLine &
                       "FROM `" & View & "` " & vbNewLine &
                       IIf(Criterion.Trim.Length > 0, "WHERE " & Criterion, "") & vbNewLine &
                       "GROUP BY `id_proprietario`, `id_" & Type_Table & "`, `id_regiao`, `id_alimentador` " & vbNewLine &
                       "ORDER BY `id_proprietario` ASC, `id_" & Type_Table & "` ASC, `id_regiao` ASC, `id_alimentador` ASC"

            If (Falcon_Sup.Clas_MySQL.Query_Consult(SQL, Recordset, True, True)) Then
                With Recordset
                    ' Unlike the other routines, there is no RecordCount check. An empty open
                    ' recordset is already at EOF, so the loop simply does not run.
                    If (.State = 1) Then
                        Do Until .EOF
                            pId_Owner = IIf(IsDBNull(.Fields("id_proprietario").Value), 0, .Fields("id_proprietario").Value)
                            pDsc_Owner = IIf(IsDBNull(.Fields("ds_proprietario").Value), "", .Fields("ds_proprietario").Value)
                            ' Uses the aliased column name, so it reads the same field whatever
                            ' Type_Table is.
                            pID_Type = IIf(IsDBNull(.Fields("id_tipo").Value), 0, .Fields("id_tipo").Value)
                            pDsc_Type = IIf(IsDBNull(.Fields("ds_tipo").Value), "", .Fields("ds_tipo").Value)
                            pID_Region = IIf(IsDBNull(.Fields("id_regiao").Value), 0, .Fields("id_regiao").Value)
                            pDsc_Region = IIf(IsDBNull(.Fields("ds_regiao").Value), "", .Fields("ds_regiao").Value)
                            pId_Feeder = IIf(IsDBNull(.Fields("id_alimentador").Value), 0, .Fields("id_alimentador").Value)
                            pCt_Total = IIf(IsDBNull(.Fields("qtde").Value), 0, .Fields("qtde").Value)
                            'Mesmo proprietário, tipo e região seguem na linha; qualquer mudança inicia outra
                            pResetContagem = Not ((Prior_pId_Owner = pId_Owner) AndAlso (Prior_pID_Type = pID_Type) AndAlso (Prior_pID_Region = pID_Region))
                            ' Updating the Prior_ ids on every record gives the same flags as the
                            ' nested If in the other routines. For example, the ids (owner, type,
                            ' region) of (1,2,3), (1,2,3), (1,2,4), (1,5,4) give True, False,
                            ' True, True.
                            Prior_pId_Owner = pId_Owner
                            Prior_pID_Type = pID_Type
                            Prior_pID_Region = pID_Region

                            ' "ds_tipo" is the alias from the SELECT, so one column name works for
                            ' every view passed in.
                            Call Mod_Datagridview.Add_Rows_DataGridView_Custom(DataGridView_Owner,
                                                                               New String() {pDsc_Owner, pDsc_Type, pDsc_Region, pId_Feeder, pCt_Total},
                                                                               New String() {"ds_proprietario", "ds_tipo", "ds_regiao"},
                                                                               "qt_total",
                                                                               "#0",
                                                                               1, pResetContagem)

                            .MoveNext()
                        Loop
                        ' Closed after the last record, and only on the open-state path.
                        .Close()
                    End If
                End With
            End If
        Catch Any_Exception As Exception
            With Falcon_Sup.Clas_MySQL.Adodb_Connection
                If (.Errors.Count > 0) Then
                    MessageBox.Show(String.Concat("Erro: ", .Errors.Item(.Errors.Count - 1).Description.ToString), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(String.Concat("Erro: ", Any_Exception.Message), Falcon_Sup.Clas_Main.Default_MessageBox_System, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End With
        Finally
            Recordset = Nothing
        End Try

    End Sub

#End Region

End Module
