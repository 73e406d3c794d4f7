''' <summary>
''' One test for each screen's job, through the forms' own code.
''' </summary>
Public Class TelasTests

    ''' <summary>
    ''' Raises an event as the control itself would, by invoking its protected On method by name;
    ''' Evento must name a non-public instance method taking one argument.
    ''' </summary>
    Private Shared Sub Disparar(Controle As Control, Evento As String, Argumento As EventArgs)
        Controle.GetType.GetMethod(Evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Controle, {Argumento})
    End Sub

    ''' <summary>
    ''' The search results screen with DS-1010 found and chosen.
    ''' </summary>
    Private Shared Function BuscaDS1010() As DS_Catalog.DSCatalog_Busca
        NovosBancos()
        ' Empties the advanced filter's output, so nothing from an earlier filter carries into the
        ' search below.
        UserInterface.QueryOutput_Filter = ""
        Dim Tela As New DS_Catalog.DSCatalog_Busca
        Tela.Show()
        ' Searches as typing DS1010 would; selecting row 0 then drives the screen's
        ' selection-dependent panels.
        UserInterface.DSCatalog.txtBusca_KeyUp(Tela.dgvFiltro, "DS1010", "pt_BR")
        Tela.dgvFiltro.Rows(0).Selected = True
        Return Tela
    End Function

    Private Shared Sub Empresa7()
        NovosBancos()
        ' Saves company 7 locally with two phone numbers and makes it the client and language the
        ' screens read.
        Call New SINC.Up().setCompany(7, "BR", 25, "Campinas", 1, "Auto Center", "Ana", "ana@localhost", "19 5555-0101", "19 5555-0102")
        DS_Catalog.My.MyProject.Forms.DSCatalog_Splash.IdCliente = 7
        DS_Catalog.DSCatalog.Idioma = "pt_BR"
    End Sub

    <Fact>
    Public Sub Setup_InstallsTheFontsThroughTheFontInstaller_AndACountryChangeReloadsTheStates_WithOrWithoutTheFontValue()
        ' This test writes the registry, so the first start is made before anything else.
        PrimeiroInicio()
        NovosBancos()
        ' NOK makes the setup screen install the fonts.
        Language.REG("WELRITIX_Font") = "NOK"
        ' The fonts are copied into Fonts under the current directory, here a random temp folder.
        Dim Trabalho As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "Fonts")).Parent.FullName
        Dim Antes As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Trabalho
        Try
            Dim Tela As New DS_Catalog.DSCatalog_Install
            Tela.Show()
            ' The install runs in the background; the screen sets the value to OK when it is done,
            ' and three font files are then in place.
            Assert.True(Esperar(Function() Language.REG("WELRITIX_Font") = "OK"))
            Assert.Equal(3, Directory.GetFiles(Path.Combine(Trabalho, "Fonts")).Length)

            ' The state list follows the country: 27 entries for the country first shown, 24 after
            ' choosing AR.
            Assert.Equal(27, Tela.cbxEstado.Items.Count)
            Tela.cbxPais.SelectedValue = "AR"
            ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so it is
            ' raised by hand to run the screen's reload.
            Disparar(Tela.cbxPais, "OnSelectionChangeCommitted", EventArgs.Empty)
            Assert.Equal(24, Tela.cbxEstado.Items.Count)
            Tela.Close()

            ' Without the font value the lists are filled all the same.
            Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\", True).DeleteValue("WELRITIX_Font")
            ' A new screen without the WELRITIX_Font value still fills the state list.
            Tela = New DS_Catalog.DSCatalog_Install
            Tela.Show()
            Assert.Equal(27, Tela.cbxEstado.Items.Count)
            Tela.Close()
        Finally
            ' Restores the current directory for later tests.
            Environment.CurrentDirectory = Antes
        End Try
    End Sub

    <Fact>
    Public Sub SearchResults_TheSelectedProductShowsItsApplicationsPictureAndSimilarCodes()
        Dim Tela As DS_Catalog.DSCatalog_Busca = BuscaDS1010()
        ' DS-1010 shows three applications, a 160 by 120 picture and two similar codes; the
        ' description is the code and the line joined by " - ".
        Assert.Equal(3, Tela.dgvAplicacao.Rows.Count)
        Assert.Equal(New Size(160, 120), Tela.picZoom.Image.Size)
        Assert.Equal(2, Tela.dgvCodigosSimilares.Rows.Count)
        Assert.Equal("DS-1010 - Freios", Tela.lblDescricao.Text)
        Tela.Close()
    End Sub

    <Fact>
    Public Sub Details_AreFilledForTheProduct_AndTheViewIsRecorded()
        Dim Tela As DS_Catalog.DSCatalog_Busca = BuscaDS1010()
        ' Double-clicking the first row opens the details screen, kept in
        ' DSCatalog.frmBuscaDetalhes, and records a click for the product in the local Clique
        ' table.
        Disparar(Tela.dgvFiltro, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))

        Dim Detalhes As DS_Catalog.DSCatalog_Busca_Detalhes = DS_Catalog.DSCatalog.frmBuscaDetalhes
        Assert.Equal(3, Detalhes.dgvAplicacao.Rows.Count)
        Assert.Equal(2, Detalhes.dgvCodigosSimilares.Rows.Count)
        ' The technical text is exactly what the details helper builds for this code.
        Assert.Equal(UserInterface.DSCatalog_Busca_Detalhes.getCaracteristica("DS-1010", "pt_BR"), Detalhes.txtTecnica.Text)
        Assert.Equal(New Size(160, 120), Detalhes.pic3.Image.Size)
        Assert.Equal({"DS-1010"}, Coluna(Consulta(Local, "SELECT CodigoDS FROM Clique"), "CodigoDS"))
        Tela.Close()
    End Sub

    <Fact>
    Public Sub Details_ASecondProductShowsItsOwnApplications_AndAHeaderFilterIsAppliedAndRemoved()
        Dim Tela As DS_Catalog.DSCatalog_Busca = BuscaDS1010()
        DS_Catalog.My.MyProject.Forms.DSCatalog.Show()
        ' Opening details twice, for two products, must refresh the same details screen: its grid
        ' then shows the second product's applications, and both views are recorded.
        For Each Codigo As String In {"DS1010", "DS2030"}
            UserInterface.DSCatalog.txtBusca_KeyUp(Tela.dgvFiltro, Codigo, "pt_BR")
            Tela.dgvFiltro.Rows(0).Selected = True
            Disparar(Tela.dgvFiltro, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Next
        Dim Detalhes As DS_Catalog.DSCatalog_Busca_Detalhes = DS_Catalog.DSCatalog.frmBuscaDetalhes
        Dim Grade As DataGridView = Detalhes.dgvAplicacao
        Assert.Equal({"Onix", "Fox"}, Coluna(Grade, "Modelo"))
        ' The Id column stays in the data but is hidden.
        Assert.False(Grade.Columns("Id").Visible)
        Assert.Equal({"DS-1010", "DS-2030"}, Coluna(Consulta(Local, "SELECT CodigoDS FROM Clique"), "CodigoDS"))

        ' Alt+Down on a cell opens its column's filter drop-down, held in the header cell's
        ' private dropDown field.
        Grade.CurrentCell = Grade.Rows(0).Cells("Modelo")
        Disparar(Grade, "OnKeyDown", New KeyEventArgs(Keys.Alt Or Keys.Down))
        Dim Lista As ContextMenuStrip = GetType(DataGridViewAutoFilter.DataGridViewAutoFilterColumnHeaderCell).GetField("dropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Grade.Columns("Modelo").HeaderCell)
        ' Clicking an item keeps only rows with that value, the status shows 1 of 2 and the
        ' show-all label appears; clicking that label restores both rows.
        Lista.Items.Cast(Of ToolStripItem).First(Function(Item) Item.Text = "Fox").PerformClick()
        Assert.Equal({"Fox"}, Coluna(Grade, "Modelo"))
        Assert.Equal({"Filtered: 1 of 2", "True"}, {Detalhes.filterStatusLabel.Text, Detalhes.showAllLabel.Visible.ToString})
        Detalhes.showAllLabel.PerformClick()
        Assert.Equal({"Onix", "Fox"}, Coluna(Grade, "Modelo"))
        Tela.Close()
    End Sub

    <Fact>
    Public Sub AboutTheCompany_OpenedFromTheSideMenu_LiesWithinItsPanel()
        ' The about screen opens inside pnlFiltro, so its bounds lie within the panel's client
        ' area.
        Dim Catalogo As New DS_Catalog.DSCatalog
        Catalogo.Show()
        Catalogo.btnSobreDS.PerformClick()
        Assert.True(Catalogo.pnlFiltro.ClientRectangle.Contains(DS_Catalog.DSCatalog.frmSobreDS.Bounds))
    End Sub

    <Fact>
    Public Sub SendMail_FillsTheTemplateAndSendsItToTheDepartment()
        Empresa7()
        Using Servidor As New ServidorSmtp
            ' Points the local SMTP settings at the loopback server; the port is stored as text.
            Consulta(Local, "UPDATE SMTP SET Servidor = @p0, Porta = @p1", "127.0.0.1", Servidor.Porta.ToString)
            Dim Tela As New DS_Catalog.DSCatalog_SendMail
            Tela.Show()
            Tela.txtAssunto.Text = "DS-1010 - Freios"
            Tela.txtMensagem.Text = "Qual o prazo de entrega?"
            Tela.cbxSetor.SelectedValue = "vendas@localhost"
            ' SoNaThreadDasTelas makes any control touched off its own thread throw, so the send
            ' must update the screen only on that thread; the button is enabled again when the
            ' send ends, and every message box is answered OK and its text kept.
            Dim Mensagens As List(Of String) = Respondendo(DialogResult.OK, Sub() SoNaThreadDasTelas(Sub()
                                                                                                        Tela.btnEnviar.PerformClick()
                                                                                                        Esperar(Function() Tela.btnEnviar.Enabled)
                                                                                                    End Sub))
            Dim Mensagem As String = Servidor.Mensagem()
            ' Exactly one box, the sent notice, and the message text is emptied for the next mail.
            Assert.Equal({Language.MsgBox_sendMail}, Mensagens)
            Assert.Equal("", Tela.txtMensagem.Text)
            ' The mail goes to the chosen department, and the template carries the client id,
            ' name, e-mail, both phones joined by " - ", the subject followed by the language as a
            ' culture tag (pt_BR becomes [pt-BR]) and the text; no "{" is left, so every
            ' placeholder was filled.
            Assert.Contains("To: vendas@localhost", Mensagem)
            For Each Texto As String In {"7", "Ana", "ana@localhost", "19 5555-0101 - 19 5555-0102", "DS-1010 - Freios [pt-BR]", "Qual o prazo de entrega?"}
                Assert.Contains(Texto, Mensagem)
            Next
            Assert.DoesNotContain("{", Mensagem)
            Tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Registration_LoadsTheCompanyIntoItsFields_AndSavesAChange_OrTellsTheFailure()
        Empresa7()
        Dim Tela As New DS_Catalog.DSCatalog_Cadastro
        Tela.Show()
        ' Stored codes are shown as their names: country BR, state 25 and branch 1 become the
        ' texts below.
        Assert.Equal({"Brasil", "São Paulo", "Campinas", "Varejo de autopeças", "Auto Center", "Ana"}, {Tela.cbxPais.Text, Tela.cbxEstado.Text, Tela.txtCidade.Text, Tela.cbxRamo.Text, Tela.txtNomeEmpresa.Text, Tela.txtNomeUsuario.Text})

        Tela.txtCidade.Text = "Santos"
        ' A changed city is saved to the local company row and told with one message box.
        Assert.Equal({Language.Msg_CadastroAtualizado}, Respondendo(DialogResult.OK, Sub() Tela.btnAtualizar.PerformClick()))
        Assert.Equal("Santos", Integracao.getMyCompany(7).Rows(0)("Cidade"))

        ' A save that fails, here with the local database gone, is told.
        File.Delete(Local)
        ' Exactly one box is shown for the failure.
        Assert.Single(Respondendo(DialogResult.OK, Sub() Tela.btnAtualizar.PerformClick()))
        Tela.Close()
    End Sub

    <Fact>
    Public Sub Update_TheWorkerRecordsTheLastCheck_WithoutTheCloudTheCatalogueShowsItsTime_AndYesToTheUpgradeClosesTheScreen()
        NovosBancos()
        Dim Tela As New DS_Catalog.DSCatalog_Update
        Tela.Show()
        Dim Atualizar As Action = Sub()
                                      ' The button hides while the worker checks and shows again
                                      ' when it ends.
                                      Tela.btnOnLine.PerformClick()
                                      Esperar(Function() Tela.btnOnLine.Visible)
                                  End Sub
        ' No declines the upgrade offer; the check time is still recorded, within the last minute,
        ' and shown.
        Respondendo(DialogResult.No, Atualizar)
        Dim Verificacao As Date = Consulta(Local, "SELECT Data FROM Controle WHERE Chave = @p0", "UltimaVerificacao").Rows(0)(0)
        Assert.InRange(Verificacao, Now.AddMinutes(-1), Now)
        Assert.StartsWith(Language.lblUltimaVerificacao, Tela.lblUltimaVerificacao.Text)

        SemNuvem()
        ' Without the cloud the check fails, and the main catalogue shows the recorded check's
        ' 10:00 time.
        Atualizar()
        Assert.EndsWith(" 10:00", DS_Catalog.My.MyProject.Forms.DSCatalog.lblUltimaVerificacao.Text)

        NovosBancos()
        ' With the cloud back, Yes to the upgrade disposes the screen, and closing it must happen
        ' on the screen's own thread.
        Respondendo(DialogResult.Yes, Sub() SoNaThreadDasTelas(Sub()
                                                                  Tela.btnOnLine.PerformClick()
                                                                  Esperar(Function() Tela.IsDisposed)
                                                              End Sub))
        Assert.True(Tela.IsDisposed)
    End Sub

    <Fact>
    Public Sub Splash_TheStartsUpdateAsksTheUpgradeOnTheScreensThread_AndNoLeavesTheCatalogueUpdated_WithoutTheCloudAtTheLastCheck()
        NovosBancos(False)
        Dim Splash As DS_Catalog.DSCatalog_Splash = DS_Catalog.My.MyProject.Forms.DSCatalog_Splash
        Dim Catalogo As DS_Catalog.DSCatalog = DS_Catalog.My.MyProject.Forms.DSCatalog
        ' Disabled so that its being enabled again marks the end of the start's work.
        Catalogo.TimerGetUpdate.Enabled = False
        ' The worker's completion comes to this thread, as to the program's under Application.Run.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        ' Only message boxes of this thread are answered; exactly one appears, the upgrade
        ' question, so it was asked on the screens' thread.
        Dim Perguntas As List(Of String) = Respondendo(DialogResult.No, Sub()
                                                                          Splash.BackgroundWorkerLoad.RunWorkerAsync()
                                                                          Assert.True(Esperar(Function() Catalogo.TimerGetUpdate.Enabled))
                                                                      End Sub, True)
        Assert.Single(Perguntas)
        Assert.StartsWith(Language.Msg_getUpgrade, Perguntas(0))
        ' Declining leaves the catalogue marked as updated and the splash open.
        Assert.StartsWith(Language.lblUltimaVerificacao_Atualizado, Catalogo.lblUltimaVerificacao.Text)
        Assert.False(Splash.IsDisposed)

        SemNuvem()
        ' Without the cloud the start still completes, and the label shows the last check's 10:00.
        Splash.BackgroundWorkerLoad.RunWorkerAsync()
        Assert.True(Esperar(Function() Not Splash.BackgroundWorkerLoad.IsBusy))
        Assert.EndsWith(" 10:00", Catalogo.lblUltimaVerificacao.Text)
    End Sub

    <Fact>
    Public Sub Upgrade_InModeOne_StartsTheUpdaterWithTheCloudsVersion()
        NovosBancos()
        ' The updater writes what it was given to this file in the ApplicationData folder; the old
        ' one is removed so only this run's counts.
        Dim Recebido As String = Path.Combine(AppDados, "DS-CatalogAutoUpdate.txt")
        File.Delete(Recebido)
        Dim Fechar As Boolean
        ' One question, answered Yes, and Fechar comes back True.
        Assert.Single(Respondendo(DialogResult.Yes, Sub() UserInterface.DSCatalog_Update.getUpgrade("218101", "pt_BR", Fechar)))
        Assert.True(Fechar)
        ' The updater runs as a separate process, so its file is awaited.
        Assert.True(Esperar(Function() File.Exists(Recebido)))
        Dim Campos() As String = File.ReadAllLines(Recebido)
        ' The first two fields are the mode and version getUpgrade reports for 218101, followed by
        ' further values from the cloud; the eighth ends with the program's executable path and
        ' the ninth is 1.
        Assert.Equal({"1", "2.18.11.0", "9b1f8c3e2d7a4b6c8e0f1a2b3c4d5e6f", "DS-Catalog-2.18.11.0.zip", "False", "localhost", "updates/2.18.11.0"}, Campos.Take(7))
        Assert.EndsWith("\DS-Catalog.exe", Campos(7))
        Assert.Equal("1", Campos(8))
    End Sub

End Class
