Namespace Global.Apoio.UI

    ''' <summary>
    ''' Mostra o resultado de consultas, uma aba com a sua grade para cada consulta.
    ''' </summary>
    Public Class frmResultado

        ''' <summary>
        ''' Creates one tab per query, each holding a read-only grid filled by FillDataGrid. The tab
        ''' title at the same index comes from pAbas, so it needs at least as many entries as
        ''' pConsultas.
        ''' </summary>
        Public Sub New(ByVal pTitulo As String, ByVal pAbas() As String, ByVal pConsultas() As String, ByVal pLargura As Integer, ByVal pAltura As Integer, ByVal pEstadoJanela As FormWindowState)
            InitializeComponent()
            Me.Text = pTitulo
            Me.Size = New Size(pLargura, pAltura)
            Me.WindowState = pEstadoJanela
            For intAba As Integer = 0 To pConsultas.Length - 1
                Dim dgvGrade As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
                Dim tpAba As New TabPage(pAbas(intAba))
                tpAba.Controls.Add(dgvGrade)
                tabResultado.TabPages.Add(tpAba)
                ' The grid is filled after it is placed in its tab.
                Modulos.classMySQL.FillDataGrid(pConsultas(intAba), dgvGrade)
            Next
        End Sub

    End Class

End Namespace
