<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSCatalog_Busca
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSCatalog_Busca))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvFiltro = New System.Windows.Forms.DataGridView()
        Me.CodigoDS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Linha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lancamento = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnDetalhesGrid = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataLancamento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgvCodigosSimilares = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.picZoom = New System.Windows.Forms.PictureBox()
        Me.dgvAplicacao = New System.Windows.Forms.DataGridView()
        Me.Montadora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Motor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Combustivel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ano = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observacao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.ToolTip_DSCatalog_Busca = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvCodigosSimilares, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAplicacao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvFiltro
        '
        Me.dgvFiltro.AllowUserToAddRows = False
        Me.dgvFiltro.AllowUserToDeleteRows = False
        Me.dgvFiltro.AllowUserToResizeRows = False
        Me.dgvFiltro.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.dgvFiltro.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvFiltro.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFiltro.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFiltro.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoDS, Me.Linha, Me.Lancamento, Me.btnDetalhesGrid, Me.DataLancamento})
        Me.dgvFiltro.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFiltro.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.dgvFiltro, "dgvFiltro")
        Me.dgvFiltro.MultiSelect = False
        Me.dgvFiltro.Name = "dgvFiltro"
        Me.dgvFiltro.ReadOnly = True
        Me.dgvFiltro.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        Me.dgvFiltro.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFiltro.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'CodigoDS
        '
        Me.CodigoDS.DataPropertyName = "CodigoDS"
        resources.ApplyResources(Me.CodigoDS, "CodigoDS")
        Me.CodigoDS.Name = "CodigoDS"
        Me.CodigoDS.ReadOnly = True
        '
        'Linha
        '
        Me.Linha.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Linha.DataPropertyName = "Linha"
        resources.ApplyResources(Me.Linha, "Linha")
        Me.Linha.Name = "Linha"
        Me.Linha.ReadOnly = True
        '
        'Lancamento
        '
        Me.Lancamento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Lancamento.DataPropertyName = "Lancamento"
        resources.ApplyResources(Me.Lancamento, "Lancamento")
        Me.Lancamento.Name = "Lancamento"
        Me.Lancamento.ReadOnly = True
        '
        'btnDetalhesGrid
        '
        Me.btnDetalhesGrid.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.btnDetalhesGrid.DataPropertyName = "btnDetalhesGrid"
        resources.ApplyResources(Me.btnDetalhesGrid, "btnDetalhesGrid")
        Me.btnDetalhesGrid.Name = "btnDetalhesGrid"
        Me.btnDetalhesGrid.ReadOnly = True
        '
        'DataLancamento
        '
        Me.DataLancamento.DataPropertyName = "DataLancamento"
        resources.ApplyResources(Me.DataLancamento, "DataLancamento")
        Me.DataLancamento.Name = "DataLancamento"
        Me.DataLancamento.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvCodigosSimilares)
        Me.Panel1.Controls.Add(Me.picZoom)
        Me.Panel1.Controls.Add(Me.dgvAplicacao)
        Me.Panel1.Controls.Add(Me.lblDescricao)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'dgvCodigosSimilares
        '
        Me.dgvCodigosSimilares.AllowUserToAddRows = False
        Me.dgvCodigosSimilares.AllowUserToDeleteRows = False
        Me.dgvCodigosSimilares.AllowUserToResizeRows = False
        Me.dgvCodigosSimilares.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvCodigosSimilares.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCodigosSimilares.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvCodigosSimilares.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCodigosSimilares.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.dgvCodigosSimilares.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCodigosSimilares.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.dgvCodigosSimilares, "dgvCodigosSimilares")
        Me.dgvCodigosSimilares.MultiSelect = False
        Me.dgvCodigosSimilares.Name = "dgvCodigosSimilares"
        Me.dgvCodigosSimilares.ReadOnly = True
        Me.dgvCodigosSimilares.RowHeadersVisible = False
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        Me.dgvCodigosSimilares.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvCodigosSimilares.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Marca"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Similar"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'picZoom
        '
        Me.picZoom.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.picZoom, "picZoom")
        Me.picZoom.Name = "picZoom"
        Me.picZoom.TabStop = False
        Me.ToolTip_DSCatalog_Busca.SetToolTip(Me.picZoom, resources.GetString("picZoom.ToolTip"))
        '
        'dgvAplicacao
        '
        Me.dgvAplicacao.AllowUserToAddRows = False
        Me.dgvAplicacao.AllowUserToDeleteRows = False
        Me.dgvAplicacao.AllowUserToResizeRows = False
        Me.dgvAplicacao.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvAplicacao.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAplicacao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvAplicacao.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAplicacao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Montadora, Me.Modelo, Me.Motor, Me.Combustivel, Me.Ano, Me.Observacao})
        Me.dgvAplicacao.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAplicacao.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.dgvAplicacao, "dgvAplicacao")
        Me.dgvAplicacao.MultiSelect = False
        Me.dgvAplicacao.Name = "dgvAplicacao"
        Me.dgvAplicacao.ReadOnly = True
        Me.dgvAplicacao.RowHeadersVisible = False
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        Me.dgvAplicacao.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvAplicacao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Montadora
        '
        Me.Montadora.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Montadora.DataPropertyName = "Montadora"
        resources.ApplyResources(Me.Montadora, "Montadora")
        Me.Montadora.Name = "Montadora"
        Me.Montadora.ReadOnly = True
        '
        'Modelo
        '
        Me.Modelo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Modelo.DataPropertyName = "Modelo"
        resources.ApplyResources(Me.Modelo, "Modelo")
        Me.Modelo.Name = "Modelo"
        Me.Modelo.ReadOnly = True
        '
        'Motor
        '
        Me.Motor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Motor.DataPropertyName = "Motor"
        resources.ApplyResources(Me.Motor, "Motor")
        Me.Motor.Name = "Motor"
        Me.Motor.ReadOnly = True
        '
        'Combustivel
        '
        Me.Combustivel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Combustivel.DataPropertyName = "Combustivel"
        resources.ApplyResources(Me.Combustivel, "Combustivel")
        Me.Combustivel.Name = "Combustivel"
        Me.Combustivel.ReadOnly = True
        '
        'Ano
        '
        Me.Ano.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Ano.DataPropertyName = "Ano"
        resources.ApplyResources(Me.Ano, "Ano")
        Me.Ano.Name = "Ano"
        Me.Ano.ReadOnly = True
        '
        'Observacao
        '
        Me.Observacao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Observacao.DataPropertyName = "Observacao"
        resources.ApplyResources(Me.Observacao, "Observacao")
        Me.Observacao.Name = "Observacao"
        Me.Observacao.ReadOnly = True
        '
        'lblDescricao
        '
        resources.ApplyResources(Me.lblDescricao, "lblDescricao")
        Me.lblDescricao.ForeColor = System.Drawing.Color.Brown
        Me.lblDescricao.Name = "lblDescricao"
        '
        'DSCatalog_Busca
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvFiltro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "DSCatalog_Busca"
        Me.Opacity = 0.15R
        CType(Me.dgvFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvCodigosSimilares, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAplicacao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvFiltro As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDescricao As System.Windows.Forms.Label
    Friend WithEvents dgvAplicacao As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip_DSCatalog_Busca As System.Windows.Forms.ToolTip
    Friend WithEvents picZoom As System.Windows.Forms.PictureBox
    Friend WithEvents Montadora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Modelo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Motor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Combustivel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ano As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Observacao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvCodigosSimilares As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoDS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Linha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lancamento As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnDetalhesGrid As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataLancamento As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
