''' <summary>
''' Helpers of the screens' headers: names, periods and months.
''' </summary>
Public Module Mod_Head

    ''' <summary>
    ''' The table a grid shows, from the grid's name: "Dwg_" plus the table, with an optional
    ''' "_Potencia" or "_Quantidade"; "Dwg_Eq_Transformador_Potencia" gives "eq_transformador".
    ''' </summary>
    Public Function Normalize_Table_Name(ByVal Name As String) As String

        Return Name.ToLower.Replace("dwg_", "").Replace("_potencia", "").Replace("_quantidade", "")

    End Function

    ''' <summary>
    ''' Derives the end picker from the start picker: the end is moved to Days days after the
    ''' start whenever it is earlier than that.
    ''' </summary>
    Public Sub Get_Period_Between_DateTimePicker(ByVal Start_Picker As DateTimePicker, ByVal End_Picker As DateTimePicker, ByVal Days As Integer)

        If End_Picker.Value.Date < Start_Picker.Value.Date.AddDays(Days) Then
            End_Picker.Value = Start_Picker.Value.Date.AddDays(Days)
        End If

    End Sub

    ''' <summary>
    ''' The last day of the month: 31 for December, 29 for February 2028.
    ''' </summary>
    Public Function Get_Last_Day_Month(ByVal Month As Integer, ByVal Year As Integer) As Integer

        Return Date.DaysInMonth(Year, Month)

    End Function

End Module
