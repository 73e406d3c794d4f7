<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the program's folder (the tests' own), ApplicationData\WELRITIX_DSCatalog
''' and fresh copies of both databases, made from the shipped scripts by the build.
''' </summary>
Public Module Ambiente

    Public ReadOnly Pasta As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly AppDados As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WELRITIX_DSCatalog")
    Public ReadOnly Nuvem As String = Path.Combine(Pasta, "Nuvem-teste.db")
    Public ReadOnly Local As String = Path.Combine(AppDados, "WELRITIX_DSCatalog.db")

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

End Module
