''' <summary>
''' Reads and writes the local database. Idioma ("pt_BR", "en_US" or "es_ES") picks the language
''' of every text a query returns.
''' </summary>
Public Class Integracao

    ''' <summary>
    ''' An application matches a filter when it matches each non-zero value of @p1 maker, @p2
    ''' model, @p3 engine, and its years reach into the range @p4 to @p5.
    ''' </summary>
    Const FiltroAplicacao As String = "(@p1 = 0 OR a.IdMontadora = @p1) AND (@p2 = 0 OR a.IdModelo = @p2) AND (@p3 = 0 OR a.IdMotor = @p3) AND (@p4 = 0 OR a.AnoFinal >= @p4) AND (@p5 = 0 OR a.AnoInicial <= @p5)"

    Public Shared Function getImageLoad(Idioma As String) As DataSet
        Dim ds As New DataSet
        For Each Tipo As String In {"BLOB_MKT", "BLOB_RODAPE", "BLOB_LOGO", "BLOB_FAIXA_HISTORIA", "BLOB_HISTORIA"}
            Dim dt As DataTable = Tabela(Local, "SELECT Imagem FROM Imagem WHERE Tipo = @p0 AND (Idioma IS NULL OR Idioma = @p1) ORDER BY Id", Tipo, Sufixo(Idioma))
            dt.TableName = Tipo
            ds.Tables.Add(dt)
        Next
        Return ds
    End Function

    Public Shared Function getDadosExtras() As DataTable
        Return Tabela(Local, "SELECT Chave, Valor FROM DadosExtras")
    End Function

    Public Shared Function getLinha(Idioma As String) As DataTable
        Return Lista(Local, "Linha", "Linha", Idioma)
    End Function

    Public Shared Function getMontadora(Idioma As String) As DataTable
        Return Lista(Local, "Montadora", "Montadora", Idioma)
    End Function

    Public Shared Function getModelo(IdMontadora As Long, Idioma As String) As DataTable
        Return Lista(Local, "Modelo", "Modelo", Idioma, "IdMontadora", IdMontadora)
    End Function

    Public Shared Function getMotor(IdModelo As Long, Idioma As String) As DataTable
        Return Lista(Local, "Motor", "Motor", Idioma, "IdModelo", IdModelo)
    End Function

    ''' <summary>
    ''' Every year in which an application of that maker and model is made, deleted products left out.
    ''' </summary>
    Public Shared Function getAno(IdMontadora As Long, IdModelo As Long, Idioma As String) As DataTable
        Return Tabela(Local, "WITH RECURSIVE Anos(Ano) AS (SELECT MIN(AnoInicial) FROM Aplicacao WHERE IdMontadora = @p0 AND IdModelo = @p1 " &
                      "UNION ALL SELECT Ano + 1 FROM Anos WHERE Ano < (SELECT MAX(AnoFinal) FROM Aplicacao WHERE IdMontadora = @p0 AND IdModelo = @p1)) " &
                      "SELECT Ano FROM Anos WHERE EXISTS (SELECT 1 FROM Aplicacao WHERE IdMontadora = @p0 AND IdModelo = @p1 AND Anos.Ano BETWEEN AnoInicial AND AnoFinal " &
                      "AND CodigoDS IN (SELECT CodigoDS FROM Produto WHERE NOT Deletado)) ORDER BY Ano", IdMontadora, IdModelo)
    End Function

    ''' <summary>
    ''' Matches the typed code, already without separators, inside the product's own code or one
    ''' of its similar codes, both stripped of the same separators.
    ''' </summary>
    Public Shared Function getBusca(Texto As String, Idioma As String) As DataTable
        Return Produtos(Idioma, "(" & SemSeparador("p.CodigoDS") & " LIKE '%' || @p1 || '%' OR EXISTS (SELECT 1 FROM Similar s WHERE s.CodigoDS = p.CodigoDS AND " & SemSeparador("s.Similar") & " LIKE '%' || @p1 || '%'))", Texto)
    End Function

    ''' <summary>
    ''' 0 stands for any value. QueryOutput gets the filter's values, which
    ''' getAplicacaoFiltroAvancado applies to the applications of the product then chosen.
    ''' </summary>
    Public Shared Function getFiltro(IdLinha As Long, IdMontadora As Long, IdModelo As Long, IdMotor As Long, Ano As Integer, AnoFinal As Integer, Idioma As String, ByRef QueryOutput As String) As DataTable
        QueryOutput = String.Join("|", IdMontadora, IdModelo, IdMotor, Ano, AnoFinal)
        Return Produtos(Idioma, "EXISTS (SELECT 1 FROM Aplicacao a WHERE a.CodigoDS = p.CodigoDS AND " & FiltroAplicacao & ") AND (@p6 = 0 OR p.IdLinha = @p6)", IdMontadora, IdModelo, IdMotor, Ano, AnoFinal, IdLinha)
    End Function

    Public Shared Function getLancamentos(Idioma As String) As DataTable
        Return Produtos(Idioma, "p.Lancamento")
    End Function

    Public Shared Function getAplicacao(CodigoDS As String, Idioma As String) As DataTable
        Return Aplicacoes(CodigoDS, Idioma, "0|0|0|0|0")
    End Function

    Public Shared Function getAplicacaoFiltroAvancado(CodigoDS As String, Idioma As String, QueryOutput As String) As DataTable
        Return Aplicacoes(CodigoDS, Idioma, QueryOutput)
    End Function

    Public Shared Function getSimilares(CodigoDS As String) As DataTable
        Return Tabela(Local, "SELECT Marca, Similar FROM Similar WHERE CodigoDS = @p0 ORDER BY Marca, Similar", CodigoDS)
    End Function

    Public Shared Function getImagens(CodigoDS As String) As DataTable
        Return Tabela(Local, "SELECT Imagem1, Imagem2, Imagem3, Imagem4 FROM Produto WHERE CodigoDS = @p0", CodigoDS)
    End Function

    Public Shared Function getImagem(CodigoDS As String) As Byte()
        Using c As SqliteConnection = Abrir(Local)
            Return Valor(c, "SELECT Imagem FROM Produto WHERE CodigoDS = @p0", CodigoDS)
        End Using
    End Function

    Public Shared Function getCaracteristica(IdAplicacao As String, Idioma As String) As DataTable
        Return Tabela(Local, "SELECT Nome_" & Sufixo(Idioma) & " AS Caracteristica, Valor FROM Caracteristica WHERE CodigoDS = @p0 ORDER BY Id", IdAplicacao)
    End Function

    Public Shared Function getRamo(Idioma As String) As DataTable
        Return Lista(Local, "Ramo", "Ramo", Idioma)
    End Function

    Public Shared Function getCountry(Idioma As String) As DataTable
        Return Lista(Local, "Pais", "Pais", Idioma)
    End Function

    Public Shared Function getState(IdPais As String, Idioma As String) As DataTable
        Return Lista(Local, "Estado", "Estado", Idioma, "IdPais", IdPais)
    End Function

    Public Shared Function getMyCompany(IdCliente As Long) As DataTable
        Return Tabela(Local, "SELECT Id, Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax FROM Empresa WHERE Id = @p0", IdCliente)
    End Function

    ''' <summary>
    ''' Changes the local company and marks it to be sent up by SINC.Up.
    ''' </summary>
    Public Shared Function set_UpdateCompany(Id As Long, Pais As String, Estado As Long, Cidade As String, Ramo As Integer, Empresa As String, Usuario As String, Email As String, Telefone As String, Fax As String) As Boolean
        Return Executar(Local, "UPDATE Empresa SET Pais = @p1, Estado = @p2, Cidade = @p3, Ramo = @p4, Empresa = @p5, Usuario = @p6, Email = @p7, Telefone = @p8, Fax = @p9, Enviado = @p10 WHERE Id = @p0",
                        Id, Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax, False) > 0
    End Function

    Public Shared Function getSMTP(ByRef smtp As String, ByRef user As String, ByRef pwd As String, ByRef porta As String, ByRef recp1 As String, ByRef recp2 As String) As Boolean
        Dim dt As DataTable = Tabela(Local, "SELECT Servidor, Usuario, Senha, Porta, Copia1, Copia2 FROM SMTP ORDER BY Id LIMIT 1")
        If dt.Rows.Count = 0 Then Return False
        With dt.Rows(0)
            smtp = .Item("Servidor").ToString
            user = .Item("Usuario").ToString
            pwd = .Item("Senha").ToString
            porta = .Item("Porta").ToString
            recp1 = .Item("Copia1").ToString
            recp2 = .Item("Copia2").ToString
        End With
        Return True
    End Function

    Public Shared Function getDepartamento(Idioma As String) As DataTable
        Return Tabela(Local, "SELECT Nome_" & Sufixo(Idioma) & " AS Departamentos, Email FROM Departamento ORDER BY 1")
    End Function

    ''' <summary>
    ''' Records a start of the program; SINC.Up sends it.
    ''' </summary>
    Public Shared Sub setClickApp()
        setClickProduto(Nothing)
    End Sub

    ''' <summary>
    ''' Records a view of the product; SINC.Up sends it.
    ''' </summary>
    Public Shared Sub setClickProduto(CodigoDS As String)
        Executar(Local, "INSERT INTO Clique (CodigoDS, Data) VALUES (@p0, @p1)", CodigoDS, Now)
    End Sub

    Public Shared Sub setLastCheck()
        Executar(Local, "INSERT OR REPLACE INTO Controle (Chave, Data) VALUES (@p0, @p1)", "UltimaVerificacao", Now)
    End Sub

    Public Shared Function getLastCheck() As DateTime
        Using c As SqliteConnection = Abrir(Local)
            Return CDate(Valor(c, "SELECT Data FROM Controle WHERE Chave = @p0", "UltimaVerificacao"))
        End Using
    End Function

    ''' <summary>
    ''' Closes the connections the provider keeps in its pool.
    ''' </summary>
    Public Shared Sub FormClose()
        SqliteConnection.ClearAllPools()
    End Sub

    ''' <summary>
    ''' The product grid: @p0 is the text of the details button, the condition's values follow.
    ''' Deleted products are left out.
    ''' </summary>
    Private Shared Function Produtos(Idioma As String, Condicao As String, ParamArray Valores() As Object) As DataTable
        Dim Todos As New List(Of Object) From {Texto(Idioma, "Detalhes", "Details", "Detalles")}
        Todos.AddRange(Valores)
        Return Tabela(Local, "SELECT p.CodigoDS, l.Nome_" & Sufixo(Idioma) & " AS Linha, p.Lancamento, p.DataLancamento, @p0 AS btnDetalhesGrid FROM Produto p LEFT JOIN Linha l ON l.Id = p.IdLinha WHERE NOT p.Deletado AND " & Condicao & " ORDER BY p.CodigoDS", Todos.ToArray)
    End Function

    ''' <summary>
    ''' The applications of a product that match the filter "maker|model|engine|year|final year",
    ''' under the column names of Language.GridColumn_* for that language.
    ''' </summary>
    Private Shared Function Aplicacoes(CodigoDS As String, Idioma As String, Filtro As String) As DataTable
        Dim Lingua As String = Sufixo(Idioma)
        Dim Nomes() As String = Texto(Idioma, "Montadora|Modelo|Motor|Combustivel|Ano|Observacao", "Maker|Model|Engine|Fuel|Year|Notes", "Fabricante|Modelo|Motor|Combustible|Año|Observación").Split("|"c)
        Dim Valores() As Long = Array.ConvertAll(Filtro.Split("|"c), Function(v) CLng(v))
        Return Tabela(Local, "SELECT a.Id, mo.Nome_" & Lingua & " AS """ & Nomes(0) & """, md.Nome_" & Lingua & " AS """ & Nomes(1) & """, mt.Nome_" & Lingua & " AS """ & Nomes(2) & """, a.Combustivel_" & Lingua & " AS """ & Nomes(3) & """, " &
                      "CASE WHEN a.AnoInicial = a.AnoFinal THEN CAST(a.AnoInicial AS TEXT) ELSE a.AnoInicial || '-' || a.AnoFinal END AS """ & Nomes(4) & """, a.Observacao_" & Lingua & " AS """ & Nomes(5) & """ " &
                      "FROM Aplicacao a JOIN Montadora mo ON mo.Id = a.IdMontadora JOIN Modelo md ON md.Id = a.IdModelo JOIN Motor mt ON mt.Id = a.IdMotor " &
                      "WHERE a.CodigoDS = @p0 AND " & FiltroAplicacao & " ORDER BY 2, 3, a.AnoInicial", CodigoDS, Valores(0), Valores(1), Valores(2), Valores(3), Valores(4))
    End Function

    ''' <summary>
    ''' The column without the separators that the search box strips from what is typed.
    ''' </summary>
    Private Shared Function SemSeparador(Coluna As String) As String
        For Each s As String In {"-", ".", ",", "/", "\", "#"}
            Coluna = "REPLACE(" & Coluna & ", '" & s & "', '')"
        Next
        Return Coluna
    End Function

    Private Shared Function Texto(Idioma As String, pt As String, en As String, es As String) As String
        Select Case Sufixo(Idioma)
            Case "en_US"
                Return en
            Case "es_ES"
                Return es
            Case Else
                Return pt
        End Select
    End Function

End Class
