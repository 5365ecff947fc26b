''' <summary>
''' The one connection to MariaDB/MySQL that every screen reads and writes through.
''' </summary>
Public NotInheritable Class Clas_MySQL

    '''<summary>The open connection; after a failure its Errors hold the server's message</summary>
    Public Shared ReadOnly Adodb_Connection As New ADODB.Connection

    ''' <summary>
    ''' Opens the connection and makes Database the schema of Clas_Main.Integracao.BD_Falcon.
    ''' </summary>
    Public Shared Sub Open_Connection(ByVal Server As String, ByVal Port As Integer, ByVal Database As String,
                                      ByVal User As String, ByVal Password As String)

        Adodb_Connection.Open("Server=" & Server & ";Port=" & Port & ";Database=" & Database &
                              ";User ID=" & User & ";Password=" & Password & ";Character Set=utf8mb4")
        Clas_Main.Integracao.BD_Falcon = Database

    End Sub

    ''' <summary>
    ''' Opens the caller's recordset on the query. With Raise_Error a failure throws (the message
    ''' stays in Adodb_Connection.Errors), otherwise it returns False. Clear_Errors empties the
    ''' errors of earlier statements first.
    ''' </summary>
    Public Shared Function Query_Consult(ByVal SQL As String, ByRef Recordset As ADODB.Recordset,
                                         Optional ByVal Raise_Error As Boolean = True,
                                         Optional ByVal Clear_Errors As Boolean = True) As Boolean

        Dim Target As ADODB.Recordset = Recordset
        Return Run(Sub() Target.Open(SQL, Adodb_Connection), Raise_Error, Clear_Errors)

    End Function

    ''' <summary>
    ''' The same as Query_Consult, with each "?" of the SQL taking the next of Values as a parameter.
    ''' </summary>
    Public Shared Function Query_Consult_Parameters(ByVal SQL As String, ByRef Recordset As ADODB.Recordset,
                                                    ByVal ParamArray Values() As Object) As Boolean

        Dim Command As New ADODB.Command With {.CommandText = SQL}
        Dim Target As ADODB.Recordset = Recordset
        Command.Parameters.AddRange(Values)
        Return Run(Sub() Target.Open(Command, Adodb_Connection), True, True)

    End Function

    ''' <summary>
    ''' Runs a statement (START TRANSACTION, COMMIT and ROLLBACK included) on the same connection,
    ''' for at most Timeout seconds (0: no limit). Raise_Error and Clear_Errors as in Query_Consult.
    ''' </summary>
    Public Shared Function Execute(ByVal SQL As String, Optional ByVal Raise_Error As Boolean = True,
                                   Optional ByVal Clear_Errors As Boolean = True, Optional ByVal Timeout As Integer = 0) As Boolean

        Adodb_Connection.CommandTimeout = Timeout
        Return Run(Sub() Adodb_Connection.Execute(SQL), Raise_Error, Clear_Errors)

    End Function

    ''' <summary>
    ''' The server's date and time.
    ''' </summary>
    Public Shared Function Get_Date_Hour_MySQL() As Date

        Dim Recordset As New ADODB.Recordset
        Query_Consult("SELECT NOW() `agora`", Recordset)
        Get_Date_Hour_MySQL = Recordset.Fields("agora").Value
        Recordset.Close()

    End Function

    Private Shared Function Run(ByVal Work As Action, ByVal Raise_Error As Boolean, ByVal Clear_Errors As Boolean) As Boolean

        If Clear_Errors Then Adodb_Connection.Errors.Clear()
        Try
            Work()
            Return True
        Catch Any_Exception As Exception When Not Raise_Error
            Return False
        End Try

    End Function

End Class
