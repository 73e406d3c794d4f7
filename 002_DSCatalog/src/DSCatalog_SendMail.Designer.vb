<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSCatalog_SendMail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSCatalog_SendMail))
        Me.txtDe = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAssunto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMensagem = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHTML = New System.Windows.Forms.TextBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.btnRetorno = New System.Windows.Forms.Button()
        Me.btnEnviar = New System.Windows.Forms.Button()
        Me.cbxSetor = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'txtDe
        '
        Me.txtDe.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDe, "txtDe")
        Me.txtDe.Name = "txtDe"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'txtAssunto
        '
        Me.txtAssunto.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAssunto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAssunto, "txtAssunto")
        Me.txtAssunto.Name = "txtAssunto"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'txtMensagem
        '
        Me.txtMensagem.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtMensagem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtMensagem, "txtMensagem")
        Me.txtMensagem.Name = "txtMensagem"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Name = "Label4"
        '
        'txtHTML
        '
        resources.ApplyResources(Me.txtHTML, "txtHTML")
        Me.txtHTML.Name = "txtHTML"
        '
        'BackgroundWorker1
        '
        '
        'btnRetorno
        '
        Me.btnRetorno.BackColor = System.Drawing.Color.Transparent
        Me.btnRetorno.BackgroundImage = My.Resources.Resources.Retornar
        resources.ApplyResources(Me.btnRetorno, "btnRetorno")
        Me.btnRetorno.FlatAppearance.BorderSize = 0
        Me.btnRetorno.Name = "btnRetorno"
        Me.btnRetorno.UseVisualStyleBackColor = False
        '
        'btnEnviar
        '
        resources.ApplyResources(Me.btnEnviar, "btnEnviar")
        Me.btnEnviar.Image = My.Resources.Resources.Email2_45x35
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.UseVisualStyleBackColor = True
        '
        'cbxSetor
        '
        Me.cbxSetor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbxSetor, "cbxSetor")
        Me.cbxSetor.FormattingEnabled = True
        Me.cbxSetor.Name = "cbxSetor"
        '
        'DSCatalog_SendMail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cbxSetor)
        Me.Controls.Add(Me.txtHTML)
        Me.Controls.Add(Me.btnRetorno)
        Me.Controls.Add(Me.btnEnviar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMensagem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAssunto)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "DSCatalog_SendMail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDe As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAssunto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMensagem As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnEnviar As System.Windows.Forms.Button
    Friend WithEvents btnRetorno As System.Windows.Forms.Button
    Friend WithEvents txtHTML As System.Windows.Forms.TextBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents cbxSetor As System.Windows.Forms.ComboBox
End Class
