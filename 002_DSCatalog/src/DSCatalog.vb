' Runs the main catalog window: a free-text search box, a cascading make/model/engine/year/line
' filter panel, a side menu that swaps child screens into pnlFiltro, a rotating background banner,
' a timed background sync and language buttons. Most work goes to the shared
' UserInterface.DSCatalog helpers, while this form supplies its controls and the culture code kept
' in Idioma. Both search paths fill frmBusca.dgvFiltro first and only then ask the helper to show
' frmBusca in pnlFiltro, so the grid already holds results when it appears. The sync runs on a
' BackgroundWorker, and the UI is touched only in the tick and completion handlers.
Imports System.Threading
Imports System.Globalization

Public Class DSCatalog

    ''' <summary>
    ''' Culture code in underscore form ("pt_BR", "en_US", "es_ES") handed to every query helper;
    ''' the three culture buttons set it.
    ''' </summary>
    Public Shared Idioma As String = ""

    ''' <summary>
    ''' Child screens are created once per process and reused on each navigation, so their state
    ''' survives switching screens; frmMenu and frmSobreApp are two separate instances of the same
    ''' form.
    ''' </summary>
    Public Shared frmMenu As New DSCatalog_SobreApp
    Public Shared frmBusca As New DSCatalog_Busca
    Public Shared frmBuscaDetalhes As New DSCatalog_Busca_Detalhes
    Public Shared frmSobreDS As New DSCatalog_SobreDS
    Public Shared frmSobreApp As New DSCatalog_SobreApp
    Public Shared frmAtualizar As New DSCatalog_Update
    Public Shared frmCadastro As New DSCatalog_Cadastro
    Public Shared frmSendMail As New DSCatalog_SendMail
    Public dtDados As DataTable

    ''' <summary>
    ''' Banner rotation state for ImageMKT: rndImagensMax is the last valid index into img, and
    ''' rndImagens starts at -1 so the first tick shows img(0).
    ''' </summary>
    Public rndImagensMax As Short = 0
    Public rndImagens As Short = -1
    Public img() As Drawing.Image
    Public img_Logo As Drawing.Image
    Public img_Rodape As Drawing.Image
    Public img_Historia As Drawing.Image
    Public img_FaixaSobre As Drawing.Image
    Public img_SobreDS As Drawing.Image

    Public TimerEnable As Boolean = False

    ''' <summary>
    ''' Exceptions from the shared close routine are swallowed so they cannot stop the window from
    ''' closing.
    ''' </summary>
    Private Sub DSCatalog_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try

            WELRITIX.classUI.UserInterface.DSCatalog.FormClose()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DSCatalog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Starts the box in its watermark state; the focus handlers attached below swap the
        ' watermark out and back in.
        txtBusca.Text = WELRITIX.classUI.UserInterface.DSCatalog.txtBusca
        txtBusca.ForeColor = WELRITIX.classUI.UserInterface.DSCatalog.colorMarcaDagua

        AddHandler txtBusca.GotFocus, AddressOf WELRITIX.classUI.UserInterface.DSCatalog.gotfocustexto
        AddHandler txtBusca.LostFocus, AddressOf WELRITIX.classUI.UserInterface.DSCatalog.lostfocustexto

        Try
            ' Outlines the button of the active culture; a culture outside these three leaves the
            ' designer borders as they are.
            Select Case WELRITIX.classUI.Language.Cultura
                Case "pt_BR"
                    btnCulturePTBR.FlatAppearance.BorderSize = 1
                    btnCultureENUS.FlatAppearance.BorderSize = 0
                    btnCultureESES.FlatAppearance.BorderSize = 0
                Case "en_US"
                    btnCulturePTBR.FlatAppearance.BorderSize = 0
                    btnCultureENUS.FlatAppearance.BorderSize = 1
                    btnCultureESES.FlatAppearance.BorderSize = 0
                Case "es_ES"
                    btnCulturePTBR.FlatAppearance.BorderSize = 0
                    btnCultureENUS.FlatAppearance.BorderSize = 0
                    btnCultureESES.FlatAppearance.BorderSize = 1
            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BackgroundWorkerLoad_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerLoad.RunWorkerCompleted
        ' Hides the busy indicator once the load worker finishes.
        picUpdate.Visible = False
    End Sub

    Private Sub btnBuscaAvancada_Click(sender As Object, e As EventArgs) Handles btnBuscaAvancada.Click

        WELRITIX.classUI.UserInterface.DSCatalog.btnBuscaAvancada_Click(pnlFiltroAvancado, btnBuscaAvancada)

    End Sub

    Private Sub btnMenu_Click(sender As Object, e As EventArgs) Handles btnMenu.Click

        WELRITIX.classUI.UserInterface.DSCatalog.btnMenu_Click(pnlMenuLateral)

    End Sub

    Private Sub btnRecolheMenuLateral_Click(sender As Object, e As EventArgs) Handles btnRecolheMenuLateral.Click

        WELRITIX.classUI.UserInterface.DSCatalog.btnRecolheMenuLateral_Click(pnlMenuLateral)

    End Sub

    Private Sub btnHome_Click(sender As Object, e As EventArgs) Handles btnHome.Click

        pnlMenuLateral.PointToClient(MousePosition)
        pnlFiltroAvancado.PointToClient(MousePosition)

        WELRITIX.classUI.UserInterface.DSCatalog.btnHome_Click(pnlMenuLateral, pnlFiltroAvancado, btnBuscaAvancada, pnlFiltro)

        txtBusca.Text = ""
        txtBusca.Text = WELRITIX.classUI.UserInterface.DSCatalog.txtBusca
        txtBusca.ForeColor = WELRITIX.classUI.UserInterface.DSCatalog.colorMarcaDagua

        lblFiltroAvancado.Text = ""

    End Sub

    Private Sub btnSobreDS_Click(sender As Object, e As EventArgs) Handles btnSobreDS.Click

        ' The side-menu buttons share one helper and differ only in the child form placed into
        ' pnlFiltro.
        WELRITIX.classUI.UserInterface.DSCatalog.btnMenuLateral_Click(pnlMenuLateral, pnlFiltro, frmSobreDS)

    End Sub

    Private Sub btnSobreApp_Click(sender As Object, e As EventArgs) Handles btnSobreApp.Click

        WELRITIX.classUI.UserInterface.DSCatalog.btnMenuLateral_Click(pnlMenuLateral, pnlFiltro, frmSobreApp)

    End Sub

    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click

        WELRITIX.classUI.UserInterface.DSCatalog.btnMenuLateral_Click(pnlMenuLateral, pnlFiltro, frmAtualizar)

    End Sub

    Private Sub btnCadastro_Click(sender As Object, e As EventArgs) Handles btnCadastro.Click

        WELRITIX.classUI.UserInterface.DSCatalog.btnMenuLateral_Click(pnlMenuLateral, pnlFiltro, frmCadastro)

    End Sub

    Private Sub btnFiltrar_Click(sender As Object, e As EventArgs) Handles btnFiltrar.Click

        ' Builds the caption from the boxes that have a selection, e.g. make FIAT, model UNO,
        ' years 2010 and 2015 and nothing else gives the prefix followed by "FIAT UNO 2010-2015 ";
        ' with only a start year it ends in "2010-".
        lblFiltroAvancado.Text = WELRITIX.classUI.Language.lblFiltroAvancado & If(cbxMontadora_New.SelectedIndex <> -1, cbxMontadora_New.Text & " ", "") & If(cbxModelo_New.SelectedIndex <> -1, cbxModelo_New.Text & " ", "") & If(cbxMotor_New.SelectedIndex <> -1, cbxMotor_New.Text & " ", "") & If(cbxAno.SelectedIndex <> -1, cbxAno.Text & "-", "") & If(cbxAnoFinal.SelectedIndex <> -1, cbxAnoFinal.Text & " ", "") & If(cbxLinha_New.SelectedIndex <> -1, cbxLinha_New.Text, "")

        ' The filter replaces any text search, so the search box goes back to its watermark.
        txtBusca.Text = ""
        txtBusca.Text = WELRITIX.classUI.UserInterface.DSCatalog.txtBusca
        txtBusca.ForeColor = WELRITIX.classUI.UserInterface.DSCatalog.colorMarcaDagua

#Region "Seta Parametros da Query de Filtragem"
        ' Unselected boxes pass a Nothing SelectedValue, and the query helper gets every criterion
        ' together with the culture.
        WELRITIX.classUI.UserInterface.DSCatalog.btnFiltrar_Click(frmBusca.dgvFiltro, cbxLinha_New.SelectedValue, cbxMontadora_New.SelectedValue, cbxModelo_New.SelectedValue, cbxMotor_New.SelectedValue, cbxAno.SelectedValue, cbxAnoFinal.SelectedValue, Idioma)
        ' Lets the grid process its pending updates before the second helper call rearranges the
        ' panels and shows frmBusca.
        Application.DoEvents()
#End Region

        WELRITIX.classUI.UserInterface.DSCatalog.btnFiltrar_Click(pnlMenuLateral, pnlFiltroAvancado, btnBuscaAvancada, pnlFiltro, frmBusca)


    End Sub
    Private Sub btnLancamentos_Click(sender As Object, e As EventArgs) Handles btnLancamentos.Click

        ' Clears the stored advanced filter so the release listing is not narrowed by an earlier
        ' filter.
        WELRITIX.classUI.UserInterface.QueryOutput_Filter = ""

        txtBusca.Text = ""
        txtBusca.Text = WELRITIX.classUI.UserInterface.DSCatalog.txtBusca
        txtBusca.ForeColor = WELRITIX.classUI.UserInterface.DSCatalog.colorMarcaDagua

        lblFiltroAvancado.Text = WELRITIX.classUI.Language.Lancamentos

#Region "Seta Parametros da Query de Filtragem"
        ' Same grid-filling helper, in the overload that takes only the grid, the culture and a
        ' True flag instead of filter values.
        WELRITIX.classUI.UserInterface.DSCatalog.btnFiltrar_Click(frmBusca.dgvFiltro, Idioma, True)
        Application.DoEvents()
#End Region

        WELRITIX.classUI.UserInterface.DSCatalog.btnFiltrar_Click(pnlMenuLateral, pnlFiltroAvancado, btnBuscaAvancada, pnlFiltro, frmBusca)


    End Sub

    Public Sub btnLimparFiltroAvancado_Click(sender As Object, e As EventArgs) Handles btnLimparFiltroAvancado.Click

        ' The dependent boxes lose their lists entirely, so they stay empty until a make and model
        ' are chosen again; the make and line boxes below keep their lists and are only
        ' deselected.
        cbxAno.DataSource = Nothing
        cbxAno.Text = WELRITIX.classUI.Language.cbxText_cbxAno

        cbxAnoFinal.DataSource = Nothing
        cbxAnoFinal.Text = WELRITIX.classUI.Language.cbxText_cbxAno

        cbxMotor_New.DataSource = Nothing
        cbxMotor_New.Text = WELRITIX.classUI.Language.cbxText_cbxMotor

        cbxModelo_New.DataSource = Nothing
        cbxModelo_New.Text = WELRITIX.classUI.Language.cbxText_cbxModelo

        ' Twice: under Mono the first -1 on a bound list moves its position to the first item,
        ' which selects it again.
        cbxMontadora_New.SelectedIndex = -1
        cbxMontadora_New.SelectedIndex = -1
        cbxMontadora_New.Text = WELRITIX.classUI.Language.cbxText_cbxMontadora

        cbxLinha_New.SelectedIndex = -1
        cbxLinha_New.SelectedIndex = -1
        cbxLinha_New.Text = WELRITIX.classUI.Language.cbxText_cbxLinha

        WELRITIX.classUI.UserInterface.QueryOutput_Filter = ""
        lblFiltroAvancado.Text = ""

    End Sub

    Private Sub txtBusca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBusca.KeyDown

        If e.KeyCode = Keys.Enter Then

            ' A text search drops the advanced filter and its caption, so only the typed text
            ' drives the query.
            WELRITIX.classUI.UserInterface.QueryOutput_Filter = ""
            lblFiltroAvancado.Text = ""

            'ATIVA O PAINEL DE GRID COM O PRODUTO FILTRADO
            If txtBusca.Text.Length > 0 Then
                '-------GLOCAL-------
                WELRITIX.classUI.UserInterface.DSCatalog.txtBusca_KeyUp(frmBusca.dgvFiltro, txtBusca.Text, Idioma)
                ' Find searches pnlFiltro recursively by control name; if the results form is
                ' already hosted it is just shown again, otherwise the helper places frmBusca in
                ' the panel.
                If pnlFiltro.Controls.Find("DSCatalog_Busca", True).Count >= 1 Then

                    If pnlFiltro.Controls.Item("DSCatalog_Busca").Visible = False Then
                        pnlFiltro.Controls.Item("DSCatalog_Busca").Show()
                    End If

                Else

                    WELRITIX.classUI.UserInterface.DSCatalog.btnFiltrar_Click(pnlMenuLateral, pnlFiltroAvancado, btnBuscaAvancada, pnlFiltro, frmBusca)

                End If
                ' Moves focus to the results grid so the arrow keys work on the rows straight
                ' after Enter.
                pnlFiltro.Focus()
                pnlFiltro.Controls.Item("DSCatalog_Busca").Controls.Item("dgvFiltro").Focus()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Maps a key code to itself when the key is allowed and to 0 when it is not; letters are
    ''' compared after upper-casing, so lowercase letters pass too.
    ''' </summary>
    Function preLoadTexto(ByVal KeyAscii As Integer) As Integer

        KeyAscii = Asc(UCase(Chr(KeyAscii)))

        'aqui filtra para aceitar somente letras e numeros
        'nota: o codigo 8 a final a tecla Back (backspace) e o 13 e enter
        '32 e o codigo do spacebar e 22 e o codigo de Control v Ctrl+V

        If InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789./-#\", Chr(KeyAscii)) = 0 Then
            ' Backspace, Enter, space and Ctrl+V are not in the allowed string, so they reach this
            ' branch first and are put back by the checks below.
            preLoadTexto = 0
        Else
            'aqui filtra para aceitar letras maiusculas somente, minusculas serao
            'convertidas em maiusculas
            preLoadTexto = KeyAscii
        End If

        If KeyAscii = 8 Then
            preLoadTexto = KeyAscii
        End If

        If KeyAscii = 13 Then
            preLoadTexto = KeyAscii
        End If

        If KeyAscii = 32 Then
            preLoadTexto = KeyAscii
        End If

        If KeyAscii = 22 Then
            preLoadTexto = KeyAscii
        End If

    End Function

    Private Sub txtBusca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBusca.KeyPress

        ' Only the zero test is used: accepted keys reach the box unchanged, including lowercase
        ' letters.
        If preLoadTexto(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ImageMKT()

    End Sub

    Private Sub ImageMKT()

        Try
            ' Cycles rndImagens through 0..rndImagensMax, e.g. with a maximum of 2 the ticks show
            ' 0, 1, 2, 0, 1 and so on; any failure, such as img not being filled yet, is swallowed
            ' and the current background stays.
            If rndImagens = rndImagensMax Then

                rndImagens = 0
                pnlFiltro.BackgroundImage = img(0)

            Else

                rndImagens = rndImagens + 1
                pnlFiltro.BackgroundImage = img(rndImagens)

            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Runs on both LostFocus and SelectionChangeCommitted, so one pick can reload the model list
    ''' twice; the list is rebuilt for the selected make and the model box goes back to its prompt.
    ''' </summary>
    Private Sub cbxMontadora_New_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxMontadora_New.LostFocus, cbxMontadora_New.SelectionChangeCommitted
        '###############################################################
        'ESCONDE TODOS OS SELECTS A BAIXO
        '###############################################################

        WELRITIX.classUI.UserInterface.DSCatalog.cbxMontadora_SelectedIndexChanged(cbxModelo_New, cbxMontadora_New.SelectedValue, Idioma)

        cbxModelo_New.SelectedIndex = -1
        cbxModelo_New.Text = WELRITIX.classUI.Language.cbxText_cbxModelo

    End Sub

    Private Sub cbxModelo_New_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxModelo_New.LostFocus, cbxModelo_New.SelectionChangeCommitted
        '###############################################################
        'ESCONDE TODOS OS SELECTS A BAIXO
        '###############################################################

        WELRITIX.classUI.UserInterface.DSCatalog.cbxModelo_SelectedIndexChanged(cbxMotor_New, cbxModelo_New.SelectedValue, Idioma)

        cbxMotor_New.SelectedIndex = -1
        cbxMotor_New.Text = WELRITIX.classUI.Language.cbxText_cbxMotor

        ' Under Mono a click on the engine box raises LostFocus here, inside its mouse-down: DoEvents
        ' would take the click's mouse-up before the list opens, and the pick in the list is lost.
        If Type.GetType("Mono.Runtime") Is Nothing Then Application.DoEvents()

        ' The year lists are rebuilt from the make and model here, on a model change, and both
        ' year boxes are then reset to their prompt.
        WELRITIX.classUI.UserInterface.DSCatalog.cbxMotor_SelectedIndexChanged(cbxAno, cbxAnoFinal, cbxMontadora_New.SelectedValue, cbxModelo_New.SelectedValue, Idioma)

        cbxAno.SelectedIndex = -1
        cbxAnoFinal.SelectedIndex = -1
        cbxAno.Text = WELRITIX.classUI.Language.cbxText_cbxAno
        cbxAnoFinal.Text = WELRITIX.classUI.Language.cbxText_cbxAno

    End Sub

    Private Sub picLogo_MouseClick(sender As Object, e As MouseEventArgs) Handles picLogo.MouseClick

        Try
            ' The logo acts as a second home button.
            btnHome_Click(sender, e)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TimerGetUpdate_Tick(sender As System.Object, e As EventArgs) Handles TimerGetUpdate.Tick

#Region "Inicia BackgroundWorkerAutoSINC"

        ' Starts a sync only when none of the three workers (splash load, update screen, this
        ' form's auto-sync) is running, so two database updates never run at the same time; a busy
        ' tick is simply skipped.
        If Not DSCatalog_Splash.BackgroundWorkerLoad.IsBusy _
        And Not DSCatalog_Update.BackgroundWorkerUpdate.IsBusy _
        And Not BackgroundWorkerAutoSINC.IsBusy Then

            picUpdate.Visible = True

            lblUltimaVerificacao.Text = WELRITIX.classUI.Language.lblUltimaVerificacao_Atualizando

            ' Lets the indicator and the label paint before the worker starts.
            Application.DoEvents()

            BackgroundWorkerAutoSINC.RunWorkerAsync()

        End If
#End Region

    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so it must not touch any control; the indicator and the label are
    ''' handled by the tick and completion handlers.
    ''' </summary>
    Private Sub BackgroundWorkerAutoSINC_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerAutoSINC.DoWork

        'BUSCA ATUALIZACOES NO DB LOCAL

        Try
            Dim result_DB As Boolean = False

            WELRITIX.classUI.UserInterface.DSCatalog.LDBUpdate(result_DB)

        Catch ex As Exception

        End Try


        'ATUALIZA BUNCOS DE DADOS
        Try
            Dim result_DB As Boolean = False

            WELRITIX.classUI.UserInterface.DSCatalog.DBUpdate(result_DB)

        Catch ex As Exception

        End Try

        Try

            WELRITIX.classUI.UserInterface.DSCatalog.setDeleted()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BackgroundWorkerAutoSINC_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerAutoSINC.RunWorkerCompleted

        ' Runs back on the UI thread and hides the indicator whether or not the sync succeeded.
        picUpdate.Visible = False

        ' The last check's time, which a failed sync leaves as it was. A Date at midnight converts
        ' to its date part only, so the label reads the date followed by hours and minutes.
        Dim Verificacao As Date = WELRITIX.classUI.UserInterface.DSCatalog_SobreApp.getLastCheck()
        lblUltimaVerificacao.Text = WELRITIX.classUI.Language.lblUltimaVerificacao_Atualizado & Verificacao.Date & " " & Verificacao.ToString("HH:mm")

    End Sub


    ''' <summary>
    ''' The language choice sets the query culture, the formatting culture of the UI thread and the
    ''' button outline, then stores the hyphenated name through Language.REG; the restart prompt is
    ''' in the chosen language.
    ''' </summary>
    Private Sub btnCulturePTBR_Click(sender As Object, e As EventArgs) Handles btnCulturePTBR.Click

        Try
            Idioma = "pt_BR"
            ' Changes only CurrentCulture (number and date formatting) on this thread, not
            ' CurrentUICulture.
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-BR")

            btnCulturePTBR.FlatAppearance.BorderSize = 1
            btnCultureENUS.FlatAppearance.BorderSize = 0
            btnCultureESES.FlatAppearance.BorderSize = 0

            WELRITIX.classUI.Language.REG("WELRITIX_CultureUI") = "pt-BR"

            If MsgBox("Deseja reiniciar o aplicativo agora?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Application.Restart closes this window, so the FormClosing handler runs before
                ' the new instance starts.
                Application.Restart()
            End If

        Catch ex As Exception
            ' Semicolons in the message are replaced with commas before logging.
            WELRITIX.classUI.Log.setLog(WELRITIX.classUI.Log.Tipo.ERRO, "GALRALIX-Catalog", "DSCatalog_SobreApp", 6012, "btnCulturePTBR_Click", "Ex", ex.Message.Replace(";", ","))
        End Try

    End Sub

    Private Sub btnCultureENUS_Click(sender As Object, e As EventArgs) Handles btnCultureENUS.Click

        Try
            Idioma = "en_US"
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

            btnCulturePTBR.FlatAppearance.BorderSize = 0
            btnCultureENUS.FlatAppearance.BorderSize = 1
            btnCultureESES.FlatAppearance.BorderSize = 0

            WELRITIX.classUI.Language.REG("WELRITIX_CultureUI") = "en-US"

            If MsgBox("Do you want to restart the application now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Application.Restart()
            End If

        Catch ex As Exception
            WELRITIX.classUI.Log.setLog(WELRITIX.classUI.Log.Tipo.ERRO, "GALRALIX-Catalog", "DSCatalog_SobreApp", 6013, "btnCultureENUS_Click", "Ex", ex.Message.Replace(";", ","))
        End Try

    End Sub

    Private Sub btnCultureESES_Click(sender As Object, e As EventArgs) Handles btnCultureESES.Click

        Try
            Idioma = "es_ES"
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-ES")

            btnCulturePTBR.FlatAppearance.BorderSize = 0
            btnCultureENUS.FlatAppearance.BorderSize = 0
            btnCultureESES.FlatAppearance.BorderSize = 1

            WELRITIX.classUI.Language.REG("WELRITIX_CultureUI") = "es-ES"

            If MsgBox("Quieres reiniciar la aplicación ahora?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Application.Restart()
            End If

        Catch ex As Exception
            WELRITIX.classUI.Log.setLog(WELRITIX.classUI.Log.Tipo.ERRO, "GALRALIX-Catalog", "DSCatalog_SobreApp", 6014, "btnCultureESES_Click", "Ex", ex.Message.Replace(";", ","))
        End Try

    End Sub

    ''' <summary>
    ''' A click on the empty content area collapses both the advanced filter panel and the side
    ''' menu.
    ''' </summary>
    Private Sub pnlFiltro_Click(sender As Object, e As EventArgs) Handles pnlFiltro.Click

        WELRITIX.classUI.UserInterface.DSCatalog.RecolheFiltroAvancado(pnlFiltroAvancado, btnBuscaAvancada)

        WELRITIX.classUI.UserInterface.DSCatalog.btnRecolheMenuLateral_Click(pnlMenuLateral)

    End Sub

    Private Sub cbxMontadora_New_Leave(sender As Object, e As EventArgs) Handles cbxMontadora_New.Leave

        ' Each filter box uses the same pair of handlers: KeyUp completes the typed prefix and
        ' Leave turns the text into a list selection.
        AutoCompleteCombo_Leave(cbxMontadora_New)

    End Sub

    Private Sub cbxMontadora_New_KeyUp(sender As Object, e As KeyEventArgs) Handles cbxMontadora_New.KeyUp

        AutoCompleteCombo_KeyUp(cbxMontadora_New, e)

    End Sub

    Private Sub cbxModelo_New_Leave(sender As Object, e As EventArgs) Handles cbxModelo_New.Leave

        AutoCompleteCombo_Leave(cbxModelo_New)

    End Sub

    Private Sub cbxModelo_New_KeyUp(sender As Object, e As KeyEventArgs) Handles cbxModelo_New.KeyUp

        AutoCompleteCombo_KeyUp(cbxModelo_New, e)

    End Sub

    Private Sub cbxLinha_New_Leave(sender As Object, e As EventArgs) Handles cbxLinha_New.Leave

        AutoCompleteCombo_Leave(cbxLinha_New)

    End Sub

    Private Sub cbxLinha_New_KeyUp(sender As Object, e As KeyEventArgs) Handles cbxLinha_New.KeyUp

        AutoCompleteCombo_KeyUp(cbxLinha_New, e)

    End Sub

    Private Sub cbxMotor_New_Leave(sender As Object, e As EventArgs) Handles cbxMotor_New.Leave

        AutoCompleteCombo_Leave(cbxMotor_New)

    End Sub

    Private Sub cbxMotor_New_KeyUp(sender As Object, e As KeyEventArgs) Handles cbxMotor_New.KeyUp

        AutoCompleteCombo_KeyUp(cbxMotor_New, e)

    End Sub

    Private Sub cbxAno_Leave(sender As Object, e As EventArgs) Handles cbxAno.Leave

        AutoCompleteCombo_Leave(cbxAno)

    End Sub

    Private Sub cbxAno_KeyUp(sender As Object, e As KeyEventArgs) Handles cbxAno.KeyUp

        AutoCompleteCombo_KeyUp(cbxAno, e)

    End Sub

    Private Sub cbxAnoFinal_Leave(sender As Object, e As EventArgs) Handles cbxAnoFinal.Leave

        AutoCompleteCombo_Leave(cbxAnoFinal)

    End Sub

    Private Sub cbxAnoFinal_KeyUp(sender As Object, e As KeyEventArgs) Handles cbxAnoFinal.KeyUp

        AutoCompleteCombo_KeyUp(cbxAnoFinal, e)

    End Sub

    Public Sub AutoCompleteCombo_KeyUp(cbo As ComboBox, e As KeyEventArgs)

        ' Deleting and navigation keys skip completion; otherwise Backspace would complete the
        ' text again at once and the highlighted tail could never be deleted.
        Select Case e.KeyCode

            Case Keys.Back
                Return
            Case Keys.Left
                Return
            Case Keys.Right
                Return
            Case Keys.Up
                Return
            Case Keys.Delete
                Return
            Case Keys.Down
                Return

        End Select

        Dim cString As String = cbo.Text
        ' FindString matches the start of an item without regard to case; e.g. typing "FO" against
        ' FIAT and FORD finds FORD, sets the text to "FORD" and selects "RD", so the next key
        ' typed replaces that tail.
        Dim index As Integer = cbo.FindString(cString)
        If index >= 0 Then
            Dim itm As Object = cbo.Items(index)
            Dim itemLongo As String = cbo.GetItemText(itm)
            Dim diferenca As String = itemLongo.Substring(cString.Length)
            ' The typed part keeps the user's casing, so "fo" becomes "foRD".
            cbo.Text = cString + diferenca
            cbo.SelectionStart = cString.Length
            cbo.SelectionLength = diferenca.Length
        End If

    End Sub

    Public Sub AutoCompleteCombo_Leave(cbo As ComboBox)

        ' FindStringExact gives -1 when no item matches the whole text, so half-typed text ends
        ' with no selection instead of a value that is not in the list.
        Dim index As Integer = cbo.FindStringExact(cbo.Text)
        cbo.SelectedIndex = index

    End Sub

    Private Sub cbxAno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxAno.SelectedIndexChanged

        Try
            ' Keeps the start year from passing the end year by moving the start down, e.g. start
            ' 2015 with end 2010 becomes 2010; failed conversions are swallowed and the selection
            ' stays as it was.
            If CInt(cbxAno.SelectedValue) > CInt(cbxAnoFinal.SelectedValue) Then
                cbxAno.SelectedValue = cbxAnoFinal.SelectedValue
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbxAnoFinal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxAnoFinal.SelectedIndexChanged

        Try
            ' Picking an end year before the start moves the end up, e.g. start 2012 and end 2008
            ' give end 2012; setting SelectedValue raises the other box's handler, which then
            ' finds the two equal and changes nothing.
            If CInt(cbxAnoFinal.SelectedValue) < CInt(cbxAno.SelectedValue) Then
                cbxAnoFinal.SelectedValue = cbxAno.SelectedValue
            ElseIf CInt(cbxAno.SelectedValue) > CInt(cbxAnoFinal.SelectedValue) Then
                cbxAno.SelectedValue = cbxAnoFinal.SelectedValue
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
