Imports System.Xml.Serialization

''' <summary>
''' Indicadores do SAC (IndGer/SAC): lê o XML do serviço de atendimento (servicoSCR, por
''' Classe_Importador_SAC_XML) e mostra, por município, tipologia e forma de contato, as reclamações
''' recebidas, procedentes e improcedentes e os prazos de tratamento, com o total do arquivo.
''' </summary>
Public Class frmGeraIndGer_SAC

    Private Sub btArquivo_Click(sender As Object, e As EventArgs) Handles btArquivo.Click
        If ofdArquivo.ShowDialog(Me) = DialogResult.OK Then txtArquivo.Text = ofdArquivo.FileName
    End Sub

    Private Sub btImportar_Click(sender As Object, e As EventArgs) Handles btImportar.Click
        Dim objSAC As SAC_XML

        ' A path to a file that does not exist is rejected before any reading.
        If Not IO.File.Exists(txtArquivo.Text) Then
            MsgBox("Informe o arquivo XML do SAC.", MsgBoxStyle.Exclamation)
            txtArquivo.Select()
            Exit Sub
        End If
        Try
            Using stmArquivo As New IO.FileStream(txtArquivo.Text, IO.FileMode.Open, IO.FileAccess.Read)
                ' XmlSerializer throws InvalidOperationException when the XML is malformed or does
                ' not fit SAC_XML. Other exceptions, such as file-access errors, are not caught
                ' here.
                objSAC = CType(New XmlSerializer(GetType(SAC_XML)).Deserialize(stmArquivo), SAC_XML)
            End Using
        Catch ex As InvalidOperationException
            MsgBox("O arquivo não é um XML do SAC: " & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' Slots 0 to 2 hold the received, procedentes and improcedentes totals.
        Dim lngTotais(2) As Long
        ' The grid is cleared only after a successful read. A file that fails to parse leaves the
        ' previous results on screen.
        dgvIndicadores.Rows.Clear()
        ' A file without SAC or Municipio elements yields an empty grid and zero totals.
        If objSAC.SAC IsNot Nothing AndAlso objSAC.SAC.Municipio IsNot Nothing Then
            For Each objMunicipio As SAC_XML_MUNICIPIO In objSAC.SAC.Municipio
                ' A municipality with no tipologia elements adds no rows.
                If objMunicipio.Tipologia Is Nothing Then Continue For
                For Each objTipologia As SAC_XML_TIPOLOGIA In objMunicipio.Tipologia
                    ' One row is added per tipologia within each municipality, with the values
                    ' shown as read from the file.
                    dgvIndicadores.Rows.Add(objMunicipio.CODIGO_MUNICIPIO, objTipologia.CODIGO_TIPOLOGIA, objTipologia.CODIGO_FORMA_CONTATO, objTipologia.Quantidade_recebidas, objTipologia.Quantidade_procedentes,
                                            objTipologia.Quantidade_improcedentes, objTipologia.Prazo_tratamento_procedentes, objTipologia.Prazo_tratamento_improcedentes)
                    ' Val turns an empty or non-numeric text into 0 and reads only leading digits.
                    ' For example, "12", "" and "5" give a total of 17.
                    lngTotais(0) += Val(objTipologia.Quantidade_recebidas)
                    lngTotais(1) += Val(objTipologia.Quantidade_procedentes)
                    lngTotais(2) += Val(objTipologia.Quantidade_improcedentes)
                Next
            Next
        End If

        If objSAC.referencia IsNot Nothing Then
            ' The reference line appears only when the file has a referencia element. Otherwise it
            ' is cleared.
            lblReferencia.Text = "Agente " & objSAC.referencia.agente & " - " & objSAC.referencia.mes_referencia & "/" & objSAC.referencia.ano_referencia
        Else
            lblReferencia.Text = ""
        End If
        lblTotal.Text = "Recebidas: " & lngTotais(0) & " - Procedentes: " & lngTotais(1) & " - Improcedentes: " & lngTotais(2)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
