<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSCatalog_Busca_Detalhes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSCatalog_Busca_Detalhes))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRetorno = New System.Windows.Forms.Button()
        Me.btnMail = New System.Windows.Forms.Button()
        Me.dgvCodigosSimilares = New System.Windows.Forms.DataGridView()
        Me.Marca = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Similar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.filterStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.showAllLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvAplicacao = New System.Windows.Forms.DataGridView()
        Me.txtTecnica = New System.Windows.Forms.TextBox()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.picZoom = New System.Windows.Forms.PictureBox()
        Me.pic3 = New System.Windows.Forms.PictureBox()
        Me.pic2 = New System.Windows.Forms.PictureBox()
        Me.pic1 = New System.Windows.Forms.PictureBox()
        Me.Modelo = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.Motor = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.Combustivel = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.Ano = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.MontadoraDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModeloDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MotorDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CombustivelDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnoDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvCodigosSimilares, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvAplicacao, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnRetorno)
        Me.Panel1.Controls.Add(Me.btnMail)
        Me.Panel1.Controls.Add(Me.dgvCodigosSimilares)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.txtTecnica)
        Me.Panel1.Controls.Add(Me.lblDescricao)
        Me.Panel1.Controls.Add(Me.picZoom)
        Me.Panel1.Controls.Add(Me.pic3)
        Me.Panel1.Controls.Add(Me.pic2)
        Me.Panel1.Controls.Add(Me.pic1)
        Me.Panel1.Name = "Panel1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnRetorno
        '
        resources.ApplyResources(Me.btnRetorno, "btnRetorno")
        Me.btnRetorno.BackColor = System.Drawing.Color.Transparent
        Me.btnRetorno.BackgroundImage = My.Resources.Resources.Retornar
        Me.btnRetorno.FlatAppearance.BorderSize = 0
        Me.btnRetorno.Name = "btnRetorno"
        Me.btnRetorno.UseVisualStyleBackColor = False
        '
        'btnMail
        '
        resources.ApplyResources(Me.btnMail, "btnMail")
        Me.btnMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMail.FlatAppearance.BorderSize = 0
        Me.btnMail.Image = My.Resources.Resources.Email2_45x35
        Me.btnMail.Name = "btnMail"
        Me.btnMail.UseVisualStyleBackColor = True
        '
        'dgvCodigosSimilares
        '
        resources.ApplyResources(Me.dgvCodigosSimilares, "dgvCodigosSimilares")
        Me.dgvCodigosSimilares.AllowUserToAddRows = False
        Me.dgvCodigosSimilares.AllowUserToDeleteRows = False
        Me.dgvCodigosSimilares.AllowUserToResizeRows = False
        Me.dgvCodigosSimilares.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvCodigosSimilares.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.WindowFrame
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCodigosSimilares.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCodigosSimilares.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCodigosSimilares.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Marca, Me.Similar})
        Me.dgvCodigosSimilares.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCodigosSimilares.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCodigosSimilares.MultiSelect = False
        Me.dgvCodigosSimilares.Name = "dgvCodigosSimilares"
        Me.dgvCodigosSimilares.ReadOnly = True
        Me.dgvCodigosSimilares.RowHeadersVisible = False
        Me.dgvCodigosSimilares.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Marca
        '
        Me.Marca.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Marca.DataPropertyName = "Marca"
        resources.ApplyResources(Me.Marca, "Marca")
        Me.Marca.Name = "Marca"
        Me.Marca.ReadOnly = True
        '
        'Similar
        '
        Me.Similar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Similar.DataPropertyName = "Similar"
        resources.ApplyResources(Me.Similar, "Similar")
        Me.Similar.Name = "Similar"
        Me.Similar.ReadOnly = True
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.StatusStrip1)
        Me.Panel2.Controls.Add(Me.dgvAplicacao)
        Me.Panel2.Name = "Panel2"
        '
        'StatusStrip1
        '
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.filterStatusLabel, Me.showAllLabel})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'filterStatusLabel
        '
        resources.ApplyResources(Me.filterStatusLabel, "filterStatusLabel")
        Me.filterStatusLabel.Name = "filterStatusLabel"
        '
        'showAllLabel
        '
        resources.ApplyResources(Me.showAllLabel, "showAllLabel")
        Me.showAllLabel.IsLink = True
        Me.showAllLabel.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.showAllLabel.Name = "showAllLabel"
        '
        'dgvAplicacao
        '
        resources.ApplyResources(Me.dgvAplicacao, "dgvAplicacao")
        Me.dgvAplicacao.AllowUserToAddRows = False
        Me.dgvAplicacao.AllowUserToDeleteRows = False
        Me.dgvAplicacao.AllowUserToResizeRows = False
        Me.dgvAplicacao.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.dgvAplicacao.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAplicacao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAplicacao.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Myriad Pro", 8.249999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAplicacao.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAplicacao.MultiSelect = False
        Me.dgvAplicacao.Name = "dgvAplicacao"
        Me.dgvAplicacao.ReadOnly = True
        Me.dgvAplicacao.RowHeadersVisible = False
        Me.dgvAplicacao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'txtTecnica
        '
        resources.ApplyResources(Me.txtTecnica, "txtTecnica")
        Me.txtTecnica.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtTecnica.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTecnica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtTecnica.Name = "txtTecnica"
        Me.txtTecnica.ReadOnly = True
        '
        'lblDescricao
        '
        resources.ApplyResources(Me.lblDescricao, "lblDescricao")
        Me.lblDescricao.ForeColor = System.Drawing.Color.Brown
        Me.lblDescricao.Name = "lblDescricao"
        '
        'picZoom
        '
        resources.ApplyResources(Me.picZoom, "picZoom")
        Me.picZoom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picZoom.Name = "picZoom"
        Me.picZoom.TabStop = False
        '
        'pic3
        '
        resources.ApplyResources(Me.pic3, "pic3")
        Me.pic3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic3.Name = "pic3"
        Me.pic3.TabStop = False
        '
        'pic2
        '
        resources.ApplyResources(Me.pic2, "pic2")
        Me.pic2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic2.Name = "pic2"
        Me.pic2.TabStop = False
        '
        'pic1
        '
        resources.ApplyResources(Me.pic1, "pic1")
        Me.pic1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic1.Name = "pic1"
        Me.pic1.TabStop = False
        '
        'Modelo
        '
        Me.Modelo.DataPropertyName = "Modelo"
        Me.Modelo.FilteringEnabled = False
        resources.ApplyResources(Me.Modelo, "Modelo")
        Me.Modelo.Name = "Modelo"
        '
        'Motor
        '
        Me.Motor.DataPropertyName = "Motor"
        Me.Motor.FilteringEnabled = False
        resources.ApplyResources(Me.Motor, "Motor")
        Me.Motor.Name = "Motor"
        '
        'Combustivel
        '
        Me.Combustivel.DataPropertyName = "Combustivel"
        Me.Combustivel.FilteringEnabled = False
        resources.ApplyResources(Me.Combustivel, "Combustivel")
        Me.Combustivel.Name = "Combustivel"
        '
        'Ano
        '
        Me.Ano.DataPropertyName = "Ano"
        Me.Ano.FilteringEnabled = False
        resources.ApplyResources(Me.Ano, "Ano")
        Me.Ano.Name = "Ano"
        '
        'MontadoraDataGridViewTextBoxColumn1
        '
        Me.MontadoraDataGridViewTextBoxColumn1.DataPropertyName = "Montadora"
        resources.ApplyResources(Me.MontadoraDataGridViewTextBoxColumn1, "MontadoraDataGridViewTextBoxColumn1")
        Me.MontadoraDataGridViewTextBoxColumn1.Name = "MontadoraDataGridViewTextBoxColumn1"
        '
        'ModeloDataGridViewTextBoxColumn1
        '
        Me.ModeloDataGridViewTextBoxColumn1.DataPropertyName = "Modelo"
        resources.ApplyResources(Me.ModeloDataGridViewTextBoxColumn1, "ModeloDataGridViewTextBoxColumn1")
        Me.ModeloDataGridViewTextBoxColumn1.Name = "ModeloDataGridViewTextBoxColumn1"
        '
        'MotorDataGridViewTextBoxColumn1
        '
        Me.MotorDataGridViewTextBoxColumn1.DataPropertyName = "Motor"
        resources.ApplyResources(Me.MotorDataGridViewTextBoxColumn1, "MotorDataGridViewTextBoxColumn1")
        Me.MotorDataGridViewTextBoxColumn1.Name = "MotorDataGridViewTextBoxColumn1"
        '
        'CombustivelDataGridViewTextBoxColumn1
        '
        Me.CombustivelDataGridViewTextBoxColumn1.DataPropertyName = "Combustivel"
        resources.ApplyResources(Me.CombustivelDataGridViewTextBoxColumn1, "CombustivelDataGridViewTextBoxColumn1")
        Me.CombustivelDataGridViewTextBoxColumn1.Name = "CombustivelDataGridViewTextBoxColumn1"
        '
        'AnoDataGridViewTextBoxColumn1
        '
        Me.AnoDataGridViewTextBoxColumn1.DataPropertyName = "Ano"
        resources.ApplyResources(Me.AnoDataGridViewTextBoxColumn1, "AnoDataGridViewTextBoxColumn1")
        Me.AnoDataGridViewTextBoxColumn1.Name = "AnoDataGridViewTextBoxColumn1"
        '
        'DSCatalog_Busca_Detalhes
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "DSCatalog_Busca_Detalhes"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvCodigosSimilares, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvAplicacao, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDescricao As System.Windows.Forms.Label
    Friend WithEvents picZoom As System.Windows.Forms.PictureBox
    Friend WithEvents pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtTecnica As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgvCodigosSimilares As System.Windows.Forms.DataGridView
    Friend WithEvents btnMail As System.Windows.Forms.Button
    Friend WithEvents btnRetorno As System.Windows.Forms.Button
    Friend WithEvents dgvAplicacao As System.Windows.Forms.DataGridView
    Friend WithEvents Modelo As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents Motor As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents Combustivel As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents Ano As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents filterStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents showAllLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MontadoraDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModeloDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MotorDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CombustivelDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AnoDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Marca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Similar As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
