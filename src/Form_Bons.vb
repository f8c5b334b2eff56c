' Handles the voucher screen: looking up a typed or scanned code, adding and editing vouchers,
' listing and filtering them, and showing their comments or change log. Each handler reads this
' form's controls and hands the work to the engine object passed to the constructor (MOTEUR.BONS),
' which also writes results back through MOTEUR.BONS.FORM. The caption of the add/modify button
' acts as the form's mode, and its TextChanged handler enables the comments panel. Two column
' sorters, one per list, keep the sort state between header clicks.
Imports System.ComponentModel

Partial Public Class Form_Bons

    ''' <summary>
    ''' Assigned only in the constructor, and every handler dereferences it, so the form must be
    ''' built with a live engine.
    ''' </summary>
    Private MOTEUR As CL_Moteur

    ''' <summary>
    ''' Each sorter belongs to one list, and the same pair goes to both _Initialiser and
    ''' _ClicColonne, so header clicks build on the state set up in the constructor.
    ''' </summary>
    Private lvwColumnSorter_Obj_Liste_Informations As ListViewColumnSorter
    Private lvwColumnSorter_Obj_Liste_Bons As ListViewColumnSorter

    Public Sub New(ByRef _m As CL_Moteur)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        MOTEUR = _m

        ' Must come after InitializeComponent, because the lists exist only once the designer code
        ' has run.
        Call ListViewColumnSorter._Initialiser(Obj_Liste_Informations, lvwColumnSorter_Obj_Liste_Informations)
        Call ListViewColumnSorter._Initialiser(Obj_Liste_Bons, lvwColumnSorter_Obj_Liste_Bons)

    End Sub

    Private Sub Obj_Liste_Informations_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Liste_Informations.ColumnClick

        Call ListViewColumnSorter._ClicColonne(Obj_Liste_Informations, lvwColumnSorter_Obj_Liste_Informations, e)

    End Sub
    Private Sub Obj_Liste_Bons_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles Obj_Liste_Bons.ColumnClick

        Call ListViewColumnSorter._ClicColonne(Obj_Liste_Bons, lvwColumnSorter_Obj_Liste_Bons, e)

    End Sub

    Private Sub Auto_Validation()

        Dim RET As String = ""

        ' The scanned code is looked up first, so the update carries that voucher's id and date.
        ' The beep and message happen only when auto-validation returns True. The lookup below
        ' runs either way.
        Call MOTEUR.BONS.JSON_GET_ID(BONS_Obj_Zt_Code.Text, True, True)
        If MOTEUR.BONS.JSON_AUTO_VALIDATION() Then

            Beep()
            RET = "VOUS VENEZ DE L'UTILISER !"

        End If

        Call MOTEUR.BONS.JSON_GET_ID(BONS_Obj_Zt_Code.Text, True, True)

        ' RET stays empty unless auto-validation returned True. The message and icon are written
        ' after the second lookup, so whatever that lookup writes to these controls comes before
        ' them.
        If Not RET = "" Then
            MOTEUR.BONS.FORM.BONS_Obj_Eti_Etat_Abonnement.Text = RET
            MOTEUR.BONS.FORM.BONS_Obj_IconeGros.Image = My.Resources.icone_valide
        End If

    End Sub

    Private Sub BONS_Obj_Bt_Verifier_Click(sender As Object, e As EventArgs) Handles BONS_Obj_Bt_Verifier.Click

        ' The button and the Enter key take the same path. In manual mode, only a lookup that
        ' returns Valide moves to tab 1; any other state leaves the current tab in place.
        If Obj_Autovalidation.Checked Then
            Call Auto_Validation()
        Else

            Dim RET As CL_BONS.ENUM_Etat_Bon
            RET = MOTEUR.BONS.JSON_GET_ID(BONS_Obj_Zt_Code.Text, True, True)
            If RET = CL_BONS.ENUM_Etat_Bon.Valide Then
                BONS_Obj_Onglets.SelectedIndex = 1
            End If

        End If

    End Sub


    Private Sub Obj_Zt_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles BONS_Obj_Zt_Code.KeyDown

        ' Other keys are ignored, so the lookup runs only when the entry is confirmed.
        If e.KeyCode = Keys.Enter Then

            If Obj_Autovalidation.Checked Then
                Call Auto_Validation()
            Else

                Dim RET As CL_BONS.ENUM_Etat_Bon
                RET = MOTEUR.BONS.JSON_GET_ID(BONS_Obj_Zt_Code.Text, True, True)

                If RET = CL_BONS.ENUM_Etat_Bon.Valide Then
                    BONS_Obj_Onglets.SelectedIndex = 1
                End If

            End If

        End If

    End Sub

    'INFORMATIONS SUPPLEMENTAIRES
    Private Sub BONS_Obj_Zt_DateA_ValueChanged(sender As Object, e As EventArgs) Handles BONS_Obj_Zt_DateA.ValueChanged

        If Not IsDate(BONS_Obj_Zt_DateA.Value) Then

            BONS_Obj_Zt_DateA.Value = Date.Now
            MsgBox("Le format de la date n'est pas correcte.", vbCritical + vbOKOnly, "Renrerio")

        End If

        ' The expiry date always follows the purchase date by 13 months. AddMonths clamps the day,
        ' so a purchase on 31 January gives an expiry on the last day of February of the following
        ' year.
        BONS_Obj_Zt_DateE.Value = BONS_Obj_Zt_DateA.Value.AddMonths(13)

    End Sub

    Private Sub BONS_TabControl1_Click(sender As Object, e As EventArgs) Handles BONS_Obj_Onglets.Click

        ' Clicks on other tabs do nothing here.
        Select Case BONS_Obj_Onglets.SelectedIndex

            ' Index 2 is "Liste des bons". This runs on a mouse click on the tab strip, so
            ' clicking the list tab again filters and displays again, downloading everything again
            ' once half an hour has passed since the last download.
            Case 2
                'Juste un affichage de la liste. Pas de validation

                'Télécharger les données
                MOTEUR.BONS.JSON_GET()
                Call MOTEUR.BONS.Appliquer_Filtre()
                MOTEUR.BONS.Afficher()

        End Select

    End Sub

    Private Sub BONS_Obj_Bt_Ajouter_Modifier_Click(sender As Object, e As EventArgs) Handles BONS_Obj_Bt_Ajouter_Modifier.Click

        ' The caption chooses the action. A successful "&Vérifier" changes it to "&Ajouter Bon"
        ' and locks the TagCode box, so the next click inserts the voucher with the number that
        ' was just checked.
        Select Case BONS_Obj_Bt_Ajouter_Modifier.Text

            Case "&Vérifier"

                ' A blank or all-space TagCode is ignored, and the caption stays unchanged.
                If Not Trim(BONS_Obj_Zt_TagCode.Text) = "" Then

                    Dim DEF As CL_BONS.ENUM_Etat_Bon
                    DEF = MOTEUR.BONS.JSON_GET_ID(Trim(BONS_Obj_Zt_TagCode.Text), False, False)

                    ' Only ExitePas lets the number be used. Any other state is reported by its
                    ' enum name, and the form stays in check mode.
                    If DEF = CL_BONS.ENUM_Etat_Bon.ExitePas Then

                        BONS_Obj_Bt_Ajouter_Modifier.Text = "&Ajouter Bon"
                        BONS_Obj_Zt_TagCode.Enabled = False

                    Else

                        MsgBox("Le numéro du bon cadeau (TagCode) est déjà utilisé par un autre bon (" & DEF.ToString & ").", vbOKOnly + vbInformation, "Renrerio")

                    End If

                End If

            Case "&Modifier Bon"

                'Modifier bon
                MOTEUR.BONS.JSON_UPDATE()
                'Vérifier Controle validité
                MOTEUR.BONS.Controle_Validite(False)

            Case "&Ajouter Bon"

                'Ajouter bon
                MOTEUR.BONS.JSON_INSERT()
                'Vérifier Controle validité
                MOTEUR.BONS.Controle_Validite(False)

        End Select

    End Sub

    ''' <summary>
    ''' Runs the same download, filter and display sequence as opening the list tab.
    ''' </summary>
    Private Sub Obj_Bt_Bouton_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Bouton.Click

        'Télécharger les données
        MOTEUR.BONS.JSON_GET()
        Call MOTEUR.BONS.Appliquer_Filtre()
        MOTEUR.BONS.Afficher()

    End Sub

    'EVENEMENT MAJ

    Private Sub Obj_Zt_TagCommentaire_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_TagCommentaire.TextChanged
        ' Editing a search criterion selects its filter option, so the next Appliquer_Filtre uses
        ' that criterion.
        obj_opt_bon_find_tag.Checked = True
    End Sub

    Private Sub Obj_Liste_Etat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Etat.SelectedIndexChanged
        obj_opt_bon_find_etat.Checked = True
    End Sub

    ''' <summary>
    ''' Both period dates select the same period option.
    ''' </summary>
    Private Sub Obj_Zt_DateA_ValueChanged(sender As Object, e As EventArgs) Handles Obj_Zt_DateA.ValueChanged
        obj_opt_bon_find_periode.Checked = True
    End Sub

    Private Sub Obj_ZT_DateE_ValueChanged(sender As Object, e As EventArgs) Handles Obj_ZT_DateE.ValueChanged
        obj_opt_bon_find_periode.Checked = True
    End Sub

#Region "COMMENTAIRES"
    Private Sub Obj_Bt_Ajouter_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Ajouter.Click
        MOTEUR.BONS.Ajouter_Commentaire()
    End Sub


#End Region

#Region "LISTE ACTIFS"
    Private Sub BONS_Obj_Liste_SizeChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Bons.SizeChanged

        ' One COLONNE_WIDTH for each of the seven columns, given in column order. The widths are
        ' recomputed on every resize of the list.
        Call COLONNES_REDIM.CALCUL({New COLONNE_WIDTH(25, True, -1), New COLONNE_WIDTH(100, False, -1), New COLONNE_WIDTH(95, True, -1), New COLONNE_WIDTH(95, True, -1), New COLONNE_WIDTH(50, True, -1), New COLONNE_WIDTH(40, True, -1), New COLONNE_WIDTH(130, False, -1)}, Obj_Liste_Bons)

    End Sub

    Private Sub BONS_Obj_Liste_Actifs_DoubleClick(sender As Object, e As EventArgs) Handles Obj_Liste_Bons.DoubleClick

        ' Exactly one selected row is required. Zero or several selected rows do nothing.
        If Not MOTEUR.BONS.FORM.Obj_Liste_Bons.SelectedIndices.Count = 1 Then Exit Sub

        ' The code used for the lookup is read from the row's second column (SubItems(1)).
        Call MOTEUR.BONS.JSON_GET_ID(Trim(MOTEUR.BONS.FORM.Obj_Liste_Bons.SelectedItems.Item(0).SubItems(1).Text), True, False)

        MOTEUR.BONS.FORM.BONS_Obj_Onglets.SelectedIndex = 1

    End Sub

    Private Sub Obj_Liste_BonCado_SizeChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Informations.SizeChanged

        Call COLONNES_REDIM.CALCUL({New COLONNE_WIDTH(30, True, -1), New COLONNE_WIDTH(140, True, -1), New COLONNE_WIDTH(340, False, -1), New COLONNE_WIDTH(140, True, -1)}, Obj_Liste_Informations)

    End Sub

    Private Sub Obj_Bt_AutresActions_Click(sender As Object, e As EventArgs) Handles Obj_Bt_AutresActions.Click
        'Afficher le menu contextuel
        Obj_Menu_Contextuel.Show(Obj_Bt_AutresActions, New Point(10, 10))
    End Sub

    Private Sub Obj_Menu_Contextuel_Opening(sender As Object, e As CancelEventArgs) Handles Obj_Menu_Contextuel.Opening
        ' The delete entry is enabled only when exactly one row of the information list is
        ' selected.
        SupprimerCeCommentaireToolStripMenuItem.Enabled = (Obj_Liste_Informations.SelectedItems.Count = 1)
    End Sub

    Private Sub BONS_Obj_Bt_Ajouter_Modifier_TextChanged(sender As Object, e As EventArgs) Handles BONS_Obj_Bt_Ajouter_Modifier.TextChanged
        ' The panel is enabled only when the caption contains "modifier" in any case, so
        ' "&Vérifier" and "&Ajouter Bon" both disable it.
        Obj_Panneau_Commentaires.Enabled = (BONS_Obj_Bt_Ajouter_Modifier.Text.ToLower.Contains("modifier"))
    End Sub

    Private Sub AffichercommentairesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AffichercommentairesToolStripMenuItem.Click

        ' The choices are saved to settings before the lookup runs again on the current TagCode.
        Sauvegarde_Parametres()
        Call MOTEUR.BONS.JSON_GET_ID(Trim(BONS_Obj_Zt_TagCode.Text), True, False)

    End Sub

    Private Sub AffichermodificationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AffichermodificationToolStripMenuItem.Click

        Sauvegarde_Parametres()
        Call MOTEUR.BONS.JSON_GET_ID(Trim(BONS_Obj_Zt_TagCode.Text), True, False)

    End Sub

    Private Sub Sauvegarde_Parametres()

        ' At least one display option always stays on: if both are cleared, comments are switched
        ' back on before saving.
        If Not AffichercommentairesToolStripMenuItem.Checked And Not AffichermodificationToolStripMenuItem.Checked Then AffichercommentairesToolStripMenuItem.Checked = True

        My.Settings.CONFIG_BON_Afficher_Commentaire = AffichercommentairesToolStripMenuItem.Checked
        My.Settings.CONFIG_BON_Afficher_Log = AffichermodificationToolStripMenuItem.Checked

    End Sub

    Private Sub SupprimerCeCommentaireToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupprimerCeCommentaireToolStripMenuItem.Click

        ' With no row selected there is nothing to deactivate.
        If Obj_Liste_Informations.SelectedIndices.Count = 0 Then Exit Sub

        ' The selected row's Tag, turned into a string, identifies the comment. The lookup that
        ' follows reloads the list so the change shows.
        Call MOTEUR.Desactiver_Commentaire(Obj_Liste_Informations.SelectedItems(0).Tag.ToString)

        Call MOTEUR.BONS.JSON_GET_ID(Trim(BONS_Obj_Zt_TagCode.Text), True, False)

    End Sub
#End Region

    Private Sub BONS_Obj_Utiliser_CheckedChanged(sender As Object, e As EventArgs) Handles BONS_Obj_Utiliser.CheckedChanged

    End Sub

    Private Sub Obj_Test_Click(sender As Object, e As EventArgs)
        Call MOTEUR.BONS.TEST_Controle_Validite()
    End Sub

    Private Sub Obj_Liste_Bons_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Liste_Bons.SelectedIndexChanged

    End Sub

End Class
