Imports System.Diagnostics
Imports System.IO
Imports ObvaRel

''' <summary>
''' Jobs 8 to 16: the subscription cards, through Form_Clients and CL_CLIENTS.
''' </summary>
Public Class TestsClients

    ''' <summary>
    ''' Opens a card the way a user does: mode 0, first tab, the tag typed into the code field, a
    ''' click on Vérifier, then tab 1, where the fetched card is shown. It returns the single form
    ''' held by b.MOTEUR.CLIENTS.FORM, so later calls reuse the same instance, and callers may drop
    ''' the return value and keep their earlier f.
    ''' </summary>
    Private Shared Function Ouvrir(b As Banc, tag As String) As Form_Clients
        Dim f = b.MOTEUR.CLIENTS.FORM
        b.Ui(Sub()
                 b.MOTEUR.Afficher_Mode(0)
                 f.CLIENTS_Obj_Onglets.SelectedIndex = 0
                 f.CLIENTS_Obj_Zt_Code.Text = tag
                 ' Vérifier runs while tab 0 is selected; only afterwards does the card tab come
                 ' forward for the assertions to read.
                 f.CLIENTS_Obj_Bt_Verifier.PerformClick()
                 f.CLIENTS_Obj_Onglets.SelectedIndex = 1
             End Sub)
        Return f
    End Function

    <Fact>
    Public Sub Scanner_Une_Carte()
        Dim b = Banc.Demarrer()
        ' Three cards, one for each state. The first has current dates and ANT12-ACTIF. The second
        ' ended a year ago. The third has current dates but ANT12-INACTIF. They are expected to
        ' read Valide, Expiré and Suspendu, so the system suffix alone decides suspension.
        b.Client("BSAB8001", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "VALIDE")
        b.Client("BSAB8002", Date.Today.AddYears(-2), Date.Today.AddYears(-1), "ANT12-ACTIF")
        b.Client("BSAB8003", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-INACTIF")
        Dim f = Ouvrir(b, "BSAB8001")
        Assert.Equal("Abonnement Valide", f.CLIENTS_Obj_Eti_Etat_Abonnement.Text)
        ' The expected identity text keeps a trailing space after the name given to b.Client, so
        ' any change in how this label is joined breaks the assertion.
        Assert.Equal("VALIDE ", f.CLIENTS_Obj_Eti_Identité.Text)
        Assert.Equal("BSAB8001", f.CLIENTS_Obj_Zt_TagCode.Text)
        ' One button plays both roles: "&Modifier Client" once a known card is loaded, "&Vérifier"
        ' for an unknown tag, as checked further down.
        Assert.Equal("&Modifier Client", f.CLIENTS_Obj_Bt_Ajouter_Modifier.Text)
        ' The ANT12 prefix of the stored system value ticks the matching option.
        Assert.True(f.CLIENTS_Obj_Opt_ANT12.Checked)

        ' Enter in the code field does what Vérifier does.
        b.Ui(Sub() f.CLIENTS_Obj_Zt_Code.Text = "BSAB8002")
        ' The tag is set in an earlier call, so the KeyDown handler reads the new code when Enter
        ' arrives.
        b.Appeler(f, "Obj_Zt_Code_KeyDown", f.CLIENTS_Obj_Zt_Code, New KeyEventArgs(Keys.Enter))
        Assert.Equal("Abonnement Expiré", f.CLIENTS_Obj_Eti_Etat_Abonnement.Text)
        ' The returned form is ignored; f is already the same instance.
        Ouvrir(b, "BSAB8003")
        Assert.Equal("Abonnement Suspendu", f.CLIENTS_Obj_Eti_Etat_Abonnement.Text)

        ' An unknown tag still lands in TagCode, ready for a creation, and the button falls back
        ' to Vérifier.
        Ouvrir(b, "BSAB8999")
        Assert.Equal("Aucun Abonnement", f.CLIENTS_Obj_Eti_Etat_Abonnement.Text)
        Assert.Equal("BSAB8999", f.CLIENTS_Obj_Zt_TagCode.Text)
        Assert.Equal("&Vérifier", f.CLIENTS_Obj_Bt_Ajouter_Modifier.Text)
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Creer_Un_Client()
        Dim b = Banc.Demarrer()
        Dim f = b.MOTEUR.CLIENTS.FORM
        b.Ui(Sub()
                 ' The add icon sits on the main form b.FORM, but it prepares the clients form f
                 ' for a new card.
                 b.FORM.CLIENTS_Obj_Icone_AjouterClient.PerformClick()
                 ' Two rejected tags in a row. "BSAB12" has a valid prefix but gets the
                 ' invalid-tag message. "XXXX9001" has the usual length but the wrong prefix.
                 ' Neither gets past Vérifier.
                 f.CLIENTS_Obj_Zt_TagCode.Text = "BSAB12"
                 f.CLIENTS_Obj_Bt_Ajouter_Modifier.PerformClick()
                 f.CLIENTS_Obj_Zt_TagCode.Text = "XXXX9001"
                 f.CLIENTS_Obj_Bt_Ajouter_Modifier.PerformClick()
             End Sub)
        ' b.Messages is read by index, so the two rejections must appear in the order they were
        ' shown.
        Assert.StartsWith("Le tag est invalide", b.Messages(0))
        Assert.Equal("Le tag doit commencer par BSAB ou BSFUL !", b.Messages(1))
        Assert.Equal("&Vérifier", f.CLIENTS_Obj_Bt_Ajouter_Modifier.Text)

        b.Ui(Sub()
                 f.CLIENTS_Obj_Zt_TagCode.Text = "BSAB9001"
                 f.CLIENTS_Obj_Zt_Nom.Text = "dupont"
                 f.CLIENTS_Obj_Zt_Prénom.Text = "marie"
                 f.CLIENTS_Obj_Opt_ANT6.Checked = True
                 f.CLIENTS_Obj_Bt_Ajouter_Modifier.PerformClick()
             End Sub)
        ' A valid, unused tag turns Vérifier into "&Ajouter Client" and locks TagCode, so the tag
        ' that was checked is the one that gets added.
        Assert.Equal("&Ajouter Client", f.CLIENTS_Obj_Bt_Ajouter_Modifier.Text)
        Assert.False(f.CLIENTS_Obj_Zt_TagCode.Enabled)
        ' The second click, in Ajouter mode, writes the card to the server.
        b.Ui(Sub() f.CLIENTS_Obj_Bt_Ajouter_Modifier.PerformClick())
        Assert.Contains("Le client a bien été ajouté.", b.Messages)
        Dim ligne = b.Serveur.Clients.Single(Function(c) c("id").ToString() = "BSAB9001")
        ' The surname is stored upper-cased ("dupont" becomes "DUPONT"), and the system is the
        ' ticked option plus "-ACTIF".
        Assert.Equal("DUPONT", ligne("nom").ToString())
        Assert.Equal("ANT6-ACTIF", ligne("systeme").ToString())
        ' After the add, the card stays open in Modifier mode with the tag still locked.
        Assert.Equal("&Modifier Client", f.CLIENTS_Obj_Bt_Ajouter_Modifier.Text)
        Assert.False(f.CLIENTS_Obj_Zt_TagCode.Enabled)

        ' A tag already used names its holder.
        b.Ui(Sub()
                 b.FORM.CLIENTS_Obj_Icone_AjouterClient.PerformClick()
                 f.CLIENTS_Obj_Zt_TagCode.Text = "BSAB9001"
                 f.CLIENTS_Obj_Bt_Ajouter_Modifier.PerformClick()
             End Sub)
        ' The duplicate message names the holder with both surname and first name upper-cased,
        ' though the first name was typed in lower case.
        Assert.Equal("Le numéro de carte (TagCode) est déjà utilisé par un autre client (DUPONT MARIE).", b.Messages.Last())
        ' Exactly one server row keeps the tag, so the refused add wrote nothing.
        Assert.Single(b.Serveur.Clients, Function(c) c("id").ToString() = "BSAB9001")
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Modifier_Un_Client()
        Dim b = Banc.Demarrer()
        b.Client("BSAB1001", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "ANCIEN")
        Dim f = Ouvrir(b, "BSAB1001")
        b.Ui(Sub()
                 f.CLIENTS_Obj_Zt_Nom.Text = "nouveau"
                 ' With the button in Modifier mode, one click saves the changed name.
                 f.CLIENTS_Obj_Bt_Ajouter_Modifier.PerformClick()
             End Sub)
        Assert.Contains("Les données du client ont bien été modifiées.", b.Messages)
        ' The saved name is upper-cased, as on creation.
        Assert.Equal("NOUVEAU", b.Serveur.Clients.Single(Function(c) c("id").ToString() = "BSAB1001")("nom").ToString())
        ' The reload shows the service's modification row.
        Assert.Contains(f.Obj_Liste_Commentaire.Items.Cast(Of ListViewItem), Function(l) l.SubItems(2).Text.Contains("nom ANCIEN -> NOUVEAU"))
        ' The form is reloaded after the save and shows the stored upper-case value, not the typed
        ' one.
        Assert.Equal("NOUVEAU", f.CLIENTS_Obj_Zt_Nom.Text)
        ' The loading panel must be hidden once the save and reload end.
        Assert.False(b.FORM.Obj_Panneau_Chargement.Visible)
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Type_D_Abonnement_Dates_Et_Validite()
        Dim b = Banc.Demarrer()
        Dim f = b.MOTEUR.CLIENTS.FORM
        ' A fixed purchase date makes every expected expiry exact.
        Dim achat As New Date(2026, 3, 15)
        b.Ui(Sub()
                 b.FORM.CLIENTS_Obj_Icone_AjouterClient.PerformClick()
                 f.CLIENTS_Obj_Zt_DateA.Value = achat
                 f.CLIENTS_Obj_Opt_ANT12.Checked = True
             End Sub)
        ' ANT12 gives purchase plus 13 months: the 15th of March becomes the 15th of April a year
        ' later.
        Assert.Equal(achat.AddMonths(13), f.CLIENTS_Obj_Zt_DateE.Value.Date)
        Assert.True(f.CLIENTS_Obj_Zt_DateE.Visible)
        b.Ui(Sub()
                 ' Passing through PLV before ANT6 makes ANT6 a real change of option. ANT6 then
                 ' gives purchase plus 6 months.
                 f.CLIENTS_Obj_Opt_PLV.Checked = True
                 f.CLIENTS_Obj_Opt_ANT6.Checked = True
             End Sub)
        Assert.Equal(achat.AddMonths(6), f.CLIENTS_Obj_Zt_DateE.Value.Date)
        ' While the form loads (formulairePret False) the handlers stay inactive.
        b.Ui(Sub()
                 b.MOTEUR.formulairePret = False
                 f.CLIENTS_Obj_Opt_ANT12.Checked = True
                 b.MOTEUR.formulairePret = True
             End Sub)
        ' The ANT12 tick made while formulairePret was False left the 6-month expiry in place.
        Assert.Equal(achat.AddMonths(6), f.CLIENTS_Obj_Zt_DateE.Value.Date)
        ' ANT6 is ticked again so the option agrees with the date shown before the next step.
        b.Ui(Sub() f.CLIENTS_Obj_Opt_ANT6.Checked = True)
        ' A new start date moves the expiry with it.
        b.Ui(Sub() f.CLIENTS_Obj_Zt_DateA.Value = achat.AddDays(1))
        ' The expiry follows the start date: one day later plus 6 months gives the 16th of
        ' September.
        Assert.Equal(achat.AddDays(1).AddMonths(6), f.CLIENTS_Obj_Zt_DateE.Value.Date)
        b.Ui(Sub()
                 f.CLIENTS_Obj_Opt_PLV.Checked = True
                 f.CLIENTS_Obj_Opt_PART.Checked = True
             End Sub)
        ' PART ends on 31 December of the current year, taken from Date.Today, whatever the
        ' purchase date.
        Assert.Equal(New Date(Date.Today.Year, 12, 31), f.CLIENTS_Obj_Zt_DateE.Value.Date)

        ' PLV hides the expiry; a payment default and an inactive account are named.
        b.Ui(Sub() f.CLIENTS_Obj_Opt_PLV.Checked = True)
        Assert.False(f.CLIENTS_Obj_Zt_DateE.Visible)
        b.Ui(Sub()
                 f.CLIENTS_Obj_Defaut_Paiement.Checked = True
                 f.CLIENTS_Obj_Actif.Checked = False
             End Sub)
        ' Controle_Validite(True) returns strings: index 0 holds "False" or "True", and index 8
        ' holds the reasons joined by ", ".
        Dim resultat = b.Ui(Function() b.MOTEUR.CLIENTS.Controle_Validite(True))
        Assert.Equal("False", resultat(0))
        Assert.Equal("Compte désactivé, Défaut de paiement", resultat(8))
        ' The label lists the same reasons, one per line, in the same order.
        Assert.Equal("Compte désactivé" & vbCrLf & "Défaut de paiement", f.Obj_Eti_Etat_Abonnement_Date.Text)
        ' A click on the icon runs the same check in test mode.
        b.Appeler(f, "CLIENTS_Obj_Icone_Click", f.CLIENTS_Obj_Icone, EventArgs.Empty)
        b.Ui(Sub()
                 f.CLIENTS_Obj_Defaut_Paiement.Checked = False
                 f.CLIENTS_Obj_Actif.Checked = True
             End Sub)
        ' With both flags cleared the card is valid again, even though PLV hides the expiry.
        Assert.Equal("True", b.Ui(Function() b.MOTEUR.CLIENTS.Controle_Validite(True))(0))
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Liste_Des_Clients_Comptes_Tri_Et_Colonnes()
        Dim b = Banc.Demarrer()
        Dim f = b.MOTEUR.CLIENTS.FORM
        ' The third card gets a "!SUPP!" comment, which keeps it out of both lists while it is
        ' still counted as hidden.
        b.Client("BSAB1201", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "ACTIVE")
        b.Client("BSAB1202", Date.Today.AddYears(-2), Date.Today.AddYears(-1), "ANT12-ACTIF", "EXPIREE")
        b.Client("BSAB1203", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "CACHEE")
        b.Commentaire("BSAB1203", "!SUPP!")
        b.Ui(Sub()
                 b.MOTEUR.Afficher_Mode(0)
                 ' Double.MaxValue keeps the tab click from counting half an hour since the last
                 ' download, so the lists come from the first load. The later value of
                 ' DateAndTime.Timer - 1801, 1801 seconds ago, forces a new download.
                 b.MOTEUR.CLIENTS.Timer_Synchronisation = Double.MaxValue
                 f.CLIENTS_Obj_Onglets.SelectedIndex = 2
             End Sub)
        ' The tab handler is named as a string and passed the tab control as sender.
        b.Appeler(f, "CLIENTS_TabControl1_Click", f.CLIENTS_Obj_Onglets, EventArgs.Empty)
        ' Column 1 of each row holds the tag.
        Dim tags = Function(l As ListView) l.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToList()
        Assert.Contains("BSAB1201", tags(f.Obj_Liste_Clients_Actifs))
        Assert.Contains("BSAB1202", tags(f.Obj_Liste_Clients_Inactifs))
        Assert.DoesNotContain("BSAB1203", tags(f.Obj_Liste_Clients_Actifs).Concat(tags(f.Obj_Liste_Clients_Inactifs)))
        Dim valides = f.Obj_Liste_Clients_Actifs.Items.Count, expires = f.Obj_Liste_Clients_Inactifs.Items.Count
        ' Hidden cards are server clients with at least one comment whose id_categorie is their id
        ' and whose description is "!SUPP!".
        Dim caches = b.Serveur.Clients.Where(Function(c) b.Serveur.Commentaires.Any(Function(m) m("id_categorie").ToString() = c("id").ToString() And m("description").ToString() = "!SUPP!")).Count()
        ' Hidden cards stay out of the total. With one valid, one expired and one hidden card the
        ' text reads "2 clients enregistrés. 1 abonnements valides, 1 abonnements expirés, 1
        ' abonnements cachés."
        Assert.Equal((valides + expires) & " clients enregistrés. " & valides & " abonnements valides, " & expires & " abonnements expirés, " & caches & " abonnements cachés.", b.FORM.Obj_Eti_Info.Text)

        ' The first click on column 1 sorts tags ascending without regard to case; a second click
        ' on the same column reverses the order.
        b.Appeler(f, "Obj_Liste_Actifs_ColumnClick", f.Obj_Liste_Clients_Actifs, New ColumnClickEventArgs(1))
        Assert.Equal(tags(f.Obj_Liste_Clients_Actifs).OrderBy(Function(t) t, StringComparer.OrdinalIgnoreCase), tags(f.Obj_Liste_Clients_Actifs))
        b.Appeler(f, "Obj_Liste_Actifs_ColumnClick", f.Obj_Liste_Clients_Actifs, New ColumnClickEventArgs(1))
        Assert.Equal(tags(f.Obj_Liste_Clients_Actifs).OrderByDescending(Function(t) t, StringComparer.OrdinalIgnoreCase), tags(f.Obj_Liste_Clients_Actifs))

        b.Appeler(f, "CLIENTS_Obj_Liste_Clients_SizeChanged", f.Obj_Liste_Clients_Actifs, EventArgs.Empty)
        Assert.Equal(100, f.Obj_Liste_Clients_Actifs.Columns(1).Width)
        ' Column 1 is fixed at 100 pixels, and column 6 takes 300 × (list width − 270) / 510. A
        ' width of 780 gives 300 pixels.
        Assert.Equal(CInt(300 * (f.Obj_Liste_Clients_Actifs.Width - 270) / 510), f.Obj_Liste_Clients_Actifs.Columns(6).Width)

        ' Half an hour after the last download, the list is downloaded again.
        b.Client("BSAB1204", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "NOUVELLE")
        ' 1801 seconds is one second past half an hour, enough for the tab click to download again
        ' and show the new card.
        b.Ui(Sub() b.MOTEUR.CLIENTS.Timer_Synchronisation = DateAndTime.Timer - 1801)
        b.Appeler(f, "CLIENTS_TabControl1_Click", f.CLIENTS_Obj_Onglets, EventArgs.Empty)
        Assert.Contains("BSAB1204", tags(f.Obj_Liste_Clients_Actifs))

        ' A double-click opens the client.
        b.Ui(Sub() f.Obj_Liste_Clients_Actifs.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "BSAB1201").Selected = True)
        ' The double-click loads the selected tag on tab 1, as Vérifier would.
        b.Appeler(f, "Obj_Liste_Clients_DoubleClick", f.Obj_Liste_Clients_Actifs, EventArgs.Empty)
        Assert.Equal(1, f.CLIENTS_Obj_Onglets.SelectedIndex)
        Assert.Equal("BSAB1201", f.CLIENTS_Obj_Zt_TagCode.Text)
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Chercher_Un_Client()
        Dim b = Banc.Demarrer()
        Dim f = b.MOTEUR.CLIENTS.FORM
        b.Client("BSAB1301", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "LEGRAND")
        b.Ui(Sub()
                 b.MOTEUR.CLIENTS.Timer_Synchronisation = Double.MaxValue
                 ' The list is filled directly. The MaxValue timer stops a download from replacing
                 ' it.
                 b.MOTEUR.CLIENTS.Afficher_Liste_Tous_Les_Clients()
                 f.CLIENTS_Obj_Onglets.SelectedIndex = 2
                 ' Tab 2 of the inner tab control holds the search.
                 f.CLIENTS_TabControl2.SelectedIndex = 2
                 f.Obj_Zt_Chercher.Text = "Legrand"
                 f.Obj_Bt_Chercher.PerformClick()
             End Sub)
        Dim trouve = f.Obj_Liste_Chercher.Items.Cast(Of ListViewItem).Single()
        Assert.Equal("BSAB1301", trouve.SubItems(1).Text)
        ' The same row turns LightGreen for "Legrand" and LightCoral for the fragment "egran", so
        ' the colour depends on the search text and not only on the card.
        Assert.Equal(Color.LightGreen, trouve.SubItems(2).BackColor)

        b.Ui(Sub() f.Obj_Zt_Chercher.Text = "egran")
        ' Enter in the search field runs the same search as the button.
        b.Appeler(f, "Obj_Zt_Chercher_KeyDown", f.Obj_Zt_Chercher, New KeyEventArgs(Keys.Enter))
        Assert.Equal(Color.LightCoral, f.Obj_Liste_Chercher.Items.Cast(Of ListViewItem).Single().SubItems(2).BackColor)

        ' Each word, split on spaces or "+", must be found; "/20" is in both dates, "inconnu" nowhere.
        b.Ui(Sub()
                 f.Obj_Zt_Chercher.Text = "legrand bsab13"
                 f.Obj_Bt_Chercher.PerformClick()
             End Sub)
        ' "legrand" matches the name and "bsab13" the tag, so both words hit the one row.
        Assert.Single(f.Obj_Liste_Chercher.Items)
        b.Ui(Sub()
                 f.Obj_Zt_Chercher.Text = "/20+inconnu"
                 f.Obj_Bt_Chercher.PerformClick()
             End Sub)
        ' Every word must match: "/20" alone would keep the row, but "inconnu" drops it.
        Assert.Empty(f.Obj_Liste_Chercher.Items)
    End Sub

    <Fact>
    Public Sub Commentaires_Du_Client()
        Dim b = Banc.Demarrer()
        b.Client("BSAB1401", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "COMMENTE")
        Dim f = Ouvrir(b, "BSAB1401")
        Dim descriptions = Function() f.Obj_Liste_Commentaire.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToList()
        b.Ui(Sub()
                 f.Obj_Zt_Commentaire.Text = "Premier essai"
                 ' The added comment shows at once, and the entry field is cleared.
                 f.Obj_Bt_Ajouter_Commentaire.PerformClick()
             End Sub)
        Assert.Equal({"Premier essai"}, descriptions())
        Assert.Equal("", f.Obj_Zt_Commentaire.Text)

        ' A modification row can't be deleted; a comment can.
        b.Ui(Sub() f.CLIENTS_Obj_Bt_Ajouter_Modifier.PerformClick())
        Assert.Equal(2, descriptions().Count)
        ' Modification rows carry an empty Tag and comments a non-empty one; the deletion check
        ' uses this to refuse the first kind.
        b.Ui(Sub() f.Obj_Liste_Commentaire.Items.Cast(Of ListViewItem).First(Function(i) i.Tag.ToString() = "").Selected = True)
        ' The deletion handler is called with the form itself as sender.
        b.Appeler(f, "SupprimerCeCommentaireToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.StartsWith("Suppression impossible.", b.Messages.Last())
        Assert.Equal(2, descriptions().Count)
        b.Ui(Sub() f.Obj_Liste_Commentaire.Items.Cast(Of ListViewItem).First(Function(i) i.Tag.ToString() <> "").Selected = True)
        b.Appeler(f, "SupprimerCeCommentaireToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.DoesNotContain("Premier essai", descriptions())
        ' Deletion keeps the server row and sets its etat to 0, so Single still finds it.
        Assert.Equal(0, b.Serveur.Commentaires.Single(Function(c) c("description").ToString() = "Premier essai")("etat").ToObject(Of Integer))

        ' The menu hides modifications; both unticked brings the comments back.
        b.Ui(Sub() f.AffichermodificationToolStripMenuItem.PerformClick())
        Assert.Empty(descriptions())
        ' Ticking the comments entry leaves it checked; the list view depends on the state of both
        ' entries.
        b.Ui(Sub() f.AffichercommentairesToolStripMenuItem.PerformClick())
        Assert.True(f.AffichercommentairesToolStripMenuItem.Checked)
        b.Ui(Sub() f.AffichermodificationToolStripMenuItem.PerformClick())
        Assert.Single(descriptions())
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Cadeau_Du_Mois_Et_Historique_Des_Cadeaux()
        Dim b = Banc.Demarrer()
        b.Client("BSAB1501", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "GATEE")
        Dim f = Ouvrir(b, "BSAB1501")
        ' The gift box starts unchecked for a card with no gift this month.
        Assert.False(f.Obj_CLIENTS_Cadeau.Checked)
        b.Appeler(f, "Obj_CLIENTS_Cadeau_Click", f.Obj_CLIENTS_Cadeau, EventArgs.Empty)
        Assert.Contains("Le cadeau a été enregistré.", b.Messages)
        Assert.True(f.Obj_CLIENTS_Cadeau.Checked)
        ' The gift is stored under the month and year in "MM-yyyy" form, so it marks a month and
        ' not a day.
        Assert.Equal(Date.Today.ToString("MM-yyyy"), b.Serveur.Cadeaux.Single(Function(c) c("id_client").ToString() = "BSAB1501")("Date_Utilisation").ToString())

        ' -1 makes the check fail if the dialog action never runs.
        Dim lignes As Integer = -1
        ' The action is registered before the click that opens FormCadeau. It reads the history
        ' count, then closes the dialog.
        b.Au_Dialogue(Of FormCadeau)(Sub(d)
                                         lignes = d.Obj_Liste_Historique.Items.Count
                                         d.Close()
                                     End Sub)
        b.Ui(Sub() f.Obj_Bt_Cado.PerformClick())
        ' The history holds just the gift recorded above.
        Assert.Equal(1, lignes)

        ' No leaves it; Yes on a recorded gift cancels it.
        b.Reponse = MsgBoxResult.No
        b.Appeler(f, "Obj_CLIENTS_Cadeau_Click", f.Obj_CLIENTS_Cadeau, EventArgs.Empty)
        ' With No, the recorded gift stays on the server.
        Assert.Single(b.Serveur.Cadeaux, Function(c) c("id_client").ToString() = "BSAB1501")
        b.Reponse = MsgBoxResult.Yes
        b.Appeler(f, "Obj_CLIENTS_Cadeau_Click", f.Obj_CLIENTS_Cadeau, EventArgs.Empty)
        Assert.Contains("Le cadeau a été annulé.", b.Messages)
        ' With Yes, the recorded gift is cancelled and the box unchecked.
        Assert.False(f.Obj_CLIENTS_Cadeau.Checked)
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Grilles_D_Essai_De_Validite()
        Dim b = Banc.Demarrer()
        Dim sortie As New StringWriter()
        Dim ecoute As New TextWriterTraceListener(sortie)
        ' Trace output is captured in a StringWriter for the whole run of both grids.
        Trace.Listeners.Add(ecoute)
        Try
            b.Ui(Sub() b.MOTEUR.CLIENTS.TEST_Controle_Validite())
            b.Ui(Sub() b.MOTEUR.BONS.TEST_Controle_Validite())
        Finally
            ' The listener is removed in Finally, so a failure in either grid does not leave it
            ' attached for other tests.
            Trace.Listeners.Remove(ecoute)
        End Try
        ' Each grid: a header line, then one line a row (56 client rows, 14 voucher rows).
        Dim lignes = sortie.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("|")).ToList()
        ' Two headers, one per grid, plus 56 client rows and 14 voucher rows make 72 lines.
        Assert.Equal(2 + 56 + 14, lignes.Count)
        Assert.StartsWith("| TEST | RESULTAT | DATE ABONN |", lignes(0))
        Assert.Empty(b.Erreurs())
    End Sub

End Class
