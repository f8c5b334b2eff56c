<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Corps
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Corps))
        Me.Obj_Cadre_Corps = New System.Windows.Forms.Panel()
        Me.Obj_Onglets_Corps = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Obj_Eti_Rechercher = New System.Windows.Forms.Label()
        Me.Obj_Bt_Chercher = New System.Windows.Forms.Button()
        Me.Obj_Zt_Chercher = New System.Windows.Forms.TextBox()
        Me.Obj_Liste_Corps = New System.Windows.Forms.ListView()
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Obj_Panneau_Fiche = New System.Windows.Forms.Panel()
        Me.Obj_Groupe_Produits = New System.Windows.Forms.GroupBox()
        Me.Obj_Liste_Produits = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Obj_Bt_Ajouter_Produits = New System.Windows.Forms.Button()
        Me.Obj_Eti_Index = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Obj_Liste_Seances = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Obj_Zt_Date_Creation = New System.Windows.Forms.TextBox()
        Me.Obj_Bt_Modifier = New System.Windows.Forms.Button()
        Me.Obj_Zt_NomPrenom = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Obj_Zt_NbSeances = New System.Windows.Forms.TextBox()
        Me.Obj_Option_Forfait = New System.Windows.Forms.RadioButton()
        Me.Obj_Option_Seance = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Obj_Date_Versement3 = New System.Windows.Forms.DateTimePicker()
        Me.Obj_Date_Versement2 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Obj_Coche_Paiement_CHE3 = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Paiement_CHE = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Paiement_ESP = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Paiement_CB = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Obj_Coche_Soins_LP = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Soins_CAV = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Soins_MYA = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Soins_CRYO = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Soins_HIFU = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Soins_MASS = New System.Windows.Forms.CheckBox()
        Me.Obj_Coche_Soins_PRES = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Obj_Zt_Programme = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Obj_Zt_Commentaire = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Obj_Cadre_Photos = New System.Windows.Forms.Panel()
        Me.Obj_Img_Corps1 = New System.Windows.Forms.PictureBox()
        Me.Obj_Img_Corps2 = New System.Windows.Forms.PictureBox()
        Me.Obj_Img_Corps3 = New System.Windows.Forms.PictureBox()
        Me.Obj_Img_Corps4 = New System.Windows.Forms.PictureBox()
        Me.Obj_Cadre_Corps.SuspendLayout()
        Me.Obj_Onglets_Corps.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Obj_Panneau_Fiche.SuspendLayout()
        Me.Obj_Groupe_Produits.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Obj_Cadre_Photos.SuspendLayout()
        CType(Me.Obj_Img_Corps1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Obj_Img_Corps2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Obj_Img_Corps3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Obj_Img_Corps4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Obj_Cadre_Corps
        '
        Me.Obj_Cadre_Corps.Controls.Add(Me.Obj_Onglets_Corps)
        Me.Obj_Cadre_Corps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Obj_Cadre_Corps.Location = New System.Drawing.Point(0, 0)
        Me.Obj_Cadre_Corps.Name = "Obj_Cadre_Corps"
        Me.Obj_Cadre_Corps.Size = New System.Drawing.Size(1166, 794)
        Me.Obj_Cadre_Corps.TabIndex = 0
        '
        'Obj_Onglets_Corps
        '
        Me.Obj_Onglets_Corps.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Onglets_Corps.Controls.Add(Me.TabPage1)
        Me.Obj_Onglets_Corps.Controls.Add(Me.TabPage2)
        Me.Obj_Onglets_Corps.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Onglets_Corps.Name = "Obj_Onglets_Corps"
        Me.Obj_Onglets_Corps.SelectedIndex = 0
        Me.Obj_Onglets_Corps.Size = New System.Drawing.Size(1160, 788)
        Me.Obj_Onglets_Corps.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Obj_Eti_Rechercher)
        Me.TabPage1.Controls.Add(Me.Obj_Bt_Chercher)
        Me.TabPage1.Controls.Add(Me.Obj_Zt_Chercher)
        Me.TabPage1.Controls.Add(Me.Obj_Liste_Corps)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1152, 762)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "LISTE"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Rechercher
        '
        Me.Obj_Eti_Rechercher.Location = New System.Drawing.Point(229, 23)
        Me.Obj_Eti_Rechercher.Name = "Obj_Eti_Rechercher"
        Me.Obj_Eti_Rechercher.Size = New System.Drawing.Size(195, 31)
        Me.Obj_Eti_Rechercher.TabIndex = 12
        Me.Obj_Eti_Rechercher.Text = "Recherche à partir du Nom, Prénom et Commentaire :"
        '
        'Obj_Bt_Chercher
        '
        Me.Obj_Bt_Chercher.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Bt_Chercher.Location = New System.Drawing.Point(869, 23)
        Me.Obj_Bt_Chercher.Name = "Obj_Bt_Chercher"
        Me.Obj_Bt_Chercher.Size = New System.Drawing.Size(83, 31)
        Me.Obj_Bt_Chercher.TabIndex = 11
        Me.Obj_Bt_Chercher.Text = "&Chercher"
        Me.Obj_Bt_Chercher.UseVisualStyleBackColor = True
        '
        'Obj_Zt_Chercher
        '
        Me.Obj_Zt_Chercher.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Zt_Chercher.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Zt_Chercher.Location = New System.Drawing.Point(430, 23)
        Me.Obj_Zt_Chercher.MaxLength = 16
        Me.Obj_Zt_Chercher.Name = "Obj_Zt_Chercher"
        Me.Obj_Zt_Chercher.Size = New System.Drawing.Size(433, 31)
        Me.Obj_Zt_Chercher.TabIndex = 10
        '
        'Obj_Liste_Corps
        '
        Me.Obj_Liste_Corps.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Liste_Corps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24})
        Me.Obj_Liste_Corps.FullRowSelect = True
        Me.Obj_Liste_Corps.GridLines = True
        Me.Obj_Liste_Corps.HideSelection = False
        Me.Obj_Liste_Corps.Location = New System.Drawing.Point(6, 60)
        Me.Obj_Liste_Corps.Name = "Obj_Liste_Corps"
        Me.Obj_Liste_Corps.Size = New System.Drawing.Size(1185, 689)
        Me.Obj_Liste_Corps.TabIndex = 4
        Me.Obj_Liste_Corps.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Corps.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Id"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "NOM Prénom"
        Me.ColumnHeader18.Width = 120
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Date_Création"
        Me.ColumnHeader19.Width = 90
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Nb Séances"
        Me.ColumnHeader20.Width = 80
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Paiement"
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Liste des soins"
        Me.ColumnHeader22.Width = 150
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Programme"
        Me.ColumnHeader23.Width = 150
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Commentaire"
        Me.ColumnHeader24.Width = 290
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Obj_Panneau_Fiche)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1152, 762)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "FICHE (xxxx)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Obj_Panneau_Fiche
        '
        Me.Obj_Panneau_Fiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Obj_Panneau_Fiche.AutoScroll = True
        Me.Obj_Panneau_Fiche.Controls.Add(Me.Obj_Groupe_Produits)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.Obj_Eti_Index)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.GroupBox1)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.Label4)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.Obj_Zt_Date_Creation)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.Obj_Bt_Modifier)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.Obj_Zt_NomPrenom)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.Label5)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.GroupBox2)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.GroupBox3)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.GroupBox7)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.GroupBox4)
        Me.Obj_Panneau_Fiche.Controls.Add(Me.GroupBox5)
        Me.Obj_Panneau_Fiche.Location = New System.Drawing.Point(6, 11)
        Me.Obj_Panneau_Fiche.Name = "Obj_Panneau_Fiche"
        Me.Obj_Panneau_Fiche.Size = New System.Drawing.Size(624, 739)
        Me.Obj_Panneau_Fiche.TabIndex = 3
        '
        'Obj_Groupe_Produits
        '
        Me.Obj_Groupe_Produits.Controls.Add(Me.Obj_Liste_Produits)
        Me.Obj_Groupe_Produits.Controls.Add(Me.Obj_Bt_Ajouter_Produits)
        Me.Obj_Groupe_Produits.Location = New System.Drawing.Point(10, 683)
        Me.Obj_Groupe_Produits.Name = "Obj_Groupe_Produits"
        Me.Obj_Groupe_Produits.Size = New System.Drawing.Size(579, 139)
        Me.Obj_Groupe_Produits.TabIndex = 30
        Me.Obj_Groupe_Produits.TabStop = False
        Me.Obj_Groupe_Produits.Text = "PRODUITS"
        '
        'Obj_Liste_Produits
        '
        Me.Obj_Liste_Produits.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14})
        Me.Obj_Liste_Produits.FullRowSelect = True
        Me.Obj_Liste_Produits.GridLines = True
        Me.Obj_Liste_Produits.HideSelection = False
        Me.Obj_Liste_Produits.Location = New System.Drawing.Point(10, 35)
        Me.Obj_Liste_Produits.MultiSelect = False
        Me.Obj_Liste_Produits.Name = "Obj_Liste_Produits"
        Me.Obj_Liste_Produits.Size = New System.Drawing.Size(563, 95)
        Me.Obj_Liste_Produits.TabIndex = 14
        Me.Obj_Liste_Produits.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Produits.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = ""
        Me.ColumnHeader6.Width = 30
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "PRODUITS CONSEILLES"
        Me.ColumnHeader11.Width = 200
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "VENDU"
        Me.ColumnHeader12.Width = 50
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "DATES"
        Me.ColumnHeader13.Width = 120
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "OPERATEUR"
        '
        'Obj_Bt_Ajouter_Produits
        '
        Me.Obj_Bt_Ajouter_Produits.Location = New System.Drawing.Point(459, 11)
        Me.Obj_Bt_Ajouter_Produits.Name = "Obj_Bt_Ajouter_Produits"
        Me.Obj_Bt_Ajouter_Produits.Size = New System.Drawing.Size(114, 23)
        Me.Obj_Bt_Ajouter_Produits.TabIndex = 26
        Me.Obj_Bt_Ajouter_Produits.Text = "&Ajouter"
        Me.Obj_Bt_Ajouter_Produits.UseVisualStyleBackColor = True
        '
        'Obj_Eti_Index
        '
        Me.Obj_Eti_Index.AutoSize = True
        Me.Obj_Eti_Index.Location = New System.Drawing.Point(14, 70)
        Me.Obj_Eti_Index.Name = "Obj_Eti_Index"
        Me.Obj_Eti_Index.Size = New System.Drawing.Size(16, 13)
        Me.Obj_Eti_Index.TabIndex = 29
        Me.Obj_Eti_Index.Text = "..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Obj_Liste_Seances)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 367)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(579, 184)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ZONES TRAITEES"
        '
        'Obj_Liste_Seances
        '
        Me.Obj_Liste_Seances.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.Obj_Liste_Seances.FullRowSelect = True
        Me.Obj_Liste_Seances.GridLines = True
        Me.Obj_Liste_Seances.HideSelection = False
        Me.Obj_Liste_Seances.Location = New System.Drawing.Point(7, 19)
        Me.Obj_Liste_Seances.MultiSelect = False
        Me.Obj_Liste_Seances.Name = "Obj_Liste_Seances"
        Me.Obj_Liste_Seances.Size = New System.Drawing.Size(566, 159)
        Me.Obj_Liste_Seances.TabIndex = 13
        Me.Obj_Liste_Seances.UseCompatibleStateImageBehavior = False
        Me.Obj_Liste_Seances.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "N°"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "OPERATEUR"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "DATES"
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "REGLAGES"
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "COMMENTAIRE / AVIS CLIENT"
        Me.ColumnHeader5.Width = 180
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Date Création :"
        '
        'Obj_Zt_Date_Creation
        '
        Me.Obj_Zt_Date_Creation.Enabled = False
        Me.Obj_Zt_Date_Creation.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Zt_Date_Creation.Location = New System.Drawing.Point(16, 38)
        Me.Obj_Zt_Date_Creation.Name = "Obj_Zt_Date_Creation"
        Me.Obj_Zt_Date_Creation.Size = New System.Drawing.Size(122, 29)
        Me.Obj_Zt_Date_Creation.TabIndex = 0
        '
        'Obj_Bt_Modifier
        '
        Me.Obj_Bt_Modifier.Location = New System.Drawing.Point(474, 10)
        Me.Obj_Bt_Modifier.Name = "Obj_Bt_Modifier"
        Me.Obj_Bt_Modifier.Size = New System.Drawing.Size(115, 57)
        Me.Obj_Bt_Modifier.TabIndex = 25
        Me.Obj_Bt_Modifier.Text = "&Créer"
        Me.Obj_Bt_Modifier.UseVisualStyleBackColor = True
        '
        'Obj_Zt_NomPrenom
        '
        Me.Obj_Zt_NomPrenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Obj_Zt_NomPrenom.Location = New System.Drawing.Point(144, 38)
        Me.Obj_Zt_NomPrenom.Name = "Obj_Zt_NomPrenom"
        Me.Obj_Zt_NomPrenom.Size = New System.Drawing.Size(268, 29)
        Me.Obj_Zt_NomPrenom.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(141, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "NOM Prénom :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Obj_Zt_NbSeances)
        Me.GroupBox2.Controls.Add(Me.Obj_Option_Forfait)
        Me.GroupBox2.Controls.Add(Me.Obj_Option_Seance)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 143)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 100)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "nombre de séances :"
        '
        'Obj_Zt_NbSeances
        '
        Me.Obj_Zt_NbSeances.Location = New System.Drawing.Point(140, 64)
        Me.Obj_Zt_NbSeances.MaxLength = 2
        Me.Obj_Zt_NbSeances.Name = "Obj_Zt_NbSeances"
        Me.Obj_Zt_NbSeances.Size = New System.Drawing.Size(35, 20)
        Me.Obj_Zt_NbSeances.TabIndex = 2
        Me.Obj_Zt_NbSeances.Text = "0"
        '
        'Obj_Option_Forfait
        '
        Me.Obj_Option_Forfait.AutoSize = True
        Me.Obj_Option_Forfait.Location = New System.Drawing.Point(7, 42)
        Me.Obj_Option_Forfait.Name = "Obj_Option_Forfait"
        Me.Obj_Option_Forfait.Size = New System.Drawing.Size(109, 17)
        Me.Obj_Option_Forfait.TabIndex = 1
        Me.Obj_Option_Forfait.Text = "VENTE FORFAIT"
        Me.Obj_Option_Forfait.UseVisualStyleBackColor = True
        '
        'Obj_Option_Seance
        '
        Me.Obj_Option_Seance.AutoSize = True
        Me.Obj_Option_Seance.Checked = True
        Me.Obj_Option_Seance.Location = New System.Drawing.Point(7, 19)
        Me.Obj_Option_Seance.Name = "Obj_Option_Seance"
        Me.Obj_Option_Seance.Size = New System.Drawing.Size(107, 17)
        Me.Obj_Option_Seance.TabIndex = 0
        Me.Obj_Option_Seance.TabStop = True
        Me.Obj_Option_Seance.Text = "VENTE SEANCE"
        Me.Obj_Option_Seance.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Obj_Date_Versement3)
        Me.GroupBox3.Controls.Add(Me.Obj_Date_Versement2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Obj_Coche_Paiement_CHE3)
        Me.GroupBox3.Controls.Add(Me.Obj_Coche_Paiement_CHE)
        Me.GroupBox3.Controls.Add(Me.Obj_Coche_Paiement_ESP)
        Me.GroupBox3.Controls.Add(Me.Obj_Coche_Paiement_CB)
        Me.GroupBox3.Location = New System.Drawing.Point(266, 143)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(323, 100)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Paiement"
        '
        'Obj_Date_Versement3
        '
        Me.Obj_Date_Versement3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Obj_Date_Versement3.Location = New System.Drawing.Point(203, 71)
        Me.Obj_Date_Versement3.Name = "Obj_Date_Versement3"
        Me.Obj_Date_Versement3.Size = New System.Drawing.Size(114, 20)
        Me.Obj_Date_Versement3.TabIndex = 9
        '
        'Obj_Date_Versement2
        '
        Me.Obj_Date_Versement2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Obj_Date_Versement2.Location = New System.Drawing.Point(203, 47)
        Me.Obj_Date_Versement2.Name = "Obj_Date_Versement2"
        Me.Obj_Date_Versement2.Size = New System.Drawing.Size(114, 20)
        Me.Obj_Date_Versement2.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(102, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "3ième versement :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(104, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "2ième versement :"
        '
        'Obj_Coche_Paiement_CHE3
        '
        Me.Obj_Coche_Paiement_CHE3.AutoSize = True
        Me.Obj_Coche_Paiement_CHE3.Location = New System.Drawing.Point(78, 27)
        Me.Obj_Coche_Paiement_CHE3.Name = "Obj_Coche_Paiement_CHE3"
        Me.Obj_Coche_Paiement_CHE3.Size = New System.Drawing.Size(59, 17)
        Me.Obj_Coche_Paiement_CHE3.TabIndex = 3
        Me.Obj_Coche_Paiement_CHE3.Text = "CHEx3"
        Me.Obj_Coche_Paiement_CHE3.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Paiement_CHE
        '
        Me.Obj_Coche_Paiement_CHE.AutoSize = True
        Me.Obj_Coche_Paiement_CHE.Location = New System.Drawing.Point(6, 72)
        Me.Obj_Coche_Paiement_CHE.Name = "Obj_Coche_Paiement_CHE"
        Me.Obj_Coche_Paiement_CHE.Size = New System.Drawing.Size(48, 17)
        Me.Obj_Coche_Paiement_CHE.TabIndex = 2
        Me.Obj_Coche_Paiement_CHE.Text = "CHE"
        Me.Obj_Coche_Paiement_CHE.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Paiement_ESP
        '
        Me.Obj_Coche_Paiement_ESP.AutoSize = True
        Me.Obj_Coche_Paiement_ESP.Location = New System.Drawing.Point(6, 49)
        Me.Obj_Coche_Paiement_ESP.Name = "Obj_Coche_Paiement_ESP"
        Me.Obj_Coche_Paiement_ESP.Size = New System.Drawing.Size(47, 17)
        Me.Obj_Coche_Paiement_ESP.TabIndex = 1
        Me.Obj_Coche_Paiement_ESP.Text = "ESP"
        Me.Obj_Coche_Paiement_ESP.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Paiement_CB
        '
        Me.Obj_Coche_Paiement_CB.AutoSize = True
        Me.Obj_Coche_Paiement_CB.Location = New System.Drawing.Point(6, 27)
        Me.Obj_Coche_Paiement_CB.Name = "Obj_Coche_Paiement_CB"
        Me.Obj_Coche_Paiement_CB.Size = New System.Drawing.Size(40, 17)
        Me.Obj_Coche_Paiement_CB.TabIndex = 0
        Me.Obj_Coche_Paiement_CB.Text = "CB"
        Me.Obj_Coche_Paiement_CB.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Obj_Coche_Soins_LP)
        Me.GroupBox7.Controls.Add(Me.Obj_Coche_Soins_CAV)
        Me.GroupBox7.Controls.Add(Me.Obj_Coche_Soins_MYA)
        Me.GroupBox7.Controls.Add(Me.Obj_Coche_Soins_CRYO)
        Me.GroupBox7.Controls.Add(Me.Obj_Coche_Soins_HIFU)
        Me.GroupBox7.Controls.Add(Me.Obj_Coche_Soins_MASS)
        Me.GroupBox7.Controls.Add(Me.Obj_Coche_Soins_PRES)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 90)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(579, 47)
        Me.GroupBox7.TabIndex = 15
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Soins"
        '
        'Obj_Coche_Soins_LP
        '
        Me.Obj_Coche_Soins_LP.AutoSize = True
        Me.Obj_Coche_Soins_LP.Location = New System.Drawing.Point(66, 19)
        Me.Obj_Coche_Soins_LP.Name = "Obj_Coche_Soins_LP"
        Me.Obj_Coche_Soins_LP.Size = New System.Drawing.Size(39, 17)
        Me.Obj_Coche_Soins_LP.TabIndex = 2
        Me.Obj_Coche_Soins_LP.Text = "LP"
        Me.Obj_Coche_Soins_LP.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Soins_CAV
        '
        Me.Obj_Coche_Soins_CAV.AutoSize = True
        Me.Obj_Coche_Soins_CAV.Location = New System.Drawing.Point(111, 19)
        Me.Obj_Coche_Soins_CAV.Name = "Obj_Coche_Soins_CAV"
        Me.Obj_Coche_Soins_CAV.Size = New System.Drawing.Size(47, 17)
        Me.Obj_Coche_Soins_CAV.TabIndex = 3
        Me.Obj_Coche_Soins_CAV.Text = "CAV"
        Me.Obj_Coche_Soins_CAV.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Soins_MYA
        '
        Me.Obj_Coche_Soins_MYA.AutoSize = True
        Me.Obj_Coche_Soins_MYA.Location = New System.Drawing.Point(164, 19)
        Me.Obj_Coche_Soins_MYA.Name = "Obj_Coche_Soins_MYA"
        Me.Obj_Coche_Soins_MYA.Size = New System.Drawing.Size(49, 17)
        Me.Obj_Coche_Soins_MYA.TabIndex = 4
        Me.Obj_Coche_Soins_MYA.Text = "MYA"
        Me.Obj_Coche_Soins_MYA.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Soins_CRYO
        '
        Me.Obj_Coche_Soins_CRYO.AutoSize = True
        Me.Obj_Coche_Soins_CRYO.Location = New System.Drawing.Point(219, 19)
        Me.Obj_Coche_Soins_CRYO.Name = "Obj_Coche_Soins_CRYO"
        Me.Obj_Coche_Soins_CRYO.Size = New System.Drawing.Size(56, 17)
        Me.Obj_Coche_Soins_CRYO.TabIndex = 5
        Me.Obj_Coche_Soins_CRYO.Text = "CRYO"
        Me.Obj_Coche_Soins_CRYO.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Soins_HIFU
        '
        Me.Obj_Coche_Soins_HIFU.AutoSize = True
        Me.Obj_Coche_Soins_HIFU.Location = New System.Drawing.Point(281, 19)
        Me.Obj_Coche_Soins_HIFU.Name = "Obj_Coche_Soins_HIFU"
        Me.Obj_Coche_Soins_HIFU.Size = New System.Drawing.Size(51, 17)
        Me.Obj_Coche_Soins_HIFU.TabIndex = 6
        Me.Obj_Coche_Soins_HIFU.Text = "HIFU"
        Me.Obj_Coche_Soins_HIFU.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Soins_MASS
        '
        Me.Obj_Coche_Soins_MASS.AutoSize = True
        Me.Obj_Coche_Soins_MASS.Location = New System.Drawing.Point(338, 19)
        Me.Obj_Coche_Soins_MASS.Name = "Obj_Coche_Soins_MASS"
        Me.Obj_Coche_Soins_MASS.Size = New System.Drawing.Size(56, 17)
        Me.Obj_Coche_Soins_MASS.TabIndex = 7
        Me.Obj_Coche_Soins_MASS.Text = "MASS"
        Me.Obj_Coche_Soins_MASS.UseVisualStyleBackColor = True
        '
        'Obj_Coche_Soins_PRES
        '
        Me.Obj_Coche_Soins_PRES.AutoSize = True
        Me.Obj_Coche_Soins_PRES.Location = New System.Drawing.Point(400, 19)
        Me.Obj_Coche_Soins_PRES.Name = "Obj_Coche_Soins_PRES"
        Me.Obj_Coche_Soins_PRES.Size = New System.Drawing.Size(55, 17)
        Me.Obj_Coche_Soins_PRES.TabIndex = 8
        Me.Obj_Coche_Soins_PRES.Text = "PRES"
        Me.Obj_Coche_Soins_PRES.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Obj_Zt_Programme)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 249)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(579, 112)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "PROGRAMME"
        '
        'Obj_Zt_Programme
        '
        Me.Obj_Zt_Programme.Location = New System.Drawing.Point(6, 19)
        Me.Obj_Zt_Programme.Multiline = True
        Me.Obj_Zt_Programme.Name = "Obj_Zt_Programme"
        Me.Obj_Zt_Programme.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Obj_Zt_Programme.Size = New System.Drawing.Size(567, 87)
        Me.Obj_Zt_Programme.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Obj_Zt_Commentaire)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 557)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(579, 118)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "COMMENTAIRES"
        '
        'Obj_Zt_Commentaire
        '
        Me.Obj_Zt_Commentaire.Location = New System.Drawing.Point(6, 20)
        Me.Obj_Zt_Commentaire.Multiline = True
        Me.Obj_Zt_Commentaire.Name = "Obj_Zt_Commentaire"
        Me.Obj_Zt_Commentaire.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Obj_Zt_Commentaire.Size = New System.Drawing.Size(567, 92)
        Me.Obj_Zt_Commentaire.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Obj_Cadre_Photos)
        Me.GroupBox6.Location = New System.Drawing.Point(636, 11)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(510, 739)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Zones traitées"
        '
        'Obj_Cadre_Photos
        '
        Me.Obj_Cadre_Photos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Obj_Cadre_Photos.AutoScroll = True
        Me.Obj_Cadre_Photos.Controls.Add(Me.Obj_Img_Corps1)
        Me.Obj_Cadre_Photos.Controls.Add(Me.Obj_Img_Corps2)
        Me.Obj_Cadre_Photos.Controls.Add(Me.Obj_Img_Corps3)
        Me.Obj_Cadre_Photos.Controls.Add(Me.Obj_Img_Corps4)
        Me.Obj_Cadre_Photos.Location = New System.Drawing.Point(6, 19)
        Me.Obj_Cadre_Photos.Name = "Obj_Cadre_Photos"
        Me.Obj_Cadre_Photos.Size = New System.Drawing.Size(498, 714)
        Me.Obj_Cadre_Photos.TabIndex = 7
        '
        'Obj_Img_Corps1
        '
        Me.Obj_Img_Corps1.Image = My.Resources.Resources.modele1
        Me.Obj_Img_Corps1.Location = New System.Drawing.Point(3, 3)
        Me.Obj_Img_Corps1.Name = "Obj_Img_Corps1"
        Me.Obj_Img_Corps1.Size = New System.Drawing.Size(241, 351)
        Me.Obj_Img_Corps1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Obj_Img_Corps1.TabIndex = 0
        Me.Obj_Img_Corps1.TabStop = False
        Me.Obj_Img_Corps1.Tag = "1"
        '
        'Obj_Img_Corps2
        '
        Me.Obj_Img_Corps2.Image = My.Resources.Resources.modele1
        Me.Obj_Img_Corps2.Location = New System.Drawing.Point(250, 3)
        Me.Obj_Img_Corps2.Name = "Obj_Img_Corps2"
        Me.Obj_Img_Corps2.Size = New System.Drawing.Size(241, 351)
        Me.Obj_Img_Corps2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Obj_Img_Corps2.TabIndex = 6
        Me.Obj_Img_Corps2.TabStop = False
        Me.Obj_Img_Corps2.Tag = "2"
        '
        'Obj_Img_Corps3
        '
        Me.Obj_Img_Corps3.Image = My.Resources.Resources.modele1
        Me.Obj_Img_Corps3.Location = New System.Drawing.Point(3, 360)
        Me.Obj_Img_Corps3.Name = "Obj_Img_Corps3"
        Me.Obj_Img_Corps3.Size = New System.Drawing.Size(241, 351)
        Me.Obj_Img_Corps3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Obj_Img_Corps3.TabIndex = 4
        Me.Obj_Img_Corps3.TabStop = False
        Me.Obj_Img_Corps3.Tag = "3"
        '
        'Obj_Img_Corps4
        '
        Me.Obj_Img_Corps4.Image = My.Resources.Resources.modele1
        Me.Obj_Img_Corps4.Location = New System.Drawing.Point(250, 360)
        Me.Obj_Img_Corps4.Name = "Obj_Img_Corps4"
        Me.Obj_Img_Corps4.Size = New System.Drawing.Size(241, 351)
        Me.Obj_Img_Corps4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Obj_Img_Corps4.TabIndex = 5
        Me.Obj_Img_Corps4.TabStop = False
        Me.Obj_Img_Corps4.Tag = "4"
        '
        'Form_Corps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1166, 794)
        Me.Controls.Add(Me.Obj_Cadre_Corps)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Corps"
        Me.Text = "Zone Corps"
        Me.Obj_Cadre_Corps.ResumeLayout(False)
        Me.Obj_Onglets_Corps.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Obj_Panneau_Fiche.ResumeLayout(False)
        Me.Obj_Panneau_Fiche.PerformLayout()
        Me.Obj_Groupe_Produits.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.Obj_Cadre_Photos.ResumeLayout(False)
        CType(Me.Obj_Img_Corps1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Obj_Img_Corps2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Obj_Img_Corps3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Obj_Img_Corps4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Obj_Cadre_Corps As System.Windows.Forms.Panel
    Friend WithEvents Obj_Onglets_Corps As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Img_Corps1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Coche_Soins_LP As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Soins_CAV As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Soins_MYA As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Soins_CRYO As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Soins_HIFU As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Soins_MASS As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Soins_PRES As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Liste_Produits As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Liste_Seances As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Zt_Commentaire As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Zt_Programme As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Coche_Paiement_CHE3 As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Paiement_CHE As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Paiement_ESP As System.Windows.Forms.CheckBox
    Friend WithEvents Obj_Coche_Paiement_CB As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Zt_NbSeances As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Option_Forfait As System.Windows.Forms.RadioButton
    Friend WithEvents Obj_Option_Seance As System.Windows.Forms.RadioButton
    Friend WithEvents Obj_Zt_NomPrenom As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Zt_Date_Creation As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Liste_Corps As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Obj_Img_Corps2 As System.Windows.Forms.PictureBox
    Friend WithEvents Obj_Img_Corps4 As System.Windows.Forms.PictureBox
    Friend WithEvents Obj_Img_Corps3 As System.Windows.Forms.PictureBox
    Friend WithEvents Obj_Cadre_Photos As System.Windows.Forms.Panel
    Friend WithEvents Obj_Bt_Modifier As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Date_Versement3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Obj_Date_Versement2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Obj_Bt_Ajouter_Produits As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Obj_Panneau_Fiche As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Obj_Eti_Index As System.Windows.Forms.Label
    Friend WithEvents Obj_Eti_Rechercher As System.Windows.Forms.Label
    Friend WithEvents Obj_Bt_Chercher As System.Windows.Forms.Button
    Friend WithEvents Obj_Zt_Chercher As System.Windows.Forms.TextBox
    Friend WithEvents Obj_Groupe_Produits As System.Windows.Forms.GroupBox
End Class
