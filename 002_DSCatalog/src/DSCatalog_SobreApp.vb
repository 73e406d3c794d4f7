' Shows the about window: it applies the stored culture before building its controls, fills in the
' version and the agreement text for the current Idioma key, and gives the active language button
' a one-pixel border. The culture buttons change Idioma, the thread culture and the stored
' culture, then offer a restart so the constructor reads the new choice. Most failures are
' swallowed, which leaves the designer's values in place.
Imports Microsoft
Imports System
Imports Microsoft.Win32

Public Class DSCatalog_SobreApp

    Public Sub New()

        ' This must run before InitializeComponent so the controls are built under the stored
        ' culture. If the key or the value is missing, Nothing.ToString throws, and the thread
        ' keeps its default culture.
        Try
            Dim reg As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(reg.GetValue("WELRITIX_CultureUI").ToString(), True)
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(reg.GetValue("WELRITIX_CultureUI").ToString(), True)
            reg = Nothing
        Catch ex As Exception

        End Try
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub DSCatalog_SobreApp_Load(sender As Object, e As EventArgs) Handles Me.Load

        lblAppVersion.Text = lblAppVersion.Text.Replace("{1}", My.Application.Info.Version.ToString)

        Try
            ' With Idioma "es_ES" the filter is Chave = '[TERMO].es_ES'. Only the first match is
            ' used, and with no match dr(0) throws, so the box keeps its designer text.
            Dim dr() As DataRow = DSCatalog.dtDados.Select("Chave = '[TERMO]." & DSCatalog.Idioma & "'")
            Me.rtbContrato.Text = dr(0)("Valor").ToString
            dr = Nothing
        Catch ex As Exception

        End Try

        Try

            ' Cultura uses the underscore form. Any other value leaves the designer borders
            ' unchanged.
            Select Case WELRITIX.classUI.Language.Cultura
                Case "pt_BR"
                    Me.btnCulturePTBR.FlatAppearance.BorderSize = 1
                    Me.btnCultureENUS.FlatAppearance.BorderSize = 0
                    Me.btnCultureESES.FlatAppearance.BorderSize = 0
                Case "en_US"
                    Me.btnCulturePTBR.FlatAppearance.BorderSize = 0
                    Me.btnCultureENUS.FlatAppearance.BorderSize = 1
                    Me.btnCultureESES.FlatAppearance.BorderSize = 0
                Case "es_ES"
                    Me.btnCulturePTBR.FlatAppearance.BorderSize = 0
                    Me.btnCultureENUS.FlatAppearance.BorderSize = 0
                    Me.btnCultureESES.FlatAppearance.BorderSize = 1
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSiteWelritix.LinkClicked
        Try
            ' An empty table falls back to the fixed address. A table without a [SITE_WELRITIX]
            ' row throws, and nothing opens.
            If DS_Catalog.DSCatalog.dtDados.Rows.Count = 0 Then

                System.Diagnostics.Process.Start("https://www.vendor.example")

            Else

                Dim dr() As DataRow = DS_Catalog.DSCatalog.dtDados.Select("Chave = '[SITE_WELRITIX]'")
                System.Diagnostics.Process.Start(dr(0)("Valor").ToString)

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub picLogoBric_Click(sender As System.Object, e As System.EventArgs) Handles picLogoBric.Click
        ' This uses the same lookup and fallback as the link label.
        Try
            If DS_Catalog.DSCatalog.dtDados.Rows.Count = 0 Then

                System.Diagnostics.Process.Start("https://www.vendor.example")

            Else

                Dim dr() As DataRow = DS_Catalog.DSCatalog.dtDados.Select("Chave = '[SITE_WELRITIX]'")
                System.Diagnostics.Process.Start(dr(0)("Valor").ToString)

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DSCatalog_SobreApp_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

        Try
            ' VisibleChanged fires on both show and hide, so the text is rebuilt each time. A
            ' failure in either part shows the fixed English text instead.
            lblLastCheckUpdate.Text = WELRITIX.classUI.Language.lblUltimaVerificacao() & " " & WELRITIX.classUI.UserInterface.DSCatalog_SobreApp.getLastCheck()
        Catch ex As Exception
            lblLastCheckUpdate.Text = "Last update check: ERROR"
        End Try
    End Sub

    Private Sub btnCulturePTBR_Click(sender As System.Object, e As System.EventArgs) Handles btnCulturePTBR.Click
        Try
            ' Idioma takes the underscore key used by the [TERMO] lookup, while CultureInfo and
            ' the stored value need the hyphenated name, which CultureInfo requires.
            DSCatalog.Idioma = "pt_BR"
            'Setando o Cultureinfo "pt-BR" - Português Brasileiro para o Thread
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-BR")
            Me.btnCulturePTBR.FlatAppearance.BorderSize = 1
            Me.btnCultureENUS.FlatAppearance.BorderSize = 0
            Me.btnCultureESES.FlatAppearance.BorderSize = 0

            ' The value is stored under the name the constructor reads, so it applies at the next
            ' start. Only CurrentCulture changes here, so the open window keeps its texts until
            ' then.
            WELRITIX.classUI.Language.REG("WELRITIX_CultureUI") = "pt-BR"

            If MsgBox("Deseja reiniciar o aplicativo agora?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                System.Windows.Forms.Application.Restart()
            End If

        Catch ex As Exception
            ' Each culture handler logs with its own code, 6012 to 6014, and turns semicolons in
            ' the message into commas.
            WELRITIX.classUI.Log.setLog(WELRITIX.classUI.Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_SobreApp", 6012, "btnCulturePTBR_Click", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors the pt_BR handler, with en_US and en-US and an English prompt.
    ''' </summary>
    Private Sub btnCultureENUS_Click(sender As System.Object, e As System.EventArgs) Handles btnCultureENUS.Click
        Try
            DSCatalog.Idioma = "en_US"
            'Setando o Cultureinfo "en-US" - Inglês Americano para o Thread
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            Me.btnCulturePTBR.FlatAppearance.BorderSize = 0
            Me.btnCultureENUS.FlatAppearance.BorderSize = 1
            Me.btnCultureESES.FlatAppearance.BorderSize = 0

            WELRITIX.classUI.Language.REG("WELRITIX_CultureUI") = "en-US"

            If MsgBox("Do you want to restart the application now?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                System.Windows.Forms.Application.Restart()
            End If

        Catch ex As Exception
            WELRITIX.classUI.Log.setLog(WELRITIX.classUI.Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_SobreApp", 6013, "btnCultureENUS_Click", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors the pt_BR handler, with es_ES and es-ES and a Spanish prompt.
    ''' </summary>
    Private Sub btnCultureESES_Click(sender As System.Object, e As System.EventArgs) Handles btnCultureESES.Click
        Try
            DSCatalog.Idioma = "es_ES"
            'Setando o Cultureinfo "es-ES" - Espanhol para o Thread
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-ES")
            Me.btnCulturePTBR.FlatAppearance.BorderSize = 0
            Me.btnCultureENUS.FlatAppearance.BorderSize = 0
            Me.btnCultureESES.FlatAppearance.BorderSize = 1

            WELRITIX.classUI.Language.REG("WELRITIX_CultureUI") = "es-ES"

            If MsgBox("Quieres reiniciar la aplicación ahora?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                System.Windows.Forms.Application.Restart()
            End If

        Catch ex As Exception
            WELRITIX.classUI.Log.setLog(WELRITIX.classUI.Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_SobreApp", 6014, "btnCultureESES_Click", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub rtbContrato_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rtbContrato.KeyDown
        ' Handled stops the box from acting on C or X, with or without Ctrl, so copy and cut
        ' shortcuts do nothing in the agreement text.
        If e.KeyCode = Keys.RButton Or e.KeyCode = Keys.C Or e.KeyCode = Keys.X Then
            e.Handled = True
        End If
    End Sub

End Class
