' Shows the details of one catalog search result. The constructor first sets the thread culture
' from a per-user registry value and only then builds the controls. Whenever the application grid
' is bound, an autofilter header cell is added to each of its columns, and a pair of labels shows
' the active filter or lets the user clear it. Picture clicks open a modal zoom dialog. The mail,
' return and grid-click handlers pass panels and forms of the main DSCatalog form to shared
' UserInterface routines, so both forms act on the same controls.
Imports WELRITIX.classUI
Imports Microsoft.Win32
Imports DataGridViewAutoFilter

Public Class DSCatalog_Busca_Detalhes

    ''' <summary>
    ''' If the registry key or its value is missing, the resulting exception is swallowed and the
    ''' default culture stays in effect.
    ''' </summary>
    Public Sub New()
        Try
            Dim _Reg As RegistryKey
            _Reg = Registry.CurrentUser.OpenSubKey("SOFTWARE\WELRITIX_DSCatalog\")
            ' Both the formatting culture and the UI resource culture come from the same registry
            ' value. The True argument keeps the user's own overrides for that culture.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(_Reg.GetValue("WELRITIX_CultureUI").ToString, True)
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(_Reg.GetValue("WELRITIX_CultureUI").ToString, True)
            _Reg = Nothing
        Catch ex As Exception
        End Try
        ' This must run after the culture is set, because the control texts and resources are
        ' loaded here.
        Me.InitializeComponent()
    End Sub

    Private Sub DSCatalog_Busca_Detalhes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' With column generation off, only the designer columns appear. The handler below
            ' looks these columns up by name.
            Me.dgvAplicacao.AutoGenerateColumns = False
            Me.dgvCodigosSimilares.AutoGenerateColumns = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This can run more than once. Each run with a DataSource wraps the header cells again.
    ''' </summary>
    ' Mono raises BindingContextChanged before it binds, so the wrap also follows each binding.
    Private Sub dgvAplicacao_BindingContextChanged(sender As Object, e As EventArgs) Handles dgvAplicacao.BindingContextChanged, dgvAplicacao.DataBindingComplete
        Try
            ' Verify that a DataSource is set before using autofilter.
            If Me.dgvAplicacao.DataSource Is Nothing Then
                ' An unbound grid has no list to filter, so no header cells are added.
                Return
            End If

            ' Add an Autofilter header cell to each column.
            Dim column As DataGridViewColumn
            For Each column In Me.dgvAplicacao.Columns
                column.HeaderCell = New DataGridViewAutoFilterColumnHeaderCell(column.HeaderCell)
            Next


            ' If any of these named columns is absent, Columns returns Nothing. The resulting
            ' exception is then logged with code 6000. Ano and Observacao keep their designer
            ' widths.
            dgvAplicacao.Columns("Montadora").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            dgvAplicacao.Columns("Modelo").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            dgvAplicacao.Columns("Motor").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            dgvAplicacao.Columns("Combustivel").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            dgvAplicacao.Columns("Ano").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            dgvAplicacao.Columns("Observacao").AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Catch ex As Exception
            ' Each handler logs under its own code from 6000 to 6003, so a log entry points to the
            ' handler that failed.
            Log.setLog(Log.Tipo.ERRO, "GALRALIX-Catalog", "DSCatalog_Busca_Detalhes", 6000, "dgvAplicacao_BindingContextChanged", "Auto Filtro Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub btnMail_Click(sender As Object, e As EventArgs) Handles btnMail.Click
        Try
            ' The subject is filled before the shared routine brings up the mail form.
            DSCatalog.frmSendMail.txtAssunto.Text = Me.lblDescricao.Text
            UserInterface.DSCatalog_Busca_Detalhes.btnMail_Click(DSCatalog.pnlMenuLateral, _
                                                                        DSCatalog.pnlFiltroAvancado, DSCatalog.btnBuscaAvancada, DSCatalog.pnlFiltro, _
                                                                         DSCatalog.frmSendMail)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnRetorno_Click(sender As Object, e As EventArgs) Handles btnRetorno.Click
        Try
            ' The form is hidden rather than closed, so its instance and bound data remain for
            ' later use.
            Me.Hide()
            UserInterface.DSCatalog.btnFiltrar_Click(DSCatalog.pnlMenuLateral, _
                                                     DSCatalog.pnlFiltroAvancado, DSCatalog.btnBuscaAvancada, DSCatalog.pnlFiltro, _
                                                      DSCatalog.frmBusca)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvAplicacao_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvAplicacao.KeyDown
        Try
            ' Display the drop list if the user types Alt+Down or Alt+Up.
            If e.Alt Then
                If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
                    ' TryCast gives Nothing for a column whose header has not been wrapped yet,
                    ' for example before binding. An empty grid with no current cell throws here,
                    ' and the error is logged as 6001.
                    Dim headerCell As DataGridViewAutoFilterColumnHeaderCell = TryCast(Me.dgvAplicacao.CurrentCell.OwningColumn.HeaderCell, DataGridViewAutoFilterColumnHeaderCell)
                    If headerCell IsNot Nothing Then
                        headerCell.ShowDropDownList()
                        ' Marking the key as handled stops the grid from also moving the current
                        ' cell up or down.
                        e.Handled = True
                    End If
                End If
            End If
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "GALRALIX-Catalog", "DSCatalog_Busca_Detalhes", 6001, "dgvAplicacao_KeyDown", "Auto Filtro Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub dgvAplicacao_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles dgvAplicacao.DataBindingComplete
        Try
            'Update status text.
            Dim filterStatus As String = DataGridViewAutoFilterColumnHeaderCell.GetFilterStatus(dgvAplicacao)
            ' An empty status means no filter is active, so both labels are hidden. For example,
            ' after a filter on one column the status text is shown and "show all" becomes
            ' clickable.
            If String.IsNullOrEmpty(filterStatus) Then
                Me.showAllLabel.Visible = False
                Me.filterStatusLabel.Visible = False
            Else
                Me.showAllLabel.Visible = True
                Me.filterStatusLabel.Visible = True
                Me.filterStatusLabel.Text = filterStatus
            End If
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "GALRALIX-Catalog", "DSCatalog_Busca_Detalhes", 6002, "dgvAplicacao_DataBindingComplete", "Auto Filtro Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub showAllLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles showAllLabel.Click
        Try
            ' Remove the Autofilters.
            DataGridViewAutoFilterColumnHeaderCell.RemoveFilter(Me.dgvAplicacao)
        Catch ex As Exception
            Log.setLog(Log.Tipo.ERRO, "GALRALIX-Catalog", "DSCatalog_Busca_Detalhes", 6003, "showAllLabel_Click", "Auto Filtro Ex", ex.Message.Replace(";", ","))
        End Try
    End Sub

    Private Sub picZoom_Click(sender As Object, e As EventArgs) Handles picZoom.Click
        Try

            ' Each click creates a new zoom dialog. The dialog is shown modally and disposed once
            ' it closes. The pic1 to pic3 handlers follow the same steps with their own image.
            Dim FrmZm As New frmZoom
            FrmZm.picZoom.Image = Me.picZoom.Image
            FrmZm.Text = Me.lblDescricao.Text

            FrmZm.picZoom.SizeMode = PictureBoxSizeMode.Zoom
            FrmZm.ShowDialog()
            FrmZm.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pic1_Click(sender As Object, e As EventArgs) Handles pic1.Click
        Try

            Dim FrmZm As New frmZoom
            FrmZm.picZoom.Image = Me.pic1.Image
            FrmZm.Text = Me.lblDescricao.Text

            FrmZm.picZoom.SizeMode = PictureBoxSizeMode.Zoom
            FrmZm.ShowDialog()
            FrmZm.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pic2_Click(sender As Object, e As EventArgs) Handles pic2.Click
        Try

            Dim FrmZm As New frmZoom
            FrmZm.picZoom.Image = Me.pic2.Image
            FrmZm.Text = Me.lblDescricao.Text

            FrmZm.picZoom.SizeMode = PictureBoxSizeMode.Zoom
            FrmZm.ShowDialog()
            FrmZm.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pic3_Click(sender As Object, e As EventArgs) Handles pic3.Click
        Try

            Dim FrmZm As New frmZoom
            FrmZm.picZoom.Image = Me.pic3.Image
            FrmZm.Text = Me.lblDescricao.Text

            FrmZm.picZoom.SizeMode = PictureBoxSizeMode.Zoom
            FrmZm.ShowDialog()
            FrmZm.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvCodigosSimilares_Click(sender As Object, e As EventArgs) Handles dgvCodigosSimilares.Click
        ' Clicking either grid collapses the advanced filter and the side menu of the main form.
        ' These handlers have no Try block, so any error propagates.
        UserInterface.DSCatalog.RecolheFiltroAvancado(DSCatalog.pnlFiltroAvancado, DSCatalog.btnBuscaAvancada)
        UserInterface.DSCatalog.btnRecolheMenuLateral_Click(DSCatalog.pnlMenuLateral)
    End Sub

    Private Sub dgvAplicacao_Click(sender As Object, e As EventArgs) Handles dgvAplicacao.Click
        UserInterface.DSCatalog.RecolheFiltroAvancado(DSCatalog.pnlFiltroAvancado, DSCatalog.btnBuscaAvancada)
        UserInterface.DSCatalog.btnRecolheMenuLateral_Click(DSCatalog.pnlMenuLateral)
    End Sub
End Class
