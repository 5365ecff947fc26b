Imports Falcon_Sup

''' <summary>
''' Lists the records of a table related to a grid; the one picked (double-click or Enter) is
''' handed to the owner's Apply_Filter as "`id_&lt;table&gt;` = &lt;id&gt;", and the window closes.
''' </summary>
Public Class Frm_Filters_Result
    Inherits Form

    Private ReadOnly istr_Table As String

    Friend WithEvents Dwg_Registros As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                               .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False,
                                                               .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}

    ''' <param name="Table">The table whose records are listed; backticks are dropped</param>
    Public Sub New(ByVal Table As String)

        istr_Table = Table.Replace("`", "")
        ClientSize = New Size(500, 350)
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        KeyPreview = True
        Controls.Add(Dwg_Registros)

    End Sub

    Private Sub Frm_Filters_Result_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Text = Mod_Structure_Table.Get_Table_Comment(istr_Table, Clas_Main.Integracao.BD_Falcon)
        Mod_Hand.Fill_DataGridView(Dwg_Registros, "SELECT * FROM `" & Clas_Main.Integracao.BD_Falcon.Replace("`", "") & "`.`" & istr_Table & "` ORDER BY `id`")

    End Sub

    Private Sub Dwg_Registros_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Dwg_Registros.CellDoubleClick

        If e.RowIndex >= 0 Then Pick(e.RowIndex)

    End Sub

    Private Sub Frm_Filters_Result_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter AndAlso Dwg_Registros.CurrentRow IsNot Nothing Then
            e.SuppressKeyPress = True
            Pick(Dwg_Registros.CurrentRow.Index)
        End If

    End Sub

    Private Sub Pick(ByVal Row As Integer)

        CallByName(Owner, "Apply_Filter", CallType.Method, "`id_" & istr_Table & "` = " & Dwg_Registros.Rows(Row).Cells("id").Value.ToString)
        Close()

    End Sub

End Class
