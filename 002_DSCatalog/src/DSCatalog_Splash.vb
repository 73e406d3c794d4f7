' Prepares the catalogue form while the splash is on screen. It updates the database for the
' running version, reads the client id and culture from the current user's registry key, and picks
' the splash image and the catalogue's images, timer and filter lists. It then starts
' BackgroundWorkerLoad for the data update, and either shows the install dialog or starts
' BackgroundWorkerRegister, depending on two registry flags. Last, it hides itself and shows the
' catalogue modally. IdCliente is set by the Shown handler and read by the register worker.
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Globalization
Imports System.Threading
Imports WELRITIX.classUI


Public Class DSCatalog_Splash
    ''' <summary>
    ''' Holds the client id from the registry, or 0 when the value is missing or not numeric.
    ''' BackgroundWorkerRegister reads it later.
    ''' </summary>
    Public IdCliente As Int64

    Private Sub DSCatalog_Splash_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        Rebuild.check_Install()

        Try
            UserInterface.DSCatalog_Splash.UpdateDB(My.Application.Info.Version.ToString.Replace(".", ""))
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_Splash", 6017, "UpdateDB", "Ex", ex.Message.Replace(";", ","))
        End Try

        ' If the key is absent, OpenSubKey returns Nothing and each read in the Try blocks below
        ' throws. That gives IdCliente 0 and a logged culture error.
        Dim regVersion As Microsoft.Win32.RegistryKey = Registry.CurrentUser _
        .OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")
        Try
            ' The string converts implicitly to Int64. Text that is not a number throws and leaves
            ' 0.
            IdCliente = regVersion.GetValue("WELRITIX_IdClient").ToString
        Catch ex As Exception
            IdCliente = 0
        End Try

        Try
            ' One registry name, such as "pt-BR", sets both the formatting culture and the UI
            ' culture. Language.Cultura keeps it as "pt_BR", the form that the Select below and
            ' the catalogue loaders compare against.
            Thread.CurrentThread.CurrentCulture = New CultureInfo(regVersion.GetValue("WELRITIX_CultureUI").ToString, True)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(regVersion.GetValue("WELRITIX_CultureUI").ToString, True)
            Language.Cultura = regVersion.GetValue("WELRITIX_CultureUI").ToString.Replace("-", "_")
            Application.DoEvents()
            DSCatalog.Idioma = Language.Cultura
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_Splash", 6015, "Registry.CurrentUser.OpenSubKey", "Ex", ex.Message.Replace(";", ","))
        End Try


        Try
            ' Any culture other than the three listed, or an error, falls back to the Portuguese
            ' image.
            Select Case Language.Cultura
                Case "pt_BR"
                    Me.BackgroundImage = My.Resources.Resources.Splash_PT
                Case "en_US"
                    Me.BackgroundImage = My.Resources.Resources.Splash_EN
                Case "es_ES"
                    Me.BackgroundImage = My.Resources.Resources.Splash_ES
                Case Else
                    Me.BackgroundImage = My.Resources.Resources.Splash_PT
            End Select

        Catch ex As Exception
            Me.BackgroundImage = My.Resources.Resources.Splash_PT
        End Try

        Application.DoEvents()

        Try

            ' The value returned picks the branch. True applies the images held in the catalogue
            ' fields passed here. False or an exception uses built-in resources and stops Timer1.
            If UserInterface.DSCatalog.DSCatalog_Load(DSCatalog.rndImagensMax, DSCatalog.rndImagens, DSCatalog.img, _
                                         DSCatalog.img_Logo, DSCatalog.img_Rodape, DSCatalog.img_Historia, DSCatalog.TimerEnable, _
                                         DSCatalog.dtDados, DSCatalog.img_FaixaSobre, DSCatalog.img_SobreDS, Language.Cultura) Then

                ' The rotating-image timer runs only if the load set TimerEnable.
                DSCatalog.Timer1.Enabled = DSCatalog.TimerEnable

                Application.DoEvents()

                ' Each assignment has its own empty Try, so one missing image leaves the others
                ' applied.
                Try
                    DSCatalog.picLogo.BackgroundImage = DSCatalog.img_Logo
                Catch ex As Exception

                End Try

                Application.DoEvents()
                Try
                    DSCatalog.picLogo.BackgroundImageLayout = ImageLayout.Center
                Catch ex As Exception

                End Try

                Application.DoEvents()
                Try
                    ' The filter panel starts with the first image of the img array.
                    DSCatalog.pnlFiltro.BackgroundImage = DSCatalog.img(0)
                    Application.DoEvents()
                    DSCatalog.pnlFiltro.BackgroundImageLayout = ImageLayout.Stretch
                Catch ex As Exception

                End Try

                Application.DoEvents()
                Try
                    DSCatalog.pnlDados.BackgroundImage = DSCatalog.img_Rodape
                Catch ex As Exception

                End Try

                Application.DoEvents()
                Try
                    DSCatalog.frmSobreDS.picFAIXA.Image = DSCatalog.img_FaixaSobre
                    Application.DoEvents()
                    DSCatalog.frmSobreDS.picFAIXA.BackgroundImageLayout = ImageLayout.None
                Catch ex As Exception

                End Try

                Application.DoEvents()
                Try
                    DSCatalog.frmSobreDS.picSobre.Image = DSCatalog.img_SobreDS
                    Application.DoEvents()
                    DSCatalog.frmSobreDS.picSobre.BackgroundImageLayout = ImageLayout.Zoom
                Catch ex As Exception

                End Try

            Else
                ' Fallback when the load reports failure: fixed resources, and no image rotation.
                DSCatalog.picLogo.BackgroundImage = My.Resources.Logo_Home

                Application.DoEvents()
                DSCatalog.picLogo.BackgroundImageLayout = ImageLayout.Center

                Application.DoEvents()
                DSCatalog.pnlFiltro.BackgroundImage = My.Resources.RND_2

                Application.DoEvents()
                DSCatalog.pnlFiltro.BackgroundImageLayout = ImageLayout.Stretch

                Application.DoEvents()
                DSCatalog.pnlDados.BackgroundImage = My.Resources.Rodape

                Application.DoEvents()
                DSCatalog.Timer1.Enabled = False

            End If


        Catch ex As Exception
            DSCatalog.picLogo.BackgroundImage = My.Resources.Logo_Home

            Application.DoEvents()
            DSCatalog.pnlFiltro.BackgroundImage = My.Resources.RND_2

            Application.DoEvents()
            DSCatalog.pnlDados.BackgroundImage = My.Resources.Rodape

            Application.DoEvents()
            DSCatalog.Timer1.Enabled = False
        End Try
        Application.DoEvents()

        ' The filter lists load here, before the update starts. Its completion reloads them only if
        ' cbxLinha_New is still empty.
        Load_cbxLinha()

        ' The label shows the updating text until the load worker's completion replaces it.
        DSCatalog.lblUltimaVerificacao.Text = Language.lblUltimaVerificacao_Atualizando

        Application.DoEvents()
        ' The database updates run off the UI thread while this handler continues. picUpdate stays
        ' visible until they finish.
        BackgroundWorkerLoad.RunWorkerAsync()

        Application.DoEvents()
        DSCatalog.picUpdate.Visible = True

        Application.DoEvents()
        Dim regSetup As Microsoft.Win32.RegistryKey = Registry.CurrentUser _
                        .OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")

        Application.DoEvents()
        ' There are three outcomes. If local setup is "NOK", the install dialog runs. If local
        ' setup is "OK" but registration is "NOK", registration runs in the background. Otherwise
        ' nothing happens here.
        If regSetup.GetValue("WELRITIX_SetupLocal").ToString = "NOK" Then
            Application.DoEvents()

            Dim frmSetup As New DSCatalog_Install
            Application.DoEvents()
            frmSetup.ShowDialog()
            ' A restart from setup has closed every screen; under Mono this instance would go on.
            If IsDisposed Then End

            Try
                ' The id is read again because setup may have written it while the dialog was
                ' open.
                IdCliente = regVersion.GetValue("WELRITIX_IdClient").ToString
            Catch ex As Exception
                IdCliente = 0
            End Try

        ElseIf regSetup.GetValue("WELRITIX_SetupLocal").ToString = "OK" And regSetup.GetValue("WELRITIX_Setup").ToString = "NOK" Then
            BackgroundWorkerRegister.RunWorkerAsync()
        End If
        regVersion.Close()
        regSetup.Close()

        ' ShowDialog blocks, so this handler returns only after the catalogue closes, and then the
        ' splash closes.
        Me.Hide()

        DSCatalog.ShowDialog()

        ' The same after a restart from the catalogue, which under Mono leaves no screen running.
        If IsDisposed Then End
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a failing update does not skip the later steps. Nothing here
    ''' touches controls.
    ''' </summary>
    Private Sub BackgroundWorkerLoad_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorkerLoad.DoWork
        Dim Internet As Boolean
        Try
            Internet = False
            UserInterface.DSCatalog.LDBUpdate(Internet)
        Catch ex As Exception

        End Try

        Try
            Internet = False
            UserInterface.DSCatalog.DBUpdate(Internet)
        Catch ex As Exception

        End Try

        Try
            UserInterface.DSCatalog.setClickAPP()
        Catch ex As Exception

        End Try

        Try
            UserInterface.DSCatalog.setDeleted()
        Catch ex As Exception

        End Try

        Application.DoEvents()

        Log.CheckLog()

    End Sub

    Private Sub BackgroundWorkerLoad_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorkerLoad.RunWorkerCompleted
        ' Here, not in DoWork: a form's default instance belongs to the thread that uses it, so only
        ' this thread reaches the lists on screen.
        If DSCatalog.cbxLinha_New.Items.Count <= 0 Then
            Application.DoEvents()
            Load_cbxLinha()

        End If
        DSCatalog.picUpdate.Visible = False
        ' Periodic update checks start only after this first update has finished.
        DSCatalog.TimerGetUpdate.Enabled = True
        ' The text ends with the last check's date and time in 24-hour form, such as 14:05; a failed
        ' update leaves that time as it was.
        Dim Verificacao As Date = UserInterface.DSCatalog_SobreApp.getLastCheck()
        DSCatalog.lblUltimaVerificacao.Text = Language.lblUltimaVerificacao_Atualizado & Verificacao.Date & " " & Verificacao.ToString("HH:mm")

        ' Here too, not in DoWork: on this thread the question sits on top of the screen shown, and
        ' Close reaches the splash.
        Try
            Dim statVersion As Boolean
            ' getUpgrade sets statVersion. When it is True, the program ends so that it can be
            ' upgraded.
            UserInterface.DSCatalog_Update.getUpgrade(My.Application.Info.Version.ToString.Replace(".", ""), DSCatalog.Idioma, statVersion)
            If statVersion Then
                Me.Close()
                ' Mono ignores Close while a dialog is modal, and the question can come before one
                ' opens: this ends the program in every case.
                End
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the manufacturer and line lists in the catalogue's language, then resets the advanced
    ''' filter. It is called at start-up and, if the line list is empty, again after the update.
    ''' </summary>
    Private Sub Load_cbxLinha()
        '=========================== Carrega a lista de linhas para o filtro avançado
        Try

            UserInterface.DSCatalog.get_cbxMontadora(DSCatalog.cbxMontadora_New, DSCatalog.Idioma)
            Application.DoEvents()
            UserInterface.DSCatalog.get_cbxLinha(DSCatalog.cbxLinha_New, DSCatalog.Idioma)
            Application.DoEvents()
            ' The clear button's handler is called directly with no sender, to reset the filter
            ' selections after the lists change.
            DSCatalog.btnLimparFiltroAvancado_Click(Nothing, Nothing)

        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_Splash", 6016, "Load_cbxLinha", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    ''' <summary>
    ''' Starts only when local setup is done but WELRITIX_Setup is still "NOK". An exception leaves
    ''' both values unchanged.
    ''' </summary>
    Private Sub BackgroundWorkerRegister_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorkerRegister.DoWork
        Try
            ' WELRITIX_Setup becomes "OK" only when CheckCompany returns 1. Otherwise it stays
            ' "NOK", and the next start tries again.
            If UserInterface.DSCatalog_Install.CheckCompany(IdCliente) = 1 Then
                ' The id is stored only when positive, so a 0 from a failed read never overwrites
                ' the stored value.
                If IdCliente > 0 Then
                    Language.REG("WELRITIX_IdClient") = IdCliente
                End If
                Language.REG("WELRITIX_Setup") = "OK"

            End If
        Catch ex As Exception

        End Try
    End Sub


End Class
