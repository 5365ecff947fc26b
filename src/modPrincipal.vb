#Region " Imports "

Imports Falcon_Sup.Clas_Main
Imports Falcon_Sys.STRING_Custom

#End Region

Module modPrincipal

#Region " Funções/Procedimentos Públicos "

#Region " Main "

    ''' <summary>
    ''' Início do aplicativo: cultura pt-BR, conexão com o banco de dados de My.Settings e a tela
    ''' nomeada pelo primeiro argumento (Frm_Gerencial_Fisico quando não há argumento)
    ''' </summary>
    ''' <param name="Args">Nome da tela a ser aberta</param>
    <STAThread()>
    Public Sub Main(ByVal Args() As String)

        Application.EnableVisualStyles()
        Initialize()
        Application.Run(New_Screen(If(Args.Length > 0, Args(0), "")))

    End Sub

    ''' <summary>
    ''' Cultura pt-BR (as telas montam e leem datas dia/mês/ano) e conexão com o banco de dados de My.Settings
    ''' </summary>
    Public Sub Initialize()

        System.Globalization.CultureInfo.DefaultThreadCurrentCulture = New System.Globalization.CultureInfo("pt-BR")
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.DefaultThreadCurrentCulture

        With My.Settings
            Falcon_Sup.Clas_MySQL.Open_Connection(.Servidor, .Porta, .Banco, .Usuario, .Senha)
        End With

    End Sub

    ''' <summary>
    ''' Cria a tela pelo nome da sua classe
    ''' </summary>
    Public Function New_Screen(ByVal Name As String) As Form

        Select Case Name.ToLower
            Case "frm_gerencial_unidade_transformador"
                Return New frm_Gerencial_Unidade_Transformador
            Case "frm_gerencial_un_transformador"
                Return New Frm_Gerencial_Un_Transformador
            Case "frm_gerencial_alimentador"
                Return New Frm_Gerencial_Alimentador
            Case Else
                Return New Frm_Gerencial_Fisico
        End Select

    End Function

#End Region

#Region " BarraProgresso "

    ''' <summary>
    ''' Utilizado para acionar a barra de progresso do aplicativo
    ''' </summary>
    ''' <param name="pgbBarraProgresso">Barra de Progresso que vai ser acionada</param>
    ''' <param name="Percentual">Label de Porcentagem(null - opcional)</param>
    ''' <param name="Informativo">Label Informativões(null - opcional)</param>
    ''' <param name="Tipo">Corresponde ao tipo(0 - Inicialização/1 - Acionar)</param>
    ''' <param name="Registros">Corresponde a quantidade de registros que vai ser acionada a barra(0 - padrão)</param>
    ''' <remarks></remarks>
    Public Sub BarraProgresso(ByRef pgbBarraProgresso As ToolStripProgressBar, Optional ByRef Percentual As ToolStripStatusLabel = Nothing,
                              Optional ByRef Informativo As ToolStripStatusLabel = Nothing, Optional ByVal Tipo As Integer = 0, Optional ByVal Registros As Double = 0)

        ' Tipo 0 resets the bar to the range 0 to Registros. Any other Tipo advances one step and
        ' updates the labels.
        With pgbBarraProgresso

            .ProgressBar.Update()

            If Tipo = 0 Then
                .ProgressBar.Minimum = 0
                .ProgressBar.Value = .Minimum
                ' CInt rounds a fractional Registros to the nearest integer.
                .ProgressBar.Maximum = CInt(Registros)
                .Step = 1
                .Style = ProgressBarStyle.Continuous

                If Percentual IsNot Nothing Then
                    With Percentual

                        .Text = "0%"
                        .Owner.Refresh()

                    End With
                End If

            Else
                .ProgressBar.PerformStep()
                .ProgressBar.Update()

                If Percentual IsNot Nothing Then
                    ' The percentage is truncated, not rounded: value 3 of maximum 8 gives 37.5,
                    ' shown as "37%".
                    Percentual.Text = Format(((Fix(((.ProgressBar.Value) * 100) / .ProgressBar.Maximum))), "###0") & "%"
                    Percentual.Owner.Refresh()
                End If

                If Informativo IsNot Nothing Then
                    ' Len of an Integer returns its storage size, 4, so both numbers are always
                    ' padded to five digits, as in "00007 até 00250".
                    Informativo.Text = " Processando " & Format(.ProgressBar.Value, StrDup(Len(.ProgressBar.Maximum) + 1, "0")) & " até " & Format(.ProgressBar.Maximum, StrDup(Len(.ProgressBar.Maximum) + 1, "0"))
                    Informativo.Owner.Refresh()
                End If

                ' The parent's cursor is reset only when the last step is reached.
                If .ProgressBar.Value = .ProgressBar.Maximum Then
                    If .Owner.Parent IsNot Nothing Then
                        .Owner.Parent.Cursor = Cursors.Default
                    End If
                End If
            End If

            ' The repeated refreshes repaint the bar while the calling loop keeps the UI thread
            ' busy.
            .ProgressBar.Refresh()
            .Owner.Refresh()
            .ProgressBar.Update()

        End With

    End Sub

#End Region

#End Region

End Module
