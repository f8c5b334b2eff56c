Imports System.Windows.Forms.ListView

Partial Public Class Form_Clients

#Region "Déclaration VAR Globales"
    Private MOTEUR As CL_Moteur

    Private lvwColumnSorter_CLIENTS_Obj_Liste_Actifs As ListViewColumnSorter
    Private lvwColumnSorter_CLIENTS_Obj_Liste_Inactifs As ListViewColumnSorter
    Private lvwColumnSorter_CLIENTS_Obj_Liste_Chercher As ListViewColumnSorter

#End Region

#Region "Constructeur"
    Sub New(ByRef _m As CL_Moteur)
        MyBase.New()
        ' ajoute tout code d'initialisation après l'appel InitializeComponent().
        InitializeComponent()

        ' Handlers dereference MOTEUR, which stays Nothing until this line, so no event they
        ' handle may be raised inside InitializeComponent.
        MOTEUR = _m
        ' Each list is paired with its own sorter field, and the same pair must be passed to
        ' _ClicColonne for that list.
        ListViewColumnSorter._Initialiser(Obj_Liste_Clients_Actifs, lvwColumnSorter_CLIENTS_Obj_Liste_Actifs)
        ListViewColumnSorter._Initialiser(Obj_Liste_Clients_Inactifs, lvwColumnSorter_CLIENTS_Obj_Liste_Inactifs)
        ListViewColumnSorter._Initialiser(Obj_Liste_Chercher, lvwColumnSorter_CLIENTS_Obj_Liste_Chercher)

    End Sub
#End Region

#Region "Action sur le formulaire"
    Private Sub Obj_Bt_Verifier_Click(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Bt_Verifier.Click
        ' --- Interroge la DB sur le tag
        MOTEUR.CLIENTS.Afficher_Fiche_Client(CLIENTS_Obj_Zt_Code.Text, True, True)
    End Sub

    Private Sub Obj_Zt_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles CLIENTS_Obj_Zt_Code.KeyDown
        ' --- Verifie si l'utilisateur a appuyé sur Entrée
        If e.KeyCode = Keys.Enter Then
            MOTEUR.CLIENTS.Afficher_Fiche_Client(CLIENTS_Obj_Zt_Code.Text, True, True)
        End If
    End Sub

    Private Sub Obj_Zt_Chercher_KeyDown(sender As Object, e As KeyEventArgs) Handles Obj_Zt_Chercher.KeyDown
        ' --- Verifie si l'utilisateur a appuyé sur Entrée
        If e.KeyCode = Keys.Enter Then
            MOTEUR.CLIENTS.Afficher_Liste_Clients_Recherches()
        End If
    End Sub

    ''' <summary>
    ''' This is a case-insensitive StartsWith on the trimmed text, so the tag must begin with BSAB
    ''' or BSFUL. Both tests are evaluated because And does not short-circuit.
    ''' </summary>
    Private Sub Obj_Bt_Ajouter_Modifier_Click(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Bt_Ajouter_Modifier.Click
        ' --- Contrôle la validite du numeros de cartes
        If Not UCase(Trim(CLIENTS_Obj_Zt_TagCode.Text)).StartsWith("BSAB") And Not UCase(Trim(CLIENTS_Obj_Zt_TagCode.Text)).StartsWith("BSFUL") Then
            MsgBox("Le tag doit commencer par BSAB ou BSFUL !", MsgBoxStyle.Information, "Renrerio")
            Exit Sub
        End If

        ' Only the trimmed length is tested, and 8 is BSAB plus four characters.
        If Trim(CLIENTS_Obj_Zt_TagCode.Text).Length < 8 Then
            MsgBox("Le tag est invalide, il doit commencer par BSAB ou BSFUL, suivi de 4 chiffres.", MsgBoxStyle.Information, "Renrerio")
            Exit Sub
        End If

        ' The button caption, including the & mnemonic, holds the state of this form: "&Vérifier",
        ' "&Ajouter Client" or "&Modifier Client". Any other caption matches no Case, and the
        ' click stops after the tag checks.
        Select Case CLIENTS_Obj_Bt_Ajouter_Modifier.Text
            Case "&Vérifier" ' ------------------------------------------------------------------------------------------------------------------------------------------------------------------- &Vérifier
                ' --- Interroge la DB sur le tag
                If Trim(CLIENTS_Obj_Zt_TagCode.Text) <> "" Then
                    ' --- Recherche si le client existe deja dans la DB
                    Dim Client_Existant As String = MOTEUR.CLIENTS.Afficher_Fiche_Client(Trim(CLIENTS_Obj_Zt_TagCode.Text), False, False)
                    ' An empty string means no client holds this tag. Otherwise the returned text
                    ' names the holder and is shown in the message.
                    Select Case Client_Existant
                        Case ""
                            ' --- Le tagcode n'est pas encore affecté : on propose l'ajout
                            CLIENTS_Obj_Bt_Ajouter_Modifier.Text = "&Ajouter Client"
                            CLIENTS_Obj_Zt_TagCode.Enabled = False
                        Case Else
                            ' --- Non, le client existe dans la DB
                            MsgBox("Le numéro de carte (TagCode) est déjà utilisé par un autre client (" & Client_Existant & ").", MsgBoxStyle.Information, "Renrerio")
                    End Select
                End If

            Case "&Modifier Client" ' --------------------------------------------------------------------------------------------------------------------------------------------------------- &Modifier Client
                ' --- Lance la modification de la fiche du client
                MOTEUR.CLIENTS.Mise_a_jour_Client()
                ' Validity is re-run after the save so the status signs match the fields just
                ' written.
                MOTEUR.CLIENTS.Controle_Validite(False)

            Case "&Ajouter Client" ' ---------------------------------------------------------------------------------------------------------------------------------------------------------- &Ajouter Client
                ' --- Lance le processus d'ajout
                MOTEUR.CLIENTS.Action_Ajouter_Client()
                MOTEUR.CLIENTS.Controle_Validite(False)

        End Select

    End Sub

    Private Sub Obj_Liste_Clients_DoubleClick(sender As Object, e As EventArgs) Handles Obj_Liste_Clients_Actifs.DoubleClick
        Dim q As Integer = Me.Obj_Liste_Clients_Actifs.SelectedIndices.Count
        If q = 1 Then
            ' SubItems(1) is the Tag column, so reordering the designer columns would send other
            ' text. These lists allow multi-select, and a double-click with several rows selected
            ' does nothing. Index 1 brings up the Client tab.
            MOTEUR.CLIENTS.Afficher_Fiche_Client(Trim(Obj_Liste_Clients_Actifs.SelectedItems(0).SubItems(1).Text), True, False)
            Me.CLIENTS_Obj_Onglets.SelectedIndex = 1
        End If
    End Sub

    Private Sub Obj_Liste_Clients2_DoubleClick(sender As Object, e As EventArgs) Handles Obj_Liste_Clients_Inactifs.DoubleClick
        Dim q As Integer = Me.Obj_Liste_Clients_Inactifs.SelectedIndices.Count
        If q = 1 Then
            MOTEUR.CLIENTS.Afficher_Fiche_Client(Trim(Obj_Liste_Clients_Inactifs.SelectedItems(0).SubItems(1).Text), True, False)
            Me.CLIENTS_Obj_Onglets.SelectedIndex = 1
        End If
    End Sub

    Private Sub CLIENTS_TabControl1_Click(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Onglets.Click
        ' This uses Click, not SelectedIndexChanged, so the list reloads on every click on the tab
        ' strip while index 2 is selected, including a click on the tab already shown.
        Select Case MOTEUR.CLIENTS.FORM.CLIENTS_Obj_Onglets.SelectedIndex

            Case 2 ' Index #2 -> Troisieme onglet : Liste de clients
                '  -- Affiche la liste des clients
                MOTEUR.CLIENTS.Afficher_Liste_Tous_Les_Clients()

        End Select
    End Sub

    ''' <summary>
    ''' Clears the previous result as soon as the code changes, so an old verdict never sits beside
    ''' a new code.
    ''' </summary>
    Private Sub Obj_Zt_Code_TextChanged(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Zt_Code.TextChanged
        ' While MOTEUR.formulairePret is False the handlers below exit at once, so fields can be filled
        ' from code without clearing the result or re-running Controle_Validite.
        If MOTEUR.formulairePret = False Then Exit Sub

        ' --- On efface l'information en cours sur la validite des abonnements

        CLIENTS_Obj_IconeGros.Visible = False
        CLIENTS_Obj_Eti_Etat_Abonnement.Visible = False
        Obj_Eti_Etat_Abonnement_Date.Visible = False
    End Sub

    ''' <summary>
    ''' Handles the same event as CLIENTS_Obj_Opt_ANT12_CheckedChanged, so both run on every ANT12
    ''' change. This one sets only visibility and validity, never the expiry date.
    ''' </summary>
    Private Sub Obj_Opt_PNF_CheckedChanged(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Opt_ANT12.CheckedChanged
        ' --- Mise a jour des champs
        If MOTEUR.formulairePret = False Then Exit Sub

        ' PLV has no handler of its own. Selecting it clears the other option, whose handler runs
        ' these lines, so they test PLV.Checked rather than the sender.
        CLIENTS_Obj_Zt_DateE.Visible = Not CLIENTS_Obj_Opt_PLV.Checked
        CLIENTS_Obj_Eti_DateE.Visible = Not CLIENTS_Obj_Opt_PLV.Checked

        CLIENTS_Obj_Defaut_Paiement.Visible = CLIENTS_Obj_Opt_PLV.Checked

        ' --- Recalcule le controle de validite (pour la signalétique)
        MOTEUR.CLIENTS.Controle_Validite(False)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when ANT6 is cleared as well as when it is checked. The date line has
    ''' no Checked test, so DateE is set to DateA + 6 months in both cases.
    ''' </summary>
    Private Sub Obj_Opt_ANF_CheckedChanged(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Opt_ANT6.CheckedChanged
        ' --- Mise a jour des champs
        If MOTEUR.formulairePret = False Then Exit Sub

        CLIENTS_Obj_Zt_DateE.Visible = Not CLIENTS_Obj_Opt_PLV.Checked
        CLIENTS_Obj_Eti_DateE.Visible = Not CLIENTS_Obj_Opt_PLV.Checked

        CLIENTS_Obj_Defaut_Paiement.Visible = CLIENTS_Obj_Opt_PLV.Checked

        ' --- On calcule la date d'expiration automatiquement pour 6 mois
        CLIENTS_Obj_Zt_DateE.Value = CLIENTS_Obj_Zt_DateA.Value.AddMonths(6)

        ' --- Recalcule le controle de validite (pour la signalétique)
        MOTEUR.CLIENTS.Controle_Validite(False)
    End Sub

    Private Sub CLIENTS_Obj_Opt_ANT12_CheckedChanged(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Opt_ANT12.CheckedChanged
        ' --- Mise a jour des champs
        If MOTEUR.formulairePret = False Then Exit Sub

        CLIENTS_Obj_Zt_DateE.Visible = Not CLIENTS_Obj_Opt_PLV.Checked
        CLIENTS_Obj_Eti_DateE.Visible = Not CLIENTS_Obj_Opt_PLV.Checked

        CLIENTS_Obj_Defaut_Paiement.Visible = CLIENTS_Obj_Opt_PLV.Checked

        ' --- On calcule la date d'expiration automatiquement pour 12 mois
        CLIENTS_Obj_Zt_DateE.Value = CLIENTS_Obj_Zt_DateA.Value.AddMonths(13)

        ' --- Recalcule le controle de validite (pour la signalétique)
        MOTEUR.CLIENTS.Controle_Validite(False)
    End Sub

    Private Sub Obj_Zt_DateA_ValueChanged(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Zt_DateA.ValueChanged
        ' --- Mise a jour des champs
        If MOTEUR.formulairePret = False Then Exit Sub

        ' --- On calcule la date d'expiration automatiquement pour 12 mois
        If CLIENTS_Obj_Opt_ANT12.Checked Then
            ' ANT12 expiry is DateA plus 13 months, the same value written when the ANT12 option
            ' is checked. For example, 15 March gives 15 April of the following year.
            CLIENTS_Obj_Zt_DateE.Value = CLIENTS_Obj_Zt_DateA.Value.AddMonths(13)
        End If

        ' --- On calcule la date d'expiration automatiquement pour 6 mois
        If CLIENTS_Obj_Opt_ANT6.Checked Then
            ' AddMonths clamps to the last day of the target month, so 31 August plus 6 months
            ' gives 28 February, or 29 in a leap year.
            CLIENTS_Obj_Zt_DateE.Value = CLIENTS_Obj_Zt_DateA.Value.AddMonths(6)
        End If

        ' --- On recalcule toute la validité
        MOTEUR.CLIENTS.Controle_Validite(False)
    End Sub

    Private Sub Obj_Bt_Chercher_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Chercher.Click
        MOTEUR.CLIENTS.Afficher_Liste_Clients_Recherches()
    End Sub

    Private Sub Obj_Liste_Chercher_DoubleClick(sender As Object, e As EventArgs) Handles Obj_Liste_Chercher.DoubleClick
        Dim q As Integer = Me.Obj_Liste_Chercher.SelectedIndices.Count
        If q = 1 Then
            MOTEUR.CLIENTS.Afficher_Fiche_Client(Trim(Obj_Liste_Chercher.SelectedItems(0).SubItems(1).Text), True, False)
            Me.CLIENTS_Obj_Onglets.SelectedIndex = 1
        End If
    End Sub

    Private Sub Obj_Defaut_Paiement_CheckedChanged(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Defaut_Paiement.CheckedChanged
        If MOTEUR.formulairePret = False Then Exit Sub

        ' --- Recalcule le controle de validite (pour la signalétique)
        MOTEUR.CLIENTS.Controle_Validite(False)
    End Sub

    ''' <summary>
    ''' Expiry here comes from the current year, not from DateA. "01/01/" reads the same day-first
    ''' or month-first, giving 1 January of next year, and one day less is 31 December of the
    ''' current year.
    ''' </summary>
    Private Sub Obj_Opt_PART_CheckedChanged(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Opt_PART.CheckedChanged
        ' --- Mise a jour des champs
        If MOTEUR.formulairePret = False Then Exit Sub

        CLIENTS_Obj_Zt_DateE.Visible = Not CLIENTS_Obj_Opt_PLV.Checked
        CLIENTS_Obj_Eti_DateE.Visible = Not CLIENTS_Obj_Opt_PLV.Checked

        CLIENTS_Obj_Defaut_Paiement.Visible = CLIENTS_Obj_Opt_PLV.Checked

        ' --- On calcule la date d'expiration automatiquement
        ' ---        Date d'expiration = 31 decembre de l'annee en cours
        CLIENTS_Obj_Zt_DateE.Value = CDate("01/01/" & Now().Year + 1).AddDays(-1)

        ' --- Recalcule le controle de validite (pour la signalétique)
        MOTEUR.CLIENTS.Controle_Validite(False)
    End Sub

    ''' <summary>
    ''' There are seven entries, one per list column in column order, so any column change needs a
    ''' matching change here.
    ''' </summary>
    Private Sub CLIENTS_Obj_Liste_Clients_SizeChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Clients_Actifs.SizeChanged
        ' --- Redim
        COLONNES_REDIM.CALCUL(New COLONNE_WIDTH() {New COLONNE_WIDTH(25, True, -1) _
                                             , New COLONNE_WIDTH(100, True, -1) _
                                             , New COLONNE_WIDTH(95, False, -1) _
                                             , New COLONNE_WIDTH(95, False, -1) _
                                             , New COLONNE_WIDTH(75, True, -1) _
                                             , New COLONNE_WIDTH(70, True, -1) _
                                             , New COLONNE_WIDTH(300, False, -1)} _
                                             , Me.Obj_Liste_Clients_Actifs)
    End Sub

    ''' <summary>
    ''' Same seven-column layout as the active list.
    ''' </summary>
    Private Sub CLIENTS_Obj_Liste_Clients2_SizeChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Clients_Inactifs.SizeChanged
        ' --- Redim
        COLONNES_REDIM.CALCUL(New COLONNE_WIDTH() {New COLONNE_WIDTH(25, True, -1) _
                                             , New COLONNE_WIDTH(100, True, -1) _
                                             , New COLONNE_WIDTH(95, False, -1) _
                                             , New COLONNE_WIDTH(95, False, -1) _
                                             , New COLONNE_WIDTH(75, True, -1) _
                                             , New COLONNE_WIDTH(70, True, -1) _
                                             , New COLONNE_WIDTH(300, False, -1)} _
                                             , Me.Obj_Liste_Clients_Inactifs)
    End Sub

    Private Sub CLIENTS_Obj_Liste_Chercher_SizeChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Chercher.SizeChanged
        ' --- Redim
        COLONNES_REDIM.CALCUL(New COLONNE_WIDTH() {New COLONNE_WIDTH(25, True, -1) _
                                             , New COLONNE_WIDTH(100, True, -1) _
                                             , New COLONNE_WIDTH(95, False, -1) _
                                             , New COLONNE_WIDTH(95, False, -1) _
                                             , New COLONNE_WIDTH(75, True, -1) _
                                             , New COLONNE_WIDTH(70, True, -1) _
                                             , New COLONNE_WIDTH(300, False, -1)} _
                                             , Me.Obj_Liste_Chercher)
    End Sub

    Private Sub Obj_Bt_Ajouter_Commentaire_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Ajouter_Commentaire.Click
        ' --- Ajoute un commentaire sur la fiche
        MOTEUR.CLIENTS.Ajouter_un_commentaire()
    End Sub

    Private Sub Obj_Liste_Commentaire_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Commentaire.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Four entries, one for each comment column.
    ''' </summary>
    Private Sub Obj_Liste_Commentaire_SizeChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Commentaire.SizeChanged
        ' --- Redim
        COLONNES_REDIM.CALCUL(New COLONNE_WIDTH() {New COLONNE_WIDTH(30, True, -1) _
                                             , New COLONNE_WIDTH(140, True, -1) _
                                             , New COLONNE_WIDTH(340, False, -1) _
                                             , New COLONNE_WIDTH(140, True, -1)} _
                                             , Me.Obj_Liste_Commentaire)
    End Sub
#End Region

#Region "Ordonnancement des listes"
    Private Sub Obj_Liste_Actifs_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Liste_Clients_Actifs.ColumnClick
        ListViewColumnSorter._ClicColonne(MOTEUR.CLIENTS.FORM.Obj_Liste_Clients_Actifs, lvwColumnSorter_CLIENTS_Obj_Liste_Actifs, e)
    End Sub

    Private Sub Obj_Liste_Inactifs_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Liste_Clients_Inactifs.ColumnClick
        ListViewColumnSorter._ClicColonne(MOTEUR.CLIENTS.FORM.Obj_Liste_Clients_Inactifs, lvwColumnSorter_CLIENTS_Obj_Liste_Inactifs, e)
    End Sub

    Private Sub Obj_Liste_Chercher_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Liste_Chercher.ColumnClick
        ListViewColumnSorter._ClicColonne(MOTEUR.CLIENTS.FORM.Obj_Liste_Chercher, lvwColumnSorter_CLIENTS_Obj_Liste_Chercher, e)
    End Sub

    ''' <summary>
    ''' The history list is filled before ShowDialog, which blocks until the gift form closes.
    ''' </summary>
    Private Sub Obj_Bt_Cado_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Cado.Click

        ' --- Créer un nouveau formulaire de "Resultat Cadeau"
        Dim FORM As New FormCadeau
        ' --- Remplit la liste de l'historique
        MOTEUR.CLIENTS.Afficher_Liste(FORM.Obj_Liste_Historique)

        ' --- Affiche le formulaire
        FORM.ShowDialog()

    End Sub

    Private Sub Obj_CLIENTS_Cadeau_Click(sender As Object, e As EventArgs) Handles Obj_CLIENTS_Cadeau.Click
        ' Only Yes proceeds, and No and Cancel both leave without calling Mise_A_Jour. The refresh
        ' reads the Scanner tab code field, not the Client tab tag field.
        If MsgBox("Ce mois-ci : - Cocher signifie que le cadeau a été donné." & Chr(10) & "- Décocher signifie que le cadeau n'a pas été donné." & Chr(10) & "Voulez-vous poursuivre cette opération ?", vbYesNoCancel) = vbYes Then
            ' --- Baisse une carte
            MOTEUR.CLIENTS.Mise_A_Jour()

            ' --- Raffraichir toutes les informations
            MOTEUR.CLIENTS.Afficher_Fiche_Client(MOTEUR.CLIENTS.FORM.CLIENTS_Obj_Zt_Code.Text, True, True)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub Obj_Bt_AutresActions_Click(sender As Object, e As EventArgs) Handles Obj_Bt_AutresActions.Click
        ' Opens the menu at 10,10 inside the button; it is the same menu the comment list shows on
        ' right-click.
        Obj_Menu_Contextuel.Show(Obj_Bt_AutresActions, New Point(10, 10))
    End Sub

    Private Sub Obj_Menu_Contextuel_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Obj_Menu_Contextuel.Opening
        ' --- La suppression n'est possible que si un commentaire est sélectionné
        SupprimerCeCommentaireToolStripMenuItem.Enabled = (Obj_Liste_Commentaire.SelectedItems.Count = 1)

    End Sub


    ''' <summary>
    ''' The comment panel is enabled only while the lowercased caption contains "modifier", which
    ''' among the captions used here means the "&amp;Modifier Client" state.
    ''' </summary>
    Private Sub CLIENTS_Obj_Bt_Ajouter_Modifier_TextChanged(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Bt_Ajouter_Modifier.TextChanged
        Obj_Panneau_Commentaires.Enabled = CLIENTS_Obj_Bt_Ajouter_Modifier.Text.ToLower.Contains("modifier")
    End Sub

    ''' <summary>
    ''' CheckOnClick has already flipped Checked when Click is raised, so the saved value is the new
    ''' state.
    ''' </summary>
    Private Sub AffichercommentairesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AffichercommentairesToolStripMenuItem.Click
        ' --- Active l'affichage des commentaires
        Sauvegarde_Parametres()

        ' --- Actualise les informations de la fiche
        MOTEUR.CLIENTS.Afficher_Fiche_Client(Trim(CLIENTS_Obj_Zt_TagCode.Text), True, False)
    End Sub

    Private Sub AffichermodificationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AffichermodificationToolStripMenuItem.Click
        ' --- Active l'affichage des modifications
        Sauvegarde_Parametres()

        ' --- Actualise les informations de la fiche
        MOTEUR.CLIENTS.Afficher_Fiche_Client(Trim(CLIENTS_Obj_Zt_TagCode.Text), True, False)
    End Sub

    ''' <summary>
    ''' At least one display option always stays on. If both are cleared, comments are turned back
    ''' on before saving.
    ''' </summary>
    Private Sub Sauvegarde_Parametres()
        ' --- Vérification des paramètres
        If AffichercommentairesToolStripMenuItem.Checked = False And AffichermodificationToolStripMenuItem.Checked = False Then
            AffichercommentairesToolStripMenuItem.Checked = True
        End If

        ' --- Sauvegarde l'options d'affichage utilisateur
        My.Settings.CONFIG_CLIENT_Afficher_Commentaire = AffichercommentairesToolStripMenuItem.Checked
        My.Settings.CONFIG_CLIENT_Afficher_Log = AffichermodificationToolStripMenuItem.Checked
    End Sub

    Private Sub SupprimerCeCommentaireToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerCeCommentaireToolStripMenuItem.Click


        ' The row Tag carries the key passed to Desactiver_Commentaire. The comment is
        ' deactivated, then the sheet reloads from the Client tab tag field.
        If Obj_Liste_Commentaire.SelectedIndices.Count = 0 Then Exit Sub
        ' --- On supprime le commentaire de la table
        MOTEUR.Desactiver_Commentaire(Obj_Liste_Commentaire.SelectedItems(0).Tag.ToString)

        ' --- Actualise les informations de la fiche
        MOTEUR.CLIENTS.Afficher_Fiche_Client(Trim(CLIENTS_Obj_Zt_TagCode.Text), True, False)
    End Sub


#End Region

    ''' <summary>
    ''' This is the only call that passes True, while every field handler passes False.
    ''' </summary>
    Private Sub CLIENTS_Obj_Icone_Click(sender As Object, e As EventArgs) Handles CLIENTS_Obj_Icone.Click
        ' --- Controle de validite
        MOTEUR.CLIENTS.Controle_Validite(True)

    End Sub

    Private Sub Obj_Test_Click(sender As Object, e As EventArgs)

        MOTEUR.CLIENTS.TEST_Controle_Validite()

    End Sub
    Private Sub Obj_Cadre_Clients_Paint(sender As Object, e As PaintEventArgs) Handles Obj_Cadre_Clients.Paint

    End Sub

End Class
