Namespace Global.Apoio.UI

    ''' <summary>
    ''' Janela de espera: mostrada sem modal (Show) enquanto uma tarefa longa roda, fechada pelo chamador.
    ''' </summary>
    Public Class frmAguarde

        Public Sub New()
            InitializeComponent()
        End Sub

        Public Sub New(ByVal pMensagem As String)
            InitializeComponent()
            lblMensagem.Text = pMensagem
        End Sub

        Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
            MyBase.SetVisibleCore(value)
            ' A tarefa roda na mesma thread logo após o Show: desenha a janela antes dela.
            If value Then Application.DoEvents()
        End Sub

    End Class

End Namespace
