' Test routines for a form. A function averages a billed item over a consumer's most recent
' invoices. Button handlers show an elapsed time in hours, open other forms owned by this one,
' load photo columns into an image list, and number query rows with a MySQL session variable.
' Database work goes through Consultar and Executar, and query results are read from ADODB
' recordsets that are walked row by row and then closed.
Imports System.IO
Imports System.Drawing.Bitmap
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms.VisualStyles
Imports System.Text.RegularExpressions
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports System.Net.Mail

Partial Public Class frmTestes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The average comes from the newest aintNMeses invoices of the given
    ''' zona/livro/conta/unid/cons in grupo 'B'. Invoices with flgst 'C' and complementary invoices
    ''' are left out. Example: three rows with lido 100, 120 and NULL give a sum of 220 over a count
    ''' of 3, which returns 73.33.
    ''' </summary>
    Private Function MediaMensal(ByVal astrZona As String, ByVal astrLivro As String, ByVal astrConta As String, ByVal aintNMeses As Integer, ByVal alngConsId As Long, ByVal alngUnidId As Long) As Double
        '---------------------------------------------------------------------------------------
        ' procedure : MediaMensal
        ' date      : 14/11/2014
        ' purpose   : RETORNA A MEDIA MENSAL REFERENTE A BASE DE CALCULO INFORMADA
        ' argumento : "astrZona", é referente a Zona da Nota Fiscal.
        ' argumento : "astrLivro", é referente ao Livro da Nota Fiscal.
        ' argumento : "astrConta", é referente a Conta da Nota Fiscal.
        ' argumento : "aintNMeses", é a base de calculo da Media.
        ' parametros: Zona = Consumidor.
        '             Livro = Livro da Nota Fiscal.
        '             Conta = Consumidor.
        '             Numero dos Meses que vão compor a base de calculo.
        '---------------------------------------------------------------------------------------
        Dim varQtd As Integer = 0
        Dim varSoma As Double = 0
        Dim varMedia As Double = 0
        Dim varRetorno As Double = 0
        Dim varSql As String = ""
        Dim reg As New ADODB.Recordset

        Try

            ' The text arguments become MySQL string literals, with backslashes and single quotes
            ' doubled. The ids are concatenated as numbers. Grouping by numnf and the other
            ' invoice columns gives one row per invoice, sorted newest mesano_ref first.
            ' aintNMeses goes into LIMIT 0, N, so passing 0 returns no rows and the result is 0.
            varSql = "SELECT `zona` " & _
                     "    , `livro` " & _
                     "    , `conta` " & _
                     "    , `unid_id` " & _
                     "    , `cons_id` " & _
                     "    , `grupo` " & _
                     "    , `numnf` " & _
                     "    , `mesano` " & _
                     "    , `mesano_ref` " & _
                     "    , SUM(" & strBD_FatWin & ".buscavaloritem(`itensserv`,'030201008')) `lido` " & _
                     " FROM " & strBD_FatWin & ".`nf`" & _
                     " WHERE `zona`    = '" & Replace(Replace(astrZona, "\", "\\"), "'", "''") & "'" & _
                     "    AND `livro`   = '" & Replace(Replace(astrLivro, "\", "\\"), "'", "''") & "'" & _
                     "    AND `conta`   = '" & Replace(Replace(astrConta, "\", "\\"), "'", "''") & "'" & _
                     "    AND `unid_id` = " & alngUnidId & _
                     "    AND `cons_id` = " & alngConsId & _
                     "    AND `grupo` = 'B'" & _
                     "    AND `flgst` <> 'C'" & _
                     "    AND `fatura_complementar` = 0 " & _
                     " GROUP BY `zona`, `livro`, `conta`, `cons_id`, `unid_id`, `grupo`, `numnf`, `mesano`, `mesano_ref` " & _
                     " ORDER BY `mesano_ref` DESC" & _
                     " LIMIT 0, " & aintNMeses

            If Consultar(varSql, reg, True, True) Then

                With reg

                    If .State = ADODB.ObjectStateEnum.adStateOpen Then

                        If .RecordCount > 0 Then

                            ' The divisor is the row count, so an invoice whose lido is NULL still
                            ' counts, and it adds 0 to the sum.
                            varQtd = .RecordCount

                            While Not .EOF

                                varSoma += IIf(IsDBNull(!lido.Value), 0, !lido.Value)

                                .MoveNext()

                            End While

                        End If

                        .Close()

                    End If

                End With

            End If

            ' When no rows are found, the result is set to 0 instead of dividing 0 by 0, which for
            ' a Double would give NaN.
            If varQtd > 0 Then

                varMedia = Math.Round(varSoma / varQtd, 2)

            Else

                varMedia = 0

            End If

            varRetorno = varMedia

            ' Any exception is caught and discarded. Execution then reaches End Function without a
            ' Return, so the caller gets 0, the same as when no data is found.
            Return varRetorno

        Catch ex As Exception

        Finally

            reg = Nothing

        End Try

    End Function

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click

        Dim dti As Date = "06/10/2022 14:00:00"
        Dim dtff As Date = "06/10/2022 14:30:00"


        ' The two times are half an hour apart, giving 1800 seconds; 1800 / 3600 = 0.5 hours,
        ' shown rounded to two decimals. The date strings are converted implicitly, so they are
        ' read using the current culture.
        MsgBox(Math.Round(DateDiff(DateInterval.Second, dti, dtff) / (60 * 60), 2), MsgBoxStyle.OkOnly)


    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click

        Dim frm As New Cep_Nss.Frm_Cadastro_Logradouro("", 0, "")

        ' The new form is shown modeless with this form as its owner, so it stays above this form
        ' and closes along with it.
        frm.Show(Me)

    End Sub

    ''' <summary>
    ''' Each row adds up to two images to the list: the raw foto bytes and the decoded Base64 column. Both
    ''' are scaled to 160x120.
    ''' </summary>
    Private Sub Btn_Teste_Img_Coletor_Click(sender As Object, e As EventArgs) Handles Btn_Teste_Img_Coletor.Click

        Dim varSql As String = "SELECT * FROM `agencia_virtual`.`dm_fotoevidencia` WHERE id = 5"

        Dim reg As New ADODB.Recordset

        Dim imagelist1 As New ImageList

        ' 32-bit depth keeps the alpha channel of each image when the list stores it.
        imagelist1.ColorDepth = Windows.Forms.ColorDepth.Depth32Bit
        imagelist1.ImageSize = New Size(160, 120)

        If Consultar(varSql, reg, True, True) Then


            With reg

                If .State = ADODB.ObjectStateEnum.adStateOpen Then

                    If .RecordCount > 0 Then

                        While Not .EOF

                            ' A NULL foto column becomes Nothing, so that row adds no raw image.
                            ' IIf evaluates both branches before choosing one.
                            Dim foto As Byte() = IIf(IsDBNull(!foto.Value), Nothing, !foto.Value)
                            If foto IsNot Nothing Then
                                Dim stream As New MemoryStream(foto)
                                imagelist1.Images.Add(Image.FromStream(stream))
                            End If
                            If Not IsDBNull(!Base64.Value) Then
                                ' The Base64 column holds the bytes of the text, not the image
                                ' itself. GetImageFromBLOBBase64 turns that text into an image.
                                imagelist1.Images.Add(GetImageFromBLOBBase64(!Base64.Value))
                            End If

                            .MoveNext()

                        End While

                    End If

                    .Close()

                End If

            End With

        End If

    End Sub

    ''' <summary>
    ''' The bytes are read as UTF-8 text. Only the exact "data:image/jpeg;base64," prefix is
    ''' removed, and whatever remains must be valid Base64. Any other prefix stays in the string,
    ''' and Convert.FromBase64String then throws a FormatException.
    ''' </summary>
    Private Shared Function GetImageFromBLOBBase64(pBytBLOBData As Byte()) As Image
        Dim varStrFoto As String = System.Text.Encoding.UTF8.GetString(pBytBLOBData)
        varStrFoto = varStrFoto.Replace("data:image/jpeg;base64,", "")
        Dim ms As New MemoryStream(Convert.FromBase64String(varStrFoto))
        Dim img As Image = Image.FromStream(ms)
        Return img
    End Function

    Private Sub dtpData_ValueChanged(sender As Object, e As EventArgs) Handles dtpData.ValueChanged


    End Sub

    Private Function GetChange() As String

        Return "1"

    End Function

    Private Sub dtpData_KeyUp(sender As Object, e As KeyEventArgs) Handles dtpData.KeyUp


        ' Each released key other than Right sends a Right arrow, which moves the picker to its next date part.
        If e.KeyCode <> Keys.Right Then
            SendKeys.Send("{Right}")
        End If


    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click

        Dim var_reg As New ADODB.Recordset
        Dim varSql As String = ""

        'limpar variavel de linhas
        varSql = ""
        ' MySQL user variables belong to a session. The counter reset here only reaches the next
        ' query if Executar and Consultar run on the same connection.
        varSql = varSql & " SET @row_number = 0; " & vbCrLf

        Executar(varSql, True, True, 0)

        Dim varResp As Object

        varSql = ""
        ' Each row returned adds 1 to the counter. After the reset to 0, the rows are numbered 1,
        ' 2, 3, and so on, in the order they are read.
        varSql = varSql & " SELECT @row_number := @row_number + 1 AS numero_linha, " & vbCrLf
        varSql = varSql & "    id_cotacao, " & vbCrLf
        varSql = varSql & "    id_material, " & vbCrLf
        varSql = varSql & "    descricao_material, " & vbCrLf
        varSql = varSql & "    unidade, " & vbCrLf
        varSql = varSql & "    quantidade, " & vbCrLf
        varSql = varSql & "    Aliquota_ICMS, " & vbCrLf
        varSql = varSql & "    aliquota_ipi, " & vbCrLf
        varSql = varSql & "    valor_unitario, " & vbCrLf
        varSql = varSql & "    valor_total " & vbCrLf
        varSql = varSql & " FROM almox_pritavex.pcm_cotacao_det " & vbCrLf
        varSql = varSql & " WHERE id_cotacao = 657 And autorizado = 1; " & vbCrLf

        If Consultar(varSql, var_reg, True, True) Then
            With var_reg
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        While Not .EOF
                            ' After the loop, varResp holds the last row's number, which is the
                            ' count of authorized lines for quotation 657. It stays Nothing when
                            ' no row matches.
                            varResp = IIf(IsDBNull(!numero_linha.Value), 0, !numero_linha.Value)
                            .MoveNext()
                        End While
                    End If
                    .Close()
                End If
            End With
        End If

    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click

        ' The text of the two text boxes and an empty string are passed to the conclusion form's
        ' constructor as it stands.
        Dim frm As New frmOrdemServicoConclusao(TextBox1.Text, TextBox2.Text, "")

        frm.Show(Me)

    End Sub

End Class
