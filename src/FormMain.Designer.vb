<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.Obj_Liste_Images = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Barre_Icones = New System.Windows.Forms.ToolStrip()
        Me.Obj_Icone_Raffraichir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CLIENTS_Obj_Icone_AjouterClient = New System.Windows.Forms.ToolStripButton()
        Me.CLIENTS_ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.BONS_Obj_Icone_AjouterClient = New System.Windows.Forms.ToolStripButton()
        Me.BONS_ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Icone_Tester = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.BONS_Obj_Icone_AjouterCorps = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Obj_Eti_Attente = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Obj_Eti_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.Obj_Menu = New System.Windows.Forms.Panel()
        Me.Obj_Bt_Select_Corps = New System.Windows.Forms.Button()
        Me.Obj_Bt_Select_Historique = New System.Windows.Forms.Button()
        Me.Obj_Bt_Select_Bons = New System.Windows.Forms.Button()
        Me.Obj_Bt_Select_Clients = New System.Windows.Forms.Button()
        Me.Obj_Conteneur_Principal = New System.Windows.Forms.SplitContainer()
        Me.Obj_Panneau_Chargement = New System.Windows.Forms.Panel()
        Me.Obj_Img_Logo = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Obj_Barre_Icones.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Obj_Menu.SuspendLayout()
        CType(Me.Obj_Conteneur_Principal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Obj_Conteneur_Principal.Panel1.SuspendLayout()
        Me.Obj_Conteneur_Principal.Panel2.SuspendLayout()
        Me.Obj_Conteneur_Principal.SuspendLayout()
        Me.Obj_Panneau_Chargement.SuspendLayout()
        CType(Me.Obj_Img_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_Liste_Images
        '
        Me.Obj_Liste_Images.ImageStream = CType(resources.GetObject("Obj_Liste_Images.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Obj_Liste_Images.TransparentColor = System.Drawing.Color.Transparent
        Me.Obj_Liste_Images.Images.SetKeyName(0, "bouton-cance-icone-9072-128.png")
        Me.Obj_Liste_Images.Images.SetKeyName(1, "bouton-ok-icone-6716-128.png")
        Me.Obj_Liste_Images.Images.SetKeyName(2, "loupe-icone-4171-16.png")
        '
        'Obj_Barre_Icones
        '
        Me.Obj_Barre_Icones.BackColor = System.Drawing.Color.White
        Me.Obj_Barre_Icones.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Obj_Barre_Icones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Icone_Raffraichir, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.CLIENTS_Obj_Icone_AjouterClient, Me.CLIENTS_ToolStripLabel2, Me.BONS_Obj_Icone_AjouterClient, Me.BONS_ToolStripLabel2, Me.Obj_Icone_Tester, Me.ToolStripLabel4, Me.BONS_Obj_Icone_AjouterCorps, Me.ToolStripLabel2})
        Me.Obj_Barre_Icones.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Barre_Icones.Name = "Obj_Barre_Icones"
        Me.Obj_Barre_Icones.Size = New System.Drawing.Size(1139, 39)
        Me.Obj_Barre_Icones.TabIndex = 14
        Me.Obj_Barre_Icones.Text = "ToolStrip1"
        '
        'Obj_Icone_Raffraichir
        '
        Me.Obj_Icone_Raffraichir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Icone_Raffraichir.Image = Global.ObvaRel.My.Resources.Resources.refresh
        Me.Obj_Icone_Raffraichir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Obj_Icone_Raffraichir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Icone_Raffraichir.Name = "Obj_Icone_Raffraichir"
        Me.Obj_Icone_Raffraichir.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Icone_Raffraichir.ToolTipText = "Raffraichir"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(100, 36)
        Me.ToolStripLabel1.Text = "Raffrichir"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'CLIENTS_Obj_Icone_AjouterClient
        '
        Me.CLIENTS_Obj_Icone_AjouterClient.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CLIENTS_Obj_Icone_AjouterClient.Image = Global.ObvaRel.My.Resources.Resources.client__1_
        Me.CLIENTS_Obj_Icone_AjouterClient.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CLIENTS_Obj_Icone_AjouterClient.Name = "CLIENTS_Obj_Icone_AjouterClient"
        Me.CLIENTS_Obj_Icone_AjouterClient.Size = New System.Drawing.Size(28, 36)
        Me.CLIENTS_Obj_Icone_AjouterClient.ToolTipText = "Ajouter un nouveau client"
        '
        'CLIENTS_ToolStripLabel2
        '
        Me.CLIENTS_ToolStripLabel2.AutoSize = False
        Me.CLIENTS_ToolStripLabel2.Name = "CLIENTS_ToolStripLabel2"
        Me.CLIENTS_ToolStripLabel2.Size = New System.Drawing.Size(100, 36)
        Me.CLIENTS_ToolStripLabel2.Text = "Nouveau Client"
        Me.CLIENTS_ToolStripLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BONS_Obj_Icone_AjouterClient
        '
        Me.BONS_Obj_Icone_AjouterClient.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BONS_Obj_Icone_AjouterClient.Image = Global.ObvaRel.My.Resources.Resources.carte_cadeau
        Me.BONS_Obj_Icone_AjouterClient.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BONS_Obj_Icone_AjouterClient.Name = "BONS_Obj_Icone_AjouterClient"
        Me.BONS_Obj_Icone_AjouterClient.Size = New System.Drawing.Size(28, 36)
        Me.BONS_Obj_Icone_AjouterClient.ToolTipText = "Ajouter un nouveau client"
        '
        'BONS_ToolStripLabel2
        '
        Me.BONS_ToolStripLabel2.Name = "BONS_ToolStripLabel2"
        Me.BONS_ToolStripLabel2.Size = New System.Drawing.Size(79, 36)
        Me.BONS_ToolStripLabel2.Text = "Nouveau Bon"
        '
        'Obj_Icone_Tester
        '
        Me.Obj_Icone_Tester.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Obj_Icone_Tester.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Obj_Icone_Tester.Image = Global.ObvaRel.My.Resources.Resources.test
        Me.Obj_Icone_Tester.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Obj_Icone_Tester.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Obj_Icone_Tester.Name = "Obj_Icone_Tester"
        Me.Obj_Icone_Tester.Size = New System.Drawing.Size(36, 36)
        Me.Obj_Icone_Tester.ToolTipText = "Tester Connexion"
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel4.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(68, 36)
        Me.ToolStripLabel4.Text = "v2023-09-19"
        Me.ToolStripLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BONS_Obj_Icone_AjouterCorps
        '
        Me.BONS_Obj_Icone_AjouterCorps.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BONS_Obj_Icone_AjouterCorps.Image = Global.ObvaRel.My.Resources.Resources.corps__1_
        Me.BONS_Obj_Icone_AjouterCorps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BONS_Obj_Icone_AjouterCorps.Name = "BONS_Obj_Icone_AjouterCorps"
        Me.BONS_Obj_Icone_AjouterCorps.Size = New System.Drawing.Size(28, 36)
        Me.BONS_Obj_Icone_AjouterCorps.ToolTipText = "Ajouter un nouveau client"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(81, 36)
        Me.ToolStripLabel2.Text = "Nouveau Soin"
        '
        'Obj_Eti_Attente
        '
        Me.Obj_Eti_Attente.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Eti_Attente.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Eti_Attente.Location = New System.Drawing.Point(121, 20)
        Me.Obj_Eti_Attente.Name = "Obj_Eti_Attente"
        Me.Obj_Eti_Attente.Size = New System.Drawing.Size(510, 84)
        Me.Obj_Eti_Attente.TabIndex = 15
        Me.Obj_Eti_Attente.Text = "Connexion à Renrerio.Fr" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Veuillez patienter ..."
        Me.Obj_Eti_Attente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Obj_Eti_Info, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1139, 22)
        Me.StatusStrip1.TabIndex = 16
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Obj_Eti_Info
        '
        Me.Obj_Eti_Info.AutoSize = False
        Me.Obj_Eti_Info.Name = "Obj_Eti_Info"
        Me.Obj_Eti_Info.Size = New System.Drawing.Size(580, 17)
        Me.Obj_Eti_Info.Text = "Scanner un code..."
        Me.Obj_Eti_Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'Obj_Menu
        '
        Me.Obj_Menu.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Obj_Menu.Controls.Add(Me.Obj_Bt_Select_Corps)
        Me.Obj_Menu.Controls.Add(Me.Obj_Bt_Select_Historique)
        Me.Obj_Menu.Controls.Add(Me.Obj_Bt_Select_Bons)
        Me.Obj_Menu.Controls.Add(Me.Obj_Bt_Select_Clients)
        Me.Obj_Menu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Menu.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Menu.Name = "Obj_Menu"
        Me.Obj_Menu.Size = New System.Drawing.Size(119, 500)
        Me.Obj_Menu.TabIndex = 17
        '
        'Obj_Bt_Select_Corps
        '
        Me.Obj_Bt_Select_Corps.Image = Global.ObvaRel.My.Resources.Resources.corps__1_
        Me.Obj_Bt_Select_Corps.Location = New System.Drawing.Point(14, 210)
        Me.Obj_Bt_Select_Corps.Name = "Obj_Bt_Select_Corps"
        Me.Obj_Bt_Select_Corps.Size = New System.Drawing.Size(90, 90)
        Me.Obj_Bt_Select_Corps.TabIndex = 21
        Me.Obj_Bt_Select_Corps.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Obj_Bt_Select_Corps.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Select_Historique
        '
        Me.Obj_Bt_Select_Historique.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Select_Historique.Image = Global.ObvaRel.My.Resources.Resources.archiver
        Me.Obj_Bt_Select_Historique.Location = New System.Drawing.Point(12, 394)
        Me.Obj_Bt_Select_Historique.Name = "Obj_Bt_Select_Historique"
        Me.Obj_Bt_Select_Historique.Size = New System.Drawing.Size(90, 90)
        Me.Obj_Bt_Select_Historique.TabIndex = 20
        Me.Obj_Bt_Select_Historique.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Obj_Bt_Select_Historique.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Select_Bons
        '
        Me.Obj_Bt_Select_Bons.Image = Global.ObvaRel.My.Resources.Resources.carte_cadeau
        Me.Obj_Bt_Select_Bons.Location = New System.Drawing.Point(14, 112)
        Me.Obj_Bt_Select_Bons.Name = "Obj_Bt_Select_Bons"
        Me.Obj_Bt_Select_Bons.Size = New System.Drawing.Size(90, 90)
        Me.Obj_Bt_Select_Bons.TabIndex = 19
        Me.Obj_Bt_Select_Bons.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Obj_Bt_Select_Bons.UseVisualStyleBackColor = True
        '
        'Obj_Bt_Select_Clients
        '
        Me.Obj_Bt_Select_Clients.BackColor = System.Drawing.Color.Gray
        Me.Obj_Bt_Select_Clients.ForeColor = System.Drawing.Color.White
        Me.Obj_Bt_Select_Clients.Image = Global.ObvaRel.My.Resources.Resources.client__1_
        Me.Obj_Bt_Select_Clients.Location = New System.Drawing.Point(14, 16)
        Me.Obj_Bt_Select_Clients.Name = "Obj_Bt_Select_Clients"
        Me.Obj_Bt_Select_Clients.Size = New System.Drawing.Size(90, 90)
        Me.Obj_Bt_Select_Clients.TabIndex = 18
        Me.Obj_Bt_Select_Clients.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Obj_Bt_Select_Clients.UseVisualStyleBackColor = False
        '
        'Obj_Conteneur_Principal
        '
        Me.Obj_Conteneur_Principal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Conteneur_Principal.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.Obj_Conteneur_Principal.IsSplitterFixed = True
        Me.Obj_Conteneur_Principal.Location = New System.Drawing.Point(0, 39)
        Me.Obj_Conteneur_Principal.Name = "Obj_Conteneur_Principal"
        '
        'Obj_Conteneur_Principal.Panel1
        '
        Me.Obj_Conteneur_Principal.Panel1.Controls.Add(Me.Obj_Menu)
        '
        'Obj_Conteneur_Principal.Panel2
        '
        Me.Obj_Conteneur_Principal.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Obj_Conteneur_Principal.Panel2.Controls.Add(Me.Obj_Panneau_Chargement)
        Me.Obj_Conteneur_Principal.Size = New System.Drawing.Size(1139, 500)
        Me.Obj_Conteneur_Principal.SplitterDistance = 119
        Me.Obj_Conteneur_Principal.TabIndex = 18
        '
        'Obj_Panneau_Chargement
        '
        Me.Obj_Panneau_Chargement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Obj_Panneau_Chargement.BackColor = System.Drawing.Color.White
        Me.Obj_Panneau_Chargement.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Obj_Panneau_Chargement.Controls.Add(Me.Obj_Img_Logo)
        Me.Obj_Panneau_Chargement.Controls.Add(Me.Obj_Eti_Attente)
        Me.Obj_Panneau_Chargement.Location = New System.Drawing.Point(187, 172)
        Me.Obj_Panneau_Chargement.Name = "Obj_Panneau_Chargement"
        Me.Obj_Panneau_Chargement.Size = New System.Drawing.Size(651, 125)
        Me.Obj_Panneau_Chargement.TabIndex = 16
        Me.Obj_Panneau_Chargement.Visible = False
        '
        'Obj_Img_Logo
        '
        Me.Obj_Img_Logo.BackColor = System.Drawing.Color.Transparent
        Me.Obj_Img_Logo.Image = Global.ObvaRel.My.Resources.Resources.bs
        Me.Obj_Img_Logo.Location = New System.Drawing.Point(6, 8)
        Me.Obj_Img_Logo.Name = "Obj_Img_Logo"
        Me.Obj_Img_Logo.Size = New System.Drawing.Size(112, 105)
        Me.Obj_Img_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Obj_Img_Logo.TabIndex = 0
        Me.Obj_Img_Logo.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.Image = Global.ObvaRel.My.Resources.Resources.Logo_bs_instituts_et_spa_Plan_de_travail_1_scaled_1_p7g2xpm0qelpxviv0nuz2ld781le5df0vgu79v6qrk
        Me.PictureBox1.Location = New System.Drawing.Point(539, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(226, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1139, 561)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Obj_Conteneur_Principal)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Obj_Barre_Icones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(950, 500)
        Me.Name = "FormMain"
        Me.Text = "RENRERIO - Solution"
        Me.Obj_Barre_Icones.ResumeLayout(False)
        Me.Obj_Barre_Icones.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Obj_Menu.ResumeLayout(False)
        Me.Obj_Conteneur_Principal.Panel1.ResumeLayout(False)
        Me.Obj_Conteneur_Principal.Panel2.ResumeLayout(False)
        CType(Me.Obj_Conteneur_Principal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Obj_Conteneur_Principal.ResumeLayout(False)
        Me.Obj_Panneau_Chargement.ResumeLayout(False)
        CType(Me.Obj_Img_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Obj_Barre_Icones As ToolStrip
    Friend WithEvents CLIENTS_Obj_Icone_AjouterClient As ToolStripButton
    Friend WithEvents Obj_Icone_Tester As ToolStripButton
    Friend WithEvents Obj_Liste_Images As ImageList
    Friend WithEvents Obj_Eti_Attente As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents Obj_Eti_Info As ToolStripStatusLabel
    Friend WithEvents Obj_Icone_Raffraichir As ToolStripButton
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents CLIENTS_ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents Obj_Bt_Select_Clients As Button
    Friend WithEvents Obj_Bt_Select_Bons As Button
    Friend WithEvents Obj_Menu As Panel
    Friend WithEvents BONS_Obj_Icone_AjouterClient As ToolStripButton
    Friend WithEvents BONS_ToolStripLabel2 As ToolStripLabel
    Friend WithEvents Obj_Bt_Select_Historique As Button
    Friend WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Friend WithEvents Obj_Conteneur_Principal As SplitContainer
    Friend WithEvents Obj_Panneau_Chargement As Panel
    Friend WithEvents Obj_Img_Logo As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents Obj_Bt_Select_Corps As Button
    Friend WithEvents BONS_Obj_Icone_AjouterCorps As ToolStripButton
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
End Class
