''' <summary>
''' What the schema says of its tables (information_schema). Names may come in backticks.
''' </summary>
Public Module Mod_Structure_Table

    ''' <summary>
    ''' True when the table has the column.
    ''' </summary>
    Public Function Valid_Column_Exists(ByVal Table As String, ByVal Column As String, ByVal Database As String) As Boolean

        Return Get_Data_Type(Table, Column, Database).Length > 0

    End Function

    ''' <summary>
    ''' The column's type as the server names it ("datetime", "date", "int"...), or "" when there is no such column.
    ''' </summary>
    Public Function Get_Data_Type(ByVal Table As String, ByVal Column As String, ByVal Database As String) As String

        Return Get_Information("SELECT `DATA_TYPE` FROM `information_schema`.`COLUMNS` WHERE `TABLE_SCHEMA` = ? AND `TABLE_NAME` = ? AND `COLUMN_NAME` = ?",
                               Database, Table, Column)

    End Function

    ''' <summary>
    ''' The table's comment, e.g. "Cadastro de Proprietário".
    ''' </summary>
    Public Function Get_Table_Comment(ByVal Table As String, ByVal Database As String) As String

        Return Get_Information("SELECT `TABLE_COMMENT` FROM `information_schema`.`TABLES` WHERE `TABLE_SCHEMA` = ? AND `TABLE_NAME` = ?",
                               Database, Table)

    End Function

    Private Function Get_Information(ByVal SQL As String, ByVal ParamArray Names() As String) As String

        Dim Recordset As New ADODB.Recordset

        Get_Information = String.Empty
        Clas_MySQL.Query_Consult_Parameters(SQL, Recordset, Names.Select(Function(Name) CObj(Name.Replace("`", ""))).ToArray())
        If Recordset.RecordCount > 0 Then Get_Information = Recordset.Fields(0).Value.ToString
        Recordset.Close()

    End Function

End Module
