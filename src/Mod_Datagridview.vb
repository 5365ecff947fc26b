#Region " Imports "

#End Region

Public Module Mod_Datagridview

#Region " Funções/Procedimentos Públicos "

#Region " Initialize_DataGridView "

    ''' <summary>
    ''' Inicializa um DataGridView e passa alguns valores
    ''' </summary>
    ''' <param name="DataGridView_Owner">DataGridView que será inicializado</param>
    ''' <param name="Columns_Name">Coleção que será utilizada para criar as colunas(Name)</param>
    ''' <param name="Columns_Friend">Coleção que será utilizada para criar as colunas(Texto Amigável)</param>
    ''' <param name="Alignment">Coleção que será utilizada para criar as colunas(Alinhamento)</param>
    ''' <remarks></remarks>
    Public Sub Initialize_DataGridView(ByRef DataGridView_Owner As DataGridView, ByVal Columns_Name() As String, ByVal Columns_Friend() As String, ByVal Alignment() As String, ByVal Dynamic(,) As String)

        With DataGridView_Owner

            ' DataSource is cleared first because Rows.Clear throws while the grid is data-bound.
            .SuspendLayout()
            .DataSource = Nothing
            .Columns.Clear()
            .Rows.Clear()
            .Refresh()
            .ResumeLayout()

        End With

        Add_Cols_DataGridView_Custom(DataGridView_Owner, Columns_Name, Columns_Friend, Alignment, Dynamic)

    End Sub

#End Region

#End Region

#Region " Funções/Procedimentos Privados "

#Region " Add_Cols_DataGridView_Custom "

    ''' <summary>
    ''' Adiciona colunas ao controle DataGridView dinamicamente
    ''' </summary>
    ''' <param name="DataGridView_Owner">Controle que receberá as colunas</param>
    ''' <param name="Columns_Name">Coleção que será utilizada para criar as colunas(Name)</param>
    ''' <param name="Columns_Friend">Coleção que será utilizada para criar as colunas(Texto Amigável)</param>
    ''' <param name="Alignment">Coleção que será utilizada para criar as colunas(Alinhamento)</param>
    ''' <remarks></remarks>
    Private Sub Add_Cols_DataGridView_Custom(ByRef DataGridView_Owner As DataGridView, ByVal Columns_Name() As String, ByVal Columns_Friend() As String, ByVal Alignment() As String, ByVal Dynamic(,) As String)

        With DataGridView_Owner.Columns

            ' Columns_Friend and Alignment are read at the same index, so they need at least as
            ' many items as Columns_Name.
            For i As Integer = Columns_Name.GetLowerBound(0) To Columns_Name.GetUpperBound(0)
                ' A name containing "id_dynamic", in any case, is not added itself. All Dynamic
                ' columns are inserted at that position instead, once for each such name.
                If Columns_Name(i).ToLower.Contains("id_dynamic") Then
                    Add_Cols_Dynamic(DataGridView_Owner, Dynamic)
                Else
                    .Add(Columns_Name(i), Columns_Friend(i))
                    .Item(.Count - 1).Resizable = DataGridViewTriState.True
                    .Item(.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    ' "E" aligns left, "D" aligns right, and anything else is centred. Case is
                    ' ignored.
                    .Item(.Count - 1).DefaultCellStyle.Alignment = IIf(Alignment(i).ToUpper = "E", DataGridViewContentAlignment.MiddleLeft, IIf(Alignment(i).ToUpper = "D", DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleCenter))
                    .Item(.Count - 1).ReadOnly = True
                    .Item(.Count - 1).SortMode = DataGridViewColumnSortMode.NotSortable
                End If
            Next

        End With

    End Sub

#End Region

#Region "Add_Cols_Dynamic"

    ''' <summary>
    ''' Adiciona as colunas dinamicamente
    ''' </summary>
    ''' <param name="DataGridView_Owner">Controle que receberá as colunas</param>
    ''' <param name="Dynamic">Coleção que será utilizada para criar as colunas(Name e Texto Amigável)</param>
    ''' <remarks></remarks>
    Private Sub Add_Cols_Dynamic(ByRef DataGridView_Owner As DataGridView, ByVal Dynamic(,) As String)

        With DataGridView_Owner.Columns

            For i As Integer = Dynamic.GetLowerBound(0) To Dynamic.GetUpperBound(0)
                ' Each Dynamic row gives a name and a header: {"12", "Total"} becomes column
                ' "id_12" headed "Total". Add_Rows_DataGridView_Custom finds the cell by the same
                ' "id_" prefix.
                .Add("id_" & Dynamic(i, 0), Dynamic(i, 1))
                .Item(.Count - 1).Resizable = DataGridViewTriState.True
                .Item(.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                .Item(.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Item(.Count - 1).ReadOnly = True
                .Item(.Count - 1).SortMode = DataGridViewColumnSortMode.NotSortable

            Next

        End With

    End Sub

#End Region

#End Region

#Region " Add_Rows_DataGridView_Custom "

    ''' <summary>
    ''' Inclui as linhas em um DataGridView
    ''' </summary>
    ''' <param name="DataGridView_Owner">Controle onde será inserida as linhas</param>
    ''' <param name="Rows_Values">Coleção que contém os valores a serem preenchidos</param>
    ''' <param name="Cols_Group">Cria quantas colunas(Ex.: Id e Nome "2") será necessário para agrupar os valores</param>
    ''' <param name="Col_Sum">Coluna de valores a serem somados</param>
    ''' <remarks></remarks>
    Public Sub Add_Rows_DataGridView_Custom(ByRef DataGridView_Owner As DataGridView, ByVal Rows_Values() As String,
                                            ByVal Cols_Group() As String, ByVal Col_Sum As String, ByVal Value_Format As String, ByVal Divider As Integer, ByVal New_Row As Boolean)

        Dim Last_Col_Group As Integer = 0

        With DataGridView_Owner.Rows

            ' Only the length of Cols_Group matters. With two entries, Rows_Values(0) and (1) fill
            ' cells 0 and 1, Rows_Values(2) names the dynamic column, and Rows_Values(3) is its
            ' value.
            For i As Integer = Cols_Group.GetLowerBound(0) To Cols_Group.GetUpperBound(0)

                ' With New_Row False nothing is written here and the value goes into the last
                ' existing row, so repeated calls fill several dynamic columns of one row.
                If New_Row Then

                    If i = 0 Then
                        .Add(Rows_Values(i))
                    Else
                        .Item(.Count - 1).Cells(i).Value = Rows_Values(i)
                    End If
                End If

                Last_Col_Group = i
            Next

            ' A non-numeric value counts as 0, and a Divider of zero or less counts as 1. For
            ' example, "300" with Divider 100 and format "0.00" gives "3.00".
            .Item(.Count - 1).Cells("id_" & Rows_Values(Last_Col_Group + 1)).Value = Format(CDbl(IIf(IsNumeric(Rows_Values(Last_Col_Group + 2)), Rows_Values(Last_Col_Group + 2), 0) / IIf(Divider > 0, Divider, 1)), Value_Format)
            ' The total adds the formatted cell text, so rounding from Value_Format carries into
            ' it: "1.50" plus "3.00" gives "4.50". An empty or non-numeric total starts at 0.
            .Item(.Count - 1).Cells(Col_Sum).Value = Format((CDbl(IIf(IsNumeric(.Item(.Count - 1).Cells(Col_Sum).Value), .Item(.Count - 1).Cells(Col_Sum).Value, 0)) + CDbl(IIf(IsNumeric(.Item(.Count - 1).Cells("id_" & Rows_Values(Last_Col_Group + 1)).Value), .Item(.Count - 1).Cells("id_" & Rows_Values(Last_Col_Group + 1)).Value, 0))), Value_Format)

        End With

    End Sub

#End Region

End Module
