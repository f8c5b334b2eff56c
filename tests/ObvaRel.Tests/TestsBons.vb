Imports ObvaRel

''' <summary>
''' Jobs 17 to 21: the gift vouchers, through Form_Bons and CL_BONS.
''' </summary>
Public Class TestsBons

    ''' <summary>
    ''' All four steps run in one Ui call. It waits up to 30 seconds for them to return on the UI
    ''' thread and rethrows what they throw, so the test reads the labels only after the Verify
    ''' click handler has returned.
    ''' </summary>
    Private Shared Function Scanner(b As Banc, code As String) As Form_Bons
        Dim f = b.MOTEUR.BONS.FORM
        b.Ui(Sub()
                 b.MOTEUR.Afficher_Mode(1)
                 f.BONS_Obj_Onglets.SelectedIndex = 0
                 f.BONS_Obj_Zt_Code.Text = code
                 f.BONS_Obj_Bt_Verifier.PerformClick()
             End Sub)
        Return f
    End Function

    <Fact>
    Public Sub Scanner_Un_Bon()
        Dim b = Banc.Demarrer()
        ' Bought a month ago, BON1701 and BON1702 fall inside the 13-month window the assertions
        ' expect, and BON1703, two years old, falls outside it.
        Dim achat = Date.Today.AddMonths(-1)
        b.Bon("BON1701", achat, 0)
        b.Bon("BON1702", achat, 1)
        b.Bon("BON1703", Date.Today.AddYears(-2), 0)
        Dim f = Scanner(b, "BON1701")
        Assert.Equal("Bon Valide", f.BONS_Obj_Eti_Etat_Abonnement.Text)
        Assert.Equal(1, f.BONS_Obj_Onglets.SelectedIndex)
        ' The window ends 13 months after purchase. With the purchase one month back, that is
        ' about twelve months from today, so the label counts roughly a year of remaining days.
        Dim fin = achat.AddMonths(13)
        Assert.Equal("du " & achat & " au " & fin & " (" & DateDiff(DateInterval.Day, Date.Now, fin) & " jours restants)", f.BONS_Obj_Eti_Etat_Abonnement_Date.Text)

        b.Ui(Sub()
                 f.BONS_Obj_Onglets.SelectedIndex = 0
                 f.BONS_Obj_Zt_Code.Text = "BON1702"
             End Sub)
        ' The Enter key handler is reached by reflection with the code field as sender, so it must
        ' run the same lookup as the Verify button. A used voucher leaves the first tab selected.
        b.Appeler(f, "Obj_Zt_Code_KeyDown", f.BONS_Obj_Zt_Code, New KeyEventArgs(Keys.Enter))
        Assert.Equal("Bon Utilisé", f.BONS_Obj_Eti_Etat_Abonnement.Text)
        Assert.Equal(0, f.BONS_Obj_Onglets.SelectedIndex)
        Scanner(b, "BON1799")
        Assert.Equal("Aucun Bon", f.BONS_Obj_Eti_Etat_Abonnement.Text)
        Assert.Equal("BON1799", f.BONS_Obj_Zt_TagCode.Text)
        ' Two years old and past the 13-month window, the voucher shows as expired even though its
        ' utiliser is 0.
        Scanner(b, "BON1703")
        Assert.Equal("Bon Périmé", f.BONS_Obj_Eti_Etat_Abonnement.Text)

        ' With Auto-Valider, the scanned voucher is marked used on the first scan, not the one shown.
        b.Ui(Sub() f.Obj_Autovalidation.Checked = True)
        Scanner(b, "BON1701")
        Assert.Equal("VOUS VENEZ DE L'UTILISER !", f.BONS_Obj_Eti_Etat_Abonnement.Text)
        ' Scanned again, it is already used: nothing changes and the lookup's state stays.
        Scanner(b, "BON1701")
        b.Ui(Sub() f.Obj_Autovalidation.Checked = False)
        Assert.Equal("Bon Utilisé", f.BONS_Obj_Eti_Etat_Abonnement.Text)
        Dim ligne = b.Serveur.Bons.Single(Function(l) l("id").ToString() = "BON1701")
        Assert.Equal("1", ligne("utiliser").ToString())
        Assert.NotEqual("", ligne("ddc").ToString())
        Assert.Equal(achat.ToString("dd/MM/yyyy"), ligne("date_creation").ToString())
        ' BON1703 was only looked up, with Auto-Valider off, so its row still reads 0.
        Assert.Equal("0", b.Serveur.Bons.Single(Function(l) l("id").ToString() = "BON1703")("utiliser").ToString())
        Assert.Empty(b.Erreurs())

        ' With the service out of reach, the loading panel does not stay up.
        b.Ui(Sub() f.Obj_Autovalidation.Checked = True)
        ' Sans_Service swallows the InvalidOperationException that Ui raises when the handler
        ' throws, so only the panel's state is checked. Its Finally restores the real URL before
        ' Auto-Valider is switched off.
        b.Sans_Service(Sub() Scanner(b, "BON1701"))
        b.Ui(Sub() f.Obj_Autovalidation.Checked = False)
        Assert.False(b.FORM.Obj_Panneau_Chargement.Visible)
    End Sub

    <Fact>
    Public Sub Creer_Un_Bon()
        Dim b = Banc.Demarrer()
        Dim f = b.MOTEUR.BONS.FORM
        b.Ui(Sub()
                 b.FORM.BONS_Obj_Icone_AjouterClient.PerformClick()
                 f.BONS_Obj_Zt_TagCode.Text = "BON1801"
                 f.BONS_Obj_Zt_DateA.Value = New Date(2026, 11, 2)
             End Sub)
        ' Setting the purchase date moves the expiry 13 months on, so the eleventh month becomes
        ' the twelfth month of the next year.
        Assert.Equal(New Date(2027, 12, 2), f.BONS_Obj_Zt_DateE.Value.Date)
        b.Ui(Sub() f.BONS_Obj_Bt_Ajouter_Modifier.PerformClick())
        Assert.Equal("&Ajouter Bon", f.BONS_Obj_Bt_Ajouter_Modifier.Text)
        ' The checked number can no longer be changed.
        Assert.False(f.BONS_Obj_Zt_TagCode.Enabled)
        ' The confirmation box opens inside this Ui call. Its modal loop keeps the bench's timer
        ' ticking, so the box's text is recorded, the box is closed and the call returns.
        b.Ui(Sub() f.BONS_Obj_Bt_Ajouter_Modifier.PerformClick())
        Assert.Contains("Le bon a bien été ajouté.", b.Messages)
        Dim ligne = b.Serveur.Bons.Single(Function(l) l("id").ToString() = "BON1801")
        Assert.Equal("02/11/2026", ligne("date_creation").ToString())
        Assert.Equal("1", ligne("source").ToString())
        Assert.Equal("&Modifier Bon", f.BONS_Obj_Bt_Ajouter_Modifier.Text)

        ' A used tag is reported.
        b.Ui(Sub()
                 b.FORM.BONS_Obj_Icone_AjouterClient.PerformClick()
                 f.BONS_Obj_Zt_TagCode.Text = "BON1801"
                 f.BONS_Obj_Bt_Ajouter_Modifier.PerformClick()
             End Sub)
        ' Clicked while the button reads Vérifier, the check meets the row added above.
        ' Messages.Last is the box that click raised.
        Assert.Equal("Le numéro du bon cadeau (TagCode) est déjà utilisé par un autre bon (Aucun).", b.Messages.Last())
        Assert.Equal("&Vérifier", f.BONS_Obj_Bt_Ajouter_Modifier.Text)
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Modifier_Un_Bon()
        Dim b = Banc.Demarrer()
        b.Bon("BON1901", Date.Today.AddMonths(-1), 0)
        Dim f = b.MOTEUR.BONS.FORM
        b.Ui(Sub()
                 b.MOTEUR.Afficher_Mode(1)
                 b.MOTEUR.BONS.JSON_GET_ID("BON1901", True, False)
                 f.BONS_Obj_Onglets.SelectedIndex = 1
                 f.BONS_Obj_Utiliser.Checked = True
                 f.BONS_Obj_Bt_Ajouter_Modifier.PerformClick()
             End Sub)
        Assert.Contains("Les données du bon ont bien été modifiées.", b.Messages)
        Dim ligne = b.Serveur.Bons.Single(Function(l) l("id").ToString() = "BON1901")
        Assert.Equal("1", ligne("utiliser").ToString())
        Assert.Equal("Le bon a été consommé le " & ligne("ddc").ToString(), f.BONS_Obj_Utiliser.Text)
        Assert.Contains(b.Serveur.Commentaires, Function(c) c("id_categorie").ToString() = "BON1901" And c("source").ToString() = "1")
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Liste_Des_Bons_Filtres_Tri_Et_Colonnes()
        Dim b = Banc.Demarrer()
        Dim f = b.MOTEUR.BONS.FORM
        b.Bon("BON2001", Date.Today.AddMonths(-1), 0)
        b.Bon("BON2002", Date.Today.AddMonths(-1), 1)
        b.Bon("BON2003", New Date(2024, 6, 10), 0)
        b.Bon("BON2004", Date.Today.AddMonths(-1), 0)
        b.Commentaire("BON2004", "!SUPP!")
        Dim tags = Function() f.Obj_Liste_Bons.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToList()
        b.Ui(Sub()
                 b.MOTEUR.Afficher_Mode(1)
                 ' MaxValue here, and Timer minus 1801 below, set Timer_Synchronisation relative
                 ' to DateAndTime.Timer, which counts seconds since midnight. 1801 is one second
                 ' past the half hour after which the list is downloaded again.
                 b.MOTEUR.BONS.Timer_Synchronisation = Double.MaxValue
                 f.BONS_Obj_Onglets.SelectedIndex = 2
                 ' Lower-case text still finds all four upper-case tags, so the tag criterion
                 ' ignores case and matches part of the tag.
                 f.Obj_Zt_TagCommentaire.Text = "bon200"
                 f.obj_opt_bon_find_etat.Checked = False
                 f.obj_opt_bon_find_periode.Checked = False
                 f.Obj_Bt_Bouton.PerformClick()
             End Sub)
        ' The tags are sorted before comparing, so the list's own order is not checked here.
        Assert.Equal({"BON2001", "BON2002", "BON2003", "BON2004"}, tags().OrderBy(Function(t) t))
        Assert.Equal("4 bons trouvés avec ses critères de recherche.", b.FORM.Obj_Eti_Info.Text)

        ' Half an hour after the last download, the list is downloaded again.
        b.Bon("BON2005", Date.Today.AddMonths(-1), 0)
        b.Ui(Sub()
                 b.MOTEUR.BONS.Timer_Synchronisation = DateAndTime.Timer - 1801
                 f.Obj_Bt_Bouton.PerformClick()
             End Sub)
        Assert.Contains("BON2005", tags())

        ' The state list ticks its criterion; the tab click filters and shows again.
        b.Ui(Sub()
                 f.obj_opt_bon_find_tag.Checked = False
                 f.Obj_Liste_Etat.SelectedIndex = 0
                 f.obj_opt_bon_find_etat.Checked = False
                 f.Obj_Liste_Etat.SelectedIndex = 2
             End Sub)
        ' The tab's click handler, called by reflection, filters the already downloaded rows
        ' without the search button.
        b.Appeler(f, "BONS_TabControl1_Click", f.BONS_Obj_Onglets, EventArgs.Empty)
        ' State index 2 keeps the voucher bought long ago and drops the valid one and the used
        ' one.
        Assert.Contains("BON2003", tags())
        Assert.DoesNotContain("BON2001", tags())
        Assert.DoesNotContain("BON2002", tags())

        b.Ui(Sub()
                 f.obj_opt_bon_find_etat.Checked = False
                 ' A one-day period starting on BON2003's purchase date, with the state criterion
                 ' off, leaves only that voucher.
                 f.Obj_Zt_DateA.Value = New Date(2024, 6, 10)
                 f.Obj_ZT_DateE.Value = New Date(2024, 6, 11)
                 f.Obj_Bt_Bouton.PerformClick()
             End Sub)
        Assert.Equal({"BON2003"}, tags())

        b.Ui(Sub()
                 f.obj_opt_bon_find_periode.Checked = False
                 f.Obj_Bt_Bouton.PerformClick()
             End Sub)
        ' A click on column 1 sorts the tag column in ascending order, ignoring case.
        b.Appeler(f, "Obj_Liste_Bons_ColumnClick", f.Obj_Liste_Bons, New ColumnClickEventArgs(1))
        Assert.Equal(tags().OrderBy(Function(t) t, StringComparer.OrdinalIgnoreCase), tags())
        b.Appeler(f, "BONS_Obj_Liste_SizeChanged", f.Obj_Liste_Bons, EventArgs.Empty)
        Assert.Equal(95, f.Obj_Liste_Bons.Columns(2).Width)
        ' Column 1 gets 100 of every 250 pixels beyond 305; for example, a list 555 wide gives it
        ' 100.
        Assert.Equal(CInt(100 * (f.Obj_Liste_Bons.Width - 305) / 250), f.Obj_Liste_Bons.Columns(1).Width)

        b.Ui(Sub() f.Obj_Liste_Bons.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "BON2001").Selected = True)
        ' A double click on the selected row opens that voucher on the second tab with its tag
        ' filled in.
        b.Appeler(f, "BONS_Obj_Liste_Actifs_DoubleClick", f.Obj_Liste_Bons, EventArgs.Empty)
        Assert.Equal(1, f.BONS_Obj_Onglets.SelectedIndex)
        Assert.Equal("BON2001", f.BONS_Obj_Zt_TagCode.Text)
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Commentaires_Du_Bon()
        Dim b = Banc.Demarrer()
        b.Bon("BON2101", Date.Today.AddMonths(-1), 0)
        Dim f = b.MOTEUR.BONS.FORM
        Dim lignes = Function() f.Obj_Liste_Informations.Items.Cast(Of ListViewItem).ToList()
        b.Ui(Sub()
                 b.MOTEUR.Afficher_Mode(1)
                 ' Loading the voucher first gives the new comment BON2101 as its id_categorie.
                 b.MOTEUR.BONS.JSON_GET_ID("BON2101", True, False)
                 f.BONS_Obj_Onglets.SelectedIndex = 1
                 f.Obj_Zt_Commentaire_Ajouter.Text = "Offert par Paul"
                 f.Obj_Bt_Ajouter.PerformClick()
             End Sub)
        ' The comment, and above it the voucher's latest comment.
        Assert.Equal({"Offert par Paul", "Offert par Paul"}, lignes().Select(Function(l) l.SubItems(2).Text))
        Assert.Equal(1, b.Serveur.Commentaires.Single(Function(c) c("description").ToString() = "Offert par Paul")("categorie").ToObject(Of Integer))

        b.Ui(Sub() lignes().First(Function(l) l.Tag.ToString() <> "").Selected = True)
        b.Appeler(f, "SupprimerCeCommentaireToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Empty(lignes())

        ' Shown or hidden by the menu; both unticked brings the comments back.
        b.Ui(Sub() f.AffichercommentairesToolStripMenuItem.PerformClick())
        Assert.False(f.AffichercommentairesToolStripMenuItem.Checked)
        b.Ui(Sub() f.AffichermodificationToolStripMenuItem.PerformClick())
        Assert.True(f.AffichercommentairesToolStripMenuItem.Checked)
        b.Ui(Sub() f.AffichermodificationToolStripMenuItem.PerformClick())
        Assert.True(f.AffichermodificationToolStripMenuItem.Checked)
        Assert.Empty(b.Erreurs())
    End Sub

End Class
