''' <summary>
''' Reads field values out of a table of the schema.
''' </summary>
Public Module Mod_Hand

    ''' <summary>
    ''' The field of every row that meets Criterion, joined by Separator in the order of Order_By;
    ''' Default_Value when no row does (or, without Raise_Error, when the query fails).
    ''' Quote_Table puts the table's name in backticks, for a name given bare.
    ''' </summary>
    Public Function Get_Values_Field_Table(ByVal Field As String, ByVal Table As String, ByVal Criterion As String,
                                           ByVal Default_Value As String, ByVal Database As String, ByVal Quote_Table As Boolean,
                                           ByVal Separator As String, ByVal Order_By As String, ByVal Raise_Error As Boolean) As String

        Dim Values As New List(Of String)
        Dim Recordset As New ADODB.Recordset

        If Clas_MySQL.Query_Consult("SELECT " & Field & " `valor` FROM `" & Database.Replace("`", "") & "`." &
                                    If(Quote_Table, "`" & Table & "`", Table) &
                                    If(Criterion.Trim.Length > 0, " WHERE " & Criterion, "") &
                                    If(Order_By.Trim.Length > 0, " ORDER BY " & Order_By, ""), Recordset, Raise_Error) Then
            Do Until Recordset.EOF
                Values.Add(If(IsDBNull(Recordset.Fields("valor").Value), "", CStr(Recordset.Fields("valor").Value)))
                Recordset.MoveNext()
            Loop
            Recordset.Close()
        End If

        Return If(Values.Count > 0, String.Join(Separator, Values), Default_Value)

    End Function

    ''' <summary>
    ''' The field of the first row that meets Criterion, or Default_Value.
    ''' </summary>
    Public Function Get_Value_Field_Table(ByVal Field As String, ByVal Table As String, ByVal Criterion As String,
                                          ByVal Default_Value As String, ByVal Database As String, ByVal Quote_Table As Boolean,
                                          ByVal Raise_Error As Boolean) As String

        Return Get_Values_Field_Table(Field, Table, Criterion & If(Criterion.Trim.Length > 0, " ", "1 = 1 ") & "LIMIT 1",
                                      Default_Value, Database, Quote_Table, "", "", Raise_Error)

    End Function

    ''' <summary>
    ''' Fills the grid with the rows of the query, one column per field, headed by the field's
    ''' name; returns how many rows it shows.
    ''' </summary>
    Public Function Fill_DataGridView(ByVal Grid As DataGridView, ByVal SQL As String) As Integer

        Dim Recordset As New ADODB.Recordset

        Clas_MySQL.Query_Consult(SQL, Recordset)
        Grid.Columns.Clear()
        For i As Integer = 0 To Recordset.Fields.Count - 1
            Grid.Columns.Add(Recordset.Fields(i).Name, Recordset.Fields(i).Name)
        Next
        Do Until Recordset.EOF
            Grid.Rows.Add(Enumerable.Range(0, Recordset.Fields.Count).Select(Function(i) Recordset.Fields(i).Value).ToArray())
            Recordset.MoveNext()
        Loop
        Fill_DataGridView = Recordset.RecordCount
        Recordset.Close()

    End Function

End Module
