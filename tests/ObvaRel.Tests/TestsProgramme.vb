Imports System.ComponentModel
Imports System.IO
Imports ObvaRel

''' <summary>
''' Jobs 1 to 7 and 22: the start and its licence check, the views and the loading panel,
''' refresh, the toolbar, the version label, the display preferences, the history.
''' </summary>
Public Class TestsProgramme

    ''' <summary>
    ''' Both licence checks return False, and each adds one message: the first message, at index 0,
    ''' reports the registration and the second, at index 1, reports the inactive site. The access
    ''' list holds exactly one entry after the two checks.
    ''' </summary>
    <Fact>
    Public Sub Demarrage_Sur_Les_Clients_Puis_Licence_Refusee()
        Dim b = Banc.Demarrer()
        ' The start state is compared as one semicolon-joined string, so any change in the order
        ' or number of its four fields breaks this check.
        Assert.Equal("Clients;True;BSAB;False", b.Etat_Au_Demarrage)

        ' The first check registers the site, inactive; the next finds it inactive.
        Assert.False(b.Ui(Function() b.MOTEUR.Controle_Acces()))
        Assert.StartsWith("Votre site Renrerio vient d'être enregistré", b.Messages(0))
        Assert.EndsWith("IP SITE : 127.0.0.1", b.Messages(0))
        Assert.False(b.Ui(Function() b.MOTEUR.Controle_Acces()))
        Assert.StartsWith("Votre site n'est pas activé.", b.Messages(1))
        Assert.Equal({"127.0.0.1"}, b.Serveur.Acces)
        ' The form title gets no bracketed suffix while the licence is refused.
        Assert.DoesNotContain("(", b.FORM.Text)
    End Sub

    <Fact>
    Public Sub Les_Quatre_Vues_Et_Le_Panneau_De_Chargement()
        Dim b = Banc.Demarrer()
        Dim m = b.MOTEUR
        ' cadres reads the four frame visibilities on the UI thread in a fixed order: clients,
        ' vouchers, history, body care. Each expected array therefore has a single True at the
        ' index of the shown view.
        Dim cadres = Function() b.Ui(Function() {m.CLIENTS.FORM.Obj_Cadre_Clients.Visible, m.BONS.FORM.Obj_Cadre_Bons.Visible, m.HISTORIQUE.Obj_Cadre_Historique.Visible, m.CORPS.FORM.Obj_Cadre_Corps.Visible})

        b.Ui(Sub() b.FORM.Obj_Bt_Select_Bons.PerformClick())
        Assert.Equal({False, True, False, False}, cadres())
        ' The selected view's button turns gray while the other buttons go transparent.
        Assert.Equal(Color.Gray, b.FORM.Obj_Bt_Select_Bons.BackColor)
        Assert.Equal(Color.Transparent, b.FORM.Obj_Bt_Select_Clients.BackColor)
        ' The history and body-care buttons call the server behind the loading panel.
        b.Ui(Sub() b.FORM.Obj_Bt_Select_Historique.PerformClick())
        Assert.Equal({False, False, True, False}, cadres())
        b.Ui(Sub() b.FORM.Obj_Bt_Select_Corps.PerformClick())
        Assert.Equal({False, False, False, True}, cadres())
        ' Once the server-backed views have loaded, the panel is hidden again and the menu is
        ' usable.
        Assert.False(b.FORM.Obj_Panneau_Chargement.Visible)
        Assert.True(b.FORM.Obj_Menu.Enabled)

        ' Montrer_Chargement hides every frame, shows the panel and disables the menu until
        ' Cacher_Chargement runs. The test pairs both calls with the same label.
        b.Ui(Sub() m.Montrer_Chargement("essai"))
        Assert.Equal({False, False, False, False}, cadres())
        Assert.True(b.FORM.Obj_Panneau_Chargement.Visible)
        Assert.False(b.FORM.Obj_Menu.Enabled)
        b.Ui(Sub() m.Cacher_Chargement("essai"))
        ' Hiding the panel restores the body-care frame, which was the view shown before the
        ' panel.
        Assert.Equal({False, False, False, True}, cadres())

        b.Ui(Sub() b.FORM.Obj_Bt_Select_Clients.PerformClick())
        Assert.Equal({True, False, False, False}, cadres())
        ' No error may be recorded anywhere in the sequence of view switches.
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Raffraichir_Selon_La_Vue_Et_L_Onglet()
        Dim b = Banc.Demarrer()
        Dim m = b.MOTEUR
        ' The client's dates bracket today, from one month back to eleven months ahead, so it is
        ' active.
        b.Client("BSAB3001", Date.Today.AddMonths(-1), Date.Today.AddMonths(11), "ANT12-ACTIF", "RAFRAICHI")
        b.Ui(Sub()
                 m.Afficher_Mode(0)
                 m.CLIENTS.FORM.CLIENTS_Obj_Onglets.SelectedIndex = 2
                 ' The second click must not duplicate the client: Assert.Single checks that it
                 ' appears in exactly one row across the active and inactive lists.
                 b.FORM.Obj_Icone_Raffraichir.PerformClick()
                 b.FORM.Obj_Icone_Raffraichir.PerformClick()
             End Sub)
        Dim lignes = m.CLIENTS.FORM.Obj_Liste_Clients_Actifs.Items.Cast(Of ListViewItem).Concat(m.CLIENTS.FORM.Obj_Liste_Clients_Inactifs.Items.Cast(Of ListViewItem)).ToList()
        Assert.Single(lignes, Function(l) l.SubItems(1).Text = "BSAB3001")
        ' The info label counts active and inactive rows together.
        Assert.StartsWith(lignes.Count & " clients enregistrés.", b.FORM.Obj_Eti_Info.Text)

        b.Bon("BON3001", Date.Today.AddMonths(-1), 0)
        b.Ui(Sub()
                 m.Afficher_Mode(1)
                 m.BONS.FORM.BONS_Obj_Onglets.SelectedIndex = 2
                 b.FORM.Obj_Icone_Raffraichir.PerformClick()
             End Sub)
        Assert.Contains(m.BONS.LISTE, Function(bon) bon.Tag = "BON3001")
        ' The voucher count on the label matches the server's voucher store, not only the rows
        ' shown.
        Assert.StartsWith(b.Serveur.Bons.Count & " bons enregistrés.", b.FORM.Obj_Eti_Info.Text)

        b.Ui(Sub()
                 m.Afficher_Mode(2)
                 b.FORM.Obj_Icone_Raffraichir.PerformClick()
             End Sub)
        ' The history list shows one row per server log.
        Assert.Equal(b.Serveur.Logs.Count, m.HISTORIQUE.Obj_Liste_Historique.Items.Count)

        ' The body-care record goes straight into the server store as JSON, with every field a
        ' string except id. After the refresh, the list's first column must show 900.
        b.Serveur.Corps.Add(Newtonsoft.Json.Linq.JObject.FromObject(New With {.id = 900, .date_creation = "2026-12-01 10:00:00", .nom_prenom = "RAFRAICHIE", .liste_soins = "",
                                                                            .nb_seances = "0", .paiements = "", .programme = "", .commentaires = "", .donnees_seances = "", .donnees_produits = ""}))
        b.Ui(Sub()
                 m.Afficher_Mode(3)
                 b.FORM.Obj_Icone_Raffraichir.PerformClick()
             End Sub)
        Assert.Contains(m.CORPS.FORM.Obj_Liste_Corps.Items.Cast(Of ListViewItem), Function(l) l.Text = "900")
        Assert.Empty(b.Erreurs())
    End Sub

    <Fact>
    Public Sub Barre_D_Outils_Nouveau_Client_Bon_Et_Soin()
        Dim b = Banc.Demarrer()
        Dim m = b.MOTEUR
        b.Ui(Sub()
                 ' A full code is typed first so the test can see the new-client command reset the
                 ' field to the bare prefix.
                 m.CLIENTS.FORM.CLIENTS_Obj_Zt_TagCode.Text = "BSAB4001"
                 m.Afficher_Mode(1)
                 ' The new-client button works from another view: it switches to Clients, selects
                 ' tab 1 and puts the add button into its verify step.
                 b.FORM.CLIENTS_Obj_Icone_AjouterClient.PerformClick()
             End Sub)
        Assert.Equal(CL_Moteur.ENUM_Mode.Clients, m.Mode_Selection)
        Assert.Equal(1, m.CLIENTS.FORM.CLIENTS_Obj_Onglets.SelectedIndex)
        Assert.Equal("Client", m.CLIENTS.FORM.CLIENTS_Obj_Onglets.TabPages(1).Text)
        Assert.Equal("BSAB", m.CLIENTS.FORM.CLIENTS_Obj_Zt_TagCode.Text)
        Assert.Equal("&Vérifier", m.CLIENTS.FORM.CLIENTS_Obj_Bt_Ajouter_Modifier.Text)

        b.Ui(Sub()
                 m.BONS.FORM.BONS_Obj_Zt_TagCode.Text = "BON4001"
                 b.FORM.BONS_Obj_Icone_AjouterClient.PerformClick()
             End Sub)
        Assert.Equal(CL_Moteur.ENUM_Mode.Bons, m.Mode_Selection)
        Assert.Equal("Bon", m.BONS.FORM.BONS_Obj_Onglets.TabPages(1).Text)
        ' Unlike the client prefix, the voucher tag field is emptied completely.
        Assert.Equal("", m.BONS.FORM.BONS_Obj_Zt_TagCode.Text)
        Assert.Equal("&Vérifier", m.BONS.FORM.BONS_Obj_Bt_Ajouter_Modifier.Text)

        b.Ui(Sub()
                 ' A name is typed first so the test can show that a new body-care sheet clears
                 ' it.
                 m.CORPS.FORM.Obj_Zt_NomPrenom.Text = "ANCIENNE"
                 b.FORM.BONS_Obj_Icone_AjouterCorps.PerformClick()
             End Sub)
        Assert.Equal(CL_Moteur.ENUM_Mode.Corps, m.Mode_Selection)
        ' idSoin 0 marks a sheet not yet stored, which goes with the button reading Ajouter.
        Assert.Equal(0, m.CORPS.idSoin)
        Assert.Equal("", m.CORPS.FORM.Obj_Zt_NomPrenom.Text)
        Assert.Equal("&Ajouter", m.CORPS.FORM.Obj_Bt_Modifier.Text)
    End Sub

    <Fact>
    Public Sub Etiquette_De_Version_Journal_De_Debogage()
        Dim b = Banc.Demarrer()
        ' The log is deleted first so that the content check below sees only lines written in this
        ' test.
        File.Delete("BS.log")
        b.Ui(Sub() b.FORM.ToolStripLabel4.PerformClick())
        Assert.True(_CL_LOGS._DEBUG)
        Assert.Equal(Color.Red, b.FORM.ToolStripLabel4.ForeColor)
        Assert.Contains("Refonte du programme", b.Messages(0))
        b.Ui(Sub() b.MOTEUR.Afficher_Historique())
        Assert.Contains("[HISTORIQUE][LISTE] - Initialisation", File.ReadAllText("BS.log"))

        b.Ui(Sub() b.FORM.ToolStripLabel4.PerformClick())
        Assert.False(_CL_LOGS._DEBUG)
        ' The size is taken after debug is switched off, so any growth from the next history
        ' display would mean logging still runs.
        Dim taille = New FileInfo("BS.log").Length
        b.Ui(Sub() b.MOTEUR.Afficher_Historique())
        Assert.Equal(taille, New FileInfo("BS.log").Length)
    End Sub

    <Fact>
    Public Sub Preferences_D_Affichage_Enregistrees_A_La_Fermeture()
        Dim b = Banc.Demarrer()
        ' This is the application's shared default settings instance, so the test changes the
        ' stored value. The second half clicks again to put True back.
        Dim reglages = Global.ObvaRel.My.MySettings.Default
        Dim menu = b.MOTEUR.BONS.FORM.AffichermodificationToolStripMenuItem
        Assert.Equal(reglages.CONFIG_BON_Afficher_Log, menu.Checked)

        b.Ui(Sub() menu.PerformClick())
        Assert.False(reglages.CONFIG_BON_Afficher_Log)
        ' FormMain_Closing is invoked by name through Appeler with a fresh CancelEventArgs, since
        ' the form is never really closed.
        b.Appeler(b.FORM, "FormMain_Closing", b.FORM, New CancelEventArgs())
        reglages.Reload()
        Assert.False(reglages.CONFIG_BON_Afficher_Log)

        b.Ui(Sub() menu.PerformClick())
        b.Appeler(b.FORM, "FormMain_Closing", b.FORM, New CancelEventArgs())
        reglages.Reload()
        Assert.True(reglages.CONFIG_BON_Afficher_Log)
    End Sub

    <Fact>
    Public Sub Historique_Liste_Tri_Et_Colonnes()
        Dim b = Banc.Demarrer()
        Dim h = b.MOTEUR.HISTORIQUE
        For Each c In {"CLIENT", "BON"}
            ' Each entry is inserted at index 0, so BON, inserted last, ends up first. Row 0 of
            ' the list must carry the description of the server's first log.
            b.Serveur.Logs.Insert(0, Newtonsoft.Json.Linq.JObject.FromObject(New With {.date_creation = "01/12/2026 10:00:00", .categorie = c, .description = "Ajout", .ip = "127.0.0.1"}))
        Next
        b.Ui(Sub() b.FORM.Obj_Bt_Select_Historique.PerformClick())
        Assert.Equal(b.Serveur.Logs.Count, h.Obj_Liste_Historique.Items.Count)
        Assert.Equal(b.Serveur.Logs(0)("description").ToString(), h.Obj_Liste_Historique.Items(0).SubItems(3).Text)

        ' Clicking column 2, the category, sorts it ascending without regard to case. This is
        ' checked against an OrdinalIgnoreCase ordering of the same texts.
        b.Appeler(h, "HISTORIQUE_Obj_Liste_ColumnClick", h.Obj_Liste_Historique, New ColumnClickEventArgs(2))
        Dim categories = h.Obj_Liste_Historique.Items.Cast(Of ListViewItem).Select(Function(l) l.SubItems(2).Text).ToList()
        Assert.Equal(categories.OrderBy(Function(c) c, StringComparer.OrdinalIgnoreCase), categories)

        ' Resizing fixes column 1 at 120 and gives column 3 the width beyond 335, scaled by
        ' 300/320. For example, a 655-pixel list gives (655 − 335) × 300 / 320 = 300.
        b.Appeler(h, "Obj_Liste_Historique_SizeChanged", h.Obj_Liste_Historique, EventArgs.Empty)
        Assert.Equal(120, h.Obj_Liste_Historique.Columns(1).Width)
        Assert.Equal(CInt(300 * (h.Obj_Liste_Historique.Width - 335) / 320), h.Obj_Liste_Historique.Columns(3).Width)

        ' With the service out of reach, the loading panel goes and the menu comes back.
        b.Sans_Service(Sub() b.Ui(Sub() b.FORM.Obj_Bt_Select_Historique.PerformClick()))
        Assert.False(b.FORM.Obj_Panneau_Chargement.Visible)
        Assert.True(b.FORM.Obj_Menu.Enabled)
    End Sub

End Class
