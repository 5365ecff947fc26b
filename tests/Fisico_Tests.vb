Imports System.Reflection
Imports System.Xml.Linq
Imports Falcon_Ger
Imports Xunit

''' <summary>
''' Frm_Gerencial_Fisico: opening, Gerar on every tab, the default-filter boxes, the right-click
''' filter, Limpar, Exportar and closing.
''' </summary>
Public Class Fisico_Tests
    Inherits Database_Test

    Private ReadOnly Screen As Frm_Gerencial_Fisico = Shown(New Frm_Gerencial_Fisico)

    Private Shared ReadOnly Segments As String()() = {
        New String() {"Concessionária", "3#2CA", "Urbana", "1,50000", "0,50000", "2,00000"},
        New String() {"Concessionária", "3#2CA", "Rural", "2,00000", "", "2,00000"},
        New String() {"Particular", "1#4CA", "Urbana", "1,00000", "", "1,00000"},
        New String() {"Particular", "1#4CA", "Rural", "", "0,70000", "0,70000"}}

    <Fact>
    Public Sub Opening_And_Gerar_Fill_The_First_Six_Tabs()

        Assert.Equal(New String() {"Posse", "Rede", "Perím.", "AL01", "AL02", "Total (Km)"}, Headers(Screen.Dwg_Segmento_Media_Tensao))
        Assert.Equal(Falcon_Sup.Clas_MySQL.Get_Date_Hour_MySQL().Date, Screen.Dtp_Dt_Inicio.Value.Date)

        Screen.Tsp_Barra_Opcoes_Tsb_Gerar.PerformClick()

        ' Same owner and network in another region starts a new row; metres are shown in km.
        Assert.Equal(Segments, Rows(Screen.Dwg_Segmento_Media_Tensao))
        Assert.Equal(Segments, Rows(Screen.Dwg_Segmento_Baixa_Tensao))
        Assert.Equal(Segments, Rows(Screen.Dwg_Ramal_Ligacao))
        Assert.Equal({New String() {"Concessionária", "Monofásico", "Urbana", "35,00", "15,00", "50,00"}}, Rows(Screen.Dwg_Eq_Transformador_Potencia))
        Assert.Equal({New String() {"Concessionária", "Monofásico", "Urbana", "2", "1", "3"}}, Rows(Screen.Dwg_Eq_Transformador_Quantidade))
        Assert.Equal({New String() {"RES", "B", "Urbana", "1", "1", "2"}}, Rows(Screen.Dwg_Un_Consumidor))
        Assert.Equal({New String() {"Eletrônico", "1F", "Urbana", "1", "1", "2"},
                      New String() {"Eletrônico", "3F", "Urbana", "1", "", "1"}}, Rows(Screen.Dwg_Eq_Medidor))

        ' With a start date the period counts only what was installed in it: the third
        ' transformer came in 2021.
        Screen.Dtp_Dt_Inicio.Checked = True
        Screen.Dtp_Dt_Inicio.Value = New Date(2020, 1, 1)
        Screen.Dtp_Dt_Termino.Value = New Date(2020, 12, 31)
        Screen.Tsp_Barra_Opcoes_Tsb_Gerar.PerformClick()
        Assert.Equal({New String() {"Concessionária", "Monofásico", "Urbana", "1", "1", "2"}}, Rows(Screen.Dwg_Eq_Transformador_Quantidade))

    End Sub

    <Fact>
    Public Sub Gerar_Fills_The_Five_Other_Tabs()

        Screen.Tsp_Barra_Opcoes_Tsb_Gerar.PerformClick()

        For Each Equipment In {New With {.Grid = Screen.Dwg_Ponto_Notavel, .Type = "Escola"},
                               New With {.Grid = Screen.Dwg_Eq_Seccionador, .Type = "Chave Faca"},
                               New With {.Grid = Screen.Dwg_Eq_Regulador, .Type = "Regulador 100A"},
                               New With {.Grid = Screen.Dwg_Eq_Compensador_Reativo, .Type = "Banco 300kVAr"}}
            Assert.Equal(New String() {"Posse", "Tipo", "Perím.", "AL01", "AL02", "Total (Qtd)"}, Headers(Equipment.Grid))
            Assert.Equal({New String() {"Concessionária", Equipment.Type, "Urbana", "1", "1", "2"},
                          New String() {"Concessionária", Equipment.Type, "Rural", "1", "", "1"}}, Rows(Equipment.Grid))
        Next
        Assert.Equal({New String() {"Concessionária", "Vapor de Sódio", "Rural", "1", "", "1"}}, Rows(Screen.Dwg_Ponto_Iluminacao))

    End Sub

    <Fact>
    Public Sub An_Unchecked_Box_Drops_Its_Tabs_Situation()

        Screen.Tcl_Dados.SelectedTab = Screen.Tcl_Dados_Tpg_Ponto_Notavel

        Raise(Screen.Chk_Filtro_Ponto_Notavel, "OnClick", EventArgs.Empty)
        Screen.Apply_Filter("")
        Assert.Equal("4", Rows(Screen.Dwg_Ponto_Notavel).Sum(Function(Row) CInt(Row(5))).ToString)

        Raise(Screen.Chk_Filtro_Ponto_Notavel, "OnClick", EventArgs.Empty)
        Screen.Apply_Filter("")
        Assert.Equal("3", Rows(Screen.Dwg_Ponto_Notavel).Sum(Function(Row) CInt(Row(5))).ToString)

    End Sub

    <Fact>
    Public Sub Right_Click_Filters_Add_Up_And_Limpar_Clears_Them()

        Screen.Tsp_Barra_Opcoes_Tsb_Gerar.PerformClick()

        Pick_Filter(Screen.Dwg_Segmento_Media_Tensao, "regiao", "Região", 2)
        Assert.Equal({Segments(1), Segments(3)}, Rows(Screen.Dwg_Segmento_Media_Tensao))

        Pick_Filter(Screen.Dwg_Segmento_Media_Tensao, "proprietario", "Proprietário", 1)
        Pick_Filter(Screen.Dwg_Segmento_Media_Tensao, "proprietario", "Proprietário", 1)
        Assert.Equal({Segments(1)}, Rows(Screen.Dwg_Segmento_Media_Tensao))
        Dim Criterions() As String = GetType(Frm_Gerencial_Fisico).GetField("istr_criterions", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Screen)
        Assert.Equal("`id_regiao` = 2 AND `id_proprietario` = 1", Criterions(0))

        Screen.Tsp_Barra_Opcoes_Tsb_Filtro_Limpar.PerformClick()
        Screen.Tsp_Barra_Opcoes_Tsb_Gerar.PerformClick()
        Assert.Equal(Segments, Rows(Screen.Dwg_Segmento_Media_Tensao))

    End Sub

    <Fact>
    Public Sub Grids_Wired_On_Click_Open_The_Menu_Too()

        Screen.Tcl_Dados.SelectedTab = Screen.Tcl_Dados_Tpg_Ponto_Iluminacao
        Raise(Screen.Dwg_Ponto_Iluminacao, "OnClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))

        Assert.Equal({"Proprietário", "Região", "Alimentador", "Tipo de Lâmpada", "Situação de Ponto de Iluminação", "Posição de Ponto de Iluminação"},
                     Screen.Cms_Filtros.Items.Cast(Of ToolStripItem).Select(Function(Item) Item.Text).ToArray())

    End Sub

    <Fact>
    Public Sub Exportar_Writes_A_Sheet_Per_Grid()

        Dim File_Name As String = IO.Path.Combine(IO.Path.GetTempPath(), "gerencial_test.xml")
        Raise(Screen.Chk_Filtro_Consumidor, "OnClick", EventArgs.Empty)
        Screen.Tsp_Barra_Opcoes_Tsb_Gerar.PerformClick()

        Assert.True(Falcon_Dic.Mod_DataGrid.Export_DataGridView_Managerial_Physical_Custom(
            {Screen.Dwg_Segmento_Media_Tensao, Screen.Dwg_Segmento_Baixa_Tensao, Screen.Dwg_Eq_Transformador_Potencia, Screen.Dwg_Eq_Transformador_Quantidade,
             Screen.Dwg_Un_Consumidor, Screen.Dwg_Eq_Medidor, Screen.Dwg_Ramal_Ligacao}, New Integer(,) {{0, 1}, {0, 1}, {0, 1}, {0, 1}, {0, 1}, {0, 1}, {0, 1}}, File_Name))

        Dim Ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Dim Sheets = XDocument.Load(File_Name).Root.Elements(Ss + "Worksheet").ToList()
        Dim Cells = Function(Sheet As XElement) Sheet.Descendants(Ss + "Row").Select(Function(Row) Row.Descendants(Ss + "Data").Select(Function(Data) Data.Value).ToArray()).ToArray()
        Assert.Equal({"Segmento_Media_Tensao", "Segmento_Baixa_Tensao", "Eq_Transformador_Potencia", "Eq_Transformador_Quantidade", "Un_Consumidor", "Eq_Medidor", "Ramal_Ligacao"},
                     Sheets.Select(Function(Sheet) Sheet.Attribute(Ss + "Name").Value).ToArray())
        Assert.Equal({New String() {"Posse", "Rede", "Perím.", "AL01", "AL02", "Total (Km)"},
                      New String() {"Concessionária", "3#2CA", "Urbana", "1.5", "0.5", "2"},
                      New String() {"", "", "Rural", "2", "", "2"},
                      New String() {"Particular", "1#4CA", "Urbana", "1", "", "1"},
                      New String() {"", "", "Rural", "", "0.7", "0.7"}}, Cells(Sheets(0)))
        Assert.Equal("Number", Sheets(0).Descendants(Ss + "Data").ElementAt(9).Attribute(Ss + "Type").Value)
        Assert.Equal({New String() {"Tipo", "Grupo", "Perím.", "AL01", "AL02", "Total (Qtd)"}}, Cells(Sheets(4)))

    End Sub

    <Fact>
    Public Sub Esc_Closes_The_Screen()

        Raise(Screen, "OnKeyDown", New KeyEventArgs(Keys.Escape))

        Assert.True(Screen.IsDisposed)

    End Sub

    ''' <summary>Right-clicks the grid, picks the table in the menu and double-clicks the record in the filter window.</summary>
    Private Sub Pick_Filter(ByVal Grid As DataGridView, ByVal Table As String, ByVal Menu_Text As String, ByVal Id As Integer)

        Raise(Grid, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        Dim Item As ToolStripItem = Screen.Cms_Filtros.Items("iCms_Filtros_Tsmi_Id_`" & Table & "`")
        Assert.Equal(Menu_Text, Item.Text)
        Item.PerformClick()
        Application.DoEvents()

        Dim Records As DataGridView = Screen.OwnedForms.Last().Controls.OfType(Of DataGridView).Single()
        Dim Row As Integer = Records.Rows.Cast(Of DataGridViewRow).Single(Function(R) CInt(R.Cells("id").Value) = Id).Index
        Raise(Records, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, Row))

    End Sub

End Class
