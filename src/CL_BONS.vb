''' <summary>
''' Manages gift vouchers: it loads the voucher list from a JSON web service, looks up, inserts and
''' updates single vouchers, and drives the Form_Bons screen that it creates and docks into the main
''' window. JSON_GET fills LISTE and the counters at most once per half hour, Appliquer_Filtre marks
''' each entry as shown or hidden from the search options, and Afficher turns the shown entries into
''' ListView rows, so filtering has to run before display to take effect. Single-voucher work goes
''' through the form's controls: JSON_GET_ID writes a fetched voucher and its comments into them,
''' and the insert, update and comment methods read them back and post them. Validity comes from
''' Est_Valide, and vouchers read from the server expire 13 months after their creation date.
''' </summary>
Public Class CL_BONS

#Region "DEFINITIONS"
    Dim FORM_MAIN As FormMain
    Dim MOTEUR As CL_Moteur
    Public FORM As Form_Bons
    ''' <summary>
    ''' Rebuilt from scratch by each JSON_GET that passes the half-hour check, given show/hide flags
    ''' by Appliquer_Filtre, and read by Afficher.
    ''' </summary>
    Public LISTE As New List(Of CL_BON_CADEAU)

    ''' <summary>
    ''' JSON_GET recomputes all five counters on each load. A voucher with an unparseable date is
    ''' counted in nbBons but in neither nbBonsValides nor nbBonsInvalides, so those two need not
    ''' add up to nbBons.
    ''' </summary>
    Public nbBons As Integer = 0
    Public nbBonsCachés As Integer = 0
    Public nbBonsValides As Integer = 0
    Public nbBonsInvalides As Integer = 0
    Public nbBonsUtilises As Integer = 0

    ''' <summary>
    ''' The negative values mean the voucher was not rated: ExitePas when the server has no such
    ''' voucher or a date field could not be read, and Aucun when JSON_GET_ID found it but was asked
    ''' not to display it.
    ''' </summary>
    Enum ENUM_Etat_Bon
        ExitePas = -2
        Aucun = -1
        Valide = 0
        Perime = 1
        Utilise = 2
    End Enum

    ''' <summary>
    ''' Starts at Double.MaxValue, so the difference tested in JSON_GET is huge on the first call
    ''' and the first load always goes to the server.
    ''' </summary>
    Public Timer_Synchronisation As Double = Double.MaxValue
#End Region

#Region "CREATION COMMENTAIRE"
    ''' <summary>
    ''' Posts the text of the comment box as a new comment attached to the voucher whose code is in
    ''' the tag field. On success it clears the box and reloads that voucher through JSON_GET_ID so
    ''' the comment list shows the new entry.
    ''' </summary>
    Public Sub Ajouter_Commentaire()
        Try
            Dim retour As Object
            Dim _parametres As New Dictionary(Of String, Object)
            _parametres.Add("CD", "API_CODE_PLACEHOLDER")
            _parametres.Add("Methode", "insert")
            ' The voucher code is the comment's Id_Categorie, the same key JSON_GET_ID sends when
            ' it fetches comments.
            _parametres.Add("Id_Categorie", Trim(FORM.BONS_Obj_Zt_TagCode.Text))
            _parametres.Add("Categorie", 1)
            _parametres.Add("Description", Trim(FORM.Obj_Zt_Commentaire_Ajouter.Text))
            _parametres.Add("Etat_Commentaire", 1)
            _parametres.Add("Source", 0)
            _parametres.Add("Employe", "")

            retour = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "commentaires_json.php", _parametres)

            If retour("RESULTAT")("nb") = "1" Then
                FORM.Obj_Zt_Commentaire_Ajouter.Text = ""
                MOTEUR.BONS.JSON_GET_ID(Trim(FORM.BONS_Obj_Zt_TagCode.Text), True, False)
            End If

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodInfo.GetCurrentMethod, ex)
        End Try
    End Sub
#End Region

#Region "CONTROLE DE VALIDITE"
    ''' <summary>
    ''' Holds one combination of purchase date, expiry date and used flag, and writes it into the
    ''' voucher form so Controle_Validite can read it back from the controls. The dates are kept as
    ''' strings and converted back to dates when assigned to the pickers.
    ''' </summary>
    Private Class Test
        Public BON As CL_BONS

        Public Date_Abonnement As String
        Public Date_Expiration As String
        Public Utiliser As Boolean
        Public Sub New(ByRef _BON As CL_BONS, ByVal _DA As Date, ByVal _DE As Date, ByVal _UTILISER As Boolean)
            BON = _BON
            Date_Abonnement = _DA
            Date_Expiration = _DE
            Utiliser = _UTILISER
        End Sub

        Public Sub Configure()

            With BON.FORM
                .BONS_Obj_Zt_DateA.Value = Date_Abonnement
                .BONS_Obj_Zt_DateE.Value = Date_Expiration
                .BONS_Obj_Utiliser.Checked = Utiliser
            End With
        End Sub
    End Class
    ''' <summary>
    ''' Runs Controle_Validite on every combination of used flag, purchase date and expiry date and
    ''' shows the results in a debug grid. Of the 16 combinations, those whose expiry is not after
    ''' the purchase date are skipped: with a purchase date of now, the expiry six months back is
    ''' dropped, which leaves 7 rows per used flag and 14 in all. Each row overwrites the form's
    ''' date pickers and used checkbox as a side effect.
    ''' </summary>
    Public Sub TEST_Controle_Validite()
        Dim TEST_BON As Test
        Dim GRILLE_TEST As New CL_GRILLE_DEBUG

        ' The six columns match, in order, the six strings Controle_Validite returns in test mode.
        GRILLE_TEST.ADD_COL(" RESULTAT ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRILLE_TEST.ADD_COL(" DATE ABONN ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRILLE_TEST.ADD_COL(" DATE EXPIR ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRILLE_TEST.ADD_COL(" EXPIR ", CL_GRILLE_DEBUG.ENUM_Alignement.Droite, -1)
        GRILLE_TEST.ADD_COL(" UTILISER ", CL_GRILLE_DEBUG.ENUM_Alignement.Centre, -1)
        GRILLE_TEST.ADD_COL(" LISTE                             ", CL_GRILLE_DEBUG.ENUM_Alignement.Gauche, -1)

        For Each val_util In {True, False}
            For Each val_date_a In {Date.Now.AddYears(-1), Date.Now}
                For Each val_date_e In {Date.Now.AddDays(+1), Date.Now.AddMonths(-6), Date.Now.AddMonths(6), Date.Now.AddMonths(12)}
                    ' Each Date.Now is read when its array is built, so the inner dates are taken
                    ' a moment after the outer ones.
                    If val_date_e > val_date_a Then

                        TEST_BON = New Test(Me, val_date_a, val_date_e, val_util)
                        TEST_BON.Configure()
                        Dim retour As List(Of String) = Controle_Validite(True)

                        GRILLE_TEST.ADD_VALEURS(retour)

                    End If
                Next
            Next

        Next

        GRILLE_TEST.SHOW()

    End Sub
    Public Function Get_Jours_Restants(ByVal _date_expiration As DateTime) As Integer
        ' DateDiff with DateInterval.Day counts the whole days between now and the expiry. An
        ' expiry two days ahead gives 2, and a past expiry gives a negative number.
        Dim jour As Long = DateDiff(DateInterval.Day, Date.Now, _date_expiration)

        Return CInt(jour)

    End Function
    ''' <summary>
    ''' A used voucher reports Utilise even if it has also passed its expiry. Otherwise zero or
    ''' fewer whole days left counts as Perime, so a voucher expiring within a day is already expired.
    ''' </summary>
    Public Function Est_Valide(_date_expiration As DateTime, ByVal _utiliser As Boolean) As ENUM_Etat_Bon
        Dim nb_J_R As Long = Get_Jours_Restants(_date_expiration)

        If _utiliser Then
            Return ENUM_Etat_Bon.Utilise
        ElseIf (nb_J_R) <= 0 Then
            Return ENUM_Etat_Bon.Perime
        End If

        Return ENUM_Etat_Bon.Valide

    End Function
    ''' <summary>
    ''' Rates the voucher currently in the form from its expiry picker and used checkbox and sets
    ''' the small icon to valid or invalid. Outside test mode it always returns Nothing. In test
    ''' mode it returns the six strings that fill one row of the test grid.
    ''' </summary>
    Public Function Controle_Validite(Optional test As Boolean = False) As List(Of String)
        Try
            ' Stays ExitePas when either picker does not hold a date, and in that case the icon is
            ' left unchanged.
            Dim bon_valide As ENUM_Etat_Bon = ENUM_Etat_Bon.ExitePas

            With FORM
                If IsDate(.BONS_Obj_Zt_DateA.Value) And IsDate(.BONS_Obj_Zt_DateE.Value) Then

                    bon_valide = Est_Valide(.BONS_Obj_Zt_DateE.Value, .BONS_Obj_Utiliser.Checked)

                    If bon_valide = ENUM_Etat_Bon.Valide Then
                        .BONS_Obj_Icone.Image = My.Resources.icone_valide
                    Else
                        .BONS_Obj_Icone.Image = My.Resources.icone_invalide
                    End If
                End If
            End With

            If test Then
                Dim retour As New List(Of String)
                retour.Add((bon_valide = ENUM_Etat_Bon.Valide).ToString)
                ' Mid keeps the first 10 characters of the date text, which is the date part
                ' without the time when the culture writes dates as dd/mm/yyyy.
                retour.Add(Mid(FORM.BONS_Obj_Zt_DateA.Value.ToString, 1, 10))
                retour.Add(Mid(FORM.BONS_Obj_Zt_DateE.Value.ToString, 1, 10))
                retour.Add(Get_Jours_Restants(FORM.BONS_Obj_Zt_DateE.Value).ToString)
                retour.Add(FORM.BONS_Obj_Utiliser.Checked.ToString)
                retour.Add(bon_valide.ToString)
                Return retour
            End If

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodInfo.GetCurrentMethod, ex)
        End Try

        Return Nothing
    End Function

#End Region

#Region "BON CONDITIONS"

    ''' <summary>
    ''' FORM is created here and its frame is placed in the main window's right-hand panel. Every
    ''' other method uses FORM and MOTEUR, so this constructor must run first.
    ''' </summary>
    Public Sub New(ByRef _m As CL_Moteur, ByRef _f As FormMain)
        FORM_MAIN = _f
        MOTEUR = _m
        FORM = New Form_Bons(_m)

        FORM_MAIN.Obj_Conteneur_Principal.Panel2.Controls.Add(FORM.Obj_Cadre_Bons)

    End Sub

    ''' <summary>
    ''' Resets the form for entering a new voucher. The code field is cleared and unlocked, the
    ''' purchase date is set to now with a default expiry six months ahead, and the button switches
    ''' to Vérifier. During start-up (_boot True) the current tab is kept rather than switching to
    ''' the voucher tab.
    ''' </summary>
    Public Sub Nouveau(Optional _boot As Boolean = False)

        With FORM
            .BONS_Obj_Zt_TagCode.Text = ""
            .BONS_Obj_Zt_DateA.Value = Date.Now
            .BONS_Obj_Zt_DateE.Value = Date.Now.AddMonths(6)
            .Obj_Liste_Informations.Items.Clear()

            .BONS_Obj_Opt_Manuel.Checked = True
            .BONS_Obj_Utiliser.Checked = False
            .BONS_Obj_Zt_TagCode.Enabled = True
            .BONS_Obj_Utiliser.Text = "Le bon a été consommé !"

            .BONS_Obj_Bt_Ajouter_Modifier.Text = "&Vérifier"

            If Not _boot Then .BONS_Obj_Onglets.SelectedIndex = 1
        End With

    End Sub
    ''' <summary>
    ''' Posts the voucher in the form as a new record. On success, which the server reports as one
    ''' affected row, the form switches to edit mode and locks the code field so the same voucher is
    ''' not inserted twice. The loading indicator is hidden after the Try block, so it is also
    ''' hidden when the request throws.
    ''' </summary>
    Public Sub JSON_INSERT()

        Try

            MOTEUR.Montrer_Chargement("[BONS][AJOUTER] - Initialisation")

            With FORM

                Dim _parametres As New Dictionary(Of String, Object)
                _parametres.Add("CD", "API_CODE_PLACEHOLDER")
                _parametres.Add("Methode", "insert")
                _parametres.Add("Id", Trim(.BONS_Obj_Zt_TagCode.Text))
                ' The creation date sent is the first 10 characters of the purchase picker's value
                ' as text, which is the date part in a dd/mm/yyyy culture.
                _parametres.Add("Date_Creation", Mid(CStr(.BONS_Obj_Zt_DateA.Value), 1, 10))
                ' IIf returns the string "1" or "0", and CInt turns it into the number 1 or 0.
                _parametres.Add("Utiliser", CInt(IIf(.BONS_Obj_Utiliser.Checked, "1", "0")))
                ' Source is 1 when the Manuel option is checked and 0 otherwise. JSON_GET and
                ' JSON_GET_ID read 0 as web.
                _parametres.Add("Source", CInt(IIf(.BONS_Obj_Opt_Manuel.Checked, "1", "0")))

                Dim retour As Object = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "bons_json.php", _parametres)

                If retour("RESULTAT")("nb") = 1 Then
                    .BONS_Obj_Bt_Ajouter_Modifier.Text = "&Modifier Bon"
                    .BONS_Obj_Zt_TagCode.Enabled = False

                    .Obj_Img_IndicateurNew.Visible = False

                    MsgBox("Le bon a bien été ajouté.", MsgBoxStyle.Information, "Renrerio")
                Else
                    MsgBox("Le bon n'a pas été ajouté.", MsgBoxStyle.Critical, "Renrerio")
                End If
            End With

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodInfo.GetCurrentMethod, ex)
        End Try
        MOTEUR.Cacher_Chargement("[BONS][AJOUTER] - Finalisation")
    End Sub
    ''' <summary>
    ''' Sends the same update as JSON_UPDATE but forces Utiliser to 1, so the voucher is marked as
    ''' used whatever the checkbox shows. It returns True when the server reports exactly one
    ''' affected row. With no Try block here, an exception from the request or from reading the
    ''' result reaches the caller.
    ''' </summary>
    Public Function JSON_AUTO_VALIDATION() As Boolean

        MOTEUR.Montrer_Chargement("[BONS][MISE A JOUR] - Initialisation")

        With FORM
            Dim _parametres As New Dictionary(Of String, Object)
            _parametres.Add("CD", "API_CODE_PLACEHOLDER")
            _parametres.Add("Methode", "update")
            _parametres.Add("Id", Trim(.BONS_Obj_Zt_TagCode.Text))
            _parametres.Add("Date_Creation", Mid(CStr(.BONS_Obj_Zt_DateA.Value), 1, 10))
            _parametres.Add("Utiliser", 1)
            _parametres.Add("Source", CInt(IIf(.BONS_Obj_Opt_Manuel.Checked, "1", "0")))

            Dim retour As Object = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "bons_json.php", _parametres)
            MOTEUR.Cacher_Chargement("[BONS][MISE A JOUR] - Finalisation")

            Return (retour("RESULTAT")("nb") = 1)

        End With

    End Function
    ''' <summary>
    ''' Posts the form's values as an update of the voucher whose code is in the tag field. On
    ''' success it reloads the voucher from the server without scanner mode, so the form then shows
    ''' the stored values, the comments and a freshly computed state.
    ''' </summary>
    Public Sub JSON_UPDATE()

        Try
            MOTEUR.Montrer_Chargement("[BONS][MISE A JOUR] - Initialisation")

            With Me.FORM
                Dim _parametres As New Dictionary(Of String, Object)
                _parametres.Add("CD", "API_CODE_PLACEHOLDER")
                _parametres.Add("Methode", "update")
                _parametres.Add("Id", Trim(.BONS_Obj_Zt_TagCode.Text))
                _parametres.Add("Date_Creation", Mid(CStr(.BONS_Obj_Zt_DateA.Value), 1, 10))
                _parametres.Add("Utiliser", CInt(IIf(.BONS_Obj_Utiliser.Checked, "1", "0")))
                _parametres.Add("Source", CInt(IIf(.BONS_Obj_Opt_Manuel.Checked, "1", "0")))

                Dim retour As Object = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "bons_json.php", _parametres)

                If retour("RESULTAT")("nb") = 1 Then

                    JSON_GET_ID(.BONS_Obj_Zt_TagCode.Text, True, False)

                    .BONS_Obj_Bt_Ajouter_Modifier.Text = "&Modifier Bon"
                    .BONS_Obj_Zt_TagCode.Enabled = False
                    .Obj_Img_IndicateurNew.Visible = False

                    MsgBox("Les données du bon ont bien été modifiées.", MsgBoxStyle.Information, "Renrerio")
                Else
                    MsgBox("Le bon n'a pas été modifié. Code erreur ", MsgBoxStyle.Critical, "Renrerio")
                End If
            End With

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodInfo.GetCurrentMethod, ex)
        End Try
        MOTEUR.Cacher_Chargement("[BONS][MISE A JOUR] - Finalisation")

    End Sub

    ''' <summary>
    ''' Fetches one voucher and its comments. When the server finds no voucher it returns ExitePas
    ''' and prepares the form for a new one. When it finds a voucher but _afficher is False it
    ''' returns Aucun and touches no control. Otherwise it fills the form and returns the state from
    ''' Est_Valide. _scanner decides whether the large status widgets are shown.
    ''' </summary>
    Public Function JSON_GET_ID(_id As String, _afficher As Boolean, _scanner As Boolean) As ENUM_Etat_Bon
        MOTEUR.Montrer_Chargement("[BONS][CHERCHE ID] - Initialisation")

        Dim identificateur As String = ""
        Dim etat As ENUM_Etat_Bon = ENUM_Etat_Bon.ExitePas

        Try
            Dim _parametres As New Dictionary(Of String, Object)
            _parametres.Add("CD", "API_CODE_PLACEHOLDER")
            _parametres.Add("Methode", "get")
            _parametres.Add("Id", Trim(_id))

            Dim retour As Object = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "bons_json.php", _parametres)

            ' The comment request reuses the same dictionary, so it carries CD, Methode get and
            ' Id, with Id_Categorie added.
            _parametres.Add("Id_Categorie", Trim(_id))

            Dim retour_commentaire As Object = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "commentaires_json.php", _parametres)

            If retour("RESULTAT")("nb") > 0 Then

                etat = ENUM_Etat_Bon.Aucun

                ' Only the first voucher returned is used, even when nb is greater than 1.
                Dim _bon As Object = retour("BON")(0)
                Dim _commentaire As Object = Nothing
                ' When the comment request returns Nothing, Nothing is passed on to
                ' Afficher_Commentaires.
                If retour_commentaire IsNot Nothing Then _commentaire = retour_commentaire("COMMENTAIRE")

                identificateur = _bon("id") & " " & _bon("date_creation")

                ' When both id and creation date are empty, the concatenation is a single space,
                ' and the identifier falls back to the code that was requested.
                If Trim(identificateur) = "" Then
                    identificateur = _id
                End If

                If _afficher Then

                    Me.FORM.BONS_Obj_Onglets.TabPages(1).Text = "Bon (" & identificateur & ")"

                    Me.FORM.BONS_Obj_Zt_TagCode.Text = _bon("id")
                    Me.MOTEUR.Afficher_Commentaires(Me.FORM.Obj_Liste_Informations, _commentaire, Me.FORM.AffichermodificationToolStripMenuItem.Checked, Me.FORM.AffichercommentairesToolStripMenuItem.Checked)
                    If _bon("commentaire").ToString <> "" Then
                        ' Inserting at index 0 after Afficher_Commentaires places these rows above
                        ' the loaded comments. The description row is inserted last, so it ends up
                        ' on top.
                        With Me.FORM.Obj_Liste_Informations.Items.Insert(0, "")
                            .Tag = ""
                            .StateImageIndex = 0
                            .BackColor = Color.LightBlue

                            .SubItems.Add(_bon("date_creation").ToString)
                            .SubItems.Add(Format_Codage(_bon("commentaire")))
                            .SubItems.Add("")
                        End With
                    End If
                    If _bon("description").ToString <> "" Then
                        With Me.FORM.Obj_Liste_Informations.Items.Insert(0, "")
                            .Tag = ""
                            .StateImageIndex = 0
                            .BackColor = Color.LightBlue

                            .SubItems.Add(_bon("date_creation").ToString)
                            .SubItems.Add(Format_Codage(_bon("description")))
                            .SubItems.Add("")
                        End With
                    End If

                    ' Only a stored value of 1 counts as used.
                    Me.FORM.BONS_Obj_Utiliser.Checked = CInt(_bon("utiliser")) = 1

                    If Me.FORM.BONS_Obj_Utiliser.Checked Then
                        Me.FORM.BONS_Obj_Utiliser.Text = "Le bon a été consommé le " & _bon("ddc")
                    Else
                        Me.FORM.BONS_Obj_Utiliser.Text = "Le bon a été consommé !"
                    End If
                    Me.FORM.BONS_Obj_Opt_Web.Checked = CInt(_bon("source")) = 0
                    Me.FORM.BONS_Obj_Opt_Manuel.Checked = CInt(_bon("source")) <> 0

                    Me.FORM.BONS_Obj_Eti_Identité.Text = identificateur
                    Me.FORM.BONS_Obj_Eti_Identité.Visible = True
                    Me.FORM.BONS_Obj_Eti_Etat_Abonnement_Date.Visible = True

                    Dim date_debut As String = CDate(_bon("date_creation"))
                    ' The expiry is always 13 months after the stored creation date. For example,
                    ' a voucher created 12 months ago has about one month left and is Valide, and
                    ' one created 14 months ago is Perime.
                    Dim date_fin As String = CDate(_bon("date_creation")).AddMonths(13)

                    Me.FORM.BONS_Obj_Zt_DateA.Value = date_debut
                    Me.FORM.BONS_Obj_Zt_DateE.Value = date_fin

                    ' This rating is the value returned to the caller, and the label and icons
                    ' below follow it.
                    etat = Est_Valide(CDate(date_fin), Me.FORM.BONS_Obj_Utiliser.Checked)
                    Dim nb_Jours_Restants As Integer = Get_Jours_Restants(CDate(date_fin))

                    ' This only sets the label text for Utilise and Perime. The red colour and
                    ' invalid icons are applied below for every state other than Valide.
                    Select Case etat
                        Case ENUM_Etat_Bon.Valide
                            MOTEUR.BONS.FORM.BONS_Obj_Eti_Etat_Abonnement.Text = "Bon Valide"
                            MOTEUR.BONS.FORM.BONS_Obj_Eti_Etat_Abonnement.ForeColor = Color.DarkGreen
                            MOTEUR.BONS.FORM.BONS_Obj_Icone.Image = My.Resources.icone_valide
                            MOTEUR.BONS.FORM.BONS_Obj_IconeGros.Image = My.Resources.icone_valide
                        Case ENUM_Etat_Bon.Utilise
                            MOTEUR.BONS.FORM.BONS_Obj_Eti_Etat_Abonnement.Text = "Bon Utilisé"
                        Case ENUM_Etat_Bon.Perime
                            MOTEUR.BONS.FORM.BONS_Obj_Eti_Etat_Abonnement.Text = "Bon Périmé"

                    End Select

                    Me.FORM.BONS_Obj_Eti_Etat_Abonnement_Date.Text = "du " & CDate(date_debut) & " au " & CDate(date_fin) & " (" & nb_Jours_Restants & " jours restants)"

                    If etat <> ENUM_Etat_Bon.Valide Then
                        Me.FORM.BONS_Obj_Eti_Etat_Abonnement.ForeColor = Color.DarkRed
                        Me.FORM.BONS_Obj_Icone.Image = My.Resources.icone_invalide
                        Me.FORM.BONS_Obj_IconeGros.Image = My.Resources.icone_invalide
                    End If


                    ' The large state label, big icon and identity label are shown only in scanner
                    ' mode.
                    Me.FORM.BONS_Obj_Eti_Etat_Abonnement.Visible = _scanner
                    ' The date range label also needs the remaining days to differ from -1 and the
                    ' Actif checkbox on the clients screen to be checked.
                    Me.FORM.BONS_Obj_Eti_Etat_Abonnement_Date.Visible = (_scanner) And nb_Jours_Restants <> -1 And MOTEUR.CLIENTS.FORM.CLIENTS_Obj_Actif.Checked
                    Me.FORM.BONS_Obj_IconeGros.Visible = _scanner
                    Me.FORM.BONS_Obj_Eti_Identité.Visible = _scanner

                    ' Both labels take their colour from the clients screen's state label, which
                    ' overrides nothing set above because those colours go to a different label.
                    Me.FORM.BONS_Obj_Eti_Etat_Abonnement_Date.ForeColor = Me.MOTEUR.CLIENTS.FORM.CLIENTS_Obj_Eti_Etat_Abonnement.ForeColor
                    Me.FORM.BONS_Obj_Eti_Identité.ForeColor = Me.MOTEUR.CLIENTS.FORM.CLIENTS_Obj_Eti_Etat_Abonnement.ForeColor

                    Me.FORM.BONS_Obj_Bt_Ajouter_Modifier.Text = "&Modifier Bon"
                    Me.FORM.BONS_Obj_Zt_TagCode.Enabled = False
                    Me.FORM.Obj_Img_IndicateurNew.Visible = False

                End If

            Else
                Initialisation_Nouveau(_scanner)
            End If

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodInfo.GetCurrentMethod, ex)
        End Try
        MOTEUR.Cacher_Chargement("[BONS][CHERCHE ID] - Finalisation")

        Return etat

    End Function
    ''' <summary>
    ''' Marks the form as showing no existing voucher and shows the new-voucher indicator. In
    ''' scanner mode it also resets the form through Nouveau and copies the scanned code into the
    ''' tag field, ready for an insert.
    ''' </summary>
    Public Sub Initialisation_Nouveau(_scanner As Boolean)
        Me.FORM.BONS_Obj_Eti_Etat_Abonnement.Text = "Aucun Bon"
        Me.FORM.BONS_Obj_Eti_Etat_Abonnement.Visible = True
        Me.FORM.BONS_Obj_Eti_Etat_Abonnement.ForeColor = Color.Black

        Me.FORM.BONS_Obj_Eti_Identité.Visible = False
        Me.FORM.BONS_Obj_Eti_Etat_Abonnement_Date.Visible = False

        Me.FORM.Obj_Img_IndicateurNew.Visible = True
        If _scanner Then
            Me.Nouveau(False)
            Me.FORM.BONS_Obj_Zt_TagCode.Text = Me.FORM.BONS_Obj_Zt_Code.Text
        End If
    End Sub
    ''' <summary>
    ''' Loads all vouchers from the server into LISTE, rates each one and writes a summary to the
    ''' main window's info label.
    ''' </summary>
    Public Sub JSON_GET()
        Dim timer_before_treatment = DateAndTime.Timer
        ' Timer counts seconds since midnight, and 1800 seconds is half an hour: the list is
        ' loaded again once half an hour has passed since the last load.
        If Math.Abs(DateAndTime.Timer - Timer_Synchronisation) < 1800 Then
            Exit Sub
        End If

        MOTEUR.Montrer_Chargement("[BONS][LISTE] - Initialisation")

        Try
            '--- RESULTAT
            Dim timer_get = DateAndTime.Timer
            Dim _parametres As New Dictionary(Of String, Object)
            _parametres.Add("CD", "API_CODE_PLACEHOLDER")
            _parametres.Add("Methode", "get")

            Dim retour As Object = Fct_Outils.HTTP_Requete_JSON(MOTEUR.serveurUrl & "bons_json.php", _parametres)
            Debug.Print(">> " & DateAndTime.Timer - timer_get)
            ' The list and all counters are reset before the loop. If an exception is raised
            ' inside the loop, the label after it reports whatever was counted up to that point.
            LISTE.Clear()
            nbBons = 0

            nbBonsCachés = 0
            nbBonsInvalides = 0
            nbBonsUtilises = 0
            nbBonsValides = 0

            ' Each server entry becomes one CL_BON_CADEAU. The checks below only set flags and
            ' counters, so every entry reached is added, including hidden ones and those with bad
            ' dates.
            For Each bon In retour("BON")
                Dim id As String = bon("id").ToString
                Dim date_creation As String = bon("date_creation").ToString
                Dim ddc As String = bon("ddc").ToString
                ' Source 0 means web and any other value means manual. This matches the radio
                ' buttons set in JSON_GET_ID and the 1/0 sent from the Manuel option on insert and
                ' update.
                Dim source As String = IIf(CInt(bon("source")) = 0, "web", "manuel")
                Dim commentaire As String = Format_Codage(bon("commentaire").ToString)
                Dim utiliser As Boolean = CInt(bon("utiliser")) = 1
                Dim etat As String = bon("etat").ToString

                '--- TRANSFORMATION 
                Dim date_depart = Mid(date_creation, 7, 4) & "-" & Mid(date_creation, 4, 2) & "-" & Mid(date_creation, 1, 2)

                '--- GESTION DES VALEURS
                Dim BON_PTR As New CL_BON_CADEAU(If(IsDate(date_creation), CDate(date_creation), Nothing))
                With BON_PTR
                    .Filtrer = False

                    If commentaire IsNot Nothing Then
                        ' A comment containing the marker !SUPP! marks the voucher as deleted. It
                        ' is still rated, listed and counted in nbBons.
                        If commentaire.Contains("!SUPP!") Then
                            .Supprime = True
                            nbBonsCachés += 1
                        End If
                    End If

                    ' The code is upper-cased, so the tag search in Appliquer_Filtre, which lowers
                    ' both sides, still matches it.
                    .Tag = UCase(id)
                    If IsDate(date_depart) Then .Date_Achat = CDate(date_depart)
                    .Source = source
                    .Utilise = utiliser

                    If .Utilise Then nbBonsUtilises += 1
                    .Commentaire_Short = commentaire
                    .Commentaire.Add(commentaire)

                    Dim etat_E As ENUM_Etat_Bon
                    If IsDate(date_creation) Then
                        Dim date_F As Date = CDate(date_creation)
                        ' This applies the same 13-month expiry as JSON_GET_ID. A used voucher is
                        ' counted as invalid, but Perime is set only for the Perime state, so the
                        ' list can tell used vouchers from expired ones.
                        etat_E = Est_Valide(date_F.AddMonths(13), utiliser)
                        If etat_E = ENUM_Etat_Bon.Valide Then
                            nbBonsValides += 1
                        Else
                            nbBonsInvalides += 1
                            .Perime = (etat_E = ENUM_Etat_Bon.Perime)
                        End If
                    Else
                        ' A voucher with an unreadable date gets a message box and no rating, but
                        ' it is still added and counted in nbBons.
                        MsgBox("Erreur : Date invalide sur le bon : " + .Tag)
                    End If


                End With

                '--- AJOUT A LA LISTE
                LISTE.Add(BON_PTR)

                nbBons += 1

            Next

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodInfo.GetCurrentMethod, ex)
        End Try

        FORM_MAIN.Obj_Eti_Info.Text = nbBons & " bons enregistrés. " & nbBonsValides & " bons valides, " & nbBonsUtilises & " bons utilisés, " & nbBonsInvalides & " bons périmés, " & nbBonsCachés & " bons cachés."

        MOTEUR.Cacher_Chargement("[BONS][LISTE] - Finalisation")
        ' The timestamp is recorded even when the Try block ended in an exception, so the next
        ' load waits out the half hour as well.
        Timer_Synchronisation = DateAndTime.Timer
        Debug.Print(Str(DateAndTime.Timer - timer_before_treatment))

    End Sub
#End Region

#Region "AFFICHAGE DE LA LISTE"
    ''' <summary>
    ''' Sets each voucher's Filtrer flag from the search options. With no option checked, every
    ''' voucher is shown. Otherwise each voucher starts hidden and is shown as soon as any checked
    ''' criterion matches, so the criteria combine with OR: with tag and state both checked, a
    ''' voucher that matches only the tag is still shown.
    ''' </summary>
    Public Sub Appliquer_Filtre()
        Try
            Dim recherche_filtre As Boolean = False

            If FORM.obj_opt_bon_find_tag.Checked Then recherche_filtre = True
            If FORM.obj_opt_bon_find_periode.Checked Then recherche_filtre = True
            If FORM.obj_opt_bon_find_etat.Checked Then recherche_filtre = True

            For Each elmt In LISTE
                With elmt
                    .Filtrer = recherche_filtre

                    If recherche_filtre Then

                        If FORM.obj_opt_bon_find_tag.Checked Then
                            Dim tag As String = Trim(FORM.Obj_Zt_TagCommentaire.Text.ToLower)
                            Dim tag_str As String = Trim(.Tag.ToLower)

                            ' The match is a case-insensitive substring test. An empty search box
                            ' matches every voucher, because any string contains the empty string.
                            If tag_str.Contains(tag) Then .Filtrer = False

                        End If

                        If FORM.obj_opt_bon_find_periode.Checked Then

                            Dim a = FORM.Obj_Zt_DateA.Value
                            Dim b = FORM.Obj_ZT_DateE.Value
                            Dim c = .Date_Achat

                            ' Both bounds are inclusive and the picker values keep their time of
                            ' day, so a purchase on the end day after the picker's time falls
                            ' outside.
                            If (c >= a) And (c <= b) Then .Filtrer = False

                        End If

                        If FORM.obj_opt_bon_find_etat.Checked Then

                            Select Case FORM.Obj_Liste_Etat.Text
                                Case "Valide"
                                    ' Valide here means neither used nor expired, which matches
                                    ' vouchers JSON_GET counted as valid as well as those whose
                                    ' date could not be read.
                                    If (Not .Utilise) And (Not .Perime) Then .Filtrer = False
                                Case "Utilisé"
                                    If .Utilise Then .Filtrer = False
                                Case "Périmé"
                                    If .Perime Then .Filtrer = False
                            End Select

                        End If

                    End If
                End With
            Next

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodInfo.GetCurrentMethod, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds one ListView row for each voucher that Appliquer_Filtre left shown and replaces the
    ''' list's contents in one batch. When LISTE is empty, the ListView and the info label keep what
    ''' they showed before.
    ''' </summary>
    Public Sub Afficher()

        Try

            Dim start_affichage = DateAndTime.Timer
            Dim ListViewListe As New List(Of ListViewItem)

            If LISTE.Count > 0 Then
                FORM_MAIN.ToolStripProgressBar1.Value = 0
                FORM_MAIN.ToolStripProgressBar1.Maximum = LISTE.Count

                For i As Integer = 0 To LISTE.Count - 1
                    Dim element As CL_BON_CADEAU = LISTE(i)
                    FORM_MAIN.ToolStripProgressBar1.Value = i

                    If Not element.Filtrer Then

                        '--- CREATION DE LA LIGNE
                        Dim TMPliv As New System.Windows.Forms.ListViewItem

                        '--- REMPLISSAGE DE LA LIGNE
                        With TMPliv

                            ' The item's own text stays empty, so the code fills the second column
                            ' and the six subitems fill the columns that follow.
                            .SubItems.Add(element.Tag)
                            .SubItems.Add(Date_FormatCourt(CStr(element.Date_Achat)))
                            ' The expiry column repeats the 13-month rule from JSON_GET rather
                            ' than reading a stored expiry.
                            .SubItems.Add(Date_FormatCourt(CStr(element.Date_Achat.AddMonths(13))))
                            .SubItems.Add(element.Source)
                            .SubItems.Add(IIf(element.Utilise, "Oui", "Non"))
                            .SubItems.Add(element.Commentaire_Short)

                            .UseItemStyleForSubItems = True
                            .ImageIndex = 0
                            .BackColor = Nothing

                            If element.Perime Then
                                .ImageIndex = 2
                                .BackColor = Color.LightCoral
                            End If

                            ' This test comes after the Perime test, so a voucher flagged both
                            ' ways shows the used icon and green background.
                            If element.Utilise Then
                                .ImageIndex = 1
                                .BackColor = Color.LightGreen
                            End If
                        End With

                        '--- AJOUT DE L'ELEMENT DANS LA LISTE DES ELEMENTS DE LA LISTEVIEW
                        ListViewListe.Add(TMPliv)

                    End If
                Next

                FORM.Obj_Liste_Bons.Items.Clear()
                ' The list is cleared just before AddRange so the control is refilled in a single
                ' call.
                FORM.Obj_Liste_Bons.Items.AddRange(ListViewListe.ToArray)

                FORM_MAIN.Obj_Eti_Info.Text = ListViewListe.Count & " bons trouvés avec ses critères de recherche."

            End If


            Debug.Print("Temps de chargement dans la listview " & Math.Round(DateAndTime.Timer - start_affichage, 2) & "s")

        Catch ex As Exception
            Fct_Outils.DEBUG_EXTRACT(System.Reflection.MethodInfo.GetCurrentMethod, ex)
        End Try
    End Sub
#End Region

End Class
