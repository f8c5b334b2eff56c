Imports Newtonsoft.Json.Linq
Imports ObvaRel

''' <summary>
''' Jobs 23 to 26: the body-care sheets, through Form_Corps, Cl_Corps and their two dialogs.
''' </summary>
Public Class TestsCorps

    ''' <summary>
    ''' Starts a blank sheet from the main form's add icon and types the name. It returns the single
    ''' form held by b.MOTEUR.CORPS.FORM.
    ''' </summary>
    Private Shared Function Nouvelle_Fiche(b As Banc, nom As String) As Form_Corps
        Dim f = b.MOTEUR.CORPS.FORM
        b.Ui(Sub()
                 b.FORM.BONS_Obj_Icone_AjouterCorps.PerformClick()
                 f.Obj_Zt_NomPrenom.Text = nom
             End Sub)
        Return f
    End Function

    ''' <summary>
    ''' A mouse move then a click at x, y on a figure of Form_Corps or of the session dialog.
    ''' </summary>
    Private Shared Sub Cliquer(b As Banc, formulaire As Form, image As PictureBox, x As Integer, y As Integer)
        ' Left button, one click, at (x, y), no wheel movement.
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        ' The handler prefix depends on the form type: figures of Form_Corps use "Obj_Img_Corps",
        ' the session dialog "Obj_Img_Corps_Select".
        Dim nom As String = If(TypeOf formulaire Is Form_Corps, "Obj_Img_Corps", "Obj_Img_Corps_Select")
        ' The move is sent before the press, as a real pointer would, so any position MouseMove
        ' keeps is in place when MouseDown runs.
        b.Appeler(formulaire, nom & "_MouseMove", image, e)
        b.Appeler(formulaire, nom & "_MouseDown", image, e)
    End Sub

    ''' <summary>
    ''' Opens a saved sheet as after a start: "Nouveau Soin" (save button "&Ajouter", disabled),
    ''' Chercher, then a double-click on its row.
    ''' </summary>
    Private Shared Sub Ouvrir(b As Banc, nom As String)
        Dim f = b.MOTEUR.CORPS.FORM
        ' The id comes from the server row, found by exact name.
        Dim id = Fiche(b, nom)("id").ToString()
        b.Ui(Sub()
                 b.FORM.BONS_Obj_Icone_AjouterCorps.PerformClick()
                 f.Obj_Onglets_Corps.SelectedIndex = 0
                 ' An empty search lists every sheet, so the saved one is among the rows.
                 f.Obj_Zt_Chercher.Text = ""
                 f.Obj_Bt_Chercher.PerformClick()
                 ' The row's first column holds the sheet id, and exactly one row must match.
                 f.Obj_Liste_Corps.Items.Cast(Of ListViewItem).Single(Function(l) l.Text = id).Selected = True
             End Sub)
        b.Appeler(f, "Obj_Liste_Corps_DoubleClick", f.Obj_Liste_Corps, EventArgs.Empty)
    End Sub

    Private Shared Function Fiche(b As Banc, nom As String) As JObject
        ' Matches nom_prenom exactly. Single throws on zero or duplicate rows, so each test gives
        ' its sheets distinct names.
        Return b.Serveur.Corps.Single(Function(c) c("nom_prenom").ToString() = nom)
    End Function

    <Fact>
    Public Sub Liste_Des_Fiches_Recherche_Et_Ouverture()
        Dim b = Banc.Demarrer()
        ' Stored fields are flat strings. Care lists are comma-separated. Payments read "CB,CHEx3"
        ' followed by the second and third instalment dates. Session and product fields are split
        ' by "|**|", and the last session field "1,100,150" is figure, X and Y.
        b.Serveur.Corps.Add(JObject.FromObject(New With {.id = 2301, .date_creation = "2026-11-20 09:30:00", .nom_prenom = "MARTIN Julie", .liste_soins = "LP,CRYO",
                                                        .nb_seances = "10", .paiements = "CB,CHEx3,10/01/2027,10/02/2027", .programme = "Minceur", .commentaires = "RAS",
                                                        .donnees_seances = "Sophie|**|01/12/2026 10:00:00|**|45 kHz|**|Ventre|**|1,100,150",
                                                        .donnees_produits = "1|**|Crème|**|1|**|01/12/2026 10:00:00|**|Sophie"}))
        ' A second sheet that "martin" must not match, so the search returns a single row.
        b.Serveur.Corps.Add(JObject.FromObject(New With {.id = 2302, .date_creation = "2026-11-21 09:30:00", .nom_prenom = "DURAND Léa", .liste_soins = "HIFU",
                                                        .nb_seances = "0", .paiements = "ESP", .programme = "", .commentaires = "", .donnees_seances = "", .donnees_produits = ""}))
        Dim f = b.MOTEUR.CORPS.FORM
        b.Ui(Sub()
                 b.FORM.Obj_Bt_Select_Corps.PerformClick()
                 f.Obj_Onglets_Corps.SelectedIndex = 0
                 ' A lower-case search finds the upper-case surname.
                 f.Obj_Zt_Chercher.Text = "martin"
                 f.Obj_Bt_Chercher.PerformClick()
             End Sub)
        Dim ligne = f.Obj_Liste_Corps.Items.Cast(Of ListViewItem).Single()
        Assert.Equal("2301", ligne.Text)
        Assert.Equal(Color.LightCoral, ligne.SubItems(1).BackColor)

        b.Ui(Sub() ligne.Selected = True)
        b.Appeler(f, "Obj_Liste_Corps_DoubleClick", f.Obj_Liste_Corps, EventArgs.Empty)
        Assert.Equal(1, f.Obj_Onglets_Corps.SelectedIndex)
        Assert.Equal("Index : 2301", f.Obj_Eti_Index.Text)
        Assert.Equal("MARTIN Julie", f.Obj_Zt_NomPrenom.Text)
        ' Only the date part of date_creation is shown.
        Assert.Equal("2026-11-20", f.Obj_Zt_Date_Creation.Text)
        Assert.True(f.Obj_Coche_Soins_LP.Checked And f.Obj_Coche_Soins_CRYO.Checked And Not f.Obj_Coche_Soins_HIFU.Checked)
        Assert.True(f.Obj_Coche_Paiement_CHE3.Checked)
        ' The third instalment is the last payment element, "10/02/2027", read day first.
        Assert.Equal(New Date(2027, 2, 10), f.Obj_Date_Versement3.Value.Date)
        Assert.True(f.Obj_Option_Forfait.Checked)
        Assert.Equal("Sophie", f.Obj_Liste_Seances.Items(0).SubItems(1).Text)
        Assert.Equal("Crème", f.Obj_Liste_Produits.Items(0).SubItems(1).Text)
        ' The session marker is drawn on figure 1, centred 50 pixels inside its corner.
        Assert.NotEqual(Color.White.ToArgb(), CType(f.Obj_Img_Corps1.Image, Bitmap).GetPixel(150, 200).ToArgb())
        Assert.Equal(Color.White.ToArgb(), CType(f.Obj_Img_Corps2.Image, Bitmap).GetPixel(150, 200).ToArgb())
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Nouvelle_Fiche_Ajoutee_Puis_Mise_A_Jour()
        Dim b = Banc.Demarrer()
        Dim f = Nouvelle_Fiche(b, "NOUVELLE Fiche")
        b.Ui(Sub()
                 f.Obj_Coche_Soins_LP.Checked = True
                 f.Obj_Coche_Soins_CRYO.Checked = True
                 f.Obj_Coche_Paiement_CB.Checked = True
                 f.Obj_Coche_Paiement_ESP.Checked = False
                 f.Obj_Coche_Paiement_CHE.Checked = False
                 f.Obj_Coche_Paiement_CHE3.Checked = True
                 f.Obj_Date_Versement2.Value = New Date(2027, 1, 10)
                 f.Obj_Date_Versement3.Value = New Date(2027, 2, 10)
                 f.Obj_Option_Forfait.Checked = True
                 ' "dix" is checked right after this call, so the conversion to "0" happens on the
                 ' text change.
                 f.Obj_Zt_NbSeances.Text = "dix"
             End Sub)
        ' A session count that is not a number becomes 0.
        Assert.Equal("0", f.Obj_Zt_NbSeances.Text)
        b.Ui(Sub()
                 f.Obj_Zt_NbSeances.Text = "10"
                 f.Obj_Zt_Programme.Text = "Minceur"
                 f.Obj_Zt_Commentaire.Text = "RAS"
             End Sub)
        ' Changes on a new sheet turn the button into "&Enregistrer".
        Assert.Equal("&Enregistrer", f.Obj_Bt_Modifier.Text)
        b.Ui(Sub() f.Obj_Bt_Modifier.PerformClick())
        Dim ligne = Fiche(b, "NOUVELLE Fiche")
        ' The first save inserts and reports the new id after "#", and the index label takes that
        ' id.
        Assert.Equal("Le soin a bien été ajouté. #" & ligne("id").ToString(), b.Messages.Last())
        Assert.Equal(ligne("id").ToString(), f.Obj_Eti_Index.Text)
        Assert.Equal("LP,CRYO", ligne("liste_soins").ToString())
        ' Unticked ESP and CHE are left out, and the two instalment dates follow CHEx3 in
        ' dd/MM/yyyy.
        Assert.Equal("CB,CHEx3,10/01/2027,10/02/2027", ligne("paiements").ToString())
        Assert.Equal("10", ligne("nb_seances").ToString())
        Assert.Equal("RAS", ligne("commentaires").ToString())
        Assert.False(b.FORM.Obj_Panneau_Chargement.Visible)

        ' Later saves update the same sheet.
        b.Ui(Sub()
                 f.Obj_Zt_Programme.Text = "Fermeté"
                 f.Obj_Bt_Modifier.PerformClick()
             End Sub)
        ' The second save updates the same row, so Fiche still finds a single sheet with the new
        ' programme.
        Assert.Equal("Le soin a bien été mis a jour.", b.Messages.Last())
        Assert.Equal("Fermeté", Fiche(b, "NOUVELLE Fiche")("programme").ToString())
        Assert.False(b.FORM.Obj_Panneau_Chargement.Visible)

        ' Reopened, CHEx3 does not tick CHE; a new sheet then starts with no payment ticked.
        Ouvrir(b, "NOUVELLE Fiche")
        Assert.True(f.Obj_Coche_Paiement_CB.Checked And f.Obj_Coche_Paiement_CHE3.Checked And Not f.Obj_Coche_Paiement_CHE.Checked)
        b.Ui(Sub() b.FORM.BONS_Obj_Icone_AjouterCorps.PerformClick())
        Assert.False(f.Obj_Coche_Paiement_CB.Checked Or f.Obj_Coche_Paiement_CHE3.Checked)
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Seances_Sur_Les_Figures()
        Dim b = Banc.Demarrer()
        Dim f = Nouvelle_Fiche(b, "SEANCES Fiche")
        ' This is the first sheet's session list, read once. The later assertions rely on it
        ' showing the sessions the form adds and removes.
        Dim seances = b.MOTEUR.CORPS.LISTE_FICHES(0).SEANCES
        ' The dialog action is registered before the figure click that opens Form_Ajout_Soins.
        b.Au_Dialogue(Of Form_Ajout_Soins)(Sub(d)
                                               d.Obj_Zt_Operateur.Text = "Sophie"
                                               d.Obj_Zt_Reglages.Text = "45 kHz"
                                               d.Obj_Zt_Commentaire.Text = "Ventre"
                                               d.Obj_Date.Value = New Date(2026, 12, 1, 10, 0, 0)
                                               d.Obj_Bt_Valider.PerformClick()
                                           End Sub)
        Cliquer(b, f, f.Obj_Img_Corps1, 60, 90)
        Dim seance = seances.Single()
        ' Zone_Id names the figure that was clicked, 1 here.
        Assert.Equal(1, seance.Graph.Zone_Id)
        ' A session row holds the index, operator, date and time, settings and comment.
        Assert.Equal({"1", "Sophie", "01/12/2026 10:00:00", "45 kHz", "Ventre"}, f.Obj_Liste_Seances.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        ' Graph.X and Graph.Y are the marker's corner, and it is drawn 50 pixels in, at its
        ' centre.
        Assert.NotEqual(Color.White.ToArgb(), CType(f.Obj_Img_Corps1.Image, Bitmap).GetPixel(seance.Graph.X + 50, seance.Graph.Y + 50).ToArgb())

        ' A click on the marker opens its session; a click in the dialog's figure moves it.
        Dim ouverte As Cl_FicheCorps.Cl_Seance = Nothing
        ' Clicking the marker opens the existing session, and a click in the dialog's figure moves
        ' it before the dialog closes.
        b.Au_Dialogue(Of Form_Ajout_Soins)(Sub(d)
                                               ouverte = d.SeanceEnQuestion
                                               Cliquer(b, d, d.Obj_Img_Corps_Select, 120, 200)
                                               d.Close()
                                           End Sub)
        Dim avant = seance.Graph.X
        Dim image_avant = f.Obj_Img_Corps1.Image
        Cliquer(b, f, f.Obj_Img_Corps1, 60, 90)
        Assert.Same(seance, ouverte)
        Assert.NotEqual(avant, seance.Graph.X)
        ' The figure drawn before is released.
        Assert.Throws(Of ArgumentException)(Function() image_avant.Width)

        ' A double-click on the row edits the session.
        b.Au_Dialogue(Of Form_Ajout_Soins)(Sub(d)
                                               d.Obj_Zt_Commentaire.Text = "Ventre et hanches"
                                               d.Obj_Bt_Valider.PerformClick()
                                           End Sub)
        b.Ui(Sub() f.Obj_Liste_Seances.Items(0).Selected = True)
        ' The double-click opens the selected session in the registered dialog.
        b.Appeler(f, "Obj_Liste_Seances_DoubleClick", f.Obj_Liste_Seances, EventArgs.Empty)
        Assert.Equal("Ventre et hanches", f.Obj_Liste_Seances.Items(0).SubItems(4).Text)
        ' Fermer leaves a validated session.
        b.Au_Dialogue(Of Form_Ajout_Soins)(Sub(d) d.Obj_Bt_Fermer.PerformClick())
        b.Ui(Sub() f.Obj_Liste_Seances.Items(0).Selected = True)
        b.Appeler(f, "Obj_Liste_Seances_DoubleClick", f.Obj_Liste_Seances, EventArgs.Empty)
        ' Fermer on a session already validated keeps it.
        Assert.Single(seances)

        ' Supprimer (after Yes) and Fermer on a new marker both take the session away.
        b.Au_Dialogue(Of Form_Ajout_Soins)(Sub(d) d.Obj_Bt_Supprimer.PerformClick())
        Cliquer(b, f, f.Obj_Img_Corps3, 60, 90)
        b.Au_Dialogue(Of Form_Ajout_Soins)(Sub(d) d.Obj_Bt_Fermer.PerformClick())
        Cliquer(b, f, f.Obj_Img_Corps4, 60, 90)
        Assert.Single(seances)
        Assert.Equal(1, f.Obj_Liste_Seances.Items.Count)

        b.Ui(Sub() f.Obj_Bt_Modifier.PerformClick())
        ' A saved session reads operator, date, settings and comment, split by "|**|", then
        ' figure, X and Y separated by commas.
        Assert.Equal("Sophie|**|01/12/2026 10:00:00|**|45 kHz|**|Ventre et hanches|**|1," & seance.Graph.X & "," & seance.Graph.Y, Fiche(b, "SEANCES Fiche")("donnees_seances").ToString())

        ' On the saved sheet, reopened, a new session and an edited one each enable the save.
        Ouvrir(b, "SEANCES Fiche")
        b.Au_Dialogue(Of Form_Ajout_Soins)(Sub(d)
                                               d.Obj_Zt_Operateur.Text = "Léa"
                                               d.Obj_Bt_Valider.PerformClick()
                                           End Sub)
        Cliquer(b, f, f.Obj_Img_Corps2, 60, 90)
        Assert.Equal("&Enregistrer", f.Obj_Bt_Modifier.Text)
        b.Ui(Sub() f.Obj_Bt_Modifier.PerformClick())
        ' "|*|" separates sessions, so the new operator is stored as a second session.
        Assert.Contains("|*|Léa|**|", Fiche(b, "SEANCES Fiche")("donnees_seances").ToString())
        Ouvrir(b, "SEANCES Fiche")
        b.Au_Dialogue(Of Form_Ajout_Soins)(Sub(d)
                                               d.Obj_Zt_Commentaire.Text = "Dos"
                                               d.Obj_Bt_Valider.PerformClick()
                                           End Sub)
        ' Row 1 is the session added before, now edited with a new comment.
        b.Ui(Sub() f.Obj_Liste_Seances.Items(1).Selected = True)
        b.Appeler(f, "Obj_Liste_Seances_DoubleClick", f.Obj_Liste_Seances, EventArgs.Empty)
        b.Ui(Sub() f.Obj_Bt_Modifier.PerformClick())
        Ouvrir(b, "SEANCES Fiche")
        ' After a reopen, row 1 shows the new operator together with the edited comment, so both
        ' saves reached the server.
        Assert.Equal({"Léa", "Dos"}, {f.Obj_Liste_Seances.Items(1).SubItems(1).Text, f.Obj_Liste_Seances.Items(1).SubItems(4).Text})
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Produits_De_La_Fiche()
        Dim b = Banc.Demarrer()
        Dim f = Nouvelle_Fiche(b, "PRODUITS Fiche")
        b.Au_Dialogue(Of Form_Ajout_Produit)(Sub(d)
                                                 d.Obj_Zt_Produit.Text = "Crème"
                                                 d.Obj_Opt_Vendu.Checked = True
                                                 d.Obj_Zt_Operateur.Text = "Sophie"
                                                 d.Obj_Date.Value = New Date(2026, 12, 1, 10, 0, 0)
                                                 d.Obj_Bt_Valider.PerformClick()
                                             End Sub)
        ' The add button opens the product dialog registered above. A sold product shows "Oui".
        b.Ui(Sub() f.Obj_Bt_Ajouter_Produits.PerformClick())
        Assert.Equal({"Crème", "Oui"}, {f.Obj_Liste_Produits.Items(0).SubItems(1).Text, f.Obj_Liste_Produits.Items(0).SubItems(2).Text})
        Dim ajouter = Sub(nom As String)
                          b.Au_Dialogue(Of Form_Ajout_Produit)(Sub(d)
                                                                   d.Obj_Zt_Produit.Text = nom
                                                                   d.Obj_Bt_Valider.PerformClick()
                                                               End Sub)
                          b.Ui(Sub() f.Obj_Bt_Ajouter_Produits.PerformClick())
                      End Sub
        ' A product added with only its name, leaving the other dialog fields as they are.
        ajouter("Gel")

        ' An edited product keeps its id and shows its date.
        Dim lu As String = ""
        Dim date_lue As Date
        b.Au_Dialogue(Of Form_Ajout_Produit)(Sub(d)
                                                 lu = d.Obj_Zt_Produit.Text
                                                 date_lue = d.Obj_Date.Value
                                                 d.Obj_Zt_Produit.Text = "Sérum"
                                                 d.Obj_Bt_Valider.PerformClick()
                                             End Sub)
        b.Ui(Sub() f.Obj_Liste_Produits.Items(0).Selected = True)
        ' The dialog opens on row 0 filled with its name and date, and the edit replaces the name
        ' in the same row.
        b.Appeler(f, "Obj_Liste_Produits_DoubleClick", f.Obj_Liste_Produits, EventArgs.Empty)
        Assert.Equal("Crème", lu)
        Assert.Equal(New Date(2026, 12, 1, 10, 0, 0), date_lue)
        Assert.Equal("Sérum", f.Obj_Liste_Produits.Items(0).SubItems(1).Text)
        b.Ui(Sub() f.Obj_Bt_Modifier.PerformClick())
        ' The edited product keeps id 1. Products are separated by "|*|", and the second one keeps
        ' id 2.
        Assert.Matches("^1\|\*\*\|Sérum\|\*\*\|1\|.*\|\*\|2\|\*\*\|Gel\|", Fiche(b, "PRODUITS Fiche")("donnees_produits").ToString())

        ' On the saved sheet, reopened, an added product and a deleted one each enable the save.
        Ouvrir(b, "PRODUITS Fiche")
        ajouter("Huile")
        b.Ui(Sub() f.Obj_Bt_Modifier.PerformClick())
        ' A product added after a reopen gets the next id, 3.
        Assert.Contains("|*|3|**|Huile|**|", Fiche(b, "PRODUITS Fiche")("donnees_produits").ToString())
        Ouvrir(b, "PRODUITS Fiche")
        b.Au_Dialogue(Of Form_Ajout_Produit)(Sub(d) d.Obj_Bt_Supprimer.PerformClick())
        b.Ui(Sub() f.Obj_Liste_Produits.Items(1).Selected = True)
        b.Appeler(f, "Obj_Liste_Produits_DoubleClick", f.Obj_Liste_Produits, EventArgs.Empty)
        ' Deleting row 1 removes the second product and leaves the others in their order.
        Assert.Equal({"Sérum", "Huile"}, f.Obj_Liste_Produits.Items.Cast(Of ListViewItem).Select(Function(l) l.SubItems(1).Text))
        b.Ui(Sub() f.Obj_Bt_Modifier.PerformClick())
        ' The deleted product is gone from the saved field.
        Assert.DoesNotContain("Gel", Fiche(b, "PRODUITS Fiche")("donnees_produits").ToString())
        Assert.Empty(b.Erreurs())
    End Sub

End Class
