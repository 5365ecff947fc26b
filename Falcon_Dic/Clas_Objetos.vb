''' <summary>
''' Names of the schema's tables, views and columns, in backticks as SQL writes them.
''' </summary>
Public NotInheritable Class Clas_Objetos

#Region " Tabelas "

    ''' <summary>
    ''' Every value already carries its backticks, so it goes straight into SQL after a schema
    ''' prefix such as "`falcon`.". Mod_Hand.Get_Values_Field_Table therefore needs Quote_Table
    ''' False with these names, since True would wrap them in a second pair.
    ''' </summary>
    Public Const CO_Table_Alimentador As String = "`alimentador`"
    Public Const CO_Table_Condutor_Formacao As String = "`condutor_formacao`"
    Public Const CO_Table_Eq_Compensador_Reativo As String = "`eq_compensador_reativo`"
    Public Const CO_Table_Eq_Medidor As String = "`eq_medidor`"
    Public Const CO_Table_Eq_Regulador As String = "`eq_regulador`"
    Public Const CO_Table_Eq_Seccionador As String = "`eq_seccionador`"
    Public Const CO_Table_Eq_Transformador As String = "`eq_transformador`"
    Public Const CO_Table_Estrutura_Tipo As String = "`estrutura_tipo`"
    Public Const CO_Table_Ponto_Iluminacao As String = "`ponto_iluminacao`"
    Public Const CO_Table_Ponto_Notavel As String = "`ponto_notavel`"
    ''' <summary>
    ''' Each posicao_ name is "posicao_" plus a table name in this list: CO_Table_Eq_Regulador
    ''' "`eq_regulador`" pairs with "`posicao_eq_regulador`".
    ''' </summary>
    Public Const CO_Table_Posicao_Eq_Compensador_Reativo As String = "`posicao_eq_compensador_reativo`"
    Public Const CO_Table_Posicao_Eq_Regulador As String = "`posicao_eq_regulador`"
    Public Const CO_Table_Posicao_Eq_Seccionador As String = "`posicao_eq_seccionador`"
    Public Const CO_Table_Posicao_Eq_Transformador As String = "`posicao_eq_transformador`"
    Public Const CO_Table_Posicao_Ponto_Iluminacao As String = "`posicao_ponto_iluminacao`"
    Public Const CO_Table_Posicao_Un_Consumidor As String = "`posicao_un_consumidor`"
    Public Const CO_Table_Proprietario As String = "`proprietario`"
    Public Const CO_Table_Ramal_Ligacao As String = "`ramal_ligacao`"
    Public Const CO_Table_Regiao As String = "`regiao`"
    Public Const CO_Table_Segmento_Baixa_Tensao As String = "`segmento_baixa_tensao`"
    Public Const CO_Table_Segmento_Media_Tensao As String = "`segmento_media_tensao`"
    ''' <summary>
    ''' Each situacao_ table has a column constant below that is "`id_" plus its bare name. This is
    ''' the text Frm_Filters_Result builds on a pick: opened on "`situacao_eq_medidor`", a row with
    ''' id 4 hands "`id_situacao_eq_medidor` = 4" to Apply_Filter.
    ''' </summary>
    Public Const CO_Table_Situacao_Eq_Compensador_Reativo As String = "`situacao_eq_compensador_reativo`"
    Public Const CO_Table_Situacao_Eq_Medidor As String = "`situacao_eq_medidor`"
    Public Const CO_Table_Situacao_Eq_Regulador As String = "`situacao_eq_regulador`"
    Public Const CO_Table_Situacao_Eq_Seccionador As String = "`situacao_eq_seccionador`"
    Public Const CO_Table_Situacao_Eq_Transformador As String = "`situacao_eq_transformador`"
    Public Const CO_Table_Situacao_Ponto_Iluminacao As String = "`situacao_ponto_iluminacao`"
    Public Const CO_Table_Situacao_Ponto_Notavel As String = "`situacao_ponto_notavel`"
    Public Const CO_Table_Situacao_Ramal_Ligacao As String = "`situacao_ramal_ligacao`"
    Public Const CO_Table_Situacao_Segmento_Baixa_Tensao As String = "`situacao_segmento_baixa_tensao`"
    Public Const CO_Table_Situacao_Segmento_Media_Tensao As String = "`situacao_segmento_media_tensao`"
    Public Const CO_Table_Situacao_Un_Consumidor As String = "`situacao_un_consumidor`"
    ''' <summary>
    ''' Frm_Filters_Result and Mod_Structure_Table remove backticks themselves, so these constants
    ''' can be passed to them as they are.
    ''' </summary>
    Public Const CO_Table_Tipo_Classe As String = "`tipo_classe`"
    Public Const CO_Table_Tipo_Eq_Compensador_Reativo As String = "`tipo_eq_compensador_reativo`"
    Public Const CO_Table_Tipo_Eq_Medidor As String = "`tipo_eq_medidor`"
    Public Const CO_Table_Tipo_Eq_Regulador As String = "`tipo_eq_regulador`"
    Public Const CO_Table_Tipo_Eq_Seccionador As String = "`tipo_eq_seccionador`"
    Public Const CO_Table_Tipo_Fases_Polos As String = "`tipo_fases_polos`"
    Public Const CO_Table_Tipo_Grupo_Tensao As String = "`tipo_grupo_tensao`"
    Public Const CO_Table_Tipo_Lampada As String = "`tipo_lampada`"
    Public Const CO_Table_Tipo_Ponto_Notavel As String = "`tipo_ponto_notavel`"
    ''' <summary>
    ''' Frm_Lista_Un_Transformador joins this table on `id` = `id_tipo_transformador` to show a
    ''' unit's type description.
    ''' </summary>
    Public Const CO_Table_Tipo_Transformador As String = "`tipo_transformador`"
    ''' <summary>
    ''' Normalize_Table_Name yields bare lowercase names such as "eq_transformador", so comparing
    ''' them with these constants needs the backticks removed first.
    ''' </summary>
    Public Const CO_Table_Un_Consumidor As String = "`un_consumidor`"

#End Region

#Region " Visões "

    ''' <summary>
    ''' Each view name is "vw_" plus one of the table names above. Normalize_Table_Name does not
    ''' remove that prefix.
    ''' </summary>
    Public Const CO_View_Ponto_Iluminacao As String = "`vw_ponto_iluminacao`"
    Public Const CO_View_Ramal_Ligacao As String = "`vw_ramal_ligacao`"
    Public Const CO_View_Segmento_Baixa_Tensao As String = "`vw_segmento_baixa_tensao`"
    Public Const CO_View_Segmento_Media_Tensao As String = "`vw_segmento_media_tensao`"
    Public Const CO_View_Un_Consumidor As String = "`vw_un_consumidor`"

#End Region

#Region " Colunas "

    ''' <summary>
    ''' Each value is "`id_" plus the bare name of the situacao_ table with the same suffix, so it
    ''' can be the left side of a filter such as "`id_situacao_un_consumidor` = 7".
    ''' </summary>
    Public Const CO_Column_Id_Situacao_Eq_Compensador_Reativo As String = "`id_situacao_eq_compensador_reativo`"
    Public Const CO_Column_Id_Situacao_Eq_Medidor As String = "`id_situacao_eq_medidor`"
    Public Const CO_Column_Id_Situacao_Eq_Regulador As String = "`id_situacao_eq_regulador`"
    Public Const CO_Column_Id_Situacao_Eq_Seccionador As String = "`id_situacao_eq_seccionador`"
    Public Const CO_Column_Id_Situacao_Eq_Transformador As String = "`id_situacao_eq_transformador`"
    Public Const CO_Column_Id_Situacao_Ponto_Iluminacao As String = "`id_situacao_ponto_iluminacao`"
    Public Const CO_Column_Id_Situacao_Ponto_Notavel As String = "`id_situacao_ponto_notavel`"
    Public Const CO_Column_Id_Situacao_Ramal_Ligacao As String = "`id_situacao_ramal_ligacao`"
    Public Const CO_Column_Id_Situacao_Segmento_Baixa_Tensao As String = "`id_situacao_segmento_baixa_tensao`"
    Public Const CO_Column_Id_Situacao_Segmento_Media_Tensao As String = "`id_situacao_segmento_media_tensao`"
    Public Const CO_Column_Id_Situacao_Un_Consumidor As String = "`id_situacao_un_consumidor`"
    ''' <summary>
    ''' These follow the same "id_" plus table name form. `id_un_transformador` matches the
    ''' `un_transformador` table that Frm_Lista_Un_Transformador lists.
    ''' </summary>
    Public Const CO_Column_Id_Un_Compensador_Reativo As String = "`id_un_compensador_reativo`"
    Public Const CO_Column_Id_Un_Regulador As String = "`id_un_regulador`"
    Public Const CO_Column_Id_Un_Seccionador As String = "`id_un_seccionador`"
    Public Const CO_Column_Id_Un_Transformador As String = "`id_un_transformador`"

#End Region

End Class
