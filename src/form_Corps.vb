''' <summary>
''' Lets the user edit one entry of MOTEUR.CORPS.LISTE_FICHES, the one selected by
''' MOTEUR.CORPS.idSoin, through text boxes, check boxes, option buttons, date pickers and four
''' picture boxes. Each change handler calls Modification_Donnes, which copies the changed value
''' into that entry, enables the save button and sets CORPS.modification. The save button then calls
''' JSON_UPDATE or JSON_INSERT depending on idSoin. Mouse events, search and list double-clicks are
''' passed on to CORPS or opened as modal dialogs, and when a dialog reports a change the same
''' marking step runs again.
''' </summary>
Public Class Form_Corps

    '==================================================================================================================================================
    Dim MOTEUR As CL_Moteur


    '==================================================================================================================================================
    ' CONSTRUCTEUR
    '==================================================================================================================================================
    Public Sub New(ByRef _m As CL_Moteur)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        MOTEUR = _m

    End Sub

    '==================================================================================================================================================
    ' Mouvement de la sourie mais qui n'a aucune importance
    '==================================================================================================================================================
    Private Sub Obj_Img_Corps_MouseMove(sender As Object, e As MouseEventArgs) Handles Obj_Img_Corps3.MouseMove, Obj_Img_Corps4.MouseMove, Obj_Img_Corps2.MouseMove, Obj_Img_Corps1.MouseMove

        ' Only records the latest mouse arguments on CORPS; nothing else happens on a move.
        MOTEUR.CORPS.mouse = e

    End Sub

    '==================================================================================================================================================
    ' GESTION CLICK SOURIS 
    '==================================================================================================================================================
    Private Sub Obj_Img_Corps_MouseDown(sender As Object, e As MouseEventArgs) Handles Obj_Img_Corps3.MouseDown, Obj_Img_Corps4.MouseDown, Obj_Img_Corps2.MouseDown, Obj_Img_Corps1.MouseDown

        ' The cast to PictureBox holds because this handler is wired only to the four picture
        ' boxes.
        MOTEUR.CORPS.Action_Image(CType(sender, PictureBox), e, Nothing)


    End Sub

    '==================================================================================================================================================
    ' GESTION RESIZE FORM
    '==================================================================================================================================================
    Private Sub Obj_Cadre_Photos_Resize(sender As Object, e As EventArgs) Handles Obj_Cadre_Photos.Resize


        ' Lays out a 2x2 grid with 3-pixel gaps. For a client height of 206, H = (206-6)/2 = 100
        ' and W = CInt(68.0) = 68, so the boxes sit at (3,3), (74,3), (3,106) and (74,106),
        ' filling 3+100+3+100 = 206. CInt rounds halves to even, so a height of 207 gives
        ' CInt(100.5) = 100.
        Try


            ' Soit H/2 le Height des objet

            Dim H As Integer = CInt((Obj_Cadre_Photos.ClientSize.Height - 6) / 2)
            ' Soit W le width des objet
            Dim W As Integer = CInt(H * 0.68) ' 32% d'espace en landard que l'on divise par deux

            ' Position X de départ
            Dim X As Integer = 3
            ' Position Y de départ
            Dim Y As Integer = 3

            ' Positionnement
            Obj_Img_Corps1.Size = New Size(W, H)
            ' All four boxes get the same size, so a single column width W is enough to offset the
            ' second column.
            Obj_Img_Corps2.Size = New Size(W, H)
            Obj_Img_Corps3.Size = New Size(W, H)
            Obj_Img_Corps4.Size = New Size(W, H)

            ' Positionnement
            Obj_Img_Corps1.Location = New Point(X, Y)
            ' The second column starts after the first box's width plus a 3-pixel gap, giving X +
            ' 3 + W.
            Obj_Img_Corps3.Location = New Point(X + 3 + W, Y)

            ' On décale Y = 2em racé
            Y = Y + (3 + H)

            ' Positionnement
            Obj_Img_Corps2.Location = New Point(X, Y)
            ' Boxes 1 and 3 fill the top row and boxes 2 and 4 the bottom row, which is a
            ' different order from the numbering.
            Obj_Img_Corps4.Location = New Point(X + 3 + W, Y)

        Catch ex As Exception
            ' Any layout error is only printed to the debug output, and the boxes keep their
            ' previous size and position.
            Debug.Print("Obj_Cadre_Photos_Resize : " & ex.Message)
        End Try

    End Sub


    '==================================================================================================================================================
    ' DOUBLE CLIC SUR LA LISTE DE L'UTILISATEUR
    '==================================================================================================================================================
    Private Sub Obj_Liste_Corps_DoubleClick(sender As Object, e As EventArgs) Handles Obj_Liste_Corps.DoubleClick

        ' Passes -1 instead of an index read from the list. How that value is used is decided
        ' inside Selection_Fiche_Soins.
        MOTEUR.CORPS.Selection_Fiche_Soins(-1)

    End Sub

    '==================================================================================================================================================
    ' SAUVEGARDE BDD
    '==================================================================================================================================================
    Private Sub Obj_Bt_Modifier_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Modifier.Click

        ' A positive idSoin is treated as an existing record to update. Zero or a negative value
        ' leads to an insert.
        If MOTEUR.CORPS.idSoin > 0 Then
            ' UPDATE
            MOTEUR.CORPS.JSON_UPDATE()
        Else
            ' INSERT
            MOTEUR.CORPS.JSON_INSERT()
        End If


    End Sub


    '==================================================================================================================================================
    ' MODIFICATION DES VALEURS
    '==================================================================================================================================================
    Private Sub Obj_Zt_NomPrenom_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_NomPrenom.TextChanged
        ' Text boxes pass themselves, and Modification_Donnes picks the field by comparing this
        ' reference with each control.
        Modification_Donnes(sender)
    End Sub


    Private Sub Obj_Coche_Soins_LP_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Soins_LP.CheckedChanged
        ' Every care check box passes the same "SOINS" tag, because the whole list is rebuilt from
        ' all seven boxes whatever box changed.
        Modification_Donnes("SOINS")
    End Sub

    Private Sub Obj_Coche_Soins_CAV_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Soins_CAV.CheckedChanged
        Modification_Donnes("SOINS")
    End Sub

    Private Sub Obj_Coche_Soins_MYA_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Soins_MYA.CheckedChanged
        Modification_Donnes("SOINS")
    End Sub

    Private Sub Obj_Coche_Soins_CRYO_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Soins_CRYO.CheckedChanged
        Modification_Donnes("SOINS")

    End Sub

    Private Sub Obj_Coche_Soins_HIFU_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Soins_HIFU.CheckedChanged
        Modification_Donnes("SOINS")
    End Sub

    Private Sub Obj_Coche_Soins_MASS_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Soins_MASS.CheckedChanged
        Modification_Donnes("SOINS")
    End Sub

    Private Sub Obj_Coche_Soins_PRES_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Soins_PRES.CheckedChanged
        Modification_Donnes("SOINS")
    End Sub

    Private Sub Obj_Option_Seance_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Option_Seance.CheckedChanged
        ' With no argument no field branch matches. Only the shared tail runs, which enables the
        ' session count for the package option and marks the sheet as modified.
        Modification_Donnes()
    End Sub

    Private Sub Obj_Option_Forfait_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Option_Forfait.CheckedChanged
        Modification_Donnes()
    End Sub

    Private Sub Obj_Zt_NbSeances_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_NbSeances.TextChanged
        Modification_Donnes(sender)
    End Sub


    Private Sub Obj_Coche_Paiement_CB_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Paiement_CB.CheckedChanged
        ' The payment boxes and both date pickers share the "PAIEMENT" tag, so a date change also
        ' rewrites the whole payment string.
        Modification_Donnes("PAIEMENT")
    End Sub

    Private Sub Obj_Coche_Paiement_ESP_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Paiement_ESP.CheckedChanged
        Modification_Donnes("PAIEMENT")
    End Sub

    Private Sub Obj_Coche_Paiement_CHE_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Paiement_CHE.CheckedChanged
        Modification_Donnes("PAIEMENT")
    End Sub

    Private Sub Obj_Coche_Paiement_CHE3_CheckedChanged(sender As Object, e As EventArgs) Handles Obj_Coche_Paiement_CHE3.CheckedChanged
        Modification_Donnes("PAIEMENT")
    End Sub

    Private Sub Obj_Date_Versement2_ValueChanged(sender As Object, e As EventArgs) Handles Obj_Date_Versement2.ValueChanged
        ' Changing a date is recorded only while the third box is checked, because the dates are
        ' added to the string only in that case.
        Modification_Donnes("PAIEMENT")

    End Sub

    Private Sub Obj_Date_Versement3_ValueChanged(sender As Object, e As EventArgs) Handles Obj_Date_Versement3.ValueChanged
        Modification_Donnes("PAIEMENT")
    End Sub

    Private Sub Obj_Zt_Programme_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Programme.TextChanged
        Modification_Donnes(sender)
    End Sub


    Private Sub Obj_Zt_Commentaire_TextChanged(sender As Object, e As EventArgs) Handles Obj_Zt_Commentaire.TextChanged
        Modification_Donnes(sender)
    End Sub

    ''' <summary>
    ''' Dispatches on obj: the tags "SOINS" or "PAIEMENT", one of four text boxes, or Nothing. It
    ''' writes into LISTE_FICHES(idSoin), then always runs the shared tail that enables saving.
    ''' </summary>
    Public Sub Modification_Donnes(Optional ByRef obj As Object = Nothing)

        ' InitializeComponent runs before MOTEUR is assigned in the constructor, so handlers
        ' raised during designer setup end up here with MOTEUR still Nothing.
        If MOTEUR Is Nothing Then Exit Sub
        If MOTEUR.CORPS Is Nothing Then Exit Sub
        ' While verrou_interface is True the method returns before touching LISTE_FICHES or the
        ' button, so control changes made in that state are not recorded as edits.
        If MOTEUR.CORPS.verrou_interface = True Then Exit Sub

        With MOTEUR.CORPS

            ''''''''''''
            ' LES SOINS
            If obj Is "SOINS" Then
                ' Captions are collected in a fixed box order. If the first and fifth boxes are
                ' checked, the result is their two captions joined by a comma.
                Dim resultListe As New List(Of String)

                For Each c As CheckBox In New CheckBox() {Obj_Coche_Soins_LP, Obj_Coche_Soins_CAV, Obj_Coche_Soins_MYA, Obj_Coche_Soins_CRYO, Obj_Coche_Soins_HIFU, Obj_Coche_Soins_MASS, Obj_Coche_Soins_PRES}
                    If c.Checked Then
                        resultListe.Add(c.Text)
                    End If
                Next
                ' Replaces the whole care list of the current entry. It does not append to it.
                .LISTE_FICHES(.idSoin).Liste_Soins = String.Join(",", resultListe)

            End If

            ''''''''''''
            ' LES PAIEMENTS
            If obj Is "PAIEMENT" Then
                ' Payment captions come first, in box order, and the two dates follow them when
                ' they are added.
                Dim resultListe As New List(Of String)

                For Each c As CheckBox In New CheckBox() {Obj_Coche_Paiement_CB, Obj_Coche_Paiement_ESP, Obj_Coche_Paiement_CHE, Obj_Coche_Paiement_CHE3}
                    If c.Checked Then
                        resultListe.Add(c.Text)
                    End If
                Next

                ' Les 2 et 3 eme versements
                If Obj_Coche_Paiement_CHE3.Checked Then
                    ' Dates are formatted with the current culture's short date pattern. With CB
                    ' and CHE3 checked the string reads "captionCB,captionCHE3,date2,date3".
                    resultListe.Add(Obj_Date_Versement2.Value.ToShortDateString)
                    resultListe.Add(Obj_Date_Versement3.Value.ToShortDateString)
                End If

                .LISTE_FICHES(.idSoin).Paiement = String.Join(",", resultListe)

                ' Activation de la saisie de la date que si la case des 3 eme est cochée
                Obj_Date_Versement2.Enabled = Obj_Coche_Paiement_CHE3.Checked
                ' When the third box is unchecked the pickers are disabled and keep their values,
                ' but those values are no longer stored.
                Obj_Date_Versement3.Enabled = Obj_Coche_Paiement_CHE3.Checked

            End If

            ' NOM PRENOM
            If obj Is Obj_Zt_NomPrenom Then
                ' Stores the raw text, including any spaces or an empty value.
                .LISTE_FICHES(.idSoin).Nom_Prenom = Obj_Zt_NomPrenom.Text
            End If

            ' NB SEANCES
            If obj Is Obj_Zt_NbSeances Then
                ' An entry that is not a whole number within Integer range becomes "0". Setting
                ' Text raises TextChanged again, so this method re-enters once before the outer
                ' call finishes.
                If Integer.TryParse(Obj_Zt_NbSeances.Text, Nothing) = False Then
                    Obj_Zt_NbSeances.Text = "0"
                End If
                ' After the check the text always parses, so CInt cannot throw. For example, "12a"
                ' is replaced by "0" and NbSeance ends at 0.
                .LISTE_FICHES(.idSoin).NbSeance = CInt(Obj_Zt_NbSeances.Text)
            End If

            ' PROGRAMME
            If obj Is Obj_Zt_Programme Then
                ' The program text is stored as typed, with no check.
                .LISTE_FICHES(.idSoin).Programme = Obj_Zt_Programme.Text
            End If


            ' COMMENTAIRE
            If obj Is Obj_Zt_Commentaire Then
                ' The comment text is stored as typed, in the same way as the program text.
                .LISTE_FICHES(.idSoin).Commentaire = Obj_Zt_Commentaire.Text
            End If

            ' Verrouillage interface 
            Obj_Zt_NbSeances.Enabled = Obj_Option_Forfait.Checked
            ' After any edit, the button caption ("&Ajouter" for a new sheet) becomes "&Enregistrer".
            Obj_Bt_Modifier.Text = "&Enregistrer"
            ' This runs on every call that passes the guards, even when no field branch matched,
            ' so a dialog change or an option toggle is enough to enable saving.
            Obj_Bt_Modifier.Enabled = True
            .modification = True

        End With

    End Sub


    Private Sub Obj_Img_Corps1_Click(sender As Object, e As EventArgs) Handles Obj_Img_Corps1.Click

    End Sub


    '=============================================================
    ' COMPORTEMENT SUITE AU BOUTON CLIC CHERCHER
    '=============================================================
    Private Sub Obj_Bt_Chercher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Obj_Bt_Chercher.Click

        ' The search text is passed as typed, and filling the list is left to CORPS.
        MOTEUR.CORPS.Afficher_Liste_Toutes_Fiches_Corps(Obj_Zt_Chercher.Text)

    End Sub

    Private Sub Obj_Liste_Seances_DoubleClick(sender As Object, e As EventArgs) Handles Obj_Liste_Seances.DoubleClick

        ' A double-click with no selected row does nothing.
        If Obj_Liste_Seances.SelectedItems.Count = 0 Then Exit Sub

        ' The first column's text must be an integer. It is matched against Cl_Seance.Id within
        ' the current entry.
        Dim numeroSeance As Integer = CInt(Obj_Liste_Seances.SelectedItems(0).Text)
        Dim seanceAmodifier As Cl_FicheCorps.Cl_Seance = Nothing
        ' Linear search through the sessions of the entry at idSoin. The first session whose Id
        ' matches is used.
        For Each s As Cl_FicheCorps.Cl_Seance In MOTEUR.CORPS.LISTE_FICHES(MOTEUR.CORPS.idSoin).SEANCES
            If numeroSeance = s.Id Then
                seanceAmodifier = s
                Exit For
            End If
        Next

        ' If no session matches, no dialog opens and nothing is marked.
        If seanceAmodifier IsNot Nothing Then
            ' Formulaire de modifivacation
            Dim f As New Form_Ajout_Soins(MOTEUR)
            ' Both the zone id and the session are set before ShowDialog, so they are already in
            ' place when the dialog loads.
            f.Obj_Img_Corps_Select.Tag = seanceAmodifier.Graph.Zone_Id
            f.SeanceEnQuestion = seanceAmodifier
            f.ShowDialog()
            ' A call with no argument only runs the shared tail: it enables the save button and
            ' sets CORPS.modification.
            If f.modification Then Modification_Donnes()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
            ' explicitly here after its modification flag has been read.
            f.Dispose()
        End If

     
    End Sub


    '=================================================================================================================================
    ' AJOUT DE PRODUITS
    '=================================================================================================================================
    Private Sub Obj_Bt_Ajouter_Produits_Click(sender As Object, e As EventArgs) Handles Obj_Bt_Ajouter_Produits.Click
        ' Opened with -1 and True, whereas the double-click path passes a product id and False.
        Dim f As New Form_Ajout_Produit(MOTEUR, -1, True)
        f.ShowDialog()
        If f.modification Then Modification_Donnes()
        f.Dispose()
    End Sub

    Private Sub Obj_Liste_Produits_DoubleClick(sender As Object, e As EventArgs) Handles Obj_Liste_Produits.DoubleClick

        If Obj_Liste_Produits.SelectedItems.Count = 0 Then Exit Sub

        ' The row's Tag holds the product id and must convert to Integer.
        Dim idProduit As Integer = CInt(Obj_Liste_Produits.SelectedItems(0).Tag)
        Dim f As New Form_Ajout_Produit(MOTEUR, idProduit, False)
        f.ShowDialog()
        ' As with sessions, the dialog's modification flag alone decides whether the sheet is
        ' marked as changed.
        If f.modification Then Modification_Donnes()
        f.Dispose()

     
    End Sub
End Class
