Imports Falcon_Dic.Clas_Forms
Imports Falcon_Sup

''' <summary>
''' Lists the transformer units of the schema that meet the caller's criterion (its subqueries name
''' the unit as `pri`): installation code, type and nominal power, and how many are listed.
''' </summary>
Public Class Frm_Lista_Un_Transformador
    Inherits Form

    ''' <summary>
    ''' The hand-over from the calling screen; only its Criterion_Owner is read, once, when the form
    ''' loads.
    ''' </summary>
    Private ReadOnly iCall_Forms As Call_Forms

    ''' <summary>
    ''' Fill_DataGridView rebuilds the columns from the query's field aliases, so the headers are
    ''' the Portuguese aliases of the SELECT.
    ''' </summary>
    Friend ReadOnly Dwg_Lista As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                         .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
    ''' <summary>
    ''' It is added after the grid, so it is later in the Controls collection and docks first; the
    ''' Fill grid then takes only the space above it.
    ''' </summary>
    Friend ReadOnly Lbl_Total As New Label With {.Dock = DockStyle.Bottom, .Height = 22}

    Public Sub New(ByVal Forms As Call_Forms)

        iCall_Forms = Forms
        Text = "Unidades Transformadoras"
        ClientSize = New Size(520, 400)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(Dwg_Lista)
        Controls.Add(Lbl_Total)

    End Sub

    Private Sub Frm_Lista_Un_Transformador_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Backticks inside the schema name are dropped before it is wrapped in a pair of them, so
        ' "falcon" gives the prefix "`falcon`.".
        Dim Database As String = "`" & Clas_Main.Integracao.BD_Falcon.Replace("`", "") & "`."

        ' A blank or all-space criterion lists every unit. The LEFT JOIN keeps units without a
        ' type, leaving Tipo empty. The count of rows read gives, for example, "3 unidade(s)
        ' listada(s)". A failing query throws out of Load.
        Lbl_Total.Text = Mod_Hand.Fill_DataGridView(Dwg_Lista,
            "SELECT `pri`.`instalacao` `Instalação`, `tpt`.`ds_tipo_transformador` `Tipo`, `pri`.`vl_potencia_nominal` `Potência (kVA)`" &
            " FROM " & Database & "`un_transformador` `pri` LEFT JOIN " & Database & "`tipo_transformador` `tpt` ON `tpt`.`id` = `pri`.`id_tipo_transformador`" &
            If(iCall_Forms.Criterion_Owner.Trim.Length > 0, " WHERE " & iCall_Forms.Criterion_Owner, "") &
            " ORDER BY `pri`.`instalacao`") & " unidade(s) listada(s)"

    End Sub

End Class
