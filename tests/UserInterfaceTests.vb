Imports Microsoft.Win32

Public Class UserInterfaceTests

    ''' <summary>
    ''' Expected size of the image shown when a product picture is missing; product pictures in the
    ''' test data measure 160 by 120, so the size alone tells the two apart.
    ''' </summary>
    Private ReadOnly TamanhoErro As New Size(200, 150)

    <Fact>
    Public Sub Search_FillsTheGridWithTheCodeTypedWithSeparators()
        NovosBancos()
        Dim Grade As DataGridView = NaTela(New DataGridView)
        ' The code is typed with a dot and a dash in odd places, "DS.10-10", and must still match
        ' the stored code "DS-1010".
        UserInterface.DSCatalog.txtBusca_KeyUp(Grade, "DS.10-10", "pt_BR")
        Assert.Equal({"DS-1010"}, Coluna(Grade, "CodigoDS"))
    End Sub

    <Fact>
    Public Sub btnFiltrar_Click_FillsTheGridWithTheFilter_OrWithTheNewReleases()
        NovosBancos()
        Dim Grade As DataGridView = NaTela(New DataGridView)
        UserInterface.DSCatalog.btnFiltrar_Click(Grade, 0, 1, 2, 0, 2014, 0, "pt_BR")
        Assert.Equal({"DS-3050"}, Coluna(Grade, "CodigoDS"))
        ' The first argument is left out of the stored filter, and the next five, 1, 2, 0, 2014
        ' and 0, are joined with "|" in the order they were passed.
        Assert.Equal("1|2|0|2014|0", UserInterface.QueryOutput_Filter)

        ' The overload with True ignores the filter values and lists the new releases, which here
        ' are two codes.
        UserInterface.DSCatalog.btnFiltrar_Click(Grade, "pt_BR", True)
        Assert.Equal({"DS-3050", "DS-3060"}, Coluna(Grade, "CodigoDS"))
    End Sub

    <Fact>
    Public Sub TheComboChain_MakerGivesModels_ModelGivesEngines_AndBothGiveTheYearsInTwoOwnLists()
        NovosBancos()
        Dim Montadora As ComboBox = NaTela(New ComboBox), Modelo As ComboBox = NaTela(New ComboBox), Motor As ComboBox = NaTela(New ComboBox)
        Dim Ano As ComboBox = NaTela(New ComboBox), AnoFinal As New ComboBox
        ' AnoFinal is added to the same container as Ano, so it gets a binding context and its
        ' SelectedValue can be read at the end of the test.
        Ano.Parent.Controls.Add(AnoFinal)
        UserInterface.DSCatalog.get_cbxMontadora(Montadora, "pt_BR")
        Assert.Equal(3, Montadora.Items.Count)
        UserInterface.DSCatalog.cbxMontadora_SelectedIndexChanged(Modelo, 1, "pt_BR")
        Assert.Equal({"Palio", "Uno"}, Modelo.Items.Cast(Of DataRowView).Select(Function(r) r("Modelo").ToString))
        UserInterface.DSCatalog.cbxModelo_SelectedIndexChanged(Motor, 1, "pt_BR")
        Assert.Equal({"1.0 Fire 8V", "1.4 Fire 8V"}, Motor.Items.Cast(Of DataRowView).Select(Function(r) r("Motor").ToString))

        UserInterface.DSCatalog.cbxMotor_SelectedIndexChanged(Ano, AnoFinal, 1, 1, "pt_BR")
        ' Enumerable.Range(2000, 13) yields 2000 through 2012. Both sides are converted to Long,
        ' so the comparison holds whatever numeric type the "Ano" column has.
        Assert.Equal(Enumerable.Range(2000, 13).Select(Function(a) CLng(a)), Ano.Items.Cast(Of DataRowView).Select(Function(r) CLng(r("Ano"))))
        Assert.Equal(13, AnoFinal.Items.Count)
        ' The indexes differ on purpose. Index 3 gives 2003 and index 5 gives 2005, which is only
        ' possible if the two combos do not share one list position.
        Ano.SelectedIndex = 3
        AnoFinal.SelectedIndex = 5
        Assert.Equal({2003L, 2005L}, {CLng(Ano.SelectedValue), CLng(AnoFinal.SelectedValue)})
    End Sub

    <Fact>
    Public Sub dgvFiltro_CellContentClick_ListsTheApplications_LimitedByTheFilterWhenThereIsOne()
        NovosBancos()
        Dim Grade As DataGridView = NaTela(New DataGridView)
        ' An empty filter string lists every application of the code. The grid order is not
        ' checked, so the models are sorted before comparing.
        UserInterface.DSCatalog.dgvFiltro_CellContentClick(Grade, "DS-3050", "pt_BR", "")
        Assert.Equal({"Onix", "Uno"}, Coluna(Grade, "Modelo").OrderBy(Function(m) m))
        ' With a non-empty filter, only applications matching it remain. Here the filter is
        ' "1|0|0|0|0" and only "Uno" is left.
        UserInterface.DSCatalog.dgvFiltro_CellContentClick(Grade, "DS-3050", "pt_BR", "1|0|0|0|0")
        Assert.Equal({"Uno"}, Coluna(Grade, "Modelo"))
    End Sub

    <Fact>
    Public Sub Detalhes_ListsTheSimilarCodes_AndGetCaracteristicaWritesOneLineEach()
        NovosBancos()
        Dim Grade As DataGridView = NaTela(New DataGridView)
        UserInterface.DSCatalog.Detalhes(Grade, "DS-1010")
        Assert.Equal({"AP/55.101", "FX-1010.A"}, Coluna(Grade, "Similar"))
        ' Each characteristic ends with vbCrLf, the last one included, so the text ends in a line
        ' break.
        Assert.Equal("Diâmetro 256 mm" & vbCrLf & "Espessura 22 mm" & vbCrLf, UserInterface.DSCatalog_Busca_Detalhes.getCaracteristica("DS-1010", "pt_BR"))
    End Sub

    <Fact>
    Public Sub TheProductPictures_AMissingOneShowsTheErrorImage()
        NovosBancos()
        Dim Fotos() As PictureBox = {New PictureBox, New PictureBox, New PictureBox, New PictureBox}
        UserInterface.DSCatalog.get_img(Fotos(0), Fotos(1), Fotos(2), Fotos(3), "DS-2030")
        ' Only the first two pictures of DS-2030 exist; the third and fourth boxes fall back to
        ' the error image.
        Assert.Equal({New Size(160, 120), New Size(160, 120), TamanhoErro, TamanhoErro}, Fotos.Select(Function(f) f.Image.Size))

        UserInterface.DSCatalog.get_imgZoom(Fotos(0), "DS-1020")
        Assert.Equal(TamanhoErro, Fotos(0).Image.Size)
        UserInterface.DSCatalog.get_imgZoom(Fotos(0), "DS-1010")
        Assert.Equal(New Size(160, 120), Fotos(0).Image.Size)
    End Sub

    <Fact>
    Public Sub TheCompanyIsSavedUnderItsName_AndAChangeShowsTheFirstMissingField()
        NovosBancos()
        Assert.True(UserInterface.DSCatalog_Cadastro.setCompany(7, "BR", 25, "Campinas", 1, "Auto Center", "Ana", "ana@localhost", "", ""))
        ' The company is read back by the same number, 7, that it was saved under.
        Assert.Equal("Auto Center", Integracao.getMyCompany(7).Rows(0)("Empresa"))
        Dim Resultado As Boolean = True
        ' Respondendo answers the message boxes with OK and collects their texts, so the failing
        ' update can run without a user.
        Dim Mensagens As List(Of String) = Respondendo(DialogResult.OK, Sub() Resultado = UserInterface.DSCatalog_Cadastro.set_UpdateCompany(7, "BR", -1, "", 1, "Auto Center", "", "ana@localhost", "", ""))
        Assert.False(Resultado)
        ' Both the state (-1) and the city are missing, yet only one message appears: the one for
        ' the state.
        Assert.Equal({Language.MsgBox_btnProximo_Click_cbxEstado}, Mensagens)

        Assert.True(UserInterface.DSCatalog_Cadastro.set_UpdateCompany(7, "BR", 25, "Santos", 1, "Auto Center", "Ana", "ana@localhost", "", ""))
        Assert.Equal("Santos", Integracao.getMyCompany(7).Rows(0)("Cidade"))
    End Sub

    <Fact>
    Public Sub check_Install_WritesTheDefaultsOnce_AndCopiesTheFilesAndTheDatabase()
        ' PrimeiroInicio returns the six registry defaults written on a first start; the files are
        ' expected in AppDados afterwards.
        Assert.Equal({"pt-BR", "NOK", "0", "NOK", "NOK", "2.18.10.1"}, PrimeiroInicio())
        For Each Arquivo As String In {"Install/MyriadPro-Bold.otf", "Install/MyriadPro-Semibold.otf", "Install/myriadpro-regular-webfont.ttf", "WELRITIX.classNetFramework.dll", "DS-CatalogFramework.exe", "DS-CatalogAutoUpdate.exe", "ICSharpCode.SharpZipLib.dll", "WELRITIX_DSCatalog.db"}
            Assert.True(File.Exists(Path.Combine(AppDados, Arquivo)), Arquivo)
        Next

        Language.REG("WELRITIX_Setup") = "OK"
        ' Once setup is marked "OK", running check_Install again must leave that value as it is.
        Rebuild.check_Install()
        Assert.Equal("OK", Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\").GetValue("WELRITIX_Setup"))
    End Sub

    <Fact>
    Public Sub Language_REG_WritesWhereTheReadersLook()
        PrimeiroInicio()
        Language.REG("WELRITIX_Font") = "OK"
        ' The value is read straight from the program's key under HKEY_CURRENT_USER\SOFTWARE. This
        ' proves that Language.REG writes to the same place the reader uses.
        Assert.Equal("OK", Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\").GetValue("WELRITIX_Font"))
        Assert.Equal("OK", Language.REG("WELRITIX_Font"))
    End Sub

    <Fact>
    Public Sub sendMail_SendsTheHtmlBodyToTheDepartmentWithCopies_AndFailsWithoutAServer()
        Using Servidor As New ServidorSmtp
            ' The port is passed as text. The call returns True once the local server has accepted
            ' the message, which is then inspected for recipients, copy and HTML body.
            Assert.True(Mail.sendMail("127.0.0.1", Servidor.Porta, "", "loja@localhost", "vendas@localhost", "copia@localhost", "", "Pedido", "<p>Olá</p>"))
            Dim Mensagem As String = Servidor.Mensagem()
            Assert.Contains("To: vendas@localhost", Mensagem)
            Assert.Contains("Cc: copia@localhost", Mensagem)
            Assert.Contains("text/html", Mensagem)
            Assert.Contains("<p>Olá</p>", Mensagem)
        End Using
        ' Port 1 has no listener, so sending fails and sendMail returns False rather than
        ' throwing.
        Assert.False(Mail.sendMail("127.0.0.1", "1", "", "loja@localhost", "vendas@localhost", "", "", "Pedido", "<p>Olá</p>"))
    End Sub

End Class
