''' <summary>
''' A small window that says what is being done while the screen works.
''' </summary>
Public Class Frm_Aguarde
    Inherits Form

    Private ReadOnly Lbl_Mensagem As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = "Aguarde..."}

    Public Sub New()

        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        ControlBox = False
        ClientSize = New Size(300, 70)
        Text = "Aguarde..."
        Controls.Add(Lbl_Mensagem)

    End Sub

    ''' <summary>
    ''' Shows the step being done; Repaint draws it at once, while the caller keeps the screen busy.
    ''' </summary>
    Public Sub Upd_Message(ByVal Message As String, ByVal Repaint As Boolean)

        Lbl_Mensagem.Text = Message
        If Repaint Then Refresh()

    End Sub

End Class
