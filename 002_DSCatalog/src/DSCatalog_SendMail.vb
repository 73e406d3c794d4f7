' Sends a typed message by mail to a department the user chooses. Before the controls are built,
' the constructor sets the thread's culture from a registry value. On load, the form shows a
' watermark in the sender box, reads the SMTP settings into fields, fills the sender box with the
' company's stored e-mail and lists the departments. Clicking send passes the form's texts to a
' background worker, which fills placeholders in the HTML body and calls the mail sender. The SMTP
' fields and dtCompany are filled on load and read by the worker, so sending depends on load
' having run first.
Imports System.Runtime.CompilerServices
Imports System.Globalization
Imports WELRITIX.classUI
Imports Microsoft.Win32

Public Class DSCatalog_SendMail
    Dim MarcaDagua As String
    Dim colorMarcaDagua As System.Drawing.Color = System.Drawing.Color.LightGray
    Dim smtp As String
    Dim user As String
    Dim pwd As String
    Dim port As String
    Dim recp1 As String
    Dim recp2 As String
    Dim Setor As String
    Dim dtCompany As New DataTable

    Public Sub New()

        Try
            ' A missing key or value throws and is swallowed, so the form keeps the current
            ' culture. The culture is set before InitializeComponent so the controls are created
            ' under it.
            Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")
            System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo(key.GetValue("WELRITIX_CultureUI").ToString, True)
            System.Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo(key.GetValue("WELRITIX_CultureUI").ToString, True)
            key = Nothing
        Catch ex As Exception

        End Try

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub DSCatalog_SendMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'aplicando marca dágua
            txtDe.Text = UserInterface.DSCatalog_SendMail.txtDe
            txtDe.ForeColor = UserInterface.DSCatalog_SendMail.colorMarcaDagua
            AddHandler txtDe.GotFocus, AddressOf UserInterface.DSCatalog_SendMail.gotfocustexto
            AddHandler txtDe.LostFocus, AddressOf UserInterface.DSCatalog_SendMail.lostfocustexto


            Application.DoEvents()

            ' The send button stays disabled unless getSMTP reports success. These same fields are
            ' later handed to Mail.sendMail.
            If UserInterface.DSCatalog_SendMail.getSMTP(smtp, user, pwd, port, recp1, recp2) Then btnEnviar.Enabled = True
            Application.DoEvents()

            Try
                ' Each step has its own Try, so a failed lookup leaves dtCompany empty and the
                ' later steps still run.
                dtCompany = UserInterface.DSCatalog_Cadastro.getMyCompany(DSCatalog_Splash.IdCliente)
            Catch ex As Exception

            End Try
            Try
                ' Only row 0 is read. With no rows, the exception keeps the watermark text in the
                ' box.
                txtDe.Text = dtCompany.Rows(0)("Email").ToString

            Catch ex As Exception

            End Try
            Try
                UserInterface.DSCatalog_SendMail.get_cbxDepartamentos(cbxSetor, DSCatalog.Idioma)
            Catch ex As Exception

            End Try

        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_SendMail", 6011, "DSCatalog_SendMail_Load", "Ex", ex.Message.Replace(";", ","))
        End Try

    End Sub

    Private Sub btnRetorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetorno.Click
        ' Hiding rather than closing keeps the form and its fields for the next time it is shown.
        Me.Hide()
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        btnEnviar.Enabled = False
        ' The department and the texts are read here, before the worker starts, as only this
        ' thread may touch the controls: body, sender, subject and message.
        Setor = cbxSetor.SelectedValue
        BackgroundWorker1.RunWorkerAsync({txtHTML.Text, txtDe.Text, txtAssunto.Text, txtMensagem.Text})
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim Textos() As String = e.Argument
        Dim msgBody As String = Textos(0)
        Try
            ' Each company field is guarded on its own, so a missing row or column leaves just
            ' that placeholder unreplaced.
            msgBody = msgBody.Replace("{UserId}", dtCompany.Rows(0)("Id").ToString)
        Catch ex As Exception

        End Try
        Try
            msgBody = msgBody.Replace("{NomeUsuario}", dtCompany.Rows(0)("Usuario").ToString)
        Catch ex As Exception

        End Try
        msgBody = msgBody.Replace("{Email}", Textos(1))
        Try
            msgBody = msgBody.Replace("{Telefone}", dtCompany.Rows(0)("Telefone").ToString & " - " & dtCompany.Rows(0)("Fax").ToString)
        Catch ex As Exception

        End Try
        ' The language tag uses a dash, so a subject of "Pedido" with Idioma "pt_BR" becomes
        ' "Pedido [pt-BR]". The mail's own subject, Textos(2), carries no tag.
        msgBody = msgBody.Replace("{Assunto}", Textos(2) & " [" & DSCatalog.Idioma.Replace("_", "-") & "]")
        msgBody = msgBody.Replace("{Mensagem}", Textos(3))
        ' Now is turned into text by the culture set in the constructor.
        msgBody = msgBody.Replace("{DataEnvio}", Now)

        Try
            ' If sendMail throws, e.Result stays Nothing, and the completion handler treats that
            ' as False.
            e.Result = Mail.sendMail(smtp, port, pwd, user, Setor, recp1, recp2, Textos(2), msgBody)
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_SendMail", 6018, "BackgroundWorker1_DoWork", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        btnEnviar.Enabled = True
        ' The answer is given here, on the screens' thread; a send that threw counts as failed.
        If e.Result Then
            MsgBox(Language.MsgBox_sendMail, MsgBoxStyle.Information)
            txtMensagem.Text = ""
        Else
            MsgBox(Language.MsgBox_sendMailFail, MsgBoxStyle.Exclamation)
        End If
    End Sub

End Class
