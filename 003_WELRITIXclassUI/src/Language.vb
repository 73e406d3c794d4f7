Imports Microsoft.Win32

''' <summary>
''' Every getter without a parameter reads the shared Cultura at the moment it is called, so text
''' already shown on a form stays in the old language until the getter is called again; only the
''' GridColumn_* functions take the culture from their caller instead.
''' </summary>
Public Class Language

    ''' <summary>
    ''' "pt_BR", "en_US" or "es_ES"; the splash sets it from the registry.
    ''' </summary>
    Public Shared Cultura As String = "pt_BR"

    ''' <summary>
    ''' The path is relative to HKEY_CURRENT_USER, and the getter and setter of REG both pass this
    ''' same constant, trailing backslash included.
    ''' </summary>
    Const Chave As String = "SOFTWARE\WELRITIX_DSCatalog\"

    ''' <summary>
    ''' Values under HKEY_CURRENT_USER\SOFTWARE\WELRITIX_DSCatalog. The key is opened by the same
    ''' path its readers use and flushed after each write, as Mono caches keys per path string.
    ''' </summary>
    Public Shared Property REG(ByVal name As String) As String
        Get
            ' When the key is absent, OpenSubKey returns Nothing and the call on it throws into
            ' the Catch, so a missing key and a missing value (GetValue's default) both read as
            ' "". A non-string value comes back through ToString.
            Try
                Return Registry.CurrentUser.OpenSubKey(Chave).GetValue(name, "").ToString
            Catch ex As Exception
                ' Any read error also yields "", so callers cannot tell a failure from an empty
                ' value.
                Return ""
            End Try
        End Get
        Set(ByVal value As String)
            Try
                Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(Chave, True)
                ' CreateSubKey builds any missing parent keys on the way and returns the key open
                ' for writing, so the SetValue below works on a first run.
                If key Is Nothing Then key = Registry.CurrentUser.CreateSubKey(Chave)
                ' The value is a String, so the registry stores it as a string value, and the
                ' getter returns it unchanged.
                key.SetValue(name, value)
                key.Flush()
            Catch ex As Exception
                ' A failed write is only logged and never rethrown, so the caller carries on as if
                ' the value were saved. The log entry names the value but does not record it.
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "Language", 1046, "REG", name, ex.Message.Replace(";", ","))
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The match is exact and case-sensitive. For example, "es_ES" returns es, while "es_es",
    ''' "fr_FR", "" or Nothing all fall back to the Portuguese text.
    ''' </summary>
    Private Shared Function Texto(ByVal c As String, ByVal pt As String, ByVal en As String, ByVal es As String) As String
        Select Case c
            Case "en_US"
                Return en
            Case "es_ES"
                Return es
            Case Else
                Return pt
        End Select
    End Function

    ''' <summary>
    ''' This is the prompt text for the product-code search.
    ''' </summary>
    Public Shared Function txtBusca() As String
        Return Texto(Cultura, "Digite o código do produto", "Type the product code", "Escriba el código del producto")
    End Function
    Public Shared Function lblFiltroAvancado() As String
        Return Texto(Cultura, "Filtro: ", "Filter: ", "Filtro: ")
    End Function
    Public Shared Function Lancamentos() As String
        Return Texto(Cultura, "Lançamentos", "New releases", "Lanzamientos")
    End Function

    ''' <summary>
    ''' These are the captions of the five filter combo boxes, in their usual order: line, maker,
    ''' model, engine, year.
    ''' </summary>
    Public Shared Function cbxText_cbxLinha() As String
        Return Texto(Cultura, "Linha", "Line", "Línea")
    End Function
    Public Shared Function cbxText_cbxMontadora() As String
        Return Texto(Cultura, "Montadora", "Maker", "Fabricante")
    End Function
    Public Shared Function cbxText_cbxModelo() As String
        Return Texto(Cultura, "Modelo", "Model", "Modelo")
    End Function
    Public Shared Function cbxText_cbxMotor() As String
        Return Texto(Cultura, "Motor", "Engine", "Motor")
    End Function
    Public Shared Function cbxText_cbxAno() As String
        Return Texto(Cultura, "Ano", "Year", "Año")
    End Function

    Public Shared Function lblUltimaVerificacao() As String
        Return Texto(Cultura, "Última verificação de atualização:", "Last update check:", "Última verificación de actualización:")
    End Function
    ''' <summary>
    ''' This is shown in place of the date while a check is running.
    ''' </summary>
    Public Shared Function lblUltimaVerificacao_Atualizando() As String
        Return Texto(Cultura, "Atualizando...", "Updating...", "Actualizando...")
    End Function
    ''' <summary>
    ''' The text ends in a space because the caller appends the date straight after it.
    ''' </summary>
    Public Shared Function lblUltimaVerificacao_Atualizado() As String
        Return Texto(Cultura, "Atualizado em: ", "Updated on: ", "Actualizado el: ")
    End Function

    Public Shared Function Msg_getUpgrade() As String
        Return Texto(Cultura, "Uma nova versão está disponível. Deseja instalá-la agora?", "A new version is available. Do you want to install it now?", "Hay una nueva versión disponible. ¿Desea instalarla ahora?")
    End Function
    Public Shared Function Msg_CadastroAtualizado() As String
        Return Texto(Cultura, "Cadastro atualizado com sucesso.", "Registration updated successfully.", "Registro actualizado con éxito.")
    End Function

    ''' <summary>
    ''' This is shown when registration cannot reach the server. It says a retry will happen later,
    ''' so the registration must be kept for a later attempt.
    ''' </summary>
    Public Shared Function MsgBox_btnProximo_Click() As String
        Return Texto(Cultura, "Não foi possível conectar ao servidor para concluir o cadastro. Uma nova tentativa será feita mais tarde.", "Could not connect to the server to complete the registration. It will be tried again later.", "No fue posible conectar con el servidor para completar el registro. Se intentará de nuevo más tarde.")
    End Function
    ''' <summary>
    ''' Each of these messages names one required field of the registration form, for the check that
    ''' runs before it is submitted.
    ''' </summary>
    Public Shared Function MsgBox_btnProximo_Click_cbxPais() As String
        Return Texto(Cultura, "Selecione o país.", "Please select the country.", "Seleccione el país.")
    End Function
    Public Shared Function MsgBox_btnProximo_Click_cbxEstado() As String
        Return Texto(Cultura, "Selecione o estado.", "Please select the state.", "Seleccione el estado.")
    End Function
    Public Shared Function MsgBox_btnProximo_Click_txtCidade() As String
        Return Texto(Cultura, "Preencha a cidade.", "Please enter the city.", "Complete la ciudad.")
    End Function
    Public Shared Function MsgBox_btnProximo_Click_cbxRamo() As String
        Return Texto(Cultura, "Selecione o ramo de atividade.", "Please select the line of business.", "Seleccione el ramo de actividad.")
    End Function
    Public Shared Function MsgBox_btnProximo_Click_txtNomeUsuario() As String
        Return Texto(Cultura, "Preencha o seu nome.", "Please enter your name.", "Complete su nombre.")
    End Function
    Public Shared Function MsgBox_btnProximo_Click_txtNomeEmpresa() As String
        Return Texto(Cultura, "Preencha o nome da empresa.", "Please enter the company name.", "Complete el nombre de la empresa.")
    End Function
    Public Shared Function MsgBox_btnProximo_Click_txtEmail() As String
        Return Texto(Cultura, "Preencha o e-mail.", "Please enter the e-mail address.", "Complete el correo electrónico.")
    End Function

    ''' <summary>
    ''' These are the placeholder texts for the contact form's sender and message boxes.
    ''' </summary>
    Public Shared Function txtDe() As String
        Return Texto(Cultura, "Seu e-mail", "Your e-mail", "Su correo electrónico")
    End Function
    Public Shared Function txtMensagem() As String
        Return Texto(Cultura, "Digite sua mensagem", "Type your message", "Escriba su mensaje")
    End Function
    Public Shared Function MsgBox_sendMail() As String
        Return Texto(Cultura, "Mensagem enviada com sucesso.", "Message sent successfully.", "Mensaje enviado con éxito.")
    End Function
    Public Shared Function MsgBox_sendMailFail() As String
        Return Texto(Cultura, "Não foi possível enviar a mensagem. Tente novamente mais tarde.", "The message could not be sent. Please try again later.", "No fue posible enviar el mensaje. Inténtelo de nuevo más tarde.")
    End Function

    Public Shared Function ToolTipo_GridBusca() As String
        Return Texto(Cultura, "Ver detalhes do produto", "View product details", "Ver detalles del producto")
    End Function
    ''' <summary>
    ''' Without a date, only the label is returned. The overload below appends the release date to
    ''' it.
    ''' </summary>
    Public Shared Function ToolTipo_GridBuscaLancamento() As String
        Return Texto(Cultura, "Lançamento", "New release", "Lanzamiento")
    End Function
    Public Shared Function ToolTipo_GridBuscaLancamento(ByVal data As Date) As String
        ' ToShortDateString formats by the thread's current culture, not by Cultura. On a pt-BR
        ' machine, an en_US interface still shows dates like 31/12/2020.
        Return Texto(Cultura, "Data de lançamento: ", "Release date: ", "Fecha de lanzamiento: ") & data.ToShortDateString
    End Function

    ''' <summary>
    ''' The column names that getAplicacao returns for that culture.
    ''' </summary>
    Public Shared Function GridColumn_Montadora(ByVal Cultura As String) As String
        ' The parameter shadows the shared Cultura field, so the caller's culture decides the
        ' name. These texts must stay identical to the aliases Integracao.Aplicacoes gives its
        ' columns, or a column lookup by name will find nothing.
        Return Texto(Cultura, "Montadora", "Maker", "Fabricante")
    End Function
    Public Shared Function GridColumn_Modelo(ByVal Cultura As String) As String
        Return Texto(Cultura, "Modelo", "Model", "Modelo")
    End Function
    Public Shared Function GridColumn_Motor(ByVal Cultura As String) As String
        Return Texto(Cultura, "Motor", "Engine", "Motor")
    End Function
    Public Shared Function GridColumn_Combustivel(ByVal Cultura As String) As String
        ' "Combustivel" and "Observacao" are unaccented, exactly as in Integracao.Aplicacoes's
        ' Portuguese names. Adding accents here alone would break that match.
        Return Texto(Cultura, "Combustivel", "Fuel", "Combustible")
    End Function
    Public Shared Function GridColumn_Ano(ByVal Cultura As String) As String
        Return Texto(Cultura, "Ano", "Year", "Año")
    End Function
    Public Shared Function GridColumn_Observacao(ByVal Cultura As String) As String
        Return Texto(Cultura, "Observacao", "Notes", "Observación")
    End Function

End Class
