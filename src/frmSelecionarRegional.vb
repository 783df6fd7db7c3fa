Imports Modulos

Public Class frmSelecionarRegional

    Private Sub frmSelecionarRegional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rsRegional As New ADODB.Recordset

        ' Cada regional traz o código e o nome da empresa e os nomes dos seus bancos de dados.
        If classMySQL.Consultar("SELECT * FROM `regional` ORDER BY `nome`", rsRegional, True, True) Then
            ' On a failed query, the combo stays empty and confirming only warns.
            cmbRegional.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(rsRegional)
            cmbRegional.DisplayMember = "nome"
            cmbRegional.ValueMember = "id_empresa"
            ' Starts on the company now in use, or falls back to the first regional when there is
            ' no match.
            cmbRegional.SelectedValue = classPrincipal.intIdEmpresa
            If cmbRegional.SelectedIndex < 0 And cmbRegional.Items.Count > 0 Then cmbRegional.SelectedIndex = 0
        End If
    End Sub

    Private Sub btConfirmar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConfirmar.Click
        Dim drRegional As DataRowView = cmbRegional.SelectedItem

        If drRegional Is Nothing Then
            MsgBox("Selecione a regional!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If

        ' Copies the chosen regional into shared state. Queries that build database names from
        ' these fields afterwards use this regional's databases.
        classPrincipal.intIdEmpresa = drRegional("id_empresa")
        classPrincipal.strNomeEmpresa = drRegional("nome")
        ' Both the MelreLia name and the general database name come from the same `bd_nss` column.
        classPrincipal.strBD_MelreLia = drRegional("bd_nss")
        classPrincipal.strBancoDados = drRegional("bd_nss")
        classPrincipal.strBD_FatWin = drRegional("bd_fatwin")
        classPrincipal.strBD_Medicao = drRegional("bd_medicao")
        classPrincipal.strBD_Veiculos = drRegional("bd_veiculos")
        classPrincipal.strBD_Faturamento = drRegional("bd_faturamento")
        classPrincipal.strBD_FatD = drRegional("bd_fatd")
        classPrincipal.strBD_Almox = drRegional("bd_almox")
        classPrincipal.strBD_Vida = drRegional("bd_vida")

        ' The main form shows the new company name only after every field has been set.
        frmPrincipal.labelNomeEmpresa.Text = classPrincipal.strNomeEmpresa
        Me.Close()
    End Sub

End Class
