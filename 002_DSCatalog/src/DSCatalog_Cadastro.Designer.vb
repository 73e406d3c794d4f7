<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DSCatalog_Cadastro
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSCatalog_Cadastro))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxPais = New System.Windows.Forms.ComboBox()
        Me.cbxEstado = New System.Windows.Forms.ComboBox()
        Me.cbxRamo = New System.Windows.Forms.ComboBox()
        Me.txtNomeEmpresa = New System.Windows.Forms.TextBox()
        Me.lblNomeEmpresa = New System.Windows.Forms.Label()
        Me.lblNomeUsuario = New System.Windows.Forms.Label()
        Me.txtNomeUsuario = New System.Windows.Forms.TextBox()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.lblCidade = New System.Windows.Forms.Label()
        Me.lblPais = New System.Windows.Forms.Label()
        Me.lblEstado = New System.Windows.Forms.Label()
        Me.lblRamo = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.MaskedTextBox()
        Me.txtTelefone = New System.Windows.Forms.MaskedTextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblTelefone = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Name = "Label1"
        '
        'cbxPais
        '
        Me.cbxPais.BackColor = System.Drawing.SystemColors.Window
        Me.cbxPais.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbxPais, "cbxPais")
        Me.cbxPais.FormattingEnabled = True
        Me.cbxPais.Name = "cbxPais"
        '
        'cbxEstado
        '
        Me.cbxEstado.BackColor = System.Drawing.SystemColors.Window
        Me.cbxEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbxEstado, "cbxEstado")
        Me.cbxEstado.FormattingEnabled = True
        Me.cbxEstado.Name = "cbxEstado"
        '
        'cbxRamo
        '
        Me.cbxRamo.BackColor = System.Drawing.SystemColors.Window
        Me.cbxRamo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbxRamo, "cbxRamo")
        Me.cbxRamo.FormattingEnabled = True
        Me.cbxRamo.Name = "cbxRamo"
        '
        'txtNomeEmpresa
        '
        Me.txtNomeEmpresa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtNomeEmpresa, "txtNomeEmpresa")
        Me.txtNomeEmpresa.Name = "txtNomeEmpresa"
        '
        'lblNomeEmpresa
        '
        resources.ApplyResources(Me.lblNomeEmpresa, "lblNomeEmpresa")
        Me.lblNomeEmpresa.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblNomeEmpresa.Name = "lblNomeEmpresa"
        '
        'lblNomeUsuario
        '
        resources.ApplyResources(Me.lblNomeUsuario, "lblNomeUsuario")
        Me.lblNomeUsuario.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblNomeUsuario.Name = "lblNomeUsuario"
        '
        'txtNomeUsuario
        '
        Me.txtNomeUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtNomeUsuario, "txtNomeUsuario")
        Me.txtNomeUsuario.Name = "txtNomeUsuario"
        '
        'txtCidade
        '
        Me.txtCidade.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtCidade, "txtCidade")
        Me.txtCidade.Name = "txtCidade"
        '
        'lblCidade
        '
        resources.ApplyResources(Me.lblCidade, "lblCidade")
        Me.lblCidade.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblCidade.Name = "lblCidade"
        '
        'lblPais
        '
        resources.ApplyResources(Me.lblPais, "lblPais")
        Me.lblPais.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblPais.Name = "lblPais"
        '
        'lblEstado
        '
        resources.ApplyResources(Me.lblEstado, "lblEstado")
        Me.lblEstado.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblEstado.Name = "lblEstado"
        '
        'lblRamo
        '
        resources.ApplyResources(Me.lblRamo, "lblRamo")
        Me.lblRamo.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblRamo.Name = "lblRamo"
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
        'txtEmail
        '
        Me.txtEmail.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        '
        'btnAtualizar
        '
        resources.ApplyResources(Me.btnAtualizar, "btnAtualizar")
        Me.btnAtualizar.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'DSCatalog_Cadastro
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.Controls.Add(Me.btnAtualizar)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.txtTelefone)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblTelefone)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblRamo)
        Me.Controls.Add(Me.lblEstado)
        Me.Controls.Add(Me.lblPais)
        Me.Controls.Add(Me.lblCidade)
        Me.Controls.Add(Me.txtCidade)
        Me.Controls.Add(Me.lblNomeUsuario)
        Me.Controls.Add(Me.txtNomeUsuario)
        Me.Controls.Add(Me.lblNomeEmpresa)
        Me.Controls.Add(Me.txtNomeEmpresa)
        Me.Controls.Add(Me.cbxRamo)
        Me.Controls.Add(Me.cbxEstado)
        Me.Controls.Add(Me.cbxPais)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "DSCatalog_Cadastro"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxPais As System.Windows.Forms.ComboBox
    Friend WithEvents cbxEstado As System.Windows.Forms.ComboBox
    Friend WithEvents cbxRamo As System.Windows.Forms.ComboBox
    Friend WithEvents txtNomeEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents lblNomeEmpresa As System.Windows.Forms.Label
    Friend WithEvents lblNomeUsuario As System.Windows.Forms.Label
    Friend WithEvents txtNomeUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents lblCidade As System.Windows.Forms.Label
    Friend WithEvents lblPais As System.Windows.Forms.Label
    Friend WithEvents lblEstado As System.Windows.Forms.Label
    Friend WithEvents lblRamo As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTelefone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblTelefone As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
End Class
