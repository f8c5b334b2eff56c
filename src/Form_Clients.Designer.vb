<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Clients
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Clients))
        Me.CLIENTS_Obj_Onglets = New System.Windows.Forms.TabControl()
        Me.Obj_Tab_Trouver = New System.Windows.Forms.TabPage()
        Me.Obj_Cadre_Information_Validite = New System.Windows.Forms.Panel()
        Me.CLIENTS_Obj_Eti_Etat_Abonnement = New System.Windows.Forms.Label()
        Me.Obj_Eti_Etat_Abonnement_Date = New System.Windows.Forms.Label()
        Me.CLIENTS_Obj_Eti_Identité = New System.Windows.Forms.Label()
        Me.CLIENTS_Obj_Bt_Verifier = New System.Windows.Forms.Button()
        Me.CLIENTS_Obj_Zt_Code = New System.Windows.Forms.TextBox()
        Me.CLIENTS_Obj_Eti_TagTrouver = New System.Windows.Forms.Label()
        Me.Obj_Tab_Client = New System.Windows.Forms.TabPage()
        Me.Obj_Panneau_Commentaires = New System.Windows.Forms.Panel()
        Me.Obj_Bt_AutresActions = New System.Windows.Forms.Button()
        Me.Obj_Menu_Contextuel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SupprimerCeCommentaireToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AffichercommentairesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AffichermodificationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Obj_Eti_Commentaire = New System.Windows.Forms.Label()
        Me.Obj_Zt_Commentaire = New System.Windows.Forms.TextBox()
        Me.Obj_Liste_Commentaire = New System.Windows.Forms.ListView()
        Me.Obj_Col_Clients_Ico = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Col_Clients_Date = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Col_Clients_Description = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Col_Clients_Site = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Images = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Bt_Ajouter_Commentaire = New System.Windows.Forms.Button()
        Me.CLIENTS_Obj_Opt_ANT12 = New System.Windows.Forms.RadioButton()
        Me.Obj_CLIENTS_Cadeau = New System.Windows.Forms.CheckBox()
        Me.CLIENTS_Obj_Opt_PART = New System.Windows.Forms.RadioButton()
        Me.CLIENTS_Obj_Defaut_Paiement = New System.Windows.Forms.CheckBox()
        Me.CLIENTS_Obj_Actif = New System.Windows.Forms.CheckBox()
        Me.CLIENTS_Obj_Opt_ANT6 = New System.Windows.Forms.RadioButton()
        Me.CLIENTS_Obj_Opt_PLV = New System.Windows.Forms.RadioButton()
        Me.CLIENTS_Obj_Zt_DateE = New System.Windows.Forms.DateTimePicker()
        Me.CLIENTS_Obj_Zt_DateA = New System.Windows.Forms.DateTimePicker()
        Me.CLIENTS_Obj_Bt_Ajouter_Modifier = New System.Windows.Forms.Button()
        Me.CLIENTS_Obj_Eti_DateE = New System.Windows.Forms.Label()
        Me.CLIENTS_Obj_Eti_DateA = New System.Windows.Forms.Label()
        Me.CLIENTS_Obj_Zt_Prénom = New System.Windows.Forms.TextBox()
        Me.CLIENTS_Obj_Eti_Prenom = New System.Windows.Forms.Label()
        Me.CLIENTS_Obj_Zt_Nom = New System.Windows.Forms.TextBox()
        Me.CLIENTS_Obj_Eti_Nom = New System.Windows.Forms.Label()
        Me.CLIENTS_Obj_Zt_TagCode = New System.Windows.Forms.TextBox()
        Me.CLIENTS_Obj_Eti_Tag = New System.Windows.Forms.Label()
        Me.Obj_Tab_Liste = New System.Windows.Forms.TabPage()
        Me.CLIENTS_TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Obj_Liste_Clients_Actifs = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Obj_Liste_Clients_Inactifs = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Obj_Eti_Rechercher = New System.Windows.Forms.Label()
        Me.Obj_Bt_Chercher = New System.Windows.Forms.Button()
        Me.Obj_Zt_Chercher = New System.Windows.Forms.TextBox()
        Me.Obj_Liste_Chercher = New System.Windows.Forms.ListView()
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Mega = New System.Windows.Forms.ImageList(Me.components)
        Me.Obj_Cadre_Clients = New System.Windows.Forms.Panel()
        Me.CLIENTS_Obj_IconeGros = New System.Windows.Forms.PictureBox()
        Me.Obj_Img_IndicateurNew = New System.Windows.Forms.PictureBox()
        Me.Obj_Bt_Cado = New System.Windows.Forms.Button()
        Me.CLIENTS_Obj_Icone = New System.Windows.Forms.PictureBox()
        Me.CLIENTS_Obj_Onglets.SuspendLayout()
        Me.Obj_Tab_Trouver.SuspendLayout()
        Me.Obj_Cadre_Information_Validite.SuspendLayout()
        Me.Obj_Tab_Client.SuspendLayout()
        Me.Obj_Panneau_Commentaires.SuspendLayout()
        Me.Obj_Menu_Contextuel.SuspendLayout()
        Me.Obj_Tab_Liste.SuspendLayout()
        Me.CLIENTS_TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Obj_Cadre_Clients.SuspendLayout()
        CType(Me.CLIENTS_Obj_IconeGros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Obj_Img_IndicateurNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CLIENTS_Obj_Icone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CLIENTS_Obj_Onglets
        '
        Me.CLIENTS_Obj_Onglets.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Onglets.Controls.Add(Me.Obj_Tab_Trouver)
        Me.CLIENTS_Obj_Onglets.Controls.Add(Me.Obj_Tab_Client)
        Me.CLIENTS_Obj_Onglets.Controls.Add(Me.Obj_Tab_Liste)
        Me.CLIENTS_Obj_Onglets.Location = New System.Drawing.Point(12, 12)
        Me.CLIENTS_Obj_Onglets.Name = "CLIENTS_Obj_Onglets"
        Me.CLIENTS_Obj_Onglets.SelectedIndex = 0
        Me.CLIENTS_Obj_Onglets.Size = New System.Drawing.Size(831, 565)
        Me.CLIENTS_Obj_Onglets.TabIndex = 6
        '
        'Obj_Tab_Trouver
        '
        Me.Obj_Tab_Trouver.Controls.Add(Me.Obj_Cadre_Information_Validite)
        Me.Obj_Tab_Trouver.Controls.Add(Me.CLIENTS_Obj_Eti_Identité)
        Me.Obj_Tab_Trouver.Controls.Add(Me.CLIENTS_Obj_Bt_Verifier)
        Me.Obj_Tab_Trouver.Controls.Add(Me.CLIENTS_Obj_Zt_Code)
        Me.Obj_Tab_Trouver.Controls.Add(Me.CLIENTS_Obj_Eti_TagTrouver)
        Me.Obj_Tab_Trouver.ImageIndex = 1
        Me.Obj_Tab_Trouver.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tab_Trouver.Name = "Obj_Tab_Trouver"
        Me.Obj_Tab_Trouver.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Tab_Trouver.Size = New System.Drawing.Size(823, 539)
        Me.Obj_Tab_Trouver.TabIndex = 0
        Me.Obj_Tab_Trouver.Text = "Scanner"
        Me.Obj_Tab_Trouver.UseVisualStyleBackColor = True
        '
        'Obj_Cadre_Information_Validite
        '
        Me.Obj_Cadre_Information_Validite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Cadre_Information_Validite.Controls.Add(Me.CLIENTS_Obj_IconeGros)
        Me.Obj_Cadre_Information_Validite.Controls.Add(Me.CLIENTS_Obj_Eti_Etat_Abonnement)
        Me.Obj_Cadre_Information_Validite.Controls.Add(Me.Obj_Eti_Etat_Abonnement_Date)
        Me.Obj_Cadre_Information_Validite.Location = New System.Drawing.Point(6, 98)
        Me.Obj_Cadre_Information_Validite.Name = "Obj_Cadre_Information_Validite"
        Me.Obj_Cadre_Information_Validite.Size = New System.Drawing.Size(811, 335)
        Me.Obj_Cadre_Information_Validite.TabIndex = 18
        '
        'CLIENTS_Obj_Eti_Etat_Abonnement
        '
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.ForeColor = System.Drawing.Color.DarkGreen
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.Location = New System.Drawing.Point(169, 111)
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.Name = "CLIENTS_Obj_Eti_Etat_Abonnement"
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.Size = New System.Drawing.Size(524, 42)
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.TabIndex = 14
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.Text = "Abonnement Valide"
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CLIENTS_Obj_Eti_Etat_Abonnement.Visible = False
        '
        'Obj_Eti_Etat_Abonnement_Date
        '
        Me.Obj_Eti_Etat_Abonnement_Date.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Obj_Eti_Etat_Abonnement_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Eti_Etat_Abonnement_Date.ForeColor = System.Drawing.Color.DarkGreen
        Me.Obj_Eti_Etat_Abonnement_Date.Location = New System.Drawing.Point(167, 153)
        Me.Obj_Eti_Etat_Abonnement_Date.Name = "Obj_Eti_Etat_Abonnement_Date"
        Me.Obj_Eti_Etat_Abonnement_Date.Size = New System.Drawing.Size(526, 157)
        Me.Obj_Eti_Etat_Abonnement_Date.TabIndex = 15
        Me.Obj_Eti_Etat_Abonnement_Date.Text = "30-12-2015 à 30-12-2013 (232 jours restants)"
        Me.Obj_Eti_Etat_Abonnement_Date.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Obj_Eti_Etat_Abonnement_Date.Visible = False
        '
        'CLIENTS_Obj_Eti_Identité
        '
        Me.CLIENTS_Obj_Eti_Identité.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Eti_Identité.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CLIENTS_Obj_Eti_Identité.ForeColor = System.Drawing.Color.DarkGreen
        Me.CLIENTS_Obj_Eti_Identité.Location = New System.Drawing.Point(152, 17)
        Me.CLIENTS_Obj_Eti_Identité.Name = "CLIENTS_Obj_Eti_Identité"
        Me.CLIENTS_Obj_Eti_Identité.Size = New System.Drawing.Size(576, 24)
        Me.CLIENTS_Obj_Eti_Identité.TabIndex = 16
        Me.CLIENTS_Obj_Eti_Identité.Text = "Martin Paul"
        Me.CLIENTS_Obj_Eti_Identité.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CLIENTS_Obj_Eti_Identité.Visible = False
        '
        'CLIENTS_Obj_Bt_Verifier
        '
        Me.CLIENTS_Obj_Bt_Verifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Bt_Verifier.Location = New System.Drawing.Point(694, 44)
        Me.CLIENTS_Obj_Bt_Verifier.Name = "CLIENTS_Obj_Bt_Verifier"
        Me.CLIENTS_Obj_Bt_Verifier.Size = New System.Drawing.Size(83, 31)
        Me.CLIENTS_Obj_Bt_Verifier.TabIndex = 5
        Me.CLIENTS_Obj_Bt_Verifier.Text = "&Vérifier"
        Me.CLIENTS_Obj_Bt_Verifier.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Zt_Code
        '
        Me.CLIENTS_Obj_Zt_Code.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Zt_Code.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CLIENTS_Obj_Zt_Code.Location = New System.Drawing.Point(120, 44)
        Me.CLIENTS_Obj_Zt_Code.MaxLength = 20
        Me.CLIENTS_Obj_Zt_Code.Name = "CLIENTS_Obj_Zt_Code"
        Me.CLIENTS_Obj_Zt_Code.Size = New System.Drawing.Size(568, 31)
        Me.CLIENTS_Obj_Zt_Code.TabIndex = 4
        '
        'CLIENTS_Obj_Eti_TagTrouver
        '
        Me.CLIENTS_Obj_Eti_TagTrouver.AutoSize = True
        Me.CLIENTS_Obj_Eti_TagTrouver.Location = New System.Drawing.Point(54, 56)
        Me.CLIENTS_Obj_Eti_TagTrouver.Name = "CLIENTS_Obj_Eti_TagTrouver"
        Me.CLIENTS_Obj_Eti_TagTrouver.Size = New System.Drawing.Size(60, 13)
        Me.CLIENTS_Obj_Eti_TagTrouver.TabIndex = 3
        Me.CLIENTS_Obj_Eti_TagTrouver.Text = "Tag Code :"
        '
        'Obj_Tab_Client
        '
        Me.Obj_Tab_Client.Controls.Add(Me.Obj_Img_IndicateurNew)
        Me.Obj_Tab_Client.Controls.Add(Me.Obj_Panneau_Commentaires)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Opt_ANT12)
        Me.Obj_Tab_Client.Controls.Add(Me.Obj_CLIENTS_Cadeau)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Opt_PART)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Defaut_Paiement)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Actif)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Opt_ANT6)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Opt_PLV)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Zt_DateE)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Zt_DateA)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Bt_Ajouter_Modifier)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Eti_DateE)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Eti_DateA)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Zt_Prénom)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Eti_Prenom)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Zt_Nom)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Eti_Nom)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Zt_TagCode)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Eti_Tag)
        Me.Obj_Tab_Client.Controls.Add(Me.Obj_Bt_Cado)
        Me.Obj_Tab_Client.Controls.Add(Me.CLIENTS_Obj_Icone)
        Me.Obj_Tab_Client.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tab_Client.Name = "Obj_Tab_Client"
        Me.Obj_Tab_Client.Padding = New System.Windows.Forms.Padding(3)
        Me.Obj_Tab_Client.Size = New System.Drawing.Size(823, 539)
        Me.Obj_Tab_Client.TabIndex = 1
        Me.Obj_Tab_Client.Text = "Client"
        Me.Obj_Tab_Client.UseVisualStyleBackColor = True
        '
        'Obj_Panneau_Commentaires
        '
        Me.Obj_Panneau_Commentaires.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Bt_AutresActions)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Eti_Commentaire)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Zt_Commentaire)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Liste_Commentaire)
        Me.Obj_Panneau_Commentaires.Controls.Add(Me.Obj_Bt_Ajouter_Commentaire)
        Me.Obj_Panneau_Commentaires.Location = New System.Drawing.Point(6, 226)
        Me.Obj_Panneau_Commentaires.Name = "Obj_Panneau_Commentaires"
        Me.Obj_Panneau_Commentaires.Size = New System.Drawing.Size(813, 307)
        Me.Obj_Panneau_Commentaires.TabIndex = 30
        '
        'Obj_Bt_AutresActions
        '
        Me.Obj_Bt_AutresActions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_AutresActions.ContextMenuStrip = Me.Obj_Menu_Contextuel
        Me.Obj_Bt_AutresActions.Location = New System.Drawing.Point(784, 6)
        Me.Obj_Bt_AutresActions.Name = "Obj_Bt_AutresActions"
        Me.Obj_Bt_AutresActions.Size = New System.Drawing.Size(26, 23)
        Me.Obj_Bt_AutresActions.TabIndex = 30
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
        'Obj_Eti_Commentaire
        '
        Me.Obj_Eti_Commentaire.AutoSize = True
        Me.Obj_Eti_Commentaire.Location = New System.Drawing.Point(3, 11)
        Me.Obj_Eti_Commentaire.Name = "Obj_Eti_Commentaire"
        Me.Obj_Eti_Commentaire.Size = New System.Drawing.Size(65, 13)
        Me.Obj_Eti_Commentaire.TabIndex = 26
        Me.Obj_Eti_Commentaire.Text = "Information :"
        '
        'Obj_Zt_Commentaire
        '
        Me.Obj_Zt_Commentaire.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Zt_Commentaire.Location = New System.Drawing.Point(103, 8)
        Me.Obj_Zt_Commentaire.MaxLength = 64
        Me.Obj_Zt_Commentaire.Name = "Obj_Zt_Commentaire"
        Me.Obj_Zt_Commentaire.Size = New System.Drawing.Size(587, 20)
        Me.Obj_Zt_Commentaire.TabIndex = 29
        '
        'Obj_Liste_Commentaire
        '
        Me.Obj_Liste_Commentaire.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Liste_Commentaire.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Obj_Col_Clients_Ico, Me.Obj_Col_Clients_Date, Me.Obj_Col_Clients_Description, Me.Obj_Col_Clients_Site})
        Me.Obj_Liste_Commentaire.ContextMenuStrip = Me.Obj_Menu_Contextuel
        Me.Obj_Liste_Commentaire.FullRowSelect = True
        Me.Obj_Liste_Commentaire.GridLines = True
        Me.Obj_Liste_Commentaire.HideSelection = False
        Me.Obj_Liste_Commentaire.Location = New System.Drawing.Point(6, 33)
        Me.Obj_Liste_Commentaire.MultiSelect = False
        Me.Obj_Liste_Commentaire.Name = "Obj_Liste_Commentaire"
        Me.Obj_Liste_Commentaire.Size = New System.Drawing.Size(804, 271)
        Me.Obj_Liste_Commentaire.SmallImageList = Me.Obj_Images
        Me.Obj_Liste_Commentaire.StateImageList = Me.Obj_Images
        Me.Obj_Liste_Commentaire.TabIndex = 27
        Me.Obj_Liste_Commentaire.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Commentaire.View = System.Windows.Forms.View.Details
        '
        'Obj_Col_Clients_Ico
        '
        Me.Obj_Col_Clients_Ico.Text = ""
        Me.Obj_Col_Clients_Ico.Width = 30
        '
        'Obj_Col_Clients_Date
        '
        Me.Obj_Col_Clients_Date.Text = "Date"
        Me.Obj_Col_Clients_Date.Width = 140
        '
        'Obj_Col_Clients_Description
        '
        Me.Obj_Col_Clients_Description.Text = "Information"
        Me.Obj_Col_Clients_Description.Width = 400
        '
        'Obj_Col_Clients_Site
        '
        Me.Obj_Col_Clients_Site.Text = "Site"
        Me.Obj_Col_Clients_Site.Width = 140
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
        'Obj_Bt_Ajouter_Commentaire
        '
        Me.Obj_Bt_Ajouter_Commentaire.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Ajouter_Commentaire.Location = New System.Drawing.Point(696, 6)
        Me.Obj_Bt_Ajouter_Commentaire.Name = "Obj_Bt_Ajouter_Commentaire"
        Me.Obj_Bt_Ajouter_Commentaire.Size = New System.Drawing.Size(82, 23)
        Me.Obj_Bt_Ajouter_Commentaire.TabIndex = 28
        Me.Obj_Bt_Ajouter_Commentaire.Text = "Ajouter"
        Me.Obj_Bt_Ajouter_Commentaire.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Opt_ANT12
        '
        Me.CLIENTS_Obj_Opt_ANT12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Opt_ANT12.AutoSize = True
        Me.CLIENTS_Obj_Opt_ANT12.Location = New System.Drawing.Point(371, 137)
        Me.CLIENTS_Obj_Opt_ANT12.Name = "CLIENTS_Obj_Opt_ANT12"
        Me.CLIENTS_Obj_Opt_ANT12.Size = New System.Drawing.Size(89, 17)
        Me.CLIENTS_Obj_Opt_ANT12.TabIndex = 25
        Me.CLIENTS_Obj_Opt_ANT12.Text = "ANT (12mois)"
        Me.CLIENTS_Obj_Opt_ANT12.UseVisualStyleBackColor = True
        '
        'Obj_CLIENTS_Cadeau
        '
        Me.Obj_CLIENTS_Cadeau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_CLIENTS_Cadeau.Checked = True
        Me.Obj_CLIENTS_Cadeau.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Obj_CLIENTS_Cadeau.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Obj_CLIENTS_Cadeau.Location = New System.Drawing.Point(669, 89)
        Me.Obj_CLIENTS_Cadeau.Name = "Obj_CLIENTS_Cadeau"
        Me.Obj_CLIENTS_Cadeau.Size = New System.Drawing.Size(65, 47)
        Me.Obj_CLIENTS_Cadeau.TabIndex = 23
        Me.Obj_CLIENTS_Cadeau.Text = "Cadeau" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mois" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Offert"
        Me.Obj_CLIENTS_Cadeau.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Opt_PART
        '
        Me.CLIENTS_Obj_Opt_PART.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Opt_PART.AutoSize = True
        Me.CLIENTS_Obj_Opt_PART.Location = New System.Drawing.Point(569, 138)
        Me.CLIENTS_Obj_Opt_PART.Name = "CLIENTS_Obj_Opt_PART"
        Me.CLIENTS_Obj_Opt_PART.Size = New System.Drawing.Size(73, 17)
        Me.CLIENTS_Obj_Opt_PART.TabIndex = 22
        Me.CLIENTS_Obj_Opt_PART.Text = "Partenaire"
        Me.CLIENTS_Obj_Opt_PART.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Defaut_Paiement
        '
        Me.CLIENTS_Obj_Defaut_Paiement.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Defaut_Paiement.AutoSize = True
        Me.CLIENTS_Obj_Defaut_Paiement.ForeColor = System.Drawing.Color.Red
        Me.CLIENTS_Obj_Defaut_Paiement.Location = New System.Drawing.Point(697, 28)
        Me.CLIENTS_Obj_Defaut_Paiement.Name = "CLIENTS_Obj_Defaut_Paiement"
        Me.CLIENTS_Obj_Defaut_Paiement.Size = New System.Drawing.Size(105, 17)
        Me.CLIENTS_Obj_Defaut_Paiement.TabIndex = 20
        Me.CLIENTS_Obj_Defaut_Paiement.Text = "Défaut Paiement"
        Me.CLIENTS_Obj_Defaut_Paiement.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Actif
        '
        Me.CLIENTS_Obj_Actif.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Actif.AutoSize = True
        Me.CLIENTS_Obj_Actif.Checked = True
        Me.CLIENTS_Obj_Actif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CLIENTS_Obj_Actif.Location = New System.Drawing.Point(685, 138)
        Me.CLIENTS_Obj_Actif.Name = "CLIENTS_Obj_Actif"
        Me.CLIENTS_Obj_Actif.Size = New System.Drawing.Size(47, 17)
        Me.CLIENTS_Obj_Actif.TabIndex = 19
        Me.CLIENTS_Obj_Actif.Text = "Actif"
        Me.CLIENTS_Obj_Actif.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Opt_ANT6
        '
        Me.CLIENTS_Obj_Opt_ANT6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Opt_ANT6.AutoSize = True
        Me.CLIENTS_Obj_Opt_ANT6.Location = New System.Drawing.Point(468, 137)
        Me.CLIENTS_Obj_Opt_ANT6.Name = "CLIENTS_Obj_Opt_ANT6"
        Me.CLIENTS_Obj_Opt_ANT6.Size = New System.Drawing.Size(83, 17)
        Me.CLIENTS_Obj_Opt_ANT6.TabIndex = 18
        Me.CLIENTS_Obj_Opt_ANT6.Text = "ANT (6mois)"
        Me.CLIENTS_Obj_Opt_ANT6.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Opt_PLV
        '
        Me.CLIENTS_Obj_Opt_PLV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Opt_PLV.AutoSize = True
        Me.CLIENTS_Obj_Opt_PLV.Checked = True
        Me.CLIENTS_Obj_Opt_PLV.Location = New System.Drawing.Point(307, 137)
        Me.CLIENTS_Obj_Opt_PLV.Name = "CLIENTS_Obj_Opt_PLV"
        Me.CLIENTS_Obj_Opt_PLV.Size = New System.Drawing.Size(45, 17)
        Me.CLIENTS_Obj_Opt_PLV.TabIndex = 17
        Me.CLIENTS_Obj_Opt_PLV.TabStop = True
        Me.CLIENTS_Obj_Opt_PLV.Text = "PLV"
        Me.CLIENTS_Obj_Opt_PLV.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Zt_DateE
        '
        Me.CLIENTS_Obj_Zt_DateE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Zt_DateE.Location = New System.Drawing.Point(532, 186)
        Me.CLIENTS_Obj_Zt_DateE.Name = "CLIENTS_Obj_Zt_DateE"
        Me.CLIENTS_Obj_Zt_DateE.Size = New System.Drawing.Size(200, 20)
        Me.CLIENTS_Obj_Zt_DateE.TabIndex = 14
        '
        'CLIENTS_Obj_Zt_DateA
        '
        Me.CLIENTS_Obj_Zt_DateA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Zt_DateA.Location = New System.Drawing.Point(532, 161)
        Me.CLIENTS_Obj_Zt_DateA.Name = "CLIENTS_Obj_Zt_DateA"
        Me.CLIENTS_Obj_Zt_DateA.Size = New System.Drawing.Size(200, 20)
        Me.CLIENTS_Obj_Zt_DateA.TabIndex = 13
        '
        'CLIENTS_Obj_Bt_Ajouter_Modifier
        '
        Me.CLIENTS_Obj_Bt_Ajouter_Modifier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Bt_Ajouter_Modifier.Location = New System.Drawing.Point(331, 25)
        Me.CLIENTS_Obj_Bt_Ajouter_Modifier.Name = "CLIENTS_Obj_Bt_Ajouter_Modifier"
        Me.CLIENTS_Obj_Bt_Ajouter_Modifier.Size = New System.Drawing.Size(73, 21)
        Me.CLIENTS_Obj_Bt_Ajouter_Modifier.TabIndex = 12
        Me.CLIENTS_Obj_Bt_Ajouter_Modifier.Text = "&Vérifier"
        Me.CLIENTS_Obj_Bt_Ajouter_Modifier.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Eti_DateE
        '
        Me.CLIENTS_Obj_Eti_DateE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Eti_DateE.AutoSize = True
        Me.CLIENTS_Obj_Eti_DateE.Location = New System.Drawing.Point(427, 192)
        Me.CLIENTS_Obj_Eti_DateE.Name = "CLIENTS_Obj_Eti_DateE"
        Me.CLIENTS_Obj_Eti_DateE.Size = New System.Drawing.Size(85, 13)
        Me.CLIENTS_Obj_Eti_DateE.TabIndex = 8
        Me.CLIENTS_Obj_Eti_DateE.Text = "Date Expiration :"
        '
        'CLIENTS_Obj_Eti_DateA
        '
        Me.CLIENTS_Obj_Eti_DateA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Eti_DateA.AutoSize = True
        Me.CLIENTS_Obj_Eti_DateA.Location = New System.Drawing.Point(427, 167)
        Me.CLIENTS_Obj_Eti_DateA.Name = "CLIENTS_Obj_Eti_DateA"
        Me.CLIENTS_Obj_Eti_DateA.Size = New System.Drawing.Size(99, 13)
        Me.CLIENTS_Obj_Eti_DateA.TabIndex = 6
        Me.CLIENTS_Obj_Eti_DateA.Text = "Date Abonnement :"
        '
        'CLIENTS_Obj_Zt_Prénom
        '
        Me.CLIENTS_Obj_Zt_Prénom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Zt_Prénom.Location = New System.Drawing.Point(121, 88)
        Me.CLIENTS_Obj_Zt_Prénom.Name = "CLIENTS_Obj_Zt_Prénom"
        Me.CLIENTS_Obj_Zt_Prénom.Size = New System.Drawing.Size(283, 20)
        Me.CLIENTS_Obj_Zt_Prénom.TabIndex = 5
        '
        'CLIENTS_Obj_Eti_Prenom
        '
        Me.CLIENTS_Obj_Eti_Prenom.AutoSize = True
        Me.CLIENTS_Obj_Eti_Prenom.Location = New System.Drawing.Point(36, 91)
        Me.CLIENTS_Obj_Eti_Prenom.Name = "CLIENTS_Obj_Eti_Prenom"
        Me.CLIENTS_Obj_Eti_Prenom.Size = New System.Drawing.Size(49, 13)
        Me.CLIENTS_Obj_Eti_Prenom.TabIndex = 4
        Me.CLIENTS_Obj_Eti_Prenom.Text = "Prénom :"
        '
        'CLIENTS_Obj_Zt_Nom
        '
        Me.CLIENTS_Obj_Zt_Nom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Zt_Nom.Location = New System.Drawing.Point(121, 62)
        Me.CLIENTS_Obj_Zt_Nom.Name = "CLIENTS_Obj_Zt_Nom"
        Me.CLIENTS_Obj_Zt_Nom.Size = New System.Drawing.Size(283, 20)
        Me.CLIENTS_Obj_Zt_Nom.TabIndex = 3
        '
        'CLIENTS_Obj_Eti_Nom
        '
        Me.CLIENTS_Obj_Eti_Nom.AutoSize = True
        Me.CLIENTS_Obj_Eti_Nom.Location = New System.Drawing.Point(36, 65)
        Me.CLIENTS_Obj_Eti_Nom.Name = "CLIENTS_Obj_Eti_Nom"
        Me.CLIENTS_Obj_Eti_Nom.Size = New System.Drawing.Size(35, 13)
        Me.CLIENTS_Obj_Eti_Nom.TabIndex = 2
        Me.CLIENTS_Obj_Eti_Nom.Text = "Nom :"
        '
        'CLIENTS_Obj_Zt_TagCode
        '
        Me.CLIENTS_Obj_Zt_TagCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Zt_TagCode.Location = New System.Drawing.Point(121, 26)
        Me.CLIENTS_Obj_Zt_TagCode.MaxLength = 20
        Me.CLIENTS_Obj_Zt_TagCode.Name = "CLIENTS_Obj_Zt_TagCode"
        Me.CLIENTS_Obj_Zt_TagCode.Size = New System.Drawing.Size(204, 20)
        Me.CLIENTS_Obj_Zt_TagCode.TabIndex = 1
        '
        'CLIENTS_Obj_Eti_Tag
        '
        Me.CLIENTS_Obj_Eti_Tag.AutoSize = True
        Me.CLIENTS_Obj_Eti_Tag.Location = New System.Drawing.Point(36, 29)
        Me.CLIENTS_Obj_Eti_Tag.Name = "CLIENTS_Obj_Eti_Tag"
        Me.CLIENTS_Obj_Eti_Tag.Size = New System.Drawing.Size(60, 13)
        Me.CLIENTS_Obj_Eti_Tag.TabIndex = 0
        Me.CLIENTS_Obj_Eti_Tag.Text = "Tag Code :"
        '
        'Obj_Tab_Liste
        '
        Me.Obj_Tab_Liste.Controls.Add(Me.CLIENTS_TabControl2)
        Me.Obj_Tab_Liste.Location = New System.Drawing.Point(4, 22)
        Me.Obj_Tab_Liste.Name = "Obj_Tab_Liste"
        Me.Obj_Tab_Liste.Size = New System.Drawing.Size(823, 539)
        Me.Obj_Tab_Liste.TabIndex = 2
        Me.Obj_Tab_Liste.Text = "Liste de clients"
        Me.Obj_Tab_Liste.UseVisualStyleBackColor = True
        '
        'CLIENTS_TabControl2
        '
        Me.CLIENTS_TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_TabControl2.Controls.Add(Me.TabPage1)
        Me.CLIENTS_TabControl2.Controls.Add(Me.TabPage2)
        Me.CLIENTS_TabControl2.Controls.Add(Me.TabPage3)
        Me.CLIENTS_TabControl2.ImageList = Me.Obj_Mega
        Me.CLIENTS_TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.CLIENTS_TabControl2.Name = "CLIENTS_TabControl2"
        Me.CLIENTS_TabControl2.SelectedIndex = 0
        Me.CLIENTS_TabControl2.Size = New System.Drawing.Size(817, 533)
        Me.CLIENTS_TabControl2.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Obj_Liste_Clients_Actifs)
        Me.TabPage1.ImageIndex = 3
        Me.TabPage1.Location = New System.Drawing.Point(4, 39)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(809, 490)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Abonnements Actifs"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Obj_Liste_Clients_Actifs
        '
        Me.Obj_Liste_Clients_Actifs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader7})
        Me.Obj_Liste_Clients_Actifs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Liste_Clients_Actifs.FullRowSelect = True
        Me.Obj_Liste_Clients_Actifs.GridLines = True
        Me.Obj_Liste_Clients_Actifs.HideSelection = False
        Me.Obj_Liste_Clients_Actifs.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Liste_Clients_Actifs.Name = "Obj_Liste_Clients_Actifs"
        Me.Obj_Liste_Clients_Actifs.Size = New System.Drawing.Size(803, 484)
        Me.Obj_Liste_Clients_Actifs.SmallImageList = Me.Obj_Images
        Me.Obj_Liste_Clients_Actifs.StateImageList = Me.Obj_Images
        Me.Obj_Liste_Clients_Actifs.TabIndex = 3
        Me.Obj_Liste_Clients_Actifs.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Clients_Actifs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 40
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Tag"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nom"
        Me.ColumnHeader2.Width = 95
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Prénom"
        Me.ColumnHeader3.Width = 95
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Date Abonn."
        Me.ColumnHeader4.Width = 75
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Date Expir."
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Commentaire"
        Me.ColumnHeader7.Width = 300
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Obj_Liste_Clients_Inactifs)
        Me.TabPage2.ImageIndex = 2
        Me.TabPage2.Location = New System.Drawing.Point(4, 39)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(809, 490)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Abonnements Inactifs"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Obj_Liste_Clients_Inactifs
        '
        Me.Obj_Liste_Clients_Inactifs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.Obj_Liste_Clients_Inactifs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Liste_Clients_Inactifs.FullRowSelect = True
        Me.Obj_Liste_Clients_Inactifs.GridLines = True
        Me.Obj_Liste_Clients_Inactifs.HideSelection = False
        Me.Obj_Liste_Clients_Inactifs.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Liste_Clients_Inactifs.Name = "Obj_Liste_Clients_Inactifs"
        Me.Obj_Liste_Clients_Inactifs.Size = New System.Drawing.Size(803, 484)
        Me.Obj_Liste_Clients_Inactifs.SmallImageList = Me.Obj_Images
        Me.Obj_Liste_Clients_Inactifs.StateImageList = Me.Obj_Images
        Me.Obj_Liste_Clients_Inactifs.TabIndex = 4
        Me.Obj_Liste_Clients_Inactifs.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Clients_Inactifs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 35
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Tag"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Nom"
        Me.ColumnHeader10.Width = 95
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Prénom"
        Me.ColumnHeader11.Width = 95
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Date Abonn."
        Me.ColumnHeader12.Width = 75
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Date Expir."
        Me.ColumnHeader13.Width = 70
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Commentaire"
        Me.ColumnHeader14.Width = 75
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Obj_Eti_Rechercher)
        Me.TabPage3.Controls.Add(Me.Obj_Bt_Chercher)
        Me.TabPage3.Controls.Add(Me.Obj_Zt_Chercher)
        Me.TabPage3.Controls.Add(Me.Obj_Liste_Chercher)
        Me.TabPage3.ImageIndex = 1
        Me.TabPage3.Location = New System.Drawing.Point(4, 39)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(809, 490)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Rechercher"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Rechercher
        '
        Me.Obj_Eti_Rechercher.Location = New System.Drawing.Point(58, 19)
        Me.Obj_Eti_Rechercher.Name = "Obj_Eti_Rechercher"
        Me.Obj_Eti_Rechercher.Size = New System.Drawing.Size(195, 31)
        Me.Obj_Eti_Rechercher.TabIndex = 9
        Me.Obj_Eti_Rechercher.Text = "Recherche à partir du Nom, Prénom et Commentaire :"
        '
        'Obj_Bt_Chercher
        '
        Me.Obj_Bt_Chercher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Chercher.Location = New System.Drawing.Point(698, 19)
        Me.Obj_Bt_Chercher.Name = "Obj_Bt_Chercher"
        Me.Obj_Bt_Chercher.Size = New System.Drawing.Size(83, 31)
        Me.Obj_Bt_Chercher.TabIndex = 8
        Me.Obj_Bt_Chercher.Text = "&Chercher"
        Me.Obj_Bt_Chercher.UseVisualStyleBackColor = True
        '
        'Obj_Zt_Chercher
        '
        Me.Obj_Zt_Chercher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Zt_Chercher.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Zt_Chercher.Location = New System.Drawing.Point(259, 19)
        Me.Obj_Zt_Chercher.MaxLength = 16
        Me.Obj_Zt_Chercher.Name = "Obj_Zt_Chercher"
        Me.Obj_Zt_Chercher.Size = New System.Drawing.Size(433, 31)
        Me.Obj_Zt_Chercher.TabIndex = 7
        '
        'Obj_Liste_Chercher
        '
        Me.Obj_Liste_Chercher.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Liste_Chercher.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.Obj_Liste_Chercher.FullRowSelect = True
        Me.Obj_Liste_Chercher.GridLines = True
        Me.Obj_Liste_Chercher.HideSelection = False
        Me.Obj_Liste_Chercher.Location = New System.Drawing.Point(4, 56)
        Me.Obj_Liste_Chercher.Name = "Obj_Liste_Chercher"
        Me.Obj_Liste_Chercher.Size = New System.Drawing.Size(802, 428)
        Me.Obj_Liste_Chercher.TabIndex = 4
        Me.Obj_Liste_Chercher.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Chercher.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = ""
        Me.ColumnHeader15.Width = 40
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Tag"
        Me.ColumnHeader16.Width = 100
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Nom"
        Me.ColumnHeader17.Width = 95
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Prénom"
        Me.ColumnHeader18.Width = 95
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Date Abonn."
        Me.ColumnHeader19.Width = 75
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Date Expir."
        Me.ColumnHeader20.Width = 70
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Commentaire"
        Me.ColumnHeader21.Width = 180
        '
        'Obj_Mega
        '
        Me.Obj_Mega.ImageStream = CType(resources.GetObject("Obj_Mega.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Obj_Mega.TransparentColor = System.Drawing.Color.Transparent
        Me.Obj_Mega.Images.SetKeyName(0, "blank.png")
        Me.Obj_Mega.Images.SetKeyName(1, "search.png")
        Me.Obj_Mega.Images.SetKeyName(2, "user (1).png")
        Me.Obj_Mega.Images.SetKeyName(3, "user.png")
        '
        'Obj_Cadre_Clients
        '
        Me.Obj_Cadre_Clients.Controls.Add(Me.CLIENTS_Obj_Onglets)
        Me.Obj_Cadre_Clients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Cadre_Clients.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Cadre_Clients.Name = "Obj_Cadre_Clients"
        Me.Obj_Cadre_Clients.Size = New System.Drawing.Size(855, 589)
        Me.Obj_Cadre_Clients.TabIndex = 7
        '
        'CLIENTS_Obj_IconeGros
        '
        Me.CLIENTS_Obj_IconeGros.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CLIENTS_Obj_IconeGros.Image = My.Resources.Resources.icone_valide
        Me.CLIENTS_Obj_IconeGros.Location = New System.Drawing.Point(397, 21)
        Me.CLIENTS_Obj_IconeGros.Name = "CLIENTS_Obj_IconeGros"
        Me.CLIENTS_Obj_IconeGros.Size = New System.Drawing.Size(64, 64)
        Me.CLIENTS_Obj_IconeGros.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CLIENTS_Obj_IconeGros.TabIndex = 17
        Me.CLIENTS_Obj_IconeGros.TabStop = False
        Me.CLIENTS_Obj_IconeGros.Visible = False
        '
        'Obj_Img_IndicateurNew
        '
        Me.Obj_Img_IndicateurNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Img_IndicateurNew.Image = My.Resources.Resources.nouveau_badge
        Me.Obj_Img_IndicateurNew.Location = New System.Drawing.Point(421, 26)
        Me.Obj_Img_IndicateurNew.Name = "Obj_Img_IndicateurNew"
        Me.Obj_Img_IndicateurNew.Size = New System.Drawing.Size(64, 64)
        Me.Obj_Img_IndicateurNew.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Obj_Img_IndicateurNew.TabIndex = 31
        Me.Obj_Img_IndicateurNew.TabStop = False
        '
        'Obj_Bt_Cado
        '
        Me.Obj_Bt_Cado.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Cado.Image = My.Resources.Resources.cado
        Me.Obj_Bt_Cado.Location = New System.Drawing.Point(740, 89)
        Me.Obj_Bt_Cado.Name = "Obj_Bt_Cado"
        Me.Obj_Bt_Cado.Size = New System.Drawing.Size(62, 47)
        Me.Obj_Bt_Cado.TabIndex = 24
        Me.Obj_Bt_Cado.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Obj_Bt_Cado.UseVisualStyleBackColor = True
        '
        'CLIENTS_Obj_Icone
        '
        Me.CLIENTS_Obj_Icone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CLIENTS_Obj_Icone.Image = My.Resources.Resources.icone_valide
        Me.CLIENTS_Obj_Icone.Location = New System.Drawing.Point(738, 142)
        Me.CLIENTS_Obj_Icone.Name = "CLIENTS_Obj_Icone"
        Me.CLIENTS_Obj_Icone.Size = New System.Drawing.Size(64, 64)
        Me.CLIENTS_Obj_Icone.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CLIENTS_Obj_Icone.TabIndex = 15
        Me.CLIENTS_Obj_Icone.TabStop = False
        '
        'Form_Clients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 589)
        Me.Controls.Add(Me.Obj_Cadre_Clients)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Clients"
        Me.Text = "Zone_Clients"
        Me.CLIENTS_Obj_Onglets.ResumeLayout(False)
        Me.Obj_Tab_Trouver.ResumeLayout(False)
        Me.Obj_Tab_Trouver.PerformLayout()
        Me.Obj_Cadre_Information_Validite.ResumeLayout(False)
        Me.Obj_Cadre_Information_Validite.PerformLayout()
        Me.Obj_Tab_Client.ResumeLayout(False)
        Me.Obj_Tab_Client.PerformLayout()
        Me.Obj_Panneau_Commentaires.ResumeLayout(False)
        Me.Obj_Panneau_Commentaires.PerformLayout()
        Me.Obj_Menu_Contextuel.ResumeLayout(False)
        Me.Obj_Tab_Liste.ResumeLayout(False)
        Me.CLIENTS_TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Obj_Cadre_Clients.ResumeLayout(False)
        CType(Me.CLIENTS_Obj_IconeGros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Obj_Img_IndicateurNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CLIENTS_Obj_Icone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CLIENTS_Obj_Onglets As System.Windows.Forms.TabControl
    Friend WithEvents Obj_Tab_Trouver As System.Windows.Forms.TabPage
    Friend WithEvents CLIENTS_Obj_IconeGros As System.Windows.Forms.PictureBox
    Friend WithEvents CLIENTS_Obj_Eti_Identité As System.Windows.Forms.Label
    Friend WithEvents Obj_Eti_Etat_Abonnement_Date As System.Windows.Forms.Label
    Friend WithEvents CLIENTS_Obj_Eti_Etat_Abonnement As System.Windows.Forms.Label
    Friend WithEvents CLIENTS_Obj_Bt_Verifier As System.Windows.Forms.Button
    Friend WithEvents CLIENTS_Obj_Zt_Code As System.Windows.Forms.TextBox
    Friend WithEvents CLIENTS_Obj_Eti_TagTrouver As System.Windows.Forms.Label
    Friend WithEvents Obj_Tab_Client As System.Windows.Forms.TabPage
    Friend WithEvents CLIENTS_Obj_Opt_ANT12 As System.Windows.Forms.RadioButton
    Friend WithEvents Obj_Bt_Cado As Button
    Friend WithEvents Obj_CLIENTS_Cadeau As CheckBox
    Friend WithEvents CLIENTS_Obj_Opt_PART As System.Windows.Forms.RadioButton
    Friend WithEvents CLIENTS_Obj_Defaut_Paiement As System.Windows.Forms.CheckBox
    Friend WithEvents CLIENTS_Obj_Actif As System.Windows.Forms.CheckBox
    Friend WithEvents CLIENTS_Obj_Opt_ANT6 As System.Windows.Forms.RadioButton
    Friend WithEvents CLIENTS_Obj_Opt_PLV As System.Windows.Forms.RadioButton
    Friend WithEvents CLIENTS_Obj_Zt_DateE As System.Windows.Forms.DateTimePicker
    Friend WithEvents CLIENTS_Obj_Zt_DateA As System.Windows.Forms.DateTimePicker
    Friend WithEvents CLIENTS_Obj_Bt_Ajouter_Modifier As System.Windows.Forms.Button
    Friend WithEvents CLIENTS_Obj_Eti_DateE As System.Windows.Forms.Label
    Friend WithEvents CLIENTS_Obj_Eti_DateA As System.Windows.Forms.Label
    Friend WithEvents CLIENTS_Obj_Zt_Prénom As System.Windows.Forms.TextBox
    Friend WithEvents CLIENTS_Obj_Eti_Prenom As System.Windows.Forms.Label
    Friend WithEvents CLIENTS_Obj_Zt_Nom As System.Windows.Forms.TextBox
    Friend WithEvents CLIENTS_Obj_Eti_Nom As System.Windows.Forms.Label
    Friend WithEvents CLIENTS_Obj_Zt_TagCode As System.Windows.Forms.TextBox
    Friend WithEvents CLIENTS_Obj_Eti_Tag As System.Windows.Forms.Label
    Friend WithEvents CLIENTS_Obj_Icone As System.Windows.Forms.PictureBox
    Friend WithEvents Obj_Tab_Liste As System.Windows.Forms.TabPage
    Friend WithEvents CLIENTS_TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Liste_Clients_Actifs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Liste_Clients_Inactifs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Obj_Eti_Rechercher As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Chercher As System.Windows.Forms.Button
    Friend WithEvents Obj_Zt_Chercher As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Liste_Chercher As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Cadre_Information_Validite As System.Windows.Forms.Panel
    Friend WithEvents Obj_Zt_Commentaire As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Bt_Ajouter_Commentaire As System.Windows.Forms.Button
    Friend WithEvents Obj_Liste_Commentaire As System.Windows.Forms.ListView
    Friend WithEvents Obj_Col_Clients_Date As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Col_Clients_Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Eti_Commentaire As System.Windows.Forms.Label
    Friend WithEvents Obj_Col_Clients_Site As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Panneau_Commentaires As System.Windows.Forms.Panel
    Friend WithEvents Obj_Bt_AutresActions As System.Windows.Forms.Button
    Friend WithEvents Obj_Menu_Contextuel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SupprimerCeCommentaireToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AffichercommentairesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AffichermodificationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Obj_Col_Clients_Ico As ColumnHeader
    Friend WithEvents Obj_Cadre_Clients As Panel
    Friend WithEvents Obj_Mega As ImageList
    Friend WithEvents Obj_Img_IndicateurNew As PictureBox
    Friend WithEvents Obj_Images As ImageList
End Class
