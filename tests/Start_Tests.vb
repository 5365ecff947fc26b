Imports System.IO
Imports Xunit

''' <summary>
''' The start: the built program opens each screen by name and keeps running; the screens close on Fechar.
''' </summary>
Public Class Start_Tests
    Inherits Database_Test

    <Theory>
    <InlineData("")>
    <InlineData("frm_Gerencial_Unidade_Transformador")>
    <InlineData("Frm_Gerencial_Un_Transformador")>
    <InlineData("Frm_Gerencial_Alimentador")>
    Public Sub Each_Screen_Starts_And_Keeps_Running(ByVal Screen As String)

        Using Program As Process = Process.Start(New ProcessStartInfo("mono", "FalconGer.exe " & Screen) With {
                                                 .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False})
            Assert.False(Program.WaitForExit(5000))
            Program.Kill()
        End Using

    End Sub

    <Fact>
    Public Sub Fechar_Closes_The_Feeder_Screen()

        Dim Screen = Shown(New Falcon_Ger.Frm_Gerencial_Alimentador)

        Screen.Tsp_Tools_Bars_Tsb_Closed.PerformClick()

        Assert.True(Screen.IsDisposed)

    End Sub

    <Fact>
    Public Sub Refused_Sql_Leaves_Its_Error_On_The_Connection()

        Dim Recordset As New ADODB.Recordset

        Assert.ThrowsAny(Of Exception)(Function() Falcon_Sup.Clas_MySQL.Query_Consult("SELEC 1", Recordset, True, True))
        Assert.Contains("SQL syntax", Falcon_Sup.Clas_MySQL.Adodb_Connection.Errors.Item(Falcon_Sup.Clas_MySQL.Adodb_Connection.Errors.Count - 1).Description)
        Assert.False(Falcon_Sup.Clas_MySQL.Query_Consult("SELECT `nada` FROM `alimentador`", Recordset, False, True))

    End Sub

End Class
