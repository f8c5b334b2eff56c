<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Bons
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Bons))
        Me.BONS_Obj_Onglets = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Obj_Autovalidation = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BONS_Obj_IconeGros = New System.Windows.Forms.PictureBox()
        Me.BONS_Obj_Eti_Etat_Abonnement = New System.Windows.Forms.Label()
        Me.BONS_Obj_Eti_Etat_Abonnement_Date = New System.Windows.Forms.Label()
        Me.BONS_Obj_Eti_Identité = New System.Windows.Forms.Label()
        Me.BONS_Obj_Bt_Verifier = New System.Windows.Forms.Button()
        Me.BONS_Obj_Zt_Code = New System.Windows.Forms.TextBox()
        Me.BONS_Obj_Eti_TagTrouver = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Obj_Img_IndicateurNew = New System.Windows.Forms.PictureBox()
        Me.Obj_Panneau_Commentaires = New System.Windows.Forms.Panel()
        Me.BONS_Obj_Eti_Commentaire = New System.Windows.Forms.Label()
        Me.Obj_Bt_AutresActions = New System.Windows.Forms.Button()
        Me.Obj_Menu_Contextuel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SupprimerCeCommentaireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AffichercommentairesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AffichermodificationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Obj_Liste_Informations = New System.Windows.Forms.ListView()
        Me.Obj_Col_Commentaire_Ico = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Col_Commentaire_Date = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Col_Commentaire_Description = New System.Windows.Forms.ColumnHeader()
        Me.Obj_Col_Commentaire_Site = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Images = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Zt_Commentaire_Ajouter = New System.Windows.Forms.TextBox()
        Me.Obj_Bt_Ajouter = New System.Windows.Forms.Button()
        Me.BONS_Obj_Utiliser = New System.Windows.Forms.CheckBox()
        Me.BONS_Obj_Opt_Manuel = New System.Windows.Forms.RadioButton()
        Me.BONS_Obj_Opt_Web = New System.Windows.Forms.RadioButton()
        Me.BONS_Obj_Zt_DateE = New System.Windows.Forms.DateTimePicker()
        Me.BONS_Obj_Zt_DateA = New System.Windows.Forms.DateTimePicker()
        Me.BONS_Obj_Bt_Ajouter_Modifier = New System.Windows.Forms.Button()
        Me.BONS_Obj_Eti_DateE = New System.Windows.Forms.Label()
        Me.BONS_Obj_Eti_DateA = New System.Windows.Forms.Label()
        Me.BONS_Obj_Zt_TagCode = New System.Windows.Forms.TextBox()
        Me.BONS_Obj_Eti_Tag = New System.Windows.Forms.Label()
        Me.BONS_Obj_Icone = New System.Windows.Forms.PictureBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.obj_opt_bon_find_tag = New System.Windows.Forms.CheckBox()
        Me.obj_opt_bon_find_periode = New System.Windows.Forms.CheckBox()
        Me.Obj_Zt_TagCommentaire = New System.Windows.Forms.TextBox()
        Me.Obj_Liste_Etat = New System.Windows.Forms.ComboBox()
        Me.obj_opt_bon_find_etat = New System.Windows.Forms.CheckBox()
        Me.Obj_Zt_DateA = New System.Windows.Forms.DateTimePicker()
        Me.Obj_ZT_DateE = New System.Windows.Forms.DateTimePicker()
        Me.Obj_Bt_Bouton = New System.Windows.Forms.Button()
        Me.Obj_Liste_Bons = New System.Windows.Forms.ListView()
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader43 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Cadre_Bons = New System.Windows.Forms.Panel()
        Me.BONS_Obj_Onglets.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.BONS_Obj_IconeGros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.Obj_Img_IndicateurNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Obj_Panneau_Commentaires.SuspendLayout()
        Me.Obj_Menu_Contextuel.SuspendLayout()
        CType(Me.BONS_Obj_Icone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Obj_Cadre_Bons.SuspendLayout()
        Me.SuspendLayout()
        '
        'BONS_Obj_Onglets
        '
        Me.BONS_Obj_Onglets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Onglets.Controls.Add(Me.TabPage4)
        Me.BONS_Obj_Onglets.Controls.Add(Me.TabPage5)
        Me.BONS_Obj_Onglets.Controls.Add(Me.TabPage6)
        Me.BONS_Obj_Onglets.ImageList = Me.Obj_Images
        Me.BONS_Obj_Onglets.Location = New System.Drawing.Point(12, 12)
        Me.BONS_Obj_Onglets.Name = "BONS_Obj_Onglets"
        Me.BONS_Obj_Onglets.SelectedIndex = 0
        Me.BONS_Obj_Onglets.Size = New System.Drawing.Size(635, 669)
        Me.BONS_Obj_Onglets.TabIndex = 19
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Obj_Autovalidation)
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Controls.Add(Me.BONS_Obj_Eti_Identité)
        Me.TabPage4.Controls.Add(Me.BONS_Obj_Bt_Verifier)
        Me.TabPage4.Controls.Add(Me.BONS_Obj_Zt_Code)
        Me.TabPage4.Controls.Add(Me.BONS_Obj_Eti_TagTrouver)
        Me.TabPage4.ImageIndex = 4
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(627, 642)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Scanner"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Obj_Autovalidation
        '
        Me.Obj_Autovalidation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Autovalidation.AutoSize = True
        Me.Obj_Autovalidation.Location = New System.Drawing.Point(402, 81)
        Me.Obj_Autovalidation.Name = "Obj_Autovalidation"
        Me.Obj_Autovalidation.Size = New System.Drawing.Size(83, 17)
        Me.Obj_Autovalidation.TabIndex = 19
        Me.Obj_Autovalidation.Text = "Auto-Valider"
        Me.Obj_Autovalidation.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.BONS_Obj_IconeGros)
        Me.Panel1.Controls.Add(Me.BONS_Obj_Eti_Etat_Abonnement)
        Me.Panel1.Controls.Add(Me.BONS_Obj_Eti_Etat_Abonnement_Date)
        Me.Panel1.Location = New System.Drawing.Point(30, 109)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(576, 190)
        Me.Panel1.TabIndex = 18
        '
        'BONS_Obj_IconeGros
        '
        Me.BONS_Obj_IconeGros.Image = My.Resources.Resources.icone_valide
        Me.BONS_Obj_IconeGros.Location = New System.Drawing.Point(272, 14)
        Me.BONS_Obj_IconeGros.Name = "BONS_Obj_IconeGros"
        Me.BONS_Obj_IconeGros.Size = New System.Drawing.Size(64, 64)
        Me.BONS_Obj_IconeGros.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BONS_Obj_IconeGros.TabIndex = 17
        Me.BONS_Obj_IconeGros.TabStop = False
        Me.BONS_Obj_IconeGros.Visible = False
        '
        'BONS_Obj_Eti_Etat_Abonnement
        '
        Me.BONS_Obj_Eti_Etat_Abonnement.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BONS_Obj_Eti_Etat_Abonnement.ForeColor = System.Drawing.Color.DarkGreen
        Me.BONS_Obj_Eti_Etat_Abonnement.Location = New System.Drawing.Point(11, 95)
        Me.BONS_Obj_Eti_Etat_Abonnement.Name = "BONS_Obj_Eti_Etat_Abonnement"
        Me.BONS_Obj_Eti_Etat_Abonnement.Size = New System.Drawing.Size(564, 42)
        Me.BONS_Obj_Eti_Etat_Abonnement.TabIndex = 14
        Me.BONS_Obj_Eti_Etat_Abonnement.Text = "Bon Valide"
        Me.BONS_Obj_Eti_Etat_Abonnement.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BONS_Obj_Eti_Etat_Abonnement.Visible = False
        '
        'BONS_Obj_Eti_Etat_Abonnement_Date
        '
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.ForeColor = System.Drawing.Color.DarkGreen
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.Location = New System.Drawing.Point(14, 147)
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.Name = "BONS_Obj_Eti_Etat_Abonnement_Date"
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.Size = New System.Drawing.Size(561, 24)
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.TabIndex = 15
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.Text = "30-12-2015 à 30-12-2013 (232 jours restants)"
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BONS_Obj_Eti_Etat_Abonnement_Date.Visible = False
        '
        'BONS_Obj_Eti_Identité
        '
        Me.BONS_Obj_Eti_Identité.Dock = System.Windows.Forms.DockStyle.Top
        Me.BONS_Obj_Eti_Identité.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BONS_Obj_Eti_Identité.ForeColor = System.Drawing.Color.DarkGreen
        Me.BONS_Obj_Eti_Identité.Location = New System.Drawing.Point(3, 3)
        Me.BONS_Obj_Eti_Identité.Name = "BONS_Obj_Eti_Identité"
        Me.BONS_Obj_Eti_Identité.Size = New System.Drawing.Size(621, 38)
        Me.BONS_Obj_Eti_Identité.TabIndex = 16
        Me.BONS_Obj_Eti_Identité.Text = "Martin Claire"
        Me.BONS_Obj_Eti_Identité.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BONS_Obj_Eti_Identité.Visible = False
        '
        'BONS_Obj_Bt_Verifier
        '
        Me.BONS_Obj_Bt_Verifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Bt_Verifier.Location = New System.Drawing.Point(489, 44)
        Me.BONS_Obj_Bt_Verifier.Name = "BONS_Obj_Bt_Verifier"
        Me.BONS_Obj_Bt_Verifier.Size = New System.Drawing.Size(83, 31)
        Me.BONS_Obj_Bt_Verifier.TabIndex = 5
        Me.BONS_Obj_Bt_Verifier.Text = "&Vérifier"
        Me.BONS_Obj_Bt_Verifier.UseVisualStyleBackColor = True
        '
        'BONS_Obj_Zt_Code
        '
        Me.BONS_Obj_Zt_Code.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Zt_Code.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BONS_Obj_Zt_Code.Location = New System.Drawing.Point(120, 44)
        Me.BONS_Obj_Zt_Code.MaxLength = 20
        Me.BONS_Obj_Zt_Code.Name = "BONS_Obj_Zt_Code"
        Me.BONS_Obj_Zt_Code.Size = New System.Drawing.Size(363, 31)
        Me.BONS_Obj_Zt_Code.TabIndex = 4
        '
        'BONS_Obj_Eti_TagTrouver
        '
        Me.BONS_Obj_Eti_TagTrouver.AutoSize = True
        Me.BONS_Obj_Eti_TagTrouver.Location = New System.Drawing.Point(54, 56)
        Me.BONS_Obj_Eti_TagTrouver.Name = "BONS_Obj_Eti_TagTrouver"
        Me.BONS_Obj_Eti_TagTrouver.Size = New System.Drawing.Size(60, 13)
        Me.BONS_Obj_Eti_TagTrouver.TabIndex = 3
        Me.BONS_Obj_Eti_TagTrouver.Text = "Tag Code :"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Obj_Img_IndicateurNew)
        Me.TabPage5.Controls.Add(Me.Obj_Panneau_Commentaires)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Utiliser)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Opt_Manuel)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Opt_Web)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Zt_DateE)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Zt_DateA)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Bt_Ajouter_Modifier)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Eti_DateE)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Eti_DateA)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Zt_TagCode)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Eti_Tag)
        Me.TabPage5.Controls.Add(Me.BONS_Obj_Icone)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(627, 642)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Bon cadeau"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Obj_Img_IndicateurNew
        '
        Me.Obj_Img_IndicateurNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Img_IndicateurNew.Image = My.Resources.Resources.nouveau_badge
        Me.Obj_Img_IndicateurNew.Location = New System.Drawing.Point(548, 24)
        Me.Obj_Img_IndicateurNew.Name = "Obj_Img_IndicateurNew"
        Me.Obj_Img_IndicateurNew.Size = New System.Drawing.Size(64, 64)
        Me.Obj_Img_IndicateurNew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Obj_Img_IndicateurNew.TabIndex = 32
        Me.Obj_Img_IndicateurNew.TabStop = False
        '
        'Obj_Panneau_Commentaires
        '
        Me.Obj_Panneau_Commentaires.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.BONS_Obj_Eti_Commentaire)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Bt_AutresActions)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Liste_Informations)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Zt_Commentaire_Ajouter)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Bt_Ajouter)
        Me.Obj_Panneau_Commentaires.Enabled = False
        Me.Obj_Panneau_Commentaires.Location = New System.Drawing.Point(3, 213)
        Me.Obj_Panneau_Commentaires.Name = "Obj_Panneau_Commentaires"
        Me.Obj_Panneau_Commentaires.Size = New System.Drawing.Size(621, 421)
        Me.Obj_Panneau_Commentaires.TabIndex = 25
        '
        'BONS_Obj_Eti_Commentaire
        '
        Me.BONS_Obj_Eti_Commentaire.AutoSize = True
        Me.BONS_Obj_Eti_Commentaire.Location = New System.Drawing.Point(5, 13)
        Me.BONS_Obj_Eti_Commentaire.Name = "BONS_Obj_Eti_Commentaire"
        Me.BONS_Obj_Eti_Commentaire.Size = New System.Drawing.Size(65, 13)
        Me.BONS_Obj_Eti_Commentaire.TabIndex = 10
        Me.BONS_Obj_Eti_Commentaire.Text = "Information :"
        '
        'Obj_Bt_AutresActions
        '
        Me.Obj_Bt_AutresActions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_AutresActions.ContextMenuStrip = Me.Obj_Menu_Contextuel
        Me.Obj_Bt_AutresActions.Location = New System.Drawing.Point(589, 8)
        Me.Obj_Bt_AutresActions.Name = "Obj_Bt_AutresActions"
        Me.Obj_Bt_AutresActions.Size = New System.Drawing.Size(26, 23)
        Me.Obj_Bt_AutresActions.TabIndex = 24
        Me.Obj_Bt_AutresActions.Text = "..."
        Me.Obj_Bt_AutresActions.UseVisualStyleBackColor = True
        '
        'Obj_Menu_Contextuel
        '
        Me.Obj_Menu_Contextuel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupprimerCeCommentaireToolStripMenuItem, Me.ToolStripMenuItem1, Me.AffichercommentairesToolStripMenuItem, Me.AffichermodificationToolStripMenuItem})
        Me.Obj_Menu_Contextuel.Name = "Obj_Menu_Contextuel"
        Me.Obj_Menu_Contextuel.Size = New System.Drawing.Size(219, 76)
        '
        'SupprimerCeCommentaireToolStripMenuItem
        '
        Me.SupprimerCeCommentaireToolStripMenuItem.Name = "SupprimerCeCommentaireToolStripMenuItem"
        Me.SupprimerCeCommentaireToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.SupprimerCeCommentaireToolStripMenuItem.Text = "&Supprimer ce commentaire"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(215, 6)
        '
        'AffichercommentairesToolStripMenuItem
        '
        Me.AffichercommentairesToolStripMenuItem.Checked = True
        Me.AffichercommentairesToolStripMenuItem.CheckOnClick = True
        Me.AffichercommentairesToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AffichercommentairesToolStripMenuItem.Name = "AffichercommentairesToolStripMenuItem"
        Me.AffichercommentairesToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.AffichercommentairesToolStripMenuItem.Text = "Afficher &commentaires"
        '
        'AffichermodificationToolStripMenuItem
        '
        Me.AffichermodificationToolStripMenuItem.Checked = True
        Me.AffichermodificationToolStripMenuItem.CheckOnClick = True
        Me.AffichermodificationToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AffichermodificationToolStripMenuItem.Name = "AffichermodificationToolStripMenuItem"
        Me.AffichermodificationToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.AffichermodificationToolStripMenuItem.Text = "Afficher &modification"
        '
        'Obj_Liste_Informations
        '
        Me.Obj_Liste_Informations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Liste_Informations.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Obj_Col_Commentaire_Ico, Me.Obj_Col_Commentaire_Date, Me.Obj_Col_Commentaire_Description, Me.Obj_Col_Commentaire_Site})
        Me.Obj_Liste_Informations.ContextMenuStrip = Me.Obj_Menu_Contextuel
        Me.Obj_Liste_Informations.FullRowSelect = True
        Me.Obj_Liste_Informations.GridLines = True
        Me.Obj_Liste_Informations.HideSelection = False
        Me.Obj_Liste_Informations.Location = New System.Drawing.Point(3, 36)
        Me.Obj_Liste_Informations.MultiSelect = False
        Me.Obj_Liste_Informations.Name = "Obj_Liste_Informations"
        Me.Obj_Liste_Informations.Size = New System.Drawing.Size(612, 382)
        Me.Obj_Liste_Informations.SmallImageList = Me.Obj_Images
        Me.Obj_Liste_Informations.StateImageList = Me.Obj_Images
        Me.Obj_Liste_Informations.TabIndex = 20
        Me.Obj_Liste_Informations.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Informations.View = System.Windows.Forms.View.Details
        '
        'Obj_Col_Commentaire_Ico
        '
        Me.Obj_Col_Commentaire_Ico.Text = ""
        Me.Obj_Col_Commentaire_Ico.Width = 30
        '
        'Obj_Col_Commentaire_Date
        '
        Me.Obj_Col_Commentaire_Date.Text = "Date"
        Me.Obj_Col_Commentaire_Date.Width = 140
        '
        'Obj_Col_Commentaire_Description
        '
        Me.Obj_Col_Commentaire_Description.Text = "Information"
        Me.Obj_Col_Commentaire_Description.Width = 270
        '
        'Obj_Col_Commentaire_Site
        '
        Me.Obj_Col_Commentaire_Site.Text = "Site"
        Me.Obj_Col_Commentaire_Site.Width = 90
        '
        'Obj_Images
        '
        Me.Obj_Images.ImageStream = CType(resources.GetObject("Obj_Images.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Obj_Images.TransparentColor = System.Drawing.Color.Transparent
        Me.Obj_Images.Images.SetKeyName(0, "blank.png")
        Me.Obj_Images.Images.SetKeyName(1, "ico_valide.png")
        Me.Obj_Images.Images.SetKeyName(2, "ico_erreur.png")
        Me.Obj_Images.Images.SetKeyName(3, "ico_annule.png")
        Me.Obj_Images.Images.SetKeyName(4, "code-a-barre.png")
        Me.Obj_Images.Images.SetKeyName(5, "modification.png")
        '
        'Obj_Zt_Commentaire_Ajouter
        '
        Me.Obj_Zt_Commentaire_Ajouter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Zt_Commentaire_Ajouter.Location = New System.Drawing.Point(83, 10)
        Me.Obj_Zt_Commentaire_Ajouter.MaxLength = 64
        Me.Obj_Zt_Commentaire_Ajouter.Name = "Obj_Zt_Commentaire_Ajouter"
        Me.Obj_Zt_Commentaire_Ajouter.Size = New System.Drawing.Size(424, 20)
        Me.Obj_Zt_Commentaire_Ajouter.TabIndex = 23
        '
        'Obj_Bt_Ajouter
        '
        Me.Obj_Bt_Ajouter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Ajouter.Location = New System.Drawing.Point(513, 8)
        Me.Obj_Bt_Ajouter.Name = "Obj_Bt_Ajouter"
        Me.Obj_Bt_Ajouter.Size = New System.Drawing.Size(70, 23)
        Me.Obj_Bt_Ajouter.TabIndex = 21
        Me.Obj_Bt_Ajouter.Text = "Ajouter"
        Me.Obj_Bt_Ajouter.UseVisualStyleBackColor = True
        '
        'BONS_Obj_Utiliser
        '
        Me.BONS_Obj_Utiliser.AutoSize = True
        Me.BONS_Obj_Utiliser.Checked = True
        Me.BONS_Obj_Utiliser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BONS_Obj_Utiliser.Location = New System.Drawing.Point(121, 109)
        Me.BONS_Obj_Utiliser.Name = "BONS_Obj_Utiliser"
        Me.BONS_Obj_Utiliser.Size = New System.Drawing.Size(146, 17)
        Me.BONS_Obj_Utiliser.TabIndex = 19
        Me.BONS_Obj_Utiliser.Text = "Le bon a été consommé !"
        Me.BONS_Obj_Utiliser.UseVisualStyleBackColor = True
        '
        'BONS_Obj_Opt_Manuel
        '
        Me.BONS_Obj_Opt_Manuel.AutoSize = True
        Me.BONS_Obj_Opt_Manuel.Location = New System.Drawing.Point(202, 86)
        Me.BONS_Obj_Opt_Manuel.Name = "BONS_Obj_Opt_Manuel"
        Me.BONS_Obj_Opt_Manuel.Size = New System.Drawing.Size(60, 17)
        Me.BONS_Obj_Opt_Manuel.TabIndex = 18
        Me.BONS_Obj_Opt_Manuel.Text = "Manuel"
        Me.BONS_Obj_Opt_Manuel.UseVisualStyleBackColor = True
        '
        'BONS_Obj_Opt_Web
        '
        Me.BONS_Obj_Opt_Web.AutoSize = True
        Me.BONS_Obj_Opt_Web.Checked = True
        Me.BONS_Obj_Opt_Web.Location = New System.Drawing.Point(121, 86)
        Me.BONS_Obj_Opt_Web.Name = "BONS_Obj_Opt_Web"
        Me.BONS_Obj_Opt_Web.Size = New System.Drawing.Size(61, 17)
        Me.BONS_Obj_Opt_Web.TabIndex = 17
        Me.BONS_Obj_Opt_Web.TabStop = True
        Me.BONS_Obj_Opt_Web.Text = "Internet"
        Me.BONS_Obj_Opt_Web.UseVisualStyleBackColor = True
        '
        'BONS_Obj_Zt_DateE
        '
        Me.BONS_Obj_Zt_DateE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Zt_DateE.Enabled = False
        Me.BONS_Obj_Zt_DateE.Location = New System.Drawing.Point(342, 171)
        Me.BONS_Obj_Zt_DateE.Name = "BONS_Obj_Zt_DateE"
        Me.BONS_Obj_Zt_DateE.Size = New System.Drawing.Size(200, 20)
        Me.BONS_Obj_Zt_DateE.TabIndex = 14
        '
        'BONS_Obj_Zt_DateA
        '
        Me.BONS_Obj_Zt_DateA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Zt_DateA.Location = New System.Drawing.Point(342, 146)
        Me.BONS_Obj_Zt_DateA.Name = "BONS_Obj_Zt_DateA"
        Me.BONS_Obj_Zt_DateA.Size = New System.Drawing.Size(200, 20)
        Me.BONS_Obj_Zt_DateA.TabIndex = 13
        '
        'BONS_Obj_Bt_Ajouter_Modifier
        '
        Me.BONS_Obj_Bt_Ajouter_Modifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Bt_Ajouter_Modifier.Location = New System.Drawing.Point(401, 24)
        Me.BONS_Obj_Bt_Ajouter_Modifier.Name = "BONS_Obj_Bt_Ajouter_Modifier"
        Me.BONS_Obj_Bt_Ajouter_Modifier.Size = New System.Drawing.Size(132, 23)
        Me.BONS_Obj_Bt_Ajouter_Modifier.TabIndex = 12
        Me.BONS_Obj_Bt_Ajouter_Modifier.Text = "&Vérifier"
        Me.BONS_Obj_Bt_Ajouter_Modifier.UseVisualStyleBackColor = True
        '
        'BONS_Obj_Eti_DateE
        '
        Me.BONS_Obj_Eti_DateE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Eti_DateE.AutoSize = True
        Me.BONS_Obj_Eti_DateE.Location = New System.Drawing.Point(237, 177)
        Me.BONS_Obj_Eti_DateE.Name = "BONS_Obj_Eti_DateE"
        Me.BONS_Obj_Eti_DateE.Size = New System.Drawing.Size(85, 13)
        Me.BONS_Obj_Eti_DateE.TabIndex = 8
        Me.BONS_Obj_Eti_DateE.Text = "Date Expiration :"
        '
        'BONS_Obj_Eti_DateA
        '
        Me.BONS_Obj_Eti_DateA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Eti_DateA.AutoSize = True
        Me.BONS_Obj_Eti_DateA.Location = New System.Drawing.Point(237, 152)
        Me.BONS_Obj_Eti_DateA.Name = "BONS_Obj_Eti_DateA"
        Me.BONS_Obj_Eti_DateA.Size = New System.Drawing.Size(67, 13)
        Me.BONS_Obj_Eti_DateA.TabIndex = 6
        Me.BONS_Obj_Eti_DateA.Text = "Date Achat :"
        '
        'BONS_Obj_Zt_TagCode
        '
        Me.BONS_Obj_Zt_TagCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Zt_TagCode.Location = New System.Drawing.Point(121, 26)
        Me.BONS_Obj_Zt_TagCode.MaxLength = 20
        Me.BONS_Obj_Zt_TagCode.Name = "BONS_Obj_Zt_TagCode"
        Me.BONS_Obj_Zt_TagCode.Size = New System.Drawing.Size(274, 20)
        Me.BONS_Obj_Zt_TagCode.TabIndex = 1
        '
        'BONS_Obj_Eti_Tag
        '
        Me.BONS_Obj_Eti_Tag.AutoSize = True
        Me.BONS_Obj_Eti_Tag.Location = New System.Drawing.Point(36, 29)
        Me.BONS_Obj_Eti_Tag.Name = "BONS_Obj_Eti_Tag"
        Me.BONS_Obj_Eti_Tag.Size = New System.Drawing.Size(60, 13)
        Me.BONS_Obj_Eti_Tag.TabIndex = 0
        Me.BONS_Obj_Eti_Tag.Text = "Tag Code :"
        '
        'BONS_Obj_Icone
        '
        Me.BONS_Obj_Icone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BONS_Obj_Icone.Image = My.Resources.Resources.icone_valide
        Me.BONS_Obj_Icone.Location = New System.Drawing.Point(548, 127)
        Me.BONS_Obj_Icone.Name = "BONS_Obj_Icone"
        Me.BONS_Obj_Icone.Size = New System.Drawing.Size(64, 64)
        Me.BONS_Obj_Icone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.BONS_Obj_Icone.TabIndex = 15
        Me.BONS_Obj_Icone.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Controls.Add(Me.Obj_Bt_Bouton)
        Me.TabPage6.Controls.Add(Me.Obj_Liste_Bons)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(627, 642)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Liste des bons"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.obj_opt_bon_find_tag)
        Me.GroupBox1.Controls.Add(Me.obj_opt_bon_find_periode)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_TagCommentaire)
        Me.GroupBox1.Controls.Add(Me.Obj_Liste_Etat)
        Me.GroupBox1.Controls.Add(Me.obj_opt_bon_find_etat)
        Me.GroupBox1.Controls.Add(Me.Obj_Zt_DateA)
        Me.GroupBox1.Controls.Add(Me.Obj_ZT_DateE)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(522, 74)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        '
        'obj_opt_bon_find_tag
        '
        Me.obj_opt_bon_find_tag.AutoSize = True
        Me.obj_opt_bon_find_tag.Location = New System.Drawing.Point(6, 19)
        Me.obj_opt_bon_find_tag.Name = "obj_opt_bon_find_tag"
        Me.obj_opt_bon_find_tag.Size = New System.Drawing.Size(123, 17)
        Me.obj_opt_bon_find_tag.TabIndex = 23
        Me.obj_opt_bon_find_tag.Text = "Tag / Commentaire :"
        Me.obj_opt_bon_find_tag.UseVisualStyleBackColor = True
        '
        'obj_opt_bon_find_periode
        '
        Me.obj_opt_bon_find_periode.AutoSize = True
        Me.obj_opt_bon_find_periode.Location = New System.Drawing.Point(6, 44)
        Me.obj_opt_bon_find_periode.Name = "obj_opt_bon_find_periode"
        Me.obj_opt_bon_find_periode.Size = New System.Drawing.Size(68, 17)
        Me.obj_opt_bon_find_periode.TabIndex = 24
        Me.obj_opt_bon_find_periode.Text = "Période :"
        Me.obj_opt_bon_find_periode.UseVisualStyleBackColor = True
        '
        'Obj_Zt_TagCommentaire
        '
        Me.Obj_Zt_TagCommentaire.Location = New System.Drawing.Point(132, 17)
        Me.Obj_Zt_TagCommentaire.Name = "Obj_Zt_TagCommentaire"
        Me.Obj_Zt_TagCommentaire.Size = New System.Drawing.Size(133, 20)
        Me.Obj_Zt_TagCommentaire.TabIndex = 8
        '
        'Obj_Liste_Etat
        '
        Me.Obj_Liste_Etat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Obj_Liste_Etat.FormattingEnabled = True
        Me.Obj_Liste_Etat.Items.AddRange(New Object() {"Valide", "Utilisé", "Périmé"})
        Me.Obj_Liste_Etat.Location = New System.Drawing.Point(335, 17)
        Me.Obj_Liste_Etat.Name = "Obj_Liste_Etat"
        Me.Obj_Liste_Etat.Size = New System.Drawing.Size(121, 21)
        Me.Obj_Liste_Etat.TabIndex = 10
        '
        'obj_opt_bon_find_etat
        '
        Me.obj_opt_bon_find_etat.AutoSize = True
        Me.obj_opt_bon_find_etat.Location = New System.Drawing.Point(278, 19)
        Me.obj_opt_bon_find_etat.Name = "obj_opt_bon_find_etat"
        Me.obj_opt_bon_find_etat.Size = New System.Drawing.Size(51, 17)
        Me.obj_opt_bon_find_etat.TabIndex = 22
        Me.obj_opt_bon_find_etat.Text = "Etat :"
        Me.obj_opt_bon_find_etat.UseVisualStyleBackColor = True
        '
        'Obj_Zt_DateA
        '
        Me.Obj_Zt_DateA.Location = New System.Drawing.Point(80, 44)
        Me.Obj_Zt_DateA.Name = "Obj_Zt_DateA"
        Me.Obj_Zt_DateA.Size = New System.Drawing.Size(185, 20)
        Me.Obj_Zt_DateA.TabIndex = 14
        '
        'Obj_ZT_DateE
        '
        Me.Obj_ZT_DateE.Location = New System.Drawing.Point(271, 44)
        Me.Obj_ZT_DateE.Name = "Obj_ZT_DateE"
        Me.Obj_ZT_DateE.Size = New System.Drawing.Size(185, 20)
        Me.Obj_ZT_DateE.TabIndex = 15
        '
        'Obj_Bt_Bouton
        '
        Me.Obj_Bt_Bouton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Bouton.Location = New System.Drawing.Point(539, 15)
        Me.Obj_Bt_Bouton.Name = "Obj_Bt_Bouton"
        Me.Obj_Bt_Bouton.Size = New System.Drawing.Size(77, 71)
        Me.Obj_Bt_Bouton.TabIndex = 4
        Me.Obj_Bt_Bouton.Text = "&Rechercher"
        Me.Obj_Bt_Bouton.UseVisualStyleBackColor = True
        '
        'Obj_Liste_Bons
        '
        Me.Obj_Liste_Bons.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Liste_Bons.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader43})
        Me.Obj_Liste_Bons.FullRowSelect = True
        Me.Obj_Liste_Bons.GridLines = True
        Me.Obj_Liste_Bons.HideSelection = False
        Me.Obj_Liste_Bons.Location = New System.Drawing.Point(8, 92)
        Me.Obj_Liste_Bons.MultiSelect = False
        Me.Obj_Liste_Bons.Name = "Obj_Liste_Bons"
        Me.Obj_Liste_Bons.Size = New System.Drawing.Size(608, 537)
        Me.Obj_Liste_Bons.SmallImageList = Me.Obj_Images
        Me.Obj_Liste_Bons.StateImageList = Me.Obj_Images
        Me.Obj_Liste_Bons.TabIndex = 3
        Me.Obj_Liste_Bons.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Bons.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = ""
        Me.ColumnHeader22.Width = 40
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Tag"
        Me.ColumnHeader23.Width = 100
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Date Achat"
        Me.ColumnHeader24.Width = 95
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Date Expir."
        Me.ColumnHeader25.Width = 95
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Source"
        Me.ColumnHeader26.Width = 50
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Utilisé"
        Me.ColumnHeader27.Width = 40
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "Commentaire"
        Me.ColumnHeader43.Width = 130
        '
        'Obj_Cadre_Bons
        '
        Me.Obj_Cadre_Bons.Controls.Add(Me.BONS_Obj_Onglets)
        Me.Obj_Cadre_Bons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Cadre_Bons.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Cadre_Bons.Name = "Obj_Cadre_Bons"
        Me.Obj_Cadre_Bons.Size = New System.Drawing.Size(659, 693)
        Me.Obj_Cadre_Bons.TabIndex = 20
        '
        'Form_Bons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 693)
        Me.Controls.Add(Me.Obj_Cadre_Bons)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Bons"
        Me.Text = "Zone Bons"
        Me.BONS_Obj_Onglets.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.BONS_Obj_IconeGros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.Obj_Img_IndicateurNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Obj_Panneau_Commentaires.ResumeLayout(False)
        Me.Obj_Panneau_Commentaires.PerformLayout()
        Me.Obj_Menu_Contextuel.ResumeLayout(False)
        CType(Me.BONS_Obj_Icone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Obj_Cadre_Bons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BONS_Obj_Onglets As TabControl
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents BONS_Obj_IconeGros As PictureBox
    Friend WithEvents BONS_Obj_Eti_Identité As Label
    Friend WithEvents BONS_Obj_Eti_Etat_Abonnement_Date As Label
    Friend WithEvents BONS_Obj_Eti_Etat_Abonnement As Label
    Friend WithEvents BONS_Obj_Bt_Verifier As Button
    Friend WithEvents BONS_Obj_Zt_Code As TextBox
    Friend WithEvents BONS_Obj_Eti_TagTrouver As Label
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Obj_Zt_Commentaire_Ajouter As TextBox
    Friend WithEvents Obj_Bt_Ajouter As Button
    Friend WithEvents Obj_Liste_Informations As ListView
    Friend WithEvents Obj_Col_Commentaire_Date As ColumnHeader
    Friend WithEvents Obj_Col_Commentaire_Description As ColumnHeader
    Friend WithEvents BONS_Obj_Utiliser As CheckBox
    Friend WithEvents BONS_Obj_Opt_Manuel As RadioButton
    Friend WithEvents BONS_Obj_Opt_Web As RadioButton
    Friend WithEvents BONS_Obj_Zt_DateE As DateTimePicker
    Friend WithEvents BONS_Obj_Zt_DateA As DateTimePicker
    Friend WithEvents BONS_Obj_Bt_Ajouter_Modifier As Button
    Friend WithEvents BONS_Obj_Eti_Commentaire As Label
    Friend WithEvents BONS_Obj_Eti_DateE As Label
    Friend WithEvents BONS_Obj_Eti_DateA As Label
    Friend WithEvents BONS_Obj_Zt_TagCode As TextBox
    Friend WithEvents BONS_Obj_Eti_Tag As Label
    Friend WithEvents BONS_Obj_Icone As PictureBox
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents obj_opt_bon_find_tag As CheckBox
    Friend WithEvents obj_opt_bon_find_periode As CheckBox
    Friend WithEvents Obj_Zt_TagCommentaire As TextBox
    Friend WithEvents Obj_Liste_Etat As ComboBox
    Friend WithEvents obj_opt_bon_find_etat As CheckBox
    Friend WithEvents Obj_Zt_DateA As DateTimePicker
    Friend WithEvents Obj_ZT_DateE As DateTimePicker
    Friend WithEvents Obj_Bt_Bouton As Button
    Friend WithEvents Obj_Liste_Bons As ListView
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents ColumnHeader23 As ColumnHeader
    Friend WithEvents ColumnHeader24 As ColumnHeader
    Friend WithEvents ColumnHeader25 As ColumnHeader
    Friend WithEvents ColumnHeader26 As ColumnHeader
    Friend WithEvents ColumnHeader27 As ColumnHeader
    Friend WithEvents ColumnHeader43 As ColumnHeader
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Obj_Col_Commentaire_Site As ColumnHeader
    Friend WithEvents Obj_Images As ImageList
    Friend WithEvents Obj_Bt_AutresActions As Button
    Friend WithEvents Obj_Menu_Contextuel As ContextMenuStrip
    Friend WithEvents Obj_Col_Commentaire_Ico As ColumnHeader
    Friend WithEvents SupprimerCeCommentaireToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents AffichercommentairesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AffichermodificationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Obj_Panneau_Commentaires As Panel
    Friend WithEvents Obj_Cadre_Bons As Panel
    Friend WithEvents Obj_Img_IndicateurNew As PictureBox
    Friend WithEvents Obj_Autovalidation As CheckBox
End Class
