Imports System.Globalization
Imports System.Threading
Imports Xunit
Imports Modulos

Public Class ModulosTests

    <Fact>
    Public Sub ValoresVaoAoSqlEscapadosComPontoDecimalEDataDoMySql()
        ' With True the text is upper-cased as well as escaped; each quote and each backslash gets
        ' a backslash before it. With False the case is kept and only the escaping is done.
        Assert.Equal("D\'AVILA \\ CIA", classPrincipal.SetStringMySql("d'Avila \ cia", True))
        Assert.Equal("d\'Avila", classPrincipal.SetStringMySql("d'Avila", False))
        Dim cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
        ' The culture is switched to pt-BR so that "1.234,5" is read with a dot for thousands and
        ' a comma for decimals. The result is then written as 1234.5 with a dot for MySQL. The
        ' Finally block puts the thread's culture back even when an assertion fails, so later
        ' tests on this thread are not affected.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Try
            Assert.Equal("1234.5", classPrincipal.SetDoubleMySql("1.234,5"))
            ' A database null becomes the literal "0", not NULL.
            Assert.Equal("0", classPrincipal.SetDoubleMySql(DBNull.Value))
        Finally
            Thread.CurrentThread.CurrentCulture = cultura
        End Try
        ' False drops the time part. The default keeps it in 24-hour form, so 14:07:09 stays as it
        ' is.
        Assert.Equal("2024-03-05", classPrincipal.SetDateMySql(New Date(2024, 3, 5, 14, 7, 9), False))
        Assert.Equal("2024-03-05 14:07:09", classPrincipal.SetDateMySql(New Date(2024, 3, 5, 14, 7, 9)))
    End Sub

    <Fact>
    Public Sub ConsultaQueFalhaRetornaFalseEFicaNoLogDeErros()
        Dim rst As ADODB.Recordset = Nothing
        ' The "N" format gives 32 hex digits with no dashes, so the table name is unique to this
        ' run. The log search below can then only match the row this run wrote.
        Dim strTabela As String = "tabela_inexistente_" & Guid.NewGuid.ToString("N")
        Assert.False(classMySQL.Consultar("SELECT * FROM `" & strTabela & "`", rst, False, True))
        Assert.True(classMySQL.Consultar("SELECT `comando_sql` FROM `log_erro` WHERE `comando_sql` LIKE '%" & strTabela & "%'", rst, False, False))
        Assert.Equal(1, rst.RecordCount)
        ' GetValorCampoTabela answers with an empty string when its query fails.
        Assert.Equal("", classPrincipal.GetValorCampoTabela("`id`", "`" & strTabela & "`", "", "", False))
    End Sub

    <Fact>
    Public Sub ConfiguracaoAusenteUsaOPadraoEAGravadaVemNoTipoDele()
        ' REPLACE makes the setup repeatable: a rerun overwrites the same two settings.
        Assert.True(classMySQL.Executar("REPLACE INTO `configuracoes` (`nome`, `valor`) VALUES ('teste.partb.prazo', '15'), ('teste.partb.ativo', '1')", False, False))
        ' GetConfig converts the stored text to the type of the default it is given. So '15' comes
        ' back as 15 with an Integer default, and '1' comes back as True with a Boolean default.
        Assert.Equal(15, classPrincipal.GetConfig("teste.partb.prazo", 0, "", ""))
        Assert.Equal(True, classPrincipal.GetConfig("teste.partb.ativo", False, "", ""))
        Assert.Equal(-1, classPrincipal.GetConfig("teste.partb.ausente", -1, "", ""))
        Assert.Null(classPrincipal.GetConfig("teste.partb.ausente", Nothing, "", ""))
    End Sub

    <Fact>
    Public Sub CryptAplicadoDuasVezesDevolveOTexto()
        Dim strSenha As String = "S3nh@ do proxy ~!"
        Assert.NotEqual(strSenha, classPrincipal.Crypt(strSenha))
        ' Crypt is its own inverse: the first call changes the text and the second restores it.
        Assert.Equal(strSenha, classPrincipal.Crypt(classPrincipal.Crypt(strSenha)))
    End Sub

End Class
