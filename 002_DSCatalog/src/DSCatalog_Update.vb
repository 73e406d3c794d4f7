Imports System.Globalization
Imports System.Threading
Imports WELRITIX.classUI.UserInterface
Imports WELRITIX.classUI

Public Class DSCatalog_Update

    Public Sub New()
        Try
            'Obter idioma das definições guardado no registo do windows
            Dim reg As Microsoft.Win32.RegistryKey
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")
            ' The culture is set before InitializeComponent so that ApplyResources loads the
            ' strings for the saved language. If the key or value is missing, the error is
            ' swallowed and the default culture stays.
            Thread.CurrentThread.CurrentCulture = New CultureInfo(reg.GetValue("WELRITIX_CultureUI").ToString(), True)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(reg.GetValue("WELRITIX_CultureUI").ToString(), True)
            reg = Nothing
        Catch ex As Exception
            Exit Try
        End Try
        'Esta chamada é obrigatória pela Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Atualizar Catalogo Online"
    Private Sub btnOnLine_Click(sender As System.Object, e As System.EventArgs) Handles btnOnLine.Click
        Try
            DSCatalog.lblUltimaVerificacao.Text = Language.lblUltimaVerificacao_Atualizando()
            Application.DoEvents()
            ' The button is hidden before RunWorkerAsync so the user cannot start the worker again
            ' while it is still busy.
            btnOnLine.Visible = False
            Application.DoEvents()
            BackgroundWorkerUpdate.RunWorkerAsync()
            Application.DoEvents()
            PictureBox1.Visible = True
            Application.DoEvents()
            DSCatalog.picUpdate.Visible = True
        Catch ex As Exception
            Exit Try
        End Try
    End Sub

    'Runs on the background worker's thread
    Public Sub BackgroundWorkerUpdate_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerUpdate.DoWork
        'Update the catalog
        Try
            ' Each step has its own Try, so a failure in one step does not stop the steps after
            ' it.
            UserInterface.DSCatalog.LDBUpdate(False)
        Catch ex As Exception
            Exit Try
        End Try
        Try
            UserInterface.DSCatalog.DBUpdate(False)
        Catch ex As Exception
            Exit Try
        End Try
        Try
            'Procurar produtos apagados e assinalar na BD
            UserInterface.DSCatalog.setDeleted()
        Catch ex As Exception
            Exit Try
        End Try

    End Sub

    Private Sub BackgroundWorkerUpdate_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerUpdate.RunWorkerCompleted
        Try
            'Avisar que o trabalho acabou
            DSCatalog.picUpdate.Visible = False
            ' This undoes what the click handler hid or showed, and it runs even when the worker's
            ' steps failed.
            btnOnLine.Visible = True
            PictureBox1.Visible = False
            ' The last check's time, which a failed update leaves as it was.
            Dim Verificacao As Date = UserInterface.DSCatalog_SobreApp.getLastCheck()
            lblUltimaVerificacao.Text = Language.lblUltimaVerificacao() & " " & Verificacao
            DSCatalog.lblUltimaVerificacao.Text = Language.lblUltimaVerificacao_Atualizado() & Verificacao.Date & " " & Verificacao.ToString("HH:mm")
        Catch ex As Exception
            ' This fallback text is fixed English and is not localized.
            lblUltimaVerificacao.Text = "Last update check: ERROR"
            Exit Try
        End Try

        ' Here, not in DoWork: the question and Close belong to the screens' thread.
        'Updating version
        Dim UpgradeBlock As Boolean
        Try
            'Determinar info da versao atual
            Dim ApplicationVersion As String = My.Application.Info.Version.ToString.Replace(".", "")

            'Bloquear upgraded
            UserInterface.DSCatalog_Update.getUpgrade(ApplicationVersion, DSCatalog.Idioma, UpgradeBlock)

            ' Only a True value closes the form. If getUpgrade throws, this check is skipped.
            If UpgradeBlock = True Then
                'Fecha o formulario
                Me.Close()
            End If
        Catch ex As Exception
            Exit Try
        End Try
    End Sub
#End Region

    Private Sub DSCatalog_Update_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            'Data da ultima verificação de update
            lblUltimaVerificacao.Text = Language.lblUltimaVerificacao() & " " & UserInterface.DSCatalog_SobreApp.getLastCheck()
        Catch ex As Exception
            lblUltimaVerificacao.Text = "Last update check: ERROR"
            Exit Try
        End Try

    End Sub
End Class
