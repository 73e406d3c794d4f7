<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSCatalog_Install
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSCatalog_Install))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnCultureESES = New System.Windows.Forms.Button
        Me.btnCultureENUS = New System.Windows.Forms.Button
        Me.btnProximo = New System.Windows.Forms.Button
        Me.btnCulturePTBR = New System.Windows.Forms.Button
        Me.pnl_3 = New System.Windows.Forms.Panel
        Me.btnOpen = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorkerLoadCountry = New System.ComponentModel.BackgroundWorker
        Me.BackgroundWorkerLoadEstado = New System.ComponentModel.BackgroundWorker
        Me.pnl_1 = New System.Windows.Forms.Panel
        Me.txtFax = New System.Windows.Forms.MaskedTextBox
        Me.txtTelefone = New System.Windows.Forms.MaskedTextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblRamo = New System.Windows.Forms.Label
        Me.lblEstado = New System.Windows.Forms.Label
        Me.lblPais = New System.Windows.Forms.Label
        Me.lblCidade = New System.Windows.Forms.Label
        Me.txtCidade = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblTelefone = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblNomeUsuario = New System.Windows.Forms.Label
        Me.txtNomeUsuario = New System.Windows.Forms.TextBox
        Me.lblNomeEmpresa = New System.Windows.Forms.Label
        Me.txtNomeEmpresa = New System.Windows.Forms.TextBox
        Me.cbxRamo = New System.Windows.Forms.ComboBox
        Me.cbxEstado = New System.Windows.Forms.ComboBox
        Me.cbxPais = New System.Windows.Forms.ComboBox
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.pnl_3.SuspendLayout()
        Me.pnl_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabStop = True
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.Logo_Branco
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'pnlButtons
        '
        resources.ApplyResources(Me.pnlButtons, "pnlButtons")
        Me.pnlButtons.Controls.Add(Me.btnCultureESES)
        Me.pnlButtons.Controls.Add(Me.btnCultureENUS)
        Me.pnlButtons.Controls.Add(Me.btnProximo)
        Me.pnlButtons.Controls.Add(Me.btnCulturePTBR)
        Me.pnlButtons.Name = "pnlButtons"
        '
        'btnCultureESES
        '
        resources.ApplyResources(Me.btnCultureESES, "btnCultureESES")
        Me.btnCultureESES.BackgroundImage = My.Resources.Resources.es_ES_24x24
        Me.btnCultureESES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCultureESES.FlatAppearance.BorderSize = 0
        Me.btnCultureESES.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCultureESES.Name = "btnCultureESES"
        Me.btnCultureESES.UseVisualStyleBackColor = True
        '
        'btnCultureENUS
        '
        resources.ApplyResources(Me.btnCultureENUS, "btnCultureENUS")
        Me.btnCultureENUS.BackgroundImage = My.Resources.Resources.en_US_24x24
        Me.btnCultureENUS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCultureENUS.FlatAppearance.BorderSize = 0
        Me.btnCultureENUS.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCultureENUS.Name = "btnCultureENUS"
        Me.btnCultureENUS.UseVisualStyleBackColor = True
        '
        'btnProximo
        '
        resources.ApplyResources(Me.btnProximo, "btnProximo")
        Me.btnProximo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProximo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnProximo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.UseVisualStyleBackColor = True
        '
        'btnCulturePTBR
        '
        resources.ApplyResources(Me.btnCulturePTBR, "btnCulturePTBR")
        Me.btnCulturePTBR.BackgroundImage = My.Resources.Resources.pt_BR_24x24
        Me.btnCulturePTBR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCulturePTBR.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCulturePTBR.Name = "btnCulturePTBR"
        Me.btnCulturePTBR.UseVisualStyleBackColor = True
        '
        'pnl_3
        '
        resources.ApplyResources(Me.pnl_3, "pnl_3")
        Me.pnl_3.Controls.Add(Me.btnOpen)
        Me.pnl_3.Controls.Add(Me.Label1)
        Me.pnl_3.Name = "pnl_3"
        '
        'btnOpen
        '
        resources.ApplyResources(Me.btnOpen, "btnOpen")
        Me.btnOpen.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnOpen.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Name = "Label1"
        '
        'BackgroundWorker1
        '
        '
        'BackgroundWorkerLoadCountry
        '
        '
        'BackgroundWorkerLoadEstado
        '
        '
        'pnl_1
        '
        resources.ApplyResources(Me.pnl_1, "pnl_1")
        Me.pnl_1.Controls.Add(Me.txtFax)
        Me.pnl_1.Controls.Add(Me.txtTelefone)
        Me.pnl_1.Controls.Add(Me.txtEmail)
        Me.pnl_1.Controls.Add(Me.lblRamo)
        Me.pnl_1.Controls.Add(Me.lblEstado)
        Me.pnl_1.Controls.Add(Me.lblPais)
        Me.pnl_1.Controls.Add(Me.lblCidade)
        Me.pnl_1.Controls.Add(Me.txtCidade)
        Me.pnl_1.Controls.Add(Me.lblFax)
        Me.pnl_1.Controls.Add(Me.lblTelefone)
        Me.pnl_1.Controls.Add(Me.lblEmail)
        Me.pnl_1.Controls.Add(Me.lblNomeUsuario)
        Me.pnl_1.Controls.Add(Me.txtNomeUsuario)
        Me.pnl_1.Controls.Add(Me.lblNomeEmpresa)
        Me.pnl_1.Controls.Add(Me.txtNomeEmpresa)
        Me.pnl_1.Controls.Add(Me.cbxRamo)
        Me.pnl_1.Controls.Add(Me.cbxEstado)
        Me.pnl_1.Controls.Add(Me.cbxPais)
        Me.pnl_1.Name = "pnl_1"
        '
        'txtFax
        '
        resources.ApplyResources(Me.txtFax, "txtFax")
        Me.txtFax.Name = "txtFax"
        '
        'txtTelefone
        '
        resources.ApplyResources(Me.txtTelefone, "txtTelefone")
        Me.txtTelefone.Name = "txtTelefone"
        '
        'txtEmail
        '
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEmail.Name = "txtEmail"
        '
        'lblRamo
        '
        resources.ApplyResources(Me.lblRamo, "lblRamo")
        Me.lblRamo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblRamo.Name = "lblRamo"
        '
        'lblEstado
        '
        resources.ApplyResources(Me.lblEstado, "lblEstado")
        Me.lblEstado.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblEstado.Name = "lblEstado"
        '
        'lblPais
        '
        resources.ApplyResources(Me.lblPais, "lblPais")
        Me.lblPais.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblPais.Name = "lblPais"
        '
        'lblCidade
        '
        resources.ApplyResources(Me.lblCidade, "lblCidade")
        Me.lblCidade.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblCidade.Name = "lblCidade"
        '
        'txtCidade
        '
        resources.ApplyResources(Me.txtCidade, "txtCidade")
        Me.txtCidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCidade.Name = "txtCidade"
        '
        'lblFax
        '
        resources.ApplyResources(Me.lblFax, "lblFax")
        Me.lblFax.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblFax.Name = "lblFax"
        '
        'lblTelefone
        '
        resources.ApplyResources(Me.lblTelefone, "lblTelefone")
        Me.lblTelefone.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblTelefone.Name = "lblTelefone"
        '
        'lblEmail
        '
        resources.ApplyResources(Me.lblEmail, "lblEmail")
        Me.lblEmail.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblEmail.Name = "lblEmail"
        '
        'lblNomeUsuario
        '
        resources.ApplyResources(Me.lblNomeUsuario, "lblNomeUsuario")
        Me.lblNomeUsuario.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblNomeUsuario.Name = "lblNomeUsuario"
        '
        'txtNomeUsuario
        '
        resources.ApplyResources(Me.txtNomeUsuario, "txtNomeUsuario")
        Me.txtNomeUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeUsuario.Name = "txtNomeUsuario"
        '
        'lblNomeEmpresa
        '
        resources.ApplyResources(Me.lblNomeEmpresa, "lblNomeEmpresa")
        Me.lblNomeEmpresa.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblNomeEmpresa.Name = "lblNomeEmpresa"
        '
        'txtNomeEmpresa
        '
        resources.ApplyResources(Me.txtNomeEmpresa, "txtNomeEmpresa")
        Me.txtNomeEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeEmpresa.Name = "txtNomeEmpresa"
        '
        'cbxRamo
        '
        resources.ApplyResources(Me.cbxRamo, "cbxRamo")
        Me.cbxRamo.BackColor = System.Drawing.SystemColors.Window
        Me.cbxRamo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRamo.FormattingEnabled = True
        Me.cbxRamo.Name = "cbxRamo"
        '
        'cbxEstado
        '
        resources.ApplyResources(Me.cbxEstado, "cbxEstado")
        Me.cbxEstado.BackColor = System.Drawing.SystemColors.Window
        Me.cbxEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxEstado.FormattingEnabled = True
        Me.cbxEstado.Name = "cbxEstado"
        '
        'cbxPais
        '
        resources.ApplyResources(Me.cbxPais, "cbxPais")
        Me.cbxPais.BackColor = System.Drawing.SystemColors.Window
        Me.cbxPais.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPais.FormattingEnabled = True
        Me.cbxPais.Name = "cbxPais"
        '
        'DSCatalog_Install
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.Controls.Add(Me.pnl_1)
        Me.Controls.Add(Me.pnl_3)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "DSCatalog_Install"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnl_3.ResumeLayout(False)
        Me.pnl_3.PerformLayout()
        Me.pnl_1.ResumeLayout(False)
        Me.pnl_1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnProximo As System.Windows.Forms.Button
    Friend WithEvents pnl_3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorkerLoadCountry As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorkerLoadEstado As System.ComponentModel.BackgroundWorker
    Friend WithEvents pnl_1 As System.Windows.Forms.Panel
    Friend WithEvents txtFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTelefone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblRamo As System.Windows.Forms.Label
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents lblCidade As System.Windows.Forms.Label
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblTelefone As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblNomeUsuario As System.Windows.Forms.Label
    Friend WithEvents txtNomeUsuario As System.Windows.Forms.TextBox
    Friend WithEvents lblNomeEmpresa As System.Windows.Forms.Label
    Friend WithEvents txtNomeEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents cbxRamo As System.Windows.Forms.ComboBox
    Friend WithEvents cbxEstado As System.Windows.Forms.ComboBox
    Friend WithEvents cbxPais As System.Windows.Forms.ComboBox
    Friend WithEvents btnCultureESES As System.Windows.Forms.Button
    Friend WithEvents btnCultureENUS As System.Windows.Forms.Button
    Friend WithEvents btnCulturePTBR As System.Windows.Forms.Button
End Class
