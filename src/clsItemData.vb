' clsItemData carries a display Text, two extra texts and two Long codes, and its ToString returns
' Text so a ComboBox displays that field. Carrega_Combo_ClsItem and PreencheCombo load items from
' MySQL through Modulos.classMySQL.Consultar. They convert the recordset with
' Convert_Record_Set_To_DataTable and read the Codigo and Descricao columns. ImprimeRelatorio
' forwards its arguments to the report module.
Imports ADODB

Public Class clsItemData

    Public Text As String = String.Empty
    Public Text1 As String = String.Empty
    Public Text2 As String = String.Empty
    Public ItemData As Long
    Public ItemData1 As Long

    Public Overrides Function ToString() As String
        Return Me.Text
    End Function

    Public Shared Sub Carrega_Combo_ClsItem(ByRef combo As ComboBox, ByVal tabela As String,
                                            Optional ByVal coluna_id As String = "id", Optional ByVal coluna_descricao As String = "descricao",
                                            Optional ByVal condicao As String = "", Optional ByVal ordenacao As String = "",
                                            Optional ByVal tipo_ordenacao As String = "ASC", Optional ByVal banco_de_dados As String = Nothing)

        Dim strSQL As String = ""
        Dim rstQuery As New ADODB.Recordset
        Dim dt As DataTable
        Dim dr As DataRow
        Dim itemCombo As clsItemData

        combo.Items.Clear()

        ' The id and description columns are aliased to Codigo and Descricao, so the loop reads
        ' fixed names. With banco_de_dados "geo" and tabela "cidade", the FROM clause becomes
        ' `geo`.`cidade`.
        strSQL &= " SELECT `" & coluna_id & "` AS `Codigo`, `" & coluna_descricao & "` AS `Descricao` " & vbCrLf
        strSQL &= " FROM `" & IIf(banco_de_dados Is Nothing, "", banco_de_dados & "`.`") & tabela & "` " & vbCrLf

        ' condicao and ordenacao are inserted as written, and each clause appears only when its
        ' text is not blank. tipo_ordenacao is used only together with ordenacao.
        If condicao.Trim <> "" Then
            strSQL &= " WHERE " & condicao & " " & vbCrLf
        End If


        If ordenacao.Trim <> "" Then
            strSQL &= " ORDER BY " & ordenacao & " " & tipo_ordenacao & " " & vbCrLf
        End If


        If Modulos.classMySQL.Consultar(strSQL, rstQuery, True, True) Then

            dt = Modulos.classPrincipal.Convert_Record_Set_To_DataTable(rstQuery)

            For Each dr In dt.Rows
                itemCombo = New clsItemData
                itemCombo.Text = dr("Descricao").ToString
                ' The code is parsed through its string form. A non-numeric Codigo throws here,
                ' after earlier rows have already been added.
                itemCombo.ItemData = CInt(dr("Codigo").ToString)
                combo.Items.Add(itemCombo)
            Next

        End If

        combo.SelectedItem = -1

    End Sub

    Public Shared Sub PreencheCombo(ByRef combo As ComboBox, ByVal sqlQuery As String)

        Dim dt As System.Data.DataTable = Nothing
        Dim rst As Recordset = New ADODB.Recordset

        ' When the query fails, the method returns before Clear, so the combo keeps its previous
        ' items.
        If Modulos.classMySQL.Consultar(sqlQuery, rst, True, True) Then

            dt = Modulos.classPrincipal.Convert_Record_Set_To_DataTable(rst)

        Else
            Exit Sub
        End If

        ' The Apoio column is optional. When it is present, its trimmed value goes into Text1,
        ' which FindItemText1 searches; otherwise Text1 is Nothing.
        Dim psTemApoio As Boolean = dt.Columns.Contains("Apoio")

        ' Descriptions are upper-cased with the invariant culture and trimmed. Codigo is converted
        ' with CLng.
        Dim itens() As clsItemData = dt.AsEnumerable().Select(Function(dr As DataRow) New clsItemData With {
        .Text = dr("Descricao").ToString.ToUpperInvariant.Trim(),
        .Text1 = If(psTemApoio, dr("Apoio").ToString.Trim(), Nothing),
        .ItemData = CLng(dr("Codigo"))
        }).ToArray()
        ' All items are replaced in one AddRange, then the selection and the visible text are
        ' cleared.
        combo.Items.Clear()
        combo.Items.AddRange(itens)
        combo.SelectedIndex = -1
        combo.ResetText()

    End Sub

    Public Sub ImprimeRelatorio(ByVal pFormOrigem As Form, ByVal pProtocolo As String, ByVal pSubProtocolo As String,
                                ByVal pCodigoClassComercial As String, ByVal pDescricaoClassComercial As String,
                                ByVal pFecharFormOrigem As Boolean, ByVal pNome As String, Optional pCPF As String = "",
                                Optional pObs As String = "")

        ' The final empty-string argument is always passed. This method is an instance member,
        ' unlike the two loaders.
        Call Relatorio.UI.modImpressao.AtendimentoProtocolo(pFormOrigem, pProtocolo, pSubProtocolo,
                                                 pCodigoClassComercial, pDescricaoClassComercial, pFecharFormOrigem,
                                                 pNome, pCPF, pObs, "")

    End Sub


End Class
