Imports System.Configuration
Imports System.IO

''' <summary>
''' Where the two databases are and how every query reaches them. Values always go in as the
''' parameters @p0, @p1, ... in the order they are given.
''' </summary>
Friend Module Dados

    ''' <summary>
    ''' The local database, copied to ApplicationData by Rebuild.check_Install.
    ''' </summary>
    Friend Function Local() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WELRITIX_DSCatalog", "WELRITIX_DSCatalog.db")
    End Function

    ''' <summary>
    ''' The cloud database named by the CloudDatabase setting; a relative name is taken from the
    ''' program's folder.
    ''' </summary>
    Friend Function Nuvem() As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("CloudDatabase"))
    End Function

    ''' <summary>
    ''' A missing file throws instead of being created empty, so an unreachable cloud or a local
    ''' database not yet copied is never mistaken for an empty one.
    ''' </summary>
    Friend Function Abrir(Banco As String) As SqliteConnection
        If Not File.Exists(Banco) Then Throw New FileNotFoundException("Database not found", Banco)
        Dim c As New SqliteConnection("Data Source=" & Banco)
        c.Open()
        Return c
    End Function

    Friend Function Comando(c As SqliteConnection, Sql As String, Valores() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(Sql, c)
        For i As Integer = 0 To Valores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(Valores(i), DBNull.Value))
        Next
        Return cmd
    End Function

    Friend Function Tabela(c As SqliteConnection, Sql As String, ParamArray Valores() As Object) As DataTable
        Dim dt As New DataTable
        Using da As New SqliteDataAdapter(Comando(c, Sql, Valores))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Friend Function Tabela(Banco As String, Sql As String, ParamArray Valores() As Object) As DataTable
        Using c As SqliteConnection = Abrir(Banco)
            Return Tabela(c, Sql, Valores)
        End Using
    End Function

    Friend Function Executar(c As SqliteConnection, Sql As String, ParamArray Valores() As Object) As Integer
        Using cmd As SqliteCommand = Comando(c, Sql, Valores)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Friend Function Executar(Banco As String, Sql As String, ParamArray Valores() As Object) As Integer
        Using c As SqliteConnection = Abrir(Banco)
            Return Executar(c, Sql, Valores)
        End Using
    End Function

    ''' <summary>
    ''' The first column of the first row, Nothing when there is no row or the value is NULL.
    ''' </summary>
    Friend Function Valor(c As SqliteConnection, Sql As String, ParamArray Valores() As Object) As Object
        Using cmd As SqliteCommand = Comando(c, Sql, Valores)
            Dim v As Object = cmd.ExecuteScalar()
            Return If(IsDBNull(v), Nothing, v)
        End Using
    End Function

    ''' <summary>
    ''' Opens the local database with the cloud attached as "nuvem", so one statement can copy
    ''' between them.
    ''' </summary>
    Friend Function AbrirComNuvem() As SqliteConnection
        Dim Caminho As String = Nuvem()
        If Not File.Exists(Caminho) Then Throw New FileNotFoundException("Database not found", Caminho)
        Dim c As SqliteConnection = Abrir(Local())
        Executar(c, "ATTACH DATABASE @p0 AS nuvem", Caminho)
        Return c
    End Function

    ''' <summary>
    ''' The suffix of the text columns for a language: "pt_BR" for any value but "en_US" and
    ''' "es_ES".
    ''' </summary>
    Friend Function Sufixo(Idioma As String) As String
        Select Case Idioma
            Case "en_US", "es_ES"
                Return Idioma
            Case Else
                Return "pt_BR"
        End Select
    End Function

    ''' <summary>
    ''' Id and the language's name of each row of a lookup table, ordered by name, limited to the
    ''' rows whose column Coluna holds Chave when Coluna is given.
    ''' </summary>
    Friend Function Lista(Banco As String, Nome As String, Rotulo As String, Idioma As String, Optional Coluna As String = Nothing, Optional Chave As Object = Nothing) As DataTable
        Return Tabela(Banco, "SELECT Id, Nome_" & Sufixo(Idioma) & " AS " & Rotulo & " FROM " & Nome & If(Coluna Is Nothing, "", " WHERE " & Coluna & " = @p0") & " ORDER BY 2", Chave)
    End Function

End Module
