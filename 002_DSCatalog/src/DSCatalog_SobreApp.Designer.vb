<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSCatalog_SobreApp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DSCatalog_SobreApp))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.linkSiteWelritix = New System.Windows.Forms.LinkLabel()
        Me.picLogoBric = New System.Windows.Forms.PictureBox()
        Me.lblLastCheckUpdate = New System.Windows.Forms.Label()
        Me.lblAppVersion = New System.Windows.Forms.Label()
        Me.lblNomeProduto = New System.Windows.Forms.Label()
        Me.rtbContrato = New System.Windows.Forms.RichTextBox()
        Me.btnCultureESES = New System.Windows.Forms.Button()
        Me.btnCultureENUS = New System.Windows.Forms.Button()
        Me.btnCulturePTBR = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.picLogoBric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.Panel1.Controls.Add(Me.linkSiteWelritix)
        Me.Panel1.Controls.Add(Me.picLogoBric)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'linkSiteWelritix
        '
        resources.ApplyResources(Me.linkSiteWelritix, "linkSiteWelritix")
        Me.linkSiteWelritix.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkSiteWelritix.LinkColor = System.Drawing.SystemColors.ControlLightLight
        Me.linkSiteWelritix.Name = "linkSiteWelritix"
        Me.linkSiteWelritix.TabStop = True
        Me.linkSiteWelritix.VisitedLinkColor = System.Drawing.Color.White
        '
        'picLogoBric
        '
        Me.picLogoBric.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogoBric.Image = Global.DS_Catalog.My.Resources.Resources.Logo_Branco
        resources.ApplyResources(Me.picLogoBric, "picLogoBric")
        Me.picLogoBric.Name = "picLogoBric"
        Me.picLogoBric.TabStop = False
        '
        'lblLastCheckUpdate
        '
        resources.ApplyResources(Me.lblLastCheckUpdate, "lblLastCheckUpdate")
        Me.lblLastCheckUpdate.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblLastCheckUpdate.Name = "lblLastCheckUpdate"
        '
        'lblAppVersion
        '
        resources.ApplyResources(Me.lblAppVersion, "lblAppVersion")
        Me.lblAppVersion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblAppVersion.Name = "lblAppVersion"
        '
        'lblNomeProduto
        '
        resources.ApplyResources(Me.lblNomeProduto, "lblNomeProduto")
        Me.lblNomeProduto.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblNomeProduto.Name = "lblNomeProduto"
        '
        'rtbContrato
        '
        Me.rtbContrato.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.rtbContrato.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.rtbContrato, "rtbContrato")
        Me.rtbContrato.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.rtbContrato.Name = "rtbContrato"
        Me.rtbContrato.ReadOnly = True
        '
        'btnCultureESES
        '
        Me.btnCultureESES.BackgroundImage = Global.DS_Catalog.My.Resources.Resources.es_ES_24x24
        resources.ApplyResources(Me.btnCultureESES, "btnCultureESES")
        Me.btnCultureESES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCultureESES.FlatAppearance.BorderSize = 0
        Me.btnCultureESES.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCultureESES.Name = "btnCultureESES"
        Me.btnCultureESES.UseVisualStyleBackColor = True
        '
        'btnCultureENUS
        '
        Me.btnCultureENUS.BackgroundImage = Global.DS_Catalog.My.Resources.Resources.en_US_24x24
        resources.ApplyResources(Me.btnCultureENUS, "btnCultureENUS")
        Me.btnCultureENUS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCultureENUS.FlatAppearance.BorderSize = 0
        Me.btnCultureENUS.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCultureENUS.Name = "btnCultureENUS"
        Me.btnCultureENUS.UseVisualStyleBackColor = True
        '
        'btnCulturePTBR
        '
        Me.btnCulturePTBR.BackgroundImage = Global.DS_Catalog.My.Resources.Resources.pt_BR_24x24
        resources.ApplyResources(Me.btnCulturePTBR, "btnCulturePTBR")
        Me.btnCulturePTBR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCulturePTBR.FlatAppearance.BorderSize = 0
        Me.btnCulturePTBR.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCulturePTBR.Name = "btnCulturePTBR"
        Me.btnCulturePTBR.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Name = "Label1"
        '
        'DSCatalog_SobreApp
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCultureESES)
        Me.Controls.Add(Me.btnCultureENUS)
        Me.Controls.Add(Me.btnCulturePTBR)
        Me.Controls.Add(Me.rtbContrato)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblLastCheckUpdate)
        Me.Controls.Add(Me.lblNomeProduto)
        Me.Controls.Add(Me.lblAppVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "DSCatalog_SobreApp"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picLogoBric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picLogoBric As System.Windows.Forms.PictureBox
    Friend WithEvents linkSiteWelritix As System.Windows.Forms.LinkLabel
    Friend WithEvents lblNomeProduto As System.Windows.Forms.Label
    Friend WithEvents lblLastCheckUpdate As System.Windows.Forms.Label
    Friend WithEvents lblAppVersion As System.Windows.Forms.Label
    Friend WithEvents rtbContrato As System.Windows.Forms.RichTextBox
    Friend WithEvents btnCulturePTBR As System.Windows.Forms.Button
    Friend WithEvents btnCultureENUS As System.Windows.Forms.Button
    Friend WithEvents btnCultureESES As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
