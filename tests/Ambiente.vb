<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's folder (the tests' own), ApplicationData\WELRITIX_DSCatalog,
''' fresh copies of both databases made from the shipped scripts by the build, and ways to drive
''' the screens.
''' </summary>
Public Module Ambiente

    Public ReadOnly Pasta As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly AppDados As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WELRITIX_DSCatalog")
    Public ReadOnly Nuvem As String = Path.Combine(Pasta, "Nuvem-teste.db")
    Public ReadOnly Local As String = Path.Combine(AppDados, "WELRITIX_DSCatalog.db")

    Private Inicio() As String

    ''' <summary>
    ''' The program's first start, made once on this run's empty ApplicationData and registry by
    ''' Rebuild.check_Install: the values its readers then see. Every test that writes the registry
    ''' calls this first, as Mono cannot forget a key in the process that used it.
    ''' </summary>
    Public Function PrimeiroInicio() As String()
        If Inicio Is Nothing Then
            Integracao.FormClose()
            If Directory.Exists(AppDados) Then Directory.Delete(AppDados, True)
            Rebuild.check_Install()
            Dim Chave As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")
            Inicio = {"WELRITIX_CultureUI", "WELRITIX_Font", "WELRITIX_IdClient", "WELRITIX_Setup", "WELRITIX_SetupLocal", "WELRITIX_Version"}.Select(Function(n) CStr(Chave.GetValue(n))).ToArray
        End If
        Return Inicio
    End Function

    ''' <summary>
    ''' Copies both databases afresh; with Copiar the catalogue is then copied down, as at start.
    ''' </summary>
    Public Sub NovosBancos(Optional Copiar As Boolean = True)
        Integracao.FormClose()
        Directory.CreateDirectory(AppDados)
        File.Copy(Path.Combine(Pasta, "WELRITIX_Cloud.db"), Nuvem, True)
        File.Copy(Path.Combine(Pasta, "Install", "WELRITIX_DSCatalog.db"), Local, True)
        If Copiar Then Call New SINC.Down().CheckUpdate(False)
    End Sub

    Public Function Consulta(Banco As String, Sql As String, ParamArray Valores() As Object) As DataTable
        Return Dados.Tabela(Banco, Sql, Valores)
    End Function

    Public Function Coluna(dt As DataTable, Nome As String) As String()
        Return (From r As DataRow In dt.Rows Select Texto = r(Nome).ToString).ToArray
    End Function

    Public Function Coluna(dgv As DataGridView, Nome As String) As String()
        Return (From r As DataGridViewRow In dgv.Rows Where Not r.IsNewRow Select Texto = r.Cells(Nome).Value.ToString).ToArray
    End Function

    ''' <summary>
    ''' Runs Acao while a timer answers each message box it opens with Resposta (with DestaThread,
    ''' only those of this thread); returns their texts.
    ''' </summary>
    Public Function Respondendo(Resposta As DialogResult, Acao As Action, Optional DestaThread As Boolean = False) As List(Of String)
        Dim Textos As New List(Of String)
        Using Relogio As New Timer With {.Interval = 100}
            AddHandler Relogio.Tick, Sub()
                                         For Each Caixa As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso Not (DestaThread AndAlso f.InvokeRequired)).ToArray
                                             Textos.Add(Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Caixa))
                                             Caixa.DialogResult = Resposta
                                         Next
                                     End Sub
            Relogio.Start()
            Acao()
        End Using
        Return Textos
    End Function

    ''' <summary>
    ''' Takes the cloud away after a last check yesterday at 10:00.
    ''' </summary>
    Public Sub SemNuvem()
        Consulta(Local, "INSERT OR REPLACE INTO Controle (Chave, Data) VALUES (@p0, @p1)", "UltimaVerificacao", Now.Date.AddDays(-1).AddHours(10))
        File.Delete(Nuvem)
    End Sub

    ''' <summary>
    ''' Runs Acao as on Windows under a debugger, where a control touched off its own thread throws.
    ''' </summary>
    Public Sub SoNaThreadDasTelas(Acao As Action)
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Acao()
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
    End Sub

    ''' <summary>
    ''' Lets the screens work, background workers' completions included, until Condicao holds or
    ''' 20 seconds pass.
    ''' </summary>
    Public Function Esperar(Condicao As Func(Of Boolean)) As Boolean
        Dim Limite As Date = Now.AddSeconds(20)
        Do Until Condicao() OrElse Now > Limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return Condicao()
    End Function

    ''' <summary>
    ''' The control on a form of its own, shown, so that bindings fill it as on screen.
    ''' </summary>
    Public Function NaTela(Of T As Control)(Controle As T) As T
        Dim Tela As New Form
        Tela.Controls.Add(Controle)
        Tela.Show()
        Return Controle
    End Function

End Module
