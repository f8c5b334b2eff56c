' Manages body-treatment records. Every record fetched from the server is kept in LISTE_FICHES,
' keyed by server id, with key 0 reserved for the unsaved record being edited; idSoin names the
' record the form currently shows. Records arrive through Recuperer_Liste_Des_Fiches_Corps or
' Selection_Fiche_Soins, and Traitement_Donnes_Fiche turns each returned row into a Cl_FicheCorps
' by parsing its delimited session and product strings. JSON_Prepare reads the form and the
' current record back into that same flat format for JSON_INSERT and JSON_UPDATE. Sessions are
' also placed on four body images: clicks are scaled to bitmap pixels, matched against existing
' sessions or turned into new ones, and Redessine repaints the circles on a copy of the template
' bitmap.
Imports System.Reflection

Public Class Cl_Corps
    Dim FORM_MAIN As FormMain
    Dim MOTEUR As CL_Moteur
    Public FORM As Form_Corps
    ''' <summary>
    ''' Reset to False whenever a record is blanked or loaded from the server.
    ''' </summary>
    Public modification = False
    ''' <summary>
    ''' Key into LISTE_FICHES for the record on screen; 0 means the unsaved record in slot 0.
    ''' </summary>
    Public idSoin As Integer = 0
    ''' <summary>
    ''' Held True while the form's fields are being set from code, and lowered once they are all
    ''' filled.
    ''' </summary>
    Public verrou_interface As Boolean = False
    ''' <summary>
    ''' Unmarked template for the body images; Redessine draws on a fresh clone each time, so this
    ''' copy never gets circles on it.
    ''' </summary>
    Public modele As Drawing.Bitmap = My.Resources.modele1.Clone()

    ''' <summary>
    ''' Action_Image does nothing while this is Nothing.
    ''' </summary>
    Public mouse As MouseEventArgs
    ''' <summary>
    ''' Keyed by server id. Key 0 holds the record not yet inserted; only ids above 0 are shown in
    ''' the list view.
    ''' </summary>
    Public LISTE_FICHES As New Dictionary(Of Integer, Cl_FicheCorps)
    ''' <summary>
    ''' LISTE_REGLAGES, LISTE_OPERATEURS and LISTE_PRODUITS collect distinct values across every
    ''' record parsed since the last full reload, not per record.
    ''' </summary>
    Public LISTE_REGLAGES As New List(Of String)
    Public LISTE_OPERATEURS As New List(Of String)
    Public LISTE_PRODUITS As New List(Of String)


    Sub New(ByRef _m As CL_Moteur, ByRef _f As FormMain)
        FORM_MAIN = _f
        MOTEUR = _m
        FORM = New Form_Corps(_m)
        ' The form's frame is hosted in the main window's right-hand panel, so the two forms share
        ' one window.
        FORM_MAIN.Obj_Conteneur_Principal.Panel2.Controls.Add(FORM.Obj_Cadre_Corps)
        ' Blanking the form here also creates LISTE_FICHES(0), which every method indexing
        ' LISTE_FICHES(idSoin) needs before it runs.
        Nouvelle_Fiche_Soins()
    End Sub

    Sub Nouvelle_Fiche_Soins()
        With FORM
            verrou_interface = True
            ' The Tag keeps the full string from Conv_Date_To_Sql, which is what gets sent to the
            ' server; the Text shows only its first ten characters.
            .Obj_Zt_Date_Creation.Tag = Conv_Date_To_Sql(DateTime.Now)
            .Obj_Zt_Date_Creation.Text = Mid(Conv_Date_To_Sql(DateTime.Now), 1, 10)
            .Obj_Zt_NomPrenom.Text = ""
            .Obj_Coche_Soins_LP.Checked = False
            .Obj_Coche_Soins_CAV.Checked = False
            .Obj_Coche_Soins_MYA.Checked = False
            .Obj_Coche_Soins_CRYO.Checked = False
            .Obj_Coche_Soins_HIFU.Checked = False
            .Obj_Coche_Soins_MASS.Checked = False
            .Obj_Coche_Soins_PRES.Checked = False
            .Obj_Option_Forfait.Checked = False
            .Obj_Option_Seance.Checked = False
            .Obj_Coche_Paiement_CB.Checked = False
            .Obj_Coche_Paiement_ESP.Checked = False
            .Obj_Coche_Paiement_CHE.Checked = False
            .Obj_Coche_Paiement_CHE3.Checked = False
            .Obj_Zt_NbSeances.Text = "0"
            .Obj_Zt_Programme.Text = ""
            .Obj_Zt_Commentaire.Text = ""
            .Obj_Liste_Seances.Items.Clear()
            .Obj_Liste_Produits.Items.Clear()
            .Obj_Date_Versement2.Value = DateTime.Now
            .Obj_Date_Versement3.Value = DateTime.Now
            .Obj_Bt_Modifier.Text = "&Ajouter"
            .Obj_Bt_Modifier.Enabled = False
            idSoin = 0
            .Obj_Eti_Index.Text = "0"
            .Obj_Onglets_Corps.SelectedIndex = 1
            ' Replaces any unsaved slot-0 record, so sessions and products added before saving are
            ' discarded.
            LISTE_FICHES(0) = New Cl_FicheCorps()
            verrou_interface = False
            modification = False
        End With
    End Sub

    Private Function JSON_Prepare(ByVal _operation As String) As Dictionary(Of String, Object)
        Dim value As New Dictionary(Of String, Object)
        value.Add("CD", "ACCESS_CODE_PLACEHOLDER")
        value.Add("Methode", _operation)
        With FORM
            ' MODE LISTE DES SOINS
            Dim liste_soins As New List(Of String)
            ' Each checked box contributes its visible Text. Selection_Fiche_Soins later finds
            ' these values again with substring matches on codes such as LP or HIFU.
            For Each item In {.Obj_Coche_Soins_LP, .Obj_Coche_Soins_CAV, .Obj_Coche_Soins_MYA, .Obj_Coche_Soins_CRYO, .Obj_Coche_Soins_HIFU, .Obj_Coche_Soins_MASS, .Obj_Coche_Soins_PRES}
                If item.Checked Then
                    liste_soins.Add(item.Text)
                End If
            Next
            ' MODE LISTE DES PAIEMENTS
            Dim liste_paiements As New List(Of String)
            For Each item In {.Obj_Coche_Paiement_CB, .Obj_Coche_Paiement_ESP, .Obj_Coche_Paiement_CHE, .Obj_Coche_Paiement_CHE3}
                If item.Checked Then
                    liste_paiements.Add(item.Text)
                End If
            Next
            ' The two instalment dates are appended after the payment names. Loading reads them
            ' back as the last two comma-separated elements, so their order matters.
            If .Obj_Coche_Paiement_CHE3.Checked Then
                liste_paiements.Add(.Obj_Date_Versement2.Value.ToShortDateString())
                liste_paiements.Add(.Obj_Date_Versement3.Value.ToShortDateString())
            End If

            value.Add("Date_Creation", .Obj_Zt_Date_Creation.Tag.ToString())
            value.Add("Nom_Prenom", Trim(.Obj_Zt_NomPrenom.Text))
            value.Add("Liste_Soins", String.Join(",", liste_soins))
            value.Add("Nb_Seances", Trim(.Obj_Zt_NbSeances.Text))
            value.Add("Paiements", String.Join(",", liste_paiements))
            value.Add("Programme", Trim(.Obj_Zt_Programme.Text))
            value.Add("Commentaire", Trim(.Obj_Zt_Commentaire.Text))
            ' The label reads either "Index : 12" from Selection_Fiche_Soins or a bare "12" after
            ' an insert. Splitting on ":" and taking the last part gives " 12" or "12", and CInt
            ' turns both into 12. A new record sends 0.
            If Not Trim(.Obj_Eti_Index.Text) = "" Then
                Dim temp = Split(.Obj_Eti_Index.Text, ":")
                value.Add("Id_Soins", CInt(temp.Last()))
            End If


            ' MODE DES SEANCES
            Dim mode_seances As String = ""
            ' Sessions are separated by "|*|" and their fields by "|**|", in the order operator,
            ' date, settings, comment, then "zone,x,y". Traitement_Donnes_Fiche parses exactly
            ' this layout, so a value containing these separators would be split wrongly when read
            ' back. The diameter is not written.
            For Each seance In LISTE_FICHES(idSoin).SEANCES
                If Not mode_seances = "" Then mode_seances += "|*|"
                mode_seances += seance.Operateur + "|**|" + seance.Date_Creation + "|**|" + seance.Reglages + "|**|" + seance.Commentaire + "|**|" &
                    seance.Graph.Zone_Id & "," & seance.Graph.X & "," & seance.Graph.Y
            Next
            value.Add("Donnees_Seances", mode_seances)

            ' MODE DES PRODUITS
            Dim mode_produits As String = ""
            ' Each product is written as id, name, sold flag as 1 or 0, date, operator, using the
            ' same separators as the sessions.
            For Each produit In LISTE_FICHES(idSoin).PRODUITS
                If Not mode_produits = "" Then mode_produits += "|*|"
                mode_produits += produit.Id & "|**|" & produit.Produit & "|**|" & IIf(produit.Vendu = True, "1", "0") & "|**|" & produit.Date_Creation & "|**|" & produit.Operateur
            Next
            value.Add("Donnees_Produits", mode_produits)

        End With
        Return value
    End Function

    Sub JSON_INSERT()
        Try

            MOTEUR.Montrer_Chargement("[SOIN][AJOUTER] - Initialisation")

            With FORM
                Dim value = JSON_Prepare("insert")
                ' The URL is the engine's server address with the page name appended.
                Dim results = HTTP_Requete_JSON(MOTEUR.serveurUrl + "corps_json.php", value)
                ' A count of 1 in RESULTAT means the row was stored, and RESULTAT's index is then
                ' the new server id.
                If results("RESULTAT")("nb") = 1 Then
                    idSoin = results("RESULTAT")("index")
                    ' The slot-0 record is stored again under the new id, so later sessions and
                    ' saves on this record go to its real key.
                    LISTE_FICHES(idSoin) = LISTE_FICHES(0)

                    MsgBox("Le soin a bien été ajouté. #" & idSoin, vbInformation + vbOKOnly, "Renrerio")
                    ' Stored without the "Index : " prefix; JSON_Prepare accepts both forms.
                    .Obj_Eti_Index.Text = idSoin.ToString
                Else
                    MsgBox("Le soin n'a pas été ajouté.", vbCritical + vbOKOnly, "Renrerio")
                End If
            End With

            MOTEUR.Cacher_Chargement("[SOIN][AJOUTER] - Finalisation")
        Catch ex As Exception
            ' Any failure, including a missing RESULTAT key, ends here and the method returns
            ' without a message box.
            DEBUG_EXTRACT(MethodBase.GetCurrentMethod(), ex)
        End Try
    End Sub

    '*****************************************************************************************
    Sub JSON_UPDATE()
        Try

            MOTEUR.Montrer_Chargement("[SOIN][MISE_A_JOUR] - Initialisation")

            With FORM

                Dim value = JSON_Prepare("update")
                Dim results = HTTP_Requete_JSON(MOTEUR.serveurUrl + "corps_json.php", value)
                ' Success is judged on the same RESULTAT count of 1 as an insert; idSoin and the
                ' list are left unchanged either way.
                If results("RESULTAT")("nb") = 1 Then
                    MsgBox("Le soin a bien été mis a jour.", vbInformation + vbOKOnly, "Renrerio")
                Else
                    MsgBox("Le soin n'a pas été mis à jour.", vbCritical + vbOKOnly, "Renrerio")
                End If

            End With
            MOTEUR.Cacher_Chargement("[SOIN][MISE_A_JOUR] - Finalisation")

        Catch ex As Exception
            DEBUG_EXTRACT(MethodBase.GetCurrentMethod(), ex)
        End Try


    End Sub

    '*****************************************************************************************
    Function Traitement_Donnes_Fiche(ByRef client As Object) As Cl_FicheCorps
        Dim fiche As New Cl_FicheCorps

        With fiche
            ' Every column is read with ToString and Trim, so a missing key raises here rather
            ' than producing an empty field.
            .Id = Trim(client("id").ToString())
            .Date_Creation = Trim(client("date_creation").ToString())
            .Nom_Prenom = Trim(client("nom_prenom").ToString())
            .Liste_Soins = Trim(client("liste_soins").ToString())
            .NbSeance = Trim(client("nb_seances").ToString())
            .Paiement = Trim(client("paiements").ToString())
            .Programme = Trim(client("programme").ToString())
            .Commentaire = Trim(client("commentaires").ToString())


            'TRAITEMENT DES DONNES DE DESSIN
            If client("donnees_seances").ToString().Length > 0 Then

                Debug.Print(client("donnees_seances"))
                ' Sessions are renumbered 1, 2, 3 in the order they appear in the string. For
                ' example, "op1|**|d|**|r|**|c|**|2,340,120" gives session 1 on zone 2 at X 340, Y
                ' 120.
                For Each seance In Split(client("donnees_seances"), "|*|")
                    Dim champs = Split(seance, "|**|")
                    If champs.Count > 0 Then
                        Dim operateur = Trim(champs(0))
                        ' Operators and settings are added to the shared lists only when not
                        ' already present, so each value appears once.
                        If Not LISTE_OPERATEURS.Contains(operateur) Then
                            LISTE_OPERATEURS.Add(operateur)
                        End If

                        Dim date_creation = Trim(champs(1))
                        Dim reglages = Trim(champs(2))
                        If Not LISTE_REGLAGES.Contains(reglages) Then
                            LISTE_REGLAGES.Add(reglages)
                        End If
                        Dim commentaire = Trim(champs(3))

                        ' The fifth field must hold three comma-separated integers. Because the
                        ' diameter is not stored, a loaded session keeps whatever Zones holds by
                        ' default.
                        Dim graph_id As Integer = Split(champs(4), ",")(0)
                        Dim graph_x As Integer = Split(champs(4), ",")(1)
                        Dim graph_y As Integer = Split(champs(4), ",")(2)

                        Dim zones As New Cl_FicheCorps.Zones With {
                            .Zone_Id = graph_id,
                            .X = graph_x,
                            .Y = graph_y
                        }


                        Dim new_id = .SEANCES.Count + 1

                        .SEANCES.Add(New Cl_FicheCorps.Cl_Seance() With {
                            .Id = new_id,
                            .Date_Creation = date_creation,
                            .Reglages = reglages,
                            .Commentaire = commentaire,
                            .Operateur = operateur,
                            .Graph = zones
                        })

                    End If
                Next
            End If




            'TRAITEMENT DES DONNES DE PRODUITS
            If client("donnees_produits").ToString().Length > 0 Then
                Debug.Print(client("donnees_produits"))

                ' Products keep the id sent by the server. Their names go into LISTE_PRODUITS and
                ' their operators join the same LISTE_OPERATEURS as the sessions.
                For Each produit In Split(client("donnees_produits"), "|*|")
                    Dim champs = Split(produit, "|**|")
                    If champs.Count > 0 Then
                        Dim id_produit As String = Trim(champs(0))
                        Dim nom_produit As String = Trim(champs(1))
                        If Not LISTE_PRODUITS.Contains(nom_produit) Then
                            LISTE_PRODUITS.Add(nom_produit)
                        End If
                        Dim vendu As String = Trim(champs(2))
                        Dim date_creation As String = Trim(champs(3))

                        Dim operateur = Trim(champs(4))
                        If Not LISTE_OPERATEURS.Contains(operateur) Then
                            LISTE_OPERATEURS.Add(operateur)
                        End If

                        ' Only the text "1" counts as sold; any other integer reads as not sold.
                        .PRODUITS.Add(New Cl_FicheCorps.Cl_Produit() With {.Id = id_produit,
                                      .Produit = nom_produit,
                                      .Vendu = (CInt(vendu) = 1),
                                      .Date_Creation = date_creation,
                                      .Operateur = operateur})

                    End If
                Next


            End If


        End With

        Return fiche
    End Function

    Sub Recuperer_Liste_Des_Fiches_Corps()
        Try
            ' A full reload empties the record map and the three shared value lists, then
            ' recreates an empty slot 0 before parsing.
            LISTE_FICHES.Clear()
            LISTE_FICHES.Add(0, New Cl_FicheCorps())
            LISTE_REGLAGES.Clear()
            LISTE_OPERATEURS.Clear()
            LISTE_PRODUITS.Clear()

            Dim value As New Dictionary(Of String, Object)
            value.Add("CD", "ACCESS_CODE_PLACEHOLDER")
            value.Add("Methode", "get")
            Dim result = HTTP_Requete_JSON(MOTEUR.serveurUrl + "corps_json.php", value)
            ' Each row in CORPS_FICHE becomes one record keyed by its id. A repeated id makes Add
            ' raise, which ends loading through the catch and keeps the records added so far.
            If Not result("CORPS_FICHE") Is Nothing Then

                For Each client In result("CORPS_FICHE")
                    Dim fiche = Traitement_Donnes_Fiche(client)
                    LISTE_FICHES.Add(client("id"), fiche)
                Next

            End If
        Catch ex As Exception
            DEBUG_EXTRACT(MethodBase.GetCurrentMethod(), ex)
        End Try

    End Sub

    Sub Afficher_Liste_Toutes_Fiches_Corps(Optional ByVal _texte_a_chercher As String = "")
        MOTEUR.Montrer_Chargement("[CORPS][LISTE] - Initialisation")

        Try
            ' The list view is always rebuilt from a fresh server fetch, not from the records
            ' already held.
            Recuperer_Liste_Des_Fiches_Corps()

            Dim recherche As New CL_RECHERCHE(_texte_a_chercher)

            FORM.Obj_Liste_Corps.Items.Clear()
            For Each ligne In LISTE_FICHES
                ' Skips slot 0, the unsaved record.
                If ligne.Value.Id > 0 Then
                    ' The searchable columns mirror the list columns. Seance count and programme
                    ' are passed as empty strings, so the search text never matches them.
                    recherche.Initialisation(New String() {
                    ligne.Value.Id,
                    ligne.Value.Nom_Prenom,
                    ligne.Value.Date_Creation,
                    "",
                    ligne.Value.Paiement,
                    ligne.Value.Liste_Soins,
                    "",
                    ligne.Value.Commentaire
                    })


                    If recherche.Verification = True Then
                        Dim lst_item = New ListViewItem()


                        With lst_item
                            .Text = ligne.Value.Id
                            .SubItems.Add(Trim(ligne.Value.Nom_Prenom))
                            .SubItems.Add(Trim(ligne.Value.Date_Creation))
                            .SubItems.Add(Trim(ligne.Value.NbSeance))
                            .SubItems.Add(Trim(ligne.Value.Paiement))
                            .SubItems.Add(Trim(ligne.Value.Liste_Soins))
                            .SubItems.Add(Trim(ligne.Value.Programme))
                            .SubItems.Add(Trim(ligne.Value.Commentaire))
                        End With

                        ' Highlighting is applied after the subitems exist, so CL_RECHERCHE can
                        ' colour individual columns.
                        recherche.Colorie(lst_item)
                        FORM.Obj_Liste_Corps.Items.Add(lst_item)
                    End If
                End If
            Next
        Catch ex As Exception
            DEBUG_EXTRACT(MethodBase.GetCurrentMethod(), ex)
        End Try


        MOTEUR.Cacher_Chargement("[CORPS][LISTE] - Finalisation")

    End Sub

    ''' <summary>
    ''' Only sessions whose Zone_Id equals the PictureBox's Tag are drawn, so each of the four
    ''' images shows its own sessions.
    ''' </summary>
    Sub Redessine(ByRef _obj_image As PictureBox, Optional _select As Cl_FicheCorps.Cl_Seance = Nothing)
        Dim bmp As Bitmap = modele.Clone()
        Dim gr = Graphics.FromImage(bmp)

        For Each seance In LISTE_FICHES(idSoin).SEANCES
            If seance.Graph.Zone_Id = CInt(_obj_image.Tag) Then
                Dim couleur As Color = Color.FromArgb(128, 0, 255, 0) ' GREEN 50%  
                Dim border As Color = Color.DarkGreen
                Dim diametre = seance.Graph.Diametre
                Dim decallage As Integer = 0

                ' The selected session is drawn in red with a size that varies with the clock.
                ' Timer*50 Mod 7 falls between 0 and just under 7, so the diameter runs from 100
                ' to about 170. For a value of 3 it is 130, and decallage is -15, keeping the
                ' circle centred on X+50, Y+50.
                If _select IsNot Nothing And seance Is _select Then
                    couleur = Color.FromArgb(128, 255, 0, 0) ' RED 50%  
                    border = Color.DarkRed
                    diametre = 100 + (DateAndTime.Timer * 50 Mod 7) * 10
                    decallage = (100 - diametre) / 2
                End If

                Dim myBrush As New SolidBrush(couleur)
                Dim border_pen = New Pen(border, 2)

                gr.FillEllipse(myBrush, seance.Graph.X + decallage, seance.Graph.Y + decallage, diametre, diametre)
                gr.DrawEllipse(border_pen, seance.Graph.X + decallage, seance.Graph.Y + decallage, diametre, diametre)
                Dim selectFont = New Font("Arial", 48, FontStyle.Bold)
                Dim sizes = gr.MeasureString(seance.Id.ToString, selectFont)

                ' The session number is centred on the 100×100 square starting at X, Y, whatever
                ' diameter the circle was given.
                gr.DrawString(seance.Id.ToString, selectFont, Brushes.Black, New Point(seance.Graph.X + (100 - sizes.Width) / 2, seance.Graph.Y + (100 - sizes.Height) / 2))
                myBrush.Dispose() : border_pen.Dispose() : selectFont.Dispose()

            End If
        Next
        gr.Dispose()

        ' The previous bitmap is disposed only after the new one is assigned, so the control never
        ' points at a disposed image.
        Dim ancienne As Image = _obj_image.Image
        _obj_image.Image = bmp
        If ancienne IsNot Nothing Then ancienne.Dispose()
    End Sub

    Sub Dessine(ByRef _gr As Graphics, ByRef _zone As Cl_FicheCorps.Cl_Seance, ByRef _select As Cl_FicheCorps.Cl_Seance)

    End Sub

    ''' <summary>
    ''' X and Y are the top-left of a 100-pixel square, as Action_Image computes them. A session
    ''' matches when the point lies within half its diameter of the stored corner on both axes, a
    ''' square rather than a circular test. The first match in list order wins.
    ''' </summary>
    Function Retourne_Seance_Associée_A_La_Zone(ByVal x As Integer, ByVal y As Integer, ByVal idImage As Integer) As Cl_FicheCorps.Cl_Seance
        For Each seance In LISTE_FICHES(idSoin).SEANCES
            If seance.Graph.Zone_Id = idImage Then

                Dim offset As Integer = seance.Graph.Diametre / 2
                If (x >= seance.Graph.X - offset) And (y >= seance.Graph.Y - offset) And
                       (x <= seance.Graph.X + offset) And (y <= seance.Graph.Y + offset) Then
                    Return seance
                End If
            End If
        Next

        Return Nothing
    End Function

    Function Initialise_Une_Nouvelle_Seance(ByVal x As Integer, ByVal y As Integer, ByVal diameter As Integer, ByVal idImage As Integer) As Cl_FicheCorps.Cl_Seance
        ' The new id is the session count plus one, following the numbering
        ' Traitement_Donnes_Fiche uses when loading.
        Dim new_id = LISTE_FICHES(idSoin).SEANCES.Count + 1
        Dim nouvelle_zone As New Cl_FicheCorps.Cl_Seance()
        nouvelle_zone.Id = new_id
        nouvelle_zone.Graph = New Cl_FicheCorps.Zones With {.Zone_Id = idImage, .X = x, .Y = y, .Diametre = diameter, .Couleur = Color.DarkGreen}
        ' Added to the current record right away, so the session exists before the caller's dialog
        ' opens.
        LISTE_FICHES(idSoin).SEANCES.Add(nouvelle_zone)

        Return nouvelle_zone
    End Function

    Sub Action_Image(ByRef _obj_image As PictureBox, ByVal _e As MouseEventArgs, Optional _select As Cl_FicheCorps.Cl_Seance = Nothing)
        If mouse Is Nothing Then Exit Sub

        Dim diameter As Integer = 100
        ' The scale converts control client pixels into template pixels. For example, a
        ' 1000-pixel-wide template in a 500-pixel control gives 2, so a click at 200 becomes 400,
        ' and subtracting the half diameter gives a stored X of 350.
        Dim scaleX As Double = CDbl(My.Resources.modele1.Width) / CDbl(_obj_image.ClientSize.Width)
        Dim scaleY As Double = CDbl(My.Resources.modele1.Height) / CDbl(_obj_image.ClientSize.Height)
        Dim x As Integer = (_e.X * scaleX) - (diameter / 2)
        Dim y As Integer = (_e.Y * scaleY) - (diameter / 2)

        ' The PictureBox Tag identifies which of the body images was clicked, and Zone_Id is
        ' matched against it.
        Dim idImage As Integer = _obj_image.Tag

        ' Any non-zero button value enters this branch.
        If _e.Button Then
            Dim seance As Cl_FicheCorps.Cl_Seance = Retourne_Seance_Associée_A_La_Zone(x, y, idImage)

            ' Without a selection, the click opens the session dialog on the session under the
            ' pointer, or on one created there. With a selection, the click moves that session to
            ' this image and position instead.
            If _select Is Nothing Then
                Dim form_ajout = New Form_Ajout_Soins(MOTEUR)
                form_ajout.Obj_Img_Corps_Select.Tag = idImage

                If seance Is Nothing Then
                    seance = Initialise_Une_Nouvelle_Seance(x, y, diameter, idImage)
                End If

                form_ajout.SeanceEnQuestion = seance
                form_ajout.ShowDialog()
                ' The form is told of a change only when the dialog reports one. A session created
                ' just above stays in the record either way.
                If form_ajout.modification Then FORM.Modification_Donnes()
                form_ajout.Dispose()
            Else
                _select.Graph.Zone_Id = idImage
                _select.Graph.X = x
                _select.Graph.Y = y
            End If
        End If

        ' Redrawn without a selection, so any red highlight is cleared.
        Redessine(_obj_image)
    End Sub

    Sub Afficher_Liste_Seances()
        FORM.Obj_Liste_Seances.Items.Clear()

        ' Reads the record at the index held by MOTEUR.CORPS, not this instance's own idSoin.
        For Each seance In LISTE_FICHES(MOTEUR.CORPS.idSoin).SEANCES
            With FORM.Obj_Liste_Seances.Items.Add(seance.Id)
                .SubItems.Add(seance.Operateur)
                .SubItems.Add(seance.Date_Creation)
                .SubItems.Add(seance.Reglages)
                .SubItems.Add(seance.Commentaire)
            End With
        Next
    End Sub

    Sub Afficher_Liste_Dessins()
        ' Affichage des 4 images du corps
        For Each item In {FORM.Obj_Img_Corps1, FORM.Obj_Img_Corps2, FORM.Obj_Img_Corps3, FORM.Obj_Img_Corps4}
            Redessine(item)
        Next
    End Sub

    Sub Afficher_Liste_Produits()
        FORM.Obj_Liste_Produits.Items.Clear()

        For Each produit In LISTE_FICHES(MOTEUR.CORPS.idSoin).PRODUITS
            ' The first column is left blank; the product id travels in the item's Tag instead.
            With FORM.Obj_Liste_Produits.Items.Add("")
                .Tag = produit.Id
                .SubItems.Add(produit.Produit)
                .SubItems.Add(IIf(produit.Vendu = True, "Oui", "Non"))
                .SubItems.Add(produit.Date_Creation)
                .SubItems.Add(produit.Operateur)
            End With
        Next
    End Sub

    '*****************************************************************************************
    Sub Selection_Fiche_Soins(Optional _idSoin_Force As Integer = -1)

        With FORM
            ' With nothing selected in the list, nothing happens, even when an id is forced.
            If .Obj_Liste_Corps.SelectedIndices.Count = 0 Then Exit Sub

            ' The index label is only updated for a list selection. A forced id leaves the
            ' previous label text, which JSON_Prepare will then send.
            If _idSoin_Force = -1 Then
                Dim idSoin As Integer = .Obj_Liste_Corps.SelectedItems(0).Text
                .Obj_Eti_Index.Text = "Index : " + idSoin.ToString
                Me.idSoin = idSoin

            Else
                Me.idSoin = _idSoin_Force

            End If

            Dim value As New Dictionary(Of String, Object)
            value.Add("CD", "ACCESS_CODE_PLACEHOLDER")
            value.Add("Methode", "get")
            ' Asks the server for this one record; only the first row returned is used.
            value.Add("Id", Me.idSoin)

            Dim result = HTTP_Requete_JSON(MOTEUR.serveurUrl + "corps_json.php", value)
            Dim is_good As Boolean = False

            If Not result("CORPS_FICHE") Is Nothing Then
                For Each client In result("CORPS_FICHE")
                    LISTE_FICHES(Me.idSoin) = Traitement_Donnes_Fiche(client)
                    is_good = True
                    Exit For
                Next
            End If

            ' If no row comes back, the form keeps its previous contents even though idSoin now
            ' names the new id.
            If is_good Then
                verrou_interface = True
                .Obj_Zt_Date_Creation.Tag = LISTE_FICHES(Me.idSoin).Date_Creation
                .Obj_Zt_Date_Creation.Text = Mid(Conv_Date_To_Sql(CDate(Trim(LISTE_FICHES(Me.idSoin).Date_Creation))), 1, 10)
                .Obj_Zt_NomPrenom.Text = Trim(LISTE_FICHES(Me.idSoin).Nom_Prenom)
                .Obj_Onglets_Corps.TabPages(1).Text = "FICHE ( " + .Obj_Zt_NomPrenom.Text + " )"

                ' CB and ESP are matched as substrings of the comma-joined payment string.
                .Obj_Coche_Paiement_CB.Checked = LISTE_FICHES(Me.idSoin).Paiement.Contains("CB")
                .Obj_Coche_Paiement_ESP.Checked = LISTE_FICHES(Me.idSoin).Paiement.Contains("ESP")
                ' CHE is compared against whole elements because a substring test would also match
                ' CHEx3.
                .Obj_Coche_Paiement_CHE.Checked = Split(LISTE_FICHES(Me.idSoin).Paiement, ",").Contains("CHE")
                .Obj_Coche_Paiement_CHE3.Checked = LISTE_FICHES(Me.idSoin).Paiement.Contains("CHEx3")

                If .Obj_Coche_Paiement_CHE3.Checked Then
                    Dim dates = Split(LISTE_FICHES(Me.idSoin).Paiement, ",")
                    ' More than two elements are required so that the last two, the instalment
                    ' dates, follow at least one payment name.
                    If dates.Count > 2 Then
                        .Obj_Date_Versement2.Value = CDate(dates(dates.Count - 2))
                        .Obj_Date_Versement3.Value = CDate(dates(dates.Count - 1))
                    End If
                End If


                .Obj_Coche_Soins_LP.Checked = LISTE_FICHES(Me.idSoin).Liste_Soins.Contains("LP")
                .Obj_Coche_Soins_CAV.Checked = LISTE_FICHES(Me.idSoin).Liste_Soins.Contains("CAV")
                .Obj_Coche_Soins_MYA.Checked = LISTE_FICHES(Me.idSoin).Liste_Soins.Contains("MYA")
                .Obj_Coche_Soins_CRYO.Checked = LISTE_FICHES(Me.idSoin).Liste_Soins.Contains("CRYO")
                .Obj_Coche_Soins_HIFU.Checked = LISTE_FICHES(Me.idSoin).Liste_Soins.Contains("HIFU")
                .Obj_Coche_Soins_MASS.Checked = LISTE_FICHES(Me.idSoin).Liste_Soins.Contains("MASS")
                .Obj_Coche_Soins_PRES.Checked = LISTE_FICHES(Me.idSoin).Liste_Soins.Contains("PRES")

                .Obj_Zt_NbSeances.Text = LISTE_FICHES(Me.idSoin).NbSeance.ToString

                ' A positive session count selects the package option; zero selects the
                ' per-session option.
                If LISTE_FICHES(Me.idSoin).NbSeance > 0 Then
                    .Obj_Option_Forfait.Checked = True
                Else
                    .Obj_Option_Seance.Checked = True
                End If

                .Obj_Zt_Programme.Text = LISTE_FICHES(Me.idSoin).Programme
                .Obj_Zt_Commentaire.Text = LISTE_FICHES(Me.idSoin).Commentaire

                ' The sessions, products and drawings are refreshed only after idSoin points at
                ' the freshly parsed record, since all three read from LISTE_FICHES.
                Afficher_Liste_Seances()

                Afficher_Liste_Produits()

                Afficher_Liste_Dessins()

                verrou_interface = False
            End If
        End With
        ' These two run even when the fetch failed, so the edit tab opens and the change flag is
        ' cleared either way.
        modification = False
        FORM.Obj_Onglets_Corps.SelectedIndex = 1
    End Sub
End Class
