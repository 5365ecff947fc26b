''' <summary>
''' Form with an empty load handler; clicking the toolbar close button closes the form via
''' Me.Close().
''' </summary>
Public Class Frm_Gerencial_Alimentador

    Private Sub Frm_Gerencial_Alimentador_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Tsp_Tools_Bars_Tsb_Closed_Click(sender As Object, e As EventArgs) Handles Tsp_Tools_Bars_Tsb_Closed.Click

        Me.Close()

    End Sub
End Class
