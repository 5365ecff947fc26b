' Lets a user list transformer units by whether they carry active load. Clicking Gerar builds a
' SQL filter and passes it, with Id 1, to a transformer unit list window shown as this form's
' child. When the form closes, it can first call a named method on its owner with itself as the
' argument. It then brings the owner to the front and disposes itself.
#Region " Imports "

Imports Falcon_Dic.Clas_Forms
Imports Falcon_Dic.Clas_Objetos
Imports Falcon_Sup.Clas_Main

#End Region

Public Class Frm_Gerencial_Un_Transformador

#Region " Variables Locais "

    ''' <summary>
    ''' Name of a public method on the owner that is called with this form while closing; an empty
    ''' or blank name skips the call.
    ''' </summary>
    Private istr_Method_Exclude_Form_List As String = String.Empty

#End Region

#Region " Construtores & Destruidores "

    ''' <summary>
    ''' Construtor
    ''' </summary>
    ''' <param name="Method_Exclude_Form_List">Indica um método a ser executado na janela pai antes da da tela ser fechada</param>
    Public Sub New(Optional ByVal Method_Exclude_Form_List As String = "")

        ' Esta chamada é exigida pelo designer.
        InitializeComponent()

        ' Adicione qualquer inicialização depois da chamada InitializeComponent().
        Me.istr_Method_Exclude_Form_List = Method_Exclude_Form_List

    End Sub

#End Region

#Region "Call_Forms"

    Private Sub Frm_Gerencial_Un_Transformador_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Me.Owner IsNot Nothing Then Me.Icon = Me.Owner.Icon

    End Sub

    Private Sub Frm_Gerencial_Un_Transformador_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If Me.Owner IsNot Nothing Then Owner.BringToFront()
        Me.Dispose()

    End Sub

    Private Sub Frm_Gerencial_Un_Transformador_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If Me.Owner IsNot Nothing AndAlso Me.istr_Method_Exclude_Form_List.Trim.Length > 0 Then
            ' The call is late-bound, so the owner must expose a method with this name taking one
            ' argument, or the call fails at run time during closing.
            CallByName(Me.Owner, Me.istr_Method_Exclude_Form_List, CallType.Method, Me)
        End If

    End Sub

#End Region

#Region " Tool Bar Opções "

#Region " Tool Bar Opções - Gerar "

    Private Sub Tsp_Barra_Opcoes_Tsb_Gerar_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Opcoes_Tsb_Gerar.Click

        Dim loForms As New Call_Forms
        Dim lostr_Filtro As String = String.Empty

        lostr_Filtro = "1 = 1 AND "
        ' With Rbt_Sem_Carga checked, this gives "1 = 1 AND NOT EXISTS(consumers) AND NOT
        ' EXISTS(lighting points)". Otherwise it gives "1 = 1 AND  (EXISTS(...) OR  EXISTS(...))".
        ' Both count only rows with status 1, 4 or 5, and backticks are stripped from identifiers.
        ' The receiving query must alias its table as `pri`.
        lostr_Filtro &= IIf(Rbt_Sem_Carga.Checked, "NOT ", " (") & "EXISTS(SELECT * FROM `" & Integracao.BD_Falcon.Replace("`", "") & "`.`" & CO_View_Un_Consumidor.Replace("`", "") & "` `unc`" & " WHERE `unc`.`" & CO_Column_Id_Un_Transformador.Replace("`", "") & "` = `pri`.`id` AND `unc`.`id_situacao_un_consumidor` IN(1,4,5)) " & IIf(Rbt_Sem_Carga.Checked, "AND ", "OR ") & IIf(Rbt_Sem_Carga.Checked, "NOT ", " ") & "EXISTS(SELECT * FROM `" & Integracao.BD_Falcon.Replace("`", "") & "`.`" & CO_View_Ponto_Iluminacao.Replace("`", "") & "` `pip`" & " WHERE `pip`.`" & CO_Column_Id_Un_Transformador.Replace("`", "") & "` = `pri`.`id` AND `pip`.`id_situacao_ponto_iluminacao` IN(1,4,5)) " & IIf(Rbt_Sem_Carga.Checked, "", ") ")
        With loForms
            .Id = 1
            .Criterion_Owner = lostr_Filtro
        End With
        Dim lofrm_Lista_Un_Transformador As New Falcon_Cad.Frm_Lista_Un_Transformador(loForms)
        lofrm_Lista_Un_Transformador.Show(Me)

    End Sub

#End Region

#Region " Tool Bar Opções - Fechar "

    Private Sub Tsp_Barra_Opcoes_Tsb_Fechar_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Opcoes_Tsb_Fechar.Click

        Me.Close()

    End Sub

#End Region

#End Region

End Class
