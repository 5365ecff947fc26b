Imports System.IO
Imports System.Reflection
Imports Falcon_Ger
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts as the program does (culture and connection of modPrincipal.Initialize) on the
''' rows of data.sql, and ends with its windows closed.
''' </summary>
Public MustInherit Class Database_Test
    Implements IDisposable

    Protected Sub New()

        modPrincipal.Initialize()
        Falcon_Sup.Clas_MySQL.Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.sql")))

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose

        For Each Screen As Form In Application.OpenForms.Cast(Of Form).ToList()
            Screen.Dispose()
        Next

    End Sub

    ''' <summary>The texts of a grid's rows, cell by cell ("" for an empty cell).</summary>
    Protected Shared Function Rows(ByVal Grid As DataGridView) As String()()

        Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(Row) Row.Cells.Cast(Of DataGridViewCell).Select(Function(Cell) If(Cell.Value, "").ToString).ToArray()).ToArray()

    End Function

    Protected Shared Function Headers(ByVal Grid As DataGridView) As String()

        Return Grid.Columns.Cast(Of DataGridViewColumn).Select(Function(Column) Column.HeaderText).ToArray()

    End Function

    ''' <summary>Raises a control's protected event method, as the user's mouse or keyboard would.</summary>
    Protected Shared Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal Args As EventArgs)

        Target.GetType().GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {Args.GetType()}, Nothing).Invoke(Target, {Args})
        Application.DoEvents()

    End Sub

    Protected Shared Function Shown(Of T As Form)(ByVal Screen As T) As T

        Screen.Show()
        Application.DoEvents()
        Return Screen

    End Function

End Class
