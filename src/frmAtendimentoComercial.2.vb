Partial Public Class frmAtendimentoComercial
    Inherits System.Windows.Forms.Form

    Dim p1FormOrigem As Form = Me
    Public p2MetodoOrigem As String = "LocalizarConsumidor"
    Dim p3Tabela As String = "`vwpesquisa_consumidores`"
    Public p4CriterioOpcional As String = ""
    Dim p5OrdemListagem As String = "`nome_consumidor`"
    ''' <summary>
    ''' p6Colunas and p7ColunasLista are paired by position and both hold 27 entries. Adding,
    ''' removing or moving a column in one without the other shifts every header onto the wrong
    ''' data.
    ''' </summary>
    Public p6Colunas As String(,) = {{"", "C"}, {"Consumidor", "D"}, {"Nome Consumidor", "E"}, {"CPF/CNPJ", "E"}, {"RG", "E"}, _
            {"Data Nascimento", "C"}, {"Unidade", "D"}, {"Zona/Livro/Conta", "E"}, {"Nome Unidade Consumidora", "E"}, _
            {"Medidor", "E"}, {"CPF/CNPJ", "E"}, {"RG", "E"}, {"Endereço", "E"}, {"Número", "D"}, {"CEP", "C"}, _
            {"Complemento", "E"}, {"Bairro", "E"}, {"Distrito", "E"}, {"Cidade", "E"}, {"UF", "C"}, {"Situação", "C"}, _
            {"Tipo Reg.", "U"}, {"Rota", "D"}, {"Seq", "D"}, {"Caixa", "D"}, {"Matricula", "D"}, {"Data Ligação", "C"}}
    ''' <summary>
    ''' The cast makes routes sort and show as numbers, so "10" comes after "9". The alias keeps the
    ''' column name `rota` that the filter list uses.
    ''' </summary>
    Public p7ColunasLista As String() = {"`img_situacao`", "`id_consumidor`", "`nome_consumidor`", "`cpf_cnpj_consumidor`", "`rg_consumidor`", _
        "`data_nascimento`", "`id_uc`", "`zlc`", "`nome_uc`", "`numero_medidor`", "`cpf_cnpj_uc`", "`rg_uc`", "`endereco`", _
        "`numero`", "`cep`", "`complemento`", "`bairro`", "`distrito`", "`cidade`", "`uf`", "`situacao`", "`tipo_c`", _
        "CAST(`rota` AS UNSIGNED) AS `rota`", "`sequencia`", "`numero_caixa`", "`matricula`", "`data_ligacao`"}
    ''' <summary>
    ''' The filter list has 25 entries. It skips `img_situacao` at the start and `data_ligacao` at
    ''' the end, so its indexes sit one lower than those of the display lists.
    ''' </summary>
    Public p8ColunasFiltro As String() = {"`id_consumidor`", "`nome_consumidor`", _
                        "replace(replace(replace(`cpf_cnpj_consumidor`,'.',''),'/',''),'-','')", _
                        "`rg_consumidor`", "`data_nascimento`", _
                        "`id_uc`", _
                        "replace(`zlc`,'.','')", _
                        "`nome_uc`", "`numero_medidor`", _
                        "replace(replace(replace(`cpf_cnpj_uc`,'.',''),'/',''),'-','')", _
                        "`rg_uc`", _
                        "`endereco`", "`numero`", "`cep`", "`complemento`", "`bairro`", "`distrito`", "`cidade`", "`uf`", "`situacao`", "tipo_c", _
                        "`rota`", "`sequencia`", "`numero_caixa`", "`matricula`"}
    Dim p9RetornarResultado As Boolean = True
    Dim p10GroupBy As String = ""

    Friend pAtendimentoTelefonico As String = "" 'Eu nao tenho certeza de que essa variável ainda conste em algum lugar do sistema

    ''' <summary>
    ''' The database names are read when the form is built, so a later change to them does not reach
    ''' this query.
    ''' </summary>
    Dim sql_UC_Dividas As String = " SELECT DISTINCT `uc`.`id` " & vbNewLine _
    & " FROM `" & Modulos.classPrincipal.strBD_FatWin & "`.`nf` " & vbNewLine _
    & " LEFT JOIN `" & Modulos.classPrincipal.strBD_FatWin & "`.`consum` ON `nf`.`cons_id` = `consum`.`consreg` " & vbNewLine _
    & " LEFT JOIN `" & Modulos.classPrincipal.strBD_MelreLia & "`.`consumidor` ON `consum`.`consreg` = `consumidor`.`consreg_fatwin` " & vbNewLine _
    & " LEFT JOIN `" & Modulos.classPrincipal.strBD_FatWin & "`.`uc_faturamento` ON `nf`.`unid_id` = `uc_faturamento`.`id` " & vbNewLine _
    & " LEFT JOIN `" & Modulos.classPrincipal.strBD_MelreLia & "`.`uc` ON `uc_faturamento`.`id` = `uc`.`unid_id_fatwin` " & vbNewLine _
    & " WHERE ((`nf`.`flgst` = '' AND `nf`.`datavenc` < DATE(NOW())) OR (`nf`.`flgst` IN ('R', 'J') AND `nf`.`datapag` <> '0000-00-00')) " & vbNewLine _
    & "   AND `consumidor`.`id` = '{@idconsumidor}'"

    Public Sub New()
        InitializeComponent()
        ' This runs after InitializeComponent because the grid must already exist. It keeps the
        ' header's font family and size and only resets the style to Regular.
        dtgResultado.ColumnHeadersDefaultCellStyle.Font = New Font(dtgResultado.ColumnHeadersDefaultCellStyle.Font, FontStyle.Regular)
    End Sub
End Class
