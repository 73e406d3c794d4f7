Public Class IntegracaoTests

    <Fact>
    Public Sub Down_FirstCopyBringsTheCatalogue_AndASecondCopiesOnlyWhatChanged()
        ' Without the initial pull the local catalogue starts with no products.
        NovosBancos(False)
        Assert.Equal(0, Consulta(Local, "SELECT * FROM Produto").Rows.Count)

        Call New SINC.Down().CheckUpdate(False)
        ' The first pull brings all seven products, and makers come back sorted by name.
        Assert.Equal(7, Consulta(Local, "SELECT * FROM Produto").Rows.Count)
        Assert.Equal({"Fiat", "Volkswagen", "Chevrolet"}.OrderBy(Function(m) m), Coluna(Integracao.getMontadora("pt_BR"), "Montadora"))

        Consulta(Local, "UPDATE Montadora SET Nome_pt_BR = @p0 WHERE Id = 2", "Alterada localmente")
        Consulta(Nuvem, "UPDATE Linha SET Nome_pt_BR = @p0, Alterado = @p1 WHERE Id = 1", "Freios a disco", "9999-01-01 00:00:00")
        Call New SINC.Down().CheckUpdate(False)

        ' The second pull copies the changed line but leaves maker 2, unchanged in the cloud, with
        ' its local name, so only changed rows are rewritten.
        Assert.Contains("Freios a disco", Coluna(Integracao.getLinha("pt_BR"), "Linha"))
        Assert.Contains("Alterada localmente", Coluna(Integracao.getMontadora("pt_BR"), "Montadora"))
    End Sub

    <Fact>
    Public Sub getBusca_MatchesTheCodeWithoutItsSeparators_OrASimilarCode()
        NovosBancos()
        ' The code typed without its hyphen finds DS-1010; AP55101, a similar code, finds it too;
        ' an unknown text finds nothing.
        Assert.Equal({"DS-1010"}, Coluna(Integracao.getBusca("DS1010", "pt_BR"), "CodigoDS"))
        Assert.Equal({"DS-1010"}, Coluna(Integracao.getBusca("AP55101", "pt_BR"), "CodigoDS"))
        Assert.Empty(Coluna(Integracao.getBusca("XYZ", "pt_BR"), "CodigoDS"))
    End Sub

    <Fact>
    Public Sub getFiltro_TakesZeroAsAny_AndTheYearsAsARange_AndItsOutputLimitsTheApplications()
        NovosBancos()
        Dim Saida As String = ""
        ' Zero in each id and year argument means any, giving all seven products; Saida carries
        ' the filter's output.
        Assert.Equal({"DS-1010", "DS-1020", "DS-2030", "DS-2040", "DS-3050", "DS-3060", "DS-9990"}, Coluna(Integracao.getFiltro(0, 0, 0, 0, 0, 0, "pt_BR", Saida), "CodigoDS"))
        ' Fiat Uno (maker 1, model 2): DS-1010 2004-2013 and DS-3050 2014-2016.
        Assert.Equal({"DS-1010", "DS-3050"}, Coluna(Integracao.getFiltro(0, 1, 2, 0, 0, 0, "pt_BR", Saida), "CodigoDS"))
        ' Years 2014-2020 keep only DS-3050 and 2000-2013 only DS-1010, so the two year arguments
        ' act as a range.
        Assert.Equal({"DS-3050"}, Coluna(Integracao.getFiltro(0, 1, 2, 0, 2014, 2020, "pt_BR", Saida), "CodigoDS"))
        Assert.Equal({"DS-1010"}, Coluna(Integracao.getFiltro(0, 1, 2, 0, 2000, 2013, "pt_BR", Saida), "CodigoDS"))
        ' A first argument of 3 with maker 1 and nothing else narrows the list to DS-3050.
        Assert.Equal({"DS-3050"}, Coluna(Integracao.getFiltro(3, 1, 0, 0, 0, 0, "pt_BR", Saida), "CodigoDS"))

        ' DS-3050 also fits a Chevrolet Onix; the Fiat filter leaves only its Uno application.
        Integracao.getFiltro(0, 1, 0, 0, 0, 0, "pt_BR", Saida)
        Assert.Equal(2, Integracao.getAplicacao("DS-3050", "pt_BR").Rows.Count)
        ' Unfiltered, DS-3050 has two applications; passing the output of the maker 1 filter keeps
        ' only the one for maker 1's model.
        Assert.Equal({"Uno"}, Coluna(Integracao.getAplicacaoFiltroAvancado("DS-3050", "pt_BR", Saida), "Modelo"))
    End Sub

    <Fact>
    Public Sub TheLanguagePicksTheTextsAndTheColumnNames()
        NovosBancos()
        ' en_US gives the English line names, sorted.
        Assert.Equal({"Brakes", "Cooling", "Suspension"}, Coluna(Integracao.getLinha("en_US"), "Linha"))
        Dim Aplicacao As DataTable = Integracao.getAplicacao("DS-2040", "es_ES")
        ' es_ES renames the application columns too, Id first, and the years come as start-end
        ' text.
        Assert.Equal({"Id", "Fabricante", "Modelo", "Motor", "Combustible", "Año", "Observación"}, From c As DataColumn In Aplicacao.Columns Select c.ColumnName)
        Assert.Equal({"Etanol", "Flex"}, Coluna(Aplicacao, "Combustible"))
        Assert.Equal({"2002-2005", "2006-2011"}, Coluna(Aplicacao, "Año"))
        ' Even the details button's text in the launches table follows the language.
        Assert.Equal("Details", Integracao.getLancamentos("en_US").Rows(0)("btnDetalhesGrid"))
        Assert.Equal({"Diameter", "Thickness"}, Coluna(Integracao.getCaracteristica("DS-1010", "en_US"), "Caracteristica"))
    End Sub

    <Fact>
    Public Sub setDelete_HidesTheProductsTheCloudDeleted()
        NovosBancos()
        Assert.Single(Coluna(Integracao.getBusca("9990", "pt_BR"), "CodigoDS"))
        ' setDelete applies the cloud's deletions locally; DS-9990 then disappears from both
        ' search and filter.
        Call New SINC.Deleted().setDelete()
        Assert.Empty(Coluna(Integracao.getBusca("9990", "pt_BR"), "CodigoDS"))
        Assert.DoesNotContain("DS-9990", Coluna(Integracao.getFiltro(0, 0, 0, 0, 0, 0, "pt_BR", ""), "CodigoDS"))
        ' Fiat Palio's years 2000-2003 come only from DS-9990.
        Assert.Equal(Enumerable.Range(2004, 9).Select(Function(Ano) Ano.ToString), Coluna(Integracao.getAno(1, 1, "pt_BR"), "Ano"))
    End Sub

    <Fact>
    Public Sub Up_SendsTheClicksAndTheCompanyChangesOnce()
        NovosBancos()
        ' Registers in the cloud, then saves the same company locally under the returned Id.
        Dim Id As Long = New Install().setCompany("BR", 25, "Campinas", 1, "Auto Center", "Ana", "ana@localhost", "", "")
        Call New SINC.Up().setCompany(Id, "BR", 25, "Campinas", 1, "Auto Center", "Ana", "ana@localhost", "", "")
        ' An app click records an empty code; a product click records the product's code.
        Integracao.setClickApp()
        Integracao.setClickProduto("DS-1010")
        ' Changes the city locally; True means the save took.
        Assert.True(Integracao.set_UpdateCompany(Id, "BR", 25, "Santos", 1, "Auto Center", "Ana", "ana@localhost", "", ""))

        Call New SINC.Up().CheckUpdate(False)
        ' Two runs of the up sync: the cloud must hold each click once, in order, and the new
        ' city, so what was sent once is not sent again.
        Call New SINC.Up().CheckUpdate(False)

        Assert.Equal({"", "DS-1010"}, Coluna(Consulta(Nuvem, "SELECT CodigoDS FROM Clique WHERE IdEmpresa = @p0 ORDER BY Id", Id), "CodigoDS"))
        Assert.Equal({"Santos"}, Coluna(Consulta(Nuvem, "SELECT Cidade FROM Empresa WHERE Id = @p0", Id), "Cidade"))
    End Sub

    <Fact>
    Public Sub Registration_GivesTheCloudsNewId_AndACompanySavedLocallyIsRegisteredLater()
        NovosBancos()
        Dim I As New Install
        Dim Primeira As Long = I.setCompany("BR", 25, "Campinas", 1, "Auto Center", "Ana", "ana@localhost", "", "")
        Assert.True(Primeira > 0)
        ' Cloud ids are consecutive: the second registration gets the first plus one.
        Assert.Equal(Primeira + 1, I.setCompany("AR", 28, "La Plata", 2, "Taller Sur", "Juan", "juan@localhost", "", ""))

        ' Id 0 saves a company locally that the cloud does not know yet.
        Call New SINC.Up().setCompany(0, "BR", 19, "Niterói", 3, "Distribuidora Rio", "Bia", "bia@localhost", "21 5555-0000", "")
        Dim IdCliente As Long = 0
        ' checkCompany registers it, returns 1 and sets IdCliente to the next cloud id; the local
        ' row is then found by that id and the cloud holds its city.
        Assert.Equal(1, I.checkCompany(IdCliente))
        Assert.Equal(Primeira + 2, IdCliente)
        Assert.Equal("Distribuidora Rio", Integracao.getMyCompany(IdCliente).Rows(0)("Empresa"))
        Assert.Equal({"Niterói"}, Coluna(Consulta(Nuvem, "SELECT Cidade FROM Empresa WHERE Id = @p0", IdCliente), "Cidade"))

        ' A second check still returns 1 but adds no cloud row, leaving three in all.
        Assert.Equal(1, I.checkCompany(IdCliente))
        Assert.Equal(3, Consulta(Nuvem, "SELECT Id FROM Empresa").Rows.Count)
    End Sub

    <Fact>
    Public Sub getUpgrade_OffersOnlyANewerVersion()
        NovosBancos()
        Dim Id As Long, Link As String = "", Msg As String = "", Modo As Integer, Versao As String = "", Hash As String = "", Nam As String = "", Pwd As Boolean, Srv As String = "", Past As String = ""
        Dim U As New SINC.Update
        ' 218101 gets an offer with the cloud's version, mode 1 and the en_US message; 218110 gets
        ' none.
        Assert.True(U.getUpgrade("218101", Id, Link, Msg, "en_US", Modo, Versao, Hash, Nam, Pwd, Srv, Past))
        Assert.Equal("2.18.11.0", Versao)
        Assert.Equal(1, Modo)
        Assert.Equal("Search fixes and new products.", Msg)
        Assert.False(U.getUpgrade("218110", Id, Link, Msg, "en_US", Modo, Versao, Hash, Nam, Pwd, Srv, Past))
    End Sub

    <Fact>
    Public Sub setUpdateDB_RunsEachPendingScriptOnce()
        NovosBancos()
        ' Runs the pending scripts, which create the index, and records the version.
        Assert.True(UpdateDB.setUpdateDB(218101))
        Assert.Single(Consulta(Local, "SELECT name FROM sqlite_master WHERE name = @p0", "IX_Aplicacao_CodigoDS").Rows)
        ' Repeated at the same version no script runs, and INSERT OR REPLACE keeps a single
        ' VersaoDB row.
        Assert.True(UpdateDB.setUpdateDB(218101))
        Assert.Equal({"218101"}, Coluna(Consulta(Local, "SELECT Valor FROM Controle WHERE Chave = @p0", "VersaoDB"), "Valor"))
    End Sub

End Class
