' Stand-in for the ADODB COM library (ActiveX Data Objects), which is COM and can't be had here.
' Only the members the program calls: a connection, a client-side recordset, parameterised commands
' and the connection's error collection, all working against MySQL/MariaDB through MySqlConnector.

Imports MySqlConnector

''' <summary>
''' An open session with the server. A failed statement adds its message to Errors and throws.
''' </summary>
Public Class Connection

    Private ReadOnly iCon As New MySqlConnection

    Public ReadOnly Property Errors As New Errors

    ''' <summary>Seconds a statement may run; 0 waits without limit.</summary>
    Public Property CommandTimeout As Integer = 0

    Public Sub Open(ByVal ConnectionString As String)
        If iCon.State = ConnectionState.Open Then iCon.Close()
        iCon.ConnectionString = ConnectionString
        Run(Function()
                iCon.Open()
                Return 0
            End Function)
    End Sub

    ''' <summary>Runs a statement and returns the number of rows it touched.</summary>
    Public Function Execute(ByVal CommandText As String) As Integer
        Return Run(Function() New_Command(CommandText).ExecuteNonQuery())
    End Function

    Friend Function New_Command(ByVal CommandText As String) As MySqlCommand
        Return New MySqlCommand(CommandText, iCon) With {.CommandTimeout = CommandTimeout}
    End Function

    ''' <summary>Runs the work, and on a failure keeps its message in Errors before throwing again.</summary>
    Friend Function Run(Of T)(ByVal Work As Func(Of T)) As T
        Try
            Return Work()
        Catch Any_Exception As Exception When TypeOf Any_Exception Is MySqlException OrElse TypeOf Any_Exception Is InvalidOperationException
            Errors.Add(New [Error](Any_Exception.Message))
            Throw
        End Try
    End Function

End Class

''' <summary>
''' A statement whose values travel as parameters ("?" marks them, in order).
''' </summary>
Public Class Command

    Public Property CommandText As String = ""
    Public ReadOnly Property Parameters As New List(Of Object)

End Class

''' <summary>
''' The rows of a query, read whole when opened (a client-side cursor, so RecordCount is the real count).
''' </summary>
Public Class Recordset

    Private iTable As DataTable = Nothing
    Private iPosition As Integer = 0

    ''' <summary>0 closed, 1 open.</summary>
    Public ReadOnly Property State As Integer
        Get
            Return IIf(iTable Is Nothing, 0, 1)
        End Get
    End Property

    ''' <summary>Opens on SQL text or on a Command, through the given connection.</summary>
    Public Sub Open(ByVal Source As Object, ByVal ActiveConnection As Connection)
        Dim Sql As String = If(TypeOf Source Is Command, CType(Source, Command).CommandText, CStr(Source))
        Dim Values As List(Of Object) = If(TypeOf Source Is Command, CType(Source, Command).Parameters, New List(Of Object))
        iTable = ActiveConnection.Run(Function()
                                          Dim Cmd As MySqlCommand = ActiveConnection.New_Command(Sql)
                                          For Each Value As Object In Values
                                              Cmd.Parameters.Add(New MySqlParameter With {.Value = Value})
                                          Next
                                          Dim Table As New DataTable
                                          Using Reader As MySqlDataReader = Cmd.ExecuteReader()
                                              For i As Integer = 0 To Reader.FieldCount - 1
                                                  Table.Columns.Add(Reader.GetName(i), Reader.GetFieldType(i))
                                              Next
                                              Dim Values_Row(Reader.FieldCount - 1) As Object
                                              Do While Reader.Read()
                                                  Reader.GetValues(Values_Row)
                                                  Table.Rows.Add(Values_Row)
                                              Loop
                                          End Using
                                          Return Table
                                      End Function)
        iPosition = 0
    End Sub

    Public ReadOnly Property RecordCount As Integer
        Get
            Return iTable.Rows.Count
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            Return iPosition >= iTable.Rows.Count
        End Get
    End Property

    Public Sub MoveNext()
        iPosition += 1
    End Sub

    ''' <summary>The current row's fields; NULL reads as DBNull, and past the last row the names alone.</summary>
    Public ReadOnly Property Fields As Fields
        Get
            Return New Fields(iTable, If(EOF, Nothing, iTable.Rows(iPosition)))
        End Get
    End Property

    Public Sub Close()
        iTable = Nothing
    End Sub

End Class

Public Class Fields

    Private ReadOnly iTable As DataTable
    Private ReadOnly iRow As DataRow

    Friend Sub New(ByVal Table As DataTable, ByVal Row As DataRow)
        iTable = Table
        iRow = Row
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return iTable.Columns.Count
        End Get
    End Property

    ''' <summary>A field by its name or its position.</summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As Field
        Get
            Dim Column As DataColumn = If(TypeOf Index Is String, iTable.Columns(CStr(Index)), iTable.Columns(CInt(Index)))
            If Column Is Nothing Then Throw New IndexOutOfRangeException("Campo não encontrado: " & Index.ToString)
            Return New Field(Column.ColumnName, If(iRow Is Nothing, Nothing, iRow(Column)))
        End Get
    End Property

End Class

Public Class Field

    Public ReadOnly Property Name As String
    Public ReadOnly Property Value As Object

    Friend Sub New(ByVal Name As String, ByVal Value As Object)
        Me.Name = Name
        Me.Value = Value
    End Sub

End Class

Public Class Errors

    Private ReadOnly iItems As New List(Of [Error])

    Public ReadOnly Property Count As Integer
        Get
            Return iItems.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As [Error]
        Get
            Return iItems(Index)
        End Get
    End Property

    Friend Sub Add(ByVal Item As [Error])
        iItems.Add(Item)
    End Sub

    Public Sub Clear()
        iItems.Clear()
    End Sub

End Class

Public Class [Error]

    Public ReadOnly Property Description As String

    Friend Sub New(ByVal Description As String)
        Me.Description = Description
    End Sub

End Class
