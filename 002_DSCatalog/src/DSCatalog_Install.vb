' Runs a first-time setup form that collects the user's country, state, city, business branch,
' name, company and contact details. On load, it may start a hidden framework installer on a
' BackgroundWorker, fills the lists and preselects Brazil. Next validates the fields and saves the
' company to the cloud, which returns an id, and then to the local database. Progress is recorded
' as flag values under the application's HKCU registry key. The culture buttons store a chosen
' culture there, and the constructor reads it back on the next start.
Imports System.ComponentModel
Imports DS_Catalog.DSCatalog
Imports WELRITIX.classUI
Imports WELRITIX.classUI.Log
Imports WELRITIX.classUI.Language
Imports WELRITIX.classUI.UserInterface
Imports System.Globalization
Imports System.Threading
Imports System.Diagnostics.Process
Imports Microsoft.Win32

Public Class DSCatalog_Install

    ''' <summary>
    ''' Stays 0 until Next gets a positive id back from the cloud save. After a failed cloud save it
    ''' holds whatever value that call returned.
    ''' </summary>
    Public IdCompany As Long

    ''' <summary>
    ''' The saved culture is applied before InitializeComponent, so anything read during
    ''' initialization under the current culture or UI culture sees the saved one.
    ''' </summary>
    Public Sub New()

        Try
            ' If the key or the WELRITIX_CultureUI value is missing, the next line throws and the
            ' empty Catch leaves the thread's cultures unchanged.
            Dim regCur As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\") 'Recupera a última cultura usada pelo usuário
            Thread.CurrentThread.CurrentCulture = New CultureInfo(regCur.GetValue("WELRITIX_CultureUI").ToString, True)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(regCur.GetValue("WELRITIX_CultureUI").ToString, True)
            regCur = Nothing
        Catch ex As Exception

        End Try

        '
        ' La llamada al Diseñador lo requiere.
        '
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Se dispara quando cada teclas es presionada
    ''' </summary>
    ''' <param name="sender">cada formularios</param>
    ''' <param name="e">valor de la tecla</param>
    ''' <remarks></remarks>
    Private Sub DSCatalog_Install_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            ' Enter is turned into Tab, so pressing Enter moves focus to the next control instead
            ' of acting on the current one.
            If (e.KeyChar = Convert.ToChar(Keys.Return)) Then
                Windows.Forms.SendKeys.Send("{TAB}")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DSCatalog_Install_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim regCur As RegistryKey
        Try
            regCur = Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")
            ' The framework installer runs only while this value is "NOK"; on completion it is set
            ' to "OK", so it is not run again. A missing key or value runs nothing and still lets the
            ' lists below be filled.
            If CStr(regCur?.GetValue("WELRITIX_Font")) = "NOK" Then
                ' DoWork runs on a pool thread while the form stays usable. DoWork catches its own
                ' exceptions, so RunWorkerCompleted follows in every case and writes "OK".
                BackgroundWorker1.RunWorkerAsync()
            End If

            Application.DoEvents()
            ' Each list is filled for the language held in Idioma, so a culture switch without a
            ' restart keeps the lists in the previous language.
            UserInterface.DSCatalog_Install.cbxPais(cbxPais, Idioma)

            Application.DoEvents()
            UserInterface.DSCatalog_Install.cbxRamo(cbxRamo, Idioma)

            Application.DoEvents()
            ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the next
            ' step calls the handler directly to load Brazil's states.
            cbxPais.SelectedValue = "BR"

            Application.DoEvents()
            cbxPais_SelectionChangeCommitted(sender, e)

            Application.DoEvents()
            ' The state list is cleared so the user must pick a state; Next refuses while the
            ' index is -1.
            cbxEstado.SelectedIndex = -1
        Catch ex As Exception

        End Try

        Try
            ' Cultura uses underscore forms. Any other value leaves the three button borders as
            ' designed.
            Select Case Cultura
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

    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Try
            setLog(Log.Tipo.INF, "DS-Catalog", "DSCatalog_Install", 6006, "BackgroundWorker1_DoWork", "Started", Now)
            Dim MyProcess As New System.Diagnostics.Process
            MyProcess.StartInfo.FileName = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WELRITIX_DSCatalog", "DS-CatalogFramework.exe")
            MyProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            MyProcess.Start()
            ' This blocks only the worker thread until the installer exits. The completion log
            ' then follows whatever the installer's exit status was.
            MyProcess.WaitForExit()
            MyProcess.Close()
            setLog(Log.Tipo.INF, "DS-Catalog", "DSCatalog_Install", 6007, "BackgroundWorker1_DoWork", "Completed", Now)
        Catch ex As Exception
            setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_Install", 6008, "BackgroundWorker1_DoWork", "Ex", ex.Message.Replace(";", ","))
        End Try

    End Sub

    Private Sub cbxPais_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxPais.SelectionChangeCommitted
        Try
            ' The state list is refilled for the newly committed country, so a state chosen
            ' earlier no longer applies.
            UserInterface.DSCatalog_Install.cbxEstado_SelectionChangeCommitted(cbxEstado, CStr(cbxPais.SelectedValue), Idioma)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fields are checked in form order, and only the first empty one is reported. Phone and fax
    ''' are optional, and a field holding only spaces passes these checks.
    ''' </summary>
    Private Sub btnProximo_Click(sender As Object, e As EventArgs) Handles btnProximo.Click

        'Valida campo País
        If cbxPais.SelectedIndex = -1 Then
            MsgBox(MsgBox_btnProximo_Click_cbxPais(), vbExclamation)
            Exit Sub
        End If

        'Valida campo Estado
        If cbxEstado.SelectedIndex = -1 Then
            MsgBox(MsgBox_btnProximo_Click_cbxEstado(), vbExclamation)
            Exit Sub
        End If

        'Valida campo Cidade
        If txtCidade.Text = "" Then
            MsgBox(MsgBox_btnProximo_Click_txtCidade(), vbExclamation)
            Exit Sub
        End If

        'Valida campo Ramo
        If cbxRamo.SelectedIndex = -1 Then
            MsgBox(MsgBox_btnProximo_Click_cbxRamo(), vbExclamation)
            Exit Sub
        End If

        'Valida Nome Completo
        If txtNomeUsuario.Text = "" Then
            MsgBox(MsgBox_btnProximo_Click_txtNomeUsuario(), vbExclamation)
            Exit Sub
        End If

        'Valida campo Nome Empresa
        If txtNomeEmpresa.Text = "" Then
            MsgBox(MsgBox_btnProximo_Click_txtNomeEmpresa(), vbExclamation)
            Exit Sub
        End If

        'Valida E-mail
        If txtEmail.Text = "" Then
            MsgBox(MsgBox_btnProximo_Click_txtEmail(), vbExclamation)
            Exit Sub
        End If

        Try

            Application.DoEvents()
            ' Next is disabled so a second click cannot submit twice while the cloud call runs.
            ' DoEvents lets the disabled state and wait cursor paint before the blocking work.
            btnProximo.Enabled = False

            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor
            Application.DoEvents()

            'Grava dados da empresa no Cloud
            IdCompany = UserInterface.DSCatalog_Install.setCompany(CStr(cbxPais.SelectedValue), CLng(cbxEstado.SelectedValue), txtCidade.Text, CInt(cbxRamo.SelectedValue), txtNomeEmpresa.Text, txtNomeUsuario.Text, txtEmail.Text, txtTelefone.Text.Trim, txtFax.Text.Trim)

            ' Only a positive id counts as success. For example, a returned 57 is stored as
            ' IdClient "57" and Setup is marked "OK".
            If IdCompany > 0 Then
                REG("WELRITIX_IdClient") = CStr(IdCompany)
                REG("WELRITIX_Setup") = "OK"
                Try
                    UserInterface.DSCatalog_Update.setAppVersionInstall(IdCompany, My.Application.Info.Version.ToString.Replace(".", ""))
                Catch ex As Exception
                End Try
            Else
                ' After this message, execution goes on to the local save with the same IdCompany
                ' value.
                MsgBox(MsgBox_btnProximo_Click(), vbInformation, "6009 - Connect not found")
            End If

            'Grava dados da Empresa no DB Local
            Try
                ' The local save runs whether or not the cloud save succeeded. Unlike the cloud
                ' call, phone and fax are passed untrimmed. SetupLocal is set only when this call
                ' returns True.
                If UserInterface.DSCatalog_Cadastro.setCompany(IdCompany, CStr(cbxPais.SelectedValue), CLng(cbxEstado.SelectedValue), txtCidade.Text, CInt(cbxRamo.SelectedValue), txtNomeEmpresa.Text, txtNomeUsuario.Text, txtEmail.Text, txtTelefone.Text, txtFax.Text) Then
                    REG("WELRITIX_SetupLocal") = "OK"
                End If
            Catch ex As Exception
                ' A local-save exception is logged with code 6010, and the form still closes
                ' afterwards.
                setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_Install", 6010, "DSCatalog_Install_FormClosing", "Ex", ex.Message.Replace(";", ","))
            End Try

            ' The form closes whether or not the cloud or local save succeeded; only an exception
            ' before this line keeps it open, with Next enabled again.
            Me.Close()

        Catch ex As Exception
            setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_Install", 6009, "btnProximo_Click", "Ex", ex.Message.Replace(";", ","))
            ' The form stays open, so Next can be tried again.
            btnProximo.Enabled = True
        Finally
            ' The cursor is restored on both the success and the exception path.
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' Once the flag is "OK", later loads no longer start the installer.
            REG("WELRITIX_Font") = "OK"
        Catch ex As Exception

        End Try
    End Sub

#Region "CULTURE UI"

    Private Sub btnCulturePTBR_Click(sender As System.Object, e As System.EventArgs) Handles btnCulturePTBR.Click

        Try
            ' Only CurrentCulture changes here. The UI culture is applied on the next start, when
            ' the constructor reads the hyphenated name saved below.
            DSCatalog.Idioma = "pt_BR"
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-BR")
            btnCulturePTBR.FlatAppearance.BorderSize = 1
            btnCultureENUS.FlatAppearance.BorderSize = 0
            btnCultureESES.FlatAppearance.BorderSize = 0
            REG("WELRITIX_CultureUI") = "pt-BR" 'Grava última cultura usada
            ' The prompt is shown in the chosen language. Answering No keeps this form running
            ' with the new Idioma but the lists already loaded.
            If MsgBox("Deseja reiniciar o aplicativo agora?", vbYesNo) = vbYes Then
                Application.Restart()
            End If
        Catch ex As Exception
            setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_SobreApp", 6012, "btnCulturePTBR_Click", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub btnCultureENUS_Click(sender As System.Object, e As System.EventArgs) Handles btnCultureENUS.Click

        Try
            ' Same steps as the Portuguese button, for English.
            DSCatalog.Idioma = "en_US"
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            btnCulturePTBR.FlatAppearance.BorderSize = 0
            btnCultureENUS.FlatAppearance.BorderSize = 1
            btnCultureESES.FlatAppearance.BorderSize = 0
            REG("WELRITIX_CultureUI") = "en-US" 'Grava última cultura usada
            If MsgBox("Do you want to restart the application now?", vbYesNo) = vbYes Then
                Application.Restart()
            End If
        Catch ex As Exception
            setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_SobreApp", 6013, "btnCultureENUS_Click", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub btnCultureESES_Click(sender As System.Object, e As System.EventArgs) Handles btnCultureESES.Click

        Try
            ' Same steps as the Portuguese button, for Spanish.
            DSCatalog.Idioma = "es_ES"
            Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-ES")
            btnCulturePTBR.FlatAppearance.BorderSize = 0
            btnCultureENUS.FlatAppearance.BorderSize = 0
            btnCultureESES.FlatAppearance.BorderSize = 1
            REG("WELRITIX_CultureUI") = "es-ES" 'Grava última cultura usada
            If MsgBox("Quieres reiniciar la aplicación ahora?", vbYesNo) = vbYes Then
                Application.Restart()
            End If
        Catch ex As Exception
            setLog(Log.Tipo.ERRO, "DS-Catalog", "DSCatalog_SobreApp", 6014, "btnCultureESES_Click", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

#End Region

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        Try
            ' With no settings rows loaded, the fixed address is opened. Otherwise the
            ' [SITE_WELRITIX] row is used, and a missing row throws into the empty Catch.
            If DSCatalog.dtDados.Rows.Count = 0 Then
                System.Diagnostics.Process.Start("https://www.catalog-vendor.example")
            Else
                ' The settings table is searched for the row whose Chave equals "[SITE_WELRITIX]".
                ' The first match's Valor is passed to the shell as the address to open.
                Dim drSync As DataRow() = DSCatalog.dtDados.Select("Chave = '" & "[SITE_WELRITIX]" & "'")
                System.Diagnostics.Process.Start(drSync(0).Item("Valor").ToString)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
