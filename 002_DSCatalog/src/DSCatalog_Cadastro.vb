' Loads the current client's company registration into country, state, industry and text fields,
' and writes the edited values back when the update button is pressed. The constructor sets the
' thread culture from a per-user registry value before the controls are built. Load fills the
' combo lists and then the record, refreshing the state list from the chosen country before
' selecting a state. The Id read at load picks the record that the save updates.
Imports WELRITIX.classUI.UserInterface

Public Class DSCatalog_Cadastro

    Private Id As Long

    Public Sub New()
        Try
            Dim Key As Microsoft.Win32.RegistryKey
            Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\" & "WELRITIX_DSCatalog\")
            ' If the key or value is missing, the exception is swallowed and the thread keeps its
            ' existing culture. Setting it before InitializeComponent means the controls are built
            ' under that culture.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(Key.GetValue("WELRITIX_CultureUI").ToString, True)
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(Key.GetValue("WELRITIX_CultureUI").ToString, True)
            Key = Nothing
        Catch ex As Exception
        End Try
        InitializeComponent()
    End Sub

    Private Sub DSCatalog_Cadastro_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            WELRITIX.classUI.UserInterface.DSCatalog_Cadastro.cbxPais(cbxPais, DSCatalog.Idioma)
            WELRITIX.classUI.UserInterface.DSCatalog_Cadastro.cbxRamo(cbxRamo, DSCatalog.Idioma)
            With WELRITIX.classUI.UserInterface.DSCatalog_Cadastro.getMyCompany(DSCatalog_Splash.IdCliente)
                ' Fields are filled only when exactly one row comes back; with zero or several
                ' rows the form stays empty and Id stays 0.
                If .Rows.Count = 1 Then
                    ' First, so that a field that fails below leaves the save aimed at this company.
                    Id = CLng(.Rows(0)("Id").ToString)
                    cbxPais.SelectedValue = .Rows(0)("Pais").ToString
                    ' The state list depends on the country, so it is reloaded here before the
                    ' next line can select a state.
                    cbxPais_SelectionChangeCommitted(sender, e)
                    cbxEstado.SelectedValue = CLng(.Rows(0)("Estado").ToString)
                    txtCidade.Text = .Rows(0)("Cidade").ToString
                    cbxRamo.SelectedValue = CInt(.Rows(0)("Ramo").ToString)
                    txtNomeEmpresa.Text = .Rows(0)("Empresa").ToString
                    txtNomeUsuario.Text = .Rows(0)("Usuario").ToString
                    txtEmail.Text = .Rows(0)("Email").ToString
                    txtTelefone.Text = .Rows(0)("Telefone").ToString
                    txtFax.Text = .Rows(0)("Fax").ToString
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbxPais_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbxPais.SelectionChangeCommitted
        Try
            WELRITIX.classUI.UserInterface.DSCatalog_Cadastro.cbxEstado_SelectionChangeCommitted(cbxEstado, CType(cbxPais.SelectedValue, String), DSCatalog.Idioma)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        Try
            ' The confirmation appears only on True; a False result shows nothing to the user.
            If WELRITIX.classUI.UserInterface.DSCatalog_Cadastro.set_UpdateCompany(Id, cbxPais.SelectedValue, cbxEstado.SelectedValue, txtCidade.Text, cbxRamo.SelectedValue, txtNomeEmpresa.Text, txtNomeUsuario.Text, txtEmail.Text, txtTelefone.Text, txtFax.Text) = True Then
                MsgBox(WELRITIX.classUI.Language.Msg_CadastroAtualizado(), MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' Unlike the other handlers, save errors are shown to the user rather than swallowed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
