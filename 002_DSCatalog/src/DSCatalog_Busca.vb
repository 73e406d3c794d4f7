' The form lists catalog search results and, for the selected product code, fills side panels with
' its applications, a zoom image and similar codes. The constructor reads a culture name from the
' current user's registry and applies it to the thread. It then binds the application grid's
' columns to culture-specific property names. Selection changes drive the side panels, but only
' after the Load handler sets Load_Success and runs the selection handler once itself. Detail
' requests copy the current data into DSCatalog.frmBuscaDetalhes and fill its images, technical
' text and similar codes.
Imports WELRITIX.classUI.Language
Imports WELRITIX.classUI.UserInterface
Imports Microsoft.Win32
Imports WELRITIX.classUI

Public Class DSCatalog_Busca
    ''' <summary>
    ''' Holds the registry culture name, e.g. "pt-BR". After the constructor it holds "pt_BR", and
    ''' that underscore form is what every GridColumn_* lookup receives, including the one in
    ''' Detalhes.
    ''' </summary>
    Dim Cultura As String = ""

    Dim Load_Success As Boolean = False
    Sub New()
        ' If the key or value is missing, the exception is swallowed, the thread cultures stay as
        ' they were and Cultura keeps its initial value.
        Try
            Dim key As RegistryKey
            key = Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")

            Cultura = key.GetValue("WELRITIX_CultureUI").ToString

            ' Set before InitializeComponent, so culture-dependent resources loaded by the
            ' designer code use this culture.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(Cultura, True)
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(Cultura, True)
            key = Nothing
        Catch ex As Exception
        End Try
        InitializeComponent()
        ' With auto-generation off, binding fills only the designer columns, whose
        ' DataPropertyName is mapped below.
        dgvAplicacao.AutoGenerateColumns = False
        dgvFiltro.AutoGenerateColumns = False
        dgvCodigosSimilares.AutoGenerateColumns = False
        picZoom.Image = My.Resources.imgErro
        Cultura = Cultura.Replace("-", "_")
        ' Columns are found by their fixed designer names, while the bound field name varies with
        ' the culture.
        dgvAplicacao.Columns("Montadora").DataPropertyName = GridColumn_Montadora(Cultura)
        dgvAplicacao.Columns("Modelo").DataPropertyName = GridColumn_Modelo(Cultura)
        dgvAplicacao.Columns("Motor").DataPropertyName = GridColumn_Motor(Cultura)
        dgvAplicacao.Columns("Combustivel").DataPropertyName = GridColumn_Combustivel(Cultura)
        dgvAplicacao.Columns("Ano").DataPropertyName = GridColumn_Ano(Cultura)
        dgvAplicacao.Columns("Observacao").DataPropertyName = GridColumn_Observacao(Cultura)
        dgvAplicacao.Columns("Modelo").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub

    ''' <summary>
    ''' A click on either grid collapses the main form's advanced filter panel and side menu.
    ''' </summary>
    Private Sub dgvFiltro_Click(sender As Object, e As EventArgs) Handles dgvFiltro.Click
        UserInterface.DSCatalog.RecolheFiltroAvancado(DSCatalog.pnlFiltroAvancado, DSCatalog.btnBuscaAvancada)
        UserInterface.DSCatalog.btnRecolheMenuLateral_Click(DSCatalog.pnlMenuLateral)
    End Sub
    Private Sub dgvAplicacao_Click(sender As Object, e As EventArgs) Handles dgvAplicacao.Click
        UserInterface.DSCatalog.RecolheFiltroAvancado(DSCatalog.pnlFiltroAvancado, DSCatalog.btnBuscaAvancada)
        UserInterface.DSCatalog.btnRecolheMenuLateral_Click(DSCatalog.pnlMenuLateral)
    End Sub

    Private Sub dgvFiltro_SelectionChanged(sender As Object, e As EventArgs) Handles dgvFiltro.SelectionChanged
        Try
            ' Selection events raised while the form is being built and bound, before Load, are
            ' ignored.
            If Load_Success Then
                ' The selected row's CodigoDS feeds three loaders in turn: applications, zoom
                ' image, then similar codes. DoEvents lets the form repaint between them.
                If dgvFiltro.Rows.Count > 0 And dgvFiltro.SelectedRows.Count > 0 Then
                    UserInterface.DSCatalog.dgvFiltro_CellContentClick(dgvAplicacao, dgvFiltro.Rows(dgvFiltro.SelectedRows.Item(0).Index).Cells("CodigoDS").Value, DSCatalog.Idioma, QueryOutput_Filter)
                    Application.DoEvents()
                    UserInterface.DSCatalog.get_imgZoom(picZoom, dgvFiltro.Rows(dgvFiltro.SelectedRows.Item(0).Index).Cells("CodigoDS").Value)
                    Application.DoEvents()
                    UserInterface.DSCatalog.Detalhes(dgvCodigosSimilares, dgvFiltro.Rows(dgvFiltro.SelectedRows.Item(0).Index).Cells("CodigoDS").Value)
                    Application.DoEvents()
                    dgvCodigosSimilares.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                    lblDescricao.Text = dgvFiltro.Rows(dgvFiltro.SelectedRows.Item(0).Index).Cells("CodigoDS").Value & " - " & dgvFiltro.Rows(dgvFiltro.SelectedRows.Item(0).Index).Cells("Linha").Value
                ElseIf dgvFiltro.Rows.Count > 0 And dgvFiltro.SelectedRows.Count = 0 Then
                    ' With rows but no selection, the panels are cleared to the placeholder image.
                    ' With no rows at all, nothing is changed.
                    lblDescricao.Text = ""
                    dgvAplicacao.DataSource = Nothing
                    dgvCodigosSimilares.DataSource = Nothing
                    picZoom.Image = My.Resources.imgErro
                End If
            End If
        Catch ex As Exception
            ' Failures are logged with code 6004 rather than raised to the event loop.
            Log.setLog(Log.Tipo.ERRO_FATAL, "GALRALIX-Catalog", "DSCatalog_Busca", 6004, "dgvFiltro_SelectionChanged", "Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub dgvFiltro_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFiltro.CellContentClick
        Try
            ' Only the details button column opens details. A header click has row index -1, so
            ' the row lookup throws and the error is swallowed.
            If e.ColumnIndex = dgvFiltro.Columns("btnDetalhesGrid").Index Then
                Detalhes(dgvFiltro.Rows(e.RowIndex).Cells("CodigoDS").Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvFiltro_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFiltro.CellDoubleClick
        Try
            Detalhes(dgvFiltro.Rows(e.RowIndex).Cells("CodigoDS").Value)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dgvFiltro_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvFiltro.CellFormatting
        If e.ColumnIndex = dgvFiltro.Columns("btnDetalhesGrid").Index AndAlso e.Value IsNot Nothing Then
            With dgvFiltro.Rows(e.RowIndex).Cells(e.ColumnIndex)
                .ToolTipText = ToolTipo_GridBusca()
            End With
        ElseIf e.ColumnIndex = dgvFiltro.Columns("Lancamento").Index AndAlso e.Value IsNot Nothing Then
            Try
                ' For a true launch flag the tooltip gets two lines, the second built from the
                ' row's DataLancamento. A value that does not convert leaves the tooltip unset.
                If CBool(e.Value) Then
                    With dgvFiltro.Rows(e.RowIndex).Cells(e.ColumnIndex)
                        .ToolTipText = ToolTipo_GridBuscaLancamento() & vbNewLine & ToolTipo_GridBuscaLancamento(CDate(dgvFiltro.Rows(e.RowIndex).Cells("DataLancamento").Value))
                    End With
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills the shared detail form for one code and shows it through btnMail_Click. The
    ''' application rows are taken from this form's grid, so they are whatever the last selection
    ''' loaded.
    ''' </summary>
    Private Sub Detalhes(CodigoDS As String)
        Try
            UserInterface.DSCatalog.Detalhes(DSCatalog.frmBuscaDetalhes.dgvCodigosSimilares, CodigoDS)
            DSCatalog.frmBuscaDetalhes.dgvAplicacao.DataSource = Nothing
            ' A new BindingSource over the same data gives the detail grid its own currency
            ' position, separate from this grid.
            Dim m_src As New BindingSource(dgvAplicacao.DataSource, Nothing)
            DSCatalog.frmBuscaDetalhes.dgvAplicacao.DataSource = m_src
            ' The detail grid's columns are addressed by data field names, so the year column's
            ' name comes from the same culture lookup used in the constructor.
            DSCatalog.frmBuscaDetalhes.dgvAplicacao.Columns("Id").Visible = False
            DSCatalog.frmBuscaDetalhes.dgvAplicacao.Columns(GridColumn_Ano(Cultura)).Width = 50
            m_src = Nothing
            DSCatalog.frmBuscaDetalhes.lblDescricao.Text = lblDescricao.Text
            ' Placeholders are set first so a previous product's pictures do not remain where
            ' get_img supplies none.
            DSCatalog.frmBuscaDetalhes.picZoom.Image = My.Resources.imgErro
            DSCatalog.frmBuscaDetalhes.pic1.Image = My.Resources.imgErro
            DSCatalog.frmBuscaDetalhes.pic2.Image = My.Resources.imgErro
            DSCatalog.frmBuscaDetalhes.pic3.Image = My.Resources.imgErro
            UserInterface.DSCatalog.get_img(DSCatalog.frmBuscaDetalhes.picZoom, DSCatalog.frmBuscaDetalhes.pic1, DSCatalog.frmBuscaDetalhes.pic2, DSCatalog.frmBuscaDetalhes.pic3, CodigoDS)
            DSCatalog.frmBuscaDetalhes.picZoom.SizeMode = PictureBoxSizeMode.Zoom
            DSCatalog.frmBuscaDetalhes.pic1.SizeMode = PictureBoxSizeMode.Zoom
            DSCatalog.frmBuscaDetalhes.pic2.SizeMode = PictureBoxSizeMode.Zoom
            DSCatalog.frmBuscaDetalhes.pic3.SizeMode = PictureBoxSizeMode.Zoom

            DSCatalog.frmBuscaDetalhes.txtTecnica.Text = UserInterface.DSCatalog_Busca_Detalhes.getCaracteristica(CodigoDS, DSCatalog.Idioma)

            UserInterface.DSCatalog_Busca_Detalhes.btnMail_Click(DSCatalog.pnlMenuLateral, DSCatalog.pnlFiltroAvancado, DSCatalog.btnBuscaAvancada, DSCatalog.pnlFiltro, DSCatalog.frmBuscaDetalhes)
            ' Records the opened product code after the detail form has been filled.
            UserInterface.DSCatalog_Busca.setClickProduto(CodigoDS)
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO_FATAL, "GALRALIX-Catalog", "DSCatalog_Busca", 6005, "Detalhes", "Ex", ex.Message.Replace(";", ","))
        End Try

    End Sub

    Private Sub picZoom_Click(sender As Object, e As EventArgs) Handles picZoom.Click
        Try
            Dim frm As New frmZoom
            frm.picZoom.Image = picZoom.Image
            frm.Text = lblDescricao.Text
            frm.picZoom.SizeMode = PictureBoxSizeMode.Zoom
            ' A form shown with ShowDialog is not disposed on close, so it is disposed here
            ' explicitly.
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DSCatalog_Busca_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The flag is set before the direct call so the initially selected row fills the panels
        ' once the form loads.
        Load_Success = True
        Me.dgvFiltro_SelectionChanged(sender, e)
    End Sub


End Class
