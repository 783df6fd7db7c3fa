Imports Modulos

''' <summary>
''' Liga ao banco do faturamento as unidades consumidoras ainda sem ligação (uc.unid_id_fatwin) e os
''' consumidores delas (consumidor.consreg_fatwin): a unidade do faturamento é a de mesma zona, livro
''' e conta, e o consumidor é o dela. São esses campos que as telas de faturas leem.
''' </summary>
Public Class frmConverteFatwin

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btConverter_Click(sender As Object, e As EventArgs) Handles btConverter.Click
        Dim f As String = "`" & classPrincipal.strBD_FatWin & "`."
        Dim strLigacao As String = "FROM `uc` JOIN " & f & "`uc_faturamento` fw ON CONCAT(fw.zona, fw.livro, fw.conta) = REPLACE(REPLACE(REPLACE(`uc`.`zlc`, '.', ''), '-', ''), ' ', '') WHERE IFNULL(`uc`.`unid_id_fatwin`, 0) = 0"
        Dim dtUnidades As DataTable = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros(
            "SELECT `uc`.`id` AS `Unidade`, `uc`.`nome` AS `Nome`, `uc`.`zlc` AS `Zona/Livro/Conta`, fw.id AS `Unidade no faturamento`, fw.cons_id AS `Consumidor no faturamento` " & strLigacao & " ORDER BY `uc`.`id`"))
        If dtUnidades.Rows.Count = 0 Then
            MsgBox("Nenhuma unidade consumidora a ligar ao faturamento.", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        Dim intConsumidores As Integer = 0
        classMySQL.Executar("UPDATE `consumidor` JOIN `uc` ON `uc`.`id_consumidor` = `consumidor`.`id` JOIN " & f & "`uc_faturamento` fw ON CONCAT(fw.zona, fw.livro, fw.conta) = REPLACE(REPLACE(REPLACE(`uc`.`zlc`, '.', ''), '-', ''), ' ', '') " &
                            "SET `consumidor`.`consreg_fatwin` = fw.cons_id WHERE IFNULL(`uc`.`unid_id_fatwin`, 0) = 0 AND IFNULL(`consumidor`.`consreg_fatwin`, '') IN ('', '0') AND fw.cons_id > 0", True, True, intConsumidores)
        classMySQL.Executar("UPDATE `uc` JOIN " & f & "`uc_faturamento` fw ON CONCAT(fw.zona, fw.livro, fw.conta) = REPLACE(REPLACE(REPLACE(`uc`.`zlc`, '.', ''), '-', ''), ' ', '') " &
                            "SET `uc`.`unid_id_fatwin` = fw.id WHERE IFNULL(`uc`.`unid_id_fatwin`, 0) = 0")
        dtgResultado.DataSource = dtUnidades
        lblResultado.Text = dtUnidades.Rows.Count & " unidade(s) e " & intConsumidores & " consumidor(es) ligados ao faturamento."
    End Sub

End Class
