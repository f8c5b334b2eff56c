''' <summary>
'''  Formulaire de mise à jour d'un produit proposé
''' </summary>
Public Class Form_Ajout_Produit


    Private MOTEUR As CL_Moteur

    ''' <summary>
    '''     Index du produit en cours d'utilisation / modification
    ''' </summary>
    Public idProduit As Integer = -1
    Public idSoin As Integer = -1

    ''' <summary>
    ''' Mode ajout, si true le formulaire est en création
    ''' </summary>
    Private modeAjout As Boolean = False

    ''' <summary>
    ''' True si les informations ont été modifiées / créée
    ''' </summary>
    Public modification As Boolean = False

    ''' <summary>
    '''     Constructeur du formulaire
    ''' </summary>
    Public Sub New(ByRef _m As CL_Moteur, ByVal _indexProduit As Integer, ByVal _ajout As Boolean)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        MOTEUR = _m

        idProduit = _indexProduit
        ' Read once here. -1 means no current record, so no product is loaded.
        idSoin = MOTEUR.CORPS.idSoin
        modeAjout = _ajout

        'Affiche tous les opérateurs / vendeurs dans la liste combobox
        Obj_Zt_Operateur.Items.Clear()
        For Each s As String In MOTEUR.CORPS.LISTE_OPERATEURS
            Obj_Zt_Operateur.Items.Add(s)
        Next

        'Chargement des données du produit
        If idSoin > -1 Then

            ' Stays a blank product when no Id matches, as when adding. The fields then show the
            ' defaults.
            Dim p As New Cl_FicheCorps.Cl_Produit
            For Each s As Cl_FicheCorps.Cl_Produit In MOTEUR.CORPS.LISTE_FICHES(idSoin).PRODUITS
                If s.Id = idProduit Then
                    p = s
                    Exit For
                End If
            Next

            With p
                ' A stored product shows its creation date; a new one starts at the current time.
                Obj_Date.Value = If(IsDate(.Date_Creation), CDate(.Date_Creation), DateTime.Now)
                Obj_Opt_Vendu.Checked = .Vendu
                Obj_Zt_Produit.Text = .Produit
                Obj_Zt_Operateur.Text = .Operateur

            End With

        End If

        If modeAjout Then : Obj_Bt_Valider.Text = "&Ajouter"
        Else : Obj_Bt_Valider.Text = "&Modifier"
        End If
    End Sub


    'Sortie sans sauvegarder
    Private Sub Obj_Bt_Fermer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Fermer.Click
        Close()
    End Sub

    'Validation du produit et modification du fichier
    Private Sub Obj_Bt_Valider_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Valider.Click

        ' Récupération des informations sur le produit
        Dim p As New Cl_FicheCorps.Cl_Produit
        With p
            .Date_Creation = Obj_Date.Value.ToString
            .Vendu = Obj_Opt_Vendu.Checked
            .Produit = Trim(Obj_Zt_Produit.Text)
            .Operateur = Trim(Obj_Zt_Operateur.Text)
            ' For an addition, Count + 1 continues the numbering. Example: 3 products give Id 4.
            ' An edited product keeps its Id.
            .Id = If(modeAjout, MOTEUR.CORPS.LISTE_FICHES(idSoin).PRODUITS.Count + 1, idProduit)
            ' Names are stored trimmed, and Contains matches exactly, so a name differing only in
            ' case is added again.
            If Not MOTEUR.CORPS.LISTE_OPERATEURS.Contains(.Operateur) Then
                MOTEUR.CORPS.LISTE_OPERATEURS.Add(.Operateur)
            End If
            If Not MOTEUR.CORPS.LISTE_PRODUITS.Contains(.Produit) Then
                MOTEUR.CORPS.LISTE_PRODUITS.Add(.Produit)
            End If

        End With

        'Récupération de la fiche
        With MOTEUR.CORPS.LISTE_FICHES(idSoin)

            If modeAjout Then
                'Ajout d'un nouveau produit
                .PRODUITS.Add(p)
            Else
                'Modification d'un produit
                For i As Integer = 0 To .PRODUITS.Count - 1
                    ' Matched by Id. If nothing matches, the record is left unchanged.
                    If .PRODUITS(i).Id = idProduit Then
                        .PRODUITS(i) = p
                        Exit For
                    End If
                Next
            End If


        End With
        'Mise à jour des informations sur le formulaire principal
        MOTEUR.CORPS.Afficher_Liste_Produits()
        ' Set only after a save or delete. Closing with Fermer leaves it False.
        modification = True
        Close()
    End Sub

    Private Sub Form_Ajout_Produit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Deletion only applies to an existing product, so the button is hidden when adding.
        Obj_Bt_Supprimer.Visible = Not modeAjout

    End Sub

    Private Sub Obj_Bt_Supprimer_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Supprimer.Click
        If Not modeAjout And idProduit > -1 Then

            ' Only Yes deletes. No and Cancel both leave the product.
            If MsgBox("Etes vous sùr de vouloir supprimer ce produit de la fiche de soins ?", vbYesNoCancel) = vbYes Then

                With MOTEUR.CORPS
                    With .LISTE_FICHES(.idSoin)
                        ' On success the remaining products are renumbered, so the dialog closes
                        ' rather than keep a stale Id. On failure it stays open.
                        If .Supprime_Produit(idProduit) Then
                            MOTEUR.CORPS.Afficher_Liste_Produits()
                            modification = True
                            Close()
                        End If
                    End With

                End With
            End If
        End If
    End Sub

    Private Sub Obj_Zt_Operateur_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Operateur.SelectedIndexChanged

    End Sub
End Class
