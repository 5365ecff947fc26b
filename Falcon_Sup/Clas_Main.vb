Imports System.Globalization

''' <summary>
''' Values every screen shares: the schema in use and the SQL text of numbers and dates.
''' </summary>
Public NotInheritable Class Clas_Main

    ''' <summary>
    ''' The databases the system integrates with.
    ''' </summary>
    Public Class Clas_Integracao

        '''<summary>Name of the schema of the network's records, set when the connection opens</summary>
        Public BD_Falcon As String = String.Empty

    End Class

    Public Shared ReadOnly Integracao As New Clas_Integracao

    '''<summary>Caption of the system's message boxes</summary>
    Public Const Default_MessageBox_System As String = "Falcon - Gerencial"

    ''' <summary>
    ''' A number as SQL text, with a decimal point whatever the culture: 1234.5 gives "1234.5".
    ''' </summary>
    Public Shared Function Set_Double_MySql(ByVal Value As Double) As String

        Return Value.ToString("0.##########", CultureInfo.InvariantCulture)

    End Function

    ''' <summary>
    ''' A date as SQL text, "yyyy-MM-dd", followed by " HH:mm:ss" when With_Hour is True.
    ''' </summary>
    Public Shared Function Set_Date_MySql(ByVal Value As Date, ByVal With_Hour As Boolean) As String

        Return Value.ToString(If(With_Hour, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"), CultureInfo.InvariantCulture)

    End Function

End Class
