' Static helpers that Windows Forms screens call, passing in their own controls, to fill combo
' boxes, grids and picture boxes from the classIntegration layer, to slide menu and filter panels
' open and shut, and to start data sync and app upgrades. Nearly every helper wraps its
' integration call in Try, logs failures through Log.setLog with a numeric code, and then leaves
' the control as it was or returns a default such as False, 0, Now or an empty table. The panel
' helpers share the two size constants below, and the open or closed state lives only in the
' panels' current sizes. Screens are swapped by hiding the extra children of pnlFiltro and
' embedding a form in it as a child control.
Imports System.Drawing
Imports System.IO

Public Class UserInterface

    ''' <summary>
    ''' Full height of the open advanced-filter panel. btnBuscaAvancada_Click and the collapse code
    ''' treat the panel as open only when its height equals this value exactly.
    ''' </summary>
    Const _Height_BuscaAvancada As Integer = 140
    ''' <summary>
    ''' Full width of the open side menu. The nested classes below read it through the enclosing
    ''' class's scope.
    ''' </summary>
    Const _Width_MenuLateral As Integer = 200

    ''' <summary>
    ''' Shared by the whole application. btnFiltrar_Click passes it to getFiltro with every filtered
    ''' search, so whatever a screen last stored here affects later searches.
    ''' </summary>
    Public Shared Property QueryOutput_Filter() As String = ""

    ''' <summary>
    ''' Helpers for the main catalogue screen: startup image loading, the maker, model, engine and
    ''' year combo chain, search and filter grids, sync calls and panel animation.
    ''' </summary>
    Public Class DSCatalog
        ''' <summary>
        ''' Grey text colour that marks the search box as showing its placeholder rather than user
        ''' input.
        ''' </summary>
        Public Shared colorMarcaDagua As Color = Color.LightGray
        ''' <summary>
        ''' Read once, when DSCatalog is first used. Both focus handlers compare against and restore
        ''' this cached text, not a fresh call to txtBusca.
        ''' </summary>
        Private Shared MarcaDagua As String = txtBusca()

        ''' <summary>
        ''' On focus, clears the box only if it still shows the placeholder, so text the user typed
        ''' survives refocusing. sender is late-bound: a sender without Text or ForeColor throws,
        ''' and the empty Catch swallows it.
        ''' </summary>
        Public Shared Sub gotfocustexto(ByVal sender As Object, ByVal e As System.EventArgs)
            Try
                If sender.text = MarcaDagua Then
                    sender.text = ""
                    sender.foreColor = Color.Black
                End If
            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' On leaving an empty box, restores the placeholder text and its grey colour, which lets
        ''' gotfocustexto recognise and clear it on the next focus.
        ''' </summary>
        Public Shared Sub lostfocustexto(ByVal sender As Object, ByVal e As System.EventArgs)
            Try
                If sender.text = "" Then
                    sender.text = MarcaDagua
                    sender.foreColor = DSCatalog.colorMarcaDagua
                End If
            Catch ex As Exception
            End Try
        End Sub

        Public Shared Function txtBusca() As String
            txtBusca = Language.txtBusca()
        End Function
        ''' <summary>
        ''' Loads the startup images and extra data into the caller's ByRef variables and returns
        ''' True, or False if an unexpected error escapes the inner handlers. If getImageLoad
        ''' throws, ds stays an empty DataSet. ds.Tables("BLOB_MKT") is then Nothing, the ReDim
        ''' throws, and the outer Catch logs code 1006 and returns False without loading any image.
        ''' </summary>
        Shared Function DSCatalog_Load(ByRef rndImagensMax As Short, _
                                        ByRef rndImagens As Short, _
                                        ByRef img() As Image, _
                                        ByRef img_Logo As Image, _
                                        ByRef img_Rodape As Image, _
                                        ByRef img_Historia As Image, _
                                        ByRef TimerEnable As Boolean, _
                                        ByRef dtDados As DataTable, _
                                        ByRef img_FaixaSobre As Image, _
                                        ByRef img_SobreDS As Image, _
                                        ByRef Idioma As String) As Boolean
            Try

                Dim Integracao As New classIntegration.Integracao

                Dim ds = New DataSet

                Try
                    ds = Integracao.getImageLoad(Idioma)
                Catch ex As Exception
                    Log.setLog(Log.Tipo.ERRO_FATAL, "UserInterface", "DSCatalog_Load", 1001, "getImageLoad", "BUG", ex.Message.Replace(";", ","))
                End Try

                ' Sizes the array to one slot per marketing row. With zero rows this is img(0 To
                ' -1), an empty array, and the loop below does nothing.
                ReDim img(0 To ds.Tables("BLOB_MKT").Rows.Count - 1)

                Dim ms As MemoryStream
                Dim Blob() As Byte

                Try
                    For i As Integer = 0 To ds.Tables("BLOB_MKT").Rows.Count - 1
                        Blob = ds.Tables("BLOB_MKT").Rows(i)("Imagem")
                        ' The stream is left open. GDI+ needs the stream behind Image.FromStream
                        ' for the image's whole life, so disposing it here would break later
                        ' drawing.
                        ms = New MemoryStream(Blob)
                        img(i) = Image.FromStream(ms)
                        Blob = Nothing
                    Next

                    ' Highest valid index, not a count. For 3 rows it is 2 and the timer is
                    ' enabled. For 1 row it is 0 and the timer stays off, since there is nothing
                    ' to rotate to. For 0 rows it is -1.
                    rndImagensMax = ds.Tables("BLOB_MKT").Rows.Count - 1
                    If rndImagensMax > 0 Then
                        TimerEnable = True
                    Else
                        TimerEnable = False
                    End If

                Catch ex As Exception
                    Log.setLog(Log.Tipo.ERRO_FATAL, "UserInterface", "DSCatalog_Load", 1002, "BLOB_MKT", "Função que descompacta as imagens do DB e associar aos img(x)", ex.Message.Replace(";", ","))
                End Try


                'RODAPÉ
                Try
                    Blob = ds.Tables("BLOB_RODAPE").Rows(0)("Imagem")
                    ms = New MemoryStream(Blob)
                    img_Rodape = Image.FromStream(ms)
                    Blob = Nothing
                Catch ex As Exception
                    Log.setLog(Log.Tipo.ERRO_FATAL, "UserInterface", "DSCatalog_Load", 1003, "BLOB_RODAPE", "Função que descompacta as imagens do DB", ex.Message.Replace(";", ","))
                End Try

                'LOGO
                Try
                    Blob = ds.Tables("BLOB_LOGO").Rows(0)("Imagem")
                    ms = New MemoryStream(Blob)
                    img_Logo = Image.FromStream(ms)
                    Blob = Nothing
                Catch ex As Exception
                    Log.setLog(Log.Tipo.ERRO_FATAL, "UserInterface", "DSCatalog_Load", 1004, "BLOB_LOGO", "Função que descompacta as imagens do DB", ex.Message.Replace(";", ","))
                End Try

                'Faixa Sobre
                Try
                    Blob = ds.Tables("BLOB_FAIXA_HISTORIA").Rows(0)("Imagem")
                    ms = New MemoryStream(Blob)
                    img_FaixaSobre = Image.FromStream(ms)
                    Blob = Nothing
                Catch ex As Exception
                    Log.setLog(Log.Tipo.ERRO_FATAL, "UserInterface", "DSCatalog_Load", 1004, "BLOB_FAIXA_HISTORIA", "Função que descompacta as imagens do DB", ex.Message.Replace(";", ","))
                End Try

                Try
                    Blob = ds.Tables("BLOB_HISTORIA").Rows(0)("Imagem")
                    ms = New MemoryStream(Blob)
                    img_SobreDS = Image.FromStream(ms)
                    Blob = Nothing
                Catch ex As Exception
                    Log.setLog(Log.Tipo.ERRO_FATAL, "UserInterface", "DSCatalog_Load", 1004, "BLOB_HISTORIA", "Função que descompacta as imagens do DB", ex.Message.Replace(";", ","))
                End Try

                ' Only drops this method's reference. The images created above still hold their
                ' own streams.
                ms = Nothing

                ' Extra data is fetched even when some images failed. On failure dtDados keeps
                ' whatever the caller passed in.
                Try
                    dtDados = Integracao.getDadosExtras()
                Catch ex As Exception
                    Log.setLog(Log.Tipo.ERRO_FATAL, "UserInterface", "DSCatalog_Load", 1005, "getDadosExtras", "Erro Recuperar Dados Extras", ex.Message.Replace(";", ","))
                End Try


                Integracao = Nothing

                Return True

            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO_FATAL, "UserInterface", "DSCatalog_Load", 1006, "DSCatalog_Load", "Erro Geral DSCatalog_Load", ex.Message.Replace(";", ","))
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Start of a cascade: the screen's selection handlers feed each chosen Id to the next
        ''' loader. Each loader binds a table whose display column is named after the list and whose
        ''' value column is Id. On failure the combo keeps its previous data source.
        ''' </summary>
        Shared Sub get_cbxLinha(ByRef cbx As ComboBox, ByRef Idioma As String)
            Try
                cbx.DataSource = classIntegration.Integracao.getLinha(Idioma)
                cbx.DisplayMember = "Linha"
                cbx.ValueMember = "Id"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1007, "get_cbxLinha", "get_cbxLinha", ex.Message.Replace(";", ","))
            End Try
        End Sub
        Shared Sub get_cbxMontadora(ByRef cbx As ComboBox, ByRef Idioma As String)
            Try
                cbx.DataSource = classIntegration.Integracao.getMontadora(Idioma)
                cbx.DisplayMember = "Montadora"
                cbx.ValueMember = "Id"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1008, "get_cbxMontadora", "get_cbxMontadora", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Reloads the model combo for the maker Id chosen in the maker combo. Any later selections
        ''' in the chain must be reloaded by the caller.
        ''' </summary>
        Shared Sub cbxMontadora_SelectedIndexChanged(ByRef cbx As ComboBox, ByVal Id As Long, ByRef Idioma As String)
            Try
                cbx.DataSource = classIntegration.Integracao.getModelo(Id, Idioma)
                cbx.DisplayMember = "Modelo"
                cbx.ValueMember = "Id"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1009, "cbxMontadora_SelectedIndexChanged", "cbxMontadora_SelectedIndexChanged", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Reloads the engine combo for the chosen model Id.
        ''' </summary>
        Shared Sub cbxModelo_SelectedIndexChanged(ByRef cbx As ComboBox, ByVal Id As Long, ByRef Idioma As String)
            Try
                cbx.DataSource = classIntegration.Integracao.getMotor(Id, Idioma)
                cbx.DisplayMember = "Motor"
                cbx.ValueMember = "Id"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1010, "cbxModelo_SelectedIndexChanged", "cbxModelo_SelectedIndexChanged", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Years are fetched by maker and model only; the engine choice is not passed. Both year
        ''' combos use Ano as display and value.
        ''' </summary>
        Shared Sub cbxMotor_SelectedIndexChanged(ByRef cbx As ComboBox, ByRef cbxAnoF As ComboBox, ByVal IdMontadora As Long, ByVal IdModelo As Long, ByRef Idioma As String)
            Try
                Dim dt As DataTable = classIntegration.Integracao.getAno(IdMontadora, IdModelo, Idioma)
                cbx.DataSource = dt
                cbx.DisplayMember = "Ano"
                cbx.ValueMember = "Ano"

                ' A separate copy is bound to the end-year combo. Two combos bound to the same
                ' table on one form share a binding position, so choosing a start year would also
                ' move the end year.
                cbxAnoF.DataSource = dt.Copy
                cbxAnoF.DisplayMember = "Ano"
                cbxAnoF.ValueMember = "Ano"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1011, "cbxMotor_SelectedIndexChanged", "cbxMotor_SelectedIndexChanged", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' Runs the downward sync and then records the check time. setLastCheck has its own Try, so
        ''' a failure to record is logged as 1012 without hiding a sync that succeeded. A sync that
        ''' throws skips the record and is logged as 1013.
        ''' </summary>
        Shared Sub LDBUpdate(ByRef _Stop As Boolean)
            Try

                Dim SINC As New classIntegration.SINC.Down
                ' _Stop is passed on ByRef, so CheckUpdate can read or change the caller's flag
                ' while it works.
                SINC.CheckUpdate(_Stop)
                SINC = Nothing

                Try
                    classIntegration.Integracao.setLastCheck()
                Catch ex As Exception
                    Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1012, "LDBUpdate", "WELRITIX.classIntegration.Integracao.setLastCheck()", ex.Message.Replace(";", ","))
                End Try

            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1013, "LDBUpdate", " WELRITIX.classIntegration.SINC.Down", ex.Message.Replace(";", ","))
            End Try

        End Sub
        ''' <summary>
        ''' Upward counterpart of LDBUpdate. It does not record a last-check time.
        ''' </summary>
        Shared Sub DBUpdate(ByRef _Stop As Boolean)
            Try
                Dim SINC As New classIntegration.SINC.Up
                SINC.CheckUpdate(_Stop)
                SINC = Nothing

            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1014, "DBUpdate", "WELRITIX.classIntegration.SINC.Up", ex.Message.Replace(";", ","))
            End Try
        End Sub
        Shared Sub setClickAPP()
            Try
                classIntegration.Integracao.setClickApp()

            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1015, "setClickAPP", "WELRITIX.classIntegration.Integracao.setClickApp()", ex.Message.Replace(";", ","))
            End Try
        End Sub
        Shared Sub setDeleted()
            Try
                Dim SINC As New classIntegration.SINC.Deleted
                SINC.setDelete()
                SINC = Nothing
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1900, "setDeleted", "WELRITIX.classIntegration.SINC.Deleted.setDeleted()", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' Strips the characters - . , / \ # from the typed text before searching. For example,
        ''' "AB-12.3/4" is sent as "AB1234", so part codes match however they were punctuated. On
        ''' failure the grid keeps its previous rows.
        ''' </summary>
        Public Shared Sub txtBusca_KeyUp(ByRef dgv As DataGridView, _
                                         ByVal Texto As String, _
                                         ByRef Idioma As String)
            Try
                dgv.DataSource = classIntegration.Integracao.getBusca(Texto.Replace("-", "").Replace(".", "").Replace(",", "").Replace("/", "").Replace("\", "").Replace("#", ""), Idioma)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1016, "txtBusca_KeyUp", "WELRITIX.classIntegration.Integracao.getBusca", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' Filtered search by line, maker, model, engine and year range, combined with the shared
        ''' QueryOutput_Filter string.
        ''' </summary>
        Shared Sub btnFiltrar_Click(ByRef dgv As DataGridView, ByVal IdLinha As Long, ByVal IdMontadora As Long, ByVal IdModelo As Long, ByVal IdMotor As Long, ByVal Ano As Integer, ByVal AnoFinal As Integer, ByRef Idioma As String)
            Try
                dgv.DataSource = classIntegration.Integracao.getFiltro(IdLinha, IdMontadora, IdModelo, IdMotor, Ano, AnoFinal, Idioma, QueryOutput_Filter)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1017, "btnFiltrar_Click", "WELRITIX.classIntegration.Integracao.getFiltro", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Overload told apart only by its signature. It binds the grid to getLancamentos and
        ''' ignores the filter values.
        ''' </summary>
        Shared Sub btnFiltrar_Click(ByRef dgv As DataGridView, ByRef Idioma As String, ByVal Lancamento As Boolean)
            Try
                dgv.DataSource = classIntegration.Integracao.getLancamentos(Idioma)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1017, "btnFiltrar_Click", "WELRITIX.classIntegration.Integracao.getFiltro", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' An empty QueryOutput selects the plain application lookup; any other value selects the
        ''' advanced-filter lookup with that string. If QueryOutput is Nothing, .Equals throws, the
        ''' error is logged as 1018 and the grid is unchanged.
        ''' </summary>
        Shared Sub dgvFiltro_CellContentClick(ByRef dgv As DataGridView, ByVal CodigoDS As String, ByRef Idioma As String, ByRef QueryOutput As String)
            Try
                If QueryOutput.Equals(String.Empty) Then
                    dgv.DataSource = classIntegration.Integracao.getAplicacao(CodigoDS, Idioma)
                Else
                    dgv.DataSource = classIntegration.Integracao.getAplicacaoFiltroAvancado(CodigoDS, Idioma, QueryOutput)
                End If
                dgv.Refresh()
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1018, "dgvFiltro_CellContentClick", "WELRITIX.classIntegration.Integracao.getAplicacao", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' Binds the grid to the parts similar to CodigoDS. Errors are logged as 1019 and the grid
        ''' keeps its rows.
        ''' </summary>
        Shared Sub Detalhes(ByRef dgv As DataGridView, ByVal CodigoDS As String)
            Try
                dgv.DataSource = classIntegration.Integracao.getSimilares(CodigoDS)
                dgv.Refresh()
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1019, "Detalhes", "WELRITIX.classIntegration.Integracao.getSimilares", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' Fills four picture boxes from a single-row table with one image column per box. If
        ''' getImagens throws, dt remains the empty table created here, Rows.Count is 0 and nothing
        ''' is shown.
        ''' </summary>
        Shared Sub get_img(ByRef pic1 As PictureBox, ByRef pic2 As PictureBox, ByRef pic3 As PictureBox, ByRef pic4 As PictureBox, ByVal CodigoDS As String)

            Dim dt As New DataTable

            Try
                dt = classIntegration.Integracao.getImagens(CodigoDS)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1020, "get_img", "WELRITIX.classIntegration.Integracao.getImagens", ex.Message.Replace(";", ","))
            End Try

            Try
                ' Anything other than exactly one row, including none, leaves all four boxes
                ' untouched.
                If dt.Rows.Count = 1 Then
                    Dim img(0 To dt.Columns.Count - 1) As Image
                    Dim ms As MemoryStream
                    Dim Blob() As Byte


                    For i As Integer = 0 To dt.Columns.Count - 1
                        ' A null column is shown as the built-in error image, so one missing
                        ' picture does not hide the others.
                        If Not IsDBNull(dt.Rows(0)(i)) Then
                            Blob = dt.Rows(0)(i)
                            ms = New MemoryStream(Blob)
                            img(i) = Image.FromStream(ms)
                            Blob = Nothing
                        Else
                            img(i) = My.Resources.imgErro
                        End If
                    Next

                    ' Boxes are filled in order. With only 3 columns, pic1 to pic3 are set, img(3)
                    ' throws, the error is logged as 1021 and pic4 keeps its old image. Columns
                    ' past the fourth are decoded but never shown.
                    pic1.Image = img(0)
                    pic1.SizeMode = PictureBoxSizeMode.Zoom
                    pic2.Image = img(1)
                    pic2.SizeMode = PictureBoxSizeMode.Zoom
                    pic3.Image = img(2)
                    pic3.SizeMode = PictureBoxSizeMode.Zoom
                    pic4.Image = img(3)
                    pic4.SizeMode = PictureBoxSizeMode.Zoom
                End If
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1021, "get_img", "For, preenchendo as imagens nos PICs", ex.Message.Replace(";", ","))
            End Try

        End Sub
        ''' <summary>
        ''' Shows one enlarged image. A Nothing blob or any decoding error shows the error image
        ''' instead; errors here are not logged. SizeMode is only set to Zoom on success, so the
        ''' error image keeps the box's current mode.
        ''' </summary>
        Shared Sub get_imgZoom(ByRef pic1 As PictureBox, ByVal CodigoDS As String)
            Try

                Dim Blob() As Byte

                Blob = classIntegration.Integracao.getImagem(CodigoDS)

                If Not Blob Is Nothing Then
                    Dim ms As MemoryStream
                    ms = New MemoryStream(Blob)
                    pic1.Image = Image.FromStream(ms)
                    pic1.SizeMode = PictureBoxSizeMode.Zoom
                    Blob = Nothing
                Else
                    pic1.Image = My.Resources.imgErro
                End If
                Blob = Nothing
            Catch ex As Exception
                pic1.Image = My.Resources.imgErro
            End Try


        End Sub

        ''' <summary>
        ''' No Try here, so exceptions from the integration layer reach the calling form.
        ''' </summary>
        Shared Sub FormClose()
            classIntegration.Integracao.FormClose()
        End Sub

        ''' <summary>
        ''' Toggles the advanced-filter panel in steps of 20 pixels. Application.DoEvents repaints
        ''' between steps, and it also lets other queued events, including another click, run before
        ''' the animation ends.
        ''' </summary>
        Shared Sub btnBuscaAvancada_Click(ByRef pnlFiltroAvancado As Panel, ByRef btnBuscaAvancada As Button)
            Try
                ' Open means exactly 140 pixels. Any other height, such as a panel stopped midway
                ' at 60, is treated as closed and expanded.
                If pnlFiltroAvancado.Height = _Height_BuscaAvancada Then
                    ' Collapsing from 140 in steps of 20 takes 7 steps and ends at exactly 0.
                    While pnlFiltroAvancado.Height > 0
                        pnlFiltroAvancado.Height -= 20
                        Application.DoEvents()
                    End While
                    btnBuscaAvancada.Image = My.Resources.SetaBaixoDupla_23x23
                    Exit Sub
                End If

                While pnlFiltroAvancado.Height < _Height_BuscaAvancada
                    pnlFiltroAvancado.Height += 20
                    Application.DoEvents()
                End While
                ' Under Mono a screen shown in pnlFiltro after the panel covers it: the panel, first
                ' among its siblings and now with a height, is raised when it is shown again. Mono
                ' also gives the closed panel 1 pixel, so the steps can end at 141.
                pnlFiltroAvancado.BringToFront()
                pnlFiltroAvancado.Hide()
                pnlFiltroAvancado.Show()
                ' Clamps the height back to exactly 140, so the equality test above recognises the
                ' panel as open on the next click.
                pnlFiltroAvancado.Height = _Height_BuscaAvancada

                btnBuscaAvancada.Image = My.Resources.SetaBaixoDupla_23x23_Reverso
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog-Button", 1022, "btnBuscaAvancada_Click", "btnBuscaAvancada_Click", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Toggles the side menu in steps of 40 pixels: 0 to 200 in 5 steps, and the same back
        ''' down. There is no clamp after expanding, so a start width off a multiple of 40, such as
        ''' 10, ends at 210.
        ''' </summary>
        Shared Sub btnMenu_Click(ByRef pnlMenuLateral As Panel)
            Try
                If pnlMenuLateral.Width < _Width_MenuLateral Then
                    ' Shown again so that, under Mono, it comes above the screen in pnlFiltro.
                    pnlMenuLateral.Hide()
                    pnlMenuLateral.Show()
                    While pnlMenuLateral.Width < _Width_MenuLateral
                        pnlMenuLateral.Width += 40
                        Application.DoEvents()
                    End While
                    Exit Sub
                End If

                While pnlMenuLateral.Width > 0
                    pnlMenuLateral.Width -= 40
                    Application.DoEvents()
                End While
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog-Button", 1023, "btnMenu_Click", "btnMenu_Click", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Collapses the side menu in steps of 40. Other handlers call it before showing a new
        ''' screen. Errors are swallowed without logging.
        ''' </summary>
        Shared Sub btnRecolheMenuLateral_Click(ByRef pnlMenuLateral As Panel)
            Try
                While pnlMenuLateral.Width > 0
                    pnlMenuLateral.Width -= 40
                    Application.DoEvents()
                End While
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Collapses the advanced-filter panel without checking whether it is open, then resets the
        ''' button to the "open" arrow.
        ''' </summary>
        Shared Sub RecolheFiltroAvancado(ByRef pnlFiltroAvancado As Panel, ByRef btnBuscaAvancada As Button)
            Try
                While pnlFiltroAvancado.Height > 0
                    pnlFiltroAvancado.Height -= 20
                    Application.DoEvents()
                End While
                btnBuscaAvancada.Image = My.Resources.SetaBaixoDupla_23x23
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Swaps the content of pnlFiltro: hides every child from index 2 upward, leaving the first
        ''' two in collection order visible, embeds frm, then collapses the menu.
        ''' </summary>
        Shared Sub btnMenuLateral_Click(ByRef pnlMenuLateral As Panel, ByRef pnlFiltro As Panel, ByRef frm As Form)
            Try
                If pnlFiltro.Controls.Count > 2 Then
                    For i As Integer = 2 To pnlFiltro.Controls.Count - 1 Step 1
                        pnlFiltro.Controls.Item(i).Hide()
                    Next
                End If

                ' TopLevel must be turned off before Parent is set, because Windows Forms refuses
                ' to add a top-level form as a child control.
                frm.TopLevel = False
                frm.Parent = pnlFiltro
                frm.Show()

                btnRecolheMenuLateral_Click(pnlMenuLateral)

            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog-Button", 1025, "btnMenuLateral_Click", "btnMenuLateral_Click", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' Returns to the home view by hiding the extra children of pnlFiltro and collapsing both
        ''' panels. The menu steps by 50, from 200 through 150, 100 and 50 to 0; the filter panel
        ''' steps by 40, from 140 through 100, 60 and 20 until it is no longer positive.
        ''' </summary>
        Shared Sub btnHome_Click(ByRef pnlMenuLateral As Panel, ByRef pnlFiltroAvancado As Panel, ByRef btnBuscaAvancada As Button, ByRef pnlFiltro As Panel)
            Try

                If pnlFiltro.Controls.Count > 2 Then
                    For i As Integer = 2 To pnlFiltro.Controls.Count - 1 Step 1
                        pnlFiltro.Controls.Item(i).Hide()
                    Next
                End If

                ' The menu is collapsed only if fully open (200 or wider); a menu stopped partway
                ' keeps its width.
                If pnlMenuLateral.Width >= _Width_MenuLateral Then
                    While pnlMenuLateral.Width > 0
                        pnlMenuLateral.Width -= 50
                        Application.DoEvents()
                    End While
                End If


                ' As elsewhere, only a panel at exactly 140 is collapsed, and only then is the
                ' arrow image reset.
                If pnlFiltroAvancado.Height = _Height_BuscaAvancada Then
                    While pnlFiltroAvancado.Height > 0
                        pnlFiltroAvancado.Height -= 40
                        Application.DoEvents()
                    End While
                    btnBuscaAvancada.Image = My.Resources.SetaBaixoDupla_23x23
                End If

                ' The hide pass runs again after the animations, whose DoEvents calls let other
                ' handlers run in between.
                If pnlFiltro.Controls.Count > 2 Then
                    For i As Integer = 2 To pnlFiltro.Controls.Count - 1 Step 1
                        pnlFiltro.Controls.Item(i).Hide()
                    Next
                End If

            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog-Button", 1026, "btnHome_Click", "btnHome_Click", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' Shows the search-results form inside pnlFiltro, then focuses its grid and closes both
        ''' panels.
        ''' </summary>
        Shared Sub btnFiltrar_Click(ByRef pnlMenuLateral As Panel, ByRef pnlFiltroAvancado As Panel, ByRef btnBuscaAvancada As Button, ByRef pnlFiltro As Panel, ByRef frm As Form)
            Try
                btnRecolheMenuLateral_Click(pnlMenuLateral)

                If pnlFiltro.Controls.Count > 2 Then
                    For i As Integer = 2 To pnlFiltro.Controls.Count - 1 Step 1
                        pnlFiltro.Controls.Item(i).Hide()
                    Next
                End If

                frm.TopLevel = False
                frm.Parent = pnlFiltro
                frm.Show()

                pnlFiltro.Focus()
                ' Looks up a child named DSCatalog_Busca and its grid dgvFiltro by name. If either
                ' is missing, the lookup returns Nothing, the Focus call throws, the error is
                ' logged as 1027 and the panel collapse below is skipped.
                pnlFiltro.Controls.Item("DSCatalog_Busca").Controls.Item("dgvFiltro").Focus()


                If pnlMenuLateral.Width >= _Width_MenuLateral Then
                    While pnlMenuLateral.Width > 0
                        pnlMenuLateral.Width -= 50
                        Application.DoEvents()
                    End While
                End If


                If pnlFiltroAvancado.Height = _Height_BuscaAvancada Then
                    While pnlFiltroAvancado.Height > 0
                        pnlFiltroAvancado.Height -= 40
                        Application.DoEvents()
                    End While
                    btnBuscaAvancada.Image = My.Resources.SetaBaixoDupla_23x23
                End If
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog-Button", 1027, "btnFiltrar_Click", "btnFiltrar_Click", ex.Message.Replace(";", ","))
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Helpers for the search-results screen.
    ''' </summary>
    Public Class DSCatalog_Busca

        ''' <summary>
        ''' Same sequence as DSCatalog.btnFiltrar_Click without the grid focus: collapse the menu,
        ''' hide the extra children of pnlFiltro, embed frm, then close any fully open panel.
        ''' </summary>
        Shared Sub btnExpandirDetalhes_Click(ByRef pnlMenuLateral As Panel, ByRef pnlFiltroAvancado As Panel, ByRef btnBuscaAvancada As Button, ByRef pnlFiltro As Panel, ByRef frm As Form)
            Try
                DSCatalog.btnRecolheMenuLateral_Click(pnlMenuLateral)

                If pnlFiltro.Controls.Count > 2 Then
                    For i As Integer = 2 To pnlFiltro.Controls.Count - 1 Step 1
                        pnlFiltro.Controls.Item(i).Hide()
                    Next
                End If


                frm.TopLevel = False
                frm.Parent = pnlFiltro
                frm.Show()

                If pnlMenuLateral.Width >= _Width_MenuLateral Then
                    While pnlMenuLateral.Width > 0
                        pnlMenuLateral.Width -= 50
                        Application.DoEvents()
                    End While
                End If


                If pnlFiltroAvancado.Height = _Height_BuscaAvancada Then
                    While pnlFiltroAvancado.Height > 0
                        pnlFiltroAvancado.Height -= 40
                        Application.DoEvents()
                    End While
                    btnBuscaAvancada.Image = My.Resources.SetaBaixoDupla_23x23
                End If
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Busca", 1028, "btnExpandirDetalhes_Click", "btnExpandirDetalhes_Click", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' Forwards a product click for CodigoDS to the integration layer. Errors are logged as
        ''' 1029 and go no further.
        ''' </summary>
        Public Shared Sub setClickProduto(ByVal CodigoDS As String)
            Try
                classIntegration.Integracao.setClickProduto(CodigoDS)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Busca", 1029, "setClickProduto", "WELRITIX.classIntegration.Integracao.setClickProduto", ex.Message.Replace(";", ","))
            End Try
        End Sub

    End Class
    ''' <summary>
    ''' Helpers for the product-detail screen.
    ''' </summary>
    Public Class DSCatalog_Busca_Detalhes

        ''' <summary>
        ''' Same screen swap as btnExpandirDetalhes_Click, but it calls DoEvents after each hide and
        ''' after showing frm, so the screen repaints during the swap. The menu is collapsed only
        ''' after the new form is visible.
        ''' </summary>
        Shared Sub btnMail_Click(ByRef pnlMenuLateral As Panel, ByRef pnlFiltroAvancado As Panel, ByRef btnBuscaAvancada As Button, ByRef pnlFiltro As Panel, ByRef frm As Form)
            Try
                If pnlFiltro.Controls.Count > 2 Then
                    For i As Integer = 2 To pnlFiltro.Controls.Count - 1 Step 1
                        pnlFiltro.Controls.Item(i).Hide()
                        Application.DoEvents()
                    Next
                End If

                frm.TopLevel = False
                frm.Parent = pnlFiltro
                frm.Show()

                Application.DoEvents()
                DSCatalog.btnRecolheMenuLateral_Click(pnlMenuLateral)

                If pnlMenuLateral.Width >= _Width_MenuLateral Then
                    While pnlMenuLateral.Width > 0
                        pnlMenuLateral.Width -= 50
                        Application.DoEvents()
                    End While
                End If


                If pnlFiltroAvancado.Height = _Height_BuscaAvancada Then
                    While pnlFiltroAvancado.Height > 0
                        pnlFiltroAvancado.Height -= 40
                        Application.DoEvents()
                    End While
                    btnBuscaAvancada.Image = My.Resources.SetaBaixoDupla_23x23
                End If
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Busca_Detalhes", 1030, "btnMail_Click", "btnMail_Click", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Builds one line per characteristic row, name then value separated by a space, each
        ''' ending in CRLF; for example the rows (Diameter, 25mm) and (Length, 80mm) give "Diameter
        ''' 25mm" and "Length 80mm" on two lines. An empty table gives "". On error, the lines built
        ''' so far are returned.
        ''' </summary>
        Public Shared Function getCaracteristica(ByRef IdAplicacao As String, ByRef Idioma As String) As String
            Dim Saida As String = ""
            Try
                For Each drTMP As DataRow In classIntegration.Integracao.getCaracteristica(IdAplicacao, Idioma).Rows
                    Saida &= drTMP.Item("Caracteristica").ToString & " " & drTMP.Item("Valor").ToString & vbCrLf
                Next
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Busca_Detalhes", 1031, "getCaracteristica", "getCaracteristica", ex.Message.Replace(";", ","))
            End Try
            Return Saida
        End Function
    End Class
    ''' <summary>
    ''' Helpers for the company registration screen. They bind ramo, country and state combos and
    ''' read and save company data through the integration layer.
    ''' </summary>
    Public Class DSCatalog_Cadastro

        Public Shared Sub cbxRamo(ByRef cbx As ComboBox, ByRef Idioma As String)
            Try
                cbx.DataSource = classIntegration.Integracao.getRamo(Idioma)
                cbx.DisplayMember = "Ramo"
                cbx.ValueMember = "Id"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Cadastro", 1032, "cbxRamo", "cbxRamo", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Country combo uses Pais as display and Id as value. The selected value is what a screen
        ''' passes to cbxEstado_SelectionChangeCommitted to load states.
        ''' </summary>
        Public Shared Sub cbxPais(ByRef cbx As ComboBox, ByRef Idioma As String)
            Try
                cbx.DataSource = classIntegration.Integracao.getCountry(Idioma)
                cbx.DisplayMember = "Pais"
                cbx.ValueMember = "Id"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Cadastro", 1033, "cbxPais", "cbxPais", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Loads the states for the country Id into the state combo. On failure the combo keeps its
        ''' previous list.
        ''' </summary>
        Public Shared Sub cbxEstado_SelectionChangeCommitted(ByRef cbx As ComboBox, ByVal Id As String, ByRef Idioma As String)
            Try
                cbx.DataSource = classIntegration.Integracao.getState(Id, Idioma)
                cbx.DisplayMember = "Estado"
                cbx.ValueMember = "Id"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Cadastro", 1034, "cbxEstado_SelectionChangeCommitted", "cbxEstado_SelectionChangeCommitted", ex.Message.Replace(";", ","))
            End Try
        End Sub

        ''' <summary>
        ''' On failure returns an empty table rather than Nothing, so callers can read Rows without
        ''' a null check.
        ''' </summary>
        Public Shared Function getMyCompany(ByVal IdCliente As Long) As DataTable
            Try
                Return classIntegration.Integracao.getMyCompany(IdCliente)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Cadastro", 1035, "getMyCompany", "getMyCompany", ex.Message.Replace(";", ","))
                Return New DataTable
            End Try
        End Function

        ''' <summary>
        ''' Sends the company record through an upward-sync object. An exception becomes False after
        ''' logging, so False covers both a refusal and an error.
        ''' </summary>
        Public Shared Function setCompany(ByVal IdCompany As Long, ByVal Pais As String, ByVal Estado As Long,
                                          ByVal Cidade As String, ByVal Ramo As Integer, ByVal Empresa As String, _
                                          ByVal Usuario As String, ByVal Email As String, ByVal Telefone As String, Fax As String) As Boolean

            Try
                Dim Up As New classIntegration.SINC.Up
                Return Up.setCompany(IdCompany, Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Cadastro", 1036, "setCompany", "setCompany", ex.Message.Replace(";", ","))
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Validates in this order: country, state, city, ramo, user name. The first failure shows
        ''' its localised message and returns False without saving. Empresa, Email, Telefone and Fax
        ''' are not checked. -1 marks an unchosen state or ramo. There is no Try, so exceptions from
        ''' set_UpdateCompany reach the caller.
        ''' </summary>
        Public Shared Function set_UpdateCompany(ByRef Id As Long, _
                                          ByRef Pais As String, _
                                          ByRef Estado As Long, _
                                          ByRef Cidade As String, _
                                          ByRef Ramo As Integer, _
                                          ByRef Empresa As String, _
                                          ByRef Usuario As String, _
                                          ByRef Email As String, _
                                          ByRef Telefone As String, _
                                          ByRef Fax As String) As Boolean
            If Pais = "" Then
                MsgBox(Language.MsgBox_btnProximo_Click_cbxPais, MsgBoxStyle.Exclamation)
                Return False
            End If
            If Estado = -1 Then
                MsgBox(Language.MsgBox_btnProximo_Click_cbxEstado, MsgBoxStyle.Exclamation)
                Return False
            End If
            If Cidade = "" Then
                MsgBox(Language.MsgBox_btnProximo_Click_txtCidade, MsgBoxStyle.Exclamation)
                Return False
            End If
            If Ramo = -1 Then
                MsgBox(Language.MsgBox_btnProximo_Click_cbxRamo, MsgBoxStyle.Exclamation)
                Return False
            End If
            If Usuario = "" Then
                MsgBox(Language.MsgBox_btnProximo_Click_txtNomeUsuario, MsgBoxStyle.Exclamation)
                Return False
            End If

            Return classIntegration.Integracao.set_UpdateCompany(Id, Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax)

        End Function
    End Class
    ''' <summary>
    ''' Helpers for the send-mail screen: placeholder handling for its sender and message boxes,
    ''' SMTP settings and department list.
    ''' </summary>
    Public Class DSCatalog_SendMail

        Public Shared colorMarcaDagua As Color = Color.LightGray

        ''' <summary>
        ''' Unlike DSCatalog.gotfocustexto, there is no placeholder check: the box is cleared on
        ''' every focus, whatever it holds.
        ''' </summary>
        Public Shared Sub gotfocustexto(ByVal sender As Object, ByVal e As System.EventArgs)
            Try

                sender.text = ""
                sender.foreColor = Color.Black

            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Restores the sender placeholder. It calls txtDe each time, so the text follows the
        ''' current language.
        ''' </summary>
        Public Shared Sub lostfocustexto(ByVal sender As Object, ByVal e As System.EventArgs)
            Try
                If sender.text = "" Then
                    sender.text = txtDe()
                    sender.foreColor = DSCatalog_SendMail.colorMarcaDagua
                End If
            Catch ex As Exception
            End Try

        End Sub
        ''' <summary>
        ''' Same as lostfocustexto but for the message box, using the message placeholder.
        ''' </summary>
        Public Shared Sub lostfocustextoMsg(ByVal sender As Object, ByVal e As System.EventArgs)
            Try
                If sender.text = "" Then
                    sender.text = txtMensagem()
                    sender.foreColor = DSCatalog_SendMail.colorMarcaDagua
                End If
            Catch ex As Exception
            End Try
        End Sub

        Public Shared Function txtDe() As String
            txtDe = Language.txtDe()
        End Function
        Public Shared Function txtMensagem() As String
            txtMensagem = Language.txtMensagem()
        End Function

        ''' <summary>
        ''' The ByRef strings are filled by the integration layer. On an exception they keep
        ''' whatever has been written so far and False is returned.
        ''' </summary>
        Shared Function getSMTP(ByRef smtp As String, ByRef user As String, ByRef pwd As String, ByRef porta As String, ByRef recp1 As String, ByRef recp2 As String) As Boolean
            Try
                Return classIntegration.Integracao.getSMTP(smtp, user, pwd, porta, recp1, recp2)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_SendMail", 1037, "getSMTP", "getSMTP", ex.Message.Replace(";", ","))
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Binds department names for display and their e-mail addresses as values, so
        ''' SelectedValue gives the recipient address.
        ''' </summary>
        Shared Sub get_cbxDepartamentos(ByRef cbx As ComboBox, ByRef Idioma As String)
            Try
                cbx.DataSource = classIntegration.Integracao.getDepartamento(Idioma)
                cbx.DisplayMember = "Departamentos"
                cbx.ValueMember = "Email"
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog", 1044, "get_cbxDepartamentos", "get_cbxDepartamentos", ex.Message.Replace(";", ","))
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Helpers for the about screen.
    ''' </summary>
    Public Class DSCatalog_SobreApp
        ''' <summary>
        ''' Returns Now when the lookup fails, so a failed read looks like a check made just now.
        ''' </summary>
        Public Shared Function getLastCheck() As DateTime
            Try
                Return classIntegration.Integracao.getLastCheck()
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_SobreApp", 1038, "getLastCheck", "WELRITIX.classIntegration.Integracao.getLastCheck", ex.Message.Replace(";", ","))
                Return Now
            End Try
        End Function
    End Class

    Public Class DSCatalog_SobreDS


    End Class

    ''' <summary>
    ''' Helpers for upgrading the application.
    ''' </summary>
    Public Class DSCatalog_Update
        ''' <summary>
        ''' Asks the integration layer for an upgrade and, if the user agrees, acts by UpdateMODE.
        ''' Mode 0 opens the download link. Modes 1 and 2 start the auto-updater and set MeClose
        ''' True, telling the caller to close the app. Any other mode, a No answer or no upgrade
        ''' leaves MeClose False.
        ''' </summary>
        Shared Sub getUpgrade(ByRef VersaoAtual As String, ByRef Idioma As String, ByRef MeClose As Boolean)

            Dim LinkUPG As String = ""
            Dim MSG As String = ""
            Dim Versao As String = ""
            Dim hashMD5APP As String = ""
            Dim NAM As String = ""
            Dim PWD As Boolean
            Dim SRV As String = ""
            Dim PAST As String = ""
            Dim IdAppUpdate As Long
            Dim UpdateMODE As Integer


            ' Reset first so that every early exit, including the logged error path, reports that
            ' the app should stay open.
            MeClose = False

            Dim U As New classIntegration.SINC.Update
            Try
                If U.getUpgrade(VersaoAtual, IdAppUpdate, LinkUPG, MSG, Idioma, UpdateMODE, Versao, hashMD5APP, NAM, PWD, SRV, PAST) Then
                    If Not IsNothing(LinkUPG) Then
                        Dim ALink As String = vbCrLf & vbCrLf & "Link: " & LinkUPG
                        Dim AMSG As String = Language.Msg_getUpgrade & vbCrLf & vbCrLf & MSG

                        ' Only mode 0 shows the link in the dialog, because only mode 0 makes the
                        ' user download it.
                        If UpdateMODE = 0 Then
                            AMSG &= ALink
                        End If

                        If MsgBox(AMSG, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Select Case UpdateMODE
                                Case 0
                                    Dim uriUPG As Uri = Nothing
                                    ' Only an absolute http or https address is opened, through
                                    ' the default handler. Any other scheme or a malformed link is
                                    ' dropped silently, and MeClose stays False.
                                    If Uri.TryCreate(LinkUPG, UriKind.Absolute, uriUPG) AndAlso _
                                       (uriUPG.Scheme = Uri.UriSchemeHttp OrElse uriUPG.Scheme = Uri.UriSchemeHttps) Then
                                        Process.Start(uriUPG.AbsoluteUri)
                                    End If

                                Case 1
                                    ' Pipe-separated fields in this order: mode, version, hash,
                                    ' NAM, PWD, SRV, PAST, this program's path, update id. PWD is
                                    ' a Boolean and becomes "True" or "False". A "|" inside any
                                    ' field would shift the fields after it.
                                    Dim MSGCRIPT As String = UpdateMODE & "|" & Versao & "|" & hashMD5APP & "|" & NAM & "|" & PWD & "|" & SRV & "|" & PAST & "|" & My.Application.Info.DirectoryPath & "\DS-Catalog.exe|" & IdAppUpdate

                                    ' The string is sent as Base64 of its UTF-8 bytes. Base64
                                    ' contains no spaces or quotes, so the whole message reaches
                                    ' the updater as a single command-line argument.
                                    Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(MSGCRIPT)

                                    ' Starts the updater from the per-user application data folder
                                    ' if it is already there; otherwise it is first copied from
                                    ' the Install folder beside the program.
                                    If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe") Then
                                        Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe", Convert.ToBase64String(bytes))
                                        MeClose = True
                                    Else
                                        Try
                                            ' File.Copy overwrites an existing target but does not
                                            ' create the WELRITIX_DSCatalog folder. A failure here
                                            ' leaves MeClose False, and the catalogue keeps
                                            ' running.
                                            System.IO.File.Copy(My.Application.Info.DirectoryPath & "\Install\DS-CatalogAutoUpdate.exe", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe", True)
                                            Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe", Convert.ToBase64String(bytes))

                                            MeClose = True
                                        Catch ex As Exception
                                            MeClose = False
                                        End Try

                                    End If
                                ' Same launch as mode 1; only the mode field at the start of the
                                ' message differs.
                                Case 2
                                    Dim MSGCRIPT As String = UpdateMODE & "|" & Versao & "|" & hashMD5APP & "|" & NAM & "|" & PWD & "|" & SRV & "|" & PAST & "|" & My.Application.Info.DirectoryPath & "\DS-Catalog.exe|" & IdAppUpdate

                                    Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(MSGCRIPT)

                                    If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe") Then
                                        Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe", Convert.ToBase64String(bytes))
                                        MeClose = True
                                    Else
                                        Try
                                            ' As in mode 1, a failed copy or start leaves MeClose
                                            ' False and is not logged.
                                            System.IO.File.Copy(My.Application.Info.DirectoryPath & "\Install\DS-CatalogAutoUpdate.exe", Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe", True)

                                            Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\WELRITIX_DSCatalog\DS-CatalogAutoUpdate.exe", Convert.ToBase64String(bytes))

                                            MeClose = True
                                        Catch ex As Exception
                                            MeClose = False
                                        End Try

                                    End If
                            End Select


                        End If
                    End If
                End If
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Update", 1039, "getUpgrade", "WELRITIX.classIntegration.SINC.Update : x.getUpgrade", ex.Message.Replace(";", ","))
            End Try
        End Sub
        ''' <summary>
        ''' Reports the installed version for the company. Every error is swallowed, so the caller
        ''' gets no sign of failure.
        ''' </summary>
        Shared Sub setAppVersionInstall(ByVal IdCompany As Long, ByVal VersionAPP As String)
            Try
                Dim I As New classIntegration.Install
                I.setVersionApp(IdCompany, VersionAPP)
                I = Nothing

            Catch ex As Exception

            End Try
        End Sub
    End Class
    ''' <summary>
    ''' Helpers for the first-install registration screen. They work like the DSCatalog_Cadastro
    ''' ones but go through a new classIntegration.Install object for each call.
    ''' </summary>
    Public Class DSCatalog_Install

        Shared Sub cbxRamo(ByRef cbx As ComboBox, ByRef Idioma As String)
            Try
                Dim I As New classIntegration.Install
                cbx.DataSource = I.getRamo(Idioma)
                cbx.DisplayMember = "Ramo"
                cbx.ValueMember = "Id"
                I = Nothing
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Install", 1040, "cbxRamo", "cbxRamo", ex.Message.Replace(";", ","))
            End Try
        End Sub

        Shared Sub cbxPais(ByRef cbx As ComboBox, ByRef Idioma As String)
            Try
                Dim I As New classIntegration.Install
                cbx.DataSource = I.getCountry(Idioma)
                cbx.DisplayMember = "Pais"
                cbx.ValueMember = "Id"
                I = Nothing
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Install", 1041, "cbxPais", "cbxPais", ex.Message.Replace(";", ","))
            End Try
        End Sub
        Shared Sub cbxEstado_SelectionChangeCommitted(ByRef cbx As ComboBox, ByVal Id As String, ByRef Idioma As String)
            Try
                Dim I As New classIntegration.Install
                cbx.DataSource = I.getState(Id, Idioma)
                cbx.DisplayMember = "Estado"
                cbx.ValueMember = "Id"
                I = Nothing
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Install", 1042, "cbxEstado_SelectionChangeCommitted", "cbxEstado_SelectionChangeCommitted", ex.Message.Replace(";", ","))
            End Try
        End Sub


        ''' <summary>
        ''' Returns the new company id, or 0 after logging if the call throws, so callers can treat
        ''' 0 as "not registered".
        ''' </summary>
        Public Shared Function setCompany(ByVal Pais As String, ByVal Estado As Long, _
                                    ByVal Cidade As String, ByVal Ramo As Integer, ByVal Empresa As String, _
                                    ByVal Usuario As String, ByVal Email As String, ByVal Telefone As String, Fax As String) As Long
            Try
                Dim I As New classIntegration.Install
                Return I.setCompany(Pais, Estado, Cidade, Ramo, Empresa, Usuario, Email, Telefone, Fax)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Install", 1043, "setCompany", "setCompany", ex.Message.Replace(";", ","))
                Return 0
            End Try
        End Function
        ''' <summary>
        ''' Returns 0 when the check throws, so a caller cannot tell a failed check from a result of
        ''' 0.
        ''' </summary>
        Public Shared Function CheckCompany(ByRef IdCliente As Long) As Integer
            Try
                Dim I As New classIntegration.Install
                Return I.checkCompany(IdCliente)
            Catch ex As Exception
                Log.setLog(Log.Tipo.ERRO, "UserInterface", "DSCatalog_Install", 1043, "setCompany", "setCompany", ex.Message.Replace(";", ","))
                Return 0
            End Try
        End Function
    End Class
    Public Class DSCatalog_Splash

        ''' <summary>
        ''' No Try here; exceptions from setUpdateDB reach the splash screen.
        ''' </summary>
        Public Shared Function UpdateDB(ByVal VersaoAtualApp As Long) As Boolean
            Return classIntegration.UpdateDB.setUpdateDB(VersaoAtualApp)
        End Function

    End Class

End Class
