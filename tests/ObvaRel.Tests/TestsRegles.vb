Imports Newtonsoft.Json.Linq
Imports ObvaRel

''' <summary>
''' The rules that the jobs rest on, related cases grouped.
''' </summary>
Public Class TestsRegles

    <Fact>
    Public Sub Details_D_Invalidite_D_Un_Client()
        Dim clients = Banc.Demarrer().MOTEUR.CLIENTS
        Assert.Empty(clients.Retourne_Details_Invalidite_Client(0, 0, False, True, False))
        Assert.Equal({"Compte désactivé", "Défaut de paiement", "Abonnement expiré", "Abonnement épuisé"}, clients.Retourne_Details_Invalidite_Client(-1, -1, False, False, True))
        ' Automatic payment (PLV) skips both date checks, not the others.
        Assert.Equal({"Défaut de paiement"}, clients.Retourne_Details_Invalidite_Client(-1, -1, True, True, True))
    End Sub

    <Fact>
    Public Sub Client_Actif_Selon_Son_Systeme_Et_Ses_Dates()
        ' Dates are stored as dd/MM/yyyy strings, the form that Est_Actif reads back.
        Dim client = Function(systeme As String, debut As Date, fin As Date, defaut As Boolean) New CL_CLIENT With {
            .systeme = systeme, .date_creation = debut.ToString("dd/MM/yyyy"), .date_expiration = fin.ToString("dd/MM/yyyy"), .defaut_paiement = defaut}
        Dim passe = Date.Today.AddYears(-1), futur = Date.Today.AddYears(1)
        Assert.True(client("ANT12-ACTIF", passe, futur, False).Est_Actif())
        ' An expiry of today still counts, so the end date is inclusive.
        Assert.True(client("ANT6-ACTIF", passe, Date.Today, False).Est_Actif())
        Assert.False(client("ANT12-ACTIF", passe, Date.Today.AddDays(-1), False).Est_Actif())
        ' A creation date in the future makes the client inactive even though the expiry is also
        ' in the future.
        Assert.False(client("ANT12-ACTIF", futur, futur, False).Est_Actif())
        Assert.False(client("ANT12-INACTIF", passe, futur, False).Est_Actif())
        ' A payment default counts for PLV only.
        Assert.True(client("ANT12-ACTIF", passe, futur, True).Est_Actif())
        Assert.False(client("PLV-ACTIF", passe, futur, True).Est_Actif())
        ' Dates that cannot be parsed make the client inactive rather than raising an error.
        Assert.False(New CL_CLIENT With {.systeme = "ANT12-ACTIF", .date_creation = "jamais", .date_expiration = "jamais"}.Est_Actif())
    End Sub

    <Fact>
    Public Sub Etat_Et_Jours_Restants_D_Un_Bon()
        Dim bons = Banc.Demarrer().MOTEUR.BONS
        ' The extra minute is a margin so that the whole-day count lands on 10, and on −3 below,
        ' even if a little time passes between the calls.
        Assert.Equal(10, bons.Get_Jours_Restants(Date.Now.AddDays(10).AddMinutes(1)))
        Assert.Equal(-3, bons.Get_Jours_Restants(Date.Now.AddDays(-3).AddMinutes(-1)))
        Assert.Equal(CL_BONS.ENUM_Etat_Bon.Valide, bons.Est_Valide(Date.Now.AddDays(2), False))
        ' A voucher expiring now is already expired.
        Assert.Equal(CL_BONS.ENUM_Etat_Bon.Perime, bons.Est_Valide(Date.Now, False))
        ' Used wins over expired.
        Assert.Equal(CL_BONS.ENUM_Etat_Bon.Utilise, bons.Est_Valide(Date.Now.AddYears(-1), True))
    End Sub

    <Fact>
    Public Sub Type_De_Paiement_Selon_L_Option()
        Dim b = Banc.Demarrer()
        Dim f = b.MOTEUR.CLIENTS.FORM
        ' All the checkbox changes and reads run inside b.Ui, on the form's thread.
        Dim types = b.Ui(Function()
                             Dim lus As New List(Of String)
                             For Each opt In {f.CLIENTS_Obj_Opt_ANT12, f.CLIENTS_Obj_Opt_ANT6, f.CLIENTS_Obj_Opt_PLV, f.CLIENTS_Obj_Opt_PART}
                                 opt.Checked = True
                                 lus.Add(b.MOTEUR.CLIENTS.Quel_type_paiement())
                             Next
                             f.CLIENTS_Obj_Opt_PART.Checked = False
                             lus.Add(b.MOTEUR.CLIENTS.Quel_type_paiement())
                             Return lus
                         End Function)
        Assert.Equal({"ANT12", "ANT6", "PLV", "PART", "ANT12"}, types)
    End Sub

    <Fact>
    Public Sub Recherche_Complete_Partielle_Et_Couleurs()
        ' The four fields line up with the columns of ligne below, and the first field is empty.
        Dim champs = Function() New String() {"", "BSAB0001", "DUPONT", "Marie"}
        ' A query of only spaces counts as blank and matches every row.
        Dim tout As New CL_RECHERCHE("  ")
        tout.Initialisation(champs())
        Assert.True(tout.Verification())

        Dim complete As New CL_RECHERCHE("Dupont")
        complete.Initialisation(champs())
        Assert.True(complete.Verification())
        Dim ligne As New ListViewItem({"", "BSAB0001", "DUPONT", "Marie"})
        ' A whole-word match, ignoring case, colours the matching subitem light green.
        complete.Colorie(ligne)
        Assert.Equal(Color.LightGreen, ligne.SubItems(2).BackColor)
        Assert.NotEqual(Color.LightCoral, ligne.SubItems(3).BackColor)

        ' A plus sign splits the query into parts, and each part may match inside a field.
        Dim partielle As New CL_RECHERCHE("upon+mar")
        partielle.Initialisation(champs())
        Assert.True(partielle.Verification())
        ' Colorie reuses the same row, so subitem 3 shows the partial hit from this second search
        ' in light coral.
        partielle.Colorie(ligne)
        Assert.Equal(Color.LightCoral, ligne.SubItems(3).BackColor)

        Dim aucune As New CL_RECHERCHE("durand")
        aucune.Initialisation(champs())
        Assert.False(aucune.Verification())
    End Sub

    <Fact>
    Public Sub Tri_Des_Colonnes()
        Dim trieur As New ListViewColumnSorter With {.SortColumn = 1, .Order = SortOrder.Ascending}
        Dim ligne = Function(texte As String) New ListViewItem({"", texte})
        ' Numbers by value, text without case.
        Assert.True(trieur.Compare(ligne("9"), ligne("10")) < 0)
        Assert.True(trieur.Compare(ligne("abc"), ligne("ABD")) < 0)
        trieur.Order = SortOrder.Descending
        Assert.True(trieur.Compare(ligne("9"), ligne("10")) > 0)
        trieur.Order = SortOrder.None
        Assert.Equal(0, trieur.Compare(ligne("9"), ligne("10")))

        Dim liste As New ListView()
        liste.Columns.Add("a") : liste.Columns.Add("b")
        Dim pris As ListViewColumnSorter = Nothing
        ' _Initialiser hands a new sorter back through pris. _ClicColonne on a new column sorts
        ' ascending, and a second click on the same column flips to descending.
        ListViewColumnSorter._Initialiser(liste, pris)
        ListViewColumnSorter._ClicColonne(liste, pris, New ColumnClickEventArgs(1))
        ' Both values become Integers, so Ascending is compared by its enum value.
        Assert.Equal({1, SortOrder.Ascending}, {pris.SortColumn, CInt(pris.Order)})
        ListViewColumnSorter._ClicColonne(liste, pris, New ColumnClickEventArgs(1))
        Assert.Equal(SortOrder.Descending, pris.Order)
    End Sub

    <Fact>
    Public Sub Largeur_Des_Colonnes()
        Dim bloquee As New COLONNE_WIDTH(50, True, -1)
        bloquee.valeur = 200
        Assert.Equal(50, bloquee.valeur)
        Dim libre As New COLONNE_WIDTH(40, False, -1)
        libre.valeur = 10
        Assert.Equal(40, libre.valeur)
        ' A width given at creation is kept, locked or not.
        Assert.Equal(80, New COLONNE_WIDTH(50, True, 80).valeur)

        Dim liste As New ListView With {.Width = 520}
        For i = 0 To 2 : liste.Columns.Add("c" & i, 7) : Next
        ' Locked widths stay; the others share what is left over their sum plus 20.
        COLONNES_REDIM.CALCUL({New COLONNE_WIDTH(20, True, -1), New COLONNE_WIDTH(100, True, -1), New COLONNE_WIDTH(180, False, -1)}, liste)
        Assert.Equal({7, 100, 360}, liste.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Width))
    End Sub

    <Fact>
    Public Sub Grille_De_Debogage_Mise_En_Forme()
        Dim grille As New CL_GRILLE_DEBUG()
        Assert.Equal(" AB...", grille.FORMAT_TXT("ABCDEFGH", CL_GRILLE_DEBUG.ENUM_Alignement.Gauche, 6))
        Assert.Equal(" ", grille.FORMAT_TXT("ABC", CL_GRILLE_DEBUG.ENUM_Alignement.Gauche, 2))
        Assert.Equal("  1   ", grille.FORMAT_TXT("1", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, 6))
        Assert.Equal(" ab   ", grille.FORMAT_TXT("ab", CL_GRILLE_DEBUG.ENUM_Alignement.Gauche, 5))
        Assert.Equal("  ab ", grille.FORMAT_TXT("ab", CL_GRILLE_DEBUG.ENUM_Alignement.Droite, 5))
        ' Nothing is written as NULL and padded like any other text.
        Assert.Equal(" NULL      ", grille.FORMAT_TXT(Nothing, CL_GRILLE_DEBUG.ENUM_Alignement.Gauche, 10))
        ' Values past the last column are refused.
        grille.ADD_COL(" A ", CL_GRILLE_DEBUG.ENUM_Alignement.Gauche)
        ' One column was added, so a second value has nowhere to go and the call throws.
        Assert.ThrowsAny(Of Exception)(Sub() grille.ADD_VALEURS(New List(Of String) From {"1", "2"}))
    End Sub

    <Fact>
    Public Sub Outils_Dates_Et_Codage()
        ' The SQL form is year-month-day with a 24-hour clock and zero-padded parts.
        Assert.Equal("2026-03-05 14:07:09", Conv_Date_To_Sql(New Date(2026, 3, 5, 14, 7, 9)))
        Assert.Equal("2026/03/05", Date_FormatCourt("05/03/2026"))
        ' Input that is not a date is trimmed and returned unchanged.
        Assert.Equal("pas une date", Date_FormatCourt(" pas une date "))
        ' The !ESP! marker becomes a space and the !SAUT! marker becomes a newline. Nothing gives
        ' an empty string.
        Assert.Equal("a b" & vbNewLine & "c", Format_Codage("a!ESP!b!SAUT!c"))
        Assert.Equal("", Format_Codage(Nothing))
    End Sub

    <Fact>
    Public Sub Suppression_Et_Renumerotation_Des_Seances_Et_Produits()
        Dim fiche As New Cl_FicheCorps()
        For i = 1 To 3
            fiche.SEANCES.Add(New Cl_FicheCorps.Cl_Seance With {.Id = i, .Operateur = "op" & i})
            fiche.PRODUITS.Add(New Cl_FicheCorps.Cl_Produit With {.Id = i, .Produit = "p" & i})
        Next
        Assert.True(fiche.Supprime_Seance(2))
        Assert.Equal({"1 op1", "2 op3"}, fiche.SEANCES.Select(Function(s) s.Id & " " & s.Operateur))
        Assert.False(fiche.Supprime_Seance(3))
        Assert.True(fiche.Supprime_Produit(1))
        Assert.Equal({"1 p2", "2 p3"}, fiche.PRODUITS.Select(Function(p) p.Id & " " & p.Produit))
        Assert.False(New Cl_FicheCorps().Supprime_Produit(1))
    End Sub

    <Fact>
    Public Sub Fiche_Preparee_Puis_Relue()
        Dim b = Banc.Demarrer()
        Dim corps = b.MOTEUR.CORPS
        Dim relue = b.Ui(Function()
                             ' Nouvelle_Fiche_Soins puts the new sheet at LISTE_FICHES(0), which
                             ' the lines below fill in.
                             corps.Nouvelle_Fiche_Soins()
                             corps.FORM.Obj_Zt_NomPrenom.Text = "ALLER Retour"
                             corps.FORM.Obj_Coche_Soins_MASS.Checked = True
                             corps.LISTE_FICHES(0).SEANCES.Add(New Cl_FicheCorps.Cl_Seance With {.Id = 1, .Operateur = "Ana", .Date_Creation = "02/12/2026 09:00:00",
                                                              .Reglages = "R1", .Commentaire = "Dos", .Graph = New Cl_FicheCorps.Zones With {.Zone_Id = 3, .X = 40, .Y = 70}})
                             corps.LISTE_FICHES(0).PRODUITS.Add(New Cl_FicheCorps.Cl_Produit With {.Id = 1, .Produit = "Huile", .Vendu = False, .Date_Creation = "02/12/2026", .Operateur = "Ana"})
                             ' JSON_Prepare is called by name through Appeler. It returns a
                             ' dictionary keyed by capitalised names.
                             Dim envoi = CType(b.Appeler(corps, "JSON_Prepare", "insert"), Dictionary(Of String, Object))
                             ' The service stores what it is sent and gives it back under these names.
                             Dim ligne As New JObject(New JProperty("id", 7), New JProperty("commentaires", envoi("Commentaire")))
                             For Each champ In {"Date_Creation", "Nom_Prenom", "Liste_Soins", "Nb_Seances", "Paiements", "Programme", "Donnees_Seances", "Donnees_Produits"}
                                 ligne(champ.ToLower()) = JToken.FromObject(envoi(champ))
                             Next
                             ' The id comes from the returned row (7), not from the sheet that was
                             ' sent.
                             Return corps.Traitement_Donnes_Fiche(ligne)
                         End Function)
        Assert.Equal({"7", "ALLER Retour", "MASS"}, {relue.Id.ToString(), relue.Nom_Prenom, relue.Liste_Soins})
        Dim seance = relue.SEANCES.Single()
        Assert.Equal({"Ana", "02/12/2026 09:00:00", "R1", "Dos", "3", "40", "70"}, {seance.Operateur, seance.Date_Creation, seance.Reglages, seance.Commentaire, seance.Graph.Zone_Id.ToString(), seance.Graph.X.ToString(), seance.Graph.Y.ToString()})
        Dim produit = relue.PRODUITS.Single()
        Assert.Equal({"1", "Huile", "False", "Ana"}, {produit.Id.ToString(), produit.Produit, produit.Vendu.ToString(), produit.Operateur})
        ' Reading the sheet back also adds its session operators to LISTE_OPERATEURS.
        Assert.Contains("Ana", corps.LISTE_OPERATEURS)
    End Sub

    <Fact>
    Public Sub Filtre_Des_Bons_Par_Tag_Periode_Et_Etat()
        Dim b = Banc.Demarrer()
        Dim bons = b.MOTEUR.BONS
        Dim f = bons.FORM
        Dim visibles = Function(tag As Boolean, periode As Boolean, etat As String)
                           Return b.Ui(Function()
                                           ' The list is cleared and refilled on every call, so
                                           ' each case starts from the same three vouchers.
                                           bons.LISTE.Clear()
                                           bons.LISTE.Add(New CL_BON_CADEAU(New Date(2026, 1, 10)) With {.Tag = "ABC1"})
                                           bons.LISTE.Add(New CL_BON_CADEAU(New Date(2026, 2, 10)) With {.Tag = "XYZ2", .Utilise = True})
                                           bons.LISTE.Add(New CL_BON_CADEAU(New Date(2024, 1, 10)) With {.Tag = "XYZ3", .Perime = True})
                                           f.Obj_Zt_TagCommentaire.Text = "abc"
                                           f.Obj_Zt_DateA.Value = New Date(2026, 2, 10)
                                           ' Both period bounds are the same day, which is the
                                           ' creation day of XYZ2 only.
                                           f.Obj_ZT_DateE.Value = New Date(2026, 2, 10)
                                           f.Obj_Liste_Etat.Text = etat
                                           f.obj_opt_bon_find_tag.Checked = tag
                                           f.obj_opt_bon_find_periode.Checked = periode
                                           ' The state criterion is switched on only when a state
                                           ' text is given.
                                           f.obj_opt_bon_find_etat.Checked = etat <> ""
                                           bons.Appliquer_Filtre()
                                           Return String.Join(",", bons.LISTE.Where(Function(l) Not l.Filtrer).Select(Function(l) l.Tag))
                                       End Function)
                       End Function
        Assert.Equal("ABC1,XYZ2,XYZ3", visibles(False, False, ""))
        ' The tag criterion matches "abc" against ABC1 without regard to case.
        Assert.Equal("ABC1", visibles(True, False, ""))
        Assert.Equal("XYZ2", visibles(False, True, ""))
        ' Valide selects the voucher that is neither used nor expired.
        Assert.Equal("ABC1", visibles(False, False, "Valide"))
        Assert.Equal("XYZ2", visibles(False, False, "Utilisé"))
        Assert.Equal("XYZ3", visibles(False, False, "Périmé"))
        ' The criteria add up: a voucher shows when any one of them matches.
        Assert.Equal("ABC1,XYZ3", visibles(True, False, "Périmé"))
    End Sub

End Class
