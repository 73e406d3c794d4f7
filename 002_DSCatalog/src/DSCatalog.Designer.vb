<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSCatalog
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSCatalog))
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.tlayout_TOPO = New System.Windows.Forms.TableLayoutPanel()
        Me.picLogo = New System.Windows.Forms.Panel()
        Me.flow_Coluna_1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnMenu = New System.Windows.Forms.Button()
        Me.btnLancamentos = New System.Windows.Forms.Button()
        Me.pnl_Table_Column2 = New System.Windows.Forms.Panel()
        Me.lblFiltroAvancado = New System.Windows.Forms.Label()
        Me.txtBusca = New System.Windows.Forms.TextBox()
        Me.btnBuscaAvancada = New System.Windows.Forms.Button()
        Me.picUpdate = New System.Windows.Forms.PictureBox()
        Me.lblUltimaVerificacao = New System.Windows.Forms.Label()
        Me.pnlDados = New System.Windows.Forms.Panel()
        Me.pnlFiltro = New System.Windows.Forms.Panel()
        Me.pnlMenuLateral = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCultureESES = New System.Windows.Forms.Button()
        Me.btnCultureENUS = New System.Windows.Forms.Button()
        Me.btnCulturePTBR = New System.Windows.Forms.Button()
        Me.btnHome = New System.Windows.Forms.Button()
        Me.btnRecolheMenuLateral = New System.Windows.Forms.Button()
        Me.btnSobreApp = New System.Windows.Forms.Button()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.btnCadastro = New System.Windows.Forms.Button()
        Me.btnSobreDS = New System.Windows.Forms.Button()
        Me.pnlFiltroAvancado = New System.Windows.Forms.Panel()
        Me.table_FiltroAvancado = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnFiltrar = New System.Windows.Forms.Button()
        Me.btnLimparFiltroAvancado = New System.Windows.Forms.Button()
        Me.pnl_Motor_Anos = New System.Windows.Forms.Panel()
        Me.cbxMotor_New = New System.Windows.Forms.ComboBox()
        Me.cbxAnoFinal = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbxAno = New System.Windows.Forms.ComboBox()
        Me.cbxMontadora_New = New System.Windows.Forms.ComboBox()
        Me.cbxModelo_New = New System.Windows.Forms.ComboBox()
        Me.cbxLinha_New = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerLoad = New System.ComponentModel.BackgroundWorker()
        Me.TimerGetUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorkerAutoSINC = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMenu.SuspendLayout()
        Me.tlayout_TOPO.SuspendLayout()
        Me.flow_Coluna_1.SuspendLayout()
        Me.pnl_Table_Column2.SuspendLayout()
        CType(Me.picUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFiltro.SuspendLayout()
        Me.pnlMenuLateral.SuspendLayout()
        Me.pnlFiltroAvancado.SuspendLayout()
        Me.table_FiltroAvancado.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.pnl_Motor_Anos.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        resources.ApplyResources(Me.pnlMenu, "pnlMenu")
        Me.pnlMenu.Controls.Add(Me.tlayout_TOPO)
        Me.pnlMenu.Controls.Add(Me.lblUltimaVerificacao)
        Me.pnlMenu.Name = "pnlMenu"
        '
        'tlayout_TOPO
        '
        resources.ApplyResources(Me.tlayout_TOPO, "tlayout_TOPO")
        Me.tlayout_TOPO.Controls.Add(Me.picLogo, 0, 0)
        Me.tlayout_TOPO.Controls.Add(Me.flow_Coluna_1, 1, 0)
        Me.tlayout_TOPO.Controls.Add(Me.pnl_Table_Column2, 2, 0)
        Me.tlayout_TOPO.Name = "tlayout_TOPO"
        '
        'picLogo
        '
        resources.ApplyResources(Me.picLogo, "picLogo")
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Name = "picLogo"
        '
        'flow_Coluna_1
        '
        Me.flow_Coluna_1.Controls.Add(Me.btnMenu)
        Me.flow_Coluna_1.Controls.Add(Me.btnLancamentos)
        resources.ApplyResources(Me.flow_Coluna_1, "flow_Coluna_1")
        Me.flow_Coluna_1.Name = "flow_Coluna_1"
        '
        'btnMenu
        '
        resources.ApplyResources(Me.btnMenu, "btnMenu")
        Me.btnMenu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMenu.FlatAppearance.BorderSize = 0
        Me.btnMenu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.btnMenu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnMenu.Image = My.Resources.Resources.Menu_2_44x44
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.UseVisualStyleBackColor = True
        '
        'btnLancamentos
        '
        resources.ApplyResources(Me.btnLancamentos, "btnLancamentos")
        Me.btnLancamentos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLancamentos.FlatAppearance.BorderSize = 0
        Me.btnLancamentos.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.btnLancamentos.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnLancamentos.Image = My.Resources.Resources.mais2_44x44
        Me.btnLancamentos.Name = "btnLancamentos"
        Me.ToolTip1.SetToolTip(Me.btnLancamentos, resources.GetString("btnLancamentos.ToolTip"))
        Me.btnLancamentos.UseVisualStyleBackColor = True
        '
        'pnl_Table_Column2
        '
        resources.ApplyResources(Me.pnl_Table_Column2, "pnl_Table_Column2")
        Me.pnl_Table_Column2.BackColor = System.Drawing.Color.White
        Me.pnl_Table_Column2.Controls.Add(Me.lblFiltroAvancado)
        Me.pnl_Table_Column2.Controls.Add(Me.txtBusca)
        Me.pnl_Table_Column2.Controls.Add(Me.btnBuscaAvancada)
        Me.pnl_Table_Column2.Controls.Add(Me.picUpdate)
        Me.pnl_Table_Column2.Name = "pnl_Table_Column2"
        '
        'lblFiltroAvancado
        '
        resources.ApplyResources(Me.lblFiltroAvancado, "lblFiltroAvancado")
        Me.lblFiltroAvancado.Name = "lblFiltroAvancado"
        '
        'txtBusca
        '
        Me.txtBusca.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtBusca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBusca.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBusca.Cursor = System.Windows.Forms.Cursors.IBeam
        resources.ApplyResources(Me.txtBusca, "txtBusca")
        Me.txtBusca.Name = "txtBusca"
        Me.ToolTip1.SetToolTip(Me.txtBusca, resources.GetString("txtBusca.ToolTip"))
        '
        'btnBuscaAvancada
        '
        resources.ApplyResources(Me.btnBuscaAvancada, "btnBuscaAvancada")
        Me.btnBuscaAvancada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuscaAvancada.FlatAppearance.BorderSize = 0
        Me.btnBuscaAvancada.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.btnBuscaAvancada.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBuscaAvancada.Image = My.Resources.Resources.SetaBaixoDupla_23x23
        Me.btnBuscaAvancada.Name = "btnBuscaAvancada"
        Me.ToolTip1.SetToolTip(Me.btnBuscaAvancada, resources.GetString("btnBuscaAvancada.ToolTip"))
        Me.btnBuscaAvancada.UseVisualStyleBackColor = True
        '
        'picUpdate
        '
        resources.ApplyResources(Me.picUpdate, "picUpdate")
        Me.picUpdate.BackColor = System.Drawing.Color.Transparent
        Me.picUpdate.Image = My.Resources.Resources.Engrenagem2
        Me.picUpdate.Name = "picUpdate"
        Me.picUpdate.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picUpdate, resources.GetString("picUpdate.ToolTip"))
        '
        'lblUltimaVerificacao
        '
        resources.ApplyResources(Me.lblUltimaVerificacao, "lblUltimaVerificacao")
        Me.lblUltimaVerificacao.Name = "lblUltimaVerificacao"
        '
        'pnlDados
        '
        resources.ApplyResources(Me.pnlDados, "pnlDados")
        Me.pnlDados.Name = "pnlDados"
        '
        'pnlFiltro
        '
        resources.ApplyResources(Me.pnlFiltro, "pnlFiltro")
        Me.pnlFiltro.Controls.Add(Me.pnlMenuLateral)
        Me.pnlFiltro.Controls.Add(Me.pnlFiltroAvancado)
        Me.pnlFiltro.Name = "pnlFiltro"
        '
        'pnlMenuLateral
        '
        resources.ApplyResources(Me.pnlMenuLateral, "pnlMenuLateral")
        Me.pnlMenuLateral.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.pnlMenuLateral.Controls.Add(Me.Label1)
        Me.pnlMenuLateral.Controls.Add(Me.btnCultureESES)
        Me.pnlMenuLateral.Controls.Add(Me.btnCultureENUS)
        Me.pnlMenuLateral.Controls.Add(Me.btnCulturePTBR)
        Me.pnlMenuLateral.Controls.Add(Me.btnHome)
        Me.pnlMenuLateral.Controls.Add(Me.btnRecolheMenuLateral)
        Me.pnlMenuLateral.Controls.Add(Me.btnSobreApp)
        Me.pnlMenuLateral.Controls.Add(Me.btnAtualizar)
        Me.pnlMenuLateral.Controls.Add(Me.btnCadastro)
        Me.pnlMenuLateral.Controls.Add(Me.btnSobreDS)
        Me.pnlMenuLateral.Name = "pnlMenuLateral"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Name = "Label1"
        '
        'btnCultureESES
        '
        Me.btnCultureESES.BackgroundImage = My.Resources.Resources.es_ES_24x24
        resources.ApplyResources(Me.btnCultureESES, "btnCultureESES")
        Me.btnCultureESES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCultureESES.FlatAppearance.BorderSize = 0
        Me.btnCultureESES.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCultureESES.Name = "btnCultureESES"
        Me.btnCultureESES.UseVisualStyleBackColor = True
        '
        'btnCultureENUS
        '
        Me.btnCultureENUS.BackgroundImage = My.Resources.Resources.en_US_24x24
        resources.ApplyResources(Me.btnCultureENUS, "btnCultureENUS")
        Me.btnCultureENUS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCultureENUS.FlatAppearance.BorderSize = 0
        Me.btnCultureENUS.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCultureENUS.Name = "btnCultureENUS"
        Me.btnCultureENUS.UseVisualStyleBackColor = True
        '
        'btnCulturePTBR
        '
        Me.btnCulturePTBR.BackgroundImage = My.Resources.Resources.pt_BR_24x24
        resources.ApplyResources(Me.btnCulturePTBR, "btnCulturePTBR")
        Me.btnCulturePTBR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCulturePTBR.FlatAppearance.BorderSize = 0
        Me.btnCulturePTBR.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCulturePTBR.Name = "btnCulturePTBR"
        Me.btnCulturePTBR.UseVisualStyleBackColor = True
        '
        'btnHome
        '
        Me.btnHome.FlatAppearance.BorderSize = 0
        Me.btnHome.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btnHome.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.btnHome, "btnHome")
        Me.btnHome.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnHome.Name = "btnHome"
        Me.btnHome.UseVisualStyleBackColor = True
        '
        'btnRecolheMenuLateral
        '
        resources.ApplyResources(Me.btnRecolheMenuLateral, "btnRecolheMenuLateral")
        Me.btnRecolheMenuLateral.FlatAppearance.BorderSize = 0
        Me.btnRecolheMenuLateral.Image = My.Resources.Resources.SetaDireita
        Me.btnRecolheMenuLateral.Name = "btnRecolheMenuLateral"
        Me.btnRecolheMenuLateral.UseVisualStyleBackColor = True
        '
        'btnSobreApp
        '
        Me.btnSobreApp.FlatAppearance.BorderSize = 0
        Me.btnSobreApp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btnSobreApp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.btnSobreApp, "btnSobreApp")
        Me.btnSobreApp.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSobreApp.Name = "btnSobreApp"
        Me.btnSobreApp.UseVisualStyleBackColor = True
        '
        'btnAtualizar
        '
        Me.btnAtualizar.FlatAppearance.BorderSize = 0
        Me.btnAtualizar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btnAtualizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.btnAtualizar, "btnAtualizar")
        Me.btnAtualizar.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'btnCadastro
        '
        Me.btnCadastro.FlatAppearance.BorderSize = 0
        Me.btnCadastro.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btnCadastro.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.btnCadastro, "btnCadastro")
        Me.btnCadastro.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCadastro.Name = "btnCadastro"
        Me.btnCadastro.UseVisualStyleBackColor = True
        '
        'btnSobreDS
        '
        Me.btnSobreDS.FlatAppearance.BorderSize = 0
        Me.btnSobreDS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.btnSobreDS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(4, Byte), Integer), CType(CType(43, Byte), Integer))
        resources.ApplyResources(Me.btnSobreDS, "btnSobreDS")
        Me.btnSobreDS.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSobreDS.Name = "btnSobreDS"
        Me.btnSobreDS.UseVisualStyleBackColor = True
        '
        'pnlFiltroAvancado
        '
        resources.ApplyResources(Me.pnlFiltroAvancado, "pnlFiltroAvancado")
        Me.pnlFiltroAvancado.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlFiltroAvancado.Controls.Add(Me.table_FiltroAvancado)
        Me.pnlFiltroAvancado.Name = "pnlFiltroAvancado"
        '
        'table_FiltroAvancado
        '
        resources.ApplyResources(Me.table_FiltroAvancado, "table_FiltroAvancado")
        Me.table_FiltroAvancado.Controls.Add(Me.FlowLayoutPanel2, 0, 4)
        Me.table_FiltroAvancado.Controls.Add(Me.pnl_Motor_Anos, 0, 2)
        Me.table_FiltroAvancado.Controls.Add(Me.cbxMontadora_New, 0, 0)
        Me.table_FiltroAvancado.Controls.Add(Me.cbxModelo_New, 0, 1)
        Me.table_FiltroAvancado.Controls.Add(Me.cbxLinha_New, 0, 3)
        Me.table_FiltroAvancado.Name = "table_FiltroAvancado"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.FlowLayoutPanel2.Controls.Add(Me.btnFiltrar)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnLimparFiltroAvancado)
        resources.ApplyResources(Me.FlowLayoutPanel2, "FlowLayoutPanel2")
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        '
        'btnFiltrar
        '
        resources.ApplyResources(Me.btnFiltrar, "btnFiltrar")
        Me.btnFiltrar.Name = "btnFiltrar"
        Me.btnFiltrar.UseVisualStyleBackColor = True
        '
        'btnLimparFiltroAvancado
        '
        resources.ApplyResources(Me.btnLimparFiltroAvancado, "btnLimparFiltroAvancado")
        Me.btnLimparFiltroAvancado.Name = "btnLimparFiltroAvancado"
        Me.btnLimparFiltroAvancado.TabStop = False
        Me.btnLimparFiltroAvancado.UseVisualStyleBackColor = True
        '
        'pnl_Motor_Anos
        '
        Me.pnl_Motor_Anos.Controls.Add(Me.cbxMotor_New)
        Me.pnl_Motor_Anos.Controls.Add(Me.cbxAnoFinal)
        Me.pnl_Motor_Anos.Controls.Add(Me.Label2)
        Me.pnl_Motor_Anos.Controls.Add(Me.cbxAno)
        resources.ApplyResources(Me.pnl_Motor_Anos, "pnl_Motor_Anos")
        Me.pnl_Motor_Anos.Name = "pnl_Motor_Anos"
        '
        'cbxMotor_New
        '
        resources.ApplyResources(Me.cbxMotor_New, "cbxMotor_New")
        Me.cbxMotor_New.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cbxMotor_New.FormattingEnabled = True
        Me.cbxMotor_New.Name = "cbxMotor_New"
        '
        'cbxAnoFinal
        '
        Me.cbxAnoFinal.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.cbxAnoFinal, "cbxAnoFinal")
        Me.cbxAnoFinal.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cbxAnoFinal.FormattingEnabled = True
        Me.cbxAnoFinal.Name = "cbxAnoFinal"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cbxAno
        '
        resources.ApplyResources(Me.cbxAno, "cbxAno")
        Me.cbxAno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbxAno.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cbxAno.FormattingEnabled = True
        Me.cbxAno.Name = "cbxAno"
        '
        'cbxMontadora_New
        '
        resources.ApplyResources(Me.cbxMontadora_New, "cbxMontadora_New")
        Me.cbxMontadora_New.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cbxMontadora_New.FormattingEnabled = True
        Me.cbxMontadora_New.Name = "cbxMontadora_New"
        '
        'cbxModelo_New
        '
        resources.ApplyResources(Me.cbxModelo_New, "cbxModelo_New")
        Me.cbxModelo_New.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cbxModelo_New.FormattingEnabled = True
        Me.cbxModelo_New.Name = "cbxModelo_New"
        '
        'cbxLinha_New
        '
        resources.ApplyResources(Me.cbxLinha_New, "cbxLinha_New")
        Me.cbxLinha_New.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cbxLinha_New.FormattingEnabled = True
        Me.cbxLinha_New.Name = "cbxLinha_New"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10000
        '
        'BackgroundWorkerLoad
        '
        '
        'TimerGetUpdate
        '
        Me.TimerGetUpdate.Interval = 900000
        '
        'BackgroundWorkerAutoSINC
        '
        '
        'DSCatalog
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlDados)
        Me.Controls.Add(Me.pnlFiltro)
        Me.Controls.Add(Me.pnlMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "DSCatalog"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlMenu.PerformLayout()
        Me.tlayout_TOPO.ResumeLayout(False)
        Me.flow_Coluna_1.ResumeLayout(False)
        Me.pnl_Table_Column2.ResumeLayout(False)
        Me.pnl_Table_Column2.PerformLayout()
        CType(Me.picUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFiltro.ResumeLayout(False)
        Me.pnlMenuLateral.ResumeLayout(False)
        Me.pnlMenuLateral.PerformLayout()
        Me.pnlFiltroAvancado.ResumeLayout(False)
        Me.table_FiltroAvancado.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.pnl_Motor_Anos.ResumeLayout(False)
        Me.pnl_Motor_Anos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents pnlFiltro As System.Windows.Forms.Panel
    Friend WithEvents pnlDados As System.Windows.Forms.Panel
    Friend WithEvents txtBusca As System.Windows.Forms.TextBox
    Friend WithEvents btnMenu As System.Windows.Forms.Button
    Friend WithEvents pnlFiltroAvancado As System.Windows.Forms.Panel
    Friend WithEvents btnFiltrar As System.Windows.Forms.Button
    Friend WithEvents btnBuscaAvancada As System.Windows.Forms.Button
    Friend WithEvents pnlMenuLateral As System.Windows.Forms.Panel
    Friend WithEvents btnSobreDS As System.Windows.Forms.Button
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
    Friend WithEvents btnCadastro As System.Windows.Forms.Button
    Friend WithEvents btnSobreApp As System.Windows.Forms.Button
    Friend WithEvents btnRecolheMenuLateral As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnLimparFiltroAvancado As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorkerLoad As System.ComponentModel.BackgroundWorker
    Friend WithEvents picUpdate As System.Windows.Forms.PictureBox
    Friend WithEvents btnHome As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.Panel
    Friend WithEvents TimerGetUpdate As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorkerAutoSINC As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCultureESES As System.Windows.Forms.Button
    Friend WithEvents btnCultureENUS As System.Windows.Forms.Button
    Friend WithEvents btnCulturePTBR As System.Windows.Forms.Button
    Friend WithEvents lblUltimaVerificacao As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tlayout_TOPO As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flow_Coluna_1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnl_Table_Column2 As System.Windows.Forms.Panel
    Friend WithEvents table_FiltroAvancado As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnl_Motor_Anos As System.Windows.Forms.Panel
    Friend WithEvents cbxAnoFinal As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbxAno As System.Windows.Forms.ComboBox
    Friend WithEvents cbxMotor_New As System.Windows.Forms.ComboBox
    Friend WithEvents cbxMontadora_New As System.Windows.Forms.ComboBox
    Friend WithEvents cbxModelo_New As System.Windows.Forms.ComboBox
    Friend WithEvents cbxLinha_New As System.Windows.Forms.ComboBox
    Friend WithEvents lblFiltroAvancado As System.Windows.Forms.Label
    Friend WithEvents btnLancamentos As System.Windows.Forms.Button
End Class
